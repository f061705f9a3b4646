' Renders each frame of the 3D sound-field view on an OpenTK GL control, plus the on-screen
' overlays for each work mode. dibuja_EL_MUNDO is the per-frame entry: it paints the sky and
' ground backdrop, then the scene objects, then the overlay for the current modo_de_trabajo, then
' probes. World points, whose third coordinate is height, are sent to OpenGL as (x, z, -y). The 2D
' overlays push both matrix stacks, switch to a pixel-sized orthographic projection with depth
' writes off, and pop back in reverse order. Shadow mode colours every mesh cell whose centre
' haySombraEnPunto reports as hidden from all active speakers.
Imports OpenTK
Imports OpenTK.Graphics.OpenGL


Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl




    'MODOS

    Sub dibuja_MODO_MIDIENDO()
        ' Measuring overlay with two states: before the first point is fixed, only a red cross
        ' follows the selected point; afterwards a blue cross marks the fixed point, a green
        ' segment joins the two, and the distance is printed.
        dibujaElNombreDelModo("Mode: Measuring")
        GL.LineWidth(5)
        GL.Color3(Color.Blue)

        Dim px, py As Double
        Dim punto, punto_final1 As New punto3d
        'dibuja una cruz para representar el punto seleccionado

        px = Calculador.distancia_3d(camara.ubicacion, punto_seleccionado) / 100
        ' px, computed just above as one hundredth of the camera-to-point distance, is the
        ' half-length of each cross arm, so the crosses keep about the same screen size when
        ' zooming; a point 250 units away gets arms reaching 2.5 to each side.
        py = px
        Dim p1, p2 As New punto3d
        Dim r, g, b As Integer
        Dim distancia As Double
        ' With no first point chosen, only the cursor cross is drawn and the Sub returns early.
        If datosModoMidiendo.booleanP1Elegido = False Then
            GL.Color3(Color.Red)
            GL.Begin(PrimitiveType.Lines)
            ' Each vertex is remapped to (x, z, -y) so the world's height axis becomes OpenGL's
            ' vertical axis.
            GL.Vertex3(punto_seleccionado.x + py, punto_seleccionado.z, -punto_seleccionado.y)
            GL.Vertex3(punto_seleccionado.x - py, punto_seleccionado.z, -punto_seleccionado.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z + py, -punto_seleccionado.y)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z - py, -punto_seleccionado.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y + py)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y - py)
            GL.End()
            Exit Sub
        End If

        If datosModoMidiendo.booleanP1Elegido = True Then
            Dim punto1 As punto3d = datosModoMidiendo.p1
            GL.Color3(Color.Blue)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto1.x + py, punto1.z, -punto1.y)
            GL.Vertex3(punto1.x - py, punto1.z, -punto1.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto1.x, punto1.z + py, -punto1.y)
            GL.Vertex3(punto1.x, punto1.z - py, -punto1.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto1.x, punto1.z, -punto1.y + py)
            GL.Vertex3(punto1.x, punto1.z, -punto1.y - py)
            GL.End()

            ' The red cross stays on punto_seleccionado, so it tracks the cursor while the blue
            ' one stays on p1.
            GL.Color3(Color.Red)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto_seleccionado.x + py, punto_seleccionado.z, -punto_seleccionado.y)
            GL.Vertex3(punto_seleccionado.x - py, punto_seleccionado.z, -punto_seleccionado.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z + py, -punto_seleccionado.y)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z - py, -punto_seleccionado.y)
            GL.End()

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y + py)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y - py)
            GL.End()

            GL.Color3(Color.Green)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(punto1.x, punto1.z, -punto1.y)
            GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y)
            GL.End()

            r = colorTextoNormalEnOpenGl.R
            g = colorTextoNormalEnOpenGl.G
            b = colorTextoNormalEnOpenGl.B
            Dim unidad As String
            ' A unidad_de_medida of exactly 1 is labelled metres; any other value is labelled
            ' feet.
            If unidad_de_medida = 1 Then
                unidad = " m."
            Else
                unidad = " ft."

            End If
            ' The raw distance is divided by unidad_de_medida and rounded to one decimal: with a
            ' factor of 1, a distance of 7.26 gives Round(72.6) = 73, then 7.3 m.
            distancia = Calculador.distancia_3d(punto_seleccionado, datosModoMidiendo.p1)
            distancia /= unidad_de_medida
            distancia = Math.Round(distancia * 10) / 10
            Dim str As String
            str = "Distance: " & distancia & unidad
            dibujaTextoEnCoordenadas2d(str, 10, 35, 12)


        End If

    End Sub
    ''' <summary>
    ''' Draws three coloured axes through the speaker being adjusted, turned with that speaker's
    ''' rotation, so the user can see its local orientation.
    ''' </summary>
    Sub dibuja_MODO_AJUSTE_POSICION_SPEAKER()
        dibujaElNombreDelModo("Mode: Speaker fine adjustement")
        ' The mode name is already drawn, so it still shows when the speaker is off; only the axes
        ' are skipped.
        If project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).isOn = False Then
            Exit Sub
        End If
        Dim parlante_ As Wireframe = project.speaker(datosModoAjustePosicionSpeaker.nDeSpeakerActual).forma

        'be begin calculating the 3 axis

        Dim ejes(3) As Linea
        ' The arrays are used from index 1; slot 0 stays empty.
        For i As Integer = 1 To 3
            ejes(i) = New Linea
        Next
        ' Each axis runs from -2 to +2 along its own direction, centred on the origin before being
        ' moved to the speaker.
        Dim largo As Double = 4
        ejes(1).p1.x = -largo / 2
        ejes(1).p2.x = largo / 2

        ejes(2).p1.y = -largo / 2
        ejes(2).p2.y = largo / 2


        ejes(3).p1.z = -largo / 2
        ejes(3).p2.z = largo / 2

        Dim p1, p2 As New punto3d

        GL.LineWidth(5)

        ' Endpoints are rotated about x, then y, then z while still centred on the origin, and
        ' only then shifted to the speaker location; doing the shift first would swing the axes
        ' around the world origin instead of the speaker.
        For i As Integer = 1 To 3
            ejes(i).p1 = Calculador.rotar_en_x(ejes(i).p1, parlante_.getRotacion_x)
            ejes(i).p1 = Calculador.rotar_en_y(ejes(i).p1, parlante_.getRotacion_y)
            ejes(i).p1 = Calculador.rotar_en_z(ejes(i).p1, parlante_.getRotacion_z)

            ejes(i).p2 = Calculador.rotar_en_x(ejes(i).p2, parlante_.getRotacion_x)
            ejes(i).p2 = Calculador.rotar_en_y(ejes(i).p2, parlante_.getRotacion_y)
            ejes(i).p2 = Calculador.rotar_en_z(ejes(i).p2, parlante_.getRotacion_z)

            ejes(i).p1.x += parlante_.getUbicacionX
            ejes(i).p1.y += parlante_.getUbicacionY
            ejes(i).p1.z += parlante_.getUbicacionZ

            ejes(i).p2.x += parlante_.getUbicacionX
            ejes(i).p2.y += parlante_.getUbicacionY
            ejes(i).p2.z += parlante_.getUbicacionZ

            ' The finished world points are converted to OpenGL orientation before drawing.
            p1 = punto3d_a_orientacion_open_gl(ejes(i).p1)
            p2 = punto3d_a_orientacion_open_gl(ejes(i).p2)

            ' Axis 1 (x) is red, axis 2 (y) green, axis 3 (z) blue.
            If i = 1 Then
                GL.Color3(Color.Red)
            Else
                If i = 2 Then
                    GL.Color3(Color.Green)
                Else
                    GL.Color3(Color.Blue)
                End If
            End If

            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p1.x, p1.y, p1.z)
            GL.Vertex3(p2.x, p2.y, p2.z)
            GL.End()

        Next


    End Sub
    ''' <summary>
    ''' Paints a full-window gradient backdrop split at the horizon line, where the ground plane
    ''' meets the far distance, so the sky and floor line up with the camera.
    ''' </summary>
    Public Sub dibuja_cielo()
        Dim yValor As Single
        Dim xWorld As Single
        Dim zWorld As Single

        Dim viewPortVector2forTopPixel As New Vector2(0, 0)
        Dim directionVector3dForTopPixel As Vector3d
        ' Screen corner (0, 0) and then (Width, Height) are both unprojected at depth 1, giving
        ' two world points whose difference dif sets a line through the view.
        directionVector3dForTopPixel = Util.ScreenToWorld(viewPortVector2forTopPixel, 1)
        viewPortVector2forTopPixel = New Vector2(Me.Width, Me.Height)
        Dim topPixelDirectionVector3d As Vector3d = Util.ScreenToWorld(viewPortVector2forTopPixel, 1)
        Dim dif = topPixelDirectionVector3d - directionVector3dForTopPixel
        ' Walks along that line to where Y is zero, the ground plane in OpenGL orientation: x = x0
        ' - y0 * dif.X / dif.Y, and likewise for z.
        xWorld = directionVector3dForTopPixel.X - (directionVector3dForTopPixel.Y * dif.X / dif.Y)
        zWorld = directionVector3dForTopPixel.Z - (directionVector3dForTopPixel.Y * dif.Z / dif.Y)


        Dim worldVector3ForTopPixel As New Vector3(xWorld, 0, zWorld)
        Dim viewPortVector2ForHorizon As Vector2

        ' The ground point is projected back to the screen; its row is flipped as Height minus Y
        ' to match the Ortho call below, whose y is 0 at the top.
        viewPortVector2ForHorizon = Util.WorldToScreen(worldVector3ForTopPixel)

        yValor = (Me.Height - viewPortVector2ForHorizon.Y)
        ' Both matrices are saved and reset so the quads can be given in pixels without disturbing
        ' the 3D camera.
        GL.MatrixMode(MatrixMode.Modelview)
        GL.PushMatrix()
        GL.LoadIdentity()
        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix()
        GL.LoadIdentity()
        GL.Ortho(0, Me.Width, Me.Height, 0, 0, 1)
        ' Depth writes are off so the backdrop fills no depth and all 3D geometry drawn later
        ' covers it.
        GL.DepthMask(False)

        ' Sky quad from the top edge down to the horizon row, shaded from cieloSuperior at the top
        ' to cieloInferior at the horizon.
        GL.Begin(PrimitiveType.Quads)
        GL.Color4(coloresUI.cieloSuperior)
        GL.Vertex2(0.0, 0.0)
        GL.Vertex2(Me.Width, 0.0)
        GL.Color4(coloresUI.cieloInferior)
        GL.Vertex2(Me.Width, yValor)
        GL.Vertex2(0, yValor)
        GL.End()

        ' Ground quad from the horizon row to the bottom edge, shaded from sueloSuperior to
        ' sueloInferior.
        GL.Begin(PrimitiveType.Quads)
        GL.Color4(coloresUI.sueloSuperior)
        GL.Vertex2(0.0, yValor)
        GL.Vertex2(Me.Width, yValor)

        GL.Color4(coloresUI.sueloInferior)
        GL.Vertex2(Me.Width, Me.Height)
        GL.Vertex2(0, Me.Height)
        GL.End()
        GL.DepthMask(True)
        ' The first PopMatrix runs while Projection is current and restores the projection; the
        ' mode is then switched back so the second restores the modelview.
        GL.PopMatrix()
        GL.MatrixMode(MatrixMode.Modelview)
        GL.PopMatrix()
    End Sub

    ''' <summary>
    ''' Draws the whole scene for one frame; the order of calls sets which layers end up on top.
    ''' </summary>
    Public Sub dibuja_EL_MUNDO()

        ' Only sets the colour a later clear will use; nothing in this method clears the buffers.
        GL.ClearColor(coloresUI.clearcolor)
        Dim cleanDrawWatch As Stopwatch = Stopwatch.StartNew()

        ' The sky goes first because it writes no depth and must sit behind everything else.
        dibuja_cielo()
        dibuja_grilla()
        dibuja_los_ejes()
        dibujaTextura()
        dibujaSpeakers()

        ' The speaker-adjust axes are drawn right after the speakers so they overlay the speaker
        ' they belong to.
        If modo_de_trabajo = MODO_AJUSTE_POSICION_SPEAKER Then
            dibuja_MODO_AJUSTE_POSICION_SPEAKER()
        End If

        If laserEnabled Then
            dibuja_laser_cajas()
        End If

        dibujaLineArrays()
        dibujaMicrofonos()
        dibuja_audiencias()
        dibuja_Informacion()

        ' Exactly one mode overlay is drawn; sphere mode paints only when auto_paint is set.
        If modo_de_trabajo = MODO_AUDIENCIA Then
            dibuja_MODO_AUDIENCIA()
        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            dibuja_MODO_MIDIENDO()
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            dibuja_MODO_SELECCIONA_PUNTO_EN_PISO()
        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            dibuja_MODO_SELECCIONA_SPEAKER()
        ElseIf modo_de_trabajo = MODO_ESFERA Then
            If auto_paint = True Then dibuja_MODO_ESFERA()
        ElseIf modo_de_trabajo = MODO_SOMBRAS Then
            dibuja_MODO_SOMBRAS()
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            dibuja_MODO_SELECCIONA_PUNTO_EN_WIREFRAME()
        ElseIf modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
            dibuja_MODO_RECTANGULO_SELECCIONADOR()
        ElseIf auto_paint = True Then
            If modo_hd = True Then
                genera_y_pinta_simulacion_hd()
            Else
                pinta_spl_en_audiencias()
            End If
        ElseIf auto_paint = False Then
            If modo_hd = True Then
                genera_y_pinta_simulacion_hd()
            End If
        End If
        ' dibujaDibujo runs in every mode after the overlays, and the coverage-movie overlay is
        ' added on top of it.
        dibujaDibujo()
        If modo_de_trabajo = MODO_COVERAGE_THE_MOVIE Then dibuja_MODO_COVERAGE_THE_MOVIE()

        If modoEvaluacion Then
            Dim s As String
            Dim op As Double
            ' A zero timeOfCalculus is guarded so the rate shows 0; otherwise 50000 operations in
            ' 20 ms show 2500 op/ms.
            If timeOfCalculus = 0 Then
                op = 0
            Else
                op = Math.Round(pointCounter / timeOfCalculus)
            End If

            s = pointCounter & " operations in " & timeOfCalculus & " ms. => " & op & " (op/ms)"

            dibujaTextoEnCoordenadas2d(s, 50, 50, 8)
        End If


        ' Probes are drawn last so they appear above the simulation colours.
        If probeOnMics Then
            dibujaProbesMicrofonos()
        End If

        If probeOnAudiences Then
            dibujaProbesAudiencias()
        End If

        If thisIsBeta And mostrarConsola Then
        End If

    End Sub
    ''' <summary>
    ''' Draws the rubber-band rectangle used to pick several speakers, together with the speakers'
    ''' 2D markers and the keyboard hints.
    ''' </summary>
    Public Sub dibuja_MODO_RECTANGULO_SELECCIONADOR()
        marcaUbicaciones2dDeSpeakers()
        dibujaElNombreDelModo("Mode: Select multiple speakers")


        'Create orthogonal 2D view with same dimensions as current viewport
        GL.MatrixMode(OpenTK.Graphics.OpenGL.MatrixMode.Projection)
        ' Projection is saved and replaced by a pixel orthographic view with y growing downward,
        ' then modelview is saved and reset.
        GL.PushMatrix()
        GL.LoadIdentity()
        GL.Ortho(0, Me.Width, Me.Height, 0, 0, 1)
        GL.MatrixMode(OpenTK.Graphics.OpenGL.MatrixMode.Modelview)
        GL.PushMatrix()

        GL.LoadIdentity()
        ' Depth writes and blending are off while the rectangle outline is drawn.
        GL.DepthMask(False)
        GL.Disable(EnableCap.Blend)
        GL.Color3(Config.coloresUI.backColorDeTextoEnPantalla3d)

        Dim str As String

        ' The rectangle appears only once the first corner is set; p1 and p2 are opposite corners
        ' in pixel coordinates.
        If datosModoRectanguloSeleccionador.p1YaEstaElegido Then
            Dim puntoAlfa As New Point
            puntoAlfa.X = datosModoRectanguloSeleccionador.p1.X
            puntoAlfa.Y = datosModoRectanguloSeleccionador.p1.Y

            Dim puntoBeta As New Point
            puntoBeta.X = datosModoRectanguloSeleccionador.p2.X
            puntoBeta.Y = datosModoRectanguloSeleccionador.p2.Y

            ' Eight vertices make four separate segments: top, right, bottom and left edges, each
            ' starting where the previous one ended.
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex2(puntoAlfa.X, puntoAlfa.Y)
            GL.Vertex2(puntoBeta.X, puntoAlfa.Y)
            GL.Vertex2(puntoBeta.X, puntoAlfa.Y)
            GL.Vertex2(puntoBeta.X, puntoBeta.Y)
            GL.Vertex2(puntoBeta.X, puntoBeta.Y)
            GL.Vertex2(puntoAlfa.X, puntoBeta.Y)
            GL.Vertex2(puntoAlfa.X, puntoBeta.Y)
            GL.Vertex2(puntoAlfa.X, puntoAlfa.Y)
            GL.End()

        End If


        GL.Disable(EnableCap.Texture2D)
        GL.DepthMask(True)
        'Restore original matrices
        GL.PopMatrix()
        ' The PopMatrix just above ran while Modelview was current, so it restored the modelview;
        ' switching to Projection lets the next pop restore the projection, leaving Modelview
        ' current.
        GL.MatrixMode(OpenTK.Graphics.OpenGL.MatrixMode.Projection)
        GL.PopMatrix()
        GL.MatrixMode(OpenTK.Graphics.OpenGL.MatrixMode.Modelview)
        ' Blending is switched back on regardless of whether it was on before this method ran.
        GL.Enable(EnableCap.Blend)
        'Muestra MSG
        str = "Press C to copy selected speakers / D for Do to Selected"
        ' The hint texts are drawn after the matrices are restored.
        dibujaTextoEnCoordenadas2d(str, 10, 33, 10)

        ' The copied-speakers line appears only while the project reports at least one copied
        ' speaker.
        If project.numeroDeSpeakersCopiados > 0 Then
            str = "" & project.numeroDeSpeakersCopiados & " speaker(s) copied"
            dibujaTextoEnCoordenadas2d(str, 10, 48, 10)
        End If

        ' When texturaCargadaLocalmente is set, the project texture is loaded again from its path
        ' each time this overlay is drawn.
        If texturaCargadaLocalmente Then
            cargar_textura_de_file(project.textura.texturePath)
        End If


    End Sub
    ''' <summary>
    ''' Always switches to the point-on-wireframe mode, whatever the current mode is, and repaints
    ''' at once.
    ''' </summary>
    Sub toggleModoSelectPointAudiencias()

        setModoDeTrabajo(MODO_SELECCIONA_PUNTO_EN_WIREFRAME)
        Me.Refresh()
    End Sub
    Sub toggleProbeOnMics()
        ' Flips the flag and then calls variacion_en_sistema so the rest of the system reacts to
        ' the change.
        probeOnMics = Not probeOnMics
        variacion_en_sistema()
    End Sub
    Sub toggleProbeOnAudiencias()
        ' Flips the flag and then calls variacion_en_sistema so the rest of the system reacts to
        ' the change.
        probeOnAudiences = Not probeOnAudiences
        variacion_en_sistema()
    End Sub
    ''' <summary>
    ''' Shadow overlay: for each active plane, tests the centre of every mesh cell and draws a
    ''' filled quad over the cells that are shadowed.
    ''' </summary>
    Private Sub dibuja_MODO_SOMBRAS()
        ' The authorization refresh runs first because the loops below and haySombraEnPunto read
        ' the autorizado flags of planes and speakers.
        project.autorizacionDeSuperficies()
        project.autorizacionDeCajas()

        Dim malla_ As New Malla_de_spl
        Dim punto_central As New punto3d
        Dim hay_sombra As Boolean
        Dim color_a_usar As Color = Nothing
        Dim cuadrilatero As New Cuadrilatero_de_malla
        For nPlano As Integer = 1 To project.numeroDePlanos
            If project.plano(nPlano).autorizado Then
                malla_ = project.plano(nPlano).malla

                ' A fresh zero-filled grid sized to the mesh is stored in cuadriculas for this
                ' plane on every draw; nothing here writes into it.
                Dim cuadricula(malla_.numero_de_x, malla_.numero_de_y) As Integer
                cuadriculas(nPlano) = cuadricula 'crea esta cuadricula

                ' Indexes run to one less than each count, so cells are indexed from 1 to count -
                ' 1.
                For x As Integer = 1 To malla_.numero_de_x - 1
                    For y As Integer = 1 To malla_.numero_de_y - 1
                        punto_central = malla_.cuadrilatero(x, y).punto_central
                        hay_sombra = haySombraEnPunto(punto_central, nPlano)
                        ' The colour is picked for both outcomes, but only shadowed cells are
                        ' drawn.
                        If hay_sombra Then
                            color_a_usar = Colores.sombraTrue
                        Else
                            color_a_usar = Colores.sombraFalse
                        End If
                        If hay_sombra Then
                            'crea el cuadrilatero correspondiente a este cuadro Of Color
                            GL.Begin(PrimitiveType.Quads)
                            GL.Color3(color_a_usar)
                            ' The four corners are remapped to OpenGL orientation (x, z, -y) as
                            ' they are emitted.
                            For i As Integer = 1 To 4
                                cuadrilatero.p(i).x = malla_.cuadrilatero(x, y).p(i).x
                                cuadrilatero.p(i).y = malla_.cuadrilatero(x, y).p(i).z
                                cuadrilatero.p(i).z = -malla_.cuadrilatero(x, y).p(i).y

                                GL.Vertex3(cuadrilatero.p(i).x, cuadrilatero.p(i).y, cuadrilatero.p(i).z)
                            Next
                            GL.End()

                        End If
                    Next
                Next


            End If
        Next

        'escribe "Shadow mode"
        Dim x_, y_, x1_, size As Integer

        x_ = 10
        y_ = 20
        x1_ = 40
        size = 20
        ' The label sits at pixel (10, 20) with size 20.
        dibujaTextoEnCoordenadas2d("Shadow mode", x_, y_, size)
    End Sub

    ''' <summary>
    ''' Reports whether point p_, lying on plane nAudiencia, is hidden from every active speaker by
    ''' some other active plane; it has no declared return type, so the Boolean comes back as an
    ''' Object.
    ''' </summary>
    Private Function haySombraEnPunto(p_ As punto3d, nAudiencia As Integer)
        Dim P As New punto3d
        P.x = p_.x
        P.y = p_.y
        P.z = p_.z
        ' Assigning 1 makes this True; it is overwritten before use.
        Dim hay_sombra As Boolean = 1
        Dim resultado As Boolean

        Dim punto_matematico As New punto3d
        Dim p_de_interseccion As New punto3d


        Dim hay_sombra_de_el_parlante() As Boolean
        ' One flag per speaker, used from index 1 and starting False, meaning no blocker found yet
        ' for that speaker.
        ReDim hay_sombra_de_el_parlante(project.numeroDeSpeakers)
        For npar1 As Integer = 1 To project.numeroDeSpeakers
            hay_sombra_de_el_parlante(npar1) = False
        Next


        For npar As Integer = 1 To project.numeroDeSpeakers
            If project.speaker(npar).autorizado Then


                ' Direction of the ray from the speaker S to the point P, so S + t·d reaches P at
                ' t = 1.
                punto_matematico.x = P.x - project.speaker(npar).forma.ubicacion.x
                punto_matematico.y = P.y - project.speaker(npar).forma.ubicacion.y
                punto_matematico.z = P.z - project.speaker(npar).forma.ubicacion.z

                For nplano As Integer = 1 To project.numeroDePlanos
                    'Verifica autorizacion de ambas
                    If nplano <> nAudiencia Then
                        ' The plane holding the point is skipped so its own surface never counts
                        ' as a blocker.
                        If project.plano(nplano).autorizado Then
                            ' This expands x = Sx + t·dx, with the same t and denominator as the y
                            ' and z lines below; the denominator pairs B with the x component and
                            ' A with the y component.
                            p_de_interseccion.x = project.plano(nplano).A * punto_matematico.y * project.speaker(npar).forma.ubicacion.x + project.plano(nplano).C * punto_matematico.z * project.speaker(npar).forma.ubicacion.x - project.plano(nplano).A * project.speaker(npar).forma.ubicacion.y * punto_matematico.x - project.plano(nplano).C * project.speaker(npar).forma.ubicacion.z * punto_matematico.x - project.plano(nplano).D * punto_matematico.x
                            p_de_interseccion.x = p_de_interseccion.x / (project.plano(nplano).A * punto_matematico.y + project.plano(nplano).B * punto_matematico.x + project.plano(nplano).C * punto_matematico.z)

                            'etapa 2
                            Dim t_linea As Double = -(project.plano(nplano).B * project.speaker(npar).forma.ubicacion.x + project.plano(nplano).A * project.speaker(npar).forma.ubicacion.y + project.plano(nplano).C * project.speaker(npar).forma.ubicacion.z + project.plano(nplano).D) / (project.plano(nplano).A * punto_matematico.y + project.plano(nplano).B * punto_matematico.x + project.plano(nplano).C * punto_matematico.z)
                            ' y and z of the intersection are S + t·d along the ray.
                            p_de_interseccion.y = punto_matematico.y * t_linea + project.speaker(npar).forma.ubicacion.y
                            p_de_interseccion.z = punto_matematico.z * t_linea + project.speaker(npar).forma.ubicacion.z
                        End If
                        ' The hit counts only if the plane is active and pertenece accepts the
                        ' intersection point.
                        If project.plano(nplano).autorizado And project.plano(nplano).pertenece(p_de_interseccion) Then
                            ' Together the two distance tests hold only for 0 < t < 1, that is, a
                            ' hit strictly between speaker and point: t = 0.5 passes, t = 1.5
                            ' fails the second test, and t = -0.5 fails the first.
                            If Calculador.distancia_3d(p_de_interseccion, P) < Calculador.distancia_3d(project.speaker(npar).forma.ubicacion, P) Then
                                If Calculador.distancia_3d(P, project.speaker(npar).forma.ubicacion) > Calculador.distancia_3d(p_de_interseccion, project.speaker(npar).forma.ubicacion) Then
                                    hay_sombra_de_el_parlante(npar) = True

                                End If
                            End If
                        End If
                    End If
                Next

            End If

        Next

        ' The point is shadowed only if every active speaker was blocked; one clear speaker makes
        ' it False. With no active speakers the result stays True, so with three active speakers
        ' where only the third is unblocked, the answer is False.
        hay_sombra = True
        For i As Integer = 1 To project.numeroDeSpeakers
            If hay_sombra_de_el_parlante(i) = False And project.speaker(i).autorizado Then
                hay_sombra = False
            End If

        Next

        haySombraEnPunto = hay_sombra

    End Function


End Class
