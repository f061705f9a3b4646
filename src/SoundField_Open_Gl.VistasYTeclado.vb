' Handles camera presets, keyboard and mouse input, and 2D text overlays for the OpenGL sound
' field control. KeyDown, MouseDoubleClick and MouseUp route each event by the current
' modo_de_trabajo to a handler for that mode, so one key can mean different things in different
' modes. Handlers usually switch mode through setModoDeTrabajo, edit project objects, then call
' Manejador.variacion_en_sistema or Refresh so the scene is redrawn. Camera moves store a target
' with setApunta_y_Ubicacion_a_la_que_hay_que_ir and then call IrDondeHayQueIr to travel there, so
' those two calls must stay in that order. The text routines draw in window pixels, push and pop
' both matrices, and turn depth writes and blending back on afterwards.
Imports System
Imports OpenTK
Imports OpenTK.Graphics.OpenGL
Imports OpenTK.GLControl
Imports System.Drawing
Imports System.Windows
Imports System.Windows.Forms
Imports OpenTK.Math
Imports OpenTK.Input
Imports QuickFont
Partial Public Class SoundField_Open_Gl
    Inherits GLControl
    ''' <summary>
    ''' Moves the camera in two legs: the first IrDondeHayQueIr runs to completion toward (-50, 0,
    ''' 30) before the target is changed to (-0.1, 0, 30). The first argument is a fresh punto3d
    ''' with nothing assigned.
    ''' </summary>
    Sub viewParaTextureEditor()
        Dim pUbicacion As New punto3d, pApunta As New punto3d
        pApunta.x = -50.0
        pApunta.y = 0
        pApunta.z = 30
        camara.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pUbicacion, pApunta)
        IrDondeHayQueIr(20, 500)

        pApunta.x = -0.1
        pApunta.y = 0
        pApunta.z = 30
        camara.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pUbicacion, pApunta)
        IrDondeHayQueIr(20, 500)
    End Sub
    ''' <summary>
    ''' Two-leg move like viewParaTextureEditor: it first goes toward (0, -50, 70), then toward (0,
    ''' -0.1, 120).
    ''' </summary>
    Sub viewPlan()
        Dim pUbicacion As New punto3d, pApunta As New punto3d
        pApunta.x = 0
        pApunta.y = -50
        pApunta.z = CDbl(70)
        camara.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pUbicacion, pApunta)
        IrDondeHayQueIr(20, 500)

        pApunta.x = 0
        pApunta.y = -0.1
        pApunta.z = CDbl(120)
        camara.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pUbicacion, pApunta)
        IrDondeHayQueIr(20, 500)
    End Sub
    ''' <summary>
    ''' Single move toward (0, -100, 0), using 1000 as the second argument of IrDondeHayQueIr where
    ''' the two-leg presets use 500.
    ''' </summary>
    Sub viewSide()
        Dim pUbicacion As New punto3d, pApunta As New punto3d
        pApunta.x = 0.0
        pApunta.y = -100
        pApunta.z = 0
        camara.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pUbicacion, pApunta)
        IrDondeHayQueIr(20, 1000)
    End Sub
    Sub viewFront()
        Dim pUbicacion As New punto3d, pApunta As New punto3d
        pApunta.x = 100.0
        pApunta.y = 0
        pApunta.z = 0
        camara.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pUbicacion, pApunta)
        IrDondeHayQueIr(20, 1000)
    End Sub

    Sub viewdefault()
        Dim pUbicacion As New punto3d, pApunta As New punto3d
        pApunta.x = -50.0
        pApunta.y = -50
        pApunta.z = CDbl(30)
        camara.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pUbicacion, pApunta)
        IrDondeHayQueIr(20, 1000)
    End Sub

    ''' <summary>
    ''' Hands this control's numero_de_identificacion to Manejador so it can release the OpenGL
    ''' resources tied to that id.
    ''' </summary>
    Sub destruccion()
        Manejador.destruye_opengl(numero_de_identificacion)
    End Sub

    Private Sub keyPressed(ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Dispatches each key press by the current mode. A mode that matches none of these branches
    ''' ignores the key.
    ''' </summary>
    Private Sub SoundField_Open_Gl_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If modo_de_trabajo = MODO_AUDIENCIA Then
            keyPressed_MODO_AUDIENCIA(e)
        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            keyPressed_MODO_MIDIENDO(e)
        ElseIf modo_de_trabajo = MODO_NORMAL Then
            keyPressed_MODO_NORMAL(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            keyPressed_MODO_SELECCIONA_PUNTO_EN_PISO(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            keyPressed_MODO_SELECCIONA_SPEAKER(e)
        ElseIf modo_de_trabajo = MODO_SOMBRAS Then
            keyPressed_MODO_SOMBRAS(e)
        ElseIf modo_de_trabajo = MODO_ESFERA Then
            keyPressed_MODO_ESFERA(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            keyPressed_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(e)
        ElseIf modo_de_trabajo = MODO_AJUSTE_POSICION_SPEAKER Then
            keyPressed_MODO_AJUSTE_POSICION_SPEAKER(e)
        ElseIf modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
            keyPressed_MODO_RECTANGULO_SELECCIONADOR(e)
        End If
    End Sub

    ''' <summary>
    ''' Keys used while picking a speaker. nDeSpeakerMasCercanoSeleccionando is 0 when no speaker is
    ''' highlighted, so L and F do nothing in that case.
    ''' </summary>
    Private Sub keyPressed_MODO_SELECCIONA_SPEAKER(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            setModoDeTrabajo(MODO_NORMAL)
            Manejador.variacion_en_sistema()

            Exit Sub
        End If
        If e.KeyCode = Keys.L Then
            Dim n As Integer = nDeSpeakerMasCercanoSeleccionando
            ' The mode is set to normal directly, without setModoDeTrabajo, for the duration of
            ' the camera trip. The selection mode is restored afterwards through setModoDeTrabajo.
            If n <> 0 Then
                modo_de_trabajo = MODO_NORMAL
                Refresh()
                c_speaker(n).irALocate()
                IrDondeHayQueIr(20, 400)
                setModoDeTrabajo(MODO_SELECCIONA_SPEAKER)
                Refresh()
            End If
            Exit Sub
        End If
        If e.KeyCode = Keys.F Then
            Dim n As Integer = nDeSpeakerMasCercanoSeleccionando
            ' The chosen index is stored before the camera moves and the dialog opens, so the
            ' adjust dialog works on this speaker once MODO_AJUSTE_POSICION_SPEAKER is active.
            If n <> 0 Then
                datosModoAjustePosicionSpeaker.nDeSpeakerActual = n
                irHaciaAtrasDelParlanteParaAjusteFino(n)
                haceAparecerDialogo_modo_ajuste()
                modo_de_trabajo = MODO_AJUSTE_POSICION_SPEAKER
                Refresh()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same drawing as dibujaTextoEnCoordenadas2d. The r, g and b arguments build a colour that is
    ''' never applied; the text colour comes from coloresUI.textoEnPantalla3d.
    ''' </summary>
    Sub dibujaTextoEnCoordenadas2d_DEPRECATED(ByVal texto As String, ByVal x As Integer, ByVal y As Integer, ByVal tamaño As Single, ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
        Dim f As New System.Drawing.Font("arial", tamaño)
        Dim q As New QFont(f)
        Dim s As New System.Drawing.SizeF
        s = q.Measure(texto)

        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix()
        GL.LoadIdentity()
        GL.Ortho(0, Width, Height, 0, 0, 1)

        GL.MatrixMode(MatrixMode.Modelview)
        GL.PushMatrix()
        GL.LoadIdentity()

        GL.DepthMask(False)
        GL.Disable(EnableCap.Blend)
        GL.Color3(Config.coloresUI.backColorDeTextoEnPantalla3d)
        GL.Begin(PrimitiveType.Quads)
        GL.Vertex2(x - 4, y - 1)
        GL.Vertex2(x + s.Width + 4, y - 1)
        GL.Vertex2(x + s.Width + 4, y + s.Height + 1)
        GL.Vertex2(x - 4, y + s.Height + 1)
        GL.End()
        Dim cc As Color = Color.FromArgb(r, g, b)
        q.Options.Colour = coloresUI.textoEnPantalla3d
        QFont.Begin()
        GL.Translate(x, y, 0.0F)
        q.Print(texto)
        GL.Disable(EnableCap.Texture2D)

        GL.DepthMask(True)

        GL.PopMatrix()

        GL.MatrixMode(MatrixMode.Projection)
        GL.PopMatrix()

        GL.MatrixMode(MatrixMode.Modelview)

        QFont.End()
        GL.Enable(EnableCap.Blend)
        If texturaCargadaLocalmente = True Then
            Me.cargar_textura_de_file(project.textura.texturePath)
        End If


    End Sub
    ''' <summary>
    ''' Draws one label at pixel (x, y) on a filled background box. The box is padded 4 px on each
    ''' side and 1 px above and below the measured text. Example: x=10, y=20 and a 50x12 measurement
    ''' give a quad from (6,19) to (64,33).
    ''' </summary>
    Sub dibujaTextoEnCoordenadas2d(ByVal texto As String, ByVal x As Integer, ByVal y As Integer, ByVal tamaño As Single)
        Dim f As New System.Drawing.Font("arial", tamaño)
        Dim q As New QFont(f)
        Dim s As New System.Drawing.SizeF
        s = q.Measure(texto)

        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix()
        GL.LoadIdentity()
        ' Orthographic projection with top at 0 and bottom at Height, so y grows downward like
        ' WinForms mouse coordinates, and x and y can be passed straight from screen positions.
        GL.Ortho(0, Width, Height, 0, 0, 1)

        GL.MatrixMode(MatrixMode.Modelview)
        GL.PushMatrix()
        GL.LoadIdentity()

        ' Depth writes are off so the overlay is not hidden by scene geometry. Blending is off so
        ' the background box is opaque.
        GL.DepthMask(False)
        GL.Disable(EnableCap.Blend)
        GL.Color3(Config.coloresUI.backColorDeTextoEnPantalla3d)
        GL.Begin(PrimitiveType.Quads)
        GL.Vertex2(x - 4, y - 1)
        GL.Vertex2(x + s.Width + 4, y - 1)
        GL.Vertex2(x + s.Width + 4, y + s.Height + 1)
        GL.Vertex2(x - 4, y + s.Height + 1)
        GL.End()
        q.Options.Colour = coloresUI.textoEnPantalla3d
        QFont.Begin()
        ' Moves the text origin to the label position before printing. This happens inside
        ' QFont.Begin, on the modelview matrix loaded as identity above.
        GL.Translate(x, y, 0.0F)
        q.Print(texto)
        GL.Disable(EnableCap.Texture2D)

        GL.DepthMask(True)

        GL.PopMatrix()

        GL.MatrixMode(MatrixMode.Projection)
        GL.PopMatrix()

        GL.MatrixMode(MatrixMode.Modelview)

        QFont.End()
        GL.Enable(EnableCap.Blend)
        ' The font objects are created per call, so they are disposed here to release them.
        q.Dispose()
        f.Dispose()

        ' After the overlay turns off 2D texturing, a locally loaded project texture is loaded
        ' again from its path so the scene texture is back for later drawing.
        If texturaCargadaLocalmente = True Then
            Me.cargar_textura_de_file(project.textura.texturePath)
        End If


    End Sub
    ''' <summary>
    ''' Batch version that draws every entry of datosParaTextoEnLote in one projection setup.
    ''' Entries are 1-based up to numeroDeTextos, and a count of 0 draws nothing but still pushes
    ''' and pops the matrices. The initial x and y of 10 are overwritten by each entry's point.
    ''' </summary>
    Sub dibujaTextoEnCoordenadas2d_EN_LOTE(ByVal tamaño As Single)
        Dim x As Integer = 10
        Dim y As Integer = 10
        Dim f As New System.Drawing.Font("arial", tamaño)
        Dim q As New QFont(f)
        Dim s As System.Drawing.SizeF

        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix()
        GL.LoadIdentity()
        GL.Ortho(0.0, Width, Height, 0.0, 0.0, 1.0)

        GL.MatrixMode(MatrixMode.Modelview)
        GL.PushMatrix()
        GL.LoadIdentity()

        GL.DepthMask(False)
        GL.Disable(EnableCap.Blend)
        GL.Color3(Config.coloresUI.backColorDeTextoEnPantalla3d)
        ' First pass: all background quads share one colour, which is set once before the loop.
        ' Drawing every box before any text keeps a later box from covering an earlier label where
        ' they overlap.
        For n As Integer = 1 To datosParaTextoEnLote.numeroDeTextos
            s = q.Measure(datosParaTextoEnLote.texto(n))
            x = datosParaTextoEnLote.punto(n).X
            y = datosParaTextoEnLote.punto(n).Y
            GL.Begin(PrimitiveType.Quads)
            GL.Vertex2(x - 4, y - 1)
            GL.Vertex2(x + s.Width + 4, y - 1)
            GL.Vertex2(x + s.Width + 4, y + s.Height + 1)
            GL.Vertex2(x - 4, y + s.Height + 1)

            GL.End()
        Next
        q.Options.Colour = coloresUI.textoEnPantalla3d
        ' Second pass: each label gets its own QFont.Begin/End pair and is translated to its point
        ' before printing.
        For n As Integer = 1 To datosParaTextoEnLote.numeroDeTextos
            QFont.Begin()
            x = datosParaTextoEnLote.punto(n).X
            y = datosParaTextoEnLote.punto(n).Y

            GL.Translate(CSng(x), CSng(y), 0.0F)
            q.Print(datosParaTextoEnLote.texto(n))
            QFont.End()
        Next


        GL.Disable(EnableCap.Texture2D)

        GL.DepthMask(True)

        GL.PopMatrix()

        GL.MatrixMode(MatrixMode.Projection)
        GL.PopMatrix()

        GL.MatrixMode(MatrixMode.Modelview)

        GL.Enable(EnableCap.Blend)
        q.Dispose()
        f.Dispose()
        If texturaCargadaLocalmente = True Then
            Me.cargar_textura_de_file(project.textura.texturePath)
        End If

    End Sub
    ''' <summary>
    ''' Places the camera target using speaker n's shape. The first argument is the speaker
    ''' position. The second is the local offset (-5, 1, 2), rotated about x, then y, then z by the
    ''' speaker's angles and then shifted by its position. Example: with zero rotations and the
    ''' speaker at (10, 0, 1), the second point is (5, 1, 3).
    ''' </summary>
    Sub irHaciaAtrasDelParlanteParaAjusteFino(ByVal n As Integer)
        Dim s As Speakers
        s = project.speaker(n)
        ' Sets the shared camera state and moves Manejador.ultimaVentana3dOcupada, the last used
        ' 3D window, which is not necessarily Me.
        CamaraDeVideo.setHayQueIr(True)
        Dim pUbicacion As New punto3d
        pUbicacion.x = CDbl(s.forma.getUbicacionX())
        pUbicacion.y = CDbl(s.forma.getUbicacionY())
        pUbicacion.z = CDbl(s.forma.getUbicacionZ())
        Dim pApunta As New punto3d

        pApunta.x = -5
        pApunta.y = 1
        pApunta.z = 2

        ' The order of rotation matters: rotating about x, then y, then z gives a different point
        ' than any other order once two angles are nonzero.
        pApunta = Calculador.rotar_en_x(pApunta, CDbl(s.forma.getRotacion_x()))
        pApunta = Calculador.rotar_en_y(pApunta, CDbl(s.forma.getRotacion_y()))
        pApunta = Calculador.rotar_en_z(pApunta, CDbl(s.forma.getRotacion_z()))


        pApunta.x = pApunta.x + s.forma.getUbicacionX()
        pApunta.y = pApunta.y + s.forma.getUbicacionY()
        pApunta.z = pApunta.z + s.forma.getUbicacionZ()
        CamaraDeVideo.setApunta_y_Ubicacion_a_la_que_hay_que_ir(pUbicacion, pApunta)
        Manejador.ultimaVentana3dOcupada.IrDondeHayQueIr(25, 700)
        Manejador.ultimaVentana3dOcupada.Refresh()
    End Sub
    Sub andate_A_MODO_NORMAL()
        setModoDeTrabajo(MODO_NORMAL)
    End Sub
    ''' <summary>
    ''' Escape and S both leave shadow mode.
    ''' </summary>
    Private Sub keyPressed_MODO_SOMBRAS(ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.S Then
            setModoDeTrabajo(MODO_NORMAL)
            Manejador.variacion_en_sistema()
        End If
    End Sub
    ''' <summary>
    ''' Leaving adjust mode also hides the adjust dialog opened by the F key in speaker selection.
    ''' </summary>
    Private Sub keyPressed_MODO_AJUSTE_POSICION_SPEAKER(ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.S Then
            Dialogo_modo_ajuste_ubicacion_speaker.Visible = False
            setModoDeTrabajo(MODO_NORMAL)
            Manejador.variacion_en_sistema()
        End If
    End Sub
    ''' <summary>
    ''' Normal-mode shortcuts. Refresh runs after every key, including keys with no case.
    ''' </summary>
    Private Sub keyPressed_MODO_NORMAL(ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode

            ' Each press zooms two steps.
            Case Keys.I
                camara.zoomIn()
                camara.zoomIn()

            Case Keys.O
                camara.zoomOut()
                camara.zoomOut()

            ' Flips the global air-attenuation flag, notifies Manejador so results are recomputed,
            ' and syncs the dialog's controls with the new value.
            Case Keys.A
                Dim habiaAtenuacionDeAire As Boolean
                habiaAtenuacionDeAire = Config.atenuacionDelAire
                If habiaAtenuacionDeAire = True Then
                    Config.atenuacionDelAire = False
                Else
                    Config.atenuacionDelAire = True
                End If
                Manejador.variacion_en_sistema()
                Dialogo_atenuacionAire.actualizarControles()

            ' Same toggle pattern for the laser flag, with the preferences dialog synced
            ' afterwards.
            Case Keys.Z
                Dim hayQueDejarHabilitado As Boolean = Config.laserEnabled
                If hayQueDejarHabilitado = True Then
                    Config.laserEnabled = False
                Else
                    Config.laserEnabled = True
                End If
                Manejador.variacion_en_sistema()
                Dialogo_preferencias.actualizarControles()

            Case Keys.S
                setModoDeTrabajo(MODO_RECTANGULO_SELECCIONADOR)
                Manejador.variacion_en_sistema()

            Case Keys.M
                coverageTheMovie()

            Case Keys.P
                setModoDeTrabajo(MODO_SELECCIONA_PUNTO_EN_PISO)

            Case Keys.Space
                setModoDeTrabajo(MODO_SELECCIONA_SPEAKER)

            Case Keys.R
                toggleProbeOnMics()

            Case Keys.Q
                toggleMoveRotateCamera()

            Case Keys.D1
                viewPlan()

            Case Keys.D2
                viewSide()

            Case Keys.D3
                viewFront()

            Case Keys.D
                FuncionesGlobales.muestraDoToSelected()

        End Select
        Refresh()

    End Sub
    ''' <summary>
    ''' Any camera mode other than MODO_NORMAL_ROTACION switches to rotation. The button caption and
    ''' colour are set to match the mode just chosen.
    ''' </summary>
    Sub toggleMoveRotateCamera()

        If camara.getModo() = CamaraDeVideo.MODO_NORMAL_ROTACION Then
            camara.setModo(CamaraDeVideo.MODO_DRAGGED)
            botonMoveRotate.Text = "M"
            botonMoveRotate.BackColor = Colores.controlBackgroundSeleccionado
        Else
            camara.setModo(CamaraDeVideo.MODO_NORMAL_ROTACION)
            botonMoveRotate.Text = "R"
            botonMoveRotate.BackColor = Colores.controlBackgroundNormal
        End If
    End Sub
    ''' <summary>
    ''' Escape is two-stage: with a first point already chosen it only clears the chosen points.
    ''' With none chosen it also returns to normal mode.
    ''' </summary>
    Private Sub keyPressed_MODO_AUDIENCIA(ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Escape
                If datosModoAudiencia.booleanP1Elegido = False Then
                    setModoDeTrabajo(MODO_NORMAL)
                End If
                datosModoAudiencia.resetP1P2P3()
        End Select
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Same two-stage Escape as the audience mode, using datosModoMidiendo.
    ''' </summary>
    Private Sub keyPressed_MODO_MIDIENDO(ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Escape
                If datosModoMidiendo.booleanP1Elegido = False Then
                    setModoDeTrabajo(MODO_NORMAL)
                End If
                datosModoMidiendo.reset()
        End Select
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Escape and S both clear the rectangle selection and return to normal.
    ''' Manejador.variacion_en_sistema runs for every key, including keys with no case.
    ''' </summary>
    Private Sub keyPressed_MODO_RECTANGULO_SELECCIONADOR(ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Escape
                datosModoRectanguloSeleccionador.resetDatos()
                setModoDeTrabajo(MODO_NORMAL)
            Case Keys.S
                datosModoRectanguloSeleccionador.resetDatos()
                setModoDeTrabajo(MODO_NORMAL)
            Case Keys.D
                FuncionesGlobales.muestraDoToSelected()
            Case Keys.C
                Me.project.copiarMultiplesCajasSeleccionadas()
        End Select
        Manejador.variacion_en_sistema()
    End Sub
    ''' <summary>
    ''' Each action uses datosModoPuntoPiso.pCandidato, the floor point picked in this mode. Escape
    ''' is two-stage as in the other picking modes.
    ''' </summary>
    Private Sub keyPressed_MODO_SELECCIONA_PUNTO_EN_PISO(ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Escape
                If datosModoPuntoPiso.numeroDePuntosClickeados = 0 Then
                    setModoDeTrabajo(MODO_NORMAL)
                End If
                datosModoPuntoPiso.reset()
                Manejador.variacion_en_sistema()
            Case Keys.M

                Dim sm As Integer = CInt(determinaSiguienteMicrofonoDisponible())          'siguiente microfono
                ' With no free microphone, a new one is added and its index is taken as
                ' numeroDeMics, that is, the last slot.
                If sm = -1 Then
                    FuncionesGlobales.añadeUnMic()
                    sm = Me.project.numeroDeMics
                End If

                Me.project.mic(sm).image.setUbicacionXYZ(datosModoPuntoPiso.pCandidato.x, datosModoPuntoPiso.pCandidato.y, datosModoPuntoPiso.pCandidato.z)
                Me.project.mic(sm).image.actualizar_puntos()
                Me.project.mic(sm).setOn(True)
                actualiza_controles_mics()

                Manejador.variacion_en_sistema()

            ' Installs a speaker at the candidate point, passing 0.0 as the second argument.
            Case Keys.Enter

                Me.project.instalaUnSpeakerEnPunto(datosModoPuntoPiso.pCandidato, 0.0)
                Manejador.variacion_en_sistema()
                actualiza_controles_speaker()

            Case Keys.A
                Dim sp As Integer = CInt(project.determinaSiguienteAudienciaDisponible())
                ' Same reuse-or-add rule as microphones, but it uses project.numeroDePlanos, the
                ' last plane, after the main form adds an audience.
                If sp = -1 Then
                    acceso.mainForm.añadeUnaAudiencia()
                    sp = project.numeroDePlanos
                End If

                Dim u As New punto3d
                u.x = datosModoPuntoPiso.pCandidato.x
                u.y = datosModoPuntoPiso.pCandidato.y
                u.z = datosModoPuntoPiso.pCandidato.z
                project.plano(sp).setUbicacion(u)
                project.plano(sp).actualizar_puntos()
                Me.project.plano(sp).setOn(True)
                actualiza_controles_audiencias()
                Manejador.variacion_en_sistema()

            Case Keys.V

                ' Pasting needs at least one clicked point. The point data is cleared afterwards,
                ' so the next paste needs a new click.
                If datosModoPuntoPiso.numeroDePuntosClickeados >= 1 Then
                    Me.project.pegarMultiplesCajasCopiadas()
                    actualiza_controles_speaker()
                    datosModoPuntoPiso.reset()
                    Manejador.variacion_en_sistema()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Returns the first microphone, in index order, that is off and sits exactly at (10, 0, 0), or
    ''' -1 when none matches. Example: mic 1 on and mic 2 off at (10, 0, 0) returns 2. The result is
    ''' an Object, which callers convert with CInt.
    ''' </summary>
    Private Function determinaSiguienteMicrofonoDisponible() As Object
        Dim sp As Integer = -1
        For n As Integer = 1 To Me.project.numeroDeMics
            If Me.project.mic(n).isOn = False And Me.project.mic(n).image.ubicacion.x = 10.0 And _
                Me.project.mic(n).image.ubicacion.y = 0.0 And _
                Me.project.mic(n).image.ubicacion.z = 0.0 Then
                sp = n
                Exit For
            End If
        Next
        Return sp
    End Function
    Private Sub keyPressed_MODO_ESFERA(ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Escape
                setModoDeTrabajo(MODO_NORMAL)
        End Select
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Escape changes the mode but does not leave the method, so the checks below still run for
    ''' that key code.
    ''' </summary>
    Private Sub keyPressed_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim c As Integer = e.KeyCode

        If c = Keys.Escape Then
            setModoDeTrabajo(MODO_NORMAL)
        End If

        Dim isLadoDelWireFrame As Boolean = False
        ' Keys.D0 is 48 and Keys.D9 is 57, so keys 1 to 9 map to microphones 1 to 9, and key 0 is
        ' excluded by the strict comparison. Example: pressing 3 gives 51 - 48 = 3.
        If (c <= Keys.D9) And (c > Keys.D0) Then
            Dim cara As Integer = c - 48
            Me.project.mic(cara).image.setUbicacionXYZ(datosModoPuntoEnWireframe.pCandidato.x, datosModoPuntoEnWireframe.pCandidato.y, datosModoPuntoEnWireframe.pCandidato.z)
            Me.project.mic(cara).image.actualizar_puntos()
            Me.project.mic(cara).setOn(True)
            actualiza_controles_mics()
            Manejador.variacion_en_sistema()
        End If

        If c = Keys.Enter Then
            Me.project.instalaUnSpeakerEnPunto(datosModoPuntoEnWireframe.pCandidato, 0.0)
            Manejador.variacion_en_sistema()
            actualiza_controles_speaker()
        End If


        Me.Refresh()
    End Sub
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'SoundField_Open_Gl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Name = "SoundField_Open_Gl"
        Me.ResumeLayout(False)

    End Sub

    Private Sub MoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub mouse_doubleClick()

    End Sub
    Private Sub SoundField_Open_Gl_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick

        If modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            mouse_doubleClic_MODO_SELECCIONA_SPEAKER(e)
        End If
    End Sub
    ''' <summary>
    ''' Opens a floating, always-on-top window holding a Control_Speaker for the highlighted
    ''' speaker. Config.controles_deshabilitados is saved, forced to True while the control is
    ''' filled and laid out, and then restored to its saved value.
    ''' </summary>
    Private Sub mouse_doubleClic_MODO_SELECCIONA_SPEAKER(ByVal e As System.Windows.Forms.MouseEventArgs)
        If nDeSpeakerMasCercanoSeleccionando = 0 Then Exit Sub

        Dim noTenianControlesDeshabilitados As Boolean = Config.controles_deshabilitados

        Config.controles_deshabilitados = True

        Dim f As Form = Nothing
        f = New Form
        f.Icon = direct.Icon

        Dim n As Integer = nDeSpeakerMasCercanoSeleccionando
        Dim c As New Control_Speaker

        c.recibe_speaker(project.speaker(n))
        c.setTipoDeControlSpeaker_normal_o_flotante(Control_Speaker.TIPO_CONTROL_SPEAKER_FLOTANTE)
        c.actualizar()

        ' The floating panel is positioned at (5, 5) and reparented into the new 1100x110 form
        ' before the form is shown.
        c.mueveControlesParaFlotar()
        c.jPanelFlotante.Top = 5
        c.jPanelFlotante.Left = 5
        c.jPanelFlotante.Parent = f
        f.Width = 1100
        f.Height = 110
        f.Visible = True
        f.TopMost = True

        Config.controles_deshabilitados = noTenianControlesDeshabilitados

    End Sub

    Private Sub SoundField_Open_Gl_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub SoundField_Open_Gl_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        mouse_up(e)
    End Sub

    ''' <summary>
    ''' Only the rectangle-selection mode reacts to mouse release.
    ''' </summary>
    Private Sub mouse_up(ByVal e As System.Windows.Forms.MouseEventArgs)
        If modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
            mouse_up_MODO_RECTANGULO_SELECCIONADOR(e)
        End If
    End Sub

    ''' <summary>
    ''' Releasing the mouse clears the rectangle data and invalidates the control so the rectangle
    ''' is no longer drawn.
    ''' </summary>
    Private Sub mouse_up_MODO_RECTANGULO_SELECCIONADOR(ByVal e As System.Windows.Forms.MouseEventArgs)
        datosModoRectanguloSeleccionador.resetDatos()
        Me.Invalidate()
    End Sub
End Class
