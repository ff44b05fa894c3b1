' A dialog that adds points to a member card. The card number is typed or picked, and leaving the
' card box loads the member's name and usable points through Class_hy. OK validates the entry and
' posts it through Jf_Add_Dec. clear_val resets the display fields before each lookup and after
' each successful post. The constructor flag decides whether a successful post closes the dialog
' with OK or leaves it open for the next card.
Option Compare Text

Public Class frmhyxx_jf_add
    Private HY As New Class_hy
    Private Just_close_Flag As Boolean = False
    Public Sub New(ByVal Just_close_Flag As Boolean)

        Call InitializeComponent()
        SetIcon(Me)

        ' The permission check runs before the flag is stored. On failure the form is closed from
        ' inside the constructor, and Exit Sub skips the assignment.
        If Not OC_Check_Ygqx("管理会员积分", True, "") Then
            Me.Close()
            Exit Sub
        End If

        Me.Just_close_Flag = Just_close_Flag

    End Sub

    Private Sub frmhyxx_jf_add_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        clear_val()

        ' Without this permission, the date keeps the Now() value set by clear_val and cannot be
        ' edited.
        If Not OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") Then
            DTPrq.Enabled = False
        End If


    End Sub
    ''' <summary>
    ''' 读取会员的信息
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Get_Hyxx() As Boolean

        ' Returns False for an empty card, an unknown card, a Con_NotVal points result or an
        ' exception. This method shows its own message only for the unknown card and for the
        ' exception.
        Try
            '清空 
            clear_val()

            If txthykh.Text = "" Then
                Return False
            End If
            '-------------------------------
            '读取用户姓名 
            TxTxm.Text = HY.HY_Read_xm(txthykh.Text)
            ' A Con_NotStr name marks a card that was not found, and the fields stay cleared.
            If TxTxm.Text = Con_NotStr Then
                MessageBox.Show("会员卡号不存在，请检查！")
                Return False
            End If

            Dim dec_val As Decimal
            '读取可用积分
            dec_val = HY.HY_Read_jf_kyuse(txthykh.Text)
            If dec_val = Con_NotVal Then
                Return False
            End If
            txtkyjf.Text = dec_val.ToString(OC_format_Num)


            Return True
        Catch ex As Exception
            MessageBox.Show("读取会员信息有误！" & vbCrLf & ex.Message)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' 清空相关值
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub clear_val()
        TxTxm.Text = ""
        txtkyjf.Text = "" '可用的积分 
        txtjf.Text = ""
        ' cmbbz is refilled every time the values are cleared.
        Fill_Ywdjbz(cmbbz)
        DTPrq.Value = Now() '修改时的单据日期 
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' 增加积分
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click

        ' This checks the date chosen in DTPrq.
        If Not Check_JZ_Date(DTPrq.Value) Then Exit Sub

        ' The card must pass this check before the points text is validated.
        If Not HY.HY_check_sotrename_allow_use(txthykh.Text, True) Then
            Exit Sub
        End If

        If Not IsNumeric(txtjf.Text) Then
            MessageBox.Show("请录入要增加的积分数，录入的要求是数值！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' IsNumeric has passed, so "12.5" becomes 12.5 and is posted as an AddJf entry with the
        ' chosen date and remark.
        Dim val_jf As Decimal = CDec(txtjf.Text)

        If Not HY.Jf_Add_Dec(txthykh.Text, val_jf, DTPrq.Value, Class_hy.Jf_Add_Dec_Ywlx.AddJf, cmbbz.Text, True) Then
            Exit Sub
        End If

        MessageBox.Show("增加成功！", "成功", MessageBoxButtons.OK, MessageBoxIcon.Information)

        '清空数据
        txthykh.Text = ""
        clear_val()

        If Just_close_Flag Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If


    End Sub

    Private Sub txthykh_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthykh.KeyUp, txtjf.KeyUp, DTPrq.KeyUp, cmbbz.KeyUp

        If e.KeyCode = Keys.Enter Then

            ' Enter moves focus to the next control in tab order, wrapping around. From a
            ' non-empty card box, focus then goes straight to txtjf.
            Me.SelectNextControl(sender, True, True, True, True)

            If TypeOf sender Is TextBox Then
                Dim tx As String = DirectCast(sender, TextBox).Name
                Select Case tx
                    Case txthykh.Name
                        If txthykh.Text <> "" Then
                            txtjf.Focus()
                        End If


                End Select

            End If

        End If

    End Sub
    ''' <summary>
    ''' 查看会员信息
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSelect_hykh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_hykh.Click
        ' The returned card replaces the text, and the next LostFocus on the box loads that
        ' member.
        txthykh.Text = HY.Get_Simp_Hykh(txthykh.Text, "综合查询")
        txthykh.Focus()
    End Sub

    Private Sub txthykh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh.LostFocus
        ' The Boolean result is ignored, so a failed lookup just leaves the fields cleared.
        Get_Hyxx()
    End Sub
End Class
