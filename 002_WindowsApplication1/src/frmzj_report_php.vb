' Builds a rental ranking report for a chosen date range, grouped either by renter or by item
' depending on which of two option buttons is checked. Find_sp sends the work to one of two query
' methods. Each one groups the rental records in the range, left-joins member or item details,
' keeps the top nudrec rows by rental count, and passes the reader to CLass_Dgv. CLass_Dgv fills
' Dt, appends a totals row and binds the result to DGV. Get_Tab_Dgv_Name gives each mode its own
' grid layout key for printing and grid settings.
Option Compare Text
Imports System.Data.OleDb
Imports System.Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyDB.Mdl_数据库相关
Imports WindowsApplication1.MyProg.Mdl_全局变量
Imports WindowsApplication1.MyDB.MyDB
Public Class frmzj_report_php
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New StringBuilder
    ''' <summary>
    ''' Replaced on every query and handed to CLass_Dgv, so the helper and the form always point at
    ''' the same current table.
    ''' </summary>
    Dim Dt As New DataTable '这个标签必须在
    Dim Item_Type As String = "商品"

    Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        '设置窗体图标
        SetIcon(Me)
        '检查操作权限
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("租借归还_查看租借记录", True, "") Then Me.Close() : Exit Sub

    End Sub

    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The default range runs from the first to the last day of the current month.
        DTPzjrq1.Value = Get_CurMonth_First_Date()
        DTPzjrq2.Value = Get_CurMonth_End_Date()

    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        ' The CR LF pair puts the start and end dates on separate lines of the printed header; the
        ' layout key follows the current mode.
        Dim frm As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "租借排行", "租借起始时间:" & DTPzjrq1.Text & Chr(13) & Chr(10) & "租借终止时间:" & DTPzjrq2.Text)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Find_sp("sql", "")
    End Sub

    ''' <summary>
    ''' If neither option is checked, no query runs and the grid keeps its old contents.
    ''' </summary>
    Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")

        If Optdispmode_objecttj.Checked Then Find_Object_tj(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_sptj.Checked Then Find_sp_tj(Find_Type, Outform_in_Sqlstr)

    End Sub

    '查找租借排行商品统计
    Private Sub Find_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim SumCol_Text As String = "品名" '开始列合计的列，列序号和列名称都可以。
        Dim SumCol_hjcols() As String = {"租借次数", "收取押金", "收取租金"}  '括号内为希望哪些列出现合计。
        Dim Sum_Manual_Text As String = ""
        Dim zhsc_Split_Off As Boolean = False
        Dim MySQLreader As OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim Sub_SQL As String
            SqlStr = New StringBuilder
            ' Both bounds are inclusive and are written into the SQL as quoted date strings in
            ' OC_format_Date form.
            SqlStr.Append(" where [租借日期] >= '" & DTPzjrq1.Value.ToString(OC_format_Date) & "' and [租借日期] <= '" & DTPzjrq2.Value.ToString(OC_format_Date) & "'")
            ' One row per bkid: the count of non-null renters becomes the rental count, and
            ' deposits and returned rent are summed.
            Sub_SQL = "select bkid,count(租借人) AS 租借次数,SUM(押金) AS 收取押金,SUM(归还租金) AS 收取租金 from  租借记录表  " & SqlStr.ToString & "group by bkid "

            Dim bk_sql As String
            ' The left join keeps rented items that have no bookinfo row; their item columns come
            ' back empty.
            bk_sql = "select zj.bkid,bk.条形码,bk.品名,bk.类别,bk.单位,bk.单价,zj.租借次数,zj.收取押金,zj.收取租金 " &
                "from (" & Sub_SQL & ") zj left join bookinfo bk on zj.bkid=bk.bkid "

            Dim Myset_SQL As String
            ' The row limit comes from nudrec, so a value of 10 keeps the ten highest counts after
            ' ordering.
            Myset_SQL = "select  top " & nudrec.Value.ToString &
                " bkid,条形码,品名,类别,单位,单价,租借次数,收取押金,收取租金 from (" & bk_sql & ") zj  "

            Dim Select_SQL As String

            Select_SQL = Myset_SQL

            ' Descending order puts the most-rented items first, which is what makes TOP select
            ' the leaders.
            Select_SQL = Select_SQL & " order by zj.租借次数 desc"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Select_SQL, MySQLreader)

            '去掉原DataGridView中的数据源
            DGV.DataSource = Nothing
            ' A new table is needed because the two modes return different columns, and reusing
            ' the old one would mix their schemas.
            Dt = New DataTable '置空DataTable标签的子项
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = MySQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = SumCol_Text
            CLass_Dgv.T_Sumcol_hjcols = SumCol_hjcols
            CLass_Dgv.T_Add_NO = True '添加“序号列”标题为“序号”
            CLass_Dgv.T_RowHeadersVisible = True '  False表隐藏
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            ' The order matters: fill from the reader, then add the totals row labelled in
            ' SumCol_Text over SumCol_hjcols, then bind to the grid.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "") '形成合计行
            CLass_Dgv.OC_Dt_To_Dgv()
            '权限检查
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找单据出错！" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.Message, vbCritical)
        Finally
            ' The reader is closed even when the query or the fill throws, so the connection is
            ' freed for the next search.
            If Not IsNothing(MySQLreader) Then MySQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    '查找租借排行租借人统计
    Private Sub Find_Object_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim SumCol_Text As String = "租借人" '开始列合计的列，列序号和列名称都可以。
        Dim SumCol_hjcols() As String = {"租借次数", "收取押金", "收取租金"}  '括号内为希望哪些列出现合计。
        Dim Sum_Manual_Text As String = ""
        Dim zhsc_Split_Off As Boolean = False
        Dim MySQLreader As OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim Sub_SQL As String
            SqlStr = New StringBuilder
            SqlStr.Append(" where [租借日期] >= '" & DTPzjrq1.Value.ToString(OC_format_Date) & "' and [租借日期] <= '" & DTPzjrq2.Value.ToString(OC_format_Date) & "'")
            ' Same as the item query, but grouped by renter card number.
            Sub_SQL = "select 租借人,count(租借人) AS 租借次数,SUM(押金) AS 收取押金,SUM(归还租金) AS 收取租金 from  租借记录表  " & SqlStr.ToString & "group by 租借人 "

            Dim Select_SQL As String


            Select_SQL = "select top " & nudrec.Value.ToString &
                " 租借人,租借次数,收取押金,收取租金,hy.姓名 as 会员姓名,hy.学校,hy.年级,hy.班级 from " &
                " (" & Sub_SQL & ") as zj left join  会员信息 as hy on zj.租借人=hy.会员卡号 "
            Select_SQL = Select_SQL & "order by  zj.租借次数 desc"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Select_SQL, MySQLreader)

            '去掉原DataGridView中的数据源
            DGV.DataSource = Nothing
            Dt = New DataTable '置空DataTable标签的子项
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = MySQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = SumCol_Text
            CLass_Dgv.T_Sumcol_hjcols = SumCol_hjcols
            CLass_Dgv.T_Add_NO = True '添加“序号列”标题为“序号”
            CLass_Dgv.T_RowHeadersVisible = True '  False表隐藏
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "") '形成合计行
            CLass_Dgv.OC_Dt_To_Dgv()
            '权限检查
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找单据出错！" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.Message, vbCritical)
        Finally
            If Not IsNothing(MySQLreader) Then MySQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub Check_Qx()
        ' Applies the employee's column permissions to the grid; the named column is restricted
        ' whenever the result contains it.
        Set_DGV_YgQx(Me.DGV, {"成本金额"}, New String() {})
    End Sub

    '单击表头排序
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is delegated to the helper, which owns the bound table and its totals row.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    '设置DataGridView
    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim DGVmenu As frmDgvMenu = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)
        DGVmenu.Left = Windows.Forms.Control.MousePosition.X '显示鼠标点击位置
        DGVmenu.Top = Windows.Forms.Control.MousePosition.Y '显示鼠标点击位置
        DGVmenu.ShowDialog()
        DGVmenu.Dispose()
    End Sub

    Private Sub Optdispmode_objecttj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_objecttj.CheckedChanged
        ' The Visible test stops queries while the form is still being built. Both option handlers
        ' fire on a switch, but only the newly checked one reruns the search, so each switch runs
        ' a single query.
        If Me.Visible = True And Optdispmode_objecttj.Checked = True Then Find_sp("sql", "") : Exit Sub
    End Sub

    Private Sub Optdispmode_sptj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_sptj.CheckedChanged
        If Me.Visible = True And Optdispmode_sptj.Checked = True Then Find_sp("sql", "") : Exit Sub
    End Sub

    Private Function Get_Tab_Dgv_Name() As String
        ' The key is the form name, grid name and mode joined by dots, so each mode keeps separate
        ' saved settings; it is empty if neither option is checked.
        If Optdispmode_objecttj.Checked = True Then Return Me.Name & "." & DGV.Name & ".对象统计"
        If Optdispmode_sptj.Checked = True Then Return Me.Name & "." & DGV.Name & ".商品统计"
        Return ""
    End Function


End Class
