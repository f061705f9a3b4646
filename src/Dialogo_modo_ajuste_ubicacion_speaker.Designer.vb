<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_modo_ajuste_ubicacion_speaker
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nDeSpeaker_NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.forward = New System.Windows.Forms.Button()
        Me.backwards = New System.Windows.Forms.Button()
        Me.leftButton1 = New System.Windows.Forms.Button()
        Me.right_Button2 = New System.Windows.Forms.Button()
        Me.DownButton3 = New System.Windows.Forms.Button()
        Me.UpButton4 = New System.Windows.Forms.Button()
        Me.fine = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.nDeSpeaker_NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(116, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(215, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "*Directions relative to speaker position"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "SPEAKER Nº"
        '
        'nDeSpeaker_NumericUpDown4
        '
        Me.nDeSpeaker_NumericUpDown4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nDeSpeaker_NumericUpDown4.Location = New System.Drawing.Point(124, 15)
        Me.nDeSpeaker_NumericUpDown4.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nDeSpeaker_NumericUpDown4.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nDeSpeaker_NumericUpDown4.Name = "nDeSpeaker_NumericUpDown4"
        Me.nDeSpeaker_NumericUpDown4.Size = New System.Drawing.Size(89, 29)
        Me.nDeSpeaker_NumericUpDown4.TabIndex = 8
        '
        'forward
        '
        Me.forward.BackColor = System.Drawing.Color.Red
        Me.forward.Location = New System.Drawing.Point(16, 55)
        Me.forward.Name = "forward"
        Me.forward.Size = New System.Drawing.Size(75, 23)
        Me.forward.TabIndex = 10
        Me.forward.Text = "Forward"
        Me.forward.UseVisualStyleBackColor = False
        '
        'backwards
        '
        Me.backwards.BackColor = System.Drawing.Color.Red
        Me.backwards.Location = New System.Drawing.Point(16, 84)
        Me.backwards.Name = "backwards"
        Me.backwards.Size = New System.Drawing.Size(75, 23)
        Me.backwards.TabIndex = 11
        Me.backwards.Text = "Backward"
        Me.backwards.UseVisualStyleBackColor = False
        '
        'leftButton1
        '
        Me.leftButton1.BackColor = System.Drawing.Color.Green
        Me.leftButton1.Location = New System.Drawing.Point(124, 84)
        Me.leftButton1.Name = "leftButton1"
        Me.leftButton1.Size = New System.Drawing.Size(75, 23)
        Me.leftButton1.TabIndex = 13
        Me.leftButton1.Text = "Left"
        Me.leftButton1.UseVisualStyleBackColor = False
        '
        'right_Button2
        '
        Me.right_Button2.BackColor = System.Drawing.Color.Green
        Me.right_Button2.Location = New System.Drawing.Point(124, 55)
        Me.right_Button2.Name = "right_Button2"
        Me.right_Button2.Size = New System.Drawing.Size(75, 23)
        Me.right_Button2.TabIndex = 12
        Me.right_Button2.Text = "Right"
        Me.right_Button2.UseVisualStyleBackColor = False
        '
        'DownButton3
        '
        Me.DownButton3.BackColor = System.Drawing.Color.Blue
        Me.DownButton3.Location = New System.Drawing.Point(233, 84)
        Me.DownButton3.Name = "DownButton3"
        Me.DownButton3.Size = New System.Drawing.Size(75, 23)
        Me.DownButton3.TabIndex = 15
        Me.DownButton3.Text = "Down"
        Me.DownButton3.UseVisualStyleBackColor = False
        '
        'UpButton4
        '
        Me.UpButton4.BackColor = System.Drawing.Color.Blue
        Me.UpButton4.Location = New System.Drawing.Point(233, 55)
        Me.UpButton4.Name = "UpButton4"
        Me.UpButton4.Size = New System.Drawing.Size(75, 23)
        Me.UpButton4.TabIndex = 14
        Me.UpButton4.Text = "Up"
        Me.UpButton4.UseVisualStyleBackColor = False
        '
        'fine
        '
        Me.fine.AutoSize = True
        Me.fine.Location = New System.Drawing.Point(233, 15)
        Me.fine.Name = "fine"
        Me.fine.Size = New System.Drawing.Size(98, 17)
        Me.fine.TabIndex = 16
        Me.fine.Text = "Fine movement"
        Me.fine.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 118)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Locate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Dialogo_modo_ajuste_ubicacion_speaker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 152)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.fine)
        Me.Controls.Add(Me.DownButton3)
        Me.Controls.Add(Me.UpButton4)
        Me.Controls.Add(Me.leftButton1)
        Me.Controls.Add(Me.right_Button2)
        Me.Controls.Add(Me.backwards)
        Me.Controls.Add(Me.forward)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nDeSpeaker_NumericUpDown4)
        Me.Controls.Add(Me.Label4)
        Me.Name = "Dialogo_modo_ajuste_ubicacion_speaker"
        Me.ShowIcon = False
        Me.Text = "Speaker movement"
        CType(Me.nDeSpeaker_NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nDeSpeaker_NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents forward As System.Windows.Forms.Button
    Friend WithEvents backwards As System.Windows.Forms.Button
    Friend WithEvents leftButton1 As System.Windows.Forms.Button
    Friend WithEvents right_Button2 As System.Windows.Forms.Button
    Friend WithEvents DownButton3 As System.Windows.Forms.Button
    Friend WithEvents UpButton4 As System.Windows.Forms.Button
    Friend WithEvents fine As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
