''' <summary>
''' Displays a stored swim check result when the form loads, reading the first row of the
''' "swimResult" table and copying each value into its own text box. OK closes the form and Help
''' opens a CHM topic.
''' </summary>
Public Class FrmSwimResult
    Dim Mydataset As DataSet

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        Me.Close()
    End Sub

    Private Sub FrmSwimResult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The DataSet must be assigned before INI runs, since INI reads its tables.
        Mydataset = EasyDB.StructureKit.GetData
        INI()
    End Sub

    Sub INI()
        '获取并赋予结果值
        Dim swimmmResult As DataRow
        Dim swimmmResultTable As DataTable = Mydataset.Tables("swimResult")
        ' Only the first row is shown, and an empty table throws here.
        swimmmResult = swimmmResultTable.Rows(0)

        Me.TXTW.Text = swimmmResult("w")
        Me.TXTIx.Text = swimmmResult("Ix")
        Me.TXTIy.Text = swimmmResult("Iy")
        Me.TXTV.Text = swimmmResult("V")
        Me.TXTH.Text = swimmmResult("H")
        Me.TXTZw.Text = swimmmResult("Zw")
        Me.TxtZf.Text = swimmmResult("Zf")
        Me.TxtRhox.Text = swimmmResult("rhox")
        Me.TxtRhoy.Text = swimmmResult("rhoy")
        ' The check flags are shown as "是" (yes) or "否" (no).
        Me.TxtSwimOK.Text = If(swimmmResult("IsSwimOK"), "是", "否")
        Me.TxtFreeBoardH.Text = swimmmResult("FreeBoardH")
        Me.TxtFreeBoardHOK.Text = If(swimmmResult("IsFreeBoardHOk"), "是", "否")

    End Sub

    Private Sub ButHelp_Click(sender As Object, e As EventArgs) Handles ButHelp.Click
        ' The help file is looked up beside the running executable.
        Help.ShowHelp(Me, Application.StartupPath + "\TSJCJGhelp.chm", HelpNavigator.Topic, "参数设置.htm")
    End Sub
End Class
