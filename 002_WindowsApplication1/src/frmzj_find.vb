' Queries rental records and shows them in one grid in one of three modes: every record, totals
' per product, or totals per renter. Find_sp checks the criteria and then dispatches to one query
' method for the selected mode. Each method builds the same WHERE clause from the form's filter
' controls and runs it through CNmain.RunSql. The rows are loaded into the shared Dt, and the
' shared CLass_Dgv then adds a sum row and binds the result to DGV. The product filter panel is
' opened and closed through Find_SP_Window_FLag_SetAndRet, whose setter also redraws the panel, so
' the flag should change only through that property.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal
Public Class frmzj_find
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New StringBuilder
    Dim Dt As New DataTable
    Dim Item_Type As String = "商品"
    Public Select_djbh() As String
    ''' <summary>
    ''' Whether the product filter panel is open. Only the "sql" query path reads it, and only when
    ''' it is True does that path add the panel's condition to the query.
    ''' </summary>
    Dim Find_SP_Window_FLag As Boolean = False
    Dim Work_State_str As String = ""
    ''' <summary>
    ''' 初始化
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        SetIcon(Me)
        ' The viewing permission is checked while the form is being built, and the form closes
        ' itself if the check fails.
        If OC_Check_Ygqx("租借归还_查看租借记录", True, "") = False Then Me.Close()
    End Sub
    Private Sub me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Find_SP_Window_FLag = True Then
            ' Assigns the flag back to itself through the property so that the setter lays out the
            ' panel height and button text to match the flag's current value on first display.
            Find_SP_Window_FLag_SetAndRet = True
        Else
            Find_SP_Window_FLag_SetAndRet = False
        End If
    End Sub
    Private Sub btnfind_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_sp.Click

        ' Each click flips the flag through the property, which opens or closes the product filter
        ' panel.
        If Find_SP_Window_FLag = False Then
            Find_SP_Window_FLag_SetAndRet = True
        Else
            Find_SP_Window_FLag_SetAndRet = False
        End If
    End Sub

    ''' <summary>
    ''' The setter always calls Find_SP_Windows_Disp, even when the value is unchanged, so assigning
    ''' the property is also how the layout is refreshed.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal value As Boolean)
            Find_SP_Window_FLag = value
            Me.Find_SP_Windows_Disp()
        End Set
    End Property
    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps Pan_find tall enough to reach the bottom edge of the filter control each time that
        ' control changes size.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub
    Private Sub Find_SP_Windows_Disp()
        If Find_SP_Window_FLag = False Then
            Me.btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            ' When collapsed, Pan_find shrinks to the height of Pandj, so only the base criteria
            ' stay visible.
            Pan_find.Height = Pandj.Height
        Else
            Me.btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        End If
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both date ranges default to the start and end values that the helper functions return
        ' for the current day, and the return-date range is switched off.
        DTPzjrq1.Value = Get_CurToday_DateAndTime000000()
        DTPzjrq2.Value = Get_CurToday_DateAndTime235959()
        chkghrq.Checked = False
        DTPghrq1.Value = Get_CurToday_DateAndTime000000()
        DTPghrq2.Value = Get_CurToday_DateAndTime235959()
        cmbzjobject.Items.Clear()
        ' Besides the two YwDj_DwType values, "所有" is offered. Choosing it makes every query skip
        ' the 租借对象 condition.
        cmbzjobject.Items.Add(YwDj_DwType.ZJ_hy)
        cmbzjobject.Items.Add(YwDj_DwType.ZJ_sk)
        cmbzjobject.Items.Add("所有")
        cmbzjobject.Text = "所有"
        txtmc.Text = ""
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        ' The print form receives the grid, the layout name for the current mode, a title, and the
        ' rental date range as subtitle text.
        Dim frmprndgv_obj As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "租借记录", "租借起始时间:" + DTPzjrq1.Text + vbCrLf + "租借终止时间:" + DTPzjrq2.Text)
        ' Guards against the print form having closed itself while it was being constructed.
        If frmprndgv_obj Is Nothing OrElse frmprndgv_obj.IsDisposed Then
            Exit Sub
        End If
        frmprndgv_obj.ShowDialog()
        frmprndgv_obj.Dispose()

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        ' "sql" means the product condition comes from the filter panel, if it is open.
        Find_sp("sql")
    End Sub
    ''' <summary>
    ''' Find_Type is compared in lower case. "sql" takes the product condition from the panel, and
    ''' "outform_in_sqlstr" uses Outform_in_Sqlstr supplied by the caller. Any other value adds no
    ''' product condition.
    ''' </summary>
    Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        '开始查询
        If Me.Check_Start_Find_Condition = False Then
            Exit Sub
        End If
        ' Renter totals hide the product filter and its button, because that query never joins
        ' bookinfo. The other two modes show the button again, and the filter if its panel is open.
        If Optdispmode_objecttj.Checked = True Then
            UC_find_windows_sp1.Visible = False
            btnfind_sp.Visible = False
            Find_Object_tj(Find_Type, Outform_in_Sqlstr)
        End If
        ' The three checks are independent Ifs. If no mode is checked, nothing is queried.
        If Optdispmode_mx.Checked = True Then
            UC_find_windows_sp1.Visible = Find_SP_Window_FLag
            btnfind_sp.Visible = True
            Find_sp_mx(Find_Type, Outform_in_Sqlstr)
        End If
        If Optdispmode_sptj.Checked = True Then
            UC_find_windows_sp1.Visible = Find_SP_Window_FLag
            btnfind_sp.Visible = True
            Find_sp_tj(Find_Type, Outform_in_Sqlstr)
        End If
    End Sub
    ''' <summary>
    ''' At least one of the two status boxes must be checked. With both checked, the queries apply
    ''' no status condition.
    ''' </summary>
    Private Function Check_Start_Find_Condition() As Boolean
        '传入：       返回：true 可以开始查询，false 不能开始查询
        '开始查询之前，检查查询条件的合理性
        '检查业务状态
        If chkzt_ygh.Checked = False And chkzt_wgh.Checked = False Then
            MessageBox.Show("至少需要选择一个业务状态！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End If

        Return True

    End Function
    Private Sub Find_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")


        ' The names passed as sum columns must match the aliases in the SELECT below (押金 as 收取押金,
        ' 归还租金 as 收取租金), or the sum row cannot find them.
        Dim ZJZQ() As String = {"收取押金", "收取租金"}
        Dim HJColSumtext As String = "品名"
        Dim HJcols() As String = ZJZQ
        Dim Zyqzgs As String = ""
        Dim FindFlag As Boolean = False
        Dim dr As DataRow
        Dim SQL_Reader As OleDbDataReader = Nothing
        Dim rowi As Integer
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The left join keeps records whose bkid has no bookinfo row, and their product
            ' columns come back null.
            Dim MainSqlstr As String = "select [mx].租借日期,mx.租借对象,mx.租借人,[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[单位],[bookinfo].[单价],mx.备注,mx.租借门店,mx.租借仓库,mx.归还日期,mx.归还仓库,mx.归还门店,押金 as 收取押金,mx.归还租金 as 收取租金  ,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商,mx.租金,mx.租期,mx.超期租金,mx.租借ID from 租借记录表 mx left join bookinfo on mx.bkid=bookinfo.bkid"
            SqlStr = New StringBuilder
            ' Dates are compared as strings formatted with OC_format_Date, so the stored 租借日期 text
            ' must sort in the same order as that format.
            SqlStr.Append(MainSqlstr + " where [租借日期] >= '" + DTPzjrq1.Value.ToString(OC_format_Date) + "' and [租借日期] <= '" + DTPzjrq2.Value.ToString(OC_format_Date) + "'")
            If cmbzjobject.Text <> "所有" Then
                SqlStr.Append(" and  [租借对象] = '" + cmbzjobject.Text + "'")

            End If
            If txtmc.Text <> "" Then
                ' Single quotes are doubled so that a quote typed in the name cannot end the SQL
                ' literal. The like pattern matches the text anywhere in 租借人.
                SqlStr.Append(" and [租借人] like '%" + (txtmc.Text.Replace("'", "''")) + "%'")
            End If
            '状态
            If chkzt_wgh.Checked = True And chkzt_ygh.Checked = True Then
                '不筛选
            ElseIf chkzt_wgh.Checked = True Then
                ' Unreturned means 归还日期 is an empty string, and returned means it is non-empty. A
                ' null 归还日期 satisfies neither comparison.
                SqlStr.Append(" and  [归还日期]=''")
            ElseIf chkzt_ygh.Checked = True Then
                SqlStr.Append(" and  [归还日期]<>''")
            End If
            '归还日期
            If Me.chkghrq.Checked = True Then
                ' This range is added on top of the status condition, so with only "unreturned"
                ' checked it rules out every row.
                SqlStr.Append(" and [归还日期] >= '" + DTPghrq1.Value.ToString(OC_format_Date) + "' and [归还日期] <= '" + DTPghrq2.Value.ToString(OC_format_Date) + "'")
            End If
            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag = True Then
                        '商品筛选窗口 可见
                        Zyqzgs = UC_find_windows_sp1.Get_SQLstr(OC_Curr_StoreName, "")
                    End If
                Case "outform_in_sqlstr"
                    Zyqzgs = Outform_in_Sqlstr
            End Select
            If Zyqzgs <> "" Then
                ' The product condition is wrapped in parentheses so that any OR inside it cannot
                ' escape the ANDs before it.
                SqlStr.Append(" and (" + Zyqzgs + ")")
            End If
            ' The filtered query becomes subquery zj, left-joined to 会员信息 on card number. Renters
            ' without a member row still appear, with empty member columns.
            Dim Tablename1 As String = "select zj.*,hy.姓名 as 会员姓名,hy.学校,hy.年级,hy.班级  from (" + SqlStr.ToString + " ) as zj left join 会员信息 as hy on zj.租借人=hy.会员卡号"
            Tablename1 = Tablename1 + " order by [zj].[租借日期]  "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Tablename1.ToString(), SQL_Reader)
            ' Dt is loaded directly here, not through OC_SQLreader_fill_DT, so that the computed
            ' 租借时间 column can be added before the sum row and binding.
            Dt = New DataTable
            Dt.Load(SQL_Reader)
            '添加租借时间列
            Dt.Columns.Add("租借时间", System.Type.GetType("System.String"))
            For Each dr In Dt.Rows
                dr("租借时间") = get_zj_sj(dr)
            Next
            Me.DGV.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = HJColSumtext
            CLass_Dgv.T_Sumcol_hjcols = HJcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Get_Tab_Dgv_Name
            ' The sum row is appended to Dt before binding, so it becomes the last grid row.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' Rows with a non-empty 归还日期 are drawn in the returned-record colour, and any other
            ' row keeps the default colour.
            For rowi = 0 To DGV.Rows.Count - 1
                If DGV.Rows(rowi).Cells("归还日期").Value.ToString <> "" Then
                    DGV.Rows(rowi).DefaultCellStyle.ForeColor = Con_Color_THdj_Forecolor
                End If
            Next
            '检查权限
            Me.Check_Qx()
        Catch ex As Exception
            MsgBox("查找零售单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed in Finally, after success or error, and the cursor and progress
            ' prompt are reset at the same point.
            If IsNothing(SQL_Reader) = False Then
                SQL_Reader.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds hh:mm:ss from characters 9–14 of 租借ID taken in pairs. For example, "ABCDEFGH123456"
    ''' gives "12:34:56". An ID shorter than 14 characters, or a null ID (which ToString turns into
    ''' ""), makes Substring throw, and the result is "".
    ''' </summary>
    Private Function get_zj_sj(ByVal dr As DataRow) As String
        Dim zjsj As String

        Try
            zjsj = dr("租借id").ToString.Substring(8, 2) + ":" + dr("租借id").ToString.Substring(10, 2) + ":" + dr("租借id").ToString.Substring(12, 2)
        Catch ex As Exception
            zjsj = ""
        End Try
        Return zjsj
    End Function
    ''' <summary>
    ''' Per-product totals. The inner query groups 租借记录表 by bkid, counting records with a non-null
    ''' 租借人 and summing deposit and rent. The outer query joins bookinfo for the product columns.
    ''' </summary>
    Private Sub Find_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim ZJZQ() As String = {"租借次数", "收取押金", "收取租金"}
        Dim HJColSumtext As String = "品名"
        Dim HJcols() As String = ZJZQ
        Dim Zyqzgs As String = ""
        Dim FindFlag As Boolean = False
        Dim SQL_Reader As OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            SqlStr = New StringBuilder
            ' The clause starts with " where" because it is appended directly after the table name
            ' in Tablename1.
            SqlStr.Append(" where [租借日期] >= '" + DTPzjrq1.Value.ToString(OC_format_Date) + "' and [租借日期] <= '" + DTPzjrq2.Value.ToString(OC_format_Date) + "'")
            If cmbzjobject.Text <> "所有" Then
                SqlStr.Append(" and  [租借对象] = '" + cmbzjobject.Text + "'")

            End If
            If txtmc.Text <> "" Then
                SqlStr.Append(" and [租借人] like '%" + (txtmc.Text.Replace("'", "''")) + "%'")
            End If
            '状态
            If chkzt_wgh.Checked = True And chkzt_ygh.Checked = True Then
                '不筛选
            ElseIf chkzt_wgh.Checked = True Then
                SqlStr.Append(" and  [归还日期]=''")
            ElseIf chkzt_ygh.Checked = True Then
                SqlStr.Append(" and  [归还日期]<>''")
            End If
            '归还日期
            If Me.chkghrq.Checked = True Then
                SqlStr.Append(" and [归还日期] >= '" + DTPghrq1.Value.ToString(OC_format_Date) + "' and [归还日期] <= '" + DTPghrq2.Value.ToString(OC_format_Date) + "'")
            End If

            ' The deposit and rent sums use the same aliases as the detail query, so HJcols can
            ' name them, plus 租借次数.
            Dim Tablename1 As String = "select bkid,count(租借人) AS 租借次数,SUM(押金) AS 收取押金,SUM(归还租金) AS 收取租金 from  租借记录表  " + SqlStr.ToString + "group by bkid "
            Dim MainSqlstr As String = "select zj.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.单位,bookinfo.单价,zj.租借次数,zj.收取押金,zj.收取租金 from (" + Tablename1 + ") zj left join bookinfo  on zj.bkid=bookinfo.bkid "
            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag = True Then
                        '商品筛选窗口 可见
                        Zyqzgs = UC_find_windows_sp1.Get_SQLstr(OC_Curr_StoreName, "")
                    End If
                Case "outform_in_sqlstr"
                    Zyqzgs = Outform_in_Sqlstr
            End Select
            If Zyqzgs <> "" Then
                ' The product condition goes in the outer WHERE because bookinfo columns exist
                ' only after the join. It removes whole product groups and leaves the totals of
                ' the remaining ones unchanged.
                MainSqlstr = MainSqlstr + " where (" + Zyqzgs + ")"
            End If
            MainSqlstr = MainSqlstr + "  order by bookinfo.品名"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(MainSqlstr.ToString(), SQL_Reader)
            Me.DGV.DataSource = Nothing
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            ' Here CLass_Dgv reads the reader itself. It must be filled before OC_DT_Add_SumRow so
            ' that the sum covers the loaded rows.
            CLass_Dgv.T_SQLreader = SQL_Reader
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = HJColSumtext
            CLass_Dgv.T_Sumcol_hjcols = HJcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Get_Tab_Dgv_Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            '检查权限
            Me.Check_Qx()
        Catch ex As Exception
            MsgBox("查找单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(SQL_Reader) = False Then
                SQL_Reader.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Per-renter totals group by 租借人 and never join bookinfo, so no product condition is added in
    ''' this mode.
    ''' </summary>
    Private Sub Find_Object_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")

        Dim ZJZQ() As String = {"租借次数", "收取押金", "收取租金"}
        Dim HJColSumtext As String = "租借人"
        Dim HJcols() As String = ZJZQ
        Dim Zyqzgs As String = ""
        Dim FindFlag As Boolean = False
        Dim SQL_Reader As OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            SqlStr = New StringBuilder
            SqlStr.Append(" where [租借日期] >= '" + DTPzjrq1.Value.ToString(OC_format_Date) + "' and [租借日期] <= '" + DTPzjrq2.Value.ToString(OC_format_Date) + "'")
            If cmbzjobject.Text <> "所有" Then
                SqlStr.Append(" and  [租借对象] = '" + cmbzjobject.Text + "'")

            End If
            If txtmc.Text <> "" Then
                SqlStr.Append(" and [租借人] like '%" + (txtmc.Text.Replace("'", "''")) + "%'")
            End If
            '状态
            If chkzt_wgh.Checked = True And chkzt_ygh.Checked = True Then
                '不筛选
            ElseIf chkzt_wgh.Checked = True Then
                SqlStr.Append(" and  [归还日期]=''")
            ElseIf chkzt_ygh.Checked = True Then
                SqlStr.Append(" and  [归还日期]<>''")
            End If
            '归还日期
            If Me.chkghrq.Checked = True Then
                SqlStr.Append(" and [归还日期] >= '" + DTPghrq1.Value.ToString(OC_format_Date) + "' and [归还日期] <= '" + DTPghrq2.Value.ToString(OC_format_Date) + "'")
            End If
            Dim Tablename1 As String = "select 租借人,count(租借人) AS 租借次数,SUM(押金) AS 收取押金,SUM(归还租金) AS 收取租金 from  租借记录表  " + SqlStr.ToString + "group by 租借人 order by 租借人"
            '关联会员信息
            Tablename1 = "select zj.租借人,hy.姓名 as 会员姓名,hy.学校,hy.年级,hy.班级,zj.租借次数,zj.收取押金,zj.收取租金 from (" + Tablename1 + ") as zj left join 会员信息 as hy on zj.租借人=hy.会员卡号"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Tablename1.ToString(), SQL_Reader)
            Me.DGV.DataSource = Nothing
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQL_Reader
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = HJColSumtext
            CLass_Dgv.T_Sumcol_hjcols = HJcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Get_Tab_Dgv_Name
            ' Same order as the product totals: fill from the reader, then add the sum row, then
            ' bind.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            '检查权限
            Me.Check_Qx()
        Catch ex As Exception
            MsgBox("查找单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(SQL_Reader) = False Then
                SQL_Reader.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        ' Set_DGV_YgQx receives 成本金额 in its first column list and an empty second list. It runs
        ' after each query because the grid columns are rebuilt every time.
        Dim uncolname() As String = {"成本金额"}
        Dim Notshowcols() As String = {}

        Set_DGV_YgQx(Me.DGV, uncolname, Notshowcols)

    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick

        ' Sorting is delegated to CLass_Dgv, which holds the table bound by the last query.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frmDgvMenu_obj As frmDgvMenu
        ' The settings menu is keyed by the current mode's layout name and opens at the mouse
        ' position.
        frmDgvMenu_obj = New frmDgvMenu(Me, Me.DGV, Me.Get_Tab_Dgv_Name, Nothing, Nothing)

        With frmDgvMenu_obj
            .Left = Control.MousePosition.X
            .Top = MousePosition.Y
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub Optdispmode_objecttj_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdispmode_objecttj.CheckedChanged
        ' CheckedChanged fires both for the button being cleared and for the one being set, so the
        ' Checked test runs one query per switch. The Visible test stops queries while the form is
        ' still loading.
        If Me.Visible = True And Optdispmode_objecttj.Checked = True Then
            Find_sp("sql")
        End If
    End Sub
    Private Sub Optdispmode_mx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible = True And Optdispmode_mx.Checked = True Then
            Find_sp("sql")
        End If
    End Sub
    Private Sub Optdispmode_sptj_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdispmode_sptj.CheckedChanged
        If Me.Visible = True And Optdispmode_sptj.Checked = True Then
            Find_sp("sql")
        End If
    End Sub
    ''' <summary>
    ''' Each mode gets its own name, so grid layout, settings and printing are stored separately per
    ''' mode. The name is empty only when no mode is checked.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String

        '前面加上父窗体名称
        '20110211 修改
        If Optdispmode_objecttj.Checked = True Then
            Return Me.Name + "." + DGV.Name + ".对象统计"
        ElseIf Optdispmode_mx.Checked = True Then
            Return Me.Name + "." + DGV.Name + ".明细"
        ElseIf Optdispmode_sptj.Checked = True Then
            Return Me.Name + "." + DGV.Name + ".商品统计"
        Else
            Return ""

        End If
    End Function

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only a right-button release opens the shared grid context menu.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
