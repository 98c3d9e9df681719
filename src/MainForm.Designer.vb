Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.COMMAND_TREE = New System.Windows.Forms.TreeView()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.RadForce = New System.Windows.Forms.RadioButton()
        Me.RadModel = New System.Windows.Forms.RadioButton()
        Me.TabControlShowSet = New System.Windows.Forms.TabControl()
        Me.TabModeShowSet = New System.Windows.Forms.TabPage()
        Me.CheckDesignLoad = New System.Windows.Forms.CheckBox()
        Me.CheckSlope = New System.Windows.Forms.CheckBox()
        Me.TabForceShowSet = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ChkDeformation = New System.Windows.Forms.CheckBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Radbeammax = New System.Windows.Forms.RadioButton()
        Me.Radbeammin = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cbobeamresultstyle = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.ChkshowNum = New System.Windows.Forms.CheckBox()
        Me.Chkshowresult = New System.Windows.Forms.CheckBox()
        Me.Chkshowload = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.ChkShowMesh = New System.Windows.Forms.CheckBox()
        Me.Chkshowreal = New System.Windows.Forms.CheckBox()
        Me.ChkShowLocalCoordinate = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.TabControl6 = New System.Windows.Forms.TabControl()
        Me.TabNode = New System.Windows.Forms.TabPage()
        Me.PropertyGridNode = New System.Windows.Forms.PropertyGrid()
        Me.TabBeam = New System.Windows.Forms.TabPage()
        Me.PropertyGridBeam = New System.Windows.Forms.PropertyGrid()
        Me.TabEdge = New System.Windows.Forms.TabPage()
        Me.PropertyGridEdge = New System.Windows.Forms.PropertyGrid()
        Me.TabFace = New System.Windows.Forms.TabPage()
        Me.PropertyGridFace = New System.Windows.Forms.PropertyGrid()
        Me.TabSolid = New System.Windows.Forms.TabPage()
        Me.PropertyGridSolid = New System.Windows.Forms.PropertyGrid()
        Me.TabRigidLink = New System.Windows.Forms.TabPage()
        Me.PropertyGridRigidLink = New System.Windows.Forms.PropertyGrid()
        Me.TabCoupleNode = New System.Windows.Forms.TabPage()
        Me.PropertyGridCouplenode = New System.Windows.Forms.PropertyGrid()
        Me.LabelResult = New System.Windows.Forms.Label()
        Me.LabeLoadName = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.M_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_NewProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_OpenProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_SaveProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_SaveAsProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menufile6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menufile5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menufile4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menufile3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menufile2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menufile1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MRobot = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_ExitProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.m_viewset = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_CopyIMg = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.M_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_windowsPan = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_WindowsRotate = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_WindowsZooming = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_WindowsZoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_WindowSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.m_XY = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Yz = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Xz = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_grid = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_ParameterInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.m_SoilParameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_BucketParametrer = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_BucketArrayResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.T_BasicParameters = New System.Windows.Forms.ToolStripMenuItem()
        Me.T_WorkingSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_load = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.m_steelbarset = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Computting = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_AllCompute = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Result = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_LoadResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.M_StructureStableResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_foundationResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_SlopeStableResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_SedimentResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.M_ForceCombinationResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_ForceEnvelopeResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS = New System.Windows.Forms.ToolStripSeparator()
        Me.M_SteelBarResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.M_Report = New System.Windows.Forms.ToolStripMenuItem()
        Me.TM_Set = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_MaterialSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_supportSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_help = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Content = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.m_DataTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.T_Tool = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_TDL = New System.Windows.Forms.ToolStripMenuItem()
        Me.myToolStripfile = New System.Windows.Forms.ToolStrip()
        Me.T_NewProject = New System.Windows.Forms.ToolStripButton()
        Me.T_OpenProject = New System.Windows.Forms.ToolStripButton()
        Me.T_SaveProject = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.T_WindowsPan = New System.Windows.Forms.ToolStripButton()
        Me.T_WindowsRotate = New System.Windows.Forms.ToolStripButton()
        Me.T_WindowsZooming = New System.Windows.Forms.ToolStripButton()
        Me.T_WindowsZoom = New System.Windows.Forms.ToolStripButton()
        Me.T_WindowsZoomAll = New System.Windows.Forms.ToolStripButton()
        Me.T_WindowSelect = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.T_XY = New System.Windows.Forms.ToolStripButton()
        Me.T_XZ = New System.Windows.Forms.ToolStripButton()
        Me.T_YZ = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.T_Report = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.T_grid = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.T_TDL = New System.Windows.Forms.ToolStripButton()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.TabControlShowSet.SuspendLayout()
        Me.TabModeShowSet.SuspendLayout()
        Me.TabForceShowSet.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl6.SuspendLayout()
        Me.TabNode.SuspendLayout()
        Me.TabBeam.SuspendLayout()
        Me.TabEdge.SuspendLayout()
        Me.TabFace.SuspendLayout()
        Me.TabSolid.SuspendLayout()
        Me.TabRigidLink.SuspendLayout()
        Me.TabCoupleNode.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.myToolStripfile.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 60)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabelResult)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabeLoadName)
        Me.SplitContainer1.Size = New System.Drawing.Size(1008, 668)
        Me.SplitContainer1.SplitterDistance = 364
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TabControl6)
        Me.SplitContainer2.Panel2Collapsed = True
        Me.SplitContainer2.Size = New System.Drawing.Size(364, 668)
        Me.SplitContainer2.SplitterDistance = 316
        Me.SplitContainer2.TabIndex = 6
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.COMMAND_TREE)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer3.Size = New System.Drawing.Size(364, 668)
        Me.SplitContainer3.SplitterDistance = 191
        Me.SplitContainer3.TabIndex = 4
        '
        'COMMAND_TREE
        '
        Me.COMMAND_TREE.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.COMMAND_TREE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.COMMAND_TREE.ImageIndex = 0
        Me.COMMAND_TREE.ImageList = Me.ImageList2
        Me.COMMAND_TREE.Location = New System.Drawing.Point(0, 0)
        Me.COMMAND_TREE.Margin = New System.Windows.Forms.Padding(4)
        Me.COMMAND_TREE.Name = "COMMAND_TREE"
        Me.COMMAND_TREE.SelectedImageIndex = 0
        Me.COMMAND_TREE.Size = New System.Drawing.Size(364, 191)
        Me.COMMAND_TREE.TabIndex = 2
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "BucketInput.ico")
        Me.ImageList2.Images.SetKeyName(1, "construction.ico")
        Me.ImageList2.Images.SetKeyName(2, "LoadInput.ico")
        Me.ImageList2.Images.SetKeyName(3, "Basic.ico")
        Me.ImageList2.Images.SetKeyName(4, "ComputeParameterInput.ico")
        Me.ImageList2.Images.SetKeyName(5, "setpar.ico")
        Me.ImageList2.Images.SetKeyName(6, "ReinformentResult.ico")
        Me.ImageList2.Images.SetKeyName(7, "ShowView.ico")
        Me.ImageList2.Images.SetKeyName(8, "BP.ico")
        Me.ImageList2.Images.SetKeyName(9, "InforceResult.ico")
        Me.ImageList2.Images.SetKeyName(10, "SlideOverTurnResult.ico")
        Me.ImageList2.Images.SetKeyName(11, "FoundationResult.ico")
        Me.ImageList2.Images.SetKeyName(12, "SedimentResult.ico")
        Me.ImageList2.Images.SetKeyName(13, "SteelBar.ico")
        Me.ImageList2.Images.SetKeyName(14, "ResultReport.ico")
        Me.ImageList2.Images.SetKeyName(15, "mat.ico")
        Me.ImageList2.Images.SetKeyName(16, "Support.ico")
        Me.ImageList2.Images.SetKeyName(17, "CJ.ico")
        Me.ImageList2.Images.SetKeyName(18, "WORDOUTPUT16.ico")
        Me.ImageList2.Images.SetKeyName(19, "Toolbox-32x32.png")
        Me.ImageList2.Images.SetKeyName(20, "Tools.ico")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SplitContainer4)
        Me.GroupBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(364, 473)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "快捷图形显示开关"
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer4.Location = New System.Drawing.Point(4, 18)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.RadForce)
        Me.SplitContainer4.Panel1.Controls.Add(Me.RadModel)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.TabControlShowSet)
        Me.SplitContainer4.Size = New System.Drawing.Size(356, 451)
        Me.SplitContainer4.SplitterDistance = 30
        Me.SplitContainer4.TabIndex = 0
        '
        'RadForce
        '
        Me.RadForce.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadForce.AutoSize = True
        Me.RadForce.Location = New System.Drawing.Point(246, 8)
        Me.RadForce.Name = "RadForce"
        Me.RadForce.Size = New System.Drawing.Size(71, 16)
        Me.RadForce.TabIndex = 9
        Me.RadForce.Text = "显示内力"
        Me.RadForce.UseVisualStyleBackColor = True
        '
        'RadModel
        '
        Me.RadModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadModel.AutoSize = True
        Me.RadModel.Location = New System.Drawing.Point(5, 8)
        Me.RadModel.Name = "RadModel"
        Me.RadModel.Size = New System.Drawing.Size(71, 16)
        Me.RadModel.TabIndex = 8
        Me.RadModel.Text = "显示模型"
        Me.RadModel.UseVisualStyleBackColor = True
        '
        'TabControlShowSet
        '
        Me.TabControlShowSet.Controls.Add(Me.TabModeShowSet)
        Me.TabControlShowSet.Controls.Add(Me.TabForceShowSet)
        Me.TabControlShowSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlShowSet.Location = New System.Drawing.Point(0, 0)
        Me.TabControlShowSet.Name = "TabControlShowSet"
        Me.TabControlShowSet.SelectedIndex = 0
        Me.TabControlShowSet.Size = New System.Drawing.Size(356, 417)
        Me.TabControlShowSet.TabIndex = 7
        '
        'TabModeShowSet
        '
        Me.TabModeShowSet.Controls.Add(Me.CheckDesignLoad)
        Me.TabModeShowSet.Controls.Add(Me.CheckSlope)
        Me.TabModeShowSet.Location = New System.Drawing.Point(4, 22)
        Me.TabModeShowSet.Name = "TabModeShowSet"
        Me.TabModeShowSet.Padding = New System.Windows.Forms.Padding(3)
        Me.TabModeShowSet.Size = New System.Drawing.Size(292, 391)
        Me.TabModeShowSet.TabIndex = 0
        Me.TabModeShowSet.Text = "模型显示"
        Me.TabModeShowSet.UseVisualStyleBackColor = True
        '
        'CheckDesignLoad
        '
        Me.CheckDesignLoad.AutoSize = True
        Me.CheckDesignLoad.Checked = True
        Me.CheckDesignLoad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckDesignLoad.Image = CType(resources.GetObject("CheckDesignLoad.Image"), System.Drawing.Image)
        Me.CheckDesignLoad.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CheckDesignLoad.Location = New System.Drawing.Point(20, 42)
        Me.CheckDesignLoad.Name = "CheckDesignLoad"
        Me.CheckDesignLoad.Size = New System.Drawing.Size(48, 48)
        Me.CheckDesignLoad.TabIndex = 18
        Me.CheckDesignLoad.Text = "荷载"
        Me.CheckDesignLoad.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CheckDesignLoad.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckDesignLoad.UseVisualStyleBackColor = True
        '
        'CheckSlope
        '
        Me.CheckSlope.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckSlope.AutoSize = True
        Me.CheckSlope.Checked = True
        Me.CheckSlope.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckSlope.Image = CType(resources.GetObject("CheckSlope.Image"), System.Drawing.Image)
        Me.CheckSlope.Location = New System.Drawing.Point(225, 42)
        Me.CheckSlope.Name = "CheckSlope"
        Me.CheckSlope.Size = New System.Drawing.Size(60, 48)
        Me.CheckSlope.TabIndex = 17
        Me.CheckSlope.Text = "滑动面"
        Me.CheckSlope.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CheckSlope.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckSlope.UseVisualStyleBackColor = True
        '
        'TabForceShowSet
        '
        Me.TabForceShowSet.Controls.Add(Me.TableLayoutPanel1)
        Me.TabForceShowSet.Location = New System.Drawing.Point(4, 22)
        Me.TabForceShowSet.Name = "TabForceShowSet"
        Me.TabForceShowSet.Padding = New System.Windows.Forms.Padding(3)
        Me.TabForceShowSet.Size = New System.Drawing.Size(348, 391)
        Me.TabForceShowSet.TabIndex = 1
        Me.TabForceShowSet.Text = "结构内力显示"
        Me.TabForceShowSet.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ChkDeformation, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBox3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ComboBox4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 0, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.898876!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.741573!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.60674!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.988764!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.022472!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.64045!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.14894!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.75887!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(342, 385)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'ChkDeformation
        '
        Me.ChkDeformation.AutoSize = True
        Me.ChkDeformation.Location = New System.Drawing.Point(3, 142)
        Me.ChkDeformation.Name = "ChkDeformation"
        Me.ChkDeformation.Size = New System.Drawing.Size(96, 16)
        Me.ChkDeformation.TabIndex = 16
        Me.ChkDeformation.Text = "包含结构变形"
        Me.ChkDeformation.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"建造阶段", "浮游阶段", "施工阶段", "使用阶段"})
        Me.ComboBox3.Location = New System.Drawing.Point(3, 3)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(336, 20)
        Me.ComboBox3.TabIndex = 17
        Me.ComboBox3.Text = "使用阶段"
        '
        'ComboBox4
        '
        Me.ComboBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"全部结构", "底桶侧板", "底桶隔板", "底桶盖板", "上桶底板", "上桶侧板", "挡浪板", "走道板"})
        Me.ComboBox4.Location = New System.Drawing.Point(3, 25)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(336, 20)
        Me.ComboBox4.TabIndex = 18
        Me.ComboBox4.Text = "全部结构"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Radbeammax)
        Me.GroupBox1.Controls.Add(Me.Radbeammin)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 51)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(336, 50)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "包络值显示（色彩表示结果时有效）"
        '
        'Radbeammax
        '
        Me.Radbeammax.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Radbeammax.AutoSize = True
        Me.Radbeammax.Location = New System.Drawing.Point(260, 18)
        Me.Radbeammax.Name = "Radbeammax"
        Me.Radbeammax.Size = New System.Drawing.Size(41, 16)
        Me.Radbeammax.TabIndex = 4
        Me.Radbeammax.Text = "Max"
        Me.Radbeammax.UseVisualStyleBackColor = True
        '
        'Radbeammin
        '
        Me.Radbeammin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radbeammin.AutoSize = True
        Me.Radbeammin.Checked = True
        Me.Radbeammin.Location = New System.Drawing.Point(34, 20)
        Me.Radbeammin.Name = "Radbeammin"
        Me.Radbeammin.Size = New System.Drawing.Size(41, 16)
        Me.Radbeammin.TabIndex = 3
        Me.Radbeammin.TabStop = True
        Me.Radbeammin.Text = "Min"
        Me.Radbeammin.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Cbobeamresultstyle, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ComboBox2, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ComboBox1, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 107)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(336, 29)
        Me.TableLayoutPanel2.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "梁："
        '
        'Cbobeamresultstyle
        '
        Me.Cbobeamresultstyle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cbobeamresultstyle.FormattingEnabled = True
        Me.Cbobeamresultstyle.Items.AddRange(New Object() {"线框", "彩色线条", "彩色截面"})
        Me.Cbobeamresultstyle.Location = New System.Drawing.Point(168, 4)
        Me.Cbobeamresultstyle.Name = "Cbobeamresultstyle"
        Me.Cbobeamresultstyle.Size = New System.Drawing.Size(49, 20)
        Me.Cbobeamresultstyle.TabIndex = 13
        Me.Cbobeamresultstyle.Text = "彩色截面"
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Sxx", "Syy", "Sxy", "Mxx", "Myy", "Mxy", "Qx", "Qy", "P", "Ux", "Uy", "Uz"})
        Me.ComboBox2.Location = New System.Drawing.Point(278, 4)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(55, 20)
        Me.ComboBox2.TabIndex = 10
        Me.ComboBox2.Text = "Mxx"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(117, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "格式："
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(233, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "板："
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Ux", "Uy", "Uz", "Fx", "Fy", "Fz", "Mx", "My", "Mz"})
        Me.ComboBox1.Location = New System.Drawing.Point(58, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(49, 20)
        Me.ComboBox1.TabIndex = 8
        Me.ComboBox1.Text = "Fx"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Controls.Add(Me.ChkshowNum, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Chkshowresult, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Chkshowload, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 218)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(336, 68)
        Me.TableLayoutPanel3.TabIndex = 20
        '
        'ChkshowNum
        '
        Me.ChkshowNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkshowNum.Image = CType(resources.GetObject("ChkshowNum.Image"), System.Drawing.Image)
        Me.ChkshowNum.Location = New System.Drawing.Point(0, 0)
        Me.ChkshowNum.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkshowNum.Name = "ChkshowNum"
        Me.ChkshowNum.Size = New System.Drawing.Size(112, 68)
        Me.ChkshowNum.TabIndex = 1
        Me.ChkshowNum.Text = "单元节点"
        Me.ChkshowNum.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ChkshowNum.UseCompatibleTextRendering = True
        Me.ChkshowNum.UseVisualStyleBackColor = True
        '
        'Chkshowresult
        '
        Me.Chkshowresult.Checked = True
        Me.Chkshowresult.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkshowresult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chkshowresult.Image = CType(resources.GetObject("Chkshowresult.Image"), System.Drawing.Image)
        Me.Chkshowresult.Location = New System.Drawing.Point(228, 4)
        Me.Chkshowresult.Margin = New System.Windows.Forms.Padding(4)
        Me.Chkshowresult.Name = "Chkshowresult"
        Me.Chkshowresult.Size = New System.Drawing.Size(104, 60)
        Me.Chkshowresult.TabIndex = 4
        Me.Chkshowresult.Text = "内力显示"
        Me.Chkshowresult.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkshowresult.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Chkshowresult.UseVisualStyleBackColor = True
        '
        'Chkshowload
        '
        Me.Chkshowload.Checked = True
        Me.Chkshowload.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkshowload.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chkshowload.Image = CType(resources.GetObject("Chkshowload.Image"), System.Drawing.Image)
        Me.Chkshowload.Location = New System.Drawing.Point(116, 4)
        Me.Chkshowload.Margin = New System.Windows.Forms.Padding(4)
        Me.Chkshowload.Name = "Chkshowload"
        Me.Chkshowload.Size = New System.Drawing.Size(104, 60)
        Me.Chkshowload.TabIndex = 3
        Me.Chkshowload.Tag = ""
        Me.Chkshowload.Text = "荷载显示"
        Me.Chkshowload.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkshowload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Chkshowload.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.Controls.Add(Me.ChkShowMesh, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Chkshowreal, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.ChkShowLocalCoordinate, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 292)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(336, 90)
        Me.TableLayoutPanel4.TabIndex = 21
        '
        'ChkShowMesh
        '
        Me.ChkShowMesh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkShowMesh.Image = CType(resources.GetObject("ChkShowMesh.Image"), System.Drawing.Image)
        Me.ChkShowMesh.Location = New System.Drawing.Point(4, 4)
        Me.ChkShowMesh.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkShowMesh.Name = "ChkShowMesh"
        Me.ChkShowMesh.Size = New System.Drawing.Size(104, 82)
        Me.ChkShowMesh.TabIndex = 5
        Me.ChkShowMesh.Text = "网格显示"
        Me.ChkShowMesh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ChkShowMesh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ChkShowMesh.UseVisualStyleBackColor = True
        '
        'Chkshowreal
        '
        Me.Chkshowreal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chkshowreal.Image = CType(resources.GetObject("Chkshowreal.Image"), System.Drawing.Image)
        Me.Chkshowreal.Location = New System.Drawing.Point(224, 0)
        Me.Chkshowreal.Margin = New System.Windows.Forms.Padding(0)
        Me.Chkshowreal.Name = "Chkshowreal"
        Me.Chkshowreal.Size = New System.Drawing.Size(112, 90)
        Me.Chkshowreal.TabIndex = 2
        Me.Chkshowreal.Text = "实体显示"
        Me.Chkshowreal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkshowreal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Chkshowreal.UseVisualStyleBackColor = True
        Me.Chkshowreal.Visible = False
        '
        'ChkShowLocalCoordinate
        '
        Me.ChkShowLocalCoordinate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkShowLocalCoordinate.Image = CType(resources.GetObject("ChkShowLocalCoordinate.Image"), System.Drawing.Image)
        Me.ChkShowLocalCoordinate.Location = New System.Drawing.Point(116, 4)
        Me.ChkShowLocalCoordinate.Margin = New System.Windows.Forms.Padding(4)
        Me.ChkShowLocalCoordinate.Name = "ChkShowLocalCoordinate"
        Me.ChkShowLocalCoordinate.Size = New System.Drawing.Size(104, 82)
        Me.ChkShowLocalCoordinate.TabIndex = 6
        Me.ChkShowLocalCoordinate.Text = "局部坐标"
        Me.ChkShowLocalCoordinate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ChkShowLocalCoordinate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ChkShowLocalCoordinate.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.79128!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.20872!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TrackBar1, 1, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 169)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(336, 43)
        Me.TableLayoutPanel5.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "显示比例："
        '
        'TrackBar1
        '
        Me.TrackBar1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TrackBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBar1.Location = New System.Drawing.Point(93, 3)
        Me.TrackBar1.Maximum = 20
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(240, 37)
        Me.TrackBar1.TabIndex = 11
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar1.Value = 10
        '
        'TabControl6
        '
        Me.TabControl6.Controls.Add(Me.TabNode)
        Me.TabControl6.Controls.Add(Me.TabBeam)
        Me.TabControl6.Controls.Add(Me.TabEdge)
        Me.TabControl6.Controls.Add(Me.TabFace)
        Me.TabControl6.Controls.Add(Me.TabSolid)
        Me.TabControl6.Controls.Add(Me.TabRigidLink)
        Me.TabControl6.Controls.Add(Me.TabCoupleNode)
        Me.TabControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl6.Location = New System.Drawing.Point(0, 0)
        Me.TabControl6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl6.Name = "TabControl6"
        Me.TabControl6.SelectedIndex = 0
        Me.TabControl6.Size = New System.Drawing.Size(150, 46)
        Me.TabControl6.TabIndex = 96
        '
        'TabNode
        '
        Me.TabNode.Controls.Add(Me.PropertyGridNode)
        Me.TabNode.Location = New System.Drawing.Point(4, 20)
        Me.TabNode.Margin = New System.Windows.Forms.Padding(4)
        Me.TabNode.Name = "TabNode"
        Me.TabNode.Padding = New System.Windows.Forms.Padding(4)
        Me.TabNode.Size = New System.Drawing.Size(347, 460)
        Me.TabNode.TabIndex = 0
        Me.TabNode.Text = "节点"
        Me.TabNode.UseVisualStyleBackColor = True
        '
        'PropertyGridNode
        '
        Me.PropertyGridNode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGridNode.CategoryForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PropertyGridNode.LineColor = System.Drawing.SystemColors.ControlDark
        Me.PropertyGridNode.Location = New System.Drawing.Point(2, 2)
        Me.PropertyGridNode.Margin = New System.Windows.Forms.Padding(4)
        Me.PropertyGridNode.Name = "PropertyGridNode"
        Me.PropertyGridNode.Size = New System.Drawing.Size(344, 460)
        Me.PropertyGridNode.TabIndex = 95
        '
        'TabBeam
        '
        Me.TabBeam.Controls.Add(Me.PropertyGridBeam)
        Me.TabBeam.Location = New System.Drawing.Point(4, 20)
        Me.TabBeam.Margin = New System.Windows.Forms.Padding(4)
        Me.TabBeam.Name = "TabBeam"
        Me.TabBeam.Padding = New System.Windows.Forms.Padding(4)
        Me.TabBeam.Size = New System.Drawing.Size(67, 0)
        Me.TabBeam.TabIndex = 1
        Me.TabBeam.Text = "梁"
        Me.TabBeam.UseVisualStyleBackColor = True
        '
        'PropertyGridBeam
        '
        Me.PropertyGridBeam.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGridBeam.CategoryForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PropertyGridBeam.LineColor = System.Drawing.SystemColors.ControlDark
        Me.PropertyGridBeam.Location = New System.Drawing.Point(9, 10)
        Me.PropertyGridBeam.Margin = New System.Windows.Forms.Padding(4)
        Me.PropertyGridBeam.Name = "PropertyGridBeam"
        Me.PropertyGridBeam.Size = New System.Drawing.Size(49, 0)
        Me.PropertyGridBeam.TabIndex = 95
        '
        'TabEdge
        '
        Me.TabEdge.Controls.Add(Me.PropertyGridEdge)
        Me.TabEdge.Location = New System.Drawing.Point(4, 20)
        Me.TabEdge.Margin = New System.Windows.Forms.Padding(4)
        Me.TabEdge.Name = "TabEdge"
        Me.TabEdge.Size = New System.Drawing.Size(67, 0)
        Me.TabEdge.TabIndex = 2
        Me.TabEdge.Text = "边"
        Me.TabEdge.UseVisualStyleBackColor = True
        '
        'PropertyGridEdge
        '
        Me.PropertyGridEdge.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGridEdge.CategoryForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PropertyGridEdge.LineColor = System.Drawing.SystemColors.ControlDark
        Me.PropertyGridEdge.Location = New System.Drawing.Point(4, 4)
        Me.PropertyGridEdge.Margin = New System.Windows.Forms.Padding(4)
        Me.PropertyGridEdge.Name = "PropertyGridEdge"
        Me.PropertyGridEdge.Size = New System.Drawing.Size(60, 0)
        Me.PropertyGridEdge.TabIndex = 95
        '
        'TabFace
        '
        Me.TabFace.Controls.Add(Me.PropertyGridFace)
        Me.TabFace.Location = New System.Drawing.Point(4, 20)
        Me.TabFace.Margin = New System.Windows.Forms.Padding(4)
        Me.TabFace.Name = "TabFace"
        Me.TabFace.Size = New System.Drawing.Size(67, 0)
        Me.TabFace.TabIndex = 3
        Me.TabFace.Text = "面"
        Me.TabFace.UseVisualStyleBackColor = True
        '
        'PropertyGridFace
        '
        Me.PropertyGridFace.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGridFace.CategoryForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PropertyGridFace.LineColor = System.Drawing.SystemColors.ControlDark
        Me.PropertyGridFace.Location = New System.Drawing.Point(4, 4)
        Me.PropertyGridFace.Margin = New System.Windows.Forms.Padding(4)
        Me.PropertyGridFace.Name = "PropertyGridFace"
        Me.PropertyGridFace.Size = New System.Drawing.Size(60, 0)
        Me.PropertyGridFace.TabIndex = 95
        '
        'TabSolid
        '
        Me.TabSolid.Controls.Add(Me.PropertyGridSolid)
        Me.TabSolid.Location = New System.Drawing.Point(4, 20)
        Me.TabSolid.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSolid.Name = "TabSolid"
        Me.TabSolid.Size = New System.Drawing.Size(67, 0)
        Me.TabSolid.TabIndex = 4
        Me.TabSolid.Text = "体"
        Me.TabSolid.UseVisualStyleBackColor = True
        '
        'PropertyGridSolid
        '
        Me.PropertyGridSolid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGridSolid.CategoryForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PropertyGridSolid.LineColor = System.Drawing.SystemColors.ControlDark
        Me.PropertyGridSolid.Location = New System.Drawing.Point(4, 4)
        Me.PropertyGridSolid.Margin = New System.Windows.Forms.Padding(4)
        Me.PropertyGridSolid.Name = "PropertyGridSolid"
        Me.PropertyGridSolid.Size = New System.Drawing.Size(60, 0)
        Me.PropertyGridSolid.TabIndex = 95
        '
        'TabRigidLink
        '
        Me.TabRigidLink.Controls.Add(Me.PropertyGridRigidLink)
        Me.TabRigidLink.Location = New System.Drawing.Point(4, 20)
        Me.TabRigidLink.Name = "TabRigidLink"
        Me.TabRigidLink.Size = New System.Drawing.Size(67, 0)
        Me.TabRigidLink.TabIndex = 5
        Me.TabRigidLink.Text = "刚性连接"
        Me.TabRigidLink.UseVisualStyleBackColor = True
        '
        'PropertyGridRigidLink
        '
        Me.PropertyGridRigidLink.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGridRigidLink.CategoryForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PropertyGridRigidLink.LineColor = System.Drawing.SystemColors.ControlDark
        Me.PropertyGridRigidLink.Location = New System.Drawing.Point(2, 3)
        Me.PropertyGridRigidLink.Margin = New System.Windows.Forms.Padding(4)
        Me.PropertyGridRigidLink.Name = "PropertyGridRigidLink"
        Me.PropertyGridRigidLink.Size = New System.Drawing.Size(64, 0)
        Me.PropertyGridRigidLink.TabIndex = 96
        '
        'TabCoupleNode
        '
        Me.TabCoupleNode.Controls.Add(Me.PropertyGridCouplenode)
        Me.TabCoupleNode.Location = New System.Drawing.Point(4, 20)
        Me.TabCoupleNode.Name = "TabCoupleNode"
        Me.TabCoupleNode.Size = New System.Drawing.Size(67, 0)
        Me.TabCoupleNode.TabIndex = 6
        Me.TabCoupleNode.Text = "耦合点"
        Me.TabCoupleNode.UseVisualStyleBackColor = True
        '
        'PropertyGridCouplenode
        '
        Me.PropertyGridCouplenode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGridCouplenode.CategoryForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PropertyGridCouplenode.LineColor = System.Drawing.SystemColors.ControlDark
        Me.PropertyGridCouplenode.Location = New System.Drawing.Point(2, 3)
        Me.PropertyGridCouplenode.Margin = New System.Windows.Forms.Padding(4)
        Me.PropertyGridCouplenode.Name = "PropertyGridCouplenode"
        Me.PropertyGridCouplenode.Size = New System.Drawing.Size(64, 0)
        Me.PropertyGridCouplenode.TabIndex = 96
        '
        'LabelResult
        '
        Me.LabelResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelResult.AutoSize = True
        Me.LabelResult.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.LabelResult.ForeColor = System.Drawing.Color.Red
        Me.LabelResult.Location = New System.Drawing.Point(15, 558)
        Me.LabelResult.Name = "LabelResult"
        Me.LabelResult.Size = New System.Drawing.Size(0, 16)
        Me.LabelResult.TabIndex = 2
        '
        'LabeLoadName
        '
        Me.LabeLoadName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabeLoadName.AutoSize = True
        Me.LabeLoadName.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.LabeLoadName.ForeColor = System.Drawing.Color.Red
        Me.LabeLoadName.Location = New System.Drawing.Point(15, 532)
        Me.LabeLoadName.Name = "LabeLoadName"
        Me.LabeLoadName.Size = New System.Drawing.Size(0, 16)
        Me.LabeLoadName.TabIndex = 1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'M_File
        '
        Me.M_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_NewProject, Me.M_OpenProject, Me.M_SaveProject, Me.M_SaveAsProject, Me.ToolStripSeparator16, Me.Menufile6, Me.Menufile5, Me.Menufile4, Me.Menufile3, Me.Menufile2, Me.Menufile1, Me.ToolStripSeparator9, Me.MRobot, Me.M_ExitProject})
        Me.M_File.Name = "M_File"
        Me.M_File.Size = New System.Drawing.Size(58, 21)
        Me.M_File.Text = "文件(&F)"
        '
        'M_NewProject
        '
        Me.M_NewProject.Image = CType(resources.GetObject("M_NewProject.Image"), System.Drawing.Image)
        Me.M_NewProject.Name = "M_NewProject"
        Me.M_NewProject.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.M_NewProject.Size = New System.Drawing.Size(252, 22)
        Me.M_NewProject.Text = "新建文件(&N)"
        '
        'M_OpenProject
        '
        Me.M_OpenProject.Image = CType(resources.GetObject("M_OpenProject.Image"), System.Drawing.Image)
        Me.M_OpenProject.Name = "M_OpenProject"
        Me.M_OpenProject.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.M_OpenProject.Size = New System.Drawing.Size(252, 22)
        Me.M_OpenProject.Text = "打开文件(&O)"
        '
        'M_SaveProject
        '
        Me.M_SaveProject.Image = CType(resources.GetObject("M_SaveProject.Image"), System.Drawing.Image)
        Me.M_SaveProject.Name = "M_SaveProject"
        Me.M_SaveProject.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.M_SaveProject.Size = New System.Drawing.Size(252, 22)
        Me.M_SaveProject.Text = "保存文件(&S)"
        '
        'M_SaveAsProject
        '
        Me.M_SaveAsProject.Image = CType(resources.GetObject("M_SaveAsProject.Image"), System.Drawing.Image)
        Me.M_SaveAsProject.Name = "M_SaveAsProject"
        Me.M_SaveAsProject.Size = New System.Drawing.Size(252, 22)
        Me.M_SaveAsProject.Text = "另存为..."
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(249, 6)
        '
        'Menufile6
        '
        Me.Menufile6.Name = "Menufile6"
        Me.Menufile6.Size = New System.Drawing.Size(252, 22)
        Me.Menufile6.Visible = False
        '
        'Menufile5
        '
        Me.Menufile5.Name = "Menufile5"
        Me.Menufile5.Size = New System.Drawing.Size(252, 22)
        Me.Menufile5.Visible = False
        '
        'Menufile4
        '
        Me.Menufile4.Name = "Menufile4"
        Me.Menufile4.Size = New System.Drawing.Size(252, 22)
        Me.Menufile4.Visible = False
        '
        'Menufile3
        '
        Me.Menufile3.Name = "Menufile3"
        Me.Menufile3.Size = New System.Drawing.Size(252, 22)
        Me.Menufile3.Visible = False
        '
        'Menufile2
        '
        Me.Menufile2.Name = "Menufile2"
        Me.Menufile2.Size = New System.Drawing.Size(252, 22)
        Me.Menufile2.Visible = False
        '
        'Menufile1
        '
        Me.Menufile1.Name = "Menufile1"
        Me.Menufile1.Size = New System.Drawing.Size(252, 22)
        Me.Menufile1.Visible = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(249, 6)
        '
        'MRobot
        '
        Me.MRobot.Image = CType(resources.GetObject("MRobot.Image"), System.Drawing.Image)
        Me.MRobot.Name = "MRobot"
        Me.MRobot.Size = New System.Drawing.Size(252, 22)
        Me.MRobot.Text = "Robot文件输出(模型需要先计算)"
        '
        'M_ExitProject
        '
        Me.M_ExitProject.Image = CType(resources.GetObject("M_ExitProject.Image"), System.Drawing.Image)
        Me.M_ExitProject.Name = "M_ExitProject"
        Me.M_ExitProject.Size = New System.Drawing.Size(252, 22)
        Me.M_ExitProject.Text = "退出(&X)"
        '
        'M_edit
        '
        Me.M_edit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator6, Me.m_viewset, Me.M_CopyIMg, Me.ToolStripSeparator12})
        Me.M_edit.Name = "M_edit"
        Me.M_edit.Size = New System.Drawing.Size(59, 21)
        Me.M_edit.Text = "编辑(E)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(149, 6)
        Me.ToolStripSeparator6.Visible = False
        '
        'm_viewset
        '
        Me.m_viewset.Image = CType(resources.GetObject("m_viewset.Image"), System.Drawing.Image)
        Me.m_viewset.Name = "m_viewset"
        Me.m_viewset.Size = New System.Drawing.Size(152, 22)
        Me.m_viewset.Text = "图形设置"
        '
        'M_CopyIMg
        '
        Me.M_CopyIMg.Image = CType(resources.GetObject("M_CopyIMg.Image"), System.Drawing.Image)
        Me.M_CopyIMg.Name = "M_CopyIMg"
        Me.M_CopyIMg.Size = New System.Drawing.Size(152, 22)
        Me.M_CopyIMg.Text = "图形复制"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(149, 6)
        Me.ToolStripSeparator12.Visible = False
        '
        'M_View
        '
        Me.M_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_windowsPan, Me.M_WindowsRotate, Me.M_WindowsZooming, Me.M_WindowsZoom, Me.m_WindowSelect, Me.ToolStripSeparator8, Me.m_XY, Me.m_Yz, Me.m_Xz, Me.m_grid})
        Me.M_View.Name = "M_View"
        Me.M_View.Size = New System.Drawing.Size(60, 21)
        Me.M_View.Text = "视图(V)"
        '
        'M_windowsPan
        '
        Me.M_windowsPan.Image = CType(resources.GetObject("M_windowsPan.Image"), System.Drawing.Image)
        Me.M_windowsPan.Name = "M_windowsPan"
        Me.M_windowsPan.Size = New System.Drawing.Size(152, 22)
        Me.M_windowsPan.Text = "移动"
        '
        'M_WindowsRotate
        '
        Me.M_WindowsRotate.Image = CType(resources.GetObject("M_WindowsRotate.Image"), System.Drawing.Image)
        Me.M_WindowsRotate.Name = "M_WindowsRotate"
        Me.M_WindowsRotate.Size = New System.Drawing.Size(152, 22)
        Me.M_WindowsRotate.Text = "旋转"
        '
        'M_WindowsZooming
        '
        Me.M_WindowsZooming.Image = CType(resources.GetObject("M_WindowsZooming.Image"), System.Drawing.Image)
        Me.M_WindowsZooming.Name = "M_WindowsZooming"
        Me.M_WindowsZooming.Size = New System.Drawing.Size(152, 22)
        Me.M_WindowsZooming.Text = "放大"
        '
        'M_WindowsZoom
        '
        Me.M_WindowsZoom.Image = CType(resources.GetObject("M_WindowsZoom.Image"), System.Drawing.Image)
        Me.M_WindowsZoom.Name = "M_WindowsZoom"
        Me.M_WindowsZoom.Size = New System.Drawing.Size(152, 22)
        Me.M_WindowsZoom.Text = "窗口放大"
        '
        'm_WindowSelect
        '
        Me.m_WindowSelect.Image = CType(resources.GetObject("m_WindowSelect.Image"), System.Drawing.Image)
        Me.m_WindowSelect.Name = "m_WindowSelect"
        Me.m_WindowSelect.Size = New System.Drawing.Size(152, 22)
        Me.m_WindowSelect.Text = "选择物体"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(149, 6)
        '
        'm_XY
        '
        Me.m_XY.Image = CType(resources.GetObject("m_XY.Image"), System.Drawing.Image)
        Me.m_XY.Name = "m_XY"
        Me.m_XY.Size = New System.Drawing.Size(152, 22)
        Me.m_XY.Text = "xy平面"
        '
        'm_Yz
        '
        Me.m_Yz.Image = CType(resources.GetObject("m_Yz.Image"), System.Drawing.Image)
        Me.m_Yz.Name = "m_Yz"
        Me.m_Yz.Size = New System.Drawing.Size(152, 22)
        Me.m_Yz.Text = "yz平面"
        '
        'm_Xz
        '
        Me.m_Xz.Image = CType(resources.GetObject("m_Xz.Image"), System.Drawing.Image)
        Me.m_Xz.Name = "m_Xz"
        Me.m_Xz.Size = New System.Drawing.Size(152, 22)
        Me.m_Xz.Text = "xz平面"
        '
        'm_grid
        '
        Me.m_grid.Image = CType(resources.GetObject("m_grid.Image"), System.Drawing.Image)
        Me.m_grid.Name = "m_grid"
        Me.m_grid.Size = New System.Drawing.Size(152, 22)
        Me.m_grid.Text = "网格显示"
        '
        'M_ParameterInput
        '
        Me.M_ParameterInput.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.m_SoilParameter, Me.m_BucketParametrer, Me.m_BucketArrayResult, Me.T_BasicParameters, Me.T_WorkingSet, Me.m_load, Me.ToolStripSeparator2, Me.m_steelbarset})
        Me.M_ParameterInput.Name = "M_ParameterInput"
        Me.M_ParameterInput.Size = New System.Drawing.Size(80, 21)
        Me.M_ParameterInput.Text = "工程参数(I)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(169, 6)
        '
        'm_SoilParameter
        '
        Me.m_SoilParameter.Image = CType(resources.GetObject("m_SoilParameter.Image"), System.Drawing.Image)
        Me.m_SoilParameter.Name = "m_SoilParameter"
        Me.m_SoilParameter.Size = New System.Drawing.Size(172, 22)
        Me.m_SoilParameter.Text = "钻孔资料"
        '
        'm_BucketParametrer
        '
        Me.m_BucketParametrer.Image = CType(resources.GetObject("m_BucketParametrer.Image"), System.Drawing.Image)
        Me.m_BucketParametrer.Name = "m_BucketParametrer"
        Me.m_BucketParametrer.Size = New System.Drawing.Size(172, 22)
        Me.m_BucketParametrer.Text = "桶式基础几何参数"
        '
        'm_BucketArrayResult
        '
        Me.m_BucketArrayResult.Image = CType(resources.GetObject("m_BucketArrayResult.Image"), System.Drawing.Image)
        Me.m_BucketArrayResult.Name = "m_BucketArrayResult"
        Me.m_BucketArrayResult.Size = New System.Drawing.Size(172, 22)
        Me.m_BucketArrayResult.Text = "防波堤布置"
        '
        'T_BasicParameters
        '
        Me.T_BasicParameters.Image = CType(resources.GetObject("T_BasicParameters.Image"), System.Drawing.Image)
        Me.T_BasicParameters.Name = "T_BasicParameters"
        Me.T_BasicParameters.Size = New System.Drawing.Size(172, 22)
        Me.T_BasicParameters.Text = "计算条件"
        '
        'T_WorkingSet
        '
        Me.T_WorkingSet.Image = CType(resources.GetObject("T_WorkingSet.Image"), System.Drawing.Image)
        Me.T_WorkingSet.Name = "T_WorkingSet"
        Me.T_WorkingSet.Size = New System.Drawing.Size(172, 22)
        Me.T_WorkingSet.Text = "施工过程参数"
        '
        'm_load
        '
        Me.m_load.Image = CType(resources.GetObject("m_load.Image"), System.Drawing.Image)
        Me.m_load.Name = "m_load"
        Me.m_load.Size = New System.Drawing.Size(172, 22)
        Me.m_load.Text = "荷载组合"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(169, 6)
        '
        'm_steelbarset
        '
        Me.m_steelbarset.Image = CType(resources.GetObject("m_steelbarset.Image"), System.Drawing.Image)
        Me.m_steelbarset.Name = "m_steelbarset"
        Me.m_steelbarset.Size = New System.Drawing.Size(172, 22)
        Me.m_steelbarset.Text = "钢筋设置"
        '
        'M_Computting
        '
        Me.M_Computting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_AllCompute})
        Me.M_Computting.Name = "M_Computting"
        Me.M_Computting.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.M_Computting.Size = New System.Drawing.Size(60, 21)
        Me.M_Computting.Text = "计算(C)"
        '
        'M_AllCompute
        '
        Me.M_AllCompute.Image = CType(resources.GetObject("M_AllCompute.Image"), System.Drawing.Image)
        Me.M_AllCompute.Name = "M_AllCompute"
        Me.M_AllCompute.Size = New System.Drawing.Size(124, 22)
        Me.M_AllCompute.Text = "计算分析"
        '
        'M_Result
        '
        Me.M_Result.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_LoadResult, Me.ToolStripSeparator17, Me.M_StructureStableResult, Me.m_foundationResult, Me.M_SlopeStableResult, Me.M_SedimentResult, Me.ToolStripSeparator13, Me.M_ForceCombinationResult, Me.M_ForceEnvelopeResult, Me.TS, Me.M_SteelBarResult, Me.ToolStripSeparator19, Me.M_Report})
        Me.M_Result.Name = "M_Result"
        Me.M_Result.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.M_Result.Size = New System.Drawing.Size(84, 21)
        Me.M_Result.Text = "结果输出(R)"
        '
        'M_LoadResult
        '
        Me.M_LoadResult.Image = CType(resources.GetObject("M_LoadResult.Image"), System.Drawing.Image)
        Me.M_LoadResult.Name = "M_LoadResult"
        Me.M_LoadResult.Size = New System.Drawing.Size(184, 22)
        Me.M_LoadResult.Text = "荷载计算结果"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(181, 6)
        '
        'M_StructureStableResult
        '
        Me.M_StructureStableResult.Image = CType(resources.GetObject("M_StructureStableResult.Image"), System.Drawing.Image)
        Me.M_StructureStableResult.Name = "M_StructureStableResult"
        Me.M_StructureStableResult.Size = New System.Drawing.Size(184, 22)
        Me.M_StructureStableResult.Text = "抗倾抗滑验算结果"
        '
        'm_foundationResult
        '
        Me.m_foundationResult.Image = CType(resources.GetObject("m_foundationResult.Image"), System.Drawing.Image)
        Me.m_foundationResult.Name = "m_foundationResult"
        Me.m_foundationResult.Size = New System.Drawing.Size(184, 22)
        Me.m_foundationResult.Text = "地基承载力验算结果"
        '
        'M_SlopeStableResult
        '
        Me.M_SlopeStableResult.Image = CType(resources.GetObject("M_SlopeStableResult.Image"), System.Drawing.Image)
        Me.M_SlopeStableResult.Name = "M_SlopeStableResult"
        Me.M_SlopeStableResult.Size = New System.Drawing.Size(184, 22)
        Me.M_SlopeStableResult.Text = "整体稳定验算结果"
        Me.M_SlopeStableResult.Visible = False
        '
        'M_SedimentResult
        '
        Me.M_SedimentResult.Image = CType(resources.GetObject("M_SedimentResult.Image"), System.Drawing.Image)
        Me.M_SedimentResult.Name = "M_SedimentResult"
        Me.M_SedimentResult.Size = New System.Drawing.Size(184, 22)
        Me.M_SedimentResult.Text = "沉降计算结果"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(181, 6)
        '
        'M_ForceCombinationResult
        '
        Me.M_ForceCombinationResult.Image = CType(resources.GetObject("M_ForceCombinationResult.Image"), System.Drawing.Image)
        Me.M_ForceCombinationResult.Name = "M_ForceCombinationResult"
        Me.M_ForceCombinationResult.Size = New System.Drawing.Size(184, 22)
        Me.M_ForceCombinationResult.Text = "效应组合值结果"
        '
        'M_ForceEnvelopeResult
        '
        Me.M_ForceEnvelopeResult.Image = CType(resources.GetObject("M_ForceEnvelopeResult.Image"), System.Drawing.Image)
        Me.M_ForceEnvelopeResult.Name = "M_ForceEnvelopeResult"
        Me.M_ForceEnvelopeResult.Size = New System.Drawing.Size(184, 22)
        Me.M_ForceEnvelopeResult.Text = "效应包络值结果"
        '
        'TS
        '
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(181, 6)
        '
        'M_SteelBarResult
        '
        Me.M_SteelBarResult.Image = CType(resources.GetObject("M_SteelBarResult.Image"), System.Drawing.Image)
        Me.M_SteelBarResult.Name = "M_SteelBarResult"
        Me.M_SteelBarResult.Size = New System.Drawing.Size(184, 22)
        Me.M_SteelBarResult.Text = "配筋计算结果"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(181, 6)
        '
        'M_Report
        '
        Me.M_Report.Image = CType(resources.GetObject("M_Report.Image"), System.Drawing.Image)
        Me.M_Report.Name = "M_Report"
        Me.M_Report.Size = New System.Drawing.Size(184, 22)
        Me.M_Report.Text = "报告书输出"
        '
        'TM_Set
        '
        Me.TM_Set.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_MaterialSet, Me.M_supportSet})
        Me.TM_Set.Name = "TM_Set"
        Me.TM_Set.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.TM_Set.Size = New System.Drawing.Size(59, 21)
        Me.TM_Set.Text = "设置(S)"
        '
        'M_MaterialSet
        '
        Me.M_MaterialSet.Image = CType(resources.GetObject("M_MaterialSet.Image"), System.Drawing.Image)
        Me.M_MaterialSet.Name = "M_MaterialSet"
        Me.M_MaterialSet.Size = New System.Drawing.Size(152, 22)
        Me.M_MaterialSet.Text = "材料设置"
        '
        'M_supportSet
        '
        Me.M_supportSet.Image = CType(resources.GetObject("M_supportSet.Image"), System.Drawing.Image)
        Me.M_supportSet.Name = "M_supportSet"
        Me.M_supportSet.Size = New System.Drawing.Size(152, 22)
        Me.M_supportSet.Text = "支撑设置"
        '
        'M_help
        '
        Me.M_help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_Content, Me.M_About, Me.ToolStripSeparator7, Me.m_DataTable})
        Me.M_help.Name = "M_help"
        Me.M_help.Size = New System.Drawing.Size(61, 21)
        Me.M_help.Text = "帮助(H)"
        '
        'M_Content
        '
        Me.M_Content.Image = CType(resources.GetObject("M_Content.Image"), System.Drawing.Image)
        Me.M_Content.Name = "M_Content"
        Me.M_Content.Size = New System.Drawing.Size(136, 22)
        Me.M_Content.Text = "内容"
        '
        'M_About
        '
        Me.M_About.Image = CType(resources.GetObject("M_About.Image"), System.Drawing.Image)
        Me.M_About.Name = "M_About"
        Me.M_About.Size = New System.Drawing.Size(136, 22)
        Me.M_About.Text = "关于"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(133, 6)
        Me.ToolStripSeparator7.Visible = False
        '
        'm_DataTable
        '
        Me.m_DataTable.Image = CType(resources.GetObject("m_DataTable.Image"), System.Drawing.Image)
        Me.m_DataTable.Name = "m_DataTable"
        Me.m_DataTable.Size = New System.Drawing.Size(136, 22)
        Me.m_DataTable.Text = "数据表查看"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_File, Me.M_edit, Me.M_View, Me.M_ParameterInput, Me.M_Computting, Me.M_Result, Me.TM_Set, Me.M_help, Me.T_Tool})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 25)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "参数输入(I)"
        '
        'T_Tool
        '
        Me.T_Tool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_TDL})
        Me.T_Tool.Name = "T_Tool"
        Me.T_Tool.Size = New System.Drawing.Size(59, 21)
        Me.T_Tool.Text = "工具(T)"
        '
        'Tool_TDL
        '
        Me.Tool_TDL.Name = "Tool_TDL"
        Me.Tool_TDL.Size = New System.Drawing.Size(160, 22)
        Me.Tool_TDL.Text = "拖带力计算工具"
        '
        'myToolStripfile
        '
        Me.myToolStripfile.BackColor = System.Drawing.SystemColors.Control
        Me.myToolStripfile.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.myToolStripfile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.T_NewProject, Me.T_OpenProject, Me.T_SaveProject, Me.ToolStripSeparator3, Me.T_WindowsPan, Me.T_WindowsRotate, Me.T_WindowsZooming, Me.T_WindowsZoom, Me.T_WindowsZoomAll, Me.T_WindowSelect, Me.ToolStripSeparator4, Me.T_XY, Me.T_XZ, Me.T_YZ, Me.ToolStripSeparator5, Me.T_Report, Me.ToolStripLabel1, Me.T_grid, Me.ToolStripLabel3, Me.ToolStripSeparator10, Me.T_TDL})
        Me.myToolStripfile.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.myToolStripfile.Location = New System.Drawing.Point(0, 25)
        Me.myToolStripfile.Name = "myToolStripfile"
        Me.myToolStripfile.Size = New System.Drawing.Size(1008, 32)
        Me.myToolStripfile.TabIndex = 11
        Me.myToolStripfile.Text = "ToolStrip1"
        '
        'T_NewProject
        '
        Me.T_NewProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_NewProject.Image = CType(resources.GetObject("T_NewProject.Image"), System.Drawing.Image)
        Me.T_NewProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_NewProject.Name = "T_NewProject"
        Me.T_NewProject.Size = New System.Drawing.Size(29, 29)
        Me.T_NewProject.Text = "新建"
        '
        'T_OpenProject
        '
        Me.T_OpenProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_OpenProject.Image = CType(resources.GetObject("T_OpenProject.Image"), System.Drawing.Image)
        Me.T_OpenProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_OpenProject.Name = "T_OpenProject"
        Me.T_OpenProject.Size = New System.Drawing.Size(29, 29)
        Me.T_OpenProject.Text = "打开"
        '
        'T_SaveProject
        '
        Me.T_SaveProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_SaveProject.Image = CType(resources.GetObject("T_SaveProject.Image"), System.Drawing.Image)
        Me.T_SaveProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_SaveProject.Name = "T_SaveProject"
        Me.T_SaveProject.Size = New System.Drawing.Size(29, 29)
        Me.T_SaveProject.Text = "保存"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
        '
        'T_WindowsPan
        '
        Me.T_WindowsPan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_WindowsPan.Image = CType(resources.GetObject("T_WindowsPan.Image"), System.Drawing.Image)
        Me.T_WindowsPan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_WindowsPan.Name = "T_WindowsPan"
        Me.T_WindowsPan.Size = New System.Drawing.Size(29, 29)
        Me.T_WindowsPan.Text = "移动"
        '
        'T_WindowsRotate
        '
        Me.T_WindowsRotate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_WindowsRotate.Image = CType(resources.GetObject("T_WindowsRotate.Image"), System.Drawing.Image)
        Me.T_WindowsRotate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_WindowsRotate.Name = "T_WindowsRotate"
        Me.T_WindowsRotate.Size = New System.Drawing.Size(29, 29)
        Me.T_WindowsRotate.Text = "旋转"
        '
        'T_WindowsZooming
        '
        Me.T_WindowsZooming.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_WindowsZooming.Image = CType(resources.GetObject("T_WindowsZooming.Image"), System.Drawing.Image)
        Me.T_WindowsZooming.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_WindowsZooming.Name = "T_WindowsZooming"
        Me.T_WindowsZooming.Size = New System.Drawing.Size(29, 29)
        Me.T_WindowsZooming.Text = "放大"
        '
        'T_WindowsZoom
        '
        Me.T_WindowsZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_WindowsZoom.Image = CType(resources.GetObject("T_WindowsZoom.Image"), System.Drawing.Image)
        Me.T_WindowsZoom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_WindowsZoom.Name = "T_WindowsZoom"
        Me.T_WindowsZoom.Size = New System.Drawing.Size(29, 29)
        Me.T_WindowsZoom.Text = "窗口缩放"
        '
        'T_WindowsZoomAll
        '
        Me.T_WindowsZoomAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_WindowsZoomAll.Image = CType(resources.GetObject("T_WindowsZoomAll.Image"), System.Drawing.Image)
        Me.T_WindowsZoomAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_WindowsZoomAll.Name = "T_WindowsZoomAll"
        Me.T_WindowsZoomAll.Size = New System.Drawing.Size(29, 29)
        Me.T_WindowsZoomAll.Text = "最大化显示"
        '
        'T_WindowSelect
        '
        Me.T_WindowSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_WindowSelect.Image = CType(resources.GetObject("T_WindowSelect.Image"), System.Drawing.Image)
        Me.T_WindowSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_WindowSelect.Name = "T_WindowSelect"
        Me.T_WindowSelect.Size = New System.Drawing.Size(29, 29)
        Me.T_WindowSelect.Text = "选择"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'T_XY
        '
        Me.T_XY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_XY.Image = CType(resources.GetObject("T_XY.Image"), System.Drawing.Image)
        Me.T_XY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_XY.Name = "T_XY"
        Me.T_XY.Size = New System.Drawing.Size(29, 29)
        Me.T_XY.Text = "xy平面"
        '
        'T_XZ
        '
        Me.T_XZ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_XZ.Image = CType(resources.GetObject("T_XZ.Image"), System.Drawing.Image)
        Me.T_XZ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_XZ.Name = "T_XZ"
        Me.T_XZ.Size = New System.Drawing.Size(29, 29)
        Me.T_XZ.Text = "xz平面"
        '
        'T_YZ
        '
        Me.T_YZ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_YZ.Image = CType(resources.GetObject("T_YZ.Image"), System.Drawing.Image)
        Me.T_YZ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_YZ.Name = "T_YZ"
        Me.T_YZ.Size = New System.Drawing.Size(29, 29)
        Me.T_YZ.Text = "yz平面"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'T_Report
        '
        Me.T_Report.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_Report.Image = CType(resources.GetObject("T_Report.Image"), System.Drawing.Image)
        Me.T_Report.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_Report.Name = "T_Report"
        Me.T_Report.Size = New System.Drawing.Size(29, 29)
        Me.T_Report.Text = "报告书输出"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(0, 0)
        '
        'T_grid
        '
        Me.T_grid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_grid.Image = CType(resources.GetObject("T_grid.Image"), System.Drawing.Image)
        Me.T_grid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_grid.Name = "T_grid"
        Me.T_grid.Size = New System.Drawing.Size(29, 29)
        Me.T_grid.Text = "ToolStripButton1"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(0, 0)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 23)
        '
        'T_TDL
        '
        Me.T_TDL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.T_TDL.Image = CType(resources.GetObject("T_TDL.Image"), System.Drawing.Image)
        Me.T_TDL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_TDL.Name = "T_TDL"
        Me.T_TDL.Size = New System.Drawing.Size(29, 29)
        Me.T_TDL.Text = "拖带力计算工具"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1008, 729)
        Me.ShapeContainer1.TabIndex = 12
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 75
        Me.LineShape1.Y1 = 0
        Me.LineShape1.Y2 = 23
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "arc16.png")
        Me.ImageList1.Images.SetKeyName(1, "array16.png")
        Me.ImageList1.Images.SetKeyName(2, "beam16.png")
        Me.ImageList1.Images.SetKeyName(3, "beamSection16.png")
        Me.ImageList1.Images.SetKeyName(4, "circle16.png")
        Me.ImageList1.Images.SetKeyName(5, "comm16.png")
        Me.ImageList1.Images.SetKeyName(6, "cone16.png")
        Me.ImageList1.Images.SetKeyName(7, "copy16.png")
        Me.ImageList1.Images.SetKeyName(8, "createextrude16.png")
        Me.ImageList1.Images.SetKeyName(9, "createFace16.png")
        Me.ImageList1.Images.SetKeyName(10, "Createoffset16.png")
        Me.ImageList1.Images.SetKeyName(11, "createRotate16.png")
        Me.ImageList1.Images.SetKeyName(12, "createSolid16.png")
        Me.ImageList1.Images.SetKeyName(13, "CreateWeep16.png")
        Me.ImageList1.Images.SetKeyName(14, "cross16.png")
        Me.ImageList1.Images.SetKeyName(15, "cube16.png")
        Me.ImageList1.Images.SetKeyName(16, "curve16.png")
        Me.ImageList1.Images.SetKeyName(17, "cut16.png")
        Me.ImageList1.Images.SetKeyName(18, "CutPanel16.png")
        Me.ImageList1.Images.SetKeyName(19, "cylinder16.png")
        Me.ImageList1.Images.SetKeyName(20, "divide16.png")
        Me.ImageList1.Images.SetKeyName(21, "ellipse16.png")
        Me.ImageList1.Images.SetKeyName(22, "expand16.png")
        Me.ImageList1.Images.SetKeyName(23, "FaceCone16.png")
        Me.ImageList1.Images.SetKeyName(24, "FaceCube16.png")
        Me.ImageList1.Images.SetKeyName(25, "FaceCylinder16.png")
        Me.ImageList1.Images.SetKeyName(26, "FaceSphere16.png")
        Me.ImageList1.Images.SetKeyName(27, "fillte16.png")
        Me.ImageList1.Images.SetKeyName(28, "fuse16.png")
        Me.ImageList1.Images.SetKeyName(29, "guifan16.png")
        Me.ImageList1.Images.SetKeyName(30, "line16.png")
        Me.ImageList1.Images.SetKeyName(31, "listBase16.png")
        Me.ImageList1.Images.SetKeyName(32, "listbeam16.png")
        Me.ImageList1.Images.SetKeyName(33, "listbeamSectoin16.png")
        Me.ImageList1.Images.SetKeyName(34, "listNode16.png")
        Me.ImageList1.Images.SetKeyName(35, "listPanel16.png")
        Me.ImageList1.Images.SetKeyName(36, "listRelease16.png")
        Me.ImageList1.Images.SetKeyName(37, "listRigid16.png")
        Me.ImageList1.Images.SetKeyName(38, "listRigidPara16.png")
        Me.ImageList1.Images.SetKeyName(39, "listS16.png")
        Me.ImageList1.Images.SetKeyName(40, "LoadBeam16.png")
        Me.ImageList1.Images.SetKeyName(41, "LoadBeamFocus16.png")
        Me.ImageList1.Images.SetKeyName(42, "LoadBeamTemp16.png")
        Me.ImageList1.Images.SetKeyName(43, "LoadBeamTrap16.png")
        Me.ImageList1.Images.SetKeyName(44, "LoadBeamTrapLocal16.png")
        Me.ImageList1.Images.SetKeyName(45, "LoadBeamTri16.png")
        Me.ImageList1.Images.SetKeyName(46, "loadDY16.png")
        Me.ImageList1.Images.SetKeyName(47, "loadFace16.png")
        Me.ImageList1.Images.SetKeyName(48, "LoadFaceFocus16.png")
        Me.ImageList1.Images.SetKeyName(49, "LoadFaceLine16.png")
        Me.ImageList1.Images.SetKeyName(50, "LoadFaceTrapUni16.png")
        Me.ImageList1.Images.SetKeyName(51, "LoadFaceTrapUniLocal16.png")
        Me.ImageList1.Images.SetKeyName(52, "LoadFaceUni16.png")
        Me.ImageList1.Images.SetKeyName(53, "LoadFaceUniLocal16.png")
        Me.ImageList1.Images.SetKeyName(54, "LoadGroup16.png")
        Me.ImageList1.Images.SetKeyName(55, "LoadGroupSet16.png")
        Me.ImageList1.Images.SetKeyName(56, "LoadList16.png")
        Me.ImageList1.Images.SetKeyName(57, "LoadNode16.png")
        Me.ImageList1.Images.SetKeyName(58, "LoadNodeDis16.png")
        Me.ImageList1.Images.SetKeyName(59, "mesh16.png")
        Me.ImageList1.Images.SetKeyName(60, "mirror16.png")
        Me.ImageList1.Images.SetKeyName(61, "move16.png")
        Me.ImageList1.Images.SetKeyName(62, "MSet16.png")
        Me.ImageList1.Images.SetKeyName(63, "node16.png")
        Me.ImageList1.Images.SetKeyName(64, "panel16.png")
        Me.ImageList1.Images.SetKeyName(65, "paraBase16.png")
        Me.ImageList1.Images.SetKeyName(66, "paraBeam16.png")
        Me.ImageList1.Images.SetKeyName(67, "paraNode16.png")
        Me.ImageList1.Images.SetKeyName(68, "parapanel16.png")
        Me.ImageList1.Images.SetKeyName(69, "paraRelease16.png")
        Me.ImageList1.Images.SetKeyName(70, "paraRigid16.png")
        Me.ImageList1.Images.SetKeyName(71, "parasolid16.png")
        Me.ImageList1.Images.SetKeyName(72, "peijin16.png")
        Me.ImageList1.Images.SetKeyName(73, "polygon16.png")
        Me.ImageList1.Images.SetKeyName(74, "rect16.png")
        Me.ImageList1.Images.SetKeyName(75, "release16.png")
        Me.ImageList1.Images.SetKeyName(76, "ResultBeam16.png")
        Me.ImageList1.Images.SetKeyName(77, "ResultBeamA16.png")
        Me.ImageList1.Images.SetKeyName(78, "ResultBeamE16.png")
        Me.ImageList1.Images.SetKeyName(79, "ResultBeamS16.png")
        Me.ImageList1.Images.SetKeyName(80, "ResultNode16.png")
        Me.ImageList1.Images.SetKeyName(81, "ResultNodeA16.png")
        Me.ImageList1.Images.SetKeyName(82, "ResultNodeE16.png")
        Me.ImageList1.Images.SetKeyName(83, "ResultNodeS16.png")
        Me.ImageList1.Images.SetKeyName(84, "ResultView16.png")
        Me.ImageList1.Images.SetKeyName(85, "rigid16.png")
        Me.ImageList1.Images.SetKeyName(86, "rotate16.png")
        Me.ImageList1.Images.SetKeyName(87, "scale16.png")
        Me.ImageList1.Images.SetKeyName(88, "set16.png")
        Me.ImageList1.Images.SetKeyName(89, "sphere16.png")
        Me.ImageList1.Images.SetKeyName(90, "step16.png")
        Me.ImageList1.Images.SetKeyName(91, "surface16.png")
        Me.ImageList1.Images.SetKeyName(92, "trim16.png")
        Me.ImageList1.Images.SetKeyName(93, "ViewLoad.png")
        Me.ImageList1.Images.SetKeyName(94, "chamfer16.png")
        Me.ImageList1.Images.SetKeyName(95, "Word16.png")
        Me.ImageList1.Images.SetKeyName(96, "loadP.png")
        Me.ImageList1.Images.SetKeyName(97, "GGYS16.png")
        Me.ImageList1.Images.SetKeyName(98, "TXXS16.png")
        Me.ImageList1.Images.SetKeyName(99, "ouhe16.png")
        Me.ImageList1.Images.SetKeyName(100, "ouheL16.png")
        Me.ImageList1.Images.SetKeyName(101, "ouheS16.png")
        Me.ImageList1.Images.SetKeyName(102, "ouheSL16.png")
        Me.ImageList1.Images.SetKeyName(103, "viewset.ico")
        Me.ImageList1.Images.SetKeyName(104, "list16.png")
        Me.ImageList1.Images.SetKeyName(105, "mass.ico")
        Me.ImageList1.Images.SetKeyName(106, "zn.ico")
        Me.ImageList1.Images.SetKeyName(107, "spectrum.ico")
        Me.ImageList1.Images.SetKeyName(108, "timehistory.ico")
        Me.ImageList1.Images.SetKeyName(109, "bulking.ico")
        Me.ImageList1.Images.SetKeyName(110, "meshgen.ico")
        Me.ImageList1.Images.SetKeyName(111, "surface16.png")
        Me.ImageList1.Images.SetKeyName(112, "geometry16.png")
        Me.ImageList1.Images.SetKeyName(113, "car.ico")
        Me.ImageList1.Images.SetKeyName(114, "V.png")
        Me.ImageList1.Images.SetKeyName(115, "H.png")
        Me.ImageList1.Images.SetKeyName(116, "K.png")
        Me.ImageList1.Images.SetKeyName(117, "DJ16.png")
        Me.ImageList1.Images.SetKeyName(118, "cut16.png")
        Me.ImageList1.Images.SetKeyName(119, "hole16.png")
        Me.ImageList1.Images.SetKeyName(120, "Create16.png")
        Me.ImageList1.Images.SetKeyName(121, "connect.ico")
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.myToolStripfile)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.Text = "三航院桶式基础防波堤BIM设计软件 V1.0"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.PerformLayout()
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.TabControlShowSet.ResumeLayout(False)
        Me.TabModeShowSet.ResumeLayout(False)
        Me.TabModeShowSet.PerformLayout()
        Me.TabForceShowSet.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl6.ResumeLayout(False)
        Me.TabNode.ResumeLayout(False)
        Me.TabBeam.ResumeLayout(False)
        Me.TabEdge.ResumeLayout(False)
        Me.TabFace.ResumeLayout(False)
        Me.TabSolid.ResumeLayout(False)
        Me.TabRigidLink.ResumeLayout(False)
        Me.TabCoupleNode.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.myToolStripfile.ResumeLayout(False)
        Me.myToolStripfile.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
