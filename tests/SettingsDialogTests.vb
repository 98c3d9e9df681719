''' <summary>
''' The settings dialogs (材料, 支撑, 图形设置, 拖带力, 数据表查看) and the three hidden parameter dialogs (土层,
''' 桶基础, 防波堤布置), each opened as the program opens it and driven through its own handlers.
''' </summary>
Public Class SettingsDialogTests
    ''' <summary>Types a value into a cell of a DBTABLE grid and leaves the cell, as a user would.</summary>
    Private Shared Sub TypeCell(grid As DBTABLE, row As Integer, column As String, value As Object)
        ' The value goes through the grid control inside DBTABLE, so it follows the same binding
        ' path as a user's edit.
        Dim view = Find(Of DataGridView)(grid, "DataGridView1")
        view.Rows(row).Cells(column).Value = value
        ' Setting Value alone leaves the bound row in edit mode; EndEdit on the DataRowView
        ' commits it to the DataRow, so the DataTable sees the change without any focus change.
        CType(view.Rows(row).DataBoundItem, DataRowView).EndEdit()
    End Sub

    Private Shared Function Row(ds As DataSet, table As String, filter As String) As DataRow
        ' Single throws unless the filter matches exactly one row, so every call also asserts that
        ' the row is unique.
        Return ds.Tables(table).Select(filter).Single()
    End Function

    <Fact>
    Public Sub MaterialSetKeepsEditedAndAddedMaterialsOnOk()
        Using main = StartMainForm()
            Dim ds = EasyDB.StructureKit.GetData()
            Dim f As New FrmmaterialSet With {.Mainformshow = main}
            f.Show()
            Dim grid = Find(Of DBTABLE)(f, "Dbtable2")
            ' Grid row 1 is the material that is checked as C20 after reopening.
            TypeCell(grid, 1, "mu", 0.3)
            ' The grid's Button1 appends a row, and the new row is last, so its index is the
            ' table's row count minus one.
            Run(grid, "Button1_Click", Nothing, EventArgs.Empty)
            TypeCell(grid, ds.Tables("material").Rows.Count - 1, "Name", "C60")
            ' The OK button asks a question; answering Yes keeps the edits.
            Answering(DialogResult.Yes, Sub() Click(f, "ButOK_Click"))
            f.Dispose()

            Dim ids = ds.Tables("material").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("ID"))).ToList()
            ' The IDs given to new rows must not collide with existing IDs, and C60's ID must be
            ' above 7.
            Assert.Equal(ids.Count, ids.Distinct().Count())
            Assert.True(CInt(Row(ds, "material", "Name='C60'")("ID")) > 7)
            ' From here on the assertions read the reopened data, so they prove that the edits
            ' were stored, not just held in memory.
            ds = SavedAndReopened()
            Assert.Equal(0.3, CDbl(Row(ds, "material", "Name='C20'")("mu")))
            Assert.Equal(1, ds.Tables("material").Select("Name='C60'").Length)
        End Using
    End Sub

    <Fact>
    Public Sub MaterialSetCloseAsksCancelKeepsAndNoDiscardsTheEdit()
        Using main = StartMainForm()
            Dim f As New FrmmaterialSet With {.Mainformshow = main}
            f.Show()
            TypeCell(Find(Of DBTABLE)(f, "Dbtable2"), 1, "mu", 0.3)
            ' Cancel on the close question leaves the form open, and the 0.3 stays in the table
            ' because TypeCell has already committed it.
            Answering(DialogResult.Cancel, Sub() Click(f, "ButClose_Click"))
            Assert.True(f.Visible)
            Assert.Equal(0.3, CDbl(Row(EasyDB.StructureKit.GetData(), "material", "Name='C20'")("mu")))
            ' Answering No closes the form and discards the edit, which puts C20's mu back at 0.2;
            ' exactly one question must have been asked.
            Dim asked = Answering(DialogResult.No, Sub() Click(f, "ButClose_Click"))
            f.Dispose()
            Assert.Contains("是否保存当前数据", asked.Single())
            Assert.Equal(0.2, CDbl(Row(EasyDB.StructureKit.GetData(), "material", "Name='C20'")("mu")))
        End Using
    End Sub

    <Fact>
    Public Sub SupportSetAddsChangesByNameAndDeletes()
        Using main = StartMainForm()
            Dim ds = EasyDB.StructureKit.GetData()
            Dim f As New FrmSupportSet With {.Mainformshow = main}
            f.Show()
            Dim list = Find(Of ListBox)(f, "ListSupport")
            ' Selecting list index 1 fills the text boxes and check boxes from that support, here
            ' the one named 铰接.
            list.SelectedIndex = 1
            Assert.Equal("铰接", Find(Of TextBox)(f, "TxtName").Text)
            Assert.False(Find(Of CheckBox)(f, "Check_Rx").Checked)

            Find(Of TextBox)(f, "TxtName").Text = "弹簧"
            Find(Of CheckBox)(f, "Check_Uz").Checked = False
            Find(Of TextBox)(f, "kutxt3").Text = "5000"
            ' 弹簧 is a new name, so clicking the button adds a support, which the reopened data
            ' shows with ID 3.
            Click(f, "CmDadd_Click")
            ' The same name again changes that support instead of adding a second one.
            Find(Of TextBox)(f, "TxtName").Text = "固定"
            Find(Of CheckBox)(f, "Check_Rz").Checked = False
            Find(Of TextBox)(f, "kutxt6").Text = "200"
            Click(f, "CmDadd_Click")
            Find(Of TextBox)(f, "TxtName").Text = "铰接"
            Click(f, "CmdDelete_Click")
            ' After one support is added and one deleted, the list again holds two entries.
            Assert.Equal(2, list.Items.Count)
            f.Dispose()

            ds = SavedAndReopened()
            Dim spring = Row(ds, "Support", "Name='弹簧'")
            Assert.Equal(3, CInt(spring("ID")))
            Assert.False(CBool(spring("Uz")))
            Assert.Equal(5000.0, CDbl(spring("Kz")))
            Dim fixedRow = Row(ds, "Support", "Name='固定'")
            ' 固定 keeps ID 1 after its edit, which shows that the same button updated it in place
            ' instead of adding a copy.
            Assert.Equal(1, CInt(fixedRow("ID")))
            Assert.False(CBool(fixedRow("Rotz")))
            Assert.Equal(200.0, CDbl(fixedRow("KRotz")))
            Assert.Empty(ds.Tables("Support").Select("Name='铰接'"))
        End Using
    End Sub

    <Fact>
    Public Sub ViewsetApplyWritesColoursFontsAndScales()
        Using main = StartMainForm()
            Dim f As New FrmViewset
            f.Show()
            ' The colours are set through the buttons' BackColor, which Apply reads when it stores
            ' them.
            Find(Of Button)(f, "CmdBackGroundColor").BackColor = Color.FromArgb(255, 0, 0)
            Find(Of Button)(f, "cmdFaceNumberFontColor").BackColor = Color.FromArgb(0, 0, 255)
            Find(Of ComboBox)(f, "cboFaceNumberFont").Text = "16"
            Find(Of TrackBar)(f, "TkBCoordinateScale").Value = 12
            ' TkScroll is called directly because setting Value in code does not raise the Scroll
            ' event that user dragging would raise.
            Run(f, "TkScroll", Nothing, EventArgs.Empty)
            Click(f, "BtnApply_Click")
            f.Dispose()

            Dim ds = SavedAndReopened()
            ' Colours are stored as comma-separated fractions of 255, so pure red is stored as
            ' 1,0,0.
            Assert.Equal("1,0,0", ds.Tables("ShowSetColor").Rows(0)("BackGroundColor"))
            Assert.Equal("0,0,1", ds.Tables("ShowSetFont").Rows(0)("FaceNumberFontColor"))
            ' The face-number font colour and size are also written to the beam-number columns.
            Assert.Equal("0,0,1", ds.Tables("ShowSetFont").Rows(0)("BeamNumberFontColor"))
            Assert.Equal("16", ds.Tables("ShowSetFont").Rows(0)("BeamNumberFont"))
            ' A trackbar value of 12 is stored as a coordinate scale of 4.0, while LoadScale stays
            ' at 1.0 because its trackbar was not moved.
            Assert.Equal(4.0, CDbl(ds.Tables("ShowScale").Rows(0)("CoordinateScale")))
            Assert.Equal(1.0, CDbl(ds.Tables("ShowScale").Rows(0)("LoadScale")))
            ' A new dialog loads the stored values back into its controls, turning 4.0 back into
            ' trackbar position 12 and the stored colour back into red.
            Dim again As New FrmViewset
            again.Show()
            Assert.Equal(12, Find(Of TrackBar)(again, "TkBCoordinateScale").Value)
            Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), Find(Of Button)(again, "CmdBackGroundColor").BackColor.ToArgb())
            again.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub TowingForceFollowsTheInputsAndTheFaceShape()
        Using main = StartMainForm()
            Dim f As New Frm_ToolTowingForce
            f.Show()
            Dim force = Find(Of TextBox)(f, "TXT_F")
            ' The force is recalculated as soon as an input text or the combo box changes, without
            ' any button click. The defaults give 94.13, TXT_JCTD 30 with TXT_v 2 gives 564.8, and
            ' the second CBO_XS entry gives 423.6, which is three quarters of 564.8.
            Assert.Equal(94.13, CDbl(force.Text))
            Find(Of TextBox)(f, "TXT_JCTD").Text = "30"
            Find(Of TextBox)(f, "TXT_v").Text = "2"
            Assert.Equal(564.8, CDbl(force.Text))
            Find(Of ComboBox)(f, "CBO_XS").SelectedIndex = 1
            Assert.Equal(423.6, CDbl(force.Text))
            ' Going back to index 0 restores 564.8, so the result depends only on the current
            ' inputs.
            Find(Of ComboBox)(f, "CBO_XS").SelectedIndex = 0
            Assert.Equal(564.8, CDbl(force.Text))
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub DataTableViewShowsTheChosenTable()
        Using main = StartMainForm()
            Dim ds = EasyDB.StructureKit.GetData()
            Dim f As New Form1
            f.Show()
            Dim list = CType(Member(f, "TableList"), ComboBox)
            ' TableList holds one item per table in the project DataSet.
            Assert.Equal(ds.Tables.Count, list.Items.Count)
            list.SelectedItem = "Support"
            ' Choosing Support binds that same DataTable object to TableGrid, as Assert.Same
            ' shows.
            Assert.Same(ds.Tables("Support"), CType(Member(f, "TableGrid"), DataGridView).DataSource)
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub SoilLayerInputShowsAndSavesItsGrids()
        Using main = StartMainForm()
            Dim ds = EasyDB.StructureKit.GetData()
            Dim f As New FormSoilLayerParameterInput
            f.Show()
            ' The count leaves out the grid's new-row placeholder, so it must equal the number of
            ' stored drilling rows.
            Assert.Equal(ds.Tables("SoilLayerParameter").Rows.Count, Find(Of DataGridView)(Find(Of DBTABLE)(f, "Dbtable_Drilling"), "DataGridView1").Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            Assert.Equal("50", Find(Of TextBox)(f, "TextBox_DownWidth").Text)
            ' The Layers value uses name,level pairs separated by semicolons, and it must come
            ' back unchanged after the reopen.
            TypeCell(Find(Of DBTABLE)(f, "Dbtable_Drilling"), 0, "Layers", "淤泥,-5;砂砾,-30")
            TypeCell(Find(Of DBTABLE)(f, "Dbtable_SoilParameter"), 0, "Es", 9.5)
            Find(Of TextBox)(f, "TextBox_DownWidth").Text = "60"
            Find(Of TextBox)(f, "TextBox_DownLevel").Text = "-8"
            Find(Of CheckBox)(f, "CheckBox_IsExcavate").Checked = True
            ' OK stores both grids and the three excavation inputs, which land in the first
            ' SoilExcavateParameter row.
            Click(f, "But_oK_Click")
            f.Dispose()

            ds = SavedAndReopened()
            Assert.Equal("淤泥,-5;砂砾,-30", Row(ds, "SoilLayerParameter", "ID=1")("Layers"))
            Assert.Equal(9.5, CDbl(Row(ds, "SoilParameter", "ID=1")("Es")))
            Dim excavate = ds.Tables("SoilExcavateParameter").Rows(0)
            Assert.Equal(60.0, CDbl(excavate("DownWidth")))
            Assert.Equal(-8.0, CDbl(excavate("DownLevel")))
            Assert.True(CBool(excavate("IsExcavate")))
        End Using
    End Sub

    <Fact>
    Public Sub BucketInputShowsTheProjectAndOkSavesItBack()
        Using main = StartMainForm()
            Dim ds = EasyDB.StructureKit.GetData()
            Dim bucket = ds.Tables("BucketParameter").Rows(0)
            Dim f As New FormBucketInput
            f.Show()
            ' The form loads its text boxes from BucketParameter row 0; the control
            ' TXTDownBucketH1 shows the DownBucketHeight column.
            Assert.Equal(CDbl(bucket("DownBucketHeight")), CDbl(Find(Of TextBox)(f, "TXTDownBucketH1").Text))
            Assert.Equal(CDbl(bucket("DownBucketL")), CDbl(Find(Of TextBox)(f, "txtDownBucketL").Text))
            ' MaterialID is used directly as the index in the material combo box.
            Assert.Equal(CInt(bucket("MaterialID")), Find(Of ComboBox)(f, "CboBucketMaterial").SelectedIndex)
            Assert.Equal(ds.Tables("DownFloorPreBuildPlate").Rows.Count, Find(Of DataGridView)(Find(Of DBTABLE)(f, "Dbtable_YZB"), "DataGridView1").Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            Assert.Equal("衔接桶1", Find(Of TextBox)(f, "TXTCohesionBucketName").Text)

            Find(Of TextBox)(f, "txtDownBucketL").Text = "40"
            Find(Of TextBox)(f, "TXTArcedgeChamferingAngle1").Text = "55"
            Find(Of TextBox)(f, "TXTDownBucketGap").Text = "1.5"
            Find(Of ComboBox)(f, "CboBucketMaterial").SelectedIndex = 6
            Click(f, "But_OK_Click")
            f.Dispose()

            bucket = SavedAndReopened().Tables("BucketParameter").Rows(0)
            Assert.Equal(40.0, CDbl(bucket("DownBucketL")))
            Assert.Equal(55.0, CDbl(bucket("ArcedgeChamferingAngle1")))
            ' Only angle 1 was edited, so angle 2 must still hold its stored 50 after OK.
            Assert.Equal(50.0, CDbl(bucket("ArcedgeChamferingAngle2")))
            Assert.Equal(1.5, CDbl(bucket("DownBucketGap")))
            Assert.Equal(6, CInt(bucket("MaterialID")))
        End Using
    End Sub

    <Fact>
    Public Sub BucketInputGeneratesThePrecastSlabsWithTheTypedSeam()
        Using main = StartMainForm()
            Dim ds = EasyDB.StructureKit.GetData()
            Dim f As New FormBucketInput
            f.Show()
            Find(Of TextBox)(f, "TXTPlateSeam").Text = "0.4"
            Click(f, "ButAutomaticCalculation_Click")
            ' The automatic calculation stores the typed seam as PlateEdgeWidth and regenerates
            ' DownFloorPreBuildPlate.
            Assert.Equal(0.4, CDbl(ds.Tables("BucketParameter").Rows(0)("PlateEdgeWidth")))
            Dim plates = ds.Tables("DownFloorPreBuildPlate").Select("", "ID")
            ' The grid divides the floor into 8 x 3 cells.
            Assert.Equal(24, plates.Length)
            ' The regenerated plates are named DB1 to DB24 in ID order.
            Assert.Equal(Enumerable.Range(1, 24).Select(Function(i) "DB" & i), plates.Select(Function(r) CStr(r("Name"))))
            ' The outer strip is half the seam: the lower bucket's edge at -18.3 moves in by 0.2.
            Assert.StartsWith("Line(-18.1,", CStr(plates(0)("Shape")))
            ' The form's grid shows all 24 regenerated plates without the form being reopened.
            Assert.Equal(24, Find(Of DataGridView)(Find(Of DBTABLE)(f, "Dbtable_YZB"), "DataGridView1").Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub CohesionBucketTypesAreAddedChangedAndDeletedWithoutTheStandardBucket()
        Using main = StartMainForm()
            Dim table = EasyDB.StructureKit.GetData().Tables("CohesionBucket")
            Dim f As New FormBucketInput
            f.Show()
            Dim list = Find(Of CheckedListBox)(f, "CheckedList_ZJT")
            Dim name = Find(Of TextBox)(f, "TXTCohesionBucketName")
            name.Text = "衔接桶3"
            Find(Of TextBox)(f, "TXT_XJTR").Text = "5"
            ' Button9 stores the typed cohesion bucket. 衔接桶3 is a new name, so it is appended to
            ' the list, while the existing type with ID 2 keeps its diameter of 10.
            Click(f, "Button9_Click")
            Assert.Equal({"衔接桶1", "衔接桶2", "衔接桶3"}, list.Items.Cast(Of String)().ToArray())
            Assert.Equal(10.0, CDbl(Row(table.DataSet, "CohesionBucket", "ID=2")("BucketDiameter")))
            ' The standard bucket sits in the same table at ID 10000 but never appears in the
            ' checked list.
            Assert.Equal("标准桶", Row(table.DataSet, "CohesionBucket", "ID=10000")("Name"))

            list.SelectedIndex = 2
            Find(Of TextBox)(f, "TXT_XJTT").Text = "0.6"
            ' Button10 changes the selected type only; the standard bucket's 0.4 wall thickness
            ' must stay unchanged.
            Click(f, "Button10_Click")
            Assert.Equal(0.6, CDbl(Row(table.DataSet, "CohesionBucket", "Name='衔接桶3'")("BucketWallThickness")))
            Assert.Equal(0.4, CDbl(Row(table.DataSet, "CohesionBucket", "ID=10000")("BucketWallThickness")))

            ' A name that exists asks before overwriting; Cancel keeps the stored type.
            name.Text = "衔接桶1"
            Find(Of TextBox)(f, "TXT_XJTR").Text = "7"
            ' An existing name triggers the overwrite question; Cancel leaves 衔接桶1 at its stored
            ' diameter of 8.9.
            Dim asked = Answering(DialogResult.Cancel, Sub() Click(f, "Button9_Click"))
            Assert.Contains("您确定要覆盖当前类型衔接桶吗", asked.Single())
            Assert.Equal(8.9, CDbl(Row(table.DataSet, "CohesionBucket", "Name='衔接桶1'")("BucketDiameter")))

            list.SelectedIndex = 0
            ' Button11 deletes the selected type after the question is answered OK.
            Answering(DialogResult.OK, Sub() Click(f, "Button11_Click"))
            Assert.Equal({"衔接桶2", "衔接桶3"}, list.Items.Cast(Of String)().ToArray())
            ' The IDs are compacted: after the first of three types is deleted, the remaining two
            ' sit at 0 and 1, while the standard bucket keeps 10000.
            Assert.Equal({0, 1, 10000}, table.Select("", "ID").Select(Function(r) CInt(r("ID"))).ToArray())
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub BreakwaterLayoutIsComputedAlongTheCornersAndSaved()
        Using main = StartMainForm()
            Dim ds = EasyDB.StructureKit.GetData()
            ' The project's sample layout is the one these corners give.
            Dim sample = ds.Tables("BucketArrayResult").Select("", "Index").Select(Function(r) CStr(r("Axis"))).ToArray()
            ' The table is cleared first, so every row compared below is produced by Button1's
            ' layout calculation.
            ds.Tables("BucketArrayResult").Clear()
            Dim f As New FormBucketArryResult
            f.Show()
            Click(f, "Button1_Click")
            Dim rows = ds.Tables("BucketArrayResult").Select("", "Index")
            Assert.Equal(sample, rows.Select(Function(r) CStr(r("Axis"))).ToArray())
            ' The two turning corners get a linking bucket.
            Assert.Equal({24, 31}, rows.Where(Function(r) CBool(r("IsLinkAisleOrWavesPlate"))).Select(Function(r) CInt(r("Index"))).ToArray())
            Assert.Equal(-16.0, CDbl(rows(0)("DownBucketHeight")))

            ' A second breakwater is laid out on its own: the first keeps its buckets and its two corners.
            For Each y In {0, 100}
                ' Adds two corners of breakwater 2 along x = 1000. y \ 100 + 1 gives corner 1 for
                ' y = 0 and corner 2 for y = 100.
                Dim node = ds.Tables("GroyneParameter").Rows.Add()
                node("GroyneID") = 2
                node("CornerID") = y \ 100 + 1
                node("X") = 1000
                node("Y") = y
            Next
            Click(f, "Button1_Click")
            rows = ds.Tables("BucketArrayResult").Select("", "Index")
            ' Breakwater 1's axes must still match the sample exactly, so laying out the second
            ' breakwater neither moves nor reorders the first one's buckets.
            Assert.Equal(sample, rows.Where(Function(r) CInt(r("GroyneID")) = 1).Select(Function(r) CStr(r("Axis"))).ToArray())
            Assert.Equal({24, 31}, rows.Where(Function(r) CBool(r("IsLinkAisleOrWavesPlate"))).Select(Function(r) CInt(r("Index"))).ToArray())
            Assert.NotEmpty(rows.Where(Function(r) CInt(r("GroyneID")) = 2))

            ' A bucket row deleted before 确定 is left out of the overlap check and of the saved layout.
            rows.Last().Delete()
            ' The array still holds the deleted row, and reading a field of a deleted DataRow
            ' throws, so `kept` is built from all rows except the last, selected by position.
            Dim kept = rows.Take(rows.Length - 1).Select(Function(r) CStr(r("Axis"))).ToArray()
            ' OK asks whether to save, and the answer is Yes.
            Dim asked = Answering(DialogResult.Yes, Sub() Click(f, "But_Ok_Click"))
            f.Dispose()
            Assert.Contains("是否保存修改内容", asked.Single())
            Assert.Equal(kept, SavedAndReopened().Tables("BucketArrayResult").Select("", "Index").Select(Function(r) CStr(r("Axis"))).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub BreakwaterLayoutWithTwoBucketsOnOneCentreIsRolledBack()
        Using main = StartMainForm()
            Dim table = EasyDB.StructureKit.GetData().Tables("BucketArrayResult")
            Dim f As New FormBucketArryResult
            f.Show()
            Click(f, "Button1_Click")
            Dim second = table.Select("Index=2").Single()
            Dim computed = CStr(second("Axis"))
            ' Grid row 1 holds the bucket with Index 2; giving it the axis of Index 1 puts two
            ' buckets on one centre.
            TypeCell(Find(Of DBTABLE)(f, "Table_Bucket"), 1, "Axis", table.Select("Index=1").Single()("Axis"))
            Dim asked = Answering(DialogResult.Yes, Sub() Click(f, "But_Ok_Click"))
            f.Dispose()
            ' The overlap warning is expected as the last answered prompt. The layout is then
            ' rolled back, so the Index 2 row gets its calculated axis again.
            Assert.Contains("同一坐标中心有重叠的桶结构布置", asked.Last())
            Assert.Equal(computed, CStr(second("Axis")))
        End Using
    End Sub
End Class
