' Builds the DataTable schemas for a structural calculation and registers them by name in the
' DataSet returned by StructureKit.GetData(). CreateDesignLoadTable builds the input load tables,
' with zero or fixed defaults, and seeds one ground load row. CreateResultTable runs the
' result-table creators in a fixed sequence, and each creator adds its tables straight to the
' shared DataSet. Tables are found later only by their string names, so a name here must match the
' name used by any code that reads or fills the table. DataTableCollection.Add throws
' DuplicateNameException when a name already exists, so each creator can run only once against the
' same DataSet.
Imports EsBP
Imports EasyFiniteElement
Imports EasyFiniteElement.BasicProduct
Imports EasyFiniteElement.EasyPavement
Imports EasyFiniteElement.EasyStructure
Imports EasyFiniteElement.StructureElementsAnalysis
Imports EsTool
Imports System.Data.SqlClient

Partial Public Class EasyDB

    ''' <summary>
    ''' Builds the five input load tables: ground uniform load, ground concentrated load, vehicle
    ''' load, dolphin layout and mooring force. Every column gets a DefaultValue, so a row added
    ''' without values holds numbers instead of DBNull. The method is Private, so it can only be
    ''' called from inside EasyDB. Calling it a second time on the same DataSet throws on the first
    ''' table name, after the earlier tables have already been added.
    ''' </summary>
    Private Shared Sub CreateDesignLoadTable()

        '定义局部变量
        Dim dt As DataTable
        Dim dr As DataRow

        '取得数据集
        Dim ds As DataSet
        ' The DataSet is fetched once and every table in this method goes into it. This differs
        ' from the result-table creators below, which call GetData() again for each table.
        ds = StructureKit.GetData()


        '创建广义荷载表
        dt = New DataTable("GroundUniformLoad")
        With dt.Columns
            '定义广义均布荷载表的字段：编号，计算范围，荷载值
            .Add("ID", Type.GetType("System.Int32"))
            .Add("x1", Type.GetType("System.Double"))
            .Add("x2", Type.GetType("System.Double"))
            ' Q is typed Double like the other load values, so fractional loads are kept as
            ' entered.
            .Add("Q", Type.GetType("System.Double"))
        End With
        ' Without these defaults, cells not set after Rows.Add() would be DBNull, and numeric
        ' reads such as CDbl would fail on them.
        With dt
            .Columns("ID").DefaultValue = 0
            .Columns("x1").DefaultValue = 0
            .Columns("x2").DefaultValue = 0
            .Columns("Q").DefaultValue = 0
        End With
        ds.Tables.Add(dt)

        ' Rows.Add() with no arguments creates and attaches a row filled with the defaults (all 0
        ' here), and the assignments that follow overwrite them. This row describes load 101 over
        ' the range 0 to 50 with a value of 20.
        dr = dt.Rows.Add()
        dr("ID") = 101
        dr("x1") = 0
        dr("x2") = 50
        dr("Q") = 20

        '创建广义集中荷载表
        dt = New DataTable("GroundConcentrateLoad")
        ' Unlike the uniform load table, this table starts with no rows, so code that reads it
        ' must handle an empty table.
        With dt.Columns
            '定义广义集中荷载表的字段：编号，计算范围，荷载值,他们是分责任区域的
            .Add("ID", Type.GetType("System.Int32"))
            .Add("x", Type.GetType("System.Double"))
            .Add("F", Type.GetType("System.Double"))
        End With
        With dt
            .Columns("ID").DefaultValue = 0
            .Columns("x").DefaultValue = 0
            .Columns("F").DefaultValue = 0
        End With
        ds.Tables.Add(dt)


        '创建汽车荷载表
        dt = New DataTable("Carload")
        ' Index is declared Double even though it looks like a counter, so code that reads it as
        ' an integer has to convert it.
        With dt.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("Index", Type.GetType("System.Double"))
            .Add("x", Type.GetType("System.Double"))
            .Add("F", Type.GetType("System.Double"))
            .Add("B", Type.GetType("System.Double"))
        End With
        With dt
            .Columns("ID").DefaultValue = 0
            .Columns("Index").DefaultValue = 0
            .Columns("x").DefaultValue = 0
            .Columns("F").DefaultValue = 0
            .Columns("B").DefaultValue = 0
        End With
        ds.Tables.Add(dt)

        '编辑系船桩柱布置表
        dt = New DataTable("Dolphin")
        ' Each dolphin row stores the number of the structure it belongs to. Several rows can name
        ' the same StructureID, and no key or constraint prevents duplicate IDs.
        With dt.Columns
            .Add("ID", Type.GetType("System.Int32"))
            '定义系船桩柱所属的结构编号,当有几个结构共用一个系船桩柱时
            .Add("StructureID", Type.GetType("System.Int32"))
            .Add("B", Type.GetType("System.Double"))
        End With
        With dt
            .Columns("ID").DefaultValue = 0
            ' New dolphin rows default to structure 1 and a B of 1, not 0, so an unedited row
            ' still has a non-zero value for B.
            .Columns("StructureID").DefaultValue = 1
            .Columns("B").DefaultValue = 1
        End With
        ds.Tables.Add(dt)
        '编辑系船力表
        dt = New DataTable("MoorLoad")
        With dt.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("Dolphin", Type.GetType("System.Int32"))
            .Add("x", Type.GetType("System.Double"))
            .Add("z", Type.GetType("System.Double"))
            .Add("alpha", Type.GetType("System.Double"))
            .Add("Beta", Type.GetType("System.Double"))
            .Add("MoorForce", Type.GetType("System.Double"))
        End With
        ' The table is added to the DataSet before its defaults are set. This still works because
        ' the DefaultValue assignments below change the same column objects that the DataSet now
        ' holds.
        ds.Tables.Add(dt)
        With dt
            .Columns("ID").DefaultValue = 0
            .Columns("Dolphin").DefaultValue = 1
            .Columns("x").DefaultValue = 1
            .Columns("z").DefaultValue = 0
            ' A new mooring row defaults to dolphin 1, x of 1 and alpha of 30, while MoorForce
            ' stays 0 until it is entered.
            .Columns("alpha").DefaultValue = 30
            .Columns("Beta").DefaultValue = 0
            .Columns("MoorForce").DefaultValue = 0
        End With

    End Sub


    ''' <summary>
    ''' Runs the result-table creators in a fixed order. Each one adds its tables to the shared
    ''' DataSet, so a second call on the same DataSet throws DuplicateNameException at the first
    ''' repeated name, and the tables added before that point stay in place.
    ''' </summary>
    Public Shared Sub CreateResultTable()

        CreateDesignLoadResultTable()
        CreateStructureForceResultTable()
        CreateWallStableResultTable()
        CreateSeidimentResultTable()
        CreateSlopeResultTable()
        CreateFoundationResultTable()
        CreateStructureSteelResultTable()

    End Sub

    ''' <summary>
    ''' Creates the empty result tables for load calculations. None of these columns has a
    ''' DefaultValue, so any cell the calculation does not fill stays DBNull, and readers must test
    ''' for that before converting the value.
    ''' </summary>
    Public Shared Sub CreateDesignLoadResultTable()

        '创建设计荷载计算结果表：自重，水位差，侧板土浆压力,顶面均布荷载，集中荷载，地面均布荷载，地面集中荷载,系船力，汽车荷载
        '定义广义均布荷载计算结果表的字段：计算编号，计算范围，荷载值
        Dim dt As DataTable

        ' Each row is a trapezoidal strip from point (x1,y1) to point (x2,y2) with end intensities
        ' Qx1/Qy1 and Qx2/Qy2. A uniform load has Qy1 = Qy2. For example, with Qy1 = 0, Qy2 = 20,
        ' x1 = 0 and x2 = 5, the linear resultant is (0+20)/2×5 = 50.
        dt = New DataTable("UniformLoadResult")
        With dt.Columns
            '上述条件编号，荷载所在区域编号，标准值 
            .Add("ID", Type.GetType("System.Int32"))
            .Add("AreaID", Type.GetType("System.Int32"))
            '定义条线荷载的大小，用梯形分布，x1截面值，y1点值，x2截面值，y2点值，可用计算点铅值确定 
            .Add("x1", Type.GetType("System.Double"))
            .Add("y1", Type.GetType("System.Double"))
            .Add("x2", Type.GetType("System.Double"))
            .Add("y2", Type.GetType("System.Double"))
            '定义标准值，QX1是结构局部X向，Y1时局部Y向
            '用全局坐标向向量的二维投影，这个不考虑荷载的形状（即是点线荷载/线荷载/面荷载），但它们的逆方向如何确定？ 
            .Add("Qx1", Type.GetType("System.Double"))
            .Add("Qx2", Type.GetType("System.Double"))
            .Add("Qy1", Type.GetType("System.Double"))
            .Add("Qy2", Type.GetType("System.Double"))
        End With
        '把Dblload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)

        '底部均布荷载
        dt = New DataTable("BottomUniformLoadResult")
        With dt.Columns
            '上述条件编号，荷载所在区域编号，标准值 
            .Add("ID", Type.GetType("System.Int32"))
            .Add("AreaID", Type.GetType("System.Int32"))
            '定义条线荷载的大小，用梯形分布，x1截面值，y1点值，x2截面值，y2点值，可用计算点铅值确定 
            .Add("x1", Type.GetType("System.Double"))
            .Add("y1", Type.GetType("System.Double"))
            .Add("x2", Type.GetType("System.Double"))
            .Add("y2", Type.GetType("System.Double"))
            .Add("Qy1", Type.GetType("System.Double"))
            .Add("Qy2", Type.GetType("System.Double"))
        End With
        '把Dblload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)


        '上表面集中力荷载结果表
        dt = New DataTable("UpConcentrateForceLoadResult")
        With dt.Columns
            '上述条件编号，荷载所在区域编号，标准值 
            .Add("ID", Type.GetType("System.Int32"))
            .Add("AreaID", Type.GetType("System.Int32"))
            '定义条线荷载的大小，用梯形分布，x1截面值，y1点值，x2截面值，y2点值，可用计算点铅值确定 
            .Add("x", Type.GetType("System.Double"))
            '定义标准值，QX1是结构局部X向，Y1时局部Y向
            '用全局坐标向向量的二维投影，这个不考虑荷载的形状（即是点线荷载/线荷载/面荷载），但它们的逆方向如何确定？ 
            .Add("Fx", Type.GetType("System.Double"))
            .Add("Fy", Type.GetType("System.Double"))
        End With
        '把Dblload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)

        '上表面分布力荷载结果表
        dt = New DataTable("UpUnifromForceLoadResult")
        With dt.Columns
            '上述条件编号，荷载所在区域编号，标准值 
            .Add("ID", Type.GetType("System.Int32"))
            .Add("AreaID", Type.GetType("System.Int32"))
            '定义条线荷载的大小，用梯形分布，x1截面值，y1点值，x2截面值，y2点值，可用计算点铅值确定 
            .Add("x1", Type.GetType("System.Double"))
            .Add("x2", Type.GetType("System.Double"))
            '定义标准值，QX1是结构局部X向，Y1时局部Y向
            '用全局坐标向向量的二维投影，这个不考虑荷载的形状（即是点线荷载/线荷载/面荷载），但它们的逆方向如何确定？ 
            .Add("Q", Type.GetType("System.Double"))

        End With
        '把Dblload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)



        '创建广义集中荷载表
        dt = New DataTable("ConcentrateLoadResult")
        With dt.Columns
            '上述条件编号，荷载所在区域编号，标准值 
            .Add("ID", Type.GetType("System.Int32"))
            .Add("AreaID", Type.GetType("System.Int32"))
            '集中力所在位置
            .Add("x", Type.GetType("System.Double"))
            .Add("y", Type.GetType("System.Double"))
            '定义标准值，QX1是结构局部X向，Y1时局部Y向
            '用全局坐标向向量的二维投影，这个不考虑荷载的形状（即是点线荷载/线荷载/面荷载），但它们的逆方向如何确定？ 
            .Add("Fx", Type.GetType("System.Double"))
            .Add("Fy", Type.GetType("System.Double"))
        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)

        '创建广义针石荷载表
        dt = New DataTable("LoadStableResult")
        With dt.Columns
            '定义广义均布荷载表的字段：计算编号，集中力位置，在结构坐标系上的投影
            .Add("ID", Type.GetType("System.Int32"))
            .Add("AreaID", Type.GetType("System.Int32"))
            .Add("x", Type.GetType("System.Double"))
            .Add("y", Type.GetType("System.Double"))

            '定义广义力在整体坐标Fi中垂直于
            .Add("Fv", Type.GetType("System.Double"))
            .Add("Fh", Type.GetType("System.Double"))

            '定义FMv,FMh,BMV,BMH四个表示倾覆使作用效应和抗倾覆作用效应的水平，垂直作用分量,默认时按迎面计人。
            .Add("FMv", Type.GetType("System.Double"))
            .Add("FMh", Type.GetType("System.Double"))

            '定义后背，计算时默认按“后背”考虑，在“结构”对象中，要考虑定义一个选项，即“顺力”和“迎面”次
            .Add("BMv", Type.GetType("System.Double"))
            .Add("BMh", Type.GetType("System.Double"))

            '定义FMv,FMh,BMV,BMH四个表示倾覆使作用效应和抗倾覆作用效应的水平，垂直作用分量,默认时按迎面计人。
            .Add("FMvi", Type.GetType("System.Double"))
            .Add("FMhi", Type.GetType("System.Double"))

            '定义后背，计算时默认按“后背”考虑，在“结构”对象中，要考虑定义一个选项，即“顺力”和“迎面”次
            .Add("BMvi", Type.GetType("System.Double"))
            .Add("BMhi", Type.GetType("System.Double"))

        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)

        '创建土重计算表：自重，水位差，侧板土浆压力
        '定义广义均布荷载计算结果表的字段：计算编号，计算范围，荷载值
        dt = New DataTable("WeigthLoadResult")
        With dt.Columns
            '定义广义均布荷载表的字段：计算编号，集中力位置，在结构坐标系上的投影
            .Add("ID", Type.GetType("System.Int32"))
            .Add("AreaID", Type.GetType("System.Int32"))
            '定义广义力在整体坐标Fi中垂直于
            .Add("Fv", Type.GetType("System.Double"))
            .Add("x0", Type.GetType("System.Double"))
            .Add("y0", Type.GetType("System.Double"))
            '定义FMv,FMh,BMV,BMH四个表示倾覆使作用效应和抗倾覆作用效应的水平，垂直作用分量,默认时按迎面计人。
            .Add("Fvf", Type.GetType("System.Double"))
            .Add("x0f", Type.GetType("System.Double"))
            .Add("y0f", Type.GetType("System.Double"))

            '定义FMv,FMh,BMV,BMH四个表示倾覆使作用效应和抗倾覆作用效应的水平，垂直作用分量,默认时按迎面计人。
            .Add("Fvif", Type.GetType("System.Double"))
            .Add("x0if", Type.GetType("System.Double"))
            .Add("y0if", Type.GetType("System.Double"))

            .Add("InSideSoilVeticalPressureCoeff", Type.GetType("System.Double"))

        End With
        '把Dblload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)


        '创建面力计算结果表
        '创建面均布荷载计算结果表
        dt = New DataTable("PlaneUniformLoadResult")
        ' A plane uniform load is given by its end values Q1 and Q2 at y1 and y2, plus the
        ' components Vx, Vy and Vz. This table carries no x range; instead IsFullOnPlane marks
        ' whether the load covers the whole section.
        With dt.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("PlaneID", Type.GetType("System.Int32"))
            '定义条线荷载的大小，用梯形分布，x1截面值，y1点值，x2截面值，y2点值，可用计算点铅值确定 
            .Add("y1", Type.GetType("System.Double"))
            .Add("y2", Type.GetType("System.Double"))
            '定义标准值，QX1是结构局部X向，Y1时局部Y向
            '用全局坐标向向量的二维投影，这个不考虑荷载的形状（即是点线荷载/线荷载/面荷载），但它们的逆方向如何确定？ 
            .Add("Q1", Type.GetType("System.Double"))
            .Add("Q2", Type.GetType("System.Double"))
            .Add("Vx", Type.GetType("System.Double"))
            .Add("Vy", Type.GetType("System.Double"))
            .Add("Vz", Type.GetType("System.Double"))
            '判断是否面均布荷载作用于截面全部范围
            .Add("IsFullOnPlane", Type.GetType("System.Boolean"))

        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)
        ' Each boundary load row has start and end coordinates in three axes (points 1 and 2),
        ' with force intensities Q and moments M at each end, giving eighteen value columns per
        ' BoundID.
        dt = New DataTable("PlaneBoundLoadResult")
        '修改代码，使用代码将表添加到数据集中
        With dt.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("BoundID", Type.GetType("System.Int32"))
            .Add("x1", Type.GetType("System.Double"))
            .Add("x2", Type.GetType("System.Double"))
            .Add("y1", Type.GetType("System.Double"))
            .Add("y2", Type.GetType("System.Double"))
            .Add("z1", Type.GetType("System.Double"))
            .Add("z2", Type.GetType("System.Double"))

            .Add("Qx1", Type.GetType("System.Double"))
            .Add("Qx2", Type.GetType("System.Double"))
            .Add("Qy1", Type.GetType("System.Double"))
            .Add("Qy2", Type.GetType("System.Double"))
            .Add("Qz1", Type.GetType("System.Double"))
            .Add("Qz2", Type.GetType("System.Double"))

            .Add("Mx1", Type.GetType("System.Double"))
            .Add("Mx2", Type.GetType("System.Double"))
            .Add("My1", Type.GetType("System.Double"))
            .Add("My2", Type.GetType("System.Double"))
            .Add("Mz1", Type.GetType("System.Double"))
            .Add("Mz2", Type.GetType("System.Double"))

        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)


        '创建面线荷载计算结果表
        dt = New DataTable("PlaneLineLoadResult")
        '修改代码，使用代码将表添加到数据集中
        With dt.Columns
            ' A line load on a plane is located by one coordinate y, with magnitude F and
            ' components Vx, Vy and Vz.
            .Add("ID", Type.GetType("System.Int32"))
            .Add("PlaneID", Type.GetType("System.Int32"))
            .Add("y", Type.GetType("System.Double"))
            .Add("F", Type.GetType("System.Double"))
            .Add("Vx", Type.GetType("System.Double"))
            .Add("Vy", Type.GetType("System.Double"))
            .Add("Vz", Type.GetType("System.Double"))

        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)
        '创建面集中荷载计算结果表
        dt = New DataTable("PlaneConcentrateLoadResult")
        '修改代码，使用代码将表添加到数据集中
        With dt.Columns
            ' A point load on a plane is located by (x,y) and stored in the same F plus Vx/Vy/Vz
            ' form as the line load above.
            .Add("ID", Type.GetType("System.Int32"))
            .Add("PlaneID", Type.GetType("System.Int32"))
            .Add("x", Type.GetType("System.Double"))
            .Add("y", Type.GetType("System.Double"))
            .Add("F", Type.GetType("System.Double"))
            .Add("Vx", Type.GetType("System.Double"))
            .Add("Vy", Type.GetType("System.Double"))
            .Add("Vz", Type.GetType("System.Double"))

        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)


    End Sub

    '创建结构内力结果表
    Public Shared Sub CreateStructureForceResultTable()

        ' Creates paired tables for plane, pile and beam internal forces, one for combinations and
        ' one for envelopes, plus a lookup table that names the plane result locations.
        Dim dt As DataTable

        '仅仅创建包络的数据以降低数据量和计算,在程序代码中，在第一个函数中首先计算组合，在第二个函数中包络这两个函数是连续出现的
        '创建面内力结果表
        dt = New DataTable("PlaneForceCombinationResult")
        With dt.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            'Location暂时就局限于几个规定好的位置，先不参照ANSYS的桥梁技术规范，引入几个基本的关键点
            .Add("Location", Type.GetType("System.Int32"))
            .Add("M", Type.GetType("System.Double"))
            .Add("Q", Type.GetType("System.Double"))
            .Add("S", Type.GetType("System.Double"))
        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)

        ' The envelope table has exactly the same columns as the combination table, so a row can
        ' be copied across field by field by name.
        dt = New DataTable("PlaneForceEnvelopeResult")
        With dt.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            'Location暂时就局限于几个规定好的位置，先不参照ANSYS的桥梁技术规范，引入几个基本的关键点
            .Add("Location", Type.GetType("System.Int32"))
            .Add("M", Type.GetType("System.Double"))
            .Add("Q", Type.GetType("System.Double"))
            .Add("S", Type.GetType("System.Double"))
        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)

        ' Each row holds the minimum and maximum of each quantity for one pile under one
        ' combination.
        dt = New DataTable("PileForceCombinationResult")
        With dt.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("Pile", Type.GetType("System.Int32"))
            .Add("MinUx", Type.GetType("System.Double"))
            .Add("MaxUx", Type.GetType("System.Double"))
            .Add("MinFx", Type.GetType("System.Double"))
            .Add("MaxFx", Type.GetType("System.Double"))
            .Add("MinFz", Type.GetType("System.Double"))
            .Add("MaxFz", Type.GetType("System.Double"))
            .Add("MinPy", Type.GetType("System.Double"))
            .Add("MaxPy", Type.GetType("System.Double"))

            ' Moment is kept only as MaxM, so there is no column for the smallest moment, unlike
            ' Ux, Fx, Fz, Py and S.
            .Add("MaxM", Type.GetType("System.Double"))
            .Add("MinS", Type.GetType("System.Double"))
            .Add("MaxS", Type.GetType("System.Double"))

        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)

        dt = New DataTable("PileForceEnvelopeResult")
        With dt.Columns
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("Pile", Type.GetType("System.Int32"))
            .Add("MinUx", Type.GetType("System.Double"))
            .Add("MaxUx", Type.GetType("System.Double"))
            .Add("MinFx", Type.GetType("System.Double"))
            .Add("MaxFx", Type.GetType("System.Double"))
            .Add("MinFz", Type.GetType("System.Double"))
            .Add("MaxFz", Type.GetType("System.Double"))
            .Add("MinPy", Type.GetType("System.Double"))
            .Add("MaxPy", Type.GetType("System.Double"))

            .Add("MaxM", Type.GetType("System.Double"))
            .Add("MinS", Type.GetType("System.Double"))
            .Add("MaxS", Type.GetType("System.Double"))

        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)


        ' A second variable holds the beam tables. Reassigning it, like reassigning dt, does not
        ' affect tables already added to the DataSet.
        Dim beamforceresulttable As DataTable

        '创建梁单元分组内力
        beamforceresulttable = New DataTable("BeamForceCombinationResult")
        '修改代码，使用代码将表添加到数据集中
        With beamforceresulttable.Columns
            '上述条件编号，荷载所在区域编号，标准值 
            '详细信息请参阅“EasyStructureKit.vb"文件  
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("BeamID", Type.GetType("System.Int32"))
            .Add("MinM", Type.GetType("System.Double"))
            .Add("MaxM", Type.GetType("System.Double"))
            .Add("MaxQ", Type.GetType("System.Double"))
            .Add("Maxu", Type.GetType("System.Double"))
        End With
        '把Dblload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(beamforceresulttable)

        '创建梁单元内力包络
        beamforceresulttable = New DataTable("BeamForceEnvelopeResult")
        '修改代码，使用代码将表添加到数据集中
        With beamforceresulttable.Columns
            '上述条件编号，荷载所在区域编号，标准值 
            '详细信息请参阅“EasyStructureKit.vb"文件  
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("BeamID", Type.GetType("System.Int32"))
            .Add("MinM", Type.GetType("System.Double"))
            .Add("MaxM", Type.GetType("System.Double"))
            .Add("MaxQ", Type.GetType("System.Double"))
            .Add("Maxu", Type.GetType("System.Double"))
        End With
        '把Dblload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(beamforceresulttable)

        '以下是面力位置表
        dt = New DataTable("PlaneForceResultLocation")
        With dt.Columns
            .Add("Location", Type.GetType("System.Int32"))
            .Add("Name", Type.GetType("System.String"))
        End With
        StructureKit.GetData().Tables.Add(dt)
        Dim dr As DataRow
        ' Each Rows.Add() call leaves a row with DBNull in both columns until the assignments that
        ' follow, because this table has no DefaultValue.
        dr = dt.Rows.Add()
        dr("Location") = 1
        dr("Name") = "下桶壁外(水平)"
        dr = dt.Rows.Add()
        dr("Location") = 2
        dr("Name") = "下桶壁内(水平)"
        dr = dt.Rows.Add()
        dr("Location") = 3
        dr("Name") = "下桶壁外(竖向)"
        dr = dt.Rows.Add()
        dr("Location") = 4
        dr("Name") = "下桶壁内(竖向)"
        dr = dt.Rows.Add()
        dr("Location") = 5
        dr("Name") = "上桶壁外(水平)"
        dr = dt.Rows.Add()
        dr("Location") = 6
        dr("Name") = "上桶壁内(水平)"
        dr = dt.Rows.Add()
        dr("Location") = 7
        dr("Name") = "上桶壁外(竖向)"
        dr = dt.Rows.Add()
        dr("Location") = 8
        dr("Name") = "上桶壁内(竖向)"
        dr = dt.Rows.Add()
        dr("Location") = 9
        dr("Name") = "上桶壁趾(径向下)"
        dr = dt.Rows.Add()
        dr("Location") = 10
        dr("Name") = "上桶壁趾(径向上)"
        dr = dt.Rows.Add()
        dr("Location") = 11
        dr("Name") = "上桶壁趾(环向下)"
        dr = dt.Rows.Add()
        dr("Location") = 12
        dr("Name") = "上桶壁趾(环向上)"
        dr = dt.Rows.Add()
        dr("Location") = 13
        dr("Name") = "挡浪板外(水平)"
        dr = dt.Rows.Add()
        dr("Location") = 14
        dr("Name") = "挡浪板内(水平)"
        dr = dt.Rows.Add()
        dr("Location") = 15
        dr("Name") = "挡浪板外(竖向)"
        dr = dt.Rows.Add()
        dr("Location") = 16
        dr("Name") = "挡浪板内(竖向)"
        dr = dt.Rows.Add()
        dr("Location") = 17
        dr("Name") = "走道板上(顺堤)"
        dr = dt.Rows.Add()
        dr("Location") = 18
        dr("Name") = "走道板下(顺堤)"
        dr = dt.Rows.Add()
        dr("Location") = 19
        dr("Name") = "走道板上(垂堤)"
        dr = dt.Rows.Add()
        dr("Location") = 20
        dr("Name") = "走道板下(垂堤)"
        dr = dt.Rows.Add()
        dr("Location") = 21
        dr("Name") = "盖板上(垂堤)"
        dr = dt.Rows.Add()
        dr("Location") = 22
        dr("Name") = "盖板下(垂堤)"
        dr = dt.Rows.Add()
        dr("Location") = 23
        dr("Name") = "盖板上(顺堤)"
        dr = dt.Rows.Add()
        dr("Location") = 24
        dr("Name") = "盖板下(顺堤)"
        dr = dt.Rows.Add()
        dr("Location") = 25
        dr("Name") = "盖板预制上(垂堤)"
        dr = dt.Rows.Add()
        dr("Location") = 26
        dr("Name") = "盖板预制上(顺堤)"
        dr = dt.Rows.Add()
        dr("Location") = 27
        dr("Name") = "底桶隔板(单侧水平)"
        dr = dt.Rows.Add()
        dr("Location") = 28
        dr("Name") = "底桶隔板(单侧竖向)"
        dr = dt.Rows.Add()
        dr("Location") = 29
        ' Codes 29 to 32 repeat the lower-wall positions of codes 1 to 4 at the level marked in
        ' their names. They are separate codes, so results for the two levels do not overwrite
        ' each other.
        dr("Name") = "下桶壁外(水平)(顶3m下)"
        dr = dt.Rows.Add()
        dr("Location") = 30
        dr("Name") = "下桶壁内(水平)(顶3m下)"
        dr = dt.Rows.Add()
        dr("Location") = 31
        dr("Name") = "下桶壁外(竖向)(顶3m下)"
        dr = dt.Rows.Add()
        dr("Location") = 32
        dr("Name") = "下桶壁内(竖向)(顶3m下)"


    End Sub


    ''' <summary>
    ''' Creates the reinforcement result tables for planes, piles and beams, a two-row check-state
    ''' lookup, and the SteelBarSet table, which is pre-filled with nine identical rows.
    ''' </summary>
    Public Shared Sub CreateStructureSteelResultTable()
        Dim dt As DataTable

        '结构钢筋配置表
        '创建面钢筋计算结果表
        dt = New DataTable("PlaneSteelBarResult")
        '修改代码，使用代码将表添加到数据集中
        With dt.Columns
            .Add("Location", Type.GetType("System.Int32"))
            ' One row per plane Location holds the moment and shear effects for each state, the
            ' chosen bar size and spacing, the capacities, and the pass flags IsMuOk, IsWOk and
            ' IsVuOk.
            .Add("MG", Type.GetType("System.Double"))
            .Add("MBearing", Type.GetType("System.Double"))
            .Add("MSeismic", Type.GetType("System.Double"))
            .Add("MUsing", Type.GetType("System.Double"))

            .Add("SBearing", Type.GetType("System.Double"))
            .Add("SSeismic", Type.GetType("System.Double"))
            .Add("SUsing", Type.GetType("System.Double"))

            ' D is Int32 here but Double in PileSteelBarResult, so code shared between the two
            ' tables must convert D to the type of the table it writes.
            .Add("D", Type.GetType("System.Int32"))
            .Add("S", Type.GetType("System.Double"))
            .Add("Mu", Type.GetType("System.Double"))
            .Add("Su", Type.GetType("System.Double"))
            .Add("W", Type.GetType("System.Double"))
            .Add("IsMuOk", Type.GetType("System.Boolean"))
            .Add("IsWOk", Type.GetType("System.Boolean"))

            .Add("QBearing", Type.GetType("System.Double"))
            .Add("QSeismic", Type.GetType("System.Double"))
            .Add("Ag", Type.GetType("System.Double"))
            .Add("Vu", Type.GetType("System.Double"))
            .Add("IsVuOk", Type.GetType("System.Boolean"))

        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)


        '钢筋表
        dt = New DataTable("PileSteelBarResult")
        '修改代码，使用代码将表添加到数据集中
        With dt.Columns
            .Add("Pile", Type.GetType("System.Int32"))

            ' N and NG are integer counts, while Curve is free text, so no numeric check applies
            ' to it.
            .Add("D", Type.GetType("System.Double"))

            .Add("N", Type.GetType("System.Int32"))

            .Add("Mu0", Type.GetType("System.Double"))
            .Add("Nu0Max", Type.GetType("System.Double"))
            .Add("Nu0Min", Type.GetType("System.Double"))


            .Add("W", Type.GetType("System.Double"))
            .Add("IsMuOk", Type.GetType("System.Boolean"))
            .Add("IsWOk", Type.GetType("System.Boolean"))
            .Add("Curve", Type.GetType("System.String"))

            .Add("NG", Type.GetType("System.Int32"))
            .Add("GD", Type.GetType("System.Double"))
            .Add("GS", Type.GetType("System.Int32"))

            .Add("Vu", Type.GetType("System.Double"))
            .Add("IsVuOk", Type.GetType("System.Boolean"))

        End With
        StructureKit.GetData().Tables.Add(dt)

        ' Each row is keyed by CheckState and Pile. CheckState takes the numbers listed in the
        ' CheckState table created further down in this method.
        dt = New DataTable("PileSectionCheckResult")
        With dt.Columns
            '承载力极限状态,正常使用极限状态
            .Add("CheckState", Type.GetType("System.Int32"))
            .Add("Pile", Type.GetType("System.Int32"))
            .Add("MaxM", Type.GetType("System.Double"))
            .Add("MaxQ", Type.GetType("System.Double"))
            .Add("MaxN", Type.GetType("System.Double"))
            .Add("MinN", Type.GetType("System.Double"))
            .Add("MaxS", Type.GetType("System.Double"))
            .Add("MinS", Type.GetType("System.Double"))
            .Add("IsOk", Type.GetType("System.Boolean"))
        End With
        '把Pntload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)


        ' The flexural (BeamSteelBarResult) and stirrup (BeamStirrupBarResult) results are
        ' separate tables. Both are keyed by GroupID and BeamID and carry a text Status.
        Dim beamsteelbarresulttable As DataTable

        '创建梁单元分组钢筋计算表
        beamsteelbarresulttable = New DataTable("BeamSteelBarResult")
        '修改代码，使用代码将表添加到数据集中
        With beamsteelbarresulttable.Columns
            '上述条件编号，荷载所在区域编号，标准值 
            '详细信息请参阅“EasyStructureKit.vb"文件  
            .Add("GroupID", Type.GetType("System.Int32"))
            .Add("BeamID", Type.GetType("System.Int32"))
            .Add("Status", Type.GetType("System.String"))
            .Add("MG", Type.GetType("System.Double"))
            .Add("BearingM", Type.GetType("System.Double"))
            .Add("SeismicM", Type.GetType("System.Double"))
            .Add("NormalUsingM", Type.GetType("System.Double"))
            .Add("N", Type.GetType("System.Int32"))
            .Add("D", Type.GetType("System.Int32"))
            .Add("Ag", Type.GetType("System.Double"))
            .Add("Mu", Type.GetType("System.Double"))
            .Add("CrackWidth", Type.GetType("System.Double"))
            .Add("RatioOfReinforcement", Type.GetType("System.Double"))

            .Add("IsMuOk", Type.GetType("System.Boolean"))
            .Add("IsCrackWidthOk", Type.GetType("System.Boolean"))
            .Add("IsRatioOfReinforcementOk", Type.GetType("System.Boolean"))


        End With
        '把Dblload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(beamsteelbarresulttable)

        '梁砼配筋腹筋计算结果
        beamsteelbarresulttable = New DataTable("BeamStirrupBarResult")
        '修改代码，使用代码将表添加到数据集中
        With beamsteelbarresulttable.Columns
            '上述条件编号，荷载所在区域编号，标准值 
            '详细信息请参阅“EasyStructureKit.vb"文件  
            .Add("GroupID", Type.GetType("System.Int32"))
            .Add("BeamID", Type.GetType("System.Int32"))
            .Add("Status", Type.GetType("System.String"))
            .Add("BearingQ", Type.GetType("System.Double"))
            .Add("SeismicQ", Type.GetType("System.Double"))
            .Add("N", Type.GetType("System.Int32"))
            .Add("S", Type.GetType("System.Int32"))
            .Add("D", Type.GetType("System.Int32"))
            .Add("Ag", Type.GetType("System.Double"))
            .Add("Vu", Type.GetType("System.Double"))
            .Add("RatioOfStirrup", Type.GetType("System.Double"))

            .Add("IsVuOk", Type.GetType("System.Boolean"))
            .Add("IsRatioOfStirrupOk", Type.GetType("System.Boolean"))

        End With
        '把Dblload表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(beamsteelbarresulttable)


        ' A lookup table with exactly two rows, state 1 and state 2, whose names are the two limit
        ' states. The rows are filled before the table joins the DataSet, which works the same as
        ' filling it afterwards.
        dt = New DataTable("CheckState")


        With dt.Columns
            .Add("State", Type.GetType("System.Int32"))
            .Add("Name", Type.GetType("System.String"))

        End With
        Dim MyRow As DataRow
        MyRow = dt.Rows.Add()
        MyRow("State") = 1
        MyRow("Name") = "承载能力状态"

        MyRow = dt.Rows.Add()
        MyRow("State") = 2
        MyRow("Name") = "正常使用状态"
        StructureKit.GetData().Tables.Add(dt)


        ' Holds one reinforcement settings row per ID.
        dt = New DataTable("SteelBarSet")
        With dt.Columns
            .Add("ID", Type.GetType("System.Int32"))
            .Add("SteelBarMaterial", Type.GetType("System.Int32"))
            .Add("SteelBarShapeType", Type.GetType("System.Int32"))
            .Add("SteelBarEs", Type.GetType("System.Double"))
            .Add("SteelBarfy", Type.GetType("System.Double"))
            .Add("SteelBarDiameter", Type.GetType("System.Double"))

            .Add("C1", Type.GetType("System.Double"))
            .Add("C2", Type.GetType("System.Double"))

            .Add("MaxW1", Type.GetType("System.Double"))
            .Add("MaxW2", Type.GetType("System.Double"))
            .Add("MinRatioOfReinforcement", Type.GetType("System.Double"))
        End With
        '每个单元的钢筋配置结果
        For i As Integer = 1 To 9
            ' The loop runs for i = 1 to 9, giving IDs 1 through 9, and every row gets the same
            ' material, shape, Es, fy, diameter, C1/C2, crack limits and minimum ratio. Changing a
            ' value for one ID means editing that row after this method has run.
            MyRow = dt.Rows.Add()
            MyRow("ID") = i
            MyRow("SteelBarMaterial") = 1
            MyRow("SteelBarShapeType") = 2
            MyRow("SteelBarEs") = 200000.0
            MyRow("SteelBarfy") = 300

            MyRow("SteelBarDiameter") = 25
            MyRow("MinRatioOfReinforcement") = 0.2
            MyRow("C1") = 50
            MyRow("C2") = 50
            MyRow("MaxW1") = 0.2
            MyRow("MaxW2") = 0.2

        Next

        ' The table joins the DataSet only after its nine rows exist. If this Add throws, those
        ' rows are never added to the DataSet.
        StructureKit.GetData().Tables.Add(dt)

    End Sub

    ''' <summary>
    ''' Creates the two empty result tables for overturning and sliding checks. Each row records one
    ''' combination and area, the resisting and driving values, their coefficient, and a pass flag.
    ''' </summary>
    Public Shared Sub CreateWallStableResultTable()

        Dim dt As DataTable

        '创建墩壁稳定验算结果表
        dt = New DataTable("OvertureStableResult")

        With dt.Columns
            ' FrontOrBack is text rather than an integer code, so filters on it compare strings
            ' and depend on the exact text stored.
            .Add("FrontOrBack", Type.GetType("System.String")) '定义迎面/后背
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("AreaID", Type.GetType("System.Int32"))
            .Add("x0", Type.GetType("System.Double"))
            .Add("Mr", Type.GetType("System.Double"))
            .Add("Mo", Type.GetType("System.Double"))
            .Add("ResistanceCoeff", Type.GetType("System.Double"))
            .Add("IsoK", Type.GetType("System.Boolean"))
        End With
        '把表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)

        '创建墩壁稳定验算结果表
        dt = New DataTable("SlideStableResult")

        ' The sliding table mirrors the overturning one, with forces Fr and Fs in place of moments
        ' and with no x0 column.
        With dt.Columns
            .Add("FrontOrBack", Type.GetType("System.String")) '定义迎面/后背
            .Add("CombinationID", Type.GetType("System.Int32"))
            .Add("AreaID", Type.GetType("System.Int32"))
            .Add("Fr", Type.GetType("System.Double"))
            .Add("Fs", Type.GetType("System.Double"))
            .Add("ResistanceCoeff", Type.GetType("System.Double"))
            .Add("IsoK", Type.GetType("System.Boolean"))
        End With
        '把表添加到数据集DataSet的表列集合中
        StructureKit.GetData().Tables.Add(dt)

    End Sub
End Class
