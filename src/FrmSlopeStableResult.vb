' Shows slope stability results for each slip face: showData loads the shared DataSet, fills the
' combo box and summary grid, and records each face's ID in SlideFaceID in combo order. Choosing a
' combo entry, resizing the form or moving the splitter looks up that ID, builds a new Plot on
' PictureBox1 and calls DrawSoilBelt to draw the slope outline and its slices. ShowSlideFace fills
' the per-slice grid and redraws. showData runs on Load, and the other handlers depend on it,
' since they read mydataset and SlideFaceID.
Option Compare Text
Imports EasyDB
Imports EsSectionDesign
Imports EsToolLibrary
Imports EsBP
Public Class FrmSlopeStableResult
    ''' <summary>
    ''' Slip face IDs indexed in step with the combo items, so CBOCombination.SelectedIndex picks
    ''' the face to draw.
    ''' </summary>
    Private SlideFaceID() As Integer
    Dim TableName As String
    Dim PlotList As Plot
    Private mydataset As DataSet
    '主窗体句柄
    Public Mainformshow As MainForm
    '复制二维图像
    Public Sub Menucopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menucopy.Click
        ' If there is no image or the clipboard call fails, control jumps to the label and the
        ' copy is silently skipped.
        On Error GoTo 100
        Clipboard.Clear()
        Clipboard.SetImage(Me.PictureBox1.Image)
100:
    End Sub

    '绘制土条形状
    Sub DrawSoilBelt(ByVal SlideFaceID As Integer, ByVal PlotList As Plot)
        ' Errors here, such as a missing node ID or more than 1001 lines or labels, skip the
        ' failing statement and let drawing continue.
        On Error Resume Next
        PlotList.ClearImage(Color.Black)
        Dim k, n1, n2 As Integer
        Dim myrow As DataRow
        Dim mi As Integer = 0
        Dim mk As Integer = 0
        Dim SlopeLine(1000, 3) As Double
        Dim mText(1000, 2) As Double
        Dim mStr(1000) As String
        Dim minx, maxx, miny, maxy As Double
        ' The node bounding box sets the drawing scale; with no nodes every bound is zero, so
        ' width and height are zero.
        If mydataset.Tables("SlopeNode").Rows.Count > 0 Then
            minx = mydataset.Tables("SlopeNode").Compute("min(x)", "")
            miny = mydataset.Tables("SlopeNode").Compute("min(y)", "")
            maxx = mydataset.Tables("SlopeNode").Compute("max(x)", "")
            maxy = mydataset.Tables("SlopeNode").Compute("max(y)", "")
        Else
            minx = 0
            miny = 0
            maxx = 0
            maxy = 0
        End If
        Dim mwidth As Double = maxx - minx
        Dim mheight As Double = maxy - miny
        Select Case mydataset.Tables("SlopeParameter").Rows(0).Item("SlideFaceType")
            Case 1
                TableName = "ArcFaceResult"
            Case 2
                TableName = "CompoundArcFaceResult"
        End Select
        ' Each Area value is a comma-separated list of node IDs forming a closed polygon, and
        ' every edge goes into SlopeLine; for "3,5,7" the edges are 7-3 (k=0 wraps to the last
        ' ID), 3-5 and 5-7.
        For Each myrow In mydataset.Tables("SlopeArea").Rows
            Dim myStrarray() As String = Split(myrow("Area"), ",")
            Dim Arraylen As Integer = myStrarray.Length - 1
            For k = 0 To Arraylen
                If k = 0 Then
                    n1 = Val(myStrarray(myStrarray.Length - 1))
                Else
                    n1 = Val(myStrarray(k - 1))
                End If
                n2 = Val(myStrarray(k))
                ' Each endpoint takes the first SlopeNode row whose ID matches; it is looked up
                ' again for every coordinate.
                SlopeLine(mi, 0) = mydataset.Tables("SlopeNode").Select("ID=" & n1)(0).Item("x")
                SlopeLine(mi, 1) = mydataset.Tables("SlopeNode").Select("ID=" & n1)(0).Item("y")
                SlopeLine(mi, 2) = mydataset.Tables("SlopeNode").Select("ID=" & n2)(0).Item("x")
                SlopeLine(mi, 3) = mydataset.Tables("SlopeNode").Select("ID=" & n2)(0).Item("y")
                mi = mi + 1
            Next
        Next
        ' The selected face's slices are taken in X1 order. Each slice adds four labelled points
        ' and three lines: x1 from y1 to y3, (x1,y3) to (x2,y4), and x2 from y2 to y4.
        For Each myrow In mydataset.Tables("SoilBeltResult").Select("SlideFaceID=" & SlideFaceID, "X1")
            mText(mk, 1) = myrow.Item("X1")
            mText(mk, 2) = myrow.Item("Y1")
            ' Labels round to two decimals, so x1=12.346, y1=4.1 gives "(12.35,4.1)".
            mStr(mk) = "(" & Math.Round(myrow.Item("x1"), 2) & "," & Math.Round(myrow.Item("y1"), 2) & ")"
            mk = mk + 1
            mText(mk, 1) = myrow.Item("X1")
            mText(mk, 2) = myrow.Item("Y3")
            mStr(mk) = "(" & Math.Round(myrow.Item("x1"), 2) & "," & Math.Round(myrow.Item("y3"), 2) & ")"
            mk = mk + 1
            mText(mk, 1) = myrow.Item("X2")
            mText(mk, 2) = myrow.Item("Y2")
            mStr(mk) = "(" & Math.Round(myrow.Item("x2"), 2) & "," & Math.Round(myrow.Item("y2"), 2) & ")"
            mk = mk + 1
            mText(mk, 1) = myrow.Item("X2")
            mText(mk, 2) = myrow.Item("Y4")
            mStr(mk) = "(" & Math.Round(myrow.Item("x2"), 2) & "," & Math.Round(myrow.Item("y4"), 2) & ")"
            mk = mk + 1
            SlopeLine(mi, 0) = myrow.Item("x1")
            SlopeLine(mi, 1) = myrow.Item("y1")
            SlopeLine(mi, 2) = myrow.Item("x1")
            SlopeLine(mi, 3) = myrow.Item("y3")
            mi = mi + 1
            SlopeLine(mi, 0) = myrow.Item("x1")
            SlopeLine(mi, 1) = myrow.Item("y3")
            SlopeLine(mi, 2) = myrow.Item("x2")
            SlopeLine(mi, 3) = myrow.Item("y4")
            mi = mi + 1
            SlopeLine(mi, 0) = myrow.Item("x2")
            SlopeLine(mi, 1) = myrow.Item("y2")
            SlopeLine(mi, 2) = myrow.Item("x2")
            SlopeLine(mi, 3) = myrow.Item("y4")
            mi = mi + 1
        Next
        '绘制边坡轮廓
        PlotList.SetColor(Color.Red)
        ' The view pads the node box by 1/50 of its width on each side and 1/10 of its height
        ' above and below; for x 0..100 and y 0..20 it spans -2..102 and -2..22, with the top y
        ' passed before the bottom.
        PlotList.Scale(minx - mwidth / 50, maxy + mheight / 10, maxx + mwidth / 50, miny - mheight / 10, True)
        For k = 0 To mi - 1
            PlotList.DrawLine(SlopeLine(k, 0), SlopeLine(k, 1), SlopeLine(k, 2), SlopeLine(k, 3))
        Next
        For k = 0 To mk - 1
            PlotList.DrawText(mStr(k), mText(k, 1), mText(k, 2))
        Next
        ' The Plot is flushed and then the picture box is repainted so the new drawing appears.
        PlotList.Fresh()
        Me.PictureBox1.Refresh()
    End Sub

    'combox事件
    Private Sub CBOCombination_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOCombination.SelectedIndexChanged
        ' A new Plot is bound to the picture box on each redraw, and the face ID comes from the
        ' same index in SlideFaceID.
        PlotList = New Plot(Me.PictureBox1)
        DrawSoilBelt(SlideFaceID(CBOCombination.SelectedIndex), PlotList)
        ShowSlideFace(SlideFaceID(CBOCombination.SelectedIndex))
    End Sub

    '显示计算结果
    Sub showData()
        ' Errors skip the failing statement, so a missing table or a repeated CombinationID in
        ' LoadNames.Add does not stop the form from filling.
        On Error Resume Next
        Dim J As Integer
        mydataset = StructureKit.GetData()
        Dim myrow As DataRow
        ' Maps each load combination ID to its name text, used to prefix every combo entry.
        Dim LoadNames As New Dictionary(Of Integer, String)
        For Each myrow In mydataset.Tables("SlopeLoadCombination").Rows
            LoadNames.Add((myrow.Item("CombinationID")), myrow.Item("LoadNames"))
        Next
        CBOCombination.Items.Clear()
        J = 0
        Select Case mydataset.Tables("SlopeParameter").Rows(0).Item("SlideFaceType")
            Case 1
                ReDim Me.SlideFaceID(mydataset.Tables("ArcFaceResult").Rows.Count)
                ' Sorting by SafeCoeff ascending puts the lowest safety coefficient first, so
                ' combo index 0 is the most critical face; J keeps SlideFaceID aligned with the
                ' items.
                For Each myrow In mydataset.Tables("ArcFaceResult").Select("", "SafeCoeff")
                    Me.SlideFaceID(J) = myrow.Item("SlideFaceid")
                    CBOCombination.Items.Add(LoadNames(myrow.Item("CombinationID")) & ":安全系数=" & myrow.Item("SafeCoeff") & ";x0=" & myrow.Item("x0") & ";y0=" & myrow.Item("y0") & ";r=" & myrow.Item("r"))
                    J = J + 1
                Next
            Case 2
                ReDim Me.SlideFaceID(mydataset.Tables("CompoundArcFaceResult").Rows.Count)
                For Each myrow In mydataset.Tables("CompoundArcFaceResult").Select("", "SafeCoeff")
                    Me.SlideFaceID(J) = myrow.Item("SlideFaceid")
                    ' Compound arc faces also list the two angles theta1 and theta2 after the
                    ' circle centre and radius.
                    CBOCombination.Items.Add(LoadNames(myrow.Item("CombinationID")) & ":安全系数=" & myrow.Item("SafeCoeff") & ";x0=" & myrow.Item("x0") & ";y0=" & myrow.Item("y0") & ";r=" & myrow.Item("r") & ";θ1=" & myrow.Item("theta1") & ";θ2=" & myrow.Item("theta2"))
                    J = J + 1
                Next
        End Select
        Me.Dbtable2.Database = mydataset
        If mydataset.Tables("SlopeParameter").Rows(0).Item("SlideFaceType") = 1 Then
            ' The summary grid gets a column list with display headers, the SlopeLoadCombination
            ' table, a CombinationID match condition and SafeCoeff ordering, and takes its rows
            ' from the result table.
            Me.Dbtable2.Table("SlopeLoadCombination.LoadNames As [组合],SafeCoeff As [安全系数],x0 As [x0(m)],y0 As [y0(m)],r As [r(m)],SlideForce As [滑动力(kN/m)],ResistanceForce As [抗滑力(kN/m)]", "SlopeLoadCombination", "SlopeLoadCombination.CombinationID=ArcFaceResult.CombinationID", "SafeCoeff", "") = mydataset.Tables("ArcFaceResult")
        Else
            Me.Dbtable2.Table("SlopeLoadCombination.LoadNames As [组合],SafeCoeff As [安全系数],x0 As [x0(m)],y0 As [y0(m)],r As [r(m)],Theta1 as [θ1(°)],Theta2 as [θ2(°)],SlideForce As [滑动力(kN/m)],ResistanceForce As [抗滑力(kN/m)]", "SlopeLoadCombination", "SlopeLoadCombination.CombinationID=CompoundArcFaceResult.CombinationID", "SafeCoeff", "") = mydataset.Tables("CompoundArcFaceResult")
        End If
        ' The first column width scales with MonitorScale so it keeps its proportion on scaled
        ' displays.
        Me.Dbtable2.ColWidth(0) = 500 * MonitorScale
        If SlideFaceID.Length = 0 Then
            ShowSlideFace(0)
        Else
            ShowSlideFace(SlideFaceID(0))
            ' After Items.Clear the index is -1, so setting 0 raises SelectedIndexChanged, which
            ' redraws and shows the first face again.
            CBOCombination.SelectedIndex = 0
        End If
    End Sub

    '显示土条计算结果
    Sub ShowSlideFace(ByVal id As Integer)
        ' Errors are skipped so a failed grid setup still reaches the drawing call.
        On Error Resume Next
        Dim txt As String = "力矩(kNm/m)"
        Me.Dbtable1.Database = mydataset
        ' Only the slices of face id are shown, ordered by x1; both moment columns share the unit
        ' text in txt.
        Me.Dbtable1.Table("x1 as [x1(m)],x2 as [x2(m)],y1 as [y1(m)],y2 as [y2(m)],y3 as [y3(m)],y4 as [y4(m)],L as [滑弧长度(m)],W as [土条重FW(kN/m)],FW as [下滑土条浮重W(kN/m)],FWKH as [抗滑土条浮重(kN/m)],Y0 AS [土条重心高程(m)],P AS [土条上附加力P(kN/m)],PHI AS [平均摩擦角φ(°)],C AS [粘结力C(kPa)],SlideForce AS [滑动" & txt & "],ResistanceForce AS [抗滑" & txt & "]", "", "", "x1", "SlideFaceID=" & id) = mydataset.Tables("SoilBeltResult")
        Me.Dbtable1.RowHeadersWidth = 10
        ' The slice grid is display-only, set both on the inner DataGridView and through IsEdit.
        Me.Dbtable1.DataGridView1.ReadOnly = True
        Me.Dbtable1.IsEdit = False
        PlotList = New Plot(Me.PictureBox1)
        DrawSoilBelt(id, PlotList)
    End Sub

    Private Sub FrmSlopeStableResult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Both grids are cleared as the form closes.
        Me.Dbtable1.Clear()
        Me.Dbtable2.Clear()
    End Sub
    Private Sub FrmSlopeStableResult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        showData()
    End Sub

    '关闭窗体
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    '重绘着色图
    Private Sub SplitContainer1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        ' With no combo selection, SlideFaceID(-1) throws and the handler exits without redrawing.
        On Error GoTo 100
        PlotList = New Plot(Me.PictureBox1)
        DrawSoilBelt(SlideFaceID(CBOCombination.SelectedIndex), PlotList)
100:
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Opens the compiled help file in the application's startup folder at the results topic.
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
    End Sub

    Private Sub FrmSlopeStableResult_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' A resize redraws in the same way as a splitter move, and also exits when nothing is
        ' selected.
        On Error GoTo 100
        PlotList = New Plot(Me.PictureBox1)
        DrawSoilBelt(SlideFaceID(CBOCombination.SelectedIndex), PlotList)
100:
    End Sub
End Class
