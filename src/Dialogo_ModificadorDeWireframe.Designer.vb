<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialogo_ModificadorDeWireframe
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
        Me.jRotacion = New System.Windows.Forms.NumericUpDown()
        Me.jXdelta = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.jYdelta = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.jZdelta = New System.Windows.Forms.NumericUpDown()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.jEscala = New System.Windows.Forms.NumericUpDown()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.jRequired = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.jMeasured = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.jShowWireframe = New System.Windows.Forms.CheckBox()
        Me.jShowFaces = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.jTransparencyRatio = New System.Windows.Forms.NumericUpDown()
        Me.jShowFaceColorCheckbox = New System.Windows.Forms.CheckBox()
        CType(Me.jRotacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jXdelta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jYdelta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jZdelta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.jEscala, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.jRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jMeasured, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jTransparencyRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jRotacion
        '
        Me.jRotacion.DecimalPlaces = 2
        Me.jRotacion.Location = New System.Drawing.Point(82, 160)
        Me.jRotacion.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.jRotacion.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.jRotacion.Name = "jRotacion"
        Me.jRotacion.Size = New System.Drawing.Size(96, 20)
        Me.jRotacion.TabIndex = 0
        '
        'jXdelta
        '
        Me.jXdelta.DecimalPlaces = 2
        Me.jXdelta.Location = New System.Drawing.Point(33, 35)
        Me.jXdelta.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.jXdelta.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.jXdelta.Name = "jXdelta"
        Me.jXdelta.Size = New System.Drawing.Size(77, 20)
        Me.jXdelta.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 162)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Rotation (Z)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(116, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Datum movement"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "X:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(116, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Y:"
        '
        'jYdelta
        '
        Me.jYdelta.DecimalPlaces = 2
        Me.jYdelta.Location = New System.Drawing.Point(139, 35)
        Me.jYdelta.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.jYdelta.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.jYdelta.Name = "jYdelta"
        Me.jYdelta.Size = New System.Drawing.Size(77, 20)
        Me.jYdelta.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(225, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Z:"
        '
        'jZdelta
        '
        Me.jZdelta.DecimalPlaces = 2
        Me.jZdelta.Location = New System.Drawing.Point(248, 35)
        Me.jZdelta.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.jZdelta.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.jZdelta.Name = "jZdelta"
        Me.jZdelta.Size = New System.Drawing.Size(77, 20)
        Me.jZdelta.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.jXdelta)
        Me.Panel1.Controls.Add(Me.jZdelta)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.jYdelta)
        Me.Panel1.Location = New System.Drawing.Point(12, 73)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(342, 68)
        Me.Panel1.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(279, 157)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 49)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Apply"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(198, 157)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 49)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(42, 188)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Scale"
        '
        'jEscala
        '
        Me.jEscala.DecimalPlaces = 2
        Me.jEscala.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.jEscala.Location = New System.Drawing.Point(82, 186)
        Me.jEscala.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.jEscala.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.jEscala.Name = "jEscala"
        Me.jEscala.Size = New System.Drawing.Size(96, 20)
        Me.jEscala.TabIndex = 12
        Me.jEscala.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.jRequired)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.jMeasured)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(12, 229)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(342, 97)
        Me.Panel2.TabIndex = 14
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(221, 36)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 46)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "Calculate scale"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Required distance:"
        '
        'jRequired
        '
        Me.jRequired.DecimalPlaces = 2
        Me.jRequired.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.jRequired.Location = New System.Drawing.Point(119, 62)
        Me.jRequired.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.jRequired.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.jRequired.Name = "jRequired"
        Me.jRequired.Size = New System.Drawing.Size(96, 20)
        Me.jRequired.TabIndex = 16
        Me.jRequired.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Measured distance:"
        '
        'jMeasured
        '
        Me.jMeasured.DecimalPlaces = 2
        Me.jMeasured.Location = New System.Drawing.Point(119, 36)
        Me.jMeasured.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.jMeasured.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.jMeasured.Name = "jMeasured"
        Me.jMeasured.Size = New System.Drawing.Size(96, 20)
        Me.jMeasured.TabIndex = 14
        Me.jMeasured.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(117, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Scale calculator"
        '
        'jShowWireframe
        '
        Me.jShowWireframe.AutoSize = True
        Me.jShowWireframe.Location = New System.Drawing.Point(12, 8)
        Me.jShowWireframe.Name = "jShowWireframe"
        Me.jShowWireframe.Size = New System.Drawing.Size(101, 17)
        Me.jShowWireframe.TabIndex = 15
        Me.jShowWireframe.Text = "Show wireframe"
        Me.jShowWireframe.UseVisualStyleBackColor = True
        '
        'jShowFaces
        '
        Me.jShowFaces.AutoSize = True
        Me.jShowFaces.Location = New System.Drawing.Point(130, 8)
        Me.jShowFaces.Name = "jShowFaces"
        Me.jShowFaces.Size = New System.Drawing.Size(82, 17)
        Me.jShowFaces.TabIndex = 16
        Me.jShowFaces.Text = "Show faces"
        Me.jShowFaces.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Face Opacity:"
        '
        'jTransparencyRatio
        '
        Me.jTransparencyRatio.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.jTransparencyRatio.Location = New System.Drawing.Point(92, 37)
        Me.jTransparencyRatio.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.jTransparencyRatio.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.jTransparencyRatio.Name = "jTransparencyRatio"
        Me.jTransparencyRatio.Size = New System.Drawing.Size(69, 20)
        Me.jTransparencyRatio.TabIndex = 17
        '
        'jShowFaceColorCheckbox
        '
        Me.jShowFaceColorCheckbox.AutoSize = True
        Me.jShowFaceColorCheckbox.Location = New System.Drawing.Point(233, 8)
        Me.jShowFaceColorCheckbox.Name = "jShowFaceColorCheckbox"
        Me.jShowFaceColorCheckbox.Size = New System.Drawing.Size(115, 17)
        Me.jShowFaceColorCheckbox.TabIndex = 19
        Me.jShowFaceColorCheckbox.Text = "Face color (slower)"
        Me.jShowFaceColorCheckbox.UseVisualStyleBackColor = True
        '
        'dialogo_ModificadorDeWireframe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(366, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.jShowFaceColorCheckbox)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.jTransparencyRatio)
        Me.Controls.Add(Me.jShowFaces)
        Me.Controls.Add(Me.jShowWireframe)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.jEscala)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.jRotacion)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialogo_ModificadorDeWireframe"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Wireframe editor"
        CType(Me.jRotacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jXdelta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jYdelta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jZdelta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.jEscala, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.jRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jMeasured, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jTransparencyRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents jRotacion As System.Windows.Forms.NumericUpDown
    Friend WithEvents jXdelta As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents jYdelta As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents jZdelta As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents jEscala As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents jRequired As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents jMeasured As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents jShowWireframe As System.Windows.Forms.CheckBox
    Friend WithEvents jShowFaces As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents jTransparencyRatio As System.Windows.Forms.NumericUpDown
    Friend WithEvents jShowFaceColorCheckbox As System.Windows.Forms.CheckBox
End Class
