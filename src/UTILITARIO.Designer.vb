Partial Class UTILITARIO
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UTILITARIO))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.info_7_meas_date = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.info_6_measurement_by = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.info_1_clfautor = New System.Windows.Forms.TextBox()
        Me.info_4_website = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.info_5_manufacturer = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.info_3_model_name = New System.Windows.Forms.TextBox()
        Me.info_2_model_description = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.b59 = New System.Windows.Forms.TextBox()
        Me.b58 = New System.Windows.Forms.TextBox()
        Me.b57 = New System.Windows.Forms.TextBox()
        Me.b56 = New System.Windows.Forms.TextBox()
        Me.b55 = New System.Windows.Forms.TextBox()
        Me.b54 = New System.Windows.Forms.TextBox()
        Me.b53 = New System.Windows.Forms.TextBox()
        Me.b52 = New System.Windows.Forms.TextBox()
        Me.b51 = New System.Windows.Forms.TextBox()
        Me.b50 = New System.Windows.Forms.TextBox()
        Me.b49 = New System.Windows.Forms.TextBox()
        Me.a40 = New System.Windows.Forms.TextBox()
        Me.a39 = New System.Windows.Forms.TextBox()
        Me.a38 = New System.Windows.Forms.TextBox()
        Me.a37 = New System.Windows.Forms.TextBox()
        Me.a36 = New System.Windows.Forms.TextBox()
        Me.a35 = New System.Windows.Forms.TextBox()
        Me.a34 = New System.Windows.Forms.TextBox()
        Me.a33 = New System.Windows.Forms.TextBox()
        Me.a32 = New System.Windows.Forms.TextBox()
        Me.a31 = New System.Windows.Forms.TextBox()
        Me.a30 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.guardaPolares = New System.Windows.Forms.SaveFileDialog()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Location = New System.Drawing.Point(3, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(829, 453)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button20)
        Me.TabPage1.Controls.Add(Me.Button19)
        Me.TabPage1.Controls.Add(Me.Button18)
        Me.TabPage1.Controls.Add(Me.Button17)
        Me.TabPage1.Controls.Add(Me.NumericUpDown3)
        Me.TabPage1.Controls.Add(Me.Button16)
        Me.TabPage1.Controls.Add(Me.Button15)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(821, 427)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "wireframes "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(504, 240)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(148, 94)
        Me.Button20.TabIndex = 10
        Me.Button20.Text = "importa desde ddt legacy direct export"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(600, 136)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(190, 57)
        Me.Button19.TabIndex = 9
        Me.Button19.Text = "todos los modelos cambiando max-spl en formato java"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(32, 172)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(120, 49)
        Me.Button18.TabIndex = 8
        Me.Button18.Text = "lo suma al texto"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(32, 99)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(117, 39)
        Me.Button17.TabIndex = 7
        Me.Button17.Text = "carga maxspl spk1"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(32, 144)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDown3.TabIndex = 6
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(600, 81)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(52, 37)
        Me.Button16.TabIndex = 5
        Me.Button16.Text = "x"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(600, 24)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(148, 51)
        Me.Button15.TabIndex = 4
        Me.Button15.Text = "Todos los nombres de modelos de direct al texto"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(298, 240)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(148, 94)
        Me.Button9.TabIndex = 3
        Me.Button9.Text = "Exporta caja 1 completa en formato 2.0"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button2.Location = New System.Drawing.Point(32, 240)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(148, 94)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Exporta wireframe de speakermodels en formato java"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(101, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem1.Text = "hola"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripMenuItem2.Text = "chao"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(32, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 51)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Importa salida de plugin skp y genera wireframe de caja vb.net"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(186, 24)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(408, 196)
        Me.TextBox1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(821, 427)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "v_radiante"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(6, 19)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(148, 94)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Importa salida de plugin skp y genera wireframe de caja vb.net"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(160, 19)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(572, 196)
        Me.TextBox2.TabIndex = 2
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(821, 427)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "solo para mario"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(3, 17)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(148, 94)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "ffff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(157, 17)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox3.Size = New System.Drawing.Size(572, 196)
        Me.TextBox3.TabIndex = 2
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(821, 427)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "exportar polar"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(17, 37)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(148, 94)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "de la caja 1"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Button7)
        Me.TabPage5.Controls.Add(Me.TextBox4)
        Me.TabPage5.Controls.Add(Me.NumericUpDown2)
        Me.TabPage5.Controls.Add(Me.NumericUpDown1)
        Me.TabPage5.Controls.Add(Me.Button6)
        Me.TabPage5.Controls.Add(Me.PictureBox1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(821, 427)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "color scale"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(117, 189)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(408, 104)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(422, 292)
        Me.TextBox4.TabIndex = 4
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown2.Location = New System.Drawing.Point(117, 142)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(120, 29)
        Me.NumericUpDown2.TabIndex = 3
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(117, 107)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(120, 29)
        Me.NumericUpDown1.TabIndex = 2
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(14, 189)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(14, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(912, 50)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.TextBox8)
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.TextBox7)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Controls.Add(Me.TextBox6)
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Controls.Add(Me.TextBox5)
        Me.TabPage6.Controls.Add(Me.Button8)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(821, 427)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "crear patron ideal random"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Freq at which is omni"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(165, 141)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(51, 20)
        Me.TextBox8.TabIndex = 7
        Me.TextBox8.Text = "200"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Freq for start going into omni"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(165, 115)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(51, 20)
        Me.TextBox7.TabIndex = 5
        Me.TextBox7.Text = "500"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(87, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "ver coverage"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(165, 89)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(51, 20)
        Me.TextBox6.TabIndex = 3
        Me.TextBox6.Text = "20"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(87, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Hor coverage"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(165, 63)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(51, 20)
        Me.TextBox5.TabIndex = 1
        Me.TextBox5.Text = "90"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(18, 176)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(198, 23)
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "exporta patron"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.info_7_meas_date)
        Me.TabPage7.Controls.Add(Me.Label52)
        Me.TabPage7.Controls.Add(Me.info_6_measurement_by)
        Me.TabPage7.Controls.Add(Me.Label51)
        Me.TabPage7.Controls.Add(Me.info_1_clfautor)
        Me.TabPage7.Controls.Add(Me.info_4_website)
        Me.TabPage7.Controls.Add(Me.Label20)
        Me.TabPage7.Controls.Add(Me.Label50)
        Me.TabPage7.Controls.Add(Me.Label48)
        Me.TabPage7.Controls.Add(Me.info_5_manufacturer)
        Me.TabPage7.Controls.Add(Me.Label19)
        Me.TabPage7.Controls.Add(Me.info_3_model_name)
        Me.TabPage7.Controls.Add(Me.info_2_model_description)
        Me.TabPage7.Controls.Add(Me.Label49)
        Me.TabPage7.Controls.Add(Me.Button10)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(821, 427)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "direct to PE"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'info_7_meas_date
        '
        Me.info_7_meas_date.Location = New System.Drawing.Point(117, 297)
        Me.info_7_meas_date.Name = "info_7_meas_date"
        Me.info_7_meas_date.Size = New System.Drawing.Size(200, 20)
        Me.info_7_meas_date.TabIndex = 27
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(21, 300)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(98, 13)
        Me.Label52.TabIndex = 26
        Me.Label52.Text = "Measurement date:"
        '
        'info_6_measurement_by
        '
        Me.info_6_measurement_by.Location = New System.Drawing.Point(117, 268)
        Me.info_6_measurement_by.Name = "info_6_measurement_by"
        Me.info_6_measurement_by.Size = New System.Drawing.Size(200, 20)
        Me.info_6_measurement_by.TabIndex = 25
        Me.info_6_measurement_by.Text = "Alex Morgan"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(21, 271)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(88, 13)
        Me.Label51.TabIndex = 24
        Me.Label51.Text = "Measurement by:"
        '
        'info_1_clfautor
        '
        Me.info_1_clfautor.Location = New System.Drawing.Point(117, 138)
        Me.info_1_clfautor.Name = "info_1_clfautor"
        Me.info_1_clfautor.Size = New System.Drawing.Size(200, 20)
        Me.info_1_clfautor.TabIndex = 15
        Me.info_1_clfautor.Text = "Northwind Acoustics"
        '
        'info_4_website
        '
        Me.info_4_website.Location = New System.Drawing.Point(117, 219)
        Me.info_4_website.Name = "info_4_website"
        Me.info_4_website.Size = New System.Drawing.Size(200, 20)
        Me.info_4_website.TabIndex = 23
        Me.info_4_website.Text = "www.northwindacoustics.example"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(51, 196)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Model name:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(51, 222)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(52, 13)
        Me.Label50.TabIndex = 22
        Me.Label50.Text = "Web-site:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(21, 245)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(73, 13)
        Me.Label48.TabIndex = 18
        Me.Label48.Text = "Manufacturer:"
        '
        'info_5_manufacturer
        '
        Me.info_5_manufacturer.Location = New System.Drawing.Point(117, 242)
        Me.info_5_manufacturer.Name = "info_5_manufacturer"
        Me.info_5_manufacturer.Size = New System.Drawing.Size(200, 20)
        Me.info_5_manufacturer.TabIndex = 19
        Me.info_5_manufacturer.Text = "Northwind Acoustics"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(23, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 13)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "CLF Author:"
        '
        'info_3_model_name
        '
        Me.info_3_model_name.Location = New System.Drawing.Point(117, 193)
        Me.info_3_model_name.Name = "info_3_model_name"
        Me.info_3_model_name.Size = New System.Drawing.Size(200, 20)
        Me.info_3_model_name.TabIndex = 17
        '
        'info_2_model_description
        '
        Me.info_2_model_description.Location = New System.Drawing.Point(117, 164)
        Me.info_2_model_description.Name = "info_2_model_description"
        Me.info_2_model_description.Size = New System.Drawing.Size(200, 20)
        Me.info_2_model_description.TabIndex = 21
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(21, 167)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(93, 13)
        Me.Label49.TabIndex = 20
        Me.Label49.Text = "Model description:"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(15, 19)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(315, 94)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "Genera salida de PE para caja 1"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(821, 427)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "clf"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBox53)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Location = New System.Drawing.Point(5, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(906, 603)
        Me.Panel1.TabIndex = 0
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(440, 476)
        Me.TextBox53.Multiline = True
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(404, 95)
        Me.TextBox53.TabIndex = 23
        Me.TextBox53.Text = "<CABINET-SYSTEM>" & vbTab & "<on-axis> " & vbTab & "<+x>" & vbTab & "<up>" & vbTab & "<+z>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<CABINET> " & vbTab & "<EDGES> " & _
    vbTab & "1 " & vbTab & "<ORIGIN> " & vbTab & "0 " & vbTab & "0" & vbTab & "0"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TextBox52)
        Me.Panel2.Controls.Add(Me.TextBox51)
        Me.Panel2.Controls.Add(Me.TextBox49)
        Me.Panel2.Controls.Add(Me.TextBox50)
        Me.Panel2.Controls.Add(Me.b59)
        Me.Panel2.Controls.Add(Me.b58)
        Me.Panel2.Controls.Add(Me.b57)
        Me.Panel2.Controls.Add(Me.b56)
        Me.Panel2.Controls.Add(Me.b55)
        Me.Panel2.Controls.Add(Me.b54)
        Me.Panel2.Controls.Add(Me.b53)
        Me.Panel2.Controls.Add(Me.b52)
        Me.Panel2.Controls.Add(Me.b51)
        Me.Panel2.Controls.Add(Me.b50)
        Me.Panel2.Controls.Add(Me.b49)
        Me.Panel2.Controls.Add(Me.a40)
        Me.Panel2.Controls.Add(Me.a39)
        Me.Panel2.Controls.Add(Me.a38)
        Me.Panel2.Controls.Add(Me.a37)
        Me.Panel2.Controls.Add(Me.a36)
        Me.Panel2.Controls.Add(Me.a35)
        Me.Panel2.Controls.Add(Me.a34)
        Me.Panel2.Controls.Add(Me.a33)
        Me.Panel2.Controls.Add(Me.a32)
        Me.Panel2.Controls.Add(Me.a31)
        Me.Panel2.Controls.Add(Me.a30)
        Me.Panel2.Controls.Add(Me.TextBox48)
        Me.Panel2.Controls.Add(Me.TextBox47)
        Me.Panel2.Controls.Add(Me.TextBox46)
        Me.Panel2.Controls.Add(Me.TextBox45)
        Me.Panel2.Controls.Add(Me.TextBox44)
        Me.Panel2.Controls.Add(Me.TextBox43)
        Me.Panel2.Controls.Add(Me.TextBox42)
        Me.Panel2.Controls.Add(Me.TextBox41)
        Me.Panel2.Controls.Add(Me.TextBox40)
        Me.Panel2.Controls.Add(Me.TextBox39)
        Me.Panel2.Controls.Add(Me.TextBox38)
        Me.Panel2.Controls.Add(Me.TextBox37)
        Me.Panel2.Controls.Add(Me.TextBox36)
        Me.Panel2.Controls.Add(Me.TextBox35)
        Me.Panel2.Controls.Add(Me.TextBox34)
        Me.Panel2.Controls.Add(Me.TextBox33)
        Me.Panel2.Controls.Add(Me.TextBox32)
        Me.Panel2.Controls.Add(Me.TextBox31)
        Me.Panel2.Controls.Add(Me.TextBox30)
        Me.Panel2.Controls.Add(Me.TextBox29)
        Me.Panel2.Controls.Add(Me.TextBox28)
        Me.Panel2.Controls.Add(Me.TextBox27)
        Me.Panel2.Controls.Add(Me.TextBox26)
        Me.Panel2.Controls.Add(Me.TextBox25)
        Me.Panel2.Controls.Add(Me.TextBox24)
        Me.Panel2.Controls.Add(Me.TextBox11)
        Me.Panel2.Controls.Add(Me.TextBox23)
        Me.Panel2.Controls.Add(Me.TextBox12)
        Me.Panel2.Controls.Add(Me.TextBox22)
        Me.Panel2.Controls.Add(Me.TextBox13)
        Me.Panel2.Controls.Add(Me.TextBox21)
        Me.Panel2.Controls.Add(Me.TextBox14)
        Me.Panel2.Controls.Add(Me.TextBox20)
        Me.Panel2.Controls.Add(Me.TextBox15)
        Me.Panel2.Controls.Add(Me.TextBox19)
        Me.Panel2.Controls.Add(Me.TextBox16)
        Me.Panel2.Controls.Add(Me.TextBox18)
        Me.Panel2.Controls.Add(Me.TextBox17)
        Me.Panel2.Location = New System.Drawing.Point(104, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(776, 441)
        Me.Panel2.TabIndex = 22
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(556, 217)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(92, 20)
        Me.TextBox52.TabIndex = 79
        Me.TextBox52.Text = "1000"
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(499, 217)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(51, 20)
        Me.TextBox51.TabIndex = 78
        Me.TextBox51.Text = "<power>"
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.TextBox49.Location = New System.Drawing.Point(199, 87)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(178, 20)
        Me.TextBox49.TabIndex = 77
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(3, 87)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(190, 20)
        Me.TextBox50.TabIndex = 76
        Me.TextBox50.Text = "<INFOFILE>"
        '
        'b59
        '
        Me.b59.Location = New System.Drawing.Point(579, 373)
        Me.b59.Name = "b59"
        Me.b59.Size = New System.Drawing.Size(178, 20)
        Me.b59.TabIndex = 75
        Me.b59.Text = "<relative>" & vbTab & "<SIGN>" & vbTab & "<actual>"
        '
        'b58
        '
        Me.b58.Location = New System.Drawing.Point(579, 347)
        Me.b58.Name = "b58"
        Me.b58.Size = New System.Drawing.Size(178, 20)
        Me.b58.TabIndex = 74
        Me.b58.Text = "<default>"
        '
        'b57
        '
        Me.b57.Location = New System.Drawing.Point(579, 321)
        Me.b57.Name = "b57"
        Me.b57.Size = New System.Drawing.Size(178, 20)
        Me.b57.TabIndex = 73
        Me.b57.Text = "<none>"
        '
        'b56
        '
        Me.b56.Location = New System.Drawing.Point(579, 295)
        Me.b56.Name = "b56"
        Me.b56.Size = New System.Drawing.Size(178, 20)
        Me.b56.TabIndex = 72
        Me.b56.Text = "at 1m"
        '
        'b55
        '
        Me.b55.Location = New System.Drawing.Point(579, 269)
        Me.b55.Name = "b55"
        Me.b55.Size = New System.Drawing.Size(178, 20)
        Me.b55.TabIndex = 71
        Me.b55.Text = "<nodata>"
        '
        'b54
        '
        Me.b54.Location = New System.Drawing.Point(579, 243)
        Me.b54.Name = "b54"
        Me.b54.Size = New System.Drawing.Size(178, 20)
        Me.b54.TabIndex = 70
        Me.b54.Text = "<Fullsphere>"
        '
        'b53
        '
        Me.b53.Location = New System.Drawing.Point(654, 217)
        Me.b53.Name = "b53"
        Me.b53.Size = New System.Drawing.Size(103, 20)
        Me.b53.TabIndex = 69
        Me.b53.Text = "<method>" & vbTab & "<aes2-1984>"
        '
        'b52
        '
        Me.b52.Location = New System.Drawing.Point(579, 191)
        Me.b52.Name = "b52"
        Me.b52.Size = New System.Drawing.Size(178, 20)
        Me.b52.TabIndex = 68
        '
        'b51
        '
        Me.b51.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.b51.Location = New System.Drawing.Point(579, 165)
        Me.b51.Name = "b51"
        Me.b51.Size = New System.Drawing.Size(178, 20)
        Me.b51.TabIndex = 67
        Me.b51.Text = "4"
        '
        'b50
        '
        Me.b50.Location = New System.Drawing.Point(579, 139)
        Me.b50.Name = "b50"
        Me.b50.Size = New System.Drawing.Size(178, 20)
        Me.b50.TabIndex = 66
        '
        'b49
        '
        Me.b49.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.b49.Location = New System.Drawing.Point(579, 113)
        Me.b49.Name = "b49"
        Me.b49.Size = New System.Drawing.Size(178, 20)
        Me.b49.TabIndex = 65
        Me.b49.Text = "110"
        '
        'a40
        '
        Me.a40.Location = New System.Drawing.Point(383, 373)
        Me.a40.Name = "a40"
        Me.a40.Size = New System.Drawing.Size(190, 20)
        Me.a40.TabIndex = 56
        Me.a40.Text = "<BALLOON-REF>"
        '
        'a39
        '
        Me.a39.Location = New System.Drawing.Point(383, 347)
        Me.a39.Name = "a39"
        Me.a39.Size = New System.Drawing.Size(190, 20)
        Me.a39.TabIndex = 55
        Me.a39.Text = "<BALLOON-ARC-ORDER>"
        '
        'a38
        '
        Me.a38.Location = New System.Drawing.Point(383, 321)
        Me.a38.Name = "a38"
        Me.a38.Size = New System.Drawing.Size(190, 20)
        Me.a38.TabIndex = 54
        Me.a38.Text = "<BALLOON-SYMMETRY>"
        '
        'a37
        '
        Me.a37.Location = New System.Drawing.Point(383, 295)
        Me.a37.Name = "a37"
        Me.a37.Size = New System.Drawing.Size(190, 20)
        Me.a37.TabIndex = 53
        Me.a37.Text = "<AXIAL-SPECTRUM-INFO>"
        '
        'a36
        '
        Me.a36.Location = New System.Drawing.Point(383, 269)
        Me.a36.Name = "a36"
        Me.a36.Size = New System.Drawing.Size(190, 20)
        Me.a36.TabIndex = 52
        Me.a36.Text = "<AXIAL-SPECTRUM>"
        '
        'a35
        '
        Me.a35.Location = New System.Drawing.Point(383, 243)
        Me.a35.Name = "a35"
        Me.a35.Size = New System.Drawing.Size(190, 20)
        Me.a35.TabIndex = 51
        Me.a35.Text = "<RADIATION>"
        '
        'a34
        '
        Me.a34.Location = New System.Drawing.Point(383, 217)
        Me.a34.Name = "a34"
        Me.a34.Size = New System.Drawing.Size(110, 20)
        Me.a34.TabIndex = 50
        Me.a34.Text = "<TOTMAXINPUT>"
        '
        'a33
        '
        Me.a33.Location = New System.Drawing.Point(383, 191)
        Me.a33.Name = "a33"
        Me.a33.Size = New System.Drawing.Size(190, 20)
        Me.a33.TabIndex = 49
        Me.a33.Text = "<IMPEDANCE-INFO>"
        '
        'a32
        '
        Me.a32.Location = New System.Drawing.Point(383, 165)
        Me.a32.Name = "a32"
        Me.a32.Size = New System.Drawing.Size(190, 20)
        Me.a32.TabIndex = 48
        Me.a32.Text = "<IMPEDANCE>"
        '
        'a31
        '
        Me.a31.Location = New System.Drawing.Point(383, 139)
        Me.a31.Name = "a31"
        Me.a31.Size = New System.Drawing.Size(190, 20)
        Me.a31.TabIndex = 47
        Me.a31.Text = "<SENSITIVITY-INFO>"
        '
        'a30
        '
        Me.a30.Location = New System.Drawing.Point(383, 113)
        Me.a30.Name = "a30"
        Me.a30.Size = New System.Drawing.Size(190, 20)
        Me.a30.TabIndex = 46
        Me.a30.Text = "<SENSITIVITY>"
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(579, 87)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(178, 20)
        Me.TextBox48.TabIndex = 45
        Me.TextBox48.Text = "<Passive>"
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(579, 61)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(178, 20)
        Me.TextBox47.TabIndex = 44
        Me.TextBox47.Text = "2.83"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(579, 35)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(178, 20)
        Me.TextBox46.TabIndex = 43
        Me.TextBox46.Text = "1"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(579, 9)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(178, 20)
        Me.TextBox45.TabIndex = 42
        Me.TextBox45.Text = "Semi-Anechoic"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(199, 399)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(178, 20)
        Me.TextBox44.TabIndex = 41
        Me.TextBox44.Text = "Tef Analyser"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(199, 373)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(178, 20)
        Me.TextBox43.TabIndex = 40
        Me.TextBox43.Text = "2015-MAY-04"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(199, 347)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(178, 20)
        Me.TextBox42.TabIndex = 39
        Me.TextBox42.Text = "alex@northwindacoustics.example"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(199, 321)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(178, 20)
        Me.TextBox41.TabIndex = 38
        Me.TextBox41.Text = "Alex Morgan"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(199, 295)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(178, 20)
        Me.TextBox40.TabIndex = 37
        Me.TextBox40.Text = "16000"
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(199, 269)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(178, 20)
        Me.TextBox39.TabIndex = 36
        Me.TextBox39.Text = "50"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(199, 243)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(178, 20)
        Me.TextBox38.TabIndex = 35
        Me.TextBox38.Text = "20"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(199, 217)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(178, 20)
        Me.TextBox37.TabIndex = 34
        Me.TextBox37.Text = "Hanging"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(199, 191)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(178, 20)
        Me.TextBox36.TabIndex = 33
        Me.TextBox36.Text = "black"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(199, 165)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(178, 20)
        Me.TextBox35.TabIndex = 32
        Me.TextBox35.Text = "-"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(199, 139)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(178, 20)
        Me.TextBox34.TabIndex = 31
        Me.TextBox34.Text = "http://www.northwindacoustics.example"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(199, 113)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(178, 20)
        Me.TextBox33.TabIndex = 30
        Me.TextBox33.Text = "Northwind Acoustics"
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.TextBox32.Location = New System.Drawing.Point(199, 61)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(178, 20)
        Me.TextBox32.TabIndex = 29
        Me.TextBox32.Text = "J2a"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(199, 38)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(178, 20)
        Me.TextBox31.TabIndex = 28
        Me.TextBox31.Text = "1"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(199, 9)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(178, 20)
        Me.TextBox30.TabIndex = 27
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(383, 87)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(190, 20)
        Me.TextBox29.TabIndex = 26
        Me.TextBox29.Text = "<TYPE>"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(383, 61)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(190, 20)
        Me.TextBox28.TabIndex = 25
        Me.TextBox28.Text = "<MEASUREMENT-INPUTVOLTAGE>"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(383, 35)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(190, 20)
        Me.TextBox27.TabIndex = 24
        Me.TextBox27.Text = "<MEASUREMENT-DISTANCE>"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(383, 9)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(190, 20)
        Me.TextBox26.TabIndex = 23
        Me.TextBox26.Text = "<MEASUREMENT-ENVIRONMENT>"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(3, 399)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(190, 20)
        Me.TextBox25.TabIndex = 22
        Me.TextBox25.Text = "<MEASUREMENT-NOTE>"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(3, 373)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(190, 20)
        Me.TextBox24.TabIndex = 21
        Me.TextBox24.Text = "<MEASUREMENT-DATE>"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(3, 9)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(190, 20)
        Me.TextBox11.TabIndex = 8
        Me.TextBox11.Text = "<CLF2>"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(3, 347)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(190, 20)
        Me.TextBox23.TabIndex = 20
        Me.TextBox23.Text = "<MEASUREMENT-EMAIL>"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(3, 35)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(190, 20)
        Me.TextBox12.TabIndex = 9
        Me.TextBox12.Text = "<VERSION>"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(3, 321)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(190, 20)
        Me.TextBox22.TabIndex = 19
        Me.TextBox22.Text = "<MEASUREMENT-CONTACT>"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(3, 61)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(190, 20)
        Me.TextBox13.TabIndex = 10
        Me.TextBox13.Text = "<MODELNAME>"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(3, 295)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(190, 20)
        Me.TextBox21.TabIndex = 18
        Me.TextBox21.Text = "<MAXBAND>"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(3, 113)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(190, 20)
        Me.TextBox14.TabIndex = 11
        Me.TextBox14.Text = "<MANUFACTURER>"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(3, 269)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(190, 20)
        Me.TextBox20.TabIndex = 17
        Me.TextBox20.Text = "<MINBAND>"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(3, 139)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(190, 20)
        Me.TextBox15.TabIndex = 12
        Me.TextBox15.Text = "<WEB-SITE>"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(3, 243)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(190, 20)
        Me.TextBox19.TabIndex = 16
        Me.TextBox19.Text = "<WEIGHT>"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(3, 165)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(190, 20)
        Me.TextBox16.TabIndex = 13
        Me.TextBox16.Text = "<DESCRIPTION>"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(3, 217)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(190, 20)
        Me.TextBox18.TabIndex = 15
        Me.TextBox18.Text = "<MOUNTING>"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(3, 191)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(190, 20)
        Me.TextBox17.TabIndex = 14
        Me.TextBox17.Text = "<COLORS>"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(104, 0)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(172, 23)
        Me.Button11.TabIndex = 5
        Me.Button11.Text = "de la caja 1 con tabs"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(15, 476)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(446, 84)
        Me.TextBox10.TabIndex = 7
        Me.TextBox10.Text = "<CABINET-SYSTEM>" & vbTab & "<on-axis>" & vbTab & "<+x>" & vbTab & "<up>" & vbTab & "<+z>" & New String(Global.Microsoft.VisualBasic.ChrW(9), 32) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<CABINET>" & vbTab & "<Trapezoidal>" & _
    vbTab & "-0.20" & vbTab & "0.10" & vbTab & "-0.10" & vbTab & "0.10" & vbTab & "-0.20" & vbTab & "0.20" & vbTab & "-0.10" & vbTab & "0.10" & vbTab & "-0.20" & vbTab & "0.20" & New String(Global.Microsoft.VisualBasic.ChrW(9), 25) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<CLF2END>"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(15, 125)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(161, 192)
        Me.TextBox9.TabIndex = 6
        Me.TextBox9.Text = resources.GetString("TextBox9.Text")
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button12)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(821, 427)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "for gll"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(26, 21)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(172, 23)
        Me.Button12.TabIndex = 6
        Me.Button12.Text = "de la caja 1 con tabs"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Button14)
        Me.TabPage10.Controls.Add(Me.Button13)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(821, 427)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "POLAR a 2d"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(435, 20)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(146, 116)
        Me.Button14.TabIndex = 1
        Me.Button14.Text = "exporta colores lista completa en formato r g b 3 lineas cada color. Primera linea" & _
    " indica el numero de colores"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(39, 34)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(172, 88)
        Me.Button13.TabIndex = 0
        Me.Button13.Text = "EXPORTA caja 1 para programa 2d en formato max spl respuesta31 y 31x72 patron"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Button21)
        Me.TabPage11.Controls.Add(Me.TextBox54)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(821, 427)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "weon"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(8, 3)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(148, 51)
        Me.Button21.TabIndex = 3
        Me.Button21.Text = "valores iniciales de spl bar"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(162, 3)
        Me.TextBox54.Multiline = True
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox54.Size = New System.Drawing.Size(408, 196)
        Me.TextBox54.TabIndex = 2
        '
        'UTILITARIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 527)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "UTILITARIO"
        Me.Text = "UTILITARIO"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
