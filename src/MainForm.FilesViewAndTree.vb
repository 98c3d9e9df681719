' Manages the project file lifecycle of the main form: new, open, save and save-as, each with a
' prompt to save the current data. It keeps a six-entry recent-file menu that is mirrored to
' FileList.log beside the executable, and it builds the command tree, including a branch of loads
' and combinations read from the structure's DataSet. The form field FileName is the shared state:
' an empty value means the project has no path yet, so a plain Save asks for one. Every successful
' open or save records the path in the recent list, sets the window title and rebuilds the tree.
' SelectResultShow maps the node names that the tree builders create back to load and combination
' IDs. Option Compare Text makes every string "=" comparison here case-insensitive, including file
' paths and tree node names.
Option Compare Text

Imports System.IO
Imports System.Windows.Forms
Imports EasyDB.DataBaseMenu
Imports EasyDB


Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Adds a path to the recent-file menu, then rewrites FileList.log and rebuilds the command
    ''' tree. Each menu text is "n." followed by a path, and n is one digit, so dropping the first
    ''' two characters recovers the path. A path already in the list keeps its slot. It does not
    ''' move to the top.
    ''' </summary>
    Public Sub AddNewFile(ByVal NewFileName As String)
        On Error Resume Next


        Dim i As Integer
        Dim FileName As String
        FileName = System.Windows.Forms.Application.StartupPath & "\FileList.log"
        ' Uses the first empty slot, or stops at a slot that already holds this path. If neither
        ' happens, the loop runs to the end and leaves i at 7.
        For i = 1 To 6
            If MenuFileList(i).Text = "" Then
                MenuFileList(i).Visible = True
                MenuFileList(i).Text = i.ToString & "." & NewFileName
                Exit For
            ElseIf MenuFileList(i).Text <> "" And Strings.Right(MenuFileList(i).Text, MenuFileList(i).Text.Length - 2) = NewFileName Then
                Exit For
            End If
        Next
        ' All six slots are full with other paths. Entries 2 to 6 shift up and are renumbered,
        ' which drops entry 1. For example, with A to F stored, adding G gives B, C, D, E, F, G.
        If i = 7 Then
            For i = 1 To 5
                MenuFileList(i).Text = i.ToString & "." & Strings.Right(MenuFileList(i + 1).Text, MenuFileList(i + 1).Text.Length - 2)
            Next
            MenuFileList(6).Text = "6." & NewFileName
        End If
        ' The log is deleted and written again from scratch, one path per non-empty slot in slot
        ' order. Its contents therefore always match the menu.
        If Dir(FileName) <> "" Then
            File.Delete(FileName)
        End If
        Dim sw As StreamWriter = File.CreateText(FileName)
        For i = 1 To 6
            If MenuFileList(i).Text <> "" Then
                sw.WriteLine(Strings.Right(MenuFileList(i).Text, MenuFileList(i).Text.Length - 2))
            End If
        Next
        sw.Close()
        Command_tree_Ini()
    End Sub
    ''' <summary>
    ''' Yes saves and No discards. Cancel sets e.Cancel so the form stays open. After a Yes, closing
    ''' continues whatever SaveFile does, including when its dialog is dismissed.
    ''' </summary>
    Private Sub Mainform_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        Dim iret As Object
        iret = MsgBox("是否保存当前数据？", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "是否保存")
        If iret = MsgBoxResult.Yes Then
            SaveFile()
        ElseIf iret = MsgBoxResult.Cancel Then
            e.Cancel = True
            Exit Sub
        End If
        ' Detaches the view's selection event and the drawing window from Panel2 only when the
        ' close is going ahead.
        RemoveHandler Easy.View.EsViewSet.WindowEndSelect, AddressOf WindowEndSelect
        StructureKit.RemoveFromWindow(SplitContainer1.Panel2)
    End Sub
    ''' <summary>
    ''' Deletes the companion "&lt;FileName&gt;.key" file if there is one. It returns True, or
    ''' returns False if checking or deleting raises an error.
    ''' </summary>
    Public Function AccessOK(ByVal FileName As String) As Boolean
        On Error GoTo 100
        If Dir(FileName & ".key") <> "" Then
            Kill(FileName & ".key")
        End If

        Return True
100:
        Return False
    End Function
    ''' <summary>
    ''' Prompts to save, then resets to an empty structure. Cancel leaves the current project
    ''' untouched.
    ''' </summary>
    Public Sub NewFile()
        On Error Resume Next

        Dim iret As Object
        iret = MsgBox("是否保存当前数据？", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "是否保存")
        If iret = MsgBoxResult.Yes Then
            SaveFile()
        ElseIf iret = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' The title marks the project as unsaved. The earlier FileName is cleared, so the next
        ' Save asks for a path.
        FileName = ""
        Me.Text = "示例桶式基础防波堤BIM设计软件 V1.0[未保存]"
        StructureKit.NewStructure()
        BuildDesignTable()
        RedrawAllShape()
        Command_tree_Ini()
        ' Uses the same XZ axes as m_Xz_Click, but applies them to window ID 1 rather than to
        ' CurrentWindowID.
        StructureKit.GetWindow.ViewSet.SetWorkPlane(1, 0, 0, 0, New Easy.EsVector(1, 0, 0), New Easy.EsVector(0, 0, 1), New Easy.EsVector(0, -1, 0))
        Me.SplitContainer1.Panel2.Refresh()
        StructureKit.StructureLoadAndResult.ViewLabel.HideLabel()
        StructureKit.GetWindow.ViewSet.ColorScaleOn = False
    End Sub
    ''' <summary>
    ''' With no current path, this asks for one through the shared SaveFileDialog1. If the dialog is
    ''' dismissed, nothing is saved. Otherwise it saves over the current file without asking.
    ''' </summary>
    Public Sub SaveFile()
        On Error Resume Next
        If FileName = "" Then
            SaveFileDialog1.Filter = "(*.YTFBD)|*.YTFBD"
            Dim a As DialogResult
            a = SaveFileDialog1.ShowDialog
            If a = DialogResult.OK Then
                SaveFile(SaveFileDialog1.FileName)
            End If
        Else
            SaveFile(FileName)
        End If
    End Sub
    ''' <summary>
    ''' Writes the structure to the given path, then makes that path current. Because AddNewFile
    ''' runs here, every save also updates the recent list and rebuilds the tree. Any error shows a
    ''' message and leaves FileName unchanged.
    ''' </summary>
    Public Sub SaveFile(ByVal SaveFileName As String)
        On Error GoTo 100
        If SaveFileName = "" Then Return
        ' Overwrite confirmation is skipped when the target is the current file. The comparison
        ' ignores case, so "A.YTFBD" and "a.ytfbd" count as the same file.
        If Dir(SaveFileName) <> "" And SaveFileName <> FileName Then
            Dim iret As MsgBoxResult
            iret = MsgBox("文件已存在，覆盖该文件?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "询问")
            If iret = MsgBoxResult.No Then Return
        End If
        StructureKit.StructureData.Savefile(SaveFileName)
        FileName = SaveFileName
        Me.Text = "示例桶式基础防波堤BIM设计软件 V1.0" & "[" & FileName & "]"
        AddNewFile(FileName)
        Exit Sub
100:
        MsgBox("保存出错")
    End Sub

    ''' <summary>
    ''' A new dialog is created on each call, so Save As always prompts for a path even when
    ''' FileName is set. The chosen path still goes through the overwrite check in SaveFile(String).
    ''' </summary>
    Public Sub SaveAsFile()
        On Error Resume Next


        Dim aSaveFileDialog As New SaveFileDialog
        aSaveFileDialog.Filter = "(*.YTFBD)|*.YTFBD"
        Dim a As DialogResult
        a = aSaveFileDialog.ShowDialog
        If a = DialogResult.OK Then
            SaveFile(aSaveFileDialog.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Clears the colour scale and the result label before opening. The save prompt appears only
    ''' when a path is set, so a new unsaved project is replaced without asking. Errors jump to the
    ''' end with no message.
    ''' </summary>
    Public Sub OpenFile()
        On Error GoTo 100

        Dim b As DialogResult
        StructureKit.GetWindow.ViewSet.ColorScaleOn = False
        StructureKit.StructureLoadAndResult.ViewLabel.HideLabel()
        If FileName <> "" Then
            Dim txt As Object
            txt = MsgBox("是否保存对 " & FileName & " 的更改", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "是否保存")
            If txt = MsgBoxResult.Yes Then
                SaveFile()
            ElseIf txt = MsgBoxResult.Cancel Then
                Return
            End If

        End If
        OpenFileDialog1.Filter = "(*.YTFBD)|*.YTFBD"
        b = OpenFileDialog1.ShowDialog
        ' A file is loaded only if the dialog returns OK and the chosen path exists.
        If b = DialogResult.OK And Dir(OpenFileDialog1.FileName) <> "" Then
            OpenFile(OpenFileDialog1.FileName)
        End If
100:
    End Sub
    ''' <summary>
    ''' Loads a project file and makes it current. A path that does not exist returns quietly.
    ''' </summary>
    Public Sub OpenFile(ByVal OpenFileName As String)
        On Error GoTo 100
        If Dir(OpenFileName) = "" Then
            Exit Sub
        End If
        ' IsWindowsOk stays False while the file loads. If loading raises an error, control jumps
        ' past the reset, so the flag stays False and a message is shown.
        IsWindowsOk = False
        StructureKit.OpenFile(OpenFileName)
        RedrawAllShape()
        ' AddNewFile runs before FileName is assigned, and it rebuilds the tree itself. The tree
        ' is then rebuilt once more on the next lines.
        AddNewFile(OpenFileName)
        FileName = OpenFileName
        IsWindowsOk = True
        Command_tree_Ini()
        Me.Text = "示例桶式基础防波堤BIM设计软件 V1.0" & "[" & FileName & "]"

        Exit Sub
100:
        MsgBox("打开出错")

    End Sub

    Private Sub M_SaveAsProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_SaveAsProject.Click
        SaveAsFile()
    End Sub

    Private Sub T_NewProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_NewProject.Click, T_NewProject.Click
        NewFile()
    End Sub

    Private Sub T_SaveProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_SaveProject.Click, T_SaveProject.Click
        SaveFile()
    End Sub

    ''' <summary>
    ''' IsWindowsOpened is False for the whole open sequence, including the save prompt and the file
    ''' dialog.
    ''' </summary>
    Private Sub T_OpenProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_OpenProject.Click, T_OpenProject.Click
        IsWindowsOpened = False
        OpenFile()
        IsWindowsOpened = True
    End Sub

    Private Sub M_windowPan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_windowsPan.Click, T_WindowsPan.Click
        StructureKit.GetWindow.ViewSet.BeginPanView(StructureKit.CurrentWindowID)
    End Sub

    Private Sub M_WindowZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_WindowsZoom.Click, T_WindowsZoom.Click
        StructureKit.GetWindow.ViewSet.BeginRectZoomView(StructureKit.CurrentWindowID)
    End Sub

    Private Sub M_WindowRotate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_WindowsRotate.Click, T_WindowsRotate.Click
        StructureKit.GetWindow.ViewSet.BeginRotateView(StructureKit.CurrentWindowID)
    End Sub


    Private Sub T_WindowsWindZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_WindowsZoom.Click, T_WindowsZoom.Click
        StructureKit.GetWindow.ViewSet.BeginRectZoomView(StructureKit.CurrentWindowID)
    End Sub

    Private Sub T_WindowsMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_windowsPan.Click, T_WindowsPan.Click
        StructureKit.GetWindow.ViewSet.BeginPanView(StructureKit.CurrentWindowID)
    End Sub
    Private Sub T_WindowSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_WindowSelect.Click, m_WindowSelect.Click
        StructureKit.GetWindow.ViewSet.BeginSelectObject(StructureKit.CurrentWindowID)
    End Sub
    ''' <summary>
    ''' Each preset sets the work plane at the origin with three axis vectors, and the third vector
    ''' is the cross product of the first two. For example, (1,0,0)×(0,0,1)=(0,-1,0) for XZ, and
    ''' (0,1,0)×(0,0,1)=(1,0,0) for YZ. Each preset therefore keeps a right-handed frame.
    ''' </summary>
    Private Sub m_Xy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_XY.Click, T_XY.Click
        StructureKit.GetWindow.ViewSet.SetWorkPlane(StructureKit.CurrentWindowID, 0, 0, 0, New Easy.EsVector(1, 0, 0), New Easy.EsVector(0, 1, 0), New Easy.EsVector(0, 0, 1))
        StructureKit.GetWindow.ViewSet.ReDraw()
    End Sub

    Private Sub m_Xz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Xz.Click, T_XZ.Click
        StructureKit.GetWindow.ViewSet.SetWorkPlane(StructureKit.CurrentWindowID, 0, 0, 0, New Easy.EsVector(1, 0, 0), New Easy.EsVector(0, 0, 1), New Easy.EsVector(0, -1, 0))
        StructureKit.GetWindow.ViewSet.ReDraw()
    End Sub

    Private Sub m_Yz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Yz.Click, T_YZ.Click
        StructureKit.GetWindow.ViewSet.SetWorkPlane(StructureKit.CurrentWindowID, 0, 0, 0, New Easy.EsVector(0, 1, 0), New Easy.EsVector(0, 0, 1), New Easy.EsVector(1, 0, 0))
        StructureKit.GetWindow.ViewSet.ReDraw()
    End Sub


    Private Sub M_CopyIMg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_CopyIMg.Click
        StructureKit.CopyImage()
    End Sub

    Private Sub M_ExitProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_ExitProject.Click
        On Error Resume Next
        Me.Close()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Shared by the six recent-file items. The clicked item's text, minus its two-character "n."
    ''' prefix, is the path to open. The sender is accessed late-bound, so Option Strict must stay
    ''' off for this to compile.
    ''' </summary>
    Private Sub Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menufile6.Click, Menufile5.Click, Menufile4.Click, Menufile3.Click, Menufile2.Click, Menufile1.Click
        On Error Resume Next

        StructureKit.GetWindow.ViewSet.ColorScaleOn = False
        StructureKit.StructureLoadAndResult.ViewLabel.HideLabel()
        IsWindowsOpened = False
        OpenFile(Strings.Right(sender.text, sender.text.Length - 2))
        UpData.updata()
        IsWindowsOpened = True
    End Sub
    ''' <summary>
    ''' Registers the .YTFBD extension under HKEY_CLASSES_ROOT. It points the extension at a class
    ''' key whose open command runs this executable with the file as %1, and whose icon comes from
    ''' the executable. Any registry error is ignored.
    ''' </summary>
    Private Sub AssociateFile()
        On Error Resume Next
        Dim RegOpen As Microsoft.Win32.RegistryKey
        Dim RegCommand As Microsoft.Win32.RegistryKey
        RegOpen = Microsoft.Win32.Registry.ClassesRoot
        RegCommand = RegOpen.CreateSubKey(".YTFBD")
        RegCommand.SetValue("", "YTFBDZFILE")
        RegCommand = RegOpen.CreateSubKey("YTFBDZFILE\shell\Open\command")
        RegCommand.SetValue("", System.Windows.Forms.Application.ExecutablePath & " %1", Microsoft.Win32.RegistryValueKind.ExpandString)
        RegCommand = RegOpen.CreateSubKey("YTFBDZFILE\DefaultIcon")
        RegCommand.SetValue("", System.Windows.Forms.Application.ExecutablePath, Microsoft.Win32.RegistryValueKind.ExpandString)
    End Sub
    ''' <summary>
    ''' Rebuilds the command tree from a fresh Trees list. Each form node holds a key, a caption,
    ''' two image indexes, a root flag, a form Type, a parent position and a trailing -1. The form
    ''' Type is looked up as "&lt;assembly name&gt;.&lt;class name&gt;", and the lookup yields
    ''' Nothing if no such type exists.
    ''' </summary>
    Public Sub Command_tree_Ini()
        On Error Resume Next

        Dim aProjectName As String
        Trees = New List(Of TreeNodeform)
        ' The order of these four roots matters. A child's parent argument is a position in Trees,
        ' not a key. Position 0 is R4, 1 is R1, 2 is R2 and 3 is R3, which is why the R4.x
        ' children pass 0.
        Trees.Add(New TreeNodeform("R4", "属性设置", 5, 5, True, Nothing, 0, -1))
        Trees.Add(New TreeNodeform("R1", "计算参数", 0, 0, True, Nothing, 0, -1))
        Trees.Add(New TreeNodeform("R2", "计算", 4, 4, True, Nothing, 0, -1))
        Trees.Add(New TreeNodeform("R3", "计算结果", 9, 9, True, Nothing, 0, -1))
        aProjectName = Reflection.Assembly.GetExecutingAssembly.GetName.Name

        m_SoilParameter.Visible = False
        m_BucketParametrer.Visible = False
        m_BucketArrayResult.Visible = False

        Trees.Add(New TreeNodeform("R1.1", "工程条件", 3, 3, False, Type.GetType(aProjectName & ".FrmBasicParameter"), 1, -1))
        Trees.Add(New TreeNodeform("R1.2", "施工工程", 1, 1, False, Type.GetType(aProjectName & ".FormWorkParameterInput"), 1, -1))
        Trees.Add(New TreeNodeform("R1.3", "荷载组合", 2, 2, False, Type.GetType(aProjectName & ".FrmLoad"), 1, -1))
        Trees.Add(New TreeNodeform("R1.4", "配筋设置", 6, 6, False, Type.GetType(aProjectName & ".FrmSteelBarSet"), 1, -1))

        Trees.Add(New TreeNodeform("R2.1", "结构计算分析", 7, 7, False, Type.GetType(aProjectName & ".FrmSolveSet"), 2, -1))

        Trees.Add(New TreeNodeform("R3.1", "荷载计算结果", 2, 2, False, Type.GetType(aProjectName & ".FrmLoadResult"), 3, -1))
        Trees.Add(New TreeNodeform("R3.2", "抗倾抗滑稳定结果", 10, 10, False, Type.GetType(aProjectName & ".FrmStructureStableResult"), 3, -1))
        Trees.Add(New TreeNodeform("R3.3", "地基承载力验算结果", 11, 11, False, Type.GetType(aProjectName & ".FrmFoundationResult"), 3, -1))
        Trees.Add(New TreeNodeform("R3.4", "整体稳定结果", 8, 8, False, Type.GetType(aProjectName & ".FrmSlopeStableResult"), 3, -1))
        Trees.Add(New TreeNodeform("R3.5", "沉降结果", 12, 12, False, Type.GetType(aProjectName & ".FrmSeidiment"), 3, -1))
        Trees.Add(New TreeNodeform("R3.6", "效应组合值结果", 9, 9, False, Type.GetType(aProjectName & ".FrmForceCombinationResult"), 3, -1))
        Trees.Add(New TreeNodeform("R3.7", "效应包络值结果", 9, 9, False, Type.GetType(aProjectName & ".FrmForceEnvelopeResult"), 3, -1))
        Trees.Add(New TreeNodeform("R3.8", "配筋结果", 6, 6, False, Type.GetType(aProjectName & ".FrmSteelBarResult"), 3, -1))
        Trees.Add(New TreeNodeform("R3.9", "报告书输出", 14, 14, False, Type.GetType(aProjectName & ".FrmReport"), 3, -1))

        Trees.Add(New TreeNodeform("R4.1", "材料设置", 15, 15, False, Type.GetType(aProjectName & ".FrmmaterialSet"), 0, -1))
        Trees.Add(New TreeNodeform("R4.2", "支撑设置", 16, 16, False, Type.GetType(aProjectName & ".FrmSupportSet"), 0, -1))
        Trees.Add(New TreeNodeform("R4.3", "拖带力计算工具", 20, 20, False, Type.GetType(aProjectName & ".Frm_ToolTowingForce"), 0, -1))

        COMMAND_TREE.Nodes.Clear()
        COMMAND_TREE.BeginUpdate()
        Dim aTreeNode As TreeNodeform
        ' Roots are added at the top level. Each child is placed under the node whose key matches
        ' its parent entry, searching the whole tree. If no node is found, the child is added at
        ' the top level instead.
        For Each aTreeNode In Trees
            If aTreeNode.IsMatherNode Then
                COMMAND_TREE.Nodes.Add(aTreeNode.NodeKey, aTreeNode.ShowText, aTreeNode.contraction, aTreeNode.spread)
            Else
                Dim aNodeList() As TreeNode
                aNodeList = COMMAND_TREE.Nodes.Find(Trees(aTreeNode.MotherIndex).NodeKey, True)
                If aNodeList.Length > 0 Then
                    aNodeList(0).Nodes.Add(aTreeNode.NodeKey, aTreeNode.ShowText, aTreeNode.contraction, aTreeNode.spread)
                Else
                    COMMAND_TREE.Nodes.Add(aTreeNode.NodeKey, aTreeNode.ShowText, aTreeNode.contraction, aTreeNode.spread)

                End If
            End If
        Next
        COMMAND_TREE.EndUpdate()
        ' "r5" must exist before Expand_node_Of_Loads runs, because that method finds it by key
        ' and fills it.
        COMMAND_TREE.Nodes.Add("r5", "图形显示", 9, 9)
        Expand_node_Of_Loads()

    End Sub
    ''' <summary>
    ''' Rebuilds the graphics branch under "r5" with three children. "r5.r1" lists loads, "r5.r2"
    ''' lists combination values and "r5.r3" lists envelopes. Clearing "r5" first lets this run
    ''' again without creating duplicate nodes.
    ''' </summary>
    Public Sub Expand_node_Of_Loads()
        On Error Resume Next

        Dim Data As DataSet
        Data = StructureKit.GetData()

        Combination_Name = New String() {"承载能力极限状态持久组合", "承载能力极限状态短暂组合", "承载能力极限状态地震组合", "正常使用极限状态标准组合", "正常使用极限状态准永久组合"}

        Dim aCurrentNode As TreeNode
        Dim i, CurrentLoadProbability As Integer
        Dim aRow As DataRow
        Dim rootnode As TreeNode
        Dim aStrig As String

        rootnode = COMMAND_TREE.Nodes("r5")
        rootnode.Nodes.Clear()
        aCurrentNode = rootnode.Nodes.Add("r5.r1", "荷载", 9, 9)
        aCurrentNode = rootnode.Nodes.Add("r5.r2", "效应组合值", 9, 9)
        aCurrentNode = rootnode.Nodes.Add("r5.r3", "效应包络值", 9, 9)

        rootnode.Nodes(0).Nodes.Clear()
        rootnode.Nodes(1).Nodes.Clear()
        rootnode.Nodes(2).Nodes.Clear()


        ' Only loads with ID above 0 that are flagged IsStructureSolveLoad are listed, sorted by
        ' LoadType and then ID. Each node key is "r5.r1.r<ID>", which is the form that
        ' SelectResultShow matches.
        For Each aRow In Data.Tables("DesignLoad").Select("ID>0 and IsStructureSolveLoad=true", "LoadType,ID")
            aCurrentNode = rootnode.Nodes(0).Nodes.Add("r5.r1.r" & aRow.Item("ID"), aRow.Item("NAME"), 10, 10)
        Next
        aStrig = "r5.r2"
        ' Combination types 1 to 5 map to Combination_Name(0 to 4). A type gets a node only if
        ' DesignLoadCombinationList has at least one row with that ID, because a non-zero Length
        ' converts to True. For example, with rows only for ID 2, just "r5.r2.r2" is created.
        For i = 1 To 5
            If Data.Tables("DesignLoadCombinationList").Select("ID=" & i).Length Then
                aCurrentNode = rootnode.Nodes(1).Nodes.Add(aStrig & ".r" & i, Combination_Name(i - 1), 9, 9)
                Expand_node_Of_Combination(aCurrentNode, i, CurrentLoadProbability)
            End If
        Next
        aStrig = "r5.r3"
        For i = 1 To 5
            If Data.Tables("DesignLoadCombinationList").Select("ID=" & i).Length Then
                aCurrentNode = rootnode.Nodes(2).Nodes.Add(aStrig & ".r" & i, Combination_Name(i - 1), 9, 9)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Adds one child per combination row of the given type, ordered by INDEX. Each key is the
    ''' parent's Name followed by ".r&lt;CombinationID&gt;", for example "r5.r2.r3.r17". The caption
    ''' joins the row's Index and LoadNames.
    ''' </summary>
    Public Sub Expand_node_Of_Combination(ByRef rootnode As TreeNode, ByVal CombinationType As Integer, ByVal CombinationStep As Integer)
        On Error Resume Next
        Dim Data As DataSet
        Dim aRow As DataRow
        Data = StructureKit.GetData()
        For Each aRow In Data.Tables("DesignLoadCombinationList").Select("ID=" & CombinationType, "INDEX")
            rootnode.Nodes.Add(rootnode.Name & ".r" & aRow("CombinationID"), "组合" & aRow("Index") & " : " & aRow("LoadNames"), 9, 9)
        Next

    End Sub
    ''' <summary>
    ''' Finds what the clicked node stands for by rebuilding candidate names in a fixed order:
    ''' loads, then combination values, then envelopes, then slope combinations. The first match
    ''' sets the current item, shows its caption in the view label, refreshes ViewSwitch and
    ''' returns. The first HideLabel runs before error trapping starts, so an error there reaches
    ''' the caller.
    ''' </summary>
    Public Sub SelectResultShow(ByRef Node As TreeNode)
        StructureKit.StructureLoadAndResult.ViewLabel.HideLabel()
        On Error Resume Next

        Dim Data As DataSet
        Dim i As Integer
        Dim aRow As DataRow
        Data = StructureKit.GetData()

        Combination_Name = New String() {"承载能力极限状态持久组合", "承载能力极限状态短暂组合", "承载能力极限状态地震组合", "正常使用极限状态标准组合", "正常使用极限状态准永久组合"}

        StructureKit.GetWindow.ViewSet.ColorScaleOn = False
        StructureKit.StructureLoadAndResult.ViewLabel.HideLabel()

        For Each aRow In Data.Tables("DesignLoad").Select("ID>0 and IsStructureSolveLoad=true")
            If Node.Name = "r5.r1.r" & aRow("id") Then
                StructureKit.StructureLoadAndResult.CurrentLoadID = aRow("id")
                StructureKit.StructureLoadAndResult.ViewLabel.ShowLabel()
                StructureKit.StructureLoadAndResult.ViewLabel.ShowLabel()
                StructureKit.StructureLoadAndResult.ViewLabel.Labels(0).Text = aRow("Name")
                StructureKit.StructureLoadAndResult.ViewLabel.Labels(0).Refresh()
                StructureKit.GetWindow.ViewSet.ViewSwitch = GetSwitch()
                Exit Sub
            End If
        Next
        ' Matches "r5.r2.r<ID>.r<CombinationID>", the key built by Expand_node_Of_Combination.
        ' This branch and the envelope branch are skipped while RadModel is checked.
        For Each aRow In Data.Tables("DesignLoadCombinationList").Rows
            If Node.Name = "r5.r2.r" & aRow("ID") & ".r" & aRow("CombinationID") And Not RadModel.Checked = True Then

                StructureKit.StructureLoadAndResult.Current_Combination_ID = aRow("CombinationID")
                StructureKit.StructureLoadAndResult.ViewLabel.ShowLabel()
                StructureKit.StructureLoadAndResult.ViewLabel.Labels(0).Text = aRow("LoadNames") & "(组合值)"
                StructureKit.StructureLoadAndResult.ViewLabel.Labels(0).Refresh()
                StructureKit.GetWindow.ViewSet.ViewSwitch = GetSwitch()
                Exit Sub
            End If
        Next
        ' Maps tree position to envelope ID. For example, node "r5.r3.r3" gives i=3, so
        ' Current_CombinationEnvelope_ID becomes aID(2)=4, and the caption uses
        ' Combination_Name(2).
        Dim aID() As Integer = New Integer() {1, 2, 4, 5, 7}
        For i = 1 To 5
            If Node.Name = "r5.r3.r" & i And Not RadModel.Checked = True Then
                StructureKit.StructureLoadAndResult.Current_CombinationEnvelope_ID = aID(i - 1)
                StructureKit.StructureLoadAndResult.ViewLabel.ShowLabel()
                StructureKit.StructureLoadAndResult.ViewLabel.Labels(0).Text = Combination_Name(i - 1) & "(包络值)"
                StructureKit.StructureLoadAndResult.ViewLabel.Labels(0).Refresh()
                StructureKit.GetWindow.ViewSet.ViewSwitch = GetSwitch()
                Exit Sub
            End If
        Next
        '计算斜坡荷载效应
        For Each aSlopeRow In Data.Tables("SlopeLoadCombination").Rows
            ' Slope combinations match "r5.r4.r<CombinationID>". Unlike the other branches, this
            ' one sets no current ID and only updates the label and view switch.
            If Node.Name = "r5.r4.r" & aSlopeRow("CombinationID") Then
                StructureKit.StructureLoadAndResult.ViewLabel.ShowLabel()
                StructureKit.StructureLoadAndResult.ViewLabel.Labels(0).Text = "组合:" & aSlopeRow("LoadNames")
                StructureKit.StructureLoadAndResult.ViewLabel.Labels(0).Refresh()
                StructureKit.GetWindow.ViewSet.ViewSwitch = GetSwitch()
                Exit Sub
            End If
        Next


    End Sub
End Class
