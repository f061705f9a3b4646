<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlDeLineArray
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.jNumeroDeCajas = New System.Windows.Forms.NumericUpDown()
        Me.jPanelCajas = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ComboBox40 = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ComboBox39 = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ComboBox38 = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ComboBox37 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ComboBox36 = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboBox35 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ComboBox34 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ComboBox33 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ComboBox32 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBox31 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ComboBox30 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.jRotacion = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.jInclinacion = New System.Windows.Forms.NumericUpDown()
        Me.jLocate = New System.Windows.Forms.Button()
        Me.jFine = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.jZ = New System.Windows.Forms.NumericUpDown()
        Me.jY = New System.Windows.Forms.NumericUpDown()
        Me.jX = New System.Windows.Forms.NumericUpDown()
        Me.jName = New System.Windows.Forms.ComboBox()
        Me.jCambioName = New System.Windows.Forms.Button()
        Me.jEstado = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.jModel = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.modeloSubTextbox = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.jNumeroDeSubs = New System.Windows.Forms.NumericUpDown()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.jPesoBumper = New System.Windows.Forms.TextBox()
        Me.jPesoMaximoBumper = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.comboBumper = New System.Windows.Forms.ComboBox()
        CType(Me.jNumeroDeCajas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.jPanelCajas.SuspendLayout()
        CType(Me.jRotacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jInclinacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jNumeroDeSubs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(0, 354)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 25)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Box count :"
        '
        'jNumeroDeCajas
        '
        Me.jNumeroDeCajas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jNumeroDeCajas.Location = New System.Drawing.Point(134, 340)
        Me.jNumeroDeCajas.Margin = New System.Windows.Forms.Padding(6)
        Me.jNumeroDeCajas.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jNumeroDeCajas.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.jNumeroDeCajas.Name = "jNumeroDeCajas"
        Me.jNumeroDeCajas.Size = New System.Drawing.Size(86, 37)
        Me.jNumeroDeCajas.TabIndex = 28
        '
        'jPanelCajas
        '
        Me.jPanelCajas.AutoScroll = True
        Me.jPanelCajas.Controls.Add(Me.Label46)
        Me.jPanelCajas.Controls.Add(Me.ComboBox40)
        Me.jPanelCajas.Controls.Add(Me.Label45)
        Me.jPanelCajas.Controls.Add(Me.ComboBox39)
        Me.jPanelCajas.Controls.Add(Me.Label44)
        Me.jPanelCajas.Controls.Add(Me.ComboBox38)
        Me.jPanelCajas.Controls.Add(Me.Label43)
        Me.jPanelCajas.Controls.Add(Me.ComboBox37)
        Me.jPanelCajas.Controls.Add(Me.Label42)
        Me.jPanelCajas.Controls.Add(Me.ComboBox36)
        Me.jPanelCajas.Controls.Add(Me.Label41)
        Me.jPanelCajas.Controls.Add(Me.ComboBox35)
        Me.jPanelCajas.Controls.Add(Me.Label40)
        Me.jPanelCajas.Controls.Add(Me.ComboBox34)
        Me.jPanelCajas.Controls.Add(Me.Label39)
        Me.jPanelCajas.Controls.Add(Me.ComboBox33)
        Me.jPanelCajas.Controls.Add(Me.Label38)
        Me.jPanelCajas.Controls.Add(Me.ComboBox32)
        Me.jPanelCajas.Controls.Add(Me.Label37)
        Me.jPanelCajas.Controls.Add(Me.ComboBox31)
        Me.jPanelCajas.Controls.Add(Me.Label36)
        Me.jPanelCajas.Controls.Add(Me.ComboBox30)
        Me.jPanelCajas.Controls.Add(Me.Label35)
        Me.jPanelCajas.Controls.Add(Me.ComboBox29)
        Me.jPanelCajas.Controls.Add(Me.Label34)
        Me.jPanelCajas.Controls.Add(Me.ComboBox28)
        Me.jPanelCajas.Controls.Add(Me.Label33)
        Me.jPanelCajas.Controls.Add(Me.ComboBox27)
        Me.jPanelCajas.Controls.Add(Me.Label32)
        Me.jPanelCajas.Controls.Add(Me.ComboBox26)
        Me.jPanelCajas.Controls.Add(Me.Label31)
        Me.jPanelCajas.Controls.Add(Me.ComboBox25)
        Me.jPanelCajas.Controls.Add(Me.Label30)
        Me.jPanelCajas.Controls.Add(Me.ComboBox24)
        Me.jPanelCajas.Controls.Add(Me.Label29)
        Me.jPanelCajas.Controls.Add(Me.ComboBox23)
        Me.jPanelCajas.Controls.Add(Me.Label28)
        Me.jPanelCajas.Controls.Add(Me.ComboBox22)
        Me.jPanelCajas.Controls.Add(Me.Label27)
        Me.jPanelCajas.Controls.Add(Me.ComboBox21)
        Me.jPanelCajas.Controls.Add(Me.Label26)
        Me.jPanelCajas.Controls.Add(Me.ComboBox20)
        Me.jPanelCajas.Controls.Add(Me.Label25)
        Me.jPanelCajas.Controls.Add(Me.ComboBox19)
        Me.jPanelCajas.Controls.Add(Me.Label24)
        Me.jPanelCajas.Controls.Add(Me.ComboBox18)
        Me.jPanelCajas.Controls.Add(Me.Label23)
        Me.jPanelCajas.Controls.Add(Me.ComboBox17)
        Me.jPanelCajas.Controls.Add(Me.Label22)
        Me.jPanelCajas.Controls.Add(Me.ComboBox16)
        Me.jPanelCajas.Controls.Add(Me.Label21)
        Me.jPanelCajas.Controls.Add(Me.ComboBox15)
        Me.jPanelCajas.Controls.Add(Me.Label20)
        Me.jPanelCajas.Controls.Add(Me.ComboBox14)
        Me.jPanelCajas.Controls.Add(Me.Label19)
        Me.jPanelCajas.Controls.Add(Me.ComboBox13)
        Me.jPanelCajas.Controls.Add(Me.Label18)
        Me.jPanelCajas.Controls.Add(Me.ComboBox12)
        Me.jPanelCajas.Controls.Add(Me.Label17)
        Me.jPanelCajas.Controls.Add(Me.ComboBox11)
        Me.jPanelCajas.Controls.Add(Me.Label16)
        Me.jPanelCajas.Controls.Add(Me.ComboBox10)
        Me.jPanelCajas.Controls.Add(Me.Label15)
        Me.jPanelCajas.Controls.Add(Me.ComboBox9)
        Me.jPanelCajas.Controls.Add(Me.Label14)
        Me.jPanelCajas.Controls.Add(Me.ComboBox8)
        Me.jPanelCajas.Controls.Add(Me.Label13)
        Me.jPanelCajas.Controls.Add(Me.ComboBox7)
        Me.jPanelCajas.Controls.Add(Me.Label12)
        Me.jPanelCajas.Controls.Add(Me.ComboBox6)
        Me.jPanelCajas.Controls.Add(Me.Label11)
        Me.jPanelCajas.Controls.Add(Me.ComboBox5)
        Me.jPanelCajas.Controls.Add(Me.Label10)
        Me.jPanelCajas.Controls.Add(Me.ComboBox4)
        Me.jPanelCajas.Controls.Add(Me.Label9)
        Me.jPanelCajas.Controls.Add(Me.ComboBox3)
        Me.jPanelCajas.Controls.Add(Me.Label8)
        Me.jPanelCajas.Controls.Add(Me.ComboBox2)
        Me.jPanelCajas.Controls.Add(Me.Label2)
        Me.jPanelCajas.Controls.Add(Me.ComboBox1)
        Me.jPanelCajas.Controls.Add(Me.Label7)
        Me.jPanelCajas.Controls.Add(Me.Label6)
        Me.jPanelCajas.Location = New System.Drawing.Point(10, 580)
        Me.jPanelCajas.Margin = New System.Windows.Forms.Padding(6)
        Me.jPanelCajas.Name = "jPanelCajas"
        Me.jPanelCajas.Size = New System.Drawing.Size(474, 904)
        Me.jPanelCajas.TabIndex = 27
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(32, 2098)
        Me.Label46.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(37, 25)
        Me.Label46.TabIndex = 91
        Me.Label46.Text = "1 -"
        Me.Label46.Visible = False
        '
        'ComboBox40
        '
        Me.ComboBox40.FormattingEnabled = True
        Me.ComboBox40.Location = New System.Drawing.Point(82, 2092)
        Me.ComboBox40.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox40.Name = "ComboBox40"
        Me.ComboBox40.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox40.TabIndex = 90
        Me.ComboBox40.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(32, 2046)
        Me.Label45.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(37, 25)
        Me.Label45.TabIndex = 89
        Me.Label45.Text = "1 -"
        Me.Label45.Visible = False
        '
        'ComboBox39
        '
        Me.ComboBox39.FormattingEnabled = True
        Me.ComboBox39.Location = New System.Drawing.Point(82, 2040)
        Me.ComboBox39.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox39.Name = "ComboBox39"
        Me.ComboBox39.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox39.TabIndex = 88
        Me.ComboBox39.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(32, 1994)
        Me.Label44.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(37, 25)
        Me.Label44.TabIndex = 87
        Me.Label44.Text = "1 -"
        Me.Label44.Visible = False
        '
        'ComboBox38
        '
        Me.ComboBox38.FormattingEnabled = True
        Me.ComboBox38.Location = New System.Drawing.Point(82, 1988)
        Me.ComboBox38.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox38.TabIndex = 86
        Me.ComboBox38.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(32, 1942)
        Me.Label43.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(37, 25)
        Me.Label43.TabIndex = 85
        Me.Label43.Text = "1 -"
        Me.Label43.Visible = False
        '
        'ComboBox37
        '
        Me.ComboBox37.FormattingEnabled = True
        Me.ComboBox37.Location = New System.Drawing.Point(82, 1937)
        Me.ComboBox37.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox37.TabIndex = 84
        Me.ComboBox37.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(32, 1890)
        Me.Label42.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(37, 25)
        Me.Label42.TabIndex = 83
        Me.Label42.Text = "1 -"
        Me.Label42.Visible = False
        '
        'ComboBox36
        '
        Me.ComboBox36.FormattingEnabled = True
        Me.ComboBox36.Location = New System.Drawing.Point(82, 1885)
        Me.ComboBox36.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox36.TabIndex = 82
        Me.ComboBox36.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(32, 1838)
        Me.Label41.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(37, 25)
        Me.Label41.TabIndex = 81
        Me.Label41.Text = "1 -"
        Me.Label41.Visible = False
        '
        'ComboBox35
        '
        Me.ComboBox35.FormattingEnabled = True
        Me.ComboBox35.Location = New System.Drawing.Point(82, 1833)
        Me.ComboBox35.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox35.TabIndex = 80
        Me.ComboBox35.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(32, 1787)
        Me.Label40.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(37, 25)
        Me.Label40.TabIndex = 79
        Me.Label40.Text = "1 -"
        Me.Label40.Visible = False
        '
        'ComboBox34
        '
        Me.ComboBox34.FormattingEnabled = True
        Me.ComboBox34.Location = New System.Drawing.Point(82, 1781)
        Me.ComboBox34.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox34.TabIndex = 78
        Me.ComboBox34.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(32, 1735)
        Me.Label39.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(37, 25)
        Me.Label39.TabIndex = 77
        Me.Label39.Text = "1 -"
        Me.Label39.Visible = False
        '
        'ComboBox33
        '
        Me.ComboBox33.FormattingEnabled = True
        Me.ComboBox33.Location = New System.Drawing.Point(82, 1729)
        Me.ComboBox33.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox33.TabIndex = 76
        Me.ComboBox33.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(32, 1683)
        Me.Label38.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(37, 25)
        Me.Label38.TabIndex = 75
        Me.Label38.Text = "1 -"
        Me.Label38.Visible = False
        '
        'ComboBox32
        '
        Me.ComboBox32.FormattingEnabled = True
        Me.ComboBox32.Location = New System.Drawing.Point(82, 1677)
        Me.ComboBox32.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox32.TabIndex = 74
        Me.ComboBox32.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(32, 1631)
        Me.Label37.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(37, 25)
        Me.Label37.TabIndex = 73
        Me.Label37.Text = "1 -"
        Me.Label37.Visible = False
        '
        'ComboBox31
        '
        Me.ComboBox31.FormattingEnabled = True
        Me.ComboBox31.Location = New System.Drawing.Point(82, 1625)
        Me.ComboBox31.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox31.TabIndex = 72
        Me.ComboBox31.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(32, 1579)
        Me.Label36.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(37, 25)
        Me.Label36.TabIndex = 71
        Me.Label36.Text = "1 -"
        Me.Label36.Visible = False
        '
        'ComboBox30
        '
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.Location = New System.Drawing.Point(82, 1573)
        Me.ComboBox30.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox30.TabIndex = 70
        Me.ComboBox30.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(32, 1527)
        Me.Label35.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(37, 25)
        Me.Label35.TabIndex = 69
        Me.Label35.Text = "1 -"
        Me.Label35.Visible = False
        '
        'ComboBox29
        '
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Location = New System.Drawing.Point(82, 1521)
        Me.ComboBox29.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox29.TabIndex = 68
        Me.ComboBox29.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(32, 1475)
        Me.Label34.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(37, 25)
        Me.Label34.TabIndex = 67
        Me.Label34.Text = "1 -"
        Me.Label34.Visible = False
        '
        'ComboBox28
        '
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Location = New System.Drawing.Point(82, 1469)
        Me.ComboBox28.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox28.TabIndex = 66
        Me.ComboBox28.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(32, 1423)
        Me.Label33.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 25)
        Me.Label33.TabIndex = 65
        Me.Label33.Text = "1 -"
        Me.Label33.Visible = False
        '
        'ComboBox27
        '
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Location = New System.Drawing.Point(82, 1417)
        Me.ComboBox27.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox27.TabIndex = 64
        Me.ComboBox27.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(32, 1371)
        Me.Label32.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 25)
        Me.Label32.TabIndex = 63
        Me.Label32.Text = "1 -"
        Me.Label32.Visible = False
        '
        'ComboBox26
        '
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Location = New System.Drawing.Point(82, 1365)
        Me.ComboBox26.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox26.TabIndex = 62
        Me.ComboBox26.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(32, 1319)
        Me.Label31.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 25)
        Me.Label31.TabIndex = 61
        Me.Label31.Text = "1 -"
        Me.Label31.Visible = False
        '
        'ComboBox25
        '
        Me.ComboBox25.FormattingEnabled = True
        Me.ComboBox25.Location = New System.Drawing.Point(82, 1313)
        Me.ComboBox25.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox25.TabIndex = 60
        Me.ComboBox25.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(32, 1267)
        Me.Label30.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 25)
        Me.Label30.TabIndex = 59
        Me.Label30.Text = "1 -"
        Me.Label30.Visible = False
        '
        'ComboBox24
        '
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.Location = New System.Drawing.Point(82, 1262)
        Me.ComboBox24.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox24.TabIndex = 58
        Me.ComboBox24.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(32, 1215)
        Me.Label29.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(37, 25)
        Me.Label29.TabIndex = 57
        Me.Label29.Text = "1 -"
        Me.Label29.Visible = False
        '
        'ComboBox23
        '
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(82, 1210)
        Me.ComboBox23.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox23.TabIndex = 56
        Me.ComboBox23.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(32, 1163)
        Me.Label28.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 25)
        Me.Label28.TabIndex = 55
        Me.Label28.Text = "1 -"
        Me.Label28.Visible = False
        '
        'ComboBox22
        '
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(82, 1158)
        Me.ComboBox22.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox22.TabIndex = 54
        Me.ComboBox22.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(32, 1112)
        Me.Label27.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 25)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "1 -"
        Me.Label27.Visible = False
        '
        'ComboBox21
        '
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(82, 1106)
        Me.ComboBox21.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox21.TabIndex = 52
        Me.ComboBox21.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(32, 1060)
        Me.Label26.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 25)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "1 -"
        Me.Label26.Visible = False
        '
        'ComboBox20
        '
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(82, 1054)
        Me.ComboBox20.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox20.TabIndex = 50
        Me.ComboBox20.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(32, 1008)
        Me.Label25.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 25)
        Me.Label25.TabIndex = 49
        Me.Label25.Text = "1 -"
        Me.Label25.Visible = False
        '
        'ComboBox19
        '
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(82, 1002)
        Me.ComboBox19.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox19.TabIndex = 48
        Me.ComboBox19.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(32, 956)
        Me.Label24.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 25)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "1 -"
        Me.Label24.Visible = False
        '
        'ComboBox18
        '
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(82, 950)
        Me.ComboBox18.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox18.TabIndex = 46
        Me.ComboBox18.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(32, 904)
        Me.Label23.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 25)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "1 -"
        Me.Label23.Visible = False
        '
        'ComboBox17
        '
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(82, 898)
        Me.ComboBox17.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox17.TabIndex = 44
        Me.ComboBox17.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(32, 852)
        Me.Label22.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 25)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "1 -"
        Me.Label22.Visible = False
        '
        'ComboBox16
        '
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(82, 846)
        Me.ComboBox16.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox16.TabIndex = 42
        Me.ComboBox16.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(32, 800)
        Me.Label21.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 25)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "1 -"
        Me.Label21.Visible = False
        '
        'ComboBox15
        '
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(82, 794)
        Me.ComboBox15.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox15.TabIndex = 40
        Me.ComboBox15.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(32, 748)
        Me.Label20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 25)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "1 -"
        Me.Label20.Visible = False
        '
        'ComboBox14
        '
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(82, 742)
        Me.ComboBox14.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox14.TabIndex = 38
        Me.ComboBox14.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(32, 696)
        Me.Label19.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 25)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "1 -"
        Me.Label19.Visible = False
        '
        'ComboBox13
        '
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(82, 690)
        Me.ComboBox13.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox13.TabIndex = 36
        Me.ComboBox13.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(32, 644)
        Me.Label18.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 25)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "1 -"
        Me.Label18.Visible = False
        '
        'ComboBox12
        '
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(82, 638)
        Me.ComboBox12.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox12.TabIndex = 34
        Me.ComboBox12.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(32, 592)
        Me.Label17.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 25)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "1 -"
        Me.Label17.Visible = False
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(82, 587)
        Me.ComboBox11.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox11.TabIndex = 32
        Me.ComboBox11.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(32, 540)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 25)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "1 -"
        Me.Label16.Visible = False
        '
        'ComboBox10
        '
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(82, 535)
        Me.ComboBox10.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox10.TabIndex = 30
        Me.ComboBox10.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(32, 488)
        Me.Label15.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 25)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "1 -"
        Me.Label15.Visible = False
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(82, 483)
        Me.ComboBox9.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox9.TabIndex = 28
        Me.ComboBox9.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(32, 437)
        Me.Label14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 25)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "1 -"
        Me.Label14.Visible = False
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(82, 431)
        Me.ComboBox8.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox8.TabIndex = 26
        Me.ComboBox8.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(32, 385)
        Me.Label13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 25)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "1 -"
        Me.Label13.Visible = False
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(82, 379)
        Me.ComboBox7.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox7.TabIndex = 24
        Me.ComboBox7.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(32, 333)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 25)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "1 -"
        Me.Label12.Visible = False
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(82, 327)
        Me.ComboBox6.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox6.TabIndex = 22
        Me.ComboBox6.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(32, 281)
        Me.Label11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 25)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "1 -"
        Me.Label11.Visible = False
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(82, 275)
        Me.ComboBox5.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox5.TabIndex = 20
        Me.ComboBox5.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(32, 229)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 25)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "1 -"
        Me.Label10.Visible = False
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(82, 223)
        Me.ComboBox4.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox4.TabIndex = 18
        Me.ComboBox4.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 177)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 25)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "1 -"
        Me.Label9.Visible = False
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(82, 171)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox3.TabIndex = 16
        Me.ComboBox3.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 125)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 25)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "1 -"
        Me.Label8.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(82, 119)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox2.TabIndex = 14
        Me.ComboBox2.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 73)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 25)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "1 -"
        Me.Label2.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(82, 67)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(124, 33)
        Me.ComboBox1.TabIndex = 12
        Me.ComboBox1.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 21)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 25)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "N"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(118, 21)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 25)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Angle"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(318, 458)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 25)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Rotation :"
        '
        'jRotacion
        '
        Me.jRotacion.DecimalPlaces = 1
        Me.jRotacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jRotacion.Location = New System.Drawing.Point(324, 488)
        Me.jRotacion.Margin = New System.Windows.Forms.Padding(6)
        Me.jRotacion.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jRotacion.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.jRotacion.Name = "jRotacion"
        Me.jRotacion.Size = New System.Drawing.Size(142, 37)
        Me.jRotacion.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 502)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 25)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Inclination :"
        '
        'jInclinacion
        '
        Me.jInclinacion.DecimalPlaces = 1
        Me.jInclinacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jInclinacion.Location = New System.Drawing.Point(138, 488)
        Me.jInclinacion.Margin = New System.Windows.Forms.Padding(6)
        Me.jInclinacion.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jInclinacion.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.jInclinacion.Name = "jInclinacion"
        Me.jInclinacion.Size = New System.Drawing.Size(138, 37)
        Me.jInclinacion.TabIndex = 23
        '
        'jLocate
        '
        Me.jLocate.Location = New System.Drawing.Point(300, 177)
        Me.jLocate.Margin = New System.Windows.Forms.Padding(6)
        Me.jLocate.Name = "jLocate"
        Me.jLocate.Size = New System.Drawing.Size(216, 44)
        Me.jLocate.TabIndex = 20
        Me.jLocate.Text = "Locate"
        Me.jLocate.UseVisualStyleBackColor = True
        '
        'jFine
        '
        Me.jFine.AutoSize = True
        Me.jFine.Location = New System.Drawing.Point(326, 242)
        Me.jFine.Margin = New System.Windows.Forms.Padding(6)
        Me.jFine.Name = "jFine"
        Me.jFine.Size = New System.Drawing.Size(197, 29)
        Me.jFine.TabIndex = 19
        Me.jFine.Text = "Fine increments"
        Me.jFine.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 256)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 25)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Location X Y Z"
        '
        'jZ
        '
        Me.jZ.DecimalPlaces = 1
        Me.jZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jZ.Location = New System.Drawing.Point(330, 287)
        Me.jZ.Margin = New System.Windows.Forms.Padding(6)
        Me.jZ.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jZ.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.jZ.Name = "jZ"
        Me.jZ.Size = New System.Drawing.Size(144, 37)
        Me.jZ.TabIndex = 17
        '
        'jY
        '
        Me.jY.DecimalPlaces = 1
        Me.jY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jY.Location = New System.Drawing.Point(168, 287)
        Me.jY.Margin = New System.Windows.Forms.Padding(6)
        Me.jY.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jY.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.jY.Name = "jY"
        Me.jY.Size = New System.Drawing.Size(150, 37)
        Me.jY.TabIndex = 16
        '
        'jX
        '
        Me.jX.DecimalPlaces = 1
        Me.jX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jX.Location = New System.Drawing.Point(6, 287)
        Me.jX.Margin = New System.Windows.Forms.Padding(6)
        Me.jX.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jX.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.jX.Name = "jX"
        Me.jX.Size = New System.Drawing.Size(150, 37)
        Me.jX.TabIndex = 15
        '
        'jName
        '
        Me.jName.FormattingEnabled = True
        Me.jName.Location = New System.Drawing.Point(300, 6)
        Me.jName.Margin = New System.Windows.Forms.Padding(6)
        Me.jName.Name = "jName"
        Me.jName.Size = New System.Drawing.Size(212, 33)
        Me.jName.TabIndex = 30
        '
        'jCambioName
        '
        Me.jCambioName.Location = New System.Drawing.Point(174, 6)
        Me.jCambioName.Margin = New System.Windows.Forms.Padding(6)
        Me.jCambioName.Name = "jCambioName"
        Me.jCambioName.Size = New System.Drawing.Size(114, 44)
        Me.jCambioName.TabIndex = 31
        Me.jCambioName.Text = "Name :"
        Me.jCambioName.UseVisualStyleBackColor = True
        '
        'jEstado
        '
        Me.jEstado.AutoSize = True
        Me.jEstado.Location = New System.Drawing.Point(12, 188)
        Me.jEstado.Margin = New System.Windows.Forms.Padding(6)
        Me.jEstado.Name = "jEstado"
        Me.jEstado.Size = New System.Drawing.Size(103, 29)
        Me.jEstado.TabIndex = 32
        Me.jEstado.Text = "Active"
        Me.jEstado.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 154)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 33
        Me.PictureBox1.TabStop = False
        '
        'jModel
        '
        Me.jModel.FormattingEnabled = True
        Me.jModel.Location = New System.Drawing.Point(300, 58)
        Me.jModel.Margin = New System.Windows.Forms.Padding(6)
        Me.jModel.Name = "jModel"
        Me.jModel.Size = New System.Drawing.Size(212, 33)
        Me.jModel.TabIndex = 34
        Me.jModel.Text = "OLA2600"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(204, 63)
        Me.Label47.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(83, 25)
        Me.Label47.TabIndex = 35
        Me.Label47.Text = "Model :"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(230, 110)
        Me.Label48.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(56, 25)
        Me.Label48.TabIndex = 37
        Me.Label48.Text = "Sub:"
        '
        'modeloSubTextbox
        '
        Me.modeloSubTextbox.Enabled = False
        Me.modeloSubTextbox.Location = New System.Drawing.Point(300, 110)
        Me.modeloSubTextbox.Margin = New System.Windows.Forms.Padding(6)
        Me.modeloSubTextbox.Name = "modeloSubTextbox"
        Me.modeloSubTextbox.Size = New System.Drawing.Size(212, 31)
        Me.modeloSubTextbox.TabIndex = 38
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(0, 413)
        Me.Label49.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(126, 25)
        Me.Label49.TabIndex = 39
        Me.Label49.Text = "Subs count:"
        '
        'jNumeroDeSubs
        '
        Me.jNumeroDeSubs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jNumeroDeSubs.Location = New System.Drawing.Point(134, 406)
        Me.jNumeroDeSubs.Margin = New System.Windows.Forms.Padding(6)
        Me.jNumeroDeSubs.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.jNumeroDeSubs.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.jNumeroDeSubs.Name = "jNumeroDeSubs"
        Me.jNumeroDeSubs.Size = New System.Drawing.Size(86, 37)
        Me.jNumeroDeSubs.TabIndex = 40
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(232, 354)
        Me.Label50.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(85, 25)
        Me.Label50.TabIndex = 41
        Me.Label50.Text = "Weight:"
        '
        'jPesoBumper
        '
        Me.jPesoBumper.Enabled = False
        Me.jPesoBumper.Location = New System.Drawing.Point(326, 348)
        Me.jPesoBumper.Margin = New System.Windows.Forms.Padding(6)
        Me.jPesoBumper.Name = "jPesoBumper"
        Me.jPesoBumper.Size = New System.Drawing.Size(186, 31)
        Me.jPesoBumper.TabIndex = 42
        '
        'jPesoMaximoBumper
        '
        Me.jPesoMaximoBumper.Enabled = False
        Me.jPesoMaximoBumper.Location = New System.Drawing.Point(324, 398)
        Me.jPesoMaximoBumper.Margin = New System.Windows.Forms.Padding(6)
        Me.jPesoMaximoBumper.Name = "jPesoMaximoBumper"
        Me.jPesoMaximoBumper.Size = New System.Drawing.Size(186, 31)
        Me.jPesoMaximoBumper.TabIndex = 44
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(252, 406)
        Me.Label51.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(59, 25)
        Me.Label51.TabIndex = 43
        Me.Label51.Text = "Max:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(4, 551)
        Me.Label52.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(121, 25)
        Me.Label52.TabIndex = 46
        Me.Label52.Text = "Bumper pin"
        '
        'comboBumper
        '
        Me.comboBumper.FormattingEnabled = True
        Me.comboBumper.Items.AddRange(New Object() {"No", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.comboBumper.Location = New System.Drawing.Point(138, 543)
        Me.comboBumper.Margin = New System.Windows.Forms.Padding(6)
        Me.comboBumper.Name = "comboBumper"
        Me.comboBumper.Size = New System.Drawing.Size(138, 33)
        Me.comboBumper.TabIndex = 47
        Me.comboBumper.Text = "No"
        '
        'ControlDeLineArray
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.comboBumper)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.jPesoMaximoBumper)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.jPesoBumper)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.jNumeroDeSubs)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.modeloSubTextbox)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.jModel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.jEstado)
        Me.Controls.Add(Me.jCambioName)
        Me.Controls.Add(Me.jName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.jNumeroDeCajas)
        Me.Controls.Add(Me.jPanelCajas)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.jRotacion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.jInclinacion)
        Me.Controls.Add(Me.jLocate)
        Me.Controls.Add(Me.jFine)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.jZ)
        Me.Controls.Add(Me.jY)
        Me.Controls.Add(Me.jX)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "ControlDeLineArray"
        Me.Size = New System.Drawing.Size(538, 1306)
        CType(Me.jNumeroDeCajas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.jPanelCajas.ResumeLayout(False)
        Me.jPanelCajas.PerformLayout()
        CType(Me.jRotacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jInclinacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jNumeroDeSubs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents jNumeroDeCajas As System.Windows.Forms.NumericUpDown
    Friend WithEvents jPanelCajas As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents jRotacion As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents jInclinacion As System.Windows.Forms.NumericUpDown
    Friend WithEvents jLocate As System.Windows.Forms.Button
    Friend WithEvents jFine As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents jY As System.Windows.Forms.NumericUpDown
    Friend WithEvents jX As System.Windows.Forms.NumericUpDown
    Friend WithEvents jName As System.Windows.Forms.ComboBox
    Friend WithEvents jCambioName As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ComboBox40 As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ComboBox39 As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents ComboBox38 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ComboBox37 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ComboBox36 As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ComboBox35 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ComboBox34 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents ComboBox33 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ComboBox32 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents jEstado As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents jModel As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents modeloSubTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents jNumeroDeSubs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents jPesoBumper As System.Windows.Forms.TextBox
    Friend WithEvents jPesoMaximoBumper As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents comboBumper As System.Windows.Forms.ComboBox

End Class
