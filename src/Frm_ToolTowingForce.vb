''' <summary>
''' Computes a towing force on a bucket from the values typed into the form's text boxes. Each
''' change handler re-reads its inputs into the shared fields with Val, which gives 0 for
''' non-numeric text, and then recomputes. BucketF calls BucketA and stores the area in A, and the
''' combo box sets the factor k.
''' </summary>
Public Class Frm_ToolTowingForce
    Dim mydataset As DataSet
    Public Mainformshow As MainForm
    Public A As Double
    Public D As Double
    Public T As Double
    Public delta As Double
    Public gammaW As Double
    Public g As Double
    Public V As Double
    Public k As Double
    Private Sub TXT_JCTD_TextChanged(sender As Object, e As EventArgs) Handles TXT_JCTD.TextChanged, TXT_JCTT.TextChanged, TXT_JCTDelta.TextChanged
        D = Val(TXT_JCTD.Text)
        T = Val(TXT_JCTT.Text)
        delta = Val(TXT_JCTDelta.Text)
        GroupBox1.Text = "基础桶受水流阻力面积(m^2):" & BucketA()
        TXT_F.Text = Math.Round(BucketF(), 2)
    End Sub

    Private Sub Frm_ToolTowingForce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        D = Val(TXT_JCTD.Text)
        T = Val(TXT_JCTT.Text)
        delta = Val(TXT_JCTDelta.Text)
        g = Val(TXT_g.Text)
        gammaW = Val(TXT_gammaW.Text)
        V = Val(TXT_v.Text)
        k = 1
        ' Changing the selection from none raises SelectedIndexChanged, which shows the first
        ' force value.
        CBO_XS.SelectedIndex = 0
    End Sub

    Private Sub CBO_XS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBO_XS.SelectedIndexChanged
        Select Case CBO_XS.SelectedIndex
            Case 0
                k = 1
            Case 1
                ' Any other index leaves k unchanged.
                k = 0.75
        End Select
        TXT_F.Text = Math.Round(BucketF(), 2)
    End Sub


    Private Sub TXT_g_TextChanged(sender As Object, e As EventArgs) Handles TXT_g.TextChanged, TXT_gammaW.TextChanged, TXT_v.TextChanged
        g = Val(TXT_g.Text)
        gammaW = Val(TXT_gammaW.Text)
        V = Val(TXT_v.Text)
        TXT_F.Text = Math.Round(BucketF(), 2)
    End Sub
    Public Function BucketA() As Double '桶正面面积公式 桶宽度*入水深度
        ' For D=2, T=3 and delta=1 the area is 2*(3+1)=8.
        Return D * (T + delta)
    End Function
    Public Function BucketF() As Double '拖带力公式=A*gammaW*v^2/2/g
        A = BucketA()
        ' With A=8, gammaW=10, V=2, g=10 and k=1 this gives 8*10*4/20=16, and k=0.75 gives 12.
        Return A * gammaW * V ^ 2 / (2 * g) * k
    End Function


End Class
