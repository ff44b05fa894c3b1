' Produces a sales ABC classification report for products. The user picks a date range, store,
' salesperson, business types (retail and/or wholesale), category and A/B/C percentages. Find_sp
' then totals stock-movement rows per product, computes unit prices, shares and gross margin, and
' marks each product A, B or C three times: by quantity, by amount and by margin. The resulting
' DataTable goes to the grid through the shared CLass_Dgv helper, and Check_Qx is then applied.
' The form closes itself during construction if the report permission check fails.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OEM_NORLEREL

Public Class frmreport_saleabc
    ''' <summary>
    ''' Grid helper reused across runs. Each query hands it the new table, and the column-header
    ''' click handler depends on that state.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced with a new table on every query run, including each re-sort, so it always holds the
    ''' last table handed to CLass_Dgv.
    ''' </summary>
    Dim Dt As New DataTable
    Sub New()

        ' 此调用是设计器所必需的。
        Call InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        ' 设置窗体图标
        SetIcon(Me)
        ' The permission check runs inside the constructor, so a user without rights gets a form
        ' that closes before it is shown.
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("报表_商品销售汇总表\明细表", True, "") Then

            Me.Close()

        Else

        End If
    End Sub

    ''' <summary>
    ''' Opens the category picker in product mode, read-only, and then rebuilds the category combo
    ''' so that categories added in the picker appear.
    ''' </summary>
    Private Sub BtnLb_GEt_Click(sender As Object, e As EventArgs) Handles BtnLb_GEt.Click
        Try
            Dim lb_type As String = "商品"
            Dim Frmlb As New frmlb
            If Frmlb Is Nothing OrElse Frmlb.IsDisposed Then
                Exit Try
            End If

            Frmlb.Set_Item_Type = lb_type
            Frmlb.Allow_Edit = False
            ' OK takes the picked node's text. Cancel keeps the earlier text only if it is still a
            ' known category name; otherwise the text is cleared.
            If Frmlb.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Fill_Splb(cmblb)

                cmblb.Text = Frmlb.Get_SelectNode_Text
                cmblb.fill_data(lb_type, True)
            Else
                Dim OldVal As String

                OldVal = cmblb.Text

                Fill_Splb(cmblb)
                cmblb.fill_data(lb_type, True)
                If Check_arr_samp_strval(SysVal_Splb_name, OldVal) Then
                    cmblb.Text = OldVal
                Else
                    cmblb.Text = ""
                End If

            End If

            ' Exceptions are swallowed, but Finally still returns focus to the combo.
            Frmlb.Dispose()
        Catch ex As Exception

        Finally

            cmblb.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the report only when the QEM_NORLEREL_msf_no_dispdata("kh") check returns True;
    ''' otherwise nothing happens.
    ''' </summary>
    Sub Find_sp()
        ' These three column names are the ones totalled in the summary row.
        Dim bz() As String = New String() {"销售数量", "销售金额", "成本金额"}

        If Mdl_OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") Then
            Dim Sql_Where_other As String = ""

            Dim ZH_value() As String = bz
            ' Column used for the summary-row caption. It must match a column name in Dt.
            Dim P1 As String = "条形码" '取出的地方要和其名称相同
            Dim Dr As OleDb.OleDbDataReader = Nothing


            Me.Cursor = Cursors.WaitCursor
            Try
                If Not chkywlx_ls.Checked And Not chkywlx_pf.Checked Then
                    MessageBox.Show("至少需要选择一种业务")
                    Exit Try
                End If
                ' The three spinners must add up to exactly 100, because the band boundaries below
                ' are cut from one row count in sequence.
                If nudzb_a.Value + nudzb_b.Value + nudzb_c.Value <> 100 Then
                    MessageBox.Show("ABC占比没有设置为100,请重新设置!")
                    Exit Try
                End If
                Dim Sql_wms As String = ""
                ' Sums per bkid with the sign of quantity, amount and cost flipped. Products whose
                ' flipped quantity total is zero or negative are dropped while reading.
                Sql_wms = "select bkid,sum(数量*-1) as hjsl ,sum(金额*-1) as hjje,sum(成本金额*-1) as hjcbje from 库存动态表 "
                ' The date range comes from the two pickers, formatted with OC_format_DateTime.
                ' Text filters double any single quotes before being embedded.
                Sql_wms = Sql_wms & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                '条件
                If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then Sql_wms = Sql_wms & " and  门店名称 ='" & cmbStoreName.Text.Replace("'", "''") & "'"
                If Not cmbywy.Text = "" Then Sql_wms = Sql_wms & " and  业务员 ='" & cmbywy.Text.Replace("'", "''") & "'"

                ' When both business types are ticked an IN list is used; when only one is ticked
                ' a single equality is used. The earlier check guarantees at least one is ticked.
                If chkywlx_ls.Checked And chkywlx_pf.Checked Then
                    Sql_wms = Sql_wms & " and  业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Pf_zsd & "')"
                Else
                    If chkywlx_ls.Checked Then Sql_wms = Sql_wms & " and  业务 = '" & YwDj_Type.Lsd & "'"
                    If chkywlx_pf.Checked Then Sql_wms = Sql_wms & " and  业务 = '" & YwDj_Type.Pf_zsd & "'"
                End If

                Sql_wms = Sql_wms & " group by bkid"
                Dim Sql As String = ""
                ' The left join keeps totals even for a bkid that has no bookinfo row. In that
                ' case the product fields read as whatever the OC_DbFiledVal helpers return for
                ' nulls.
                Sql = "select tj.[bkid],sp.[条形码],sp.[品名],sp.[类别],sp.[单位],sp.[单价],tj.hjsl,tj.hjje,tj.hjcbje from (" & Sql_wms & ") as tj left join bookinfo as sp on tj.bkid=sp.bkid"
                If Not cmblb.Text = "" Then Sql = Sql & " where sp.类别='" & cmblb.Text.Replace("'", "''") & "'"


                ' This ordering only decides the 序号 each row receives. The table is re-sorted
                ' three times below and ends up in margin order.
                If optsort_sl.Checked Then
                    Sql = Sql & " order by tj.hjsl desc"
                Else
                    Sql = Sql & " order by tj.hjje desc"
                End If

                Prompt_Proc_Disp("软件正在处理，请稍等。。。")


                CNmain.RunSql(Sql, Dr)
                Dt = New DataTable
                Dt.Columns.Add("序号", GetType(Integer))
                Dt.Columns.Add("bkid", GetType(Long))
                Dt.Columns.Add("条形码", GetType(String))
                Dt.Columns.Add("品名", GetType(String))
                Dt.Columns.Add("类别", GetType(String))
                Dt.Columns.Add("单位", GetType(String))
                Dt.Columns.Add("单价", GetType(Decimal))

                Dt.Columns.Add("销售数量", GetType(Decimal))
                Dt.Columns.Add("销售数量占比", GetType(String))
                Dt.Columns.Add("销售数量占比ABC", GetType(String))
                Dt.Columns.Add("销售单价", GetType(Decimal))
                Dt.Columns.Add("销售金额", GetType(Decimal))
                Dt.Columns.Add("销售金额占比", GetType(String))
                Dt.Columns.Add("销售金额占比ABC", GetType(String))
                Dt.Columns.Add("成本单价", GetType(Decimal))
                Dt.Columns.Add("成本金额", GetType(Decimal))

                Dt.Columns.Add("毛利率val", GetType(Decimal))
                Dt.Columns.Add("毛利率", GetType(String))
                Dt.Columns.Add("毛利率ABC", GetType(String))
                Dt.Columns.Add("综合ABC", GetType(String))

                ' Running totals used as the denominators for the share columns.
                Dim Sum_sell_sl As Decimal = 0 '销售数量总和
                Dim Sum_sell_je As Decimal = 0 '销售金额总和
                While Dr.Read
                    With Dr
                        ' Skipping non-positive quantities also protects the per-unit divisions
                        ' below from dividing by zero.
                        If OC_DbFiledVal_Ret_DecimalVal(.Item("hjsl")) <= 0 Then Continue While
                        Dim Dr1 As DataRow = Dt.NewRow
                        ' Numbers rows in reader order, starting at 1.
                        Dr1("序号") = Dt.Rows.Count + 1


                        Dr1("bkid") = OC_DbFiledVal_Ret_LongVal(.Item("bkid"))
                        Dr1("条形码") = OC_DbFiledVal_Ret_StrVal(.Item("条形码"))
                        Dr1("品名") = OC_DbFiledVal_Ret_StrVal(.Item("品名"))
                        Dr1("类别") = OC_DbFiledVal_Ret_StrVal(.Item("类别"))
                        Dr1("单位") = OC_DbFiledVal_Ret_StrVal(.Item("单位"))
                        Dr1("单价") = OC_DbFiledVal_Ret_DecimalVal(.Item("单价"))

                        Dr1("销售数量") = OC_DbFiledVal_Ret_DecimalVal(.Item("hjsl"))
                        Dr1("销售数量占比") = 0
                        Dr1("销售数量占比ABC") = ""
                        ' Average selling and cost price per unit. For example, hjje 200 over hjsl
                        ' 8 gives 25.
                        Dr1("销售单价") = OC_DbFiledVal_Ret_DecimalVal(.Item("hjje")) / OC_DbFiledVal_Ret_DecimalVal(.Item("hjsl"))
                        Dr1("销售金额") = OC_DbFiledVal_Ret_DecimalVal(.Item("hjje"))
                        Dr1("销售金额占比") = 0
                        Dr1("销售金额占比ABC") = ""
                        Dr1("成本单价") = OC_DbFiledVal_Ret_DecimalVal(.Item("hjcbje")) / OC_DbFiledVal_Ret_DecimalVal(.Item("hjsl"))
                        Dr1("成本金额") = OC_DbFiledVal_Ret_DecimalVal(.Item("hjcbje"))

                        ' Gross margin is (sales − cost) / sales. For sales 200 and cost 150 that
                        ' gives 0.25, stored numerically in 毛利率val and shown as "25.00%". Zero
                        ' sales give 0.
                        If Dr1("销售金额") <> 0 Then
                            Dim tmpval As Decimal
                            tmpval = (Dr1("销售金额") - Dr1("成本金额")) / Dr1("销售金额")
                            Dr1("毛利率val") = tmpval
                            tmpval = tmpval * 100
                            Dr1("毛利率") = tmpval.ToString("0.00") & "%"
                        Else
                            Dr1("毛利率val") = 0
                            Dr1("毛利率") = "0.00%"
                        End If

                        Dr1("毛利率ABC") = ""
                        Dr1("综合ABC") = ""
                        Sum_sell_sl = Sum_sell_sl + Dr1("销售数量")
                        Sum_sell_je = Sum_sell_je + Dr1("销售金额")

                        Dt.Rows.Add(Dr1)
                    End With
                End While

                ' Sum_sell_sl is positive whenever a row exists, because every kept row has a
                ' positive quantity.
                For Each Drsource As DataRow In Dt.Rows
                    Dim tmpval As Decimal = 0
                    tmpval = Drsource("销售数量") / Sum_sell_sl
                    tmpval = tmpval * 100
                    Drsource("销售数量占比") = tmpval.ToString("0.00") & "%"

                    ' Amounts can total zero, so this share falls back to 0.
                    If Sum_sell_je <> 0 Then tmpval = Drsource("销售金额") / Sum_sell_je Else tmpval = 0
                    tmpval = tmpval * 100
                    Drsource("销售金额占比") = tmpval.ToString("0.00") & "%"

                Next
                ' Band boundaries are row indexes shared by all three rankings. For 10 rows at
                ' 20/30/50: A is Int(2 − 1) = 1, so rows 0–1; B is Int(3 − 1) + 2 = 4, so rows
                ' 2–4; C is rows 5–9. With no rows every range is empty.
                Dim i As Integer = 0

                '处理销售数量占比ABC
                Dim sa2_b As Integer = Int(nudzb_a.Value * 0.01 * Dt.Rows.Count - 1)
                Dim sb1_a As Integer = sa2_b + 1


                ' B's end is capped at the last row in case rounding runs past it.
                Dim sb2_b As Integer = Int(nudzb_b.Value * 0.01 * Dt.Rows.Count - 1) + sa2_b + 1
                If sb2_b > Dt.Rows.Count - 1 Then sb2_b = Dt.Rows.Count - 1

                Dim sc1_a As Integer = sb2_b + 1
                Dim sc2_b As Integer = Dt.Rows.Count - 1

                ' When A and B already cover every row, C is set to the empty range −1 to −2 so
                ' its loop never runs.
                If Not (sc1_a <= Dt.Rows.Count - 1) Then
                    sc1_a = -1
                    sc2_b = -2
                End If

                ' ToTable produces a new sorted table, so Dt is reassigned and row indexes follow
                ' the new order.
                Dim dv As DataView = Dt.DefaultView
                dv.Sort = "销售数量 desc"
                Dt = dv.ToTable

                For j As Integer = i To sa2_b
                    Dt.Rows(j)("销售数量占比ABC") = "A"
                Next

                For j As Integer = sb1_a To sb2_b
                    Dt.Rows(j)("销售数量占比ABC") = "B"
                Next

                For j As Integer = sc1_a To sc2_b
                    Dt.Rows(j)("销售数量占比ABC") = "C"
                Next

                '处理销售金额占比ABC
                dv = Dt.DefaultView
                ' Re-sorts the quantity-ranked table by amount. The quantity letters travel with
                ' their rows.
                dv.Sort = "销售金额 desc"
                Dt = dv.ToTable
                For j As Integer = i To sa2_b
                    Dt.Rows(j)("销售金额占比ABC") = "A"
                Next

                For j As Integer = sb1_a To sb2_b
                    Dt.Rows(j)("销售金额占比ABC") = "B"
                Next

                For j As Integer = sc1_a To sc2_b
                    Dt.Rows(j)("销售金额占比ABC") = "C"
                Next

                '处理毛利率ABC
                dv = Dt.DefaultView
                ' The sort uses the numeric 毛利率val, because 毛利率 is a formatted string and would
                ' not sort by value.
                dv.Sort = "毛利率val desc"
                Dt = dv.ToTable
                For j As Integer = i To sa2_b

                    Dt.Rows(j)("毛利率ABC") = "A"
                Next

                For j As Integer = sb1_a To sb2_b

                    Dt.Rows(j)("毛利率ABC") = "B"
                Next

                For j As Integer = sc1_a To sc2_b

                    Dt.Rows(j)("毛利率ABC") = "C"
                Next

                '明确综合ABC排序
                For Each DrRow As DataRow In Dt.Rows
                    ' Combines the three letters in a fixed order (quantity, amount, margin), for
                    ' example "A-B-C".
                    DrRow("综合ABC") = DrRow("销售数量占比ABC") & "-" & DrRow("销售金额占比ABC") & "-" & DrRow("毛利率ABC")
                Next


                ' The helper properties must be set before the sum row is added and before the
                ' table is loaded into the grid.
                CLass_Dgv.T_Dt = Dt
                CLass_Dgv.T_Dgv = DGV
                CLass_Dgv.T_Sumcol_Text = P1
                CLass_Dgv.T_Sumcol_hjcols = ZH_value
                CLass_Dgv.T_Add_NO = True    '是否添加序号
                CLass_Dgv.T_RowHeadersVisible = True    '是否显示左边的选择图标
                CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
                ' The sum row is added to Dt before it is copied into the grid.
                CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
                CLass_Dgv.OC_Dt_To_Dgv() '将数据从Dt装入Dgv
                ' 毛利率val only serves the margin sort. It can be hidden only once OC_Dt_To_Dgv has
                ' created the column.
                DGV.Columns("毛利率val").Visible = False
                '权限控制

                Check_Qx()
            Catch ey As Exception
                MsgBox("统计出错！" & vbCrLf & vbCrLf & ey.Message, MsgBoxStyle.Critical)
            Finally
                ' The reader is closed in Finally, so it is released even when validation exits
                ' early or the query fails.
                If Not IsNothing(Dr) Then Dr.Close()
                Me.Cursor = Cursors.Default
                Prompt_Proc_Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills the default date range, the store and salesperson lists, and the product categories
    ''' before the user can query.
    ''' </summary>
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_StoreName(cmbStoreName, True, True, True)
        Fill_Yggh(cmbywy)
        '填充商品类别
        cmblb.fill_data("商品", True)


    End Sub

    ''' <summary>
    ''' Prints the grid as it is currently shown, keyed by the same form.grid name used for layout.
    ''' </summary>
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        Dim Frmprndgv As New frmprndgv(DGV,
                                            Get_Tab_Dgv_Name(), "零售活动统计表", "")
        If Frmprndgv Is Nothing OrElse Frmprndgv.IsDisposed Then Exit Sub
        Frmprndgv.ShowDialog()
        Frmprndgv.Dispose()
    End Sub

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub


    ''' <summary>
    ''' Passes the cost and margin-amount column names to Set_DGV_YgQx with an empty second list. It
    ''' runs after every load and after the column settings dialog.
    ''' </summary>
    Private Sub Check_Qx()

        Dim Qxval_dgv() As String
        Dim qxzw_dgv() As String

        Qxval_dgv = {"销售成本", "毛利金额"}
        qxzw_dgv = {}
        Set_DGV_YgQx(DGV, Qxval_dgv, qxzw_dgv)

    End Sub

    ''' <summary>
    ''' Header clicks go to CLass_Dgv, which holds the last loaded table.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the grid settings menu at the mouse position. Check_Qx is applied again afterwards, so
    ''' changes made in the menu are followed by the same column rules.
    ''' </summary>
    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim Frmdgvmenu As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)
        With Frmdgvmenu
            .Left = MousePosition.X
            .Top = MousePosition.Y
            .ShowDialog()
            .Dispose()
        End With

        Check_Qx()
    End Sub
    ''' <summary>
    ''' Key formed as "form name.grid name", shared by printing and the grid settings menu.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name
    End Function
    ''' <summary>
    ''' Only right-button releases open the grid context handler.
    ''' </summary>
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

End Class
