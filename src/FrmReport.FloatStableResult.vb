' Writes the floating-stability and sinking-force chapter of the report: it starts a new page,
' writes a chapter heading numbered by IChapter, then two numbered sections, each with a results
' table. Each table is built in the shared TABLE and tablewides arrays, reallocated per table, and
' passed to inset_a_table. IChapter, mydataset and SETTING_DOCUMENT must be ready before the call.
Imports Easy.EsWord

Imports EsBP.Frm

Imports EsSectionDesign.Frm
Imports EasyFiniteElement
Imports Easy
Imports EasyFiniteElement.BasicModule


Partial Public Class FrmReport
    Inherits System.Windows.Forms.Form

    Public Sub WRITESETTING_DOCUMENT_FloatStableResult()


        Call SETTING_DOCUMENT.NewPage()
        Dim ISection As Integer = 1



        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.eCenter)
        SETTING_DOCUMENT.SetFont(New Drawing.Font("宋体", 14, Drawing.FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine("第" & IChapter & "章 浮游稳定及下沉力计算结果")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.eLeft)
        SETTING_DOCUMENT.SetFont(New Drawing.Font("宋体", 12, Drawing.FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(vbCr & IChapter & "." & ISection & "浮游稳定计算")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.eCenter)
        SETTING_DOCUMENT.SetFont(New Drawing.Font("宋体", 12, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("浮游稳定计算结果")

        ' Rows.Count is the upper bound, so the array holds Count+1 rows: row 0 is the header and
        ' data starts at row 1. For example, 3 result rows give 4 table rows and columns 0 to 11.
        ReDim TABLE(mydataset.Tables("SwimResult").Rows.Count, 12 - 1)


        TABLE(0, 0) = "结构重 W(kN)"
        TABLE(0, 1) = "结构断面惯性矩 I{\sub x}(m{\super 4})"
        TABLE(0, 2) = "结构断面惯性矩 I{\sub y}(m{\super 4})"
        TABLE(0, 3) = "结构排开水体积V(m{\super 3})"
        TABLE(0, 4) = "结构排开水高度H(m)"
        TABLE(0, 5) = "结构定倾高度R{\sub hox}(m)"
        TABLE(0, 6) = "结构定倾高度R{\sub hoy}(m)"
        TABLE(0, 7) = "重心高度Z{\sub w}(m)"
        TABLE(0, 8) = "浮心高度Z{\sub f}(m)"
        TABLE(0, 9) = "浮游稳定是否安全"
        TABLE(0, 10) = "容许干舷高度(m)"
        TABLE(0, 11) = "干舷高度是否满足要求"
        ReDim tablewides(12 - 1)
        ' Each of the 12 columns gets the same width of 1000.
        For i = 0 To 12 - 1
            tablewides(i) = 1000
        Next
        ' Counts the data rows written, so it+1 below is the row count including the header.
        Dim it As Integer = 0
        For Each item In mydataset.Tables("SwimResult").Rows
            it += 1
            ' Field values are copied as they are, and each named column must exist in SwimResult.
            TABLE(it, 0) = item("W")
            TABLE(it, 1) = item("Ix")
            TABLE(it, 2) = item("Iy")
            TABLE(it, 3) = item("V")

            TABLE(it, 4) = item("H")
            TABLE(it, 5) = item("Rhox")
            TABLE(it, 6) = item("Rhoy")
            TABLE(it, 7) = item("Zw")
            TABLE(it, 8) = item("Zf")
            ' The boolean flags are written as yes/no text.
            TABLE(it, 9) = If(item("IsSwimOK"), "是", "否")
            TABLE(it, 10) = item("FreeBoardH")
            TABLE(it, 11) = If(item("IsFreeBoardHOK"), "是", "否")

        Next

        SETTING_DOCUMENT.SetFont(New Drawing.Font("宋体", 10, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.eLeft)
        ' The 10-point left-aligned font is set just before, so it is in effect when the table is
        ' inserted.
        inset_a_table(SETTING_DOCUMENT, TABLE, 12, it + 1, tablewides, 0, Nothing)



        ' Moves section numbering on, so chapter 3 gives section 3.2 here.
        ISection += 1
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.eLeft)
        SETTING_DOCUMENT.SetFont(New Drawing.Font("宋体", 12, Drawing.FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(vbCr & IChapter & "." & ISection & "下沉力计算")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.eCenter)
        SETTING_DOCUMENT.SetFont(New Drawing.Font("宋体", 12, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("下沉力计算结果")
        ' ReDim without Preserve discards the first table, which has already been written.
        ReDim TABLE(mydataset.Tables("StructureInstallationResult").Rows.Count, 4 - 1)


        TABLE(0, 0) = "沉入深度 L(m)"
        TABLE(0, 1) = "所需荷载 F(kN)"
        TABLE(0, 2) = "结构自重 W(kN)"
        TABLE(0, 3) = "补充压力 Q(kPa)"
        ReDim tablewides(4 - 1)
        ' The four columns here each get a wider width of 1500.
        For i = 0 To 4 - 1
            tablewides(i) = 1500
        Next
        ' Resets the counter so this table's rows start again at 1.
        it = 0
        For Each item In mydataset.Tables("StructureInstallationResult").Rows
            it += 1
            TABLE(it, 0) = item("L")
            TABLE(it, 1) = item("F")
            TABLE(it, 2) = item("W")
            TABLE(it, 3) = item("Q")

        Next
        SETTING_DOCUMENT.SetFont(New Drawing.Font("宋体", 10, Drawing.FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.eLeft)
        inset_a_table(SETTING_DOCUMENT, TABLE, 4, it + 1, tablewides, 0, Nothing)


    End Sub


End Class
