''' <summary>
''' Binds a project's descriptive fields to text boxes in both directions: actualizar copies each
''' field into its box, and each box's TextChanged handler copies edits straight back into
''' project.datos. inicializar must run first, since actualizar and every handler dereference the
''' stored project. The button opens a report generator window for the same project.
''' </summary>
Public Class ControlDatosProjecto

    Private project As Projecto

    Public Sub inicializar(ByVal project_ As Projecto)
        project = project_
    End Sub

    ''' <summary>
    ''' Setting each Text here raises the matching TextChanged handler whenever the value differs,
    ''' which writes the same value straight back into project.datos.
    ''' </summary>
    Public Sub actualizar()
        'CargarValoresIniciales
        jName.Text = project.datos.projectName
        jn.Text = project.datos.projectNumber
        jClient.Text = project.datos.projectClient
        jAddress.Text = project.datos.projectAddress
        jCreatedBy.Text = project.datos.projectCreatedBy
        jDate.Text = project.datos.projectDate
        jComments.Text = project.datos.projectComments
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        nuevaVentanaReportGenerator()
    End Sub

    Public Sub refrescarControlesLayers()

    End Sub

    Private Sub nuevaVentanaReportGenerator()

        ' Each click builds a separate window; it is made visible before it receives the project,
        ' and TopMost keeps it above this form.
        Dim ventanaReportGenerator As New ReportGenerator
        ventanaReportGenerator.Visible = True
        ventanaReportGenerator.inicializar(Me.project)
        ventanaReportGenerator.TopMost = True

    End Sub

    Private Sub jName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jName.TextChanged
        project.datos.projectName = jName.Text
    End Sub

    Private Sub jn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jn.TextChanged
        project.datos.projectNumber = jn.Text
    End Sub

    Private Sub jClient_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jClient.TextChanged
        project.datos.projectClient = jClient.Text
    End Sub

    Private Sub jAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jAddress.TextChanged
        project.datos.projectAddress = jAddress.Text
    End Sub

    Private Sub jCreatedBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jCreatedBy.TextChanged
        project.datos.projectCreatedBy = jCreatedBy.Text
    End Sub

    Private Sub jDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jDate.TextChanged
        ' The date stays free text; nothing parses or validates it.
        project.datos.projectDate = jDate.Text
    End Sub

    Private Sub jComments_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jComments.TextChanged
        project.datos.projectComments = jComments.Text
    End Sub

End Class
