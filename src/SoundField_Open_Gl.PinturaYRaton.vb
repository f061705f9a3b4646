' Draws the 3D sound-field view of this OpenTK GL control and turns mouse input into camera moves,
' hover picks and clicks, each routed by the work mode in modo_de_trabajo. OnLoad sets Cargado,
' and OnPaint and OnResize do nothing until it is set; the first paint runs Init and SetupView
' once, then every paint clears, sets the camera, calls display and swaps buffers. Mouse down
' stores an anchor point that the drag handlers measure from. Hover handlers put the nearest
' projected point or speaker into shared fields such as punto_seleccionado, and click handlers
' then pass that stored pick to the mode's data object. The wheel zooms or moves the camera, or
' changes a floor point's height, and IrDondeHayQueIr animates the camera toward a pending
' destination in fixed steps.
Imports OpenTK.Graphics.OpenGL
Imports QuickFont
Imports OpenTK

Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl

    '-inico- Variables temporales
    '-fin- Variables temporales

    'Global Scense's variables

    Public Function puntoEquivalente2dEnPantalla(ByVal p_ As punto3d)
        ' Points the camera reports as not in front are not projected; the caller gets
        ' (-500,-500), a position off the left and top of the window, instead of a screen point.
        If (camara.isPuntoDelante(p_) = False) Then
            Dim pNegativo As Point
            pNegativo = New Point(-500, -500)
            Return pNegativo
        End If

        Dim punto2dEnPantalla As New Point

        Dim posicion As New punto3d

        ' The point is turned into the GL axis orientation before projecting, the same conversion
        ' the 3D text drawer below applies.
        posicion = punto3d_a_orientacion_open_gl(p_)


        Dim p4 As New Vector3(posicion.x, posicion.y, posicion.z)

        Dim posi As Vector2

        ' The projection's Y grows upward, so subtracting it from the control height gives window
        ' Y growing downward; with Height 600 a projected Y of 100 becomes 500.
        posi = Util.WorldToScreen(p4)  ' uno
        posi.Y = Me.Height - posi.Y ' dos

        ' The translate is popped again before returning, so the modelview matrix is left as found
        ' and the result comes only from posi.
        GL.PushMatrix()

        GL.Translate(posi.X, posi.Y, 0)


        ' The Single coordinates from the projection are stored into the Integer fields of Point.
        punto2dEnPantalla.X = posi.X
        punto2dEnPantalla.Y = posi.Y

        GL.PopMatrix()

        Return punto2dEnPantalla

    End Function


    ''' <summary>
    ''' Draws text at the screen projection of a 3D point, with the same projection and Y flip as
    ''' puntoEquivalente2dEnPantalla; a font is built and disposed on every call.
    ''' </summary>
    Sub dibujaTextoEn_DEPRECATED(ByVal texto As String, ByVal p_ As punto3d, ByVal tamaño As Single, ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)


        Dim font = New Font("arial", tamaño)
        Dim colorDeseado As Color
        Dim qf = New QFont(font)


        Dim posicion As New punto3d

        posicion = punto3d_a_orientacion_open_gl(p_)


        Dim p4 As New Vector3(posicion.x, posicion.y, posicion.z)

        Dim posi As Vector2

        posi = Util.WorldToScreen(p4)  ' uno
        posi.Y = Me.Height - posi.Y ' dos

        GL.PushMatrix()
        ' Color.FromArgb with three arguments gives full opacity and throws for any component
        ' outside 0 to 255.
        colorDeseado = Color.FromArgb(r, g, b)

        qf.Options.Colour = colorDeseado
        qf.Begin()

        ' The translate sits between PushMatrix and PopMatrix, so the text offset does not carry
        ' into later drawing.
        GL.Translate(posi.X, posi.Y, 0)


        qf.Print(texto)

        qf.End()

        GL.PopMatrix()

        ' 2D texturing is switched off after printing so geometry drawn afterwards is untextured.
        GL.Disable(EnableCap.Texture2D)

        ' Both QFont and Font are disposed here because each call creates them anew.
        qf.Dispose()
        font.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the colour scale: a strip 20 pixels wide at the left edge, one horizontal line per
    ''' pixel row, each coloured by Colores_de_spl for that row's index.
    ''' </summary>
    Private Sub dibuja_escala_de_colores()

        Dim bottom As Integer
        Dim length As Integer

        ' Both matrices are saved and reset to identity so the strip is drawn in window pixels
        ' whatever the camera is; they are restored at the end in reverse order.
        GL.MatrixMode(MatrixMode.Modelview)
        GL.PushMatrix()

        GL.LoadIdentity()

        GL.MatrixMode(MatrixMode.Projection)
        GL.PushMatrix()

        GL.LoadIdentity()

        ' This orthographic projection puts y=0 at the top and y=Height at the bottom, matching
        ' window coordinates.
        GL.Ortho(0.0, Me.Width, Me.Height, 0.0, 0.0, 1.0)
        ' Depth writes are off while the strip is drawn, so it leaves the depth buffer untouched.
        GL.DepthMask(False)
        GL.LineWidth(1.0F)

        GL.Begin(PrimitiveType.Lines)

        bottom = 0
        length = Me.Height

        ' The loop is inclusive, giving Height+1 lines. With Height 400, index 0 lands at y=400,
        ' the bottom edge, and index 400 at y=0, the top, so the lowest colour indices sit at the
        ' bottom.
        For contador As Integer = bottom To length
            GL.Color3(Colores_de_spl.get_color_from_indice_de_color(contador))
            ' OpenGL use normal screen cordinates,
            ' that is, the Y coordinate on the screen grows as we go down.
            ' To get uniform behaviour on OpenGL, subtract y from height,
            ' thereby flipping the Y axis.
            GL.Vertex3(0, Me.Height - contador, 0)
            GL.Vertex3(20, Me.Height - contador, 0)

        Next

        GL.End()
        ' Depth writes come back on, then the projection and afterwards the modelview matrix are
        ' popped, undoing the setup in reverse.
        GL.DepthMask(True)
        GL.PopMatrix()
        GL.MatrixMode(MatrixMode.Modelview)
        GL.PopMatrix()

    End Sub


    ''' <summary>
    ''' Draws text at a window position given in pixels, with no 3D projection; the translate is
    ''' undone by PopMatrix.
    ''' </summary>
    Sub dibujaTextoEnCoordenadas2d_viejo(ByVal texto As String, ByVal x As Integer, ByVal y As Integer, ByVal tamaño As Single, ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
        Dim font = New Font("arial", tamaño)
        Dim colorDeseado As Color

        Dim qf = New QFont(font)

        GL.PushMatrix()
        colorDeseado = Color.FromArgb(r, g, b)

        qf.Options.Colour = colorDeseado
        qf.Begin()

        GL.Translate(x, y, 0)

        qf.Print(texto)

        GL.Disable(EnableCap.Texture2D)

        GL.PopMatrix()
        qf.End()
        qf.Dispose()
        font.Dispose()
        ' When the project texture was loaded locally, it is loaded again from
        ' project.textura.texturePath after the font work.
        If (texturaCargadaLocalmente) Then
            cargar_textura_de_file(project.textura.texturePath)
        End If

    End Sub

    ' ========================  paint
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)

        MyBase.OnLoad(e)


        ' Cargado gates OnPaint and OnResize, so nothing is set up or drawn before the control has
        ' loaded.
        Cargado = True

    End Sub

    Private Sub on_paint()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)

        If Cargado = False Then
            Return
        End If

        ' The GL context must be current before any GL call. UnaVez lets Init and SetupView run
        ' only on the first paint; later size changes go through OnResize.
        MakeCurrent()
        If UnaVez = False Then
            Init()
            SetupView()
            UnaVez = True
        End If
        ' Bueno obviamente este setup este si que no lo puedo hacer en el mouseMove
        ' esto tiene que ir aca por siempre.
        GL.Clear(ClearBufferMask.ColorBufferBit)
        ' Colour and depth buffers are both cleared every frame, and the camera is set before
        ' display draws the scene.
        GL.Clear(ClearBufferMask.DepthBufferBit)
        SetupCamera()
        ' Render      
        QuickFont.QFont.InvalidateViewport()
        ' QFont's viewport is invalidated before display so text drawn this frame uses the current
        ' viewport.
        display()
        ' Bring the frame on-screen
        Me.VSync = True
        ' SwapBuffers brings the frame drawn in the back buffer on screen.
        SwapBuffers()

    End Sub

    Private Sub mouse_enter()


    End Sub


    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter

    End Sub

    Private Sub resize()


    End Sub


    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)

        If Cargado = False Then
            Return
        End If

        ' After a resize the context is made current, SetupView reruns for the new size, and
        ' QFont's viewport is invalidated so text follows the new dimensions.
        MakeCurrent()
        SetupView()
        QuickFont.QFont.InvalidateViewport()
    End Sub

    Private Sub mouse_Down_MODO_NORMAL(ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    ''' <summary>
    ''' Every mouse down stores the press position as the anchor that drags measure from; only
    ''' normal and rectangle modes do more.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' mouse down

        MouseDown_punto2dEnPantalla.X = e.X
        MouseDown_punto2dEnPantalla.Y = e.Y

        If modo_de_trabajo = MODO_NORMAL Then
            mouse_Down_MODO_NORMAL(e)
        ElseIf modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
            mouse_Down_MODO_RECTANGULO_SELECCIONADOR(e)
        End If

    End Sub

    Private Sub mouse_Down_MODO_RECTANGULO_SELECCIONADOR(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' marcaUbicaciones2dDeSpeakers runs here, before the first corner is stored and before any
        ' drag reads punto2dSpeaker.
        marcaUbicaciones2dDeSpeakers()

        datosModoRectanguloSeleccionador.p1.X = e.X
        datosModoRectanguloSeleccionador.p1.Y = e.Y
        datosModoRectanguloSeleccionador.p1YaEstaElegido = True

    End Sub


    ''' <summary>
    ''' Each drag event moves the second corner and re-tests every switched-on speaker's screen
    ''' point against the rectangle spanned by p1 and p2, so the selection follows the drag live.
    ''' </summary>
    Private Sub mouse_arrastrando_MODO_RECTANGULO_SELECCIONADOR(ByVal e As System.Windows.Forms.MouseEventArgs)

        datosModoRectanguloSeleccionador.p2.X = e.X
        datosModoRectanguloSeleccionador.p2.Y = e.Y


        Dim permiso_para_least_values, permiso_para_most_values As Boolean

        Dim p1, p2, punto_en_proceso As Point
        p1 = New Point
        p2 = New Point

        p1.X = datosModoRectanguloSeleccionador.p1.X
        p1.Y = datosModoRectanguloSeleccionador.p1.Y
        p2.X = datosModoRectanguloSeleccionador.p2.X
        p2.Y = datosModoRectanguloSeleccionador.p2.Y

        punto_en_proceso = New Point


        Dim punto_es_seleccionado_en_este_ciclo As Boolean = False

        ' Speakers that are off are skipped and keep their selection state; speakers are indexed
        ' from 1 to numeroDeSpeakers.
        For i = 1 To project.numeroDeSpeakers Step 1
            If project.speaker(i).isOn() Then

                punto_es_seleccionado_en_este_ciclo = False

                permiso_para_least_values = True
                permiso_para_most_values = True

                ' puntocoordenadas yvalues in punto_en_proceso
                punto_en_proceso.X = punto2dSpeaker(i).X
                punto_en_proceso.Y = punto2dSpeaker(i).Y

                ' hacer condiciones para ver si es punto_en_proceso es menor menor que los puntos 1 y 2 , simultaneamente!


                If (punto_en_proceso.X < p1.X And punto_en_proceso.X < p2.X) Then
                    permiso_para_least_values = False
                End If

                If (punto_en_proceso.X > p1.X And punto_en_proceso.X > p2.X) Then
                    permiso_para_least_values = False

                End If

                If (punto_en_proceso.Y < p1.Y And punto_en_proceso.Y < p2.Y) Then
                    permiso_para_most_values = False
                End If

                If (punto_en_proceso.Y > p1.Y And punto_en_proceso.Y > p2.Y) Then
                    permiso_para_most_values = False
                End If

                If permiso_para_least_values And permiso_para_most_values Then
                    punto_es_seleccionado_en_este_ciclo = True
                End If

                ' Every tested speaker gets an explicit True or False, so a speaker that leaves
                ' the rectangle is deselected.
                project.speaker(i).setSelected(punto_es_seleccionado_en_este_ciclo)


            End If

        Next
        ' Speaker controls are recoloured to show the new selection before the view is
        ' invalidated.
        Controles.actualizaColorDeFondoEnControlesSpeakers()

        '  termino side-function
        Me.Invalidate()
    End Sub


    Private Sub mouse_arrastrando_MODO_NORMAL(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim escalar_de_distancia_click As Double


        ' en vez de un simple click (down/up) es drag, ergo:CLICK_O_ARRASTRE()
        ' declarar funcion click o arrastre ¿? ¿?
        ' detectar si el click es mayor a cero pixels para considerarlo arrastre.

        Dim punto_candidato As New punto3d

        Dim add_this_x As Integer = 1


        ' The delta is taken from MouseDown_punto2dEnPantalla, which is moved to the current
        ' position on each axis that was used, so each event applies only the movement since the
        ' previous one.
        distancia_punto_apretado.X = (e.X - MouseDown_punto2dEnPantalla.X)
        distancia_punto_apretado.Y = (e.Y - MouseDown_punto2dEnPantalla.Y)

        Dim limite_de_pixeles_para_aceptar__movimiento_de_camara As Integer
        limite_de_pixeles_para_aceptar__movimiento_de_camara = 1


        ' el mouse move NO se detiene mientras se está arrastrando

        Dim escalar_de_desplazamiento_y_rotacion_con_el_mouse As Double = 0.333


        ' With a 1-pixel limit, any nonzero integer delta moves the camera. Each pixel is worth
        ' 0.333, so a 6-pixel move passes 1.998 to the camera. Camera mode 0 without Shift
        ' rotates; another mode or Shift held pans.
        If Math.Abs(distancia_punto_apretado.X) >= limite_de_pixeles_para_aceptar__movimiento_de_camara Then
            If camara.getModo() = 0 And Not My.Computer.Keyboard.ShiftKeyDown Then
                camara.rotar_camara_horizontalmente(escalar_de_desplazamiento_y_rotacion_con_el_mouse * distancia_punto_apretado.X)
            Else
                camara.arrastrar_camara_horizontalmente(escalar_de_desplazamiento_y_rotacion_con_el_mouse * distancia_punto_apretado.X)
            End If
            MouseDown_punto2dEnPantalla.X = e.X
        End If

        If Math.Abs(distancia_punto_apretado.Y) >= limite_de_pixeles_para_aceptar__movimiento_de_camara Then
            If camara.getModo() = 0 And Not My.Computer.Keyboard.ShiftKeyDown Then

                camara.rotar_camara_verticalmente(escalar_de_desplazamiento_y_rotacion_con_el_mouse * distancia_punto_apretado.Y)
            Else
                camara.arrastrar_camara_verticalmente(escalar_de_desplazamiento_y_rotacion_con_el_mouse * distancia_punto_apretado.Y)

            End If

            MouseDown_punto2dEnPantalla.Y = e.Y
        End If

        '  termino side-function
        Me.Invalidate()
    End Sub


    ' =================================================== MOUSE MOVE DETAIL ================

    Private Sub mouse_arrastrando(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Audience and measuring modes ignore drags, the rectangle mode selects, the other listed
        ' modes move the camera, and modes not listed, such as the floor-point and wireframe
        ' picks, do nothing.
        If modo_de_trabajo = MODO_NORMAL Then
            mouse_arrastrando_MODO_NORMAL(e)

        ElseIf modo_de_trabajo = MODO_AUDIENCIA Then
            Return

        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            mouse_arrastrando_MODO_NORMAL(e)

        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            Return

        ElseIf modo_de_trabajo = MODO_ESFERA Then
            mouse_arrastrando_MODO_NORMAL(e)

        ElseIf modo_de_trabajo = MODO_SOMBRAS Then
            mouse_arrastrando_MODO_NORMAL(e)

        ElseIf modo_de_trabajo = MODO_AJUSTE_POSICION_SPEAKER Then
            mouse_arrastrando_MODO_NORMAL(e)

        ElseIf modo_de_trabajo = MODO_RECTANGULO_SELECCIONADOR Then
            mouse_arrastrando_MODO_RECTANGULO_SELECCIONADOR(e)
        End If

    End Sub


    ' dos  mouse move general

    Private Sub mouse_moviendo_sin_clic_MODO_SELECCIONA_SPEAKER(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Squared pixel distances are compared, which ranks speakers the same as true distance;
        ' the start value of 1,000,000 means only speakers within 1000 pixels can win.
        Dim distancia_cursor, distancia_minima_de_cursor As Double
        distancia_minima_de_cursor = 1000000  ' un millon de pixeles es una buena base

        For contador = 1 To project.numeroDeSpeakers Step 1
            ' Only speakers that are on and whose layer is on are candidates; if none qualifies,
            ' nDeSpeakerMasCercanoSeleccionando keeps its previous value.
            If project.speaker(contador).isOn() And project.layer(project.speaker(contador).getLayer()).isOn() Then
                ' four variables:
                '  punto2dspeaker(contador).x    ---- es un punto en la pantalla 
                '  punto2dspeaker(contador).y
                '  e.x                    ---- tambien es un punto en la pantalla, en este caso donde está el cursor
                '  e.y


                distancia_cursor = (punto2dSpeaker(contador).X - e.X) * (punto2dSpeaker(contador).X - e.X) + (punto2dSpeaker(contador).Y - e.Y) * (punto2dSpeaker(contador).Y - e.Y)

                If distancia_cursor < distancia_minima_de_cursor Then
                    distancia_minima_de_cursor = distancia_cursor
                    nDeSpeakerMasCercanoSeleccionando = contador
                End If
            End If
        Next
        ' Refresh repaints at once so the highlighted speaker follows the cursor.
        Me.Refresh()

    End Sub


    ''' <summary>
    ''' Snaps punto_seleccionado to the drawing point whose screen position is nearest the cursor; a
    ''' later click hands that point to datosModoAudiencia.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_AUDIENCIA(ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim distancia_de_punto_del_cursor As Double
        Dim distancia_minimaOlvidada_de_punto_del_cursor As Double
        Dim indice_del_punto_CandidatoOlvidoDeNuevo As Integer

        distancia_minimaOlvidada_de_punto_del_cursor = 10000
        ' Two p2d entries are scanned per drawing line, indexed from 1, and only those with both
        ' coordinates strictly between 0 and 1000 count; any negative position is skipped.
        For ciclador_de_punto2d = 1 To project.dibujo.numero_de_lineas * 2 Step 1

            If p2d(ciclador_de_punto2d).X > 0 And p2d(ciclador_de_punto2d).X < 1000 And _
                            p2d(ciclador_de_punto2d).Y > 0 And p2d(ciclador_de_punto2d).Y < 1000 Then
                ' True Euclidean distance is used here, and the start value of 10000 lets any
                ' in-range point win the first comparison.
                distancia_de_punto_del_cursor = Math.Sqrt((e.X - p2d(ciclador_de_punto2d).X) * (e.X - p2d(ciclador_de_punto2d).X) + (e.Y - p2d(ciclador_de_punto2d).Y) * (e.Y - p2d(ciclador_de_punto2d).Y))

                If distancia_de_punto_del_cursor < distancia_minimaOlvidada_de_punto_del_cursor Then
                    distancia_minimaOlvidada_de_punto_del_cursor = distancia_de_punto_del_cursor
                    indice_del_punto_CandidatoOlvidoDeNuevo = ciclador_de_punto2d

                End If

            End If

        Next
        ' If no point qualifies the index stays 0 and p3d(0) is taken; with no lines at all the
        ' next step replaces it with a new punto3d.
        punto_seleccionado = p3d(indice_del_punto_CandidatoOlvidoDeNuevo)


        If project.dibujo.numero_de_lineas = 0 Then
            punto_seleccionado = New punto3d
        End If

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Same nearest-point search as audience mode but over datosModoPuntoEnWireframe.numeroDePuntos
    ''' entries; the winner is also stored as pCandidato, which the click handler commits.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim distancia_de_punto_del_cursor As Double
        Dim distancia_minimaOlvidada_de_punto_del_cursor As Double
        Dim indice_del_punto_CandidatoOlvidoDeNuevo As Integer

        distancia_minimaOlvidada_de_punto_del_cursor = 10000
        For ciclador_de_punto2d = 1 To datosModoPuntoEnWireframe.numeroDePuntos Step 1

            If p2d(ciclador_de_punto2d).X > 0 And p2d(ciclador_de_punto2d).X < 1000 And _
                            p2d(ciclador_de_punto2d).Y > 0 And p2d(ciclador_de_punto2d).Y < 1000 Then
                distancia_de_punto_del_cursor = Math.Sqrt((e.X - p2d(ciclador_de_punto2d).X) * (e.X - p2d(ciclador_de_punto2d).X) + (e.Y - p2d(ciclador_de_punto2d).Y) * (e.Y - p2d(ciclador_de_punto2d).Y))

                If distancia_de_punto_del_cursor < distancia_minimaOlvidada_de_punto_del_cursor Then
                    distancia_minimaOlvidada_de_punto_del_cursor = distancia_de_punto_del_cursor
                    indice_del_punto_CandidatoOlvidoDeNuevo = ciclador_de_punto2d

                End If

            End If

        Next
        punto_seleccionado = p3d(indice_del_punto_CandidatoOlvidoDeNuevo)


        If datosModoPuntoEnWireframe.numeroDePuntos = 0 Then
            punto_seleccionado = New punto3d
        End If

        datosModoPuntoEnWireframe.pCandidato = punto_seleccionado

        Me.Refresh()

    End Sub


    ''' <summary>
    ''' Same search over datosModoMidiendo.numeroDePuntos entries; the resulting punto_seleccionado
    ''' is what a click passes to datosModoMidiendo.recibe_punto.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_MIDIENDO(ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim distancia_de_punto_del_cursor As Double
        Dim distancia_minimaOlvidada_de_punto_del_cursor As Double
        Dim indice_del_punto_CandidatoOlvidoDeNuevo As Integer

        distancia_minimaOlvidada_de_punto_del_cursor = 10000
        For ciclador_de_punto2d = 1 To datosModoMidiendo.numeroDePuntos Step 1

            If p2d(ciclador_de_punto2d).X > 0 And p2d(ciclador_de_punto2d).X < 1000 And _
                            p2d(ciclador_de_punto2d).Y > 0 And p2d(ciclador_de_punto2d).Y < 1000 Then
                distancia_de_punto_del_cursor = Math.Sqrt((e.X - p2d(ciclador_de_punto2d).X) * (e.X - p2d(ciclador_de_punto2d).X) + (e.Y - p2d(ciclador_de_punto2d).Y) * (e.Y - p2d(ciclador_de_punto2d).Y))

                If distancia_de_punto_del_cursor < distancia_minimaOlvidada_de_punto_del_cursor Then
                    distancia_minimaOlvidada_de_punto_del_cursor = distancia_de_punto_del_cursor
                    indice_del_punto_CandidatoOlvidoDeNuevo = ciclador_de_punto2d

                End If

            End If

        Next
        punto_seleccionado = p3d(indice_del_punto_CandidatoOlvidoDeNuevo)


        If datosModoMidiendo.numeroDePuntos = 0 Then
            punto_seleccionado = New punto3d
        End If

        Me.Refresh()

    End Sub


    ''' <summary>
    ''' Floor-point mode only records the raw cursor position and repaints; the wheel handler
    ''' changes the height.
    ''' </summary>
    Private Sub mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_PISO(ByVal e As System.Windows.Forms.MouseEventArgs)
        mouseX = e.X
        MouseY = e.Y
        Me.Refresh()
    End Sub

    ' =================================================== MOUSE MOVE DETAIL ================
    Private Sub mouse_moviendo_sin_clic(ByVal e As System.Windows.Forms.MouseEventArgs)


        ' romper funcion en click simple, arrastre, hover, seleccion por hover (freezing), multi-select, etc.


        If modo_de_trabajo = MODO_AUDIENCIA Then
            ' Only these five modes react to movement without a button; in every other mode
            ' hovering does nothing.
            mouse_moviendo_sin_clic_MODO_AUDIENCIA(e)
        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            mouse_moviendo_sin_clic_MODO_MIDIENDO(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_PISO(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            mouse_moviendo_sin_clic_MODO_SELECCIONA_SPEAKER(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            mouse_moviendo_sin_clic_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(e)

        End If

    End Sub


    Private Sub mouse_move()

    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Taking focus on every move lets wheel events, which WinForms sends to the focused
        ' control, reach this view.
        Me.Focus()

        ' Control.MouseButtons is the current button state and must equal Left exactly, so left
        ' plus another button is handled as hover.
        If MouseButtons = Windows.Forms.MouseButtons.Left Then

            ' ARRASTRE

            mouse_arrastrando(e)

        Else

            ' MOVE SIN CLICK

            mouse_moviendo_sin_clic(e)

        End If

    End Sub


    ' =========== R o t a t i o n ==========================================
    ' rotar 3d punto  (rotK(p))
    Public Sub rotar_camara_horizontalmente(ByVal angulo_a_rotar As Double)

        ' The eye point is copied, rotated about the Z axis, and only x and y are written back, so
        ' its height is unchanged.
        Dim ubicacion_que_va_entrar As New punto3d
        ubicacion_que_va_entrar.x = punto_ojo.x
        ubicacion_que_va_entrar.y = punto_ojo.y
        ubicacion_que_va_entrar.z = punto_ojo.z

        ubicacion_que_va_entrar = rotar_punto_horizontalmente(ubicacion_que_va_entrar, angulo_a_rotar)

        punto_ojo.x = ubicacion_que_va_entrar.x
        punto_ojo.y = ubicacion_que_va_entrar.y

    End Sub

    ''' <summary>
    ''' Rotates a copy of a point about the vertical Z axis; the point passed in is not modified.
    ''' </summary>
    Function rotar_punto_horizontalmente(ByVal p__ As punto3d, ByVal angulo As Double)

        Dim p As New punto3d
        p.x = p__.x
        p.y = p__.y
        p.z = p__.z

        ' A zero angle, or a point on the Z axis where the horizontal radius is 0, leaves the
        ' point as it is.
        If angulo = 0 Then
            Return p
        End If

        If p.y = 0 And p.x = 0 Then
            Return p

        End If

        Dim angulo_punto As Double
        angulo_punto = 0
        Dim radio_XY As Double

        ' The distance to (0,0,z) is the horizontal radius sqrt(x²+y²). Atan2(x,y) measures the
        ' angle from +Y toward +X, which is why Sin gives x and Cos gives y below.
        radio_XY = Calculador.distancia_3d(p.x, p.y, p.z, 0, 0, p.z)
        angulo_punto = Math.Atan2(p.x, p.y)

        Dim nuevo_angulo As Double
        nuevo_angulo = Calculador.radian(angulo) + angulo_punto

        ' Example: p=(0,5,z) has angle 0; if Calculador.radian(angulo) gives π/2, the result is
        ' (5,0,z) with the same radius.
        p.x = radio_XY * Math.Sin(nuevo_angulo)
        p.y = radio_XY * Math.Cos(nuevo_angulo)


        Return p
    End Function

    ' =========================================================================
    '     M O U S E   W H E E L
    ' =========================================================================

    Private Sub mouse_wheel()
    End Sub

    ''' <summary>
    ''' Audience, measuring and wireframe modes ignore the wheel, floor-point mode changes height,
    ''' and all remaining modes zoom or move the camera.
    ''' </summary>
    Private Sub supermousewheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Dim puntoApuntado As Point
        puntoApuntado = New Point(e.X, e.Y)
        ' este es el temita: el punto donde estoy apuntando

        If modo_de_trabajo = MODO_AUDIENCIA Then
            Return
        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            Return
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            mouseWheel_MODO_SELECCIONA_PUNTO_EN_PISO(e.Delta)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_SPEAKER Then
            mouseWheel_MODO_NORMAL(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            Return
        Else
            mouseWheel_MODO_NORMAL(e)
        End If

    End Sub

    Private Sub mouseWheel_MODO_NORMAL(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim puntoApuntado As Point
        puntoApuntado = New Point(e.X, e.Y)

        ' SI ESCROLEO HACIA ABAJO
        If e.Delta < 0 Then

            ' In rotation mode Config.tipoDeZoom chooses a simple zoom or a zoom toward the point
            ' under the cursor; other camera modes step the camera back by 1.
            If camara.getModo() = CamaraDeVideo.MODO_NORMAL_ROTACION Then
                If Config.tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_SIMPLE Then
                    camara.zoomOut()
                Else
                    camara.zoomOutAPunto(puntoApuntado)

                End If
            Else
                camara.avanzar(-1)
            End If
            ' del lado de quien scrolea hacia el otro lado entonces
            ' SI ESCROLEO HACIA ARRIBA
        ElseIf e.Delta > 0 Then
            ' ¿QUE MODO TENGO?

            If camara.getModo() = CamaraDeVideo.MODO_NORMAL_ROTACION Then
                ' estoy en modo baricentro
                'SI QUIERO HACER ZOOM NO EXISTENTE ESTILO CANTO
                If Config.tipoDeZoom = CamaraDeVideo.TIPO_DE_ZOOM_SIMPLE Then
                    ' Scrolling up mirrors the down branch: zoom in, or step forward by 1 outside
                    ' rotation mode.
                    camara.zoomIn()
                Else
                    camara.zoomInAPunto(puntoApuntado)
                End If
            Else
                ' estoy en modo ojo y obviamente avanza
                camara.avanzar(1)
            End If

        End If

        ' A Delta of 0 changes nothing but still invalidates the view.
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' A negative value lowers the floor point and any other value, 0 included, raises it; Refresh
    ''' repaints at once.
    ''' </summary>
    Private Sub mouseWheel_MODO_SELECCIONA_PUNTO_EN_PISO(ByVal valor As Integer)
        ' Si me mueven para arriba o para abajo
        If valor < 0 Then
            datosModoPuntoPiso.disminuirAltura()
        Else
            datosModoPuntoPiso.aumentarAltura()
        End If


        Me.Refresh()
    End Sub
    ' =========================================================================

    Private Sub enviaAudienciaCreadaConMouse()
        ' When hand-made audiences are to be new, nothing is fetched and only the reset below
        ' runs; otherwise the surface for punto_seleccionado is fetched and set as the auxiliary
        ' audience.
        Dim sa As New Superficie_de_audiencia

        If Config.audienciaCreadaAManoSeraNueva Then
        Else
            ' se toma el espejo interno y se lo asigna al puntero de la superficie recibida

            sa = datosModoAudiencia.getAudiencia(punto_seleccionado)

            datosModoAudiencia.setAudienciaAuxiliar(sa)
        End If

        ' The points are reset in both branches so the next clicks start a fresh three-point
        ' audience.
        datosModoAudiencia.resetP1P2P3()
    End Sub

    Private Sub mouseClick_MODO_AUDIENCIA(ByVal e As System.EventArgs)

        ' Each click passes the hovered point; once isAudienciaLista reports ready the audience is
        ' sent, which also resets the points.
        datosModoAudiencia.recibe_punto(punto_seleccionado)


        If datosModoAudiencia.isAudienciaLista() Then
            ' tres cosas:
            ' A) recibo audiencia sin tres puntos
            ' B) recibo audiencia con tres puntos y superficieInterna=NULL
            ' C) recibo audiencia con tres puntos y superficieInterna=Alguna_superficie

            ' ¿existe la audiencia interna? Solo en este punto del proyecto
            ' puedo grabar o no grabar la audiencia en el propio proyecto
            ' y elegir si chequeo o no el texto "superficieInterna=Porcion_De_Audiencia" 

            enviaAudienciaCreadaConMouse()

        End If

    End Sub

    Private Sub mouseClick_MODO_NORMAL(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A click in normal mode acts only when a destination is pending, flying there in 20 steps
        ' over 1000 ms.
        If CamaraDeVideo.getHayQueIr() Then
            IrDondeHayQueIr(20, 1000)
        End If

    End Sub

    Private Sub mouseClick_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(ByVal e As System.EventArgs)
        ' Commits the candidate picked by the last hover in wireframe mode.
        datosModoPuntoEnWireframe.guardaCandidatoEnMemoria()
        Me.Refresh()
    End Sub

    Private Sub mouseClick_MODO_SELECCIONA_PUNTO_EN_PISO(ByVal e As System.EventArgs)
        ' Commits the floor candidate set by hover and wheel.
        datosModoPuntoPiso.guardaCandidatoEnMemoria()
        Me.Refresh()
    End Sub

    Private Sub mouseClick_MODO_MIDIENDO(ByVal e As System.EventArgs)
        ' The point picked by the last hover becomes the next measuring point.
        datosModoMidiendo.recibe_punto(punto_seleccionado)


    End Sub

    Private Sub mouseclick()

    End Sub

    Private Sub manejadorClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' This window's id is recorded as the last one used before dispatch; modes not listed fall
        ' through to normal click handling.
        Manejador.setUltimaVentana3dOcupada(numero_de_identificacion)

        If modo_de_trabajo = MODO_AUDIENCIA Then
            mouseClick_MODO_AUDIENCIA(e)
        ElseIf modo_de_trabajo = MODO_MIDIENDO Then
            mouseClick_MODO_MIDIENDO(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_PISO Then
            mouseClick_MODO_SELECCIONA_PUNTO_EN_PISO(e)
        ElseIf modo_de_trabajo = MODO_SELECCIONA_PUNTO_EN_WIREFRAME Then
            mouseClick_MODO_SELECCIONA_PUNTO_EN_WIREFRAME(e)
        Else
            mouseClick_MODO_NORMAL(e)
        End If

    End Sub

    ''' <summary>
    ''' Moves the camera location and aim point along straight lines from their current values to
    ''' the pending destination; numero_de_pasos must be positive.
    ''' </summary>
    Public Sub IrDondeHayQueIr(ByVal numero_de_pasos As Integer, ByVal tiempoMS As Integer)

        ' vamosYendoDondeHayQueIr stays True for the whole animation and is cleared at the end.
        vamosYendoDondeHayQueIr = True

        ' Per-step delay: 1000 ms over 20 steps gives 50 ms; assigning the Double quotient to the
        ' Integer parameter rounds it.
        tiempoMS = tiempoMS / numero_de_pasos

        Dim puntoInicial As New punto3d
        Dim puntoObjetivo As New punto3d

        Dim puntoObjetivoInicial As New punto3d
        Dim puntoObjetivoObjetivo As New punto3d
        Dim puntoObjetivoActual As New punto3d

        Dim distanciaPOEXYZ, distanciaPOEXYZ_obj As New punto3d


        Dim puntosFuturos(numero_de_pasos) As punto3d
        Dim puntosFuturos_obj(numero_de_pasos) As punto3d

        Dim puntoNuevo As punto3d
        Dim puntoNuevo_obj As punto3d

        ' dando valores a los puntos objeto

        puntoInicial.x = CamaraDeVideo.getPuntoAlQueHayQueIrUbicacion().x
        puntoInicial.y = CamaraDeVideo.getPuntoAlQueHayQueIrUbicacion().y
        puntoInicial.z = CamaraDeVideo.getPuntoAlQueHayQueIrUbicacion().z

        ' Despite their names, puntoInicial holds the destination location and
        ' puntoObjetivoInicial the current camera location; puntoObjetivoObjetivo is the
        ' destination aim point and puntoObjetivo the current one.
        puntoObjetivoInicial.x = camara.getUbicacion().x
        puntoObjetivoInicial.y = camara.getUbicacion().y
        puntoObjetivoInicial.z = camara.getUbicacion().z

        puntoObjetivoObjetivo.x = CamaraDeVideo.getPuntoAlQueHayQueIrApunta().x
        puntoObjetivoObjetivo.y = CamaraDeVideo.getPuntoAlQueHayQueIrApunta().y
        puntoObjetivoObjetivo.z = CamaraDeVideo.getPuntoAlQueHayQueIrApunta().z

        puntoObjetivo.x = camara.getObjetivo().x
        puntoObjetivo.y = camara.getObjetivo().y
        puntoObjetivo.z = camara.getObjetivo().z


        ' Per-step increments are (end minus start) divided by the step count, for each axis of
        ' location and aim.
        distanciaPOEXYZ.x = (puntoInicial.x - puntoObjetivoInicial.x) / numero_de_pasos
        distanciaPOEXYZ.y = (puntoInicial.y - puntoObjetivoInicial.y) / numero_de_pasos
        distanciaPOEXYZ.z = (puntoInicial.z - puntoObjetivoInicial.z) / numero_de_pasos

        distanciaPOEXYZ_obj.x = (puntoObjetivoObjetivo.x - puntoObjetivo.x) / numero_de_pasos
        distanciaPOEXYZ_obj.y = (puntoObjetivoObjetivo.y - puntoObjetivo.y) / numero_de_pasos
        distanciaPOEXYZ_obj.z = (puntoObjetivoObjetivo.z - puntoObjetivo.z) / numero_de_pasos


        ' Step k lies k/steps of the way, so the last step lands on the destination. Example: x
        ' from 0 to 10 in 20 steps gives 0.5, 1.0, up to 10. Index 0 of both arrays is left
        ' unused.
        For contador = 1 To numero_de_pasos Step 1

            puntosFuturos(contador) = New punto3d
            puntosFuturos_obj(contador) = New punto3d

            puntosFuturos(contador).x = puntoObjetivoInicial.x + distanciaPOEXYZ.x * contador
            puntosFuturos(contador).y = puntoObjetivoInicial.y + distanciaPOEXYZ.y * contador
            puntosFuturos(contador).z = puntoObjetivoInicial.z + distanciaPOEXYZ.z * contador

            puntosFuturos_obj(contador).x = puntoObjetivo.x + distanciaPOEXYZ_obj.x * contador
            puntosFuturos_obj(contador).y = puntoObjetivo.y + distanciaPOEXYZ_obj.y * contador
            puntosFuturos_obj(contador).z = puntoObjetivo.z + distanciaPOEXYZ_obj.z * contador

        Next

        For contador = 1 To numero_de_pasos Step 1
            ' Sleep holds the calling thread between steps and Refresh repaints synchronously, so
            ' each intermediate position is drawn before the next.
            System.Threading.Thread.Sleep(tiempoMS)

            puntoNuevo = puntosFuturos(contador)
            puntoNuevo_obj = puntosFuturos_obj(contador)

            camara.setUbicacionXYZ(puntoNuevo.x, puntoNuevo.y, puntoNuevo.z)
            camara.setObjetivo(puntoNuevo_obj.x, puntoNuevo_obj.y, puntoNuevo_obj.z)

            Me.Refresh()
        Next

        ' The pending flag is cleared so a later normal click does not fly again until a new
        ' destination is set.
        CamaraDeVideo.setHayQueIr(False)
        vamosYendoDondeHayQueIr = False
        Me.Refresh()
    End Sub

End Class
