' Shows message-center history records in a grid for a date range and the text in txthykh. On
' load, both date pickers are filled and an empty grid is built. Each search rebuilds that empty
' table, fetches the records, and appends them sorted by message time, newest first. The DataTable
' is shared between setup and filling: insert_row reads it back from the grid's DataSource, so
' dgv_init must run first.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.HY_wxxcx

Public Class frmset_hyxcx_msgcent_history

    Dim DT As New DataTable
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Sub frmset_hyxcx_msgcent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Mdl_公共子程序.Get_Up7day_DateAndTime000000()
        DTPrq2.Value = Mdl_公共子程序.Get_CurToday_DateAndTime235959()
        Call dgv_init()
    End Sub

    Private Sub dgv_init()
        ' A new table on every call means each search starts with no rows left from the previous
        ' one.
        DT = New DataTable
        DT.Columns.Add("状态", GetType(String))
        DT.Columns.Add("消息", GetType(String))
        DT.Columns.Add("发送者", GetType(String))
        DT.Columns.Add("接收者", GetType(String))
        DT.Columns.Add("消息时间", GetType(String))
        DT.Columns.Add("查看时间", GetType(String))
        DT.Columns.Add("内容1", GetType(String))
        DT.Columns.Add("内容2", GetType(String))
        DT.Columns.Add("内容3", GetType(String))
        DT.Columns.Add("djbh", GetType(String))
        ' Only id is numeric; every other column, including both times, holds text.
        DT.Columns.Add("id", GetType(Long))
        CLass_Dgv.T_Dt = DT
        CLass_Dgv.T_Dgv = DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = New String() {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True
        CLass_Dgv.T_table_Name = Me.Name & Me.DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()
        CLass_Dgv.OC_Close_DGV_Sort(-1)

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call load_data()
    End Sub

    Private Sub load_data()
        ' Resetting the grid first means an empty or failed fetch leaves an empty grid rather than
        ' stale rows.
        Call dgv_init()
        Dim msglist() As _msgcent_msglist
        Dim row As Integer = 0
        ' Both dates are turned into strings with OC_format_DateTime before the call.
        msglist = msgcent_get_no_look_list(DTPrq1.Value.ToString(OC_format_DateTime), DTPrq2.Value.ToString(OC_format_DateTime), txthykh.Text, "1", row)
        Call insert_row(msglist)
    End Sub
    Private Sub insert_row(ByVal msglist() As _msgcent_msglist)
        ' A Nothing result adds no rows, and the grid stays as dgv_init left it.
        If IsNothing(msglist) Then Exit Sub
        ' This takes back the table that dgv_init bound to the grid.
        DT = DGV.DataSource
        Dim r As DataRow
        For i = 0 To msglist.GetUpperBound(0)
            r = DT.NewRow
            ' A record whose looktime is empty is marked unread (未读); any other value marks it
            ' read (已读).
            r("状态") = IIf(msglist(i).looktime = "", "未读", "已读")
            r("发送者") = msglist(i).sendid
            r("接收者") = msglist(i).recid
            r("消息") = msglist(i).msgtype
            r("消息时间") = msglist(i).sendtime
            r("查看时间") = msglist(i).looktime
            r("内容1") = msglist(i).msgcontent1
            r("内容2") = msglist(i).msgcontent2
            r("内容3") = msglist(i).msgcontent3
            r("djbh") = msglist(i).djbh
            r("id") = msglist(i).id
            DT.Rows.Add(r)
        Next
        ' 消息时间 is a String column, so this sort compares text, not dates.
        DT.DefaultView.Sort = " 消息时间 desc"
        DGV.DataSource = DT
        ' These two columns stay in the table but are hidden from view.
        DGV.Columns("djbh").Visible = False
        DGV.Columns("id").Visible = False

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frmprn As New frmprndgv(Me.DGV, Me.Name & "." & DGV.Name, "消息", "")
        If frmprn Is Nothing OrElse frmprn.IsDisposed Then Exit Sub
        frmprn.ShowDialog()
        frmprn.Dispose()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm_dgv_menu As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        ' The settings menu opens at the current mouse position.
        frm_dgv_menu.Left = System.Windows.Forms.Control.MousePosition.X
        frm_dgv_menu.Top = System.Windows.Forms.Control.MousePosition.Y
        frm_dgv_menu.ShowDialog()
        frm_dgv_menu.Dispose()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then proc_dgv_mouse_right(sender, e, System.Windows.Forms.Control.MousePosition, "")
    End Sub
End Class
