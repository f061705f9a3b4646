''' <summary>
''' Renames the Line_array held in array, which must be set before the button is clicked.
''' </summary>
Public Class controlParaCambiarNombreLineArray

    Public array As Line_array

    Private Sub controlParaCambiarNombreLineArray_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty name is rejected and the form stays open.
        If TextBox1.Text <> "" Then
            array.nombre = TextBox1.Text
            actualiza_controles_lineArray()
            Me.Close()
        Else
            MsgBox("Write a name")
        End If

    End Sub
End Class
