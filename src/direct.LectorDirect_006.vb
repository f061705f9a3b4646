Imports OpenTK.Graphics.OpenGL
Imports System.Runtime.InteropServices 'Sirve para usar Marshall (p.e. para pasar de matrices c++ a matrices VB)
Imports OpenTK.Graphics
Imports QuickFont
Imports QuickFont.Configuration

Partial Public Class direct
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads a project by reading its fields strictly by position: each ReadLine takes exactly one
    ''' field. The sections must come in this order: header, speakers, mics, planes, crossover,
    ''' drawing, mesh, layers, texture and display preferences. Each record must have exactly the
    ''' line count read here, or every later value lands in the wrong setter. ruta is the project
    ''' file's full path, used to find the texture beside it and to title the window.
    ''' </summary>
    Public Sub abre_archivo_proyecto_Direct_006(ByVal lector As System.IO.StreamReader, ByVal ruta As String)
        ' Raised here and lowered only on the method's last line, so it stays True for the whole
        ' load; if any read or conversion throws in between, nothing here lowers it again.
        Config.controles_deshabilitados = True

        project.apagaTexturas()
        Manejador.texturaReemplazada()
        Manejador.apagaAuto()
        Controles.preparacion_cambio_de_project()


        'declara variables realacionadas con speakers
        Dim numeroDeSpeakers_Original As Integer = project.numeroDeSpeakers
        ' The speaker, mic and plane counts are captured before the file changes them. After
        ' loading, only indices above these old counts get a control placed: 4 speakers before and
        ' 6 after places controls for 5 and 6.
        Dim numeroDeMics_original As Integer = project.numeroDeMics
        Dim numeroDePlanos_original As Integer = project.numeroDePlanos

        Dim linea_le, linea_le_VALOR, proyecto_version, pais, lugar, dia, configuracion, responsable, notas As String
        Dim i, num_de_speakers, i_mic As Integer
        Dim dummy_string As String
        ' The header is two blank lines, then seven text fields in the fixed order version,
        ' country, place, day, configuration, responsible and notes.
        dummy_string = lector.ReadLine     'linea en blanco
        dummy_string = lector.ReadLine     'linea en blanco
        proyecto_version = lector.ReadLine
        pais = lector.ReadLine
        lugar = lector.ReadLine
        dia = lector.ReadLine
        configuracion = lector.ReadLine
        responsable = lector.ReadLine
        notas = lector.ReadLine
        ' Notes are stored on one line with the literal token "newline" where breaks were, so "one
        ' newline two" becomes "one " followed by a CRLF and " two".
        notas = notas.Replace("newline", vbCrLf)
        project.setData(proyecto_version, pais, lugar, dia, configuracion, responsable, notas)

        Dim numeroDeLineas_de_siguiente_capa As Integer, i_1 As Integer, i_HD As Integer, j_HD As Integer
        Dim linea_J As Integer, r1_X, g1_Y, b1_Z, r2_X, g2_Y, b2_Z As Double, Linea_Nombre As String
        Dim Triangulo_color_R, Triangulo_color_G, Triangulo_color_B As String
        Dim Layer_nombre, Layer_on, Layer_visible, Layer_predeterminado, tamaño_texto_layer As String
        Dim i_layer, numero_max_layers, numero_de_triangulos As Integer
        '++++++++++ Crea una nueva textura
        Dim nueva_resolucion, y, x As Integer
        Dim new_bitmap As Bitmap
        Dim bitmap As Bitmap
        Dim tamaño As Integer


        'Son los datos de fecha que van en el archivo en cada linea y que ahora no se estan usando mas
        For i_fecha = 1 To 20 Step 1
            ' Twenty date lines are consumed and discarded; the count must stay 20 or the speaker
            ' section is read out of step.
            dummy_string = lector.ReadLine
        Next

        'lineas que no se usan
        dummy_string = lector.ReadLine
        ' Three more unused lines precede the speaker count.
        dummy_string = lector.ReadLine
        dummy_string = lector.ReadLine

        ' SPEAKERS  - Hay que leer primero el numero maximo de speakers
        num_de_speakers = lector.ReadLine
        ' num_de_speakers was assigned straight from a String by implicit conversion rather than
        ' Val, so "3" gives 3 but a non-numeric line throws InvalidCastException instead of
        ' yielding 0.
        project.setNumero_maximo_de_speaker(num_de_speakers)


        ' Each speaker record is 27 lines: three flags, six position and rotation values, gain,
        ' delay, model name, two crossover flags, three crossover numbers, one ignored line, the
        ' layer and eight reserved lines. Three speakers therefore consume 81 lines.
        For ss = 1 To num_de_speakers Step 1


            linea_le = lector.ReadLine
            linea_le_VALOR = linea_le
            ' A flag counts as True only for the exact text "True" or "true"; "TRUE", "1" or an
            ' empty line all give False.
            If linea_le_VALOR.Equals("True") Or linea_le_VALOR.Equals("true") Then
                project.speaker(ss).estado = True
            Else
                project.speaker(ss).estado = False
            End If
            linea_le = lector.ReadLine
            If linea_le.Equals("True") Or linea_le.Equals("true") Then
                project.speaker(ss).setMute(True)
            Else
                project.speaker(ss).setMute(False)
            End If
            linea_le = lector.ReadLine
            If linea_le.Equals("True") Or linea_le.Equals("true") Then
                project.speaker(ss).setPolarity(True)
            Else
                project.speaker(ss).setPolarity(False)
            End If
            ' Numbers may be saved with a comma decimal separator. Val only understands the dot,
            ' so the replacement makes "1,25" read as 1.25 instead of stopping at the comma and
            ' returning 1.
            project.speaker(ss).forma.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).forma.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).forma.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).forma.setRotacion_x(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).forma.setRotacion_y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).forma.setRotacion_z(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).setGain(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).setDelay(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).nombre_modelo = lector.ReadLine
            ' Only the model name travels in the file; the model object is resolved from that name
            ' as soon as it is read.
            project.speaker(ss).modelo = Models.getModelByName(project.speaker(ss).nombre_modelo)
            linea_le = lector.ReadLine

            If linea_le.Equals("True") Or linea_le.Equals("true") Then
                project.speaker(ss).setUseGlobalCrossover(True)
            Else
                project.speaker(ss).setUseGlobalCrossover(False)
            End If

            linea_le = lector.ReadLine
            If linea_le.Equals("True") Or linea_le.Equals("true") Then
                project.speaker(ss).set_crossover_On(True)
            Else
                project.speaker(ss).set_crossover_On(False)
            End If

            project.speaker(ss).setFreqCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).setTipoCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(ss).setOrdenCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            ' Consumed but not used; it sits between the crossover order and the layer number.
            dummy_string = lector.ReadLine
            ' Solo is never read from the file, so every loaded speaker starts with solo off;
            ' revisionDeSolos checks the result once loading ends.
            project.speaker(ss).setSolo(False)
            ' The layer index is parsed with Val without the comma replacement, which is enough
            ' for a whole number such as "2".
            project.speaker(ss).setLayer(Val(lector.ReadLine))

            ' Eight reserved lines close each speaker record.
            For dasdf = 1 To 8 Step 1
                dummy_string = lector.ReadLine
            Next

        Next ss  'speakers


        ' Two unused lines and a blank line separate the speakers from the mic count.
        dummy_string = lector.ReadLine
        dummy_string = lector.ReadLine
        dummy_string = lector.ReadLine 'linea en blanco
        ' The loop below runs to project.numeroDeMics, not to the value read here, so the number
        ' of mic records read is whatever this setter leaves in that property.
        project.setNumero_maximo_de_mics(Val(lector.ReadLine.Replace(",", ".")))

        ' MICROFONOS
        For i_mic = 1 To project.numeroDeMics Step 1
            ' Each mic record is 14 lines: on flag, three coordinates, three colour lines and
            ' seven reserved lines.
            linea_le = lector.ReadLine
            If linea_le.Equals("True") Or linea_le.Equals("true") Then
                project.mic(i_mic).setOn(True)
            Else
                project.mic(i_mic).setOn(False)
            End If


            'Ubicacion
            project.mic(i_mic).image.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(i_mic).image.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(i_mic).image.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))

            'color
            Triangulo_color_R = lector.ReadLine
            Triangulo_color_G = lector.ReadLine
            Triangulo_color_B = lector.ReadLine

            ' Either sentinel text in the red line selects the mic's default colour. The green and
            ' blue lines were already read above, so the stream stays aligned whether or not they
            ' are used.
            If (Triangulo_color_R.Equals("12345678910")) Or (Triangulo_color_R.Equals("future use 1")) Then
                project.mic(i_mic).setDefaultColor()
            Else
                project.mic(i_mic).setColorR(Val(Triangulo_color_R))
                project.mic(i_mic).setColorG(Val(Triangulo_color_G))
                project.mic(i_mic).setColorB(Val(Triangulo_color_B))
            End If


            'Lee el resto de los datos del mic.
            For i_dato = 1 To 7 Step 1
                ' Seven reserved lines close each mic record.
                dummy_string = lector.ReadLine
            Next i_dato

        Next i_mic

        dummy_string = lector.ReadLine
        dummy_string = lector.ReadLine
        dummy_string = lector.ReadLine 'linea en blanco
        ' As with the mics, the plane loop below is bounded by project.numeroDePlanos after this
        ' setter runs.
        project.setNumero_maximo_de_audiencias(Val(lector.ReadLine.Replace(",", ".")))


        'PLANO

        For i = 1 To project.numeroDePlanos Step 1
            'ver6
            linea_le = lector.ReadLine
            ' Each plane record is 20 lines: on flag, three coordinates, name, five shape values
            ' (L, alfa, two widths, rotation), three colour lines, an unused line, layer,
            ' transparency flag and four reserved lines.
            If linea_le.Equals("True") Or linea_le.Equals("true") Then
                project.plano(i).setOn(True)
            Else
                project.plano(i).setOn(False)
            End If

            project.plano(i).setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setNombre(lector.ReadLine)
            project.plano(i).setL(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setAlfa(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setAncho1(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setAncho2(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i).setRotacion(Val(lector.ReadLine.Replace(",", ".")))
            ' Points are recomputed as soon as the shape is set, before colour and layer are read.
            ' They are recomputed again for switched-on planes after the preferences are loaded.
            project.plano(i).actualizar_puntos()
            Triangulo_color_R = lector.ReadLine
            Triangulo_color_G = lector.ReadLine
            Triangulo_color_B = lector.ReadLine

            ' Only "future use 1" selects the default audience colour here; any other red text is
            ' parsed as a number.
            If Triangulo_color_R.Equals("future use 1") Then
                project.plano(i).setColor(Colores.audienciasColorPorDefecto)
            Else
                project.plano(i).setColorR(Val(Triangulo_color_R))
                project.plano(i).setColorG(Val(Triangulo_color_G))
                project.plano(i).setColorB(Val(Triangulo_color_B))
            End If

            ' Read only to keep alignment; linea_le is overwritten before it is used again.
            linea_le = lector.ReadLine
            project.plano(i).setSolo(False)
            project.plano(i).setLayer(Val(lector.ReadLine))

            'Agrego "transparencia" a partir de 6_10
            linea_le = lector.ReadLine
            If linea_le.Equals("True") Or linea_le.Equals("true") Then
                project.plano(i).isTransparente = True
            Else
                project.plano(i).isTransparente = False
            End If

            ' Four reserved lines close each plane record.
            For j = 1 To 4 Step 1
                dummy_string = lector.ReadLine
            Next j
        Next i 'i_AUDIENCIAS

        '"              Modelo de Crossover"
        dummy_string = lector.ReadLine
        ' Two header lines, then the global crossover's cut frequency, type and order, then two
        ' further lines that are skipped.
        dummy_string = lector.ReadLine
        Dim cros As Cross_over
        cros = project.getCrossover()
        cros.setFreq_de_corte(Val(lector.ReadLine.Replace(",", ".")))
        cros.setType(Val(lector.ReadLine.Replace(",", ".")))
        cros.setOrden(Val(lector.ReadLine.Replace(",", ".")))
        'Para evitar problemas con la version 6.05
        dummy_string = lector.ReadLine
        dummy_string = lector.ReadLine

        '++++++++++++++++++++++++++  l e e   l i n e a s   D I B U J O   ++++++++++++++++++++++++++++
        project.dibujo.setNumeroDeLineas(0) 'Porque se va a setear desde la variable despues
        ' The drawing's line count comes first, then its position, scale and Z rotation, and only
        ' then the line records.
        numeroDeLineas_de_siguiente_capa = Val(lector.ReadLine.Replace(",", "."))
        project.dibujo.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setScale(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setRotationZ(Val(lector.ReadLine.Replace(",", ".")))

        ' Aca lee y agrega las líneas del dibujo leido en el proyecto
        For linea_J = 1 To numeroDeLineas_de_siguiente_capa Step 1
            ' Each drawing line is 7 fields: the six endpoint coordinates in the order passed to
            ' añade_linea, then the line's name.
            r1_X = Val(lector.ReadLine.Replace(",", "."))
            g1_Y = Val(lector.ReadLine.Replace(",", "."))
            b1_Z = Val(lector.ReadLine.Replace(",", "."))
            r2_X = Val(lector.ReadLine.Replace(",", "."))
            g2_Y = Val(lector.ReadLine.Replace(",", "."))
            b2_Z = Val(lector.ReadLine.Replace(",", "."))
            Linea_Nombre = lector.ReadLine
            project.dibujo.añade_linea(r1_X, g1_Y, b1_Z, r2_X, g2_Y, b2_Z, Linea_Nombre)    'lo hace desde las coordenadas, no desde las dimensiones
        Next linea_J

        project.dibujo.setNumeroDeLineas(numeroDeLineas_de_siguiente_capa)
        project.dibujo.actualizarPuntos() 'Vuelve a escribir las lineas para que funcione la marca de tener lineas cargadas
        ' The drawing is switched on when it has lines but never switched off here, so a file with
        ' 0 lines leaves its previous on state unchanged.
        If project.dibujo.numero_de_lineas > 0 Then
            project.dibujo.setOn(True)
        End If

        '++++++++++++++++++++++++++  l e e   M E S H   +++++++++++++++
        Dim mesh As MeshDirect
        mesh = project.dibujo.mesh

        ' The reset happens before the new triangle count and triangles are written into the mesh.
        mesh.resetMesh()
        dummy_string = lector.ReadLine
        dummy_string = lector.ReadLine

        ' Each triangle is 13 lines: three vertices of X, Y and Z, a layer line stored as raw
        ' text, then red, green and blue; 10 triangles consume 130 lines.
        mesh.numeroDeTriangulos = Val(lector.ReadLine.Replace(",", "."))

        ' Like the drawing, the mesh is only ever switched on here, never off.
        If mesh.numeroDeTriangulos > 0 Then
            mesh.setOn(True)
        End If

        For j = 1 To mesh.numeroDeTriangulos Step 1

            ' Indices start at 1, and each gets a fresh Triangulos before its vertices are
            ' assigned.
            mesh.tr(j) = New Triangulos()

            'Lee las variables necesarias para crear los triangulos
            mesh.tr(j).p(1).x = Val(lector.ReadLine.Replace(",", "."))
            mesh.tr(j).p(1).y = Val(lector.ReadLine.Replace(",", "."))
            mesh.tr(j).p(1).z = Val(lector.ReadLine.Replace(",", "."))

            mesh.tr(j).p(2).x = Val(lector.ReadLine.Replace(",", "."))
            mesh.tr(j).p(2).y = Val(lector.ReadLine.Replace(",", "."))
            mesh.tr(j).p(2).z = Val(lector.ReadLine.Replace(",", "."))

            mesh.tr(j).p(3).x = Val(lector.ReadLine.Replace(",", "."))
            mesh.tr(j).p(3).y = Val(lector.ReadLine.Replace(",", "."))
            mesh.tr(j).p(3).z = Val(lector.ReadLine.Replace(",", "."))

            mesh.tr(j).layer = lector.ReadLine

            'Toma los valores de RGB
            mesh.tr(j).r = Val(lector.ReadLine.Replace(",", "."))
            mesh.tr(j).g = Val(lector.ReadLine.Replace(",", "."))
            mesh.tr(j).b = Val(lector.ReadLine.Replace(",", "."))

        Next j
        '////////////////////////////// Termina de leer las Variables para crear triangulos

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+++++++++++++++++++++++++++++++++++++++++++ L E E   L A Y E R S ++++++++++++++++++++++++++++++++++++
        dummy_string = lector.ReadLine  'linea en blanco
        dummy_string = lector.ReadLine  'linea en blanco

        ' Layer count and layer colours use Val without comma replacement. For whole numbers this
        ' makes no difference, and "2,0" still reads as 2 because Val stops at the comma.
        project.numeroDeLayers = Val(lector.ReadLine) ' Revisa el numero de layers que esta en el programa

        ' Each layer record is 25 lines: name, on flag, red, green, blue and 20 reserved lines.
        For i_layer = 1 To project.numeroDeLayers Step 1
            project.layer(i_layer).setNombre(lector.ReadLine)
            Layer_on = lector.ReadLine
            If Layer_on.Equals("True") Or Layer_on.Equals("true") Then
                project.layer(i_layer).setOn(True)
            Else
                project.layer(i_layer).setOn(False)
            End If
            project.layer(i_layer).setColorR(Val(lector.ReadLine))
            project.layer(i_layer).setColorG(Val(lector.ReadLine))
            project.layer(i_layer).setColorB(Val(lector.ReadLine))

            For i = 1 To 20 Step 1
                dummy_string = lector.ReadLine()
            Next i
        Next i_layer

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+++++++++++++++++++++++++++++++++++++++++++ L E E   T E X T U R A ++++++++++++++++++++++++++++++++++++
        dummy_string = lector.ReadLine  'linea en blanco
        dummy_string = lector.ReadLine  'linea en blanco

        ' All three paths through the texture section consume the same six lines. With the image
        ' present, the file name and five values are read. With the image missing, the name is
        ' read and five lines are skipped. With no texture, six lines are skipped.
        linea_le = lector.ReadLine
        If linea_le.Equals("True") Or linea_le.Equals("true") Then
            project.textura.texturaIsCargada = True
        Else
            project.textura.texturaIsCargada = False
        End If


        If project.textura.texturaIsCargada Then

            project.textura.textureFileName = lector.ReadLine
            ' Strips the file name from ruta to keep its folder, trailing separator included, then
            ' appends the texture name. For "C:\p\a.dir" the name "a.dir" has 5 characters, so
            ' Substring(0, 5) gives "C:\p\".
            project.textura.texturePath = ruta.Substring(0, ruta.Length - IO.Path.GetFileName(ruta).Length) + project.textura.textureFileName

            'No hace falta cargar la textura cuando se abre el proyecto, porque ya lo hace la clase al inciar texture_adicional
            If (System.IO.File.Exists(project.textura.texturePath) = True) Then

                ' The bitmap is opened only for its width and height and is disposed right after,
                ' which also releases the image file that a Bitmap built from a path keeps open.
                new_bitmap = New Bitmap(project.textura.texturePath)


                project.textura.anchoBitmap = new_bitmap.Width
                project.textura.largoBitmap = new_bitmap.Height
                new_bitmap.Dispose()

                ' These five values are read only in this branch; the missing-file branch skips
                ' the same five.
                project.textura.ubicacion.x = Val(lector.ReadLine)
                project.textura.ubicacion.y = Val(lector.ReadLine)
                project.textura.ubicacion.z = Val(lector.ReadLine)
                project.textura.rotacion = Val(lector.ReadLine)
                project.textura.ancho = Val(lector.ReadLine)
                project.textura.actualizarPuntos()
            Else
                '''  El archivo no está
                MsgBox("Texture file lost. The image file must be located within the same folder as the project file. If the project and texture file are in a zip file, first unzip the complete file to a folder. Don`t save changes.")
                ' The flag is cleared so the project continues without a texture while the stream
                ' stays aligned.
                project.textura.texturaIsCargada = False
                For texturParameters_i = 1 To 5 Step 1
                    dummy_string = lector.ReadLine
                Next texturParameters_i
            End If

        Else
            ' Six lines: the texture file name plus its five parameters.
            For texturParameters_i = 1 To 6 Step 1
                dummy_string = lector.ReadLine
            Next texturParameters_i
        End If

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '+++++++++++++++++++++++++++++++++++++++++++ d I S P L A Y   P R E F E R E N C E S ++++++++++++++++++++++++++++++++++++

        'Direct 6_04 Beta
        dummy_string = lector.ReadLine  'linea en blanco
        ' Two blank lines open the display preferences, which are nine values in a fixed order.
        dummy_string = lector.ReadLine  'linea en blanco


        'Texture
        Config.transparencyRatio_forAudiences = Val(lector.ReadLine)

        ' These preferences use Val without comma replacement, so a value saved as "0,5" reads as
        ' 0 because Val stops at the comma.
        Config.minimoSplParaColores = Val(lector.ReadLine)
        Config.rangoDinamicoParaListaDeColoresSPL = Val(lector.ReadLine)

        Config.minimoSplParaBarras = Val(lector.ReadLine)
        Config.maximoSplParaBarras = Val(lector.ReadLine)

        linea_le = lector.ReadLine

        If linea_le.Equals("True") Or linea_le.Equals("true") Then
            Config.laserEnabled = True
        Else
            Config.laserEnabled = False
        End If

        Config.Ancho_de_cuadrilatero = Val(lector.ReadLine)
        Config.Ancho_de_cuadrilatero_HD = Val(lector.ReadLine)
        Config.reduccionRelativa = Val(lector.ReadLine)


        'CALCULO DE ACCESO

        For i = 1 To acceso.project.numeroDePlanos Step 1
            ' Runs once every preference is in place and recomputes points only for planes that
            ' are switched on; planes that are off keep the points computed while they were read.
            If acceso.project.plano(i).isOn() Then
                acceso.project.plano(i).actualizar_puntos()
            End If
        Next i

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++ 
        lector.Close() 'cierra el archivo direct

        ' Controls are adapted only after the reader is closed and all project data is in place.
        Controles.adaptarse_a_project(project)
        Controles.actualiza_controles()

        'configura los controles para que puedan modificar los recien agregados speakers
        If project.numeroDeSpeakers > numeroDeSpeakers_Original Then
            ' Starts one past the old count, so only newly added speakers get a control; if the
            ' count did not grow, nothing is placed.
            For i = numeroDeSpeakers_Original + 1 To project.numeroDeSpeakers Step 1
                ubica_control_speaker_por_numero(i)
            Next i
        End If
        ' Same rule for mics: only indices above the pre-load count get a control.
        If project.numeroDeMics > numeroDeMics_original Then
            For i = numeroDeMics_original + 1 To project.numeroDeMics Step 1
                ubica_control_mic_por_numero(i)
            Next i
        End If

        ' Same rule for planes, which are placed with audience controls.
        If project.numeroDePlanos > numeroDePlanos_original Then
            For i = numeroDePlanos_original + 1 To project.numeroDePlanos Step 1
                ubica_control_audiencia_por_numero(i)
            Next i
        End If

        ' After loading, the project is marked as already saved at ruta. The window title becomes
        ' the configured version, " - " and the path.
        guardaVARIABLE_proyecto_MAIN()  'Actualiza las variable filename al abrir
        ruta_proyecto_guardado = ruta
        proyecto_guardado_boolean = True   'indica que ya se guardo o abrio un archivo 
        Me.Text = Config.version & " - " & ruta

        ' Every solo flag was forced off while speakers and planes were read, so this check runs
        ' once on the final loaded state.
        project.revisionDeSolos()

        ' The SPL bars are reset and the change handlers run while controles_deshabilitados is
        ' still True; it is lowered only on the line after these calls.
        FuncionesGlobales.resetBarrasSpl()
        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()

        Config.controles_deshabilitados = False
    End Sub

End Class
