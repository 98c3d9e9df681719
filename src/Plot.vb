' Draws world-coordinate graphics onto an off-screen bitmap and copies it to a control's drawing
' surface when asked. A Scale call sets how world units map to pixels. DrawLine, DrawText,
' DrawSiScale and PlotDynamicLine then convert their points through Tran_Coordinate_To_Pix. Static
' drawing goes into the bitmap and appears only when Fresh or AutoReDraw copies it to the surface.
' Dynamic lines are LineShape objects in a ShapeContainer, so they move without redrawing the
' bitmap.
Option Compare Text
Imports EsBP
Imports Microsoft.VisualBasic.PowerPacks


Public Class Plot
    Public Progress As ProgressBar
    Public TextBox As TextBox
    ''' <summary>
    ''' x00 and y00 are the world point that maps to pixel (0, 0). Sx0 and Sy0 are pixels per world
    ''' unit, and a negative value flips that axis. ScaleXY is the smaller of their magnitudes.
    ''' </summary>
    Dim x00, x11, y00, y11, ScaleXY, Sx0, Sy0 As Double
    Dim Lx As Integer
    Dim Ly As Integer ' 图片宽度，高度
    Dim Image As Bitmap
    Dim WithEvents Form As Form
    Dim WithEvents Picture As Form
    Dim Graph, Origingraph As Graphics
    Dim Mypen As Pen
    Dim mFont As Drawing.Font
    Dim mBrush As SolidBrush
    ''' <summary>
    ''' Control height taken at construction, used by DrawSiScale to turn the downward pixel y into
    ''' an upward one.
    ''' </summary>
    Dim height As Double
    Dim IS_Same_XY As Boolean

    Private DynamicLines As LineShape()
    Private mNDynamicLine As Integer


    Public Contaner As ShapeContainer

    Public Property NDynamicLine As Integer
        Get
            Return mNDynamicLine
        End Get
        Set(value As Integer)
            ' Each assignment creates new LineShapes and adds them to Contaner, so Contaner must
            ' already be set. The control constructor sets it only when the control has a child
            ' control.
            ReDim DynamicLines(value)
            '动态线段初始化
            For i = 0 To value - 1
                DynamicLines(i) = New LineShape
                Contaner.Shapes.Add(DynamicLines(i))
                DynamicLines(i).BorderColor = Color.Yellow
            Next
            mNDynamicLine = value
        End Set
    End Property

    Public Property TextFont As Drawing.Font
        Get
            Return mFont
        End Get
        Set(value As Drawing.Font)
            mFont = value
        End Set
    End Property
    Public Property Brush As Drawing.Brush
        Get
            Return mBrush
        End Get
        Set(value As Drawing.Brush)
            mBrush = value
        End Set
    End Property
    Public Function GetImage() As Drawing.Image
        Return Image
    End Function
    ''' <summary>
    ''' The draw methods touch only the bitmap, so call this after drawing to make the result
    ''' visible.
    ''' </summary>
    Public Sub Fresh()
        Origingraph.DrawImage(Image, 0, 0)
    End Sub
    ''' <summary>
    ''' pic0 is late-bound and used as a control with Controls, Height, Width, BackColor and Image.
    ''' Its first child control becomes the container for dynamic lines. Errors are ignored, so a
    ''' missing member leaves its field unset.
    ''' </summary>
    Public Sub New(ByVal pic0 As Object)
        '在用户控件中的构造函数
        On Error Resume Next
        If pic0.Controls.count > 0 Then
            Contaner = pic0.Controls(0)
        End If
        height = pic0.Height
        Init(pic0)
    End Sub

    Private Sub Init(ByVal pic)
        On Error Resume Next
        Lx = pic.Width
        Ly = pic.height
        Image = New Bitmap(Lx, Ly)
        Graph = Graphics.FromImage(Image)
        Origingraph = pic.CreateGraphics
        Mypen = New Pen(Color.Black, 1)
        Graph.Clear(pic.backcolor)
        ' Giving the control the bitmap lets it repaint the drawing itself.
        pic.Image = Image
        TextFont = New Font("宋体", 8, FontStyle.Regular)
        Brush = New SolidBrush(Color.Black)
    End Sub
    Private Sub AutoReDraw(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Origingraph.DrawImage(Image, 0, 0) 'Save  '将此画板上位图输出到窗体的PlotPanel上
    End Sub
    Public Sub SetColor(ByVal color As Color)
        Mypen.Color = color
    End Sub
    Public Sub SetPenWidth(ByVal Width As Double)
        Mypen.Width = Width
    End Sub
    ''' <summary>
    ''' Maps world (x1, Y1) to pixel (0, 0) and (X2, Y2) to (Lx, Ly), and a zero range gets a scale
    ''' of 10^9. With IS_Same, both axes take the smaller magnitude, keep their signs and centre the
    ''' range. For a 200 x 100 image with 0..10 on both axes, Sx0 = 20 and Sy0 = 10 both become 10,
    ''' and x00 = 5 - 200/20 = -5, so x 0..10 lands on pixels 50..150.
    ''' </summary>
    Public Sub Scale(ByVal x1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, ByVal IS_Same As Boolean)
        On Error Resume Next
        x11 = x1
        y11 = Y2
        Dim DeltaX, DeltaY As Double
        DeltaX = X2 - x1
        DeltaY = Y2 - Y1
        If DeltaX = 0 Then
            Sx0 = 10 ^ 9
        Else
            Sx0 = Lx / DeltaX
        End If
        If DeltaY = 0 Then
            Sy0 = 10 ^ 9
        Else
            Sy0 = Ly / DeltaY
        End If
        ScaleXY = Math.Min(Math.Abs(Sx0), Math.Abs(Sy0))

        '相同X|Y比例坐标系统
        If IS_Same Then
            Sx0 = Math.Sign(Sx0) * ScaleXY
            Sy0 = Math.Sign(Sy0) * ScaleXY
            x00 = (X2 + x1) / 2.0 - Lx / (2.0 * Sx0)
            y00 = (Y2 + Y1) / 2.0 - Ly / (2.0 * Sy0)
        Else
            x00 = x1
            y00 = Y1
        End If
        IS_Same_XY = IS_Same
    End Sub
    ''' <summary>
    ''' The Integer locals come back converted from the Double parameters, so the endpoints are
    ''' rounded to whole pixels.
    ''' </summary>
    Public Sub DrawLine(ByVal x10 As Double, ByVal y10 As Double, ByVal x20 As Double, ByVal y20 As Double)
        On Error Resume Next
        Dim x1, y1, x2, y2 As Integer
        Tran_Coordinate_To_Pix(x10, y10, x1, y1)
        Tran_Coordinate_To_Pix(x20, y20, x2, y2)
        Graph.DrawLine(Mypen, x1, y1, x2, y2)
    End Sub
    Public Sub DrawText(ByVal Text As String, ByVal x0 As Double, ByVal y0 As Double)
        On Error Resume Next
        Dim x, Y As Double
        Tran_Coordinate_To_Pix(x0, y0, x, Y)
        Graph.DrawString(Text, mFont, mBrush, x, Y)
    End Sub
    ''' <summary>
    ''' Pixel y grows downward. Passing Y1 greater than Y2 to Scale makes Sy0 negative, which gives
    ''' an upward world y axis.
    ''' </summary>
    Private Sub Tran_Coordinate_To_Pix(ByVal x0 As Double, ByVal y0 As Double, ByRef x As Double, ByRef y As Double)
        On Error Resume Next
        x = (x0 - x00) * Sx0
        y = (y0 - y00) * Sy0
    End Sub
    ''' <summary>
    ''' Draws a vertical colour bar of N bands from MinValue at the bottom to MaxValue, each with a
    ''' value label. digit = 2 gives two decimals and any other value gives four.
    ''' </summary>
    Public Sub DrawSiScale(ByVal Unit As String, ByVal MaxValue As Double, ByVal MinValue As Double, ByVal N As Integer, ByVal digit As Integer)
        On Error Resume Next
        Dim B(4) As PointF
        ' If both limits were zero, MaxData would be zero and every Value would divide by it.
        If Math.Max(Math.Abs(MaxValue), Math.Abs(MinValue)) = 0 Then Exit Sub
        ' Leaves the mapping at 0..10 on both axes, so callers must call Scale again before
        ' drawing in their own coordinates.
        Scale(0, 0, 10, 10, False)
        DrawText(Unit, 0, 0)
        Graph.DrawString("Max:" & MaxValue, mFont, mBrush, 0, mFont.Size + 3)
        Graph.DrawString("Min:" & MinValue, mFont, mBrush, 0, 2 * (mFont.Size + 3))
        Dim x, Y As Double
        Dim R, G, B0 As Int32
        Dim MaxData As Double = Math.Max(Math.Abs(MaxValue), Math.Abs(MinValue))
        Dim DeltaData As Double = (MaxValue - MinValue) / (N - 1)
        For i = 1 To N
            Dim Data As Double = MinValue + DeltaData * (i - 1)
            ' Value runs from 0 to 1 relative to the larger limit. Positive data gets warm
            ' colours, and zero or negative data gets cool ones.
            Dim Value = Math.Round(Math.Abs(Data) / MaxData, 6)
            If Data > 0 Then
                ' At Value = 1 for positive data, R = Int(0.8^0.5 * 255) = 228, G = 0 and B0 =
                ' Int(0.1 * 255) = 25. Data of 0 takes the Else branch and gives (127, 255, 255).
                R = Int(IIf(Value < 0.8, 1, (1.8 - Value) ^ 0.5) * 255)
                G = Int((1.0 - Value) * 255.0)
                B0 = Int(IIf(Value < 0.5, 0.5 - Value, 0.1) * 255)

            Else
                R = Int(IIf(Value < 0.5, 0.5 * (1 - Value), 0.25) * 255)
                G = Int((1.0 - Value) * 255.0)
                B0 = Int(IIf(Value < 0.5, 1, 1.5 - Value) * 255)

            End If
            ' Band i spans world x 0 to 2.5 and y (i-1)*1.5 to i*1.5. With Sy0 = Ly/10, each band
            ' is 15% of the image height, and subtracting from height puts band 1 at the bottom.
            Tran_Coordinate_To_Pix(0, i * 1.5, x, Y)
            B(0).X = x
            B(0).Y = height - Y

            Tran_Coordinate_To_Pix(2.5, i * 1.5, x, Y)
            B(1).X = x
            B(1).Y = height - Y

            Tran_Coordinate_To_Pix(2.5, (i - 1) * 1.5, x, Y)
            B(2).X = x
            B(2).Y = height - Y

            Tran_Coordinate_To_Pix(0, (i - 1) * 1.5, x, Y)

            B(3).X = x
            B(3).Y = height - Y
            Dim bandBrush As New SolidBrush(Color.FromArgb(R, G, B0))
            Graph.FillPolygon(bandBrush, B)
            bandBrush.Dispose()
            If digit = 2 Then
                ' The label starts at the band's upper-right corner.
                Graph.DrawString(Format(Data, "0.00"), mFont, mBrush, B(1).X, B(1).Y)
            Else
                Graph.DrawString(Format(Data, "0.0000"), mFont, mBrush, B(1).X, B(1).Y)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Row i of xy holds one segment as x1, y1, x2, y2 in columns 1 to 4, and column 0 is not read.
    ''' The segments are placed in unflipped pixel coordinates. N should not exceed the number of
    ''' shapes created through NDynamicLine.
    ''' </summary>
    Public Sub PlotDynamicLine(ByVal xy(,) As Double, ByVal N As Integer)
        On Error Resume Next
        Dim i As Integer
        Dim x1, y1, x2, y2 As Double

        For i = 0 To N - 1
            If IS_Same_XY Then
                Tran_Coordinate_To_Pix(xy(i, 1), xy(i, 2), x1, y1)
                Tran_Coordinate_To_Pix(xy(i, 3), xy(i, 4), x2, y2)
            Else
                Tran_Coordinate_To_Pix(xy(i, 1), xy(i, 2), x1, y1)
                Tran_Coordinate_To_Pix(xy(i, 3), xy(i, 4), x2, y2)
            End If
            DynamicLines(i).Visible = True
            DynamicLines(i).X1 = x1
            DynamicLines(i).Y1 = y1
            DynamicLines(i).X2 = x2
            DynamicLines(i).Y2 = y2
            DynamicLines(i).ResumePaint(True)
        Next
        '隐藏掉剩余的动态线段
        For i = N To NDynamicLine - 1
            DynamicLines(i).Visible = False
            DynamicLines(i).ResumePaint(False)
        Next
    End Sub
    ''' <summary>
    ''' Clears only the control surface, not the bitmap, so the next Fresh brings the drawing back.
    ''' </summary>
    Public Sub ClearImage(ByVal Bacolor As Color)
        Origingraph.Clear(Bacolor)
    End Sub
    ''' <summary>
    ''' Builds a plot with no control, setting up only the bitmap, its graphics and the pen.
    ''' TextFont and Brush must be set before drawing text. The height parameter shadows the field,
    ''' which stays 0.
    ''' </summary>
    Public Sub New(ByVal Width As Integer, ByVal height As Integer)
        bmp = New Bitmap(Width, height)
        Image = bmp
        Lx = Width
        Ly = height
        Graph = Graphics.FromImage(bmp)
        Graph.Clear(Color.White)
        Mypen = New Pen(Color.Black, 1)
    End Sub
    Private bmp As Bitmap
    ''' <summary>
    ''' Same mapping as the five-argument Scale without equal axes, and it also clears IS_Same_XY.
    ''' </summary>
    Public Sub Scale(ByVal x1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double)
        On Error Resume Next
        x00 = x1
        y00 = Y1
        x11 = x1
        y11 = Y2
        Dim DeltaX, DeltaY As Double
        DeltaX = X2 - x1
        DeltaY = Y2 - Y1
        If DeltaX = 0 Then
            Sx0 = 10 ^ 9
        Else
            Sx0 = Lx / DeltaX
        End If
        If DeltaY = 0 Then
            Sy0 = 10 ^ 9
        Else
            Sy0 = Ly / DeltaY
        End If
        ScaleXY = Math.Min(Math.Abs(Sx0), Math.Abs(Sy0))
        IS_Same_XY = False
    End Sub

    Public Sub SetImage()
        ' bmp is set only by the size-based constructor, so only objects made that way put an
        ' image on the clipboard.
        Clipboard.SetImage(bmp)

    End Sub
End Class
