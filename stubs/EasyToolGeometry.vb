' Working replacement (kind A): the geometry helpers of Easy.EasyTool (points, vectors, lines, local plane
' frames, polygon area/centroid/clipping/intersection, slab polygons and the shell-model container with its
' edge and vertex queries). Real math, written from how src/ calls them.
Namespace Easy.EasyTool

    Public Class EsTLPoint
        Public Property ID As Integer
        Public Property x As Double
        Public Property y As Double
        Public Property z As Double
        Public Sub New()
        End Sub
        Public Sub New(ID As Integer, x As Double, y As Double, z As Double)
            Me.ID = ID : Me.x = x : Me.y = y : Me.z = z
        End Sub
    End Class

    Public Class EsTLPoint2D
        Public Property ID As Integer
        Public Property x As Double
        Public Property y As Double
        Public Sub New(ID As Integer, x As Double, y As Double)
            Me.ID = ID : Me.x = x : Me.y = y
        End Sub
    End Class

    ''' <summary>Vector (type of EsTLAxis.Vx/Vy/Vz and of EsTLLine2D.GetVector).</summary>
    Public Class EsTLVector_
        Public Property Vx As Double
        Public Property Vy As Double
        Public Property Vz As Double
        Public Sub New()
        End Sub
        Public Sub New(Vx As Double, Vy As Double, Vz As Double)
            Me.Vx = Vx : Me.Vy = Vy : Me.Vz = Vz
        End Sub
        ''' <summary>Scales the vector to unit length (a zero vector stays zero).</summary>
        Public Sub NormalVector()
            Dim l As Double = Math.Sqrt(Vx * Vx + Vy * Vy + Vz * Vz)
            If l > 0 Then Vx /= l : Vy /= l : Vz /= l
        End Sub
    End Class

    Public Class EsTLLine2D
        Public Property P1 As EsTLPoint2D
        Public Property P2 As EsTLPoint2D
        Public Sub New(x1 As Double, y1 As Double, x2 As Double, y2 As Double)
            P1 = New EsTLPoint2D(0, x1, y1) : P2 = New EsTLPoint2D(0, x2, y2)
        End Sub
        Public Function GetLength() As Double
            Return Math.Sqrt((P2.x - P1.x) ^ 2 + (P2.y - P1.y) ^ 2)
        End Function
        ''' <summary>Direction P1 to P2, not normalised.</summary>
        Public Function GetVector() As EsTLVector_
            Return New EsTLVector_(P2.x - P1.x, P2.y - P1.y, 0)
        End Function
    End Class

    ''' <summary>Local plane frame: global = BasePoint + u*Vx + v*Vy (Vx, Vy, Vz orthonormal).</summary>
    Public Class EsTLAxis
        Public Property BasePoint As New EsTLPoint
        Public Property Vx As New EsTLVector_
        Public Property Vy As New EsTLVector_
        Public Property Vz As New EsTLVector_
        ''' <summary>Projects a global point onto the plane: u along Vx, v along Vy.</summary>
        Public Sub GetLocalCoordinate(x As Double, y As Double, z As Double, ByRef u As Double, ByRef v As Double)
            Dim dx As Double = x - BasePoint.x, dy As Double = y - BasePoint.y, dz As Double = z - BasePoint.z
            u = dx * Vx.Vx + dy * Vx.Vy + dz * Vx.Vz
            v = dx * Vy.Vx + dy * Vy.Vy + dz * Vy.Vz
        End Sub
        Public Sub GetGlobleCoordinate(u As Double, v As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double)
            x = BasePoint.x + u * Vx.Vx + v * Vy.Vx
            y = BasePoint.y + u * Vx.Vy + v * Vy.Vy
            z = BasePoint.z + u * Vx.Vz + v * Vy.Vz
        End Sub
    End Class

    Public NotInheritable Class EsTLGeometry
        Private Shared Eps As Double = 0.000000001
        ''' <summary>Resets the shared tolerance.</summary>
        Public Shared Sub SetDefaultvalue()
            Eps = 0.000000001
        End Sub
        ''' <summary>Polygon area (absolute value, either winding); x0, y0 receive the centroid.</summary>
        Public Shared Function ComputeArea(Points As List(Of EsTLPoint2D), ByRef x0 As Double, ByRef y0 As Double) As Double
            Dim a As Double = 0, sx As Double = 0, sy As Double = 0
            For i = 0 To Points.Count - 1
                Dim p = Points(i), q = Points((i + 1) Mod Points.Count)
                Dim c As Double = p.x * q.y - q.x * p.y
                a += c : sx += (p.x + q.x) * c : sy += (p.y + q.y) * c
            Next
            If Math.Abs(a) > Eps Then
                x0 = sx / (3 * a) : y0 = sy / (3 * a)
            ElseIf Points.Count > 0 Then
                x0 = Points.Average(Function(p) p.x) : y0 = Points.Average(Function(p) p.y)
            End If
            Return Math.Abs(a) / 2
        End Function
        ''' <summary>
        ''' Clips the closed polygon Points by the directed line (x1,y1)-(x2,y2) and writes the part on its left
        ''' side (including the line) into NewPoints, adding the crossing points.
        ''' </summary>
        Public Shared Sub Divide_Node_By_Line_And_Create(Points As List(Of EsTLPoint2D), NewPoints As List(Of EsTLPoint2D), x1 As Double, y1 As Double, x2 As Double, y2 As Double)
            NewPoints.Clear()
            Dim side = Function(p As EsTLPoint2D) (x2 - x1) * (p.y - y1) - (y2 - y1) * (p.x - x1)
            For i = 0 To Points.Count - 1
                Dim p = Points(i), q = Points((i + 1) Mod Points.Count)
                Dim sp As Double = side(p), sq As Double = side(q)
                If sp >= -Eps Then NewPoints.Add(New EsTLPoint2D(0, p.x, p.y))
                If (sp > Eps AndAlso sq < -Eps) OrElse (sp < -Eps AndAlso sq > Eps) Then
                    Dim t As Double = sp / (sp - sq)
                    NewPoints.Add(New EsTLPoint2D(0, p.x + t * (q.x - p.x), p.y + t * (q.y - p.y)))
                End If
            Next
        End Sub
        ''' <summary>
        ''' Intersection of the lines through 1-2 and 3-4 (written to CrossX, CrossY unless parallel); True when
        ''' it lies on both segments within Eps.
        ''' </summary>
        Public Shared Function Is_Two_Line_Cross(x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double, x4 As Double, y4 As Double, ByRef CrossX As Double, ByRef CrossY As Double, Eps As Double) As Boolean
            Dim d As Double = (x2 - x1) * (y4 - y3) - (y2 - y1) * (x4 - x3)
            If Math.Abs(d) <= Eps * Eps Then Return False
            Dim t As Double = ((x3 - x1) * (y4 - y3) - (y3 - y1) * (x4 - x3)) / d
            Dim s As Double = ((x3 - x1) * (y2 - y1) - (y3 - y1) * (x2 - x1)) / d
            CrossX = x1 + t * (x2 - x1) : CrossY = y1 + t * (y2 - y1)
            Dim l12 As Double = Math.Max(Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2), Eps), l34 As Double = Math.Max(Math.Sqrt((x4 - x3) ^ 2 + (y4 - y3) ^ 2), Eps)
            Return t >= -Eps / l12 AndAlso t <= 1 + Eps / l12 AndAlso s >= -Eps / l34 AndAlso s <= 1 + Eps / l34
        End Function
    End Class

    ''' <summary>Precast slab: a closed polygon in the floor plan.</summary>
    Public Class EsTLSlab
        Public Property Points As New List(Of EsTLPoint2D)
        Public Function GetArea() As Double
            Return EsTLGeometry.ComputeArea(Points, 0, 0)
        End Function
        Public Function GetCircumference() As Double
            Dim s As Double = 0
            For i = 0 To Points.Count - 1
                Dim p = Points(i), q = Points((i + 1) Mod Points.Count)
                s += Math.Sqrt((q.x - p.x) ^ 2 + (q.y - p.y) ^ 2)
            Next
            Return s
        End Function
        ''' <summary>Second moments about the centroidal x and y axes, product moment and principal-axis angle (rad).</summary>
        Public Sub GetInertiaMoment(ByRef Ix0 As Double, ByRef Iy0 As Double, ByRef Ixy0 As Double, ByRef Theta As Double)
            Dim a As Double = 0, ix As Double = 0, iy As Double = 0, ixy As Double = 0, xc As Double, yc As Double
            EsTLGeometry.ComputeArea(Points, xc, yc)
            For i = 0 To Points.Count - 1
                Dim x1 As Double = Points(i).x - xc, y1 As Double = Points(i).y - yc
                Dim x2 As Double = Points((i + 1) Mod Points.Count).x - xc, y2 As Double = Points((i + 1) Mod Points.Count).y - yc
                Dim c As Double = x1 * y2 - x2 * y1
                a += c / 2
                ix += (y1 * y1 + y1 * y2 + y2 * y2) * c / 12
                iy += (x1 * x1 + x1 * x2 + x2 * x2) * c / 12
                ixy += (x1 * y2 + 2 * x1 * y1 + 2 * x2 * y2 + x2 * y1) * c / 24
            Next
            If a < 0 Then ix = -ix : iy = -iy : ixy = -ixy
            Ix0 = ix : Iy0 = iy : Ixy0 = ixy
            Theta = 0.5 * Math.Atan2(-2 * ixy, ix - iy)
        End Sub
        ''' <summary>Outline as "Line(x1,y1,x2,y2);Line(...)..." (one segment per edge, invariant number format).</summary>
        Public Function GetString() As String
            Dim f = Function(v As Double) Math.Round(v, 4).ToString(Globalization.CultureInfo.InvariantCulture)
            Dim parts As New List(Of String)
            For i = 0 To Points.Count - 1
                Dim p = Points(i), q = Points((i + 1) Mod Points.Count)
                parts.Add("Line(" & f(p.x) & "," & f(p.y) & "," & f(q.x) & "," & f(q.y) & ")")
            Next
            Return String.Join(";", parts)
        End Function
    End Class

    ''' <summary>Element type of EsTLPlane.Foundation (elastic-foundation springs).</summary>
    Public Class EsTLPlaneFoundation_
        Public Property Type As Integer
        Public Property k1 As Double
        Public Property k2 As Double
        Public Property k3 As Double
        Public Property x1 As Double
        Public Property y1 As Double
        Public Property z1 As Double
        Public Property x2 As Double
        Public Property y2 As Double
        Public Property z2 As Double
        Public Property x3 As Double
        Public Property y3 As Double
        Public Property z3 As Double
    End Class

    Public Class EsTLPlane
        Public Property ID As Integer
        Public Property AreaID As Integer
        Public Property Name As String = ""
        Public Property Tag As String = ""
        Public Property IsShapeVisible As Boolean = True
        Public Property BornStep As Integer
        Public Property PlaneType As Integer
        Public Property H0 As Double
        Public Property H1 As Double
        Public Property H2 As Double
        Public Property Axis As New EsTLAxis
        Public Property Foundation As New EsTLPlaneFoundation_
        Public Property PlaneBounds As New List(Of EsTLPlaneBound)
    End Class

    ''' <summary>One boundary loop: edge IDs and their directions (1 = as stored, other = reversed).</summary>
    Public Class EsTLPlaneBound
        Public Property Bounds As New List(Of Integer)
        Public Property BoundDirections As New List(Of Integer)
    End Class

    Public Class EsTLPlaneBoundLine
        Public Property ID As Integer
        Public Property LineProperty As Integer
        Public Property SupportID As Integer
        Public Property ReleaseID As Integer
        Public Property P1 As New EsTLPoint
        Public Property P2 As New EsTLPoint
    End Class

    Public Class EsTLBeam
        Public Property ID As Integer
        Public Property GroupID As Integer
        Public Property P1 As New EsTLPoint
        Public Property P2 As New EsTLPoint
    End Class

    ''' <summary>Shell model: plates with edge loops, beams and their nodes, and the shared edge list.</summary>
    Public Class EsTLPlaneStructure
        Public Property Planes As New List(Of EsTLPlane)
        Public Property Beams As New List(Of EsTLBeam)
        Public Property Nodes As New List(Of EsTLPoint)
        Public Property Bounds As New List(Of EsTLPlaneBoundLine)
        Public Property Material As New EsTLMaterial
        Public Function GetPlane(ID As Integer) As EsTLPlane
            Return Planes.Find(Function(p) p.ID = ID)
        End Function
        Public Function GetBoundLine(ID As Integer) As EsTLPlaneBoundLine
            Return Bounds.Find(Function(b) b.ID = ID)
        End Function
        ''' <summary>Start vertex of each edge of the plane's outer loop, in the plane's local (u, v) coordinates.</summary>
        Public Function GetBoundVertex2d(PlaneID As Integer) As List(Of EsTLPoint2D)
            Dim res As New List(Of EsTLPoint2D), pl = GetPlane(PlaneID)
            If pl Is Nothing OrElse pl.PlaneBounds.Count = 0 Then Return res
            Dim b = pl.PlaneBounds(0)
            For j = 0 To b.Bounds.Count - 1
                Dim e = GetBoundLine(b.Bounds(j)), p = If(b.BoundDirections(j) = 1, e.P1, e.P2), u As Double, v As Double
                pl.Axis.GetLocalCoordinate(p.x, p.y, p.z, u, v)
                res.Add(New EsTLPoint2D(0, u, v))
            Next
            Return res
        End Function
        ''' <summary>Global bounding box of all edges of the plane.</summary>
        Public Sub GetMaxMinRegion(Plane As EsTLPlane, ByRef xMin As Double, ByRef xMax As Double, ByRef yMin As Double, ByRef yMax As Double, ByRef zMin As Double, ByRef zMax As Double)
            Dim pts As New List(Of EsTLPoint)
            For Each b In Plane.PlaneBounds
                For Each id In b.Bounds
                    Dim e = GetBoundLine(id)
                    pts.Add(e.P1) : pts.Add(e.P2)
                Next
            Next
            If pts.Count = 0 Then Return
            xMin = pts.Min(Function(p) p.x) : xMax = pts.Max(Function(p) p.x)
            yMin = pts.Min(Function(p) p.y) : yMax = pts.Max(Function(p) p.y)
            zMin = pts.Min(Function(p) p.z) : zMax = pts.Max(Function(p) p.z)
        End Sub
        ''' <summary>
        ''' Adds a flat plate through the corner points (in loop order). Edges that coincide with an existing
        ''' edge reuse its ID (direction -1 when reversed) and are then marked LineProperty 100 (joint edges).
        ''' The frame: BasePoint = first corner, Vx along the first edge, Vz normal, Vy = Vz x Vx.
        ''' </summary>
        Friend Function AddPlate(AreaID As Integer, Name As String, Thickness As Double, ParamArray c() As EsTLPoint) As EsTLPlane
            Dim pl As New EsTLPlane With {.ID = Planes.Count + 1, .AreaID = AreaID, .Name = Name, .Tag = Name, .BornStep = 1, .PlaneType = AreaID, .H1 = Thickness, .H2 = Thickness}
            Dim ax = New EsTLVector_(c(1).x - c(0).x, c(1).y - c(0).y, c(1).z - c(0).z), w = New EsTLVector_(c(c.Length - 1).x - c(0).x, c(c.Length - 1).y - c(0).y, c(c.Length - 1).z - c(0).z)
            ax.NormalVector()
            Dim az = New EsTLVector_(ax.Vy * w.Vz - ax.Vz * w.Vy, ax.Vz * w.Vx - ax.Vx * w.Vz, ax.Vx * w.Vy - ax.Vy * w.Vx)
            az.NormalVector()
            pl.Axis.BasePoint = New EsTLPoint(0, c(0).x, c(0).y, c(0).z)
            pl.Axis.Vx = ax : pl.Axis.Vz = az
            pl.Axis.Vy = New EsTLVector_(az.Vy * ax.Vz - az.Vz * ax.Vy, az.Vz * ax.Vx - az.Vx * ax.Vz, az.Vx * ax.Vy - az.Vy * ax.Vx)
            Dim loop1 As New EsTLPlaneBound
            For i = 0 To c.Length - 1
                Dim p = c(i), q = c((i + 1) Mod c.Length)
                Dim e = Bounds.Find(Function(b) (Near(b.P1, p) AndAlso Near(b.P2, q)) OrElse (Near(b.P1, q) AndAlso Near(b.P2, p)))
                If e Is Nothing Then
                    e = New EsTLPlaneBoundLine With {.ID = Bounds.Count + 1, .P1 = New EsTLPoint(0, p.x, p.y, p.z), .P2 = New EsTLPoint(0, q.x, q.y, q.z)}
                    Bounds.Add(e)
                Else
                    e.LineProperty = 100
                End If
                loop1.Bounds.Add(e.ID) : loop1.BoundDirections.Add(If(Near(e.P1, p), 1, -1))
            Next
            pl.PlaneBounds.Add(loop1)
            Planes.Add(pl)
            Return pl
        End Function
        Friend Sub AddBeam(GroupID As Integer, x1 As Double, y1 As Double, z1 As Double, x2 As Double, y2 As Double, z2 As Double)
            Dim n1 As New EsTLPoint(Nodes.Count + 1, x1, y1, z1), n2 As New EsTLPoint(Nodes.Count + 2, x2, y2, z2)
            Nodes.Add(n1) : Nodes.Add(n2)
            Beams.Add(New EsTLBeam With {.ID = Beams.Count + 1, .GroupID = GroupID, .P1 = n1, .P2 = n2})
        End Sub
        Private Shared Function Near(a As EsTLPoint, b As EsTLPoint) As Boolean
            Return Math.Abs(a.x - b.x) < 0.000001 AndAlso Math.Abs(a.y - b.y) < 0.000001 AndAlso Math.Abs(a.z - b.z) < 0.000001
        End Function
    End Class

End Namespace
