Partial Class FrmReport
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReport))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CmbFooterAlign = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtFooter = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CmbHeaderAlign = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtHeader = New System.Windows.Forms.TextBox()
        Me.GpbStyle = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkCover = New System.Windows.Forms.CheckBox()
        Me.TxtCompanyName = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtZW = New System.Windows.Forms.TextBox()
        Me.BtnFontZWHJ = New System.Windows.Forms.Button()
        Me.BtnFontZW = New System.Windows.Forms.Button()
        Me.TxtTitle = New System.Windows.Forms.TextBox()
        Me.BtnTitleHJ = New System.Windows.Forms.Button()
        Me.BtnTitleFontS = New System.Windows.Forms.Button()
        Me.BtnFootFont = New System.Windows.Forms.Button()
        Me.BtnHeaderFont = New System.Windows.Forms.Button()
        Me.SaveReportDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ReportFontDialog = New System.Windows.Forms.FontDialog()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GpbStyle.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(83, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "封面"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(83, 60)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "工程条件参数"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(83, 101)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "荷载计算结果"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(238, 101)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(168, 16)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "浮游稳定及下沉力计算结果"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Location = New System.Drawing.Point(83, 142)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "内力结果"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Location = New System.Drawing.Point(83, 224)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.Text = "抗倾抗滑稳定结果"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(297, 334)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 52
        Me.Button3.Text = "帮助"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(180, 334)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 51
        Me.BtnClose.Text = "关闭"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Location = New System.Drawing.Point(83, 183)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox7.TabIndex = 56
        Me.CheckBox7.Text = "地基承载力验算"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Location = New System.Drawing.Point(238, 183)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox8.TabIndex = 57
        Me.CheckBox8.Text = "地基沉降计算结果"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(-1, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(453, 326)
        Me.TabControl1.TabIndex = 58
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox9)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox7)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(445, 300)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "输出选择"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox13)
        Me.GroupBox2.Controls.Add(Me.CheckBox11)
        Me.GroupBox2.Controls.Add(Me.CheckBox12)
        Me.GroupBox2.Controls.Add(Me.CheckBox10)
        Me.GroupBox2.Location = New System.Drawing.Point(32, 308)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(347, 108)
        Me.GroupBox2.TabIndex = 59
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "内力"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(224, 73)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox13.TabIndex = 4
        Me.CheckBox13.Text = "使用阶段"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(51, 73)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox11.TabIndex = 3
        Me.CheckBox11.Text = "安放阶段"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(224, 31)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox12.TabIndex = 2
        Me.CheckBox12.Text = "浮游阶段"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Location = New System.Drawing.Point(51, 31)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox10.TabIndex = 1
        Me.CheckBox10.Text = "建造阶段"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Location = New System.Drawing.Point(83, 265)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox9.TabIndex = 58
        Me.CheckBox9.Text = "配筋结果"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GpbStyle)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(445, 300)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "输出格式"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CmbFooterAlign)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.TxtFooter)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 215)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Size = New System.Drawing.Size(430, 80)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "页脚格式"
        '
        'CmbFooterAlign
        '
        Me.CmbFooterAlign.FormattingEnabled = True
        Me.CmbFooterAlign.Items.AddRange(New Object() {"左对齐", "居中", "右对齐"})
        Me.CmbFooterAlign.Location = New System.Drawing.Point(14, 43)
        Me.CmbFooterAlign.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbFooterAlign.Name = "CmbFooterAlign"
        Me.CmbFooterAlign.Size = New System.Drawing.Size(82, 20)
        Me.CmbFooterAlign.TabIndex = 8
        Me.CmbFooterAlign.Text = "居中"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 15)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "对齐方式"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(102, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "页脚内容"
        '
        'TxtFooter
        '
        Me.TxtFooter.Location = New System.Drawing.Point(100, 43)
        Me.TxtFooter.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtFooter.Multiline = True
        Me.TxtFooter.Name = "TxtFooter"
        Me.TxtFooter.Size = New System.Drawing.Size(304, 20)
        Me.TxtFooter.TabIndex = 3
        Me.TxtFooter.Text = "lorvodor"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CmbHeaderAlign)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.TxtHeader)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 118)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Size = New System.Drawing.Size(430, 70)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "页眉"
        '
        'CmbHeaderAlign
        '
        Me.CmbHeaderAlign.FormattingEnabled = True
        Me.CmbHeaderAlign.Items.AddRange(New Object() {"左对齐", "居中", "右对齐"})
        Me.CmbHeaderAlign.Location = New System.Drawing.Point(14, 42)
        Me.CmbHeaderAlign.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbHeaderAlign.Name = "CmbHeaderAlign"
        Me.CmbHeaderAlign.Size = New System.Drawing.Size(82, 20)
        Me.CmbHeaderAlign.TabIndex = 6
        Me.CmbHeaderAlign.Text = "居中"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 16)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "对齐方式"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(102, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "页眉内容"
        '
        'TxtHeader
        '
        Me.TxtHeader.Location = New System.Drawing.Point(100, 42)
        Me.TxtHeader.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtHeader.Multiline = True
        Me.TxtHeader.Name = "TxtHeader"
        Me.TxtHeader.Size = New System.Drawing.Size(304, 20)
        Me.TxtHeader.TabIndex = 3
        Me.TxtHeader.Text = "桶式基础结构计算报告书"
        '
        'GpbStyle
        '
        Me.GpbStyle.Controls.Add(Me.Label5)
        Me.GpbStyle.Controls.Add(Me.ChkCover)
        Me.GpbStyle.Controls.Add(Me.TxtCompanyName)
        Me.GpbStyle.Location = New System.Drawing.Point(5, 21)
        Me.GpbStyle.Margin = New System.Windows.Forms.Padding(2)
        Me.GpbStyle.Name = "GpbStyle"
        Me.GpbStyle.Padding = New System.Windows.Forms.Padding(2)
        Me.GpbStyle.Size = New System.Drawing.Size(430, 76)
        Me.GpbStyle.TabIndex = 3
        Me.GpbStyle.TabStop = False
        Me.GpbStyle.Text = "封面"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(102, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 12)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "请输入公司单位名称"
        '
        'ChkCover
        '
        Me.ChkCover.AutoSize = True
        Me.ChkCover.Checked = True
        Me.ChkCover.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkCover.Location = New System.Drawing.Point(50, 39)
        Me.ChkCover.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkCover.Name = "ChkCover"
        Me.ChkCover.Size = New System.Drawing.Size(15, 14)
        Me.ChkCover.TabIndex = 0
        Me.ChkCover.UseVisualStyleBackColor = True
        '
        'TxtCompanyName
        '
        Me.TxtCompanyName.Location = New System.Drawing.Point(100, 36)
        Me.TxtCompanyName.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtCompanyName.Multiline = True
        Me.TxtCompanyName.Name = "TxtCompanyName"
        Me.TxtCompanyName.Size = New System.Drawing.Size(304, 20)
        Me.TxtCompanyName.TabIndex = 2
        Me.TxtCompanyName.Text = "lorvodor"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtZW)
        Me.GroupBox1.Controls.Add(Me.BtnFontZWHJ)
        Me.GroupBox1.Controls.Add(Me.BtnFontZW)
        Me.GroupBox1.Controls.Add(Me.TxtTitle)
        Me.GroupBox1.Controls.Add(Me.BtnTitleHJ)
        Me.GroupBox1.Controls.Add(Me.BtnTitleFontS)
        Me.GroupBox1.Location = New System.Drawing.Point(473, 24)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(430, 100)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "报告书正文"
        '
        'TxtZW
        '
        Me.TxtZW.Enabled = False
        Me.TxtZW.Location = New System.Drawing.Point(244, 38)
        Me.TxtZW.Multiline = True
        Me.TxtZW.Name = "TxtZW"
        Me.TxtZW.Size = New System.Drawing.Size(70, 33)
        Me.TxtZW.TabIndex = 9
        Me.TxtZW.Text = "正文"
        '
        'BtnFontZWHJ
        '
        Me.BtnFontZWHJ.Location = New System.Drawing.Point(347, 65)
        Me.BtnFontZWHJ.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnFontZWHJ.Name = "BtnFontZWHJ"
        Me.BtnFontZWHJ.Size = New System.Drawing.Size(70, 23)
        Me.BtnFontZWHJ.TabIndex = 7
        Me.BtnFontZWHJ.Text = "行距设置"
        Me.BtnFontZWHJ.UseVisualStyleBackColor = True
        '
        'BtnFontZW
        '
        Me.BtnFontZW.Location = New System.Drawing.Point(347, 18)
        Me.BtnFontZW.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnFontZW.Name = "BtnFontZW"
        Me.BtnFontZW.Size = New System.Drawing.Size(70, 23)
        Me.BtnFontZW.TabIndex = 8
        Me.BtnFontZW.Text = "字体设置"
        Me.BtnFontZW.UseVisualStyleBackColor = True
        '
        'TxtTitle
        '
        Me.TxtTitle.Enabled = False
        Me.TxtTitle.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTitle.Location = New System.Drawing.Point(26, 38)
        Me.TxtTitle.Multiline = True
        Me.TxtTitle.Name = "TxtTitle"
        Me.TxtTitle.Size = New System.Drawing.Size(70, 33)
        Me.TxtTitle.TabIndex = 6
        Me.TxtTitle.Text = "标题"
        '
        'BtnTitleHJ
        '
        Me.BtnTitleHJ.Location = New System.Drawing.Point(104, 66)
        Me.BtnTitleHJ.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnTitleHJ.Name = "BtnTitleHJ"
        Me.BtnTitleHJ.Size = New System.Drawing.Size(70, 23)
        Me.BtnTitleHJ.TabIndex = 4
        Me.BtnTitleHJ.Text = "行距设置"
        Me.BtnTitleHJ.UseVisualStyleBackColor = True
        '
        'BtnTitleFontS
        '
        Me.BtnTitleFontS.Location = New System.Drawing.Point(104, 18)
        Me.BtnTitleFontS.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnTitleFontS.Name = "BtnTitleFontS"
        Me.BtnTitleFontS.Size = New System.Drawing.Size(70, 23)
        Me.BtnTitleFontS.TabIndex = 5
        Me.BtnTitleFontS.Text = "字体设置"
        Me.BtnTitleFontS.UseVisualStyleBackColor = True
        '
        'BtnFootFont
        '
        Me.BtnFootFont.Location = New System.Drawing.Point(577, 302)
        Me.BtnFootFont.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnFootFont.Name = "BtnFootFont"
        Me.BtnFootFont.Size = New System.Drawing.Size(70, 23)
        Me.BtnFootFont.TabIndex = 0
        Me.BtnFootFont.Text = "字体设置"
        Me.BtnFootFont.UseVisualStyleBackColor = True
        '
        'BtnHeaderFont
        '
        Me.BtnHeaderFont.Location = New System.Drawing.Point(577, 167)
        Me.BtnHeaderFont.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnHeaderFont.Name = "BtnHeaderFont"
        Me.BtnHeaderFont.Size = New System.Drawing.Size(70, 23)
        Me.BtnHeaderFont.TabIndex = 0
        Me.BtnHeaderFont.Text = "字体设置"
        Me.BtnHeaderFont.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(58, 334)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 61
        Me.Button4.Text = "确定"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'FrmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 363)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.BtnFootFont)
        Me.Controls.Add(Me.BtnHeaderFont)
        Me.Controls.Add(Me.BtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "报告书输出"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GpbStyle.ResumeLayout(False)
        Me.GpbStyle.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

End Class
