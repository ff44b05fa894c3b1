' Applies one of three settings to every member row in a grid supplied by the caller: a
' consumption-count limit, a consumption time window, or a retail settlement payment percentage
' limit. Each button loops over all grid rows and runs one UPDATE per member card number.
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class frmhyxx_chg_xfsz
    ''' <summary>
    ''' The grid is read when a button is clicked, so the rows it holds then decide which members
    ''' change.
    ''' </summary>
    Dim DGV As DataGridView

    Public Sub New(ByRef _Dgv As DataGridView)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        DGV = _Dgv

        ' If the permission check fails, the form closes and initialization stops here.
        If OC_Check_Ygqx("更改会员", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub btnchg_xfcs_Click(sender As Object, e As EventArgs) Handles btnchg_xfcs.Click
        Try
            For i = 0 To DGV.Rows.Count - 1
                ' Card numbers have single quotes doubled, so O'Neil is sent as O''Neil. The
                ' checkbox value is written as the text True or False.
                CNmain.RunSql($"update 会员信息 set 设有消费次数 =  {IIf(chkxfcs.Checked = True, True, False)},允许消费次数={OC_DbFiledVal_Ret_IntegetVal(txtxfcs.Text)}  where 会员卡号='{Replace(Convert.ToString(DGV.Rows(i).Cells("会员卡号").Value), "'", "''")}'")
            Next

            ' Reports the grid's row count, not the rows actually updated.
            MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个会员被更改", vbInformation)
        Catch ex As Exception
            ' Updates that ran before the failure are not undone here.
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnchg_sjxz_Click(sender As Object, e As EventArgs) Handles btnchg_sjxz.Click
        Try
            For i = 0 To DGV.Rows.Count - 1
                ' Both dates are formatted with OC_format_DateTime and sent as quoted text.
                CNmain.RunSql($"update 会员信息 set 设有消费时间 =  {IIf(chkxfsj.Checked = True, True, False)},起始消费时间='{DTPXfsj_Start.Value.ToString(OC_format_DateTime)}',终止消费时间='{DTPXfsj_End.Value.ToString(OC_format_DateTime)}'  where 会员卡号='{Replace(Convert.ToString(DGV.Rows(i).Cells("会员卡号").Value), "'", "''")}'")

            Next

            MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个会员被更改", vbInformation)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnchg_zfxe_Click(sender As Object, e As EventArgs) Handles btnchg_zfxe.Click
        Try
            For i = 0 To DGV.Rows.Count - 1
                CNmain.RunSql($"update 会员信息 set 零售结算限制支付 =  {IIf(chkqtjsje_zf_xz.Checked = True, True, False)},零售结算限制支付百分比={nudqtdjsje_zf_bfb_val.Value}  where 会员卡号='{Replace(Convert.ToString(DGV.Rows(i).Cells("会员卡号").Value), "'", "''")}'")

            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个会员被更改", vbInformation)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
