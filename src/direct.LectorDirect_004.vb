' Loads a project file of this format into the form's existing `project`: the file is read
' strictly line by line, one value per line, in a fixed order of sections. The sections are header
' text, speakers, mics, audience planes, the global crossover, the drawing, layers and texture.
' Reserved lines are consumed but ignored, so every section keeps its position. Once the reader is
' closed, the controls are adapted to the new counts, controls are placed for entries beyond the
' counts held before loading, and the form records the file as the current saved project. Because
' the format is positional, adding or dropping a single `ReadLine` shifts every later field.
Partial Public Class direct
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' The project every section is written into; the loader changes it through setters and never
   ''' replaces the instance.
   ''' </summary>
   Public project As Projecto
   ''' <summary>
   ''' Set to True by the loader only after the whole file has been read.
   ''' </summary>
   Public proyecto_guardado_boolean As Boolean
   ''' <summary>
   ''' Receives the full path passed to the loader, and the same path is shown in the window title.
   ''' </summary>
   Public ruta_proyecto_guardado As String

#Region "ARCHIVOS DE PROYECTO"
   Public Sub abre_archivo_proyecto_Direct_004(ByVal lector As IO.StreamReader, ByVal ruta As String)
       ' Raised before any reading and lowered only as the method's last statement, so the flag
       ' stays set for the whole load and the post-load control updates.
       Config.controles_deshabilitados = True
       project.apagaTexturas()
       Manejador.texturaReemplazada()

       Manejador.apagaAuto()
       Controles.preparacion_cambio_de_project()
       Dim variable_texto, variable_texto_Red, variable_texto_Green, variable_texto_Blue, variable_texto_parameters1, variable_texto_parameters2, variable_texto_parameters3, variable_texto_parameters4, variable_texto_parameters5, variable_texto_parameters6, variable_texto_parameters7 As String
       '       +++++++++++++++++++++++++++++++++++++    SPEAKER      +++++++++++++++++++++++++++++++++++++++++++++++++++++++++

       Dim cant_spk, cant_mic, cant_plano As Integer

       ' Counts taken before loading; after the read they decide which controls are new. For
       ' example, 2 speakers before and 5 in the file gives placement for speakers 3 to 5.
       cant_spk = project.numeroDeSpeakers
       cant_mic = project.numeroDeMics
       cant_plano = project.numeroDePlanos

       'COMPLETADO< LEE COMENTARIOS DEL ARCHIVO
       lector.ReadLine()
       lector.ReadLine()
       ' The first six header values are stored as read; the seventh gets special handling below.
       variable_texto_parameters1 = lector.ReadLine()
       variable_texto_parameters2 = lector.ReadLine()
       variable_texto_parameters3 = lector.ReadLine()
       variable_texto_parameters4 = lector.ReadLine()
       variable_texto_parameters5 = lector.ReadLine()
       variable_texto_parameters6 = lector.ReadLine()
       Dim numero_de_lineas As Integer


       Dim lectura_correcta_hasta_aqui As Integer

       Dim texto As String

       texto = lector.ReadLine()
       ' Multi-line text is kept on one file line with the word "newline" in place of breaks. For
       ' example, "a newline b" becomes "a", a line break, then "b".
       texto = texto.Replace("newline", vbNewLine)
       variable_texto_parameters7 = texto
       project.setData(variable_texto_parameters1, variable_texto_parameters2, variable_texto_parameters3, variable_texto_parameters4, variable_texto_parameters5, variable_texto_parameters6, variable_texto_parameters7)

       Dim x1, y1, x2, y2, z1, z2, valorx1, valorx2, valory1, valory2, valorz1, valorz2 As Double
       Dim crossoverVacio As Cross_over
       ' This counter is reused by every skip loop in the method; it only counts lines to discard.
       Dim contador_de_parametros As Integer = 1
       ' Twenty reserved lines follow the header and are discarded.
       For contador_de_parametros = 1 To 20


           lector.ReadLine()

       Next

       lector.ReadLine()
       lector.ReadLine()
       lector.ReadLine()
       ' The speaker count is parsed as a Double and then converted, so "4" gives 4; this count
       ' drives the loop and the project's speaker maximum.
       Dim numero_de_speakers As Integer = CInt(CDbl(lector.ReadLine()))
       project.setNumero_maximo_de_speaker(numero_de_speakers)
       Dim contador_speakers As Integer
       ' Each speaker takes 27 lines: the fields read below plus one unused line and 8 reserved
       ' lines at the end.
       For contador_speakers = 1 To numero_de_speakers

           'segun el procesador de texto es mas sensible a los cambios que hay en el archivo

           ''SE ASIGNAN LOS ARCHIVOS DE DATOS

           variable_texto = lector.ReadLine()

           'El datasource matiene el caracter "," y el texto no. 
           If variable_texto.Equals("True") Or variable_texto.Equals("true") Then
               ' Only the exact texts "True" and "true" give True; any other text, such as "TRUE"
               ' or "1", reads as False. The same test is used for every boolean below.
               project.speaker(contador_speakers).estado = True
           Else
               project.speaker(contador_speakers).estado = False
           End If
           '**************************************************************************************************


           variable_texto = lector.ReadLine()

           'El datasource matiene el caracter "," y el texto no. 
           If variable_texto = "True" Or variable_texto.Equals("true") Then
               project.speaker(contador_speakers).setMute(True)
           Else
               project.speaker(contador_speakers).setMute(False)
           End If
           '**************************************************************************************************


           variable_texto = lector.ReadLine()

           'El datasource matiene el caracter "," y el texto no. 
           If variable_texto = "True" Or variable_texto.Equals("true") Then
               project.speaker(contador_speakers).setPolarity(True)
           Else
               project.speaker(contador_speakers).setPolarity(False)
           End If
           '**************************************************************************************************


           project.speaker(contador_speakers).forma.setUbicacion_X(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).forma.setUbicacion_Y(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).forma.setUbicacion_Z(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).forma.setRotacion_x(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).forma.setRotacion_y(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).forma.setRotacion_z(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).setGain(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).setDelay(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).nombre_modelo = lector.ReadLine()
           ' The model object is looked up from the name just read, so the name must match a model
           ' known to Models.
           project.speaker(contador_speakers).modelo = Models.getModelByName(project.speaker(contador_speakers).nombre_modelo)

           variable_texto = lector.ReadLine()

           'El datasource matiene el caracter "," y el texto no. 
           If variable_texto = "True" Or variable_texto.Equals("true") Then
               project.speaker(contador_speakers).setUseGlobalCrossover(True)
           Else
               project.speaker(contador_speakers).setUseGlobalCrossover(False)
           End If
           '**************************************************************************************************


           variable_texto = lector.ReadLine()

           'El datasource matiene el caracter "," y el texto no. 
           If variable_texto = "True" Or variable_texto.Equals("true") Then
               project.speaker(contador_speakers).set_crossover_On(True)
           Else
               project.speaker(contador_speakers).set_crossover_On(False)
           End If
           '**************************************************************************************************

           project.speaker(contador_speakers).setFreqCrossoverPropio(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).setTipoCrossoverPropio(Val(lector.ReadLine().Replace(",", ".")))
           project.speaker(contador_speakers).setOrdenCrossoverPropio(Val(lector.ReadLine().Replace(",", ".")))
           ' This line is consumed to keep the positions aligned, but its value is not used.
           lector.ReadLine() ' no puedo ver si esta seleccionado.
           ' Solo is always cleared on load, whatever the file holds; project.revisionDeSolos runs
           ' after the read.
           project.speaker(contador_speakers).setSolo(False)
           project.speaker(contador_speakers).setLayer(Val(lector.ReadLine()))

           For contador_de_parametros = 1 To 8
               lector.ReadLine()
           Next
       Next

       lector.ReadLine()
       lector.ReadLine()
       lector.ReadLine()
       ' The loop bound is read back from project.numeroDeMics after this setter, not from the
       ' file value. Each mic takes 14 lines.
       project.setNumero_maximo_de_mics(Val(lector.ReadLine().Replace(",", ".")))
       For contador_mics = 1 To project.numeroDeMics

           'segun el procesador de texto es mas sensible a los cambios que hay en el archivo

           ''SE ASIGNAN LOS ARCHIVOS DE DATOS

           variable_texto = lector.ReadLine()

           'El datasource matiene el caracter "," y el texto no. 
           If variable_texto = "True" Or variable_texto.Equals("true") Then
               project.mic(contador_mics).setOn(True)
           Else
               project.mic(contador_mics).setOn(False)
           End If


           '**************************************************************************************************


           project.mic(contador_mics).image.setUbicacion_X(Val(lector.ReadLine().Replace(",", ".")))
           project.mic(contador_mics).image.setUbicacion_Y(Val(lector.ReadLine().Replace(",", ".")))
           project.mic(contador_mics).image.setUbicacion_Z(Val(lector.ReadLine().Replace(",", ".")))
           variable_texto_Red = lector.ReadLine()
           variable_texto_Green = lector.ReadLine()
           variable_texto_Blue = lector.ReadLine()

           ' Either of these two sentinel texts in the red line selects the default colour; the
           ' green and blue lines are still consumed but ignored. Colour values are parsed without
           ' swapping commas.
           If variable_texto_Red.Equals("12345678910") Or variable_texto_Red.Equals("future use 1") Then
               project.mic(contador_mics).setDefaultColor()
           Else
               project.mic(contador_mics).setColorR(Val(variable_texto_Red))
               project.mic(contador_mics).setColorG(Val(variable_texto_Green))
               project.mic(contador_mics).setColorB(Val(variable_texto_Blue))
           End If


           For contador_de_parametros = 1 To 7
               lector.ReadLine()
           Next

       Next

       lector.ReadLine()
       lector.ReadLine()
       lector.ReadLine()
       project.setNumero_maximo_de_audiencias(Val(lector.ReadLine().Replace(",", ".")))
       ' Each audience plane takes 20 lines, and the loop bound is read back from
       ' project.numeroDePlanos after the setter.
       For contador_planos = 1 To project.numeroDePlanos

           'segun el procesador de texto es mas sensible a los cambios que hay en el archivo

           ''SE ASIGNAN LOS ARCHIVOS DE DATOS

           variable_texto = lector.ReadLine()

           'El datasource matiene el caracter "," y el texto no. 
           If variable_texto = "True" Or variable_texto.Equals("true") Then
               project.plano(contador_planos).setOn(True)
           Else
               project.plano(contador_planos).setOn(False)
           End If

           '**************************************************************************************************

           project.plano(contador_planos).setUbicacion_X(Val(lector.ReadLine().Replace(",", ".")))
           project.plano(contador_planos).setUbicacion_Y(Val(lector.ReadLine().Replace(",", ".")))
           project.plano(contador_planos).setUbicacion_Z(Val(lector.ReadLine().Replace(",", ".")))
           project.plano(contador_planos).setNombre(lector.ReadLine())
           project.plano(contador_planos).setL(Val(lector.ReadLine().Replace(",", ".")))
           project.plano(contador_planos).setAlfa(Val(lector.ReadLine().Replace(",", ".")))
           project.plano(contador_planos).setAncho1(Val(lector.ReadLine().Replace(",", ".")))
           project.plano(contador_planos).setAncho2(Val(lector.ReadLine().Replace(",", ".")))
           project.plano(contador_planos).setRotacion(Val(lector.ReadLine().Replace(",", ".")))
           ' Called only after all geometry values are set, so the points are computed from the
           ' complete set of values just read.
           project.plano(contador_planos).actualizar_puntos()

           variable_texto_Red = lector.ReadLine()
           variable_texto_Green = lector.ReadLine()
           variable_texto_Blue = lector.ReadLine()


           ' Planes recognise only the "future use 1" sentinel; mics also accept "12345678910".
           If variable_texto_Red.Equals("future use 1") Then
               project.plano(contador_planos).setColor(Colores.audienciasColorPorDefecto)
           Else
               project.plano(contador_planos).setColorR(Val(variable_texto_Red))
               project.plano(contador_planos).setColorG(Val(variable_texto_Green))
               project.plano(contador_planos).setColorB(Val(variable_texto_Blue))
           End If

           ' The value read here is overwritten before use; the read only advances the position.
           variable_texto = lector.ReadLine()
           project.plano(contador_planos).setSolo(False)
           project.plano(contador_planos).setLayer(Val(lector.ReadLine()))

           variable_texto = lector.ReadLine()
           'El datasource matiene el caracter "," y el texto no. 
           If variable_texto = "True" Or variable_texto.Equals("true") Then
               project.plano(contador_planos).isTransparente = True
           Else
               project.plano(contador_planos).isTransparente = False
           End If

           For contador_de_parametros = 1 To 4
               lector.ReadLine()
           Next
       Next
       ' Two lines between the planes and the global crossover are skipped.
       lector.ReadLine()
       lector.ReadLine()


       crossoverVacio = project.getCrossover



       ' The three crossover values are applied to the object returned by project.getCrossover.
       crossoverVacio.setFreq_de_corte(Val(lector.ReadLine().Replace(",", ".")))
       crossoverVacio.setType(Val(lector.ReadLine().Replace(",", ".")))
       crossoverVacio.setOrden(Val(lector.ReadLine().Replace(",", ".")))
       lector.ReadLine()
       lector.ReadLine()

       ' The line count is reset to zero before lines are added and set to the file's count
       ' afterwards.
       project.dibujo.setNumeroDeLineas(0)
       ' Number of drawing lines; each one takes six values after the 20 reserved lines below.
       Dim lineas As Integer = Val(lector.ReadLine().Replace(",", "."))
       project.dibujo.setUbicacion_X(Val(lector.ReadLine().Replace(",", ".")))
       project.dibujo.setUbicacion_Y(Val(lector.ReadLine().Replace(",", ".")))
       project.dibujo.setUbicacion_Z(Val(lector.ReadLine().Replace(",", ".")))
       project.dibujo.setScale(Val(lector.ReadLine().Replace(",", ".")))
       project.dibujo.setRotationZ(Val(lector.ReadLine().Replace(",", ".")))

       For contador_de_parametros = 1 To 20
           lector.ReadLine()
       Next

       Dim contador_de_lineas As Integer

       For contador_de_lineas = 1 To lineas
           ' The six values are read in the file order x1, x2, z2, y1, y2, z1 and passed to
           ' añade_linea in that same order.
           valorx1 = Val(lector.ReadLine().Replace(",", "."))
           valorx2 = Val(lector.ReadLine().Replace(",", "."))
           z2 = Val(lector.ReadLine().Replace(",", "."))
           valory1 = Val(lector.ReadLine().Replace(",", "."))
           valory2 = Val(lector.ReadLine().Replace(",", "."))
           z1 = Val(lector.ReadLine().Replace(",", "."))
           project.dibujo.añade_linea(valorx1, valorx2, z2, valory1, valory2, z1)
       Next
       project.dibujo.setNumeroDeLineas(lineas)
       project.dibujo.actualizarPuntos()
       ' The drawing is switched on when lines exist; with zero lines setOn is not called, so the
       ' drawing keeps its previous on state.
       If project.dibujo.numero_de_lineas > 0 Then
           project.dibujo.setOn(True)
       End If


       ' A marker line "SECCION" is expected after the drawing lines; otherwise a "!" message is
       ' shown and as many lines as there are drawing lines are skipped.
       If lector.ReadLine() <> "SECCION" Then
           MsgBox("!")
           For contador_de_lineas = 1 To project.dibujo.numero_de_lineas

               lector.ReadLine()

           Next
       End If

       lector.ReadLine()
       ' Layer count; each layer takes 25 lines, which are name, on flag, red, green, blue and 20
       ' reserved lines.
       project.numeroDeLayers = Val(lector.ReadLine())

       Dim contador_layers As Integer
       For contador_layers = 1 To project.numeroDeLayers

           project.layer(contador_layers).setNombre(lector.ReadLine())

           variable_texto = lector.ReadLine()

           'El datasource matiene el caracter "," y el texto no. 
           If variable_texto = "True" Or variable_texto.Equals("true") Then
               project.layer(contador_layers).setOn(True)
           Else
               project.layer(contador_layers).setOn(False)
           End If


           project.layer(contador_layers).setColorR(Val(lector.ReadLine()))
           project.layer(contador_layers).setColorG(Val(lector.ReadLine()))
           project.layer(contador_layers).setColorB(Val(lector.ReadLine()))

           For contador_de_parametros = 1 To 20
               lector.ReadLine()
           Next


       Next

       ' Two lines before the texture flag are skipped.
       lector.ReadLine()
       lector.ReadLine()

       'Lectura de texturas.

       variable_texto = lector.ReadLine()

       If variable_texto = "True" Or variable_texto.Equals("true") Then
           project.textura.texturaIsCargada = True
       Else
           project.textura.texturaIsCargada = False
       End If

       ' Every branch below consumes 7 lines after the flag: the file name plus six values, or
       ' seven skipped lines. This keeps the stream aligned whether or not a texture exists.
       If project.textura.texturaIsCargada = True Then

           project.textura.textureFileName = lector.ReadLine()

           ' The directory part of the project path, including its trailing separator, is joined
           ' with the stored file name. For example, "C:\p\a.prj" minus the 5 characters of
           ' "a.prj" gives "C:\p\", which becomes "C:\p\tex.png".
           project.textura.texturePath = ruta.Substring(0, ruta.Length - IO.Path.GetFileName(ruta).Length) & project.textura.textureFileName

           If IO.File.Exists(project.textura.texturePath) Then
               ' The bitmap is opened only to read its size and is disposed at once, so the image
               ' file is not left locked.
               Dim imagen As New System.Drawing.Bitmap(project.textura.texturePath)
               project.textura.anchoBitmap = imagen.Width
               project.textura.largoBitmap = imagen.Height
               imagen.Dispose()

               project.textura.ubicacion.x = Val(lector.ReadLine())
               project.textura.ubicacion.y = Val(lector.ReadLine())
               project.textura.ubicacion.z = Val(lector.ReadLine())
               project.textura.rotacion = Val(lector.ReadLine())
               project.textura.ancho = Val(lector.ReadLine())

               project.textura.actualizarPuntos()

               ' The transparency ratio is read only in this branch; in the other branches its
               ' line is skipped and the current setting stays.
               Config.transparencyRatio_forAudiences = Val(lector.ReadLine())
           Else
               MsgBox("Texture file lost. The image file must be located within the same folder as the project file. If the project and texture file are in a zip file, first unzip the complete file to a folder. Don`t save changes.")
               ' The flag is cleared so later code treats the project as having no texture.
               project.textura.texturaIsCargada = False
               For contador_de_parametros = 1 To 6
                   lector.ReadLine()
               Next
           End If
       Else
           For contador_de_parametros = 1 To 7
               lector.ReadLine()
           Next
       End If


       'Finalizado el proceso de cargar archivo a memoria, comienza proceso de corrección de lista de proyectos y otros.
       lector.Close()
       Controles.adaptarse_a_project(project)
       Controles.actualiza_controles()
       ' Controls are placed only for indices above the pre-load counts; when the new count is
       ' equal or smaller, nothing is placed here.
       If project.numeroDeSpeakers > cant_spk Then
           For contador_speaker = cant_spk + 1 To project.numeroDeSpeakers
               ubica_control_speaker_por_numero(contador_speaker)
           Next
       End If
       If project.numeroDeMics > cant_mic Then
           For contador_mic = cant_mic + 1 To project.numeroDeMics
               ubica_control_mic_por_numero(contador_mic)
           Next
       End If
       If project.numeroDePlanos > cant_plano Then
           For contador_audiencia = cant_plano + 1 To project.numeroDePlanos
               ubica_control_audiencia_por_numero(contador_audiencia)
           Next
       End If


       guardaVARIABLE_proyecto_MAIN()
       ruta_proyecto_guardado = ruta
       proyecto_guardado_boolean = True
       ' The window title becomes the version text, a dash, then the loaded path.
       Me.Text = Config.version & " - " & ruta

       project.revisionDeSolos()
       FuncionesGlobales.resetBarrasSpl()
       Manejador.variacion_en_sistema()
       Config.controles_deshabilitados = False
   End Sub

#End Region

End Class
