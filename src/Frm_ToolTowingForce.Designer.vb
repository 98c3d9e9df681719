<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ToolTowingForce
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ToolTowingForce))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT_JCTD = New System.Windows.Forms.TextBox()
        Me.TXT_JCTT = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_JCTDelta = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT_gammaW = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_v = New System.Windows.Forms.TextBox()
        Me.CBO_XS = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TXT_F = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT_g = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "基础桶宽度D(m)"
        '
        'TXT_JCTD
        '
        Me.TXT_JCTD.Location = New System.Drawing.Point(113, 29)
        Me.TXT_JCTD.Name = "TXT_JCTD"
        Me.TXT_JCTD.Size = New System.Drawing.Size(74, 21)
        Me.TXT_JCTD.TabIndex = 1
        Me.TXT_JCTD.Text = "20"
        '
        'TXT_JCTT
        '
        Me.TXT_JCTT.Location = New System.Drawing.Point(313, 29)
        Me.TXT_JCTT.Name = "TXT_JCTT"
        Me.TXT_JCTT.Size = New System.Drawing.Size(74, 21)
        Me.TXT_JCTT.TabIndex = 3
        Me.TXT_JCTT.Text = "8"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(227, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "基础桶吃水T(m)"
        '
        'TXT_JCTDelta
        '
        Me.TXT_JCTDelta.Location = New System.Drawing.Point(523, 29)
        Me.TXT_JCTDelta.Name = "TXT_JCTDelta"
        Me.TXT_JCTDelta.Size = New System.Drawing.Size(74, 21)
        Me.TXT_JCTDelta.TabIndex = 5
        Me.TXT_JCTDelta.Tag = "0"
        Me.TXT_JCTDelta.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(428, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "桶前涌水高度(m)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TXT_JCTDelta)
        Me.GroupBox1.Controls.Add(Me.TXT_JCTT)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TXT_JCTD)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 61)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 63)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "基础桶受水流阻力面积(m^2)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "水重度(kN/m  )"
        '
        'TXT_gammaW
        '
        Me.TXT_gammaW.Location = New System.Drawing.Point(121, 130)
        Me.TXT_gammaW.Name = "TXT_gammaW"
        Me.TXT_gammaW.Size = New System.Drawing.Size(74, 21)
        Me.TXT_gammaW.TabIndex = 8
        Me.TXT_gammaW.Text = "10.25"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(94, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(382, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "桶体对水流相对速度(m/s)"
        '
        'TXT_v
        '
        Me.TXT_v.Location = New System.Drawing.Point(531, 133)
        Me.TXT_v.Name = "TXT_v"
        Me.TXT_v.Size = New System.Drawing.Size(74, 21)
        Me.TXT_v.TabIndex = 11
        Me.TXT_v.Text = "1"
        '
        'CBO_XS
        '
        Me.CBO_XS.FormattingEnabled = True
        Me.CBO_XS.Items.AddRange(New Object() {"矩形", "流线型"})
        Me.CBO_XS.Location = New System.Drawing.Point(96, 23)
        Me.CBO_XS.Name = "CBO_XS"
        Me.CBO_XS.Size = New System.Drawing.Size(98, 20)
        Me.CBO_XS.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "迎水面形式"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(428, 203)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 12)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "拖带力标准值(kN)"
        '
        'TXT_F
        '
        Me.TXT_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TXT_F.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TXT_F.Location = New System.Drawing.Point(535, 200)
        Me.TXT_F.Name = "TXT_F"
        Me.TXT_F.Size = New System.Drawing.Size(74, 23)
        Me.TXT_F.TabIndex = 15
        Me.TXT_F.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(412, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 12)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "重力加速度g(m/s  )"
        '
        'TXT_g
        '
        Me.TXT_g.Location = New System.Drawing.Point(531, 20)
        Me.TXT_g.Name = "TXT_g"
        Me.TXT_g.Size = New System.Drawing.Size(74, 21)
        Me.TXT_g.TabIndex = 17
        Me.TXT_g.Text = "9.8"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(502, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 12)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "2"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CBO_XS)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TXT_gammaW)
        Me.GroupBox2.Controls.Add(Me.TXT_g)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TXT_v)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(632, 172)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "执行《水运工程桶式基础结构应用技术规程》5.4.5章节"
        '
        'Frm_ToolTowingForce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 236)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TXT_F)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ToolTowingForce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "拖带力计算工具"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents TXT_JCTD As TextBox
    Friend WithEvents TXT_JCTT As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TXT_JCTDelta As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TXT_gammaW As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents TXT_v As TextBox
    Friend WithEvents CBO_XS As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents TXT_F As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TXT_g As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox2 As GroupBox
End Class
