' Checks a retaining wall for overturning and sliding stability, forward and backward, and writes
' the outcome into two result tables of the shared dataset. All the work happens in the
' constructor. It reads coefficients from WallCommon and WallAnalyseParameter, turns DesignLoad
' rows into per-load stability coefficients and groups rows of DesignLoadCombinationList into
' three combination lists. It passes these, with the wall and its load results, to
' EsTLWallSolver.CheckWallStableWithPile. The four lists the solver fills are stored under key 1
' of the public dictionaries, which stay readable afterwards, and WriteResult turns them into
' table rows.
Option Compare Text
Imports Easy.EasyTool
Imports Easy.EasyTool.RetainingWallStructure

Friend Class SolveWallStable


	''' <summary>
	''' Each dictionary maps an area number to that area's stability results, and WriteResult walks
	''' keys 1 to Count, so keys must run contiguously from 1.
	''' </summary>
	Public FrontOverturnStableResult As Dictionary(Of Integer, List(Of EsTLWallStableResult))
	Public BackOverturnStableResult As Dictionary(Of Integer, List(Of EsTLWallStableResult))
	Public FrontSlideStableResult As Dictionary(Of Integer, List(Of EsTLWallStableResult))
	Public BackSlideStableResult As Dictionary(Of Integer, List(Of EsTLWallStableResult))
	Private mydataset As DataSet

	''' <summary>
	''' 计算地连墙稳定
	''' </summary>
	''' <param name="Wall"></param>
	''' <param name="LoadResult"></param>
	Public Sub New(ByVal Wall As EsTLWallParamter, ByVal LoadResult As List(Of EsTLWallLoadResult))
		Dim WallStableParameter As New EsTLWallSolveParameter
		Dim StableLoadCombination As New EsTLStableLoadCombination
		Dim i As Integer
		mydataset = EasyDB.StructureKit.GetData()
		' Only the first row of WallCommon is read, and an empty table throws here.
		Dim WallSetParameterRow As DataRow = mydataset.Tables("WallCommon").Rows(0)

		FrontOverturnStableResult = New Dictionary(Of Integer, List(Of EsTLWallStableResult))
		BackOverturnStableResult = New Dictionary(Of Integer, List(Of EsTLWallStableResult))
		FrontSlideStableResult = New Dictionary(Of Integer, List(Of EsTLWallStableResult))
		BackSlideStableResult = New Dictionary(Of Integer, List(Of EsTLWallStableResult))

		WallStableParameter.StableParameter.ImportanceCoeffcient = WallSetParameterRow("StructureImportanceCoeffcient1")
		' If CodeType is 1, the permitted coefficients come from the table and PileStableCoeff
		' is fixed at 2. Otherwise only PileStableCoeff and the bottom-friction flag come from
		' the table.
		If WallSetParameterRow("CodeType") = 1 Then
			WallStableParameter.StableParameter.CodeName = "SL"
			WallStableParameter.StableParameter.PermitOverTurnStableCoefficient1 = mydataset.Tables("WallAnalyseParameter").Rows(0)("OverTurnStableCoeff1")
			WallStableParameter.StableParameter.PermitOverTurnStableCoefficient2 = mydataset.Tables("WallAnalyseParameter").Rows(0)("OverTurnStableCoeff2")
			WallStableParameter.StableParameter.PermitOverTurnStableCoefficient3 = mydataset.Tables("WallAnalyseParameter").Rows(0)("OverTurnStableCoeff3")
			WallStableParameter.StableParameter.PermitSlideStableCoefficient1 = mydataset.Tables("WallAnalyseParameter").Rows(0)("SlideStableCoeff1")
			WallStableParameter.StableParameter.PermitSlideStableCoefficient2 = mydataset.Tables("WallAnalyseParameter").Rows(0)("SlideStableCoeff2")
			WallStableParameter.StableParameter.PermitSlideStableCoefficient3 = mydataset.Tables("WallAnalyseParameter").Rows(0)("SlideStableCoeff3")
			WallStableParameter.StableParameter.WithBottomFrictionForce = mydataset.Tables("WallAnalyseParameter").Rows(0)("WithBottomFrictionForce")
			WallStableParameter.StableParameter.PileStableCoeff = 2

		Else
			WallStableParameter.StableParameter.CodeName = "GK"
			WallStableParameter.StableParameter.PileStableCoeff = mydataset.Tables("WallAnalyseParameter").Rows(0)("PullResistanceCoeffcient")
			WallStableParameter.StableParameter.WithBottomFrictionForce = mydataset.Tables("WallAnalyseParameter").Rows(0)("WithBottomFrictionForce")
		End If

		Dim DesignLoadID As Integer
		' Every design load gets a property entry, whether or not a combination uses it.
		For Each CurrentRow As DataRow In mydataset.Tables("DesignLoad").Rows
			Dim StableLoadProperty As New EsTLStableLoadProperty
			StableLoadProperty.ID = CurrentRow("ID")
			StableLoadProperty.LoadProperty = CurrentRow("LoadType")
			StableLoadProperty.WaterLevelProperty = CurrentRow("WaterLevel")
			' Coefficients 1 and 2 are the plain stability coefficient, while coefficient 3 also
			' applies the seismic combination factor: LoadStableCoeff 1.2 with
			' LoadSeismicCombinationCoeff 0.5 gives 0.6.
			StableLoadProperty.Coefficient1 = CurrentRow("LoadStableCoeff")
			StableLoadProperty.Coefficient2 = CurrentRow("LoadStableCoeff")
			StableLoadProperty.Coefficient3 = CurrentRow("LoadStableCoeff") * CurrentRow("LoadSeismicCombinationCoeff")
			StableLoadCombination.LoadPropertyList.Add(StableLoadProperty)
		Next
		' Only rows with ID below 4 and a nonzero StableCombination are taken, and
		' StableCombination becomes the combination's BackOrFront value.
		For Each CurrentRow In mydataset.Tables("DesignLoadCombinationList").Select("ID<4 and StableCombination<>0")
			Dim CombinationParamterItem As New EsTLCombinationParamter
			CombinationParamterItem.BackOrFront = CurrentRow("StableCombination")
			CombinationParamterItem.CombinationID = CurrentRow("CombinationID")
			' Each combination row holds up to ten load slots, LoadID1 through LoadID10, and a
			' zero marks an empty slot that is skipped.
			For i = 1 To 10
				DesignLoadID = CurrentRow("LoadID" & i)
				If DesignLoadID <> 0 Then
					CombinationParamterItem.LoadList.Add(DesignLoadID)
					' An ID strictly between 10 and 30 also pulls in the load twenty above it, so
					' ID 15 adds loads 15 and 35, while IDs 10 and 30 add only themselves.
					If DesignLoadID < 30 And DesignLoadID > 10 Then
						CombinationParamterItem.LoadList.Add(DesignLoadID + 20)
					End If
				End If
			Next
			' IDs 1, 2 and 3 each set both the CombinationType and which of the three lists
			' receives the combination.
			If CurrentRow("ID") = 1 Then
				CombinationParamterItem.CombinationType = 1
				StableLoadCombination.Combination1.Add(CombinationParamterItem)
			End If
			If CurrentRow("ID") = 2 Then
				CombinationParamterItem.CombinationType = 2
				StableLoadCombination.Combination2.Add(CombinationParamterItem)
			End If
			If CurrentRow("ID") = 3 Then
				CombinationParamterItem.CombinationType = 3
				StableLoadCombination.Combination3.Add(CombinationParamterItem)
			End If
		Next
		WallStableParameter.StableParameter.WithBottomFrictionForce = mydataset.Tables("WallAnalyseParameter").Rows(0)("WithBottomFrictionForce")
		' The wall's front and back overturn abscissas become the solver's two bottom reference
		' points.
		WallStableParameter.WallBottomx1 = Wall.FrontOverTurnX0
		WallStableParameter.WallBottomx2 = Wall.BackOverTurnX0
		WallStableParameter.Fak = mydataset.Tables("BucketParameter").Rows(0)("fak")
		WallStableParameter.ReComputeOverTurnPoint = True
		Dim FrontOverturnResultList As New List(Of EsTLWallStableResult)
		Dim BackOverturnResultList As New List(Of EsTLWallStableResult)
		Dim FrontSlideResultList As New List(Of EsTLWallStableResult)
		Dim BackSlideResultList As New List(Of EsTLWallStableResult)
		' The four lists start empty and are filled by the solver, then stored under area key 1.
		EsTLWallSolver.CheckWallStableWithPile(WallStableParameter, Wall, LoadResult, StableLoadCombination, FrontOverturnResultList, BackOverturnResultList, FrontSlideResultList, BackSlideResultList)


		FrontOverturnStableResult.Add(1, FrontOverturnResultList)
		BackOverturnStableResult.Add(1, BackOverturnResultList)
		FrontSlideStableResult.Add(1, FrontSlideResultList)
		BackSlideStableResult.Add(1, BackSlideResultList)
		' WriteResult clears and rewrites both tables, so constructing another instance replaces
		' earlier stability rows rather than adding to them.
		WriteResult()
	End Sub


	''' <summary>
	''' Overturning results, front then back, go into OvertureStableResult, and sliding results into
	''' SlideStableResult. Each row is labelled front or back by its FrontOrBack text, carries the
	''' dictionary key as AreaID and has its numbers rounded to two decimals.
	''' </summary>
	Sub WriteResult()
		Dim OvertureStableResultTable As DataTable = mydataset.Tables("OvertureStableResult")
		Dim SlideStableResultTable As DataTable = mydataset.Tables("SlideStableResult")
		OvertureStableResultTable.Clear()
		SlideStableResultTable.Clear()
		Dim i As Integer
		Dim nn As Integer

		For i = 1 To FrontOverturnStableResult.Count
			For Each item In FrontOverturnStableResult.Item(i)
				With OvertureStableResultTable.Rows.Add
					.Item("FrontOrBack") = "向前倾覆"
					.Item("CombinationID") = item.CombinationID
					.Item("AreaID") = i
					.Item("x0") = Math.Round(item.Overturnx0, 2)
					.Item("Mr") = Math.Round(item.StableForce, 2)
					.Item("Mo") = Math.Round(item.OverTurnForce, 2)
					.Item("ResistanceCoeff") = Math.Round(item.StableCoefficient, 2)
					' IsoK comes straight from the solver's IsStable flag, not from comparing
					' ResistanceCoeff here.
					.Item("IsoK") = item.IsStable
				End With
			Next
		Next
		For nn = 1 To BackOverturnStableResult.Count
			For Each item In BackOverturnStableResult.Item(nn)
				With OvertureStableResultTable.Rows.Add
					.Item("FrontOrBack") = "向后倾覆"
					.Item("CombinationID") = item.CombinationID
					.Item("AreaID") = nn
					.Item("x0") = Math.Round(item.Overturnx0, 2)
					.Item("Mr") = Math.Round(item.StableForce, 2)
					.Item("Mo") = Math.Round(item.OverTurnForce, 2)
					.Item("ResistanceCoeff") = Math.Round(item.StableCoefficient, 2)
					.Item("IsoK") = item.IsStable
				End With
			Next
		Next
		' Sliding rows reuse the overturning result fields: StableForce is written as the
		' resisting force Fr and OverTurnForce as the sliding force Fs, and no x0 column is
		' filled.
		For i = 1 To FrontSlideStableResult.Count
			For Each item In FrontSlideStableResult.Item(i)
				With SlideStableResultTable.Rows.Add
					.Item("FrontOrBack") = "向前滑动"
					.Item("CombinationID") = item.CombinationID
					.Item("AreaID") = i
					.Item("Fr") = Math.Round(item.StableForce, 2)
					.Item("Fs") = Math.Round(item.OverTurnForce, 2)
					.Item("ResistanceCoeff") = Math.Round(item.StableCoefficient, 2)
					.Item("IsoK") = item.IsStable
				End With
			Next
		Next
		For nn = 1 To BackSlideStableResult.Count
			For Each item In BackSlideStableResult.Item(nn)
				With SlideStableResultTable.Rows.Add
					.Item("FrontOrBack") = "向后滑动"
					.Item("CombinationID") = item.CombinationID
					.Item("AreaID") = nn
					.Item("Fr") = Math.Round(item.StableForce, 2)
					.Item("Fs") = Math.Round(item.OverTurnForce, 2)
					.Item("ResistanceCoeff") = Math.Round(item.StableCoefficient, 2)
					.Item("IsoK") = item.IsStable
				End With
			Next
		Next
	End Sub

End Class
