' Declares the controls of a Windows Forms dialog as two matching group boxes of text boxes, combo
' boxes and labels, named with the digits 7 and 8, plus a DataSet field and a MainForm reference.
' WithEvents lets event handlers attach to these controls through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSteelBarSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-visual components so they can be disposed along with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label75 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents TxtSteelBarminrho7 As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents TxtSteelBarEs7 As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents CboSteelBarShapeType7 As ComboBox
    Friend WithEvents Label80 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents TXTSteelBarC71 As TextBox
    Friend WithEvents Label82 As Label
    Friend WithEvents TXTSteelBarC72 As TextBox
    Friend WithEvents Label83 As Label
    Friend WithEvents TXTSteelBarW71 As TextBox
    Friend WithEvents Label84 As Label
    Friend WithEvents CboSteelbarmaterial7 As ComboBox
    Friend WithEvents CboSteelBarDiameter7 As ComboBox
    Friend WithEvents TxtSteelBarFy7 As TextBox
    Friend WithEvents TXTSteelBarW72 As TextBox
    ''' <summary>
    ''' Group 8 repeats group 7's inputs with 8 in place of 7 in each name, plus one extra label, so
    ''' code that reads one group needs the matching names for the other.
    ''' </summary>
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label95 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents TxtSteelBarminrho8 As TextBox
    Friend WithEvents Label87 As Label
    Friend WithEvents TxtSteelBarEs8 As TextBox
    Friend WithEvents Label88 As Label
    Friend WithEvents Label89 As Label
    Friend WithEvents CboSteelBarShapeType8 As ComboBox
    Friend WithEvents Label90 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents TXTSteelBarC81 As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents TXTSteelBarC82 As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents TXTSteelBarW81 As TextBox
    Friend WithEvents Label94 As Label
    Friend WithEvents CboSteelbarmaterial8 As ComboBox
    Friend WithEvents CboSteelBarDiameter8 As ComboBox
    Friend WithEvents TxtSteelBarFy8 As TextBox
    Friend WithEvents TXTSteelBarW82 As TextBox

    Private mydataset As DataSet

    ''' <summary>
    ''' Public and uninitialized, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Public Mainformshow As MainForm

End Class
