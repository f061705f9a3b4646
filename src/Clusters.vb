''' <summary>
''' Declares an eleven-slot Speakers array (bound 10 is inclusive) plus position, rotacion,
''' inclinacion, gain and delay fields.
''' </summary>
Public Class Clusters

    Private numeroMaximoDeSpeakers As Integer = 10

    Private speaker As Speakers() = New Speakers(numeroMaximoDeSpeakers) {}
    Private ubicacion As punto3d
    Private rotacion As Double
    Private inclinacion As Double

    Private gain, delay As Double

End Class
