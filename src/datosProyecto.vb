''' <summary>
''' The project's own texts, shown in the project dialog and written into the report.
''' </summary>
<Serializable()> Public Class datosProyecto
    Public projectName As String = ""
    Public projectNumber As String = ""
    Public projectClient As String = ""
    Public projectAddress As String = ""
    Public projectCreatedBy As String = ""
    Public projectDate As String = ""
    Public projectComments As String = ""

    Public Sub reset()
        projectName = "" : projectNumber = "" : projectClient = "" : projectAddress = ""
        projectCreatedBy = "" : projectDate = "" : projectComments = ""
    End Sub
End Class
