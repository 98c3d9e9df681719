''' <summary>
''' Shows the foundation check results for every load combination in one grid. Load empties two copy
''' tables and refills both from DesignLoadCombinationList, taking only CombinationID and LoadNames.
''' showdata then joins FoundationResult to the first copy for the combination name and to OK1 for
''' the pass/fail text. Closing the form clears the grid.
''' </summary>
Public Class FrmFoundationResult
    Dim mydataset As DataSet
    Public Mainformshow As MainForm
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmFoundationResult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dbtable1.Clear()
    End Sub

    Private Sub FrmFoundationResult_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        mydataset = EasyDB.StructureKit.GetData()
        ' Clearing first means opening the form again does not stack duplicate rows in the copies.
        mydataset.Tables("DesignLoadCombinationList1").Clear()
        mydataset.Tables("DesignLoadCombinationList2").Clear()
        ' The source rows are taken as an array first, and then copied one by one.
        Dim drs() As DataRow = mydataset.Tables("DesignLoadCombinationList").Select("")
        For Each DR As DataRow In drs
            Dim NewDR As DataRow = mydataset.Tables("DesignLoadCombinationList1").Rows.Add()
            NewDR("CombinationID") = DR("CombinationID")
            NewDR("LoadNames") = DR("LoadNames")
            Dim NewDR2 As DataRow = mydataset.Tables("DesignLoadCombinationList2").Rows.Add()
            NewDR2("CombinationID") = DR("CombinationID")
            NewDR2("LoadNames") = DR("LoadNames")
        Next
        showdata()
    End Sub
    Public Sub showdata()

        Dbtable1.Database = mydataset
        ' Each result row is matched by CombinationID for its name, and by IsoK against OK1.OK for
        ' the text in the last column.
        Dbtable1.Table("DesignLoadCombinationList1.LoadNames as [组合],M as [合力矩M(kNm/m)],Fv as [竖向合力(kN/m)],Fh as [水平合力(kN/m)],Sigma1 As [应力σ1(kPa)],Sigma2 As [应力σ2(kPa)],Vd As [竖向力合力设计值(kN/m)],fd As [地基承载力合力设计值(kN/m)],Ok1.Name as [地基否满足]", "DesignLoadCombinationList1,OK1", "DesignLoadCombinationList1.CombinationID=FoundationResult.CombinationID and OK1.OK=FoundationResult.IsoK", "", "") = mydataset.Tables("FoundationResult")
        ' Column 0 holds the combination names, so it is widened to 500 scaled units, with rows 60
        ' tall.
        Dbtable1.ColWidth(0) = 500 * EasyDB.MonitorScale
        Dbtable1.RowHeight(-1) = 60 * EasyDB.MonitorScale
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
    End Sub
End Class
