Public Class ControlDeTodosLosSpeakers
    Public project As Projecto
    Public c_speaker(200) As Control_Speaker

    Public Sub inicializar(ByVal project_ As Projecto)
        Dim tmp As Boolean
        ' The previous flag value is restored afterwards, so a caller that already set it keeps
        ' it.
        tmp = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        project = project_
        Dim vertical_da As Integer = 0
        Dim vertical_in As Integer = 26
        Dim i As Integer
        ' Slots 1 to numeroDeSpeakers are used and slot 0 is left empty; more than 200 speakers
        ' raises IndexOutOfRangeException.
        For i = 1 To project.numeroDeSpeakers
            c_speaker(i) = New Control_Speaker
            c_speaker(i).recibe_speaker(project.speaker(i))
            c_speaker(i).actualizar()
            c_speaker(i).panelubicacion.Parent = panel_speakers_location
            c_speaker(i).panelubicacion.Left = 0
            ' Rows are stacked 26 px apart, so speaker 3 sits at Top 52.
            c_speaker(i).panelubicacion.Top = vertical_da + (i - 1) * vertical_in
        Next
        Config.controles_deshabilitados = tmp
        Return
    End Sub

    ''' <summary>
    ''' Needs inicializar first; rows for speakers past those it made are added here.
    ''' </summary>
    Public Sub adaptarseAProject(ByVal project_ As Projecto)
        project = project_
        Dim i As Integer
        For i = 1 To project.numeroDeSpeakers
            If c_speaker(i) Is Nothing Then añadeFila(i)
            c_speaker(i).recibe_speaker(project.speaker(i))
            c_speaker(i).actualizar()
        Next
    End Sub

    ''' <summary>
    ''' A row for speaker n, added after inicializar, placed as inicializar places the others.
    ''' </summary>
    Public Sub añadeFila(n As Integer)
        c_speaker(n) = New Control_Speaker
        c_speaker(n).recibe_speaker(project.speaker(n))
        c_speaker(n).actualizar()
        c_speaker(n).panelubicacion.Parent = panel_speakers_location
        c_speaker(n).panelubicacion.Left = 0
        c_speaker(n).panelubicacion.Top = (n - 1) * 26
    End Sub

    Public Sub actualizarControles()
        Dim tmp As Boolean
        tmp = Config.controles_deshabilitados
        Config.controles_deshabilitados = True
        Dim i As Integer
        For i = 1 To project.numeroDeSpeakers
            c_speaker(i).actualizar()
        Next
        Config.controles_deshabilitados = tmp
        Return
    End Sub


    Public Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

End Class
