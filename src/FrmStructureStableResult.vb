''' <summary>
''' Form that shows a structure's overturning and sliding stability results in two grids. On load,
''' ShowData fetches a data set from EasyDB.StructureKit and rebuilds two copies of the
''' load-combination list. It then binds each grid to a joined query over one result table and
''' scales the grid sizes to the monitor. Closing the form clears both grids.
''' </summary>
Public Class FrmStructureStableResult
    Dim mydataset As DataSet
    Public Mainformshow As MainForm
    Private Sub FrmStructureStable_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dbtable1.Clear
        Dbtable2.Clear
    End Sub

    Private Sub FrmStructureStable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowData()
    End Sub
    Sub ShowData()
        ' Any failing step, such as a missing table or column, is silently skipped and the rest
        ' still runs, so the grids can end up partly filled or unsized.
        On Error Resume Next
        mydataset = EasyDB.StructureKit.GetData()
        ' Clearing the copies first keeps repeated calls from adding duplicate rows.
        mydataset.Tables("DesignLoadCombinationList1").Clear()
        mydataset.Tables("DesignLoadCombinationList2").Clear()
        ' Keeps only combinations with ID below 4, ordered by ID and then Index; IDs 1, 2 and 3
        ' pass and 4 is dropped.
        Dim dr() As DataRow = mydataset.Tables("DesignLoadCombinationList").Select("ID<4", "ID,Index")
        For Each row As DataRow In dr
            ' Each kept row goes into both copies so that each grid joins against its own table.
            Dim drnew As DataRow = mydataset.Tables("DesignLoadCombinationList1").Rows.Add()
            drnew("CombinationID") = row("CombinationID")
            drnew("LoadNames") = row("LoadNames")
            drnew = mydataset.Tables("DesignLoadCombinationList2").Rows.Add()
            drnew("CombinationID") = row("CombinationID")
            drnew("LoadNames") = row("LoadNames")
        Next
        Dbtable1.Database = mydataset
        ' Joins result rows to their combination name by CombinationID and turns IsoK into a
        ' display name through the OK lookup.
        Dbtable1.Table("FrontOrBack as [验算内容],DesignLoadCombinationList1.LoadNames as [荷载组合],x0 as [转动点(m)],Mo as [倾覆力矩(kNm/m)],Mr as [稳定力矩(kNm/m)],OK1.name AS [是否满足]",
                        "DesignLoadCombinationList1,OK1", "DesignLoadCombinationList1.CombinationID=OvertureStableResult.CombinationID and OK1.OK=OvertureStableResult.IsoK", "CombinationID", "") =
                        mydataset.Tables("OvertureStableResult")
        Dbtable2.Database = mydataset
        Dbtable2.Table("FrontOrBack as [验算内容],DesignLoadCombinationList2.LoadNames as [荷载组合],Fs as [滑动力(kN/m)],Fr as [抗滑力(kN/m)],OK2.name AS [是否满足]",
                        "DesignLoadCombinationList2,OK2", "DesignLoadCombinationList2.CombinationID=SlideStableResult.CombinationID and OK2.OK=SlideStableResult.IsoK", "CombinationID", "") =
                        mydataset.Tables("SlideStableResult")

        ' Sizes scale with the monitor; at scale 1.5 the header height becomes 67.5, stored as 68.
        Dbtable1.ColumnHeadersHeight = 45 * EasyDB.MonitorScale
        Dbtable2.ColumnHeadersHeight = 45 * EasyDB.MonitorScale
        Dbtable1.RowHeadersWidth = 25 * EasyDB.MonitorScale
        Dbtable2.RowHeadersWidth = 25 * EasyDB.MonitorScale
        Dbtable1.ColWidth(1) = 400 * EasyDB.MonitorScale
        Dbtable2.ColWidth(1) = 400 * EasyDB.MonitorScale
        Dbtable1.RowHeight(-1) = 60 * EasyDB.MonitorScale
        Dbtable2.RowHeight(-1) = 60 * EasyDB.MonitorScale
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Opens the results topic of the help file in the application's startup folder.
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
    End Sub
End Class
