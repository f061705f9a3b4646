''' <summary>
''' Text console window: muestra appends a new line to TextBox1 and reveals a hidden window; limpiar
''' empties the text.
''' </summary>
Public Class Consola

    Public Sub limpiar()

        Me.TextBox1.Text = ""
    End Sub

    Public Sub muestra(s As String)


        Me.TextBox1.Text = Me.TextBox1.Text & vbCrLf & s

        If Me.Visible = False Then
            Me.Visible = True
        End If
    End Sub

    Private Sub Consola_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
