<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_atenuacionAire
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
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.jTempFaren = New System.Windows.Forms.NumericUpDown()
        Me.Label353 = New System.Windows.Forms.Label()
        Me.jHumedad = New System.Windows.Forms.NumericUpDown()
        Me.Label354 = New System.Windows.Forms.Label()
        Me.jTempCelcius = New System.Windows.Forms.NumericUpDown()
        Me.Label355 = New System.Windows.Forms.Label()
        Me.jAirAttenuation = New System.Windows.Forms.CheckBox()
        Me.Panel39.SuspendLayout()
        CType(Me.jTempFaren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jHumedad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jTempCelcius, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel39
        '
        Me.Panel39.BackColor = System.Drawing.SystemColors.Control
        Me.Panel39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel39.Controls.Add(Me.jTempFaren)
        Me.Panel39.Controls.Add(Me.Label353)
        Me.Panel39.Controls.Add(Me.jHumedad)
        Me.Panel39.Controls.Add(Me.Label354)
        Me.Panel39.Controls.Add(Me.jTempCelcius)
        Me.Panel39.Controls.Add(Me.Label355)
        Me.Panel39.Controls.Add(Me.jAirAttenuation)
        Me.Panel39.Location = New System.Drawing.Point(12, 12)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(324, 129)
        Me.Panel39.TabIndex = 5202
        '
        'jTempFaren
        '
        Me.jTempFaren.BackColor = System.Drawing.Color.White
        Me.jTempFaren.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.jTempFaren.ForeColor = System.Drawing.Color.Black
        Me.jTempFaren.Location = New System.Drawing.Point(183, 34)
        Me.jTempFaren.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.jTempFaren.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.jTempFaren.Name = "jTempFaren"
        Me.jTempFaren.Size = New System.Drawing.Size(80, 26)
        Me.jTempFaren.TabIndex = 1073
        Me.jTempFaren.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label353
        '
        Me.Label353.AutoSize = True
        Me.Label353.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label353.Location = New System.Drawing.Point(1, 38)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(160, 16)
        Me.Label353.TabIndex = 1072
        Me.Label353.Text = "Temperature (Fahrenheit) :"
        '
        'jHumedad
        '
        Me.jHumedad.BackColor = System.Drawing.Color.White
        Me.jHumedad.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.jHumedad.ForeColor = System.Drawing.Color.Black
        Me.jHumedad.Location = New System.Drawing.Point(183, 89)
        Me.jHumedad.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.jHumedad.Name = "jHumedad"
        Me.jHumedad.Size = New System.Drawing.Size(80, 26)
        Me.jHumedad.TabIndex = 1071
        Me.jHumedad.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label354
        '
        Me.Label354.AutoSize = True
        Me.Label354.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label354.Location = New System.Drawing.Point(1, 93)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New System.Drawing.Size(91, 16)
        Me.Label354.TabIndex = 1070
        Me.Label354.Text = "Humidity (%) :"
        '
        'jTempCelcius
        '
        Me.jTempCelcius.BackColor = System.Drawing.Color.White
        Me.jTempCelcius.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.jTempCelcius.ForeColor = System.Drawing.Color.Black
        Me.jTempCelcius.Location = New System.Drawing.Point(183, 61)
        Me.jTempCelcius.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.jTempCelcius.Name = "jTempCelcius"
        Me.jTempCelcius.Size = New System.Drawing.Size(80, 26)
        Me.jTempCelcius.TabIndex = 599
        Me.jTempCelcius.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label355
        '
        Me.Label355.AutoSize = True
        Me.Label355.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label355.Location = New System.Drawing.Point(1, 65)
        Me.Label355.Name = "Label355"
        Me.Label355.Size = New System.Drawing.Size(140, 16)
        Me.Label355.TabIndex = 599
        Me.Label355.Text = "Temperature (celcius) :"
        '
        'jAirAttenuation
        '
        Me.jAirAttenuation.AutoSize = True
        Me.jAirAttenuation.Location = New System.Drawing.Point(6, 3)
        Me.jAirAttenuation.Name = "jAirAttenuation"
        Me.jAirAttenuation.Size = New System.Drawing.Size(94, 17)
        Me.jAirAttenuation.TabIndex = 1069
        Me.jAirAttenuation.Text = "Air attenuation"
        Me.jAirAttenuation.UseVisualStyleBackColor = True
        '
        'Dialogo_atenuacionAire
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 157)
        Me.Controls.Add(Me.Panel39)
        Me.Name = "Dialogo_atenuacionAire"
        Me.ShowIcon = False
        Me.Text = "Air attenuation"
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        CType(Me.jTempFaren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jHumedad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jTempCelcius, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents jTempFaren As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label353 As System.Windows.Forms.Label
    Friend WithEvents jHumedad As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label354 As System.Windows.Forms.Label
    Friend WithEvents jTempCelcius As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label355 As System.Windows.Forms.Label
    Friend WithEvents jAirAttenuation As System.Windows.Forms.CheckBox
End Class
