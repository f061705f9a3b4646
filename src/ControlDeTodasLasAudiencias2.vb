''' <summary>
''' Builds one ControlAudiencia per plano of a Projecto and stacks each one's panel_de_ubicacion
''' vertically inside panel_audiences_location. inicializar must run before any rows exist, and
''' Button1 hides the window rather than closing it.
''' </summary>
Public Class ControlDeTodasLasAudiencias2

    Public project As Projecto
    Public c_audiencia(1000) As ControlAudiencia

    Public Sub inicializar(ByVal project_ As Projecto)
        project = project_
        For n = 1 To project.numeroDePlanos
            c_audiencia(n) = New ControlAudiencia()
        Next

        ' The shared flag is raised for the whole setup and then restored to its earlier value,
        ' not to False.
        Dim backup As Boolean = controles_deshabilitados
        controles_deshabilitados = True
        For n = 1 To project.numeroDePlanos
            c_audiencia(n) = New ControlAudiencia()
            c_audiencia(n).setAudiencia(project.plano(n))
            c_audiencia(n).actualizar()
        Next

        Dim X As Integer
        Dim Y As Integer

        X = 10
        Y = 30

        Dim c As ControlAudiencia
        Dim p As Panel
        For n = 1 To project.numeroDePlanos
            ' The panels placed here are read from Controles.c_audiencia, not from this instance's
            ' array.
            c = Controles.c_audiencia(n)
            p = c.panel_de_ubicacion
            p.Parent = panel_audiences_location
            p.Left = 0

            ' Rows are 30 apart starting at 10, so plano 3 gets Top = 10 + 2 × 30 = 70.
            p.Top = X + (n - 1) * Y

        Next
        controles_deshabilitados = backup
    End Sub

    Private Sub ControlDeTodasLasAudiencias2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Visible = False
    End Sub
End Class
