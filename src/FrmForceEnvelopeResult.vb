''' <summary>
''' Shows envelope force results for one design combination in two grids: plane results joined to
''' their location names, and beam results ordered by beam ID. Load fetches the shared dataset and
''' fills the combo box with five combination names. Choosing an entry reruns showData for that
''' combination, so showData relies on Load having set mydataset first. Closing the form clears both
''' grids.
''' </summary>
Public Class FrmForceEnvelopeResult
    Dim mydataset As DataSet
    Public Mainformshow As MainForm
    Private Sub FrmForceEnvelopeResult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dbtable1.Clear()
        Dbtable2.Clear()
    End Sub

    Private Sub FrmForceEnvelopeResult_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        mydataset = EasyDB.StructureKit.GetData()
        Dim combinationNames() As String = {"承载能力极限状态持久组合", "承载能力极限状态短暂组合", "承载能力极限状态地震组合", "正常使用极限状态标准组合", "正常使用极限状态准永久组合"}
        CboCombination.Items.Clear()
        For i = 0 To 4
            CboCombination.Items.Add(combinationNames(i))
        Next
        ' Items.Clear resets the selection to -1, so setting index 0 raises SelectedIndexChanged,
        ' which makes the first showData call.
        CboCombination.SelectedIndex = 0
    End Sub

    Private Sub CboCombination_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboCombination.SelectedIndexChanged
        ' Combo index 0..4 maps to CombinationID 1..5; the third entry, for example, gives
        ' CombinationID=3.
        showData(CboCombination.SelectedIndex + 1)
    End Sub
    Public Sub showData(CombinationID As Integer)
        Dbtable1.Database = mydataset
        ' Only rows whose CombinationID matches are shown; the join turns each Location code into
        ' its name.
        Dbtable1.Table("PlaneForceResultLocation.Name as [位置],M as [M(kNm/m)],Q as [Q(kN/m)],S as [应力S(kPa)]", "PlaneForceResultLocation", "PlaneForceEnvelopeResult.Location=PlaneForceResultLocation.Location", "", "CombinationID=" & CombinationID) = mydataset.Tables("PlaneForceEnvelopeResult")
        ' Sizes are multiplied by EasyDB.MonitorScale; at a scale of 2 the header becomes 90 tall.
        Dbtable1.ColumnHeadersHeight = 45 * EasyDB.MonitorScale
        Dbtable1.RowHeadersWidth = 25 * EasyDB.MonitorScale
        Dbtable1.ColWidth(-1) = 80 * EasyDB.MonitorScale
        Dbtable1.ColWidth(0) = 150 * EasyDB.MonitorScale
        Dbtable2.Database = mydataset
        ' Beam rows need no join and are filtered the same way, sorted by BeamID.
        Dbtable2.Table("BeamID as [梁],MinM As [弯矩MinM(kNm)],MaxM As [弯矩MaxM(kNm)],MaxQ As [剪力Q(kN)],Maxu as [位移U(mm)]", "", "", "BeamID", "CombinationID=" & CombinationID) = mydataset.Tables("BeamForceEnvelopeResult")
        Dbtable2.ColumnHeadersHeight = 45 * EasyDB.MonitorScale
        Dbtable2.RowHeadersWidth = 25 * EasyDB.MonitorScale
        Dbtable2.ColWidth(-1) = 80 * EasyDB.MonitorScale
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
    End Sub
End Class
