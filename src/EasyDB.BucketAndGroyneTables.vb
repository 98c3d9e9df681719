' Builds a fixed set of default parameter tables and sample layout tables for a bucket-and-groyne
' structure, and places each one in the shared table collection reached through
' StructureKit.GetData. The single shared method creates a DataTable with typed columns, fills it
' with literal rows and adds it to that collection. Several numeric type fields, such as
' CohesionBucketType and AisleOrWavesPlateType set to 1, equal the ID of a row in another table,
' but nothing here checks those links. Geometry such as section outlines, plate shapes and bucket
' axes is written as delimited coordinate strings, which this code stores but never parses.
Partial Public Class EasyDB
    ''' <summary>
    ''' 生成常用的表结构
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub CreateBucketGroyneTable()
        '创建圆桶参数表
        Dim table As New System.Data.DataTable("BucketParameter")
        ' This table holds one row of default bucket dimensions, soil settings and drilling
        ' settings, and every column below is assigned on that row. Each of the eight tables in
        ' this method is built, filled and added to StructureKit.GetData.Tables before the next
        ' one starts. An exception part way through therefore leaves the earlier tables already
        ' added.
        With table.Columns
            ' Type.GetType with these fully qualified System names gives the core Int32, Double,
            ' Boolean and String types, so every column is strongly typed and each later
            ' assignment is converted to the column's type rather than stored as given.
            .Add("MaterialID", Type.GetType("System.Int32"))
            .Add("DownBucketFloorLevel", Type.GetType("System.Double"))
            .Add("DownBucketWallH", Type.GetType("System.Double"))
            .Add("DownBucketFloorH1", Type.GetType("System.Double"))
            .Add("DownBucketFloorH2", Type.GetType("System.Double"))
            .Add("DownBucketHeight", Type.GetType("System.Double"))
            .Add("DownBucketL", Type.GetType("System.Double"))
            .Add("DownBucketB", Type.GetType("System.Double"))
            .Add("UPBucketWallH", Type.GetType("System.Double"))
            .Add("UpBucketBottomH1", Type.GetType("System.Double"))
            .Add("UpBucketBottomH2", Type.GetType("System.Double"))
            .Add("UpBucketBottomD", Type.GetType("System.Double"))
            .Add("UPBucketTopD", Type.GetType("System.Double"))
            .Add("UpBucketHeight", Type.GetType("System.Double"))
            .Add("UpBucketH0", Type.GetType("System.Double"))
            .Add("UpBucketH1", Type.GetType("System.Double"))
            .Add("UpBucketToEnhanceDx", Type.GetType("System.Double"))
            .Add("UPBucketConnectionDB", Type.GetType("System.Double"))
            .Add("UPBucketConnectionDL", Type.GetType("System.Double"))
            .Add("UPBucketConnectionDX", Type.GetType("System.Double"))
            .Add("UPBucketFlangeDL", Type.GetType("System.Double"))
            .Add("UPBucketFlangeDh1", Type.GetType("System.Double"))
            .Add("UPBucketFlangeDh2", Type.GetType("System.Double"))
            .Add("UPBucketFlangeDx", Type.GetType("System.Double"))
            .Add("DownDivisionPlateH", Type.GetType("System.Double"))
            .Add("DownDivisionPlateH1", Type.GetType("System.Double"))
            .Add("DownDivisionPlateH2", Type.GetType("System.Double"))
            .Add("DownDivisionPlateB", Type.GetType("System.Double"))
            .Add("DownDivisionPlateB1", Type.GetType("System.Double"))
            .Add("DownDivisionPlateD", Type.GetType("System.Double"))
            .Add("ArcedgeChamferingD1", Type.GetType("System.Double"))
            .Add("ArcedgeChamferingD2", Type.GetType("System.Double"))
            .Add("ArcedgeChamferingAngle1", Type.GetType("System.Double"))
            .Add("ArcedgeChamferingAngle2", Type.GetType("System.Double"))
            .Add("DownBeamH", Type.GetType("System.Double"))
            .Add("DownBeamB", Type.GetType("System.Double"))
            .Add("DownBeamH2", Type.GetType("System.Double"))
            .Add("DownBeamB1", Type.GetType("System.Double"))
            .Add("DownBeamH1", Type.GetType("System.Double"))
            .Add("DownBucketGap", Type.GetType("System.Double"))
            .Add("StomatalD", Type.GetType("System.Double"))
            .Add("Platediameter", Type.GetType("System.Double"))
            .Add("PlateEdgeWidth", Type.GetType("System.Double"))
            .Add("BucketInSoilID", Type.GetType("System.Int32"))
            .Add("BucketDownSoilID", Type.GetType("System.Int32"))
            .Add("CohesionBucketInSoilID", Type.GetType("System.Int32"))
            .Add("RelativeDistance", Type.GetType("System.Double"))
            .Add("HoleDiameter", Type.GetType("System.Double"))
            .Add("IsPileShoe", Type.GetType("System.Boolean"))
            .Add("PileShoeHeight", Type.GetType("System.Double"))
            .Add("PileShoeB", Type.GetType("System.Double"))
            .Add("PileShoeWipeAngleH", Type.GetType("System.Double"))
            .Add("frictionCoeffcient", Type.GetType("System.Double"))
            .Add("ComputerGroyneNumber", Type.GetType("System.String"))
            .Add("ComputerBucketNumber", Type.GetType("System.String"))
            '桶内土参数
            .Add("GroundLoad", Type.GetType("System.Double"))
            .Add("CohesiveCoeffcient", Type.GetType("System.Double"))
            .Add("fak", Type.GetType("System.Double"))
            '钻孔参数
            .Add("DrillingDiameter", Type.GetType("System.Double"))
            .Add("DrillingUpLevel", Type.GetType("System.Double"))
            .Add("DrillingDepth", Type.GetType("System.Double"))
        End With
        ' Rows.Add with no arguments creates a row of default values and adds it to the table at
        ' once, so the assignments below edit a row that is already in the table; any column left
        ' unassigned would keep its default.
        Dim row As System.Data.DataRow = table.Rows.Add()
        row("MaterialID") = 7
        row("DownBucketFloorLevel") = -6
        row("DownBucketWallH") = 0.6
        row("DownBucketFloorH1") = 0.35
        row("DownBucketFloorH2") = 0.25
        row("DownBucketHeight") = 10
        row("DownBucketL") = 36.6
        row("DownBucketB") = 20

        row("UPBucketWallH") = 0.4
        row("UpBucketBottomH1") = 0.5
        row("UpBucketBottomH2") = 0.9
        ' UpBucketBottomD 11.9, UPBucketTopD 8.9, UPBucketWallH 0.4 and UpBucketBottomH2 0.9 are
        ' the same numbers as FloorWide/FloorLong, BucketDiameter, BucketWallThickness and
        ' FloorThick in each CohesionBucket row below; they are separate literals, so changing one
        ' set does not change the other.
        row("UpBucketBottomD") = 11.9
        row("UPBucketTopD") = 8.9
        row("UpBucketHeight") = 14
        row("UpBucketH0") = 11
        row("UpBucketH1") = 3
        row("UpBucketToEnhanceDx") = 0.3

        row("UPBucketConnectionDB") = 0.562
        row("UPBucketConnectionDL") = 1.2
        row("UPBucketConnectionDX") = 0.3

        row("UPBucketFlangeDL") = 0.864
        row("UPBucketFlangeDh1") = 0.562
        row("UPBucketFlangeDh2") = 0.4
        row("UPBucketFlangeDx") = 0.3

        row("DownDivisionPlateH") = 0.3
        row("DownDivisionPlateH1") = 0.3
        row("DownDivisionPlateH2") = 0.6
        row("DownDivisionPlateB") = 0.8
        row("DownDivisionPlateB1") = 0.6
        row("DownDivisionPlateD") = 0.4
        row("ArcedgeChamferingD1") = 0.28
        row("ArcedgeChamferingD2") = 0.36
        row("ArcedgeChamferingAngle1") = 60
        row("ArcedgeChamferingAngle2") = 50
        row("DownBeamH") = 2
        row("DownBeamB") = 1.2
        row("DownBeamH2") = 0.6
        row("DownBeamB1") = 0.3
        row("DownBeamH1") = 0.35
        row("DownBucketGap") = 1
        row("StomatalD") = 0.05
        row("Platediameter") = 0.15
        row("PlateEdgeWidth") = 0.2
        row("BucketInSoilID") = 1
        row("BucketDownSoilID") = 1
        row("CohesionBucketInSoilID") = 1
        row("RelativeDistance") = 2.2
        row("HoleDiameter") = 0.05
        ' IsPileShoe is a Boolean column, so the Integer 1 is converted on assignment and stored
        ' as True; in the same way the Integer 1 given to the two String columns
        ' ComputerGroyneNumber and ComputerBucketNumber is stored as the text "1".
        row("IsPileShoe") = 1
        row("PileShoeHeight") = 1
        row("PileShoeB") = 0.5
        row("PileShoeWipeAngleH") = 0.5
        row("ComputerGroyneNumber") = 1
        row("ComputerBucketNumber") = 1
        '圆桶内土
        row("GroundLoad") = 10
        ' frictionCoeffcient is declared among the bucket columns above but filled here with the
        ' soil values; declaration order and assignment order don't need to match because every
        ' access is by column name.
        row("frictionCoeffcient") = 0.4
        row("CohesiveCoeffcient") = 10
        row("fak") = 200
        '钻孔
        row("DrillingDiameter") = 0.5
        row("DrillingUpLevel") = -5
        row("DrillingDepth") = 60

        ' The table goes into the shared collection under the name BucketParameter; running the
        ' whole method again against the same collection tries to add eight more tables under the
        ' same names.
        StructureKit.GetData.Tables.Add(table)

        '走道板表
        table = New System.Data.DataTable("AisleOrWavesPlate")
        With table.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("Name", Type.GetType("System.String"))
            .Add("UPSlabB", Type.GetType("System.Double"))
            .Add("UPSlabH", Type.GetType("System.Double"))
            .Add("WaveBreakBoardHeight", Type.GetType("System.Double"))
            .Add("WaveBreakBoardB", Type.GetType("System.Double"))
            .Add("UpSlabBlockB", Type.GetType("System.Double"))
            .Add("UpSlabBlockHeight", Type.GetType("System.Double"))
        End With
        ' The two rows carry identical dimensions and differ only in ID and Name; ID 10000 is used
        ' again for a row in CohesionBucket.
        row = table.Rows.Add()
        row("ID") = 1
        row("Name") = "走道板类型1"
        row("UPSlabH") = 0.53
        row("UPSlabB") = 7.45
        row("WaveBreakBoardHeight") = 2.03
        row("WaveBreakBoardB") = 0.3
        row("UpSlabBlockB") = 0.3
        row("UpSlabBlockHeight") = 0.83

        row = table.Rows.Add()
        row("ID") = 10000
        row("Name") = "V型走道板"
        row("UPSlabH") = 0.53
        row("UPSlabB") = 7.45
        row("WaveBreakBoardHeight") = 2.03
        row("WaveBreakBoardB") = 0.3
        row("UpSlabBlockB") = 0.3
        row("UpSlabBlockHeight") = 0.83

        StructureKit.GetData.Tables.Add(table)

        '桶后格体甲板定位系统

        table = New System.Data.DataTable("DownBucketFloorGridSystem")
        With table.Columns
            .Add("Type", Type.GetType("System.Int32"))
            .Add("Direction", Type.GetType("System.Int32"))
            .Add("x", Type.GetType("System.Double")) '原点到桶心的距离
            .Add("SectionNode", Type.GetType("System.String")) '截面节点区域。
        End With
        ' SectionNode is a closed outline of x,y pairs separated by semicolons: eight vertices
        ' rising from (0,0) and (0.3,0) to height 10.6, widening to 0.55 and -0.25 at 10.95 and
        ' ending at 11.55. All nine rows use the same outline and differ only in Type, Direction
        ' and x.
        row = table.Rows.Add()
        row("Type") = 1
        row("Direction") = 1
        ' VB's / operator is floating-point division, so -26 / 8 gives -3.25, the mirror of the
        ' 3.25 in the next row.
        row("x") = -26 / 8
        row("SectionNode") = "0,0;0.3,0;0.3,10.6;0.55,10.95;0.55,11.55;-0.25,11.55;-0.25,10.95;0,10.6"
        row = table.Rows.Add()
        row("Type") = 1
        row("Direction") = 1
        row("x") = 3.25
        row("SectionNode") = "0,0;0.3,0;0.3,10.6;0.55,10.95;0.55,11.55;-0.25,11.55;-0.25,10.95;0,10.6"

        ' The Direction 2 rows place x at -6.6, 0 and 6.6 for Type 1, and at -14.1, -10.1, 10.1
        ' and 14.1 for Type 2, so each set is symmetric about zero.
        row = table.Rows.Add()
        row("Type") = 1
        row("Direction") = 2
        row("x") = 6.6
        row("SectionNode") = "0,0;0.3,0;0.3,10.6;0.55,10.95;0.55,11.55;-0.25,11.55;-0.25,10.95;0,10.6"
        row = table.Rows.Add()
        row("Type") = 1
        row("Direction") = 2
        row("x") = 0
        row("SectionNode") = "0,0;0.3,0;0.3,10.6;0.55,10.95;0.55,11.55;-0.25,11.55;-0.25,10.95;0,10.6"
        row = table.Rows.Add()
        row("Type") = 1
        row("Direction") = 2
        row("x") = -6.6
        row("SectionNode") = "0,0;0.3,0;0.3,10.6;0.55,10.95;0.55,11.55;-0.25,11.55;-0.25,10.95;0,10.6"
        row = table.Rows.Add()
        row("Type") = 2
        row("Direction") = 2
        row("x") = -14.1
        row("SectionNode") = "0,0;0.3,0;0.3,10.6;0.55,10.95;0.55,11.55;-0.25,11.55;-0.25,10.95;0,10.6"
        row = table.Rows.Add()
        row("Type") = 2
        row("Direction") = 2
        row("x") = -10.1
        row("SectionNode") = "0,0;0.3,0;0.3,10.6;0.55,10.95;0.55,11.55;-0.25,11.55;-0.25,10.95;0,10.6"
        row = table.Rows.Add()
        row("Type") = 2
        row("Direction") = 2
        row("x") = 10.1
        row("SectionNode") = "0,0;0.3,0;0.3,10.6;0.55,10.95;0.55,11.55;-0.25,11.55;-0.25,10.95;0,10.6"
        row = table.Rows.Add()
        row("Type") = 2
        row("Direction") = 2
        row("x") = 14.1
        row("SectionNode") = "0,0;0.3,0;0.3,10.6;0.55,10.95;0.55,11.55;-0.25,11.55;-0.25,10.95;0,10.6"


        StructureKit.GetData.Tables.Add(table)

        '落底施工新式预拼接板
        table = New System.Data.DataTable("DownFloorPreBuildPlate")
        ' Only Name and Shape vary between the rows added below; every row gets the same WithHoll
        ' and Property values.
        With table.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("Name", Type.GetType("System.String"))
            .Add("Shape", Type.GetType("System.String"))
            .Add("WithHoll", Type.GetType("System.Boolean"))
            .Add("Property", Type.GetType("System.String")) '不同属性之间用;隔开
        End With
        Dim platedatas(,) As String = _
                {{"DB1", "Arc(-17.08,-3.5,-14.35,-7.26,-15.95,-5.55);Line(-14.35,-7.26,-14.35,-3.5);Line(-14.35,-3.5,-17.08,-3.5)"}, _
                 {"DB2", "Arc(-17.26,3,-17.26,-3,-17.75,0);Line(-17.26,-3,-14.35,-3);Line(-14.35,-3,-14.35,3);Line(-14.35,3,-17.26,3)"}, _
                 {"DB3", "Arc(-14.35,7.26,-17.08,3.5,-15.95,5.55);Line(-17.08,3.5,-14.35,3.5);Line(-14.35,3.5,-14.35,7.26)"}, _
                 {"DB4", "Arc(-13.85,-7.65,-10.35,-9.22,-12.18,-8.62);Line(-10.35,-9.22,-10.35,-3.5);Line(-10.35,-3.5,-13.85,-3.5);Line(-13.85,-3.5,-13.85,-7.65)"}, _
                 {"DB5", "Line(-13.85,-3,-10.35,-3);Line(-10.35,-3,-10.35,3);Line(-10.35,3,-13.85,3);Line(-13.85,3,-13.85,-3)"}, _
                 {"DB6", "Arc(-10.35,9.22,-13.85,7.65,-12.18,8.62);Line(-13.85,7.65,-13.85,3.5);Line(-13.85,3.5,-10.35,3.5);Line(-10.35,3.5,-10.35,9.22)"}, _
                 {"DB7", "Arc(-9.85,-9.32,-8.3,-9.45,-9.08,-9.42);Line(-8.3,-9.45,-6.85,-9.45);Line(-6.85,-9.45,-6.85,-3.5);Line(-6.85,-3.5,-9.85,-3.5);Line(-9.85,-3.5,-9.85,-9.32)"}, _
                 {"DB8", "Line(-9.85,-3,-6.85,-3);Line(-6.85,-3,-6.85,3);Line(-6.85,3,-9.85,3);Line(-9.85,3,-9.85,-3)"}, _
                 {"DB9", "Line(-6.85,9.45,-8.3,9.45);Arc(-8.3,9.45,-9.85,9.32,-9.08,9.42);Line(-9.85,9.32,-9.85,3.5);Line(-9.85,3.5,-6.85,3.5);Line(-6.85,3.5,-6.85,9.45)"}, _
                 {"DB10", "Line(-6.35,-9.45,-0.25,-9.45);Line(-0.25,-9.45,-0.25,-3.5);Line(-0.25,-3.5,-6.35,-3.5);Line(-6.35,-3.5,-6.35,-9.45)"}, _
                 {"DB11", "Line(-6.35,-3,-0.25,-3);Line(-0.25,-3,-0.25,3);Line(-0.25,3,-6.35,3);Line(-6.35,3,-6.35,-3)"}, _
                 {"DB12", "Line(-0.25,9.45,-6.35,9.45);Line(-6.35,9.45,-6.35,3.5);Line(-6.35,3.5,-0.25,3.5);Line(-0.25,3.5,-0.25,9.45)"}, _
                 {"DB13", "Line(0.25,-9.45,6.35,-9.45);Line(6.35,-9.45,6.35,-3.5);Line(6.35,-3.5,0.25,-3.5);Line(0.25,-3.5,0.25,-9.45)"}, _
                 {"DB14", "Line(0.25,-3,6.35,-3);Line(6.35,-3,6.35,3);Line(6.35,3,0.25,3);Line(0.25,3,0.25,-3)"}, _
                 {"DB15", "Line(6.35,9.45,0.25,9.45);Line(0.25,9.45,0.25,3.5);Line(0.25,3.5,6.35,3.5);Line(6.35,3.5,6.35,9.45)"}, _
                 {"DB16", "Line(6.85,-9.45,8.3,-9.45);Arc(8.3,-9.45,9.85,-9.32,9.08,-9.42);Line(9.85,-9.32,9.85,-3.5);Line(9.85,-3.5,6.85,-3.5);Line(6.85,-3.5,6.85,-9.45)"}, _
                 {"DB17", "Line(6.85,-3,9.85,-3);Line(9.85,-3,9.85,3);Line(9.85,3,6.85,3);Line(6.85,3,6.85,-3)"}, _
                 {"DB18", "Arc(9.85,9.32,8.3,9.45,9.08,9.42);Line(8.3,9.45,6.85,9.45);Line(6.85,9.45,6.85,3.5);Line(6.85,3.5,9.85,3.5);Line(9.85,3.5,9.85,9.32)"}, _
                 {"DB19", "Arc(10.35,-9.22,13.85,-7.65,12.18,-8.62);Line(13.85,-7.65,13.85,-3.5);Line(13.85,-3.5,10.35,-3.5);Line(10.35,-3.5,10.35,-9.22)"}, _
                 {"DB20", "Line(10.35,-3,13.85,-3);Line(13.85,-3,13.85,3);Line(13.85,3,10.35,3);Line(10.35,3,10.35,-3)"}, _
                 {"DB21", "Arc(13.85,7.65,10.35,9.22,12.18,8.62);Line(10.35,9.22,10.35,3.5);Line(10.35,3.5,13.85,3.5);Line(13.85,3.5,13.85,7.65)"}, _
                 {"DB22", "Arc(14.35,-7.26,17.08,-3.5,15.95,-5.55);Line(17.08,-3.5,14.35,-3.5);Line(14.35,-3.5,14.35,-7.26)"}, _
                 {"DB23", "Arc(17.26,-3,17.26,3,17.75,0);Line(17.26,3,14.35,3);Line(14.35,3,14.35,-3);Line(14.35,-3,17.26,-3)"}, _
                 {"DB24", "Arc(17.08,3.5,14.35,7.26,15.95,5.55);Line(14.35,7.26,14.35,3.5);Line(14.35,3.5,17.08,3.5)"}}
        ' Each platedatas entry is a name plus a shape made of Line(x1,y1,x2,y2) and Arc segments
        ' separated by semicolons. An Arc lists three points: two ends and one between them. In
        ' DB2 the arc runs from (-17.26,3) to (-17.26,-3) through (-17.75,0). Segments chain end
        ' to start and the last returns to the first point; DB1 closes at (-17.08,-3.5). The
        ' plates mirror about x = 0: DB1 to DB3 lie between x -17.08 and -14.35, and DB22 to DB24
        ' lie between 14.35 and 17.08.
        For i = 1 To 24
            row = table.Rows.Add()
            row("ID") = i
            ' The bound 24 is written out and has to equal the number of entries in platedatas;
            ' the array is zero-based, so ID i reads entry i - 1, giving IDs 1 to 24 for DB1 to
            ' DB24.
            row("Name") = platedatas(i - 1, 0)
            row("Shape") = platedatas(i - 1, 1)
            row("WithHoll") = False
            row("Property") = ""
        Next
        StructureKit.GetData.Tables.Add(table)

        '填缝参数
        table = New System.Data.DataTable("CaulkingParameter")
        ' These columns are Single, so the Double literals below are narrowed on assignment, and
        ' values such as 0.2 and 0.55 are kept only at single precision.
        With table.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("Type", Type.GetType("System.Int32"))
            .Add("h1", Type.GetType("System.Single"))
            .Add("h2", Type.GetType("System.Single"))
            .Add("L1", Type.GetType("System.Single"))
            .Add("L2", Type.GetType("System.Single"))
            .Add("L3", Type.GetType("System.Single"))
            .Add("b0", Type.GetType("System.Single"))
            .Add("b1", Type.GetType("System.Single"))
            .Add("w1", Type.GetType("System.Single"))
            .Add("w2", Type.GetType("System.Single"))
            .Add("k1", Type.GetType("System.Single"))
            .Add("k2", Type.GetType("System.Single"))
        End With
        ' All six rows share every dimension except Type and h1: ID 1 is Type 3 with h1 1.0, IDs 2
        ' to 5 are Type 2 with h1 2.0, and ID 6 is Type 1 with h1 2.0.
        row = table.Rows.Add()
        row("ID") = 1
        row("Type") = 3
        row("h1") = 1.0
        row("h2") = 0.2
        row("L1") = 0.4
        row("L2") = 0.3
        row("L3") = 0.2
        row("b0") = 1.0
        row("b1") = 0.4
        row("w1") = 0.2
        row("w2") = 0.4
        row("k1") = 0.55
        row("k2") = 0.9

        row = table.Rows.Add()
        row("ID") = 2
        row("Type") = 2
        row("h1") = 2.0
        row("h2") = 0.2
        row("L1") = 0.4
        row("L2") = 0.3
        row("L3") = 0.2
        row("b0") = 1.0
        row("b1") = 0.4
        row("w1") = 0.2
        row("w2") = 0.4
        row("k1") = 0.55
        row("k2") = 0.9

        row = table.Rows.Add()
        row("ID") = 3
        row("Type") = 2
        row("h1") = 2.0
        row("h2") = 0.2
        row("L1") = 0.4
        row("L2") = 0.3
        row("L3") = 0.2
        row("b0") = 1.0
        row("b1") = 0.4
        row("w1") = 0.2
        row("w2") = 0.4
        row("k1") = 0.55
        row("k2") = 0.9

        row = table.Rows.Add()
        row("ID") = 4
        row("Type") = 2
        row("h1") = 2.0
        row("h2") = 0.2
        row("L1") = 0.4
        row("L2") = 0.3
        row("L3") = 0.2
        row("b0") = 1.0
        row("b1") = 0.4
        row("w1") = 0.2
        row("w2") = 0.4
        row("k1") = 0.55
        row("k2") = 0.9

        row = table.Rows.Add()
        row("ID") = 5
        row("Type") = 2
        row("h1") = 2.0
        row("h2") = 0.2
        row("L1") = 0.4
        row("L2") = 0.3
        row("L3") = 0.2
        row("b0") = 1.0
        row("b1") = 0.4
        row("w1") = 0.2
        row("w2") = 0.4
        row("k1") = 0.55
        row("k2") = 0.9

        row = table.Rows.Add()
        row("ID") = 6
        row("Type") = 1
        row("h1") = 2.0
        row("h2") = 0.2
        row("L1") = 0.4
        row("L2") = 0.3
        row("L3") = 0.2
        row("b0") = 1.0
        row("b1") = 0.4
        row("w1") = 0.2
        row("w2") = 0.4
        row("k1") = 0.55
        row("k2") = 0.9


        StructureKit.GetData.Tables.Add(table)

        '衔接桶参数表
        table = New System.Data.DataTable("CohesionBucket")
        With table.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("Name", Type.GetType("System.String"))
            .Add("BuckeTcastInSituH", Type.GetType("System.Double")) '桶施工节段预制高度
            .Add("BucketPrefabricatedH", Type.GetType("System.Double")) '桶预制高度.沿筒轴向
            .Add("BucketDiameter", Type.GetType("System.Double")) '桶外径
            .Add("BucketWallThickness", Type.GetType("System.Double")) '桶壁厚
            .Add("ToeWide", Type.GetType("System.Double")) '桶底脚宽
            .Add("FloorWide", Type.GetType("System.Double")) '桶底板宽度
            .Add("FloorLong", Type.GetType("System.Double")) '桶底板长度
            .Add("FloorThick", Type.GetType("System.Double")) '桶底板厚度
            .Add("LackofAngleW1", Type.GetType("System.Double")) 'W1
            .Add("LackofAngleW2", Type.GetType("System.Double")) 'W2
            .Add("LackofAngleB1", Type.GetType("System.Double")) 'B1
            .Add("LackofAngleB2", Type.GetType("System.Double")) 'B2 
            .Add("WipeAngleDX", Type.GetType("System.Double")) '支擦角挑出的距离
        End With

        ' The three rows, with IDs 0, 1 and 10000, carry identical dimensions and differ only in
        ' ID and Name.
        row = table.Rows.Add()
        row("ID") = 0
        row("Name") = "衔接桶1"
        row("BuckeTcastInSituH") = 3 '桶施工节段预制高度
        row("BucketPrefabricatedH") = 10.1 '桶预制高度.沿筒轴向
        row("BucketDiameter") = 8.9 '桶外径
        row("BucketWallThickness") = 0.4 '桶壁厚
        row("ToeWide") = 1.5 '桶底脚宽
        row("FloorWide") = 11.9 '桶底板宽度
        row("FloorLong") = 11.9 '桶底板长度
        row("FloorThick") = 0.9 '桶底板厚度
        row("LackofAngleW1") = 3.0 'W1
        row("LackofAngleW2") = 2.5 'W2
        row("LackofAngleB1") = 3.0 'B1
        row("LackofAngleB2") = 2.5 'B2
        row("WipeAngleDX") = 0.3 '支撑角挑出的距离

        row = table.Rows.Add()
        row("ID") = 1
        row("Name") = "衔接桶2"
        row("BuckeTcastInSituH") = 3 '桶施工节段预制高度
        row("BucketPrefabricatedH") = 10.1 '桶预制高度.沿筒轴向
        row("BucketDiameter") = 8.9 '桶外径
        row("BucketWallThickness") = 0.4 '桶壁厚
        row("ToeWide") = 1.5 '桶底脚宽
        row("FloorWide") = 11.9 '桶底板宽度
        row("FloorLong") = 11.9 '桶底板长度
        row("FloorThick") = 0.9 '桶底板厚度
        row("LackofAngleW1") = 3.0 'W1
        row("LackofAngleW2") = 2.5 'W2
        row("LackofAngleB1") = 3.0 'B1
        row("LackofAngleB2") = 2.5 'B2
        row("WipeAngleDX") = 0.3 '支撑角挑出的距离

        row = table.Rows.Add()
        row("ID") = 10000
        row("Name") = "标准桶"
        row("BuckeTcastInSituH") = 3 '桶施工节段预制高度
        row("BucketPrefabricatedH") = 10.1 '桶预制高度.沿筒轴向
        row("BucketDiameter") = 8.9 '桶外径
        row("BucketWallThickness") = 0.4 '桶壁厚
        row("ToeWide") = 1.5 '桶底脚宽
        row("FloorWide") = 11.9 '桶底板宽度
        row("FloorLong") = 11.9 '桶底板长度
        row("FloorThick") = 0.9 '桶底板厚度
        row("LackofAngleW1") = 3.0 'W1
        row("LackofAngleW2") = 2.5 'W2
        row("LackofAngleB1") = 3.0 'B1
        row("LackofAngleB2") = 2.5 'B2
        row("WipeAngleDX") = 0.3 '支撑角挑出的距离

        StructureKit.GetData.Tables.Add(table)

        '角点坐标表
        table = New System.Data.DataTable("GroyneParameter")
        With table.Columns
            .Add("CornerID", Type.GetType("System.Int32")) '格体组件标识.特征码为: GroyneID + BucketID 
            .Add("GroyneID", Type.GetType("System.Int32"))
            .Add("X", Type.GetType("System.Double"))
            .Add("Y", Type.GetType("System.Double"))
            .Add("BucketType", Type.GetType("System.Int32"))
            .Add("AisleOrWavesPlateType", Type.GetType("System.Int32"))   '走道板类型
            .Add("IsUpBucket", Type.GetType("System.Boolean"))   '是否是上臂桶
            .Add("CohesionBucketType", Type.GetType("System.Int32"))   '衔接桶类型
            .Add("DownLevel", Type.GetType("System.Double"))   '地面线高程
            .Add("Property", Type.GetType("System.String")) '额外属性
        End With

        '坐标和码头一致.原点为码头起点
        row = table.Rows.Add()
        ' Groyne 1 has four corners, CornerID 1 to 4, at (5,15), (100,500), (50,640) and
        ' (-170,750); the BucketArrayResult rows below lie along the straight runs between
        ' consecutive corners. The Boolean IsUpBucket column turns 0 and 1 into False and True, so
        ' corners 2 and 3 are True and the two end corners are False.
        row("GroyneID") = 1
        row("CornerID") = 1
        row("X") = 5
        row("Y") = 15
        row("BucketType") = 1
        row("AisleOrWavesPlateType") = 1
        row("IsUpBucket") = 0
        ' CohesionBucketType 1 and AisleOrWavesPlateType 1 each equal the ID of one row, in
        ' CohesionBucket and in AisleOrWavesPlate respectively.
        row("CohesionBucketType") = 1
        row("Property") = ""

        row("DownLevel") = -10

        '角点2
        row = table.Rows.Add()
        row("GroyneID") = 1
        row("CornerID") = 2
        row("X") = 100
        row("Y") = 500
        row("BucketType") = 1
        row("AisleOrWavesPlateType") = 1
        row("IsUpBucket") = 1
        row("CohesionBucketType") = 1
        row("Property") = ""
        row("DownLevel") = -10
        '角点3
        row = table.Rows.Add()
        row("GroyneID") = 1
        row("CornerID") = 3
        row("X") = 50
        row("Y") = 640
        row("BucketType") = 1
        row("AisleOrWavesPlateType") = 1
        row("IsUpBucket") = 1
        row("CohesionBucketType") = 1
        row("Property") = ""
        row("DownLevel") = -10
        '角点4
        row = table.Rows.Add()
        row("GroyneID") = 1
        row("CornerID") = 4
        row("X") = -170
        row("Y") = 750
        row("BucketType") = 1
        row("AisleOrWavesPlateType") = 1
        row("IsUpBucket") = 0
        row("CohesionBucketType") = 1
        row("Property") = ""
        row("DownLevel") = -10

        StructureKit.GetData.Tables.Add(table)

        '圆桶结果坐标表
        table = New System.Data.DataTable("BucketArrayResult")
        With table.Columns
            .Add("Index", Type.GetType("System.Int32"))
            .Add("GroyneID", Type.GetType("System.Int32"))  '关联码头信息
            .Add("Name", Type.GetType("System.String"))
            .Add("IsUpBucket", Type.GetType("System.Boolean"))   '是否是上臂桶
            .Add("CohesionBucketType", Type.GetType("System.Int32"))   '衔接桶类型
            .Add("AisleOrWavesPlateType", Type.GetType("System.Int32"))   '走道板类型
            .Add("Axis", Type.GetType("System.String"))
            .Add("DownBucketHeight", Type.GetType("System.Double"))   '桶高度
            .Add("SubSection", Type.GetType("System.String")) '桶区域1
            .Add("IsLinkAisleOrWavesPlate", Type.GetType("System.Boolean"))   '是否连接了走道板
            .Add("Property", Type.GetType("System.String")) '额外属性
        End With
        'GroyneID=1 
        Dim results(,) As Object = { _
                           {1, "圆桶1", "7.02,25.31,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶2", "11.06,45.92,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶3", "15.09,66.53,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶4", "19.13,87.14,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶5", "23.17,107.75,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶6", "27.2,128.36,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶7", "31.24,148.97,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶8", "35.28,169.58,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶9", "39.32,190.19,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶10", "43.35,210.8,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶11", "47.39,231.41,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶12", "51.43,252.02,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶13", "55.46,272.63,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶14", "59.5,293.24,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶15", "63.54,313.85,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶16", "67.58,334.46,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶17", "71.61,355.07,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶18", "75.65,375.68,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶19", "79.69,396.29,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶20", "83.72,416.9,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶21", "87.76,437.51,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶22", "91.8,458.12,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶23", "95.83,478.74,100;0.98,-0.19,0;0.19,0.98,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶24", "105.28,500.42,100;1,0.08,0;-0.08,1,0;0,0,1", -16, "5,5", 1, 1}, _
                           {1, "圆桶25", "92.71,520.41,100;0.94,0.34,0;-0.34,0.94,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶26", "85.64,540.19,100;0.94,0.34,0;-0.34,0.94,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶27", "78.58,559.98,100;0.94,0.34,0;-0.34,0.94,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶28", "71.51,579.76,100;0.94,0.34,0;-0.34,0.94,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶29", "64.45,599.54,100;0.94,0.34,0;-0.34,0.94,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶30", "57.38,619.33,100;0.94,0.34,0;-0.34,0.94,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶31", "53.95,643.48,100;0.75,0.66,0;-0.66,0.75,0;0,0,1", -16, "5,5", 1, 1}, _
                           {1, "圆桶32", "30.37,649.82,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶33", "11.58,659.21,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶34", "-7.21,668.6,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶35", "-25.99,678,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶36", "-44.78,687.39,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶37", "-63.57,696.78,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶38", "-82.35,706.18,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶39", "-101.14,715.57,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶40", "-119.93,724.96,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶41", "-138.71,734.36,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}, _
                           {1, "圆桶42", "-157.5,743.75,100;0.45,0.89,0;-0.89,0.45,0;0,0,1", -16, "5,5", 0, 0}}
        ' results.Length counts all 42 × 7 = 294 elements, so dividing by the column count 7 gives
        ' 42 rows and i runs from 0 to 41; if a column is added to the array, this divisor has to
        ' change too. Each array row holds GroyneID, Name, Axis, DownBucketHeight, SubSection,
        ' IsUpBucket and IsLinkAisleOrWavesPlate, in that order, as read below.
        For i = 0 To results.Length / 7 - 1
            Dim resultrow As System.Data.DataRow
            resultrow = table.Rows.Add()
            resultrow("GroyneID") = results(i, 0)
            ' Index is i + 1, so it runs from 1 to 42 and matches the number at the end of each
            ' Name.
            resultrow("Index") = i + 1
            resultrow("Name") = results(i, 1)
            ' Axis is four semicolon-separated triples: a position x,y,100 followed by three
            ' vectors. For bucket 1, (0.98,-0.19,0) and (0.19,0.98,0) are perpendicular, since
            ' 0.98×0.19 − 0.19×0.98 = 0. The second vector points along the run: bucket 1 to
            ' bucket 2 steps by (4.04,20.61), of length √441.09 = 21.0 and direction (0.19,0.98).
            ' That is the same direction as corner 1 (5,15) to corner 2 (100,500).
            resultrow("Axis") = results(i, 2)
            ' Every result row stores -16 here. It is a separate value from the 10 written under
            ' the same column name in BucketParameter.
            resultrow("DownBucketHeight") = results(i, 3)
            resultrow("SubSection") = results(i, 4)
            resultrow("Property") = ""
            ' The Integer 0 or 1 from the array becomes False or True. Buckets 24 and 31, at
            ' (105.28,500.42) and (53.95,643.48), sit next to corners 2 and 3 and are the only
            ' rows with 1 in both IsUpBucket and IsLinkAisleOrWavesPlate.
            resultrow("IsUpBucket") = results(i, 5)
            ' CohesionBucketType and AisleOrWavesPlateType come from constants, not from the
            ' array, so every result row gets type 1.
            resultrow("CohesionBucketType") = 1
            resultrow("AisleOrWavesPlateType") = 1
            resultrow("IsLinkAisleOrWavesPlate") = results(i, 6)
        Next

        ' Neighbours along the other runs are also 21.0 apart; for example, buckets 25 to 26 step
        ' by (-7.07,19.78). The positions and directions are fixed literals, so a different pitch
        ' or corner layout means rewriting every Axis string.
        StructureKit.GetData.Tables.Add(table)
    End Sub
End Class
