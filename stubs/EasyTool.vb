' Stand-in (kind B, plain stand-in for the outside engines of Easy.EasyTool): the data holders that src/ fills
' and reads, and the wall, settlement, bearing, pile and soil-DEM engines. The engines do no engineering: they
' return objects shaped by what they are handed (one entry per load case, combination, pile or soil layer),
' with values only where they are a plain copy of the inputs, else 0.
Namespace Easy.EasyTool

    Public Enum EsTLFoundationBearingSolveType
        DoubleBucketSoilBearingForm = 0
    End Enum

    Public Enum EsTLFoundationShapeType
        OuterFoundation = 0
    End Enum

    Public Interface EsTLWithPlaneStructure
        Function GetPlane() As EsTLPlaneStructure
    End Interface

    '---------------------------------------------------------------- materials and soils
    Public Class EsTLMaterial
        Public Property ID As Integer
        Public Property Name As String = ""
        Public Property E As Double
        Public Property mu As Double
        Public Property Weight As Double
    End Class

    Public Class EsTLSoilEP
        Public Property e As Double
        Public Property p As Double
        Public Sub New(e As Double, p As Double)
            Me.e = e : Me.p = p
        End Sub
    End Class

    Public Class EsTLSoil
        Public Property ID As Integer
        Public Property Name As String = ""
        Public Property OverWaterWeight As Double
        Public Property UnderWaterWeight As Double
        Public Property OverWaterPhi As Double
        Public Property OverWaterC As Double
        Public Property UnderWaterPhi As Double
        Public Property UnderWaterC As Double
        Public Property SideResistance As Double
        Public Property EndResistance As Double
        Public Property Es As Double
        Public Property M As Double
        Public Property fak As Double
        Public Property SoilEP As New List(Of EsTLSoilEP)
    End Class

    Public Class EsTLSoilLayer
        Public Property ID As Integer
        Public Property Soil As EsTLSoil
        Public Property UpLevel As Double
        Public Property DownLevel As Double
        Public Property PullCoeffcient As Double
        Public Property SideIncreaseCoeffcient As Double
        Public Property SideSizeCoeffcient As Double
        Public Property EndIncreaseCoeffcient As Double
        Public Property EndSizeCoeffcient As Double
    End Class

    Public Class EsTLWaterLevel
        Public Property ID As Integer
        Public Property WaterLevel As Double
        Public Property WaterHead As Double
        Public Property BottomWaterHead As Double
        Public Sub New(ID As Integer, WaterLevel As Double, WaterHead As Double, BottomWaterHead As Double)
            Me.ID = ID : Me.WaterLevel = WaterLevel : Me.WaterHead = WaterHead : Me.BottomWaterHead = BottomWaterHead
        End Sub
    End Class

    '---------------------------------------------------------------- piles and foundations
    Public Class EsTLPileSection
        Public Property ID As Integer
        Public Property Material As EsTLMaterial
        Public Property Type As Integer
        Public Property Parameter1 As Double
        Public Property Parameter2 As Double
        Public Property IsDrillingPile As Integer
        Public Property JamCoeff As Double
        Public Property PermitShearforce As Double
        Public Sub New(ID As Integer, Material As EsTLMaterial, Type As Integer, Parameter1 As Double, Parameter2 As Double, IsDrillingPile As Integer, JamCoeff As Double, PermitShearforce As Double)
            Me.ID = ID : Me.Material = Material : Me.Type = Type : Me.Parameter1 = Parameter1 : Me.Parameter2 = Parameter2
            Me.IsDrillingPile = IsDrillingPile : Me.JamCoeff = JamCoeff : Me.PermitShearforce = PermitShearforce
        End Sub
    End Class

    Public Class EsTLPile
        Public Property ID As Integer
        Public Property N As Integer
        Public Property PileProperty As Integer
        Public Property SupportID As Integer
        Public Property PileTopLevel As Double
        Public Property PileTipLevel As Double
        Public Property x As Double
        Public Property y As Double
        Public Property Section As EsTLPileSection
        Public Property PilePressureResistanceForce As Double
        Public Property PilePullResistanceForce As Double
        Public Property GroupPileCoeffH As Double
        Public Property GroupPileCoeffV As Double
        Public Property Sepratation As Double
        Public Property EmbedDepth As Double
    End Class

    Public Class EsTLPileComputeParameter
        Public Property IsSeismic As Boolean
        Public Property PressureAdjustCoeffcient As Double
        Public Property PressureResistanceCoeffcient As Double
        Public Property PullResistanceCoeffcient As Double
        Public Property PullSelfWeightResistanceCoeffcient As Double
        Public Property SeismicPressureAdjustCoeffcient As Double
    End Class

    Public Class EsTLPilePlatformFoundationComputeParameter
        Inherits EsTLPileComputeParameter
        Public Property FoundationLambda As Double
        Public Property FoundationBeta As Double
        Public Property FoundationAntiSeismicAdjustCoeffcient As Double
    End Class

    Public Class EsTLPileStableResult
        Public Property ID As Integer
        Public Property PilePressureForce As Double
        Public Property PilePullForce As Double
        Public Property SoilPressure As Double
        Public Property PilePressureResistanceForce As Double
        Public Property PilePullResistanceForce As Double
        Public Property AC As Double
        Public Property SoilBearing As Double
        Public Property N As Double
        Public Property R As Double
        Public Property IsPressureResistanceOk As Boolean
        Public Property IsPullResistanceOk As Boolean
    End Class

    Public Class EsTLPilePlatformStructure
        Public Property B As Double
        Public Property L As Double
        Public Property x0 As Double
        Public Property BottomLevel As Double
        Public Property Piles As New List(Of EsTLPile)
        Public Property IsSoilPileAll As Boolean
        Public Property SoilLayers As New List(Of EsTLSoilLayer)
    End Class

    Public Class EsTLFoundation
        Public Property B As Double
        Public Property L As Double
        Public Property x0 As Double
        Public Property WaterLevel As Double
        Public Property FoundationBottomLevel As Double
        Public Property GroundLevel As Double
        Public Property SoilLayers As New List(Of EsTLSoilLayer)
        Public Property FoundationShapeType As EsTLFoundationShapeType
        Public Property OutLinePoints As New List(Of EsTLPoint2D)
    End Class

    Public Class EsTLFoundationComputeParameter
        Public Property mb As Double
        Public Property md As Double
        Public Property fa As Double
        Public Property ImportanceCoefficient As Double
        Public Property ResitanceCoefficient As Double
        Public Property IsGivenFa As Boolean
        Public Property FoundationBearingSolveType As EsTLFoundationBearingSolveType
    End Class

    Public Class EsTLFoundationResult
        Public Property M As Double
        Public Property FH As Double
        Public Property Fv As Double
        Public Property x0 As Double
        Public Property MaxS As Double
        Public Property MinS As Double
        Public Property AverageS As Double
        Public Property fak As Double
        Public Property Vd As Double
        Public Property Fd As Double
        Public Property IsFoundationOk As Boolean
    End Class

    Public Class EsTLPilePlatformFoundationResult
        Inherits EsTLFoundationResult
        Public Property PileResults As New List(Of EsTLPileStableResult)
    End Class

    Public NotInheritable Class EsTLCommonParameter
        Public Shared Property AverageWaterlevel As Double
    End Class

    '---------------------------------------------------------------- external loads (input of ComputeLoad)
    Public Class EsTLWaveLoad
        Public Property ID As Integer
        Public Property Direction As Integer
        Public Property WaterLevelID As Integer
        Public Property WaterLevel As Double
        Public Property WaveH As Double
        Public Property WaveL As Double
        Public Property WaveT As Double
        Public Sub New(ID As Integer, Direction As Integer, WaterLevelID As Integer, WaterLevel As Double, WaveH As Double, WaveL As Double, WaveT As Double)
            Me.ID = ID : Me.Direction = Direction : Me.WaterLevelID = WaterLevelID : Me.WaterLevel = WaterLevel
            Me.WaveH = WaveH : Me.WaveL = WaveL : Me.WaveT = WaveT
        End Sub
    End Class

    Public Class EsTLGroundUniformLoad
        Public Property X1 As Double
        Public Property X2 As Double
        Public Property Q1 As Double
        Public Property Q2 As Double
        Public Property Z As Double
        Public Sub New()
        End Sub
        Public Sub New(x1 As Double, x2 As Double, q1 As Double, q2 As Double, z As Double)
            Me.X1 = x1 : Me.X2 = x2 : Me.Q1 = q1 : Me.Q2 = q2 : Me.Z = z
        End Sub
    End Class

    Public Class EsTLGroundConcentrateLoad
        Public Property X As Double
        Public Property F As Double
    End Class

    Public Class EsTLGroundLoad
        Public Property LoadID As Integer
        Public Property WaterLevel As Double
        Public Property IsSeismicLoad As Boolean
        Public Property UniformLoads As New List(Of EsTLGroundUniformLoad)
        Public Property ConcentrateLoads As New List(Of EsTLGroundConcentrateLoad)
    End Class

    Public Class EsTLGroundLoadList
        Public Property UniformLoadList As New List(Of EsTLGroundUniformLoad)
    End Class

    Public Class EsTLMooringLoad
        Public Property LoadID As Integer
        Public Property AreaID As Integer
        Public Property MoorAlpha As Double
        Public Property MoorBeta As Double
        Public Property MoorForce As Double
        Public Property Moorx As Double
    End Class

    Public Class EsTLLocalBoxPressure
        Public Property BoxID As Integer
        Public Property Q As Double
    End Class

    Public Class EsTLAirPressureParameter
        Public Property IsLocalPressure As Boolean
        Public Property SoilHeigh As Double
        Public Property WholePressure As Double
        Public Property LocalPressures As New List(Of EsTLLocalBoxPressure)
    End Class

    Public Class EsTLSeismicParameter_
        Public Property SoilSeismicIntensity As Double
        Public Property C As Double
        Public Property Kh As Double
        Public Property Kv As Double
        Public Property WeightStructureType As Integer
        Public Property WeightStructureUpLevel As Double
        Public Property WeightStructureDownLevel As Double
    End Class

    Public Class EsTLSwimParameter_
        Public Property OutWaterHeight As Double
    End Class

    Public Class EsTLLoadOnWall
        Public Property WaterLevels As New List(Of EsTLWaterLevel)
        Public Property WaveLoads As New List(Of EsTLWaveLoad)
        Public Property GroundLoads As New List(Of EsTLGroundLoad)
        Public Property MooringLoads As New List(Of EsTLMooringLoad)
        Public Property AirPressureLoads As New List(Of EsTLAirPressureParameter)
        Public Property SeismicParameter As New EsTLSeismicParameter_
        Public Property SwimParameter As New EsTLSwimParameter_
    End Class

    '---------------------------------------------------------------- load results (output of ComputeLoad)
    Public Class EsTLPressure
        Public Property x1 As Double
        Public Property x2 As Double
        Public Property y1 As Double
        Public Property y2 As Double
        Public Property Px1 As Double
        Public Property Px2 As Double
        Public Property Py1 As Double
        Public Property Py2 As Double
    End Class

    Public Class EsTLForce_
        Public Property x As Double
        Public Property y As Double
        Public Property Fx As Double
        Public Property Fy As Double
    End Class

    Public Class EsTLSelfWeightForce_
        Public Property Fv As Double
        Public Property x As Double
        Public Property y As Double
        Public Property Fvf As Double
        Public Property xf As Double
        Public Property yf As Double
        Public Property Fvif As Double
        Public Property xif As Double
        Public Property yif As Double
        Public Property InSideSoilVeticalPressureCoeff As Double
    End Class

    Public Class EsTLWallOverturnForce
        Public Property MH As Double
        Public Property MV As Double
        Public Function Copy() As EsTLWallOverturnForce
            Return New EsTLWallOverturnForce With {.MH = MH, .MV = MV}
        End Function
        Public Sub SetCoeff(Coeff As Double)
            MH *= Coeff : MV *= Coeff
        End Sub
        Public Sub Add(Force As EsTLWallOverturnForce)
            MH += Force.MH : MV += Force.MV
        End Sub
    End Class

    Public Class EsTLWallSlideForce
        Public Property x As Double
        Public Property y As Double
        Public Property FV As Double
        Public Property FH As Double
        Public Function Copy() As EsTLWallSlideForce
            Return New EsTLWallSlideForce With {.x = x, .y = y, .FV = FV, .FH = FH}
        End Function
        Public Sub SetCoeff(Coeff As Double)
            FV *= Coeff : FH *= Coeff
        End Sub
        Public Sub Add(Force As EsTLWallSlideForce)
            FV += Force.FV : FH += Force.FH
        End Sub
    End Class

    Public Class EsTLPlaneUniformLoad
        Public Property LoadID As Integer
        Public Property PlaneID As Integer
        Public Property y1 As Double
        Public Property y2 As Double
        Public Property Q1 As Double
        Public Property Q2 As Double
        Public Property Vx As Double
        Public Property Vy As Double
        Public Property Vz As Double
        Public Property IsFullOnPlane As Boolean
    End Class

    Public Class EsTLPlaneBoundLoad
        Public Property LoadID As Integer
        Public Property BoundID As Integer
        Public Property x1 As Double
        Public Property x2 As Double
        Public Property y1 As Double
        Public Property y2 As Double
        Public Property z1 As Double
        Public Property z2 As Double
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

    Public Class EsTLPlaneLineUniformLoad
        Public Property LoadID As Integer
        Public Property PlaneID As Integer
        Public Property F As Double
        Public Property y As Double
        Public Property Vx As Double
        Public Property Vy As Double
        Public Property Vz As Double
    End Class

    Public Class EsTLPlaneConcentrateLoad
        Public Property LoadID As Integer
        Public Property PlaneID As Integer
        Public Property F As Double
        Public Property x As Double
        Public Property y As Double
        Public Property Vx As Double
        Public Property Vy As Double
        Public Property Vz As Double
    End Class

    ''' <summary>One load case; the *ForceList dictionaries are keyed by wall AreaID.</summary>
    Public Class EsTLWallLoadResult
        Public Property LoadID As Integer
        Public Property Pressures As New List(Of EsTLPressure)
        Public Property ComputeActivateSoilPressures As New List(Of EsTLPressure)
        Public Property BottomPressures As New List(Of EsTLPressure)
        Public Property Forces As New List(Of EsTLForce_)
        Public Property UPConcentrateForces As New List(Of EsTLForce_)
        Public Property UPUniformForces As New List(Of EsTLPressure)
        Public Property SelfWeightForces As New List(Of EsTLSelfWeightForce_)
        Public Property FrontOverturnForceList As New Dictionary(Of Integer, EsTLWallOverturnForce)
        Public Property BackOverturnForceList As New Dictionary(Of Integer, EsTLWallOverturnForce)
        Public Property FrontOverturnWithAllSoilForceList As New Dictionary(Of Integer, EsTLWallOverturnForce)
        Public Property BackOverturnWithAllSoilForceList As New Dictionary(Of Integer, EsTLWallOverturnForce)
        Public Property SlideForceList As New Dictionary(Of Integer, EsTLWallSlideForce)
        Public Property PlateUniformLoads As New List(Of EsTLPlaneUniformLoad)
        Public Property PlateBoundLoads As New List(Of EsTLPlaneBoundLoad)
        Public Property PlateLineUniformLoads As New List(Of EsTLPlaneLineUniformLoad)
        Public Property PlateConcentrateLoads As New List(Of EsTLPlaneConcentrateLoad)
    End Class

    Public Class EsTLSumForceStructure
        Public Property ID As Integer
        Public Property M As Double
        Public Property FV As Double
        Public Property FH As Double
        Public Property HasSeismic As Boolean
        Public Property ForceLocation As Integer
        Public Sub New(ID As Integer, M As Double, FV As Double, FH As Double, HasSeismic As Boolean, ForceLocation As Integer)
            Me.ID = ID : Me.M = M : Me.FV = FV : Me.FH = FH : Me.HasSeismic = HasSeismic : Me.ForceLocation = ForceLocation
        End Sub
    End Class

    '---------------------------------------------------------------- stability (input and output of CheckWallStableWithPile)
    Public Class EsTLStableParameter_
        Public Property ImportanceCoeffcient As Double
        Public Property CodeName As String = ""
        Public Property PermitOverTurnStableCoefficient1 As Double
        Public Property PermitOverTurnStableCoefficient2 As Double
        Public Property PermitOverTurnStableCoefficient3 As Double
        Public Property PermitSlideStableCoefficient1 As Double
        Public Property PermitSlideStableCoefficient2 As Double
        Public Property PermitSlideStableCoefficient3 As Double
        Public Property WithBottomFrictionForce As Boolean
        Public Property PileStableCoeff As Double
    End Class

    Public Class EsTLWallSolveParameter
        Public Property SructureBuoyantForceSolveType As Integer
        Public Property IsQOnBack As Boolean
        Public Property IsQOnTop As Boolean
        Public Property IsActiveSoilPressureOnFront As Boolean
        Public Property PassiveSoilPressureReduceCoeff As Double
        Public Property StableParameter As New EsTLStableParameter_
        Public Property WallBottomx1 As Double
        Public Property WallBottomx2 As Double
        Public Property Fak As Double
        Public Property ReComputeOverTurnPoint As Boolean
    End Class

    Public Class EsTLStableLoadProperty
        Public Property ID As Integer
        Public Property LoadProperty As Integer
        Public Property WaterLevelProperty As Integer
        Public Property Coefficient1 As Double
        Public Property Coefficient2 As Double
        Public Property Coefficient3 As Double
    End Class

    Public Class EsTLCombinationParamter
        Public Property BackOrFront As Integer
        Public Property CombinationID As Integer
        Public Property CombinationType As Integer
        Public Property LoadList As New List(Of Integer)
    End Class

    Public Class EsTLStableLoadCombination
        Public Property LoadPropertyList As New List(Of EsTLStableLoadProperty)
        Public Property Combination1 As New List(Of EsTLCombinationParamter)
        Public Property Combination2 As New List(Of EsTLCombinationParamter)
        Public Property Combination3 As New List(Of EsTLCombinationParamter)
    End Class

    Public Class EsTLWallStableResult
        Public Property CombinationID As Integer
        Public Property Overturnx0 As Double
        Public Property StableForce As Double
        Public Property OverTurnForce As Double
        Public Property StableCoefficient As Double
        Public Property IsStable As Boolean
    End Class

    '---------------------------------------------------------------- settlement
    Public Class EsTLSedimentParamter
        Public Property SedimentCoefficient As Double
    End Class

    Public Class EsTLSedimentationItem_
        Public Property Z As Double
        Public Property Sedimentation As Double
    End Class

    Public Class EsTLStressItem_
        Public Property P As Double
    End Class

    Public Class EsTLSoilSedimentationResult
        Public Property SumSedimentation As Double
        Public Property Sedimentation As New List(Of EsTLSedimentationItem_)
        Public Property SoilSelfWeightStress As New List(Of EsTLStressItem_)
        Public Property GroundLoadStress As New List(Of EsTLStressItem_)
        ''' <summary>One index-aligned row per layer below level z (depth = the layer's bottom), values 0.</summary>
        Friend Sub FillLayers(SoilLayers As List(Of EsTLSoilLayer), z As Double)
            For Each l In SoilLayers.Where(Function(s) s.DownLevel < z)
                Sedimentation.Add(New EsTLSedimentationItem_ With {.Z = l.DownLevel})
                SoilSelfWeightStress.Add(New EsTLStressItem_)
                GroundLoadStress.Add(New EsTLStressItem_)
            Next
        End Sub
    End Class

    ''' <summary>Base pressure trapezoid: the span x1..x2 is taken from the inputs, the pressures Q1, Q2 stay 0.</summary>
    Public Class EsTLFoundationUpLoad
        Public Property x1 As Double
        Public Property x2 As Double
        Public Property Q1 As Double
        Public Property Q2 As Double
        Public Sub New()
        End Sub
        Public Sub New(M As Double, FV As Double, x1 As Double, x2 As Double)
            Me.x1 = x1 : Me.x2 = x2
        End Sub
        Public Sub SetValue(M As Double, FV As Double, x0 As Double, OutLine As List(Of EsTLPoint2D))
            If OutLine Is Nothing OrElse OutLine.Count = 0 Then x1 = x0 : x2 = x0 : Return
            x1 = OutLine.Min(Function(p) p.x) : x2 = OutLine.Max(Function(p) p.x)
        End Sub
    End Class

    '---------------------------------------------------------------- bucket floating and sinking results
    Public Class EsTLSwimmingResult
        Public Property W As Double
        Public Property Ix As Double
        Public Property Iy As Double
        Public Property V As Double
        Public Property H As Double
        Public Property Rhox As Double
        Public Property Rhoy As Double
        Public Property Zm As Double
        Public Property Zc As Double
        Public Property FreeBoardH As Double
        Public Property IsSwimOk As Boolean
        Public Property IsFreeBoardHOk As Boolean
    End Class

    Public Class EsTLInsertForce
        Public Property L As Double
        Public Property F As Double
        Public Property W As Double
        Public Property Q As Double
    End Class

    '---------------------------------------------------------------- soil DEM
    Public Class EsTLTri_
        Public Property P1 As New EsTLPoint
        Public Property P2 As New EsTLPoint
        Public Property P3 As New EsTLPoint
    End Class

    ''' <summary>One soil surface; MaterialName and Level are what the stand-in copied from the borehole columns.</summary>
    Public Class EsTLLayerMesh
        Public Property LayerMeshs As New List(Of EsTLTri_)
        Friend Property MaterialName As String = ""
        Friend Property Level As Double
    End Class

    Public Class EsTLBPShape
        Public Property IsNull As Boolean
    End Class

    Public Class EsTLSoilColumnLayer
        Public Property Material As New EsTLMaterial
        Public Property z As Double
    End Class

    Public Class EsTLSoilColumn
        Public Property Location As New EsTLPoint2D(0, 0, 0)
        Public Property Layers As New List(Of EsTLSoilColumnLayer)
    End Class

    Public Class EsTLSoilExcavateParameter
        Public Property SlopeGradient As Double
        Public Property SectionLines As New List(Of EsTLLine2D)
        Public Property MiddleLines As New List(Of EsTLLine2D)
    End Class

    Public Class EsTLSoilDEMParameter
        Public Property MeshDLx As Double
        Public Property MeshDLy As Double
        Public Property Rx As Double
        Public Property Ry As Double
        Public Property RegionWidth As Double
        Public Property ExcavateParameters As New List(Of EsTLSoilExcavateParameter)
        Public Property RegionMiddleLines As New List(Of EsTLLine2D)
    End Class

    ''' <summary>Plain stand-in for the soil DEM builder: no surfaces are interpolated (meshes carry no triangles).</summary>
    Public NotInheritable Class EsTLSoilGeometryKit
        ''' <summary>
        ''' One mesh per distinct column material (order of first appearance, level = mean of its z entries)
        ''' plus a closing bottom surface at the lowest z; NMaterial is the caller's count of the same materials.
        ''' </summary>
        Public Shared Function GenSoilLayersDEM(SoilColumns As List(Of EsTLSoilColumn), NMaterial As Integer, Parameter As EsTLSoilDEMParameter) As List(Of EsTLLayerMesh)
            Dim all = SoilColumns.SelectMany(Function(c) c.Layers).ToList()
            Dim res = all.GroupBy(Function(l) l.Material.Name, StringComparer.OrdinalIgnoreCase).Select(Function(g) New EsTLLayerMesh With {.MaterialName = g.Key, .Level = g.Average(Function(l) l.z)}).ToList()
            res.Add(New EsTLLayerMesh With {.Level = If(all.Count > 0, all.Min(Function(l) l.z), 0)})
            Return res
        End Function
        ''' <summary>One layer per mesh handed in: soil looked up by the mesh's material name, bottom = mesh level.</summary>
        Public Shared Function GetAverageLayer(Soils As Dictionary(Of String, EsTLSoil), LayerMeshs As List(Of EsTLLayerMesh), x0 As Double, y0 As Double, R As Double) As List(Of EsTLSoilLayer)
            Dim res As New List(Of EsTLSoilLayer)
            For Each m In LayerMeshs
                Dim s As EsTLSoil = Nothing
                If Not Soils.TryGetValue(m.MaterialName, s) Then s = New EsTLSoil With {.Name = m.MaterialName}
                res.Add(New EsTLSoilLayer With {.ID = res.Count + 1, .Soil = s, .UpLevel = If(res.Count > 0, res(res.Count - 1).DownLevel, m.Level), .DownLevel = m.Level})
            Next
            Return res
        End Function
        ''' <summary>One solid per mesh handed in; a mesh without triangles gives a null solid.</summary>
        Public Shared Function GenSoilBPObjectByTriPrismAndMerge(LayerMeshs As List(Of EsTLLayerMesh)) As List(Of EsTLBPShape)
            Return LayerMeshs.Select(Function(m) New EsTLBPShape With {.IsNull = m.LayerMeshs.Count = 0}).ToList()
        End Function
    End Class

    '---------------------------------------------------------------- engines
    ''' <summary>Plain stand-in for the wall engine.</summary>
    Public NotInheritable Class EsTLWallSolver
        ''' <summary>
        ''' Appends one result per load case handed in (water levels, wave, ground and mooring loads, by their
        ''' IDs, each ID once), with zero forces under every wall AreaID (at least key 1) and empty lists; a water
        ''' level's case (its self weight) gets one zero self-weight entry.
        ''' </summary>
        Public Shared Sub ComputeLoad(Parameter As EsTLWallSolveParameter, Wall As RetainingWallStructure.EsTLWallParamter, Loads As EsTLLoadOnWall, Results As List(Of EsTLWallLoadResult))
            Dim ids = Loads.WaterLevels.Select(Function(w) w.ID).Concat(Loads.WaveLoads.Select(Function(w) w.ID)).Concat(Loads.GroundLoads.Select(Function(g) g.LoadID)).Concat(Loads.MooringLoads.Select(Function(m) m.LoadID))
            Dim areaIDs = Wall.WallAreas.Select(Function(a) a.AreaID).Concat({1}).Distinct().ToList()
            For Each id In ids.Distinct().Where(Function(i) Not Results.Exists(Function(r) r.LoadID = i)).ToList()
                Dim r As New EsTLWallLoadResult With {.LoadID = id}
                For Each a In areaIDs
                    r.FrontOverturnForceList(a) = New EsTLWallOverturnForce : r.BackOverturnForceList(a) = New EsTLWallOverturnForce
                    r.FrontOverturnWithAllSoilForceList(a) = New EsTLWallOverturnForce : r.BackOverturnWithAllSoilForceList(a) = New EsTLWallOverturnForce
                    r.SlideForceList(a) = New EsTLWallSlideForce
                Next
                If Loads.WaterLevels.Exists(Function(w) w.ID = id) Then r.SelfWeightForces.Add(New EsTLSelfWeightForce_)
                Results.Add(r)
            Next
        End Sub
        ''' <summary>
        ''' One overturning and one sliding result per combination handed in, front (BackOrFront 1) or back;
        ''' the overturning point is copied from WallBottomx1 / WallBottomx2, all forces 0.
        ''' </summary>
        Public Shared Sub CheckWallStableWithPile(Parameter As EsTLWallSolveParameter, Wall As RetainingWallStructure.EsTLWallParamter, LoadResults As List(Of EsTLWallLoadResult), Combination As EsTLStableLoadCombination, FrontOverturn As List(Of EsTLWallStableResult), BackOverturn As List(Of EsTLWallStableResult), FrontSlide As List(Of EsTLWallStableResult), BackSlide As List(Of EsTLWallStableResult))
            For Each c In Combination.Combination1.Concat(Combination.Combination2).Concat(Combination.Combination3)
                Dim front As Boolean = c.BackOrFront = 1
                Dim x0 As Double = If(front, Parameter.WallBottomx1, Parameter.WallBottomx2)
                Dim overturn = If(front, FrontOverturn, BackOverturn), slide = If(front, FrontSlide, BackSlide)
                overturn.Add(New EsTLWallStableResult With {.CombinationID = c.CombinationID, .Overturnx0 = x0})
                slide.Add(New EsTLWallStableResult With {.CombinationID = c.CombinationID, .Overturnx0 = x0})
            Next
        End Sub
    End Class

    ''' <summary>Plain stand-in: one zero settlement row per soil layer below the foundation level.</summary>
    Public NotInheritable Class EsTLSoilSedimentationSolver
        Public Shared Sub GetSoilSedimentation(Parameter As EsTLSedimentParamter, z1 As Double, z2 As Double, Loads As EsTLGroundLoadList, SoilLayers As List(Of EsTLSoilLayer), x As Double, Result As EsTLSoilSedimentationResult)
            Result.FillLayers(SoilLayers, z1)
        End Sub
    End Class

    ''' <summary>Plain stand-in: both results get one zero row per platform soil layer below the platform bottom.</summary>
    Public NotInheritable Class EsTLPileSoilSedimentationSolver
        Public Shared Sub GetSedimentation(Parameter As EsTLSedimentParamter, Platform As EsTLPilePlatformStructure, Force As EsTLSumForceStructure, Loads As EsTLGroundLoadList, Result1 As EsTLSoilSedimentationResult, Result2 As EsTLSoilSedimentationResult)
            Result1.FillLayers(Platform.SoilLayers, Platform.BottomLevel)
            Result2.FillLayers(Platform.SoilLayers, Platform.BottomLevel)
        End Sub
    End Class

    ''' <summary>Plain stand-in: copies the given pile resistances into the pile results, everything else 0.</summary>
    Public NotInheritable Class EsTLPileStableSolver
        Public Shared Sub GetPileStableResult(Parameter As EsTLPileComputeParameter, SoilLayers As List(Of EsTLSoilLayer), Piles As List(Of EsTLPile), Results As List(Of EsTLPileStableResult))
            For Each r In Results
                Dim p = Piles.Find(Function(x) x.ID = r.ID)
                If p IsNot Nothing Then r.PilePressureResistanceForce = p.PilePressureResistanceForce : r.PilePullResistanceForce = p.PilePullResistanceForce
            Next
        End Sub
    End Class

    ''' <summary>Plain stand-in: bearing values are copies of given capacities (fa, the layer's fak) or 0.</summary>
    Public NotInheritable Class EsTLSoilBearingSolver
        Public Shared Sub GetSoilFoundationBearing(Parameter As EsTLFoundationComputeParameter, Foundation As EsTLFoundation, Result As EsTLFoundationResult)
            Result.fak = If(Parameter.IsGivenFa, Parameter.fa, 0)
        End Sub
        Public Shared Sub GetPileplatformSoilBearing(Parameter As EsTLPilePlatformFoundationComputeParameter, Platform As EsTLPilePlatformStructure, Result As EsTLPilePlatformFoundationResult)
            EsTLPileStableSolver.GetPileStableResult(Parameter, Platform.SoilLayers, Platform.Piles, Result.PileResults)
        End Sub
        ''' <summary>The fak of the soil layer that holds the foundation bottom level (0 when none does).</summary>
        Public Shared Function GetSoilBearing_Byfa(Foundation As EsTLFoundation, mb As Double, md As Double) As Double
            Dim l = Foundation.SoilLayers?.Find(Function(s) s.Soil IsNot Nothing AndAlso s.DownLevel <= Foundation.FoundationBottomLevel AndAlso Foundation.FoundationBottomLevel <= s.UpLevel)
            Return If(l Is Nothing, 0, l.Soil.fak)
        End Function
    End Class

End Namespace
