' Builds a customer's receivables ledger for a chosen date range and shows it in a grid. Find_sp
' starts with an opening-balance row and adds one row per non-void document for the customer from
' 收款单. When the detail checkbox is on, Disp_djmx inserts item lines after each wholesale document.
' A shared helper class then adds a totals row and binds and formats the grid, after which the
' form computes a running 应收款 balance and reorders rows so item lines stay under their document.
' Look_dj opens the document on the current row, and the print button sends the grid to a print
' form.
Option Compare Text

Imports System.Text

''' <summary>
''' 客户往来账
''' </summary>
Public Class frmreport_khysmx
    ''' <summary>
    ''' Replaced with a new instance on each query, so settings from the previous run do not carry
    ''' over.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV

    ''' <summary>
    ''' Shared by Find_sp and Disp_djmx; Disp_djmx overwrites it during Find_sp's read loop, after
    ''' Find_sp has already run its own query.
    ''' </summary>
    Private SqlStr As New StringBuilder
    ''' <summary>
    ''' Rebuilt by Dgv_init on every query, and later re-read from the grid's DataSource for
    ''' reordering.
    ''' </summary>
    Private Dt As New DataTable

    Private YwdjTable As New Class_Ywdj_Table

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' If the employee lacks permission for this report, the form closes and the rest of
        ' construction is skipped.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_客户应收帐簿/往来明细", True, "") Then
            Close()
            Exit Sub
        End If

    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        Uc_kh1.Fill_Val(False, DTPrq1)

        ' These entries are column names that Disp_djmx writes item-line summaries into, so they
        ' must match columns created in Dgv_init.
        cmbmx_colname.Items.Clear()
        cmbmx_colname.Items.Add("客户名称")
        cmbmx_colname.Items.Add("单据备注")
        cmbmx_colname.Text = "客户名称"
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim Frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "客户往来明细帐", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        ' The print form may already be closed or disposed after construction, in which case
        ' nothing is shown.
        If Frm Is Nothing OrElse Frm.IsDisposed Then Exit Sub

        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub

    ''' <summary>
    ''' These column names are the string keys used by Find_sp, Disp_djmx and the grid code, so
    ''' renaming one means renaming every lookup.
    ''' </summary>
    Private Sub Dgv_init()
        Dt = New DataTable()
        Dt.Columns.Add("序号", GetType(Integer))
        Dt.Columns.Add("日期", GetType(DateTime))
        Dt.Columns.Add("业务类型", GetType(String))
        Dt.Columns.Add("单据编号", GetType(String))
        Dt.Columns.Add("客户编号", GetType(String))
        Dt.Columns.Add("客户名称", GetType(String))
        Dt.Columns.Add("结算方式", GetType(String))
        Dt.Columns.Add("销售金额", GetType(Decimal))
        Dt.Columns.Add("收款金额", GetType(Decimal))
        Dt.Columns.Add("去零金额", GetType(Decimal))
        Dt.Columns.Add("从预收款中扣除", GetType(Decimal))
        Dt.Columns.Add("应收款", GetType(Decimal))
        Dt.Columns.Add("单据备注", GetType(String))
    End Sub

    ''' <summary>
    ''' 统计
    ''' </summary>
    Public Sub Find_sp()
        If QEM_NORLEREL_msf_no_dispdata("kh") = False Then
            Exit Sub
        End If
        DGV.DataSource = Nothing
        CLass_Dgv = New Class_SQLRD_DT_DGV

        ' Returns before the wait cursor and progress prompt are set, so nothing needs resetting
        ' on this path.
        If Uc_kh1.Check_kh_Exist = False Then
            MsgBox("请先选择客户！")
            Exit Sub
        End If

        Call Dgv_init()
        Dim Str_sumcolname As String = "业务类型"
        ' These columns are totaled in the summary row, which is labelled under 业务类型.
        Dim Str_hjcolname() As String = {"销售金额", "收款金额", "去零金额"}

        Dim SqlRd As OleDb.OleDbDataReader = Nothing
        Dim KhTable As New Class_Kh

        Dim qc As Decimal
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The customer's receivable before the start date becomes both the sales amount and
            ' the balance of the first row, so the running total starts from it.
            qc = KhTable.Get_kh_ysk(Uc_kh1.GetBh, DTPrq1.Value)

            Dim Dr As DataRow

            Dr = Dt.NewRow
            ' Rows.Count + 1 is the row's position once it is added; item rows later reuse their
            ' parent's number.
            Dr("序号") = Dt.Rows.Count + 1
            Dr("业务类型") = "期初"
            Dr("单据编号") = ""
            Dr("客户编号") = Uc_kh1.GetBh
            Dr("客户名称") = Uc_kh1.Getmc
            Dr("结算方式") = ""
            Dr("销售金额") = qc
            Dr("收款金额") = 0
            Dr("去零金额") = 0
            Dr("从预收款中扣除") = 0
            Dr("应收款") = qc
            Dr("单据备注") = DTPrq1.Value.ToString(OC_format_Date) & " 之前结余的应收款"
            Dt.Rows.Add(Dr)

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            SqlStr = New StringBuilder
            SqlStr.Append("select 单据类型,单据类型_单据编号,[日期],单据编号,单位类型_单位编号 as 客户编号,收款金额,从预收款中扣除,去零金额,单据金额,结算方式,单据备注 ")
            SqlStr.Append(" from  [收款单] ")
            ' The range includes both ends and uses the full date-time values from the pickers.
            SqlStr.Append(" where [日期] between " & "###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")

            ' Apostrophes in the customer code are doubled so the code stays inside the SQL string
            ' literal.
            SqlStr.Append(" and [单位类型_单位编号]='").Append(Replace(Uc_kh1.GetBh, "'", "''")).Append("'")
            SqlStr.Append(" and [单位类型]='客户'")
            SqlStr.Append(" and 作废 <> '" & YwDj_Zt.ZFDJ & "'")

            SqlStr.Append(" order by [单据编号]")

            CNmain.RunSql(SqlStr.ToString, SqlRd)

            Do While SqlRd.Read
                Dr = Dt.NewRow
                Dr("序号") = Dt.Rows.Count + 1
                Dr("日期") = SqlRd("日期")
                ' Wholesale, adjustment, other-income and expense documents take 单据金额 as the sales
                ' amount and show the composite 单据类型_单据编号. Receipt and advance-receipt documents
                ' record sales of 0 and show the plain 单据编号. Any other type keeps its raw type
                ' name and leaves 销售金额 unset.
                Select Case SqlRd("单据类型")
                    Case YwDj_Type.Pf_cjtzd
                        Dr("业务类型") = YwDj_Type.Pf_cjtzd
                        Dr("销售金额") = OC_DbFiledVal_Ret_DecimalVal(SqlRd("单据金额"))
                        Dr("单据编号") = SqlRd("单据类型_单据编号")

                    Case YwDj_Type.Pf_zsd
                        Dr("业务类型") = YwDj_Type.Pf_zsd
                        Dr("销售金额") = OC_DbFiledVal_Ret_DecimalVal(SqlRd("单据金额"))
                        Dr("单据编号") = SqlRd("单据类型_单据编号")

                    Case YwDj_Type.Skd
                        Dr("业务类型") = "收款单"
                        Dr("销售金额") = 0
                        Dr("单据编号") = SqlRd("单据编号") '单据编号

                    Case YwDj_Type.Yskd
                        Dr("业务类型") = YwDj_Type.Yskd
                        Dr("销售金额") = 0
                        Dr("单据编号") = SqlRd("单据编号") '单据编号
                    Case YwDj_Type.Qtsr
                        Dr("业务类型") = YwDj_Type.Qtsr
                        Dr("销售金额") = OC_DbFiledVal_Ret_DecimalVal(SqlRd("单据金额"))
                        Dr("单据编号") = SqlRd("单据类型_单据编号")

                    Case YwDj_Type.Fyzc
                        Dr("业务类型") = YwDj_Type.Fyzc
                        Dr("销售金额") = OC_DbFiledVal_Ret_DecimalVal(SqlRd("单据金额"))
                        Dr("单据编号") = SqlRd("单据类型_单据编号")

                    Case Else
                        Dr("业务类型") = SqlRd("单据类型")
                        Dr("单据编号") = SqlRd("单据类型_单据编号")
                End Select
                Dr("客户编号") = Uc_kh1.GetBh
                Dr("客户名称") = Uc_kh1.Getmc
                Dr("结算方式") = SqlRd("结算方式")
                Dr("收款金额") = OC_DbFiledVal_Ret_DecimalVal(SqlRd("收款金额"))
                Dr("去零金额") = OC_DbFiledVal_Ret_DecimalVal(SqlRd("去零金额"))
                Dr("从预收款中扣除") = OC_DbFiledVal_Ret_DecimalVal(SqlRd("从预收款中扣除"))

                Dr("单据备注") = SqlRd("单据备注")
                Dt.Rows.Add(Dr)

                ' Called after the row is added, so item rows follow it in Dt and DT.Rows.Count
                ' already equals this row's 序号.
                Call Disp_djmx(Dt, Dr("业务类型"), Dr("单据编号"), Dr("日期"))
            Loop


            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Sumcol_Text = Str_sumcolname
            CLass_Dgv.T_Sumcol_hjcols = Str_hjcolname
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()

            CLass_Dgv.OC_Set_DGV_Colwidth()
            CLass_Dgv.OC_Dt_To_Dgv()

            ' The opening row and the last (totals) row get fixed 排序 keys of -1 and 1 before the
            ' header click triggers the date sort.
            DGV.Rows(0).Cells("排序").Value = -1
            DGV.Rows(DGV.Rows.Count - 1).Cells("排序").Value = 1
            CLass_Dgv.DGVColumnHeaderMouseClick(DGV.Columns("日期").Index)
            CLass_Dgv.OC_Close_DGV_Sort(-1)

            '计算累加值
            Dim DecTmp1 As Decimal = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(0).Cells("应收款").Value)
            Dim DecTmp2 As Decimal = 0
            Dim DecTmp3 As Decimal = 0

            ' Skips row 0, which seeds the total, and the last row, which holds the totals. Each
            ' row's 应收款 is opening + cumulative sales − cumulative receipts − cumulative rounding.
            ' For example, an opening of 100 and a sale of 50 give 150; a receipt of 30 with 0.5
            ' rounding then gives 119.5. 从预收款中扣除 is not included. Item rows also get a value here,
            ' but it is blanked below.
            For i As Integer = 1 To DGV.Rows.Count - 2
                DecTmp1 = DecTmp1 + OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("销售金额").Value)
                DecTmp2 = DecTmp2 + OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("收款金额").Value)
                DecTmp3 = DecTmp3 + OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("去零金额").Value)
                DGV.Rows(i).Cells("应收款").Value = DecTmp1 - DecTmp2 - DecTmp3
            Next

            ' Gives the totals row the highest 序号, so the 序号 ordering below keeps it last.
            DGV.Rows(DGV.Rows.Count - 1).Cells("序号").Value = DGV.Rows.Count

            '排序
            Dt = CType(DGV.DataSource, DataTable)
            Dt.DefaultView.Sort = ""
            Dt.DefaultView.Sort = "序号 asc"
            ' Dt.Rows stays in insertion order regardless of DefaultView.Sort, so this copies each
            ' row's own 序号 into 排序. Item rows share their document's 序号 (document 3 and its lines
            ' all carry 3), so sorting by 排序 keeps them together.
            For i As Integer = 0 To Dt.Rows.Count - 1
                Dt.Rows(i)("排序") = Dt.Rows(i)("序号")
            Next
            Dt.DefaultView.Sort = "排序 asc"
            DGV.DataSource = Dt

            '给单据明行的日期列设置为空值，并设置序号为空白
            Dim irow As Integer = 0
            For i As Integer = 0 To DGV.Rows.Count - 1
                ' Item rows never get 业务类型, and a DBNull value converts to an empty string, so
                ' this test finds them. Document rows are renumbered 1, 2, 3… in display order.
                If DGV.Rows(i).Cells("业务类型").Value.ToString = "" Then
                    DGV.Rows(i).Cells("日期").Value = DBNull.Value
                    DGV.Rows(i).Cells("序号").Value = DBNull.Value
                    DGV.Rows(i).Cells("应收款").Value = DBNull.Value
                Else
                    irow = irow + 1
                    DGV.Rows(i).Cells("序号").Value = irow
                End If

                ' Wholesale or adjustment documents with a negative sales amount are drawn in red.
                If DGV.Rows(i).Cells("业务类型").Value.ToString = Mdl_全局变量.YwDj_Type.Pf_zsd Or DGV.Rows(i).Cells("业务类型").Value.ToString = Mdl_全局变量.YwDj_Type.Pf_cjtzd Then
                    If Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("销售金额").Value) < 0 Then
                        DGV.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    End If
                End If

            Next
            ' Clears the temporary number that was given to the totals row.
            DGV.Rows(DGV.Rows.Count - 1).Cells("序号").Value = DBNull.Value

        Catch ex As Exception
            ' The error is shown to the user instead of being rethrown; Finally closes the prompt
            ' again.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SqlRd) Then
                SqlRd.Close()
            End If

            Me.Cursor = Cursors.Default

            Prompt_Proc_Close()

        End Try

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Close()
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlook.Click, DGV.CellDoubleClick
        Call Look_dj()
    End Sub

    ''' <summary>
    ''' 查看单据
    ''' </summary>
    Private Sub Look_dj()
        Dim DjLx As String = ""
        Dim Djbh As String = ""

        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        ' On item rows these cells are empty, so Look_YWDJ receives empty strings.
        DjLx = DGV.CurrentRow.Cells("业务类型").Value.ToString
        Djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString

        Call Look_YWDJ(DjLx, Djbh, False, False)

    End Sub

    ''' <summary>
    ''' 显示单据明细
    ''' </summary>
    Private Sub Disp_djmx(ByVal DT As DataTable, ByVal ywlx As String, ByVal djbh As String, ByVal sj As String)
        ' Does nothing unless the detail checkbox is on, so in that case Find_sp lists documents
        ' only.
        If chkdisp_djmx.Checked = False Then
            Exit Sub
        End If
        Dim SqlRd As OleDb.OleDbDataReader = Nothing

        Try

            If djbh = "" Then

                Exit Sub
            End If

            ' Item lines are fetched only for wholesale and adjustment documents; other types add
            ' nothing.
            Select Case ywlx

                Case YwDj_Type.Pf_cjtzd, YwDj_Type.Pf_zsd

                    SqlStr = New StringBuilder
                    SqlStr.Append("select sp.条形码,sp.品名, mx.数量,统计用数量, mx.单价, mx.折扣, mx.折后单价,mx.实洋,mx.备注 from 批发明细表 as mx left join bookinfo as sp on mx.bkid=sp.bkid where mx.单据编号='" & Replace(djbh, "'", "''") & "' order by mx.id ")

                    If Not IsNothing(SqlRd) Then
                        SqlRd.Close()
                    End If

                    ' Opens a second reader while Find_sp's reader is still open on its loop.
                    CNmain.RunSql(SqlStr.ToString, SqlRd)

                    Dim i As Integer
                    Dim Dr As DataRow
                    i = -1
                    Do While SqlRd.Read
                        Dr = DT.NewRow
                        ' DT.Rows.Count here equals the parent document's 序号, because the parent
                        ' was the last row added; every line of one document gets that same
                        ' number.
                        Dr("序号") = DT.Rows.Count
                        ' sj arrives as the parent's date converted to text and is converted back,
                        ' so each item row carries its parent's date.
                        Dr("日期") = CDate(sj)
                        Dr("单据备注") = SqlRd("备注")
                        ' Writes "barcode,name,qty x price x discount=amount" into the chosen
                        ' column. If 单据备注 is chosen, this replaces the line note set just above.
                        Dr(cmbmx_colname.Text) = SqlRd("条形码") & "," & SqlRd("品名") & "," & CDec(SqlRd("数量")).ToString(OC_format_Num) & "x" & CDec(SqlRd("单价")).ToString(LOA_Str_dj_xsd) & "x" & CDec(SqlRd("折扣")).ToString(OC_format_Num) & "=" & CDec(SqlRd("实洋")).ToString(LOA_Str_dj_xsd)
                        DT.Rows.Add(Dr)

                    Loop

            End Select

        Catch ex As Exception
            ' A failure here is reported but does not stop Find_sp's loop.
            MessageBox.Show("显示单据明细失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(SqlRd) Then
                SqlRd.Close()
            End If
        End Try

    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub

End Class
