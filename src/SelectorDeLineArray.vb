''' <summary>
''' Lists the project's line array names and, once one is picked, opens an owned window with a
''' control bound to that line array, then closes the selector.
''' </summary>
Public Class SelectorDeLineArray

    Dim project As Projecto

    ''' <summary>
    ''' Must run before a selection is made, since the selection handler reads project.
    ''' </summary>
    Sub inicializar()
        project = acceso.project
        jNombres.Items.Clear()
        ' Line arrays are indexed from 1.
        For i = 1 To project.numeroDeLineArrays
            jNombres.Items.Add(project.lineArray(i).nombre)
        Next
    End Sub

    Private Sub SelectorDeLineArray_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub jNombres_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jNombres.SelectedIndexChanged
        Dim puntosDeCamara As Line_array
        For i = 1 To project.numeroDeLineArrays
            ' Matching by name means duplicate names open the first one.
            If project.lineArray(i).nombre.Equals(jNombres.Text) Then
                Dim f As New Form
                f.Owner = acceso.mainForm
                f.ShowIcon = False
                f.Text = "Line array"
                f.Width = 325
                f.Height = 540
                Dim c As New ControlDeLineArray()
                c.setLineArray(project.lineArray(i))
                c.actualizarControles()
                c.Parent = f
                c.Dock = DockStyle.Fill
                c.Visible = True
                f.Visible = True
                Exit For
            End If
        Next
        ' Runs whether or not a name matched.
        Me.Close()
    End Sub
End Class
