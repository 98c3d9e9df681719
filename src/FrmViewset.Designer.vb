<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmViewset
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmViewset))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.CmdBackGroundColor = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CmdFaceLoadColor = New System.Windows.Forms.Button()
        Me.CmdFaceColor = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CmdFaceResultColor = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdBeamLoadColor = New System.Windows.Forms.Button()
        Me.cmdBeamColor = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdBeamResultColor = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TkBResultScale = New System.Windows.Forms.TrackBar()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TkBCoordinateScale = New System.Windows.Forms.TrackBar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TkBLocalCoordinate = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TkBLoadScale = New System.Windows.Forms.TrackBar()
        Me.TkBNodeSupportScale = New System.Windows.Forms.TrackBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TkBFoundationScale = New System.Windows.Forms.TrackBar()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CboFaceResultFont = New System.Windows.Forms.ComboBox()
        Me.CboFaceLoadFont = New System.Windows.Forms.ComboBox()
        Me.cboFaceNumberFont = New System.Windows.Forms.ComboBox()
        Me.CmdFaceResultFontColor = New System.Windows.Forms.Button()
        Me.cmdFaceNumberFontColor = New System.Windows.Forms.Button()
        Me.CmdFaceLoadFontColor = New System.Windows.Forms.Button()
        Me.BtnApply = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.ColorDialogView = New System.Windows.Forms.ColorDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.TkBResultScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkBCoordinateScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkBLocalCoordinate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkBLoadScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkBNodeSupportScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TkBFoundationScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(2, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(591, 292)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.CmdBackGroundColor)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(583, 266)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "颜色设置"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.ForeColor = System.Drawing.Color.Blue
        Me.TextBox3.Location = New System.Drawing.Point(7, 232)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(258, 17)
        Me.TextBox3.TabIndex = 82
        Me.TextBox3.Text = "注：点击色块按钮修改颜色"
        '
        'CmdBackGroundColor
        '
        Me.CmdBackGroundColor.BackColor = System.Drawing.Color.Teal
        Me.CmdBackGroundColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CmdBackGroundColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdBackGroundColor.Location = New System.Drawing.Point(59, 9)
        Me.CmdBackGroundColor.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdBackGroundColor.Name = "CmdBackGroundColor"
        Me.CmdBackGroundColor.Size = New System.Drawing.Size(120, 40)
        Me.CmdBackGroundColor.TabIndex = 44
        Me.CmdBackGroundColor.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CmdFaceLoadColor)
        Me.GroupBox2.Controls.Add(Me.CmdFaceColor)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.CmdFaceResultColor)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 138)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(570, 80)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "板壳"
        '
        'CmdFaceLoadColor
        '
        Me.CmdFaceLoadColor.BackColor = System.Drawing.Color.Blue
        Me.CmdFaceLoadColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CmdFaceLoadColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdFaceLoadColor.Location = New System.Drawing.Point(252, 20)
        Me.CmdFaceLoadColor.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdFaceLoadColor.Name = "CmdFaceLoadColor"
        Me.CmdFaceLoadColor.Size = New System.Drawing.Size(120, 40)
        Me.CmdFaceLoadColor.TabIndex = 38
        Me.CmdFaceLoadColor.UseVisualStyleBackColor = False
        '
        'CmdFaceColor
        '
        Me.CmdFaceColor.BackColor = System.Drawing.Color.Yellow
        Me.CmdFaceColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CmdFaceColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdFaceColor.ForeColor = System.Drawing.Color.White
        Me.CmdFaceColor.Location = New System.Drawing.Point(56, 20)
        Me.CmdFaceColor.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdFaceColor.Name = "CmdFaceColor"
        Me.CmdFaceColor.Size = New System.Drawing.Size(120, 40)
        Me.CmdFaceColor.TabIndex = 36
        Me.CmdFaceColor.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(415, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 12)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "结果"
        '
        'CmdFaceResultColor
        '
        Me.CmdFaceResultColor.BackColor = System.Drawing.Color.Red
        Me.CmdFaceResultColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CmdFaceResultColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdFaceResultColor.Location = New System.Drawing.Point(447, 20)
        Me.CmdFaceResultColor.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdFaceResultColor.Name = "CmdFaceResultColor"
        Me.CmdFaceResultColor.Size = New System.Drawing.Size(120, 40)
        Me.CmdFaceResultColor.TabIndex = 37
        Me.CmdFaceResultColor.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(26, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 12)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "结构"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(220, 38)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 12)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "荷载"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdBeamLoadColor)
        Me.GroupBox1.Controls.Add(Me.cmdBeamColor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmdBeamResultColor)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(570, 80)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "梁/隔板"
        '
        'cmdBeamLoadColor
        '
        Me.cmdBeamLoadColor.BackColor = System.Drawing.Color.Blue
        Me.cmdBeamLoadColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.cmdBeamLoadColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBeamLoadColor.Location = New System.Drawing.Point(249, 20)
        Me.cmdBeamLoadColor.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdBeamLoadColor.Name = "cmdBeamLoadColor"
        Me.cmdBeamLoadColor.Size = New System.Drawing.Size(120, 40)
        Me.cmdBeamLoadColor.TabIndex = 31
        Me.cmdBeamLoadColor.UseVisualStyleBackColor = False
        '
        'cmdBeamColor
        '
        Me.cmdBeamColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdBeamColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.cmdBeamColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBeamColor.Location = New System.Drawing.Point(53, 20)
        Me.cmdBeamColor.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdBeamColor.Name = "cmdBeamColor"
        Me.cmdBeamColor.Size = New System.Drawing.Size(120, 40)
        Me.cmdBeamColor.TabIndex = 30
        Me.cmdBeamColor.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "结构"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(217, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "荷载"
        '
        'cmdBeamResultColor
        '
        Me.cmdBeamResultColor.BackColor = System.Drawing.Color.Red
        Me.cmdBeamResultColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.cmdBeamResultColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBeamResultColor.Location = New System.Drawing.Point(444, 20)
        Me.cmdBeamResultColor.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdBeamResultColor.Name = "cmdBeamResultColor"
        Me.cmdBeamResultColor.Size = New System.Drawing.Size(120, 40)
        Me.cmdBeamResultColor.TabIndex = 34
        Me.cmdBeamResultColor.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(412, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "结果"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 23)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "背景颜色"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.Panel11)
        Me.TabPage2.Controls.Add(Me.TkBResultScale)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.TkBCoordinateScale)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.TkBLocalCoordinate)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.TkBLoadScale)
        Me.TabPage2.Controls.Add(Me.TkBNodeSupportScale)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.TkBFoundationScale)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(583, 266)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "显示比例"
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackgroundImage = CType(resources.GetObject("Panel11.BackgroundImage"), System.Drawing.Image)
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Location = New System.Drawing.Point(304, 184)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(37, 39)
        Me.Panel11.TabIndex = 80
        '
        'TkBResultScale
        '
        Me.TkBResultScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TkBResultScale.AutoSize = False
        Me.TkBResultScale.Location = New System.Drawing.Point(371, 196)
        Me.TkBResultScale.Margin = New System.Windows.Forms.Padding(2)
        Me.TkBResultScale.Maximum = 20
        Me.TkBResultScale.Name = "TkBResultScale"
        Me.TkBResultScale.Size = New System.Drawing.Size(200, 23)
        Me.TkBResultScale.TabIndex = 79
        Me.TkBResultScale.Value = 10
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(20, 269)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(321, 25)
        Me.TextBox1.TabIndex = 62
        Me.TextBox1.Text = "注：拖动滑块确定显示比例"
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(338, 184)
        Me.Label49.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(29, 12)
        Me.Label49.TabIndex = 78
        Me.Label49.Text = "结果"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Location = New System.Drawing.Point(304, 43)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(37, 39)
        Me.Panel5.TabIndex = 76
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackgroundImage = CType(resources.GetObject("Panel6.BackgroundImage"), System.Drawing.Image)
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Location = New System.Drawing.Point(304, 112)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(37, 39)
        Me.Panel6.TabIndex = 77
        '
        'TkBCoordinateScale
        '
        Me.TkBCoordinateScale.AutoSize = False
        Me.TkBCoordinateScale.Location = New System.Drawing.Point(59, 56)
        Me.TkBCoordinateScale.Margin = New System.Windows.Forms.Padding(2)
        Me.TkBCoordinateScale.Maximum = 20
        Me.TkBCoordinateScale.Name = "TkBCoordinateScale"
        Me.TkBCoordinateScale.Size = New System.Drawing.Size(200, 23)
        Me.TkBCoordinateScale.TabIndex = 64
        Me.TkBCoordinateScale.Value = 10
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(20, 43)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(37, 39)
        Me.Panel2.TabIndex = 65
        '
        'TkBLocalCoordinate
        '
        Me.TkBLocalCoordinate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TkBLocalCoordinate.AutoSize = False
        Me.TkBLocalCoordinate.Location = New System.Drawing.Point(371, 125)
        Me.TkBLocalCoordinate.Margin = New System.Windows.Forms.Padding(2)
        Me.TkBLocalCoordinate.Maximum = 20
        Me.TkBLocalCoordinate.Name = "TkBLocalCoordinate"
        Me.TkBLocalCoordinate.Size = New System.Drawing.Size(200, 23)
        Me.TkBLocalCoordinate.TabIndex = 75
        Me.TkBLocalCoordinate.Value = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(58, 43)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "坐标轴"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(369, 112)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 74
        Me.Label12.Text = "本地坐标轴"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 114)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "支撑"
        '
        'TkBLoadScale
        '
        Me.TkBLoadScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TkBLoadScale.AutoSize = False
        Me.TkBLoadScale.Location = New System.Drawing.Point(371, 56)
        Me.TkBLoadScale.Margin = New System.Windows.Forms.Padding(2)
        Me.TkBLoadScale.Maximum = 20
        Me.TkBLoadScale.Name = "TkBLoadScale"
        Me.TkBLoadScale.Size = New System.Drawing.Size(200, 23)
        Me.TkBLoadScale.TabIndex = 73
        Me.TkBLoadScale.Value = 10
        '
        'TkBNodeSupportScale
        '
        Me.TkBNodeSupportScale.AutoSize = False
        Me.TkBNodeSupportScale.Location = New System.Drawing.Point(58, 127)
        Me.TkBNodeSupportScale.Margin = New System.Windows.Forms.Padding(2)
        Me.TkBNodeSupportScale.Maximum = 20
        Me.TkBNodeSupportScale.Name = "TkBNodeSupportScale"
        Me.TkBNodeSupportScale.Size = New System.Drawing.Size(200, 23)
        Me.TkBNodeSupportScale.TabIndex = 67
        Me.TkBNodeSupportScale.Value = 10
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(338, 43)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 72
        Me.Label10.Text = "荷载"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(56, 184)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "弹性地基"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Location = New System.Drawing.Point(20, 184)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(37, 39)
        Me.Panel4.TabIndex = 71
        '
        'TkBFoundationScale
        '
        Me.TkBFoundationScale.AutoSize = False
        Me.TkBFoundationScale.Location = New System.Drawing.Point(58, 198)
        Me.TkBFoundationScale.Margin = New System.Windows.Forms.Padding(2)
        Me.TkBFoundationScale.Maximum = 20
        Me.TkBFoundationScale.Name = "TkBFoundationScale"
        Me.TkBFoundationScale.Size = New System.Drawing.Size(200, 23)
        Me.TkBFoundationScale.TabIndex = 69
        Me.TkBFoundationScale.Value = 10
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Location = New System.Drawing.Point(20, 112)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(37, 39)
        Me.Panel3.TabIndex = 70
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage3.Controls.Add(Me.TextBox2)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.CboFaceResultFont)
        Me.TabPage3.Controls.Add(Me.CboFaceLoadFont)
        Me.TabPage3.Controls.Add(Me.cboFaceNumberFont)
        Me.TabPage3.Controls.Add(Me.CmdFaceResultFontColor)
        Me.TabPage3.Controls.Add(Me.cmdFaceNumberFontColor)
        Me.TabPage3.Controls.Add(Me.CmdFaceLoadFontColor)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(583, 266)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "显示字体"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(125, 237)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(258, 17)
        Me.TextBox2.TabIndex = 82
        Me.TextBox2.Text = "注：点击色块按钮修改颜色"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(174, 199)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "结果"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(174, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "荷载"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(174, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 12)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "编号"
        '
        'CboFaceResultFont
        '
        Me.CboFaceResultFont.FormattingEnabled = True
        Me.CboFaceResultFont.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "24"})
        Me.CboFaceResultFont.Location = New System.Drawing.Point(358, 196)
        Me.CboFaceResultFont.Name = "CboFaceResultFont"
        Me.CboFaceResultFont.Size = New System.Drawing.Size(37, 20)
        Me.CboFaceResultFont.TabIndex = 40
        Me.CboFaceResultFont.Text = "12"
        '
        'CboFaceLoadFont
        '
        Me.CboFaceLoadFont.FormattingEnabled = True
        Me.CboFaceLoadFont.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "24"})
        Me.CboFaceLoadFont.Location = New System.Drawing.Point(358, 113)
        Me.CboFaceLoadFont.Name = "CboFaceLoadFont"
        Me.CboFaceLoadFont.Size = New System.Drawing.Size(37, 20)
        Me.CboFaceLoadFont.TabIndex = 39
        Me.CboFaceLoadFont.Text = "12"
        '
        'cboFaceNumberFont
        '
        Me.cboFaceNumberFont.FormattingEnabled = True
        Me.cboFaceNumberFont.Items.AddRange(New Object() {"6", "8", "10", "12", "14", "16", "18", "20", "24"})
        Me.cboFaceNumberFont.Location = New System.Drawing.Point(358, 36)
        Me.cboFaceNumberFont.Name = "cboFaceNumberFont"
        Me.cboFaceNumberFont.Size = New System.Drawing.Size(37, 20)
        Me.cboFaceNumberFont.TabIndex = 38
        Me.cboFaceNumberFont.Text = "12"
        '
        'CmdFaceResultFontColor
        '
        Me.CmdFaceResultFontColor.BackColor = System.Drawing.Color.Red
        Me.CmdFaceResultFontColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CmdFaceResultFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdFaceResultFontColor.Location = New System.Drawing.Point(223, 185)
        Me.CmdFaceResultFontColor.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdFaceResultFontColor.Name = "CmdFaceResultFontColor"
        Me.CmdFaceResultFontColor.Size = New System.Drawing.Size(120, 40)
        Me.CmdFaceResultFontColor.TabIndex = 37
        Me.CmdFaceResultFontColor.UseVisualStyleBackColor = False
        '
        'cmdFaceNumberFontColor
        '
        Me.cmdFaceNumberFontColor.BackColor = System.Drawing.Color.Yellow
        Me.cmdFaceNumberFontColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.cmdFaceNumberFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFaceNumberFontColor.Location = New System.Drawing.Point(223, 25)
        Me.cmdFaceNumberFontColor.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdFaceNumberFontColor.Name = "cmdFaceNumberFontColor"
        Me.cmdFaceNumberFontColor.Size = New System.Drawing.Size(120, 40)
        Me.cmdFaceNumberFontColor.TabIndex = 35
        Me.cmdFaceNumberFontColor.UseVisualStyleBackColor = False
        '
        'CmdFaceLoadFontColor
        '
        Me.CmdFaceLoadFontColor.BackColor = System.Drawing.Color.Blue
        Me.CmdFaceLoadFontColor.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.CmdFaceLoadFontColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdFaceLoadFontColor.Location = New System.Drawing.Point(223, 102)
        Me.CmdFaceLoadFontColor.Margin = New System.Windows.Forms.Padding(0)
        Me.CmdFaceLoadFontColor.Name = "CmdFaceLoadFontColor"
        Me.CmdFaceLoadFontColor.Size = New System.Drawing.Size(120, 40)
        Me.CmdFaceLoadFontColor.TabIndex = 36
        Me.CmdFaceLoadFontColor.UseVisualStyleBackColor = False
        '
        'BtnApply
        '
        Me.BtnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnApply.Location = New System.Drawing.Point(95, 306)
        Me.BtnApply.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnApply.Name = "BtnApply"
        Me.BtnApply.Size = New System.Drawing.Size(75, 23)
        Me.BtnApply.TabIndex = 23
        Me.BtnApply.Text = "应用"
        Me.BtnApply.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHelp.Location = New System.Drawing.Point(429, 306)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(75, 23)
        Me.BtnHelp.TabIndex = 22
        Me.BtnHelp.Text = "帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnClose.Location = New System.Drawing.Point(262, 306)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 21
        Me.BtnClose.Text = "关闭"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'FrmViewset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 340)
        Me.Controls.Add(Me.BtnApply)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmViewset"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "显示设置"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.TkBResultScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkBCoordinateScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkBLocalCoordinate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkBLoadScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkBNodeSupportScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TkBFoundationScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Panel11 As Panel
    Friend WithEvents TkBResultScale As TrackBar
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents TkBCoordinateScale As TrackBar
    Friend WithEvents Panel2 As Panel
    Friend WithEvents TkBLocalCoordinate As TrackBar
    Friend WithEvents Label4 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TkBLoadScale As TrackBar
    Friend WithEvents TkBNodeSupportScale As TrackBar
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents TkBFoundationScale As TrackBar
    Friend WithEvents Panel3 As Panel
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents CmdBackGroundColor As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents CmdFaceLoadColor As Button
    Friend WithEvents CmdFaceColor As Button
    Friend WithEvents Label21 As Label
    Friend WithEvents CmdFaceResultColor As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmdBeamLoadColor As Button
    Friend WithEvents cmdBeamColor As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents cmdBeamResultColor As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents CboFaceResultFont As ComboBox
    Friend WithEvents CboFaceLoadFont As ComboBox
    Friend WithEvents cboFaceNumberFont As ComboBox
    Friend WithEvents CmdFaceResultFontColor As Button
    Friend WithEvents cmdFaceNumberFontColor As Button
    Friend WithEvents CmdFaceLoadFontColor As Button
    Friend WithEvents BtnApply As Button
    Friend WithEvents BtnHelp As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents ColorDialogView As System.Windows.Forms.ColorDialog
End Class
