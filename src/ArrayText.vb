' Shows a grid of label and text box pairs built from one comma-separated list of name=value
' entries, and reports edits as a single event that carries the pair's zero-based position. The
' nested TextLabel class owns one Label and one TextBox, forwards the box's TextChanged with its
' stored index, and exposes sizes, positions, fonts and colours as properties. Setting TextList
' disposes the old pairs, creates new ones through SetNewText, reapplies the shared sizes and
' fills in labels and texts. ResizeTextLabel repositions every pair whenever the column count,
' spacing or a shared size changes. The ISOk flag keeps TextBoxChanged silent until a TextList
' rebuild has finished.
Option Compare Text

Public Class ArrayText
#Region " EVENT AREA "
    ''' <summary>
    ''' Raised with the zero-based slot of the pair whose text box changed, which is also the index
    ''' TextValue accepts.
    ''' </summary>
    Public Event TextBoxChanged(ByVal Index As Integer)
    ''' <summary>
    ''' False until a TextList assignment completes, and reset to False at the start of each one, so
    ''' text set while pairs are rebuilt, and any edit before the first TextList assignment, is not
    ''' reported.
    ''' </summary>
    Private ISOk As Boolean
#End Region

#Region " 数据结构 "
    ''' <summary>
    ''' One label and text box pair; the controls are created here but only appear once the owner
    ''' adds GetLabel and GetText to its Controls.
    ''' </summary>
    Public Class TextLabel
        Public Event TextChanged(ByVal Index As Integer)
        Public Event LabelChanged(ByVal Index As Integer)
        Private M_TEXT As New TextBox
        Private M_Label As New Label
        ''' <summary>
        ''' Slot of this pair in the owner's array, set by SetIndex and sent with TextChanged; it
        ''' stays 0 until SetIndex is called.
        ''' </summary>
        Private M_INDEX As Integer

        ''' <summary>
        ''' Starts both controls at 60 by 20; the owner reads these as its initial shared sizes.
        ''' </summary>
        Public Sub New()
            AddHandler M_TEXT.TextChanged, AddressOf TextChange
            M_Label.Visible = True
            M_TEXT.Visible = True
            M_TEXT.Width = 60
            M_Label.Width = 60
            M_TEXT.Height = 20
            M_Label.Height = 20
        End Sub

#Region " 属性入口 "
        Private ReadOnly Property Index() As Integer
            Get
                Index = M_INDEX
            End Get
        End Property
        Public Property TextWidth() As Integer
            Get
                TextWidth = M_TEXT.Width
            End Get
            Set(ByVal Value As Integer)
                M_TEXT.Width = Value
            End Set
        End Property
        Public Property TextHeight() As Integer
            Get
                TextHeight = M_TEXT.Height
            End Get
            Set(ByVal Value As Integer)
                M_TEXT.Height = Value
            End Set
        End Property
        Public Property TextTop() As Integer
            Get
                TextTop = M_TEXT.Top
            End Get
            Set(ByVal Value As Integer)
                M_TEXT.Top = Value
            End Set
        End Property
        Public Property TextLeft() As Integer
            Get
                TextLeft = M_TEXT.Left
            End Get
            Set(ByVal Value As Integer)
                M_TEXT.Left = Value
            End Set
        End Property
        Public Property LabelWidth() As Integer
            Get
                LabelWidth = M_Label.Width
            End Get
            Set(ByVal Value As Integer)
                M_Label.Width = Value
            End Set
        End Property
        Public Property LabelHeight() As Integer
            Get
                LabelHeight = M_Label.Height
            End Get
            Set(ByVal Value As Integer)
                M_Label.Height = Value
            End Set
        End Property
        Public Property LabelTop() As Integer
            Get
                LabelTop = M_Label.Top
            End Get
            Set(ByVal Value As Integer)
                M_Label.Top = Value
            End Set
        End Property
        Public Property LabelLeft() As Integer
            Get
                LabelLeft = M_Label.Left
            End Get
            Set(ByVal Value As Integer)
                M_Label.Left = Value
            End Set
        End Property
        Public Property LabelFont() As System.Drawing.Font
            Get
                LabelFont = M_Label.Font
            End Get
            Set(ByVal Value As System.Drawing.Font)
                M_Label.Font = Value
            End Set
        End Property
        Public Property TextFont() As System.Drawing.Font
            Get
                TextFont = M_TEXT.Font
            End Get
            Set(ByVal Value As System.Drawing.Font)
                M_TEXT.Font = Value
            End Set
        End Property
        Public Property TextForeColor() As System.Drawing.Color
            Get
                TextForeColor = M_TEXT.ForeColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                M_TEXT.ForeColor = Value
            End Set
        End Property
        Public Property TextBackColor() As System.Drawing.Color
            Get
                TextBackColor = M_TEXT.BackColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                M_TEXT.BackColor = Value
            End Set
        End Property
        Public Property TextBoxVisible() As Boolean
            Get
                TextBoxVisible = M_TEXT.Visible
            End Get
            Set(value As Boolean)
                M_TEXT.Visible = value
            End Set
        End Property
        Public Property LabelVisible() As Boolean
            Get
                LabelVisible = M_Label.Visible
            End Get
            Set(value As Boolean)
                M_Label.Visible = value
            End Set
        End Property
        Public Property Text() As String
            Get
                Return M_TEXT.Text
            End Get
            Set(ByVal value As String)
                M_TEXT.Text = value
            End Set
        End Property
        Public Property Label() As String
            Get
                Return M_Label.Text
            End Get
            Set(ByVal value As String)
                M_Label.Text = value
            End Set
        End Property
        Public Property LabelEnabled() As Boolean
            Get
                LabelEnabled = M_Label.Enabled
            End Get
            Set(value As Boolean)
                M_Label.Enabled = value
            End Set
        End Property
        Public Property TextEnabled() As Boolean
            Get
                TextEnabled = M_TEXT.Enabled
            End Get
            Set(value As Boolean)
                M_TEXT.Enabled = value
            End Set
        End Property
#End Region

#Region " 事件入口区 "
        ''' <summary>
        ''' Turns the text box's own TextChanged into this pair's TextChanged with its stored index,
        ''' so the owner's single handler can tell pairs apart.
        ''' </summary>
        Private Sub TextChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
            RaiseEvent TextChanged(Index)
        End Sub

        Private Sub LabelChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
            RaiseEvent LabelChanged(Index)
        End Sub

#End Region

#Region " 函数入口区 "
        Public Sub SetIndex(ByVal Index)
            M_INDEX = Index
        End Sub
        Public Function GetText() As System.Windows.Forms.TextBox
            Return M_TEXT
        End Function
        Public Function GetLabel() As System.Windows.Forms.Label
            Return M_Label
        End Function
#End Region
    End Class
#End Region

#Region " 私有变量 "
    ''' <summary>
    ''' Number of pairs currently in LabelTextArray; loops over the array run from 0 to m_nbox - 1.
    ''' </summary>
    Private m_nbox As Integer
    ''' <summary>
    ''' Zero-based, one pair per TextList entry; slot i holds the pair whose index is i.
    ''' </summary>
    Public LabelTextArray() As TextLabel
    ''' <summary>
    ''' Shared sizes, reapplied to every pair on rebuild; the widths also set the column pitch in
    ''' multi-column layout.
    ''' </summary>
    Private m_TextWidth As Integer
    Private m_TextHeight As Integer
    Private m_LabelWidth As Integer
    Private m_LabelHeight As Integer
    Private m_Spacing As Integer
    Private m_TextLIST As String
    Private m_NCol As Integer
#End Region

#Region " 值属性入口 "
    ''' <summary>
    ''' Columns in the grid; 1 stacks the pairs in one column, and a larger value fills rows left to
    ''' right.
    ''' </summary>
    Public Property NCol() As Integer
        Get
            NCol = m_NCol
        End Get
        Set(ByVal Value As Integer)
            m_NCol = Value
            Call ResizeTextLabel()
        End Set
    End Property

    Public Property Spacing() As Integer
        Get
            Spacing = m_Spacing
        End Get
        Set(ByVal Value As Integer)
            m_Spacing = Value
            Call ResizeTextLabel()
        End Set
    End Property

    ''' <summary>
    ''' Stores the width, pushes it to every existing pair, then lays out again because the column
    ''' pitch depends on it.
    ''' </summary>
    Public Property AllTextWidth() As Integer
        Get
            AllTextWidth = m_TextWidth
        End Get
        Set(ByVal Value As Integer)
            Dim i As Integer
            m_TextWidth = Value
            For i = 1 To m_nbox
                LabelTextArray(i - 1).TextWidth = Value
            Next
            Call ResizeTextLabel()
        End Set
    End Property
    Public Property AllTextHeight() As Integer
        Get
            AllTextHeight = m_TextHeight
        End Get
        Set(ByVal Value As Integer)
            Dim i As Integer
            m_TextHeight = Value
            For i = 1 To m_nbox
                LabelTextArray(i - 1).TextHeight = Value
            Next
            Call ResizeTextLabel()
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as AllTextWidth; pairs made later by TextList receive the stored value when it
    ''' is reapplied after SetNewText.
    ''' </summary>
    Public Property AllLabelWidth() As Integer
        Get
            AllLabelWidth = m_LabelWidth
        End Get
        Set(ByVal Value As Integer)
            Dim i As Integer
            m_LabelWidth = Value
            For i = 1 To m_nbox
                LabelTextArray(i - 1).LabelWidth = Value
            Next
            Call ResizeTextLabel()
        End Set
    End Property
    Public Property AllLabelHeight() As Integer
        Get
            AllLabelHeight = m_LabelHeight
        End Get
        Set(ByVal Value As Integer)
            Dim i As Integer
            m_LabelHeight = Value
            For i = 1 To m_nbox
                LabelTextArray(i - 1).LabelHeight = Value
            Next
            Call ResizeTextLabel()
        End Set
    End Property
    Public ReadOnly Property NBox() As Integer
        Get
            NBox = m_nbox
        End Get
    End Property

    ''' <summary>
    ''' Creates pairs for 1-based positions Index1 to Index2 in zero-based slots Index1-1 to
    ''' Index2-1, so the array must already be that large; each pair gets placeholder captions, is
    ''' added to Controls, gets its slot as index and is hooked to EventChange.
    ''' </summary>
    Private Sub SetNewText(ByVal Index1 As Integer, ByVal Index2 As Integer)
        Dim i As Integer
        For i = Index1 - 1 To Index2 - 1
            LabelTextArray(i) = New TextLabel
            ' & binds looser than +, so slot 0 is captioned Label1 and TEXT1.
            LabelTextArray(i).Label = "Label" & i + 1
            LabelTextArray(i).Text = "TEXT" & i + 1
            Me.Controls.Add(LabelTextArray(i).GetLabel)
            Me.Controls.Add(LabelTextArray(i).GetText)
            LabelTextArray(i).SetIndex(i)
            AddHandler LabelTextArray(i).TextChanged, AddressOf EventChange
        Next
        Call ResizeTextLabel()
    End Sub

    ''' <summary>
    ''' Expects entries such as name=value separated by commas; the string is kept as given and the
    ''' getter returns it unchanged.
    ''' </summary>
    Public Property TextList() As String
        Get
            TextList = m_TextLIST
        End Get
        Set(ByVal Value As String)
            On Error Resume Next
            ' Silences EventChange while the texts below are assigned.
            ISOk = False
            m_TextLIST = Value
            Dim i As Integer
            Dim TEXTARRAY() As String
            TEXTARRAY = Value.Split(",")
            ' "a=1,b=2" splits into 2 entries and gives 2 pairs; Split returns at least one
            ' element, and Max keeps at least one slot.
            m_nbox = Math.Max(TEXTARRAY.Length, 1)

            ' Unhooks and disposes every old pair before the array is replaced, so no stale pair
            ' can raise TextBoxChanged.
            For i = 0 To LabelTextArray.Length - 1
                RemoveHandler LabelTextArray(i).TextChanged, AddressOf EventChange
                LabelTextArray(i).GetText.Dispose()
                LabelTextArray(i).GetLabel.Dispose()
            Next
            Me.Controls.Clear()
            ReDim LabelTextArray(m_nbox - 1)

            ' New pairs come with 60 by 20 defaults, so the loop below reapplies the stored shared
            ' sizes before the second layout.
            SetNewText(1, m_nbox)
            For i = 0 To m_nbox - 1
                LabelTextArray(i).TextWidth = m_TextWidth
                LabelTextArray(i).TextHeight = m_TextHeight
                LabelTextArray(i).LabelWidth = m_LabelWidth
                LabelTextArray(i).LabelHeight = m_LabelHeight
            Next
            Call ResizeTextLabel()

            ' Each entry splits on =, so "a=b=c" gives label a and text b and drops the rest;
            ' under On Error Resume Next, an entry without = takes the whole entry as its label
            ' and keeps its TEXTn placeholder, because reading vararray(1) fails and is skipped.
            For i = 1 To TEXTARRAY.Length
                Dim vararray() As String
                vararray = Split(TEXTARRAY(i - 1), "=")
                LabelTextArray(i - 1).Label = vararray(0)
                LabelTextArray(i - 1).Text = vararray(1)
            Next

            ' Show the items in the list
            For i = 0 To TEXTARRAY.Length - 1
                LabelTextArray(i).TextBoxVisible = True
                LabelTextArray(i).LabelVisible = True
            Next
            ' Hide the rest
            For i = TEXTARRAY.Length To m_nbox - 1
                LabelTextArray(i).TextBoxVisible = False
                LabelTextArray(i).LabelVisible = False
            Next
            ' From here on, edits in any pair reach TextBoxChanged.
            ISOk = True
        End Set
    End Property

    ''' <summary>
    ''' Default indexed property, so ctl(i) reads or writes the text of zero-based slot i, with no
    ''' range check.
    ''' </summary>
    Default Public Property TextValue(ByVal Index As Integer) As String
        Get
            TextValue = LabelTextArray(Index).Text
        End Get
        Set(ByVal Value As String)
            LabelTextArray(Index).Text = Value
        End Set

    End Property
#End Region

#Region " Module 初始化 "
    Public Sub New()
        On Error Resume Next
        InitializeComponent()
        ' One slot is made first so SetNewText can fill it; m_nbox is still 0 inside that call, so
        ' its layout step moves nothing.
        ReDim LabelTextArray(0)
        Call SetNewText(1, 1)
        m_nbox = 1
        m_Spacing = 2
        m_NCol = 1
        ' Takes the 60 by 20 defaults of the first pair as the shared sizes that later TextList
        ' rebuilds reapply.
        m_TextWidth = LabelTextArray(0).TextWidth
        m_TextHeight = LabelTextArray(0).TextHeight
        m_LabelWidth = LabelTextArray(0).LabelWidth
        m_LabelHeight = LabelTextArray(0).LabelHeight
        ' Lays out the first pair now that m_nbox, Spacing and NCol hold their starting values.
        Call ResizeTextLabel()
    End Sub
#End Region

#Region " set any module's location "
    ''' <summary>
    ''' Positions every pair from the shared sizes and Spacing; the row pitch is the pair's
    ''' TextHeight plus Spacing, and each label sits 2 pixels below the top of its text box.
    ''' </summary>
    Private Sub ResizeTextLabel()
        Dim i As Integer, j As Integer, k As Integer
        ' Because there is only one column, we do not align the modules but arrange them BY ROW
        Select Case NCol
            Case 1
                For i = 0 To m_nbox - 1
                    ' With TextHeight 20 and Spacing 2, pair 2 gets LabelTop 47 and TextTop 45,
                    ' with the label at left 1 and the text at LabelWidth plus 2, which is 62.
                    LabelTextArray(i).LabelTop = 3 + i * (LabelTextArray(i).TextHeight + m_Spacing)
                    LabelTextArray(i).LabelLeft = 1
                    LabelTextArray(i).TextTop = 1 + i * (LabelTextArray(i).TextHeight + m_Spacing)
                    LabelTextArray(i).TextLeft = 2 + LabelTextArray(i).LabelWidth
                Next

            Case Else
                ' Arrange the modules BY COLUMN but align them
                For i = 0 To m_nbox - 1
                    ' Row of pair i: i divided by NCol, rounded down.
                    k = Int(i / NCol)
                    For j = 1 To NCol
                        ' Matches only j = (i+1) Mod NCol, or every j when the remainder is 0,
                        ' where the last pass with j = NCol wins; either way the pair lands in
                        ' column i Mod NCol. With NCol 3 and the 60 defaults, pair 4 is in row 1,
                        ' column 1, with LabelLeft 1 + 125 = 126 and TextLeft 187.
                        If (i + 1) Mod NCol = j Or (i + 1) Mod NCol = 0 Then
                            LabelTextArray(i).LabelTop = 3 + k * (LabelTextArray(i).TextHeight + m_Spacing)
                            LabelTextArray(i).LabelLeft = 1 + (AllTextWidth + AllLabelWidth + 5) * (j - 1)
                            LabelTextArray(i).TextTop = 1 + k * (LabelTextArray(i).TextHeight + m_Spacing)
                            LabelTextArray(i).TextLeft = 2 + LabelTextArray(i).LabelWidth + (AllTextWidth + AllLabelWidth + 5) * (j - 1)
                        End If
                    Next
                Next

        End Select
    End Sub
#End Region

#Region " Index in array "
    ''' <summary>
    ''' Handler for every pair's TextChanged; it forwards the index only once ISOk is set.
    ''' </summary>
    Public Sub EventChange(ByVal Index As Integer)
        If ISOk Then
            RaiseEvent TextBoxChanged(Index)
        End If
    End Sub
#End Region
End Class
