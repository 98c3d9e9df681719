Partial Class FormBucketInput
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBucketInput))
        Me.But_Help = New System.Windows.Forms.Button()
        Me.But_UP = New System.Windows.Forms.Button()
        Me.But_Down = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.LinkBucketPadding = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.StandardBucketPadding = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CboBucketMaterial = New System.Windows.Forms.ComboBox()
        Me.TXTDownBucketHeight = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TXTUpBucketWipeAngleDX = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TXTDownBucketH1 = New System.Windows.Forms.TextBox()
        Me.TXTUPBucketZH2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TXTUpBucketZH1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TXTUpBucketL = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TXTUpBucketH3 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TXTUpBucketH2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TXTDownBucketB0 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TXTArcedgeChamferingAngle2 = New System.Windows.Forms.TextBox()
        Me.TXTArcedgeChamferingAngle1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TxtChamferingD = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXTArcedgeChamferingDx1 = New System.Windows.Forms.TextBox()
        Me.TXTArcedgeChamferingDx2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDownBucketW = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDownBucketL = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TXTWingChamferDX = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TXTWingHmin = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TXTWingHmax = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TXTWingL = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TXTUpBucketT = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TXTUpBucketConnectionDX = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TXTUpBucketConnectionDL = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TXTUpBucketConnectionDH = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TXTUpBucketD = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Dbtable_BeamPlane = New VeltaLix.DBTABLE()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TXTBeamh2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXTBeamh1 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TXTBeamB = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TXTBeamH = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TXTBeamb1 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TXTDivisionPlateH2 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TXTDivisionPlateH1 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TXTDivisionPlateB = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TXTDivisionPlateH = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TXTDivisionPlateb1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.PIC_PreBuildPlate = New System.Windows.Forms.PictureBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Dbtable_YZB = New VeltaLix.DBTABLE()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TXTPlateSeam = New System.Windows.Forms.TextBox()
        Me.TXTStomatal = New System.Windows.Forms.TextBox()
        Me.ButAutomaticCalculation = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TXTDownBucketFloorH1 = New System.Windows.Forms.TextBox()
        Me.TXTDownBucketFloorH2 = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TXTRelativeDistance = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TXTHoleDiameter = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TXTDownBucketGap = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.DbtableCaulkingParameter = New VeltaLix.DBTABLE()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Dbtable_RoadPlane = New VeltaLix.DBTABLE()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TXTCohesionBucketName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.CheckedList_ZJT = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TXTCohesionBucketDX = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXT_QJB2 = New System.Windows.Forms.TextBox()
        Me.TXT_XJH2 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TXT_XJTR = New System.Windows.Forms.TextBox()
        Me.TXT_QJB1 = New System.Windows.Forms.TextBox()
        Me.TXT_XJTT = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TXT_YZH1 = New System.Windows.Forms.TextBox()
        Me.TXT_QJw2 = New System.Windows.Forms.TextBox()
        Me.TXT_XJTL1 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TXT_QJw1 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TXT_DBH0 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TXT_DBL = New System.Windows.Forms.TextBox()
        Me.TXT_DBB = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Group_PoileShoe = New System.Windows.Forms.GroupBox()
        Me.TXTPileShoeWipeAngleH = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TXTPileShoeB = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TXTPileShoeHeight = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Check_IS_PileShoe = New System.Windows.Forms.CheckBox()
        Me.But_OK = New System.Windows.Forms.Button()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        CType(Me.PIC_PreBuildPlate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_PoileShoe.SuspendLayout()
        Me.SuspendLayout()
        '
        'But_Help
        '
        Me.But_Help.Location = New System.Drawing.Point(764, 639)
        Me.But_Help.Name = "But_Help"
        Me.But_Help.Size = New System.Drawing.Size(85, 28)
        Me.But_Help.TabIndex = 7
        Me.But_Help.Text = "帮助"
        Me.But_Help.UseVisualStyleBackColor = True
        '
        'But_UP
        '
        Me.But_UP.Location = New System.Drawing.Point(293, 640)
        Me.But_UP.Name = "But_UP"
        Me.But_UP.Size = New System.Drawing.Size(85, 28)
        Me.But_UP.TabIndex = 6
        Me.But_UP.Text = "上一步"
        Me.But_UP.UseVisualStyleBackColor = True
        '
        'But_Down
        '
        Me.But_Down.Location = New System.Drawing.Point(398, 639)
        Me.But_Down.Name = "But_Down"
        Me.But_Down.Size = New System.Drawing.Size(85, 28)
        Me.But_Down.TabIndex = 5
        Me.But_Down.Text = "下一步"
        Me.But_Down.UseVisualStyleBackColor = True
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
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(911, 622)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.Label74)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.TXTDownBucketHeight)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.PictureBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(903, 596)
        Me.TabPage1.TabIndex = 10
        Me.TabPage1.Text = "结构断面参数"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label74.Location = New System.Drawing.Point(251, 116)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(77, 12)
        Me.Label74.TabIndex = 40
        Me.Label74.Text = "上桶预制部分"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label70)
        Me.GroupBox17.Controls.Add(Me.LinkBucketPadding)
        Me.GroupBox17.Controls.Add(Me.Label69)
        Me.GroupBox17.Controls.Add(Me.StandardBucketPadding)
        Me.GroupBox17.Controls.Add(Me.Label6)
        Me.GroupBox17.Controls.Add(Me.CboBucketMaterial)
        Me.GroupBox17.Location = New System.Drawing.Point(641, 399)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(251, 130)
        Me.GroupBox17.TabIndex = 31
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "筒体材料"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(20, 97)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(65, 12)
        Me.Label70.TabIndex = 33
        Me.Label70.Text = "衔接桶填料"
        '
        'LinkBucketPadding
        '
        Me.LinkBucketPadding.DropDownHeight = 80
        Me.LinkBucketPadding.FormattingEnabled = True
        Me.LinkBucketPadding.IntegralHeight = False
        Me.LinkBucketPadding.Location = New System.Drawing.Point(101, 94)
        Me.LinkBucketPadding.Name = "LinkBucketPadding"
        Me.LinkBucketPadding.Size = New System.Drawing.Size(111, 20)
        Me.LinkBucketPadding.TabIndex = 34
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(20, 61)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(65, 12)
        Me.Label69.TabIndex = 31
        Me.Label69.Text = "标准桶填料"
        '
        'StandardBucketPadding
        '
        Me.StandardBucketPadding.DropDownHeight = 80
        Me.StandardBucketPadding.FormattingEnabled = True
        Me.StandardBucketPadding.IntegralHeight = False
        Me.StandardBucketPadding.Location = New System.Drawing.Point(101, 58)
        Me.StandardBucketPadding.Name = "StandardBucketPadding"
        Me.StandardBucketPadding.Size = New System.Drawing.Size(111, 20)
        Me.StandardBucketPadding.TabIndex = 32
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "桶基础材料"
        '
        'CboBucketMaterial
        '
        Me.CboBucketMaterial.DropDownHeight = 80
        Me.CboBucketMaterial.FormattingEnabled = True
        Me.CboBucketMaterial.IntegralHeight = False
        Me.CboBucketMaterial.Location = New System.Drawing.Point(101, 23)
        Me.CboBucketMaterial.Name = "CboBucketMaterial"
        Me.CboBucketMaterial.Size = New System.Drawing.Size(111, 20)
        Me.CboBucketMaterial.TabIndex = 30
        '
        'TXTDownBucketHeight
        '
        Me.TXTDownBucketHeight.Location = New System.Drawing.Point(754, 169)
        Me.TXTDownBucketHeight.Name = "TXTDownBucketHeight"
        Me.TXTDownBucketHeight.Size = New System.Drawing.Size(60, 21)
        Me.TXTDownBucketHeight.TabIndex = 27
        Me.TXTDownBucketHeight.Text = "0"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Location = New System.Drawing.Point(685, 41)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(53, 12)
        Me.Label57.TabIndex = 26
        Me.Label57.Text = "上桶底部"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label56.Location = New System.Drawing.Point(251, 32)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(77, 12)
        Me.Label56.TabIndex = 25
        Me.Label56.Text = "上桶现浇部分"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label55.Location = New System.Drawing.Point(769, 236)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(35, 14)
        Me.Label55.TabIndex = 24
        Me.Label55.Text = "下桶"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TXTUpBucketWipeAngleDX)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.TXTDownBucketH1)
        Me.GroupBox5.Controls.Add(Me.TXTUPBucketZH2)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.TXTUpBucketZH1)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.TXTUpBucketL)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.TXTUpBucketH3)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.TXTUpBucketH2)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.TXTDownBucketB0)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 394)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(610, 181)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "几何参数"
        '
        'TXTUpBucketWipeAngleDX
        '
        Me.TXTUpBucketWipeAngleDX.Location = New System.Drawing.Point(127, 151)
        Me.TXTUpBucketWipeAngleDX.Name = "TXTUpBucketWipeAngleDX"
        Me.TXTUpBucketWipeAngleDX.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketWipeAngleDX.TabIndex = 25
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(20, 154)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(107, 12)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "上桶底部加强Dx(m)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(56, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 12)
        Me.Label33.TabIndex = 23
        Me.Label33.Text = "下桶高H1(m)"
        '
        'TXTDownBucketH1
        '
        Me.TXTDownBucketH1.Location = New System.Drawing.Point(127, 14)
        Me.TXTDownBucketH1.Name = "TXTDownBucketH1"
        Me.TXTDownBucketH1.Size = New System.Drawing.Size(60, 21)
        Me.TXTDownBucketH1.TabIndex = 22
        '
        'TXTUPBucketZH2
        '
        Me.TXTUPBucketZH2.Location = New System.Drawing.Point(536, 114)
        Me.TXTUPBucketZH2.Name = "TXTUPBucketZH2"
        Me.TXTUPBucketZH2.Size = New System.Drawing.Size(60, 21)
        Me.TXTUPBucketZH2.TabIndex = 21
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(441, 117)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(89, 12)
        Me.Label34.TabIndex = 20
        Me.Label34.Text = "上桶趾板Zh2(m)"
        '
        'TXTUpBucketZH1
        '
        Me.TXTUpBucketZH1.Location = New System.Drawing.Point(322, 114)
        Me.TXTUpBucketZH1.Name = "TXTUpBucketZH1"
        Me.TXTUpBucketZH1.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketZH1.TabIndex = 19
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(233, 117)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(89, 12)
        Me.Label35.TabIndex = 18
        Me.Label35.Text = "上筒趾板Zh1(m)"
        '
        'TXTUpBucketL
        '
        Me.TXTUpBucketL.Location = New System.Drawing.Point(127, 114)
        Me.TXTUpBucketL.Name = "TXTUpBucketL"
        Me.TXTUpBucketL.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketL.TabIndex = 17
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(44, 117)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(83, 12)
        Me.Label36.TabIndex = 16
        Me.Label36.Text = "上桶趾板ZL(m)"
        '
        'TXTUpBucketH3
        '
        Me.TXTUpBucketH3.Location = New System.Drawing.Point(322, 53)
        Me.TXTUpBucketH3.Name = "TXTUpBucketH3"
        Me.TXTUpBucketH3.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketH3.TabIndex = 13
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(215, 56)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(107, 12)
        Me.Label29.TabIndex = 12
        Me.Label29.Text = "上桶现浇段高H3(m)"
        '
        'TXTUpBucketH2
        '
        Me.TXTUpBucketH2.Location = New System.Drawing.Point(127, 53)
        Me.TXTUpBucketH2.Name = "TXTUpBucketH2"
        Me.TXTUpBucketH2.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketH2.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(32, 56)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 12)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "上桶预制高H2(m)"
        '
        'TXTDownBucketB0
        '
        Me.TXTDownBucketB0.Location = New System.Drawing.Point(322, 14)
        Me.TXTDownBucketB0.Name = "TXTDownBucketB0"
        Me.TXTDownBucketB0.Size = New System.Drawing.Size(60, 21)
        Me.TXTDownBucketB0.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(227, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(95, 12)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "下桶侧壁厚B0(m)"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(888, 382)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(903, 596)
        Me.TabPage2.TabIndex = 8
        Me.TabPage2.Text = "下筒参数"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(727, 177)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 12)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "圆弧边加强角"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(727, 339)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "常规加强角"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TXTArcedgeChamferingAngle2)
        Me.GroupBox7.Controls.Add(Me.TXTArcedgeChamferingAngle1)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.Label72)
        Me.GroupBox7.Controls.Add(Me.TxtChamferingD)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.TXTArcedgeChamferingDx1)
        Me.GroupBox7.Controls.Add(Me.TXTArcedgeChamferingDx2)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Location = New System.Drawing.Point(16, 496)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(870, 94)
        Me.GroupBox7.TabIndex = 28
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "常规抹角参数"
        '
        'TXTArcedgeChamferingAngle2
        '
        Me.TXTArcedgeChamferingAngle2.Location = New System.Drawing.Point(753, 59)
        Me.TXTArcedgeChamferingAngle2.Name = "TXTArcedgeChamferingAngle2"
        Me.TXTArcedgeChamferingAngle2.Size = New System.Drawing.Size(60, 21)
        Me.TXTArcedgeChamferingAngle2.TabIndex = 29
        '
        'TXTArcedgeChamferingAngle1
        '
        Me.TXTArcedgeChamferingAngle1.Location = New System.Drawing.Point(753, 24)
        Me.TXTArcedgeChamferingAngle1.Name = "TXTArcedgeChamferingAngle1"
        Me.TXTArcedgeChamferingAngle1.Size = New System.Drawing.Size(60, 21)
        Me.TXTArcedgeChamferingAngle1.TabIndex = 27
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(646, 27)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(101, 12)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "圆弧边上ɑ1（°）"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(646, 62)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(101, 12)
        Me.Label72.TabIndex = 28
        Me.Label72.Text = "圆弧边上ɑ2（°）"
        '
        'TxtChamferingD
        '
        Me.TxtChamferingD.Location = New System.Drawing.Point(215, 24)
        Me.TxtChamferingD.Name = "TxtChamferingD"
        Me.TxtChamferingD.Size = New System.Drawing.Size(60, 21)
        Me.TxtChamferingD.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(78, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 12)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "常规加强抹角边长Dx(m)"
        '
        'TXTArcedgeChamferingDx1
        '
        Me.TXTArcedgeChamferingDx1.Location = New System.Drawing.Point(546, 23)
        Me.TXTArcedgeChamferingDx1.Name = "TXTArcedgeChamferingDx1"
        Me.TXTArcedgeChamferingDx1.Size = New System.Drawing.Size(60, 21)
        Me.TXTArcedgeChamferingDx1.TabIndex = 23
        '
        'TXTArcedgeChamferingDx2
        '
        Me.TXTArcedgeChamferingDx2.Location = New System.Drawing.Point(546, 59)
        Me.TXTArcedgeChamferingDx2.Name = "TXTArcedgeChamferingDx2"
        Me.TXTArcedgeChamferingDx2.Size = New System.Drawing.Size(60, 21)
        Me.TXTArcedgeChamferingDx2.TabIndex = 25
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(397, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 12)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "圆弧边上斜边宽度Dx1(m)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(397, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "圆弧边上斜边宽度Dx2(m)"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(888, 382)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDownBucketW)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtDownBucketL)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 413)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(870, 57)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "下筒参数"
        '
        'txtDownBucketW
        '
        Me.txtDownBucketW.Location = New System.Drawing.Point(546, 23)
        Me.txtDownBucketW.Name = "txtDownBucketW"
        Me.txtDownBucketW.Size = New System.Drawing.Size(60, 21)
        Me.txtDownBucketW.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(457, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "下筒短轴W(m)"
        '
        'txtDownBucketL
        '
        Me.txtDownBucketL.Location = New System.Drawing.Point(215, 29)
        Me.txtDownBucketL.Name = "txtDownBucketL"
        Me.txtDownBucketL.Size = New System.Drawing.Size(60, 21)
        Me.txtDownBucketL.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(132, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "下筒长轴L(m)"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(903, 596)
        Me.TabPage3.TabIndex = 9
        Me.TabPage3.Text = "上筒参数"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TXTWingChamferDX)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me.TXTWingHmin)
        Me.GroupBox9.Controls.Add(Me.Label22)
        Me.GroupBox9.Controls.Add(Me.TXTWingHmax)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Controls.Add(Me.TXTWingL)
        Me.GroupBox9.Controls.Add(Me.Label20)
        Me.GroupBox9.Location = New System.Drawing.Point(17, 519)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(880, 71)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "侧翼板参数"
        '
        'TXTWingChamferDX
        '
        Me.TXTWingChamferDX.Location = New System.Drawing.Point(787, 29)
        Me.TXTWingChamferDX.Name = "TXTWingChamferDX"
        Me.TXTWingChamferDX.Size = New System.Drawing.Size(60, 21)
        Me.TXTWingChamferDX.TabIndex = 29
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(704, 32)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 12)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "翼板倒角b(m)"
        '
        'TXTWingHmin
        '
        Me.TXTWingHmin.Location = New System.Drawing.Point(592, 29)
        Me.TXTWingHmin.Name = "TXTWingHmin"
        Me.TXTWingHmin.Size = New System.Drawing.Size(60, 21)
        Me.TXTWingHmin.TabIndex = 27
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(509, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 12)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = "翼板厚Dh2(m)"
        '
        'TXTWingHmax
        '
        Me.TXTWingHmax.Location = New System.Drawing.Point(355, 29)
        Me.TXTWingHmax.Name = "TXTWingHmax"
        Me.TXTWingHmax.Size = New System.Drawing.Size(60, 21)
        Me.TXTWingHmax.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(272, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 12)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "翼板厚Dh1(m)"
        '
        'TXTWingL
        '
        Me.TXTWingL.Location = New System.Drawing.Point(132, 29)
        Me.TXTWingL.Name = "TXTWingL"
        Me.TXTWingL.Size = New System.Drawing.Size(60, 21)
        Me.TXTWingL.TabIndex = 23
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(55, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 12)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "翼板长DL(m)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TXTUpBucketT)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.TXTUpBucketConnectionDX)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.TXTUpBucketConnectionDL)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.TXTUpBucketConnectionDH)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.TXTUpBucketD)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Location = New System.Drawing.Point(17, 398)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(880, 103)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "上桶结构参数"
        '
        'TXTUpBucketT
        '
        Me.TXTUpBucketT.Location = New System.Drawing.Point(355, 34)
        Me.TXTUpBucketT.Name = "TXTUpBucketT"
        Me.TXTUpBucketT.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketT.TabIndex = 19
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(284, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 12)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "侧壁厚t(m)"
        '
        'TXTUpBucketConnectionDX
        '
        Me.TXTUpBucketConnectionDX.Location = New System.Drawing.Point(592, 73)
        Me.TXTUpBucketConnectionDX.Name = "TXTUpBucketConnectionDX"
        Me.TXTUpBucketConnectionDX.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketConnectionDX.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(485, 76)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 12)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "桶间链接倒角b(m)"
        '
        'TXTUpBucketConnectionDL
        '
        Me.TXTUpBucketConnectionDL.Location = New System.Drawing.Point(355, 73)
        Me.TXTUpBucketConnectionDL.Name = "TXTUpBucketConnectionDL"
        Me.TXTUpBucketConnectionDL.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketConnectionDL.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(254, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 12)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "桶间链接长DB(m)"
        '
        'TXTUpBucketConnectionDH
        '
        Me.TXTUpBucketConnectionDH.Location = New System.Drawing.Point(132, 73)
        Me.TXTUpBucketConnectionDH.Name = "TXTUpBucketConnectionDH"
        Me.TXTUpBucketConnectionDH.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketConnectionDH.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(19, 76)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 12)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "桶间链接厚度DH(m)"
        '
        'TXTUpBucketD
        '
        Me.TXTUpBucketD.Location = New System.Drawing.Point(132, 34)
        Me.TXTUpBucketD.Name = "TXTUpBucketD"
        Me.TXTUpBucketD.Size = New System.Drawing.Size(60, 21)
        Me.TXTUpBucketD.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(37, 37)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 12)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "桶体直径UPD(m)"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(9, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(888, 382)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage4.Controls.Add(Me.TabControl2)
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.PictureBox2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(903, 596)
        Me.TabPage4.TabIndex = 11
        Me.TabPage4.Text = "隔舱壁及加强梁参数"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Location = New System.Drawing.Point(268, 18)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(629, 557)
        Me.TabControl2.TabIndex = 8
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage9.Controls.Add(Me.Dbtable_BeamPlane)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(621, 531)
        Me.TabPage9.TabIndex = 0
        Me.TabPage9.Text = "隔舱壁/加强梁位置参数"
        '
        'Dbtable_BeamPlane
        '
        Me.Dbtable_BeamPlane.AllowUserToAddRows = False
        Me.Dbtable_BeamPlane.AutoIncrement = False
        Me.Dbtable_BeamPlane.AutoIncrementID = False
        Me.Dbtable_BeamPlane.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable_BeamPlane.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable_BeamPlane.ColumnHeadersHeight = 18
        Me.Dbtable_BeamPlane.ColumnHeadersVisible = True
        Me.Dbtable_BeamPlane.Database = Nothing
        Me.Dbtable_BeamPlane.DataMember = ""
        Me.Dbtable_BeamPlane.DataSource = Nothing
        Me.Dbtable_BeamPlane.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable_BeamPlane.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable_BeamPlane.IsEdit = True
        Me.Dbtable_BeamPlane.ISReadOnly = False
        Me.Dbtable_BeamPlane.IsShowBotton = True
        Me.Dbtable_BeamPlane.Location = New System.Drawing.Point(9, 8)
        Me.Dbtable_BeamPlane.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable_BeamPlane.Name = "Dbtable_BeamPlane"
        Me.Dbtable_BeamPlane.RowHeadersVisible = True
        Me.Dbtable_BeamPlane.RowHeadersWidth = 41
        Me.Dbtable_BeamPlane.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable_BeamPlane.SetColumnsDefaultValue = False
        Me.Dbtable_BeamPlane.Size = New System.Drawing.Size(605, 516)
        Me.Dbtable_BeamPlane.StringArray = ",,,,|;;;;"
        Me.Dbtable_BeamPlane.TabIndex = 3
        Me.Dbtable_BeamPlane.Title = "隔舱壁/加强梁位置参数"
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage10.Controls.Add(Me.PictureBox5)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(621, 531)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "位置示意图"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 55)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(615, 407)
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TXTBeamh2)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.TXTBeamh1)
        Me.GroupBox8.Controls.Add(Me.Label62)
        Me.GroupBox8.Controls.Add(Me.TXTBeamB)
        Me.GroupBox8.Controls.Add(Me.Label63)
        Me.GroupBox8.Controls.Add(Me.TXTBeamH)
        Me.GroupBox8.Controls.Add(Me.Label64)
        Me.GroupBox8.Controls.Add(Me.TXTBeamb1)
        Me.GroupBox8.Controls.Add(Me.Label65)
        Me.GroupBox8.Location = New System.Drawing.Point(26, 194)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(222, 183)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "加强梁参数"
        '
        'TXTBeamh2
        '
        Me.TXTBeamh2.Location = New System.Drawing.Point(114, 156)
        Me.TXTBeamh2.Name = "TXTBeamh2"
        Me.TXTBeamh2.Size = New System.Drawing.Size(60, 21)
        Me.TXTBeamh2.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(25, 159)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "牛腿H2(m)"
        '
        'TXTBeamh1
        '
        Me.TXTBeamh1.Location = New System.Drawing.Point(114, 123)
        Me.TXTBeamh1.Name = "TXTBeamh1"
        Me.TXTBeamh1.Size = New System.Drawing.Size(60, 21)
        Me.TXTBeamh1.TabIndex = 13
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(25, 126)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(59, 12)
        Me.Label62.TabIndex = 12
        Me.Label62.Text = "牛腿H1(m)"
        '
        'TXTBeamB
        '
        Me.TXTBeamB.Location = New System.Drawing.Point(114, 24)
        Me.TXTBeamB.Name = "TXTBeamB"
        Me.TXTBeamB.Size = New System.Drawing.Size(60, 21)
        Me.TXTBeamB.TabIndex = 11
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(25, 27)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(53, 12)
        Me.Label63.TabIndex = 10
        Me.Label63.Text = "梁宽B(m)"
        '
        'TXTBeamH
        '
        Me.TXTBeamH.Location = New System.Drawing.Point(114, 57)
        Me.TXTBeamH.Name = "TXTBeamH"
        Me.TXTBeamH.Size = New System.Drawing.Size(60, 21)
        Me.TXTBeamH.TabIndex = 9
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(25, 60)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(53, 12)
        Me.Label64.TabIndex = 8
        Me.Label64.Text = "梁高H(m)"
        '
        'TXTBeamb1
        '
        Me.TXTBeamb1.Location = New System.Drawing.Point(114, 90)
        Me.TXTBeamb1.Name = "TXTBeamb1"
        Me.TXTBeamb1.Size = New System.Drawing.Size(60, 21)
        Me.TXTBeamb1.TabIndex = 7
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(25, 93)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(59, 12)
        Me.Label65.TabIndex = 6
        Me.Label65.Text = "腹宽b1(m)"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TXTDivisionPlateH2)
        Me.GroupBox6.Controls.Add(Me.Label61)
        Me.GroupBox6.Controls.Add(Me.TXTDivisionPlateH1)
        Me.GroupBox6.Controls.Add(Me.Label60)
        Me.GroupBox6.Controls.Add(Me.TXTDivisionPlateB)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Controls.Add(Me.TXTDivisionPlateH)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.TXTDivisionPlateb1)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Location = New System.Drawing.Point(26, 392)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(222, 183)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "隔舱板参数"
        '
        'TXTDivisionPlateH2
        '
        Me.TXTDivisionPlateH2.Location = New System.Drawing.Point(114, 155)
        Me.TXTDivisionPlateH2.Name = "TXTDivisionPlateH2"
        Me.TXTDivisionPlateH2.Size = New System.Drawing.Size(60, 21)
        Me.TXTDivisionPlateH2.TabIndex = 15
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(25, 158)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(71, 12)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "牛腿高H2(m)"
        '
        'TXTDivisionPlateH1
        '
        Me.TXTDivisionPlateH1.Location = New System.Drawing.Point(114, 122)
        Me.TXTDivisionPlateH1.Name = "TXTDivisionPlateH1"
        Me.TXTDivisionPlateH1.Size = New System.Drawing.Size(60, 21)
        Me.TXTDivisionPlateH1.TabIndex = 13
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(25, 125)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(71, 12)
        Me.Label60.TabIndex = 12
        Me.Label60.Text = "牛腿高H1(m)"
        '
        'TXTDivisionPlateB
        '
        Me.TXTDivisionPlateB.Location = New System.Drawing.Point(114, 23)
        Me.TXTDivisionPlateB.Name = "TXTDivisionPlateB"
        Me.TXTDivisionPlateB.Size = New System.Drawing.Size(60, 21)
        Me.TXTDivisionPlateB.TabIndex = 11
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(25, 26)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(77, 12)
        Me.Label59.TabIndex = 10
        Me.Label59.Text = "隔板顶宽B(m)"
        '
        'TXTDivisionPlateH
        '
        Me.TXTDivisionPlateH.Location = New System.Drawing.Point(114, 56)
        Me.TXTDivisionPlateH.Name = "TXTDivisionPlateH"
        Me.TXTDivisionPlateH.Size = New System.Drawing.Size(60, 21)
        Me.TXTDivisionPlateH.TabIndex = 9
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(25, 59)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(77, 12)
        Me.Label58.TabIndex = 8
        Me.Label58.Text = "隔板总高H(m)"
        '
        'TXTDivisionPlateb1
        '
        Me.TXTDivisionPlateb1.Location = New System.Drawing.Point(114, 89)
        Me.TXTDivisionPlateb1.Name = "TXTDivisionPlateb1"
        Me.TXTDivisionPlateb1.Size = New System.Drawing.Size(60, 21)
        Me.TXTDivisionPlateb1.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(25, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 12)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "隔舱板厚b1(m)"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(53, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(178, 182)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage5.Controls.Add(Me.TabControl3)
        Me.TabPage5.Controls.Add(Me.GroupBox11)
        Me.TabPage5.Controls.Add(Me.ButAutomaticCalculation)
        Me.TabPage5.Controls.Add(Me.GroupBox3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(903, 596)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "下筒顶盖板参数"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage12)
        Me.TabControl3.Controls.Add(Me.TabPage11)
        Me.TabControl3.Location = New System.Drawing.Point(3, 98)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(897, 495)
        Me.TabControl3.TabIndex = 19
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabPage12.Controls.Add(Me.PIC_PreBuildPlate)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(889, 469)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "预制板预览图"
        '
        'PIC_PreBuildPlate
        '
        Me.PIC_PreBuildPlate.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PIC_PreBuildPlate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC_PreBuildPlate.Location = New System.Drawing.Point(0, 3)
        Me.PIC_PreBuildPlate.Name = "PIC_PreBuildPlate"
        Me.PIC_PreBuildPlate.Size = New System.Drawing.Size(889, 466)
        Me.PIC_PreBuildPlate.TabIndex = 0
        Me.PIC_PreBuildPlate.TabStop = False
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage11.Controls.Add(Me.Dbtable_YZB)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(889, 469)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "预制板参数"
        '
        'Dbtable_YZB
        '
        Me.Dbtable_YZB.AllowUserToAddRows = False
        Me.Dbtable_YZB.AutoIncrement = False
        Me.Dbtable_YZB.AutoIncrementID = False
        Me.Dbtable_YZB.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable_YZB.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable_YZB.ColumnHeadersHeight = 18
        Me.Dbtable_YZB.ColumnHeadersVisible = True
        Me.Dbtable_YZB.Database = Nothing
        Me.Dbtable_YZB.DataMember = ""
        Me.Dbtable_YZB.DataSource = Nothing
        Me.Dbtable_YZB.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable_YZB.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable_YZB.IsEdit = True
        Me.Dbtable_YZB.ISReadOnly = False
        Me.Dbtable_YZB.IsShowBotton = True
        Me.Dbtable_YZB.Location = New System.Drawing.Point(0, 4)
        Me.Dbtable_YZB.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable_YZB.Name = "Dbtable_YZB"
        Me.Dbtable_YZB.RowHeadersVisible = True
        Me.Dbtable_YZB.RowHeadersWidth = 41
        Me.Dbtable_YZB.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable_YZB.SetColumnsDefaultValue = False
        Me.Dbtable_YZB.Size = New System.Drawing.Size(889, 467)
        Me.Dbtable_YZB.StringArray = "|"
        Me.Dbtable_YZB.TabIndex = 17
        Me.Dbtable_YZB.Title = "预制板参数"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label52)
        Me.GroupBox11.Controls.Add(Me.Label54)
        Me.GroupBox11.Controls.Add(Me.TXTPlateSeam)
        Me.GroupBox11.Controls.Add(Me.TXTStomatal)
        Me.GroupBox11.Location = New System.Drawing.Point(239, 9)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(189, 83)
        Me.GroupBox11.TabIndex = 18
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "布置参数"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(36, 26)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(59, 12)
        Me.Label52.TabIndex = 15
        Me.Label52.Text = "板缝宽(m)"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(30, 52)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(65, 12)
        Me.Label54.TabIndex = 17
        Me.Label54.Text = "透气孔D(m)"
        '
        'TXTPlateSeam
        '
        Me.TXTPlateSeam.Location = New System.Drawing.Point(101, 23)
        Me.TXTPlateSeam.Name = "TXTPlateSeam"
        Me.TXTPlateSeam.Size = New System.Drawing.Size(60, 21)
        Me.TXTPlateSeam.TabIndex = 14
        '
        'TXTStomatal
        '
        Me.TXTStomatal.Location = New System.Drawing.Point(101, 50)
        Me.TXTStomatal.Name = "TXTStomatal"
        Me.TXTStomatal.Size = New System.Drawing.Size(60, 21)
        Me.TXTStomatal.TabIndex = 16
        '
        'ButAutomaticCalculation
        '
        Me.ButAutomaticCalculation.Location = New System.Drawing.Point(475, 32)
        Me.ButAutomaticCalculation.Name = "ButAutomaticCalculation"
        Me.ButAutomaticCalculation.Size = New System.Drawing.Size(410, 39)
        Me.ButAutomaticCalculation.TabIndex = 16
        Me.ButAutomaticCalculation.Text = "自动生成预制板参数>>>"
        Me.ButAutomaticCalculation.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.TXTDownBucketFloorH1)
        Me.GroupBox3.Controls.Add(Me.TXTDownBucketFloorH2)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(190, 83)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "预制板厚度"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(25, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "预制板厚(m)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(25, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 12)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "现浇层厚(m)"
        '
        'TXTDownBucketFloorH1
        '
        Me.TXTDownBucketFloorH1.Location = New System.Drawing.Point(102, 23)
        Me.TXTDownBucketFloorH1.Name = "TXTDownBucketFloorH1"
        Me.TXTDownBucketFloorH1.Size = New System.Drawing.Size(60, 21)
        Me.TXTDownBucketFloorH1.TabIndex = 24
        Me.TXTDownBucketFloorH1.Text = "0"
        '
        'TXTDownBucketFloorH2
        '
        Me.TXTDownBucketFloorH2.Location = New System.Drawing.Point(102, 50)
        Me.TXTDownBucketFloorH2.Name = "TXTDownBucketFloorH2"
        Me.TXTDownBucketFloorH2.Size = New System.Drawing.Size(60, 21)
        Me.TXTDownBucketFloorH2.TabIndex = 26
        Me.TXTDownBucketFloorH2.Text = "0"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage6.Controls.Add(Me.Label71)
        Me.TabPage6.Controls.Add(Me.Label53)
        Me.TabPage6.Controls.Add(Me.Label51)
        Me.TabPage6.Controls.Add(Me.Label15)
        Me.TabPage6.Controls.Add(Me.GroupBox10)
        Me.TabPage6.Controls.Add(Me.PictureBox6)
        Me.TabPage6.Controls.Add(Me.PictureBox8)
        Me.TabPage6.Controls.Add(Me.DbtableCaulkingParameter)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(903, 596)
        Me.TabPage6.TabIndex = 12
        Me.TabPage6.Text = "桶体堵缝结构"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label71.Location = New System.Drawing.Point(490, 43)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(29, 12)
        Me.Label71.TabIndex = 33
        Me.Label71.Text = "开孔"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label53.Location = New System.Drawing.Point(764, 220)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(41, 12)
        Me.Label53.TabIndex = 32
        Me.Label53.Text = "类型三"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label51.Location = New System.Drawing.Point(589, 220)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(41, 12)
        Me.Label51.TabIndex = 31
        Me.Label51.Text = "类型二"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.Location = New System.Drawing.Point(418, 220)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "类型一"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.TXTRelativeDistance)
        Me.GroupBox10.Controls.Add(Me.Label68)
        Me.GroupBox10.Controls.Add(Me.TXTHoleDiameter)
        Me.GroupBox10.Controls.Add(Me.Label67)
        Me.GroupBox10.Controls.Add(Me.TXTDownBucketGap)
        Me.GroupBox10.Controls.Add(Me.Label66)
        Me.GroupBox10.Location = New System.Drawing.Point(7, 254)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(888, 64)
        Me.GroupBox10.TabIndex = 29
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "筒体局部参数"
        '
        'TXTRelativeDistance
        '
        Me.TXTRelativeDistance.Location = New System.Drawing.Point(549, 27)
        Me.TXTRelativeDistance.Name = "TXTRelativeDistance"
        Me.TXTRelativeDistance.Size = New System.Drawing.Size(60, 21)
        Me.TXTRelativeDistance.TabIndex = 32
        Me.TXTRelativeDistance.Text = "0"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(424, 30)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(119, 12)
        Me.Label68.TabIndex = 31
        Me.Label68.Text = "堵缝的相对距离BB(m)"
        '
        'TXTHoleDiameter
        '
        Me.TXTHoleDiameter.Location = New System.Drawing.Point(297, 27)
        Me.TXTHoleDiameter.Name = "TXTHoleDiameter"
        Me.TXTHoleDiameter.Size = New System.Drawing.Size(60, 21)
        Me.TXTHoleDiameter.TabIndex = 30
        Me.TXTHoleDiameter.Text = "0"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(220, 30)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(77, 12)
        Me.Label67.TabIndex = 29
        Me.Label67.Text = "开孔直径D(m)"
        '
        'TXTDownBucketGap
        '
        Me.TXTDownBucketGap.Location = New System.Drawing.Point(83, 27)
        Me.TXTDownBucketGap.Name = "TXTDownBucketGap"
        Me.TXTDownBucketGap.Size = New System.Drawing.Size(60, 21)
        Me.TXTDownBucketGap.TabIndex = 28
        Me.TXTDownBucketGap.Text = "0"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(6, 30)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(77, 12)
        Me.Label66.TabIndex = 27
        Me.Label66.Text = "桶间留缝L(m)"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(7, 6)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(888, 223)
        Me.PictureBox6.TabIndex = 7
        Me.PictureBox6.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(903, 171)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(285, 574)
        Me.PictureBox8.TabIndex = 4
        Me.PictureBox8.TabStop = False
        '
        'DbtableCaulkingParameter
        '
        Me.DbtableCaulkingParameter.AllowUserToAddRows = False
        Me.DbtableCaulkingParameter.AutoIncrement = True
        Me.DbtableCaulkingParameter.AutoIncrementID = False
        Me.DbtableCaulkingParameter.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.DbtableCaulkingParameter.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DbtableCaulkingParameter.ColumnHeadersHeight = 40
        Me.DbtableCaulkingParameter.ColumnHeadersVisible = True
        Me.DbtableCaulkingParameter.Database = Nothing
        Me.DbtableCaulkingParameter.DataMember = ""
        Me.DbtableCaulkingParameter.DataSource = Nothing
        Me.DbtableCaulkingParameter.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.DbtableCaulkingParameter.GridColor = System.Drawing.SystemColors.ControlText
        Me.DbtableCaulkingParameter.IsEdit = True
        Me.DbtableCaulkingParameter.ISReadOnly = False
        Me.DbtableCaulkingParameter.IsShowBotton = True
        Me.DbtableCaulkingParameter.Location = New System.Drawing.Point(7, 325)
        Me.DbtableCaulkingParameter.Margin = New System.Windows.Forms.Padding(4)
        Me.DbtableCaulkingParameter.Name = "DbtableCaulkingParameter"
        Me.DbtableCaulkingParameter.RowHeadersVisible = True
        Me.DbtableCaulkingParameter.RowHeadersWidth = 41
        Me.DbtableCaulkingParameter.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.DbtableCaulkingParameter.SetColumnsDefaultValue = False
        Me.DbtableCaulkingParameter.Size = New System.Drawing.Size(889, 254)
        Me.DbtableCaulkingParameter.StringArray = "|"
        Me.DbtableCaulkingParameter.TabIndex = 3
        Me.DbtableCaulkingParameter.Title = ""
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage7.Controls.Add(Me.PictureBox9)
        Me.TabPage7.Controls.Add(Me.Dbtable_RoadPlane)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(903, 596)
        Me.TabPage7.TabIndex = 13
        Me.TabPage7.Text = "预制道路版参数"
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(116, 15)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(607, 201)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 3
        Me.PictureBox9.TabStop = False
        '
        'Dbtable_RoadPlane
        '
        Me.Dbtable_RoadPlane.AllowUserToAddRows = False
        Me.Dbtable_RoadPlane.AutoIncrement = True
        Me.Dbtable_RoadPlane.AutoIncrementID = False
        Me.Dbtable_RoadPlane.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable_RoadPlane.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable_RoadPlane.ColumnHeadersHeight = 18
        Me.Dbtable_RoadPlane.ColumnHeadersVisible = True
        Me.Dbtable_RoadPlane.Database = Nothing
        Me.Dbtable_RoadPlane.DataMember = ""
        Me.Dbtable_RoadPlane.DataSource = Nothing
        Me.Dbtable_RoadPlane.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable_RoadPlane.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable_RoadPlane.IsEdit = True
        Me.Dbtable_RoadPlane.ISReadOnly = False
        Me.Dbtable_RoadPlane.IsShowBotton = True
        Me.Dbtable_RoadPlane.Location = New System.Drawing.Point(7, 214)
        Me.Dbtable_RoadPlane.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable_RoadPlane.Name = "Dbtable_RoadPlane"
        Me.Dbtable_RoadPlane.RowHeadersVisible = True
        Me.Dbtable_RoadPlane.RowHeadersWidth = 41
        Me.Dbtable_RoadPlane.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable_RoadPlane.SetColumnsDefaultValue = False
        Me.Dbtable_RoadPlane.Size = New System.Drawing.Size(869, 365)
        Me.Dbtable_RoadPlane.StringArray = "|"
        Me.Dbtable_RoadPlane.TabIndex = 2
        Me.Dbtable_RoadPlane.Title = "道路预制板尺寸参数"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage8.Controls.Add(Me.TXTCohesionBucketName)
        Me.TabPage8.Controls.Add(Me.Label7)
        Me.TabPage8.Controls.Add(Me.Button11)
        Me.TabPage8.Controls.Add(Me.Button10)
        Me.TabPage8.Controls.Add(Me.Button9)
        Me.TabPage8.Controls.Add(Me.CheckedList_ZJT)
        Me.TabPage8.Controls.Add(Me.GroupBox2)
        Me.TabPage8.Controls.Add(Me.Label49)
        Me.TabPage8.Controls.Add(Me.Label50)
        Me.TabPage8.Controls.Add(Me.PictureBox10)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(903, 596)
        Me.TabPage8.TabIndex = 14
        Me.TabPage8.Text = "衔接桶参数"
        '
        'TXTCohesionBucketName
        '
        Me.TXTCohesionBucketName.Location = New System.Drawing.Point(414, 43)
        Me.TXTCohesionBucketName.Name = "TXTCohesionBucketName"
        Me.TXTCohesionBucketName.Size = New System.Drawing.Size(203, 21)
        Me.TXTCohesionBucketName.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(367, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "名称："
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(354, 531)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(273, 25)
        Me.Button11.TabIndex = 7
        Me.Button11.Text = "<<< 删除"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(354, 505)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(273, 25)
        Me.Button10.TabIndex = 6
        Me.Button10.Text = "** 修改 **"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(354, 479)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(273, 25)
        Me.Button9.TabIndex = 5
        Me.Button9.Text = "添加 >>>"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'CheckedList_ZJT
        '
        Me.CheckedList_ZJT.FormattingEnabled = True
        Me.CheckedList_ZJT.Location = New System.Drawing.Point(633, 32)
        Me.CheckedList_ZJT.Name = "CheckedList_ZJT"
        Me.CheckedList_ZJT.Size = New System.Drawing.Size(234, 516)
        Me.CheckedList_ZJT.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TXTCohesionBucketDX)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TXT_QJB2)
        Me.GroupBox2.Controls.Add(Me.TXT_XJH2)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.TXT_XJTR)
        Me.GroupBox2.Controls.Add(Me.TXT_QJB1)
        Me.GroupBox2.Controls.Add(Me.TXT_XJTT)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.TXT_YZH1)
        Me.GroupBox2.Controls.Add(Me.TXT_QJw2)
        Me.GroupBox2.Controls.Add(Me.TXT_XJTL1)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.TXT_QJw1)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.TXT_DBH0)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.TXT_DBL)
        Me.GroupBox2.Controls.Add(Me.TXT_DBB)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Location = New System.Drawing.Point(354, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(273, 383)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "参数"
        '
        'TXTCohesionBucketDX
        '
        Me.TXTCohesionBucketDX.Location = New System.Drawing.Point(141, 354)
        Me.TXTCohesionBucketDX.Name = "TXTCohesionBucketDX"
        Me.TXTCohesionBucketDX.Size = New System.Drawing.Size(60, 21)
        Me.TXTCohesionBucketDX.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(40, 357)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 12)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "加强角宽度Dx(m)"
        '
        'TXT_QJB2
        '
        Me.TXT_QJB2.Location = New System.Drawing.Point(141, 327)
        Me.TXT_QJB2.Name = "TXT_QJB2"
        Me.TXT_QJB2.Size = New System.Drawing.Size(60, 21)
        Me.TXT_QJB2.TabIndex = 35
        '
        'TXT_XJH2
        '
        Me.TXT_XJH2.Location = New System.Drawing.Point(141, 30)
        Me.TXT_XJH2.Name = "TXT_XJH2"
        Me.TXT_XJH2.Size = New System.Drawing.Size(60, 21)
        Me.TXT_XJH2.TabIndex = 7
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(52, 330)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(83, 12)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "底板缺角B2(m)"
        '
        'TXT_XJTR
        '
        Me.TXT_XJTR.Location = New System.Drawing.Point(141, 84)
        Me.TXT_XJTR.Name = "TXT_XJTR"
        Me.TXT_XJTR.Size = New System.Drawing.Size(60, 21)
        Me.TXT_XJTR.TabIndex = 15
        '
        'TXT_QJB1
        '
        Me.TXT_QJB1.Location = New System.Drawing.Point(141, 300)
        Me.TXT_QJB1.Name = "TXT_QJB1"
        Me.TXT_QJB1.Size = New System.Drawing.Size(60, 21)
        Me.TXT_QJB1.TabIndex = 33
        '
        'TXT_XJTT
        '
        Me.TXT_XJTT.Location = New System.Drawing.Point(141, 111)
        Me.TXT_XJTT.Name = "TXT_XJTT"
        Me.TXT_XJTT.Size = New System.Drawing.Size(60, 21)
        Me.TXT_XJTT.TabIndex = 17
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(52, 303)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(83, 12)
        Me.Label38.TabIndex = 32
        Me.Label38.Text = "底板缺角B1(m)"
        '
        'TXT_YZH1
        '
        Me.TXT_YZH1.Location = New System.Drawing.Point(141, 57)
        Me.TXT_YZH1.Name = "TXT_YZH1"
        Me.TXT_YZH1.Size = New System.Drawing.Size(60, 21)
        Me.TXT_YZH1.TabIndex = 5
        '
        'TXT_QJw2
        '
        Me.TXT_QJw2.Location = New System.Drawing.Point(141, 273)
        Me.TXT_QJw2.Name = "TXT_QJw2"
        Me.TXT_QJw2.Size = New System.Drawing.Size(60, 21)
        Me.TXT_QJw2.TabIndex = 31
        '
        'TXT_XJTL1
        '
        Me.TXT_XJTL1.Location = New System.Drawing.Point(141, 138)
        Me.TXT_XJTL1.Name = "TXT_XJTL1"
        Me.TXT_XJTL1.Size = New System.Drawing.Size(60, 21)
        Me.TXT_XJTL1.TabIndex = 19
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(52, 276)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 12)
        Me.Label39.TabIndex = 30
        Me.Label39.Text = "底板缺角W2(m)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(46, 87)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(89, 12)
        Me.Label40.TabIndex = 14
        Me.Label40.Text = "圆桶外半径R(m)"
        '
        'TXT_QJw1
        '
        Me.TXT_QJw1.Location = New System.Drawing.Point(141, 246)
        Me.TXT_QJw1.Name = "TXT_QJw1"
        Me.TXT_QJw1.Size = New System.Drawing.Size(60, 21)
        Me.TXT_QJw1.TabIndex = 29
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(58, 114)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 12)
        Me.Label41.TabIndex = 16
        Me.Label41.Text = "圆桶壁厚t(m)"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(52, 249)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(83, 12)
        Me.Label42.TabIndex = 28
        Me.Label42.Text = "底板缺角W1(m)"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(40, 60)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(95, 12)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "桶预制段高H1(m)"
        '
        'TXT_DBH0
        '
        Me.TXT_DBH0.Location = New System.Drawing.Point(141, 219)
        Me.TXT_DBH0.Name = "TXT_DBH0"
        Me.TXT_DBH0.Size = New System.Drawing.Size(60, 21)
        Me.TXT_DBH0.TabIndex = 27
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(13, 141)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(131, 12)
        Me.Label44.TabIndex = 18
        Me.Label44.Text = "圆桶距底板边距离L1(m)"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(64, 222)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(71, 12)
        Me.Label45.TabIndex = 26
        Me.Label45.Text = "底板厚H0(m)"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(40, 33)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(95, 12)
        Me.Label46.TabIndex = 6
        Me.Label46.Text = "桶现浇段高H2(m)"
        '
        'TXT_DBL
        '
        Me.TXT_DBL.Location = New System.Drawing.Point(141, 192)
        Me.TXT_DBL.Name = "TXT_DBL"
        Me.TXT_DBL.Size = New System.Drawing.Size(60, 21)
        Me.TXT_DBL.TabIndex = 25
        '
        'TXT_DBB
        '
        Me.TXT_DBB.Location = New System.Drawing.Point(141, 165)
        Me.TXT_DBB.Name = "TXT_DBB"
        Me.TXT_DBB.Size = New System.Drawing.Size(60, 21)
        Me.TXT_DBB.TabIndex = 23
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(70, 195)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(65, 12)
        Me.Label47.TabIndex = 24
        Me.Label47.Text = "底板长W(m)"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(70, 168)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 12)
        Me.Label48.TabIndex = 22
        Me.Label48.Text = "底板宽B(m)"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(65, 417)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(41, 12)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "现浇段"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(65, 453)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(41, 12)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "预制段"
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(16, 23)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(323, 536)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox10.TabIndex = 0
        Me.PictureBox10.TabStop = False
        '
        'Group_PoileShoe
        '
        Me.Group_PoileShoe.Controls.Add(Me.TXTPileShoeWipeAngleH)
        Me.Group_PoileShoe.Controls.Add(Me.Label32)
        Me.Group_PoileShoe.Controls.Add(Me.TXTPileShoeB)
        Me.Group_PoileShoe.Controls.Add(Me.Label31)
        Me.Group_PoileShoe.Controls.Add(Me.TXTPileShoeHeight)
        Me.Group_PoileShoe.Controls.Add(Me.Label30)
        Me.Group_PoileShoe.Controls.Add(Me.Check_IS_PileShoe)
        Me.Group_PoileShoe.Location = New System.Drawing.Point(1878, 49)
        Me.Group_PoileShoe.Name = "Group_PoileShoe"
        Me.Group_PoileShoe.Size = New System.Drawing.Size(235, 137)
        Me.Group_PoileShoe.TabIndex = 2
        Me.Group_PoileShoe.TabStop = False
        '
        'TXTPileShoeWipeAngleH
        '
        Me.TXTPileShoeWipeAngleH.Location = New System.Drawing.Point(125, 101)
        Me.TXTPileShoeWipeAngleH.Name = "TXTPileShoeWipeAngleH"
        Me.TXTPileShoeWipeAngleH.Size = New System.Drawing.Size(60, 21)
        Me.TXTPileShoeWipeAngleH.TabIndex = 15
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(36, 104)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 12)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "桩靴过度ho(m)"
        '
        'TXTPileShoeB
        '
        Me.TXTPileShoeB.Location = New System.Drawing.Point(125, 62)
        Me.TXTPileShoeB.Name = "TXTPileShoeB"
        Me.TXTPileShoeB.Size = New System.Drawing.Size(60, 21)
        Me.TXTPileShoeB.TabIndex = 13
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(48, 65)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 12)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "桩靴宽PB(m)"
        '
        'TXTPileShoeHeight
        '
        Me.TXTPileShoeHeight.Location = New System.Drawing.Point(125, 23)
        Me.TXTPileShoeHeight.Name = "TXTPileShoeHeight"
        Me.TXTPileShoeHeight.Size = New System.Drawing.Size(60, 21)
        Me.TXTPileShoeHeight.TabIndex = 11
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(48, 26)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(71, 12)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "桩靴高PH(m)"
        '
        'Check_IS_PileShoe
        '
        Me.Check_IS_PileShoe.AutoSize = True
        Me.Check_IS_PileShoe.Location = New System.Drawing.Point(6, 0)
        Me.Check_IS_PileShoe.Name = "Check_IS_PileShoe"
        Me.Check_IS_PileShoe.Size = New System.Drawing.Size(72, 16)
        Me.Check_IS_PileShoe.TabIndex = 0
        Me.Check_IS_PileShoe.Text = "有钢桩靴"
        Me.Check_IS_PileShoe.UseVisualStyleBackColor = True
        '
        'But_OK
        '
        Me.But_OK.Location = New System.Drawing.Point(84, 640)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(85, 28)
        Me.But_OK.TabIndex = 9
        Me.But_OK.Text = "确定"
        Me.But_OK.UseVisualStyleBackColor = True
        '
        'Button_Close
        '
        Me.Button_Close.Location = New System.Drawing.Point(586, 640)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(85, 28)
        Me.Button_Close.TabIndex = 26
        Me.Button_Close.Text = "关闭"
        Me.Button_Close.UseVisualStyleBackColor = True
        '
        'FormBucketInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 671)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.But_OK)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.But_Help)
        Me.Controls.Add(Me.But_Down)
        Me.Controls.Add(Me.But_UP)
        Me.Controls.Add(Me.Group_PoileShoe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBucketInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "桶基础参数输入"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        CType(Me.PIC_PreBuildPlate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_PoileShoe.ResumeLayout(False)
        Me.Group_PoileShoe.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
