''' <summary>
''' Loads the shared dataset from EasyDB.StructureKit when the form opens and binds Dbtable1 to
''' StructureInstallationResult, showing L, F, W and Q as depth, resistance, self-weight and
''' required air pressure, each column 100 wide. OK closes the form, and Help opens a help topic.
''' </summary>
Public Class FrmInsertBucketResult
    Dim myDataset As DataSet
    Private Sub FrmInsertBucketResult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myDataset = EasyDB.StructureKit.GetData()
        ini()
    End Sub

    Sub ini()
        Dbtable1.Database = myDataset
        Dbtable1.Table("L AS [沉入深度(m)],F as [抵抗力标准值(kN)],W as [结构自重], Q as [所需气压(kN)]", "", "", "", "") = myDataset.Tables("StructureInstallationResult")
        Dbtable1.ColWidth(-1) = 100
    End Sub

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        Me.Close()
    End Sub

    Private Sub ButHelp_Click(sender As Object, e As EventArgs) Handles ButHelp.Click
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算结果.htm")
    End Sub
End Class
