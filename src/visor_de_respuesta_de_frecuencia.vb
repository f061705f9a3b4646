' Draws on a PictureBox the frequency response that the active speakers of a Projecto produce at
' each active microphone, and lets the mouse pan, zoom and probe it. Every redraw goes through
' dibuja_respuesta, which builds a fresh bitmap, lets genera_respuesta plot one curve per mic and
' dibuja_rejillas overlay the axes, then swaps the bitmap in. The vision object is the shared
' state: it maps pixel columns to frequencies and rows to levels, and the wheel, drag and
' mouse-down handlers change or snapshot it before redrawing. recibe_inicializacion must run
' before recibe_labels or any drawing, since both read project.
Imports OpenTK.Graphics.OpenGL

Public Class visor_de_respuesta_de_frecuencia
    Inherits PictureBox

    Public vision As Parametros_de_visualizacion_de_RF

    Private project As Projecto
    ''' <summary>
    ''' Indexed 1 to 10 to match mic numbers; slot 0 stays empty.
    ''' </summary>
    Private labels(10) As Label
    Private label_frecuencia As Label

    Public Sub New()
        MyBase.New()
        ' Width and Height here are the control's size at construction; dibuja_respuesta
        ' overwrites the canvas size on every redraw.
        vision = New Parametros_de_visualizacion_de_RF(Width, Height, 20, 16000, 80, 50)
        BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        Dock = DockStyle.Fill
    End Sub


     
    Public Sub recibe_inicializacion(ByRef project_ As Projecto)
        project = project_
    End Sub


    Public Sub recibe_labels(ByVal a1 As Label, ByVal a2 As Label, ByVal a3 As Label, ByVal a4 As Label, ByVal a5 As Label, ByVal a6 As Label, ByVal a7 As Label, ByVal a8 As Label, ByVal a9 As Label, ByVal a10 As Label, ByVal frecs As Label)
        label_frecuencia = frecs
        labels(1) = a1
        labels(2) = a2
        labels(3) = a3
        labels(4) = a4
        labels(5) = a5
        labels(6) = a6
        labels(7) = a7
        labels(8) = a8
        labels(9) = a9
        labels(10) = a10

        For a = 1 To 10
            ' Each label takes its mic's RGB colour, the same one genera_respuesta uses for that
            ' mic's curve, so the labels act as a legend.
            labels(a).BackColor = Color.FromArgb(project.mic(a).colorR, project.mic(a).colorG, project.mic(a).colorB)
        Next

    End Sub

    Private Sub PictureBox1_Resize(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged
        ' While controls are disabled, resizing leaves the previous image in place instead of
        ' redrawing.
        If Config.controles_deshabilitados Then
        Else
            dibuja_respuesta()
        End If
    End Sub

    ''' <summary>
    ''' For each active mic, walks every pixel column from 0 to Width, turns it into a frequency
    ''' through vision, and adds up each active speaker's contribution there as a complex number
    ''' from amplitude and phase. The magnitude in dB becomes a row through vision.absisa, and a
    ''' segment joins it to the previous column's row. Returns the same Graphics it received.
    ''' </summary>
    Public Function genera_respuesta(ByVal g2d As Graphics) As Object
        Dim absisa As Integer
        Dim absisa_last As Integer = 0

        Dim punto = New punto3d
        Dim suma_compleja_real As Double
        Dim suma_compleja_imaginaria As Double
        Dim suma_compleja_real_total As Double = 0
        Dim suma_compleja_imaginaria_total As Double = 0

        Dim integer_spl As Double
        Dim double_spl As Double
        Dim punto_anterior As Point

        Dim pen_respuesta As New Pen(Color.Black, 2)

        For a = 1 To project.numeroDeMics
            If project.mic(a).estado Then
                For b = 0 To Width
                    double_spl = vision.ordenada_invertida(b)
                    punto.x = project.mic(a).image.ubicacion.x
                    punto.y = project.mic(a).image.ubicacion.y
                    punto.z = project.mic(a).image.ubicacion.z
                    pen_respuesta.Color = Color.FromArgb(project.mic(a).colorR, project.mic(a).colorG, project.mic(a).colorB)

                    For c = 1 To project.numeroDeSpeakers
                        If project.speaker(c).estado Then
                            ' This call leaves the speaker's amplitud and angulo_de_fase for this
                            ' point and frequency, which the next two statements read.
                            project.speaker(c).calcula_spl_3d_lento(punto, double_spl)
                            suma_compleja_real_total = suma_compleja_real_total + _
                                    project.speaker(c).amplitud * Math.Sin(project.speaker(c).angulo_de_fase)
                            suma_compleja_imaginaria_total = suma_compleja_imaginaria_total + _
                                    project.speaker(c).amplitud * Math.Cos(project.speaker(c).angulo_de_fase)
                        End If
                    Next

                    ' Example: two speakers of amplitude 1 with phases 0 and pi give real 0 and
                    ' imaginary 0, full cancellation; with equal phases the magnitude is 2, about
                    ' 6 dB.
                    integer_spl = Math.Sqrt((suma_compleja_real_total ^ 2) + (suma_compleja_imaginaria_total ^ 2)) 'suma de vectores complejos
                    ' With no active speaker or full cancellation the magnitude is 0 and Log10
                    ' gives negative infinity, which the next line clamps to 0 along with anything
                    ' under 1 dB.
                    integer_spl = 20 * Math.Log10(integer_spl)
                    If integer_spl < 1 Then integer_spl = 0 'para que no me tiemblen las rectas

                    absisa = vision.absisa(integer_spl)

                    ' On the first column absisa_last is still 0, so the segment starts at its own
                    ' row instead of at the top edge.
                    If absisa_last = 0 Then absisa_last = absisa

                    g2d.DrawLine(pen_respuesta, b - 1, absisa_last, b, absisa)
                    absisa_last = absisa

                    ' Reset for each column so each frequency sums only its own contributions.
                    suma_compleja_real_total = 0
                    suma_compleja_imaginaria_total = 0
                Next
            End If

        Next
        Return g2d
    End Function


    Public Sub dibuja_respuesta()
        ' Bitmap rejects a zero or negative size, so a collapsed control draws nothing.
        If Width <= 0 OrElse Height <= 0 Then Exit Sub
        vision.ancho_de_canvas = Width
        vision.alto_de_canvas = Height

        Dim pic As New Bitmap(Width, Height)

        Dim g As Graphics
        g = Graphics.FromImage(pic)
        g.Clear(Color.Black)

        g = genera_respuesta(g)

        ' Grids are drawn after the curves so their shaded strips and lines sit on top.
        g = dibuja_rejillas(g)
        g.Dispose()

        Dim imagen_anterior As Drawing.Image = Image
        ' The old image is disposed only after the new one is assigned, so the control never holds
        ' a disposed bitmap.
        Image = pic
        If imagen_anterior IsNot Nothing Then imagen_anterior.Dispose()
    End Sub

    Private Function dibuja_rejillas(ByVal g2d As Graphics) As Object

        Dim pen_rejilla As New Pen(Brushes.Gray, 0)
        Dim font As New Font("arial", 9)

        Dim relleno As New SolidBrush(Color.Black)
        relleno.Color = Color.FromArgb(180, 0, 0, 0)
        ' Black strips with alpha 180, 40 px on the left and 30 px along the bottom, darken the
        ' curves behind the axis labels.
        g2d.FillRectangle(relleno, 0, 0, 40, Height)
        g2d.FillRectangle(relleno, 40, Height - 30, Width, 30)

        Dim color_original = Color.LightGray
        Dim color_tenue = color_original
        Dim sf As Drawing.StringFormat

        color_tenue = Color.FromArgb(150, color_original.R, color_original.G, color_original.B)

        '-----rejilla horizontal
        pen_rejilla.Color = color_tenue

        ' One level tick every 25 px, leaving 25 px at each end; with a height of 200 the ticks
        ' fall at 25, 50 and so on up to 175, each labelled with the level vision maps that row
        ' to.
        For a = 25 To vision.alto_de_canvas - 25 Step 25
            g2d.DrawLine(pen_rejilla, 40, a, 50, a)
            g2d.DrawString(vision.absisa_invertida(a), font, Brushes.LightGray, 0, a - 7)
        Next

        '-----rejilla vertical

        sf = New Drawing.StringFormat()
        sf.Alignment = StringAlignment.Center

        ' One frequency tick every 50 px, labelled with the rounded frequency of that column and
        ' centred on it.
        For a = 50 To vision.ancho_de_canvas Step 50
            g2d.DrawLine(pen_rejilla, a, vision.alto_de_canvas - 30, a, vision.alto_de_canvas - 20)
            g2d.DrawString(Math.Round(vision.ordenada_invertida(a)), font, Brushes.LightGray, a, vision.alto_de_canvas - 20, sf)
        Next

        For a = 25 To vision.alto_de_canvas - 25 Step 25
            g2d.DrawLine(pen_rejilla, 50, a, vision.ancho_de_canvas, a)
        Next

        For a = 50 To vision.ancho_de_canvas Step 50
            g2d.DrawLine(pen_rejilla, a, vision.alto_de_canvas - 30, a, 0)
        Next

        pen_rejilla.Dispose()
        font.Dispose()
        relleno.Dispose()

        Return g2d
    End Function

    Private Sub mouse_wheel()

    End Sub

    Private Sub supermousewheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        ' Delta of 0 changes no zoom but still redraws.
        If e.X < 50 Then ' 50 es el desplazamiento en X en el que empieza la caja de control. hay que ajustarlo.
            If e.Delta < 0 Then
                vision.zoom_out_nivel()
            ElseIf e.Delta > 0 Then
                vision.zoom_in_nivel()
            End If
        Else
            If e.Delta < 0 Then
                vision.zoom_out_frecuencia()
            ElseIf e.Delta > 0 Then
                vision.zoom_in_frecuencia()
            End If
        End If

        dibuja_respuesta()
    End Sub

    Private Sub mouse_arrastrando(ByVal e As System.Windows.Forms.MouseEventArgs)
        vision.calcula_nivel_abajo_y_frecuencia_izquierda_por_mouse_dragged(e.X, e.Y)
        dibuja_respuesta()
    End Sub

    Private Sub mouse_move()
    End Sub

    Private Sub PictureBox1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Focus() 'le doy el foco al picturebox que contiene el grafico para que capte los clicks ya que si no se habia clickeado nada en el, no va a captar los click izq-der.
        ' Control.MouseButtons reads the live button state, so holding the left button turns the
        ' move into a drag; any other state, including the right button, only probes.
        If Control.MouseButtons = Windows.Forms.MouseButtons.Left Then
            mouse_arrastrando(e)

        Else
            mouse_moviendo_sin_clic(e)
        End If
    End Sub

    Private Sub mouse_moviendo_sin_clic(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Stores the frequency and level under the cursor in vision before the labels read them.
        vision.set_frecuencia_inmediata(vision.ordenada_invertida(e.X))
        vision.set_nivel_inmediato(vision.absisa_invertida(e.Y))

        genera_respuesta_frecuencia_inmediata_en_mics()

    End Sub

    Private Sub mouse_down()
    End Sub

    Private Sub PictureBox1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' The values copied here are the ones stored by the last button-free move.
        vision.set_nivel_en_mouse_down(vision.get_nivel_inmediato())
        vision.set_frecuencia_en_mouse_down(vision.get_frecuencia_inmediata())

        vision.set_nivel_abajo_en_mouse_down(vision.getNivelAbajo())
    End Sub

    ''' <summary>
    ''' Same complex sum as genera_respuesta, but at one mic and at the frequency under the cursor,
    ''' returned in dB without the clamp, so no active speaker yields negative infinity. Cos and Sin
    ''' are swapped relative to genera_respuesta, which leaves the magnitude unchanged.
    ''' </summary>
    Private Function genera_nivel_inmediato_en_mic(ByVal numero_de_mic As Integer) As Object

        Dim suma_compleja_real As Double
        Dim suma_compleja_imaginaria As Double
        Dim suma_compleja_real_total As Double
        Dim suma_compleja_imaginaria_total As Double
        Dim frecuencia As Double
        Dim retorno As Double
        Dim punto = New punto3d

        frecuencia = vision.get_frecuencia_inmediata()
        punto = project.mic(numero_de_mic).image.ubicacion

        For b = 1 To project.numeroDeSpeakers
            If project.speaker(b).estado Then
                project.speaker(b).calcula_spl_3d_lento(punto, frecuencia)
                suma_compleja_real_total = suma_compleja_real_total + _
                        project.speaker(b).amplitud * Math.Cos(project.speaker(b).angulo_de_fase)
                suma_compleja_imaginaria_total = suma_compleja_imaginaria_total + _
                    project.speaker(b).amplitud * Math.Sin(project.speaker(b).angulo_de_fase)
            End If
        Next
        retorno = retorno + Math.Sqrt((suma_compleja_imaginaria_total ^ 2) + (suma_compleja_real_total ^ 2)) 'suma de vectores complejos
        retorno = 20 * Math.Log10(retorno)

        Return retorno
    End Function

    Private Sub genera_respuesta_frecuencia_inmediata_en_mics()
        label_frecuencia.Text = "F : " & Math.Round(vision.get_frecuencia_inmediata()) & " Hz"

        ' Walks all ten label slots by mic number; labels of inactive mics keep their last text.
        For b = 1 To 10
            If project.mic(b).estado Then
                labels(b).Text = Math.Round(genera_nivel_inmediato_en_mic(b))
            End If
        Next

    End Sub

End Class
