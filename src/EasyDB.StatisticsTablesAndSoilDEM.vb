' Builds and reads the DataSet that StructureKit.GetData returns for a structure project. One
' routine registers a set of named statistics tables, each pre-filled with fixed sample rows, and
' another appends a comma-separated row to any table already in that set, found by name. The
' remaining routines read data back out. One renders a curve as a polyline over a scaled, labelled
' grid and returns it as an image. One assembles mesh settings, groyne outline segments and an
' excavation profile from a supplied data set, and one stacks soil layers so that each starts
' where the one above it ends.
Option Compare Text

Imports Easy.EasyTool
Imports Easy.Structure
Imports Easy.Math
Imports System.Data
Imports System.Drawing
Imports Easy.GPoint
Imports Easy.Message

Partial Public Class EasyDB

    '创建表格
    Public Shared Sub CreateStatisticsTable()
        ' '10-16新添加的几个表格
        Dim TempTableCoord As DataTable
        ' Each table below is created, given typed columns, filled with sample rows and then added
        ' to the data set, reusing one variable. After each Tables.Add the data set keeps the
        ' finished table and the variable moves on to a new one. DataTableCollection.Add throws on
        ' a duplicate table name and this routine has no error handler, so a second call on the
        ' same data set stops at the first table.
        TempTableCoord = New DataTable("LeveeCoordinates") '标题
        With TempTableCoord.Columns '添加一组列
            .Add("ID", Type.GetType("System.String"))
            .Add("X", Type.GetType("System.Double"))
            .Add("Y", Type.GetType("System.Double"))
        End With
        With TempTableCoord
            ' Rows.Add with an empty object array appends a row whose columns take their defaults
            ' and returns it, so the first column can be set on the same line. The other columns
            ' are filled through Rows(n), which reaches the new row only while n equals its
            ' position, so these indices must advance in step with the Adds.
            .Rows.Add(New Object() {}).Item("ID") = "A"
            .Rows(0).Item("X") = 684687.25354
            .Rows(0).Item("Y") = 24583.146968
            .Rows.Add(New Object() {}).Item("ID") = "B"
            .Rows(1).Item("X") = 674687.25354
            .Rows(1).Item("Y") = 25483.146968
            .Rows.Add(New Object() {}).Item("ID") = "C"
            .Rows(2).Item("X") = 694687.25354
            .Rows(2).Item("Y") = 28583.146968
            .Rows.Add(New Object() {}).Item("ID") = "D"
            .Rows(3).Item("X") = 684687.25354
            .Rows(3).Item("Y") = 28583.146968
        End With
        StructureKit.GetData.Tables.Add(TempTableCoord)

        TempTableCoord = New DataTable("DownBucketStatisticsTable") '标题
        With TempTableCoord.Columns '添加一组列
            .Add("BucketType", Type.GetType("System.String"))
            .Add("DownBucketHeight", Type.GetType("System.Double"))
            .Add("BucketSerialNumber", Type.GetType("System.String"))
            .Add("Quantity", Type.GetType("System.Int32")) '下桶数量
            .Add("Amount", Type.GetType("System.Int32")) '每个下桶的份数
            .Add("Volume", Type.GetType("System.Double")) '每个下桶的体积
            .Add("TotalVolume", Type.GetType("System.Double"))
            .Add("Note", Type.GetType("System.String"))
        End With
        With TempTableCoord
            .Rows.Add(New Object() {}).Item("BucketType") = "XT1-1"
            .Rows(0).Item("DownBucketHeight") = 10
            .Rows(0).Item("BucketSerialNumber") = "ZD1,ZD2,ZD3,ZD4"
            .Rows(0).Item("Quantity") = 5
            .Rows(0).Item("Amount") = 12
            .Rows(0).Item("Volume") = 800
            .Rows(0).Item("TotalVolume") = 9600
            .Rows(0).Item("Note") = "XT1-1为无桩靴桶，XT1-2为有桩靴桶"
        End With
        StructureKit.GetData.Tables.Add(TempTableCoord)

        TempTableCoord = New DataTable("UpBucketStatisticsTable") '标题
        With TempTableCoord.Columns
            .Add("LeveeSerialNumber", Type.GetType("System.String"))
            .Add("UpBucketSerialNumber", Type.GetType("System.String"))
            .Add("FacadeSize", Type.GetType("System.String")) '立面尺寸
            .Add("Quantity", Type.GetType("System.Int32")) '数量
            .Add("Volume", Type.GetType("System.Double")) '单个体积
            .Add("TotalVolume", Type.GetType("System.Double")) '总体积
            .Add("Note", Type.GetType("System.String")) '备注
        End With
        With TempTableCoord
            .Rows.Add(New Object() {}).Item("LeveeSerialNumber") = "1#正堤"
            .Rows(0).Item("UpBucketSerialNumber") = "ST-1"
            .Rows(0).Item("FacadeSize") = "20980x12750"
            .Rows(0).Item("Quantity") = 30
            .Rows(0).Item("Volume") = 800
            .Rows(0).Item("TotalVolume") = 4000
            .Rows(0).Item("Note") = " "
            .Rows.Add(New Object() {}).Item("LeveeSerialNumber") = "1#正堤"
            .Rows(1).Item("UpBucketSerialNumber") = "ST-1A"
            .Rows(1).Item("FacadeSize") = "20980x12750"
            .Rows(1).Item("Quantity") = 16
            .Rows(1).Item("Volume") = 800
            .Rows(1).Item("TotalVolume") = 4000
            .Rows(1).Item("Note") = "有水管预埋"
        End With
        StructureKit.GetData.Tables.Add(TempTableCoord)

        TempTableCoord = New DataTable("CaulkingStatisticsTable") '标题
        With TempTableCoord.Columns
            .Add("LeveeSerialNumber", Type.GetType("System.String"))
            .Add("UpHeight", Type.GetType("System.Double"))
            .Add("DownHeight", Type.GetType("System.Double"))
            .Add("DK1", Type.GetType("System.String"))
            .Add("DK2", Type.GetType("System.String"))
            .Add("DK3", Type.GetType("System.String"))
            .Add("SteelBaffle", Type.GetType("System.Int32"))
            .Add("ConcreteVolume", Type.GetType("System.Double"))
            .Add("BoltAndNut", Type.GetType("System.String"))
            .Add("Rod", Type.GetType("System.Int32"))
            .Add("Gap", Type.GetType("System.Int32"))
            .Add("Note", Type.GetType("System.String"))
        End With

        With TempTableCoord
            .Rows.Add(New Object() {}).Item("LeveeSerialNumber") = "1#正堤"
            .Rows(0).Item("UpHeight") = 4.0
            .Rows(0).Item("DownHeight") = -6.0
            .Rows(0).Item("DK1") = "1x2"
            .Rows(0).Item("DK2") = "4x2"
            .Rows(0).Item("DK3") = ""
            .Rows(0).Item("SteelBaffle") = 1
            .Rows(0).Item("ConcreteVolume") = 11.3
            .Rows(0).Item("BoltAndNut") = "5x2"
            .Rows(0).Item("Rod") = 5
            .Rows(0).Item("Gap") = 47
            .Rows(0).Item("Note") = "螺栓M30，不锈钢"
            .Rows.Add(New Object() {}).Item("LeveeSerialNumber") = "1#正堤"
            .Rows(1).Item("UpHeight") = 3.5
            .Rows(1).Item("DownHeight") = -6.5
            .Rows(1).Item("DK1") = "1x2"
            .Rows(1).Item("DK2") = "4x2"
            .Rows(1).Item("DK3") = ""
            .Rows(1).Item("SteelBaffle") = 1
            .Rows(1).Item("ConcreteVolume") = 11.3
            .Rows(1).Item("BoltAndNut") = "5x2"
            .Rows(1).Item("Rod") = 5
            .Rows(1).Item("Gap") = 10
            .Rows(1).Item("Note") = "螺栓M30，不锈钢"
        End With
        StructureKit.GetData.Tables.Add(TempTableCoord)

        TempTableCoord = New DataTable("PrefabricatedPlateStatisticsTable") '标题
        With TempTableCoord.Columns
            .Add("PlateSerialNumber", Type.GetType("System.String")) '桶板编号
            .Add("PlateSize", Type.GetType("System.String"))
            .Add("Quantity", Type.GetType("System.Int32")) '块数
            .Add("ComponentCharacteristics", Type.GetType("System.String"))
            .Add("Note", Type.GetType("System.String")) '备注
        End With
        With TempTableCoord
            .Rows.Add(New Object() {}).Item("PlateSerialNumber") = "DB1-1"
            .Rows(0).Item("PlateSize") = "6100x6000x320"
            .Rows(0).Item("Quantity") = 2
            .Rows(0).Item("ComponentCharacteristics") = "标准桶中间顶板，有上桶预埋钢筋，有2个预留抽气孔"
            .Rows(0).Item("Note") = "共计452个"
            .Rows.Add(New Object() {}).Item("PlateSerialNumber") = "DB1-2"
            .Rows(1).Item("PlateSize") = "6100x5950x320"
            .Rows(1).Item("Quantity") = 2
            .Rows(1).Item("ComponentCharacteristics") = "标准桶中间两边板，有上桶预埋钢筋，有2个预留抽气孔"
            .Rows(1).Item("Note") = "共计452个"
            .Rows.Add(New Object() {}).Item("PlateSerialNumber") = "DB1-3"
            .Rows(2).Item("PlateSize") = "6100x5950x320"
            .Rows(2).Item("Quantity") = 2
            .Rows(2).Item("ComponentCharacteristics") = "标准桶中间两边板，有2个预留抽气孔"
            .Rows(2).Item("Note") = "共计452个"
            .Rows.Add(New Object() {}).Item("PlateSerialNumber") = "DB2-1"
            .Rows(3).Item("PlateSize") = "3000x6000x320"
            .Rows(3).Item("Quantity") = 2
            .Rows(3).Item("ComponentCharacteristics") = "标准桶中间顶板"
            .Rows(3).Item("Note") = "共计452个"
            .Rows.Add(New Object() {}).Item("PlateSerialNumber") = "DB2-2"
            .Rows(4).Item("PlateSize") = "3000x5950x320"
            .Rows(4).Item("Quantity") = 2
            .Rows(4).Item("ComponentCharacteristics") = "标准桶中间两边板"
            .Rows(4).Item("Note") = "共计904个"
        End With
        StructureKit.GetData.Tables.Add(TempTableCoord)

        TempTableCoord = New DataTable("ReinforcedStatisticsTable") '标题
        With TempTableCoord.Columns
            .Add("ComponentType", Type.GetType("System.String"))
            .Add("SerialNumber", Type.GetType("System.String"))
            .Add("SteelBarStyle", Type.GetType("System.Int32")) '线形
            .Add("Specifications", Type.GetType("System.String")) '型号
            .Add("Length", Type.GetType("System.Int32")) '长度
            .Add("Quantity", Type.GetType("System.Int32")) '根数
            .Add("Note", Type.GetType("System.String")) '备注
        End With
        With TempTableCoord
            .Rows.Add(New Object() {}).Item("ComponentType") = "下桶盖板DB1-1" '构件类型
            ' SerialNumber is a String column in this table, so the integer 1 is stored as the
            ' text "1"; SteelBarStyle is Int32 and keeps 0 and 1 as numbers.
            .Rows(0).Item("SerialNumber") = 1 '编号
            .Rows(0).Item("SteelBarStyle") = 0 '线形
            .Rows(0).Item("Specifications") = "Q235D22" '型号
            .Rows(0).Item("Length") = 6500 '长度
            .Rows(0).Item("Quantity") = 41 '根数
            .Rows(0).Item("Note") = "@150" '说明
            .Rows.Add(New Object() {}).Item("ComponentType") = "下桶盖板DB1-1" '构件类型
            .Rows(1).Item("SerialNumber") = 2 '编号
            .Rows(1).Item("SteelBarStyle") = 1 '线形
            .Rows(1).Item("Specifications") = "Q235D22" '型号
            .Rows(1).Item("Length") = 6400 '长度
            .Rows(1).Item("Quantity") = 41 '根数
            .Rows(1).Item("Note") = "@150" '说明
            .Rows.Add(New Object() {}).Item("ComponentType") = "下桶盖板DB1-1" '构件类型
            .Rows(2).Item("SerialNumber") = 3 '编号
            .Rows(2).Item("SteelBarStyle") = 1 '线形
            .Rows(2).Item("Specifications") = "Q235D22" '型号
            .Rows(2).Item("Length") = 6650 '长度
            .Rows(2).Item("Quantity") = 41 '根数
            .Rows(2).Item("Note") = "@150" '说明
        End With
        StructureKit.GetData.Tables.Add(TempTableCoord)

        TempTableCoord = New DataTable("PrecastRoadSlabStatisticsTable") '标题
        With TempTableCoord.Columns
            .Add("LeveeSerialNumber", Type.GetType("System.String")) '堤编号
            .Add("SerialNumber", Type.GetType("System.String")) '板编号
            .Add("Size", Type.GetType("System.String")) '尺寸
            .Add("Quantity", Type.GetType("System.Int32")) '数量
            .Add("Location", Type.GetType("System.String")) '位置
        End With
        With TempTableCoord
            .Rows.Add(New Object() {}).Item("LeveeSerialNumber") = "1#正堤"
            .Rows(0).Item("SerialNumber") = "YZB-1"
            .Rows(0).Item("Size") = "9900x7450x530"
            .Rows(0).Item("Quantity") = 55
            .Rows(0).Item("Location") = "ZD1-2，ZD1-5~ZD1-58，ZD2-60"
            .Rows.Add(New Object() {}).Item("LeveeSerialNumber") = "2#正堤"
            .Rows(1).Item("SerialNumber") = "YZB-1a"
            .Rows(1).Item("Size") = "9900x7450x530"
            .Rows(1).Item("Quantity") = 1
            .Rows(1).Item("Location") = "ZD2-1"
            .Rows.Add(New Object() {}).Item("LeveeSerialNumber") = "1#正堤"
            .Rows(2).Item("SerialNumber") = "YZB-2"
            .Rows(2).Item("Size") = "9900x7450x530"
            .Rows(2).Item("Quantity") = 55
            .Rows(2).Item("Location") = "ZD1-2，ZD1-5~ZD1-58，ZD2-60"
            .Rows.Add(New Object() {}).Item("LeveeSerialNumber") = "1#正堤"
            .Rows(3).Item("SerialNumber") = "YZB-3"
            .Rows(3).Item("Size") = "9900x7450x（787/1023）"
            .Rows(3).Item("Quantity") = 2
            .Rows(3).Item("Location") = "ZD1-3，ZD1-4"
        End With
        StructureKit.GetData.Tables.Add(TempTableCoord)

        TempTableCoord = New DataTable("LinkBucketSlabStatisticsTable") '标题
        With TempTableCoord.Columns
            .Add("SerialNumber", Type.GetType("System.Int32")) '序号
            .Add("Items", Type.GetType("System.String")) '项目
            .Add("Units", Type.GetType("System.String")) '单位
            .Add("Quantities", Type.GetType("System.Double")) '数量
            .Add("Note", Type.GetType("System.String")) '备注
        End With
        With TempTableCoord
            .Rows.Add(New Object() {}).Item("SerialNumber") = 1
            .Rows(0).Item("Items") = "块石基床(10~100kg)"
            .Rows(0).Item("Units") = "m^3"
            .Rows(0).Item("Quantities") = 400
            .Rows(0).Item("Note") = "   "

            .Rows.Add(New Object() {}).Item("SerialNumber") = 2
            .Rows(1).Item("Items") = "护脚块石(200~300kg)"
            .Rows(1).Item("Units") = "m^3"
            .Rows(1).Item("Quantities") = 105
            .Rows(1).Item("Note") = "   "

            .Rows.Add(New Object() {}).Item("SerialNumber") = 3
            .Rows(2).Item("Items") = "二片石垫层"
            .Rows(2).Item("Units") = "m^3"
            .Rows(2).Item("Quantities") = 53
            .Rows(2).Item("Note") = "   "

            .Rows.Add(New Object() {}).Item("SerialNumber") = 4
            .Rows(3).Item("Items") = "混合倒滤层"
            .Rows(3).Item("Units") = "m^3"
            .Rows(3).Item("Quantities") = 91
            .Rows(3).Item("Note") = "   "

            .Rows.Add(New Object() {}).Item("SerialNumber") = 5
            .Rows(4).Item("Items") = "复合土工布"
            .Rows(4).Item("Units") = "m^2"
            .Rows(4).Item("Quantities") = 183
            .Rows(4).Item("Note") = "450g/M^2无纺布+230g/M^2机织布"

            .Rows.Add(New Object() {}).Item("SerialNumber") = 6
            .Rows(5).Item("Items") = "袋装砂压载"
            .Rows(5).Item("Units") = "m^3"
            .Rows(5).Item("Quantities") = 102
            .Rows(5).Item("Note") = "袋布规格采用230g/M^2机织布"

            .Rows.Add(New Object() {}).Item("SerialNumber") = 7
            .Rows(6).Item("Items") = "桶内灌素混凝土"
            .Rows(6).Item("Units") = "m^3"
            .Rows(6).Item("Quantities") = 1140
            .Rows(6).Item("Note") = "C25"

            .Rows.Add(New Object() {}).Item("SerialNumber") = 8
            .Rows(7).Item("Items") = "模袋混凝土"
            .Rows(7).Item("Units") = "m^3"
            .Rows(7).Item("Quantities") = 35
            .Rows(7).Item("Note") = "C25"
        End With
        StructureKit.GetData.Tables.Add(TempTableCoord)

        TempTableCoord = New DataTable("BalustradeListTable") '标题
        With TempTableCoord.Columns
            .Add("SerialNumber", Type.GetType("System.String")) '序号
            .Add("Items", Type.GetType("System.String")) '项目
            .Add("Specifications", Type.GetType("System.String")) '型号
            ' Code reading this column by name must use Lenght exactly as spelled here.
            .Add("Lenght", Type.GetType("System.Double")) '单根长度
            .Add("Number", Type.GetType("System.Int32")) '根数
            .Add("Units", Type.GetType("System.String")) '单位
            ' Quantities is a String column, so one column holds both a figure and a text entry:
            ' the 7.68 set below is stored as the string "7.68", while later rows keep words
            ' instead of a number.
            .Add("Quantities", Type.GetType("System.String")) '数量
            .Add("Note", Type.GetType("System.String")) '备注
        End With
        With TempTableCoord
            .Rows.Add(New Object() {}).Item("SerialNumber") = "J1"
            .Rows(0).Item("Items") = "钢管"
            .Rows(0).Item("Specifications") = "D48x3.5"
            .Rows(0).Item("Lenght") = 1390
            .Rows(0).Item("Number") = 2
            .Rows(0).Item("Units") = "3.84kg/m"
            .Rows(0).Item("Quantities") = 7.68
            .Rows(0).Item("Note") = "竖杆，直径指外直径"

            .Rows.Add(New Object() {}).Item("SerialNumber") = "J2"
            .Rows(1).Item("Items") = "铁环"
            .Rows(1).Item("Specifications") = "D8"
            .Rows(1).Item("Lenght") = 1300
            .Rows(1).Item("Number") = 4
            .Rows(1).Item("Units") = "个"
            .Rows(1).Item("Quantities") = "按实际计算"
            .Rows(1).Item("Note") = "铁环直径40mm,与N4电焊"

            .Rows.Add(New Object() {}).Item("SerialNumber") = "J3"
            .Rows(2).Item("Items") = "铁链"
            .Rows(2).Item("Specifications") = "D8"
            .Rows(2).Item("Lenght") = 1300
            .Rows(2).Item("Number") = 2
            .Rows(2).Item("Units") = "根"
            .Rows(2).Item("Quantities") = "按实际计算"
            .Rows(2).Item("Note") = "两端带钩"

            .Rows.Add(New Object() {}).Item("SerialNumber") = "J4"
            .Rows(3).Item("Items") = "封顶板"
            .Rows(3).Item("Specifications") = "s=4"
            .Rows(3).Item("Lenght") = 0
            .Rows(3).Item("Number") = 2
            .Rows(3).Item("Units") = "块"
            .Rows(3).Item("Quantities") = "按实际计算"
            .Rows(3).Item("Note") = "直径D=60mm，与N4焊接"

            .Rows.Add(New Object() {}).Item("SerialNumber") = "M1"
            .Rows(4).Item("Items") = "预埋钢套筒"
            .Rows(4).Item("Specifications") = "D57x3.5"
            .Rows(4).Item("Lenght") = 0
            .Rows(4).Item("Number") = 2
            .Rows(4).Item("Units") = "根"
            .Rows(4).Item("Quantities") = "按实际计算"
            .Rows(4).Item("Note") = "见详图"
        End With
        StructureKit.GetData.Tables.Add(TempTableCoord)
    End Sub

    ''添加一行数据到表
    Public Sub DataFillTable(ByVal TableName As String, ByVal TableData As String)
        ' With On Error Resume Next, each failing statement is skipped and the call still returns
        ' normally. If the table is missing, no row is added. A field that cannot convert leaves
        ' that cell at its default, and fields beyond the last column are dropped; in both cases
        ' the row is still added.
        On Error Resume Next
        Dim TempTable As DataTable
        Dim TempDataRow As DataRow
        Dim TempStr() As String
        Dim i As Integer

        TempTable = StructureKit.GetData.Tables(TableName)
        TempDataRow = TempTable.NewRow
        ' Fields map to columns by position. For example, "A,1.5,2" sent to LeveeCoordinates fills
        ' ID with A, X with 1.5 and Y with 2. A value that itself contains a comma is split apart,
        ' and columns past the last field keep their defaults.
        TempStr = Split(TableData, ",")
        For i = 0 To TempStr.Length - 1
            ' Each field arrives as a string and the DataColumn converts it to the column's type,
            ' so "1.5" is stored as a Double in X.
            TempDataRow.Item(i) = TempStr(i)
        Next i
        ' The row joins the table only here, after all its fields have been set.
        StructureKit.GetData.Tables(TableName).Rows.Add(TempDataRow)
    End Sub

    ''' <summary>
    ''' Draws Curve in red over a grid on a plot built from Lx and Ly, and returns the plot's image.
    ''' </summary>
    Public Shared Function DrawSectionCurve(ByVal Lx As Double, ByVal Ly As Double, Curve As EsValue2s) As Image
        ' Errors inside this function are skipped, so whatever has been drawn by then is still
        ' returned.
        On Error Resume Next
        Dim Data As DataSet = StructureKit.GetData
        Dim P As New Plot(Lx, Ly) '新建绘图区
        Dim v1, v2, v3, v4 As Double
        Dim Lx1, Ly1 As Double
        Dim Lx2, Ly2 As Double
        Dim Lx_Line, Ly_Line As Integer '数量读针信息
        Dim i As Integer
        ' GetMaxMinValue fills the curve's extremes. From here on, v1..v3 is treated as the
        ' horizontal span and v4..v2 as the vertical span, with v1 and v4 as the low ends.
        Curve.GetMaxMinValue(v1, v4, v3, v2)
        ' If either span is almost zero, the product falls below 0.01 and a blank image is
        ' returned. Going on would leave zero grid intervals, which are divided by further down.
        If Math.Abs((v2 - v4) * (v3 - v1)) < 0.01 Then Return P.GetImage

        ' Candidate grid steps, tried from finest to coarsest.
        Dim V As Double() = {2.0, 5.0, 10, 20, 50, 100, 200, 500, 1000, 2000, 5000, 10000, 20000, 50000}
        For i = 0 To V.Length - 1 '予留20%余量
            ' The first step that cuts the horizontal span into fewer than 15 parts is used, and
            ' both ends are widened outward to multiples of it. Example: v1 = 3 and v3 = 47 give a
            ' span of 44. Step 2 gives 22 parts and step 5 gives 8.8, so step 5 is used. v3
            ' becomes Int(51.95/5)*5 = 50, and v1 becomes Int(-1.95/5)*5 = -5 because Int floors
            ' negative values. Lx_Line is then 55/5 = 11 intervals.
            If (v3 - v1) / V(i) < 15 Then
                ' Adding 0.99 of a step rather than a whole step leaves an exact multiple in
                ' place: 45 gives Int(49.95/5)*5 = 45, not 50.
                v3 = Int((v3 + V(i) * 0.99) / V(i)) * V(i)
                v1 = Int((v1 - V(i) * 0.99) / V(i)) * V(i)
                Lx_Line = (v3 - v1) / V(i)
                Exit For
            End If
        Next i
        For i = 0 To V.Length - 1
            If (v2 - v4) / V(i) < 15 Then
                v2 = Int((v2 + V(i) * 0.99) / V(i)) * V(i)
                ' The low end of the vertical span is clamped at 0, so the vertical grid never
                ' extends below zero.
                v4 = Math.Max(Int((v4 - V(i) * 0.99) / V(i)) * V(i), 0)
                Ly_Line = (v2 - v4) / V(i)
                Exit For
            End If
        Next i
        '预留囤墙上下各一个读针的余量
        Lx2 = v2 + (v2 - v4) / 5.0
        Lx1 = v3 + (v3 - v1) / 5.0
        Ly2 = v4 - (v2 - v4) / 5.0
        Ly1 = v1 - (v3 - v1) / 5.0

        ' The padded bounds are passed in this order: horizontal low, vertical high, horizontal
        ' high, vertical low.
        P.Scale(Ly1, Lx2, Lx1, Ly2, False) '处理同相分割量
        P.SetColor(Color.Black)
        P.TextFont = New Font("宋体", 8, FontStyle.Regular)
        P.Brush = New SolidBrush(Color.Blue)

        Dim B1, B2 As Double
        ' B1 and B2 are the distances between grid lines in data units, which come back to the
        ' chosen steps (55/11 = 5 in the example).
        B1 = (v3 - v1) / Lx_Line
        B2 = (v2 - v4) / Ly_Line
        '显示X轴从屏幕左到右,Y轴为上到下
        For i = 0 To Ly_Line '画水平线
            ' The first and last lines are drawn at width 3 to frame the grid; interior lines use
            ' width 1.
            If i = 0 Or i = Ly_Line Then P.SetPenWidth(3) Else P.SetPenWidth(1)
            P.DrawLine(v1, v4 + B2 * i, v3, v4 + B2 * i)
            ' Each horizontal line's value is printed rounded to a whole number, 1.8 horizontal
            ' steps left of the grid's left edge.
            P.DrawText(Format(v4 + B2 * i, "0"), v1 - 1.8 * B1, v4 + B2 * i)
        Next i
        For i = 0 To Lx_Line '画垂直线
            If i = 0 Or i = Lx_Line Then P.SetPenWidth(3) Else P.SetPenWidth(1)
            P.DrawLine(v1 + B1 * i, v4, v1 + B1 * i, v2)
            ' Each vertical line's value is printed just below the bottom edge, a tenth of a
            ' vertical step down.
            P.DrawText(Format(v1 + B1 * i, "0"), v1 + B1 * i, v4 - 0.1 * B2)
        Next i
        P.TextFont = New Font("宋体", 10, FontStyle.Regular)
        ' Both axis captions sit in the padding: one a step above the grid's top-left corner, the
        ' other a step below the grid near its right end.
        P.DrawText("弯矩(kNm)", v1 - B1, v2 + B2)
        P.DrawText("轴力(kN)", v3 - 2.2 * B1, v4 - B2)
        '对于输入数据绘图
        P.SetColor(Color.Red)
        P.SetPenWidth(3)
        Dim TempTable = Data.Tables("PileSectionBearingNMCurve")
        ' Consecutive curve points are joined into a polyline, with V1 on the horizontal axis and
        ' V2 on the vertical. A curve with fewer than two points draws nothing.
        For i = 1 To Curve.Values.Count - 1
            Dim Row1 = Curve.Values(i - 1)
            Dim Row2 = Curve.Values(i)
            P.DrawLine(Row1.V1, Row1.V2, Row2.V1, Row2.V2)
        Next
        Return P.GetImage
    End Function

    ''' <summary>
    ''' Combines mesh settings, the chosen groyne's corner points, the highest soil layer level and
    ''' excavation settings from mydataset into one parameter object. Only the first row of
    ''' SoilDEMParameter and of SoilExcavateParameter is used.
    ''' </summary>
    Public Shared Function GetSoilDEMParameter(ByVal mydataset As DataSet, ByVal GroyneID As Integer) As EsTLSoilDEMParameter
        Dim DEM_Parameter As New EsTLSoilDEMParameter
        Dim mytable As DataTable
        Dim dr As DataRow
        Dim myrows() As DataRow
        '获取区域网格参数
        mytable = mydataset.Tables("SoilDEMParameter")
        ' This function has no error handler, so an empty SoilDEMParameter table throws here.
        dr = mytable.Rows(0)
        DEM_Parameter.MeshDLx = dr.Item("MeshDLx")
        DEM_Parameter.MeshDLy = dr.Item("MeshDLy")
        DEM_Parameter.Rx = dr.Item("rx")
        DEM_Parameter.Ry = dr.Item("ry")
        DEM_Parameter.RegionWidth = dr.Item("RegionWidth")

        Dim Points As New List(Of EsTLPoint2D)
        '获取区域坐标范围
        mytable = mydataset.Tables("GroyneParameter")
        ' The groyne's corners are taken in ascending CornerID order, which fixes the order in
        ' which they are joined into segments below.
        myrows = mytable.Select("GroyneID=" & GroyneID, "CornerID")
        For Each dr In myrows
            Points.Add(New EsTLPoint2D(0, dr.Item("x"), dr.Item("y")))
        Next
        ' H4 starts far below any real level, so the first layer row replaces it; with no layer
        ' rows it stays at -1e11.
        Dim H4 As Double = -100000000000.0
        For Each dr In mydataset.Tables("SoilLayerParameter").Rows
            ' Full-width semicolons and commas are normalised first. The value taken is the second
            ' comma field of the second semicolon group, so "x;y,2.5" yields 2.5, and H4 keeps the
            ' largest such value. A Layers value with no semicolon, or whose second group has no
            ' comma, throws.
            Dim LayerItems() As String = Split(Split(CStr(dr.Item("Layers").replace("；", ";").replace("，", ",")), ";")(1), ",")
            H4 = Math.Max(H4, Val(LayerItems(1)))
        Next
        '添加泥面线数据
        mytable = mydataset.Tables("SoilExcavateParameter")
        dr = mytable.Rows(0)
        Dim SlopeGradient1 As Double = dr.Item("SlopeGradient1")
        Dim SlopeGradient2 As Double = dr.Item("SlopeGradient2")
        ' The larger of the two gradients is stored as the profile's single SlopeGradient.
        Dim SlopeGradient As Double = Math.Max(SlopeGradient1, SlopeGradient2)
        ' The slopes rise from DownLevel up to H4, and each slope's horizontal run is its gradient
        ' times that height. Example: H4 = 2, DownLevel = -6 and SlopeGradient1 = 1.5 give a
        ' height of 8 and a left run of 12.
        Dim SlopeHeight As Double = H4 - dr.Item("DownLevel")
        Dim SlopeWidth1 As Double = SlopeGradient1 * SlopeHeight
        Dim SlopeWidth2 As Double = SlopeGradient2 * SlopeHeight
        Dim H1 As Double = dr.Item("DownLevel")
        Dim W1 As Double = dr.Item("DownWidth")
        Dim IsExcavate As Boolean = dr.Item("IsExcavate")

        Dim soilexcavate As New EsTLSoilExcavateParameter
        soilexcavate.SlopeGradient = SlopeGradient
        ' Continuing the example with DownWidth 10, the left slope runs from (-17, 2) down to (-5,
        ' -6), the bottom from (-5, -6) to (5, -6), and the right slope mirrors this using
        ' SlopeGradient2. The profile is centred on x = 0 and both slope tops reach H4.
        soilexcavate.SectionLines.Add(New EsTLLine2D(-W1 / 2 - SlopeWidth1, H1 + SlopeHeight, -W1 / 2, H1)) '左侧边坡
        soilexcavate.SectionLines.Add(New EsTLLine2D(-W1 / 2, H1, W1 / 2, H1)) '桩承台底面
        soilexcavate.SectionLines.Add(New EsTLLine2D(W1 / 2, H1, W1 / 2 + SlopeWidth2, H1 + SlopeHeight)) '右侧边坡
        ' The profile joins ExcavateParameters only when IsExcavate is true; the groyne segments
        ' below are attached to it either way.
        If IsExcavate Then DEM_Parameter.ExcavateParameters.Add(soilexcavate)
        '添加原泥面线数据
        For i As Integer = 0 To Points.Count - 2
            Dim p1 = Points.Item(i)
            Dim p2 = Points.Item(i + 1)
            Dim l As New EsTLLine2D(p1.x, p1.y, p2.x, p2.y)

            soilexcavate.MiddleLines.Add(l)
            Dim v = l.GetVector
            v.NormalVector()
            Dim lh As Double = l.GetLength
            DEM_Parameter.RegionMiddleLines.Add(l)
        Next i
        Return DEM_Parameter
    End Function

    ''' <summary>
    ''' Builds the stack of soil layers under the wall from the UnderWallSoilLayer rows, pairing
    ''' each row with its soil properties.
    ''' </summary>
    Public Shared Function GetSoilLayers(ByVal mydataset As DataSet) As List(Of EsTLSoilLayer)
        Dim layers As New List(Of EsTLSoilLayer)
        Dim soils As Dictionary(Of Integer, EsTLSoil) = GetIDAndSoilParameters(mydataset)
        ' The top of the first layer is StructureFrontUpLevel.
        Dim FrontUpLevel As Double = mydataset.Tables("WallCommon").Rows(0).Item("StructureFrontUpLevel")
        '添加每层土信息
        For Each dr As DataRow In mydataset.Tables("UnderWallSoilLayer").Rows
            Dim newLayer As New EsTLSoilLayer
            ' Each row's SoilID is looked up in the dictionary built above; an ID missing from it
            ' throws KeyNotFoundException.
            newLayer.Soil = soils(dr.Item("SoilID"))
            ' Layers are stacked in row order with no gaps, so the rows must run from the highest
            ' layer downward. Example: with StructureFrontUpLevel 4 and DownLevel values -2 then
            ' -10, the layers span 4 to -2 and -2 to -10.
            If layers.Count > 0 Then
                newLayer.UpLevel = layers(layers.Count - 1).DownLevel
            Else
                newLayer.UpLevel = FrontUpLevel
            End If
            newLayer.DownLevel = dr.Item("DownLevel")
            layers.Add(newLayer)
        Next
        Return layers
    End Function

End Class
