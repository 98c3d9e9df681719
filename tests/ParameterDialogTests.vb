''' <summary>
''' The parameter dialogs (计算条件, 施工过程参数, 荷载组合, 钢筋设置) driven through their own handlers.
''' </summary>
Public Class ParameterDialogTests
    ''' <summary>Runs work; each form of type T shown meanwhile (modal or not) gets act and is then closed.</summary>
    Private Shared Function Driving(Of T As Form)(work As Action, act As Action(Of T)) As Integer
        ' The busy flag drops a tick that arrives while act is still running, for example while a
        ' clicked button pumps messages, so a form is not handled twice.
        Dim count As Integer = 0
        Dim busy = False
        WhileTicking(Sub()
                         If busy Then Return
                         busy = True
                         ' The forms are copied with ToList because closing a form changes
                         ' Application.OpenForms. Only visible forms count, so a form closed by
                         ' act is not handled again.
                         For Each f In Application.OpenForms.OfType(Of T)().Where(Function(x) x.Visible).ToList()
                             count += 1
                             act(f)
                             ' A form that act left open is closed here, which also ends a modal
                             ' dialog so that work can return.
                             If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                         Next
                         busy = False
                     End Sub, work)
        ' Tests use the count to require that the dialog appeared exactly once.
        Return count
    End Function

    ''' <summary>
    ''' Returns the names of the children of the first node under r5, which have the form r5.r1.r
    ''' followed by a load ID.
    ''' </summary>
    Private Shared Function LoadNodes(main As MainForm) As List(Of String)
        Dim tree = Find(Of TreeView)(main, "COMMAND_TREE")
        Return tree.Nodes("r5").Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Name).ToList()
    End Function

    <Fact>
    Public Sub BasicParameterFromTheMenuSavesEveryTabAndRebuildsLoadsAndTree()
        Dim main = StartMainForm()
        Dim ds As DataSet = EasyDB.StructureKit.GetData()
        Assert.Contains("r5.r1.r3", LoadNodes(main))
        ' The dialog is opened through the menu handler; Driving sets its controls and presses OK
        ' while it is shown.
        Dim shown = Driving(Of FrmBasicParameter)(Sub() Click(main, "T_BasicParameters_Click"),
            Sub(f)
                ' As the assertions below show, grade index 0 stores grade 1 with importance
                ' coefficient 1.1, and intensity index 2 stores intensity 8 with Kh 0.2.
                Find(Of ComboBox)(f, "CBO_JGDG").SelectedIndex = 0
                Find(Of CheckBox)(f, "ChK_ISDZ").Checked = True
                Find(Of ComboBox)(f, "CBODZLD").SelectedIndex = 2
                Find(Of TextBox)(f, "txtGroundLoad").Text = "25"
                Find(Of TextBox)(f, "TXTSW1").Text = "4.5"
                ' TXTSW1 writes water level ID 2, and unchecking CHK_SW2 clears CheckWater of
                ' water level ID 3.
                Find(Of CheckBox)(f, "CHK_SW2").Checked = False
                Find(Of TextBox)(f, "TxtFoundationmbCoeff").Text = "1.5"
                Click(f, "ButOK_Click")
            End Sub)
        Assert.Equal(1, shown)
        Dim wc = ds.Tables("WallCommon").Rows(0)
        Assert.Equal(1, wc("StructureGrade"))
        Assert.Equal(1.1, wc("StructureImportanceCoeffcient1"))
        Assert.Equal(True, wc("WithSeismic"))
        Assert.Equal(8, wc("SeismicIntensity"))
        Assert.Equal(0.2, wc("SeismicKh"))
        Assert.Equal(25.0, ds.Tables("BucketParameter").Rows(0)("GroundLoad"))
        Assert.Equal(1.5, ds.Tables("WallAnalyseParameter").Rows(0)("FoundationmbCoeff"))
        Assert.Equal(4.5, ds.Tables("WaterLevel").Select("ID=2")(0)("WaterLevel"))
        Assert.Equal(False, ds.Tables("WaterLevel").Select("ID=3")(0)("CheckWater"))
        ' CreateLoads: level 3 loads are gone, seismic earth pressure at level 2 is there; the tree follows.
        Assert.Empty(ds.Tables("DesignLoad").Select("WaterLevel=3"))
        Assert.Single(ds.Tables("DesignLoad").Select("ID=22"))
        Assert.DoesNotContain("r5.r1.r3", LoadNodes(main))
        Assert.Contains("r5.r1.r22", LoadNodes(main))
        ' The main form is disposed first; the same values are then read again from the data set
        ' that SavedAndReopened returns.
        main.Dispose()

        ds = SavedAndReopened()
        Assert.Equal(1.1, ds.Tables("WallCommon").Rows(0)("StructureImportanceCoeffcient1"))
        Assert.Equal(4.5, ds.Tables("WaterLevel").Select("ID=2")(0)("WaterLevel"))
        Assert.Single(ds.Tables("DesignLoad").Select("ID=22"))
    End Sub

    <Fact>
    Public Sub StructureGradeAndSeismicIntensityFillTheirCoefficients()
        Dim main = StartMainForm()
        Dim f As New FrmBasicParameter With {.Mainformshow = main}
        f.Show()
        Dim grade = Find(Of ComboBox)(f, "CBO_JGDG")
        Dim coeff = Find(Of TextBox)(f, "TXTJGXS")
        ' Grade indexes 0 to 2 give coefficients 1.1, 1 and 0.9. Each intensity index writes the
        ' same value into both the horizontal and the vertical seismic box.
        Dim expected() As String = {"1.1", "1", "0.9"}
        For i As Integer = 0 To 2
            grade.SelectedIndex = i
            Assert.Equal(expected(i), coeff.Text)
        Next
        Dim intensity = Find(Of ComboBox)(f, "CBODZLD")
        Dim g() As String = {"0.1", "0.15", "0.2", "0.3", "0.4"}
        For i As Integer = 0 To 4
            intensity.SelectedIndex = i
            Assert.Equal(g(i), Find(Of TextBox)(f, "TXTDZKH").Text)
            Assert.Equal(g(i), Find(Of TextBox)(f, "TXTDZKV").Text)
        Next
        f.Dispose()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub SoilEpCurveIsDrawnForASoilWithPointsAndRedrawnOnEdit()
        Dim main = StartMainForm()
        Dim f As New FrmBasicParameter With {.Mainformshow = main}
        f.Show()
        Find(Of TabControl)(f, "TabControl1").SelectedIndex = 2
        Dim soil = Find(Of ComboBox)(f, "CboSoil")
        Dim pic = Find(Of PictureBox)(f, "PictureBox1")
        ' Scans every second pixel column for a strongly red pixel (R above 200, G and B below
        ' 60), which is taken as the drawn curve.
        Dim HasRed = Function()
                         Dim bmp As Bitmap = pic.Image
                         For x As Integer = 0 To bmp.Width - 1 Step 2
                             For y As Integer = 0 To bmp.Height - 1
                                 Dim c = bmp.GetPixel(x, y)
                                 If c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60 Then Return True
                             Next
                         Next
                         Return False
                     End Function
        ' Soil 1 has no points, so the grid is empty and nothing red is drawn; soil 5 has five
        ' points and a curve.
        soil.SelectedValue = 1
        Assert.Equal(0, Find(Of DBTABLE)(f, "DbtableEPParameter").RowCount)
        Assert.False(HasRed())
        soil.SelectedValue = 5
        Assert.Equal(5, Find(Of DBTABLE)(f, "DbtableEPParameter").RowCount)
        Assert.True(HasRed())
        ' Editing a point goes into SoilEP and the curve is drawn again.
        Dim grid = Find(Of DataGridView)(Find(Of DBTABLE)(f, "DbtableEPParameter"), "DataGridView1")
        ' Grid row 2 is stored as Index 3, so the point rows count Index from 1, and column 2 is
        ' E.
        grid.CurrentCell = grid.Rows(2).Cells(2)
        grid.BeginEdit(True)
        grid.EditingControl.Text = "0.65"
        grid.EndEdit()
        Assert.False(grid.IsCurrentCellInEditMode)
        Assert.Equal(0.65, EasyDB.StructureKit.GetData().Tables("SoilEP").Select("ID=5 and Index=3")(0)("E"))
        Assert.True(HasRed())
        f.Dispose()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub SoilLayerSolveFillsUnderWallSoilLayerOrSaysTheBucketIsMissing()
        Dim main = StartMainForm()
        Dim ds As DataSet = EasyDB.StructureKit.GetData()
        Dim f As New FrmBasicParameter With {.Mainformshow = main}
        f.Show()
        ' With the project's own bucket number, the solve shows no message at all.
        Dim msgs = Answering(DialogResult.OK, Sub() Click(f, "ButtonSoilLayerSolve_Click"))
        Assert.Empty(msgs)
        ' One layer for each soil named in the boreholes (淤泥, 淤泥质黏土, 黏土, 砂砾).
        Dim ids = ds.Tables("UnderWallSoilLayer").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("SoilID"))).ToList()
        ' Layers are stored in borehole order, giving SoilIDs 5, 6, 7, 8.
        Assert.Equal({5, 6, 7, 8}, ids)
        ' The friction box gets tan(10°) rounded to two places, 0.18, as text.
        Assert.Equal(CStr(Math.Round(Math.Tan(10 / 180 * Math.PI), 2)), Find(Of TextBox)(f, "TxtWallfrictionCoeffcient").Text)

        ' After that message nothing changes: the layers and a typed friction stay.
        Find(Of ComboBox)(f, "CBOBucketNumber").Text = "99"
        ' These values are set after bucket number 99 so the test can see whether the failed solve
        ' overwrites them.
        Find(Of TextBox)(f, "TxtWallfrictionCoeffcient").Text = "0.33"
        ds.Tables("UnderWallSoilLayer").Rows(0)("DownLevel") = -99
        msgs = Answering(DialogResult.OK, Sub() Click(f, "ButtonSoilLayerSolve_Click"))
        Assert.Contains(msgs, Function(m) m.Contains("未找到计算圆桶信息"))
        Assert.Equal("0.33", Find(Of TextBox)(f, "TxtWallfrictionCoeffcient").Text)
        Assert.Equal(-99.0, ds.Tables("UnderWallSoilLayer").Rows(0)("DownLevel"))
        f.Dispose()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub WorkParameterSolvesShowTheirResultsAndOkSaves()
        Dim main = StartMainForm()
        Dim ds As DataSet = EasyDB.StructureKit.GetData()
        Dim f As New FormWorkParameterInput With {.Mainformshow = main}
        f.Show()
        Find(Of TextBox)(f, "TXTSwimFreeBoardH").Text = "2.5"
        Dim shownIx As String = Nothing
        ' The swim result form must appear once, and its Ix box must show the Ix stored in
        ' SwimResult.
        Assert.Equal(1, Driving(Of FrmSwimResult)(Sub() Click(f, "ButtonSwimSolve_Click"), Sub(r) shownIx = Find(Of TextBox)(r, "TXTIx").Text))
        Assert.Equal(2.5, ds.Tables("SwimResult").Rows(0)("FreeBoardH"))
        Assert.Equal(CStr(ds.Tables("SwimResult").Rows(0)("Ix")), shownIx)

        ' With a layer of DownLevel −30 added, the installation solve stores two result rows and
        ' its result form shows both.
        ds.Tables("UnderWallSoilLayer").Rows.Add()("DownLevel") = -30
        Dim shownRows As Integer = -1
        Assert.Equal(1, Driving(Of FrmInsertBucketResult)(Sub() Click(f, "ButtonInsertSolve_Click"), Sub(r) shownRows = Find(Of DBTABLE)(r, "Dbtable1").RowCount))
        Assert.Equal(2, ds.Tables("StructureInstallationResult").Rows.Count)
        Assert.Equal(2, shownRows)

        Find(Of TextBox)(f, "TXTQ").Text = "77"
        Find(Of TextBox)(f, "TxtSwimWaveH").Text = "1.8"
        ' Button3 saves and closes; the typed values are checked only after saving and reopening.
        Click(f, "Button3_Click")
        Assert.True(f.IsDisposed)
        main.Dispose()
        ds = SavedAndReopened()
        Assert.Equal(77.0, ds.Tables("StructureInstallation").Rows(0)("Q"))
        Assert.Equal(1.8, ds.Tables("SwimParameter").Rows(0)("WaveH"))
        Assert.Equal(2.5, ds.Tables("SwimParameter").Rows(0)("FreeBoardH"))
    End Sub

    <Fact>
    Public Sub LoadCombinationsAreListedAddedDeletedAndPutInTheTree()
        Dim main = StartMainForm()
        Dim ds As DataSet = EasyDB.StructureKit.GetData()
        Dim combos As DataTable = ds.Tables("DesignLoadCombinationList")
        Dim f As New FrmLoad With {.Mainformshow = main}
        f.Show()
        Dim candidates As DataTable = Member(f, "LoadListTable")
        ' The candidate table is read anew on each call, because the dialog refills it when the
        ' type or the water level changes.
        Dim CandidateIDs = Function() candidates.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("ID"))).ToList()
        Dim type = Find(Of ComboBox)(f, "CboCombination")
        Dim level = Find(Of ComboBox)(f, "CBOSW")
        Dim list = Find(Of CheckedListBox)(f, "ListDesignLoadCombination")
        Assert.True(list.Visible)
        Assert.Contains(2, CandidateIDs())
        ' Water-level index 2 lists load 3 and not load 2; type index 2 lists load 81.
        level.SelectedIndex = 2
        Assert.Contains(3, CandidateIDs())
        Assert.DoesNotContain(2, CandidateIDs())
        type.SelectedIndex = 2
        Assert.Contains(81, CandidateIDs())
        type.SelectedIndex = 0
        level.SelectedIndex = 1

        ' 添加一组: 设计高水位自重 + 设计高水位主动土压力(右边).
        Dim before = combos.Select("ID=1").Length
        ' The add handler reads the 选择 column of the candidate table, so ticking it here selects
        ' exactly loads 2 and 12.
        For Each r As DataRow In candidates.Rows
            r("选择") = (r("ID") = 2 OrElse r("ID") = 12)
        Next
        Click(f, "cmdaddcombination_Click")
        Dim added = combos.Select("ID=1 and LoadID1=2 and LoadID2=12 and LoadID3=0")
        Assert.Single(added)
        Assert.Equal(before + 1, combos.Select("ID=1").Length)
        Assert.Equal(2, added(0)("WaterLevel"))
        ' Both the force and the stability coefficient of the second load are 1.35 for this
        ' combination.
        Assert.Equal(1.35, added(0)("Coeff2"))
        Assert.Equal(1.35, added(0)("StableCoeff2"))

        ' <<删除一组 removes the checked one.
        Dim victim As DataRow = combos.Select("ID=1", "Index")(0)
        ' The list holds DataRowViews, so the first ID 1 row by Index is found through its Row and
        ' checked.
        list.SetItemChecked(list.Items.Cast(Of DataRowView)().ToList().FindIndex(Function(v) v.Row Is victim), True)
        Click(f, "cmddeletecombination_Click")
        ' Detached means the row was removed from the table, not merely marked deleted.
        Assert.Equal(DataRowState.Detached, victim.RowState)
        Assert.Equal(before, combos.Select("ID=1").Length)

        ' <<全部删除 removes every combination of the chosen type only.
        type.SelectedIndex = 3
        ' Type index 3 is the type with ID 4 in the table; deleting all of it must leave the ID 1
        ' count as before.
        Click(f, "cmddeleteallcombination_Click")
        Assert.Empty(combos.Select("ID=4"))
        Assert.Equal(before, combos.Select("ID=1").Length)

        ' A ground-load type on the removed 荷载定义 page proposes a free name and enables 添加 and 删除, also after a
        ' type that disables them.
        Dim loadType As ComboBox = Member(f, "CBOLOAD"), add As Button = Member(f, "CmdAdd"), delete As Button = Member(f, "cmdDelete")
        ' Type 1 disables 添加, and type 8 must then propose 地面荷载1 and enable both buttons again.
        loadType.SelectedValue = 1
        Assert.False(add.Enabled)
        loadType.SelectedValue = 8
        Assert.Equal("地面荷载1", CType(Member(f, "txtName"), TextBox).Text)
        Assert.True(add.Enabled AndAlso delete.Enabled)

        Click(f, "ButOK_Click")
        Assert.True(f.IsDisposed)
        Dim tree = Find(Of TreeView)(main, "COMMAND_TREE")
        Dim r2 = tree.Nodes("r5").Nodes(1)
        ' After 确定 the tree has no node for the deleted type 4, and the type 1 nodes match its
        ' combinations one to one.
        Assert.Null(r2.Nodes("r5.r2.r4"))
        ' Combination nodes carry the final CombinationIDs, one node per combination.
        Dim keys = r2.Nodes("r5.r2.r1").Nodes.Cast(Of TreeNode)().Select(Function(n) n.Name).ToList()
        Dim expected = combos.Select("ID=1").Select(Function(r) "r5.r2.r1.r" & CStr(r("CombinationID"))).OrderBy(Function(k) k).ToList()
        Assert.Equal(expected, keys.OrderBy(Function(k) k).ToList())
        Assert.Equal(keys.Count, keys.Distinct().Count())
        main.Dispose()

        ds = SavedAndReopened()
        Assert.Empty(ds.Tables("DesignLoadCombinationList").Select("ID=4"))
        Assert.Single(ds.Tables("DesignLoadCombinationList").Select("ID=1 and LoadID1=2 and LoadID2=12 and LoadID3=0"))
    End Sub

    <Fact>
    Public Sub AddingTheSameCombinationTwiceKeepsOne()
        Dim main = StartMainForm()
        Dim combos As DataTable = EasyDB.StructureKit.GetData().Tables("DesignLoadCombinationList")
        Dim f As New FrmLoad With {.Mainformshow = main}
        f.Show()
        Dim candidates As DataTable = Member(f, "LoadListTable")
        ' Type 1 is not the type of the table's first rows only: use the last type (准永久组合).
        Find(Of ComboBox)(f, "CboCombination").SelectedIndex = 4
        For Each r As DataRow In candidates.Rows
            r("选择") = (r("ID") = 2 OrElse r("ID") = 17)
        Next
        ' The second identical add changes nothing, so the row count stays the same.
        Click(f, "cmdaddcombination_Click")
        Dim count = combos.Rows.Count
        Click(f, "cmdaddcombination_Click")
        Assert.Equal(count, combos.Rows.Count)
        ' The same loads under another type are a new combination.
        Find(Of ComboBox)(f, "CboCombination").SelectedIndex = 3
        For Each r As DataRow In candidates.Rows
            r("选择") = (r("ID") = 2 OrElse r("ID") = 17)
        Next
        ' Index 3 is another type, so the same loads 2 and 17 give a new row.
        Click(f, "cmdaddcombination_Click")
        Assert.Equal(count + 1, combos.Rows.Count)
        f.Dispose()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub UncheckingAWaterLevelDropsItsEmptiedCombinations()
        ' Runs on the data layer alone, without a main form; CreateNew builds a new project whose
        ' combinations include water level 3.
        EasyDB.CreateNew()
        Dim ds As DataSet = EasyDB.StructureKit.GetData()
        Assert.NotEmpty(ds.Tables("DesignLoadCombinationList").Select("WaterLevel=3"))
        ds.Tables("WaterLevel").Select("ID=3")(0)("CheckWater") = False
        ' CreateLoads rebuilds the loads from the water levels, and combinations left without
        ' loads go, so no row keeps LoadID1 0.
        EasyDB.CreateLoads()
        Assert.Empty(ds.Tables("DesignLoadCombinationList").Select("WaterLevel=3"))
        Assert.NotEmpty(ds.Tables("DesignLoadCombinationList").Select("WaterLevel=2"))
        Assert.All(ds.Tables("DesignLoadCombinationList").Rows.Cast(Of DataRow)(), Sub(r) Assert.NotEqual(0, r("LoadID1")))
    End Sub

    <Fact>
    Public Sub SteelBarSetShowsTheProjectValuesAndOkWritesThemBack()
        Dim main = StartMainForm()
        Dim ds As DataSet = EasyDB.StructureKit.GetData()
        ' Values set in the data set before the form opens must appear in its boxes.
        ds.Tables("SteelBarSet").Select("ID=3")(0)("C1") = 40
        ds.Tables("SteelBarSet").Select("ID=9")(0)("SteelBarfy") = 360
        Dim f As New FrmSteelBarSet With {.Mainformshow = main}
        f.Show()
        Assert.Equal("40", Find(Of TextBox)(f, "TXTSteelBarC31").Text)
        Assert.Equal("360", Find(Of TextBox)(f, "TxtSteelBarFy9").Text)
        ' Material index 3 fills fy with 435 and is stored as SteelBarMaterial 4, so the stored
        ' material numbers count from 1.
        Find(Of ComboBox)(f, "CboSteelbarmaterial1").SelectedIndex = 3
        Assert.Equal("435", Find(Of TextBox)(f, "TxtSteelBarFy1").Text)
        Find(Of TextBox)(f, "TXTSteelBarC31").Text = "55"
        ' Text typed into the diameter combo is stored as 28.0 for set 2, and the untouched set 9
        ' keeps 360.
        Find(Of ComboBox)(f, "CboSteelBarDiameter2").Text = "28"
        Click(f, "Butok_Click")
        Assert.True(f.IsDisposed)
        main.Dispose()
        ds = SavedAndReopened()
        Dim set1 = ds.Tables("SteelBarSet").Select("ID=1")(0)
        Assert.Equal(4, set1("SteelBarMaterial"))
        Assert.Equal(435.0, set1("SteelBarfy"))
        Assert.Equal(55.0, ds.Tables("SteelBarSet").Select("ID=3")(0)("C1"))
        Assert.Equal(28.0, ds.Tables("SteelBarSet").Select("ID=2")(0)("SteelBarDiameter"))
        Assert.Equal(360.0, ds.Tables("SteelBarSet").Select("ID=9")(0)("SteelBarfy"))
    End Sub
End Class
