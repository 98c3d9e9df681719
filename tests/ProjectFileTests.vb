''' <summary>
''' Round-trips a project through the main window's file commands and checks what survives. Each
''' test starts the main form, edits the DataSet returned by EasyDB.StructureKit.GetData, and then
''' saves, resets or restarts before reading the data back. The tests expect that same DataSet
''' object to stay in use across new, open and restart, so they can keep one reference `ds` and
''' compare against it. A per-table row count serves as a fingerprint of the whole project, and the
''' recent-files menu and the startup backup are checked across two MainForm instances.
''' </summary>
Public Class ProjectFileTests
    ''' <summary>
    ''' Builds a snapshot of table name to row count, so two snapshots compare equal only when the
    ''' same tables hold the same number of rows.
    ''' </summary>
    Private Shared Function RowCounts(ds As DataSet) As Dictionary(Of String, Integer)
        Return ds.Tables.Cast(Of DataTable)().ToDictionary(Function(t) t.TableName, Function(t) t.Rows.Count)
    End Function

    <Fact>
    Public Sub SaveNewAndOpenKeepAChangedValueAndEveryTable()
        Dim file = Path.Combine(NewTempFolder(), "roundtrip.YTFBD")
        Using main = StartMainForm()
            Dim ds = EasyDB.StructureKit.GetData()
            ds.Tables("WallCommon").Rows(0)("WaterWeight") = 10.25
            Dim saved = RowCounts(ds)
            main.SaveFile(file)
            Assert.Equal("示例桶式基础防波堤BIM设计软件 V1.0[" & file & "]", main.Text)

            ' NewFile's question is answered No, and the value then differs from 10.25, so the
            ' edit now exists only in the file written above.
            Answering(DialogResult.No, Sub() main.NewFile())
            Assert.NotEqual(10.25, CDbl(ds.Tables("WallCommon").Rows(0)("WaterWeight")))
            ' 保存 on the new project asks for a path instead of writing over the project saved before.
            Assert.True(ChoosingFile(CType(Member(main, "SaveFileDialog1"), FileDialog), Nothing, Sub() main.SaveFile()))

            main.OpenFile(file)
            Assert.Same(ds, EasyDB.StructureKit.GetData())
            Assert.Equal(10.25, CDbl(ds.Tables("WallCommon").Rows(0)("WaterWeight")))
            ' Reopening restores the edited value and also every table's row count, not just the
            ' one changed cell.
            Assert.Equal(saved, RowCounts(ds))
            Assert.Equal(file, EasyDB.StructureKit.StructureData.FileName)

            Answering(DialogResult.No, Sub() main.NewFile())
            ' After a second new project only the set of table names must match the saved
            ' snapshot; the counts may differ, but the default DesignLoad rows must be generated
            ' again.
            Assert.Equal(saved.Keys.OrderBy(Function(k) k), RowCounts(ds).Keys.OrderBy(Function(k) k))
            Assert.NotEmpty(ds.Tables("DesignLoad").Rows)
        End Using
    End Sub

    <Fact>
    Public Sub SavedProjectsAreListedUnderTheFileMenuAfterARestart()
        Dim list = Path.Combine(Application.StartupPath, "FileList.log")
        ' The recent-files list sits next to the executable, so a list left over from another run
        ' would add entries to the menu.
        If IO.File.Exists(list) Then IO.File.Delete(list)
        Dim folder = NewTempFolder()
        Dim a = Path.Combine(folder, "a.YTFBD")
        Dim b = Path.Combine(folder, "b.YTFBD")
        Using main = StartMainForm()
            main.SaveFile(a)
            main.SaveFile(b)
        End Using
        Using main = StartMainForm()
            Dim first = Find(Of MenuStrip)(main, "MenuStrip1").Items.Cast(Of ToolStripItem)().
                OfType(Of ToolStripMenuItem)().First().DropDownItems.Cast(Of ToolStripItem)().
                Where(Function(i) i.Name.StartsWith("Menufile") AndAlso i.Available).Select(Function(i) i.Text).OrderBy(Function(t) t).ToArray()
            ' The entries carry a numbered prefix in save order, so `a`, which was saved first, is
            ' shown as 1.
            Assert.Equal({"1." & a, "2." & b}, first)
            ' Clicking the first entry opens that project, which shows that the menu item holds
            ' the full path.
            Run(main, "Open_Click", Member(main, "Menufile1"), EventArgs.Empty)
            Assert.Equal(a, EasyDB.StructureKit.StructureData.FileName)
        End Using
    End Sub

    <Fact>
    Public Sub StartReopensTheBackupOfTheLastSession()
        Dim main = StartMainForm()
        EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("WaterWeight") = 10.5
        ' BackupData writes temp\temp.db under the startup folder. CreateNew then replaces the
        ' in-memory project, so the 10.5 read after showing a fresh MainForm can only come from
        ' that backup.
        EasyDB.StructureKit.StructureData.BackupData()
        Assert.True(IO.File.Exists(Path.Combine(Application.StartupPath, "temp", "temp.db")))
        main.Dispose()
        EasyDB.CreateNew()
        Using again As New MainForm
            again.Show()
            Assert.Equal(10.5, CDbl(EasyDB.StructureKit.GetData().Tables("WallCommon").Rows(0)("WaterWeight")))
        End Using
    End Sub
End Class
