<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSoilLayerParameterInput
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSoilLayerParameterInput))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.But_Help = New System.Windows.Forms.Button()
        Me.But_Close = New System.Windows.Forms.Button()
        Me.But_oK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Rad_ZK = New System.Windows.Forms.RadioButton()
        Me.Rad_DwgLevel = New System.Windows.Forms.RadioButton()
        Me.But_Parameter = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Pic1 = New System.Windows.Forms.PictureBox()
        Me.Pic2 = New System.Windows.Forms.PictureBox()
        Me.Pic3 = New System.Windows.Forms.PictureBox()
        Me.TabControl_SoilInfInput = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Dbtable_Drilling = New VeltaLix.DBTABLE()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Dbtable_SoilParameter = New VeltaLix.DBTABLE()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox_DownLevel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox_IsExcavate = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_LeftSlopeGradient = New System.Windows.Forms.TextBox()
        Me.TextBox_RightSlopeGradient = New System.Windows.Forms.TextBox()
        Me.TextBox_DownWidth = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl_SoilInfInput.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(7, 546)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(581, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "注：土层信息列为（土层名,层顶高程）  例如：一个钻孔表示为 淤泥,1;淤泥质黏土,-5;黏土,-15;砂砾,-20"
        '
        'But_Help
        '
        Me.But_Help.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.But_Help.Location = New System.Drawing.Point(567, 485)
        Me.But_Help.Name = "But_Help"
        Me.But_Help.Size = New System.Drawing.Size(85, 28)
        Me.But_Help.TabIndex = 10
        Me.But_Help.Text = "帮助"
        Me.But_Help.UseVisualStyleBackColor = True
        '
        'But_Close
        '
        Me.But_Close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.But_Close.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.But_Close.Location = New System.Drawing.Point(359, 485)
        Me.But_Close.Name = "But_Close"
        Me.But_Close.Size = New System.Drawing.Size(85, 28)
        Me.But_Close.TabIndex = 9
        Me.But_Close.Text = "关闭"
        Me.But_Close.UseVisualStyleBackColor = True
        '
        'But_oK
        '
        Me.But_oK.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.But_oK.Location = New System.Drawing.Point(151, 485)
        Me.But_oK.Name = "But_oK"
        Me.But_oK.Size = New System.Drawing.Size(85, 28)
        Me.But_oK.TabIndex = 8
        Me.But_oK.Text = "确定"
        Me.But_oK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Rad_ZK)
        Me.GroupBox1.Controls.Add(Me.Rad_DwgLevel)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(442, 65)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "地形文件识别"
        Me.GroupBox1.Visible = False
        '
        'Rad_ZK
        '
        Me.Rad_ZK.AutoSize = True
        Me.Rad_ZK.Location = New System.Drawing.Point(258, 30)
        Me.Rad_ZK.Name = "Rad_ZK"
        Me.Rad_ZK.Size = New System.Drawing.Size(95, 16)
        Me.Rad_ZK.TabIndex = 1
        Me.Rad_ZK.Text = "钻孔资料识别"
        Me.Rad_ZK.UseVisualStyleBackColor = True
        '
        'Rad_DwgLevel
        '
        Me.Rad_DwgLevel.AutoSize = True
        Me.Rad_DwgLevel.Checked = True
        Me.Rad_DwgLevel.Location = New System.Drawing.Point(51, 30)
        Me.Rad_DwgLevel.Name = "Rad_DwgLevel"
        Me.Rad_DwgLevel.Size = New System.Drawing.Size(71, 16)
        Me.Rad_DwgLevel.TabIndex = 1
        Me.Rad_DwgLevel.TabStop = True
        Me.Rad_DwgLevel.Text = "图形识别"
        Me.Rad_DwgLevel.UseVisualStyleBackColor = True
        '
        'But_Parameter
        '
        Me.But_Parameter.Image = CType(resources.GetObject("But_Parameter.Image"), System.Drawing.Image)
        Me.But_Parameter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.But_Parameter.Location = New System.Drawing.Point(477, 23)
        Me.But_Parameter.Name = "But_Parameter"
        Me.But_Parameter.Size = New System.Drawing.Size(310, 44)
        Me.But_Parameter.TabIndex = 7
        Me.But_Parameter.Text = "DWG地形曲面识别"
        Me.But_Parameter.UseVisualStyleBackColor = True
        Me.But_Parameter.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.Tag = "0"
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "DWG.ico")
        Me.ImageList1.Images.SetKeyName(1, "text.ico")
        Me.ImageList1.Images.SetKeyName(2, "ZK.ico")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Pic1
        '
        Me.Pic1.Image = CType(resources.GetObject("Pic1.Image"), System.Drawing.Image)
        Me.Pic1.Location = New System.Drawing.Point(1452, 345)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(32, 32)
        Me.Pic1.TabIndex = 12
        Me.Pic1.TabStop = False
        '
        'Pic2
        '
        Me.Pic2.Image = CType(resources.GetObject("Pic2.Image"), System.Drawing.Image)
        Me.Pic2.Location = New System.Drawing.Point(1478, 383)
        Me.Pic2.Name = "Pic2"
        Me.Pic2.Size = New System.Drawing.Size(32, 32)
        Me.Pic2.TabIndex = 13
        Me.Pic2.TabStop = False
        '
        'Pic3
        '
        Me.Pic3.Image = CType(resources.GetObject("Pic3.Image"), System.Drawing.Image)
        Me.Pic3.Location = New System.Drawing.Point(1478, 462)
        Me.Pic3.Name = "Pic3"
        Me.Pic3.Size = New System.Drawing.Size(32, 32)
        Me.Pic3.TabIndex = 14
        Me.Pic3.TabStop = False
        '
        'TabControl_SoilInfInput
        '
        Me.TabControl_SoilInfInput.Controls.Add(Me.TabPage1)
        Me.TabControl_SoilInfInput.Controls.Add(Me.TabPage2)
        Me.TabControl_SoilInfInput.Controls.Add(Me.TabPage3)
        Me.TabControl_SoilInfInput.Location = New System.Drawing.Point(2, 2)
        Me.TabControl_SoilInfInput.Name = "TabControl_SoilInfInput"
        Me.TabControl_SoilInfInput.SelectedIndex = 0
        Me.TabControl_SoilInfInput.Size = New System.Drawing.Size(804, 477)
        Me.TabControl_SoilInfInput.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.Dbtable_Drilling)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.But_Parameter)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(796, 451)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "钻孔指标"
        '
        'Dbtable_Drilling
        '
        Me.Dbtable_Drilling.AllowUserToAddRows = False
        Me.Dbtable_Drilling.AutoIncrement = True
        Me.Dbtable_Drilling.AutoIncrementID = False
        Me.Dbtable_Drilling.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable_Drilling.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable_Drilling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Dbtable_Drilling.ColumnHeadersHeight = 50
        Me.Dbtable_Drilling.ColumnHeadersVisible = True
        Me.Dbtable_Drilling.Database = Nothing
        Me.Dbtable_Drilling.DataMember = ""
        Me.Dbtable_Drilling.DataSource = Nothing
        Me.Dbtable_Drilling.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable_Drilling.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Dbtable_Drilling.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable_Drilling.IsEdit = True
        Me.Dbtable_Drilling.ISReadOnly = False
        Me.Dbtable_Drilling.IsShowBotton = True
        Me.Dbtable_Drilling.Location = New System.Drawing.Point(0, 0)
        Me.Dbtable_Drilling.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable_Drilling.Name = "Dbtable_Drilling"
        Me.Dbtable_Drilling.RowHeadersVisible = True
        Me.Dbtable_Drilling.RowHeadersWidth = 41
        Me.Dbtable_Drilling.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable_Drilling.SetColumnsDefaultValue = False
        Me.Dbtable_Drilling.Size = New System.Drawing.Size(792, 451)
        Me.Dbtable_Drilling.StringArray = "|"
        Me.Dbtable_Drilling.TabIndex = 0
        Me.Dbtable_Drilling.Title = "钻孔信息可自由补充(注意钻孔坐标应与防波堤平面布置坐标系一致，坐标0点用户指定)"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.Dbtable_SoilParameter)
        Me.TabPage2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(796, 451)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "土层指标"
        '
        'Dbtable_SoilParameter
        '
        Me.Dbtable_SoilParameter.AllowUserToAddRows = False
        Me.Dbtable_SoilParameter.AutoIncrement = False
        Me.Dbtable_SoilParameter.AutoIncrementID = False
        Me.Dbtable_SoilParameter.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.Dbtable_SoilParameter.BackgroundColor = System.Drawing.SystemColors.Control
        Me.Dbtable_SoilParameter.ColumnHeadersHeight = 40
        Me.Dbtable_SoilParameter.ColumnHeadersVisible = True
        Me.Dbtable_SoilParameter.Database = Nothing
        Me.Dbtable_SoilParameter.DataMember = ""
        Me.Dbtable_SoilParameter.DataSource = Nothing
        Me.Dbtable_SoilParameter.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.Dbtable_SoilParameter.GridColor = System.Drawing.SystemColors.ControlText
        Me.Dbtable_SoilParameter.IsEdit = True
        Me.Dbtable_SoilParameter.ISReadOnly = False
        Me.Dbtable_SoilParameter.IsShowBotton = True
        Me.Dbtable_SoilParameter.Location = New System.Drawing.Point(4, 4)
        Me.Dbtable_SoilParameter.Margin = New System.Windows.Forms.Padding(4)
        Me.Dbtable_SoilParameter.Name = "Dbtable_SoilParameter"
        Me.Dbtable_SoilParameter.RowHeadersVisible = True
        Me.Dbtable_SoilParameter.RowHeadersWidth = 41
        Me.Dbtable_SoilParameter.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.EnableResizing
        Me.Dbtable_SoilParameter.SetColumnsDefaultValue = False
        Me.Dbtable_SoilParameter.Size = New System.Drawing.Size(785, 443)
        Me.Dbtable_SoilParameter.StringArray = ",,,,|;;;;"
        Me.Dbtable_SoilParameter.TabIndex = 0
        Me.Dbtable_SoilParameter.Title = ""
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.PictureBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(796, 451)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "挖土参数"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox_DownLevel)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.CheckBox_IsExcavate)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox_LeftSlopeGradient)
        Me.GroupBox2.Controls.Add(Me.TextBox_RightSlopeGradient)
        Me.GroupBox2.Controls.Add(Me.TextBox_DownWidth)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(34, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(728, 64)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'TextBox_DownLevel
        '
        Me.TextBox_DownLevel.Location = New System.Drawing.Point(631, 28)
        Me.TextBox_DownLevel.Name = "TextBox_DownLevel"
        Me.TextBox_DownLevel.Size = New System.Drawing.Size(63, 21)
        Me.TextBox_DownLevel.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(548, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "泥底高程(m):"
        '
        'CheckBox_IsExcavate
        '
        Me.CheckBox_IsExcavate.AutoSize = True
        Me.CheckBox_IsExcavate.Checked = True
        Me.CheckBox_IsExcavate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_IsExcavate.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox_IsExcavate.Name = "CheckBox_IsExcavate"
        Me.CheckBox_IsExcavate.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox_IsExcavate.TabIndex = 8
        Me.CheckBox_IsExcavate.Text = "是否开挖"
        Me.CheckBox_IsExcavate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "左坡比:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(209, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "右坡比:"
        '
        'TextBox_LeftSlopeGradient
        '
        Me.TextBox_LeftSlopeGradient.Location = New System.Drawing.Point(88, 28)
        Me.TextBox_LeftSlopeGradient.Name = "TextBox_LeftSlopeGradient"
        Me.TextBox_LeftSlopeGradient.Size = New System.Drawing.Size(63, 21)
        Me.TextBox_LeftSlopeGradient.TabIndex = 2
        '
        'TextBox_RightSlopeGradient
        '
        Me.TextBox_RightSlopeGradient.Location = New System.Drawing.Point(262, 28)
        Me.TextBox_RightSlopeGradient.Name = "TextBox_RightSlopeGradient"
        Me.TextBox_RightSlopeGradient.Size = New System.Drawing.Size(63, 21)
        Me.TextBox_RightSlopeGradient.TabIndex = 4
        '
        'TextBox_DownWidth
        '
        Me.TextBox_DownWidth.Location = New System.Drawing.Point(423, 28)
        Me.TextBox_DownWidth.Name = "TextBox_DownWidth"
        Me.TextBox_DownWidth.Size = New System.Drawing.Size(63, 21)
        Me.TextBox_DownWidth.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(382, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "W(m):"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(34, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(728, 443)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'FormSoilLayerParameterInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(803, 514)
        Me.Controls.Add(Me.TabControl_SoilInfInput)
        Me.Controls.Add(Me.Pic3)
        Me.Controls.Add(Me.Pic2)
        Me.Controls.Add(Me.Pic1)
        Me.Controls.Add(Me.But_oK)
        Me.Controls.Add(Me.But_Close)
        Me.Controls.Add(Me.But_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSoilLayerParameterInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "土层参数输入"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl_SoilInfInput.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Dbtable_Drilling As DBTABLE
    Friend WithEvents But_Help As System.Windows.Forms.Button
    Friend WithEvents But_Close As System.Windows.Forms.Button
    Friend WithEvents But_oK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rad_ZK As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_DwgLevel As System.Windows.Forms.RadioButton
    Friend WithEvents But_Parameter As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl_SoilInfInput As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Dbtable_SoilParameter As DBTABLE
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_DownWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_RightSlopeGradient As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_LeftSlopeGradient As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_IsExcavate As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_DownLevel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
