' Shows force-combination results in two grids, one for plane positions and one for beams, and
' fills them from a shared DataSet when the form loads. Choosing a combination category fills
' CboLoads with that category's load combinations. Choosing a load combination then passes its
' CombinationID to Showdata, which filters both grids by that ID.
Imports EasyDB
Public Class FrmForceCombinationResult
  Dim mydataset As DataSet
  Public Mainformshow As MainForm

  Private Sub FrmForceCombinationResult_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    Dbtable1.Clear()
    Dbtable2.Clear()
  End Sub

  Private Sub FrmForceCombinationResult_Load(sender As Object, e As EventArgs) Handles Me.Load
    mydataset = StructureKit.GetData
    Dim CombinationNames As String() = New String(4) {"承载能力极限状态持久组合", "承载能力极限状态短暂组合", "承载能力极限状态地震组合",
    "正常使用极限状态标准组合", "正常使用极限状态准永久组合"}

    CboCombination.Items.Clear()
    For I As Integer = 0 To 4
      CboCombination.Items.Add(CombinationNames(I))
    Next
    ' Setting the index fires CboCombination_SelectedIndexChanged, so mydataset must already be
    ' assigned above.
    CboCombination.SelectedIndex = 0
  End Sub

  Sub Showdata(CombinationID As Integer)
    ' Any failing statement is skipped and the rest still run, so a bad query leaves the grids
    ' partly set up without an error.
    On Error Resume Next
    Dbtable1.Database = mydataset
    Dbtable1.Table("PlaneForceResultLocation.Name as [位置],M as [M(kNm/m)],Q as [Q(kN/m)],S as [应力S(kPa)]",
                   "PlaneForceResultLocation",
                   "PlaneForceCombinationResult.Location=PlaneForceResultLocation.Location", "",
                   "CombinationID=" & CombinationID) = mydataset.Tables("PlaneForceCombinationResult")
    Dbtable1.ColumnHeadersHeight = CInt(45 * MonitorScale)
    Dbtable1.RowHeadersWidth = CInt(25 * MonitorScale)
    Dbtable1.ColWidth(-1) = CInt(80 * MonitorScale)

    ' The first column is widened after the default width of 80 is applied to all columns.
    Dbtable1.ColWidth(0) = CInt(150 * MonitorScale)

    Dbtable2.Database = mydataset
    Dbtable2.Table("BeamID as [梁],MinM As [弯矩MinM(kNm)],MaxM As [弯矩MaxM(kNm)],MaxQ As [剪力Q(kN)],Maxu as [位移U(mm)]", "", "", "BeamID", "CombinationID=" & CombinationID) = mydataset.Tables("BeamForceCombinationResult")

    Dbtable2.ColumnHeadersHeight = CInt(45 * MonitorScale)
    Dbtable2.RowHeadersWidth = CInt(25 * MonitorScale)
    Dbtable2.ColWidth(-1) = CInt(80 * MonitorScale)
  End Sub

  Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
    Me.Close()
  End Sub

  Private Sub CboCombination_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboCombination.SelectedIndexChanged
    ' The scratch table is emptied first, so rows from the previous category do not pile up.
    mydataset.Tables("DesignLoadCombinationList1").Clear()
    Dim Rows As DataRow()
    ' Category position maps to ID by adding one, so index 2 gives the filter "ID=3", with rows
    ' sorted by ID and then Index.
    Rows = mydataset.Tables("DesignLoadCombinationList").Select("ID=" & CboCombination.SelectedIndex + 1, "ID,Index")
    Dim NewRow As DataRow
    For Each Row As DataRow In Rows
      NewRow = mydataset.Tables("DesignLoadCombinationList1").Rows.Add()
      NewRow("CombinationID") = Row("CombinationID")
      NewRow("LoadNames") = Row("LoadNames")
    Next
    CboLoads.DataSource = mydataset.Tables("DesignLoadCombinationList1")
    CboLoads.DisplayMember = "LoadNames"
    CboLoads.ValueMember = "CombinationID"
    If CboLoads.Items.Count > 0 Then
      Showdata(CInt(CboLoads.SelectedValue))
    Else
      Showdata(0)
    End If
  End Sub

  Private Sub CboLoads_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboLoads.SelectedIndexChanged
    On Error Resume Next
    ' If SelectedValue cannot be converted, this call is skipped rather than raising an error.
    Showdata(CInt(CboLoads.SelectedValue))
  End Sub

  Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
    Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
  End Sub
End Class
