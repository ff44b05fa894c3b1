' Handles the receive and reject step of stock-transfer documents (转仓单) and the transfer-document
' query screen. Zc_Chg_SL reads one goods line and, for a receipt, reverses any earlier received
' quantity before posting two opposite ledger rows and stock changes for the new one; a rejection
' only stores its figures. Either way it then rewrites the document-wide receive and reject totals
' on every line of the document. Find_all_sp sets which menu items suit the chosen display mode,
' then passes the query to the summary, detail or statistics routine and colours the grid rows.
' Option Compare Text makes string comparisons and Select Case matches on text case-insensitive.
Option Compare Text

Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports NPOI
Imports NPOI.HSSF
Imports NPOI.SS
Imports NPOI.SS.Converter
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.Extractor
Imports NPOI.HSSF.UserModel

Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class frmkczc_admin
    Inherits System.Windows.Forms.Form


#Region "转仓单接收与拒收数"
    ''' <summary>
    ''' Applies a receive and/or reject entry to the line picked by 单据编号 plus bkid. Returns False if
    ''' that line does not exist, if a ledger insert fails, or after any exception, which is shown
    ''' in a message box. The reader opened here stays open until after the ledger rows are written,
    ''' because 工号, 门店名称 and 机器编号 are read straight from it.
    ''' </summary>
    Private Function Zc_Chg_SL(ByVal rec_nojs As _Zc_rec_nojs) As Boolean
        Dim rd As OleDbDataReader = Nothing

        Try
            Dim cbdj As Decimal = 0
            Dim sl As Decimal = 0
            Dim jssl As Decimal = 0
            Dim njssl As Decimal = 0
            Dim ckout As String = ""
            Dim ckin As String = ""


            CNmain.RunSql("select 工号,门店名称,机器编号,数量,成本单价,转出仓库,转入仓库,接收数量,拒收数量 from 转仓单 where 单据编号='" & Replace(rec_nojs.djbh, "'", "''") & "' and bkid=" & rec_nojs.bkid, rd)
            If Not rd.HasRows Then Return False
            rd.Read()
            cbdj = OC_DbFiledVal_Ret_DecimalVal(rd.Item("成本单价"))
            sl = OC_DbFiledVal_Ret_DecimalVal(rd.Item("数量"))
            jssl = OC_DbFiledVal_Ret_DecimalVal(rd.Item("接收数量"))
            njssl = OC_DbFiledVal_Ret_DecimalVal(rd.Item("拒收数量"))
            ckout = OC_DbFiledVal_Ret_StrVal(rd.Item("转出仓库"))
            ckin = OC_DbFiledVal_Ret_StrVal(rd.Item("转入仓库"))

            ' A receipt replaces the earlier received quantity rather than adding to it, so the
            ' old amount is undone first.
            If rec_nojs.recsl_Flag Then '接收
                ' An earlier receipt is undone by deleting its ledger rows and moving stock back.
                ' With jssl=3 already received, the in-warehouse loses 3 and the out-warehouse
                ' gains 3.
                If jssl <> 0 Then

                    '先删除原来的记录，再重新添加
                    CNmain.RunSql("delete * from 库存动态表 where 单据编号='" & Replace(rec_nojs.djbh, "'", "''") & "' and bkid=" & rec_nojs.bkid & " and 业务='" & YwDj_Type.Zc_zsd & "'")

                    Call SP.SPKC_Add(rec_nojs.bkid, ckin, -jssl, True, False, "", False, 0)
                    Call SP.SPKC_Add(rec_nojs.bkid, ckout, jssl, True, False, "", False, 0)
                End If

                ' Posts the new quantity as a pair of ledger rows. With recsl=5 and cbdj=2 the
                ' out-warehouse row has sl=-5 and je=cbje=-10, and the in-warehouse row has sl=5
                ' and je=cbje=10. A recsl of 0 therefore just clears the earlier receipt.
                If rec_nojs.recsl <> 0 Then
                    SP.Kcdtb.djbh = rec_nojs.djbh
                    SP.Kcdtb.dwbh = ""
                    SP.Kcdtb.dwmc = ""
                    ' The receive time text must parse as a date; a bad value throws and lands in
                    ' the Catch block.
                    SP.Kcdtb.rq = CStr(CDate(rec_nojs.recsj_text).ToString(OC_format_DateTime))
                    SP.Kcdtb.ywlx = YwDj_Type.Zc_zsd
                    SP.Kcdtb.ck = ckout
                    SP.Kcdtb.Bkid = rec_nojs.bkid
                    SP.Kcdtb.sl = rec_nojs.recsl * (-1)
                    SP.Kcdtb.Dj = cbdj
                    SP.Kcdtb.Zk = 1
                    SP.Kcdtb.Zhdj = cbdj
                    SP.Kcdtb.je = SP.Kcdtb.sl * SP.Kcdtb.Dj
                    SP.Kcdtb.cbdj = cbdj
                    SP.Kcdtb.cbje = SP.Kcdtb.sl * SP.Kcdtb.Dj

                    SP.Kcdtb.gh = rd.Item("工号")
                    SP.Kcdtb.Ywy = ""
                    SP.Kcdtb.Tcje = 0
                    SP.Kcdtb.StoreName = rd.Item("门店名称")
                    SP.Kcdtb.Jqbh = rd.Item("机器编号")
                    If Not SP.kcdtb_add(SP.Kcdtb) Then Return False

                    ' SP.Kcdtb is one shared record, so every field is set again before the second
                    ' insert instead of relying on the values left from the first.
                    SP.Kcdtb.djbh = rec_nojs.djbh
                    SP.Kcdtb.dwbh = ""
                    SP.Kcdtb.dwmc = ""
                    SP.Kcdtb.rq = CStr(CDate(rec_nojs.recsj_text).ToString(OC_format_DateTime))
                    SP.Kcdtb.ywlx = YwDj_Type.Zc_zsd
                    SP.Kcdtb.ck = ckin
                    SP.Kcdtb.Bkid = rec_nojs.bkid
                    SP.Kcdtb.sl = rec_nojs.recsl
                    SP.Kcdtb.Dj = cbdj
                    SP.Kcdtb.Zk = 1
                    SP.Kcdtb.Zhdj = cbdj
                    SP.Kcdtb.je = SP.Kcdtb.sl * SP.Kcdtb.Dj
                    SP.Kcdtb.cbdj = cbdj
                    SP.Kcdtb.cbje = SP.Kcdtb.sl * SP.Kcdtb.Dj

                    SP.Kcdtb.gh = rd.Item("工号")
                    SP.Kcdtb.Ywy = ""
                    SP.Kcdtb.Tcje = 0
                    SP.Kcdtb.StoreName = rd.Item("门店名称")
                    SP.Kcdtb.Jqbh = rd.Item("机器编号")
                    If Not SP.kcdtb_add(SP.Kcdtb) Then Return False

                    ' The stock moves the opposite way to the reversal above. Continuing the
                    ' example (3 received earlier, 5 now), the in-warehouse ends up net +2 and the
                    ' out-warehouse net -2.
                    Call SP.SPKC_Add(rec_nojs.bkid, ckin, rec_nojs.recsl, True, False, "", False, 0)
                    Call SP.SPKC_Add(rec_nojs.bkid, ckout, -rec_nojs.recsl, True, False, "", False, 0)
                End If
                CNmain.RunSql("update 转仓单 set 接收数量=" & rec_nojs.recsl & ",接收时间='" & Replace(rec_nojs.recsj_text, "'", "''") & "',接收备注='" & Replace(rec_nojs.recbz, "'", "''") & "',接收拒收工号='" & Replace(rec_nojs.RecNojs_Gh, "'", "''") & "' where 单据编号='" & Replace(rec_nojs.djbh, "'", "''") & "' and bkid=" & rec_nojs.bkid)

                Dj_Operation_History_Add(YwDj_Type.Zc_zsd, rec_nojs.djbh, "接收商品", "bkid=" & rec_nojs.bkid.ToString & ",接收数量=" & rec_nojs.recsl.ToString(OC_format_Num))
            End If

            ' A rejection only records its quantity, time, reason and operator on the line. It
            ' writes no ledger rows and moves no stock.
            If rec_nojs.nojssl_Flag Then '拒收

                CNmain.RunSql("update 转仓单 set 拒收数量=" & rec_nojs.nojssl & ",拒收时间='" & Replace(rec_nojs.nojssj_text, "'", "''") & "',拒收原因='" & Replace(rec_nojs.nojsbz, "'", "''") & "',接收拒收工号='" & Replace(rec_nojs.RecNojs_Gh, "'", "''") & "' where 单据编号='" & Replace(rec_nojs.djbh, "'", "''") & "' and bkid=" & rec_nojs.bkid)
                Dj_Operation_History_Add(YwDj_Type.Zc_zsd, rec_nojs.djbh, "拒收商品", "bkid=" & rec_nojs.bkid.ToString & ",拒收数量=" & rec_nojs.nojssl.ToString(OC_format_Num))

            End If

            '将主表的接收数量、拒收数进行主表更新
            Dim h_jssl As Decimal = 0
            Dim h_njssl As Decimal = 0

            ' The first reader has to be closed before the same variable is reused for the totals
            ' query.
            If Not IsNothing(rd) Then rd.Close()

            ' The sum covers every line of the document whatever its bkid, so the totals reflect
            ' all goods on it. Example: lines with received 4 and 6 and rejected 0 and 2 give
            ' 合计接收数=10 and 合计拒收数=2.
            CNmain.RunSql("select sum(接收数量) as 接收数量,sum(拒收数量) as 拒收数量 from 转仓单  where 单据编号='" & Replace(rec_nojs.djbh, "'", "''") & "'", rd)
            If rd.HasRows Then
                rd.Read()
                h_jssl = OC_DbFiledVal_Ret_DecimalVal(rd.Item("接收数量"))
                h_njssl = OC_DbFiledVal_Ret_DecimalVal(rd.Item("拒收数量"))
            End If
            If Not IsNothing(rd) Then rd.Close()

            ' The same totals are written to every line of the document.
            CNmain.RunSql("update 转仓单 set 合计接收数=" & h_jssl & ",合计拒收数=" & h_njssl & " where 单据编号='" & Replace(rec_nojs.djbh, "'", "''") & "'")

            Return True

        Catch ex As Exception
            MessageBox.Show("库存转仓接收、拒收失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Function

#End Region


#Region "转仓软件"


#Region " 移动单据表的行高宽"

    ''' <summary>
    ''' Keeps the panel tall enough to contain the search control, using the control's top offset
    ''' plus its height.
    ''' </summary>
    Private Sub UC_find_windows_sp_all_Resize(sender As System.Object, e As System.EventArgs) Handles UC_find_windows_sp_all.Resize
        Pan_find_all.Height = UC_find_windows_sp_all.Height + UC_find_windows_sp_all.Top
    End Sub

    ''' <summary>
    ''' When the pick button is visible the form acts as a selector: it closes with OK once a
    ''' document number is captured. Otherwise the button opens the selected document, passing the
    ''' grid as the sender.
    ''' </summary>
    Private Sub BtnSelect_djbh_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselect_djbh_all.Click

        If btnselect_djbh_all.Visible Then
            If Ret_djbh_all() Then DialogResult = Windows.Forms.DialogResult.OK
        Else
            Call btnlook_all_Click(dgv_all, e)

        End If

    End Sub
    ''' <summary>
    ''' Enter selects a document only in selector mode; otherwise it does nothing here.
    ''' </summary>
    Private Sub DGV_all_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgv_all.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnselect_djbh_all.Visible Then
                If Ret_djbh_all() Then DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leaves the chosen document number in Select_djbh(0) for the caller to read after
    ''' DialogResult OK. On failure that element stays empty.
    ''' </summary>
    Private Function Ret_djbh_all() As Boolean
        ReDim Select_djbh(0)

        Select_djbh(0) = ""


        With dgv_all
            If .CurrentRow Is Nothing Then
                MsgBox("请先选择表格中的记录！", vbInformation)
                Return False
            End If

            ReDim Select_djbh(0)
            Select_djbh(0) = .Rows(.CurrentRow.Index).Cells("单据编号").Value.ToString
            If Select_djbh(0) = "" Then
                MsgBox("请先选择表格中的记录！", vbInformation)
                Return False
            End If
        End With

        Return True

    End Function
#End Region

    Private Sub BtnPrn_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn_all.Click

        ' The print header shows the document-date range as it is displayed, whether or not the
        ' date filter is ticked.
        Dim prn_form As frmprndgv = New frmprndgv(dgv_all, Get_Tab_Dgv_Name_all(), "转仓单", "起始时间:" & dtpzdrq1_all.Text & vbCrLf & "终止时间:" & dtpzdrq2_all.Text)
        If prn_form Is Nothing OrElse prn_form.IsDisposed Then
            Exit Sub
        End If

        prn_form.ShowDialog()
        prn_form.Dispose()

    End Sub
    Private Sub BtnFind_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_all.Click

        Call Find_all_sp("sql")

    End Sub

    ''' <summary>
    ''' The three display modes are document summary (dj), goods detail (mx) and statistics (tj).
    ''' Each menu item is hidden first and then shown only in the modes that support it. The "accept
    ''' all" and "reject all" items are renamed to speak of documents or of goods to match the mode.
    ''' </summary>
    Public Sub Find_all_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")

        btnlook_all.Visible = False
        btncopydj_all.Visible = False

        If Not Optdispmode_all_tj.Checked Then
            btnlook_all.Visible = True
            btncopydj_all.Visible = True

        End If

        更改商品的转仓数拒收数ToolStripMenuItem.Visible = False
        撤消为临时单据ToolStripMenuItem.Visible = False
        If Not Optdispmode_all_tj.Checked Then
            撤消为临时单据ToolStripMenuItem.Visible = True
        End If
        If Optdispmode_all_mx.Checked Then
            更改商品的转仓数拒收数ToolStripMenuItem.Visible = True

        End If

        选中商品全部接收ToolStripMenuItem.Visible = False
        选中商品全部拒收ToolStripMenuItem.Visible = False
        商品填写接收与拒收数量ToolStripMenuItem.Visible = False

        If Optdispmode_all_dj.Checked Then
            选中商品全部接收ToolStripMenuItem.Text = "选中单据全部接收"
            选中商品全部拒收ToolStripMenuItem.Text = "选中单据全部拒收"
            选中商品全部接收ToolStripMenuItem.Visible = True
            选中商品全部拒收ToolStripMenuItem.Visible = True
        End If

        If Optdispmode_all_mx.Checked Then
            选中商品全部接收ToolStripMenuItem.Text = "选中商品全部接收"
            选中商品全部拒收ToolStripMenuItem.Text = "选中商品全部拒收"
            选中商品全部接收ToolStripMenuItem.Visible = True
            选中商品全部拒收ToolStripMenuItem.Visible = True
            商品填写接收与拒收数量ToolStripMenuItem.Visible = True

        End If

        ' While the form is hidden only the menu state is prepared; no query runs.
        If Not Me.Visible Then
            Exit Sub
        End If


        If Optdispmode_all_dj.Checked Then Call Find_all_sp_hz(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_all_mx.Checked Then Call Find_all_sp_mx(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_all_tj.Checked Then Call Find_all_sp_tj(Find_Type, Outform_in_Sqlstr)

        ' Row colouring runs after whichever query filled the grid.
        Call Dgv_NoJs_Row_Bkcolor(dgv_all)


    End Sub
    ''' <summary>
    ''' Lists every goods line of non-voided transfer documents together with book details from
    ''' bookinfo, filtered by the screen's controls. It then loads the result into the grid with a
    ''' totals row.
    ''' </summary>
    Private Sub Find_all_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")

        Dim rd As OleDbDataReader = Nothing
        Dim Sumcol_hjcols() As String = {"数量", "码洋", "实洋", "接收数量", "拒收数量"}
        Dim Sumcol_Text As String = "品名"
        Dim Wherestr_Unit As String = ""
        Cursor = Cursors.WaitCursor
        Try

            Dim db_table As String = "[转仓单]"

            SqlStr = "select dj.单据编号, dj.日期,dj.审核时间, dj.转出仓库, dj.转入仓库,dj.合计数量,dj.合计接收数,dj.合计拒收数"

            SqlStr = SqlStr & ",dj.[bkid],[条形码],[品名],[类别],[单位],[单价]"

            SqlStr = SqlStr & ",dj.成本单价,dj.数量,dj.码洋,dj.实洋,dj.接收数量,dj.接收时间,dj.接收备注,dj.拒收数量,dj.拒收时间,dj.拒收原因,dj.备注,dj.工号,dj.门店名称"
            SqlStr = SqlStr & ",[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商,dj.id"

            SqlStr = SqlStr & " from " & db_table & " as dj "

            SqlStr = SqlStr & " left join [bookinfo] on dj.[bkid]=[bookinfo].[bkid] "

            SqlStr = SqlStr & " where [作废]='" & YwDj_Zt.YXDJ & "'" '过滤作废的单据
            If chkzdrq_all.Checked Then
                SqlStr = SqlStr & " and [日期] between ###" & dtpzdrq1_all.Value.ToString(OC_format_DateTime) & "### and ###" & dtpzdrq2_all.Value.ToString(OC_format_DateTime) & "###"
            End If
            If chkshrq_all.Checked Then
                SqlStr = SqlStr & " and [审核时间] >='" & dtpshrq1_all.Value.ToString(OC_format_DateTime) & "' and [审核时间] <='" & dtpshrq2_all.Value.ToString(OC_format_DateTime) & "'"
            End If

            ' Note text and document number are partial matches; the warehouse filters need an
            ' exact name unless "所有仓库" is chosen.
            If cmbdjbz_all.Text <> "" Then SqlStr = SqlStr & " and [单据备注] like '%" & cmbdjbz_all.Text.Replace("'", "''") & "%'"
            If txtdjbh_all.Text <> "" Then SqlStr = SqlStr & " and [单据编号] like '%" & txtdjbh_all.Text.Replace("'", "''") & "%'"

            If cmbckin_all.Text <> "所有仓库" Then SqlStr = SqlStr & " and [转入仓库]='" & cmbckin_all.Text.Replace("'", "''") & "'"
            If cmbckout_all.Text <> "所有仓库" Then SqlStr = SqlStr & " and [转出仓库]='" & cmbckout_all.Text.Replace("'", "''") & "'"

            ' Status compares quantity with received plus rejected. With 数量=10, 接收 7 and 拒收 3 the
            ' line is complete (完成_有拒收). With 接收 7 and 拒收 0 it is still 等待接收.
            Select Case cmbjszt_all.Text
                Case "所有"
                Case "完成"
                    SqlStr = SqlStr & " and dj.数量= dj.接收数量 + dj.拒收数量"

                Case "完成_全部接收"
                    SqlStr = SqlStr & " and dj.数量=dj.接收数量 and dj.拒收数量=0"

                Case "完成_有拒收"
                    SqlStr = SqlStr & " and dj.数量=dj.接收数量 + dj.拒收数量  and dj.拒收数量<>0"

                Case "等待接收"
                    SqlStr = SqlStr & " and dj.数量<>dj.接收数量 + dj.拒收数量"

            End Select

            ' "sql" takes the criteria from the search control, and "outform_in_sqlstr" takes the
            ' string given by the caller. Any other type adds no extra criteria.
            Select Case Find_Type.ToLower
                Case "sql"
                    Wherestr_Unit = UC_find_windows_sp_all.Get_SQLstr(OC_Curr_StoreName, "所有仓库")

                Case "outform_in_sqlstr"
                    Wherestr_Unit = Outform_in_Sqlstr

            End Select

            ' The parentheses keep any OR inside the added criteria from escaping the AND filters
            ' already built.
            If Wherestr_Unit <> "" Then SqlStr = SqlStr & " and (" & Wherestr_Unit & ")"


            ' Ordering by document number and then id keeps each document's lines together in
            ' entry order.
            SqlStr = SqlStr & " order by dj.[单据编号],dj.[id] "

            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")


            CNmain.RunSql(SqlStr.ToString, rd)

            Dt = New DataTable
            Dt.Load(rd)

            Call Dt_Set_Jszt_hz(Dt)
            Call Dt_Set_Jszt_mx(Dt)

            ' These columns are dropped only after the status helpers have run, so they do not
            ' show in the grid.
            Dt.Columns.Remove("id")
            Dt.Columns.Remove("合计数量")
            Dt.Columns.Remove("合计接收数")
            Dt.Columns.Remove("合计拒收数")


            dgv_all.DataSource = Nothing

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = dgv_all
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_all()
            ' The totals row sums the columns in Sumcol_hjcols and puts its label in the 品名
            ' column.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            Call Check_Qx()

            Exit Sub

        Catch ex As Exception
            MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub

        Finally
            ' Whether the query succeeds or fails, the reader is closed, the cursor restored and
            ' the progress prompt removed.
            If Not IsNothing(rd) Then rd.Close()

            Cursor = Cursors.Default
            Call Prompt_Proc_Close()

        End Try

    End Sub

#End Region

End Class
