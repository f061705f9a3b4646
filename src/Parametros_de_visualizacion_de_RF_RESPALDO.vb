''' <summary>
''' Describes the visible part of a frequency plot, with frequency on a logarithmic horizontal axis
''' between frecuencia_izquierda and frecuencia_derecha and level in dB on a linear vertical axis
''' from nivel_de_abajo up by rango_dinamico. ordenada, absisa and their _invertida pairs convert
''' between those values and canvas pixels. Panning depends on the mouse-down setters having stored
''' the pressed frequency, level and octave span before each drag call. Zooming depends on
''' set_frecuencia_inmediata or set_nivel_inmediato having stored the pointed value before the zoom
''' call. The pan and zoom methods clamp the results to fixed Hz and dB bounds.
''' </summary>
Public Class Parametros_de_visualizacion_de_RF_RESPALDO
    Public ancho_de_canvas, alto_de_canvas As Integer
    Dim frecuencia_izquierda, frecuencia_derecha As Double
    Dim frecuencia_izquierda_minima As Double = 20
    Dim frecuencia_derecha_maxima As Double = 16000
    Dim nivel_de_abajo, rango_dinamico As Double
    Public boolean_dibujar_rejillas As Boolean

    'frecuencia_inmediata es la frecuencia apuntada por el mouse en el zoom
    Dim frecuencia_inmediata, nivel_inmediato, frecuencia_en_mouse_down, nivel_en_mouse_down, nivel_abajo_en_mouse_down As Double
    ''' <summary>
    ''' This octave width stays fixed during a drag; only set_frecuencia_en_mouse_down writes it.
    ''' </summary>
    Dim octavas As Double


    Public Sub setFrecuenciaIzquierda(ByVal valor As Double)
        frecuencia_izquierda = valor
    End Sub
    Public Sub setFrecuenciaDerecha(ByVal valor As Double)
        frecuencia_derecha = valor
    End Sub
    Public Sub setFrecuenciasLimite(ByVal valor1 As Double, ByVal valor2 As Double)
        frecuencia_izquierda = valor1
        frecuencia_derecha = valor2
    End Sub


    Public Sub New(ByVal ancho_de_canvas_ As Integer, ByVal alto_de_canvas_ As Integer, ByVal frecuencia_izquierda_ As Double, ByVal frecuencia_derecha_ As Double, ByVal nivel_de_abajo_ As Double, ByVal rango_dinamico_ As Double)
        ancho_de_canvas = ancho_de_canvas_
        alto_de_canvas = alto_de_canvas_
        frecuencia_izquierda = frecuencia_izquierda_
        frecuencia_derecha = frecuencia_derecha_
        nivel_de_abajo = nivel_de_abajo_
        rango_dinamico = rango_dinamico_
    End Sub

    Public Function ordenada_invertida(ByVal x As Integer)
        ' Example: 100 to 6400 Hz on 600 pixels is 6 octaves, 0.01 per pixel, so column 300 gives
        ' 100 · 2^3 = 800 Hz.
        Dim octavas_por_pixel As Double = (Math.Log10(frecuencia_derecha / frecuencia_izquierda)) / Math.Log10(2) / ancho_de_canvas
        ordenada_invertida = frecuencia_izquierda * (2 ^ (x * octavas_por_pixel))
        ' The right edge and anything past it yield frecuencia_derecha directly.
        If x >= ancho_de_canvas Then
            ordenada_invertida = frecuencia_derecha
        End If

        Return ordenada_invertida
    End Function

    Public Function ordenada(ByVal frec As Double)
        Dim octavas_por_pixel As Double = (Math.Log10(frecuencia_derecha / frecuencia_izquierda)) / Math.Log10(2)
        octavas_por_pixel = octavas_por_pixel / ancho_de_canvas
        Dim coord_de_x As Double
        Dim coordenada_de_x As Integer
        ' The column is log2(frec / frecuencia_izquierda) over the octaves per pixel, rounded, so
        ' 800 Hz gives column 300 in the example above; frec has to be positive.
        coord_de_x = (Math.Log10(frec / frecuencia_izquierda)) / (octavas_por_pixel * Math.Log10(2))
        coordenada_de_x = Math.Round(coord_de_x)
        Return coordenada_de_x
    End Function


    Public Function absisa_invertida(ByVal ey_ As Integer)

        Dim ey As Double = ey_


        Dim db As Double

        ' With 300 rows, a 90 dB range and 30 dB at the bottom, each row is 0.3 dB, so row 150
        ' reads 30 + 150 · 0.3 = 75 dB; the result is then rounded to tenths.
        db = nivel_de_abajo + ((alto_de_canvas - ey) * (rango_dinamico / alto_de_canvas))

        db = Math.Round(db * 10) / 10

        Return db
    End Function

    Public Function absisa(ByVal nivelcito As Double)
        Dim coord_de_nivel As Double

        ' The same linear scale is inverted here: 75 dB lands on row 300 - 45 / 0.3 = 150.
        coord_de_nivel = alto_de_canvas - (nivelcito - nivel_de_abajo) / (rango_dinamico / alto_de_canvas)
        Return Math.Round(coord_de_nivel)
    End Function

    Public Sub calcula_nivel_abajo_y_frecuencia_izquierda_por_mouse_dragged(ByVal ex As Integer, ByVal ey As Integer)

        ' This places the bottom so that the level pressed at mouse down reads at row ey. With the
        ' scale above, 75 dB pressed and dragged to row 100 gives 75 - 200 · 0.3 = 15, which the
        ' floor raises to 30.
        nivel_de_abajo = nivel_en_mouse_down - (alto_de_canvas - ey) * (rango_dinamico / alto_de_canvas)

        If nivel_de_abajo < 30 Then
            nivel_de_abajo = 30
        End If

        ' The ceiling check runs second and can undo the floor when the range is above 130 dB.
        If nivel_de_abajo + rango_dinamico >= 160 Then
            nivel_de_abajo = 160 - rango_dinamico
        End If

        Dim octavas_por_pixel As Double = octavas / ancho_de_canvas

        ' The pressed frequency stays at column ex, and the right limit follows at octavas above
        ' the left.
        frecuencia_izquierda = frecuencia_en_mouse_down / 2 ^ (ex * octavas_por_pixel)
        frecuencia_derecha = frecuencia_izquierda * 2 ^ octavas

        ' Both limits move together to keep the width; with a width above 20–16000 Hz, the left
        ' limit can end below 20.
        If frecuencia_izquierda < 20 Then
            frecuencia_izquierda = 20
            frecuencia_derecha = frecuencia_izquierda * 2 ^ octavas
        End If

        If frecuencia_derecha > 16000 Then
            frecuencia_derecha = 16000
            frecuencia_izquierda = frecuencia_derecha / 2 ^ octavas
        End If

    End Sub

    Public Sub zoom_in_frecuencia()

        Dim factor As Double = 1.1
        Dim octavas_1, octavas_2 As Double
        Dim subir_a_izquierda, subir_a_derecha, total_de_cuanto_se_sube As Double

        octavas_1 = (Math.Log10(frecuencia_inmediata / frecuencia_izquierda)) / Math.Log10(2)
        octavas_2 = (Math.Log10(frecuencia_derecha / frecuencia_inmediata)) / Math.Log10(2)
        ' Both sides shrink by 1.1 in octaves, keeping the pointed frequency's column. From
        ' 100–6400 Hz at 800 Hz, 3 octaves per side become 2.73, about 121–5300 Hz.
        subir_a_izquierda = octavas_1 / factor
        subir_a_derecha = octavas_2 / factor
        total_de_cuanto_se_sube = subir_a_izquierda + subir_a_derecha

        ' Below a third of an octave of total span, the limits stay as they are.
        If total_de_cuanto_se_sube > (800 / 2400) Then
            frecuencia_izquierda = frecuencia_inmediata / 2 ^ (subir_a_izquierda)
            frecuencia_derecha = frecuencia_inmediata * 2 ^ (subir_a_derecha)
        End If

        If frecuencia_izquierda < 20 Then
            frecuencia_izquierda = 20
        End If

        If frecuencia_derecha > 16000 Then
            frecuencia_derecha = 16000
        End If
    End Sub

    Public Sub set_frecuencia_inmediata(ByVal f As Double)
        frecuencia_inmediata = f
    End Sub

    Public Sub set_nivel_inmediato(ByVal dB As Double)
        nivel_inmediato = dB
    End Sub

    Public Function get_nivel_inmediato()
        Return nivel_inmediato
    End Function
    Public Function get_frecuencia_inmediata()
        Return frecuencia_inmediata
    End Function

    Public Function get_nivel_de_abajo()
        Return nivel_de_abajo
    End Function
    Public Sub set_nivel_en_mouse_down(ByVal n As Double)
        nivel_en_mouse_down = n
    End Sub
    Public Sub set_frecuencia_en_mouse_down(ByVal f As Double)
        frecuencia_en_mouse_down = f
        ' This reads the current limits, so it has to run after any zoom and before the drag it
        ' serves.
        octavas = (Math.Log10(frecuencia_derecha / frecuencia_izquierda)) / Math.Log10(2)
    End Sub
    Public Sub set_nivel_abajo_en_mouse_down(ByVal n_abajo As Double)
        nivel_abajo_en_mouse_down = n_abajo
    End Sub

    Public Sub zoom_out_frecuencia()

        Dim factor As Double = 1.1
        Dim octavas_1, octavas_2, octavas_totales As Double
        Dim subir_a_izquierda, subir_a_derecha, total_de_cuanto_se_sube As Double

        octavas_1 = (Math.Log10(frecuencia_inmediata / frecuencia_izquierda)) / Math.Log10(2)
        octavas_2 = (Math.Log10(frecuencia_derecha / frecuencia_inmediata)) / Math.Log10(2)
        ' Each side grows by 1.1 around the pointed frequency.
        subir_a_izquierda = octavas_1 * factor
        subir_a_derecha = octavas_2 * factor
        total_de_cuanto_se_sube = subir_a_izquierda + subir_a_derecha

        octavas_totales = (Math.Log10(800)) / Math.Log10(2)

        ' If the widened span would reach log2(800), the width of 20–16000 Hz, the view resets to
        ' that whole range.
        If total_de_cuanto_se_sube < octavas_totales Then
            frecuencia_izquierda = frecuencia_inmediata / 2 ^ (subir_a_izquierda)
            frecuencia_derecha = frecuencia_inmediata * 2 ^ (subir_a_derecha)
        Else
            frecuencia_izquierda = 20
            frecuencia_derecha = 16000
        End If

        ' The clamps are separate, so one limit can stop at its bound while the other still moves
        ' out.
        If frecuencia_izquierda < 20 Then
            frecuencia_izquierda = 20
        End If

        If frecuencia_derecha > 16000 Then
            frecuencia_derecha = 16000
        End If
    End Sub

    Public Sub zoom_in_nivel()

        Dim factor As Double = 1.1
        Dim bajar_hacia_nivel_abajo, subir_hacia_nivel_arriba, cantidad_de_zoom_abajo, cantidad_de_zoom_arriba As Double
        Dim nivel_abajo, nivel_arriba As Double
        'campos que se modifican:
        nivel_abajo = nivel_de_abajo
        nivel_arriba = nivel_de_abajo + rango_dinamico

        ' Shrinking both distances by 1.1 keeps the pointed level on its row. Example: 30–120 dB
        ' at 75 becomes about 34.1–115.9 dB, an 81.8 dB range.
        bajar_hacia_nivel_abajo = nivel_inmediato - nivel_abajo
        subir_hacia_nivel_arriba = nivel_arriba - nivel_inmediato

        cantidad_de_zoom_abajo = bajar_hacia_nivel_abajo / factor
        cantidad_de_zoom_arriba = subir_hacia_nivel_arriba / factor

        nivel_arriba = nivel_inmediato + cantidad_de_zoom_arriba
        nivel_abajo = nivel_inmediato - cantidad_de_zoom_abajo

        nivel_de_abajo = nivel_abajo
        rango_dinamico = nivel_arriba - nivel_abajo

        If nivel_de_abajo < 30 Then
            nivel_de_abajo = 30
        End If

        If nivel_de_abajo > 150 Then
            nivel_de_abajo = 150
        End If

        If rango_dinamico > 100 Then
            rango_dinamico = 100
        End If

        If rango_dinamico < 6 Then
            rango_dinamico = 6
        End If
    End Sub

    Public Sub zoom_out_nivel()

        Dim factor As Double = 1.1
        Dim bajar_hacia_nivel_abajo, subir_hacia_nivel_arriba, cantidad_de_zoom_abajo, cantidad_de_zoom_arriba As Double
        Dim nivel_abajo, nivel_arriba As Double
        'campos que se modifican:
        nivel_abajo = nivel_de_abajo
        nivel_arriba = nivel_de_abajo + rango_dinamico

        bajar_hacia_nivel_abajo = nivel_inmediato - nivel_abajo
        subir_hacia_nivel_arriba = nivel_arriba - nivel_inmediato

        ' Widening the same example by 1.1 gives 25.5–124.5 dB. The floor then lifts the bottom to
        ' 30 with the 99 dB range kept, so the top becomes 129 and 75 dB no longer sits on its
        ' row.
        cantidad_de_zoom_abajo = bajar_hacia_nivel_abajo * factor
        cantidad_de_zoom_arriba = subir_hacia_nivel_arriba * factor

        nivel_arriba = nivel_inmediato + cantidad_de_zoom_arriba
        nivel_abajo = nivel_inmediato - cantidad_de_zoom_abajo

        nivel_de_abajo = nivel_abajo
        rango_dinamico = nivel_arriba - nivel_abajo

        If nivel_de_abajo < 30 Then
            nivel_de_abajo = 30
        End If

        If nivel_de_abajo > 150 Then
            nivel_de_abajo = 150
        End If

        If rango_dinamico > 100 Then
            rango_dinamico = 100
        End If

        If rango_dinamico < 6 Then
            rango_dinamico = 6
        End If
    End Sub

    Public Sub setRangoDinamico(ByVal rango_ As Double)
        ' No bounds are checked here, unlike the 6..100 dB limits the zoom methods keep.
        rango_dinamico = rango_
    End Sub
    Public Sub set_nivel_abajo(ByVal db As Double)
        nivel_de_abajo = db
    End Sub
End Class
