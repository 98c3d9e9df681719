Imports System.Drawing.Imaging
Imports Easy
Partial Public Class FrmReport
    Inherits Form

    ''' <summary>
    ''' Writes one chapter with three sections. IChapter is only read here, so the caller must
    ''' set it before calling. mydataset must contain WeigthLoadResult, UniformLoadResult and
    ''' LoadStableResult; a missing table name yields Nothing and fails at Rows.
    ''' </summary>
    Public Sub WRITESETTING_DOCUMENT_LoadResult()
        ' Each chapter method starts on a fresh page and then resets alignment and font before
        ' every heading, caption and table, so none of these methods depends on the format another
        ' one left behind. They share the form-level SETTING_DOCUMENT, TABLE and tablewides, and
        ' each ReDim without Preserve replaces the previous array.
        SETTING_DOCUMENT.NewPage()
        ' isection only numbers the headings; it is advanced after each table is inserted, so the
        ' second and third headings read IChapter.2 and IChapter.3.
        Dim isection As Integer = 1
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14, FontStyle.Bold))
        ' IChapter is joined with the & operator, so any numeric value is turned into its string
        ' form for the heading.
        SETTING_DOCUMENT.WriteLine("第" & IChapter & "章 荷载计算结果")
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & isection & "结构自重计算")
        SETTING_DOCUMENT.WriteLine()
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 结构自重计算结果")
        '获取表格最大行数，
        ReDim TABLE(mydataset.Tables("WeigthLoadResult").Rows.Count, 6)
        ' Row 0 of TABLE is always the header row, and data rows start at index 1.
        TABLE(0, 0) = "荷载名称"
        TABLE(0, 1) = "重度(kN/m)"
        TABLE(0, 2) = "重心x{\sub 0}(m)"
        TABLE(0, 3) = "重心z{\sub 0}(m)"
        TABLE(0, 4) = "浮重度(kN/m)"
        TABLE(0, 5) = "浮重心x{\sub 0}(m)"
        TABLE(0, 6) = "浮重心z{\sub 0}(m)"
        '获取表格宽度。
        ReDim tablewides(6)
        ' The widths sum to 1500 + 6 × 1000 = 7500, with column 0 wider to fit the load name.
        tablewides(0) = 1500
        For jcolumn As Integer = 1 To 6
            tablewides(jcolumn) = 1000
        Next
        Dim I As Integer = 0
        ' Select returns only rows with ID greater than zero; rows with zero or negative IDs
        ' never reach the table.
        For Each therow As DataRow In mydataset.Tables("WeigthLoadResult").Select("ID>0")
            I += 1
            ' Unlike the later tables, this loop does not check LoadNames.ContainsKey, so
            ' every row with ID > 0 must have a name or the dictionary indexer throws
            ' KeyNotFoundException.
            TABLE(I, 0) = LoadNames(therow("ID"))
            ' Cells take the value's default string form with no rounding; a DBNull value
            ' throws InvalidCastException on conversion to String.
            TABLE(I, 1) = therow("Fv")
            TABLE(I, 2) = therow("x0")
            TABLE(I, 3) = therow("y0")
            TABLE(I, 4) = therow("Fvf")
            TABLE(I, 5) = therow("x0f")
            TABLE(I, 6) = therow("y0f")
        Next
        ' The 7 is the column upper bound 6 plus one. I + 1 is the header plus the rows
        ' actually filled, while the array holds Rows.Count + 1 rows, so rows dropped by the
        ' ID filter stay Nothing and are left out of the count.
        inset_a_table(SETTING_DOCUMENT, TABLE, 7, I + 1, tablewides, 0, Nothing)
        ' Section numbers run 1, 2, 3 within the chapter, giving headings like "4.2" when
        ' IChapter is 4.
        isection += 1
        ' The blank line separates the previous table from the next section heading.
        SETTING_DOCUMENT.WriteLine()
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & isection & "结构上均布力计算")
        SETTING_DOCUMENT.WriteLine()
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 结构上均布力计算结果")
        '获取表格最大行数，
        ReDim TABLE(mydataset.Tables("UniformLoadResult").Rows.Count, 8)
        TABLE(0, 0) = "荷载名称"
        TABLE(0, 1) = "x1(m)"
        TABLE(0, 2) = "y1(m)"
        TABLE(0, 3) = "x2(m)"
        TABLE(0, 4) = "y2(m)"
        TABLE(0, 5) = "Qx1(kPa/m)"
        TABLE(0, 6) = "Qx2(kPa/m)"
        TABLE(0, 7) = "Qy1(kPa/m)"
        TABLE(0, 8) = "Qy2(kPa/m)"
        '获取表格宽度。
        ReDim tablewides(8)
        ' The widths total 2000 + 8 × 800 = 8400.
        tablewides(0) = 2000
        For jcolumn As Integer = 1 To 8
            tablewides(jcolumn) = 800
        Next
        I = 0
        ' As in the first section, rows with an ID of zero or less are excluded before the name
        ' lookup.
        For Each therow As DataRow In mydataset.Tables("UniformLoadResult").Select("ID>0")
            ' Rows whose ID has no entry in LoadNames are skipped without advancing I. The filled
            ' rows stay contiguous from 1 to I, so the table writer never sees a gap, only unused
            ' Nothing rows past I.
            If LoadNames.ContainsKey(therow("ID")) Then
                I += 1
                TABLE(I, 0) = LoadNames(therow("ID"))
                TABLE(I, 1) = therow("x1")
                TABLE(I, 2) = therow("y1")
                TABLE(I, 3) = therow("x2")
                TABLE(I, 4) = therow("y2")
                TABLE(I, 5) = therow("Qx1")
                TABLE(I, 6) = therow("Qx2")
                TABLE(I, 7) = therow("Qy1")
                TABLE(I, 8) = therow("Qy2")
            End If
        Next
        ' The 9 columns match the upper bound 8 used in the ReDim above.
        inset_a_table(SETTING_DOCUMENT, TABLE, 9, I + 1, tablewides, 0, Nothing)
        isection += 1
        SETTING_DOCUMENT.WriteLine()
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & isection & "结构上滑动力、倾覆力计算")
        SETTING_DOCUMENT.WriteLine()
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("结构上滑动力、倾覆力计算结果")
        '获取表格最大行数，
        ReDim TABLE(mydataset.Tables("LoadStableResult").Rows.Count, 8)
        TABLE(0, 0) = "荷载名称"
        TABLE(0, 1) = "作用力x(m)"
        TABLE(0, 2) = "作用力z(m)"
        TABLE(0, 3) = "竖向力(kN/m)"
        TABLE(0, 4) = "水平力(kN/m)"
        TABLE(0, 5) = "竖向力向前倾覆力矩(kNm/m)"
        TABLE(0, 6) = "水平力向前倾覆力矩(kNm/m)"
        TABLE(0, 7) = "竖向力向后倾覆力矩(kNm/m)"
        TABLE(0, 8) = "水平力向后倾覆力矩(kNm/m)"
        '获取表格宽度。
        ReDim tablewides(8)
        ' These widths repeat the uniform-load table, 2000 + 8 × 800 = 8400.
        tablewides(0) = 2000
        For jcolumn As Integer = 1 To 8
            tablewides(jcolumn) = 800
        Next
        I = 0
        ' The ID filter and the name check work as in the uniform-load table.
        For Each therow As DataRow In mydataset.Tables("LoadStableResult").Select("ID>0")
            If LoadNames.ContainsKey(therow("ID")) Then
                I += 1
                TABLE(I, 0) = LoadNames(therow("ID"))
                TABLE(I, 1) = therow("x")
                TABLE(I, 2) = therow("y")
                TABLE(I, 3) = therow("Fv")
                TABLE(I, 4) = therow("Fh")
                TABLE(I, 5) = therow("FMv")
                TABLE(I, 6) = therow("FMh")
                TABLE(I, 7) = therow("BMv")
                TABLE(I, 8) = therow("BMh")
            End If
        Next
        ' This last table uses 10 pt instead of the 12 pt set for its caption.
        SETTING_DOCUMENT.SetFont(New Font("宋体", 10, FontStyle.Regular))
        ' As before, 9 is the column upper bound 8 plus one.
        inset_a_table(SETTING_DOCUMENT, TABLE, 9, I + 1, tablewides, 0, Nothing)
    End Sub

    ''' <summary>
    ''' Writes the overturning and sliding chapter; every row of OvertureStableResult and
    ''' SlideStableResult is printed in dataset order.
    ''' </summary>
    Public Sub WRITESETTING_DOCUMENT_ResistSlideAndOverStableResult()
        SETTING_DOCUMENT.NewPage()
        Dim isection As Integer = 1
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14, FontStyle.Bold))
        ' The heading uses the same IChapter as the load-result chapter, so the caller must update
        ' it between the two calls to get distinct chapter numbers.
        SETTING_DOCUMENT.WriteLine("第" & IChapter & "章 抗倾抗滑稳定结果")
        '抗倾覆结果
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & isection & "抗倾稳定计算")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 抗倾稳定计算结果")

        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        ReDim TABLE(mydataset.Tables("OvertureStableResult").Rows.Count, 4)
        TABLE(0, 0) = "荷载组合"
        TABLE(0, 1) = "倾覆力矩(kN.m)"
        TABLE(0, 2) = "稳定力矩(kN.m)"
        TABLE(0, 3) = "稳定系数"
        TABLE(0, 4) = "是否满足"
        '获取表格宽度。
        ReDim tablewides(4)
        ' The widths total 4500 + 4 × 1000 = 8500, and the combination name column takes over
        ' half of it.
        tablewides(0) = 4500
        For jcolumn As Integer = 1 To 4
            tablewides(jcolumn) = 1000
        Next


        Dim I As Integer = 0
        ' therow is not typed here, so indexing it is a late-bound default-property call on each
        ' DataRow.
        For Each therow In mydataset.Tables("OvertureStableResult").Rows
            I += 1
            ' No filter here: every CombinationID must be a key of DesignLoadCombinationNames,
            ' otherwise the indexer throws KeyNotFoundException.
            TABLE(I, 0) = DesignLoadCombinationNames(therow("CombinationID"))
            ' Mo, Mr and ResistanceCoeff are printed as stored, with no rounding or unit
            ' conversion.
            TABLE(I, 1) = therow("Mo")
            TABLE(I, 2) = therow("Mr")
            TABLE(I, 3) = therow("ResistanceCoeff")
            ' IsoK is converted late-bound to Boolean; a DBNull value throws
            ' InvalidCastException rather than printing 否.
            TABLE(I, 4) = If(therow("IsoK"), "是", "否")
        Next
        SETTING_DOCUMENT.SetFont(New Font("宋体", 10, FontStyle.Regular))
        ' Five columns match the upper bound 4, and I + 1 equals Rows.Count + 1 because no row is
        ' skipped.
        inset_a_table(SETTING_DOCUMENT, TABLE, 5, I + 1, tablewides, 0, Nothing)
        isection += 1
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & isection & "抗滑稳定计算")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 抗滑稳定计算结果")

        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        ReDim TABLE(mydataset.Tables("SlideStableResult").Rows.Count, 4)
        TABLE(0, 0) = "荷载组合"
        TABLE(0, 1) = "滑动力(kN/m)"
        TABLE(0, 2) = "抗滑力(kN/m)"
        TABLE(0, 3) = "稳定系数"
        TABLE(0, 4) = "是否满足"
        '获取表格宽度。
        ReDim tablewides(4)
        ' This name column is narrower than in the overturning table: 3500 + 4 × 1000 = 7500.
        tablewides(0) = 3500
        For jcolumn As Integer = 1 To 4
            tablewides(jcolumn) = 1000
        Next


        I = 0
        For Each therow In mydataset.Tables("SlideStableResult").Rows
            I += 1
            ' As in the overturning table, a CombinationID missing from DesignLoadCombinationNames
            ' throws instead of being skipped.
            TABLE(I, 0) = DesignLoadCombinationNames(therow("CombinationID"))
            TABLE(I, 1) = therow("Fs")
            TABLE(I, 2) = therow("Fr")
            TABLE(I, 3) = therow("ResistanceCoeff")
            ' A true IsoK prints 是 and a false one prints 否; a DBNull value throws as in the
            ' overturning table.
            TABLE(I, 4) = If(therow("IsoK"), "是", "否")
        Next
        SETTING_DOCUMENT.SetFont(New Font("宋体", 10, FontStyle.Regular))
        ' The column count 5 matches the ReDim, and the table is set in the 10 pt font chosen just
        ' above.
        inset_a_table(SETTING_DOCUMENT, TABLE, 5, I + 1, tablewides, 0, Nothing)

    End Sub

    ''' <summary>
    ''' Writes the settlement chapter from SeidimentResult, one row per load combination.
    ''' </summary>
    Public Sub WRITESETTING_DOCUMENT_FoundationSettingResult()
        SETTING_DOCUMENT.NewPage()
        Dim isection As Integer = 1
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine("第" & IChapter & "章 地基沉降计算结果")
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & isection & "地基沉降计算")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 地基沉降计算结果")

        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        ' The array has one row per dataset row plus the header, and six columns, indexes 0 to 5.
        ReDim TABLE(mydataset.Tables("SeidimentResult").Rows.Count, 5)
        TABLE(0, 0) = "组合形式"
        TABLE(0, 1) = "墙前应力 (kPa)"
        TABLE(0, 2) = "墙后应力 (kPa)"
        TABLE(0, 3) = "墙前墙累计沉降 (mm)"
        TABLE(0, 4) = "墙后累计沉降 (mm)"
        TABLE(0, 5) = "是否满足要求"
        '获取表格宽度。
        ReDim tablewides(5)
        ' The widths total 3000 + 5 × 1000 = 8000.
        tablewides(0) = 3000
        For jcolumn As Integer = 1 To 5
            tablewides(jcolumn) = 1000
        Next


        Dim I As Integer = 0
        For Each therow In mydataset.Tables("SeidimentResult").Rows
            I += 1
            ' Every settlement row must have a named CombinationID, or the dictionary indexer
            ' throws KeyNotFoundException.
            TABLE(I, 0) = DesignLoadCombinationNames(therow("CombinationID"))
            TABLE(I, 1) = therow("Sigma1")
            TABLE(I, 2) = therow("Sigma2")
            TABLE(I, 3) = therow("Sums1")
            TABLE(I, 4) = therow("Sums2")
            TABLE(I, 5) = If(therow("IsoK"), "是", "否")
        Next
        SETTING_DOCUMENT.SetFont(New Font("宋体", 10, FontStyle.Regular))
        ' Six columns match the upper bound 5.
        inset_a_table(SETTING_DOCUMENT, TABLE, 6, I + 1, tablewides, 0, Nothing)

    End Sub
    ''' <summary>
    ''' Writes the bearing-capacity chapter from FoundationResult; it has a single section, so
    ''' isection stays 1.
    ''' </summary>
    Public Sub WRITESETTING_DOCUMENT_FoundationBearingResult()
        SETTING_DOCUMENT.NewPage()
        Dim isection As Integer = 1
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine("第" & IChapter & "章 地基承载力验算")
        '地基承载力计算
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & isection & "地基承载力计算")
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' The caption explains the moment sign convention behind the stress columns, so it is kept
        ' with the table.
        SETTING_DOCUMENT.WriteLine("表 地基承载力计算结果（力矩向前倾覆时为前趾点为中心，向后倾覆时为后趾点为中心)")
        '获取表格最大行数，
        ReDim TABLE(mydataset.Tables("FoundationResult").Rows.Count, 8)

        ' In this chapter the blank line falls between the caption and the table, whereas the
        ' other chapters put it between the heading and the caption.
        SETTING_DOCUMENT.WriteLine()
        TABLE(0, 0) = "组合形式"
        TABLE(0, 1) = "总力矩 M(kN.m)"
        TABLE(0, 2) = "竖向合力 Fv(kN)"
        TABLE(0, 3) = "水平合力 Fh(kN)"
        TABLE(0, 4) = "左侧应力 (kPa)"
        TABLE(0, 5) = "右侧应力 (kPa)"
        TABLE(0, 6) = "竖向合力设计值 (kN)"
        TABLE(0, 7) = "地基承载力合力设计值 (kN)"

        TABLE(0, 8) = "是否满足要求"
        '获取表格宽度。
        ReDim tablewides(8)
        ' The widths total 2000 + 8 × 1000 = 10000.
        tablewides(0) = 2000
        For jcolumn As Integer = 1 To 8
            tablewides(jcolumn) = 1000
        Next

        Dim I As Integer = 0
        For Each therow In mydataset.Tables("FoundationResult").Rows

            ' Combinations without a name are dropped from this table, unlike in the
            ' overturning, sliding and settlement tables.
            If DesignLoadCombinationNames.ContainsKey(therow("CombinationID")) = True Then
                I += 1
                ' The key is looked up twice, once by ContainsKey and once by the indexer; both
                ' use the same late-bound CombinationID value.
                TABLE(I, 0) = DesignLoadCombinationNames(therow("CombinationID"))
                TABLE(I, 1) = therow("M")
                TABLE(I, 2) = therow("Fv")
                TABLE(I, 3) = therow("Fh")
                TABLE(I, 4) = therow("Sigma1")
                TABLE(I, 5) = therow("Sigma2")
                TABLE(I, 6) = therow("Vd")
                TABLE(I, 7) = therow("fd")
                ' IsoK is shown as 是 or 否 like the other check tables.
                TABLE(I, 8) = If(therow("IsoK"), "是", "否")
            End If
        Next
        SETTING_DOCUMENT.SetFont(New Font("宋体", 10, FontStyle.Regular))
        ' Nine columns match the upper bound 8; unnamed combinations were skipped, so I + 1 may be
        ' less than the array's row count.
        inset_a_table(SETTING_DOCUMENT, TABLE, 9, I + 1, tablewides, 0, Nothing)

    End Sub

    ''' <summary>
    ''' Writes the internal-force chapter: the plate and beam results of every load combination, then
    ''' their envelopes for each combination type.
    ''' </summary>
    Public Sub WRITESETTING_DOCUMENT_ForceCombinationResult()
        SETTING_DOCUMENT.NewPage()
        SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine("第" & IChapter & "章 内力结果")
        ' In the envelope sections, CombinationID values 1 to 5 map to these labels in order. For
        ' example, ID 4 prints the fourth label.
        Dim combinationTypes() As String = {"承载能力极限状态持久组合", "承载能力极限状态短暂组合", "承载能力极限状态地震组合", "正常使用极限状态标准组合", "正常使用极限状态准永久组合"}
        ' sectionNames and tableNames are parallel arrays indexed by isection - 1. The order
        ' plate, beam, plate envelope, beam envelope must match the odd and even test below.
        Dim sectionNames() As String = {"板内力组合值", "梁内力组合值", "板内力包络值", "梁内力包络值"}
        Dim tableNames() As String = {"PlaneForceCombinationResult", "BeamForceCombinationResult", "PlaneForceEnvelopeResult", "BeamForceEnvelopeResult"}
        For isection As Integer = 1 To 4
            ' Odd sections 1 and 3 are plate tables and even sections 2 and 4 are beam tables, so
            ' reordering the arrays would swap the column layouts.
            Dim isPlane As Boolean = (isection Mod 2 = 1)
            SETTING_DOCUMENT.WriteLine()
            SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Left)
            SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
            SETTING_DOCUMENT.WriteLine(IChapter & "." & isection & sectionNames(isection - 1))
            SETTING_DOCUMENT.WriteLine()
            SETTING_DOCUMENT.SetTextAlign(EsWord.EsWordTextAlign.Center)
            SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
            SETTING_DOCUMENT.WriteLine("表 " & sectionNames(isection - 1))
            ' A table name missing from mydataset gives Nothing here and fails at Rows two lines
            ' below.
            Dim thetable As DataTable = mydataset.Tables(tableNames(isection - 1))
            ' A plate table has 5 columns (upper bound 4) and a beam table has 6 (upper bound 5).
            ' The same value sizes TABLE, tablewides and the column count passed to inset_a_table.
            Dim cols As Integer = If(isPlane, 5, 6)
            ReDim TABLE(thetable.Rows.Count, cols - 1)
            ' Sections 1 and 2 list individual combinations, while sections 3 and 4 list envelope
            ' types.
            TABLE(0, 0) = If(isection <= 2, "荷载组合", "组合类型")
            If isPlane Then
                TABLE(0, 1) = "位置"
                TABLE(0, 2) = "M(kNm/m)"
                TABLE(0, 3) = "Q(kN/m)"
                TABLE(0, 4) = "应力S(kPa)"
            Else
                TABLE(0, 1) = "梁"
                TABLE(0, 2) = "弯矩MinM(kNm)"
                TABLE(0, 3) = "弯矩MaxM(kNm)"
                TABLE(0, 4) = "剪力Q(kN)"
                TABLE(0, 5) = "位移U(mm)"
            End If
            ReDim tablewides(cols - 1)
            ' Plate widths total 3000 + 2400 + 3 × 1200 = 9000, with a wide location column. Beam
            ' widths total 3000 + 800 + 4 × 1200 = 8600, with a narrow beam ID column.
            tablewides(0) = 3000
            tablewides(1) = If(isPlane, 2400, 800)
            For jcolumn As Integer = 2 To cols - 1
                tablewides(jcolumn) = 1200
            Next
            Dim I As Integer = 0
            ' The empty filter selects every row, and the sort argument orders them by ascending
            ' CombinationID, so the printed order follows the ID rather than the dataset order.
            For Each therow As DataRow In thetable.Select("", "CombinationID")
                ' The late-bound conversion to Integer throws if CombinationID is DBNull or not
                ' numeric.
                Dim combinationID As Integer = therow("CombinationID")
                Dim combinationName As String
                ' Rows are dropped in two ways. In sections 1 and 2, any ID without a name is
                ' skipped. In sections 3 and 4, any ID outside 1 to 5, such as 0 or 6, is skipped.
                ' Because And does not short-circuit, both bounds are always evaluated, which is
                ' harmless here.
                If isection <= 2 Then
                    If Not DesignLoadCombinationNames.ContainsKey(combinationID) Then Continue For
                    combinationName = DesignLoadCombinationNames(combinationID)
                ElseIf combinationID >= 1 And combinationID <= 5 Then
                    combinationName = combinationTypes(combinationID - 1)
                Else
                    Continue For
                End If
                I += 1
                TABLE(I, 0) = combinationName
                If isPlane Then
                    ' Where PlaneLocationNames has an entry for the location, its name is shown;
                    ' otherwise the raw Location value is printed.
                    TABLE(I, 1) = If(PlaneLocationNames.ContainsKey(therow("Location")), PlaneLocationNames(therow("Location")), therow("Location"))
                    TABLE(I, 2) = therow("M")
                    TABLE(I, 3) = therow("Q")
                    TABLE(I, 4) = therow("S")
                Else
                    ' BeamID is printed as stored, with no name lookup.
                    TABLE(I, 1) = therow("BeamID")
                    TABLE(I, 2) = therow("MinM")
                    TABLE(I, 3) = therow("MaxM")
                    TABLE(I, 4) = therow("MaxQ")
                    TABLE(I, 5) = therow("Maxu")
                End If
            Next
            SETTING_DOCUMENT.SetFont(New Font("宋体", 10, FontStyle.Regular))
            ' Each pass re-dimensions TABLE and tablewides, so the four sections never share
            ' leftover cells or widths.
            inset_a_table(SETTING_DOCUMENT, TABLE, cols, I + 1, tablewides, 0, Nothing)
        Next
    End Sub
End Class
