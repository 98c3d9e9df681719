' Computes foundation settlement for each load combination and writes the results into tables of
' the dataset shared through EasyDB.StructureKit. The constructor caches that dataset.
' ComputeStructureSeidiment clears the three settlement tables and derives per-combination force
' structures from the wall load results. It then runs either the pile-platform solver, when the
' pile table has rows, or the plain soil solver at the wall's left and right bottom corners. Each
' combination's outcome goes through WriteSeidimentResult, which adds one summary row and one row
' per computed depth for each edge.
Option Compare Text
Imports Easy.EasyTool
Imports Easy.EasyTool.RetainingWallStructure

Friend Class SolveSeidiment
	Private mydataset As DataSet

	Public Sub New()
		' The dataset is fetched once here, and every table this class reads or writes later comes
		' from this instance.
		mydataset = EasyDB.StructureKit.GetData()
	End Sub

	Public Sub ComputeStructureSeidiment(Wall As EsTLWallParamter, LoadResultList As List(Of EsTLWallLoadResult))
		Dim sedimentparamter As New EsTLSedimentParamter
		Dim loadlist As New EsTLGroundLoadList
		Dim SoilResult1 As EsTLSoilSedimentationResult
		Dim SoilResult2 As EsTLSoilSedimentationResult
		Dim x1 As Double
		Dim x2 As Double
		Dim ForceStructures As New List(Of EsTLSumForceStructure)
		x1 = Wall.GetConnerPoint.DownLeftPoint.x
		x2 = Wall.GetConnerPoint.DownRightPoint.x
		' Dictionary.Add throws on a repeated LoadID, so each load result must carry a distinct
		' ID.
		Dim LoadResultDic As New Dictionary(Of Integer, EsTLWallLoadResult)
		For Each LoadResultItem In LoadResultList
			LoadResultDic.Add(LoadResultItem.LoadID, LoadResultItem)
		Next
		Dim SeidimentResult As DataTable = mydataset.Tables("SeidimentResult")
		Dim SeidimentStress1 As DataTable = mydataset.Tables("SeidimentStress1")
		Dim SeidimentStress2 As DataTable = mydataset.Tables("SeidimentStress2")
		' Clearing first keeps rows from an earlier run out of this run's results, because
		' WriteSeidimentResult only appends rows.
		SeidimentResult.Clear()
		SeidimentStress1.Clear()
		SeidimentStress2.Clear()

		Dim PermitSeidiment As Double
		' Only the first row of WallAnalyseParameter is read, and an empty table throws here.
		PermitSeidiment = CDbl(mydataset.Tables("WallAnalyseParameter").Rows(0)("SeidimentPermitValue"))

		SolveLoad.GetOverturnForceSlideForce(mydataset.Tables("DesignLoadCombinationList"), 5, LoadResultDic, ForceStructures)
		sedimentparamter.SedimentCoefficient = CDbl(mydataset.Tables("WallAnalyseParameter").Rows(0)("SeidimentCoeff"))
		' Any row in the pile table selects the pile-platform path for every combination;
		' otherwise settlement is taken from the soil alone.
		If mydataset.Tables("pile").Rows.Count > 0 Then
			Dim PilePlatform As New EsTLPilePlatformStructure
			PilePlatform.x0 = Wall.GetConnerPoint.DownLeftPoint.x
			PilePlatform.B = Wall.GetDownWidth
			PilePlatform.L = Wall.Length
			PilePlatform.Piles = Wall.Piles
			PilePlatform.BottomLevel = Wall.GetDownlevel()
			PilePlatform.SoilLayers = Wall.WallBottom.Soils
			PilePlatform.IsSoilPileAll = (mydataset.Tables("WallAnalyseParameter").Rows(0)("PileType") = 2)
			For Each ForceStructureItem In ForceStructures
				SoilResult1 = New EsTLSoilSedimentationResult
				SoilResult2 = New EsTLSoilSedimentationResult
				' A fresh load list for each combination keeps loads from earlier combinations out
				' of this one; in this branch it is handed to the solver empty.
				loadlist = New EsTLGroundLoadList
				' This upload is built from the unscaled moment and vertical force and only feeds
				' the Sigma columns that WriteSeidimentResult writes.
				Dim WallUpLoad As New EsTLFoundationUpLoad(ForceStructureItem.M, ForceStructureItem.FV, x1, x2)

				EsTLPileSoilSedimentationSolver.GetSedimentation(sedimentparamter, PilePlatform, ForceStructureItem, loadlist, SoilResult1, SoilResult2)
				WriteSeidimentResult(ForceStructureItem.ID, PermitSeidiment, WallUpLoad, SoilResult1, SoilResult2)
			Next
		Else
			Dim z As Double
			z = Wall.GetDownlevel
			For Each ForceStructureItem In ForceStructures
				SoilResult1 = New EsTLSoilSedimentationResult
				SoilResult2 = New EsTLSoilSedimentationResult
				loadlist = New EsTLGroundLoadList
				Dim WallUpLoad As New EsTLFoundationUpLoad
				' The shallow path treats the first wall area as an EsTLDoubleBucket, and any
				' other type throws InvalidCastException.
				With CType(Wall.WallAreas(0), EsTLDoubleBucket)
					' Moment and vertical force are scaled by DownBucketB, and the offset sign
					' follows ForceLocation: with DownBucketL = 10, ForceLocation 1 gives -5 and
					' any other value gives 5.
					WallUpLoad.SetValue(ForceStructureItem.M * .DownBucketB, ForceStructureItem.FV * .DownBucketB, If(ForceStructureItem.ForceLocation = 1, -.DownBucketL * 0.5, .DownBucketL * 0.5), .GetSectionOutline)
					loadlist.UniformLoadList.Add(New EsTLGroundUniformLoad(WallUpLoad.x1, WallUpLoad.x2, WallUpLoad.Q1, WallUpLoad.Q2, z))
					' The same load list is evaluated at x1 and then at x2, giving the front and
					' back settlement profiles under one set of loads.
					EsTLSoilSedimentationSolver.GetSoilSedimentation(sedimentparamter, z, z, loadlist, Wall.WallFront.SoilLayers, x1, SoilResult1)
					EsTLSoilSedimentationSolver.GetSoilSedimentation(sedimentparamter, z, z, loadlist, Wall.WallFront.SoilLayers, x2, SoilResult2)
					WriteSeidimentResult(ForceStructureItem.ID, PermitSeidiment, WallUpLoad, SoilResult1, SoilResult2)
				End With
			Next
		End If


	End Sub


	''' <summary>
	''' Values are rounded to two decimals, and settlements are multiplied by 1000 before writing,
	''' so 0.0234 is stored as 23.4.
	''' </summary>
	Public Sub WriteSeidimentResult(ByVal CombinationID As Integer, PermitSeidiment As Double, ByVal FoundationUpLoad As EsTLFoundationUpLoad, ByVal FrontResult As EsTLSoilSedimentationResult, ByVal BackResult As EsTLSoilSedimentationResult)
		Dim SeidimentResult As DataTable = mydataset.Tables("SeidimentResult")
		Dim SeidimentStress1 As DataTable = mydataset.Tables("SeidimentStress1")
		Dim SeidimentStress2 As DataTable = mydataset.Tables("SeidimentStress2")
		With SeidimentResult.Rows.Add
			.Item("CombinationID") = CombinationID
			.Item("Sigma1") = Math.Round(FoundationUpLoad.Q1, 2)
			.Item("Sigma2") = Math.Round(FoundationUpLoad.Q2, 2)
			.Item("Sums1") = Math.Round(FrontResult.SumSedimentation * 1000, 2)
			.Item("Sums2") = Math.Round(BackResult.SumSedimentation * 1000, 2)
			' The check uses the unscaled settlements, so PermitSeidiment must be in the solver's
			' unit rather than the ×1000 unit of Sums1 and Sums2; a settlement equal to the permit
			' fails.
			.Item("IsoK") = PermitSeidiment > Math.Max(FrontResult.SumSedimentation, BackResult.SumSedimentation)
		End With
		' The stress lists are indexed with the same i as Sedimentation, so each must have at
		' least as many entries.
		For i = 0 To FrontResult.Sedimentation.Count - 1
			With SeidimentStress1.Rows.Add
				.Item("CombinationID") = CombinationID
				.Item("z") = Math.Round(FrontResult.Sedimentation(i).Z, 2)
				.Item("SigmaSoil") = Math.Round(FrontResult.SoilSelfWeightStress(i).P, 2)
				.Item("SigmaQ") = Math.Round(FrontResult.GroundLoadStress(i).P, 2)
				.Item("dS") = Math.Round(FrontResult.Sedimentation(i).Sedimentation * 1000, 2)
			End With
		Next
		For i = 0 To BackResult.Sedimentation.Count - 1
			With SeidimentStress2.Rows.Add
				.Item("CombinationID") = CombinationID
				.Item("z") = Math.Round(BackResult.Sedimentation(i).Z, 2)
				.Item("SigmaSoil") = Math.Round(BackResult.SoilSelfWeightStress(i).P, 2)
				.Item("SigmaQ") = Math.Round(BackResult.GroundLoadStress(i).P, 2)
				.Item("dS") = Math.Round(BackResult.Sedimentation(i).Sedimentation * 1000, 2)
			End With

		Next

	End Sub

End Class
