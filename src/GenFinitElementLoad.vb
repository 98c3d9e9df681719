' Turns plane load results held in a shared DataSet into finite-element load records. The
' constructor first empties the finite-element load tables. ComputeLoadOnStructure then copies the
' rows of four result tables into typed load lists. CreateFaceLoad converts each list into edge,
' face, line-on-face or point-on-face loads and writes them back through AddLoad into the same
' DataSet. GetPlaneLoadXY supports CreateFaceLoad by clipping a plane's outline between two load
' positions and returning the clipped polygon's edges in global coordinates. Because every step
' uses the one DataSet held by the class, the order clear, read, create matters.
Imports Easy
Imports Easy.Structure
Imports Easy.Structure.FiniteElement
Imports Easy.EasyTool.RetainingWallStructure
Imports Easy.EasyTool

Public Class GenFinitElementLoad
    ''' <summary>
    ''' Fetched once when the object is created, before the constructor body runs; Clear, the read
    ''' loops and the AddLoad calls all use this same DataSet.
    ''' </summary>
    Dim mydataset As DataSet = EasyDB.StructureKit.GetData
    Public Sub New(ByVal WallParamter As EsTLWallParamter, ByVal PlaneStructure As EsTLPlaneStructure)
        Dim PlaneUniformLoads As New List(Of EsTLPlaneUniformLoad)
        Dim PlaneBoundLoads As New List(Of EsTLPlaneBoundLoad)
        Dim PlaneConcentrateLoads As New List(Of EsTLPlaneConcentrateLoad)
        Dim PlaneLineUniformLoads As New List(Of EsTLPlaneLineUniformLoad)


        ' Clearing comes first so loads from an earlier run don't remain beside the new ones. The
        ' lists start empty and are filled by ComputeLoadOnStructure before CreateFaceLoad reads
        ' them.
        Clear()
        'Generate Node Bound Load
        ComputeLoadOnStructure(PlaneStructure, PlaneUniformLoads, PlaneConcentrateLoads, PlaneBoundLoads, PlaneLineUniformLoads)
        '=====================================================================================================================
        'Generate Face Load

        CreateFaceLoad(PlaneStructure, PlaneUniformLoads, PlaneConcentrateLoads, PlaneBoundLoads, PlaneLineUniformLoads)

    End Sub

    ''' <summary>
    ''' Empties the rows of each listed load table but keeps the tables and their columns. A name
    ''' not present in the DataSet gives Nothing from the Tables indexer, so the Clear call on it
    ''' throws.
    ''' </summary>
    Public Sub Clear()
        Dim Tables() As String = {"LoadForceOnNode", "LoadDisplacementOnNode",
            "LoadForceOnBeam", "LoadUniformOnBeam",
            "LoadLocalTrapeziumOnBeam", "LoadTrapeziumOnBeam", "LoadTriOnBeam",
            "LoadTemperatureForceOnBeam", "LoadRunningForceOnBeam", "LoadRunningForceOnFace",
            "LoadUniformOnEdge", "LoadLocalTrapeziumUniformOnEdge",
            "LoadForceOnFace", "LoadUniformOnFace", "LoadTrapeziumUniformOnFace",
                    "LoadLocalUniformOnFace", "LoadLocalTrapeziumUniformOnFace", "LoadLineForceOnFace",
            "LoadUniformOnSolid"}
        For i As Integer = 0 To Tables.Length - 1
            mydataset.Tables(Tables(i)).Clear()

        Next

    End Sub
    ''' <summary>
    '''Compute Load OnStructure
    ''' </summary>
    Public Sub ComputeLoadOnStructure(ByVal PlaneStructure As EsTLPlaneStructure,
                         ByVal PlaneUniformLoads As List(Of EsTLPlaneUniformLoad),
                         ByVal PlaneConcentrateLoads As List(Of EsTLPlaneConcentrateLoad),
                         ByVal PlaneBoundLoads As List(Of EsTLPlaneBoundLoad),
                         ByVal PlaneLineUniformLoads As List(Of EsTLPlaneLineUniformLoad))

        ' Each field is read as Object and converted implicitly to the property type, so a DBNull
        ' or non-numeric value raises a cast exception and stops the whole read.
        For Each r As DataRow In mydataset.Tables("PlaneUniformLoadResult").Rows
            Dim p As New EsTLPlaneUniformLoad
            p.LoadID = r.Item("ID")
            p.PlaneID = r.Item("PlaneID")
            p.y1 = r.Item("y1")
            p.y2 = r.Item("y2")
            p.Q1 = r.Item("Q1")
            p.Q2 = r.Item("Q2")
            p.Vx = r.Item("Vx")
            p.Vy = r.Item("Vy")
            p.Vz = r.Item("Vz")
            p.IsFullOnPlane = r.Item("IsFullOnPlane")
            PlaneUniformLoads.Add(p)
        Next
        For Each r As DataRow In mydataset.Tables("PlaneBoundLoadResult").Rows
            Dim p As New EsTLPlaneBoundLoad
            p.LoadID = r.Item("ID")
            p.BoundID = r.Item("BoundID")
            p.x1 = r.Item("x1")
            p.x2 = r.Item("x2")
            p.y1 = r.Item("y1")
            p.y2 = r.Item("y2")
            p.z1 = r.Item("z1")
            p.z2 = r.Item("z2")
            p.Qx1 = r.Item("Qx1")
            p.Qx2 = r.Item("Qx2")
            p.Qy1 = r.Item("Qy1")
            p.Qy2 = r.Item("Qy2")
            p.Qz1 = r.Item("Qz1")
            p.Qz2 = r.Item("Qz2")
            p.Mx1 = r.Item("Mx1")
            ' Column names mix cases here ('mx2', 'my1'). DataRow lookup by name falls back to a
            ' case-insensitive match, so these resolve to the same columns as their upper-case
            ' forms as long as only one column matches.
            p.Mx2 = r.Item("mx2")
            p.My1 = r.Item("my1")
            p.My2 = r.Item("my2")
            p.Mz1 = r.Item("mz1")
            p.Mz2 = r.Item("mz2")
            PlaneBoundLoads.Add(p)
        Next

        For Each r As DataRow In mydataset.Tables("PlaneLineLoadResult").Rows
            Dim p As New EsTLPlaneLineUniformLoad
            p.LoadID = r.Item("ID")
            p.PlaneID = r.Item("PlaneID")
            p.F = r.Item("F")
            p.y = r.Item("y")
            p.Vx = r.Item("vx")
            p.Vy = r.Item("vy")
            p.Vz = r.Item("vz")
            PlaneLineUniformLoads.Add(p)
        Next
        For Each r As DataRow In mydataset.Tables("PlaneConcentrateLoadResult").Rows
            Dim p As New EsTLPlaneConcentrateLoad
            p.LoadID = r.Item("ID")
            p.PlaneID = r.Item("PlaneID")
            p.F = r.Item("F")
            p.x = r.Item("x")
            p.y = r.Item("y")
            p.Vx = r.Item("vx")
            p.Vy = r.Item("vy")
            p.Vz = r.Item("vz")
            PlaneConcentrateLoads.Add(p)
        Next

    End Sub
    ''' <summary>
    ''' Converts the four lists in a fixed order: edge loads, then uniform or trapezium face loads,
    ''' then line loads, then point loads. Each produced record is stored under its source LoadID.
    ''' </summary>
    Public Sub CreateFaceLoad(ByVal PlaneStructure As EsTLPlaneStructure,
                      ByVal PlaneUniformLoads As List(Of EsTLPlaneUniformLoad),
                      ByVal PlaneConcentrateLoads As List(Of EsTLPlaneConcentrateLoad),
                      ByVal PlaneBoundLoads As List(Of EsTLPlaneBoundLoad),
                      ByVal PlaneLineUniformLoads As List(Of EsTLPlaneLineUniformLoad))


        Dim StructureLoad As New List(Of EsStructureLoad)

        'Create Uniform Load
        'Generate Face Local Trapezium Uniform Load
        '==========================================================================================================================

        For Each p As EsTLPlaneBoundLoad In PlaneBoundLoads
            ' Each boundary load becomes a trapezium load on its edge. The span is set to 0..1
            ' with IsRelative on, and the start and end force and moment values are copied
            ' unchanged.
            Dim f As New EsLoadLocalTrapeziumUniformOnEdge
            f.ID = p.BoundID
            f.x1 = 0
            f.x2 = 1
            f.IsRelative = True

            f.Qx1 = p.Qx1
            f.Qx2 = p.Qx2
            f.Qy1 = p.Qy1
            f.Qy2 = p.Qy2
            f.Qz1 = p.Qz1
            f.Qz2 = p.Qz2
            f.Mx1 = p.Mx1
            f.Mx2 = p.Mx2
            f.My1 = p.My1
            f.My2 = p.My2
            f.Mz1 = p.Mz1
            f.Mz2 = p.Mz2
            EasyDB.StructureKit.StructureData.AddLoad(p.LoadID, f, mydataset.Tables("LoadLocalTrapeziumUniformOnEdge"), "")

        Next

        'Generate Face Uniform and Triangle Load
        '==========================================================================================================================
        Dim PlaneLoadXY(1000, 8) As Double
        Dim NPlaneLoadXY As Integer
        For Each p As EsTLPlaneUniformLoad In PlaneUniformLoads
            ' A load covering the whole plane needs no geometry. The intensity Q1 is split along
            ' the direction vector and rounded to two decimals, e.g. Q1 = 10 with direction (0, 0,
            ' -1) gives Qx = 0, Qy = 0, Qz = -10.
            If p.IsFullOnPlane Then
                Dim Qz As New EsLoadUniformOnFace

                Qz.ID = p.PlaneID
                Qz.Qx = System.Math.Round(p.Q1 * p.Vx, 2)
                Qz.Qy = System.Math.Round(p.Q1 * p.Vy, 2)
                Qz.Qz = System.Math.Round(p.Q1 * p.Vz, 2)
                EasyDB.StructureKit.StructureData.AddLoad(p.LoadID, Qz, mydataset.Tables("LoadUniformOnFace"), "")
            Else
                Dim Qz As New EsLoadLocalTrapeziumUniformOnFace
                Qz.ID = p.PlaneID
                ' Type 3 with three defining points: point 1 at position y1 carries Q1, while
                ' points 2 and 3 at y2 both carry Q2.
                Qz.Type = 3
                Qz.Qx1 = System.Math.Round(p.Q1 * p.Vx, 2)
                Qz.Qx2 = System.Math.Round(p.Q2 * p.Vx, 2)
                Qz.Qx3 = System.Math.Round(p.Q2 * p.Vx, 2)
                Qz.Qy1 = System.Math.Round(p.Q1 * p.Vy, 2)
                Qz.Qy2 = System.Math.Round(p.Q2 * p.Vy, 2)
                Qz.Qy3 = System.Math.Round(p.Q2 * p.Vy, 2)
                Qz.Qz1 = System.Math.Round(p.Q1 * p.Vz, 2)
                Qz.Qz2 = System.Math.Round(p.Q2 * p.Vz, 2)
                Qz.Qz3 = System.Math.Round(p.Q2 * p.Vz, 2)
                With PlaneStructure.GetPlane(p.PlaneID).Axis
                    ' When the local z axis has a global Z component smaller than 0.5 in size, y1
                    ' and y2 are taken as global Z heights at the axis base point; otherwise they
                    ' are taken as global X positions. Point 3 is point 2 moved 10 units along the
                    ' local x axis.
                    If Math.Abs(.Vz.Vz) < 0.5 Then
                        Qz.X1 = System.Math.Round(.BasePoint.x, 2)
                        Qz.Y1 = System.Math.Round(.BasePoint.y, 2)
                        Qz.Z1 = System.Math.Round(p.y1, 2)

                        Qz.X2 = System.Math.Round(.BasePoint.x, 2)
                        Qz.Y2 = System.Math.Round(.BasePoint.y, 2)
                        Qz.Z2 = System.Math.Round(p.y2, 2)


                        Qz.X3 = System.Math.Round((.BasePoint.x + .Vx.Vx * 10), 2)
                        Qz.Y3 = System.Math.Round((.BasePoint.y + .Vx.Vy * 10), 2)
                        Qz.Z3 = System.Math.Round(p.y2, 2)


                    Else
                        Qz.X1 = System.Math.Round(p.y1, 2)
                        Qz.Y1 = System.Math.Round(.BasePoint.y, 2)
                        Qz.Z1 = System.Math.Round(.BasePoint.z, 2)

                        Qz.X2 = System.Math.Round(p.y2, 2)
                        Qz.Y2 = System.Math.Round(.BasePoint.y, 2)
                        Qz.Z2 = System.Math.Round(.BasePoint.z, 2)

                        Qz.X3 = System.Math.Round(p.y2, 2)
                        Qz.Y3 = System.Math.Round((.BasePoint.y + .Vx.Vy * 10), 2)
                        Qz.Z3 = System.Math.Round((.BasePoint.z + .Vx.Vz * 10), 2)
                    End If


                End With
                'EsTLPlaneUniformLoad的坐标转化为平面坐标系下的e2坐标
                GetPlaneLoadXY(PlaneStructure, p.PlaneID, p.y1, p.y2, p.Q1, p.Q2, PlaneLoadXY, NPlaneLoadXY)
                ' Only each clipped edge's start point becomes a vertex, rounded in global X, Y,
                ' Z. The end points in columns 2/4/6 repeat the next row's start.
                For i As Integer = 1 To NPlaneLoadXY
                    Qz.Vertexs.Add(New EsPoint(System.Math.Round(PlaneLoadXY(i, 1), 2), System.Math.Round(PlaneLoadXY(i, 3), 2), System.Math.Round(PlaneLoadXY(i, 5), 2)))
                Next
                ' GetPlaneLoadXY reports 0 when clipping leaves fewer than three vertices, and
                ' then no record is written for this load.
                If NPlaneLoadXY > 0 Then
                    EasyDB.StructureKit.StructureData.AddLoad(p.LoadID, Qz, mydataset.Tables("LoadLocalTrapeziumUniformOnFace"), "")
                End If

            End If
        Next


        ' Scratch values shared by the line and point loads below; GetMaxMinRegion overwrites the
        ' bounding-box values for each load.
        Dim x, y, z, xm, xMax, ym, yMax, zm, zMax As Double
        Dim u1, u2 As Double
        Dim v1 As Double

        'Create Line Uniform ON PLANE
        For Each p As EsTLPlaneLineUniformLoad In PlaneLineUniformLoads
            ' The plane's global bounding box fixes the line's place: at global X = p.y, from the
            ' lowest to the highest Y, at the box's top Z, with the same intensity F times
            ' direction at both ends.
            PlaneStructure.GetMaxMinRegion(PlaneStructure.GetPlane(p.PlaneID), xm, xMax, ym, yMax, zm, zMax)
            Dim PlaneLineForce As New EsLoadLineForceOnFace

            PlaneLineForce.ID = p.PlaneID
            PlaneLineForce.X1 = p.y
            PlaneLineForce.X2 = p.y
            PlaneLineForce.Y1 = System.Math.Round(ym, 2)
            PlaneLineForce.Y2 = System.Math.Round(yMax, 2)
            PlaneLineForce.Z1 = System.Math.Round(zMax, 2)
            PlaneLineForce.Z2 = System.Math.Round(zMax, 2)

            PlaneLineForce.Qx1 = System.Math.Round(p.F * p.Vx, 2)
            PlaneLineForce.Qx2 = System.Math.Round(p.F * p.Vx, 2)
            PlaneLineForce.Qy1 = System.Math.Round(p.F * p.Vy, 2)
            PlaneLineForce.Qy2 = System.Math.Round(p.F * p.Vy, 2)
            PlaneLineForce.Qz1 = System.Math.Round(p.F * p.Vz, 2)
            PlaneLineForce.Qz2 = System.Math.Round(p.F * p.Vz, 2)

            EasyDB.StructureKit.StructureData.AddLoad(p.LoadID, PlaneLineForce, mydataset.Tables("LoadLineForceOnFace"), "")
        Next

        For Each p As EsTLPlaneConcentrateLoad In PlaneConcentrateLoads


            '***********************************************************************************
            'Node Point
            Dim C As New EsLoadForceOnFace
            ' Force components are F times the direction vector, as for the other loads.
            x = p.F * p.Vx
            y = p.F * p.Vy
            z = p.F * p.Vz
            '求节点集中荷载的作用点，并且以该点为矩心计算集中荷载对系统的力矩。

            PlaneStructure.GetMaxMinRegion(PlaneStructure.GetPlane(p.PlaneID), xm, xMax, ym, yMax, zm, zMax)
            ' The requested point is global (0, p.x, p.y): X is fixed at 0, and the load's x and y
            ' become global Y and Z.
            u1 = 0
            u2 = p.x
            v1 = p.y
            Dim Mx, My, Mz As Double
            Dim P2x, P2y, P2z As Double

            P2x = u1
            P2y = u2
            P2z = v1
            ' The point is clamped into the plane's bounding box. Moving the force from the
            ' requested point to the clamped one is balanced by the moment r × F, with r =
            ' requested minus clamped point.
            P2x = System.Math.Min(System.Math.Max(xm, P2x), xMax)
            P2y = System.Math.Min(System.Math.Max(ym, P2y), yMax)
            P2z = System.Math.Min(System.Math.Max(zm, P2z), zMax)
            'Fx,Fy,Fz 集中力作用点为节点，Mx,My,Mz=R(PO)*P*Fj
            Mx = -y * (v1 - P2z) + z * (u2 - P2y)
            My = x * (v1 - P2z) - z * (u1 - P2x)
            Mz = -x * (u2 - P2y) + y * (u1 - P2x)


            C.ID = p.PlaneID
            C.X = System.Math.Round(P2x, 2)
            C.Y = System.Math.Round(P2y, 2)
            C.Z = System.Math.Round(P2z, 2)

            C.Fx = System.Math.Round(x, 2)
            C.Fy = System.Math.Round(y, 2)
            C.Fz = System.Math.Round(z, 2)

            C.Mx = System.Math.Round(Mx, 2)
            C.My = System.Math.Round(My, 2)
            C.Mz = System.Math.Round(Mz, 2)
            EasyDB.StructureKit.StructureData.AddLoad(p.LoadID, C, mydataset.Tables("LoadForceOnFace"), "")

        Next
    End Sub

    ''' <summary>
    ''' Clips the plane's boundary polygon with two lines at the load positions qy1 and qy2 and
    ''' writes one row per edge of the result into PlaneLoadXY. The array is passed ByVal, but as a
    ''' reference type it is filled in place for the caller. NPlaneLoadXY returns the edge count.
    ''' </summary>
    Public Sub GetPlaneLoadXY(ByVal PlaneStructure As EsTLPlaneStructure, ByVal Iplane As Integer, _
                              ByVal qy1 As Double, ByVal qy2 As Double, _
                              ByVal q1 As Double, ByVal q2 As Double, _
                              ByVal PlaneLoadXY(,) As Double, ByRef NPlaneLoadXY As Integer)
        ' Reset first so the early exit below still reports zero edges.
        NPlaneLoadXY = 0
        Dim N As Integer = 0

        Dim Vec As EsTLAxis = PlaneStructure.GetPlane(Iplane).Axis
        '平面承受的荷载边界，以平面坐标系的二维坐标给出

        Dim PBoundEdgeP1, PBoundEdgeP1_2, PBoundEdgeP2, PBoundEdgeP2_2 As Double



        ' Boundary vertices in the plane's own two-dimensional coordinates, which is also the
        ' space the clipping works in.
        Dim PBoundXY As List(Of EsTLPoint2D) = PlaneStructure.GetBoundVertex2d(Iplane)
        'EsTLPlaneUniformLoad的坐标转化为平面坐标系下的e2坐标
        If Math.Abs(Vec.Vz.Vz) > 0.5 Then
            Vec.GetLocalCoordinate(qy1, Vec.BasePoint.y, Vec.BasePoint.z, PBoundEdgeP1, PBoundEdgeP1_2)
            Vec.GetLocalCoordinate(qy2, Vec.BasePoint.y, Vec.BasePoint.z, PBoundEdgeP2, PBoundEdgeP2_2)
        Else
            Vec.GetLocalCoordinate(Vec.BasePoint.x, Vec.BasePoint.y, qy1, PBoundEdgeP1, PBoundEdgeP1_2)
            Vec.GetLocalCoordinate(Vec.BasePoint.x, Vec.BasePoint.y, qy2, PBoundEdgeP2, PBoundEdgeP2_2)
        End If
        '==============================================================
        Dim NewPsList As New List(Of EsTLPoint2D)
        ' The first cut uses a local line at the smaller of the two second coordinates. The second
        ' cut uses one at the larger, with its direction reversed. The ±100 only places two points
        ' on each line. The first cut's output feeds the second, and PBoundXY is replaced to
        ' receive the final polygon.
        EsTLGeometry.Divide_Node_By_Line_And_Create(PBoundXY, NewPsList, PBoundEdgeP1 - 100, System.Math.Min(PBoundEdgeP1_2, PBoundEdgeP2_2), PBoundEdgeP1 + 100, System.Math.Min(PBoundEdgeP1_2, PBoundEdgeP2_2))
        PBoundXY = New List(Of EsTLPoint2D)
        EsTLGeometry.Divide_Node_By_Line_And_Create(NewPsList, PBoundXY, PBoundEdgeP2 + 100, System.Math.Max(PBoundEdgeP1_2, PBoundEdgeP2_2), PBoundEdgeP2 - 100, System.Math.Max(PBoundEdgeP1_2, PBoundEdgeP2_2))

        If PBoundXY.Count < 3 Then
            NPlaneLoadXY = 0
            Exit Sub
        End If
        NPlaneLoadXY = PBoundXY.Count
        For N = 1 To NPlaneLoadXY
            Dim P As EsTLPoint2D = PBoundXY.Item(N - 1)
            ' Each vertex goes to global coordinates in columns 1, 3, 5 and is also copied as the
            ' end point (columns 2, 4, 6) of the previous row. Vertex 1 closes the polygon as the
            ' end of the last row: with four vertices, row 3 ends at vertex 4 and row 4 ends at
            ' vertex 1.
            Vec.GetGlobleCoordinate(P.x, P.y, PlaneLoadXY(N, 1), PlaneLoadXY(N, 3), PlaneLoadXY(N, 5))
            If N = 1 Then
                PlaneLoadXY(NPlaneLoadXY, 2) = PlaneLoadXY(1, 1)
                PlaneLoadXY(NPlaneLoadXY, 4) = PlaneLoadXY(1, 3)
                PlaneLoadXY(NPlaneLoadXY, 6) = PlaneLoadXY(1, 5)
            Else
                PlaneLoadXY(N - 1, 2) = PlaneLoadXY(N, 1)
                PlaneLoadXY(N - 1, 4) = PlaneLoadXY(N, 3)
                PlaneLoadXY(N - 1, 6) = PlaneLoadXY(N, 5)
            End If

        Next

        For N = 1 To NPlaneLoadXY
            ' Load at each edge's start (column 7) and end (column 8) is interpolated linearly
            ' between (qy1, q1) and (qy2, q2) along global X or Z, matching the branch above. E.g.
            ' q1 = 10, q2 = 20, qy1 = 0, qy2 = 4 and coordinate 1 give 10 + 10 / 4 × 1 = 12.5.
            If Math.Abs(Vec.Vz.Vz) > 0.5 Then

                PlaneLoadXY(N, 7) = System.Math.Round(q1 + (q2 - q1) / (qy2 - qy1) * (PlaneLoadXY(N, 1) - qy1), 2)
                PlaneLoadXY(N, 8) = System.Math.Round(q1 + (q2 - q1) / (qy2 - qy1) * (PlaneLoadXY(N, 2) - qy1), 2)
            Else
                PlaneLoadXY(N, 7) = System.Math.Round(q1 + (q2 - q1) / (qy2 - qy1) * (PlaneLoadXY(N, 5) - qy1), 2)
                PlaneLoadXY(N, 8) = System.Math.Round(q1 + (q2 - q1) / (qy2 - qy1) * (PlaneLoadXY(N, 6) - qy1), 2)
            End If
        Next


    End Sub


End Class
