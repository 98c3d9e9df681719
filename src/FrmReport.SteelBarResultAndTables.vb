' Builds the reinforcement-results chapter of a report and supplies the helpers it uses.
' WRITESETTING_DOCUMENT_SteelBarResult fills the shared TABLE and tablewides arrays from three
' mydataset tables and passes each one to inset_a_table. inset_a_table writes a string grid into
' an EsWordDocument. It splits the grid into several tables when the column widths add up to more
' than 9000, and it can merge vertical runs of equal cells. DrawSectionCurve draws a point curve
' over a rounded grid and returns the image. Option Compare Text makes string "="
' case-insensitive, which also affects the equal-cell test used for merging.
Option Compare Text
Imports System.Drawing.Printing
Imports Easy.Structure
Imports System.Math
Imports Easy.EsWord
Imports VeltaLix.EsTool
Partial Public Class FrmReport
    Inherits Form
    '--------------物理----------------
    ''' <summary>
    ''' Writes chapter IChapter on a new page. Plate results form section 1, and beam bar and
    ''' stirrup tables form section 2. mydataset must contain PlaneSteelBarResult,
    ''' BeamSteelBarResult and BeamStirrupBarResult. If a table has no rows, only its header row is
    ''' written.
    ''' </summary>
    Public Sub WRITESETTING_DOCUMENT_SteelBarResult()
        ' Subsection counter: it is incremented after the plate table, so the beam heading reads
        ' IChapter.2.
        Dim ISection As Integer
        SETTING_DOCUMENT.NewPage()
        ISection = 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine("第" & IChapter & "章 配筋结果")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ISection & "板配筋结果")

        SETTING_DOCUMENT.WriteLine()
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 板配筋结果")

        ' The row count is used as an upper bound, so TABLE has Count+1 rows (row 0 for headers,
        ' rows 1..Count for data) and 13 columns; for example, 5 plate rows give a 6×13 grid.
        ReDim TABLE(mydataset.Tables("PlaneSteelBarResult").Rows.Count, 12)
        TABLE(0, 0) = "位置"
        TABLE(0, 1) = "弯矩设计值 M(kNm/m)"
        TABLE(0, 2) = "弯矩标准值 M(kNm/m)"
        TABLE(0, 3) = "钢筋直径 (mm)"
        TABLE(0, 4) = "钢筋间距 (mm)"
        TABLE(0, 5) = "抗弯能力设计值 Mu(kNm/m)"
        TABLE(0, 6) = "裂缝开展宽度 (mm)"
        TABLE(0, 7) = "抗弯是否满足"
        TABLE(0, 8) = "裂缝是否满足"
        TABLE(0, 9) = "剪力设计值 (kN/m)"
        TABLE(0, 10) = "所需面积 (mm{\super 2}/m)"
        TABLE(0, 11) = "抗剪承载力(kN/m)"
        TABLE(0, 12) = "抗剪是否满足"

        ' The location column is twice as wide. The total, 2000+12×1000=14000, is over 9000, so
        ' inset_a_table splits this table.
        ReDim tablewides(12)
        tablewides(0) = 2000
        For J = 1 To 12
            tablewides(J) = 1000
        Next J

        Dim i As Integer = 0
        For Each dtRow In mydataset.Tables("PlaneSteelBarResult").Rows
            i += 1
            ' Only the location goes through PlaneLocationNames. The other cells take the row
            ' values as they are, and the three flag columns turn each value into 是 or 否.
            TABLE(i, 0) = PlaneLocationNames(dtRow("Location"))
            TABLE(i, 1) = dtRow("MBearing")
            TABLE(i, 2) = dtRow("MUsing")
            TABLE(i, 3) = dtRow("D")
            TABLE(i, 4) = dtRow("S")
            TABLE(i, 5) = dtRow("Mu")
            TABLE(i, 6) = dtRow("W")
            TABLE(i, 7) = If(dtRow("ISMUOK"), "是", "否")
            TABLE(i, 8) = If(dtRow("ISWOK"), "是", "否")
            TABLE(i, 9) = dtRow("QBearing")
            TABLE(i, 10) = dtRow("Ag")
            TABLE(i, 11) = dtRow("Vu")
            TABLE(i, 12) = If(dtRow("ISVUOK"), "是", "否")
        Next
        ' The counts passed are the column upper bound plus one and i+1. After the loop, i equals
        ' the data row count, so the header and every data row are written.
        inset_a_table(SETTING_DOCUMENT, TABLE, 12 + 1, i + 1, tablewides)
        ISection += 1

        SETTING_DOCUMENT.WriteLine()
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ISection & "梁配筋结果")

        SETTING_DOCUMENT.WriteLine()
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 梁纵向钢筋配筋结果")

        ' Reusing TABLE discards the plate grid, which has already been written to the document.
        ReDim TABLE(mydataset.Tables("BeamSteelBarResult").Rows.Count, 12)
        TABLE(0, 0) = "梁"
        TABLE(0, 1) = "钢筋位置"
        TABLE(0, 2) = "弯矩设计值 M(kN.m/m)"
        TABLE(0, 3) = "地震组合弯矩 M(kN.m/m)"
        TABLE(0, 4) = "弯矩准永久值 M(kN.m/m)"
        TABLE(0, 5) = "钢筋数目 N"
        TABLE(0, 6) = "钢筋直径 D(mm)"
        TABLE(0, 7) = "抗弯承载能力设计值Mu (kN.m/m)"
        TABLE(0, 8) = "裂缝宽度 W(mm)"
        TABLE(0, 9) = "配筋率 (%)"
        TABLE(0, 10) = "抗弯是否满足要求"
        TABLE(0, 11) = "裂缝宽度是否满足要求"
        TABLE(0, 12) = "配筋率是否满足要求"

        ' 13×1000=13000, which is also over 9000, so the beam bar table is split too.
        ReDim tablewides(12)
        For J = 0 To 12
            tablewides(J) = 1000
        Next J

        ' i is reset so the beam rows again fill from row 1.
        i = 0
        For Each dtRow In mydataset.Tables("BeamSteelBarResult").Rows
            i += 1
            TABLE(i, 0) = dtRow("BeamID")
            TABLE(i, 1) = dtRow("Status")
            TABLE(i, 2) = dtRow("BearingM")
            TABLE(i, 3) = dtRow("SeismicM")
            TABLE(i, 4) = dtRow("NormalUsingM")
            TABLE(i, 5) = dtRow("N")
            TABLE(i, 6) = dtRow("D")
            TABLE(i, 7) = dtRow("Mu")
            TABLE(i, 8) = dtRow("CrackWidth")
            TABLE(i, 9) = dtRow("RatioOfReinforcement")
            TABLE(i, 10) = If(dtRow("IsMuOk"), "是", "否")
            TABLE(i, 11) = If(dtRow("IsCrackWidthOk"), "是", "否")
            TABLE(i, 12) = If(dtRow("IsRatioOfReinforcementOk"), "是", "否")
        Next
        inset_a_table(SETTING_DOCUMENT, TABLE, 12 + 1, i + 1, tablewides)

        SETTING_DOCUMENT.WriteLine()
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 梁箍筋配筋结果")

        ReDim TABLE(mydataset.Tables("BeamStirrupBarResult").Rows.Count, 7)
        TABLE(0, 0) = "梁"
        TABLE(0, 1) = "钢筋位置"
        TABLE(0, 2) = "剪力设计值 (kN)"
        TABLE(0, 3) = "箍筋肢数"
        TABLE(0, 4) = "箍筋直径 (mm)"
        TABLE(0, 5) = "箍筋间距S (mm)"
        TABLE(0, 6) = "抗剪承载力Vu (kN/m)"
        TABLE(0, 7) = "抗剪是否满足要求"

        ' 500+7×800=6100 is within 9000, so the stirrup table is written as a single table.
        ReDim tablewides(7)
        tablewides(0) = 500
        For J = 1 To 7
            tablewides(J) = 800
        Next J

        i = 0
        For Each dtRow In mydataset.Tables("BeamStirrupBarResult").Rows
            i += 1
            TABLE(i, 0) = dtRow("BeamID")
            TABLE(i, 1) = dtRow("Status")
            TABLE(i, 2) = dtRow("BearingQ")
            TABLE(i, 3) = dtRow("N")
            TABLE(i, 4) = dtRow("D")
            TABLE(i, 5) = dtRow("S")
            TABLE(i, 6) = dtRow("Vu")
            TABLE(i, 7) = If(dtRow("IsVuOk"), "是", "否")
        Next
        ' No merge columns are passed, so every cell is written on its own.
        inset_a_table(SETTING_DOCUMENT, TABLE, 7 + 1, i + 1, tablewides)

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Opens the compiled help file in the application's startup folder at the result-output
        ' topic.
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "结果输出.htm")
    End Sub
    ''' <summary>
    ''' Writes tableText as one or more bordered tables. cols and rows are counts, and tablewides
    ''' needs at least cols entries. When NMergeColumn is nonzero, its first NMergeColumn entries of
    ''' MergeColumnIndex name columns whose consecutive equal cells are merged downward through
    ''' RowSpan.
    ''' </summary>
    Sub inset_a_table(ByRef RTB As EsWordDocument, ByVal tableText(,) As String, ByVal cols As Integer, ByVal rows As Integer, ByVal tablewides() As Long,
                      Optional ByVal NMergeColumn As Integer = 0, Optional ByVal MergeColumnIndex() As Integer = Nothing)
        Dim row As Integer
        Dim col As Integer
        Dim font_head As Font
        Dim font_table As Font
        Dim EsTable As EsWordTable

        ' With zero columns or rows, nothing is written.
        If (cols = 0 Or rows = 0) Then Exit Sub
        font_head = New Font("Tahoma", 12, FontStyle.Regular)
        font_table = New Font("Helvetica", 12, FontStyle.Regular)
        RTB.SetFont(font_head)
        RTB.SetTextAlign(EsWordTextAlign.Left)

        ' twido first holds the full width and decides whether to split. In the split path it is
        ' recomputed for each piece.
        Dim twido As Integer
        twido = 0
        For i = 0 To cols - 1
            twido = twido + tablewides(i)
        Next

        ' Each pass writes columns n2..n1 as one table that keeps all rows.
        If twido > 9000 Then
            Dim k As Integer
            Dim n1 As Integer
            Dim n2 As Integer
            n2 = 0
            Dim num As Integer = 0
            Do Until n1 = cols - 1
                twido = 0
                n1 = 0
                ' Widths are summed from n2. At the first column that pushes the sum past 9000,
                ' its width is removed and the piece ends at the column before it.
                For i = n2 To cols - 1
                    twido = twido + tablewides(i)
                    If twido > 9000 Then
                        twido = twido - tablewides(i)
                        If (cols - 1 - i) < 2 Then
                            n1 = i - 1
                            Exit For
                        End If
                        n1 = i - 1
                        Exit For
                    End If
                Next
                ' If no column overflowed, n1 is still 0, so the piece runs to the last column,
                ' which also ends the Do loop. Beam example: the first pass overflows at column 9
                ' (sum 10000), so it keeps columns 0–8 at 9000. The second pass takes columns
                ' 9–12.
                If n1 = 0 Then n1 = cols - 1
                ' Piece columns are addressed from 0, so source column i maps to i-n2.
                EsTable = RTB.NewTable(font_table, Color.Black, rows, n1 - n2 + 1, 0)
                EsTable.Alignment = EsWordTextAlign.Center
                For i = n2 To n1
                    EsTable.Columns(i - n2).SetWidth(tablewides(i))
                    EsTable.SetBorders(Color.Black, 2, True, True, True, True)
                Next

                ' MergeIndex(r,c,0) is the start row of run r in column c, and MergeIndex(r,c,1)
                ' is its length. MergeNum(c) holds the index of the last run.
                Dim Merged(cols) As Boolean
                Dim MergeNum(cols) As Integer
                Dim MergeIndex(rows, cols, 2) As Integer
                Dim mlastindex As Integer
                Dim mn As Integer

                If NMergeColumn <> 0 Then
                    For j = 0 To NMergeColumn - 1
                        Merged(MergeColumnIndex(j)) = True
                        mlastindex = 0
                        mn = 0
                        ' Row 0 is included. Whenever a cell differs from the cell that started
                        ' the current run, that run is closed. For example, A,A,B gives runs (0,2)
                        ' and (1? no) (2,1), with MergeNum 1.
                        For i = 0 To rows - 1
                            If Not tableText(i, MergeColumnIndex(j)) = tableText(mlastindex, MergeColumnIndex(j)) Then
                                MergeIndex(mn, MergeColumnIndex(j), 0) = mlastindex
                                MergeIndex(mn, MergeColumnIndex(j), 1) = i - mlastindex
                                mn += 1
                                mlastindex = i
                            End If
                        Next
                        ' The last run is closed after the loop and reaches the final row.
                        MergeIndex(mn, MergeColumnIndex(j), 0) = mlastindex
                        MergeIndex(mn, MergeColumnIndex(j), 1) = rows - mlastindex
                        MergeNum(MergeColumnIndex(j)) = mn
                    Next
                End If

                For i = n2 To n1
                    ' Unmerged columns write every row. Merged columns write only the first cell
                    ' of each run and give it a RowSpan equal to the run length.
                    If NMergeColumn = 0 Or Not Merged(i) Then
                        For j = 0 To rows - 1
                            EsTable.Rows(j)(i - n2).SetBorders(Color.Black, 2, True, True, True, True)
                            EsTable.Rows(j)(i - n2).Write(tableText(j, i))
                            EsTable.SetBorders(Color.Black, 2, True, True, True, True)
                        Next
                    Else
                        For j = 0 To MergeNum(i)
                            row = MergeIndex(j, i, 0)
                            EsTable.Rows(row)(i - n2).SetBorders(Color.Black, 2, True, True, True, True)
                            EsTable.Rows(row)(i - n2).Write(tableText(row, i))
                            EsTable.Rows(row)(i - n2).RowSpan = MergeIndex(j, i, 1)
                            EsTable.SetBorders(Color.Black, 2, True, True, True, True)
                        Next
                    End If
                Next

                ' k counts the pieces already saved (it starts at 0), so 续表 is written before
                ' every piece after the first.
                If k > 0 Then
                    Dim font_add As New Font("Tahoma", 10, FontStyle.Bold)
                    RTB.SetFont(font_add)
                    RTB.WriteLine("续表:")
                End If
                EsTable.SaveToDocument(twido, 0)
                ' The next piece starts after this piece's last column.
                n2 = n1 + 1
                k += 1
            Loop

        Else
            ' Unsplit path: one table that holds every column.
            EsTable = RTB.NewTable(font_table, Color.Black, rows, cols, 0)
            EsTable.Alignment = EsWordTextAlign.Center
            EsTable.SetBorders(Color.Black, 2, True, True, True, True)

            Dim Merged(cols) As Boolean
            Dim MergeNum(cols) As Integer
            Dim MergeIndex(rows, cols, 2) As Integer
            Dim mlastindex As Integer
            Dim mn As Integer
            If NMergeColumn <> 0 Then
                For j = 0 To NMergeColumn - 1
                    Merged(MergeColumnIndex(j)) = True
                    mlastindex = 0
                    mn = 0
                    For i = 0 To rows - 1
                        If Not tableText(i, MergeColumnIndex(j)) = tableText(mlastindex, MergeColumnIndex(j)) Then
                            MergeIndex(mn, MergeColumnIndex(j), 0) = mlastindex
                            MergeIndex(mn, MergeColumnIndex(j), 1) = i - mlastindex
                            mn = mn + 1
                            mlastindex = i
                        End If
                    Next
                    MergeIndex(mn, MergeColumnIndex(j), 0) = mlastindex
                    MergeIndex(mn, MergeColumnIndex(j), 1) = rows - mlastindex
                    MergeNum(MergeColumnIndex(j)) = mn
                Next
            End If

            ' Widths are set only for unmerged columns. Merged columns keep the table's initial
            ' width.
            For i = 0 To cols - 1
                If NMergeColumn = 0 Or Not Merged(i) Then
                    EsTable.Columns(i).SetWidth(tablewides(i))
                    For j = 0 To rows - 1
                        EsTable.Rows(j)(i).SetBorders(Color.Black, 2, True, True, True, True)
                        EsTable.Rows(j)(i).Write(tableText(j, i))
                    Next
                Else
                    For j = 0 To MergeNum(i)
                        row = MergeIndex(j, i, 0)
                        EsTable.Rows(row)(i).SetBorders(Color.Black, 2, True, True, True, True)
                        EsTable.Rows(row)(i).Write(tableText(row, i))
                        EsTable.Rows(row)(i).RowSpan = MergeIndex(j, i, 1)
                        EsTable.SetBorders(Color.Black, 2, True, True, True, True)
                    Next
                End If
            Next
            ' Here twido is the total width of all columns.
            EsTable.SaveToDocument(twido, 0)
        End If


    End Sub
    ''' <summary>
    ''' Lx and Ly go to the Plot constructor. Because of On Error Resume Next, a failing statement
    ''' is skipped and drawing continues, so a partial image can be returned.
    ''' </summary>
    Function DrawSectionCurve(Lx As Double, Ly As Double, Curve As EsValue2s) As System.Drawing.Image
        On Error Resume Next
        Dim DrawPic As New Plot(Lx, Ly)
        Dim Ymax As Double
        Dim Xmin As Double
        Dim Xmax As Double
        Dim Ymin As Double
        Curve.GetMaxMinValue(Ymax, Xmin, Xmax, Ymin)
        Dim dely As Double
        dely = 0.01
        Dim lp As Double
        Dim lpy As Double
        ' If the bounding box area is below 0.01, for example when all points share one x or one
        ' y, a blank plot is returned and no grid is drawn.
        If Abs((Xmax - Xmin) * (Ymax - Ymin)) < dely Then
            Return DrawPic.GetImage
        End If

        Dim xxx As Double
        Dim yyy As Double
        Dim xx As Double
        Dim yy As Double
        Dim xn As Integer
        Dim yn As Integer
        Dim i As Integer

        ' These are candidate grid steps. The first step that gives fewer than 15 intervals across
        ' the range is used.
        Dim XSCALE(13) As Double
        XSCALE = {2.0, 5.0, 10.0, 20.0, 50.0, 100.0, 200.0, 500.0, 1000.0, 2000.0, 5000.0, 10000.0, 20000.0, 50000.0}

        ' Example: Xmin=-37 and Xmax=480 give a range of 517, and 517/50≈10.3 is the first result
        ' under 15, so the step is 50. Then Xmax=Int(529.5/50)×50=500, Xmin=Int(-86.5/50)×50=-100
        ' (Int rounds down), and xn=12.
        For i = 0 To XSCALE.Length - 1
            If (Xmax - Xmin) / XSCALE(i) < 15 Then
                Xmax = Int((Xmax + XSCALE(i) * 0.99) / XSCALE(i)) * XSCALE(i)
                Xmin = Int((Xmin - XSCALE(i) * 0.99) / XSCALE(i)) * XSCALE(i)
                xn = (Xmax - Xmin) / XSCALE(i)
                Exit For
            End If
        Next i
        For i = 0 To XSCALE.Length - 1
            If (Ymax - Ymin) / XSCALE(i) < 15 Then
                Ymax = Int((Ymax + XSCALE(i) * 0.99) / XSCALE(i)) * XSCALE(i)
                ' The lower y bound is clamped at 0, and yn counts the steps from there.
                Ymin = Max(Int((Ymin - XSCALE(i) * 0.99) / XSCALE(i)) * XSCALE(i), 0)
                yn = (Ymax - Ymin) / XSCALE(i)

                Exit For
            End If
        Next i

        ' The values passed to Scale are the frame's low x, high y, high x and low y, each widened
        ' by a fifth of its range to leave room for labels.
        xx = Ymax + (Ymax - Ymin) / 5
        xxx = Xmax + (Xmax - Xmin) / 5
        yy = Ymin - (Ymax - Ymin) / 5

        yyy = Xmin - (Xmax - Xmin) / 5
        DrawPic.Scale(yyy, xx, xxx, yy, False)

        DrawPic.SetColor(Color.Black)
        DrawPic.TextFont = New Font("宋体", 8, FontStyle.Regular)
        DrawPic.Brush = New SolidBrush(Color.Blue)
        ' After rounding, lp and lpy are equal to the chosen x and y steps.
        lp = (Xmax - Xmin) / xn
        lpy = (Ymax - Ymin) / yn
        ' The outer lines are drawn 3 wide to form the frame. Value labels sit 1.8 x-steps left of
        ' the frame.
        For i = 0 To yn
            If (i = 0 Or i = yn) Then
                DrawPic.SetPenWidth(3)
            Else
                DrawPic.SetPenWidth(1)
            End If
            DrawPic.DrawLine(Xmin, Ymin + lpy * i, Xmax, Ymin + lpy * i)
            DrawPic.DrawText(Format(Ymin + lpy * i, "0"), Xmin - 1.8 * lp, Ymin + lpy * i)
        Next
        ' Vertical grid lines, each labelled just below the bottom edge.
        For i = 0 To xn
            If (i = 0 Or i = xn) Then
                DrawPic.SetPenWidth(3)
            Else
                DrawPic.SetPenWidth(1)
            End If
            DrawPic.DrawLine(Xmin + lp * i, Ymin, Xmin + lp * i, Ymax)
            DrawPic.DrawText(Format(Xmin + lp * i, "0"), Xmin + lp * i, Ymin - 0.1 * lpy)
        Next
        DrawPic.TextFont = New Font("宋体", 10, FontStyle.Regular)

        ' Axis titles are placed one step outside the frame: moment near the top of the y axis and
        ' axial force near the right end of the x axis.
        DrawPic.DrawText("弯矩(kNm)", Xmin - lp, Ymax + lpy)
        DrawPic.DrawText("轴力(kN)", Xmax - 2.2 * lp, Ymin - lpy)

        DrawPic.SetColor(Color.Red)
        DrawPic.SetPenWidth(3)

        Dim tablePileCurve As DataTable = mydataset.Tables("PileSectionBearingNMCurve")

        ' Consecutive points are joined in red. A curve with fewer than two points draws no line.
        For i = 1 To Curve.Values.Count - 1
            Dim V1 As EsValue2 = Curve.Values(i - 1)
            Dim V2 As EsValue2 = Curve.Values(i)
            DrawPic.DrawLine(V1.V1, V1.V2, V2.V1, V2.V2)
        Next
        Return DrawPic.GetImage
    End Function
    Private Sub FrmReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets default colours, fonts and alignment for the header and footer when the form loads.
        headerColor = Color.FromArgb(0, 0, 0)
        FooterColor = Color.FromArgb(0, 0, 0)
        HeaderFont = New Font("宋体", 8, FontStyle.Regular)
        FooterFont = New Font("宋体", 8, FontStyle.Regular)
        HeaderAlign = EsWordTextAlign.Center
        FooterAlign = EsWordTextAlign.Center
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Close()
    End Sub

    Private Sub BtnHeaderFont_Click(sender As Object, e As EventArgs) Handles BtnHeaderFont.Click

    End Sub
End Class
