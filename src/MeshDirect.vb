''' <summary>
''' Holds a triangle array with room for a million entries, plus an on/off state, a transparency
''' (default 50) and a flag for showing each face's own colour. Unlike Mesh, the slots are only
''' allocated, so they start as Nothing. resetMesh zeroes the count and turns the mesh off without
''' clearing any slots.
''' </summary>
Public Class MeshDirect
    Public numeroMaximoDeTriangulos As Integer = 1000000
    Public tr() As Triangulos
    Public numeroDeTriangulos As Integer = 0
    Private estado As Boolean = 0
    Private transparencia As Double = 50
    Private showFaceOwnColor As Boolean = 0
    Sub New()
        ReDim tr(numeroMaximoDeTriangulos)
    End Sub
    Public Sub resetMesh()
        numeroDeTriangulos = 0
        estado = 0
    End Sub

    Public Sub setTransparencia(ByVal valor As Double)
        transparencia = valor
    End Sub
    Public Function getTransparencia()
        Return transparencia
    End Function
    Public Sub setShowFaceOwnColor(ByVal valor As Boolean)
        showFaceOwnColor = valor
    End Sub
    Public Function isShowingFaceOwnColor()
        Return showFaceOwnColor
    End Function
    Public Function isOn()
        Return estado
    End Function
    Public Sub setOn(ByVal b As Boolean)
        estado = b
    End Sub
End Class
