' Shows the shipping and receipt details of one wholesale document, lets the user edit them, and
' writes them back to the same 批发总表 row. The constructor stores the document number and then calls
' read_dj, which fills the carrier list and the text boxes from that row. OK updates the row,
' records an operation-history entry and closes with DialogResult OK. The two date pickers copy
' their value into the matching text boxes only while the form is visible.
Option Compare Text
Public Class frminput_chg_wlxx
    Dim djbh As String = ""
    Dim khbh As String = ""
    Public Sub New(ByVal _djbh As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        ' djbh must be set before read_dj runs, because the query filters on it.
        djbh = _djbh
        Call read_dj()
    End Sub

    Private Sub read_dj()
        Fill_wlgs(Me.cmbwl_gs)
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            ' Single quotes are doubled so the number stays inside the SQL literal; if no row
            ' matches, HasRows is false and the controls keep their designer values.
            CNmain.RunSql("select 发货时间,物流单号,物流公司,发货说明,签收日期,签收人,客户编号 from 批发总表  where 单据编号='" & Replace(djbh, "'", "''") & "'", dr)
            With dr
                If .HasRows = True Then
                    .Read()
                    Me.txtwl_fhsj.Text = OC_DbFiledVal_Ret_StrVal(dr.Item("发货时间"))
                    Me.txtwl_dh.Text = OC_DbFiledVal_Ret_StrVal(dr.Item("物流单号"))
                    Me.cmbwl_gs.Text = OC_DbFiledVal_Ret_StrVal(dr.Item("物流公司"))
                    Me.txtwl_bz.Text = OC_DbFiledVal_Ret_StrVal(dr.Item("发货说明"))
                    Me.txtwl_qssj.Text = OC_DbFiledVal_Ret_StrVal(dr.Item("签收日期"))
                    Me.txtwl_qsr.Text = OC_DbFiledVal_Ret_StrVal(dr.Item("签收人"))
                    khbh = OC_DbFiledVal_Ret_StrVal(dr.Item("客户编号"))
                End If
            End With
        Catch ex As Exception
            ' Disabling OK after a failed read keeps empty fields from being written over the
            ' stored row.
            Me.BtnOk.Enabled = False
            MessageBox.Show("读取物流信息失败！" & vbCrLf & ex.Message)
        Finally
            ' dr may still be Nothing if the query failed, hence the check before closing.
            If IsNothing(dr) = False Then
                dr.Close()
            End If

        End Try
    End Sub
    Private Sub dtpfhsj_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpfhsj.ValueChanged
        ' Skipped while the form is hidden, as during construction, so picker events then leave
        ' the text boxes alone.
        If Me.Visible = False Then
            Exit Sub
        End If
        ' The text, not the picker value, is what BtnOk_Click saves.
        txtwl_fhsj.Text = dtpfhsj.Value.ToString(OC_format_Date)
    End Sub


    Private Sub dtpqssj_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpqssj.ValueChanged
        If Me.Visible = False Then
            Exit Sub
        End If
        txtwl_qssj.Text = dtpqssj.Value.ToString(OC_format_Date)
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Try
            ' Every field is saved as quoted text with single quotes doubled, so an empty box is
            ' stored as an empty string.
            CNmain.RunSql("update 批发总表 set 发货时间='" & Replace(txtwl_fhsj.Text, "'", "''") & "',物流单号='" & Replace(txtwl_dh.Text, "'", "''") & "',物流公司='" & Replace(cmbwl_gs.Text, "'", "''") & "',发货说明='" & Replace(txtwl_bz.Text, "'", "''") & "',签收日期='" & Replace(txtwl_qssj.Text, "'", "''") & "',签收人='" & Replace(txtwl_qsr.Text, "'", "''") & "' where 单据编号='" & Replace(djbh, "'", "''") & "'")
            ' Runs only after the update succeeds; an exception skips it and leaves DialogResult
            ' unset, so the dialog stays open.
            Call Dj_Operation_History_Add(YwDj_Type.Pf_zsd, djbh, "物流信息", "")
            MsgBox("更改成功！")
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MessageBox.Show("更改物流信息失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub txtwl_fhsj_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtwl_fhsj.TextChanged

    End Sub
    Private Sub focusmove_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtwl_bz.KeyDown, txtwl_qsr.KeyDown, txtwl_qssj.KeyDown, txtwl_dh.KeyDown, cmbwl_gs.KeyDown, txtwl_fhsj.KeyDown, dtpqssj.KeyDown, dtpfhsj.KeyDown
        If Me.Visible = False Then
            Exit Sub
        End If
        ' Key handling for all the listed inputs is passed to Proc_Cmb_Key.
        Dim rtn_key As String = Proc_Cmb_Key(Me, sender, e)

    End Sub
End Class
