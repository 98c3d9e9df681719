<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFoundationResult
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFoundationResult))
        Me.Dbtable1 = New DBTABLE()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dbtable1
        '
        Me.Dbtable1.AllowUserToAddRows = False
        Me.Dbtable1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dbtable1.AutoIncrement = False
        Me.Dbtable1.AutoIncrementID = False
        Me.Dbtable1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Dbtable1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable1.ColumnHeadersHeight = 40
        Me.Dbtable1.ColumnHeadersVisible = True
        Me.Dbtable1.Database = Nothing
        Me.Dbtable1.DataMember = ""
        Me.Dbtable1.DataSource = Nothing
        Me.Dbtable1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable1.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable1.IsEdit = False
        Me.Dbtable1.ISReadOnly = False
        Me.Dbtable1.IsShowBotton = False
        Me.Dbtable1.Location = New System.Drawing.Point(13, 13)
        Me.Dbtable1.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable1.Name = "Dbtable1"
        Me.Dbtable1.RowHeadersVisible = True
        Me.Dbtable1.RowHeadersWidth = 41
        Me.Dbtable1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable1.SetColumnsDefaultValue = False
        Me.Dbtable1.Size = New System.Drawing.Size(1006, 497)
        Me.Dbtable1.StringArray = "|"
        Me.Dbtable1.TabIndex = 0
        Me.Dbtable1.Title = ""
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(741, 533)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 54
        Me.Button3.Text = "帮助"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(217, 533)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 53
        Me.BtnClose.Text = "关闭"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'FrmFoundationResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1032, 568)
        Me.Controls.Add(Me.Dbtable1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.BtnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFoundationResult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "地基承载力计算结果"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button3 As Windows.Forms.Button
    Friend WithEvents BtnClose As Windows.Forms.Button
    Friend WithEvents Dbtable1 As DBTABLE
End Class
