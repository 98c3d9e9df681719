' Edits the design loads and load combinations held in the dataset returned by
' StructureKit.GetData. Loading binds the grids, fills the lookup tables DesignTempLoad1 to 15
' from DesignLoad, and only then sets IsWindowsOk so the combo-box handlers may run. Each change
' of combination category or water level refills LoadListTable from DesignTempLoad15, and the rows
' ticked there become a new row of DesignLoadCombinationList. Adding or deleting a load rewrites
' DesignLoad and rebuilds the lookup tables. Closing renumbers CombinationID and sets HasSeismic
' before clearing the grids, and Option Compare Text makes the VB string comparisons here ignore
' case.
Option Compare Text

Public Class FrmLoad
    ''' <summary>
    ''' Dataset from StructureKit.GetData that every table on this form is read from and written to.
    ''' </summary>
    Dim mydataset As DataSet
    Dim PreTableIndex As Integer
    ''' <summary>
    ''' Stays False through FrmLoad_Load so the SelectedIndexChanged handlers fired by setting combo
    ''' boxes exit early, before LoadListTable has its columns.
    ''' </summary>
    Dim IsWindowsOk As Boolean = False
    ''' <summary>
    ''' Check-box list of loads for the current category and water level, rebuilt by showloadlist;
    ''' its ticked rows feed cmdaddcombination_Click.
    ''' </summary>
    Dim LoadListTable As DataTable
    ''' <summary>
    ''' Must be set by the caller before the form is shown, because ButOK_Click calls it after
    ''' closing.
    ''' </summary>
    Public Mainformshow As MainForm
    Private Sub FrmLoad_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ''''重新设置工况的连续ID
        Dim Index As Integer = 0
        ' Sorting by category ID and then Index numbers the combinations category by category:
        ' rows (ID 1, Index 1), (ID 1, Index 2), (ID 3, Index 1) get CombinationID 1, 2 and 3.
        Dim Rows As DataRow() = mydataset.Tables("DesignLoadCombinationList").Select("", "ID,Index")
        For Each row As DataRow In Rows
            Index += 1
            row("CombinationID") = Index
            Dim HasSeismic As Boolean = False
            ' A combination counts as seismic when any of its ten load slots holds a seismic force
            ' or seismic earth pressure load type.
            For ii As Integer = 1 To 10
                If row("LoadID" & ii) = LoadType.SeismicForce Or row("LoadID" & ii) = LoadType.SeismicEarthPressure Then HasSeismic = True
            Next
            row("HasSeismic") = HasSeismic
        Next
        '=====重新设置工况的连续ID

        DbtableLoad.Clear()
        DbtableGroundUniformLoad.Clear()
        DbtableGroundConcentrateLoad.Clear()
        DbtableDesignLoadCombination.Clear()
    End Sub

    Private Sub FrmLoad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any failing setup step is skipped, so the form still opens with whatever could be bound.
        On Error Resume Next
        mydataset = StructureKit.GetData
        IsWindowsOk = False
        PreTableIndex = 0
        Showload()
        showGroundLoad()
        LoadListTable = New DataTable

        ' The five entries are the combination categories, stored in the tables as SelectedIndex +
        ' 1: three ultimate-limit-state ones (index 2 is the seismic one) followed by two
        ' serviceability ones.
        Dim str(4) As String
        str(0) = "承载能力极限状态持久组合"
        str(1) = "承载能力极限状态短暂组合"
        str(2) = "承载能力极限状态地震组合"
        str(3) = "正常使用极限状态标准组合"
        str(4) = "正常使用极限状态准永久组合"
        CboCombination.Items.Clear()
        For ii As Integer = 0 To 4
            CboCombination.Items.Add(str(ii))
        Next
        ' Both assignments raise SelectedIndexChanged, but the handlers return at once while
        ' IsWindowsOk is still False.
        CboCombination.SelectedIndex = 0
        CBOSW.SelectedIndex = 1
        ' Must run before IsWindowsOk is set and before showloadlist, because it adds the columns
        ' of LoadListTable and binds DataGridView1.
        CreateDesignTempLoad()
        IsWindowsOk = True
        showloadlist()
        showcombinationlist()
        showDesignLoadCombinationTable()
        ' Only the combination tab stays visible, but the two removed pages are still bound to the
        ' dataset. It is selected first, as removing the selected page leaves the next one hidden.
        TabControl1.SelectedTab = TabPageDesignLoadCombination
        TabControl1.TabPages.Remove(TabPageLoadDefine)
        TabControl1.TabPages.Remove(TabPageLoadParameter)
    End Sub

    Public Sub Showload()
        On Error Resume Next
        DbtableLoad.Database = (mydataset)
        ' Only loads with ID 1 to 199 are listed, ordered by load type and then by ID.
        DbtableLoad.Table("Load.Name AS [荷载名称],LoadCoeff AS [分项系数],LoadSeismicCombinationCoeff AS [地震组合系数]", "", "", "LoadType,ID", "ID>0 and ID<200") = mydataset.Tables("DesignLoad")
        CBOLOAD.DataSource = mydataset.Tables("DesignLoadType")
        CBOLOAD.DisplayMember = "NAME"
        CBOLOAD.ValueMember = "Type"
        DbtableLoad.ColWidth(0) = 150
        DbtableLoad.ColWidth(1) = 150
        ' Runs during loading while IsWindowsOk is False, so CBOLOAD_SelectedIndexChanged does not
        ' yet propose a name.
        CBOLOAD.SelectedIndex = 1

    End Sub
    Public Sub showGroundLoad()
        DbtableGroundUniformLoad.Database = mydataset
        ' Each ground uniform load row is joined to DesignTempLoad1 by ID to show its load name;
        ' CreateDesignTempLoad fills that table with mooring loads below ID 200.
        DbtableGroundUniformLoad.Table("DesignTempLoad1.Name AS [荷载名称],x1 AS [x1(m)],x2 AS [x2(m)],Q AS [Q(kPa)]", "DesignTempLoad1", "DesignTempLoad1.ID=GroundUniformLoad.ID", "", "") = mydataset.Tables("GroundUniformLoad")
        DbtableGroundUniformLoad.ColumnHeadersHeight = 45 * MonitorScale
        DbtableGroundUniformLoad.RowHeadersWidth = 25 * MonitorScale
        DbtableGroundUniformLoad.ColWidth(-1) = 80 * MonitorScale
        DbtableGroundUniformLoad.ColWidth(0) = 150 * MonitorScale

        DbtableGroundConcentrateLoad.Database = mydataset
        ' Same binding as above, but concentrated ground loads are joined to DesignTempLoad2.
        DbtableGroundConcentrateLoad.Table("DesignTempLoad2.Name AS [荷载名称],x AS [x(m)],F AS [F(kN/m)]", "DesignTempLoad2", "DesignTempLoad2.ID=GroundConcentrateLoad.ID", "", "") = mydataset.Tables("GroundConcentrateLoad")
        DbtableGroundConcentrateLoad.ColumnHeadersHeight = 45 * MonitorScale
        DbtableGroundConcentrateLoad.RowHeadersWidth = 25 * MonitorScale
        DbtableGroundConcentrateLoad.ColWidth(-1) = 80 * MonitorScale
        DbtableGroundConcentrateLoad.ColWidth(0) = 150 * MonitorScale
    End Sub
    Public Sub showDesignLoadCombinationTable()
        ' Rows added through the grid get the current category as ID and zero in every load and
        ' coefficient slot. Zero marks an empty slot for showcombinationlist and ClearLoads.
        mydataset.Tables("DesignLoadCombinationList").Columns("ID").DefaultValue = CboCombination.SelectedIndex + 1
        For ii As Integer = 1 To 10
            mydataset.Tables("DesignLoadCombinationList").Columns("LoadID" & ii).DefaultValue = 0
            mydataset.Tables("DesignLoadCombinationList").Columns("Coeff" & ii).DefaultValue = 0
        Next
        DbtableDesignLoadCombination.Database = mydataset
        ' Each of the ten load slots joins its own copy of the load list (DesignTempLoad4 to 13),
        ' so one row can show ten different load names. The filter keeps only the current
        ' category.
        DbtableDesignLoadCombination.Table("Index as [编号],DesignTempLoad4.NAME AS [荷载1], Coeff1 As [系数1],DesignTempLoad5.NAME AS [荷载2], Coeff2 As [系数2],DesignTempLoad6.NAME AS [荷载3], Coeff3 As [系数3],DesignTempLoad7.NAME AS [荷载4], Coeff4 As [系数4],DesignTempLoad8.NAME AS [荷载5], Coeff5 As [系数5],DesignTempLoad9.NAME AS [荷载6], Coeff6 As [系数6],DesignTempLoad10.NAME AS [荷载7], Coeff7 As [系数7],DesignTempLoad11.NAME AS [荷载8], Coeff8 As [系数8],DesignTempLoad12.NAME AS [荷载9], Coeff9 As [系数9],DesignTempLoad13.NAME AS [荷载10], Coeff10 As [系数10]", "DesignTempLoad4,DesignTempLoad5,DesignTempLoad6,DesignTempLoad7,DesignTempLoad8,DesignTempLoad9,DesignTempLoad10,DesignTempLoad11,DesignTempLoad12,DesignTempLoad13", "DesignTempLoad4.ID=DesignLoadCombinationList.LoadID1 AND DesignTempLoad5.ID=DesignLoadCombinationList.LoadID2 AND DesignTempLoad6.ID=DesignLoadCombinationList.LoadID3 AND DesignTempLoad7.ID=DesignLoadCombinationList.LoadID4 AND DesignTempLoad8.ID=DesignLoadCombinationList.LoadID5 AND DesignTempLoad9.ID=DesignLoadCombinationList.LoadID6 AND DesignTempLoad10.ID=DesignLoadCombinationList.LoadID7 AND DesignTempLoad11.ID=DesignLoadCombinationList.LoadID8 AND DesignTempLoad12.ID=DesignLoadCombinationList.LoadID9 AND DesignTempLoad13.ID=DesignLoadCombinationList.LoadID10", "", "DesignLoadCombinationList.ID=" & CboCombination.SelectedIndex + 1) = mydataset.Tables("DesignLoadCombinationList")
        DbtableDesignLoadCombination.ColumnHeadersHeight = 45 * MonitorScale
        DbtableDesignLoadCombination.RowHeadersWidth = 25 * MonitorScale
        DbtableDesignLoadCombination.ColWidth(-1) = 80 * MonitorScale

    End Sub
    Public Sub showcombinationlist()
        On Error Resume Next
        ' Names are stored at the index equal to the load ID, so every ID must lie between 0 and
        ' 10000.
        Dim LoadNames(10000) As String
        Dim Row As DataRow
        Dim NCom As Integer
        For Each Row In mydataset.Tables("DesignLoad").Rows
            LoadNames(Row("ID")) = Row("name")
        Next
        NCom = 0

        ' Renumbers index as 1, 2, 3 … within the current category in the existing index order,
        ' which closes gaps left by deletions.
        For Each Row In mydataset.Tables("DesignLoadCombinationList").Select("ID=" & CboCombination.SelectedIndex + 1, "index")
            NCom = NCom + 1
            Row("index") = NCom
            Dim Loadstr As String = Row("index").ToString & "."
            For ii As Integer = 1 To 10
                If Row("LoadID" & ii) <> 0 Then
                    ' The first non-zero load replaces the "n." prefix and later loads are
                    ' appended with "+". Loads named A and B give "A+B", while a row with no loads
                    ' keeps a label such as "3.".
                    If Loadstr = Row("index").ToString & "." Then
                        Loadstr = LoadNames(Row("LoadID" & ii))
                    Else
                        Loadstr = Loadstr & "+" & LoadNames(Row("LoadID" & ii))
                    End If
                End If
            Next ii
            Row.Item("Loadnames") = Loadstr
        Next

        ' The list is bound to the whole table, and Index is the value cmddeletecombination_Click
        ' reads back from checked items.
        ListDesignLoadCombination.DataSource = mydataset.Tables("DesignLoadCombinationList")
        ListDesignLoadCombination.DisplayMember = "Loadnames"
        ListDesignLoadCombination.ValueMember = "Index"
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        CreateLoads()
        ' Close raises FormClosing, which renumbers CombinationID and clears the grids before the
        ' main form is refreshed.
        Me.Close()
        Mainformshow.Expand_node_Of_Loads
        RedrawAllShape
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        PreTableIndex = TabControl1.SelectedIndex
    End Sub
    Public Sub CreateDesignTempLoad()
        On Error Resume Next
        Dim Row As DataRow
        Dim dr As DataRow
        Dim ii As Integer
        ' Slots 1 to 15 are used, so slot 0 stays empty.
        Dim Table(15) As DataTable
        For ii = 1 To 15
            ' The tables are cleared first because this method runs again after every load is
            ' added or deleted.
            mydataset.Tables("DesignTempLoad" & ii).Clear()
            Table(ii) = mydataset.Tables("DesignTempLoad" & ii)
        Next
        For Each Row In mydataset.Tables("DesignLoad").Rows
            ' Tables 4 to 15 each get every load. Tables 4 to 13 back the ten slot joins of the
            ' combination grid, and table 15 is refilled by CreateTempWLoad.
            For ii = 4 To 15
                dr = Table(ii).Rows.Add()
                dr("ID") = Row("ID")
                dr("WaterLevel") = Row("WaterLevel")
                dr("NAME") = Row("NAME")
            Next
            ' Tables 1 and 2 list mooring loads below ID 200 for the two ground-load grids, and
            ' table 3 lists water loads.
            If Row("LoadType") = LoadType.MoorLoad And Row("ID") < 200 Then
                dr = Table(1).Rows.Add()
                dr("ID") = Row("ID")
                dr("WaterLevel") = Row("WaterLevel")
                dr("NAME") = Row("NAME")
                dr = Table(2).Rows.Add()
                dr("ID") = Row("ID")
                dr("WaterLevel") = Row("WaterLevel")
                dr("NAME") = Row("NAME")
            End If
            If Row("LoadType") = LoadType.WaterLoad Then
                dr = Table(3).Rows.Add()
                dr("ID") = Row("ID")
                dr("WaterLevel") = Row("WaterLevel")
                dr("NAME") = Row("NAME")
            End If
        Next
        ' New ground and mooring rows default to the first listed load, so they refer to an
        ' existing ID. An empty list leaves the previous default in place.
        If mydataset.Tables("DesignTempLoad1").Rows.Count > 0 Then
            mydataset.Tables("GroundUniformLoad").Columns("ID").DefaultValue = mydataset.Tables("DesignTempLoad1").Rows(0).Item("ID")
        End If
        If mydataset.Tables("DesignTempLoad2").Rows.Count > 0 Then
            mydataset.Tables("GroundConcentrateLoad").Columns("ID").DefaultValue = mydataset.Tables("DesignTempLoad2").Rows(0).Item("ID")
        End If
        If mydataset.Tables("DesignTempLoad3").Rows.Count > 0 Then
            mydataset.Tables("MoorLoad").Columns("ID").DefaultValue = mydataset.Tables("DesignTempLoad3").Rows(0).Item("ID")
        End If

        '创建临时表
        With LoadListTable.Columns
            .Add("选择", Type.GetType("System.Boolean"))
            .Add("荷载", Type.GetType("System.String"))
            .Add("分项系数", Type.GetType("System.Double"))
            .Add("地震组合系数", Type.GetType("System.Double"))
            .Add("LoadStablecoeff", Type.GetType("System.Double"))
            .Add("ID", Type.GetType("System.Int32"))
        End With
        DataGridView1.DataSource = LoadListTable
        ' The stable coefficient and ID columns are hidden but kept, because
        ' cmdaddcombination_Click reads them from the ticked rows.
        DataGridView1.Columns(1).ReadOnly = True
        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 120
        DataGridView1.Columns(0).Width = 60
        DataGridView1.ColumnHeadersHeight = 60
        DataGridView1.RowHeadersVisible = False

        ' Rows come only from showloadlist, so the user may tick rows and edit coefficients but
        ' not add or remove rows.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False

    End Sub
    Public Sub CreateTempWLoad()
        On Error Resume Next
        Dim dr As DataRow
        Dim Row As DataRow
        Dim WaterLevel As Integer
        ' Water levels are 1-based, and a load with WaterLevel 0 applies at every level.
        WaterLevel = CBOSW.SelectedIndex + 1
        mydataset.Tables("DesignTempLoad15").Clear()
        Dim DesignLoadRows() As DataRow
        ' The non-seismic categories drop IDs 100 to 200, and the seismic one drops IDs 100 to
        ' 400. For mooring load 101 at level 2, the variants 221 and 521 made by CmdAdd_Click pass
        ' the ID test as follows: 221 passes only the non-seismic test, 521 passes both, and 101
        ' passes neither. IsSeismicLoad then filters further.
        If CboCombination.SelectedIndex <> 2 Then
            DesignLoadRows = mydataset.Tables("DesignLoad").Select("(ID>0 and IsSeismicLoad<>1) and (ID<100 or ID>200)")
        Else
            DesignLoadRows = mydataset.Tables("DesignLoad").Select("(ID>0 and IsSeismicLoad<>-1) and (ID<100 or ID>400) ")
        End If

        For ii As Integer = 0 To DesignLoadRows.Length - 1
            Row = DesignLoadRows(ii)
            If Row("WaterLevel") = WaterLevel Or Row("WaterLevel") = 0 Then
                dr = mydataset.Tables("DesignTempLoad15").Rows.Add()
                dr("ID") = Row("ID")
                dr("WaterLevel") = Row("WaterLevel")
                dr("Name") = Row("Name")
                dr("LoadSeismicCombinationCoeff") = 1.0
                dr("LoadStableCoeff") = Row("LoadStableCoeff")

                ' The ultimate categories (0 to 2) use LoadCoeff, and the seismic one also copies
                ' its combination coefficient. Serviceability categories use 1.0, except that
                ' index 4 gives non-dead loads 0.6.
                If CboCombination.SelectedIndex < 3 Then
                    dr("Coeff") = Row("LoadCoeff")
                    If CboCombination.SelectedIndex = 2 Then
                        dr("LoadSeismicCombinationCoeff") = Row("LoadSeismicCombinationCoeff")
                    End If

                Else
                    dr("Coeff") = 1.0
                    If CboCombination.SelectedIndex = 4 And Row("IsDeadLoad") = False Then
                        dr("Coeff") = 0.6

                    End If
                End If

            End If
        Next
    End Sub

    Private Sub CBOSW_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CBOSW.SelectedIndexChanged
        On Error Resume Next
        If Not IsWindowsOk Then Exit Sub
        showloadlist()
    End Sub
    Public Sub showloadlist()
        CreateTempWLoad()
        ' The rows are rebuilt each time, so all ticks are lost when the category or water level
        ' changes.
        LoadListTable.Rows.Clear()
        For Each Row As DataRow In mydataset.Tables("DesignTempLoad15").Rows
            Dim dr As DataRow
            dr = LoadListTable.Rows.Add()
            dr("选择") = False
            dr("ID") = Row("ID")
            dr("荷载") = Row("Name")
            dr("分项系数") = Row("coeff")
            dr("地震组合系数") = Row("LoadSeismicCombinationCoeff")
            dr("LoadStablecoeff") = Row("LoadStablecoeff")
        Next
        ' AcceptChanges marks the rebuilt rows as Unchanged.
        LoadListTable.AcceptChanges()

    End Sub

    Private Sub CboCombination_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CboCombination.SelectedIndexChanged

        If IsWindowsOk Then
            ' The seismic combination coefficient column is shown only for the seismic category
            ' when WallCommon's CodeType is 2. The three refreshes then follow the new category.
            If CboCombination.SelectedIndex = 2 And mydataset.Tables("WallCommon").Rows(0).Item("CodeType") = 2 Then
                DataGridView1.Columns(3).Visible = True
            Else
                DataGridView1.Columns(3).Visible = False

            End If
            showloadlist()
            showcombinationlist()
            showDesignLoadCombinationTable()
        End If
    End Sub

    Private Sub cmdaddcombination_Click(sender As Object, e As System.EventArgs) Handles cmdaddcombination.Click
        On Error Resume Next
        Dim Row() As DataRow
        ' The arrays are 1-based with room for 100 loads. Entries past NLoad stay 0 and are
        ' compared against empty slots by IsCombinationEXIST.
        Dim CombinationLoadID(100) As Integer
        Dim IsDeadLoad(100) As Boolean
        Dim LoadCoeff(100, 2) As Double
        Dim NLoad As Integer
        NLoad = 0
        Row = LoadListTable.Select("选择=true")
        For Each dr As DataRow In Row
            NLoad = NLoad + 1
            CombinationLoadID(NLoad) = dr("ID")
            IsDeadLoad(NLoad) = dr("Isdeadload")
            ' The stable coefficient is stored in one state column and the product of the partial
            ' and seismic factors in the other; for example, 1.35 × 0.7 gives 0.945.
            LoadCoeff(NLoad, LoadStateCoeff.ULS_persistent_transient_AND_serviceability_state) = dr("LoadStablecoeff")
            LoadCoeff(NLoad, LoadStateCoeff.ULS_seismic) = dr("分项系数") * dr("地震组合系数")
        Next
        ' Nothing is added when no row is ticked or an identical combination exists. The new index
        ' is the grid's row count + 1, placing it after the rows already shown.
        If NLoad > 0 And Not IsCombinationEXIST(mydataset.Tables("DesignLoadCombinationList"), CboCombination.SelectedIndex + 1, CombinationLoadID, NLoad) Then
            AddACombination(mydataset.Tables("DesignLoadCombinationList"), CboCombination.SelectedIndex + 1, CBOSW.SelectedIndex + 1, DbtableDesignLoadCombination.RowCount + 1, CombinationLoadID, IsDeadLoad, LoadCoeff, NLoad)
            showcombinationlist()
        End If
    End Sub

    Public Sub AddACombination(ByVal CombinationTable As DataTable, ByVal CombinationType As Integer, ByVal WaterLevel As Integer, ByVal CombinationINDEX As Integer, ByVal LoadID() As Integer, ByVal IsDeadLoad() As Boolean, ByVal LoadCoeff(,) As Double, ByVal NLoad As Integer)
        On Error Resume Next
        Dim drs As DataRow
        ' Rows.Add() without values starts from the column defaults, so slots above NLoad keep the
        ' zero set in showDesignLoadCombinationTable.
        drs = CombinationTable.Rows.Add()
        drs("CombinationID") = 0
        drs("ID") = CombinationType
        drs("INDEX") = CombinationINDEX
        drs("WaterLevel") = WaterLevel
        For ii As Integer = 1 To NLoad
            drs("LoadID" & ii) = LoadID(ii)
            drs("Coeff" & ii) = LoadCoeff(ii, LoadStateCoeff.ULS_seismic)
            drs("StableCoeff" & ii) = LoadCoeff(ii, LoadStateCoeff.ULS_persistent_transient_AND_serviceability_state)

        Next
        ' The combination belongs to the latest stage (Step) of its loads, as the preset rows do.
        drs("Step") = 1
        For Each Load As DataRow In CombinationTable.DataSet.Tables("DesignLoad").Rows
            ' Array.IndexOf searches positions 1 to NLoad and returns -1 when the ID is absent, so
            ' > 0 means the load is used. Loads at Step 1 and 3 give Step 3.
            If Array.IndexOf(LoadID, Load("ID"), 1, NLoad) > 0 Then drs("Step") = Math.Max(drs("Step"), Load("Step"))
        Next
    End Sub

    Public Function IsCombinationEXIST(ByVal CombinationTable As DataTable, ByVal CombinationType As Integer, ByVal Load() As Integer, ByVal NLoad As Integer) As Boolean
        Dim drs As DataRow
        Dim EXIT_FLAG As Integer
        Dim ii, nn As Integer
        On Error Resume Next
        ' A duplicate needs the same category and the same ten slots in the same order, so {101,
        ' 102} and {102, 101} count as different.
        For ii = 1 To CombinationTable.Rows.Count
            drs = CombinationTable.Rows(ii - 1)
            EXIT_FLAG = 0
            If CombinationType <> drs("ID") Then Continue For
            For nn = 1 To 10
                ' Any non-zero difference converts to True and marks a mismatch.
                If drs("LoadID" & nn) - Load(nn) Then
                    EXIT_FLAG = 1
                    Exit For
                End If
            Next
            If EXIT_FLAG = 0 Then Return True
        Next
        Return False
    End Function

    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click

        Dim LoadName As String
        Dim LoadID As Integer
        Dim IsSeismic As Boolean
        Dim Row As DataRow
        LoadName = txtName.Text
        LoadID = GetLoadID(LoadName)
        IsSeismic = mydataset.Tables("WallCommon").Rows(0).Item("WithSeismic")
        '新添加荷载
        If LoadID = 0 Then
            Row = mydataset.Tables("DesignLoad").Rows.Add()
            ' The new ID is one above the highest existing ID of that type below 200.
            LoadID = GetMaxLoadID(CBOLOAD.SelectedValue)
            Row("ID") = LoadID
            Row("WaterLevel") = 0
            Row("Name") = txtName.Text
            Row("LoadType") = CBOLOAD.SelectedValue
            '添加新荷载后，重新设置分项系数
            If mydataset.Tables("WallCommon").Rows(0).Item("CodeType") = CodeType.GB5000 Then

                Select Case CBOLOAD.SelectedValue
                    Case LoadType.WaterLoad
                        Row("LoadCoeff") = 1.4
                        Row("LoadStableCoeff") = 1.4
                        Row("LoadSeismicCombinationCoeff") = 0.5
                    Case LoadType.MoorLoad
                        Row("LoadCoeff") = 1.35
                        Row("LoadStableCoeff") = 1.35
                        Row("LoadSeismicCombinationCoeff") = 0.7
                        Dim WaterLevelNAME() As String
                        WaterLevelNAME = {"极端高水位", "设计高水位", "设计低水水位", "极端低水水位"}
                        ' Each checked water level gets a non-seismic variant at LoadID + 100 +
                        ' (level − 1) × 20 and, with seismic design, a seismic one at LoadID + 400
                        ' + (level − 1) × 20. LoadID 101 at level 3 gives 241 and 541.
                        For Each WaterRow As DataRow In mydataset.Tables("WaterLevel").Rows
                            If WaterRow("CheckWater") Then
                                Row = mydataset.Tables("DesignLoad").Rows.Add()
                                Row("id") = LoadID + 100 + (WaterRow("ID") - 1) * 20
                                Row("WaterLevel") = WaterRow("id")
                                Row("LoadType") = LoadType.MoorLoad
                                Row("IsDeadLoad") = False
                                Row("IsSeismicLoad") = ForAndBack.Back
                                ' Levels 1 and 4 use 1.25 and the others 1.35.
                                If WaterRow("id") = 1 Or WaterRow("id") = 4 Then
                                    Row("LoadCoeff") = 1.25
                                    Row("LoadStableCoeff") = 1.25
                                Else
                                    Row("LoadCoeff") = 1.35
                                    Row("LoadStableCoeff") = 1.35
                                End If
                                ' The name prefix is picked by level ID − 1, so level IDs must lie
                                ' from 1 to 4.
                                Row("name") = WaterLevelNAME(WaterRow("id") - 1) & txtName.Text
                                If IsSeismic = True Then
                                    Row = mydataset.Tables("DesignLoad").Rows.Add()
                                    Row("id") = LoadID + 400 + (WaterRow("ID") - 1) * 20
                                    Row("WaterLevel") = WaterRow("id")
                                    Row("LoadType") = LoadType.MoorLoad
                                    Row("IsDeadLoad") = False
                                    Row("IsSeismicLoad") = ForAndBack.Forword
                                    If WaterRow("id") = 1 Or WaterRow("id") = 4 Then
                                        Row("LoadCoeff") = 1.25
                                        Row("LoadStableCoeff") = 1.25
                                    Else
                                        Row("LoadCoeff") = 1.35
                                        Row("LoadStableCoeff") = 1.35
                                    End If
                                    Row("name") = WaterLevelNAME(WaterRow("id") - 1) & txtName.Text & "(地震)"
                                End If
                            End If
                        Next

                End Select
            Else
                Row("LoadStableCoeff") = 1.0
                Row("LoadCoeff") = 1.2
                Row("LoadSeismicCombinationCoeff") = 1
            End If
        Else
            MsgBox("荷载已经存在")
        End If
        ' Rebuilds the lookup tables so the new or rejected load state shows in every list.
        CreateDesignTempLoad()
    End Sub

    Public Function GetLoadID(ByVal LoadName As String) As Integer
        Dim ID As Integer = 0
        ' Single quotes are doubled for the Select expression, and the first matching row's ID is
        ' returned.
        Dim Rows() As DataRow = mydataset.Tables("DesignLoad").Select("Name='" & Replace(LoadName, "'", "''") & "'")
        If Rows.Length <> 0 Then
            GetLoadID = Rows(0).Item("ID")
        Else
            GetLoadID = ID
        End If
    End Function

    Public Function GetMaxLoadID(ByVal LoadType As Integer) As Integer
        Dim Rows() As DataRow
        Dim MaxID As Integer = 0
        ' Only IDs below 200 of this type count, starting from 90 for type 7 and 100 otherwise.
        ' With no such loads the result is 101 (or 91), and with 101 and 104 it is 105.
        Rows = mydataset.Tables("DesignLoad").Select("ID<200 and LoadType=" & LoadType)
        If LoadType = 7 Then
            MaxID = 90
        Else
            MaxID = 100
        End If


        For Each row In Rows
            MaxID = Math.Max(MaxID, row("ID"))
        Next
        Return MaxID + 1
    End Function


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim LoadName As String
        Dim LoadID As Integer
        LoadName = txtName.Text
        LoadID = GetLoadID(LoadName)
        ' Every row with this ID is removed. An unknown name gives ID 0.
        Dim Rows() As DataRow = mydataset.Tables("DesignLoad").Select("ID=" & LoadID)
        For Each row In Rows
            mydataset.Tables("DesignLoad").Rows.Remove(row)
        Next
        CreateLoads()
        ' ClearLoads runs after the removal so slots pointing to the deleted ID are emptied, and
        ' the lookup tables are rebuilt last.
        ClearLoads()
        CreateDesignTempLoad()
    End Sub

    Public Sub ClearLoads()
        ' Flags are indexed by load ID, so IDs must not exceed 2000.
        Dim ValidLoadIDArr(2000) As Integer
        Dim Row As DataRow

        For Each Row In mydataset.Tables("DesignLoad").Rows
            ValidLoadIDArr(Row("ID")) = 1
        Next
        Dim ii As Integer
        For Each Row In mydataset.Tables("DesignLoadCombinationList").Rows
            For ii = 1 To 10
                ' A slot pointing at deleted load 105 becomes LoadID 0 with coefficient 0. Empty
                ' slots stay 0 unless some load has ID 0.
                If ValidLoadIDArr(Row("LoadID" & ii)) = 0 Then
                    Row("LoadID" & ii) = 0
                    Row("Coeff" & ii) = 0
                End If
            Next
        Next

    End Sub
    Private Sub cmddeleteallcombination_Click(sender As Object, e As System.EventArgs) Handles cmddeleteallcombination.Click
        Dim TableType As Integer
        TableType = CboCombination.SelectedIndex + 1
        ' Removes every combination of the current category.
        Dim Rows() As DataRow = mydataset.Tables("DesignLoadCombinationList").Select("ID=" & TableType)
        For Each row In Rows
            mydataset.Tables("DesignLoadCombinationList").Rows.Remove(row)
        Next
    End Sub

    Private Sub CBOLOAD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBOLOAD.SelectedIndexChanged
        If Not IsWindowsOk Then Exit Sub
        On Error Resume Next
        ' Only water and mooring loads can be added or deleted here, and the buttons are disabled
        ' for other types.
        If CBOLOAD.SelectedValue = LoadType.WaterLoad Or CBOLOAD.SelectedValue = LoadType.MoorLoad Then
            Dim LoadName As String
            ' Proposes the first of "<type name>1" to "<type name>10" not yet in DesignLoad. If
            ' all ten are taken, the text is left unchanged.
            For ID As Integer = 1 To 10
                LoadName = CBOLOAD.SelectedItem.row("name") & ID
                If mydataset.Tables("DesignLoad").Select("Name='" & LoadName & "'").Length = 0 Then
                    txtName.Text = LoadName
                    Exit For
                End If
            Next
            CmdAdd.Enabled = True
            cmdDelete.Enabled = True
        Else
            CmdAdd.Enabled = False
            cmdDelete.Enabled = False
        End If

    End Sub

    Private Sub ButHelp_Click(sender As Object, e As System.EventArgs) Handles ButHelp.Click
        ' Opens the help file next to the executable at its parameter topic.
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "参数设置.htm")

    End Sub


    Private Sub cmddeletecombination_Click(sender As Object, e As EventArgs) Handles cmddeletecombination.Click
        On Error Resume Next
        Dim Rows() As DataRow = mydataset.Tables("DesignLoadCombinationList").Select("ID=" & CboCombination.SelectedIndex + 1)
        Dim CheckedIndex As New List(Of Integer)
        Dim ii As Integer
        ' Checked indexes are gathered and the category's rows selected before any removal.
        ' showcombinationlist then renumbers the remaining rows.
        For ii = 1 To Me.ListDesignLoadCombination.CheckedItems.Count
            CheckedIndex.Add(Me.ListDesignLoadCombination.CheckedItems(ii - 1).row("index"))
        Next
        For Each row In Rows
            For Each index As Integer In CheckedIndex
                If row("index") = index Then mydataset.Tables("DesignLoadCombinationList").Rows.Remove(row)
            Next
        Next
        showcombinationlist()
    End Sub

    Private Sub DbtableLoad_Cell_Clicked(sender As Object) Handles DbtableLoad.Cell_Clicked
        On Error Resume Next
        ' Copies the clicked load's name into txtName, so CmdAdd and cmdDelete act on that load.
        txtName.Text = DbtableLoad.GetCurrentRowValue("Name")
    End Sub

End Class
