''' <summary>
''' Edits the project's global crossover: cutoff frequency, filter type and slope. Speakers set to
''' "Global" use it. Its three handlers were the orphaned ones of direct.Inicio.vb.
''' </summary>
Public Class Dialogo_globalCrossover
    Inherits System.Windows.Forms.Form

    Friend WithEvents NumericUpDown520 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox219 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox218 As System.Windows.Forms.ComboBox
    Friend Label1 As System.Windows.Forms.Label
    Friend Label2 As System.Windows.Forms.Label
    Friend Label3 As System.Windows.Forms.Label

    Public Sub New()
        ' Setting the ranges and items raises the change events; the handlers must not write
        ' those start values into the project.
        Dim memoria As Boolean = Config.controles_deshabilitados
        ' Restoring memoria instead of setting False keeps the flag raised when the dialog is
        ' built while a caller already has the handlers switched off.
        Config.controles_deshabilitados = True
        InitializeComponent()
        Config.controles_deshabilitados = memoria
    End Sub

    Private Sub InitializeComponent()
        Me.NumericUpDown520 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox219 = New System.Windows.Forms.ComboBox()
        Me.ComboBox218 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()

        Me.Label1.Text = "Frequency (Hz)"
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(100, 20)

        ' Same range and step as the per-speaker crossover frequency (Control_Speaker).
        Me.NumericUpDown520.Location = New System.Drawing.Point(120, 12)
        Me.NumericUpDown520.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDown520.Minimum = 10
        Me.NumericUpDown520.Maximum = 9000
        Me.NumericUpDown520.Increment = 10

        Me.Label2.Text = "Type"
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Size = New System.Drawing.Size(100, 20)

        ' Item order is the Cross_over type: 0 Linkwitz-Riley, 1 Butterworth.
        Me.ComboBox219.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox219.Items.AddRange(New Object() {"Linkwitz-Riley", "Butterworth"})
        Me.ComboBox219.Location = New System.Drawing.Point(120, 42)
        Me.ComboBox219.Size = New System.Drawing.Size(120, 21)

        Me.Label3.Text = "Slope (dB/oct)"
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Size = New System.Drawing.Size(100, 20)

        ' Item order is the Cross_over slope index: 0 to 3 for 6, 12, 18 and 24 dB/oct.
        Me.ComboBox218.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox218.Items.AddRange(New Object() {"6", "12", "18", "24"})
        Me.ComboBox218.Location = New System.Drawing.Point(120, 72)
        Me.ComboBox218.Size = New System.Drawing.Size(120, 21)

        Me.ClientSize = New System.Drawing.Size(260, 108)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NumericUpDown520)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox219)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox218)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Dialogo_globalCrossover"
        Me.Text = "Global crossover"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Shows the project's global crossover. The values are set with the handlers switched off,
    ''' so nothing is recalculated.
    ''' </summary>
    Public Sub actualizarControles()
        If project Is Nothing Then Exit Sub
        Dim memoria As Boolean = Config.controles_deshabilitados
        Config.controles_deshabilitados = True

        Dim cls As Cross_over
        cls = project.getCrossover
        Dim f As Decimal = CDec(cls.getFreq_de_corte)
        ' The project's cutoff may lie outside 10 to 9000, and NumericUpDown.Value throws outside
        ' Minimum..Maximum. For example, 5 Hz shows as 10 and 12000 shows as 9000. The project
        ' value is left unchanged because the handlers are off.
        If f < NumericUpDown520.Minimum Then f = NumericUpDown520.Minimum
        If f > NumericUpDown520.Maximum Then f = NumericUpDown520.Maximum
        NumericUpDown520.Value = f
        ' The indexes follow the item order set in InitializeComponent. getTipo must be 0 or 1 and
        ' getOrden 0 to 3, since any other SelectedIndex throws.
        ComboBox219.SelectedIndex = cls.getTipo
        ComboBox218.SelectedIndex = cls.getOrden

        Config.controles_deshabilitados = memoria
    End Sub

    Private Sub NumericUpDown520_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown520.ValueChanged

        If Config.controles_deshabilitados Then
            Exit Sub
        End If

        Dim cls As Cross_over
        cls = project.getCrossover
        cls.setFreq_de_corte(sender.value)
        ' The crossover is changed before Manejador recalculates the system. The speaker controls
        ' are then refreshed from the project.
        Manejador.variacion_en_sistema()

        controles.actualiza_controles_speaker()
    End Sub

    Private Sub ComboBox219_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox219.SelectedIndexChanged
        If Config.controles_deshabilitados Then
            Exit Sub
        End If

        Dim cls As Cross_over
        cls = project.getCrossover

        cls.setType(sender.selectedindex)
        Manejador.variacion_en_sistema()

        controles.actualiza_controles_speaker()
    End Sub

    Private Sub ComboBox218_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox218.SelectedIndexChanged
        If Config.controles_deshabilitados Then
            Exit Sub
        End If

        Dim cls As Cross_over
        cls = project.getCrossover
        ' The selected index is stored, not the dB figure: choosing "18" stores 2.
        cls.setOrden(sender.selectedindex)

        For i1 As Integer = 1 To project.numeroDeSpeakers
        Next

        Manejador.variacion_en_sistema()
        controles.actualiza_controles_speaker()
    End Sub

    Private Sub Dialogo_globalCrossover_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Until Load, the controls hold only their start values (10 Hz, nothing selected). This
        ' fills them from the project's crossover each time the form loads.
        actualizarControles()
    End Sub

End Class
