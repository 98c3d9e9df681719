' Runs the main form's startup: on load it attaches the structure view to the right split panel
' and restores the recent-file menu from a log beside the executable. It then finds or reserves a
' temp backup database, builds the command tree, redraws all shapes, and enables selection and
' load/result labels on the current window.
Option Compare Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ini()
    End Sub

    Public Sub ini()
        EasyDB.StructureKit.AttachToWindow(SplitContainer1.Panel2)
        AddHandler Easy.View.EsViewSet.WindowEndSelect, AddressOf WindowEndSelect
        LoadOldList(Me)
        If Not IO.Directory.Exists(Application.StartupPath & "\temp") Then
            IO.Directory.CreateDirectory(Application.StartupPath & "\temp")
        End If
        Dim startPath As String = Application.StartupPath
        Dim backUpName As String = startPath & "\temp\temp.db"
        Dim index As Integer
        ' Probes temp.db, then temp.db1, temp.db2 and so on. It stops at the first name that is
        ' absent (a fresh backup) or that AccessOK accepts (opened and recovered); for example, a
        ' rejected temp.db followed by a missing temp.db1 leaves temp.db1 as the backup.
        Do
            ' Assigned before the checks so whichever name ends the loop stays as BackUpFileName.
            EasyDB.StructureKit.StructureData.BackUpFileName = backUpName
            If Dir(backUpName, FileAttribute.Normal) = "" Then
                Exit Do
            End If
            If AccessOK(backUpName) Then
                EasyDB.StructureKit.OpenFile(backUpName)
                UpData.updata()
                Exit Do
            End If
            index += 1
            backUpName = startPath & "\temp\temp.db" & CStr(index)
        Loop
        Me.Text = "三航院桶式基础防波堤BIM设计软件 V1.0[未保存]"
        EasyDB.IsWindowsOk = False
        Command_tree_Ini()
        EasyDB.RedrawAllShape()
        EasyDB.IsWindowsOk = True
        COMMAND_TREE.SelectedNode = Nothing
        ' All twelve filter flags are True, then selection starts on the current window.
        EasyDB.StructureKit.GetWindow().ViewSet.SetSelectFilter(EasyDB.StructureKit.CurrentWindowID, New Easy.EsSelecteFilter(True, True, True, True, True, True, True, True, True, True, True, True))
        EasyDB.StructureKit.GetWindow().ViewSet.BeginSelectObject(EasyDB.StructureKit.CurrentWindowID)
        EasyDB.StructureKit.StructureLoadAndResult.ViewLabel.WindowID = EasyDB.StructureKit.CurrentWindowID
        EasyDB.StructureKit.StructureLoadAndResult.ViewLabel.Labels.Add(LabeLoadName)
        EasyDB.StructureKit.StructureLoadAndResult.ViewLabel.Labels.Add(LabelResult)
        EasyDB.StructureKit.GetWindow().ViewSet.ViewLabel = EasyDB.StructureKit.StructureLoadAndResult.ViewLabel
        AssociateFile()
        RadModel.Checked = True
        IsWindowsOk = True
    End Sub

    Public Sub LoadOldList(ByVal TheForm As MainForm)
        On Error Resume Next
        MenuFileList(1) = TheForm.Menufile1
        MenuFileList(2) = TheForm.Menufile2
        MenuFileList(3) = TheForm.Menufile3
        MenuFileList(4) = TheForm.Menufile4
        MenuFileList(5) = TheForm.Menufile5
        MenuFileList(6) = TheForm.Menufile6
        Dim lines() As String
        Dim listFile As String
        Dim i As Integer
        ' Hiding every slot first keeps slots beyond the log's line count hidden.
        For i = 1 To 6
            MenuFileList(i).Visible = False
        Next
        listFile = Application.StartupPath & "\FileList.log"
        If Dir(listFile, FileAttribute.Normal) <> "" Then
            lines = IO.File.ReadAllLines(listFile)
            ' Math.Min caps the menu at six entries. A ten-line log shows its first six as
            ' "1.path" to "6.path", and an empty log shows none.
            For i = 1 To Math.Min(lines.Length, 6)
                MenuFileList(i).Text = i.ToString() & "." & lines(i - 1)
                MenuFileList(i).Visible = True
            Next
        End If
    End Sub
End Class
