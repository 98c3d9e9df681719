' Runs the analysis of a bucket structure with an upper and a lower bucket, with all of its data
' held in one shared DataSet. Both public entry points rebuild the wall geometry through WallArea.
' One then feeds the computed loads to the settlement, bearing and overturning/sliding solvers;
' the other sets up and runs a finite-element model and designs its reinforcement.
' ComputeStructureForce writes construction steps, supports, edge releases, face sections, loads
' and combinations into the DataSet, calls StructureKit's solver, and then CheckStructureSection
' reads the solver's result tables and fills the plate, pile and beam result tables. The fields
' WallParamter, PlaneStructure and mySolveLoad carry state between calls, so ComputeStructureLoad,
' CreateSolveParameter and CheckStructureSection only see real geometry after one of the two entry
' points has run. Option Compare Text makes text comparison in this file case-insensitive.
Option Compare Text

Imports System.Data
Imports EasyDB
Imports EasyDB.StructureKit
Imports EasyFiniteElement.EasyStructure
Imports Easy
Imports Easy.SectionDesign.ConcreteStructure
Imports Easy.SectionDesign
Imports Easy.Structure
Imports Easy.Structure.FiniteElement
Imports Easy.EasyTool
Imports Easy.EasyTool.RetainingWallStructure

''' <summary>
''' 有限元求解程序
''' </summary>
''' <remarks></remarks>
Public Class Compute
    ''' <summary>
    ''' Wall parameters built from WallArea. The field is Nothing until ComputeStructureStable or
    ''' ComputeStructureForce runs, and ComputeStructureLoad, CreateSolveParameter and the solvers
    ''' all read it, so those calls must come after one of the entry points.
    ''' </summary>
    Dim WallParamter As EsTLWallParamter
    ''' <summary>
    ''' The single DataSet that every table read and write in this class goes through; it is fetched
    ''' once in the constructor and kept for the life of the instance.
    ''' </summary>
    Dim mydataset As DataSet

    Sub New()
        ' Captured before any method runs, since every method indexes mydataset.Tables by name and
        ' would fail on Nothing.
        mydataset = StructureKit.GetData
    End Sub

    ''' <summary>
    ''' 计算结构荷载
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ComputeStructureLoad()
        ' Builds the loads for the current WallParamter; the new SolveLoad replaces any earlier
        ' one, and its LoadList is what the stability solvers receive.
        EsMessageReporter.ReportMessageFunction("计算荷载")
        mySolveLoad = New SolveLoad(WallParamter)
    End Sub

    ''' <summary>
    ''' Holds the loads from the last ComputeStructureLoad call and is Nothing before the first
    ''' call. ComputeStructureForce only rebuilds it when SolveStandardValue is set, so otherwise an
    ''' earlier run's object remains.
    ''' </summary>
    Private mySolveLoad As SolveLoad
    ''' <summary>
    ''' Starts as an empty structure and is replaced, in both entry points, by the plane structure
    ''' of the first wall area. CreateSolveParameter walks its Bounds and CheckStructureSection
    ''' walks its Planes, so both depend on an entry point having run first.
    ''' </summary>
    Dim PlaneStructure As New EsTLPlaneStructure
    ''' <summary>
    ''' 稳定计算，仅计入桶吸力荷载
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ComputeStructureStable()
        ' Geometry is rebuilt on every call, so edits made between runs are picked up. Only the
        ' first wall area is used, and the CType throws InvalidCastException if that area is not
        ' an EsTLWithPlaneStructure.
        Dim MyWallArea As New WallArea
        MyWallArea.GetWallArea()
        WallParamter = MyWallArea.GetWallParamter
        PlaneStructure = CType(WallParamter.WallAreas(0), EsTLWithPlaneStructure).GetPlane

        '计算荷载
        ComputeStructureLoad()

        '计算双桶、防波堤的沉降
        EsMessageReporter.ReportMessageFunction("计算沉降")
        Dim mySolveSeidiment As New SolveSeidiment
        ' Settlement, bearing and stability all take the same WallParamter and the same LoadList.
        ' The load step must therefore come first: moving it below these calls would throw
        ' NullReferenceException on a first run, because mySolveLoad would still be Nothing.
        mySolveSeidiment.ComputeStructureSeidiment(WallParamter, mySolveLoad.LoadList)

        '计算地基承载力
        EsMessageReporter.ReportMessageFunction("计算地基承载力")
        Dim mySolveFoundation As New SolveFoundation
        mySolveFoundation.ComputeStructureFoundationBearing(WallParamter, mySolveLoad.LoadList)

        '抗倾抗滑稳定
        EsMessageReporter.ReportMessageFunction("抗倾抗滑稳定")
        ' The stability check is started by constructing SolveWallStable; no method is called on
        ' the instance here.
        Dim mySolveWallStable As New SolveWallStable(WallParamter, mySolveLoad.LoadList)
        EsMessageReporter.ReportMessageFunction("计算结束!", 4)
    End Sub

    ''' <summary>
    ''' 计算结构有限元内力
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ComputeStructureForce()
        ' Clears solver data before the model is rebuilt. The flags passed are the same
        ' ReMeshObject, SolveStandardValue and SolveCombinationValue values that later decide
        ' whether meshing, load computation and solving happen in this run.
        StructureKit.StructureData.ClearData(True, EsStructureSolverParameter.ReMeshObject, True, _
    EsStructureSolverParameter.SolveStandardValue, EsStructureSolverParameter.SolveCombinationValue, True)
        Dim r As DataRow
        ' Only the first row of CheckCombination is edited. The table must already hold a row, or
        ' Rows(0) throws IndexOutOfRangeException, because this method has no error handler.
        r = mydataset.Tables("CheckCombination").Rows(0)
        Dim i As Integer
        ' Every column of that row is first set False, so only the flags chosen below end up True,
        ' whatever earlier runs left behind.
        For i = 0 To mydataset.Tables("CheckCombination").Columns.Count - 1
            r(i) = False
        Next
        ' Flags are picked by column position, not by name: columns 15 to 20, 32, 33, 35 and 36
        ' are switched on. Inserting or reordering columns in CheckCombination therefore changes
        ' which checks are enabled. The named assignments further down, made before the solver
        ' runs, overwrite some of these.
        r(15) = True
        r(16) = True
        r(17) = True
        r(18) = True
        r(19) = True
        r(20) = True
        r(32) = True
        r(33) = True
        r(35) = True
        r(36) = True

        ' Same geometry rebuild as in the stability path. WallParamter and PlaneStructure must be
        ' current before loads, meshing and section parameters are produced from them.
        Dim MyWallArea As New WallArea
        MyWallArea.GetWallArea()
        WallParamter = MyWallArea.GetWallParamter
        PlaneStructure = CType(WallParamter.WallAreas(0), EsTLWithPlaneStructure).GetPlane
        ' Loads are only recomputed when standard values are to be solved. When the flag is off,
        ' mySolveLoad keeps whatever an earlier call produced, or stays Nothing.
        If EsStructureSolverParameter.SolveStandardValue Then
            '计算荷载
            ComputeStructureLoad()
        End If

        EsMessageReporter.ReportMessageFunction("对板网格划分")
        ' Created from the current wall parameters and plane structure before any remeshing; the
        ' instance itself is not referenced again in this method.
        Dim myGenFinitElementLoad As New GenFinitElementLoad(WallParamter, PlaneStructure)

        ' With ReMeshObject off, the mesh from an earlier run is kept and only properties, loads
        ' and results are rebuilt.
        If EsStructureSolverParameter.ReMeshObject Then
            '划分网格
            Dim myGenFinitElement As New GenFinitElement
            '设置板之间的连接关系
            EsMessageReporter.ReportMessageFunction("板壳几何拓扑信息分析")

            ' The plate connection topology is derived from PlaneStructure before the old elements
            ' are cleared and new ones created, so element creation works on the current
            ' connections.
            EsWallGlueStructure.GetStructure(PlaneStructure)
            myGenFinitElement.Clear()
            EsMessageReporter.ReportMessageFunction("网格划分开始")
            myGenFinitElement.CreateElement(PlaneStructure)
        End If

        Dim mySolveParameter As New EsStructureSolverParameter
        ' Passes the first wall area as the double-bucket parameters; at run time it must convert
        ' to EsTLDoubleBucket, or the call throws InvalidCastException. Steps, supports, releases,
        ' sections and step changes are written here, before loads are added.
        CreateSolveParameter(WallParamter.WallAreas(0), PlaneStructure)

        ' Loads and combinations are copied after the section setup and before the solver, so the
        ' solver sees exactly the LoadCombination and LoadCombinationC rows present at that
        ' moment.
        SetFiniteElementLoad()
        EsMessageReporter.ReportMessageFunction("计算结构内力!")

        ' These named flags are set after the positional ones and take precedence where they
        ' overlap. They are written before Solve, so they take part in this run.
        With mydataset.Tables("CheckCombination").Rows(0)
            .Item("Chk15") = True
            .Item("Chk16") = False
            .Item("Chk17") = False
            .Item("Chk19") = False
            .Item("Chk21") = False
            .Item("Chk30") = True
            .Item("Chk31") = True
            .Item("Chk35") = False
        End With

        ' Sets the Common table's CodeID to 2 on every force run, replacing any value chosen
        ' earlier.
        mydataset.Tables("common").Rows(0).Item("CodeID") = 2

        Dim SolveSectionValuebak As Boolean
        ' The caller's SolveSectionValue is kept in a local before the shared flag is cleared.
        ' Only the local copy decides whether reinforcement design runs below, and the shared flag
        ' is still False when this method returns.
        SolveSectionValuebak = EsStructureSolverParameter.SolveSectionValue

        EsStructureSolverParameter.SolveSectionValue = False
        ' The solver is called when either standard or combination values are requested. With both
        ' off, CheckStructureSection still works on whatever result tables the DataSet already
        ' holds.
        If EsStructureSolverParameter.SolveStandardValue Or EsStructureSolverParameter.SolveCombinationValue Then
            StructureKit.StructureSolver.Solve()
        End If

        ' Reinforcement design reads the solver's result tables, so it must follow Solve. It runs
        ' only if SolveSectionValue was True on entry.
        If SolveSectionValuebak Then
            '计算配筋
            EsMessageReporter.ReportMessageFunction("计算配筋!")
            CheckStructureSection()
        End If

        EsMessageReporter.ReportMessageFunction("计算结束!", 4)

    End Sub

    ''' <summary>
    ''' 建立计算参数
    ''' </summary>
    ''' <param name="DoubleBucket"></param>
    ''' <param name="PlaneStructure"></param>
    ''' <remarks></remarks>
    Sub CreateSolveParameter(ByVal DoubleBucket As EsTLDoubleBucket, ByVal PlaneStructure As EsTLPlaneStructure)
        Dim GroundLevel As Double
        ' Ground level of the front wall. It is the level z1 of the service-stage
        ' elastic-foundation sections and the top from which their k2 depth is measured.
        GroundLevel = WallParamter.WallFront.GroundLevel

        '添加施工过程描述
        With mydataset.Tables("StepExpression")
            ' StepExpression is emptied and rebuilt with four steps: precast slab resting,
            ' floating, construction and service. NStep in Common is set to 4 right after; both
            ' must change together, and each step number must match one passed to
            ' AddStepSolveParameter below.
            .Clear()
            Dim StepRow As DataRow
            StepRow = .Rows.Add()
            StepRow("Step") = 1
            StepRow("Expression") = "预制板搁置阶段"
            StepRow = .Rows.Add()
            StepRow("Step") = 2
            StepRow("Expression") = "浮游阶段"
            StepRow = .Rows.Add()
            StepRow("Step") = 3
            StepRow("Expression") = "施工阶段"
            StepRow = .Rows.Add()
            StepRow("Step") = 4
            StepRow("Expression") = "使用阶段"
        End With
        mydataset.Tables("Common").Rows(0).Item("NStep") = 4

        Dim Supports As New List(Of EsSupport)
        Dim EdgeReleases As New List(Of EsEdgeRelease)
        Dim FaceSections As New List(Of EsFaceSection)

        Dim MySupport As EsSupport

        '支撑条件
        Dim NoneSupportID As Integer
        Dim UySupportID As Integer
        Dim UisSupportID As Integer
        Dim CodeUySuportID As Integer
        Dim CopUisSupportID As Integer


        Dim BottomSimpleSupportID As Integer
        Dim BottomZSupportID As Integer

        Dim CoverEdgeSupportID As Integer

        ' Support IDs are the keys that the step parameters refer to in DisablePropertyList and
        ' PropertyChangeToList. They must be distinct, and renumbering one means changing the step
        ' setup too.
        NoneSupportID = 0
        BottomSimpleSupportID = 10
        BottomZSupportID = 11
        CoverEdgeSupportID = 12

        ' ID 0, named "无" (none), restrains no direction.
        MySupport = New EsSupport
        MySupport.ID = NoneSupportID
        MySupport.Name = "无"
        Supports.Add(MySupport)
        ' The lower-bucket edge simple support fixes Ux, Uy and Uz. Step 2 disables it, and steps
        ' 3 and 4 swap it for the vertical-only support 11.
        MySupport = New EsSupport
        MySupport.ID = BottomSimpleSupportID
        MySupport.Name = "下桶边简单支撑"
        MySupport.Ux = True
        MySupport.Uy = True
        MySupport.Uz = True
        Supports.Add(MySupport)

        ' The vertical support fixes only Uz. Its ID appears only as the target of the change from
        ' support 10 in steps 3 and 4.
        MySupport = New EsSupport
        MySupport.ID = BottomZSupportID
        MySupport.Name = "下桶边竖向支撑"
        MySupport.Uz = True
        Supports.Add(MySupport)

        ' The cover-edge support fixes all three translations. It is disabled in steps 1, 3 and 4
        ' and left in place in step 2.
        MySupport = New EsSupport
        MySupport.ID = CoverEdgeSupportID
        MySupport.Name = "盖板边支撑"
        MySupport.Ux = True
        MySupport.Uy = True
        MySupport.Uz = True
        Supports.Add(MySupport)

        Dim BottomSimpleReleaseID As Integer
        BottomSimpleReleaseID = 1

        Dim r As EsEdgeRelease

        ' Edge release 1 frees only the rotation LRx. Steps 2, 3 and 4 disable it, so only step 1
        ' leaves it untouched.
        r = New EsEdgeRelease
        r.ID = BottomSimpleReleaseID
        r.LRx = True
        EdgeReleases.Add(r)

        Dim BottomBucketSideWallSectionID As Integer
        Dim BottomBucketSideWallAirExhaustSectionID As Integer
        Dim BottomBucketSideWallUsingSectionID As Integer
        Dim BottomBucketMidlePlateVerticalBoardSectionID As Integer
        Dim BottomBucketMidlePlateVerticalBoardAirExhaustSectionID As Integer
        Dim BottomBucketMidlePlateVerticalBoardUsingSectionID As Integer
        Dim BottomBucketMidlePlateHorizonBoardSectionID As Integer
        Dim BottomBucketMidlePlateHorizonBoardAirExhaustSectionID As Integer
        Dim BottomBucketMidlePlateHorizonBoardUsingSectionID As Integer
        Dim DownBucketFloorBottomHID As Integer
        Dim DownBucketFloorUpHID As Integer
        Dim UpBucketFoorID As Integer
        Dim UpBucketBottomHID As Integer

        Dim UpBucketWallHPreID As Integer
        Dim UpBucketWallHID As Integer
        Dim WaveBreakBoardBID As Integer
        Dim UPSlabHID As Integer
        Dim UPSlabBlockBID As Integer
        Dim UpTransitionBeamHID As Integer
        Dim UpTransition2BeamHID As Integer
        Dim ConnectionPlateSectionID As Integer
        Dim UpBucketWingPlateHID As Integer

        Dim r2 As EsFaceSection

        ' Section IDs follow a pattern. The base side wall and partitions are 1, 2 and 3; their
        ' air-exhaust variants add 20 (21, 22, 23) and their service variants add 30 (31, 32, 33).
        ' The lower-bucket roof is 4 when precast and 24 when complete. Step changes swap a base
        ' ID for one of its variants, so the offsets must stay consistent with the EsID2 pairs
        ' below.
        BottomBucketSideWallSectionID = 1
        BottomBucketSideWallAirExhaustSectionID = 21
        BottomBucketSideWallUsingSectionID = 31
        BottomBucketMidlePlateVerticalBoardSectionID = 2
        BottomBucketMidlePlateVerticalBoardAirExhaustSectionID = 22
        BottomBucketMidlePlateVerticalBoardUsingSectionID = 32
        BottomBucketMidlePlateHorizonBoardSectionID = 3
        BottomBucketMidlePlateHorizonBoardAirExhaustSectionID = 23
        BottomBucketMidlePlateHorizonBoardUsingSectionID = 33
        DownBucketFloorBottomHID = 4
        DownBucketFloorUpHID = 24
        UpBucketBottomHID = 5
        UpBucketFoorID = 10
        UpBucketWallHPreID = 6
        UpBucketWallHID = 7
        ConnectionPlateSectionID = 8
        UpBucketWingPlateHID = 9
        WaveBreakBoardBID = 12
        UPSlabHID = 11
        UPSlabBlockBID = 13


        ' The base side-wall section carries only material and thickness; foundation values appear
        ' only in the step variants that replace it.
        r2 = New EsFaceSection
        r2.ID = BottomBucketSideWallSectionID
        r2.Name = "下桶侧板截面"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownBucketWallH
        FaceSections.Add(r2)

        '抽气阶段土压力
        r2 = New EsFaceSection
        r2.ID = BottomBucketSideWallAirExhaustSectionID
        r2.Name = "下桶侧板截面(抽气阶段含弹性地基)"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownBucketWallH
        ' FoundationType and ThicknessType are set only on variants 21, 22, 23, 31, 32 and 33; the
        ' base sections leave them at their defaults.
        r2.FoundationType = 2
        r2.ThicknessType = 1
        '底部压力按照非抽气阶段考虑。
        r2.k1 = 0
        ' Air-exhaust variant: k1 is 0 and k2 is the bucket height times SoilAverageM. The levels
        ' are z1 = floor level − AirExhaustHeight and z2 = floor level − bucket height. Example:
        ' floor level 5, AirExhaustHeight 3, height 10 and SoilAverageM 2000 give z1 = 2, z2 = −5
        ' and k2 = 20000.
        r2.k2 = DoubleBucket.DownBucketHeight * DoubleBucket.SoilAverageM
        '抽气阶段压力随反滤层中心变化
        r2.z1 = DoubleBucket.DownBucketFloorLevel - DoubleBucket.AirExhaustHeight
        r2.z2 = DoubleBucket.DownBucketFloorLevel - DoubleBucket.DownBucketHeight
        r2.h1 = DoubleBucket.DownBucketWallH
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = BottomBucketSideWallUsingSectionID
        r2.Name = "下桶侧板截面(使用阶段含弹性地基)"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownBucketWallH
        r2.FoundationType = 2
        r2.ThicknessType = 1
        '底部压力按照非抽气阶段考虑。
        r2.k1 = 0
        ' The service variant measures depth from the ground instead: k2 = (GroundLevel − (floor
        ' level − height)) × SoilAverageM and z1 = GroundLevel. With ground 0, floor 5, height 10
        ' and SoilAverageM 2000, the bottom is −5, the depth is 5 and k2 = 10000.
        r2.k2 = (GroundLevel - (DoubleBucket.DownBucketFloorLevel - DoubleBucket.DownBucketHeight)) * DoubleBucket.SoilAverageM
        '使用阶段外侧压力不变
        r2.z1 = GroundLevel
        r2.z2 = DoubleBucket.DownBucketFloorLevel - DoubleBucket.DownBucketHeight
        r2.h1 = DoubleBucket.DownBucketWallH
        FaceSections.Add(r2)

        ' Longitudinal and transverse partitions share DownDivisionPlateH but keep separate IDs (2
        ' and 3), so each can be swapped for its own variant in the steps.
        r2 = New EsFaceSection
        r2.ID = BottomBucketMidlePlateVerticalBoardSectionID
        r2.Name = "下桶纵向隔板板截面"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownDivisionPlateH
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = BottomBucketMidlePlateHorizonBoardSectionID
        r2.Name = "下桶横向隔板板截面"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownDivisionPlateH
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        ' The partition air-exhaust variants repeat the side-wall variant's k and z formulas
        ' exactly; a change to one formula has to be made in all three.
        r2.ID = BottomBucketMidlePlateVerticalBoardAirExhaustSectionID
        r2.Name = "下桶纵向隔板截面(抽气阶段含弹性地基)"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownDivisionPlateH
        r2.FoundationType = 2
        r2.ThicknessType = 1
        '底部压力按照非抽气阶段考虑。
        r2.k1 = 0
        r2.k2 = DoubleBucket.DownBucketHeight * DoubleBucket.SoilAverageM
        '抽气阶段压力随反滤层中心变化
        r2.z1 = DoubleBucket.DownBucketFloorLevel - DoubleBucket.AirExhaustHeight
        r2.z2 = DoubleBucket.DownBucketFloorLevel - DoubleBucket.DownBucketHeight
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = BottomBucketMidlePlateHorizonBoardAirExhaustSectionID
        r2.Name = "下桶横向隔板截面(抽气阶段含弹性地基)"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownDivisionPlateH
        r2.FoundationType = 2
        r2.ThicknessType = 1
        '底部压力按照非抽气阶段考虑。
        r2.k1 = 0
        r2.k2 = DoubleBucket.DownBucketHeight * DoubleBucket.SoilAverageM
        '抽气阶段压力随反滤层中心变化
        r2.z1 = DoubleBucket.DownBucketFloorLevel - DoubleBucket.AirExhaustHeight
        r2.z2 = DoubleBucket.DownBucketFloorLevel - DoubleBucket.DownBucketHeight
        FaceSections.Add(r2)

        ' The partition service variants likewise repeat the side wall's ground-based k2, z1 and
        ' z2.
        r2 = New EsFaceSection
        r2.ID = BottomBucketMidlePlateVerticalBoardUsingSectionID
        r2.Name = "下桶纵向隔板截面(使用阶段含弹性地基)"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownDivisionPlateH
        r2.FoundationType = 2
        r2.ThicknessType = 1
        '底部压力按照非抽气阶段考虑。
        r2.k1 = 0
        r2.k2 = (GroundLevel - (DoubleBucket.DownBucketFloorLevel - DoubleBucket.DownBucketHeight)) * DoubleBucket.SoilAverageM
        '使用阶段压力不变
        r2.z1 = GroundLevel
        r2.z2 = DoubleBucket.DownBucketFloorLevel - DoubleBucket.DownBucketHeight
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = BottomBucketMidlePlateHorizonBoardUsingSectionID
        r2.Name = "下桶横向隔板截面(使用阶段含弹性地基)"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownDivisionPlateH
        r2.FoundationType = 2
        r2.ThicknessType = 1
        '底部压力按照非抽气阶段考虑。
        r2.k1 = 0
        r2.k2 = (GroundLevel - (DoubleBucket.DownBucketFloorLevel - DoubleBucket.DownBucketHeight)) * DoubleBucket.SoilAverageM
        '使用阶段压力不变
        r2.z1 = GroundLevel
        r2.z2 = DoubleBucket.DownBucketFloorLevel - DoubleBucket.DownBucketHeight
        r2.h1 = DoubleBucket.DownDivisionPlateH
        FaceSections.Add(r2)

        ' The precast roof uses only DownBucketFloorH1. The complete roof (24) adds
        ' DownBucketFloorH2, e.g. 0.3 + 0.2 = 0.5, and steps 2, 3 and 4 swap section 4 for 24.
        r2 = New EsFaceSection
        r2.ID = DownBucketFloorBottomHID
        r2.Name = "下桶顶板预制截面"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownBucketFloorH1
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = DownBucketFloorUpHID
        r2.Name = "下桶顶板截面"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.DownBucketFloorH1 + DoubleBucket.DownBucketFloorH2
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = UpBucketBottomHID
        r2.Name = "上桶外底板"
        r2.MaterialID = DoubleBucket.Material.ID
        ' The outer bottom thickness is the mean of its two thicknesses, e.g. 0.4 and 0.6 give
        ' 0.5.
        r2.h1 = (DoubleBucket.UpBucketBottomH1 + DoubleBucket.UpBucketBottomH2) * 0.5
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = UpBucketFoorID
        r2.Name = "上桶内底板"
        r2.MaterialID = DoubleBucket.Material.ID
        ' The inner bottom gets a fixed thickness of 0.001, whatever the bucket parameters are.
        r2.h1 = 0.001
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = UpBucketWallHPreID
        r2.Name = "上桶侧板(预制部分)"
        r2.MaterialID = DoubleBucket.Material.ID
        ' The precast and cast parts of the upper wall share UPBucketWallH. Their separate IDs 6
        ' and 7 let planes carry them separately, but no step in this method changes either one.
        r2.h1 = DoubleBucket.UPBucketWallH
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = UpBucketWallHID
        r2.Name = "上桶侧板(现浇部分)"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.UPBucketWallH
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = WaveBreakBoardBID
        r2.Name = "挡浪板"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.WaveBreakBoardB
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = UPSlabHID
        r2.Name = "走道板"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.UPSlabH
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = UPSlabBlockBID
        r2.Name = "挡坎板"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.UpSlabBlockB
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = ConnectionPlateSectionID
        r2.Name = "连接板"
        r2.MaterialID = DoubleBucket.Material.ID
        ' The connection plate and the wing plates both use UPBucketFlangeDh1 + UPBucketFlangeDh2,
        ' e.g. 0.2 + 0.3 = 0.5.
        r2.h1 = DoubleBucket.UPBucketFlangeDh1 + DoubleBucket.UPBucketFlangeDh2
        FaceSections.Add(r2)

        r2 = New EsFaceSection
        r2.ID = UpBucketWingPlateHID
        r2.Name = "上桶两侧翼板"
        r2.MaterialID = DoubleBucket.Material.ID
        r2.h1 = DoubleBucket.UPBucketFlangeDh1 + DoubleBucket.UPBucketFlangeDh2
        FaceSections.Add(r2)

        ' Support and FaceSection are emptied before the new lists are added, so IDs from an
        ' earlier run cannot collide with the ones built here.
        mydataset.Tables("Support").Clear()
        mydataset.Tables("FaceSection").Clear()

        StructureKit.StructureData.AddSupports(Supports, "")
        StructureKit.StructureData.AddFaceSections(FaceSections, "")


        '无施工过程荷载作用
        mydataset.Tables("StepSolveDisableProperty").Clear()
        mydataset.Tables("StepSolveChangeToProperty").Clear()
        Dim r3 As EsStepSolveParameter

        '传递荷载过程，增加盖板支撑
        r3 = New EsStepSolveParameter
        ' Step 1 removes the cover-edge support and changes nothing else.
        r3.DisablePropertyList.Supports.Add(CoverEdgeSupportID)
        StructureKit.StructureData.AddStepSolveParameter(1, r3)


        '步骤1，预制板搁置阶段
        r3 = New EsStepSolveParameter
        ' Step 2 disables the lower simple support and edge release 1, and swaps the precast roof
        ' section 4 for the complete section 24.
        r3.DisablePropertyList.Supports.Add(BottomSimpleSupportID)
        r3.DisablePropertyList.EdgeReleases.Add(BottomSimpleReleaseID)
        r3.PropertyChangeToList.FaceSections.Add(New EsID2(DownBucketFloorBottomHID, DownBucketFloorUpHID))
        StructureKit.StructureData.AddStepSolveParameter(2, r3)

        '步骤3，浮游阶段
        r3 = New EsStepSolveParameter
        ' Step 3 disables the cover-edge support and release 1 and swaps support 10 for 11. It
        ' also turns the side wall and partitions into their air-exhaust variants and swaps roof 4
        ' for 24.
        r3.DisablePropertyList.Supports.Add(CoverEdgeSupportID)
        r3.DisablePropertyList.EdgeReleases.Add(BottomSimpleReleaseID)
        r3.PropertyChangeToList.Supports.Add(New EsID2(BottomSimpleSupportID, BottomZSupportID))
        '侧板、隔板改变
        r3.PropertyChangeToList.FaceSections.Add(New EsID2(BottomBucketSideWallSectionID, BottomBucketSideWallAirExhaustSectionID))
        r3.PropertyChangeToList.FaceSections.Add(New EsID2(BottomBucketMidlePlateVerticalBoardSectionID, BottomBucketMidlePlateVerticalBoardAirExhaustSectionID))
        r3.PropertyChangeToList.FaceSections.Add(New EsID2(BottomBucketMidlePlateHorizonBoardSectionID, BottomBucketMidlePlateHorizonBoardAirExhaustSectionID))
        r3.PropertyChangeToList.FaceSections.Add(New EsID2(DownBucketFloorBottomHID, DownBucketFloorUpHID))

        StructureKit.StructureData.AddStepSolveParameter(3, r3)

        '步骤4，使用阶段
        r3 = New EsStepSolveParameter
        ' Step 4 matches step 3, except that the side wall and partitions take the service
        ' variants 31, 32 and 33.
        r3.DisablePropertyList.Supports.Add(CoverEdgeSupportID)
        r3.DisablePropertyList.EdgeReleases.Add(BottomSimpleReleaseID)
        r3.PropertyChangeToList.Supports.Add(New EsID2(BottomSimpleSupportID, BottomZSupportID))
        '侧板、隔板改变
        r3.PropertyChangeToList.FaceSections.Add(New EsID2(BottomBucketSideWallSectionID, BottomBucketSideWallUsingSectionID))
        r3.PropertyChangeToList.FaceSections.Add(New EsID2(BottomBucketMidlePlateVerticalBoardSectionID, BottomBucketMidlePlateVerticalBoardUsingSectionID))
        r3.PropertyChangeToList.FaceSections.Add(New EsID2(BottomBucketMidlePlateHorizonBoardSectionID, BottomBucketMidlePlateHorizonBoardUsingSectionID))
        r3.PropertyChangeToList.FaceSections.Add(New EsID2(DownBucketFloorBottomHID, DownBucketFloorUpHID))
        StructureKit.StructureData.AddStepSolveParameter(4, r3)

        '添加施工过率线单元
        mydataset.Tables("AverageResultEdges").Clear()
        Dim dr As DataRow
        For Each item In PlaneStructure.Bounds
            If item.LineProperty = 100 Then
                dr = mydataset.Tables("AverageResultEdges").Rows.Add()
                dr("EdgeID") = item.ID
            End If
        Next


    End Sub

    ''' <summary>
    ''' 设置有限元荷载组合
    ''' </summary>
    ''' <remarks></remarks>
    Sub SetFiniteElementLoad()

        '设置荷载

        Dim dr As DataRow
        Dim i, i1, r, c As Integer

        Dim DeadLoadF As Double
        Dim StandardCombinationF As Double
        Dim FrequentCombinationF As Double
        ' Both factors come from the first WallCommon row. Coefficient 1 scales combinations whose
        ' list ID is 1 or 2, and coefficient 2 those whose list ID is 3.
        DeadLoadF = mydataset.Tables("WallCommon").Rows(0).Item("StructureImportanceCoeffcient1")
        StandardCombinationF = mydataset.Tables("WallCommon").Rows(0).Item("StructureImportanceCoeffcient2")

        ' The load tables are emptied before copying, so every row below comes from this run's
        ' design tables. This method has no error handler, so a missing table or column throws
        ' back to ComputeStructureForce.
        mydataset.Tables("Load").Clear()
        mydataset.Tables("LoadCombination").Clear()
        mydataset.Tables("LoadCombination").Clear()
        mydataset.Tables("LoadCombinationC").Clear()
        mydataset.Tables("LoadType").Clear()
        Dim LoadSectionF As Double

        ' Only design loads flagged IsStructureSolveLoad are copied, column for column; the solver
        ' never sees unflagged loads.
        For Each dr In mydataset.Tables("DesignLoad").Select("IsStructureSolveLoad=true")
            Dim nr As DataRow
            nr = mydataset.Tables("Load").Rows.Add()
            nr.Item("ID") = dr.Item("ID")
            nr.Item("Name") = dr.Item("Name")
            nr.Item("Step") = dr.Item("Step")
            nr.Item("LoadType") = dr.Item("LoadType")
            nr.Item("LoadCoeff") = dr.Item("LoadCoeff")
            nr.Item("LoadSeismicCombinationCoeff") = dr.Item("LoadSeismicCombinationCoeff")
            nr.Item("LoadYearCoeff") = dr.Item("LoadYearCoeff")
            nr.Item("LoadCombinationCoeff") = dr.Item("LoadCombinationCoeff")
            nr.Item("LoadFrequentCoeff") = dr.Item("LoadFrequentCoeff")
            nr.Item("LoadQuasiPermanentCoeff") = dr.Item("LoadQuasiPermanentCoeff")
            nr.Item("IsDeadLoad") = dr.Item("IsDeadLoad")
        Next

        ' All load types are copied without filtering.
        For Each dr In mydataset.Tables("DesignLoadType").Rows
            Dim nr As DataRow
            nr = mydataset.Tables("LoadType").Rows.Add()
            nr.Item("Type") = dr.Item("Type")
            nr.Item("Name") = dr.Item("Name")
        Next

        ' Each combination-list row yields one LoadCombination row keyed by its CombinationID and
        ' marked linear, plus up to ten coefficient rows in LoadCombinationC.
        For Each dr In mydataset.Tables("DesignLoadCombinationList").Rows
            Dim nr As DataRow
            nr = mydataset.Tables("LoadCombination").Rows.Add()
            nr.Item("ID") = dr.Item("CombinationID")
            nr.Item("IsNonlinear") = False
            Dim obj As Object
            obj = dr.Item("ID")
            ' The list row's ID chooses the type and the factor. IDs 1 and 2 keep their own ID as
            ' the type with the first importance factor, and 3 keeps its ID with the second; 4
            ' becomes type 5 and 5 becomes type 7, both with factor 1.0. For any other ID the type
            ' is left unset and LoadSectionF keeps the previous row's factor, or 0 before the
            ' first match.
            If obj = 1 OrElse obj = 2 Then
                nr.Item("CombinationType") = dr.Item("id")
                LoadSectionF = DeadLoadF
            ElseIf obj = 3 Then
                nr.Item("CombinationType") = dr.Item("id")
                LoadSectionF = StandardCombinationF
            ElseIf obj = 4 Then
                nr.Item("CombinationType") = 5
                LoadSectionF = 1.0
            ElseIf obj = 5 Then
                nr.Item("CombinationType") = 7
                LoadSectionF = 1.0
            End If
            nr.Item("Index") = dr.Item("Index")
            nr.Item("Loads") = dr.Item("LoadNames")
            nr.Item("Step") = dr.Item("Step")
            ' Checks slots loadID1 to loadID10, one pass of the Do…Loop While per slot. A slot
            ' whose load ID is 0 is skipped, and each coefficient row keeps its slot number in
            ' Index even when earlier slots are empty.
            i = 1
            Do
                ' i1 is an Integer, so a DBNull or non-numeric loadID value throws
                ' InvalidCastException here.
                i1 = dr.Item("loadID" + i.ToString)
                If Not i1 = 0 Then
                    nr = mydataset.Tables("LoadCombinationC").Rows.Add()
                    nr.Item("ID") = dr.Item("CombinationID")
                    nr.Item("LoadID") = i1
                    ' The stored coefficient is the slot's coeff times the factor chosen above;
                    ' e.g. coeff3 = 1.2 with a first importance factor of 1.1 stores 1.32.
                    nr.Item("Coeff") = dr.Item("coeff" + i.ToString) * LoadSectionF
                    nr.Item("Index") = i
                End If
                i += 1
            Loop While (i <= 10)
        Next

    End Sub

    ''' <summary>
    ''' 计算截面配筋情况
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CheckStructureSection()
        ' From here on, any runtime error skips just the failing statement and execution
        ' continues. Missing tables, columns or nodes therefore leave earlier values in place
        ' instead of stopping the design. Errors raised in called procedures that have no handler
        ' of their own also resume at the statement after the call.
        On Error Resume Next

        Dim myNodeList As New Dictionary(Of Integer, EsNode)
        Dim myNode As EsNode
        ' Node coordinates are indexed by ID so the height-filtered searches can look up each
        ' result row's node. A duplicate ID makes Add throw, and under the handler the first entry
        ' is kept.
        For Each dr As DataRow In mydataset.Tables("Node").Select()
            myNode = New EsNode()
            myNode.ID = dr("Id")
            myNode.x = dr("x")
            myNode.y = dr("y")
            myNode.z = dr("z")
            myNodeList.Add(myNode.ID, myNode)
        Next

        ' Only the plate force and plate steel result tables are cleared here; pile and beam
        ' results are handled in CheckPile and ComputeBeamSteelBar.
        mydataset.Tables("PlaneForceCombinationResult").Rows.Clear()
        mydataset.Tables("PlaneForceEnvelopeResult").Rows.Clear()
        mydataset.Tables("PlaneSteelBarResult").Rows.Clear()

        ' With no combinations there is nothing to size, so the method stops before plates, piles
        ' and beams are processed, leaving the three cleared tables empty.
        If mydataset.Tables("DesignLoadCombinationList").Rows.Count = 0 Then
            Exit Sub
        End If

        Dim FloorFaceIdList As New List(Of Integer)
        Dim OuterWallFaceIdList As New List(Of Integer)

        Dim DownBucketSideFaceIdList As New List(Of Integer)
        Dim DownBucketMidleFaceIdList As New List(Of Integer)
        Dim UpBucketFlangeFaceIdList As New List(Of Integer)
        Dim OuterBordeFaceIdList As New List(Of Integer)
        Dim InnerBordeFaceIdList As New List(Of Integer)

        '顶板尺寸、底板尺寸、侧板尺寸、隔板尺寸
        Dim PlaneLocationHs(,) As Double
        ' Table of design locations, indexed 1 to 32 (row 0 is not used). Column 1 is the
        ' thickness, column 2 is H0, column 3 is a flag that, when nonzero, sends the location to
        ' the superposition method, and column 4 is the MG moment. A location whose thickness
        ' stays 0 is skipped by ComputePlaneSteelBar.
        ReDim PlaneLocationHs(100, 4)

        ' Only locations 27 and 28 get type 1 below. ComputePlaneSteelBar takes the shell branch
        ' only for type 100, so every location built here uses the plate results.
        Dim PlaneTypes(100) As Integer

        Dim NPlaneLocation As Integer
        ' Number of locations passed on. It must match the highest row used in PlaneLocationHs and
        ' the last index of PlaneSteelBarSets.
        NPlaneLocation = 32

        Dim H1, H2, H01, H02 As Double

        '整理成每个截面的位置系统
        Dim myPlane As EsTLPlane
        For Each myPlane In PlaneStructure.Planes
            ' Thickness is the mean of the plane's H1 and H2, e.g. 0.5 and 0.7 give 0.6. When
            ' several planes share an area ID, the last plane in the list sets the value.
            H1 = (myPlane.H1 + myPlane.H2) / 2
            H01 = myPlane.H0
            ' Area IDs map to location groups: 1 to 1–4 and 29–32, 2 and 3 to 27–28, 4 to 21–26, 5
            ' to 9–12, 6 and 7 to 5–8, 11 to 17–20, and 12 to 13–16. Planes with any other area ID
            ' are not designed here.
            Select Case myPlane.AreaID
                Case 1
                    FloorFaceIdList.Add(myPlane.ID)
                    PlaneLocationHs(1, 1) = H1
                    PlaneLocationHs(2, 1) = H1
                    PlaneLocationHs(3, 1) = H1
                    PlaneLocationHs(4, 1) = H1
                    PlaneLocationHs(29, 1) = H1
                    PlaneLocationHs(30, 1) = H1
                    PlaneLocationHs(31, 1) = H1
                    PlaneLocationHs(32, 1) = H1

                Case 2, 3
                    OuterWallFaceIdList.Add(myPlane.ID)
                    PlaneLocationHs(27, 1) = H1
                    PlaneLocationHs(28, 1) = H1
                Case 4
                    DownBucketSideFaceIdList.Add(myPlane.ID)
                    PlaneLocationHs(21, 1) = H1
                    PlaneLocationHs(22, 1) = H1
                    PlaneLocationHs(23, 1) = H1
                    PlaneLocationHs(24, 1) = H1
                    PlaneLocationHs(25, 1) = H1
                    PlaneLocationHs(26, 1) = H1

                    ' Only side-wall locations 21–24 get H0. Locations 22 and 24 also get a
                    ' nonzero flag, so those two are designed as superposed sections using the MG
                    ' stored in column 4 further down.
                    PlaneLocationHs(21, 2) = H01
                    PlaneLocationHs(22, 2) = H01
                    PlaneLocationHs(23, 2) = H01
                    PlaneLocationHs(24, 2) = H01

                    PlaneLocationHs(21, 3) = 0
                    PlaneLocationHs(22, 3) = 1
                    PlaneLocationHs(23, 3) = 0
                    PlaneLocationHs(24, 3) = 1

                Case 5
                    DownBucketMidleFaceIdList.Add(myPlane.ID)
                    PlaneLocationHs(9, 1) = H1
                    PlaneLocationHs(10, 1) = H1
                    PlaneLocationHs(11, 1) = H1
                    PlaneLocationHs(12, 1) = H1
                Case 6, 7
                    UpBucketFlangeFaceIdList.Add(myPlane.ID)
                    PlaneLocationHs(5, 1) = H1
                    PlaneLocationHs(6, 1) = H1
                    PlaneLocationHs(7, 1) = H1
                    PlaneLocationHs(8, 1) = H1
                Case 11
                    OuterBordeFaceIdList.Add(myPlane.ID)
                    PlaneLocationHs(17, 1) = H1
                    PlaneLocationHs(18, 1) = H1
                    PlaneLocationHs(19, 1) = H1
                    PlaneLocationHs(20, 1) = H1
                Case 12
                    InnerBordeFaceIdList.Add(myPlane.ID)
                    PlaneLocationHs(13, 1) = H1
                    PlaneLocationHs(14, 1) = H1
                    PlaneLocationHs(15, 1) = H1
                    PlaneLocationHs(16, 1) = H1
            End Select
        Next

        Dim DownBucketFloorH As Double

        ' Upper height limit for the lower roof region: DownBucketFloorLevel minus 3, e.g. a floor
        ' level of 5 gives 2.
        DownBucketFloorH = mydataset.Tables("BucketParameter").Rows(0).Item("DownBucketFloorLevel") - 3

        Dim FaceIDs() As Integer
        Dim Location() As Integer
        Dim LimitMinZ As Double
        Dim LimitMaxZ As Double
        '顶板(只考虑市政管道荷载)、底板(只考虑标高5以下荷载)、底部钢箱梁、侧板、隔板
        If FloorFaceIdList.Count > 0 Then
            ' These arrays hold location numbers, one per result slot in this order: max Mx, min
            ' Mx, max My, min My. An entry of 0 suppresses that slot's output row.
            FaceIDs = {1, 2, 3, 4}
            LimitMinZ = -10000
            LimitMaxZ = 10000
            Call GetFaceMaxMinCombinationValue(FloorFaceIdList, FaceIDs, myNodeList, LimitMinZ, LimitMaxZ)
            Call GetFaceMaxMinCombinationEnvelopeValue(FloorFaceIdList, FaceIDs, myNodeList, "", LimitMinZ, LimitMaxZ)

            ' The roof area is searched a second time for locations 29–32, keeping only nodes at
            ' or below DownBucketFloorH, so these rows cover the lower part of the same faces.
            FaceIDs = {29, 30, 31, 32}
            LimitMinZ = -10000
            LimitMaxZ = DownBucketFloorH
            Call GetFaceMaxMinCombinationValue(FloorFaceIdList, FaceIDs, myNodeList, LimitMinZ, LimitMaxZ)
            Call GetFaceMaxMinCombinationEnvelopeValue(FloorFaceIdList, FaceIDs, myNodeList, "", LimitMinZ, LimitMaxZ)
        End If

        If OuterWallFaceIdList.Count > 0 Then
            ' Outer walls write only the two maximum slots, to locations 27 and 28; the zeros
            ' suppress the minimum-moment rows.
            FaceIDs = {27, 0, 28, 0}
            LimitMinZ = -10000
            LimitMaxZ = 10000
            Call GetFaceMaxMinCombinationValue(OuterWallFaceIdList, FaceIDs, myNodeList, LimitMinZ, LimitMaxZ)
            Call GetFaceMaxMinCombinationEnvelopeValue(OuterWallFaceIdList, FaceIDs, myNodeList, "", LimitMinZ, LimitMaxZ)
        End If

        If DownBucketSideFaceIdList.Count > 0 Then
            FaceIDs = {21, 22, 23, 24}
            LimitMinZ = -10000
            LimitMaxZ = 10000
            Call GetFaceMaxMinCombinationValue(DownBucketSideFaceIdList, FaceIDs, myNodeList, LimitMinZ, LimitMaxZ)
            ' This first side-wall envelope search uses only steps after 1.
            Call GetFaceMaxMinCombinationEnvelopeValue(DownBucketSideFaceIdList, FaceIDs, myNodeList, "Step>1", LimitMinZ, LimitMaxZ)

            Dim Mgx, Mgy As Double
            ' The largest Mx and My under load 5 for the side faces become the MG of locations 22
            ' and 24, which carry the superposition flag set earlier.
            Call GetFaceMgValue(DownBucketSideFaceIdList, Mgx, Mgy)
            PlaneLocationHs(22, 4) = Mgx
            PlaneLocationHs(24, 4) = Mgy

            ' A second search adds envelope rows for locations 21 and 23 from step 1 only.
            ' ComputePlaneSteelBar takes maxima over all rows of a location for combination rows
            ' 1–2 and 4–5, so both step ranges count there; for row 3 it reads just the first row
            ' found.
            FaceIDs = {21, 0, 23, 0}
            LimitMinZ = -10000
            LimitMaxZ = 10000
            Call GetFaceMaxMinCombinationValue(DownBucketSideFaceIdList, FaceIDs, myNodeList, LimitMinZ, LimitMaxZ)
            Call GetFaceMaxMinCombinationEnvelopeValue(DownBucketSideFaceIdList, FaceIDs, myNodeList, "Step=1", LimitMinZ, LimitMaxZ)
        End If

        If DownBucketMidleFaceIdList.Count > 0 Then
            FaceIDs = {9, 10, 11, 12}
            LimitMinZ = -10000
            LimitMaxZ = 10000
            ' The two calls fill different tables, so their order here makes no difference.
            Call GetFaceMaxMinCombinationEnvelopeValue(DownBucketMidleFaceIdList, FaceIDs, myNodeList, "", LimitMinZ, LimitMaxZ)
            Call GetFaceMaxMinCombinationValue(DownBucketMidleFaceIdList, FaceIDs, myNodeList, LimitMinZ, LimitMaxZ)
        End If

        If UpBucketFlangeFaceIdList.Count > 0 Then
            FaceIDs = {5, 6, 7, 8}
            LimitMinZ = -10000
            LimitMaxZ = 10000
            Call GetFaceMaxMinCombinationValue(UpBucketFlangeFaceIdList, FaceIDs, myNodeList, LimitMinZ, LimitMaxZ)
            Call GetFaceMaxMinCombinationEnvelopeValue(UpBucketFlangeFaceIdList, FaceIDs, myNodeList, "", LimitMinZ, LimitMaxZ)
        End If

        If OuterBordeFaceIdList.Count > 0 Then
            FaceIDs = {17, 18, 19, 20}
            LimitMinZ = -10000
            LimitMaxZ = 10000
            Call GetFaceMaxMinCombinationValue(OuterBordeFaceIdList, FaceIDs, myNodeList, LimitMinZ, LimitMaxZ)
            Call GetFaceMaxMinCombinationEnvelopeValue(OuterBordeFaceIdList, FaceIDs, myNodeList, "", LimitMinZ, LimitMaxZ)
        End If

        If InnerBordeFaceIdList.Count > 0 Then
            FaceIDs = {13, 14, 15, 16}
            LimitMinZ = -10000
            LimitMaxZ = 10000
            Call GetFaceMaxMinCombinationValue(InnerBordeFaceIdList, FaceIDs, myNodeList, LimitMinZ, LimitMaxZ)
            Call GetFaceMaxMinCombinationEnvelopeValue(InnerBordeFaceIdList, FaceIDs, myNodeList, "", LimitMinZ, LimitMaxZ)
        End If

        PlaneTypes(27) = 1
        PlaneTypes(28) = 1

        Dim PlaneSteelBarSets() As Integer
        ' The index is the location and the value is the steel bar set ID; index 0 is a
        ' placeholder. Locations 1–4 use set 1, 5–8 set 5, 9–12 set 4, 13–16 set 6, 17–20 set 7,
        ' 21–26 set 3, 27–28 set 2 and 29–32 set 3.
        PlaneSteelBarSets = {0, 1, 1, 1, 1, 5, 5, 5, 5, 4, 4, 4, 4, 6, 6, 6, 6, 7, 7, 7, 7, 3, 3, 3, 3, 3, 3, 2, 2, 3, 3, 3, 3}

        Call ComputePlaneSteelBar(PlaneLocationHs, PlaneSteelBarSets, PlaneTypes, NPlaneLocation)

        '计算桩基截面
        Call CheckPile()

        ' Beam groups are designed last. The pile and beam checks read the solver's tables
        ' directly and do not use the plate results above.
        Call ComputeBeamSteelBar()
    End Sub


    ''' <summary>
    ''' Returns through Mgx and Mgy the largest Mx and My in the ResultOfFace rows with LoadID 5
    ''' that belong to the given faces. Both start at 0, so faces with only negative moments give 0;
    ''' e.g. Mx values −3, 7 and 4 give 7.
    ''' </summary>
    Sub GetFaceMgValue(ByVal FaceIDs As List(Of Integer), ByRef Mgx As Double, ByRef Mgy As Double)
        On Error Resume Next

        ' Lookup flags for face IDs 1 to 1000. An ID above 1000 raises an index error that the
        ' handler skips, so that face is ignored.
        Dim HasValue(1000) As Boolean
        Dim i As Integer
        For i = 1 To 1000
            HasValue(i) = False
        Next
        Dim myID As Integer
        For Each myID In FaceIDs
            HasValue(myID) = True
        Next
        Dim dr As DataRow
        Mgx = 0
        Mgy = 0
        For Each dr In mydataset.Tables("ResultOfFace").Select("LoadID=5")
            If HasValue(dr("FaceID")) Then
                Mgx = Math.Max(dr("Mx"), Mgx)
                Mgy = Math.Max(dr("My"), Mgy)
            End If
        Next

    End Sub

    ''' <summary>
    ''' The BeamID argument is matched against GroupID, so this returns the largest My under LoadID
    ''' 5 over all beams of one group, and never less than 0.
    ''' </summary>
    Sub GetBeamMgValue(ByVal BeamID As Integer, ByRef MaxMg As Double)
        On Error Resume Next
        MaxMg = 0

        Dim BeamDataRows As IEnumerable(Of DataRow)
        BeamDataRows = mydataset.Tables("Beam").Select("GroupID=" & BeamID).AsEnumerable
        Dim MgDataRows As IEnumerable(Of DataRow)
        MgDataRows = mydataset.Tables("ResultOfBeam").Select("LoadID=5").AsEnumerable
        ' Inner join of the group's beams with the load-5 results on beam ID; beams without a
        ' load-5 row add nothing.
        Dim LINQ_ResultSet = From BeamData In BeamDataRows Join MgData In MgDataRows _
                    On BeamData.Field(Of Integer)("ID") Equals MgData.Field(Of Integer)("BeamID")

        If LINQ_ResultSet.Count > 0 Then
            For Each item In LINQ_ResultSet
                MaxMg = Math.Max(MaxMg, item.MgData.Field(Of Double)("My"))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Collects, for each load combination, the extreme plate moments, shears and stresses over the
    ''' given faces. It writes one PlaneForceCombinationResult row per combination and nonzero
    ''' location. Height limits apply only when they differ from the default pair of −10000 and
    ''' 10000.
    ''' </summary>
    Sub GetFaceMaxMinCombinationValue(ByVal FaceIDs As List(Of Integer), ByVal Location() As Integer, ByVal NodeDictionary As Dictionary(Of Integer, EsNode), Optional ByVal LimitMinZ As Double = -10000, Optional ByVal LimitMaxZ As Double = 10000)
        On Error Resume Next

        Dim HasValue(1000) As Boolean
        Dim i As Integer
        For i = 1 To 1000
            HasValue(i) = False
        Next
        Dim myID As Integer
        For Each myID In FaceIDs
            HasValue(myID) = True
        Next

        '查找模型中所拥有的组合号
        Dim nCombination As Integer
        ' Arrays are sized by the largest CombinationID in the design list. Result rows with a
        ' higher combination ID raise index errors that the handler swallows, so they add nothing.
        nCombination = mydataset.Tables("DesignLoadCombinationList").Compute("max(CombinationID)", "")
        Dim Mx_Combination(,) As Double
        Dim Qx_Combination(,) As Double
        Dim Sx_combination(,) As Double
        Dim HasCombination() As Boolean

        Dim CombinationID As Integer
        Dim loc As Integer
        ReDim Mx_Combination(nCombination, 4)
        ReDim Qx_Combination(nCombination, 4)
        ReDim Sx_combination(nCombination, 4)
        ReDim HasCombination(nCombination)
        ' Accumulators start at 0, so maxima never fall below 0 and minima never rise above 0;
        ' e.g. MaxMx values of −2 and −5 leave slot 1 at 0.
        For CombinationID = 1 To nCombination
            For loc = 1 To 4
                Mx_Combination(CombinationID, loc) = 0
                Qx_Combination(CombinationID, loc) = 0
                Sx_combination(CombinationID, loc) = 0
            Next
            HasCombination(CombinationID) = False
        Next

        Dim dr As DataRow
        ' Only combinations listed in the design table produce output rows, even when results
        ' exist for other IDs.
        For Each dr In mydataset.Tables("DesignLoadCombinationList").Rows
            HasCombination(dr("CombinationID")) = True
        Next

        Dim nodeid As Integer
        Dim mynode As EsNode
        Dim myo As Boolean
        For Each dr In mydataset.Tables("ResultOfFace_Combination").Rows
            CombinationID = dr("CombinationID")
            If HasValue(dr("FaceID")) Then
                myo = False
                ' The default limits mean no height filter and no node lookup. Any other pair
                ' requires the result row's NodeID to be present in NodeDictionary.
                If LimitMinZ = -10000 And LimitMaxZ = 10000 Then
                    myo = True
                Else
                    mynode = NodeDictionary(dr("NodeID"))
                    If mynode.z <= LimitMaxZ And mynode.z >= LimitMinZ Then
                        myo = True
                    End If
                End If

                If myo Then
                    ' Slots 1–4 keep max Mx, min Mx, max My and min My. Shear uses only slots 1
                    ' (x) and 3 (y), each the larger absolute value of its max and min; e.g. MaxQx
                    ' 3 and MinQx −8 give 8.
                    Mx_Combination(CombinationID, 1) = Math.Max(dr("MaxMx"), Mx_Combination(CombinationID, 1))
                    Mx_Combination(CombinationID, 2) = Math.Min(dr("MinMx"), Mx_Combination(CombinationID, 2))
                    Mx_Combination(CombinationID, 3) = Math.Max(dr("MaxMy"), Mx_Combination(CombinationID, 3))
                    Mx_Combination(CombinationID, 4) = Math.Min(dr("MinMy"), Mx_Combination(CombinationID, 4))

                    Qx_Combination(CombinationID, 1) = Math.Max(Math.Max(Math.Abs(dr.Item("MaxQx")), Math.Abs(dr.Item("MinQx"))), Qx_Combination(CombinationID, 1))
                    Qx_Combination(CombinationID, 3) = Math.Max(Math.Max(Math.Abs(dr.Item("MaxQy")), Math.Abs(dr.Item("MinQy"))), Qx_Combination(CombinationID, 3))

                    Sx_combination(CombinationID, 1) = Math.Max(dr("MaxSx"), Sx_combination(CombinationID, 1))
                    Sx_combination(CombinationID, 2) = Math.Min(dr("MinSx"), Sx_combination(CombinationID, 2))
                    Sx_combination(CombinationID, 3) = Math.Max(dr("MaxSy"), Sx_combination(CombinationID, 3))
                    Sx_combination(CombinationID, 4) = Math.Min(dr("MinSy"), Sx_combination(CombinationID, 4))
                End If
            End If
        Next


        Dim mytable As DataTable
        mytable = mydataset.Tables("PlaneForceCombinationResult")
        Dim CombinationNo As Integer
        For CombinationNo = 1 To nCombination
            If HasCombination(CombinationNo) Then
                For loc = 1 To 4
                    ' Locations in slots 1 and 2 take Q and S from the x slot, and slots 3 and 4
                    ' from the y slot, so a min-moment row carries the same shear and stress as
                    ' its max row.
                    If Not Location(loc - 1) = 0 Then
                        dr = mytable.Rows.Add()
                        dr("CombinationID") = CombinationNo
                        dr("Location") = Location(loc - 1)
                        dr("M") = Mx_Combination(CombinationNo, loc)
                        dr("Q") = Qx_Combination(CombinationNo, If(loc = 2 Or loc = 1, 1, 3))
                        dr("S") = Sx_combination(CombinationNo, If(loc = 2 Or loc = 1, 1, 3))
                    End If
                Next
            End If
        Next
    End Sub


    ''' <summary>
    ''' Same search as GetFaceMaxMinCombinationValue, but over envelope results, grouped by
    ''' combination type instead of combination ID and narrowed by an optional row filter. Results
    ''' go to PlaneForceEnvelopeResult.
    ''' </summary>
    Sub GetFaceMaxMinCombinationEnvelopeValue(ByVal FaceIDs As List(Of Integer), ByVal Location() As Integer, ByVal NodeDictionary As Dictionary(Of Integer, EsNode), Optional ByVal Condition As String = "", Optional ByVal LimitMinZ As Double = -10000, Optional ByVal LimitMaxZ As Double = 10000)
        On Error Resume Next
        '仅搜索M、Q、S最大值
        '组合号，位置，结果列号
        '1标准组合
        '2基本组合
        '4使用阶段组合
        Dim Mx_Combination(5, 4) As Double
        Dim Qx_Combination(5, 4) As Double
        Dim Sx_combination(5, 4) As Double

        Dim HasValue(1000) As Boolean
        Dim i As Integer
        For i = 1 To 1000
            HasValue(i) = False
        Next
        Dim myID As Integer
        For Each myID In FaceIDs
            HasValue(myID) = True
        Next

        Dim CombinationType As Integer
        Dim types() As Integer
        ' Maps a stored CombinationType to a row from 1 to 5: 1→1, 2→2, 3→3, 5→4 and 7→5. Types 0,
        ' 4, 6 and 8 map to row 0, which is never written out. Types 5 and 7 are the ones
        ' SetFiniteElementLoad assigns to list IDs 4 and 5.
        types = {0, 1, 2, 3, 0, 4, 0, 5, 0}

        Dim loc As Integer
        Dim CombinationTypeNo As Integer
        For loc = 1 To 5
            For CombinationTypeNo = 1 To 4
                Mx_Combination(loc, CombinationTypeNo) = 0
                Qx_Combination(loc, CombinationTypeNo) = 0
                Sx_combination(loc, CombinationTypeNo) = 0
            Next
        Next

        Dim dr As DataRow
        Dim nodeid As Integer
        Dim mynode As EsNode
        Dim myo As Boolean
        ' An empty Condition selects all rows; callers pass "Step>1" or "Step=1" to split the
        ' construction steps.
        For Each dr In mydataset.Tables("ResultOfFace_CombinationEnvelope").Select(Condition)
            CombinationType = types(dr("CombinationType"))
            If HasValue(dr("FaceID")) Then
                myo = False
                If LimitMinZ = -10000 And LimitMaxZ = 10000 Then
                    myo = True
                Else
                    mynode = NodeDictionary(dr("NodeID"))
                    If mynode.z <= LimitMaxZ And mynode.z >= LimitMinZ Then
                        myo = True
                    End If
                End If
                If myo Then
                    Mx_Combination(CombinationType, 1) = Math.Max(dr("MaxMx"), Mx_Combination(CombinationType, 1))
                    Mx_Combination(CombinationType, 2) = Math.Min(dr("MinMx"), Mx_Combination(CombinationType, 2))
                    Mx_Combination(CombinationType, 3) = Math.Max(dr("MaxMy"), Mx_Combination(CombinationType, 3))
                    Mx_Combination(CombinationType, 4) = Math.Min(dr("MinMy"), Mx_Combination(CombinationType, 4))

                    Qx_Combination(CombinationType, 1) = Math.Max(Math.Max(Math.Abs(dr.Item("MaxQx")), Math.Abs(dr.Item("MinQx"))), Qx_Combination(CombinationType, 1))
                    Qx_Combination(CombinationType, 3) = Math.Max(Math.Max(Math.Abs(dr.Item("MaxQy")), Math.Abs(dr.Item("MinQy"))), Qx_Combination(CombinationType, 3))


                    Sx_combination(CombinationType, 1) = Math.Max(dr("MaxSx"), Sx_combination(CombinationType, 1))
                    Sx_combination(CombinationType, 2) = Math.Min(dr("MinSx"), Sx_combination(CombinationType, 2))
                    Sx_combination(CombinationType, 3) = Math.Max(dr("MaxSy"), Sx_combination(CombinationType, 3))
                    Sx_combination(CombinationType, 4) = Math.Min(dr("MinSy"), Sx_combination(CombinationType, 4))
                End If
            End If
        Next


        Dim mytable As DataTable
        mytable = mydataset.Tables("PlaneForceEnvelopeResult")
        ' Writes all five type rows for every nonzero location, with zeros where no result
        ' matched. The CombinationID column holds the mapped row number, which
        ' ComputePlaneSteelBar reads as 1–2 bearing, 3 seismic and 4–5 quasi-permanent.
        For CombinationTypeNo = 1 To 5
            For loc = 1 To 4
                If Not Location(loc - 1) = 0 Then

                    dr = mytable.Rows.Add()
                    dr("CombinationID") = CombinationTypeNo
                    dr("Location") = Location(loc - 1)
                    dr("M") = Mx_Combination(CombinationTypeNo, loc)
                    dr("Q") = Qx_Combination(CombinationTypeNo, If(loc = 2 Or loc = 1, 1, 3))
                    dr("S") = Sx_combination(CombinationTypeNo, If(loc = 2 Or loc = 1, 1, 3))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' For each pile and mapped combination type, tracks the extremes of Ux, Fx, Fz, Py and S, plus
    ''' the maximum M, from ResultOfBeam_CombinationEnvelope, and writes them to
    ''' PileForceEnvelopeResult.
    ''' </summary>
    Sub GetPileMaxminCombinationEnvelopeValue()
        On Error Resume Next
        Dim PileCount As Integer
        PileCount = mydataset.Tables("pile").Rows.Count

        If PileCount = 0 Then
            Exit Sub
        End If

        ' Indexed by beam ID, so beam IDs must be below the Beam row count. Entries stay 0 for
        ' beams that are not piles.
        Dim PileID(mydataset.Tables("Beam").Rows.Count) As Integer
        Dim HasLoadCombiantionType(5) As Boolean


        '1标准组合
        '2基本组合
        '3地震组合
        '4准永久组合
        '5使用阶段组合
        Dim types() As Integer
        types = {0, 1, 2, 3, 0, 4, 0, 5, 0}

        ' The array is passed ByVal, but it is a reference, so GetPileID's writes land in PileID
        ' here.
        GetPileID(PileID)

        Dim LoadCombinationCount As Integer
        LoadCombinationCount = 5
        ' Bounds are (5, PileCount). Pile numbers from GetPileID must fall in 1 to PileCount, or
        ' the error handler skips the row.
        Dim Ux_Min(LoadCombinationCount, PileCount) As Double

        Dim Ux_Max(LoadCombinationCount, PileCount) As Double

        Dim Fx_Min(LoadCombinationCount, PileCount) As Double

        Dim Fx_Max(LoadCombinationCount, PileCount) As Double

        Dim Fz_Min(LoadCombinationCount, PileCount) As Double

        Dim Fz_Max(LoadCombinationCount, PileCount) As Double

        Dim M_Max(LoadCombinationCount, PileCount) As Double

        Dim Py_Min(LoadCombinationCount, PileCount) As Double

        Dim Py_Max(LoadCombinationCount, PileCount) As Double

        Dim Sz_Min(LoadCombinationCount, PileCount) As Double

        Dim Sz_Max(LoadCombinationCount, PileCount) As Double

        '计算各组合下的数据
        Dim dr As DataRow
        ' Only the types that occur in DesignLoadCombination get output rows.
        For Each dr In mydataset.Tables("DesignLoadCombination").Rows
            HasLoadCombiantionType(types(dr("CombinationType"))) = True
        Next

        Dim CombinationType As Integer
        Dim BeamID As Integer
        For Each dr In mydataset.Tables("ResultOfBeam_CombinationEnvelope").Rows
            CombinationType = types(dr("CombinationType"))
            ' A result row whose beam maps to pile 0 belongs to an ordinary beam and is ignored. A
            ' pile beam in group 100003 maps to pile 3.
            BeamID = PileID(dr("BeamID"))
            If Not (BeamID = 0) Then
                Ux_Min(CombinationType, BeamID) = Math.Min(Ux_Min(CombinationType, BeamID), dr("MinUx"))
                Ux_Max(CombinationType, BeamID) = Math.Max(Ux_Max(CombinationType, BeamID), dr("MaxUx"))

                Fx_Min(CombinationType, BeamID) = Math.Min(Fx_Min(CombinationType, BeamID), dr("MinFx"))
                Fx_Max(CombinationType, BeamID) = Math.Max(Fx_Max(CombinationType, BeamID), dr("MaxFx"))

                Fz_Min(CombinationType, BeamID) = Math.Min(Fz_Min(CombinationType, BeamID), dr("MinFz"))
                Fz_Max(CombinationType, BeamID) = Math.Max(Fz_Max(CombinationType, BeamID), dr("MaxFz"))


                Py_Min(CombinationType, BeamID) = Math.Min(Py_Min(CombinationType, BeamID), dr("MinPy"))
                Py_Max(CombinationType, BeamID) = Math.Max(Py_Max(CombinationType, BeamID), dr("MaxPy"))

                M_Max(CombinationType, BeamID) = Math.Max(M_Max(CombinationType, BeamID), dr("MaxM"))

                Sz_Max(CombinationType, BeamID) = Math.Max(Sz_Max(CombinationType, BeamID), dr("MaxS"))
                Sz_Min(CombinationType, BeamID) = Math.Min(Sz_Min(CombinationType, BeamID), dr("MinS"))

            End If
        Next

        Dim mytable As DataTable
        mytable = mydataset.Tables("PileForceEnvelopeResult")
        Dim CombinationTypeID As Integer
        Dim PileID2 As Integer
        ' One row per present type and per pile from 1 to PileCount, with zeros for piles that
        ' have no results.
        For CombinationTypeID = 1 To 5
            If HasLoadCombiantionType(CombinationTypeID) Then
                For PileID2 = 1 To PileCount
                    dr = mytable.Rows.Add()
                    dr("CombinationID") = CombinationTypeID
                    dr("Pile") = PileID2
                    dr("MinUx") = Ux_Min(CombinationTypeID, PileID2)
                    dr("MaxUx") = Ux_Max(CombinationTypeID, PileID2)

                    dr("MinFx") = Fx_Min(CombinationTypeID, PileID2)
                    dr("MaxFx") = Fx_Max(CombinationTypeID, PileID2)

                    dr("MinFz") = Fz_Min(CombinationTypeID, PileID2)
                    dr("MaxFz") = Fz_Max(CombinationTypeID, PileID2)

                    dr("MaxM") = M_Max(CombinationTypeID, PileID2)

                    dr("MinPy") = Py_Min(CombinationTypeID, PileID2)
                    dr("MaxPy") = Py_Max(CombinationTypeID, PileID2)


                    dr("MinS") = Sz_Min(CombinationTypeID, PileID2)
                    dr("MaxS") = Sz_Max(CombinationTypeID, PileID2)
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same per-pile extremes, but for each combination ID, taken from ResultOfBeam_Combination. M
    ''' is the biaxial resultant and S the combined plate stress, and the results go to
    ''' PileForceCombinationResult.
    ''' </summary>
    Sub GetPileMaxminCombinationValue()
        On Error Resume Next
        Dim maxLoadCombination As Integer
        ' The largest combination ID sizes the arrays; result rows with a higher ID are skipped by
        ' the error handler.
        maxLoadCombination = mydataset.Tables("DesignLoadCombination").Compute("max(ID)", "")

        Dim PileCount As Integer
        PileCount = mydataset.Tables("pile").Rows.Count

        If PileCount = 0 Then
            Exit Sub
        End If

        Dim BeamIDCount As Integer
        Dim CombinationTypeID As Integer
        Dim BeamID As Integer
        Dim PileID2 As Integer
        Dim dr As DataRow


        Dim PileID1() As Integer
        BeamIDCount = mydataset.Tables("Beam").Rows.Count

        Dim HasCombination() As Boolean

        Dim CombinationID As Integer

        Dim MinSx As Double
        Dim MaxSx As Double

        Dim MaxSy1 As Double
        Dim MinSy1 As Double
        Dim MaxSy2 As Double
        Dim MinSy2 As Double
        Dim MaxSz1 As Double
        Dim MinSz1 As Double

        Dim MaxSz2 As Double
        Dim MinSz2 As Double

        Dim MaxSy As Double
        Dim MinSy As Double

        ReDim PileID1(BeamIDCount)


        GetPileID(PileID1)

        ReDim HasCombination(maxLoadCombination)

        Dim minUx(maxLoadCombination, PileCount) As Double
        Dim maxUx(maxLoadCombination, PileCount) As Double
        Dim minFx(maxLoadCombination, PileCount) As Double
        Dim maxFx(maxLoadCombination, PileCount) As Double
        Dim minFz(maxLoadCombination, PileCount) As Double
        Dim maxFz(maxLoadCombination, PileCount) As Double
        Dim maxS(maxLoadCombination, PileCount) As Double
        Dim minS(maxLoadCombination, PileCount) As Double
        Dim maxM(maxLoadCombination, PileCount) As Double
        Dim minPy(maxLoadCombination, PileCount) As Double
        Dim maxPy(maxLoadCombination, PileCount) As Double

        For Each dr In mydataset.Tables("DesignLoadCombination").Rows
            HasCombination(dr("ID")) = True
        Next

        For Each dr In mydataset.Tables("ResultOfBeam_Combination").Rows
            CombinationID = dr("CombinationID")
            BeamID = PileID1(dr("BeamID"))
            If Not (BeamID = 0) Then
                minUx(CombinationID, BeamID) = Math.Min(minUx(CombinationID, BeamID), dr("MinUx"))
                maxUx(CombinationID, BeamID) = Math.Max(maxUx(CombinationID, BeamID), dr("MaxUx"))

                minFx(CombinationID, BeamID) = Math.Min(minFx(CombinationID, BeamID), dr("MinFx"))
                maxFx(CombinationID, BeamID) = Math.Max(maxFx(CombinationID, BeamID), dr("MaxFx"))

                minFz(CombinationID, BeamID) = Math.Min(minFz(CombinationID, BeamID), dr("MinFz"))
                maxFz(CombinationID, BeamID) = Math.Max(maxFz(CombinationID, BeamID), dr("MaxFz"))

                minPy(CombinationID, BeamID) = Math.Min(minPy(CombinationID, BeamID), dr("MinPy"))
                maxPy(CombinationID, BeamID) = Math.Max(maxPy(CombinationID, BeamID), dr("MaxPy"))

                MinSx = dr("MinSx")
                MaxSx = dr("MaxSx")
                MinSy1 = dr("MinSy1")
                MaxSy1 = dr("MaxSy1")
                MinSy2 = dr("MinSy2")
                MaxSy2 = dr("MaxSy2")
                MinSz1 = dr("MinSz1")
                MaxSz1 = dr("MaxSz1")
                MinSz2 = dr("MinSz2")
                MaxSz2 = dr("MaxSz2")

                ' Each stress extreme adds the worse of the two Sy values to the worse of the two
                ' Sz values; e.g. MaxSy1 10, MaxSy2 12, MaxSz1 5 and MaxSz2 3 give 12 + 5 = 17.
                MinSy = Math.Min(MinSy1, MinSy2) + Math.Min(MinSz1, MinSz2)
                MaxSy = Math.Max(MaxSy1, MaxSy2) + Math.Max(MaxSz1, MaxSz2)


                ' Moment is the resultant of the largest absolute My and the largest absolute Mz,
                ' rounded to two decimals; e.g. 3 and 4 give 5.
                maxM(CombinationID, BeamID) = Math.Max(maxM(CombinationID, BeamID), Math.Round(Math.Sqrt(Math.Max(Math.Abs(dr("MaxMy")), Math.Abs(dr("MinMy"))) ^ 2 + Math.Max(Math.Abs(dr("MaxMz")), Math.Abs(dr("MinMz"))) ^ 2), 2))
                '*********修改搜索结果**********
                '最后结果为钢板应力最大值
                maxS(CombinationID, BeamID) = Math.Max(maxS(CombinationID, BeamID), Math.Round(MaxSy, 2))
                minS(CombinationID, BeamID) = Math.Min(minS(CombinationID, BeamID), Math.Round(MinSy, 2))
            End If
        Next


        Dim mytable As DataTable
        mytable = mydataset.Tables("PileForceCombinationResult")
        ' Rows are written only for IDs present in DesignLoadCombination, one per pile.
        For CombinationTypeID = 1 To maxLoadCombination
            If HasCombination(CombinationTypeID) Then
                For PileID2 = 1 To PileCount
                    dr = mytable.Rows.Add()
                    dr("CombinationID") = CombinationTypeID
                    dr("Pile") = PileID2
                    dr("MinUx") = minUx(CombinationTypeID, PileID2)
                    dr("MaxUx") = maxUx(CombinationTypeID, PileID2)

                    dr("MinFx") = minFx(CombinationTypeID, PileID2)
                    dr("MaxFx") = maxFx(CombinationTypeID, PileID2)

                    dr("MinFz") = minFz(CombinationTypeID, PileID2)
                    dr("MaxFz") = maxFz(CombinationTypeID, PileID2)
                    dr("MaxM") = maxM(CombinationTypeID, PileID2)
                    dr("MinPy") = minPy(CombinationTypeID, PileID2)
                    dr("MaxPy") = maxPy(CombinationTypeID, PileID2)


                    dr("MinS") = minS(CombinationTypeID, PileID2)
                    dr("MaxS") = maxS(CombinationTypeID, PileID2)
                Next
            End If
        Next

    End Sub


    ''' <summary>
    ''' 计算平面截面的配筋，这个配筋也是混凝土块体配筋
    ''' </summary>
    ''' <param name="PlaneLocationHs">块体截面的尺寸情况，需要输入厚度</param>
    ''' <param name="PlaneSteelBarSets">块体截面的配筋情况，如顶板docBottomID、docUpID，则相应的截面位置需要相同的配筋数字</param>
    ''' <remarks></remarks>
    Sub ComputePlaneSteelBar(ByVal PlaneLocationHs(,) As Double, ByVal PlaneSteelBarSets() As Integer, ByVal PlaneTypes() As Integer, ByVal NPlaneLocation As Integer)

        ' Designs each location from PlaneForceEnvelopeResult. It first builds the concrete and
        ' steel parameters, then, for every location with nonzero thickness, computes flexure,
        ' shell stress and shear results and writes one PlaneSteelBarResult row. Any runtime error
        ' skips only the failing statement.
        On Error Resume Next
        Dim tempMaterial As New EsSCConcreteMaterial
        Dim tempBeam As EsSCSuperPositionPlaneSection
        Dim tempBeam1 As EsSCShellSection

        Dim tempQ As New EsSCPlaneDesignShearForceValue
        ' Parameter arrays are indexed by steel bar set ID. Each set fills slot ID with its C1 and
        ' MaxW1 and slot ID + 9 with its C2 and MaxW2, so a set ID above 9 puts its second slot
        ' outside the 0–18 range, and that slot is dropped.
        Dim mySCConcreteLimitParameter(18) As EsSCConcreteLimitParameter
        Dim myReinforcementParameter(18) As EsSCPlaneReinforcementParameter
        Dim myReinforcementParameterWall(18) As EsSCShellReinforcementParameter
        Dim myPlaneSection As New EsSCSuperPositionPlaneSection
        Dim wallBeamSection As New EsSCShellSection

        Dim dr As DataRow
        Dim maxW(100) As Double
        Dim C(100) As Double


        Dim mytable As DataTable
        Dim mytable2() As DataRow

        '记录所有的荷载组合的最不利工况
        mytable = mydataset.Tables("PlaneSteelBarResult")

        '取材料和截面
        dr = mydataset.Tables("material").Select("ID=" & mydataset.Tables("BucketParameter").Rows(0).Item("MaterialID"), "")(0)
        ' Concrete properties come from the material row whose ID equals the bucket's MaterialID.
        ' ComputeEpsiloncu is called only after Ec, Fc, Fcu, Ft and ftk have been assigned.
        tempMaterial.Ec = dr("E")
        tempMaterial.Fc = dr("Fc")
        tempMaterial.Fcu = dr("Fcu")
        tempMaterial.Ft = dr("Ft")
        tempMaterial.ftk = dr("Ftk")
        tempMaterial.ComputeEpsiloncu()

        For Each dr In mydataset.Tables("SteelBarSet").Rows
            Dim reinforcementPara As New EsSCPlaneReinforcementParameter
            Dim shellReinforcementPara As New EsSCShellReinforcementParameter
            Dim limitPara As New EsSCConcreteLimitParameter
            limitPara.MinRatioOfReinforcement = dr("MinRatioOfReinforcement")
            ' The maximum reinforcement ratio is fixed at 2 for every set; the minimum comes from
            ' the table.
            limitPara.MaxRatioOfReinforcement = 2
            ' Modulus and yield strength from the table are multiplied by 1000 before use. The
            ' plate and shell parameter objects receive identical values.
            reinforcementPara.Material.Es = dr("SteelBarEs") * 1000
            reinforcementPara.Material.Fyt = dr("SteelBarfy") * 1000
            reinforcementPara.Material.Fyc = dr("SteelBarfy") * 1000
            reinforcementPara.D = dr("SteelBarDiameter")

            shellReinforcementPara.Material.Es = dr("SteelBarEs") * 1000
            shellReinforcementPara.Material.Fyt = dr("SteelBarfy") * 1000
            shellReinforcementPara.Material.Fyc = dr("SteelBarfy") * 1000
            shellReinforcementPara.D = dr("SteelBarDiameter")


            ' The same objects are stored at ID and at ID + 9, so both slots share one instance.
            ' The cover and crack width written per location below therefore change that shared
            ' object.
            mySCConcreteLimitParameter(dr("ID")) = limitPara
            myReinforcementParameter(dr("ID")) = reinforcementPara
            myReinforcementParameterWall(dr("ID")) = shellReinforcementPara

            '桶顶板
            mySCConcreteLimitParameter(dr("ID") + 9) = limitPara
            myReinforcementParameter(dr("ID") + 9) = reinforcementPara
            myReinforcementParameterWall(dr("ID") + 9) = shellReinforcementPara

            ' Example: set 3 puts C1 in C(3) and C2 in C(12). The locations built in
            ' CheckStructureSection use sets 1–7, so they read the C1 and MaxW1 values.
            C(dr("ID")) = dr("C1")
            C(dr("ID") + 9) = dr("C2")

            maxW(dr("ID")) = dr("MaxW1")
            maxW(dr("ID") + 9) = dr("MaxW2")
        Next

        '计算各个截面的配筋

        Dim i As Integer
        Dim reinforcementPara1 As EsSCPlaneReinforcementParameter
        Dim MyReinforcementParameterWall1 As EsSCShellReinforcementParameter

        Dim limitPara1 As EsSCConcreteLimitParameter
        Dim SteelBarSet As Integer
        Dim BearingSectionR1 As EsSCPlaneSectionReinforcementResult
        Dim ShearSectionR1 As EsSCPlaneSectionShearForceResult
        Dim BearingSectionR2 As EsSCShellSectionReinforcementResult

        For i = 1 To NPlaneLocation
            ' Locations whose thickness is 0 (no plane of that area) produce no row.
            If Not PlaneLocationHs(i, 1) = 0 Then
                SteelBarSet = PlaneSteelBarSets(i)
                reinforcementPara1 = myReinforcementParameter(SteelBarSet)
                MyReinforcementParameterWall1 = myReinforcementParameterWall(SteelBarSet)
                limitPara1 = mySCConcreteLimitParameter(SteelBarSet)

                ' Cover and crack limit are reassigned for every location because the limit object
                ' is shared between slots.
                limitPara1.ThicknessOfCover = C(SteelBarSet)
                limitPara1.PermitCrackWidth = maxW(SteelBarSet)

                tempBeam = New EsSCSuperPositionPlaneSection
                tempBeam.Concrete = tempMaterial
                ' The plate model takes thickness and H0; the shell model takes thickness only.
                tempBeam.H = PlaneLocationHs(i, 1)
                tempBeam.H0 = PlaneLocationHs(i, 2)

                tempBeam1 = New EsSCShellSection
                tempBeam1.Concrete = tempMaterial
                tempBeam1.H = PlaneLocationHs(i, 1)


                '搜索荷载组合1、2的最不利工况
                '承载能力极限状态下的弯矩及钢筋应力（正负弯矩取最不利）
                mytable2 = mydataset.Tables("PlaneForceEnvelopeResult").Select("CombinationID<=2 and Location=" & i)
                ' Envelope rows 1 and 2 give the bearing values: the largest absolute M, the
                ' largest signed S and the largest absolute Q.
                Dim M_Bearing As New EsSCSuperPositionPlaneDesignMomentValue
                Dim S_Bearing As New EsSCShellDesignStressValue
                tempQ = New EsSCPlaneDesignShearForceValue
                For Each dr In mytable2
                    M_Bearing.BearingMoment = Math.Max(M_Bearing.BearingMoment, Math.Abs(dr("M")))

                    S_Bearing.BearingS = Math.Max(S_Bearing.BearingS, dr.Item("S"))
                    tempQ.BearingShearForce = Math.Max(tempQ.BearingShearForce, Math.Abs(dr("Q")))
                Next


                '搜索荷载组合3的最不利工况
                '承载能力极限状态下的弯矩及钢筋应力（正负弯矩取最不利）
                mytable2 = mydataset.Tables("PlaneForceEnvelopeResult").Select("CombinationID=3 and Location=" & i)
                ' Only the first row for mapped type 3 is used, and its absolute M is assigned to
                ' the seismic moment directly rather than through a maximum.
                If mytable2.Length > 0 Then
                    M_Bearing.SeismicMoment = Math.Abs(mytable2(0)("M"))
                    S_Bearing.SeismicS = Math.Max(S_Bearing.SeismicS, mytable2(0)("S"))
                    tempQ.SeismicShearForce = Math.Max(tempQ.SeismicShearForce, Math.Abs(mytable2(0)("Q")))
                End If


                '搜索荷载组合4、5的最不利工况
                '准永久组合下的综合弯矩及钢筋应力（正负弯矩取最不利）
                mytable2 = mydataset.Tables("PlaneForceEnvelopeResult").Select("CombinationID>=4 and Location=" & i)
                ' Rows 4 and 5 give the quasi-permanent M and S.
                For Each dr In mytable2
                    M_Bearing.QuasiPermanentMoment = Math.Max(M_Bearing.QuasiPermanentMoment, Math.Abs(dr.Item("M")))
                    S_Bearing.QuasiPermanentS = Math.Max(S_Bearing.QuasiPermanentS, dr("S"))
                Next

                ' A nonzero flag in column 3 switches to the superposition method, with MG taken
                ' from column 4. In CheckStructureSection only locations 22 and 24 set this flag.
                If Not PlaneLocationHs(i, 3) = 0 Then
                    M_Bearing.MG = PlaneLocationHs(i, 4)
                    BearingSectionR1 = tempBeam.GetSuperPositionReinforcementResult(limitPara1, reinforcementPara1, M_Bearing, True, False)
                Else
                    BearingSectionR1 = tempBeam.GetReinforcementResult(limitPara1, reinforcementPara1, M_Bearing, True, False)
                End If

                '钢筋需要重新计算,注意按短期最不利值计算NSBR
                BearingSectionR2 = tempBeam1.GetReinforcementResult(limitPara1, MyReinforcementParameterWall1, S_Bearing, True, False)
                ' The shell result just above and this shear result are computed for every
                ' location, whichever branch later writes the flexure columns.
                ShearSectionR1 = tempBeam.GetShearForceResult(limitPara1, reinforcementPara1, tempQ)

                dr = mytable.Rows.Add()
                dr("Location") = i

                '修正弯矩，按正负弯矩取最不利值
                dr("MG") = M_Bearing.MG

                dr("MBearing") = Math.Round(M_Bearing.BearingMoment, 2)
                dr("MSeismic") = Math.Round(M_Bearing.SeismicMoment, 2)
                dr("MUsing") = Math.Round(M_Bearing.QuasiPermanentMoment, 2)

                dr("SBearing") = Math.Round(S_Bearing.BearingS, 2)
                dr("SSeismic") = Math.Round(S_Bearing.SeismicS, 2)
                dr("SUsing") = Math.Round(S_Bearing.QuasiPermanentS, 2)

                ' Type 100 writes the shell stress results with Mu 0; any other type writes the
                ' plate moment results with Su 0.
                If PlaneTypes(i) = 100 Then
                    dr("D") = Math.Round(MyReinforcementParameterWall1.D, 2)
                    dr("S") = MyReinforcementParameterWall1.S
                    dr("Su") = Math.Round(BearingSectionR2.Su, 2)
                    dr("Mu") = 0

                    dr("W") = Math.Round(BearingSectionR2.CrackWidth, 2)

                    dr("IsWOk") = BearingSectionR2.IsCrackWidthOk
                    dr("IsMuOk") = BearingSectionR2.IsSuOk
                Else
                    dr("D") = Math.Round(reinforcementPara1.D, 2)
                    dr("S") = reinforcementPara1.S
                    dr("Mu") = Math.Round(BearingSectionR1.Mu, 2)
                    dr("Su") = 0

                    dr("W") = Math.Round(BearingSectionR1.CrackWidth, 2)

                    dr("IsWOk") = BearingSectionR1.IsCrackWidthOk
                    dr("IsMuOk") = BearingSectionR1.IsMuOk
                End If

                dr("QBearing") = Math.Round(tempQ.BearingShearForce, 2)
                dr("QSeismic") = Math.Round(tempQ.SeismicShearForce, 2)

                ' The shear result supplies Ag and Vu, and IsVuOk is written as True.
                dr("Ag") = Math.Round(ShearSectionR1.A, 2)
                dr("Vu") = Math.Round(ShearSectionR1.Su, 2)
                dr("IsVuOk") = True
            End If
        Next
    End Sub


    ''' <summary>
    ''' Designs each beam group of the lower roof grid. It first sums combination and envelope
    ''' results per group into BeamForceCombinationResult and BeamForceEnvelopeResult. It then
    ''' builds a composite outline by placing a rectangle as tall as the roof thickness on top of
    ''' the beam. Finally it writes support and mid-span longitudinal results and support stirrup
    ''' results.
    ''' </summary>
    Sub ComputeBeamSteelBar()
        On Error Resume Next
        Dim myQdt As DataTable
        Dim BeamForceCombinationResultDT As DataTable
        Dim BeamForceEnvelopeResultDT As DataTable
        Dim MyRow As DataRow
        Dim BeamSteelBanDataTable As DataTable
        Dim BeamStirrupBarDataTable As DataTable
        BeamForceCombinationResultDT = mydataset.Tables("BeamForceCombinationResult")
        BeamForceEnvelopeResultDT = mydataset.Tables("BeamForceEnvelopeResult")
        ' All four beam result tables are cleared, so only this run's groups appear.
        BeamForceCombinationResultDT.Clear()
        BeamForceEnvelopeResultDT.Clear()
        Dim NodeR As DataRow
        Dim BeamR As DataRow
        Dim BeamSteelBarResultR As DataRow

        BeamSteelBanDataTable = mydataset.Tables("BeamSteelBarResult")
        BeamStirrupBarDataTable = mydataset.Tables("BeamStirrupBarResult")

        BeamSteelBanDataTable.Clear()
        BeamStirrupBarDataTable.Clear()

        Dim nSteelBarBeamlocation As Integer
        ' Beam groups are numbered from 1 to the count of grid rows with Type 2; Beam rows are
        ' matched to them through GroupID.
        nSteelBarBeamlocation = mydataset.Tables("DownBucketFloorGridSystem").Select("Type=2").Count

        Dim Mymiddle As Double
        Dim MymiddleUsing As Double
        Dim BearingCombinationMaxMy As Double
        Dim BearingCombinationminMy As Double
        Dim UsingCombinationMaxMy As Double
        Dim UsingCombinationminMy As Double
        Dim BearingCombinationMaxFz As Double
        Dim MgBearingCombinationMy As Double
        Dim UsingCombinationMgMy As Double
        Dim BearingCombinationMgMy As Double
        Dim UsingCombinationMaxFz As Double
        Dim UsingCombinationMinFz As Double
        Dim BearingCombinationMinFz As Double
        Dim UsingCombinationMaxUz As Double
        Dim BearingCombinationMaxUz As Double
        Dim UsingCombinationMaxQ As Double
        Dim Mg As Double
        Dim ICombination As Integer
        Dim Ibeam As Integer
        Dim NBeamGroup As Integer
        Dim NThicknessOfCoverBeamGroup1 As Integer
        NThicknessOfCoverBeamGroup1 = 5
        Dim NThicknessOfCoverBeamGroup2 As Integer
        NThicknessOfCoverBeamGroup2 = 4
        Dim NThicknessOfCoverBeamGroup3 As Integer
        NThicknessOfCoverBeamGroup3 = 3
        Dim NThicknessOfCoverBeamGroup4 As Integer
        NThicknessOfCoverBeamGroup4 = 2

        Dim MyBeamSection As EsSCConcreteBeamSection
        Dim tempBeam As EsSCSuperposedBeamSection
        Dim MySectionResult As New EsSCBeamSectionReinforcementResult
        Dim MyStirrupResult As New EsSCBeamSectionStirrupResult
        Dim myDesignMArray As New EsSCBeamDesignMomentValue


        Dim MyLimitParameterBearing As New EsSCConcreteLimitParameter
        Dim MyLimitParameterUsing As New EsSCConcreteLimitParameter
        Dim MyBeamDesignShearForceValue As New EsSCBeamDesignShearForceValue
        Dim SteelBarsetFinitBeam As DataRow
        Dim MyReinforcementParameter As New EsSCBeamReinforcementParameter
        Dim MyStirrupParameter As New EsSCStirrupParameter
        ' Longitudinal bars and stirrups both take their values from steel bar set 8 (1 + 7). C1
        ' and MaxW1 go to the bearing limits and C2 and MaxW2 to the service limits; the service
        ' limits are the ones passed to every design call below.
        SteelBarsetFinitBeam = mydataset.Tables("SteelBarSet").Select("ID=" & 1 + 7)(0)
        MyLimitParameterBearing.MinRatioOfReinforcement = 0.2
        MyLimitParameterBearing.MaxRatioOfReinforcement = 2
        MyLimitParameterBearing.ThicknessOfCover = SteelBarsetFinitBeam.Item("C1")
        MyLimitParameterBearing.PermitCrackWidth = SteelBarsetFinitBeam.Item("MaxW1")

        MyLimitParameterUsing.MinRatioOfReinforcement = 0.2
        MyLimitParameterUsing.MaxRatioOfReinforcement = 2
        MyLimitParameterUsing.ThicknessOfCover = SteelBarsetFinitBeam.Item("C2")
        MyLimitParameterUsing.PermitCrackWidth = SteelBarsetFinitBeam.Item("MaxW2")

        MyReinforcementParameter.D = SteelBarsetFinitBeam.Item("SteelBarDiameter")
        MyReinforcementParameter.ShapeType = 1
        MyReinforcementParameter.Material.Es = SteelBarsetFinitBeam.Item("SteelBarEs") * 1000
        MyReinforcementParameter.Material.Fyc = SteelBarsetFinitBeam.Item("SteelBarfy") * 1000
        MyReinforcementParameter.Material.Fyt = SteelBarsetFinitBeam.Item("SteelBarfy") * 1000

        SteelBarsetFinitBeam = mydataset.Tables("SteelBarSet").Select("ID=" & 1 + 7)(0)
        MyStirrupParameter.D = SteelBarsetFinitBeam.Item("SteelBarDiameter")
        MyStirrupParameter.Material.Es = SteelBarsetFinitBeam.Item("SteelBarEs") * 1000
        MyStirrupParameter.Material.Fyc = SteelBarsetFinitBeam.Item("SteelBarfy") * 1000
        MyStirrupParameter.Material.Fyt = SteelBarsetFinitBeam.Item("SteelBarfy") * 1000

        Dim BeamSectionID As Integer
        Dim BeamSection1 As EsBeamSection
        Dim BeamSectionMaterial As EsMaterial
        ' The beam outline is section 100 of BeamSection, and the material is the one that section
        ' names.
        BeamSection1 = GetBeamSectionProperty(mydataset.Tables("BeamSection").Select("ID=" & 100)(0))
        BeamSectionMaterial = GetMaterialProperty(mydataset.Tables("Material").Select("id=" & BeamSection1.MaterialID)(0))


        MyBeamSection = New EsSCConcreteBeamSection
        ' Area is the mean of the end areas A1 and A2, e.g. 0.3 and 0.5 give 0.4.
        MyBeamSection.A = (BeamSection1.A1 + BeamSection1.A2) / 2
        MyBeamSection.Concrete.Ec = BeamSectionMaterial.E
        MyBeamSection.Concrete.Fc = BeamSectionMaterial.fc
        MyBeamSection.Concrete.Ft = BeamSectionMaterial.ft
        MyBeamSection.Concrete.Fcu = BeamSectionMaterial.fcu
        MyBeamSection.Concrete.ftk = BeamSectionMaterial.ftk

        MyBeamSection.NSectionNode = BeamSection1.NNode
        ' Section nodes are copied from the 0-based StartNode array into the 1-based SectionNodes
        ' array.
        ReDim MyBeamSection.SectionNodes(BeamSection1.NNode, 2)
        Dim n1 As Integer
        Dim n2 As Integer
        Dim dr1 As Double

        For n1 = 1 To BeamSection1.NNode
            For n2 = 1 To 2
                MyBeamSection.SectionNodes(n1, n2) = BeamSection1.StartNode(n1 - 1, n2 - 1)
            Next
        Next

        ' Properties are computed first because BOfBelly and H feed the slab rectangle below.
        MyBeamSection.ComputeSectionProperty()

        Dim DownBucketFloorHdr As Double
        DownBucketFloorHdr = mydataset.Tables("BucketParameter").Rows(0).Item("DownBucketFloorH1") + mydataset.Tables("BucketParameter").Rows(0).Item("DownBucketFloorH2")
        ' The slab rectangle is web-wide, centred at x = 0, and runs from y = H to y = H + roof
        ' thickness. For example, BOfBelly 0.4, H 1.0 and thickness 0.5 give (0.2, 1.0), (0.2,
        ' 1.5), (−0.2, 1.5) and (−0.2, 1.0).
        Dim Sectionpoint(,) As Double = New Double(,) {{MyBeamSection.BOfBelly / 2, MyBeamSection.H}, {MyBeamSection.BOfBelly / 2, MyBeamSection.H + DownBucketFloorHdr}, {-MyBeamSection.BOfBelly / 2, MyBeamSection.H + DownBucketFloorHdr}, {-MyBeamSection.BOfBelly / 2, MyBeamSection.H}}

        Dim myNode(MyBeamSection.NSectionNode + 4, 2) As Double
        Dim t As Integer = 0
        For n1 = 1 To MyBeamSection.NSectionNode

            t = t + 1
            ' The four slab points are inserted just before each outline node that lies at height
            ' H (within 0.0001) with negative x. The array has room for exactly four extra points.
            If (Math.Abs(MyBeamSection.SectionNodes(n1, 2) - MyBeamSection.H) < 0.0001) And MyBeamSection.SectionNodes(n1, 1) < 0 Then
                For n2 = 0 To 3
                    myNode(t, 1) = Sectionpoint(n2, 0)
                    myNode(t, 2) = Sectionpoint(n2, 1)
                    t = t + 1
                Next
            End If
            myNode(t, 1) = MyBeamSection.SectionNodes(n1, 1)
            myNode(t, 2) = MyBeamSection.SectionNodes(n1, 2)
        Next
        ' With the count raised by four, MyBeamSection now describes beam plus slab, and its
        ' properties are recomputed.
        MyBeamSection.NSectionNode += 4
        MyBeamSection.SectionNodes = myNode
        MyBeamSection.ComputeSectionProperty()

        tempBeam = New EsSCSuperposedBeamSection
        tempBeam.Concrete = MyBeamSection.Concrete

        ' Superposed section: part 1 is the original beam outline and part 2 is the extended
        ' outline, which is the same array as MyBeamSection.SectionNodes.
        tempBeam.NSectionNode1 = BeamSection1.NNode
        tempBeam.NSectionNode2 = MyBeamSection.NSectionNode
        tempBeam.SectionNode2s = myNode
        ReDim tempBeam.SectionNode1s(MyBeamSection.NSectionNode, 2)
        Dim i11 As Integer
        Dim i12 As Integer
        For i11 = 1 To BeamSection1.NNode
            For i12 = 1 To 2
                tempBeam.SectionNode1s(i11, i12) = BeamSection1.StartNode(i11 - 1, i12 - 1)
            Next
        Next
        tempBeam.ComputeSuperposedSectionProperty()
        Dim types() As Integer
        Dim BeamR1 As DataRow
        Dim BeamCombinationDT As DataTable
        Dim BearingCombinationMaxQ As Double
        Dim BearingCombinationMinQ As Double
        Dim MaxMzCombination As Double
        Dim MinMzCombination As Double
        types = {0, 1, 2, 3, 0, 4, 0, 5, 0}

        NBeamGroup = mydataset.Tables("DownBucketFloorGridSystem").Select("Type=2").Count

        '*************墙帽梁、侧梁循环**********
        For Ibeam = 1 To NBeamGroup
            ' For each group, each design combination flagged ForceCombination is summarised as
            ' min and max My, largest absolute Fz and largest absolute Uz over the group's beams.
            ' A row is written only when the join finds results.
            For Each BeamR In mydataset.Tables("DesignLoadCombinationList").Select("ForceCombination=true")
                BearingCombinationminMy = 0
                BearingCombinationMaxMy = 0
                BearingCombinationMaxFz = 0
                BearingCombinationMaxUz = 0
                Dim BeamQuery_My1 = From BeamData1 In mydataset.Tables("Beam").Select("GroupID=" & Ibeam)
                    Join MgData In mydataset.Tables("ResultOfBeam_Combination").Select("CombinationID=" & BeamR("CombinationID")) _
                        On BeamData1.Field(Of Integer)("ID") Equals MgData.Field(Of Integer)("BeamID")


                If BeamQuery_My1.Count > 0 Then
                    For Each Beam_Query1 In BeamQuery_My1
                        BearingCombinationminMy = Math.Min(BearingCombinationminMy, Beam_Query1.MgData.Field(Of Double)("MinMy"))
                        BearingCombinationMaxMy = Math.Max(BearingCombinationMaxMy, Beam_Query1.MgData.Field(Of Double)("MaxMy"))
                        BearingCombinationMaxFz = Math.Max(BearingCombinationMaxFz, Math.Abs(Beam_Query1.MgData.Field(Of Double)("MaxFz")))
                        BearingCombinationMaxUz = Math.Max(BearingCombinationMaxUz, Math.Abs(Beam_Query1.MgData.Field(Of Double)("MaxUz")))
                    Next

                    BeamR1 = BeamForceCombinationResultDT.Rows.Add()
                    BeamR1.Item("BeamID") = Ibeam
                    BeamR1.Item("CombinationID") = BeamR.Item("CombinationID")
                    BeamR1.Item("MaxM") = BearingCombinationMaxMy
                    BeamR1.Item("MinM") = BearingCombinationminMy
                    BeamR1.Item("MaxQ") = BearingCombinationMaxFz
                    BeamR1.Item("MaxU") = BearingCombinationMaxUz
                End If
            Next

            '重新分析正常使用阶段
            For ICombination = 1 To 8
                ' The envelope summary uses types 1, 2, 3, 5 and 7 and only steps after 1, and it
                ' stores the mapped row number 1–5 as CombinationID.
                If types(ICombination) > 0 Then
                    UsingCombinationminMy = 0
                    UsingCombinationMaxMy = 0
                    UsingCombinationMaxFz = 0
                    UsingCombinationMaxUz = 0
                    Dim BeamQuery_My2 = From BeamData2 In mydataset.Tables("Beam").Select("GroupID=" & Ibeam)
                        Join MgData In mydataset.Tables("ResultOfBeam_CombinationEnvelope").Select("Step >1 and CombinationType=" & ICombination) _
                            On BeamData2.Field(Of Integer)("ID") Equals MgData.Field(Of Integer)("BeamID")


                    If BeamQuery_My2.Count > 0 Then
                        For Each Beam_Query2 In BeamQuery_My2
                            UsingCombinationminMy = Math.Min(UsingCombinationminMy, Beam_Query2.MgData.Field(Of Double)("MinMy"))
                            UsingCombinationMaxMy = Math.Max(UsingCombinationMaxMy, Beam_Query2.MgData.Field(Of Double)("MaxMy"))
                            UsingCombinationMaxFz = Math.Max(UsingCombinationMaxFz, Math.Abs(Beam_Query2.MgData.Field(Of Double)("MaxFz")))
                            UsingCombinationMaxUz = Math.Max(UsingCombinationMaxUz, Math.Abs(Beam_Query2.MgData.Field(Of Double)("MaxUz")))
                        Next

                        BeamR1 = BeamForceEnvelopeResultDT.Rows.Add()
                        BeamR1.Item("BeamID") = Ibeam
                        BeamR1.Item("CombinationID") = types(ICombination)
                        BeamR1.Item("MaxM") = UsingCombinationMaxMy
                        BeamR1.Item("MinM") = UsingCombinationminMy
                        BeamR1.Item("MaxQ") = UsingCombinationMaxFz
                        BeamR1.Item("MaxU") = UsingCombinationMaxUz
                    End If
                End If
            Next
        Next

        For Ibeam = 1 To NBeamGroup
            UsingCombinationMaxMy = 0
            BearingCombinationMaxMy = 0
            MymiddleUsing = 0
            UsingCombinationminMy = 0
            BearingCombinationMgMy = 0
            UsingCombinationMgMy = 0
            UsingCombinationMaxQ = 0
            BearingCombinationMaxQ = 0
            ' Mg is the group's largest My under load 5 and becomes the MG of the mid-span design.
            GetBeamMgValue(Ibeam, Mg)

            ' UsingCombinationminMy, UsingCombinationMaxMy and UsingCombinationMaxQ collect rows
            ' 1–2. BearingCombinationMgMy, BearingCombinationMaxMy and BearingCombinationMaxQ
            ' collect row 3. UsingCombinationMgMy and MymiddleUsing collect row 5. Row 4 is not
            ' read.
            For Each BeamR In mydataset.Tables("BeamForceEnvelopeResult").Select("BeamID=" & Ibeam)
                If BeamR.Item("CombinationID") < 3 Then
                    UsingCombinationminMy = Math.Min(UsingCombinationminMy, BeamR.Item("MinM"))
                    UsingCombinationMaxMy = Math.Max(UsingCombinationMaxMy, BeamR.Item("MaxM"))
                    UsingCombinationMaxQ = Math.Max(UsingCombinationMaxQ, BeamR.Item("MaxQ"))
                End If
                If BeamR.Item("CombinationID") = 3 Then
                    BearingCombinationMgMy = Math.Min(BearingCombinationMgMy, BeamR.Item("MinM"))
                    BearingCombinationMaxMy = Math.Max(BearingCombinationMaxMy, BeamR.Item("MaxM"))
                    BearingCombinationMaxQ = Math.Max(BearingCombinationMaxQ, BeamR.Item("MaxQ"))
                End If
                If BeamR.Item("CombinationID") = 5 Then
                    UsingCombinationMgMy = Math.Min(UsingCombinationMgMy, BeamR.Item("MinM"))
                    MymiddleUsing = Math.Max(MymiddleUsing, BeamR.Item("MaxM"))
                End If



            Next
            ' The support section is designed on the composite MyBeamSection with the minimum
            ' (negative) moments, MG 0 and Location 1.
            myDesignMArray.BearingMoment = UsingCombinationminMy
            myDesignMArray.SeismicMoment = BearingCombinationMgMy
            myDesignMArray.QuasiPermanentMoment = UsingCombinationMgMy
            myDesignMArray.MG = 0
            '右上、左下：负弯矩
            MyReinforcementParameter.Location = 1
            MySectionResult = MyBeamSection.GetReinforcementResult(MyLimitParameterUsing, MyReinforcementParameter, myDesignMArray, True, False)
            BeamSteelBarResultR = BeamSteelBanDataTable.Rows.Add()
            BeamSteelBarResultR.Item("GroupID") = Ibeam
            BeamSteelBarResultR.Item("BeamID") = Ibeam
            BeamSteelBarResultR.Item("Status") = "支座"
            BeamSteelBarResultR.Item("MG") = 0
            ' BearingM is set to 0 and then immediately overwritten with the minimum from rows
            ' 1–2.
            BeamSteelBarResultR.Item("BearingM") = 0

            BeamSteelBarResultR.Item("BearingM") = UsingCombinationminMy


            BeamSteelBarResultR.Item("SeismicM") = BearingCombinationMgMy


            BeamSteelBarResultR.Item("NormalUsingM") = UsingCombinationMgMy
            BeamSteelBarResultR.Item("CrackWidth") = Math.Round(MySectionResult.CrackWidth, 2)
            ' N is read back from the reinforcement parameter object after the design call, not
            ' from the result.
            BeamSteelBarResultR.Item("N") = MyReinforcementParameter.N
            BeamSteelBarResultR.Item("D") = MyReinforcementParameter.D
            BeamSteelBarResultR.Item("Mu") = Math.Round(MySectionResult.Mu, 2)
            BeamSteelBarResultR.Item("IsMuOk") = MySectionResult.IsMuOk
            BeamSteelBarResultR.Item("IsCrackWidthOk") = MySectionResult.IsCrackWidthOk
            BeamSteelBarResultR.Item("RatioOfReinforcement") = Math.Round(MySectionResult.RatioOfReinforcement, 2)
            BeamSteelBarResultR.Item("IsRatioOfReinforcementOk") = MySectionResult.IsRatioOfReinforcementOk

            ' Mid-span is designed on the superposed section with the maximum moments, MG = Mg and
            ' Location −1.
            myDesignMArray.BearingMoment = UsingCombinationMaxMy
            myDesignMArray.SeismicMoment = BearingCombinationMaxMy

            myDesignMArray.QuasiPermanentMoment = MymiddleUsing
            myDesignMArray.MG = Mg
            MyReinforcementParameter.Location = -1

            MySectionResult = tempBeam.GetReinforcementResult(MyLimitParameterUsing, MyReinforcementParameter, myDesignMArray, True, False)
            BeamSteelBarResultR = BeamSteelBanDataTable.Rows.Add()
            BeamSteelBarResultR.Item("GroupID") = Ibeam
            BeamSteelBarResultR.Item("BeamID") = Ibeam
            BeamSteelBarResultR.Item("Status") = "跨中"
            BeamSteelBarResultR.Item("MG") = Mg

            BeamSteelBarResultR.Item("BearingM") = UsingCombinationMaxMy

            BeamSteelBarResultR.Item("SeismicM") = BearingCombinationMaxMy

            BeamSteelBarResultR.Item("NormalUsingM") = MymiddleUsing
            BeamSteelBarResultR.Item("CrackWidth") = Math.Round(MySectionResult.CrackWidth, 2)
            BeamSteelBarResultR.Item("N") = MyReinforcementParameter.N
            BeamSteelBarResultR.Item("D") = MyReinforcementParameter.D
            BeamSteelBarResultR.Item("Mu") = Math.Round(MySectionResult.Mu, 2)
            BeamSteelBarResultR.Item("IsMuOk") = MySectionResult.IsMuOk
            BeamSteelBarResultR.Item("IsCrackWidthOk") = MySectionResult.IsCrackWidthOk
            BeamSteelBarResultR.Item("RatioOfReinforcement") = Math.Round(MySectionResult.RatioOfReinforcement, 2)
            BeamSteelBarResultR.Item("IsRatioOfReinforcementOk") = MySectionResult.IsRatioOfReinforcementOk

            '**************计算斜截面*************
            MyBeamDesignShearForceValue.BearingShearForce = UsingCombinationMaxQ
            ' Support stirrups use the largest shear from rows 1–2 as the bearing value and from
            ' row 3 as the seismic value, on the composite section.
            MyBeamDesignShearForceValue.SeismicShearForce = BearingCombinationMaxQ
            MyStirrupResult = MyBeamSection.GetStirrupResult(MyLimitParameterUsing, MyStirrupParameter, MyBeamDesignShearForceValue, True, False)

            BeamSteelBarResultR = BeamStirrupBarDataTable.Rows.Add()
            BeamSteelBarResultR.Item("GroupID") = Ibeam
            BeamSteelBarResultR.Item("BeamID") = Ibeam
            BeamSteelBarResultR.Item("Status") = "支座"

            BeamSteelBarResultR.Item("BearingQ") = UsingCombinationMaxQ

            BeamSteelBarResultR.Item("SeismicQ") = BearingCombinationMaxQ

            BeamSteelBarResultR.Item("N") = MyStirrupParameter.N
            BeamSteelBarResultR.Item("S") = MyStirrupParameter.Space
            BeamSteelBarResultR.Item("D") = MyStirrupParameter.D
            BeamSteelBarResultR.Item("Vu") = Math.Round(MyStirrupResult.Vu, 2)
            BeamSteelBarResultR.Item("RatioOfStirrup") = Math.Round(MyStirrupResult.RatioOfStirrup, 2)
            BeamSteelBarResultR.Item("IsRatioOfStirrupOk") = MyStirrupResult.IsRatioOfStirrupOk
            BeamSteelBarResultR.Item("IsVuOk") = MyStirrupResult.IsVuOk

        Next

    End Sub

    ''' <summary>
    ''' 返回截面参数,可用于更新数据库
    ''' </summary>
    ''' <param name="item"></param>
    ''' <returns></returns>
    Function GetBeamSectionProperty(item As DataRow) As EsBeamSection
        ' Copies a BeamSection row, field by field, into EsBeamSection and fills its nested parts
        ' from their stored strings. Under the handler, a missing or null column leaves that
        ' member at its default and the copy continues.
        On Error Resume Next
        Dim myitem As New EsBeamSection

        myitem.ID = item.Item("ID")
        myitem.Name = item.Item("Name")
        myitem.Theta = item.Item("Theta")
        myitem.MaterialID = item.Item("MaterialID")
        myitem.MaterialID2 = item.Item("MaterialID2")
        myitem.SuperPositionStep = item.Item("SuperPositionStep")
        myitem.SuperPositionSectionID = item.Item("SuperPositionSectionID")
        myitem.SuperPositionReleaseID = item.Item("SuperPositionReleaseID")
        myitem.SuperPositionFoundationID = item.Item("SuperPositionFoundationID")
        myitem.StartX0 = item.Item("StartX0")
        myitem.StartY0 = item.Item("StartY0")
        myitem.EndX0 = item.Item("EndX0")
        myitem.EndY0 = item.Item("EndY0")
        myitem.A1 = item.Item("A1")
        myitem.A2 = item.Item("A2")
        myitem.Ix1 = item.Item("Ix1")
        myitem.Ix2 = item.Item("Ix2")
        myitem.Iy1 = item.Item("Iy1")
        myitem.Iy2 = item.Item("Iy2")
        myitem.Iz1 = item.Item("Iz1")
        myitem.Iz2 = item.Item("Iz2")
        myitem.Wx1 = item.Item("Wx1")
        myitem.Wx2 = item.Item("Wx2")
        myitem.Wy11 = item.Item("Wy11")
        myitem.Wy12 = item.Item("Wy12")
        myitem.Wy21 = item.Item("Wy21")
        myitem.Wy22 = item.Item("Wy22")
        myitem.Wz11 = item.Item("Wz11")
        myitem.Wz12 = item.Item("Wz12")
        myitem.Wz21 = item.Item("Wz21")
        myitem.Wz22 = item.Item("Wz22")

        '偏心设置
        myitem.IsLocalEccentric = item.Item("IsLocalEccentric")

        myitem.Dx1 = item.Item("Dx1")
        myitem.Dx2 = item.Item("Dx2")
        myitem.Dy1 = item.Item("Dy1")
        myitem.Dy2 = item.Item("Dy2")
        myitem.Dz1 = item.Item("Dz1")
        myitem.Dz2 = item.Item("Dz2")

        myitem.SectionType = item.Item("SectionType")
        myitem.SectionIndex = item.Item("SectionIndex")
        myitem.SectionSubIndex = item.Item("SectionSubIndex")
        myitem.GeometeryParameterString = item.Item("GeometeryString")

        myitem.IsCircle = item.Item("IsCircle")
        myitem.StartDiameter = item.Item("StartDiameter")
        myitem.EndDiameter = item.Item("EndDiameter")

        '截面形状
        myitem.SetStartNodeString(item.Item("StartNodes"))
        ' Start and end outlines come from string columns; ComputeBeamSteelBar reads the start
        ' outline through StartNode.
        myitem.SetEndNodeString(item.Item("EndNodes"))
        myitem.BeamSectionBearingCapcity.SetString(item.Item("BeamSectionBearingCapcity"))
        myitem.IsSteelSection = item.Item("IsSteelSection")
        myitem.SteelBeamSection.SetString(item.Item("SteelBeamSection"))
        myitem.IsUniformSection = item.Item("IsUniformSection")
        myitem.UnUniformBeamSection.SetString(item.Item("UnUniformBeamSection"))

        myitem.Color.SetString(item.Item("color"))

        myitem.ForceCoeff.SetString(item.Item("ForceCoeff"))

        Return myitem
    End Function

    Function GetMaterialProperty(item As DataRow) As EsMaterial
        ' Copies a Material row into EsMaterial. With no error handler here, a missing column or a
        ' null value throws back to the caller.
        Dim myitem As New EsMaterial

        myitem.Name = item.Item("Name")
        myitem.ID = item.Item("ID")
        myitem.E = item.Item("E")
        myitem.Kirchoff = item.Item("Kirchoff")
        myitem.Mu = item.Item("mu")
        myitem.UnitWeight = item.Item("g")
        myitem.ft = item.Item("ft")
        myitem.fc = item.Item("fc")
        myitem.ftk = item.Item("ftk")
        myitem.fck = item.Item("fck")
        myitem.fcu = item.Item("fcu")
        myitem.fv = item.Item("fv")
        myitem.MaterialType = item.Item("MaterialType")

        Return myitem
    End Function

    ''' <summary>
    ''' 计算桩的承载能力极限状态结果
    ''' </summary>
    ''' <remarks></remarks>
    Sub CheckPile()

        '承载能力极限状态：
        '墙帽梁上桩的承载能力(1)、地面跨中处墙帽梁下桩的承载能力
        '墙帽梁:
        '条件1:最大弯矩
        '条件2:最大剪力

        '使用阶段：
        '计算筒身与桩连接处最大弯矩
        '计算最大剪力

        Call GetPileMaxminCombinationValue()
        ' The pile force tables are filled first, before this method's own handler is turned on.
        Call GetPileMaxminCombinationEnvelopeValue()

        On Error Resume Next

        Dim DR As DataRow
        Dim TempR As DataRow
        Dim SteelBarDataTable As DataTable
        Dim pileSectionCheck As DataTable
        Dim MBearing As Double
        Dim VBearing As Double
        Dim NmaxBearing As Double
        Dim NminBearing As Double
        Dim SmaxBearing As Double
        Dim SminBearing As Double

        Dim MUsing As Double
        Dim VUsing As Double
        Dim NmaxUsing As Double
        Dim NminUsing As Double
        Dim SmaxUsing As Double
        Dim SminUsing As Double

        Dim PileBearingOk As Boolean
        Dim PileUsingOk As Boolean

        SteelBarDataTable = mydataset.Tables("PileSteelBarResult")
        pileSectionCheck = mydataset.Tables("PileSectionCheckResult")


        ' Both result tables are emptied so that each pile gets exactly the rows written in this
        ' loop.
        SteelBarDataTable.Clear()
        pileSectionCheck.Clear()
        Dim myPileType As Integer

        Dim maxW As Double

        For Each PileR As Object In mydataset.Tables("pile").Rows
            ' Both flags default to True. A pile with no matching check row, or with a
            ' SectionCheckType other than 1, 2 or 3, is therefore reported as satisfied.
            PileBearingOk = True
            PileUsingOk = True
            '计算墙帽梁配筋
            myPileType = mydataset.Tables("pilesection").Select("ID=" & PileR("sectionID"))(0).Item("SectionCheckType")
            ' The check type comes from the first pilesection row whose ID matches the pile's
            ' sectionID.
            If myPileType = 1 Then
                Dim TempDRArray As DataRow()
                ' Result tables key piles by GroupID = pile ID + 100000, e.g. pile 3 is group
                ' 100003; GetPileID subtracts the same offset.
                TempDRArray = mydataset.Tables("ResultOfColumnSteelBar").Select("GroupID=" & PileR("ID") + 100000)
                If TempDRArray.Length = 0 Then
                Else
                    ' Crack width is the largest over all rows of the group; the other
                    ' reinforcement values come from the first row only.
                    maxW = mydataset.Tables("ResultOfColumnSteelBar").Compute("max(CrackWidth)", "GroupID=" & PileR("ID") + 100000)
                    TempR = TempDRArray(0)
                    '记录承载能力极限状态的结果
                    DR = SteelBarDataTable.Rows.Add()
                    DR.Item("Pile") = PileR("ID")
                    DR.Item("D") = TempR.Item("D")
                    DR.Item("N") = TempR.Item("N")
                    DR.Item("Nu0min") = TempR.Item("Nu0min")
                    DR.Item("Nu0max") = TempR.Item("Nu0max")
                    DR.Item("Mu0") = TempR.Item("Mu0y")
                    DR.Item("W") = maxW


                    DR.Item("IsMuok") = TempR.Item("IsNuOk")
                    DR.Item("IsWok") = TempR.Item("IsCrackWidthOk")
                    DR.Item("Curve") = TempR.Item("BearingCurvey")

                    TempR = mydataset.Tables("ResultOfColumnStirrupBar").Select("GroupID=" & PileR("ID") + 100000)(0)
                    DR.Item("NG") = TempR.Item("Ny")
                    DR.Item("GD") = TempR.Item("D")
                    DR.Item("GS") = TempR.Item("S")
                    DR.Item("Vu") = TempR.Item("Vuy")
                    DR.Item("IsVuOk") = TempR.Item("IsVuOk")

                    ' Bearing passes only when both the shear flag and the IsMuok value (copied
                    ' from IsNuOk) are True; service follows the crack flag.
                    PileBearingOk = DR.Item("IsVuOk") And DR.Item("IsMuok")
                    PileUsingOk = DR.Item("IsWok")

                End If
            End If

            If myPileType = 2 Then
                Dim TempDRArray As DataRow()
                TempDRArray = mydataset.Tables("ResultOfBeamLimiteVaue").Select("GroupID=" & PileR("ID") + 100000)
                If TempDRArray.Length = 0 Then
                Else
                    Dim tempDR1 As DataRow
                    tempDR1 = TempDRArray(0)

                    ' Type 2 requires all five bearing flags and all five service flags of the
                    ' first limit-value row.
                    PileBearingOk = tempDR1.Item("IsBearingMaxMOk") And tempDR1.Item("IsBearingMaxNOk") And tempDR1.Item("IsBearingMinNOk") And tempDR1.Item("IsBearingMaxSOk") And tempDR1.Item("IsBearingMinSOk")

                    PileUsingOk = tempDR1.Item("IsUsingMaxMOk") And tempDR1.Item("IsUsingMaxNOk") And tempDR1.Item("IsUsingMinNOk") And tempDR1.Item("IsUsingMaxSOk") And tempDR1.Item("IsUsingMinSOk")
                End If
            End If

            If myPileType = 3 Then
                Dim TempDRArray As DataRow()
                TempDRArray = mydataset.Tables("ResultOfBeamLimiteCurve").Select("GroupID=" & PileR("ID") + 100000)
                If TempDRArray.Length = 0 Then
                Else
                    Dim TempR1 As DataRow
                    TempR1 = mydataset.Tables("ResultOfBeamLimiteCurve").Select("GroupID=" & PileR("ID") + 100000)(0)

                    ' Type 3 takes bearing from IsMuOk and service from IsPrestressOk, both from
                    ' the first curve row.
                    PileBearingOk = TempR1.Item("IsMuOk")

                    PileUsingOk = TempR1.Item("IsPrestressOk")

                End If

            End If

            ' Envelope extremes of the pile's group, split into a bearing set and a service set.
            GetMaxMinBeamResult(PileR("ID") + 100000, MBearing, VBearing, NmaxBearing, NminBearing, _
                              SmaxBearing, SminBearing, MUsing, VUsing, NmaxUsing, NminUsing, SmaxUsing, SminUsing)

            '承载能力极限状态
            TempR = pileSectionCheck.Rows.Add()
            ' Each pile gets two rows: CheckState 1 holds the bearing extremes and CheckState 2
            ' the service extremes, each with its pass flag.
            TempR.Item("CheckState") = 1
            TempR.Item("Pile") = PileR("ID")
            TempR.Item("MaxM") = Math.Round(MBearing, 2)
            TempR.Item("MaxQ") = Math.Round(VBearing, 2)
            TempR.Item("MaxN") = Math.Round(NmaxBearing, 2)

            TempR.Item("MinN") = Math.Round(NminBearing, 2)
            TempR.Item("MaxS") = Math.Round(SmaxBearing, 2)
            TempR.Item("MinS") = Math.Round(SminBearing, 2)
            TempR.Item("IsOk") = PileBearingOk

            TempR = pileSectionCheck.Rows.Add()
            TempR.Item("CheckState") = 2
            TempR.Item("Pile") = PileR("ID")
            TempR.Item("MaxM") = Math.Round(MUsing, 2)
            TempR.Item("MaxQ") = Math.Round(VUsing, 2)
            TempR.Item("MaxN") = Math.Round(NmaxUsing, 2)

            TempR.Item("MinN") = Math.Round(NminUsing, 2)
            TempR.Item("MaxS") = Math.Round(SmaxUsing, 2)
            TempR.Item("MinS") = Math.Round(SminUsing, 2)
            TempR.Item("IsOk") = PileUsingOk

        Next

    End Sub


    ''' <summary>
    ''' 求解荷载组合中GridNameID号的平均斜截面截面
    ''' </summary>
    ''' <param name="GroupID"></param>
    ''' <remarks></remarks>
    Sub GetMaxMinBeamResult(ByVal GroupID As Integer, ByRef MBearing As Double, ByRef QBearing As Double, ByRef NmaxBearing As Double, ByRef NminBearing As Double, _
            ByRef SmaxBearing As Double, ByRef SminBearing As Double, ByRef MUsing As Double, ByRef QUsing As Double, ByRef NmaxUsing As Double, ByRef NminUsing As Double, _
            ByRef SmaxUsing As Double, ByRef SminUsing As Double)

        ' Outputs start at 0, so maxima are never negative and minima never positive; a group with
        ' no results reports all zeros.
        On Error Resume Next
        MBearing = 0
        QBearing = 0
        NmaxBearing = 0
        NminBearing = 0
        SmaxBearing = 0
        SminBearing = 0
        MUsing = 0
        QUsing = 0
        NmaxUsing = 0
        NminUsing = 0
        SmaxUsing = 0
        SminUsing = 0


        '求解竖轴Mg
        Dim BeamDatas As EnumerableRowCollection(Of DataRow)
        BeamDatas = mydataset.Tables("Beam").AsEnumerable
        Dim MgDatas As EnumerableRowCollection(Of DataRow)
        MgDatas = mydataset.Tables("ResultOfBeam_CombinationEnvelope").AsEnumerable


        ' All beams are joined with all envelope rows, and the group is filtered inside the loop.
        Dim LINQ_ResultSet = From BeamData In BeamDatas Join MgData In MgDatas _
            On BeamData.Field(Of Integer)("ID") Equals MgData.Field(Of Integer)("BeamID")
        If LINQ_ResultSet.Count > 0 Then
            '提取该梁的结果
            For Each item In LINQ_ResultSet

                If item.BeamData.Field(Of Integer)("GroupID") = GroupID Then
                    '标准、基本取值
                    If item.MgData.Field(Of Integer)("CombinationType") <= 4 Then
                        ' The raw CombinationType chooses the set: 1 to 4 go to bearing, and
                        ' anything higher, such as 5 and 7, goes to service. M and Q are the
                        ' largest absolute My and Fz, N holds the extremes of Fx, and S the
                        ' extremes of S.
                        MBearing = Math.Max(MBearing, Math.Max(Math.Abs(item.MgData.Field(Of Double)("MaxMy")), Math.Abs(item.MgData.Field(Of Double)("MinMy"))))
                        QBearing = Math.Max(QBearing, Math.Max(Math.Abs(item.MgData.Field(Of Double)("MaxFz")), Math.Abs(item.MgData.Field(Of Double)("MinFz"))))

                        NmaxBearing = Math.Max(NmaxBearing, item.MgData.Field(Of Double)("maxFx"))
                        NminBearing = Math.Min(NminBearing, item.MgData.Field(Of Double)("minFx"))

                        SmaxBearing = Math.Max(SmaxBearing, item.MgData.Field(Of Double)("MaxS"))
                        SminBearing = Math.Min(SminBearing, item.MgData.Field(Of Double)("MinS"))
                    Else
                        MUsing = Math.Max(MUsing, Math.Max(Math.Abs(item.MgData.Field(Of Double)("MaxMy")), Math.Abs(item.MgData.Field(Of Double)("MinMy"))))
                        QUsing = Math.Max(QUsing, Math.Max(Math.Abs(item.MgData.Field(Of Double)("MaxFz")), Math.Abs(item.MgData.Field(Of Double)("MinFz"))))

                        NmaxUsing = Math.Max(NmaxUsing, item.MgData.Field(Of Double)("maxFx"))
                        NminUsing = Math.Min(NminUsing, item.MgData.Field(Of Double)("minFx"))

                        SmaxUsing = Math.Max(SmaxUsing, item.MgData.Field(Of Double)("MaxS"))
                        SminUsing = Math.Min(SminUsing, item.MgData.Field(Of Double)("MinS"))
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' 获取桩号列表
    ''' </summary>
    ''' <param name="PileID"></param>
    ''' <remarks></remarks>
    Sub GetPileID(ByVal PileID() As Integer)
        ' Marks each beam with StructureType 2 in the caller's array, indexed by beam ID, with its
        ' pile number GroupID − 100000; e.g. beam 57 in group 100004 gives PileID(57) = 4. There
        ' is no handler here, so a beam ID outside the array throws to the caller, whose handler
        ' resumes after the call and leaves the remaining beams unmapped.
        Dim BeamR As DataRow

        For Each BeamR In mydataset.Tables("Beam").Select("StructureType=2")

            PileID(BeamR.Item("ID")) = Val(BeamR.Item("GroupID") - 100000)
        Next

    End Sub

End Class
