' Dialog that collects one member top-up entry: date, handler, settlement method, remark, and
' either a recharge amount with an optional bonus or a recharge percentage. The constructor can
' first require the "会员充值" permission, and loading resets every input. OK validates the chosen
' mode and sets DialogResult to OK, so the caller reads the values from the controls. Text
' comparison makes string equality checks here case-insensitive.
Option Compare Text

Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Public Class frmhyxx_mult_cz

    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        If Check_Qx_Flag Then
            If Not OC_Check_Ygqx("会员充值", True, "") Then
                Me.Close()
            End If
        End If

    End Sub


    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmhyxx_hycz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call clear_val()
    End Sub

    Private Sub clear_val()
        txtczje.Text = ""
        txtzsje.Text = ""
        ' Defaults the business date to now; OK re-checks it with Check_JZ_Date.
        DTPrq.Value = Now
        Call Fill_Yggh(cmbjsr)
        Call Fill_Ywdjbz(cmbdjbz)
        Call Fill_JSFS(cmbjsfs, YwDj_Type.Hycz, False)
        ' Selects cash only if the list contains it; otherwise the method stays blank and OK
        ' refuses it.
        If Check_CMB_samp_strval(cmbjsfs, "现金") Then
            cmbjsfs.Text = "现金"
        End If
    End Sub

    Private Sub focusmove_up(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbjsr.KeyUp, txtczje.KeyUp, cmbdjbz.KeyUp, txtzsje.KeyUp, DTPrq.KeyUp
        Dim keyResult As String
        keyResult = Proc_Cmb_Key(Me, sender, e)
        If keyResult = "up" Then
            Select Case sender.Name.ToUpper
                Case txtczje.Name.ToUpper
                    txtczje.Focus()
            End Select
        End If
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        If Not Check_JZ_Date(DTPrq.Value) Then
            Exit Sub
        End If

        If cmbjsfs.Text = "" Then
            MessageBox.Show("结算方式没有选择！") : Exit Sub
        End If

        If optczje.Checked Then
            If Not IsNumeric(txtczje.Text) Then
                MessageBox.Show("充值金额不是合法数值，请检查！") : Exit Sub
            End If
            ' An empty bonus counts as zero, so only the recharge amount is required.
            If txtzsje.Text = "" Then txtzsje.Text = "0.00"
            If Not IsNumeric(txtzsje.Text) Then
                MessageBox.Show("赠送金额不是合法数值，请检查！") : Exit Sub
            End If
            ' Both amounts are rewritten in the LOA_Str_dj_xsd format, so the caller reads
            ' consistently formatted text.
            txtczje.Text = CDec(txtczje.Text).ToString(LOA_Str_dj_xsd)
            txtzsje.Text = CDec(txtzsje.Text).ToString(LOA_Str_dj_xsd)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

        If optczbfb.Checked Then
            ' Percentage mode only rejects zero. If neither option is checked, DialogResult is
            ' never set and the dialog stays open.
            If nudczbfb.Value = 0 Then
                MessageBox.Show("百分比不能为0，请检查！") : Exit Sub
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
