' Builds the schemas and seed rows of the in-memory tables for retaining walls, foundation beds,
' piles and small lookup lists, and registers each table in StructureKit.GetData.Tables. Each of
' the four shared methods creates its tables with typed columns and adds at most one default row
' per table. The region, temporary, curve, pile and permit tables are left empty for other code to
' fill. Tables and columns are reached only through string names, so a changed name is not caught
' by the compiler. None of the methods reads another's tables, so they can run in any order.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports EasyFiniteElement.EasyMaterial
Imports EasyFiniteElement.EasyStructure
Partial Public Class EasyDB

    ''' <summary>
    ''' Creates the wall-shape tables, each with one row of default dimensions, followed by five
    ''' empty tables for region geometry and temporary points and lines. Every shaped table follows
    ''' the same steps: declare columns on a fresh DataTable, attach it to
    ''' StructureKit.GetData.Tables, then add one row and assign its cells by column name. TC, DC
    ''' and TR are reused for every table, so each block must reassign all three before use; a
    ''' missing reassignment would write into the previous table's row.
    ''' </summary>
    Private Shared Sub CreateWallTable()
        Dim TC As DataTable
        Dim TR As DataRow
        Dim DC As DataColumnCollection

        ' The B and H columns are dimensions stored as Double, and every seed row in this method
        ' that has a FrictionCoeff column sets it to 0.5.
        TC = New DataTable("BablanceWeightRetainingWall")
        DC = TC.Columns
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("B3", Type.GetType("System.Double"))
        DC.Add("B4", Type.GetType("System.Double"))
        DC.Add("B5", Type.GetType("System.Double"))
        DC.Add("B6", Type.GetType("System.Double"))
        DC.Add("B7", Type.GetType("System.Double"))
        DC.Add("B8", Type.GetType("System.Double"))
        DC.Add("H1", Type.GetType("System.Double"))
        DC.Add("H2", Type.GetType("System.Double"))
        DC.Add("H3", Type.GetType("System.Double"))
        DC.Add("H4", Type.GetType("System.Double"))
        DC.Add("H5", Type.GetType("System.Double"))
        DC.Add("FrictionCoeff", Type.GetType("System.Double"))
        ' The table is attached before its row is filled; the row added next already belongs to
        ' this table, so the later cell assignments still reach the table in the collection.
        StructureKit.GetData.Tables.Add(TC)

        ' Rows.Add with no values creates a row, appends it and returns it. No defaults are set in
        ' this method, so every column starts as DBNull, and any column skipped below stays
        ' DBNull.
        TR = TC.Rows.Add
        TR("B1") = 0.5
        TR("B2") = 0.5
        TR("B3") = 1.0
        TR("B4") = 1.0
        TR("B5") = 3.0
        TR("B6") = 1.0
        TR("B7") = 1.0
        TR("B8") = 5.0
        TR("H1") = 0.5
        TR("H2") = 0.5
        TR("H3") = 3.0
        TR("H4") = 2.5
        TR("H5") = 0.6
        TR("FrictionCoeff") = 0.5

        ' TrapeziformShapeRetainingWall has five widths and two heights; its seed row starts B2 at
        ' 0.0.
        TC = New DataTable("TrapeziformShapeRetainingWall")
        DC = TC.Columns
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("B3", Type.GetType("System.Double"))
        DC.Add("B4", Type.GetType("System.Double"))
        DC.Add("B5", Type.GetType("System.Double"))
        DC.Add("H1", Type.GetType("System.Double"))
        DC.Add("H2", Type.GetType("System.Double"))
        DC.Add("FrictionCoeff", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        TR = TC.Rows.Add
        TR("B1") = 1.0
        TR("B2") = 0.0
        TR("B3") = 2.0
        TR("B4") = 1.0
        TR("B5") = 2.0
        TR("H1") = 1.0
        TR("H2") = 4.0
        TR("FrictionCoeff") = 0.5

        ' LShapeWall has four widths and six heights; its seed row pairs B1 6.0 with H1 5.0.
        TC = New DataTable("LShapeWall")
        DC = TC.Columns
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("B3", Type.GetType("System.Double"))
        DC.Add("B4", Type.GetType("System.Double"))
        DC.Add("H1", Type.GetType("System.Double"))
        DC.Add("H2", Type.GetType("System.Double"))
        DC.Add("H3", Type.GetType("System.Double"))
        DC.Add("H4", Type.GetType("System.Double"))
        DC.Add("H5", Type.GetType("System.Double"))
        DC.Add("H6", Type.GetType("System.Double"))
        DC.Add("FrictionCoeff", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        TR = TC.Rows.Add
        TR("B1") = 6.0
        TR("B2") = 1.0
        TR("B3") = 0.5
        TR("B4") = 0.5
        TR("H1") = 5.0
        TR("H2") = 0.5
        TR("H3") = 1.0
        TR("H4") = 1.5
        TR("H5") = 0.8
        TR("H6") = 0.5
        TR("FrictionCoeff") = 0.5

        ' This table adds Int32 columns: InWallSoilID, seeded to 1, and NGB, seeded to 3. They
        ' hold whole numbers, while the Double columns take the decimal literals.
        TC = New DataTable("CounterfortRetainingWall")
        DC = TC.Columns
        DC.Add("InWallSoilID", Type.GetType("System.Int32"))
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("B3", Type.GetType("System.Double"))
        DC.Add("B4", Type.GetType("System.Double"))
        DC.Add("B5", Type.GetType("System.Double"))
        DC.Add("H1", Type.GetType("System.Double"))
        DC.Add("H2", Type.GetType("System.Double"))
        DC.Add("H3", Type.GetType("System.Double"))
        DC.Add("H4", Type.GetType("System.Double"))
        DC.Add("H5", Type.GetType("System.Double"))
        DC.Add("GBH", Type.GetType("System.Double"))
        DC.Add("GBL", Type.GetType("System.Double"))
        DC.Add("XBL", Type.GetType("System.Double"))
        DC.Add("NGB", Type.GetType("System.Int32"))
        DC.Add("FrictionCoeff", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        TR = TC.Rows.Add
        TR("InWallSoilID") = 1
        TR("B1") = 6.0
        TR("B2") = 1.0
        TR("B3") = 0.5
        TR("B4") = 0.2
        TR("B5") = 2.0
        TR("H1") = 6.0
        TR("H2") = 0.5
        TR("H3") = 1.0
        TR("H4") = 0.5
        TR("H5") = 1.0
        TR("GBH") = 0.3
        TR("GBL") = 4.0
        TR("XBL") = 1.0
        TR("NGB") = 3
        TR("FrictionCoeff") = 0.5

        ' Cells are assigned by name, so writing GBH before CBH and GCBH need not follow the
        ' column order. NGB is 1 in this seed row, against 3 in the counterfort row.
        TC = New DataTable("CaseWall")
        DC = TC.Columns
        DC.Add("InWallSoilID", Type.GetType("System.Int32"))
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("B3", Type.GetType("System.Double"))
        DC.Add("B4", Type.GetType("System.Double"))
        DC.Add("B5", Type.GetType("System.Double"))
        DC.Add("H1", Type.GetType("System.Double"))
        DC.Add("H2", Type.GetType("System.Double"))
        DC.Add("H3", Type.GetType("System.Double"))
        DC.Add("H4", Type.GetType("System.Double"))
        DC.Add("CBH", Type.GetType("System.Double"))
        DC.Add("GBH", Type.GetType("System.Double"))
        DC.Add("GCBH", Type.GetType("System.Double"))
        DC.Add("TJH", Type.GetType("System.Double"))
        DC.Add("GBL", Type.GetType("System.Double"))
        DC.Add("XBL", Type.GetType("System.Double"))
        DC.Add("NGB", Type.GetType("System.Int32"))
        DC.Add("FrictionCoeff", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        TR = TC.Rows.Add
        TR("InWallSoilID") = 1
        TR("B1") = 6.0
        TR("B2") = 1.0
        TR("B3") = 0.3
        TR("B4") = 0.3
        TR("B5") = 1.0
        TR("H1") = 6.0
        TR("H2") = 0.5
        TR("H3") = 0.8
        TR("H4") = 0.5
        TR("GBH") = 0.8
        TR("CBH") = 0.3
        TR("GCBH") = 0.2
        TR("TJH") = 0.2
        TR("GBL") = 4.0
        TR("XBL") = 1.0
        TR("NGB") = 1
        TR("FrictionCoeff") = 0.5

        ' SimpleLShapeWall keeps four widths and two heights, with the same B1 6.0, H1 5.0 and H2
        ' 0.5 as the L-shape seed row.
        TC = New DataTable("SimpleLShapeWall")
        DC = TC.Columns
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("B3", Type.GetType("System.Double"))
        DC.Add("B4", Type.GetType("System.Double"))
        DC.Add("H1", Type.GetType("System.Double"))
        DC.Add("H2", Type.GetType("System.Double"))
        DC.Add("FrictionCoeff", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        TR = TC.Rows.Add
        TR("B1") = 6.0
        TR("B2") = 1.0
        TR("B3") = 0.5
        TR("B4") = 0.2
        TR("H1") = 5.0
        TR("H2") = 0.5
        TR("FrictionCoeff") = 0.5

        ' BreastWall and UnloadingPlane each open with a Boolean With... flag seeded False and an
        ' Int32 Type seeded 1, so their seed rows describe a part that is switched off. Most of
        ' their secondary dimensions start at 0.0.
        TC = New DataTable("BreastWall")
        DC = TC.Columns
        DC.Add("WithBreastWall", Type.GetType("System.Boolean"))
        DC.Add("Type", Type.GetType("System.Int32"))
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("B3", Type.GetType("System.Double"))
        DC.Add("H1", Type.GetType("System.Double"))
        DC.Add("H2", Type.GetType("System.Double"))
        DC.Add("H3", Type.GetType("System.Double"))
        DC.Add("FrictionCoeff", Type.GetType("System.Double"))
        DC.Add("LocalPouring", Type.GetType("System.Boolean"))
        StructureKit.GetData.Tables.Add(TC)

        TR = TC.Rows.Add
        TR("WithBreastWall") = False
        TR("Type") = 1
        TR("B1") = 2.0
        TR("B2") = 0.0
        TR("B3") = 0.0
        TR("H1") = 2.0
        TR("H2") = 0.0
        TR("H3") = 0.0
        TR("LocalPouring") = False
        TR("FrictionCoeff") = 0.5

        TC = New DataTable("UnloadingPlane")
        DC = TC.Columns
        DC.Add("WithUnloadingPlane", Type.GetType("System.Boolean"))
        DC.Add("Type", Type.GetType("System.Int32"))
        DC.Add("B", Type.GetType("System.Double"))
        DC.Add("H", Type.GetType("System.Double"))
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("B3", Type.GetType("System.Double"))
        DC.Add("H1", Type.GetType("System.Double"))
        DC.Add("H2", Type.GetType("System.Double"))
        DC.Add("FrictionCoeff", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        TR = TC.Rows.Add
        TR("WithUnloadingPlane") = False
        TR("Type") = 1
        TR("B") = 5.0
        TR("H") = 1.5
        TR("B1") = 5.0
        TR("B2") = 0.0
        TR("B3") = 0.0
        TR("H1") = 0.0
        TR("H2") = 0.0
        TR("FrictionCoeff") = 0.5

        ' WallTooth has no FrictionCoeff column, and its seed row is all zero or False.
        TC = New DataTable("WallTooth")
        DC = TC.Columns
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("H", Type.GetType("System.Double"))
        DC.Add("WithFrontTooth", Type.GetType("System.Double"))
        DC.Add("WithBackTooth", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        TR = TC.Rows.Add
        TR("B1") = 0
        TR("B2") = 0.0
        TR("H") = 0.0
        TR("WithFrontTooth") = False
        TR("WithBackTooth") = False


        ' The tables from here on get columns but no rows. RegionPoint holds numbered x, y
        ' coordinates. Region rows tie a RegionID and SubRegionID to a PointID at a PointIndex
        ' position.
        TC = New DataTable("RegionPoint")
        DC = TC.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("x", Type.GetType("System.Double"))
        DC.Add("y", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        TC = New DataTable("Region")
        DC = TC.Columns
        DC.Add("RegionID", Type.GetType("System.Int32"))
        DC.Add("SubRegionID", Type.GetType("System.Int32"))
        DC.Add("PointIndex", Type.GetType("System.Int32"))
        DC.Add("PointID", Type.GetType("System.Int32"))
        StructureKit.GetData.Tables.Add(TC)

        ' Regions declares no key or constraint, so duplicate RegionID and SubRegionID pairs are
        ' accepted. Its friction column is spelled frictionCoeffcient, and it must be addressed by
        ' that exact name, not as FrictionCoeff.
        TC = New DataTable("Regions")
        DC = TC.Columns
        DC.Add("RegionID", Type.GetType("System.Int32"))
        DC.Add("SubRegionID", Type.GetType("System.Int32"))
        DC.Add("RegionType", Type.GetType("System.Int32"))
        DC.Add("SoilID", Type.GetType("System.Int32"))
        DC.Add("x0", Type.GetType("System.Double"))
        DC.Add("y0", Type.GetType("System.Double"))
        DC.Add("FillRatio", Type.GetType("System.Double"))
        DC.Add("frictionCoeffcient", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        ' TempPoint repeats RegionPoint's three columns, and TempLine pairs an ID with N1 and N2;
        ' neither table gets rows here.
        TC = New DataTable("TempPoint")
        DC = TC.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("x", Type.GetType("System.Double"))
        DC.Add("y", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

        TC = New DataTable("TempLine")
        DC = TC.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("N1", Type.GetType("System.Double"))
        DC.Add("N2", Type.GetType("System.Double"))
        StructureKit.GetData.Tables.Add(TC)

    End Sub

    ''' <summary>
    ''' Creates the FoundationBed and FrontSuppressionLayer tables, each with one default row whose
    ''' With... flag is False. Here each row is filled before its table is attached to
    ''' StructureKit.GetData.Tables. This gives the same end state as the wall tables, since nothing
    ''' reads the table in between.
    ''' </summary>
    Public Shared Sub CreateFoundationBedTable()
        Dim TC As DataTable
        Dim TR As DataRow
        Dim DC As DataColumnCollection

        TC = New DataTable("FoundationBed")
        DC = TC.Columns
        DC.Add("WithFoundationBed", Type.GetType("System.Boolean"))
        DC.Add("SoilID", Type.GetType("System.Int32"))
        DC.Add("PermitBearing", Type.GetType("System.Double"))
        ' The column name is the literal string StructureKit.GetData. It is not evaluated, so the
        ' cell must be addressed with exactly that text, as in the seed row below.
        DC.Add("StructureKit.GetData", Type.GetType("System.Int32"))
        DC.Add("B", Type.GetType("System.Double"))
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("H1", Type.GetType("System.Double"))
        DC.Add("H2", Type.GetType("System.Double"))
        DC.Add("Gradient1", Type.GetType("System.Double"))
        DC.Add("Gradient2", Type.GetType("System.Double"))
        DC.Add("FrictionCoeff", Type.GetType("System.Double"))
        TR = TC.Rows.Add

        TR("WithFoundationBed") = False
        TR("SoilID") = 1
        ' The integer 600 is stored as 600.0 in the Double PermitBearing column. B starts at 0.0,
        ' while B1, B2, H1, H2 and both Gradient columns start at 1.0.
        TR("PermitBearing") = 600
        TR("StructureKit.GetData") = 1
        TR("B") = 0.0
        TR("B1") = 1.0
        TR("B2") = 1.0
        TR("H1") = 1.0
        TR("H2") = 1.0
        TR("Gradient1") = 1.0
        TR("Gradient2") = 1.0
        TR("FrictionCoeff") = 0.5

        StructureKit.GetData.Tables.Add(TC)

        ' FrontSuppressionLayer has no FrictionCoeff column; its default row sets soil 1 with B1
        ' 5.0, B2 7.0 and H 2.0.
        TC = New DataTable("FrontSuppressionLayer")
        DC = TC.Columns
        DC.Add("WithFrontSuppressionLayer", Type.GetType("System.Boolean"))
        DC.Add("SoilID", Type.GetType("System.Int32"))
        DC.Add("B1", Type.GetType("System.Double"))
        DC.Add("B2", Type.GetType("System.Double"))
        DC.Add("H", Type.GetType("System.Double"))

        TR = TC.Rows.Add

        TR("WithFrontSuppressionLayer") = False
        TR("SoilID") = 1
        TR("B1") = 5.0
        TR("B2") = 7.0
        TR("H") = 2.0
        StructureKit.GetData.Tables.Add(TC)
    End Sub

    ''' <summary>
    ''' Creates PileSection with one seeded section named D600, plus the empty
    ''' PileSectionBearingNMCurve, Pile and PilePermitValue tables. The Pile defaults are set after
    ''' that table is attached. This still takes effect because a DefaultValue is applied whenever a
    ''' new row is created.
    ''' </summary>
    Public Shared Sub CreatePileTable()
        Dim TC As DataTable
        Dim TR As DataRow
        Dim DC As DataColumnCollection

        ' The columns fall into groups: identity and material, section properties, design
        ' coefficients, two numbered sets of force bounds, a permit-curve string, and rebar and
        ' stirrup data.
        TC = New DataTable("PileSection")
        DC = TC.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("Name", Type.GetType("System.String"))
        DC.Add("type", Type.GetType("System.Int32"))
        DC.Add("MaterialID", Type.GetType("System.Int32"))
        DC.Add("Parameter1", Type.GetType("System.Double"))
        DC.Add("Parameter2", Type.GetType("System.Double"))
        DC.Add("PileHeadConnectType", Type.GetType("System.Double"))
        DC.Add("PermitMoment", Type.GetType("System.Double"))
        DC.Add("IsDrillingPile", Type.GetType("System.Double"))
        DC.Add("A", Type.GetType("System.Double"))
        DC.Add("Ix", Type.GetType("System.Double"))
        DC.Add("Iy", Type.GetType("System.Double"))
        DC.Add("Iz", Type.GetType("System.Double"))
        DC.Add("A0", Type.GetType("System.Double"))
        DC.Add("U", Type.GetType("System.Double"))
        DC.Add("W", Type.GetType("System.Double"))
        DC.Add("phipc", Type.GetType("System.Double"))
        DC.Add("phict", Type.GetType("System.Double"))
        DC.Add("gammam", Type.GetType("System.Double"))

        DC.Add("BK", Type.GetType("System.Double"))
        DC.Add("ConnectK", Type.GetType("System.Double"))
        DC.Add("JamCoeff", Type.GetType("System.Double"))
        DC.Add("PermitShearforce", Type.GetType("System.Double"))
        DC.Add("IsPreStressPile", Type.GetType("System.Boolean"))
        DC.Add("NoCrack", Type.GetType("System.Boolean"))
        DC.Add("SectionCheckType", Type.GetType("System.Double"))

        DC.Add("MAXM1", Type.GetType("System.Double"))
        DC.Add("MAXN1", Type.GetType("System.Double"))
        DC.Add("MINN1", Type.GetType("System.Double"))
        DC.Add("MAXS1", Type.GetType("System.Double"))
        DC.Add("MinS1", Type.GetType("System.Double"))

        DC.Add("MAXM2", Type.GetType("System.Double"))
        DC.Add("MAXN2", Type.GetType("System.Double"))
        DC.Add("MINN2", Type.GetType("System.Double"))
        DC.Add("MAXS2", Type.GetType("System.Double"))
        DC.Add("MinS2", Type.GetType("System.Double"))


        DC.Add("SectionPermitCurve", Type.GetType("System.String"))

        DC.Add("C", Type.GetType("System.Int32"))
        DC.Add("MaxW", Type.GetType("System.Double"))
        DC.Add("SteelBarMaterial", Type.GetType("System.Int32"))
        DC.Add("SteelBarShapeType", Type.GetType("System.Int32"))
        DC.Add("SteelBarEs", Type.GetType("System.Double"))
        DC.Add("SteelBarfy", Type.GetType("System.Double"))
        DC.Add("SteelBarDiameter", Type.GetType("System.Double"))
        DC.Add("MinRatioOfReinforcement", Type.GetType("System.Double"))

        DC.Add("StirrupBarMaterial", Type.GetType("System.Int32"))
        DC.Add("StirrupBarFy", Type.GetType("System.Double"))
        DC.Add("StirrupBarDiameter", Type.GetType("System.Double"))

        ' These defaults are set before the seed row is added, so that row starts with them
        ' instead of DBNull. The row then writes gammam and SectionPermitCurve again with the same
        ' values.
        TC.Columns("gammam").DefaultValue = 1.55
        TC.Columns("IsDrillingPile").DefaultValue = False
        TC.Columns("SectionPermitCurve").DefaultValue = ""

        StructureKit.GetData.Tables.Add(TC)
        TR = TC.Rows.Add
        TR("ID") = 1
        TR("Name") = "D600"
        TR("MaterialID") = 7
        TR("type") = 1
        TR("Parameter1") = 1
        TR("Parameter2") = 1
        TR("PileHeadConnectType") = 1
        TR("PermitMoment") = 1
        TR("IsDrillingPile") = 1

        ' A and A0 share 0.7854, and Iy equals Iz at 0.04909, while Ix is twice that value (2 ×
        ' 0.04909 = 0.09818).
        TR("A") = 0.7854
        TR("Ix") = 0.09818
        TR("Iy") = 0.04909
        TR("Iz") = 0.04909
        TR("A0") = 0.7854
        TR("U") = 3.14
        TR("W") = 0.09817
        TR("phipc") = 0.0
        TR("phict") = 0.5
        TR("gammam") = 1.55

        TR("BK") = 1.9
        TR("ConnectK") = 0.1E+5
        TR("JamCoeff") = 1.0
        TR("PermitShearforce") = 0.0
        TR("IsPreStressPile") = 0
        TR("NoCrack") = False
        TR("SectionCheckType") = 1

        ' Each bound set pairs a maximum of 10000 with a minimum of -10000. The default range for
        ' N and S is therefore -10000 to 10000 in both sets, while M has only a maximum.
        TR("MAXM1") = 10000
        TR("MAXN1") = 10000
        TR("MINN1") = -10000
        TR("MAXS1") = 10000
        ' The column was declared as MinS1. ADO.NET falls back to a case-insensitive column match
        ' when no exact name exists, so MINS1 writes to MinS1, and MINS2 likewise reaches MinS2.
        TR("MINS1") = -10000

        TR("MAXM2") = 10000
        TR("MAXN2") = 10000
        TR("MINN2") = -10000
        TR("MAXS2") = 10000
        TR("MINS2") = -10000


        TR("SectionPermitCurve") = ""

        ' C is an Int32 seeded with 50. The steel bar and stirrup groups each pair material 1 with
        ' a yield value (300 and 270) and a diameter (25 and 14).
        TR("C") = 50
        TR("MaxW") = 0.2
        TR("SteelBarMaterial") = 1
        TR("SteelBarShapeType") = 2
        TR("SteelBarEs") = 0.2E+6
        TR("SteelBarfy") = 300
        TR("SteelBarDiameter") = 25
        TR("MinRatioOfReinforcement") = 0.6

        TR("StirrupBarMaterial") = 1
        TR("StirrupBarFy") = 270
        TR("StirrupBarDiameter") = 14

        ' PileSectionBearingNMCurve holds N, M pairs and starts empty.
        TC = New DataTable("PileSectionBearingNMCurve")
        DC = TC.Columns
        DC.Add("N", Type.GetType("System.Double"))
        DC.Add("M", Type.GetType("System.Double"))

        StructureKit.GetData.Tables.Add(TC)

        ' Pile gets no rows here; only its column defaults are set.
        TC = New DataTable("Pile")
        DC = TC.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("x", Type.GetType("System.Double"))
        DC.Add("y", Type.GetType("System.Double"))
        DC.Add("L", Type.GetType("System.Double"))
        DC.Add("C", Type.GetType("System.Double"))
        DC.Add("SupportID", Type.GetType("System.Int32"))
        DC.Add("SectionID", Type.GetType("System.Int32"))
        DC.Add("Sepratation", Type.GetType("System.Int32"))
        DC.Add("n", Type.GetType("System.Double"))
        DC.Add("MultiPileCoeffcientV", Type.GetType("System.Double"))
        DC.Add("MultiPileCoeffcientH", Type.GetType("System.Double"))
        DC.Add("KYL", Type.GetType("System.Double"))
        DC.Add("KLL", Type.GetType("System.Double"))
        DC.Add("EmbedDepth", Type.GetType("System.Double"))


        StructureKit.GetData.Tables.Add(TC)

        ' A row added to Pile with no values gets ID 1, x and y 0, L 15.0, SupportID 3, SectionID
        ' 0, Sepratation 2, n 5 and both MultiPile coefficients 1.0. Every new row defaults to ID
        ' 1 and no unique constraint exists, so callers adding several piles must set distinct IDs
        ' themselves.
        TC.Columns("ID").DefaultValue = 1
        TC.Columns("x").DefaultValue = 0
        TC.Columns("y").DefaultValue = 0
        TC.Columns("L").DefaultValue = 15.0
        TC.Columns("C").DefaultValue = 0.0
        TC.Columns("Sepratation").DefaultValue = 2
        TC.Columns("n").DefaultValue = 5
        TC.Columns("SupportID").DefaultValue = 3
        TC.Columns("SectionID").DefaultValue = 0
        TC.Columns("MultiPileCoeffcientV").DefaultValue = 1.0
        TC.Columns("MultiPileCoeffcientH").DefaultValue = 1.0
        TC.Columns("KYL").DefaultValue = 0.0
        TC.Columns("KLL").DefaultValue = 0.0
        TC.Columns("EmbedDepth").DefaultValue = 0.0
        '添加桩许用组合结果存放空表
        TC = New DataTable("PilePermitValue")
        DC = TC.Columns
        ' PilePermitValue starts empty, with a CombinationType, an ID, bound columns for M, N and
        ' S, and an ISOK flag.
        DC.Add("CombinationType", Type.GetType("System.Int32"))
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("MAX_M", Type.GetType("System.Double"))
        DC.Add("MIN_N", Type.GetType("System.Double"))
        DC.Add("MAX_N", Type.GetType("System.Double"))
        DC.Add("MIN_S", Type.GetType("System.Double"))
        DC.Add("MAX_S", Type.GetType("System.Double"))
        DC.Add("ISOK", Type.GetType("System.Boolean"))
        StructureKit.GetData.Tables.Add(TC)
    End Sub

    ''' <summary>
    ''' Creates the small lookup tables, each with fixed ID and label rows, and attaches each table
    ''' after its rows are added. The labels are Chinese text stored as plain strings.
    ''' </summary>
    Public Shared Sub CreateSubsidiaryTable()
        Dim DC As DataColumnCollection
        Dim DT As DataTable
        Dim TR As DataRow
        Dim i As Integer
        ' YesNo keys its two labels by Int32 ID: 0 for 否 and 1 for 是.
        DT = New DataTable("YesNo")
        DC = DT.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("Type", Type.GetType("System.String"))


        TR = DT.Rows.Add
        TR("ID") = 0
        TR("Type") = "否"

        TR = DT.Rows.Add
        TR("ID") = 1
        TR("Type") = "是"
        StructureKit.GetData.Tables.Add(DT)

        ' The loop runs for i = 1 to 8 inclusive, making eight tables named YesNo1 through YesNo8.
        ' They carry the same two labels, keyed by a Boolean OK column (False for 否, True for 是)
        ' instead of an integer. DT, DC and TR are reassigned on every pass, so each table is
        ' separate from the previous one.
        For i = 1 To 8
            DT = New DataTable("YesNo" & i)
            DC = DT.Columns
            DC.Add("OK", Type.GetType("System.Boolean"))
            DC.Add("Type", Type.GetType("System.String"))
            TR = DT.Rows.Add
            TR("OK") = False
            TR("Type") = "否"

            TR = DT.Rows.Add
            TR("OK") = True
            TR("Type") = "是"
            StructureKit.GetData.Tables.Add(DT)
        Next
        ' BeamType and DirectionType each hold two rows with IDs 1 and 2.
        DT = New DataTable("BeamType")
        DC = DT.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("Type", Type.GetType("System.String"))
        TR = DT.Rows.Add
        TR("ID") = 1
        TR("Type") = "隔板"
        TR = DT.Rows.Add
        TR("ID") = 2
        TR("Type") = "梁"
        StructureKit.GetData.Tables.Add(DT)
        DT = New DataTable("DirectionType")
        DC = DT.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("Type", Type.GetType("System.String"))
        TR = DT.Rows.Add
        TR("ID") = 1
        TR("Type") = "X轴"
        TR = DT.Rows.Add
        TR("ID") = 2
        TR("Type") = "Y轴"
        StructureKit.GetData.Tables.Add(DT)
        ' CaulkingType, BucketType and CohesionBucketType carry the same three rows, IDs 1 to 3,
        ' and use a Name column instead of Type.
        DT = New DataTable("CaulkingType")
        DC = DT.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("Name", Type.GetType("System.String"))
        TR = DT.Rows.Add
        TR("ID") = 1
        TR("Name") = "类型一"
        TR = DT.Rows.Add
        TR("ID") = 2
        TR("Name") = "类型二"
        TR = DT.Rows.Add
        TR("ID") = 3
        TR("Name") = "类型三"
        StructureKit.GetData.Tables.Add(DT)
        DT = New DataTable("BucketType")
        DC = DT.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("Name", Type.GetType("System.String"))
        TR = DT.Rows.Add
        TR("ID") = 1
        TR("Name") = "类型一"
        TR = DT.Rows.Add
        TR("ID") = 2
        TR("Name") = "类型二"
        TR = DT.Rows.Add
        TR("ID") = 3
        TR("Name") = "类型三"
        StructureKit.GetData.Tables.Add(DT)
        DT = New DataTable("CohesionBucketType")
        DC = DT.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("Name", Type.GetType("System.String"))
        TR = DT.Rows.Add
        TR("ID") = 1
        TR("Name") = "类型一"
        TR = DT.Rows.Add
        TR("ID") = 2
        TR("Name") = "类型二"
        TR = DT.Rows.Add
        TR("ID") = 3
        TR("Name") = "类型三"
        StructureKit.GetData.Tables.Add(DT)
        DT = New DataTable("AisleOrWavesPlateType")
        DC = DT.Columns
        DC.Add("ID", Type.GetType("System.Int32"))
        DC.Add("Name", Type.GetType("System.String"))
        TR = DT.Rows.Add
        TR("ID") = 1
        TR("Name") = "类型一"
        TR = DT.Rows.Add
        TR("ID") = 2
        TR("Name") = "类型二"
        TR = DT.Rows.Add
        TR("ID") = 3
        TR("Name") = "类型三"
        ' The fourth ID jumps from 3 to 10000, so IDs here are not contiguous. A row must be found
        ' by its ID value, not by treating the ID as a row position.
        TR = DT.Rows.Add
        TR("ID") = 10000
        TR("Name") = "V型走道板"
        StructureKit.GetData.Tables.Add(DT)
    End Sub

End Class
