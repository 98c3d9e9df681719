<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInsertBucketResult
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInsertBucketResult))
        Me.Dbtable1 = New VeltaLix.DBTABLE()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.ButHelp = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dbtable1
        '
        Me.Dbtable1.AllowUserToAddRows = False
        Me.Dbtable1.AutoIncrement = False
        Me.Dbtable1.AutoIncrementID = False
        Me.Dbtable1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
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
        Me.Dbtable1.Location = New System.Drawing.Point(2, 13)
        Me.Dbtable1.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable1.Name = "Dbtable1"
        Me.Dbtable1.RowHeadersVisible = True
        Me.Dbtable1.RowHeadersWidth = 41
        Me.Dbtable1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable1.SetColumnsDefaultValue = False
        Me.Dbtable1.Size = New System.Drawing.Size(541, 357)
        Me.Dbtable1.StringArray = "|"
        Me.Dbtable1.TabIndex = 0
        Me.Dbtable1.Title = ""
        '
        'ButOK
        '
        Me.ButOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButOK.Location = New System.Drawing.Point(123, 385)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 22)
        Me.ButOK.TabIndex = 47
        Me.ButOK.Text = "关闭"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'ButHelp
        '
        Me.ButHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButHelp.Location = New System.Drawing.Point(348, 385)
        Me.ButHelp.Name = "ButHelp"
        Me.ButHelp.Size = New System.Drawing.Size(75, 22)
        Me.ButHelp.TabIndex = 46
        Me.ButHelp.Text = "帮助"
        Me.ButHelp.UseVisualStyleBackColor = True
        '
        'FrmInsertBucketResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 419)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButHelp)
        Me.Controls.Add(Me.Dbtable1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmInsertBucketResult"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "沉入力计算结果"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Dbtable1 As DBTABLE
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButHelp As System.Windows.Forms.Button
End Class
