' Builds a salesperson performance detail report: stock-movement rows joined to product data are
' filtered by date, business type, customer, customer category, salesperson, store and optional
' product conditions, then shown in DGV with derived commission-rate, gross-profit and margin
' columns and a totals row. The constructor runs a permission check, Load fills the filter
' controls, and Find_sp builds the SQL text, runs it, loads the reader into Dt and hands Dt to
' CLass_Dgv, which adds the totals row and binds the grid. Check_Qx then applies column
' permissions. With Option Compare Text, string comparisons in this file ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Public Class frmreport_ywymxb
    ''' <summary>
    ''' One instance is reused for every search and also handles column-header sorting, so it keeps
    ''' the settings from the last Find_sp.
    ''' </summary>
    Dim CLass_Dgv As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced by a new table on each search.
    ''' </summary>
    Dim Dt As DataTable = New DataTable

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' If the permission check fails, Close is requested inside the constructor and Return
        ' skips any further setup.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_业务员业绩汇总表\明细表", True, "") Then
            Me.Close()
            Return
        End If


    End Sub


    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Reassigning the current value through the property applies the panel layout once the
        ' form is first shown.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag

    End Sub
    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        ' Toggles the product filter panel, and the property setter updates the layout.
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    Dim Find_SP_Window_FLag As Boolean = False
    ''' <summary>
    ''' The setter always refreshes the layout, even when the value is unchanged, so the flag should
    ''' be changed through this property rather than through the field.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal value As Boolean)
            Find_SP_Window_FLag = value

            Find_SP_Windows_Disp()
        End Set
    End Property

    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the filter panel tall enough to show the whole product filter control whenever
        ' that control changes size.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top

    End Sub

    Private Sub Find_SP_Windows_Disp()

        ' Collapsed state: the panel shrinks to the height of pandj and the product conditions are
        ' hidden.
        If Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            Pan_find.Height = pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height

        End If

    End Sub

    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        Call Fill_Yggh(cmbywy)

        Call Fill_StoreName(cmbStoreName, True, True, True)
        Uc_kh1.Fill_Val(False, cmbkhlb)

        Call Fill_Khlb(cmbkhlb)

        ' When this check returns False, the wholesale option is cleared and hidden along with the
        ' customer panel, so only the retail type can be queried.
        If Not OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") Then
            chkpf.Checked = False
            chkpf.Visible = False
            Pankh.Visible = False
        End If
    End Sub
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        '打印和导出EXCEL

        Dim frm_prn As frmprndgv = New frmprndgv(DGV, Me.Name & "." & DGV.Name, "业务员业绩明细表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If frm_prn Is Nothing OrElse frm_prn.IsDisposed Then
            Exit Sub
        Else
        End If
        frm_prn.ShowDialog()
        frm_prn.Dispose()
    End Sub
    Private Sub BtnFind_Click_1(sender As Object, e As EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    Sub Find_sp()
        DGV.DataSource = Nothing
        ' Columns totalled in the sum row; 销售毛利 is filled in by the loop below before the sum row
        ' is added.
        Dim Columnnames_hj_Name() As String = {"销售数量", "销售码洋", "销售实洋", "提成金额", "销售毛利"}
        Dim Rd As OleDb.OleDbDataReader = Nothing
        Dim SQLstr_sp As String = ""
        Dim SQLstr As String
        Dim Sumcol_Text As String = "品名"
        Me.Cursor = Cursors.WaitCursor
        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            ' Quantity, amounts and cost are multiplied by -1, while the commission is taken as
            ' stored; for example, price 20 and quantity -3 give 销售码洋 60.
            SQLstr = "select dtb.业务,dtb.业务员,dtb.日期,dtb.单据编号,dtb.仓库,[bookinfo].bkid,[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[其它属性2] as 供应商,[bookinfo].[单位],[bookinfo].[单价],dtb.数量*-1 as 销售数量,dtb.单价*dtb.数量*-1 as 销售码洋,dtb.金额*-1 as 销售实洋,dtb.提成金额 as 提成金额 ,dtb.成本金额*-1 as 销售成本 "
            SQLstr = SQLstr & " from  库存动态表 as dtb left join bookinfo on dtb.bkid=bookinfo.bkid  "

            ' Both ends of the date range are included, because BETWEEN is inclusive.
            SQLstr = SQLstr & " where  dtb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            ' A Return here still runs Finally, which resets the cursor and closes the prompt.
            If chkls.Checked = False And chkpf.Checked = False Then
                MessageBox.Show("请先选择至少一种统计的业务类型!")
                Return
            End If


            ' Precedence runs customer first, then customer category, then the checkboxes.
            ' Customer filters apply only when wholesale is checked and limit rows to the
            ' wholesale types, so retail rows drop out even if the retail box is ticked.
            If Uc_kh1.GetBh <> "" And chkpf.Checked = True Then
                SQLstr = SQLstr & " and 单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                SQLstr = SQLstr & " and 业务 in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"

            Else
                If cmbkhlb.Text <> "" And chkpf.Checked = True Then

                    Dim SubSQL_kh As String = "select 客户编号 as 单位编号 from 客户信息 where 类别='" & Replace(cmbkhlb.Text, "'", "''") & "'"
                    SQLstr = SQLstr & " and 单位编号 in (" & SubSQL_kh & ")"
                    SQLstr = SQLstr & " and 业务 in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                Else
                    If chkls.Checked And chkpf.Checked = True Then
                        SQLstr = SQLstr & " and 业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"

                    Else
                        If chkls.Checked = True Then
                            SQLstr = SQLstr & " and 业务 in ('" & YwDj_Type.Lsd & "')"
                        End If


                        If chkpf.Checked = True Then
                            SQLstr = SQLstr & " and 业务 in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                        End If

                    End If

                End If

            End If

            ' Unless the box is ticked, rows with zero commission are excluded.
            If chkInFdlZero.Checked = False Then
                SQLstr = SQLstr & " and dtb.提成金额 <> 0 "
            End If

            If cmbywy.Text <> "" Then
                SQLstr = SQLstr & " and dtb.业务员='" & Replace(cmbywy.Text, "'", "''") & "'"

            End If

            ' "所有门店" means no store filter.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SQLstr = SQLstr & " and dtb.门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"

            End If

            ' Product conditions are applied only while the product panel is shown, and they are
            ' joined with AND.
            If Find_SP_Window_FLag Then
                SQLstr_sp = UC_find_windows_sp1.Get_SQLstr(Me.cmbStoreName.Text, "")
            End If
            If SQLstr_sp <> "" Then
                SQLstr = SQLstr & "  and " & SQLstr_sp
            End If

            SQLstr = SQLstr & " order by [bookinfo].[品名]"
            Call CNmain.RunSql(SQLstr, Rd)
            Dt = New DataTable

            Dt.Load(Rd)
            ' Inserted as the first column and numbered from 1 in the loop.
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)

            Dt.Columns.Add("提成率", GetType(Decimal))
            Dt.Columns.Add("销售毛利", GetType(Decimal))
            Dt.Columns.Add("毛利率", GetType(Decimal))

            For i As Integer = 0 To Dt.Rows.Count - 1

                Dt.Rows(i).Item("序号") = i + 1
                Dt.Rows(i).Item("提成率") = Cmp_Mll(Dt.Rows(i).Item("销售实洋"), Dt.Rows(i).Item("提成金额"))
                ' Profit is net sales minus cost; for example, 100 − 70 = 30.
                Dt.Rows(i).Item("销售毛利") = Dt.Rows(i).Item("销售实洋") - Dt.Rows(i).Item("销售成本")
                Dt.Rows(i).Item("毛利率") = Cmp_Mll(Dt.Rows(i).Item("销售实洋"), Dt.Rows(i).Item("销售毛利"))
            Next

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Columnnames_hj_Name
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False

            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            ' Appends the totals row at the end of Dt, summing the columns above, and then binds
            ' the grid.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            ' The totals row is the last grid row. Its margin is recomputed from the summed net
            ' sales and profit, because a sum of per-row ratios would be meaningless.
            DGV.Rows.Item(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows.Item(DGV.Rows.Count - 1).Cells("销售实洋").Value, DGV.Rows.Item(DGV.Rows.Count - 1).Cells("销售毛利").Value)

            ' Permissions are reapplied each time the grid is rebuilt.
            Call Check_Qx()
        Catch ex As Exception
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed after both success and failure.
            If Not IsNothing(Rd) Then
                Rd.Close()
            End If

            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()

        End Try

    End Sub
    Private Sub Check_Qx()

        ' These are the cost and profit columns that Set_DGV_YgQx checks against the employee's
        ' permissions.
        Dim Coulumns_Name() As String = {"销售成本", "销售毛利", "毛利率"}
        Dim Coulumns_Name_qx() As String = {}
        Call Set_DGV_YgQx(DGV, Coulumns_Name, Coulumns_Name_qx)


    End Sub
    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        '设置表格
        Dim frm As frmDgvMenu = New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
        ' The permission restrictions are applied again after the grid settings dialog closes.
        Call Check_Qx()
    End Sub


    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        '关闭
        Me.Close()
    End Sub
    Private Sub Look_dj()
        '查看单据
        Dim Djbh As String = ""
        Dim Yw As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        ' The last row is the totals row, which has no document behind it.
        If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        ' The document is opened by its business type and number.
        Djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
        Yw = DGV.CurrentRow.Cells("业务").Value.ToString
        Look_YWDJ(Yw, Djbh, False, False)

    End Sub
    Private Sub btnlookdj_Click(sender As Object, e As EventArgs) Handles Btnlookdj.Click
        Look_dj()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Look_dj()
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is delegated to CLass_Dgv, which holds the current table.
        Call Me.CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)

    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        ' A right-click opens the grid's context menu at the mouse position.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            '单击鼠标右键弹出快捷菜单
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")

        End If

    End Sub

End Class
