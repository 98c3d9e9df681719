' A settings-and-run form for the structure solver. On load it reads row 0 of the
' WallAnalyseParameter table into two text boxes and subscribes to EsMessageReporter's message and
' progress events. Each run button first writes the check boxes and text boxes back through
' savedata and then starts a computation. During the run, reported messages are sorted into three
' list boxes whose counts appear in the tab captions. The handlers are removed when the form
' closes.
Option Compare Text
Imports EasyFiniteElement.EasyStructure
Imports Easy
Imports EasyDB.StructureKit
Public Class FrmSolveSet
    ''' <summary>
    ''' Set only in FrmSolveSet_Load, so savedata must not run before the form has loaded.
    ''' </summary>
    Dim mydataset As DataSet
    Public Mainformshow As MainForm

    ''' <summary>
    ''' Clears the previous run's messages so that the completion check in ReportMessage counts only
    ''' this run's warnings and errors.
    ''' </summary>
    Private Sub CMDCompute_Click(sender As Object, e As EventArgs) Handles CMDCompute.Click
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        Me.savedata()

        Dim mycompute As New Compute
        mycompute.ComputeStructureForce()
    End Sub

    ''' <summary>
    ''' Row 0 of WallAnalyseParameter must exist. Val turns non-numeric text into 0, so typing "abc"
    ''' stores 0 rather than raising an error.
    ''' </summary>
    Public Sub savedata()
        EsStructureSolverParameter.ReMeshObject = CheckBox0.Checked
        EsStructureSolverParameter.SolveStandardValue = CheckBox1.Checked
        EsStructureSolverParameter.SolveCombinationValue = CheckBox2.Checked
        EsStructureSolverParameter.SolveSectionValue = CheckBox3.Checked
        Dim WallAnalyseParameter As DataRow = mydataset.Tables("WallAnalyseParameter").Rows(0)
        WallAnalyseParameter("FaceMeshSize") = Val(TxtFaceMeshSize.Text)
        WallAnalyseParameter("PassiveSoilPressureReduceCoeff") = Val(TXTPassiveSoilPressureReduceCoeff.Text)
        ' The changed flag is set before BackupData is called.
        StructureKit.StructureData.DataSetIsChanged = True
        StructureKit.StructureData.BackupData()
    End Sub

    Private Sub FrmSolveSet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Removing the handlers stops the reporter from calling into controls on a closed form.
        RemoveHandler EsMessageReporter.ReportMessage, AddressOf ReportMessage
        RemoveHandler EsMessageReporter.ReportProgress, AddressOf Reportprogress
        RemoveHandler EsMessageReporter.ReportSubProgress, AddressOf ReportSubprogress
    End Sub

    Private Sub FrmSolveSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '读取参数，加载界面。
        mydataset = EasyDB.StructureKit.GetData()
        AddHandler EsMessageReporter.ReportMessage, AddressOf ReportMessage
        AddHandler EsMessageReporter.ReportProgress, AddressOf Reportprogress
        AddHandler EsMessageReporter.ReportSubProgress, AddressOf ReportSubprogress

        Dim WallAnalyseParameter As DataRow = mydataset.Tables("WallAnalyseParameter").Rows(0)
        TxtFaceMeshSize.Text = CStr(WallAnalyseParameter("FaceMeshSize"))
        TXTPassiveSoilPressureReduceCoeff.Text = CStr(WallAnalyseParameter("PassiveSoilPressureReduceCoeff"))
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ProgressBar1.Value = 0
        TabPage1.Text = "正常消息"
        TabPage2.Text = "警告消息"
        TabPage3.Text = "错误消息"
    End Sub

    ''' <summary>
    ''' The Finish comparison below is case-insensitive because of Option Compare Text. ClearMsg
    ''' resets only the tab captions.
    ''' </summary>
    Sub ReportMessage(ByVal Message As String, ByVal MessageType As EsMessageType)
        Labmsg.Text = Message
        If MessageType = EsMessageType.Notice Then  '正常消息
            ListBox1.Items.Add(Message)
            TabPage1.Text = "正常消息(" & ListBox1.Items.Count & ")"
        End If
        If MessageType = EsMessageType.Warn Then  '警告消息
            ListBox2.Items.Add(Message)
            TabPage2.Text = "警告消息(" & ListBox2.Items.Count & ")"

        End If
        If MessageType = EsMessageType.Err Then  '错误消息
            ListBox3.Items.Add(Message)
            TabPage3.Text = "错误消息(" & ListBox3.Items.Count & ")"
        End If
        If MessageType = EsMessageType.ClearMsg Then  '清空消息
            TabPage1.Text = "正常消息(0)"
            TabPage2.Text = "警告消息(0)"
            TabPage3.Text = "错误消息(0)"

        End If
        ' Counts decide the popup. For example, 2 warnings and 0 errors gives the warning message.
        ' Any error at all gives the error message, whatever the warnings.
        If MessageType = EsMessageType.Finish And Message = "计算结束!" Then  '计算完毕
            If ListBox2.Items.Count = 0 And ListBox3.Items.Count = 0 Then '如果没有警告和错误消息
                MsgBox("求解完成")
            End If
            If ListBox2.Items.Count > 0 And ListBox3.Items.Count = 0 Then '如果有警告消息
                MsgBox("求解完成,但是有警告")
            End If
            If ListBox3.Items.Count > 0 Then '如果有错误消息
                MsgBox("求解结束,出现错误,请查看错误消息记录！")
            End If
        End If

        ' Forces an immediate repaint instead of waiting for the message loop.
        Me.Refresh()
    End Sub

    Sub Reportprogress(ByVal progress As Integer)
        ' Value must lie within the bar's Minimum and Maximum, otherwise it raises
        ' ArgumentOutOfRangeException.
        ProgressBar1.Value = progress
        Me.Refresh()
    End Sub

    Sub ReportSubprogress(ByVal progress As Integer)
        ProgressBar2.Value = progress
        Me.Refresh()
    End Sub

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        Me.savedata()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        Me.savedata()
        Dim mycompute As New Compute
        mycompute.ComputeStructureStable()
    End Sub

    ''' <summary>
    ''' Saves the settings first, then opens the slope dialog modally and passes it the same
    ''' main-form reference.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        Me.savedata()
        Dim myfrm = New FrmSlopeSolve()
        myfrm.Mainformshow = Mainformshow
        myfrm.ShowDialog()
    End Sub

    Private Sub ButHelp_Click(sender As Object, e As EventArgs) Handles ButHelp.Click
        ' The help file is looked for in the application's startup folder.
        Help.ShowHelp(Me, Application.StartupPath + "\TSJCJGhelp.chm", HelpNavigator.Topic, "计算分析1.htm")
    End Sub

End Class
