' Stand-in for the outside slope-stability framework (namespace Easy.Slope).
' Working replacement (kind A): EsSLSolver.GetAreaByDxfFile and EsSLArea.GetPointString, which read the
' soil areas, nodes and ground line from a DXF file.
' Plain stand-in (kind B, for an outside engine): EsSLSolver.GetResult. It does no slip-surface search;
' it returns one surface result shaped by the inputs, reports progress and honours cancellation.
' Everything else is a plain data holder. Type names ending in "_" are invented (src/ never spells them).
Imports System.Globalization

Namespace Easy.Slope

    ' 圆弧 and ArcSurface, 复合圆线滑面 and CompoundArcSurface are the same surface; the arc is the default (0).
    Public Enum EsSLSlidingSurfaceType
        圆弧 = 0
        ArcSurface = 0
        复合圆线滑面 = 1
        CompoundArcSurface = 1
    End Enum

    Public Enum EsSLLoadType
        SLSingle
    End Enum

    Public Enum EsSLSlopeCode
        爆破土石方工程技术规范
    End Enum

    Public Enum EsSLSoilParameterType
        能力极限状态算法
    End Enum

    Public Enum EsSLSolveMethod
        折线条分法
        圆弧条分法
        复合条分法
    End Enum

    Public Enum EsSLWaterLineType
        侧面水位
    End Enum

    Public Class EsSLAreaPoint
        Public Property ID As Integer
        Public Property x As Double
        Public Property y As Double
    End Class

    Public Class EsSLArea
        Public Property ID As Integer
        Public Property Points As New List(Of Integer)
        Public Property SoilID As Integer
        Public Property IsOld As Integer
        Public Property x0 As Double
        Public Property y0 As Double

        ' The outline as comma-separated node IDs ("1,5,6,2"), the format of the SlopeArea "Area" column.
        Public Function GetPointString() As String
            Return String.Join(",", Points)
        End Function
    End Class

    Public Class EsSLSoil
        Public Property ID As Integer
        Public Property Name As String
        Public Property BHZD As Double
        Public Property ZD As Double
        Public Property PHI As Double
        Public Property SXPHI As Double
        Public Property C As Double
        Public Property SXC As Double
    End Class

    Public Class EsSLWaterPoint
        Public Property ID As Integer
        Public Property X As Double
        Public Property Y As Double
    End Class

    Public Class EsSLSlopeConcentrateLoad
        Public Property Coeff As Double
        Public Property F As Double
        Public Property LoadType As EsSLLoadType
        Public Property Theta As Double
        Public Property x As Double
        Public Property y As Double
    End Class

    Public Class EsSLSlopeVerticalUniformLoad
        Public Property Coeff As Double
        Public Property LoadType As EsSLLoadType
        Public Property x1 As Double
        Public Property x2 As Double
        Public Property qv1 As Double
        Public Property qv2 As Double
    End Class

    Public Class EsSLSurfacesSearchParameter
        Public Property IsAutoSearch As Boolean
        Public Property IsLockPoint As Boolean
        Public Property LockPointX0 As Double
        Public Property LockPointY0 As Double
        Public Property SoilBeltWidth As Double
    End Class

    Public Class EsSLSurfacesSearchArcParameter
        Inherits EsSLSurfacesSearchParameter
        Public Property SearchDr As Double
        Public Property SearchDCircleCenter As Double
    End Class

    Public Class EsSLSurfacesSearchArcLineParameter
        Inherits EsSLSurfacesSearchArcParameter
        Public Property SearchDtheta As Double
    End Class

    Public Class EsSLEarthQuakeParameter_
        Public Property IsEarthQuake As Boolean
        Public Property LD As Double
        Public Property C As Double
        Public Property KH As Double
    End Class

    Public Class EsSLBaseParameter_
        Public Property IsSoilSolidifying As Boolean
        Public Property SlopeCode As EsSLSlopeCode
        Public Property ImportancyCoeff As Double
        Public Property SolveMethod As EsSLSolveMethod
        Public Property EarthQuakeParameter As New EsSLEarthQuakeParameter_
        Public Property SoilParameterType As EsSLSoilParameterType
    End Class

    Public Class EsSLSoilParameter_
        Public Property Soils As New List(Of EsSLSoil)
    End Class

    Public Class EsSLRegionParameter_
        Public Property Points As New List(Of EsSLAreaPoint)
        Public Property SlopPoints As New List(Of Integer)
        Public Property Areas As New List(Of EsSLArea)
    End Class

    Public Class EsSLControlParameter_
        Public Property SurfaceType As EsSLSlidingSurfaceType
        Public Property SearchParameter As EsSLSurfacesSearchParameter = New EsSLSurfacesSearchArcParameter
    End Class

    Public Class EsSLLoadParameter_
        Public Property ConcentrateLoads As New List(Of EsSLSlopeConcentrateLoad)
        Public Property SlopeHorizontalUniformLoads As New List(Of Object)
        Public Property VerticalUniformLoads As New List(Of EsSLSlopeVerticalUniformLoad)
    End Class

    Public Class EsSLWaterLineParameter_
        Public Property HasWater As Boolean
        Public Property WaterWeight As Double
        Public Property FirstX0 As Double
        Public Property FirstY0 As Double
        Public Property WaterLineType As EsSLWaterLineType
        Public Property WaterLinePoints As New List(Of EsSLWaterPoint)
    End Class

    Public Class EsSLSlopSolveParameter
        Public Property BaseParameter As New EsSLBaseParameter_
        Public Property SoilParameter As New EsSLSoilParameter_
        Public Property RegionParameter As New EsSLRegionParameter_
        Public Property ControlParameter As New EsSLControlParameter_
        Public Property LoadParameter As New EsSLLoadParameter_
        Public Property WaterLineParameter As New EsSLWaterLineParameter_
    End Class

    Public Class EsSLSoilBeltResult
        Public Property ID As Integer
        Public Property TT As Integer
        Public Property HDL As Double
        Public Property KHL As Double
        Public Property x1 As Double
        Public Property x2 As Double
        Public Property Y0 As Double
        Public Property Y1 As Double
        Public Property Y2 As Double
        Public Property Y3 As Double
        Public Property Y4 As Double
        Public Property L As Double
        Public Property PHI As Double
        Public Property C As Double
        Public Property SZ As Double
        Public Property Ds As Double
        Public Property U As Double
        Public Property SoildifyCoeff As Double
        Public Property W As Double
        Public Property FW1 As Double
        Public Property FW2 As Double
        Public Property Fy As Double
    End Class

    Public Class EsSLSurfaceResult_
        Public Property ID As Integer
        Public Property Fs As Double
        Public Property HDL As Double
        Public Property KHL As Double
        Public Property Belts As New List(Of EsSLSoilBeltResult)
    End Class

    Public Class EsSLSlopeArcResult
        Inherits EsSLSurfaceResult_
        Public Property x0 As Double
        Public Property y0 As Double
        Public Property r As Double
    End Class

    Public Class EsSLSlopeArcLineResult
        Inherits EsSLSlopeArcResult
        Public Property theta1 As Double
        Public Property theta2 As Double
        ' Goes into a String column, so it holds the surface type as its number.
        Public Property SurfaceType As Integer
    End Class

    Public Class EsSLSlopePolygonResult
        Inherits EsSLSurfaceResult_
        Public Property x1 As Double
        Public Property y1 As Double
        Public Property x2 As Double
        Public Property y2 As Double
        Public Property x3 As Double
        Public Property y3 As Double
        Public Property x4 As Double
        Public Property y4 As Double
        Public Property x5 As Double
        Public Property y5 As Double
        Public Property x6 As Double
        Public Property y6 As Double
        Public Property x7 As Double
        Public Property y7 As Double
    End Class

    Public Class EsSLSlopeSolveResult
        Public Property SurfaceResults As New List(Of EsSLSurfaceResult_)
        Public Property SurfaceType As EsSLSlidingSurfaceType
    End Class

    Public Class EsSLSolver
        Public Property worker As System.ComponentModel.BackgroundWorker
        Public Property e As System.ComponentModel.DoWorkEventArgs

        ' Plain stand-in: no slip-surface search. When the region has areas it returns one surface result of the
        ' requested type, cut into vertical slices of the given belt width across the region's x extent. A slice
        ' carries its x1/x2 and the ground-line heights Y3/Y4 there; every force, factor and the circle are 0.
        ' Progress goes to the worker after each slice with the safety factor (0) as UserState.
        Public Sub GetResult(Parameter As EsSLSlopSolveParameter, Result As EsSLSlopeSolveResult)
            Dim surfaceType = Parameter.ControlParameter.SurfaceType
            Result.SurfaceType = surfaceType
            Result.SurfaceResults.Clear()
            Dim region = Parameter.RegionParameter
            If region.Areas.Count = 0 OrElse region.Points.Count = 0 Then Return
            Dim surface As EsSLSurfaceResult_
            If surfaceType = EsSLSlidingSurfaceType.CompoundArcSurface Then
                surface = New EsSLSlopeArcLineResult With {.SurfaceType = surfaceType}
            Else
                surface = New EsSLSlopeArcResult
            End If
            surface.ID = 1
            Result.SurfaceResults.Add(surface)
            Dim minX = region.Points.Min(Function(p) p.x), maxX = region.Points.Max(Function(p) p.x)
            Dim width = Parameter.ControlParameter.SearchParameter.SoilBeltWidth
            Dim n = If(width > 0 AndAlso maxX > minX, Math.Max(1, CInt(Math.Ceiling((maxX - minX) / width - 0.000001))), 1)
            If n = 1 Then width = maxX - minX
            For k = 1 To n
                If worker IsNot Nothing AndAlso worker.CancellationPending Then
                    If e IsNot Nothing Then e.Cancel = True
                    Return
                End If
                Dim belt As New EsSLSoilBeltResult With {.ID = surface.ID, .TT = k}
                belt.x1 = minX + (k - 1) * width
                belt.x2 = Math.Min(minX + k * width, maxX)
                belt.Y3 = GroundY(region, belt.x1)
                belt.Y4 = GroundY(region, belt.x2)
                surface.Belts.Add(belt)
                If worker IsNot Nothing AndAlso worker.WorkerReportsProgress Then worker.ReportProgress(k * 100 \ n, surface.Fs)
            Next
        End Sub

        ' Height of the ground line (SlopPoints) at x, by linear interpolation; level beyond its ends.
        Private Shared Function GroundY(region As EsSLRegionParameter_, x As Double) As Double
            Dim pts = region.SlopPoints.Select(Function(id) region.Points.FirstOrDefault(Function(p) p.ID = id)).Where(Function(p) p IsNot Nothing).OrderBy(Function(p) p.x).ToList()
            If pts.Count = 0 Then Return 0
            If x <= pts(0).x Then Return pts(0).y
            For i = 1 To pts.Count - 1
                If x <= pts(i).x Then Return pts(i - 1).y + (pts(i).y - pts(i - 1).y) * (x - pts(i - 1).x) / (pts(i).x - pts(i - 1).x)
            Next
            Return pts(pts.Count - 1).y
        End Function

        ' Working replacement: reads the LWPOLYLINE entities of an ASCII DXF file. Every closed polyline becomes an
        ' area (IDs 1.., its centroid in x0/y0), the vertices become points (one per distinct position, IDs 1..),
        ' and the first open polyline is the ground line (SlopPoints).
        Public Shared Function GetAreaByDxfFile(FileName As String) As EsSLRegionParameter_
            Dim lines = System.IO.File.ReadAllLines(FileName)
            Dim polys As New List(Of DxfPolyline)
            Dim poly As DxfPolyline = Nothing
            Dim section = "", lastEntity = ""
            For i = 0 To lines.Length - 2 Step 2
                Dim code = Integer.Parse(lines(i).Trim(), CultureInfo.InvariantCulture)
                Dim value = lines(i + 1).Trim()
                If code = 0 Then
                    If poly IsNot Nothing Then polys.Add(poly)
                    poly = If(value = "LWPOLYLINE" AndAlso section = "ENTITIES", New DxfPolyline, Nothing)
                    lastEntity = value
                ElseIf code = 2 AndAlso lastEntity = "SECTION" Then
                    section = value
                ElseIf poly IsNot Nothing Then
                    Select Case code
                        Case 70 : poly.Closed = (Integer.Parse(value, CultureInfo.InvariantCulture) And 1) = 1
                        Case 10 : poly.X.Add(Double.Parse(value, CultureInfo.InvariantCulture))
                        Case 20 : poly.Y.Add(Double.Parse(value, CultureInfo.InvariantCulture))
                    End Select
                End If
            Next
            If poly IsNot Nothing Then polys.Add(poly)

            Dim region As New EsSLRegionParameter_
            For Each p In polys
                Dim ids As New List(Of Integer)
                For j = 0 To Math.Min(p.X.Count, p.Y.Count) - 1
                    ids.Add(PointID(region, p.X(j), p.Y(j)))
                Next
                If p.Closed Then
                    ' SoilID 1 is the SlopeArea table's default soil; the DXF carries none.
                    Dim area As New EsSLArea With {.ID = region.Areas.Count + 1, .SoilID = 1}
                    area.Points.AddRange(ids)
                    Centroid(p, area)
                    region.Areas.Add(area)
                ElseIf region.SlopPoints.Count = 0 Then
                    region.SlopPoints.AddRange(ids)
                End If
            Next
            Return region
        End Function

        Private Shared Function PointID(region As EsSLRegionParameter_, x As Double, y As Double) As Integer
            For Each p In region.Points
                If Math.Abs(p.x - x) < 0.000001 AndAlso Math.Abs(p.y - y) < 0.000001 Then Return p.ID
            Next
            Dim pt As New EsSLAreaPoint With {.ID = region.Points.Count + 1, .x = x, .y = y}
            region.Points.Add(pt)
            Return pt.ID
        End Function

        ' Polygon centroid (shoelace); the vertex mean when the polygon has no area.
        Private Shared Sub Centroid(p As DxfPolyline, area As EsSLArea)
            Dim n = Math.Min(p.X.Count, p.Y.Count)
            If n = 0 Then Return
            Dim a, cx, cy As Double
            For j = 0 To n - 1
                Dim k = (j + 1) Mod n
                Dim cross = p.X(j) * p.Y(k) - p.X(k) * p.Y(j)
                a += cross
                cx += (p.X(j) + p.X(k)) * cross
                cy += (p.Y(j) + p.Y(k)) * cross
            Next
            If Math.Abs(a) < 0.000000001 Then
                area.x0 = p.X.Take(n).Average()
                area.y0 = p.Y.Take(n).Average()
            Else
                area.x0 = cx / (3 * a)
                area.y0 = cy / (3 * a)
            End If
        End Sub

        Private Class DxfPolyline
            Public Property Closed As Boolean
            Public Property X As New List(Of Double)
            Public Property Y As New List(Of Double)
        End Class
    End Class

End Namespace
