' Turns the wall input tables of a shared dataset into external loads, runs the wall load solver,
' and writes the solver's per-load results back into result tables of that same dataset. The
' constructor reads ground, water, wave, mooring, seismic, buoyancy and air-pressure data into an
' EsTLLoadOnWall and an EsTLWallSolveParameter. It then passes them to EsTLWallSolver.ComputeLoad,
' which fills LoadList, and finally calls WriteResult, which depends on the dataset the
' constructor fetched. A shared method sums overturn moments and slide forces for each stable load
' combination, using stored load results weighted by coefficients. Text comparison applies to
' string comparisons in this file.
Option Compare Text

Imports Easy.EasyTool.RetainingWallStructure
Imports Easy.EasyTool

Friend Class SolveLoad
    ''' <summary>
    ''' Filled by EsTLWallSolver.ComputeLoad at the end of the constructor, with one result per load
    ''' case; WriteResult walks it to fill the result tables.
    ''' </summary>
    Public LoadList As List(Of EsTLWallLoadResult)

    ''' <summary>
    ''' Set once in the constructor; WriteResult reads and writes its tables, so it relies on the
    ''' constructor having run first.
    ''' </summary>
    Private mydataset As DataSet

    ''' <summary>
    ''' Besides building loads, this changes Wall itself: it sets AverageWaterLevel and IsPlaneOnTop
    ''' before the solver is called.
    ''' </summary>
    Public Sub New(ByVal Wall As EsTLWallParamter)
        LoadList = New List(Of EsTLWallLoadResult)
        Dim solvePara As New EsTLWallSolveParameter
        Dim ExternalLoad As New EsTLLoadOnWall
        Dim row As DataRow
        'Solve Parameter
        'Input  Parameter
        mydataset = EasyDB.StructureKit.GetData()

        'ground unifrom load on back
        Dim TLUniformLoad As EsTLGroundUniformLoad
        'Add Bottom  ground load 
        mydataset.Tables("GroundUniformLoad").Clear()
        ' The GroundUniformLoad table is cleared and refilled with a single row: ID 101 spans x
        ' from 0 to 50, with Q taken from the GroundLoad of the first BucketParameter row. Any
        ' rows the table held before are lost. The loop below picks this row up only if DesignLoad
        ' has a type 8 row whose ID is 101.
        row = mydataset.Tables("GroundUniformLoad").Rows.Add
        row("ID") = 101
        row("x1") = 0
        row("x2") = 50
        row("Q") = mydataset.Tables("BucketParameter").Rows(0)("GroundLoad")
        Dim TLGroundLoadl As EsTLGroundLoad
        Dim TLGroundLoadList As New List(Of EsTLGroundLoad)

        Dim isUpExSeismic As Boolean
        Dim arows As DataRow()
        Dim GroundLoadId As Double
        Dim groundLoad As EsTLGroundLoad
        Dim groundUniformLoads As DataRow()
        ' Each DesignLoad row of type 8 becomes one template ground load, built from the uniform
        ' and concentrated rows that share its ID.
        For Each row In mydataset.Tables("DesignLoad").Select("LoadType=8")
            groundLoad = New EsTLGroundLoad
            groundLoad.LoadID = row("ID")
            ' The filter text is built by joining the ID value as a string, so it matches rows
            ' whose ID equals that value.
            groundUniformLoads = mydataset.Tables("GroundUniformLoad").Select("ID=" & row("ID"))
            For Each subrow As DataRow In groundUniformLoads
                Dim groundUniformLoad = New EsTLGroundUniformLoad
                groundUniformLoad.X1 = subrow("x1")
                groundUniformLoad.X2 = subrow("x2")
                ' Q fills both ends, so every ground uniform load has a constant intensity across
                ' x1 to x2.
                groundUniformLoad.Q1 = subrow("Q")
                groundUniformLoad.Q2 = subrow("Q")
                groundLoad.UniformLoads.Add(groundUniformLoad)
            Next
            Dim groundConcentrateForces As DataRow()
            groundConcentrateForces = mydataset.Tables("GroundConcentrateLoad").Select("ID=" & row("ID"))
            For Each subrow As DataRow In groundConcentrateForces
                Dim groundConcentrateLoad = New EsTLGroundConcentrateLoad
                groundConcentrateLoad.X = subrow("x")
                groundConcentrateLoad.F = subrow("F")
                groundLoad.ConcentrateLoads.Add(groundConcentrateLoad)
            Next
            ' A template with neither uniform nor concentrated parts is dropped, so no empty
            ' ground loads reach the per-water-level copies.
            If groundLoad.UniformLoads.Count > 0 Or groundLoad.ConcentrateLoads.Count > 0 Then
                TLGroundLoadList.Add(groundLoad)
            End If
        Next


        ' WallCommon must have at least one row; its first row holds the seismic switch and,
        ' further down, the seismic parameters.
        row = mydataset.Tables("WallCommon").Rows(0)
        isUpExSeismic = row("WithSeismic")
        Dim average As Double = 0
        For Each row In mydataset.Tables("WaterLevel").Rows
            Dim MyWateril As EsTLWaterLevel
            Dim MyWatrLoad As EsTLWaveLoad
            ' CheckWater
            If row("CheckWater") = True Then
                MyWateril = New EsTLWaterLevel(row("ID"), row("WaterLevel"), row("WaterHead"), row("BottomWaterHead"))
                ExternalLoad.WaterLevels.Add(MyWateril)
                ' Only checked water levels add to the sum and the count used for the average
                ' below.
                average += row("WaterLevel")
                'CheckWave
                If row("CheckWave") = True Then
                    ' Each checked wave gives two wave loads that differ only in the second
                    ' argument (-1 or 1). Their IDs are offset by 60 and 70, so water level 2
                    ' gives wave loads 62 and 72.
                    MyWatrLoad = New EsTLWaveLoad(row("ID") + 60, -1, row("ID"), row("WaterLevel"), row("WaveH"), row("WaveL"), row("WaveT"))
                    ExternalLoad.WaveLoads.Add(MyWatrLoad)
                    MyWatrLoad = New EsTLWaveLoad(row("ID") + 70, 1, row("ID"), row("WaterLevel"), row("WaveH"), row("WaveL"), row("WaveT"))
                    ExternalLoad.WaveLoads.Add(MyWatrLoad)
                End If
                For Each tmGroundLoad In TLGroundLoadList
                    Dim groundLoadi = New EsTLGroundLoad
                    ' Ground load IDs are spread out per water level: template ID + 100 + (level
                    ' ID - 1) * 20. For example, template 101 on water level 2 gives 101 + 100 +
                    ' 20 = 221.
                    groundLoadi.LoadID = tmGroundLoad.LoadID + 100 + (row("ID") - 1) * 20
                    ' The water level stored on the ground load is the level plus its head, not
                    ' the bare level.
                    groundLoadi.WaterLevel = row("WaterLevel") + row("WaterHead")
                    ' The template's collections are assigned, not rebuilt, so every per-level
                    ' copy shares the same uniform and concentrated load lists as its template.
                    groundLoadi.UniformLoads = tmGroundLoad.UniformLoads
                    groundLoadi.ConcentrateLoads = tmGroundLoad.ConcentrateLoads
                    ExternalLoad.GroundLoads.Add(groundLoadi)
                Next
                ' With seismic loading on, each template gets a second copy per level, offset by
                ' 400 instead of 100. For example, template 101 on water level 2 gives 101 + 20 +
                ' 400 = 521.
                If isUpExSeismic Then
                    For Each tmGroundLoad In TLGroundLoadList
                        Dim groundLoadi = New EsTLGroundLoad

                        groundLoadi.IsSeismicLoad = True
                        groundLoadi.LoadID = tmGroundLoad.LoadID + (row("ID") - 1) * 20 + 400
                        groundLoadi.WaterLevel = row("WaterLevel") + row("WaterHead")
                        groundLoadi.UniformLoads = tmGroundLoad.UniformLoads
                        groundLoadi.ConcentrateLoads = tmGroundLoad.ConcentrateLoads
                        ExternalLoad.GroundLoads.Add(groundLoadi)
                    Next
                End If

            End If
        Next
        ' The average is the sum divided by the number of checked levels. If no level is checked,
        ' the Double division is 0 / 0 and gives NaN.
        Wall.AverageWaterLevel = average / ExternalLoad.WaterLevels.Count
        'Moor Load
        Dim tmMoor As EsTLMooringLoad
        ' Each MoorLoad row becomes one mooring load, and every one of them is placed in area 1.
        For Each row In mydataset.Tables("MoorLoad").Rows
            tmMoor = New EsTLMooringLoad
            tmMoor.LoadID = row("ID")
            tmMoor.MoorAlpha = row("alpha")
            tmMoor.MoorBeta = row("Beta")
            tmMoor.MoorForce = row("MoorForce")
            tmMoor.Moorx = row("x")
            tmMoor.AreaID = 1
            ExternalLoad.MooringLoads.Add(tmMoor)
        Next
        ' The seismic parameters are read from the first WallCommon row only when seismic loading
        ' is on; the weight structure type is fixed at 1.
        If isUpExSeismic Then

            ExternalLoad.SeismicParameter.SoilSeismicIntensity = mydataset.Tables("WallCommon").Rows(0)("SeismicIntensity")
            ExternalLoad.SeismicParameter.C = mydataset.Tables("WallCommon").Rows(0)("SeismicC")
            ExternalLoad.SeismicParameter.Kh = mydataset.Tables("WallCommon").Rows(0)("SeismicKH")
            ExternalLoad.SeismicParameter.Kv = mydataset.Tables("WallCommon").Rows(0)("SeismicKv")
            ExternalLoad.SeismicParameter.WeightStructureType = 1
            ExternalLoad.SeismicParameter.WeightStructureUpLevel = mydataset.Tables("WallCommon").Rows(0)("StructureUpLevel")
            ExternalLoad.SeismicParameter.WeightStructureDownLevel = mydataset.Tables("WallCommon").Rows(0)("StructureDownLevel")


        End If
        solvePara.SructureBuoyantForceSolveType = 2
        ' The outside water height is the lower bucket height minus the freeboard. For example, 12
        ' - 2 gives 10.
        ExternalLoad.SwimParameter.OutWaterHeight = mydataset.Tables("BucketParameter").Rows(0)("DownBucketHeight") - mydataset.Tables("SwimParameter").Rows(0)("FreeBoardH")

        'air pressure
        Dim AirPressureParameter As New EsTLAirPressureParameter
        ' Two air pressure entries are added, both using the same buried depth and pressure; only
        ' the second one is marked as local pressure.
        AirPressureParameter.SoilHeigh = mydataset.Tables("StructureInstallation").Rows(0)("BuriedDepth")
        AirPressureParameter.WholePressure = mydataset.Tables("StructureInstallation").Rows(0)("Q")
        ExternalLoad.AirPressureLoads.Add(AirPressureParameter)
        AirPressureParameter = New EsTLAirPressureParameter
        AirPressureParameter.IsLocalPressure = True
        AirPressureParameter.SoilHeigh = mydataset.Tables("StructureInstallation").Rows(0)("BuriedDepth")
        AirPressureParameter.WholePressure = mydataset.Tables("StructureInstallation").Rows(0)("Q")
        ExternalLoad.AirPressureLoads.Add(AirPressureParameter)

        Dim LocalPressure As EsTLLocalBoxPressure
        ' At this point AirPressureParameter refers to the second, local entry, so the box
        ' pressures are attached only to that one.
        For Each row In mydataset.Tables("LocalPressure").Rows
            LocalPressure = New EsTLLocalBoxPressure
            LocalPressure.BoxID = row("Index")
            LocalPressure.Q = row("Q")
            AirPressureParameter.LocalPressures.Add(LocalPressure)
        Next

        ' These fixed flags tell the solver to put Q on the top rather than the back, and to apply
        ' active soil pressure on the front. The passive reduction factor comes from the first
        ' WallAnalyseParameter row.
        solvePara.IsQOnBack = False
        solvePara.IsQOnTop = True
        solvePara.IsActiveSoilPressureOnFront = True
        solvePara.PassiveSoilPressureReduceCoeff = mydataset.Tables("WallAnalyseParameter").Rows(0)("PassiveSoilPressureReduceCoeff")
        Wall.IsPlaneOnTop = True

        ' ComputeLoad fills LoadList, so WriteResult has to come after it.
        EsTLWallSolver.ComputeLoad(solvePara, Wall, ExternalLoad, LoadList)
        WriteResult()
    End Sub

    ''' <summary>
    ''' Clears eleven result tables, then adds rows for each load result in LoadList. Values are
    ''' rounded to two decimals, and most entries that are entirely zero are skipped, so the tables
    ''' hold only the output of the latest solve.
    ''' </summary>
    Public Sub WriteResult()
        Dim pressureTable = mydataset.Tables("UniformLoadResult")
        Dim bottomPressureTable = mydataset.Tables("BottomUniformLoadResult")
        Dim concentrateLoadTable = mydataset.Tables("ConcentrateLoadResult")
        Dim UPconcentrateLoadTable = mydataset.Tables("UpConcentrateForceLoadResult")
        Dim UPuniformLoadTable = mydataset.Tables("UpUnifromForceLoadResult")
        Dim selfWeightForceTable = mydataset.Tables("WeigthLoadResult")
        Dim stableLoadTable = mydataset.Tables("LoadStableResult")

        Dim planeLoadTable = mydataset.Tables("PlaneUniformLoadResult")
        Dim planeBoundTable = mydataset.Tables("PlaneBoundLoadResult")
        Dim planeLineTable = mydataset.Tables("PlaneLineLoadResult")
        Dim planeConcentrateLoad = mydataset.Tables("PlaneConcentrateLoadResult")

        pressureTable.Clear()
        bottomPressureTable.Clear()
        concentrateLoadTable.Clear()
        UPconcentrateLoadTable.Clear()
        selfWeightForceTable.Clear()
        stableLoadTable.Clear()
        UPuniformLoadTable.Clear()
        planeLoadTable.Clear()
        planeBoundTable.Clear()
        planeLineTable.Clear()
        planeConcentrateLoad.Clear()

        Dim row As DataRow
        For Each lresult As EsTLWallLoadResult In LoadList
            For Each pressure In lresult.Pressures
                ' A pressure segment is written only if at least one of its four end intensities
                ' is nonzero.
                If pressure.Px1 <> 0 Or pressure.Px2 <> 0 Or pressure.Py1 <> 0 Or pressure.Py2 <> 0 Then
                    row = pressureTable.Rows.Add
                    row("ID") = lresult.LoadID
                    row("x1") = Math.Round(pressure.x1, 2)
                    row("x2") = Math.Round(pressure.x2, 2)
                    row("y1") = Math.Round(pressure.y1, 2)
                    row("y2") = Math.Round(pressure.y2, 2)
                    row("qx1") = Math.Round(pressure.Px1, 2)
                    row("qx2") = Math.Round(pressure.Px2, 2)
                    row("qy1") = Math.Round(pressure.Py1, 2)
                    row("qy2") = Math.Round(pressure.Py2, 2)
                End If
            Next
            For Each pressure As EsTLPressure In lresult.ComputeActivateSoilPressures
                If pressure.Px1 <> 0 Or pressure.Px2 <> 0 Or pressure.Py1 <> 0 Or pressure.Py2 <> 0 Then
                    row = pressureTable.Rows.Add
                    ' Active soil pressures go into the same table as the ordinary pressures, with
                    ' the load ID raised by 10000 to tell them apart. For example, load 221 is
                    ' written as 10221.
                    row("ID") = lresult.LoadID + 10000
                    row("x1") = Math.Round(pressure.x1, 2)
                    row("x2") = Math.Round(pressure.x2, 2)
                    row("y1") = Math.Round(pressure.y1, 2)
                    row("y2") = Math.Round(pressure.y2, 2)
                    row("qx1") = Math.Round(pressure.Px1, 2)
                    row("qx2") = Math.Round(pressure.Px2, 2)
                    row("qy1") = Math.Round(pressure.Py1, 2)
                    row("qy2") = Math.Round(pressure.Py2, 2)
                End If
            Next
            For Each pressure In lresult.BottomPressures
                ' Bottom pressures are checked and written with vertical intensities only; there
                ' are no horizontal columns for them.
                If pressure.Py1 <> 0 Or pressure.Py2 <> 0 Then
                    row = bottomPressureTable.Rows.Add
                    row("ID") = lresult.LoadID
                    row("x1") = Math.Round(pressure.x1, 2)
                    row("x2") = Math.Round(pressure.x2, 2)
                    row("y1") = Math.Round(pressure.y1, 2)
                    row("y2") = Math.Round(pressure.y2, 2)

                    row("qy1") = Math.Round(pressure.Py1, 2)
                    row("qy2") = Math.Round(pressure.Py2, 2)
                End If
            Next
            For Each forceinfo In lresult.Forces
                If forceinfo.Fx <> 0 Or forceinfo.Fy <> 0 Then
                    row = concentrateLoadTable.Rows.Add
                    row("ID") = lresult.LoadID
                    row("x") = Math.Round(forceinfo.x, 2)
                    row("y") = Math.Round(forceinfo.y, 2)

                    row("fx") = Math.Round(forceinfo.Fx, 2)
                    row("fy") = Math.Round(forceinfo.Fy, 2)
                End If
            Next
            For Each forceinfo In lresult.UPConcentrateForces
                If forceinfo.Fx <> 0 Or forceinfo.Fy <> 0 Then
                    row = UPconcentrateLoadTable.Rows.Add
                    row("ID") = lresult.LoadID
                    row("x") = Math.Round(forceinfo.x, 2)

                    row("fx") = Math.Round(forceinfo.Fx, 2)
                    row("fy") = Math.Round(forceinfo.Fy, 2)
                End If
            Next
            For Each UPuniformForce As EsTLPressure In lresult.UPUniformForces

                ' Only Py1 decides whether an uplift uniform force is written, and only Py1 is
                ' stored, as Q.
                If UPuniformForce.Py1 <> 0 Then
                    row = UPuniformLoadTable.Rows.Add
                    row("ID") = lresult.LoadID
                    row("x1") = Math.Round(UPuniformForce.x1, 2)
                    row("x2") = Math.Round(UPuniformForce.x2, 2)
                    row("Q") = Math.Round(UPuniformForce.Py1, 2)

                End If
            Next
            ' Self weight rows are written for every entry, with no zero check, and include the f
            ' and if variants of force and position.
            For Each SelfWeightForce In lresult.SelfWeightForces
                row = selfWeightForceTable.Rows.Add
                row("ID") = lresult.LoadID

                row("fv") = Math.Round(SelfWeightForce.Fv, 2)
                row("x0") = Math.Round(SelfWeightForce.x, 2)
                row("y0") = Math.Round(SelfWeightForce.y, 2)

                row("fvf") = Math.Round(SelfWeightForce.Fvf, 2)
                row("x0f") = Math.Round(SelfWeightForce.xf, 2)
                row("y0f") = Math.Round(SelfWeightForce.yf, 2)
                row("fvif") = Math.Round(SelfWeightForce.Fvif, 2)
                row("x0if") = Math.Round(SelfWeightForce.xif, 2)
                row("y0if") = Math.Round(SelfWeightForce.yif, 2)
                row("InSideSoilVeticalPressureCoeff") = Math.Round(SelfWeightForce.InSideSoilVeticalPressureCoeff, 2)
            Next

            ' Each stability quantity is taken from the element at index 1 of its list, so every
            ' list must hold at least that entry.
            Dim OverturnForce = lresult.FrontOverturnForceList(1)
            Dim BackOverturnForce = lresult.BackOverturnForceList(1)
            Dim OverturnWithAllSoilForce = lresult.FrontOverturnWithAllSoilForceList(1)
            Dim BackOverturnWithAllSoilForce = lresult.BackOverturnWithAllSoilForceList(1)
            Dim SlideForce = lresult.SlideForceList(1)
            ' Each load result gets exactly one stability row, which combines the slide forces
            ' with the front and back overturn moments, both with and without all soil.
            row = stableLoadTable.Rows.Add
            row("ID") = lresult.LoadID
            row("x") = Math.Round(SlideForce.x, 2)
            row("y") = Math.Round(SlideForce.y, 2)

            row("fv") = Math.Round(SlideForce.FV, 2)
            row("fh") = Math.Round(SlideForce.FH, 2)
            row("FMv") = Math.Round(OverturnForce.MV, 2)
            row("FMh") = Math.Round(OverturnForce.MH, 2)
            row("BMv") = Math.Round(BackOverturnForce.MV, 2)
            row("BMh") = Math.Round(BackOverturnForce.MH, 2)
            row("FMvi") = Math.Round(OverturnWithAllSoilForce.MV, 2)
            row("FMhi") = Math.Round(OverturnWithAllSoilForce.MH, 2)
            row("BMvi") = Math.Round(BackOverturnWithAllSoilForce.MV, 2)
            row("BMhi") = Math.Round(BackOverturnWithAllSoilForce.MH, 2)
            For Each PLoad In lresult.PlateUniformLoads
                If PLoad.Q1 <> 0 Or PLoad.Q2 <> 0 Then
                    row = planeLoadTable.Rows.Add
                    row("ID") = lresult.LoadID
                    row("PlaneID") = PLoad.PlaneID
                    row("y1") = Math.Round(PLoad.y1, 2)
                    row("y2") = Math.Round(PLoad.y2, 2)
                    row("Q1") = Math.Round(PLoad.Q1, 2)
                    row("Q2") = Math.Round(PLoad.Q2, 2)
                    ' The direction components and the full-plane flag are stored as they are,
                    ' without rounding.
                    row("Vx") = PLoad.Vx
                    row("Vy") = PLoad.Vy
                    row("Vz") = PLoad.Vz
                    row("IsFullOnPlane") = PLoad.IsFullOnPlane
                End If
            Next
            For Each PLoad In lresult.PlateBoundLoads
                If PLoad.Qx1 <> 0 Or PLoad.Qx2 <> 0 Or PLoad.Qy1 <> 0 Or PLoad.Qy2 <> 0 Or PLoad.Qz1 <> 0 Or PLoad.Qz2 <> 0 _
                    Or PLoad.Mx1 <> 0 Or PLoad.Mx2 <> 0 Or PLoad.My1 <> 0 Or PLoad.My2 <> 0 Or PLoad.Mz1 <> 0 Or PLoad.Mz2 <> 0 Then
                    row = planeBoundTable.Rows.Add
                    ' Plate bound, line and concentrated rows use each load's own LoadID rather
                    ' than the ID of the enclosing result, and their coordinates are not rounded.
                    row("ID") = PLoad.LoadID
                    row("BoundID") = PLoad.BoundID
                    row("x1") = PLoad.x1
                    row("x2") = PLoad.x2
                    row("y1") = PLoad.y1
                    row("y2") = PLoad.y2
                    row("z1") = PLoad.z1
                    row("z2") = PLoad.z2
                    row("Qx1") = Math.Round(PLoad.Qx1, 2)
                    row("Qx2") = Math.Round(PLoad.Qx2, 2)
                    row("Qy1") = Math.Round(PLoad.Qy1, 2)
                    row("Qy2") = Math.Round(PLoad.Qy2, 2)
                    row("Qz1") = Math.Round(PLoad.Qz1, 2)
                    row("Qz2") = Math.Round(PLoad.Qz2, 2)
                    row("mx1") = Math.Round(PLoad.Mx1, 2)
                    row("mx2") = Math.Round(PLoad.Mx2, 2)
                    row("my1") = Math.Round(PLoad.My1, 2)
                    row("my2") = Math.Round(PLoad.My2, 2)
                    row("mz1") = Math.Round(PLoad.Mz1, 2)
                    row("mz2") = Math.Round(PLoad.Mz2, 2)
                End If
            Next
            For Each PLoad In lresult.PlateLineUniformLoads
                ' Line loads and concentrated plate loads are written only when their force is
                ' nonzero.
                If PLoad.F <> 0 Then
                    row = planeLineTable.Rows.Add
                    row("ID") = PLoad.LoadID
                    row("PLaneID") = PLoad.PlaneID
                    row("y") = PLoad.y
                    row("F") = Math.Round(PLoad.F, 2)
                    row("Vx") = PLoad.Vx
                    row("Vy") = PLoad.Vy
                    row("Vz") = PLoad.Vz
                End If
            Next
            For Each PLoad In lresult.PlateConcentrateLoads
                If PLoad.F <> 0 Then
                    row = planeConcentrateLoad.Rows.Add
                    row("ID") = PLoad.LoadID
                    row("PLaneID") = PLoad.PlaneID
                    row("x") = PLoad.x
                    row("y") = PLoad.y
                    row("F") = Math.Round(PLoad.F, 2)
                    row("Vx") = PLoad.Vx
                    row("Vy") = PLoad.Vy
                    row("Vz") = PLoad.Vz
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds one summed overturn and slide entry for each stable combination row of the given
    ''' combination type, using results looked up by load ID.
    ''' </summary>
    Public Shared Sub GetOverturnForceSlideForce(CombinationTable As DataTable, CombinationType As Integer,
                  LoadResultMap As Dictionary(Of Integer, EsTLWallLoadResult),
                                                 SumForceList As List(Of EsTLSumForceStructure))
        Dim MoveForce As New EsTLWallOverturnForce
        Dim SlideForce As New EsTLWallSlideForce
        Dim LoadId As Integer
        Dim coeff As Double
        Dim myForce As New EsTLWallOverturnForce
        Dim mySlideForce As New EsTLWallSlideForce

        ' The output list is cleared first, so it reflects only this call.
        SumForceList.Clear()
        ' Rows whose StableCombination is 0 are excluded; the remaining rows each produce one
        ' entry in SumForceList.
        For Each Mrow As DataRow In CombinationTable.Select("ID=" & CombinationType & " and StableCombination<>0")
            MoveForce = New EsTLWallOverturnForce
            SlideForce = New EsTLWallSlideForce
            ' Each combination row has up to ten slots, LoadID1 to LoadID10, each with a matching
            ' Coeff. A slot is skipped when its ID is 0 or has no result in the map.
            For r As Integer = 1 To 10
                LoadId = Mrow("LoadID" & r)
                coeff = Mrow("Coeff" & r)
                If LoadId <> 0 And LoadResultMap.ContainsKey(LoadId) Then
                    Dim myResult As EsTLWallLoadResult = LoadResultMap(LoadId)
                    ' StableCombination 1 selects the front overturn with all soil; any other
                    ' nonzero value selects the back one.
                    If Mrow("StableCombination") = 1 Then
                        ' The coefficient is applied to the object returned by Copy, not to the
                        ' list entry held in the map.
                        myForce = myResult.FrontOverturnWithAllSoilForceList(1).Copy
                    Else
                        myForce = myResult.BackOverturnWithAllSoilForceList(1).Copy
                    End If

                    mySlideForce = myResult.SlideForceList(1).Copy
                    myForce.SetCoeff(coeff)
                    mySlideForce.SetCoeff(coeff)
                    MoveForce.Add(myForce)
                    SlideForce.Add(mySlideForce)
                End If
            Next
            ' The stored moment is MH + MV of the summed overturn force. The last argument is 1
            ' for StableCombination 1 and 2 for anything else; for example, a row with
            ' StableCombination 3 is stored as type 2.
            SumForceList.Add(New EsTLSumForceStructure(Mrow("CombinationID"), MoveForce.MH + MoveForce.MV, SlideForce.FV,
                                                       SlideForce.FH, Mrow("HasSeismic"),
                                                       If(Mrow("StableCombination") = 1, 1, 2)))
        Next
    End Sub


End Class
