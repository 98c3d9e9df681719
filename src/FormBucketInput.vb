' Declares the controls of a bucket input form as WithEvents fields, so event handlers using
' Handles clauses can bind to them, together with two private fields: a drawing flag and a
' temporary DataTable.
Imports System.Drawing.Drawing2D
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormBucketInput
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives other code in the same assembly access to these controls. WithEvents means that
    ''' assigning a new control to a field moves any Handles-clause handlers from the old control to
    ''' the new one.
    ''' </summary>
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TXTBeamb1 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents CboBucketMaterial As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TXTDownBucketHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TXTDownBucketFloorH2 As System.Windows.Forms.TextBox
    Friend WithEvents TXTDownBucketFloorH1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TXTDownBucketGap As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents TXTHoleDiameter As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents LinkBucketPadding As System.Windows.Forms.ComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents StandardBucketPadding As System.Windows.Forms.ComboBox
    Friend WithEvents TXTRelativeDistance As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Dbtable_BeamPlane As DBTABLE
    ''' <summary>
    ''' From here on, the types are written unqualified and resolve through namespace imports,
    ''' unlike the fully qualified declarations above. Either style declares the same control types.
    ''' </summary>
    Friend WithEvents Label74 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents TXTArcedgeChamferingAngle2 As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents TXTArcedgeChamferingAngle1 As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents TabPage10 As TabPage
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents TabControl3 As TabControl
    Friend WithEvents TabPage12 As TabPage
    Friend WithEvents TabPage11 As TabPage
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Button_Close As Button

    ''' <summary>
    ''' Dim at class level makes the field Private. It starts as False until some code sets it.
    ''' </summary>
    Dim WhetherDrawPlate As Boolean     '是否画平面图
    ''' <summary>
    ''' This field stays Nothing until a table is assigned, so any use before that point must check
    ''' for Nothing first.
    ''' </summary>
    Dim TempSoilTable As DataTable '临时土层参数表
End Class
