' Builds a set of default input tables for a wall-type structure as in-memory DataTables and adds
' each one to the table collection reached through StructureKit.GetData. The shared
' CreateWallCommon fills one table with general structure, seismic and design-code settings, and
' one table with mesh sizes and stability and bearing coefficients. It also fills nine small
' lookup tables that pair True and False with display labels. Each table gets its columns and rows
' before it is added, and the one local dt is then pointed at the next new table. The tables are
' told apart only by their fixed names: WallCommon, WallAnalyseParameter and Ok1 to Ok9.
Partial Public Class EasyDB


    Shared Sub CreateWallCommon()
        Dim dt As New System.Data.DataTable("WallCommon")
        With dt.Columns
            ' System.Type.GetType resolves these core type names without an assembly qualifier, so
            ' each column is typed as String, Int32, Double or Boolean.
            .Add("BB", System.Type.GetType("System.String"))
            .Add("StructureType", System.Type.GetType("System.Int32")) '结构类别
            .Add("SeidimentType", System.Type.GetType("System.Double"))
            .Add("StructureGrade", System.Type.GetType("System.Int32")) '结构安全等级
            .Add("StructureImportanceCoeffcient1", System.Type.GetType("System.Double")) '结构重要性系数-掩护结构
            .Add("StructureImportanceCoeffcient2", System.Type.GetType("System.Double")) '结构重要性系数-设计运用
            .Add("StructureUpLevel", System.Type.GetType("System.Double")) '结构顶高程
            .Add("StructureDownLevel", System.Type.GetType("System.Double")) '结构底高程
            .Add("StructureUpx", System.Type.GetType("System.Double"))
            .Add("StructureDownx", System.Type.GetType("System.Double"))
            .Add("StructureFrontUpLevel", System.Type.GetType("System.Double")) '前墙设计顶高程
            .Add("StructureBackUpLevel", System.Type.GetType("System.Double")) '后墙设计顶高程
            .Add("StructureLength", System.Type.GetType("System.Double")) '结构设计顺水流向长度
            .Add("WithSeismic", System.Type.GetType("System.Boolean")) '是否考虑地震
            .Add("SeismicIntensity", System.Type.GetType("System.Int32")) '地震烈度
            .Add("SeismicKh", System.Type.GetType("System.Double")) '地震参数Kh
            .Add("SeismicKv", System.Type.GetType("System.Double")) '地震系数Kv
            .Add("SeismicC", System.Type.GetType("System.Double")) '水的附加质量系数
            .Add("WaterWeight", System.Type.GetType("System.Double")) '水的重度
            .Add("StructureMaterailID", System.Type.GetType("System.Int32")) '结构设计材质类型
            .Add("CombinationByUser", System.Type.GetType("System.Boolean")) '标准荷载计算时，是否自定义荷载组合
            .Add("CodeID", System.Type.GetType("System.Int32")) '验证规范ID
            .Add("CodeType", System.Type.GetType("System.Int32")) '验证规范类别
            .Add("CodeName", System.Type.GetType("System.String")) '验证规范名称
            .Add("NStep", System.Type.GetType("System.Int32")) '开始计算阶段
            .Add("SoilCompressType", System.Type.GetType("System.Int32")) '土压力计算类型
            ' GroyneNumber and BucketNumber get no value in the seeded row below, so they read as
            ' DBNull rather than zero.
            .Add("GroyneNumber", System.Type.GetType("System.Int32")) '格型数量
            .Add("BucketNumber", System.Type.GetType("System.Int32")) '格仓数量

        End With
        Dim thisRow As Data.DataRow
        ' Rows.Add with no arguments creates a row with default values, appends it and returns it,
        ' so the assignments below edit the row that is already in the table.
        thisRow = dt.Rows.Add
        thisRow("BB") = "1001"
        thisRow("StructureType") = 11  '结构类型
        ' Integer literals such as 1 here are converted by the DataTable to the column's Double
        ' type when stored.
        thisRow("SeidimentType") = 1
        thisRow("StructureGrade") = 2  '结构安全等级II
        thisRow("StructureImportanceCoeffcient1") = 1  '结构重要性系数-掩护
        thisRow("StructureImportanceCoeffcient2") = 1.0  '结构重要性系数-设计运用
        thisRow("StructureUpLevel") = 9.78
        thisRow("StructureDownLevel") = -16  '结构底高程
        thisRow("StructureFrontUpLevel") = -6  '前墙设计顶高程
        thisRow("StructureBackUpLevel") = -6  '后墙设计顶高程
        thisRow("StructureLength") = 20
        thisRow("WithSeismic") = False  '是否考虑地震作用
        ' The seismic intensity and coefficients are filled in even though WithSeismic is False,
        ' so the row holds a full set of seismic inputs either way.
        thisRow("SeismicIntensity") = 7
        thisRow("SeismicKh") = 0.1
        thisRow("SeismicKv") = 0
        thisRow("SeismicC") = 0.3
        thisRow("WaterWeight") = 10
        thisRow("StructureMaterailID") = 5  '结构设计类型-混凝土结构
        thisRow("CodeID") = 1  '规范id
        thisRow("CodeType") = 2  '《码头结构设计规范》(JTS 167—2018)
        ' CodeName is plain text stored beside CodeID and CodeType, and nothing here keeps them in
        ' step, so change all three together.
        thisRow("CodeName") = "《码头结构设计规范》(JTS 167—2018)"
        thisRow("NStep") = 4
        thisRow("CombinationByUser") = True '标准荷载计算时，是否自定义荷载组合
        thisRow("StructureUpx") = 0
        thisRow("StructureDownx") = 0
        thisRow("SoilCompressType") = 0   '土压力计算类型
        ' The table must be added before dt is reassigned; the collection keeps this table after
        ' the local variable moves on.
        StructureKit.GetData.Tables.Add(dt)

        ' Second single-row table, holding mesh sizes and analysis coefficients.
        dt = New System.Data.DataTable("WallAnalyseParameter")
        With dt.Columns
            .Add("PileType", System.Type.GetType("System.Int32"))  '类型，1为葫芦桩
            .Add("FaceMeshSize", System.Type.GetType("System.Double"))    '面板单元尺寸
            .Add("BeamMeshSize", System.Type.GetType("System.Double"))    '梁单元尺寸
            .Add("SlideStableCoeff1", System.Type.GetType("System.Double"))
            .Add("SlideStableCoeff2", System.Type.GetType("System.Double"))
            .Add("SlideStableCoeff3", System.Type.GetType("System.Double"))
            .Add("OverTurnStableCoeff1", System.Type.GetType("System.Double"))
            .Add("OverTurnStableCoeff2", System.Type.GetType("System.Double"))
            .Add("OverTurnStableCoeff3", System.Type.GetType("System.Double"))
            .Add("PileBearingStableCoeff1", System.Type.GetType("System.Double"))
            .Add("PileBearingStableCoeff2", System.Type.GetType("System.Double"))
            .Add("FoundationResitanceCoefficient", System.Type.GetType("System.Double"))    '地基承载力抗力系数
            .Add("FoundationBearingStableLambda", System.Type.GetType("System.Double"))    'Lambda
            .Add("FoundationBearingStableBeta", System.Type.GetType("System.Double"))    'Beta
            .Add("FoundationSeismicBearingAdjustCoeff", System.Type.GetType("System.Double"))    '地震作用下承载力修正系数
            .Add("SeidimentCoeff", System.Type.GetType("System.Double"))    '回淤土强度折减系数
            .Add("SeidimentPermitValue", System.Type.GetType("System.Double"))    '允许回淤厚度 2018规范
            .Add("PullResistanceCoeffcient", System.Type.GetType("System.Double"))    '拉基础抗拔稳定抗力系数
            .Add("PressResistanceCoeffcient", System.Type.GetType("System.Double"))    '压基础抗倾稳定抗力系数
            .Add("WithBottomFrictionForce", System.Type.GetType("System.Boolean"))    '壁板及沉箱底面是否考虑摩擦力
            .Add("PassiveSoilPressureReduceCoeff", System.Type.GetType("System.Double"))    '被动土压力折减系数
            .Add("FoundationEtabCoeff", System.Type.GetType("System.Double"))
            .Add("FoundationEtaDCoeff", System.Type.GetType("System.Double"))
            .Add("FoundationmbCoeff", System.Type.GetType("System.Double"))    '地下水位以下土的有效重度加权平均值
            .Add("FoundationmDCoeff", System.Type.GetType("System.Double"))    '基础埋深范围内各土层有效重度的加权平均值

        End With
        thisRow = dt.Rows.Add
        thisRow("PileType") = 1
        thisRow("FaceMeshSize") = 2
        thisRow("BeamMeshSize") = 1
        ' Each stability check has three numbered coefficient columns, and the seeded values fall
        ' or stay level from 1 to 3: 1.35, 1.2, 1.1 for sliding and 1.6, 1.5, 1.5 for overturning.
        thisRow("SlideStableCoeff1") = 1.35
        thisRow("SlideStableCoeff2") = 1.2
        thisRow("SlideStableCoeff3") = 1.1
        thisRow("OverTurnStableCoeff1") = 1.6
        thisRow("OverTurnStableCoeff2") = 1.5
        thisRow("OverTurnStableCoeff3") = 1.5
        thisRow("PileBearingStableCoeff1") = 1.0
        thisRow("PileBearingStableCoeff2") = 1.25
        thisRow("FoundationResitanceCoefficient") = 2.0
        thisRow("FoundationBearingStableLambda") = 0.8
        thisRow("FoundationBearingStableBeta") = 0.95
        thisRow("FoundationSeismicBearingAdjustCoeff") = 1.0
        thisRow("SeidimentCoeff") = 1
        thisRow("SeidimentPermitValue") = 50
        thisRow("PullResistanceCoeffcient") = 1.55
        thisRow("PressResistanceCoeffcient") = 1.55
        ' WithBottomFrictionForce is the only Boolean in this table; all other columns hold Int32
        ' or Double values.
        thisRow("WithBottomFrictionForce") = True
        thisRow("PassiveSoilPressureReduceCoeff") = 0.5
        thisRow("FoundationEtabCoeff") = 1.0
        thisRow("FoundationEtaDCoeff") = 1.0
        thisRow("FoundationmbCoeff") = 1.0
        thisRow("FoundationmDCoeff") = 1.0
        StructureKit.GetData.Tables.Add(dt)

        Dim i As Integer

        ' For example, with i = 3 the concatenation gives the table name "Ok3", so the loop yields
        ' Ok1 through Ok9, all with the same layout.
        For i = 1 To 9
            dt = New System.Data.DataTable("Ok" & i)
            With dt.Columns
                .Add("OK", System.Type.GetType("System.Boolean"))
                .Add("Name", System.Type.GetType("System.String"))
            End With
            ' Each lookup table gets exactly two rows, True labelled "是" first and False labelled
            ' "否" second, so row index 0 is yes and 1 is no.
            thisRow = dt.Rows.Add
            thisRow("OK") = True
            thisRow("Name") = "是"
            thisRow = dt.Rows.Add
            thisRow("OK") = False
            thisRow("Name") = "否"
            ' Adding inside the loop is required, because the next pass replaces dt with a new
            ' table.
            StructureKit.GetData.Tables.Add(dt)
        Next

    End Sub

End Class
