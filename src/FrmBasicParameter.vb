' Lets the user edit the wall's analysis inputs, which are held in the DataSet from
' EasyDB.StructureKit.GetData: structure grade and seismic values, water levels and waves, soil
' e-p curves, and the soil layers under the wall. Load fills the controls from the tables, and
' ButOK writes the base and water values back before calling EasyDB.CreateLoads and closing. The
' closing handler then calls CreateLoads again and refreshes the main form's tree. The soil-layer
' button derives averaged layers, friction and cohesion, and a bearing value from the bucket's
' position. Option Compare Text makes every string comparison here case-insensitive, including the
' tab-name checks.
Option Compare Text

Imports Easy

Public Class FrmBasicParameter
    ''' <summary>
    ''' Fetched once in Load and used by every Show and Save method. Most reads and writes go
    ''' through row 0 of their table, so each table is expected to hold at least one row.
    ''' </summary>
    Private mydataset As DataSet
    ''' <summary>
    ''' Closing calls Command_tree_Ini on this form; if it is Nothing, On Error Resume Next skips
    ''' that call.
    ''' </summary>
    Public Mainformshow As MainForm
    ''' <summary>
    ''' Index of the tab that was selected before the current one, so the tab handler can tell when
    ''' the user leaves tab 2.
    ''' </summary>
    Private PreTabIndex As Integer

    ''' <summary>
    ''' Runs on every close, including the one started by ButOK, so on that path CreateLoads runs
    ''' twice. Each failing statement is skipped, so the later steps still run.
    ''' </summary>
    Private Sub FrmBasicParameter_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        EasyDB.CreateLoads()
        Mainformshow.Command_tree_Ini()

        DbtableEPParameter.Clear()
        DbtableSoilLayer.Clear()
    End Sub

    ''' <summary>
    ''' The dataset must be fetched first because every Show method reads mydataset. PreTabIndex
    ''' starts at 0 to match the first tab.
    ''' </summary>
    Private Sub FrmBasicParameter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mydataset = EasyDB.StructureKit.GetData
        Me.PreTabIndex = 0
        Me.ShowBaseParameter()
        Me.ShowWaterParameter()
        Me.ShowSoilParameter()
        Me.ShowSoilLayer()
    End Sub

    ''' <summary>
    ''' The groyne list runs from 1 to the largest GroyneID, so a maximum of 3 gives 1, 2, 3; the
    ''' bucket list is a fixed 1 to 100. The remaining values come from row 0 of WallCommon,
    ''' BucketParameter and WallAnalyseParameter. Because of On Error Resume Next, a missing column
    ''' or null value skips only that assignment.
    ''' </summary>
    Sub ShowBaseParameter()
        On Error Resume Next

        Me.CBOGroyneNumber.Items.Clear()
        ' On an empty table, Compute returns a null value that cannot convert, so the statement is
        ' skipped, d_gn stays 0 and no items are added.
        Dim d_gn As Integer = mydataset.Tables("GroyneParameter").Compute("Max(GroyneID)", "")
        For i As Integer = 1 To d_gn
            Me.CBOGroyneNumber.Items.Add(i)
        Next
        Me.CBOGroyneNumber.SelectedText = mydataset.Tables("BucketParameter").Rows(0).Item("ComputerGroyneNumber")

        Me.CBOBucketNumber.Items.Clear()
        For i As Integer = 1 To 100
            Me.CBOBucketNumber.Items.Add(i)
        Next

        ' wall common
        With mydataset.Tables("WallCommon").Rows(0)
            '基本参数
            CBO_JGDG.SelectedIndex = .Item("StructureGrade") - 1
            ' Setting CBO_JGDG's index on the line above fires its handler, which overwrites this
            ' box with the default coefficient for that grade. Assigning the stored coefficient
            ' afterwards keeps the saved value.
            TXTJGXS.Text = .Item("StructureImportanceCoeffcient1")
            TXTNMGC.Text = .Item("StructureFrontUpLevel")
            TXTBACKNMGC.Text = .Item("StructureBackUpLevel")
            CBOBucketNumber.Text = .Item("ComputerBucketNumber")
            ChK_ISDZ.Checked = .Item("WithSeismic")
            CBODZLD.Text = .Item("SeismicIntensity")
            TXTDZC.Text = .Item("SeismicC")
            ' Setting CBODZLD.Text can fire its handler, which resets Kh and Kv to the default for
            ' that intensity. Loading Kh and Kv after it keeps the stored values.
            TXTDZKH.Text = .Item("SeismicKh")
            TXTDZKV.Text = .Item("SeismicKv")

            txtGroundLoad.Text = mydataset.Tables("BucketParameter").Rows(0).Item("GroundLoad")

            ' These two lines override the groyne and bucket values set earlier from
            ' ComputerGroyneNumber and WallCommon, so the BucketParameter values are the ones
            ' shown.
            Me.CBOGroyneNumber.Text = mydataset.Tables("BucketParameter").Rows(0).Item("ComputerGroyneNumber")
            Me.CBOBucketNumber.Text = mydataset.Tables("BucketParameter").Rows(0).Item("ComputerBucketNumber")
            TxtWallfrictionCoeffcient.Text = mydataset.Tables("BucketParameter").Rows(0).Item("frictionCoeffcient")
            TxtWallCohesiveCoeffcient.Text = mydataset.Tables("BucketParameter").Rows(0).Item("CohesiveCoeffcient")
            TxtFoundationmbCoeff.Text = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationmbCoeff")
            TxtFoundationmdCoeff.Text = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationmdCoeff")
            TxtWallfak.Text = mydataset.Tables("BucketParameter").Rows(0).Item("fak")
            TXTResistanceCoefficient.Text = mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationResitanceCoefficient")
        End With
    End Sub

    ''' <summary>
    ''' Maps index 0 to 1.1 and index 1 to 1.0, and every other index, including -1, to 0.9.
    ''' SaveBaseParameter stores the index plus 1 as the grade, so grades 1 to 3 match indexes 0 to
    ''' 2.
    ''' </summary>
    Private Sub CBO_JGDG_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBO_JGDG.SelectedIndexChanged

        If CBO_JGDG.SelectedIndex = 0 Then
            TXTJGXS.Text = 1.1
        ElseIf CBO_JGDG.SelectedIndex = 1 Then
            TXTJGXS.Text = 1
        Else
            TXTJGXS.Text = 0.9
        End If
    End Sub

    ''' <summary>
    ''' Only indexes 0 to 4 change the boxes, and Kh and Kv always get the same value, from 0.1 to
    ''' 0.4. Any other index leaves both boxes as they are.
    ''' </summary>
    Private Sub CBODZLD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBODZLD.SelectedIndexChanged
        If CBODZLD.SelectedIndex = 0 Then
            TXTDZKH.Text = 0.1
            TXTDZKV.Text = 0.1
        ElseIf CBODZLD.SelectedIndex = 1 Then
            TXTDZKH.Text = 0.15
            TXTDZKV.Text = 0.15
        ElseIf CBODZLD.SelectedIndex = 2 Then
            TXTDZKH.Text = 0.2
            TXTDZKV.Text = 0.2
        ElseIf CBODZLD.SelectedIndex = 3 Then
            TXTDZKH.Text = 0.3
            TXTDZKV.Text = 0.3
        ElseIf CBODZLD.SelectedIndex = 4 Then
            TXTDZKH.Text = 0.4
            TXTDZKV.Text = 0.4
        End If

    End Sub

    ''' <summary>
    ''' Mirrors ShowBaseParameter. Val reads the leading number, so "12.5m" is saved as 12.5 and
    ''' non-numeric text is saved as 0 rather than raising an error.
    ''' </summary>
    Public Sub SaveBaseParameter()
        On Error Resume Next

        With mydataset.Tables("WallCommon").Rows(0)
            '基本参数
            .Item("StructureGrade") = CBO_JGDG.SelectedIndex + 1
            .Item("StructureImportanceCoeffcient1") = Val(TXTJGXS.Text)
            .Item("StructureFrontUpLevel") = Val(TXTNMGC.Text)
            .Item("StructureBackUpLevel") = Val(TXTBACKNMGC.Text)
            .Item("WithSeismic") = ChK_ISDZ.Checked
            ' The intensity is saved from the combo's text through Val, not from its index, so
            ' text "8" is saved as 8.
            .Item("SeismicIntensity") = Val(CBODZLD.Text)
            .Item("SeismicC") = Val(TXTDZC.Text)
            .Item("SeismicKh") = Val(TXTDZKH.Text)
            .Item("SeismicKv") = Val(TXTDZKV.Text)
        End With
        mydataset.Tables("BucketParameter").Rows(0).Item("GroundLoad") = Val(txtGroundLoad.Text)


        mydataset.Tables("BucketParameter").Rows(0).Item("ComputerGroyneNumber") = Val(Me.CBOGroyneNumber.Text)
        mydataset.Tables("BucketParameter").Rows(0).Item("ComputerBucketNumber") = Val(Me.CBOBucketNumber.Text)
        mydataset.Tables("BucketParameter").Rows(0).Item("frictionCoeffcient") = Val(TxtWallfrictionCoeffcient.Text)
        mydataset.Tables("BucketParameter").Rows(0).Item("CohesiveCoeffcient") = Val(TxtWallCohesiveCoeffcient.Text)
        mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationmbCoeff") = Val(TxtFoundationmbCoeff.Text)
        mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationmdCoeff") = Val(TxtFoundationmdCoeff.Text)
        mydataset.Tables("BucketParameter").Rows(0).Item("fak") = Val(TxtWallfak.Text)
        mydataset.Tables("WallAnalyseParameter").Rows(0).Item("FoundationResitanceCoefficient") = Val(TXTResistanceCoefficient.Text)

        ' The bucket number text goes into the filter as it is. If no matching row is found,
        ' DownBucketHeight keeps its old value.
        Dim sdr As DataRow() = mydataset.Tables("BucketArrayResult").Select("GroyneID=" & Val(Me.CBOGroyneNumber.Text) & " and index=" & CBOBucketNumber.Text)
        If sdr.Count <> 0 Then
            ' For example, a DownBucketFloorLevel of 5.0 and a matched row height of 12.0 store
            ' -7.0.
            mydataset.Tables("BucketParameter").Rows(0).Item("DownBucketHeight") = mydataset.Tables("BucketParameter").Rows(0).Item("DownBucketFloorLevel") - sdr(0).Item("DownBucketHeight")
        End If
    End Sub

#Region "Water Parameter"

    ''' <summary>
    ''' The four-slot control arrays are indexed by the row's ID minus 1, so WaterLevel rows with
    ''' IDs 1 to 4 fill slots 0 to 3. An ID outside that range raises an error, which is skipped for
    ''' that statement only.
    ''' </summary>
    Sub ShowWaterParameter()
        On Error Resume Next

        Dim TXTWaveH As TextBox() = New TextBox() {TxtWaveH1, TxtWaveH2, TxtWaveH3, TxtWaveH4}
        Dim TXTWaveL As TextBox() = New TextBox() {TxtWaveL1, TxtWaveL2, TxtWaveL3, TxtWaveL4}
        Dim TXTWaveT As TextBox() = New TextBox() {TxtWaveT1, TxtWaveT2, TxtWaveT3, TxtWaveT4}
        Dim CHKWave As CheckBox() = New CheckBox() {CHKWave1, CHKWave2, CHKWave3, CHKWave4}
        Dim TXTSW As TextBox() = New TextBox() {TXTSW0, TXTSW1, TXTSW2, TXTSW3}
        Dim CHKlevel As CheckBox() = New CheckBox() {ChK_SW0, CHK_SW1, CHK_SW2, CHK_SW3}
        For Each d_row As DataRow In mydataset.Tables("WaterLevel").Rows
            TXTWaveH(d_row.Item("ID") - 1).Text = d_row.Item("WaveH")
            TXTWaveL(d_row.Item("ID") - 1).Text = d_row.Item("WaveL")
            TXTWaveT(d_row.Item("ID") - 1).Text = d_row.Item("WaveT")
            CHKWave(d_row.Item("ID") - 1).Checked = d_row.Item("CheckWave")

            TXTSW(d_row.Item("ID") - 1).Text = d_row.Item("WaterLevel")
            CHKlevel(d_row.Item("ID") - 1).Checked = d_row.Item("CheckWater")
        Next

        TXTSZD.Text = mydataset.Tables("WallCommon").Rows(0).Item("WaterWeight")
    End Sub

    ''' <summary>
    ''' Uses the same ID-minus-1 mapping as ShowWaterParameter. Only rows already in WaterLevel are
    ''' updated; no rows are added.
    ''' </summary>
    Sub SaveWaterParameter()
        On Error Resume Next


        Dim TXTWaveH As TextBox() = New TextBox() {TxtWaveH1, TxtWaveH2, TxtWaveH3, TxtWaveH4}
        Dim TXTWaveL As TextBox() = New TextBox() {TxtWaveL1, TxtWaveL2, TxtWaveL3, TxtWaveL4}
        Dim TXTWaveT As TextBox() = New TextBox() {TxtWaveT1, TxtWaveT2, TxtWaveT3, TxtWaveT4}
        Dim CHKWave As CheckBox() = New CheckBox() {CHKWave1, CHKWave2, CHKWave3, CHKWave4}

        Dim TXTSW As TextBox() = New TextBox() {TXTSW0, TXTSW1, TXTSW2, TXTSW3}
        Dim CHKlevel As CheckBox() = New CheckBox() {ChK_SW0, CHK_SW1, CHK_SW2, CHK_SW3}

        For Each d_row As DataRow In mydataset.Tables("WaterLevel").Rows
            d_row.Item("WaveH") = Val(TXTWaveH(d_row.Item("ID") - 1).Text)
            d_row.Item("WaveL") = Val(TXTWaveL(d_row.Item("ID") - 1).Text)
            d_row.Item("WaveT") = Val(TXTWaveT(d_row.Item("ID") - 1).Text)
            d_row.Item("CheckWave") = CHKWave(d_row.Item("ID") - 1).Checked

            d_row.Item("WaterLevel") = Val(TXTSW(d_row.Item("ID") - 1).Text)
            d_row.Item("CheckWater") = CHKlevel(d_row.Item("ID") - 1).Checked

        Next

        mydataset.Tables("WallCommon").Rows(0).Item("WaterWeight") = Val(TXTSZD.Text)

    End Sub

#End Region

#Region "Soil Compress Parameter"
    ''' <summary>
    ''' Binding a DataTable binds its DefaultView, so the row filter keeps soils with ID 0 or less
    ''' out of the combo. Binding and setting the index raise the combo's change event, and
    ''' ShowEp(1) then shows soil ID 1 whatever the first row is. This method has no On Error Resume
    ''' Next, so an error here escapes from Load.
    ''' </summary>
    Sub ShowSoilParameter()
        mydataset.Tables("SoilParameter").DefaultView.RowFilter = "ID>0"
        Me.CboSoil.DataSource = mydataset.Tables("SoilParameter")
        Me.CboSoil.DisplayMember = "Name"
        Me.CboSoil.ValueMember = "ID"
        Me.CboSoil.SelectedIndex = 0
        ShowEp(1)
        createTempSoil()
    End Sub

    ''' <summary>
    ''' The join condition links each layer's SoilID to a soil's ID, so the grid shows the soil name
    ''' beside the bottom level. Column widths are scaled by EasyDB.MonitorScale, and column 0 is
    ''' made wider than the rest.
    ''' </summary>
    Sub ShowSoilLayer()
        On Error Resume Next
        DbtableSoilLayer.Database = mydataset
        DbtableSoilLayer.Table("SoilParameter.Name AS [土层名称]" &
                                       ",DownLevel AS [底部高程(m)]", "SoilParameter", "SoilParameter.ID=UnderWallSoilLayer.SoilID", "", "") = mydataset.Tables("UnderWallSoilLayer")
        DbtableSoilLayer.ColWidth(-1) = 60 * EasyDB.MonitorScale
        DbtableSoilLayer.ColWidth(0) = 200 * EasyDB.MonitorScale
    End Sub

    ''' <summary>
    ''' The count check skips events raised while the combo is still empty during binding. Other
    ''' conversion errors from SelectedValue are skipped by On Error Resume Next.
    ''' </summary>
    Private Sub CboSoil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboSoil.SelectedIndexChanged
        On Error Resume Next
        If CboSoil.Items.Count > 0 Then

            ShowEp(CboSoil.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Shows only the SoilEP points whose ID matches SoilID, with the first column read-only. It
    ''' ends with redrawep so the chart matches the grid.
    ''' </summary>
    Sub ShowEp(ByVal SoilID As Integer)
        On Error Resume Next

        DbtableEPParameter.Table("Index AS [编号]," &
                                       "P AS [P(kPa)]," &
                                       "e AS [孔隙比e]", "", "", "", "SoilEP.ID=" & SoilID) = mydataset.Tables("SoilEP")

        DbtableEPParameter.RowHeadersWidth = 10 * EasyDB.MonitorScale
        DbtableEPParameter.ColumnEnabled(0) = False
        DbtableEPParameter.ColWidth(-1) = 60 * EasyDB.MonitorScale
        DbtableEPParameter.DefaultValue("id") = SoilID
        redrawep()

    End Sub
    Sub DbtableEPParameter_changed() Handles DbtableEPParameter.Cell_Changed, DbtableEPParameter.Cell_Menupaste
        ' redrawep's AcceptChanges resets the grid while it commits the edit; the grid then commits
        ' it again and raises Cell_Changed anew, so a change raised during the redraw is skipped.
        Static Drawing As Boolean
        ' Static keeps Drawing between calls, which is what lets the nested call see the flag.
        If Drawing Then Return
        Drawing = True
        redrawep()
        Drawing = False
    End Sub
    ''' <summary>
    ''' Reads the soil from the combo, not from a parameter, and draws nothing while the value is 0.
    ''' AcceptChanges commits pending grid edits before TableComputer finds the P and e extents for
    ''' this soil.
    ''' </summary>
    Sub redrawep()
        On Error Resume Next
        If CboSoil.SelectedValue = 0 Then
            Return
        End If

        Dim SoilID As Integer = CboSoil.SelectedValue

        Dim MAX_P As Double
        Dim MIN_P As Double
        Dim MAX_E As Double
        Dim MIN_E As Double

        mydataset.Tables("SoilEP").AcceptChanges()
        TableComputer.MAX_TABLE_CONDITION("SoilEP", "P", MAX_P, "ID=" & SoilID)
        TableComputer.MIN_TABLE_CONDITION("SoilEP", "P", MIN_P, "ID=" & SoilID)
        TableComputer.MAX_TABLE_CONDITION("SoilEP", "E", MAX_E, "ID=" & SoilID)
        TableComputer.MIN_TABLE_CONDITION("SoilEP", "E", MIN_E, "ID=" & SoilID)

        ' A single point, or points with equal P or equal e, gives a zero product. In that case
        ' the axes fall back to P 0 to 100 and e 0 to 1.
        If Math.Abs((MAX_E - MIN_E) * (MAX_P - MIN_P)) < 0.01 Then

            MAX_E = 1
            MIN_E = 0
            MAX_P = 100
            MIN_P = 0
        End If
        ' Each axis gets a fifth of its range as margin on both sides. For example, P 0 to 100
        ' gives X from -20 to 120, and e 0.6 to 1.0 gives Y from 0.52 to 1.08.
        Dim MAX_Y As Double = MAX_E + (MAX_E - MIN_E) / 5
        Dim MAX_X As Double = MAX_P + (MAX_P - MIN_P) / 5
        Dim MIN_Y As Double = MIN_E - (MAX_E - MIN_E) / 5
        Dim MIN_X As Double = MIN_P - (MAX_P - MIN_P) / 5

        ' Refreshing the picture box first clears the previous soil's chart before the new Plot
        ' draws on it.
        Me.PictureBox1.Refresh()
        Dim PlotPE As New Plot(PictureBox1)
        PlotPE.Scale(MIN_X, MAX_Y, MAX_X, MIN_Y, False)
        PlotPE.SetColor(Color.Black)
        PlotPE.TextFont = New Font("宋体", 8, FontStyle.Regular)
        PlotPE.Brush = New SolidBrush(Color.Black)

        SetLineAndText(PlotPE, MAX_P, MIN_P, MAX_E, MIN_E, SoilID)

        PlotPE.Fresh()
    End Sub

    ''' <summary>
    ''' Draws 11 vertical lines at tenths of the P range, labelled only where i is 0, 2, 5, 8 or 10,
    ''' because only then is the product zero. For example, P 0 to 200 gives labels 0, 40, 100, 160
    ''' and 200.
    ''' </summary>
    Sub SetLineAndText(ByRef PlotPE As Plot, ByVal MAX_P As Double, ByVal MIN_P As Double, ByVal MAX_E As Double, ByVal MIN_E As Double, ByVal CurrentSoilID As Integer)
        On Error Resume Next

        For i As Integer = 0 To 10
            PlotPE.DrawLine(MIN_P + (MAX_P - MIN_P) / 10 * i, MAX_E, MIN_P + (MAX_P - MIN_P) / 10 * i, MIN_E)
            If i * ((i - 2) * (i - 5) * (i - 8) * (i - 10)) = 0 Then
                PlotPE.DrawText(CStr(MIN_P + (MAX_P - MIN_P) / 10 * i), MIN_P + (MAX_P - MIN_P) / 10 * i, MIN_E)
            End If
        Next

        Dim m As Integer = Int(MAX_E * 10) - Int(MIN_E * 10) + 1

        For i As Integer = 0 To m
            PlotPE.DrawLine(MIN_P, MIN_E + (MAX_E - MIN_E) / (Int(MAX_E * 10) - Int(MIN_E * 10) + 1) * i, MAX_P, MIN_E + (MAX_E - MIN_E) / (Int(MAX_E * 10) - Int(MIN_E * 10) + 1) * i)
            PlotPE.DrawText(Format(MIN_E + (MAX_E - MIN_E) / (Int(MAX_E * 10) - Int(MIN_E * 10) + 1) * i, "0.000"), MIN_P + (MIN_P - MAX_P) / 10, MIN_E + (MAX_E - MIN_E) / (Int(MAX_E * 10) - Int(MIN_E * 10) + 1) * i)
        Next

        PlotPE.TextFont = New Font("宋体", 12, FontStyle.Regular)

        PlotPE.DrawText("P(kPa)", MIN_P + (MAX_P - MIN_P) / 2, MIN_E - (MAX_E - MIN_E) / 10)
        PlotPE.DrawText("孔隙比e", MIN_P - (MAX_P - MIN_P) / 10, MAX_E + (MAX_E - MIN_E) / 10)

        ' The red curve joins the points in the order Select returns them, not sorted by P. With
        ' fewer than two points, cnt is 0 or less and no segment is drawn.
        PlotPE.SetColor(Color.Red)
        Dim cnt As Integer = mydataset.Tables("SoilEP").Select("ID=" & CurrentSoilID).Length - 1

        For i As Integer = 1 To cnt
            PlotPE.DrawLine(mydataset.Tables("SoilEP").Select("ID=" & CurrentSoilID)(i - 1).Item("P"), mydataset.Tables("SoilEP").Select("ID=" & CurrentSoilID)(i - 1).Item("E"), mydataset.Tables("SoilEP").Select("ID=" & CurrentSoilID)(i).Item("P"), mydataset.Tables("SoilEP").Select("ID=" & CurrentSoilID)(i).Item("E"))
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds TempSoilParameter1 to TempSoilParameter5 as ID and Name copies of SoilParameter.
    ''' Clearing each table first prevents duplicates on repeat calls. It walks Rows rather than the
    ''' filtered view, so soils with ID 0 are copied too.
    ''' </summary>
    Sub createTempSoil()
        On Error Resume Next
        For i As Integer = 1 To 5

            Dim dt As DataTable = mydataset.Tables("TempSoilParameter" & CStr(i))
            dt.Clear()
            For Each d_row As DataRow In mydataset.Tables("SoilParameter").Rows
                Dim d_rowDest As DataRow = dt.Rows.Add()
                d_rowDest.Item("ID") = d_row.Item("ID")
                d_rowDest.Item("Name") = d_row.Item("Name")

            Next
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Steps forward through the tabs by name; on the ground tab nothing happens.
    ''' </summary>
    Private Sub ButDown_Click(sender As Object, e As EventArgs) Handles ButDown.Click
        On Error Resume Next

        If TabControl1.SelectedTab.Name = "TabPageBaseParameter" Then
            TabControl1.SelectedTab = TabPageWaterParameter
        ElseIf TabControl1.SelectedTab.Name = "TabPageWaterParameter" Then
            TabControl1.SelectedTab = TabPageSoilParameter
        ElseIf TabControl1.SelectedTab.Name = "TabPageSoilParameter" Then
            TabControl1.SelectedTab = TabPageGroundParameter
        End If
    End Sub

    ''' <summary>
    ''' The test runs before PreTabIndex is updated, so the temporary soil tables are rebuilt when
    ''' the user leaves tab 2, not when they enter it.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        On Error Resume Next
        If Me.PreTabIndex = 2 Then
            createTempSoil()
        End If

        Me.PreTabIndex = TabControl1.SelectedIndex
    End Sub

    ''' <summary>
    ''' The reverse of ButDown; on the base tab nothing happens.
    ''' </summary>
    Private Sub ButUP_Click(sender As Object, e As EventArgs) Handles ButUP.Click
        On Error Resume Next
        If TabControl1.SelectedTab.Name = "TabPageGroundParameter" Then
            TabControl1.SelectedTab = TabPageSoilParameter
        ElseIf TabControl1.SelectedTab.Name = "TabPageSoilParameter" Then
            TabControl1.SelectedTab = TabPageWaterParameter
        ElseIf TabControl1.SelectedTab.Name = "TabPageWaterParameter" Then
            TabControl1.SelectedTab = TabPageBaseParameter
        End If
    End Sub

    ''' <summary>
    ''' Only the base and water values are written back here. Closing then runs FormClosing, which
    ''' calls CreateLoads again and refreshes the main form's tree.
    ''' </summary>
    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        On Error Resume Next
        Me.SaveBaseParameter()
        SaveWaterParameter()
        EasyDB.CreateLoads()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Finds the selected bucket's centre from its Axis string and averages the soil mesh at that
    ''' point, using half of DownBucketL. It then rewrites UnderWallSoilLayer, fills the friction
    ''' and cohesion boxes, and computes the bearing value. There is no error handler here, so
    ''' failures escape from the click.
    ''' </summary>
    Private Sub ButtonSoilLayerSolve_Click(sender As Object, e As EventArgs) Handles ButtonSoilLayerSolve.Click

        Dim KNYC As DataRow


        Dim AxisKit As New EsAxis

        Dim SoilNameList As New List(Of String)

        Dim dr As DataRow() = mydataset.Tables("BucketArrayResult").Select("GroyneID=" & Val(CBOGroyneNumber.Text) & " and Index=" & Me.CBOBucketNumber.Text)

        ' Without a matching bucket row there is no axis to measure from, so the method stops
        ' after the message.
        If dr.Length = 0 Then
            MsgBox("未找到计算圆桶信息，请确认防波堤布置中有" & CBOBucketNumber.Text & "结构")
            Exit Sub
        Else
            KNYC = dr(0)
            AxisKit.SetString(KNYC.Item("Axis"))
        End If


        Dim WidthofBucket As Double = mydataset.Tables("BucketParameter").Rows(0).Item("DownBucketL")
        Dim DEMParameter As EasyTool.EsTLSoilDEMParameter
        DEMParameter = EasyDB.GetSoilDEMParameter(mydataset, Val(Me.CBOGroyneNumber.Text))

        Dim LayerMeshList As List(Of EasyTool.EsTLLayerMesh)
        LayerMeshList = EasyDB.GetSoilLayerMesh(mydataset, DEMParameter)

        Dim SoilDictionary As Dictionary(Of String, EasyTool.EsTLSoil)
        SoilDictionary = EasyDB.GetSoilParameters(mydataset)
        ' The last mesh entry is removed and not passed to GetAverageLayer.
        LayerMeshList.RemoveAt(LayerMeshList.Count - 1)
        Dim SoilLayerList As List(Of EasyTool.EsTLSoilLayer)
        SoilLayerList = EasyTool.EsTLSoilGeometryKit.GetAverageLayer(SoilDictionary, LayerMeshList, AxisKit.x0, AxisKit.y0, WidthofBucket * 0.5)

        Dim SoilLayerTable As DataTable = mydataset.Tables("UnderWallSoilLayer")
        SoilLayerTable.Clear()
        With mydataset.Tables("BucketParameter").Rows(0)
            ' For example, a floor level of 2.0 and a wall height of 15.0 give -13.0.
            Dim HighofBucket As Double = .Item("DownBucketFloorLevel") - .Item("DownBucketWallH")

            Dim Count As Integer = 0
            For Each El As EasyTool.EsTLSoilLayer In SoilLayerList
                KNYC = SoilLayerTable.Rows.Add()
                Count = Count + 1

                KNYC.Item("SoilID") = El.Soil.ID
                KNYC.Item("Index") = Count
                KNYC.Item("DownLevel") = Math.Round(El.DownLevel, 2)
                ' The first layer always sets friction and cohesion, and any later layer whose
                ' span contains HighofBucket overwrites them, so the last match wins. For example,
                ' an underwater phi of 30 degrees gives tan = 0.577, shown as 0.58.
                If Count = 1 Or (El.DownLevel <= HighofBucket And El.UpLevel >= HighofBucket) Then

                    TxtWallfrictionCoeffcient.Text = Math.Round(Math.Tan(El.Soil.UnderWaterPhi / 180 * Math.PI), 2)
                    TxtWallCohesiveCoeffcient.Text = Math.Round(El.Soil.UnderWaterC, 2)
                End If

            Next
        End With

        Dim CHKlevel As CheckBox() = New CheckBox() {ChK_SW0, CHK_SW1, CHK_SW2, CHK_SW3}
        Dim TXTSW As TextBox() = New TextBox() {TXTSW0, TXTSW1, TXTSW2, TXTSW3}
        Dim Count_w As Integer = 0
        Dim Sum_w As Double = 0
        ' The water level is the mean of the checked levels, so checked levels of 3.5 and 1.5 give
        ' 2.5.
        For i As Integer = 0 To 3
            If CHKlevel(i).Checked Then
                Count_w = Count_w + 1
                Sum_w = Sum_w + Val(TXTSW(i).Text)
            End If
        Next


        ' If no row matches, both the bottom level and the width stay 0.
        dr = mydataset.Tables("BucketArrayResult").Select("GroyneID=" & Val(Me.CBOGroyneNumber.Text) & " and index=" & CBOBucketNumber.Text)
        Dim BucketDownFloorLevel As Double
        Dim WidthofBucketDown As Double
        If dr.Count <> 0 Then
            BucketDownFloorLevel = mydataset.Tables("BucketParameter").Rows(0).Item("DownBucketFloorLevel") - dr(0).Item("DownBucketHeight")
            WidthofBucketDown = mydataset.Tables("BucketParameter").Rows(0).Item("DownBucketL")
        End If

        Dim FoundationInputParameter As New EasyTool.EsTLFoundation
        FoundationInputParameter.B = WidthofBucketDown
        FoundationInputParameter.WaterLevel = Sum_w / Count_w
        FoundationInputParameter.FoundationBottomLevel = BucketDownFloorLevel
        FoundationInputParameter.GroundLevel = Val(TXTNMGC.Text)
        FoundationInputParameter.SoilLayers = SoilLayerList
        ' The bearing value uses the mb and md coefficients from their boxes and is rounded to 2
        ' decimals. It is written to the database only when ButOK runs SaveBaseParameter.
        TxtWallfak.Text = Math.Round(EasyTool.EsTLSoilBearingSolver.GetSoilBearing_Byfa(FoundationInputParameter, Val(TxtFoundationmbCoeff.Text), Val(TxtFoundationmdCoeff.Text)), 2)

    End Sub

    ''' <summary>
    ''' Opens the help file in the application's startup folder at the topic for this form.
    ''' </summary>
    Private Sub ButHelp_Click(sender As Object, e As EventArgs) Handles ButHelp.Click
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "参数设置.htm")
    End Sub

End Class
