''' <summary>
''' Labels queued for the 3D view to draw in one batch: text and window position, from 1 to
''' numeroDeTextos. Shared, so one queue for the whole process.
''' </summary>
Public Class datosParaTextoEnLote
    Public Shared numeroDeTextos As Integer = 0
    Public Shared texto(100) As String
    Public Shared punto(100) As Point

    ''' <summary>
    ''' Appends a label; the arrays grow when full.
    ''' </summary>
    Public Shared Sub tragateTextoYPunto(s As String, p As Point)
        numeroDeTextos = numeroDeTextos + 1
        If numeroDeTextos > texto.GetUpperBound(0) Then
            ReDim Preserve texto(numeroDeTextos * 2)
            ReDim Preserve punto(numeroDeTextos * 2)
        End If
        texto(numeroDeTextos) = s
        punto(numeroDeTextos) = p
    End Sub

    Public Shared Sub reset()
        numeroDeTextos = 0
    End Sub
End Class
