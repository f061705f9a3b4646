''' <summary>
''' The balloon sphere of the 3D view: an icosphere of unit radius centred at the origin, already
''' in GL axes (y up), built by subdividing an icosahedron. Triangles and their colours run from
''' 1 to numeroDeTriangulos; the view fills colores from the SPL at each triangle.
''' </summary>
Public Class icoesfera_
    ''' <summary>
    ''' One face of the sphere; the vertices go anticlockwise seen from outside.
    ''' </summary>
    Public Class TrianguloDeEsfera
        Public v1 As punto3d
        Public v2 As punto3d
        Public v3 As punto3d

        Public Sub New(a As punto3d, b As punto3d, c As punto3d)
            v1 = a
            v2 = b
            v3 = c
        End Sub
    End Class

    ''' <summary>
    ''' Each subdivision splits every triangle in four: 20 · 4^3 = 1280 triangles.
    ''' </summary>
    Private Const subdivisiones As Integer = 3

    Public numeroDeTriangulos As Integer = 0
    Public triangulo() As TrianguloDeEsfera
    Public colores() As Color

    Public Sub inicializar()
        Dim t As Double = (1 + Math.Sqrt(5)) / 2
        Dim v() As punto3d = {
            Nothing,
            sobreLaEsfera(-1, t, 0), sobreLaEsfera(1, t, 0), sobreLaEsfera(-1, -t, 0), sobreLaEsfera(1, -t, 0),
            sobreLaEsfera(0, -1, t), sobreLaEsfera(0, 1, t), sobreLaEsfera(0, -1, -t), sobreLaEsfera(0, 1, -t),
            sobreLaEsfera(t, 0, -1), sobreLaEsfera(t, 0, 1), sobreLaEsfera(-t, 0, -1), sobreLaEsfera(-t, 0, 1)}
        ' The twenty faces of the icosahedron, by vertex number.
        Dim caras(,) As Integer = {
            {1, 12, 6}, {1, 6, 2}, {1, 2, 8}, {1, 8, 11}, {1, 11, 12},
            {2, 6, 10}, {6, 12, 5}, {12, 11, 3}, {11, 8, 7}, {8, 2, 9},
            {4, 10, 5}, {4, 5, 3}, {4, 3, 7}, {4, 7, 9}, {4, 9, 10},
            {5, 10, 6}, {3, 5, 12}, {7, 3, 11}, {9, 7, 8}, {10, 9, 2}}

        Dim actuales As New List(Of TrianguloDeEsfera)
        For c = 0 To 19
            actuales.Add(New TrianguloDeEsfera(v(caras(c, 0)), v(caras(c, 1)), v(caras(c, 2))))
        Next

        For s = 1 To subdivisiones
            Dim siguientes As New List(Of TrianguloDeEsfera)
            For Each tr In actuales
                Dim a As punto3d = puntoMedio(tr.v1, tr.v2)
                Dim b As punto3d = puntoMedio(tr.v2, tr.v3)
                Dim c As punto3d = puntoMedio(tr.v3, tr.v1)
                siguientes.Add(New TrianguloDeEsfera(tr.v1, a, c))
                siguientes.Add(New TrianguloDeEsfera(tr.v2, b, a))
                siguientes.Add(New TrianguloDeEsfera(tr.v3, c, b))
                siguientes.Add(New TrianguloDeEsfera(a, b, c))
            Next
            actuales = siguientes
        Next

        numeroDeTriangulos = actuales.Count
        ReDim triangulo(numeroDeTriangulos)
        ReDim colores(numeroDeTriangulos)
        For n = 1 To numeroDeTriangulos
            triangulo(n) = actuales(n - 1)
            colores(n) = Color.White
        Next
    End Sub

    ''' <summary>
    ''' The point (x, y, z) pushed out to unit radius.
    ''' </summary>
    Private Function sobreLaEsfera(x As Double, y As Double, z As Double) As punto3d
        Return Calculador.normalizaVector(New punto3d(x, y, z))
    End Function

    ''' <summary>
    ''' Midpoint of a and b pushed out to unit radius, as a new point.
    ''' </summary>
    Private Function puntoMedio(a As punto3d, b As punto3d) As punto3d
        Return sobreLaEsfera((a.x + b.x) / 2, (a.y + b.y) / 2, (a.z + b.z) / 2)
    End Function
End Class
