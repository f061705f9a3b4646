''' <summary>
''' Edits the background colours of the 3D views (sky, floor and clear colour) in
''' Config.coloresUI and repaints the open 3D views. Each button shows its colour; clicking it
''' opens the colour picker.
''' </summary>
Public Class Dialogo_Colores_de_fondo
    Inherits System.Windows.Forms.Form

    Friend WithEvents jCieloSuperior As System.Windows.Forms.Button
    Friend WithEvents jCieloInferior As System.Windows.Forms.Button
    Friend WithEvents jSueloSuperior As System.Windows.Forms.Button
    Friend WithEvents jSueloInferior As System.Windows.Forms.Button
    Friend WithEvents jClearColor As System.Windows.Forms.Button

    ''' <summary>
    ''' Builds the five rows in order, and the row number passed to creaBoton fixes each row's
    ''' height on the form. The last row, 4, starts at 12 + 4 * 30 = 132 and its 23-pixel button
    ''' ends at 155, inside the 5 * 30 + 12 = 162 client height.
    ''' </summary>
    Public Sub New()
        jCieloSuperior = creaBoton("Sky, top", 0)
        jCieloInferior = creaBoton("Sky, horizon", 1)
        jSueloSuperior = creaBoton("Floor, horizon", 2)
        jSueloInferior = creaBoton("Floor, bottom", 3)
        jClearColor = creaBoton("Clear colour", 4)
        Me.ClientSize = New System.Drawing.Size(250, 5 * 30 + 12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Dialogo_Colores_de_fondo"
        Me.Text = "Background colours"
        muestraColores()
    End Sub

    ''' <summary>
    ''' Puts a label at x 12 and a button at x 140 on the same row and returns only the button. The
    ''' button gets no text; its BackColor, set by muestraColores, is what it shows, and the flat
    ''' style keeps that colour visible.
    ''' </summary>
    Private Function creaBoton(ByVal texto As String, ByVal fila As Integer) As System.Windows.Forms.Button
        Dim etiqueta As New System.Windows.Forms.Label
        etiqueta.Text = texto
        etiqueta.Location = New System.Drawing.Point(12, 12 + fila * 30)
        etiqueta.Size = New System.Drawing.Size(120, 23)
        etiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Controls.Add(etiqueta)

        Dim b As New System.Windows.Forms.Button
        b.Location = New System.Drawing.Point(140, 12 + fila * 30)
        b.Size = New System.Drawing.Size(95, 23)
        b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Controls.Add(b)
        Return b
    End Function

    ''' <summary>
    ''' Copies the five colours from Config.coloresUI onto the buttons. It runs after construction,
    ''' after each accepted pick and whenever the form becomes visible, so a colour changed
    ''' elsewhere is shown when the form reopens.
    ''' </summary>
    Private Sub muestraColores()
        jCieloSuperior.BackColor = Config.coloresUI.cieloSuperior
        jCieloInferior.BackColor = Config.coloresUI.cieloInferior
        jSueloSuperior.BackColor = Config.coloresUI.sueloSuperior
        jSueloInferior.BackColor = Config.coloresUI.sueloInferior
        jClearColor.BackColor = Config.coloresUI.clearcolor
    End Sub

    ''' <summary>
    ''' Asks for a colour starting from c. Returns False when the picker is cancelled.
    ''' </summary>
    Private Function eligeColor(ByRef c As Color) As Boolean
        ' On OK the chosen colour is written back through c, so each click handler changes the
        ' Config.coloresUI value it passed in.
        Using dialogo As New System.Windows.Forms.ColorDialog
            dialogo.Color = c
            dialogo.FullOpen = True
            ' Cancel or closing the picker returns before c is assigned, so the colour stays as it
            ' was and the caller skips repinta.
            If dialogo.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Return False
            c = dialogo.Color
        End Using
        Return True
    End Function

    Private Sub repinta()
        muestraColores()
        ' The 3D views are numbered from 1 to numero_de_soundField_opengl. With no views open the
        ' loop does nothing and only the buttons are updated.
        For i As Integer = 1 To Manejador.numero_de_soundField_opengl
            Manejador.soundField_opengl(i).Refresh()
        Next
    End Sub

    ''' <summary>
    ''' Each click handler picks one colour and repaints only when the pick was accepted.
    ''' </summary>
    Private Sub jCieloSuperior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jCieloSuperior.Click
        If eligeColor(Config.coloresUI.cieloSuperior) Then repinta()
    End Sub

    Private Sub jCieloInferior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jCieloInferior.Click
        If eligeColor(Config.coloresUI.cieloInferior) Then repinta()
    End Sub

    Private Sub jSueloSuperior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jSueloSuperior.Click
        If eligeColor(Config.coloresUI.sueloSuperior) Then repinta()
    End Sub

    Private Sub jSueloInferior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jSueloInferior.Click
        If eligeColor(Config.coloresUI.sueloInferior) Then repinta()
    End Sub

    Private Sub jClearColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jClearColor.Click
        If eligeColor(Config.coloresUI.clearcolor) Then repinta()
    End Sub

    Private Sub Dialogo_Colores_de_fondo_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then muestraColores()
    End Sub

End Class
