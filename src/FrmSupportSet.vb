Imports EasyDB
Imports EasyFiniteElement
Public Class FrmSupportSet
    Dim mydataset As DataSet
    Public Mainformshow As MainForm

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmSupportSet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub FrmSupportSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mydataset = StructureKit.GetData
        ListSupport.DataSource = mydataset.Tables("Support")
        ' Rows with IDs outside 1 to 99 stay in the table but are hidden from the list, so an ID
        ' of 100 made by CmDadd will not show.
        mydataset.Tables("Support").DefaultView.RowFilter = "ID>0 AND ID<100"
        ListSupport.DisplayMember = "Name"
        ListSupport.ValueMember = "ID"
        ' Setting the index raises SelectedIndexChanged, which fills the fields from the first
        ' row.
        If ListSupport.Items.Count > 0 Then ListSupport.SelectedIndex = 0

    End Sub

    Sub showdata(ByVal SupportID As Integer)
        ' If a column holds DBNull its assignment fails, that control keeps its old value, and the
        ' remaining fields are still filled.
        On Error Resume Next
        Dim aRow() As DataRow, SupRow As DataRow
        aRow = mydataset.Tables("Support").Select("ID=" & SupportID)
        If aRow.Length > 0 Then
            SupRow = aRow(0)
            TxtName.Text = SupRow.Item("name")
            Check_Ux.Checked = SupRow.Item("Ux")
            Check_Uy.Checked = SupRow.Item("Uy")
            Check_Uz.Checked = SupRow.Item("Uz")
            Check_Rx.Checked = SupRow.Item("Rotx")
            Check_Ry.Checked = SupRow.Item("Roty")
            Check_Rz.Checked = SupRow.Item("Rotz")
            kutxt1.Text = SupRow.Item("Kx")
            kutxt2.Text = SupRow.Item("Ky")
            kutxt3.Text = SupRow.Item("Kz")
            kutxt4.Text = SupRow.Item("KRotx")
            kutxt5.Text = SupRow.Item("KRoty")
            kutxt6.Text = SupRow.Item("KRotz")
        End If
    End Sub

    Private Sub CmDadd_Click(sender As Object, e As EventArgs) Handles CmDadd.Click
        Dim aRow() As DataRow, SupRow As DataRow
        ' Quotes are doubled so that a name such as O'Neil stays a valid filter literal.
        aRow = mydataset.Tables("Support").Select("name='" & TxtName.Text.Replace("'", "''") & "'")
        If aRow.Length > 0 Then
            '重复了
            SupRow = aRow(0)
        Else
            SupRow = mydataset.Tables("Support").Rows.Add()
            Dim MyMax As Integer
            ' The row just added has no ID yet, so IDs 1, 2 and 5 give 6, and an otherwise empty
            ' table gives 1.
            Dim MaxObj As Object = mydataset.Tables("Support").Compute("max(ID)", "")
            MyMax = If(IsDBNull(MaxObj), 0, CInt(MaxObj))
            SupRow.Item("ID") = MyMax + 1
            SupRow.Item("Name") = TxtName.Text
        End If
        ' This runs for both a new row and an existing row with the same name, which is
        ' overwritten.
        SupRow.Item("Ux") = Check_Ux.Checked
        SupRow.Item("Uy") = Check_Uy.Checked
        SupRow.Item("Uz") = Check_Uz.Checked
        SupRow.Item("Rotx") = Check_Rx.Checked
        SupRow.Item("Roty") = Check_Ry.Checked
        SupRow.Item("Rotz") = Check_Rz.Checked

        ' Val reads the leading number, so "12abc" stores 12 and a blank box stores 0.
        SupRow.Item("Kx") = Val(kutxt1.Text)
        SupRow.Item("Ky") = Val(kutxt2.Text)
        SupRow.Item("Kz") = Val(kutxt3.Text)
        SupRow.Item("KRotx") = Val(kutxt4.Text)
        SupRow.Item("KRoty") = Val(kutxt5.Text)
        SupRow.Item("KRotz") = Val(kutxt6.Text)

    End Sub

    Private Sub ListSupport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListSupport.SelectedIndexChanged
        On Error Resume Next
        ' The conversion to Integer can fail while the binding is still being set up, and that
        ' error is skipped.
        showdata(ListSupport.SelectedValue)
    End Sub

    Private Sub CmdDelete_Click(sender As Object, e As EventArgs) Handles CmdDelete.Click
        Dim aRow() As DataRow, SupRow As DataRow
        ' Every row with the typed name is removed.
        aRow = mydataset.Tables("Support").Select("name='" & TxtName.Text.Replace("'", "''") & "'")
        If aRow.Length > 0 Then
            For Each SupRow In aRow
                mydataset.Tables("Support").Rows.Remove(SupRow)
            Next
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Help.ShowHelp(Me, Application.StartupPath + "\TSJCJGhelp.chm", HelpNavigator.Topic, "辅助功能.htm")
    End Sub
End Class
