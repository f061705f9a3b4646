''' <summary>
''' One point of a response curve: frequency, level and phase angle.
''' </summary>
<Serializable()> Public Class frecuencia_gain_angulo
    Public frecuencia As Double
    Public nivel As Double
    Public angulo_de_fase As Double
End Class
