''' <summary>
''' Mesh quadrilateral: four corners in p(1) to p(4), p(0) left Nothing, plus a centre point.
''' </summary>
<Serializable()> _
Public Class Cuadrilatero_de_malla

    Public p As punto3d()
    Public punto_central As punto3d

    Public Sub New()
        Me.p = New punto3d(4) {}
        punto_central = New punto3d

        For i = 1 To 4 ' Don't use 0.  Start arrays at 1.
            Me.p(i) = New punto3d
        Next

    End Sub


End Class
