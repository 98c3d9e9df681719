' Working replacement (kind A) for the root Easy namespace: the message hub that raises its events with what it is
' handed, real vector/axis/2D-line geometry (EsVector.Angle, EsAxis.SetString, EsLine2D.GetCrossPoint), and the plain
' data holders (nodes, plates, shapes, view switches and scales) that the program fills and the kit/view read.
Imports System.Globalization

Namespace Easy

    ''' <summary>Shared message hub: raises ReportMessage, ReportProgress and ReportSubProgress with what it is handed.</summary>
    Public Class EsMessageReporter
        Public Shared Event ReportMessage(Message As String, MessageType As EsMessageType)
        Public Shared Event ReportProgress(progress As Integer)
        Public Shared Event ReportSubProgress(progress As Integer)
        ''' <summary>MessageType is an Integer so that callers may pass 4 or an EasyConst.MessageType value.</summary>
        Public Shared Sub ReportMessageFunction(Message As String, Optional MessageType As Integer = EsMessageType.Notice)
            RaiseEvent ReportMessage(Message, CType(MessageType, EsMessageType))
        End Sub
        ''' <summary>For the stand-in engines of this library (the program never reports progress itself).</summary>
        Friend Shared Sub ReportProgressFunction(Progress As Integer)
            RaiseEvent ReportProgress(Progress)
        End Sub
        Friend Shared Sub ReportSubProgressFunction(Progress As Integer)
            RaiseEvent ReportSubProgress(Progress)
        End Sub
    End Class

    Public Enum EsMessageType
        Notice = 0
        Warn = 1
        Err = 2
        ClearMsg = 3
        Finish = 4
    End Enum

    Public Class EasyConst
        ''' <summary>Minor is none of the EsMessageType list kinds: the solve form shows it in its status label only.</summary>
        Public Enum MessageType
            Minor = 5
        End Enum
        ''' <summary>BucketGroynStructure is the WallCommon.StructureType default (11).</summary>
        Public Enum StructureType
            BucketGroynStructure = 11
        End Enum
    End Class

    Public Enum EsOrientations
        Forward = 0
        Reversed = 1
    End Enum

    Public Class EsVector
        Public Property Vx As Double
        Public Property Vy As Double
        Public Property Vz As Double
        Public Sub New()
        End Sub
        Public Sub New(x As Double, y As Double, z As Double)
            Vx = x : Vy = y : Vz = z
        End Sub
        ''' <summary>Angle between a and b in radians (0..π).</summary>
        Public Shared Function Angle(a As EsVector, b As EsVector) As Double
            Dim la As Double = Math.Sqrt(a.Vx * a.Vx + a.Vy * a.Vy + a.Vz * a.Vz)
            Dim lb As Double = Math.Sqrt(b.Vx * b.Vx + b.Vy * b.Vy + b.Vz * b.Vz)
            Dim c As Double = (a.Vx * b.Vx + a.Vy * b.Vy + a.Vz * b.Vz) / (la * lb)
            Return Math.Acos(Math.Max(-1.0, Math.Min(1.0, c)))
        End Function
    End Class

    Public Class EsNode
        Public Property ID As Integer
        Public Property x As Double
        Public Property y As Double
        Public Property z As Double
    End Class

    Public Class EsPlate
        Public Property ID As Integer
        Public Property BornStep As Integer
        Public Property GroupID As Integer
        Public Property SectionID As Integer
        Public Property IsBornDead As Boolean
        Public Property IsShapeVisible As Boolean
        Public Property Tag As String = ""
        Public ReadOnly Property Plane As New EsAxis
        Public Property Bounds As New List(Of EsPlaneBound)
    End Class

    Public Class EsPlaneBound
        Public Property Edges As New List(Of EsLineEdge)
    End Class

    Public Class EsLineEdge
        Public Property ID As Integer
        Public Property SupportID As Integer
        Public Property ReleaseID As Integer
        Public Property Orientation As EsOrientations
        Public ReadOnly Property Edge As New EsLine
    End Class

    ''' <summary>B-rep shape list: the plates handed to the mesher plus the nodes and beams the program appends.</summary>
    Public Class EsShapeList
        Public Property Plates As New List(Of EsPlate)
        Public Property Nodes As New List(Of EsNode)
        Public Property Beams As New List(Of Easy.Structure.EsBeam)
    End Class

    Public Class EsShapeIDList
    End Class

    Public Class EsGeneratorParameters
        Public Property MinMeshSize As Double
        Public Property MaxMeshSize As Double
        Public Property MeshSizeGrading As Double
        Public Property QualityTolerance As Double
        Public Property OnlyMeshSurface As Boolean
        Public Property UseDelaunay As Boolean
        Public Property UseQuad As Boolean
        Public Property AutoRefine As Boolean
        Public Property UseParallelThread As Boolean
        Public Property CheckExistMeshNode As Boolean
        Public Property ReDrawMesh As Boolean
    End Class

    Public Class EsSelectedObject
        Public Property Nodes As New List(Of Integer)
        Public Property Beams As New List(Of Integer)
        Public Property Edges As New List(Of Integer)
        Public Property Faces As New List(Of Integer)
        Public Property Solids As New List(Of Integer)
        Public Property RigidLinks As New List(Of Integer)
        Public Property CoupleNodes As New List(Of Integer)
    End Class

    ''' <summary>Selection filter: the twelve flags in the order they were handed.</summary>
    Public Class EsSelecteFilter
        Public Property Flags As Boolean()
        Public Sub New(f0 As Boolean, f1 As Boolean, f2 As Boolean, f3 As Boolean, f4 As Boolean, f5 As Boolean,
                       f6 As Boolean, f7 As Boolean, f8 As Boolean, f9 As Boolean, f10 As Boolean, f11 As Boolean)
            Flags = {f0, f1, f2, f3, f4, f5, f6, f7, f8, f9, f10, f11}
        End Sub
    End Class

    ''' <summary>A drawable design shape handed to the view.</summary>
    Public Class EsShape
        Public Property ID As Integer
        Public Property LinePattern As Integer
        Public Property DL As Double
        Public Property FontSize As Double
        Public Property MaxForce As Double
        Public Property Color As New EsColor
        Public ReadOnly Property WorkPlaneNormalVector As New EsVector(0, 0, 1)
        Public Property Levels As New List(Of EsLevel)
        Public Property Polygons As New List(Of EsPolygon)
        Public Property Lines As New List(Of EsLine)
        Public Property GroundLines As New List(Of EsLine)
        Public Property WaterLevels As New List(Of EsWaterLevel)
        Public Property UniformForces As New List(Of EsUniformForce)
        Public Property ConcentrateForces As New List(Of EsConcentrateForce)
        Public Property Text2Ds As New List(Of EsText2D)
        Public Property Tris As New List(Of EsTri)
    End Class

    ''' <summary>Colour with r, g, b, a in 0..1.</summary>
    Public Class EsColor
        Public Property R As Double
        Public Property G As Double
        Public Property B As Double
        Public Property A As Double
        Public Sub New()
        End Sub
        Public Sub New(r As Double, g As Double, b As Double, a As Double)
            Me.R = r : Me.G = g : Me.B = b : Me.A = a
        End Sub
        ''' <summary>Reads "r,g,b" or "r,g,b,a"; an empty string leaves the colour unchanged.</summary>
        Public Sub SetString(s As String)
            Dim p As String() = If(s, "").Split(","c)
            If p.Length < 3 Then Return
            R = Val(p(0)) : G = Val(p(1)) : B = Val(p(2))
            If p.Length > 3 Then A = Val(p(3))
        End Sub
        Public Function GetString() As String
            Return String.Format(CultureInfo.InvariantCulture, "{0},{1},{2},{3}", R, G, B, A)
        End Function
    End Class

    Public Class EsPolygon
        Public Property Vertexs As New List(Of EsPoint)
        Public ReadOnly Property Normal As New EsVector(0, 0, 1)
        Public Property h As Double
        Public Property lineWidth As Double
    End Class

    Public Class EsPoint
        Public Property x As Double
        Public Property y As Double
        Public Property z As Double
        Public Sub New()
        End Sub
        Public Sub New(x As Double, y As Double, z As Double)
            Me.x = x : Me.y = y : Me.z = z
        End Sub
    End Class

    Public Class EsLevel
        Public Property x As Double
        Public Property y As Double
        Public Property z As Double
        Public Property Text As String = ""
    End Class

    Public Class EsLine
        Public Property x1 As Double
        Public Property y1 As Double
        Public Property z1 As Double
        Public Property x2 As Double
        Public Property y2 As Double
        Public Property z2 As Double
        Public Sub New()
        End Sub
        Public Sub New(x1 As Double, y1 As Double, z1 As Double, x2 As Double, y2 As Double, z2 As Double)
            Me.x1 = x1 : Me.y1 = y1 : Me.z1 = z1 : Me.x2 = x2 : Me.y2 = y2 : Me.z2 = z2
        End Sub
    End Class

    Public Class EsWaterLevel
        Public Property x1 As Double
        Public Property y1 As Double
        Public Property z1 As Double
        Public Property x2 As Double
        Public Property y2 As Double
        Public Property z2 As Double
        Public Property Text As String = ""
    End Class

    Public Class EsUniformForce
        Public Property x1 As Double
        Public Property y1 As Double
        Public Property z1 As Double
        Public Property x2 As Double
        Public Property y2 As Double
        Public Property z2 As Double
        Public Property Qx1 As Double
        Public Property Qx2 As Double
        Public Property Qy1 As Double
        Public Property Qy2 As Double
        Public Property Qz1 As Double
        Public Property Qz2 As Double
        Public Property IsLocalCoordinate As Boolean
        Public Property ShowAntiLoadText As Boolean
    End Class

    Public Class EsConcentrateForce
        Public Property x0 As Double
        Public Property y0 As Double
        Public Property z0 As Double
        Public Property Fx As Double
        Public Property Fy As Double
        Public Property Fz As Double
        Public Property ShowAntiLoadText As Boolean
    End Class

    Public Class EsText2D
        Public Property x As Double
        Public Property y As Double
        Public Property z As Double
        Public Property Text As String
        Public Sub New(x As Double, y As Double, z As Double, text As String)
            Me.x = x : Me.y = y : Me.z = z : Me.Text = text
        End Sub
    End Class

    Public Class EsTri
        Public Property P1 As EsPoint
        Public Property P2 As EsPoint
        Public Property P3 As EsPoint
        Public Sub New(x1 As Double, y1 As Double, z1 As Double, x2 As Double, y2 As Double, z2 As Double, x3 As Double, y3 As Double, z3 As Double)
            P1 = New EsPoint(x1, y1, z1) : P2 = New EsPoint(x2, y2, z2) : P3 = New EsPoint(x3, y3, z3)
        End Sub
    End Class

    ''' <summary>Display switches of the view (value type: read, change, assign back).</summary>
    Public Structure EsViewSwitch
        Public Property CoupleNodeNumberSwitch As Boolean
        Public Property NodeNumberSwitch As Boolean
        Public Property MeshNodeNumberSwitch As Boolean
        Public Property BeamNumberSwitch As Boolean
        Public Property EdgeNumberSwitch As Boolean
        Public Property FaceNumberSwitch As Boolean
        Public Property SolidNumberSwitch As Boolean
        Public Property RigidLinkNumberSwitch As Boolean
        Public Property BeamSectionSwitch As Boolean
        Public Property FaceSectionSwitch As Boolean
        Public Property ShapeSwitch As Boolean
        Public Property FaceSwitch As Boolean
        Public Property BeamSwitch As Boolean
        Public Property NodeSwitch As Boolean
        Public Property NodeLoadSwitch As Boolean
        Public Property BeamLoadSwitch As Boolean
        Public Property EdgeLoadSwitch As Boolean
        Public Property FaceLoadSwitch As Boolean
        Public Property SolidLoadSwitch As Boolean
        Public Property NodeLoadTextSwitch As Boolean
        Public Property BeamLoadTextSwitch As Boolean
        Public Property EdgeLoadTextSwitch As Boolean
        Public Property FaceLoadTextSwitch As Boolean
        Public Property SolidLoadTextSwitch As Boolean
        Public Property NodeResultSwitch As Boolean
        Public Property NodeResultTextSwitch As Boolean
        Public Property BeamResultSwitch As Boolean
        Public Property BeamResultTextSwitch As Boolean
        Public Property EdgeResultSwitch As Boolean
        Public Property EdgeResultTextSwitch As Boolean
        Public Property FaceResultSwitch As Boolean
        Public Property FaceResultTextSwitch As Boolean
        Public Property SolidResultSwitch As Boolean
        Public Property SolidResultTextSwitch As Boolean
        Public Property EdgeMeshSwitch As Boolean
        Public Property FaceMeshSwitch As Boolean
        Public Property SolidMeshSwitch As Boolean
        Public Property LocalCoordiateSwitch As Boolean
    End Structure

    ''' <summary>Display scales of the view (value type: read, change, assign back).</summary>
    Public Structure EsViewScale
        Public Property CoordinateScale As Double
        Public Property LocalCoordinateScale As Double
        Public Property NodeSupportScale As Double
        Public Property ElasticFoundationScale As Double
        Public Property LoadScale As Double
        Public Property ResultScale As Double
        Public Property DeformationScale As Double
    End Structure

    ''' <summary>Camera of a view window.</summary>
    Public Class EsViewParameter
        Public Property ViewPosition As New EsPoint
        Public Property ViewCenter As New EsPoint
        Public Property ViewUpVector As New EsVector(0, 0, 1)
        Public Property ViewLeftVector As New EsVector(1, 0, 0)
        Public Property ViewOrientation As New EsVector(0, 1, 0)
        Public Property nearDistance As Double
        Public Property farDistance As Double
        Public Property fovy As Double
    End Class

    ''' <summary>Local axis: origin (x0, y0, z0) and the three axis vectors.</summary>
    Public Class EsAxis
        Public Property x0 As Double
        Public Property y0 As Double
        Public Property z0 As Double
        Public ReadOnly Property Vx As New EsVector(1, 0, 0)
        Public ReadOnly Property Vy As New EsVector(0, 1, 0)
        Public ReadOnly Property Vz As New EsVector(0, 0, 1)
        ''' <summary>Reads "x0,y0,z0;vx,vy,vz;vx,vy,vz;vx,vy,vz" (origin, then the x, y and z axis vectors).</summary>
        Public Sub SetString(s As String)
            Dim parts As String() = s.Split(";"c)
            Dim o As Double() = ParseTriple(parts(0))
            x0 = o(0) : y0 = o(1) : z0 = o(2)
            Dim axes As EsVector() = {Vx, Vy, Vz}
            For i As Integer = 0 To 2
                If parts.Length > i + 1 Then
                    Dim v As Double() = ParseTriple(parts(i + 1))
                    axes(i).Vx = v(0) : axes(i).Vy = v(1) : axes(i).Vz = v(2)
                End If
            Next
        End Sub
        Private Shared Function ParseTriple(s As String) As Double()
            Dim p As String() = s.Split(","c)
            Dim r(2) As Double
            For i As Integer = 0 To Math.Min(2, p.Length - 1)
                r(i) = Val(p(i))
            Next
            Return r
        End Function
    End Class

    ''' <summary>The infinite 2D line through (x1, y1) and (x2, y2).</summary>
    Public Class EsLine2D
        Public Property x1 As Double
        Public Property y1 As Double
        Public Property x2 As Double
        Public Property y2 As Double
        Public Sub New(x1 As Double, y1 As Double, x2 As Double, y2 As Double)
            Me.x1 = x1 : Me.y1 = y1 : Me.x2 = x2 : Me.y2 = y2
        End Sub
        ''' <summary>Intersection of the two infinite lines; parallel lines have none and give NaN coordinates.</summary>
        Public Shared Function GetCrossPoint(a As EsLine2D, b As EsLine2D) As EsPoint2D
            Dim dax As Double = a.x2 - a.x1, day As Double = a.y2 - a.y1
            Dim dbx As Double = b.x2 - b.x1, dby As Double = b.y2 - b.y1
            Dim den As Double = dax * dby - day * dbx
            If den = 0 Then Return New EsPoint2D With {.x = Double.NaN, .y = Double.NaN}
            Dim t As Double = ((b.x1 - a.x1) * dby - (b.y1 - a.y1) * dbx) / den
            Return New EsPoint2D With {.x = a.x1 + t * dax, .y = a.y1 + t * day}
        End Function
    End Class

    Public Class EsPoint2D
        Public Property x As Double
        Public Property y As Double
    End Class

End Namespace
