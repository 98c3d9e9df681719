' Lets the user edit the material table in a grid and choose whether the edits are kept. On load,
' the dataset from StructureKit.getData is bound to Dbtable2 through a query that joins material
' to its type lookup tables. Both OK and Yes in the closing prompt number new rows through
' UpdateID and then accept the material changes, while No rejects the grid's edits.
Option Compare Text
''' <summary>
''' 土石坝计算成果整理程序材料定制
''' 名称
''' 弹性模量        ''' 泊松比
''' *切变模量 
''' 重度
''' 抗压强度设计值  ''' 抗拉强度设计值
''' 抗压强度标准  ''' 抗拉强度标准值
''' 混凝土fcu(kPa)
''' 钢fv(kPa)
''' 材料类型
''' </summary>
Public Class FrmmaterialSet
    Dim mydataset As DataSet
    Public Mainformshow As MainForm
    Private Sub Frmmaterial_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        mydataset = StructureKit.getData
        Dbtable2.Database = mydataset

        ' The column aliases become the grid headers. The join conditions list a material row only
        ' when it matches an ID in each of the four lookup tables.
        Dbtable2.Table("material.name as [名称],material.e as [弹性模量(kPa)],material.mu as [泊松比], material.Kirchoff as [剪切模量(kN/m^4)], material.g as [重度(kN/m^3)],material.fc as [抗压强度设计值(kPa)] ,material.ft as [抗拉强度设计值(kPa)],material.fcK as [抗压强度标准值(kPa)] ,material.ftK as [抗拉强度标准值(kPa)],material.fcu as [混凝土fcu(kPa)], material.fv as [钢fv(kPa)],MaterialType.NAME AS [材料类型]", "MaterialType,ElasticPlasticType,PlasticModelType,HardenType",
            "material.MaterialType=MaterialType.ID and material.ElasticPlasticType=ElasticPlasticType.ID and material.PlasticModelType=PlasticModelType.ID and material.HardenType=HardenType.ID", "", "") = mydataset.Tables("material")

        ' Each size is multiplied by monitorScale, so the grid grows with the display scale.
        Dbtable2.ColumnHeadersHeight = 40 * monitorScale
        Dbtable2.RowHeadersWidth = 45 * monitorScale

        Dbtable2.Width(-1) = 60 * monitorScale
        Dbtable2.Width(0) = 20 * monitorScale

    End Sub
    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok.Click

        UpdateID()
        ' Numbering comes before AcceptChanges so the new IDs are committed as well. The
        ' FormClosing handler that Me.Close then raises finds no pending material edits.
        mydataset.Tables("material").AcceptChanges()
        Me.Close()

    End Sub
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()

    End Sub

    Private Sub FrmMaterialProperty_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' With OK at left 100 and Help at left 300, Close is placed at left 200.
        ButClose.Left = (Butok.Left + ButHelp.Left) / 2

    End Sub
    Private Sub ButHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHelp.Click
        System.Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & "\TSJCJGhelp.chm", HelpNavigator.Topic, "辅助功能.htm")
    End Sub

    Private Sub FrmmaterialSet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If mydataset.HasChanges Then
            ' Yes saves the edits, Cancel keeps the form open, and No discards the edits.
            Dim answer As MsgBoxResult = MsgBox("是否保存当前数据？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "是否保存")
            If answer = MsgBoxResult.Yes Then
                UpdateID()
                mydataset.Tables("material").AcceptChanges()
            ElseIf answer = MsgBoxResult.Cancel Then
                e.Cancel = True
            Else
                Dbtable2.RejectChanges()
            End If
        End If
    End Sub
    Public Sub UpdateID()
        On Error Resume Next
        ' Each row still at ID 0 gets the next number after the largest existing ID, so with a
        ' maximum of 7, two new rows become 8 and 9.
        Dim mID As Integer = mydataset.Tables("material").Compute("max(ID)", "")
        For Each mr In mydataset.Tables("material").Rows
            If mr("ID") = 0 Then
                mID = mID + 1
                mr("ID") = mID
            End If
        Next
    End Sub
End Class
