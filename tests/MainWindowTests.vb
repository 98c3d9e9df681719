''' <summary>
''' Starts the main window through StartMainForm and checks it from outside, each test disposing it
''' through Using. At start it holds the caption of an unsaved project, five top nodes in the
''' command tree, and the view window in the right panel of SplitContainer1 with shapes loaded. View
''' commands are clicked through their handlers. The grid toggle, node numbering switch, result
''' scale and face combo are then checked against the ShowSet, ShowSetSwitch and ShowSetResult
''' tables and the view's selection; with forces shown, a TrackBar value of 12 gives ResultScale 4.
''' Closing with the save question answered Cancel keeps the window visible.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub StartBuildsTheCommandTreeAndPutsTheViewIntoThePanel()
        Using main = StartMainForm()
            Assert.Equal("三航院桶式基础防波堤BIM设计软件 V1.0[未保存]", main.Text)
            Dim tree = Find(Of TreeView)(main, "COMMAND_TREE")
            Assert.Equal({"属性设置", "计算参数", "计算", "计算结果", "图形显示"}, tree.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            Assert.Contains(EasyDB.StructureKit.GetWindow(), Find(Of SplitContainer)(main, "SplitContainer1").Panel2.Controls.Cast(Of Control)())
            Assert.NotEmpty(EasyDB.StructureKit.GetWindow().Shapes.Items)
        End Using
    End Sub

    <Fact>
    Public Sub ViewCommandsAndDisplaySwitchesWriteTheViewSettings()
        Using main = StartMainForm()
            For Each handler In {"M_windowPan_Click", "M_WindowZoom_Click", "M_WindowRotate_Click", "T_WindowSelect_Click", "m_Xy_Click", "m_Xz_Click", "m_Yz_Click", "T_WindowsZoomAll_Click", "M_CopyIMg_Click"}
                Click(main, handler)
            Next
            Dim data = EasyDB.StructureKit.GetData()
            Dim gridOn As Boolean = data.Tables("ShowSet").Rows(0)("GridOn")
            Click(main, "T_grid_Click")
            Assert.Equal(Not gridOn, CBool(data.Tables("ShowSet").Rows(0)("GridOn")))

            Find(Of CheckBox)(main, "ChkshowNum").Checked = True
            Assert.True(CBool(data.Tables("ShowSetSwitch").Rows(0)("NodeNumberSwitch")))
            Assert.True(EasyDB.StructureKit.GetWindow().ViewSet.ViewSwitch.NodeNumberSwitch)

            Find(Of RadioButton)(main, "RadForce").Checked = True
            Find(Of TrackBar)(main, "TrackBar1").Value = 12
            Run(main, "ComboBox_SelectedIndexChanged", Nothing, EventArgs.Empty)
            Assert.Equal(4.0, CDbl(data.Tables("ShowSetResult").Rows(0)("ResultScale")))

            data.Tables("Face").Rows.Add(1, 4)
            data.Tables("Face").Rows.Add(2, 7)
            Find(Of ComboBox)(main, "ComboBox4").SelectedIndex = 2
            Assert.Equal({1}, EasyDB.StructureKit.GetWindow().Selection.Faces.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAsksWhetherToSave()
        Using main = StartMainForm()
            Dim asked = Answering(DialogResult.Cancel, Sub() main.Close())
            Assert.Contains("是否保存当前数据", asked.Single())
            Assert.True(main.Visible)
        End Using
    End Sub
End Class
