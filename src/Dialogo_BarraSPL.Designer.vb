<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_BarraSPL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.jRangoGlobalColores = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.controlMinimoSpl_COLORES = New System.Windows.Forms.NumericUpDown()
        Me.jRoundAround = New System.Windows.Forms.NumericUpDown()
        Me.jCheckRound = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.controlMinimoSpl_BARRAS = New System.Windows.Forms.NumericUpDown()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rangoBarras = New System.Windows.Forms.NumericUpDown()
        Me.controlMaximoSpl_BARRAS = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.jRelativo = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.jRangoGlobalColores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.controlMinimoSpl_COLORES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jRoundAround, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.controlMinimoSpl_BARRAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.rangoBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.controlMaximoSpl_BARRAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.jRelativo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jRangoGlobalColores
        '
        Me.jRangoGlobalColores.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jRangoGlobalColores.Location = New System.Drawing.Point(189, 64)
        Me.jRangoGlobalColores.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.jRangoGlobalColores.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.jRangoGlobalColores.Name = "jRangoGlobalColores"
        Me.jRangoGlobalColores.Size = New System.Drawing.Size(80, 26)
        Me.jRangoGlobalColores.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(108, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "System span :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label25.Location = New System.Drawing.Point(21, 45)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(160, 13)
        Me.Label25.TabIndex = 5190
        Me.Label25.Text = "SPL for bottom of scale (BLUE) :"
        '
        'controlMinimoSpl_COLORES
        '
        Me.controlMinimoSpl_COLORES.BackColor = System.Drawing.SystemColors.Window
        Me.controlMinimoSpl_COLORES.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.controlMinimoSpl_COLORES.ForeColor = System.Drawing.Color.Black
        Me.controlMinimoSpl_COLORES.Location = New System.Drawing.Point(189, 32)
        Me.controlMinimoSpl_COLORES.Maximum = New Decimal(New Integer() {500000000, 0, 0, 0})
        Me.controlMinimoSpl_COLORES.Minimum = New Decimal(New Integer() {2000000, 0, 0, -2147483648})
        Me.controlMinimoSpl_COLORES.Name = "controlMinimoSpl_COLORES"
        Me.controlMinimoSpl_COLORES.Size = New System.Drawing.Size(80, 26)
        Me.controlMinimoSpl_COLORES.TabIndex = 5189
        Me.controlMinimoSpl_COLORES.Tag = "1"
        Me.controlMinimoSpl_COLORES.Value = New Decimal(New Integer() {84, 0, 0, 0})
        '
        'jRoundAround
        '
        Me.jRoundAround.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jRoundAround.Location = New System.Drawing.Point(189, 132)
        Me.jRoundAround.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.jRoundAround.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.jRoundAround.Name = "jRoundAround"
        Me.jRoundAround.Size = New System.Drawing.Size(80, 26)
        Me.jRoundAround.TabIndex = 5191
        Me.jRoundAround.Visible = False
        '
        'jCheckRound
        '
        Me.jCheckRound.AutoSize = True
        Me.jCheckRound.Location = New System.Drawing.Point(28, 138)
        Me.jCheckRound.Name = "jCheckRound"
        Me.jCheckRound.Size = New System.Drawing.Size(155, 17)
        Me.jCheckRound.TabIndex = 5192
        Me.jCheckRound.Text = "Step display - dB per color :"
        Me.jCheckRound.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 319)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(278, 23)
        Me.Button1.TabIndex = 5193
        Me.Button1.Text = "Load Defaults"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(65, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 5195
        Me.Label1.Text = "Minimum Display (dB) :"
        '
        'controlMinimoSpl_BARRAS
        '
        Me.controlMinimoSpl_BARRAS.BackColor = System.Drawing.SystemColors.Window
        Me.controlMinimoSpl_BARRAS.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.controlMinimoSpl_BARRAS.ForeColor = System.Drawing.Color.Black
        Me.controlMinimoSpl_BARRAS.Location = New System.Drawing.Point(189, 68)
        Me.controlMinimoSpl_BARRAS.Maximum = New Decimal(New Integer() {500000000, 0, 0, 0})
        Me.controlMinimoSpl_BARRAS.Minimum = New Decimal(New Integer() {2000000, 0, 0, -2147483648})
        Me.controlMinimoSpl_BARRAS.Name = "controlMinimoSpl_BARRAS"
        Me.controlMinimoSpl_BARRAS.Size = New System.Drawing.Size(80, 26)
        Me.controlMinimoSpl_BARRAS.TabIndex = 5194
        Me.controlMinimoSpl_BARRAS.Tag = "1"
        Me.controlMinimoSpl_BARRAS.Value = New Decimal(New Integer() {84, 0, 0, 0})
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.rangoBarras)
        Me.Panel1.Controls.Add(Me.jCheckRound)
        Me.Panel1.Controls.Add(Me.controlMaximoSpl_BARRAS)
        Me.Panel1.Controls.Add(Me.jRoundAround)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.controlMinimoSpl_BARRAS)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(281, 168)
        Me.Panel1.TabIndex = 5196
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(96, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 5197
        Me.Label5.Text = "Display Setting"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(126, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 5199
        Me.Label4.Text = "dB span :"
        '
        'rangoBarras
        '
        Me.rangoBarras.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rangoBarras.Location = New System.Drawing.Point(189, 100)
        Me.rangoBarras.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.rangoBarras.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.rangoBarras.Name = "rangoBarras"
        Me.rangoBarras.Size = New System.Drawing.Size(80, 26)
        Me.rangoBarras.TabIndex = 5198
        '
        'controlMaximoSpl_BARRAS
        '
        Me.controlMaximoSpl_BARRAS.BackColor = System.Drawing.SystemColors.Window
        Me.controlMaximoSpl_BARRAS.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.controlMaximoSpl_BARRAS.ForeColor = System.Drawing.Color.Black
        Me.controlMaximoSpl_BARRAS.Location = New System.Drawing.Point(189, 36)
        Me.controlMaximoSpl_BARRAS.Maximum = New Decimal(New Integer() {500000000, 0, 0, 0})
        Me.controlMaximoSpl_BARRAS.Minimum = New Decimal(New Integer() {2000000, 0, 0, -2147483648})
        Me.controlMaximoSpl_BARRAS.Name = "controlMaximoSpl_BARRAS"
        Me.controlMaximoSpl_BARRAS.Size = New System.Drawing.Size(80, 26)
        Me.controlMaximoSpl_BARRAS.TabIndex = 5196
        Me.controlMaximoSpl_BARRAS.Tag = "1"
        Me.controlMaximoSpl_BARRAS.Value = New Decimal(New Integer() {84, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(65, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 5197
        Me.Label3.Text = "Maximum Display (dB) :"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.controlMinimoSpl_COLORES)
        Me.Panel2.Controls.Add(Me.jRangoGlobalColores)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Location = New System.Drawing.Point(3, 178)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(281, 103)
        Me.Panel2.TabIndex = 5197
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(96, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 5198
        Me.Label6.Text = "System Settings"
        '
        'jRelativo
        '
        Me.jRelativo.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jRelativo.Location = New System.Drawing.Point(193, 287)
        Me.jRelativo.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.jRelativo.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.jRelativo.Name = "jRelativo"
        Me.jRelativo.Size = New System.Drawing.Size(80, 26)
        Me.jRelativo.TabIndex = 5199
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(108, 294)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 5200
        Me.Label7.Text = "Relative offset:"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 289)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 23)
        Me.Button2.TabIndex = 5201
        Me.Button2.Text = "Load Defaults"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Dialogo_BarraSPL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(293, 354)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.jRelativo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Dialogo_BarraSPL"
        Me.ShowIcon = False
        Me.Text = "SPL Color Scale"
        CType(Me.jRangoGlobalColores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.controlMinimoSpl_COLORES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jRoundAround, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.controlMinimoSpl_BARRAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.rangoBarras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.controlMaximoSpl_BARRAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.jRelativo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents jRangoGlobalColores As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents controlMinimoSpl_COLORES As System.Windows.Forms.NumericUpDown
    Friend WithEvents jRoundAround As System.Windows.Forms.NumericUpDown
    Friend WithEvents jCheckRound As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents controlMinimoSpl_BARRAS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rangoBarras As System.Windows.Forms.NumericUpDown
    Friend WithEvents controlMaximoSpl_BARRAS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents jRelativo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
