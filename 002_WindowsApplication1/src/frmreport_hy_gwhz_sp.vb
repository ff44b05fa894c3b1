' Builds a member-purchase summary report with one row per item for a chosen date range. The query
' button reads the date pickers, the store and business-type combos and two filter controls. It
' builds a grouped SQL query over the sales detail and header tables, joins item information onto
' the result and loads it into a DataTable. The table goes to the shared grid helper, which adds a
' totals row and displays it. A Boolean flag, changed through its property, decides whether the
' item filter panel is shown and whether its conditions enter the query. The look button opens a
' detail form, copies every current criterion into it and runs its query at once.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class frmreport_hy_gwhz_sp
    ''' <summary>
    ''' Shared grid helper that Find_sp sets up again on each run; header clicks are passed to it,
    ''' so sorting acts on the last table it was given.
    ''' </summary>
    Dim CLass_Dgv As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As DataTable = New DataTable
    ''' <summary>
    ''' Starts False, so the item filter panel is hidden and its conditions are left out of the
    ''' query; it is changed through Find_SP_Window_FLag_SetAndRet so the panel layout follows.
    ''' </summary>
    Private Find_SP_Window_FLag As Boolean = False

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If OC_Check_Ygqx("报表_会员购物汇总\明细", True, "") = False Then Me.Close() : Exit Sub
        ' "所有" matches no Case in Find_sp, so choosing it adds no condition on the document
        ' remark.
        cmbywlx.Items.Clear()
        cmbywlx.Items.Add("所有")
        cmbywlx.Items.Add("零售业务")
        cmbywlx.Items.Add("积分赠送")
        cmbywlx.Text = "所有"
    End Sub


    Private Sub me_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Assigning the flag its own value only runs the setter, so the panel is laid out once the
        ' form is visible.
        Me.Find_SP_Window_FLag_SetAndRet = Me.Find_SP_Window_FLag
    End Sub

    Private Sub btnfind_sp_Click(sender As Object, e As System.EventArgs) Handles btnfind_sp.Click
        Me.Find_SP_Window_FLag_SetAndRet = Not Me.Find_SP_Window_FLag
    End Sub

    ''' <summary>
    ''' The setter stores the value and redraws the panel; btnlook uses it to pass this form's state
    ''' to the detail form.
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


    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the filter panel tall enough to hold the item filter control as that control
        ' resizes.
        Me.Pan_find.Height = Me.UC_find_windows_sp1.Height + Me.UC_find_windows_sp1.Top
    End Sub

    Private Sub Find_SP_Windows_Disp()
        If Me.Find_SP_Window_FLag = False Then
            Me.btnfind_sp.Text = "增加商品筛选条件▼"
            Me.UC_find_windows_sp1.Visible = False
            ' When collapsed, the panel ends at the bottom of Pandj, which hides the item control
            ' area.
            Me.Pan_find.Height = Me.Pandj.Height + Me.Pandj.Top
        Else
            Me.btnfind_sp.Text = "隐藏商品筛选条件▲"
            Me.UC_find_windows_sp1.Visible = True
            Me.Pan_find.Height = Me.UC_find_windows_sp1.Top + Me.UC_find_windows_sp1.Height
        End If

    End Sub

    Private Sub frmreport_sysrec_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Sets the default report dates and fills the member filter, item filter and store list
        ' before any query can run.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        Fill_Uc_Find_windows_hy(UC_find_windows_hy1)
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        Fill_StoreName(Me.cmbStoreName, True, True, True)
    End Sub

    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        ' The grid layout key is the form name plus the grid name, the same key later given to
        ' CLass_Dgv.T_table_Name.
        Dim frm As frmprndgv = New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "会员购物汇总表_商品统计", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Me.Find_sp()
    End Sub
    ''' <summary>
    ''' Public so btnlook can run it on another form instance after copying the criteria into it.
    ''' </summary>
    Sub Find_sp()
        Dim totalstr() As String
        ' sumstr names the column that carries the totals label; totalstr lists the columns summed
        ' into the totals row.
        Dim sumstr As String = "品名"
        Dim nocol As String = ""
        Dim reader As OleDb.OleDbDataReader = Nothing


        totalstr = New String() {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利"}

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim sql1 As String = ""
            ' Member conditions become a subquery of card numbers; with no member condition, the
            ' query instead requires a non-empty card number.
            If Me.UC_find_windows_hy1.Get_SQLstr <> "" Then
                sql1 = "select 会员卡号 from 会员信息 where " & Me.UC_find_windows_hy1.Get_SQLstr
            End If
            ' The inner query groups by bkid, so each item appears once with its quantities and
            ' amounts summed over the date range.
            Dim sqlstr1 As String = "select mx.bkid,sum(数量) as 销售数量,sum(码洋) as 销售码洋,sum(金额) as 销售实洋,sum(成本金额) as 销售成本 ,sum(毛利金额) as 销售毛利 "
            sqlstr1 = sqlstr1 & " from 零售明细表 mx left join  零售总表 zb on mx.单据编号=zb.单据编号 " & _
                                 " where zb.[日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & _
                                 "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' An empty store or "所有门店" means all stores; quotes are doubled so a store name that
            ' contains an apostrophe stays valid SQL.
            If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                sqlstr1 = sqlstr1 & " and zb.门店名称 ='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If
            ' "零售业务" drops documents whose remark is "积分赠送", "积分赠送" keeps only those documents,
            ' and any other text adds no condition.
            Select Case Me.cmbywlx.Text
                Case "零售业务"
                    sqlstr1 = sqlstr1 & " and zb.单据备注 <>'积分赠送'"
                Case "积分赠送"
                    sqlstr1 = sqlstr1 & " and zb.单据备注 ='积分赠送'"
            End Select
            If sql1 <> "" Then
                sqlstr1 = sqlstr1 & " and zb.会员卡号 in ( " & sql1 & " )"
            Else
                sqlstr1 = sqlstr1 & " and zb.会员卡号<>''"
            End If
            sqlstr1 = sqlstr1 & " group by mx.bkid"

            Dim sqlstr As String = "select mx.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.单位,bookinfo.类别,mx.销售数量,mx.销售码洋,mx.销售实洋,mx.销售成本,mx.销售毛利 ,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 " & _
            " from ( " & sqlstr1 & " ) mx  left join  bookinfo  on mx.bkid=bookinfo.bkid"
            ' Item conditions apply only while the item panel is shown; conditions set in the
            ' hidden panel are ignored.
            If Find_SP_Window_FLag = True Then
                If Me.UC_find_windows_sp1.Get_SQLstr(Me.cmbStoreName.Text, "") <> "" Then
                    sqlstr = sqlstr & " where " & Me.UC_find_windows_sp1.Get_SQLstr(Me.cmbStoreName.Text, "")
                End If

            End If
            ' Results are sorted by product name, so the 序号 numbering below follows name order.
            sqlstr = sqlstr & " order by bookinfo.品名"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(sqlstr, reader)
            Dt = New DataTable
            Dt.Load(reader)
            ' 序号 is moved to the first column.
            Dt.Columns.Add("序号", GetType(Integer))
            Dt.Columns("序号").SetOrdinal(0)
            Dt.Columns.Add("毛利率", GetType(Decimal))

            ' Numbers rows in load order, so the third row gets 序号 3, and fills 毛利率 from that
            ' row's 销售实洋 and 销售毛利 through Cmp_Mll.
            Dim xh As Integer = 0
            For Each row As DataRow In Dt.Rows
                xh = xh + 1
                row("序号") = xh
                row("毛利率") = Cmp_Mll(OC_DbFiledVal_Ret_DecimalVal(row("销售实洋")), OC_DbFiledVal_Ret_DecimalVal(row("销售毛利")))
            Next

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = sumstr
            CLass_Dgv.T_Sumcol_hjcols = totalstr
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name

            ' Adds the totals row before the table is bound to the grid.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The totals row's 毛利率 is recomputed from the summed 销售实洋 and 销售毛利 in the last grid
            ' row rather than added up from the per-row rates.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(CDec(DGV.Rows(DGV.Rows.Count - 1).Cells("销售实洋").Value), CDec(DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value))
            Check_Qx()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on success or error: closes the reader, restores the cursor and closes the
            ' progress prompt.
            If Not IsNothing(reader) Then reader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sends the profit, rate and cost columns to Set_DGV_YgQx with an empty row filter; it runs
    ''' after each load and after the settings dialog.
    ''' </summary>
    Private Sub Check_Qx()
        Dim Colnamestr1() As String = New String() {"销售毛利", "毛利率", "销售成本"}
        Dim Rowfilter() As String = New String() {}
        Set_DGV_YgQx(Me.DGV, Colnamestr1, Rowfilter)
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm As frmDgvMenu
        frm = New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        ' Applied again because the settings dialog can change the grid's columns.
        Check_Qx()
        frm.Dispose()
    End Sub

    Private Sub btnlook_Click(sender As Object, e As EventArgs) Handles btnlook.Click
        Dim frm As frmreport_hy_gwmx
        frm = New frmreport_hy_gwmx
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.Show()
            ' Criteria are copied after Show, once the new form's Load event has run.
            Copy_UC_find_windows_sp(Me.UC_find_windows_sp1, frm.UC_find_windows_sp1)
            Copy_UC_find_windows_hy(Me.UC_find_windows_hy1, frm.UC_find_windows_hy1)
            ' Goes through the property so the detail form's panel layout follows the copied flag.
            frm.Find_SP_Window_FLag_SetAndRet = Me.Find_SP_Window_FLag_SetAndRet
            frm.DTPrq1.Value = Me.DTPrq1.Value
            frm.DTPrq2.Value = Me.DTPrq2.Value
            frm.cmbStoreName.Text = Me.cmbStoreName.Text
            frm.cmbywlx.Text = Me.cmbywlx.Text
            ' Runs the detail query at once with the copied criteria.
            frm.Find_sp()
        End If
    End Sub


    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Only a right-click is passed to the shared context handler.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
