<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogo_Project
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
        Me.jPanel = New System.Windows.Forms.Panel()
        Me.jComments = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.jDate = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.jCreatedBy = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.jAddress = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.jClient = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.jn = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.jName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.jPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'jPanel
        '
        Me.jPanel.Controls.Add(Me.jComments)
        Me.jPanel.Controls.Add(Me.Button11)
        Me.jPanel.Controls.Add(Me.Label39)
        Me.jPanel.Controls.Add(Me.jDate)
        Me.jPanel.Controls.Add(Me.Label26)
        Me.jPanel.Controls.Add(Me.jCreatedBy)
        Me.jPanel.Controls.Add(Me.Label37)
        Me.jPanel.Controls.Add(Me.jAddress)
        Me.jPanel.Controls.Add(Me.Label38)
        Me.jPanel.Controls.Add(Me.jClient)
        Me.jPanel.Controls.Add(Me.Label24)
        Me.jPanel.Controls.Add(Me.jn)
        Me.jPanel.Controls.Add(Me.Label23)
        Me.jPanel.Controls.Add(Me.jName)
        Me.jPanel.Controls.Add(Me.Label17)
        Me.jPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jPanel.Location = New System.Drawing.Point(0, 0)
        Me.jPanel.Name = "jPanel"
        Me.jPanel.Size = New System.Drawing.Size(627, 235)
        Me.jPanel.TabIndex = 13
        '
        'jComments
        '
        Me.jComments.Location = New System.Drawing.Point(359, 32)
        Me.jComments.Multiline = True
        Me.jComments.Name = "jComments"
        Me.jComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.jComments.Size = New System.Drawing.Size(248, 153)
        Me.jComments.TabIndex = 15
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(81, 162)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(248, 23)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "Create Report"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(356, 9)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(59, 13)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "Comments:"
        '
        'jDate
        '
        Me.jDate.Location = New System.Drawing.Point(81, 136)
        Me.jDate.Name = "jDate"
        Me.jDate.Size = New System.Drawing.Size(248, 20)
        Me.jDate.TabIndex = 13
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 139)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 13)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "Date:"
        '
        'jCreatedBy
        '
        Me.jCreatedBy.Location = New System.Drawing.Point(81, 110)
        Me.jCreatedBy.Name = "jCreatedBy"
        Me.jCreatedBy.Size = New System.Drawing.Size(248, 20)
        Me.jCreatedBy.TabIndex = 11
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(3, 113)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(61, 13)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "Created by:"
        '
        'jAddress
        '
        Me.jAddress.Location = New System.Drawing.Point(81, 84)
        Me.jAddress.Name = "jAddress"
        Me.jAddress.Size = New System.Drawing.Size(248, 20)
        Me.jAddress.TabIndex = 9
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 87)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(48, 13)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "Address:"
        '
        'jClient
        '
        Me.jClient.Location = New System.Drawing.Point(81, 58)
        Me.jClient.Name = "jClient"
        Me.jClient.Size = New System.Drawing.Size(248, 20)
        Me.jClient.TabIndex = 7
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 61)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 13)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Client:"
        '
        'jn
        '
        Me.jn.Location = New System.Drawing.Point(81, 32)
        Me.jn.Name = "jn"
        Me.jn.Size = New System.Drawing.Size(248, 20)
        Me.jn.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 35)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Project Nº:"
        '
        'jName
        '
        Me.jName.Location = New System.Drawing.Point(81, 6)
        Me.jName.Name = "jName"
        Me.jName.Size = New System.Drawing.Size(248, 20)
        Me.jName.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Project name:"
        '
        'Dialogo_Project
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 235)
        Me.Controls.Add(Me.jPanel)
        Me.Name = "Dialogo_Project"
        Me.ShowIcon = False
        Me.Text = "Project info"
        Me.jPanel.ResumeLayout(False)
        Me.jPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents jPanel As System.Windows.Forms.Panel
    Friend WithEvents jComments As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents jDate As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents jCreatedBy As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents jAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents jClient As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents jn As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents jName As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label

End Class
