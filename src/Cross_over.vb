''' <summary>
''' Models one crossover filter by cutoff frequency, filter type and slope index, and computes its
''' gain in dB at any frequency. get_Attenuation gives the high-pass response for SPEAKER and the
''' low-pass response otherwise. The setters translate incoming codes, while the constructor stores
''' its arguments as given.
''' </summary>
<Serializable()> _
Public Class Cross_over

    Dim f_de_corte As Double
    Dim tipo_de_filtro As Integer
    ''' <summary>
    ''' Slope index 0 to 3 as in the SLOPE_ fields; get_Attenuation uses the index plus one as the
    ''' filter order.
    ''' </summary>
    Dim orden As Integer


    Public Shared TYPE_LINKWITZ_RILEY As Integer = 0
    Public Shared TYPE_BUTTERWORTH As Integer = 1

    Public Shared SLOPE_6dB_OCT As Integer = 0
    Public Shared SLOPE_12dB_OCT As Integer = 1
    Public Shared SLOPE_18dB_OCT As Integer = 2
    Public Shared SLOPE_24dB_OCT As Integer = 3

    Public Shared SPEAKER As Integer = 0
    Public Shared SUBBAJO As Integer = 1


    Public Sub New(freq As Double, type As Integer, orden As Integer)
        f_de_corte = freq
        tipo_de_filtro = type
        Me.orden = orden
    End Sub

    Function getFreq_de_corte()
        Return f_de_corte
    End Function

    Public Sub setFreq_de_corte(freq As Double)
        f_de_corte = freq
    End Sub

    Function getTipo()

        'tammmmbien debe mandar el speaker
        'o el subbajo para saber el sentido de
        'las cosas
        'vale, no es genrico, como el tipo puede variar
        'es mejor que le mande yo el speaker o el subbajo
        Return tipo_de_filtro
    End Function

    ''' <summary>
    ''' Codes 3 and 8 become Butterworth and 6 becomes Linkwitz-Riley; any other value, including 0
    ''' and 1, is stored as given.
    ''' </summary>
    Public Sub setType(tipo_ As Integer)
        Dim tipo2 As Integer
        tipo2 = tipo_
        If tipo_ = 3 Then
            tipo2 = TYPE_BUTTERWORTH
        ElseIf tipo_ = 6 Then
            tipo2 = TYPE_LINKWITZ_RILEY
        ElseIf tipo_ = 8 Then
            tipo2 = TYPE_BUTTERWORTH
        End If
        tipo_de_filtro = tipo2
    End Sub

    Function getOrden()
        Return orden
    End Function

    ''' <summary>
    ''' Converts dB per octave to a slope index, for example 18 becomes 2; other values, including
    ''' indices 0 to 3, pass through unchanged.
    ''' </summary>
    Public Sub setOrden(orden_ As Integer)
        Dim orden2 As Integer
        orden2 = orden_

        If orden_ = 6 Then
            orden2 = 0
        ElseIf orden_ = 12 Then
            orden2 = 1
        ElseIf orden_ = 18 Then
            orden2 = 2
        ElseIf orden_ = 24 Then
            orden2 = 3
        End If
        orden = orden2
    End Sub

    ' Returns the gain in dB of the crossover filter at frequency f1 (Hz)
    Function get_Attenuation(f1 As Double, tipo_de_radiador As Integer)
        'f1 is the frequncy where we calculate the attenuation
        Dim gain_As_A_Mag As Double
        Dim gain_As_db As Double
        Dim omega_c As Double
        Dim omega_1 As Double
        gain_As_A_Mag = 0
        gain_As_db = 0
        ' Temporarily turns the index into the order, e.g. index 3 (24 dB/oct) gives order 4; the
        ' decrement before returning restores it so repeated calls see the same index.
        orden = orden + 1
        omega_c = f_de_corte * 2 * Math.PI
        omega_1 = f1 * 2 * Math.PI
        ' A filter type other than the two known ones leaves the result at 0 dB.
        If tipo_de_radiador = SPEAKER Then
            If tipo_de_filtro = Cross_over.TYPE_BUTTERWORTH Then
                ' With f1 equal to the cutoff this gives 1/sqrt(2), about -3.01 dB, for every
                ' order; at f1 = 0 the magnitude is 0 and Log10 returns negative infinity.
                gain_As_A_Mag = (omega_1 ^ orden) / Math.Sqrt(omega_1 ^ (2 * orden) + omega_c ^ (2 * orden))

                gain_As_db = 20 * Math.Log10(gain_As_A_Mag)
            ElseIf tipo_de_filtro = Cross_over.TYPE_LINKWITZ_RILEY Then
                ' At the cutoff this gives 1/2, about -6.02 dB.
                gain_As_A_Mag = (omega_1 ^ orden) / ((omega_1 ^ orden) + omega_c ^ orden)
                gain_As_db = 20 * Math.Log10(gain_As_A_Mag)
            End If
        Else
            If tipo_de_filtro = Cross_over.TYPE_BUTTERWORTH Then
                gain_As_A_Mag = (omega_c ^ orden) / Math.Sqrt(omega_1 ^ (2 * orden) + omega_c ^ (2 * orden))
                gain_As_db = 20 * Math.Log10(gain_As_A_Mag)
            ElseIf tipo_de_filtro = Cross_over.TYPE_LINKWITZ_RILEY Then
                gain_As_A_Mag = (omega_c ^ orden) / ((omega_1 ^ orden) + omega_c ^ orden)
                gain_As_db = 20 * Math.Log10(gain_As_A_Mag)
            End If
        End If

        orden = orden - 1
        get_Attenuation = gain_As_db
    End Function


End Class
