''' <summary>
''' The grid control DBTABLE: Table(title, joins, mapping, order, filter) binds a table and its lookups,
''' and the buttons and the context menu change the bound table.
''' </summary>
Public Class GridTests
    ''' <summary>Plate rows -1, 3, 1, 2 and the YesNo1 lookup, bound as FormBucketInput binds its plates.</summary>
    Private Shared Function BoundPlates(form As Form) As DBTABLE
        ' ID defaults to 0, so a row added through the grid starts with ID 0 and empty name and
        ' flag, which Ids prints as 0/.
        Dim ds As New DataSet
        Dim plate = ds.Tables.Add("Plate")
        plate.Columns.Add("ID", GetType(Integer)).DefaultValue = 0
        plate.Columns.Add("Name", GetType(String))
        plate.Columns.Add("WithHoll", GetType(Boolean))
        ' Rows go in out of order and include −1, so the filter ID>=0 and the order on Plate.ID
        ' must make the grid show 1, 2, 3. Only ID 2 has WithHoll True.
        For Each id In {-1, 3, 1, 2}
            plate.Rows.Add(id, "P" & id, id = 2)
        Next
        Dim yesNo = ds.Tables.Add("YesNo1")
        yesNo.Columns.Add("OK", GetType(Boolean))
        yesNo.Columns.Add("Type", GetType(String))
        yesNo.Rows.Add(True, "有")
        yesNo.Rows.Add(False, "无")
        ' After AcceptChanges these rows count as unchanged, so GetChanged later reports only the
        ' test's own edits.
        ds.AcceptChanges()
        Dim grid As New DBTABLE With {.Dock = DockStyle.Fill}
        form.Controls.Add(grid)
        form.Show()
        ' The arguments are the column list with titles, the lookup tables, the join mapping, the
        ' order and the filter; the assigned value is the table bound.
        grid.Table("ID As[序号],Name As [编号],YesNo1.Type As [是否开孔]", "YesNo1", "YesNo1.OK=Plate.WithHoll", "Plate.ID", "ID>=0") = plate
        Return grid
    End Function

    ''' <summary>
    ''' The current cell goes to the first given column, then only the given cells of that one row
    ''' stay selected, which the copy, paste and delete handlers act on.
    ''' </summary>
    Private Shared Sub SelectCells(grid As DBTABLE, row As Integer, ParamArray cols() As Integer)
        Dim view As DataGridView = Member(grid, "DataGridView1")
        view.CurrentCell = view.Rows(row).Cells(cols(0))
        view.ClearSelection()
        For Each c In cols
            view.Rows(row).Cells(c).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Prints every row, including the filtered −1, sorted by ID as ID, Name, / and WithHoll,
    ''' joined by commas: for example 2P2/True. Null name and flag print empty, so a new row gives
    ''' 0/.
    ''' </summary>
    Private Shared Function Ids(table As DataTable) As String
        Return String.Join(",", table.Select("", "ID").Select(Function(r) r("ID") & r("Name") & "/" & r("WithHoll")))
    End Function

    <Fact>
    Public Sub TitleListJoinFilterAndOrderShowTheRightRowsAndLookups()
        Using form As New Form
            Dim grid = BoundPlates(form)
            Dim view As DataGridView = Member(grid, "DataGridView1")
            Assert.Equal(3, grid.ColCount)
            Assert.Equal({"序号", "编号", "是否开孔"}, Enumerable.Range(0, 3).Select(Function(i) grid.HeaderText(i)))
            ' For the lookup column, TITLES(2, k) for k from 0 to 5 holds the lookup table, the
            ' bound column, the header, the lookup table again, the key column and the shown
            ' column.
            Assert.Equal({"YesNo1", "WithHoll", "是否开孔", "YesNo1", "OK", "Type"}, Enumerable.Range(0, 6).Select(Function(k) grid.TITLES(2, k)))
            ' A column without a lookup has an empty entry at index 3.
            Assert.Equal("", grid.TITLES(0, 3))
            ' ID >= 0, ordered by ID; the lookup cell holds the key and shows YesNo1.Type for it.
            Assert.Equal(3, grid.RowCount)
            ' Row −1 is filtered out and the rest are ordered by ID.
            Assert.Equal({1.0, 2.0, 3.0}, Enumerable.Range(0, 3).Select(Function(r) grid.UnitValue(0, r)))
            ' The lookup cell holds the WithHoll key, True only for ID 2.
            Assert.Equal({False, True, False}, Enumerable.Range(0, 3).Select(Function(r) view.Rows(r).Cells(2).Value))
            Dim combo = CType(view.Columns(2), DataGridViewComboBoxColumn)
            Assert.Equal("YesNo1", CType(combo.DataSource, DataView).Table.TableName)
            Assert.Equal("OK", combo.ValueMember)
            Assert.Equal("Type", combo.DisplayMember)
            ' The shown text maps each key through YesNo1: False gives 无 and True gives 有.
            Assert.Equal({"无", "有", "无"}, Enumerable.Range(0, 3).Select(Function(r) view.Rows(r).Cells(2).FormattedValue))

            Dim changed = 0
            ' Setting a cell value directly must raise Cell_Changed exactly once.
            AddHandler grid.Cell_Changed, Sub() changed += 1
            view.Rows(0).Cells(1).Value = "Q1"
            Assert.Equal(1, changed)
        End Using
    End Sub

    <Fact>
    Public Sub AddDeleteCopyPasteAndMenuDeleteChangeTheBoundTable()
        Using form As New Form
            Dim grid = BoundPlates(form)
            ' Calling Table with five empty arguments reads back the bound DataTable.
            Dim plate As DataTable = grid.Table("", "", "", "", "")

            ' Button1 adds a row, which takes ID 0 from the column default and shows as a fourth
            ' grid row.
            Run(grid, "Button1_Click", Nothing, EventArgs.Empty)
            Assert.Equal(4, grid.RowCount)
            Assert.Equal("-1P-1/False,0/,1P1/False,2P2/True,3P3/False", Ids(plate))

            ' In ID order the new row 0 comes first, so grid row 3 is ID 3, which Button2 deletes.
            SelectCells(grid, 3, 0)
            Run(grid, "Button2_Click", Nothing, EventArgs.Empty)
            Assert.Equal("-1P-1/False,0/,1P1/False,2P2/True", Ids(plate))
            Dim added() As DataRow = Nothing, fromRows() As DataRow = Nothing, toRows() As DataRow = Nothing, deleted() As DataRow = Nothing
            ' Since AcceptChanges, only the added row 0 and the deleted row 3 are pending;
            ' fromRows and toRows are not checked.
            grid.GetChanged(added, fromRows, toRows, deleted)
            Assert.Equal(0, added.Single()("ID"))
            Assert.Equal(3, deleted.Single()("ID"))

            ' Copy takes every selected column, the lookup as its shown text; paste writes the row
            ' the grid shows (ID 1, grid row 1) and stores the key of a pasted lookup text.
            SelectCells(grid, 2, 0, 1, 2)
            Run(grid, "Menucopy_Click", Nothing, EventArgs.Empty)
            Assert.Equal("2" & vbTab & "P2" & vbTab & "有", Clipboard.GetText())
            ' Pasting P9 and 有 at the name column of grid row 1 (ID 1) writes Name P9. 有 is then
            ' looked up in YesNo1, so WithHoll becomes True.
            Clipboard.SetText("P9" & vbTab & "有")
            SelectCells(grid, 1, 1)
            Run(grid, "Menupaste_Click", Nothing, EventArgs.Empty)
            Assert.Equal("-1P-1/False,0/,1P9/True,2P2/True", Ids(plate))

            ' Grid row 2 is now ID 2. The menu delete removes it, and two rows stay visible
            ' because −1 is still filtered out.
            SelectCells(grid, 2, 1)
            Run(grid, "MenuDelete_Click", Nothing, EventArgs.Empty)
            Assert.Equal("-1P-1/False,0/,1P9/True", Ids(plate))
            Assert.Equal(2, grid.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub TitleMappingFilterAndOrderNamesResolveAsTheDialogsWriteThem()
        Using form As New Form
            Dim ds As New DataSet
            Dim plate = ds.Tables.Add("Plate")
            plate.Columns.Add("ID", GetType(Integer))
            plate.Columns.Add("Name", GetType(String))
            plate.Columns.Add("TypeID", GetType(Integer))
            plate.Columns.Add("WithHoll", GetType(Boolean))
            plate.Rows.Add(0, "b", 1, True)
            plate.Rows.Add(1, "c", 2, False)
            plate.Rows.Add(2, "a", 2, True)
            Dim kind = ds.Tables.Add("PlateType")
            kind.Columns.Add("ID", GetType(Integer))
            kind.Columns.Add("Title", GetType(String))
            ds.Tables.Add("YesNo1").Columns.Add("OK", GetType(Boolean))
            ds.Tables("YesNo1").Columns.Add("Type", GetType(String))
            Dim grid As New DBTABLE With {.Dock = DockStyle.Fill}
            form.Controls.Add(grid)
            form.Show()
            ' Names in another case, a prefix naming no joined table (FrmLoad's Load.Name), an
            ' unqualified column that only a joined table has, and a mapping whose other side names
            ' another table. Filter and order carry the table prefix.
            grid.Table("plate.name As [编号],Load.ID As [序号],Title As [类型],YesNo1.Type As [开孔]", "PlateType, YesNO1",
                       "PlateType.ID=Plate.TypeID AND YesNO1.OK=OtherTable.WithHoll", "Plate.Name", "Plate.ID>=1") = plate
            Dim titles = Enumerable.Range(0, 4).Select(Function(i) String.Join(";", Enumerable.Range(1, 5).Select(Function(k) grid.TITLES(i, k))))
            ' Each entry joins TITLES(i, 1) to TITLES(i, 5): bound column, header, lookup table,
            ' key and shown column. The unqualified Title is found in PlateType, so that column
            ' binds Plate.TypeID and shows PlateType.Title.
            Assert.Equal({"Name;编号;;;", "ID;序号;;;", "TypeID;类型;PlateType;ID;Title", "WithHoll;开孔;YesNo1;OK;Type"}, titles)
            ' The Plate. prefix is removed from the filter and the order before they reach
            ' DefaultView.
            Assert.Equal("ID>=1", plate.DefaultView.RowFilter)
            Assert.Equal("Name", plate.DefaultView.Sort)
            ' ID>=1 keeps c and a, and sorting by Name shows a before c.
            Assert.Equal({"a", "c"}, Enumerable.Range(0, grid.RowCount).Select(Function(r) CStr(CType(Member(grid, "DataGridView1"), DataGridView).Rows(r).Cells(0).Value)))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingALookupEntryStoresItsKey()
        Using main = StartMainForm()
            ' 设置 > 材料设置: 钢材 in the first row's 材料类型 cell.
            Dim f As New FrmmaterialSet With {.Mainformshow = main}
            f.Show()
            Dim view = Find(Of DataGridView)(Find(Of DBTABLE)(f, "Dbtable2"), "DataGridView1")
            Dim errors = 0
            ' DataError counts values the grid fails to convert, so a stored entry that did not
            ' fit the column would show up here.
            AddHandler view.DataError, Sub() errors += 1
            view.CurrentCell = view.Rows(0).Cells("MaterialType")
            view.BeginEdit(True)
            Dim combo = CType(view.EditingControl, ComboBox)
            combo.SelectedIndex = combo.FindStringExact("钢材")
            ' Moving to another cell commits the pending combo edit.
            view.CurrentCell = view.Rows(1).Cells(0)
            Assert.Equal(0, errors)
            Assert.False(view.Rows(0).Cells("MaterialType").IsInEditMode)
            Dim material = CType(view.Rows(0).DataBoundItem, DataRowView).Row
            ' The bound row stores key 1 for 钢材, while the cell shows the text.
            Assert.Equal(1, CInt(material("MaterialType")))
            Assert.Equal("钢材", view.Rows(0).Cells("MaterialType").FormattedValue)
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub LoadCombinationGridShowsItsTypeAndPastesIntoTheRowItShows()
        Dim main = StartMainForm()
        Dim f As New FrmLoad With {.Mainformshow = main}
        f.Show()
        Dim grid As DBTABLE = Member(f, "DbtableDesignLoadCombination")
        Dim view As DataGridView = Member(grid, "DataGridView1")
        Dim table = EasyDB.StructureKit.GetData().Tables("DesignLoadCombinationList")
        ' The grid shows only the ID 1 combinations, fewer than the whole table, and in the
        ' table's order.
        Dim shown = table.Select("ID=1")
        Assert.True(shown.Length < table.Rows.Count)
        Assert.Equal(shown.Length, view.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' Column 1 is titled 荷载1, binds LoadID1 and looks its value up in DesignTempLoad4.
        Assert.Equal("荷载1", grid.HeaderText(1))
        Assert.Equal("LoadID1", grid.TITLES(1, 1))
        Assert.Equal("DesignTempLoad4", grid.TITLES(1, 3))
        Assert.Equal(shown(0)("LoadID1"), view.Rows(0).Cells(1).Value)

        ' The row behind grid row 2 is taken before the paste, to prove the paste changes the row
        ' the grid shows there.
        Dim target As DataRow = CType(view.Rows(2).DataBoundItem, DataRowView).Row
        Clipboard.SetText("77")
        SelectCells(grid, 2, 0)
        ' The paste raises a question answered No; 77 must land in that row's Index and in no
        ' other row.
        Answering(DialogResult.No, Sub() Run(grid, "Menupaste_Click", Nothing, EventArgs.Empty))
        Assert.Equal(77, target("Index"))
        Assert.Equal(1, table.Select("Index=77").Length)
        f.Dispose()
        main.Dispose()
    End Sub
End Class
