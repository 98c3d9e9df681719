' A dialog that loads display settings (colours, fonts and scale factors) from the dataset
' returned by StructureKit.GetData into buttons, combo boxes and track bars. It writes the user's
' edits back to that dataset when Apply is pressed. The Load handler must fill the parallel
' control and field-name arrays before DataIni or SaveData index them. Colours are stored as
' comma-separated red, green and blue fractions from 0 to 1. Moving any track bar pushes all six
' scales straight into the current window's view scale.
Option Compare Text

Imports System.Windows.Forms
Imports Easy


Public Class FrmViewset

    Private mydataset As DataSet
    Public Mainformshow As MainForm


    Private Cmds() As Button

    Private Comboxs() As ComboBox
    Private fontCmds() As Button

    Private BeamComboxFields() As String
    Private FaceComboxFields() As String
    Private CmdFields() As String
    Private fontCmdFields() As String
    Private beamfontCmdFields() As String
    ''' <summary>
    ''' Shared handler for every colour button: the button's BackColor is the stored value, so the
    ''' dialog opens on it and SaveData later reads it back.
    ''' </summary>
    Private Sub cmdColor_Click(sender As Object, e As EventArgs) Handles CmdBackGroundColor.Click, cmdBeamColor.Click, cmdBeamLoadColor.Click, cmdBeamResultColor.Click, CmdFaceColor.Click, CmdFaceLoadColor.Click, CmdFaceResultColor.Click, cmdFaceNumberFontColor.Click, CmdFaceResultFontColor.Click, CmdFaceLoadFontColor.Click

        Me.ColorDialogView.Color = sender.BackColor
        If Me.ColorDialogView.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.BackColor = Me.ColorDialogView.Color
        End If

    End Sub

    Private Sub FrmViewset_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Parallel arrays: Cmds(I) is loaded from and saved to the column named CmdFields(I), so
        ' both lists must stay in the same order and length.
        Cmds = {CmdBackGroundColor, cmdBeamColor, cmdBeamLoadColor, cmdBeamResultColor, CmdFaceColor, CmdFaceLoadColor, CmdFaceResultColor}
        CmdFields = {"BackGroundColor", "BeamColor", "BeamLoadColor", "BeamResultColor", "FaceColor", "FaceLoadColor", "FaceResultColor"}
        fontCmds = {cmdFaceNumberFontColor, CmdFaceLoadFontColor, CmdFaceResultFontColor}
        fontCmdFields = {"FaceNumberFontColor", "FaceLoadFontColor", "FaceResultFontColor"}
        ' The face font-colour buttons have no beam counterparts; SaveData copies each face colour
        ' into the beam column at the same index.
        beamfontCmdFields = {"BeamNumberFontColor", "BeamLoadFontColor", "BeamResultFontColor"}

        ' DataIni fills these combo boxes from the beam font columns only, but SaveData writes
        ' each one to both the beam and the face column.
        Comboxs = {cboFaceNumberFont, CboFaceLoadFont, CboFaceResultFont}
        BeamComboxFields = {"BeamNumberFont", "BeamLoadFont", "BeamResultFont"}
        FaceComboxFields = {"FaceNumberFont", "FaceLoadFont", "FaceResultFont"}

        DataIni()
    End Sub
    ''' <summary>
    ''' 初始化
    ''' </summary>
    Public Sub DataIni()
        ' Any missing table or column, or a track bar value out of range, skips just that
        ' statement and loading continues.
        On Error Resume Next
        mydataset = StructureKit.GetData()
        If Not IsWindowsOk Then
            Exit Sub
        End If
        With mydataset.Tables("ShowSetColor").Rows(0)
            For I As Integer = 0 To CmdFields.Length - 1
                Cmds(I).BackColor = GetColorFromString(.Item(CmdFields(I)))

            Next
        End With
        With mydataset.Tables("ShowSetFont").Rows(0)
            For I As Integer = 0 To fontCmdFields.Length - 1
                fontCmds(I).BackColor = GetColorFromString(.Item(fontCmdFields(I)))

            Next
        End With
        For I4 As Integer = 0 To BeamComboxFields.Length - 1
            Comboxs(I4).Text = mydataset.Tables("ShowSetFont").Rows(0).Item(BeamComboxFields(I4))
        Next
        With mydataset.Tables("ShowScale").Rows(0)
            ' Each scale is stored as 2^(slider-10), so the slider position is log2(scale)+10. For
            ' example, a scale of 4 gives 2+10=12, and a scale of 1 gives 10.
            TkBCoordinateScale.Value = Math.Log(.Item("CoordinateScale")) / Math.Log(2) + 10
            TkBNodeSupportScale.Value = Math.Log(.Item("NodeSupportScale")) / Math.Log(2) + 10
            TkBFoundationScale.Value = Math.Log(.Item("FoundationScale")) / Math.Log(2) + 10
            TkBLoadScale.Value = Math.Log(.Item("LoadScale")) / Math.Log(2) + 10
            Dim t As Integer = Math.Log(mydataset.Tables("ShowSetResult").Rows(0)("ResultScale")) / Math.Log(2) + 10
            ' Widens the result slider's range when the stored result scale needs a position above
            ' 20, so setting its Value does not fall outside Maximum.
            TkBResultScale.Maximum = Math.Max(20, t)
            TkBResultScale.Value = Math.Log(mydataset.Tables("ShowSetResult").Rows(0)("ResultScale")) / Math.Log(2) + 10
            TkBLocalCoordinate.Value = Math.Log(.Item("LocalCoordinateScale")) / Math.Log(2) + 10
        End With
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "辅助功能.htm")
    End Sub
    Public Sub SaveData()

        If Not IsWindowsOk Then
            Exit Sub
        End If
        With mydataset.Tables("ShowSetColor").Rows(0)
            For I As Integer = 0 To CmdFields.Length - 1
                .Item(CmdFields(I)) = GetStringFromColor(Cmds(I).BackColor)
            Next
        End With
        With mydataset.Tables("ShowSetFont").Rows(0)
            For I As Integer = 0 To fontCmdFields.Length - 1
                .Item(fontCmdFields(I)) = GetStringFromColor(fontCmds(I).BackColor)
                ' Beam and face font colours are kept identical.
                .Item(beamfontCmdFields(I)) = GetStringFromColor(fontCmds(I).BackColor)
            Next
        End With
        With mydataset.Tables("ShowSetFont").Rows(0)
            For I As Integer = 0 To BeamComboxFields.Length - 1
                .Item(BeamComboxFields(I)) = Comboxs(I).Text
                .Item(FaceComboxFields(I)) = Comboxs(I).Text
            Next
        End With
    End Sub


    ''' <summary>
    ''' Expects "r,g,b" fractions. For example, "1,0.5,0" gives 255, 127.5 (rounded to 128 on
    ''' conversion) and 0.
    ''' </summary>
    Public Function GetColorFromString(ColorStr As String) As Color
        Dim S As String() = Split(ColorStr, ",")
        Return Color.FromArgb(Double.Parse(S(0)) * 255,
                              Double.Parse(S(1)) * 255,
                              Double.Parse(S(2)) * 255)
    End Function
    Public Function GetStringFromColor(Color As Color) As String
        ' Inverse of GetColorFromString: for example, R=255, G=0, B=0 gives "1,0,0". The alpha
        ' channel is dropped.
        Return CStr(Color.R / 255) + "," + CStr(Color.G / 255) + "," + CStr(Color.B / 255)
    End Function
    ''' <summary>
    ''' Recomputes all six scales from the sliders with the inverse of the DataIni mapping, so
    ''' slider 12 becomes 2^2=4.
    ''' </summary>
    Private Sub TkScroll(sender As Object, e As EventArgs) Handles TkBLoadScale.Scroll, TkBResultScale.Scroll, TkBCoordinateScale.Scroll, TkBNodeSupportScale.Scroll, TkBFoundationScale.Scroll, TkBLocalCoordinate.Scroll
        If Not IsWindowsOk Then
            Exit Sub
        End If
        Dim SS As EsViewScale = StructureKit.GetWindow().ViewSet.ViewScale
        SS.CoordinateScale = 2 ^ (TkBCoordinateScale.Value - 10)
        SS.LocalCoordinateScale = 2 ^ (TkBLocalCoordinate.Value - 10)
        SS.NodeSupportScale = 2 ^ (TkBNodeSupportScale.Value - 10)
        SS.ElasticFoundationScale = 2 ^ (TkBFoundationScale.Value - 10)
        SS.LoadScale = 2 ^ (TkBLoadScale.Value - 10)
        SS.ResultScale = 2 ^ (TkBResultScale.Value - 10)


        ' Deformation follows the result scale when WithDeformation is set or LoadMustScale
        ' returns -1, which Or treats as True. Otherwise deformation is zero.
        SS.DeformationScale = If(mydataset.Tables("ShowSetResult").Rows(0).Item("WithDeformation") Or LoadMustScale(),
                                    SS.ResultScale, 0)
        StructureKit.GetWindow().ViewSet.ViewScale = SS

    End Sub

    Private Sub BtnApply_Click(sender As Object, e As EventArgs) Handles BtnApply.Click
        On Error Resume Next
        If Not IsWindowsOk Then
            Exit Sub
        End If
        ' Copies the dialog's values into the dataset first, then calls the three StructureKit
        ' setters.
        SaveData()
        StructureKit.SetFont()
        StructureKit.SetColor()
        StructureKit.SetViewScale()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Close()
    End Sub


    Public Function LoadMustScale() As Double
        Dim t As Integer = StructureKit.StructureLoadAndResult.GetCurrentLoadType
        If t = 101 Or t = 102 Then
            Return -1
        Else
            Return 0
        End If
    End Function

End Class
