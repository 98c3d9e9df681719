<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmLoad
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLoad))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageLoadDefine = New System.Windows.Forms.TabPage()
        Me.DbtableLoad = New DBTABLE()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.CBOLOAD = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmdAdd = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPageLoadParameter = New System.Windows.Forms.TabPage()
        Me.PicTX = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DbtableGroundConcentrateLoad = New DBTABLE()
        Me.DbtableGroundUniformLoad = New DBTABLE()
        Me.TabPageDesignLoadCombination = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ListDesignLoadCombination = New System.Windows.Forms.CheckedListBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.DbtableDesignLoadCombination = New DBTABLE()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CboCombination = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cmddeletecombination = New System.Windows.Forms.Button()
        Me.cmddeleteallcombination = New System.Windows.Forms.Button()
        Me.cmdaddcombination = New System.Windows.Forms.Button()
        Me.CBOSW = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.ButHelp = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPageLoadDefine.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageLoadParameter.SuspendLayout()
        CType(Me.PicTX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDesignLoadCombination.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageLoadDefine)
        Me.TabControl1.Controls.Add(Me.TabPageLoadParameter)
        Me.TabControl1.Controls.Add(Me.TabPageDesignLoadCombination)
        Me.TabControl1.Location = New System.Drawing.Point(1, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(983, 576)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageLoadDefine
        '
        Me.TabPageLoadDefine.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageLoadDefine.Controls.Add(Me.DbtableLoad)
        Me.TabPageLoadDefine.Controls.Add(Me.GroupBox1)
        Me.TabPageLoadDefine.Location = New System.Drawing.Point(4, 22)
        Me.TabPageLoadDefine.Name = "TabPageLoadDefine"
        Me.TabPageLoadDefine.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageLoadDefine.Size = New System.Drawing.Size(975, 550)
        Me.TabPageLoadDefine.TabIndex = 0
        Me.TabPageLoadDefine.Text = "荷载定义"
        '
        'DbtableLoad
        '
        Me.DbtableLoad.AllowUserToAddRows = True
        Me.DbtableLoad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DbtableLoad.AutoIncrement = False
        Me.DbtableLoad.AutoIncrementID = False
        Me.DbtableLoad.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.DbtableLoad.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DbtableLoad.ColumnHeadersHeight = 40
        Me.DbtableLoad.ColumnHeadersVisible = True
        Me.DbtableLoad.Database = Nothing
        Me.DbtableLoad.DataMember = ""
        Me.DbtableLoad.DataSource = Nothing
        Me.DbtableLoad.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.DbtableLoad.GridColor = System.Drawing.SystemColors.ControlText
        Me.DbtableLoad.IsEdit = True
        Me.DbtableLoad.ISReadOnly = False
        Me.DbtableLoad.IsShowBotton = False
        Me.DbtableLoad.Location = New System.Drawing.Point(7, 92)
        Me.DbtableLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.DbtableLoad.Name = "DbtableLoad"
        Me.DbtableLoad.RowHeadersVisible = True
        Me.DbtableLoad.RowHeadersWidth = 41
        Me.DbtableLoad.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.DbtableLoad.SetColumnsDefaultValue = False
        Me.DbtableLoad.Size = New System.Drawing.Size(956, 451)
        Me.DbtableLoad.StringArray = "|;;;;;;;;"
        Me.DbtableLoad.TabIndex = 12
        Me.DbtableLoad.Title = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.CBOLOAD)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CmdAdd)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(956, 79)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(85, 43)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(799, 21)
        Me.txtName.TabIndex = 5
        '
        'CBOLOAD
        '
        Me.CBOLOAD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBOLOAD.FormattingEnabled = True
        Me.CBOLOAD.Location = New System.Drawing.Point(85, 13)
        Me.CBOLOAD.Name = "CBOLOAD"
        Me.CBOLOAD.Size = New System.Drawing.Size(799, 20)
        Me.CBOLOAD.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "荷载选择："
        '
        'CmdAdd
        '
        Me.CmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAdd.Location = New System.Drawing.Point(890, 14)
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(60, 20)
        Me.CmdAdd.TabIndex = 8
        Me.CmdAdd.Text = "添加"
        Me.CmdAdd.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(890, 46)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 20)
        Me.cmdDelete.TabIndex = 7
        Me.cmdDelete.Text = "删除"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "名    称："
        '
        'TabPageLoadParameter
        '
        Me.TabPageLoadParameter.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageLoadParameter.Controls.Add(Me.PicTX)
        Me.TabPageLoadParameter.Controls.Add(Me.PictureBox1)
        Me.TabPageLoadParameter.Controls.Add(Me.DbtableGroundConcentrateLoad)
        Me.TabPageLoadParameter.Controls.Add(Me.DbtableGroundUniformLoad)
        Me.TabPageLoadParameter.Location = New System.Drawing.Point(4, 22)
        Me.TabPageLoadParameter.Name = "TabPageLoadParameter"
        Me.TabPageLoadParameter.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageLoadParameter.Size = New System.Drawing.Size(975, 550)
        Me.TabPageLoadParameter.TabIndex = 1
        Me.TabPageLoadParameter.Text = "荷载参数"
        '
        'PicTX
        '
        Me.PicTX.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PicTX.Image = CType(resources.GetObject("PicTX.Image"), System.Drawing.Image)
        Me.PicTX.Location = New System.Drawing.Point(136, 41)
        Me.PicTX.Name = "PicTX"
        Me.PicTX.Size = New System.Drawing.Size(332, 97)
        Me.PicTX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicTX.TabIndex = 48
        Me.PicTX.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(517, 41)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(332, 97)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 50
        Me.PictureBox1.TabStop = False
        '
        'DbtableGroundConcentrateLoad
        '
        Me.DbtableGroundConcentrateLoad.AllowUserToAddRows = False
        Me.DbtableGroundConcentrateLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DbtableGroundConcentrateLoad.AutoIncrement = False
        Me.DbtableGroundConcentrateLoad.AutoIncrementID = False
        Me.DbtableGroundConcentrateLoad.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.DbtableGroundConcentrateLoad.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DbtableGroundConcentrateLoad.ColumnHeadersHeight = 40
        Me.DbtableGroundConcentrateLoad.ColumnHeadersVisible = True
        Me.DbtableGroundConcentrateLoad.Database = Nothing
        Me.DbtableGroundConcentrateLoad.DataMember = ""
        Me.DbtableGroundConcentrateLoad.DataSource = Nothing
        Me.DbtableGroundConcentrateLoad.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.DbtableGroundConcentrateLoad.GridColor = System.Drawing.SystemColors.ControlText
        Me.DbtableGroundConcentrateLoad.IsEdit = True
        Me.DbtableGroundConcentrateLoad.ISReadOnly = False
        Me.DbtableGroundConcentrateLoad.IsShowBotton = True
        Me.DbtableGroundConcentrateLoad.Location = New System.Drawing.Point(23, 338)
        Me.DbtableGroundConcentrateLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.DbtableGroundConcentrateLoad.Name = "DbtableGroundConcentrateLoad"
        Me.DbtableGroundConcentrateLoad.RowHeadersVisible = True
        Me.DbtableGroundConcentrateLoad.RowHeadersWidth = 41
        Me.DbtableGroundConcentrateLoad.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.DbtableGroundConcentrateLoad.SetColumnsDefaultValue = False
        Me.DbtableGroundConcentrateLoad.Size = New System.Drawing.Size(939, 193)
        Me.DbtableGroundConcentrateLoad.StringArray = ",|;"
        Me.DbtableGroundConcentrateLoad.TabIndex = 51
        Me.DbtableGroundConcentrateLoad.Title = "地面集中力"
        '
        'DbtableGroundUniformLoad
        '
        Me.DbtableGroundUniformLoad.AllowUserToAddRows = False
        Me.DbtableGroundUniformLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DbtableGroundUniformLoad.AutoIncrement = False
        Me.DbtableGroundUniformLoad.AutoIncrementID = False
        Me.DbtableGroundUniformLoad.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.DbtableGroundUniformLoad.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DbtableGroundUniformLoad.ColumnHeadersHeight = 40
        Me.DbtableGroundUniformLoad.ColumnHeadersVisible = True
        Me.DbtableGroundUniformLoad.Database = Nothing
        Me.DbtableGroundUniformLoad.DataMember = ""
        Me.DbtableGroundUniformLoad.DataSource = Nothing
        Me.DbtableGroundUniformLoad.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.DbtableGroundUniformLoad.GridColor = System.Drawing.SystemColors.ControlText
        Me.DbtableGroundUniformLoad.IsEdit = True
        Me.DbtableGroundUniformLoad.ISReadOnly = False
        Me.DbtableGroundUniformLoad.IsShowBotton = True
        Me.DbtableGroundUniformLoad.Location = New System.Drawing.Point(23, 145)
        Me.DbtableGroundUniformLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.DbtableGroundUniformLoad.Name = "DbtableGroundUniformLoad"
        Me.DbtableGroundUniformLoad.RowHeadersVisible = True
        Me.DbtableGroundUniformLoad.RowHeadersWidth = 41
        Me.DbtableGroundUniformLoad.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.DbtableGroundUniformLoad.SetColumnsDefaultValue = False
        Me.DbtableGroundUniformLoad.Size = New System.Drawing.Size(939, 185)
        Me.DbtableGroundUniformLoad.StringArray = "|"
        Me.DbtableGroundUniformLoad.TabIndex = 49
        Me.DbtableGroundUniformLoad.Title = "地面均布力"
        '
        'TabPageDesignLoadCombination
        '
        Me.TabPageDesignLoadCombination.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageDesignLoadCombination.Controls.Add(Me.TabControl3)
        Me.TabPageDesignLoadCombination.Controls.Add(Me.Label1)
        Me.TabPageDesignLoadCombination.Controls.Add(Me.CboCombination)
        Me.TabPageDesignLoadCombination.Controls.Add(Me.GroupBox3)
        Me.TabPageDesignLoadCombination.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDesignLoadCombination.Name = "TabPageDesignLoadCombination"
        Me.TabPageDesignLoadCombination.Size = New System.Drawing.Size(975, 550)
        Me.TabPageDesignLoadCombination.TabIndex = 2
        Me.TabPageDesignLoadCombination.Text = "荷载工况组合"
        '
        'TabControl3
        '
        Me.TabControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Location = New System.Drawing.Point(279, 42)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(693, 500)
        Me.TabControl3.TabIndex = 16
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ListDesignLoadCombination)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(685, 474)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "组合情况"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ListDesignLoadCombination
        '
        Me.ListDesignLoadCombination.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListDesignLoadCombination.BackColor = System.Drawing.Color.Black
        Me.ListDesignLoadCombination.ForeColor = System.Drawing.Color.White
        Me.ListDesignLoadCombination.FormattingEnabled = True
        Me.ListDesignLoadCombination.HorizontalScrollbar = True
        Me.ListDesignLoadCombination.Location = New System.Drawing.Point(6, 6)
        Me.ListDesignLoadCombination.Name = "ListDesignLoadCombination"
        Me.ListDesignLoadCombination.Size = New System.Drawing.Size(676, 468)
        Me.ListDesignLoadCombination.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage7.Controls.Add(Me.DbtableDesignLoadCombination)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(685, 474)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "内力组合分项系数"
        '
        'DbtableDesignLoadCombination
        '
        Me.DbtableDesignLoadCombination.AllowUserToAddRows = True
        Me.DbtableDesignLoadCombination.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DbtableDesignLoadCombination.AutoIncrement = False
        Me.DbtableDesignLoadCombination.AutoIncrementID = False
        Me.DbtableDesignLoadCombination.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.DbtableDesignLoadCombination.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DbtableDesignLoadCombination.ColumnHeadersHeight = 40
        Me.DbtableDesignLoadCombination.ColumnHeadersVisible = True
        Me.DbtableDesignLoadCombination.Database = Nothing
        Me.DbtableDesignLoadCombination.DataMember = ""
        Me.DbtableDesignLoadCombination.DataSource = Nothing
        Me.DbtableDesignLoadCombination.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.DbtableDesignLoadCombination.GridColor = System.Drawing.SystemColors.ControlText
        Me.DbtableDesignLoadCombination.IsEdit = True
        Me.DbtableDesignLoadCombination.ISReadOnly = False
        Me.DbtableDesignLoadCombination.IsShowBotton = False
        Me.DbtableDesignLoadCombination.Location = New System.Drawing.Point(4, 4)
        Me.DbtableDesignLoadCombination.Margin = New System.Windows.Forms.Padding(4)
        Me.DbtableDesignLoadCombination.Name = "DbtableDesignLoadCombination"
        Me.DbtableDesignLoadCombination.RowHeadersVisible = True
        Me.DbtableDesignLoadCombination.RowHeadersWidth = 41
        Me.DbtableDesignLoadCombination.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.DbtableDesignLoadCombination.SetColumnsDefaultValue = False
        Me.DbtableDesignLoadCombination.Size = New System.Drawing.Size(674, 466)
        Me.DbtableDesignLoadCombination.StringArray = "|;;;;;;;;"
        Me.DbtableDesignLoadCombination.TabIndex = 0
        Me.DbtableDesignLoadCombination.Title = "各荷载系数输入应包含承载力安全系数"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "组合类型"
        '
        'CboCombination
        '
        Me.CboCombination.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboCombination.FormattingEnabled = True
        Me.CboCombination.Items.AddRange(New Object() {"承载能力极限状态基本组合", "承载能力极限状态短暂组合", "承载能力极限状态地震组合", "正常使用极限状态准永久组合"})
        Me.CboCombination.Location = New System.Drawing.Point(80, 8)
        Me.CboCombination.Name = "CboCombination"
        Me.CboCombination.Size = New System.Drawing.Size(885, 20)
        Me.CboCombination.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DataGridView1)
        Me.GroupBox3.Controls.Add(Me.cmddeletecombination)
        Me.GroupBox3.Controls.Add(Me.cmddeleteallcombination)
        Me.GroupBox3.Controls.Add(Me.cmdaddcombination)
        Me.GroupBox3.Controls.Add(Me.CBOSW)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(7, 34)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(266, 508)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "荷载"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.Size = New System.Drawing.Size(254, 370)
        Me.DataGridView1.TabIndex = 8
        '
        'cmddeletecombination
        '
        Me.cmddeletecombination.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmddeletecombination.Location = New System.Drawing.Point(6, 450)
        Me.cmddeletecombination.Name = "cmddeletecombination"
        Me.cmddeletecombination.Size = New System.Drawing.Size(254, 23)
        Me.cmddeletecombination.TabIndex = 7
        Me.cmddeletecombination.Text = "<<删除一组"
        Me.cmddeletecombination.UseVisualStyleBackColor = True
        '
        'cmddeleteallcombination
        '
        Me.cmddeleteallcombination.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmddeleteallcombination.Location = New System.Drawing.Point(6, 479)
        Me.cmddeleteallcombination.Name = "cmddeleteallcombination"
        Me.cmddeleteallcombination.Size = New System.Drawing.Size(254, 23)
        Me.cmddeleteallcombination.TabIndex = 6
        Me.cmddeleteallcombination.Text = "<<全部删除"
        Me.cmddeleteallcombination.UseVisualStyleBackColor = True
        '
        'cmdaddcombination
        '
        Me.cmdaddcombination.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdaddcombination.Location = New System.Drawing.Point(6, 421)
        Me.cmdaddcombination.Name = "cmdaddcombination"
        Me.cmdaddcombination.Size = New System.Drawing.Size(254, 23)
        Me.cmdaddcombination.TabIndex = 4
        Me.cmdaddcombination.Text = "添加一组>>"
        Me.cmdaddcombination.UseVisualStyleBackColor = True
        '
        'CBOSW
        '
        Me.CBOSW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBOSW.FormattingEnabled = True
        Me.CBOSW.Items.AddRange(New Object() {"极端高水位", "设计高水位", "设计低水位", "极端低水位"})
        Me.CBOSW.Location = New System.Drawing.Point(71, 17)
        Me.CBOSW.Name = "CBOSW"
        Me.CBOSW.Size = New System.Drawing.Size(189, 20)
        Me.CBOSW.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "水位情况"
        '
        'ButOK
        '
        Me.ButOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOK.Location = New System.Drawing.Point(327, 582)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 22)
        Me.ButOK.TabIndex = 43
        Me.ButOK.Text = "确定"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'ButHelp
        '
        Me.ButHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButHelp.Location = New System.Drawing.Point(549, 582)
        Me.ButHelp.Name = "ButHelp"
        Me.ButHelp.Size = New System.Drawing.Size(75, 22)
        Me.ButHelp.TabIndex = 42
        Me.ButHelp.Text = "帮助"
        Me.ButHelp.UseVisualStyleBackColor = True
        '
        'FrmLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(985, 615)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButHelp)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLoad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "荷载参数"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageLoadDefine.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPageLoadParameter.ResumeLayout(False)
        CType(Me.PicTX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDesignLoadCombination.ResumeLayout(False)
        Me.TabPageDesignLoadCombination.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageLoadDefine As System.Windows.Forms.TabPage
    Friend WithEvents DbtableLoad As DBTABLE
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents CBOLOAD As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPageLoadParameter As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDesignLoadCombination As System.Windows.Forms.TabPage
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButHelp As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CboCombination As System.Windows.Forms.ComboBox
    Friend WithEvents ListDesignLoadCombination As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CBOSW As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents DbtableDesignLoadCombination As DBTABLE
    Friend WithEvents cmddeletecombination As System.Windows.Forms.Button
    Friend WithEvents cmddeleteallcombination As System.Windows.Forms.Button
    Friend WithEvents cmdaddcombination As System.Windows.Forms.Button
    Protected Friend WithEvents TabControl3 As TabControl
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DbtableGroundConcentrateLoad As DBTABLE
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DbtableGroundUniformLoad As DBTABLE
    Friend WithEvents PicTX As PictureBox
End Class
