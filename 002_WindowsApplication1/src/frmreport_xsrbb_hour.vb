' Builds an hourly sales report for one chosen date and shows it in a grid and a chart. For each
' hour from 0 to 23, Find_sp sums the retail and/or wholesale summary tables into one DataTable
' row. It then hands the table to CLass_Dgv to add a total row and bind it to DGV. Check_Qx then
' applies column permissions. disp_chart reads the filled grid, so it must run after Find_sp, and
' it docks the returned chart form inside panchart. Option Compare Text makes the combo-box text
' checks and the Select Case on 退货 case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Public Class frmreport_xsrbb_hour
    ''' <summary>
    ''' Holds the report table and grid after Find_sp configures it, and is reused for header
    ''' clicks.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV                 '读取OLEDBDataReader并且填充数据表和绑定数据表到DataGridView
    Private Dt As New DataTable
    Private Strsql As String

    ''' <summary>
    ''' If the permission check fails, the form closes itself during construction, and the remaining
    ''' setup is skipped.
    ''' </summary>
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        '检查业务权限
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_日销售分时统计表", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub


    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtprq.Value = Today  '一定要放在下面一句话的前面
        Fill_Yggh(cmbgh)
        ' These three texts are compared in Find_sp to decide which source tables are queried.
        cmbywtype.Items.Clear() : cmbywtype.Items.Add("所有业务") : cmbywtype.Items.Add("零售") : cmbywtype.Items.Add("批发")
        cmbywtype.Text = "所有业务"
        Fill_StoreName(cmbStoreName, True, True, True) '加载门店名称至combobox控件
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The key Me.Name & "." & DGV.Name is the same one Get_Tab_Dgv_Name builds. The
        ' constructor result is checked for disposal before it is shown.
        Dim FRM As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "日销售分时统计表", "日期:" & dtprq.Text)
        If FRM Is Nothing OrElse FRM.IsDisposed Then Exit Sub
        FRM.ShowDialog()
        FRM.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        ' Find_sp must fill DGV first, because disp_chart charts the grid's current rows.
        Find_sp()
        disp_chart({"实际销售"})   '显示图表
    End Sub

    ''' <summary>
    ''' Recreated on every query, so rows from the previous run are discarded. The column names are
    ''' the keys used by Find_sp, the sum row and the chart.
    ''' </summary>
    Private Sub Dgv_init()
        Dt = New DataTable
        Dt.Columns.Add("序号", GetType(Integer)) : Dt.Columns.Add("时 间", GetType(String)) : Dt.Columns.Add("销售货款", GetType(Decimal))
        Dt.Columns.Add("销售退货", GetType(Decimal)) : Dt.Columns.Add("实际销售", GetType(Decimal)) : Dt.Columns.Add("销售成本", GetType(Decimal))
        Dt.Columns.Add("销售毛利", GetType(Decimal)) : Dt.Columns.Add("毛利率", GetType(Decimal))
    End Sub

    Public Sub Find_sp()
        ' When this check fails, nothing is queried and the grid keeps its old contents.
        If Not OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub
        DGV.DataSource = Nothing : Dgv_init()
        Dim dr As DataRow
        Dim T_hjCol As String = "时 间"
        Dim hjcol As String() = {"销售货款", "销售退货", "实际销售", "销售成本", "销售毛利", "毛利率"}
        Dim DR_K As OleDbDataReader = Nothing
        Cursor = Cursors.WaitCursor
        Try
            Dim dtime1, dtime2 As DateTime
            ' For example, hour 14 queries from 14:00:00 to 14:59:59 on the chosen date, and gives
            ' 序号 15 and the label "14点".
            For I_hour As Integer = 0 To 23
                dtime1 = CType(dtprq.Value.ToString("yyyy-MM-dd") & " " & I_hour.ToString("00") & ":00:00", DateTime)
                dtime2 = CType(dtprq.Value.ToString("yyyy-MM-dd") & " " & I_hour.ToString("00") & ":59:59", DateTime)
                dr = Dt.NewRow : dr("序号") = I_hour + 1 : dr("时 间") = I_hour.ToString("00") & "点"
                ' Every amount starts at zero so the += accumulations below always add to a
                ' number.
                dr("销售货款") = 0 : dr("销售退货") = 0 : dr("实际销售") = 0 : dr("销售成本") = 0 : dr("销售毛利") = 0 : dr("毛利率") = 0
                ' "所有业务" runs both this block and the wholesale block, so retail and wholesale
                ' amounts add into the same hourly row.
                If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "零售" Then
                    Strsql = "select 退货,sum(合计金额) as 合计金额,sum(合计成本金额) as 合计成本金额,sum(合计毛利金额) as 合计毛利金额 from 零售总表 "
                    Strsql = Strsql & " where 日期  between ###" & dtime1.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & dtime2.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                    ' Single quotes are doubled so a name containing a quote stays inside the SQL
                    ' string literal.
                    If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then Strsql = Strsql & " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                    If cmbgh.Text <> "" Then Strsql = Strsql & " and 工号='" & Replace(cmbgh.Text, "'", "''") & "'"
                    Strsql = Strsql & " group by 退货"
                    ' The reader from the previous query is closed before the variable is reused.
                    If Not IsNothing(DR_K) Then DR_K.Close()
                    CNmain.RunSql(Strsql, DR_K)
                    Do While DR_K.Read
                        ' Grouping by 退货 yields one row per flag value. Only "销售" and "退货" feed
                        ' the amount columns, but cost and profit are added for every group.
                        Select Case DR_K("退货")
                            Case "销售"
                                dr("销售货款") += OC_DbFiledVal_Ret_DecimalVal(DR_K("合计金额"))
                            Case "退货"
                                dr("销售退货") += OC_DbFiledVal_Ret_DecimalVal(DR_K("合计金额"))
                        End Select
                        dr("销售成本") += OC_DbFiledVal_Ret_DecimalVal(DR_K("合计成本金额"))
                        dr("销售毛利") += OC_DbFiledVal_Ret_DecimalVal(DR_K("合计毛利金额"))
                    Loop
                End If
                If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "批发" Then
                    Strsql = "select 退货,sum(合计实洋) as 合计金额,sum(合计成本金额) as 合计成本金额,sum(合计毛利金额) as 合计毛利金额 from 批发总表 "
                    Strsql = Strsql & " where 日期  between ###" & dtime1.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & dtime2.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                    ' Only wholesale documents whose 作废 value equals the YXDJ status are counted.
                    Strsql = Strsql & " and 作废='" & Mdl_全局变量.YwDj_Zt.YXDJ & "'"
                    If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then Strsql = Strsql & " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                    If cmbgh.Text <> "" Then Strsql = Strsql & " and 工号='" & Replace(cmbgh.Text, "'", "''") & "'"
                    Strsql = Strsql & " group by 退货"
                    If Not IsNothing(DR_K) Then DR_K.Close()
                    CNmain.RunSql(Strsql, DR_K)
                    Do While DR_K.Read
                        Select Case DR_K("退货")
                            Case "销售"
                                dr("销售货款") += OC_DbFiledVal_Ret_DecimalVal(DR_K("合计金额"))
                            Case "退货"
                                dr("销售退货") += OC_DbFiledVal_Ret_DecimalVal(DR_K("合计金额"))
                        End Select
                        dr("销售成本") += OC_DbFiledVal_Ret_DecimalVal(DR_K("合计成本金额"))
                        dr("销售毛利") += OC_DbFiledVal_Ret_DecimalVal(DR_K("合计毛利金额"))
                    Loop
                End If

                ' The returns figure is negated and then subtracted. If the query gives sales 500
                ' and returns -80, returns become 80 and 实际销售 becomes 420.
                dr("销售退货") *= -1
                dr("实际销售") = dr("销售货款") - dr("销售退货")
                ' The margin rate comes from Cmp_Mll using this hour's net sales and profit.
                dr("毛利率") = Cmp_Mll(dr("实际销售"), dr("销售毛利"))
                Dt.Rows.Add(dr)
            Next

            ' CLass_Dgv gets the table, the label column and the columns to total. The sum row is
            ' appended before the grid is bound.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Sumcol_Text = T_hjCol
            CLass_Dgv.T_Sumcol_hjcols = hjcol
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "") '加入汇总行
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()
            CLass_Dgv.OC_Set_DGV_Colwidth()
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The last row is the total row. Its 毛利率 was summed like the other hjcol columns, so
            ' it is recomputed from the totalled net sales and profit.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("实际销售").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)

            ' Permissions are applied after binding, because they act on the grid's columns.
            Check_Qx()
        Catch ex As Exception
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed whether the loop finished or threw.
            If Not IsNothing(DR_K) Then DR_K.Close()
            Cursor = Cursors.Default : Call Prompt_Proc_Close()
        End Try
    End Sub

    ''' <summary>
    ''' The columns in ZZ are passed as permission-controlled columns, and FM is left empty.
    ''' </summary>
    Private Sub Check_Qx()
        '设置列的业务权限
        Dim ZZ() As String = {"销售成本", "销售毛利", "毛利率"}
        Dim FM() As String = {}
        MyProg.Mdl_公共子程序.Set_DGV_YgQx(DGV, ZZ, FM)
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        frm.Left = Control.MousePosition.X
        frm.Top = Control.MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
        ' Runs again after the menu dialog, so the permission rule is applied to the grid as the
        ' menu left it.
        Check_Qx()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the same form-and-grid key used when opening the print form.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        Return (Me.Name & "." & DGV.Name)
    End Function

    Private Sub btnchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchart.Click
        ' Charts all five amount columns, whereas the search button charts only 实际销售.
        disp_chart({"销售货款", "销售退货", "实际销售", "销售成本", "销售毛利"})   '显示图表
    End Sub
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = MouseButtons.Right Then Call proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
    End Sub

    Private Sub disp_chart(select_colname__Array As String())    '显示图表
        ' The row count passed is one less than the grid's, because the last row is the total row
        ' added in Find_sp.
        Dim FRM As frmchart = MyProg.Mdl_公共子程序.Chart_Disp(DGV, LBmain.Text, "时 间", select_colname__Array, DGV.Rows.Count - 1, True)
        If IsNothing(FRM) Then Exit Sub
        FRM.Panmain.Visible = False
        Add_Frm_To_Set(panchart, FRM)
    End Sub
    ''' <summary>
    ''' Turns the chart form into a child control of the panel, replacing whatever the panel held
    ''' before.
    ''' </summary>
    Private Sub Add_Frm_To_Set(ByRef Tb As Panel, ByRef f As Form) '加入到容器
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False '不显示关闭、最大化、最小化按钮
        f.FormBorderStyle = FormBorderStyle.None '不显示标题栏
        f.Dock = DockStyle.Fill  '窗体填充Panel
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection.
        f.TopLevel = False '把窗体改为控件
        ' The old controls are copied out first because Clear only detaches them, so each one is
        ' then disposed explicitly.
        Dim olds(Tb.Controls.Count - 1) As Control : Tb.Controls.CopyTo(olds, 0)
        Tb.Controls.Clear()
        For Each old As Control In olds : old.Dispose() : Next
        Tb.Controls.Add(f)
        f.Show()
    End Sub
End Class
