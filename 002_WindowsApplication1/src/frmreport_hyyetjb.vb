' Builds a member-card balance report over a date range, with one row per card showing opening
' balance, top-ups, card spending and closing balance. Find_sp rebuilds each card's balance at the
' end date from its current card balance, adding back card spending after the end date and
' subtracting top-ups after it. It then left-joins the top-ups and spending inside the period, and
' works out the opening balance in memory. The resulting DataTable goes to Class_SQLRD_DT_DGV,
' which adds a total row and fills DGV. The member filter from UC_find_windows_hy1 narrows every
' subquery to the matching card numbers.
Option Compare Text
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frmreport_hyyetjb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)


        ' Without this report permission the form closes inside its own constructor, so callers
        ' such as btnlook check IsDisposed before showing a new form.
        If OC_Check_Ygqx("报表_会员充值明细表") = False Then
            Me.Close()
            Exit Sub
        End If


    End Sub

    Private Sub frmreport_sysrec_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The default range comes from shared helpers, so it matches the other reports.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Uc_Find_windows_hy(UC_find_windows_hy1)
    End Sub

    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        ' The print subtitle carries both range dates, taken from the pickers' displayed text.
        Dim Fprn = New frmprndgv(DGV, Me.Name & "." & DGV.Name, "会员余额统计表", "起始时间:" & DTPrq1.Text & vbNewLine & "终止时间:" & DTPrq2.Text)
        If Fprn Is Nothing OrElse Fprn.IsDisposed Then Exit Sub

        Fprn.ShowDialog()
        Fprn.Dispose()
    End Sub

    Private Sub BtnFind_Click(sender As System.Object, e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    Sub Find_sp()
        Dim Sumcol_Text As String = "会员卡号"

        Dim SQLstr1, SQLstr2, SQLstr0 As String
        Dim Temp_Dr As OleDbDataReader = Nothing
        Dim SQLstr_kh As String
        SQLstr1 = ""

        Dim sum_hjcols() As String = {"期初金额", "充值金额", "消费金额", "结存金额"}   '设置需要合计的列
        SQLstr0 = ""

        Cursor = Cursors.WaitCursor

        Try




            SQLstr0 = ""
            ' An empty filter leaves SQLstr0 blank, and then no subquery is restricted, so every
            ' member is reported.
            If UC_find_windows_hy1.Get_SQLstr <> "" Then
                SQLstr0 = "select 会员卡号 from 会员信息 where " & UC_find_windows_hy1.Get_SQLstr()
            End If


            ' This is the base set: every selected card with its current balance, which reflects
            ' all activity up to now.
            SQLstr_kh = "select 会员卡号,卡内余额  "   '起初金额应 = 卡内余额 + 消费 - 充值
            SQLstr_kh = SQLstr_kh & " from 会员信息 "
            If SQLstr0 <> "" Then
                SQLstr_kh = SQLstr_kh & " where 会员卡号 in (" & SQLstr0 & ")"
            End If


            Dim Str_消费 As String = ""
            Dim Str加款 As String = ""

            Str_消费 = "select 会员卡号,sum(金额) as 消费金额  "   '起初金额应 = 卡内余额 + 消费 - 充值
            Str_消费 = Str_消费 & " from 出入金记录 "
            ' Only card payments strictly after the end date are counted, and top-up documents are
            ' excluded. Adding these back undoes spending that happened after the period.
            Str_消费 = Str_消费 & " where 日期 > ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
            Str_消费 = Str_消费 & " and  结算方式='会员卡' "
            Str_消费 = Str_消费 & " and  单据类型<>'" & YwDj_Type.Hycz & "' "
            If SQLstr0 <> "" Then
                Str_消费 = Str_消费 & " and 会员卡号 in (" & SQLstr0 & ")"
            End If
            Str_消费 = Str_消费 & " group by 会员卡号 "

            '起初金额应 = 卡内余额 + 消费 - 充值
            Select Case Mdl_全局变量.LOC_Str_DbType
                ' Access has no two-argument ISNULL, so iif(ISNULL(x),0,x) stands in for it. For
                ' example, a current balance of 500 with 120 spent after the end date gives 620.
                Case "access"
                    SQLstr1 = "select kh.会员卡号, (iif(ISNULL(kh.卡内余额),0,kh.卡内余额) +iif(ISNULL(fkd.消费金额),0,fkd.消费金额)) as 结存金额 " &
                        " from (" & SQLstr_kh & ") as kh left join (" & Str_消费 & ") fkd on kh.会员卡号=fkd.会员卡号"
                Case Else
                    SQLstr1 = "select kh.会员卡号, (ISNULL(kh.卡内余额,0)+ ISNULL(fkd.消费金额,0)) as 结存金额 " &
                        " from (" & SQLstr_kh & ") as kh left join (" & Str_消费 & ") fkd on kh.会员卡号=fkd.会员卡号"
            End Select



            Str加款 = "select 会员卡号,sum(金额) as 充值金额  "
            Str加款 = Str加款 & " from 会员充值记录表 "
            Str加款 = Str加款 & " where 日期 > ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
            If SQLstr0 <> "" Then
                Str加款 = Str加款 & " and 会员卡号 in (" & SQLstr0 & ")"
            End If
            Str加款 = Str加款 & " group by 会员卡号 "

            Select Case Mdl_全局变量.LOC_Str_DbType
                Case "access"
                    ' Top-ups after the end date are then taken out. Continuing the example, 620
                    ' less 200 topped up later gives 420 as the balance at the end date.
                    SQLstr1 = "select kh.会员卡号, (iif(ISNULL(kh.结存金额),0,kh.结存金额) -iif(ISNULL(fkd.充值金额),0,fkd.充值金额)) as 结存金额 " &
                        " from (" & SQLstr1 & ") as kh left join (" & Str加款 & ") fkd on kh.会员卡号=fkd.会员卡号"
                Case Else
                    SQLstr1 = "select kh.会员卡号, (ISNULL(kh.结存金额,0)- ISNULL(fkd.充值金额,0)) as 结存金额 " &
                        " from (" & SQLstr1 & ") as kh left join (" & Str加款 & ") fkd on kh.会员卡号=fkd.会员卡号"
            End Select

            Str加款 = "select 会员卡号,sum(金额) as 充值金额  "   '期间充值金额
            Str加款 = Str加款 & " from 会员充值记录表 "
            ' Both ends of the period are inclusive here, unlike the strict "after end date"
            ' subqueries above.
            Str加款 = Str加款 & " where 日期 >= ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and 日期 <= ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If SQLstr0 <> "" Then
                Str加款 = Str加款 & " and 会员卡号 in (" & SQLstr0 & ")"
            End If
            Str加款 = Str加款 & " group by 会员卡号 "

            ' gys.* keeps the card and its end-date balance. A card with no top-ups in the period
            ' gets a null 充值金额.
            SQLstr2 = "select gys.*, 充值金额 from   (" & SQLstr1 & ") as gys left join  (" & Str加款 & ") as fkd   on gys.会员卡号=fkd.会员卡号"

            Str_消费 = "select 会员卡号,sum(金额) as 消费金额  " '期间消费金额
            Str_消费 = Str_消费 & " from 出入金记录 "
            Str_消费 = Str_消费 & " where 日期 >= ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and 日期 <= ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            Str_消费 = Str_消费 & " and  结算方式='会员卡' "
            Str_消费 = Str_消费 & " and  单据类型<>'" & YwDj_Type.Hycz & "' "
            If SQLstr0 <> "" Then
                Str_消费 = Str_消费 & " and 会员卡号 in (" & SQLstr0 & ")"
            End If
            Str_消费 = Str_消费 & " group by 会员卡号 "


            ' This fixes the column order the grid receives. 消费金额 is null for cards with no card
            ' spending in the period.
            SQLstr2 = "select gys.会员卡号,gys.充值金额, 消费金额,gys.结存金额 from   (" & SQLstr2 & ") as gys left join  (" & Str_消费 & ") as fkd   on gys.会员卡号=fkd.会员卡号"




            Console.WriteLine(SQLstr2)

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            ' The query runs and the reader comes back through Temp_Dr. That reader is closed in
            ' Finally even if loading fails.
            CNmain.RunSql(SQLstr2, Temp_Dr)


            Dt = New DataTable
            Dt.Load(Temp_Dr)

            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            Dt.Columns.Add("期初金额", GetType(Decimal)).SetOrdinal(Dt.Columns("会员卡号").Ordinal + 1)
            For i = 0 To Dt.Rows.Count - 1
                Dt.Rows(i)("序号") = i + 1
                ' The opening balance equals the closing balance less period top-ups plus period
                ' spending. With a closing balance of 420, top-ups of 100 and spending of 30, the
                ' opening balance is 350.
                Dt.Rows(i)("期初金额") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("结存金额")) - OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("充值金额")) + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("消费金额"))

            Next
            '删除结存金额=0的客户

            If chkhide0.Checked Then
                ' Delete only marks loaded rows as deleted, so they stay in Rows and each index
                ' still points to the same row during the loop.
                For i = 0 To Dt.Rows.Count - 1
                    If i > Dt.Rows.Count - 1 Then Exit For
                    If Dt.Rows(i)("结存金额") = 0 Then
                        Dt.Rows(i).Delete()
                    End If
                Next
            End If




            ' The helper needs the table, grid and options set before the total row is added, and
            ' the total row must be added before the table is bound. sum_hjcols names the columns
            ' to total.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = sum_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_DT_Add_SumRow()
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("统计出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(Temp_Dr) = False Then Temp_Dr.Close()

            Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try


    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name
    End Function
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Header clicks are handed to the same helper that filled the grid.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim Frm_Dgvmenu As New frmDgvMenu(Me, DGV)
        Frm_Dgvmenu.Left = MousePosition.X
        Frm_Dgvmenu.Top = MousePosition.Y
        Frm_Dgvmenu.ShowDialog()
        Frm_Dgvmenu.Dispose()
    End Sub

    Private Sub btnlook_Click(sender As Object, e As EventArgs) Handles btnlook.Click

        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先在表格中选中一个会员！")
            Exit Sub
        End If
        ' The selected row's card number opens the top-up detail form for the same date range.
        Dim Tcardno As String = DGV.CurrentRow.Cells("会员卡号").Value.ToString

        If Tcardno = "" Then Exit Sub

        Dim Frm As New frmhyxx_hycz_find
        If Frm Is Nothing OrElse Frm.IsDisposed Then Exit Sub

        ' The detail form is shown without blocking. Its card number and dates are set before its
        ' query runs, so the query uses this report's selection.
        Frm.Show()
        Frm.txthykh.Text = Tcardno
        Frm.DTPrq1.Value = DTPrq1.Value
        Frm.DTPrq2.Value = DTPrq2.Value
        Frm.Find_sp()
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = MouseButtons.Right Then
            ' Only right-clicks go to the shared handler, together with the screen position of the
            ' pointer.
            proc_dgv_mouse_right(sender, e, MousePosition)
        End If
    End Sub
End Class
