<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_doToSelected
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.jModelos = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.jFine = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.jOn = New System.Windows.Forms.CheckBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.jFineRotationZ = New System.Windows.Forms.CheckBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.jFineRotationY = New System.Windows.Forms.CheckBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.jLayers = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.jCheckFineGroupRotation = New System.Windows.Forms.CheckBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.jCheckFineGroupInclination = New System.Windows.Forms.CheckBox
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1, 36)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(41, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "+X"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Set model:"
        '
        'jModelos
        '
        Me.jModelos.FormattingEnabled = True
        Me.jModelos.Location = New System.Drawing.Point(13, 59)
        Me.jModelos.Name = "jModelos"
        Me.jModelos.Size = New System.Drawing.Size(146, 21)
        Me.jModelos.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Move"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(1, 65)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(41, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "-X"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(48, 65)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(41, 23)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "-Y"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(48, 36)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(41, 23)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "+Y"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(95, 65)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(41, 23)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "-Z"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(95, 36)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(41, 23)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "+Z"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'jFine
        '
        Me.jFine.AutoSize = True
        Me.jFine.Location = New System.Drawing.Point(90, 11)
        Me.jFine.Name = "jFine"
        Me.jFine.Size = New System.Drawing.Size(46, 17)
        Me.jFine.TabIndex = 9
        Me.jFine.Text = "Fine"
        Me.jFine.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.jFine)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Location = New System.Drawing.Point(15, 86)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(144, 101)
        Me.Panel1.TabIndex = 10
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(3, 7)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(144, 23)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = "Copy group"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(5, 65)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(144, 23)
        Me.Button8.TabIndex = 12
        Me.Button8.Text = "Paste Group"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(5, 36)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(144, 23)
        Me.Button9.TabIndex = 13
        Me.Button9.Text = "Select Point"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'jOn
        '
        Me.jOn.AutoSize = True
        Me.jOn.Checked = True
        Me.jOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.jOn.Location = New System.Drawing.Point(12, 12)
        Me.jOn.Name = "jOn"
        Me.jOn.Size = New System.Drawing.Size(40, 17)
        Me.jOn.TabIndex = 14
        Me.jOn.Text = "On"
        Me.jOn.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(105, 8)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(41, 23)
        Me.Button10.TabIndex = 16
        Me.Button10.Text = "Solo"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(58, 8)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(41, 23)
        Me.Button11.TabIndex = 15
        Me.Button11.Text = "Mute"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.jFineRotationZ)
        Me.Panel2.Controls.Add(Me.Button12)
        Me.Panel2.Controls.Add(Me.Button16)
        Me.Panel2.Location = New System.Drawing.Point(15, 193)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(144, 63)
        Me.Panel2.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Rotation (Z)"
        '
        'jFineRotationZ
        '
        Me.jFineRotationZ.AutoSize = True
        Me.jFineRotationZ.Location = New System.Drawing.Point(90, 11)
        Me.jFineRotationZ.Name = "jFineRotationZ"
        Me.jFineRotationZ.Size = New System.Drawing.Size(46, 17)
        Me.jFineRotationZ.TabIndex = 9
        Me.jFineRotationZ.Text = "Fine"
        Me.jFineRotationZ.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(10, 30)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(41, 23)
        Me.Button12.TabIndex = 0
        Me.Button12.Text = "+"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(68, 30)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(41, 23)
        Me.Button16.TabIndex = 5
        Me.Button16.Text = "-"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.jFineRotationY)
        Me.Panel3.Controls.Add(Me.Button13)
        Me.Panel3.Controls.Add(Me.Button14)
        Me.Panel3.Location = New System.Drawing.Point(15, 262)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(144, 63)
        Me.Panel3.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Inclination (Y)"
        '
        'jFineRotationY
        '
        Me.jFineRotationY.AutoSize = True
        Me.jFineRotationY.Location = New System.Drawing.Point(90, 11)
        Me.jFineRotationY.Name = "jFineRotationY"
        Me.jFineRotationY.Size = New System.Drawing.Size(46, 17)
        Me.jFineRotationY.TabIndex = 9
        Me.jFineRotationY.Text = "Fine"
        Me.jFineRotationY.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(10, 30)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(41, 23)
        Me.Button13.TabIndex = 0
        Me.Button13.Text = "+"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(68, 30)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(41, 23)
        Me.Button14.TabIndex = 5
        Me.Button14.Text = "-"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'jLayers
        '
        Me.jLayers.FormattingEnabled = True
        Me.jLayers.Location = New System.Drawing.Point(175, 59)
        Me.jLayers.Name = "jLayers"
        Me.jLayers.Size = New System.Drawing.Size(146, 21)
        Me.jLayers.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(172, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Set Layer:"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(259, 8)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(77, 23)
        Me.Button15.TabIndex = 21
        Me.Button15.Text = "Unselect all"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(175, 8)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(77, 23)
        Me.Button17.TabIndex = 22
        Me.Button17.Text = "Select all"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Button7)
        Me.Panel4.Controls.Add(Me.Button8)
        Me.Panel4.Controls.Add(Me.Button9)
        Me.Panel4.Location = New System.Drawing.Point(175, 86)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(161, 100)
        Me.Panel4.TabIndex = 23
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.jCheckFineGroupRotation)
        Me.Panel5.Controls.Add(Me.Button18)
        Me.Panel5.Controls.Add(Me.Button19)
        Me.Panel5.Location = New System.Drawing.Point(175, 193)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(161, 63)
        Me.Panel5.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Group Rotation"
        '
        'jCheckFineGroupRotation
        '
        Me.jCheckFineGroupRotation.AutoSize = True
        Me.jCheckFineGroupRotation.Location = New System.Drawing.Point(114, 11)
        Me.jCheckFineGroupRotation.Name = "jCheckFineGroupRotation"
        Me.jCheckFineGroupRotation.Size = New System.Drawing.Size(46, 17)
        Me.jCheckFineGroupRotation.TabIndex = 9
        Me.jCheckFineGroupRotation.Text = "Fine"
        Me.jCheckFineGroupRotation.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(10, 30)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(41, 23)
        Me.Button18.TabIndex = 0
        Me.Button18.Text = "+"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(68, 30)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(41, 23)
        Me.Button19.TabIndex = 5
        Me.Button19.Text = "-"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.jCheckFineGroupInclination)
        Me.Panel6.Controls.Add(Me.Button20)
        Me.Panel6.Controls.Add(Me.Button21)
        Me.Panel6.Location = New System.Drawing.Point(175, 262)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(161, 63)
        Me.Panel6.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Group Inclination"
        '
        'jCheckFineGroupInclination
        '
        Me.jCheckFineGroupInclination.AutoSize = True
        Me.jCheckFineGroupInclination.Location = New System.Drawing.Point(114, 11)
        Me.jCheckFineGroupInclination.Name = "jCheckFineGroupInclination"
        Me.jCheckFineGroupInclination.Size = New System.Drawing.Size(46, 17)
        Me.jCheckFineGroupInclination.TabIndex = 9
        Me.jCheckFineGroupInclination.Text = "Fine"
        Me.jCheckFineGroupInclination.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(10, 30)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(41, 23)
        Me.Button20.TabIndex = 0
        Me.Button20.Text = "+"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(68, 30)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(41, 23)
        Me.Button21.TabIndex = 5
        Me.Button21.Text = "-"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Dialogo_doToSelected
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(341, 330)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.jLayers)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.jOn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.jModelos)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Dialogo_doToSelected"
        Me.ShowIcon = False
        Me.Text = "Do to selected"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jModelos As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents jFine As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents jOn As System.Windows.Forms.CheckBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents jFineRotationZ As System.Windows.Forms.CheckBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents jFineRotationY As System.Windows.Forms.CheckBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents jLayers As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents jCheckFineGroupRotation As System.Windows.Forms.CheckBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents jCheckFineGroupInclination As System.Windows.Forms.CheckBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
End Class
