' Builds an Easy.Slope solve parameter object from the slope model held in a DataSet, and copies
' solver results back into DataTable rows. GetSolveBaseParameter must run first: it loads the
' DataSet into the shared mydataset field. GetLoadParameter and GetWaterParameter then read that
' field to add load cases and groundwater to the same parameter object. The Write methods go the
' other way, storing arc, arc-line or polygon slip surfaces and soil-belt details keyed by
' combination. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Class SolpeSolve
    ''' <summary>
    ''' Assigned only in GetSolveBaseParameter, so GetLoadParameter and GetWaterParameter read
    ''' whatever DataSet that call last loaded.
    ''' </summary>
    Dim mydataset As DataSet

    '汇合参数
    Public Sub GetSolveBaseParameter(ByRef SolveParameter As Easy.Slope.EsSLSlopSolveParameter)
        ' With On Error Resume Next, a missing table or column or a failed cast skips just that
        ' statement, so the parameter can come back partly filled instead of raising an exception.
        On Error Resume Next
        mydataset = EasyDB.StructureKit.GetData()

        ' Only the first WallCommon row is read; general settings such as importance and seismic
        ' values come from it.
        Dim CommonRow = mydataset.Tables("WallCommon").Rows(0)
        ' A new object replaces whatever the caller passed in, which is why the argument is ByRef.
        SolveParameter = New Easy.Slope.EsSLSlopSolveParameter
        With SolveParameter.BaseParameter
            .IsSoilSolidifying = False '是否考虑固结土
            .SlopeCode = Easy.Slope.EsSLSlopeCode.爆破土石方工程技术规范  '规范号
            .ImportancyCoeff = CommonRow.Item("StructureImportanceCoeffcient1") '重要性系数
            ' A Method value of 0 selects 折线条分法, 1 selects 圆弧条分法, and any other value falls
            ' through to 复合条分法.
            .SolveMethod = IIf(mydataset.Tables("SlopeParameter").Rows(0)("Method") = 0, Easy.Slope.EsSLSolveMethod.折线条分法, IIf(mydataset.Tables("SlopeParameter").Rows(0)("Method") = 1, Easy.Slope.EsSLSolveMethod.圆弧条分法, Easy.Slope.EsSLSolveMethod.复合条分法))

            Dim VerticalArr As Integer() = {7, 7, 8, 8, 9}
            Dim KhArr As Double() = {0.1, 0.15, 0.2, 0.3, 0.4}
            .EarthQuakeParameter.LD = CommonRow.Item("SeismicIntensity") '设防烈度
            .EarthQuakeParameter.C = CommonRow.Item("SeismicC")
            .EarthQuakeParameter.KH = CommonRow.Item("SeismicKh")
            .SoilParameterType = Easy.Slope.EsSLSoilParameterType.能力极限状态算法
        End With

        Dim SoilsTable As New DataTable("SoilParameter")
        '土体物理参数
        Dim mySoilRows() = mydataset.Tables("SoilParameter").Select("ID>0")
        For Each o In mySoilRows
            Dim Soil As New Easy.Slope.EsSLSoil()
            Soil.ID = o("ID")
            Soil.Name = o("Name")
            Soil.BHZD = o("UnderWaterWeight")
            Soil.ZD = o("OverWaterWeight")
            Soil.PHI = o("OverWaterPhi")
            Soil.SXPHI = o("UnderWaterPhi")
            Soil.C = o("OverWaterC")
            Soil.SXC = o("UnderWaterC")
            SolveParameter.SoilParameter.Soils.Add(Soil)
        Next

        '边坡节点
        Dim NodeRows() = mydataset.Tables("SlopeNode").Select("ID>0")
        For Each Row In NodeRows
            Dim Node As New Easy.Slope.EsSLAreaPoint
            Node.ID = Row("ID")
            ' Coordinates are rounded to two decimals before they reach the solver; for example,
            ' 3.14159 becomes 3.14.
            Node.x = Math.Round(Row("X"), 2)
            Node.Y = Math.Round(Row("y"), 2)
            SolveParameter.RegionParameter.Points.Add(Node)
        Next

        '边坡地表线
        Dim SlopGroundLineRows() = mydataset.Tables("SlopeGroundLine").Select("ID>0")
        For Each Row In SlopGroundLineRows
            ' The ground line is stored as a sequence of node IDs that refer to the SlopeNode
            ' points added above, in the order that Select returns them.
            SolveParameter.RegionParameter.SlopPoints.Add(Row("NodeID"))
        Next

        '土体
        Dim AreaArr As String() = New String(3) {}
        Dim AreaRows() = mydataset.Tables("SlopeArea").Select("ID>0")
        For Each Row In AreaRows
            Dim Area As New Easy.Slope.EsSLArea
            Area.ID = Row("ID")
            ' The Area column holds a comma-separated list of node IDs, so "1,2,5" adds points 1,
            ' 2 and 5. Split replaces the initial four-element array.
            AreaArr = Split(Row("Area"), ",")
            For i As Integer = 0 To AreaArr.Length - 1
                Area.Points.Add(AreaArr(i))
            Next
            Area.SoilID = Row("SoilID")
            Area.IsOld = 0
            Area.x0 = Row("x0")
            Area.y0 = Row("y0")
            SolveParameter.RegionParameter.Areas.Add(Area)
        Next

        Dim asp As New Easy.Slope.EsSLSurfacesSearchArcParameter
        Dim aslp As New Easy.Slope.EsSLSurfacesSearchArcLineParameter
        Dim sslp As Easy.Slope.EsSLSurfacesSearchParameter
        ' sslp starts as the arc object, so a SlideFaceType other than 1 or 2 keeps that object
        ' without setting its DR or Dxy steps or the surface type.
        With mydataset.Tables("SlopeParameter").Rows(0)
            sslp = asp
            '滑面形状类型
            Select Case .Item("SlideFaceType")
                Case 1
                    asp.SearchDr = .Item("DR")
                    asp.SearchDCircleCenter = .Item("Dxy")
                    SolveParameter.ControlParameter.SurfaceType = Easy.Slope.EsSLSlidingSurfaceType.圆弧
                    sslp = asp
                Case 2
                    aslp.SearchDr = .Item("DR")
                    aslp.SearchDCircleCenter = .Item("Dxy")
                    aslp.SearchDtheta = .Item("Dtheta")
                    SolveParameter.ControlParameter.SurfaceType = Easy.Slope.EsSLSlidingSurfaceType.复合圆线滑面
                    sslp = aslp
            End Select

            ' These settings go through the common base type, so they apply to whichever object
            ' was chosen: an automatic search locked to the control point, using soil belt width
            ' B.
            sslp.IsAutoSearch = True '是否自动查找
            sslp.IsLockPoint = True
            sslp.LockPointX0 = .Item("ControPointx") '控制点坐标X0
            sslp.LockPointY0 = .Item("ControPointy") '控制点坐标Y0
            sslp.SoilBeltWidth = .Item("B")
        End With

        SolveParameter.ControlParameter.SearchParameter = sslp

    End Sub

    '获取荷载工况参数
    Public Sub GetLoadParameter(ByVal HZList As List(Of Integer), ByRef SolveParameter As Easy.Slope.EsSLSlopSolveParameter)
        On Error Resume Next
        ' Clearing first means each call replaces the previous loads. All cases listed in HZList
        ' are merged into one set of loads.
        SolveParameter.LoadParameter.ConcentrateLoads.Clear()
        SolveParameter.LoadParameter.SlopeHorizontalUniformLoads.Clear()
        SolveParameter.LoadParameter.VerticalUniformLoads.Clear()
        For Each HZID In HZList
            '集中力
            Dim LoadRows() = mydataset.Tables("GroundConcentrateLoad").Select("ID=" & HZID)
            For Each Row In LoadRows
                Dim Load As New Easy.Slope.EsSLSlopeConcentrateLoad
                Load.Coeff = 1
                Load.F = Row("F")
                Load.LoadType = Easy.Slope.EsSLLoadType.SLSingle
                Load.Theta = 0
                Load.x = Row("X")

                ' The height is not taken from the load row but from StructureUpLevel, so every
                ' concentrated load sits at that single level.
                Load.y = mydataset.Tables("WallCommon").Rows(0)("StructureUpLevel")
                SolveParameter.LoadParameter.ConcentrateLoads.Add(Load)
            Next

            '垂直均布力
            Dim VLoadRows() = mydataset.Tables("GroundUniformLoad").Select("ID=" & HZID)
            For Each Row In VLoadRows
                Dim VLoad As New Easy.Slope.EsSLSlopeVerticalUniformLoad
                VLoad.Coeff = 1
                VLoad.LoadType = Easy.Slope.EsSLLoadType.SLSingle
                VLoad.x1 = Row("X1")
                VLoad.x2 = Row("X2")
                ' Both ends get the same Q, so the load is uniform between X1 and X2.
                VLoad.qv1 = Row("Q")
                VLoad.qv2 = Row("Q")

                SolveParameter.LoadParameter.VerticalUniformLoads.Add(VLoad)
            Next
        Next

    End Sub

    '获取地下水参数
    Public Sub GetWaterParameter(ByVal WaterLevelID As Integer, ByRef SolveParameter As Easy.Slope.EsSLSlopSolveParameter)
        On Error Resume Next
        ' The parameter is edited through a local and assigned back on both exit paths, so the
        ' changes reach SolveParameter.
        Dim WaterLineParameter = SolveParameter.WaterLineParameter
        With WaterLineParameter
            Dim Rows() = mydataset.Tables("WaterLevel").Select("ID=" & WaterLevelID)
            ' If no WaterLevel row matches the ID, the model is solved without groundwater.
            If Rows.Length = 0 Then
                .HasWater = False
                SolveParameter.WaterLineParameter = WaterLineParameter
                Exit Sub
            End If
            Dim Level As Double = Rows(0).Item("WaterLevel") '地下水埋深
            Dim UpLevel As Double '计算上游侧地下水位
            If Rows.Length > 0 Then
                ' The upstream level adds the head to the depth; for example, a level of 3 with a
                ' head of 1.5 gives 4.5.
                UpLevel = Level + Rows(0).Item("WaterHead")
            Else
                UpLevel = Level
            End If
            .HasWater = True
            .WaterWeight = mydataset.Tables("WallCommon").Rows(0).Item("WaterWeight")

            ' The water line runs from x=0 at Level, rises to UpLevel at the largest RegionPoint
            ' x, and stays flat out to x=70.
            .FirstX0 = -70
            .FirstY0 = Level
            .WaterLineType = Easy.Slope.EsSLWaterLineType.侧面水位
            .WaterLinePoints.Clear()
            Dim pt As New Easy.Slope.EsSLWaterPoint
            pt.ID = 1
            pt.X = 0
            pt.Y = Level
            .WaterLinePoints.Add(pt)
            pt = New Easy.Slope.EsSLWaterPoint
            pt.ID = 2
            pt.X = mydataset.Tables("RegionPoint").Compute("max(x)", "")
            pt.Y = UpLevel
            .WaterLinePoints.Add(pt)
            pt = New Easy.Slope.EsSLWaterPoint
            pt.ID = 3
            pt.X = 70
            pt.Y = UpLevel
            .WaterLinePoints.Add(pt)

            SolveParameter.WaterLineParameter = WaterLineParameter
        End With

    End Sub

    ''' <summary>
    ''' The caller supplies the row and remains responsible for adding it to a table.
    ''' WriteBeltResult, by contrast, creates and adds its own rows.
    ''' </summary>
    Public Sub WriteArcResult(ByVal CombinationID As Integer, ByRef Row As DataRow, ByVal Result As Easy.Slope.EsSLSlopeArcResult)
        On Error Resume Next
        Row("CombinationID") = CombinationID
        ' The combination is encoded into the ID; for example, result 7 in combination 3 gives
        ' 30007. IDs stay distinct while result IDs are below 10000.
        Row("SlideFaceID") = Result.ID + CombinationID * 10000
        Row("SafeCoeff") = Result.Fs
        Row("SlideForce") = Result.HDL
        Row("ResistanceForce") = Result.KHL
        Row("x0") = Result.x0
        Row("y0") = Result.y0
        Row("r") = Result.r
    End Sub

    ''' <summary>
    ''' Same layout as WriteArcResult, plus the two angles and the surface type of the composite
    ''' arc-line surface.
    ''' </summary>
    Public Sub WriteArcLineResult(ByVal CombinationID As Integer, ByRef Row As DataRow, ByVal Result As Easy.Slope.EsSLSlopeArcLineResult)
        On Error Resume Next
        Row("CombinationID") = CombinationID
        Row("SlideFaceID") = Result.ID + CombinationID * 10000
        Row("SafeCoeff") = Result.Fs
        Row("SlideForce") = Result.HDL
        Row("ResistanceForce") = Result.KHL
        Row("x0") = Result.x0
        Row("y0") = Result.y0
        Row("r") = Result.r
        Row("theta1") = Result.theta1
        Row("theta2") = Result.theta2
        Row("Type") = Result.SurfaceType

    End Sub

    ''' <summary>
    ''' Stores the polygon surface as seven vertex pairs, with the same combination-keyed
    ''' SlideFaceID.
    ''' </summary>
    Public Sub WritePolygonResult(ByVal CombinationID As Integer, ByVal Row As DataRow, ByVal Result As Easy.Slope.EsSLSlopePolygonResult)
        On Error Resume Next
        Row("CombinationID") = CombinationID
        Row("SlideFaceID") = Result.ID + CombinationID * 10000
        Row("SafeCoeff") = Result.Fs
        Row("SlideForce") = Result.HDL
        Row("ResistanceForce") = Result.KHL
        Row("x1") = Result.x1
        Row("y1") = Result.y1
        Row("x2") = Result.x2
        Row("y2") = Result.y2
        Row("x3") = Result.x3
        Row("y3") = Result.y3
        Row("x4") = Result.x4
        Row("y4") = Result.y4
        Row("x5") = Result.x5
        Row("y5") = Result.y5
        Row("x6") = Result.x6
        Row("y6") = Result.y6
        Row("x7") = Result.x7
        Row("y7") = Result.y7

    End Sub

    ''' <summary>
    ''' Appends one new row per soil belt. Because the SlideFaceID formula matches the surface
    ''' writers, belts link to their slip surface row.
    ''' </summary>
    Public Sub WriteBeltResult(ByVal CombinationID As Integer, ByVal Table As DataTable, ByVal Results As List(Of Easy.Slope.EsSLSoilBeltResult))
        On Error Resume Next
        For Each Result In Results
            Dim NewRow = Table.NewRow
            NewRow("CombinationID") = CombinationID
            NewRow("SlideFaceID") = Result.ID + CombinationID * 10000
            NewRow("Belt") = Result.TT
            NewRow("SlideForce") = Result.HDL
            NewRow("ResistanceForce") = Result.KHL
            NewRow("x1") = Result.x1
            NewRow("x2") = Result.x2
            NewRow("y1") = Result.Y1
            NewRow("y2") = Result.Y2
            NewRow("y3") = Result.Y3
            NewRow("y4") = Result.Y4
            NewRow("y0") = Result.Y0
            NewRow("L") = Result.L
            NewRow("Phi") = Result.PHI
            NewRow("c") = Result.C
            NewRow("sigmaz") = Result.SZ
            NewRow("ds") = Result.Ds
            NewRow("U") = Result.U
            NewRow("Urz") = Result.SoildifyCoeff
            NewRow("w") = Result.W
            NewRow("fw") = Result.FW1
            NewRow("FWKH") = Result.FW2
            NewRow("P") = Result.Fy

            ' The row is added even if an earlier field assignment failed under Resume Next,
            ' leaving that column unset.
            Table.Rows.Add(NewRow)
        Next
    End Sub

End Class
