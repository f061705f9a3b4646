''' <summary>
''' Keeps one Control_Microfono row per mic of a Projecto, stacked down this control. inicializar
''' creates and places the rows. adaptarseAProject rebinds them to a new project and adds any that
''' are missing through añadeFila. actualizarControles refreshes the existing rows.
''' </summary>
Public Class ControlDeTodosLosMicrofonos

    Public project As Projecto
    ''' <summary>
    ''' Slots run from 0 to 100, with 0 unused, so a numeroDeMics above 100 goes out of range.
    ''' </summary>
    Public c_mic(100) As Control_Microfono


    Public Sub inicializar(ByVal p As Projecto)
        project = p

        Dim backup As Boolean = controles_deshabilitados
        controles_deshabilitados = True
        For n = 1 To project.numeroDeMics
            c_mic(n) = New Control_Microfono()
            c_mic(n).setMic(project.mic(n))
            c_mic(n).actualizar()
        Next


        Dim X As Integer
        Dim Y As Integer

        X = 30
        Y = 30

        Dim c As Control_Microfono

        ' Places entries 1 to numeroDeMics, the same ones created above.
        For n = 1 To project.numeroDeMics
            c = c_mic(n)
            c.Visible = True

            c.Parent = Me
            c.Left = 13

            ' Mic 3, for example, lands at Top = 30 + 2 × 30 = 90.
            c.Top = X + (n - 1) * Y
        Next


        controles_deshabilitados = backup

    End Sub

    Public Sub adaptarseAProject(ByVal p As Projecto)
        ' project has to be set before the loop, because añadeFila reads project.mic(n).
        project = p
        For n = 1 To project.numeroDeMics
            ' Existing rows are reused, and rows above the new numeroDeMics are left as they were.
            If c_mic(n) Is Nothing Then añadeFila(n)
            c_mic(n).setMic(project.mic(n))
            c_mic(n).actualizar()
        Next
    End Sub

    ''' <summary>
    ''' A row for mic n, added after inicializar, placed as inicializar places the others.
    ''' </summary>
    Public Sub añadeFila(n As Integer)
        c_mic(n) = New Control_Microfono()
        c_mic(n).setMic(project.mic(n))
        c_mic(n).actualizar()
        c_mic(n).Parent = Me
        c_mic(n).Left = 13
        c_mic(n).Top = 30 + (n - 1) * 30
    End Sub

    Public Sub actualizarControles()

        Dim backup As Boolean = controles_deshabilitados
        controles_deshabilitados = True

        ' Every row from 1 to numeroDeMics must already exist, otherwise this call hits Nothing
        ' and throws.
        For n = 1 To project.numeroDeMics
            c_mic(n).actualizar()
        Next
        controles_deshabilitados = backup
    End Sub

End Class
