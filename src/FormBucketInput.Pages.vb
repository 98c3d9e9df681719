' Pages through an eight-tab bucket parameter form and fills the controls on the first five tabs
' from the shared EasyDB.StructureKit dataset. The next and previous buttons move
' TabControl1.SelectedIndex by one. The SelectedIndexChanged handler then enables or disables
' those buttons at the first tab (0) and the last tab (7). It also calls DrawPlate on tab 4 when
' WhetherDrawPlate is set. Show1 to Show5 each read row 0 of BucketParameter into text boxes and
' combo boxes, and Show4 and Show5 also bind grids to joined queries over the same dataset.
Partial Public Class FormBucketInput
    Inherits System.Windows.Forms.Form

#Region "选项卡选择"

    ''' <summary>
    ''' 下一个选项卡按钮
    ''' </summary>
    ''' <param name="sender">调用者</param>
    ''' <param name="e">事件参数</param>
    Private Sub But_Down_Click(sender As Object, e As EventArgs) Handles But_Down.Click
        ' Setting SelectedIndex raises SelectedIndexChanged, so TabSelectedChanged runs next and
        ' disables this button once index 7 is reached.
        TabControl1.SelectedIndex = TabControl1.SelectedIndex + 1
    End Sub

    ''' <summary>
    ''' 上一个选项卡按钮
    ''' </summary>
    ''' <param name="sender">调用者</param>
    ''' <param name="e">事件参数</param>
    Private Sub But_UP_Click(sender As Object, e As EventArgs) Handles But_UP.Click
        ' Also raises SelectedIndexChanged, and TabSelectedChanged disables this button again once
        ' index 0 is reached.
        TabControl1.SelectedIndex = TabControl1.SelectedIndex - 1
    End Sub

    ''' <summary>
    ''' 切换选项卡按钮激活否
    ''' </summary>
    ''' <param name="sender">调用者</param>
    ''' <param name="e">事件参数</param>
    Private Sub TabSelectedChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Index 0 is handled as the first tab and index 7 as the last, so the button states must
        ' follow any change in the number of tabs.
        If TabControl1.SelectedIndex = 0 Then
            But_UP.Enabled = False
            But_Down.Enabled = True
        ElseIf TabControl1.SelectedIndex = 7 Then
            But_UP.Enabled = True
            But_Down.Enabled = False
        Else
            But_Down.Enabled = True
            But_UP.Enabled = True
        End If
        ' DrawPlate runs only when tab 4 is entered and WhetherDrawPlate is True. Tab 4 is the
        ' fifth tab, whose plate fields and plate grid Show5 fills.
        If TabControl1.SelectedIndex = 4 And WhetherDrawPlate = True Then
            DrawPlate()
        End If
    End Sub

#End Region

#Region "窗体显示对采用的数据表元素格式化"

#Region "重写属性数据"
    ''' <summary>
    '''显示第一个选项卡的数据
    ''' </summary>
    Public Sub Show1()
        ' Clone copies only the schema, and the loop then imports every row, so TempSoilTable is a
        ' separate table. Binding LinkBucketPadding to it keeps its selection independent of
        ' StandardBucketPadding. Two combo boxes bound to the same DataTable share one currency
        ' position and would move together.
        TempSoilTable = EasyDB.StructureKit.GetData.Tables("SoilParameter").Clone
        For Each ThisCurrentRow As DataRow In EasyDB.StructureKit.GetData.Tables("SoilParameter").Rows
            TempSoilTable.ImportRow(ThisCurrentRow)
        Next
        Dim wsRow As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        CboBucketMaterial.DataSource = EasyDB.StructureKit.GetData.Tables("Material")
        CboBucketMaterial.DisplayMember = "Name"
        CboBucketMaterial.ValueMember = "ID"
        ' The stored MaterialID is used as a list position, not matched against ValueMember. It
        ' picks the intended material only when row positions equal IDs, for example ID 2 on the
        ' third row.
        CboBucketMaterial.SelectedIndex = wsRow.Item("MaterialID")
        StandardBucketPadding.DataSource = EasyDB.StructureKit.GetData.Tables("SoilParameter")
        StandardBucketPadding.DisplayMember = "Name"
        StandardBucketPadding.ValueMember = "ID"
        StandardBucketPadding.SelectedIndex = wsRow.Item("BucketInSoilID")
        LinkBucketPadding.DataSource = TempSoilTable
        LinkBucketPadding.DisplayMember = "Name"
        LinkBucketPadding.ValueMember = "ID"
        LinkBucketPadding.SelectedIndex = wsRow.Item("CohesionBucketInSoilID") '黏接土自定义
        TXTDownBucketHeight.Text = wsRow.Item("DownBucketFloorLevel")
        TXTDownBucketH1.Text = wsRow.Item("DownBucketHeight")
        TXTDownBucketB0.Text = wsRow.Item("DownBucketWallH")
        TXTUpBucketH2.Text = wsRow.Item("UpBucketH0")
        TXTUpBucketH3.Text = wsRow.Item("UpBucketH1")
        ' Shows the one-sided step between the bottom and top diameters. For example, a bottom of
        ' 10 and a top of 6 gives (10 - 6) / 2 = 2.
        TXTUpBucketL.Text = (wsRow.Item("UpBucketBottomD") - wsRow.Item("UPBucketTopD")) / 2
        TXTUpBucketZH1.Text = wsRow.Item("UpBucketBottomH2")
        TXTUPBucketZH2.Text = wsRow.Item("UpBucketBottomH1")
        TXTUpBucketWipeAngleDX.Text = wsRow.Item("UpBucketToEnhanceDx")
    End Sub

    ''' <summary>
    ''' 显示第二个选项卡的数据
    ''' </summary>
    Public Sub Show2()
        ' Each Show method reads the same single BucketParameter row, and the fields are converted
        ' to text implicitly when assigned.
        Dim wsRow As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        txtDownBucketL.Text = wsRow.Item("DownBucketL")
        txtDownBucketW.Text = wsRow.Item("DownBucketB")
        TxtChamferingD.Text = wsRow.Item("DownDivisionPlateD")
        TXTArcedgeChamferingDx1.Text = wsRow.Item("ArcedgeChamferingD1")
        TXTArcedgeChamferingDx2.Text = wsRow.Item("ArcedgeChamferingD2")
        TXTArcedgeChamferingAngle2.Text = wsRow.Item("ArcedgeChamferingAngle2")
        TXTArcedgeChamferingAngle1.Text = wsRow.Item("ArcedgeChamferingAngle1")
    End Sub

    ''' <summary>
    ''' 显示第三个选项卡的数据
    ''' </summary>
    Public Sub Show3()
        Dim wsRow As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)

        TXTUpBucketD.Text = wsRow.Item("UPBucketTopD")
        TXTUpBucketT.Text = wsRow.Item("UPBucketWallH")
        TXTUpBucketConnectionDH.Text = wsRow.Item("UPBucketConnectionDB")
        TXTUpBucketConnectionDL.Text = wsRow.Item("UPBucketConnectionDL")
        TXTUpBucketConnectionDX.Text = wsRow.Item("UPBucketConnectionDX")
        TXTWingL.Text = wsRow.Item("UPBucketFlangeDL")
        TXTWingHmax.Text = wsRow.Item("UPBucketFlangeDh1")
        TXTWingHmin.Text = wsRow.Item("UPBucketFlangeDh2")
        TXTWingChamferDX.Text = wsRow.Item("UPBucketFlangeDx")

    End Sub

    ''' <summary>
    ''' 显示第四个选项卡的数据
    ''' </summary>
    Public Sub Show4()
        Dim wsRow As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)
        '--大梁宽度
        TXTBeamb1.Text = wsRow.Item("DownBeamB1")
        TXTBeamB.Text = wsRow.Item("DownBeamB")
        TXTBeamH.Text = wsRow.Item("DownBeamH")
        TXTBeamh1.Text = wsRow.Item("DownBeamH1")
        TXTBeamh2.Text = wsRow.Item("DownBeamH2")

        TXTDivisionPlateb1.Text = wsRow.Item("DownDivisionPlateB1")
        TXTDivisionPlateB.Text = wsRow.Item("DownDivisionPlateB")
        TXTDivisionPlateH.Text = wsRow.Item("DownDivisionPlateH")
        TXTDivisionPlateH1.Text = wsRow.Item("DownDivisionPlateH1")
        TXTDivisionPlateH2.Text = wsRow.Item("DownDivisionPlateH2")

        Dbtable_BeamPlane.Database = EasyDB.StructureKit.GetData
        ' The strings select the axis direction, section type and distance, with Chinese header
        ' aliases. They join DirectionType and BeamType through the grid system's Direction and
        ' Type IDs, and they order rows by direction and then distance.
        Dbtable_BeamPlane.Table("DirectionType.Type As [平行轴线],BeamType.type As [截面类型]," & _
                                "DownBucketFloorGridSystem.X As [距离原点距离(m)]", _
                                "DirectionType, BeamType", _
                                "BeamType.ID=DownBucketFloorGridSystem.Type AND DirectionType.id=DownBucketFloorGridSystem.Direction", _
                                "DownBucketFloorGridSystem.Direction,DownBucketFloorGridSystem.x", "") = EasyDB.StructureKit.GetData.Tables("DownBucketFloorGridSystem")
        ' Sizes are scaled by EasyDB.MonitorScale. For example, a scale of 1.5 gives a header
        ' height of 45 × 1.5 = 67.5, which converts to 68.
        Dbtable_BeamPlane.ColumnHeadersHeight = 45 * EasyDB.MonitorScale
        Dbtable_BeamPlane.RowHeadersWidth = 20 * EasyDB.MonitorScale
        Dbtable_BeamPlane.ColWidth(-1) = 80 * EasyDB.MonitorScale
    End Sub

    ''' <summary>
    ''' 显示第五个选项卡的数据
    ''' </summary>
    Public Sub Show5()
        Dim wsRow As DataRow = EasyDB.StructureKit.GetData.Tables("BucketParameter").Rows(0)

        TXTDownBucketFloorH1.Text = wsRow.Item("DownBucketFloorH1")
        TXTDownBucketFloorH2.Text = wsRow.Item("DownBucketFloorH2")
        TXTStomatal.Text = wsRow.Item("Platediameter")
        TXTPlateSeam.Text = wsRow.Item("PlateEdgeWidth")

        Dbtable_YZB.Database = EasyDB.StructureKit.GetData
        ' The query replaces the WithHoll flag with the matching YesNo1.Type text and keeps only
        ' rows with ID >= 0, ordered by ID.
        Dbtable_YZB.Table("ID As[序号],Name As[编号],Shape As [形状参数],YesNo1.Type As [是否开孔],Property As [备注]", _
                          "YesNo1", "YesNo1.OK=DownFloorPreBuildPlate.WithHoll", _
                          "DownFloorPreBuildPlate.ID", "ID>=0") = EasyDB.StructureKit.GetData.Tables("DownFloorPreBuildPlate")
        Dbtable_YZB.ColumnHeadersHeight = 45 * EasyDB.MonitorScale
        Dbtable_YZB.RowHeadersWidth = 20 * EasyDB.MonitorScale
        Dbtable_YZB.ColWidth(-1) = 80 * EasyDB.MonitorScale
        ' Column positions follow the select list: 0 is the sequence number, 2 is the shape
        ' parameters (widened to 500), and 4 is the remarks.
        Dbtable_YZB.ColWidth(0) = 40 * EasyDB.MonitorScale
        Dbtable_YZB.ColWidth(2) = 500 * EasyDB.MonitorScale
        Dbtable_YZB.ColWidth(4) = 100 * EasyDB.MonitorScale

    End Sub
#End Region

#End Region

End Class
