' Manages three linked lists in grids: stores from [门店信息] in DGV, warehouses from [仓库信息] in DGVCK
' and machines from [默认机器信息] in DGVJQ. Clicking a store reloads the other two grids filtered to
' that store, and lbcur_select_storename records that store for the warehouse and machine add and
' change handlers. Each button opens a small dialog, then calls the matching *_Add, *_Chg or *_Del
' function, which builds SQL for CNmain and returns True so the caller reloads its grid. Renames
' give the row a temporary key, check for duplicates, then carry the new value into a fixed list
' of referencing tables. Option Compare Text makes every VB string comparison here
' case-insensitive, including the tests against "所有门店".
Option Compare Text
Imports WindowsApplication1.MyProg.checkFormDgvSql
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyProg.Mdl_数据库相关
Imports WindowsApplication1.MyProg.Mdl_全局变量
Imports WindowsApplication1.MyProg.Mdl_读系统表
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyProg.Mdl_自定义类型
Imports WindowsApplication1.MyProg.Mdl_相关函数_商品
Imports WindowsApplication1.MyFunction.Mdl_基本函数
Imports WindowsApplication1.MyFunction.Mdl_Function
Imports WindowsApplication1.MyYgxx

Public Class FrmStore_Ck_Jqbh
 
    ''' <summary>
    ''' Shared by all three loaders. Each loader points it at its own grid and table before calling
    ''' OC_Dt_To_Dgv, so settings left by the previous loader are overwritten. T_table_Name is set
    ''' only by Load_jqbh_dgvjq.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Every loader replaces this with a new table, so after any reload it holds only the data of
    ''' the grid loaded last.
    ''' </summary>
    Dim Dt As New DataTable
    Private Sub FrmStore_Ck_Jqbh_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Fills all three grids through Store_ReDisp before the form is shown. Shown then applies the
    ''' button permissions.
    ''' </summary>
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Store_ReDisp()

    End Sub
    ''' <summary>
    ''' Fills DGVCK with the warehouses of one store, or with every warehouse when StoreName is
    ''' "所有门店". The label is set before the query runs, so Check_Allow_Add_Flag sees the new store
    ''' even if the query fails.
    ''' </summary>
    Private Sub Load_ckxx_dgvck(ByVal StoreName As String)
        lbcur_select_storename.Text = StoreName

        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            SysVal_read("仓库")
            Dim SqlStr = New System.Text.StringBuilder()
            ' 名称 is selected twice; the 原名称 copy is hidden below. Example: "所有门店" adds no where
            ' clause, while a store name gives where 门店名称='<name>'. An empty name, passed by
            ' Store_ReDisp when no store is visible, gives 门店名称='' and so normally shows no rows.
            SqlStr.Append("select [名称] as [原名称],[名称] from [仓库信息] " & IIf(StoreName = "所有门店", "", "where 门店名称='" & SqlText(StoreName) & "'") & " order by [顺序] ")
            CNmain.RunSql(SqlStr.ToString, rs)
            TabCk.Text = StoreName & "的仓库"
            Dt = New DataTable
            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGVCK
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = rs
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_Sumcol_Text = ""
            ' The reader must fill Dt before Dt is bound to the grid. The handlers read only the
            ' visible 名称 column.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_To_Dgv()
            DGVCK.Columns("原名称").Visible = False
            DGVCK.ReadOnly = True
            DGVCK.Columns("名称").Width = 250
        Catch ex As Exception
            MsgBox("读取仓库信息出错！" & vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on both success and error, so the reader is closed even when filling the table
            ' throws.
            If Not IsNothing(rs) Then rs.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Fills DGV with every store in 顺序 order, then appends a "所有门店" row.
    ''' </summary>
    Private Sub Load_Store_dgv()
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            SysVal_read("门店名称")
            Dim SqlStr = New System.Text.StringBuilder()
            SqlStr.Append("select [名称] as [原名称],[名称],[编号] from [门店信息]   order by [顺序] ")
            CNmain.RunSql(SqlStr.ToString, rs)

            Dt = New DataTable
            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = rs
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.OC_SQLreader_fill_DT()
            Dim R As DataRow
            ' The row is added after the query rows and before binding, so it is the last row of
            ' Dt. Store_ReDisp selects the last row by index and relies on this. 原名称 is left empty
            ' in this row.
            R = Dt.Rows.Add()
            R("名称") = "所有门店"
            R("编号") = ""
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.Columns("原名称").Visible = False
            DGV.ReadOnly = True
            DGV.Columns("名称").Width = 250
            DGV.Columns("编号").Width = 150
        Catch ex As Exception
            MsgBox("读取门店信息出错！" & vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills DGVJQ with the machines of one store, or of all stores. Unlike the other loaders, it
    ''' loads the reader straight into Dt, and it turns on T_Add_NO. The wait cursor is reset in
    ''' Finally.
    ''' </summary>
    Sub Load_jqbh_dgvjq(ByVal StoreName As String)
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            SysVal_read("机器编号")
            Me.Cursor = Cursors.WaitCursor

            Dim SqlStr = New System.Text.StringBuilder()
            ' The where clause follows the same rule as in Load_ckxx_dgvck. The second copy of
            ' 机器编号, 原机器编号, is hidden once the grid is bound.
            SqlStr.Append("select 机器编号, 零售仓库,批发仓库,进货仓库,租借仓库,机器编号 as 原机器编号 from [默认机器信息] " & IIf(StoreName = "所有门店", "", "where 门店名称='" & SqlText(StoreName) & "'") & " order by 机器编号 ")
            CNmain.RunSql(SqlStr.ToString, rs)


            TabJq.Text = StoreName & "的机器"
            Dt = New DataTable
            ' Dt.Load reads the reader to its end. The reader is still closed in Finally.
            Dt.Load(CType(rs, IDataReader))
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGVJQ
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = ""
            CLass_Dgv.OC_Dt_To_Dgv()
            DGVJQ.ReadOnly = True
            DGVJQ.Columns("原机器编号").Visible = False

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(rs) Then rs.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Clicks on the header row (RowIndex -1) are ignored. A name that is Nothing or empty falls
    ''' back to "所有门店", and then both dependent grids reload for that store.
    ''' </summary>
    Private Sub DGV_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim StoreName As String = ""
        StoreName = DGV.Rows(e.RowIndex).Cells("名称").Value
        If StoreName Is Nothing Then StoreName = "所有门店"
        If StoreName = "" Then StoreName = "所有门店"
        Load_ckxx_dgvck(StoreName)
        Load_jqbh_dgvjq(StoreName)
    End Sub

    ''' <summary>
    ''' Only a dialog with both a name and a number leads to an insert. The new store's 顺序 is
    ''' DGV.Rows.Count + 1, and that count includes the appended "所有门店" row. With three stores shown
    ''' plus that row, the new store gets 顺序 5.
    ''' </summary>
    Private Sub BtnStore_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStore_Add.Click
        Dim My_Mc As String = ""
        Dim my_bh As String = ""
        Dim f As New Frmlb_jq
        If f.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        My_Mc = f.TxtMc.Text
        my_bh = f.TxtBh.Text
        f.Dispose()
        If My_Mc = "" Or my_bh = "" Then


            Exit Sub
        End If
        ' Store_ReDisp rebuilds all three grids only when the insert succeeded.
        If Store_Add(DGV.Rows.Count + 1, My_Mc, my_bh) Then Store_ReDisp()
    End Sub

    ''' <summary>
    ''' Reads the selected row's name and number before the dialog opens, and passes them to
    ''' Store_Chg as the old key. The "所有门店" row cannot be edited.
    ''' </summary>
    Private Sub BtnStore_chg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStore_Chg.Click
        Dim My_Mc As String = ""
        Dim my_bh As String = ""
        Dim curmc As String = ""
        Dim curbh As String = ""
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先在表格中选择！")
            Return
        End If
        curmc = DGV.CurrentRow.Cells("名称").Value
        curbh = DGV.CurrentRow.Cells("编号").Value
        If curmc = "所有门店" Then Exit Sub
        Dim f As New Frmlb_jq
        f.TxtMc.Text = curmc
        f.TxtBh.Text = curbh
        If f.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        My_Mc = f.TxtMc.Text
        my_bh = f.TxtBh.Text
        f.Dispose()

        ' This tests the values read from the grid, not the dialog's values, so it stops only when
        ' the selected row had no name or no number.
        If curmc = "" Or curbh = "" Then
     
            Exit Sub
        End If
        If Store_Chg(curmc, curbh, My_Mc, my_bh) Then
            Store_ReDisp()
        End If
    End Sub

    ''' <summary>
    ''' The selected store is deleted by name through Store_Del. The "所有门店" row is skipped.
    ''' </summary>
    Private Sub BtnStore_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStore_Del.Click
        Dim My_Mc As String = ""
        Dim my_bh As String = ""
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先在表格中选择！")
            Return
        End If
        My_Mc = DGV.CurrentRow.Cells("名称").Value
        my_bh = DGV.CurrentRow.Cells("编号").Value

        If My_Mc = "所有门店" Then Exit Sub
        If Store_Del(My_Mc) Then
            Store_ReDisp()
        End If
    End Sub
    ''' <summary>
    ''' Resets everything to the "所有门店" view and selects the last DGV row, which is the appended
    ''' "所有门店" row. If the user lacks the "所有门店" permission, every store row is kept only when
    ''' OC_Check_Ygqx passes for "&lt;name&gt;[查看]". The "所有门店" row itself is tested as "所有门店[查看]".
    ''' </summary>
    Private Sub Store_ReDisp()
        lbcur_select_storename.Text = "所有门店"
        Load_Store_dgv()
        Load_ckxx_dgvck("所有门店")
        Load_jqbh_dgvjq("所有门店")
        DGV.Rows(DGV.Rows.Count - 1).Selected = True
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("所有门店", False, "") Then
            ' The loop runs from the bottom up, because RemoveAt shifts the rows after the removed
            ' index. A forward loop would skip the row that follows each removal.
            For i = DGV.RowCount - 1 To 0 Step -1
                If Not Mdl_相关函数_员工.OC_Check_Ygqx(DGV.Rows(i).Cells("名称").Value & "[查看]", False, "") Then DGV.Rows.RemoveAt(i)
            Next

            ' The last visible store becomes the selection, and its warehouses and machines are
            ' loaded. Load_ckxx_dgvck also sets the label to that store.
            If DGV.Rows.Count > 0 Then
                DGV.Rows(DGV.Rows.Count - 1).Selected = True
                Load_ckxx_dgvck(DGV.Rows(DGV.Rows.Count - 1).Cells("名称").Value)
                Load_jqbh_dgvjq(DGV.Rows(DGV.Rows.Count - 1).Cells("名称").Value)
            Else
                ' No store is visible, so both grids are queried with an empty store name.
                Load_ckxx_dgvck("")
                Load_jqbh_dgvjq("")

            End If

        End If

    End Sub
    ''' <summary>
    ''' Adds a store and creates its price rows. A duplicate name or number, or a failed duplicate
    ''' check, returns False before any transaction starts.
    ''' </summary>
    Private Function Store_Add(ByVal StoreIndex As Integer, ByVal Mc As String, ByVal Bh As String) As Boolean

        Dim SqlStr As String = ""

        If Store_Check_Have_Samp(Mc, Bh) Then
            Return False
        End If
        CNmain.BeginTransaction()
        Try
            ' Name and number are stored in upper case. StoreIndex becomes the 顺序 column.
            SqlStr = "insert into [门店信息] (顺序,名称,编号) values (" + StoreIndex.ToString + ",'" + SqlText(Mc.ToUpper) + "','" + SqlText(Bh.ToUpper) + "')"
            CNmain.RunSql(SqlStr.ToString)

            ' Inserts one 分店价格表 row for each bkid in bookinfo, using fixed defaults: 零售折扣 1, 有效
            ' false, empty 货架号 and 会员折扣 1. Both inserts share the transaction, so a failure here
            ' also undoes the store row.
            SqlStr = "insert into 分店价格表 select bkid,'" + SqlText(Mc.ToUpper) + "' as 门店名称,1 as 零售折扣,false as 有效,'' as 货架号,1 as 会员折扣 from bookinfo"
            CNmain.RunSql(SqlStr.ToString)
            CNmain.Commit()

            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MessageBox.Show("门店名称增加失败！" & vbCrLf + ex.Message)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Deletion needs the user's confirmation and no warehouse or machine still assigned to the
    ''' store. The store row and all of its 分店价格表 rows are removed together, or both are rolled
    ''' back.
    ''' </summary>
    Private Function Store_Del(ByVal Mc As String) As Boolean
        Dim SqlStr As String = ""

        If MessageBox.Show("您确认要删除此门店信息吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return False
        End If

        If Store_Check_Have_CkORJq(Mc) Then
            MessageBox.Show("门店有所属的仓库或是机器，请先删除仓库与机器信息，再进行删除仓库！")
            Return False
        End If
        CNmain.BeginTransaction()
        Try
            SqlStr = "delete * from [门店信息] where [名称]='" + SqlText(Mc) + "'"
            CNmain.RunSql(SqlStr.ToString)
            SqlStr = "delete * from [分店价格表] where [门店名称]='" + SqlText(Mc) + "'"
            CNmain.RunSql(SqlStr.ToString)
            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MessageBox.Show("门店名称删除失败！" & vbCrLf + ex.Message)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Renames a store or changes its number, then rewrites the store name in the referencing
    ''' tables. These statements run without a transaction, so an error partway through leaves the
    ''' earlier updates in place.
    ''' </summary>
    Private Function Store_Chg(ByVal SouMc As String, ByVal SouBh As String, ByVal NewMc As String, ByVal NewBh As String) As Boolean
        Dim SqlStr As String = ""
        Dim tablename(100) As String
        Dim Xh As Integer = 0
        ' Under Option Compare Text, values that differ only in letter case count as equal, so
        ' this returns True without touching the database.
        If (SouMc = NewMc) And (SouBh = NewBh) Then Return True
        Dim souXmc_tmp, souXbh_tmp As String

        Try
            ' The row first gets a temporary key, so the duplicate check below no longer matches
            ' the store's own row. Example: changing "A店"/"01" to "A店"/"02" would otherwise find
            ' the row itself through 名称='A店' and refuse. The temporary values are the old values
            ' followed by the current time as text.
            souXmc_tmp = SouMc & Now.ToString
            souXbh_tmp = SouBh & Now.ToString
            SqlStr = "update [门店信息] set 名称='" & SqlText(souXmc_tmp) & "' ,编号='" & SqlText(souXbh_tmp) & "' where 名称='" & SqlText(SouMc) & "'"
            CNmain.RunSql(SqlStr)
            ' A duplicate, or a failed check, restores the original name and number and returns
            ' False.
            If Store_Check_Have_Samp(NewMc, NewBh) Then
                SqlStr = "update [门店信息] set 名称='" & SqlText(SouMc) & "' ,编号='" & SqlText(SouBh) & "' where 名称='" & SqlText(souXmc_tmp) & "'"
                CNmain.RunSql(SqlStr)
                Return False
            Else
                SqlStr = "update [门店信息] set 名称='" & SqlText(NewMc) & "' ,编号='" & SqlText(NewBh) & "' where 名称='" & SqlText(souXmc_tmp) & "'"
                CNmain.RunSql(SqlStr)


                ' These are the tables that store the store name in a [门店名称] column; any table
                ' left out keeps the old name after a rename. Entries start at index 1, and the
                ' array holds up to 100; 29 are used here.
                Xh = 0
                Xh = Xh + 1 : tablename(Xh) = "报损待审核单"
                Xh = Xh + 1 : tablename(Xh) = "报损单"
                Xh = Xh + 1 : tablename(Xh) = "报溢待审核单"
                Xh = Xh + 1 : tablename(Xh) = "报溢单"
                Xh = Xh + 1 : tablename(Xh) = "出入金记录"
                Xh = Xh + 1 : tablename(Xh) = "单据操作历史"
                Xh = Xh + 1 : tablename(Xh) = "费用支出"
                Xh = Xh + 1 : tablename(Xh) = "分店价格表"
                Xh = Xh + 1 : tablename(Xh) = "付款单"

                Xh = Xh + 1 : tablename(Xh) = "会员充值记录表"
                Xh = Xh + 1 : tablename(Xh) = "进货待审核单总表"
                Xh = Xh + 1 : tablename(Xh) = "进货总表"
                Xh = Xh + 1 : tablename(Xh) = "库存动态表"
                Xh = Xh + 1 : tablename(Xh) = "聊天记录"
                Xh = Xh + 1 : tablename(Xh) = "零售总表"
                Xh = Xh + 1 : tablename(Xh) = "盘点待审核单"
                Xh = Xh + 1 : tablename(Xh) = "盘点单"
                Xh = Xh + 1 : tablename(Xh) = "批发待审核单总表"
                Xh = Xh + 1 : tablename(Xh) = "批发总表"
                Xh = Xh + 1 : tablename(Xh) = "其它收入"
                Xh = Xh + 1 : tablename(Xh) = "收款单"
                Xh = Xh + 1 : tablename(Xh) = "调拨待审核单"
                Xh = Xh + 1 : tablename(Xh) = "调拨单"
                Xh = Xh + 1 : tablename(Xh) = "系统日志"

                Xh = Xh + 1 : tablename(Xh) = "转仓单"
                Xh = Xh + 1 : tablename(Xh) = "转仓待审核单"
                Xh = Xh + 1 : tablename(Xh) = "默认机器信息"
                Xh = Xh + 1 : tablename(Xh) = "会员积分表"
                Xh = Xh + 1 : tablename(Xh) = "仓库信息"
                ' Starts at 1, because entry 0 is never filled. Each listed table has its [门店名称]
                ' column changed from the old name to the new one.
                For i As Integer = 1 To Xh
                    SqlStr = "update [" & tablename(i) & "] set [门店名称]='" & SqlText(NewMc) & "' where [门店名称]='" & SqlText(SouMc) & "'"
                    CNmain.RunSql(SqlStr.ToString)
                Next

                ' Only a value that is exactly ":old:" is rewritten. For example, ":A店:" becomes
                ' ":B店:", while a value that lists several stores does not match.
                SqlStr = "update [零售活动] set [活动范围]=':" & SqlText(NewMc) & ":' where [活动范围]=':" & SqlText(SouMc) & ":'"
                CNmain.RunSql(SqlStr.ToString)
                SqlStr = "update [新系统设置] set [值]=':" & SqlText(NewMc) & ":' where [参数名]='促销门店' and 值=':" & SqlText(SouMc) & ":'"
                CNmain.RunSql(SqlStr.ToString)

                ' Read_Jqbh_Default_Info is called only when the renamed store is
                ' OC_Curr_StoreName, compared without regard to case.
                If OC_Curr_StoreName = SouMc Then MyProg.Mdl_公共子程序.Read_Jqbh_Default_Info()
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show("门店名称更改失败！" & vbCrLf + ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True and shows a message when any store already has this name or this number. An
    ''' error also returns True, so Store_Add and Store_Chg treat a failed check as a duplicate and
    ''' stop.
    ''' </summary>
    Private Function Store_Check_Have_Samp(ByVal Mc As String, ByVal Bh As String) As Boolean
        Dim SqlStr As String
        SqlStr = "select 名称 from 门店信息 where 名称='" & SqlText(Mc) & "' or 编号='" & SqlText(Bh) & "'"
        Dim rs As OleDb.OleDbDataReader = Nothing

        Try
            CNmain.RunSql(SqlStr, rs)

            If rs.HasRows Then
                MessageBox.Show("门店名称或编号已存在，不可以有重复！")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("检查门店名称是否重复失败！" & vbCrLf + ex.Message)
            Return True
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try

    End Function
    ''' <summary>
    ''' Returns True as soon as a warehouse or a machine names this store. An error also returns
    ''' True, which blocks the deletion in Store_Del.
    ''' </summary>
    Private Function Store_Check_Have_CkORJq(ByVal Mc As String) As Boolean
        Dim SqlStr As String = ""


        Dim rs As OleDb.OleDbDataReader = Nothing

        Try
            If Not IsNothing(rs) Then rs.Close()
            SqlStr = "select 门店名称 from 仓库信息 where 门店名称='" & SqlText(Mc) & "'"
            CNmain.RunSql(SqlStr.ToString, rs)
            If rs.HasRows Then
                Return True
            End If

            ' The first reader must be closed before rs is reused for the second query.
            If Not IsNothing(rs) Then rs.Close()
            SqlStr = "select 门店名称 from 默认机器信息 where 门店名称='" & SqlText(Mc) & "'"
            CNmain.RunSql(SqlStr.ToString, rs)
            If rs.HasRows Then
                Return True
            End If

            Return False
        Catch ex As Exception
            MessageBox.Show("检查门店名称是否有所属的仓库与机器失败！" & vbCrLf + ex.Message)
            Return True
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try

    End Function

    ''' <summary>
    ''' Warehouses and machines must belong to one concrete store, so an empty label or "所有门店" is
    ''' refused. The label is the one set by Load_ckxx_dgvck.
    ''' </summary>
    Private Function Check_Allow_Add_Flag() As Boolean
        If lbcur_select_storename.Text = "" Or lbcur_select_storename.Text = "所有门店" Then
            MessageBox.Show("请先在左边表格中选择一个门店！")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' The new warehouse goes to the store in the label. Its 顺序 is one more than the rows now in
    ''' DGVCK.
    ''' </summary>
    Private Sub BtnCk_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCk_Add.Click
        If Not Check_Allow_Add_Flag() Then Exit Sub
        Dim my_mc As String = ""
        Dim f As New frmlb_mc
        If f.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        my_mc = f.TxtMc.Text
        f.Dispose()

        If my_mc = "" Then

            Exit Sub
        End If
        If CK_Add(DGVCK.Rows.Count + 1, my_mc, lbcur_select_storename.Text) Then
            Load_ckxx_dgvck(lbcur_select_storename.Text)
        End If
    End Sub

    ''' <summary>
    ''' Renames the selected warehouse. The machine grid is reloaded too, because Ck_Chg also
    ''' rewrites the warehouse columns of [默认机器信息].
    ''' </summary>
    Private Sub Btnck_chg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCk_Chg.Click

        Dim my_mc As String = ""
        Dim cur_mc As String = ""
        If DGVCK.CurrentRow Is Nothing Then
            MessageBox.Show("请先在表格中选择！")
            Return
        End If
        cur_mc = DGVCK.CurrentRow.Cells("名称").Value

        Dim f As New frmlb_mc
        f.TxtMc.Text = cur_mc
        If f.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        my_mc = f.TxtMc.Text
        f.Dispose()

        If cur_mc = "" Then

            Exit Sub
        End If

        If Ck_Chg(cur_mc, my_mc) Then
            Load_ckxx_dgvck(lbcur_select_storename.Text)
            Load_jqbh_dgvjq(lbcur_select_storename.Text)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected warehouse through Ck_Del, then reloads the warehouse grid for the
    ''' current store.
    ''' </summary>
    Private Sub Btnck_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCk_Del.Click
        Dim my_mc As String = ""

        If DGVCK.CurrentRow Is Nothing Then
            MessageBox.Show("请先在表格中选择！")
            Return
        End If
        my_mc = DGVCK.CurrentRow.Cells("名称").Value

        If Ck_Del(my_mc) Then
            Load_ckxx_dgvck(lbcur_select_storename.Text)
        End If
    End Sub

    ''' <summary>
    ''' Adds a warehouse under StoreName, then inserts one book仓库 row with 数量 0 for each bkid in
    ''' bookinfo. Both inserts share one transaction. The duplicate check runs first, and a failed
    ''' check also refuses the add.
    ''' </summary>
    Private Function CK_Add(ByVal StoreIndex As Integer, ByVal Mc As String, ByVal StoreName As String) As Boolean
        Dim SqlStr As String = ""

        If StoreName = "" Then
            MessageBox.Show("请先选持门店，再进行增加！")
            Return False
        End If

        If CK_Check_Have_Samp(Mc) Then
            Return False
        End If
        CNmain.BeginTransaction()
        Try
            SqlStr = "insert into [仓库信息] (顺序,名称,门店名称) values (" & StoreIndex.ToString & ",'" & SqlText(Mc.ToUpper) & "','" & SqlText(StoreName.ToUpper) & "')"
            CNmain.RunSql(SqlStr.ToString)

            SqlStr = "insert into book仓库 select bkid,'" & SqlText(Mc.ToUpper) & "' as 仓库,0 as 数量 from bookinfo"
            CNmain.RunSql(SqlStr.ToString)

            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MessageBox.Show("仓库名称增加失败！" & vbCrLf + ex.Message)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Refuses to delete while any book仓库 row for this warehouse has a non-zero 数量. Otherwise the
    ''' warehouse and all of its book仓库 rows are deleted in one transaction.
    ''' </summary>
    Private Function Ck_Del(ByVal Mc As String) As Boolean
        Dim SqlStr As String = ""


        If MessageBox.Show("您确认要删除此仓库信息吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return False
        End If

        If CK_Check_Have_Use_Flag(Mc) Then
            MessageBox.Show("仓库里有库存非0的商品，请先将此仓库内所有商品的库存数置0（可以用盘点的方式修改库存），再进行删除仓库！")
            Return False
        End If

        CNmain.BeginTransaction()
        Try

            SqlStr = "delete * from [仓库信息] where 名称='" & SqlText(Mc) & "'"
            CNmain.RunSql(SqlStr.ToString)
            SqlStr = "delete * from [book仓库] where [仓库]='" & SqlText(Mc) & "'"
            CNmain.RunSql(SqlStr.ToString)

            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MessageBox.Show("仓库删除失败！" & vbCrLf + ex.Message)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Uses the same temporary-key pattern as Store_Chg, without a transaction. If the name is
    ''' free, [仓库] is rewritten in the 19 listed tables, and then each warehouse column of [转仓单] and
    ''' [默认机器信息] is rewritten.
    ''' </summary>
    Private Function Ck_Chg(ByVal SouMc As String, ByVal NewMc As String) As Boolean
        Dim SqlStr As String = ""
        Dim tablename(100) As String
        Dim Xh As Integer = 0

        If SouMc = NewMc Then Return True
        Try
            ' The temporary name keeps CK_Check_Have_Samp from matching this warehouse's own row.
            ' A duplicate or a failed check restores the old name at the next branch.
            Dim souXmc_tmp As String = SouMc & Now.ToString
            SqlStr = "update [仓库信息] set 名称='" & SqlText(souXmc_tmp) & "'  where 名称='" & SqlText(SouMc) & "'"
            CNmain.RunSql(SqlStr)
            If CK_Check_Have_Samp(NewMc) Then
                SqlStr = "update [仓库信息] set 名称='" & SqlText(SouMc) & "' where 名称='" & SqlText(souXmc_tmp) & "'"
                CNmain.RunSql(SqlStr)
                Return False
            Else
                SqlStr = "update [仓库信息] set 名称='" & SqlText(NewMc) & "' where 名称='" & SqlText(souXmc_tmp) & "'"
                CNmain.RunSql(SqlStr)

                Xh = 0
                Xh = Xh + 1 : tablename(Xh) = "book仓库"
                Xh = Xh + 1 : tablename(Xh) = "零售总表"
                Xh = Xh + 1 : tablename(Xh) = "批发总表"
                Xh = Xh + 1 : tablename(Xh) = "批发待审核单总表"
                Xh = Xh + 1 : tablename(Xh) = "进货总表"
                Xh = Xh + 1 : tablename(Xh) = "进货待审核单总表"
                Xh = Xh + 1 : tablename(Xh) = "盘点单"
                Xh = Xh + 1 : tablename(Xh) = "盘点待审核单"
                Xh = Xh + 1 : tablename(Xh) = "盘点过商品清单"
                Xh = Xh + 1 : tablename(Xh) = "报损单"
                Xh = Xh + 1 : tablename(Xh) = "报损待审核单"
                Xh = Xh + 1 : tablename(Xh) = "报溢单"
                Xh = Xh + 1 : tablename(Xh) = "报溢待审核单"
                Xh = Xh + 1 : tablename(Xh) = "调拨单"
                Xh = Xh + 1 : tablename(Xh) = "调拨待审核单"
                Xh = Xh + 1 : tablename(Xh) = "库存动态表"
                Xh = Xh + 1 : tablename(Xh) = "分发门店仓库"
                Xh = Xh + 1 : tablename(Xh) = "库位信息"
                Xh = Xh + 1 : tablename(Xh) = "bookckxx"


                For i As Integer = 1 To Xh
                    SqlStr = "update [" & tablename(i) & "] set [仓库]='" & SqlText(NewMc) & "' where [仓库]='" & SqlText(SouMc) & "'"
                    CNmain.RunSql(SqlStr.ToString)
                Next

                ' The out and in columns are updated separately, because the old name may appear
                ' in either column of a row, or in both.
                SqlStr = "update [转仓单] set [转出仓库]='" & SqlText(NewMc) & "' where [转出仓库]='" & SqlText(SouMc) & "'"
                CNmain.RunSql(SqlStr.ToString)
                SqlStr = "update [转仓单] set [转入仓库]='" & SqlText(NewMc) & "' where [转入仓库]='" & SqlText(SouMc) & "'"
                CNmain.RunSql(SqlStr.ToString)


                ' Each of the four default-warehouse columns is updated on its own, so every slot
                ' that held the old name gets the new one.
                SqlStr = "update [默认机器信息] set [零售仓库]='" & SqlText(NewMc) & "' where [零售仓库]='" & SqlText(SouMc) & "'"
                CNmain.RunSql(SqlStr.ToString)

                SqlStr = "update [默认机器信息] set [批发仓库]='" & SqlText(NewMc) & "' where [批发仓库]='" & SqlText(SouMc) & "'"
                CNmain.RunSql(SqlStr.ToString)

                SqlStr = "update [默认机器信息] set [进货仓库]='" & SqlText(NewMc) & "' where [进货仓库]='" & SqlText(SouMc) & "'"
                CNmain.RunSql(SqlStr.ToString)


                SqlStr = "update [默认机器信息] set [租借仓库]='" & SqlText(NewMc) & "' where [租借仓库]='" & SqlText(SouMc) & "'"
                CNmain.RunSql(SqlStr.ToString)
                ' The reload runs only when one of the four current default warehouses had the old
                ' name.
                If OC_Curr_CK_Default_JH = SouMc Or OC_Curr_CK_Default_PF = SouMc Or OC_Curr_CK_Default_LS = SouMc Or OC_Curr_CK_Default_ZJ = SouMc Then MyProg.Mdl_公共子程序.Read_Jqbh_Default_Info()
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show("仓库名称更改失败！" & vbCrLf + ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the name across all stores, with no store filter, so two stores cannot have
    ''' warehouses with the same name. An error returns True and blocks the add or rename.
    ''' </summary>
    Private Function CK_Check_Have_Samp(ByVal Mc As String) As Boolean
        Dim SqlStr As String

        SqlStr = "select 名称 from 仓库信息 where 名称='" & SqlText(Mc) & "' "
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString, rs)

            If rs.HasRows Then
                MessageBox.Show("仓库名称已存在，不可以有重复！")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("检查仓库名称是否重复失败！" & vbCrLf + ex.Message)
            Return True
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try

    End Function
    ''' <summary>
    ''' True means stock remains: at least one book仓库 row for this warehouse has 数量&lt;&gt;0, and
    ''' top 1 stops at the first such row. An error also returns True.
    ''' </summary>
    Private Function CK_Check_Have_Use_Flag(ByVal Mc As String) As Boolean
        Dim SqlStr As String = ""


        Dim rs As OleDb.OleDbDataReader = Nothing

        Try
            If Not IsNothing(rs) Then rs.Close()
            SqlStr = "select top 1 仓库 from book仓库 where 仓库='" & SqlText(Mc) & "' and 数量<>0"
            CNmain.RunSql(SqlStr.ToString, rs)
            If rs.HasRows Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show("检查仓库是否有被使用失败！" & vbCrLf + ex.Message)
            Return True
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try

    End Function
    ''' <summary>
    ''' A machine needs a concrete store and at least one row in DGVCK, which shows that store's
    ''' warehouses. Fill_Ck receives the store name before the dialog opens. Only an empty machine
    ''' number stops the insert; the four warehouse fields are passed as entered.
    ''' </summary>
    Private Sub Btnjq_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJq_Add.Click
        If Not Check_Allow_Add_Flag() Then Exit Sub
        If DGVCK.Rows.Count = 0 Then
            MessageBox.Show("请先增加此门店的仓库，因为机器需要选择默认的操作仓库的！")
            Return
        End If
        Dim my_BH As String = ""
        Dim my_ls As String = ""
        Dim my_PF As String = ""
        Dim my_jh As String = ""
        Dim my_zj As String = ""
        Dim f As New Frmlb_jqbh
        f.Fill_Ck(lbcur_select_storename.Text)
        If f.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        my_BH = f.TxtJqbh.Text
        my_ls = f.cmbls.Text
        my_PF = f.cmbpf.Text
        my_jh = f.cmbjh.Text
        my_zj = f.cmbzj.Text
        f.Dispose()

        If my_BH = "" Then

            Exit Sub
        End If

        If JQ_Add(my_BH, my_ls, my_PF, my_jh, my_zj, lbcur_select_storename.Text) Then
            Load_jqbh_dgvjq(lbcur_select_storename.Text)
        End If
    End Sub

    ''' <summary>
    ''' The dialog opens with the selected machine's values already filled in. cur_bh, the number
    ''' read before editing, becomes the key JQ_Chg looks up.
    ''' </summary>
    Private Sub Btnjq_chg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJq_Chg.Click
        If Not Check_Allow_Add_Flag() Then Exit Sub
        Dim my_BH As String = ""
        Dim my_ls As String = ""
        Dim my_PF As String = ""
        Dim my_jh As String = ""
        Dim my_zj As String = ""
        Dim cur_bh As String = ""
        Dim cur_ls As String = ""
        Dim cur_PF As String = ""
        Dim cur_jh As String = ""
        Dim cur_zj As String = ""


        If DGVJQ.CurrentRow Is Nothing Then
            MessageBox.Show("请先在表格中选择！")
            Return
        End If
        cur_bh = DGVJQ.CurrentRow.Cells("机器编号").Value
        cur_ls = DGVJQ.CurrentRow.Cells("零售仓库").Value
        cur_PF = DGVJQ.CurrentRow.Cells("批发仓库").Value
        cur_jh = DGVJQ.CurrentRow.Cells("进货仓库").Value
        cur_zj = DGVJQ.CurrentRow.Cells("租借仓库").Value

        Dim f As New Frmlb_jqbh
        f.Fill_Ck(lbcur_select_storename.Text)
        f.TxtJqbh.Text = cur_bh
        f.cmbls.Text = cur_ls
        f.cmbpf.Text = cur_PF
        f.cmbjh.Text = cur_jh
        f.cmbzj.Text = cur_zj


        If f.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        my_BH = f.TxtJqbh.Text
        my_ls = f.cmbls.Text
        my_PF = f.cmbpf.Text
        my_jh = f.cmbjh.Text
        my_zj = f.cmbzj.Text
        f.Dispose()

        If cur_bh = "" Then

            Exit Sub
        End If

        If JQ_Chg(cur_bh, my_BH, my_ls, my_PF, my_jh, my_zj) Then Load_jqbh_dgvjq(lbcur_select_storename.Text)
    End Sub

    ''' <summary>
    ''' Unlike add and change, deletion does not require a concrete store to be selected.
    ''' </summary>
    Private Sub Btnjq_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJq_Del.Click
        Dim cur_bh As String = ""



        If DGVJQ.CurrentRow Is Nothing Then
            MessageBox.Show("请先在表格中选择！")
            Return
        End If
        cur_bh = DGVJQ.CurrentRow.Cells("机器编号").Value

        If JQ_Del(cur_bh) Then
            Load_jqbh_dgvjq(lbcur_select_storename.Text)
        End If
    End Sub

    ''' <summary>
    ''' Mc is the machine number. The duplicate check comes first, then a single insert with no
    ''' transaction.
    ''' </summary>
    Private Function JQ_Add(ByVal Mc As String, ByVal LS As String, ByVal PF As String, ByVal JH As String, ByVal ZJ As String, ByVal StoreName As String) As Boolean
        Dim SqlStr As String = ""
        Try
            If StoreName = "" Then
                MessageBox.Show("请先选持门店，再进行增加！")
                Return False
            End If


            If JQ_Check_Have_Samp(Mc) Then Return False
            SqlStr = "insert into [默认机器信息] (机器编号,门店名称,零售仓库,批发仓库,进货仓库,租借仓库) values ('" & SqlText(Mc) & "','" & SqlText(StoreName) & "','" & SqlText(LS) & "','" & SqlText(PF) & "','" & SqlText(JH) & "','" & SqlText(ZJ) & "')"
            CNmain.RunSql(SqlStr.ToString)

            Return True
        Catch ex As Exception

            MessageBox.Show("机器名称增加失败！" & vbCrLf + ex.Message)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' A single delete after confirmation. The machine number is not checked in any other table.
    ''' </summary>
    Private Function JQ_Del(ByVal Mc As String) As Boolean
        Dim SqlStr As String = ""
        Try
            If MessageBox.Show("您确认要删除此机器信息吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Return False
            End If
            SqlStr = "delete * from [默认机器信息] where 机器编号='" & SqlText(Mc) & "'"
            CNmain.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MessageBox.Show("机器删除失败！" & vbCrLf + ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The temporary key is used even when the number is unchanged, because the four warehouse
    ''' columns may still have changed. Example: editing only 零售仓库 of "01" renames the row to the
    ''' temporary key, finds no "01", and writes "01" back with the new warehouses. Without that
    ''' step, the check would find the row itself and refuse.
    ''' </summary>
    Private Function JQ_Chg(ByVal SouMc As String, ByVal NewMc As String, ByVal LS As String, ByVal PF As String, ByVal JH As String, ByVal ZJ As String) As Boolean
        Dim SqlStr As String = ""
        Dim souXmc_tmp As String
        Dim tablename(100) As String
        Dim Xh As Integer = 0

        Try
            souXmc_tmp = SouMc & Now.ToString
            SqlStr = "update [默认机器信息] set 机器编号='" & SqlText(souXmc_tmp) & "'  where 机器编号='" & SqlText(SouMc) & "'"
            CNmain.RunSql(SqlStr)
            If JQ_Check_Have_Samp(NewMc) Then
                SqlStr = "update [默认机器信息] set 机器编号='" & SqlText(SouMc) & "' where 机器编号='" & SqlText(souXmc_tmp) & "'"
                CNmain.RunSql(SqlStr)
                Return False
            Else
                SqlStr = "update [默认机器信息] set 机器编号='" & SqlText(NewMc) & "',零售仓库='" & SqlText(LS) & "',批发仓库='" & SqlText(PF) & "',进货仓库='" & SqlText(JH) & "',租借仓库='" & SqlText(ZJ) & "' where 机器编号='" & SqlText(souXmc_tmp) & "'"
                CNmain.RunSql(SqlStr)

                ' References in other tables are rewritten only when the number actually changed.
                If SouMc <> NewMc Then

                    ' These are the tables with a [机器编号] column, 26 entries. [默认机器信息] is not in
                    ' the list because its row was already renamed above.
                    Xh = 0
                    Xh = Xh + 1 : tablename(Xh) = "报损待审核单"
                    Xh = Xh + 1 : tablename(Xh) = "报损单"
                    Xh = Xh + 1 : tablename(Xh) = "报溢待审核单"
                    Xh = Xh + 1 : tablename(Xh) = "报溢单"
                    Xh = Xh + 1 : tablename(Xh) = "出入金记录"
                    Xh = Xh + 1 : tablename(Xh) = "单据操作历史"
                    Xh = Xh + 1 : tablename(Xh) = "费用支出"
                    Xh = Xh + 1 : tablename(Xh) = "付款单"

                    Xh = Xh + 1 : tablename(Xh) = "会员充值记录表"
                    Xh = Xh + 1 : tablename(Xh) = "进货待审核单总表"
                    Xh = Xh + 1 : tablename(Xh) = "进货总表"
                    Xh = Xh + 1 : tablename(Xh) = "库存动态表"
                    Xh = Xh + 1 : tablename(Xh) = "聊天记录"
                    Xh = Xh + 1 : tablename(Xh) = "零售总表"
                    Xh = Xh + 1 : tablename(Xh) = "盘点待审核单"
                    Xh = Xh + 1 : tablename(Xh) = "盘点单"
                    Xh = Xh + 1 : tablename(Xh) = "批发待审核单总表"
                    Xh = Xh + 1 : tablename(Xh) = "批发总表"
                    Xh = Xh + 1 : tablename(Xh) = "其它收入"
                    Xh = Xh + 1 : tablename(Xh) = "收款单"
                    Xh = Xh + 1 : tablename(Xh) = "调拨待审核单"
                    Xh = Xh + 1 : tablename(Xh) = "调拨单"
                    Xh = Xh + 1 : tablename(Xh) = "系统日志"

                    Xh = Xh + 1 : tablename(Xh) = "转仓单"
                    Xh = Xh + 1 : tablename(Xh) = "转仓待审核单"
                    Xh = Xh + 1 : tablename(Xh) = "会员积分表"
                    For i As Integer = 1 To Xh
                        SqlStr = "update [" & tablename(i) & "] set [机器编号]='" & SqlText(NewMc) & "' where [机器编号]='" & SqlText(SouMc) & "'"
                        CNmain.RunSql(SqlStr.ToString)
                    Next
                End If
                ' Runs whenever the edited machine is the current one, even if only its warehouses
                ' changed. OC_Curr_jqbh is set to the new number before Read_Jqbh_Default_Info and
                ' write_gsxx_simp_para are called.
                If OC_Curr_jqbh = SouMc Then
                    OC_Curr_jqbh = NewMc

                    MyProg.Mdl_公共子程序.Read_Jqbh_Default_Info()
                    write_gsxx_simp_para("机器编号", NewMc)
                End If
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show("机器更改失败！" & vbCrLf + ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' True means the number already exists in [默认机器信息] under any store. An error also returns
    ''' True, which stops JQ_Add and makes JQ_Chg restore the old number.
    ''' </summary>
    Private Function JQ_Check_Have_Samp(ByVal Mc As String) As Boolean
        Dim SqlStr As String

        SqlStr = "select 机器编号 from 默认机器信息 where 机器编号='" & SqlText(Mc) & "' "
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString, rs)

            If rs.HasRows Then
                MessageBox.Show("机器编号已存在，不可以有重复！")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("检查机器编号是否重复失败！" & vbCrLf + ex.Message)
            Return True
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try

    End Function

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted SQL literal, for example A'B
    ''' becomes A''B. Nothing becomes "". Every statement built in this class passes its values
    ''' through this.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace("'", "''")
    End Function

    Private Sub BtnHelp_Jqbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp_Jqbh.Click
        Mdl_公共子程序.Show_Help("机器编号")
    End Sub

    Private Sub btnhelp_store_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnhelp_store.Click
        Mdl_公共子程序.Show_Help("门店说明")
    End Sub

    ''' <summary>
    ''' Runs after Load, so the grids are already filled when this may close the form. The three
    ''' store buttons share one check and the three warehouse buttons share another. Each machine
    ''' button calls its check separately with the same key. The form closes only when none of the
    ''' three groups is allowed.
    ''' </summary>
    Private Sub FrmStore_Ck_Jqbh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BtnStore_Add.Visible = Mdl_相关函数_员工.OC_Check_Ygqx("管理门店信息", False, "")
        BtnStore_Chg.Visible = BtnStore_Add.Visible
        BtnStore_Del.Visible = BtnStore_Add.Visible

        BtnJq_Add.Visible = Mdl_相关函数_员工.OC_Check_Ygqx("定义机器编号", False, "")
        BtnJq_Chg.Visible = Mdl_相关函数_员工.OC_Check_Ygqx("定义机器编号", False, "")
        BtnJq_Del.Visible = Mdl_相关函数_员工.OC_Check_Ygqx("定义机器编号", False, "")


        BtnCk_Add.Visible = Mdl_相关函数_员工.OC_Check_Ygqx("管理仓库信息", False, "")
        BtnCk_Chg.Visible = BtnCk_Add.Visible
        BtnCk_Del.Visible = BtnCk_Add.Visible


        If BtnStore_Add.Visible = False And BtnJq_Add.Visible = False And BtnCk_Add.Visible = False Then
            MessageBox.Show("您没有管理这些信息的权限！")
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' The designer setup must run before SetIcon receives the form.
    ''' </summary>
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Dim f As Form = Me
        SetIcon(f)

    End Sub
End Class
