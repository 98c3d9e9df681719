' Working replacement (kind A) for Easy.EsWord: a report writer that saves the document as RTF (Word and LibreOffice open
' it, also under a .doc name). It writes text with fonts, colours and alignment, page breaks, page header and footer,
' bordered tables with vertically merged cells, and PNG pictures. Text is passed through as RTF (callers embed groups
' such as {\super 2}); line breaks become paragraphs and non-ASCII characters become \uN? escapes.
Imports System.IO
Imports System.Text
Imports System.Drawing.Imaging

Namespace Easy.EsWord

    Public Enum EsWordTextAlign
        Left = 0
        Center = 1
        Right = 2
        eLeft = 0
        eCenter = 1
        emAlignLeft = 0
        emAlignCenter = 1
    End Enum

    Public Enum EsWordDocumentFormat
        A4 = 0
    End Enum

    Public Class EsWordDocument
        Private ReadOnly mBody As New StringBuilder("\pard\plain ")
        Private ReadOnly mHeader As New StringBuilder
        Private ReadOnly mFooter As New StringBuilder
        Private mCurrent As StringBuilder
        Private ReadOnly mFonts As New List(Of String)
        Private ReadOnly mColors As New List(Of Color)
        Private mFont As Integer, mSize As Integer = 21, mBold As Boolean, mItalic As Boolean, mColor As Integer
        Private mAlign As EsWordTextAlign, mAfterTable As Boolean

        Public Sub New(format As EsWordDocumentFormat)
            mCurrent = mBody
            mFonts.Add("宋体")
        End Sub

        Public Sub SetFont(f As Font)
            mFont = FontIndex(If(f.OriginalFontName, f.Name)) : mSize = CInt(Math.Round(f.SizeInPoints * 2)) : mBold = f.Bold : mItalic = f.Italic
        End Sub
        Public Sub SetTextAlign(a As EsWordTextAlign)
            mAlign = a
            mCurrent.Append(AlignWord(a))
        End Sub
        Public Sub SetForegroundColor(c As Color)
            mColor = ColorIndex(c)
        End Sub
        ''' <summary>Writes text in the current font and colour; a vbCr (or vbCrLf) in the text ends the paragraph.</summary>
        Public Sub Write(text As String)
            mAfterTable = False
            mCurrent.Append("{").Append(CharFormat(mFont, mSize, mBold, mItalic, mColor)).Append(" ").Append(Encode(text, "\par ")).Append("}")
        End Sub
        Public Sub WriteLine(Optional text As String = "")
            Write(text)
            mCurrent.Append("\par").Append(vbCrLf)
        End Sub
        ''' <summary>LibreOffice drops a \page that directly follows a table, so an empty paragraph is put between.</summary>
        Public Sub NewPage()
            mCurrent.Append(If(mAfterTable, "\par\page", "\page")).Append(vbCrLf)
        End Sub
        Public Sub HeaderStart()
            mCurrent = mHeader
        End Sub
        Public Sub HeaderEnd()
            mCurrent = mBody
        End Sub
        Public Sub FooterStart()
            mCurrent = mFooter
        End Sub
        Public Sub FooterEnd()
            mCurrent = mBody
        End Sub
        ''' <summary>Embeds the image as PNG, shown width × height pixels (at 96 dpi).</summary>
        Public Sub PutImage(img As Image, width As Integer, height As Integer)
            Dim data As Byte()
            Using ms As New MemoryStream
                img.Save(ms, ImageFormat.Png)
                data = ms.ToArray()
            End Using
            mCurrent.Append("{\pict\pngblip\picw").Append(img.Width).Append("\pich").Append(img.Height)
            mCurrent.Append("\picwgoal").Append(width * 15).Append("\pichgoal").Append(height * 15).Append(vbCrLf)
            For i As Integer = 0 To data.Length - 1
                mCurrent.Append(data(i).ToString("x2"))
                If i Mod 64 = 63 Then mCurrent.Append(vbCrLf)
            Next
            mCurrent.Append("}")
        End Sub
        ''' <summary>A table of rows × cols cells written later by SaveToDocument at the current position.</summary>
        Public Function NewTable(f As Font, c As Color, rows As Integer, cols As Integer, x As Integer) As EsWordTable
            Return New EsWordTable(Me, f, c, rows, cols)
        End Function

        Public Sub SaveToFile(path As String)
            Dim sb As New StringBuilder("{\rtf1\ansi\ansicpg936\uc1\deff0" & vbCrLf & "{\fonttbl")
            Dim gbk As Encoding = Encoding.GetEncoding(936)
            For i As Integer = 0 To mFonts.Count - 1
                sb.Append("{\f").Append(i).Append("\fnil\fcharset134 ")
                For Each b As Byte In gbk.GetBytes(mFonts(i))
                    If b < 128 Then sb.Append(ChrW(b)) Else sb.Append("\'").Append(b.ToString("x2"))
                Next
                sb.Append(";}")
            Next
            sb.Append("}" & vbCrLf & "{\colortbl;")
            For Each c As Color In mColors
                sb.Append("\red").Append(c.R).Append("\green").Append(c.G).Append("\blue").Append(c.B).Append(";")
            Next
            sb.Append("}" & vbCrLf & "\paperw11906\paperh16838\margl1440\margr1440\margt1440\margb1440\sectd" & vbCrLf)
            If mHeader.Length > 0 Then sb.Append("{\header\pard\plain ").Append(mHeader.ToString()).Append("\par}" & vbCrLf)
            If mFooter.Length > 0 Then sb.Append("{\footer\pard\plain ").Append(mFooter.ToString()).Append("\par}" & vbCrLf)
            sb.Append(mBody.ToString()).Append("\par}")
            File.WriteAllText(path, sb.ToString(), Encoding.ASCII)
        End Sub

        Friend Sub AppendRaw(s As String)
            mCurrent.Append(s)
        End Sub
        ''' <summary>After a table the paragraph state is reset and the current alignment applied again.</summary>
        Friend Sub EndTable()
            mCurrent.Append("\pard").Append(AlignWord(mAlign)).Append(vbCrLf)
            mAfterTable = True
        End Sub
        Friend Function FontIndex(name As String) As Integer
            If Not mFonts.Contains(name) Then mFonts.Add(name)
            Return mFonts.IndexOf(name)
        End Function
        Friend Function ColorIndex(c As Color) As Integer
            Dim i As Integer = mColors.FindIndex(Function(k) k.ToArgb() = c.ToArgb())
            If i < 0 Then mColors.Add(c) : i = mColors.Count - 1
            Return i + 1
        End Function

        Friend Shared Function CharFormat(font As Integer, size As Integer, bold As Boolean, italic As Boolean, color As Integer) As String
            Return "\plain\f" & font & "\fs" & size & If(bold, "\b", "") & If(italic, "\i", "") & "\cf" & color
        End Function
        Friend Shared Function AlignWord(a As EsWordTextAlign) As String
            Select Case a
                Case EsWordTextAlign.Center : Return "\qc "
                Case EsWordTextAlign.Right : Return "\qr "
                Case Else : Return "\ql "
            End Select
        End Function
        ''' <summary>RTF markup passes through; line breaks become newLine, tabs \tab, other non-ASCII characters \uN?.</summary>
        Friend Shared Function Encode(text As String, newLine As String) As String
            Dim sb As New StringBuilder
            Dim s As String = If(text, "").Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)
            For Each ch As Char In s
                Dim code As Integer = AscW(ch)
                If ch = vbCr Then
                    sb.Append(newLine)
                ElseIf ch = vbTab Then
                    sb.Append("\tab ")
                ElseIf code >= 128 OrElse code < 0 Then
                    sb.Append("\u").Append(CShort(If(code > 32767, code - 65536, code))).Append("?")
                Else
                    sb.Append(ch)
                End If
            Next
            Return sb.ToString()
        End Function
    End Class

    Public Class EsWordBorder
        Public Property Color As Color = Color.Black
        Public Property Width As Integer = 1
        Public Property Left As Boolean
        Public Property Top As Boolean
        Public Property Right As Boolean
        Public Property Bottom As Boolean
        ''' <summary>Cell border control words; the width is taken in half-points of line (×10 twips).</summary>
        Friend Function ToRtf(doc As EsWordDocument) As String
            Dim w As String = "\brdrs\brdrw" & Width * 10 & "\brdrcf" & doc.ColorIndex(Color)
            Return If(Top, "\clbrdrt" & w, "") & If(Left, "\clbrdrl" & w, "") & If(Bottom, "\clbrdrb" & w, "") & If(Right, "\clbrdrr" & w, "")
        End Function
    End Class

    Public Class EsWordTableColumn
        Friend Property Width As Long
        Public Sub SetWidth(w As Long)
            Width = w
        End Sub
    End Class

    Public Class EsWordTableCell
        Friend ReadOnly Text As New StringBuilder
        Friend Property Border As EsWordBorder
        Public Property RowSpan As Integer = 1
        Public Sub SetBorders(c As Color, width As Integer, left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            Border = New EsWordBorder With {.Color = c, .Width = width, .Left = left, .Top = top, .Right = right, .Bottom = bottom}
        End Sub
        Public Sub Write(s As String)
            Text.Append(s)
        End Sub
    End Class

    Public Class EsWordTableRow
        Inherits List(Of EsWordTableCell)
    End Class

    Public Class EsWordTable
        Private ReadOnly mDoc As EsWordDocument
        Private ReadOnly mFont As Font
        Private ReadOnly mColor As Color
        Private mBorder As New EsWordBorder
        Public Property Alignment As EsWordTextAlign
        Public ReadOnly Property Columns As New List(Of EsWordTableColumn)
        Public ReadOnly Property Rows As New List(Of EsWordTableRow)

        Friend Sub New(doc As EsWordDocument, f As Font, c As Color, rows As Integer, cols As Integer)
            mDoc = doc : mFont = f : mColor = c
            For i As Integer = 0 To cols - 1
                Columns.Add(New EsWordTableColumn)
            Next
            For j As Integer = 0 To rows - 1
                Dim r As New EsWordTableRow
                For i As Integer = 0 To cols - 1
                    r.Add(New EsWordTableCell)
                Next
                Me.Rows.Add(r)
            Next
        End Sub

        ''' <summary>Default borders of the cells that have none of their own.</summary>
        Public Sub SetBorders(c As Color, width As Integer, left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            mBorder = New EsWordBorder With {.Color = c, .Width = width, .Left = left, .Top = top, .Right = right, .Bottom = bottom}
        End Sub

        ''' <summary>Writes the table at the document's current position, x twips from the margin. Columns without a width share
        ''' what totalWidth leaves over.</summary>
        Public Sub SaveToDocument(totalWidth As Integer, x As Integer)
            Dim nCols As Integer = Columns.Count
            Dim unset As Integer = Columns.Where(Function(c) c.Width <= 0).Count()
            Dim rest As Long = If(unset = 0, 0, Math.Max(totalWidth - Columns.Sum(Function(c) c.Width), 300 * unset) \ unset)
            ' merge(j, i): 1 = first cell of a vertical merge, 2 = merged into the cell above
            Dim merge(Rows.Count - 1, Math.Max(nCols - 1, 0)) As Integer
            For j As Integer = 0 To Rows.Count - 1
                For i As Integer = 0 To nCols - 1
                    Dim span As Integer = Rows(j)(i).RowSpan
                    If span > 1 Then
                        merge(j, i) = 1
                        For k As Integer = j + 1 To Math.Min(j + span, Rows.Count) - 1
                            merge(k, i) = 2
                        Next
                    End If
                Next
            Next
            Dim font As Integer = mDoc.FontIndex(If(mFont.OriginalFontName, mFont.Name)), color As Integer = mDoc.ColorIndex(mColor)
            Dim fmt As String = EsWordDocument.CharFormat(font, CInt(Math.Round(mFont.SizeInPoints * 2)), mFont.Bold, mFont.Italic, color)
            Dim sb As New StringBuilder
            For j As Integer = 0 To Rows.Count - 1
                sb.Append("\trowd\trgaph108\trleft").Append(x).Append(If(Alignment = EsWordTextAlign.Center, "\trqc", If(Alignment = EsWordTextAlign.Right, "\trqr", "\trql")))
                Dim right As Long = x
                For i As Integer = 0 To nCols - 1
                    Dim cell As EsWordTableCell = Rows(j)(i)
                    If merge(j, i) = 1 Then sb.Append("\clvmgf")
                    If merge(j, i) = 2 Then sb.Append("\clvmrg")
                    sb.Append("\clvertalc").Append(If(cell.Border, mBorder).ToRtf(mDoc))
                    right += If(Columns(i).Width > 0, Columns(i).Width, rest)
                    sb.Append("\cellx").Append(right)
                Next
                sb.Append(vbCrLf)
                For i As Integer = 0 To nCols - 1
                    sb.Append("\pard\intbl").Append(EsWordDocument.AlignWord(Alignment)).Append("{").Append(fmt).Append(" ")
                    sb.Append(EsWordDocument.Encode(Rows(j)(i).Text.ToString(), "\line ")).Append("}\cell").Append(vbCrLf)
                Next
                sb.Append("\row").Append(vbCrLf)
            Next
            mDoc.AppendRaw(sb.ToString())
            mDoc.EndTable()
        End Sub
    End Class

End Namespace
