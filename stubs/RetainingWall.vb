' Stand-in (kind B, plain stand-in for the outside wall models of Easy.EasyTool.RetainingWallStructure): the wall
' body classes and the wall parameter holder. The double bucket's geometry queries (section outline, corner
' points, precast slabs, shell model) are plain rectangles and trapezoids of the given dimensions; its
' analysis methods do no engineering (values only where they are a copy of the inputs, else 0).
Namespace Easy.EasyTool.RetainingWallStructure

    Public Class EsTLWallConnerPoint
        Public Property DownLeftPoint As New EsTLPoint2D(0, 0, 0)
        Public Property DownRightPoint As New EsTLPoint2D(0, 0, 0)
        Public Property UpRightPoint As New EsTLPoint2D(0, 0, 0)
    End Class

    ''' <summary>An extruded 2-D polygon, used only for drawing (element type of EsTLWallArea.AddRegions).</summary>
    Public Class EsTLWallRegion_
        Public Property Ny As Integer = 1
        Public Property Stepy As Double
        Public Property z0 As Double
        Public Property Lengthz As Double
        Public Property LineWidth As Double = 1
        Public Property Lengthx As Double
        Public Property x0 As Double
        Public Property Lengthy As Double
        Public Property y0 As Double
        Public Property IsLineInXYPlane As Boolean
        Public Property IsInSideSoil As Boolean
        Public Property Points As New List(Of EsTLPoint2D)
    End Class

    ''' <summary>Base of all wall bodies: the section outline (x to the back, y = level) and its corners.</summary>
    Public Class EsTLWallArea
        Public Property AreaID As Integer
        Public Property ConnerPoint As New EsTLWallConnerPoint
        Public Property AddRegions As New List(Of EsTLWallRegion_)
        Protected Property AreaPoints As New List(Of EsTLPoint2D)
        Public Function GetDownlevel() As Double
            Return ConnerPoint.DownLeftPoint.y
        End Function
        Public Function GetFrontFootPoint() As EsTLPoint2D
            Return ConnerPoint.DownLeftPoint
        End Function
        Public Function GetAreaPoints() As List(Of EsTLPoint2D)
            Return AreaPoints
        End Function
    End Class

    ' The following wall bodies are only constructed in code that src/ never calls; the constructors take the
    ' callers' arguments and build nothing.
    Public Class EsTLBablanceWeightRetainingWall
        Inherits EsTLWallArea
        Public Sub New(Material As EsTLMaterial, FrictionCoeff As Double, UpLevel As Double, Length As Double, B1 As Double, B2 As Double, B3 As Double, B4 As Double, B5 As Double, B6 As Double, B7 As Double, B8 As Double, H1 As Double, H2 As Double, H3 As Double, H4 As Double, H5 As Double)
        End Sub
    End Class

    Public Class EsTLTrapeziformShapeRetainingWall
        Inherits EsTLWallArea
        Public Sub New(Material As EsTLMaterial, FrictionCoeff As Double, UpLevel As Double, Length As Double, B1 As Double, B2 As Double, B3 As Double, B4 As Double, B5 As Double, H1 As Double, H2 As Double)
        End Sub
    End Class

    Public Class EsTLLShapeRetainingWall
        Inherits EsTLWallArea
        Public Sub New(Material As EsTLMaterial, FrictionCoeff As Double, UpLevel As Double, Length As Double, B1 As Double, B2 As Double, B3 As Double, B4 As Double, H1 As Double, H2 As Double, H3 As Double, H4 As Double, H5 As Double, H6 As Double)
        End Sub
    End Class

    Public Class EsTLCounterfortRetainingWall
        Inherits EsTLWallArea
        Public Sub New(Material As EsTLMaterial, InWallSoil As EsTLSoil, FrictionCoeff As Double, UpLevel As Double, B2 As Double, B3 As Double, B4 As Double, B5 As Double, B6 As Double, B9 As Double, B10 As Double, B11 As Double, B12 As Double, H2 As Double, H1 As Double, H4 As Double, H5 As Double, H6 As Double, H7 As Double, B0 As Double, GBH As Double, GBL As Double, XBL As Double, NGB As Integer)
        End Sub
    End Class

    Public Class EsTLRectCaisson
        Inherits EsTLWallArea
        Public Sub New(Material As EsTLMaterial, InWallSoil As EsTLSoil, FrictionCoeff As Double, UpLevel As Double, Length As Double,
                       B2 As Double, H1 As Double, H4 As Double, B2_1 As Double, B2_2 As Double, H2_1 As Double, H2_2 As Double, H3 As Double, H3_1 As Double, H3_2 As Double, B3 As Double, B3_1 As Double, H0 As Double,
                       B4 As Double, B5 As Double, B6 As Double, B0 As Double, B1_1 As Double, B1_2 As Double,
                       B7_1 As Double, B7_2 As Double, B8_1 As Double, B8_2 As Double, B9_1 As Double, B9_2 As Double, B10_1 As Double, B10_2 As Double, B11_1 As Double, GB1 As Double, GB1_2 As Double, GBH As Double,
                       GB2 As Boolean, GB_Symmetry As Boolean, GB_StartIndex As Integer, GB_EndIndex As Integer, GCB_StartIndex As Integer)
        End Sub
    End Class

    Public Class EsTLBreastWall
        Inherits EsTLWallArea
        Public Sub New(BreastWallType As Integer, Material As EsTLMaterial, FrictionCoeff As Double, Length As Double, B1 As Double, B2 As Double, B3 As Double, B4 As Double, B5 As Double, B6 As Double)
        End Sub
    End Class

    Public Class EsTLFoundationBed
        Inherits EsTLWallArea
        Public Sub New(UpBedSoil As EsTLSoil, FrictionCoeff As Double, Length As Double, B As Double, B1 As Double, B2 As Double, H1 As Double, H3 As Double, H2 As Double, Gradient1 As Double, Gradient2 As Double, Hidder As Integer, B3 As Double)
        End Sub
    End Class

    ''' <summary>
    ''' Double-bucket breakwater body. Section: x from -DownBucketL/2 (front) to +DownBucketL/2 (back), y = level;
    ''' plan: x the same, y from -DownBucketB/2 to +DownBucketB/2. The lower bucket is a box from
    ''' DownBucketFloorLevel - DownBucketHeight up to its floor at DownBucketFloorLevel; the upper bucket is a
    ''' square frustum (side UpBucketBottomD to UPBucketTopD, height UpBucketHeight) with the wave board on its front.
    ''' </summary>
    Public Class EsTLDoubleBucket
        Inherits EsTLWallArea
        Implements EsTLWithPlaneStructure
        Public Property Length As Double
        Public Property Width As Double
        Public Property frictionCoeffcient As Double
        Public Property CohesiveCoeffcient As Double
        Public Property InWallSoil As EsTLSoil
        Public Property DownSoil As EsTLSoil
        Public Property Material As New EsTLMaterial
        Public Property IsPlaneStructure As Boolean
        Public Property IsUpSlabOnFront As Boolean
        Public Property PrebuildFloorSlabB1 As Double
        Public Property PrebuildFloorSlabB2 As Double
        Public Property PrebuildFloorSlabB3 As Double
        Public Property DownBucketFloorLevel As Double
        Public Property DownBucketWallH As Double
        Public Property DownBucketFloorH1 As Double
        Public Property DownBucketFloorH2 As Double
        Public Property DownBucketHeight As Double
        Public Property DownBucketL As Double
        Public Property DownBucketB As Double
        Public Property UpBucketBottomH1 As Double
        Public Property UpBucketBottomH2 As Double
        Public Property UpBucketBottomD As Double
        Public Property UPBucketTopD As Double
        Public Property UpBucketHeight0 As Double
        Public Property UpBucketHeight As Double
        Public Property DownBeamH As Double
        Public Property DownBeamB As Double
        Public Property DownBeamH1 As Double
        Public Property DownBeamH2 As Double
        Public Property DownBeamB1 As Double
        Public Property DownDivisionPlateH As Double
        Public Property DownDivisionPlateH1 As Double
        Public Property DownDivisionPlateH2 As Double
        Public Property DownDivisionPlateB As Double
        Public Property DownDivisionPlateD As Double
        Public Property UPSlabB As Double
        Public Property UPSlabH As Double
        Public Property WaveBreakBoardHeight As Double
        Public Property WaveBreakBoardB As Double
        Public Property UpSlabBlockB As Double
        Public Property UpSlabBlockHeight As Double
        ' No input reaches these four from src/; they stay 0 unless set.
        Public Property AirExhaustHeight As Double
        Public Property UPBucketFlangeDh1 As Double
        Public Property UPBucketFlangeDh2 As Double
        Public Property UPBucketWallH As Double
        Public Property XDirectionDividePlanes As New List(Of Double)
        Public Property YDirectionDividePlanes As New List(Of Double)
        Public Property XDirectionDivideBeams As New List(Of Double)
        Public Property YDirectionDivideBeams As New List(Of Double)

        ''' <summary>Mean of the given soils' M (inside soil and soil below), 0 without soils.</summary>
        Public ReadOnly Property SoilAverageM As Double
            Get
                Dim ms = {InWallSoil, DownSoil}.Where(Function(s) s IsNot Nothing).Select(Function(s) s.M).ToList()
                Return If(ms.Count = 0, 0, ms.Average())
            End Get
        End Property

        Private ReadOnly Property BottomLevel As Double
            Get
                Return DownBucketFloorLevel - DownBucketHeight
            End Get
        End Property

        ''' <summary>Builds the section outline (counter-clockwise from the front foot), the corner points and the drawing region.</summary>
        Public Sub ComputeAreaPoints()
            Dim l2 As Double = DownBucketL / 2, f As Double = DownBucketFloorLevel, top As Double = f + UpBucketHeight
            Dim db As Double = UpBucketBottomD / 2, dt As Double = UPBucketTopD / 2, hw As Double = WaveBreakBoardHeight
            Dim xy As New List(Of EsTLPoint2D), P = Function(x As Double, y As Double) New EsTLPoint2D(0, x, y)
            xy.AddRange({P(-l2, BottomLevel), P(l2, BottomLevel), P(l2, f), P(db, f), P(dt, top)})
            If hw > 0 Then xy.AddRange({P(-dt + WaveBreakBoardB, top), P(-dt + WaveBreakBoardB, top + hw), P(-dt, top + hw)})
            xy.AddRange({P(-dt, top), P(-db, f), P(-l2, f)})
            AreaPoints = New List(Of EsTLPoint2D)
            For Each q In xy
                If AreaPoints.Count = 0 OrElse Math.Abs(AreaPoints.Last.x - q.x) + Math.Abs(AreaPoints.Last.y - q.y) > 0.000000001 Then AreaPoints.Add(q)
            Next
            ConnerPoint = New EsTLWallConnerPoint With {.DownLeftPoint = New EsTLPoint2D(0, -l2, BottomLevel), .DownRightPoint = New EsTLPoint2D(0, l2, BottomLevel), .UpRightPoint = New EsTLPoint2D(0, dt, top)}
            AddRegions = New List(Of EsTLWallRegion_) From {New EsTLWallRegion_ With {.Lengthy = DownBucketB, .y0 = -DownBucketB / 2, .Points = AreaPoints}}
        End Sub

        ''' <summary>Plan area of the lower bucket (DownBucketL x DownBucketB) and its width DownBucketL.</summary>
        Public Sub GetDownArea(ByRef Area As Double, ByRef Width As Double)
            Area = DownBucketL * DownBucketB : Width = DownBucketL
        End Sub

        Public Function GetSectionOutline() As List(Of EsTLPoint2D)
            Return AreaPoints.Select(Function(p) New EsTLPoint2D(0, p.x, p.y)).ToList()
        End Function

        ''' <summary>
        ''' Floor cells between the outer wall and the divide lines, each shrunk by PrebuildFloorSlabB1 at the walls,
        ''' by half of B2 at divide planes and by half of B3 at divide beams; the whole floor when no cell remains.
        ''' IsAll has no effect in this stand-in.
        ''' </summary>
        Public Function GetPrebulidingSlabs(IsAll As Boolean) As List(Of EsTLSlab)
            Dim l2 As Double = DownBucketL / 2, b2 As Double = DownBucketB / 2
            Dim xs = GridLines(l2, YDirectionDividePlanes, YDirectionDivideBeams), ys = GridLines(b2, XDirectionDividePlanes, XDirectionDivideBeams)
            Dim res As New List(Of EsTLSlab)
            For i = 0 To xs.Count - 2
                For j = 0 To ys.Count - 2
                    Dim xa As Double = xs(i)(0) + xs(i)(1), xb As Double = xs(i + 1)(0) - xs(i + 1)(1)
                    Dim ya As Double = ys(j)(0) + ys(j)(1), yb As Double = ys(j + 1)(0) - ys(j + 1)(1)
                    If xb > xa AndAlso yb > ya Then res.Add(Rect(xa, ya, xb, yb))
                Next
            Next
            If res.Count = 0 Then res.Add(Rect(-l2, -b2, l2, b2))
            Return res
        End Function

        ''' <summary>Sorted (position, half-width kept clear) pairs: the two walls and the divide lines strictly inside.</summary>
        Private Function GridLines(h As Double, Planes As List(Of Double), Beams As List(Of Double)) As List(Of Double())
            Dim res As New List(Of Double()) From {New Double() {-h, PrebuildFloorSlabB1}, New Double() {h, PrebuildFloorSlabB1}}
            res.AddRange(Planes.Where(Function(v) Math.Abs(v) < h).Select(Function(v) New Double() {v, PrebuildFloorSlabB2 / 2}))
            res.AddRange(Beams.Where(Function(v) Math.Abs(v) < h).Select(Function(v) New Double() {v, PrebuildFloorSlabB3 / 2}))
            Return res.OrderBy(Function(v) v(0)).ToList()
        End Function

        Private Shared Function Rect(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As EsTLSlab
            Dim s As New EsTLSlab
            s.Points.AddRange({New EsTLPoint2D(0, x1, y1), New EsTLPoint2D(0, x2, y1), New EsTLPoint2D(0, x2, y2), New EsTLPoint2D(0, x1, y2)})
            Return s
        End Function

        ''' <summary>
        ''' Shell model from the dimensions. AreaIDs follow the face-section IDs of src/Compute.vb: 1 lower side walls,
        ''' 2 divide planes at x = const, 3 divide planes at y = const, 4 lower floor, 7 upper bucket walls,
        ''' 12 wave board. Divide beams become beams under the floor, each its own group numbered 1.. in the order handed
        ''' (x-direction first), as src/ numbers the beam groups. Edges at the bucket foot get support 10 and release 1
        ''' (the bottom support and release that src/ defines); edges shared by plates get LineProperty 100.
        ''' </summary>
        Public Function GetPlane() As EsTLPlaneStructure Implements EsTLWithPlaneStructure.GetPlane
            Dim ps As New EsTLPlaneStructure With {.Material = If(Material, New EsTLMaterial)}
            Dim l2 As Double = DownBucketL / 2, b2 As Double = DownBucketB / 2, f As Double = DownBucketFloorLevel, bot As Double = BottomLevel
            Dim db As Double = UpBucketBottomD / 2, dt As Double = UPBucketTopD / 2, top As Double = f + UpBucketHeight
            Dim ux = {-1, 1, 1, -1}, uy = {-1, -1, 1, 1}
            Dim P = Function(x As Double, y As Double, z As Double) New EsTLPoint(0, x, y, z)
            For i = 0 To 3
                Dim k As Integer = (i + 1) Mod 4
                ps.AddPlate(1, "下桶侧板", DownBucketWallH, P(ux(i) * l2, uy(i) * b2, bot), P(ux(k) * l2, uy(k) * b2, bot), P(ux(k) * l2, uy(k) * b2, f), P(ux(i) * l2, uy(i) * b2, f))
            Next
            ps.AddPlate(4, "下桶顶板", DownBucketFloorH1 + DownBucketFloorH2, P(-l2, b2, f), P(-l2, -b2, f), P(l2, -b2, f), P(l2, b2, f))
            For Each v In YDirectionDividePlanes.Where(Function(x) Math.Abs(x) < l2)
                ps.AddPlate(2, "下桶纵向隔板", DownDivisionPlateH, P(v, -b2, bot), P(v, b2, bot), P(v, b2, f), P(v, -b2, f))
            Next
            For Each v In XDirectionDividePlanes.Where(Function(y) Math.Abs(y) < b2)
                ps.AddPlate(3, "下桶横向隔板", DownDivisionPlateH, P(-l2, v, bot), P(l2, v, bot), P(l2, v, f), P(-l2, v, f))
            Next
            If UpBucketHeight > 0 AndAlso db > 0 Then
                For i = 0 To 3
                    Dim k As Integer = (i + 1) Mod 4
                    ps.AddPlate(7, "上桶侧板", UPBucketWallH, P(ux(i) * db, uy(i) * db, f), P(ux(k) * db, uy(k) * db, f), P(ux(k) * dt, uy(k) * dt, top), P(ux(i) * dt, uy(i) * dt, top))
                Next
            End If
            If WaveBreakBoardHeight > 0 AndAlso dt > 0 Then ps.AddPlate(12, "挡浪板", WaveBreakBoardB, P(-dt, -dt, top), P(-dt, dt, top), P(-dt, dt, top + WaveBreakBoardHeight), P(-dt, -dt, top + WaveBreakBoardHeight))
            For Each v In XDirectionDivideBeams.Where(Function(y) Math.Abs(y) < b2)
                ps.AddBeam(ps.Beams.Count + 1, -l2, v, f, l2, v, f)
            Next
            For Each v In YDirectionDivideBeams.Where(Function(x) Math.Abs(x) < l2)
                ps.AddBeam(ps.Beams.Count + 1, v, -b2, f, v, b2, f)
            Next
            For Each e In ps.Bounds.Where(Function(b) Math.Abs(b.P1.z - bot) < 0.000001 AndAlso Math.Abs(b.P2.z - bot) < 0.000001)
                e.SupportID = 10 : e.ReleaseID = 1
            Next
            Return ps
        End Function

        ''' <summary>Plain stand-in for the floating check: copies the freeboard and gives the plan rectangle's second moments; the rest 0.</summary>
        Public Function GetSwimStableResult(FreeBoardH As Double, PermitStableHeight As Double, LeaveDH As Double, Theta As Double, WaveH As Double) As EsTLSwimmingResult
            Return New EsTLSwimmingResult With {.FreeBoardH = FreeBoardH, .Ix = DownBucketL * DownBucketB ^ 3 / 12, .Iy = DownBucketB * DownBucketL ^ 3 / 12}
        End Function

        ''' <summary>Plain stand-in for the sinking analysis: one row per soil layer, L = depth of its bottom below the first layer's top, forces 0.</summary>
        Public Function GetInsertForceResult(WaterLevel As Double, SoilLayers As List(Of EsTLSoilLayer)) As List(Of EsTLInsertForce)
            If SoilLayers Is Nothing OrElse SoilLayers.Count = 0 Then Return New List(Of EsTLInsertForce)
            Return SoilLayers.Select(Function(l) New EsTLInsertForce With {.L = SoilLayers(0).UpLevel - l.DownLevel}).ToList()
        End Function
    End Class

    Public Class EsTLWallBottom
        Public Property B1 As Double
        Public Property B2 As Double
        Public Property H As Double
        Public Property Soils As New List(Of EsTLSoilLayer)
    End Class

    Public Class EsTLWallFront
        Public Property GroundLevel As Double
        Public Property GrounGradient As Double
        Public Property FoundationBedTopLevel As Double
        Public Property SuppressionLayerL1 As Double
        Public Property SuppressionLayerL2 As Double
        Public Property SuppressionLayerH As Double
        Public Property WithSuppressionLayer As Boolean
        Public Property SoilLayers As New List(Of EsTLSoilLayer)
    End Class

    Public Class EsTLWallBack
        Public Property WithGradientGround As Boolean
        Public Property WithPrism As Boolean
        Public Property InputSoilLayer As Boolean
        Public Property DH As Double
        Public Property L1 As Double
        Public Property L2 As Double
        Public Property UpLevel As Double
        Public Property DownLevel As Double
        Public Property PrismUpLevel As Double
        Public Property PrismL As Double
        Public Property PrismGradient As Double
        Public Property DigSlopeGradient As Double
        Public Property FillSoil As New EsTLSoil
        Public Property PrismSoil As New EsTLSoil
        Public Property SoilLayers As New List(Of EsTLSoilLayer)
        ''' <summary>The layers as given.</summary>
        Public Function GetSoillayers() As List(Of EsTLSoilLayer)
            Return SoilLayers
        End Function
    End Class

    Public Class EsTLWallBackLineForSolveSoil
        Public Property Line As New EsTLLine2D(0, 0, 0, 0)
        Public Property IsWallBack As Boolean
    End Class

    Public Class EsTLWallBackSoil
        Public Property x1 As Double
        Public Property x2 As Double
        Public Property x3 As Double
        Public Property x4 As Double
        Public Property y1 As Double
        Public Property y2 As Double
        Public Property y3 As Double
        Public Property y4 As Double
    End Class

    ''' <summary>The wall model handed to every solver.</summary>
    Public Class EsTLWallParamter
        Public Property StructureType As Integer
        Public Property Length As Double
        Public Property BackOverTurnX0 As Double
        Public Property FrontOverTurnX0 As Double
        Public Property AverageWaterLevel As Double
        Public Property IsPlaneOnTop As Boolean
        Public Property WallAreas As New List(Of EsTLWallArea)
        Public Property WallBack As New EsTLWallBack
        Public Property WallFront As New EsTLWallFront
        Public Property WallBottom As New EsTLWallBottom
        Public Property Piles As New List(Of EsTLPile)
        Public Property WallBackSoils As New List(Of EsTLWallBackSoil)
        Public Property WallBackPoints As New List(Of EsTLPoint2D)
        Public Property WallBackLines As New List(Of EsTLWallBackLineForSolveSoil)

        ''' <summary>
        ''' Back face = the last area's outline from its down-right to its up-right corner; one wall-back line per
        ''' segment; one soil band above each segment that steps inwards, up to the back fill level.
        ''' </summary>
        Public Sub ComputeBackPoints()
            WallBackPoints.Clear() : WallBackLines.Clear() : WallBackSoils.Clear()
            If WallAreas.Count = 0 Then Return
            Dim a = WallAreas(WallAreas.Count - 1), pts = a.GetAreaPoints()
            Dim same = Function(p As EsTLPoint2D, q As EsTLPoint2D) Math.Abs(p.x - q.x) + Math.Abs(p.y - q.y) < 0.000001
            Dim i0 As Integer = pts.FindIndex(Function(p) same(p, a.ConnerPoint.DownRightPoint)), i1 As Integer = pts.FindIndex(Function(p) same(p, a.ConnerPoint.UpRightPoint))
            If i0 < 0 OrElse i1 < i0 Then
                WallBackPoints.AddRange({a.ConnerPoint.DownRightPoint, a.ConnerPoint.UpRightPoint})
            Else
                WallBackPoints.AddRange(pts.GetRange(i0, i1 - i0 + 1))
            End If
            For i = 0 To WallBackPoints.Count - 2
                Dim p = WallBackPoints(i), q = WallBackPoints(i + 1)
                WallBackLines.Add(New EsTLWallBackLineForSolveSoil With {.Line = New EsTLLine2D(p.x, p.y, q.x, q.y), .IsWallBack = True})
                If q.x < p.x AndAlso WallBack.UpLevel > Math.Max(p.y, q.y) Then
                    WallBackSoils.Add(New EsTLWallBackSoil With {.x1 = q.x, .y1 = q.y, .x2 = p.x, .y2 = p.y, .x3 = q.x, .y3 = WallBack.UpLevel, .x4 = p.x, .y4 = WallBack.UpLevel})
                End If
            Next
        End Sub

        ''' <summary>Embedded length of each pile = top level - tip level.</summary>
        Public Sub ComputePileEmbedDepth()
            For Each p In Piles
                p.EmbedDepth = p.PileTopLevel - p.PileTipLevel
            Next
        End Sub

        ''' <summary>Down-left corner of the first area, down-right and up-right corners of the last one.</summary>
        Public Function GetConnerPoint() As EsTLWallConnerPoint
            If WallAreas.Count = 0 Then Return New EsTLWallConnerPoint
            Dim last = WallAreas(WallAreas.Count - 1).ConnerPoint
            Return New EsTLWallConnerPoint With {.DownLeftPoint = WallAreas(0).ConnerPoint.DownLeftPoint, .DownRightPoint = last.DownRightPoint, .UpRightPoint = last.UpRightPoint}
        End Function

        Public Function GetDownlevel() As Double
            Return If(WallAreas.Count = 0, 0, WallAreas.Min(Function(a) a.GetDownlevel()))
        End Function

        Public Function GetDownWidth() As Double
            Dim c = GetConnerPoint()
            Return c.DownRightPoint.x - c.DownLeftPoint.x
        End Function
    End Class

End Namespace
