' Builds the design-load data kept in the shared StructureKit's DataSet, and redraws all design
' structure shapes. CreateNew makes a fresh StructureKit and runs BuildDesignTable, whose later
' steps call CreateLoads. CreateLoads clears the DesignLoad table and regenerates it from the
' WallCommon and WaterLevel rows, then calls ClearLoads. ClearLoads removes references to load IDs
' that no longer exist from DesignLoadCombinationList, deletes combinations left with no load, and
' renumbers and renames the rest. Option Compare Text makes this file's string comparisons
' case-insensitive.
Option Compare Text

Imports EasyFiniteElement
Imports EasyFiniteElement.EasyStructure
Imports EasyFiniteElement.EasyStructure.Treatment
Imports EasyFiniteElement.EasyStructure.LoadCombination
Imports EasyFiniteElement.EasyStructure.Treatment.CalculationMethod
Imports System.Math


Partial Public Class EasyDB
    Public Const PI As Double = Math.PI

    ''' <summary>
    ''' Shared across the class. CreateNew replaces it, and CreateLoads and ClearLoads reach the
    ''' DataSet through its GetData, so it must be assigned before either of them runs.
    ''' </summary>
    Public Shared StructureKit As EasyStructureKit

    Public Shared ShowForms As Dictionary(Of String, Form)

    Public Shared IsWindowsOk As Boolean = False
    ''' <summary>
    ''' Display scale relative to 96 DPI. It stays 1 until GetMonitorSizeScale runs for the first
    ''' time.
    ''' </summary>
    Public Shared MonitorScale As Double = 1

#Region "统一刷新所有图形"

    ''' <summary>
    ''' Computes the wall area, passes its parameters into a redraw of every design structure, and
    ''' only then refreshes MonitorScale.
    ''' </summary>
    Public Shared Sub RedrawAllShape()
        Dim Redraw As New DrawStructure
        Dim Wall As New WallArea
        ' The wall area is computed before GetWallParamter is read for the redraw on the next
        ' line.
        Wall.GetWallArea()
        Redraw.RedrawAllDesignStructure(Wall.GetWallParamter)
        ' MonitorScale is refreshed after the redraw, so any use of it during the redraw above
        ' sees the value left by the previous call.
        GetMonitorSizeScale()
    End Sub

    Private Shared Sub GetMonitorSizeScale()
        Dim currnetGraphic As Graphics
        ' A window handle of IntPtr.Zero gives a Graphics for the whole screen, so DpiX is the
        ' desktop's horizontal DPI.
        currnetGraphic = Graphics.FromHwnd(IntPtr.Zero)

        ' 1.041666/100 is about 1/96, so the result is close to DpiX/96. For example, 96 DPI gives
        ' 1, 120 DPI gives 24×1.041666/100+1 ≈ 1.25, and 144 DPI gives about 1.5.
        MonitorScale = (currnetGraphic.DpiX - 96) * 1.041666 / 100 + 1
        ' The screen Graphics holds a device context, so it is released as soon as the DPI has
        ' been read.
        currnetGraphic.Dispose()
    End Sub

#End Region


    ''' <summary>
    ''' Regenerates DesignLoad from scratch in this order: two fixed rows, a group of rows for each
    ''' checked water level, then fixed seismic-direction, construction-stage and extraction rows.
    ''' It ends with ClearLoads, which reconciles the combination list with the new IDs.
    ''' </summary>
    Public Shared Sub CreateLoads()
        Dim tbDataSet As System.Data.DataSet = StructureKit.GetData

        Dim tb_Wall As DataRow
        Dim tb As DataRow

        ' These prefixes are indexed by water-level id minus 1. Water-level ids must therefore lie
        ' between 1 and 4, or the lookup throws IndexOutOfRangeException.
        Dim daoshengString() As String = {"极端高水位", "设计高水位", "设计低水水位", "极端低水水位"}

        ' Every existing DesignLoad row is dropped, so each call rebuilds the whole table. Any
        ' combination that points at an ID not recreated below is later blanked by ClearLoads.
        tbDataSet.Tables("DesignLoad").Clear()

        '无荷载
        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        ' ID 0 is the "none" entry. ClearLoads treats a LoadID of 0 as an empty slot.
        tb.Item("id") = 0
        tb.Item("name") = "无"
        tb.Item("LoadType") = LoadTypeEnum.Dead
        tb.Item("IsStructureSolveLoad") = True

        '地面均载
        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        ' ID 101 is below the ID<200 bound of the copy query further down. If its LoadType matches
        ' that query, it is copied once for each checked water level.
        tb.Item("id") = 101
        tb.Item("name") = "地面均载"
        tb.Item("LoadType") = LoadTypeEnum.GroundLoad
        tb.Item("IsStructureSolveLoad") = False

        '工况荷载
        tb_Wall = tbDataSet.Tables("WallCommon").Rows(0)

        Dim Seismic As Boolean
        ' Only row 0 of WallCommon is read. Its WithSeismic flag decides, for every water level,
        ' whether the seismic soil-pressure rows and seismic ground-load copies are added.
        Seismic = tb_Wall.Item("WithSeismic")

        ' tb_Wall is reused as the loop variable, so from here on it holds a WaterLevel row, not
        ' the WallCommon row.
        For Each tb_Wall In tbDataSet.Tables("WaterLevel").Rows

            ' A water level without CheckWater gets no rows at all, including no ground-load
            ' copies.
            If tb_Wall.Item("CheckWater") Then

                tb = tbDataSet.Tables("DesignLoad").Rows.Add
                ' Each water level's rows take fixed offsets from its id: +0 self-weight, +10/+15
                ' active, +20/+24 seismic active, +30/+35 passive, +40/+44 seismic passive,
                ' +60/+70 wave. With ids 1 to 4 these groups never overlap; for example, id 3
                ' gives 3, 13, 18, 23, 27, 33, 38, 43, 47, 63 and 73.
                tb.Item("id") = tb_Wall.Item("id")
                tb.Item("Step") = 4
                tb.Item("WaterLevel") = tb_Wall.Item("id")
                tb.Item("LoadType") = LoadTypeEnum.Dead
                tb.Item("IsDeadLoad") = True
                tb.Item("IsSeismicLoad") = ForAndBack.NONE
                tb.Item("LoadSeismicCombinationCoeff") = 1
                tb.Item("LoadCoeff") = 1.2
                tb.Item("LoadStableCoeff") = 1.0
                tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "自重"

                tb = tbDataSet.Tables("DesignLoad").Rows.Add
                tb.Item("id") = tb_Wall.Item("id") + 10
                tb.Item("Step") = 4
                tb.Item("WaterLevel") = tb_Wall.Item("id")
                tb.Item("LoadType") = LoadTypeEnum.ActiveSoilPressure
                tb.Item("IsDeadLoad") = True
                tb.Item("IsSeismicLoad") = ForAndBack.Back
                tb.Item("LoadSeismicCombinationCoeff") = 1
                tb.Item("LoadCoeff") = 1.35
                tb.Item("LoadStableCoeff") = 1.35
                tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "主动土压力(右边)"

                tb = tbDataSet.Tables("DesignLoad").Rows.Add
                tb.Item("id") = tb_Wall.Item("id") + 15
                tb.Item("Step") = 4
                tb.Item("WaterLevel") = tb_Wall.Item("id")
                tb.Item("LoadType") = LoadTypeEnum.ActiveSoilPressure
                tb.Item("IsDeadLoad") = True
                tb.Item("IsSeismicLoad") = ForAndBack.Back
                tb.Item("LoadSeismicCombinationCoeff") = 1
                tb.Item("LoadCoeff") = 1.35
                tb.Item("LoadStableCoeff") = 1.35
                tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "主动土压力(左边)"

                If Seismic Then
                    tb = tbDataSet.Tables("DesignLoad").Rows.Add
                    tb.Item("id") = tb_Wall.Item("id") + 20
                    tb.Item("Step") = 4
                    tb.Item("WaterLevel") = tb_Wall.Item("id")
                    tb.Item("LoadType") = LoadTypeEnum.ActiveSoilPressure
                    tb.Item("IsDeadLoad") = True
                    tb.Item("IsSeismicLoad") = ForAndBack.Forword
                    tb.Item("LoadSeismicCombinationCoeff") = 1
                    tb.Item("LoadCoeff") = 1.35
                    tb.Item("LoadStableCoeff") = 1.35
                    tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "地震主动土压力(右边)"

                    tb = tbDataSet.Tables("DesignLoad").Rows.Add
                    tb.Item("id") = tb_Wall.Item("id") + 24
                    tb.Item("Step") = 4
                    tb.Item("WaterLevel") = tb_Wall.Item("id")
                    tb.Item("LoadType") = LoadTypeEnum.ActiveSoilPressure
                    tb.Item("IsDeadLoad") = True
                    tb.Item("IsSeismicLoad") = ForAndBack.Forword
                    tb.Item("LoadSeismicCombinationCoeff") = 1
                    tb.Item("LoadCoeff") = 1.35
                    tb.Item("LoadStableCoeff") = 1.35
                    tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "地震主动土压力(左边)"
                End If
                '被动土压力
                tb = tbDataSet.Tables("DesignLoad").Rows.Add
                tb.Item("id") = tb_Wall.Item("id") + 30
                tb.Item("Step") = 4
                tb.Item("WaterLevel") = tb_Wall.Item("id")
                tb.Item("LoadType") = LoadTypeEnum.PassiveSoilPressure
                tb.Item("IsDeadLoad") = True
                tb.Item("IsSeismicLoad") = ForAndBack.Back
                tb.Item("LoadSeismicCombinationCoeff") = 1
                tb.Item("LoadCoeff") = 1.35
                tb.Item("LoadStableCoeff") = 1.35
                tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "被动土压力(左边)"
                ' The passive rows and their seismic versions set IsStructureSolveLoad to False.
                ' The self-weight, active and wave rows leave that column unset.
                tb.Item("IsStructureSolveLoad") = False

                tb = tbDataSet.Tables("DesignLoad").Rows.Add
                tb.Item("id") = tb_Wall.Item("id") + 35
                tb.Item("Step") = 4
                tb.Item("WaterLevel") = tb_Wall.Item("id")
                tb.Item("LoadType") = LoadTypeEnum.PassiveSoilPressure
                tb.Item("IsDeadLoad") = True
                tb.Item("IsSeismicLoad") = ForAndBack.Back
                tb.Item("LoadSeismicCombinationCoeff") = 1
                tb.Item("LoadCoeff") = 1.35
                tb.Item("LoadStableCoeff") = 1.35
                tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "被动土压力(右边)"
                tb.Item("IsStructureSolveLoad") = False

                If Seismic Then
                    tb = tbDataSet.Tables("DesignLoad").Rows.Add
                    tb.Item("id") = tb_Wall.Item("id") + 40
                    tb.Item("Step") = 4
                    tb.Item("WaterLevel") = tb_Wall.Item("id")
                    tb.Item("LoadType") = LoadTypeEnum.PassiveSoilPressure
                    tb.Item("IsDeadLoad") = True
                    tb.Item("IsSeismicLoad") = ForAndBack.Forword
                    tb.Item("LoadSeismicCombinationCoeff") = 1
                    tb.Item("LoadCoeff") = 1.35
                    tb.Item("LoadStableCoeff") = 1.35
                    tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "地震被动土压力(左边)"
                    tb.Item("IsStructureSolveLoad") = False


                    tb = tbDataSet.Tables("DesignLoad").Rows.Add
                    tb.Item("id") = tb_Wall.Item("id") + 44
                    tb.Item("Step") = 4
                    tb.Item("WaterLevel") = tb_Wall.Item("id")
                    tb.Item("LoadType") = LoadTypeEnum.PassiveSoilPressure
                    tb.Item("IsDeadLoad") = True
                    tb.Item("IsSeismicLoad") = ForAndBack.Forword
                    tb.Item("LoadSeismicCombinationCoeff") = 1
                    tb.Item("LoadCoeff") = 1.35
                    tb.Item("LoadStableCoeff") = 1.35
                    tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "地震被动土压力(右边)"
                    tb.Item("IsStructureSolveLoad") = False
                End If

                ' Wave suction and wave pressure rows are added only when the water level has both
                ' CheckWater and CheckWave set.
                If tb_Wall.Item("CheckWave") Then

                    tb = tbDataSet.Tables("DesignLoad").Rows.Add
                    tb.Item("id") = tb_Wall.Item("id") + 60
                    tb.Item("Step") = 4
                    tb.Item("LoadType") = LoadTypeEnum.BackWater
                    tb.Item("IsDeadLoad") = False
                    tb.Item("WaterLevel") = tb_Wall.Item("id")
                    tb.Item("IsSeismicLoad") = ForAndBack.NONE
                    tb.Item("LoadSeismicCombinationCoeff") = 0
                    ' Water-level ids 1 and 4 get a stability coefficient of 1.2 and other ids get
                    ' 1.30. LoadCoeff is 1.5 in both branches.
                    If tb_Wall.Item("id") = 1 Or tb_Wall.Item("id") = 4 Then
                        tb.Item("LoadCoeff") = 1.5
                        tb.Item("LoadStableCoeff") = 1.2
                    Else
                        tb.Item("LoadCoeff") = 1.5
                        tb.Item("LoadStableCoeff") = 1.30
                    End If
                    tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "波浪吸力"



                    tb = tbDataSet.Tables("DesignLoad").Rows.Add
                    tb.Item("id") = tb_Wall.Item("id") + 70
                    tb.Item("Step") = 4
                    tb.Item("WaterLevel") = tb_Wall.Item("id")
                    tb.Item("LoadType") = LoadTypeEnum.BackWater
                    tb.Item("IsDeadLoad") = False
                    tb.Item("IsSeismicLoad") = ForAndBack.NONE
                    tb.Item("LoadSeismicCombinationCoeff") = 0
                    If tb_Wall.Item("id") = 1 Or tb_Wall.Item("id") = 4 Then
                        tb.Item("LoadCoeff") = 1.5
                        tb.Item("LoadStableCoeff") = 1.2
                    Else
                        tb.Item("LoadCoeff") = 1.5
                        tb.Item("LoadStableCoeff") = 1.30
                    End If
                    tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) & "波浪压力"
                End If

                '根据已经输入的荷载 进行复制
                Dim DesignLoadRows() As DataRow = tbDataSet.Tables("DesignLoad").Select("LoadType=8 and ID<200")
                ' Rows whose LoadType column is 8 and whose ID is below 200 are copied for this
                ' water level. A copy of a source ID of 100 or more lands at 200 or above: 101
                ' gives 201, 221, 241 and 261 for water levels 1 to 4. So copies are never picked
                ' up again on later iterations.
                For Each tableLoad As DataRow In DesignLoadRows
                    tb = tbDataSet.Tables("DesignLoad").Rows.Add
                    ' The copy ID steps by 20 for each water level. For example, source 101 at
                    ' water level 2 gives 101+100+20 = 221.
                    tb.Item("id") = tableLoad.Item("id") + 100 + (tb_Wall.Item("ID") - 1) * 20
                    tb.Item("Step") = 4
                    tb.Item("WaterLevel") = tb_Wall.Item("id")
                    tb.Item("LoadType") = LoadTypeEnum.GroundLoad
                    tb.Item("IsDeadLoad") = False
                    tb.Item("IsSeismicLoad") = ForAndBack.Back
                    tb.Item("LoadSeismicCombinationCoeff") = 0.7
                    ' Ground-load copies use 1.25 for water levels 1 and 4 and 1.35 otherwise, in
                    ' both LoadCoeff and LoadStableCoeff.
                    If tb_Wall.Item("id") = 1 Or tb_Wall.Item("id") = 4 Then
                        tb.Item("LoadCoeff") = 1.25
                        tb.Item("LoadStableCoeff") = 1.25
                    Else
                        tb.Item("LoadCoeff") = 1.35
                        tb.Item("LoadStableCoeff") = 1.35
                    End If
                    tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) &
                                        tableLoad.Item("Name")

                    If Seismic Then

                        tb = tbDataSet.Tables("DesignLoad").Rows.Add
                        ' Seismic copies use +400 instead of +100, so source 101 at water level 1
                        ' gives 501 and stays clear of the non-seismic copies.
                        tb.Item("id") = tableLoad.Item("id") + 400 + (tb_Wall.Item("ID") - 1) * 20
                        tb.Item("Step") = 4
                        tb.Item("WaterLevel") = tb_Wall.Item("id")
                        tb.Item("LoadType") = LoadTypeEnum.GroundLoad
                        tb.Item("IsDeadLoad") = False
                        tb.Item("IsSeismicLoad") = ForAndBack.Forword
                        tb.Item("LoadSeismicCombinationCoeff") = 0.7
                        If tb_Wall.Item("id") = 1 Or tb_Wall.Item("id") = 4 Then
                            tb.Item("LoadCoeff") = 1.25
                            tb.Item("LoadStableCoeff") = 1.25
                        Else
                            tb.Item("LoadCoeff") = 1.35
                            tb.Item("LoadStableCoeff") = 1.35
                        End If
                        tb.Item("name") = daoshengString(tb_Wall.Item("id") - 1) &
                                            tableLoad.Item("Name") & "(地震)"
                    End If
                Next
            End If

        Next


        ' IDs 81 to 84 are the four seismic-direction rows, all with WaterLevel 0. They are added
        ' once, whatever the water levels are and whether or not WithSeismic is set.
        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        tb.Item("id") = 81
        tb.Item("Step") = 4
        tb.Item("WaterLevel") = 0
        tb.Item("LoadType") = LoadTypeEnum.BackWaterLine
        tb.Item("IsDeadLoad") = False
        tb.Item("IsSeismicLoad") = ForAndBack.Forword
        tb.Item("LoadCoeff") = 1.0
        tb.Item("LoadStableCoeff") = 1.0
        tb.Item("LoadSeismicCombinationCoeff") = 1.0
        tb.Item("name") = "向左水平地震"
        tb.Item("IsStructureSolveLoad") = False

        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        tb.Item("id") = 82
        tb.Item("Step") = 4
        tb.Item("WaterLevel") = 0
        tb.Item("LoadType") = LoadTypeEnum.BackWaterLine
        tb.Item("IsDeadLoad") = False
        tb.Item("IsSeismicLoad") = ForAndBack.Forword
        tb.Item("LoadCoeff") = 1.0
        tb.Item("LoadStableCoeff") = 1.0
        tb.Item("LoadSeismicCombinationCoeff") = 1.0
        tb.Item("name") = "向右水平地震"
        tb.Item("IsStructureSolveLoad") = False


        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        tb.Item("id") = 83
        tb.Item("Step") = 4
        tb.Item("WaterLevel") = 0
        tb.Item("LoadType") = LoadTypeEnum.BackWaterLine
        tb.Item("IsDeadLoad") = False
        tb.Item("IsSeismicLoad") = ForAndBack.Forword
        tb.Item("LoadCoeff") = 1.0
        tb.Item("LoadStableCoeff") = 1.0
        tb.Item("LoadSeismicCombinationCoeff") = 1.0
        tb.Item("name") = "向上竖向地震"
        tb.Item("IsStructureSolveLoad") = False

        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        tb.Item("id") = 84
        tb.Item("Step") = 4
        tb.Item("WaterLevel") = 0
        tb.Item("LoadType") = LoadTypeEnum.BackWaterLine
        tb.Item("IsDeadLoad") = False
        tb.Item("IsSeismicLoad") = ForAndBack.Forword
        tb.Item("LoadCoeff") = 1.0
        tb.Item("LoadStableCoeff") = 1.0
        tb.Item("LoadSeismicCombinationCoeff") = 1.0
        tb.Item("name") = "向下竖向地震"
        tb.Item("IsStructureSolveLoad") = False


        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        ' IDs 5 and 6 sit just above the highest self-weight ID a water level can produce (4).
        ' They use Step 1 and Step 2, where the water-level rows use Step 4.
        tb.Item("id") = 5
        tb.Item("Step") = 1
        tb.Item("WaterLevel") = 0
        tb.Item("LoadType") = LoadTypeEnum.Dead
        tb.Item("IsDeadLoad") = True
        tb.Item("IsSeismicLoad") = ForAndBack.Forword
        tb.Item("LoadCoeff") = 1.30
        tb.Item("LoadStableCoeff") = 1.0
        tb.Item("LoadSeismicCombinationCoeff") = 1.0
        tb.Item("name") = "预制板自重"


        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        tb.Item("id") = 6
        tb.Item("Step") = 2
        tb.Item("WaterLevel") = 0
        tb.Item("LoadType") = LoadTypeEnum.Dead
        tb.Item("IsDeadLoad") = True
        tb.Item("IsSeismicLoad") = ForAndBack.Forword
        tb.Item("LoadCoeff") = 1.30
        tb.Item("LoadStableCoeff") = 1.0
        tb.Item("LoadSeismicCombinationCoeff") = 1.0
        tb.Item("name") = "施工期结构自重"

        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        tb.Item("id") = 85
        tb.Item("Step") = 2
        tb.Item("WaterLevel") = 0
        tb.Item("LoadType") = LoadTypeEnum.FloatingPressure
        tb.Item("IsDeadLoad") = False
        tb.Item("IsSeismicLoad") = ForAndBack.Forword
        tb.Item("LoadCoeff") = 1.05
        tb.Item("LoadStableCoeff") = 1.0
        tb.Item("LoadSeismicCombinationCoeff") = 1.0
        tb.Item("name") = "浮游压力"

        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        tb.Item("id") = 86
        tb.Item("Step") = 3
        tb.Item("WaterLevel") = 0
        tb.Item("LoadType") = LoadTypeEnum.AverageExtract
        tb.Item("IsDeadLoad") = False
        tb.Item("IsSeismicLoad") = ForAndBack.NONE
        tb.Item("LoadCoeff") = 1.2
        tb.Item("LoadStableCoeff") = 1.0
        tb.Item("LoadSeismicCombinationCoeff") = 1.0
        tb.Item("name") = "均匀抽气"

        tb = tbDataSet.Tables("DesignLoad").Rows.Add
        tb.Item("id") = 87
        tb.Item("Step") = 3
        tb.Item("WaterLevel") = 0
        tb.Item("LoadType") = LoadTypeEnum.AverageExtract
        tb.Item("IsDeadLoad") = False
        tb.Item("IsSeismicLoad") = ForAndBack.NONE
        tb.Item("LoadCoeff") = 1.2
        tb.Item("LoadStableCoeff") = 1.0
        tb.Item("LoadSeismicCombinationCoeff") = 1.0
        tb.Item("name") = "局部抽气"


        ' This must run after every row above exists, because it drops each combination reference
        ' to an ID that is absent from DesignLoad.
        ClearLoads()
    End Sub

    ''' <summary>
    ''' 删除不用的荷载组合
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Shared Sub ClearLoads()
        ' Marks the existing load IDs in a lookup array and blanks each combination slot whose
        ' LoadID is unmarked. It then deletes combinations left with no load, and renumbers and
        ' renames the rest per ID and step.
        Dim tbDataSet As System.Data.DataSet = StructureKit.GetData

        Dim tablelist As New List(Of DataRow)
        ' Indexed directly by load ID, so every DesignLoad ID and every LoadID in the combination
        ' list must be between 0 and 5000. An ID outside that range throws
        ' IndexOutOfRangeException.
        Dim No(5000) As Integer
        Dim tbExist As Boolean
        Dim index As Integer
        ' Load names are looked up by ID in the same way, so IDs used here must not exceed 10000.
        Dim loadname(10000) As String
        For Each row In tbDataSet.Tables("DesignLoad").Rows
            ' A value of 1 marks an ID that exists, and unmarked entries stay 0. ID 0 is also
            ' marked whenever the "none" row is present.
            No(row("ID")) = 1
        Next

        For Each row In tbDataSet.Tables("DesignLoadCombinationList").Rows

            tbExist = False
            ' Each combination has ten slots, LoadID1 to LoadID10, each with matching Coeff and
            ' StableCoeff columns. A slot's three columns are zeroed together.
            For i_load = 1 To 10
                If No(row("LoadID" & i_load)) = 0 Then
                    row("LoadID" & i_load) = 0
                    row("StableCoeff" & i_load) = 0
                    row("Coeff" & i_load) = 0
                End If
                ' This check runs after the blanking above, so a combination whose only loads were
                ' removed counts as empty.
                If row("LoadID" & i_load) <> 0 Then
                    tbExist = True
                End If
            Next

            If tbExist = False Then
                ' Rows are collected here and removed after the loop, because removing from a
                ' DataRowCollection while enumerating it throws.
                tablelist.Add(row)
            End If
        Next
        For Each row As DataRow In tablelist
            tbDataSet.Tables("DesignLoadCombinationList").Rows.Remove(row)
        Next

        For Each row As DataRow In tbDataSet.Tables("DesignLoad").Rows
            loadname(row("ID")) = row("name")
        Next

        ' Only combinations with ID 1 to 5 and step 1 to 4 are renumbered and renamed. Any others
        ' keep their old index and Loadnames.
        For step1 = 1 To 4
            For Id1 = 1 To 5
                index = 0
                ' Rows are sorted by their existing index, so renumbering keeps the previous order
                ' but closes gaps; indexes 2, 5 and 9 become 1, 2 and 3.
                For Each rowss In tbDataSet.Tables("DesignLoadCombinationList").Select("ID=" & Id1 & " and step=" & step1,
                                                                                       "index")
                    index += 1
                    rowss("index") = index

                    ' str1 starts as the "n." prefix. It keeps that value only if every slot is 0,
                    ' and the check below compares against it to spot the first load.
                    Dim str1 As String = rowss("index").ToString & "."
                    For i = 1 To 10

                        If rowss("LoadID" & i) <> 0 Then
                            ' The first load replaces the "n." prefix, and later loads are
                            ' appended with "+". For example, loads 1 and 11 give
                            ' "极端高水位自重+极端高水位主动土压力(右边)".
                            If str1 = rowss("index").ToString & "." Then
                                str1 = loadname(rowss("LoadID" & i))
                            Else
                                str1 = str1 & "+" & loadname(rowss("LoadID" & i))

                            End If
                        End If

                    Next
                    ' The built name is written back, replacing whatever Loadnames held before.
                    rowss("Loadnames") = str1
                Next
            Next
        Next

    End Sub

#Region "创建新工程"

    ''' <summary>
    ''' Starts a new project: creates a fresh StructureKit, sets its backup path, builds all design
    ''' tables, then applies the geometry defaults.
    ''' </summary>
    Public Shared Sub CreateNew()
        ' Under On Error Resume Next, an unhandled error inside BuildDesignTable returns here and
        ' execution continues at the next statement of CreateNew. The remaining table builders are
        ' then skipped, but SetDefaultvalue still runs.
        On Error Resume Next

        StructureKit = New EasyStructureKit

        ' The backup file is temp\temp.db, inside the folder that holds the executing assembly.
        StructureKit.StructureData.BackUpFileName = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location) & "\temp\temp.db"

        BuildDesignTable()

        Call Easy.EasyTool.EsTLGeometry.SetDefaultvalue()


    End Sub

    ''' <summary>
    ''' Order matters. CreateLoads reads WallCommon row 0 and the WaterLevel rows, writes
    ''' DesignLoad, and through ClearLoads reads DesignLoadCombinationList, so it has to come after
    ''' the create calls that set those tables up.
    ''' </summary>
    Shared Sub BuildDesignTable()

        CreateWallCommon()       '根本参数表
        CreateBucketGroyneTable()
        CreateWallTable()

        CreateFoundationBedTable()
        CreatePileTable()

        CreateWaterTable()     ' 水头参数表
        CreateSoilTable()    '  土参数表


        CreateWorkParameterTable()

        CreateLoadTable()
        CreateDesignLoadTable()

        CreateResultTable()        '建立计算结果表
        CreateSubsidiaryTable()
        CreateLoads()
        CreateStatisticsTable()

    End Sub

#End Region

End Class
