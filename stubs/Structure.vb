' Working replacement (kind A) for Easy.Structure and Easy.Structure.FiniteElement: plain data holders for materials,
' beams, face and beam sections, supports, step parameters and loads, with their string round trips (node lists,
' bearing-capacity parameters, N-M curves) and the real polygon section geometry (area, centroid, second moments).
' The Es*PropertyForView classes are PropertyGrid adapters that show the picked IDs.
Imports System.ComponentModel
Imports System.Globalization

Namespace Easy.Structure

    Public Class EsMaterial
        Public Property ID As Integer
        Public Property MaterialType As Integer
        Public Property Name As String = ""
        Public Property E As Double
        Public Property Kirchoff As Double
        Public Property Mu As Double
        Public Property UnitWeight As Double
        Public Property fc As Double
        Public Property fck As Double
        Public Property fcu As Double
        Public Property ft As Double
        Public Property ftk As Double
        Public Property fv As Double
    End Class

    Public Class EsBeam
        Public Property ID As Integer
        Public Property StructureType As Integer
        Public Property GroupID As Integer
        Public Property SectionID As Integer
        Public Property N1 As Integer
        Public Property N2 As Integer
        Public Property Tag As String = ""
    End Class

    ''' <summary>Plate section; FoundationType 2 is an elastic foundation with k1..k3 along the three given points.</summary>
    Public Class EsFaceSection
        Public Property ID As Integer
        Public Property MaterialID As Integer
        Public Property FoundationType As Integer
        Public Property ThicknessType As Integer
        Public Property Name As String = ""
        Public Property h1 As Double
        Public Property h2 As Double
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

    ''' <summary>Beam section. StartNode/EndNode hold the outline as rows (u, v, flag); index 1 is the start, 2 the end.</summary>
    Public Class EsBeamSection
        Public Property ID As Integer
        Public Property MaterialID As Integer
        Public Property MaterialID2 As Integer
        Public Property SuperPositionStep As Integer
        Public Property SuperPositionSectionID As Integer
        Public Property SuperPositionReleaseID As Integer
        Public Property SuperPositionFoundationID As Integer
        Public Property SectionType As Integer
        Public Property SectionIndex As Integer
        Public Property SectionSubIndex As Integer
        Public Property NNode As Integer
        Public Property Name As String = ""
        Public Property GeometeryParameterString As String = ""
        Public Property IsLocalEccentric As Boolean
        Public Property IsCircle As Boolean
        Public Property IsSteelSection As Boolean
        Public Property IsUniformSection As Boolean = True
        Public Property Theta As Double
        Public Property StartX0 As Double
        Public Property StartY0 As Double
        Public Property EndX0 As Double
        Public Property EndY0 As Double
        Public Property A1 As Double
        Public Property A2 As Double
        Public Property Ix1 As Double
        Public Property Ix2 As Double
        Public Property Iy1 As Double
        Public Property Iy2 As Double
        Public Property Iz1 As Double
        Public Property Iz2 As Double
        Public Property Wx1 As Double
        Public Property Wx2 As Double
        Public Property Wy11 As Double
        Public Property Wy12 As Double
        Public Property Wy21 As Double
        Public Property Wy22 As Double
        Public Property Wz11 As Double
        Public Property Wz12 As Double
        Public Property Wz21 As Double
        Public Property Wz22 As Double
        Public Property Dx1 As Double
        Public Property Dx2 As Double
        Public Property Dy1 As Double
        Public Property Dy2 As Double
        Public Property Dz1 As Double
        Public Property Dz2 As Double
        Public Property StartDiameter As Double
        Public Property EndDiameter As Double
        ''' <summary>Pre-sized for 8 nodes so that the program can fill StartNode(i, 0..2) directly.</summary>
        Public Property StartNode As Double(,) = New Double(7, 2) {}
        Public Property EndNode As Double(,) = New Double(7, 2) {}
        Public ReadOnly Property BeamSectionBearingCapcity As New EsBeamSectionBearingCapcityParameter
        Public ReadOnly Property SteelBeamSection As New EsSectionStringPart
        Public ReadOnly Property UnUniformBeamSection As New EsSectionStringPart
        Public ReadOnly Property ForceCoeff As New EsSectionStringPart
        Public ReadOnly Property Color As New Easy.EsColor(0.5, 0.5, 0.5, 0)

        ''' <summary>Reads "u,v,flag;u,v,flag;..." into StartNode and sets NNode to the node count.</summary>
        Public Sub SetStartNodeString(s As String)
            NNode = 0
            StartNode = ParseNodes(s, NNode)
        End Sub
        Public Sub SetEndNodeString(s As String)
            EndNode = ParseNodes(s, 0)
        End Sub
        Public Function GetStartNodeString() As String
            Return NodesToString(StartNode, NNode)
        End Function
        Public Function GetEndNodeString() As String
            Return NodesToString(EndNode, NNode)
        End Function

        ''' <summary>Area, centroidal second moments and section moduli of the start and end outlines (shoelace formulas).</summary>
        Public Sub ComputeSectionGeometryPopertyByNode()
            Dim g As Double() = PolygonProperties(StartNode, NNode)
            A1 = g(0) : Iy1 = g(1) : Iz1 = g(2) : Wy11 = g(3) : Wy12 = g(4) : Wz11 = g(5) : Wz12 = g(6)
            g = PolygonProperties(EndNode, NNode)
            A2 = g(0) : Iy2 = g(1) : Iz2 = g(2) : Wy21 = g(3) : Wy22 = g(4) : Wz21 = g(5) : Wz22 = g(6)
        End Sub

        ''' <summary>Returns A, Iy = ∫(v-vc)²dA, Iz = ∫(u-uc)²dA, Wy top/bottom (Iy over the v distances), Wz right/left.</summary>
        Private Shared Function PolygonProperties(p As Double(,), n As Integer) As Double()
            Dim a, su, sv, suu, svv As Double
            For i As Integer = 0 To n - 1
                Dim j As Integer = (i + 1) Mod n
                Dim c As Double = p(i, 0) * p(j, 1) - p(j, 0) * p(i, 1)
                a += c
                su += (p(i, 0) + p(j, 0)) * c
                sv += (p(i, 1) + p(j, 1)) * c
                suu += (p(i, 0) ^ 2 + p(i, 0) * p(j, 0) + p(j, 0) ^ 2) * c
                svv += (p(i, 1) ^ 2 + p(i, 1) * p(j, 1) + p(j, 1) ^ 2) * c
            Next
            Dim r(6) As Double
            If n < 3 OrElse a = 0 Then Return r
            a /= 2
            Dim uc As Double = su / (6 * a), vc As Double = sv / (6 * a)
            Dim sg As Double = Math.Sign(a)
            r(0) = Math.Abs(a)
            r(1) = sg * svv / 12 - r(0) * vc * vc
            r(2) = sg * suu / 12 - r(0) * uc * uc
            Dim umin, umax, vmin, vmax As Double
            umin = Double.MaxValue : vmin = Double.MaxValue : umax = Double.MinValue : vmax = Double.MinValue
            For i As Integer = 0 To n - 1
                umin = Math.Min(umin, p(i, 0)) : umax = Math.Max(umax, p(i, 0))
                vmin = Math.Min(vmin, p(i, 1)) : vmax = Math.Max(vmax, p(i, 1))
            Next
            r(3) = r(1) / (vmax - vc) : r(4) = r(1) / (vc - vmin)
            r(5) = r(2) / (umax - uc) : r(6) = r(2) / (uc - umin)
            Return r
        End Function

        ''' <summary>Node rows of "u,v,flag;..."; n receives the count. An empty string gives the empty 8-node array.</summary>
        Private Shared Function ParseNodes(s As String, ByRef n As Integer) As Double(,)
            Dim items As String() = If(s, "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            n = items.Length
            If n = 0 Then Return New Double(7, 2) {}
            Dim r(n - 1, 2) As Double
            For i As Integer = 0 To n - 1
                Dim v As String() = items(i).Split(","c)
                For k As Integer = 0 To Math.Min(2, v.Length - 1)
                    r(i, k) = Val(v(k))
                Next
            Next
            Return r
        End Function

        Private Shared Function NodesToString(p As Double(,), n As Integer) As String
            Dim items As New List(Of String)
            For i As Integer = 0 To Math.Min(n, p.GetLength(0)) - 1
                items.Add(String.Format(CultureInfo.InvariantCulture, "{0},{1},{2}", p(i, 0), p(i, 1), p(i, 2)))
            Next
            Return String.Join(";", items)
        End Function
    End Class

    ''' <summary>A serialised section part kept as the text it was given (steel section, non-uniform section, force coefficients).</summary>
    Public Class EsSectionStringPart
        Public Property Text As String = ""
        Public Sub SetString(s As String)
            Text = If(s, "")
        End Sub
        Public Function GetString() As String
            Return Text
        End Function
    End Class

    Public Class EsPreStressValue
        Public Property SigmaPc As Double
        Public Property Alphact As Double
        Public Property Gamma As Double
    End Class

    Public Class EsLimitValue
        Public Property MaxLimitValue As Double
        Public Property MinLimitValue As Double
    End Class

    Public Class EsSectionReinforcementParameter
        Public Property CheckPermitNRatio As Boolean
        Public Property LimitCoverThickness1 As Double
        Public Property LimitCoverThickness2 As Double
        Public Property LimitCrackWidth1 As Double
        Public Property LimitCrackWidth2 As Double
        Public Property ReinforcementBarDiameter As Double
        Public Property ReinforcementE As Double
        Public Property ReinforcementFy As Double
        Public Property RatioOfReinforcement As Double
        Public Property StirrupBarDiameter As Double
        Public Property StirrupFy As Double
    End Class

    ''' <summary>Bearing-capacity check settings of a beam section; GetString/SetString round-trip them as "a|b|c|d|curve".</summary>
    Public Class EsBeamSectionBearingCapcityParameter
        Public Property CapcityCheckType As Integer
        Public ReadOnly Property PreStressValue As New EsPreStressValue
        Public ReadOnly Property M_B As New EsLimitValue
        Public ReadOnly Property N_B As New EsLimitValue
        Public ReadOnly Property S_B As New EsLimitValue
        Public ReadOnly Property M_C As New EsLimitValue
        Public ReadOnly Property N_C As New EsLimitValue
        Public ReadOnly Property S_C As New EsLimitValue
        Public ReadOnly Property CapcityCurve As New EsValue2s
        Public ReadOnly Property ReinforcementParameter As New EsSectionReinforcementParameter

        Private Function Limits() As EsLimitValue()
            Return {M_B, N_B, S_B, M_C, N_C, S_C}
        End Function

        Public Function GetString() As String
            Dim inv As CultureInfo = CultureInfo.InvariantCulture
            Dim lim As New List(Of String)
            For Each l As EsLimitValue In Limits()
                lim.Add(l.MaxLimitValue.ToString("R", inv)) : lim.Add(l.MinLimitValue.ToString("R", inv))
            Next
            Dim p As EsSectionReinforcementParameter = ReinforcementParameter
            Dim re As Double() = {If(p.CheckPermitNRatio, 1, 0), p.LimitCoverThickness1, p.LimitCoverThickness2, p.LimitCrackWidth1,
                p.LimitCrackWidth2, p.ReinforcementBarDiameter, p.ReinforcementE, p.ReinforcementFy, p.RatioOfReinforcement,
                p.StirrupBarDiameter, p.StirrupFy}
            Return CapcityCheckType & "|" & String.Join(",", {PreStressValue.SigmaPc, PreStressValue.Alphact, PreStressValue.Gamma}.Select(Function(v) v.ToString("R", inv))) &
                "|" & String.Join(",", lim) & "|" & String.Join(",", re.Select(Function(v) v.ToString("R", inv))) & "|" & CapcityCurve.GetString()
        End Function

        ''' <summary>Reads what GetString wrote; an empty string leaves every value unchanged.</summary>
        Public Sub SetString(s As String)
            Dim parts As String() = If(s, "").Split("|"c)
            If parts.Length < 5 Then Return
            CapcityCheckType = CInt(Val(parts(0)))
            Dim ps As Double() = Nums(parts(1))
            PreStressValue.SigmaPc = ps(0) : PreStressValue.Alphact = ps(1) : PreStressValue.Gamma = ps(2)
            Dim lv As Double() = Nums(parts(2))
            Dim ls As EsLimitValue() = Limits()
            For i As Integer = 0 To 5
                ls(i).MaxLimitValue = lv(2 * i) : ls(i).MinLimitValue = lv(2 * i + 1)
            Next
            Dim re As Double() = Nums(parts(3))
            With ReinforcementParameter
                .CheckPermitNRatio = re(0) <> 0 : .LimitCoverThickness1 = re(1) : .LimitCoverThickness2 = re(2)
                .LimitCrackWidth1 = re(3) : .LimitCrackWidth2 = re(4) : .ReinforcementBarDiameter = re(5) : .ReinforcementE = re(6)
                .ReinforcementFy = re(7) : .RatioOfReinforcement = re(8) : .StirrupBarDiameter = re(9) : .StirrupFy = re(10)
            End With
            CapcityCurve.SetString(parts(4))
        End Sub

        Private Shared Function Nums(s As String) As Double()
            Return s.Split(","c).Select(Function(v) Val(v)).ToArray()
        End Function
    End Class

    Public Class EsValue2
        Public Property V1 As Double
        Public Property V2 As Double
    End Class

    ''' <summary>A polyline of (V1, V2) points, such as an N-M curve; string form "v1,v2;v1,v2;...".</summary>
    Public Class EsValue2s
        Public Property Values As New List(Of EsValue2)

        ''' <summary>Extremes of the points: (min V1, min V2, max V1, max V2); all 0 when there are no points.</summary>
        Public Sub GetMaxMinValue(ByRef MinV1 As Double, ByRef MinV2 As Double, ByRef MaxV1 As Double, ByRef MaxV2 As Double)
            MinV1 = 0 : MinV2 = 0 : MaxV1 = 0 : MaxV2 = 0
            If Values.Count = 0 Then Return
            MinV1 = Values.Min(Function(v) v.V1) : MaxV1 = Values.Max(Function(v) v.V1)
            MinV2 = Values.Min(Function(v) v.V2) : MaxV2 = Values.Max(Function(v) v.V2)
        End Sub

        Public Sub SetString(s As String)
            Values.Clear()
            For Each item As String In If(s, "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim p As String() = item.Split(","c)
                Values.Add(New EsValue2 With {.V1 = Val(p(0)), .V2 = Val(p(1))})
            Next
        End Sub

        Public Function GetString() As String
            Return String.Join(";", Values.Select(Function(v) v.V1.ToString("R", CultureInfo.InvariantCulture) & "," & v.V2.ToString("R", CultureInfo.InvariantCulture)))
        End Function
    End Class

    ''' <summary>PropertyGrid adapter base: shows the IDs of the picked objects.</summary>
    Public MustInherit Class EsPropertyForView
        <Browsable(False)> Public ReadOnly Property IDs As List(Of Integer)
        Public Sub New(ids As List(Of Integer))
            Me.IDs = If(ids, New List(Of Integer))
        End Sub
        <DisplayName("数量")> Public ReadOnly Property Count As Integer
            Get
                Return IDs.Count
            End Get
        End Property
        <DisplayName("编号")> Public ReadOnly Property IDList As String
            Get
                Return String.Join(",", IDs)
            End Get
        End Property
    End Class

    Public Class EsNodePropertyForView
        Inherits EsPropertyForView
        Public Sub New(ids As List(Of Integer))
            MyBase.New(ids)
        End Sub
    End Class

    Public Class EsBeamPropertyForView
        Inherits EsPropertyForView
        Public Sub New(ids As List(Of Integer))
            MyBase.New(ids)
        End Sub
    End Class

    Public Class EsEdgePropertyForView
        Inherits EsPropertyForView
        Public Sub New(ids As List(Of Integer))
            MyBase.New(ids)
        End Sub
    End Class

    Public Class EsFacePropertyForView
        Inherits EsPropertyForView
        Public Sub New(ids As List(Of Integer))
            MyBase.New(ids)
        End Sub
    End Class

    Public Class EsSolidPropertyForView
        Inherits EsPropertyForView
        Public Sub New(ids As List(Of Integer))
            MyBase.New(ids)
        End Sub
    End Class

    Public Class EsRigidLinkPropertyForView
        Inherits EsPropertyForView
        Public Sub New(ids As List(Of Integer))
            MyBase.New(ids)
        End Sub
    End Class

    Public Class EsCoupleNodePropertyForView
        Inherits EsPropertyForView
        Public Sub New(ids As List(Of Integer))
            MyBase.New(ids)
        End Sub
    End Class

End Namespace

Namespace Easy.Structure.FiniteElement

    ''' <summary>Nodal support: fixed directions (Ux..Rotz) and spring stiffnesses (Kx..KRotz).</summary>
    Public Class EsSupport
        Public Property ID As Integer
        Public Property Name As String = ""
        Public Property Ux As Boolean
        Public Property Uy As Boolean
        Public Property Uz As Boolean
        Public Property Rotx As Boolean
        Public Property Roty As Boolean
        Public Property Rotz As Boolean
        Public Property Kx As Double
        Public Property Ky As Double
        Public Property Kz As Double
        Public Property KRotx As Double
        Public Property KRoty As Double
        Public Property KRotz As Double
    End Class

    Public Class EsEdgeRelease
        Public Property ID As Integer
        Public Property LRx As Boolean
    End Class

    ''' <summary>A pair of IDs: in a step, FromID is replaced by ToID.</summary>
    Public Class EsID2
        Public Property FromID As Integer
        Public Property ToID As Integer
        Public Sub New(FromID As Integer, ToID As Integer)
            Me.FromID = FromID : Me.ToID = ToID
        End Sub
    End Class

    Public Class EsDisablePropertyList
        Public Property Supports As New List(Of Integer)
        Public Property EdgeReleases As New List(Of Integer)
    End Class

    Public Class EsPropertyChangeToList
        Public Property Supports As New List(Of EsID2)
        Public Property FaceSections As New List(Of EsID2)
    End Class

    ''' <summary>What a construction step disables and which properties it swaps.</summary>
    Public Class EsStepSolveParameter
        Public ReadOnly Property DisablePropertyList As New EsDisablePropertyList
        Public ReadOnly Property PropertyChangeToList As New EsPropertyChangeToList
    End Class

    ''' <summary>Base of the load records handed to EasyStructureData.AddLoad; ID is the edge or face it acts on.</summary>
    Public MustInherit Class EsStructureLoad
        Public Property ID As Integer
    End Class

    Public Class EsLoadLocalTrapeziumUniformOnEdge
        Inherits EsStructureLoad
        Public Property IsRelative As Boolean
        Public Property x1 As Double
        Public Property x2 As Double
        Public Property Qx1 As Double
        Public Property Qx2 As Double
        Public Property Qy1 As Double
        Public Property Qy2 As Double
        Public Property Qz1 As Double
        Public Property Qz2 As Double
        Public Property Mx1 As Double
        Public Property Mx2 As Double
        Public Property My1 As Double
        Public Property My2 As Double
        Public Property Mz1 As Double
        Public Property Mz2 As Double
    End Class

    Public Class EsLoadUniformOnFace
        Inherits EsStructureLoad
        Public Property Qx As Double
        Public Property Qy As Double
        Public Property Qz As Double
    End Class

    Public Class EsLoadLocalTrapeziumUniformOnFace
        Inherits EsStructureLoad
        Public Property Type As Integer
        Public Property Qx1 As Double
        Public Property Qx2 As Double
        Public Property Qx3 As Double
        Public Property Qy1 As Double
        Public Property Qy2 As Double
        Public Property Qy3 As Double
        Public Property Qz1 As Double
        Public Property Qz2 As Double
        Public Property Qz3 As Double
        Public Property X1 As Double
        Public Property X2 As Double
        Public Property X3 As Double
        Public Property Y1 As Double
        Public Property Y2 As Double
        Public Property Y3 As Double
        Public Property Z1 As Double
        Public Property Z2 As Double
        Public Property Z3 As Double
        Public Property Vertexs As New List(Of Easy.EsPoint)
    End Class

    Public Class EsLoadLineForceOnFace
        Inherits EsStructureLoad
        Public Property X1 As Double
        Public Property X2 As Double
        Public Property Y1 As Double
        Public Property Y2 As Double
        Public Property Z1 As Double
        Public Property Z2 As Double
        Public Property Qx1 As Double
        Public Property Qx2 As Double
        Public Property Qy1 As Double
        Public Property Qy2 As Double
        Public Property Qz1 As Double
        Public Property Qz2 As Double
    End Class

    Public Class EsLoadForceOnFace
        Inherits EsStructureLoad
        Public Property X As Double
        Public Property Y As Double
        Public Property Z As Double
        Public Property Fx As Double
        Public Property Fy As Double
        Public Property Fz As Double
        Public Property Mx As Double
        Public Property My As Double
        Public Property Mz As Double
    End Class

End Namespace
