<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBasicParameter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBasicParameter))
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Chk_ISCT = New System.Windows.Forms.CheckBox()
        Me.CBOCTMS = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TXTCTDGC = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXTDZKV = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChK_ISDZ = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TXTDZC = New System.Windows.Forms.TextBox()
        Me.CBODZLD = New System.Windows.Forms.ComboBox()
        Me.TXTDZKH = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TXTBACKNMGC = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CBOGroyneNumber = New System.Windows.Forms.ComboBox()
        Me.TXTNMGC = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CBOBucketNumber = New System.Windows.Forms.ComboBox()
        Me.GroupDJCL = New System.Windows.Forms.GroupBox()
        Me.Cbo_DJCLMS = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TXTDJFW = New System.Windows.Forms.TextBox()
        Me.Chk_ISDJCL = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtWaveT4 = New System.Windows.Forms.TextBox()
        Me.CHK_SW2 = New System.Windows.Forms.CheckBox()
        Me.TxtWaveT3 = New System.Windows.Forms.TextBox()
        Me.CHK_SW3 = New System.Windows.Forms.CheckBox()
        Me.ChK_SW0 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtWaveT2 = New System.Windows.Forms.TextBox()
        Me.CHK_SW1 = New System.Windows.Forms.CheckBox()
        Me.TXTSW2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TXTSW1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtWaveH4 = New System.Windows.Forms.TextBox()
        Me.TXTSW0 = New System.Windows.Forms.TextBox()
        Me.TxtWaveL4 = New System.Windows.Forms.TextBox()
        Me.TxtWaveL3 = New System.Windows.Forms.TextBox()
        Me.CHKWave4 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TXTSW3 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CHKWave1 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CHKWave2 = New System.Windows.Forms.CheckBox()
        Me.TxtWaveT1 = New System.Windows.Forms.TextBox()
        Me.TxtWaveH1 = New System.Windows.Forms.TextBox()
        Me.TxtWaveH3 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtWaveH2 = New System.Windows.Forms.TextBox()
        Me.TxtWaveL2 = New System.Windows.Forms.TextBox()
        Me.TxtWaveL1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CHKWave3 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXTSZD = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TXTResistanceCoefficient = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CBO_JGDG = New System.Windows.Forms.ComboBox()
        Me.TXTJGXS = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageBaseParameter = New System.Windows.Forms.TabPage()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtGroundLoad = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TabPageWaterParameter = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.TabPageSoilParameter = New System.Windows.Forms.TabPage()
        Me.DbtableEPParameter = New DBTABLE()
        Me.CboSoil = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPageGroundParameter = New System.Windows.Forms.TabPage()
        Me.TxtWallfak = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtWallCohesiveCoeffcient = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtWallfrictionCoeffcient = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ButtonSoilLayerSolve = New System.Windows.Forms.Button()
        Me.DbtableSoilLayer = New DBTABLE()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.ButHelp = New System.Windows.Forms.Button()
        Me.ButDown = New System.Windows.Forms.Button()
        Me.ButUP = New System.Windows.Forms.Button()
        Me.TxtFoundationmbCoeff = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtFoundationmdCoeff = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupDJCL.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageBaseParameter.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.TabPageWaterParameter.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSoilParameter.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageGroundParameter.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Chk_ISCT)
        Me.GroupBox9.Controls.Add(Me.CBOCTMS)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Controls.Add(Me.TXTCTDGC)
        Me.GroupBox9.Controls.Add(Me.Label20)
        Me.GroupBox9.Location = New System.Drawing.Point(1010, 684)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(281, 87)
        Me.GroupBox9.TabIndex = 68
        Me.GroupBox9.TabStop = False
        '
        'Chk_ISCT
        '
        Me.Chk_ISCT.AutoSize = True
        Me.Chk_ISCT.Location = New System.Drawing.Point(17, 4)
        Me.Chk_ISCT.Name = "Chk_ISCT"
        Me.Chk_ISCT.Size = New System.Drawing.Size(84, 16)
        Me.Chk_ISCT.TabIndex = 53
        Me.Chk_ISCT.Text = "考虑吹填土"
        Me.Chk_ISCT.UseVisualStyleBackColor = True
        '
        'CBOCTMS
        '
        Me.CBOCTMS.FormattingEnabled = True
        Me.CBOCTMS.Items.AddRange(New Object() {"砂桩布置"})
        Me.CBOCTMS.Location = New System.Drawing.Point(112, 20)
        Me.CBOCTMS.Name = "CBOCTMS"
        Me.CBOCTMS.Size = New System.Drawing.Size(153, 20)
        Me.CBOCTMS.TabIndex = 60
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(33, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 12)
        Me.Label21.TabIndex = 61
        Me.Label21.Text = "吹填料类型："
        '
        'TXTCTDGC
        '
        Me.TXTCTDGC.Location = New System.Drawing.Point(190, 54)
        Me.TXTCTDGC.Name = "TXTCTDGC"
        Me.TXTCTDGC.Size = New System.Drawing.Size(75, 21)
        Me.TXTCTDGC.TabIndex = 58
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(77, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(107, 12)
        Me.Label20.TabIndex = 59
        Me.Label20.Text = "吹填后顶部高程(m)"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.TXTDZKV)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.ChK_ISDZ)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.TXTDZC)
        Me.GroupBox5.Controls.Add(Me.CBODZLD)
        Me.GroupBox5.Controls.Add(Me.TXTDZKH)
        Me.GroupBox5.Location = New System.Drawing.Point(94, 294)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(281, 132)
        Me.GroupBox5.TabIndex = 67
        Me.GroupBox5.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "地震烈度"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(41, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 12)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "竖向地震加速度系数KV"
        '
        'TXTDZKV
        '
        Me.TXTDZKV.Location = New System.Drawing.Point(190, 103)
        Me.TXTDZKV.Name = "TXTDZKV"
        Me.TXTDZKV.Size = New System.Drawing.Size(75, 21)
        Me.TXTDZKV.TabIndex = 56
        Me.TXTDZKV.Text = "0.1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(41, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 12)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "水平地震加速度系数KH"
        '
        'ChK_ISDZ
        '
        Me.ChK_ISDZ.AutoSize = True
        Me.ChK_ISDZ.Location = New System.Drawing.Point(10, 0)
        Me.ChK_ISDZ.Name = "ChK_ISDZ"
        Me.ChK_ISDZ.Size = New System.Drawing.Size(84, 16)
        Me.ChK_ISDZ.TabIndex = 52
        Me.ChK_ISDZ.Text = "考虑地震力"
        Me.ChK_ISDZ.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(41, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 12)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "综合影响系数C"
        '
        'TXTDZC
        '
        Me.TXTDZC.Location = New System.Drawing.Point(190, 45)
        Me.TXTDZC.Name = "TXTDZC"
        Me.TXTDZC.Size = New System.Drawing.Size(75, 21)
        Me.TXTDZC.TabIndex = 53
        Me.TXTDZC.Text = "0.3"
        '
        'CBODZLD
        '
        Me.CBODZLD.FormattingEnabled = True
        Me.CBODZLD.Items.AddRange(New Object() {"7度-(0.1g)", "7度-(0.15g)", "8度-(0.2g)", "8度-(0.3g)", "9度-(0.4g)"})
        Me.CBODZLD.Location = New System.Drawing.Point(112, 19)
        Me.CBODZLD.Name = "CBODZLD"
        Me.CBODZLD.Size = New System.Drawing.Size(153, 20)
        Me.CBODZLD.TabIndex = 54
        '
        'TXTDZKH
        '
        Me.TXTDZKH.Location = New System.Drawing.Point(190, 72)
        Me.TXTDZKH.Name = "TXTDZKH"
        Me.TXTDZKH.Size = New System.Drawing.Size(75, 21)
        Me.TXTDZKH.TabIndex = 42
        Me.TXTDZKH.Text = "0.1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TXTBACKNMGC)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.CBOGroyneNumber)
        Me.GroupBox4.Controls.Add(Me.TXTNMGC)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.CBOBucketNumber)
        Me.GroupBox4.Location = New System.Drawing.Point(94, 132)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(281, 156)
        Me.GroupBox4.TabIndex = 66
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "计算桶选择"
        '
        'TXTBACKNMGC
        '
        Me.TXTBACKNMGC.Location = New System.Drawing.Point(190, 108)
        Me.TXTBACKNMGC.Name = "TXTBACKNMGC"
        Me.TXTBACKNMGC.Size = New System.Drawing.Size(75, 21)
        Me.TXTBACKNMGC.TabIndex = 74
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(41, 111)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(107, 12)
        Me.Label34.TabIndex = 75
        Me.Label34.Text = "结构后泥面高程(m)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(41, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 12)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "计算防波堤编号"
        '
        'CBOGroyneNumber
        '
        Me.CBOGroyneNumber.FormattingEnabled = True
        Me.CBOGroyneNumber.Items.AddRange(New Object() {"7度", "8度", "9度"})
        Me.CBOGroyneNumber.Location = New System.Drawing.Point(190, 20)
        Me.CBOGroyneNumber.Name = "CBOGroyneNumber"
        Me.CBOGroyneNumber.Size = New System.Drawing.Size(75, 20)
        Me.CBOGroyneNumber.TabIndex = 61
        '
        'TXTNMGC
        '
        Me.TXTNMGC.Location = New System.Drawing.Point(190, 78)
        Me.TXTNMGC.Name = "TXTNMGC"
        Me.TXTNMGC.Size = New System.Drawing.Size(75, 21)
        Me.TXTNMGC.TabIndex = 72
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(41, 81)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 12)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "结构前泥面高程(m)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(41, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "计算桶编号"
        '
        'CBOBucketNumber
        '
        Me.CBOBucketNumber.FormattingEnabled = True
        Me.CBOBucketNumber.Items.AddRange(New Object() {"7度", "8度", "9度"})
        Me.CBOBucketNumber.Location = New System.Drawing.Point(190, 49)
        Me.CBOBucketNumber.Name = "CBOBucketNumber"
        Me.CBOBucketNumber.Size = New System.Drawing.Size(75, 20)
        Me.CBOBucketNumber.TabIndex = 59
        '
        'GroupDJCL
        '
        Me.GroupDJCL.Controls.Add(Me.Cbo_DJCLMS)
        Me.GroupDJCL.Controls.Add(Me.Label13)
        Me.GroupDJCL.Controls.Add(Me.Label12)
        Me.GroupDJCL.Controls.Add(Me.TXTDJFW)
        Me.GroupDJCL.Controls.Add(Me.Chk_ISDJCL)
        Me.GroupDJCL.Location = New System.Drawing.Point(1016, 590)
        Me.GroupDJCL.Name = "GroupDJCL"
        Me.GroupDJCL.Size = New System.Drawing.Size(281, 88)
        Me.GroupDJCL.TabIndex = 65
        Me.GroupDJCL.TabStop = False
        '
        'Cbo_DJCLMS
        '
        Me.Cbo_DJCLMS.FormattingEnabled = True
        Me.Cbo_DJCLMS.Items.AddRange(New Object() {"砂桩布置"})
        Me.Cbo_DJCLMS.Location = New System.Drawing.Point(112, 47)
        Me.Cbo_DJCLMS.Name = "Cbo_DJCLMS"
        Me.Cbo_DJCLMS.Size = New System.Drawing.Size(153, 20)
        Me.Cbo_DJCLMS.TabIndex = 36
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(53, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "处理模式"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(113, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 12)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "处理范围(m)"
        '
        'TXTDJFW
        '
        Me.TXTDJFW.Location = New System.Drawing.Point(190, 20)
        Me.TXTDJFW.Name = "TXTDJFW"
        Me.TXTDJFW.Size = New System.Drawing.Size(75, 21)
        Me.TXTDJFW.TabIndex = 37
        '
        'Chk_ISDJCL
        '
        Me.Chk_ISDJCL.AutoSize = True
        Me.Chk_ISDJCL.Location = New System.Drawing.Point(14, -1)
        Me.Chk_ISDJCL.Name = "Chk_ISDJCL"
        Me.Chk_ISDJCL.Size = New System.Drawing.Size(96, 16)
        Me.Chk_ISDJCL.TabIndex = 36
        Me.Chk_ISDJCL.Text = "考虑地基处理"
        Me.Chk_ISDJCL.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtWaveT4)
        Me.GroupBox1.Controls.Add(Me.CHK_SW2)
        Me.GroupBox1.Controls.Add(Me.TxtWaveT3)
        Me.GroupBox1.Controls.Add(Me.CHK_SW3)
        Me.GroupBox1.Controls.Add(Me.ChK_SW0)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TxtWaveT2)
        Me.GroupBox1.Controls.Add(Me.CHK_SW1)
        Me.GroupBox1.Controls.Add(Me.TXTSW2)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.TXTSW1)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TxtWaveH4)
        Me.GroupBox1.Controls.Add(Me.TXTSW0)
        Me.GroupBox1.Controls.Add(Me.TxtWaveL4)
        Me.GroupBox1.Controls.Add(Me.TxtWaveL3)
        Me.GroupBox1.Controls.Add(Me.CHKWave4)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.TXTSW3)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.CHKWave1)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.CHKWave2)
        Me.GroupBox1.Controls.Add(Me.TxtWaveT1)
        Me.GroupBox1.Controls.Add(Me.TxtWaveH1)
        Me.GroupBox1.Controls.Add(Me.TxtWaveH3)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.TxtWaveH2)
        Me.GroupBox1.Controls.Add(Me.TxtWaveL2)
        Me.GroupBox1.Controls.Add(Me.TxtWaveL1)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.CHKWave3)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 306)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(854, 177)
        Me.GroupBox1.TabIndex = 64
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "计算水位"
        '
        'TxtWaveT4
        '
        Me.TxtWaveT4.Location = New System.Drawing.Point(760, 67)
        Me.TxtWaveT4.Name = "TxtWaveT4"
        Me.TxtWaveT4.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveT4.TabIndex = 7
        '
        'CHK_SW2
        '
        Me.CHK_SW2.AutoSize = True
        Me.CHK_SW2.Location = New System.Drawing.Point(34, 141)
        Me.CHK_SW2.Name = "CHK_SW2"
        Me.CHK_SW2.Size = New System.Drawing.Size(102, 16)
        Me.CHK_SW2.TabIndex = 42
        Me.CHK_SW2.Text = "设计低水位(m)"
        Me.CHK_SW2.UseVisualStyleBackColor = True
        '
        'TxtWaveT3
        '
        Me.TxtWaveT3.Location = New System.Drawing.Point(760, 139)
        Me.TxtWaveT3.Name = "TxtWaveT3"
        Me.TxtWaveT3.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveT3.TabIndex = 7
        '
        'CHK_SW3
        '
        Me.CHK_SW3.AutoSize = True
        Me.CHK_SW3.Location = New System.Drawing.Point(34, 66)
        Me.CHK_SW3.Name = "CHK_SW3"
        Me.CHK_SW3.Size = New System.Drawing.Size(102, 16)
        Me.CHK_SW3.TabIndex = 43
        Me.CHK_SW3.Text = "极端低水位(m)"
        Me.CHK_SW3.UseVisualStyleBackColor = True
        '
        'ChK_SW0
        '
        Me.ChK_SW0.AutoSize = True
        Me.ChK_SW0.Location = New System.Drawing.Point(34, 32)
        Me.ChK_SW0.Name = "ChK_SW0"
        Me.ChK_SW0.Size = New System.Drawing.Size(102, 16)
        Me.ChK_SW0.TabIndex = 41
        Me.ChK_SW0.Text = "极端高水位(m)"
        Me.ChK_SW0.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(695, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "波周期(S)"
        '
        'TxtWaveT2
        '
        Me.TxtWaveT2.Location = New System.Drawing.Point(760, 101)
        Me.TxtWaveT2.Name = "TxtWaveT2"
        Me.TxtWaveT2.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveT2.TabIndex = 7
        '
        'CHK_SW1
        '
        Me.CHK_SW1.AutoSize = True
        Me.CHK_SW1.Location = New System.Drawing.Point(34, 103)
        Me.CHK_SW1.Name = "CHK_SW1"
        Me.CHK_SW1.Size = New System.Drawing.Size(102, 16)
        Me.CHK_SW1.TabIndex = 40
        Me.CHK_SW1.Text = "设计高水位(m)"
        Me.CHK_SW1.UseVisualStyleBackColor = True
        '
        'TXTSW2
        '
        Me.TXTSW2.Location = New System.Drawing.Point(142, 142)
        Me.TXTSW2.Name = "TXTSW2"
        Me.TXTSW2.Size = New System.Drawing.Size(75, 21)
        Me.TXTSW2.TabIndex = 37
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(695, 142)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "波周期(S)"
        '
        'TXTSW1
        '
        Me.TXTSW1.Location = New System.Drawing.Point(142, 101)
        Me.TXTSW1.Name = "TXTSW1"
        Me.TXTSW1.Size = New System.Drawing.Size(75, 21)
        Me.TXTSW1.TabIndex = 36
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(695, 104)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 12)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "波周期(S)"
        '
        'TxtWaveH4
        '
        Me.TxtWaveH4.Location = New System.Drawing.Point(448, 67)
        Me.TxtWaveH4.Name = "TxtWaveH4"
        Me.TxtWaveH4.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveH4.TabIndex = 3
        '
        'TXTSW0
        '
        Me.TXTSW0.Location = New System.Drawing.Point(142, 30)
        Me.TXTSW0.Name = "TXTSW0"
        Me.TXTSW0.Size = New System.Drawing.Size(75, 21)
        Me.TXTSW0.TabIndex = 34
        '
        'TxtWaveL4
        '
        Me.TxtWaveL4.Location = New System.Drawing.Point(600, 67)
        Me.TxtWaveL4.Name = "TxtWaveL4"
        Me.TxtWaveL4.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveL4.TabIndex = 5
        '
        'TxtWaveL3
        '
        Me.TxtWaveL3.Location = New System.Drawing.Point(600, 139)
        Me.TxtWaveL3.Name = "TxtWaveL3"
        Me.TxtWaveL3.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveL3.TabIndex = 5
        '
        'CHKWave4
        '
        Me.CHKWave4.AutoSize = True
        Me.CHKWave4.Location = New System.Drawing.Point(239, 69)
        Me.CHKWave4.Name = "CHKWave4"
        Me.CHKWave4.Size = New System.Drawing.Size(120, 16)
        Me.CHKWave4.TabIndex = 1
        Me.CHKWave4.Text = "极端低水位波浪力"
        Me.CHKWave4.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(547, 142)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 12)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "波长(m)"
        '
        'TXTSW3
        '
        Me.TXTSW3.Location = New System.Drawing.Point(142, 59)
        Me.TXTSW3.Name = "TXTSW3"
        Me.TXTSW3.Size = New System.Drawing.Size(75, 21)
        Me.TXTSW3.TabIndex = 38
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(395, 34)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(47, 12)
        Me.Label28.TabIndex = 96
        Me.Label28.Text = "波高(m)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(395, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 12)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "波高(m)"
        '
        'CHKWave1
        '
        Me.CHKWave1.AutoSize = True
        Me.CHKWave1.Location = New System.Drawing.Point(239, 32)
        Me.CHKWave1.Name = "CHKWave1"
        Me.CHKWave1.Size = New System.Drawing.Size(120, 16)
        Me.CHKWave1.TabIndex = 1
        Me.CHKWave1.Text = "极端高水位波浪力"
        Me.CHKWave1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(547, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 12)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "波长(m)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(695, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 12)
        Me.Label23.TabIndex = 100
        Me.Label23.Text = "波周期(s)"
        '
        'CHKWave2
        '
        Me.CHKWave2.AutoSize = True
        Me.CHKWave2.Location = New System.Drawing.Point(239, 103)
        Me.CHKWave2.Name = "CHKWave2"
        Me.CHKWave2.Size = New System.Drawing.Size(120, 16)
        Me.CHKWave2.TabIndex = 1
        Me.CHKWave2.Text = "设计高水位波浪力"
        Me.CHKWave2.UseVisualStyleBackColor = True
        '
        'TxtWaveT1
        '
        Me.TxtWaveT1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtWaveT1.Location = New System.Drawing.Point(760, 30)
        Me.TxtWaveT1.Name = "TxtWaveT1"
        Me.TxtWaveT1.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveT1.TabIndex = 99
        Me.TxtWaveT1.Text = "0"
        '
        'TxtWaveH1
        '
        Me.TxtWaveH1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtWaveH1.Location = New System.Drawing.Point(448, 30)
        Me.TxtWaveH1.Name = "TxtWaveH1"
        Me.TxtWaveH1.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveH1.TabIndex = 95
        Me.TxtWaveH1.Text = "0"
        '
        'TxtWaveH3
        '
        Me.TxtWaveH3.Location = New System.Drawing.Point(448, 139)
        Me.TxtWaveH3.Name = "TxtWaveH3"
        Me.TxtWaveH3.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveH3.TabIndex = 3
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(395, 104)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 12)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "波高(m)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(395, 142)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 12)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "波高(m)"
        '
        'TxtWaveH2
        '
        Me.TxtWaveH2.Location = New System.Drawing.Point(448, 101)
        Me.TxtWaveH2.Name = "TxtWaveH2"
        Me.TxtWaveH2.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveH2.TabIndex = 3
        '
        'TxtWaveL2
        '
        Me.TxtWaveL2.Location = New System.Drawing.Point(600, 101)
        Me.TxtWaveL2.Name = "TxtWaveL2"
        Me.TxtWaveL2.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveL2.TabIndex = 5
        '
        'TxtWaveL1
        '
        Me.TxtWaveL1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtWaveL1.Location = New System.Drawing.Point(600, 30)
        Me.TxtWaveL1.Name = "TxtWaveL1"
        Me.TxtWaveL1.Size = New System.Drawing.Size(75, 21)
        Me.TxtWaveL1.TabIndex = 97
        Me.TxtWaveL1.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(547, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 12)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "波长(m)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(547, 34)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 12)
        Me.Label26.TabIndex = 98
        Me.Label26.Text = "波长(m)"
        '
        'CHKWave3
        '
        Me.CHKWave3.AutoSize = True
        Me.CHKWave3.Location = New System.Drawing.Point(239, 141)
        Me.CHKWave3.Name = "CHKWave3"
        Me.CHKWave3.Size = New System.Drawing.Size(120, 16)
        Me.CHKWave3.TabIndex = 1
        Me.CHKWave3.Text = "设计低水位波浪力"
        Me.CHKWave3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(112, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "水重度(kN/m  )"
        '
        'TXTSZD
        '
        Me.TXTSZD.Location = New System.Drawing.Point(142, 20)
        Me.TXTSZD.Name = "TXTSZD"
        Me.TXTSZD.Size = New System.Drawing.Size(75, 21)
        Me.TXTSZD.TabIndex = 32
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TXTResistanceCoefficient)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.CBO_JGDG)
        Me.GroupBox2.Controls.Add(Me.TXTJGXS)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(94, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(281, 113)
        Me.GroupBox2.TabIndex = 63
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "结构系数"
        '
        'TXTResistanceCoefficient
        '
        Me.TXTResistanceCoefficient.Location = New System.Drawing.Point(190, 83)
        Me.TXTResistanceCoefficient.Name = "TXTResistanceCoefficient"
        Me.TXTResistanceCoefficient.Size = New System.Drawing.Size(75, 21)
        Me.TXTResistanceCoefficient.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(41, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 12)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "结构重要性系数"
        '
        'CBO_JGDG
        '
        Me.CBO_JGDG.FormattingEnabled = True
        Me.CBO_JGDG.Items.AddRange(New Object() {"结构重要性---一级", "结构重要性---二级", "结构重要性---三级"})
        Me.CBO_JGDG.Location = New System.Drawing.Point(27, 30)
        Me.CBO_JGDG.Name = "CBO_JGDG"
        Me.CBO_JGDG.Size = New System.Drawing.Size(238, 20)
        Me.CBO_JGDG.TabIndex = 7
        Me.CBO_JGDG.Text = "结构重要性等级---二级"
        '
        'TXTJGXS
        '
        Me.TXTJGXS.Location = New System.Drawing.Point(190, 56)
        Me.TXTJGXS.Name = "TXTJGXS"
        Me.TXTJGXS.Size = New System.Drawing.Size(75, 21)
        Me.TXTJGXS.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "地基抗力分项系数"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"砂桩布置"})
        Me.ComboBox4.Location = New System.Drawing.Point(101, 7)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(114, 20)
        Me.ComboBox4.TabIndex = 72
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "计算桶编号"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageBaseParameter)
        Me.TabControl1.Controls.Add(Me.TabPageWaterParameter)
        Me.TabControl1.Controls.Add(Me.TabPageSoilParameter)
        Me.TabControl1.Controls.Add(Me.TabPageGroundParameter)
        Me.TabControl1.Location = New System.Drawing.Point(8, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(891, 528)
        Me.TabControl1.TabIndex = 74
        '
        'TabPageBaseParameter
        '
        Me.TabPageBaseParameter.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageBaseParameter.Controls.Add(Me.Label35)
        Me.TabPageBaseParameter.Controls.Add(Me.Label32)
        Me.TabPageBaseParameter.Controls.Add(Me.PictureBox12)
        Me.TabPageBaseParameter.Controls.Add(Me.GroupBox6)
        Me.TabPageBaseParameter.Controls.Add(Me.GroupBox2)
        Me.TabPageBaseParameter.Controls.Add(Me.GroupBox4)
        Me.TabPageBaseParameter.Controls.Add(Me.GroupBox5)
        Me.TabPageBaseParameter.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBaseParameter.Name = "TabPageBaseParameter"
        Me.TabPageBaseParameter.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBaseParameter.Size = New System.Drawing.Size(883, 502)
        Me.TabPageBaseParameter.TabIndex = 0
        Me.TabPageBaseParameter.Text = "基本参数"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(683, 243)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 12)
        Me.Label35.TabIndex = 82
        Me.Label35.Text = "水面线"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(92, 446)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(389, 12)
        Me.Label32.TabIndex = 79
        Me.Label32.Text = "注：用户可选择任意防波堤分段中任意桶结构进行受力分析和稳定计算。"
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(395, 125)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(393, 301)
        Me.PictureBox12.TabIndex = 78
        Me.PictureBox12.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtGroundLoad)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Location = New System.Drawing.Point(392, 13)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(396, 50)
        Me.GroupBox6.TabIndex = 77
        Me.GroupBox6.TabStop = False
        '
        'txtGroundLoad
        '
        Me.txtGroundLoad.Location = New System.Drawing.Point(267, 20)
        Me.txtGroundLoad.Name = "txtGroundLoad"
        Me.txtGroundLoad.Size = New System.Drawing.Size(75, 21)
        Me.txtGroundLoad.TabIndex = 74
        Me.txtGroundLoad.Text = "10"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(88, 23)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(83, 12)
        Me.Label29.TabIndex = 75
        Me.Label29.Text = "地面荷载(KPa)"
        '
        'TabPageWaterParameter
        '
        Me.TabPageWaterParameter.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageWaterParameter.Controls.Add(Me.GroupBox3)
        Me.TabPageWaterParameter.Controls.Add(Me.PictureBox7)
        Me.TabPageWaterParameter.Controls.Add(Me.GroupBox1)
        Me.TabPageWaterParameter.Location = New System.Drawing.Point(4, 22)
        Me.TabPageWaterParameter.Name = "TabPageWaterParameter"
        Me.TabPageWaterParameter.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageWaterParameter.Size = New System.Drawing.Size(883, 502)
        Me.TabPageWaterParameter.TabIndex = 1
        Me.TabPageWaterParameter.Text = "水文资料"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TXTSZD)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 240)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(854, 60)
        Me.GroupBox3.TabIndex = 75
        Me.GroupBox3.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(16, 24)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(852, 210)
        Me.PictureBox7.TabIndex = 74
        Me.PictureBox7.TabStop = False
        '
        'TabPageSoilParameter
        '
        Me.TabPageSoilParameter.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageSoilParameter.Controls.Add(Me.DbtableEPParameter)
        Me.TabPageSoilParameter.Controls.Add(Me.CboSoil)
        Me.TabPageSoilParameter.Controls.Add(Me.Label30)
        Me.TabPageSoilParameter.Controls.Add(Me.PictureBox1)
        Me.TabPageSoilParameter.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSoilParameter.Name = "TabPageSoilParameter"
        Me.TabPageSoilParameter.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSoilParameter.Size = New System.Drawing.Size(883, 502)
        Me.TabPageSoilParameter.TabIndex = 2
        Me.TabPageSoilParameter.Text = "土层压缩指标"
        '
        'DbtableEPParameter
        '
        Me.DbtableEPParameter.AllowUserToAddRows = False
        Me.DbtableEPParameter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DbtableEPParameter.AutoIncrement = True
        Me.DbtableEPParameter.AutoIncrementID = False
        Me.DbtableEPParameter.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.DbtableEPParameter.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DbtableEPParameter.ColumnHeadersHeight = 40
        Me.DbtableEPParameter.ColumnHeadersVisible = True
        Me.DbtableEPParameter.Database = Nothing
        Me.DbtableEPParameter.DataMember = ""
        Me.DbtableEPParameter.DataSource = Nothing
        Me.DbtableEPParameter.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.DbtableEPParameter.GridColor = System.Drawing.SystemColors.ControlText
        Me.DbtableEPParameter.IsEdit = True
        Me.DbtableEPParameter.ISReadOnly = False
        Me.DbtableEPParameter.IsShowBotton = True
        Me.DbtableEPParameter.Location = New System.Drawing.Point(27, 68)
        Me.DbtableEPParameter.Margin = New System.Windows.Forms.Padding(4)
        Me.DbtableEPParameter.Name = "DbtableEPParameter"
        Me.DbtableEPParameter.RowHeadersVisible = True
        Me.DbtableEPParameter.RowHeadersWidth = 41
        Me.DbtableEPParameter.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.DbtableEPParameter.SetColumnsDefaultValue = False
        Me.DbtableEPParameter.Size = New System.Drawing.Size(404, 410)
        Me.DbtableEPParameter.StringArray = "|"
        Me.DbtableEPParameter.TabIndex = 82
        Me.DbtableEPParameter.Title = ""
        '
        'CboSoil
        '
        Me.CboSoil.FormattingEnabled = True
        Me.CboSoil.Location = New System.Drawing.Point(154, 30)
        Me.CboSoil.Name = "CboSoil"
        Me.CboSoil.Size = New System.Drawing.Size(689, 20)
        Me.CboSoil.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(79, 33)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 12)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "土层名称"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(438, 68)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(405, 410)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'TabPageGroundParameter
        '
        Me.TabPageGroundParameter.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageGroundParameter.Controls.Add(Me.Label39)
        Me.TabPageGroundParameter.Controls.Add(Me.TxtFoundationmdCoeff)
        Me.TabPageGroundParameter.Controls.Add(Me.Label38)
        Me.TabPageGroundParameter.Controls.Add(Me.TxtFoundationmbCoeff)
        Me.TabPageGroundParameter.Controls.Add(Me.Label37)
        Me.TabPageGroundParameter.Controls.Add(Me.TxtWallfak)
        Me.TabPageGroundParameter.Controls.Add(Me.Label36)
        Me.TabPageGroundParameter.Controls.Add(Me.TxtWallCohesiveCoeffcient)
        Me.TabPageGroundParameter.Controls.Add(Me.Label33)
        Me.TabPageGroundParameter.Controls.Add(Me.TxtWallfrictionCoeffcient)
        Me.TabPageGroundParameter.Controls.Add(Me.Label31)
        Me.TabPageGroundParameter.Controls.Add(Me.ButtonSoilLayerSolve)
        Me.TabPageGroundParameter.Controls.Add(Me.DbtableSoilLayer)
        Me.TabPageGroundParameter.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGroundParameter.Name = "TabPageGroundParameter"
        Me.TabPageGroundParameter.Size = New System.Drawing.Size(883, 502)
        Me.TabPageGroundParameter.TabIndex = 3
        Me.TabPageGroundParameter.Text = "地层参数"
        '
        'TxtWallfak
        '
        Me.TxtWallfak.Location = New System.Drawing.Point(617, 478)
        Me.TxtWallfak.Name = "TxtWallfak"
        Me.TxtWallfak.Size = New System.Drawing.Size(70, 21)
        Me.TxtWallfak.TabIndex = 7
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(396, 481)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(209, 12)
        Me.Label36.TabIndex = 6
        Me.Label36.Text = "考虑埋深后的墙底地基承载力fa'(kPa)"
        '
        'TxtWallCohesiveCoeffcient
        '
        Me.TxtWallCohesiveCoeffcient.Location = New System.Drawing.Point(320, 478)
        Me.TxtWallCohesiveCoeffcient.Name = "TxtWallCohesiveCoeffcient"
        Me.TxtWallCohesiveCoeffcient.Size = New System.Drawing.Size(70, 21)
        Me.TxtWallCohesiveCoeffcient.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(189, 481)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(125, 12)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "墙底粘结力系数c(kPa)"
        '
        'TxtWallfrictionCoeffcient
        '
        Me.TxtWallfrictionCoeffcient.Location = New System.Drawing.Point(109, 478)
        Me.TxtWallfrictionCoeffcient.Name = "TxtWallfrictionCoeffcient"
        Me.TxtWallfrictionCoeffcient.Size = New System.Drawing.Size(70, 21)
        Me.TxtWallfrictionCoeffcient.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(14, 481)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(77, 12)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "墙底摩擦系数"
        '
        'ButtonSoilLayerSolve
        '
        Me.ButtonSoilLayerSolve.Location = New System.Drawing.Point(16, 21)
        Me.ButtonSoilLayerSolve.Name = "ButtonSoilLayerSolve"
        Me.ButtonSoilLayerSolve.Size = New System.Drawing.Size(344, 33)
        Me.ButtonSoilLayerSolve.TabIndex = 1
        Me.ButtonSoilLayerSolve.Text = "依据三维地层数据计算当前位置地层>>"
        Me.ButtonSoilLayerSolve.UseVisualStyleBackColor = True
        '
        'DbtableSoilLayer
        '
        Me.DbtableSoilLayer.AllowUserToAddRows = False
        Me.DbtableSoilLayer.AutoIncrement = False
        Me.DbtableSoilLayer.AutoIncrementID = False
        Me.DbtableSoilLayer.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.DbtableSoilLayer.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DbtableSoilLayer.ColumnHeadersHeight = 40
        Me.DbtableSoilLayer.ColumnHeadersVisible = True
        Me.DbtableSoilLayer.Database = Nothing
        Me.DbtableSoilLayer.DataMember = ""
        Me.DbtableSoilLayer.DataSource = Nothing
        Me.DbtableSoilLayer.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.DbtableSoilLayer.GridColor = System.Drawing.SystemColors.ControlText
        Me.DbtableSoilLayer.IsEdit = True
        Me.DbtableSoilLayer.ISReadOnly = False
        Me.DbtableSoilLayer.IsShowBotton = True
        Me.DbtableSoilLayer.Location = New System.Drawing.Point(4, 61)
        Me.DbtableSoilLayer.Margin = New System.Windows.Forms.Padding(4)
        Me.DbtableSoilLayer.Name = "DbtableSoilLayer"
        Me.DbtableSoilLayer.RowHeadersVisible = True
        Me.DbtableSoilLayer.RowHeadersWidth = 41
        Me.DbtableSoilLayer.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.DbtableSoilLayer.SetColumnsDefaultValue = False
        Me.DbtableSoilLayer.Size = New System.Drawing.Size(875, 370)
        Me.DbtableSoilLayer.StringArray = "|"
        Me.DbtableSoilLayer.TabIndex = 0
        Me.DbtableSoilLayer.Title = ""
        '
        'ButOK
        '
        Me.ButOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOK.Location = New System.Drawing.Point(597, 545)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 78
        Me.ButOK.Text = "确定"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'ButHelp
        '
        Me.ButHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButHelp.Location = New System.Drawing.Point(822, 545)
        Me.ButHelp.Name = "ButHelp"
        Me.ButHelp.Size = New System.Drawing.Size(75, 23)
        Me.ButHelp.TabIndex = 77
        Me.ButHelp.Text = "帮助"
        Me.ButHelp.UseVisualStyleBackColor = True
        '
        'ButDown
        '
        Me.ButDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButDown.Location = New System.Drawing.Point(747, 545)
        Me.ButDown.Name = "ButDown"
        Me.ButDown.Size = New System.Drawing.Size(75, 23)
        Me.ButDown.TabIndex = 76
        Me.ButDown.Text = "下一步"
        Me.ButDown.UseVisualStyleBackColor = True
        '
        'ButUP
        '
        Me.ButUP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButUP.Location = New System.Drawing.Point(672, 545)
        Me.ButUP.Name = "ButUP"
        Me.ButUP.Size = New System.Drawing.Size(75, 23)
        Me.ButUP.TabIndex = 75
        Me.ButUP.Text = "上一步"
        Me.ButUP.UseVisualStyleBackColor = True
        '
        'TxtFoundationmbCoeff
        '
        Me.TxtFoundationmbCoeff.Location = New System.Drawing.Point(109, 438)
        Me.TxtFoundationmbCoeff.Name = "TxtFoundationmbCoeff"
        Me.TxtFoundationmbCoeff.Size = New System.Drawing.Size(70, 21)
        Me.TxtFoundationmbCoeff.TabIndex = 9
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(14, 441)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 12)
        Me.Label37.TabIndex = 8
        Me.Label37.Text = "埋深修正系数mb"
        '
        'TxtFoundationmdCoeff
        '
        Me.TxtFoundationmdCoeff.Location = New System.Drawing.Point(320, 441)
        Me.TxtFoundationmdCoeff.Name = "TxtFoundationmdCoeff"
        Me.TxtFoundationmdCoeff.Size = New System.Drawing.Size(70, 21)
        Me.TxtFoundationmdCoeff.TabIndex = 11
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(225, 444)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, 12)
        Me.Label38.TabIndex = 10
        Me.Label38.Text = "埋深修正系数md"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(396, 447)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(269, 12)
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "《水运工程地基设计规范》(JTS 147—2017)G.0.4"
        '
        'FrmBasicParameter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(907, 581)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButHelp)
        Me.Controls.Add(Me.ButDown)
        Me.Controls.Add(Me.ButUP)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupDJCL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBasicParameter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "基本参数"
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupDJCL.ResumeLayout(False)
        Me.GroupDJCL.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageBaseParameter.ResumeLayout(False)
        Me.TabPageBaseParameter.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPageWaterParameter.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSoilParameter.ResumeLayout(False)
        Me.TabPageSoilParameter.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageGroundParameter.ResumeLayout(False)
        Me.TabPageGroundParameter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_ISCT As System.Windows.Forms.CheckBox
    Friend WithEvents CBOCTMS As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TXTCTDGC As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TXTDZKV As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ChK_ISDZ As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TXTDZC As System.Windows.Forms.TextBox
    Friend WithEvents CBODZLD As System.Windows.Forms.ComboBox
    Friend WithEvents TXTDZKH As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupDJCL As System.Windows.Forms.GroupBox
    Friend WithEvents Cbo_DJCLMS As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TXTDJFW As System.Windows.Forms.TextBox
    Friend WithEvents Chk_ISDJCL As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CHK_SW3 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK_SW2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChK_SW0 As System.Windows.Forms.CheckBox
    Friend WithEvents CHK_SW1 As System.Windows.Forms.CheckBox
    Friend WithEvents TXTSW3 As System.Windows.Forms.TextBox
    Friend WithEvents TXTSW2 As System.Windows.Forms.TextBox
    Friend WithEvents TXTSW1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TXTSW0 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TXTSZD As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TXTResistanceCoefficient As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CBO_JGDG As System.Windows.Forms.ComboBox
    Friend WithEvents TXTJGXS As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CBOBucketNumber As System.Windows.Forms.ComboBox
    Friend WithEvents TXTNMGC As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CBOGroyneNumber As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageBaseParameter As System.Windows.Forms.TabPage
    Friend WithEvents txtGroundLoad As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TabPageWaterParameter As System.Windows.Forms.TabPage
    Friend WithEvents TxtWaveT4 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtWaveT3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtWaveT2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtWaveL4 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtWaveH4 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtWaveL3 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CHKWave4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtWaveT1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtWaveH3 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtWaveL2 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CHKWave3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtWaveL1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtWaveH2 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtWaveH1 As System.Windows.Forms.TextBox
    Friend WithEvents CHKWave2 As System.Windows.Forms.CheckBox
    Friend WithEvents CHKWave1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPageSoilParameter As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CboSoil As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButHelp As System.Windows.Forms.Button
    Friend WithEvents ButDown As System.Windows.Forms.Button
    Friend WithEvents ButUP As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents DbtableEPParameter As DBTABLE
    Friend WithEvents TabPageGroundParameter As System.Windows.Forms.TabPage
    Friend WithEvents ButtonSoilLayerSolve As System.Windows.Forms.Button
    Friend WithEvents DbtableSoilLayer As DBTABLE
    Friend WithEvents TxtWallCohesiveCoeffcient As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtWallfrictionCoeffcient As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TXTBACKNMGC As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtWallfak As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TxtFoundationmdCoeff As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtFoundationmbCoeff As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
End Class
