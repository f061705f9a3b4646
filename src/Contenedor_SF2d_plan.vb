''' <summary>
''' Host of a 2D plan view (SoundField2d_planview): an "Auto" checkbox above the plan, which fills
''' the rest. The checkbox switches the SPL colouring of the audiences on and off; Manejador
''' reaches it through soundfield.checkboxAutoDeContainer.
''' </summary>
Public Class Contenedor_SF2d_plan
    Inherits System.Windows.Forms.UserControl

    Public soundfield As SoundField2d_planview
    Friend WithEvents checkAuto As System.Windows.Forms.CheckBox
    Friend barraSuperior As System.Windows.Forms.Panel

    Public Sub New()
        checkAuto = New System.Windows.Forms.CheckBox
        checkAuto.Text = "Auto"
        checkAuto.AutoSize = True
        checkAuto.Location = New System.Drawing.Point(5, 4)

        barraSuperior = New System.Windows.Forms.Panel
        barraSuperior.Height = 26
        barraSuperior.Dock = DockStyle.Top
        barraSuperior.Controls.Add(checkAuto)

        soundfield = New SoundField2d_planview
        soundfield.Dock = DockStyle.Fill
        soundfield.checkboxAutoDeContainer = checkAuto

        ' The filling control is added first, so the docked bar takes its strip before the plan
        ' takes the rest.
        Me.Controls.Add(soundfield)
        Me.Controls.Add(barraSuperior)
        Me.Size = New System.Drawing.Size(600, 350)
    End Sub

    Private Sub checkAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAuto.CheckedChanged
        ' Code that sets Checked (Manejador.apagaAuto) raises the flag, so nothing is redrawn then.
        If Config.controles_deshabilitados Then Exit Sub
        soundfield.auto_paint = checkAuto.Checked
        soundfield.DIBUJA_EL_MUNDO(soundfield.auto_paint, False)
    End Sub

End Class
