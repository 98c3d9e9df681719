' Runs the main window of a structural analysis front end: a command tree, menus and toolbar
' buttons open modal dialogs or run commands, and view controls turn checkbox, radio, combo and
' track bar state into switches on the shared 3D window and into row 0 of tables in the kit's
' DataSet. Most view handlers return early until IsWindowsOk is True. TreeNodeform describes one
' tree entry and what clicking it does, and Form1 browses every table of the same DataSet. Option
' Compare Text makes string equality here, such as matching tree text, ignore case.
Option Compare Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tree entry descriptions searched by Command_tree_Click. An entry is matched to a clicked
    ''' node by its ShowText, so when two entries share a text the first one in list order wins.
    ''' </summary>
    Private Trees As List(Of TreeNodeform)

    ''' <summary>
    ''' Readiness flag. While it is False, the view handlers below return without touching the
    ''' window or the DataSet tables, so events fired before it is set do not overwrite stored
    ''' settings.
    ''' </summary>
    Dim IsWindowsOk As Boolean

    ''' <summary>
    ''' Only one of these two pages is in TabControlShowSet at a time; RadModeForce_CheckedChanged
    ''' swaps them when the model/force radio buttons change.
    ''' </summary>
    Friend WithEvents TabModeShowSet As System.Windows.Forms.TabPage
    Friend WithEvents TabForceShowSet As System.Windows.Forms.TabPage
    ''' <summary>
    ''' TrackBar1 sets ResultScale as a power of two. ComboBox1 and ComboBox2 pick the single beam
    ''' and face result component shown, ComboBox3 picks the current step and ComboBox4 a face group
    ''' filter.
    ''' </summary>
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Radbeammin As System.Windows.Forms.RadioButton
    Friend WithEvents Cbobeamresultstyle As System.Windows.Forms.ComboBox
    Friend WithEvents T_grid As System.Windows.Forms.ToolStripButton
    Friend WithEvents m_grid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkDeformation As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Finds the tree node under the cursor, requires the point to lie inside the node's label
    ''' bounds, and acts on the first Trees entry whose ShowText matches the node's text. A form
    ''' entry with SelectIndex -1 creates its Form type by reflection, sets its mainformshow member
    ''' to this window and shows it modally. Other form entries go to ClickNodeS, and command
    ''' entries invoke MyCmd. SelectResultShow then runs for every hit node, whether an entry
    ''' matched or not.
    ''' </summary>
    Private Sub Command_tree_Click(ByVal sender As Object, ByVal e As EventArgs) Handles COMMAND_TREE.Click
        ' With On Error Resume Next, any failing statement, such as a late-bound member lookup on
        ' the created form, is skipped and execution continues at the next statement.
        On Error Resume Next
        ' Because these resets come first, any click on the tree clears the colour scale and
        ' labels, even when the click misses every node.
        EasyDB.StructureKit.GetWindow.ViewSet.ColorScaleOn = False
        EasyDB.StructureKit.StructureLoadAndResult.ViewLabel.HideLabel()
        Dim ClickNode As TreeNode
        ClickNode = COMMAND_TREE.GetNodeAt(COMMAND_TREE.PointToClient(Cursor.Position))
        If IsNothing(ClickNode) = False Then
            ' GetNodeAt returns a node for any point in its row; this bounds check rejects clicks
            ' in the empty space beside the label.
            If ClickNode.Bounds.Contains(COMMAND_TREE.PointToClient(Cursor.Position)) = True Then
                For Each J As TreeNodeform In Trees
                    If J.ShowText = ClickNode.Text Then
                        If J.IsShowForm = True Then
                            If J.SelectIndex = -1 Then
                                ' Activator.CreateInstance needs J.Form to have a public
                                ' parameterless constructor. The result is typed Object, so
                                ' mainformshow and ShowDialog are resolved late-bound at run time.
                                Dim myform = Activator.CreateInstance(J.Form)
                                myform.mainformshow = Me
                                myform.ShowDialog()
                            Else
                                ClickNodeS(ClickNode)
                            End If
                        Else
                            J.MyCmd.Invoke()
                        End If
                        ' Stops at the first matching entry.
                        Exit For
                    End If
                Next
                ' Runs whether or not an entry matched.
                SelectResultShow(ClickNode)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Chooses an action by node text for form entries whose SelectIndex is not -1. Text not listed
    ''' in the Select Case passes through with no action.
    ''' </summary>
    Private Sub ClickNodeS(ByVal ClickNode As TreeNode)
        Select Case ClickNode.Text
            Case "材料信息表"

        End Select
    End Sub
    ''' <summary>
    ''' Reacts to a finished selection in the 3D window. When all seven collections are empty, the
    ''' second panel collapses and the first is shown. Otherwise the property side is shown and
    ''' TabControl6 is rebuilt with one tab per non-empty kind, in the fixed order node, beam, edge,
    ''' face, solid, rigid link, couple node, each bound to a view wrapper over the selected items.
    ''' For example, 3 nodes and 2 beams give exactly the Node and Beam tabs, in that order.
    ''' </summary>
    Private Sub WindowEndSelect(ByVal WindowsID As Integer, ByRef SelectedObject As Easy.EsSelectedObject)
        If SelectedObject.Nodes.Count + SelectedObject.Beams.Count + SelectedObject.Edges.Count + SelectedObject.Faces.Count + SelectedObject.Solids.Count + SelectedObject.RigidLinks.Count + SelectedObject.CoupleNodes.Count = 0 Then
            SplitContainer2.Panel2Collapsed = True
            SplitContainer2.Panel1Collapsed = False
            Return
        End If
        SplitContainer2.Panel2Collapsed = False
        SplitContainer2.Panel1Collapsed = True

        ' Clearing first removes tabs left from the previous selection, so kinds that are no
        ' longer selected disappear.
        TabControl6.TabPages.Clear()
        If SelectedObject.Nodes.Count <> 0 Then
            TabControl6.TabPages.Add(TabNode)
            PropertyGridNode.SelectedObject = New Easy.Structure.EsNodePropertyForView(SelectedObject.Nodes)
        End If

        If SelectedObject.Beams.Count <> 0 Then
            TabControl6.TabPages.Add(TabBeam)
            PropertyGridBeam.SelectedObject = New Easy.Structure.EsBeamPropertyForView(SelectedObject.Beams)
        End If

        If SelectedObject.Edges.Count <> 0 Then
            TabControl6.TabPages.Add(TabEdge)
            PropertyGridEdge.SelectedObject = New Easy.Structure.EsEdgePropertyForView(SelectedObject.Edges)
        End If

        If SelectedObject.Faces.Count <> 0 Then
            TabControl6.TabPages.Add(TabFace)
            PropertyGridFace.SelectedObject = New Easy.Structure.EsFacePropertyForView(SelectedObject.Faces)
        End If

        If SelectedObject.Solids.Count <> 0 Then
            TabControl6.TabPages.Add(TabSolid)
            PropertyGridSolid.SelectedObject = New Easy.Structure.EsSolidPropertyForView(SelectedObject.Solids)
        End If

        If SelectedObject.RigidLinks.Count <> 0 Then
            TabControl6.TabPages.Add(TabRigidLink)
            PropertyGridRigidLink.SelectedObject = New Easy.Structure.EsRigidLinkPropertyForView(SelectedObject.RigidLinks)
        End If

        If SelectedObject.CoupleNodes.Count <> 0 Then
            TabControl6.TabPages.Add(TabCoupleNode)
            PropertyGridCouplenode.SelectedObject = New Easy.Structure.EsCoupleNodePropertyForView(SelectedObject.CoupleNodes)
        End If


    End Sub
    ''' <summary>
    ''' Copies the camera state of the 3D window into row 0 of the ViewParameter table so the view
    ''' is kept with the data. The table must already hold a row, or the Rows(0) lookup throws.
    ''' Nothing is written until IsWindowsOk is True.
    ''' </summary>
    Private Sub WindowViewParameterChanged(ByVal WindowID As Integer, ByRef ViewParameter As Easy.EsViewParameter)
        If IsWindowsOk = False Then Return

        With EasyDB.StructureKit.GetData.Tables("ViewParameter").Rows(0)
            .Item("ViewPositionx") = ViewParameter.ViewPosition.x
            .Item("ViewPositiony") = ViewParameter.ViewPosition.y
            .Item("ViewPositionz") = ViewParameter.ViewPosition.z
            .Item("ViewCenterx") = ViewParameter.ViewCenter.x
            .Item("ViewCentery") = ViewParameter.ViewCenter.y
            .Item("ViewCenterz") = ViewParameter.ViewCenter.z
            ' Up, left and orientation are vectors, read through Vx/Vy/Vz rather than the x/y/z of
            ' the position and centre points.
            .Item("CameraUpx") = ViewParameter.ViewUpVector.Vx
            .Item("CameraUpy") = ViewParameter.ViewUpVector.Vy
            .Item("CameraUpz") = ViewParameter.ViewUpVector.Vz
            .Item("CameraLeftx") = ViewParameter.ViewLeftVector.Vx
            .Item("CameraLefty") = ViewParameter.ViewLeftVector.Vy
            .Item("CameraLeftz") = ViewParameter.ViewLeftVector.Vz
            .Item("ViewOrientationx") = ViewParameter.ViewOrientation.Vx
            .Item("ViewOrientationy") = ViewParameter.ViewOrientation.Vy
            .Item("ViewOrientationz") = ViewParameter.ViewOrientation.Vz
            .Item("NearDistance") = ViewParameter.nearDistance
            .Item("FarDistance") = ViewParameter.farDistance
            .Item("Fovy") = ViewParameter.fovy
        End With

    End Sub
    ''' <summary>
    ''' Like most menu handlers below, this opens a modal dialog and passes this window through
    ''' Mainformshow before ShowDialog. Control returns here only after the dialog closes.
    ''' </summary>
    Private Sub M_AllCompute_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_AllCompute.Click

        Dim a As New FrmSolveSet
        a.Mainformshow = Me
        a.ShowDialog()
    End Sub

    Private Sub m_load_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_load.Click
        Dim a As New FrmLoad
        a.Mainformshow = Me
        a.ShowDialog()
    End Sub
    ''' <summary>
    ''' Handles both radio buttons, so one switch between model and force raises it twice: once for
    ''' the button that unchecks and once for the one that checks. The page swap is gated by
    ''' IsWindowsOk, but the final ViewSwitch update is not.
    ''' </summary>
    Private Sub RadModeForce_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadModel.CheckedChanged, RadForce.CheckedChanged
        EasyDB.StructureKit.GetWindow.ViewSet.ColorScaleOn = False
        EasyDB.StructureKit.StructureLoadAndResult.ViewLabel.HideLabel()
        If IsWindowsOk = True Then
            ' Clearing and then adding keeps exactly one of the two show-setting pages in the tab
            ' control.
            TabControlShowSet.TabPages.Clear()
            If RadModel.Checked = True Then
                TabControlShowSet.TabPages.Add(TabModeShowSet)
                EasyDB.StructureKit.GetWindow.ViewSet.ColorScaleOn = False
            Else
                TabControlShowSet.TabPages.Add(TabForceShowSet)
            End If
        End If
        ' Runs even while IsWindowsOk is False, so GetSwitch also writes the ShowSetSwitch row
        ' from here at any time.
        EasyDB.StructureKit.GetWindow.ViewSet.ViewSwitch = GetSwitch()
    End Sub


    Private Sub M_LoadResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_LoadResult.Click
        Dim Frm As New FrmLoadResult
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    Private Sub M_StructureStableResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_StructureStableResult.Click
        Dim Frm As New FrmStructureStableResult
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    Private Sub m_foundationResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_foundationResult.Click
        Dim Frm As New FrmFoundationResult
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    Private Sub M_SlopeStableResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_SlopeStableResult.Click
        Dim Frm As New FrmSlopeStableResult
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    Private Sub M_SedimentResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_SedimentResult.Click
        Dim Frm As New FrmSeidiment
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    Private Sub M_ForceCombinationResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_ForceCombinationResult.Click
        Dim Frm As New FrmForceCombinationResult
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    Private Sub M_ForceEnvelopeResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_ForceEnvelopeResult.Click
        Dim Frm As New FrmForceEnvelopeResult
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    Private Sub M_SteelBarResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_SteelBarResult.Click
        Dim Frm As New FrmSteelBarResult
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shared by the menu item and the toolbar button.
    ''' </summary>
    Private Sub M_Report_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_Report.Click, T_Report.Click
        Dim Frm As New FrmReport
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    Private Sub M_MaterialSet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_MaterialSet.Click
        Dim Frm As New FrmmaterialSet
        Frm.Mainformshow = Me
        Frm.ShowDialog()

    End Sub

    Private Sub M_supportSet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_supportSet.Click
        Dim Frm As New FrmSupportSet
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Every display checkbox rebuilds the whole switch set through GetSwitch rather than changing
    ''' one flag, so the window and the table reflect all checkboxes together.
    ''' </summary>
    Private Sub CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Chkshowload.CheckedChanged, Chkshowreal.CheckedChanged, ChkShowLocalCoordinate.CheckedChanged, Chkshowresult.CheckedChanged, ChkShowMesh.CheckedChanged, ChkshowNum.CheckedChanged
        If IsWindowsOk = False Then Return
        EasyDB.StructureKit.GetWindow.ViewSet.ViewSwitch = GetSwitch()
    End Sub
    ''' <summary>
    ''' Starts from the window's current ViewSwitch and applies the checkbox and radio state. It
    ''' records the result in row 0 of ShowSetSwitch and returns it for the caller to assign back to
    ''' ViewSet.ViewSwitch; switches not set here keep their current values. One checkbox drives a
    ''' whole family: ChkshowNum sets all eight number switches, Chkshowload the ten load and
    ''' load-text switches, Chkshowresult the ten result switches, and ChkShowMesh the three mesh
    ''' switches.
    ''' </summary>
    Public Function GetSwitch() As Easy.EsViewSwitch
        Dim theSwitch As Easy.EsViewSwitch
        theSwitch = EasyDB.StructureKit.GetWindow.ViewSet.ViewSwitch
        theSwitch.CoupleNodeNumberSwitch = ChkshowNum.Checked
        theSwitch.NodeNumberSwitch = ChkshowNum.Checked
        theSwitch.MeshNodeNumberSwitch = ChkshowNum.Checked
        theSwitch.BeamNumberSwitch = ChkshowNum.Checked
        theSwitch.EdgeNumberSwitch = ChkshowNum.Checked
        theSwitch.FaceNumberSwitch = ChkshowNum.Checked
        theSwitch.SolidNumberSwitch = ChkshowNum.Checked
        theSwitch.RigidLinkNumberSwitch = ChkshowNum.Checked
        theSwitch.BeamSectionSwitch = False '(截面)
        theSwitch.FaceSectionSwitch = False '(截面)
        ' Model mode draws the shape only; force mode hides the shape and draws faces, beams and
        ' nodes instead.
        If RadModel.Checked Then
            theSwitch.ShapeSwitch = True
            theSwitch.FaceSwitch = False
            theSwitch.BeamSwitch = False
            theSwitch.NodeSwitch = False
        Else
            theSwitch.ShapeSwitch = False
            theSwitch.FaceSwitch = True
            theSwitch.BeamSwitch = True
            theSwitch.NodeSwitch = True
        End If

        theSwitch.NodeLoadSwitch = Chkshowload.Checked
        theSwitch.BeamLoadSwitch = Chkshowload.Checked
        theSwitch.EdgeLoadSwitch = Chkshowload.Checked
        theSwitch.FaceLoadSwitch = Chkshowload.Checked
        theSwitch.SolidLoadSwitch = Chkshowload.Checked

        theSwitch.NodeLoadTextSwitch = Chkshowload.Checked
        theSwitch.BeamLoadTextSwitch = Chkshowload.Checked
        theSwitch.EdgeLoadTextSwitch = Chkshowload.Checked
        theSwitch.FaceLoadTextSwitch = Chkshowload.Checked
        theSwitch.SolidLoadTextSwitch = Chkshowload.Checked

        theSwitch.NodeResultSwitch = Chkshowresult.Checked
        theSwitch.NodeResultTextSwitch = Chkshowresult.Checked
        theSwitch.BeamResultSwitch = Chkshowresult.Checked
        theSwitch.BeamResultTextSwitch = Chkshowresult.Checked
        theSwitch.EdgeResultSwitch = Chkshowresult.Checked
        theSwitch.EdgeResultTextSwitch = Chkshowresult.Checked
        theSwitch.FaceResultSwitch = Chkshowresult.Checked
        theSwitch.FaceResultTextSwitch = Chkshowresult.Checked
        theSwitch.SolidResultSwitch = Chkshowresult.Checked
        theSwitch.SolidResultTextSwitch = Chkshowresult.Checked

        theSwitch.EdgeMeshSwitch = ChkShowMesh.Checked
        theSwitch.FaceMeshSwitch = ChkShowMesh.Checked
        theSwitch.SolidMeshSwitch = ChkShowMesh.Checked



        ' Some columns take a sibling value. BeamNumberSwitch stores MeshNodeNumberSwitch, and the
        ' two mesh-number columns store the face and solid number switches. All of these come from
        ' ChkshowNum, so the stored values agree.
        With EasyDB.StructureKit.GetData.Tables("ShowSetSwitch").Rows(0)
            .Item("NodeNumberSwitch") = theSwitch.NodeNumberSwitch
            .Item("NodeLoadSwitch") = theSwitch.NodeLoadSwitch
            .Item("NodeLoadTextSwitch") = theSwitch.NodeLoadTextSwitch
            .Item("NodeResultSwitch") = theSwitch.NodeResultSwitch
            .Item("NodeResultTextSwitch") = theSwitch.NodeResultTextSwitch
            .Item("BeamNumberSwitch") = theSwitch.MeshNodeNumberSwitch
            .Item("BeamSectionSwitch") = theSwitch.BeamSectionSwitch
            .Item("BeamLoadSwitch") = theSwitch.BeamLoadSwitch
            .Item("BeamLoadTextSwitch") = theSwitch.BeamLoadTextSwitch
            .Item("BeamResultSwitch") = theSwitch.BeamResultSwitch
            .Item("BeamResultTextSwitch") = theSwitch.BeamResultTextSwitch
            .Item("EdgeNumberSwitch") = theSwitch.EdgeNumberSwitch
            .Item("EdgeLoadSwitch") = theSwitch.EdgeLoadSwitch
            .Item("EdgeLoadTextSwitch") = theSwitch.EdgeLoadTextSwitch
            .Item("FaceNumberSwitch") = theSwitch.FaceNumberSwitch
            .Item("FaceSectionSwitch") = theSwitch.FaceSectionSwitch
            .Item("FaceLoadSwitch") = theSwitch.FaceLoadSwitch
            .Item("FaceLoadTextSwitch") = theSwitch.FaceLoadTextSwitch
            .Item("FaceResultSwitch") = theSwitch.FaceResultSwitch
            .Item("FaceResultTextSwitch") = theSwitch.FaceResultTextSwitch
            .Item("FaceMeshSwitch") = theSwitch.FaceMeshSwitch
            .Item("FaceMeshNumberSwitch") = theSwitch.FaceNumberSwitch
            .Item("SolidNumberSwitch") = theSwitch.SolidNumberSwitch
            .Item("SolidLoadSwitch") = theSwitch.SolidLoadSwitch
            .Item("SolidLoadTextSwitch") = theSwitch.SolidLoadTextSwitch
            .Item("SolidResultSwitch") = theSwitch.SolidResultSwitch
            .Item("SolidResultTextSwitch") = theSwitch.SolidResultTextSwitch
            .Item("SolidMeshSwitch") = theSwitch.SolidMeshSwitch
            .Item("SolidMeshNumberSwitch") = theSwitch.SolidNumberSwitch
            .Item("MeshNodeNumberSwitch") = theSwitch.MeshNodeNumberSwitch
        End With
        ' Set after the table write, so the local coordinate switch reaches the window but is not
        ' stored in ShowSetSwitch.
        theSwitch.LocalCoordiateSwitch = ChkShowLocalCoordinate.Checked
        Return theSwitch
    End Function
    ''' <summary>
    ''' Toggles the grid from the window's current GridOn value rather than from the button's own
    ''' Checked state. It then mirrors the result onto both the toolbar button and the menu item and
    ''' stores it in the ShowSet table.
    ''' </summary>
    Private Sub T_grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles T_grid.Click
        If IsWindowsOk = False Then Return
        If EasyDB.StructureKit.GetWindow.ViewSet.GridOn = True Then
            EasyDB.StructureKit.GetWindow.ViewSet.GridOn = False
            T_grid.Checked = False
            m_grid.Checked = False
        Else
            EasyDB.StructureKit.GetWindow.ViewSet.GridOn = True
            T_grid.Checked = True
            m_grid.Checked = True
        End If
        EasyDB.StructureKit.GetData.Tables("ShowSet").Rows(0)("GridOn") = EasyDB.StructureKit.GetWindow.ViewSet.GridOn
    End Sub

    ''' <summary>
    ''' Shared by all result display controls: rewrites the ShowSetResult row and redraws results.
    ''' Every component flag is first cleared, then one beam and one face component are set from
    ''' ComboBox1 and ComboBox2, so the node and solid flags end False here. On Error Resume Next
    ''' skips any failing step, such as a missing column or a combo index past its array, and still
    ''' reaches ShowResult.
    ''' </summary>
    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBar1.Scroll, _
        ComboBox2.SelectedIndexChanged, ComboBox1.SelectedIndexChanged, Radbeammin.CheckedChanged, Cbobeamresultstyle.SelectedIndexChanged, ChkDeformation.CheckedChanged
        On Error Resume Next
        If IsWindowsOk = False Then Exit Sub
        With EasyDB.StructureKit.GetData.Tables("ShowSetResult").Rows(0)
            Dim collNodeResult() As String = {"NodeFx", "NodeFy", "NodeFz", "NodeMx", "NodeMy", "NodeMz"}
            Dim collBeamresult() As String = {"BeamUx", "BeamUy", "BeamUz", "BeamFx", "BeamFy", "BeamFz", "BeamMx", "BeamMy", "BeamMz", "BeamPx", "BeamPy", "BeamPz"}
            Dim collFacereuslt() As String = {"facesxx", "facesyy", "facesxy", "facemxx", "facemyy", "facemxy", "faceqx", "faceqy", "facep", "faceux", "faceuy", "faceuz"}
            Dim collSolidResult() As String = {"solidsxx", "solidsxy", "solidsxz", "solidsyy", "solidsyz", "solidszz"}

            ' With no style chosen (SelectedIndex -1) the style defaults to 2; otherwise the index
            ' itself is stored.
            .Item("beamstyle") = IIf(Cbobeamresultstyle.SelectedIndex = -1, 2, Cbobeamresultstyle.SelectedIndex)
            ' The min radio gives -1 and anything else gives 1, applied to beams, faces and solids
            ' alike.
            .Item("beamMaxmin") = IIf(Radbeammin.Checked = True, -1, 1)
            .Item("faceMaxmin") = IIf(Radbeammin.Checked = True, -1, 1)
            .Item("solidMaxmin") = IIf(Radbeammin.Checked = True, -1, 1)
            .Item("WithDeformation") = ChkDeformation.Checked
            ' Scale is 2 raised to (value - 10): value 10 gives 1, 12 gives 4 and 7 gives 0.125,
            ' so each track bar step doubles or halves it.
            .Item("ResultScale") = Math.Pow(2, TrackBar1.Value - 10)

            For I As Integer = 0 To collNodeResult.Length - 1
                .Item(collNodeResult(I)) = False
            Next
            For I As Integer = 0 To collBeamresult.Length - 1
                .Item(collBeamresult(I)) = False
            Next
            For I As Integer = 0 To collFacereuslt.Length - 1
                .Item(collFacereuslt(I)) = False
            Next
            For I As Integer = 0 To collSolidResult.Length - 1
                .Item(collSolidResult(I)) = False
            Next

            ' Math.Max maps an empty selection (-1) to index 0, so an empty ComboBox1 selects
            ' BeamUx and an empty ComboBox2 selects facesxx.
            .Item(collBeamresult(Math.Max(ComboBox1.SelectedIndex, 0))) = True
            .Item(collFacereuslt(Math.Max(ComboBox2.SelectedIndex, 0))) = True

            ' Redraws from the row just written, so all flags must be set before this call.
            EasyDB.StructureKit.StructureLoadAndResult.ShowResult()

        End With
    End Sub

    ''' <summary>
    ''' Unlike the dialogs above, this one and several later ones are shown without setting
    ''' Mainformshow.
    ''' </summary>
    Private Sub m_viewset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_viewset.Click
        Dim Frm As New FrmViewset
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Setting RadForce.Checked raises RadModeForce_CheckedChanged, which swaps the show-setting
    ''' page and view switches before the output runs.
    ''' </summary>
    Private Sub MRobot_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MRobot.Click
        If RadForce.Checked = False Then RadForce.Checked = True
        EasyDB.StructureKit.StructureOutPut.RobotOuput()
    End Sub

    Private Sub m_steelbarset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_steelbarset.Click
        Dim frm As New FrmSteelBarSet
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the DataSet table viewer defined at the end of this file.
    ''' </summary>
    Private Sub m_DataTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_DataTable.Click
        Dim FRm As New Form1
        FRm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns early while not ready; no further work follows the guard.
    ''' </summary>
    Private Sub CheckShowModel_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckSlope.CheckedChanged, CheckDesignLoad.CheckedChanged
        If IsWindowsOk = False Then Return
    End Sub

    Private Sub T_ComputerSet_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub T_BasicParameters_Click(ByVal sender As Object, ByVal e As EventArgs) Handles T_BasicParameters.Click
        Dim Frm As New FrmBasicParameter
        Frm.Mainformshow = Me
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Not bound by a Handles clause. Builds soil layer shapes for the first GroyneParameter row
    ''' only, since Exit For ends the outer loop after one pass; with no rows, nothing is drawn.
    ''' That row's soil DEM parameters get a 10 by 10 mesh spacing and layer meshes are generated
    ''' from them. Each layer becomes one Easy.EsShape of its triangles, which is added to the
    ''' window.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)

        For Each J In EasyDB.StructureKit.GetData.Tables("GroyneParameter").Rows
            Dim SoilDEMParameter As Easy.EasyTool.EsTLSoilDEMParameter = EasyDB.GetSoilDEMParameter(EasyDB.StructureKit.GetData, J("GroyneID"))
            SoilDEMParameter.MeshDLx = 10.0
            SoilDEMParameter.MeshDLy = 10.0
            Dim LayerMeshs As List(Of Easy.EasyTool.EsTLLayerMesh) = EasyDB.GetSoilLayerMesh(EasyDB.StructureKit.GetData, SoilDEMParameter)
            Dim collBPObject As List(Of Easy.EasyTool.EsTLBPShape) = Easy.EasyTool.EsTLSoilGeometryKit.GenSoilBPObjectByTriPrismAndMerge(LayerMeshs)
            Dim ii As Integer = 0
            For Each K In collBPObject
                If K.IsNull Then ii = 0
            Next

            For Each L As Easy.EasyTool.EsTLLayerMesh In LayerMeshs
                Dim Shapt As New Easy.EsShape
                ' Shape IDs and colours follow ii. The first layer gets ID 1 and colour components
                ' (0.6, 0.5, 0.2, 0), and the third gets ID 3 and (0.6, 0.3, 0.6, 0), so each
                ' layer shifts in colour.
                ii = ii + 1
                Shapt.ID = ii
                Shapt.Color = New Easy.EsColor(0.6, 0.6 - 0.1 * ii, 0.2 * ii, 0)
                Shapt.FontSize = 14.0
                For Each Tri In L.LayerMeshs
                    ' Each triangle is copied point by point from its vertices P1, P2 and P3 into
                    ' an Easy.EsTri.
                    Shapt.Tris.Add(New Easy.EsTri(Tri.P1.x, Tri.P1.y, Tri.P1.z, Tri.P2.x, Tri.P2.y, Tri.P2.z, Tri.P3.x, Tri.P3.y, Tri.P3.z))
                Next
                EasyDB.StructureKit.GetWindow.Shapes.AddNew(Shapt)
            Next


            Exit For
        Next
    End Sub


    Private Sub M_Content_Click(ByVal sender As Object, ByVal e As EventArgs) Handles M_Content.Click
        ' Looks for the help file in the application's startup folder and opens it at a fixed
        ' topic page.
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "软件简介.htm")
    End Sub

    Private Sub T_WindowsZoomAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles T_WindowsZoomAll.Click
        EasyDB.StructureKit.ViewAll()
    End Sub

    Private Sub m_SoilParameter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_SoilParameter.Click
        Dim FRm As New FormSoilLayerParameterInput
        FRm.ShowDialog()
    End Sub

    Private Sub m_BucketParametrer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_BucketParametrer.Click
        Dim FRm As New FormBucketInput
        FRm.ShowDialog()
    End Sub

    Private Sub m_BucketArrayResult_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_BucketArrayResult.Click
        Dim Frm As New FormBucketArryResult
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Steps are 1-based in the window: index 0 selects step 1, and a cleared selection (-1) gives
    ''' 0.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If IsWindowsOk = False Then Return
        EasyDB.StructureKit.GetWindow.ViewSet.CurrentStep = ComboBox3.SelectedIndex + 1
    End Sub

    ''' <summary>
    ''' Filters the display to one group of faces. ShowAll first undoes any earlier filter, so index
    ''' 0 leaves everything visible. An index n above 0 uses filter n-1, selects the Face table rows
    ''' it matches by ID and hides every unselected object; for example, index 1 shows faces with
    ''' GroupID 7, 8, 15 or 16. There are seven filters, so valid indices run from 0 to 7.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        If Me.IsWindowsOk = False Then Return

        EasyDB.StructureKit.GetWindow.Shapes.ShowAll()
        If ComboBox4.SelectedIndex > 0 Then
            EasyDB.StructureKit.GetWindow.Shapes.UnSelectAllObject()
            Dim SelectedObject As New Easy.EsSelectedObject
            ' Each string is a DataTable.Select filter expression on the GroupID column.
            Dim strsql As String() = {"GroupID=7 or GroupID=8 or GroupID=15 or GroupID=16", _
                                      "GroupID=4 or GroupID=5", _
                                      "GroupID=17 or GroupID=18", _
                                      "GroupID=1 or GroupID=9", _
                                      "GroupID=12 or GroupID=13", _
                                      "GroupID=21", _
                                      "GroupID=20"}
            For Each J As DataRow In EasyDB.StructureKit.GetData.Tables("Face").Select(strsql(ComboBox4.SelectedIndex - 1))
                SelectedObject.Faces.Add(CInt(J("ID")))
            Next
            EasyDB.StructureKit.GetWindow.SelectShape.SelectObject(SelectedObject, 1)
            EasyDB.StructureKit.GetWindow.Shapes.HideAllUnSelectedObject()
        End If

        ' Repaints SplitContainer1.Panel2 after the visibility change.
        SplitContainer1.Panel2.Refresh()
    End Sub

    Private Sub T_TDL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles T_TDL.Click, Tool_TDL.Click
        Dim FRm As New Frm_ToolTowingForce
        FRm.ShowDialog()
    End Sub

    Private Sub T_WorkingSet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles T_WorkingSet.Click
        Dim Frm As New FormWorkParameterInput
        Frm.ShowDialog()
    End Sub
End Class

''' <summary>
''' Describes one entry of the command tree: its key and display text, its integer fields
''' contraction, spread and MotherIndex, and what a click does. The first constructor makes a form
''' entry (IsShowForm True, Form the type to create, SelectIndex -1 meaning create directly). The
''' second makes a command entry (IsShowForm False) that runs MyCmd.
''' </summary>
Class TreeNodeform
    Public NodeKey As String
    Public ShowText As String
    Public contraction As Integer
    Public MotherIndex As Integer
    Public spread As Integer
    Public Form As System.Type
    Public IsMatherNode As Boolean
    Public IsShowForm As Boolean
    Public MyCmd As Command
    Public MyCmd1 As Command1
    Public SelectIndex As Integer
    ''' <summary>
    ''' Form entry. If Form is left as Nothing, CreateInstance fails in Command_tree_Click, and On
    ''' Error Resume Next skips that error there.
    ''' </summary>
    Public Sub New(ByVal NodeKey As String, _
                   ByVal ShowText As String, _
                   ByVal contraction As Integer, _
                   ByVal spread As Integer, _
                   Optional ByVal IsMatherNode As Boolean = False, _
                   Optional ByVal Form As System.Type = Nothing, _
                   Optional ByVal MotherIndex As Integer = 0, _
                   Optional ByVal SelectIndex As Integer = -1)
        Me.NodeKey = NodeKey
        Me.ShowText = ShowText
        Me.Form = Form
        Me.contraction = contraction
        Me.spread = spread
        Me.IsMatherNode = IsMatherNode
        Me.MotherIndex = MotherIndex
        Me.IsShowForm = True
        Me.SelectIndex = SelectIndex
    End Sub
    ''' <summary>
    ''' Command entry. IsMatherNode is set to False and SelectIndex keeps its default of 0, which
    ''' Command_tree_Click never reads because it checks SelectIndex only for form entries.
    ''' </summary>
    Public Sub New(ByVal NodeKey As String, _
                   ByVal ShowText As String, _
                   ByVal contraction As Integer, _
                   ByVal spread As Integer, _
                   ByVal theCmd As Command, _
                   ByVal MotherIndex As Integer)
        Me.NodeKey = NodeKey
        Me.ShowText = ShowText
        Me.Form = Form
        Me.contraction = contraction
        Me.spread = spread
        Me.IsMatherNode = False
        Me.MotherIndex = MotherIndex
        MyCmd = theCmd
        Me.IsShowForm = False

    End Sub

    ''' <summary>
    ''' Signature of a tree command: no arguments and no result, invoked directly by
    ''' Command_tree_Click.
    ''' </summary>
    Public Delegate Sub Command()
    Public Delegate Sub Command1(ByVal sender As Object, ByVal e As EventArgs)

End Class

''' <summary>
''' 数据表查看: shows the kit DataSet's tables, the one chosen in the list at a time.
''' </summary>
Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Field initializers run before the constructor body, so both controls exist and the
    ''' WithEvents handler is attached by the time New fills and selects the list.
    ''' </summary>
    Friend WithEvents TableList As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents TableGrid As New DataGridView With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "数据表查看"
        Size = New Size(800, 600)
        ' The grid is added before the list; the list, added later, docks to the top first, and
        ' the grid fills the remaining space.
        Controls.Add(TableGrid)
        Controls.Add(TableList)
        ' Lists every table name in DataSet order; an empty DataSet leaves both the list and the
        ' grid empty.
        For Each dt As DataTable In EasyDB.StructureKit.GetData().Tables
            TableList.Items.Add(dt.TableName)
        Next
        ' Setting SelectedIndex raises SelectedIndexChanged, which binds the first table straight
        ' away.
        If TableList.Items.Count > 0 Then TableList.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Binds the grid to the table looked up by the selected name; the DropDownList style means
    ''' that name always comes from the list.
    ''' </summary>
    Private Sub TableList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TableList.SelectedIndexChanged
        TableGrid.DataSource = EasyDB.StructureKit.GetData().Tables(CStr(TableList.SelectedItem))
    End Sub
End Class
