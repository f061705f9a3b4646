<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_Microfono
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.jSet = New System.Windows.Forms.Button()
        Me.jOn = New System.Windows.Forms.CheckBox()
        Me.jZ = New System.Windows.Forms.NumericUpDown()
        Me.jY = New System.Windows.Forms.NumericUpDown()
        Me.jX = New System.Windows.Forms.NumericUpDown()
        Me.panelUbicacion = New System.Windows.Forms.Panel()
        Me.jSolo = New System.Windows.Forms.Button()
        Me.jCheckMuestraFRGrabada = New System.Windows.Forms.CheckBox()
        Me.jGrabaMemoria = New System.Windows.Forms.Button()
        Me.jColorButton = New System.Windows.Forms.Button()
        Me.jBotonLocate = New System.Windows.Forms.Button()
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelUbicacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'jSet
        '
        Me.jSet.Location = New System.Drawing.Point(3, 3)
        Me.jSet.Name = "jSet"
        Me.jSet.Size = New System.Drawing.Size(32, 22)
        Me.jSet.TabIndex = 12
        Me.jSet.Text = "1"
        Me.jSet.UseVisualStyleBackColor = True
        '
        'jOn
        '
        Me.jOn.AutoSize = True
        Me.jOn.Location = New System.Drawing.Point(45, 7)
        Me.jOn.Name = "jOn"
        Me.jOn.Size = New System.Drawing.Size(15, 14)
        Me.jOn.TabIndex = 11
        Me.jOn.UseVisualStyleBackColor = True
        '
        'jZ
        '
        Me.jZ.DecimalPlaces = 1
        Me.jZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jZ.Location = New System.Drawing.Point(255, 3)
        Me.jZ.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jZ.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jZ.Name = "jZ"
        Me.jZ.Size = New System.Drawing.Size(67, 22)
        Me.jZ.TabIndex = 10
        '
        'jY
        '
        Me.jY.DecimalPlaces = 1
        Me.jY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jY.Location = New System.Drawing.Point(182, 3)
        Me.jY.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jY.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jY.Name = "jY"
        Me.jY.Size = New System.Drawing.Size(67, 22)
        Me.jY.TabIndex = 9
        '
        'jX
        '
        Me.jX.DecimalPlaces = 1
        Me.jX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jX.Location = New System.Drawing.Point(109, 3)
        Me.jX.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jX.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jX.Name = "jX"
        Me.jX.Size = New System.Drawing.Size(67, 22)
        Me.jX.TabIndex = 8
        '
        'panelUbicacion
        '
        Me.panelUbicacion.Controls.Add(Me.jSolo)
        Me.panelUbicacion.Controls.Add(Me.jCheckMuestraFRGrabada)
        Me.panelUbicacion.Controls.Add(Me.jGrabaMemoria)
        Me.panelUbicacion.Controls.Add(Me.jColorButton)
        Me.panelUbicacion.Controls.Add(Me.jSet)
        Me.panelUbicacion.Controls.Add(Me.jBotonLocate)
        Me.panelUbicacion.Controls.Add(Me.jX)
        Me.panelUbicacion.Controls.Add(Me.jOn)
        Me.panelUbicacion.Controls.Add(Me.jY)
        Me.panelUbicacion.Controls.Add(Me.jZ)
        Me.panelUbicacion.Location = New System.Drawing.Point(0, 0)
        Me.panelUbicacion.Name = "panelUbicacion"
        Me.panelUbicacion.Size = New System.Drawing.Size(562, 28)
        Me.panelUbicacion.TabIndex = 13
        '
        'jSolo
        '
        Me.jSolo.Location = New System.Drawing.Point(71, 3)
        Me.jSolo.Name = "jSolo"
        Me.jSolo.Size = New System.Drawing.Size(32, 22)
        Me.jSolo.TabIndex = 15
        Me.jSolo.Text = "S"
        Me.jSolo.UseVisualStyleBackColor = True
        '
        'jCheckMuestraFRGrabada
        '
        Me.jCheckMuestraFRGrabada.AutoSize = True
        Me.jCheckMuestraFRGrabada.Location = New System.Drawing.Point(474, 8)
        Me.jCheckMuestraFRGrabada.Name = "jCheckMuestraFRGrabada"
        Me.jCheckMuestraFRGrabada.Size = New System.Drawing.Size(15, 14)
        Me.jCheckMuestraFRGrabada.TabIndex = 15
        Me.jCheckMuestraFRGrabada.UseVisualStyleBackColor = True
        Me.jCheckMuestraFRGrabada.Visible = False
        '
        'jGrabaMemoria
        '
        Me.jGrabaMemoria.BackColor = System.Drawing.SystemColors.Control
        Me.jGrabaMemoria.Location = New System.Drawing.Point(442, 3)
        Me.jGrabaMemoria.Name = "jGrabaMemoria"
        Me.jGrabaMemoria.Size = New System.Drawing.Size(26, 23)
        Me.jGrabaMemoria.TabIndex = 2048
        Me.jGrabaMemoria.Tag = "1"
        Me.jGrabaMemoria.Text = "R"
        Me.jGrabaMemoria.UseVisualStyleBackColor = False
        Me.jGrabaMemoria.Visible = False
        '
        'jColorButton
        '
        Me.jColorButton.BackColor = System.Drawing.SystemColors.Control
        Me.jColorButton.Location = New System.Drawing.Point(410, 3)
        Me.jColorButton.Name = "jColorButton"
        Me.jColorButton.Size = New System.Drawing.Size(26, 23)
        Me.jColorButton.TabIndex = 2047
        Me.jColorButton.Tag = "1"
        Me.jColorButton.UseVisualStyleBackColor = False
        '
        'jBotonLocate
        '
        Me.jBotonLocate.Location = New System.Drawing.Point(328, 3)
        Me.jBotonLocate.Name = "jBotonLocate"
        Me.jBotonLocate.Size = New System.Drawing.Size(76, 22)
        Me.jBotonLocate.TabIndex = 15
        Me.jBotonLocate.Text = "Locate"
        Me.jBotonLocate.UseVisualStyleBackColor = True
        '
        'Control_Microfono
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelUbicacion)
        Me.Name = "Control_Microfono"
        Me.Size = New System.Drawing.Size(506, 28)
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelUbicacion.ResumeLayout(False)
        Me.panelUbicacion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents jSet As System.Windows.Forms.Button
    Friend WithEvents jOn As System.Windows.Forms.CheckBox
    Friend WithEvents jZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents jY As System.Windows.Forms.NumericUpDown
    Friend WithEvents jX As System.Windows.Forms.NumericUpDown
    Friend WithEvents panelUbicacion As System.Windows.Forms.Panel
    Friend WithEvents jBotonLocate As System.Windows.Forms.Button
    Friend WithEvents jColorButton As System.Windows.Forms.Button
    Friend WithEvents jCheckMuestraFRGrabada As System.Windows.Forms.CheckBox
    Friend WithEvents jGrabaMemoria As System.Windows.Forms.Button
    Friend WithEvents jSolo As System.Windows.Forms.Button

End Class
