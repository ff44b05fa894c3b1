Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.Mdl_数据库相关

''' <summary>
''' Form for merging two member records: a source card (the _sou boxes) and a target card (the _dsg
''' boxes) are each looked up and shown, and then HY.HY_HB is called with both card numbers after
''' the user confirms.
''' </summary>
Public Class frmhyxx_hb

    ''' <summary>
    ''' One Class_hy instance serves both the card picker buttons and the merge call in btnok_Click.
    ''' </summary>
    Dim HY As New Class_hy

    ''' <summary>
    ''' Passing False skips the permission check; by default the check runs and, if it fails, the
    ''' form is closed and the constructor returns early.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        '权限验证
        If Check_Qx_Flag = True Then
            If OC_Check_Ygqx("更改会员", True, "") = False Then Me.Close() : Return Else
        Else

        End If

    End Sub

    ''' <summary>
    ''' Starts with both panels empty.
    ''' </summary>
    Private Sub frmhyxx_hb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clear_val()
    End Sub
    ''' <summary>
    ''' Empties every box in both panels, including the two card number boxes; it also runs after a
    ''' successful merge.
    ''' </summary>
    Private Sub clear_val()
        txthykh_sou.Text = ""
        TxTxm_sou.Text = ""
        txtsj_sou.Text = ""
        txtknye_sou.Text = ""
        txtJE_LsWfQk_sou.Text = ""
        txtjf_sou.Text = ""
        txtbz_sou.Text = ""

        txthykh_dsg.Text = ""
        txtxm_dsg.Text = ""
        txtsj_dsg.Text = ""
        txtknye_dsg.Text = ""
        txtJE_LsWfQk_dsg.Text = ""
        txtjf_dsg.Text = ""
        txtbz_dsg.Text = ""
    End Sub

    ''' <summary>
    ''' Handles only the two card number boxes.
    ''' </summary>
    Private Sub focusmove_up(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthykh_dsg.KeyUp, txthykh_sou.KeyUp
        ' Enter moves focus to the next control, so the card box loses focus and its LostFocus
        ' handler loads that member.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True) Else Exit Sub
    End Sub

    ''' <summary>
    ''' Leaving the source card box reloads its details, even when the text has not changed.
    ''' </summary>
    Private Sub txthykh_sou_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh_sou.LostFocus
        Get_sou_Hyxx()
    End Sub
    Private Sub txthykh_dsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh_dsg.LostFocus
        Get_dsg_Hyxx()
    End Sub
    ''' <summary>
    ''' Fills the source panel from the 会员信息 table and returns True only when a row was found and
    ''' shown.
    ''' </summary>
    Private Function Get_sou_Hyxx() As Boolean
        Dim dR As OleDb.OleDbDataReader = Nothing
        Try
            ' The old values are cleared first, so a failed or empty lookup never leaves another
            ' member's details on screen.
            TxTxm_sou.Text = ""
            txtsj_sou.Text = ""
            txtknye_sou.Text = ""
            txtJE_LsWfQk_sou.Text = ""
            txtjf_sou.Text = ""
            txtbz_sou.Text = ""

            ' An empty card number returns False without querying.
            If txthykh_sou.Text = "" Then Return False : Exit Function

            ' Single quotes are doubled so the typed card number stays inside the SQL string
            ' literal; RunSql fills dR with the reader.
            CNmain.RunSql("select 会员卡号,姓名,手机,备注, 卡内余额,零售未付欠款,积分点数 from 会员信息 where 会员卡号='" & txthykh_sou.Text.Replace("'", "''") & "'", dR)

            ' With no matching row the user is warned and focus goes back to the source card box.
            If dR.HasRows = False Then MessageBox.Show("会员不存在，请检查！") : txthykh_sou.Focus() : Return False : Exit Function

            ' Only the first matching row is read.
            dR.Read()
            ' The box is overwritten with the card number as stored.
            txthykh_sou.Text = dR("会员卡号").ToString                                          '卡号
            TxTxm_sou.Text = dR("姓名").ToString                                                '卡号名称
            txtsj_sou.Text = dR("手机").ToString                                                '手机
            txtbz_sou.Text = dR("备注").ToString                                                '备注

            ' Balance and unpaid retail debt use the LOA_Str_dj_xsd format; points use
            ' OC_format_Num.
            txtknye_sou.Text = OC_DbFiledVal_Ret_DecimalVal(dR("卡内余额")).ToString(LOA_Str_dj_xsd)
            txtJE_LsWfQk_sou.Text = OC_DbFiledVal_Ret_DecimalVal(dR("零售未付欠款")).ToString(LOA_Str_dj_xsd)
            txtjf_sou.Text = OC_DbFiledVal_Ret_DecimalVal(dR("积分点数")).ToString(OC_format_Num)
            Return True
        Catch ex As Exception
            MessageBox.Show("读取会员信息有误！" & vbCrLf & ex.Message) : Return False : Exit Function
        Finally
            ' The reader is closed on every path, including the early returns and the error path.
            If Not IsNothing(dR) Then dR.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same steps as Get_sou_Hyxx, applied to the target panel and its card box.
    ''' </summary>
    Private Function Get_dsg_Hyxx() As Boolean
        Dim dR As OleDb.OleDbDataReader = Nothing
        Try
            txtxm_dsg.Text = ""
            txtsj_dsg.Text = ""
            txtknye_dsg.Text = ""
            txtJE_LsWfQk_dsg.Text = ""
            txtjf_dsg.Text = ""
            txtbz_dsg.Text = ""

            If txthykh_dsg.Text = "" Then Return False : Exit Function

            CNmain.RunSql("select 会员卡号,姓名,手机,备注,卡内余额,零售未付欠款,积分点数 from 会员信息 where 会员卡号='" & txthykh_dsg.Text.Replace("'", "''") & "'", dR)

            If dR.HasRows = False Then MessageBox.Show("会员不存在，请检查！") : txthykh_dsg.Focus() : Return False : Exit Function

            dR.Read()
            txthykh_dsg.Text = dR("会员卡号").ToString                                          '卡号
            txtxm_dsg.Text = dR("姓名").ToString                                                '卡号名称
            txtsj_dsg.Text = dR("手机").ToString                                                '手机
            txtbz_dsg.Text = dR("备注").ToString                                                '备注

            txtknye_dsg.Text = OC_DbFiledVal_Ret_DecimalVal(dR("卡内余额")).ToString(LOA_Str_dj_xsd)
            txtJE_LsWfQk_dsg.Text = OC_DbFiledVal_Ret_DecimalVal(dR("零售未付欠款")).ToString(LOA_Str_dj_xsd)
            txtjf_dsg.Text = OC_DbFiledVal_Ret_DecimalVal(dR("积分点数")).ToString(OC_format_Num)
            Return True
        Catch ex As Exception
            MessageBox.Show("读取会员信息有误！" & vbCrLf & ex.Message) : Return False : Exit Function
        Finally
            If Not IsNothing(dR) Then dR.Close()
        End Try
    End Function


    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        ' Answering No leaves both panels unchanged.
        If MessageBox.Show("您现在确认要开始合并吗？", "合并会员", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Uses the current text of both card boxes; the results of the two lookup functions are
        ' not checked here.
        Dim bRet As Boolean = HY.HY_HB(txthykh_sou.Text, txthykh_dsg.Text)

        ' On success both panels are cleared for the next merge; on failure nothing further
        ' happens here.
        If bRet = True Then MessageBox.Show("会员合并成功！") : clear_val()
    End Sub

    Private Sub btnreadme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreadme.Click
        Show_Help("会员管理")
    End Sub

    Private Sub BtnSelect_hykh_sou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_hykh_sou.Click
        ' The chosen card number replaces the box text, and focus returns to the box so that
        ' leaving it triggers the lookup.
        txthykh_sou.Text = HY.Get_Simp_Hykh(txthykh_sou.Text, "综合查询")
        txthykh_sou.Focus()
    End Sub


    ''' <summary>
    ''' Same as the source picker, for the target card box.
    ''' </summary>
    Private Sub BtnSelect_hykh_dsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_hykh_dsg.Click
        txthykh_dsg.Text = HY.Get_Simp_Hykh(txthykh_dsg.Text, "综合查询")
        txthykh_dsg.Focus()
    End Sub

End Class
