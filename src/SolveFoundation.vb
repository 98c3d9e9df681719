' Runs the foundation bearing checks for a wall and writes the results as rows into the
' FoundationResult and PileResitanceResult tables of a DataSet. It takes one of three paths. If
' the Pile table is empty, it checks a shallow foundation under the first wall area. If PileType
' is 1, it checks each pile on its own. Otherwise it checks a pile platform where piles and soil
' share the load. GetPileForce builds per-pile force envelopes from a combination result table,
' the library solvers fill in the resistances, and the two Write methods turn each result into
' rounded table rows.
Option Compare Text
Imports EasyFiniteElement.ConstLib
Imports EasyFiniteElement.ConstLib.ESColor
Imports EasyFiniteElement.ConstLib.ESMaterial
Imports EasyFiniteElement.StructureSectionLib
Imports EasyFiniteElement.SectionposLib
Imports EasyFiniteElement.BasicParameter
Imports Easy.EasyTool
Imports Easy.EasyTool.RetainingWallStructure
Imports EasyDB
Class SolveFoundation

    ''' <summary>
    ''' Set once in the constructor; every method reads its input tables from this object and writes
    ''' its result rows back into it.
    ''' </summary>
    Dim mydataset As DataSet
    Sub New()
        mydataset = StructureKit.GetData()
    End Sub


    ''' <summary>
    ''' 计算地基承载力
    ''' </summary>
    Public Sub ComputeStructureFoundationBearing(ByVal Wall As EsTLWallParamter, ByVal LoadResultList As List(Of EsTLWallLoadResult))
        ' Filled only by SolveLoad.GetOverturnForceSlideForce on the pile-platform and shallow
        ' paths; the single-pile path never uses it.
        Dim sumForceList As New List(Of EsTLSumForceStructure)

        ' Dictionary.Add throws if two load results share a LoadID, so LoadID must be unique in
        ' LoadResultList.
        Dim loadResultDic As New Dictionary(Of Integer, EsTLWallLoadResult)
        For Each lr In LoadResultList
            loadResultDic.Add(lr.LoadID, lr)
        Next
        ' Averages the WaterLevel column over all rows and stores it on the type itself, so any
        ' later reader of EsTLCommonParameter sees this value.
        EsTLCommonParameter.AverageWaterlevel = mydataset.Tables("Waterlevel").Compute("AVG(WaterLevel)", "")
        Dim foundationResultTable = mydataset.Tables("FoundationResult")
        Dim pileResistanceResultTable = mydataset.Tables("PileResitanceResult")

        ' Both result tables are emptied first because the Write methods only append rows; without
        ' this, a second run would pile its rows on top of the first.
        foundationResultTable.Clear()
        pileResistanceResultTable.Clear()
        ' Requires at least one FillSoil row. Only the pile-platform path passes DBK on, where
        ' GetPileForce uses it to turn displacement into soil pressure. The single-pile path
        ' passes 0, so its SoilPressure is always 0.
        Dim DBK As Double = mydataset.Tables("FillSoil").Rows(0).Item("FoundationK")
        ' Any row in the Pile table switches from the shallow-foundation check to a pile check.
        If mydataset.Tables("pile").Rows.Count > 0 Then
            ' PileType 1 checks piles individually. Any other value takes the platform path, where
            ' PileType 0 also sets IsSoilPileAll.
            If mydataset.Tables("WallAnalyseParameter").Rows(0).Item("PileType") = 1 Then

                Dim pileParameter As New EsTLPileComputeParameter
                Dim pileSetResults As New List(Of EsTLPileStableResult)
                pileParameter.PullResistanceCoeffcient = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("PullResistanceCoeffcient")
                pileParameter.PressureResistanceCoeffcient = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("PressResistanceCoeffcient")
                pileParameter.PullSelfWeightResistanceCoeffcient = pileParameter.PullResistanceCoeffcient
                ' CodeType 2 uses the combinations with ID below 4 and the coefficients read
                ' above. Any other code type uses the combinations with ID 4 and replaces those
                ' coefficients with fixed ones.
                If mydataset.Tables("WallCommon").Rows(0).Item("CodeType") = 2 Then

                    Dim rows = mydataset.Tables("DesignLoadCombinationList").Select("ID<4 and StableCombination<>0")
                    For Each row In rows
                        ' The same parameter object is reused for every combination, so IsSeismic
                        ' must be set on each pass; otherwise a seismic flag would carry over to
                        ' the next row.
                        If row.Item("HasSeismic") Then
                            pileParameter.IsSeismic = True
                        Else
                            pileParameter.IsSeismic = False
                        End If
                        pileSetResults.Clear()
                        ' DBK is passed as 0 here, so the soil pressure is always zero for the
                        ' individual-pile check.
                        GetPileForce(row.Item("CombinationID"), 0, Wall.Piles, pileSetResults)
                        EsTLPileStableSolver.GetPileStableResult(pileParameter, Wall.WallBottom.Soils, Wall.Piles, pileSetResults)
                        WritePileBearingResult(row.Item("CombinationID"), Wall.Piles, pileSetResults)
                    Next
                Else
                    ' These fixed values overwrite the table values read just above. Pressure and
                    ' pull both end at 2, and pull self-weight ends at 1.
                    pileParameter.PressureResistanceCoeffcient = 2
                    pileParameter.PullResistanceCoeffcient = 2
                    pileParameter.PullSelfWeightResistanceCoeffcient = 1

                    pileParameter.PressureAdjustCoeffcient = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("PileBearingStableCoeff1")
                    pileParameter.SeismicPressureAdjustCoeffcient = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("PileBearingStableCoeff2")

                    Dim rows = mydataset.Tables("DesignLoadCombinationList").Select("ID=4 and StableCombination<>0")
                    For Each row In rows
                        If row.Item("HasSeismic") Then
                            pileParameter.IsSeismic = True
                        Else
                            pileParameter.IsSeismic = False
                        End If
                        pileSetResults.Clear()
                        GetPileForce(row.Item("CombinationID"), 0, Wall.Piles, pileSetResults)
                        EsTLPileStableSolver.GetPileStableResult(pileParameter, Wall.WallBottom.Soils, Wall.Piles, pileSetResults)
                        WritePileBearingResult(row.Item("CombinationID"), Wall.Piles, pileSetResults)
                    Next
                End If
            Else

                Dim PileParameter As New EsTLPilePlatformFoundationComputeParameter
                Dim pileplatform As New EsTLPilePlatformStructure
                pileplatform.B = Wall.GetDownWidth
                pileplatform.L = Wall.Length
                pileplatform.Piles = Wall.Piles
                pileplatform.BottomLevel = Wall.GetDownlevel()
                pileplatform.IsSoilPileAll = CBool(mydataset.Tables("WallAnalyseParameter").Rows(0).Item("PileType") = 0)

                pileplatform.SoilLayers = Wall.WallBottom.Soils

                SolveLoad.GetOverturnForceSlideForce(mydataset.Tables("DesignLoadCombinationList"), 4, loadResultDic, sumForceList)
                ' After these assignments, pull and pressure both end at 2 and pull self-weight at
                ' 1; the first pull value is replaced two lines later.
                PileParameter.PullResistanceCoeffcient = 1
                PileParameter.PressureResistanceCoeffcient = 2
                PileParameter.PullResistanceCoeffcient = 2
                PileParameter.PullSelfWeightResistanceCoeffcient = 1


                PileParameter.PressureAdjustCoeffcient = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("PileBearingStableCoeff1")
                PileParameter.SeismicPressureAdjustCoeffcient = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("PileBearingStableCoeff2")

                PileParameter.FoundationLambda = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationBearingStableLambda")
                PileParameter.FoundationBeta = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationBearingStableBeta")
                PileParameter.FoundationAntiSeismicAdjustCoeffcient = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationSeismicBearingAdjustCoeff")

                ' Produces one pile-platform result per summed force. The force ID serves as the
                ' combination ID, both to look up the pile forces and to label the written rows.
                For Each Force In sumForceList
                    PileParameter.IsSeismic = CBool(Force.HasSeismic)
                    Dim PilePlatformResult As New EsTLPilePlatformFoundationResult
                    PilePlatformResult.M = Force.M
                    PilePlatformResult.Fv = Force.FV
                    ' Fills the pile list before the solver runs, with soil pressure already
                    ' scaled by DBK, so the solver works on the current combination's pile
                    ' envelopes.
                    GetPileForce(Force.ID, DBK, Wall.Piles, PilePlatformResult.PileResults)

                    EsTLSoilBearingSolver.GetPileplatformSoilBearing(PileParameter, pileplatform, PilePlatformResult)

                    WritePileBearingResult(Force.ID, Wall.Piles, PilePlatformResult.PileResults)

                    WriteFoundationBearingResult(Force.ID, PilePlatformResult)

                Next
            End If
        Else
            Dim foundationLevel = Wall.GetDownlevel()

            SolveLoad.GetOverturnForceSlideForce(mydataset.Tables("DesignLoadCombinationList"), 4, loadResultDic, sumForceList)

            Dim foundationParameter As New EsTLFoundationComputeParameter
            foundationParameter.mb = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationmbCoeff")
            foundationParameter.md = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationmdCoeff")

            foundationParameter.IsGivenFa = True
            ' Marks the bearing capacity as given and takes it from fak in the first
            ' BucketParameter row.
            foundationParameter.fa = mydataset.Tables("BucketParameter").Rows(0).Item("fak")
            Dim foundation As New EsTLFoundation
            foundation.B = Wall.GetDownWidth
            foundation.SoilLayers = Wall.WallFront.SoilLayers
            foundation.x0 = Wall.GetConnerPoint.DownLeftPoint.x
            foundationParameter.ImportanceCoefficient = mydataset.Tables("WallCommon").Rows(0).Item("StructureImportanceCoeffcient1")
            foundationParameter.ResitanceCoefficient = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationResitanceCoefficient")
            For Each Force In sumForceList
                Dim foundationResult As New EsTLFoundationResult
                ' Only the first wall area is checked, and it must be an EsTLDoubleBucket or the
                ' cast fails. The foundation object is reused, so its fields are reset on each
                ' pass.
                Dim TempWall As EsTLDoubleBucket = Wall.WallAreas(0)
                ' The solver always receives a non-positive moment: a positive M is negated
                ' together with FH. After solving, the original M and FH are put back and the edge
                ' stresses are swapped to match. Example: M=50, FH=10 goes in as -50 and -10; if
                ' the solver returns MaxS=120 and MinS=40, the row is written with M=50, Sigma1=40
                ' and Sigma2=120.
                If Force.M > 0 Then
                    foundationResult.M = -Force.M
                    foundationResult.FH = -Force.FH
                Else
                    foundationResult.M = Force.M
                    foundationResult.FH = Force.FH
                End If
                foundationResult.Fv = Force.FV
                ' The load point sits half the bucket length to the left of the origin. For
                ' example, DownBucketL=6 gives x0=-3.
                foundationResult.x0 = -TempWall.DownBucketL * 0.5

                foundation.WaterLevel = Wall.AverageWaterLevel

                ' This overwrites the width set from GetDownWidth before the loop; the x0 set from
                ' the corner point stays as it was.
                foundation.B = TempWall.DownBucketL
                foundation.L = TempWall.DownBucketB
                foundation.FoundationShapeType = EsTLFoundationShapeType.OuterFoundation
                foundation.OutLinePoints = TempWall.GetSectionOutline()
                foundation.FoundationBottomLevel = foundationLevel
                foundation.GroundLevel = Wall.WallFront.GroundLevel

                foundationParameter.FoundationBearingSolveType = EsTLFoundationBearingSolveType.DoubleBucketSoilBearingForm
                EsTLSoilBearingSolver.GetSoilFoundationBearing(foundationParameter, foundation, foundationResult)
                foundationResult.M = Force.M
                foundationResult.FH = Force.FH
                If Force.M > 0 Then
                    Dim temp = foundationResult.MaxS
                    foundationResult.MaxS = foundationResult.MinS
                    foundationResult.MinS = temp
                End If
                WriteFoundationBearingResult(Force.ID, foundationResult)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Builds one result per pile from the rows of TableName for this combination. The arrays have
    ''' upper bound count and start at zero, so each pile number must lie between 0 and the Pile row
    ''' count. A maximum below zero or a minimum above zero is clipped to 0. Example: MaxFx rows of
    ''' 30 and 45 with MinFx rows of 5 and 12 give a pressure of 45 and a pull of 0. A pile with no
    ''' rows gets 0 for all values.
    ''' </summary>
    Public Sub GetPileForce(ByVal CombinationID As Integer, ByVal DBK As Double, ByVal Piles As List(Of EsTLPile), ByVal PileResults As List(Of EsTLPileStableResult), Optional ByVal TableName As String = "PileForceCombinationResult")
        PileResults.Clear()
        Dim count = mydataset.Tables("Pile").Rows.Count
        Dim FxMaxArray(count) As Double
        Dim FxMinArray(count) As Double
        Dim FyMaxArray(count) As Double

        Dim rows = mydataset.Tables(TableName).Select("CombinationID=" & CombinationID)
        For Each row In rows
            FxMaxArray(row.Item("pile")) = Math.Max(FxMaxArray(row.Item("pile")), CDbl(row.Item("MaxFx")))
            FxMinArray(row.Item("pile")) = Math.Min(FxMinArray(row.Item("pile")), CDbl(row.Item("MinFx")))
            FyMaxArray(row.Item("pile")) = Math.Max(FyMaxArray(row.Item("pile")), CDbl(row.Item("MaxUx")))
        Next
        For Each pile In Piles
            Dim PileResult As New EsTLPileStableResult
            PileResult.ID = pile.ID
            PileResult.PilePressureForce = FxMaxArray(pile.ID)
            PileResult.PilePullForce = FxMinArray(pile.ID)
            ' The largest displacement is scaled by DBK/1000. For example, MaxUx=4 with DBK=20000
            ' gives a soil pressure of 80.
            PileResult.SoilPressure = FyMaxArray(pile.ID) * DBK / 1000
            PileResults.Add(PileResult)

        Next
    End Sub

    ''' <summary>
    ''' Appends one row per pile result, tagged with the combination ID, with every number rounded
    ''' to two decimals; the Piles argument is never read.
    ''' </summary>
    Public Sub WritePileBearingResult(ByVal CombinationID As Integer, ByVal Piles As List(Of EsTLPile), ByVal Results As List(Of EsTLPileStableResult))
        For Each result In Results
            Dim row = mydataset.Tables("PileResitanceResult").Rows.Add()
            row.Item("CombinationID") = CombinationID

            row.Item("Pile") = result.ID
            row.Item("NMax") = Math.Round(result.PilePressureForce, 2)
            row.Item("NMin") = Math.Round(result.PilePullForce, 2)
            row.Item("PressureResitanceForce") = Math.Round(result.PilePressureResistanceForce, 2)
            row.Item("PullResitanceForce") = Math.Round(result.PilePullResistanceForce, 2)
            row.Item("Ac") = Math.Round(result.AC, 2)
            row.Item("SoilPressure") = Math.Round(result.SoilPressure, 2)
            row.Item("SoilBearing") = Math.Round(result.SoilBearing, 2)

            row.Item("N") = Math.Round(result.N, 2)
            row.Item("R") = Math.Round(result.R, 2)
            row.Item("IsStressoK") = result.IsPressureResistanceOk
            row.Item("IsPulloK") = result.IsPullResistanceOk
        Next
    End Sub
    ''' <summary>
    ''' Appends a single rounded row per call. The result's fak value goes into the ResitanceStress
    ''' column, and Sigma1 and Sigma2 keep whatever order the caller left them in.
    ''' </summary>
    Public Sub WriteFoundationBearingResult(ByVal CombinationID As Integer, ByVal Result As EsTLFoundationResult)
        Dim row = mydataset.Tables("FoundationResult").Rows.Add()
        row.Item("CombinationID") = CombinationID
        row.Item("M") = Math.Round(Result.M, 2)
        row.Item("Fv") = Math.Round(Result.Fv, 2)
        row.Item("Fh") = Math.Round(Result.FH, 2)
        row.Item("Sigma1") = Math.Round(Result.MaxS, 2)
        row.Item("Sigma2") = Math.Round(Result.MinS, 2)
        row.Item("AverageS") = Math.Round(Result.AverageS, 2)
        row.Item("ResitanceStress") = Math.Round(Result.fak, 2)
        row.Item("vd") = Math.Round(Result.Vd, 2)
        row.Item("fd") = Math.Round(Result.Fd, 2)
        row.Item("IsoK") = Result.IsFoundationOk
    End Sub
End Class
