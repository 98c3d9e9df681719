' Working replacement (kind A) for Microsoft.VisualBasic.PowerPacks: a ShapeContainer control that paints the visible
' LineShapes it holds; changing a line repaints its container.
Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String = ""
        Public Property Parent As ShapeContainer
        Friend MustOverride Sub Draw(g As Graphics)
        Protected Sub Repaint()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub
    End Class

    Public Class LineShape
        Inherits Shape
        Private mX1, mY1, mX2, mY2 As Integer
        Private mColor As Color = SystemColors.WindowText
        Private mVisible As Boolean = True
        Public Property X1 As Integer
            Get
                Return mX1
            End Get
            Set(value As Integer)
                mX1 = value : Repaint()
            End Set
        End Property
        Public Property Y1 As Integer
            Get
                Return mY1
            End Get
            Set(value As Integer)
                mY1 = value : Repaint()
            End Set
        End Property
        Public Property X2 As Integer
            Get
                Return mX2
            End Get
            Set(value As Integer)
                mX2 = value : Repaint()
            End Set
        End Property
        Public Property Y2 As Integer
            Get
                Return mY2
            End Get
            Set(value As Integer)
                mY2 = value : Repaint()
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return mColor
            End Get
            Set(value As Color)
                mColor = value : Repaint()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value : Repaint()
            End Set
        End Property
        ''' <summary>Repaints the container now when performLayout is True.</summary>
        Public Sub ResumePaint(performLayout As Boolean)
            If performLayout AndAlso Parent IsNot Nothing Then Parent.Refresh()
        End Sub
        Friend Overrides Sub Draw(g As Graphics)
            If Not mVisible Then Return
            Using p As New Pen(mColor)
                g.DrawLine(p, mX1, mY1, mX2, mY2)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
        Private ReadOnly mOwner As ShapeContainer
        Friend Sub New(owner As ShapeContainer)
            mOwner = owner
        End Sub
        Public Shadows Sub Add(s As Shape)
            s.Parent = mOwner
            MyBase.Add(s)
            mOwner.Invalidate()
        End Sub
        Public Shadows Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub
    End Class

    ''' <summary>A transparent control that paints its shapes over its parent.</summary>
    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As ShapeCollection
        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            BackColor = Color.Transparent
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
