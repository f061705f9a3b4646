''' <summary>
''' What the PDF report is built from: the images captured from the 3D view with their comments
''' (1 to numeroDeImagenes), the number of the cover image (0 for none) and the contractor logo.
''' Shared, so one report for the whole process.
''' </summary>
Public Class datosReporte
    Public Shared numeroDeImagenes As Integer = 0
    Public Shared imagen(10) As Bitmap
    Public Shared comentario(10) As String
    Public Shared numeroDeImagenPrincipal As Integer = 0
    Public Shared existeLogoContractor As Boolean = False

    Private Shared logo As Bitmap

    ''' <summary>
    ''' Setting the logo also sets existeLogoContractor, so clearing it to Nothing means no logo.
    ''' </summary>
    Public Shared Property logoContractor As Bitmap
        Get
            Return logo
        End Get
        Set(value As Bitmap)
            logo = value
            existeLogoContractor = value IsNot Nothing
        End Set
    End Property

    ''' <summary>
    ''' Appends a copy of b with an empty comment; the caller may dispose b right after.
    ''' </summary>
    Public Shared Sub recibeImagen(b As Bitmap)
        numeroDeImagenes = numeroDeImagenes + 1
        If numeroDeImagenes > imagen.GetUpperBound(0) Then
            ReDim Preserve imagen(numeroDeImagenes * 2)
            ReDim Preserve comentario(numeroDeImagenes * 2)
        End If
        imagen(numeroDeImagenes) = New Bitmap(b)
        comentario(numeroDeImagenes) = ""
    End Sub

    Public Shared Sub recibeComentario(n As Integer, s As String)
        comentario(n) = s
    End Sub

    Public Shared Sub recibeLogoContractor(b As Bitmap)
        logoContractor = b
    End Sub

    ''' <summary>
    ''' Removes image n and moves the later ones down one place. The cover number follows its
    ''' image, and becomes 0 if the cover itself is removed. A number out of 1..numeroDeImagenes
    ''' (the report's spinner shows 0 when there are none) removes nothing. The removed bitmap
    ''' is not disposed, since the report's preview may still be showing it.
    ''' </summary>
    Public Shared Sub borraImagen(n As Integer)
        If n < 1 Or n > numeroDeImagenes Then Return
        For i = n To numeroDeImagenes - 1
            imagen(i) = imagen(i + 1)
            comentario(i) = comentario(i + 1)
        Next
        imagen(numeroDeImagenes) = Nothing
        comentario(numeroDeImagenes) = Nothing
        numeroDeImagenes = numeroDeImagenes - 1

        If numeroDeImagenPrincipal = n Then
            numeroDeImagenPrincipal = 0
        ElseIf numeroDeImagenPrincipal > n Then
            numeroDeImagenPrincipal = numeroDeImagenPrincipal - 1
        End If
    End Sub

    ''' <summary>
    ''' Forgets the images, comments and cover, for a new or opened project. The contractor logo
    ''' is a preference and stays.
    ''' </summary>
    Public Shared Sub reset()
        For i = 1 To numeroDeImagenes
            imagen(i) = Nothing
            comentario(i) = Nothing
        Next
        numeroDeImagenes = 0
        numeroDeImagenPrincipal = 0
    End Sub
End Class
