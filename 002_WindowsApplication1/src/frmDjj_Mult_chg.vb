' Batch-edits one field at a time on every 代金券 row whose 券号码 is in the list passed to the
' constructor. The constructor checks the permission and stores the list, Load resets the inputs
' through Clear_Val, and each button writes its own field to every listed code. Option Compare
' Text makes string comparisons such as the empty-text checks ignore case.
Option Compare Text
Public Class frmDjj_Mult_chg
    ''' <summary>
    ''' Every handler loops from 0 to GetUpperBound(0) over this array and sends one UPDATE per
    ''' code, so a code listed twice is updated twice.
    ''' </summary>
    Dim Jhm_List() As String = Nothing
    Public Sub New(ByVal _Jhm_List() As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        ' The permission check runs before the list is stored; on failure Exit Sub skips the rest,
        ' so the count label is never set.
        If OC_Check_Ygqx("代金券_更改", True, "") = False Then
            MessageBox.Show("您没有【代金券_更改】的权限！")
            Me.Close()
            Exit Sub
        End If

        Jhm_List = _Jhm_List
        ' Only Nothing is rejected here. An empty array passes: GetUpperBound(0) is -1, so the
        ' label shows "0 个" and every update loop runs zero times.
        If Jhm_List Is Nothing Then
            MessageBox.Show("您没有选中需要修改的券，请先选持！")
            Me.Close()
            Exit Sub
        End If
        ' For example, three codes give an upper bound of 2, so the label reads "3 个".
        lbjhm_Num.Text = (Jhm_List.GetUpperBound(0) + 1).ToString + " 个"
    End Sub

    ''' <summary>
    ''' 清空并重新加载参数
    ''' </summary>
    Private Sub Clear_Val()

        ' The Finally block restores the cursor even when the reset throws and the Catch exits
        ' early.
        Me.Cursor = Cursors.WaitCursor
        Try
            txtmc.Text = ""
            NUDje.Value = 0
            DTPyxq_rq1.Value = Get_CurToday_DateAndTime000000()
            DTPyxq_rq2.Value = Get_CurToday_DateAndTime235959()
            ' Items are cleared before they are added, so calling Clear_Val again does not
            ' duplicate the choices.
            cmbsyfs.Items.Clear()
            cmbsyfs.Items.Add("单次不找零")
            cmbsyfs.Items.Add("累计扣款")
            NUDzdxfje.Value = 0
            cmbzt.Items.Clear()
            cmbzt.Items.Add("正常")
            cmbzt.Items.Add("停用")
            cmbzt.Items.Add("已使用")
            ' Only the status box gets a preset value; 使用方式 starts empty, so its button refuses
            ' until the user picks an option.
            cmbzt.Text = "正常"
            txthykh.Text = ""
            chkonlyhy.Checked = False

        Catch ex As Exception
            MsgBox("清空失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub
    Private Sub frmDjj_Mult_chg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clear_Val runs on Load rather than in the constructor, after the permission and list
        ' checks have passed.
        Call Clear_Val()
    End Sub


    Private Sub btnchg_mc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_mc.Click
        Try
            ' Every handler follows the same order: validate, ask Yes/No, update each code, then
            ' report. The first exception stops the loop, later codes are not attempted, and only
            ' the generic failure message is shown.
            If txtmc.Text = "" Then MessageBox.Show("名称不可以为空！") : Exit Sub
            If MessageBox.Show("您确认要修改吗？", "批量修改", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            For i As Integer = 0 To Jhm_List.GetUpperBound(0)
                ' Single quotes are doubled in both the value and the code so each fits inside a
                ' SQL string literal; for example a name of O'B becomes 'O''B'.
                CNmain.RunSql("update 代金券 set 名称='" & Replace(txtmc.Text, "'", "''") & "' where 券号码='" & Replace(Jhm_List(i), "'", "''") & "'")
            Next
            MessageBox.Show("更改成功！")
        Catch ex As Exception
            MessageBox.Show("更改失败！")
            Exit Sub
        End Try
    End Sub

    Private Sub btnchg_je_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_je.Click
        Try
            If NUDje.Value < 0 Then MessageBox.Show("金额不可以小于0！") : Exit Sub
            If MessageBox.Show("您确认要修改吗？", "批量修改", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            For i As Integer = 0 To Jhm_List.GetUpperBound(0)
                ' The amount is written unquoted as a number, and zero is accepted; a value of
                ' 12.5 gives "set 金额=12.5".
                CNmain.RunSql("update 代金券 set 金额=" & (NUDje.Value) & "  where 券号码='" & Replace(Jhm_List(i), "'", "''") & "'")
            Next
            MessageBox.Show("更改成功！")
        Catch ex As Exception
            MessageBox.Show("更改失败！")
            Exit Sub
        End Try
    End Sub

    Private Sub btnchg_yxq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_yxq.Click
        Try
            ' Full date-time values are compared, so equal start and end values pass. Both are
            ' then written as quoted text in the OC_format_DateTime format.
            If DTPyxq_rq2.Value < DTPyxq_rq1.Value Then MessageBox.Show("结束日期不可以早于开始日期！") : Exit Sub
            If MessageBox.Show("您确认要修改吗？", "批量修改", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            For i As Integer = 0 To Jhm_List.GetUpperBound(0)
                CNmain.RunSql("update 代金券 set 起始日期='" & DTPyxq_rq1.Value.ToString(OC_format_DateTime) & "',终止日期='" & DTPyxq_rq2.Value.ToString(OC_format_DateTime) & "' where 券号码='" & Replace(Jhm_List(i), "'", "''") & "'")
            Next
            MessageBox.Show("更改成功！")
        Catch ex As Exception
            MessageBox.Show("更改失败！")
            Exit Sub
        End Try
    End Sub

    Private Sub btnchg_syfs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_syfs.Click
        Try
            ' Only empty text is rejected, so any text typed into the combo box is written as
            ' entered.
            If cmbsyfs.Text = "" Then MessageBox.Show("使用方式不可以为空！") : Exit Sub
            If MessageBox.Show("您确认要修改吗？", "批量修改", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            For i As Integer = 0 To Jhm_List.GetUpperBound(0)
                CNmain.RunSql("update 代金券 set 使用方式='" & Replace(cmbsyfs.Text, "'", "''") & "' where 券号码='" & Replace(Jhm_List(i), "'", "''") & "'")
            Next
            MessageBox.Show("更改成功！")
        Catch ex As Exception
            MessageBox.Show("更改失败！")
            Exit Sub
        End Try
    End Sub

    Private Sub btnchg_zdxfje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_zdxfje.Click
        Try
            ' Same rule as the amount: negatives are refused and zero is allowed.
            If NUDzdxfje.Value < 0 Then MessageBox.Show("金额不可以小于0！") : Exit Sub
            If MessageBox.Show("您确认要修改吗？", "批量修改", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            For i As Integer = 0 To Jhm_List.GetUpperBound(0)
                CNmain.RunSql("update 代金券 set 最低消费金额=" & (NUDzdxfje.Value) & "  where 券号码='" & Replace(Jhm_List(i), "'", "''") & "'")
            Next
            MessageBox.Show("更改成功！")
        Catch ex As Exception
            MessageBox.Show("更改失败！")
            Exit Sub
        End Try
    End Sub

    Private Sub btnchg_zt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_zt.Click
        Try
            ' Any text typed into the status box is accepted, not only the three listed choices.
            If cmbzt.Text = "" Then MessageBox.Show("状态不可以为空！") : Exit Sub
            If MessageBox.Show("您确认要修改吗？", "批量修改", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            For i As Integer = 0 To Jhm_List.GetUpperBound(0)
                CNmain.RunSql("update 代金券 set 状态='" & Replace(cmbzt.Text, "'", "''") & "' where 券号码='" & Replace(Jhm_List(i), "'", "''") & "'")
            Next
            MessageBox.Show("更改成功！")
        Catch ex As Exception
            MessageBox.Show("更改失败！")
            Exit Sub
        End Try
    End Sub

    Private Sub btnchg_hykh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_hykh.Click
        Try
            ' There is no validation here, so an empty box writes an empty string as the member
            ' card number for every listed code.
            If MessageBox.Show("您确认要修改吗？", "批量修改", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            For i As Integer = 0 To Jhm_List.GetUpperBound(0)
                CNmain.RunSql("update 代金券 set 会员卡号='" & Replace(txthykh.Text, "'", "''") & "' where 券号码='" & Replace(Jhm_List(i), "'", "''") & "'")
            Next
            MessageBox.Show("更改成功！")
        Catch ex As Exception
            MessageBox.Show("更改失败！")
            Exit Sub
        End Try
    End Sub

    Private Sub btnchg_onlyhy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_onlyhy.Click
        Try
            If MessageBox.Show("您确认要修改吗？", "批量修改", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            For i As Integer = 0 To Jhm_List.GetUpperBound(0)
                ' Concatenating a Boolean in VB produces the text True or False, so the SQL reads,
                ' for example, "set 仅限会员使用=True".
                CNmain.RunSql("update 代金券 set 仅限会员使用=" & (chkonlyhy.Checked) & " where 券号码='" & Replace(Jhm_List(i), "'", "''") & "'")
            Next
            MessageBox.Show("更改成功！")
        Catch ex As Exception
            MessageBox.Show("更改失败！")
            Exit Sub
        End Try
    End Sub
End Class
