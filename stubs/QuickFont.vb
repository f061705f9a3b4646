' Stand-in for the QuickFont library (QFont), which no package registry here serves.
' It is written from its callers in src/SoundField_Open_Gl*.vb and holds only what they use:
'   New QFont(System.Drawing.Font), New QFont(fontFile, size), the Shared Begin, End and
'   InvalidateViewport (also called through an instance), Print(text), Measure(text),
'   Options.Colour and Dispose.
' How the callers use it: Begin sets window-pixel coordinates (origin at the top-left corner,
' y growing downward, one unit per pixel of the current viewport); the caller then moves to the
' text position with GL.Translate(x, y, 0) and calls Print; End puts both matrices back.
' Print draws the text with GDI+ into a bitmap, loads it as a GL texture and draws it as one quad
' whose top-left corner is at the current position, in the colour of Options.Colour. Measure is
' the text size GDI+ gives for the same font (Graphics.MeasureString), which is also the quad size.
Imports OpenTK.Graphics.OpenGL

Namespace Global.QuickFont

    Public Class QFont
        Implements System.IDisposable

        Private fuente As System.Drawing.Font
        ' Keeps the families of a font loaded from a file alive as long as the font is used.
        Private coleccionPrivada As System.Drawing.Text.PrivateFontCollection
        ' True when New(fileName, size) made the font, so Dispose releases it.
        Private fuenteEsPropia As Boolean

        Public Options As New QFontOptions

        Public Sub New(ByVal font As System.Drawing.Font)
            fuente = font
        End Sub

        ''' <summary>
        ''' Loads the font file with GDI+. When the file is missing or cannot be read, a sans-serif
        ''' GDI font of the same size is used instead, so text is still drawn.
        ''' </summary>
        Public Sub New(ByVal fileName As String, ByVal size As Single)
            fuenteEsPropia = True
            Try
                If System.IO.File.Exists(fileName) Then
                    coleccionPrivada = New System.Drawing.Text.PrivateFontCollection
                    coleccionPrivada.AddFontFile(fileName)
                    fuente = New System.Drawing.Font(coleccionPrivada.Families(0), size)
                End If
            Catch ex As Exception
                fuente = Nothing
            End Try
            If fuente Is Nothing Then
                fuente = New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, size)
            End If
        End Sub

        ''' <summary>
        ''' Saves both matrices and sets an orthographic projection over the current viewport with
        ''' (0, 0) at its top-left pixel and y downward, and an identity modelview. Leaves the
        ''' matrix mode on Modelview, so the caller's GL.Translate places the text.
        ''' </summary>
        Public Shared Sub Begin()
            Dim vista(3) As Integer
            GL.GetInteger(GetPName.Viewport, vista)
            Dim ancho As Integer = vista(2)
            Dim alto As Integer = vista(3)
            If ancho < 1 Then ancho = 1
            If alto < 1 Then alto = 1

            GL.MatrixMode(MatrixMode.Projection)
            GL.PushMatrix()
            GL.LoadIdentity()
            GL.Ortho(0.0, ancho, alto, 0.0, -1.0, 1.0)

            GL.MatrixMode(MatrixMode.Modelview)
            GL.PushMatrix()
            GL.LoadIdentity()
        End Sub

        ''' <summary>
        ''' Pops the projection and the modelview matrices pushed by Begin, and leaves the matrix
        ''' mode on Modelview.
        ''' </summary>
        Public Shared Sub [End]()
            GL.MatrixMode(MatrixMode.Projection)
            GL.PopMatrix()
            GL.MatrixMode(MatrixMode.Modelview)
            GL.PopMatrix()
        End Sub

        ''' <summary>
        ''' Begin reads the viewport every time it runs, so nothing is cached and there is nothing
        ''' to refresh here. Kept because the callers call it after a resize or a new projection.
        ''' </summary>
        Public Shared Sub InvalidateViewport()
        End Sub

        ''' <summary>
        ''' Width and height in pixels of the text in this font, as GDI+ measures it.
        ''' </summary>
        Public Function Measure(ByVal text As String) As System.Drawing.SizeF
            If String.IsNullOrEmpty(text) Then
                Return New System.Drawing.SizeF(0, 0)
            End If
            Using bmp As New System.Drawing.Bitmap(1, 1)
                Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
                    Return g.MeasureString(text, fuente)
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Draws the text with its top-left corner at the current modelview position, one unit per
        ''' pixel as set by Begin. The texture is made for this call and deleted after it; the GL
        ''' enable flags, blend function, texture binding and current colour are restored.
        ''' </summary>
        Public Sub Print(ByVal text As String)
            Dim tamaño As System.Drawing.SizeF = Measure(text)
            Dim ancho As Integer = CInt(Math.Ceiling(tamaño.Width))
            Dim alto As Integer = CInt(Math.Ceiling(tamaño.Height))
            If ancho < 1 Or alto < 1 Then
                Exit Sub
            End If

            Dim textura As Integer

            Using bmp As New System.Drawing.Bitmap(ancho, alto, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                ' White text on black; the brightness of each pixel then becomes its alpha, so the
                ' antialiased edges blend with whatever lies below.
                Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
                    g.Clear(System.Drawing.Color.Black)
                    g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
                    g.DrawString(text, fuente, System.Drawing.Brushes.White, 0, 0)
                End Using

                Dim rect As New System.Drawing.Rectangle(0, 0, ancho, alto)
                Dim datos As System.Drawing.Imaging.BitmapData = bmp.LockBits(rect, System.Drawing.Imaging.ImageLockMode.ReadWrite, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                Dim pixeles(ancho * alto - 1) As Integer
                System.Runtime.InteropServices.Marshal.Copy(datos.Scan0, pixeles, 0, pixeles.Length)
                For i As Integer = 0 To pixeles.Length - 1
                    Dim brillo As Integer = (pixeles(i) >> 16) And &HFF
                    pixeles(i) = (brillo << 24) Or &HFFFFFF
                Next
                System.Runtime.InteropServices.Marshal.Copy(pixeles, 0, datos.Scan0, pixeles.Length)

                GL.PushAttrib(AttribMask.EnableBit Or AttribMask.ColorBufferBit Or AttribMask.TextureBit Or AttribMask.CurrentBit Or AttribMask.DepthBufferBit)

                textura = GL.GenTexture()
                GL.BindTexture(TextureTarget.Texture2D, textura)
                GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureMinFilter, CInt(TextureMinFilter.Nearest))
                GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureMagFilter, CInt(TextureMagFilter.Nearest))
                GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureWrapS, CInt(TextureWrapMode.Clamp))
                GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureWrapT, CInt(TextureWrapMode.Clamp))
                GL.PixelStore(PixelStoreParameter.UnpackAlignment, 4)
                GL.TexImage2D(TextureTarget.Texture2D, 0, PixelInternalFormat.Rgba, ancho, alto, 0, OpenTK.Graphics.OpenGL.PixelFormat.Bgra, PixelType.UnsignedByte, datos.Scan0)
                bmp.UnlockBits(datos)
            End Using

            GL.TexEnv(TextureEnvTarget.TextureEnv, TextureEnvParameter.TextureEnvMode, CInt(TextureEnvMode.Modulate))
            GL.Enable(EnableCap.Texture2D)
            GL.Enable(EnableCap.Blend)
            GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)
            ' Text is an overlay: it is never hidden by the depth of the scene drawn before it.
            GL.Disable(EnableCap.DepthTest)
            GL.Disable(EnableCap.Lighting)

            GL.Color4(Options.Colour)
            GL.Begin(PrimitiveType.Quads)
            GL.TexCoord2(0.0F, 0.0F) : GL.Vertex2(0.0F, 0.0F)
            GL.TexCoord2(1.0F, 0.0F) : GL.Vertex2(CSng(ancho), 0.0F)
            GL.TexCoord2(1.0F, 1.0F) : GL.Vertex2(CSng(ancho), CSng(alto))
            GL.TexCoord2(0.0F, 1.0F) : GL.Vertex2(0.0F, CSng(alto))
            GL.End()

            GL.PopAttrib()
            GL.DeleteTexture(textura)
        End Sub

        ''' <summary>
        ''' Print deletes its texture itself, so only a font made from a file name is released
        ''' here, with its collection. A font handed to New stays its caller's.
        ''' </summary>
        Public Sub Dispose() Implements System.IDisposable.Dispose
            If fuenteEsPropia Then fuente.Dispose()
            If coleccionPrivada IsNot Nothing Then coleccionPrivada.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Drawing options of a QFont: the text colour used by Print.
    ''' </summary>
    Public Class QFontOptions
        Public Colour As System.Drawing.Color = System.Drawing.Color.White
    End Class

End Namespace

Namespace Global.QuickFont.Configuration
    ' Imported by direct.LectorDirect_006.vb; the callers use no type from it.
End Namespace
