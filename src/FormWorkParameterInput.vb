' A form for editing the swim and installation parameters, and for running two calculations on the
' wall structure. Load copies the first row of each parameter table into the text boxes. OK writes
' them back with Val, saves the local pressure grid and closes. The two solve buttons read the
' current text boxes directly, compute on the first area of a new WallArea, and write rounded
' results into result tables before showing a modal result form.
Imports Easy
Imports Easy.EasyTool
Imports Easy.EasyTool.Docking
Imports EasyDB
Imports EasyDB.Table
Imports System.Math
Imports Easy.EasyTool.RetainingWallStructure
Imports Easy.EasyTool.RetainingWallConstraint
Imports Easy.EasyTool.RetainingWallConstraint.Segment
Public Class FormWorkParameterInput
    ''' <summary>
    ''' Filled in Load. Every handler reads or writes tables of this dataset, so none may run before
    ''' Load.
    ''' </summary>
    Dim mydataset As DataSet
    Public Mainformshow As MainForm

    Private Sub FormWorkParameterInput_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        mydataset = StructureKit.GetData()

        Me.TabControl1.SelectedIndex = 0
        
        '获取浮游参数
        With mydataset.Tables("SwimParameter").Rows(0)
            ' Only row 0 is used. An empty SwimParameter or StructureInstallation table would
            ' throw here.
            Me.TXTSwimFreeBoardH.Text = .Item("FreeBoardH")
            Me.TxtSwimWaveH.Text = .Item("WaveH")
            Me.TxtSwimTheta.Text = .Item("Theta")
            Me.TxtSwimLeaveDH.Text = .Item("LeaveDH")
            Me.TxtSwimPermitStableHeight.Text = .Item("PermitStableHeight")
        End With

        With mydataset.Tables("StructureInstallation").Rows(0)
            Me.TXTQ.Text = .Item("Q")
            Me.TXTBuriedDepth.Text = .Item("BuriedDepth")
            Me.TXTWaterLevel.Text = .Item("WorkWaterLevel")
        End With
        With Me.LocalPressureTable
            .Database = StructureKit.GetData
            ' The grid is bound to the LocalPressure table from its own GetData call, with columns
            ' aliased to display headers.
            .Table("Index As [隔舱编号],Q As [局部压力Q(kPa)]", "", "", "", "") = StructureKit.GetData.Tables("LocalPressure")
            ' Header and column sizes are multiplied by MonitorScale, so they grow with the
            ' display scale.
            .ColumnHeadersHeight = 45 * MonitorScale
            .RowHeadersWidth = 25 * MonitorScale
            .ColWidth(-1) = 80 * MonitorScale
        End With

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Ok.Click
        '保存浮游参数
        With mydataset.Tables("SwimParameter").Rows(0)
            ' Val parses the leading number and ignores the rest. For example, "12.5m" stores
            ' 12.5, while "abc" or empty text stores 0.
            .Item("FreeBoardH") = Val(Me.TXTSwimFreeBoardH.Text)
            .Item("WaveH") = Val(Me.TxtSwimWaveH.Text)
            .Item("Theta") = Val(Me.TxtSwimTheta.Text)
            .Item("LeaveDH") = Val(Me.TxtSwimLeaveDH.Text)
            .Item("PermitStableHeight") = Val(Me.TxtSwimPermitStableHeight.Text)
        End With

        With mydataset.Tables("StructureInstallation").Rows(0)
            .Item("Q") = Val(Me.TXTQ.Text)
            .Item("BuriedDepth") = Val(Me.TXTBuriedDepth.Text)
            .Item("WorkWaterLevel") = Val(Me.TXTWaterLevel.Text)
        End With

        ' The grid's cell edits are saved after the text fields are written back.
        LocalPressureTable.SaveChange()
        Close()
    End Sub

    Private Sub But_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Close.Click
        ' Closes without writing the text boxes back to the dataset.
        Close()
    End Sub

    Private Sub ButtonSwimSolve_Click(sender As Object, e As EventArgs) Handles ButtonSwimSolve.Click
        '初始化一字墙结构
        Dim mystructure As New WallArea
        mystructure.GetWallArea()
        ' Only the first area is calculated. The inputs come from the text boxes as typed, even if
        ' OK has not been pressed.
        Dim doublebucket As EsTLDoubleBucket = mystructure.Areas(0)
        '获取浮游稳定计算结果
        Dim Result As EsTLSwimmingResult = doublebucket.GetSwimStableResult(Val(Me.TXTSwimFreeBoardH.Text), Val(TxtSwimPermitStableHeight.Text), Val(Me.TxtSwimLeaveDH.Text), Val(Me.TxtSwimTheta.Text), Val(Me.TxtSwimWaveH.Text))

        ' Values are rounded to two decimals, so 3.14159 becomes 3.14. Zm is stored under column
        ' Zw and Zc under Zf.
        With mydataset.Tables("SwimResult").Rows(0)
            .Item("w") = Math.Round(Result.W, 2)
            .Item("Ix") = Math.Round(Result.Ix, 2)
            .Item("Iy") = Math.Round(Result.Iy, 2)
            .Item("V") = Math.Round(Result.V, 2)
            .Item("H") = Math.Round(Result.H, 2)
            .Item("Rhox") = Math.Round(Result.Rhox, 2)
            .Item("Rhoy") = Math.Round(Result.Rhoy, 2)
            .Item("Zw") = Math.Round(Result.Zm, 2)
            .Item("Zf") = Math.Round(Result.Zc, 2)
            .Item("IsSwimOK") = Result.IsSwimOk
            .Item("FreeBoardH") = Math.Round(Result.FreeBoardH, 2)
            .Item("IsFreeBoardHOK") = Result.IsFreeBoardHOk

        End With

        '显示浮游稳定计算结果
        Dim frm As New FrmSwimResult
        ' Shown modally, so this handler returns only after the result form closes.
        frm.ShowDialog()

    End Sub

    Private Sub ButtonInsertSolve_Click(sender As Object, e As EventArgs) Handles ButtonInsertSolve.Click
        ' On Error Resume Next
        Dim SoilLayers As List(Of EsTLSoilLayer) = EasyDB.GetSoilLayers(mydataset)

        '初始化一字墙结构
        Dim mystructure As New WallArea
        ' A fresh WallArea is built on each click, so the structure reflects its data at that
        ' moment.
        mystructure.GetWallArea()
        Dim doublebucket As EsTLDoubleBucket = mystructure.Areas(0)
        '双层钢板桩加筋桶结构下沉计算
        Dim Result As List(Of EsTLInsertForce) = doublebucket.GetInsertForceResult(Val(TXTWaterLevel.Text), SoilLayers)

        Dim mytable As DataTable = mydataset.Tables("StructureInstallationResult")
        ' Clearing first drops the previous run, so the table then holds one row per returned
        ' force, in list order.
        mytable.Clear()
        For Each InsertForce As EsTLInsertForce In Result
            With mytable.Rows.Add()
                .Item("L") = Math.Round(InsertForce.L, 2)
                .Item("F") = Math.Round(InsertForce.F, 2)
                .Item("W") = Math.Round(InsertForce.W, 2)
                .Item("Q") = Math.Round(InsertForce.Q, 2)
            End With
        Next

        '显示下沉计算结果
        Dim myfrom As New FrmInsertBucketResult
        ' The result table is filled before this dialog opens.
        myfrom.ShowDialog()

    End Sub

    Private Sub But_Help_Click(sender As Object, e As EventArgs) Handles But_Help.Click
        ' The help file must sit in the application's startup folder, and the topic page name must
        ' match one inside it.
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "参数设置.htm")
    End Sub
End Class
