' Writes the engineering-conditions chapter of the report into SETTING_DOCUMENT, in a fixed order
' of headings, text lines, tables and images. Values come from two places: the tables returned by
' EasyDB.StructureKit.GetData() and the form's mydataset. Each table is built in the shared TABLE
' array, with row 0 holding the headers and tablewides holding one width per column. It is then
' passed to inset_a_table with its column count followed by its row count. Both arrays are
' re-dimensioned before every table, so nothing from a previous table carries over. Section
' numbers are IChapter followed by iCount, which is increased before each new section.
Imports System.IO
Imports EasyDB
Imports Easy
Imports Easy.EsWord

Partial Public Class FrmReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a new page and then writes every section in sequence. Several lookups index their
    ''' Select result with (0), for example BucketArrayResult, CohesionBucketType, Material and
    ''' SoilParameter. Each of these needs a matching row, or the empty array throws
    ''' IndexOutOfRangeException. The same applies to the Rows(0) and Rows(1) reads. Any exception
    ''' stops the chapter partway, and whatever was already written stays in the document.
    ''' </summary>
    Public Sub WRITESETTING_DOCUMENT_Parameter()
        SETTING_DOCUMENT.NewPage()
        ' iCount numbers the second-level sections and is increased once per section. iSubCount is
        ' never changed and is used only in the design water level sub-heading.
        Dim iCount As Integer = 1
        Dim iSubCount As Integer = 1
        ' Directory of the executing assembly. Every image is loaded from an "image" folder
        ' beneath it, so those files must be deployed next to the binary. Image.FromFile throws if
        ' a file is missing.
        Dim currentDir = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

        ' Grid lines of type 1, split by direction and sorted by x. Only their counts are used
        ' below. The number of lines in a direction plus one gives the number of cells along that
        ' side.
        Dim dr_X_Array() As DataRow = EasyDB.StructureKit.GetData().Tables("DownBucketFloorGridSystem").Select("Type=1 and Direction=1", "x")
        Dim dr_Y_Array() As DataRow = EasyDB.StructureKit.GetData().Tables("DownBucketFloorGridSystem").Select("Type=1 and Direction=2", "x")

        Dim BucketRowCount As Double = dr_X_Array.Length + 1
        Dim BucketColCount As Double = dr_Y_Array.Length + 1
        ' Compartment count shown in the lower bucket table. For example, 2 lines in direction 1
        ' and 3 in direction 2 give (2+1) × (3+1) = 12. With no grid lines at all the count is 1.
        Dim TotalBucketNumber As Double = BucketRowCount * BucketColCount

        Dim drBucketPara As DataRow = EasyDB.StructureKit.GetData().Tables("BucketParameter").Rows(0)

        ' This array is used only for its length. The three caulking rows are taken by position in
        ' table order (Rows(0), Rows(1) and the last row), not by the ID order of this Select.
        ' With exactly two rows, B1 and B2 are the same row. With one row, Rows(1) throws.
        Dim CaulkingParameterArray As DataRow() = EasyDB.StructureKit.GetData().Tables("CaulkingParameter").Select("", "ID")
        Dim CaulkingPar_A As DataRow = EasyDB.StructureKit.GetData().Tables("CaulkingParameter").Rows(0)
        Dim CaulkingPar_B1 As DataRow = EasyDB.StructureKit.GetData().Tables("CaulkingParameter").Rows(1)
        Dim CaulkingPar_B2 As DataRow = EasyDB.StructureKit.GetData().Tables("CaulkingParameter").Rows(CaulkingParameterArray.Length - 1)

        ' The groyne and bucket numbers are read from mydataset rather than GetData(). Together
        ' they select the single BucketArrayResult row that describes the bucket being reported.
        ' The filter text is built by concatenation, so both values appear in it as plain numbers.
        Dim groyneID As Integer = mydataset.Tables("BucketParameter").Rows(0).Item("ComputerGroyneNumber")
        Dim bucketID As Integer = mydataset.Tables("BucketParameter").Rows(0).Item("ComputerBucketNumber")
        Dim drBucket As DataRow = EasyDB.StructureKit.GetData().Tables("BucketArrayResult").Select("GroyneID=" & groyneID & " and Index=" & bucketID)(0)


        ' Chapter title is centred, 14 pt bold. Every section heading after it is left-aligned, 12
        ' pt bold, with regular text beneath.
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14, Drawing.FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine("第" & IChapter & "章 工程条件参数")

        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignLeft)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & iCount & " 基本参数")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("  计算执行标准：《码头结构设计规范》JTS 167-2018")
        SETTING_DOCUMENT.WriteLine("                《水运工程地基设计规范》JTS 147-2017")
        SETTING_DOCUMENT.WriteLine("                《建筑地基基础设计规范》GB 50007-2011")
        SETTING_DOCUMENT.WriteLine("                《水运工程地基设计规范》JTS 147-2017")
        SETTING_DOCUMENT.WriteLine("                《港口与航道水文规范》JTS 145-2015")
        SETTING_DOCUMENT.WriteLine("                《水运工程混凝土结构设计规范》JTS 151-2011")

        SETTING_DOCUMENT.WriteLine("")
        ' Each value is read from Rows(0) of its table and concatenated as it is stored, with no
        ' rounding or formatting.
        SETTING_DOCUMENT.WriteLine("  结构重要性等级:" & EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("StructureGrade") & "级")
        SETTING_DOCUMENT.WriteLine("  结构重要性系数: " & EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("StructureImportanceCoeffcient1"))
        SETTING_DOCUMENT.WriteLine("  地基抗力分项系数:" & EasyDB.StructureKit.GetData().Tables("WallAnalyseParameter").Rows(0)("FoundationResitanceCoefficient"))
        SETTING_DOCUMENT.WriteLine("  结构前泥面高程（m）:" & EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("StructureFrontUpLevel"))
        SETTING_DOCUMENT.WriteLine("  地面荷载（KPa）:" & EasyDB.StructureKit.GetData().Tables("BucketParameter").Rows(0)("GroundLoad"))
        ' The stored value is used directly as the condition, so it must convert to Boolean. When
        ' it does, the four seismic lines are written; otherwise a single line stating that
        ' seismic force is not considered is written.
        If EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("WithSeismic") Then
            SETTING_DOCUMENT.WriteLine("  考虑地震力：")
            SETTING_DOCUMENT.WriteLine("  地震烈度：" & EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("SeismicIntensity"))
            SETTING_DOCUMENT.WriteLine("  综合影响系数c：" & EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("SeismicC"))
            SETTING_DOCUMENT.WriteLine("  水平地震加速度系数KH：" & EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("SeismicKh"))
            SETTING_DOCUMENT.WriteLine("  竖向地震加速度系数KV：" & EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("SeismicKv"))
        Else
            SETTING_DOCUMENT.WriteLine("  不考虑地震力")
        End If

        '水文信息
        iCount = iCount + 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignLeft)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & iCount & " 水文资料")
        ' The only third-level heading in the chapter. For example, with IChapter = 3 it reads
        ' "3.2.1设计水位".
        SETTING_DOCUMENT.WriteLine(IChapter & "." & iCount & "." & iSubCount & "设计水位")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 水文资料")
        ' ReDim takes upper bounds, so this gives Rows.Count+1 rows and 7 columns: a header row
        ' plus room for every water level. Only rows with ID>0 are filled, and only iIndex+1 rows
        ' are passed on, so unused rows are never output.
        ReDim TABLE(mydataset.Tables("WaterLevel").Rows.Count, 6)
        TABLE(0, 0) = "水位名称"
        TABLE(0, 1) = "水位高程(m)"
        TABLE(0, 2) = "剩余水头(m)"
        TABLE(0, 3) = "墙底水头(m)"
        TABLE(0, 4) = "波高(m)"
        TABLE(0, 5) = "波长(m)"
        TABLE(0, 6) = "波周期(s)"
        ' Seven widths: the name column is 1500 and the six value columns are 1000 each.
        ReDim tablewides(6)
        tablewides(0) = 1500
        For i = 1 To 6
            tablewides(i) = 1000
        Next
        Dim iIndex As Integer = 0
        ' Rows with ID 0 or below are left out. Rows appear in the default order Select returns,
        ' and values are copied unrounded.
        For Each dr_Level As DataRow In mydataset.Tables("WaterLevel").Select("ID>0")
            iIndex = iIndex + 1
            TABLE(iIndex, 0) = dr_Level.Item("Name")
            TABLE(iIndex, 1) = dr_Level.Item("WaterLevel")
            TABLE(iIndex, 2) = dr_Level.Item("WaterHead")
            TABLE(iIndex, 3) = dr_Level.Item("BottomWaterHead")
            TABLE(iIndex, 4) = dr_Level.Item("WaveH")
            TABLE(iIndex, 5) = dr_Level.Item("WaveL")
            TABLE(iIndex, 6) = dr_Level.Item("WaveT")
        Next

        SETTING_DOCUMENT.SetFont(New Font("宋体", 10, Drawing.FontStyle.Regular))
        ' Seven columns; header row plus one row per water level that was filled.
        inset_a_table(SETTING_DOCUMENT, TABLE, 7, iIndex + 1, tablewides)
        ' Uses the same {\super 3} markup as the table headers for the cubed unit.
        SETTING_DOCUMENT.WriteLine("  水重度（kN/m{\super 3}）：" & EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("WaterWeight"))


        '土层物理指标
        iCount = iCount + 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignLeft)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & iCount & " 土层物理指标")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 土层指标")
        ' Same sizing pattern as the water level table, with 11 columns: name plus ten soil
        ' properties.
        ReDim TABLE(mydataset.Tables("SoilParameter").Rows.Count, 10)
        TABLE(0, 0) = "土层名称"
        TABLE(0, 1) = "水上重度(kN/m{\super 3})"
        TABLE(0, 2) = "水下重度(kN/m{\super 3})"
        TABLE(0, 3) = "水上摩擦角(°)"
        TABLE(0, 4) = "水下摩擦角(°)"
        TABLE(0, 5) = "水上粘结力(kPa)"
        TABLE(0, 6) = "水下粘结力(kPa)"
        TABLE(0, 7) = "侧摩阻力(kPa)"
        TABLE(0, 8) = "端阻力(kPa)"
        TABLE(0, 9) = "地基M系数(kN/m{\super 3})"
        TABLE(0, 10) = "压缩模量(kPa)"
        ReDim tablewides(10)
        tablewides(0) = 1000
        For i = 1 To 10
            tablewides(i) = 800
        Next
        iIndex = 0
        ' Maps soil ID to name and is read by the compression tables below, so only layers with
        ' ID>0 can be looked up. Dictionary.Add throws if two such rows share an ID.
        Dim SoilNameDic As New Dictionary(Of Integer, String)
        For Each DR_Soil As DataRow In mydataset.Tables("SoilParameter").Select("ID>0")
            iIndex = iIndex + 1
            TABLE(iIndex, 0) = DR_Soil.Item("Name")
            TABLE(iIndex, 1) = DR_Soil.Item("OverWaterWeight")
            TABLE(iIndex, 2) = DR_Soil.Item("UnderWaterWeight")
            TABLE(iIndex, 3) = DR_Soil.Item("OverWaterPhi")
            TABLE(iIndex, 4) = DR_Soil.Item("UnderWaterPhi")
            TABLE(iIndex, 5) = DR_Soil.Item("OverWaterC")
            TABLE(iIndex, 6) = DR_Soil.Item("UnderWaterC")
            TABLE(iIndex, 7) = DR_Soil.Item("SideResistance")
            TABLE(iIndex, 8) = DR_Soil.Item("EndResistance")
            TABLE(iIndex, 9) = DR_Soil.Item("M")
            TABLE(iIndex, 10) = DR_Soil.Item("ES")
            SoilNameDic.Add(DR_Soil.Item("ID"), DR_Soil.Item("Name"))
        Next
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))
        ' Eleven columns; header plus the filled soil rows.
        inset_a_table(SETTING_DOCUMENT, TABLE, 11, iIndex + 1, tablewides)
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 压缩指标")
        ' Sequence position (key) to soil ID (value) for the layers found in SoilEP, in table
        ' order. Key 0 is seeded with 0, which means no layer has been found yet.
        Dim SoilIDDic As New Dictionary(Of Integer, Integer) '土层ID
        Dim SoilPointCount As Integer = 0 '当前土层p数据点数
        SoilIDDic.Add(0, 0)
        ' A new entry is made only when a row's ID differs from the most recently listed ID, so
        ' the rows must be grouped by ID. For example, IDs 1,1,2,2,3 give {0:1, 1:2, 2:3}. Leading
        ' rows with ID 0 are skipped because 0 matches the seed.
        For Each dr As DataRow In mydataset.Tables("SoilEP").Rows
            If SoilIDDic(0) = 0 And dr("ID") <> 0 Then
                SoilIDDic(0) = dr("ID")
            ElseIf dr("ID") <> SoilIDDic(SoilIDDic.Count - 1) Then
                ' Assigning through the indexer with key Count adds the next sequence position.
                ' This keeps the keys contiguous from 0 for the loop below.
                SoilIDDic(SoilIDDic.Count) = dr("ID")
            End If
        Next
        ' If no nonzero ID was found, no compression tables are written and only the caption
        ' appears.
        If SoilIDDic(0) <> 0 Then
            For i = 0 To SoilIDDic.Count - 1
                ' This holds the point count of the current layer only. The
                ' table has two rows and count+2 columns: column 0 holds the layer name, column 1
                ' the P and e labels, and the points start at column 2. Four points fill columns 0
                ' to 5, so 6 columns are passed to inset_a_table below.
                SoilPointCount = mydataset.Tables("SoilEP").Select("ID=" & SoilIDDic(i)).Count
                ReDim TABLE(1, SoilPointCount + 1)
                TABLE(0, 0) = "土层名称"
                TABLE(1, 0) = "土层名称"
                TABLE(0, 1) = "P(kPa)"
                TABLE(1, 1) = "孔隙比e"
                ReDim tablewides(SoilPointCount + 1)
                tablewides(0) = 1500
                ' Widths for every point column. Column 0 is 1500 and each following column is
                ' 1000.
                For iP = 1 To SoilPointCount + 1
                    tablewides(iP) = 1000
                Next
                Dim colIndex As Integer = 1
                ' colIndex starts at 1, so the first point lands in column 2. The name cells are
                ' rewritten on every row with the same value. SoilNameDic.Item throws
                ' KeyNotFoundException if the layer ID is missing from the soil table built above.
                For Each dr_soil_ep As DataRow In mydataset.Tables("SoilEP").Select("ID=" & SoilIDDic(i))
                    colIndex = colIndex + 1
                    TABLE(0, 0) = SoilNameDic.Item(dr_soil_ep.Item("ID"))
                    TABLE(1, 0) = SoilNameDic.Item(dr_soil_ep.Item("ID"))
                    TABLE(0, colIndex) = dr_soil_ep.Item("P")
                    TABLE(1, colIndex) = dr_soil_ep.Item("e")
                Next
                SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))
                ' One two-row table per layer, written one after another under the single caption.
                inset_a_table(SETTING_DOCUMENT, TABLE, SoilPointCount + 2, 2, tablewides)
            Next

        End If
        SETTING_DOCUMENT.WriteLine("")


        '荷载组合
        iCount = iCount + 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignLeft)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & iCount & " 荷载组合")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("表 荷载组合")

        ' Sized for every combination row plus a header. Only rows whose ID is a key of
        ' dicCombinationType are filled and passed on.
        ReDim TABLE(mydataset.Tables("DesignLoadCombinationList").Rows.Count, 1)
        TABLE(0, 0) = "组合类型" : TABLE(0, 1) = "荷载组合与分项系数"
        ReDim tablewides(1) : tablewides(0) = 2000 : tablewides(1) = 5000
        iIndex = 0
        ' Combination IDs 1 to 5 map to their limit-state names. Rows with any other ID are
        ' skipped by the Continue For below.
        Dim dicCombinationType As New Dictionary(Of Integer, String) '组合类型字典
        dicCombinationType.Add(1, "承载能力极限状态持久组合")
        dicCombinationType.Add(2, "承载能力极限状态短暂组合")
        dicCombinationType.Add(3, "承载能力极限状态地震组合")
        dicCombinationType.Add(4, "正常使用极限状态标准组合")
        dicCombinationType.Add(5, "正常使用极限状态准永久组合")
        For Each dr_List As DataRow In mydataset.Tables("DesignLoadCombinationList").Select("")
            If dicCombinationType.ContainsKey(dr_List.Item("ID")) = False Then Continue For
            iIndex = iIndex + 1
            TABLE(iIndex, 0) = dicCombinationType(dr_List.Item("ID"))

            ' Each of the ten load slots contributes "name×coefficient" when its LoadID is
            ' nonzero, and nothing otherwise. Slots 2 to 10 carry a leading "+". Example:
            ' LoadID1=1 with Coeff1 1.2 and LoadID3=4 with Coeff3 1.4 give
            ' LoadNames(1)&"×1.2+"&LoadNames(4)&"×1.4". If slot 1 is empty, the text begins with
            ' "+".
            Dim s1 As String : If dr_List.Item("LoadID1") <> 0 Then s1 = LoadNames(dr_List.Item("LoadID1")) & "×" & dr_List.Item("Coeff1") Else s1 = ""
            Dim s2 As String : If dr_List.Item("LoadID2") <> 0 Then s2 = "+" & LoadNames(dr_List.Item("LoadID2")) & "×" & dr_List.Item("Coeff2") Else s2 = ""
            Dim s3 As String : If dr_List.Item("LoadID3") <> 0 Then s3 = "+" & LoadNames(dr_List.Item("LoadID3")) & "×" & dr_List.Item("Coeff3") Else s3 = ""
            Dim s4 As String : If dr_List.Item("LoadID4") <> 0 Then s4 = "+" & LoadNames(dr_List.Item("LoadID4")) & "×" & dr_List.Item("Coeff4") Else s4 = ""
            Dim s5 As String : If dr_List.Item("LoadID5") <> 0 Then s5 = "+" & LoadNames(dr_List.Item("LoadID5")) & "×" & dr_List.Item("Coeff5") Else s5 = ""
            Dim s6 As String : If dr_List.Item("LoadID6") <> 0 Then s6 = "+" & LoadNames(dr_List.Item("LoadID6")) & "×" & dr_List.Item("Coeff6") Else s6 = ""
            Dim s7 As String : If dr_List.Item("LoadID7") <> 0 Then s7 = "+" & LoadNames(dr_List.Item("LoadID7")) & "×" & dr_List.Item("Coeff7") Else s7 = ""
            Dim s8 As String : If dr_List.Item("LoadID8") <> 0 Then s8 = "+" & LoadNames(dr_List.Item("LoadID8")) & "×" & dr_List.Item("Coeff8") Else s8 = ""
            Dim s10 As String : If dr_List.Item("LoadID10") <> 0 Then s10 = "+" & LoadNames(dr_List.Item("LoadID10")) & "×" & dr_List.Item("Coeff10") Else s10 = ""
            Dim s9 As String : If dr_List.Item("LoadID9") <> 0 Then s9 = "+" & LoadNames(dr_List.Item("LoadID9")) & "×" & dr_List.Item("Coeff9") Else s9 = ""
            ' Joined in slot order 1 to 10, even though s10 is computed before s9.
            TABLE(iIndex, 1) = s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10
        Next
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))
        ' Two columns; header plus one row per recognised combination.
        inset_a_table(SETTING_DOCUMENT, TABLE, 2, iIndex + 1, tablewides)


        '计算控制参数
        iCount = iCount + 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignLeft)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & iCount & " 计算控制参数")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("  被动土压力折减系数为：" & EasyDB.StructureKit.GetData().Tables("WallAnalyseParameter").Rows(0)("PassiveSoilPressureReduceCoeff"))


        iCount = iCount + 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignLeft)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Bold))
        ' The section that follows holds the structural form: the overview image, then one table
        ' per part of the bucket.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & iCount & " 围堤结构形式")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        ' Each image is placed centred at the size given by the last two arguments to PutImage.
        SETTING_DOCUMENT.PutImage(Drawing.Image.FromFile(IO.Path.Combine(currentDir, "image", "防波堤.png")), 450, 265)
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignLeft)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, Drawing.FontStyle.Regular))


        ' Texts for the last two columns of the bucket info table. With no connecting bucket, the
        ' type cell stays empty.
        Dim upBucketFengHao As String
        Dim upBucketName As String
        If drBucket("IsUpBucket") = 0 Then
            upBucketFengHao = ""
            upBucketName = "无衔接筒"
        Else
            ' The type name is looked up only when the bucket has a connecting bucket. A
            ' CohesionBucketType ID with no matching row throws here.
            Dim drCohesionBucketType As DataRow = EasyDB.StructureKit.GetData().Tables("CohesionBucketType").Select("ID=" & drBucket("CohesionBucketType"))(0)
            upBucketFengHao = "类型为" & drCohesionBucketType("Name") & ","
            upBucketName = "有衔接筒"
        End If

        ' Provides the plate type name for the info table.
        Dim drAisleOrWavesPlateType As DataRow = EasyDB.StructureKit.GetData().Tables("AisleOrWavesPlateType").Select("ID=" & drBucket("AisleOrWavesPlateType"))(0)

        ' Two rows by seven columns. The coordinate column is widened to 4000 because it holds the
        ' Axis text.
        ReDim TABLE(1, 6)
        ReDim tablewides(6)
        For i = 0 To 6
            tablewides(i) = 800
        Next
        tablewides(2) = 4000
        TABLE(0, 0) = "防波堤段编号" : TABLE(0, 1) = "桶编号" : TABLE(0, 2) = "坐标" : TABLE(0, 3) = "走道板类型" : TABLE(0, 4) = "有无衔接桶" : TABLE(0, 5) = "衔接桶类型" : TABLE(0, 6) = "下桶底部高程(m)"
        TABLE(1, 0) = drBucket("GroyneID") : TABLE(1, 1) = drBucket("Index") : TABLE(1, 2) = drBucket("Axis") : TABLE(1, 3) = drAisleOrWavesPlateType("Name") : TABLE(1, 4) = upBucketName : TABLE(1, 5) = upBucketFengHao : TABLE(1, 6) = drBucket("DownBucketHeight")
        SETTING_DOCUMENT.WriteLine("表 当前计算桶单元信息")
        inset_a_table(SETTING_DOCUMENT, TABLE, 7, 2, tablewides)
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.PutImage(Drawing.Image.FromFile(IO.Path.Combine(currentDir, "image", "结构断面.png")), 450, 218)
        SETTING_DOCUMENT.WriteLine("")

        '下桶
        Dim FillMaterialID As Integer = drBucketPara.Item("MaterialID")
        ' These ID reads are repeated at the next two lines; the lookups below use the second
        ' pair.
        Dim FillBucketInSoilID As Integer = drBucketPara.Item("BucketInSoilID")
        Dim FillMaterialID2 As Integer = drBucketPara.Item("MaterialID")
        Dim FillBucketInSoilID2 As Integer = drBucketPara.Item("BucketInSoilID")
        Dim CohesionBucketInSoilID As Integer = drBucketPara.Item("CohesionBucketInSoilID")

        ' Each lookup is indexed with (0) when the table is filled, so each ID must have a
        ' matching row.
        Dim dr_material() As DataRow = EasyDB.StructureKit.GetData().Tables("Material").Select("ID=" & FillMaterialID2)
        Dim drsoilparameter() As DataRow = EasyDB.StructureKit.GetData().Tables("SoilParameter").Select("ID=" & FillBucketInSoilID2)
        Dim drsoilparameter2() As DataRow = EasyDB.StructureKit.GetData().Tables("SoilParameter").Select("ID=" & CohesionBucketInSoilID)

        ' Section parameter table: two rows by twelve columns. Nine columns hold dimensions
        ' rounded to one decimal; the last three hold material and fill names.
        ReDim TABLE(1, 11)
        ReDim tablewides(11)
        For i = 0 To 11
            tablewides(i) = 800
        Next
        TABLE(0, 0) = "下桶顶面高程(m)"
        TABLE(0, 1) = "H1(m)"
        TABLE(0, 2) = "B0(m)"
        TABLE(0, 3) = "H2(m)"
        TABLE(0, 4) = "H3(m)"
        TABLE(0, 5) = "ZL(m)"
        TABLE(0, 6) = "Zh1(m)"
        TABLE(0, 7) = "Zh2(m)"
        TABLE(0, 8) = "Dx(m)"
        TABLE(0, 9) = "桶基础材料"
        TABLE(0, 10) = "标准桶填料"
        TABLE(0, 11) = "衔接桶填料"
        ' Math.Round with one digit uses the default to-even midpoint rule, so 2.25 becomes 2.2
        ' and 2.35 becomes 2.4.
        TABLE(1, 0) = Math.Round(drBucketPara.Item("DownBucketFloorLevel"), 1)
        TABLE(1, 1) = Math.Round(drBucketPara.Item("DownBucketHeight"), 1)
        TABLE(1, 2) = Math.Round(drBucketPara.Item("DownBucketWallH"), 1)
        TABLE(1, 3) = Math.Round(drBucketPara.Item("DownBucketFloorH1"), 1)
        TABLE(1, 4) = Math.Round(drBucketPara.Item("DownBucketFloorH2"), 1)
        ' ZL is half the difference between the bottom and top diameters. For example, (12.0 −
        ' 8.0) / 2 = 2.0.
        TABLE(1, 5) = Math.Round((drBucketPara.Item("UpBucketBottomD") - drBucketPara.Item("UpBucketTopD")) / 2, 1)
        TABLE(1, 6) = Math.Round(drBucketPara.Item("UpBucketBottomH1"), 1)
        TABLE(1, 7) = Math.Round(drBucketPara.Item("UpBucketBottomH2"), 1)
        TABLE(1, 8) = Math.Round(drBucketPara.Item("UpBucketToEnhanceDx"), 1)
        TABLE(1, 9) = dr_material(0)("Name")
        TABLE(1, 10) = drsoilparameter(0)("Name")
        TABLE(1, 11) = drsoilparameter2(0)("Name")
        SETTING_DOCUMENT.WriteLine("表 断面参数")
        inset_a_table(SETTING_DOCUMENT, TABLE, 12, 2, tablewides)

        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.PutImage(Drawing.Image.FromFile(IO.Path.Combine(currentDir, "image", "下桶.png")), 450, 218)
        SETTING_DOCUMENT.WriteLine("")
        ' Lower bucket table: eight columns. The compartment count comes from the grid-line
        ' product computed at the start. The two chamfer angles are written unrounded.
        ReDim TABLE(1, 7)
        ReDim tablewides(7)
        For i = 0 To 7
            tablewides(i) = 800
        Next
        TABLE(0, 0) = "L(m)"
        TABLE(0, 1) = "W(m)"
        TABLE(0, 2) = "隔舱数"
        TABLE(0, 3) = "Dx1(m)"
        TABLE(0, 4) = "Dx2(m)"
        TABLE(0, 5) = "ɑ1(°)"
        TABLE(0, 6) = "ɑ2(°)"
        TABLE(0, 7) = "Dx(m)"
        TABLE(1, 0) = Math.Round(drBucketPara.Item("DownBucketL"), 1)
        TABLE(1, 1) = Math.Round(drBucketPara.Item("DownBucketB"), 1)
        TABLE(1, 2) = TotalBucketNumber
        TABLE(1, 3) = Math.Round(drBucketPara.Item("ArcedgeChamferingD1"), 1)
        TABLE(1, 4) = Math.Round(drBucketPara.Item("ArcedgeChamferingD2"), 1)
        TABLE(1, 5) = drBucketPara.Item("ArcedgeChamferingAngle1")
        TABLE(1, 6) = drBucketPara.Item("ArcedgeChamferingAngle2")
        TABLE(1, 7) = Math.Round(drBucketPara.Item("DownDivisionPlateD"), 1)
        SETTING_DOCUMENT.WriteLine("表 下桶参数")
        inset_a_table(SETTING_DOCUMENT, TABLE, 8, 2, tablewides)

        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.PutImage(Drawing.Image.FromFile(IO.Path.Combine(currentDir, "image", "上桶.png")), 450, 218)
        SETTING_DOCUMENT.WriteLine("")

        ' Upper bucket table: nine columns, all rounded to one decimal.
        ReDim TABLE(1, 8)
        ReDim tablewides(8)
        For i = 0 To 8
            tablewides(i) = 800
        Next
        TABLE(0, 0) = "UPD(m)"
        TABLE(0, 1) = "t(m)"
        TABLE(0, 2) = "DH(m)"
        TABLE(0, 3) = "DB(m)"
        TABLE(0, 4) = "b(m)"
        TABLE(0, 5) = "DL(m)"
        TABLE(0, 6) = "Dh1(m)"
        TABLE(0, 7) = "Dh2(m)"
        TABLE(0, 8) = "b(m)"
        TABLE(1, 0) = Math.Round(drBucketPara.Item("UpBucketTopD"), 1)
        TABLE(1, 1) = Math.Round(drBucketPara.Item("UPBucketWallH"), 1)
        TABLE(1, 2) = Math.Round(drBucketPara.Item("UPBucketConnectionDB"), 1)
        TABLE(1, 3) = Math.Round(drBucketPara.Item("UPBucketConnectionDL"), 1)
        TABLE(1, 4) = Math.Round(drBucketPara.Item("UPBucketConnectionDX"), 1)
        TABLE(1, 5) = Math.Round(drBucketPara.Item("UPBucketFlangeDL"), 1)
        TABLE(1, 6) = Math.Round(drBucketPara.Item("UPBucketFlangeDh1"), 1)
        TABLE(1, 7) = Math.Round(drBucketPara.Item("UPBucketFlangeDh2"), 1)
        TABLE(1, 8) = Math.Round(drBucketPara.Item("UPBucketFlangeDx"), 1)
        SETTING_DOCUMENT.WriteLine("表 上桶参数")
        inset_a_table(SETTING_DOCUMENT, TABLE, 9, 2, tablewides)

        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        ' Drawn smaller than the other images, at 100 by 102.
        SETTING_DOCUMENT.PutImage(Drawing.Image.FromFile(IO.Path.Combine(currentDir, "image", "梁.png")), 100, 102)
        SETTING_DOCUMENT.WriteLine("")

        ' Strengthening beam table: five columns rounded to one decimal.
        ReDim TABLE(1, 4)
        ReDim tablewides(4)
        For i = 0 To 4
            tablewides(i) = 800
        Next
        TABLE(0, 0) = "B(m)"
        TABLE(0, 1) = "H(m)"
        TABLE(0, 2) = "b1"
        TABLE(0, 3) = "H1(m)"
        TABLE(0, 4) = "H2(m)"

        TABLE(1, 0) = Math.Round(drBucketPara.Item("DownBeamB"), 1)
        TABLE(1, 1) = Math.Round(drBucketPara.Item("DownBeamH"), 1)
        TABLE(1, 2) = Math.Round(drBucketPara.Item("DownBeamB1"), 1)
        TABLE(1, 3) = Math.Round(drBucketPara.Item("DownBeamH1"), 1)
        TABLE(1, 4) = Math.Round(drBucketPara.Item("DownBeamH2"), 1)
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.WriteLine("表 加强梁参数")
        inset_a_table(SETTING_DOCUMENT, TABLE, 5, 2, tablewides)
        SETTING_DOCUMENT.WriteLine("")

        ' Partition plate table. Its b1 column takes the same DownBeamB1 value as the beam table
        ' above.
        ReDim TABLE(1, 4)
        ReDim tablewides(4)
        For i = 0 To 4
            tablewides(i) = 800
        Next
        TABLE(0, 0) = "B(m)"
        TABLE(0, 1) = "H(m)"
        TABLE(0, 2) = "b1"
        TABLE(0, 3) = "H1(m)"
        TABLE(0, 4) = "H2(m)"

        TABLE(1, 0) = Math.Round(drBucketPara.Item("DownDivisionPlateB"), 1)
        TABLE(1, 1) = Math.Round(drBucketPara.Item("DownDivisionPlateH"), 1)
        TABLE(1, 2) = Math.Round(drBucketPara.Item("DownBeamB1"), 1)
        TABLE(1, 3) = Math.Round(drBucketPara.Item("DownDivisionPlateH1"), 1)
        TABLE(1, 4) = Math.Round(drBucketPara.Item("DownDivisionPlateH2"), 1)
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.WriteLine("表 隔舱板参数")
        inset_a_table(SETTING_DOCUMENT, TABLE, 5, 2, tablewides)
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.PutImage(Drawing.Image.FromFile(IO.Path.Combine(currentDir, "image", "堵缝整体.png")), 450, 113)
        SETTING_DOCUMENT.WriteLine("")
        ' Four rows by twelve columns: a header plus the three caulking types. All three share
        ' HoleDiameter, RelativeDistance, and b0/b1 from the first caulking row. Type one writes 0
        ' for k2 and h1. Types two and three take L1 to h2 from rows B1 and B2.
        ReDim TABLE(3, 11)
        ReDim tablewides(11)
        For i = 0 To 11
            tablewides(i) = 800
        Next
        TABLE(0, 0) = "堵缝板类型"
        TABLE(0, 1) = "钻孔直径D(m)"
        TABLE(0, 2) = "BB0(m)"
        TABLE(0, 3) = "b0(m)"
        TABLE(0, 4) = "b1(m)"
        TABLE(0, 5) = "L1(m)"
        TABLE(0, 6) = "L2(m)"
        TABLE(0, 7) = "L3(m)"
        TABLE(0, 8) = "k1(m)"
        TABLE(0, 9) = "k2(m)"
        TABLE(0, 10) = "h1(m)"
        TABLE(0, 11) = "h2(m)"
        TABLE(1, 0) = "堵缝板类型一"
        TABLE(1, 1) = drBucketPara.Item("HoleDiameter")
        TABLE(1, 2) = Math.Round(drBucketPara.Item("RelativeDistance"), 1)
        TABLE(1, 3) = Math.Round(CaulkingPar_A.Item("b0"), 1)
        TABLE(1, 4) = Math.Round(CaulkingPar_A.Item("b1"), 1)
        TABLE(1, 5) = Math.Round(CaulkingPar_A.Item("L1"), 1)
        TABLE(1, 6) = Math.Round(CaulkingPar_A.Item("L2"), 1)
        TABLE(1, 7) = Math.Round(CaulkingPar_A.Item("L3"), 1)
        TABLE(1, 8) = Math.Round(CaulkingPar_A.Item("k1"), 1)
        TABLE(1, 9) = 0
        TABLE(1, 10) = 0
        TABLE(1, 11) = Math.Round(CaulkingPar_A.Item("h2"), 1)
        TABLE(2, 0) = "堵缝板类型二"
        TABLE(2, 1) = drBucketPara.Item("HoleDiameter")
        TABLE(2, 2) = Math.Round(drBucketPara.Item("RelativeDistance"), 1)
        TABLE(2, 3) = Math.Round(CaulkingPar_A.Item("b0"), 1)
        TABLE(2, 4) = Math.Round(CaulkingPar_A.Item("b1"), 1)
        TABLE(2, 5) = Math.Round(CaulkingPar_B1.Item("L1"), 1)
        TABLE(2, 6) = Math.Round(CaulkingPar_B1.Item("L2"), 1)
        TABLE(2, 7) = Math.Round(CaulkingPar_B1.Item("L3"), 1)
        TABLE(2, 8) = Math.Round(CaulkingPar_B1.Item("k1"), 1)
        TABLE(2, 9) = Math.Round(CaulkingPar_B1.Item("k2"), 1)
        TABLE(2, 10) = Math.Round(CaulkingPar_B1.Item("h1"), 1)
        TABLE(2, 11) = Math.Round(CaulkingPar_B1.Item("h2"), 1)
        TABLE(3, 0) = "堵缝板类型三"
        TABLE(3, 1) = drBucketPara.Item("HoleDiameter")
        TABLE(3, 2) = Math.Round(drBucketPara.Item("RelativeDistance"), 1)
        TABLE(3, 3) = Math.Round(CaulkingPar_A.Item("b0"), 1)
        TABLE(3, 4) = Math.Round(CaulkingPar_A.Item("b1"), 1)
        TABLE(3, 5) = Math.Round(CaulkingPar_B2.Item("L1"), 1)
        TABLE(3, 6) = Math.Round(CaulkingPar_B2.Item("L2"), 1)
        TABLE(3, 7) = Math.Round(CaulkingPar_B2.Item("L3"), 1)
        TABLE(3, 8) = Math.Round(CaulkingPar_B2.Item("k1"), 1)
        TABLE(3, 9) = Math.Round(CaulkingPar_B2.Item("k2"), 1)
        TABLE(3, 10) = Math.Round(CaulkingPar_B2.Item("h1"), 1)
        TABLE(3, 11) = Math.Round(CaulkingPar_B2.Item("h2"), 1)
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.WriteLine("表 堵缝类型")
        ' Twelve columns, four rows.
        inset_a_table(SETTING_DOCUMENT, TABLE, 12, 4, tablewides)
        SETTING_DOCUMENT.WriteLine("")

        ' The plate dimension row is selected by the same AisleOrWavesPlateType value that picked
        ' the type name earlier.
        Dim drAisleOrWavesPlate As DataRow = EasyDB.StructureKit.GetData().Tables("AisleOrWavesPlate").Select("ID=" & drBucket("AisleOrWavesPlateType"))(0)
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.PutImage(Drawing.Image.FromFile(IO.Path.Combine(currentDir, "image", "走道板.png")), 450, 149)
        SETTING_DOCUMENT.WriteLine("")

        ' Walkway plate table: six dimensions rounded to one decimal.
        ReDim TABLE(1, 5)
        ReDim tablewides(5)
        For i = 0 To 5
            tablewides(i) = 800
        Next
        TABLE(0, 0) = "B(m)"
        TABLE(0, 1) = "b1(m)"
        TABLE(0, 2) = "b2(m)"
        TABLE(0, 3) = "H0(m)"
        TABLE(0, 4) = "HR(m)"
        TABLE(0, 5) = "HL(m)"
        TABLE(1, 0) = Math.Round(drAisleOrWavesPlate("UPSlabB"), 1)
        TABLE(1, 1) = Math.Round(drAisleOrWavesPlate("WaveBreakBoardB"), 1)
        TABLE(1, 2) = Math.Round(drAisleOrWavesPlate("UpSlabBlockB"), 1)
        TABLE(1, 3) = Math.Round(drAisleOrWavesPlate("UPSlabH"), 1)
        TABLE(1, 4) = Math.Round(drAisleOrWavesPlate("UpSlabBlockHeight"), 1)
        TABLE(1, 5) = Math.Round(drAisleOrWavesPlate("WaveBreakBoardHeight"), 1)
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
        SETTING_DOCUMENT.WriteLine("表 走道板参数")
        inset_a_table(SETTING_DOCUMENT, TABLE, 6, 2, tablewides)
        SETTING_DOCUMENT.WriteLine(" ")
        ' The connecting bucket image and table are written only when the current bucket has one.
        ' Its CohesionBucket row is selected by the CohesionBucketType ID, and its values are
        ' written unrounded.
        If drBucket("IsUpBucket") = True Then
            Dim drCohesionBucket As DataRow = EasyDB.StructureKit.GetData().Tables("CohesionBucket").Select("ID=" & drBucket("CohesionBucketType"))(0)
            SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.emAlignCenter)
            SETTING_DOCUMENT.PutImage(Drawing.Image.FromFile(IO.Path.Combine(currentDir, "image", "衔接桶.png")), 450, 149)
            SETTING_DOCUMENT.WriteLine("")
            ReDim TABLE(1, 12)
            ReDim tablewides(12)
            For i = 0 To 12
                tablewides(i) = 800
            Next
            TABLE(0, 0) = "H1(m)"
            TABLE(0, 1) = "H2(m)"
            TABLE(0, 2) = "D(m)"
            TABLE(0, 3) = "t(m)"
            TABLE(0, 4) = "L1(m)"
            TABLE(0, 5) = "B(m)"
            TABLE(0, 6) = "W(m)"
            TABLE(0, 7) = "H0(m)"
            TABLE(0, 8) = "W1(m)"
            TABLE(0, 9) = "W2(m)"
            TABLE(0, 10) = "B1(m)"
            TABLE(0, 11) = "B2(m)"
            TABLE(0, 12) = "Dx(m)"
            TABLE(1, 0) = drCohesionBucket("BucketPrefabricatedH")
            TABLE(1, 1) = drCohesionBucket("BuckeTcastInSituH")
            TABLE(1, 2) = drCohesionBucket("BucketDiameter")
            TABLE(1, 3) = drCohesionBucket("BucketWallThickness")
            TABLE(1, 4) = drCohesionBucket("ToeWide")
            TABLE(1, 5) = drCohesionBucket("FloorWide")
            TABLE(1, 6) = drCohesionBucket("FloorLong")
            TABLE(1, 7) = drCohesionBucket("FloorThick")
            TABLE(1, 8) = drCohesionBucket("LackofAngleW1")
            TABLE(1, 9) = drCohesionBucket("LackofAngleW2")
            TABLE(1, 10) = drCohesionBucket("LackofAngleB1")
            TABLE(1, 11) = drCohesionBucket("LackofAngleB2")
            TABLE(1, 12) = drCohesionBucket("WipeAngleDX")
            SETTING_DOCUMENT.WriteLine("表 衔接桶参数")
            ' Thirteen columns, two rows.
            inset_a_table(SETTING_DOCUMENT, TABLE, 13, 2, tablewides)
            SETTING_DOCUMENT.WriteLine(" ")
        End If
    End Sub
End Class
