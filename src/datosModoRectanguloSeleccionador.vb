''' <summary>
''' State of the 3D view's multi-select rectangle: its two corners in window pixels. Fields, not
''' properties, because callers assign p1.X and p1.Y in place. Shared, so one state for the
''' whole process.
''' </summary>
Public Class datosModoRectanguloSeleccionador
    Public Shared p1 As Point
    Public Shared p2 As Point
    Public Shared p1YaEstaElegido As Boolean = False

    Public Shared Sub resetDatos()
        p1 = New Point
        p2 = New Point
        p1YaEstaElegido = False
    End Sub
End Class
