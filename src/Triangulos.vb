''' <summary>
''' A triangle of a mesh: corners p(1) to p(3), its layer and its colour (0 to 255).
''' </summary>
<Serializable()> Public Class Triangulos
    Public p(3) As punto3d
    Public layer As String
    Public r As Double
    Public g As Double
    Public b As Double

    Public Sub New()
        For i As Integer = 1 To 3
            p(i) = New punto3d
        Next
    End Sub
End Class
