''' <summary>
''' Holds 21 punto3d slots each in vertice and p, indexes 0 to 20, all created in New, with
''' numero_de_vertices starting at 3.
''' </summary>
<Serializable()> _
Public Class Poligono3d
    Public numero_de_vertices As Integer = 0
    Public vertice(20) As punto3d
    Public p(20) As punto3d
    Public Sub New()
        For k As Integer = 0 To 20
            vertice(k) = New punto3d()
            p(k) = New punto3d()
        Next
        numero_de_vertices = 3
    End Sub
End Class
