' Builds five named DataTables of work parameters and results and adds each to the data set
' returned by StructureKit.GetData(). The input tables SwimParameter, StructureInstallation and
' LocalPressure are seeded with default values. SwimResult gets one placeholder row and
' StructureInstallationResult gets none. Other code must find these tables by exactly these table
' and column names.
Imports System.Data
Imports EasyFiniteElement.EasyStructure

Partial Public Class EasyDB

    ''' <summary>
    ''' Each call creates fresh tables under fixed names. Columns are typed through Type.GetType, so
    ''' assigned values are stored as Double, Int32 or Boolean.
    ''' </summary>
    Public Shared Sub CreateWorkParameterTable()
        '一、水上作业参数
        '---------------------------------------------
        Dim dt As New DataTable("SwimParameter")
        With dt.Columns
            .Add("FreeBoardH", Type.GetType("System.Double"))
            .Add("WaveH", Type.GetType("System.Double"))
            .Add("Theta", Type.GetType("System.Double"))
            .Add("LeaveDH", Type.GetType("System.Double"))
            .Add("PermitStableHeight", Type.GetType("System.Double"))
        End With

        ' Rows.Add with no arguments appends an empty row, which is then filled field by field;
        ' this is the only row in SwimParameter.
        Dim row As DataRow = dt.Rows.Add
        row("FreeBoardH") = 2
        row("WaveH") = 2
        row("Theta") = 8
        row("LeaveDH") = 1.0
        row("PermitStableHeight") = 0.4

        StructureKit.GetData().Tables.Add(dt)


        '---------------------------------------------

        dt = New DataTable("SwimResult")
        With dt.Columns
            .Add("W", Type.GetType("System.Double"))
            .Add("Ix", Type.GetType("System.Double"))
            .Add("Iy", Type.GetType("System.Double"))
            .Add("V", Type.GetType("System.Double"))
            .Add("H", Type.GetType("System.Double"))
            .Add("Rhox", Type.GetType("System.Double"))
            .Add("Rhoy", Type.GetType("System.Double"))
            .Add("Zw", Type.GetType("System.Double"))
            .Add("Zf", Type.GetType("System.Double"))
            .Add("IsSwimOK", Type.GetType("System.Boolean"))

            .Add("FreeBoardH", Type.GetType("System.Double"))
            .Add("IsFreeBoardHOK", Type.GetType("System.Boolean"))
        End With

        ' SwimResult starts as one row of zeros with both flags True, so a reader sees a passing
        ' state until results are written into this row.
        row = dt.Rows.Add
        row("W") = 0
        row("Ix") = 0
        row("Iy") = 0
        row("V") = 0
        row("H") = 0
        row("Rhox") = 0
        row("Rhoy") = 0
        row("Zw") = 0
        row("Zf") = 0
        row("IsSwimOK") = True

        row("FreeBoardH") = 0
        row("IsFreeBoardHOK") = True

        StructureKit.GetData().Tables.Add(dt)

        '铲斗铺设参数
        '---------------------------------------------

        dt = New DataTable("StructureInstallation")
        With dt.Columns
            .Add("Q", Type.GetType("System.Double"))
            .Add("BuriedDepth", Type.GetType("System.Double"))
            .Add("WorkWaterLevel", Type.GetType("System.Double"))
        End With

        row = dt.Rows.Add
        row("Q") = 80
        row("BuriedDepth") = 5
        row("WorkWaterLevel") = -8

        StructureKit.GetData().Tables.Add(dt)

        '铲斗所受局部荷载
        '---------------------------------------------

        dt = New DataTable("LocalPressure")
        With dt.Columns
            .Add("Index", Type.GetType("System.Int32"))
            .Add("Q", Type.GetType("System.Double"))
        End With
        ' The table joins the data set before its rows are filled; the later rows still show there
        ' because the data set holds this same DataTable object.
        StructureKit.GetData().Tables.Add(dt)

        ' Two load entries are seeded, Index 1 and 2, each with Q = 160.
        Dim tmprow As DataRow = dt.Rows.Add
        tmprow("Index") = 1
        tmprow("Q") = 160

        tmprow = dt.Rows.Add
        tmprow("Index") = 2
        tmprow("Q") = 160


        '铺排计算结果表
        '---------------------------------------------

        dt = New DataTable("StructureInstallationResult")
        With dt.Columns
            .Add("L", Type.GetType("System.Double")) '直径
            .Add("F", Type.GetType("System.Double")) '面积
            .Add("W", Type.GetType("System.Double")) '重量
            .Add("Q", Type.GetType("System.Double")) '单宽荷载
        End With

        ' Unlike SwimResult, this result table is added with columns only and no rows.
        StructureKit.GetData().Tables.Add(dt)

    End Sub


End Class
