<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBucketArryResult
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBucketArryResult))
        Me.But_Close = New System.Windows.Forms.Button()
        Me.But_Help = New System.Windows.Forms.Button()
        Me.But_Ok = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BucketArrayFlatResult = New VeltaLix.DBTABLE()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Table_Bucket = New VeltaLix.DBTABLE()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'But_Close
        '
        Me.But_Close.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.But_Close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Close.Location = New System.Drawing.Point(424, 587)
        Me.But_Close.Name = "But_Close"
        Me.But_Close.Size = New System.Drawing.Size(85, 28)
        Me.But_Close.TabIndex = 21
        Me.But_Close.Text = "关闭"
        Me.But_Close.UseVisualStyleBackColor = True
        '
        'But_Help
        '
        Me.But_Help.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.But_Help.Location = New System.Drawing.Point(703, 587)
        Me.But_Help.Name = "But_Help"
        Me.But_Help.Size = New System.Drawing.Size(85, 28)
        Me.But_Help.TabIndex = 20
        Me.But_Help.Text = "帮助"
        Me.But_Help.UseVisualStyleBackColor = True
        '
        'But_Ok
        '
        Me.But_Ok.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.But_Ok.Location = New System.Drawing.Point(145, 587)
        Me.But_Ok.Name = "But_Ok"
        Me.But_Ok.Size = New System.Drawing.Size(85, 28)
        Me.But_Ok.TabIndex = 19
        Me.But_Ok.Text = "确定"
        Me.But_Ok.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(4, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(925, 569)
        Me.TabControl1.TabIndex = 22
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.BucketArrayFlatResult)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(917, 543)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "防波堤平面布置"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(321, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(485, 60)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "1.逆时针方向输入节点坐标。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & _
    "2.当前桶基础结构单元与上一单元如存在走道板类型、单元排布方向改变等情况，当前桶体" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  左端需要设立关键点。"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(287, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "注："
        '
        'BucketArrayFlatResult
        '
        Me.BucketArrayFlatResult.AllowUserToAddRows = False
        Me.BucketArrayFlatResult.AutoIncrement = False
        Me.BucketArrayFlatResult.AutoIncrementID = False
        Me.BucketArrayFlatResult.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.BucketArrayFlatResult.BackgroundColor = System.Drawing.SystemColors.Control
        Me.BucketArrayFlatResult.ColumnHeadersHeight = 40
        Me.BucketArrayFlatResult.ColumnHeadersVisible = True
        Me.BucketArrayFlatResult.Database = Nothing
        Me.BucketArrayFlatResult.DataMember = ""
        Me.BucketArrayFlatResult.DataSource = Nothing
        Me.BucketArrayFlatResult.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.BucketArrayFlatResult.GridColor = System.Drawing.SystemColors.ControlText
        Me.BucketArrayFlatResult.IsEdit = True
        Me.BucketArrayFlatResult.ISReadOnly = False
        Me.BucketArrayFlatResult.IsShowBotton = True
        Me.BucketArrayFlatResult.Location = New System.Drawing.Point(288, 78)
        Me.BucketArrayFlatResult.Margin = New System.Windows.Forms.Padding(4)
        Me.BucketArrayFlatResult.Name = "BucketArrayFlatResult"
        Me.BucketArrayFlatResult.RowHeadersVisible = True
        Me.BucketArrayFlatResult.RowHeadersWidth = 41
        Me.BucketArrayFlatResult.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.BucketArrayFlatResult.SetColumnsDefaultValue = False
        Me.BucketArrayFlatResult.Size = New System.Drawing.Size(606, 461)
        Me.BucketArrayFlatResult.StringArray = "|"
        Me.BucketArrayFlatResult.TabIndex = 3
        Me.BucketArrayFlatResult.Title = "按照顺序输入桶基础平面布置关键节点信息(转角桶位置、走道板变化位置，堤外侧位于右手边)"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(275, 532)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Table_Bucket)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(917, 543)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "桶式基础布置与BIM模型生成"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(48, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(413, 12)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "1.下桶分段情况内容为从上至下下桶分段高度，并用分号隔开，例如""5,5;""。"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(16, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "注："
        '
        'Button1
        '
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(15, 44)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(853, 47)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "快速生成防波堤详细信息>>>"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Table_Bucket
        '
        Me.Table_Bucket.AllowUserToAddRows = False
        Me.Table_Bucket.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Table_Bucket.AutoIncrement = False
        Me.Table_Bucket.AutoIncrementID = False
        Me.Table_Bucket.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Table_Bucket.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Table_Bucket.ColumnHeadersHeight = 40
        Me.Table_Bucket.ColumnHeadersVisible = True
        Me.Table_Bucket.Database = Nothing
        Me.Table_Bucket.DataMember = ""
        Me.Table_Bucket.DataSource = Nothing
        Me.Table_Bucket.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Table_Bucket.GridColor = System.Drawing.SystemColors.ControlText
        Me.Table_Bucket.IsEdit = True
        Me.Table_Bucket.ISReadOnly = False
        Me.Table_Bucket.IsShowBotton = True
        Me.Table_Bucket.Location = New System.Drawing.Point(4, 98)
        Me.Table_Bucket.Margin = New System.Windows.Forms.Padding(4)
        Me.Table_Bucket.Name = "Table_Bucket"
        Me.Table_Bucket.RowHeadersVisible = True
        Me.Table_Bucket.RowHeadersWidth = 41
        Me.Table_Bucket.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Table_Bucket.SetColumnsDefaultValue = False
        Me.Table_Bucket.Size = New System.Drawing.Size(909, 438)
        Me.Table_Bucket.StringArray = "|"
        Me.Table_Bucket.TabIndex = 0
        Me.Table_Bucket.Title = "防波堤圆筒详细信息，用户可修改圆筒类型、坐标、添加注释"
        '
        'FormBucketArryResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 627)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.But_Close)
        Me.Controls.Add(Me.But_Help)
        Me.Controls.Add(Me.But_Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormBucketArryResult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "防波堤平面布置与BIM生成"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Table_Bucket As VeltaLix.DBTABLE
    Friend WithEvents But_Close As System.Windows.Forms.Button
    Friend WithEvents But_Help As System.Windows.Forms.Button
    Friend WithEvents But_Ok As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BucketArrayFlatResult As VeltaLix.DBTABLE
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
