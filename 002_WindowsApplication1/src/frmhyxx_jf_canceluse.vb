' Lets a user reverse (cancel) earlier use of a member's loyalty points. The constructor checks
' permissions before the form opens. Leaving the card-number box looks up the member's name and
' usable points. The OK button validates the date, store and amount, then posts the change through
' the shared Class_hy instance. Option Compare Text makes the string comparisons below
' case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal

Public Class frmhyxx_jf_canceluse
    Dim HY As New Class_hy
    ''' <summary>
    ''' True means the form closes with OK after one successful cancellation; False keeps it open
    ''' for more entries.
    ''' </summary>
    Dim Just_close_Flag As Boolean = False

    Public Sub New(ByVal Just_close_Flag As Boolean)
        InitializeComponent()
        SetIcon(Me)

        '判断是否有管理会员积分的权限
        If OC_Check_Ygqx("管理会员积分", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
        Me.Just_close_Flag = Just_close_Flag
    End Sub

    Private Sub frmhyxx_jf_add_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '清除数据
        clear_val()

        ' Without permission to change the document date, the date stays at the current time set
        ' by clear_val.
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then
            DTPrq.Enabled = False
        End If
    End Sub

    Private Function Get_Hyxx() As Boolean
        Try
            clear_val()

            ' An empty card number leaves every field cleared and does no lookup.
            If txthykh.Text = "" Then Return False

            '会员名称
            TxTxm.Text = HY.HY_Read_xm(txthykh.Text)

            '判断会员是否存在
            If TxTxm.Text = Con_NotStr Then
                MessageBox.Show("会员卡号不存在，请检查！")
                Return False
            End If

            '可用积分
            Dim kyjf As Decimal = HY.HY_Read_jf_kyuse(txthykh.Text)
            ' A Con_NotVal result marks a failed points read, so the points box stays empty.
            If kyjf = Con_NotVal Then Return False
            txtkyjf.Text = kyjf.ToString(OC_format_Num)

            Return True
        Catch ex As Exception
            MessageBox.Show("读取会员信息有误！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    Private Sub clear_val()
        TxTxm.Text = ""
        txtkyjf.Text = ""
        txtjf.Text = ""
        '备注
        Fill_Ywdjbz(cmbbz)
        DTPrq.Value = Now
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        ' The checks run in order, and the first one that fails stops the save: date, then store
        ' permission for the card, then a numeric amount.
        If Check_JZ_Date(DTPrq.Value) = False Then Exit Sub

        If HY.HY_check_sotrename_allow_use(txthykh.Text, True) = False Then Exit Sub

        If IsNumeric(txtjf.Text) = False Then
            MessageBox.Show("请录入要撤消使用的积分数，要求是数值！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        '积分相关值
        Dim add_jf As Decimal = CDec(txtjf.Text)
        '保存积分
        If HY.Jf_Add_Dec(txthykh.Text, add_jf, DTPrq.Value, Class_hy.Jf_Add_Dec_Ywlx.CancelUseJf, cmbbz.Text, True) = False Then Exit Sub

        MessageBox.Show("操作成功！", "成功", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Clears the card number too, so the next entry starts from an empty form.
        txthykh.Text = ""
        clear_val()

        If Just_close_Flag = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub txthykh_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthykh.KeyUp, txtjf.KeyUp, DTPrq.KeyUp, cmbbz.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Moving focus off txthykh raises its LostFocus handler, which runs Get_Hyxx before
            ' focus jumps to the points box.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

            If TypeOf sender Is TextBox Then
                Dim cur_name As String = DirectCast(sender, TextBox).Name

                If cur_name = txthykh.Name Then
                    If txthykh.Text <> "" Then
                        txtjf.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub BtnSelect_hykh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_hykh.Click
        txthykh.Text = HY.Get_Simp_Hykh(txthykh.Text, "综合查询")
        ' Putting focus back on the card box means leaving it again triggers the member lookup.
        txthykh.Focus()
    End Sub

    Private Sub txthykh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh.LostFocus
        Get_Hyxx()
    End Sub
End Class
