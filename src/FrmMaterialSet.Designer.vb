<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmmaterialSet
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmmaterialSet))
        Me.Dbtable2 = New DBTABLE()
        Me.Butok = New System.Windows.Forms.Button()
        Me.ButHelp = New System.Windows.Forms.Button()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dbtable2
        '
        Me.Dbtable2.AllowUserToAddRows = False
        Me.Dbtable2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.Dbtable2.IsEdit = True
        Me.Dbtable2.ISReadOnly = False
        Me.Dbtable2.IsShowBotton = True
        Me.Dbtable2.Location = New System.Drawing.Point(-1, -3)
        Me.Dbtable2.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable2.Name = "Dbtable2"
        Me.Dbtable2.RowHeadersVisible = True
        Me.Dbtable2.RowHeadersWidth = 41
        Me.Dbtable2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable2.SetColumnsDefaultValue = False
        Me.Dbtable2.Size = New System.Drawing.Size(953, 478)
        Me.Dbtable2.StringArray = "|"
        Me.Dbtable2.TabIndex = 0
        Me.Dbtable2.Title = ""
        '
        'Butok
        '
        Me.Butok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Butok.Location = New System.Drawing.Point(229, 490)
        Me.Butok.Margin = New System.Windows.Forms.Padding(2)
        Me.Butok.Name = "Butok"
        Me.Butok.Size = New System.Drawing.Size(76, 23)
        Me.Butok.TabIndex = 36
        Me.Butok.Text = "确定"
        Me.Butok.UseVisualStyleBackColor = True
        '
        'ButHelp
        '
        Me.ButHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButHelp.Location = New System.Drawing.Point(652, 490)
        Me.ButHelp.Margin = New System.Windows.Forms.Padding(2)
        Me.ButHelp.Name = "ButHelp"
        Me.ButHelp.Size = New System.Drawing.Size(76, 23)
        Me.ButHelp.TabIndex = 35
        Me.ButHelp.Text = "帮助"
        Me.ButHelp.UseVisualStyleBackColor = True
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButClose.Location = New System.Drawing.Point(451, 490)
        Me.ButClose.Margin = New System.Windows.Forms.Padding(2)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(76, 23)
        Me.ButClose.TabIndex = 34
        Me.ButClose.Text = "关闭"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'FrmmaterialSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(954, 524)
        Me.Controls.Add(Me.Butok)
        Me.Controls.Add(Me.ButHelp)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Dbtable2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmmaterialSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "材料"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Dbtable2 As DBTABLE
    Friend WithEvents Butok As Button
    Friend WithEvents ButHelp As Button
    Friend WithEvents ButClose As Button
End Class
