' Edits soil data held in the tables returned by StructureKit.GetData. On load it binds two EasyDB
' grids to the SoilLayerParameter and SoilParameter tables, and copies the first
' SoilExcavateParameter row into text boxes and a check box. The OK button runs SaveData, which
' accepts pending table changes, numbers new material rows through UpdateID and writes the edited
' excavation values back to that same first row before the form closes. Further helpers fill
' scratch soil tables, renumber soil rows, and draw a pressure against void-ratio chart on a Plot.
Option Compare Text
Imports System.Reflection.Assembly
Imports System.IO
Imports EasyDB

Public Class FormSoilLayerParameterInput

    ''' <summary>
    ''' The excavation fields read Rows(0) directly, so SoilExcavateParameter must already hold at
    ''' least one row when the form opens.
    ''' </summary>
    Private Sub FormSoilLayerParameterInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dbtable_Drilling.Database = StructureKit.GetData()
        ' Each AS in the column list gives a field its grid header caption.
        Dbtable_Drilling.Table("ID as [孔号],X as [坐标X(m)],Y as [坐标Y(m)],Layers as [土层信息]", "", "", "SoilLayerParameter.ID", "") = StructureKit.GetData.Tables("SoilLayerParameter")
        ' Every size is multiplied by MonitorScale so the layout keeps its proportions on scaled
        ' displays. For example, at a scale of 1.5 the layer column at index 3 becomes 855 pixels
        ' wide.
        Dbtable_Drilling.ColumnHeadersHeight = 30 * MonitorScale
        Dbtable_Drilling.RowHeadersWidth = 25 * MonitorScale
        Dbtable_Drilling.ColWidth(-1) = 60 * MonitorScale
        Dbtable_Drilling.ColWidth(0) = 40 * MonitorScale
        Dbtable_Drilling.ColWidth(3) = 570 * MonitorScale



        ' If the radio button was not already checked, this raises CheckedChanged, which shows the
        ' import button with its drawing image and caption.
        Rad_DwgLevel.Checked = True
        Dbtable_SoilParameter.Database = StructureKit.GetData()
        Dbtable_SoilParameter.Table("Name AS [土层名称],OverWaterWeight AS [水上重度(kN/m^3)],UnderWaterWeight AS [饱和重度(kN/m^3)],OverWaterPhi AS [水上摩擦角(°)],OverWaterC AS [水上粘结力(kPa)],UnderWaterPhi AS [水下摩擦角(°)],UnderWaterC AS [水下粘结力(kPa)],SideResistance As [侧摩阻力(kPa)],EndResistance As [端阻力(kPa)],M As [地基M系数(kN/m^3)],fak As [地基承载力设计值(kPa)],Es As [压缩模量(kPa)]", "", "", "", "ID>0") = StructureKit.GetData.Tables("SoilParameter")
        Dbtable_SoilParameter.DataSource = StructureKit.GetData.Tables("SoilParameter")
        Dbtable_SoilParameter.RowHeadersWidth = 25 * MonitorScale
        Dbtable_SoilParameter.ColumnHeadersHeight = 60 * MonitorScale
        Dbtable_SoilParameter.ColWidth(-1) = 60 * MonitorScale

        ' A DBNull in the first row would fail the conversion to String here.
        TextBox_LeftSlopeGradient.Text = StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("SlopeGradient1")
        TextBox_RightSlopeGradient.Text = StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("SlopeGradient2")
        TextBox_DownWidth.Text = StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("DownWidth")
        TextBox_DownLevel.Text = StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("DownLevel")
        CheckBox_IsExcavate.Checked = StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("IsExcavate")
    End Sub

    ''' <summary>
    ''' SaveData runs before Close so the text boxes are read while the form still exists.
    ''' </summary>
    Private Sub But_oK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_oK.Click
        SaveData()
        Me.Close()
    End Sub
    Private Sub But_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' UpdateID runs before the material table accepts its changes, so the newly assigned IDs are
    ''' accepted too.
    ''' </summary>
    Private Sub SaveData()
        StructureKit.GetData.Tables("SoilLayerParameter").AcceptChanges()
        UpdateID()
        StructureKit.GetData.Tables("material").AcceptChanges()

        ' Val reads only the leading number in the text. For example, "1.5m" gives 1.5 and "abc"
        ' gives 0.
        StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("SlopeGradient1") = Val(TextBox_LeftSlopeGradient.Text)
        StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("SlopeGradient2") = Val(TextBox_RightSlopeGradient.Text)
        StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("DownWidth") = Val(TextBox_DownWidth.Text)
        StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("DownLevel") = Val(TextBox_DownLevel.Text)
        ' The CheckState enum value is stored: 0 for unchecked, 1 for checked and 2 for
        ' indeterminate.
        StructureKit.GetData.Tables("SoilExcavateParameter").Rows(0)("IsExcavate") = CheckBox_IsExcavate.CheckState
    End Sub
    ''' <summary>
    ''' Rows whose ID is 0 get consecutive numbers after the current maximum, in row order. For
    ''' example, IDs 3, 0, 7, 0 become 3, 8, 7, 9.
    ''' </summary>
    Public Sub UpdateID()
        On Error Resume Next
        Dim maxID As Integer = StructureKit.GetData.Tables("material").Compute("max(ID)", "")
        For Each dr In StructureKit.GetData.Tables("material").Rows
            If dr("ID") = 0 Then
                maxID = maxID + 1
                dr("ID") = maxID
            End If
        Next
    End Sub
    ''' <summary>
    ''' The file dialog opens only when the drawing-level option is chosen; cancelling returns
    ''' quietly, and any runtime error jumps to the message at L0.
    ''' </summary>
    Private Sub But_Parameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Parameter.Click
        On Error GoTo L0

        Dim OpenFileDialogZK As New OpenFileDialog()
        If Rad_DwgLevel.Checked = True Then
            OpenFileDialogZK.Filter = "(*.DWG;*.DXF*)|*.DWG;*.DXF*"

            If OpenFileDialogZK.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim Fn As String = OpenFileDialogZK.FileName
            Else
                Return
            End If
        Else
            Return
        End If
        Exit Sub
L0:
10:     MsgBox("文件数据错误，请检查数据文件", )


    End Sub

    ''' <summary>
    ''' Sorting puts equal values next to each other, so one pass over neighbouring pairs finds a
    ''' duplicate. For example, 3, 1, 3 sorts to 1, 3, 3 and returns True. Values become Integer
    ''' when added, so 2.4 and 2.0 both count as 2, and a table with zero or one row returns False.
    ''' </summary>
    Public Function IsTableHasSameAxis(ByRef Atable As DataTable, ByRef Name As String) As Boolean

        Dim mList As New List(Of Integer)
        For Each row As DataRow In Atable.Rows
            mList.Add(row(Name))
        Next

        mList.Sort()

        For i As Integer = 0 To mList.Count - 2
            If mList(i) = mList(i + 1) Then
                IsTableHasSameAxis = True
                Exit Function
            End If
        Next
        IsTableHasSameAxis = False
        Return IsTableHasSameAxis
    End Function

    ''' <summary>
    ''' The 11 vertical lines split the P range into tenths. Labels appear where the product is
    ''' zero, at i = 0, 2, 5, 8 and 10, so a range of 0 to 100 is labelled at 0, 20, 50, 80 and 100.
    ''' </summary>
    Public Sub SetLineAndText(ByRef PlotPE As Plot, ByVal MAX_P As Double, ByVal MIN_P As Double, ByVal MAX_E As Double, ByVal MIN_E As Double, ByVal CurrentSoilID As Integer)
        On Error Resume Next

        Dim i As Integer
        For i = 0 To 10
            PlotPE.DrawLine(MIN_P + (MAX_P - MIN_P) / 10 * i, MAX_E, MIN_P + (MAX_P - MIN_P) / 10 * i, MIN_E)
            If i * (i - 2) * (i - 5) * (i - 8) * (i - 10) = 0 Then PlotPE.DrawText(MIN_P + (MAX_P - MIN_P) / 10 * i, MIN_P + (MAX_P - MIN_P) / 10 * i, MIN_E)
        Next
        ' For example, MAX_E 0.95 and MIN_E 0.62 give m = 9 - 6 + 1 = 4. That makes a step of
        ' 0.0825 and five lines from 0.62 to 0.95, each labelled with three decimals a tenth of
        ' the P range left of MIN_P.
        Dim m As Integer = Int(MAX_E * 10) - Int(MIN_E * 10) + 1
        For i = 0 To m
            PlotPE.DrawLine(MIN_P, MIN_E + (MAX_E - MIN_E) / (Int(MAX_E * 10) - Int(MIN_E * 10) + 1) * i, MAX_P, MIN_E + (MAX_E - MIN_E) / (Int(MAX_E * 10) - Int(MIN_E * 10) + 1) * i)
            PlotPE.DrawText(Format(MIN_E + (MAX_E - MIN_E) / (Int(MAX_E * 10) - Int(MIN_E * 10) + 1) * i, "0.000"), MIN_P + (MIN_P - MAX_P) / 10, MIN_E + (MAX_E - MIN_E) / (Int(MAX_E * 10) - Int(MIN_E * 10) + 1) * i)
        Next
        ' The font changes only after the grid labels are drawn, so only the two axis titles use
        ' it.
        PlotPE.TextFont = New System.Drawing.Font("宋体", 12, FontStyle.Regular)
        PlotPE.DrawText("P(kPa)", MIN_P + (MAX_P - MIN_P) / 2, MIN_E - (MAX_E - MIN_E) / 10)
        PlotPE.DrawText("孔隙比e", MIN_P - (MAX_P - MIN_P) / 10, MAX_E + (MAX_E - MIN_E) / 10)
        PlotPE.SetColor(Drawing.Color.Red)
        ' The red curve joins consecutive SoilEP rows for this soil in Select order; with fewer
        ' than two rows, nothing is drawn.
        m = StructureKit.GetData.Tables("SoilEP").Select("ID=" & CurrentSoilID).Length - 1
        For i = 1 To m
            PlotPE.DrawLine(StructureKit.GetData.Tables("SoilEP").Select("ID=" & CurrentSoilID)(i - 1)("P"), StructureKit.GetData.Tables("SoilEP").Select("ID=" & CurrentSoilID)(i - 1)("E"), StructureKit.GetData.Tables("SoilEP").Select("ID=" & CurrentSoilID)(i)("P"), StructureKit.GetData.Tables("SoilEP").Select("ID=" & CurrentSoilID)(i)("E"))
        Next
    End Sub
    ''' <summary>
    ''' Clears TempSoilParameter1 to 5 and refills each one with the ID and Name of every
    ''' SoilParameter row; errors are ignored and execution carries on.
    ''' </summary>
    Public Sub createTempSoil()
        On Error Resume Next
        Dim i As Integer
        For i = 1 To 5
            Dim Atable As DataTable, Row As DataRow
            Atable = StructureKit.GetData.Tables("TempSoilParameter" & i)
            Atable.Clear()
            For Each dr As DataRow In StructureKit.GetData.Tables("SoilParameter").Rows
                Row = Atable.Rows.Add() : Row("ID") = dr("ID") : Row("Name") = dr("Name")
            Next
        Next
    End Sub
    ''' <summary>
    ''' Renumbers the SoilParameter rows 1, 2, 3 and so on, in their current row order.
    ''' </summary>
    Private Sub Dbtable_SoildPhysicalIndicators_Cell_Changed()
        Dim I As Integer = 0
        For Each dr As DataRow In StructureKit.GetData.Tables("SoilParameter").Rows
            I += 1
            dr("ID") = I
        Next
    End Sub

    ''' <summary>
    ''' Visibility follows Rad_DwgLevel alone; the Rad_ZK branch changes only the image and caption.
    ''' </summary>
    Private Sub Rad_DwgLevel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_ZK.CheckedChanged, Rad_DwgLevel.CheckedChanged
        If Rad_DwgLevel.Checked Then
            But_Parameter.Visible = True
            But_Parameter.Image = Pic1.Image
            But_Parameter.Text = "导入地层图形文件"
        Else
            But_Parameter.Visible = False
        End If
        If Rad_ZK.Checked Then
            But_Parameter.Image = Pic3.Image
            But_Parameter.Text = "输入地层钻孔信息"
        End If

    End Sub

    Private Sub But_Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Help.Click

        ' The help file is found beside the executing assembly, so the current directory has no
        ' effect.
        Dim DirectoryAPP As String = Path.GetDirectoryName(GetExecutingAssembly.Location)
        Help.ShowHelp(Me, DirectoryAPP & "\TSJCJGhelp.chm", HelpNavigator.Topic, "参数输入.htm")
    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub
End Class
