' Turns the tables of one DataSet into the object model of a bucket-groyne retaining wall, runs
' the wall-back and pile-embedment computations, and writes the results back into the same
' DataSet. GetWallArea drives the whole path. It first derives common levels into WallCommon and
' converts pile sections into beam sections. It then builds dictionaries of materials, soil
' compression points, soils and pile sections, and only after that the wall areas, piles, bottom,
' back and front that look those up by ID. The DataSet loaded in the constructor is shared, read
' and written by every method, so the call order inside GetWallArea matters. Nearly every method
' runs under On Error Resume Next, so a failing statement is skipped and the value it would set
' keeps its default.
Imports Easy
Imports Easy.EasyTool.RetainingWallStructure

''' <summary>
''' Exposes each built piece as a public field so callers can read it after GetWallArea;
''' GetWallParamter returns the assembled whole.
''' </summary>
Public Class WallArea
    ''' <summary>
    ''' Filled by TranslateToBeamSection with one entry per pile-section row, followed by one extra
    ''' section with ID 100 built from the bucket parameters.
    ''' </summary>
    Public BeamSections As List(Of Easy.Structure.EsBeamSection)
    Public Materials As Dictionary(Of Integer, Easy.EasyTool.EsTLMaterial)
    ''' <summary>
    ''' Keyed by soil ID. Each list holds that soil's e–p points in the Index order of the SoilEP
    ''' table, and GetSoilParameter attaches the list to the soil with the same ID.
    ''' </summary>
    Public SoilEps As Dictionary(Of Integer, List(Of EasyTool.EsTLSoilEP))
    Public Soils As Dictionary(Of Integer, Easy.EasyTool.EsTLSoil)
    Public PileSections As Dictionary(Of Integer, EasyTool.EsTLPileSection)
    Public Areas As List(Of EasyTool.RetainingWallStructure.EsTLWallArea)
    Public WaterLevels As List(Of Easy.EasyTool.EsTLWaterLevel)
    Public WallFront As EasyTool.RetainingWallStructure.EsTLWallFront
    Public WallBack As EasyTool.RetainingWallStructure.EsTLWallBack
    Public WallBottom As EasyTool.RetainingWallStructure.EsTLWallBottom
    Public Piles As List(Of Easy.EasyTool.EsTLPile)
    ''' <summary>
    ''' Assembled only in GetWallArea and handed out by GetWallParamter, which returns Nothing until
    ''' GetWallArea has run.
    ''' </summary>
    Private WallParamter As Easy.EasyTool.RetainingWallStructure.EsTLWallParamter
    Public PlaneStructure As Easy.EasyTool.EsTLPlaneStructure = New Easy.EasyTool.EsTLPlaneStructure
    ''' <summary>
    ''' Every input and output table lives here. The Create methods read the first row of tables
    ''' such as WallCommon and BucketParameter, while ComputeCommomParameter, the counterfort and
    ''' caisson builders, TranslateToBeamSection and the Write methods change tables in place.
    ''' </summary>
    Private mydataset As System.Data.DataSet

    Public Sub New()
        ' If GetData fails, Resume Next leaves mydataset as Nothing while the collections below
        ' are still created empty; every later table access would then fail and be skipped.
        On Error Resume Next
        mydataset = EasyDB.StructureKit.GetData()
        '创建材料参数
        Materials = New Dictionary(Of Integer, Easy.EasyTool.EsTLMaterial)
        '创建土物理指标参数
        SoilEps = New Dictionary(Of Integer, List(Of Easy.EasyTool.EsTLSoilEP))
        '创建土参数
        Soils = New Dictionary(Of Integer, Easy.EasyTool.EsTLSoil)
        '创建桩截面参数
        PileSections = New Dictionary(Of Integer, Easy.EasyTool.EsTLPileSection)
        '创建挡土墙区域参数
        Areas = New List(Of Easy.EasyTool.RetainingWallStructure.EsTLWallArea)
        '创建水位线参数
        WaterLevels = New List(Of Easy.EasyTool.EsTLWaterLevel)

        ' These empty objects are placeholders that the Create methods in GetWallArea replace.
        ' BeamSections and WallParamter are not created here and stay Nothing until that run.
        WallFront = New Easy.EasyTool.RetainingWallStructure.EsTLWallFront
        WallBack = New Easy.EasyTool.RetainingWallStructure.EsTLWallBack
        WallBottom = New Easy.EasyTool.RetainingWallStructure.EsTLWallBottom
        Piles = New List(Of Easy.EasyTool.EsTLPile)
    End Sub
    ''' <summary>
    ''' Derives the wall's overall levels from BucketParameter and stores them in the first
    ''' WallCommon row, which CreateArea and GetWallArea read later. This method has no error
    ''' handler of its own. Under GetWallArea's Resume Next, an error here abandons the rest of this
    ''' method and execution continues in GetWallArea after the call.
    ''' </summary>
    Public Sub ComputeCommomParameter()
        Dim dr1 As System.Data.DataRow = mydataset.Tables("BucketParameter").Rows.Item(0)
        ' Example: DownBucketFloorLevel 2.0, UpBucketHeight 5.0 and WaveBreakBoardHeight 1.5 give
        ' StructureUpLevel 8.5. A DownBucketHeight of 3.0 gives StructureDownLevel -1.0.
        ' StructureLength is copied from DownBucketB, and the front level already stored in
        ' WallCommon becomes the FillSoil top level.
        Dim dr As System.Data.DataRow = mydataset.Tables("WallCommon").Rows.Item(0)
        '墙材料
        dr("StructureMaterailID") = dr1("MaterialID")
        ''结构上表面高程
        dr("StructureUpLevel") = dr1("DownBucketFloorLevel") + dr1("UpBucketHeight") + mydataset.Tables("AisleOrWavesPlate").Rows.Item(0)("WaveBreakBoardHeight")
        '下表面高程
        dr("StructureDownLevel") = dr1("DownBucketFloorLevel") - dr1("DownBucketHeight")
        '墙段长度
        dr("StructureLength") = dr1("DownBucketB")
        '墙前高程
        Dim Wallfrontuplevel As Double = dr("StructureFrontUpLevel")

        '填土上表面
        mydataset.Tables("FillSoil").Rows.Item(0)("FillSoilUpLevel") = Wallfrontuplevel
    End Sub
    ''' <summary>
    ''' Runs the whole build in a fixed order, because each step reads what earlier steps stored in
    ''' fields. Soils needs SoilEps, and areas need Materials and Soils. Piles need PileSections and
    ''' the last area's bottom level, and bottom and back also read that last area. A progress
    ''' message is reported before each group of steps.
    ''' </summary>
    Public Sub GetWallArea()
        On Error Resume Next
        ComputeCommomParameter()
        TranslateToBeamSection()


        '创建材料参数

        Easy.EsMessageReporter.ReportMessageFunction("获取材料信息", EasyConst.MessageType.Minor)
        ' Materials must exist before CreateArea and CreatePileSectionParameter, which look
        ' materials up by ID. TranslateToBeamSection above only copies MaterialID from the rows
        ' and does not use this dictionary.
        Materials = GetMaterialParameter()
        Easy.EsMessageReporter.ReportMessageFunction("获取土物理指标参数", EasyConst.MessageType.Minor)
        '创建土物理指标参数
        SoilEps = GetSoilEpParameter()
        '创建土参数
        Soils = GetSoilParameter()

        Easy.EsMessageReporter.ReportMessageFunction("获取挡土墙区域参数", EasyConst.MessageType.Minor)
        '创建挡土墙区域参数
        Areas = CreateArea()
        Easy.EsMessageReporter.ReportMessageFunction("获取桩截面参数", EasyConst.MessageType.Minor)
        '创建桩截面参数
        PileSections = CreatePileSectionParameter()
        Easy.EsMessageReporter.ReportMessageFunction("获取桩几何参数", EasyConst.MessageType.Minor)
        '获取桩参数
        Piles = CreatePiles()
        Easy.EsMessageReporter.ReportMessageFunction("获取墙底参数", EasyConst.MessageType.Minor)
        '墙底参数
        WallBottom = CreateWallBottom()
        Easy.EsMessageReporter.ReportMessageFunction("获取墙后参数", EasyConst.MessageType.Minor)
        WallBack = CreateWallBack()
        Easy.EsMessageReporter.ReportMessageFunction("获取墙前参数", EasyConst.MessageType.Minor)
        WallFront = CreateWallFront()
        Easy.EsMessageReporter.ReportMessageFunction("写入中间结果！", EasyConst.MessageType.Minor)
        '写入中间结果


        WallParamter = New Easy.EasyTool.RetainingWallStructure.EsTLWallParamter
        '结构类型
        WallParamter.StructureType = EasyConst.StructureType.BucketGroynStructure

        ' Length is read after CreateArea has run, so a StructureLength that a wall builder wrote
        ' back into WallCommon would be the value used here.
        WallParamter.Length = mydataset.Tables("WallCommon").Rows.Item(0)("Structurelength") '单位m
        WallParamter.WallAreas = Areas
        WallParamter.WallBack = WallBack
        WallParamter.WallFront = WallFront
        WallParamter.WallBottom = WallBottom
        WallParamter.Piles = Piles
        '以卸荷平台前缘为转动轴心（坐标轴原点）
        WallParamter.BackOverTurnX0 = -mydataset.Tables("BucketParameter").Rows.Item(0)("DownBucketL") * 0.5
        WallParamter.BackOverTurnX0 = mydataset.Tables("BucketParameter").Rows.Item(0)("DownBucketL") * 0.5
        Easy.EsMessageReporter.ReportMessageFunction("计算墙背各点坐标", EasyConst.MessageType.Minor)
        ' ComputeBackPoints and ComputePileEmbedDepth run before WriteResult, which copies the
        ' back points, lines and soils and each pile's EmbedDepth they produce into DataSet
        ' tables.
        WallParamter.ComputeBackPoints()
        WallParamter.ComputePileEmbedDepth()
        WriteResult(WallParamter)
        ' The bucket-groyne structure type set above is in place only while the computations and
        ' WriteResult run; after that it is replaced by the StructureType stored in WallCommon.
        WallParamter.StructureType = mydataset.Tables("WallCommon").Rows.Item(0)("StructureType")

        ' The front overturning axis is the x of the first area's front foot when there are no
        ' piles or the analysis PileType is 1. Otherwise it is the x of the first pile in
        ' CreatePiles order. VB's Or evaluates both sides, so the PileType row is read even when
        ' the pile list is empty.
        If WallParamter.Piles.Count = 0 Or mydataset.Tables("WallAnalyseParameter").Rows.Item(0)("PileType") = 1 Then
            WallParamter.FrontOverTurnX0 = WallParamter.WallAreas.Item(0).GetFrontFootPoint().x
        Else
            WallParamter.FrontOverTurnX0 = WallParamter.Piles.Item(0).x
        End If

    End Sub
    Public Function GetWallParamter() As Easy.EasyTool.RetainingWallStructure.EsTLWallParamter
        Return WallParamter
    End Function
    ''' <summary>
    ''' Collects the wall areas and numbers them from 1 in list order; here the list holds only the
    ''' bucket-groyne wall. The first WallCommon row supplies the top level, material and length
    ''' passed to the builder. If the builder throws, Resume Next skips the Add and an empty list is
    ''' returned. Later calls that take the last area through Areas.Count - 1 then fail.
    ''' </summary>
    Public Function CreateArea() As List(Of EasyTool.RetainingWallStructure.EsTLWallArea)
        On Error Resume Next
        Dim AreaList As New List(Of EasyTool.RetainingWallStructure.EsTLWallArea)

        Dim dr As System.Data.DataRow


        dr = mydataset.Tables("WallCommon").Rows.Item(0)
        Dim StructureUpLevel As Double = dr("StructureUpLevel")
        Dim WallMaterial As EasyTool.EsTLMaterial = Materials.Item(dr("StructureMaterailID"))
        Dim StructureLength As Double = dr("StructureLength")
        Dim WallType As Integer = dr("StructureType")
        Dim WithBreastWall As Boolean = mydataset.Tables("BreastWall").Rows.Item(0)("WithBreastWall")
        Dim WithUnloadingPlane As Boolean = mydataset.Tables("UnloadingPlane").Rows.Item(0)("WithUnloadingPlane")
        Dim WithFoundationBed As Boolean = mydataset.Tables("FoundationBed").Rows.Item(0)("WithFoundationBed")

        '创建区域
        AreaList.Add(CreateBucketGroyneWall(StructureUpLevel, WallMaterial, StructureLength))
        '编号
        Dim i As Integer = 0
        For Each minArea In AreaList
            i += 1
            minArea.AreaID = i
        Next
        Return AreaList
    End Function
    ''' <summary>
    ''' Fills a double-bucket wall from three sources: the first BucketParameter row, the first
    ''' AisleOrWavesPlate row and all DownBucketFloorGridSystem rows. It has no handler of its own,
    ''' so a failed lookup ends the method under CreateArea's Resume Next. One example is a soil ID
    ''' absent from Soils. The wall's material is looked up from the row's MaterialID.
    ''' </summary>
    Public Function CreateBucketGroyneWall(ByVal UpLevel As Double, ByVal WallMaterial As EasyTool.EsTLMaterial, ByVal StructureLength As Double) As EasyTool.RetainingWallStructure.EsTLDoubleBucket

        Dim dr As DataRow = mydataset.Tables("BucketParameter").Rows.Item(0)
        Dim tmpWall As New EasyTool.RetainingWallStructure.EsTLDoubleBucket
        With tmpWall
            .Length = dr("DownBucketB")
            .InWallSoil = Soils.Item(dr("BucketInSoilID"))
            .DownSoil = Soils.Item(mydataset.Tables("UnderWallSoilLayer").Rows.Item(0)("SoilID"))
            .frictionCoeffcient = dr("frictionCoeffcient")
            .IsPlaneStructure = True
            .IsUpSlabOnFront = True
            ' Each prebuilt slab width is clipped at zero, so an edge width larger than the part
            ' cannot produce a negative width. Example: DownBucketWallH 0.3, DownDivisionPlateB
            ' 0.4, DownDivisionPlateH 0.2 and PlateEdgeWidth 0.1 give B1 = 0.3 + 0.3 - 0.1 = 0.5
            ' and B2 = 0.4 - 0.2 = 0.2.
            .PrebuildFloorSlabB1 = Math.Max(dr("DownBucketWallH") + (dr("DownDivisionPlateB") + dr("DownDivisionPlateH")) * 0.5 - dr("PlateEdgeWidth"), 0)
            .PrebuildFloorSlabB2 = Math.Max(dr("DownDivisionPlateB") - dr("PlateEdgeWidth") * 2, 0)
            .PrebuildFloorSlabB3 = Math.Max(dr("DownBeamB") - dr("PlateEdgeWidth") * 2, 0)
            .Material = Materials.Item(dr("MaterialID"))
            .DownBucketFloorLevel = dr("DownBucketFloorLevel")
            .DownBucketWallH = dr("DownBucketWallH")
            .DownBucketFloorH1 = dr("DownBucketFloorH1")
            .DownBucketFloorH2 = dr("DownBucketFloorH2")
            .DownBucketHeight = dr("DownBucketHeight")
            .DownBucketL = dr("DownBucketL")
            .DownBucketB = dr("DownBucketB")
            .UpBucketBottomH1 = dr("UpBucketBottomH1")
            .UpBucketBottomH2 = dr("UpBucketBottomH2")
            .UpBucketBottomD = dr("UpBucketBottomD")
            .UPBucketTopD = dr("UPBucketTopD")
            .UpBucketHeight0 = dr("UpBucketH0")
            .UpBucketHeight = dr("UpBucketHeight")
            .DownBeamH = dr("DownBeamH")
            .DownBeamB = dr("DownBeamB")
            .DownBeamH1 = dr("DownBeamH1")
            .DownBeamH2 = dr("DownBeamH2")
            .DownBeamB1 = dr("DownBeamB1")
            .DownBucketWallH = dr("DownBucketWallH")
            .CohesiveCoeffcient = dr("CohesiveCoeffcient")
            .frictionCoeffcient = dr("frictionCoeffcient")
            .DownDivisionPlateH = dr("DownDivisionPlateH")
            .DownDivisionPlateH1 = dr("DownDivisionPlateH1")
            .DownDivisionPlateH2 = dr("DownDivisionPlateH2")
            .DownDivisionPlateB = dr("DownDivisionPlateB")
            .DownDivisionPlateD = dr("DownDivisionPlateD")

            dr = mydataset.Tables("AisleOrWavesPlate").Rows.Item(0)
            .UPSlabB = dr("UPSlabB")
            .UPSlabH = dr("UPSlabH")
            .WaveBreakBoardHeight = dr("WaveBreakBoardHeight")
            .WaveBreakBoardB = dr("WaveBreakBoardB")
            .UpSlabBlockB = dr("UpSlabBlockB")
            .UpSlabBlockHeight = dr("UpSlabBlockHeight")

            ' Clearing first means the divide lists hold exactly the grid rows read below. Type 1
            ' rows become dividing planes and Type 2 rows dividing beams. Direction 1 goes to the
            ' X list and any other Direction to the Y list, and rows of any other Type are
            ' ignored.
            .XDirectionDividePlanes.Clear()
            .YDirectionDividePlanes.Clear()
            .XDirectionDivideBeams.Clear()
            .YDirectionDivideBeams.Clear()

            For Each dr In mydataset.Tables("DownBucketFloorGridSystem").Rows
                If dr("Type") = 1 Then
                    If dr("Direction") = 1 Then
                        .XDirectionDividePlanes.Add(dr("x"))
                    Else
                        .YDirectionDividePlanes.Add(dr("x"))
                    End If
                End If
                If dr("Type") = 2 Then
                    If dr("Direction") = 1 Then
                        .XDirectionDivideBeams.Add(dr("x"))
                    Else
                        .YDirectionDivideBeams.Add(dr("x"))
                    End If
                End If
            Next
            ' The area points must be computed before GetDownArea, which returns the bottom area
            ' through its ByRef argument. Width is that area spread over DownBucketB: 24 m² over a
            ' DownBucketB of 8 m gives 3 m.
            .ComputeAreaPoints()
            Dim Area As Double, width As Double
            .GetDownArea(Area, width)
            .Width = Area / .DownBucketB
            Dim DownBucketAreaBy2 As List(Of EasyTool.EsTLSlab) = .GetPrebulidingSlabs(False)
            DownBucketAreaBy2.Item(0).GetString()
            Dim DownBucketArea As Double = 0
            Dim Pherimeter As Double = 0
            Dim Ix0 As Double = 0
            Dim Iy0 As Double = 0
            For Each minSlab In DownBucketAreaBy2
                DownBucketArea += minSlab.GetArea
                Pherimeter += minSlab.GetCircumference
                Dim _Ix0 As Double, _Iy0 As Double, _Ixy0 As Double, _theta As Double
                minSlab.GetInertiaMoment(_Ix0, _Iy0, _Ixy0, _theta)
                Ix0 += _Ix0
                Iy0 += _Iy0
            Next

        End With
        Return tmpWall
    End Function
    ''' <summary>
    ''' Reads the first BablanceWeightRetainingWall row and passes its eight widths, five heights
    ''' and friction coefficient unchanged to the wall constructor, together with the given
    ''' material, top level and length. Under Resume Next, a missing column leaves that dimension at
    ''' zero and construction still goes ahead.
    ''' </summary>
    Public Function CreateBablanceWeightRetainingWall(ByVal UpLevel As Double, ByVal WallMaterial As EasyTool.EsTLMaterial, ByVal StructureLength As Double) As EasyTool.RetainingWallStructure.EsTLBablanceWeightRetainingWall
        On Error Resume Next
        Dim dr As DataRow = mydataset.Tables("BablanceWeightRetainingWall").Rows.Item(0)
        Dim B1 As Double = dr("B1")
        Dim B2 As Double = dr("B2")
        Dim B3 As Double = dr("B3")
        Dim B4 As Double = dr("B4")
        Dim B5 As Double = dr("B5")
        Dim B6 As Double = dr("B6")
        Dim B7 As Double = dr("B7")
        Dim B8 As Double = dr("B8")
        Dim H1 As Double = dr("H1")
        Dim H2 As Double = dr("H2")
        Dim H3 As Double = dr("H3")
        Dim H4 As Double = dr("H4")
        Dim H5 As Double = dr("H5")
        Dim frictionCoeffcient As Double = dr("FrictionCoeff")

        Dim tmpWall As New EasyTool.RetainingWallStructure.EsTLBablanceWeightRetainingWall(WallMaterial,
        frictionCoeffcient, UpLevel, StructureLength, B1, B2, B3, B4, B5, B6, B7, B8, H1, H2, H3, H4, H5)
        Return tmpWall
    End Function
    ''' <summary>
    ''' Follows the same pattern for the trapezoid table. The length passed on is re-read from
    ''' WallCommon instead of taken from the StructureLength argument.
    ''' </summary>
    Public Function CreateTrapeziformShapeRetainingWall(ByVal UpLevel As Double, ByVal WallMaterial As EasyTool.EsTLMaterial, ByVal StructureLength As Double) As EasyTool.RetainingWallStructure.EsTLTrapeziformShapeRetainingWall
        On Error Resume Next
        Dim dr As DataRow = mydataset.Tables("TrapeziformShapeRetainingWall").Rows.Item(0)

        Dim B1 As Double = dr("B1")
        Dim B2 As Double = dr("B2")
        Dim B3 As Double = dr("B3")
        Dim B4 As Double = dr("B4")
        Dim B5 As Double = dr("B5")
        Dim H1 As Double = dr("H1")
        Dim H2 As Double = dr("H2")
        Dim frictionCoeffcient As Double = dr("FrictionCoeff")

        Dim StructureLengthA As Double = mydataset.Tables("WallCommon").Rows.Item(0)("StructureLength")
        Dim tmpWall As New EasyTool.RetainingWallStructure.EsTLTrapeziformShapeRetainingWall(WallMaterial,
        frictionCoeffcient, UpLevel, StructureLengthA, B1, B2, B3, B4, B5, H1, H2)
        Return tmpWall
    End Function

    ''' <summary>
    ''' Builds an L-shaped wall from the first LShapeWall row, with all ten dimensions taken
    ''' directly from the row.
    ''' </summary>
    Public Function CreateLShapeWall(ByVal UpLevel As Double, ByVal WallMaterial As EasyTool.EsTLMaterial, ByVal StructureLength As Double) As EasyTool.RetainingWallStructure.EsTLLShapeRetainingWall
        On Error Resume Next
        Dim dr As DataRow = mydataset.Tables("LShapeWall").Rows.Item(0)
        Dim B1 As Double = dr("B1")
        Dim B2 As Double = dr("B2")
        Dim B3 As Double = dr("B3")
        Dim B4 As Double = dr("B4")
        Dim H1 As Double = dr("H1")
        Dim H2 As Double = dr("H2")
        Dim H3 As Double = dr("H3")
        Dim H4 As Double = dr("H4")
        Dim H5 As Double = dr("H5")
        Dim H6 As Double = dr("H6")

        Dim frictionCoeffcient As Double = dr("FrictionCoeff")
        Dim tmpWall As New EasyTool.RetainingWallStructure.EsTLLShapeRetainingWall(WallMaterial,
        frictionCoeffcient, UpLevel, StructureLength, B1, B2, B3, B4, H1, H2, H3, H4, H5, H6)
        Return tmpWall
    End Function
    ''' <summary>
    ''' Simple L-shaped variant that feeds the same L-shape class. B4 is fixed at 0, H3, H5 and H6
    ''' repeat H2, and H4 is H2 plus the row's B4. Example: H2 0.5 and B4 0.3 give H3 = H5 = H6 =
    ''' 0.5 and H4 = 0.8.
    ''' </summary>
    Public Function CreateSimpleLShapeWall(ByVal UpLevel As Double, ByVal WallMaterial As EasyTool.EsTLMaterial, ByVal StructureLength As Double) As EasyTool.RetainingWallStructure.EsTLLShapeRetainingWall
        On Error Resume Next
        Dim dr As DataRow = mydataset.Tables("SimpleLShapeWall").Rows.Item(0)
        Dim B1 As Double = dr("B1")
        Dim B2 As Double = dr("B2")
        Dim B3 As Double = dr("B3")
        Dim B4 As Double = 0


        Dim H1 As Double = dr("H1")
        Dim H2 As Double = dr("H2")
        Dim H3 As Double = dr("H2")
        Dim H4 As Double = dr("H2") + dr("B4")
        Dim H5 As Double = dr("H2")
        Dim H6 As Double = dr("H2")
        Dim frictionCoeffcient As Double = dr("FrictionCoeff")
        Dim tmpWall As New EasyTool.RetainingWallStructure.EsTLLShapeRetainingWall(WallMaterial,
        frictionCoeffcient, UpLevel, StructureLength, B1, B2, B3, B4, H1, H2, H3, H4, H5, H6)
        Return tmpWall
    End Function
    ''' <summary>
    ''' Builds a counterfort wall whose length is derived from the rib layout rather than passed in.
    ''' That length is also written into WallCommon, so later readers of StructureLength see it. B0
    ''' is never assigned and reaches the constructor as 0.
    ''' </summary>
    Public Function CreateCounterfortRetainingWall(ByVal UpLevel As Double, ByVal WallMaterial As EasyTool.EsTLMaterial) As EasyTool.RetainingWallStructure.EsTLCounterfortRetainingWall
        On Error Resume Next
        Dim dr As DataRow = mydataset.Tables("CounterfortRetainingWall").Rows.Item(0)
        Dim StructureLengthA As Double = dr("GBL") * (dr("NGB") - 1) + dr("XBL") * 2

        Dim H2 As Double = dr("H2")
        Dim H1 As Double = dr("H1")
        Dim H4 As Double = dr("H4")
        Dim H5 As Double = 0
        Dim H6 As Double = dr("H3") - dr("H4")
        Dim H7 As Double = dr("H3")

        Dim B2 As Double = dr("B2")
        Dim B3 As Double = dr("B3")
        Dim B4 As Double = 0
        Dim B5 As Double = 0
        Dim B6 As Double = 0
        Dim B9 As Double = dr("B1")
        Dim B10 As Double = dr("B2")
        Dim B11 As Double = 0
        Dim B12 As Double = dr("B4")
        Dim B0 As Double
        Dim GBH As Double = dr("GBH")
        Dim GBL As Double = dr("GBL")
        Dim XBL As Double = dr("XBL")
        Dim NGB As Integer = dr("NGB")
        Dim frictionCoeffcient As Double = dr("FrictionCoeff")
        Dim SoilBackGround As Easy.EasyTool.EsTLSoil = Soils.Item(dr("inwallSoilID"))
        ' The stored length is XBL × 2 + (NGB − 1) × GBL, rounded to two places. For example, XBL
        ' 1.5, NGB 4 and GBL 3 give 3 + 9 = 12.
        mydataset.Tables("WallCommon").Rows.Item(0)("StructureLength") = Math.Round(dr("XBL") * 2 + (dr("NGB") - 1) * dr("GBL"), 2)
        Dim tmpWall As New EasyTool.RetainingWallStructure.EsTLCounterfortRetainingWall(WallMaterial,
        SoilBackGround,
        frictionCoeffcient, UpLevel, B2, B3, B4, B5, B6, B9, B10, B11, B12, H2, H1, H4, H5, H6, H7, B0,
                                                                              GBH, GBL, XBL, NGB)
        Return tmpWall
    End Function
    ''' <summary>
    ''' Builds a rectangular caisson from the first CaseWall row, mapping the row's lower-case
    ''' fields onto the constructor's parameters and setting the parameters without a source to
    ''' zero. GB2 and GB_Symmetry are never set and pass False.
    ''' </summary>
    Public Function CreateCassionWall(ByVal UpLevel As Double, ByVal WallMaterial As EasyTool.EsTLMaterial) As EasyTool.RetainingWallStructure.EsTLRectCaisson
        On Error Resume Next
        Dim dr As DataRow = mydataset.Tables("CaseWall").Rows.Item(0)


        ' Length is GBL × (NGB + 1) + XBL × 2, rounded to two places. GBL 4, NGB 3 and XBL 0.5
        ' give 16 + 1 = 17. This value is written to WallCommon below and also passed to the
        ' constructor.
        Dim StructureLengthA As Double = Math.Round(dr("GBL") * (dr("NGB") + 1) + dr("XBL") * 2, 2)
        Dim B2 As Double = dr("b1") - dr("b2") - dr("b5")
        Dim H1 As Double = dr("h1")
        Dim H4 As Double = dr("h4")
        Dim B2_1 As Double = dr("b3")
        Dim B2_2 As Double = dr("b4")
        Dim H2_1 As Double = dr("cbh")
        Dim H2_2 As Double = dr("h2")
        Dim H3 As Double = dr("h3")
        Dim H3_1 As Double = dr("h3")
        Dim H3_2 As Double = dr("h2")
        Dim B3 As Double = dr("b2")
        Dim B3_1 As Double = dr("b5")
        Dim H0 As Double = dr("tjh")

        Dim B4 As Double = 0
        Dim B5 As Double = 0
        Dim B6 As Double = dr("gcbh")
        ' B0 is what remains of b1 after b2 to b5. With b1 10, b2 1, b3 2, b4 3 and b5 1 it is 3,
        ' while B2 above is 10 - 1 - 1 = 8.
        Dim B0 As Double = dr("b1") - dr("b3") - dr("b4") - dr("b2") - dr("b5")
        Dim B1_1 As Double = 0
        Dim B1_2 As Double
        ' With NGB 0 the full cbh is subtracted from GBL. Otherwise half of cbh and half of gcbh
        ' are subtracted and the result is rounded: GBL 4, cbh 0.4 and gcbh 0.3 give 3.65.
        If dr("NGB") = 0 Then
            B1_2 = dr("GBL") - dr("cbh")
        Else
            B1_2 = Math.Round(dr("GBL") - dr("cbh") / 2 - dr("gcbh") / 2, 2)
        End If

        Dim B7_1 As Double = 0
        Dim B7_2 As Double = 0
        Dim B8_1 As Double = 0
        Dim B8_2 As Double = 0
        Dim B9_1 As Double = 0
        Dim B9_2 As Double = 0
        Dim B10_1 As Double = 0
        Dim B10_2 As Double = 0
        Dim B11_1 As Double = Math.Round(dr("XBL") - dr("cbh") / 2, 2)
        Dim GB1 As Double = dr("b3")
        Dim GB1_2 As Double = dr("b3")
        Dim GBH As Double = dr("gbh")

        ' The end index is NGB + 1, so three ribs give an end index of 4, and both start indices
        ' are fixed at 1.
        Dim GB2 As Boolean
        Dim GB_Symmetry As Boolean
        Dim GB_StartIndex As Integer = 1
        Dim GB_EndIndex As Integer = dr("NGB") + 1
        Dim GCB_StartIndex As Integer = 1
        Dim frictionCoeffcient As Double = dr("FrictionCoeff")
        Dim InWallSoil As EasyTool.EsTLSoil = Soils.Item(dr("inwallSoilID"))
        mydataset.Tables("WallCommon").Rows.Item(0)("StructureLength") = StructureLengthA
        Dim tmpWall As New EasyTool.RetainingWallStructure.EsTLRectCaisson(WallMaterial,
        InWallSoil,
                                                        frictionCoeffcient,
                                                        UpLevel, StructureLengthA,
        B2, H1, H4, B2_1, B2_2, H2_1, H2_2, H3, H3_1, H3_2, B3, B3_1, H0,
                                                        B4, B5, B6, B0, B1_1, B1_2,
                                                        B7_1, B7_2, B8_1, B8_2, B9_1, B9_2, B10_1, B10_2, B11_1, GB1, GB1_2, GBH,
                                                        GB2, GB_Symmetry, GB_StartIndex, GB_EndIndex, GCB_StartIndex)
        Return tmpWall
    End Function
    ''' <summary>
    ''' The row's Type selects the breast-wall kind in the constructor. The row's H1 to H3 are
    ''' passed in the B4 to B6 slots, and UpLevel does not reach the constructor.
    ''' </summary>
    Public Function CreateBreastWall(ByVal UpLevel As Double, ByVal WallMaterial As EasyTool.EsTLMaterial, ByVal StructureLength As Double) As EasyTool.RetainingWallStructure.EsTLBreastWall
        On Error Resume Next
        Dim dr As DataRow = mydataset.Tables("BreastWall").Rows.Item(0)
        Dim B1 As Double, B2 As Double
        Dim B3 As Double, B4 As Double, B5 As Double, B6 As Double
        Dim BreastWallType As Integer = dr("Type")
        B1 = dr("B1")
        B2 = dr("B2")
        B3 = dr("B3")
        B4 = dr("H1")
        B5 = dr("H2")
        B6 = dr("H3")
        Dim frictionCoeffcient As Double = dr("FrictionCoeff")
        Dim tmpWall As New EasyTool.RetainingWallStructure.EsTLBreastWall(BreastWallType, WallMaterial, frictionCoeffcient, StructureLength, B1, B2, B3, B4, B5, B6)
        Return tmpWall
    End Function
    ''' <summary>
    ''' H3, B3 and Hidder are never assigned and reach the constructor as 0. The bed soil is found
    ''' in Soils by the row's SoilID.
    ''' </summary>
    Public Function CreateFoundBed(ByVal UpLevel As Double, ByVal WallMaterial As EasyTool.EsTLMaterial, ByVal StructureLength As Double) As EasyTool.RetainingWallStructure.EsTLFoundationBed
        On Error Resume Next
        Dim dr As DataRow = mydataset.Tables("FoundationBed").Rows.Item(0)
        Dim B As Double = dr("B")
        Dim B1 As Double = dr("B1")
        Dim B2 As Double = dr("B2")
        Dim H1 As Double = dr("H1")
        Dim H3 As Double
        Dim H2 As Double = dr("H2")
        Dim Gradient1 As Double = dr("Gradient1")
        Dim Gradient2 As Double = dr("Gradient2")
        Dim B3 As Double
        Dim frictionCoeffcient As Double = dr("FrictionCoeff")
        Dim Hidder As Integer
        Dim UpBedSoil As EasyTool.EsTLSoil = Soils.Item(dr("SoilID"))
        Dim tmpWall As New EasyTool.RetainingWallStructure.EsTLFoundationBed(UpBedSoil, frictionCoeffcient, StructureLength, B, B1, B2, H1, H3, H2, Gradient1, Gradient2, Hidder, B3)
        Return tmpWall
    End Function
    ''' <summary>
    ''' Builds the backfill model. Slope and prism inputs and the layer choice come from the
    ''' FillSoil row, and the level comes from WallCommon.
    ''' </summary>
    Public Function CreateWallBack() As EasyTool.RetainingWallStructure.EsTLWallBack
        ' The back level is written twice. The first value is FillSoilUpLevel, which
        ' ComputeCommomParameter set to the front level; the second is StructureBackUpLevel from
        ' WallCommon, and the layer loop uses that second value. The bottom level and lower right
        ' x come from the last area, so Areas must already be filled.
        On Error Resume Next
        Dim oWallBack As New EasyTool.RetainingWallStructure.EsTLWallBack


        '墙后坡面设置
        Dim DownLevel As Double = Areas.Item(Areas.Count - 1).GetDownlevel()
        Dim DownRightX As Double = Areas.Item(Areas.Count - 1).ConnerPoint.DownRightPoint.x
        Dim dr As DataRow = mydataset.Tables("FillSoil").Rows.Item(0)
        oWallBack.WithGradientGround = dr("UseGradientGround")
        oWallBack.DH = dr("GroundDh")
        oWallBack.L1 = dr("GroundL1")
        oWallBack.L2 = dr("GroundL2")
        oWallBack.UpLevel = dr("FillSoilUpLevel")

        oWallBack.DownLevel = DownLevel
        ' When no soil has this ID, Item throws and Resume Next leaves FillSoil as it was. That is
        ' what happens for a FillSoilID of 0 unless a soil with ID 0 exists.
        oWallBack.FillSoil = Soils.Item(dr("FillSoilID"))
        oWallBack.WithPrism = dr("UsePrism")
        oWallBack.PrismUpLevel = dr("PrismUpLevel")
        ' PrismL is measured from the last area's lower right corner: Prismx 12 with DownRightX 8
        ' gives 4.
        oWallBack.PrismL = dr("Prismx") - DownRightX
        oWallBack.PrismGradient = dr("PrismGradient")
        oWallBack.DigSlopeGradient = dr("DigGradient")
        oWallBack.PrismSoil = Soils.Item(dr("PrismSoilID"))
        oWallBack.InputSoilLayer = True
        dr = mydataset.Tables("WallCommon").Rows.Item(0)
        oWallBack.UpLevel = dr("StructureBackUpLevel")
        ' Layers are built from UnderWallSoilLayer only when the FillSoil row's FillSoilID is 0.
        If mydataset.Tables("FillSoil").Rows(0)("FillSoilID") = 0 Then
            '由土层土层
            Dim tmpSoilLayers As List(Of EasyTool.EsTLSoilLayer) = oWallBack.SoilLayers
            oWallBack.InputSoilLayer = True
            Dim tmpLayer As New EasyTool.EsTLSoilLayer
            ' Rows are sorted from highest to lowest DownLevel, and only layers whose bottom lies
            ' below the back level are used. Each layer's top is the lower of the previous bottom
            ' and the back level. The loop stops after the first layer that reaches below the wall
            ' bottom, setting its DownLevel to the wall's DownLevel.
            Dim rows() As DataRow = mydataset.Tables("UnderWallSoilLayer").Select("", "DownLevel desc")
            Dim ID As Integer = 0
            For i = 0 To rows.Count - 1
                dr = rows(i)
                If oWallBack.UpLevel > dr("DownLevel") Then
                    ID += 1
                    tmpLayer = New EasyTool.EsTLSoilLayer
                    tmpLayer.ID = ID
                    tmpLayer.Soil = Soils.Item(dr("SoilID"))
                    If tmpSoilLayers.Count = 0 Then
                        tmpLayer.UpLevel = oWallBack.UpLevel
                    Else
                        tmpLayer.UpLevel = Math.Min(tmpSoilLayers.Item(tmpSoilLayers.Count - 1).DownLevel, oWallBack.UpLevel)
                    End If
                    tmpLayer.DownLevel = dr("DownLevel")

                    tmpSoilLayers.Add(tmpLayer)
                    ' Example: back level 5, wall DownLevel -3, layer bottoms 8, 2, -1 and -6. The
                    ' 8 row is skipped, which gives layers 5 to 2, 2 to -1, and -1 to -6 set to
                    ' -3, after which the loop ends.
                    If tmpLayer.DownLevel < oWallBack.DownLevel Then
                        tmpLayer.DownLevel = oWallBack.DownLevel
                        Exit For
                    End If
                End If
            Next
        End If
        Return oWallBack
    End Function
    ''' <summary>
    ''' The front ground is StructureFrontUpLevel from WallCommon and the bed top is
    ''' DownBucketFloorLevel. An optional suppression layer sits on top of the ground, and the
    ''' under-wall layers from CreateSoilLayers follow below it.
    ''' </summary>
    Public Function CreateWallFront() As EasyTool.RetainingWallStructure.EsTLWallFront

        On Error Resume Next
        '创建墙前区域
        Dim oWallFront As New EasyTool.RetainingWallStructure.EsTLWallFront
        '墙前坡面设置
        Dim dr As DataRow = mydataset.Tables("WallCommon").Rows.Item(0)
        Dim UpLevel As Double = dr("StructureFrontUpLevel")
        dr = mydataset.Tables("FillSoil").Rows.Item(0)
        oWallFront.GroundLevel = UpLevel
        Dim dr1 As DataRow = mydataset.Tables("BucketParameter").Rows.Item(0)
        oWallFront.FoundationBedTopLevel = dr1("DownBucketFloorLevel")
        oWallFront.WithSuppressionLayer = dr("UseFrontSuppressionLayer")
        oWallFront.SuppressionLayerL1 = dr("FrontSuppressionLayerL1")
        oWallFront.SuppressionLayerL2 = dr("FrontSuppressionLayerL2")
        oWallFront.SuppressionLayerH = dr("FrontSuppressionLayerDH")
        If oWallFront.WithSuppressionLayer = True Then
            Dim suppressionLayer As New EasyTool.EsTLSoilLayer
            suppressionLayer.Soil = Soils.Item(dr("FrontSuppressionLayerSoilID"))
            ' The suppression layer rises from the ground by its height: ground -2 with DH 1.5
            ' gives a layer from -0.5 down to -2. It is added before the soil layers, so the list
            ' runs from top to bottom.
            suppressionLayer.UpLevel = UpLevel + dr("FrontSuppressionLayerDH")
            suppressionLayer.DownLevel = UpLevel
            oWallFront.SoilLayers.Add(suppressionLayer)
        End If
        oWallFront.SoilLayers.AddRange(CreateSoilLayers(oWallFront.GroundLevel))

        Return oWallFront
    End Function
    ''' <summary>
    ''' The tooth sizes come from the first WallTooth row, and the soil layers start at the last
    ''' area's bottom level.
    ''' </summary>
    Public Function CreateWallBottom() As EasyTool.RetainingWallStructure.EsTLWallBottom
        On Error Resume Next
        '墙底参数创建 
        Dim oWallBottom As New EasyTool.RetainingWallStructure.EsTLWallBottom
        Dim DownLevel As Double = Areas.Item(Areas.Count - 1).GetDownlevel()
        Dim dr As DataRow = mydataset.Tables("WallTooth").Rows.Item(0)
        oWallBottom.B1 = dr("B1")
        oWallBottom.B2 = dr("B2")
        oWallBottom.H = dr("H")
        oWallBottom.Soils.AddRange(CreateSoilLayers(DownLevel))
        Return oWallBottom
    End Function
    ''' <summary>
    ''' Slices the UnderWallSoilLayer table into layers below UpLevel, highest first, with no
    ''' clipping at any lower bound. Every row whose bottom lies below UpLevel is kept, and each
    ''' layer starts where the previous one ended. Example: UpLevel 0 with bottoms 2, -4 and -10
    ''' gives layers 0 to -4 and -4 to -10. There is no handler here, so a soil ID missing from
    ''' Soils throws to the caller, whose Resume Next then skips adding any layers.
    ''' </summary>
    Public Function CreateSoilLayers(ByVal UpLevel As Double) As List(Of EasyTool.EsTLSoilLayer)
        Dim SoilLayers As New List(Of EasyTool.EsTLSoilLayer)
        Dim dr As DataRow
        Dim newSoil As EasyTool.EsTLSoilLayer


        ' The descending sort is what lets each new layer's top be the previous layer's bottom; in
        ' any other order the layers would overlap or leave gaps.
        Dim rows() As DataRow = mydataset.Tables("UnderWallSoilLayer").Select("", "DownLevel desc")
        Dim ID As Integer = 0
        For i = 0 To rows.Count - 1
            dr = rows(i)
            If UpLevel > dr("DownLevel") Then
                ID = ID + 1
                newSoil = New EasyTool.EsTLSoilLayer
                newSoil.ID = ID
                newSoil.Soil = Soils.Item(dr("SoilID"))
                If SoilLayers.Count = 0 Then
                    newSoil.UpLevel = UpLevel
                Else
                    newSoil.UpLevel = SoilLayers.Item(SoilLayers.Count - 1).DownLevel
                End If

                newSoil.DownLevel = dr("DownLevel")

                ' The pull, side and end coefficients are copied per layer for the pile resistance
                ' computation.
                newSoil.PullCoeffcient = dr("PullCoeffcient")

                newSoil.SideIncreaseCoeffcient = dr("SideIncreaseCoeffcient")
                newSoil.SideSizeCoeffcient = dr("SideSizeCoeffcient")
                newSoil.EndIncreaseCoeffcient = dr("EndIncreaseCoeffcient")
                newSoil.EndSizeCoeffcient = dr("EndSizeCoeffcient")
                SoilLayers.Add(newSoil)

            End If
        Next
        Return SoilLayers
    End Function
    ''' <summary>
    ''' Only rows with nonzero L become piles, numbered from 1 in table order. WriteResult relies on
    ''' this same filter and order to write back each EmbedDepth. Each pile top is the last area's
    ''' bottom level and its tip lies L below it, so a bottom of -1.0 and L 20 give a tip at -21.0.
    ''' A failed lookup such as an unknown SectionID is skipped by Resume Next, and the pile is
    ''' still added without that field.
    ''' </summary>
    Public Function CreatePiles() As List(Of EasyTool.EsTLPile)
        On Error Resume Next

        Dim PileList As New List(Of EasyTool.EsTLPile)
        Dim dr As DataRow
        Dim oPile As EasyTool.EsTLPile
        Dim DownLevel As Double = Areas.Item(Areas.Count - 1).GetDownlevel()
        Dim tmpId As Integer = 0
        For Each dr In mydataset.Tables("Pile").Rows
            If dr("L") <> 0 Then
                oPile = New EasyTool.EsTLPile
                tmpId += 1
                oPile.ID = tmpId
                oPile.N = dr("N")
                oPile.PileProperty = dr("ID")
                oPile.PileTopLevel = DownLevel
                oPile.PileTipLevel = DownLevel - dr("L")
                oPile.Section = PileSections.Item(dr("SectionID"))
                oPile.SupportID = dr("SupportID")
                oPile.x = dr("x")
                oPile.y = dr("y")
                oPile.PilePressureResistanceForce = dr("KYL")
                oPile.PilePullResistanceForce = dr("KLL")
                oPile.GroupPileCoeffH = dr("MultiPileCoeffcientH")
                oPile.GroupPileCoeffV = dr("MultiPileCoeffcientV")
                oPile.Sepratation = dr("Sepratation")
                PileList.Add(oPile)
            End If

        Next
        Return PileList
    End Function
    ''' <summary>
    ''' Creates one material per row, keyed by ID, with the row's g stored as Weight. A duplicate ID
    ''' makes Dictionary.Add throw, and Resume Next keeps the first entry.
    ''' </summary>
    Public Function GetMaterialParameter() As Dictionary(Of Integer, EasyTool.EsTLMaterial)
        On Error Resume Next
        Dim drMaterial As DataRow
        Dim oMaterial As EasyTool.EsTLMaterial
        '创建材料参数
        Dim _Materials As New Dictionary(Of Integer, EasyTool.EsTLMaterial)
        For Each drMaterial In mydataset.Tables("Material").Rows
            oMaterial = New EasyTool.EsTLMaterial
            '材料编号
            oMaterial.ID = drMaterial("ID")
            '弹性模量
            oMaterial.E = drMaterial("E")
            '材料容重 
            oMaterial.Weight = drMaterial("g")
            _Materials.Add(drMaterial("ID"), oMaterial)
        Next
        Return _Materials
    End Function
    ''' <summary>
    ''' Rows are ordered by ID and then Index, so each soil's points are contiguous. A new list is
    ''' started and registered whenever the ID differs from the previous row's, and every point is
    ''' appended to the current list. This must run before GetSoilParameter, which attaches these
    ''' lists.
    ''' </summary>
    Public Function GetSoilEpParameter() As Dictionary(Of Integer, List(Of EasyTool.EsTLSoilEP))
        On Error Resume Next
        '创建土物理指标参数
        Dim _SoilEps As New Dictionary(Of Integer, List(Of EasyTool.EsTLSoilEP))
        Dim tmpSoilEPs As New List(Of EasyTool.EsTLSoilEP)
        Dim newSoilEP As EasyTool.EsTLSoilEP
        Dim LastSoilID As Integer = 0
        Dim rows() As DataRow = mydataset.Tables("SoilEP").Select("", "ID,Index")
        For i = 0 To rows.Length - 1
            Dim dr As DataRow = rows(i)
            If dr("ID") <> LastSoilID Then
                tmpSoilEPs = New List(Of EasyTool.EsTLSoilEP)
                _SoilEps.Add(dr("ID"), tmpSoilEPs)
            End If
            newSoilEP = New EasyTool.EsTLSoilEP(dr("e"), dr("p"))
            tmpSoilEPs.Add(newSoilEP)
            LastSoilID = dr("ID")
        Next
        Return _SoilEps
    End Function
    ''' <summary>
    ''' Friction angles are stored in degrees and converted to radians, so 30 becomes about 0.5236.
    ''' A soil with no SoilEP rows gets no SoilEP list. A duplicate ID makes Add throw, and the
    ''' first soil is kept.
    ''' </summary>
    Public Function GetSoilParameter() As Dictionary(Of Integer, EasyTool.EsTLSoil)
        On Error Resume Next

        Dim dr As DataRow

        Dim oSoil As EasyTool.EsTLSoil

        Dim _Soils As New Dictionary(Of Integer, EasyTool.EsTLSoil)

        For Each dr In mydataset.Tables("SoilParameter").Rows
            oSoil = New EasyTool.EsTLSoil
            oSoil.ID = dr("ID")
            oSoil.Name = dr("Name")
            oSoil.OverWaterWeight = dr("OverWaterWeight")
            oSoil.UnderWaterWeight = dr("UnderWaterWeight")
            oSoil.OverWaterPhi = dr("OverWaterPhi") / 180 * Math.PI
            oSoil.OverWaterC = dr("OverWaterC")
            oSoil.UnderWaterPhi = dr("UnderWaterPhi") / 180 * Math.PI
            oSoil.UnderWaterC = dr("UnderWaterC")
            oSoil.SideResistance = dr("SideResistance")

            oSoil.EndResistance = dr("EndResistance")
            oSoil.Es = dr("ES")
            oSoil.M = dr("m")
            oSoil.fak = dr("fak")
            If SoilEps.ContainsKey(dr("ID")) Then
                oSoil.SoilEP = SoilEps.Item(dr("ID"))
            End If

            _Soils.Add(dr("ID"), oSoil)
        Next
        Return _Soils
    End Function
    ''' <summary>
    ''' Needs Materials already filled. IsDrillingPile is converted to 1 or 0 for the constructor,
    ''' and sections are keyed by ID for CreatePiles.
    ''' </summary>
    Public Function CreatePileSectionParameter() As Dictionary(Of Integer, EasyTool.EsTLPileSection)
        On Error Resume Next
        Dim _PileSections As New Dictionary(Of Integer, EasyTool.EsTLPileSection)

        For Each dr As DataRow In mydataset.Tables("PileSection").Rows
            Dim ojPileSection As New EasyTool.EsTLPileSection(
                      dr("ID"),
                      Materials.Item(dr("MaterialID")),
                      dr("Type"),
                      dr("Parameter1"),
                      dr("Parameter2"),
                      If(CBool(dr("IsDrillingPile")), 1, 0),
                      dr("JamCoeff"),
                           dr("PermitShearforce")
                      )

            _PileSections.Add(dr("ID"), ojPileSection)
        Next
        Return _PileSections
    End Function

    ''' <summary>
    ''' Rebuilds BeamSections from the pile-section rows plus one section built from the bucket
    ''' parameters. It then empties the BeamSection table and passes the list to
    ''' StructureData.AddBeamSections.
    ''' </summary>
    Public Sub TranslateToBeamSection()
        On Error Resume Next
        BeamSections = New List(Of Easy.Structure.EsBeamSection)
        Dim ojBeamSection As Easy.Structure.EsBeamSection
        For Each dr As Data.DataRow In mydataset.Tables("pilesection").Rows
            ojBeamSection = New Easy.Structure.EsBeamSection
            BeamSections.Add(ojBeamSection)
            ojBeamSection.NNode = 0
            ojBeamSection.ID = dr("ID")
            ojBeamSection.Name = dr("Name")
            ojBeamSection.Theta = 0
            ojBeamSection.SectionType = 2
            ojBeamSection.MaterialID = dr("MaterialID")
            ' Types 1 and 2 are circular, with Parameter1 as the diameter at both ends. Type 1 is
            ' solid with index 200, and type 2 is a tube whose wall thickness is Parameter2, with
            ' index 201. Type 3 is a rectangle with index 204, type 4 is a hollow square with
            ' index 203, and any other type gets no shape data.
            If dr("type") = 1 Or dr("type") = 2 Then
                ojBeamSection.IsCircle = True
                ojBeamSection.StartDiameter = dr("Parameter1")
                ojBeamSection.EndDiameter = dr("Parameter1")
                If dr("type") = 1 Then
                    ojBeamSection.GeometeryParameterString = "D=" & dr("Parameter1")
                    ojBeamSection.SectionIndex = 200
                End If
                If dr("type") = 2 Then
                    '        圆管
                    ojBeamSection.GeometeryParameterString = "D=" & dr("Parameter1") & "," & "T=" & dr("Parameter2")
                    ojBeamSection.SectionIndex = 201
                End If
            Else
                If dr("type") = 3 Then
                    '矩形
                    Dim arg1 As Double = dr("Parameter1")
                    Dim arg2 As Double = dr("Parameter2")
                    ojBeamSection.GeometeryParameterString = "B=" & dr("Parameter1") & "," & "H=" & dr("Parameter2")
                    ojBeamSection.SectionIndex = 204
                    ' The corners are centred on the origin and written as "x,y,1" separated by
                    ' semicolons. B 0.4 and H 0.6 give (-0.2,-0.3), (0.2,-0.3), (0.2,0.3) and
                    ' (-0.2,0.3).
                    ojBeamSection.SetStartNodeString(-0.5 * arg1 & "," & -0.5 * arg2 & ",1;" & 0.5 * arg1 & "," & -0.5 * arg2 & ",1;" & 0.5 * arg1 & "," & 0.5 * arg2 & ",1;" & -0.5 * arg1 & "," & 0.5 * arg2 & ",1")
                    ojBeamSection.EndNode = ojBeamSection.StartNode
                End If
                If dr("type") = 4 Then
                    '空心方管方管
                    Dim arg1 As Double = dr("Parameter1")
                    Dim arg2 As Double = dr("Parameter2")
                    '空心方管 "B0(m)=0.3,D(m)=0.03"
                    ojBeamSection.GeometeryParameterString = "B=" & dr("Parameter1") & "," & "D=" & dr("Parameter2")
                    ojBeamSection.SectionIndex = 203
                    ' For the hollow square only Parameter1 shapes the outline, giving a square of
                    ' side B; the thickness appears only in the parameter string.
                    ojBeamSection.SetStartNodeString(-0.5 * arg1 & "," & -0.5 * arg1 & ",1" & ";" & 0.5 * arg1 & "," & -0.5 * arg1 & ",1" & ";" & 0.5 * arg1 & "," & 0.5 * arg1 & ",1" & ";" & -0.5 * arg1 & "," & 0.5 * arg1 & ",1")
                    ojBeamSection.EndNode = ojBeamSection.StartNode
                End If
            End If
            ojBeamSection.StartX0 = 0
            ojBeamSection.EndX0 = 0
            ojBeamSection.StartY0 = 0
            ojBeamSection.EndY0 = 0
            ' A, Ix, Iy and Iz are copied from the row to both ends, and the single W value fills
            ' every section modulus slot.
            ojBeamSection.A1 = dr("A")
            ojBeamSection.A2 = dr("A")
            ojBeamSection.Ix1 = dr("Ix")
            ojBeamSection.Ix2 = dr("Ix")
            ojBeamSection.Iy1 = dr("Iy")
            ojBeamSection.Iy2 = dr("Iy")
            ojBeamSection.Iz1 = dr("Iz")
            ojBeamSection.Iz2 = dr("Iz")
            ojBeamSection.Wx1 = dr("W")
            ojBeamSection.Wx2 = dr("W")
            ojBeamSection.Wy11 = dr("W")
            ojBeamSection.Wy12 = dr("W")
            ojBeamSection.Wy21 = dr("W")
            ojBeamSection.Wy22 = dr("W")
            ojBeamSection.Wz11 = dr("W")
            ojBeamSection.Wz12 = dr("W")
            ojBeamSection.Wz21 = dr("W")
            ojBeamSection.Wz22 = dr("W")

            Dim ojBeamBearingCapcity As Easy.Structure.EsBeamSectionBearingCapcityParameter = ojBeamSection.BeamSectionBearingCapcity
            ojBeamBearingCapcity.CapcityCheckType = dr("SectionCheckType")
            ojBeamBearingCapcity.PreStressValue.SigmaPc = dr("phipc")
            ojBeamBearingCapcity.PreStressValue.Alphact = dr("phict")
            ojBeamBearingCapcity.PreStressValue.Gamma = dr("gammam")
            ojBeamBearingCapcity.M_B.MaxLimitValue = dr("MAXM1")
            ' The moment minimum limits are fixed at -100000 instead of read from the row, while
            ' the axial and shear limits take both bounds from the table.
            ojBeamBearingCapcity.M_B.MinLimitValue = -100000
            ojBeamBearingCapcity.N_B.MaxLimitValue = dr("MAXN1")
            ojBeamBearingCapcity.N_B.MinLimitValue = dr("MINN1")
            ojBeamBearingCapcity.S_B.MaxLimitValue = dr("MAXS1")
            ojBeamBearingCapcity.S_B.MinLimitValue = dr("MINS1")

            ojBeamBearingCapcity.M_C.MaxLimitValue = dr("MAXM2")
            ojBeamBearingCapcity.M_C.MinLimitValue = -100000
            ojBeamBearingCapcity.N_C.MaxLimitValue = dr("MAXN2")
            ojBeamBearingCapcity.N_C.MinLimitValue = dr("MINN2")
            ojBeamBearingCapcity.S_C.MaxLimitValue = dr("MAXS2")
            ojBeamBearingCapcity.S_C.MinLimitValue = dr("MINS2")


            ' The permitted capacity curve is passed to SetString as the row's text.
            ojBeamBearingCapcity.CapcityCurve.SetString(dr("SectionPermitCurve"))
            ojBeamBearingCapcity.ReinforcementParameter.CheckPermitNRatio = True
            ojBeamBearingCapcity.ReinforcementParameter.LimitCoverThickness1 = dr("C")
            ojBeamBearingCapcity.ReinforcementParameter.LimitCoverThickness2 = dr("C")
            ojBeamBearingCapcity.ReinforcementParameter.LimitCrackWidth1 = dr("MaxW")
            ojBeamBearingCapcity.ReinforcementParameter.LimitCrackWidth2 = dr("MaxW")
            ojBeamBearingCapcity.ReinforcementParameter.ReinforcementBarDiameter = dr("SteelBarDiameter")
            ojBeamBearingCapcity.ReinforcementParameter.ReinforcementE = dr("SteelBarEs")
            ojBeamBearingCapcity.ReinforcementParameter.ReinforcementFy = dr("SteelBarFy")
            ojBeamBearingCapcity.ReinforcementParameter.RatioOfReinforcement = dr("MinRatioOfReinforcement")
            ojBeamBearingCapcity.ReinforcementParameter.StirrupBarDiameter = dr("StirrupBarDiameter")
            ojBeamBearingCapcity.ReinforcementParameter.StirrupFy = dr("StirrupBarFy")
        Next
        ' Adds one more section, ID 100, built from the first BucketParameter row. Its outline has
        ' eight nodes, and its area properties are computed from those nodes rather than copied
        ' from a row. The reinforcement values come from the SteelBarSet row with ID 8 and the
        ' stirrup values from the row with ID 9. If either row is missing, the (0) index throws
        ' and Resume Next skips the values that depend on it.
        ojBeamSection = New Easy.Structure.EsBeamSection
        Dim drBucketParameter As Data.DataRow = mydataset.Tables("BucketParameter").Rows.Item(0)
        Dim drSectionReinforcementH As Data.DataRow = mydataset.Tables("SteelBarSet").Select("ID=8")(0)
        Dim drSectionReinforcementV As Data.DataRow = mydataset.Tables("SteelBarSet").Select("ID=9")(0)

        ojBeamSection.ID = 100
        ojBeamSection.Name = "隔梁"
        ojBeamSection.Theta = 0

        ojBeamSection.MaterialID = drBucketParameter("MaterialID")
        ojBeamSection.NNode = 8

        ' Outline traced with B 0.6, B1 0.3, H 1.0, H1 0.2 and H2 0.3: (-0.15,-1.0), (0.15,-1.0),
        ' (0.15,-0.5), (0.3,-0.2), (0.3,0), (-0.3,0), (-0.3,-0.2), (-0.15,-0.5). This is a narrow
        ' part of width B1 at the bottom, widening to B at depth H1, with the top face at y = 0.
        ojBeamSection.StartNode(0, 0) = -drBucketParameter("DownBeamB1") * 0.5
        ojBeamSection.StartNode(0, 1) = -drBucketParameter("DownBeamH")
        ojBeamSection.StartNode(0, 2) = 1
        ojBeamSection.StartNode(1, 0) = drBucketParameter("DownBeamB1") * 0.5
        ojBeamSection.StartNode(1, 1) = -drBucketParameter("DownBeamH")
        ojBeamSection.StartNode(1, 2) = 1
        ojBeamSection.StartNode(2, 0) = drBucketParameter("DownBeamB1") * 0.5
        ojBeamSection.StartNode(2, 1) = -drBucketParameter("DownBeamH1") - drBucketParameter("DownBeamH2")
        ojBeamSection.StartNode(2, 2) = 1
        ojBeamSection.StartNode(3, 0) = drBucketParameter("DownBeamB") * 0.5
        ojBeamSection.StartNode(3, 1) = -drBucketParameter("DownBeamH1")
        ojBeamSection.StartNode(3, 2) = 1
        ojBeamSection.StartNode(4, 0) = drBucketParameter("DownBeamB") * 0.5
        ojBeamSection.StartNode(4, 1) = 0
        ojBeamSection.StartNode(4, 2) = 1
        ojBeamSection.StartNode(5, 0) = -drBucketParameter("DownBeamB") * 0.5
        ojBeamSection.StartNode(5, 1) = 0
        ojBeamSection.StartNode(5, 2) = 1
        ojBeamSection.StartNode(6, 0) = -drBucketParameter("DownBeamB") * 0.5
        ojBeamSection.StartNode(6, 1) = -drBucketParameter("DownBeamH1")
        ojBeamSection.StartNode(6, 2) = 1
        ojBeamSection.StartNode(7, 0) = -drBucketParameter("DownBeamB1") * 0.5
        ojBeamSection.StartNode(7, 1) = -drBucketParameter("DownBeamH1") - drBucketParameter("DownBeamH2")
        ojBeamSection.StartNode(7, 2) = 1
        ojBeamSection.EndNode = ojBeamSection.StartNode
        ' The geometry can only be computed once all eight nodes are set and the end node has been
        ' assigned.
        ojBeamSection.ComputeSectionGeometryPopertyByNode()

        ojBeamSection.StartY0 = 0
        ojBeamSection.EndY0 = 0
        ojBeamSection.SectionType = 1
        ojBeamSection.SectionIndex = 6

        ' The parameter string lists B, H, b1, h1 and h2 in metres, with h3 fixed at 0.
        ojBeamSection.GeometeryParameterString = "B(m)=" & drBucketParameter("DownBeamB") & ",H(m)=" & drBucketParameter("DownBeamH") & ",b1(m)=" & drBucketParameter("DownBeamB1") & ",h1(m)=" & drBucketParameter("DownBeamH1") & ",h2(m)=" & drBucketParameter("DownBeamH2") & ",h3(m)=0"

        ojBeamSection.BeamSectionBearingCapcity.CapcityCheckType = 1
        ojBeamSection.BeamSectionBearingCapcity.ReinforcementParameter.RatioOfReinforcement = drSectionReinforcementH("MinRatioOfReinforcement")
        ojBeamSection.BeamSectionBearingCapcity.ReinforcementParameter.LimitCoverThickness1 = drSectionReinforcementH("c1")
        ojBeamSection.BeamSectionBearingCapcity.ReinforcementParameter.LimitCoverThickness2 = drSectionReinforcementH("c2")
        ojBeamSection.BeamSectionBearingCapcity.ReinforcementParameter.LimitCrackWidth1 = drSectionReinforcementH("Maxw1")
        ojBeamSection.BeamSectionBearingCapcity.ReinforcementParameter.LimitCrackWidth2 = drSectionReinforcementH("Maxw2")
        ojBeamSection.BeamSectionBearingCapcity.ReinforcementParameter.ReinforcementE = drSectionReinforcementH("SteelBarEs")
        ojBeamSection.BeamSectionBearingCapcity.ReinforcementParameter.ReinforcementFy = drSectionReinforcementH("SteelBarfy")
        ojBeamSection.BeamSectionBearingCapcity.ReinforcementParameter.StirrupFy = drSectionReinforcementV("SteelBarfy")
        ojBeamSection.BeamSectionBearingCapcity.ReinforcementParameter.StirrupBarDiameter = drSectionReinforcementV("SteelBarDiameter")
        BeamSections.Add(ojBeamSection)
        ' The BeamSection table is emptied just before the full list goes to
        ' StructureData.AddBeamSections, so nothing from an earlier run is left in it at that
        ' point.
        mydataset.Tables("BeamSection").Clear()

        EasyDB.StructureKit.StructureData.AddBeamSections(BeamSections, "")
    End Sub
    ''' <summary>
    ''' 用于输出计算结果
    ''' </summary>
    ''' <param name="WallParamter"></param>
    ''' <remarks></remarks>
    Public Sub WriteResult(ByVal WallParamter As EasyTool.RetainingWallStructure.EsTLWallParamter)


        ' Must run after the back points and pile embed depths have been computed. Region points
        ' are numbered from 1 within each area, so IDs repeat when there is more than one area.
        On Error Resume Next
        '写入土层与墙交点
        WriteWallBackPoint(WallParamter.WallBackSoils, WallParamter.WallBackPoints, WallParamter.WallBackLines)

        '写入各区域
        mydataset.Tables("RegionPoint").Clear()
        Dim i As Integer
        For Each minArea In WallParamter.WallAreas
            Dim AreaPoints As List(Of EasyTool.EsTLPoint2D) = minArea.GetAreaPoints
            i = 0
            For Each minPoint In AreaPoints
                i = i + 1
                Dim dr As DataRow = mydataset.Tables("RegionPoint").Rows.Add()
                dr("ID") = i
                dr("x") = minPoint.x
                dr("y") = minPoint.y
            Next
        Next
        ' The counter is reset so that it now indexes WallParamter.Piles.
        i = 0
        ' Pile rows with nonzero L are matched to Piles by position, in the same order as
        ' CreatePiles. An index past the end raises an error that the handler skips.
        For Each pileRow As DataRow In mydataset.Tables("pile").Rows
            If pileRow("L") <> 0 Then
                pileRow("embedDepth") = WallParamter.Piles.Item(i).EmbedDepth
                i = i + 1
            End If

        Next

    End Sub
    ''' <summary>
    ''' Clears and refills WallBackPoint, WallBackLine and WallBackSoil, numbering rows from 1 in
    ''' list order and rounding each coordinate to two decimals. Math.Round defaults to rounding
    ''' halves to even, so 0.125 is stored as 0.12.
    ''' </summary>
    Public Sub WriteWallBackPoint(ByVal WallBackSoils As List(Of EasyTool.RetainingWallStructure.EsTLWallBackSoil), ByVal WallBackPoints As List(Of EasyTool.EsTLPoint2D), ByVal WallBackLines As List(Of EasyTool.RetainingWallStructure.EsTLWallBackLineForSolveSoil))

        On Error Resume Next

        '写入墙后面计算各点坐标
        Dim i As Integer = 0
        Dim dr As System.Data.DataRow
        With mydataset.Tables("WallBackPoint")
            .Clear()
            For Each minPoint In WallBackPoints
                i += 1
                dr = .Rows.Add()
                dr("Index") = i
                dr("x") = Math.Round(minPoint.x, 2)
                dr("y") = Math.Round(minPoint.y, 2)
            Next
        End With

        '输出后面坡线
        With mydataset.Tables("WallBackLine")
            ' Each back line is stored as its two end points, together with the line's IsWallBack
            ' flag.
            .Clear()
            i = 0
            For Each minLine In WallBackLines
                i += 1
                dr = .Rows.Add
                dr("Index") = i
                dr("x1") = Math.Round(minLine.Line.P1.x, 2)
                dr("y1") = Math.Round(minLine.Line.P1.y, 2)
                dr("x2") = Math.Round(minLine.Line.P2.x, 2)
                dr("y2") = Math.Round(minLine.Line.P2.y, 2)
                dr("IsWallBack") = minLine.IsWallBack
            Next
        End With

        '输出后面与土接触各点
        With mydataset.Tables("WallBackSoil")
            ' Each wall-soil contact record is stored as its four x and four y values in one row.
            .Clear()
            i = 0
            For Each minSoil In WallBackSoils
                i += 1
                dr = .Rows.Add
                dr("Index") = i
                dr("x1") = Math.Round(minSoil.x1, 2)
                dr("x2") = Math.Round(minSoil.x2, 2)
                dr("x3") = Math.Round(minSoil.x3, 2)
                dr("x4") = Math.Round(minSoil.x4, 2)
                dr("y1") = Math.Round(minSoil.y1, 2)
                dr("y2") = Math.Round(minSoil.y2, 2)
                dr("y3") = Math.Round(minSoil.y3, 2)
                dr("y4") = Math.Round(minSoil.y4, 2)

            Next
        End With
    End Sub
End Class
