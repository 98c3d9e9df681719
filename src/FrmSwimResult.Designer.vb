<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSwimResult
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSwimResult))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtRhoy = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TXTIy = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXTIx = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtFreeBoardH = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtFreeBoardHOK = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtSwimOK = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtRhox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtZf = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXTZw = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXTH = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXTV = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXTW = New System.Windows.Forms.TextBox()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.ButHelp = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TxtRhoy)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TXTIy)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TXTIx)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtFreeBoardH)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtFreeBoardHOK)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtSwimOK)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TxtRhox)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtZf)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TXTZw)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TXTH)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TXTV)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TXTW)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(340, 365)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(95, 300)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 12)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "定倾半径ρy(m)"
        '
        'TxtRhoy
        '
        Me.TxtRhoy.Location = New System.Drawing.Point(202, 297)
        Me.TxtRhoy.Name = "TxtRhoy"
        Me.TxtRhoy.Size = New System.Drawing.Size(75, 21)
        Me.TxtRhoy.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(77, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(107, 12)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "断面惯性矩Iy(m^4)"
        '
        'TXTIy
        '
        Me.TXTIy.Location = New System.Drawing.Point(202, 81)
        Me.TXTIy.Name = "TXTIy"
        Me.TXTIy.Size = New System.Drawing.Size(75, 21)
        Me.TXTIy.TabIndex = 31
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(77, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 12)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "断面惯性矩Ix(m^4)"
        '
        'TXTIx
        '
        Me.TXTIx.Location = New System.Drawing.Point(202, 45)
        Me.TXTIx.Name = "TXTIx"
        Me.TXTIx.Size = New System.Drawing.Size(75, 21)
        Me.TXTIx.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(101, 372)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 12)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "容许干舷高(m)"
        Me.Label8.Visible = False
        '
        'TxtFreeBoardH
        '
        Me.TxtFreeBoardH.Location = New System.Drawing.Point(202, 369)
        Me.TxtFreeBoardH.Name = "TxtFreeBoardH"
        Me.TxtFreeBoardH.Size = New System.Drawing.Size(75, 21)
        Me.TxtFreeBoardH.TabIndex = 27
        Me.TxtFreeBoardH.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(107, 408)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "干舷是否满足"
        Me.Label7.Visible = False
        '
        'TxtFreeBoardHOK
        '
        Me.TxtFreeBoardHOK.Location = New System.Drawing.Point(202, 405)
        Me.TxtFreeBoardHOK.Name = "TxtFreeBoardHOK"
        Me.TxtFreeBoardHOK.Size = New System.Drawing.Size(75, 21)
        Me.TxtFreeBoardHOK.TabIndex = 25
        Me.TxtFreeBoardHOK.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(107, 336)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "浮游是否稳定"
        '
        'TxtSwimOK
        '
        Me.TxtSwimOK.Location = New System.Drawing.Point(202, 333)
        Me.TxtSwimOK.Name = "TxtSwimOK"
        Me.TxtSwimOK.Size = New System.Drawing.Size(75, 21)
        Me.TxtSwimOK.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(95, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "定倾半径ρx(m)"
        '
        'TxtRhox
        '
        Me.TxtRhox.Location = New System.Drawing.Point(202, 261)
        Me.TxtRhox.Name = "TxtRhox"
        Me.TxtRhox.Size = New System.Drawing.Size(75, 21)
        Me.TxtRhox.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(65, 228)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 12)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "浮心距离底面距离(m)"
        '
        'TxtZf
        '
        Me.TxtZf.Location = New System.Drawing.Point(202, 225)
        Me.TxtZf.Name = "TxtZf"
        Me.TxtZf.Size = New System.Drawing.Size(75, 21)
        Me.TxtZf.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(65, 192)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 12)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "重心距离底面距离(m)"
        '
        'TXTZw
        '
        Me.TXTZw.Location = New System.Drawing.Point(202, 189)
        Me.TXTZw.Name = "TXTZw"
        Me.TXTZw.Size = New System.Drawing.Size(75, 21)
        Me.TXTZw.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(113, 156)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "排水高度(m)"
        '
        'TXTH
        '
        Me.TXTH.Location = New System.Drawing.Point(202, 153)
        Me.TXTH.Name = "TXTH"
        Me.TXTH.Size = New System.Drawing.Size(75, 21)
        Me.TXTH.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(101, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "排水体积(m^3)"
        '
        'TXTV
        '
        Me.TXTV.Location = New System.Drawing.Point(202, 117)
        Me.TXTV.Name = "TXTV"
        Me.TXTV.Size = New System.Drawing.Size(75, 21)
        Me.TXTV.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(107, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 12)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "结构自重(kN)"
        '
        'TXTW
        '
        Me.TXTW.Location = New System.Drawing.Point(202, 9)
        Me.TXTW.Name = "TXTW"
        Me.TXTW.Size = New System.Drawing.Size(75, 21)
        Me.TXTW.TabIndex = 9
        '
        'ButOK
        '
        Me.ButOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOK.Location = New System.Drawing.Point(33, 379)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 22)
        Me.ButOK.TabIndex = 45
        Me.ButOK.Text = "关闭"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'ButHelp
        '
        Me.ButHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButHelp.Location = New System.Drawing.Point(258, 379)
        Me.ButHelp.Name = "ButHelp"
        Me.ButHelp.Size = New System.Drawing.Size(75, 22)
        Me.ButHelp.TabIndex = 44
        Me.ButHelp.Text = "帮助"
        Me.ButHelp.UseVisualStyleBackColor = True
        '
        'FrmSwimResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 411)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButHelp)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmSwimResult"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "浮游稳定计算结果"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TxtRhox As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtZf As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TXTZw As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TXTH As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TXTV As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TXTW As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtFreeBoardH As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtFreeBoardHOK As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TxtSwimOK As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TXTIx As TextBox
    Friend WithEvents ButOK As Button
    Friend WithEvents ButHelp As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents TXTIy As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TxtRhoy As TextBox
End Class
