' Loads, edits and saves the recipient address, phone, mobile and contact of one wholesale
' document in 批发总表, found by its document number. The constructor stores that number, and read_dj
' fills the four text boxes and the customer number from the matching row. The history button uses
' that customer number to list the recipient sets the customer has used before, and copies the
' chosen one into the boxes. OK writes the boxes back to the same document and then logs the
' change.
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg

Public Class frminput_chg_shdzxx
    Private djbh As String = ""
    ''' <summary>
    ''' Set only by read_dj, so it stays empty when no document matches.
    ''' </summary>
    Private khbh As String = ""
    Public Sub New(ByVal _djbh As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        djbh = _djbh
        read_dj()

    End Sub
    Private Sub read_dj()
        Dim rd As OleDbDataReader = Nothing
        Try
            ' Single quotes are doubled so the value stays inside the SQL string literal; only the
            ' first returned row is read.
            CNmain.RunSql("select 客户编号,收件地址,收件电话,收件手机,收件联系人 from 批发总表  where 单据编号='" & Replace(djbh, "'", "''") & "'", rd)
            If rd.HasRows = True Then
                rd.Read()
                txtshxx_dz.Text = OC_DbFiledVal_Ret_StrVal(rd("收件地址"))
                txtshxx_dh.Text = OC_DbFiledVal_Ret_StrVal(rd("收件电话"))
                txtshxx_sj.Text = OC_DbFiledVal_Ret_StrVal(rd("收件手机"))
                txtshxx_lxr.Text = OC_DbFiledVal_Ret_StrVal(rd("收件联系人"))
                khbh = OC_DbFiledVal_Ret_StrVal(rd("客户编号"))
            End If
        Catch ex As Exception
            MessageBox.Show("读取收件信息失败！" & vbCrLf & ex.Message)
            ' Keeps OK from overwriting a document whose current values were never loaded.
            BtnOk.Enabled = False
        Finally
            If IsNothing(rd) = False Then rd.Close()
        End Try
    End Sub
    Private Sub btnselect_shxx_Click(sender As Object, e As EventArgs) Handles btnselect_shxx.Click
        Dim dt As New DataTable
        Dim dr As DataRow
        dt.Columns.Add("联系人", GetType(String))
        dt.Columns.Add("电话", GetType(String))
        dt.Columns.Add("手机", GetType(String))
        dt.Columns.Add("地址", GetType(String))

        Dim rd As OleDbDataReader = Nothing
        ' Distinct applies to all four columns together, so one contact with two addresses gives
        ' two rows.
        CNmain.RunSql("select distinct 收件地址,收件电话,收件手机,收件联系人 from 批发总表 where 客户编号='" & Replace(khbh, "'", "''") & "' order by 收件联系人", rd)
        While rd.Read
            dr = dt.NewRow
            dr("联系人") = rd("收件联系人").ToString
            dr("电话") = rd("收件电话").ToString
            dr("手机") = rd("收件手机").ToString
            dr("地址") = rd("收件地址").ToString
            dt.Rows.Add(dr)
        End While
        rd.Close()

        Dim f As New frmselect_dgv("选择客户的收件历史", dt)
        ' On cancel the text boxes keep their current values.
        If f.ShowDialog <> Windows.Forms.DialogResult.OK Then
            f.Dispose()
            Exit Sub
        End If
        txtshxx_lxr.Text = f.DGV.Rows(f.cur_rowindex).Cells("联系人").Value.ToString
        txtshxx_dh.Text = f.DGV.Rows(f.cur_rowindex).Cells("电话").Value.ToString
        txtshxx_sj.Text = f.DGV.Rows(f.cur_rowindex).Cells("手机").Value.ToString
        txtshxx_dz.Text = f.DGV.Rows(f.cur_rowindex).Cells("地址").Value.ToString
        f.Dispose()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Try
            CNmain.RunSql("update 批发总表 set " & _
                              "收件地址='" & Replace(Me.txtshxx_dz.Text, "'", "''") & "'," & _
                              "收件电话='" & Replace(Me.txtshxx_dh.Text, "'", "''") & "'," & _
                              "收件手机='" & Replace(Me.txtshxx_sj.Text, "'", "''") & "'," & _
                              "收件联系人='" & Replace(Me.txtshxx_lxr.Text, "'", "''") & "'" & _
                       " where 单据编号='" & Replace(djbh, "'", "''") & "'")


            ' Runs only after the update succeeds, because an exception skips straight to the
            ' Catch.
            Call Dj_Operation_History_Add(YwDj_Type.Pf_zsd, djbh, "收件信息", "")
            MsgBox("更改成功！")
            ' Setting DialogResult closes the modal form and tells the caller the change was
            ' saved.
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MessageBox.Show("更改收件信息失败！" & vbCrLf & ex.Message)

        End Try



    End Sub
    Private Sub focusmove_Keydown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtshxx_dz.KeyDown, txtshxx_sj.KeyDown, txtshxx_dh.KeyDown, txtshxx_lxr.KeyDown
        ' Key handling is skipped while the form is not shown.
        If Me.Visible = False Then Exit Sub
        Dim msg As String = ""
        msg = Proc_Cmb_Key(Me, sender, e)
    End Sub


End Class
