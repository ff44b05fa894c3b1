' Builds a payables ledger for one supplier over the DTPrq1 to DTPrq2 range and shows it in DGV
' for viewing, printing and opening documents. Find_sp fills the form-level Dt with an opening row
' and then one row per matching 付款单 record. When chkdisp_djmx is ticked, Disp_djmx appends item
' rows under each purchase document. Class_SQLRD_DT_DGV then adds the total row, formats the grid
' and sorts it by date. Find_sp then computes the running 应付款 down the grid, restores the 序号 order
' and renumbers the rows.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.Mdl_全局变量

Public Class frmreport_gysyfmx

    ''' <summary>
    ''' A new instance replaces this one at the start of every Find_sp, so no table, total or grid
    ''' setting from an earlier query carries over.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    ''' <summary>
    ''' Disp_djmx also replaces SqlStr while Find_sp's reader is still open. This works only because
    ''' Find_sp has already run its own SQL by then.
    ''' </summary>
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    Dim YwdjTable As New Class_Ywdj_Table

    Public Sub New()

        InitializeComponent()
        SetIcon(Me)

        '检查用户权限是否足以打开窗体
        If OC_Check_Ygqx("报表_供应商应付帐簿/往来明细", True, "") = False Then
            ' When the permission check fails, the form is closed and the rest of the constructor
            ' is skipped.
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        ' The supplier picker gets the start-date control along with its values.
        Uc_Gys1.Fill_Val(False, DTPrq1)

        ' These are the two choices for the column that receives the item text built in Disp_djmx.
        cmbmx_colname.Items.Clear()
        cmbmx_colname.Items.Add("供应商名称")
        cmbmx_colname.Items.Add("单据备注")

        cmbmx_colname.Text = "供应商名称"

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The report title and the date range are passed to the print form, with CR/LF separating
        ' the two date lines.
        Dim ofrmprndgv As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "供应商往来明细帐", "起始时间:" & DTPrq1.Text & Chr(13) & Chr(10) & "终止时间:" & DTPrq2.Text)

        If ofrmprndgv IsNot Nothing AndAlso Not ofrmprndgv.IsDisposed Then
            ofrmprndgv.ShowDialog()
            ofrmprndgv.Dispose()
        End If

    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub

    ''' <summary>
    ''' Find_sp rebuilds the table on every query. The 排序 column is not created here, but Find_sp
    ''' writes to it after OC_Dt_To_Dgv.
    ''' </summary>
    Private Sub Dgv_init()
        Dt = New DataTable
        Dt.Columns.Add("序号", GetType(Integer))
        Dt.Columns.Add("日期", GetType(Date))

        Dt.Columns.Add("业务类型", GetType(String))
        Dt.Columns.Add("单据编号", GetType(String))
        Dt.Columns.Add("供应商编号", GetType(String))
        Dt.Columns.Add("供应商名称", GetType(String))
        Dt.Columns.Add("结算方式", GetType(String))


        Dt.Columns.Add("采购金额", GetType(Decimal))

        Dt.Columns.Add("付款金额", GetType(Decimal))
        Dt.Columns.Add("去零金额", GetType(Decimal))
        Dt.Columns.Add("从预付款中扣除", GetType(Decimal))

        Dt.Columns.Add("应付款", GetType(Decimal))

        Dt.Columns.Add("单据备注", GetType(String))
    End Sub

    Public Sub Find_sp()
        DGV.DataSource = Nothing

        CLass_Dgv = New Class_SQLRD_DT_DGV

        ' The grid has already been cleared, so a query without a supplier leaves it empty.
        If Uc_Gys1.Check_gys_Exist = False Then
            MsgBox("请先选择供应商！")
            Exit Sub
        End If

        Dgv_init()


        ' The total row puts its label in 业务类型 and sums only these three columns. 从预付款中扣除 and 应付款
        ' get no total.
        Dim Sumcol_Text As String = "业务类型"
        Dim Sumcols() As String = {"采购金额", "付款金额", "去零金额"}

        Dim pan_Str As String = ""
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing

        Dim Class_GYS As New Class_GYS

        Me.Cursor = Cursors.WaitCursor
        Try
            '先插入一条业务类型为期初、金额为所有之前单据总金额的记录值作为期初每日增加。
            '先获取所有之前的金额。
            Dim HJ_JSJE_D As Decimal

            ' This is the supplier's balance before the start date. It seeds the running balance:
            ' if it returns 500, the opening row shows 500 in both 采购金额 and 应付款.
            HJ_JSJE_D = Class_GYS.Get_gys_yfk(Uc_Gys1.GetBh, DTPrq1.Value)
            Dim rowsum As DataRow
            rowsum = Dt.NewRow

            ' The table is empty here, so the opening row gets 序号 1. 日期 stays DBNull.
            rowsum("序号") = Dt.Rows.Count + 1
            rowsum("业务类型") = "期初"
            rowsum("单据编号") = ""

            rowsum("供应商编号") = Uc_Gys1.GetBh

            rowsum("供应商名称") = Uc_Gys1.Getmc
            rowsum("结算方式") = ""

            rowsum("采购金额") = HJ_JSJE_D
            rowsum("付款金额") = 0
            rowsum("去零金额") = 0
            rowsum("从预付款中扣除") = 0
            rowsum("应付款") = HJ_JSJE_D

            rowsum("单据备注") = DTPrq1.Value.ToString(OC_format_Date) & " 之前结余的应付款"

            Dt.Rows.Add(rowsum)

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            SqlStr = New System.Text.StringBuilder

            SqlStr.Append("select 单据类型,单据类型_单据编号,[日期],单据编号,单位类型_单位编号 as 供应商编号,付款金额,从预付款中扣除,去零金额,单据金额,结算方式,单据备注 ")
            SqlStr.Append(" from  [付款单] ")
            SqlStr.Append(" where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
            ' Single quotes in the supplier code are doubled so they cannot end the SQL string
            ' literal.
            SqlStr.Append(" and [单位类型_单位编号]='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'")
            SqlStr.Append(" and [单位类型]='" & "供应商" & "'")
            ' Records whose 作废 equals YwDj_Zt.ZFDJ are excluded.
            SqlStr.Append(" and 作废 <> '" & YwDj_Zt.ZFDJ & "'")
            SqlStr.Append(" order by [单据编号]")

            CNmain.RunSql(SqlStr.ToString, rd)


            Do While rd.Read
                Dim rowsum2 As DataRow
                rowsum2 = Dt.NewRow
                ' 序号 records the order of insertion. Find_sp uses it later to put the rows back in
                ' that order after the date sort.
                rowsum2("序号") = Dt.Rows.Count + 1
                rowsum2("日期") = rd("日期")

                ' For the purchase-type documents, 采购金额 is 单据金额 and the number comes from
                ' 单据类型_单据编号. For Fkd and Yfkd, 采购金额 is 0 and the row's own 单据编号 is used. For any
                ' other 单据类型, 业务类型 stays empty, so the renumbering loop later clears that row's
                ' 日期, 序号 and 应付款.
                Select Case rd("单据类型")
                    Case YwDj_Type.jh_cjtzd
                        rowsum2("业务类型") = YwDj_Type.jh_cjtzd
                        rowsum2("采购金额") = OC_DbFiledVal_Ret_DecimalVal(rd("单据金额"))
                        rowsum2("单据编号") = rd("单据类型_单据编号")
                    Case YwDj_Type.Jh_zsd
                        rowsum2("业务类型") = YwDj_Type.Jh_zsd
                        rowsum2("采购金额") = OC_DbFiledVal_Ret_DecimalVal(rd("单据金额"))
                        rowsum2("单据编号") = rd("单据类型_单据编号")
                    Case YwDj_Type.Fkd
                        rowsum2("业务类型") = "付款单"
                        rowsum2("采购金额") = 0
                        rowsum2("单据编号") = rd("单据编号")
                    Case YwDj_Type.Yfkd
                        rowsum2("业务类型") = YwDj_Type.Yfkd
                        rowsum2("采购金额") = 0
                        rowsum2("单据编号") = rd("单据编号")
                    Case YwDj_Type.Fyzc
                        rowsum2("业务类型") = YwDj_Type.Fyzc
                        rowsum2("采购金额") = OC_DbFiledVal_Ret_DecimalVal(rd("单据金额"))
                        rowsum2("单据编号") = rd("单据类型_单据编号")
                    Case YwDj_Type.Qtsr
                        rowsum2("业务类型") = YwDj_Type.Qtsr
                        rowsum2("采购金额") = OC_DbFiledVal_Ret_DecimalVal(rd("单据金额"))
                        rowsum2("单据编号") = rd("单据类型_单据编号")

                End Select

                rowsum2("供应商编号") = Uc_Gys1.GetBh

                rowsum2("供应商名称") = Uc_Gys1.Getmc
                rowsum2("结算方式") = rd("结算方式")

                rowsum2("付款金额") = OC_DbFiledVal_Ret_DecimalVal(rd("付款金额"))


                rowsum2("去零金额") = OC_DbFiledVal_Ret_DecimalVal(rd("去零金额"))
                rowsum2("从预付款中扣除") = OC_DbFiledVal_Ret_DecimalVal(rd("从预付款中扣除"))
                rowsum2("单据备注") = rd("单据备注")

                Dt.Rows.Add(rowsum2)

                '显示明细
                Disp_djmx(Dt, rowsum2("业务类型").ToString, rowsum2("单据编号").ToString, rowsum2("日期"))

            Loop

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcols

            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()
            CLass_Dgv.OC_Set_DGV_Colwidth()
            CLass_Dgv.OC_Dt_To_Dgv()

            ' The rest of Find_sp treats row 0 as the opening row and the last row as the total
            ' row. These 排序 marks are set on exactly those two rows before the date sort runs.
            DGV.Rows(0).Cells("排序").Value = -1
            DGV.Rows(DGV.Rows.Count - 1).Cells("排序").Value = 1

            ' This simulates a click on the 日期 header to sort the grid by date. Sorting is then
            ' switched off so the order stays fixed while balances are written.
            CLass_Dgv.DGVColumnHeaderMouseClick(DGV.Columns("日期").Index)

            CLass_Dgv.OC_Close_DGV_Sort(-1)
            '计算，应付款=前一行的期初余欠款+ 采购金额-付款金额-去零金额
            Dim YE_YQK As Decimal = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(0).Cells("应付款").Value)
            Dim HJFKJE_D As Decimal = 0
            Dim HJQLJE_D As Decimal = 0

            ' The loop runs from 1 to Count-2, which skips the opening row and the total row.
            ' Example: an opening balance of 500, then a row with 采购 300 gives 800, then a row
            ' with 付款 200 and 去零 5 gives 595. 从预付款中扣除 is not part of the formula.
            For i As Integer = 1 To DGV.Rows.Count - 2
                YE_YQK += OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("采购金额").Value)

                HJFKJE_D += OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("付款金额").Value)

                HJQLJE_D += OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("去零金额").Value)

                DGV.Rows(i).Cells("应付款").Value = YE_YQK - HJFKJE_D - HJQLJE_D

            Next


            '最后一行序号显示 为行数
            DGV.Rows(DGV.Rows.Count - 1).Cells("序号").Value = DGV.Rows.Count

            ' The grid's data source is taken back as a DataTable; Option Strict Off allows the
            ' implicit cast. It now includes the total row and the 排序 column.
            Dt = DGV.DataSource
            '设置按 序号 排序，实际是恢复到截止到日期前的原始顺序。
            Dt.DefaultView.Sort = ""

            Dt.DefaultView.Sort = "序号 asc"

            ' 排序 is copied from each row's 序号, so sorting the view by 排序 gives 序号 order.
            For i As Integer = 0 To Dt.Rows.Count - 1
                Dt.Rows(i).Item("排序") = Dt.Rows(i).Item("序号")
            Next

            Dt.DefaultView.Sort = "排序 asc"
            DGV.DataSource = Dt

            Dim xh As Integer = 0
            For i As Integer = 0 To DGV.Rows.Count - 1

                ' Rows with an empty 业务类型 lose their 日期, 序号 and 应付款, so item rows show only the
                ' item text and remark. Every other row is numbered consecutively in display
                ' order.
                If DGV.Rows(i).Cells("业务类型").Value.ToString = "" Then
                    DGV.Rows(i).Cells("日期").Value = System.DBNull.Value
                    DGV.Rows(i).Cells("序号").Value = System.DBNull.Value
                    DGV.Rows(i).Cells("应付款").Value = System.DBNull.Value
                Else
                    xh += 1
                    DGV.Rows(i).Cells("序号").Value = xh
                End If


                ' A purchase-type row with a negative 采购金额 is shown in red.
                If DGV.Rows(i).Cells("业务类型").Value.ToString = Mdl_全局变量.YwDj_Type.Jh_zsd Or DGV.Rows(i).Cells("业务类型").Value.ToString = Mdl_全局变量.YwDj_Type.jh_cjtzd Then
                    If OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("采购金额").Value) < 0 Then
                        DGV.Rows(i).DefaultCellStyle.ForeColor = Color.Red

                    End If

                End If

            Next

            ' The total row may have been numbered by the loop above, so its 序号 is blanked again.
            DGV.Rows(DGV.Rows.Count - 1).Cells("序号").Value = System.DBNull.Value

        Catch ex As Exception
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed and the cursor restored whether or not the query failed.
            If Not IsNothing(rd) Then
                rd.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button and a double-click on a grid cell both open the document in the current row.
    ''' </summary>
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlook.Click, DGV.CellDoubleClick
        Call Look_dj()

    End Sub

    Private Sub Look_dj()
        Dim ywlx As String = ""
        Dim djbh As String = ""

        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If


        ywlx = DGV.CurrentRow.Cells("业务类型").Value.ToString

        djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString

        Look_YWDJ(ywlx, djbh, False, False)
    End Sub

    ''' <summary>
    ''' Item rows are added only when chkdisp_djmx is ticked, and only for the two purchase document
    ''' types. sj arrives as text and is turned back into a date with CDate. Item rows fill only 序号,
    ''' 日期, 单据备注 and the column chosen in cmbmx_colname.
    ''' </summary>
    Private Sub Disp_djmx(ByVal DT As DataTable, ByVal ywlx As String, ByVal djbh As String, ByVal sj As String)
        If chkdisp_djmx.Checked = False Then
            Exit Sub
        End If
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing

        Try

            ' A document with no number has no items to look up.
            If djbh = "" Then
                Exit Sub
            End If

            Select Case ywlx
                Case Mdl_全局变量.YwDj_Type.jh_cjtzd, Mdl_全局变量.YwDj_Type.Jh_zsd
                    '进货明细
                    SqlStr = New System.Text.StringBuilder
                    SqlStr.Append("select sp.条形码,sp.品名, mx.数量,统计用数量, mx.单价, mx.折扣, mx.折后单价,mx.实洋,mx.备注 from 进货明细表 as mx left join bookinfo as sp on mx.bkid=sp.bkid where mx.单据编号='" & Replace(djbh, "'", "''") & "' order by mx.id ")
                    If IsNothing(rd) = False Then
                        rd.Close()
                    End If

                    CNmain.RunSql(SqlStr.ToString, rd)

                    Dim row_index As Integer = -1

                    Do While rd.Read
                        Dim rowsum2 As DataRow
                        rowsum2 = DT.NewRow
                        ' This uses DT.Rows.Count without +1, unlike the rows Find_sp adds.
                        rowsum2("序号") = DT.Rows.Count
                        rowsum2("日期") = CDate(sj)

                        rowsum2("单据备注") = rd("备注")

                        ' The text takes the form barcode,name,quantity x price x discount =
                        ' amount, with each number formatted by the shared format strings.
                        rowsum2(cmbmx_colname.Text) = rd("条形码") & "," & rd("品名") & "," & CDec(rd("数量")).ToString(OC_format_Num) & "x" & CDec(rd("单价")).ToString(LOA_Str_dj_xsd) & "x" & CDec(rd("折扣")).ToString(OC_format_Num) & "=" & CDec(rd("实洋")).ToString(LOA_Str_dj_xsd)

                        DT.Rows.Add(rowsum2)

                    Loop

            End Select

        Catch ex As Exception
            ' Errors are only shown here, so Find_sp goes on with the next document.
            MessageBox.Show("显示单据明细失败！" & vbCrLf & ex.Message)
        Finally
            If IsNothing(rd) = False Then
                rd.Close()
            End If
        End Try
    End Sub

    Private Sub DGV_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click on the grid is passed to the shared right-click handler.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
