<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_Speaker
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
        Me.components = New System.ComponentModel.Container()
        Me.jX = New System.Windows.Forms.NumericUpDown()
        Me.jY = New System.Windows.Forms.NumericUpDown()
        Me.jZ = New System.Windows.Forms.NumericUpDown()
        Me.jrotacion_X = New System.Windows.Forms.NumericUpDown()
        Me.jrotacion_Y = New System.Windows.Forms.NumericUpDown()
        Me.jrotacion_Z = New System.Windows.Forms.NumericUpDown()
        Me.jOn = New System.Windows.Forms.CheckBox()
        Me.jSet = New System.Windows.Forms.Button()
        Me.jlabel_para_rotacion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.jGain = New System.Windows.Forms.NumericUpDown()
        Me.jMute = New System.Windows.Forms.Button()
        Me.jPolaridad = New System.Windows.Forms.Button()
        Me.jDelay = New System.Windows.Forms.NumericUpDown()
        Me.jlabel_para_process = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label362 = New System.Windows.Forms.Label()
        Me.jCrossover_pendiente = New System.Windows.Forms.ComboBox()
        Me.jCrossover_tipo = New System.Windows.Forms.ComboBox()
        Me.jCrossover_frec = New System.Windows.Forms.NumericUpDown()
        Me.jCrossover_global_local = New System.Windows.Forms.ComboBox()
        Me.jCrossover_On = New System.Windows.Forms.CheckBox()
        Me.jLabel_para_crossover = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.jModel = New System.Windows.Forms.ComboBox()
        Me.jLabel_para_modelo = New System.Windows.Forms.Label()
        Me.panelubicacion = New System.Windows.Forms.Panel()
        Me.jLayer = New System.Windows.Forms.ComboBox()
        Me.jSelect = New System.Windows.Forms.Button()
        Me.menuContextual1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToMultipleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MirrorToXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MirrorToYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FineAdjustementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModelWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.jSolo = New System.Windows.Forms.Button()
        Me.jLocate = New System.Windows.Forms.Button()
        Me.panelprocess = New System.Windows.Forms.Panel()
        Me.panelrotacion = New System.Windows.Forms.Panel()
        Me.panelcrossover = New System.Windows.Forms.Panel()
        Me.panelmodelo = New System.Windows.Forms.Panel()
        Me.panelactions = New System.Windows.Forms.Panel()
        Me.jLabel_para_actions = New System.Windows.Forms.Label()
        Me.jPanelFlotante = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jrotacion_X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jrotacion_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jrotacion_Z, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jCrossover_frec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelubicacion.SuspendLayout()
        Me.menuContextual1.SuspendLayout()
        Me.panelprocess.SuspendLayout()
        Me.panelrotacion.SuspendLayout()
        Me.panelcrossover.SuspendLayout()
        Me.panelmodelo.SuspendLayout()
        Me.panelactions.SuspendLayout()
        Me.jPanelFlotante.SuspendLayout()
        Me.SuspendLayout()
        '
        'jX
        '
        Me.jX.DecimalPlaces = 2
        Me.jX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jX.Location = New System.Drawing.Point(175, 4)
        Me.jX.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jX.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jX.Name = "jX"
        Me.jX.Size = New System.Drawing.Size(67, 22)
        Me.jX.TabIndex = 0
        '
        'jY
        '
        Me.jY.DecimalPlaces = 2
        Me.jY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jY.Location = New System.Drawing.Point(248, 4)
        Me.jY.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jY.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jY.Name = "jY"
        Me.jY.Size = New System.Drawing.Size(67, 22)
        Me.jY.TabIndex = 1
        '
        'jZ
        '
        Me.jZ.DecimalPlaces = 2
        Me.jZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jZ.Location = New System.Drawing.Point(321, 4)
        Me.jZ.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jZ.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jZ.Name = "jZ"
        Me.jZ.Size = New System.Drawing.Size(67, 22)
        Me.jZ.TabIndex = 2
        '
        'jrotacion_X
        '
        Me.jrotacion_X.DecimalPlaces = 1
        Me.jrotacion_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jrotacion_X.Location = New System.Drawing.Point(642, 5)
        Me.jrotacion_X.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jrotacion_X.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jrotacion_X.Name = "jrotacion_X"
        Me.jrotacion_X.Size = New System.Drawing.Size(67, 22)
        Me.jrotacion_X.TabIndex = 5
        '
        'jrotacion_Y
        '
        Me.jrotacion_Y.DecimalPlaces = 1
        Me.jrotacion_Y.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jrotacion_Y.Location = New System.Drawing.Point(569, 5)
        Me.jrotacion_Y.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jrotacion_Y.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jrotacion_Y.Name = "jrotacion_Y"
        Me.jrotacion_Y.Size = New System.Drawing.Size(67, 22)
        Me.jrotacion_Y.TabIndex = 4
        '
        'jrotacion_Z
        '
        Me.jrotacion_Z.DecimalPlaces = 1
        Me.jrotacion_Z.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jrotacion_Z.Location = New System.Drawing.Point(496, 5)
        Me.jrotacion_Z.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jrotacion_Z.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jrotacion_Z.Name = "jrotacion_Z"
        Me.jrotacion_Z.Size = New System.Drawing.Size(67, 22)
        Me.jrotacion_Z.TabIndex = 3
        '
        'jOn
        '
        Me.jOn.AutoSize = True
        Me.jOn.Location = New System.Drawing.Point(60, 7)
        Me.jOn.Name = "jOn"
        Me.jOn.Size = New System.Drawing.Size(15, 14)
        Me.jOn.TabIndex = 6
        Me.jOn.UseVisualStyleBackColor = True
        '
        'jSet
        '
        Me.jSet.Location = New System.Drawing.Point(3, 3)
        Me.jSet.Name = "jSet"
        Me.jSet.Size = New System.Drawing.Size(45, 22)
        Me.jSet.TabIndex = 7
        Me.jSet.Text = "1"
        Me.jSet.UseVisualStyleBackColor = True
        '
        'jlabel_para_rotacion
        '
        Me.jlabel_para_rotacion.AutoSize = True
        Me.jlabel_para_rotacion.Location = New System.Drawing.Point(3, 8)
        Me.jlabel_para_rotacion.Name = "jlabel_para_rotacion"
        Me.jlabel_para_rotacion.Size = New System.Drawing.Size(13, 13)
        Me.jlabel_para_rotacion.TabIndex = 8
        Me.jlabel_para_rotacion.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(455, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "rotacion"
        '
        'jGain
        '
        Me.jGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jGain.Location = New System.Drawing.Point(715, 6)
        Me.jGain.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jGain.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jGain.Name = "jGain"
        Me.jGain.Size = New System.Drawing.Size(54, 22)
        Me.jGain.TabIndex = 10
        '
        'jMute
        '
        Me.jMute.Location = New System.Drawing.Point(112, 3)
        Me.jMute.Name = "jMute"
        Me.jMute.Size = New System.Drawing.Size(25, 22)
        Me.jMute.TabIndex = 11
        Me.jMute.Text = "M"
        Me.jMute.UseVisualStyleBackColor = True
        '
        'jPolaridad
        '
        Me.jPolaridad.Location = New System.Drawing.Point(143, 3)
        Me.jPolaridad.Name = "jPolaridad"
        Me.jPolaridad.Size = New System.Drawing.Size(26, 22)
        Me.jPolaridad.TabIndex = 12
        Me.jPolaridad.Text = "I"
        Me.jPolaridad.UseVisualStyleBackColor = True
        '
        'jDelay
        '
        Me.jDelay.DecimalPlaces = 2
        Me.jDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jDelay.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.jDelay.Location = New System.Drawing.Point(776, 6)
        Me.jDelay.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.jDelay.Minimum = New Decimal(New Integer() {100000000, 0, 0, -2147483648})
        Me.jDelay.Name = "jDelay"
        Me.jDelay.Size = New System.Drawing.Size(71, 22)
        Me.jDelay.TabIndex = 13
        '
        'jlabel_para_process
        '
        Me.jlabel_para_process.AutoSize = True
        Me.jlabel_para_process.Location = New System.Drawing.Point(3, 9)
        Me.jlabel_para_process.Name = "jlabel_para_process"
        Me.jlabel_para_process.Size = New System.Drawing.Size(13, 13)
        Me.jlabel_para_process.TabIndex = 14
        Me.jlabel_para_process.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(104, 174)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "xover"
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.ForeColor = System.Drawing.Color.Green
        Me.Label288.Location = New System.Drawing.Point(352, 174)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(78, 13)
        Me.Label288.TabIndex = 5193
        Me.Label288.Text = "Slope (dB/Oct)"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.ForeColor = System.Drawing.Color.Green
        Me.Label289.Location = New System.Drawing.Point(270, 174)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(31, 13)
        Me.Label289.TabIndex = 5191
        Me.Label289.Text = "Type"
        '
        'Label362
        '
        Me.Label362.AutoSize = True
        Me.Label362.ForeColor = System.Drawing.Color.Green
        Me.Label362.Location = New System.Drawing.Point(178, 174)
        Me.Label362.Name = "Label362"
        Me.Label362.Size = New System.Drawing.Size(36, 13)
        Me.Label362.TabIndex = 5192
        Me.Label362.Text = "x-Freq"
        '
        'jCrossover_pendiente
        '
        Me.jCrossover_pendiente.Enabled = False
        Me.jCrossover_pendiente.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jCrossover_pendiente.FormattingEnabled = True
        Me.jCrossover_pendiente.Items.AddRange(New Object() {"6", "12", "18", "24"})
        Me.jCrossover_pendiente.Location = New System.Drawing.Point(356, 3)
        Me.jCrossover_pendiente.Name = "jCrossover_pendiente"
        Me.jCrossover_pendiente.Size = New System.Drawing.Size(80, 23)
        Me.jCrossover_pendiente.TabIndex = 5190
        Me.jCrossover_pendiente.Tag = "1"
        Me.jCrossover_pendiente.Text = "24"
        '
        'jCrossover_tipo
        '
        Me.jCrossover_tipo.Enabled = False
        Me.jCrossover_tipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jCrossover_tipo.FormattingEnabled = True
        Me.jCrossover_tipo.Items.AddRange(New Object() {"Linkwitz-Riley", "Butterworth"})
        Me.jCrossover_tipo.Location = New System.Drawing.Point(245, 3)
        Me.jCrossover_tipo.Name = "jCrossover_tipo"
        Me.jCrossover_tipo.Size = New System.Drawing.Size(105, 23)
        Me.jCrossover_tipo.TabIndex = 5189
        Me.jCrossover_tipo.Tag = "1"
        Me.jCrossover_tipo.Text = "Linkwitz-Riley"
        '
        'jCrossover_frec
        '
        Me.jCrossover_frec.BackColor = System.Drawing.SystemColors.Window
        Me.jCrossover_frec.Enabled = False
        Me.jCrossover_frec.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.jCrossover_frec.ForeColor = System.Drawing.Color.Black
        Me.jCrossover_frec.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.jCrossover_frec.Location = New System.Drawing.Point(175, 3)
        Me.jCrossover_frec.Maximum = New Decimal(New Integer() {9000, 0, 0, 0})
        Me.jCrossover_frec.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.jCrossover_frec.Name = "jCrossover_frec"
        Me.jCrossover_frec.Size = New System.Drawing.Size(64, 26)
        Me.jCrossover_frec.TabIndex = 5188
        Me.jCrossover_frec.Tag = "1"
        Me.jCrossover_frec.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'jCrossover_global_local
        '
        Me.jCrossover_global_local.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jCrossover_global_local.FormattingEnabled = True
        Me.jCrossover_global_local.Items.AddRange(New Object() {"Global", "Local"})
        Me.jCrossover_global_local.Location = New System.Drawing.Point(81, 3)
        Me.jCrossover_global_local.Name = "jCrossover_global_local"
        Me.jCrossover_global_local.Size = New System.Drawing.Size(88, 23)
        Me.jCrossover_global_local.TabIndex = 5186
        Me.jCrossover_global_local.Tag = "1"
        Me.jCrossover_global_local.Text = "Global"
        '
        'jCrossover_On
        '
        Me.jCrossover_On.AutoSize = True
        Me.jCrossover_On.Checked = True
        Me.jCrossover_On.CheckState = System.Windows.Forms.CheckState.Checked
        Me.jCrossover_On.Location = New System.Drawing.Point(35, 3)
        Me.jCrossover_On.Name = "jCrossover_On"
        Me.jCrossover_On.Size = New System.Drawing.Size(40, 17)
        Me.jCrossover_On.TabIndex = 5187
        Me.jCrossover_On.Tag = "1"
        Me.jCrossover_On.Text = "On"
        Me.jCrossover_On.UseVisualStyleBackColor = True
        '
        'jLabel_para_crossover
        '
        Me.jLabel_para_crossover.AutoSize = True
        Me.jLabel_para_crossover.Location = New System.Drawing.Point(3, 3)
        Me.jLabel_para_crossover.Name = "jLabel_para_crossover"
        Me.jLabel_para_crossover.Size = New System.Drawing.Size(13, 13)
        Me.jLabel_para_crossover.TabIndex = 5194
        Me.jLabel_para_crossover.Text = "1"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(80, 94)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 13)
        Me.Label17.TabIndex = 5197
        Me.Label17.Text = "Polarity"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(205, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 5196
        Me.Label9.Text = "Delay (ms)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(133, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 5195
        Me.Label8.Text = "Gain (dB)"
        '
        'jModel
        '
        Me.jModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jModel.FormattingEnabled = True
        Me.jModel.Location = New System.Drawing.Point(394, 4)
        Me.jModel.Name = "jModel"
        Me.jModel.Size = New System.Drawing.Size(96, 23)
        Me.jModel.TabIndex = 5198
        Me.jModel.Tag = "1"
        '
        'jLabel_para_modelo
        '
        Me.jLabel_para_modelo.AutoSize = True
        Me.jLabel_para_modelo.Location = New System.Drawing.Point(3, 9)
        Me.jLabel_para_modelo.Name = "jLabel_para_modelo"
        Me.jLabel_para_modelo.Size = New System.Drawing.Size(13, 13)
        Me.jLabel_para_modelo.TabIndex = 5199
        Me.jLabel_para_modelo.Text = "1"
        '
        'panelubicacion
        '
        Me.panelubicacion.BackColor = System.Drawing.Color.Maroon
        Me.panelubicacion.Controls.Add(Me.jLayer)
        Me.panelubicacion.Controls.Add(Me.jSelect)
        Me.panelubicacion.Controls.Add(Me.jSolo)
        Me.panelubicacion.Controls.Add(Me.jGain)
        Me.panelubicacion.Controls.Add(Me.jDelay)
        Me.panelubicacion.Controls.Add(Me.jrotacion_Z)
        Me.panelubicacion.Controls.Add(Me.jrotacion_Y)
        Me.panelubicacion.Controls.Add(Me.jMute)
        Me.panelubicacion.Controls.Add(Me.jrotacion_X)
        Me.panelubicacion.Controls.Add(Me.jModel)
        Me.panelubicacion.Controls.Add(Me.jPolaridad)
        Me.panelubicacion.Controls.Add(Me.jSet)
        Me.panelubicacion.Controls.Add(Me.jX)
        Me.panelubicacion.Controls.Add(Me.jY)
        Me.panelubicacion.Controls.Add(Me.jZ)
        Me.panelubicacion.Controls.Add(Me.jOn)
        Me.panelubicacion.Location = New System.Drawing.Point(10, 267)
        Me.panelubicacion.Name = "panelubicacion"
        Me.panelubicacion.Size = New System.Drawing.Size(983, 30)
        Me.panelubicacion.TabIndex = 5200
        '
        'jLayer
        '
        Me.jLayer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jLayer.FormattingEnabled = True
        Me.jLayer.Location = New System.Drawing.Point(853, 6)
        Me.jLayer.Name = "jLayer"
        Me.jLayer.Size = New System.Drawing.Size(90, 23)
        Me.jLayer.TabIndex = 5207
        Me.jLayer.Tag = "1"
        '
        'jSelect
        '
        Me.jSelect.ContextMenuStrip = Me.menuContextual1
        Me.jSelect.Location = New System.Drawing.Point(949, 6)
        Me.jSelect.Name = "jSelect"
        Me.jSelect.Size = New System.Drawing.Size(31, 22)
        Me.jSelect.TabIndex = 5207
        Me.jSelect.UseVisualStyleBackColor = True
        '
        'menuContextual1
        '
        Me.menuContextual1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.PasteToMultipleToolStripMenuItem, Me.ResetToolStripMenuItem, Me.LocateToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.MoveUpToolStripMenuItem, Me.MoveDownToolStripMenuItem, Me.MirrorToXToolStripMenuItem, Me.MirrorToYToolStripMenuItem, Me.FineAdjustementToolStripMenuItem, Me.ModelWebsiteToolStripMenuItem})
        Me.menuContextual1.Name = "menuContextual1"
        Me.menuContextual1.Size = New System.Drawing.Size(164, 268)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItem1.Text = "Copy"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItem2.Text = "Paste"
        '
        'PasteToMultipleToolStripMenuItem
        '
        Me.PasteToMultipleToolStripMenuItem.Name = "PasteToMultipleToolStripMenuItem"
        Me.PasteToMultipleToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.PasteToMultipleToolStripMenuItem.Text = "Paste to multiple"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ResetToolStripMenuItem.Text = "Reset"
        '
        'LocateToolStripMenuItem
        '
        Me.LocateToolStripMenuItem.Name = "LocateToolStripMenuItem"
        Me.LocateToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.LocateToolStripMenuItem.Text = "Locate"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'MoveUpToolStripMenuItem
        '
        Me.MoveUpToolStripMenuItem.Name = "MoveUpToolStripMenuItem"
        Me.MoveUpToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MoveUpToolStripMenuItem.Text = "Move Up"
        '
        'MoveDownToolStripMenuItem
        '
        Me.MoveDownToolStripMenuItem.Name = "MoveDownToolStripMenuItem"
        Me.MoveDownToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MoveDownToolStripMenuItem.Text = "Move Down"
        '
        'MirrorToXToolStripMenuItem
        '
        Me.MirrorToXToolStripMenuItem.Name = "MirrorToXToolStripMenuItem"
        Me.MirrorToXToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MirrorToXToolStripMenuItem.Text = "Mirror across X"
        '
        'MirrorToYToolStripMenuItem
        '
        Me.MirrorToYToolStripMenuItem.Name = "MirrorToYToolStripMenuItem"
        Me.MirrorToYToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MirrorToYToolStripMenuItem.Text = "Mirror across Y"
        '
        'FineAdjustementToolStripMenuItem
        '
        Me.FineAdjustementToolStripMenuItem.Name = "FineAdjustementToolStripMenuItem"
        Me.FineAdjustementToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.FineAdjustementToolStripMenuItem.Text = "Fine adjustment"
        '
        'ModelWebsiteToolStripMenuItem
        '
        Me.ModelWebsiteToolStripMenuItem.Name = "ModelWebsiteToolStripMenuItem"
        Me.ModelWebsiteToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ModelWebsiteToolStripMenuItem.Text = "Model info"
        '
        'jSolo
        '
        Me.jSolo.Location = New System.Drawing.Point(81, 3)
        Me.jSolo.Name = "jSolo"
        Me.jSolo.Size = New System.Drawing.Size(25, 22)
        Me.jSolo.TabIndex = 5206
        Me.jSolo.Text = "S"
        Me.jSolo.UseVisualStyleBackColor = True
        '
        'jLocate
        '
        Me.jLocate.Location = New System.Drawing.Point(997, 169)
        Me.jLocate.Name = "jLocate"
        Me.jLocate.Size = New System.Drawing.Size(31, 22)
        Me.jLocate.TabIndex = 5206
        Me.jLocate.Text = "L"
        Me.jLocate.UseVisualStyleBackColor = True
        '
        'panelprocess
        '
        Me.panelprocess.Controls.Add(Me.jlabel_para_process)
        Me.panelprocess.Location = New System.Drawing.Point(707, 118)
        Me.panelprocess.Name = "panelprocess"
        Me.panelprocess.Size = New System.Drawing.Size(268, 31)
        Me.panelprocess.TabIndex = 5201
        '
        'panelrotacion
        '
        Me.panelrotacion.Controls.Add(Me.jlabel_para_rotacion)
        Me.panelrotacion.Location = New System.Drawing.Point(38, 121)
        Me.panelrotacion.Name = "panelrotacion"
        Me.panelrotacion.Size = New System.Drawing.Size(254, 28)
        Me.panelrotacion.TabIndex = 5202
        '
        'panelcrossover
        '
        Me.panelcrossover.Controls.Add(Me.jCrossover_frec)
        Me.panelcrossover.Controls.Add(Me.jCrossover_On)
        Me.panelcrossover.Controls.Add(Me.jCrossover_global_local)
        Me.panelcrossover.Controls.Add(Me.jCrossover_tipo)
        Me.panelcrossover.Controls.Add(Me.jCrossover_pendiente)
        Me.panelcrossover.Controls.Add(Me.jLabel_para_crossover)
        Me.panelcrossover.Location = New System.Drawing.Point(625, 213)
        Me.panelcrossover.Name = "panelcrossover"
        Me.panelcrossover.Size = New System.Drawing.Size(447, 30)
        Me.panelcrossover.TabIndex = 5203
        '
        'panelmodelo
        '
        Me.panelmodelo.Controls.Add(Me.jLabel_para_modelo)
        Me.panelmodelo.Location = New System.Drawing.Point(481, 154)
        Me.panelmodelo.Name = "panelmodelo"
        Me.panelmodelo.Size = New System.Drawing.Size(213, 33)
        Me.panelmodelo.TabIndex = 5204
        '
        'panelactions
        '
        Me.panelactions.Controls.Add(Me.jLabel_para_actions)
        Me.panelactions.Location = New System.Drawing.Point(38, 210)
        Me.panelactions.Name = "panelactions"
        Me.panelactions.Size = New System.Drawing.Size(425, 29)
        Me.panelactions.TabIndex = 5205
        '
        'jLabel_para_actions
        '
        Me.jLabel_para_actions.AutoSize = True
        Me.jLabel_para_actions.Location = New System.Drawing.Point(6, 8)
        Me.jLabel_para_actions.Name = "jLabel_para_actions"
        Me.jLabel_para_actions.Size = New System.Drawing.Size(13, 13)
        Me.jLabel_para_actions.TabIndex = 5199
        Me.jLabel_para_actions.Text = "1"
        '
        'jPanelFlotante
        '
        Me.jPanelFlotante.Controls.Add(Me.Label35)
        Me.jPanelFlotante.Controls.Add(Me.Label40)
        Me.jPanelFlotante.Controls.Add(Me.Label36)
        Me.jPanelFlotante.Controls.Add(Me.Label34)
        Me.jPanelFlotante.Controls.Add(Me.Label31)
        Me.jPanelFlotante.Controls.Add(Me.Label30)
        Me.jPanelFlotante.Controls.Add(Me.Label32)
        Me.jPanelFlotante.Controls.Add(Me.Label4)
        Me.jPanelFlotante.Controls.Add(Me.Label33)
        Me.jPanelFlotante.Controls.Add(Me.Label3)
        Me.jPanelFlotante.Controls.Add(Me.Label5)
        Me.jPanelFlotante.Controls.Add(Me.Label6)
        Me.jPanelFlotante.Location = New System.Drawing.Point(13, 319)
        Me.jPanelFlotante.Name = "jPanelFlotante"
        Me.jPanelFlotante.Size = New System.Drawing.Size(940, 95)
        Me.jPanelFlotante.TabIndex = 5206
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(802, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 13)
        Me.Label35.TabIndex = 5211
        Me.Label35.Text = "Delay (ms)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(110, 10)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(28, 13)
        Me.Label40.TabIndex = 19
        Me.Label40.Text = "Solo"
        Me.Label40.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(737, 10)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(51, 13)
        Me.Label36.TabIndex = 5210
        Me.Label36.Text = "Gain (dB)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(437, 11)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 13)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "Model"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(671, 10)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 5209
        Me.Label31.Text = "Spin (X)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(144, 10)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(22, 13)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "Inv"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(599, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 13)
        Me.Label32.TabIndex = 5208
        Me.Label32.Text = "Incl (Y)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(342, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Z"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(526, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 13)
        Me.Label33.TabIndex = 5207
        Me.Label33.Text = "Horiz (Z)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(267, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Y"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(194, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "X"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(54, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "On"
        '
        'Control_Speaker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.jPanelFlotante)
        Me.Controls.Add(Me.panelmodelo)
        Me.Controls.Add(Me.panelactions)
        Me.Controls.Add(Me.panelcrossover)
        Me.Controls.Add(Me.jLocate)
        Me.Controls.Add(Me.panelrotacion)
        Me.Controls.Add(Me.panelprocess)
        Me.Controls.Add(Me.panelubicacion)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label288)
        Me.Controls.Add(Me.Label289)
        Me.Controls.Add(Me.Label362)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Control_Speaker"
        Me.Size = New System.Drawing.Size(1151, 432)
        CType(Me.jX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jrotacion_X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jrotacion_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jrotacion_Z, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jCrossover_frec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelubicacion.ResumeLayout(False)
        Me.panelubicacion.PerformLayout()
        Me.menuContextual1.ResumeLayout(False)
        Me.panelprocess.ResumeLayout(False)
        Me.panelprocess.PerformLayout()
        Me.panelrotacion.ResumeLayout(False)
        Me.panelrotacion.PerformLayout()
        Me.panelcrossover.ResumeLayout(False)
        Me.panelcrossover.PerformLayout()
        Me.panelmodelo.ResumeLayout(False)
        Me.panelmodelo.PerformLayout()
        Me.panelactions.ResumeLayout(False)
        Me.panelactions.PerformLayout()
        Me.jPanelFlotante.ResumeLayout(False)
        Me.jPanelFlotante.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents jX As System.Windows.Forms.NumericUpDown
    Friend WithEvents jY As System.Windows.Forms.NumericUpDown
    Friend WithEvents jZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents jrotacion_X As System.Windows.Forms.NumericUpDown
    Friend WithEvents jrotacion_Y As System.Windows.Forms.NumericUpDown
    Friend WithEvents jrotacion_Z As System.Windows.Forms.NumericUpDown
    Friend WithEvents jOn As System.Windows.Forms.CheckBox
    Friend WithEvents jSet As System.Windows.Forms.Button
    Friend WithEvents jlabel_para_rotacion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jGain As System.Windows.Forms.NumericUpDown
    Friend WithEvents jMute As System.Windows.Forms.Button
    Friend WithEvents jPolaridad As System.Windows.Forms.Button
    Friend WithEvents jDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents jlabel_para_process As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label288 As System.Windows.Forms.Label
    Friend WithEvents Label289 As System.Windows.Forms.Label
    Friend WithEvents Label362 As System.Windows.Forms.Label
    Friend WithEvents jCrossover_pendiente As System.Windows.Forms.ComboBox
    Friend WithEvents jCrossover_tipo As System.Windows.Forms.ComboBox
    Friend WithEvents jCrossover_frec As System.Windows.Forms.NumericUpDown
    Friend WithEvents jCrossover_global_local As System.Windows.Forms.ComboBox
    Friend WithEvents jCrossover_On As System.Windows.Forms.CheckBox
    Friend WithEvents jLabel_para_crossover As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents jModel As System.Windows.Forms.ComboBox
    Friend WithEvents jLabel_para_modelo As System.Windows.Forms.Label
    Friend WithEvents panelubicacion As System.Windows.Forms.Panel
    Friend WithEvents panelprocess As System.Windows.Forms.Panel
    Friend WithEvents panelrotacion As System.Windows.Forms.Panel
    Friend WithEvents panelcrossover As System.Windows.Forms.Panel
    Friend WithEvents panelmodelo As System.Windows.Forms.Panel
    Friend WithEvents panelactions As System.Windows.Forms.Panel
    Friend WithEvents jLocate As System.Windows.Forms.Button
    Friend WithEvents jLabel_para_actions As System.Windows.Forms.Label
    Friend WithEvents jSolo As System.Windows.Forms.Button
    Friend WithEvents jSelect As System.Windows.Forms.Button
    Friend WithEvents menuContextual1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToMultipleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents jPanelFlotante As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents jLayer As System.Windows.Forms.ComboBox
    Friend WithEvents LocateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MirrorToXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MirrorToYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FineAdjustementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModelWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
