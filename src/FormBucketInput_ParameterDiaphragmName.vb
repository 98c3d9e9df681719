' Handles the loading and saving of the bucket-structure input form's parameters, and the
' auto-generation and drawing of the lower-bucket floor's prebuilt plates. Each ShowN routine
' copies values from the shared EasyDB.StructureKit.GetData tables into text boxes and grids, and
' the matching SaveN routine writes the edited values back, mostly into row 0 of BucketParameter.
' The automatic calculation saves the plate inputs first and then rebuilds the
' DownFloorPreBuildPlate table from those parameters. DrawPlate then parses each plate's Shape
' string, fits the picture box to the bounding box of every segment, and draws it. Option Compare
' Text makes string comparisons, such as the "Line" test in DrawPlate, case-insensitive.
Option Compare Text

Partial Public Class FormBucketInput
    Inherits System.Windows.Forms.Form

    Sub Show6()
        ' All scalar bucket parameters live in the first row of BucketParameter, so every
        ' Show/Save pair reads and writes row 0.
        Dim dr As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        TXTDownBucketGap.Text = dr.Item("DownBucketGap")
        TXTHoleDiameter.Text = dr.Item("HoleDiameter")
        TXTRelativeDistance.Text = dr.Item("RelativeDistance")

        DbtableCaulkingParameter.Database = EasyDB.StructureKit.GetData
        ' The assigned column list gives each field a header alias with its unit in metres, joins
        ' CaulkingType to show the type name instead of the numeric Type, and orders by
        ' CaulkingParameter.ID.
        DbtableCaulkingParameter.Table("CaulkingParameter.ID As [编号],CaulkingType.Name As [类型],CaulkingParameter.h1 As [h1(m)]," & _
            "h2 As [h2(m)],L1 As [L1(m)],L2 As [L2(m)],L3 As [L3(m)],b0 As [b0(m)],b1 As [b1(m)],w1 As [w1(m)],w2 As [w2(m)],k1 As [k1(m)],k2 As [k2(m)]", _
                                        "CaulkingType", "CaulkingType.ID=CaulkingParameter.Type", _
                                        "CaulkingParameter.ID", "") = _
                                        EasyDB.StructureKit.GetData.Tables("CaulkingParameter")
        ' Header and column sizes are multiplied by MonitorScale so they track display scaling; at
        ' a scale of 1.5, the 45 header height becomes 67.5.
        DbtableCaulkingParameter.ColumnHeadersHeight = 45 * EasyDB.MonitorScale
        DbtableCaulkingParameter.RowHeadersWidth = 20 * EasyDB.MonitorScale
        DbtableCaulkingParameter.ColWidth(-1) = 40 * EasyDB.MonitorScale
        DbtableCaulkingParameter.ColWidth(1) = 100 * EasyDB.MonitorScale

    End Sub


    Sub Show7()
        ' DataSource is first bound to the AisleOrWavesPlate rows sorted by ID, and the Table
        ' assignment then shows only IDs from 0 up to but not including 10000.
        Dbtable_RoadPlane.DataSource = EasyDB.StructureKit.GetData.Tables("AisleOrWavesPlate").Select("", "ID")
        Dbtable_RoadPlane.Table("ID as [编号],Name as [名称],UPSlabB As [总宽B(m)],UPSlabH As [底板厚h0(m)]," & _
            "WaveBreakBoardHeight As [HL(m)],WaveBreakBoardB As [b1(m)],UpSlabBlockHeight As [HR(m)],UpSlabBlockB As [b2(m)]", "", _
                                            "", _
                                             "AisleOrWavesPlate.ID", _
                                            "ID>=0 and ID<10000") = _
                                            EasyDB.StructureKit.GetData.Tables("AisleOrWavesPlate")
        Dbtable_RoadPlane.ColumnHeadersHeight = 45 * EasyDB.MonitorScale
        Dbtable_RoadPlane.RowHeadersWidth = 20 * EasyDB.MonitorScale
        Dbtable_RoadPlane.ColWidth(-1) = 80 * EasyDB.MonitorScale
        Dbtable_RoadPlane.ColWidth(0) = 40 * EasyDB.MonitorScale
        Dbtable_RoadPlane.ColWidth(1) = 100 * EasyDB.MonitorScale
    End Sub


    Sub Show8()
        '显示粘性土桶
        Dim drCohesionBucket() As DataRow
        ' The same 0 to 9999 ID filter as the road-plane grid, sorted so that item 0 in the
        ' checked list matches drCohesionBucket(0).
        drCohesionBucket = EasyDB.StructureKit.GetData.Tables("CohesionBucket").Select("ID>=0 and ID<10000", "ID")

        CheckedList_ZJT.Items.Clear()
        For Each dr As DataRow In drCohesionBucket
            CheckedList_ZJT.Items.Add(dr.Item("Name"))
        Next
        ' With no matching rows the routine stops here, before drCohesionBucket(0) would be
        ' indexed on an empty array.
        If CheckedList_ZJT.Items.Count <= 0 Then Exit Sub
        CheckedList_ZJT.SelectedIndex = 0
        TXTCohesionBucketName.Text = drCohesionBucket(0).Item("Name")
        TXT_XJH2.Text = drCohesionBucket(0).Item("BuckeTcastInSituH")
        TXT_YZH1.Text = drCohesionBucket(0).Item("BucketPrefabricatedH")
        ' The radius box is filled from the stored diameter, so a BucketDiameter of 6 shows as 3.
        TXT_XJTR.Text = drCohesionBucket(0).Item("BucketDiameter") / 2
        TXT_XJTT.Text = drCohesionBucket(0).Item("BucketWallThickness")
        TXT_XJTL1.Text = drCohesionBucket(0).Item("ToeWide")
        TXT_DBB.Text = drCohesionBucket(0).Item("FloorWide")
        TXT_DBL.Text = drCohesionBucket(0).Item("FloorLong")
        TXT_DBH0.Text = drCohesionBucket(0).Item("FloorThick")
        TXT_QJw1.Text = drCohesionBucket(0).Item("LackofAngleW1")
        TXT_QJw2.Text = drCohesionBucket(0).Item("LackofAngleW2")
        TXT_QJB1.Text = drCohesionBucket(0).Item("LackofAngleB1")
        TXT_QJB2.Text = drCohesionBucket(0).Item("LackofAngleB2")
        TXTCohesionBucketDX.Text = drCohesionBucket(0).Item("WipeAngleDX")

    End Sub

    Sub Save1()
        Dim dr As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        ' The combo-box positions are stored directly as IDs, so list order must match the ID
        ' numbering.
        dr.Item("MaterialID") = CboBucketMaterial.SelectedIndex
        dr.Item("BucketInSoilID") = StandardBucketPadding.SelectedIndex
        dr.Item("CohesionBucketInSoilID") = LinkBucketPadding.SelectedIndex
        ' Val turns unparsable text into 0 and reads only a leading number, so "abc" saves 0 and
        ' "3.5m" saves 3.5.
        dr.Item("DownBucketHeight") = Val(TXTDownBucketH1.Text)
        dr.Item("DownBucketWallH") = Val(TXTDownBucketB0.Text)
        ' The total upper-bucket height is the sum of the two part heights; for example, 2.0 and
        ' 1.5 store 3.5 here, while each part is also kept separately below.
        dr.Item("UpBucketHeight") = Val(TXTUpBucketH2.Text) + Val(TXTUpBucketH3.Text)
        dr.Item("UpBucketH0") = Val(TXTUpBucketH2.Text)
        dr.Item("UpBucketH1") = Val(TXTUpBucketH3.Text)
        ' The bottom diameter is the top diameter plus the extension on both sides; with L = 0.5
        ' and D = 4 it is 2 × 0.5 + 4 = 5.
        dr.Item("UpBucketBottomD") = 2 * Val(TXTUpBucketL.Text) + Val(TXTUpBucketD.Text)
        dr.Item("UpBucketBottomH2") = Val(TXTUpBucketZH1.Text)
        dr.Item("UpBucketBottomH1") = Val(TXTUPBucketZH2.Text)
        dr.Item("UpBucketToEnhanceDx") = Val(TXTUpBucketWipeAngleDX.Text)

    End Sub
    Sub Save2()
        Dim dr As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)

        dr.Item("DownBucketL") = Val(txtDownBucketL.Text)
        dr.Item("DownBucketB") = Val(txtDownBucketW.Text)
        dr.Item("DownDivisionPlateD") = Val(TxtChamferingD.Text)
        dr.Item("ArcedgeChamferingD1") = Val(TXTArcedgeChamferingDx1.Text)
        dr.Item("ArcedgeChamferingD2") = Val(TXTArcedgeChamferingDx2.Text)

        dr.Item("ArcedgeChamferingAngle1") = Val(TXTArcedgeChamferingAngle1.Text)
        dr.Item("ArcedgeChamferingAngle2") = Val(TXTArcedgeChamferingAngle2.Text)
    End Sub

    Sub Save3()
        Dim dr As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        dr.Item("UPBucketTopD") = Val(TXTUpBucketD.Text)
        dr.Item("UPBucketWallH") = Val(TXTUpBucketT.Text)
        dr.Item("UPBucketConnectionDB") = Val(TXTUpBucketConnectionDH.Text)
        dr.Item("UPBucketConnectionDL") = Val(TXTUpBucketConnectionDL.Text)
        dr.Item("UPBucketConnectionDX") = Val(TXTUpBucketConnectionDX.Text)


        dr.Item("UPBucketFlangeDL") = Val(TXTWingL.Text)
        dr.Item("UPBucketFlangeDh1") = Val(TXTWingHmax.Text)
        dr.Item("UPBucketFlangeDh2") = Val(TXTWingHmin.Text)
        dr.Item("UPBucketFlangeDX") = Val(TXTWingChamferDX.Text)

    End Sub
    Sub Save4()
        Dim dr As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        dr.Item("DownBeamB1") = Val(TXTBeamb1.Text)
        dr.Item("DownBeamB") = Val(TXTBeamB.Text)
        dr.Item("DownBeamH") = Val(TXTBeamH.Text)
        dr.Item("DownBeamH1") = Val(TXTBeamh1.Text)
        dr.Item("DownBeamH2") = Val(TXTBeamh2.Text)
        dr.Item("DownDivisionPlateB1") = Val(TXTDivisionPlateb1.Text)
        dr.Item("DownDivisionPlateB") = Val(TXTDivisionPlateB.Text)
        dr.Item("DownDivisionPlateH") = Val(TXTDivisionPlateH.Text)
        dr.Item("DownDivisionPlateH1") = Val(TXTDivisionPlateH1.Text)
        dr.Item("DownDivisionPlateH2") = Val(TXTDivisionPlateH2.Text)


        ' The row fields are written first, and then the beam-plane grid's own edits are saved
        ' through its SaveChange.
        Dbtable_BeamPlane.SaveChange()
    End Sub

    Sub Save5()
        Dim dr As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        dr.Item("Platediameter") = Val(TXTStomatal.Text)
        dr.Item("PlateEdgeWidth") = Val(TXTPlateSeam.Text)
        dr.Item("DownBucketFloorH1") = Val(TXTDownBucketFloorH1.Text)
        dr.Item("DownBucketFloorH2") = Val(TXTDownBucketFloorH2.Text)
        ' Saves the fields that GetDownBucketFloorPoints reads, along with the pre-made plate
        ' grid, which is why the automatic calculation calls this routine first.
        Dbtable_YZB.SaveChange()
    End Sub

    Sub Save6()
        Dim dr As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        dr.Item("DownBucketGap") = Val(TXTDownBucketGap.Text)
        dr.Item("HoleDiameter") = Val(TXTHoleDiameter.Text)
        dr.Item("RelativeDistance") = Val(TXTRelativeDistance.Text)
        DbtableCaulkingParameter.SaveChange()
    End Sub

    Sub Save7()
        Dbtable_RoadPlane.SaveChange()
    End Sub

    Sub Save8()
        '保存到datatable
        EasyDB.StructureKit.GetData.Tables("CohesionBucket").AcceptChanges()
    End Sub

    Private Sub FormBucketInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With On Error Resume Next, a failing Show routine skips only its failing statement, so
        ' the later sections, the enabled states and the drawing still run.
        On Error Resume Next
        Show1()
        Show2()
        Show3()
        Show4()
        Show5()
        Show6()
        Show7()
        Show8()
        ' Mirrors the pile-shoe checkbox onto its group box at load, as the CheckedChanged handler
        ' does on later changes.
        If Check_IS_PileShoe.Checked = True Then
            Group_PoileShoe.Enabled = True
        Else
            Group_PoileShoe.Enabled = False
        End If
        ' On the first tab there is no previous page, so the Up button is disabled and Down is
        ' enabled.
        If TabControl1.SelectedIndex = 0 Then
            But_UP.Enabled = False
            But_Down.Enabled = True
        End If

        ' Draws whatever DownFloorPreBuildPlate already holds, without recalculating it.
        DrawPlate()
    End Sub

    Private Sub Check_IS_PileShoe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_IS_PileShoe.CheckedChanged

        If Check_IS_PileShoe.Checked = True Then
            Group_PoileShoe.Enabled = True
        Else
            Group_PoileShoe.Enabled = False
        End If
    End Sub

    Private Sub ButAutomaticCalculation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAutomaticCalculation.Click
        Dim Axis As New Easy.EsAxis
        ' The text-box values must reach row 0 before the floor points are computed from that row;
        ' Show5 then refreshes the form from the regenerated data.
        Save5()
        GetDownBucketFloorPoints(Axis)
        DrawPlate()
        Show5()
        WhetherDrawPlate = True
    End Sub

    Private Sub GetDownBucketFloorPoints(ByVal Axis As Easy.EsAxis)
        Dim T As New Easy.EasyTool.RetainingWallStructure.EsTLDoubleBucket

        Dim Dr As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        ' Length and DownBucketB both take the DownBucketB value.
        T.Length = Dr("DownBucketB")
        T.frictionCoeffcient = Dr("frictionCoeffcient")

        T.IsPlaneStructure = True
        T.IsUpSlabOnFront = True

        ' The first prebuilt-slab offset is half the plate edge width and the other two use the
        ' full width, so an edge width of 0.4 gives 0.2, 0.4 and 0.4.
        T.PrebuildFloorSlabB1 = Dr("PlateEdgeWidth") * 0.5
        T.PrebuildFloorSlabB2 = Dr("PlateEdgeWidth")
        T.PrebuildFloorSlabB3 = Dr("PlateEdgeWidth")
        T.DownBucketFloorLevel = Dr("DownBucketFloorLevel")
        T.DownBucketWallH = Dr("DownBucketWallH")
        T.DownBucketFloorH1 = Dr("DownBucketFloorH1")
        T.DownBucketFloorH2 = Dr("DownBucketFloorH2")
        T.DownBucketHeight = Dr("DownBucketHeight")
        T.DownBucketL = Dr("DownBucketL")
        T.DownBucketB = Dr("DownBucketB")
        T.UpBucketBottomH1 = Dr("UpBucketBottomH1")
        T.UpBucketBottomH2 = Dr("UpBucketBottomH2")
        T.UpBucketBottomD = Dr("UpBucketBottomD")
        T.UPBucketTopD = Dr("UPBucketTopD")
        T.UpBucketHeight0 = Dr("UpBucketH0")
        T.UpBucketHeight = Dr("UpBucketHeight")

        T.DownBeamH = Dr("DownBeamH")
        T.DownBeamB = Dr("DownBeamB")
        T.DownBeamH1 = Dr("DownBeamH1")
        T.DownBeamH2 = Dr("DownBeamH2")
        T.DownBeamB1 = Dr("DownBeamB1")
        T.DownBucketWallH = Dr("DownBucketWallH")

        ' The slab and wave-board dimensions come from the first AisleOrWavesPlate row, whatever
        ' its ID.
        Dr = EasyDB.StructureKit.GetData.Tables("AisleOrWavesPlate").Rows(0)

        T.UPSlabB = Dr("UPSlabB")
        ' The up-slab thickness is taken from the same AisleOrWavesPlate row.
        T.UPSlabH = Dr("UPSlabH")
        T.WaveBreakBoardHeight = Dr("WaveBreakBoardHeight")
        T.WaveBreakBoardB = Dr("WaveBreakBoardB")
        T.UpSlabBlockB = Dr("UpSlabBlockB")
        T.UpSlabBlockHeight = Dr("UpSlabBlockHeight")


        ' The four divider lists are cleared so that repeated runs on the same object start empty
        ' before the grid rows are added.
        T.XDirectionDividePlanes.Clear()
        T.YDirectionDividePlanes.Clear()
        T.XDirectionDivideBeams.Clear()
        T.YDirectionDivideBeams.Clear()

        ' Grid rows of Type 1 become dividing planes and rows of Type 2 become dividing beams;
        ' Direction 1 selects X and any other direction selects Y, and rows of any other Type are
        ' ignored.
        For Each Dr In EasyDB.StructureKit.GetData.Tables("DownBucketFloorGridSystem").Rows
            If Dr("Type") = 1 Then
                If Dr("Direction") = 1 Then
                    T.XDirectionDividePlanes.Add(Dr("x"))
                Else
                    T.YDirectionDividePlanes.Add(Dr("x"))
                End If
            End If
            If Dr("Type") = 2 Then
                If Dr("Direction") = 1 Then
                    T.XDirectionDivideBeams.Add(Dr("x"))
                Else
                    T.YDirectionDivideBeams.Add(Dr("x"))
                End If
            End If
        Next

        ' Area points are computed before the prebuilt slabs are requested from the same object.
        T.ComputeAreaPoints()
        Dim Slabs As List(Of Easy.EasyTool.EsTLSlab) = T.GetPrebulidingSlabs(True)

        Dim PlateTable As DataTable = EasyDB.StructureKit.GetData.Tables("DownFloorPreBuildPlate")
        Dim Index As Integer = 0
        ' The plate table is emptied and refilled, so the old plates and their IDs are replaced
        ' and not merged.
        PlateTable.Clear()
        For Each Slab As Easy.EasyTool.EsTLSlab In Slabs
            Index += 1
            Dim DrNew As DataRow = PlateTable.Rows.Add()
            ' IDs run from 1 in slab order and names follow them, so the third slab becomes ID 3,
            ' "DB3".
            DrNew("ID") = Index
            DrNew("Name") = "DB" & Index
            ' The Shape string stored here is the format that DrawPlate parses back into line and
            ' arc segments.
            DrNew("Shape") = Slab.GetString()
            DrNew("WithHoll") = False
            DrNew("Property") = ""
        Next
    End Sub

    Public Sub DrawPlate()
        PIC_PreBuildPlate.Refresh()
        Dim pl2 As New Plot(PIC_PreBuildPlate)
        ' The bounds start at opposite ±1,000,000 sentinels so that the first segment read sets
        ' them; with no plates, Scale receives these sentinels unchanged.
        Dim MAXX As Double = -1 * 1000000.0
        Dim MAXEY As Double = -1 * 1000000.0
        Dim MINX As Double = 1000000.0
        Dim MINEY As Double = 1000000.0
        '定义局部变量
        Dim x1, y1, x2, y2 As Double
        Dim DrRow As DataRow()
        DrRow = EasyDB.StructureKit.GetData.Tables("DownFloorPreBuildPlate").Select("", "ID")
        '首先列出数据库数据信息
        Dim NUM As Integer = DrRow.Length
        Dim shapeParts() As String
        Dim str_zxs() As String
        Dim Data(5) As Double

        For I As Integer = 0 To NUM - 1
            ' A Shape is split on ";" into segments of the form Name(n1,n2,...).
            shapeParts = Split(DrRow(I).Item("Shape"), ";")
            For j As Integer = 0 To shapeParts.Length - 1
                Dim s1, s2 As Integer
                s1 = InStr(shapeParts(j), "(")
                s2 = InStr(shapeParts(j), ")")
                ' The numbers between the parentheses are taken out; for "Line(0,0,2,1)", s1 = 5
                ' and s2 = 13, so Mid reads 7 characters from position 6, giving "0,0,2,1".
                str_zxs = Split(Mid(shapeParts(j), s1 + 1, s2 - s1 - 1), ",")


                ' A Line segment carries two points (four numbers); any other name is read as six
                ' numbers, or three points.
                If Strings.Left(shapeParts(j), s1 - 1) = "Line" Then
                    Data(0) = str_zxs(0)
                    Data(1) = str_zxs(1)
                    Data(2) = str_zxs(2)
                    Data(3) = str_zxs(3)

                    ' Each segment's own extent is found first and then merged into the running
                    ' bounds, so all plates share one bounding box.
                    x1 = Math.Max(Data(0), Data(2))
                    y1 = Math.Max(Data(1), Data(3))
                    x2 = Math.Min(Data(0), Data(2))
                    y2 = Math.Min(Data(1), Data(3))

                    If x1 > MAXX Then MAXX = x1
                    If y1 > MAXEY Then MAXEY = y1
                    If x2 < MINX Then MINX = x2
                    If y2 < MINEY Then MINEY = y2
                Else
                    Data(0) = str_zxs(0)
                    Data(1) = str_zxs(1)
                    Data(2) = str_zxs(2)
                    Data(3) = str_zxs(3)
                    Data(4) = str_zxs(4)
                    Data(5) = str_zxs(5)

                    x1 = Math.Max(Math.Max(Data(0), Data(2)), Data(4))
                    y1 = Math.Max(Math.Max(Data(1), Data(3)), Data(5))
                    x2 = Math.Min(Math.Min(Data(0), Data(2)), Data(4))
                    y2 = Math.Min(Math.Min(Data(1), Data(3)), Data(5))

                    If x1 > MAXX Then MAXX = x1
                    If y1 > MAXEY Then MAXEY = y1
                    If x2 < MINX Then MINX = x2
                    If y2 < MINEY Then MINEY = y2

                End If
            Next
        Next
        ' The minimum x is passed together with the maximum y, and the maximum x together with the
        ' minimum y, fitting the whole bounding box into the picture box.
        pl2.Scale(MINX, MAXEY, MAXX, MINEY, False)
        pl2.SetColor(Color.Black)
        pl2.TextFont = New Font("宋体", 8, FontStyle.Regular)
        pl2.Brush = New SolidBrush(Color.Black)
        '读取数据库中的数据，然后画图。

        GetImagine(pl2, MAXX, MINX, MAXEY, MINEY)
        pl2.Fresh()

    End Sub

End Class
