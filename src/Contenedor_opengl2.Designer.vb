<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Contenedor_opengl2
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
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.botonReport = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.checkAuto = New System.Windows.Forms.CheckBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.menuStripDeOpenGl = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MODEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectSpeakerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectMultipleSpeakersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateAudienceAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeasureDistanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FineSpeakerPlacementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPointOnWireframeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPointOnTheFloorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalloonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CoverageTheMovieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SHITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProbeOnMicsToogleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProbeOnAudiencesToggleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.SuspendLayout()
        Me.menuStripDeOpenGl.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.botonReport)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ComboBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.checkAuto)
        Me.SplitContainer1.Panel1MinSize = 20
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2MinSize = 20
        Me.SplitContainer1.Size = New System.Drawing.Size(896, 386)
        Me.SplitContainer1.SplitterDistance = 30
        Me.SplitContainer1.TabIndex = 3
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(463, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(59, 23)
        Me.Button6.TabIndex = 16
        Me.Button6.Text = "Freq R"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'botonReport
        '
        Me.botonReport.Location = New System.Drawing.Point(528, 5)
        Me.botonReport.Name = "botonReport"
        Me.botonReport.Size = New System.Drawing.Size(71, 23)
        Me.botonReport.TabIndex = 13
        Me.botonReport.Text = "To Report"
        Me.botonReport.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(425, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 23)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Img"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Default", "Plan", "Side", "Front", "Not used", "Not used", "Not used", "Not used", "Not used", "Save 1", "Save 2", "Save 3", "Save 4", "Save 5"})
        Me.ComboBox3.Location = New System.Drawing.Point(3, 3)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(72, 21)
        Me.ComboBox3.TabIndex = 8
        Me.ComboBox3.Text = "Default"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(81, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "R"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(363, 4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox2.TabIndex = 6
        Me.CheckBox2.Text = "Phase"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"1/3 oct.", "1 oct.", "2 oct.", "Full R.", "dB A"})
        Me.ComboBox2.Location = New System.Drawing.Point(231, 3)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(75, 21)
        Me.ComboBox2.TabIndex = 1
        Me.ComboBox2.Text = "2 oct."
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"20 Hz", "25 Hz", "31 Hz", "40 Hz", "50 Hz", "63 Hz", "80 Hz", "100 Hz", "125 Hz", "160 Hz", "200 Hz", "250 Hz", "315 Hz", "400 Hz", "500 Hz", "630 Hz", "800 Hz", "1 kHz", "1.25 kHz", "1.6 kHz", "2 kHz", "2.5 kHz", "3.15 kHz", "4 kHz", "5 kHz", "6.3 kHz", "8 kHz", "10 kHz", "12.5 kHz", "16 kHz"})
        Me.ComboBox1.Location = New System.Drawing.Point(150, 3)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(75, 21)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Text = "1 kHz"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(113, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(31, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "HD"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'checkAuto
        '
        Me.checkAuto.AutoSize = True
        Me.checkAuto.Location = New System.Drawing.Point(312, 4)
        Me.checkAuto.Name = "checkAuto"
        Me.checkAuto.Size = New System.Drawing.Size(48, 17)
        Me.checkAuto.TabIndex = 3
        Me.checkAuto.Text = "Auto"
        Me.checkAuto.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Size = New System.Drawing.Size(896, 352)
        Me.SplitContainer2.SplitterDistance = 41
        Me.SplitContainer2.TabIndex = 0
        '
        'menuStripDeOpenGl
        '
        Me.menuStripDeOpenGl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MODEToolStripMenuItem, Me.CoverageTheMovieToolStripMenuItem, Me.SHITToolStripMenuItem, Me.ProbeOnMicsToogleToolStripMenuItem, Me.ProbeOnAudiencesToggleToolStripMenuItem})
        Me.menuStripDeOpenGl.Name = "ContextMenuStrip1"
        Me.menuStripDeOpenGl.Size = New System.Drawing.Size(251, 114)
        '
        'MODEToolStripMenuItem
        '
        Me.MODEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NormalToolStripMenuItem, Me.SelectSpeakerToolStripMenuItem1, Me.SelectMultipleSpeakersToolStripMenuItem, Me.CreateAudienceAreaToolStripMenuItem, Me.MeasureDistanceToolStripMenuItem, Me.FineSpeakerPlacementToolStripMenuItem, Me.SelectPointOnWireframeToolStripMenuItem, Me.SelectPointOnTheFloorToolStripMenuItem, Me.BalloonToolStripMenuItem})
        Me.MODEToolStripMenuItem.Name = "MODEToolStripMenuItem"
        Me.MODEToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.MODEToolStripMenuItem.Text = "MODE ->"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.NormalToolStripMenuItem.Text = "Normal"
        '
        'SelectSpeakerToolStripMenuItem1
        '
        Me.SelectSpeakerToolStripMenuItem1.Name = "SelectSpeakerToolStripMenuItem1"
        Me.SelectSpeakerToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.SelectSpeakerToolStripMenuItem1.Text = "Check Speakers"
        '
        'SelectMultipleSpeakersToolStripMenuItem
        '
        Me.SelectMultipleSpeakersToolStripMenuItem.Name = "SelectMultipleSpeakersToolStripMenuItem"
        Me.SelectMultipleSpeakersToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.SelectMultipleSpeakersToolStripMenuItem.Text = "Select multiple speakers"
        '
        'CreateAudienceAreaToolStripMenuItem
        '
        Me.CreateAudienceAreaToolStripMenuItem.Name = "CreateAudienceAreaToolStripMenuItem"
        Me.CreateAudienceAreaToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.CreateAudienceAreaToolStripMenuItem.Text = "Create audience area"
        '
        'MeasureDistanceToolStripMenuItem
        '
        Me.MeasureDistanceToolStripMenuItem.Name = "MeasureDistanceToolStripMenuItem"
        Me.MeasureDistanceToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.MeasureDistanceToolStripMenuItem.Text = "Measure distance"
        '
        'FineSpeakerPlacementToolStripMenuItem
        '
        Me.FineSpeakerPlacementToolStripMenuItem.Name = "FineSpeakerPlacementToolStripMenuItem"
        Me.FineSpeakerPlacementToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.FineSpeakerPlacementToolStripMenuItem.Text = "Fine speaker placement"
        '
        'SelectPointOnWireframeToolStripMenuItem
        '
        Me.SelectPointOnWireframeToolStripMenuItem.Name = "SelectPointOnWireframeToolStripMenuItem"
        Me.SelectPointOnWireframeToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.SelectPointOnWireframeToolStripMenuItem.Text = "Select point on wireframe"
        '
        'SelectPointOnTheFloorToolStripMenuItem
        '
        Me.SelectPointOnTheFloorToolStripMenuItem.Name = "SelectPointOnTheFloorToolStripMenuItem"
        Me.SelectPointOnTheFloorToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.SelectPointOnTheFloorToolStripMenuItem.Text = "Select point"
        '
        'BalloonToolStripMenuItem
        '
        Me.BalloonToolStripMenuItem.Name = "BalloonToolStripMenuItem"
        Me.BalloonToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.BalloonToolStripMenuItem.Text = "Balloon"
        '
        'CoverageTheMovieToolStripMenuItem
        '
        Me.CoverageTheMovieToolStripMenuItem.Name = "CoverageTheMovieToolStripMenuItem"
        Me.CoverageTheMovieToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.CoverageTheMovieToolStripMenuItem.Text = "Coverage the movie"
        '
        'SHITToolStripMenuItem
        '
        Me.SHITToolStripMenuItem.Name = "SHITToolStripMenuItem"
        Me.SHITToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SHITToolStripMenuItem.Text = "Move origin to last selected point"
        '
        'ProbeOnMicsToogleToolStripMenuItem
        '
        Me.ProbeOnMicsToogleToolStripMenuItem.Name = "ProbeOnMicsToogleToolStripMenuItem"
        Me.ProbeOnMicsToogleToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ProbeOnMicsToogleToolStripMenuItem.Text = "Probe on mics toggle"
        '
        'ProbeOnAudiencesToggleToolStripMenuItem
        '
        Me.ProbeOnAudiencesToggleToolStripMenuItem.Name = "ProbeOnAudiencesToggleToolStripMenuItem"
        Me.ProbeOnAudiencesToggleToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ProbeOnAudiencesToggleToolStripMenuItem.Text = "Probe on audiences toggle"
        '
        'Contenedor_opengl2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "Contenedor_opengl2"
        Me.Size = New System.Drawing.Size(896, 386)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.menuStripDeOpenGl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents checkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents botonReport As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents menuStripDeOpenGl As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CoverageTheMovieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MODEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectSpeakerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateAudienceAreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeasureDistanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FineSpeakerPlacementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectPointOnWireframeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectPointOnTheFloorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalloonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SHITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProbeOnMicsToogleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProbeOnAudiencesToggleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectMultipleSpeakersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button6 As System.Windows.Forms.Button

End Class
