Imports System.ComponentModel
Imports System.Reflection
Imports System.Text.RegularExpressions

Public Class ResultReportTests
    ''' <summary>
    ''' Runs the two compute handlers in this order; the result windows and the report then read the
    ''' result tables those handlers fill.
    ''' </summary>
    Private Shared Sub ComputeAll(main As MainForm)
        ComputeTests.Solve(main, "CMDCompute_Click")
        ComputeTests.Solve(main, "Button1_Click")
    End Sub


    ''' <summary>Runs work, which opens a modal window, hands that window to inspect and then closes it.</summary>
    Private Shared Function Inspecting(work As Action, inspect As Action(Of Form)) As Form
        Dim seen As Form = Nothing, failure As Exception = Nothing
        ' A WinForms timer works here because `work` blocks inside a modal message loop, and timer
        ' ticks still run on the UI thread within that loop, which is where the modal form can be
        ' found.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   seen = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   ' When no modal visible form exists yet, the timer keeps
                                   ' ticking until one appears.
                                   If seen Is Nothing Then Return
                                   ' The timer is stopped before `inspect` runs, so a slow
                                   ' inspection cannot let a second tick handle the same window
                                   ' again.
                                   timer.Stop()
                                   Try
                                       inspect(seen)
                                   Catch ex As Exception
                                       ' The exception is stored instead of thrown, because an
                                       ' exception from inside the tick would surface in the modal
                                       ' loop rather than in the test; the window is still closed
                                       ' below, so `work` can return.
                                       failure = ex
                                   End Try
                                   seen.Close()
                               End Sub
        timer.Start()
        work()
        timer.Dispose()
        ' The failure is rethrown wrapped with the window's name, so a failing assertion shows
        ' which window it came from. `failure` is set only after `seen` has been found.
        If failure IsNot Nothing Then Throw New Exception(seen.Name, failure)
        Return seen
    End Function

    ''' <summary>
    ''' Counts the rows of a table that match a DataTable.Select filter; the empty default filter
    ''' matches every row.
    ''' </summary>
    Private Shared Function Rows(table As String, Optional filter As String = "") As Integer
        Return EasyDB.StructureKit.GetData().Tables(table).Select(filter).Length
    End Function

    Private Shared Function ReportText(file As String) As String
        Return Regex.Replace(IO.File.ReadAllText(file), "\\u(-?\d+)\?", Function(m) ChrW(CInt(m.Groups(1).Value)))
    End Function

    <Fact>
    Public Sub ResultWindowsOpenFromTheMenuAndTheTreeAndShowTheirRows()
        Using main = StartMainForm()
            ComputeAll(main)
            Using slope As New FrmSlopeSolve With {.Mainformshow = main}
                slope.Show()
                ' The slope solve runs inside Answering so its message boxes are answered OK.
                ' After the run button is clicked, the loop pumps messages until cmdCumputing is
                ' enabled again or 30 seconds pass.
                Answering(DialogResult.OK, Sub()
                                               Click(slope, "ButtonAutoCreateSoilArea_Click")
                                               Click(slope, "ButtonAutoCombination_Click")
                                               Click(slope, "Button1_Click")
                                               Dim until = Now.AddSeconds(30)
                                               While Not Find(Of Button)(slope, "cmdCumputing").Enabled AndAlso Now < until
                                                   Application.DoEvents()
                                               End While
                                           End Sub)
            End Using
            ' Each entry pairs a menu handler with the tree node text expected to open the same
            ' form type. It also holds a function that reads the open window and returns the row
            ' count for each of its grids, Dbtable1, Dbtable2 and so on, in that order.
            Dim windows As New List(Of (Handler As String, Node As String, Expected As Func(Of Form, Integer())))
            windows.Add(("M_LoadResult_Click", "荷载计算结果", Function(f As Form)
                                                                             ' The load window shows the rows for the load
                                                                             ' selected in CBOLoad, so the expected counts are
                                                                             ' filtered by that ID.
                                                                             Dim id = Find(Of ComboBox)(f, "CBOLoad").SelectedValue
                                                                             Return {Rows("WeigthLoadResult", "ID=" & id), Rows("LoadStableResult", "ID=" & id)}
                                                                         End Function))
            windows.Add(("M_StructureStableResult_Click", "抗倾抗滑稳定结果", Function(f As Form) New Integer() {Rows("OvertureStableResult"), Rows("SlideStableResult")}))
            windows.Add(("m_foundationResult_Click", "地基承载力验算结果", Function(f As Form) New Integer() {Rows("FoundationResult")}))
            windows.Add(("M_SlopeStableResult_Click", "整体稳定结果", Function(f As Form)
                                                                                 ' Select with sort "SafeCoeff" orders the arcs by
                                                                                 ' ascending SafeCoeff, so `first` is the arc with
                                                                                 ' the lowest coefficient; the test expects the first
                                                                                 ' grid to show that arc's soil belt rows.
                                                                                 Dim first = EasyDB.StructureKit.GetData().Tables("ArcFaceResult").Select("", "SafeCoeff")(0)("SlideFaceID")
                                                                                 Assert.NotNull(Find(Of PictureBox)(f, "PictureBox1").Image)
                                                                                 ' The clipboard is cleared first, so ContainsImage
                                                                                 ' proves that the copy menu put the picture there.
                                                                                 Clipboard.Clear()
                                                                                 Click(f, "Menucopy_Click")
                                                                                 Assert.True(Clipboard.ContainsImage())
                                                                                 Return {Rows("SoilBeltResult", "SlideFaceID=" & first), Rows("ArcFaceResult")}
                                                                             End Function))
            windows.Add(("M_SedimentResult_Click", "沉降结果", Function(f As Form) New Integer() {Rows("SeidimentResult")}))
            windows.Add(("M_ForceCombinationResult_Click", "效应组合值结果", Function(f As Form)
                                                                                       Dim id = Find(Of ComboBox)(f, "CboLoads").SelectedValue
                                                                                       Return {Rows("PlaneForceCombinationResult", "CombinationID=" & id), Rows("BeamForceCombinationResult", "CombinationID=" & id)}
                                                                                   End Function))
            ' The envelope grids are checked only for combination 1.
            windows.Add(("M_ForceEnvelopeResult_Click", "效应包络值结果", Function(f As Form) New Integer() {Rows("PlaneForceEnvelopeResult", "CombinationID=1"), Rows("BeamForceEnvelopeResult", "CombinationID=1")}))
            windows.Add(("M_SteelBarResult_Click", "配筋结果", Function(f As Form) New Integer() {Rows("PlaneSteelBarResult"), Rows("BeamSteelBarResult"), Rows("BeamStirrupBarResult")}))

            Dim trees = CType(Member(main, "Trees"), IEnumerable).Cast(Of Object)()
            For Each w In windows
                Dim shown = Inspecting(Sub() Click(main, w.Handler), Sub(f)
                                                                         Dim expected = w.Expected(f)
                                                                         ' The i-th expected count is compared with grid
                                                                         ' Dbtable(i+1), and its row count is read through
                                                                         ' the hosted DataGridView1.
                                                                         Dim grids = expected.Select(Function(n, i) CType(Member(Find(Of DBTABLE)(f, "Dbtable" & (i + 1)), "DataGridView1"), DataGridView).Rows.Count)
                                                                         ' Every count must be positive; otherwise a window
                                                                         ' that shows no rows could match an empty result
                                                                         ' table.
                                                                         Assert.All(expected, Sub(n) Assert.True(n > 0))
                                                                         Assert.Equal(expected, grids.ToArray())
                                                                     End Sub)
                ' Exactly one tree node may carry the window's text, and the Form member of that
                ' node must be the same type that the menu handler opened.
                Dim node = trees.Single(Function(t) CStr(Member(t, "ShowText")) = w.Node)
                Assert.Same(shown.GetType(), Member(node, "Form"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ReportIsSavedAsRtfWithTheCheckedChaptersOnly()
        Using main = StartMainForm()
            ComputeAll(main)
            Using report As New FrmReport With {.Mainformshow = main}
                report.Show()
                Dim dialog = CType(Member(report, "SaveReportDialog"), FileDialog)
                Dim all = Path.Combine(Path.GetTempPath(), "计算书 all.doc"), some = Path.Combine(Path.GetTempPath(), "计算书 some.doc")
                ' Old outputs are deleted so the file checks below read only what this run wrote.
                For Each file In {all, some}
                    If IO.File.Exists(file) Then IO.File.Delete(file)
                Next

                ' Checking boxes 1 to 13 produces the full report that the headings below are
                ' checked against.
                For i = 1 To 13
                    Find(Of CheckBox)(report, "CheckBox" & i).Checked = True
                Next
                ' ChoosingFile supplies the path to the save dialog, and the message that follows
                ' is answered OK.
                Assert.True(ChoosingFile(dialog, all, Sub() Answering(DialogResult.OK, Sub() Click(report, "Button4_Click"))))
                Assert.StartsWith("{\rtf1", IO.File.ReadAllText(all))
                Dim text = ReportText(all)
                For Each heading In {"设 计 计 算 书", "第1章 工程条件参数", "第2章 计算原理", "第3章 荷载计算结果", "第4章 抗倾抗滑稳定结果", "第5章 地基承载力验算",
                                     "第6章 地基沉降计算结果", "第7章 浮游稳定及下沉力计算结果", "第8章 内力结果", "第9章 配筋结果"}
                    Assert.Contains(heading, text)
                Next
                ' The parameter chapter runs past its pictures to its last table.
                Assert.True(Regex.Matches(text, "\{\\pict\\pngblip").Count >= 7)
                Assert.Contains("表 走道板参数", text)
                Dim data = EasyDB.StructureKit.GetData()
                Assert.Contains(CStr(data.Tables("DesignLoadCombinationList").Rows(0)("LoadNames")), text)
                Assert.Contains(CStr(data.Tables("PlaneForceResultLocation").Rows(0)("Name")), text)
                Assert.Contains("表 梁内力包络值", text)
                ' The upper-bucket and reinforcing-beam tables print each parameter in its own column.
                Dim bucket = data.Tables("BucketParameter").Rows(0)
                ' For a heading, finds its first occurrence and collects every cell text written
                ' as \cfN text}\cell from that point onward. The indexes 17 and 8 are therefore
                ' cell positions counted from the start of each table. If the heading were
                ' missing, IndexOf would return -1 and Substring would throw.
                Dim cells = Function(heading As String) Regex.Matches(text.Substring(text.IndexOf(heading)), "\\cf\d+ ([^}]*)\}\\cell").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
                ' The report prints these parameters rounded to one decimal, so the stored value
                ' is rounded the same way before the strings are compared.
                Assert.Equal(CStr(Math.Round(bucket("UPBucketFlangeDx"), 1)), cells("表 上桶参数")(17))
                Assert.Equal(CStr(Math.Round(bucket("DownBeamH1"), 1)), cells("表 加强梁参数")(8))

                ' Unchecking these three boxes removes the title page and the bearing-capacity and
                ' internal-force chapters. The chapters that remain are renumbered, so settlement
                ' moves from chapter 6 to 5 and reinforcement from chapter 9 to 7.
                For Each i In {1, 5, 7}
                    Find(Of CheckBox)(report, "CheckBox" & i).Checked = False
                Next
                Assert.True(ChoosingFile(dialog, some, Sub() Answering(DialogResult.OK, Sub() Click(report, "Button4_Click"))))
                text = ReportText(some)
                Assert.DoesNotContain("设 计 计 算 书", text)
                ' DoesNotMatch with \d+ rules out these chapters under any number, not only their
                ' old ones.
                Assert.DoesNotMatch("第\d+章 内力结果", text)
                Assert.DoesNotMatch("第\d+章 地基承载力验算", text)
                Assert.Contains("第5章 地基沉降计算结果", text)
                Assert.Contains("第7章 配筋结果", text)
            End Using
        End Using
    End Sub
End Class
