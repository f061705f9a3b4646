Partial Public Class direct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a project by reading every field by position. The section order and each record's line
    ''' count must match the file exactly: 27 per speaker, 14 per mic, 20 per plane, 7 per drawing
    ''' line, 13 per triangle and 25 per layer. ruta is the project file's full path, used for the
    ''' texture folder and the window title.
    ''' </summary>
    Sub abre_archivo_proyecto_Direct_007(ByVal lector As System.IO.StreamReader, ByVal ruta As String)

        ' Set at the start and cleared only on the last line, so an exception during reading
        ' leaves it True.
        Config.controles_deshabilitados = True
        project.apagaTexturas()

        Manejador.texturaReemplazada()
        Manejador.apagaAuto()
        Controles.preparacion_cambio_de_project()

        Dim variableString, nombre_de_speaker_importada, del_pasado, mic_on_as_text, a_color_string, crossover_on_as_text, _
        polaridad_on_as_text, speaker_on_as_text, ladoSeleccionadoString, puntoDirectoString, temp_string_text, texto_con_retorno_de_linea, texto_sin_retorno_de_linea As String

        Dim variableSingle, coordenadaX, coordenadaY, coordenadaZ, angulo_z, angulo_y, angulo_x, gain As Double


        Dim i, j, numero_maximo_de_speaker, numero_maximo_lineas, numero_maximo_mic, numero_maximo_audiencias, numero_maximo_triangulos, numeroDeLayersAntesDeImportar, numeroDeMicAntesDeImportar, numeroDeSpeakersAntesDeImportar As Integer
        ' Counts taken before loading; afterwards only indices above them get a newly placed
        ' control.
        numeroDeSpeakersAntesDeImportar = project.numeroDeSpeakers
        numeroDeMicAntesDeImportar = project.numeroDeMics
        ' Holds the plane count; it is compared with project.numeroDePlanos when audience controls
        ' are placed at the end.
        numeroDeLayersAntesDeImportar = project.numeroDePlanos

        ' Two blank lines, then seven header text fields passed to setData in the order they were
        ' read.
        lector.ReadLine()
        lector.ReadLine()
        Dim nombreProducto As String = lector.ReadLine
        Dim nombreEmpresa As String = lector.ReadLine
        Dim nombreProyecto As String = lector.ReadLine
        Dim nombreSalon As String = lector.ReadLine
        Dim nombreDiseñador As String = lector.ReadLine
        Dim fecha As String = lector.ReadLine
        Dim comentario_con_lineas As String = lector.ReadLine
        texto_con_retorno_de_linea = comentario_con_lineas
        ' Notes are one line with the literal "newline" marking breaks, so "a newline b" turns
        ' into "a " and " b" on separate lines.
        texto_sin_retorno_de_linea = texto_con_retorno_de_linea.Replace("newline", vbNewLine)
        Dim comentario_sin_lineas As String = texto_sin_retorno_de_linea
        project.setData(nombreProducto, nombreEmpresa, nombreProyecto, nombreSalon, nombreDiseñador, fecha, comentario_sin_lineas)


        Dim newCross As Cross_over
        Dim x As Integer = 1


        Dim var1, var2, var3, var4, var5, var6 As Double

        '' datos del dibujo

        For x = 1 To 20
            ' Twenty unused lines are skipped here and three more just below, before the speaker
            ' count.
            lector.ReadLine()
        Next

        lector.ReadLine()
        lector.ReadLine()
        lector.ReadLine()

        ' CDbl parses the text and CInt rounds to the nearest integer, so "4" gives 4. Unlike Val,
        ' a non-numeric line throws InvalidCastException instead of giving 0.
        Dim numeroDeDirects As Integer = CInt(CDbl(lector.ReadLine))
        project.setNumero_maximo_de_speaker(numeroDeDirects)
        ' Each speaker record is 27 lines and ends with one ignored line, the layer and eight
        ' reserved lines; 5 speakers consume 135 lines.
        For eh = 1 To numeroDeDirects
            speaker_on_as_text = lector.ReadLine
            ' Only the exact text "True" or "true" counts as on; any other content, including an
            ' empty line, gives False.
            If speaker_on_as_text.Equals("True") Or speaker_on_as_text.Equals("true") Then
                project.speaker(eh).estado = True
            Else
                project.speaker(eh).estado = False
            End If

            speaker_on_as_text = lector.ReadLine
            If speaker_on_as_text = "True" Or speaker_on_as_text.Equals("true") Then
                project.speaker(eh).setMute(True)
            Else
                project.speaker(eh).setMute(False)
            End If
            speaker_on_as_text = lector.ReadLine
            If speaker_on_as_text = "True" Or speaker_on_as_text.Equals("true") Then
                project.speaker(eh).setPolarity(True)
            Else
                project.speaker(eh).setPolarity(False)
            End If

            ' Comma decimals are turned into dots because Val only accepts the dot, so "0,75"
            ' becomes 0.75 instead of 0.
            project.speaker(eh).forma.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(eh).forma.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(eh).forma.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))

            project.speaker(eh).forma.setRotacion_x(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(eh).forma.setRotacion_y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(eh).forma.setRotacion_z(Val(lector.ReadLine.Replace(",", ".")))

            project.speaker(eh).setGain(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(eh).setDelay(Val(lector.ReadLine.Replace(",", ".")))

            project.speaker(eh).nombre_modelo = lector.ReadLine
            ' Only the name is stored in the file; the model is resolved from it right after
            ' reading.
            project.speaker(eh).modelo = Models.getModelByName(project.speaker(eh).nombre_modelo)
            crossover_on_as_text = lector.ReadLine
            If crossover_on_as_text = "True" Or crossover_on_as_text.Equals("true") Then
                project.speaker(eh).setUseGlobalCrossover(True)
            Else
                project.speaker(eh).setUseGlobalCrossover(False)
            End If

            crossover_on_as_text = lector.ReadLine
            If crossover_on_as_text = "True" Or crossover_on_as_text.Equals("true") Then
                project.speaker(eh).set_crossover_On(True)
            Else
                project.speaker(eh).set_crossover_On(False)
            End If


            project.speaker(eh).setFreqCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(eh).setTipoCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(eh).setOrdenCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))

            ' Unused line between the crossover order and the layer.
            lector.ReadLine()


            ' Solo is never read; every speaker starts with solo off, and revisionDeSolos checks
            ' the result at the end.
            project.speaker(eh).setSolo(False)
            project.speaker(eh).setLayer(Val(lector.ReadLine))

            ' Eight reserved lines end each speaker record.
            For y = 1 To 8
                lector.ReadLine()
            Next

        Next '' fin del gran for de numero maximo de speaker


        ''''''''''''''''''''''''''mics ========================
        lector.ReadLine()
        ' Two unused lines and one blank line precede the mic count.
        lector.ReadLine()
        lector.ReadLine()
        project.setNumero_maximo_de_mics(Val(lector.ReadLine.Replace(",", ".")))
        ' The bound is project.numeroDeMics after the setter above, so the number of mic records
        ' read is what that setter leaves there.
        For micIndex = 1 To project.numeroDeMics
            mic_on_as_text = lector.ReadLine
            If mic_on_as_text = "True" Or mic_on_as_text.Equals("true") Then
                project.mic(micIndex).setOn(True)
            Else
                project.mic(micIndex).setOn(False)
            End If

            project.mic(micIndex).image.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(micIndex).image.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(micIndex).image.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))

            ' Red, green and blue are read in that order into these three variables before the
            ' sentinel test, so all three lines are consumed even when the default colour is
            ' chosen.
            a_color_string = lector.ReadLine
            temp_string_text = lector.ReadLine
            del_pasado = lector.ReadLine
            ' Either sentinel text in the red line selects the mic's default colour.
            If a_color_string.Equals("12345678910") Or a_color_string.Equals("future use 1") Then
                project.mic(micIndex).setDefaultColor()
            Else

                project.mic(micIndex).setColorR(Val(a_color_string))
                project.mic(micIndex).setColorG(Val(temp_string_text))
                project.mic(micIndex).setColorB(Val(del_pasado))
            End If

            ' Seven reserved lines close each mic record.
            For y = 1 To 7
                lector.ReadLine()
            Next

        Next '' fin del for que toma los mics


        ''%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%% toma los planos



        lector.ReadLine()
        lector.ReadLine()
        lector.ReadLine()
        ' Val returns a Double that is narrowed to Integer on assignment, so "3,0" becomes "3.0"
        ' and then 3.
        Dim numero_maximo_planos As Integer = Val(lector.ReadLine.Replace(",", "."))
        project.setNumero_maximo_de_audiencias(numero_maximo_planos)

        ' Each plane record is 20 lines: on flag, position, name, five shape values, three colour
        ' lines, an unused line, layer, transparency and four reserved lines.
        For i = 1 To project.numeroDePlanos
            mic_on_as_text = lector.ReadLine
            If mic_on_as_text = "True" Or mic_on_as_text.Equals("true") Then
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

            ' Points are recomputed right after the shape is set, and again at the end for planes
            ' that are on.
            project.plano(i).actualizar_puntos()

            a_color_string = lector.ReadLine
            temp_string_text = lector.ReadLine
            del_pasado = lector.ReadLine

            ' Only "future use 1" selects the default audience colour for planes.
            If a_color_string.Equals("future use 1") Then

                project.plano(i).setColor(Colores.audienciasColorPorDefecto)
            Else
                project.plano(i).setColorR(Val(a_color_string))
                project.plano(i).setColorG(Val(temp_string_text))
                project.plano(i).setColorB(Val(del_pasado))
            End If

            ' Consumes the unused line; the value is overwritten two lines later.
            a_color_string = lector.ReadLine
            project.plano(i).setSolo(False)
            project.plano(i).setLayer(Val(lector.ReadLine))

            ' The transparency flag follows the layer and uses the same True/true rule.
            a_color_string = lector.ReadLine
            If a_color_string = "True" Or a_color_string.Equals("true") Then
                project.plano(i).isTransparente = True
            Else
                project.plano(i).isTransparente = False
            End If
            For y = 1 To 4
                lector.ReadLine()
            Next
        Next '' fin del for que toma los planos



        ' Two header lines come before the global crossover's frequency, type and order, and two
        ' more lines are skipped after them.
        lector.ReadLine()
        lector.ReadLine()

        newCross = project.getCrossover
        newCross.setFreq_de_corte(Val(lector.ReadLine.Replace(",", ".")))
        newCross.setType(Val(lector.ReadLine.Replace(",", ".")))
        newCross.setOrden(Val(lector.ReadLine.Replace(",", ".")))

        lector.ReadLine()
        lector.ReadLine()

        ' The line count is zeroed before lines are added and set to the value read from the file
        ' only after all of them are in.
        project.dibujo.setNumeroDeLineas(0)
        numero_maximo_lineas = Val(lector.ReadLine.Replace(",", "."))
        project.dibujo.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setScale(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setRotationZ(Val(lector.ReadLine.Replace(",", ".")))
        ' Each record is six coordinates then a name. With a count of 0 this loop is skipped, and
        ' the drawing is not switched on below.
        For y = 1 To numero_maximo_lineas

            var1 = Val(lector.ReadLine.Replace(",", "."))
            var2 = Val(lector.ReadLine.Replace(",", "."))
            var3 = Val(lector.ReadLine.Replace(",", "."))
            var4 = Val(lector.ReadLine.Replace(",", "."))
            var5 = Val(lector.ReadLine.Replace(",", "."))
            var6 = Val(lector.ReadLine.Replace(",", "."))
            variableString = lector.ReadLine
            project.dibujo.añade_linea(var1, var2, var3, var4, var5, var6, variableString)

        Next
        project.dibujo.setNumeroDeLineas(numero_maximo_lineas)
        project.dibujo.actualizarPuntos()
        If project.dibujo.numero_de_lineas > 0 Then project.dibujo.setOn(True)


        ''''''''''''''''''''''''''''''''''''''''malla

        Dim malla As MeshDirect = project.dibujo.mesh

        ' The mesh is reset before the new count and triangles are written into it.
        malla.resetMesh()

        lector.ReadLine()
        lector.ReadLine()

        ' Each triangle is 13 lines: three vertices, a layer taken as raw text, and red, green and
        ' blue; 2 triangles consume 26 lines.
        malla.numeroDeTriangulos = Val(lector.ReadLine.Replace(",", "."))

        If malla.numeroDeTriangulos > 0 Then malla.setOn(True)

        For i = 1 To malla.numeroDeTriangulos

            ' Indices start at 1, and each gets a new Triangulos before its fields are set.
            malla.tr(i) = New Triangulos

            malla.tr(i).p(1).x = Val(lector.ReadLine.Replace(",", "."))
            malla.tr(i).p(1).y = Val(lector.ReadLine.Replace(",", "."))
            malla.tr(i).p(1).z = Val(lector.ReadLine.Replace(",", "."))

            malla.tr(i).p(2).x = Val(lector.ReadLine.Replace(",", "."))
            malla.tr(i).p(2).y = Val(lector.ReadLine.Replace(",", "."))
            malla.tr(i).p(2).z = Val(lector.ReadLine.Replace(",", "."))

            malla.tr(i).p(3).x = Val(lector.ReadLine.Replace(",", "."))
            malla.tr(i).p(3).y = Val(lector.ReadLine.Replace(",", "."))
            malla.tr(i).p(3).z = Val(lector.ReadLine.Replace(",", "."))

            malla.tr(i).layer = lector.ReadLine

            malla.tr(i).r = Val(lector.ReadLine.Replace(",", "."))
            malla.tr(i).g = Val(lector.ReadLine.Replace(",", "."))
            malla.tr(i).b = Val(lector.ReadLine.Replace(",", "."))


        Next

        ''''''''' toma la lista de layers '''''''''''

        lector.ReadLine()
        lector.ReadLine()

        ' Read without comma replacement; each layer record that follows is 25 lines: name, on
        ' flag, red, green, blue and 20 reserved lines.
        project.numeroDeLayers = Val(lector.ReadLine)

        For i = 1 To project.numeroDeLayers
            project.layer(i).setNombre(lector.ReadLine)
            variableString = lector.ReadLine
            If variableString = "True" Or variableString.Equals("true") Then
                project.layer(i).setOn(True)
            Else
                project.layer(i).setOn(False)
            End If

            project.layer(i).setColorR(Val(lector.ReadLine))
            project.layer(i).setColorG(Val(lector.ReadLine))
            project.layer(i).setColorB(Val(lector.ReadLine))
            ' j is only a skip counter here; it is reused the same way in the texture section.
            For j = 1 To 20
                lector.ReadLine()
            Next
        Next


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Toma las variables de la textura
        Dim ancho_de_fotografia, largo_de_fotografia As Integer
        lector.ReadLine()
        lector.ReadLine()
        ' Every path through the texture section consumes six lines. A present image reads the
        ' name and 5 values, a missing image reads the name and skips 5, and no texture skips 6.
        variableString = lector.ReadLine
        If variableString = "True" Or variableString.Equals("true") Then
            project.textura.texturaIsCargada = True
        Else
            project.textura.texturaIsCargada = False
        End If
        If project.textura.texturaIsCargada = True Then

            project.textura.textureFileName = lector.ReadLine

            ' Keeps the folder part of ruta, trailing separator included, and appends the texture
            ' name, so the image is looked for next to the project file.
            project.textura.texturePath = ruta.Substring(0, ruta.Length - IO.Path.GetFileName(ruta).Length) + project.textura.textureFileName

            If IO.File.Exists(project.textura.texturePath) = True Then
                ' The Using block disposes the bitmap as soon as its width and height are read,
                ' which releases the image file.
                Using imagen_image As New Bitmap(project.textura.texturePath)
                    project.textura.anchoBitmap = imagen_image.Width
                    project.textura.largoBitmap = imagen_image.Height
                End Using
                project.textura.ubicacion.x = Val(lector.ReadLine)
                project.textura.ubicacion.y = Val(lector.ReadLine)
                project.textura.ubicacion.z = Val(lector.ReadLine)
                project.textura.rotacion = Val(lector.ReadLine)
                project.textura.ancho = Val(lector.ReadLine)
                project.textura.actualizarPuntos()

            Else
                MsgBox("Texture file lost. The image file must be located within the same folder as the project file. If the project and texture file are in a zip file, first unzip the complete file to a folder. Don`t save changes.")
                project.textura.texturaIsCargada = False
                ' Skips the five texture values so the preferences section stays aligned.
                For j = 1 To 5
                    lector.ReadLine()
                Next
            End If
        Else
            For j = 1 To 6
                lector.ReadLine()
            Next
        End If


        ''''''///////////// carga preferencias ''''''''''''''/////////////////////////////////////////////////
        lector.ReadLine()
        ' Nine preferences follow in fixed order; they use Val without comma replacement, so "0,8"
        ' reads as 0.
        lector.ReadLine()

        Config.transparencyRatio_forAudiences = Val(lector.ReadLine)
        Config.minimoSplParaColores = Val(lector.ReadLine)
        Config.rangoDinamicoParaListaDeColoresSPL = Val(lector.ReadLine)
        Config.minimoSplParaBarras = Val(lector.ReadLine)
        Config.maximoSplParaBarras = Val(lector.ReadLine)

        variableString = lector.ReadLine
        If variableString = "True" Or variableString.Equals("true") Then
            Config.laserEnabled = True
        Else
            Config.laserEnabled = False
        End If

        Config.Ancho_de_cuadrilatero = Val(lector.ReadLine)

        Config.Ancho_de_cuadrilatero_HD = Val(lector.ReadLine)

        Config.reduccionRelativa = Val(lector.ReadLine)

        ' Runs after every preference is loaded and recomputes points for each plane that is
        ' switched on.
        For i = 1 To acceso.project.numeroDePlanos
            If acceso.project.plano(i).isOn Then acceso.project.plano(i).actualizar_puntos()
        Next

        lector.Close()


        ' Controls adapt only after the reader is closed and the project is fully loaded.
        Controles.adaptarse_a_project(project)
        Controles.actualiza_controles()


        If project.numeroDeSpeakers > numeroDeSpeakersAntesDeImportar Then
            ' Starts one past the old count: 2 speakers before and 4 after places controls 3 and
            ' 4. If the count did not grow, nothing is placed.
            For siguienteSpeaker = numeroDeSpeakersAntesDeImportar + 1 To project.numeroDeSpeakers
                '' cambia el numeral  del control para que desde el primero empiece ubicicarlos
                '' busca un control desocupado para que lo reemplace
                ubica_control_speaker_por_numero(siguienteSpeaker)

            Next
        End If
        If project.numeroDeMics > numeroDeMicAntesDeImportar Then
            ' Same rule for mics beyond the count taken before loading.
            For siguienteMic = numeroDeMicAntesDeImportar + 1 To project.numeroDeMics
                ubica_control_mic_por_numero(siguienteMic)
            Next
        End If
        If project.numeroDePlanos > numeroDeLayersAntesDeImportar Then
            ' Same rule for planes, placed as audience controls.
            For siguienteLayer = numeroDeLayersAntesDeImportar + 1 To project.numeroDePlanos

                ubica_control_audiencia_por_numero(siguienteLayer)

            Next
        End If

        ' Marks the project as opened from ruta and puts the version and path in the window title.
        guardaVARIABLE_proyecto_MAIN()
        ruta_proyecto_guardado = ruta
        proyecto_guardado_boolean = True

        Me.Text = Config.version + " - " + ruta

        ' Solo state is checked once on the final loaded state, since every solo flag was forced
        ' off while reading.
        project.revisionDeSolos()

        ' The change handlers run while controls are still disabled; the flag is lowered only on
        ' the last line.
        Manejador.variacion_en_sistema()

        Manejador.variacion_en_BARRA_spl()

        Config.controles_deshabilitados = False

    End Sub
End Class
