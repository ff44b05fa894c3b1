' Searches payment-type documents joined to supplier names by date range and user-chosen filters,
' shows them in a grid with a totals row, and lets the user print, open or void the selected
' document. The constructor checks a viewing permission, and Load fills the filter defaults.
' Find_sp builds the SQL text, runs it and passes the reader to the shared CLass_Dgv helper, which
' fills Dt and the grid. Column-header clicks go to that same helper. A successful void calls
' Find_sp again to refresh. With Option Compare Text, the string tests here, such as the Select
' Case on document type, ignore case.
Option Compare Text
Imports System.Data.OleDb

Public Class Frmfk_find
    ''' <summary>
    ''' Shared by Find_sp, which configures it on each search, and by the header-click handler,
    ''' which works on whatever the last search loaded.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' Replaced with a new table on every search rather than cleared.
    ''' </summary>
    Dim Dt As New DataTable
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)

        '判断是否有权限进入本窗体
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("采购付款_查看", True, "") = False Then
            ' When the permission check fails, the form closes and the constructor returns before
            ' any further setup.
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DTPrq1.Value = MyProg.Mdl_公共子程序.Get_ReportFind_Start_Date
        Me.DTPrq2.Value = MyProg.Mdl_公共子程序.Get_ReportFind_End_Date
        Call Me.Uc_Gys1.Fill_Val(False, DTPrq1)
        Txtdjbh.Text = ""

        Call Fill_JSFS(cmbjsfs, Mdl_全局变量.YwDj_Type.Fkd, True)

        Call Mdl_填充.Fill_Yggh(cmbjsr)
        Call Mdl_填充.Fill_Yggh(cmbywy)
        ''如果不显示其它收入
        If OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("qtsr") = False Then
            chkywlx_qtsl.Checked = False
            chkywlx_qtsl.Visible = False
            chkywlx_fyzc.Checked = False
            chkywlx_fyzc.Visible = False
        End If

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim Filename As String = ""
        Dim Form_Text As String = ""
        ' The same form-and-grid key is used as T_table_Name in Find_sp.
        Filename = Me.Name & "." & DGV.Name
        Form_Text = "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text
        Dim frm As New frmprndgv(Me.DGV, Filename, "付款单", Form_Text)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub
    Sub Find_sp()
        Dim my_Sumcol_Text As String = "业务类型"
        Dim my_Sumcol_hjcols() As String = New String() {"付款金额", "去零金额"}
        Dim ywlx As String = ""
        Dim SQLreader As OleDbDataReader = Nothing

        Me.Cursor = Cursors.WaitCursor
        Dim YW_gstr As String = ""
        Try
            ''判断单据类型
            If Me.chkywlx_jhd.Checked = True Then
                YW_gstr = YW_gstr & ",'" & Mdl_全局变量.YwDj_Type.Jh_zsd & "'"
            End If
            If Me.chkywlx_fkd.Checked = True Then
                ' The payment box covers two types, ordinary and prepayment.
                YW_gstr = YW_gstr & ",'" & Mdl_全局变量.YwDj_Type.Fkd & "','" & Mdl_全局变量.YwDj_Type.Yfkd & "'"
            End If
            If Me.chkywlx_fyzc.Checked = True Then
                YW_gstr = YW_gstr & ",'" & Mdl_全局变量.YwDj_Type.Fyzc & "'"
            End If
            If Me.chkywlx_qtsl.Checked = True Then
                YW_gstr = YW_gstr & ",'" & Mdl_全局变量.YwDj_Type.Qtsr & "'"
            End If
            YW_gstr = YW_gstr.Trim(","c)
            ' With no type selected, the IN clause would be empty, so the search stops here. The
            ' Finally block still restores the cursor.
            If YW_gstr = "" Then
                MessageBox.Show("请选择单据类型！")
                Exit Sub
            End If


            SqlStr = New System.Text.StringBuilder
            SqlStr.Append("select 单据编号 , dj.单据类型 as 业务类型 ,单据类型_单据编号 as 业务单号,单位类型,gys.供应商 as 单位名称,dj.付款金额,dj.去零金额,结算方式,工号 as 制单,经手人,业务员,dj.门店名称,机器编号,日期,单据备注,从预付款中扣除,dj.作废,dj.操作说明 ")
            SqlStr.Append(" from   [付款单] dj left join [供应商信息]  gys on dj.单位类型_单位编号=gys.供应商编号")
            ' Both ends are formatted with the shared date-time format, and BETWEEN includes both
            ' bounds.
            SqlStr.Append(" where [日期] between ###" & Me.DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###")
            If Not Me.Txtdjbh.Text = "" Then
                ' Single quotes are doubled so the typed text stays inside the literal, and the
                ' surrounding % turns it into a substring match.
                SqlStr.Append(" and [单据编号] like '%").Append(Txtdjbh.Text.Replace("'", "''")).Append("%'")
            End If
            If Not Me.Uc_Gys1.Getmc = "" Then
                SqlStr.Append(" and [供应商]='").Append(Uc_Gys1.Getmc.Replace("'", "''")).Append("'")
            End If
            ' "And" evaluates both tests. The placeholder "所有结算方式" means no settlement filter.
            If Not Me.cmbjsfs.Text = "" And Me.cmbjsfs.Text <> "所有结算方式" Then
                SqlStr.Append(" and [结算方式] = '").Append(Me.cmbjsfs.Text.Replace("'", "''")).Append("'")
            End If

            SqlStr.Append(" and [单据类型] in (" & YW_gstr & ")")
            If Not Me.cmbjsr.Text = "" Then
                SqlStr.Append(" and [经手人]='").Append(cmbjsr.Text.Replace("'", "''")).Append("'")
            End If
            If Not Me.cmbywy.Text = "" Then
                SqlStr.Append(" and [业务员]='").Append(cmbywy.Text.Replace("'", "''")).Append("'")
            End If

            ' When both status boxes are checked, or when neither is, no status condition is
            ' added, so voided and valid documents both appear.
            If chkstate_yx.Checked And chkstate_zf.Checked Then
            ElseIf chkstate_yx.Checked = True Then
                SqlStr.Append(" and dj.[作废] <> '作废'")
            ElseIf chkstate_zf.Checked = True Then
                SqlStr.Append(" and dj.[作废] = '作废'")
            End If
            ' Unchecked, rows where both the payment amount and the rounding amount are zero are
            ' dropped.
            If chkdisp_0_rec.Checked = False Then
                SqlStr.Append(" and ([付款金额] <>0 or 去零金额<>0)")
            End If

            SqlStr.Append(" order by [单据编号]")


            Mdl_prompt.Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            ' The reader variable is handed to RunSql and then to the helper. The Finally block
            ' closes it if it was set.
            CNmain.RunSql(SqlStr.ToString, SQLreader)

            Dt = New DataTable
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = SQLreader
                .T_Dgv = Me.DGV
                .T_Sumcol_Text = my_Sumcol_Text
                .T_Sumcol_hjcols = my_Sumcol_hjcols
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .T_table_Name = Me.Name & "." & DGV.Name

                ' The order matters. The helper fills Dt from the reader, appends the totals row
                ' using the sum settings above, binds the table to the grid, and then colours rows
                ' whose status is "作废".
                .OC_SQLreader_fill_DT()
                .OC_DT_Add_SumRow(Nothing, Nothing, "", "")
                .OC_Dt_To_Dgv()
                .Set_Dgv_djzt_ZFDJ_Color("作废")
            End With


        Catch ex As Exception
            MsgBox("查找付款单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed even when filling fails, because the exception is caught above.
            If IsNothing(SQLreader) = False Then
                SQLreader.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub


    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click

        Dim Mnu As frmDgvMenu = New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        Mnu.Left = MousePosition.X
        Mnu.Top = MousePosition.Y
        Mnu.ShowDialog()
        Mnu.Dispose()
    End Sub


    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlook.Click
        Call Look_dj()
    End Sub
    Private Sub DGV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Call Look_dj()
    End Sub
    Private Sub Look_dj()
        ''查看单据
        Dim ywlx As String = ""
        Dim djbh As String = ""
        ' With no current row, the cell reads below would fail.
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ywlx = DGV.CurrentRow.Cells("业务类型").Value.ToString()
        ' Payment and prepayment rows open by their own number. Every other type opens by the
        ' source document number shown as 业务单号.
        Select Case ywlx
            Case Mdl_全局变量.YwDj_Type.Fkd, Mdl_全局变量.YwDj_Type.Yfkd
                djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString()
            Case Else
                djbh = DGV.CurrentRow.Cells("业务单号").Value.ToString()
        End Select
        Call Mdl_单据打开_删除.Look_YWDJ(ywlx, djbh, False, False)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        '判断是否是右键按下
        ''弹出右键菜单
        If Not (e.Button = MouseButtons.Right) Then Exit Sub
        ' Only right-button releases reach the shared grid context-menu routine.
        Call MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, MousePosition, "")

    End Sub

    Private Sub btnzf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzf.Click
        Try
            ' The button is disabled to block repeat clicks while voiding. The Finally block
            ' re-enables it, including after the early Exit Sub paths.
            btnzf.Enabled = False

            Dim UcDjbh As String 'uc光标所指的单据号

            If DGV.CurrentRow Is Nothing Then
                MsgBox("请先在表格中选中单据！", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' An empty number also stops the void, not only a missing row.
            UcDjbh = DGV.Rows(DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
            If UcDjbh = "" Then
                MessageBox.Show("请先在表格中选中单据")
                Exit Sub
            End If

            Dim Lx As String = DGV.Rows(DGV.CurrentRow.Index).Cells("业务类型").Value.ToString '单据类型

            Select Case Lx
                Case Mdl_全局变量.YwDj_Type.Fkd
                    If MessageBox.Show("您确认要将付款单号 ：" & UcDjbh & "  作废吗？", "作废", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub

                    ' The grid is re-queried only when the void routine reports success, so a
                    ' failed void leaves the rows as they were.
                    If MyDJ.Mdl_金额_收款单_付款单.Fkd_zf(UcDjbh) = True Then Call Find_sp()

                Case Mdl_全局变量.YwDj_Type.Yfkd
                    If MessageBox.Show("您确认要将预付款单号 ：" & UcDjbh & "  作废吗？", "作废", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
                    If MyDJ.Mdl_金额_收款单_付款单.Yfkd_zf(UcDjbh) = True Then Call Find_sp()

                ' Rows of other document types only get a message, and nothing is changed.
                Case Else
                    ''进货单的作废不另行考虑，只需要更改单据的作废状态即可，不必更改库存、 往来款等，因为进货单的作废是一定要更改进货数量到0才可以作废的。所有对库存没有影响。
                    MessageBox.Show("此操作只对付款单和预付款单进行作废!")
            End Select


        Catch ex As Exception
            MessageBox.Show("作废失败" & vbCrLf & ex.Message)
        Finally
            btnzf.Enabled = True
        End Try
    End Sub
End Class
