' Declares the designer-managed part of a Windows form: a constructor, disposal, the event-bound
' controls and the private fields that make up its state. The constructor must call
' InitializeComponent before any control field is used. Disposal releases the components container
' and then the base form. The fields hold header and footer colours, fonts and alignments, a
' two-dimensional string table, column widths, integer-keyed name dictionaries and a DataSet.
Imports Easy.EsWord

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor itself assigns nothing but calls InitializeComponent, so each control field
    ''' stays Nothing unless that call sets it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form override dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' The container is only released on an explicit Dispose (disposing True), and is
            ' skipped when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtZW As System.Windows.Forms.TextBox
    Friend WithEvents BtnFontZWHJ As System.Windows.Forms.Button
    Friend WithEvents BtnFontZW As System.Windows.Forms.Button
    Friend WithEvents TxtTitle As System.Windows.Forms.TextBox
    Friend WithEvents BtnTitleHJ As System.Windows.Forms.Button
    Friend WithEvents BtnTitleFontS As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbFooterAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtFooter As System.Windows.Forms.TextBox
    Friend WithEvents BtnFootFont As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbHeaderAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtHeader As System.Windows.Forms.TextBox
    Friend WithEvents BtnHeaderFont As System.Windows.Forms.Button
    Friend WithEvents GpbStyle As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChkCover As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCompanyName As TextBox
    Friend WithEvents SaveReportDialog As SaveFileDialog
    Friend WithEvents ReportFontDialog As FontDialog
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents Button4 As Button

    Public Mainformshow As MainForm
    Dim SETTING_DOCUMENT As EsWordDocument
    Dim headerColor As Color
    Dim FooterColor As Color
    Dim HeaderFont As System.Drawing.Font
    Dim FooterFont As System.Drawing.Font
    Dim HeaderAlign As EsWordTextAlign
    Dim FooterAlign As EsWordTextAlign
    ''' <summary>
    ''' TABLE has no bounds until it is created or ReDim'd, and it is Nothing until then.
    ''' </summary>
    Dim TABLE(,) As String
    Public tablewides() As Long
    Dim IChapter As Integer
    ''' <summary>
    ''' Each dictionary is Nothing until one is created and assigned, so lookups must come after
    ''' that.
    ''' </summary>
    Dim LoadNames As Dictionary(Of Integer, String)                                 '荷载组合名称
    Dim DesignLoadCombinationNames As Dictionary(Of Integer, String)                '设计组合名称
    Dim SlopeCombinationNames As Dictionary(Of Integer, String)                     '边坡稳定荷载组合名称
    Dim MaterialNames As Dictionary(Of Integer, String)                             '材料名称
    Dim PlaneLocationNames As Dictionary(Of Integer, String)                        '桩单元数据
    ''' <summary>
    ''' These counters and type codes read 0 until they are set.
    ''' </summary>
    Dim CodeType As Integer
    Dim PileType As Integer
    Dim NPile As Integer
    Dim mydataset As DataSet
End Class
