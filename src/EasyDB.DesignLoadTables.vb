' Builds the in-memory schema for design loads and seeds it with reference rows. A single shared
' method adds every table to the data set returned by StructureKit.GetData. It creates the load
' table with its default factors, a type lookup of eleven named rows, fifteen empty temporary-load
' tables, a combination list preloaded with 34 rows, and five empty numbered combination tables.
' One table variable and one column-collection variable are reused, so each table is finished
' before the next is started. DataSet.Tables.Add rejects a name already present, so a second call
' on the same data set throws DuplicateNameException at the first table.
Imports EsBP.Kit
Imports EasyFiniteElement
Imports EsSectionDesign
Partial Public Class EasyDB
    Public Shared Sub CreateLoadTable()
        ' Every table built below is added to this data set. Afterwards it is reachable by name
        ' through ds.Tables, which is the only link between the tables.
        Dim ds = StructureKit.GetData
        Dim dt As DataTable
        Dim cols As DataColumnCollection
        ' Load-case table. No rows are added here, so the defaults set below take effect only on
        ' rows that other code creates later.
        dt = New DataTable("DesignLoad")
        ' cols must be re-read from the new table each time dt is replaced. Otherwise the
        ' following Add calls would put the columns on the previous table.
        cols = dt.Columns
        cols.Add("ID", GetType(Int32))
        cols.Add("Name", GetType(String))
        ' Nothing links this column to the Type column of DesignLoadType, so any Int32 value is
        ' accepted here. A match between the two is by value only.
        cols.Add("LoadType", GetType(Int32))
        cols.Add("LoadCoeff", GetType(Double))
        cols.Add("LoadStableCoeff", GetType(Double))
        cols.Add("LoadSeismicCombinationCoeff", GetType(Double))
        cols.Add("LoadYearCoeff", GetType(Double))
        cols.Add("LoadCombinationCoeff", GetType(Double))
        cols.Add("LoadFrequentCoeff", GetType(Double))
        cols.Add("LoadQuasiPermanentCoeff", GetType(Double))
        cols.Add("WaterLevel", GetType(Int32))
        cols.Add("IsDeadLoad", GetType(Boolean))
        cols.Add("IsStructureSolveLoad", GetType(Boolean))
        cols.Add("IsSeismicLoad", GetType(Int32))
        cols.Add("IsAccidentalLoad", GetType(Int32))
        cols.Add("IsEnvelope", GetType(Boolean))
        cols.Add("IsRunningLoad", GetType(Boolean))
        cols.Add("Step", GetType(Int32))
        cols.Add("IsNonLinear", GetType(Boolean))
        cols.Add("NNonLinearStep", GetType(Int32))
        cols.Add("NNonLinearIteration", GetType(Int32))
        cols.Add("IsNonLinearReComputeMatrixInIteration", GetType(Boolean))
        cols.Add("NNonLinearAdjust", GetType(Int32))
        cols.Add("NonLinearConvergentCriterion", GetType(Double))
        ' The table joins the data set before its defaults are set. This does no harm, because
        ' DefaultValue only affects rows created after it is assigned.
        ds.Tables.Add(dt)
        ' A row made with NewRow or Rows.Add() starts from these values. For example, a row that
        ' sets only ID and Name reads LoadCoeff 1.4, WaterLevel 2, Step 1, NNonLinearStep 15,
        ' NNonLinearIteration 30 and NNonLinearAdjust 5. ID, Name and LoadType have no default and
        ' start as DBNull.
        dt.Columns("IsDeadLoad").DefaultValue = False
        dt.Columns("LoadCoeff").DefaultValue = 1.4
        dt.Columns("LoadStableCoeff").DefaultValue = 1.0
        dt.Columns("LoadYearCoeff").DefaultValue = 1.0
        dt.Columns("LoadCombinationCoeff").DefaultValue = 1.0
        dt.Columns("LoadSeismicCombinationCoeff").DefaultValue = 0.7
        dt.Columns("LoadFrequentCoeff").DefaultValue = 0.7
        dt.Columns("LoadQuasiPermanentCoeff").DefaultValue = 0.6
        dt.Columns("WaterLevel").DefaultValue = 2
        dt.Columns("IsDeadLoad").DefaultValue = False
        dt.Columns("IsStructureSolveLoad").DefaultValue = True
        dt.Columns("IsSeismicLoad").DefaultValue = False
        dt.Columns("IsAccidentalLoad").DefaultValue = False
        dt.Columns("IsEnvelope").DefaultValue = False
        dt.Columns("IsRunningLoad").DefaultValue = False
        ' Step defaults to 1, the lowest Step value used by the seeded combination rows further
        ' down.
        dt.Columns("Step").DefaultValue = 1
        ' The nonlinear settings form a group: a flag, three Int32 limits (15, 30, 5), a
        ' matrix-recompute flag defaulting to True, and a Double tolerance.
        dt.Columns("IsNonLinear").DefaultValue = False
        dt.Columns("NNonLinearStep").DefaultValue = 15
        dt.Columns("NNonLinearIteration").DefaultValue = 30
        dt.Columns("NNonLinearAdjust").DefaultValue = 5
        dt.Columns("IsNonLinearReComputeMatrixInIteration").DefaultValue = True
        ' 0.0000000001 is 1E-10. It is stored as a Double with no further scaling in this method.
        dt.Columns("NonLinearConvergentCriterion").DefaultValue = 0.0000000001

        ' Lookup of load types. It is filled right away with eleven rows whose Type runs 1 to 11
        ' in insertion order, each paired with a display name.
        dt = New DataTable("DesignLoadType")
        cols = dt.Columns
        cols.Add("Type", GetType(Int32))
        cols.Add("Name", GetType(String))
        ds.Tables.Add(dt)
        Dim dr As DataRow
        ' Rows.Add() with no arguments appends an empty row and returns it, and the row is filled
        ' in place. This table sets no defaults, so a field left unset would stay DBNull.
        dr = dt.Rows.Add()
        dr("Type") = 1
        dr("Name") = "结构自重"
        dr = dt.Rows.Add()
        dr("Type") = 2
        dr("Name") = "主动土压力"
        dr = dt.Rows.Add()
        dr("Type") = 3
        dr("Name") = "被动土压力"
        dr = dt.Rows.Add()
        dr("Type") = 4
        dr("Name") = "剩余水压力"
        dr = dt.Rows.Add()
        dr("Type") = 5
        dr("Name") = "波浪力"
        dr = dt.Rows.Add()
        dr("Type") = 6
        dr("Name") = "地震惯性力"
        dr = dt.Rows.Add()
        dr("Type") = 7
        dr("Name") = "系船力"
        dr = dt.Rows.Add()
        dr("Type") = 8
        dr("Name") = "地面荷载"
        dr = dt.Rows.Add()
        dr("Type") = 9
        dr("Name") = "浮游水压"
        dr = dt.Rows.Add()
        dr("Type") = 10
        dr("Name") = "均匀舱压"
        dr = dt.Rows.Add()
        dr("Type") = 11
        dr("Name") = "局部舱压"
        ' CStr(i) adds no padding, so the names run DesignTempLoad1 to DesignTempLoad15. Each
        ' table gets the same six columns, no defaults and no rows, so cells that later code does
        ' not set stay DBNull.
        For i = 1 To 15
            dt = New DataTable("DesignTempLoad" & CStr(i))
            cols = dt.Columns
            cols.Add("ID", GetType(Int32))
            cols.Add("WaterLevel", GetType(Int32))
            cols.Add("Name", GetType(String))
            cols.Add("Coeff", GetType(Double))
            cols.Add("LoadStableCoeff", GetType(Double))
            cols.Add("LoadSeismicCombinationCoeff", GetType(Double))
            ds.Tables.Add(dt)
        Next

        ' Each combination row names up to ten loads through the slot triples LoadIDn,
        ' StableCoeffn and Coeffn (n = 1 to 10). Step, CombinationID, ID, Index and WaterLevel
        ' place the row.
        dt = New DataTable("DesignLoadCombinationList")
        cols = dt.Columns
        cols.Add("Step", GetType(Int32))
        cols.Add("CombinationID", GetType(Int32))
        cols.Add("ID", GetType(Int32))
        cols.Add("Index", GetType(Int32))
        cols.Add("WaterLevel", GetType(Int32))
        cols.Add("LoadID1", GetType(Int32))
        cols.Add("StableCoeff1", GetType(Double))
        cols.Add("Coeff1", GetType(Double))
        cols.Add("LoadID2", GetType(Int32))
        cols.Add("StableCoeff2", GetType(Double))
        cols.Add("Coeff2", GetType(Double))
        cols.Add("LoadID3", GetType(Int32))
        cols.Add("StableCoeff3", GetType(Double))
        cols.Add("Coeff3", GetType(Double))
        cols.Add("LoadID4", GetType(Int32))
        cols.Add("StableCoeff4", GetType(Double))
        cols.Add("Coeff4", GetType(Double))
        cols.Add("LoadID5", GetType(Int32))
        cols.Add("StableCoeff5", GetType(Double))
        cols.Add("Coeff5", GetType(Double))
        cols.Add("LoadID6", GetType(Int32))
        cols.Add("StableCoeff6", GetType(Double))
        cols.Add("Coeff6", GetType(Double))
        cols.Add("LoadID7", GetType(Int32))
        cols.Add("StableCoeff7", GetType(Double))
        cols.Add("Coeff7", GetType(Double))
        cols.Add("LoadID8", GetType(Int32))
        cols.Add("StableCoeff8", GetType(Double))
        cols.Add("Coeff8", GetType(Double))
        cols.Add("LoadID9", GetType(Int32))
        cols.Add("StableCoeff9", GetType(Double))
        cols.Add("Coeff9", GetType(Double))
        cols.Add("LoadID10", GetType(Int32))
        cols.Add("StableCoeff10", GetType(Double))
        cols.Add("Coeff10", GetType(Double))

        ' No seeded row sets HasSeismic, so all 34 rows read False. All 34 seeded rows set
        ' ForceCombination to True explicitly, so the True default only matters for rows added
        ' elsewhere.
        cols.Add("HasSeismic", GetType(Boolean))
        cols.Add("LoadNames", GetType(String))
        cols.Add("StableCombination", GetType(Int32))
        cols.Add("ForceCombination", GetType(Boolean))

        ' The defaults must be set before the first Rows.Add() below, because a row takes default
        ' values only when it is created. After this loop, every slot a seeded row leaves unset
        ' reads LoadID 0, StableCoeff 1 and Coeff 1.
        For i = 1 To 10
            dt.Columns("LoadID" & CStr(i)).DefaultValue = 0
            dt.Columns("StableCoeff" & CStr(i)).DefaultValue = 1
            dt.Columns("Coeff" & CStr(i)).DefaultValue = 1
        Next
        dt.Columns("HasSeismic").DefaultValue = False
        dt.Columns("LoadNames").DefaultValue = ""
        dt.Columns("StableCombination").DefaultValue = 0
        dt.Columns("ForceCombination").DefaultValue = True
        ' The table is added to the data set once its columns are configured. Rows are then added
        ' to dt directly, and they appear in ds because it is the same table object.
        ds.Tables.Add(dt)

        ' CombinationID runs 1 to 34 in insertion order and is unique in the table. ID splits the
        ' rows into groups 1 (combinations 1–13), 4 (14–21) and 5 (22–34). Within one ID and Step,
        ' Index counts from 1, e.g. Step 2 uses Index 1 and 2.
        dr = dt.Rows.Add()
        dr("Step") = 1
        dr("CombinationID") = 1
        dr("ID") = 1
        dr("LoadNames") = "预制板自重"
        dr("Index") = 1
        dr("WaterLevel") = 0
        ' Rows in Steps 1 to 3 use WaterLevel 0 and StableCombination 0 and set no StableCoeff, so
        ' each used slot keeps StableCoeff 1.
        dr("LoadID1") = 5
        dr("Coeff1") = 1.3
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 2
        dr("CombinationID") = 2
        dr("ID") = 1
        dr("LoadNames") = "施工期结构自重"
        dr("Index") = 1
        dr("WaterLevel") = 0
        dr("LoadID1") = 6
        dr("Coeff1") = 1.3
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        ' Same LoadID1 and Coeff1 as combination 2, with a second slot added. Index moves to 2
        ' because Step and ID are unchanged.
        dr = dt.Rows.Add()
        dr("Step") = 2
        dr("CombinationID") = 3
        dr("ID") = 1
        dr("LoadNames") = "施工期结构自重+浮游压力"
        dr("Index") = 2
        dr("WaterLevel") = 0
        dr("LoadID1") = 6
        dr("Coeff1") = 1.3
        dr("LoadID2") = 85
        dr("Coeff2") = 1.05
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 3
        dr("CombinationID") = 4
        dr("ID") = 1
        dr("LoadNames") = "施工期结构自重+均匀抽气"
        dr("Index") = 1
        dr("WaterLevel") = 0
        dr("LoadID1") = 6
        dr("Coeff1") = 1.3
        dr("LoadID2") = 86
        dr("Coeff2") = 1.2
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 3
        dr("CombinationID") = 5
        dr("ID") = 1
        dr("LoadNames") = "施工期结构自重+局部抽气"
        dr("Index") = 2
        dr("WaterLevel") = 0
        dr("LoadID1") = 6
        dr("Coeff1") = 1.3
        dr("LoadID2") = 87
        dr("Coeff2") = 1.2
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        ' In Step 4, WaterLevel is 2 for Index 1–2 and 3 for Index 3–4, and LoadID1 equals that
        ' WaterLevel. StableCombination is 1 for odd Index and -1 for even Index. For combination
        ' 6, slots 1–3 get Coeff 1.2, 1.35 and 1.5 with StableCoeff 1.0, 1.35 and 1.3, and slots
        ' 4–10 keep LoadID 0.
        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 6
        dr("ID") = 1
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(右边)+设计高水位波吸力"
        dr("Index") = 1
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("StableCoeff1") = 1.0
        dr("Coeff1") = 1.2
        dr("LoadID2") = 12
        dr("StableCoeff2") = 1.35
        dr("Coeff2") = 1.35
        dr("LoadID3") = 62
        dr("StableCoeff3") = 1.3
        dr("Coeff3") = 1.5
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        ' Differs from combination 6 only in LoadID2 (17 vs 12), LoadID3 (72 vs 62), Index and the
        ' sign of StableCombination. The slot coefficients are the same.
        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 7
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(左边)+设计高水位波压力"
        dr("ID") = 1
        dr("Index") = 2
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("StableCoeff1") = 1.0
        dr("Coeff1") = 1.2
        dr("LoadID2") = 17
        dr("StableCoeff2") = 1.35
        dr("Coeff2") = 1.35
        dr("LoadID3") = 72
        dr("StableCoeff3") = 1.3
        dr("Coeff3") = 1.5
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        ' Rows at WaterLevel 3 swap in LoadIDs 3, 13 or 18, and 63 or 73, in place of the 2, 12 or
        ' 17, and 62 or 72 used at WaterLevel 2.
        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 8
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(右边)+设计低水位波吸力"
        dr("ID") = 1
        dr("Index") = 3
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("StableCoeff1") = 1.0
        dr("Coeff1") = 1.2
        dr("LoadID2") = 13
        dr("StableCoeff2") = 1.35
        dr("Coeff2") = 1.35
        dr("LoadID3") = 63
        dr("StableCoeff3") = 1.3
        dr("Coeff3") = 1.5
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 9
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(左边)+设计低水位波压力"
        dr("ID") = 1
        dr("Index") = 4
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("StableCoeff1") = 1.0
        dr("Coeff1") = 1.2
        dr("LoadID2") = 18
        dr("StableCoeff2") = 1.35
        dr("Coeff2") = 1.35
        dr("LoadID3") = 73
        dr("StableCoeff3") = 1.3
        dr("Coeff3") = 1.2
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        ' Combinations 10 to 13 repeat 6 to 9 and fill a fourth slot. It uses LoadID 221 at
        ' WaterLevel 2 and 241 at WaterLevel 3, each with StableCoeff 1.35 and Coeff 1.4.
        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 10
        dr("ID") = 1
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(右边)+设计高水位波吸力+设计高水位地面荷载"
        dr("Index") = 1
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("StableCoeff1") = 1.0
        dr("Coeff1") = 1.2
        dr("LoadID2") = 12
        dr("StableCoeff2") = 1.35
        dr("Coeff2") = 1.35
        dr("LoadID3") = 62
        dr("StableCoeff3") = 1.3
        dr("Coeff3") = 1.5
        dr("LoadID4") = 221
        dr("StableCoeff4") = 1.35
        dr("Coeff4") = 1.4
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 11
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(左边)+设计高水位波压力+设计高水位地面荷载"
        dr("ID") = 1
        dr("Index") = 2
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("StableCoeff1") = 1.0
        dr("Coeff1") = 1.2
        dr("LoadID2") = 17
        dr("StableCoeff2") = 1.35
        dr("Coeff2") = 1.35
        dr("LoadID3") = 72
        dr("StableCoeff3") = 1.3
        dr("Coeff3") = 1.5
        dr("LoadID4") = 221
        dr("StableCoeff4") = 1.35
        dr("Coeff4") = 1.4
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 12
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(右边)+设计低水位波吸力+设计低水位地面荷载"
        dr("ID") = 1
        dr("Index") = 3
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("StableCoeff1") = 1.0
        dr("Coeff1") = 1.2
        dr("LoadID2") = 13
        dr("StableCoeff2") = 1.35
        dr("Coeff2") = 1.35
        dr("LoadID3") = 63
        dr("StableCoeff3") = 1.3
        dr("Coeff3") = 1.5
        ' Setting StableCoeff4 before LoadID4 has no effect on the result, because each assignment
        ' writes an independent cell of the same row.
        dr("StableCoeff4") = 1.35
        dr("LoadID4") = 241
        dr("Coeff4") = 1.4
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 13
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(左边)+设计低水位波压力+设计低水位地面荷载"
        dr("ID") = 1
        dr("Index") = 4
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("StableCoeff1") = 1.0
        dr("Coeff1") = 1.2
        dr("LoadID2") = 18
        dr("StableCoeff2") = 1.35
        dr("Coeff2") = 1.35
        dr("LoadID3") = 73
        dr("StableCoeff3") = 1.3
        dr("Coeff3") = 1.2
        dr("StableCoeff4") = 1.35
        dr("LoadID4") = 241
        dr("Coeff4") = 1.4
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        ' Group ID 4 has only Step 4 rows. They mirror combinations 6–13 with the same LoadIDs,
        ' WaterLevel, Index and StableCombination. Every Coeff is 1.0, and StableCoeff is left at
        ' its default 1.
        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 14
        dr("ID") = 4
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(右边)+设计高水位波吸力"
        dr("Index") = 1
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("Coeff1") = 1.0
        dr("LoadID2") = 12
        dr("Coeff2") = 1.0
        dr("LoadID3") = 62
        dr("Coeff3") = 1.0
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 15
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(左边)+设计高水位波压力"
        dr("ID") = 4
        dr("Index") = 2
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("Coeff1") = 1.0
        dr("LoadID2") = 17
        dr("Coeff2") = 1.0
        dr("LoadID3") = 72
        dr("Coeff3") = 1.0
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 16
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(右边)+设计低水位波吸力"
        dr("ID") = 4
        dr("Index") = 3
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("Coeff1") = 1.0
        dr("LoadID2") = 13
        dr("Coeff2") = 1.0
        dr("LoadID3") = 63
        dr("Coeff3") = 1.0
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 17
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(左边)+设计低水位波压力"
        dr("ID") = 4
        dr("Index") = 4
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("Coeff1") = 1.0
        dr("LoadID2") = 18
        dr("Coeff2") = 1.0
        dr("LoadID3") = 73
        dr("Coeff3") = 1.0
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        ' Combinations 18 to 21 are 14 to 17 with the fourth slot filled (221 or 241), also at
        ' Coeff 1.0.
        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 18
        dr("ID") = 4
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(右边)+设计高水位波吸力+设计高水位地面荷载"
        dr("Index") = 1
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("Coeff1") = 1.0
        dr("LoadID2") = 12
        dr("Coeff2") = 1.0
        dr("LoadID3") = 62
        dr("Coeff3") = 1.0
        dr("LoadID4") = 221
        dr("Coeff4") = 1.0
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 19
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(左边)+设计高水位波压力+设计高水位地面荷载"
        dr("ID") = 4
        dr("Index") = 2
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("Coeff1") = 1.0
        dr("LoadID2") = 17
        dr("Coeff2") = 1.0
        dr("LoadID3") = 72
        dr("Coeff3") = 1.0
        dr("LoadID4") = 221
        dr("Coeff4") = 1.0
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 20
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(右边)+设计低水位波吸力+设计低水位地面荷载"
        dr("ID") = 4
        dr("Index") = 3
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("Coeff1") = 1.0
        dr("LoadID2") = 13
        dr("Coeff2") = 1.0
        dr("LoadID3") = 63
        dr("Coeff3") = 1.0
        dr("LoadID4") = 241
        dr("Coeff4") = 1.0
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 21
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(左边)+设计低水位波压力+设计低水位地面荷载"
        dr("ID") = 4
        dr("Index") = 4
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("Coeff1") = 1.0
        dr("LoadID2") = 18
        dr("Coeff2") = 1.0
        dr("LoadID3") = 73
        dr("Coeff3") = 1.0
        dr("LoadID4") = 241
        dr("Coeff4") = 1.0
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        ' Combinations 22 to 26 repeat the Step 1–3 rows of combinations 1 to 5 with the same
        ' LoadIDs and Index. Every Coeff is 1.0 instead of 1.3, 1.05 or 1.2.
        dr = dt.Rows.Add()
        dr("Step") = 1
        dr("CombinationID") = 22
        dr("ID") = 5
        dr("LoadNames") = "预制板自重"
        dr("Index") = 1
        dr("WaterLevel") = 0
        dr("LoadID1") = 5
        dr("Coeff1") = 1.0
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 2
        dr("CombinationID") = 23
        dr("ID") = 5
        dr("LoadNames") = "施工期结构自重"
        dr("Index") = 1
        dr("WaterLevel") = 0
        dr("LoadID1") = 6
        dr("Coeff1") = 1.0
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 2
        dr("CombinationID") = 24
        dr("ID") = 5
        dr("LoadNames") = "施工期结构自重+浮游压力"
        dr("Index") = 2
        dr("WaterLevel") = 0
        dr("LoadID1") = 6
        dr("Coeff1") = 1.0
        dr("LoadID2") = 85
        dr("Coeff2") = 1.0
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 3
        dr("CombinationID") = 25
        dr("ID") = 5
        dr("LoadNames") = "施工期结构自重+均匀抽气"
        dr("Index") = 1
        dr("WaterLevel") = 0
        dr("LoadID1") = 6
        dr("Coeff1") = 1.0
        dr("LoadID2") = 86
        dr("Coeff2") = 1.0
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 3
        dr("CombinationID") = 26
        dr("ID") = 5
        dr("LoadNames") = "施工期结构自重+局部抽气"
        dr("Index") = 2
        dr("WaterLevel") = 0
        dr("LoadID1") = 6
        dr("Coeff1") = 1.0
        dr("LoadID2") = 87
        dr("Coeff2") = 1.0
        dr("StableCombination") = 0
        dr("ForceCombination") = True

        ' The Step 4 rows of group ID 5 match those of ID 4 except that slot 3, and slot 4 where
        ' present, use Coeff 0.6. For example, combination 31 reads Coeff 1.0, 1.0, 0.6, 0.6 in
        ' slots 1–4, and slots 5–10 keep the defaults.
        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 27
        dr("ID") = 5
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(右边)+设计高水位波吸力"
        dr("Index") = 1
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("Coeff1") = 1.0
        dr("LoadID2") = 12
        dr("Coeff2") = 1.0
        dr("LoadID3") = 62
        dr("Coeff3") = 0.6
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 28
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(左边)+设计高水位波压力"
        dr("ID") = 5
        dr("Index") = 2
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("Coeff1") = 1.0
        dr("LoadID2") = 17
        dr("Coeff2") = 1.0
        dr("LoadID3") = 72
        dr("Coeff3") = 0.6
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 29
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(右边)+设计低水位波吸力"
        dr("ID") = 5
        dr("Index") = 3
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("Coeff1") = 1.0
        dr("LoadID2") = 13
        dr("Coeff2") = 1.0
        dr("LoadID3") = 63
        dr("Coeff3") = 0.6
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 30
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(左边)+设计低水位波压力"
        dr("ID") = 5
        dr("Index") = 4
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("Coeff1") = 1.0
        dr("LoadID2") = 18
        dr("Coeff2") = 1.0
        dr("LoadID3") = 73
        dr("Coeff3") = 0.6
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 31
        dr("ID") = 5
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(右边)+设计高水位波吸力+设计高水位地面荷载"
        dr("Index") = 1
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("Coeff1") = 1.0
        dr("LoadID2") = 12
        dr("Coeff2") = 1.0
        dr("LoadID3") = 62
        dr("Coeff3") = 0.6
        dr("LoadID4") = 221
        dr("Coeff4") = 0.6
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 32
        dr("LoadNames") = "设计高水位自重+设计高水位主动土压力(左边)+设计高水位波压力+设计高水位地面荷载"
        dr("ID") = 5
        dr("Index") = 2
        dr("WaterLevel") = 2
        dr("LoadID1") = 2
        dr("Coeff1") = 1.0
        dr("LoadID2") = 17
        dr("Coeff2") = 1.0
        dr("LoadID3") = 72
        dr("Coeff3") = 0.6
        dr("LoadID4") = 221
        dr("Coeff4") = 0.6
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 33
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(右边)+设计低水位波吸力+设计低水位地面荷载"
        dr("ID") = 5
        dr("Index") = 3
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("Coeff1") = 1.0
        dr("LoadID2") = 13
        dr("Coeff2") = 1.0
        dr("LoadID3") = 63
        dr("Coeff3") = 0.6
        dr("LoadID4") = 241
        dr("Coeff4") = 0.6
        dr("StableCombination") = 1
        dr("ForceCombination") = True

        dr = dt.Rows.Add()
        dr("Step") = 4
        dr("CombinationID") = 34
        dr("LoadNames") = "设计低水位自重+设计低水位主动土压力(左边)+设计低水位波压力+设计低水位地面荷载"
        dr("ID") = 5
        dr("Index") = 4
        dr("WaterLevel") = 3
        dr("LoadID1") = 3
        dr("Coeff1") = 1.0
        dr("LoadID2") = 18
        dr("Coeff2") = 1.0
        dr("LoadID3") = 73
        dr("Coeff3") = 0.6
        dr("LoadID4") = 241
        dr("Coeff4") = 0.6
        dr("StableCombination") = -1
        dr("ForceCombination") = True

        ' Builds five more tables, DesignLoadCombinationList1 to DesignLoadCombinationList5. Each
        ' has only CombinationID and LoadNames, with no defaults and no rows. The numeric suffix
        ' keeps each name distinct from the main list, so Tables.Add accepts them.
        For i = 1 To 5
            dt = New DataTable("DesignLoadCombinationList" & CStr(i))
            cols = dt.Columns
            cols.Add("CombinationID", GetType(Int32))
            cols.Add("LoadNames", GetType(String))
            ds.Tables.Add(dt)
        Next
    End Sub

End Class
