' A user control that lists the rows of a bound DataTable in a details ListView. The list has a
' blank first row, then one row per table row whose id is not zero, each showing that row's
' "name". Setting PropertyTable rebuilds the list through Refresh. Clicks and selection changes
' find the selected row's ID by name and store it in m_PropertyID, which PropertyID exposes and
' which the double-click and delete handlers pass out through events. Creating and deleting are
' left to whoever handles CreateNewList and DeleteAList. Option Compare Text makes this file's
' string comparisons case-insensitive.
Option Compare Text

Public Class SeletePanel
    Public ReadOnly Property PropertyTableName() As String
        Get
            ' Returns an empty string when no table is set, so callers need not check
            ' PropertyTable for Nothing.
            If IsNothing(PropertyTable) Then
                Return ""
            Else
                Return PropertyTable.TableName
            End If
        End Get

    End Property

    Public Property Images() As ImageList
        Set(ByVal value As ImageList)
            On Error Resume Next
            ' Both image lists get the same value, so the getter reads it back from the state list
            ' only.
            ListView1.StateImageList = value
            ListView1.SmallImageList = value
        End Set
        Get
            Return ListView1.StateImageList
        End Get
    End Property


    Public Class TableList
        Public Table As DataTable
        Public TableColumn As String
    End Class
    Private m_ShowDifferentImage As Boolean = False
    Public Property ShowDifferentImage() As Boolean
        Get
            Return m_ShowDifferentImage
        End Get
        Set(ByVal value As Boolean)
            m_ShowDifferentImage = value
        End Set
    End Property




    Public Property SelectedString() As String
        Get
            Return Sel.Text
        End Get
        Set(ByVal value As String)
            Sel.Text = value
        End Set
    End Property

    Private M_PropertyTable As DataTable
    Private M_SelectedColumName As String
    Public Property SelectedColumName() As String
        Get
            Return M_SelectedColumName
        End Get
        Set(ByVal value As String)
            M_SelectedColumName = value
        End Set
    End Property
    Public Property PropertyTable() As DataTable
        Get
            Return M_PropertyTable
        End Get
        Set(ByVal value As DataTable)
            M_PropertyTable = value
            Refresh()
        End Set
    End Property
    Private m_ImageKey As String = ""
    Public Property ImageKey() As String
        Get
            Return m_ImageKey
        End Get
        Set(ByVal value As String)
            m_ImageKey = value
        End Set
    End Property

    Public Event SelectDoubleClicked(ByVal Id As Integer)
    Public Event CreateNewList()
    Public Event DeleteAList(ByVal Id As Integer)

    Private M_SelectedTableName As String
    Public Property SelectedTableName() As String
        Get
            Return M_SelectedTableName
        End Get
        Set(ByVal value As String)
            M_SelectedTableName = value
        End Set
    End Property
    Private M_SubListTableName() As String



    Public Overrides Sub Refresh()
        On Error Resume Next
        ' In VB, Nothing compares equal to an empty string, so Refresh stops both when no table is
        ' set and when the table's TableName is empty.
        If PropertyTableName = Nothing Then Exit Sub
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.CheckBoxes = False
        ListView1.FullRowSelect = True
        ListView1.GridLines = False
        ListView1.Columns.Clear()
        ListView1.Columns.Add("类型", 55, HorizontalAlignment.Left)
        ListView1.Columns.Add("", 80, HorizontalAlignment.Center)
        ListView1.Columns.Add("类型名称", 140, HorizontalAlignment.Left)
        ' Moves the icon column to the second display position, so the arrow column set by
        ' GetSelectID shows first.
        ListView1.Columns(0).DisplayIndex = 1
        Dim dr As DataRow
        Dim j As Integer = 0
        ' Row 0 is a blank placeholder that GetSelectID maps to ID 0. Because of it, j counts the
        ' items added, and Items(j) always addresses the row just added.
        ListView1.Items.Add("", 0)
        ListView1.Items(j).SubItems.Add("")
        ListView1.Items(j).SubItems.Add("")
        ' Rows with id 0 are skipped because the placeholder already stands for ID 0.
        For Each dr In PropertyTable.Select("id<>" & 0)
            j = j + 1
            If m_ShowDifferentImage = False Then
                ListView1.Items.Add("", 1)
            Else
                ' With ShowDifferentImage on, the image is picked by key from the column named by
                ' ImageKey rather than by index 1.
                ListView1.Items.Add("", dr(m_ImageKey).ToString)
            End If
            ListView1.Items(j).SubItems.Add("")
            ListView1.Items(j).SubItems.Add(dr.Item("name"))
        Next dr
        ' Selects the last row. If the table has no rows with a nonzero id, that row is the
        ' placeholder.
        ListView1.Items(ListView1.Items.Count - 1).Selected = True
        Me.ListView1.Refresh()
    End Sub

    Private m_PropertyID As Integer
    Private Sub ListView1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        On Error Resume Next
        GetSelectID(m_PropertyID)
    End Sub

    Private Sub ListView1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        GetSelectID(m_PropertyID)
        RaiseEvent SelectDoubleClicked(m_PropertyID)
    End Sub

    ''' <summary>
    ''' Clears the arrow marker on every row, then marks the selected row with "-&gt;". It then
    ''' finds the table row whose NAME equals the row's displayed text and takes its ID. Apostrophes
    ''' are doubled for the filter expression, so O'Neil becomes 'O''Neil'. If two rows share a
    ''' name, the first match wins. Expects an item to be selected.
    ''' </summary>
    Private Sub GetSelectID(ByRef Id As Integer)
        Id = 0
        For i As Integer = 0 To ListView1.Items.Count - 1
            ListView1.Items(i).SubItems(1).Text = ""
        Next
        ListView1.SelectedItems(0).SubItems(1).Text = "->"
        If ListView1.SelectedItems(0).Index <> 0 Then
            Id = PropertyTable.Select("NAME='" & ListView1.SelectedItems(0).SubItems(2).Text.Replace("'", "''") & "'")(0).Item("ID")
        End If
    End Sub

    Private Sub Tool_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_DELETE.Click
        On Error Resume Next
        ' ID 0 means the placeholder row is selected, so no delete event is raised.
        If PropertyID = 0 Then Exit Sub
        ' Pending table changes are committed before the handler receives the ID.
        PropertyTable.AcceptChanges()
        RaiseEvent DeleteAList(PropertyID)

    End Sub

    Private Sub Tool_NEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_NEW.Click
        RaiseEvent CreateNewList()
    End Sub


    Public ReadOnly Property PropertyID() As Integer
        Get
            Return m_PropertyID
        End Get
    End Property
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        GetSelectID(m_PropertyID)
    End Sub
    Public Property ShowSelectedBox() As Boolean
        Get
            Return m_ShowSelectedBox
        End Get

        Set(ByVal value As Boolean)
            On Error Resume Next
            m_ShowSelectedBox = value
            If m_ShowSelectedBox = False Then
                Me.GroupBox1.Visible = False
                ' When hidden, the group box collapses and the list stretches to the control's
                ' bottom, leaving a 15-pixel margin. When shown, the box is 145 pixels high and
                ' the list ends 15 pixels above its top.
                Me.GroupBox1.Height = 0
                ListView1.Height = Me.Height - ListView1.Top - 15
            Else
                Me.GroupBox1.Visible = True
                Me.GroupBox1.Height = 145
                ListView1.Height = GroupBox1.Top - ListView1.Top - 15
            End If

        End Set
    End Property
    Private m_ShowSelectedBox As Boolean = True
    Sub New()


        ' 此调用是设计器所必需的。
        InitializeComponent()

    End Sub
End Class
