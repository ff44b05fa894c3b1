' Builds a per-customer sales summary for a date range and shows it in DGV. Find_sp composes one
' grouped query over 批发总表 and can union a single retail total row from 零售总表. It loads the result
' into Dt, adds sequence and margin-rate columns, and hands the table to CLass_Dgv, which appends
' a total row and binds the grid. lookmx drills into the detail form by copying this form's
' filters and running its query. Check_Qx hides cost and margin columns by permission after every
' rebind and after grid settings change.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.OEM_NORLEREL.Mdl_OEM_NORLEREL
Public Class frmreport_khxshzb
    ''' <summary>
    ''' Shared by Find_sp and the column-header click handler, so sorting works on the table last
    ''' loaded.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable

    Public Sub New()
        Me.InitializeComponent()
        SetIcon(Me)
        ' If the permission check fails, the form closes itself during construction.
        If Not OC_Check_Ygqx("报表_客户销售汇总表\明细表", True) = True Then
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        ' Customer picker, employee and store lists are filled here, before the user can run a
        ' query.
        Uc_kh1.Fill_Val(False, Me.DTPrq1)
        Mdl_填充.Fill_Yggh(Me.cmbgh)
        Mdl_填充.Fill_StoreName(Me.cmbStoreName, True, True)
        Mdl_填充.Fill_StoreName(cmbkhstorename, True, False)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "客户销售汇总表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If IsNothing(frm) OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.ShowDialog()
        frm.Dispose()

    End Sub


    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    Private Sub btnchart_Click(sender As Object, e As System.EventArgs) Handles btnchart.Click
        ' The count excludes the grid's last row, which is the appended total row.
        Chart_Disp(DGV, Me.LBmain.Text, "客户", New String() {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利", "已收款", "去零", "应收款"}, DGV.Rows.Count - 1)
    End Sub


    Public Sub Find_sp()
        ' When this check returns False, the grid keeps its current contents.
        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then
            Exit Sub
        End If

        DGV.DataSource = Nothing

        Dim hjcols As String = "客户"
        ' These columns are summed into the total row; hjcols is the column that carries the total
        ' row's label.
        Dim totalcols() As String = {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利", "已收款", "去零", "应收款", "提成金额"}

        Dim Dr As OleDbDataReader = Nothing
        Dim sql As String = ""

        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Dim tsql As String = "select kh.客户,sum(dj.统计用合计数量) as 销售数量,sum(dj.合计码洋) as 销售码洋,sum(dj.合计实洋) as 销售实洋,sum(dj.已收款) as 已收款,sum(dj.去零) as 去零,sum(dj.应收款) as 应收款,sum(dj.合计成本金额) as 销售成本,sum(dj.合计毛利金额) as 销售毛利,sum(dj.合计提成金额) as 提成金额"
            tsql = tsql & " from  批发总表 as dj  left join 客户信息 as kh  on dj.客户编号=kh.客户编号"
            tsql = tsql & " where dj.日期 between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' A chosen customer takes precedence, so the customer-store filter applies only when
            ' no customer is picked.
            If Uc_kh1.GetBh <> "" Then
                tsql = tsql & " and dj.客户编号 ='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            ElseIf cmbkhstorename.Text <> "" And cmbkhstorename.Text <> "所有门店" Then
                tsql = tsql & " and dj.客户编号 in (select 客户编号 from 客户信息 where 门店名称='" & Replace(cmbkhstorename.Text, "'", "''") & "')"
            End If
            ' This filters by the document's own store, unlike cmbkhstorename, which filters by
            ' the customer's store.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                tsql = tsql & " and dj.门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If Me.cmbgh.Text <> "" Then
                tsql = tsql & " and 工号='" & Replace(Me.cmbgh.Text, "'", "''") & "'"
            End If
            ' Only documents with the valid status and of the two wholesale types are counted.
            tsql = tsql & " and dj.作废='" & YwDj_Zt.YXDJ & "'"
            tsql = tsql & " and dj.业务类型 in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
            tsql = tsql & " group by kh.客户"

            Dim lssql As String = ""

            ' The retail part yields one row labelled with the retail document type. Its
            ' receivable columns are zero, and it ignores the customer filters. UNION ALL matches
            ' columns by position, so this column order must stay identical to tsql.
            If chkdisp_ls.Checked Then
                lssql = "select '" & YwDj_Type.Lsd & "' as 客户,sum(合计数量) as 销售数量,sum(合计码洋) as 销售码洋,sum(合计金额) as 销售实洋,0 as 已收款, 0 as 去零, 0 as 应收款,sum(合计成本金额) as 销售成本,sum(合计毛利金额) as 销售毛利,sum(合计提成金额) as 提成金额"
                lssql = lssql & " from  零售总表 "
                lssql = lssql & " where 日期 between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    lssql = lssql & " and 门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If
                If Me.cmbgh.Text <> "" Then
                    lssql = lssql & " and 工号='" & Replace(Me.cmbgh.Text, "'", "''") & "'"
                End If

                sql = "(" & tsql & ") union all (" & lssql & ")"
            Else
                sql = tsql
            End If
            ' The sort applies to the combined result, so the retail row is ordered among the
            ' customers by its label.
            sql = sql & " order by 客户 "
            CNmain.RunSql(sql, Dr)
            Dt = New DataTable
            Dt.Load(Dr)

            '加入序号列
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            ' Added after loading because the margin rate is computed here, not in SQL.
            Dt.Columns.Add("毛利率", GetType(Decimal))

            Dim ts As Integer = DateDiff(DateInterval.Day, DTPrq1.Value, DTPrq2.Value) + 1

            For t0 As Integer = 0 To Dt.Rows.Count - 1
                Dt.Rows(t0)("序号") = t0 + 1

                ' DB nulls are converted to decimals before Cmp_Mll receives net sales and gross
                ' margin.
                Dt.Rows(t0)("毛利率") = Cmp_Mll(OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(t0)("销售实洋")), OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(t0)("销售毛利")))
            Next


            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = hjcols
            CLass_Dgv.T_Sumcol_hjcols = totalcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow()

            CLass_Dgv.OC_Dt_To_Dgv()
            ' Recomputes the total row's rate from the summed net sales and margin, rather than
            ' combining the per-row rates.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("销售实洋").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)


            ' Reapplied after each rebind so restricted cost and margin columns stay hidden.
            Check_Qx()

        Catch ex As Exception
            ' The prompt is closed before the message box so it does not stay over the error.
            ' Finally closes it again.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed on both the success and the error path.
            If Not IsNothing(Dr) Then Dr.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' 加载权限控制
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Check_Qx()
        Set_DGV_YgQx(DGV, {"销售成本", "销售毛利", "毛利率"}, {})
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub lookmx()
        Dim filteredName As String
        ' No selection, or the total row, leaves the customer filter empty, so the detail shows
        ' all customers.
        If IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            '总汇总行
            filteredName = ""
        Else
            filteredName = DGV.CurrentRow.Cells("客户").Value.ToString
        End If
        Dim frm As New frmreport_khxsmxb
        If IsNothing(frm) OrElse frm.IsDisposed Then
            Exit Sub
        End If
        ' Show raises the detail form's Load, which sets its default dates. The values copied
        ' below therefore have to come after it, or they would be overwritten.
        frm.Show()

        ' Comparison is case-insensitive under Option Compare Text. Here it skips the number
        ' lookup for the retail row.
        If filteredName <> "零售" Then

            '查找客户编号
            Dim cls As New Class_Kh
            Dim bh As String = cls.KH_Read_Val("", filteredName, "客户编号")
            ' The customer filter is applied only when a number was found.
            If Not bh Is Nothing Then
                frm.Uc_kh1.SetBh(bh)
            End If
        End If
        frm.chkdisp_ls.Checked = Me.chkdisp_ls.Checked
        frm.cmbkhstorename.Text = Me.cmbkhstorename.Text
        frm.DTPrq1.Value = Me.DTPrq1.Value
        frm.DTPrq2.Value = Me.DTPrq2.Value
        frm.cmbStoreName.Text = Me.cmbStoreName.Text
        frm.cmbgh.Text = Me.cmbgh.Text
        ' Runs the detail query with the copied filters.
        frm.Find_sp()
    End Sub
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlookmx.Click
        lookmx()
    End Sub



    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        lookmx()
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name())
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()

        ' The settings dialog may change column visibility, so the permission hiding is reapplied.
        Check_Qx()
    End Sub

    Private Function Get_Tab_Dgv_Name() As String
        ' Same key used for the print dialog and CLass_Dgv.T_table_Name, so all of them refer to
        ' one per-grid setting.
        Return Me.Name & "." & DGV.Name
    End Function


    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only right-button releases open the grid context handling.
            proc_dgv_mouse_right(sender, e, MousePosition)
        End If
    End Sub
End Class
