<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmLoadResult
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLoadResult))
        Me.Button3 = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Dbtable1 = New DBTABLE()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Dbtable2 = New DBTABLE()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CBOLoad = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(487, 441)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 50
        Me.Button3.Text = "帮助"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(206, 441)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 49
        Me.BtnClose.Text = "关闭"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(7, 29)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(753, 397)
        Me.TabControl1.TabIndex = 51
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Dbtable1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(745, 371)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "荷载计算结果"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 338)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 12)
        Me.Label2.TabIndex = 1
        '
        'Dbtable1
        '
        Me.Dbtable1.AllowUserToAddRows = False
        Me.Dbtable1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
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
        Me.Dbtable1.Location = New System.Drawing.Point(7, 8)
        Me.Dbtable1.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable1.Name = "Dbtable1"
        Me.Dbtable1.RowHeadersVisible = True
        Me.Dbtable1.RowHeadersWidth = 41
        Me.Dbtable1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable1.SetColumnsDefaultValue = False
        Me.Dbtable1.Size = New System.Drawing.Size(734, 326)
        Me.Dbtable1.StringArray = "|"
        Me.Dbtable1.TabIndex = 0
        Me.Dbtable1.Title = ""
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.Dbtable2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(745, 371)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "抗倾抗滑力"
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
        Me.Dbtable2.Location = New System.Drawing.Point(7, 4)
        Me.Dbtable2.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable2.Name = "Dbtable2"
        Me.Dbtable2.RowHeadersVisible = True
        Me.Dbtable2.RowHeadersWidth = 41
        Me.Dbtable2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable2.SetColumnsDefaultValue = False
        Me.Dbtable2.Size = New System.Drawing.Size(734, 363)
        Me.Dbtable2.StringArray = "|"
        Me.Dbtable2.TabIndex = 0
        Me.Dbtable2.Title = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "荷载"
        '
        'CBOLoad
        '
        Me.CBOLoad.FormattingEnabled = True
        Me.CBOLoad.Location = New System.Drawing.Point(46, 3)
        Me.CBOLoad.Name = "CBOLoad"
        Me.CBOLoad.Size = New System.Drawing.Size(709, 20)
        Me.CBOLoad.TabIndex = 52
        '
        'FrmLoadResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(767, 477)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CBOLoad)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.BtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLoadResult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "荷载计算结果"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button3 As Button
    Friend WithEvents BtnClose As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Dbtable2 As DBTABLE
    Friend WithEvents Label1 As Label
    Friend WithEvents CBOLoad As ComboBox
    Friend WithEvents Dbtable1 As DBTABLE
    Friend WithEvents Label2 As Label
End Class
