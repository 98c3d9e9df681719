' Edits the connection-bucket types stored in the shared StructureKit.GetData tables, draws a
' scaled floor plan of grid lines and prefabricated plates with centroid labels, and saves the
' form. The add, modify and delete handlers write text-box values into CohesionBucket rows. Each
' of them then calls SortID so that IDs keep matching list positions, and then Show8.
' SelectedValueChanged reads a row back into the boxes by list index. OK runs the Save1–Save7
' chain before closing.
Option Compare Text

Imports System.IO
Imports System.Reflection
Imports EasyDB

Partial Public Class FormBucketInput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plots in a frame centred on the origin, with every coordinate scaled by 0.8. The MAX/MIN
    ''' bounds only set how far grid lines extend. Grid lines are drawn red, then plate outlines
    ''' black, then plate names blue at each plate's centroid.
    ''' </summary>
    Sub GetImagine(ByRef PlotPE As Plot, ByVal MAX_X As Double, ByVal MIN_X As Double, ByVal MAX_Y As Double, ByVal MIN_Y As Double) ' 绘区平面图

        Dim DowngHoleRow As DataRow = StructureKit.GetData.Tables("BucketParameter").Rows(0)

        ' Direction 1 rows become horizontal lines and Direction 2 rows become vertical lines; the
        ' "x" column holds the offset in both cases.
        Dim XLine() As DataRow = StructureKit.GetData.Tables("DownBucketFloorGridSystem").Select("Direction = 1", "x")
        Dim YLine() As DataRow = StructureKit.GetData.Tables("DownBucketFloorGridSystem").Select("Direction = 2", "x")

        Dim x1, x2, y1, y2 As Double

        PlotPE.SetColor(Color.Red)

        ' Each horizontal line spans ±0.8·(MAX_X−MIN_X)/2. For example, bounds of −50..50 give x
        ' from −40 to 40.
        For i = 0 To XLine.Length - 1
            x1 = -(MAX_X - MIN_X) / 2 * 0.8
            x2 = (MAX_X - MIN_X) / 2 * 0.8
            y1 = XLine(i).Item("x") * 0.8
            y2 = XLine(i).Item("x") * 0.8
            PlotPE.DrawLine(x1, y1, x2, y2)
        Next

        For i = 0 To YLine.Length - 1
            x1 = YLine(i).Item("x") * 0.8
            x2 = YLine(i).Item("x") * 0.8
            y1 = (MAX_Y - MIN_Y) / 2 * 0.8
            y2 = -(MAX_Y - MIN_Y) / 2 * 0.8
            PlotPE.DrawLine(x1, y1, x2, y2)
        Next

        Dim Shapestr() As String
        Dim number As Integer = 0
        Dim j As Integer
        Dim StationList As Double()
        Dim Station As String()
        Dim Text As String
        Dim DBCx As Double, DBCy As Double
        ' An empty filter returns every plate, ordered by ID.
        Dim PVList() As DataRow = StructureKit.GetData.Tables("DownFloorPreBuildPlate").Select("", "ID")
        Dim DBList(5) As Double
        For i = 0 To PVList.Length - 1
            number = number + 1
            ' Shape is a ";"-separated list of segments of the form Kind(n1,n2,…). Each segment is
            ' parsed from the text between its parentheses.
            Shapestr = Split(PVList(i).Item("Shape"), ";")
            j = Shapestr.Length
            ' Holds j+1 points for j segments, as 2j+2 values, which is enough for the last
            ' segment's end point at index 2j+1.
            ReDim StationList(j * 2 + 1)
            For k = 0 To j - 1
                Dim Point1 As Integer, Point2 As Integer
                Point1 = InStr(Shapestr(k), "(")
                Point2 = InStr(Shapestr(k), ")")
                Station = Split(Mid(Shapestr(k), Point1 + 1, Point2 - Point1 - 1), ",")
                ' Under Option Compare Text this match ignores case. Any other kind must carry six
                ' numbers.
                If Strings.Left(Shapestr(k), Point1 - 1) = "Line" Then
                    DBList(0) = CDbl(Station(0)) * 0.8
                    DBList(1) = CDbl(Station(1)) * 0.8
                    DBList(2) = CDbl(Station(2)) * 0.8
                    DBList(3) = CDbl(Station(3)) * 0.8
                    PlotPE.SetColor(Color.Black)
                    PlotPE.DrawLine(DBList(0), DBList(1), DBList(2), DBList(3))
                    ' Each segment writes its start and end at offset 2k. The next segment
                    ' overwrites that end with its own start, so the list is the chain of segment
                    ' starts plus the final end point.
                    StationList(0 + k * 2) = DBList(0)
                    StationList(1 + k * 2) = DBList(1)
                    StationList(2 + k * 2) = DBList(2)
                    StationList(3 + k * 2) = DBList(3)
                Else
                    DBList(0) = CDbl(Station(0)) * 0.8
                    DBList(1) = CDbl(Station(1)) * 0.8
                    DBList(2) = CDbl(Station(2)) * 0.8
                    DBList(3) = CDbl(Station(3)) * 0.8
                    DBList(4) = CDbl(Station(4)) * 0.8
                    DBList(5) = CDbl(Station(5)) * 0.8
                    PlotPE.SetColor(Color.Black)
                    PlotPE.DrawLine(DBList(0), DBList(1), DBList(4), DBList(5))
                    PlotPE.DrawLine(DBList(2), DBList(3), DBList(4), DBList(5))
                    StationList(0 + k * 2) = DBList(0)
                    StationList(1 + k * 2) = DBList(1)
                    StationList(2 + k * 2) = DBList(2)
                    StationList(3 + k * 2) = DBList(3)
                End If
            Next
            ' The label goes at the outline's area centroid. A degenerate outline puts it at the
            ' origin.
            GetCentroid(StationList, DBCx, DBCy)
            PlotPE.TextFont = New Font("宋体", 10, FontStyle.Regular)
            PlotPE.Brush = New SolidBrush(Color.Blue)
            ' Because number is incremented first, number−1 equals i, so this is the current
            ' plate's name.
            Text = PVList(number - 1).Item("Name")
            PlotPE.DrawText(Text, DBCx, DBCy)
        Next

    End Sub

    ''' <summary>
    ''' Uses the shoelace formula over a flat x,y array. For the square (0,0),(2,0),(2,2),(0,2), the
    ''' cross terms are 0,4,4,0, so the area is 4. Σx-terms=24 and Σy-terms=24, so the centroid is
    ''' (24/6/4, 24/6/4) = (1,1). Clockwise input gives a negative area, but the signs cancel in the
    ''' division.
    ''' </summary>
    Sub GetCentroid(ByVal pointgroup As Double(), ByRef x As Double, ByRef y As Double)
        Dim SumArea As Double
        Dim j As Double
        j = -1
        ' A copy with the first point appended, which closes the polygon. If the outline already
        ' ends on its start, that closing edge adds zero.
        Dim OutPut(pointgroup.Length + 2 - 1) As Double '输出
        For Each value As Double In pointgroup
            j = j + 1
            OutPut(j) = value
        Next
        OutPut(j + 1) = pointgroup(0)
        OutPut(j + 2) = pointgroup(1)
        For i = 0 To OutPut.Length - 4 Step 2
            SumArea = 0.5 * (OutPut(i) * OutPut(i + 3) - OutPut(i + 1) * OutPut(i + 2)) + SumArea
        Next i
        ' Collinear or empty outlines give zero area. Returning (0,0) here avoids dividing by zero
        ' below.
        If SumArea = 0 Then '如果面积为0，出现异常，则返回0
            x = 0
            y = 0
            Exit Sub
        End If
        x = 0
        y = 0
        For i = 0 To OutPut.Length - 4 Step 2
            x = (pointgroup(i) + OutPut(i + 2)) * (OutPut(i) * OutPut(i + 3) - OutPut(i + 1) * OutPut(i + 2)) + x
            y = (pointgroup(i + 1) + OutPut(i + 3)) * (OutPut(i) * OutPut(i + 3) - OutPut(i + 1) * OutPut(i + 2)) + y
        Next i
        x = x / 6 / SumArea
        y = y / 6 / SumArea
    End Sub

    ''' <summary>
    ''' Saves by name. An existing type with this name is overwritten only if the user confirms;
    ''' otherwise a new row is appended. If the user cancels the overwrite, the list is still
    ''' renumbered and refreshed.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim Name As String
        Name = TXTCohesionBucketName.Text
        ' Doubling single quotes keeps names containing ' from breaking the filter expression.
        Dim Cohesion As DataRow() = StructureKit.GetData.Tables("CohesionBucket").Select("Name='" & Name.Replace("'", "''") & "'")
        If Cohesion.Length > 0 Then

            If MsgBox("您确定要覆盖当前类型衔接桶吗？", MsgBoxStyle.OkCancel, "提示") = vbOK Then

                Cohesion(0).Item("Name") = TXTCohesionBucketName.Text
                Cohesion(0).Item("BuckeTcastInSituH") = Val(TXT_XJH2.Text)
                Cohesion(0).Item("BucketPrefabricatedH") = Val(TXT_YZH1.Text)
                ' The box holds a radius, while the table stores a diameter. SelectedValueChanged
                ' halves it again when loading.
                Cohesion(0).Item("BucketDiameter") = Val(TXT_XJTR.Text) * 2
                Cohesion(0).Item("BucketWallThickness") = Val(TXT_XJTT.Text)
                Cohesion(0).Item("ToeWide") = Val(TXT_XJTL1.Text)
                Cohesion(0).Item("FloorWide") = Val(TXT_DBB.Text)
                Cohesion(0).Item("FloorLong") = Val(TXT_DBL.Text)
                Cohesion(0).Item("FloorThick") = Val(TXT_DBH0.Text)
                Cohesion(0).Item("LackofAngleW1") = Val(TXT_QJw1.Text)
                Cohesion(0).Item("LackofAngleW2") = Val(TXT_QJw2.Text)
                Cohesion(0).Item("LackofAngleB1") = Val(TXT_QJB1.Text)
                Cohesion(0).Item("LackofAngleB2") = Val(TXT_QJB2.Text)
                Cohesion(0).Item("WipeAngleDX") = Val(TXTCohesionBucketDX.Text)

            End If

        Else

            Dim NewRowCohesion As DataRow _
               = StructureKit.GetData.Tables("CohesionBucket").Rows.Add()

            ' An empty list means no listed rows exist yet, so the first type gets ID 0.
            If CheckedList_ZJT.Items.Count = 0 Then
                NewRowCohesion("ID") = 0
            Else
                ' IDs run contiguously from 0, so max(ID)+1 places the new type after the last
                ' one; the standard bucket (ID 10000) is not a listed type.
                NewRowCohesion("ID") = StructureKit.GetData.Tables("CohesionBucket").Compute("max(ID)", "ID<10000") + 1
            End If
            NewRowCohesion("Name") = TXTCohesionBucketName.Text
            NewRowCohesion("BuckeTcastInSituH") = Val(TXT_XJH2.Text)
            NewRowCohesion("BucketPrefabricatedH") = Val(TXT_YZH1.Text)
            NewRowCohesion("BucketDiameter") = Val(TXT_XJTR.Text) * 2
            NewRowCohesion("BucketWallThickness") = Val(TXT_XJTT.Text)
            NewRowCohesion("ToeWide") = Val(TXT_XJTL1.Text)
            NewRowCohesion("FloorWide") = Val(TXT_DBB.Text)
            NewRowCohesion("FloorLong") = Val(TXT_DBL.Text)
            NewRowCohesion("FloorThick") = Val(TXT_DBH0.Text)
            NewRowCohesion("LackofAngleW1") = Val(TXT_QJw1.Text)
            NewRowCohesion("LackofAngleW2") = Val(TXT_QJw2.Text)
            NewRowCohesion("LackofAngleB1") = Val(TXT_QJB1.Text)
            NewRowCohesion("LackofAngleB2") = Val(TXT_QJB2.Text)
            NewRowCohesion("WipeAngleDX") = Val(TXTCohesionBucketDX.Text)

        End If
        ' Renumbering must happen before Show8 rebuilds the list, so that list indexes and IDs
        ' line up.
        SortID()
        Show8()

    End Sub

    ''' <summary>
    ''' Overwrites the selected type with the box values, located by its list index used as ID,
    ''' without checking the name.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click

        If CheckedList_ZJT.SelectedItems.Count = 0 Then
            MsgBox("未勾选任何选项！")
        Else
            ' IDs equal list positions, which SortID keeps after every change.
            Dim RowCohesion As DataRow _
                       = StructureKit.GetData.Tables("CohesionBucket").Select("ID=" & CheckedList_ZJT.SelectedIndex)(0)
            RowCohesion("Name") = TXTCohesionBucketName.Text
            RowCohesion("BuckeTcastInSituH") = Val(TXT_XJH2.Text)
            RowCohesion("BucketPrefabricatedH") = Val(TXT_YZH1.Text)
            RowCohesion("BucketDiameter") = Val(TXT_XJTR.Text) * 2
            RowCohesion("BucketWallThickness") = Val(TXT_XJTT.Text)
            RowCohesion("ToeWide") = Val(TXT_XJTL1.Text)
            RowCohesion("FloorWide") = Val(TXT_DBB.Text)
            RowCohesion("FloorLong") = Val(TXT_DBL.Text)
            RowCohesion("FloorThick") = Val(TXT_DBH0.Text)
            RowCohesion("LackofAngleW1") = Val(TXT_QJw1.Text)
            RowCohesion("LackofAngleW2") = Val(TXT_QJw2.Text)
            RowCohesion("LackofAngleB1") = Val(TXT_QJB1.Text)
            RowCohesion("LackofAngleB2") = Val(TXT_QJB2.Text)
            RowCohesion("WipeAngleDX") = Val(TXTCohesionBucketDX.Text)
            SortID()
            Show8()
        End If
    End Sub
    ''' <summary>
    ''' Removes every row whose ID equals the selected index. SortID then closes the gap it leaves.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If CheckedList_ZJT.SelectedItems.Count = 0 Then
            MsgBox("未勾选任何选项！")
        Else
            If MsgBox("您确定要删除当前类型衔接桶吗？", MsgBoxStyle.OkCancel, "提示") = vbOK Then
                Dim DeleteCohesion As DataRow
                For Each DeleteCohesion In StructureKit.GetData.Tables("CohesionBucket").Select("ID=" & CheckedList_ZJT.SelectedIndex)
                    StructureKit.GetData.Tables("CohesionBucket").Rows.Remove(DeleteCohesion)
                Next
            End If
            SortID()
            Show8()
        End If
    End Sub
    ''' <summary>
    ''' Renumbers the listed IDs (below 10000) 0..n-1 in their existing order, closing gaps left by
    ''' deletes. Delete and selection depend on ID equalling list position.
    ''' </summary>
    Sub SortID()
        Dim i As Integer
        ' Sorting by the current ID keeps relative order while renumbering. ID 10000 is left
        ' untouched.
        Dim RowsCohesion As DataRow() = StructureKit.GetData.Tables("CohesionBucket").Select("ID<10000", "ID")
        For i = 0 To RowsCohesion.Length - 1
            RowsCohesion(i).Item("ID") = i
        Next
    End Sub

    ''' <summary>
    ''' Fills the boxes from the selected type. When nothing is selected but the list has items, the
    ''' boxes keep their last values.
    ''' </summary>
    Private Sub SelectedValueChanged(sender As Object, e As EventArgs) Handles CheckedList_ZJT.SelectedValueChanged
        ' Rows are sorted by ID, so index i is the row with ID i, and any ID-10000 row comes after
        ' all listed types.
        Dim Cohesion As DataRow() = StructureKit.GetData.Tables("CohesionBucket").Select("ID>=0", "ID")
        If CheckedList_ZJT.SelectedItems.Count > 0 Then
            TXTCohesionBucketName.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("Name")
            TXT_XJH2.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("BuckeTcastInSituH")
            TXT_YZH1.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("BucketPrefabricatedH")
            ' Converts the stored diameter back to the radius shown in the box; for example, 3000
            ' shows as 1500.
            TXT_XJTR.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("BucketDiameter") / 2
            TXT_XJTT.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("BucketWallThickness")
            TXT_XJTL1.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("ToeWide")
            TXT_DBB.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("FloorWide")
            TXT_DBL.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("FloorLong")
            TXT_DBH0.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("FloorThick")
            TXT_QJw1.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("LackofAngleW1")
            TXT_QJw2.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("LackofAngleW2")
            TXT_QJB1.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("LackofAngleB1")
            TXT_QJB2.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("LackofAngleB2")
            TXTCohesionBucketDX.Text = Cohesion(CheckedList_ZJT.SelectedIndex).Item("WipeAngleDX")
        Else
            ' Clears every box only once the list is empty, for example after the last type is
            ' deleted.
            If CheckedList_ZJT.Items.Count = 0 Then
                TXTCohesionBucketName.Text = ""
                TXT_XJH2.Text = ""
                TXT_YZH1.Text = ""
                TXT_XJTR.Text = ""
                TXT_XJTT.Text = ""
                TXT_XJTL1.Text = ""
                TXT_DBB.Text = ""
                TXT_DBL.Text = ""
                TXT_DBH0.Text = ""
                TXT_QJw1.Text = ""
                TXT_QJw2.Text = ""
                TXT_QJB1.Text = ""
                TXT_QJB2.Text = ""
                TXTCohesionBucketDX.Text = ""
            End If
        End If
    End Sub
    Private Sub But_Help_Click(sender As Object, e As EventArgs) Handles But_Help.Click
        Dim helpfilepath As String
        ' The help file is expected next to the running assembly and is opened at the
        ' prefabricated-bucket topic.
        helpfilepath = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location())
        Help.ShowHelp(Me, helpfilepath + "\TSJCJGhelp.chm", HelpNavigator.Topic, "预制圆桶参数.htm")
    End Sub
    '------------------------------保存------------------------------
    Private Sub But_OK_Click(sender As Object, e As EventArgs) Handles But_OK.Click

        ' Saving completes before the form closes. If a save step throws, Close is not reached.
        SaveData()
        Me.Close()

    End Sub

    Private Sub Button_Close_Click(sender As Object, e As EventArgs) Handles Button_Close.Click

        ' Closes without calling SaveData, so edits made in the boxes are not passed through the
        ' save chain.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs the seven save steps in a fixed order.
    ''' </summary>
    Private Sub SaveData()

        Save1()
        Save2()
        Save3()
        Save4()
        Save5()
        Save6()
        Save7()
    End Sub

End Class
