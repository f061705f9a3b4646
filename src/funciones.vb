''' <summary>
''' Unqualified geometry helpers; the figures are Calculador's.
''' </summary>
Public Module funciones
    ''' <summary>
    ''' Both distancia3d overloads and radian pass their arguments to Calculador unchanged, so
    ''' coincident points give 0.0001, not zero.
    ''' </summary>
    Public Function distancia3d(p1 As punto3d, p2 As punto3d) As Double
        Return Calculador.distancia_3d(p1, p2)
    End Function
    Public Function distancia3d(x1 As Double, y1 As Double, z1 As Double, x2 As Double, y2 As Double, z2 As Double) As Double
        Return Calculador.distancia_3d(x1, y1, z1, x2, y2, z2)
    End Function
    Public Function radian(angulo As Double) As Double
        Return Calculador.radian(angulo)
    End Function
End Module
