Public Class Rectificador_de_sistema


    Public model As Model
    Public project As Projecto

    Public n(31) As NumericUpDown

    Private Sub Corrector_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        project = acceso.project

        model = project.speaker(1).modelo

        ' Slot i is band i, 20 Hz at 1 to 16 kHz at 30.
        n(1) = NumericUpDown1
        n(2) = NumericUpDown2
        n(3) = NumericUpDown3
        n(4) = NumericUpDown4
        n(5) = NumericUpDown5
        n(6) = NumericUpDown6
        n(7) = NumericUpDown7
        n(8) = NumericUpDown8
        n(9) = NumericUpDown9
        n(10) = NumericUpDown10
        n(11) = NumericUpDown11
        n(12) = NumericUpDown12
        n(13) = NumericUpDown13
        n(14) = NumericUpDown14
        n(15) = NumericUpDown15
        n(16) = NumericUpDown16
        n(17) = NumericUpDown17
        n(18) = NumericUpDown18
        n(19) = NumericUpDown19
        n(20) = NumericUpDown20
        n(21) = NumericUpDown21
        n(22) = NumericUpDown22
        n(23) = NumericUpDown23
        n(24) = NumericUpDown24
        n(25) = NumericUpDown25
        n(26) = NumericUpDown26
        n(27) = NumericUpDown27
        n(28) = NumericUpDown28
        n(29) = NumericUpDown29
        n(30) = NumericUpDown30

    End Sub


    Public Sub actualizarControles()
        ' Needs Load to have run first, since only it fills n and model.
        For i As Integer = 1 To 30
            ' The designer sets no range, so values outside the default 0 to 100 throw
            ' ArgumentOutOfRangeException.
            n(i).Value = model.reduccion_frecuencia(i)
        Next
    End Sub

    ''' <summary>
    ''' Called after the form is shown (typed "corrector" in the 3D view's view list): runs the
    ''' Load code again, so the current project and the model of speaker 1 are read, then shows the
    ''' model's per-band values.
    ''' </summary>
    Public Sub inicializar()
        Corrector_Load(Me, EventArgs.Empty)
        ' The designer keeps the default 0 to 100 range, and the stored values can be negative or
        ' above 100 (some models hold values near 100 dB), so the range is opened first.
        For i As Integer = 1 To 30
            n(i).Minimum = -1000
            n(i).Maximum = 1000
        Next
        actualizarControles()
    End Sub

End Class
