<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlChicoCajaLineArray
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.jPanel = New System.Windows.Forms.Panel()
        Me.jAngulo = New System.Windows.Forms.ComboBox()
        Me.jNumero = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.jPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'jPanel
        '
        Me.jPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.jPanel.Controls.Add(Me.TextBox1)
        Me.jPanel.Controls.Add(Me.jAngulo)
        Me.jPanel.Controls.Add(Me.jNumero)
        Me.jPanel.Location = New System.Drawing.Point(0, 0)
        Me.jPanel.Name = "jPanel"
        Me.jPanel.Size = New System.Drawing.Size(180, 30)
        Me.jPanel.TabIndex = 0
        '
        'jAngulo
        '
        Me.jAngulo.FormattingEnabled = True
        Me.jAngulo.Location = New System.Drawing.Point(37, 3)
        Me.jAngulo.Name = "jAngulo"
        Me.jAngulo.Size = New System.Drawing.Size(68, 21)
        Me.jAngulo.TabIndex = 2
        '
        'jNumero
        '
        Me.jNumero.AutoSize = True
        Me.jNumero.Location = New System.Drawing.Point(3, 5)
        Me.jNumero.Name = "jNumero"
        Me.jNumero.Size = New System.Drawing.Size(10, 13)
        Me.jNumero.TabIndex = 1
        Me.jNumero.Text = "-"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(111, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(46, 20)
        Me.TextBox1.TabIndex = 3
        '
        'ControlChicoCajaLineArray
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.jPanel)
        Me.Name = "ControlChicoCajaLineArray"
        Me.Size = New System.Drawing.Size(195, 30)
        Me.jPanel.ResumeLayout(False)
        Me.jPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents jPanel As System.Windows.Forms.Panel
    Friend WithEvents jAngulo As System.Windows.Forms.ComboBox
    Friend WithEvents jNumero As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
