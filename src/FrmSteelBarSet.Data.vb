' Moves steel bar settings between the "SteelBarSet" table of the DataSet returned by
' EasyDB.StructureKit.GetData and nine numbered rows of controls on this form. Dataini fills the
' controls when the form loads, and DataSave copies them back into the table when OK is clicked.
' Each table row's ID chooses its control row (ID minus one), so IDs must run from 1 to 9. Rows 1
' to 8 carry every field, while row 9 has only material, diameter, shape type and fy.
Option Explicit On
Partial Public Class FrmSteelBarSet
    Inherits System.Windows.Forms.Form

    Private Sub FrmSteelBarSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the form is first shown, so the controls already hold the stored values when
        ' the user sees them.
        Call Dataini()
    End Sub
    Public Sub Dataini()
        ' Sets the form's mydataset field, which DataSave also sets before writing back.
        mydataset = EasyDB.StructureKit.GetData



        ' Each array lists its controls in suffix order, so array index i is control row i+1; the
        ' Es, C1, C2, W1, W2 and minrho arrays have only eight entries.
        Dim CboSteelbarmaterial() As ComboBox = {CboSteelbarmaterial1, CboSteelbarmaterial2, CboSteelbarmaterial3, CboSteelbarmaterial4, CboSteelbarmaterial5, CboSteelbarmaterial6, CboSteelbarmaterial7, CboSteelbarmaterial8, CboSteelbarmaterial9}
        Dim CboSteelBarDiameter() As ComboBox = {CboSteelBarDiameter1, CboSteelBarDiameter2, CboSteelBarDiameter3, CboSteelBarDiameter4, CboSteelBarDiameter5, CboSteelBarDiameter6, CboSteelBarDiameter7, CboSteelBarDiameter8, CboSteelBarDiameter9}
        Dim CboSteelBarShapeType() As ComboBox = {CboSteelBarShapeType1, CboSteelBarShapeType2, CboSteelBarShapeType3, CboSteelBarShapeType4, CboSteelBarShapeType5, CboSteelBarShapeType6, CboSteelBarShapeType7, CboSteelBarShapeType8, CboSteelBarShapeType9}
        Dim TxtSteelBarFy() As TextBox = {TxtSteelBarFy1, TxtSteelBarFy2, TxtSteelBarFy3, TxtSteelBarFy4, TxtSteelBarFy5, TxtSteelBarFy6, TxtSteelBarFy7, TxtSteelBarFy8, TxtSteelBarFy9}
        Dim TxtSteelBarEs() As TextBox = {TxtSteelBarEs1, TxtSteelBarEs2, TxtSteelBarEs3, TxtSteelBarEs4, TxtSteelBarEs5, TxtSteelBarEs6, TxtSteelBarEs7, TxtSteelBarEs8}
        Dim TXTSteelBarC1() As TextBox = {TXTSteelBarC11, TXTSteelBarC21, TXTSteelBarC31, TXTSteelBarC41, TXTSteelBarC51, TXTSteelBarC61, TXTSteelBarC71, TXTSteelBarC81}
        Dim TXTSteelBarC2() As TextBox = {TXTSteelBarC12, TXTSteelBarC22, TXTSteelBarC32, TXTSteelBarC42, TXTSteelBarC52, TXTSteelBarC62, TXTSteelBarC72, TXTSteelBarC82}
        Dim TXTSteelBarW1() As TextBox = {TXTSteelBarW11, TXTSteelBarW21, TXTSteelBarW31, TXTSteelBarW41, TXTSteelBarW51, TXTSteelBarW61, TXTSteelBarW71, TXTSteelBarW81}
        Dim TXTSteelBarW2() As TextBox = {TXTSteelBarW12, TXTSteelBarW22, TXTSteelBarW32, TXTSteelBarW42, TXTSteelBarW52, TXTSteelBarW62, TXTSteelBarW72, TXTSteelBarW82}
        Dim TxtSteelBarminrho() As TextBox = {TxtSteelBarminrho1, TxtSteelBarminrho2, TxtSteelBarminrho3, TxtSteelBarminrho4, TxtSteelBarminrho5, TxtSteelBarminrho6, TxtSteelBarminrho7, TxtSteelBarminrho8}
        For Each myrow In mydataset.Tables("SteelBarSet").Rows
            Dim i As Integer
            ' ID 1 maps to index 0; an ID above 9 or below 1 indexes past the nine-element arrays
            ' and raises IndexOutOfRangeException.
            i = myrow("ID") - 1
            ' The table stores one-based codes, so a stored 2 selects the second list item (index
            ' 1); a stored 0 gives -1, which clears the selection.
            CboSteelbarmaterial(i).SelectedIndex = myrow("SteelBarMaterial") - 1
            ' Setting Text rather than SelectedIndex lets a diameter that is not in the list still
            ' appear.
            CboSteelBarDiameter(i).Text = myrow("SteelBarDiameter")
            CboSteelBarShapeType(i).SelectedIndex = myrow("SteelBarShapeType") - 1
            TxtSteelBarFy(i).Text = myrow("SteelBarfy")
            ' Keeps index 8 (ID 9) out of the eight-element arrays, so the ninth row's extra
            ' columns are neither read nor shown.
            If i < 8 Then
                TxtSteelBarEs(i).Text = myrow("SteelBarEs")
                TxtSteelBarminrho(i).Text = myrow("MinRatioOfReinforcement")
                TXTSteelBarC1(i).Text = myrow("C1")
                TXTSteelBarC2(i).Text = myrow("C2")
                TXTSteelBarW1(i).Text = myrow("MaxW1")
                TXTSteelBarW2(i).Text = myrow("MaxW2")
            End If
        Next
    End Sub
    Public Sub DataSave()
        ' The writes below go into the rows of the DataSet returned here, and nothing in this
        ' method stores that DataSet anywhere else.
        mydataset = EasyDB.StructureKit.GetData


        Dim CboSteelbarmaterial() As ComboBox = {CboSteelbarmaterial1, CboSteelbarmaterial2, CboSteelbarmaterial3, CboSteelbarmaterial4, CboSteelbarmaterial5, CboSteelbarmaterial6, CboSteelbarmaterial7, CboSteelbarmaterial8, CboSteelbarmaterial9}
        Dim CboSteelBarDiameter() As ComboBox = {CboSteelBarDiameter1, CboSteelBarDiameter2, CboSteelBarDiameter3, CboSteelBarDiameter4, CboSteelBarDiameter5, CboSteelBarDiameter6, CboSteelBarDiameter7, CboSteelBarDiameter8, CboSteelBarDiameter9}
        Dim CboSteelBarShapeType() As ComboBox = {CboSteelBarShapeType1, CboSteelBarShapeType2, CboSteelBarShapeType3, CboSteelBarShapeType4, CboSteelBarShapeType5, CboSteelBarShapeType6, CboSteelBarShapeType7, CboSteelBarShapeType8, CboSteelBarShapeType9}
        Dim TxtSteelBarFy() As TextBox = {TxtSteelBarFy1, TxtSteelBarFy2, TxtSteelBarFy3, TxtSteelBarFy4, TxtSteelBarFy5, TxtSteelBarFy6, TxtSteelBarFy7, TxtSteelBarFy8, TxtSteelBarFy9}
        Dim TxtSteelBarEs() As TextBox = {TxtSteelBarEs1, TxtSteelBarEs2, TxtSteelBarEs3, TxtSteelBarEs4, TxtSteelBarEs5, TxtSteelBarEs6, TxtSteelBarEs7, TxtSteelBarEs8}
        Dim TXTSteelBarC1() As TextBox = {TXTSteelBarC11, TXTSteelBarC21, TXTSteelBarC31, TXTSteelBarC41, TXTSteelBarC51, TXTSteelBarC61, TXTSteelBarC71, TXTSteelBarC81}
        Dim TXTSteelBarC2() As TextBox = {TXTSteelBarC12, TXTSteelBarC22, TXTSteelBarC32, TXTSteelBarC42, TXTSteelBarC52, TXTSteelBarC62, TXTSteelBarC72, TXTSteelBarC82}
        Dim TXTSteelBarW1() As TextBox = {TXTSteelBarW11, TXTSteelBarW21, TXTSteelBarW31, TXTSteelBarW41, TXTSteelBarW51, TXTSteelBarW61, TXTSteelBarW71, TXTSteelBarW81}
        Dim TXTSteelBarW2() As TextBox = {TXTSteelBarW12, TXTSteelBarW22, TXTSteelBarW32, TXTSteelBarW42, TXTSteelBarW52, TXTSteelBarW62, TXTSteelBarW72, TXTSteelBarW82}
        Dim TxtSteelBarminrho() As TextBox = {TxtSteelBarminrho1, TxtSteelBarminrho2, TxtSteelBarminrho3, TxtSteelBarminrho4, TxtSteelBarminrho5, TxtSteelBarminrho6, TxtSteelBarminrho7, TxtSteelBarminrho8}

        For Each myrow In mydataset.Tables("SteelBarSet").Rows
            Dim i As Integer
            i = myrow("ID") - 1
            ' Reverses the minus one in Dataini; with no selection, SelectedIndex is -1 and the
            ' stored code becomes 0.
            myrow("SteelBarMaterial") = CboSteelbarmaterial(i).SelectedIndex + 1
            ' Val reads only the leading number, so "16mm" stores 16, and empty or non-numeric
            ' text stores 0 without raising an error.
            myrow("SteelBarDiameter") = Val(CboSteelBarDiameter(i).Text)
            myrow("SteelBarShapeType") = CboSteelBarShapeType(i).SelectedIndex + 1
            myrow("SteelBarfy") = Val(TxtSteelBarFy(i).Text)
            ' Same eight-row limit as in Dataini, so the ninth row's extra columns keep whatever
            ' values they already had.
            If i < 8 Then
                myrow("SteelBarEs") = Val(TxtSteelBarEs(i).Text)
                myrow("MinRatioOfReinforcement") = Val(TxtSteelBarminrho(i).Text)
                myrow("C1") = Val(TXTSteelBarC1(i).Text)
                myrow("C2") = Val(TXTSteelBarC2(i).Text)
                myrow("MaxW1") = Val(TXTSteelBarW1(i).Text)
                myrow("MaxW2") = Val(TXTSteelBarW2(i).Text)

            End If
        Next

    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        ' Closes without calling DataSave, so any edits are not copied into the table.
        Me.Close()
    End Sub

    Private Sub Butok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok.Click
        ' Copies the edits into the table before the form closes, while the controls still hold
        ' the user's values.
        Call DataSave()
        Me.Close()
    End Sub


End Class
