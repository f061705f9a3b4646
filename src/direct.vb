Partial Public Class direct
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(direct))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.panelSpeakers = New System.Windows.Forms.Panel()
        Me.TabControlspeakers = New System.Windows.Forms.TabControl()
        Me.tab_speakers_location = New System.Windows.Forms.TabPage()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panel_speakers_location = New System.Windows.Forms.Panel()
        Me.tab_speakers_crossover = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.panel_speakers_crossover = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.jTabAudiencias = New System.Windows.Forms.TabControl()
        Me.tabAudiencesLocation = New System.Windows.Forms.TabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.panel_audiences_location = New System.Windows.Forms.Panel()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.panel_mics_location = New System.Windows.Forms.Panel()
        Me.tabLayers = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.jPanelDeLayers = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GuardaProyectoDirect = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportSketchupModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewLineArrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrequencyResponseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WireframeEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextureEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPLColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AirAttenuationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProbesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShortcutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbreProyectoDirect = New System.Windows.Forms.OpenFileDialog()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.tabControles = New System.Windows.Forms.TabControl()
        Me.Speakers_tab = New System.Windows.Forms.TabPage()
        Me.Audiences_tab = New System.Windows.Forms.TabPage()
        Me.Mics_tab = New System.Windows.Forms.TabPage()
        Me.tabSideView = New System.Windows.Forms.TabPage()
        Me.ProjectAndReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.panelSpeakers.SuspendLayout()
        Me.TabControlspeakers.SuspendLayout()
        Me.tab_speakers_location.SuspendLayout()
        Me.tab_speakers_crossover.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.jTabAudiencias.SuspendLayout()
        Me.tabAudiencesLocation.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.tabLayers.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.jPanelDeLayers.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.tabControles.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.tabLayers)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(5, 433)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1200, 290)
        Me.TabControl1.TabIndex = 8
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.panelSpeakers)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1192, 264)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Speakers"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'panelSpeakers
        '
        Me.panelSpeakers.Controls.Add(Me.TabControlspeakers)
        Me.panelSpeakers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSpeakers.Location = New System.Drawing.Point(3, 3)
        Me.panelSpeakers.Name = "panelSpeakers"
        Me.panelSpeakers.Size = New System.Drawing.Size(1186, 258)
        Me.panelSpeakers.TabIndex = 0
        '
        'TabControlspeakers
        '
        Me.TabControlspeakers.Controls.Add(Me.tab_speakers_location)
        Me.TabControlspeakers.Controls.Add(Me.tab_speakers_crossover)
        Me.TabControlspeakers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlspeakers.ItemSize = New System.Drawing.Size(53, 15)
        Me.TabControlspeakers.Location = New System.Drawing.Point(0, 0)
        Me.TabControlspeakers.Name = "TabControlspeakers"
        Me.TabControlspeakers.SelectedIndex = 0
        Me.TabControlspeakers.Size = New System.Drawing.Size(1181, 253)
        Me.TabControlspeakers.TabIndex = 1
        '
        'tab_speakers_location
        '
        Me.tab_speakers_location.Controls.Add(Me.Label41)
        Me.tab_speakers_location.Controls.Add(Me.Button4)
        Me.tab_speakers_location.Controls.Add(Me.Label40)
        Me.tab_speakers_location.Controls.Add(Me.Label35)
        Me.tab_speakers_location.Controls.Add(Me.Label36)
        Me.tab_speakers_location.Controls.Add(Me.Label34)
        Me.tab_speakers_location.Controls.Add(Me.Label31)
        Me.tab_speakers_location.Controls.Add(Me.Label32)
        Me.tab_speakers_location.Controls.Add(Me.Label33)
        Me.tab_speakers_location.Controls.Add(Me.Label30)
        Me.tab_speakers_location.Controls.Add(Me.Label4)
        Me.tab_speakers_location.Controls.Add(Me.Label3)
        Me.tab_speakers_location.Controls.Add(Me.Label2)
        Me.tab_speakers_location.Controls.Add(Me.Label1)
        Me.tab_speakers_location.Controls.Add(Me.panel_speakers_location)
        Me.tab_speakers_location.Location = New System.Drawing.Point(4, 19)
        Me.tab_speakers_location.Name = "tab_speakers_location"
        Me.tab_speakers_location.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_speakers_location.Size = New System.Drawing.Size(1173, 230)
        Me.tab_speakers_location.TabIndex = 0
        Me.tab_speakers_location.Text = "Location"
        Me.tab_speakers_location.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(1000, 13)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(24, 13)
        Me.Label41.TabIndex = 12
        Me.Label41.Text = "Opt"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(6, 6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(39, 23)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "New"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(111, 13)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(28, 13)
        Me.Label40.TabIndex = 12
        Me.Label40.Text = "Solo"
        Me.Label40.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(805, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 13)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "Delay (ms)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(737, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(51, 13)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "Gain (dB)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(438, 14)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 13)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "Model"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(674, 13)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Spin (X)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(602, 13)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 13)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "Incl (Y)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(529, 13)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 13)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Horiz (Z)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(145, 13)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(22, 13)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Inv"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(343, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Z"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(268, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Y"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(195, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "X"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(55, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "On"
        '
        'panel_speakers_location
        '
        Me.panel_speakers_location.AutoScroll = True
        Me.panel_speakers_location.Location = New System.Drawing.Point(0, 30)
        Me.panel_speakers_location.Name = "panel_speakers_location"
        Me.panel_speakers_location.Size = New System.Drawing.Size(1170, 196)
        Me.panel_speakers_location.TabIndex = 0
        '
        'tab_speakers_crossover
        '
        Me.tab_speakers_crossover.Controls.Add(Me.Label14)
        Me.tab_speakers_crossover.Controls.Add(Me.panel_speakers_crossover)
        Me.tab_speakers_crossover.Controls.Add(Me.Label15)
        Me.tab_speakers_crossover.Controls.Add(Me.Label16)
        Me.tab_speakers_crossover.Location = New System.Drawing.Point(4, 19)
        Me.tab_speakers_crossover.Name = "tab_speakers_crossover"
        Me.tab_speakers_crossover.Size = New System.Drawing.Size(1173, 230)
        Me.tab_speakers_crossover.TabIndex = 3
        Me.tab_speakers_crossover.Text = "Crossover"
        Me.tab_speakers_crossover.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(366, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 5194
        Me.Label14.Text = "Slope (dB/Oct)"
        '
        'panel_speakers_crossover
        '
        Me.panel_speakers_crossover.AutoScroll = True
        Me.panel_speakers_crossover.Location = New System.Drawing.Point(0, 33)
        Me.panel_speakers_crossover.Name = "panel_speakers_crossover"
        Me.panel_speakers_crossover.Size = New System.Drawing.Size(1173, 194)
        Me.panel_speakers_crossover.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(278, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 5192
        Me.Label15.Text = "Type"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(192, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 5193
        Me.Label16.Text = "x-Freq"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1192, 264)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Audiences"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.jTabAudiencias)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1186, 258)
        Me.Panel1.TabIndex = 0
        '
        'jTabAudiencias
        '
        Me.jTabAudiencias.Controls.Add(Me.tabAudiencesLocation)
        Me.jTabAudiencias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jTabAudiencias.ItemSize = New System.Drawing.Size(53, 15)
        Me.jTabAudiencias.Location = New System.Drawing.Point(0, 0)
        Me.jTabAudiencias.Name = "jTabAudiencias"
        Me.jTabAudiencias.SelectedIndex = 0
        Me.jTabAudiencias.Size = New System.Drawing.Size(1188, 258)
        Me.jTabAudiencias.TabIndex = 1
        '
        'tabAudiencesLocation
        '
        Me.tabAudiencesLocation.Controls.Add(Me.Label43)
        Me.tabAudiencesLocation.Controls.Add(Me.Label42)
        Me.tabAudiencesLocation.Controls.Add(Me.Label9)
        Me.tabAudiencesLocation.Controls.Add(Me.Label5)
        Me.tabAudiencesLocation.Controls.Add(Me.Label6)
        Me.tabAudiencesLocation.Controls.Add(Me.Label207)
        Me.tabAudiencesLocation.Controls.Add(Me.Label7)
        Me.tabAudiencesLocation.Controls.Add(Me.Label8)
        Me.tabAudiencesLocation.Controls.Add(Me.Label212)
        Me.tabAudiencesLocation.Controls.Add(Me.Label18)
        Me.tabAudiencesLocation.Controls.Add(Me.Label19)
        Me.tabAudiencesLocation.Controls.Add(Me.Label20)
        Me.tabAudiencesLocation.Controls.Add(Me.Button1)
        Me.tabAudiencesLocation.Controls.Add(Me.Label21)
        Me.tabAudiencesLocation.Controls.Add(Me.panel_audiences_location)
        Me.tabAudiencesLocation.Location = New System.Drawing.Point(4, 19)
        Me.tabAudiencesLocation.Name = "tabAudiencesLocation"
        Me.tabAudiencesLocation.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAudiencesLocation.Size = New System.Drawing.Size(1180, 235)
        Me.tabAudiencesLocation.TabIndex = 0
        Me.tabAudiencesLocation.Text = "Properties"
        Me.tabAudiencesLocation.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(454, 11)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(13, 13)
        Me.Label43.TabIndex = 2046
        Me.Label43.Text = "h"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(1000, 14)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(24, 13)
        Me.Label42.TabIndex = 2045
        Me.Label42.Text = "Opt"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(330, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 2044
        Me.Label9.Text = "Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(832, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 2043
        Me.Label5.Text = "Lock"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(638, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 2038
        Me.Label6.Text = "L"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(505, 11)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(37, 13)
        Me.Label207.TabIndex = 2039
        Me.Label207.Text = "Incl(Y)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(767, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 2042
        Me.Label7.Text = "Width 2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(699, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 2040
        Me.Label8.Text = "Width 1"
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(562, 11)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(47, 13)
        Me.Label212.TabIndex = 2041
        Me.Label212.Text = "Horiz (Z)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(245, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(17, 16)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Z"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Green
        Me.Label19.Location = New System.Drawing.Point(185, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 16)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "Y"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(120, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(17, 16)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "X"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(38, 23)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "New"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(45, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "On"
        '
        'panel_audiences_location
        '
        Me.panel_audiences_location.AutoScroll = True
        Me.panel_audiences_location.Location = New System.Drawing.Point(0, 30)
        Me.panel_audiences_location.Name = "panel_audiences_location"
        Me.panel_audiences_location.Size = New System.Drawing.Size(1177, 206)
        Me.panel_audiences_location.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1192, 264)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Mics"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1192, 264)
        Me.Panel2.TabIndex = 1
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1181, 261)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.panel_mics_location)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1173, 235)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Properties"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(291, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 16)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Z"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Green
        Me.Label11.Location = New System.Drawing.Point(214, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 16)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Y"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(133, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 16)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "X"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(3, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(41, 23)
        Me.Button3.TabIndex = 20
        Me.Button3.Text = "New"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(54, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "On"
        '
        'panel_mics_location
        '
        Me.panel_mics_location.AutoScroll = True
        Me.panel_mics_location.Location = New System.Drawing.Point(3, 31)
        Me.panel_mics_location.Name = "panel_mics_location"
        Me.panel_mics_location.Size = New System.Drawing.Size(1167, 200)
        Me.panel_mics_location.TabIndex = 5
        '
        'tabLayers
        '
        Me.tabLayers.Controls.Add(Me.Panel5)
        Me.tabLayers.Location = New System.Drawing.Point(4, 22)
        Me.tabLayers.Name = "tabLayers"
        Me.tabLayers.Size = New System.Drawing.Size(1192, 264)
        Me.tabLayers.TabIndex = 5
        Me.tabLayers.Text = "Layers"
        Me.tabLayers.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.jPanelDeLayers)
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(317, 206)
        Me.Panel5.TabIndex = 583
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label26.Location = New System.Drawing.Point(13, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "Layers"
        '
        'jPanelDeLayers
        '
        Me.jPanelDeLayers.AutoScroll = True
        Me.jPanelDeLayers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.jPanelDeLayers.Controls.Add(Me.Label39)
        Me.jPanelDeLayers.Controls.Add(Me.Label38)
        Me.jPanelDeLayers.Location = New System.Drawing.Point(13, 33)
        Me.jPanelDeLayers.Name = "jPanelDeLayers"
        Me.jPanelDeLayers.Size = New System.Drawing.Size(294, 217)
        Me.jPanelDeLayers.TabIndex = 0
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label39.Location = New System.Drawing.Point(66, 5)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 13)
        Me.Label39.TabIndex = 5200
        Me.Label39.Text = "Name"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label38.Location = New System.Drawing.Point(8, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(21, 13)
        Me.Label38.TabIndex = 5199
        Me.Label38.Text = "On"
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1192, 264)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Project"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CreateToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ConfigToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1214, 23)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "File"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ImportSketchupModelToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 19)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'ImportSketchupModelToolStripMenuItem
        '
        Me.ImportSketchupModelToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportSketchupModelToolStripMenuItem.Name = "ImportSketchupModelToolStripMenuItem"
        Me.ImportSketchupModelToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ImportSketchupModelToolStripMenuItem.Text = "Import Sketchup model"
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewLineArrayToolStripMenuItem, Me.FrequencyResponseToolStripMenuItem, Me.ToolStripMenuItem2, Me.ProjectAndReportToolStripMenuItem})
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        Me.CreateToolStripMenuItem.Size = New System.Drawing.Size(64, 19)
        Me.CreateToolStripMenuItem.Text = "Controls"
        '
        'NewLineArrayToolStripMenuItem
        '
        Me.NewLineArrayToolStripMenuItem.Name = "NewLineArrayToolStripMenuItem"
        Me.NewLineArrayToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewLineArrayToolStripMenuItem.Text = "New line array"
        '
        'FrequencyResponseToolStripMenuItem
        '
        Me.FrequencyResponseToolStripMenuItem.Name = "FrequencyResponseToolStripMenuItem"
        Me.FrequencyResponseToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.FrequencyResponseToolStripMenuItem.Text = "Frequency response"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItem2.Text = "Delete Line Array"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WireframeEditorToolStripMenuItem, Me.XToolStripMenuItem, Me.TextureEditorToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 19)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'WireframeEditorToolStripMenuItem
        '
        Me.WireframeEditorToolStripMenuItem.Name = "WireframeEditorToolStripMenuItem"
        Me.WireframeEditorToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.WireframeEditorToolStripMenuItem.Text = "Wireframe editor"
        '
        'XToolStripMenuItem
        '
        Me.XToolStripMenuItem.Name = "XToolStripMenuItem"
        Me.XToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.XToolStripMenuItem.Text = "Import image"
        '
        'TextureEditorToolStripMenuItem
        '
        Me.TextureEditorToolStripMenuItem.Name = "TextureEditorToolStripMenuItem"
        Me.TextureEditorToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.TextureEditorToolStripMenuItem.Text = "Image editor"
        '
        'ConfigToolStripMenuItem
        '
        Me.ConfigToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SPLColorsToolStripMenuItem, Me.PreferencesToolStripMenuItem, Me.AirAttenuationToolStripMenuItem, Me.ProbesToolStripMenuItem, Me.ShortcutsToolStripMenuItem})
        Me.ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        Me.ConfigToolStripMenuItem.Size = New System.Drawing.Size(55, 19)
        Me.ConfigToolStripMenuItem.Text = "Config"
        '
        'SPLColorsToolStripMenuItem
        '
        Me.SPLColorsToolStripMenuItem.Name = "SPLColorsToolStripMenuItem"
        Me.SPLColorsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SPLColorsToolStripMenuItem.Text = "SPL Color Scale"
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.PreferencesToolStripMenuItem.Text = "Preferences"
        '
        'AirAttenuationToolStripMenuItem
        '
        Me.AirAttenuationToolStripMenuItem.Name = "AirAttenuationToolStripMenuItem"
        Me.AirAttenuationToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AirAttenuationToolStripMenuItem.Text = "Air attenuation"
        '
        'ProbesToolStripMenuItem
        '
        Me.ProbesToolStripMenuItem.Name = "ProbesToolStripMenuItem"
        Me.ProbesToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ProbesToolStripMenuItem.Text = "Probes"
        '
        'ShortcutsToolStripMenuItem
        '
        Me.ShortcutsToolStripMenuItem.Name = "ShortcutsToolStripMenuItem"
        Me.ShortcutsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ShortcutsToolStripMenuItem.Text = "Shortcuts"
        '
        'AbreProyectoDirect
        '
        Me.AbreProyectoDirect.FileName = "OpenFileDialog1"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 23)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LinkLabel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1214, 665)
        Me.SplitContainer1.SplitterDistance = 252
        Me.SplitContainer1.TabIndex = 18
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(89, 3)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(10, 13)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "-"
        Me.LinkLabel1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(105, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(27, 21)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.tabControles)
        Me.SplitContainer2.Size = New System.Drawing.Size(958, 665)
        Me.SplitContainer2.SplitterDistance = 414
        Me.SplitContainer2.TabIndex = 1
        '
        'tabControles
        '
        Me.tabControles.Controls.Add(Me.Speakers_tab)
        Me.tabControles.Controls.Add(Me.Audiences_tab)
        Me.tabControles.Controls.Add(Me.Mics_tab)
        Me.tabControles.Controls.Add(Me.tabSideView)
        Me.tabControles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControles.Location = New System.Drawing.Point(0, 0)
        Me.tabControles.Name = "tabControles"
        Me.tabControles.SelectedIndex = 0
        Me.tabControles.Size = New System.Drawing.Size(958, 247)
        Me.tabControles.TabIndex = 0
        '
        'Speakers_tab
        '
        Me.Speakers_tab.BackColor = System.Drawing.SystemColors.Control
        Me.Speakers_tab.Location = New System.Drawing.Point(4, 22)
        Me.Speakers_tab.Name = "Speakers_tab"
        Me.Speakers_tab.Padding = New System.Windows.Forms.Padding(3)
        Me.Speakers_tab.Size = New System.Drawing.Size(950, 221)
        Me.Speakers_tab.TabIndex = 1
        Me.Speakers_tab.Text = "Speakers"
        '
        'Audiences_tab
        '
        Me.Audiences_tab.BackColor = System.Drawing.SystemColors.Control
        Me.Audiences_tab.Location = New System.Drawing.Point(4, 22)
        Me.Audiences_tab.Name = "Audiences_tab"
        Me.Audiences_tab.Size = New System.Drawing.Size(950, 221)
        Me.Audiences_tab.TabIndex = 2
        Me.Audiences_tab.Text = "Audiences"
        '
        'Mics_tab
        '
        Me.Mics_tab.BackColor = System.Drawing.SystemColors.Control
        Me.Mics_tab.Location = New System.Drawing.Point(4, 22)
        Me.Mics_tab.Name = "Mics_tab"
        Me.Mics_tab.Size = New System.Drawing.Size(950, 221)
        Me.Mics_tab.TabIndex = 3
        Me.Mics_tab.Text = "Mics"
        '
        'tabSideView
        '
        Me.tabSideView.Location = New System.Drawing.Point(4, 22)
        Me.tabSideView.Name = "tabSideView"
        Me.tabSideView.Size = New System.Drawing.Size(950, 221)
        Me.tabSideView.TabIndex = 4
        Me.tabSideView.Text = "SideView"
        Me.tabSideView.UseVisualStyleBackColor = True
        '
        'ProjectAndReportToolStripMenuItem
        '
        Me.ProjectAndReportToolStripMenuItem.Name = "ProjectAndReportToolStripMenuItem"
        Me.ProjectAndReportToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ProjectAndReportToolStripMenuItem.Text = "Project and Report"
        '
        'direct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1214, 688)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximumSize = New System.Drawing.Size(5000, 5000)
        Me.MinimumSize = New System.Drawing.Size(1230, 726)
        Me.Name = "direct"
        Me.Text = "Direct"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.panelSpeakers.ResumeLayout(False)
        Me.TabControlspeakers.ResumeLayout(False)
        Me.tab_speakers_location.ResumeLayout(False)
        Me.tab_speakers_location.PerformLayout()
        Me.tab_speakers_crossover.ResumeLayout(False)
        Me.tab_speakers_crossover.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.jTabAudiencias.ResumeLayout(False)
        Me.tabAudiencesLocation.ResumeLayout(False)
        Me.tabAudiencesLocation.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.tabLayers.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.jPanelDeLayers.ResumeLayout(False)
        Me.jPanelDeLayers.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.tabControles.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
