' Searches the transfer-document table 转仓单 for goods moved into this store's warehouses, using the
' filter controls of the 转入 tab, and shows the result in dgv_zr. Both search routines build one
' SQL string from the same warehouse, date, remark, number, source-warehouse and status filters,
' plus an optional book condition on bookinfo. They pass the result to CLass_Dgv, which adds a sum
' row and binds the grid. The display-mode radio buttons rerun the search through Find_zr_sp, and
' Get_Tab_Dgv_Name_zr gives the grid layout name for the chosen mode. Chg_djsl_nojss edits one
' item's quantity and rejected count, recomputes the document totals, logs the change and
' refreshes the grid it came from.
Option Compare Text
Imports WindowsApplication1.MyProg
Partial Public Class frmkczc_admin
    Inherits System.Windows.Forms.Form

#Region "转仓单查找"

#Region "转仓单  汇总显示"
    ''' <summary>
    ''' Returns one row per document. A Find_Type of "sql" takes the book condition from
    ''' UC_find_windows_sp_zr, and "outform_in_sqlstr" uses the caller's string. Because of ToLower,
    ''' case does not matter. Any other value adds no book condition.
    ''' </summary>
    Private Sub Find_zr_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")

        ' Tag_Skey_jehj is the column handed to CLass_Dgv as T_Sumcol_Text. Tag_Value_hjls lists
        ' the header total columns summed in the totals row.
        Dim Tag_Skey_jehj As String = "审核时间"
        Dim Tag_Value_hjls As String() = New String() {"合计数量", "合计码洋", "合计实洋", "合计接收数", "合计拒收数"}

        Dim where_str As String = ""
        Dim Tab_Str As String
        Dim Rd As OleDb.OleDbDataReader = Nothing

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            '''''''''''''''''''''''''''''在这要定义相关的表，列、数据库等名称
            Tab_Str = "[转仓单]"
            ' 转仓单 stores one row per item, and the 合计 header fields are repeated on every row of a
            ' document. Chg_djsl_nojss rewrites them for all rows of a document, so DISTINCT over
            ' header columns collapses each document to one row.
            SqlStr = "select distinct 单据编号, 日期,审核时间,转出仓库, 转入仓库"
            SqlStr = SqlStr + " ,合计数量,合计码洋,合计实洋,合计接收数,合计拒收数,单据备注,工号,门店名称,机器编号"
            SqlStr = SqlStr + " from " & Tab_Str

            ''''''''''''''''''''''''在这集中处理仓库，再处理日期，再处理其它条件''''''''''''
            '转入仓库
            If Me.cmbckin_zr.Text = "所有本店仓库" Then
                ' For "所有本店仓库", a subquery limits 转入仓库 to the warehouses whose 门店名称 is the current
                ' store.
                Dim Str_Cangku As String = "select 名称 as 转入仓库 from 仓库信息 where 门店名称='" & OC_Curr_StoreName & "'"
                ' Both branches open the WHERE clause. Every later filter starts with " and", so
                ' one of them must come first.
                SqlStr = SqlStr & " where 转入仓库  in (" & Str_Cangku & ")"
            Else
                ' Doubling single quotes keeps the typed text inside the literal. For example, A'B
                ' becomes 'A''B'.
                SqlStr = SqlStr & " where 转入仓库 = '" & Replace(cmbckin_zr.Text, "'", "''") & "'"
            End If

            '日期
            If chkzdrq_zr.Checked Then
                SqlStr = SqlStr & " and [日期] between ###" & dtpzdrq1_zr.Value.ToString(OC_format_DateTime) & "### and ###" & Me.dtpzdrq2_zr.Value.ToString(OC_format_DateTime) & "###"
            End If
            '审核日期
            If chkshrq_zr.Checked Then
                ' Both review-time bounds are inclusive and are compared as formatted text
                ' literals.
                SqlStr = SqlStr & " and [审核时间] >='" & dtpshrq1_zr.Value.ToString(OC_format_DateTime) & "' and [审核时间] <='" & dtpshrq2_zr.Value.ToString(OC_format_DateTime) & "'"
            End If

            '备注
            If cmbdjbz_zr.Text <> "" Then
                ' The % on each side makes this a substring match anywhere in the remark.
                SqlStr = SqlStr & " and [单据备注] like '%" & Replace(cmbdjbz_zr.Text, "'", "''") & "%'"
            End If
            '单据编号
            If Me.txtdjbh_zr.Text <> "" Then
                SqlStr = SqlStr & " and [单据编号] like '%" & Replace(txtdjbh_zr.Text, "'", "''") & "%'"
            End If

            '转出仓库
            If Me.cmbckout_zr.Text <> "所有仓库" Then
                SqlStr = SqlStr & " and [转出仓库]='" & Replace(cmbckout_zr.Text, "'", "''") & "'"
            End If
            ' Status compares the header totals. With 合计数量 10, a document with 接收 7 and 拒收 3 is 完成
            ' and 完成_有拒收, and one with 接收 10 and 拒收 0 is 完成_全部接收. One with 接收 6 and 拒收 3 is 等待接收.
            ' 所有, or any unlisted text, adds nothing.
            Select Case Me.cmbjszt_zr.Text
                Case "所有"
                Case "完成"
                    SqlStr = SqlStr & " and 合计数量= 合计接收数 + 合计拒收数"
                Case "完成_全部接收"
                    SqlStr = SqlStr & " and 合计数量=合计接收数 and 合计拒收数=0"
                Case "完成_有拒收"
                    SqlStr = SqlStr & " and 合计数量=合计接收数 + 合计拒收数  and 合计拒收数<>0"
                Case "等待接收"
                    SqlStr = SqlStr & " and 合计数量<>合计接收数 + 合计拒收数"
            End Select


            '图书的查询条件
            Select Case Find_Type.ToLower
                Case "sql"
                    where_str = UC_find_windows_sp_zr.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
                Case "outform_in_sqlstr"
                    where_str = Outform_in_Sqlstr
            End Select
            If where_str <> "" Then
                ' The book condition is applied through bkid against bookinfo, so where_str must
                ' be a valid WHERE body over bookinfo columns.
                SqlStr = SqlStr & " and [bkid] in (select [bkid] from [bookinfo] where " & where_str & ")"
            End If
            '''''''''''''''''''

            SqlStr = SqlStr + " order by [单据编号]"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            ' RunSql is handed Rd, and the reader left there is loaded into Dt before the grid is
            ' touched.
            CNmain.RunSql(SqlStr, Rd)
            Dt = New DataTable
            Dt.Load(Rd)
            Dt_Set_Jszt_hz(Dt)
            '调用类
            dgv_zr.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = dgv_zr
            CLass_Dgv.T_Sumcol_Text = Tag_Skey_jehj
            CLass_Dgv.T_Sumcol_hjcols = Tag_Value_hjls
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_zr()
            ' The sum row is added before OC_Dt_To_Dgv so that the totals row is already in the
            ' table when it is bound.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Rd stays Nothing if the failure came before RunSql set it. The Finally block
            ' restores the cursor and closes the prompt on both success and error.
            If Not IsNothing(Rd) Then
                Rd.Close()
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Returns per-item totals. The inner query filters line rows, groups them by bkid and sums
    ''' them. The outer query joins bookinfo for descriptive columns and sorts by 品名.
    ''' </summary>
    Private Sub Find_zr_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Tag_Skey_jehj As String = "品名"
        Dim Tag_Value_hjls As String() = New String() {"数量", "码洋", "实洋", "接收数量", "拒收数量"}


        Dim Str_Str As String
        Dim where_str As String = ""
        Dim Tab_Str As String
        Dim Rd As OleDb.OleDbDataReader = Nothing


        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            '''''''''''''''''''''''''''''在这要定义相关的表，列、数据库等名称
            Tab_Str = "[转仓单]"
            ' Summed columns keep their original names, so the status filters and the outer select
            ' can refer to them unchanged.
            SqlStr = "select bkid,sum(数量) as 数量,sum(码洋) as 码洋,sum(实洋) as 实洋,sum(接收数量) as 接收数量,sum(拒收数量) as 拒收数量 from " & Tab_Str
            ''''''''''''''''''''''''在这集中处理仓库，再处理日期，再处理其它条件''''''''''''
            '转入仓库
            If Me.cmbckin_zr.Text = "所有本店仓库" Then
                Dim Str_Cangku As String = "select 名称 as 转入仓库 from 仓库信息 where 门店名称='" & OC_Curr_StoreName & "'"
                SqlStr = SqlStr & " where 转入仓库  in (" & Str_Cangku & ")"
            Else
                SqlStr = SqlStr & " where 转入仓库 = '" & Replace(cmbckin_zr.Text, "'", "''") & "'"
            End If

            '日期
            If chkzdrq_zr.Checked Then
                SqlStr = SqlStr & " and [日期] between ###" & dtpzdrq1_zr.Value.ToString(OC_format_DateTime) & "### and ###" & Me.dtpzdrq2_zr.Value.ToString(OC_format_DateTime) & "###"
            End If
            '审核日期
            If chkshrq_zr.Checked Then
                SqlStr = SqlStr & " and [审核时间] >='" & dtpshrq1_zr.Value.ToString(OC_format_DateTime) & "' and [审核时间] <='" & dtpshrq2_zr.Value.ToString(OC_format_DateTime) & "'"
            End If
            '备注
            If cmbdjbz_zr.Text <> "" Then
                SqlStr = SqlStr & " and [单据备注] like '%" & Replace(cmbdjbz_zr.Text, "'", "''") & "%'"
            End If

            '单据编号
            If Me.txtdjbh_zr.Text <> "" Then
                SqlStr = SqlStr & " and [单据编号] like '%" & Replace(txtdjbh_zr.Text, "'", "''") & "%'"
            End If
            '转出仓库
            If Me.cmbckout_zr.Text <> "所有仓库" Then
                SqlStr = SqlStr & " and [转出仓库]='" & Replace(cmbckout_zr.Text, "'", "''") & "'"
            End If

            ' Here status is tested in WHERE on each line's own quantities, before grouping. A
            ' document with one pending item still adds its finished items to the 完成 totals.
            Select Case Me.cmbjszt_zr.Text
                Case "所有"
                Case "完成"
                    SqlStr = SqlStr & " and 数量= 接收数量 + 拒收数量"
                Case "完成_全部接收"
                    SqlStr = SqlStr & " and 数量=接收数量 and 拒收数量=0"
                Case "完成_有拒收"
                    SqlStr = SqlStr & " and 数量=接收数量 + 拒收数量  and 拒收数量<>0"
                Case "等待接收"
                    SqlStr = SqlStr & " and 数量<>接收数量 + 拒收数量"
            End Select

            '图书的查询条件
            Select Case Find_Type.ToLower
                Case "sql"
                    where_str = UC_find_windows_sp_zr.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
                Case "outform_in_sqlstr"
                    where_str = Outform_in_Sqlstr
            End Select
            If where_str <> "" Then
                SqlStr = SqlStr & " and bkid in ( select bkid from bookinfo where " & where_str & ")"
            End If

            SqlStr = SqlStr & " group by bkid"
            '''''''''''''''''''''''''''''''''''''
            Str_Str = ""
            ' The LEFT JOIN keeps grouped bkids that have no bookinfo row, and their book columns
            ' come back null. 其它属性1 and 其它属性2 are renamed for display.
            Str_Str = "Select dj.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,sp.单价,dj.数量,dj.码洋,dj.实洋,接收数量,拒收数量,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 "
            Str_Str = Str_Str & " from (" & SqlStr & ") as dj left join bookinfo as sp on dj.bkid=sp.bkid"

            Str_Str = Str_Str & " order by sp.品名 "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(Str_Str, Rd)
            Dt = New DataTable
            '调用类
            dgv_zr.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            ' Unlike the header search, the reader goes to CLass_Dgv as T_SQLreader.
            ' OC_SQLreader_fill_DT must run before the sum row is added.
            CLass_Dgv.T_SQLreader = Rd
            CLass_Dgv.T_Dgv = dgv_zr
            CLass_Dgv.T_Sumcol_Text = Tag_Skey_jehj
            CLass_Dgv.T_Sumcol_hjcols = Tag_Value_hjls
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_zr()
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(Rd) Then
                Rd.Close()
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub DGV_zr_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_zr.ColumnHeaderMouseClick
        ' Sorting is delegated to CLass_Dgv with the clicked column index.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub BtnDgvSet_zr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgvset_zr.Click

        ' The layout menu opens modally at the mouse pointer and is disposed after it closes,
        ' before Check_Qx runs.
        Dim frm As New frmDgvMenu(Me, Me.dgv_zr, Get_Tab_Dgv_Name_zr(), Nothing, Nothing)
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y

        frm.ShowDialog()
        frm.Dispose()
        Check_Qx()
    End Sub

    ''' <summary>
    ''' Needs a current row and reads its 单据编号. The copy button below differs only by passing True
    ''' as the last Look_YWDJ argument.
    ''' </summary>
    Private Sub btnlook_zr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook_zr.Click
        Dim Dj_Number As String = ""
        If IsNothing(Me.dgv_zr.CurrentRow) Then
            MsgBox("请先在表格中选择一行！", , )
            Exit Sub
        Else
            Dj_Number = Me.dgv_zr.CurrentRow.Cells("单据编号").Value.ToString
        End If
        Look_YWDJ(YwDj_Type.Zc_zsd, Dj_Number, False, False)
    End Sub

    Private Sub btncopydj_zr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncopy_zr.Click
        Dim Dj_Number As String = ""
        If IsNothing(Me.dgv_zr.CurrentRow) Then
            MsgBox("请先在表格中选择一行！", , )
            Exit Sub
        Else
            Dj_Number = Me.dgv_zr.CurrentRow.Cells("单据编号").Value.ToString
        End If
        Look_YWDJ(YwDj_Type.Zc_zsd, Dj_Number, False, True)

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the button being checked and the one being cleared. Testing
    ''' Checked makes a mode switch run one search, not two.
    ''' </summary>
    Private Sub Optdispmode_dj_zr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_zr_dj.CheckedChanged
        If Me.Optdispmode_zr_dj.Checked Then
            Find_zr_sp("sql", "")
        End If
    End Sub

    Private Sub Optdispmode_mx_zr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_zr_mx.CheckedChanged
        If Me.Optdispmode_zr_mx.Checked Then
            Find_zr_sp("sql", "")
        End If
    End Sub

    Private Sub Optdispmode_tj_zr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_zr_tj.CheckedChanged
        If Me.Optdispmode_zr_tj.Checked Then
            Find_zr_sp("sql", "")
        End If
    End Sub
    ''' <summary>
    ''' Gives the grid layout key per display mode. A form whose Name is frmkczc_admin gets
    ''' "frmkczc_admin.dgv_zr.明细" in detail mode. Document mode returns an empty string.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name_zr() As String
        If Optdispmode_zr_mx.Checked Then
            Return Name & "." & dgv_zr.Name & ".明细"
        ElseIf Optdispmode_zr_tj.Checked Then
            Return Name & "." & dgv_zr.Name & ".汇总"
        Else
            Return ""
        End If

    End Function
#End Region

    ''' <summary>
    ''' The toolbar button and the context-menu item share Chg_djsl_nojss, each passing its own
    ''' grid.
    ''' </summary>
    Private Sub btnchg_djsl_nojssl_zc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_djsl_nojssl_zc.Click
        Chg_djsl_nojss(dgv_zc)
    End Sub
    Private Sub 更改商品的转仓数拒收数ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更改商品的转仓数拒收数ToolStripMenuItem.Click
        Chg_djsl_nojss(dgv_all)
    End Sub
    ''' <summary>
    ''' The grid must hold 单据编号, bkid and 日期 columns. A missing number or a bkid of 0 ends silently,
    ''' and so does a false result from Check_JZ_Date.
    ''' </summary>
    Private Sub Chg_djsl_nojss(ByRef DGV As DataGridView)
        With DGV
            If .CurrentRow Is Nothing Then
                MessageBox.Show("请先选择表格中要修改的商品!")
                Exit Sub
            End If
        End With
        Dim dj_No As String = ""
        Dim sp_bkid As Long = 0

        Try
            dj_No = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("单据编号").Value)
            sp_bkid = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value)
            If dj_No = "" Or sp_bkid = 0 Then
                Exit Sub
            End If
            Dim djdate As Date = Nothing
            djdate = OC_DbFiledVal_Ret_DateVal(DGV.CurrentRow.Cells("日期").Value)
            If Check_JZ_Date(djdate) = False Then
                Exit Sub
            End If

            Dim frm As New frmkczc_input_nojssl(dj_No, sp_bkid)
            ' Cancel disposes the dialog and stops. Any other result goes on to the update.
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                frm.Dispose()
                Exit Sub
            End If

            Dim new_dj_sl As Decimal = 0
            ' Text that is not numeric becomes 0, so a blank field sets the value to zero.
            If IsNumeric(frm.txtdjsl.Text) Then
                new_dj_sl = CDec(frm.txtdjsl.Text)
            End If
            Dim new_nojs_sl As Decimal = 0
            If IsNumeric(frm.txtnojssl.Text) Then
                new_nojs_sl = CDec(frm.txtnojssl.Text)
            End If
            Dim sp_dj As Decimal = SP.Get_Sp_Dj(sp_bkid)

            ' 码洋 is calculated here as the value from SP.Get_Sp_Dj times the new quantity. 实洋 is
            ' calculated in SQL from the row's own 成本单价. For example, a price of 25 and a quantity
            ' of 4 give 码洋 100, and a 成本单价 of 18 gives 实洋 72. 接收数量 is left as it was.
            SqlStr = "update 转仓单 set  数量=" & new_dj_sl & ",码洋=" & sp_dj * new_dj_sl & ",实洋=成本单价*" & new_dj_sl & ",拒收数量=" & new_nojs_sl & " where 单据编号='" & Replace(dj_No, "'", "''") & "' and bkid=" & sp_bkid
            CNmain.RunSql(SqlStr)

            '从新计算合计数
            Dim exc_reader As OleDb.OleDbDataReader = Nothing
            ' After the line changes, the document totals are summed again from all its lines.
            SqlStr = "select sum(数量) as hjsl,sum(码洋) as hjmy,sum(实洋) as hjsy,sum(接收数量) as hjjs,sum(拒收数量) as hjnojs  from 转仓单 where 单据编号='" & Replace(dj_No, "'", "''") & "'"
            CNmain.RunSql(SqlStr, exc_reader)
            If exc_reader.HasRows Then
                exc_reader.Read()
                Dim 单据数量 As Decimal = OC_DbFiledVal_Ret_DecimalVal(exc_reader("hjsl"))
                Dim 码洋 As Decimal = OC_DbFiledVal_Ret_DecimalVal(exc_reader("hjmy"))
                Dim 实洋 As Decimal = OC_DbFiledVal_Ret_DecimalVal(exc_reader("hjsy"))
                Dim 接收数量 As Decimal = OC_DbFiledVal_Ret_DecimalVal(exc_reader("hjjs"))
                Dim 拒收数量 As Decimal = OC_DbFiledVal_Ret_DecimalVal(exc_reader("hjnojs"))
                ' The new totals are written to every row of the document, keeping the repeated 合计
                ' fields equal.
                SqlStr = "update 转仓单 set  合计数量=" & 单据数量 & _
                                           ",合计码洋=" & 码洋 & _
                                           ",合计实洋=" & 实洋 & _
                                           ",合计接收数=" & 接收数量 & _
                                           ",合计拒收数=" & 拒收数量 & _
                            " where 单据编号='" & Replace(dj_No, "'", "''") & "'"
                CNmain.RunSql(SqlStr)
            End If
            exc_reader.Close()

            ' The old values come from the dialog's Sou_djsl and Sou_nojssl properties, so frm is
            ' disposed only after this log entry is built.
            Dj_Operation_History_Add(YwDj_Type.Zc_zsd, dj_No, "更改单据数、拒收数", "bkid=" & sp_bkid.ToString & ",原单据数:" & frm.Sou_djsl.ToString(OC_format_Num) & " ,新单据数:" & new_dj_sl.ToString(OC_format_Num) & ",原拒收数:" & frm.Sou_nojssl.ToString(OC_format_Num) & " ,新拒收数:" & new_nojs_sl.ToString(OC_format_Num))
            frm.Dispose()
            ' Only the grid that started the edit is refreshed. Any other grid skips the reload.
            Select Case DGV.Name
                Case dgv_zc.Name
                    Find_zc_sp("sql", "")
                Case dgv_all.Name
                    Find_all_sp("sql", "")
            End Select

        Catch ex As Exception
            MessageBox.Show("填写接收、拒收数量失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnwriteSL_zr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnwriteSL_zr.Click
        ' The same WriteSL routine serves dgv_zr here and dgv_all from the context menu below.
        WriteSL(dgv_zr)
    End Sub

    Private Sub 商品填写接收与拒收数量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品填写接收与拒收数量ToolStripMenuItem.Click
        WriteSL(dgv_all)
    End Sub
End Class
