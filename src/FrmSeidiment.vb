''' <summary>
''' On load, ShowData fetches the dataset, empties DesignLoadCombinationList1, then copies
''' CombinationID and LoadNames from every DesignLoadCombinationList row with ID 5 into it. Dbtable1
''' joins that table and OK1 to SeidimentResult on CombinationID and IsoK, so each result row shows
''' its combination name, the two stresses, front and rear settlement, and a pass/fail label. Row
''' and column sizes are multiplied by EasyDB.MonitorScale, and column 0 is widened to 400. Because
''' of On Error Resume Next, a failing step is skipped and later steps still run. Closing the form
''' clears Dbtable1.
''' </summary>
Public Class FrmSeidiment
    Inherits Form

	Dim mydataset As DataSet
    Public Mainformshow As MainForm

	Private Sub FrmSeidiment_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		Dbtable1.Clear()
	End Sub

	Private Sub FrmSeidiment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ShowData()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Sub ShowData()
        On Error Resume Next

        mydataset = EasyDB.StructureKit.GetData
        mydataset.Tables("DesignLoadCombinationList1").Clear()

        Dim RowCou As DataRow
        Dim RowW As DataRow

        For Each RowCou In mydataset.Tables("DesignLoadCombinationList").Select("ID=" & 5)
            RowW = mydataset.Tables("DesignLoadCombinationList1").Rows.Add
            RowW("CombinationID") = RowCou("CombinationID")
            RowW("LoadNames") = RowCou("LoadNames")
        Next
        Dbtable1.Database = mydataset

        Dbtable1.Table("DesignLoadCombinationList1.LoadNames as [组合],Sigma1 As [应力σ1(kPa)],Sigma2 As [应力σ2(kPa)],Sums1 as [前部沉降(mm)],Sums2 as [后部沉降(mm)],Ok1.Name as [沉降否满足]", "DesignLoadCombinationList1,OK1", "DesignLoadCombinationList1.CombinationID=SeidimentResult.CombinationID and OK1.OK=SeidimentResult.IsoK", "", "") = mydataset.Tables("SeidimentResult")

        Dbtable1.ColumnHeadersHeight = 45 * EasyDB.MonitorScale
        Dbtable1.ColWidth(-1) = 60 * EasyDB.MonitorScale
        Dbtable1.ColWidth(0) = 400 * EasyDB.MonitorScale
        Dbtable1.RowHeight(-1) = 60 * EasyDB.MonitorScale
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
    End Sub
End Class
