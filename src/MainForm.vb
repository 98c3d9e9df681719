' Declares part of the designer-generated main window class: labels, check boxes, a radio button,
' a group box, menu and tool-strip items, split containers and layout panels as Friend WithEvents
' fields, plus private form state held across calls, including a menu-item array, a string array,
' a pair of Double bounds, an Integer type code, an open flag and a file name.
Imports System.ComponentModel
Imports FileIOWork
Imports EasyFiniteElement
Imports F3DInterface

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, methods elsewhere in the partial class can attach with
    ''' a Handles clause, and assigning a new control to a field moves those handlers from the old
    ''' control to the new one.
    ''' </summary>
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CheckDesignLoad As CheckBox
    Friend WithEvents CheckSlope As CheckBox
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents m_WindowSelect As ToolStripMenuItem
    Friend WithEvents Label4 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Radbeammax As RadioButton
    Friend WithEvents m_viewset As ToolStripMenuItem
    Friend WithEvents m_steelbarset As ToolStripMenuItem
    Friend WithEvents m_DataTable As ToolStripMenuItem
    Friend WithEvents SplitContainer3 As SplitContainer
    Friend WithEvents SplitContainer4 As SplitContainer
    Friend WithEvents T_BasicParameters As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents T_TDL As ToolStripButton
    Friend WithEvents T_Tool As ToolStripMenuItem
    Friend WithEvents Tool_TDL As ToolStripMenuItem
    Friend WithEvents T_WorkingSet As ToolStripMenuItem
    Friend WithEvents m_SoilParameter As ToolStripMenuItem
    Friend WithEvents m_BucketArrayResult As ToolStripMenuItem
    Friend WithEvents m_BucketParametrer As ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel


    ''' <summary>
    ''' MenuFileList holds the recent-file items in slots 1 to 6; slot 0 is never used.
    ''' </summary>
    Private MenuFileList(6) As ToolStripMenuItem
    ''' <summary>
    ''' Combination_Name is Nothing until assigned, so check it before reading its length or
    ''' its items.
    ''' </summary>
    Private Combination_Name() As String
    ''' <summary>
    ''' As Double fields, MaxValue and Minvalue both read 0 until assigned, and nothing here keeps
    ''' Minvalue at or below MaxValue.
    ''' </summary>
    Private MaxValue As Double
    Private Minvalue As Double

    ''' <summary>
    ''' StrType reads 0 until set, and no range of allowed values is enforced by this declaration.
    ''' </summary>
    Private StrType As Integer
    ''' <summary>
    ''' 判定WINDOW是否已打开
    ''' </summary>
    ''' <remarks></remarks>
    Private IsWindowsOpened As Boolean
    ''' <summary>
    ''' 记录程序打开的文件名
    ''' </summary>
    ''' <remarks></remarks>
    Private FileName As String


End Class
