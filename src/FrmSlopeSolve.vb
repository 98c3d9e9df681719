Option Compare Text
Imports Easy.Slope
Imports Easy
Imports Easy.Math

Public Class FrmSlopeSolve
    ''' <summary>
    ''' Filled in ShowData (run from Load) and read or written by nearly every other method, so it
    ''' must be set before any button handler runs.
    ''' </summary>
    Private mydataset As DataSet
    ''' <summary>
    ''' Created in ShowData; SolveSlope uses it to build solver parameters from the tables and to
    ''' write each result back into them.
    ''' </summary>
    Private mySolpeSolve As SolpeSolve
    ''' <summary>
    ''' Must be assigned by whoever opens the form, because FormClosing and ComputeParameter call
    ''' its tree methods without a null check.
    ''' </summary>
    Public Mainformshow As MainForm

    ''' <summary>
    ''' Closing goes through FrmSlopeSolve_FormClosing, so the same recompute-and-clear steps run as
    ''' for the OK button.
    ''' </summary>
    Private Sub ButUP_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' ComputeParameter runs first because it needs mydataset's area and combination rows; only
    ''' then are the grids emptied and the main form's tree rebuilt.
    ''' </summary>
    Private Sub FrmSlopeSolve_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Call ComputeParameter()
        Dbtable_DesignLoadCombination.Clear()
        Dbtable_GroundLine.Clear()
        Dbtable_Area.Clear()
        Dbtable_Node.Clear()
        Call Mainformshow.Command_tree_Ini()
    End Sub

    ''' <summary>
    ''' All data shown on the form comes from ShowData, including the selected sliding-face type,
    ''' whose change event then adjusts the visible inputs.
    ''' </summary>
    Private Sub FrmSlopeSolve_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ShowData()
    End Sub


    ''' <summary>
    ''' Index 0 (arc surface) hides the angle-step input and sets its text to 0, so SaveData stores
    ''' DTheta = 0; index 1 (compound surface) shows it. The stored SlideFaceType is this index plus
    ''' one.
    ''' </summary>
    Private Sub CBOSlideFaceType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBOSlideFaceType.SelectedIndexChanged
        Select Case CBOSlideFaceType.SelectedIndex
            Case 0 '圆弧滑面
                Me.Pichm.Image = Me.Pic00.Image
                Me.PICZDHMJS.Image = Me.Pic00.Image
                Me.TXTDSlope.Visible = False
                Me.LabZX.Visible = False
                Me.Label2.Visible = False
                Me.TXTDtheta.Visible = False
                Me.TXTDtheta.Enabled = True
                ' Because the angle-step box is hidden in this case, resetting it here keeps an
                ' old compound-surface value from being saved with an arc surface.
                Me.TXTDtheta.Text = 0
                Me.Label3.Visible = True
                Me.Label8.Visible = True
                Me.TXTDR.Visible = True
                Me.TXTDxy.Visible = True
            Case 1 '复合滑面
                Me.Pichm.Image = Me.Pic01.Image
                Me.PICZDHMJS.Image = Me.Pic01.Image
                Me.TXTDSlope.Visible = False
                Me.LabZX.Visible = False
                Me.Label2.Visible = True
                Me.Label3.Visible = True
                Me.Label8.Visible = True
                Me.TXTDR.Visible = True
                Me.TXTDxy.Visible = True
                Me.TXTDtheta.Visible = True
                Me.TXTDtheta.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' With On Error Resume Next, a failure while saving or redrawing does not stop the form from
    ''' closing.
    ''' </summary>
    Private Sub ButOk_Click(sender As Object, e As EventArgs) Handles ButOk.Click
        On Error Resume Next
        Call SaveData()
        Call EasyDB.RedrawAllShape()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the controls into row 0 of SlopeParameter. Val turns text into a number by reading
    ''' leading digits, so "2.5m" stores 2.5 and "abc" stores 0. Errors are skipped line by line, so
    ''' one bad column does not stop the others.
    ''' </summary>
    Public Sub SaveData()
        On Error Resume Next
        ' Commits edits made in the combination grid before the parameter row is changed.
        mydataset.Tables("SlopeLoadCombination").AcceptChanges()
        mydataset.Tables("SlopeParameter").Rows(0).Item("B") = Val(TXTB.Text)
        mydataset.Tables("SlopeParameter").Rows(0).Item("PileCoeff") = Val(txtPileCoeff.Text)
        mydataset.Tables("SlopeParameter").Rows(0).Item("PileExcessL") = Val(TxtPileExcessL.Text)
        mydataset.Tables("SlopeParameter").Rows(0).Item("Method") = CboMethod.SelectedIndex
        ' Stored 1-based; ShowData subtracts 1 when restoring the combo box.
        mydataset.Tables("SlopeParameter").Rows(0).Item("SlideFaceType") = CBOSlideFaceType.SelectedIndex + 1
        mydataset.Tables("SlopeParameter").Rows(0).Item("WithPile") = chkPile.Checked

        mydataset.Tables("SlopeParameter").Rows(0).Item("DR") = Val(TXTDR.Text)
        mydataset.Tables("SlopeParameter").Rows(0).Item("Dxy") = Val(TXTDxy.Text)
        mydataset.Tables("SlopeParameter").Rows(0).Item("DTheta") = Val(TXTDtheta.Text)
        mydataset.Tables("SlopeParameter").Rows(0).Item("ControPointx") = Val(txtControPointx.Text)
        mydataset.Tables("SlopeParameter").Rows(0).Item("ControPointy") = Val(txtControPointy.Text)

        ' Marks every table as unchanged, so later RejectChanges calls would not undo these
        ' values.
        mydataset.AcceptChanges()
    End Sub
    '显示快捷功能数据
    Public Sub ShowData()
        ' Errors are skipped, so a missing table or column leaves the matching grid or control
        ' unfilled instead of stopping the load.
        On Error Resume Next
        mydataset = EasyDB.StructureKit.GetData()
        mySolpeSolve = New SolpeSolve

        ' Each of the four load columns of the combination grid joins to its own copy of the load
        ' list, so the copies are emptied and refilled on every load.
        mydataset.Tables("DesignTempLoad1").Clear()
        mydataset.Tables("DesignTempLoad2").Clear()
        mydataset.Tables("DesignTempLoad3").Clear()
        mydataset.Tables("DesignTempLoad4").Clear()

        Dim b As DataRow
        ' Takes loads with LoadType 8 and ID below 200, plus ID 0, ordered by ID, and copies each
        ' into all four temp tables; the ID 0 row lets a combination whose unused slots hold 0
        ' still match in the grid join.
        For Each row As DataRow In mydataset.Tables("DesignLoad").Select("(LoadType=8 and ID<200) or ID=0", "ID")
            For k = 1 To 4
                b = mydataset.Tables("DesignTempLoad" & k).Rows.Add()
                b.Item("ID") = row.Item("ID")
                b.Item("name") = row.Item("name")
            Next
        Next

        ' The node grid shows ID, x and y, with y under a z heading; sizes are multiplied by
        ' MonitorScale so they grow with the display scaling.
        Dbtable_Node.Table("SlopeNode.ID AS [编号],SlopeNode.x AS [坐标x(m)],SlopeNode.y AS [坐标z(m)]", "", "", "SlopeNode.ID", "") = mydataset.Tables("SlopeNode")
        Dbtable_Node.RowHeadersWidth = 35 * MonitorScale
        Dbtable_Node.ColumnHeadersHeight = 45 * MonitorScale
        Dbtable_Node.ColWidth(0) = 20 * MonitorScale

        ' New area rows default to soil 1, so the join to SoilParameter finds a row before the
        ' user picks a soil.
        mydataset.Tables("SlopeArea").Columns("SoilID").DefaultValue = 1

        Dbtable_Area.Database = mydataset
        Dbtable_Area.Table("SlopeArea.ID AS [编号],SoilParameter.Name AS [土层名称],SlopeArea.Area AS [区域点编号]", "SoilParameter", "SoilParameter.ID=SlopeArea.SoilID", "SlopeArea.ID", "") = mydataset.Tables("SlopeArea")
        Dbtable_Area.RowHeadersWidth = 35 * MonitorScale
        Dbtable_Area.ColumnHeadersHeight = 45 * MonitorScale
        Dbtable_Area.ColWidth(0) = 20 * MonitorScale
        Dbtable_Area.ColWidth(1) = 120 * MonitorScale
        Dbtable_Area.ColWidth(2) = 120 * MonitorScale

        Dbtable_GroundLine.Database = mydataset
        Dbtable_GroundLine.Table("SlopeGroundLine.ID AS [编号],SlopeGroundLine.NodeID AS [节点编号]", "", "", "ID", "") = mydataset.Tables("SlopeGroundLine")
        Dbtable_GroundLine.RowHeadersWidth = 35 * MonitorScale
        Dbtable_GroundLine.ColumnHeadersHeight = 45 * MonitorScale
        Dbtable_GroundLine.ColWidth(0) = 20 * MonitorScale

        Dbtable_DesignLoadCombination.Database = mydataset
        ' The combination grid joins OK1 for the seismic flag, WaterLevel for the level name and
        ' DesignTempLoad1–4 for the four load slots; each condition matches one column of
        ' SlopeLoadCombination.
        Dbtable_DesignLoadCombination.Table("SlopeLoadCombination.CombinationID AS [编号],WaterLevel.Name AS [水位],OK1.Name As [是否为地震状况],DesignTempLoad1.Name AS [荷载1],DesignTempLoad2.Name AS [荷载2],DesignTempLoad3.Name AS [荷载3],DesignTempLoad4.Name AS [荷载4]", "OK1,WaterLevel,DesignTempLoad1,DesignTempLoad2,DesignTempLoad3,DesignTempLoad4", "OK1.OK=SlopeLoadCombination.IsSeismic and SlopeLoadCombination.WaterLevel=WaterLevel.ID and SlopeLoadCombination.LoadID1=DesignTempLoad1.ID and SlopeLoadCombination.LoadID2=DesignTempLoad2.ID and SlopeLoadCombination.LoadID3=DesignTempLoad3.ID and SlopeLoadCombination.LoadID4=DesignTempLoad4.ID", "CombinationID", "") = mydataset.Tables("SlopeLoadCombination")
        Dbtable_DesignLoadCombination.RowHeadersWidth = 15 * MonitorScale
        Dbtable_DesignLoadCombination.ColumnHeadersHeight = 45 * MonitorScale
        Dbtable_DesignLoadCombination.ColWidth(0) = 30 * MonitorScale
        Dbtable_DesignLoadCombination.ColWidth(1) = 100 * MonitorScale
        Dbtable_DesignLoadCombination.ColWidth(2) = 100 * MonitorScale
        Dbtable_DesignLoadCombination.ColWidth(3) = 100 * MonitorScale
        Dbtable_DesignLoadCombination.ColWidth(4) = 100 * MonitorScale
        Dbtable_DesignLoadCombination.ColWidth(5) = 100 * MonitorScale

        '显示参数
        txtControPointx.Text = mydataset.Tables("SlopeParameter").Rows(0).Item("ControPointx")
        ' Values go from row 0 of SlopeParameter into the controls, so the table must already hold
        ' that row.
        txtControPointy.Text = mydataset.Tables("SlopeParameter").Rows(0).Item("ControPointy")
        TXTB.Text = mydataset.Tables("SlopeParameter").Rows(0).Item("B")
        txtPileCoeff.Text = mydataset.Tables("SlopeParameter").Rows(0).Item("PileCoeff")
        TxtPileExcessL.Text = mydataset.Tables("SlopeParameter").Rows(0).Item("PileExcessL")
        CboMethod.SelectedIndex = mydataset.Tables("SlopeParameter").Rows(0).Item("Method")
        ' Setting SelectedIndex raises CBOSlideFaceType_SelectedIndexChanged, which swaps images
        ' and may reset the angle-step box to 0.
        CBOSlideFaceType.SelectedIndex = mydataset.Tables("SlopeParameter").Rows(0).Item("SlideFaceType") - 1
        chkPile.Checked = mydataset.Tables("SlopeParameter").Rows(0).Item("WithPile")

        TXTDR.Text = mydataset.Tables("SlopeParameter").Rows(0).Item("DR")
        TXTDxy.Text = mydataset.Tables("SlopeParameter").Rows(0).Item("Dxy")
        ' Read after the combo box, so the stored value replaces the reset done by its change
        ' event.
        TXTDtheta.Text = mydataset.Tables("SlopeParameter").Rows(0).Item("Dtheta")
    End Sub
    '计算每个区域的孤心坐标
    Public Sub ComputeAreaX0Y0()
        ' For each SlopeArea row, turns its comma list of node IDs into coordinates and stores in
        ' X0 and Y0 the two values EsTLGeometry.ComputeArea returns through its by-reference
        ' arguments.
        Dim mystr() As String
        Dim x, y, area, x0, y0 As Double
        Dim mylist As New List(Of EasyTool.EsTLPoint2D)
        For i = 0 To mydataset.Tables("SlopeArea").Rows.Count - 1
            ' An Area value such as "3,7,12" gives three points taken from SlopeNode rows with IDs
            ' 3, 7 and 12, in that order.
            mystr = Split(mydataset.Tables("SlopeArea").Rows(i).Item("Area"), ",")
            mylist = New List(Of EasyTool.EsTLPoint2D)
            For t = 0 To UBound(mystr)
                ' Select(...)(0) takes the first node with that ID; there is no error handler
                ' here, so an ID with no node row throws to the caller.
                x = mydataset.Tables("SlopeNode").Select("ID=" & Val(mystr(t)))(0).Item("X")
                y = mydataset.Tables("SlopeNode").Select("ID=" & Val(mystr(t)))(0).Item("y")
                mylist.Add(New EasyTool.EsTLPoint2D(0, x, y))
            Next
            area = 0.0
            x0 = 0.0
            y0 = 0.0
            area = EasyTool.EsTLGeometry.ComputeArea(mylist, x0, y0)
            mydataset.Tables("SlopeArea").Rows(i).Item("X0") = x0
            mydataset.Tables("SlopeArea").Rows(i).Item("Y0") = y0
        Next
    End Sub


    ''' <summary>
    ''' Saves the controls, disables the button until RunWorkerCompleted, marks the data changed and
    ''' backs it up, then starts SolveSlope on the worker thread.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles cmdCumputing.Click
        '这本地先求解，然后显示
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        '保存参数
        Call SaveData()
        cmdCumputing.Enabled = False
        ' Setting the changed flag before BackupData makes the backup include the parameters
        ' SaveData just wrote.
        EasyDB.StructureKit.StructureData.DataSetIsChanged = True
        EasyDB.StructureKit.StructureData.BackupData()
        '传递参数到求解模块求解
        BackgroundWorker1.WorkerReportsProgress = True
        ' Cancellation must be enabled here or CMDSTOP's CancelAsync would throw.
        BackgroundWorker1.WorkerSupportsCancellation = True
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread; SolveSlope reads and writes mydataset from there while the form
    ''' stays responsive.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Call SolveSlope(BackgroundWorker1, e)
    End Sub
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        ' Runs on the UI thread; UserState must be numeric, and it is shown rounded to 2 decimals,
        ' e.g. 1.23456 shows as 1.23.
        TXTSafeCoeff.Text = Math.Round(e.UserState, 2)
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Error is set when SolveSlope rethrows the last error it collected; otherwise the success
        ' message is shown.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "边坡计算")
        Else
            MsgBox("计算完毕", MsgBoxStyle.OkOnly, "边坡计算完毕")
        End If
        ProgressBar1.Visible = False
        cmdCumputing.Enabled = True
        ' Redraw and backup run after every run, success or not, so drawings and the backup
        ' reflect whatever results were written.
        Call EasyDB.RedrawAllShape()
        Call EasyDB.StructureKit.StructureData.BackupData()
    End Sub

    ''' <summary>
    ''' For each combination in CombinationID order it lists the nonzero load IDs, sets the seismic
    ''' flag, fills load and water parameters, asks the solver for results and writes each surface
    ''' into the arc or compound table plus its belts. One parameter object is reused for all
    ''' combinations, with the base part filled once before the loop.
    ''' </summary>
    Public Sub SolveSlope(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        On Error Resume Next
        Dim mySlpoeSolver As New EsSLSolver
        Dim idlist As New List(Of Integer)
        Dim mySolveParameter As New EsSLSlopSolveParameter
        Dim myresult As New EsSLSlopeSolveResult
        ' The three result tables are emptied first, so after a run they hold only this run's
        ' rows.
        Dim dtararesult As DataTable = mydataset.Tables("ArcFaceResult")
        Dim dtcompoundResult As DataTable = mydataset.Tables("CompoundArcFaceResult")
        Dim dtbeltresult As DataTable = mydataset.Tables("SoilBeltResult")

        Call mySolpeSolve.GetSolveBaseParameter(mySolveParameter)
        dtararesult.Clear()
        dtcompoundResult.Clear()
        dtbeltresult.Clear()

        mySlpoeSolver.e = e
        mySlpoeSolver.worker = worker

        ' Commits grid edits so the Select below sees the current combinations.
        mydataset.Tables("SlopeLoadCombination").AcceptChanges()
        Dim i As Integer
        For Each row As DataRow In mydataset.Tables("SlopeLoadCombination").Select("", "CombinationID")
            idlist.Clear()
            For i = 1 To 4
                ' A slot holding 0 is empty: LoadID1 = 5, LoadID2 = 0, LoadID3 = 9, LoadID4 = 0
                ' gives idlist {5, 9}.
                If row.Item("LoadID" & i) <> 0 Then
                    idlist.Add(row.Item("LoadID" & i))
                End If
            Next
            mySolveParameter.BaseParameter.EarthQuakeParameter.IsEarthQuake = row.Item("IsSeismic")
            Call mySolpeSolve.GetLoadParameter(idlist, mySolveParameter)
            Call mySolpeSolve.GetWaterParameter(row.Item("WaterLevel"), mySolveParameter)
            ' A fresh result object per combination keeps surfaces from one combination out of the
            ' next.
            myresult = New EsSLSlopeSolveResult
            mySlpoeSolver.GetResult(mySolveParameter, myresult)
            For Each surfaceresult In myresult.SurfaceResults
                ' The result's SurfaceType chooses the target table for every surface in it; a
                ' type other than the two listed writes no surface row but still writes belt rows
                ' below.
                Select Case myresult.SurfaceType
                    Case EsSLSlidingSurfaceType.ArcSurface
                        Dim arow As DataRow = dtararesult.NewRow
                        Call mySolpeSolve.WriteArcResult(row.Item("CombinationID"), arow, CType(surfaceresult, EsSLSlopeArcResult))
                        Call dtararesult.Rows.Add(arow)
                    Case EsSLSlidingSurfaceType.CompoundArcSurface
                        Dim arow As DataRow = dtcompoundResult.NewRow
                        Call mySolpeSolve.WriteArcLineResult(row.Item("CombinationID"), arow, CType(surfaceresult, EsSLSlopeArcLineResult))
                        Call dtcompoundResult.Rows.Add(arow)
                End Select
                ' Belts are written for every surface, tagged with the combination ID, whatever
                ' the surface type.
                Call mySolpeSolve.WriteBeltResult(row.Item("CombinationID"), dtbeltresult, surfaceresult.Belts)
            Next
        Next
        ' On Error Resume Next lets the loop keep going past failures while Err keeps the last
        ' one; rethrowing it after On Error GoTo 0 lets the BackgroundWorker report it in
        ' RunWorkerCompleted as e.Error.
        If Err.Number <> 0 Then
            Dim solveError As Exception = Err.GetException()
            On Error GoTo 0
            Throw solveError
        End If

    End Sub

    Private Sub CMDSTOP_Click(sender As Object, e As EventArgs) Handles CMDSTOP.Click
        On Error Resume Next
        ' CancelAsync only sets CancellationPending; the solver must check it for the run to stop.
        BackgroundWorker1.CancelAsync()
        ' Just after CancelAsync the worker is normally still busy, so the button stays disabled
        ' until RunWorkerCompleted enables it.
        cmdCumputing.Enabled = Not BackgroundWorker1.IsBusy
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Call Mainformshow.Expand_node_Of_Loads()
    End Sub


    '由Solver运行过程的几处地方拷贝得到。
    '自动生成土区，边坡线，节点，GroundLine
    Public Sub AutoCreateSoilArea()
        On Error Resume Next
        ' Arrays are 1-based with room for 1000 points and segments: Xz(k,1..2) holds point k's
        ' coordinates, IJK(i,1..2) holds segment i's endpoint indices, and column 3 of each starts
        ' at zero for the counters set by later helpers. N_XZ counts points and i counts segments.
        Dim Xz(1000, 4) As Double, IJK(1000, 4) As Integer 'xz为节点坐标，ijk记录区域包含的节点编号
        Dim IORD(1000) As Integer, IjK_Line(1000) As Integer 'IORD用来记录轮廓点的连线顺序序号
        Dim N_XZ, N_IOrd As Integer, N_Soil_Area As Integer, N_Line_Nbrj_Line As Integer
        Dim Soil_Area(1000) As String
        ' Gound_Line_XZ is a 3-point polygon for the fill zone, Wall_XZ copies the wall outline,
        ' and Front_Line and BACK_Line are 4-point polygons for the prism and suppression layer;
        ' all are used only for soil assignment at the end.
        Dim Gound_Line_XZ(10, 2) As Double
        Dim Wall_XZ(100, 2) As Double
        Dim Front_Line(10, 2) As Double, BACK_Line(10, 2) As Double
        Dim row As DataRow
        N_XZ = 0
        N_IOrd = 0

        '边坡线
        row = mydataset.Tables("WallCommon").Rows(0)
        ' z1, z2 and z3 are the structure's front, top and bottom levels and x1, x2 its top and
        ' bottom x positions, all taken from row 0 of WallCommon.
        Dim z1, z2, z3, x1, x2 As Double
        z1 = row("StructureFrontUpLevel")
        z2 = row("StructureUpLevel")
        z3 = row("StructureDownLevel")
        x1 = row("StructureUpx")
        x2 = row("StructureDownx")

        ' The control point is set to (x2, z3); SaveData later stores these boxes as ControPointx
        ' and ControPointy.
        txtControPointx.Text = x2
        txtControPointy.Text = z3
        '土层区域
        row = mydataset.Tables("FillSoil").Rows(0)
        '轮廓点
        N_XZ = 0
        N_IOrd = 0
        Dim Front_Line_N, i As Integer, Back_Line_N As Integer
        Front_Line_N = 0
        Back_Line_N = 0
        Dim n As Integer, a As Double, Line_Point_Id As Integer
        ' n is the number of outline points, used to join the last outline point back to the
        ' first.
        n = mydataset.Tables("RegionPoint").Rows.Count
        i = 0
        ' Each RegionPoint row becomes a point and a segment to the next point, and the last one
        ' links back to point 1, closing the outline: 4 rows give segments 1-2, 2-3, 3-4 and 4-1.
        ' This relies on N_XZ starting at 0.
        For Each row In mydataset.Tables("RegionPoint").Rows
            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = row("x")
            Xz(N_XZ, 2) = row("y")

            Wall_XZ(N_XZ, 1) = row("x")
            Wall_XZ(N_XZ, 2) = row("y")

            i = i + 1
            IJK(i, 1) = N_XZ
            If n = N_XZ Then
                IJK(i, 2) = 1
            Else
                IJK(i, 2) = N_XZ + 1
            End If
        Next
        ' Line_Point_Id keeps the outline's point count as the size of the Wall_XZ polygon.
        Line_Point_Id = N_XZ

        row = mydataset.Tables("FillSoil").Rows(0)

        a = row("PrismUpLevel") - z3
        Dim WallSoilID, PrismSoilID, FillSoilID, FrontSuppressionLayerSoilID As Integer
        WallSoilID = row("WallSoilID")
        PrismSoilID = row("PrismSoilID")
        FillSoilID = row("FillSoilID")
        FrontSuppressionLayerSoilID = row("FrontSuppressionLayerSoilID")

        ' Adds the dig line from (x2, z3) rising to level z2 with slope DigGradient: x2 = 10, z3 =
        ' 0, z2 = 5, DigGradient = 0.5 gives (10, 0) to (12.5, 5).
        i = i + 1
        IJK(i, 1) = N_XZ + 1
        IJK(i, 2) = N_XZ + 2

        N_XZ = N_XZ + 1
        Xz(N_XZ, 1) = x2
        Xz(N_XZ, 2) = z3
        N_XZ = N_XZ + 1
        a = z2 - z3
        Xz(N_XZ, 1) = x2 + a * row("DigGradient")
        Xz(N_XZ, 2) = z3 + a
        Dim FillSoilLine_N As Integer
        FillSoilLine_N = 3
        ' The fill-zone triangle has corners (x1, z2+GroundDh), (x1, z3) and (x1 +
        ' (z2+GroundDh−z3)·DigGradient, z2+GroundDh): x1 = 3, z2 = 5, GroundDh = 1, z3 = 0,
        ' DigGradient = 0.5 gives (3, 6), (3, 0), (6, 6).
        Gound_Line_XZ(1, 1) = x1
        Gound_Line_XZ(1, 2) = z2 + row("GroundDh")
        Gound_Line_XZ(2, 1) = x1
        Gound_Line_XZ(2, 2) = z3
        Gound_Line_XZ(3, 1) = x1 + (z2 + row("GroundDh") - z3) * row("DigGradient")
        Gound_Line_XZ(3, 2) = z2 + row("GroundDh")

        ' The prism adds three points joined by two segments; a still equals z2 − z3 from the dig
        ' line, so the lowest prism point is (Prismx + a·PrismGradient, PrismUpLevel − a).
        ' Front_Line takes those three points plus (x1, z3) as a fourth corner.
        If row("UsePrism") Then

            i = i + 1
            IJK(i, 1) = N_XZ + 1
            IJK(i, 2) = N_XZ + 2
            i = i + 1
            IJK(i, 1) = N_XZ + 2
            IJK(i, 2) = N_XZ + 3

            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = row("Prismx") + a * row("PrismGradient")
            Xz(N_XZ, 2) = row("PrismUpLevel") - a
            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = row("Prismx")
            Xz(N_XZ, 2) = row("PrismUpLevel")
            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = x1
            Xz(N_XZ, 2) = row("PrismUpLevel")
            Front_Line_N = 4

            Front_Line(1, 1) = Xz(N_XZ - 2, 1)
            Front_Line(1, 2) = Xz(N_XZ - 2, 2)
            Front_Line(2, 1) = Xz(N_XZ - 1, 1)
            Front_Line(2, 2) = Xz(N_XZ - 1, 2)
            Front_Line(3, 1) = Xz(N_XZ, 1)
            Front_Line(3, 2) = Xz(N_XZ, 2)
            Front_Line(4, 1) = x1
            Front_Line(4, 2) = z3
        End If

        ' The suppression layer adds (−L2, z1), (−L1, z1+DH) and (0, z1+DH) joined by two
        ' segments; BACK_Line closes them with (0, z1) as a fourth corner.
        If row("UseFrontSuppressionLayer") Then
            '增加抗滑层区域
            i = i + 1
            IJK(i, 1) = N_XZ + 1
            IJK(i, 2) = N_XZ + 2
            i = i + 1
            IJK(i, 1) = N_XZ + 2
            IJK(i, 2) = N_XZ + 3
            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = -row("FrontSuppressionLayerL2")
            Xz(N_XZ, 2) = z1
            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = -row("FrontSuppressionLayerL1")
            Xz(N_XZ, 2) = z1 + row("FrontSuppressionLayerDH")
            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = 0
            Xz(N_XZ, 2) = z1 + row("FrontSuppressionLayerDH")
            Back_Line_N = 4
            BACK_Line(1, 1) = Xz(N_XZ - 2, 1)
            BACK_Line(1, 2) = Xz(N_XZ - 2, 2)
            BACK_Line(2, 1) = Xz(N_XZ - 1, 1)
            BACK_Line(2, 2) = Xz(N_XZ - 1, 2)
            BACK_Line(3, 1) = Xz(N_XZ, 1)
            BACK_Line(3, 2) = Xz(N_XZ, 2)
            BACK_Line(4, 1) = 0
            BACK_Line(4, 2) = z1
        End If

        '轮廓地面线,组合竖直线
        i = i + 1
        ' The front ground runs from (0, z1) to the left edge at x = −50, dropping
        ' 50·FrontGradient.
        IJK(i, 1) = N_XZ + 1
        IJK(i, 2) = N_XZ + 2

        N_XZ = N_XZ + 1
        Xz(N_XZ, 1) = 0
        Xz(N_XZ, 2) = z1
        N_XZ = N_XZ + 1
        Xz(N_XZ, 1) = -50
        Xz(N_XZ, 2) = z1 - 50 * row("FrontGradient")

        ' With sloping ground, if GroundL1 lies right of x1 there is a flat stretch at z2 up to
        ' GroundL1, a rise to z2+GroundDh at GroundL1+GroundL2 and a flat run to x = 50 (three
        ' segments); otherwise the rise starts at x1 (two segments). Without it, one flat segment
        ' runs from (0, z2) to (50, z2).
        If row("UseGradientGround") Then
            '组合倾斜地面线
            If row("GroundL1") > x1 Then
                '组合倾斜地面线
                i = i + 1
                IJK(i, 1) = N_XZ + 1
                IJK(i, 2) = N_XZ + 2
                i = i + 1
                IJK(i, 1) = N_XZ + 2
                IJK(i, 2) = N_XZ + 3
                i = i + 1
                IJK(i, 1) = N_XZ + 3
                IJK(i, 2) = N_XZ + 4

                N_XZ = N_XZ + 1
                Xz(N_XZ, 1) = x1
                Xz(N_XZ, 2) = z2
                N_XZ = N_XZ + 1
                Xz(N_XZ, 1) = row("GroundL1")
                Xz(N_XZ, 2) = z2
                N_XZ = N_XZ + 1
                Xz(N_XZ, 1) = row("GroundL1") + row("GroundL2")
                Xz(N_XZ, 2) = z2 + row("GroundDh")
                N_XZ = N_XZ + 1
                Xz(N_XZ, 1) = 50
                Xz(N_XZ, 2) = z2 + row("GroundDh")
            Else
                '组合倾斜地面线
                i = i + 1
                IJK(i, 1) = N_XZ + 1
                IJK(i, 2) = N_XZ + 2
                i = i + 1
                IJK(i, 1) = N_XZ + 2
                IJK(i, 2) = N_XZ + 3
                N_XZ = N_XZ + 1
                Xz(N_XZ, 1) = x1
                Xz(N_XZ, 2) = z2
                N_XZ = N_XZ + 1
                Xz(N_XZ, 1) = row("GroundL1") + row("GroundL2")
                Xz(N_XZ, 2) = z2 + row("GroundDh")
                N_XZ = N_XZ + 1
                Xz(N_XZ, 1) = 50
                Xz(N_XZ, 2) = z2 + row("GroundDh")
            End If
        Else
            '直接下到下地面线
            i = i + 1
            IJK(i, 1) = N_XZ + 1
            IJK(i, 2) = N_XZ + 2

            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = 0
            Xz(N_XZ, 2) = z2
            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = 50
            Xz(N_XZ, 2) = z2

        End If

        Dim Down_Line_Level As Double, Down_Line_N As Integer
        ' Starting at 1000 lets the first layer's level win the Math.Min below.
        Down_Line_Level = 1000
        Down_Line_N = 0
        ' Each under-wall layer adds a horizontal segment from x = −50 to 50 at its DownLevel; the
        ' last one is lowered to at most z1 − 50, e.g. z1 = 2 and DownLevel = −30 gives −48.
        ' Down_Line_Level ends as the lowest of these levels.
        For Each row In mydataset.Tables("UnderWallSoilLayer").Rows
            Down_Line_N = Down_Line_N + 1
            i = i + 1
            IJK(i, 1) = N_XZ + 1
            IJK(i, 2) = N_XZ + 2
            '下边线应该作为一个下限
            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = -50
            If Down_Line_N = mydataset.Tables("UnderWallSoilLayer").Rows.Count Then
                Xz(N_XZ, 2) = Math.Min(row("DownLevel"), z1 - 50)
            Else
                Xz(N_XZ, 2) = row("DownLevel")
            End If
            N_XZ = N_XZ + 1
            Xz(N_XZ, 1) = 50
            If Down_Line_N = mydataset.Tables("UnderWallSoilLayer").Rows.Count Then
                Xz(N_XZ, 2) = Math.Min(row("DownLevel"), z1 - 50)
            Else
                Xz(N_XZ, 2) = row("DownLevel")
            End If
            Down_Line_Level = Math.Min(Down_Line_Level, Xz(N_XZ, 2))
        Next
        '补下底的左部
        i = i + 1
        ' The left boundary runs from (−50, z1) down to the lowest layer line; with no layers
        ' Down_Line_Level is still 1000.
        IJK(i, 1) = N_XZ + 1
        IJK(i, 2) = N_XZ + 2
        N_XZ = N_XZ + 1
        Xz(N_XZ, 1) = -50
        Xz(N_XZ, 2) = z1
        N_XZ = N_XZ + 1
        Xz(N_XZ, 1) = -50
        Xz(N_XZ, 2) = Down_Line_Level

        '补下底的右部
        i = i + 1
        ' The right boundary starts at (50, z2), the back ground level, and goes down to the same
        ' lowest level.
        IJK(i, 1) = N_XZ + 1
        IJK(i, 2) = N_XZ + 2
        N_XZ = N_XZ + 1
        Xz(N_XZ, 1) = 50
        Xz(N_XZ, 2) = z2
        N_XZ = N_XZ + 1
        Xz(N_XZ, 1) = 50
        Xz(N_XZ, 2) = Down_Line_Level

        '分割所有线，所有线 ：含用户输入的线都要分成N条线
        '去掉线是首尾在一起
        '去掉重合的点
        '去掉重复的线
        Call DivideAllLine(Xz, N_XZ, IJK, i)
        ' Order matters: segments are split at crossings first so crossings become shared
        ' endpoints, then segments shorter than 0.1 are removed, points closer than 0.1 are merged
        ' and renumbered, and finally dangling and duplicate segments are removed and each point's
        ' segment count is written to column 3 for region tracing.
        Call DeleteLineBeginIsEnd(Xz, N_XZ, IJK, i)
        Call DeleteRepeatNode(Xz, N_XZ, IJK, i)
        Call DeleteDoubleLine(Xz, N_XZ, IJK, i) '去重复线的几点


        '计算土区域
        Call ComputeSoilArea(Xz, N_XZ, IJK, i, Soil_Area, N_Soil_Area, IORD, N_IOrd, IjK_Line, N_Line_Nbrj_Line)

        '填到数据库表中

        mydataset.Tables("SlopeNode").Rows.Clear()
        ' SlopeNode IDs equal the array indices, so the node lists in area strings and ground
        ' lines match these rows; coordinates are rounded to 2 decimals.
        Dim row1 As DataRow

        '形成各项计算参数
        For ii = 1 To N_XZ
            row1 = mydataset.Tables("SlopeNode").Rows.Add()
            row1.Item("ID") = ii
            row1.Item("x") = Math.Round(Xz(ii, 1), 2)
            row1.Item("y") = Math.Round(Xz(ii, 2), 2)
        Next
        '重新设置
        mydataset.Tables("SlopeGroundLine").Rows.Clear()

        ' The ground line is the node sequence ComputeSoilArea returned in IORD, numbered from 1.
        For ii = 1 To N_IOrd
            row1 = mydataset.Tables("SlopeGroundLine").Rows.Add()
            row1.Item("ID") = ii
            row1.Item("NodeID") = IORD(ii)
        Next
        '重新设置
        mydataset.Tables("SlopeArea").Rows.Clear()

        For ii = 1 To N_Soil_Area
            row1 = mydataset.Tables("SlopeArea").Rows.Add()
            row1.Item("ID") = ii
            row1.Item("Area") = Soil_Area(ii)
        Next
        ' Area points are needed before soil assignment, because every test below uses x0 and y0.
        Call ComputeAreaX0Y0()
        Dim myvalue As Object, ii1 As Integer
        ' Each region first gets the soil of the first under-wall layer whose DownLevel is below
        ' its y0, or the last layer if none is: with y0 = −10 and levels −5, −20 it gets the
        ' second layer. The polygon tests then override in turn (fill, wall, prism, suppression),
        ' so the last matching test wins.
        For Each row In mydataset.Tables("SlopeArea").Rows
            ii1 = 0
            For Each myvalue In mydataset.Tables("UnderWallSoilLayer").Rows
                ii1 = ii1 + 1
                If row("y0") > myvalue("DownLevel") Or ii1 = mydataset.Tables("UnderWallSoilLayer").Rows.Count Then
                    '行参数
                    row("SoilID") = myvalue("SoilID")
                    Exit For
                End If
            Next

            If IsInPoly(row("x0"), row("y0"), Gound_Line_XZ, FillSoilLine_N) Then '不可能有加筋
                row("SoilID") = FillSoilID
            End If
            If IsInPoly(row("x0"), row("y0"), Wall_XZ, Line_Point_Id) Then '不可能有加筋
                '在Wall内部
                row("SoilID") = WallSoilID
            End If
            ' When the prism or suppression layer is off, the polygon size stays 0 and IsInPoly
            ' returns False, so no override happens.
            If IsInPoly(row("x0"), row("y0"), Front_Line, Front_Line_N) Then '不可能有加筋
                row("SoilID") = PrismSoilID
            End If
            If IsInPoly(row("x0"), row("y0"), BACK_Line, Back_Line_N) Then '不可能有加筋
                row("SoilID") = FrontSuppressionLayerSoilID
            End If

        Next

        mydataset.AcceptChanges()
    End Sub

    '计算边界线数据
    Public Sub ComputeParameter()
        ' Refreshes the area points, then sets each combination's LoadNames label to the
        ' water-level name, a colon and its load names joined with "+".
        On Error Resume Next
        Call ComputeAreaX0Y0()
        Dim str As String
        Dim myrow As DataRow, mymaterialrow As DataRow
        Dim LoadNames() As String = {"极端高水位", "设计高水位", "设计低水位", "极端低水位"}
        For Each myrow In mydataset.Tables("SlopeLoadCombination").Select("", "CombinationID")
            str = ""
            For i = 1 To 4
                If myrow("LoadID" & i) <> 0 Then
                    ' Select(...)(0) uses the first DesignLoad row with that id.
                    mymaterialrow = mydataset.Tables("DesignLoad").Select("id=" & myrow("LoadID" & i))(0)
                    If str = "" Then
                        str = mymaterialrow.Item("Name")
                    Else
                        str = str & "+" & mymaterialrow.Item("Name")
                    End If
                End If
            Next
            ' WaterLevel must be 1 to 4 to index the name array; with WaterLevel 2 and loads named
            ' A and B the label is the second name followed by ":A+B", and with no loads it ends
            ' in ":".
            myrow.Item("LoadNames") = LoadNames(myrow.Item("WaterLevel") - 1) & ":" & str
        Next
        Call Mainformshow.Expand_node_Of_Loads()
    End Sub

    Private Sub Buthelp_Click(sender As Object, e As EventArgs) Handles Buthelp.Click
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
    End Sub

    Private Sub buttshowTC_Click(sender As Object, e As EventArgs) Handles buttshowTC.Click
        ' The soil-area viewer opens without blocking this form.
        Dim mysoilareashow As New FrmSoilAreaShow
        mysoilareashow.Show()
    End Sub

    Private Sub ButDXF_Click(sender As Object, e As EventArgs) Handles ButDXF.Click
        On Error Resume Next
        OpenFileDialog1.Filter = "DXF文件|*.DXF"
        OpenFileDialog1.DefaultExt = "DXF"
        OpenFileDialog1.FileName = ""

        ' The import proceeds only when the dialog is answered with OK and Dir finds the chosen file.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK AndAlso Dir(OpenFileDialog1.FileName) <> "" Then


            ' The parse runs before any table is cleared, and the Err check returns if it failed,
            ' so a bad file leaves the current geometry in place.
            Dim myparameter = EsSLSolver.GetAreaByDxfFile(OpenFileDialog1.FileName)
            If Err.Number <> 0 Then Exit Sub

            mydataset.Tables("SlopeNode").Clear()
            mydataset.Tables("SlopeArea").Clear()
            mydataset.Tables("SlopeGroundLine").Clear()

            Dim row As DataRow
            '节点
            For Each node In myparameter.Points
                row = mydataset.Tables("SlopeNode").Rows.Add()
                row("ID") = node.ID
                row("x") = node.x
                row("y") = node.y
            Next
            '区域
            For Each slopeArea In myparameter.Areas
                row = mydataset.Tables("SlopeArea").Rows.Add()
                row("ID") = slopeArea.ID
                row("x0") = slopeArea.x0
                row("y0") = slopeArea.y0
                row("SoilID") = slopeArea.SoilID
                row("Area") = slopeArea.GetPointString
            Next

            Dim id As Integer = 1
            ' SlopPoints holds node IDs in ground-line order; row IDs are numbered from 1 here
            ' instead of coming from the file.
            For Each node In myparameter.SlopPoints
                row = mydataset.Tables("SlopeGroundLine").Rows.Add()
                row("ID") = id
                row("NodeID") = node
                id = id + 1
            Next


            mydataset.AcceptChanges()
        End If

    End Sub
    '由Solver运行过程的几处地方拷贝得到。
    '自动生成土区，边坡线，节点，GroundLine
    '可以将一个线段分成多段
    Public Sub DivideAllLine(ByRef xy(,) As Double, ByRef N_XY As Integer, ByRef Line(,) As Integer, ByRef NLine As Integer)
        ' Tests every ordered pair of segments for a crossing, records each crossing as segment
        ' ID, position along that segment (0 to 1) and the segment's endpoints, sorts by segment
        ' and position, then hands each segment's distinct positions to DivideALine. Segments
        ' DivideALine appends are not tested again in this call.
        On Error Resume Next
        '将所有的线全部分成垂直的线段，如果两根线一共线，则选择最近的点作为分割点
        Dim L1, L2, N2L, X1, Y1, X2, Y2, X01, Y01, X02, Y02, X, Y, Z As Double
        ' Each row holds segment ID, position fraction and the two endpoint indices; room for
        ' 10000 crossings.
        Dim TK_Line(10000, 4) As Double, N_TK_Line As Integer
        Dim Iline1, Iline2, Jline1, Jline2, i, J, ID1, ID2, C As Integer
        Dim D() As Double
        Dim DminIsCross As Boolean
        '先求相交，记录每一条相交的信息
        '后排序
        '根据排序从头到尾扫描，到不同时，再分割
        'N_Xy可能产生变化
        N_TK_Line = 0
        For i = 1 To NLine
            ID1 = i
            Iline1 = Line(i, 1)
            Iline2 = Line(i, 2)
            X1 = xy(Iline1, 1)
            Y1 = xy(Iline1, 2)
            X2 = xy(Iline2, 1)
            Y2 = xy(Iline2, 2)
            For J = 1 To NLine
                ID2 = J
                If ID1 = ID2 Then GoTo 50
                Jline1 = Line(J, 1)
                Jline2 = Line(J, 2)
                X01 = xy(Jline1, 1)
                Y01 = xy(Jline1, 2)
                X02 = xy(Jline2, 1)
                Y02 = xy(Jline2, 2)
                '互相相交，求交点
                Call CROSS_OF_LINES(X1, Y1, 0, X2, Y2, 0, X01, Y01, 0, X02, Y02, 0, X, Y, Z, DminIsCross, 0.1)
                L1 = Math.Sqrt((X1 - X2) ^ 2 + (Y1 - Y2) ^ 2)
                L2 = Math.Sqrt((X01 - X02) ^ 2 + (Y01 - Y02) ^ 2)
                '求相交的一个线段的相对比例，如果大于0.01的比例就分段。
                If DminIsCross Then
                    ' N2L is the crossing's distance from the segment start divided by the segment
                    ' length: on a segment of length 10 a crossing 4 from the start gives 0.4.
                    N2L = Math.Sqrt(((X - X1) ^ 2 + (Y - Y1) ^ 2) / ((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2))
                    ' Crossings within 0.01 length units of either end are ignored, so touching
                    ' endpoints do not split a segment; with length 10 and N2L = 0.4 both 6 and 4
                    ' pass.
                    If Math.Abs(N2L - 1) * L1 >= 0.01 And Math.Abs(N2L) * L1 >= 0.01 Then
                        N_TK_Line = N_TK_Line + 1
                        TK_Line(N_TK_Line, 1) = ID1
                        TK_Line(N_TK_Line, 2) = N2L
                        TK_Line(N_TK_Line, 3) = Iline1
                        TK_Line(N_TK_Line, 4) = Iline2
                    End If
                    N2L = Math.Sqrt(((X - X01) ^ 2 + (Y - Y01) ^ 2) / ((X02 - X01) ^ 2 + (Y02 - Y01) ^ 2))
                    If Math.Abs(N2L - 1) * L2 >= 0.01 And Math.Abs(N2L) * L2 >= 0.01 Then
                        N_TK_Line = N_TK_Line + 1
                        TK_Line(N_TK_Line, 1) = ID2
                        TK_Line(N_TK_Line, 2) = N2L
                        TK_Line(N_TK_Line, 3) = Jline1
                        TK_Line(N_TK_Line, 4) = Jline2
                    End If
                End If
50:         Next J
100:    Next i
        '分割原数据
        ChangedOrder(TK_Line, 1, 2, N_TK_Line)
        ' D collects the distinct positions for the segment now being scanned; C is the next free
        ' slot, so C − 1 positions are held.
        ReDim D(1000)
        ID1 = 0
        C = 1
        For J = 1 To N_TK_Line
            If C > 1 Then
                ' Positions within 0.0001 of the previous kept one are treated as the same point.
                If Math.Abs(D(C - 1) - TK_Line(J, 2)) >= 0.0001 Then
                    D(C) = TK_Line(J, 2)
                    C = C + 1
                End If
            Else
                D(C) = TK_Line(J, 2)
                C = C + 1
            End If
            ID1 = TK_Line(J, 1)
            Jline1 = TK_Line(J, 3)
            Jline2 = TK_Line(J, 4)
            If Jline1 <> 0 And Jline2 <> 0 Then
                ' When the next row belongs to another segment, or this is the last row, the
                ' collected positions split the segment: rows (3, 0.2), (3, 0.2), (3, 0.7), (5,
                ' 0.5) send {0.2, 0.7} for segment 3, then {0.5} for segment 5.
                If J = N_TK_Line Or TK_Line(J + 1, 1) <> ID1 Then
                    X1 = xy(Jline1, 1)
                    Y1 = xy(Jline1, 2)
                    X2 = xy(Jline2, 1)
                    Y2 = xy(Jline2, 2)

                    Call DivideALine(ID1, X1, Y1, X2, Y2, D, C - 1, xy, N_XY, Line, NLine)
                    C = 1
                End If
            End If
        Next J

    End Sub
    ''' <summary>
    ''' Finds the closest points of the two lines through (X01..x1) and (X02..X2) by setting the
    ''' derivatives of their squared distance to zero, which gives a 2×2 linear system in the
    ''' position along each line, solved by Cramer's rule. The point on the first line is returned,
    ''' and ISCROSS is set only when that point lies within eps of both segments.
    ''' </summary>
    Public Sub CROSS_OF_LINES(ByRef X01 As Double, ByRef Y01 As Double, ByRef Z01 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef Z1 As Double, ByRef X02 As Double, ByRef Y02 As Double, ByRef Z02 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef Z2 As Double, ByRef X As Double, ByRef Y As Double, ByRef z As Double, ByRef ISCROSS As Boolean, Optional ByVal eps As Double = 0.01)
        On Error Resume Next
        '假定点不平面，统一转换到PX平面解决，点在同一个平面内，除去不同平面的Ｚ轴不同。
        Dim XL As Double, YL As Double, ZL As Double, x3 As Double, y3 As Double, Z3 As Double
        Dim l1 As Double, L2 As Double
        XL = x1 - X01
        YL = y1 - Y01
        ZL = Z1 - Z01
        x3 = X2 - X02
        y3 = Y2 - Y02
        Z3 = Z2 - Z02
        '第一根线的长l1
        l1 = Math.Sqrt((XL) ^ 2 + (YL) ^ 2 + (ZL) ^ 2)
        '第二根线的长L2
        L2 = Math.Sqrt((x3) ^ 2 + (y3) ^ 2 + (Z3) ^ 2)
        '返回不相交的标志
        ISCROSS = False
        Dim a11 As Double, a12 As Double, a21 As Double, a22 As Double
        Dim b1, b2 As Double
        a11 = 2 * XL ^ 2 + 2 * YL ^ 2 + 2 * ZL ^ 2
        a12 = -2 * x3 * XL - 2 * y3 * YL - 2 * Z3 * ZL
        b1 = -(2 * (X01 - X02) * XL + 2 * (Y01 - Y02) * YL + 2 * (Z01 - Z02) * ZL)
        a21 = -2 * x3 * XL - 2 * y3 * YL - 2 * Z3 * ZL
        a22 = 2 * x3 ^ 2 + 2 * y3 ^ 2 + 2 * Z3 ^ 2
        b2 = -(-2 * (X01 - X02) * x3 - 2 * (Y01 - Y02) * y3 - 2 * (Z01 - Z02) * Z3)

        Dim absA1, absA2 As Double

        ' A zero determinant (parallel lines or a zero-length segment) leaves ISCROSS False and X,
        ' Y, z unchanged.
        If (-a11 * a22 + a12 * a21 <> 0) Then
            absA1 = -a22 * b1 / (-a11 * a22 + a12 * a21) + a12 * b2 / (-a11 * a22 + a12 * a21)
            absA2 = (a21 * b1) / (-a11 * a22 + a12 * a21) - a11 * b2 / (-a11 * a22 + a12 * a21)
            '交点
            X = X01 + absA1 * XL
            Y = Y01 + absA1 * YL
            z = Z01 + absA1 * ZL
            ' A point lies on a segment when its distances to the two ends add up to the segment
            ' length: for (0,0)-(10,0) and (5,−5)-(5,5) the point (5,0) gives 5+5−10 = 0 on both,
            ' so ISCROSS becomes True.
            If Math.Abs((Math.Sqrt((X - X01) ^ 2 + (Y - Y01) ^ 2 + (z - Z01) ^ 2) + Math.Sqrt((X - x1) ^ 2 + (Y - y1) ^ 2 + (z - Z1) ^ 2)) - l1) < eps And Math.Abs((Math.Sqrt((X - X02) ^ 2 + (Y - Y02) ^ 2 + (z - Z02) ^ 2) + Math.Sqrt((X - X2) ^ 2 + (Y - Y2) ^ 2 + (z - Z2) ^ 2)) - L2) < eps Then ISCROSS = True
        End If

    End Sub
    '判定是否相交与求交点
    Public Function Crossing_Of_Line(ByRef x1 As Double, ByRef y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef x3 As Double, ByRef Y3 As Double, ByRef X4 As Double, ByRef Y4 As Double, ByRef X As Double, ByRef Y As Double) As Boolean
        ' Intersects the two 2D lines by solving for absB, the position of the crossing along the
        ' first segment, then checks with the distance-sum test that the point lies on both
        ' segments within 0.0001.
        On Error Resume Next
        Dim AX2, AX3, AY2, AY3 As Double
        Dim L3, L31, L41, Lx, Lx1, Lx2 As Double
        '是否相交，尚需要验证范围
        AX2 = X2 - x1
        AX3 = X4 - x3
        AY2 = Y2 - y1
        AY3 = Y4 - Y3
        '第一根线的格式为0=x*(AY2)-Y*(AX2)+y1*AX2-x1*AY2
        '第二根线的格式为0=x*(AY3)-Y*(AX3)+Y3*AX3-x3*AY3
        '转换格式，再求（X，Y)，分母为0时，两根线平行，事实上是一根线
        Dim absB As Double
        If AX2 * AY3 - AY2 * AX3 <> 0 Then
            ' For (0,0)-(4,0) and (1,−1)-(1,1): AX2 = 4, AY2 = 0, AX3 = 0, AY3 = 2, denominator 8,
            ' numerator 2, so absB = 0.25 and the crossing is (1, 0).
            absB = (-x1 * AY3 + AX3 * y1 - AX3 * Y3 + x3 * AY3) / (AX2 * AY3 - AY2 * AX3)
        Else
            '平行线，则下面两点坐标即可
            X = x1
            Y = y1
            Crossing_Of_Line = False
            Exit Function
        End If
        '交点计算
        X = x1 + absB * AX2
        Y = y1 + absB * AY2
        '计算
        L3 = Math.Sqrt((x3 - X4) ^ 2 + (Y3 - Y4) ^ 2)
        L31 = Math.Sqrt((X - x3) ^ 2 + (Y - Y3) ^ 2)
        L41 = Math.Sqrt((X - X4) ^ 2 + (Y - Y4) ^ 2)
        Lx = Math.Sqrt((x1 - X2) ^ 2 + (y1 - Y2) ^ 2)
        Lx1 = Math.Sqrt((X - x1) ^ 2 + (Y - y1) ^ 2)
        Lx2 = Math.Sqrt((X - X2) ^ 2 + (Y - Y2) ^ 2)
        If Math.Abs((L31 + L41 - L3)) <= 0.0001 And Math.Abs((Lx1 + Lx2 - Lx)) <= 0.0001 Then
            Crossing_Of_Line = True
        Else
            Crossing_Of_Line = False
        End If
    End Function
    '根据Id和交点分割线。
    'ID为线号，x1,y1为相交点的位置，x0（）为原有的值，N为数，XY为节点坐标，N_XY为节点数，Line列表，NLinen为线数，
    Public Sub DivideALine(ByRef id As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef x0() As Double, ByRef N As Integer, ByRef xy(,) As Double, ByRef N_XY As Integer, ByRef Line(,) As Integer, ByRef NLine As Integer)
        ' Splits segment id at the given positions. Each position strictly between 0 and 1 becomes
        ' a point, reusing any existing point within 0.01; the original segment is cut to end at
        ' the first new point and new segments chain to the original end. Segment 7 from node 2 to
        ' node 9 with new nodes 20 and 21 becomes 2→20, with 20→21 and 21→9 appended.
        On Error Resume Next
        Dim X12, Y12, XP, YP As Double
        Dim IsLine(N) As Integer, NodeID(N) As Integer, D(N + 1) As Double, ID1 As Integer, ID2 As Integer, ID11 As Integer, ID22 As Integer, I As Integer, J As Integer
        Dim Distance As Double, New_N As Integer
        ID11 = Line(id, 1)
        ID22 = Line(id, 2)
        Distance = Math.Sqrt((X2 - x1) ^ 2 + (Y2 - y1) ^ 2)
        X12 = X2 - x1
        Y12 = Y2 - y1
        '求交点，插入到线列表中，并排序，加入新的交点
        New_N = 0
        ' Positions arrive sorted ascending from DivideAllLine, which keeps the new points in
        ' order along the segment.
        For I = 1 To N
            '保证是内部点,去掉终点
            If x0(I) < 1 And x0(I) > 0 Then
                New_N = New_N + 1
                XP = x1 + X12 * x0(I)
                YP = y1 + Y12 * x0(I)
                '看是否已经是点
                D(New_N) = x0(I)
                For J = 1 To N_XY
                    If Math.Sqrt((XP - xy(J, 1)) ^ 2 + (YP - xy(J, 2)) ^ 2) < 0.01 Then
                        NodeID(New_N) = J
                        GoTo 50
                    End If
                Next J
                xy(N_XY + 1, 1) = XP
                xy(N_XY + 1, 2) = YP
                N_XY = N_XY + 1
                NodeID(New_N) = N_XY
50:             '不可和端点重合，否则不能分段
                ' A point that lands on one of the segment's own ends cannot split it, so its slot
                ' is given back.
                If NodeID(New_N) = ID11 Or NodeID(New_N) = ID22 Then
                    New_N = New_N - 1
                End If
            End If
        Next I
        ' Nothing to split, so the segment and the lists stay unchanged.
        If New_N = 0 Then Exit Sub
        For I = 1 To New_N
            'ID1是新加的线的端点
            ID1 = NodeID(I)
            'ID2终点
            If I = New_N Then
                ID2 = ID22
            Else
                ID2 = NodeID(I + 1)
            End If
            NLine = NLine + 1
            Line(NLine, 1) = ID1
            Line(NLine, 2) = ID2
        Next I
        '修改原有的终点为第一个点
        Line(id, 2) = NodeID(1)
100:
    End Sub
    '删除悬空的线和点以及重复的线
    Public Sub DeleteDoubleLine(ByRef Point(,) As Double, ByRef NPoint As Integer, ByRef Line(,) As Integer, ByRef NLine As Integer)
        ' Column 3 of each point counts the segments touching it. Points touched fewer than twice
        ' are dangling; segments at such points, and segments with identical ends, are removed by
        ' shifting later rows down, then those points are removed and higher indices in the
        ' segment list reduced by one. This repeats until no dangling point remains; then segments
        ' duplicated in either direction are removed and the counts rebuilt.
        On Error Resume Next
        Dim ColPoint(NPoint) As Integer, ID1 As Integer, I As Integer, ID2 As Integer, J As Integer
        Dim Collist As New List(Of Integer)
        '选择连接的线
        For I = 1 To NLine
            ' Counts are added to whatever column 3 already holds; in AutoCreateSoilArea it starts
            ' at zero.
            Point(Line(I, 1), 3) = Point(Line(I, 1), 3) + 1
            Point(Line(I, 2), 3) = Point(Line(I, 2), 3) + 1
        Next
        Collist.Clear()
        For I = 1 To NPoint
            If Point(I, 3) < 2 Then
                Collist.Add(I)
            End If
        Next
        If Collist.Count = 0 Then
            GoTo 100
        Else
50:
            For I = 0 To Collist.Count - 1
                '找到与该点有关的线全部删去。
                For ID1 = 1 To NLine
                    ' Removing segment ID1 shifts every later segment, including column 3, up one
                    ' row.
                    If (Line(ID1, 1) = Collist(I) Or Line(ID1, 2) = Collist(I) Or Line(ID1, 1) = Line(ID1, 2)) And ID1 <= NLine Then
                        For ID2 = ID1 To NLine
                            Line(ID2, 1) = Line(ID2 + 1, 1)
                            Line(ID2, 2) = Line(ID2 + 1, 2)
                            Line(ID2, 3) = Line(ID2 + 1, 3)
                        Next
                        NLine = NLine - 1
                    End If
                Next

            Next I
            '需要双向验证
200:
            ' Removing a point shifts later points, counter included, and lowers every segment
            ' index above it; the scan then restarts from the top because indices have moved.
            For I = 1 To NPoint
                If Point(I, 3) < 2 Then
                    For ID1 = I To NPoint
                        Point(ID1, 1) = Point(ID1 + 1, 1)
                        Point(ID1, 2) = Point(ID1 + 1, 2)
                        Point(ID1, 3) = Point(ID1 + 1, 3)
                    Next
                    If I > NPoint Then
                        Exit For
                    Else
                        NPoint = NPoint - 1
                        '调整线列表
                        For ID2 = 1 To NLine
                            If Line(ID2, 1) > I Then Line(ID2, 1) = Line(ID2, 1) - 1
                            If Line(ID2, 2) > I Then Line(ID2, 2) = Line(ID2, 2) - 1
                        Next
                    End If
                    GoTo 200
                End If
            Next I
300:
            '再重新赋值
            For I = 1 To NPoint
                ' Counts are rebuilt from zero after removals, and any point dropping below 2
                ' starts another pass.
                Point(I, 3) = 0
            Next I
            For I = 1 To NLine
                Point(Line(I, 1), 3) = Point(Line(I, 1), 3) + 1
                Point(Line(I, 2), 3) = Point(Line(I, 2), 3) + 1
            Next
            Collist.Clear()
            For I = 1 To NPoint
                If Point(I, 3) < 2 Then
                    Collist.Add(I)
                End If
            Next
            If Collist.Count > 0 Then
                GoTo 50
            End If
        End If
100:
        '如果有相同的线，则删去
        For I = 1 To NLine
            For J = I + 1 To NLine
                ' A-B and B-A count as the same segment.
                If (Line(J, 1) = Line(I, 1) And Line(J, 2) = Line(I, 2)) Or (Line(J, 2) = Line(I, 1) And Line(J, 1) = Line(I, 2)) Then
                    For ID1 = J To NLine
                        Line(ID1, 1) = Line(ID1 + 1, 1)
                        Line(ID1, 2) = Line(ID1 + 1, 2)
                        Line(ID1, 3) = Line(ID1 + 1, 3)
                    Next
                    NLine = NLine - 1
                End If
            Next J
        Next I
        ' Final counts: a point where three segments meet holds 3, which get_min_xy_ID and
        ' GET_THE_AREAR_BY_N then use and reduce.
        For I = 1 To NPoint
            Point(I, 3) = 0
        Next I
        For I = 1 To NLine
            Point(Line(I, 1), 3) = Point(Line(I, 1), 3) + 1
            Point(Line(I, 2), 3) = Point(Line(I, 2), 3) + 1
        Next I
    End Sub
    '删除首尾重合的线
    Public Sub DeleteLineBeginIsEnd(ByRef Point(,) As Double, ByRef NPoint As Integer, ByRef Line(,) As Integer, ByRef NLine As Integer)
        On Error Resume Next
50:
        For I = 1 To NLine
            ' A segment whose ends are less than 0.1 apart is removed by shifting later rows up,
            ' and the scan restarts; points are not touched.
            If Math.Sqrt((Point(Line(I, 1), 1) - Point(Line(I, 2), 1)) ^ 2 + (Point(Line(I, 1), 2) - Point(Line(I, 2), 2)) ^ 2) < 0.1 Then
                For J = I To NLine - 1
                    Line(J, 1) = Line(J + 1, 1)
                    Line(J, 2) = Line(J + 1, 2)
                    Line(J, 3) = Line(J + 1, 3)
                Next J
                NLine = NLine - 1
                GoTo 50
            End If
        Next I
    End Sub
    '计算属于各个土层区域的点数组
    Public Sub ComputeSoilArea(ByRef XY(,) As Double, NPoint As Integer, ByRef Line(,) As Integer, ByRef NLine As Integer, ByRef SoilArea As String(), ByRef NSoilArea As Integer, ByRef Bound() As Integer, ByRef NBound As Integer, ByRef BoundLine() As Integer, ByRef NBoundLine As Integer)
        ' Copies points and segments into TempPoint and TempLine, then repeatedly starts at the
        ' leftmost, lowest point with segments still unused. The first trace, with the boundary
        ' flag on, finds the outer outline, the boundary segments and the ground-line points; each
        ' later trace adds one region's node list. It stops when no point has a count left or a
        ' trace comes back empty.
        On Error Resume Next
        Dim ii, Ii2, MaxXID, MinXID, i1, PointID As Integer
        Dim MaxX, MaxY, MinX, MinY, Centerx, Centery As Double
        Dim str1 As String, isCW As Boolean
        Dim Area(1000) As Integer
        Dim row As DataRow
        '建立临时表
        mydataset.Tables("TempPoint").Clear()
        ' TempPoint and TempLine are emptied first so rows from earlier steps do not mix with this
        ' copy.
        mydataset.Tables("TempLine").Clear()
        '点编号重新来
        i1 = 1
        For ii = 1 To NPoint
            row = mydataset.Tables("TempPoint").NewRow
            row("ID") = i1
            i1 = i1 + 1
            row("x") = XY(ii, 1)
            row("y") = XY(ii, 2)
            mydataset.Tables("TempPoint").Rows.Add(row)
100:    Next ii
        For ii = 1 To NLine
            row = mydataset.Tables("TempLine").NewRow
            row("ID") = ii
            row("N1") = Line(ii, 1)
            row("N2") = Line(ii, 2)
            mydataset.Tables("TempLine").Rows.Add(row)
200:    Next ii
        mydataset.Tables("TempPoint").AcceptChanges()
        mydataset.Tables("TempLine").AcceptChanges()


        '查找区域
        On Error Resume Next
        i1 = 0
        Do
            ' get_min_xy_ID returns 0 once every point's counter has dropped to 0.
            Call get_min_xy_ID(XY, NPoint, PointID)
            Area(1) = PointID
            If PointID = 0 Then Exit Sub
            If i1 = 0 Then
                '最新上下边界条件
                str1 = ""
                isCW = True
                ' NPoint is passed both as the trace-length and the point-count argument, so after
                ' this call it holds the number of points in the traced loop, and the scan over
                ' Area below covers exactly that loop.
                Call GET_THE_AREAR_BY_N(Area, NPoint, str1, Centerx, Centery, isCW, XY, NPoint, Line, NLine)
                '查找边界
                NBoundLine = 0 '边界线的根数
                ' After the outline trace a segment used once has a count of 1; these are the
                ' boundary segments listed in BoundLine.
                For ii = 1 To NLine
                    If Line(ii, 3) = 1 Then
                        NBoundLine = NBoundLine + 1
                        BoundLine(NBoundLine) = ii '边界线的线列表
                    End If
                Next
                For ii = 1 To NPoint
                    ' On equal x the higher point wins, for both the leftmost and the rightmost
                    ' point.
                    If ii = 1 Or MinX > XY(Area(ii), 1) Or MinX = XY(Area(ii), 1) And MinY < XY(Area(ii), 2) Then
                        MinX = XY(Area(ii), 1)
                        MinXID = ii
                        MinY = XY(Area(ii), 2)
                    End If
                    If ii = 1 Or MaxX < XY(Area(ii), 1) Or MaxX = XY(Area(ii), 1) And MaxY < XY(Area(ii), 2) Then
                        MaxX = XY(Area(ii), 1)
                        MaxXID = ii
                        MaxY = XY(Area(ii), 2)
                    End If
                Next
                '实际位于Minx之上
                NBound = MaxXID - MinXID + 1
                ' The ground line is the outline from the leftmost to the rightmost point in trace
                ' order: MinXID = 2 and MaxXID = 5 give Area(2..5), 4 points; if MaxXID comes
                ' before MinXID, NBound is 0 or less and nothing is copied.
                For ii = 1 To NBound
                    Ii2 = ii - 1 + MinXID
                    Bound(ii) = Area(Ii2)
                Next
            End If
            str1 = ""
            isCW = False
            Call GET_THE_AREAR_BY_N(Area, NPoint, str1, Centerx, Centery, isCW, XY, NPoint, Line, NLine)
            ' An empty string means no closed region was found, which ends the search.
            If str1 <> "" Then
                i1 = i1 + 1
                SoilArea(i1) = str1
                NSoilArea = NSoilArea + 1
            Else
                Exit Sub
            End If
        Loop While NSoilArea <= 1000
        ' Reached only after more than 1000 regions; the count is reset to 0 before the message.
        NSoilArea = 0
        MsgBox("形成土层区域时不正确，请核对数据，不容许有嵌套区域，孤立区域", MsgBoxStyle.OkOnly, "提示")
    End Sub
    '从起点沿相连的线搜索一个封闭区域，返回区域的点串和形心
    Public Sub GET_THE_AREAR_BY_N(ByRef POINT() As Integer, ByRef NPOINT As Integer, ByRef POINTSTR As String, ByRef x0 As Double, ByRef y0 As Double, ByRef ISBJ As Boolean, ByRef XY(,) As Double, ByRef N_DXF_Point As Integer, ByRef DXF_Line(,) As Integer, ByRef N_DXF_Line As Integer)
        ' Walks from POINT(1) along segments used fewer than twice. At the start it picks between
        ' the two segments with the smallest and largest direction angle; afterwards it takes the
        ' first segment met turning clockwise from the way back, until a segment returns to
        ' POINT(1). It then builds the node string, lowers each point's counter, raises each
        ' segment's use count and computes the region's centroid.
        On Error Resume Next
        Dim V1(3) As Double
        Dim V2(3) As Double
        Dim AreaValue, Angle, Angle1, Angle2, MinAngle, MinLineAngle, MaxLineAngle As Double
        Dim P1, P2, NCount, OtherID, SelectIndex, SelectPoint, L, J, MinLine, MaxLine As Integer
        Dim LineList(100) As Integer
        NPOINT = 1
        Dim NLineList As Integer
        Dim PolyNode(,) As Double
        Do
            If NPOINT > 1000 Then Exit Sub
            MinLine = 0
            MaxLine = 0
            NLineList = 0
            '找出与当前点相连且未用满的线
            For J = 1 To N_DXF_Line
                ' A segment already used by two regions is skipped, since it cannot border a
                ' third.
                If DXF_Line(J, 3) < 2 Then
                    ' The segment leading back to the previous point is left out; at the start
                    ' POINT(0) is never set, so no segment is excluded.
                    If DXF_Line(J, 1) = POINT(NPOINT) And DXF_Line(J, 2) <> POINT(NPOINT - 1) Or DXF_Line(J, 1) <> POINT(NPOINT - 1) And DXF_Line(J, 2) = POINT(NPOINT) Then
                        NLineList = NLineList + 1
                        LineList(NLineList) = J
                    End If
                End If
            Next
10:
            If NPOINT = 1 Then
                '起点：取角度最小和最大的两根线
                For L = 1 To NLineList
                    If DXF_Line(LineList(L), 1) = POINT(1) Then
                        Angle = CET_by_line(XY(DXF_Line(LineList(L), 1), 1), XY(DXF_Line(LineList(L), 1), 2), XY(DXF_Line(LineList(L), 2), 1), XY(DXF_Line(LineList(L), 2), 2))
                    Else
                        Angle = CET_by_line(XY(DXF_Line(LineList(L), 2), 1), XY(DXF_Line(LineList(L), 2), 2), XY(DXF_Line(LineList(L), 1), 1), XY(DXF_Line(LineList(L), 1), 2))
                    End If
                    ' Shifting by π/2 and wrapping past 2π moves where the angle order starts:
                    ' 7π/4 becomes π/4, while 3π/2 becomes 2π and stays.
                    Angle = Angle + Math.PI / 2
                    If Angle > 2 * Math.PI Then
                        Angle = Angle - 2 * Math.PI
                    End If
                    If L = 1 Then
                        MinLine = LineList(L)
                        MinLineAngle = Angle
                        MaxLine = LineList(L)
                        MaxLineAngle = Angle
                    End If
                    If MinLineAngle > Angle Then
                        MinLine = LineList(L)
                        MinLineAngle = Angle
                    End If
                    If MaxLineAngle < Angle Then
                        MaxLine = LineList(L)
                        MaxLineAngle = Angle
                    End If
                Next
                P1 = IIf(POINT(1) = DXF_Line(MinLine, 1), DXF_Line(MinLine, 2), DXF_Line(MinLine, 1))
                P2 = IIf(POINT(1) = DXF_Line(MaxLine, 1), DXF_Line(MaxLine, 2), DXF_Line(MaxLine, 1))
                V1(1) = XY(P1, 1) - XY(POINT(1), 1)
                V1(2) = XY(P1, 2) - XY(POINT(1), 2)
                V2(1) = XY(P2, 1) - XY(POINT(1), 1)
                V2(2) = XY(P2, 2) - XY(POINT(1), 2)
                Angle1 = CET_by_line(XY(POINT(1), 1), XY(POINT(1), 2), XY(P1, 1), XY(P1, 2))
                Angle2 = CET_by_line(XY(POINT(1), 1), XY(POINT(1), 2), XY(P2, 1), XY(P2, 2))
                ' The wrapped difference between the two candidate directions decides which one is
                ' taken, and ISBJ swaps the choice, so the outline trace and region traces start
                ' in opposite directions.
                Angle = Angle1 - Angle2
                If Angle < 0 Then
                    Angle = Angle + 2 * Math.PI
                End If
                If Angle < Math.PI Then
                    POINT(2) = IIf(ISBJ, P1, P2)
                Else
                    POINT(2) = IIf(ISBJ, P2, P1)
                End If
                NPOINT = NPOINT + 1
            Else
                '后续点：取与前一根线夹角最小的线
                NCount = 0
                V1(1) = XY(POINT(NPOINT - 1), 1) - XY(POINT(NPOINT), 1)
                V1(2) = XY(POINT(NPOINT - 1), 2) - XY(POINT(NPOINT), 2)
                Angle1 = CET_by_line(XY(POINT(NPOINT), 1), XY(POINT(NPOINT), 2), XY(POINT(NPOINT - 1), 1), XY(POINT(NPOINT - 1), 2))
                For L = 1 To NLineList
                    NCount = NCount + 1
                    OtherID = IIf(POINT(NPOINT) = DXF_Line(LineList(L), 1), DXF_Line(LineList(L), 2), DXF_Line(LineList(L), 1))
                    Angle2 = CET_by_line(XY(POINT(NPOINT), 1), XY(POINT(NPOINT), 2), XY(OtherID, 1), XY(OtherID, 2))
                    ' With the way back at π and candidates at π/2 and 3π/2, the differences are
                    ' π/2 and −π/2 wrapped to 3π/2, so the upward segment is taken. Differences
                    ' below 0.001 are wrapped, so a segment pointing straight back ranks last.
                    Angle = Angle1 - Angle2
                    If Angle < 0.001 Then
                        Angle = Angle + 2 * Math.PI
                    End If
                    If L = 1 Or MinAngle > Angle Then
                        SelectPoint = OtherID
                        MinAngle = Angle
                        SelectIndex = L
                    End If
                Next
                '回到起点则区域闭合
                If DXF_Line(LineList(SelectIndex), 1) = POINT(1) And DXF_Line(LineList(SelectIndex), 2) <> POINT(2) Or DXF_Line(LineList(SelectIndex), 2) = POINT(1) And DXF_Line(LineList(SelectIndex), 1) <> POINT(2) Then
                    ' The chosen segment touches POINT(1) without being the first edge, so the
                    ' loop is closed.
                    Exit Do
                End If
                NPOINT = NPOINT + 1
                POINT(NPOINT) = SelectPoint
            End If
        Loop
100:
        ReDim PolyNode(NPOINT, 2)
        POINTSTR = ""
        For J = 1 To NPOINT
            PolyNode(J, 1) = XY(POINT(J), 1)
            PolyNode(J, 2) = XY(POINT(J), 2)
            POINTSTR = POINTSTR & IIf(J <> 1, "," & POINT(J), POINT(J))
            ' Each region passing a point lowers its counter; a point at 0 is no longer picked as
            ' a start.
            XY(POINT(J), 3) = XY(POINT(J), 3) - 1
            If J > 1 Then
                P1 = POINT(J - 1)
                P2 = POINT(J)
            Else
                P1 = POINT(NPOINT)
                P2 = POINT(J)
            End If
            For NCount = 1 To N_DXF_Line
                If DXF_Line(NCount, 1) = P1 And DXF_Line(NCount, 2) = P2 Or DXF_Line(NCount, 1) = P2 And DXF_Line(NCount, 2) = P1 Then
                    ' The J = 1 pass pairs the last point with the first, so the closing segment
                    ' is also counted.
                    DXF_Line(NCount, 3) = DXF_Line(NCount, 3) + 1
                End If
            Next
        Next
        x0 = 0
        y0 = 0
        ' area returns the signed area and the area-weighted sum of triangle centroids, so
        ' dividing gives the centroid.
        AreaValue = area(PolyNode, NPOINT, x0, y0)
        x0 = x0 / AreaValue
        y0 = y0 / AreaValue
    End Sub

    ''' <summary>
    ''' Returns the direction from (X1, Y1) to (X2, Y2) in (0, 2π]: (1,1) gives π/4, (−1,1) gives
    ''' −π/4 + π = 3π/4, and (−1,−1) gives π/4 − π + 2π = 5π/4.
    ''' </summary>
    Public Function CET_by_line(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Double
        On Error Resume Next
        Dim ca As Double, COSX As Double
        'ca为角
        'cosx为调整因子
        If X2 - X1 < 0 Then
            If (Y2 - Y1) >= 0 Then
                COSX = Math.PI
            Else
                COSX = -Math.PI
            End If
        Else
            COSX = 0
        End If
        Dim whh As Double
        If (X2 - X1) <> 0 Then
            whh = (Y2 - Y1) / (X2 - X1)
            ca = Math.Atan(whh) + COSX
        ElseIf (Y2 - Y1) > 0 Then
            ca = Math.PI / 2
        Else
            ca = -Math.PI / 2
        End If
        ' Non-positive results are lifted by 2π, so a direction along +x returns 2π instead of 0,
        ' and equal points give 3π/2.
        If ca <= 0 Then ca = ca + 2 * Math.PI
        CET_by_line = ca
    End Function
    Public Sub ChangedOrder(ByRef TempTable As Double(,), n As Integer, m As Integer, n_TempTable As Integer)
        ' Sorts rows 1..n_TempTable ascending by column n, and rows with equal column n by column
        ' m. Whole rows move together, from column 1 to the last. It is an exchange sort that
        ' restarts after every swap. Only rows 1..n_TempTable are compared.
        On Error Resume Next
        Dim i, J As Integer, X As Double
50:     For i = 1 To n_TempTable - 1
            If TempTable(i, n) > TempTable(i + 1, n) Then
                For J = 1 To TempTable.GetLength(1) - 1
                    X = TempTable(i, J)
                    TempTable(i, J) = TempTable(i + 1, J)
                    TempTable(i + 1, J) = X
                Next
                GoTo 50
            End If
        Next
100:    For i = 1 To n_TempTable - 1
            If TempTable(i, n) = TempTable(i + 1, n) Then
                If TempTable(i, m) > TempTable(i + 1, m) Then
                    For J = 1 To TempTable.GetLength(1) - 1
                        X = TempTable(i, J)
                        TempTable(i, J) = TempTable(i + 1, J)
                        TempTable(i + 1, J) = X
                    Next
                    GoTo 100
                End If
            End If
        Next
    End Sub

    '清除相同的点
    Public Sub DeleteRepeatNode(ByRef Point(,) As Double, ByRef NPoint As Integer, ByRef Line(,) As Integer, ByRef NLine As Integer)
        ' Keeps one point for each cluster closer than 0.1, numbered 1, 2, … in first-seen order,
        ' then maps each segment's ends to the kept IDs and drops a segment that repeats an
        ' earlier one in the same direction. Counts and arrays are overwritten from the temp
        ' tables; column 3 of the points is not rewritten here.
        On Error Resume Next
        Dim I1 As Integer, ii As Integer, row As DataRow
        '创建临时表
        mydataset.Tables("TempPoint").Clear()
        mydataset.Tables("TempLine").Clear()
        I1 = 1
        For ii = 1 To NPoint
            For Each row In mydataset.Tables("TempPoint").Rows
                ' A point within 0.1 of an already kept one is merged into it and gets no row.
                If Math.Sqrt((row("x") - Point(ii, 1)) ^ 2 + (row("y") - Point(ii, 2)) ^ 2) < 0.1 Then
                    GoTo 100
                End If
            Next
            row = mydataset.Tables("TempPoint").NewRow
            row("ID") = I1
            I1 = I1 + 1
            row("x") = Point(ii, 1)
            row("y") = Point(ii, 2)
            mydataset.Tables("TempPoint").Rows.Add(row)
100:    Next ii
        '根据点组合连接线
        Dim x11, y11, x12, y12 As Double, id1, id2 As Integer

        For ii = 1 To NLine
            x11 = Point(Line(ii, 1), 1)
            y11 = Point(Line(ii, 1), 2)
            x12 = Point(Line(ii, 2), 1)
            y12 = Point(Line(ii, 2), 2)
            id1 = 0
            id2 = 0
            For Each row In mydataset.Tables("TempPoint").Rows
                If Math.Sqrt((row("x") - Point(Line(ii, 1), 1)) ^ 2 + (row("y") - Point(Line(ii, 1), 2)) ^ 2) < 0.1 Then id1 = row("id")
                If Math.Sqrt((row("x") - Point(Line(ii, 2), 1)) ^ 2 + (row("y") - Point(Line(ii, 2), 2)) ^ 2) < 0.1 Then id2 = row("id")
                If id1 <> 0 And id2 <> 0 Then
                    Exit For
                End If
            Next
            ' If either end has no match, id1 is set to 0.
            If id1 = 0 Or id2 = 0 Then id1 = 0

            '已经存在同样的线，则不写
            For Each row In mydataset.Tables("TempLine").Rows
                ' Only the same N1 and N2 in the same order count as a repeat; A→B and B→A are
                ' both kept and left to DeleteDoubleLine.
                If (row("N1") - id1) ^ 2 + (row("N2") - id2) ^ 2 = 0 Then
                    GoTo 200
                End If
            Next
            row = mydataset.Tables("TempLine").NewRow
            row("ID") = ii
            row("N1") = id1
            row("N2") = id2
            mydataset.Tables("TempLine").Rows.Add(row)
200:    Next ii

        NPoint = mydataset.Tables("TempPoint").Rows.Count
        NLine = mydataset.Tables("TempLine").Rows.Count

        '将临时表数据写入点表和线表中
        ii = 1
        ' Rows come back in the order they were added, so point ii takes ID ii and the segment end
        ' IDs stay valid.
        For Each row In mydataset.Tables("TempPoint").Rows
            Point(ii, 1) = row("x")
            Point(ii, 2) = row("y")
            ii = ii + 1
        Next

        ii = 1
        For Each row In mydataset.Tables("TempLine").Rows
            Line(ii, 1) = row("N1")
            Line(ii, 2) = row("N2")
            ii = ii + 1
        Next
    End Sub


    Public Sub get_min_xy_ID(ByRef XY(,) As Double, ByRef NPoint As Integer, ByRef ID As Integer)
        On Error Resume Next
        Dim ii As Integer, IsOK As Integer, Minx As Double, Miny As Double
        ' Only points with a counter above 0 count; with none, ID is 0.
        IsOK = 0
        For ii = 1 To NPoint
            If XY(ii, 3) > 0 Then IsOK = 1
        Next
        If IsOK = 0 Then
            ID = 0
            Exit Sub
        End If
        IsOK = 0
        For ii = 1 To NPoint
            If XY(ii, 3) > 0 Then
                If IsOK = 0 Then
                    Minx = XY(ii, 1)
                    IsOK = 1
                Else
                    Minx = Math.Min(Minx, XY(ii, 1))
                End If
            End If
        Next ii
        IsOK = 0
        For ii = 1 To NPoint
            If XY(ii, 3) > 0 And XY(ii, 1) = Minx Then
                If IsOK = 0 Then
                    Miny = XY(ii, 2)
                    IsOK = 1
                Else
                    Miny = Math.Min(Miny, XY(ii, 2))
                End If
            End If
        Next ii
        ' The final search matches on coordinates over all points and returns the first match.
        For ii = 1 To NPoint
            If Minx = XY(ii, 1) And Miny = XY(ii, 2) Then
                Exit For
            End If

        Next
100:    ID = ii
    End Sub

    ''' <summary>
    ''' Returns the signed area (positive for counterclockwise order) and, through CenterX and
    ''' CenterY, the area-weighted centroid sum. Triangles (1,2,3), (3,4,5), … are summed by
    ''' area_sum, and the polygon of odd-numbered vertices plus the last vertex is handled
    ''' recursively. For the unit square (0,0), (1,0), (1,1), (0,1) this gives triangle 1-2-3 plus
    ''' triangle 1-3-4, 0.5 + 0.5 = 1.
    ''' </summary>
    Public Function area(ByRef node As Double(,), ByRef n As Integer, ByRef CenterX As Double, ByRef CenterY As Double) As Double
        On Error Resume Next
        Dim areax1 As Double, areax2 As Double, nodex2(,) As Double, I As Integer, X22 As Double, y22 As Double, Cx As Double, Cy As Double
        If n < 3 Then
            area = 0.0
        ElseIf n = 3 Then
            area = AREA_OF_TRI(node(1, 1), node(1, 2), node(2, 1), node(2, 2), node(3, 1), node(3, 2))
            Call CENTER_OF_TRI(node(1, 1), node(1, 2), node(2, 1), node(2, 2), node(3, 1), node(3, 2), Cx, Cy)
            CenterX = area * Cx
            CenterY = area * Cy
        Else
            ' n = 5 keeps vertices 1, 3 and 5; n = 6 keeps 1, 3, 5 and 6, which also covers the
            ' leftover triangle 5-6-1.
            ReDim nodex2(n, 2)
            For I = 1 To n \ 2
                nodex2(I, 1) = node(2 * I - 1, 1)
                nodex2(I, 2) = node(2 * I - 1, 2)
            Next I
            nodex2(n \ 2 + 1, 1) = node(n, 1)
            nodex2(n \ 2 + 1, 2) = node(n, 2)
            areax1 = area(nodex2, n \ 2 + 1, X22, y22)
            areax2 = area_sum(node, n, Cx, Cy)
            CenterX = X22 + Cx
            CenterY = y22 + Cy
            area = areax1 + areax2
        End If
    End Function
    Public Function area_sum(ByRef node As Double(,), ByRef n As Integer, ByRef x As Double, ByRef y As Double) As Double
        On Error Resume Next
        Dim areax11, areax22, v1 As Double
        area_sum = 0.0
        areax11 = 0.0
        areax22 = 0.0
        ' Steps by 2 so consecutive triangles share a vertex; each centroid is weighted by its
        ' area before summing.
        For I = 1 To n - 2 Step 2
            v1 = AREA_OF_TRI(node(I, 1), node(I, 2), node(I + 1, 1), node(I + 1, 2), node(I + 2, 1), node(I + 2, 2))
            area_sum = area_sum + v1
            Call CENTER_OF_TRI(node(I, 1), node(I, 2), node(I + 1, 1), node(I + 1, 2), node(I + 2, 1), node(I + 2, 2), x, y)
            areax11 = areax11 + v1 * x
            areax22 = areax22 + v1 * y
        Next I
        x = areax11
        y = areax22
    End Function
    Public Function AREA_OF_TRI(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double, ByRef Y3 As Double) As Double
        On Error Resume Next
        Dim AX1, AX2, AY1, AY2 As Double
        AX1 = X2 - X1
        AX2 = X3 - X2
        AY1 = Y2 - Y1
        AY2 = Y3 - Y2
        ' Half the cross product of two edges; (0,0), (1,0), (0,1) gives (1·1 − (−1)·0)/2 = 0.5,
        ' and clockwise order gives a negative value.
        AREA_OF_TRI = (AX1 * AY2 - AX2 * AY1) / 2
    End Function
    Public Sub CENTER_OF_TRI(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double, ByRef Y3 As Double, ByRef x As Double, ByRef y As Double)
        On Error Resume Next
        Dim x11, y11, x22, y22 As Double
        ' The centroid is the meeting point of two medians: from vertex 1 to the middle of side
        ' 2-3 and from vertex 2 to the middle of side 1-3.
        x11 = (X2 + X3) / 2
        x22 = (X1 + X3) / 2
        y11 = (Y2 + Y3) / 2
        y22 = (Y1 + Y3) / 2
        Call CROSSING_OF_LINES(X1, Y1, x11, y11, X2, Y2, x22, y22, x, y)
    End Sub
    '判定是否在区域内，采用求相的个数的原理求解。
    '将相交点设置成0.0001单位。
    Public Function IsInPoly(ByVal x0 As Double, ByVal y0 As Double, ByRef Poly(,) As Double, ByVal Npoly As Integer) As Boolean
        ' Casts a horizontal ray from (x0, y0) to x0 + 100000 and counts edge crossings: an odd
        ' count means inside. A point at the polygon's reference point, on a vertex or on an edge
        ' returns True at once, and an empty polygon returns False.
        On Error Resume Next
        Dim CrossN As Double, xylist As List(Of EasyTool.EsTLPoint2D), I As Integer, eps As Double, xm, ym, xp, yp, x1, y1, x2 As Double
        Dim y2, xb, yb As Double
        If Npoly = 0 Then
            Return False
        End If
        xylist = New List(Of EasyTool.EsTLPoint2D)
        For I = 1 To Npoly
            xylist.Add(New EasyTool.EsTLPoint2D(0, Poly(I, 1), Poly(I, 2)))
        Next
        xb = 0.0
        yb = 0.0
        Dim area As Double
        ' ComputeArea's by-reference outputs are divided by the area to get the reference point
        ' compared below.
        area = EasyTool.EsTLGeometry.ComputeArea(xylist, xb, yb)
        xb = xb / area
        yb = yb / area
        If Math.Abs(xb - x0) < 0.001 And Math.Abs(yb - y0) < 0.001 Then Return True
        CrossN = 0
        eps = 0.001
        xm = x0
        ym = y0
        xp = 100000 + xm
        yp = y0
        For I = 1 To Npoly
            x1 = Poly(I, 1)
            y1 = Poly(I, 2)
            If I <> Npoly Then
                x2 = Poly(I + 1, 1)
                y2 = Poly(I + 1, 2)
            Else
                x2 = Poly(1, 1)
                y2 = Poly(1, 2)
            End If
            If Math.Abs(x0 - Poly(I, 1)) < eps And Math.Abs(y0 - Poly(I, 2)) < eps Then
                Return True
            End If
            If CROSSING_OF_LINES(xm, ym, xp, yp, x1, y1, x2, y2, xb, yb) = True Then
                '再判定是否是第2个点
                If Math.Abs(x0 - xb) < eps And Math.Abs(y0 - yb) < eps Then Return True
                If xb < xm Then Continue For  '交点不再射线上，则一定不是有效点
                ' A crossing at a vertex adds 0.5 because both edges meeting there are hit, giving
                ' 1 in total.
                If Math.Abs(xb - x1) < eps And Math.Abs(yb - y1) < eps Or Math.Abs(xb - x2) < eps And Math.Abs(yb - y2) < eps Then
                    '求相交的是顶点Point数
                    CrossN = CrossN + 0.5
                Else
                    CrossN = CrossN + 1
                End If
            End If
        Next
        ' Parity test: 3 gives 3 − 1·2 = 1, inside; 2 gives 0, outside; a lone half count such as
        ' 1.5 is also nonzero and counts as inside.
        If CrossN - Int(CrossN / 2) * 2 = 0 Then Return False Else Return True
    End Function
    '求交点，他比线段的判定要严格，只判定到延长线是否相交，
    '加个误差，一个误差内都算相交，否则画轮廓区的时候变化的交点不正确。
    Public Shared Function CROSSING_OF_LINES(ByRef x1 As Double, ByRef y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef x3 As Double, ByRef Y3 As Double, ByRef X4 As Double, ByRef Y4 As Double, ByRef X As Double, ByRef Y As Double) As Boolean
        ' Same line intersection as Crossing_Of_Line but Shared and with a 0.01 tolerance, so
        ' crossings slightly off a segment still count; CENTER_OF_TRI and IsInPoly use it.
        On Error Resume Next
        Dim AX2, AX3, AY2, AY3 As Double
        Dim L3, L41, Lx, Lx1, Lx2 As Double
        '是否相交，尚需要验证范围
        AX2 = X2 - x1
        AX3 = X4 - x3
        AY2 = Y2 - y1
        AY3 = Y4 - Y3
        '第一根线的格式为0=x*(AY2)-Y*(AX2)+y1*AX2-x1*AY2
        '第二根线的格式为0=x*(AY3)-Y*(AX3)+Y3*AX3-x3*AY3
        '转换格式，再求（X，Y)，分母为0时，两根线平行，事实上是一根线
        Dim absB As Double
        If AX2 * AY3 - AY2 * AX3 <> 0 Then
            absB = (-x1 * AY3 + AX3 * y1 - AX3 * Y3 + x3 * AY3) / (AX2 * AY3 - AY2 * AX3)
        Else
            '平行线，则下面两点坐标即可
            X = x1
            Y = y1
            CROSSING_OF_LINES = False
            Exit Function
        End If
        '交点计算
        X = x1 + absB * AX2
        Y = y1 + absB * AY2
        '计算
        L3 = Math.Sqrt((x3 - X4) ^ 2 + (Y3 - Y4) ^ 2)
        Dim L31 As Double = Math.Sqrt((X - x3) ^ 2 + (Y - Y3) ^ 2)
        L41 = Math.Sqrt((X - X4) ^ 2 + (Y - Y4) ^ 2)
        Lx = Math.Sqrt((x1 - X2) ^ 2 + (y1 - Y2) ^ 2)
        Lx1 = Math.Sqrt((X - x1) ^ 2 + (Y - y1) ^ 2)
        Lx2 = Math.Sqrt((X - X2) ^ 2 + (Y - Y2) ^ 2)
        If Math.Abs((L31 + L41 - L3)) <= 0.01 And Math.Abs((Lx1 + Lx2 - Lx)) <= 0.01 Then
            CROSSING_OF_LINES = True
        Else
            CROSSING_OF_LINES = False
        End If
    End Function

    Private Sub ButtonAutoCreateSoilArea_Click(sender As Object, e As EventArgs) Handles ButtonAutoCreateSoilArea.Click
        Call AutoCreateSoilArea()
    End Sub

    Private Sub ButtonAutoCombination_Click(sender As Object, e As EventArgs) Handles ButtonAutoCombination.Click
        ' Existing combinations are removed first, so the non-seismic set is numbered from 1 and
        ' the seismic set continues after it.
        mydataset.Tables("SlopeLoadCombination").Rows.Clear()
        Call AutoCombination(False)
        If mydataset.Tables("WallCommon").Rows(0).Item("WithSeismic") = True Then
            Call AutoCombination(True)
        End If
    End Sub
    '自动生成组合
    Public Sub AutoCombination(Isseismic As Boolean)
        ' Builds one combination per checked water level and design load (LoadType 8, ID below
        ' 200) with that load in LoadID1, or one load-free combination per water level when there
        ' are no such loads. Two checked levels and three loads give IDs 1–6, and a seismic call
        ' afterwards adds 7–12.
        Dim ID As Integer '组合ID
        '按照水位类型、是否地震状况组合，按照荷载工况组合
        ID = mydataset.Tables("SlopeLoadCombination").Rows.Count
        Dim LoadNames() As String = {"极端高水位自重", "设计高水位自重", "设计低水位自重", "极端低水位自重"}
        ' CheckWater picks the water levels to combine; their IDs must be 1 to 4 to index the name
        ' array.
        For Each rowq In mydataset.Tables("WaterLevel").Select("CheckWater=true")
            Dim alltemp() As DataRow = mydataset.Tables("DesignLoad").Select("LoadType=8 and ID<200")
            If alltemp.Count = 0 Then
                ID = ID + 1
                Dim newrow = mydataset.Tables("SlopeLoadCombination").Rows.Add
                newrow("CombinationID") = ID
                newrow("IsSeismic") = Isseismic
                newrow("WaterLevel") = rowq("ID")
                ' Seismic rows get an extra prefix so their labels differ from the non-seismic
                ' ones.
                newrow("LoadNames") = If(Isseismic, "(地震状况)", "") & LoadNames(rowq("ID") - 1)
            Else
                For Each row In alltemp
                    ID = ID + 1
                    Dim newrow = mydataset.Tables("SlopeLoadCombination").Rows.Add
                    newrow("CombinationID") = ID
                    newrow("IsSeismic") = Isseismic
                    newrow("WaterLevel") = rowq("ID")
                    newrow("LoadID1") = row("id")
                    newrow("LoadNames") = If(Isseismic, "(地震状况)", "") & LoadNames(rowq("ID") - 1) & "+" & row("name")
                Next
            End If
        Next

    End Sub


    ''' <summary>
    ''' Moves node TxtNodeID to (x0, z0) and scales every node about it by sc, rounding to 2
    ''' decimals: reference (10, 5), target (0, 0) and scale 2 map (12, 6) to (4, 2). An unknown
    ''' node ID changes nothing, and a blank scale reads as 0, which puts every node on the target
    ''' point.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim x0, y0, x1, y1, sc As Double
        Dim rows() As DataRow = mydataset.Tables("SlopeNode").Select("ID=" & Val(TxtNodeID.Text))
        Dim dr As DataRow
        If rows.Length > 0 Then
            x0 = Val(TxtX0.Text)
            y0 = Val(txtz0.Text)
            sc = Val(txtscale.Text)
            x1 = rows(0).Item("x")
            y1 = rows(0).Item("y")
            For Each dr In mydataset.Tables("SlopeNode").Rows
                dr("x") = Math.Round(x0 + (dr("x") - x1) * sc, 2)
                dr("y") = Math.Round(y0 + (dr("y") - y1) * sc, 2)
            Next
        End If
    End Sub
End Class
