''' <summary>
''' Fixed-capacity store of line segments and triangles. Both arrays are 1-based and filled with new
''' objects by the constructor, and counters record how many are in use.
''' </summary>
Public Class Mesh
    Public numeroDeLineas As Integer = 0
    Public linea() As Linea
    ''' <summary>
    ''' The line capacity is shared by all instances, while the triangle capacity belongs to each
    ''' instance.
    ''' </summary>
    Public Shared numero_maximo_de_lineas As Integer = 1000
    Public numeroMaximoDeTriangulos As Integer = 1000
    Public tr() As Triangulos
    Public numeroDeTriangulos As Integer = 0
    Sub New()
        ReDim linea(numero_maximo_de_lineas)
        ReDim tr(numeroMaximoDeTriangulos)
        For a = 1 To numero_maximo_de_lineas
            linea(a) = New Linea
        Next
        For a = 1 To numeroMaximoDeTriangulos
            tr(a) = New Triangulos
        Next
    End Sub
    ''' <summary>
    ''' Callers set the count after filling the lines. It must not exceed numero_maximo_de_lineas.
    ''' </summary>
    Public Sub setNumeroDeLineas(ByVal n As Integer)
        numeroDeLineas = n
    End Sub
    ''' <summary>
    ''' Adds the offset to both ends of each used line. Triangles are not moved.
    ''' </summary>
    Public Sub muevete(ByVal x As Double, ByVal y As Double, ByVal z As Double)


        For ix As Integer = 1 To numeroDeLineas

            linea(ix).vertice1.x += x
            linea(ix).vertice1.y += y
            linea(ix).vertice1.z += z

            linea(ix).vertice2.x += x
            linea(ix).vertice2.y += y
            linea(ix).vertice2.z += z

        Next

    End Sub
End Class
