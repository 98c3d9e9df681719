<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStructureStableResult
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStructureStableResult))
        Me.Button3 = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Dbtable1 = New VeltaLix.DBTABLE()
        Me.Dbtable2 = New VeltaLix.DBTABLE()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(513, 669)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 52
        Me.Button3.Text = "帮助"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(226, 669)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 51
        Me.BtnClose.Text = "关闭"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(1, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Dbtable1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Dbtable2)
        Me.SplitContainer1.Size = New System.Drawing.Size(811, 661)
        Me.SplitContainer1.SplitterDistance = 325
        Me.SplitContainer1.TabIndex = 53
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
        Me.Dbtable1.Location = New System.Drawing.Point(4, 4)
        Me.Dbtable1.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable1.Name = "Dbtable1"
        Me.Dbtable1.RowHeadersVisible = True
        Me.Dbtable1.RowHeadersWidth = 41
        Me.Dbtable1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable1.SetColumnsDefaultValue = False
        Me.Dbtable1.Size = New System.Drawing.Size(797, 311)
        Me.Dbtable1.StringArray = "|"
        Me.Dbtable1.TabIndex = 0
        Me.Dbtable1.Title = "抗倾覆稳定验算"
        '
        'Dbtable2
        '
        Me.Dbtable2.AllowUserToAddRows = False
        Me.Dbtable2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dbtable2.AutoIncrement = False
        Me.Dbtable2.AutoIncrementID = False
        Me.Dbtable2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable2.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable2.ColumnHeadersHeight = 40
        Me.Dbtable2.ColumnHeadersVisible = True
        Me.Dbtable2.Database = Nothing
        Me.Dbtable2.DataMember = ""
        Me.Dbtable2.DataSource = Nothing
        Me.Dbtable2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable2.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable2.IsEdit = False
        Me.Dbtable2.ISReadOnly = False
        Me.Dbtable2.IsShowBotton = False
        Me.Dbtable2.Location = New System.Drawing.Point(4, 4)
        Me.Dbtable2.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable2.Name = "Dbtable2"
        Me.Dbtable2.RowHeadersVisible = True
        Me.Dbtable2.RowHeadersWidth = 41
        Me.Dbtable2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable2.SetColumnsDefaultValue = False
        Me.Dbtable2.Size = New System.Drawing.Size(797, 324)
        Me.Dbtable2.StringArray = "|"
        Me.Dbtable2.TabIndex = 1
        Me.Dbtable2.Title = "抗滑稳定验算"
        '
        'FrmStructureStableResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 704)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.BtnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStructureStableResult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "结果抗倾抗滑计算结果"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Dbtable1 As VeltaLix.DBTABLE
    Friend WithEvents Dbtable2 As VeltaLix.DBTABLE
End Class
