''' <summary>
''' Paints a vertical colour scale into PictureBox1. Each pixel row gets the colour that
''' Colores_de_spl.get_color_from_spl returns for a level between minimoSplParaBarras at the bottom
''' and maximoSplParaBarras at the top, and white numeric labels are drawn over it. A size change
''' repaints unless controles_deshabilitados is True.
''' </summary>
Public Class BarraSpl

    '// Constructor *** /
    Sub New()
        ' The control starts in MODO_RELATIVO with valorARestarRelativo at 140, and both are set
        ' before InitializeComponent runs.
        modo = MODO_RELATIVO
        valorARestarRelativo = 140
        ' La llamada a InitializeComponent() es necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    Public Shared MODO_RELATIVO = 0
    Public Shared MODO_ABSOLUTO = 1

    Private numero_de_identificacion As Integer
    Public modo As Integer
    Public valorARestarRelativo

    Public Sub RESIZE()
    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If controles_deshabilitados = True Then
            Exit Sub
        End If
        PintaBarraSpl()
    End Sub

    Public Sub set_numero_de_identificacion(ByVal i As Integer)
        Me.numero_de_identificacion = i
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub PintaBarraSpl()
        Dim p As Color
        Dim X_inicial, X_final As Double
        Dim i As Integer
        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim lapiz As New Pen(Color.Blue, 1)
        Dim escala_negativa As Double
        X_inicial = minimoSplParaBarras
        X_final = maximoSplParaBarras
        ' This is level units per pixel row; e.g. a minimum of 40, a maximum of 140 and a
        ' 200-pixel height give 0.5.
        escala_negativa = (X_final - X_inicial) / Me.Height
        '''''
        For i = 0 To Me.Height
            ' Row i counts up from the bottom edge, so with the numbers above row 100 is coloured
            ' for level 90.
            Dim nivel_en_spl As Double = escala_negativa * i + minimoSplParaBarras
            lapiz.Color = Colores_de_spl.get_color_from_spl(nivel_en_spl)
            g.DrawLine(lapiz, 0, Me.Height - i, Me.Width, Me.Height - i)
        Next
        '''''
        lapiz.Color = Color.White
        Dim fuente As New Font("arial", 10)
        Dim por_x As New Drawing.StringFormat(Drawing.StringFormatFlags.DirectionRightToLeft)

        Dim nivel_de_spl As Double
        ' Labels are shifted by reduccionRelativa, so label j is drawn where level j +
        ' reduccionRelativa is coloured.
        nivel_de_spl = minimoSplParaBarras - reduccionRelativa

        Dim vj As Double = 0
        Dim posicion_y As Double
        Dim min_print As Integer = 10
        Dim j As Double
        ' Candidate labels run every 6 units from -240 to 240; with the numbers above and no
        ' shift, label 60 lands 40 pixels above the bottom, and labels within 10 pixels of either
        ' edge are skipped.
        For j = -240 To 240 Step 6
            posicion_y = (j - nivel_de_spl) * Me.Height / (X_final - X_inicial)
            If posicion_y > min_print And posicion_y < Me.Height - min_print Then
                g.DrawString(CStr(j), fuente, Brushes.White, CSng(PictureBox1.Width / 2 + 10), CSng(PictureBox1.Height - posicion_y), por_x)
            End If
        Next j
        g.Dispose()
        lapiz.Dispose()
        fuente.Dispose()
        por_x.Dispose()
        ' The new bitmap is assigned before the old image is disposed, so the control never shows
        ' a disposed image.
        Dim anterior As Image = PictureBox1.Image
        PictureBox1.Image = bmp
        If anterior IsNot Nothing Then anterior.Dispose()
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub PintaBarraSplrespaldo()
        Dim p As Color
        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim lapiz As New Pen(Color.Blue, 1)
        Dim i As Integer
        For i = 0 To Me.Height
            ' Eight rows per level unit: with minimoSplParaColores at 30, row 80 is coloured for
            ' level 40.
            lapiz.Color = Colores_de_spl.get_color_from_spl(minimoSplParaColores + i / 8 - 0)
            g.DrawLine(lapiz, 0, Me.Height - i, Me.Width, Me.Height - i)
        Next
        '''''
        lapiz.Color = Color.White
        Dim fuente As New Font("arial", 10)
        Dim por_x As New Drawing.StringFormat(Drawing.StringFormatFlags.DirectionRightToLeft)
        For i = 0 To Me.Height Step 50
            ' A rounded label goes every 50 rows (6.25 units), only while the level stays below
            ' 150.
            If (minimoSplParaColores + i / 8 < 150) Then
                g.DrawString(CStr(Math.Round(minimoSplParaColores + i / 8 - 0)), fuente, Brushes.White, CSng(PictureBox1.Width / 2 + 10), CSng(PictureBox1.Height - i), por_x)
            End If
        Next
        PictureBox1.Image = bmp
    End Sub

End Class
