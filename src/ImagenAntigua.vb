''' <summary>
''' A wire figure in local coordinates (a mic and its stand, the floor grid): lines whose
''' vertices are placed at ubicacion, with no rotation or scale.
''' </summary>
<Serializable()> Public Class ImagenAntigua
    Public ubicacion As punto3d
    Public numero_de_lineas As Integer = 0
    Public linea(50) As Linea

    Public Sub New()
        ubicacion = New punto3d()
        For a = 0 To linea.Length - 1
            linea(a) = New Linea
        Next
    End Sub

    Public Sub actualizar_puntos()
        For a = 1 To numero_de_lineas
            linea(a).p1.setPoint3d(linea(a).vertice1)
            linea(a).p1.autoSumaPunto(ubicacion)
            linea(a).p2.setPoint3d(linea(a).vertice2)
            linea(a).p2.autoSumaPunto(ubicacion)
        Next
    End Sub

    Public Sub setUbicacionXYZ(x As Double, y As Double, z As Double)
        ubicacion.setXYZ(x, y, z)
    End Sub
    Public Sub setUbicacion_X(valor As Double)
        ubicacion.x = valor
    End Sub
    Public Sub setUbicacion_Y(valor As Double)
        ubicacion.y = valor
    End Sub
    Public Sub setUbicacion_Z(valor As Double)
        ubicacion.z = valor
    End Sub
End Class
