' Shows the computed steel bar results in three grids: one for plane reinforcement and one each
' for beam longitudinal bars and beam stirrups. Loading the form fetches a DataSet from
' EasyDB.StructureKit and passes it to ShowData, which binds each grid to one result table with
' Chinese column captions. The form keeps that DataSet in a field, and closing the form clears all
' three grids.
Imports System.Windows.Forms
Public Class FrmSteelBarResult
    Dim mydataset As DataSet
    Public Mainformshow As MainForm

    Private Sub FrmSteelBarResult_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any error while clearing is ignored, so a grid that fails to clear does not stop the
        ' form from closing.
        On Error Resume Next

        Dbtable1.Clear()
        Dbtable2.Clear()
        Dbtable3.Clear()
    End Sub

    Private Sub FrmSteelBarResult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The data must be fetched before ShowData runs, because ShowData reads its tables from
        ' this field.
        mydataset = EasyDB.StructureKit.GetData()
        Call ShowData()
    End Sub

    Sub ShowData()
        ' If any binding or sizing step fails, it is skipped and the remaining grids are still set
        ' up.
        On Error Resume Next

        Dbtable1.Database = mydataset
        ' The OK1, OK2 and OK3 joins turn the pass/fail codes ISMUOK, ISWOK and IsVuOk into
        ' display names.
        Dbtable1.Table("PlaneForceResultLocation.Name as [位置]," &
                            "MG as [自重弯矩标准值M(kNm/m)]," &
                            "MBearing as [弯矩设计值M(kNm/m)]," &
                            "MUsing as [弯矩准永久值M(kNm/m)]," &
                            "D as [钢筋直径(mm)]," &
                            "S as [钢筋间距(mm)]," &
                            "Mu as [抗弯能力设计值Mu(kNm/m)]," &
                            "W as [裂缝开展宽度(mm)]," &
                            "OK1.Name as [抗弯是否满足]," &
                            "Ok2.Name as [裂缝是否满足]," &
                            "QBearing as [剪力(kN/m)]," &
                            "Ag As [增加面积(mm^2/m)]," &
                            "Vu As [抗剪承载力(kN/m)]," &
                            "Ok3.Name as [抗剪是否满足]", "PlaneForceResultLocation,OK1,OK2,OK3", "PlaneForceResultLocation.Location=PlaneSteelBarResult.Location and OK1.OK=PlaneSteelBarResult.ISMUOK and OK2.OK=PlaneSteelBarResult.ISWOK and OK3.OK=PlaneSteelBarResult.IsVuOk", "", "") = mydataset.Tables("PlaneSteelBarResult")

        ' Sizes scale with the monitor, so at a MonitorScale of 1.5 the header is 90 high and
        ' column 0 is 300 wide.
        Dbtable1.ColumnHeadersHeight = 60 * EasyDB.MonitorScale
        Dbtable1.ColWidth(-1) = 70 * EasyDB.MonitorScale
        Dbtable1.ColWidth(0) = 200 * EasyDB.MonitorScale

        Dbtable2.Table("BeamID AS [梁],Status as [钢筋位置],MG as [自重标准值M(kNm/m)],BearingM AS [弯矩设计值(kNm)],NormalUsingM AS [弯矩准永久值(kNm)],N AS [钢筋数目],D AS [钢筋直径(mm)],Mu AS [抗弯承载力Mu(kNm)],CrackWidth AS [裂缝宽度W(mm)],RatioOfReinforcement AS [配筋率%],ISMUOK as [抗弯是否满足要求],ISCrackWidthOK as [裂缝宽度是否满足要求],ISRatioOfReinforcementOK AS [配筋率是否满足要求]", "", "", "BeamID,Status", "") = mydataset.Tables("BeamSteelBarResult")
        Dbtable3.Table("BeamID AS [梁],Status as [钢筋位置],BearingQ AS [剪力设计值(kN)],N AS [箍筋肢数],D AS [箍筋直径(mm)],S AS [间距S(mm)],Vu AS [抗剪承载力Vu(kN)],ISVUOK as [抗剪是否满足要求]", "", "", "BeamID,Status", "") = mydataset.Tables("BeamStirrupBarResult")

        Dbtable2.ColumnHeadersHeight = 60 * EasyDB.MonitorScale
        Dbtable2.ColWidth(-1) = 70 * EasyDB.MonitorScale
        Dbtable3.ColumnHeadersHeight = 60 * EasyDB.MonitorScale
        Dbtable3.ColWidth(-1) = 70 * EasyDB.MonitorScale
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Opens the results topic in the help file found in the application's startup folder.
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
    End Sub

End Class
