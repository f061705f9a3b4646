''' <summary>
''' 2D plan view: the audiences, speakers, line arrays and mics of the project seen from above
''' (x to the right, y upward), drawn with GDI+ through vision. With auto paint the audiences are
''' coloured by SPL cell by cell, from the project's own calculation
''' (Projecto.calculaSplLentoPara_R_F at each mesh cell centre) and the colour scale of
''' Colores_de_spl, at the frequency of the last 3D view used. Without it each audience shows its
''' own colour. The mouse wheel zooms about the point under the cursor.
''' </summary>
Public Class SoundField2d_planview
    Inherits PictureBox

    Public vision As Parametros_de_visualizacion_2d
    Public auto_paint As Boolean = False
    Public checkboxAutoDeContainer As CheckBox

    Private project As Projecto
    Private numero_de_identificacion As Integer = 0

    ''' <summary>
    ''' SPL colours of the last calculation: colorDeCelda(h)(w, z) is cell (w, z) of the mesh of
    ''' audience h, so zooming and resizing repaint without calculating again. An audience whose
    ''' mesh no longer has that size is drawn in its own colour until the next calculation.
    ''' </summary>
    Private colorDeCelda()(,) As Color
    Private frecuenciaCalculada As Double

    Public Sub New()
        MyBase.New()
        BackColor = Color.White
        BorderStyle = Windows.Forms.BorderStyle.FixedSingle
    End Sub

    Public Sub recibe_inicializacion(ByVal project_ As Projecto)
        project = project_
    End Sub

    Public Sub set_numero_de_identificacion(ByVal i As Integer)
        numero_de_identificacion = i
    End Sub

    ''' <summary>
    ''' Redraws the plan. With autoPaint the audience SPL is calculated first. b2 is False at every
    ''' caller; the plan has no second drawing mode.
    ''' </summary>
    Public Sub DIBUJA_EL_MUNDO(ByVal autoPaint As Boolean, ByVal b2 As Boolean)
        If project Is Nothing Then Exit Sub
        If autoPaint Then
            calcula_spl_en_audiencias()
        End If
        pinta(autoPaint)
    End Sub

    ''' <summary>
    ''' Attached to the FormClosed event of the plan's window (direct.crea_new_2d_plan). Manejador
    ''' shifts later plans down without renumbering them, so the slot that holds this plan now is
    ''' looked up.
    ''' </summary>
    Public Sub eventoFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        If numero_de_identificacion = 0 Then Exit Sub
        For i As Integer = 1 To Manejador.numero_de_soundField2d_plan
            If Manejador.soundField2d_plan(i) Is Me Then
                Manejador.destruye_plan2d(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The frequency of the last 3D view used, so the plan matches what the 3D view shows; 1000
    ''' Hz while there is none.
    ''' </summary>
    Private Function frecuenciaDeCalculo() As Double
        If Manejador.ultimaVentana3dOcupada IsNot Nothing Then
            Return Manejador.ultimaVentana3dOcupada.frecuencia_f1
        End If
        Return 1000.0
    End Function

    Private Sub calcula_spl_en_audiencias()
        Dim f As Double = frecuenciaDeCalculo()
        Dim colores(project.numeroDePlanos)(,) As Color
        Dim m1 As Malla_de_spl
        Dim spl As Double

        project.autorizacionDeSuperficies()
        ' The line-array boxes count as speakers only between these two calls, as in the 3D view.
        project.añadirCajasLineArray_paraCalculos()
        Try
            project.autorizacionDeCajas()
            For h As Integer = 1 To project.numeroDePlanos
                If project.plano(h).autorizado = True Then
                    m1 = project.plano(h).malla
                    Dim celdas(m1.numero_de_x, m1.numero_de_y) As Color
                    For w As Integer = 1 To m1.numero_de_x - 1
                        For z As Integer = 1 To m1.numero_de_y - 1
                            spl = project.calculaSplLentoPara_R_F(m1.cuadrilatero(w, z).punto_central, f, False)
                            celdas(w, z) = Colores_de_spl.get_color_from_spl(spl)
                        Next
                    Next
                    colores(h) = celdas
                End If
            Next
        Finally
            project.quitarCajasLineArray_paraCalculos()
        End Try

        colorDeCelda = colores
        frecuenciaCalculada = f
    End Sub

    ''' <summary>
    ''' Draws the plan into a new image: grid, audiences, speakers and line arrays, then mics.
    ''' </summary>
    Private Sub pinta(ByVal conSpl As Boolean)
        If project Is Nothing Then Exit Sub
        If Width < 1 Or Height < 1 Then Exit Sub
        If vision Is Nothing Then
            vision = New Parametros_de_visualizacion_2d(Width, Height)
        End If
        vision.ancho_de_canvas = Width
        vision.alto_de_canvas = Height

        Dim imagen As New Bitmap(Width, Height)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(imagen)
            g.Clear(Color.White)
            dibuja_rejillas(g)
            dibuja_audiencias(g, conSpl)
            dibuja_speakers(g)
            dibuja_microfonos(g)
            If conSpl And colorDeCelda IsNot Nothing Then
                g.DrawString("SPL at " & frecuenciaCalculada & " Hz", Font, Brushes.Black, 5, 5)
            End If
        End Using

        Dim anterior As Image = Image
        Image = imagen
        If anterior IsNot Nothing Then anterior.Dispose()
    End Sub

    Private Function aPantalla(ByVal p As punto3d) As Point
        Return New Point(CInt(vision.ordenada(p.x)), CInt(vision.absisa(p.y)))
    End Function

    ''' <summary>
    ''' Grid lines every 5 display units (metres or feet, Config.unidad_de_medida), labelled in
    ''' those units; the axes through the origin are darker.
    ''' </summary>
    Private Sub dibuja_rejillas(ByVal g As System.Drawing.Graphics)
        Dim paso As Double = 5 * Config.unidad_de_medida
        Dim lapiz As New Pen(Color.LightGray, 1)
        Dim lapizEjes As New Pen(Color.Gray, 1)
        Dim fuente As New Font("arial", 8)
        Dim xIzq As Double = vision.ordenada_invertida(0)
        Dim xDer As Double = vision.ordenada_invertida(Width)
        Dim yAbajo As Double = vision.absisa_invertida(Height)
        Dim yArriba As Double = vision.absisa_invertida(0)

        Dim n As Integer
        For n = CInt(Math.Ceiling(xIzq / paso)) To CInt(Math.Floor(xDer / paso))
            Dim px As Integer = CInt(vision.ordenada(n * paso))
            g.DrawLine(If(n = 0, lapizEjes, lapiz), px, 0, px, Height)
            g.DrawString(CStr(n * 5), fuente, Brushes.Gray, px + 2, Height - 15)
        Next
        For n = CInt(Math.Ceiling(yAbajo / paso)) To CInt(Math.Floor(yArriba / paso))
            Dim py As Integer = CInt(vision.absisa(n * paso))
            g.DrawLine(If(n = 0, lapizEjes, lapiz), 0, py, Width, py)
            g.DrawString(CStr(n * 5), fuente, Brushes.Gray, 2, py + 1)
        Next

        lapiz.Dispose() : lapizEjes.Dispose() : fuente.Dispose()
    End Sub

    Private Sub dibuja_audiencias(ByVal g As System.Drawing.Graphics, ByVal conSpl As Boolean)
        Dim m1 As Malla_de_spl
        Dim contorno(3) As Point
        Dim celda(3) As Point

        project.autorizacionDeSuperficies()
        For h As Integer = 1 To project.numeroDePlanos
            Dim plano As Superficie_de_audiencia = project.plano(h)
            If plano.autorizado = True Then
                ' Corners in drawing order: near edge p(5), p(3), far edge p(4), p(6).
                contorno(0) = aPantalla(plano.p(5))
                contorno(1) = aPantalla(plano.p(3))
                contorno(2) = aPantalla(plano.p(4))
                contorno(3) = aPantalla(plano.p(6))

                m1 = plano.malla
                Dim celdas(,) As Color = Nothing
                If conSpl And colorDeCelda IsNot Nothing Then
                    If h <= UBound(colorDeCelda) Then celdas = colorDeCelda(h)
                    If celdas IsNot Nothing Then
                        If UBound(celdas, 1) <> m1.numero_de_x Or UBound(celdas, 2) <> m1.numero_de_y Then celdas = Nothing
                    End If
                End If

                If celdas Is Nothing Then
                    Using b As New SolidBrush(Color.FromArgb(plano.colorR, plano.colorG, plano.colorB))
                        g.FillPolygon(b, contorno)
                    End Using
                Else
                    For w As Integer = 1 To m1.numero_de_x - 1
                        For z As Integer = 1 To m1.numero_de_y - 1
                            For i As Integer = 0 To 3
                                celda(i) = aPantalla(m1.cuadrilatero(w, z).p(i + 1))
                            Next
                            Using b As New SolidBrush(celdas(w, z))
                                g.FillPolygon(b, celda)
                            End Using
                        Next
                    Next
                End If
                g.DrawPolygon(Pens.Black, contorno)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Speakers that are on, on a layer that is on, and the boxes of the line arrays that are on:
    ''' each face of the box seen from above.
    ''' </summary>
    Private Sub dibuja_speakers(ByVal g As System.Drawing.Graphics)
        For c As Integer = 1 To project.numeroDeSpeakers
            If project.speaker(c).estado And project.layer(project.speaker(c).getLayer).isOn Then
                dibuja_una_caja(g, project.speaker(c))
            End If
        Next
        For n As Integer = 1 To project.numeroDeLineArrays
            If project.lineArray(n).isOn Then
                project.lineArray(n).actualizarPuntos()
                For c As Integer = 1 To project.lineArray(n).numeroDeCajas
                    dibuja_una_caja(g, project.lineArray(n).caja(c))
                Next
                For s As Integer = 1 To project.lineArray(n).numeroDeSubs
                    dibuja_una_caja(g, project.lineArray(n).subbajo(s))
                Next
            End If
        Next
    End Sub

    Private Sub dibuja_una_caja(ByVal g As System.Drawing.Graphics, ByVal caja As Speakers)
        caja.actualizar_wireframe()
        ' Faces and edges both in the face colour: on the white plan a small box stays visible.
        Using relleno As New SolidBrush(Colores.colorDeFacesSpeaker_NORMAL), borde As New Pen(Colores.colorDeFacesSpeaker_NORMAL, 1)
            For cara As Integer = 1 To caja.forma.numero_de_caras
                Dim nv As Integer = caja.forma.cara(cara).numero_de_vertices
                If nv >= 3 Then
                    Dim puntos(nv - 1) As Point
                    For v As Integer = 1 To nv
                        puntos(v - 1) = aPantalla(caja.forma.cara(cara).p(v))
                    Next
                    g.FillPolygon(relleno, puntos)
                    g.DrawPolygon(borde, puntos)
                End If
            Next
        End Using
    End Sub

    Private Sub dibuja_microfonos(ByVal g As System.Drawing.Graphics)
        For i As Integer = 1 To project.numeroDeMics
            If project.mic(i).estado Then
                Dim p As Point = aPantalla(project.mic(i).image.ubicacion)
                Using b As New SolidBrush(Color.FromArgb(project.mic(i).colorR, project.mic(i).colorG, project.mic(i).colorB))
                    g.FillEllipse(b, p.X - 4, p.Y - 4, 8, 8)
                End Using
                g.DrawEllipse(Pens.Black, p.X - 4, p.Y - 4, 8, 8)
                g.DrawString(CStr(i), Font, Brushes.Black, p.X + 5, p.Y - 6)
            End If
        Next
    End Sub

    Private Sub SoundField2d_planview_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        If Config.controles_deshabilitados Then Exit Sub
        pinta(auto_paint)
    End Sub

    Private Sub SoundField2d_planview_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        ' A PictureBox only gets the wheel while it has the focus.
        Focus()
    End Sub

    ''' <summary>
    ''' Zooms about the point under the cursor. vision changes the visible width by one unit per
    ''' step, so each wheel notch takes about a tenth of the current width.
    ''' </summary>
    Private Sub SoundField2d_planview_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseWheel
        If vision Is Nothing Then Exit Sub
        vision.x_inmediato = vision.ordenada_invertida(e.X)
        vision.y_inmediato = vision.absisa_invertida(e.Y)
        Dim pasos As Integer = Math.Max(1, CInt(vision.ancho / 10))
        For i As Integer = 1 To pasos
            If e.Delta > 0 Then
                vision.zoomin()
            ElseIf e.Delta < 0 Then
                vision.zoomout()
            End If
        Next
        pinta(auto_paint)
    End Sub

End Class
