' Builds a member points summary report: the user picks a date range, member filter criteria and a
' store, and Find_sp reads per-card, per-business point totals and spreads them into one grid row
' per member. The constructor closes the form when the permission check fails, and Load fills the
' filter controls before any search runs. Find_sp stores its result in Dt and hands it to the
' shared grid helper, which later serves header-click sorting. The detail button opens the detail
' report with the same filters copied across. With Option Compare Text, the card-number and
' business-name comparisons below ignore case.
Option Compare Text
Imports System
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class frmreport_hy_jfhzb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        SetIcon(Me) '设置窗口左上角图标

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If OC_Check_Ygqx("报表_会员积分汇总\明细", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmreport_sysrec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Uc_Find_windows_hy(UC_find_windows_hy1)
        Fill_StoreName(cmbStoreName, True, True, True)
    End Sub
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        ' The print title is fixed, and the subtitle carries the two date texts on separate lines.
        Dim F As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "会员积分汇总表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If F Is Nothing OrElse F.IsDisposed Then Exit Sub
        F.ShowDialog()
        F.Dispose()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    Public Sub Find_sp()
        Dim H0 As String = "姓名"
        Dim hjcols() As String = New String() {"零售生成积分", "手工增加积分", "使用积分", "撤消使用积分", "积分小计"}
        Dim kh As String = ""
        Dim dr_rd As OleDbDataReader = Nothing

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim wherestr As String = ""
            ' The member filter becomes a subquery of card numbers; with no criteria, only rows
            ' with a non-empty card number are kept instead.
            If UC_find_windows_hy1.Get_SQLstr <> "" Then
                wherestr = "select 会员卡号 from 会员信息 where " & UC_find_windows_hy1.Get_SQLstr
            End If


            SqlStr = "select 会员卡号,业务,sum(积分变化) as 积分变化 from 会员积分表 zb " _
                        & " where zb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            If wherestr <> "" Then
                SqlStr = SqlStr & " and zb.会员卡号 in ( " & wherestr & " )"
            Else
                SqlStr = SqlStr & " and zb.会员卡号<>''"
            End If
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                ' Single quotes in the store name are doubled so the text stays one SQL literal.
                SqlStr = SqlStr & " and zb.门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            SqlStr = SqlStr & " group by zb.会员卡号,zb.业务"

            ' The order by card number is required: the loop below starts a new row whenever the
            ' card changes, so unsorted rows would split one member across several rows.
            wherestr = "select zb.会员卡号,hy.姓名,hy.会员类别,hy.手机,zb.业务,zb.积分变化 " _
                        & " from  (" & SqlStr & ") zb left join 会员信息 hy on zb.会员卡号=hy.会员卡号 order by zb.会员卡号"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(wherestr, dr_rd)

            Dt = New DataTable
            Dt.Columns.Add("序号", GetType(Integer))
            Dt.Columns.Add("会员卡号", GetType(String))
            Dt.Columns.Add("姓名", GetType(String))
            Dt.Columns.Add("会员类别", GetType(String))
            Dt.Columns.Add("手机", GetType(String))
            Dt.Columns.Add("手工增加积分", GetType(Decimal))
            Dt.Columns.Add("零售生成积分", GetType(Decimal))
            Dt.Columns.Add("使用积分", GetType(Decimal))
            Dt.Columns.Add("撤消使用积分", GetType(Decimal))
            Dt.Columns.Add("积分小计", GetType(Decimal))


            kh = ""  '记住上一行 会员卡号
            Dim n_yx_count As Integer = 0
            Dim dr_new As DataRow = Nothing
            Do While dr_rd.Read = True

                Dim dw_jf As Decimal = OC_DbFiledVal_Ret_DecimalVal(dr_rd("积分变化"))

                If n_yx_count > 0 And dr_rd("会员卡号") = kh Then
                    dr_new("积分小计") = OC_DbFiledVal_Ret_DecimalVal(dr_new("积分小计")) + dw_jf
                    ' Each 业务 value names its own column, so any value with no matching column
                    ' throws, and the Catch block reports it. Only 使用积分 is negated for display,
                    ' while the subtotal adds the raw sum. For example, 零售生成积分 100 and 使用积分 -30
                    ' show as 100 and 30, with a subtotal of 70.
                    dr_new(dr_rd("业务")) = IIf(dr_rd("业务") = "使用积分", dw_jf * -1, dw_jf)
                Else
                    ' The finished row for the previous card is added only when the card changes,
                    ' so the row being built is added after the loop ends.
                    If n_yx_count > 0 Then
                        Dt.Rows.Add(dr_new)
                    End If
                    n_yx_count = n_yx_count + 1
                    kh = dr_rd("会员卡号")
                    dr_new = Dt.NewRow
                    ' 序号 counts members, not reader rows.
                    dr_new("序号") = n_yx_count
                    dr_new("会员卡号") = dr_rd("会员卡号")
                    dr_new("姓名") = dr_rd("姓名")
                    dr_new("会员类别") = dr_rd("会员类别")
                    dr_new("手机") = dr_rd("手机")
                    dr_new("积分小计") = OC_DbFiledVal_Ret_DecimalVal(dr_new("积分小计")) + dw_jf
                    dr_new(dr_rd("业务")) = IIf(dr_rd("业务") = "使用积分", dw_jf * -1, dw_jf)
                End If
            Loop
            ' dr_new stays Nothing when the query returns no rows, so no row is added.
            If Not IsNothing(dr_new) Then
                Dt.Rows.Add(dr_new)
            End If

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = H0
            ' These point columns go to the helper for the total row, with the 姓名 column given as
            ' its label column.
            CLass_Dgv.T_Sumcol_hjcols = hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The Finally block closes the reader and restores the cursor and the prompt even when
            ' the query or the pivot fails.
            If Not IsNothing(dr_rd) Then dr_rd.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Close()
    End Sub
    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim F As frmDgvMenu
        F = New frmDgvMenu(Me, DGV, "", Nothing, Nothing)

        F.Left = MousePosition.X
        F.Top = MousePosition.Y
        F.ShowDialog()
        F.Dispose()

    End Sub
    Private Sub btnlook_Click(sender As Object, e As EventArgs) Handles btnlook.Click
        Dim F As New frmreport_hy_jfmxb
        If F Is Nothing OrElse F.IsDisposed Then Exit Sub
        ' The detail form is shown before its filters are set, and its own Find_sp then runs with
        ' the copied member criteria, dates and store.
        F.Show()

        Copy_UC_find_windows_hy(UC_find_windows_hy1, F.UC_find_windows_hy1)
        F.DTPrq1.Value = DTPrq1.Value
        F.DTPrq2.Value = DTPrq2.Value
        F.cmbStoreName.Text = cmbStoreName.Text
        F.Find_sp()
    End Sub
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
