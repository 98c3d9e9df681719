<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSlopeSolve
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSlopeSolve))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.pagTC = New System.Windows.Forms.TabPage()
        Me.txtscale = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtz0 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtX0 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtNodeID = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Dbtable_Node = New DBTABLE()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Dbtable_GroundLine = New DBTABLE()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.buttshowTC = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Dbtable_Area = New DBTABLE()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonAutoCombination = New System.Windows.Forms.Button()
        Me.Dbtable_DesignLoadCombination = New DBTABLE()
        Me.PGKZ = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CboMethod = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.CMDSTOP = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtPileExcessL = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPileCoeff = New System.Windows.Forms.TextBox()
        Me.chkPile = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtControPointy = New System.Windows.Forms.TextBox()
        Me.txtControPointx = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PICZDHMJS = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXTB = New System.Windows.Forms.TextBox()
        Me.CBOSlideFaceType = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupY = New System.Windows.Forms.GroupBox()
        Me.TXTDSlope = New System.Windows.Forms.TextBox()
        Me.LabZX = New System.Windows.Forms.Label()
        Me.TXTDR = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXTDtheta = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TXTDxy = New System.Windows.Forms.TextBox()
        Me.cmdCumputing = New System.Windows.Forms.Button()
        Me.TXTSafeCoeff = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ButDXF = New System.Windows.Forms.Button()
        Me.ButOk = New System.Windows.Forms.Button()
        Me.Buthelp = New System.Windows.Forms.Button()
        Me.Butclose = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PicTC = New System.Windows.Forms.PictureBox()
        Me.Pichm = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CboTCLX = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PicFZ = New System.Windows.Forms.PictureBox()
        Me.PicDH = New System.Windows.Forms.PictureBox()
        Me.Pic02 = New System.Windows.Forms.PictureBox()
        Me.Pic01 = New System.Windows.Forms.PictureBox()
        Me.Pic00 = New System.Windows.Forms.PictureBox()
        Me.ButtonAutoCreateSoilArea = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout
        Me.pagTC.SuspendLayout
        Me.TabControl2.SuspendLayout
        Me.TabPage2.SuspendLayout
        CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage3.SuspendLayout
        CType(Me.PictureBox4,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage1.SuspendLayout
        Me.PGKZ.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.GroupBox2.SuspendLayout
        CType(Me.PICZDHMJS,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupY.SuspendLayout
        Me.GroupBox10.SuspendLayout
        CType(Me.PicTC,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Pichm,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PicFZ,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PicDH,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Pic02,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Pic01,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Pic00,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.pagTC)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.PGKZ)
        Me.TabControl1.Location = New System.Drawing.Point(0, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(851, 568)
        Me.TabControl1.TabIndex = 196
        '
        'pagTC
        '
        Me.pagTC.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.pagTC.Controls.Add(Me.txtscale)
        Me.pagTC.Controls.Add(Me.Label25)
        Me.pagTC.Controls.Add(Me.txtz0)
        Me.pagTC.Controls.Add(Me.Label24)
        Me.pagTC.Controls.Add(Me.TxtX0)
        Me.pagTC.Controls.Add(Me.Button1)
        Me.pagTC.Controls.Add(Me.Label21)
        Me.pagTC.Controls.Add(Me.TxtNodeID)
        Me.pagTC.Controls.Add(Me.Label16)
        Me.pagTC.Controls.Add(Me.Dbtable_Node)
        Me.pagTC.Controls.Add(Me.Label17)
        Me.pagTC.Controls.Add(Me.Label4)
        Me.pagTC.Controls.Add(Me.TabControl2)
        Me.pagTC.Location = New System.Drawing.Point(4, 22)
        Me.pagTC.Name = "pagTC"
        Me.pagTC.Size = New System.Drawing.Size(843, 542)
        Me.pagTC.TabIndex = 0
        Me.pagTC.Text = "土层参数"
        '
        'txtscale
        '
        Me.txtscale.Location = New System.Drawing.Point(640, 23)
        Me.txtscale.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtscale.Name = "txtscale"
        Me.txtscale.Size = New System.Drawing.Size(68, 21)
        Me.txtscale.TabIndex = 23
        Me.txtscale.Text = "1.0"
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.Location = New System.Drawing.Point(608, 27)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 12)
        Me.Label25.TabIndex = 22
        Me.Label25.Text = "比例"
        '
        'txtz0
        '
        Me.txtz0.Location = New System.Drawing.Point(534, 23)
        Me.txtz0.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtz0.Name = "txtz0"
        Me.txtz0.Size = New System.Drawing.Size(68, 21)
        Me.txtz0.TabIndex = 21
        Me.txtz0.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Location = New System.Drawing.Point(512, 27)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(17, 12)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "z="
        '
        'TxtX0
        '
        Me.TxtX0.Location = New System.Drawing.Point(432, 24)
        Me.TxtX0.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TxtX0.Name = "TxtX0"
        Me.TxtX0.Size = New System.Drawing.Size(68, 21)
        Me.TxtX0.TabIndex = 19
        Me.TxtX0.Text = "0"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(14, 18)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(277, 30)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "坐标转换(指定节点坐标，然后平移)>>"
        Me.Button1.UseVisualStyleBackColor = true
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.Location = New System.Drawing.Point(410, 28)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(17, 12)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "x="
        '
        'TxtNodeID
        '
        Me.TxtNodeID.Location = New System.Drawing.Point(338, 26)
        Me.TxtNodeID.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TxtNodeID.Name = "TxtNodeID"
        Me.TxtNodeID.Size = New System.Drawing.Size(68, 21)
        Me.TxtNodeID.TabIndex = 16
        Me.TxtNodeID.Text = "1"
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.Location = New System.Drawing.Point(295, 30)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 12)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "节点号"
        '
        'Dbtable_Node
        '
        Me.Dbtable_Node.AllowUserToAddRows = false
        Me.Dbtable_Node.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Dbtable_Node.AutoIncrement = false
        Me.Dbtable_Node.AutoIncrementID = false
        Me.Dbtable_Node.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable_Node.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable_Node.ColumnHeadersHeight = 40
        Me.Dbtable_Node.ColumnHeadersVisible = true
        Me.Dbtable_Node.Database = Nothing
        Me.Dbtable_Node.DataMember = ""
        Me.Dbtable_Node.DataSource = Nothing
        Me.Dbtable_Node.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable_Node.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable_Node.IsEdit = true
        Me.Dbtable_Node.ISReadOnly = false
        Me.Dbtable_Node.IsShowBotton = true
        Me.Dbtable_Node.Location = New System.Drawing.Point(10, 54)
        Me.Dbtable_Node.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Dbtable_Node.Name = "Dbtable_Node"
        Me.Dbtable_Node.RowHeadersVisible = true
        Me.Dbtable_Node.RowHeadersWidth = 41
        Me.Dbtable_Node.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable_Node.SetColumnsDefaultValue = false
        Me.Dbtable_Node.Size = New System.Drawing.Size(829, 121)
        Me.Dbtable_Node.StringArray = "|"
        Me.Dbtable_Node.TabIndex = 14
        Me.Dbtable_Node.Title = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.Location = New System.Drawing.Point(133, 544)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(353, 12)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "注：dxf文件格式为R12，线条只包含土层线，并且土层区域封闭。"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(21, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(629, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "（左面为坡外侧，右面为坡内侧，土层区域就是计算区域，请适当选择左右边界范围，挡土墙左顶点x=0,z=顶部高"& _ 
            "程）"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Location = New System.Drawing.Point(7, 182)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(833, 357)
        Me.TabControl2.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.Dbtable_GroundLine)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.PictureBox3)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage2.Size = New System.Drawing.Size(825, 331)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "坡线"
        '
        'Dbtable_GroundLine
        '
        Me.Dbtable_GroundLine.AllowUserToAddRows = false
        Me.Dbtable_GroundLine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Dbtable_GroundLine.AutoIncrement = false
        Me.Dbtable_GroundLine.AutoIncrementID = false
        Me.Dbtable_GroundLine.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable_GroundLine.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable_GroundLine.ColumnHeadersHeight = 40
        Me.Dbtable_GroundLine.ColumnHeadersVisible = true
        Me.Dbtable_GroundLine.Database = Nothing
        Me.Dbtable_GroundLine.DataMember = ""
        Me.Dbtable_GroundLine.DataSource = Nothing
        Me.Dbtable_GroundLine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable_GroundLine.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable_GroundLine.IsEdit = true
        Me.Dbtable_GroundLine.ISReadOnly = false
        Me.Dbtable_GroundLine.IsShowBotton = true
        Me.Dbtable_GroundLine.Location = New System.Drawing.Point(4, 18)
        Me.Dbtable_GroundLine.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Dbtable_GroundLine.Name = "Dbtable_GroundLine"
        Me.Dbtable_GroundLine.RowHeadersVisible = true
        Me.Dbtable_GroundLine.RowHeadersWidth = 41
        Me.Dbtable_GroundLine.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable_GroundLine.SetColumnsDefaultValue = false
        Me.Dbtable_GroundLine.Size = New System.Drawing.Size(623, 303)
        Me.Dbtable_GroundLine.StringArray = "|"
        Me.Dbtable_GroundLine.TabIndex = 14
        Me.Dbtable_GroundLine.Title = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(642, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 30)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "图示中的节点编号依次为1、2、3、4"
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"),System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(644, 33)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(158, 158)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 12
        Me.PictureBox3.TabStop = false
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(635, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(185, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Tag = ""
        Me.Label6.Text = "注：节点边界编号按照顺时针输入"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.buttshowTC)
        Me.TabPage3.Controls.Add(Me.PictureBox4)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Dbtable_Area)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage3.Size = New System.Drawing.Size(825, 331)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "土层区域"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label18.Location = New System.Drawing.Point(133, 303)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(390, 15)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "注：提供图形区域显示，可以对照区域进行土层选择。"
        '
        'buttshowTC
        '
        Me.buttshowTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.buttshowTC.Location = New System.Drawing.Point(7, 294)
        Me.buttshowTC.Name = "buttshowTC"
        Me.buttshowTC.Size = New System.Drawing.Size(120, 30)
        Me.buttshowTC.TabIndex = 16
        Me.buttshowTC.Text = "土层区域显示"
        Me.buttshowTC.UseVisualStyleBackColor = true
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"),System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(666, 24)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(131, 131)
        Me.PictureBox4.TabIndex = 13
        Me.PictureBox4.TabStop = false
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(652, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(164, 65)
        Me.Label9.TabIndex = 12
        Me.Label9.Tag = "。"
        Me.Label9.Text = "注：区域按照逆时针输入，中间用"",""隔开，图示中第一个区域为1,5,6,2，第二个区域为2,"& _ 
            "6,7,4,3，第三个区域为8,9,7,6,5"
        '
        'Dbtable_Area
        '
        Me.Dbtable_Area.AllowUserToAddRows = false
        Me.Dbtable_Area.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Dbtable_Area.AutoIncrement = false
        Me.Dbtable_Area.AutoIncrementID = false
        Me.Dbtable_Area.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable_Area.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable_Area.ColumnHeadersHeight = 40
        Me.Dbtable_Area.ColumnHeadersVisible = true
        Me.Dbtable_Area.Database = Nothing
        Me.Dbtable_Area.DataMember = ""
        Me.Dbtable_Area.DataSource = Nothing
        Me.Dbtable_Area.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable_Area.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable_Area.IsEdit = true
        Me.Dbtable_Area.ISReadOnly = false
        Me.Dbtable_Area.IsShowBotton = true
        Me.Dbtable_Area.Location = New System.Drawing.Point(7, 7)
        Me.Dbtable_Area.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Dbtable_Area.Name = "Dbtable_Area"
        Me.Dbtable_Area.RowHeadersVisible = true
        Me.Dbtable_Area.RowHeadersWidth = 41
        Me.Dbtable_Area.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable_Area.SetColumnsDefaultValue = false
        Me.Dbtable_Area.Size = New System.Drawing.Size(638, 284)
        Me.Dbtable_Area.StringArray = "|"
        Me.Dbtable_Area.TabIndex = 18
        Me.Dbtable_Area.Title = ""
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ButtonAutoCombination)
        Me.TabPage1.Controls.Add(Me.Dbtable_DesignLoadCombination)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(843, 542)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "组合"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 508)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(557, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "注：整体稳定计算时，持久组合采用土层固结快剪指标，短暂组合和地震组合采用土层(固"& _ 
            "快)快剪指标。"
        '
        'ButtonAutoCombination
        '
        Me.ButtonAutoCombination.Location = New System.Drawing.Point(10, 15)
        Me.ButtonAutoCombination.Name = "ButtonAutoCombination"
        Me.ButtonAutoCombination.Size = New System.Drawing.Size(120, 30)
        Me.ButtonAutoCombination.TabIndex = 6
        Me.ButtonAutoCombination.Text = "自动生成组合>>"
        Me.ButtonAutoCombination.UseVisualStyleBackColor = true
        '
        'Dbtable_DesignLoadCombination
        '
        Me.Dbtable_DesignLoadCombination.AllowUserToAddRows = false
        Me.Dbtable_DesignLoadCombination.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Dbtable_DesignLoadCombination.AutoIncrement = false
        Me.Dbtable_DesignLoadCombination.AutoIncrementID = false
        Me.Dbtable_DesignLoadCombination.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable_DesignLoadCombination.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable_DesignLoadCombination.ColumnHeadersHeight = 40
        Me.Dbtable_DesignLoadCombination.ColumnHeadersVisible = true
        Me.Dbtable_DesignLoadCombination.Database = Nothing
        Me.Dbtable_DesignLoadCombination.DataMember = ""
        Me.Dbtable_DesignLoadCombination.DataSource = Nothing
        Me.Dbtable_DesignLoadCombination.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable_DesignLoadCombination.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable_DesignLoadCombination.IsEdit = true
        Me.Dbtable_DesignLoadCombination.ISReadOnly = false
        Me.Dbtable_DesignLoadCombination.IsShowBotton = true
        Me.Dbtable_DesignLoadCombination.Location = New System.Drawing.Point(4, 41)
        Me.Dbtable_DesignLoadCombination.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Dbtable_DesignLoadCombination.Name = "Dbtable_DesignLoadCombination"
        Me.Dbtable_DesignLoadCombination.RowHeadersVisible = true
        Me.Dbtable_DesignLoadCombination.RowHeadersWidth = 41
        Me.Dbtable_DesignLoadCombination.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable_DesignLoadCombination.SetColumnsDefaultValue = false
        Me.Dbtable_DesignLoadCombination.Size = New System.Drawing.Size(835, 463)
        Me.Dbtable_DesignLoadCombination.StringArray = "|"
        Me.Dbtable_DesignLoadCombination.TabIndex = 5
        Me.Dbtable_DesignLoadCombination.Title = ""
        '
        'PGKZ
        '
        Me.PGKZ.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PGKZ.Controls.Add(Me.GroupBox3)
        Me.PGKZ.Controls.Add(Me.Label55)
        Me.PGKZ.Controls.Add(Me.CMDSTOP)
        Me.PGKZ.Controls.Add(Me.GroupBox2)
        Me.PGKZ.Controls.Add(Me.cmdCumputing)
        Me.PGKZ.Controls.Add(Me.TXTSafeCoeff)
        Me.PGKZ.Controls.Add(Me.ProgressBar1)
        Me.PGKZ.Location = New System.Drawing.Point(4, 22)
        Me.PGKZ.Name = "PGKZ"
        Me.PGKZ.Size = New System.Drawing.Size(843, 542)
        Me.PGKZ.TabIndex = 1
        Me.PGKZ.Text = "计算控制"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.CboMethod)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Location = New System.Drawing.Point(19, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(816, 54)
        Me.GroupBox3.TabIndex = 188
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "土条控制参数"
        '
        'CboMethod
        '
        Me.CboMethod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CboMethod.FormattingEnabled = true
        Me.CboMethod.Items.AddRange(New Object() {"瑞典条分法", "毕肖普法", "复合滑动面法"})
        Me.CboMethod.Location = New System.Drawing.Point(69, 20)
        Me.CboMethod.Name = "CboMethod"
        Me.CboMethod.Size = New System.Drawing.Size(739, 20)
        Me.CboMethod.TabIndex = 192
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.Location = New System.Drawing.Point(10, 23)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 189
        Me.Label23.Text = "计算方法"
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label55.AutoSize = true
        Me.Label55.Location = New System.Drawing.Point(289, 496)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(65, 12)
        Me.Label55.TabIndex = 193
        Me.Label55.Text = "安全系数："
        '
        'CMDSTOP
        '
        Me.CMDSTOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.CMDSTOP.Location = New System.Drawing.Point(163, 491)
        Me.CMDSTOP.Name = "CMDSTOP"
        Me.CMDSTOP.Size = New System.Drawing.Size(120, 23)
        Me.CMDSTOP.TabIndex = 194
        Me.CMDSTOP.Text = "停止计算"
        Me.CMDSTOP.UseVisualStyleBackColor = true
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TxtPileExcessL)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtPileCoeff)
        Me.GroupBox2.Controls.Add(Me.chkPile)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtControPointy)
        Me.GroupBox2.Controls.Add(Me.txtControPointx)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.PICZDHMJS)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TXTB)
        Me.GroupBox2.Controls.Add(Me.CBOSlideFaceType)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.GroupY)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(816, 376)
        Me.GroupBox2.TabIndex = 187
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "滑面计算控制参数"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(583, 246)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(193, 52)
        Me.Label12.TabIndex = 205
        Me.Label12.Text = "注：桩基参与系数表示计算时桩抗剪力等于桩抗剪力乘该系数，桩富裕长度表示桩底以上该长度内不参与"& _ 
            "抗滑计算。"
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.Location = New System.Drawing.Point(204, 280)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 12)
        Me.Label14.TabIndex = 204
        Me.Label14.Text = "桩富裕长度(m)"
        '
        'TxtPileExcessL
        '
        Me.TxtPileExcessL.Location = New System.Drawing.Point(293, 277)
        Me.TxtPileExcessL.Name = "TxtPileExcessL"
        Me.TxtPileExcessL.Size = New System.Drawing.Size(60, 21)
        Me.TxtPileExcessL.TabIndex = 203
        Me.TxtPileExcessL.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Location = New System.Drawing.Point(38, 280)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 12)
        Me.Label15.TabIndex = 202
        Me.Label15.Text = "桩基参与系数"
        '
        'txtPileCoeff
        '
        Me.txtPileCoeff.Location = New System.Drawing.Point(118, 277)
        Me.txtPileCoeff.Name = "txtPileCoeff"
        Me.txtPileCoeff.Size = New System.Drawing.Size(60, 21)
        Me.txtPileCoeff.TabIndex = 201
        Me.txtPileCoeff.Text = "0"
        '
        'chkPile
        '
        Me.chkPile.AutoSize = true
        Me.chkPile.Location = New System.Drawing.Point(40, 234)
        Me.chkPile.Name = "chkPile"
        Me.chkPile.Size = New System.Drawing.Size(108, 16)
        Me.chkPile.TabIndex = 200
        Me.chkPile.Text = "考虑桩抗剪作用"
        Me.chkPile.UseVisualStyleBackColor = true
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Location = New System.Drawing.Point(195, 97)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 12)
        Me.Label11.TabIndex = 197
        Me.Label11.Text = "挡土墙后踵y(m)"
        '
        'txtControPointy
        '
        Me.txtControPointy.Location = New System.Drawing.Point(290, 94)
        Me.txtControPointy.Name = "txtControPointy"
        Me.txtControPointy.ShortcutsEnabled = false
        Me.txtControPointy.Size = New System.Drawing.Size(60, 21)
        Me.txtControPointy.TabIndex = 196
        '
        'txtControPointx
        '
        Me.txtControPointx.Location = New System.Drawing.Point(118, 95)
        Me.txtControPointx.Name = "txtControPointx"
        Me.txtControPointx.ShortcutsEnabled = false
        Me.txtControPointx.Size = New System.Drawing.Size(60, 21)
        Me.txtControPointx.TabIndex = 195
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Location = New System.Drawing.Point(20, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 12)
        Me.Label10.TabIndex = 194
        Me.Label10.Text = "挡土墙后踵x(m)"
        '
        'PICZDHMJS
        '
        Me.PICZDHMJS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PICZDHMJS.Location = New System.Drawing.Point(585, 20)
        Me.PICZDHMJS.Name = "PICZDHMJS"
        Me.PICZDHMJS.Size = New System.Drawing.Size(191, 210)
        Me.PICZDHMJS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PICZDHMJS.TabIndex = 180
        Me.PICZDHMJS.TabStop = false
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Location = New System.Drawing.Point(38, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 12)
        Me.Label13.TabIndex = 188
        Me.Label13.Text = "土条宽度(m)"
        '
        'TXTB
        '
        Me.TXTB.Location = New System.Drawing.Point(118, 55)
        Me.TXTB.Name = "TXTB"
        Me.TXTB.ShortcutsEnabled = false
        Me.TXTB.Size = New System.Drawing.Size(60, 21)
        Me.TXTB.TabIndex = 187
        '
        'CBOSlideFaceType
        '
        Me.CBOSlideFaceType.FormattingEnabled = true
        Me.CBOSlideFaceType.Items.AddRange(New Object() {"圆弧滑面", "复合圆弧滑面"})
        Me.CBOSlideFaceType.Location = New System.Drawing.Point(80, 23)
        Me.CBOSlideFaceType.Name = "CBOSlideFaceType"
        Me.CBOSlideFaceType.Size = New System.Drawing.Size(297, 20)
        Me.CBOSlideFaceType.TabIndex = 193
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.Location = New System.Drawing.Point(21, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 191
        Me.Label29.Text = "滑面形状"
        '
        'GroupY
        '
        Me.GroupY.Controls.Add(Me.TXTDSlope)
        Me.GroupY.Controls.Add(Me.LabZX)
        Me.GroupY.Controls.Add(Me.TXTDR)
        Me.GroupY.Controls.Add(Me.Label2)
        Me.GroupY.Controls.Add(Me.TXTDtheta)
        Me.GroupY.Controls.Add(Me.Label3)
        Me.GroupY.Controls.Add(Me.Label8)
        Me.GroupY.Controls.Add(Me.TXTDxy)
        Me.GroupY.Location = New System.Drawing.Point(23, 122)
        Me.GroupY.Name = "GroupY"
        Me.GroupY.Size = New System.Drawing.Size(354, 97)
        Me.GroupY.TabIndex = 182
        Me.GroupY.TabStop = false
        Me.GroupY.Text = "搜索步长"
        '
        'TXTDSlope
        '
        Me.TXTDSlope.Location = New System.Drawing.Point(95, 27)
        Me.TXTDSlope.Name = "TXTDSlope"
        Me.TXTDSlope.Size = New System.Drawing.Size(60, 21)
        Me.TXTDSlope.TabIndex = 158
        Me.TXTDSlope.Text = "0"
        '
        'LabZX
        '
        Me.LabZX.AutoSize = true
        Me.LabZX.Location = New System.Drawing.Point(15, 30)
        Me.LabZX.Name = "LabZX"
        Me.LabZX.Size = New System.Drawing.Size(71, 12)
        Me.LabZX.TabIndex = 157
        Me.LabZX.Text = "边界步长(m)"
        '
        'TXTDR
        '
        Me.TXTDR.Location = New System.Drawing.Point(95, 27)
        Me.TXTDR.Name = "TXTDR"
        Me.TXTDR.Size = New System.Drawing.Size(60, 21)
        Me.TXTDR.TabIndex = 151
        Me.TXTDR.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(17, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "角度步长(°)"
        '
        'TXTDtheta
        '
        Me.TXTDtheta.Location = New System.Drawing.Point(95, 68)
        Me.TXTDtheta.Name = "TXTDtheta"
        Me.TXTDtheta.Size = New System.Drawing.Size(60, 21)
        Me.TXTDtheta.TabIndex = 155
        Me.TXTDtheta.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(15, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 12)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "半径步长(m)"
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(187, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 12)
        Me.Label8.TabIndex = 154
        Me.Label8.Text = "圆心步长(m)"
        '
        'TXTDxy
        '
        Me.TXTDxy.Location = New System.Drawing.Point(267, 27)
        Me.TXTDxy.Name = "TXTDxy"
        Me.TXTDxy.Size = New System.Drawing.Size(60, 21)
        Me.TXTDxy.TabIndex = 153
        Me.TXTDxy.Text = "0"
        '
        'cmdCumputing
        '
        Me.cmdCumputing.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdCumputing.Location = New System.Drawing.Point(21, 491)
        Me.cmdCumputing.Name = "cmdCumputing"
        Me.cmdCumputing.Size = New System.Drawing.Size(120, 23)
        Me.cmdCumputing.TabIndex = 189
        Me.cmdCumputing.Text = "立即计算>>>"
        Me.cmdCumputing.UseVisualStyleBackColor = true
        '
        'TXTSafeCoeff
        '
        Me.TXTSafeCoeff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.TXTSafeCoeff.Location = New System.Drawing.Point(358, 493)
        Me.TXTSafeCoeff.Name = "TXTSafeCoeff"
        Me.TXTSafeCoeff.Size = New System.Drawing.Size(60, 21)
        Me.TXTSafeCoeff.TabIndex = 192
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(424, 493)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(411, 21)
        Me.ProgressBar1.TabIndex = 190
        Me.ProgressBar1.Visible = false
        '
        'ButDXF
        '
        Me.ButDXF.Location = New System.Drawing.Point(267, 1)
        Me.ButDXF.Name = "ButDXF"
        Me.ButDXF.Size = New System.Drawing.Size(235, 23)
        Me.ButDXF.TabIndex = 11
        Me.ButDXF.Text = "导入DXF文件"
        Me.ButDXF.UseVisualStyleBackColor = true
        '
        'ButOk
        '
        Me.ButOk.Location = New System.Drawing.Point(255, 603)
        Me.ButOk.Name = "ButOk"
        Me.ButOk.Size = New System.Drawing.Size(75, 23)
        Me.ButOk.TabIndex = 199
        Me.ButOk.Text = "确定"
        Me.ButOk.UseVisualStyleBackColor = true
        '
        'Buthelp
        '
        Me.Buthelp.Location = New System.Drawing.Point(518, 603)
        Me.Buthelp.Name = "Buthelp"
        Me.Buthelp.Size = New System.Drawing.Size(75, 23)
        Me.Buthelp.TabIndex = 198
        Me.Buthelp.Text = "帮助"
        Me.Buthelp.UseVisualStyleBackColor = true
        '
        'Butclose
        '
        Me.Butclose.Location = New System.Drawing.Point(382, 603)
        Me.Butclose.Name = "Butclose"
        Me.Butclose.Size = New System.Drawing.Size(75, 23)
        Me.Butclose.TabIndex = 197
        Me.Butclose.Text = "取消"
        Me.Butclose.UseVisualStyleBackColor = true
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'BackgroundWorker1
        '
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label5)
        Me.GroupBox10.Controls.Add(Me.PicTC)
        Me.GroupBox10.Controls.Add(Me.Pichm)
        Me.GroupBox10.Controls.Add(Me.Label19)
        Me.GroupBox10.Controls.Add(Me.Label22)
        Me.GroupBox10.Controls.Add(Me.CboTCLX)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Location = New System.Drawing.Point(929, 254)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(464, 372)
        Me.GroupBox10.TabIndex = 200
        Me.GroupBox10.TabStop = false
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(17, 324)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(443, 36)
        Me.Label5.TabIndex = 173
        Me.Label5.Text = "注：等厚土层无需用户再设置土层区域,只需要给定计算范围即可；复杂土层需要用"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"户根据实际情况设置土层区域范围，设置"& _ 
            "边坡线。"
        '
        'PicTC
        '
        Me.PicTC.BackColor = System.Drawing.SystemColors.Control
        Me.PicTC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicTC.Image = CType(resources.GetObject("PicTC.Image"),System.Drawing.Image)
        Me.PicTC.Location = New System.Drawing.Point(266, 152)
        Me.PicTC.Name = "PicTC"
        Me.PicTC.Size = New System.Drawing.Size(177, 160)
        Me.PicTC.TabIndex = 172
        Me.PicTC.TabStop = false
        '
        'Pichm
        '
        Me.Pichm.BackColor = System.Drawing.SystemColors.Control
        Me.Pichm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pichm.Image = CType(resources.GetObject("Pichm.Image"),System.Drawing.Image)
        Me.Pichm.Location = New System.Drawing.Point(19, 152)
        Me.Pichm.Name = "Pichm"
        Me.Pichm.Size = New System.Drawing.Size(180, 160)
        Me.Pichm.TabIndex = 171
        Me.Pichm.TabStop = false
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.Location = New System.Drawing.Point(17, 87)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 12)
        Me.Label19.TabIndex = 147
        Me.Label19.Text = "滑动面形状："
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Location = New System.Drawing.Point(17, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 12)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "计算方法："
        '
        'CboTCLX
        '
        Me.CboTCLX.FormattingEnabled = true
        Me.CboTCLX.Items.AddRange(New Object() {"等厚土层", "复杂土层"})
        Me.CboTCLX.Location = New System.Drawing.Point(335, 84)
        Me.CboTCLX.Name = "CboTCLX"
        Me.CboTCLX.Size = New System.Drawing.Size(108, 20)
        Me.CboTCLX.TabIndex = 1
        Me.CboTCLX.Text = "土层类型"
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Location = New System.Drawing.Point(243, 87)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "土层类型："
        '
        'PicFZ
        '
        Me.PicFZ.BackColor = System.Drawing.SystemColors.Control
        Me.PicFZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicFZ.Image = CType(resources.GetObject("PicFZ.Image"),System.Drawing.Image)
        Me.PicFZ.Location = New System.Drawing.Point(910, 46)
        Me.PicFZ.Name = "PicFZ"
        Me.PicFZ.Size = New System.Drawing.Size(192, 210)
        Me.PicFZ.TabIndex = 205
        Me.PicFZ.TabStop = false
        '
        'PicDH
        '
        Me.PicDH.BackColor = System.Drawing.SystemColors.Control
        Me.PicDH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicDH.Image = CType(resources.GetObject("PicDH.Image"),System.Drawing.Image)
        Me.PicDH.Location = New System.Drawing.Point(990, 46)
        Me.PicDH.Name = "PicDH"
        Me.PicDH.Size = New System.Drawing.Size(177, 161)
        Me.PicDH.TabIndex = 204
        Me.PicDH.TabStop = false
        '
        'Pic02
        '
        Me.Pic02.BackColor = System.Drawing.SystemColors.Control
        Me.Pic02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic02.Image = CType(resources.GetObject("Pic02.Image"),System.Drawing.Image)
        Me.Pic02.Location = New System.Drawing.Point(864, 47)
        Me.Pic02.Name = "Pic02"
        Me.Pic02.Size = New System.Drawing.Size(192, 209)
        Me.Pic02.TabIndex = 203
        Me.Pic02.TabStop = false
        '
        'Pic01
        '
        Me.Pic01.BackColor = System.Drawing.SystemColors.Control
        Me.Pic01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic01.Image = CType(resources.GetObject("Pic01.Image"),System.Drawing.Image)
        Me.Pic01.Location = New System.Drawing.Point(1050, 54)
        Me.Pic01.Name = "Pic01"
        Me.Pic01.Size = New System.Drawing.Size(180, 204)
        Me.Pic01.TabIndex = 202
        Me.Pic01.TabStop = false
        '
        'Pic00
        '
        Me.Pic00.BackColor = System.Drawing.SystemColors.Control
        Me.Pic00.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic00.Image = CType(resources.GetObject("Pic00.Image"),System.Drawing.Image)
        Me.Pic00.Location = New System.Drawing.Point(942, 24)
        Me.Pic00.Name = "Pic00"
        Me.Pic00.Size = New System.Drawing.Size(197, 206)
        Me.Pic00.TabIndex = 201
        Me.Pic00.TabStop = false
        '
        'ButtonAutoCreateSoilArea
        '
        Me.ButtonAutoCreateSoilArea.Location = New System.Drawing.Point(4, 1)
        Me.ButtonAutoCreateSoilArea.Name = "ButtonAutoCreateSoilArea"
        Me.ButtonAutoCreateSoilArea.Size = New System.Drawing.Size(257, 23)
        Me.ButtonAutoCreateSoilArea.TabIndex = 206
        Me.ButtonAutoCreateSoilArea.Text = "自动获得边坡参数>>"
        Me.ButtonAutoCreateSoilArea.UseVisualStyleBackColor = true
        '
        'FrmSlopeSolve
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(855, 638)
        Me.Controls.Add(Me.ButtonAutoCreateSoilArea)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.ButDXF)
        Me.Controls.Add(Me.PicFZ)
        Me.Controls.Add(Me.PicDH)
        Me.Controls.Add(Me.Pic02)
        Me.Controls.Add(Me.Pic01)
        Me.Controls.Add(Me.Pic00)
        Me.Controls.Add(Me.ButOk)
        Me.Controls.Add(Me.Buthelp)
        Me.Controls.Add(Me.Butclose)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "FrmSlopeSolve"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "边坡稳定计算分析"
        Me.TabControl1.ResumeLayout(false)
        Me.pagTC.ResumeLayout(false)
        Me.pagTC.PerformLayout
        Me.TabControl2.ResumeLayout(false)
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage3.ResumeLayout(false)
        CType(Me.PictureBox4,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.PGKZ.ResumeLayout(false)
        Me.PGKZ.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        CType(Me.PICZDHMJS,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupY.ResumeLayout(false)
        Me.GroupY.PerformLayout
        Me.GroupBox10.ResumeLayout(false)
        Me.GroupBox10.PerformLayout
        CType(Me.PicTC,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Pichm,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PicFZ,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PicDH,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Pic02,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Pic01,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Pic00,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents pagTC As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ButDXF As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents buttshowTC As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PGKZ As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CboMethod As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents CMDSTOP As System.Windows.Forms.Button
    Friend WithEvents TXTSafeCoeff As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtPileExcessL As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPileCoeff As System.Windows.Forms.TextBox
    Friend WithEvents chkPile As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtControPointy As System.Windows.Forms.TextBox
    Friend WithEvents txtControPointx As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupY As System.Windows.Forms.GroupBox
    Friend WithEvents TXTDSlope As System.Windows.Forms.TextBox
    Friend WithEvents LabZX As System.Windows.Forms.Label
    Friend WithEvents TXTDR As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXTDtheta As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TXTDxy As System.Windows.Forms.TextBox
    Friend WithEvents PICZDHMJS As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TXTB As System.Windows.Forms.TextBox
    Friend WithEvents CBOSlideFaceType As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmdCumputing As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Dbtable_Node As DBTABLE
    Friend WithEvents Dbtable_GroundLine As DBTABLE
    Friend WithEvents Dbtable_Area As DBTABLE
    Friend WithEvents Dbtable_DesignLoadCombination As DBTABLE
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonAutoCombination As System.Windows.Forms.Button
    Friend WithEvents ButOk As System.Windows.Forms.Button
    Friend WithEvents Buthelp As System.Windows.Forms.Button
    Friend WithEvents Butclose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PicTC As System.Windows.Forms.PictureBox
    Friend WithEvents Pichm As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CboTCLX As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PicFZ As System.Windows.Forms.PictureBox
    Friend WithEvents PicDH As System.Windows.Forms.PictureBox
    Friend WithEvents Pic02 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic01 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic00 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAutoCreateSoilArea As System.Windows.Forms.Button
    Friend WithEvents txtscale As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtz0 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtX0 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtNodeID As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
