' Builds the empty result and settings tables for sediment, foundation bed, pile, slope and report
' data, and adds each one to the shared table collection returned by StructureKit.GetData. Each
' shared method creates a group of DataTable schemas. The slope and report methods also seed one
' default row, and several slope input tables get column defaults for rows added later. No primary
' keys or relations are set, so tables are linked only by matching values in columns such as
' CombinationID, SlideFaceID and NodeID. Each method should run once per collection, because
' adding a table whose name is already present there raises an error.
Imports EasyFiniteElement.EasyStructure

Partial Public Class EasyDB

    ''' <summary>
    ''' Creates three tables. SeidimentResult holds one summary row per combination with two
    ''' stresses, two sums and a pass flag. SeidimentStress1 and SeidimentStress2 have an identical
    ''' per-depth schema (z with soil stress, load stress and dS), so the same reading logic fits
    ''' both. One local variable is reused for all three tables.
    ''' </summary>
    Public Shared Sub CreateSeidimentResultTable()
        Dim TableSoilBeltResult As New DataTable("SeidimentResult")
        With TableSoilBeltResult.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("Sigma1", Type.GetType("System.Double"))
            .Add("Sigma2", Type.GetType("System.Double"))
            .Add("Sums1", Type.GetType("System.Double"))
            .Add("Sums2", Type.GetType("System.Double"))
            .Add("IsoK", Type.GetType("System.Boolean"))
        End With
        ' The table must be added before the variable is pointed at the next one. Reassigning it
        ' afterwards is harmless, because the collection keeps its own reference.
        StructureKit.GetData.Tables.Add(TableSoilBeltResult)
        TableSoilBeltResult = New DataTable("SeidimentStress1")
        With TableSoilBeltResult.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("z", Type.GetType("System.Double"))
            .Add("SigmaSoil", Type.GetType("System.Double"))
            .Add("SigmaQ", Type.GetType("System.Double"))
            .Add("dS", Type.GetType("System.Double"))
        End With
        StructureKit.GetData.Tables.Add(TableSoilBeltResult)
        TableSoilBeltResult = New DataTable("SeidimentStress2")
        With TableSoilBeltResult.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("z", Type.GetType("System.Double"))
            .Add("SigmaSoil", Type.GetType("System.Double"))
            .Add("SigmaQ", Type.GetType("System.Double"))
            .Add("dS", Type.GetType("System.Double"))
        End With
        StructureKit.GetData.Tables.Add(TableSoilBeltResult)
    End Sub


    ''' <summary>
    ''' Creates three result tables tied to load combinations by CombinationID. FoundationBedResult
    ''' stores moment, vertical force and four stresses. FoundationResult adds horizontal force,
    ''' average stress, resistance, Vd and fd. PileResitanceResult stores per-pile force extremes,
    ''' resistances and bearing values.
    ''' </summary>
    Public Shared Sub CreateFoundationResultTable()
        Dim TableFoundationResult As New DataTable("FoundationBedResult")
        With TableFoundationResult.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("M", Type.GetType("System.Double"))
            .Add("Fv", Type.GetType("System.Double"))
            .Add("Sigma1", Type.GetType("System.Double"))
            .Add("Sigma2", Type.GetType("System.Double"))
            .Add("Sigma3", Type.GetType("System.Double"))
            .Add("Sigma4", Type.GetType("System.Double"))
            .Add("IsoK", Type.GetType("System.Boolean"))
        End With
        StructureKit.GetData.Tables.Add(TableFoundationResult)
        TableFoundationResult = New DataTable("FoundationResult")
        With TableFoundationResult.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("M", Type.GetType("System.Double"))
            .Add("Fv", Type.GetType("System.Double"))
            .Add("Fh", Type.GetType("System.Double"))
            .Add("Sigma1", Type.GetType("System.Double"))
            .Add("Sigma2", Type.GetType("System.Double"))
            .Add("AverageS", Type.GetType("System.Double"))
            ' Table and column names act as text keys for every reader, so spellings such as
            ' ResitanceStress must be kept exactly as written here.
            .Add("ResitanceStress", Type.GetType("System.Double"))
            .Add("Vd", Type.GetType("System.Double"))
            .Add("fd", Type.GetType("System.Double"))
            .Add("IsoK", Type.GetType("System.Boolean"))
        End With
        StructureKit.GetData.Tables.Add(TableFoundationResult)
        TableFoundationResult = New DataTable("PileResitanceResult")
        With TableFoundationResult.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("Pile", Type.GetType("System.Double"))
            .Add("NMax", Type.GetType("System.Double"))
            .Add("NMin", Type.GetType("System.Double"))
            .Add("PressureResitanceForce", Type.GetType("System.Double"))
            .Add("PullResitanceForce", Type.GetType("System.Double"))
            .Add("Ac", Type.GetType("System.Double"))
            .Add("SoilPressure", Type.GetType("System.Double"))
            .Add("SoilBearing", Type.GetType("System.Double"))
            .Add("N", Type.GetType("System.Double"))
            .Add("R", Type.GetType("System.Double"))
            ' Stress and pull get separate flags, so one pile row can pass one check and fail the
            ' other.
            .Add("IsStressoK", Type.GetType("System.Boolean"))
            .Add("IsPulloK", Type.GetType("System.Boolean"))
        End With
        StructureKit.GetData.Tables.Add(TableFoundationResult)
    End Sub


    ''' <summary>
    ''' Creates the slope schema in three groups. First, a one-row SlopeParameter settings table
    ''' plus the SlideFaceType lookup it refers to. Second, the input tables for combinations,
    ''' nodes, areas, ground line and dig line. Third, the result tables for arc faces, compound arc
    ''' faces and soil belts. Only the settings and lookup tables receive rows here; all others
    ''' start empty.
    ''' </summary>
    Public Shared Sub CreateSlopeResultTable()
        Dim TableDatatableSet = New DataTable("SlopeParameter")
        With TableDatatableSet.Columns
            .Add("Method", Type.GetType("System.Int32"))
            .Add("SlideFaceType", Type.GetType("System.Int32"))
            .Add("B", Type.GetType("System.Double"))
            .Add("DR", Type.GetType("System.Double"))
            .Add("Dxy", Type.GetType("System.Double"))
            .Add("DTheta", Type.GetType("System.Double"))
            .Add("DSlope", Type.GetType("System.Double"))
            .Add("ControPointx", Type.GetType("System.Double"))
            .Add("ControPointy", Type.GetType("System.Double"))
            .Add("IsDig", Type.GetType("System.Boolean"))
            .Add("WithPile", Type.GetType("System.Boolean"))
            .Add("PileCoeff", Type.GetType("System.Double"))
            .Add("PileExcessL", Type.GetType("System.Double"))

        End With
        StructureKit.GetData.Tables.Add(TableDatatableSet)
        ' Rows.Add with no values creates and appends a row in one call. Any column not assigned
        ' would hold DBNull, so every column is set below. IsDig and WithPile receive 0, which
        ' their Boolean columns store as False.
        Dim Tr1 = TableDatatableSet.Rows.Add
        Tr1("Method") = 0
        ' The value 1 matches the ID of the only row seeded into SlideFaceType below, so the
        ' default settings refer to an existing lookup entry.
        Tr1("SlideFaceType") = 1 '圆弧'
        Tr1("B") = 1
        Tr1("DR") = 1
        Tr1("Dxy") = 1
        Tr1("DTheta") = 15
        Tr1("DSlope") = 1
        Tr1("ControPointx") = 0
        Tr1("ControPointy") = 0
        Tr1("IsDig") = 0
        Tr1("WithPile") = 0
        Tr1("PileCoeff") = 0
        Tr1("PileExcessL") = 0
        TableDatatableSet = New DataTable("SlideFaceType")
        With TableDatatableSet.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("Name", Type.GetType("System.String"))
        End With
        StructureKit.GetData.Tables.Add(TableDatatableSet)
        ' This is the only lookup entry. Any other SlideFaceType value stored in SlopeParameter
        ' would have no matching name.
        Dim xTr1 = TableDatatableSet.Rows.Add
        xTr1("ID") = 1
        xTr1("Name") = "圆弧"


        Dim TableLoadCombination = New DataTable("SlopeLoadCombination")
        With TableLoadCombination.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("IsSeismic", Type.GetType("System.Boolean"))
            .Add("WaterLevel", Type.GetType("System.Int32"))
            .Add("LoadID1", Type.GetType("System.Int32"))
            .Add("LoadID2", Type.GetType("System.Int32"))
            .Add("LoadID3", Type.GetType("System.Int32"))
            .Add("LoadID4", Type.GetType("System.Int32"))
            .Add("LoadNames", Type.GetType("System.String"))
        End With
        StructureKit.GetData.Tables.Add(TableLoadCombination)
        ' Defaults are set while the table has no rows, so they apply only to rows other code adds
        ' later. A new combination starts non-seismic, with WaterLevel 2, all four load IDs 0 and
        ' an empty name list. The four fixed LoadID columns limit a combination to four loads.
        With TableLoadCombination
            .Columns("CombinationID").DefaultValue = 1
            .Columns("IsSeismic").DefaultValue = False
            .Columns("WaterLevel").DefaultValue = 2
            .Columns("LoadID1").DefaultValue = 0
            .Columns("LoadID2").DefaultValue = 0
            .Columns("LoadID3").DefaultValue = 0
            .Columns("LoadID4").DefaultValue = 0
            .Columns("LoadNames").DefaultValue = ""

        End With
        ' SlopeNode gets no defaults, so any column left unset on a new row stays DBNull.
        Dim TableNode = New DataTable("SlopeNode")
        With TableNode.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("x", Type.GetType("System.Double"))
            .Add("y", Type.GetType("System.Double"))

        End With
        StructureKit.GetData.Tables.Add(TableNode)
        ' The Area column is text and SoilID refers to a soil by number only. New areas default to
        ' ID 1, soil 1 and an origin at (0, 0).
        Dim TableArea = New DataTable("SlopeArea")
        With TableArea.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("Area", Type.GetType("System.String"))
            .Add("SoilID", Type.GetType("System.Int32"))
            .Add("x0", Type.GetType("System.Double"))
            .Add("y0", Type.GetType("System.Double"))

        End With
        StructureKit.GetData.Tables.Add(TableArea)

        With TableArea
            .Columns("ID").DefaultValue = 1
            .Columns("Area").DefaultValue = ""
            .Columns("SoilID").DefaultValue = 1
            .Columns("x0").DefaultValue = 0
            .Columns("y0").DefaultValue = 0
        End With
        ' Each row pairs a line ID with one NodeID, so a ground line with several nodes takes one
        ' row per node. NodeID is matched to SlopeNode.ID by value alone.
        Dim TableGroundLine = New DataTable("SlopeGroundLine")
        With TableGroundLine.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("NodeID", Type.GetType("System.Int32"))
        End With
        StructureKit.GetData.Tables.Add(TableGroundLine)
        With TableGroundLine
            .Columns("ID").DefaultValue = 1
            .Columns("NodeID").DefaultValue = 1
        End With
        ' Unlike the ground line, DigLine stores X and Y directly instead of referring to
        ' SlopeNode, along with a SoilID and an Index column. No defaults are set.
        Dim TableDigLine = New DataTable("DigLine")
        With TableDigLine.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("SoilID", Type.GetType("System.Int32"))
            .Add("X", Type.GetType("System.Double"))
            .Add("Y", Type.GetType("System.Double"))
            .Add("Index", Type.GetType("System.Int32"))
        End With
        StructureKit.GetData.Tables.Add(TableDigLine)
        ' Each row records one trial face for one combination: its centre X0 and Y0, radius R,
        ' sliding and resisting forces, and SafeCoeff.
        Dim TableArcFaceResult = New DataTable("ArcFaceResult")
        With TableArcFaceResult.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("SlideFaceID", Type.GetType("System.Int32"))
            .Add("X0", Type.GetType("System.Double"))
            .Add("Y0", Type.GetType("System.Double"))
            .Add("R", Type.GetType("System.Double"))
            .Add("SlideForce", Type.GetType("System.Double"))
            .Add("ResistanceForce", Type.GetType("System.Double"))
            .Add("SafeCoeff", Type.GetType("System.Double"))
        End With
        StructureKit.GetData.Tables.Add(TableArcFaceResult)
        ' Extends the arc schema with two angles and a Type string, keeping the same CombinationID
        ' and SlideFaceID columns so rows can be matched across both result tables.
        Dim TableCompoundArcFaceResult = New DataTable("CompoundArcFaceResult")
        With TableCompoundArcFaceResult.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("SlideFaceID", Type.GetType("System.Int32"))
            .Add("X0", Type.GetType("System.Double"))
            .Add("Y0", Type.GetType("System.Double"))
            .Add("R", Type.GetType("System.Double"))
            .Add("Theta1", Type.GetType("System.Double"))
            .Add("Theta2", Type.GetType("System.Double"))
            .Add("SlideForce", Type.GetType("System.Double"))
            .Add("ResistanceForce", Type.GetType("System.Double"))
            .Add("SafeCoeff", Type.GetType("System.Double"))
            .Add("Type", Type.GetType("System.String"))
        End With
        StructureKit.GetData.Tables.Add(TableCompoundArcFaceResult)
        ' Holds one row per belt of a face. CombinationID, SlideFaceID and Belt together tie the
        ' belt back to its face. Nothing enforces that this triple is unique, so writers must
        ' avoid duplicates.
        Dim TableSoilBeltResult As New DataTable("SoilBeltResult")
        With TableSoilBeltResult.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("SlideFaceID", Type.GetType("System.Int32"))
            .Add("Belt", Type.GetType("System.Int32"))
            .Add("X1", Type.GetType("System.Double"))
            .Add("Y1", Type.GetType("System.Double"))
            .Add("X2", Type.GetType("System.Double"))
            .Add("Y2", Type.GetType("System.Double"))
            .Add("Y3", Type.GetType("System.Double"))
            .Add("Y4", Type.GetType("System.Double"))
            .Add("L", Type.GetType("System.Double"))
            .Add("U", Type.GetType("System.Double"))
            .Add("W", Type.GetType("System.Double"))
            .Add("FW", Type.GetType("System.Double"))
            .Add("BHW", Type.GetType("System.Double"))
            .Add("P", Type.GetType("System.Double"))
            .Add("Y0", Type.GetType("System.Double"))
            .Add("PHI", Type.GetType("System.Double"))
            .Add("C", Type.GetType("System.Double"))
            .Add("S", Type.GetType("System.Double"))
            .Add("FWKH", Type.GetType("System.Double"))
            .Add("sigmaz", Type.GetType("System.Double"))
            .Add("Ds", Type.GetType("System.Double"))
            .Add("Urz", Type.GetType("System.Double"))
            .Add("KWYL", Type.GetType("System.Double"))
            .Add("SlideForce", Type.GetType("System.Double"))
            .Add("ResistanceForce", Type.GetType("System.Double"))
        End With
        StructureKit.GetData.Tables.Add(TableSoilBeltResult)
    End Sub


    ''' <summary>
    ''' Creates ReportSet with twelve Boolean switches and seeds one row with every switch True, so
    ''' a new data set starts with all of them on.
    ''' </summary>
    Public Shared Sub CreatSetTable()
        Dim TableReportSet As New DataTable("ReportSet")
        With TableReportSet.Columns
            .Add("Face", Type.GetType("System.Boolean"))
            .Add("UserInput", Type.GetType("System.Boolean"))
            .Add("LoadResult", Type.GetType("System.Boolean"))
            .Add("StructureResult", Type.GetType("System.Boolean"))
            .Add("StructureResultCombination", Type.GetType("System.Boolean"))
            .Add("StructureResultCombinationEnvelop", Type.GetType("System.Boolean"))
            .Add("SteelRodResult", Type.GetType("System.Boolean"))
            .Add("WallStableResult", Type.GetType("System.Boolean"))
            .Add("PileBearingResult", Type.GetType("System.Boolean"))
            .Add("FoundatinBeadBearingResult", Type.GetType("System.Boolean"))
            .Add("SeidimentResult", Type.GetType("System.Boolean"))
            .Add("SlopStableResult", Type.GetType("System.Boolean"))
        End With
        ' The row is added before the table joins the collection. It still goes in with the table,
        ' because the same table object is added below.
        Dim Tr1 = TableReportSet.Rows.Add
        Tr1("Face") = True
        Tr1("UserInput") = True
        Tr1("LoadResult") = True
        Tr1("StructureResult") = True
        Tr1("StructureResultCombination") = True
        Tr1("StructureResultCombinationEnvelop") = True
        Tr1("SteelRodResult") = True
        Tr1("WallStableResult") = True
        Tr1("PileBearingResult") = True
        Tr1("FoundatinBeadBearingResult") = True
        Tr1("SeidimentResult") = True
        Tr1("SlopStableResult") = True
        StructureKit.GetData.Tables.Add(TableReportSet)
    End Sub


End Class
