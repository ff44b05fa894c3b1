Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmreport_spjhjcyb
    ''' <summary>
    ''' Shared helper that receives the result table and grid settings in Find_sp; the same instance
    ''' is reused for every search and by the column-header click handler.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV                  '数据库操作类
    Dim SqlStr As String
    Dim Dt As New DataTable

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。 
        SetIcon(Me)
        ' Permission check for this report; when it fails the form closes inside its own
        ' constructor, so callers should check IsDisposed before showing it.
        If Not OC_Check_Ygqx("报表_商品进货价差异表", True, "") Then
            Me.Close()
        End If
    End Sub

    Private Sub frmreport_sysrec_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        ' Runs the resize handler once by hand so the search panel height matches the filter
        ' control before any resize event fires.
        Call UC_find_windows_sp1_Resize(Me, Nothing)
    End Sub

    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        Dim Frm_PrnDgv As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品进货价差异表", "")
        ' The print form can close itself while it is being constructed, so it is shown only if it
        ' is still usable.
        If (Frm_PrnDgv Is Nothing OrElse Frm_PrnDgv.IsDisposed) Then
            Exit Sub
        End If
        Frm_PrnDgv.ShowDialog()
        Frm_PrnDgv.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub
    ''' <summary>
    ''' 查找进货差异表
    ''' </summary>
    ''' <remarks></remarks>
    Sub Find_sp()
        ' Columns that get totals in the sum row; the label for that row goes in the 品名 column.
        Dim SumHjcol() As String = {"最后进货数量", "最后进货金额", "上次进货数量", "上次进货金额"}
        Dim Sumcol_Text As String = "品名"
        Dim SqlStr, SelectStr As String
        Dim i, j As Integer
        Dim Dataread As OleDb.OleDbDataReader = Nothing
        Dim bkid_lx As Long
        Dim Dtstart, Dtend As DateTime
        Me.Cursor = Cursors.WaitCursor
        Try
            SelectStr = "select dtb.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.单位,bookinfo.单价,bookinfo.进货折扣,bookinfo.成本单价,bookinfo.数量 as 库存数量" _
                & ",dtb.日期 as 最后进货时间,dtb.折扣 as 最后进货折扣,dtb.数量 as 最后进货数量,dtb.金额 as 最后进货金额,dtb.单位名称 as 最后进货供应商,dtb.单据编号 as 最后进货单据编号   from 库存动态表 dtb"
            SelectStr &= " left join bookinfo"
            SelectStr &= " on dtb.bkid=bookinfo.bkid"

            ' Only stock movement rows of the purchase document type inside the two picked dates
            ' are read, plus any extra condition built by the product filter control.
            SqlStr = SelectStr & " where dtb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            SqlStr &= " and dtb.[业务] ='" & YwDj_Type.Jh_zsd & "'"
            If Not UC_find_windows_sp1.Get_SQLstr("", "") = "" Then
                SqlStr &= " and " & UC_find_windows_sp1.Get_SQLstr("", "")
            End If
            ' The de-duplication below relies on this ordering, which places the rows of one
            ' product next to each other in ascending date order.
            SqlStr &= " order by bookinfo.品名,dtb.日期  "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(SqlStr, Dataread)
            Dt = New DataTable
            Dt.Load(Dataread)
            Dim Zjl As Integer
            Zjl = Dt.Rows.Count
            Console.WriteLine(Zjl.ToString)
            Dt.Columns.Add("上次进货时间", GetType(Date))
            Dt.Columns.Add("上次进货折扣", GetType(Decimal))
            Dt.Columns.Add("上次进货数量", GetType(Decimal))
            Dt.Columns.Add("上次进货金额", GetType(Decimal))
            Dt.Columns.Add("上次进货供应商", GetType(String))
            Dt.Columns.Add("上次进货单据编号", GetType(String))
            '删除库存表里重复的第二行之后的记录
            bkid_lx = 0
            ' Walking backwards, the first row met for each bkid is its latest purchase; earlier
            ' adjacent rows with the same bkid are marked with bkid 0. Example: rows (5, day 1),
            ' (5, day 9), (7, day 3) keep (7, day 3) and (5, day 9) and mark (5, day 1).
            For i = Dt.Rows.Count - 1 To 0 Step -1
                If bkid_lx = Dt.Rows(i).Item("bkid") Then
                    Dt.Rows(i).Item("bkid") = 0
                Else
                    bkid_lx = CLng(Dt.Rows(i).Item("bkid"))
                End If
            Next
            ' Deletion is done in a separate backward pass so RemoveAt does not shift rows that
            ' have not been visited yet.
            For i = Dt.Rows.Count - 1 To 0 Step -1
                If Dt.Rows(i).Item("bkid") = 0 Then
                    Dt.Rows.RemoveAt(i)
                End If
            Next
            ' For each product's latest purchase, this looks up the most recent earlier purchase
            ' whose discount differs from the latest one.
            For j = 0 To Dt.Rows.Count - 1

                SqlStr = "select top 1 日期 as 上次进货时间,折扣 as 上次进货折扣,数量 as 上次进货数量,金额 as 上次进货金额,单位名称 as 上次进货供应商,单据编号 as 上次进货单据编号  from 库存动态表 "

                SelectStr = " where 日期< ###" & CDate(Dt.Rows(j).Item("最后进货时间")).ToString(OC_format_DateTime) & "###" _
                    & " and 折扣<>" & Dt.Rows(j).Item("最后进货折扣")
                SelectStr &= " and 业务='" & YwDj_Type.Jh_zsd & "'"
                SelectStr &= " and bkid=" & Dt.Rows(j).Item("bkid")
                SelectStr &= " order by 日期 desc "

                SqlStr = SqlStr & SelectStr
                ' The previous reader is closed before a new query runs, because an OLE DB
                ' connection allows only one open data reader at a time.
                If Not IsNothing(Dataread) Then
                    Dataread.Close()
                End If
                CNmain.RunSql(SqlStr, Dataread)
                ' If no earlier purchase with a different discount exists, the row is marked for
                ' removal. The report therefore lists only products whose purchase discount has
                ' changed.
                If Not Dataread.HasRows Then
                    Dt.Rows(j).Item("bkid") = 0
                Else
                    ' The query sorts by date descending and takes TOP 1, so the single row read
                    ' is the nearest earlier purchase.
                    Dataread.Read()
                    Dt.Rows(j).Item("上次进货时间") = Dataread.Item("上次进货时间")
                    Dt.Rows(j).Item("上次进货折扣") = Dataread.Item("上次进货折扣")
                    Dt.Rows(j).Item("上次进货数量") = Dataread.Item("上次进货数量")
                    Dt.Rows(j).Item("上次进货金额") = Dataread.Item("上次进货金额")
                    Dt.Rows(j).Item("上次进货供应商") = Dataread.Item("上次进货供应商")
                    Dt.Rows(j).Item("上次进货单据编号") = Dataread.Item("上次进货单据编号")
                End If
            Next
            For i = Dt.Rows.Count - 1 To 0 Step -1
                If Dt.Rows(i).Item("bkid") = 0 Then
                    Dt.Rows.RemoveAt(i)
                End If
            Next


            ' The filtered table and grid settings are passed to the helper. The sum row is added
            ' to the table before the table is bound to the grid.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = SumHjcol
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.OC_Set_DGV_FgCol_Backcolor("最后进货时间")
            CLass_Dgv.OC_Set_DGV_FgCol_Backcolor("上次进货时间")
            ' Column permissions are applied after binding because they act on the grid's columns.
            Check_Qx()

        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        Finally
            ' The reader is closed on both success and error, and the cursor and progress prompt
            ' are always reset.
            If Not IsNothing(Dataread) Then
                Dataread.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub Check_Qx()
        ' Two lists of column names are passed to Set_DGV_YgQx, which applies the employee's
        ' column permissions to the grid.
        Dim Ygqx_New() As String = {"进货价", "成本单价", "最后进货单价", "最后进货金额", "上次进货单价", "上次进货金额"}
        Dim Ygqx_No_New() As String = {"库存数量"}
        Set_DGV_YgQx(DGV, Ygqx_New, Ygqx_No_New)
    End Sub


    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Close()
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        With frm
            .Left = MousePosition.X
            .Top = MousePosition.Y
            .ShowDialog()
            .Dispose()
        End With
        ' Permissions are applied again because the grid settings dialog can change the columns.
        Call Check_Qx()
    End Sub

    Private Sub btnlookzhjhd_Click(sender As System.Object, e As System.EventArgs) Handles btnlookzhjhd.Click
        Dim bh As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        Else
            ' Opens the purchase document behind the selected row's latest purchase; the next
            ' button does the same for the previous purchase.
            bh = DGV.CurrentRow.Cells("最后进货单据编号").Value.ToString
            Look_YWDJ(YwDj_Type.Jh_zsd, bh, False, False)
        End If
    End Sub

    Private Sub btnlookscjhd_Click(sender As System.Object, e As System.EventArgs) Handles btnlookscjhd.Click
        Dim bh As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        Else
            bh = DGV.CurrentRow.Cells("上次进货单据编号").Value.ToString
            Look_YWDJ(YwDj_Type.Jh_zsd, bh, False, False)
        End If
    End Sub

    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the search panel just tall enough to hold the filter control as that control grows
        ' or shrinks.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

    Private Sub DGV_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only the right mouse button opens the shared grid context handling.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub


End Class
