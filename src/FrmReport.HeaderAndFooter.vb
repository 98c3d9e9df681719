' Writes the header and footer into SETTING_DOCUMENT, each wrapped in its start/end calls with
' alignment, font, colour and text set inside, and lets the user pick a font and colour through a
' dialog that hands both back by reference.
Option Compare Text

Imports Easy.EsWord

Partial Public Class FrmReport
    Inherits System.Windows.Forms.Form

    Public Sub WRITESETTING_HeaderAndFooter()
        '' 页眉页脚
        On Error Resume Next
        SETTING_DOCUMENT.HeaderStart()
        If CmbHeaderAlign.Text = "居中" Then
            SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        ElseIf CmbHeaderAlign.Text = "左对齐" Then
            SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        Else
            SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Right)
        End If
        SETTING_DOCUMENT.SetTextAlign(HeaderAlign)
        ' Forcing FontStyle.Regular drops any bold or italic chosen for HeaderFont.
        SETTING_DOCUMENT.SetFont(New Font(HeaderFont.FontFamily, HeaderFont.Size, FontStyle.Regular))
        SETTING_DOCUMENT.SetForegroundColor(headerColor)
        SETTING_DOCUMENT.Write(TxtHeader.Text)
        SETTING_DOCUMENT.HeaderEnd()

        SETTING_DOCUMENT.FooterStart()
        SETTING_DOCUMENT.SetFont(New Font(FooterFont.FontFamily, FooterFont.Size))
        SETTING_DOCUMENT.SetForegroundColor(FooterColor)
        ' Any other text, including an empty box, falls through to right alignment.
        If CmbFooterAlign.Text = "居中" Then
            SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        ElseIf CmbFooterAlign.Text = "左对齐" Then
            SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        Else
            SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Right)
        End If
        SETTING_DOCUMENT.Write(TxtFooter.Text)
        SETTING_DOCUMENT.FooterEnd()

    End Sub

    Private Sub FontSet(ByRef myFont As System.Drawing.Font, ByRef myColor As System.Drawing.Color)
        With ReportFontDialog
            .ShowColor = True
            .ShowEffects = True
            Dim re As DialogResult = .ShowDialog
            ' On Cancel the caller's font and colour stay unchanged.
            If re = DialogResult.OK Then
                myFont = .Font
                myColor = .Color
            End If
        End With
    End Sub

End Class
