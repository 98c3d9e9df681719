' Draws slope areas as closed polygons over their nodes, and lets the user move and scale every
' node around one chosen node. The form's Load event reads the data set once, and every Redraw
' reads node coordinates and area outlines from it. Button1 rewrites the node rows in place and
' updates each area's label position before it redraws. Resizing the form also triggers Redraw.
Option Compare Text

Imports Easy.EasyTool

Public Class FrmSoilAreaShow
    ''' <summary>
    ''' Shared state: filled on Load, changed in place by Button1, read by every Redraw.
    ''' </summary>
    Dim mydataset As DataSet  '数据集
    Public Mainformshow As MainForm

    Private Sub FrmSoilAreaShow_Load(sender As Object, e As EventArgs) Handles Me.Load
        mydataset = EasyDB.StructureKit.GetData()
        Call Redraw()
    End Sub

    Public Sub Redraw()
        On Error Resume Next
        ' The bounds start at ±1e10, so the first node replaces them.
        Dim ptsxmin1 As Double = 10000000000.0, ptsxmax1 As Double = -10000000000.0
        Dim ptsymin1 As Double = 10000000000.0, ptsymax1 As Double = -10000000000.0
        Dim x, y As Double
        Dim wscale, hscale As Double
        Dim spch As Integer, epch As Integer

        ' Rows are indexed directly by node ID, so IDs must lie between 0 and the node count.
        Dim slopexy(mydataset.Tables("SlopeNode").Rows.Count, 2) As Double
        For Each er1 As DataRow In mydataset.Tables("SlopeNode").Rows
            slopexy(er1.Item("ID"), 1) = er1.Item("x")
            slopexy(er1.Item("ID"), 2) = er1.Item("y")
            ptsxmin1 = Math.Min(ptsxmin1, er1.Item("x"))
            ptsymin1 = Math.Min(ptsymin1, er1.Item("y"))

            ptsxmax1 = Math.Max(ptsxmax1, er1.Item("x"))
            ptsymax1 = Math.Max(ptsymax1, er1.Item("y"))
        Next

        wscale = ptsxmax1 - ptsxmin1
        hscale = ptsymax1 - ptsymin1
        Dim plot As New Plot(PictureBox1)
        ' Adds a 10% margin on each side and passes ymax as the top edge, so y grows upward. For
        ' example, x from 0 to 100 maps to -10..110.
        plot.Scale(ptsxmin1 - 1.0 / 10 * wscale, ptsymax1 + 1.0 / 10 * hscale, ptsxmax1 + 1.0 / 10 * wscale, ptsymin1 - 1.0 / 10 * hscale, True)
        plot.TextFont = New Font("宋体", 8, FontStyle.Regular)

        For Each er1 In mydataset.Tables("SlopeArea").Rows
            ' Area holds comma-separated node IDs that give the polygon outline in order.
            Dim chardata() As String = Split(er1("Area"), ",")
            plot.TextFont = New Font("宋体", 8, FontStyle.Regular)
            For k = 0 To chardata.Length - 1

                ' At k=0 the last ID is paired with the first to close the polygon. For example,
                ' "1,2,3" draws the edges 3-1, 1-2 and 2-3.
                If k = 0 Then  '最后一点和第一点相连
                    spch = Integer.Parse(chardata(-1 + chardata.Length))
                Else
                    spch = Integer.Parse(chardata(k - 1))
                End If

                epch = Integer.Parse(chardata(k))

                plot.SetColor(Color.Blue)
                plot.DrawLine(slopexy(spch, 1), slopexy(spch, 2), slopexy(epch, 1), slopexy(epch, 2))
                plot.Brush = New SolidBrush(Color.Red)
                plot.DrawText(chardata(k), slopexy(epch, 1), slopexy(epch, 2))
            Next
            plot.TextFont = New Font("宋体", 14, FontStyle.Regular)
            plot.Brush = New SolidBrush(Color.Green)
            ' The area ID is drawn larger, in green, at its stored label position.
            plot.DrawText(er1("ID"), er1("x0"), er1("y0"))
        Next


    End Sub

    Private Sub FrmSoilAreaShow_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Call Redraw()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error GoTo ErrHandler
        Dim x1, y1, x2, y2, zoom As Double

        Dim slopexy(mydataset.Tables("SlopeNode").Rows.Count, 2) As Double
        x2 = Val(Txtx0.Text)
        y2 = Val(Txty0.Text)

        ' The text of TxtID goes straight into the filter. With no match, nothing changes.
        Dim droot() = mydataset.Tables("SlopeNode").Select("ID=" + TxtID.Text, "")

        If droot.Length > 0 Then
            x1 = droot(0).Item("x")
            y1 = droot(0).Item("y")

            zoom = Val(TxtScale.Text)

            For Each er1 As DataRow In mydataset.Tables("SlopeNode").Rows

                ' The chosen node lands on the target and the others scale around it. With the
                ' chosen node at (10,20), a target of (0,0) and zoom 2, the node (12,25) becomes
                ' (4,10).
                er1.Item("x") = Math.Round(x2 + (er1.Item("x") - x1) * zoom, 2)
                er1.Item("y") = Math.Round(y2 + (er1.Item("y") - y1) * zoom, 2)
                slopexy(er1.Item("id"), 1) = er1.Item("x")
                slopexy(er1.Item("id"), 2) = er1.Item("y")

            Next

            For Each dr1 As DataRow In mydataset.Tables("SlopeArea").Rows

                Dim chardata() As String = Split(dr1.Item("Area"), ",")

                Dim ptsxl As New List(Of EsTLPoint2D)

                For i = 0 To UBound(chardata)
                    Dim p1 As Integer = Integer.Parse(chardata(i))
                    ptsxl.Add(New EsTLPoint2D(0, slopexy(p1, 1), slopexy(p1, 2)))
                Next

                ' The x1 and y1 passed here are then stored as the area's label position.
                Call EsTLGeometry.ComputeArea(ptsxl, x1, y1)

                dr1.Item("x0") = x1
                dr1.Item("y0") = y1

            Next

            Call Redraw()

        End If
        Exit Sub
' Any error stops the update and shows its description.
ErrHandler:
        MsgBox(Err.Description)
    End Sub

End Class
