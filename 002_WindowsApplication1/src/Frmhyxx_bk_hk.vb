Option Compare Text

Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' 会员补卡、换卡: moves a member, with balance, points and history, from the old card number to a
''' new one through Class_hy.Hy_Chg_Hykh.
''' </summary>
Public Class Frmhyxx_bk_hk
    Dim HY As New Class_hy

    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        If Check_Qx_Flag Then
            If Not OC_Check_Ygqx("更改会员", True, "") Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Shows the name, balance and points of the old card; all empty when the number is unknown.
    ''' </summary>
    Private Function Disp_hyxx() As Boolean
        lbxm.Text = ""
        lbknye.Text = ""
        lbjf.Text = ""
        If txthykh.Text = "" OrElse Not HY.HY_Read(txthykh.Text) Then Return False
        lbxm.Text = HY.Hyxx.Xm
        lbknye.Text = HY.HY_Read_knye(txthykh.Text).ToString(LOA_Str_dj_xsd)
        lbjf.Text = HY.HY_Read_jf_kyuse(txthykh.Text).ToString
        Return True
    End Function

    Private Sub txthykh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh.Leave
        Disp_hyxx()
    End Sub

    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthykh.KeyDown, txtnewhykh.KeyDown
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        If Not Disp_hyxx() Then
            MessageBox.Show("原会员卡号不存在，请检查！") : txthykh.Focus() : Exit Sub
        End If
        txtnewhykh.Text = txtnewhykh.Text.Trim
        If txtnewhykh.Text = "" Then
            MessageBox.Show("新会员卡号不能为空！") : txtnewhykh.Focus() : Exit Sub
        End If
        If HY.is_Exist_hykh(txtnewhykh.Text) Then
            MessageBox.Show("新会员卡号已经存在，请换一个卡号！") : txtnewhykh.Focus() : Exit Sub
        End If
        If MessageBox.Show("会员卡号 " & txthykh.Text & " 将更换为 " & txtnewhykh.Text & "，您确认吗？", "确认", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Every table that holds the number is changed in one transaction, so a failure keeps the
        ' old card whole.
        CNmain.BeginTransaction()
        If Not HY.Hy_Chg_Hykh(txthykh.Text, txtnewhykh.Text) Then
            CNmain.Rollback()
            Exit Sub
        End If
        CNmain.Commit()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
