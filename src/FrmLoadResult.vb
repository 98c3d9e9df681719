' Shows the calculated results for one load case picked from a combo box. On load, ShowLoad copies
' the qualifying rows of DesignLoad into DesignTempLoad1, binds that table to CBOLoad and calls
' ShowData for the selected ID. Each later change of selection calls ShowData again. ShowData
' fills Dbtable1 from one of three result tables, chosen by the ID, and always fills Dbtable2 from
' LoadStableResult. Closing the form clears both grids.
Imports EasyFiniteElement
Public Class FrmLoadResult
    Public Mainformshow As MainForm
    Private Sub FrmLoadResult_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Because of On Error Resume Next, a failure while clearing Dbtable1 does not stop
        ' Dbtable2 from being cleared.
        Dbtable1.Clear()
        Dbtable2.Clear()
    End Sub
    Private Sub FrmLoadResult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowLoad()
    End Sub
    Sub ShowLoad()
        On Error Resume Next
        Dim CalLoadRow As DataRow
        ' The temporary table is cleared first so that reopening the form does not append the same
        ' load cases again.
        StructureKit.GetData.Tables("DesignTempLoad1").Clear()
        ' The filter keeps positive IDs below 100 or above 200. For example, 5 and 250 are listed,
        ' while 150 and 0 are not.
        For Each CalLoadRow In StructureKit.GetData.Tables("DesignLoad").Select("ID>0 and (ID<100 or ID>200)")
            Dim NewRow As DataRow
            NewRow = StructureKit.GetData.Tables("DesignTempLoad1").Rows.Add()
            NewRow("ID") = CalLoadRow("ID")
            NewRow("Name") = CalLoadRow("Name")
        Next
        CBOLoad.DataSource = StructureKit.GetData.Tables("DesignTempLoad1")
        CBOLoad.DisplayMember = "NAME"
        CBOLoad.ValueMember = "ID"
        ShowData(CBOLoad.SelectedValue)
    End Sub
    Sub ShowData(ByVal LoadID As Integer)
        On Error Resume Next
        Dbtable1.Database = StructureKit.GetData
        ' IDs below 5 read WeigthLoadResult, IDs 81 to 84 read ConcentrateLoadResult, and all
        ' other IDs read UniformLoadResult. Each branch filters its table by ID=LoadID.
        If LoadID < 5 Then
            Label2.Text = "填料系数为抗倾时填料抗倾起到的系数"
            Dbtable1.Table("Fv as [结构重度(kN/m)], x0 as [结构重心x0(m)],y0 AS [结构重心z0(m)],Fvf as [桶浮重度(kN/m)],x0f as [桶浮重心x0(m)],y0f AS [桶浮重心z0(m)],Fvif as [下桶土浮重度(kN/m)],x0if as [下桶土浮重心x0(m)],y0if AS [下桶土浮重心z0(m)],InSideSoilVeticalPressureCoeff AS [填料系数]", "", "", "", "ID=" & LoadID) = StructureKit.GetData.Tables("WeigthLoadResult")
        Else
            Label2.Text = ""
            If LoadID = 81 Or LoadID = 82 Or LoadID = 83 Or LoadID = 84 Then
                Dbtable1.Table("Fx as [Fx(kN/m)], Fy as [Fy(kN/m)],x AS [x(m)],y as [y(m)]", "", "", "", "ID=" & LoadID) = StructureKit.GetData.Tables("ConcentrateLoadResult")
            Else
                Dbtable1.Table("x1 as [作用力x1(m)], y1 as [作用力z1(m)],x2 as [作用力x2(m)], y2 as [作用力z2(m)],Qx1 As [Qx1(kPa)],Qx2 As [Qx2(kPa)],Qy1 As [Qy1(kPa)],Qy2 As [Qy2(kPa)]", "", "", "", "ID=" & LoadID) = StructureKit.GetData.Tables("UniformLoadResult")
            End If
        End If
        Dbtable2.Database = StructureKit.GetData
        Dbtable2.Table("x as [作用力x(m)], y as [作用力z(m)],Fv AS [竖向力(kN/m)],Fh AS [水平力(kN/m)],Fmv AS [竖向力向前倾覆力矩(kNm/m)],Fmh AS [水平力向前倾覆力矩(kNm/m)],Bmv AS [竖向力向后倾覆力矩(kNm/m)],Bmh AS [水平力向后倾覆力矩(kNm/m)]", "", "", "", "ID=" & LoadID) = StructureKit.GetData.Tables("LoadStableResult")
        ' The header height and first-column width scale with MonitorScale. At a scale of 1.5 they
        ' become 105 and 90.
        Dbtable1.ColumnHeadersHeight = 70 * MonitorScale
        Dbtable2.ColumnHeadersHeight = 70 * MonitorScale
        Dbtable1.ColWidth(1) = 60 * MonitorScale
        Dbtable2.ColWidth(1) = 60 * MonitorScale
    End Sub
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    Private Sub CBOLoad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBOLoad.SelectedIndexChanged
        On Error Resume Next
        ' Any error from converting SelectedValue or from refreshing the grids is ignored.
        ShowData(CBOLoad.SelectedValue)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Help.ShowHelp(Me, Application.StartupPath + "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
    End Sub
End Class
