<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSupportSet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSupportSet))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.kutxt6 = New System.Windows.Forms.TextBox()
        Me.kutxt5 = New System.Windows.Forms.TextBox()
        Me.kutxt4 = New System.Windows.Forms.TextBox()
        Me.kutxt3 = New System.Windows.Forms.TextBox()
        Me.kutxt2 = New System.Windows.Forms.TextBox()
        Me.kutxt1 = New System.Windows.Forms.TextBox()
        Me.Check_Rz = New System.Windows.Forms.CheckBox()
        Me.Check_Ry = New System.Windows.Forms.CheckBox()
        Me.Check_Rx = New System.Windows.Forms.CheckBox()
        Me.Check_Uz = New System.Windows.Forms.CheckBox()
        Me.Check_Uy = New System.Windows.Forms.CheckBox()
        Me.Check_Ux = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmDadd = New System.Windows.Forms.Button()
        Me.CmdDelete = New System.Windows.Forms.Button()
        Me.ListSupport = New System.Windows.Forms.ListBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TxtName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.kutxt6)
        Me.GroupBox1.Controls.Add(Me.kutxt5)
        Me.GroupBox1.Controls.Add(Me.kutxt4)
        Me.GroupBox1.Controls.Add(Me.kutxt3)
        Me.GroupBox1.Controls.Add(Me.kutxt2)
        Me.GroupBox1.Controls.Add(Me.kutxt1)
        Me.GroupBox1.Controls.Add(Me.Check_Rz)
        Me.GroupBox1.Controls.Add(Me.Check_Ry)
        Me.GroupBox1.Controls.Add(Me.Check_Rx)
        Me.GroupBox1.Controls.Add(Me.Check_Uz)
        Me.GroupBox1.Controls.Add(Me.Check_Uy)
        Me.GroupBox1.Controls.Add(Me.Check_Ux)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(580, 199)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "x,y,z表示整体坐标系"
        '
        'TxtName
        '
        Me.TxtName.Location = New System.Drawing.Point(98, 168)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(457, 21)
        Me.TxtName.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 171)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "名称:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(508, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "kNm/rad"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(508, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "kNm/rad"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(508, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "kNm/rad"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(215, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "kN/m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(215, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "kN/m"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(215, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "kN/m"
        '
        'kutxt6
        '
        Me.kutxt6.BackColor = System.Drawing.Color.LightGray
        Me.kutxt6.Location = New System.Drawing.Point(391, 120)
        Me.kutxt6.Name = "kutxt6"
        Me.kutxt6.Size = New System.Drawing.Size(100, 21)
        Me.kutxt6.TabIndex = 13
        Me.kutxt6.Text = "0"
        '
        'kutxt5
        '
        Me.kutxt5.BackColor = System.Drawing.Color.LightGray
        Me.kutxt5.Location = New System.Drawing.Point(391, 81)
        Me.kutxt5.Name = "kutxt5"
        Me.kutxt5.Size = New System.Drawing.Size(100, 21)
        Me.kutxt5.TabIndex = 12
        Me.kutxt5.Text = "0"
        '
        'kutxt4
        '
        Me.kutxt4.BackColor = System.Drawing.Color.LightGray
        Me.kutxt4.Location = New System.Drawing.Point(391, 42)
        Me.kutxt4.Name = "kutxt4"
        Me.kutxt4.Size = New System.Drawing.Size(100, 21)
        Me.kutxt4.TabIndex = 11
        Me.kutxt4.Text = "0"
        '
        'kutxt3
        '
        Me.kutxt3.BackColor = System.Drawing.Color.LightGray
        Me.kutxt3.Location = New System.Drawing.Point(98, 127)
        Me.kutxt3.Name = "kutxt3"
        Me.kutxt3.Size = New System.Drawing.Size(100, 21)
        Me.kutxt3.TabIndex = 10
        Me.kutxt3.Text = "0"
        '
        'kutxt2
        '
        Me.kutxt2.BackColor = System.Drawing.Color.LightGray
        Me.kutxt2.Location = New System.Drawing.Point(98, 88)
        Me.kutxt2.Name = "kutxt2"
        Me.kutxt2.Size = New System.Drawing.Size(100, 21)
        Me.kutxt2.TabIndex = 9
        Me.kutxt2.Text = "0"
        '
        'kutxt1
        '
        Me.kutxt1.BackColor = System.Drawing.Color.LightGray
        Me.kutxt1.Location = New System.Drawing.Point(98, 49)
        Me.kutxt1.Name = "kutxt1"
        Me.kutxt1.Size = New System.Drawing.Size(100, 21)
        Me.kutxt1.TabIndex = 8
        Me.kutxt1.Text = "0"
        '
        'Check_Rz
        '
        Me.Check_Rz.AutoSize = True
        Me.Check_Rz.CheckAlign = System.Drawing.ContentAlignment.TopRight
        Me.Check_Rz.Checked = True
        Me.Check_Rz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Rz.Location = New System.Drawing.Point(318, 125)
        Me.Check_Rz.Name = "Check_Rz"
        Me.Check_Rz.Size = New System.Drawing.Size(36, 16)
        Me.Check_Rz.TabIndex = 7
        Me.Check_Rz.Text = "RZ"
        Me.Check_Rz.UseVisualStyleBackColor = True
        '
        'Check_Ry
        '
        Me.Check_Ry.AutoSize = True
        Me.Check_Ry.CheckAlign = System.Drawing.ContentAlignment.TopRight
        Me.Check_Ry.Checked = True
        Me.Check_Ry.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Ry.Location = New System.Drawing.Point(318, 86)
        Me.Check_Ry.Name = "Check_Ry"
        Me.Check_Ry.Size = New System.Drawing.Size(36, 16)
        Me.Check_Ry.TabIndex = 6
        Me.Check_Ry.Text = "RY"
        Me.Check_Ry.UseVisualStyleBackColor = True
        '
        'Check_Rx
        '
        Me.Check_Rx.AutoSize = True
        Me.Check_Rx.CheckAlign = System.Drawing.ContentAlignment.TopRight
        Me.Check_Rx.Checked = True
        Me.Check_Rx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Rx.Location = New System.Drawing.Point(318, 47)
        Me.Check_Rx.Name = "Check_Rx"
        Me.Check_Rx.Size = New System.Drawing.Size(36, 16)
        Me.Check_Rx.TabIndex = 5
        Me.Check_Rx.Text = "RX"
        Me.Check_Rx.UseVisualStyleBackColor = True
        '
        'Check_Uz
        '
        Me.Check_Uz.AutoSize = True
        Me.Check_Uz.CheckAlign = System.Drawing.ContentAlignment.TopRight
        Me.Check_Uz.Checked = True
        Me.Check_Uz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Uz.Location = New System.Drawing.Point(25, 132)
        Me.Check_Uz.Name = "Check_Uz"
        Me.Check_Uz.Size = New System.Drawing.Size(36, 16)
        Me.Check_Uz.TabIndex = 4
        Me.Check_Uz.Text = "UZ"
        Me.Check_Uz.UseVisualStyleBackColor = True
        '
        'Check_Uy
        '
        Me.Check_Uy.AutoSize = True
        Me.Check_Uy.CheckAlign = System.Drawing.ContentAlignment.TopRight
        Me.Check_Uy.Checked = True
        Me.Check_Uy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Uy.Location = New System.Drawing.Point(25, 93)
        Me.Check_Uy.Name = "Check_Uy"
        Me.Check_Uy.Size = New System.Drawing.Size(36, 16)
        Me.Check_Uy.TabIndex = 3
        Me.Check_Uy.Text = "UY"
        Me.Check_Uy.UseVisualStyleBackColor = True
        '
        'Check_Ux
        '
        Me.Check_Ux.AutoSize = True
        Me.Check_Ux.CheckAlign = System.Drawing.ContentAlignment.TopRight
        Me.Check_Ux.Checked = True
        Me.Check_Ux.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_Ux.Location = New System.Drawing.Point(25, 51)
        Me.Check_Ux.Name = "Check_Ux"
        Me.Check_Ux.Size = New System.Drawing.Size(36, 16)
        Me.Check_Ux.TabIndex = 2
        Me.Check_Ux.Text = "UX"
        Me.Check_Ux.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(124, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "弹性支撑"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "固定支撑"
        '
        'CmDadd
        '
        Me.CmDadd.Location = New System.Drawing.Point(13, 217)
        Me.CmDadd.Name = "CmDadd"
        Me.CmDadd.Size = New System.Drawing.Size(579, 23)
        Me.CmDadd.TabIndex = 4
        Me.CmDadd.Text = "添加"
        Me.CmDadd.UseVisualStyleBackColor = True
        '
        'CmdDelete
        '
        Me.CmdDelete.Location = New System.Drawing.Point(13, 247)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(579, 23)
        Me.CmdDelete.TabIndex = 5
        Me.CmdDelete.Text = "删除"
        Me.CmdDelete.UseVisualStyleBackColor = True
        '
        'ListSupport
        '
        Me.ListSupport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListSupport.FormattingEnabled = True
        Me.ListSupport.ItemHeight = 12
        Me.ListSupport.Location = New System.Drawing.Point(13, 276)
        Me.ListSupport.Name = "ListSupport"
        Me.ListSupport.Size = New System.Drawing.Size(579, 136)
        Me.ListSupport.TabIndex = 6
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(370, 429)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 56
        Me.Button3.Text = "帮助"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(160, 429)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 55
        Me.BtnClose.Text = "关闭"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'FrmSupportSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 464)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.ListSupport)
        Me.Controls.Add(Me.CmdDelete)
        Me.Controls.Add(Me.CmDadd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSupportSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "支撑方式设置"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents kutxt6 As System.Windows.Forms.TextBox
    Friend WithEvents kutxt5 As System.Windows.Forms.TextBox
    Friend WithEvents kutxt4 As System.Windows.Forms.TextBox
    Friend WithEvents kutxt3 As System.Windows.Forms.TextBox
    Friend WithEvents kutxt2 As System.Windows.Forms.TextBox
    Friend WithEvents kutxt1 As System.Windows.Forms.TextBox
    Friend WithEvents Check_Rz As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Ry As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Rx As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Uz As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Uy As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Ux As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmDadd As System.Windows.Forms.Button
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents ListSupport As System.Windows.Forms.ListBox
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
