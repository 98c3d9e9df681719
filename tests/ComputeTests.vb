Imports System.ComponentModel

''' <summary>
''' The computations of FrmSolveSet (structure forces; stability, bearing and settlement) and FrmSlopeSolve, run
''' through their buttons on a new project, and what the result tables and the view selection hold afterwards.
''' </summary>
Public Class ComputeTests
    ''' <summary>
    ''' Reads the rows of the named table from the data set that EasyDB.StructureKit.GetData returns
    ''' at call time, so each call sees rows that earlier steps added or removed. A table name the
    ''' set lacks gives Nothing from the Tables lookup and fails on Rows.
    ''' </summary>
    Private Shared Function Rows(table As String) As List(Of DataRow)
        Return EasyDB.StructureKit.GetData().Tables(table).Rows.Cast(Of DataRow)().ToList()
    End Function

    ''' <summary>
    ''' Turns one column into the sorted set of its distinct integer values, so tables can be
    ''' compared by which IDs they hold, whatever their row order or repetition; for example, 3, 1,
    ''' 3 gives {1, 3}. CInt fails on a DBNull cell.
    ''' </summary>
    Private Shared Function IDs(rowList As IEnumerable(Of DataRow), column As String) As Integer()
        Return rowList.Select(Function(r) CInt(r(column))).Distinct().OrderBy(Function(i) i).ToArray()
    End Function

    ''' <summary>Shows the solve form and answers the end message of the button's computation; the form is closed as the
    ''' program closes it, so that it lets go of the shared message events.</summary>
    Friend Shared Function Solve(main As MainForm, handler As String, Optional check As Action(Of FrmSolveSet) = Nothing) As List(Of String)
        ' The solve form gets the main form before it is shown. The check runs after the end
        ' message is answered but while the form is still open, so it can still read its label,
        ' list and progress bars. Finally closes the form even when an assertion in check throws.
        Dim f As New FrmSolveSet With {.Mainformshow = main}
        f.Show()
        Try
            ' Callers apply Single to the returned texts, so the button's computation must show
            ' exactly one message box, answered here with OK.
            Dim boxes = Answering(DialogResult.OK, Sub() Click(f, handler))
            check?.Invoke(f)
            Return boxes
        Finally
            f.Close()
        End Try
    End Function

    ''' <summary>立即计算>>> as the program joins it: the click starts the worker, the UI pumps until it has completed.</summary>
    Private Shared Function RunSlope(f As FrmSlopeSolve) As List(Of String)
        ' The worker and the run button are fetched before the click so the wait loop can poll
        ' them without looking them up again.
        Dim worker = CType(Member(f, "BackgroundWorker1"), BackgroundWorker)
        Dim run = Find(Of Button)(f, "cmdCumputing")
        Return Answering(DialogResult.OK, Sub()
                                              Click(f, "Button1_Click")
                                              Dim limit = DateTime.Now.AddSeconds(30)
                                              ' Waiting ends only when the worker is idle and the
                                              ' run button is enabled again, or after 30 seconds.
                                              ' DoEvents keeps this UI thread pumping so the
                                              ' worker's completion and its message box can run.
                                              ' Reaching the limit returns without failing, and
                                              ' the result assertions that follow fail instead.
                                              While (worker.IsBusy OrElse Not run.Enabled) AndAlso DateTime.Now < limit
                                                  Application.DoEvents()
                                                  Threading.Thread.Sleep(5)
                                              End While
                                          End Sub)
    End Function

    ''' <summary>导入DXF文件, with the file dialog answered by the given path.</summary>
    Private Shared Sub ImportDxf(f As FrmSlopeSolve, file As String)
        ' The path answers the open-file dialog; the later call with Nothing stands for a
        ' cancelled dialog. The import click runs inside ChoosingFile, whose result must be True.
        Assert.True(ChoosingFile(CType(Member(f, "OpenFileDialog1"), OpenFileDialog), file, Sub() Click(f, "ButDXF_Click")))
    End Sub

    ''' <summary>An ASCII DXF with two closed LWPOLYLINEs that share an edge (0,5)-(20,5), and an open ground line.</summary>
    Private Shared Function WriteDxf() As String
        ' Builds one LWPOLYLINE entity as DXF group-code and value lines: 90 is the vertex count,
        ' 70 the closed flag (1 closed, 0 open), and each vertex a 10 (x) and 20 (y) pair. For
        ' example {0, 0, 20, 0} gives count 2, then 10/0, 20/0, 10/20, 20/0.
        Dim polyline = Function(closed As Boolean, xy As Integer()) _
            String.Join(vbLf, {"0", "LWPOLYLINE", "90", CStr(xy.Length \ 2), "70", If(closed, "1", "0")}.Concat(
                Enumerable.Range(0, xy.Length \ 2).SelectMany(Function(i) {"10", CStr(xy(2 * i)), "20", CStr(xy(2 * i + 1))})))
        ' The file has a fixed name in the temp folder, so each call overwrites the last one; the
        ' tests that write it delete it at their end.
        Dim file = Path.Combine(Path.GetTempPath(), "ComputeTests.dxf")
        ' Only an ENTITIES section is written. The first polygon is the 20 by 5 rectangle, and the
        ' second starts on the shared edge and rises to (20, 8) and (0, 10).
        IO.File.WriteAllText(file, String.Join(vbLf, {"0", "SECTION", "2", "ENTITIES",
            polyline(True, {0, 0, 20, 0, 20, 5, 0, 5}), polyline(True, {0, 5, 20, 5, 20, 8, 0, 10}), polyline(False, {0, 10, 20, 8}),
            "0", "ENDSEC", "0", "EOF"}))
        Return file
    End Function

    <Fact>
    Public Sub StructureForceFillsTheResultTablesAndShowsItsEnd()
        Using main = StartMainForm()
            ' These checks run on the still-open solve form: the end label, the reinforcement step
            ' in the list, and both progress bars at 100.
            Dim boxes = Solve(main, "CMDCompute_Click", Sub(f)
                                                           Assert.Equal("计算结束!", Find(Of Label)(f, "Labmsg").Text)
                                                           Assert.Contains("计算配筋!", Find(Of ListBox)(f, "ListBox1").Items.Cast(Of String)())
                                                           Assert.Equal(100, Find(Of ProgressBar)(f, "ProgressBar1").Value)
                                                           Assert.Equal(100, Find(Of ProgressBar)(f, "ProgressBar2").Value)
                                                       End Sub)
            Assert.Contains("求解完成", boxes.Single())
            ' Step and Expression are concatenated per row, so step 1 with 预制板搁置阶段 gives 1预制板搁置阶段,
            ' and a new project must have exactly these four stages in this order.
            Assert.Equal({"1预制板搁置阶段", "2浮游阶段", "3施工阶段", "4使用阶段"}, Rows("StepExpression").Select(Function(r) r("Step") & r("Expression")))

            Dim combinations = Rows("DesignLoadCombinationList")
            ' The force result holds rows for every CombinationID of the combination list and for
            ' no other ID.
            Assert.Equal(IDs(combinations, "CombinationID"), IDs(Rows("PlaneForceCombinationResult"), "CombinationID"))
            ' The envelope result holds exactly the envelope IDs 1 to 5.
            Assert.Equal({1, 2, 3, 4, 5}, IDs(Rows("PlaneForceEnvelopeResult"), "CombinationID"))
            ' One reinforcement row per plate location that has a thickness.
            Dim steel = Rows("PlaneSteelBarResult")
            Assert.NotEmpty(steel)
            ' Distinct locations equal to the row count means no location has two reinforcement
            ' rows.
            Assert.Equal(steel.Count, IDs(steel, "Location").Length)
            ' The beam groups are the divide-beam lines of the floor grid.
            Dim groups = Rows("DownBucketFloorGridSystem").Where(Function(r) CInt(r("Type")) = 2).Count()
            ' Only combinations with ForceCombination true count. Beam force rows are groups times
            ' these combinations; for example, 3 groups and 10 such combinations must give 30
            ' rows.
            Dim forceCombinations = EasyDB.StructureKit.GetData().Tables("DesignLoadCombinationList").Select("ForceCombination=true").Length
            Assert.Equal(groups * forceCombinations, Rows("BeamForceCombinationResult").Count)
            ' Beam IDs run from 1 to the group count without gaps, with two steel rows and one
            ' stirrup row per beam.
            Assert.Equal(Enumerable.Range(1, groups).ToArray(), IDs(Rows("BeamForceEnvelopeResult"), "BeamID"))
            Assert.Equal(2 * groups, Rows("BeamSteelBarResult").Count)
            Assert.Equal(groups, Rows("BeamStirrupBarResult").Count)
            ' A new project has no piles.
            Assert.Empty(Rows("PileSectionCheckResult"))
            ' The pile section goes to the solver with its own moments of inertia and section modulus.
            Dim pile = Rows("PileSection")(0), section = Rows("BeamSection").Single(Function(r) CInt(r("ID")) = CInt(pile("ID")))
            ' The pile and beam section rows are matched by their shared ID.
            Assert.Equal({pile("Ix"), pile("Iy"), pile("W")}, {section("Ix1"), section("Iy1"), section("Wx1")})
            ' Both division plates of the using stage (sections 32 and 33) take the plate thickness.
            Dim bucket = Rows("BucketParameter")(0)
            ' Where keeps table order, so the two h1 values of sections 32 and 33 are both
            ' compared with the one plate thickness.
            Assert.Equal({bucket("DownDivisionPlateH"), bucket("DownDivisionPlateH")}, Rows("FaceSection").Where(Function(r) {32, 33}.Contains(CInt(r("ID")))).Select(Function(r) r("h1")))
        End Using
    End Sub

    <Fact>
    Public Sub ACombinationAddedInTheLoadDialogTakesItsLoadsStageAndIsSolvedAndShown()
        Using main = StartMainForm()
            ' 添加一组 in 荷载组合: 设计高水位自重 + 设计高水位主动土压力(右边), both loads of stage 4.
            Dim f As New FrmLoad With {.Mainformshow = main}
            f.Show()
            ' Ticks exactly the two given loads in the dialog's candidate table and presses add.
            ' It then returns the single list row of ID 1 whose first two loads are those IDs and
            ' whose third is 0; Single fails when the add made none or more than one.
            Dim AddCombination = Function(id1 As Integer, id2 As Integer)
                                     For Each r As DataRow In CType(Member(f, "LoadListTable"), DataTable).Rows
                                         r("选择") = (r("ID") = id1 OrElse r("ID") = id2)
                                     Next
                                     Click(f, "cmdaddcombination_Click")
                                     Return Rows("DesignLoadCombinationList").Single(Function(r) CInt(r("ID")) = 1 AndAlso CInt(r("LoadID1")) = id1 AndAlso CInt(r("LoadID2")) = id2 AndAlso CInt(r("LoadID3")) = 0)
                                 End Function
            Dim added = AddCombination(2, 12)
            ' 均匀抽气 + 局部抽气 are loads of stage 3 (施工阶段).
            Assert.Equal(3, CInt(AddCombination(86, 87)("Step")))
            Click(f, "ButOK_Click")
            ' The row object returned before 确定 is read again after it, so Step and LoadNames are
            ' the values the dialog has set on that same row by then.
            Assert.Equal(4, CInt(added("Step")))
            ' LoadNames joins the load names of the combination with +.
            Assert.Equal("设计高水位自重+设计高水位主动土压力(右边)", added("LoadNames"))

            Assert.Contains("求解完成", Solve(main, "CMDCompute_Click").Single())
            ' CombinationID is read after the solve and is the key that both the result table and
            ' the result form are checked with.
            Dim id = CInt(added("CombinationID"))
            Assert.Contains(id, IDs(Rows("PlaneForceCombinationResult"), "CombinationID"))
            ' 效应组合值结果 lists it under its type and shows its rows.
            Using shown As New FrmForceCombinationResult With {.Mainformshow = main}
                shown.Show()
                ' The combo must accept the new combination's ID as its value; the grid then shows
                ' exactly that ID's force rows, and at least one.
                Find(Of ComboBox)(shown, "CboLoads").SelectedValue = id
                Assert.Equal(id, Find(Of ComboBox)(shown, "CboLoads").SelectedValue)
                Assert.Equal(Rows("PlaneForceCombinationResult").Where(Function(r) CInt(r("CombinationID")) = id).Count(), Find(Of DBTABLE)(shown, "Dbtable1").RowCount)
                Assert.NotEqual(0, Find(Of DBTABLE)(shown, "Dbtable1").RowCount)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub StabilityBearingAndSettlementWriteOneRowPerStabilityCombination()
        Using main = StartMainForm()
            Assert.Contains("求解完成", Solve(main, "Button1_Click").Single())
            ' Only combinations with a nonzero StableCombination are written. Their ID decides the
            ' table: ID 5 goes to SeidimentResult, ID 4 to FoundationResult, and IDs below 4 to
            ' both stability tables.
            Dim stable = Rows("DesignLoadCombinationList").Where(Function(r) CInt(r("StableCombination")) <> 0).ToList()
            Assert.Equal(IDs(stable.Where(Function(r) CInt(r("ID")) = 5), "CombinationID"), IDs(Rows("SeidimentResult"), "CombinationID"))
            Assert.Equal(IDs(stable.Where(Function(r) CInt(r("ID")) = 4), "CombinationID"), IDs(Rows("FoundationResult"), "CombinationID"))
            Dim checks = stable.Where(Function(r) CInt(r("ID")) < 4).ToList()
            Assert.NotEmpty(checks)
            For Each table In {"OvertureStableResult", "SlideStableResult"}
                ' Each check combination gets one overturning row and one sliding row; the Single
                ' lookup also requires CombinationIDs to be unique among the checks.
                Assert.Equal(checks.Count, Rows(table).Count)
                For Each r In Rows(table)
                    ' StableCombination 1 is a check to the front, any other a check to the back.
                    Dim front = CInt(checks.Single(Function(c) CInt(c("CombinationID")) = CInt(r("CombinationID")))("StableCombination")) = 1
                    ' A row is to the front exactly when FrontOrBack starts with 向前, and to the
                    ' back otherwise.
                    Assert.Equal(front, CStr(r("FrontOrBack")).StartsWith("向前"))
                Next
            Next
            ' With no piles, the pile resistance table stays empty after this solve too.
            Assert.Empty(Rows("PileResitanceResult"))
        End Using
    End Sub

    <Fact>
    Public Sub SlopeRunOnTheAutomaticRegionWritesASurfaceAndItsBeltsPerCombination()
        Using main = StartMainForm()
            Dim f As New FrmSlopeSolve With {.Mainformshow = main}
            f.Show()
            ' The soil areas and the load combinations are both generated automatically, and both
            ' must be nonempty for the ID comparisons after the run to prove anything.
            Click(f, "ButtonAutoCreateSoilArea_Click")
            Click(f, "ButtonAutoCombination_Click")
            Assert.NotEmpty(Rows("SlopeArea"))
            Dim combinations = IDs(Rows("SlopeLoadCombination"), "CombinationID")
            Assert.NotEmpty(combinations)

            Assert.Contains("计算完毕", RunSlope(f).Single())
            ' With the default surface type, every slope combination gets arc-face and soil-belt
            ' rows and no compound rows.
            Assert.Equal(combinations, IDs(Rows("ArcFaceResult"), "CombinationID"))
            Assert.Equal(combinations, IDs(Rows("SoilBeltResult"), "CombinationID"))
            Assert.Empty(Rows("CompoundArcFaceResult"))

            ' A compound slip surface writes its surfaces to the other table.
            Find(Of ComboBox)(f, "CBOSlideFaceType").SelectedIndex = 1
            ' The second run replaces the first run's results, which is why the plain arc table is
            ' empty afterwards.
            RunSlope(f)
            Assert.Equal(combinations, IDs(Rows("CompoundArcFaceResult"), "CombinationID"))
            Assert.Empty(Rows("ArcFaceResult"))

            ' 确定 closes the form; closing names each combination after its water level and loads.
            Dim water = CInt(Rows("SlopeLoadCombination")(0)("WaterLevel"))
            Click(f, "ButOk_Click")
            Assert.True(f.IsDisposed)
            ' WaterLevel counts from 1 into the four names, so level 2 must give LoadNames
            ' starting with 设计高水位: after closing.
            Assert.StartsWith({"极端高水位", "设计高水位", "设计低水位", "极端低水位"}(water - 1) & ":", CStr(Rows("SlopeLoadCombination")(0)("LoadNames")))

            ' 边坡稳定分析>> opens the form as a dialog on the main form; 确定 closes it.
            Dim handedOn As MainForm = Nothing
            ' Button2_Click opens the slope form modally, so only the timer, ticking inside that
            ' dialog's message loop, can find it and press 确定. Stopping the timer first keeps a
            ' later tick from acting twice. The main form the dialog was given is saved before
            ' main is set on it.
            Using timer As New Timer With {.Interval = 50}
                AddHandler timer.Tick, Sub()
                                           Dim opened = Application.OpenForms.OfType(Of FrmSlopeSolve)().FirstOrDefault()
                                           If opened Is Nothing Then Return
                                           timer.Stop()
                                           handedOn = opened.Mainformshow
                                           opened.Mainformshow = main
                                           Click(opened, "ButOk_Click")
                                       End Sub
                timer.Start()
                ' Solve returns once the dialog has closed; its message texts are not checked
                ' here.
                Solve(main, "Button2_Click")
            End Using
            ' Same proves that the dialog received this very main form instance, not a copy or
            ' another form.
            Assert.Same(main, handedOn)
        End Using
    End Sub

    <Fact>
    Public Sub DxfImportGivesAreasSharedPointsAndTheGroundLineAndASlopeRunOnThem()
        Dim file = WriteDxf()
        Using main = StartMainForm()
            Dim f As New FrmSlopeSolve With {.Mainformshow = main}
            f.Show()
            ImportDxf(f, file)
            ' Nodes print as ID:x,y in table order, so the comparison checks numbering as well as
            ' coordinates.
            Dim nodes = Rows("SlopeNode").Select(Function(r) $"{r("ID")}:{r("x")},{r("y")}").ToArray()
            ' The shared edge points (0, 5) and (20, 5) are stored once. The second polygon reuses
            ' nodes 4 and 3 and adds only 5 and 6.
            Assert.Equal({"1:0,0", "2:20,0", "3:20,5", "4:0,5", "5:20,8", "6:0,10"}, nodes)
            ' Area lists node IDs in vertex order, for example 4,3,5,6 for the upper polygon.
            Assert.Equal({"1,2,3,4", "4,3,5,6"}, Rows("SlopeArea").Select(Function(r) CStr(r("Area"))).ToArray())
            ' The first area's x0 and y0 are its centroid: the 20 by 5 rectangle gives (10, 2.5).
            Assert.Equal({10.0, 2.5}, {CDbl(Rows("SlopeArea")(0)("x0")), CDbl(Rows("SlopeArea")(0)("y0"))})
            ' The open polyline becomes the ground line from node 6 (0, 10) to node 5 (20, 8).
            Assert.Equal({6, 5}, Rows("SlopeGroundLine").Select(Function(r) CInt(r("NodeID"))).ToArray())
            ' A cancelled file dialog leaves the imported geometry as it is.
            ImportDxf(f, Nothing)
            Assert.Equal(nodes, Rows("SlopeNode").Select(Function(r) $"{r("ID")}:{r("x")},{r("y")}").ToArray())
            Assert.Equal(2, Rows("SlopeArea").Count)
            Assert.Equal(2, Rows("SlopeGroundLine").Count)

            ' The run uses automatic combinations on the imported areas, and every combination
            ' must reach the arc-face results.
            Click(f, "ButtonAutoCombination_Click")
            RunSlope(f)
            Assert.Equal(IDs(Rows("SlopeLoadCombination"), "CombinationID"), IDs(Rows("ArcFaceResult"), "CombinationID"))
            Assert.NotEmpty(Rows("SoilBeltResult"))
            ' The slope form is outside the Using, so it is disposed explicitly before the main
            ' form.
            f.Dispose()
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub CoordinateTransformsMoveAndScaleTheNodesAndTheAreaShowRecomputesTheCentroids()
        Dim file = WriteDxf()
        Using main = StartMainForm()
            Dim f As New FrmSlopeSolve With {.Mainformshow = main}
            f.Show()
            ImportDxf(f, file)
            ' Each call looks the row up again, so it sees coordinates that the transforms
            ' changed.
            Dim node = Function(id As Integer) Rows("SlopeNode").Single(Function(r) CInt(r("ID")) = id)

            ' 土层区域显示 and its 坐标转换: node 1 to (10, 0) at scale 1; the areas' label points follow.
            Dim show As New FrmSoilAreaShow
            show.Show()
            Find(Of TextBox)(show, "TxtID").Text = "1"
            Find(Of TextBox)(show, "Txtx0").Text = "10"
            Find(Of TextBox)(show, "Txty0").Text = "0"
            Find(Of TextBox)(show, "TxtScale").Text = "1"
            ' Moving node 1 from (0, 0) to (10, 0) at scale 1 shifts every node by (10, 0). Node 5
            ' goes from (20, 8) to (30, 8), and the first area's point goes from (10, 2.5) to (20,
            ' 2.5).
            Click(show, "Button1_Click")
            show.Dispose()
            Assert.Equal({30.0, 8.0}, {CDbl(node(5)("x")), CDbl(node(5)("y"))})
            Assert.Equal({20.0, 2.5}, {CDbl(Rows("SlopeArea")(0)("x0")), CDbl(Rows("SlopeArea")(0)("y0"))})

            ' 坐标转换(指定节点坐标，然后平移): node 1 back to the origin, everything twice as large.
            Find(Of TextBox)(f, "TxtNodeID").Text = "1"
            Find(Of TextBox)(f, "TxtX0").Text = "0"
            Find(Of TextBox)(f, "txtz0").Text = "0"
            Find(Of TextBox)(f, "txtscale").Text = "2"
            ' Node 1 is now at (10, 0). Placing it at (0, 0) and scaling by 2 about it gives node
            ' 5 ((30 − 10) × 2, 8 × 2) = (40, 16).
            Click(f, "Button1_Click_1")
            Assert.Equal({40.0, 16.0}, {CDbl(node(5)("x")), CDbl(node(5)("y"))})
            Assert.Equal({0.0, 0.0}, {CDbl(node(1)("x")), CDbl(node(1)("y"))})
            f.Dispose()
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub AfterARunTheGraphicsNodesSelectTheLoadCombinationOrEnvelopeTheViewShows()
        Using main = StartMainForm()
            ' A structure solve runs first so that combination and envelope results exist to
            ' select.
            Solve(main, "CMDCompute_Click")
            Dim results = EasyDB.StructureKit.StructureLoadAndResult
            Dim label = Find(Of Label)(main, "LabeLoadName")
            Dim tree = Find(Of TreeView)(main, "COMMAND_TREE")
            Dim node = Function(name As String) tree.Nodes.Find(name, True).Single()

            ' Takes the first load with ID above 0 that is flagged for the structure solve; its
            ' tree key is r5.r1.r followed by that ID.
            Dim load = EasyDB.StructureKit.GetData().Tables("DesignLoad").Select("ID>0 and IsStructureSolveLoad=true")(0)
            main.SelectResultShow(node("r5.r1.r" & CStr(load("ID"))))
            Assert.Equal(CInt(load("ID")), results.CurrentLoadID)
            Assert.Equal(CStr(load("Name")), label.Text)

            Dim combination = Rows("DesignLoadCombinationList").First(Function(r) CInt(r("ID")) = 1)
            Dim key = "r5.r2.r1.r" & CStr(combination("CombinationID"))
            ' Combination nodes answer only while forces are shown; Robot output switches to them.
            main.SelectResultShow(node(key))
            ' A value of 0 means the combination node selected no combination.
            Assert.Equal(0, results.Current_Combination_ID)
            Click(main, "MRobot_Click")
            Assert.True(Find(Of RadioButton)(main, "RadForce").Checked)
            main.SelectResultShow(node(key))
            Assert.Equal(CInt(combination("CombinationID")), results.Current_Combination_ID)
            ' For a combination, the label shows its load names followed by (组合值).
            Assert.Equal(CStr(combination("LoadNames")) & "(组合值)", label.Text)

            ' Envelope node 4 (正常使用极限状态标准组合) shows envelope 5.
            main.SelectResultShow(node("r5.r3.r4"))
            Assert.Equal(5, results.Current_CombinationEnvelope_ID)
            Assert.Equal("正常使用极限状态标准组合(包络值)", label.Text)
            Assert.True(label.Visible)
        End Using
    End Sub
End Class
