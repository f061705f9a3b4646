''' <summary>
''' Shows a project's descriptive fields in text boxes and keeps them in sync with that project's
''' datos. A caller passes the project to inicializar, then calls actualizar to fill the boxes. From
''' then on, every edit in a box is written straight back to the same project object. A button opens
''' a report window on that same project.
''' </summary>
Public Class Dialogo_Project
    ''' <summary>
    ''' Shared by every handler here; it is set only by inicializar and must be assigned before
    ''' actualizar or any text edit runs.
    ''' </summary>
    Dim project As Projecto

    Public Sub inicializar(project_ As Projecto)
        project = project_
    End Sub

    Public Sub actualizar()
        ' Each assignment raises that box's TextChanged handler, which writes the same value back
        ' into project.datos, so filling the boxes leaves the data unchanged.
        jName.Text = project.datos.projectName
        jn.Text = project.datos.projectNumber
        jClient.Text = project.datos.projectClient
        jAddress.Text = project.datos.projectAddress
        jCreatedBy.Text = project.datos.projectCreatedBy
        jDate.Text = project.datos.projectDate
        jComments.Text = project.datos.projectComments
    End Sub


    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        nuevaVentanaReportGenerator()
    End Sub

    Public Sub refrescarControlesLayers()

    End Sub
    Private Sub nuevaVentanaReportGenerator()
        ' The new window gets the same project reference, so it sees every edit already made in
        ' this dialog.
        Dim ventana As New ReportGenerator
        ventana.Visible = True
        ventana.inicializar(project)
        ventana.TopMost = True
    End Sub


    Private Sub jName_TextChanged(sender As System.Object, e As System.EventArgs) Handles jName.TextChanged
        ' These handlers write on every keystroke, so project.datos mirrors the boxes with no
        ' separate save step.
        project.datos.projectName = jName.Text
    End Sub

    Private Sub jn_TextChanged(sender As System.Object, e As System.EventArgs) Handles jn.TextChanged
        project.datos.projectNumber = jn.Text
    End Sub

    Private Sub jClient_TextChanged(sender As System.Object, e As System.EventArgs) Handles jClient.TextChanged
        project.datos.projectClient = jClient.Text
    End Sub

    Private Sub jAddress_TextChanged(sender As System.Object, e As System.EventArgs) Handles jAddress.TextChanged
        project.datos.projectAddress = jAddress.Text
    End Sub

    Private Sub jCreatedBy_TextChanged(sender As System.Object, e As System.EventArgs) Handles jCreatedBy.TextChanged
        project.datos.projectCreatedBy = jCreatedBy.Text
    End Sub

    Private Sub jDate_TextChanged(sender As System.Object, e As System.EventArgs) Handles jDate.TextChanged
        project.datos.projectDate = jDate.Text
    End Sub

    Private Sub jComments_TextChanged(sender As System.Object, e As System.EventArgs) Handles jComments.TextChanged
        project.datos.projectComments = jComments.Text
    End Sub

    Private Sub ControlDatosProjecto_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

    End Sub
End Class
