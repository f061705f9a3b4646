Public Class curva_de_respuesta
    Public numero_de_frecuencias As Integer
    Public numero_maximo_de_frecuencias As Integer
    Public dato As frecuencia_gain_angulo()

    Public amplitud_volatil As Single
    Public fase_volatil As Single

    Public Sub New()
        numero_de_frecuencias = 500
        numero_maximo_de_frecuencias = 10000
        ' 10001 slots are made, but resetear fills only 0 to numero_de_frecuencias, which must
        ' stay at or below 10000.
        ReDim dato(numero_maximo_de_frecuencias)

        For i = 0 To numero_maximo_de_frecuencias
            dato(i) = New frecuencia_gain_angulo
        Next
        resetear()
    End Sub

    Public Sub resetear()
        'Inicializo las frecuencias desde 20 hz hasta 20000 hz
        Dim octavas As Double
        Dim divisiones As Integer
        Dim i As Integer
        divisiones = numero_de_frecuencias

        ' log2(1000), about 9.97 octaves, since 20000 Hz is 1000 times 20 Hz.
        octavas = Math.Log10(1000) / Math.Log10(2) 'Numero de octavas entre 20 hz y 20000 hz
        'Se inicializan las frecuencias
        For i = 0 To divisiones
            ' Log spacing: with 500 divisions, i=0 gives 20 Hz, i=250 about 632 Hz, i=500 20000
            ' Hz.
            dato(i).frecuencia = 20 * (2 ^ ((((octavas / (divisiones)) * i)))) 'frecuencia=20*(2^((OCTAVAS/número total de puntos *n))

            dato(i).nivel = 0 'decibelios
            dato(i).angulo_de_fase = 0 'grados
        Next
    End Sub

    Public Function nivel_en(frecuencia_ As Single)
        'indica el nivel en decibelios que tiene la curva 
        'en la frecuencia que se pasa como parámetro
        'SINO ENCUENTRA LA frecuencia en la lista, DEVUELVE -100
        Dim distancia_al_punto1 As Single
        Dim distancia_al_punto2 As Single
        Dim dB As Single
        Dim f As Single
        f = frecuencia_
        Dim z As Integer
        Dim i As Integer ' para el bucle
        z = 1
        i = 1
        'busco el punto mas cercano
        '1) Primero veo si es igual al primer punto
        If f = dato(0).frecuencia Then

            nivel_en = dato(0).nivel
            Exit Function
        End If

        '2) Luego veo si es igual al último punto
        If f = dato(numero_de_frecuencias).frecuencia Then

            nivel_en = dato(numero_de_frecuencias).nivel
            Exit Function
        End If
        '3) Si es igual a 20, directamente devuelzo el bector normal
        If f = 20 Then
            nivel_en = 10
            Exit Function
        End If
        '4) luego lo busco en le vector
        For i = 0 To numero_de_frecuencias
            ' z becomes the first point at or above f and i the one below; an exact grid hit
            ' returns that point's level.
            If dato(i).frecuencia >= f Then
                z = i
                i = i - 1
                Exit For
            End If
        Next
        ' Must stay before the interpolation: below the range i is -1, above it i is past the last
        ' point.
        If f < dato(0).frecuencia Or f > dato(numero_de_frecuencias).frecuencia Then
            Return -100
        End If

        'una vez tengo ambos puntos, interpolo para hallar el punto exacto
        distancia_al_punto1 = f - dato(i).frecuencia
        distancia_al_punto2 = dato(z).frecuencia - f
        ' Linear in Hz: between 1000 Hz at 0 dB and 1100 Hz at -10 dB, 1025 Hz gives -2.5 dB.
        dB = ((distancia_al_punto1 * dato(z).nivel) + (distancia_al_punto2 * dato(i).nivel)) / (dato(z).frecuencia - dato(i).frecuencia)
        nivel_en = dB
    End Function



End Class
