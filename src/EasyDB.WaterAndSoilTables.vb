Imports EasyFiniteElement
Imports EasyFiniteElement.Esmath
Imports EasyFiniteElement.EasyStructure
Imports EasyFiniteElement.EasyNumberMethod

Partial Public Class EasyDB

    ''' <summary>
    ''' 建立水位表
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub CreateWaterTable()
        ' StructureKit must be assigned before this runs. Each table goes into the DataSet from
        ' GetData, and adding a second table with the same name throws DuplicateNameException, so
        ' this method can run only once per DataSet.
        Dim data As DataSet = StructureKit.GetData
        ' WaterLevel is filled completely before it joins the DataSet at the end of the method.
        ' This is unlike SoilParameter, which joins first. Both orders give the same result,
        ' because the rows belong to the DataTable object itself.
        Dim dt_ As DataTable = New DataTable("WaterLevel")
        Dim ColumnCollection As DataColumnCollection = dt_.Columns
        ColumnCollection.Add("Name", Type.GetType("System.String"))
        ColumnCollection.Add("ID", Type.GetType("System.Int32"))
        ColumnCollection.Add("CheckWater", Type.GetType("System.Boolean"))
        ColumnCollection.Add("CheckWave", Type.GetType("System.Boolean"))
        ColumnCollection.Add("CheckWaterHead", Type.GetType("System.Boolean"))
        ' None of the WaterLevel columns has a DefaultValue. The loop below therefore assigns all
        ' eleven columns on each row, and any column it skipped would read as DBNull.
        ColumnCollection.Add("BottomWaterHead", Type.GetType("System.Double"))
        ColumnCollection.Add("WaterLevel", Type.GetType("System.Double"))
        ColumnCollection.Add("WaterHead", Type.GetType("System.Double"))
        ColumnCollection.Add("WaveH", Type.GetType("System.Double"))
        ColumnCollection.Add("WaveL", Type.GetType("System.Double"))
        ColumnCollection.Add("WaveT", Type.GetType("System.Double"))
        Dim index As Integer
        ' waterName must hold at least as many names as the loop's upper bound of 4. A shorter
        ' array would throw IndexOutOfRangeException at waterName(index - 1).
        Dim waterName() As String = {"极端高水位", "设计高水位", "设计低水位", "极端低水位"}
        ' ID runs 1 to 4 while waterName and Rows are zero-based, hence index - 1.
        For index = 1 To 4
            ' Rows.Add() with no arguments appends an empty row and returns it. The Item
            ' assignments that follow write straight into that stored row, so nothing else is
            ' needed to commit them.
            Dim nrow As DataRow = dt_.Rows.Add()
            nrow.Item("Name") = waterName(index - 1)
            nrow.Item("ID") = index
            ' On every row, CheckWater and CheckWave start False and CheckWaterHead starts True.
            ' Only the two design levels are switched on after the loop, and they keep
            ' CheckWaterHead True as well.
            nrow.Item("CheckWater") = False
            nrow.Item("CheckWave") = False
            nrow.Item("CheckWaterHead") = True '默认是水头作用
            nrow.Item("WaterLevel") = 0
            nrow.Item("WaterHead") = 0
            nrow.Item("BottomWaterHead") = 0
            nrow.Item("WaveH") = 0
            nrow.Item("WaveL") = 0
            nrow.Item("WaveT") = 0
        Next
        ' Rows(1) and Rows(2) are zero-based positions, so they are 设计高水位 and 设计低水位 (ID 2 and 3).
        ' Reordering waterName changes which levels get these values. The other two rows stay
        ' unchecked with every value 0.
        dt_.Rows(1).Item("CheckWater") = True
        dt_.Rows(1).Item("CheckWave") = True
        dt_.Rows(1).Item("WaterHead") = 0
        ' Both design rows share WaveH 3, WaveL 60 and WaveT 6, and differ only in WaterLevel. It
        ' is 4 here on the high level and 3 on the low level below.
        dt_.Rows(1).Item("WaterLevel") = 4
        dt_.Rows(1).Item("WaveH") = 3
        dt_.Rows(1).Item("WaveL") = 60
        dt_.Rows(1).Item("WaveT") = 6

        dt_.Rows(2).Item("CheckWater") = True
        dt_.Rows(2).Item("CheckWave") = True
        dt_.Rows(2).Item("WaterHead") = 0
        dt_.Rows(2).Item("WaterLevel") = 3
        dt_.Rows(2).Item("WaveH") = 3
        dt_.Rows(2).Item("WaveL") = 60
        dt_.Rows(2).Item("WaveT") = 6
        ' WaterLevel is also the name of a column inside this table. Table and column names live
        ' in separate collections, so this does not clash.
        data.Tables.Add(dt_)
    End Sub

    ''' <summary>
    ''' 建立土参数表
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub CreateSoilTable()
        ' The same rule holds here: every table name added below must not already exist in the
        ' DataSet, so this method runs once per DataSet.
        Dim data As DataSet = StructureKit.GetData
        ' No PrimaryKey or Unique constraint is set on ID. The table therefore accepts duplicate
        ' IDs, and any lookup by ID relies on the rows below keeping the values 0 to 8 distinct.
        Dim dt_ As DataTable = New DataTable("SoilParameter")
        Dim ColumnCollection As DataColumnCollection = dt_.Columns
        ColumnCollection.Add("ID", Type.GetType("System.Int32"))
        ColumnCollection.Add("Name", Type.GetType("System.String"))
        ColumnCollection.Add("OverWaterWeight", Type.GetType("System.Double"))
        ColumnCollection.Add("UnderWaterWeight", Type.GetType("System.Double"))
        ColumnCollection.Add("OverWaterPhi", Type.GetType("System.Double"))
        ColumnCollection.Add("OverWaterC", Type.GetType("System.Double"))
        ColumnCollection.Add("UnderWaterPhi", Type.GetType("System.Double"))
        ColumnCollection.Add("UnderWaterC", Type.GetType("System.Double"))
        ColumnCollection.Add("SideResistance", Type.GetType("System.Double"))
        ColumnCollection.Add("EndResistance", Type.GetType("System.Double"))
        ColumnCollection.Add("M", Type.GetType("System.Double"))
        ' Name has no DefaultValue. Each row below assigns Name explicitly, so no row is left with
        ' a DBNull name.
        ColumnCollection.Add("Fak", Type.GetType("System.Double"))
        ColumnCollection.Add("Es", Type.GetType("System.Double"))


        ' Rows.Add() fills each column from its DefaultValue, so the defaults must be set before
        ' any row is added. Rows with ID 0 to 4 never set Fak and get 0 this way. Every row below
        ' sets ID, so the ID default of 1 applies only to a row that leaves ID unset.
        dt_.Columns("ID").DefaultValue = 1
        ' Every row below overwrites these weights, angles, cohesions, resistances, M and Es. The
        ' defaults only show up in a row that leaves a column unassigned, such as Fak in rows with
        ' ID 0 to 4.
        dt_.Columns("OverWaterWeight").DefaultValue = 18
        dt_.Columns("UnderWaterWeight").DefaultValue = 18
        dt_.Columns("OverWaterPhi").DefaultValue = 20
        dt_.Columns("OverWaterC").DefaultValue = 0
        dt_.Columns("UnderWaterPhi").DefaultValue = 20
        dt_.Columns("UnderWaterC").DefaultValue = 0
        dt_.Columns("Es").DefaultValue = 2
        dt_.Columns("SideResistance").DefaultValue = 0
        dt_.Columns("EndResistance").DefaultValue = 0
        dt_.Columns("M").DefaultValue = 5000
        dt_.Columns("Fak").DefaultValue = 0

        ' The table is in the DataSet before any row exists. Rows added afterwards are still
        ' visible through StructureKit.GetData, because the DataSet holds this same DataTable
        ' instance.
        data.Tables.Add(dt_)
        Dim nrow As DataRow = dt_.Rows.Add()

        ' Row ID 0, 无, has every parameter at 0, and Fak takes the default 0. FillSoilID 0 in
        ' FillSoil matches this ID.
        nrow.Item("ID") = 0
        nrow.Item("Name") = "无"
        nrow.Item("OverWaterWeight") = 0
        nrow.Item("UnderWaterWeight") = 0
        nrow.Item("OverWaterPhi") = 0
        nrow.Item("OverWaterC") = 0
        nrow.Item("UnderWaterPhi") = 0
        nrow.Item("UnderWaterC") = 0
        nrow.Item("SideResistance") = 0
        nrow.Item("EndResistance") = 0
        nrow.Item("M") = 0
        nrow.Item("Es") = 0

        Dim nrow1 As DataRow = dt_.Rows.Add()

        ' Rows ID 1 to 3 set SideResistance, EndResistance, M and Es to 0. That overrides the
        ' defaults of M 5000 and Es 2, so only rows ID 5 to 8 carry non-zero M and Es.
        nrow1.Item("ID") = 1
        nrow1.Item("Name") = "块石"
        nrow1.Item("OverWaterWeight") = 17
        nrow1.Item("UnderWaterWeight") = 21
        nrow1.Item("OverWaterPhi") = 45
        nrow1.Item("OverWaterC") = 0
        nrow1.Item("UnderWaterPhi") = 45
        nrow1.Item("UnderWaterC") = 0
        nrow1.Item("SideResistance") = 0
        nrow1.Item("EndResistance") = 0
        nrow1.Item("M") = 0
        nrow1.Item("Es") = 0

        Dim nrow2 As DataRow = dt_.Rows.Add()

        nrow2.Item("ID") = 2
        nrow2.Item("Name") = "碎石"
        nrow2.Item("OverWaterWeight") = 17
        nrow2.Item("UnderWaterWeight") = 21
        nrow2.Item("OverWaterPhi") = 38
        nrow2.Item("OverWaterC") = 0
        nrow2.Item("UnderWaterPhi") = 38
        nrow2.Item("UnderWaterC") = 0
        nrow2.Item("SideResistance") = 0
        nrow2.Item("EndResistance") = 0
        nrow2.Item("M") = 0
        nrow2.Item("Es") = 0

        Dim nrow3 As DataRow = dt_.Rows.Add()

        nrow3.Item("ID") = 3
        nrow3.Item("Name") = "回填土"
        nrow3.Item("OverWaterWeight") = 17
        nrow3.Item("UnderWaterWeight") = 18
        nrow3.Item("OverWaterPhi") = 25
        nrow3.Item("OverWaterC") = 0
        nrow3.Item("UnderWaterPhi") = 25
        nrow3.Item("UnderWaterC") = 0
        nrow3.Item("SideResistance") = 0
        nrow3.Item("EndResistance") = 0
        nrow3.Item("M") = 0
        nrow3.Item("Es") = 0


        ' The order of the Name and ID assignments does not matter. Rows are appended in ID order
        ' 0 to 8, so a row's position equals its ID here, but only while no row is inserted,
        ' removed or sorted.
        Dim nrow41 As DataRow = dt_.Rows.Add()
        nrow41.Item("Name") = "挡土墙"
        nrow41.Item("ID") = 4
        nrow41.Item("OverWaterWeight") = 25
        nrow41.Item("UnderWaterWeight") = 25
        nrow41.Item("OverWaterPhi") = 45
        nrow41.Item("OverWaterC") = 1000
        nrow41.Item("UnderWaterPhi") = 45
        nrow41.Item("UnderWaterC") = 1000
        nrow41.Item("SideResistance") = 0
        nrow41.Item("EndResistance") = 0
        nrow41.Item("M") = 0
        nrow41.Item("Es") = 0

        ' The variable suffixes do not follow the IDs: nrow4 holds ID 5 and nrow5 holds ID 6. Go
        ' by the ID column, not the variable name.
        Dim nrow4 As DataRow = dt_.Rows.Add()
        nrow4.Item("Name") = "淤泥"
        nrow4.Item("ID") = 5
        nrow4.Item("OverWaterWeight") = 18
        nrow4.Item("UnderWaterWeight") = 18
        nrow4.Item("OverWaterPhi") = 10
        nrow4.Item("OverWaterC") = 5
        nrow4.Item("UnderWaterPhi") = 10
        nrow4.Item("UnderWaterC") = 5
        nrow4.Item("SideResistance") = 15
        ' For this row, EndResistance is 1500. Rows ID 6 to 8 use 500, and all four rows with ID 5
        ' to 8 share SideResistance 15, M 5000, fak 150 and Es 2.
        nrow4.Item("EndResistance") = 1500
        nrow4.Item("M") = 5000
        ' The column was added as "Fak". DataColumnCollection falls back to a case-insensitive
        ' match when no exact name exists, so "fak" sets Fak. A second column differing from Fak
        ' only in case would make this lookup ambiguous and throw.
        nrow4.Item("fak") = 150
        nrow4.Item("Es") = 2

        Dim nrow5 As DataRow = dt_.Rows.Add()
        nrow5.Item("Name") = "淤泥质黏土"
        nrow5.Item("ID") = 6
        nrow5.Item("OverWaterWeight") = 18
        nrow5.Item("UnderWaterWeight") = 18
        nrow5.Item("OverWaterPhi") = 10
        nrow5.Item("OverWaterC") = 15
        nrow5.Item("UnderWaterPhi") = 10
        nrow5.Item("UnderWaterC") = 15
        nrow5.Item("SideResistance") = 15
        nrow5.Item("EndResistance") = 500
        nrow5.Item("M") = 5000
        nrow5.Item("fak") = 150
        nrow5.Item("Es") = 2

        Dim nrow6 As DataRow = dt_.Rows.Add()
        nrow6.Item("Name") = "黏土"
        nrow6.Item("ID") = 7
        nrow6.Item("OverWaterWeight") = 18
        nrow6.Item("UnderWaterWeight") = 18
        nrow6.Item("OverWaterPhi") = 10
        nrow6.Item("OverWaterC") = 25
        nrow6.Item("UnderWaterPhi") = 10
        nrow6.Item("UnderWaterC") = 25
        nrow6.Item("SideResistance") = 15
        nrow6.Item("EndResistance") = 500
        nrow6.Item("M") = 5000
        nrow6.Item("fak") = 150
        nrow6.Item("Es") = 2

        ' ID 8 is the last SoilParameter row. Its name, like those of IDs 5 to 7, also appears as
        ' a layer name in the SoilLayerParameter Layers strings below.
        Dim nrow62 As DataRow = dt_.Rows.Add()
        nrow62.Item("Name") = "砂砾"
        nrow62.Item("ID") = 8
        nrow62.Item("OverWaterWeight") = 18
        nrow62.Item("UnderWaterWeight") = 18
        nrow62.Item("OverWaterPhi") = 25
        nrow62.Item("OverWaterC") = 0
        nrow62.Item("UnderWaterPhi") = 25
        nrow62.Item("UnderWaterC") = 0
        nrow62.Item("SideResistance") = 15
        nrow62.Item("EndResistance") = 500
        nrow62.Item("M") = 5000
        nrow62.Item("fak") = 150
        nrow62.Item("Es") = 2


        ' Creates TempSoilParameter1 to TempSoilParameter5 with only ID and Name columns and no
        ' rows. Each is added to data before dt_ is reassigned, so all five stay in the DataSet.
        For index = 1 To 5
            ' The name is built by concatenation, so index 3 gives TempSoilParameter3. Because
            ' each name includes the index, the five Tables.Add calls do not collide with each
            ' other.
            dt_ = New DataTable("TempSoilParameter" & index)
            Dim ColumnsCollection As DataColumnCollection = dt_.Columns
            ColumnsCollection.Add("ID", Type.GetType("System.Int32"))
            ColumnsCollection.Add("Name", Type.GetType("System.String"))

            data.Tables.Add(dt_)
        Next
        ' SoilEP stores pressure and ratio pairs per soil ID. Like SoilParameter, it has no key
        ' constraint, so several rows may share an ID and are told apart by Index.
        dt_ = New DataTable("SoilEP")
        Dim columnCollection1 As DataColumnCollection = dt_.Columns
        columnCollection1.Add("ID", Type.GetType("System.Int32"))
        columnCollection1.Add("Index", Type.GetType("System.Int32"))
        columnCollection1.Add("P", Type.GetType("System.Double"))
        columnCollection1.Add("E", Type.GetType("System.Double"))

        dt_.Columns("ID").DefaultValue = 1
        dt_.Columns("Index").DefaultValue = 1
        ' The same case-insensitive lookup applies here, so "p" and "e" here and "e" below refer
        ' to the P and E columns.
        dt_.Columns("p").DefaultValue = 0
        dt_.Columns("e").DefaultValue = 0

        ' SoilEP joins the DataSet after its defaults are set and before its rows are added. Each
        ' Rows.Add() below therefore starts from ID 1, Index 1, P 0 and E 0 before the explicit
        ' values replace them.
        data.Tables.Add(dt_)

        Dim new_row As DataRow

        ' These five points form one curve for soil ID 5 (淤泥), ordered by Index. P rises 0, 50,
        ' 100, 200, 500 while e falls 1, 0.8, 0.7, 0.6, 0.5; for example, from P 100 to 200, e
        ' drops by 0.1.
        new_row = dt_.Rows.Add()
        new_row.Item("ID") = 5
        new_row.Item("Index") = 1
        new_row.Item("P") = 0
        new_row.Item("e") = 1

        new_row = dt_.Rows.Add()
        new_row.Item("ID") = 5
        new_row.Item("Index") = 2
        new_row.Item("P") = 50
        new_row.Item("e") = 0.8

        new_row = dt_.Rows.Add()
        new_row.Item("ID") = 5
        new_row.Item("Index") = 3
        new_row.Item("P") = 100
        new_row.Item("e") = 0.7

        new_row = dt_.Rows.Add()
        new_row.Item("ID") = 5
        new_row.Item("Index") = 4
        new_row.Item("P") = 200
        new_row.Item("e") = 0.6

        new_row = dt_.Rows.Add()
        new_row.Item("ID") = 5
        new_row.Item("Index") = 5
        new_row.Item("P") = 500
        new_row.Item("e") = 0.5

        ' UnderWallSoilLayer relates a SoilParameter ID to a depth level through SoilID, Index and
        ' DownLevel, plus five coefficients.
        dt_ = New DataTable("UnderWallSoilLayer")
        Dim uwcollection As DataColumnCollection = dt_.Columns
        uwcollection.Add("SoilID", Type.GetType("System.Int32"))
        uwcollection.Add("Index", Type.GetType("System.Int32"))
        uwcollection.Add("DownLevel", Type.GetType("System.Double"))

        uwcollection.Add("PullCoeffcient", Type.GetType("System.Double"))
        uwcollection.Add("SideIncreaseCoeffcient", Type.GetType("System.Double"))
        uwcollection.Add("EndIncreaseCoeffcient", Type.GetType("System.Double"))
        uwcollection.Add("SideSizeCoeffcient", Type.GetType("System.Double"))
        uwcollection.Add("EndSizeCoeffcient", Type.GetType("System.Double"))

        ' A row that sets only SoilID, Index and DownLevel takes these coefficient defaults, as
        ' the row below does: PullCoeffcient 0.6 and the other four 1.
        dt_.Columns("SoilID").DefaultValue = 1
        dt_.Columns("Index").DefaultValue = 1
        dt_.Columns("DownLevel").DefaultValue = 0
        dt_.Columns("PullCoeffcient").DefaultValue = 0.6

        dt_.Columns("SideIncreaseCoeffcient").DefaultValue = 1
        dt_.Columns("EndIncreaseCoeffcient").DefaultValue = 1
        dt_.Columns("SideSizeCoeffcient").DefaultValue = 1
        dt_.Columns("EndSizeCoeffcient").DefaultValue = 1

        ' The defaults are in place before the only row is added. That is what lets the row below
        ' set three fields and still have all eight columns filled.
        data.Tables.Add(dt_)

        ' nrow41 is reused here. The 挡土墙 row it held earlier is already in SoilParameter and is
        ' not changed. The new row links soil ID 5 (淤泥) with DownLevel -20.
        nrow41 = dt_.Rows.Add()
        nrow41.Item("SoilID") = 5
        nrow41.Item("Index") = 1
        nrow41.Item("DownLevel") = -20

        ' FillSoil holds a single row of settings for the fill, front suppression layer, prism,
        ' digging and wall soil. Four of its columns store SoilParameter IDs as Int32.
        dt_ = New DataTable("FillSoil")
        Dim collection As DataColumnCollection = dt_.Columns
        collection.Add("UseGradientGround", Type.GetType("System.Boolean"))
        collection.Add("GroundL1", Type.GetType("System.Double"))
        collection.Add("GroundL2", Type.GetType("System.Double"))
        collection.Add("GroundDh", Type.GetType("System.Double"))
        collection.Add("FillSoilID", Type.GetType("System.Int32"))
        collection.Add("FillSoilUpLevel", Type.GetType("System.Double"))
        collection.Add("UseFrontSuppressionLayer", Type.GetType("System.Boolean"))
        collection.Add("FrontSuppressionLayerL1", Type.GetType("System.Double"))
        collection.Add("FrontSuppressionLayerL2", Type.GetType("System.Double"))
        collection.Add("FrontSuppressionLayerDH", Type.GetType("System.Double"))
        collection.Add("FrontSuppressionLayerSoilID", Type.GetType("System.Int32"))
        collection.Add("UsePrism", Type.GetType("System.Boolean"))
        collection.Add("PrismSoilID", Type.GetType("System.Int32"))
        collection.Add("Prismx", Type.GetType("System.Double"))
        collection.Add("PrismUpLevel", Type.GetType("System.Double"))
        collection.Add("PrismGradient", Type.GetType("System.Double"))
        collection.Add("DigGradient", Type.GetType("System.Double"))
        collection.Add("DigDepth", Type.GetType("System.Double"))
        collection.Add("DigSoilWeight", Type.GetType("System.Double"))
        collection.Add("FrontGradient", Type.GetType("System.Double"))
        collection.Add("FoundationK", Type.GetType("System.Double"))
        collection.Add("WallSoilID", Type.GetType("System.Int32"))

        ' FillSoil has no column defaults, so every field is assigned below; any field left
        ' unassigned would stay DBNull.
        Dim nrow9 As DataRow
        nrow9 = dt_.Rows.Add()

        nrow9.Item("UseGradientGround") = False
        ' Soil IDs in this row refer to SoilParameter IDs: 0 is 无, 1 is 块石 and 4 (WallSoilID
        ' below) is 挡土墙.
        nrow9.Item("FillSoilID") = 0
        nrow9.Item("GroundL1") = 0
        nrow9.Item("GroundL2") = 0
        nrow9.Item("GroundDh") = 0
        ' FillSoilUpLevel is -6, the same value as DownLevel in SoilExcavateParameter further
        ' down.
        nrow9.Item("FillSoilUpLevel") = -6
        nrow9.Item("UseFrontSuppressionLayer") = False
        nrow9.Item("FrontSuppressionLayerSoilID") = 1
        ' With these values, FrontSuppressionLayerL2 minus FrontSuppressionLayerL1 is 6.5 - 5 =
        ' 1.5. That equals FrontSuppressionLayerDH.
        nrow9.Item("FrontSuppressionLayerL1") = 5
        nrow9.Item("FrontSuppressionLayerL2") = 6.5
        nrow9.Item("FrontSuppressionLayerDH") = 1.5

        ' UsePrism and UseFrontSuppressionLayer are both False, yet their soil ID, position and
        ' level fields are filled. Turning a flag on therefore starts from these values instead of
        ' DBNull.
        nrow9.Item("UsePrism") = False
        nrow9.Item("PrismSoilID") = 1
        nrow9.Item("Prismx") = 6
        nrow9.Item("PrismUpLevel") = 4
        nrow9.Item("PrismGradient") = 1

        nrow9.Item("DigGradient") = 2
        nrow9.Item("DigDepth") = 0
        nrow9.Item("DigSoilWeight") = 18
        nrow9.Item("FrontGradient") = 0
        nrow9.Item("FoundationK") = 5000
        nrow9.Item("WallSoilID") = 4
        ' FillSoil joins the DataSet only after its single row is complete. The reverse order
        ' would produce the same table.
        data.Tables.Add(dt_)

        ' WallBackPoint, WallBackLine and WallBackSoil start with columns only and no rows.
        dt_ = New DataTable("WallBackPoint")
        ' WallBackPoint keys its points by Index with x and y. WallBackLine stores segments as x1,
        ' y1 to x2, y2, with the Boolean IsWallBack flagging each segment.
        Dim collection1 As DataColumnCollection = dt_.Columns
        collection1.Add("Index", Type.GetType("System.Int32"))
        collection1.Add("x", Type.GetType("System.Double"))
        collection1.Add("y", Type.GetType("System.Double"))
        data.Tables.Add(dt_)

        dt_ = New DataTable("WallBackLine")
        Dim collection2 As DataColumnCollection = dt_.Columns
        collection2.Add("Index", Type.GetType("System.Int32"))
        collection2.Add("x1", Type.GetType("System.Double"))
        collection2.Add("y1", Type.GetType("System.Double"))
        collection2.Add("x2", Type.GetType("System.Double"))
        collection2.Add("y2", Type.GetType("System.Double"))
        collection2.Add("IsWallBack", Type.GetType("System.Boolean"))
        data.Tables.Add(dt_)

        ' WallBackSoil holds four x and four y values per Index, plus a RegionID. RegionID is the
        ' same column name used by the Region and Regions tables built with the wall tables.
        dt_ = New DataTable("WallBackSoil")
        Dim collection3 As DataColumnCollection = dt_.Columns
        collection3.Add("Index", Type.GetType("System.Int32"))
        collection3.Add("x1", Type.GetType("System.Double"))
        collection3.Add("x2", Type.GetType("System.Double"))
        collection3.Add("x3", Type.GetType("System.Double"))
        collection3.Add("x4", Type.GetType("System.Double"))
        collection3.Add("y1", Type.GetType("System.Double"))
        collection3.Add("y2", Type.GetType("System.Double"))
        collection3.Add("y3", Type.GetType("System.Double"))
        collection3.Add("y4", Type.GetType("System.Double"))

        collection3.Add("RegionID", Type.GetType("System.Int32"))
        data.Tables.Add(dt_)

        ' SoilComputerPar, SoilDEMParameter and SoilExcavateParameter each hold a single row of
        ' settings with no column defaults.
        dt_ = New DataTable("SoilComputerPar")
        Dim collection5 As DataColumnCollection = dt_.Columns
        ' BearingCapacityType is an Int32 code, and this single row selects 1. Fd,
        ' AllowableSettlement and Ms are Doubles with no defaults, so each is assigned explicitly.
        collection5.Add("BearingCapacityType", Type.GetType("System.Int32"))
        collection5.Add("Fd", Type.GetType("System.Double"))
        collection5.Add("AllowableSettlement", Type.GetType("System.Double"))
        collection5.Add("Ms", Type.GetType("System.Double"))
        Dim key_row As DataRow = dt_.Rows.Add()
        key_row.Item("BearingCapacityType") = 1
        key_row.Item("Fd") = 300
        key_row.Item("AllowableSettlement") = 20
        key_row.Item("Ms") = 0.7
        ' This Add goes through StructureKit.GetData directly rather than the local data variable.
        StructureKit.GetData.Tables.Add(dt_)

        dt_ = New DataTable("SoilLayerParameter")
        Dim collection4 As DataColumnCollection = dt_.Columns
        ' Here ID is typed Double, while the other ID columns in these tables are Int32. The
        ' integer IDs from datas are stored as Double values, for example 1.0.
        collection4.Add("ID", Type.GetType("System.Double"))
        collection4.Add("x", Type.GetType("System.Double"))
        collection4.Add("y", Type.GetType("System.Double"))
        collection4.Add("Layers", Type.GetType("System.String"))

        ' Each row holds ID, x, y and a Layers string of "name,elevation" pairs joined by ";". The
        ' names match Name values in SoilParameter. In every row the four layers come in the same
        ' order, each elevation below the one before it. IDs 1-22, 23-44 and 45-66 form three
        ' sequences of 22 points.
        Dim datas(,) As Object = {
    {1, 5, 15, "淤泥,-4.09;淤泥质黏土,-14.41;黏土,-26.24;砂砾,-36.55"}, {2, 15.56, 68.89, "淤泥,-6.38;淤泥质黏土,-13.67;黏土,-23.87;砂砾,-34.99"}, {3, 26.11, 122.78, "淤泥,-7.77;淤泥质黏土,-16.25;黏土,-21.35;砂砾,-33.83"}, {4, 36.67, 176.67, "淤泥,-0.27;淤泥质黏土,-13.67;黏土,-25.43;砂砾,-37.48"}, {5, 47.22, 230.56, "淤泥,-8.81;淤泥质黏土,-16.26;黏土,-28.13;砂砾,-32.25"}, {6, 57.78, 284.44, "淤泥,-5.31;淤泥质黏土,-15.92;黏土,-24.58;砂砾,-37.39"}, {7, 68.33, 338.33, "淤泥,-3.6;淤泥质黏土,-17.43;黏土,-24.23;砂砾,-35.11"}, {8, 78.89, 392.22, "淤泥,-1.55;淤泥质黏土,-15.1;黏土,-25.59;砂砾,-37.76"}, {9, 89.44, 446.11, "淤泥,-10.49;淤泥质黏土,-12.13;黏土,-28.07;砂砾,-33.04"}, {10, 100, 500, "淤泥,-7.65;淤泥质黏土,-13.68;黏土,-22.78;砂砾,-30.61"}, {11, 83.33, 546.67, "淤泥,-4.02;淤泥质黏土,-16.24;黏土,-24.93;砂砾,-36.33"}, {12, 66.67, 593.33, "淤泥,-5.03;淤泥质黏土,-13.02;黏土,-24.7;砂砾,-35.08"}, {13, 50, 640, "淤泥,-4.9;淤泥质黏土,-14.22;黏土,-27.83;砂砾,-34.83"}, {14, 25.56, 652.22, "淤泥,-3.75;淤泥质黏土,-12.21;黏土,-24.37;砂砾,-36.31"}, {15, 1.11, 664.44, "淤泥,-5.62;淤泥质黏土,-15.57;黏土,-28.8;砂砾,-34.39"}, {16, -23.33, 676.67, "淤泥,-10.03;淤泥质黏土,-16.67;黏土,-22.26;砂砾,-34.56"}, {17, -47.78, 688.89, "淤泥,-8.68;淤泥质黏土,-16.93;黏土,-25.95;砂砾,-32.76"}, {18, -72.22, 701.11, "淤泥,-5.54;淤泥质黏土,-14.57;黏土,-26.36;砂砾,-37.54"}, {19, -96.67, 713.33, "淤泥,-5.72;淤泥质黏土,-14.34;黏土,-25.34;砂砾,-32.19"}, {20, -121.11, 725.56, "淤泥,-2.65;淤泥质黏土,-14.99;黏土,-28.47;砂砾,-37.5"}, {21, -145.56, 737.78, "淤泥,-9.83;淤泥质黏土,-13.78;黏土,-28.69;砂砾,-34.49"}, {22, -170, 750, "淤泥,-5.65;淤泥质黏土,-16.33;黏土,-23.38;砂砾,-33.47"},
    {23, -4.81, 16.92, "淤泥,-9.49;淤泥质黏土,-12.82;黏土,-28.79;砂砾,-30.66"}, {24, 5.75, 70.81, "淤泥,-8.33;淤泥质黏土,-16.77;黏土,-21.28;砂砾,-30.78"}, {25, 16.3, 124.7, "淤泥,-4.81;淤泥质黏土,-13.69;黏土,-25.48;砂砾,-37.63"}, {26, 26.86, 178.59, "淤泥,-4.01;淤泥质黏土,-17.03;黏土,-23.52;砂砾,-37.72"}, {27, 37.41, 232.48, "淤泥,-6.39;淤泥质黏土,-13.96;黏土,-26.5;砂砾,-36.61"}, {28, 47.97, 286.36, "淤泥,-10.5;淤泥质黏土,-13.51;黏土,-23;砂砾,-37.95"}, {29, 58.52, 340.25, "淤泥,-4.43;淤泥质黏土,-15.22;黏土,-27.6;砂砾,-31.42"}, {30, 69.08, 394.14, "淤泥,-8.89;淤泥质黏土,-13.1;黏土,-24.88;砂砾,-35.79"}, {31, 79.63, 448.03, "淤泥,-4.13;淤泥质黏土,-16.3;黏土,-28.31;砂砾,-30.91"}, {32, 90.19, 501.92, "淤泥,-1.7;淤泥质黏土,-16.14;黏土,-28.87;砂砾,-33.51"}, {33, 73.91, 543.31, "淤泥,-9.98;淤泥质黏土,-16.03;黏土,-21.99;砂砾,-32.08"}, {34, 57.25, 589.97, "淤泥,-0.76;淤泥质黏土,-12.47;黏土,-27.63;砂砾,-36.98"}, {35, 40.58, 636.64, "淤泥,-0.52;淤泥质黏土,-17.16;黏土,-27.08;砂砾,-30.35"}, {36, 21.09, 643.28, "淤泥,-6.36;淤泥质黏土,-13.16;黏土,-22.29;砂砾,-35.4"}, {37, -3.36, 655.5, "淤泥,-6.93;淤泥质黏土,-17.15;黏土,-28.54;砂砾,-30.63"}, {38, -27.8, 667.73, "淤泥,-2.9;淤泥质黏土,-13.48;黏土,-21.99;砂砾,-30.32"}, {39, -52.25, 679.95, "淤泥,-9.7;淤泥质黏土,-12.9;黏土,-24.13;砂砾,-36.98"}, {40, -76.69, 692.17, "淤泥,-0.12;淤泥质黏土,-14.12;黏土,-29.31;砂砾,-32.98"}, {41, -101.14, 704.39, "淤泥,-0.82;淤泥质黏土,-15.52;黏土,-22.49;砂砾,-37.34"}, {42, -125.58, 716.62, "淤泥,-5.3;淤泥质黏土,-16.87;黏土,-27.41;砂砾,-30.64"}, {43, -150.03, 728.84, "淤泥,-9.79;淤泥质黏土,-15.36;黏土,-25.48;砂砾,-30.28"}, {44, -174.47, 741.06, "淤泥,-4.13;淤泥质黏土,-16.79;黏土,-23.36;砂砾,-31.95"},
    {45, 14.81, 13.08, "淤泥,-0.58;淤泥质黏土,-16.31;黏土,-28.61;砂砾,-35.53"}, {46, 25.37, 66.97, "淤泥,-2.38;淤泥质黏土,-12.02;黏土,-27.07;砂砾,-36.95"}, {47, 35.92, 120.86, "淤泥,-9.42;淤泥质黏土,-12.86;黏土,-23.18;砂砾,-32.3"}, {48, 46.48, 174.75, "淤泥,-10.29;淤泥质黏土,-16.36;黏土,-23.12;砂砾,-36.33"}, {49, 57.03, 228.64, "淤泥,-3.94;淤泥质黏土,-16.64;黏土,-28.98;砂砾,-34.07"}, {50, 67.59, 282.52, "淤泥,-4.92;淤泥质黏土,-12.61;黏土,-29.83;砂砾,-30.91"}, {51, 78.14, 336.41, "淤泥,-7.47;淤泥质黏土,-12.97;黏土,-25.54;砂砾,-36.39"}, {52, 88.7, 390.3, "淤泥,-5.19;淤泥质黏土,-16.9;黏土,-25.95;砂砾,-32.54"}, {53, 99.25, 444.19, "淤泥,-8.52;淤泥质黏土,-13.55;黏土,-28.8;砂砾,-36.87"}, {54, 109.81, 498.08, "淤泥,-8.53;淤泥质黏土,-14.77;黏土,-22.25;砂砾,-31.21"}, {55, 92.75, 550.03, "淤泥,-2.35;淤泥质黏土,-12.41;黏土,-25.41;砂砾,-34.97"}, {56, 76.09, 596.69, "淤泥,-1.13;淤泥质黏土,-12.17;黏土,-24.61;砂砾,-34.41"}, {57, 59.42, 643.36, "淤泥,-3.11;淤泥质黏土,-13.32;黏土,-26.7;砂砾,-33.39"}, {58, 30.03, 661.16, "淤泥,-2.75;淤泥质黏土,-17.3;黏土,-28.8;砂砾,-36.26"}, {59, 5.58, 673.38, "淤泥,-7.85;淤泥质黏土,-15.05;黏土,-22.11;砂砾,-37.51"}, {60, -18.86, 685.61, "淤泥,-5.83;淤泥质黏土,-15.6;黏土,-24.03;砂砾,-31.28"}, {61, -43.31, 697.83, "淤泥,-7.31;淤泥质黏土,-15.37;黏土,-22.92;砂砾,-37.82"}, {62, -67.75, 710.05, "淤泥,-8.07;淤泥质黏土,-16.94;黏土,-24.5;砂砾,-31.58"}, {63, -92.2, 722.27, "淤泥,-4.92;淤泥质黏土,-16.71;黏土,-26.46;砂砾,-36.01"}, {64, -116.64, 734.5, "淤泥,-7.46;淤泥质黏土,-12.08;黏土,-27.76;砂砾,-35.75"}, {65, -141.09, 746.72, "淤泥,-9.14;淤泥质黏土,-14.85;黏土,-25.16;砂砾,-37.98"}, {66, -165.53, 758.94, "淤泥,-8.91;淤泥质黏土,-17.51;黏土,-22.24;砂砾,-35.92"}}
        ' datas.Length counts every element of the two-dimensional array. So 66 rows of 4 give
        ' 264, and 264 / 4 - 1 = 65 is the last row index. The divisor must equal the number of
        ' columns per row, or the loop sees the wrong row count.
        For i_ = 0 To datas.Length / 4 - 1
            ' Rows are appended in array order, so row i_ gets ID i_ + 1. For example, i_ = 0
            ' gives ID 1, x 5 and y 15.
            Dim nrow7 As DataRow = dt_.Rows.Add()
            ' The elements of datas are Object. Each assignment is converted to the column type on
            ' the way in: Double for ID, x and y, and String for Layers.
            nrow7.Item("ID") = datas(i_, 0)
            nrow7.Item("x") = datas(i_, 1)
            nrow7.Item("y") = datas(i_, 2)
            ' The Layers text is stored exactly as written, with no splitting or checking. Any
            ' layer string edited in datas must keep the "name,elevation;" pattern by hand.
            nrow7.Item("Layers") = datas(i_, 3)
        Next
        data.Tables.Add(dt_)

        ' SoilDEMParameter holds one row: rx and ry of 10, mesh steps MeshDLx 5 and MeshDLy 8, and
        ' RegionWidth 100. It has no column defaults.
        dt_ = New DataTable("SoilDEMParameter")
        Dim collection6 As DataColumnCollection = dt_.Columns
        collection6.Add("rx", Type.GetType("System.Double"))
        collection6.Add("ry", Type.GetType("System.Double"))
        collection6.Add("MeshDLx", Type.GetType("System.Double"))
        collection6.Add("MeshDLy", Type.GetType("System.Double"))
        collection6.Add("RegionWidth", Type.GetType("System.Double"))

        Dim new_row1 As DataRow = dt_.Rows.Add()
        new_row1.Item("rx") = 10
        new_row1.Item("ry") = 10
        new_row1.Item("MeshDLx") = 5
        new_row1.Item("MeshDLy") = 8
        new_row1.Item("RegionWidth") = 100

        data.Tables.Add(dt_)

        dt_ = New DataTable("SoilExcavateParameter")
        Dim collection7 As DataColumnCollection = dt_.Columns
        collection7.Add("SlopeGradient1", Type.GetType("System.Double"))
        collection7.Add("SlopeGradient2", Type.GetType("System.Double"))
        collection7.Add("DownWidth", Type.GetType("System.Double"))
        collection7.Add("DownLevel", Type.GetType("System.Double"))
        collection7.Add("IsExcavate", Type.GetType("System.Boolean"))
        ' SoilExcavateParameter has one row whose slope, width and level values are filled while
        ' IsExcavate is False. Switching excavation on starts from SlopeGradient1 and
        ' SlopeGradient2 of 5, DownWidth 50 and DownLevel -6.
        Dim new_row2 As DataRow = dt_.Rows.Add()
        new_row2.Item("SlopeGradient1") = 5
        new_row2.Item("SlopeGradient2") = 5
        new_row2.Item("DownWidth") = 50
        new_row2.Item("DownLevel") = -6
        new_row2.Item("IsExcavate") = False
        data.Tables.Add(dt_)

        ' GroundSurfacePoints is created with x, y and z columns and no rows. It is the last table
        ' this method adds, so it must not already exist in the DataSet.
        dt_ = New DataTable("GroundSurfacePoints")
        Dim collection8 As DataColumnCollection = dt_.Columns
        collection8.Add("x", Type.GetType("System.Double"))
        collection8.Add("y", Type.GetType("System.Double"))
        collection8.Add("z", Type.GetType("System.Double"))
        data.Tables.Add(dt_)



    End Sub


End Class
