Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_preferencias
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.jLookUpdates = New System.Windows.Forms.CheckBox()
        Me.ComboBoxResolucionHD = New System.Windows.Forms.ComboBox()
        Me.ComboBoxResolucionAuto = New System.Windows.Forms.ComboBox()
        Me.jComboAudiencesColor = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.jLasers = New System.Windows.Forms.CheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.jTransparencyRatio = New System.Windows.Forms.NumericUpDown()
        Me.jTipoDeZoom = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.jTransparencyRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jLookUpdates
        '
        Me.jLookUpdates.AutoSize = True
        Me.jLookUpdates.Location = New System.Drawing.Point(23, 21)
        Me.jLookUpdates.Name = "jLookUpdates"
        Me.jLookUpdates.Size = New System.Drawing.Size(223, 17)
        Me.jLookUpdates.TabIndex = 5226
        Me.jLookUpdates.Text = "Look for updates. (Highly reccommended)"
        Me.jLookUpdates.UseVisualStyleBackColor = True
        Me.jLookUpdates.Visible = False
        '
        'ComboBoxResolucionHD
        '
        Me.ComboBoxResolucionHD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxResolucionHD.FormattingEnabled = True
        Me.ComboBoxResolucionHD.Items.AddRange(New Object() {"0.25m / 0.8 ft", "0.5m / 1.6ft", "0.75m / 2.4 ft", "1m / 3.3 ft"})
        Me.ComboBoxResolucionHD.Location = New System.Drawing.Point(107, 149)
        Me.ComboBoxResolucionHD.Name = "ComboBoxResolucionHD"
        Me.ComboBoxResolucionHD.Size = New System.Drawing.Size(105, 23)
        Me.ComboBoxResolucionHD.TabIndex = 5219
        Me.ComboBoxResolucionHD.Tag = "1"
        Me.ComboBoxResolucionHD.Text = "0.25m / 0.8 ft"
        '
        'ComboBoxResolucionAuto
        '
        Me.ComboBoxResolucionAuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxResolucionAuto.FormattingEnabled = True
        Me.ComboBoxResolucionAuto.Items.AddRange(New Object() {"0.5m / 1.6ft", "1m / 3.2 ft", "2m / 6.4 ft", "3m / 9.6 ft", "4m / 12.8 ft", "5m / 16 ft"})
        Me.ComboBoxResolucionAuto.Location = New System.Drawing.Point(107, 178)
        Me.ComboBoxResolucionAuto.Name = "ComboBoxResolucionAuto"
        Me.ComboBoxResolucionAuto.Size = New System.Drawing.Size(105, 23)
        Me.ComboBoxResolucionAuto.TabIndex = 5221
        Me.ComboBoxResolucionAuto.Tag = "1"
        Me.ComboBoxResolucionAuto.Text = "1m / 3.2 ft"
        '
        'jComboAudiencesColor
        '
        Me.jComboAudiencesColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jComboAudiencesColor.FormattingEnabled = True
        Me.jComboAudiencesColor.Items.AddRange(New Object() {"Off", "General color", "Own color"})
        Me.jComboAudiencesColor.Location = New System.Drawing.Point(107, 120)
        Me.jComboAudiencesColor.Name = "jComboAudiencesColor"
        Me.jComboAudiencesColor.Size = New System.Drawing.Size(105, 23)
        Me.jComboAudiencesColor.TabIndex = 5223
        Me.jComboAudiencesColor.Tag = "1"
        Me.jComboAudiencesColor.Text = "Off"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label27.Location = New System.Drawing.Point(22, 154)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 5218
        Me.Label27.Text = "Resolution HD:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label29.Location = New System.Drawing.Point(17, 125)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(86, 13)
        Me.Label29.TabIndex = 5222
        Me.Label29.Text = "Audiences color:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label28.Location = New System.Drawing.Point(17, 183)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(85, 13)
        Me.Label28.TabIndex = 5220
        Me.Label28.Text = "Resolution Auto:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(69, 94)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 13)
        Me.Label22.TabIndex = 5217
        Me.Label22.Text = "Unit :"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(107, 87)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 27)
        Me.Button5.TabIndex = 5216
        Me.Button5.Text = "feet"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'jLasers
        '
        Me.jLasers.AutoSize = True
        Me.jLasers.Location = New System.Drawing.Point(23, 53)
        Me.jLasers.Name = "jLasers"
        Me.jLasers.Size = New System.Drawing.Size(96, 17)
        Me.jLasers.TabIndex = 5215
        Me.jLasers.Text = "Speaker lasers"
        Me.jLasers.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label44.Location = New System.Drawing.Point(32, 242)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(69, 13)
        Me.Label44.TabIndex = 5228
        Me.Label44.Text = "Opacity ratio:"
        '
        'jTransparencyRatio
        '
        Me.jTransparencyRatio.BackColor = System.Drawing.SystemColors.Window
        Me.jTransparencyRatio.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.jTransparencyRatio.ForeColor = System.Drawing.Color.Black
        Me.jTransparencyRatio.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.jTransparencyRatio.Location = New System.Drawing.Point(107, 236)
        Me.jTransparencyRatio.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.jTransparencyRatio.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.jTransparencyRatio.Name = "jTransparencyRatio"
        Me.jTransparencyRatio.Size = New System.Drawing.Size(105, 26)
        Me.jTransparencyRatio.TabIndex = 5227
        Me.jTransparencyRatio.Tag = "1"
        Me.jTransparencyRatio.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'jTipoDeZoom
        '
        Me.jTipoDeZoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jTipoDeZoom.FormattingEnabled = True
        Me.jTipoDeZoom.Items.AddRange(New Object() {"Normal", "Directional"})
        Me.jTipoDeZoom.Location = New System.Drawing.Point(107, 207)
        Me.jTipoDeZoom.Name = "jTipoDeZoom"
        Me.jTipoDeZoom.Size = New System.Drawing.Size(105, 23)
        Me.jTipoDeZoom.TabIndex = 5230
        Me.jTipoDeZoom.Tag = "1"
        Me.jTipoDeZoom.Text = "Normal"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(35, 212)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 5229
        Me.Label1.Text = "Zoom mode:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(32, 255)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 5231
        Me.Label2.Text = "(Audiences)"
        '
        'Dialogo_preferencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(278, 284)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.jTipoDeZoom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.jTransparencyRatio)
        Me.Controls.Add(Me.jLookUpdates)
        Me.Controls.Add(Me.ComboBoxResolucionHD)
        Me.Controls.Add(Me.ComboBoxResolucionAuto)
        Me.Controls.Add(Me.jComboAudiencesColor)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.jLasers)
        Me.Name = "Dialogo_preferencias"
        Me.ShowIcon = False
        Me.Text = "Preferences"
        CType(Me.jTransparencyRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents jLookUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxResolucionHD As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxResolucionAuto As System.Windows.Forms.ComboBox
    Friend WithEvents jComboAudiencesColor As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents jLasers As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents jTransparencyRatio As System.Windows.Forms.NumericUpDown
    Friend WithEvents jTipoDeZoom As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
