' Draws the per-mode overlays of the OpenGL sound-field view: the world axes, status text,
' crosshair markers for picked points and the audience-area preview, and it caches the screen
' positions of scene points for nearest-point picking. Project points use (x, y, z) with z as
' height, and they are drawn in GL as (x, z, -y). Some markers pass through
' punto3d_a_orientacion_open_gl for this instead. marca_puntos_2d fills the parallel p2d/p3d
' arrays and publishes their count to the measuring and wireframe-point mode data. The mode
' routines read shared state such as punto_seleccionado, camara, mouseX/MouseY and the datosModo*
' objects.
Imports System.Drawing.Imaging
Imports OpenTK
Imports OpenTK.Graphics.OpenGL

Imports QuickFont

Partial Public Class SoundField_Open_Gl
    Inherits OpenTK.GLControl

#Region "Variables"
    '--------------------------------------------------
    '--------------------------------------------------

    'esta variable la uso para tener en esta pantalla todos los puntos que uso para buscar el speaker mas cercano a donde se clickeo

#End Region

#Region "Sets y Gets"

#End Region

#Region "Metodos de Dibujo"

    ''' <summary>
    ''' Fills p2d and p3d in step from index 1, so p2d(k) is always the screen projection of p3d(k).
    ''' The order is both endpoints of every drawing line, then active speakers, active mics and
    ''' active planes. Example: 2 lines and 1 active speaker give endpoints at 1–4, the speaker at 5
    ''' and a count of 5. The arrays must have room for this total, because the count is not capped.
    ''' </summary>
    Public Sub marca_puntos_2d()
        Dim contador As Integer = 0
        For j = 1 To project.dibujo.numero_de_lineas
            contador = contador + 1
            p2d(contador) = New Point
            p2d(contador) = puntoEquivalente2dEnPantalla(project.dibujo.linea(j).p1)
            p3d(contador) = New punto3d()
            p3d(contador) = project.dibujo.linea(j).p1
            contador = contador + 1
            p2d(contador) = New Point
            p2d(contador) = puntoEquivalente2dEnPantalla(project.dibujo.linea(j).p2)
            p3d(contador) = New punto3d()
            p3d(contador) = project.dibujo.linea(j).p2

        Next
        For i As Integer = 1 To project.numeroDeSpeakers
            If project.speaker(i).estado Then
                contador = contador + 1
                p2d(contador) = New Point
                p2d(contador) = puntoEquivalente2dEnPantalla(project.speaker(i).forma.ubicacion)
                p3d(contador) = New punto3d()
                p3d(contador) = project.speaker(i).forma.ubicacion
            End If
        Next

        For i As Integer = 1 To project.numeroDeMics
            If project.mic(i).estado Then
                contador = contador + 1
                p2d(contador) = New Point
                p2d(contador) = puntoEquivalente2dEnPantalla(project.mic(i).image.ubicacion)
                p3d(contador) = New punto3d()
                p3d(contador) = project.mic(i).image.ubicacion
            End If
        Next
        For i As Integer = 1 To project.numeroDePlanos
            If project.plano(i).estado Then
                contador = contador + 1
                p2d(contador) = New Point
                p2d(contador) = puntoEquivalente2dEnPantalla(project.plano(i).ubicacion)
                p3d(contador) = New punto3d()
                p3d(contador) = project.plano(i).ubicacion
            End If
        Next
        ' Both modes get the same count because both read the same p2d/p3d arrays filled above.
        datosModoMidiendo.numeroDePuntos = contador
        datosModoPuntoEnWireframe.numeroDePuntos = contador
    End Sub

    ''' <summary>
    ''' Unlike marca_puntos_2d, this includes every speaker whatever its estado, so
    ''' punto2dSpeaker(i) always matches speaker i.
    ''' </summary>
    Public Sub marcaUbicaciones2dDeSpeakers()
        Dim contador As Integer = 0
        For i = 1 To project.numeroDeSpeakers
            contador = contador + 1
            punto2dSpeaker(contador) = New Point
            punto2dSpeaker(contador) = puntoEquivalente2dEnPantalla(project.speaker(i).forma.getUbicacion)
        Next
    End Sub

    ''' <summary>
    ''' Draws red X, blue Y and green Z axes from -100 to 100 in GL space. Each axis is two halves
    ''' with different widths: the positive half is thicker for red and blue, and the negative half
    ''' for green. The 0.01 Y offset keeps the X and Z lines just above anything in the y = 0 plane.
    ''' </summary>
    Public Sub dibuja_los_ejes()
        GL.LineWidth(1.0F)
        GL.LineWidth(1.0F)

        GL.Color3(Color.Red)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(-100.0, 0.01, 0.0)
        GL.Vertex3(0.0, 0.01, 0.0)
        GL.End()

        GL.LineWidth(1.5F)

        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0.0, 0.01, 0.0)
        GL.Vertex3(100.0, 0.01, 0.0)
        GL.End()

        GL.LineWidth(1.0F)
        GL.Color3(Color.Blue)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0, -100, 0)
        GL.Vertex3(0, 0, 0)
        GL.End()

        GL.LineWidth(1.5F)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0, 0, 0)
        GL.Vertex3(0, 100, 0)
        GL.End()

        GL.LineWidth(1.5F)
        GL.Color3(Color.Green)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0.0, 0.01, -100.0)
        GL.Vertex3(0.0, 0.01, 0.0)
        GL.End()

        GL.LineWidth(1.0F)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(0.0, 0.01, 0.0)
        GL.Vertex3(0.0, 0.01, 100.0)
        GL.End()

    End Sub

    ''' <summary>
    ''' Shows the label and key hints for the speaker nearest the cursor. A value of 0 in
    ''' nDeSpeakerMasCercanoSeleccionando means no speaker, and nothing is drawn.
    ''' </summary>
    Private Sub dibuja_MODO_SELECCIONA_SPEAKER()

        ' Screen positions of the speakers are refreshed every frame, except while
        ' vamosYendoDondeHayQueIr is set; then the previous positions stay in punto2dSpeaker.
        If Not vamosYendoDondeHayQueIr Then marcaUbicaciones2dDeSpeakers()

        If nDeSpeakerMasCercanoSeleccionando = 0 Then
            Exit Sub
        End If


        Dim n_de_speaker As Integer = nDeSpeakerMasCercanoSeleccionando

        Dim x As Double = project.speaker(n_de_speaker).forma.getUbicacionX / Config.unidad_de_medida
        x = Math.Round(x * 10) / 10
        Dim y As Double = project.speaker(n_de_speaker).forma.getUbicacionY / Config.unidad_de_medida
        y = Math.Round(y * 10) / 10
        Dim z As Double = project.speaker(n_de_speaker).forma.getUbicacionZ / Config.unidad_de_medida
        z = Math.Round(z * 10) / 10

        Dim rot_x As Double = project.speaker(n_de_speaker).forma.getRotacion_x
        Dim rot_y As Double = project.speaker(n_de_speaker).forma.getRotacion_y
        Dim rot_z As Double = project.speaker(n_de_speaker).forma.getRotacion_z
        Dim gain As Double = project.speaker(n_de_speaker).getGain
        Dim delay As Double = project.speaker(n_de_speaker).getDelay
        Dim polarity As String
        If project.speaker(n_de_speaker).getPolarity Then polarity = "Inverted" Else polarity = "Normal"

        Dim mute As String
        If project.speaker(n_de_speaker).getMute Then mute = "Yes" Else mute = "No"


        Dim tamaño As Integer = 10
        Dim x2d As Integer = 0
        Dim y2d As Integer = 40
        Dim a As Integer = 20

        ' Text appears only when the speaker and the layer it belongs to are both on.
        If project.speaker(n_de_speaker).isOn And project.layer(project.speaker(n_de_speaker).getLayer).isOn Then
            dibujaTextoEnCoordenadas2d("Spk " & n_de_speaker & " " & project.speaker(n_de_speaker).getModel.getName, tamaño, x2d, a)
            dibujaTextoEnCoordenadas2d("Double Clic: floating control / Press L for Locate", tamaño, x2d + 25, 12)
            dibujaTextoEnCoordenadas2d("Press F for Fine moving", tamaño, x2d + 40, 12)
        End If

    End Sub


    ''' <summary>
    ''' Shows the current frecuencia_f1 value followed by "Hz".
    ''' </summary>
    Private Sub dibuja_MODO_COVERAGE_THE_MOVIE()
        Dim tamaño As Integer = 10
        Dim x2d As Integer = 10
        Dim y2d As Integer = 40
        Dim a As Integer = 20
        dibujaTextoEnCoordenadas2d(frecuencia_f1 & " Hz", tamaño, x2d, a)
    End Sub



    ''' <summary>
    ''' Shared helper that draws a mode's title with fixed size and position, so every mode labels
    ''' itself in the same spot.
    ''' </summary>
    Private Sub dibujaElNombreDelModo(ByVal texto As String)
        Dim tamaño As Integer = 10
        Dim x2d As Integer = 5
        Dim y2d As Integer = 40
        Dim a As Integer = 20
        dibujaTextoEnCoordenadas2d(texto, tamaño, x2d, a)
    End Sub


    ''' <summary>
    ''' Floor-point mode traces the mouse ray onto the floor and previews the candidate point.
    ''' </summary>
    Private Sub dibuja_MODO_SELECCIONA_PUNTO_EN_PISO()

        dibujaElNombreDelModo("Floor point mode")

        ' Unprojecting the same mouse position at depths 0 and 1 gives a near and a far point of
        ' the ray through the cursor.
        Dim v1 As Vector2 = New Vector2(mouseX, MouseY)
        Dim mc4 As Vector3d = Util.ScreenToWorld(v1, 0)

        Dim v2 As Vector2 = New Vector2(mouseX, MouseY)
        Dim fc4 As Vector3d = Util.ScreenToWorld(v2, 1)
        Dim vector_dir As Vector3d = fc4 - mc4


        ' Solves mc4.Y + t·dir.Y = 0 for the ray's hit on the GL plane y = 0, so t = -mc4.Y/dir.Y.
        ' Example: near (0,10,0) and far (2,8,0) give dir (2,-2,0) and x = 0 - 10·2/(-2) = 10. X
        ' and Z come from this plane, while the marker's height comes from
        ' datosModoPuntoPiso.altura.
        Dim x As Single = CType(mc4.X - mc4.Y * vector_dir.X / vector_dir.Y, Single)
        Dim z As Single = CType(mc4.Z - mc4.Y * vector_dir.Z / vector_dir.Y, Single)
        Dim y As Double = datosModoPuntoPiso.altura

        ' Converts back to project axes: GL x stays x, GL z becomes -y, and the height becomes z.
        Dim p As punto3d = New punto3d()
        p.x = x
        p.y = -z
        p.z = y


        ' The candidate is updated and drawn only when the ray points downward and the camera is
        ' above both its target and zero in project z. A horizontal ray (dir.Y = 0) gives a
        ' non-finite x/z, but it fails fc4.Y < mc4.Y, so that result is never used.
        If fc4.Y < mc4.Y And camara.ubicacion.z > camara.apunta.z And camara.ubicacion.z > 0 Then

            datosModoPuntoPiso.pCandidato.x = p.x
            datosModoPuntoPiso.pCandidato.y = p.y
            datosModoPuntoPiso.pCandidato.z = p.z

            ' A black cross with 1-unit arms marks the candidate on the floor.
            GL.LineWidth(1)
            GL.Color3(Color.Black)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(x + 1, y, z)
            GL.Vertex3(x - 1, y, z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(x, y, z + 1)
            GL.Vertex3(x, y, z - 1)
            GL.End()
            Dim pMemo As punto3d = New punto3d
            Dim puntoSel As punto3d = New punto3d

            puntoSel = New punto3d
            ' The stored point pMemoria is converted to GL orientation, then drawn as a thicker
            ' red cross so it stands apart from the black candidate.
            pMemo = punto3d_a_orientacion_open_gl(datosModoPuntoPiso.pMemoria)
            GL.LineWidth(2)
            GL.Color3(Color.Red)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(pMemo.x - 1, pMemo.y, pMemo.z)
            GL.Vertex3(pMemo.x + 1, pMemo.y, pMemo.z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(pMemo.x, pMemo.y, pMemo.z - 1)
            GL.Vertex3(pMemo.x, pMemo.y, pMemo.z + 1)
            GL.End()

            ' Coordinates are shown in display units, rounded to one decimal. Example: x = 1234
            ' with unidad_de_medida 100 gives 123.4, rounded to 123, shown as 12.3. Math.Round
            ' rounds midpoints to even, so 12.25 shows as 12.2.
            Dim posicionScreen As String = Math.Round(x / Config.unidad_de_medida * 10) / 10 & " , " & Math.Round(-z / Config.unidad_de_medida * 10) / 10 & " , " & Math.Round(p.z / Config.unidad_de_medida * 10) / 10
            dibujaTextoEnCoordenadas2d(posicionScreen, 10, 33, 15)

            Dim informacionSobreComoMoverse As String = "<Enter>/Speaker - m/mic - a/audience"
            dibujaTextoEnCoordenadas2d(informacionSobreComoMoverse, 10, 53, 10)

            ' The paste hint appears only when copied speakers exist. Its wording depends on
            ' whether a floor point has been clicked yet.
            If project.numeroDeSpeakersCopiados > 0 Then
                Dim informacionSobrePaste As String
                If datosModoPuntoPiso.numeroDePuntosClickeados < 1 Then
                    informacionSobrePaste = "Choose a point to paste speakers"
                Else
                    informacionSobrePaste = "Press V to paste speakers"
                End If
                dibujaTextoEnCoordenadas2d(informacionSobrePaste, 10, 67, 10)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Audience mode collects up to three points and previews the resulting audience surface.
    ''' </summary>
    Public Sub dibuja_MODO_AUDIENCIA()
        dibujaElNombreDelModo("Audience mode")
        GL.LineWidth(5)
        GL.Color3(Color.Red)


        Dim p As punto3d = New punto3d()
        Dim q As punto3d = New punto3d()
        ' The cross arm is one hundredth of the camera distance, so the marker keeps a similar
        ' on-screen size. At distance 500 each arm is 5 units.
        Dim distancia As Double = Calculador.distancia_3d(camara.ubicacion, punto_seleccionado) / 100
        Dim x3 As Double = distancia
        Dim p31 As punto3d = New punto3d()
        Dim p32 As punto3d = New punto3d()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x + x3, punto_seleccionado.z, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x - x3, punto_seleccionado.z, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z + x3, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z - x3, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y + x3)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y - x3)
        GL.End()


        ' While the second point is being chosen, p1 gets a blue cross. A green guide runs from p1
        ' to the cursor point, kept at p1's height because q.z is used for both ends.
        If datosModoAudiencia.getBooleanEligiendoSegundoPunto Then
            GL.Color3(Color.Blue)
            q = datosModoAudiencia.p1
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x + x3, q.z, -q.y)
            GL.Vertex3(q.x - x3, q.z, -q.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x, q.z + x3, -q.y)
            GL.Vertex3(q.x, q.z - x3, -q.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x, q.z, -q.y + x3)
            GL.Vertex3(q.x, q.z, -q.y - x3)
            GL.End()
            GL.Color3(Color.Green)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x, q.z, -q.y)
            GL.Vertex3(punto_seleccionado.x, q.z, -punto_seleccionado.y)
            GL.End()
        End If

        ' While the third point is being chosen, p1 and p2 both get crosses and their edge is
        ' drawn in green.
        If datosModoAudiencia.getBooleanEligiendoTercerPunto Then
            GL.Color3(Color.Blue)
            q = datosModoAudiencia.p1
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x + x3, q.z, -q.y)
            GL.Vertex3(q.x - x3, q.z, -q.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x, q.z + x3, -q.y)
            GL.Vertex3(q.x, q.z - x3, -q.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x, q.z, -q.y + x3)
            GL.Vertex3(q.x, q.z, -q.y - x3)
            GL.End()

            q = datosModoAudiencia.p2
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x + x3, q.z, -q.y)
            GL.Vertex3(q.x - x3, q.z, -q.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x, q.z + x3, -q.y)
            GL.Vertex3(q.x, q.z - x3, -q.y)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(q.x, q.z, -q.y + x3)
            GL.Vertex3(q.x, q.z, -q.y - x3)
            GL.End()
            p31 = datosModoAudiencia.p1
            p32 = datosModoAudiencia.p2
            GL.Color3(Color.Green)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(p31.x, p31.z, -p31.y)
            GL.Vertex3(p32.x, p32.z, -p32.y)
            GL.End()

            ' The surface preview is built only when the cursor point passes is3erPuntoValido.
            If datosModoAudiencia.is3erPuntoValido(punto_seleccionado) Then
                Dim a As Superficie_de_audiencia = New Superficie_de_audiencia
                a = datosModoAudiencia.getAudiencia(punto_seleccionado)
                ' actualizar_puntos is called on the returned surface before its corner array p is
                ' read below.
                a.actualizar_puntos()

                GL.Color3(0, 0, 1)
                GL.LineWidth(2)


                ' LineLoop joins the last vertex back to the first, so four corners give a closed
                ' outline. The index order 5, 3, 4, 6 sets the order in which the corners are
                ' traced.
                GL.Begin(PrimitiveType.LineLoop)
                Dim i As Integer
                i = 5
                GL.Vertex3(a.p(i).x, a.p(i).z, -a.p(i).y)
                i = 3
                GL.Vertex3(a.p(i).x, a.p(i).z, -a.p(i).y)
                i = 4
                GL.Vertex3(a.p(i).x, a.p(i).z, -a.p(i).y)
                i = 6
                GL.Vertex3(a.p(i).x, a.p(i).z, -a.p(i).y)
                GL.End()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Wireframe-point mode shows the candidate's coordinates, a blue cross at the cursor point,
    ''' and a red cross at the chosen point once one exists.
    ''' </summary>
    Public Sub dibuja_MODO_SELECCIONA_PUNTO_EN_WIREFRAME()
        dibujaElNombreDelModo("Mode: Select point on wireframe")

        ' The candidate is copied before rounding so datosModoPuntoEnWireframe.pCandidato keeps
        ' full precision. Rounding gives display units to one decimal, as in floor mode.
        Dim punto_candid As punto3d = New punto3d
        punto_candid.x = datosModoPuntoEnWireframe.pCandidato.x
        punto_candid.y = datosModoPuntoEnWireframe.pCandidato.y
        punto_candid.z = datosModoPuntoEnWireframe.pCandidato.z
        punto_candid.x = Math.Round(punto_candid.x / Config.unidad_de_medida * 10) / 10
        punto_candid.y = Math.Round(punto_candid.y / Config.unidad_de_medida * 10) / 10
        punto_candid.z = Math.Round(punto_candid.z / Config.unidad_de_medida * 10) / 10
        Dim posicionScreen As String = punto_candid.x & " , " & punto_candid.y & " , " & punto_candid.z
        Dim x2d As Integer = 10
        Dim y2d As Integer = 30
        Dim a As Integer = 20
        dibujaTextoEnCoordenadas2d(posicionScreen, x2d, y2d, a)

        GL.LineWidth(7)
        GL.Color3(Color.Blue)

        Dim p As punto3d = New punto3d()
        Dim distancia As Double = Calculador.distancia_3d(camara.ubicacion, punto_seleccionado) / 100
        Dim x3 As Double = distancia
        Dim p31 As punto3d = New punto3d()
        Dim p32 As punto3d = New punto3d()
        GL.Color3(Color.Blue)
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x + x3, punto_seleccionado.z, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x - x3, punto_seleccionado.z, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z + x3, -punto_seleccionado.y)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z - x3, -punto_seleccionado.y)
        GL.End()
        GL.Begin(PrimitiveType.Lines)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y + x3)
        GL.Vertex3(punto_seleccionado.x, punto_seleccionado.z, -punto_seleccionado.y - x3)
        GL.End()

        If datosModoPuntoEnWireframe.booleanP1Elegido = True Then

            ' The red cross is sized from the chosen point's own distance to the camera, not the
            ' cursor point's.
            distancia = Calculador.distancia_3d(camara.ubicacion, datosModoPuntoEnWireframe.pElegido) / 100
            x3 = distancia
            Dim puntoSel As punto3d = New punto3d
            ' This point goes through punto3d_a_orientacion_open_gl and is drawn with its
            ' components unchanged. punto_seleccionado is instead swapped inline to (x, z, -y).
            puntoSel = punto3d_a_orientacion_open_gl(datosModoPuntoEnWireframe.pElegido)
            GL.Color3(Color.Red)
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(puntoSel.x + x3, puntoSel.y, puntoSel.z)
            GL.Vertex3(puntoSel.x - x3, puntoSel.y, puntoSel.z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(puntoSel.x, puntoSel.y + x3, puntoSel.z)
            GL.Vertex3(puntoSel.x, puntoSel.y - x3, puntoSel.z)
            GL.End()
            GL.Begin(PrimitiveType.Lines)
            GL.Vertex3(puntoSel.x, puntoSel.y, puntoSel.z + x3)
            GL.Vertex3(puntoSel.x, puntoSel.y, puntoSel.z - x3)
            GL.End()
        End If

    End Sub
#End Region

End Class
