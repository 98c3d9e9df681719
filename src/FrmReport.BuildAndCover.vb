' Builds a calculation report as a Word-format document from the structure data, saves it to a
' path the user picks and then opens it. Button4_Click loads name lookups from the dataset tables
' and creates a new A4 document. It then writes the header and footer, an optional cover and the
' chapters chosen by check boxes, raising the shared IChapter counter before each numbered
' chapter. WRITESETTING_COVER writes into that same shared document, so it must run after the
' document is created. Option Compare Text makes string comparisons in this file, such as the
' empty-name checks, case-insensitive.
Option Compare Text

Imports Easy.EsWord
Imports Easy.EsTable
Imports Easy.EsDraw

Partial Public Class FrmReport
    Inherits System.Windows.Forms.Form

    Sub BtnReport_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' 报告
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' Any failing statement is skipped and the next one runs. For example, a duplicate key
        ' makes Dictionary.Add fail, so the first row's name is kept and the later row is dropped,
        ' and a missing table only leaves its dictionary empty.
        On Error Resume Next
        ' The data is fetched again on every click, so the report reflects the current structure.
        mydataset = EasyDB.StructureKit.GetData
        '荷载名称
        LoadNames = New Dictionary(Of Integer, String)
        ' Each lookup dictionary is recreated before it is filled, so names from an earlier report
        ' don't remain.
        For Each Loadrow In mydataset.Tables("DesignLoad").Rows
            LoadNames.Add(Loadrow.Item("ID"), Loadrow.Item("name"))
        Next
        '荷载组合名称
        DesignLoadCombinationNames = New Dictionary(Of Integer, String)
        ' Combination names come from the Loadnames column, keyed by CombinationID.
        For Each Loadrow In mydataset.Tables("DesignLoadCombinationList").Rows
            DesignLoadCombinationNames.Add(Loadrow.Item("CombinationID"), Loadrow.Item("Loadnames"))
        Next
        '平面结果位置名称
        PlaneLocationNames = New Dictionary(Of Integer, String)
        For Each Loadrow In mydataset.Tables("PlaneForceResultLocation").Rows
            PlaneLocationNames.Add(Loadrow.Item("Location"), Loadrow.Item("name"))
        Next
        '材料名称
        MaterialNames = New Dictionary(Of Integer, String)
        For Each Materialrow In mydataset.Tables("Material").Rows
            MaterialNames.Add(Materialrow.Item("ID"), Materialrow.Item("name"))
        Next
        '滑移组合名称
        SlopeCombinationNames = New Dictionary(Of Integer, String)
        For Each Loadrow In mydataset.Tables("SlopeLoadCombination").Rows
            SlopeCombinationNames.Add(Loadrow.Item("CombinationID"), Loadrow.Item("Loadnames"))
        Next
        '新建报告
        SETTING_DOCUMENT = New EsWordDocument(EsWordDocumentFormat.A4)
        ' Each included chapter raises the counter before it is written. With the parameters box
        ' unchecked, the calculation diagram becomes chapter 1 and the load results, if checked,
        ' chapter 2.
        IChapter = 0
        WRITESETTING_HeaderAndFooter()
        '写入封面
        If CheckBox1.Checked = True Then
            ' The cover doesn't raise IChapter, so it takes no chapter number.
            WRITESETTING_COVER()
        End If
        '写入计算参数和依据
        If CheckBox2.Checked = True Then
            IChapter += 1
            WRITESETTING_DOCUMENT_Parameter()
        End If
        '写入计算简图
        IChapter += 1
        WRITESETTING_DOCUMENT_CalculationGist()
        '写入计算荷载
        If CheckBox3.Checked = True Then
            IChapter += 1
            WRITESETTING_DOCUMENT_LoadResult()
        End If
        '写入抗滑稳定和抗倾覆验算结果
        If CheckBox6.Checked = True Then
            IChapter += 1
            WRITESETTING_DOCUMENT_ResistSlideAndOverStableResult()
        End If
        '写入基础承载力验算
        If CheckBox7.Checked = True Then
            IChapter += 1
            WRITESETTING_DOCUMENT_FoundationBearingResult()
        End If
        '写入基础沉降验算
        If CheckBox8.Checked = True Then
            IChapter += 1
            WRITESETTING_DOCUMENT_FoundationSettingResult()
        End If
        '写入抗浮验算
        If CheckBox4.Checked = True Then
            IChapter += 1
            WRITESETTING_DOCUMENT_FloatStableResult()
        End If
        '写入组合验算
        If CheckBox5.Checked = True Then
            IChapter += 1
            WRITESETTING_DOCUMENT_ForceCombinationResult()
        End If
        '写入配筋验算
        If CheckBox9.Checked = True Then
            IChapter += 1
            WRITESETTING_DOCUMENT_SteelBarResult()
        End If
        '保存路径
        Dim SFileName As String = EasyDB.StructureKit.StructureData.FileName
        Dim onlyname As String
        If SFileName <> "" Then
            Dim atemp() As String
            ' The part after the last backslash is taken, then the part before its first dot. For
            ' example, "D:\work\wall.dat" becomes "wall.Doc", and "D:\a.b\wall.dat" also gives
            ' "wall.Doc".
            atemp = Split(SFileName, "\", , CompareMethod.Text)
            Dim btemp() As String = Split(atemp(atemp.Length - 1), ".", , CompareMethod.Text)
            onlyname = btemp(0)
            SaveReportDialog.FileName = onlyname + ".Doc"
        Else
            SaveReportDialog.FileName = "未命名.Doc"
        End If
        EasyDB.StructureKit.StructureData.FileName = SFileName
        ' The filter limits the dialog to .doc files.
        Me.SaveReportDialog.Filter = "(*.doc)|*.doc"
        ' Cancelling leaves without saving, and the built document is discarded.
        If Me.SaveReportDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Me.SaveReportDialog.FileName <> "" Then
            ' An existing file is deleted first. If deleting fails, the error is skipped and the
            ' save below still runs.
            If Dir(Me.SaveReportDialog.FileName) <> "" Then Kill(Me.SaveReportDialog.FileName)
            ' Errors left over from earlier steps are cleared, so the check after the save
            ' reflects only the save itself.
            Err.Clear()
            SETTING_DOCUMENT.SaveToFile(Me.SaveReportDialog.FileName)
            ' On a failed save, the error text is shown and the file is not opened.
            If Err.Number <> 0 Then MsgBox(Err.Description) : Exit Sub
            ' Opens the saved report with the program the system associates with .doc files.
            Process.Start(Me.SaveReportDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' 写入封面
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WRITESETTING_COVER()
        ' The cover starts with a right-aligned, bold 12-point number field.
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12.0F, FontStyle.Bold))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Right)
        SETTING_DOCUMENT.Write(vbCr & "编号:______________")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Regular))
        ' The blank lines space out the page. They are written after switching back to 14-point
        ' regular, so their height follows that font.
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 26.0F, FontStyle.Bold))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        ' The title is centered, and the alignment stays centered for every later line of the
        ' cover.
        SETTING_DOCUMENT.WriteLine("设 计 计 算 书")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 15.0F, FontStyle.Bold))
        ' Write leaves the line open. The font is switched back before the WriteLine("") that ends
        ' the line, so the break uses the regular font.
        SETTING_DOCUMENT.Write("工程名称_______________________________________")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 15.0F, FontStyle.Bold))
        SETTING_DOCUMENT.Write("设计阶段_____________ 专业_________页数________")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 15.0F, FontStyle.Bold))
        SETTING_DOCUMENT.Write("计算书名称_____________________________________")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Bold))
        ' The vbCr before the text starts the signature field on a new line.
        SETTING_DOCUMENT.Write(vbCr & "计算:_______________日期_______________")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Bold))
        SETTING_DOCUMENT.Write(vbCr & "校核:_______________日期_______________")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14.0F, FontStyle.Bold))
        SETTING_DOCUMENT.Write(vbCr & "审核:_______________日期_______________")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("")
        ' The company name is added only when ChkCover is checked. The text box content is written
        ' as it stands, so an empty box gives an empty centered line.
        If ChkCover.Checked Then
            SETTING_DOCUMENT.SetFont(New Font("宋体", 18.0F, FontStyle.Bold))
            SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
            SETTING_DOCUMENT.WriteLine(TxtCompanyName.Text)
        End If
    End Sub

#Region "计算结果参数"
#End Region

End Class
