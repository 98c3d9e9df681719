<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormWorkParameterInput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormWorkParameterInput))
        Me.But_Help = New System.Windows.Forms.Button()
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.But_Close = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TxtSwimPermitStableHeight = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtSwimLeaveDH = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtSwimTheta = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtSwimWaveH = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonSwimSolve = New System.Windows.Forms.Button()
        Me.TXTSwimFreeBoardH = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ButtonInsertSolve = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TXTWaterLevel = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TXTQ = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXTBuriedDepth = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LocalPressureTable = New DBTABLE()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Dbtable2 = New DBTABLE()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'But_Help
        '
        Me.But_Help.Location = New System.Drawing.Point(649, 622)
        Me.But_Help.Name = "But_Help"
        Me.But_Help.Size = New System.Drawing.Size(85, 28)
        Me.But_Help.TabIndex = 17
        Me.But_Help.Text = "帮助"
        Me.But_Help.UseVisualStyleBackColor = True
        '
        'But_Ok
        '
        Me.But_Ok.Location = New System.Drawing.Point(171, 622)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(85, 28)
        Me.But_Ok.TabIndex = 16
        Me.But_Ok.Text = "确定"
        Me.But_Ok.UseVisualStyleBackColor = True
        '
        'But_Close
        '
        Me.But_Close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Close.Location = New System.Drawing.Point(410, 622)
        Me.But_Close.Name = "But_Close"
        Me.But_Close.Size = New System.Drawing.Size(85, 28)
        Me.But_Close.TabIndex = 18
        Me.But_Close.Text = "关闭"
        Me.But_Close.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(898, 613)
        Me.TabControl1.TabIndex = 19
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(890, 587)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "结构浮游"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.Location = New System.Drawing.Point(596, 276)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 12)
        Me.Label15.TabIndex = 69
        Me.Label15.Text = "桶内封仓高度"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(287, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(525, 546)
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TxtSwimPermitStableHeight)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.TxtSwimLeaveDH)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.TxtSwimTheta)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.TxtSwimWaveH)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.ButtonSwimSolve)
        Me.GroupBox7.Controls.Add(Me.TXTSwimFreeBoardH)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Location = New System.Drawing.Point(31, 14)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(234, 546)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "浮游参数"
        '
        'TxtSwimPermitStableHeight
        '
        Me.TxtSwimPermitStableHeight.Location = New System.Drawing.Point(153, 101)
        Me.TxtSwimPermitStableHeight.Name = "TxtSwimPermitStableHeight"
        Me.TxtSwimPermitStableHeight.Size = New System.Drawing.Size(75, 21)
        Me.TxtSwimPermitStableHeight.TabIndex = 55
        Me.TxtSwimPermitStableHeight.Text = "8"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 12)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "容许定倾高度(m)"
        '
        'TxtSwimLeaveDH
        '
        Me.TxtSwimLeaveDH.Location = New System.Drawing.Point(143, 202)
        Me.TxtSwimLeaveDH.Name = "TxtSwimLeaveDH"
        Me.TxtSwimLeaveDH.Size = New System.Drawing.Size(75, 21)
        Me.TxtSwimLeaveDH.TabIndex = 53
        Me.TxtSwimLeaveDH.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 205)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(0, 12)
        Me.Label23.TabIndex = 54
        Me.Label23.Visible = False
        '
        'TxtSwimTheta
        '
        Me.TxtSwimTheta.Location = New System.Drawing.Point(153, 74)
        Me.TxtSwimTheta.Name = "TxtSwimTheta"
        Me.TxtSwimTheta.Size = New System.Drawing.Size(75, 21)
        Me.TxtSwimTheta.TabIndex = 51
        Me.TxtSwimTheta.Text = "8"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 12)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "结构倾角(°)"
        '
        'TxtSwimWaveH
        '
        Me.TxtSwimWaveH.Location = New System.Drawing.Point(153, 47)
        Me.TxtSwimWaveH.Name = "TxtSwimWaveH"
        Me.TxtSwimWaveH.Size = New System.Drawing.Size(75, 21)
        Me.TxtSwimWaveH.TabIndex = 49
        Me.TxtSwimWaveH.Text = "2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "运送时波高(m)"
        '
        'ButtonSwimSolve
        '
        Me.ButtonSwimSolve.Location = New System.Drawing.Point(12, 128)
        Me.ButtonSwimSolve.Name = "ButtonSwimSolve"
        Me.ButtonSwimSolve.Size = New System.Drawing.Size(222, 27)
        Me.ButtonSwimSolve.TabIndex = 48
        Me.ButtonSwimSolve.Text = "浮游稳定计算>>"
        Me.ButtonSwimSolve.UseVisualStyleBackColor = True
        '
        'TXTSwimFreeBoardH
        '
        Me.TXTSwimFreeBoardH.Location = New System.Drawing.Point(153, 20)
        Me.TXTSwimFreeBoardH.Name = "TXTSwimFreeBoardH"
        Me.TXTSwimFreeBoardH.Size = New System.Drawing.Size(75, 21)
        Me.TXTSwimFreeBoardH.TabIndex = 44
        Me.TXTSwimFreeBoardH.Text = "1"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(20, 23)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(95, 12)
        Me.Label32.TabIndex = 45
        Me.Label32.Text = "桶内封仓高度(m)"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.ButtonInsertSolve)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.LocalPressureTable)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(890, 587)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "结构下沉计算"
        '
        'ButtonInsertSolve
        '
        Me.ButtonInsertSolve.Location = New System.Drawing.Point(10, 18)
        Me.ButtonInsertSolve.Name = "ButtonInsertSolve"
        Me.ButtonInsertSolve.Size = New System.Drawing.Size(460, 27)
        Me.ButtonInsertSolve.TabIndex = 53
        Me.ButtonInsertSolve.Text = "沉入力计算>>"
        Me.ButtonInsertSolve.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TXTWaterLevel)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.TXTQ)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.TXTBuriedDepth)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 55)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(462, 82)
        Me.GroupBox3.TabIndex = 52
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "下沉工况"
        '
        'TXTWaterLevel
        '
        Me.TXTWaterLevel.Location = New System.Drawing.Point(103, 20)
        Me.TXTWaterLevel.Name = "TXTWaterLevel"
        Me.TXTWaterLevel.Size = New System.Drawing.Size(75, 21)
        Me.TXTWaterLevel.TabIndex = 51
        Me.TXTWaterLevel.Text = "10"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(26, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "施工水位(m)"
        '
        'TXTQ
        '
        Me.TXTQ.Location = New System.Drawing.Point(103, 55)
        Me.TXTQ.Name = "TXTQ"
        Me.TXTQ.Size = New System.Drawing.Size(75, 21)
        Me.TXTQ.TabIndex = 46
        Me.TXTQ.Text = "120"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "负压荷载(kPa)"
        '
        'TXTBuriedDepth
        '
        Me.TXTBuriedDepth.Location = New System.Drawing.Point(369, 55)
        Me.TXTBuriedDepth.Name = "TXTBuriedDepth"
        Me.TXTBuriedDepth.Size = New System.Drawing.Size(75, 21)
        Me.TXTBuriedDepth.TabIndex = 49
        Me.TXTBuriedDepth.Text = "10"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(256, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 12)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "抽气时入土深度(m)"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(476, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(408, 562)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'LocalPressureTable
        '
        Me.LocalPressureTable.AllowUserToAddRows = False
        Me.LocalPressureTable.AutoIncrement = True
        Me.LocalPressureTable.AutoIncrementID = False
        Me.LocalPressureTable.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.LocalPressureTable.BackgroundColor = System.Drawing.SystemColors.Control
        Me.LocalPressureTable.ColumnHeadersHeight = 40
        Me.LocalPressureTable.ColumnHeadersVisible = True
        Me.LocalPressureTable.Database = Nothing
        Me.LocalPressureTable.DataMember = ""
        Me.LocalPressureTable.DataSource = Nothing
        Me.LocalPressureTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.LocalPressureTable.GridColor = System.Drawing.SystemColors.ControlText
        Me.LocalPressureTable.IsEdit = True
        Me.LocalPressureTable.ISReadOnly = False
        Me.LocalPressureTable.IsShowBotton = True
        Me.LocalPressureTable.Location = New System.Drawing.Point(8, 155)
        Me.LocalPressureTable.Margin = New System.Windows.Forms.Padding(4)
        Me.LocalPressureTable.Name = "LocalPressureTable"
        Me.LocalPressureTable.RowHeadersVisible = True
        Me.LocalPressureTable.RowHeadersWidth = 41
        Me.LocalPressureTable.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.LocalPressureTable.SetColumnsDefaultValue = False
        Me.LocalPressureTable.Size = New System.Drawing.Size(464, 425)
        Me.LocalPressureTable.StringArray = "|"
        Me.LocalPressureTable.TabIndex = 0
        Me.LocalPressureTable.Title = "下沉纠偏参数(隔舱编号按照实际填写)"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(917, 175)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(424, 32)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "浮游稳定验算"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(929, 320)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(401, 12)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "编号 位置/项目  体积Vi(m3) 自重Gi(kN) 型芯位置yi(m) 体积矩Viyi(m4)"
        '
        'Dbtable2
        '
        Me.Dbtable2.AllowUserToAddRows = False
        Me.Dbtable2.AutoIncrement = False
        Me.Dbtable2.AutoIncrementID = False
        Me.Dbtable2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable2.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable2.ColumnHeadersHeight = 40
        Me.Dbtable2.ColumnHeadersVisible = True
        Me.Dbtable2.Database = Nothing
        Me.Dbtable2.DataMember = ""
        Me.Dbtable2.DataSource = Nothing
        Me.Dbtable2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable2.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable2.IsEdit = False
        Me.Dbtable2.ISReadOnly = False
        Me.Dbtable2.IsShowBotton = False
        Me.Dbtable2.Location = New System.Drawing.Point(917, 214)
        Me.Dbtable2.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable2.Name = "Dbtable2"
        Me.Dbtable2.RowHeadersVisible = True
        Me.Dbtable2.RowHeadersWidth = 41
        Me.Dbtable2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable2.SetColumnsDefaultValue = False
        Me.Dbtable2.Size = New System.Drawing.Size(424, 242)
        Me.Dbtable2.StringArray = "|"
        Me.Dbtable2.TabIndex = 50
        Me.Dbtable2.Title = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox18)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.TextBox14)
        Me.GroupBox2.Controls.Add(Me.TextBox15)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.TextBox16)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.TextBox17)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Location = New System.Drawing.Point(917, 463)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(417, 135)
        Me.GroupBox2.TabIndex = 65
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "浮游稳定结果"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 129)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(876, 58)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "结构下沉结果"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(417, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(75, 21)
        Me.TextBox2.TabIndex = 48
        Me.TextBox2.Text = "81860"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(340, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "总下沉力(kN)"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(652, 20)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(75, 21)
        Me.TextBox5.TabIndex = 42
        Me.TextBox5.Text = "1.54"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(593, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "安全系数"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(179, 20)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(75, 21)
        Me.TextBox6.TabIndex = 39
        Me.TextBox6.Text = "528498"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(87, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 12)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "总下沉阻力(kN)"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(336, 20)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(75, 21)
        Me.TextBox18.TabIndex = 48
        Me.TextBox18.Text = "5.7"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(259, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 12)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "定倾半径(m)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(27, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 12)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "浮游稳定性"
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.Lime
        Me.TextBox14.Location = New System.Drawing.Point(98, 101)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(75, 21)
        Me.TextBox14.TabIndex = 46
        Me.TextBox14.Text = "满足"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(336, 59)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(75, 21)
        Me.TextBox15.TabIndex = 44
        Me.TextBox15.Text = "2"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(262, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 12)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "定倾高度(m)"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(98, 59)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(75, 21)
        Me.TextBox16.TabIndex = 42
        Me.TextBox16.Text = "5.7"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(21, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 12)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "排水高度(m)"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(98, 20)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(75, 21)
        Me.TextBox17.TabIndex = 39
        Me.TextBox17.Text = "8"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 12)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "结构浮重度(kN)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(957, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(533, 12)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "入土深度  饱和重度 摩擦系数  摩擦阻力 结构周长  阻力 阻力吨 纠偏t  角点面积 " & _
    "大面t 中间t "
        '
        'FormWorkParameterInput
        '
        Me.AcceptButton = Me.But_Ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.But_Close
        Me.ClientSize = New System.Drawing.Size(901, 662)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.But_Close)
        Me.Controls.Add(Me.But_Help)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.But_Ok)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Dbtable2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormWorkParameterInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "施工过程参数"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents But_Help As System.Windows.Forms.Button
    Friend WithEvents But_Ok As System.Windows.Forms.Button
    Friend WithEvents But_Close As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LocalPressureTable As DBTABLE
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TXTSwimFreeBoardH As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TXTQ As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Dbtable2 As DBTABLE
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TXTBuriedDepth As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TXTWaterLevel As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ButtonSwimSolve As System.Windows.Forms.Button
    Friend WithEvents TxtSwimLeaveDH As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtSwimTheta As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtSwimWaveH As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonInsertSolve As System.Windows.Forms.Button
    Friend WithEvents TxtSwimPermitStableHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
