' A user control that shows a DataTable in a DataGridView and edits it through side buttons
' (append, insert, delete row) and a menu (copy, cut, paste, delete). The Table setter parses a
' title list into TITLES, builds one grid column per title (combo columns for lookup columns
' joined through TableMapping), and applies a filter and sort to the table's DefaultView. Most
' editing members depend on the state that setter leaves in TITLES, M_SourceTable, m_RowFilter and
' m_Sort. Rows added or removed through the control are logged in AddedRowList and DeletedRowList,
' and GetChanged reports them together with modified rows. Changerows renumbers a counter column
' after structural edits and raises Table_Changed. Many members use On Error Resume Next, so a
' failing statement is skipped and the member carries on.
Option Compare Text
Public Class DBTABLE

    ''' <summary>
    ''' Raised from both CellClick and CellContentClick, with the grid as sender, so a click on a
    ''' cell's content raises it twice.
    ''' </summary>
    Public Event Cell_Clicked(ByVal sender As Object)
    Public Event Table_Clicked()
    Public Event Table_RowsAdded()
    Public Event Table_RowsRemoved()
    Public Event Cell_Changed()
    ''' <summary>
    ''' Raised by Changerows after row edits and by DataGridView1_CellValueChanged on every cell
    ''' change, including the changes Copymatrix and Changerows write in code.
    ''' </summary>
    Public Event Table_Changed()
    ''' <summary>
    ''' Raised by Menupaste_Click after a paste, and also on its No or Cancel path, where nothing is
    ''' written.
    ''' </summary>
    Public Event Cell_Menupaste()
    ''' <summary>
    ''' Read by ResizETABLE: True keeps Panel2 of SplitContainer1 open, False collapses it.
    ''' </summary>
    Private M_IsShowBotton As Boolean = True
    ''' <summary>
    ''' Read by ResizETABLE: False disables paste, delete and cut and stops the user adding rows;
    ''' True re-enables the three menu items but leaves AllowUserToAddRows as it is.
    ''' </summary>
    Private M_ISEDIT As Boolean = True
    ''' <summary>
    ''' Keeps the raw Title string last passed to the Table setter.
    ''' </summary>
    Private M_COMMAND As String
    ''' <summary>
    ''' When True, Changerows writes 1, 2, 3 and so on into the first visible column, in grid row
    ''' order.
    ''' </summary>
    Private M_AutoIncrement As Boolean = False
    ''' <summary>
    ''' When True, Changerows writes the smallest positive number missing from the first visible
    ''' column into the last grid row, and Button2_Click skips Changerows after a delete.
    ''' </summary>
    Private M_AutoIncrementID As Boolean = False
    Private M_text As String = ""
    ''' <summary>
    ''' The join clauses of TableMapping, split on " and "; the Table setter scans them to find the
    ''' key of each lookup column.
    ''' </summary>
    Private MAPPING() As String
    Private TABLENAME As String
    ''' <summary>
    ''' The bound table. Grid row r is taken as row r of M_SourceTable.Select(m_RowFilter, m_Sort)
    ''' by Button2_Click, MenuDelete_Click and Copymatrix, so these three must stay equal to the
    ''' view the grid shows.
    ''' </summary>
    Private M_SourceTable As DataTable
    ''' <summary>
    ''' One row per " and " clause of the filter: (i, 0) is the column and (i, 1) the value text of
    ''' a plain "col=value" clause; rows for other clauses stay Nothing.
    ''' </summary>
    Private M_FixValue(,) As String
    Private M_Database As DataSet
    Private m_RowFilter As String
    Private m_Sort As String
    ''' <summary>
    ''' Rows created by Button1_Click and Button3_Click, reported as added by GetChanged;
    ''' Button2_Click drops a row from here when it deletes one that is still Added.
    ''' </summary>
    Private AddedRowList As List(Of DataRow)
    ''' <summary>
    ''' Rows reported as deleted by GetChanged: copies from DeleteTable for Button2_Click, the
    ''' table's own rows for MenuDelete_Click.
    ''' </summary>
    Private DeletedRowList As List(Of DataRow)
    Private ChangedFromRowList As List(Of DataRow)
    Private ChangedToRowList As List(Of DataRow)
    ''' <summary>
    ''' Filled by the Table setter; row i describes grid column i (see the summary on Table).
    ''' Menucopy_Click and Copymatrix use it to turn lookup keys into shown text and back.
    ''' </summary>
    Public TITLES(,) As String
    ''' <summary>
    ''' When True, Button1_Click copies the non-null values of the last row in the view into the
    ''' column defaults before adding a row.
    ''' </summary>
    Dim mRowDefaultValue As Boolean = False
    Dim iSOPENING As Object = True
    ''' <summary>
    ''' True after the Table setter has bound a table, False after SetSringArray has filled the grid
    ''' from a string.
    ''' </summary>
    Private m_IsTableData As Boolean
    ''' <summary>
    ''' An empty clone of the bound table's schema; Button2_Click imports a copy of a deleted row
    ''' here so the copy keeps its values after the row leaves M_SourceTable.
    ''' </summary>
    Private DeleteTable As DataTable

    Private Sub DBtable_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ResizETABLE()
    End Sub
    ''' <summary>
    ''' Applies M_IsShowBotton and M_ISEDIT to the layout and the menu; called on every resize and
    ''' by the IsEdit and IsShowBotton setters, so a change to either shows at once.
    ''' </summary>
    Public Sub ResizETABLE()
        On Error Resume Next
        If M_IsShowBotton = True Then

            Me.SplitContainer1.Panel2Collapsed = False
        Else
            Me.SplitContainer1.Panel2Collapsed = True
        End If

        If Not M_ISEDIT Then
            DataGridView1.AllowUserToAddRows = False
            Menupaste.Enabled = False
            MenuDelete.Enabled = False
            Menucut.Enabled = False
        Else
            Menupaste.Enabled = True
            MenuDelete.Enabled = True
            Menucut.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The setter writes both the GroupBox1 caption and M_text, but the getter returns M_text, so a
    ''' caption set later through Title is not seen here.
    ''' </summary>
    Public Property Text() As String
        Get
            Return M_text
        End Get
        Set(ByVal Value As String)
            On Error Resume Next
            GroupBox1.Text = Value
            M_text = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the GroupBox1 caption directly, without touching M_text.
    ''' </summary>
    Public Property Title() As String
        Get
            Return GroupBox1.Text
        End Get
        Set(ByVal Value As String)
            On Error Resume Next
            GroupBox1.Text = Value
        End Set
    End Property
    Public Property IsEdit() As Boolean
        Get
            Return M_ISEDIT
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            M_ISEDIT = Value
            ResizETABLE()
        End Set
    End Property

    Public Property IsShowBotton() As Boolean
        Get
            Return M_IsShowBotton
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            M_IsShowBotton = Value
            ResizETABLE()
        End Set
    End Property
    ''' <summary>
    ''' Backs mRowDefaultValue, which Button1_Click checks before adding a row.
    ''' </summary>
    Public Property SetColumnsDefaultValue() As Boolean
        Get
            Return mRowDefaultValue
        End Get
        Set(ByVal Value As Boolean)
            mRowDefaultValue = Value
        End Set
    End Property
    Public Property AutoIncrement() As Boolean
        Get
            Return M_AutoIncrement
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            M_AutoIncrement = Value
        End Set
    End Property
    Public Property AutoIncrementID() As Boolean
        Get
            Return M_AutoIncrementID
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            M_AutoIncrementID = Value
        End Set
    End Property
    ''' <summary>
    ''' Also set by the Table setter from the bound table's DataSet; the lookup tables named in
    ''' TITLES are fetched from it.
    ''' </summary>
    Public Property Database() As DataSet
        Get
            Return M_Database
        End Get
        Set(ByVal Value As DataSet)
            On Error Resume Next
            M_Database = Value
        End Set
    End Property
    ''' <summary>
    ''' Indexed by grid column Name, which the Table setter sets to the bound table's column name
    ''' (TITLES(i, 1)), not to the title.
    ''' </summary>
    Default Public Property ColFormat(ByVal ColName As String) As String
        Get
            Return DataGridView1.Columns(ColName).DefaultCellStyle.Format

        End Get
        Set(ByVal Value As String)
            On Error Resume Next
            DataGridView1.Columns(ColName).DefaultCellStyle.Format = Value
        End Set
    End Property
    ''' <summary>
    ''' DataTable.GetChanges returns Nothing when no row is added, modified or deleted, so True
    ''' means pending changes; SaveChange (AcceptChanges) brings it back to False.
    ''' </summary>
    Public ReadOnly Property IsSourceChanged() As Boolean
        Get
            Return IIf(M_SourceTable.GetChanges Is Nothing, False, True)
        End Get
    End Property
    ''' <summary>
    ''' Round-trips the grid through the text format of GetSringArray and SetSringArray.
    ''' </summary>
    Public Property StringArray() As String
        Get
            Return GetSringArray()

        End Get
        Set(ByVal Value As String)
            SetSringArray(Value)
        End Set
    End Property
    ''' <summary>
    ''' Builds "header,header|cell,cell;cell,cell": headers in collection order joined by commas,
    ''' then a "|", then rows joined by ";" with cells joined by ",". Example: columns A and B with
    ''' rows (1, 2) and (3, 4) give "A,B|1,2;3,4". Cell texts are written as they are, without
    ''' escaping.
    ''' </summary>
    Public Function GetSringArray() As String
        On Error Resume Next
        Dim str As String = ""
        Dim Tempstr As String = ""
        Dim n As Integer
        Dim k As Integer
        Dim h As Integer
        For n = 0 To DataGridView1.Columns.Count - 1
            If n = 0 Then
                Tempstr = DataGridView1.Columns(0).HeaderText

            Else
                Tempstr = Tempstr & "," & DataGridView1.Columns(n).HeaderText
            End If
        Next

        ' Rows.Count includes the grid's new-row line when the user may add rows.
        For k = 0 To DataGridView1.Rows.Count - 1
            Dim line As String = ""
            With DataGridView1.Rows(k)
                For h = 0 To DataGridView1.Columns.Count - 1
                    If h = 0 Then
                        line = .Cells(h).Value.ToString
                    Else
                        line = line & "," & .Cells(h).Value.ToString
                    End If
                Next
            End With
            If k = 0 Then
                str = line
            Else
                str = str & ";" & line
            End If

        Next
        ' With no rows the part after "|" is empty, giving "A,B|".
        Return Tempstr & "|" & str
    End Function
    ''' <summary>
    ''' Fills the grid from the GetSringArray format, adding columns named col0, col1 and so on with
    ''' the header texts as titles. Existing columns are not cleared first, so the new ones are
    ''' appended.
    ''' </summary>
    Public Sub SetSringArray(ByVal Value As String)
        On Error Resume Next
        m_IsTableData = False
        Dim strData() As String
        strData = Split(Value, "|")
        ' The text must hold exactly one "|"; otherwise the grid is left as it is, though
        ' m_IsTableData has already been set to False.
        If strData.Length <> 2 Then Exit Sub

        Dim strCol() As String
        strCol = strData(0).Split(",")
        Dim columncount As Integer
        columncount = strCol.Length

        Dim k As Integer
        For k = 0 To columncount - 1
            DataGridView1.Columns.Add("col" & k.ToString, strCol(k))
        Next

        Dim n As Integer
        Dim rowValues() As String
        ' Example: "A,B|1,2;3" adds columns col0 "A" and col1 "B", then row 0 gets 1 and 2 and row
        ' 1 gets only 3, since Math.Min stops at the shorter of the field count and the column
        ' count.
        rowValues = strData(1).Split(";")
        For n = 0 To rowValues.Length - 1
            Dim c() As String
            c = rowValues(n).Split(",")
            DataGridView1.Rows.Add()

            Dim m As Integer
            For m = 0 To Math.Min(c.Length, columncount) - 1

                ' Writes into Rows(n), which is the row just added when the grid started with no
                ' rows.
                DataGridView1.Rows(n).Cells(m).Value = c(m)
            Next
        Next

    End Sub
    ''' <summary>
    ''' Indexed by position in the Columns collection, not by display order.
    ''' </summary>
    Public Property HeaderText(ByVal col As Integer) As String
        Get
            Return DataGridView1.Columns(col).HeaderText
        End Get
        Set(ByVal Value As String)
            On Error Resume Next
            DataGridView1.Columns(col).HeaderText = Value
        End Set
    End Property
    Public Property ISReadOnly() As Boolean
        Get
            Return DataGridView1.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.ReadOnly = Value
        End Set
    End Property
    Property AllowUserToAddRows() As Boolean
        Get
            Return DataGridView1.AllowUserToAddRows
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.AllowUserToAddRows = Value
        End Set
    End Property
    Public Property EditMode() As DataGridViewEditMode
        Get
            Return DataGridView1.EditMode
        End Get
        Set(ByVal value As DataGridViewEditMode)
            On Error Resume Next
            DataGridView1.EditMode = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this binds the grid directly and bypasses the Table setter, so TITLES, the filter,
    ''' the sort and the change lists are not rebuilt.
    ''' </summary>
    Public Property DataSource() As Object
        Get
            Return DataGridView1.DataSource
        End Get
        Set(ByVal value As Object)
            On Error Resume Next
            DataGridView1.DataSource = value
        End Set
    End Property
    Public Property DataMember() As Object
        Get
            Return DataGridView1.DataMember
        End Get
        Set(ByVal value As Object)
            On Error Resume Next
            DataGridView1.DataMember = value
        End Set
    End Property

    ''' <summary>
    ''' Binds the grid to value, a table of the DataSet that also holds the lookup tables. Title lists
    ''' the shown columns as "col AS [title]" or "T.col AS [title]". When T is one of the tables in
    ''' SlectTable, the column shows T.col for the key joined in TableMapping ("T.key=Source.col AND
    ''' ..."). An unqualified col is looked up in the bound table first, then in SlectTable. Filter and
    ''' Orderby become the RowFilter and Sort of value.DefaultView, with "TableName." prefixes removed.
    ''' TITLES(i, k) describes grid column i: k = 0 the table named in the title, 1 the column of value,
    ''' 2 the title, 3 the lookup table ("" for a plain column), 4 its key column, 5 its shown column.
    ''' </summary>
    Public Property Table(ByVal Title As String, ByVal SlectTable As String, ByVal TableMapping As String, ByVal Orderby As String, ByVal Filter As String) As DataTable
        Get
            Return M_SourceTable
        End Get
        Set(ByVal value As DataTable)
            ' A failing step, such as a title naming a column the table lacks, is skipped and the
            ' parse carries on with the next statement.
            On Error Resume Next
            Dim i As Integer
            Dim k As Integer
            M_SourceTable = value
            ' A table that belongs to no DataSet keeps the previous M_Database, which still
            ' supplies the lookup tables.
            If Not IsNothing(value.DataSet) Then M_Database = value.DataSet
            TABLENAME = value.TableName
            M_COMMAND = Title
            m_IsTableData = True
            ' CompareMethod.Text makes the split case-insensitive, so " AND " also separates
            ' clauses.
            MAPPING = Split(TableMapping, " and ", -1, CompareMethod.Text)
            ' Commas are wrapped around a list with its spaces removed, so a membership test with
            ' "," & name & "," matches whole names only; "Dept, Staff" becomes ",Dept,Staff,".
            Dim Joined As String = "," & Replace(SlectTable, " ", "") & ","
            ' The bound table comes first, so Get_table_mapping prefers it when a column name
            ' occurs in several tables; the entries may keep spaces here and are trimmed there.
            Dim TableArray() As String = Split(TABLENAME & IIf(Trim(SlectTable) = "", "", "," & SlectTable), ",")

            ' Titles are split on the commas outside the [ ] brackets.
            Dim Items As New List(Of String)
            For Each Item As String In Split(Title, ",")
                ' InStr returns the first "[" and first "]"; an item whose "[" comes after its "]"
                ' (or has no "]", InStr giving 0) still has an open bracket and takes the next
                ' piece. "a AS [x,y],b" splits into "a AS [x", "y]" and "b", and the first two are
                ' rejoined as "a AS [x,y]".
                If Items.Count > 0 AndAlso InStr(Items(Items.Count - 1), "[") > InStr(Items(Items.Count - 1), "]") Then
                    Items(Items.Count - 1) = Items(Items.Count - 1) & "," & Item
                Else
                    Items.Add(Item)
                End If
            Next
            ' One TITLES row per title item, with fields 0 to 5.
            ReDim TITLES(Items.Count - 1, 5)
            For i = 0 To Items.Count - 1
                Dim Expr As String = Trim(Items(i))
                ' Example: "D.Name AS [Department]" gives the title "Department" and the
                ' expression "D.Name"; Like is case-insensitive under Option Compare Text, so "
                ' as" is also removed.
                k = InStr(Expr, "[")
                If k > 0 Then
                    TITLES(i, 2) = Split(Mid(Expr, k + 1), "]")(0)
                    Expr = Trim(Strings.Left(Expr, k - 1))
                    If Expr Like "* AS" Then Expr = Trim(Strings.Left(Expr, Len(Expr) - 3))
                End If
                ' The expression is cut at its last "."; with no dot k is 0, Math.Max gives 0
                ' characters, so LookTable is "" and Col is the whole expression.
                k = InStrRev(Expr, ".")
                Dim LookTable As String = Trim(Strings.Left(Expr, Math.Max(k - 1, 0)))
                Dim Col As String = Trim(Mid(Expr, k + 1))
                TITLES(i, 0) = LookTable
                TITLES(i, 1) = Col
                TITLES(i, 3) = ""
                If TITLES(i, 2) = "" Then TITLES(i, 2) = Col
                Dim IsJoined As Boolean = False
                ' A column is a lookup when its prefix names one of the SlectTable tables other
                ' than the bound one.
                IsJoined = LookTable <> "" And LookTable <> TABLENAME And InStr(Joined, "," & LookTable & ",", CompareMethod.Text) > 0
                If Not IsJoined Then
                    ' For an unqualified column, or one prefixed with the bound table, LookTable
                    ' becomes the first table in TableArray holding Col; when that is the bound
                    ' table the column stays plain.
                    Get_table_mapping(Col, TableArray, LookTable)
                    IsJoined = LookTable <> "" And LookTable <> TABLENAME And InStr(Joined, "," & LookTable & ",", CompareMethod.Text) > 0
                End If
                ' A lookup column stores the key: the clause "LookTable.key=Other.col" (either side)
                ' names the key and the column of value holding it.
                If IsJoined Then
                    ' Example: clause "D.ID=Orders.DeptID" with title "D.Name" gives TITLES 1 =
                    ' "DeptID", 3 = "D", 4 = "ID", 5 = "Name". Either side may name LookTable, and
                    ' a later clause for the same table overwrites an earlier one.
                    For Each Clause As String In MAPPING
                        Dim Sides() As String = Split(Clause, "=")
                        ' Only clauses with exactly one "=" are read; the table part of a side is
                        ' the text before its first ".".
                        If UBound(Sides) = 1 Then
                            For k = 0 To 1
                                If Trim(Split(Sides(k), ".")(0)) = LookTable Then
                                    TITLES(i, 1) = Trim(Mid(Sides(1 - k), InStrRev(Sides(1 - k), ".") + 1))
                                    TITLES(i, 3) = LookTable
                                    TITLES(i, 4) = Trim(Mid(Sides(k), InStrRev(Sides(k), ".") + 1))
                                    TITLES(i, 5) = Col
                                End If
                            Next
                        End If
                    Next
                End If
                ' Names are taken as the tables spell them, whatever case the title uses.
                TITLES(i, 1) = value.Columns(TITLES(i, 1)).ColumnName
                If TITLES(i, 3) <> "" Then
                    TITLES(i, 4) = M_Database.Tables(TITLES(i, 3)).Columns(TITLES(i, 4)).ColumnName
                    TITLES(i, 5) = M_Database.Tables(TITLES(i, 3)).Columns(TITLES(i, 5)).ColumnName
                    TITLES(i, 3) = M_Database.Tables(TITLES(i, 3)).TableName
                End If
            Next

            ' Removes "TableName." prefixes case-insensitively, and & "" turns a Nothing argument
            ' into "". Example: "Orders.Qty>5" becomes "Qty>5".
            m_RowFilter = Replace(Filter, TABLENAME & ".", "", 1, -1, CompareMethod.Text) & ""
            m_Sort = Replace(Orderby, TABLENAME & ".", "", 1, -1, CompareMethod.Text) & ""
            ' M_FixValue holds the "col=value" clauses of the filter.
            Dim FixClauses() As String = Split(m_RowFilter, " and ", -1, CompareMethod.Text)
            ReDim M_FixValue(UBound(FixClauses), 1)
            For i = 0 To UBound(FixClauses)
                ' Keeps clauses with a single "=" that is not part of "<=", ">=" or "!=";
                ' "Type='A'" gives column "Type" and value "'A'", quotes included, while "Qty>=5"
                ' is skipped.
                If UBound(Split(FixClauses(i), "=")) = 1 And Not FixClauses(i) Like "*[<>!]=*" Then
                    M_FixValue(i, 0) = Trim(Split(FixClauses(i), "=")(0))
                    M_FixValue(i, 1) = Trim(Split(FixClauses(i), "=")(1))
                End If
            Next
            ' Clone copies the schema and no rows.
            DeleteTable = value.Clone
            ' The lists are renewed on each binding, so GetChanged reports only edits made since
            ' the last call of this setter.
            AddedRowList = New List(Of DataRow)
            DeletedRowList = New List(Of DataRow)
            ChangedFromRowList = New List(Of DataRow)
            ChangedToRowList = New List(Of DataRow)

            ' One grid column per title, named after its column of value. A lookup column is a combo
            ' box over its own view of the lookup table, so the cell value is the key.
            DataGridView1.DataSource = Nothing
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.Columns.Clear()
            For i = 0 To UBound(TITLES)
                Dim Column As DataGridViewColumn
                Dim IsBoolean As Boolean = False
                ' Boolean columns of the bound table get check boxes; the column is looked up by
                ' the resolved name in TITLES(i, 1).
                IsBoolean = value.Columns(TITLES(i, 1)).DataType Is GetType(Boolean)
                If TITLES(i, 3) <> "" Then
                    ' The combo column lists the lookup table through its own DataView, stores the
                    ' key column (ValueMember) and shows the shown column (DisplayMember);
                    ' LookUpCell turns typed text back into a key, and the drop-down button
                    ' appears only on the current cell.
                    Dim Combo As New DataGridViewComboBoxColumn With {.CellTemplate = New LookUpCell}
                    Combo.DataSource = New DataView(M_Database.Tables(TITLES(i, 3)))
                    Combo.ValueMember = TITLES(i, 4)
                    Combo.DisplayMember = TITLES(i, 5)
                    Combo.DisplayStyleForCurrentCellOnly = True
                    Column = Combo
                ElseIf IsBoolean Then
                    Column = New DataGridViewCheckBoxColumn
                Else
                    Column = New DataGridViewTextBoxColumn
                End If
                ' Name and DataPropertyName are the bound table's column, so grid column i matches
                ' TITLES row i and ColFormat and GetCurrentRowValue take source names.
                Column.Name = TITLES(i, 1)
                Column.DataPropertyName = TITLES(i, 1)
                Column.HeaderText = TITLES(i, 2)
                ' User sorting is off so the grid keeps the m_Sort order that the row-index
                ' mapping in Button2_Click, MenuDelete_Click and Copymatrix assumes.
                Column.SortMode = DataGridViewColumnSortMode.NotSortable
                DataGridView1.Columns.Add(Column)
            Next
            ' The filter and sort are set on the DefaultView before binding, so the grid shows the
            ' filtered, sorted rows from the start.
            value.DefaultView.RowFilter = m_RowFilter
            value.DefaultView.Sort = m_Sort
            DataGridView1.DataSource = value
        End Set
    End Property
    ''' <summary>
    ''' Sets table to the first entry of TABLEEARRAY that has a column named Field, compared in
    ''' upper case, or leaves it "" when none has; the entries are trimmed in place.
    ''' </summary>
    Private Sub Get_table_mapping(ByVal Field As String, ByVal TABLEEARRAY() As String, ByRef table As String)
        On Error Resume Next
        table = ""
        For i As Integer = 0 To UBound(TABLEEARRAY)
            TABLEEARRAY(i) = Trim(TABLEEARRAY(i))
            For k As Integer = 0 To M_Database.Tables(TABLEEARRAY(i)).Columns.Count - 1
                If Database.Tables(TABLEEARRAY(i)).Columns(k).ColumnName.ToUpper = Field.ToUpper Then
                    table = TABLEEARRAY(i)
                    Exit Sub
                End If
            Next
        Next

    End Sub
    Public Property BackgroundColor() As Color
        Get
            Return DataGridView1.BackgroundColor
        End Get
        Set(ByVal value As Color)
            On Error Resume Next
            DataGridView1.BackgroundColor = value
        End Set
    End Property
    Public Property GridColor() As Color
        Get
            Return DataGridView1.GridColor
        End Get
        Set(ByVal value As Color)
            On Error Resume Next
            DataGridView1.GridColor = value
        End Set
    End Property

    Public Shadows Property Font() As Font
        Get
            Return DataGridView1.Font
        End Get
        Set(ByVal value As Font)
            On Error Resume Next
            DataGridView1.Font = value
        End Set
    End Property
    Public Property ColumnHeadersVisible() As Boolean
        Get
            Return DataGridView1.ColumnHeadersVisible
        End Get
        Set(ByVal value As Boolean)
            On Error Resume Next
            DataGridView1.ColumnHeadersVisible = value
        End Set
    End Property
    ''' <summary>
    ''' The index is an Object, so a column name or a collection index both work.
    ''' </summary>
    Public Property Sort(ByVal index As Object) As Boolean
        Get
            Return DataGridView1.Columns(index).SortMode <> DataGridViewColumnSortMode.NotSortable
        End Get
        Set(ByVal value As Boolean)
            On Error Resume Next
            If value = False Then
                DataGridView1.Columns(index).SortMode = DataGridViewColumnSortMode.NotSortable
            Else
                DataGridView1.Columns(index).SortMode = DataGridViewColumnSortMode.Automatic
            End If
        End Set
    End Property

    ''' <summary>
    ''' index is a display position, mapped to a collection index by GetVisibleColumnIndex; when no
    ''' column has that position iOutIndex stays 0 and column 0 is used.
    ''' </summary>
    Public Property ColumnEnabled(ByVal index As Integer) As Boolean
        Get
            Dim iOutIndex As Integer
            GetVisibleColumnIndex(index, iOutIndex)
            Return Not DataGridView1.Columns(iOutIndex).ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            Dim iOutIndex As Integer
            GetVisibleColumnIndex(index, iOutIndex)
            ' Disabling freezes the column (DataGridView also freezes the columns to its left),
            ' makes it read-only and gives new cells the row-header style; enabling undoes the
            ' first two and sets a white back colour.
            DataGridView1.Columns(iOutIndex).Frozen = IIf(Value = True, False, True)
            DataGridView1.Columns(iOutIndex).ReadOnly = IIf(Value = True, False, True)
            If Value Then
                DataGridView1.Columns(iOutIndex).CellTemplate.Style.BackColor = Color.White
            Else
                DataGridView1.Columns(iOutIndex).CellTemplate.Style = DataGridView1.RowHeadersDefaultCellStyle
            End If
        End Set
    End Property
    Public ReadOnly Property ColCount() As Integer
        Get
            Return DataGridView1.Columns.Count
        End Get
    End Property
    Public Property AutoSizeColumnsMode() As DataGridViewAutoSizeColumnsMode
        Get
            Return DataGridView1.AutoSizeColumnsMode
        End Get
        Set(ByVal value As DataGridViewAutoSizeColumnsMode)
            On Error Resume Next
            DataGridView1.AutoSizeColumnsMode = value
        End Set
    End Property
    Public Property RowHeadersVisible() As Boolean
        Get
            Return DataGridView1.RowHeadersVisible
        End Get
        Set(ByVal value As Boolean)
            On Error Resume Next
            DataGridView1.RowHeadersVisible = value
        End Set
    End Property
    Public Property MinimumWidth(ByVal Col As Integer) As Integer
        Get
            Return DataGridView1.Columns(Col).MinimumWidth
        End Get
        Set(ByVal Value As Integer)
            On Error Resume Next
            DataGridView1.Columns(Col).MinimumWidth = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter takes a collection index, while the setter matches Col against DisplayIndex; Col
    ''' = -1 sets every visible column.
    ''' </summary>
    Public Property ColWidth(ByVal Col As Integer) As Integer
        Get
            Return DataGridView1.Columns(Col).Width
        End Get
        Set(ByVal Value As Integer)
            On Error Resume Next
            Dim k As Integer
            If Col = -1 Then
                For k = 1 To DataGridView1.Columns.Count
                    If DataGridView1.Columns(k - 1).Visible Then DataGridView1.Columns(k - 1).Width = Value
                Next
            Else
                For k = 0 To DataGridView1.Columns.Count - 1
                    If DataGridView1.Columns(k).DisplayIndex = Col Then DataGridView1.Columns(k).Width = Value
                Next
            End If

        End Set
    End Property

    Public Property ColumnHeadersHeight() As Integer
        Get
            Return DataGridView1.ColumnHeadersHeight
        End Get
        Set(ByVal Value As Integer)
            On Error Resume Next
            DataGridView1.ColumnHeadersHeight = Value
        End Set
    End Property
    ''' <summary>
    ''' Uses the collection index for both get and set, unlike ColWidth's setter.
    ''' </summary>
    Public Property Width(ByVal index As Integer) As Integer
        Get
            Return DataGridView1.Columns(index).Width
        End Get
        Set(ByVal Value As Integer)
            On Error Resume Next

            DataGridView1.Columns(index).Width = Value
        End Set
    End Property
    Public Property ColName(ByVal Col As Integer) As String
        Get
            Return DataGridView1.Columns(Col).Name
        End Get
        Set(ByVal Value As String)
            On Error Resume Next
            DataGridView1.Columns(Col).Name = Value
        End Set
    End Property
    Public Property ColFrozen(ByVal Col As Integer) As Boolean
        Get
            Return DataGridView1.Columns(Col).Frozen
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.Columns(Col).Frozen = Value
        End Set
    End Property
    Public Property ColResizable(ByVal Col As Integer) As Boolean
        Get
            Return DataGridView1.Columns(Col).Resizable = DataGridViewTriState.True
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.Columns(Col).Resizable = If(Value, DataGridViewTriState.True, DataGridViewTriState.False)
        End Set
    End Property
    Public Property ColReadOnly(ByVal Col As Integer) As Boolean
        Get
            Return DataGridView1.Columns(Col).ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.Columns(Col).ReadOnly = Value
        End Set
    End Property
    Public Property ColVisible(ByVal Col As Integer) As Boolean
        Get
            Return DataGridView1.Columns(Col).Visible
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.Columns(Col).Visible = Value
        End Set
    End Property
    ''' <summary>
    ''' Works on the bound table's DataColumn, so it applies to rows added later, including those
    ''' from Button1_Click and Button3_Click.
    ''' </summary>
    Public Property DefaultValue(ByVal ColumnName As String) As Object
        Get
            Return M_SourceTable.Columns(ColumnName).DefaultValue
        End Get
        Set(ByVal value As Object)
            On Error Resume Next
            M_SourceTable.Columns(ColumnName).DefaultValue = value
        End Set
    End Property
    Public Property SortMode(ByVal Col As Integer) As DataGridViewComboBoxDisplayStyle
        Get
            Return DataGridView1.Columns(Col).SortMode
        End Get
        Set(ByVal Value As DataGridViewComboBoxDisplayStyle)
            On Error Resume Next
            DataGridView1.Columns(Col).SortMode = Value
        End Set
    End Property
    Public ReadOnly Property RowCount() As Integer
        Get

            Return DataGridView1.RowCount
        End Get
    End Property
    Public ReadOnly Property CurrentRow() As Integer
        Get
            Return DataGridView1.CurrentCell.RowIndex
        End Get
    End Property
    ''' <summary>
    ''' When bound through Table, DataBoundItem is a DataRowView indexed by column name; with no
    ''' current cell the getter raises, since there is no error trap here.
    ''' </summary>
    Public ReadOnly Property CurrentRowData(ByVal ColName As String)
        Get
            Return DataGridView1.CurrentCell.OwningRow.DataBoundItem(ColName)
        End Get
    End Property
    Public ReadOnly Property CurrentColumn() As Integer
        Get
            Return DataGridView1.CurrentCell.ColumnIndex
        End Get

    End Property
    Public Property RowHeadersWidth() As Integer
        Get
            Return DataGridView1.RowHeadersWidth
        End Get
        Set(ByVal value As Integer)
            On Error Resume Next
            DataGridView1.RowHeadersWidth = value
        End Set
    End Property
    Public Overloads Property Backcolor(ByVal col As Integer, ByVal ROW As Integer) As Color
        Get
            Return DataGridView1.Item(col, ROW).Style.BackColor
        End Get
        Set(ByVal Value As Color)
            On Error Resume Next
            DataGridView1.Item(col, ROW).Style.BackColor = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter converts the cell value to Double, so a DBNull or non-numeric cell raises.
    ''' </summary>
    Public Property UnitValue(ByVal col As Integer, ByVal ROW As Integer) As Double
        Get
            Return DataGridView1.Item(col, ROW).Value
        End Get
        Set(ByVal Value As Double)
            On Error Resume Next
            DataGridView1.Item(col, ROW).Value = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting True also clears the cell to DBNull.
    ''' </summary>
    Public Property IsOnlyRead(ByVal col As Integer, ByVal ROW As Integer) As Boolean
        Get
            Return DataGridView1.Item(col, ROW).ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.Item(col, ROW).ReadOnly = Value
            If Value Then DataGridView1.Item(col, ROW).Value = System.DBNull.Value
        End Set
    End Property
    Public Property RowHeadersWidthSizeMode() As DataGridViewRowHeadersWidthSizeMode
        Get
            Return DataGridView1.RowHeadersWidthSizeMode
        End Get
        Set(ByVal value As DataGridViewRowHeadersWidthSizeMode)
            On Error Resume Next
            DataGridView1.RowHeadersWidthSizeMode = value
        End Set
    End Property
    ''' <summary>
    ''' Despite its name, gets or sets whether the given row is frozen.
    ''' </summary>
    Public Property RowHeadersWidth(ByVal ROW As Integer) As Boolean
        Get
            Return DataGridView1.Rows(ROW).Frozen
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next

            DataGridView1.Rows(ROW).Frozen = Value
        End Set
    End Property
    ''' <summary>
    ''' ROW = -1 sets every row, the new-row line included.
    ''' </summary>
    Public Property RowHeight(ByVal ROW As Integer) As Integer
        Get
            Return DataGridView1.Rows(ROW).Height
        End Get
        Set(ByVal Value As Integer)
            Dim k As Integer
            On Error Resume Next
            If ROW = -1 Then
                For k = 1 To DataGridView1.Rows.Count
                    DataGridView1.Rows(k - 1).Height = Value
                Next

            Else
                DataGridView1.Rows(ROW).Height = Value
            End If
        End Set
    End Property
    Public Property RowMinimumHeight(ByVal ROW As Integer) As Integer
        Get
            Return DataGridView1.Rows(ROW).MinimumHeight
        End Get
        Set(ByVal Value As Integer)
            On Error Resume Next
            DataGridView1.Rows(ROW).MinimumHeight = Value
        End Set
    End Property
    Public Property RowReadOnly(ByVal ROW As Integer) As Boolean
        Get
            Return DataGridView1.Rows(ROW).ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.Rows(ROW).ReadOnly = Value
        End Set
    End Property
    Public Property RowResizable(ByVal ROW As Integer) As Boolean
        Get
            Return DataGridView1.Rows(ROW).Resizable = DataGridViewTriState.True
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.Rows(ROW).Resizable = If(Value, DataGridViewTriState.True, DataGridViewTriState.False)
        End Set
    End Property
    Public Property RowVisible(ByVal ROW As Integer) As Boolean
        Get
            Return DataGridView1.Rows(ROW).Visible
        End Get
        Set(ByVal Value As Boolean)
            On Error Resume Next
            DataGridView1.Rows(ROW).Visible = Value
        End Set
    End Property
    ''' <summary>
    ''' Restores the table to its last accepted state; AddedRowList and DeletedRowList keep their
    ''' entries.
    ''' </summary>
    Public Sub RejectChanges()
        On Error Resume Next
        M_SourceTable.RejectChanges()
    End Sub
    ''' <summary>
    ''' AcceptChanges turns every row Unchanged, so afterwards GetChanged finds no Modified rows and
    ''' IsSourceChanged is False.
    ''' </summary>
    Public Sub SaveChange()
        On Error Resume Next
        M_SourceTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Only unbinds the grid; TITLES, the filter, the sort and the change lists are kept.
    ''' </summary>
    Public Sub Clear()
        On Error Resume Next

        DataGridView1.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Sizes are base pixel values multiplied by EasyDB.MonitorScale; the outer splitter leaves 60
    ''' scaled pixels for Panel2.
    ''' </summary>
    Private Sub Table_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        DataGridView1.Enabled = True
        DataGridView1.MultiSelect = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        DataGridView1.ScrollBars = ScrollBars.Both
        DataGridView1.ColumnHeadersHeight = 65 * EasyDB.MonitorScale
        DataGridView1.RowHeadersWidth = 20 * EasyDB.MonitorScale
        DataGridView1.RowTemplate.Height = 23 * EasyDB.MonitorScale
        SplitContainer1.SplitterDistance = (SplitContainer1.Width - 60 * EasyDB.MonitorScale)
        SplitContainer2.SplitterDistance = 90 * EasyDB.MonitorScale
    End Sub
    ''' <summary>
    ''' Appends a row to the bound table and gives it the values its view filter implies, so the new
    ''' row is shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim datatable1 As DataTable = DataGridView1.DataSource
        If IsNothing(datatable1) Then
            Exit Sub
        End If
        Dim TempRowsTitles() As String


        ' The template is the last row in view order, and the defaults stay on the columns for
        ' later rows too.
        If mRowDefaultValue And DataGridView1.Rows.Count > 0 Then
            Dim NewdataRowview As System.Data.DataRowView
            NewdataRowview = datatable1.DefaultView(datatable1.DefaultView.Count - 1)
            For Each j As DataColumn In datatable1.Columns
                If Not (IsDBNull(NewdataRowview(j.ColumnName))) Then
                    j.DefaultValue = NewdataRowview(j.ColumnName)
                End If
            Next

        End If
        Dim m As Integer
        Dim mCount As Integer
        m = 0
        mCount = DataGridView1.Rows.Count
        ' Each attempt adds a row, logs it and fills it from the filter; if the grid's row count
        ' has not changed, GoTo 1 adds another row, up to 100 attempts, and rows from unshown
        ' attempts stay in the table and AddedRowList.
        While True
1:
            m = m + 1
            If m > 100 Then Exit While
            Dim TempRow As DataRow
            ' Late-bound Rows.Add with no arguments adds an empty row filled from the column
            ' defaults.
            TempRow = DataGridView1.DataSource.rows.add
            AddedRowList.Add(TempRow)


            Dim k As Integer
            ' Clause rules: "col=v" writes v, "col>v" writes v + 1 and "col<v" writes v - 1, where
            ' a clause is used only if its column name equals a grid column name. Example: filter
            ' "Qty>5" gives the new row Qty = 6, the text "5" being converted for the addition.
            TempRowsTitles = Split(datatable1.DefaultView.RowFilter, "and")
            For k = 0 To TempRowsTitles.Length - 1
                Dim j As Integer
                For j = 0 To DataGridView1.Columns.Count - 1
                    ' "=" is tested first, so "Qty>=5" splits at "=" into a name "Qty>" that
                    ' matches no column.
                    If Split(TempRowsTitles(k), "=").Length > 1 Then
                        If DataGridView1.Columns(j).Name = Split(TempRowsTitles(k), "=")(0) Then TempRow.Item(Split(TempRowsTitles(k), "=")(0)) = Split(TempRowsTitles(k), "=")(1)
                    ElseIf Split(TempRowsTitles(k), ">").Length > 1 Then
                        If DataGridView1.Columns(j).Name = Split(TempRowsTitles(k), ">")(0) Then TempRow.Item(Split(TempRowsTitles(k), ">")(0)) = Split(TempRowsTitles(k), ">")(1) + 1
                    ElseIf Split(TempRowsTitles(k), "<").Length > 1 Then
                        If DataGridView1.Columns(j).Name = Split(TempRowsTitles(k), "<")(0) Then TempRow.Item(Split(TempRowsTitles(k), "<")(0)) = Split(TempRowsTitles(k), "<")(1) - 1
                    End If
3:
                Next
            Next

            If mCount = DataGridView1.Rows.Count Then
                GoTo 1
            End If
            ' Renumbering runs only after a visible row was added; after 100 failed attempts the
            ' loop ends without it.
            Changerows()
            Exit While
        End While
2:
    End Sub
    ''' <summary>
    ''' Deletes the row under the current cell, found by its grid index in Select(m_RowFilter,
    ''' m_Sort).
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        If IsNothing(DataGridView1.DataSource) Then
            Exit Sub
        End If
        Dim TempRowsTitles() As DataRow = M_SourceTable.Select(m_RowFilter, m_Sort)
        Dim RowTodelete As DataRow = TempRowsTitles(DataGridView1.CurrentRow.Index)
        ' A row already in the database is copied into DeleteTable and the copy logged for
        ' GetChanged; a row still Added is dropped from AddedRowList so it is reported neither as
        ' added nor as deleted.
        If Not RowTodelete.RowState = DataRowState.Added Then
            DeleteTable.ImportRow(RowTodelete)
            DeletedRowList.Add(DeleteTable.Rows(DeleteTable.Rows.Count - 1))
        Else
            AddedRowList.Remove(RowTodelete)
        End If
        ' Remove takes the row out of the table instead of marking it Deleted, so DeleteTable's
        ' copy is the only record of its values.
        M_SourceTable.Rows.Remove(RowTodelete)
        ' With M_AutoIncrementID, Changerows would write a new number into the last row, so it is
        ' skipped after a delete.
        If Not M_AutoIncrementID Then Changerows()

    End Sub
    ''' <summary>
    ''' Inserts a new row at the current grid row's index in the table's Rows collection, filled
    ''' from the filter as in Button1_Click but with the filter split on ",".
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        Dim thatDatatable As DataTable = DataGridView1.DataSource
        If IsNothing(DataGridView1.DataSource) Then
            Exit Sub
        End If
        Dim TempRowsTitles() As String

        Dim m As Integer
        Dim mCount As Integer
        m = 0
        mCount = DataGridView1.Rows.Count
        While True
1:
            m = m + 1
            If m > 100 Then Exit While
            Dim TempRow As DataRow
            ' NewRow creates a detached row with the column defaults; it joins the table only at
            ' InsertAt below.
            TempRow = DataGridView1.DataSource.NewRow
            TempRowsTitles = Split(thatDatatable.DefaultView.RowFilter, ",")
            Dim k As Integer
            For k = 0 To TempRowsTitles.Length - 1
                Dim j As Integer
                For j = 0 To DataGridView1.Columns.Count
                    If Split(TempRowsTitles(k), "=").Length > 1 Then
                        If DataGridView1.Columns(j).Name = Split(TempRowsTitles(k), "=")(0) Then TempRow.Item(Split(TempRowsTitles(k), "=")(0)) = Split(TempRowsTitles(k), "=")(1)
                    ElseIf Split(TempRowsTitles(k), ">").Length > 1 Then
                        If DataGridView1.Columns(j).Name = Split(TempRowsTitles(k), ">")(0) Then TempRow.Item(Split(TempRowsTitles(k), ">")(0)) = Split(TempRowsTitles(k), ">")(1) + 1
                    ElseIf Split(TempRowsTitles(k), "<").Length > 1 Then
                        If DataGridView1.Columns(j).Name = Split(TempRowsTitles(k), "<")(0) Then TempRow.Item(Split(TempRowsTitles(k), "<")(0)) = Split(TempRowsTitles(k), "<")(1) - 1
                    End If
3:
                Next
            Next

            DataGridView1.DataSource.Rows.insertat(TempRow, DataGridView1.CurrentRow.Index)
            AddedRowList.Add(TempRow)
            ' As in Button1_Click, another row is made when the grid's count is unchanged, for at
            ' most 100 attempts.
            If mCount = DataGridView1.Rows.Count Then
                GoTo 1
            End If
            Exit While
        End While
2:
        Changerows()
    End Sub
    ''' <summary>
    ''' Returns the bounding box of the selected cells, rows by row index and columns by
    ''' DisplayIndex; with no selection the arguments are left as passed. Example: cells at (column
    ''' 1, row 2) and (column 3, row 4) give MinCol 1, MinRow 2, MaxCol 3, MaxRow 4.
    ''' </summary>
    Public Sub GetSelectIndex(ByRef MinCol As Integer, ByRef MinRow As Integer, ByRef MaxCol As Integer, ByRef MaxRow As Integer) '=采用最小的选择单元的行列号
        On Error Resume Next
        Dim i As Integer
        Dim ROW As Integer
        Dim col As Integer
        For i = 0 To DataGridView1.SelectedCells.Count - 1
            ROW = DataGridView1.SelectedCells(i).OwningRow.Index
            col = DataGridView1.SelectedCells(i).OwningColumn.DisplayIndex
            If i = 0 Or MinCol > col Then MinCol = col
            If i = 0 Or MinRow > ROW Then MinRow = ROW
            If i = 0 Or MaxCol < col Then MaxCol = col
            If i = 0 Or MaxRow < ROW Then MaxRow = ROW
        Next i
    End Sub

    ''' <summary>
    ''' Copies the selection's bounding box as text: cells separated by tabs, rows by vbCr, lookup
    ''' columns by their shown text.
    ''' </summary>
    Private Sub Menucopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menucopy.Click
        On Error Resume Next
        Dim j As Integer
        Dim i As Integer
        Dim returnstr As String = ""
        Dim n As Integer
        Dim j1 As Integer
        Dim MinCol As Integer, MinROW As Integer, MaxCol As Integer, MaxROW As Integer
        GetSelectIndex(MinCol, MinROW, MaxCol, MaxROW)

        Dim col As Integer
        ' PrintColsArray maps a display position to the collection index of the visible column
        ' there, or -1 when that position is hidden.
        Dim PrintColsArray(MaxCol) As Integer
        col = DataGridView1.Columns.Count
        For i = MinCol To MaxCol
            PrintColsArray(i) = -1
            For j = 0 To col - 1
                Dim CurrentColumn As DataGridViewColumn = DataGridView1.Columns(j)
                If CurrentColumn.Visible And CurrentColumn.DisplayIndex = i Then
                    PrintColsArray(i) = j
                    Exit For
                End If
            Next
        Next
        For n = MinROW To MaxROW
            j1 = 0
            Dim VisibleColIndex As Integer = 0
            For j = MinCol To MaxCol
                ' The TITLES row is the column index less the hidden positions passed so far in
                ' this row; with none hidden it equals the grid column index, as the Table setter
                ' built them.
                Dim colindex As Integer = PrintColsArray(j)
                If colindex <> -1 Then
                    j1 = j1 + 1
                    If j1 = 1 Then
                        If TITLES(colindex - VisibleColIndex, 3) = "" Then
                            returnstr = returnstr & DataGridView1.Rows(n).Cells(colindex).Value.ToString
                        Else
                            ' For a lookup column the key is put unquoted into a Select on the
                            ' lookup table, and the shown column of the first match is copied.
                            returnstr = returnstr & M_Database.Tables(TITLES(colindex - VisibleColIndex, 3)).Select(TITLES(colindex - VisibleColIndex, 4) & "=" & DataGridView1.Rows(n).Cells(colindex).Value)(0).Item(TITLES(colindex - VisibleColIndex, 5))
                        End If
                    Else
                        If TITLES(colindex - VisibleColIndex, 3) = "" Then
                            returnstr = returnstr & vbTab & DataGridView1.Rows(n).Cells(colindex).Value.ToString
                        Else
                            returnstr = returnstr & vbTab & M_Database.Tables(TITLES(colindex - VisibleColIndex, 3)).Select(TITLES(colindex - VisibleColIndex, 4) & "=" & DataGridView1.Rows(n).Cells(colindex).Value)(0).Item(TITLES(colindex - VisibleColIndex, 5))
                        End If

                    End If
                Else
                    VisibleColIndex = VisibleColIndex + 1
                End If

            Next
            ' No separator follows the last row, so the Menupaste_Click parse of this text gives
            ' exactly MaxROW - MinROW + 1 rows.
            returnstr = returnstr & IIf(n <> MaxROW, vbCr, "")
        Next
        Clipboard.Clear()
        Clipboard.SetText(returnstr)
    End Sub
    ''' <summary>
    ''' Maps a display position to a collection index; ColIndex is left unchanged when no column has
    ''' that position.
    ''' </summary>
    Private Sub GetVisibleColumnIndex(ByVal Index As Integer, ByRef ColIndex As Integer)
        On Error Resume Next
        Dim i As Integer
        For i = 0 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(i).DisplayIndex = Index Then
                ColIndex = i
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Pastes tab-separated clipboard text into the bound table starting at the top-left selected
    ''' cell, adding rows first when the block runs past the end and the user agrees.
    ''' </summary>
    Private Sub Menupaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menupaste.Click
        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim h As Integer
        Dim m As Integer
        Dim c As Integer
        Dim u As Integer
        Dim RowStr() As String
        Dim temp() As String
        Dim resultnum As Integer
        Dim RealString(,) As String = New String(1, 1) {}

        ' GetData gives Nothing when there is no text, and Nothing equals "" in VB, so an empty or
        ' non-text clipboard also ends here.
        If System.Windows.Forms.Clipboard.GetDataObject.GetData(DataFormats.Text) = "" Then
            Exit Sub
        End If

        Dim MinCol As Integer, MinROW As Integer, MaxCol As Integer, MaxROW As Integer
        Dim SelectNum As Integer
        If DataGridView1.SelectedCells.Count = 0 Then
            MsgBox("请选择开始粘贴的位置")
            Exit Sub
        End If
        ' .NET ignores a row's Selected in CellSelect mode; Mono would select the whole row.
        If DataGridView1.SelectionMode <> DataGridViewSelectionMode.CellSelect Then DataGridView1.Rows(DataGridView1.CurrentRow.Index).Selected = True

        ' UnicodeText, since Text is converted through the ANSI code page, which turns the Chinese
        ' lookup names into "?" outside a Chinese Windows.
        RowStr = Split(Clipboard.GetDataObject.GetData(DataFormats.UnicodeText), vbCr)
        ' Text ending in vbCrLf leaves a last piece of just Chr(10), which is not counted as a
        ' row. Example: Menucopy_Click text "a<Tab>b<CR>c<Tab>d" splits into two pieces and gives
        ' u = 2 and c = 2.
        If RowStr(UBound(RowStr)) <> Chr(10) Then
            u = UBound(RowStr) + 1
        Else
            u = UBound(RowStr)
        End If
        temp = Split(RowStr(0), vbTab)
        ' The column count c comes from the first clipboard row only.
        c = UBound(temp) + 1

        GetSelectIndex(MinCol, MinROW, MaxCol, MaxROW)
        If DataGridView1.SelectedCells.Count > 1 Then
            ' resultnum is the selection's width in display columns and SelectNum the cell count
            ' divided by it, the row count of a rectangular selection.
            resultnum = (MaxCol - MinCol + 1)

            SelectNum = DataGridView1.SelectedCells.Count / resultnum

        Else
            SelectNum = 1
            resultnum = 1

        End If

        k = MinROW
        h = MinCol

        ' RealString is 1-based, as Copymatrix expects; index 0 of both dimensions is left unused.
        ReDim RealString(u, c)
        For i = 1 To u
            temp = Split(RowStr(i - 1), vbTab)
            For j = 1 To c
                RealString(i, j) = temp(j - 1)
            Next
        Next

        ' The first branch runs when u equals resultnum and c equals SelectNum; with a single
        ' selected cell and a single clipboard value both are 1, and the block is written without
        ' clipping.
        If u = resultnum And c = SelectNum Then
            Copymatrix(RealString, k, h, u, c)
            DataGridView1.Select()
            RaiseEvent Cell_Menupaste()
        ElseIf Not DataGridView1.AllowUserToAddRows Then
            If k + u > DataGridView1.Rows.Count Then

                Dim msgresult As Integer
                ' A Yes/No/Cancel question; only Yes adds rows and pastes, while the other answers
                ' paste nothing but still raise Cell_Menupaste.
                msgresult = MsgBox("粘贴的内容超出现有行数,是否自动增加行数", MsgBoxStyle.DefaultButton1 + MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "询问")
                If msgresult = MsgBoxResult.Yes Then
                    Dim n1 As Integer
                    Dim n2 As Integer
                    n1 = DataGridView1.Rows.Count
                    n2 = k + u
                    ' One Button1_Click per missing row. Example: 4 rows, k = 3, u = 3 gives m = 4
                    ' and 5, two calls, so rows 3 to 5 exist.
                    For m = DataGridView1.Rows.Count To k + u - 1
                        Button1_Click(sender, e)
                    Next

                    ' The column count is clipped to the columns from h to the last one.
                    Copymatrix(RealString, k, h, u, Math.Min(c, DataGridView1.Columns.Count - h))
                    DataGridView1.Select()
                    RaiseEvent Cell_Menupaste()
                Else
                    DataGridView1.Select()
                    RaiseEvent Cell_Menupaste()
                End If
            Else
                Copymatrix(RealString, k, h, u, Math.Min(c, DataGridView1.Columns.Count - h))
                RaiseEvent Cell_Menupaste()
            End If
        ElseIf k + u > DataGridView1.Rows.Count - 1 Then
            Dim msgresult As Integer
            msgresult = MsgBox("粘贴的内容超出现有行数,是否自动增加行数", MsgBoxStyle.DefaultButton1 + MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "询问")
            If msgresult = MsgBoxResult.Yes Then
                For m = DataGridView1.Rows.Count - 1 To k + u - 1
                    Button1_Click(sender, e)
                Next

                Copymatrix(RealString, k, h, u, Math.Min(c, DataGridView1.Columns.Count - h))
                DataGridView1.Select()
                RaiseEvent Cell_Menupaste()
            End If
        Else
            Copymatrix(RealString, k, h, u, Math.Min(c, DataGridView1.Columns.Count - h))
            DataGridView1.Select()
            RaiseEvent Cell_Menupaste()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected rows, from MinROW to MaxROW, from the bound table, mapping grid rows to
    ''' table rows through Select(m_RowFilter, m_Sort).
    ''' </summary>
    Private Sub MenuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDelete.Click
        On Error Resume Next
        Dim MinCol As Integer, MinROW As Integer, MaxCol As Integer, MaxROW As Integer
        GetSelectIndex(MinCol, MinROW, MaxCol, MaxROW)
        Dim tempRows() As DataRow = M_SourceTable.Select(m_RowFilter, m_Sort)
        For m As Integer = MinROW To MaxROW

            ' Unlike Button2_Click, the table's own rows are logged; Delete marks a stored row
            ' Deleted, and its values stay readable through DataRowVersion.Original.
            DeletedRowList.Add(tempRows(DataGridView1.Rows(m).Index))
        Next

        Dim i As Integer

        ' Removes rows from the bottom up so the indexes still to be removed stay valid. The rows
        ' are deleted from the table, since Mono's grid only drops its own row.
        For i = MaxROW To MinROW Step -1

            tempRows(i).Delete()
        Next i
        Changerows()
    End Sub
    ''' <summary>
    ''' Copy runs before the delete because the delete changes which rows the selection covers.
    ''' </summary>
    Private Sub Menucut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menucut.Click
        Menucopy_Click(sender, e)
        MenuDelete_Click(sender, e)
    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)

    End Sub
    ''' <summary>
    ''' The Delete key removes the current grid row when the grid has more than one row, then
    ''' renumbers.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        If e.KeyCode = Keys.Delete And DataGridView1.Rows.Count > 1 Then
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
            Changerows()
        End If

    End Sub
    ''' <summary>
    ''' Renumbers the first visible column in display order when AutoIncrement or AutoIncrementID is
    ''' on, then raises Table_Changed in every case.
    ''' </summary>
    Private Sub Changerows()
        On Error Resume Next
        Dim colindex As Integer
        Dim TempValue As Integer
        If M_AutoIncrement Or M_AutoIncrementID Then
            ' The GoTo leaves both loops at the first visible column found; when none is found
            ' colindex stays 0.
            For i As Integer = 0 To DataGridView1.ColumnCount
                For j As Integer = 0 To DataGridView1.ColumnCount - 1
                    If DataGridView1.Columns(j).Visible And DataGridView1.Columns(j).DisplayIndex = i Then
                        colindex = j
                        GoTo 100
                    End If
                Next
            Next
100:
            If M_AutoIncrement Then
                For i As Integer = 1 To DataGridView1.RowCount
                    DataGridView1.Rows(i - 1).Cells(colindex).Value = i
                Next
            Else

                ' Looks for the smallest i from 1 to RowCount missing from the column and writes
                ' it into the last grid row. Example: values 1, 2, 4 and an empty last row give 3;
                ' if 1 to RowCount are all present, TempValue stays 0.
                For i As Integer = 1 To DataGridView1.RowCount
                    For j As Integer = 1 To DataGridView1.RowCount

                        If Not (DataGridView1.Rows(j - 1).Cells(colindex).Value Is DBNull.Value) Then
                            ' Empty cells are skipped, since comparing DBNull with a number would
                            ' raise.
                            If DataGridView1.Rows(j - 1).Cells(colindex).Value = i Then GoTo 200
                        End If
                    Next j
                    TempValue = i
                    Exit For
200:
                Next i
                DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(colindex).Value = TempValue
            End If
        End If

        RaiseEvent Table_Changed()
    End Sub
    ''' <summary>
    ''' Writes a pasted block into M_SourceTable, starting at grid row row0 and TITLES row col0.
    ''' matrix is 1-based and holds n rows by m columns. Grid row r is row r of M_SourceTable.Select
    ''' with m_RowFilter and m_Sort, as in Button2_Click.
    ''' </summary>
    Private Sub Copymatrix(ByVal matrix(,) As String, ByVal row0 As Integer, ByVal col0 As Integer, ByVal n As Integer, ByVal m As Integer)
        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        Dim RowIndex As Integer
        Dim ColIndex As Integer

        Dim dt2 As DataTable
        Dim ViewRows() As DataRow
        Dim FieldName As String
        dt2 = M_SourceTable
        ViewRows = dt2.Select(m_RowFilter, m_Sort)
        For i = 1 To n
            ' ElementAtOrDefault gives Nothing past the last row, IndexOf then gives -1, and the
            ' writes to Rows(-1) fail and are skipped, so rows past the end are not written.
            RowIndex = dt2.Rows.IndexOf(ViewRows.ElementAtOrDefault(row0 + i - 1))
            For j = 1 To m
                ColIndex = col0 + j - 1
                FieldName = TITLES(ColIndex, 1)
                If ColIndex >= DataGridView1.Columns.Count Then
                    Exit For
                End If
                If TITLES(ColIndex, 3) = "" Then
                    ' An empty field is written as 0 in a plain column.
                    dt2.Rows(RowIndex).Item(FieldName) = IIf(matrix(i, j) <> "", matrix(i, j), 0)
                Else
                    Dim tdt As DataTable
                    tdt = Database.Tables(TITLES(ColIndex, 3))
                    Dim ms() As DataRow
                    ' The text is matched against the shown column with single quotes doubled, so
                    ' "it's" becomes 'it''s'; the key of the first match is stored, and with no
                    ' match the cell is left unchanged.
                    ms = tdt.Select(TITLES(ColIndex, 5) & "=" & "'" & Replace(matrix(i, j), "'", "''") & "'")
                    If ms.Length Then

                        dt2.Rows(RowIndex).Item(FieldName) = ms(0)(TITLES(ColIndex, 4))
                    End If
                End If

            Next
        Next
        Changerows()
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        RaiseEvent Cell_Clicked(sender)
    End Sub

    Private Sub DataGridView1_CellErrorTextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellErrorTextChanged

    End Sub

    Private Sub DataGridView1_CellErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellErrorTextNeededEventArgs) Handles DataGridView1.CellErrorTextNeeded

    End Sub

    ''' <summary>
    ''' Having a DataError handler at all stops the grid from showing its default error dialog for
    ''' values it cannot convert.
    ''' </summary>
    Private Sub DataGridView1_DataError1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError

    End Sub

    ''' <summary>
    ''' A lookup cell holds the key; it shows the lookup table's shown column for that key.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Only combo columns, which the Table setter makes for lookup columns, are formatted here;
        ' for them the stored key is shown as the lookup text.
        Dim Combo = TryCast(DataGridView1.Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
        If Combo Is Nothing OrElse IsDBNull(e.Value) OrElse e.Value Is Nothing Then Return
        ' FormattingApplied is True only when a lookup row matched; otherwise the grid formats the
        ' value itself.
        e.FormattingApplied = LookUp(Combo.DataSource, Combo.ValueMember, Combo.DisplayMember, e.Value)
    End Sub

    ''' <summary>
    ''' Replaces Value by the ToMember of the lookup row whose FromMember matches it, and returns
    ''' whether one does.
    ''' </summary>
    Private Shared Function LookUp(ByVal View As DataView, ByVal FromMember As String, ByVal ToMember As String, ByRef Value As Object) As Boolean
        For Each item As DataRowView In View
            If CStr(item(FromMember)) = CStr(Value) Then
                Value = item(ToMember)
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The cell of a lookup column: the shown text that its combo box commits is stored as the key
    ''' for that text (Mono's combo-box cell would store the text itself).
    ''' </summary>
    Private Class LookUpCell
        Inherits DataGridViewComboBoxCell
        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
            ' The reverse of the formatting lookup: shown text is matched against DisplayMember
            ' and the ValueMember of the first match is returned; with no match the base cell
            ' parses the text.
            If LookUp(DataSource, DisplayMember, ValueMember, formattedValue) Then Return formattedValue
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End Function
    End Class

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        RaiseEvent Cell_Clicked(sender)
    End Sub
    Public Function GetCurrentRowValue(ByVal ColName As String) As Object
        ' Indexed by column Name, which the Table setter sets to the bound table's column name.
        Return DataGridView1.CurrentRow.Cells(ColName).Value
    End Function
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        RaiseEvent Cell_Changed()
        RaiseEvent Table_Changed()
    End Sub

    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        RaiseEvent Table_RowsAdded()
    End Sub

    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        RaiseEvent Table_RowsRemoved()
    End Sub
    ''' <summary>
    ''' Returns the rows added, changed and deleted through the control since the Table setter last
    ''' ran. ChangeFromRows get copies holding the values before the edits and ChangeToRows the
    ''' table's own rows with the edited values.
    ''' </summary>
    Public Sub GetChanged(ByRef AddRows() As DataRow, ByRef ChangeFromRows() As DataRow, ByRef ChangeToRows() As DataRow, ByRef DeleteRows() As DataRow)
        On Error Resume Next
        Dim rowcoll As List(Of DataRow)
        AddRows = AddedRowList.ToArray
        DeleteRows = DeletedRowList.ToArray
        For Each dr As DataRow In AddRows
            ' Accepting the added rows makes them Unchanged, so the scan below does not report
            ' them as Modified; the list is not cleared, so a later call returns them again.
            dr.AcceptChanges()
        Next
        rowcoll = New List(Of DataRow)
        For Each dr As DataRow In M_SourceTable.Rows
            If dr.RowState = DataRowState.Modified Then
                rowcoll.Add(dr)
            End If
        Next

        If rowcoll.Count = 0 Then
            ' ReDim to -1 gives empty arrays, not Nothing.
            ReDim ChangeFromRows(-1)
            ReDim ChangeToRows(-1)
        Else
            Dim FromDataTable As New DataTable
            Dim ToDataTable As New DataTable
            Dim n As Integer = M_SourceTable.Columns.Count
            ' The copy tables get the same column names and types, so ImportRow can place each
            ' row's values in them.
            For Each dc As DataColumn In M_SourceTable.Columns
                FromDataTable.Columns.Add(New DataColumn(dc.ColumnName, dc.DataType))
                ToDataTable.Columns.Add(New DataColumn(dc.ColumnName, dc.DataType))
            Next

            ' For each row, the current values are saved, RejectChanges brings back the original
            ' values, a copy of those is imported into ToDataTable, and the saved values are
            ' written back, leaving the row Modified with its original values kept.
            For Each r As DataRow In rowcoll
                Dim tempStrArr = r.ItemArray
                FromDataTable.ImportRow(r)
                Dim newR As DataRow = FromDataTable.Rows(FromDataTable.Rows.Count - 1)
                r.RejectChanges()
                ToDataTable.ImportRow(r)
                Dim i As Integer
                For i = 0 To n - 1
                    r.Item(i) = tempStrArr(i)
                Next
            Next
            ChangeFromRows = ToDataTable.Select
            ChangeToRows = rowcoll.ToArray
        End If

    End Sub
    Public Sub Fresh()
        ' Only repaints the grid; the binding and TITLES are left as they are.
        DataGridView1.Refresh()
    End Sub

End Class
