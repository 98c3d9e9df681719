' Lets a user edit the corner nodes of each breakwater and builds from them a table of bucket
' placements, each stored as a center plus an orientation string. On load, two grids are bound to
' the GroyneParameter and BucketArrayResult tables of one shared DataSet, and their new-row
' defaults are set. ComputerBucketLayoutResult walks the nodes in GroyneID, CornerID order. It
' spaces straight buckets along each segment and adds a corner bucket where the direction changes,
' using ComputeControlSafeLength, GetLineAngle and GetBucketCenter for the corner geometry.
' Button1 saves the nodes, regenerates the buckets, then saves the results. After the user
' confirms, SaveData refuses to save when two buckets share an Axis string.
Option Compare Text
Imports System.Reflection
Imports System.IO
Public Class FormBucketArryResult
    REM 该工程用于解决防波堤BIM模型快速生成问题
    Private mydataset As DataSet
#Region "窗口模块"
    Private Sub FormBucketArryResult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing step, such as a missing table or column, is skipped silently and loading
        ' goes on with the next statement, so the form can open with grids only partly set up.
        On Error Resume Next
        Dim table As DataTable
        mydataset = EasyDB.StructureKit.GetData()
        BucketArrayFlatResult.Database = mydataset
        ' These defaults fill the columns of node rows newly added through the grid.
        table = mydataset.Tables("GroyneParameter")
        table.Columns("CornerID").DefaultValue = 1
        table.Columns("GroyneID").DefaultValue = 1
        table.Columns("AisleOrWavesPlateType").DefaultValue = 1
        table.Columns("IsUpBucket").DefaultValue = False
        table.Columns("CohesionBucketType").DefaultValue = 1
        table.Columns("X").DefaultValue = 0
        table.Columns("Y").DefaultValue = 0
        ' Binds the grid to GroyneParameter with display captions; the joins to AisleOrWavesPlate,
        ' YesNO1 and CohesionBucket show names in place of the stored codes, and rows are ordered
        ' by CornerID.
        BucketArrayFlatResult.Table("GroyneID As [防波堤编号],CornerID As [节点编号],X As [坐标X(m)],Y As [坐标Y(m)],AisleOrWavesPlate.Name As [走道板类型],YesNo1.Type As [是否有衔接桶],CohesionBucket.Name As [衔接桶类型],Property As [说明]" _
                   , "AisleOrWavesPlate, YesNO1, CohesionBucket" _
                   , "AisleOrWavesPlate.ID=GroyneParameter.AisleOrWavesPlateType AND YesNO1.OK=GroyneParameter.IsUpBucket AND CohesionBucket.ID=GroyneParameter.CohesionBucketType" _
                   , "GroyneParameter.CornerID" _
                   , "") = mydataset.Tables("GroyneParameter")
        ' Every size is multiplied by EasyDB.MonitorScale so header heights and column widths
        ' follow the display scaling.
        BucketArrayFlatResult.ColumnHeadersHeight = 60 * EasyDB.MonitorScale
        BucketArrayFlatResult.RowHeadersWidth = 20 * EasyDB.MonitorScale
        BucketArrayFlatResult.ColWidth(-1) = 80 * EasyDB.MonitorScale
        BucketArrayFlatResult.ColWidth(0) = 45 * EasyDB.MonitorScale
        BucketArrayFlatResult.ColWidth(1) = 45 * EasyDB.MonitorScale
        BucketArrayFlatResult.ColWidth(2) = 60 * EasyDB.MonitorScale
        BucketArrayFlatResult.ColWidth(3) = 60 * EasyDB.MonitorScale
        BucketArrayFlatResult.ColWidth(4) = 100 * EasyDB.MonitorScale
        BucketArrayFlatResult.ColWidth(6) = 100 * EasyDB.MonitorScale


        ' Table_Bucket gets its own GetData result as Database, while the table it shows is taken
        ' from mydataset.
        Table_Bucket.Database = EasyDB.StructureKit.GetData()
        table = mydataset.Tables("BucketArrayResult")
        table.Columns("GroyneID").DefaultValue = 1
        table.Columns("Index").DefaultValue = 1
        table.Columns("Name").DefaultValue = "圆桶1"
        ' The default Axis uses the same layout the generator writes: center x,y,z; then two
        ' in-plane direction vectors; then 0,0,1.
        table.Columns("Axis").DefaultValue = "23.52,86.86,100;0.95,-0.32,0;0.32,0.95,0;0,0,1"
        table.Columns("DownBucketHeight").DefaultValue = -10
        table.Columns("Property").DefaultValue = ""
        ' Bucket rows are ordered by GroyneID and then index, so generated buckets appear in
        ' walking order for each breakwater.
        Table_Bucket.Table("BucketArrayResult.GroyneID as[防波堤编号],BucketArrayResult.index as [圆筒编号],BucketArrayResult.Name as [桶名称],YesNo1.Type As [是否为衔接桶],BucketArrayResult.Axis as [中心坐标],AisleOrWavesPlate.Name As [走道板类型],CohesionBucket.Name As [桶类型],BucketArrayResult.DownBucketHeight as [底部高程(m)],BucketArrayResult.SubSection as [下桶分段情况],BucketArrayResult.Property as [注释说明]" _
                             , "AisleOrWavesPlate, YesNO1, CohesionBucket" _
                             , "AisleOrWavesPlate.ID=BucketArrayResult.AisleOrWavesPlateType AND YesNO1.OK=BucketArrayResult.IsUpBucket AND CohesionBucket.ID=BucketArrayResult.CohesionBucketType" _
                             , "BucketArrayResult.GroyneID,BucketArrayResult.index" _
                             , "") = mydataset.Tables("BucketArrayResult")
        Table_Bucket.ColumnHeadersHeight = 65 * EasyDB.MonitorScale
        Table_Bucket.RowHeadersWidth = 20 * EasyDB.MonitorScale
        Table_Bucket.ColWidth(-1) = 80 * EasyDB.MonitorScale
        Table_Bucket.ColWidth(0) = 45 * EasyDB.MonitorScale
        Table_Bucket.ColWidth(1) = 45 * EasyDB.MonitorScale
        Table_Bucket.ColWidth(2) = 65 * EasyDB.MonitorScale
        Table_Bucket.ColWidth(3) = 50 * EasyDB.MonitorScale
        Table_Bucket.ColWidth(5) = 100 * EasyDB.MonitorScale
        Table_Bucket.ColWidth(6) = 300 * EasyDB.MonitorScale
        Table_Bucket.ColWidth(7) = 50 * EasyDB.MonitorScale
        Table_Bucket.ColWidth(8) = 65 * EasyDB.MonitorScale
    End Sub
    Private Sub But_Close_Click(sender As Object, e As EventArgs) Handles But_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form closes whether the user saved, declined, or a duplicate center blocked the save.
    ''' </summary>
    Private Sub But_Ok_Click(sender As Object, e As EventArgs) Handles But_Ok.Click
        Call SaveData()
        Me.Close()
    End Sub
    Public Sub SaveData()
        ' The prompt appears only when the DataSet holds pending changes; with none, nothing is
        ' saved or rejected.
        If mydataset.HasChanges = True Then
            If MsgBox("数据更改,是否保存修改内容！", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "警告") = MsgBoxResult.Yes Then
                Dim Atable As DataTable
                Atable = mydataset.Tables("BucketArrayResult")
                ' A duplicate center blocks the whole save. Only BucketArrayResult edits are
                ' rolled back; GroyneParameter edits stay pending but unsaved.
                If IsTableHasSameAxis(Atable) = True Then
                    MsgBox("同一坐标中心有重叠的桶结构布置", vbOKOnly, "警告！")
                    mydataset.Tables("BucketArrayResult").RejectChanges()
                    Exit Sub
                End If
                ' Nodes are saved before buckets, in the same order as in Button1_Click.
                BucketArrayFlatResult.SaveChange()
                Table_Bucket.SaveChange()
            Else
                ' Answering No discards bucket edits only; node edits remain in the DataSet.
                mydataset.Tables("BucketArrayResult").RejectChanges()
            End If
        End If
    End Sub
    Private Sub But_Help_Click(sender As Object, e As EventArgs) Handles But_Help.Click
        ' The help file is looked up beside the running assembly, not in the working directory.
        Dim DirPath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)
        Help.ShowHelp(Me, DirPath + "\TSJCJGhelp.chm", HelpNavigator.Topic, "防波堤参数.htm")
    End Sub
    ''' <summary>
    ''' Sorts the Axis strings of live rows so equal ones sit next to each other, then checks
    ''' neighbours. For example, '5,0,100;…', '1,2,100;…', '5,0,100;…' sorts with the two '5,0'
    ''' entries adjacent, so it returns True. Deleted rows must be skipped because reading a field
    ''' of a deleted row throws. The comparison is on text, so the same point written differently
    ''' counts as distinct.
    ''' </summary>
    Public Function IsTableHasSameAxis(ByRef Atable As DataTable) As Boolean
        Dim alist As New List(Of String)
        For Each aRow As DataRow In Atable.Rows
            If aRow.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(aRow("Axis")) Then
                alist.Add(aRow("Axis"))
            End If
        Next
        alist.Sort()
        For i As Integer = 0 To alist.Count - 2
            If alist(i) = alist(i + 1) Then
                Return True
            End If
        Next
        Return False
    End Function

#End Region
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Nodes edited in the upper grid are committed first so the generator reads them; the
        ' regenerated BucketArrayResult rows are saved afterwards.
        BucketArrayFlatResult.SaveChange()
        Call ComputerBucketLayoutResult()
        Table_Bucket.SaveChange()
    End Sub
    ''' <summary>
    ''' Rebuilds BucketArrayResult from scratch, so earlier rows, manual edits included, are
    ''' cleared. Each pair of consecutive nodes of one breakwater forms a segment. Straight buckets
    ''' go along it at a pitch of B+Gap, and where a third node follows with a change of direction,
    ''' a corner bucket is added after them. Index numbers run across all breakwaters in that order.
    ''' </summary>
    Public Sub ComputerBucketLayoutResult()
        Dim L, B, Gap, AddNum, aX, aY, aX22, ControlSafeLength, GroyneXD As Double
        Dim i, NumsOfAllBucket, k As Integer
        ' Only the first BucketParameter row supplies the sizes; GroyneParameter rows sorted by
        ' GroyneID and then CornerID define the walking order.
        Dim ArowRow As DataRow = mydataset.Tables("BucketParameter").Rows(0)
        Dim Groyne_ParameterRows() As DataRow = mydataset.Tables("GroyneParameter").Select("", "GroyneID,CornerID")
        Gap = ArowRow("DownBucketGap")
        L = ArowRow("DownBucketL")
        B = ArowRow("DownBucketB")
        mydataset.Tables("BucketArrayResult").Clear()
        With mydataset.Tables("BucketArrayResult")
            Dim NewRow As DataRow
            NumsOfAllBucket = 0
            ' MJC is the bucket pitch along a segment, the width plus the gap; for example, B=8
            ' and Gap=2 give 10.
            Dim MJC As Double = ArowRow("DownBucketB") + ArowRow("DownBucketGap")
            Dim PreSetaX, PreSetaY, aX2, aY2, aX1, aY1, aX3, aY3, aX0, aY0, xx, yy, aXZ, aYZ As Double
            Dim OkSata As Boolean
            For j As Integer = 0 To Groyne_ParameterRows.Length - 2
                k = 0
                ' Pairs that span two breakwaters are skipped, so no buckets are placed between
                ' the last node of one and the first node of the next.
                If Groyne_ParameterRows(j)("GroyneID") = Groyne_ParameterRows(j + 1)("GroyneID") Then
                    ' Usable segment length: the node distance minus StomatalD.
                    GroyneXD = Math.Sqrt((Groyne_ParameterRows(j)("X") - Groyne_ParameterRows(j + 1)("X")) ^ 2 + (Groyne_ParameterRows(j)("Y") - Groyne_ParameterRows(j + 1)("Y")) ^ 2) - ArowRow("StomatalD")
                    ' AddNum takes the leftover length aX22 from the previous corner, so spacing
                    ' carries across the bend; aX22 is then reset for this segment.
                    AddNum = aX22
                    ControlSafeLength = 0
                    aX22 = 0
                    ' aX2/aY2 keep the values computed at the previous junction; when they are
                    ' equal, placement below continues from the last bucket center instead of
                    ' restarting at node j.
                    aX2 = PreSetaX
                    aY2 = PreSetaY
                    ' When node j+2 belongs to the same breakwater, PreSetaX and PreSetaY get the
                    ' slopes of this segment and the next one. A vertical leg has no slope, so
                    ' fixed pairs are assigned whose only use is whether they are equal. A
                    ' vertical/horizontal bend, or any other bend with one vertical leg, gets
                    ' unequal values; two vertical legs get equal ones. Otherwise both keep their
                    ' earlier values.
                    If Groyne_ParameterRows.Length > 2 And j < Groyne_ParameterRows.Length - 2 AndAlso Groyne_ParameterRows(j + 1)("GroyneID") = Groyne_ParameterRows(j + 2)("GroyneID") Then
                        If (Groyne_ParameterRows(j)("X") - Groyne_ParameterRows(j + 1)("X")) <> 0 And (Groyne_ParameterRows(j + 2)("X") - Groyne_ParameterRows(j + 1)("X")) <> 0 Then
                            PreSetaX = (Groyne_ParameterRows(j)("Y") - Groyne_ParameterRows(j + 1)("Y")) / (Groyne_ParameterRows(j)("X") - Groyne_ParameterRows(j + 1)("X"))
                            PreSetaY = (Groyne_ParameterRows(j + 1)("Y") - Groyne_ParameterRows(j + 2)("Y")) / (Groyne_ParameterRows(j + 1)("X") - Groyne_ParameterRows(j + 2)("X"))

                        ElseIf (Groyne_ParameterRows(j)("X") - Groyne_ParameterRows(j + 1)("X")) = 0 And (Groyne_ParameterRows(j + 2)("X") - Groyne_ParameterRows(j + 1)("X")) <> 0 And (Groyne_ParameterRows(j + 2)("Y") - Groyne_ParameterRows(j + 1)("Y")) / (Groyne_ParameterRows(j + 2)("X") - Groyne_ParameterRows(j + 1)("X")) = 0 Then
                            PreSetaX = -2
                            PreSetaY = 0.5
                        ElseIf (Groyne_ParameterRows(j)("X") - Groyne_ParameterRows(j + 1)("X")) <> 0 And (Groyne_ParameterRows(j + 2)("X") - Groyne_ParameterRows(j + 1)("X")) = 0 And (Groyne_ParameterRows(j)("Y") - Groyne_ParameterRows(j + 1)("Y")) / (Groyne_ParameterRows(j)("X") - Groyne_ParameterRows(j + 1)("X")) = 0 Then
                            PreSetaX = -2
                            PreSetaY = 0.5
                        ElseIf (Groyne_ParameterRows(j)("X") - Groyne_ParameterRows(j + 1)("X")) = 0 And (Groyne_ParameterRows(j)("X") - Groyne_ParameterRows(j + 2)("X")) = 0 Then
                            PreSetaX = 0.5
                            PreSetaY = 0.5
                        Else
                            PreSetaX = 1.5
                            PreSetaY = 0.5
                        End If
                    End If
                    OkSata = False
                    ' A corner bucket is added only when a third node of the same breakwater
                    ' follows and the two slopes differ. The last segment of the list never gets
                    ' one.
                    If Groyne_ParameterRows.Length > 2 And j <> Groyne_ParameterRows.Length - 2 AndAlso Groyne_ParameterRows(j + 1)("GroyneID") = Groyne_ParameterRows(j + 2)("GroyneID") And PreSetaX <> PreSetaY Then
                        OkSata = True
                        ControlSafeLength = ComputeControlSafeLength(L, B, Gap, Groyne_ParameterRows(j)("X"), Groyne_ParameterRows(j)("Y"), Groyne_ParameterRows(j + 1)("X"), Groyne_ParameterRows(j + 1)("Y"), Groyne_ParameterRows(j + 2)("X"), _
                                                     Groyne_ParameterRows(j + 2)("Y"))
                        ' This counts the whole pitches that fit before the corner zone, floored
                        ' at 0. Example: GroyneXD=50, ControlSafeLength=7, AddNum=0 and B+Gap=10
                        ' give i=Int(4.3)=4 and aX22=50-40-0=10. That is the length left next to
                        ' the corner; GetBucketCenter uses it as the control length, and the next
                        ' segment takes it as AddNum.
                        i = Math.Max(0, Int((GroyneXD - ControlSafeLength - AddNum) / (B + Gap)))
                        aX22 = GroyneXD - i * (B + Gap) - AddNum
                        Call GetBucketCenter(L, B, Gap, aX22, ControlSafeLength, Groyne_ParameterRows(j)("X"), Groyne_ParameterRows(j)("Y"), Groyne_ParameterRows(j + 1)("X"), Groyne_ParameterRows(j + 1)("Y"), Groyne_ParameterRows(j + 2)("X"), _
                                                     Groyne_ParameterRows(j + 2)("Y"), aX0, aY0, xx, yy)
                        ' From the cross point (xx,yy) returned by GetBucketCenter, aX3/aY3 is the
                        ' unit vector back toward the corner node and aX1/aY1 its perpendicular;
                        ' together they orient the corner bucket.
                        Dim SubDistanceA2 As Double = Math.Sqrt((yy - Groyne_ParameterRows(j + 1)("Y")) ^ 2 + (xx - Groyne_ParameterRows(j + 1)("X")) ^ 2)
                        aX1 = (yy - Groyne_ParameterRows(j + 1)("Y")) / SubDistanceA2
                        aY1 = -(xx - Groyne_ParameterRows(j + 1)("X")) / SubDistanceA2
                        aX3 = -(xx - Groyne_ParameterRows(j + 1)("X")) / SubDistanceA2
                        aY3 = -(yy - Groyne_ParameterRows(j + 1)("Y")) / SubDistanceA2
                    End If
                    ' Recomputed without the floor at 0, so a negative count just skips the loop;
                    ' without a corner, ControlSafeLength is 0 and the whole length minus AddNum
                    ' is filled.
                    i = Int((GroyneXD - ControlSafeLength - AddNum) / (B + Gap))

                    If i > 0 Then
                        ' The unit vector along the segment and its clockwise perpendicular become
                        ' the bucket's two direction vectors in Axis.
                        Dim PreSetaBarX As Double = (Groyne_ParameterRows(j + 1)("X") - Groyne_ParameterRows(j)("X")) / GroyneXD
                        Dim PreSetaBarY As Double = (Groyne_ParameterRows(j + 1)("Y") - Groyne_ParameterRows(j)("Y")) / GroyneXD
                        Dim PreSetaX22 As Double = (Groyne_ParameterRows(j + 1)("Y") - Groyne_ParameterRows(j)("Y")) / GroyneXD
                        Dim PreSetaY22 As Double = -(Groyne_ParameterRows(j + 1)("X") - Groyne_ParameterRows(j)("X")) / GroyneXD
                        For t As Integer = 0 To i - 1
                            ' In the continuing case, centers step whole pitches from the last
                            ' center (aX,aY); otherwise the first center sits half a pitch from
                            ' node j. Example: node (0,0), direction (1,0), MJC=10 and AddNum=0
                            ' give x=5, 15, 25.
                            If j <> 0 And aX2 = aY2 Then
                                aXZ = aX + (MJC * (t + 1) + AddNum) * PreSetaBarX
                                aYZ = aY + (MJC * (t + 1) + AddNum) * PreSetaBarY
                            Else
                                aXZ = Groyne_ParameterRows(j)("X") + (MJC * (t + 0.5) + AddNum) * PreSetaBarX
                                aYZ = Groyne_ParameterRows(j)("Y") + (MJC * (t + 0.5) + AddNum) * PreSetaBarY
                            End If
                            NumsOfAllBucket = NumsOfAllBucket + 1
                            Dim aZ As Double = 100
                            NewRow = .Rows.Add()
                            NewRow("GroyneID") = Groyne_ParameterRows(j)("GroyneID")
                            NewRow("Index") = NumsOfAllBucket
                            NewRow("Name") = "圆桶" & NumsOfAllBucket
                            ' Axis text holds the center rounded to 2 decimals with a fixed Z of
                            ' 100, then the perpendicular, the along-segment vector and 0,0,1;
                            ' IsTableHasSameAxis compares this exact text.
                            NewRow("Axis") = Math.Round(aXZ, 2) & "," & Math.Round(aYZ, 2) & "," & aZ & ";" & Math.Round(PreSetaX22, 2) & "," & Math.Round(PreSetaY22, 2) & ",0;" & Math.Round(PreSetaBarX, 2) & "," & Math.Round(PreSetaBarY, 2) & ",0;0,0,1"

                            ' Bottom elevation is the floor level minus the bucket height, both
                            ' from BucketParameter.
                            NewRow("DownBucketHeight") = ArowRow("DownBucketFloorLevel") - ArowRow("DownBucketHeight")
                            NewRow("Property") = ""
                            NewRow("SubSection") = "5,5"
                            NewRow("IsUpBucket") = 0
                            ' Straight buckets get fixed codes here; the corner bucket below swaps
                            ' which of CohesionBucketType and AisleOrWavesPlateType takes the node
                            ' value and which takes 10000.
                            NewRow("CohesionBucketType") = 10000
                            NewRow("IsLinkAisleOrWavesPlate") = 0
                            NewRow("AisleOrWavesPlateType") = Groyne_ParameterRows(j)("AisleOrWavesPlateType")
                        Next
                        ' Stores the last center placed so the next segment can continue from it;
                        ' the formulas match the loop at t=i-1.
                        If j <> 0 And aX2 = aY2 Then
                            aX = aX + (MJC * (i - 1 + 1) + AddNum) * PreSetaBarX
                            aY = aY + (MJC * (i - 1 + 1) + AddNum) * PreSetaBarY
                        Else
                            aX = Groyne_ParameterRows(j)("X") + (MJC * (i - 1 + 0.5) + AddNum) * PreSetaBarX
                            aY = Groyne_ParameterRows(j)("Y") + (MJC * (i - 1 + 0.5) + AddNum) * PreSetaBarY
                        End If
                    End If
                    ' The corner bucket is added after the segment's straight buckets so indices
                    ' follow the path; its up-bucket flag comes from the corner node j+1.
                    If OkSata = True Then
                        NumsOfAllBucket = NumsOfAllBucket + 1
                        NewRow = .Rows.Add()
                        NewRow("GroyneID") = Groyne_ParameterRows(j)("GroyneID")
                        NewRow("Index") = NumsOfAllBucket
                        NewRow("Name") = "圆桶" & NumsOfAllBucket
                        aXZ = aX0
                        aYZ = aY0
                        Dim aZ As Double = 100
                        NewRow("Axis") = Math.Round(aXZ, 2) & "," & Math.Round(aYZ, 2) & "," & aZ & ";" & Math.Round(aX3, 2) & "," & Math.Round(aY3, 2) & ",0;" & Math.Round(aX1, 2) & "," & Math.Round(aY1, 2) & ",0;0,0,1"
                        NewRow("DownBucketHeight") = ArowRow("DownBucketFloorLevel") - ArowRow("DownBucketHeight")
                        NewRow("Property") = ""
                        NewRow("SubSection") = "5,5"
                        NewRow("IsUpBucket") = Groyne_ParameterRows(j + 1)("IsUpBucket")
                        NewRow("CohesionBucketType") = Groyne_ParameterRows(j)("CohesionBucketType")
                        NewRow("IsLinkAisleOrWavesPlate") = True
                        NewRow("AisleOrWavesPlateType") = 10000
                    End If
                End If
            Next
        End With

    End Sub
    ''' <summary>
    ''' Angle at (x2,y2) between the legs toward (x1,y1) and (x3,y3), from Easy.EsVector.Angle;
    ''' callers halve it and pass it to trig functions.
    ''' </summary>
    Public Function GetLineAngle(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double) As Double
        Dim aVec, bVec As Easy.EsVector
        aVec = New Easy.EsVector(x1 - x2, y1 - y2, 0.0#)
        bVec = New Easy.EsVector(x3 - x2, y3 - y2, 0.0#)
        Return Easy.EsVector.Angle(aVec, bVec)
    End Function
    ''' <summary>
    ''' Length from the corner that the corner bucket needs along each leg: half of L divided by the
    ''' tangent of half the angle, plus half a gap. Example: a right angle with L=10 and Gap=2 gives
    ''' 5/tan(45°)+1 = 6. A sharper angle makes it longer, and a nearly straight one tends toward
    ''' Gap/2.
    ''' </summary>
    Public Function ComputeControlSafeLength(ByVal L As Double, ByVal B As Double, ByVal Gap As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double) As Double
        Dim Seta As Double = GetLineAngle(x1, y1, x2, y2, x3, y3)
        Return L / 2 / Math.Tan(Seta / 2) + 0.5 * Gap
    End Function
    ''' <summary>
    ''' Finds the corner bucket center. Unit vectors from the corner (x2,y2) along both legs are
    ''' rounded to 2 decimals, and control points are set ActualControlLength out on each. Lines
    ''' perpendicular to each leg through those points are intersected to get PC, returned in
    ''' xx0/yy0. The center moves from the corner along the corner-to-PC direction by Distance,
    ''' which is never positive, so it lies at the corner or on the side away from PC.
    ''' </summary>
    Public Sub GetBucketCenter(ByVal L As Double, ByVal B As Double, ByVal Gap As Double, ByVal ActualControlLength As Double, ByVal ControlSafeLength As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef xx0 As Double, ByRef yy0 As Double)
        Dim BGap As Double = B / 2
        Dim SubDistanceA1, SubDistanceA2, Seta As Double
        Dim aX1, aX2, aY1, aY2 As Double
        SubDistanceA1 = Math.Sqrt((x1 - x2) ^ 2 + (y1 - y2) ^ 2)
        SubDistanceA2 = Math.Sqrt((x3 - x2) ^ 2 + (y3 - y2) ^ 2)
        Seta = GetLineAngle(x1, y1, x2, y2, x3, y3)

        Dim Alfa As Double = 0.5 * (Math.PI - Seta)
        aX1 = Math.Round((x1 - x2) / SubDistanceA1, 2)
        aY1 = Math.Round((y1 - y2) / SubDistanceA1, 2)

        aX2 = Math.Round((x3 - x2) / SubDistanceA2, 2)
        aY2 = Math.Round((y3 - y2) / SubDistanceA2, 2)

        Dim ControlPoint1_X As Double = x2 + aX1 * ActualControlLength
        Dim ControlPoint1_Y As Double = y2 + aY1 * ActualControlLength
        Dim ControlPoint2_X As Double = x2 + aX2 * ActualControlLength
        Dim ControlPoint2_Y As Double = y2 + aY2 * ActualControlLength

        ' Key points 100 units along each leg's perpendicular only fix the direction of the lines
        ' through the control points.
        Dim ControlPoint2_keyX As Double = ControlPoint2_X + aY2 * 100
        Dim ControlPoint2_keyY As Double = ControlPoint2_Y - aX2 * 100
        Dim ControlPoint1_keyX As Double = ControlPoint1_X - aY1 * 100
        Dim ControlPoint1_keyY As Double = ControlPoint1_Y + aX1 * 100
        Dim A As New Easy.EsLine2D(ControlPoint1_X, ControlPoint1_Y, ControlPoint1_keyX, ControlPoint1_keyY)
        Dim B1 As New Easy.EsLine2D(ControlPoint2_X, ControlPoint2_Y, ControlPoint2_keyX, ControlPoint2_keyY)
        Dim PC As Easy.EsPoint2D = Easy.EsLine2D.GetCrossPoint(A, B1)
        Dim aSubDistance1 As Double = L / 2
        ' Example: a right angle (Alfa=45°), ActualControlLength=10, B=8 and Gap=2 give 10/0.707 -
        ' (5/0.707 - 5) ≈ 12.07. The minimum with L/2=5 for L=10 gives a Distance of 0, so the
        ' center is the corner node.
        Dim aSubDistance2 As Double = ActualControlLength / Math.Sin(Alfa) - ((BGap + 0.5 * Gap) / Math.Sin(Alfa) - (BGap + 0.5 * Gap))
        Dim Distance As Double = Math.Min(aSubDistance1, aSubDistance2) - L / 2
        Dim SubDistance As Double = Math.Sqrt((PC.x - x2) ^ 2 + (PC.y - y2) ^ 2)
        Dim aX22 As Double = Math.Round((PC.x - x2) / SubDistance, 2)
        Dim aY22 As Double = Math.Round((PC.y - y2) / SubDistance, 2)
        x0 = x2 + aX22 * Distance
        y0 = y2 + aY22 * Distance
        xx0 = PC.x
        yy0 = PC.y
    End Sub

    ''' <summary>
    ''' Runs the same save prompt as the OK button but leaves the form open.
    ''' </summary>
    Private Sub But_BuildBuket_Click(sender As Object, e As EventArgs)
        Call SaveData()
    End Sub
End Class
