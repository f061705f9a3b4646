Partial Public Class direct
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serialized text of the project right after a New reset; confirmQuit compares the current
    ''' text against it so that an untouched new project closes without a save prompt.
    ''' </summary>
    Public proyecto_nuevo_after_load As String

    ''' <summary>
    ''' Reads a project file that has no keys: every value sits at a fixed line position and is
    ''' consumed in order. A line added to or dropped from the writer shifts every later field. ruta
    ''' is the project file's path; it is used to locate the texture and to set the save target and
    ''' window title. The reader is closed near the end of this method.
    ''' </summary>
    Sub abre_archivo_proyecto_DirectFM_002(ByVal lector As System.IO.StreamReader, ByVal ruta As String)
        Dim n As Integer
        Dim l As Integer
        Dim i As Integer
        Dim b As String
        Dim x_i As Double
        Dim x_c As Double
        Dim y_i As Double
        Dim z_i As Double
        Dim zc As Double
        Dim layer As String
        Dim y_c As Double
        Dim index_aud As Integer
        Dim index_lin As Integer
        Dim index_layer As Integer
        Dim index_mesh As Integer
        Dim obj As MeshDirect
        Dim bool As String
        Dim i22 As String
        Dim texto As String
        Dim g As String
        Dim r As String
        Dim a As String
        Dim i0 As Integer
        Dim indextri As Integer
        Dim i1 As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim s As String
        Dim j As Integer
        Dim k As Integer
        Dim cross As Cross_over
        Dim i_lineArray As Integer

        ' While this flag is True, handlers such as NumericUpDown1_ValueChanged return at once, so
        ' control events raised during the load do not write back into Config. It is cleared at
        ' the end of the method.
        Config.controles_deshabilitados = True
        project.apagaTexturas()
        Manejador.texturaReemplazada()
        Manejador.apagaAuto()


        Controles.preparacion_cambio_de_project()
        ' Counts from before the load. The final section places UI controls only for indices above
        ' these. For example, 3 speakers before and 5 in the file places controls for 4 and 5
        ' only.
        j = project.numeroDeSpeakers
        k = project.numeroDeMics
        l = project.numeroDePlanos
        ' Two lines are read and discarded. The next seven lines are passed to setData.
        lector.ReadLine()
        lector.ReadLine()
        a = (lector.ReadLine)
        s = (lector.ReadLine)
        r = (lector.ReadLine)
        g = (lector.ReadLine)
        b = (lector.ReadLine)
        bool = (lector.ReadLine)
        texto = lector.ReadLine()
        ' A single line cannot hold line breaks, so this field stores them as the literal token
        ' "newline", and they are restored here.
        texto = texto.Replace("newline", vbNewLine)
        i22 = texto
        project.setData(a, s, r, g, b, bool, i22)
        ' Twenty lines are skipped unread. The count must match what the writer emits, or every
        ' later field shifts.
        For i = 1 To 20
            lector.ReadLine()
        Next
        lector.ReadLine()
        lector.ReadLine()
        lector.ReadLine()
        ' This is the speaker count, and it also bounds the loop. Each speaker then occupies
        ' exactly 27 lines: 3 flags, 6 position and rotation values, gain, delay, model name, 2
        ' crossover flags, 3 crossover values, 1 skipped line, the layer, and 8 skipped lines.
        n = CDbl(lector.ReadLine)
        project.setNumero_maximo_de_speaker(n)
        For i0 = 1 To n
            bool = lector.ReadLine
            ' Only "True" or "true" count as set. Any other text, including "TRUE" or an empty
            ' line, gives False.
            If bool.Equals("True") Or bool.Equals("true") Then
                project.speaker(i0).estado = True
            Else
                project.speaker(i0).estado = False
            End If
            bool = lector.ReadLine
            If bool = "True" Or bool.Equals("true") Then
                project.speaker(i0).setMute(True)
            Else
                project.speaker(i0).setMute(False)
            End If

            bool = lector.ReadLine
            If bool = "True" Or bool.Equals("true") Then
                project.speaker(i0).setPolarity(True)
            Else
                project.speaker(i0).setPolarity(False)
            End If
            ' Val accepts only '.' as the decimal separator and stops at the first character it
            ' cannot use, so commas are converted first. For example, "1,5" becomes "1.5" and then
            ' 1.5. Text with no leading number gives 0.
            project.speaker(i0).forma.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i0).forma.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i0).forma.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))

            project.speaker(i0).forma.setRotacion_x(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i0).forma.setRotacion_y(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i0).forma.setRotacion_z(Val(lector.ReadLine.Replace(",", ".")))

            project.speaker(i0).setGain(Val(lector.ReadLine.Replace(",", ".")))

            project.speaker(i0).setDelay(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i0).nombre_modelo = lector.ReadLine
            ' The model object is looked up from the name just read, so the name line must come
            ' before the lookup.
            project.speaker(i0).modelo = Models.getModelByName(project.speaker(i0).nombre_modelo)
            bool = lector.ReadLine
            If bool = "True" Or bool.Equals("true") Then
                project.speaker(i0).setUseGlobalCrossover(True)
            Else
                project.speaker(i0).setUseGlobalCrossover(False)
            End If
            bool = lector.ReadLine
            If bool = "True" Or bool.Equals("true") Then
                project.speaker(i0).set_crossover_On(True)
            Else
                project.speaker(i0).set_crossover_On(False)
            End If
            project.speaker(i0).setFreqCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i0).setTipoCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            project.speaker(i0).setOrdenCrossoverPropio(Val(lector.ReadLine.Replace(",", ".")))
            lector.ReadLine()

            ' Solo is never restored from the file. It is cleared for every speaker, and
            ' revisionDeSolos runs after the load.
            project.speaker(i0).setSolo(False)
            project.speaker(i0).setLayer(Val(lector.ReadLine))



            For i1 = 1 To 8
                lector.ReadLine()
            Next


        Next
        lector.ReadLine()
        lector.ReadLine()
        lector.ReadLine()
        ' Unlike the speaker loop, this loop is bounded by numeroDeMics as read back after the
        ' setter. Each mic uses 14 lines: the on flag, 3 coordinates, 3 colour fields, and 7
        ' skipped lines.
        project.setNumero_maximo_de_mics(Val(lector.ReadLine.Replace(",", ".")))
        For i2 = 1 To project.numeroDeMics
            bool = lector.ReadLine
            If bool = "True" Or bool.Equals("true") Then
                project.mic(i2).setOn(True)
            Else
                project.mic(i2).setOn(False)
            End If
            project.mic(i2).image.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(i2).image.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.mic(i2).image.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))
            s = lector.ReadLine
            r = lector.ReadLine
            a = lector.ReadLine
            ' A red field holding either placeholder string selects the default colour. The G and
            ' B lines have already been read, so the position stays aligned either way.
            If (s.Equals("12345678910")) Or (s.Equals("future use 1")) Then
                project.mic(i2).setDefaultColor()
            Else
                project.mic(i2).setColorR(Val(s))
                project.mic(i2).setColorG(Val(r))
                project.mic(i2).setColorB(Val(a))
            End If
            For i3 = 1 To 7
                lector.ReadLine()
            Next

        Next
        lector.ReadLine()
        lector.ReadLine()
        lector.ReadLine()
        ' Each audience uses 20 lines: the on flag, 3 coordinates, the name, L, alfa, two widths,
        ' the rotation, 3 colour fields, a discarded line, the layer, the transparency flag, and 4
        ' skipped lines.
        project.setNumero_maximo_de_audiencias(Val(lector.ReadLine.Replace(",", ".")))
        For i4 = 1 To project.numeroDePlanos
            bool = lector.ReadLine
            If bool = "True" Or bool.Equals("true") Then
                project.plano(i4).setOn(True)
            Else
                project.plano(i4).setOn(False)
            End If
            project.plano(i4).setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i4).setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i4).setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))

            project.plano(i4).setNombre(lector.ReadLine)
            project.plano(i4).setL(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i4).setAlfa(Val(lector.ReadLine.Replace(",", ".")))

            project.plano(i4).setAncho1(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i4).setAncho2(Val(lector.ReadLine.Replace(",", ".")))
            project.plano(i4).setRotacion(Val(lector.ReadLine.Replace(",", ".")))
            ' Points are recomputed right after all the geometry values are set, before colour and
            ' layer are read.
            project.plano(i4).actualizar_puntos()
            s = lector.ReadLine
            r = lector.ReadLine
            a = lector.ReadLine
            If (s.Equals("future use 1")) Then
                project.plano(i4).setColor(Colores.audienciasColorPorDefecto)
            Else
                project.plano(i4).setColorR(Val(s))
                project.plano(i4).setColorG(Val(r))
                project.plano(i4).setColorB(Val(a))
            End If

            ' This line is consumed only to keep the position; its value is overwritten by the
            ' next read of bool. Solo is cleared, as for speakers.
            bool = lector.ReadLine()
            project.plano(i4).setSolo(False)
            project.plano(i4).setLayer(Val(lector.ReadLine))

            bool = lector.ReadLine
            If bool = "True" Or bool.Equals("true") Then
                project.plano(i4).isTransparente = True
            Else
                project.plano(i4).isTransparente = False
            End If

            For i5 = 1 To 4
                lector.ReadLine()
            Next
        Next

        lector.ReadLine()
        lector.ReadLine()
        ' The global crossover object is filled in place from three values: cut-off frequency,
        ' type and order.
        cross = project.getCrossover
        cross.setFreq_de_corte(Val(lector.ReadLine.Replace(",", ".")))
        cross.setType(Val(lector.ReadLine.Replace(",", ".")))
        cross.setOrden(Val(lector.ReadLine.Replace(",", ".")))
        lector.ReadLine()
        lector.ReadLine()
        ' The line count is zeroed before lines are added and set to indextri after the loop.
        project.dibujo.setNumeroDeLineas(0)
        indextri = Val(lector.ReadLine.Replace(",", "."))

        project.dibujo.setUbicacion_X(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Y(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setUbicacion_Z(Val(lector.ReadLine.Replace(",", ".")))

        project.dibujo.setScale(Val(lector.ReadLine.Replace(",", ".")))
        project.dibujo.setRotationZ(Val(lector.ReadLine.Replace(",", ".")))


        ' Each drawing line uses 7 lines: start x, y, z, end x, y, z, and a layer name.
        For i_lineArray = 1 To indextri
            x_i = Val(lector.ReadLine.Replace(",", "."))
            y_i = Val(lector.ReadLine.Replace(",", "."))
            z_i = Val(lector.ReadLine.Replace(",", "."))
            x_c = Val(lector.ReadLine.Replace(",", "."))
            y_c = Val(lector.ReadLine.Replace(",", "."))
            zc = Val(lector.ReadLine.Replace(",", "."))
            layer = lector.ReadLine
            project.dibujo.añade_linea(x_i, y_i, z_i, x_c, y_c, zc, layer)
        Next
        project.dibujo.setNumeroDeLineas(indextri)

        project.dibujo.actualizarPuntos()

        ' A drawing with lines is switched on. With zero lines, its on state is not changed here.
        If (project.dibujo.numero_de_lineas > 0) Then
            project.dibujo.setOn(True)
        End If

        obj = project.dibujo.mesh
        ' The mesh is reset before its triangle count and triangles are read.
        obj.resetMesh()
        lector.ReadLine()
        lector.ReadLine()
        obj.numeroDeTriangulos = Val(lector.ReadLine.Replace(",", "."))
        If obj.numeroDeTriangulos > 0 Then
            obj.setOn(True)
        End If
        ' Each triangle is created fresh before its points are set. It uses 13 lines: 9
        ' coordinates for points 1 to 3, the layer, and R, G, B.
        For index_mesh = 1 To obj.numeroDeTriangulos
            obj.tr(index_mesh) = New Triangulos
            obj.tr(index_mesh).p(1).x = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).p(1).y = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).p(1).z = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).p(2).x = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).p(2).y = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).p(2).z = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).p(3).x = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).p(3).y = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).p(3).z = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).layer = lector.ReadLine
            obj.tr(index_mesh).r = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).g = Val(lector.ReadLine.Replace(",", "."))
            obj.tr(index_mesh).b = Val(lector.ReadLine.Replace(",", "."))
        Next

        lector.ReadLine()

        lector.ReadLine()

        ' Each layer uses 25 lines: the name, the on flag, R, G, B, and 20 skipped lines.
        project.numeroDeLayers = Val(lector.ReadLine)
        For index_layer = 1 To project.numeroDeLayers
            project.layer(index_layer).setNombre(lector.ReadLine)
            bool = lector.ReadLine
            If bool = "True" Or bool.Equals("true") Then
                project.layer(index_layer).setOn(True)
            Else
                project.layer(index_layer).setOn(False)
            End If
            project.layer(index_layer).setColorR(Val(lector.ReadLine))
            project.layer(index_layer).setColorG(Val(lector.ReadLine))
            project.layer(index_layer).setColorB(Val(lector.ReadLine))
            For I11 = 1 To 20
                lector.ReadLine()
            Next
        Next
        lector.ReadLine()
        lector.ReadLine()
        bool = lector.ReadLine
        If bool = "True" Or bool.Equals("true") Then
            project.textura.texturaIsCargada = True
        Else
            project.textura.texturaIsCargada = False
        End If
        ' A loaded texture takes 6 lines (file name, x, y, z, rotation, width). Every branch below
        ' consumes all 6, so the following section stays aligned.
        If project.textura.texturaIsCargada Then
            project.textura.textureFileName = lector.ReadLine
            ' The project's folder is taken from ruta by cutting off its file name, and the
            ' texture's file name is appended. For example, "proj\room.quaranex" has 18
            ' characters; the file name has 13, so "proj\" is kept and the texture name follows
            ' it.
            project.textura.texturePath = ruta.Substring(0, ruta.Length - System.IO.Path.GetFileName(ruta).Length) & project.textura.textureFileName
            If System.IO.File.Exists(project.textura.texturePath) Then
                ' The bitmap is opened only to read its size. It is disposed at once, because GDI+
                ' keeps the image file locked while a Bitmap built from it is alive.
                Dim img As New System.Drawing.Bitmap(project.textura.texturePath)
                project.textura.anchoBitmap = img.Width
                project.textura.largoBitmap = img.Height
                img.Dispose()
                project.textura.ubicacion.x = Val(lector.ReadLine)
                project.textura.ubicacion.y = Val(lector.ReadLine)
                project.textura.ubicacion.z = Val(lector.ReadLine)
                project.textura.rotacion = Val(lector.ReadLine)
                project.textura.ancho = Val(lector.ReadLine)
                project.textura.actualizarPuntos()
            Else
                MsgBox("Texture file lost. The image file must be located within the same folder as the project file. If the project and texture file are in a zip file, first unzip the complete file to a folder. Don`t save changes.")
                project.textura.texturaIsCargada = False
                ' The file name line has already been read, so only the remaining 5 texture lines
                ' are skipped. The flag is cleared, so the texture is treated as not loaded.
                For I12 = 1 To 5
                    lector.ReadLine()
                Next
            End If
        Else
            ' Six lines are skipped here because no file name was read.
            For I12 = 1 To 6
                lector.ReadLine()
            Next

        End If


        lector.ReadLine()
        lector.ReadLine()
        ' These display settings go straight into the global Config, so loading a project also
        ' replaces them for the session.
        Config.transparencyRatio_forAudiences = Val(lector.ReadLine())
        Config.minimoSplParaColores = Val(lector.ReadLine())
        Config.rangoDinamicoParaListaDeColoresSPL = Val(lector.ReadLine())
        Config.minimoSplParaBarras = Val(lector.ReadLine())
        Config.maximoSplParaBarras = Val(lector.ReadLine())

        bool = lector.ReadLine
        If bool = "True" Or bool.Equals("true") Then
            Config.laserEnabled = True
        Else
            Config.laserEnabled = False
        End If

        Config.Ancho_de_cuadrilatero = Val(lector.ReadLine())
        Config.Ancho_de_cuadrilatero_HD = Val(lector.ReadLine())
        Config.reduccionRelativa = Val(lector.ReadLine())

        ' After the display values above are set, points are recomputed again, but only for
        ' audiences that are on.
        For index_aud = 1 To acceso.project.numeroDePlanos
            If acceso.project.plano(index_aud).isOn Then
                acceso.project.plano(index_aud).actualizar_puntos()
            End If
        Next
        lector.ReadLine()
        lector.ReadLine()

        ' Each line array is created new and uses 9 lines plus one inclination per box. The box
        ' count is read before the per-box loop that depends on it. The sub count is read but adds
        ' no lines of its own.
        project.numeroDeLineArrays = Val(lector.ReadLine())

        Dim i_layerArray As String
        For index_lin = 1 To project.numeroDeLineArrays
            project.lineArray(index_lin) = New Line_array
            ' setOn receives the raw line text, not a Boolean parsed here.
            project.lineArray(index_lin).setOn(lector.ReadLine)
            project.lineArray(index_lin).nombre = lector.ReadLine
            i_layerArray = lector.ReadLine
            ' The box model is looked up by the name on the third line of the block.
            project.lineArray(index_lin).recibeModeloCajas(Models.getModelByName(i_layerArray))
            project.lineArray(index_lin).ubicacion.x = Val(lector.ReadLine)
            project.lineArray(index_lin).ubicacion.y = Val(lector.ReadLine)
            project.lineArray(index_lin).ubicacion.z = Val(lector.ReadLine)
            project.lineArray(index_lin).rotacionBumper = Val(lector.ReadLine)
            project.lineArray(index_lin).inclinacionBumper = Val(lector.ReadLine)
            project.lineArray(index_lin).numeroDeCajas = Val(lector.ReadLine)
            project.lineArray(index_lin).numeroDeSubs = Val(lector.ReadLine)
            For i_box = 1 To project.lineArray(index_lin).numeroDeCajas
                project.lineArray(index_lin).caja(i_box).forma.inclinacionDeCajaLineArray = Val(lector.ReadLine)
            Next
            ' Points are recomputed only after the position, bumper values and every box
            ' inclination have been set.
            project.lineArray(index_lin).actualizarPuntos()

        Next
        lector.Close()


        ' The UI is adapted to the loaded project first. After that, controls are placed only for
        ' the indices that are new compared with the counts saved at the start.
        Controles.adaptarse_a_project(project)
        Controles.actualiza_controles()

        If project.numeroDeSpeakers > j Then
            For i555 = j + 1 To project.numeroDeSpeakers
                ubica_control_speaker_por_numero(i555)
            Next
        End If

        If project.numeroDeMics > k Then
            For i666 = k + 1 To project.numeroDeMics
                ubica_control_mic_por_numero(i666)
            Next
        End If

        If project.numeroDePlanos > l Then
            For i777 = l + 1 To project.numeroDePlanos
                ubica_control_audiencia_por_numero(i777)
            Next
        End If
        ' The loaded project is serialized into proyectoEnTexto, and its path is recorded as the
        ' save target. This makes Save overwrite this file, and makes confirmQuit treat the
        ' project as unchanged until something is edited.
        guardaVARIABLE_proyecto_MAIN()
        ruta_proyecto_guardado = ruta
        proyecto_guardado_boolean = True
        Me.Text = Config.version & " - " & ruta
        project.revisionDeSolos()
        Manejador.variacion_en_sistema()
        Manejador.variacion_en_BARRA_spl()
        Config.controles_deshabilitados = False

    End Sub


    ''' <summary>
    ''' Refreshes the serialized text first. A project without a saved path goes to the save dialog
    ''' with an empty file name. Otherwise the existing file is deleted and the whole text is
    ''' written to the same path.
    ''' </summary>
    Private Sub manejadorSaveFile()
        guardaVARIABLE_proyecto_MAIN()
        If Not proyecto_guardado_boolean Then
            GuardaProyectoDirect.Filter = "Save a QUARANEX project |*.quaranex"
            GuardaProyectoDirect.Title = "Save a QUARANEX project"
            GuardaProyectoDirect.FileName = ""
            GuardaProyectoDirect.RestoreDirectory = True
            GuardaProyectoDirect.ShowDialog()
        Else
            If My.Computer.FileSystem.FileExists(ruta_proyecto_guardado) Then
                My.Computer.FileSystem.DeleteFile(ruta_proyecto_guardado)
            End If
            Dim arch As New System.IO.StreamWriter(ruta_proyecto_guardado)

            arch.Write(proyectoEnTexto)
            arch.Close()
            arch.Dispose()
            proyecto_guardado_boolean = True

        End If
    End Sub

    ''' <summary>
    ''' Clearing the saved flag before the check sends Save As to the dialog branch, even when the
    ''' project already has a path.
    ''' </summary>
    Private Sub manejadorSaveAs() Handles SaveAsToolStripMenuItem.Click
        proyecto_guardado_boolean = False
        guardaVARIABLE_proyecto_MAIN()
        If Not proyecto_guardado_boolean Then
            GuardaProyectoDirect.Filter = "Save a QUARANEX project |*.quaranex"
            GuardaProyectoDirect.Title = "Save a QUARANEX project"
            GuardaProyectoDirect.FileName = ""
            GuardaProyectoDirect.RestoreDirectory = True
            GuardaProyectoDirect.ShowDialog()
        Else
            If My.Computer.FileSystem.FileExists(ruta_proyecto_guardado) Then
                My.Computer.FileSystem.DeleteFile(ruta_proyecto_guardado)
            End If
            Dim arch As New System.IO.StreamWriter(ruta_proyecto_guardado)

            arch.Write(proyectoEnTexto)
            arch.Close()
            arch.Dispose()
            proyecto_guardado_boolean = True
        End If
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        manejadorSaveFile()
    End Sub


    ''' <summary>
    ''' Returns at once while a load or another guarded change is in progress. Otherwise it stores
    ''' the new minimum SPL for colours, persists preferences, and refreshes the SPL bar.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Config.controles_deshabilitados Then
            Exit Sub
        End If
        Config.minimoSplParaColores = sender.value
        Config.guardarPreferencias()
        Manejador.variacion_en_BARRA_spl()
    End Sub

    ''' <summary>
    ''' Compares the buffer text from before a fresh serialization with the text after it. Any
    ''' difference opens the save dialog. The buffer is left holding the new text.
    ''' </summary>
    Private Sub cuidado_con_los_cambios()
        Dim string1 As String = proyectoEnTexto.ToString
        guardaVARIABLE_proyecto_MAIN()
        Dim string2 As String = proyectoEnTexto.ToString
        If Not (string1.Equals(string2)) Then
            GuardaProyectoDirect.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when closing or replacing the project may go ahead, and False on Cancel. It
    ''' serializes to compare, then restores the buffer to its previous text, so the check itself
    ''' does not change proyectoEnTexto.
    ''' </summary>
    Private Function confirmQuit()
        Dim original_string As String = proyectoEnTexto.ToString
        guardaVARIABLE_proyecto_MAIN()
        Dim new_string As String = proyectoEnTexto.ToString
        proyectoEnTexto.Length = 0
        proyectoEnTexto.Append(original_string)
        ' No prompt is shown when the project has a saved path and nothing changed since the last
        ' serialization, or when it still matches the text of a freshly reset project.
        If (proyecto_guardado_boolean) Then
            If (original_string.Equals(new_string)) Then
                Return True
            End If
        End If
        If (new_string.Equals(proyecto_nuevo_after_load)) Then
            Return True
        End If
        Dim resultado As System.Windows.Forms.DialogResult = MessageBox.Show("Save Project before close?", "Direct", MessageBoxButtons.YesNoCancel)
        Dim result As String = resultado.ToString
        ' The dialog result is compared by its name. Yes saves, either directly to the known path
        ' or through the dialog, and then allows the close. No allows the close without saving.
        If (result = "Yes") Then
            If (proyecto_guardado_boolean) Then
                guardaVARIABLE_proyecto_MAIN()
                ' The buffer was refreshed just above, so the current project is written over the
                ' known path.
                Dim arch As New System.IO.StreamWriter(ruta_proyecto_guardado)
                arch.Write(proyectoEnTexto)
                arch.Close()
                arch.Dispose()
            Else
                ' The buffer holds the old text again; the dialog must write the project as it is now.
                guardaVARIABLE_proyecto_MAIN()
                GuardaProyectoDirect.ShowDialog()
            End If
            Return True
        ElseIf (result = "No") Then
            Return True
        ElseIf (result = "Cancel") Then
            Return False
        End If
    End Function

    ''' <summary>
    ''' Proceeds only when confirmQuit allows it. It then resets the project, report data, SPL bars
    ''' and texture state, clears the save path and flag, and empties the buffer.
    ''' </summary>
    Private Sub manejadorNewFile()
        Dim resultadoConfirm As Boolean = True
        If (confirmQuit()) Then
            resultadoConfirm = True
        Else : resultadoConfirm = False
        End If

        If (resultadoConfirm) Then
            Controles.preparacion_cambio_de_project()
            project.projectRESET()
            datosReporte.reset()
            FuncionesGlobales.resetBarrasSpl()
            Manejador.texturaReemplazada()
            Controles.adaptarse_a_project(project)
            Me.Text = Config.version
            proyecto_guardado_boolean = False
            proyectoEnTexto.Length = 0
            ruta_proyecto_guardado = ""
            Controles.actualiza_controles()
            Manejador.variacion_en_sistema()
            ' The reset project is what confirmQuit now takes as unchanged, as after start-up.
            guardaVARIABLE_proyecto_MAIN()
            ' The snapshot is taken after the controls and system have been updated, so it matches
            ' what a later serialization of an untouched new project produces.
            proyecto_nuevo_after_load = proyectoEnTexto.ToString
            proyectoEnTexto.Length = 0
        End If
    End Sub
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        manejadorNewFile()
    End Sub

    ''' <summary>
    ''' Opens another 3D view only while the open count is below the maximum held by Manejador. The
    ''' view gets the current project and is registered with Manejador before it is shown.
    ''' </summary>
    Private Sub crea_new_3d()
        If Manejador.numero_de_soundField_opengl < Manejador.numero_MAXIMO_de_soundField_opengl Then
            ' Control handlers are suppressed while the window is built and are re-enabled once it
            ' is visible.
            Config.controles_deshabilitados = True
            Dim new_form As New System.Windows.Forms.Form
            new_form.Icon = Me.Icon
            new_form.Text = "3d view - Direct"
            new_form.Width = 600
            new_form.Height = 500

            Dim new_Contenedor As New Contenedor_opengl2
            new_Contenedor.soundfield.recibe_projecto(project)

            Manejador.recibe_soundField_opengl(new_Contenedor.soundfield)

            ' The texture is loaded from the path worked out when the project was read.
            If project.textura.texturaIsCargada Then
                new_Contenedor.soundfield.cargar_textura_de_file(project.textura.texturePath)

            End If
            new_Contenedor.Parent = new_form
            new_Contenedor.Dock = System.Windows.Forms.DockStyle.Fill
            new_Contenedor.botonReport.Visible = False

            new_form.Visible = True

            ' Closing the window calls the soundfield's own close handler.
            AddHandler new_form.FormClosed, AddressOf new_Contenedor.soundfield.handls_soundfield_close_event
            Config.controles_deshabilitados = False

            new_Contenedor.barra.PintaBarraSpl()
            ' Making the main form the owner keeps this window above it, and minimizes and closes
            ' it together with the main form.
            new_form.Owner = Me

        End If

    End Sub

End Class
