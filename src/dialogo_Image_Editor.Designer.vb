<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialogo_Image_Editor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dialogo_Image_Editor))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.jX = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.jY = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.jRotacion = New System.Windows.Forms.NumericUpDown
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.coverCheckbox = New System.Windows.Forms.CheckBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.jShowImage = New System.Windows.Forms.CheckBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.jTransparencyRatio = New System.Windows.Forms.NumericUpDown
        Me.Panel1.SuspendLayout()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jRotacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.jTransparencyRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.jX)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.jY)
        Me.Panel1.Location = New System.Drawing.Point(15, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(239, 68)
        Me.Panel1.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(97, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Location"
        '
        'jX
        '
        Me.jX.DecimalPlaces = 2
        Me.jX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.jX.Location = New System.Drawing.Point(32, 35)
        Me.jX.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jX.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.jX.Name = "jX"
        Me.jX.Size = New System.Drawing.Size(77, 20)
        Me.jX.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "X:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(115, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Y:"
        '
        'jY
        '
        Me.jY.DecimalPlaces = 2
        Me.jY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.jY.Location = New System.Drawing.Point(138, 35)
        Me.jY.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jY.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.jY.Name = "jY"
        Me.jY.Size = New System.Drawing.Size(77, 20)
        Me.jY.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(86, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Rotation (Z)"
        '
        'jRotacion
        '
        Me.jRotacion.DecimalPlaces = 2
        Me.jRotacion.Location = New System.Drawing.Point(155, 112)
        Me.jRotacion.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jRotacion.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.jRotacion.Name = "jRotacion"
        Me.jRotacion.Size = New System.Drawing.Size(77, 20)
        Me.jRotacion.TabIndex = 14
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(18, 134)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(238, 23)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Scale"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(3, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(239, 23)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "1: Zoom to find known area"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(3, 36)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(239, 23)
        Me.Button3.TabIndex = 21
        Me.Button3.Text = "2: Choose 2 points of known distance"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(3, 75)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(239, 23)
        Me.Button4.TabIndex = 22
        Me.Button4.Text = "3: Calculate scale"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Measured distance:"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 2
        Me.NumericUpDown1.Enabled = False
        Me.NumericUpDown1.Location = New System.Drawing.Point(123, 8)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDown1.TabIndex = 24
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 2
        Me.NumericUpDown2.Location = New System.Drawing.Point(123, 34)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {1215752192, 23, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDown2.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Required distance:"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(3, 60)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(239, 28)
        Me.Button5.TabIndex = 27
        Me.Button5.Text = "APPLY SCALE"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Location = New System.Drawing.Point(15, 163)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(256, 210)
        Me.Panel2.TabIndex = 28
        Me.Panel2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.NumericUpDown1)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.NumericUpDown2)
        Me.Panel3.Location = New System.Drawing.Point(0, 105)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(247, 96)
        Me.Panel3.TabIndex = 29
        Me.Panel3.Visible = False
        '
        'coverCheckbox
        '
        Me.coverCheckbox.AutoSize = True
        Me.coverCheckbox.Location = New System.Drawing.Point(78, 425)
        Me.coverCheckbox.Name = "coverCheckbox"
        Me.coverCheckbox.Size = New System.Drawing.Size(178, 17)
        Me.coverCheckbox.TabIndex = 29
        Me.coverCheckbox.Text = "Cover image with audience area"
        Me.coverCheckbox.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(19, 379)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(239, 40)
        Me.Button6.TabIndex = 28
        Me.Button6.Text = "FINISH"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'jShowImage
        '
        Me.jShowImage.AutoSize = True
        Me.jShowImage.Checked = True
        Me.jShowImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.jShowImage.Location = New System.Drawing.Point(15, 12)
        Me.jShowImage.Name = "jShowImage"
        Me.jShowImage.Size = New System.Drawing.Size(84, 17)
        Me.jShowImage.TabIndex = 30
        Me.jShowImage.Text = "Show image"
        Me.jShowImage.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label44.Location = New System.Drawing.Point(51, 454)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(98, 13)
        Me.Label44.TabIndex = 5220
        Me.Label44.Text = "Transparency ratio:"
        '
        'jTransparencyRatio
        '
        Me.jTransparencyRatio.BackColor = System.Drawing.SystemColors.Window
        Me.jTransparencyRatio.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.jTransparencyRatio.ForeColor = System.Drawing.Color.Black
        Me.jTransparencyRatio.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.jTransparencyRatio.Location = New System.Drawing.Point(153, 448)
        Me.jTransparencyRatio.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.jTransparencyRatio.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.jTransparencyRatio.Name = "jTransparencyRatio"
        Me.jTransparencyRatio.Size = New System.Drawing.Size(105, 26)
        Me.jTransparencyRatio.TabIndex = 5219
        Me.jTransparencyRatio.Tag = "1"
        Me.jTransparencyRatio.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'dialogo_Image_Editor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 477)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.jTransparencyRatio)
        Me.Controls.Add(Me.jShowImage)
        Me.Controls.Add(Me.coverCheckbox)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.jRotacion)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dialogo_Image_Editor"
        Me.Text = "External image editor"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jRotacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.jTransparencyRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents jX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents jY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jRotacion As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents coverCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents jShowImage As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents jTransparencyRatio As System.Windows.Forms.NumericUpDown
End Class
