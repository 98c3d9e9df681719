Partial Class FrmSteelBarSet
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSteelBarSet))
        Me.TxtSteelBarEs1 = New System.Windows.Forms.TextBox()
        Me.CboSteelBarShapeType1 = New System.Windows.Forms.ComboBox()
        Me.TxtSteelBarFy1 = New System.Windows.Forms.TextBox()
        Me.CboSteelBarDiameter1 = New System.Windows.Forms.ComboBox()
        Me.CboSteelbarmaterial1 = New System.Windows.Forms.ComboBox()
        Me.TXTSteelBarW12 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarW11 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarC12 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarC11 = New System.Windows.Forms.TextBox()
        Me.Butok = New System.Windows.Forms.Button()
        Me.ButHelp = New System.Windows.Forms.Button()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.sstable1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtSteelBarminrho1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSteelBarminrho2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtSteelBarEs2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CboSteelBarShapeType2 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC21 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC22 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXTSteelBarW21 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CboSteelbarmaterial2 = New System.Windows.Forms.ComboBox()
        Me.CboSteelBarDiameter2 = New System.Windows.Forms.ComboBox()
        Me.TxtSteelBarFy2 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarW22 = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtSteelBarminrho3 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtSteelBarEs3 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CboSteelBarShapeType3 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC31 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC32 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TXTSteelBarW31 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CboSteelbarmaterial3 = New System.Windows.Forms.ComboBox()
        Me.CboSteelBarDiameter3 = New System.Windows.Forms.ComboBox()
        Me.TxtSteelBarFy3 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarW32 = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtSteelBarminrho4 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtSteelBarEs4 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CboSteelBarShapeType4 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC41 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC42 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TXTSteelBarW41 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.CboSteelbarmaterial4 = New System.Windows.Forms.ComboBox()
        Me.CboSteelBarDiameter4 = New System.Windows.Forms.ComboBox()
        Me.TxtSteelBarFy4 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarW42 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtSteelBarminrho5 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtSteelBarEs5 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.CboSteelBarShapeType5 = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC51 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC52 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TXTSteelBarW51 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.CboSteelbarmaterial5 = New System.Windows.Forms.ComboBox()
        Me.CboSteelBarDiameter5 = New System.Windows.Forms.ComboBox()
        Me.TxtSteelBarFy5 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarW52 = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TxtSteelBarminrho6 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TxtSteelBarEs6 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.CboSteelBarShapeType6 = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC61 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC62 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TXTSteelBarW61 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.CboSteelbarmaterial6 = New System.Windows.Forms.ComboBox()
        Me.CboSteelBarDiameter6 = New System.Windows.Forms.ComboBox()
        Me.TxtSteelBarFy6 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarW62 = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TxtSteelBarminrho7 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TxtSteelBarEs7 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.CboSteelBarShapeType7 = New System.Windows.Forms.ComboBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC71 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC72 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TXTSteelBarW71 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.CboSteelbarmaterial7 = New System.Windows.Forms.ComboBox()
        Me.CboSteelBarDiameter7 = New System.Windows.Forms.ComboBox()
        Me.TxtSteelBarFy7 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarW72 = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.CboSteelBarShapeType9 = New System.Windows.Forms.ComboBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TxtSteelBarminrho8 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TxtSteelBarEs8 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TxtSteelBarFy9 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.CboSteelBarShapeType8 = New System.Windows.Forms.ComboBox()
        Me.CboSteelBarDiameter9 = New System.Windows.Forms.ComboBox()
        Me.CboSteelbarmaterial9 = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC81 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TXTSteelBarC82 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TXTSteelBarW81 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.CboSteelbarmaterial8 = New System.Windows.Forms.ComboBox()
        Me.CboSteelBarDiameter8 = New System.Windows.Forms.ComboBox()
        Me.TxtSteelBarFy8 = New System.Windows.Forms.TextBox()
        Me.TXTSteelBarW82 = New System.Windows.Forms.TextBox()
        Me.sstable1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.GroupBox6.SuspendLayout
        Me.TabPage4.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.TabPage7.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.TabPage3.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.TabPage5.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.TabPage6.SuspendLayout
        Me.GroupBox7.SuspendLayout
        Me.TabPage8.SuspendLayout
        Me.GroupBox8.SuspendLayout
        Me.SuspendLayout
        '
        'TxtSteelBarEs1
        '
        Me.TxtSteelBarEs1.Location = New System.Drawing.Point(201, 97)
        Me.TxtSteelBarEs1.Name = "TxtSteelBarEs1"
        Me.TxtSteelBarEs1.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarEs1.TabIndex = 39
        Me.TxtSteelBarEs1.Text = "0"
        '
        'CboSteelBarShapeType1
        '
        Me.CboSteelBarShapeType1.FormattingEnabled = true
        Me.CboSteelBarShapeType1.Items.AddRange(New Object() {"光圆", "带肋"})
        Me.CboSteelBarShapeType1.Location = New System.Drawing.Point(201, 242)
        Me.CboSteelBarShapeType1.Name = "CboSteelBarShapeType1"
        Me.CboSteelBarShapeType1.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarShapeType1.TabIndex = 36
        Me.CboSteelBarShapeType1.Text = "带肋"
        '
        'TxtSteelBarFy1
        '
        Me.TxtSteelBarFy1.Location = New System.Drawing.Point(201, 68)
        Me.TxtSteelBarFy1.Name = "TxtSteelBarFy1"
        Me.TxtSteelBarFy1.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarFy1.TabIndex = 27
        Me.TxtSteelBarFy1.Text = "0"
        '
        'CboSteelBarDiameter1
        '
        Me.CboSteelBarDiameter1.FormattingEnabled = true
        Me.CboSteelBarDiameter1.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "22", "25"})
        Me.CboSteelBarDiameter1.Location = New System.Drawing.Point(201, 40)
        Me.CboSteelBarDiameter1.Name = "CboSteelBarDiameter1"
        Me.CboSteelBarDiameter1.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarDiameter1.TabIndex = 25
        Me.CboSteelBarDiameter1.Text = "20"
        '
        'CboSteelbarmaterial1
        '
        Me.CboSteelbarmaterial1.FormattingEnabled = true
        Me.CboSteelbarmaterial1.Items.AddRange(New Object() {"HRB335", "HRB400", "RRB400", "HRB500"})
        Me.CboSteelbarmaterial1.Location = New System.Drawing.Point(201, 9)
        Me.CboSteelbarmaterial1.Name = "CboSteelbarmaterial1"
        Me.CboSteelbarmaterial1.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelbarmaterial1.TabIndex = 23
        Me.CboSteelbarmaterial1.Text = "HRB335"
        '
        'TXTSteelBarW12
        '
        Me.TXTSteelBarW12.Location = New System.Drawing.Point(201, 213)
        Me.TXTSteelBarW12.Name = "TXTSteelBarW12"
        Me.TXTSteelBarW12.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW12.TabIndex = 21
        Me.TXTSteelBarW12.Text = "0.3"
        '
        'TXTSteelBarW11
        '
        Me.TXTSteelBarW11.Location = New System.Drawing.Point(201, 184)
        Me.TXTSteelBarW11.Name = "TXTSteelBarW11"
        Me.TXTSteelBarW11.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW11.TabIndex = 19
        Me.TXTSteelBarW11.Text = "0.3"
        '
        'TXTSteelBarC12
        '
        Me.TXTSteelBarC12.Location = New System.Drawing.Point(201, 155)
        Me.TXTSteelBarC12.Name = "TXTSteelBarC12"
        Me.TXTSteelBarC12.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC12.TabIndex = 17
        Me.TXTSteelBarC12.Text = "40"
        '
        'TXTSteelBarC11
        '
        Me.TXTSteelBarC11.Location = New System.Drawing.Point(201, 126)
        Me.TXTSteelBarC11.Name = "TXTSteelBarC11"
        Me.TXTSteelBarC11.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC11.TabIndex = 15
        Me.TXTSteelBarC11.Text = "40"
        '
        'Butok
        '
        Me.Butok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Butok.Location = new System.Drawing.Point(61, 368)
        Me.Butok.Margin = New System.Windows.Forms.Padding(2)
        Me.Butok.Name = "Butok"
        Me.Butok.Size = New System.Drawing.Size(76, 23)
        Me.Butok.TabIndex = 39
        Me.Butok.Text = "确定"
        Me.Butok.UseVisualStyleBackColor = true
        '
        'ButHelp
        '
        Me.ButHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ButHelp.Location = new System.Drawing.Point(346, 368)
        Me.ButHelp.Margin = New System.Windows.Forms.Padding(2)
        Me.ButHelp.Name = "ButHelp"
        Me.ButHelp.Size = New System.Drawing.Size(76, 23)
        Me.ButHelp.TabIndex = 38
        Me.ButHelp.Text = "帮助"
        Me.ButHelp.UseVisualStyleBackColor = true
        '
        'ButClose
        '
        Me.ButClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButClose.Location = new System.Drawing.Point(200, 368)
        Me.ButClose.Margin = New System.Windows.Forms.Padding(2)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(76, 23)
        Me.ButClose.TabIndex = 37
        Me.ButClose.Text = "关闭"
        Me.ButClose.UseVisualStyleBackColor = true
        '
        'sstable1
        '
        Me.sstable1.Controls.Add(Me.TabPage1)
        Me.sstable1.Controls.Add(Me.TabPage4)
        Me.sstable1.Controls.Add(Me.TabPage7)
        Me.sstable1.Controls.Add(Me.TabPage3)
        Me.sstable1.Controls.Add(Me.TabPage2)
        Me.sstable1.Controls.Add(Me.TabPage5)
        Me.sstable1.Controls.Add(Me.TabPage6)
        Me.sstable1.Controls.Add(Me.TabPage8)
        Me.sstable1.Location = new System.Drawing.Point(5, 12)
        Me.sstable1.Name = "sstable1"
        Me.sstable1.SelectedIndex = 0
        Me.sstable1.Size = New System.Drawing.Size(473, 344)
        Me.sstable1.TabIndex = 42
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Location = new System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(465, 318)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "下桶壁配筋"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.TxtSteelBarminrho1)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.TxtSteelBarEs1)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.CboSteelBarShapeType1)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.TXTSteelBarC11)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.TXTSteelBarC12)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.TXTSteelBarW11)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.CboSteelbarmaterial1)
        Me.GroupBox6.Controls.Add(Me.CboSteelBarDiameter1)
        Me.GroupBox6.Controls.Add(Me.TxtSteelBarFy1)
        Me.GroupBox6.Controls.Add(Me.TXTSteelBarW12)
        Me.GroupBox6.Location = new System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(453, 302)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = false
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = new System.Drawing.Point(118, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "钢筋直径(mm)"
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.Location = new System.Drawing.Point(112, 273)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 12)
        Me.Label26.TabIndex = 55
        Me.Label26.Text = "最小配筋率(%)"
        '
        'TxtSteelBarminrho1
        '
        Me.TxtSteelBarminrho1.Location = new System.Drawing.Point(201, 270)
        Me.TxtSteelBarminrho1.Name = "TxtSteelBarminrho1"
        Me.TxtSteelBarminrho1.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarminrho1.TabIndex = 54
        Me.TxtSteelBarminrho1.Text = "70"
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Location = new System.Drawing.Point(142, 247)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 53
        Me.Label25.Text = "钢筋形状"
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Location = new System.Drawing.Point(82, 218)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(113, 12)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "外侧容许裂缝宽(mm)"
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.Location = new System.Drawing.Point(82, 189)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(113, 12)
        Me.Label23.TabIndex = 49
        Me.Label23.Text = "内侧容许裂缝宽(mm)"
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Location = new System.Drawing.Point(106, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 12)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "外侧保护层(mm)"
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.Location = new System.Drawing.Point(106, 131)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 12)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "内侧保护层(mm)"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = new System.Drawing.Point(112, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 12)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "弹性模量(MPa)"
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = new System.Drawing.Point(112, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 12)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "抗拉强度(MPa)"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = new System.Drawing.Point(142, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "钢筋类型"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Location = new System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(465, 318)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "下桶隔板"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtSteelBarminrho2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtSteelBarEs2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CboSteelBarShapeType2)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TXTSteelBarC21)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TXTSteelBarC22)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TXTSteelBarW21)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.CboSteelbarmaterial2)
        Me.GroupBox1.Controls.Add(Me.CboSteelBarDiameter2)
        Me.GroupBox1.Controls.Add(Me.TxtSteelBarFy2)
        Me.GroupBox1.Controls.Add(Me.TXTSteelBarW22)
        Me.GroupBox1.Location = new System.Drawing.Point(6, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(455, 302)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = false
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = new System.Drawing.Point(118, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "钢筋直径(mm)"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = new System.Drawing.Point(112, 273)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "最小配筋率(%)"
        '
        'TxtSteelBarminrho2
        '
        Me.TxtSteelBarminrho2.Location = new System.Drawing.Point(201, 270)
        Me.TxtSteelBarminrho2.Name = "TxtSteelBarminrho2"
        Me.TxtSteelBarminrho2.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarminrho2.TabIndex = 54
        Me.TxtSteelBarminrho2.Text = "0.2"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = new System.Drawing.Point(142, 247)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "钢筋形状"
        '
        'TxtSteelBarEs2
        '
        Me.TxtSteelBarEs2.Location = new System.Drawing.Point(201, 97)
        Me.TxtSteelBarEs2.Name = "TxtSteelBarEs2"
        Me.TxtSteelBarEs2.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarEs2.TabIndex = 39
        Me.TxtSteelBarEs2.Text = "210000000"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = new System.Drawing.Point(82, 218)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 12)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "外侧容许裂缝宽(mm)"
        Me.Label5.Visible = false
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Location = new System.Drawing.Point(106, 187)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "容许裂缝宽(mm)"
        '
        'CboSteelBarShapeType2
        '
        Me.CboSteelBarShapeType2.FormattingEnabled = true
        Me.CboSteelBarShapeType2.Items.AddRange(New Object() {"光圆", "带肋"})
        Me.CboSteelBarShapeType2.Location = new System.Drawing.Point(201, 242)
        Me.CboSteelBarShapeType2.Name = "CboSteelBarShapeType2"
        Me.CboSteelBarShapeType2.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarShapeType2.TabIndex = 36
        Me.CboSteelBarShapeType2.Text = "带肋"
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Location = new System.Drawing.Point(106, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 12)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "外侧保护层(mm)"
        Me.Label10.Visible = false
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Location = new System.Drawing.Point(130, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "保护层(mm)"
        '
        'TXTSteelBarC21
        '
        Me.TXTSteelBarC21.Location = new System.Drawing.Point(201, 126)
        Me.TXTSteelBarC21.Name = "TXTSteelBarC21"
        Me.TXTSteelBarC21.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC21.TabIndex = 15
        Me.TXTSteelBarC21.Text = "40"
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Location = new System.Drawing.Point(112, 102)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 12)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "弹性模量(MPa)"
        '
        'TXTSteelBarC22
        '
        Me.TXTSteelBarC22.Location = new System.Drawing.Point(201, 155)
        Me.TXTSteelBarC22.Name = "TXTSteelBarC22"
        Me.TXTSteelBarC22.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC22.TabIndex = 17
        Me.TXTSteelBarC22.Text = "40"
        Me.TXTSteelBarC22.Visible = false
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Location = new System.Drawing.Point(112, 73)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 12)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "抗拉强度(MPa)"
        '
        'TXTSteelBarW21
        '
        Me.TXTSteelBarW21.Location = new System.Drawing.Point(201, 184)
        Me.TXTSteelBarW21.Name = "TXTSteelBarW21"
        Me.TXTSteelBarW21.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW21.TabIndex = 19
        Me.TXTSteelBarW21.Text = "0.3"
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Location = new System.Drawing.Point(142, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "钢筋类型"
        '
        'CboSteelbarmaterial2
        '
        Me.CboSteelbarmaterial2.FormattingEnabled = true
        Me.CboSteelbarmaterial2.Items.AddRange(New Object() {"HRB335", "HRB400", "RRB400", "HRB500"})
        Me.CboSteelbarmaterial2.Location = new System.Drawing.Point(201, 9)
        Me.CboSteelbarmaterial2.Name = "CboSteelbarmaterial2"
        Me.CboSteelbarmaterial2.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelbarmaterial2.TabIndex = 23
        Me.CboSteelbarmaterial2.Text = "HRB400"
        '
        'CboSteelBarDiameter2
        '
        Me.CboSteelBarDiameter2.FormattingEnabled = true
        Me.CboSteelBarDiameter2.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "22", "25"})
        Me.CboSteelBarDiameter2.Location = new System.Drawing.Point(201, 40)
        Me.CboSteelBarDiameter2.Name = "CboSteelBarDiameter2"
        Me.CboSteelBarDiameter2.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarDiameter2.TabIndex = 25
        Me.CboSteelBarDiameter2.Tag = ""
        Me.CboSteelBarDiameter2.Text = "16"
        '
        'TxtSteelBarFy2
        '
        Me.TxtSteelBarFy2.Location = new System.Drawing.Point(201, 68)
        Me.TxtSteelBarFy2.Name = "TxtSteelBarFy2"
        Me.TxtSteelBarFy2.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarFy2.TabIndex = 27
        Me.TxtSteelBarFy2.Text = "350000"
        '
        'TXTSteelBarW22
        '
        Me.TXTSteelBarW22.Location = new System.Drawing.Point(201, 213)
        Me.TXTSteelBarW22.Name = "TXTSteelBarW22"
        Me.TXTSteelBarW22.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW22.TabIndex = 21
        Me.TXTSteelBarW22.Text = "0.3"
        Me.TXTSteelBarW22.Visible = false
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage7.Controls.Add(Me.GroupBox2)
        Me.TabPage7.Location = new System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(465, 318)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "下桶盖板"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.TxtSteelBarminrho3)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.TxtSteelBarEs3)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.CboSteelBarShapeType3)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.TXTSteelBarC31)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.TXTSteelBarC32)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.TXTSteelBarW31)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.CboSteelbarmaterial3)
        Me.GroupBox2.Controls.Add(Me.CboSteelBarDiameter3)
        Me.GroupBox2.Controls.Add(Me.TxtSteelBarFy3)
        Me.GroupBox2.Controls.Add(Me.TXTSteelBarW32)
        Me.GroupBox2.Location = new System.Drawing.Point(6, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(455, 302)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = false
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Location = new System.Drawing.Point(118, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 12)
        Me.Label15.TabIndex = 56
        Me.Label15.Text = "钢筋直径(mm)"
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.Location = new System.Drawing.Point(112, 273)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 12)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "最小配筋率(%)"
        '
        'TxtSteelBarminrho3
        '
        Me.TxtSteelBarminrho3.Location = new System.Drawing.Point(201, 270)
        Me.TxtSteelBarminrho3.Name = "TxtSteelBarminrho3"
        Me.TxtSteelBarminrho3.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarminrho3.TabIndex = 54
        Me.TxtSteelBarminrho3.Text = "0.2"
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Location = new System.Drawing.Point(142, 247)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "钢筋形状"
        '
        'TxtSteelBarEs3
        '
        Me.TxtSteelBarEs3.Location = new System.Drawing.Point(201, 97)
        Me.TxtSteelBarEs3.Name = "TxtSteelBarEs3"
        Me.TxtSteelBarEs3.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarEs3.TabIndex = 39
        Me.TxtSteelBarEs3.Text = "210000000"
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.Location = new System.Drawing.Point(82, 218)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 12)
        Me.Label18.TabIndex = 51
        Me.Label18.Text = "下侧容许裂缝宽(mm)"
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Location = new System.Drawing.Point(82, 189)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(113, 12)
        Me.Label20.TabIndex = 49
        Me.Label20.Text = "上侧容许裂缝宽(mm)"
        '
        'CboSteelBarShapeType3
        '
        Me.CboSteelBarShapeType3.FormattingEnabled = true
        Me.CboSteelBarShapeType3.Items.AddRange(New Object() {"光圆", "带肋"})
        Me.CboSteelBarShapeType3.Location = new System.Drawing.Point(201, 242)
        Me.CboSteelBarShapeType3.Name = "CboSteelBarShapeType3"
        Me.CboSteelBarShapeType3.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarShapeType3.TabIndex = 36
        Me.CboSteelBarShapeType3.Text = "带肋"
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.Location = new System.Drawing.Point(106, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(89, 12)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "下侧保护层(mm)"
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.Location = new System.Drawing.Point(106, 131)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 12)
        Me.Label27.TabIndex = 45
        Me.Label27.Text = "上侧保护层(mm)"
        '
        'TXTSteelBarC31
        '
        Me.TXTSteelBarC31.Location = new System.Drawing.Point(201, 126)
        Me.TXTSteelBarC31.Name = "TXTSteelBarC31"
        Me.TXTSteelBarC31.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC31.TabIndex = 15
        Me.TXTSteelBarC31.Text = "40"
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.Location = new System.Drawing.Point(112, 102)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(83, 12)
        Me.Label28.TabIndex = 43
        Me.Label28.Text = "弹性模量(MPa)"
        '
        'TXTSteelBarC32
        '
        Me.TXTSteelBarC32.Location = new System.Drawing.Point(201, 155)
        Me.TXTSteelBarC32.Name = "TXTSteelBarC32"
        Me.TXTSteelBarC32.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC32.TabIndex = 17
        Me.TXTSteelBarC32.Text = "40"
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.Location = new System.Drawing.Point(112, 73)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(83, 12)
        Me.Label29.TabIndex = 41
        Me.Label29.Text = "抗拉强度(MPa)"
        '
        'TXTSteelBarW31
        '
        Me.TXTSteelBarW31.Location = new System.Drawing.Point(201, 184)
        Me.TXTSteelBarW31.Name = "TXTSteelBarW31"
        Me.TXTSteelBarW31.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW31.TabIndex = 19
        Me.TXTSteelBarW31.Text = "0.3"
        '
        'Label30
        '
        Me.Label30.AutoSize = true
        Me.Label30.Location = new System.Drawing.Point(142, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 12)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "钢筋类型"
        '
        'CboSteelbarmaterial3
        '
        Me.CboSteelbarmaterial3.FormattingEnabled = true
        Me.CboSteelbarmaterial3.Items.AddRange(New Object() {"HRB335", "HRB400", "RRB400", "HRB500"})
        Me.CboSteelbarmaterial3.Location = new System.Drawing.Point(201, 9)
        Me.CboSteelbarmaterial3.Name = "CboSteelbarmaterial3"
        Me.CboSteelbarmaterial3.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelbarmaterial3.TabIndex = 23
        Me.CboSteelbarmaterial3.Text = "HRB400"
        '
        'CboSteelBarDiameter3
        '
        Me.CboSteelBarDiameter3.FormattingEnabled = true
        Me.CboSteelBarDiameter3.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "22", "25"})
        Me.CboSteelBarDiameter3.Location = new System.Drawing.Point(201, 40)
        Me.CboSteelBarDiameter3.Name = "CboSteelBarDiameter3"
        Me.CboSteelBarDiameter3.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarDiameter3.TabIndex = 25
        Me.CboSteelBarDiameter3.Text = "20"
        '
        'TxtSteelBarFy3
        '
        Me.TxtSteelBarFy3.Location = new System.Drawing.Point(201, 68)
        Me.TxtSteelBarFy3.Name = "TxtSteelBarFy3"
        Me.TxtSteelBarFy3.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarFy3.TabIndex = 27
        Me.TxtSteelBarFy3.Text = "35000"
        '
        'TXTSteelBarW32
        '
        Me.TXTSteelBarW32.Location = new System.Drawing.Point(201, 213)
        Me.TXTSteelBarW32.Name = "TXTSteelBarW32"
        Me.TXTSteelBarW32.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW32.TabIndex = 21
        Me.TXTSteelBarW32.Text = "0.3"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = new System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(465, 318)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "上桶底板"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.TxtSteelBarminrho4)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.TxtSteelBarEs4)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.CboSteelBarShapeType4)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.TXTSteelBarC41)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.TXTSteelBarC42)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.TXTSteelBarW41)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.CboSteelbarmaterial4)
        Me.GroupBox3.Controls.Add(Me.CboSteelBarDiameter4)
        Me.GroupBox3.Controls.Add(Me.TxtSteelBarFy4)
        Me.GroupBox3.Controls.Add(Me.TXTSteelBarW42)
        Me.GroupBox3.Location = new System.Drawing.Point(6, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(453, 302)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = false
        '
        'Label31
        '
        Me.Label31.AutoSize = true
        Me.Label31.Location = new System.Drawing.Point(118, 43)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(77, 12)
        Me.Label31.TabIndex = 56
        Me.Label31.Text = "钢筋直径(mm)"
        '
        'Label32
        '
        Me.Label32.AutoSize = true
        Me.Label32.Location = new System.Drawing.Point(112, 273)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 12)
        Me.Label32.TabIndex = 55
        Me.Label32.Text = "最小配筋率(%)"
        '
        'TxtSteelBarminrho4
        '
        Me.TxtSteelBarminrho4.Location = new System.Drawing.Point(201, 270)
        Me.TxtSteelBarminrho4.Name = "TxtSteelBarminrho4"
        Me.TxtSteelBarminrho4.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarminrho4.TabIndex = 54
        Me.TxtSteelBarminrho4.Text = "70"
        '
        'Label33
        '
        Me.Label33.AutoSize = true
        Me.Label33.Location = new System.Drawing.Point(142, 247)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 12)
        Me.Label33.TabIndex = 53
        Me.Label33.Text = "钢筋形状"
        '
        'TxtSteelBarEs4
        '
        Me.TxtSteelBarEs4.Location = new System.Drawing.Point(201, 97)
        Me.TxtSteelBarEs4.Name = "TxtSteelBarEs4"
        Me.TxtSteelBarEs4.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarEs4.TabIndex = 39
        Me.TxtSteelBarEs4.Text = "210000"
        '
        'Label34
        '
        Me.Label34.AutoSize = true
        Me.Label34.Location = new System.Drawing.Point(82, 218)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(113, 12)
        Me.Label34.TabIndex = 51
        Me.Label34.Text = "外侧容许裂缝宽(mm)"
        '
        'Label35
        '
        Me.Label35.AutoSize = true
        Me.Label35.Location = new System.Drawing.Point(82, 189)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(113, 12)
        Me.Label35.TabIndex = 49
        Me.Label35.Text = "内侧容许裂缝宽(mm)"
        '
        'CboSteelBarShapeType4
        '
        Me.CboSteelBarShapeType4.FormattingEnabled = true
        Me.CboSteelBarShapeType4.Items.AddRange(New Object() {"光圆", "带肋"})
        Me.CboSteelBarShapeType4.Location = new System.Drawing.Point(201, 242)
        Me.CboSteelBarShapeType4.Name = "CboSteelBarShapeType4"
        Me.CboSteelBarShapeType4.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarShapeType4.TabIndex = 36
        Me.CboSteelBarShapeType4.Text = "带肋"
        '
        'Label36
        '
        Me.Label36.AutoSize = true
        Me.Label36.Location = new System.Drawing.Point(106, 160)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(89, 12)
        Me.Label36.TabIndex = 47
        Me.Label36.Text = "外侧保护层(mm)"
        '
        'Label37
        '
        Me.Label37.AutoSize = true
        Me.Label37.Location = new System.Drawing.Point(106, 131)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 12)
        Me.Label37.TabIndex = 45
        Me.Label37.Text = "内侧保护层(mm)"
        '
        'TXTSteelBarC41
        '
        Me.TXTSteelBarC41.Location = new System.Drawing.Point(201, 126)
        Me.TXTSteelBarC41.Name = "TXTSteelBarC41"
        Me.TXTSteelBarC41.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC41.TabIndex = 15
        Me.TXTSteelBarC41.Text = "40"
        '
        'Label39
        '
        Me.Label39.AutoSize = true
        Me.Label39.Location = new System.Drawing.Point(112, 102)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 12)
        Me.Label39.TabIndex = 43
        Me.Label39.Text = "弹性模量(MPa)"
        '
        'TXTSteelBarC42
        '
        Me.TXTSteelBarC42.Location = new System.Drawing.Point(201, 155)
        Me.TXTSteelBarC42.Name = "TXTSteelBarC42"
        Me.TXTSteelBarC42.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC42.TabIndex = 17
        Me.TXTSteelBarC42.Text = "40"
        '
        'Label41
        '
        Me.Label41.AutoSize = true
        Me.Label41.Location = new System.Drawing.Point(112, 73)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(83, 12)
        Me.Label41.TabIndex = 41
        Me.Label41.Text = "抗拉强度(MPa)"
        '
        'TXTSteelBarW41
        '
        Me.TXTSteelBarW41.Location = new System.Drawing.Point(201, 184)
        Me.TXTSteelBarW41.Name = "TXTSteelBarW41"
        Me.TXTSteelBarW41.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW41.TabIndex = 19
        Me.TXTSteelBarW41.Text = "0.3"
        '
        'Label42
        '
        Me.Label42.AutoSize = true
        Me.Label42.Location = new System.Drawing.Point(142, 15)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(53, 12)
        Me.Label42.TabIndex = 38
        Me.Label42.Text = "钢筋类型"
        '
        'CboSteelbarmaterial4
        '
        Me.CboSteelbarmaterial4.FormattingEnabled = true
        Me.CboSteelbarmaterial4.Items.AddRange(New Object() {"HRB335", "HRB400", "RRB400", "HRB500"})
        Me.CboSteelbarmaterial4.Location = new System.Drawing.Point(201, 9)
        Me.CboSteelbarmaterial4.Name = "CboSteelbarmaterial4"
        Me.CboSteelbarmaterial4.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelbarmaterial4.TabIndex = 23
        Me.CboSteelbarmaterial4.Text = "HRB400"
        '
        'CboSteelBarDiameter4
        '
        Me.CboSteelBarDiameter4.FormattingEnabled = true
        Me.CboSteelBarDiameter4.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "22", "25"})
        Me.CboSteelBarDiameter4.Location = new System.Drawing.Point(201, 40)
        Me.CboSteelBarDiameter4.Name = "CboSteelBarDiameter4"
        Me.CboSteelBarDiameter4.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarDiameter4.TabIndex = 25
        Me.CboSteelBarDiameter4.Text = "20"
        '
        'TxtSteelBarFy4
        '
        Me.TxtSteelBarFy4.Location = new System.Drawing.Point(201, 68)
        Me.TxtSteelBarFy4.Name = "TxtSteelBarFy4"
        Me.TxtSteelBarFy4.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarFy4.TabIndex = 27
        Me.TxtSteelBarFy4.Text = "35000"
        '
        'TXTSteelBarW42
        '
        Me.TXTSteelBarW42.Location = new System.Drawing.Point(201, 213)
        Me.TXTSteelBarW42.Name = "TXTSteelBarW42"
        Me.TXTSteelBarW42.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW42.TabIndex = 21
        Me.TXTSteelBarW42.Text = "0.3"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = new System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(465, 318)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "上桶壁"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.TxtSteelBarminrho5)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.TxtSteelBarEs5)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.CboSteelBarShapeType5)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.TXTSteelBarC51)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.TXTSteelBarC52)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.TXTSteelBarW51)
        Me.GroupBox4.Controls.Add(Me.Label64)
        Me.GroupBox4.Controls.Add(Me.CboSteelbarmaterial5)
        Me.GroupBox4.Controls.Add(Me.CboSteelBarDiameter5)
        Me.GroupBox4.Controls.Add(Me.TxtSteelBarFy5)
        Me.GroupBox4.Controls.Add(Me.TXTSteelBarW52)
        Me.GroupBox4.Location = new System.Drawing.Point(6, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(456, 302)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = false
        '
        'Label43
        '
        Me.Label43.AutoSize = true
        Me.Label43.Location = new System.Drawing.Point(118, 43)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(77, 12)
        Me.Label43.TabIndex = 56
        Me.Label43.Text = "钢筋直径(mm)"
        '
        'Label44
        '
        Me.Label44.AutoSize = true
        Me.Label44.Location = new System.Drawing.Point(112, 273)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(83, 12)
        Me.Label44.TabIndex = 55
        Me.Label44.Text = "最小配筋率(%)"
        '
        'TxtSteelBarminrho5
        '
        Me.TxtSteelBarminrho5.Location = new System.Drawing.Point(201, 270)
        Me.TxtSteelBarminrho5.Name = "TxtSteelBarminrho5"
        Me.TxtSteelBarminrho5.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarminrho5.TabIndex = 54
        Me.TxtSteelBarminrho5.Text = "70"
        '
        'Label45
        '
        Me.Label45.AutoSize = true
        Me.Label45.Location = new System.Drawing.Point(142, 247)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(53, 12)
        Me.Label45.TabIndex = 53
        Me.Label45.Text = "钢筋形状"
        '
        'TxtSteelBarEs5
        '
        Me.TxtSteelBarEs5.Location = new System.Drawing.Point(201, 97)
        Me.TxtSteelBarEs5.Name = "TxtSteelBarEs5"
        Me.TxtSteelBarEs5.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarEs5.TabIndex = 39
        Me.TxtSteelBarEs5.Text = "0"
        '
        'Label46
        '
        Me.Label46.AutoSize = true
        Me.Label46.Location = new System.Drawing.Point(82, 218)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(113, 12)
        Me.Label46.TabIndex = 51
        Me.Label46.Text = "外侧容许裂缝宽(mm)"
        '
        'Label48
        '
        Me.Label48.AutoSize = true
        Me.Label48.Location = new System.Drawing.Point(82, 189)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(113, 12)
        Me.Label48.TabIndex = 49
        Me.Label48.Text = "内侧容许裂缝宽(mm)"
        '
        'CboSteelBarShapeType5
        '
        Me.CboSteelBarShapeType5.FormattingEnabled = true
        Me.CboSteelBarShapeType5.Items.AddRange(New Object() {"光圆", "带肋"})
        Me.CboSteelBarShapeType5.Location = new System.Drawing.Point(201, 242)
        Me.CboSteelBarShapeType5.Name = "CboSteelBarShapeType5"
        Me.CboSteelBarShapeType5.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarShapeType5.TabIndex = 36
        Me.CboSteelBarShapeType5.Text = "带肋"
        '
        'Label50
        '
        Me.Label50.AutoSize = true
        Me.Label50.Location = new System.Drawing.Point(106, 160)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(89, 12)
        Me.Label50.TabIndex = 47
        Me.Label50.Text = "外侧保护层(mm)"
        '
        'Label51
        '
        Me.Label51.AutoSize = true
        Me.Label51.Location = new System.Drawing.Point(106, 131)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(89, 12)
        Me.Label51.TabIndex = 45
        Me.Label51.Text = "内侧保护层(mm)"
        '
        'TXTSteelBarC51
        '
        Me.TXTSteelBarC51.Location = new System.Drawing.Point(201, 126)
        Me.TXTSteelBarC51.Name = "TXTSteelBarC51"
        Me.TXTSteelBarC51.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC51.TabIndex = 15
        Me.TXTSteelBarC51.Text = "40"
        '
        'Label52
        '
        Me.Label52.AutoSize = true
        Me.Label52.Location = new System.Drawing.Point(112, 102)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(83, 12)
        Me.Label52.TabIndex = 43
        Me.Label52.Text = "弹性模量(MPa)"
        '
        'TXTSteelBarC52
        '
        Me.TXTSteelBarC52.Location = new System.Drawing.Point(201, 155)
        Me.TXTSteelBarC52.Name = "TXTSteelBarC52"
        Me.TXTSteelBarC52.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC52.TabIndex = 17
        Me.TXTSteelBarC52.Text = "40"
        '
        'Label53
        '
        Me.Label53.AutoSize = true
        Me.Label53.Location = new System.Drawing.Point(112, 73)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(83, 12)
        Me.Label53.TabIndex = 41
        Me.Label53.Text = "抗拉强度(MPa)"
        '
        'TXTSteelBarW51
        '
        Me.TXTSteelBarW51.Location = new System.Drawing.Point(201, 184)
        Me.TXTSteelBarW51.Name = "TXTSteelBarW51"
        Me.TXTSteelBarW51.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW51.TabIndex = 19
        Me.TXTSteelBarW51.Text = "0.3"
        '
        'Label64
        '
        Me.Label64.AutoSize = true
        Me.Label64.Location = new System.Drawing.Point(142, 15)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(53, 12)
        Me.Label64.TabIndex = 38
        Me.Label64.Text = "钢筋类型"
        '
        'CboSteelbarmaterial5
        '
        Me.CboSteelbarmaterial5.FormattingEnabled = true
        Me.CboSteelbarmaterial5.Items.AddRange(New Object() {"HRB335", "HRB400", "RRB400", "HRB500"})
        Me.CboSteelbarmaterial5.Location = new System.Drawing.Point(201, 9)
        Me.CboSteelbarmaterial5.Name = "CboSteelbarmaterial5"
        Me.CboSteelbarmaterial5.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelbarmaterial5.TabIndex = 23
        Me.CboSteelbarmaterial5.Text = "HRB400"
        '
        'CboSteelBarDiameter5
        '
        Me.CboSteelBarDiameter5.FormattingEnabled = true
        Me.CboSteelBarDiameter5.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "22", "25"})
        Me.CboSteelBarDiameter5.Location = new System.Drawing.Point(201, 40)
        Me.CboSteelBarDiameter5.Name = "CboSteelBarDiameter5"
        Me.CboSteelBarDiameter5.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarDiameter5.TabIndex = 25
        Me.CboSteelBarDiameter5.Text = "20"
        '
        'TxtSteelBarFy5
        '
        Me.TxtSteelBarFy5.Location = new System.Drawing.Point(201, 68)
        Me.TxtSteelBarFy5.Name = "TxtSteelBarFy5"
        Me.TxtSteelBarFy5.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarFy5.TabIndex = 27
        Me.TxtSteelBarFy5.Text = "0"
        '
        'TXTSteelBarW52
        '
        Me.TXTSteelBarW52.Location = new System.Drawing.Point(201, 213)
        Me.TXTSteelBarW52.Name = "TXTSteelBarW52"
        Me.TXTSteelBarW52.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW52.TabIndex = 21
        Me.TXTSteelBarW52.Text = "0.3"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Location = new System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(465, 318)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "挡浪板"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label65)
        Me.GroupBox5.Controls.Add(Me.Label66)
        Me.GroupBox5.Controls.Add(Me.TxtSteelBarminrho6)
        Me.GroupBox5.Controls.Add(Me.Label67)
        Me.GroupBox5.Controls.Add(Me.TxtSteelBarEs6)
        Me.GroupBox5.Controls.Add(Me.Label68)
        Me.GroupBox5.Controls.Add(Me.Label69)
        Me.GroupBox5.Controls.Add(Me.CboSteelBarShapeType6)
        Me.GroupBox5.Controls.Add(Me.Label70)
        Me.GroupBox5.Controls.Add(Me.Label71)
        Me.GroupBox5.Controls.Add(Me.TXTSteelBarC61)
        Me.GroupBox5.Controls.Add(Me.Label72)
        Me.GroupBox5.Controls.Add(Me.TXTSteelBarC62)
        Me.GroupBox5.Controls.Add(Me.Label73)
        Me.GroupBox5.Controls.Add(Me.TXTSteelBarW61)
        Me.GroupBox5.Controls.Add(Me.Label74)
        Me.GroupBox5.Controls.Add(Me.CboSteelbarmaterial6)
        Me.GroupBox5.Controls.Add(Me.CboSteelBarDiameter6)
        Me.GroupBox5.Controls.Add(Me.TxtSteelBarFy6)
        Me.GroupBox5.Controls.Add(Me.TXTSteelBarW62)
        Me.GroupBox5.Location = new System.Drawing.Point(6, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(455, 302)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = false
        '
        'Label65
        '
        Me.Label65.AutoSize = true
        Me.Label65.Location = new System.Drawing.Point(118, 43)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(77, 12)
        Me.Label65.TabIndex = 56
        Me.Label65.Text = "钢筋直径(mm)"
        '
        'Label66
        '
        Me.Label66.AutoSize = true
        Me.Label66.Location = new System.Drawing.Point(112, 273)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(83, 12)
        Me.Label66.TabIndex = 55
        Me.Label66.Text = "最小配筋率(%)"
        '
        'TxtSteelBarminrho6
        '
        Me.TxtSteelBarminrho6.Location = new System.Drawing.Point(201, 270)
        Me.TxtSteelBarminrho6.Name = "TxtSteelBarminrho6"
        Me.TxtSteelBarminrho6.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarminrho6.TabIndex = 54
        Me.TxtSteelBarminrho6.Text = "70"
        '
        'Label67
        '
        Me.Label67.AutoSize = true
        Me.Label67.Location = new System.Drawing.Point(142, 247)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(53, 12)
        Me.Label67.TabIndex = 53
        Me.Label67.Text = "钢筋形状"
        '
        'TxtSteelBarEs6
        '
        Me.TxtSteelBarEs6.Location = new System.Drawing.Point(201, 97)
        Me.TxtSteelBarEs6.Name = "TxtSteelBarEs6"
        Me.TxtSteelBarEs6.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarEs6.TabIndex = 39
        Me.TxtSteelBarEs6.Text = "0"
        '
        'Label68
        '
        Me.Label68.AutoSize = true
        Me.Label68.Location = new System.Drawing.Point(82, 218)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(113, 12)
        Me.Label68.TabIndex = 51
        Me.Label68.Text = "外侧容许裂缝宽(mm)"
        '
        'Label69
        '
        Me.Label69.AutoSize = true
        Me.Label69.Location = new System.Drawing.Point(82, 189)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(113, 12)
        Me.Label69.TabIndex = 49
        Me.Label69.Text = "内侧容许裂缝宽(mm)"
        '
        'CboSteelBarShapeType6
        '
        Me.CboSteelBarShapeType6.FormattingEnabled = true
        Me.CboSteelBarShapeType6.Items.AddRange(New Object() {"光圆", "带肋"})
        Me.CboSteelBarShapeType6.Location = new System.Drawing.Point(201, 242)
        Me.CboSteelBarShapeType6.Name = "CboSteelBarShapeType6"
        Me.CboSteelBarShapeType6.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarShapeType6.TabIndex = 36
        Me.CboSteelBarShapeType6.Text = "带肋"
        '
        'Label70
        '
        Me.Label70.AutoSize = true
        Me.Label70.Location = new System.Drawing.Point(106, 160)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(89, 12)
        Me.Label70.TabIndex = 47
        Me.Label70.Text = "外侧保护层(mm)"
        '
        'Label71
        '
        Me.Label71.AutoSize = true
        Me.Label71.Location = new System.Drawing.Point(106, 131)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(89, 12)
        Me.Label71.TabIndex = 45
        Me.Label71.Text = "内侧保护层(mm)"
        '
        'TXTSteelBarC61
        '
        Me.TXTSteelBarC61.Location = new System.Drawing.Point(201, 126)
        Me.TXTSteelBarC61.Name = "TXTSteelBarC61"
        Me.TXTSteelBarC61.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC61.TabIndex = 15
        Me.TXTSteelBarC61.Text = "40"
        '
        'Label72
        '
        Me.Label72.AutoSize = true
        Me.Label72.Location = new System.Drawing.Point(112, 102)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(83, 12)
        Me.Label72.TabIndex = 43
        Me.Label72.Text = "弹性模量(MPa)"
        '
        'TXTSteelBarC62
        '
        Me.TXTSteelBarC62.Location = new System.Drawing.Point(201, 155)
        Me.TXTSteelBarC62.Name = "TXTSteelBarC62"
        Me.TXTSteelBarC62.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC62.TabIndex = 17
        Me.TXTSteelBarC62.Text = "40"
        '
        'Label73
        '
        Me.Label73.AutoSize = true
        Me.Label73.Location = new System.Drawing.Point(112, 73)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(83, 12)
        Me.Label73.TabIndex = 41
        Me.Label73.Text = "抗拉强度(MPa)"
        '
        'TXTSteelBarW61
        '
        Me.TXTSteelBarW61.Location = new System.Drawing.Point(201, 184)
        Me.TXTSteelBarW61.Name = "TXTSteelBarW61"
        Me.TXTSteelBarW61.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW61.TabIndex = 19
        Me.TXTSteelBarW61.Text = "0.3"
        '
        'Label74
        '
        Me.Label74.AutoSize = true
        Me.Label74.Location = new System.Drawing.Point(142, 15)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(53, 12)
        Me.Label74.TabIndex = 38
        Me.Label74.Text = "钢筋类型"
        '
        'CboSteelbarmaterial6
        '
        Me.CboSteelbarmaterial6.FormattingEnabled = true
        Me.CboSteelbarmaterial6.Items.AddRange(New Object() {"HRB335", "HRB400", "RRB400", "HRB500"})
        Me.CboSteelbarmaterial6.Location = new System.Drawing.Point(201, 9)
        Me.CboSteelbarmaterial6.Name = "CboSteelbarmaterial6"
        Me.CboSteelbarmaterial6.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelbarmaterial6.TabIndex = 23
        Me.CboSteelbarmaterial6.Text = "HRB400"
        '
        'CboSteelBarDiameter6
        '
        Me.CboSteelBarDiameter6.FormattingEnabled = true
        Me.CboSteelBarDiameter6.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "22", "25"})
        Me.CboSteelBarDiameter6.Location = new System.Drawing.Point(201, 40)
        Me.CboSteelBarDiameter6.Name = "CboSteelBarDiameter6"
        Me.CboSteelBarDiameter6.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarDiameter6.TabIndex = 25
        Me.CboSteelBarDiameter6.Text = "20"
        '
        'TxtSteelBarFy6
        '
        Me.TxtSteelBarFy6.Location = new System.Drawing.Point(201, 68)
        Me.TxtSteelBarFy6.Name = "TxtSteelBarFy6"
        Me.TxtSteelBarFy6.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarFy6.TabIndex = 27
        Me.TxtSteelBarFy6.Text = "0"
        '
        'TXTSteelBarW62
        '
        Me.TXTSteelBarW62.Location = new System.Drawing.Point(201, 213)
        Me.TXTSteelBarW62.Name = "TXTSteelBarW62"
        Me.TXTSteelBarW62.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW62.TabIndex = 21
        Me.TXTSteelBarW62.Text = "0.3"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage6.Controls.Add(Me.GroupBox7)
        Me.TabPage6.Location = new System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(465, 318)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "走道板"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.Controls.Add(Me.Label76)
        Me.GroupBox7.Controls.Add(Me.TxtSteelBarminrho7)
        Me.GroupBox7.Controls.Add(Me.Label77)
        Me.GroupBox7.Controls.Add(Me.TxtSteelBarEs7)
        Me.GroupBox7.Controls.Add(Me.Label78)
        Me.GroupBox7.Controls.Add(Me.Label79)
        Me.GroupBox7.Controls.Add(Me.CboSteelBarShapeType7)
        Me.GroupBox7.Controls.Add(Me.Label80)
        Me.GroupBox7.Controls.Add(Me.Label81)
        Me.GroupBox7.Controls.Add(Me.TXTSteelBarC71)
        Me.GroupBox7.Controls.Add(Me.Label82)
        Me.GroupBox7.Controls.Add(Me.TXTSteelBarC72)
        Me.GroupBox7.Controls.Add(Me.Label83)
        Me.GroupBox7.Controls.Add(Me.TXTSteelBarW71)
        Me.GroupBox7.Controls.Add(Me.Label84)
        Me.GroupBox7.Controls.Add(Me.CboSteelbarmaterial7)
        Me.GroupBox7.Controls.Add(Me.CboSteelBarDiameter7)
        Me.GroupBox7.Controls.Add(Me.TxtSteelBarFy7)
        Me.GroupBox7.Controls.Add(Me.TXTSteelBarW72)
        Me.GroupBox7.Location = new System.Drawing.Point(6, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(455, 302)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = false
        '
        'Label75
        '
        Me.Label75.AutoSize = true
        Me.Label75.Location = new System.Drawing.Point(118, 43)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(77, 12)
        Me.Label75.TabIndex = 56
        Me.Label75.Text = "钢筋直径(mm)"
        '
        'Label76
        '
        Me.Label76.AutoSize = true
        Me.Label76.Location = new System.Drawing.Point(112, 273)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(83, 12)
        Me.Label76.TabIndex = 55
        Me.Label76.Text = "最小配筋率(%)"
        '
        'TxtSteelBarminrho7
        '
        Me.TxtSteelBarminrho7.Location = new System.Drawing.Point(201, 270)
        Me.TxtSteelBarminrho7.Name = "TxtSteelBarminrho7"
        Me.TxtSteelBarminrho7.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarminrho7.TabIndex = 54
        Me.TxtSteelBarminrho7.Text = "70"
        '
        'Label77
        '
        Me.Label77.AutoSize = true
        Me.Label77.Location = new System.Drawing.Point(142, 247)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(53, 12)
        Me.Label77.TabIndex = 53
        Me.Label77.Text = "钢筋形状"
        '
        'TxtSteelBarEs7
        '
        Me.TxtSteelBarEs7.Location = new System.Drawing.Point(201, 97)
        Me.TxtSteelBarEs7.Name = "TxtSteelBarEs7"
        Me.TxtSteelBarEs7.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarEs7.TabIndex = 39
        Me.TxtSteelBarEs7.Text = "0"
        '
        'Label78
        '
        Me.Label78.AutoSize = true
        Me.Label78.Location = new System.Drawing.Point(82, 218)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(113, 12)
        Me.Label78.TabIndex = 51
        Me.Label78.Text = "下侧容许裂缝宽(mm)"
        '
        'Label79
        '
        Me.Label79.AutoSize = true
        Me.Label79.Location = new System.Drawing.Point(82, 189)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(113, 12)
        Me.Label79.TabIndex = 49
        Me.Label79.Text = "上侧容许裂缝宽(mm)"
        '
        'CboSteelBarShapeType7
        '
        Me.CboSteelBarShapeType7.FormattingEnabled = true
        Me.CboSteelBarShapeType7.Items.AddRange(New Object() {"光圆", "带肋"})
        Me.CboSteelBarShapeType7.Location = new System.Drawing.Point(201, 242)
        Me.CboSteelBarShapeType7.Name = "CboSteelBarShapeType7"
        Me.CboSteelBarShapeType7.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarShapeType7.TabIndex = 36
        Me.CboSteelBarShapeType7.Text = "带肋"
        '
        'Label80
        '
        Me.Label80.AutoSize = true
        Me.Label80.Location = new System.Drawing.Point(106, 160)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(89, 12)
        Me.Label80.TabIndex = 47
        Me.Label80.Text = "下侧保护层(mm)"
        '
        'Label81
        '
        Me.Label81.AutoSize = true
        Me.Label81.Location = new System.Drawing.Point(106, 131)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(89, 12)
        Me.Label81.TabIndex = 45
        Me.Label81.Text = "上侧保护层(mm)"
        '
        'TXTSteelBarC71
        '
        Me.TXTSteelBarC71.Location = new System.Drawing.Point(201, 126)
        Me.TXTSteelBarC71.Name = "TXTSteelBarC71"
        Me.TXTSteelBarC71.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC71.TabIndex = 15
        Me.TXTSteelBarC71.Text = "40"
        '
        'Label82
        '
        Me.Label82.AutoSize = true
        Me.Label82.Location = new System.Drawing.Point(112, 102)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(83, 12)
        Me.Label82.TabIndex = 43
        Me.Label82.Text = "弹性模量(MPa)"
        '
        'TXTSteelBarC72
        '
        Me.TXTSteelBarC72.Location = new System.Drawing.Point(201, 155)
        Me.TXTSteelBarC72.Name = "TXTSteelBarC72"
        Me.TXTSteelBarC72.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC72.TabIndex = 17
        Me.TXTSteelBarC72.Text = "40"
        '
        'Label83
        '
        Me.Label83.AutoSize = true
        Me.Label83.Location = new System.Drawing.Point(112, 73)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(83, 12)
        Me.Label83.TabIndex = 41
        Me.Label83.Text = "抗拉强度(MPa)"
        '
        'TXTSteelBarW71
        '
        Me.TXTSteelBarW71.Location = new System.Drawing.Point(201, 184)
        Me.TXTSteelBarW71.Name = "TXTSteelBarW71"
        Me.TXTSteelBarW71.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW71.TabIndex = 19
        Me.TXTSteelBarW71.Text = "0.3"
        '
        'Label84
        '
        Me.Label84.AutoSize = true
        Me.Label84.Location = new System.Drawing.Point(142, 15)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(53, 12)
        Me.Label84.TabIndex = 38
        Me.Label84.Text = "钢筋类型"
        '
        'CboSteelbarmaterial7
        '
        Me.CboSteelbarmaterial7.FormattingEnabled = true
        Me.CboSteelbarmaterial7.Items.AddRange(New Object() {"HRB335", "HRB400", "RRB400", "HRB500"})
        Me.CboSteelbarmaterial7.Location = new System.Drawing.Point(201, 9)
        Me.CboSteelbarmaterial7.Name = "CboSteelbarmaterial7"
        Me.CboSteelbarmaterial7.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelbarmaterial7.TabIndex = 23
        Me.CboSteelbarmaterial7.Text = "HRB400"
        '
        'CboSteelBarDiameter7
        '
        Me.CboSteelBarDiameter7.FormattingEnabled = true
        Me.CboSteelBarDiameter7.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "22", "25"})
        Me.CboSteelBarDiameter7.Location = new System.Drawing.Point(201, 40)
        Me.CboSteelBarDiameter7.Name = "CboSteelBarDiameter7"
        Me.CboSteelBarDiameter7.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarDiameter7.TabIndex = 25
        Me.CboSteelBarDiameter7.Text = "20"
        '
        'TxtSteelBarFy7
        '
        Me.TxtSteelBarFy7.Location = new System.Drawing.Point(201, 68)
        Me.TxtSteelBarFy7.Name = "TxtSteelBarFy7"
        Me.TxtSteelBarFy7.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarFy7.TabIndex = 27
        Me.TxtSteelBarFy7.Text = "0"
        '
        'TXTSteelBarW72
        '
        Me.TXTSteelBarW72.Location = new System.Drawing.Point(201, 213)
        Me.TXTSteelBarW72.Name = "TXTSteelBarW72"
        Me.TXTSteelBarW72.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW72.TabIndex = 21
        Me.TXTSteelBarW72.Text = "0.3"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage8.Controls.Add(Me.GroupBox8)
        Me.TabPage8.Location = new System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(465, 318)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "下桶隔梁"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label95)
        Me.GroupBox8.Controls.Add(Me.Label85)
        Me.GroupBox8.Controls.Add(Me.Label86)
        Me.GroupBox8.Controls.Add(Me.CboSteelBarShapeType9)
        Me.GroupBox8.Controls.Add(Me.Label62)
        Me.GroupBox8.Controls.Add(Me.TxtSteelBarminrho8)
        Me.GroupBox8.Controls.Add(Me.Label87)
        Me.GroupBox8.Controls.Add(Me.TxtSteelBarEs8)
        Me.GroupBox8.Controls.Add(Me.Label88)
        Me.GroupBox8.Controls.Add(Me.TxtSteelBarFy9)
        Me.GroupBox8.Controls.Add(Me.Label60)
        Me.GroupBox8.Controls.Add(Me.Label89)
        Me.GroupBox8.Controls.Add(Me.CboSteelBarShapeType8)
        Me.GroupBox8.Controls.Add(Me.CboSteelBarDiameter9)
        Me.GroupBox8.Controls.Add(Me.CboSteelbarmaterial9)
        Me.GroupBox8.Controls.Add(Me.Label90)
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Controls.Add(Me.Label91)
        Me.GroupBox8.Controls.Add(Me.TXTSteelBarC81)
        Me.GroupBox8.Controls.Add(Me.Label92)
        Me.GroupBox8.Controls.Add(Me.TXTSteelBarC82)
        Me.GroupBox8.Controls.Add(Me.Label93)
        Me.GroupBox8.Controls.Add(Me.TXTSteelBarW81)
        Me.GroupBox8.Controls.Add(Me.Label94)
        Me.GroupBox8.Controls.Add(Me.CboSteelbarmaterial8)
        Me.GroupBox8.Controls.Add(Me.CboSteelBarDiameter8)
        Me.GroupBox8.Controls.Add(Me.TxtSteelBarFy8)
        Me.GroupBox8.Controls.Add(Me.TXTSteelBarW82)
        Me.GroupBox8.Location = new System.Drawing.Point(6, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(455, 302)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = false
        '
        'Label95
        '
        Me.Label95.AutoSize = true
        Me.Label95.Location = new System.Drawing.Point(276, 46)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(77, 12)
        Me.Label95.TabIndex = 66
        Me.Label95.Text = "箍筋直径(mm)"
        '
        'Label85
        '
        Me.Label85.AutoSize = true
        Me.Label85.Location = new System.Drawing.Point(50, 46)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(77, 12)
        Me.Label85.TabIndex = 56
        Me.Label85.Text = "钢筋直径(mm)"
        '
        'Label86
        '
        Me.Label86.AutoSize = true
        Me.Label86.Location = new System.Drawing.Point(44, 275)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(83, 12)
        Me.Label86.TabIndex = 55
        Me.Label86.Text = "最小配筋率(%)"
        '
        'CboSteelBarShapeType9
        '
        Me.CboSteelBarShapeType9.FormattingEnabled = true
        Me.CboSteelBarShapeType9.Items.AddRange(New Object() {"光圆", "带肋"})
        Me.CboSteelBarShapeType9.Location = new System.Drawing.Point(359, 101)
        Me.CboSteelBarShapeType9.Name = "CboSteelBarShapeType9"
        Me.CboSteelBarShapeType9.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarShapeType9.TabIndex = 65
        Me.CboSteelBarShapeType9.Text = "带肋"
        Me.CboSteelBarShapeType9.Visible = false
        '
        'Label62
        '
        Me.Label62.AutoSize = true
        Me.Label62.Location = new System.Drawing.Point(300, 104)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(53, 12)
        Me.Label62.TabIndex = 64
        Me.Label62.Text = "箍筋形状"
        Me.Label62.Visible = false
        '
        'TxtSteelBarminrho8
        '
        Me.TxtSteelBarminrho8.Location = new System.Drawing.Point(133, 272)
        Me.TxtSteelBarminrho8.Name = "TxtSteelBarminrho8"
        Me.TxtSteelBarminrho8.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarminrho8.TabIndex = 54
        Me.TxtSteelBarminrho8.Text = "70"
        '
        'Label87
        '
        Me.Label87.AutoSize = true
        Me.Label87.Location = new System.Drawing.Point(74, 249)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(53, 12)
        Me.Label87.TabIndex = 53
        Me.Label87.Text = "钢筋形状"
        '
        'TxtSteelBarEs8
        '
        Me.TxtSteelBarEs8.Location = new System.Drawing.Point(133, 99)
        Me.TxtSteelBarEs8.Name = "TxtSteelBarEs8"
        Me.TxtSteelBarEs8.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarEs8.TabIndex = 39
        Me.TxtSteelBarEs8.Text = "0"
        '
        'Label88
        '
        Me.Label88.AutoSize = true
        Me.Label88.Location = new System.Drawing.Point(14, 220)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(113, 12)
        Me.Label88.TabIndex = 51
        Me.Label88.Text = "下侧容许裂缝宽(mm)"
        '
        'TxtSteelBarFy9
        '
        Me.TxtSteelBarFy9.Location = new System.Drawing.Point(362, 70)
        Me.TxtSteelBarFy9.Name = "TxtSteelBarFy9"
        Me.TxtSteelBarFy9.Size = New System.Drawing.Size(72, 21)
        Me.TxtSteelBarFy9.TabIndex = 60
        Me.TxtSteelBarFy9.Text = "0"
        '
        'Label60
        '
        Me.Label60.AutoSize = true
        Me.Label60.Location = new System.Drawing.Point(249, 73)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(107, 12)
        Me.Label60.TabIndex = 61
        Me.Label60.Text = "箍筋抗拉强度(MPa)"
        '
        'Label89
        '
        Me.Label89.AutoSize = true
        Me.Label89.Location = new System.Drawing.Point(14, 191)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(113, 12)
        Me.Label89.TabIndex = 49
        Me.Label89.Text = "上侧容许裂缝宽(mm)"
        '
        'CboSteelBarShapeType8
        '
        Me.CboSteelBarShapeType8.FormattingEnabled = true
        Me.CboSteelBarShapeType8.Items.AddRange(New Object() {"光圆", "带肋"})
        Me.CboSteelBarShapeType8.Location = new System.Drawing.Point(133, 244)
        Me.CboSteelBarShapeType8.Name = "CboSteelBarShapeType8"
        Me.CboSteelBarShapeType8.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarShapeType8.TabIndex = 36
        Me.CboSteelBarShapeType8.Text = "带肋"
        '
        'CboSteelBarDiameter9
        '
        Me.CboSteelBarDiameter9.FormattingEnabled = true
        Me.CboSteelBarDiameter9.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "22", "25"})
        Me.CboSteelBarDiameter9.Location = new System.Drawing.Point(362, 43)
        Me.CboSteelBarDiameter9.Name = "CboSteelBarDiameter9"
        Me.CboSteelBarDiameter9.Size = New System.Drawing.Size(72, 20)
        Me.CboSteelBarDiameter9.TabIndex = 59
        Me.CboSteelBarDiameter9.Text = "16"
        '
        'CboSteelbarmaterial9
        '
        Me.CboSteelbarmaterial9.FormattingEnabled = true
        Me.CboSteelbarmaterial9.Items.AddRange(New Object() {"HRB335", "HRB400", "RRB400", "HRB500"})
        Me.CboSteelbarmaterial9.Location = new System.Drawing.Point(362, 11)
        Me.CboSteelbarmaterial9.Name = "CboSteelbarmaterial9"
        Me.CboSteelbarmaterial9.Size = New System.Drawing.Size(72, 20)
        Me.CboSteelbarmaterial9.TabIndex = 57
        Me.CboSteelbarmaterial9.Text = "HRB335"
        '
        'Label90
        '
        Me.Label90.AutoSize = true
        Me.Label90.Location = new System.Drawing.Point(38, 162)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(89, 12)
        Me.Label90.TabIndex = 47
        Me.Label90.Text = "下侧保护层(mm)"
        '
        'Label59
        '
        Me.Label59.AutoSize = true
        Me.Label59.Location = new System.Drawing.Point(303, 17)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(53, 12)
        Me.Label59.TabIndex = 58
        Me.Label59.Text = "箍筋类型"
        '
        'Label91
        '
        Me.Label91.AutoSize = true
        Me.Label91.Location = new System.Drawing.Point(38, 133)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(89, 12)
        Me.Label91.TabIndex = 45
        Me.Label91.Text = "上侧保护层(mm)"
        '
        'TXTSteelBarC81
        '
        Me.TXTSteelBarC81.Location = new System.Drawing.Point(133, 128)
        Me.TXTSteelBarC81.Name = "TXTSteelBarC81"
        Me.TXTSteelBarC81.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC81.TabIndex = 15
        Me.TXTSteelBarC81.Text = "40"
        '
        'Label92
        '
        Me.Label92.AutoSize = true
        Me.Label92.Location = new System.Drawing.Point(44, 104)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(83, 12)
        Me.Label92.TabIndex = 43
        Me.Label92.Text = "弹性模量(MPa)"
        '
        'TXTSteelBarC82
        '
        Me.TXTSteelBarC82.Location = new System.Drawing.Point(133, 157)
        Me.TXTSteelBarC82.Name = "TXTSteelBarC82"
        Me.TXTSteelBarC82.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarC82.TabIndex = 17
        Me.TXTSteelBarC82.Text = "40"
        '
        'Label93
        '
        Me.Label93.AutoSize = true
        Me.Label93.Location = new System.Drawing.Point(44, 75)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(83, 12)
        Me.Label93.TabIndex = 41
        Me.Label93.Text = "抗拉强度(MPa)"
        '
        'TXTSteelBarW81
        '
        Me.TXTSteelBarW81.Location = new System.Drawing.Point(133, 186)
        Me.TXTSteelBarW81.Name = "TXTSteelBarW81"
        Me.TXTSteelBarW81.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW81.TabIndex = 19
        Me.TXTSteelBarW81.Text = "0.3"
        '
        'Label94
        '
        Me.Label94.AutoSize = true
        Me.Label94.Location = new System.Drawing.Point(74, 17)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(53, 12)
        Me.Label94.TabIndex = 38
        Me.Label94.Text = "纵筋类型"
        '
        'CboSteelbarmaterial8
        '
        Me.CboSteelbarmaterial8.FormattingEnabled = true
        Me.CboSteelbarmaterial8.Items.AddRange(New Object() {"HRB335", "HRB400", "RRB400", "HRB500"})
        Me.CboSteelbarmaterial8.Location = new System.Drawing.Point(133, 11)
        Me.CboSteelbarmaterial8.Name = "CboSteelbarmaterial8"
        Me.CboSteelbarmaterial8.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelbarmaterial8.TabIndex = 23
        Me.CboSteelbarmaterial8.Text = "HRB400"
        '
        'CboSteelBarDiameter8
        '
        Me.CboSteelBarDiameter8.FormattingEnabled = true
        Me.CboSteelBarDiameter8.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "22", "25"})
        Me.CboSteelBarDiameter8.Location = new System.Drawing.Point(133, 42)
        Me.CboSteelBarDiameter8.Name = "CboSteelBarDiameter8"
        Me.CboSteelBarDiameter8.Size = New System.Drawing.Size(75, 20)
        Me.CboSteelBarDiameter8.TabIndex = 25
        Me.CboSteelBarDiameter8.Text = "16"
        '
        'TxtSteelBarFy8
        '
        Me.TxtSteelBarFy8.Location = new System.Drawing.Point(133, 70)
        Me.TxtSteelBarFy8.Name = "TxtSteelBarFy8"
        Me.TxtSteelBarFy8.Size = New System.Drawing.Size(75, 21)
        Me.TxtSteelBarFy8.TabIndex = 27
        Me.TxtSteelBarFy8.Text = "0"
        '
        'TXTSteelBarW82
        '
        Me.TXTSteelBarW82.Location = new System.Drawing.Point(133, 215)
        Me.TXTSteelBarW82.Name = "TXTSteelBarW82"
        Me.TXTSteelBarW82.Size = New System.Drawing.Size(75, 21)
        Me.TXTSteelBarW82.TabIndex = 21
        Me.TXTSteelBarW82.Text = "0.3"
        '
        'FrmSteelBarSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 402)
        Me.Controls.Add(Me.sstable1)
        Me.Controls.Add(Me.Butok)
        Me.Controls.Add(Me.ButHelp)
        Me.Controls.Add(Me.ButClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "FrmSteelBarSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " 配筋参数设置"
        Me.sstable1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox6.PerformLayout
        Me.TabPage4.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.TabPage7.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.TabPage3.ResumeLayout(false)
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.TabPage5.ResumeLayout(false)
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox5.PerformLayout
        Me.TabPage6.ResumeLayout(false)
        Me.GroupBox7.ResumeLayout(false)
        Me.GroupBox7.PerformLayout
        Me.TabPage8.ResumeLayout(false)
        Me.GroupBox8.ResumeLayout(false)
        Me.GroupBox8.PerformLayout
        Me.ResumeLayout(false)

End Sub
End Class
