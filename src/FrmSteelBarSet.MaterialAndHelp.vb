' Picking a bar material fills in its default yield strength, and the help button opens the
' bundled help file at a fixed topic.
Imports System.Math
Imports EasyFiniteElement.Solver
Imports EasyFiniteElement.Section
Imports EsTool
Partial Public Class FrmSteelBarSet
    Inherits System.Windows.Forms.Form

    Private Sub CboSteelbarmaterial1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboSteelbarmaterial1.SelectedIndexChanged
        ' Indexes 0 to 3 set fixed values, with 1 and 2 both giving 360. Any other index,
        ' including -1 when nothing is selected, leaves the text unchanged.
        Select Case CboSteelbarmaterial1.SelectedIndex
            Case 0
                TxtSteelBarFy1.Text = 300
            Case 1
                TxtSteelBarFy1.Text = 360
            Case 2
                TxtSteelBarFy1.Text = 360
            Case 3
                TxtSteelBarFy1.Text = 435
            Case Else

        End Select

    End Sub

    Private Sub ButHelp_Click(sender As Object, e As EventArgs) Handles ButHelp.Click
        ' The help file is looked up in the application's startup folder.
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "参数设置.htm")
    End Sub
End Class
