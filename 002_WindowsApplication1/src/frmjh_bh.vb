' A restocking screen for products. Find_sp picks products in one of two ways: by a chosen
' supplier, or from bkid/quantity arrays passed in by a caller. It then joins each product with
' its purchase, sales and stock figures from the database and shows them in DGV, where only the
' order quantity and supplier columns can be edited. The running quantity total in LBhjsl is
' recomputed by Hj and changed step by step by JE_Row_Chg. startcreat groups rows that have a
' quantity by supplier and opens one purchase or return order window per supplier through
' Creat_JHD and GetSL. With Option Compare Text, every string comparison in this file ignores
' case, including supplier names and column names.
Option Compare Text
Imports System.Windows.Forms
Imports System.Drawing
Public Class frmjh_bh

    ''' <summary>
    ''' Used only to colour the editable columns of DGV after each load.
    ''' </summary>
    Dim YwDjTable As New Class_Ywdj_Table

    ''' <summary>
    ''' Result table of the last Find_sp run; it is replaced, not merged, on every run.
    ''' </summary>
    Dim DT As New DataTable
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim GYS As New Class_GYS
    ''' <summary>
    ''' A floating supplier picker. It is placed as a child of DGV over the current 供应商 cell, so its
    ''' Location uses grid coordinates.
    ''' </summary>
    Dim WithEvents CmbGys As New ComboBox

    ''' <summary>
    ''' While False, cmbgys_TextChanged does not copy the combo text into the cell. It is False only
    ''' while DGV_CurrentCellChanged loads the cell's own value into the combo.
    ''' </summary>
    Dim cmb_chg_flag As Boolean = True
    ''' <summary>
    ''' Remembers the arrays from the last Find_sp call, so btnreload can run the same query again
    ''' without rebuilding the 单据 table.
    ''' </summary>
    Dim _InBkid() As Long = Nothing
    Dim _InSL() As Decimal = Nothing

    Sub New(ByVal disp_text As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' The form needs at least one of the two save permissions; if both checks fail, it shows a
        ' message and closes before any caption is set.
        Dim Flag_add_old_power As Boolean = OC_Check_Ygqx("采购进货_存为待审核单", False, "")
        Dim Flag_save_old_power As Boolean = OC_Check_Ygqx("采购进货_存为正式单", False, "")

        If Flag_add_old_power = False And Flag_save_old_power = False Then
            MsgBox("权限不够:您没有【保存为待审核单、正式单】的权限！")
            Me.Close()
            Exit Sub
        End If
        ' An empty disp_text keeps the designer captions.
        If Not disp_text = "" Then
            Me.LBmain.Text = disp_text
            Me.Text = disp_text
        End If

    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs once at load and sets the defaults Find_sp relies on. The default matching mode
        ' selects products by the supplier stored in bookinfo.其它属性2, and the checked chktjsj box
        ' makes the figures cover only the DTPrq1 to DTPrq2 date range.
        Fill_Ck(cmbck, YwDj_Type.Jh_zsd, True, True, True)
        Uc_Gys1.Fill_Val(True, cmbglfs)
        ' Any items Fill_Val put into cmbglfs are cleared, leaving just the two matching modes
        ' that Find_sp compares against by exact text.
        cmbglfs.Items.Clear()
        cmbglfs.Items.Add("同一商品按最后进货关联")
        cmbglfs.Items.Add("按商品档案中的供应商")
        cmbglfs.Text = "按商品档案中的供应商"
        txtkcsl.Text = ""
        Me.chktjsj.Checked = True
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()


        Fill_Splb(CmbLb)


    End Sub
    ''' <summary>
    ''' Opens the category picker as read-only. The chosen node text becomes CmbLb.Text, which
    ''' Find_sp passes to OC_Get_lb_Son to limit products by category.
    ''' </summary>
    Private Sub BtnLb_GEt_Click(sender As System.Object, e As System.EventArgs) Handles BtnLb_GEt.Click

        Dim frm As New frmlb
        If IsNothing(frm) OrElse frm.IsDisposed = True Then Exit Sub

        frm.Set_Item_Type = "商品"
        '2: 设置为不允许编辑类别
        frm.Allow_Edit = False

        '3 打开窗体
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then


            CmbLb.Text = frm.Get_SelectNode_Text

        End If

        ' The dialog is disposed whatever result it returned.
        frm.Dispose()

    End Sub
    Private Sub btntj_Click(sender As System.Object, e As System.EventArgs) Handles btntj.Click
        Find_sp()
    End Sub
    ''' <summary>
    ''' Builds a single nested SQL query and loads it into DT. With InBkid Nothing, products come
    ''' from the selected supplier. Otherwise InBkid and InSL must be index-aligned arrays of equal
    ''' length, written as rows into the 单据 table. Clear_Dj_Table False reuses that table as it
    ''' already stands.
    ''' </summary>
    Public Sub Find_sp(Optional ByVal InBkid() As Long = Nothing, Optional ByVal InSL() As Decimal = Nothing, Optional ByVal Clear_Dj_Table As Boolean = True)
        _InBkid = InBkid
        _InSL = InSL
        DGV.DataSource = Nothing

        Dim Sql_col_Hjcol As String = "品名"
        Dim Sql_col_hjcols() As String = {}
        Dim rec As OleDb.OleDbDataReader = Nothing
        Dim disp_text As String = ""

        '======处理
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ls_jh As String = ""
            Dim select_type As Boolean = False
            '************************************************************************
            If IsNothing(InBkid) = True Then


                ' Supplier mode needs a supplier. Returning here still runs the Finally block, so
                ' the cursor and the progress prompt are reset.
                If Uc_Gys1.GetBh = "" Then
                    MessageBox.Show("请先选择一个供应商!")
                    Exit Sub
                End If


                Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                btnreload.Visible = False
                '1 分析出进货记录，查出所有的进货商品
                Dim Select_type_str As String = cmbglfs.Text
                ' Mode one keeps each bkid's book进货折扣 row that has no later 日期 for the same bkid,
                ' which is its most recent record. It then keeps those rows whose 供应商编号 is the
                ' selected supplier code. Mode two matches bookinfo.其它属性2 against the supplier
                ' name.
                If Select_type_str = "同一商品按最后进货关联" Then
                    ls_jh = "select bkid,日期,供应商编号 from book进货折扣 t where not exists(select 1 from book进货折扣 where bkid=t.bkid   and 日期>t.日期)"
                    ls_jh = "select bkid from (" & ls_jh & ") as jhzk where jhzk.供应商编号 ='" & Replace(Uc_Gys1.GetBh(), "'", "''") & "'"
                Else
                    ls_jh = "select bkid from bookinfo where 其它属性2 ='" & Replace(Uc_Gys1.Getmc, "'", "''") & "'"
                End If

                ' select_type records whether ls_jh already ends in a WHERE clause, so the
                ' category filter below joins with AND rather than WHERE.
                select_type = True
            Else

                Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                btnreload.Visible = True
                Pangys.Visible = False
                ' The 单据 table is emptied and refilled with one row per bkid and its quantity.
                ' Price and discount are written as zero and the note as an empty string.
                If Clear_Dj_Table = True Then
                    CNmain.RunSql("delete * from 单据")
                    For i = 0 To InBkid.GetUpperBound(0)
                        CNmain.RunSql("insert into 单据 (bkid,数量,单价,折扣,备注) values (" & InBkid(i) & "," & InSL(i) & ",0,0,'')")
                    Next
                End If
                ls_jh = "select bkid from 单据"
                select_type = False

            End If
            '************************************************************************
            If CmbLb.Text <> "" Then
                Dim Sel_Str1 As String = ""

                Sel_Str1 = Sel_Str1 & " select bkid from bookinfo where  [类别] in ( " & OC_Get_lb_Son(CmbLb.Text, "商品") & ")"

                ' Example: the supplier query gives "... where 其它属性2='X' and bkid in (...)", while
                ' the 单据 query gives "select bkid from 单据 where bkid in (...)".
                ls_jh = ls_jh & IIf(select_type, " and ", " where ") & "bkid in (" & Sel_Str1 & ")"
            End If

            Dim jh_str As String = ""
            Dim TJ_str As String = ""
            Dim XS_str As String = ""

            ' Without a date range, totals come from bookinfo.总销售数量 and 总进货数量. When one warehouse
            ' is chosen, sales are instead summed from 库存动态表 for that warehouse over all dates.
            If chktjsj.Checked = False Then
                '*****************************************************
                If cmbck.Text <> "" And cmbck.Text <> "所有仓库" Then
                    XS_str = "select bkid,sum(数量*-1) as 销售数量 from 库存动态表 "
                    XS_str = XS_str & " where  业务 in ( '" & YwDj_Type.Lsd & "','" & YwDj_Type.Pf_zsd & "') and bkid in (" & ls_jh & ")"
                    XS_str = XS_str & " and 仓库='" & Replace(cmbck.Text, "'", "''") & "'" ' 销售数量统计时带上仓库
                    XS_str = XS_str & " group by bkid"
                    TJ_str = "select bk.bkid,bk.条形码,bk.品名,bk.单位,bk.其它属性2,bk.单价,bk.出版社,bk.版次 ,bk.类别,bk.停用,xs.销售数量,bk.总进货数量 as 进货数量 from bookinfo as bk left join (" & XS_str & ") as xs  on bk.bkid=xs.bkid  where bk.bkid in (" & ls_jh & ")"
                Else
                    TJ_str = "select bkid,条形码,品名,单位,其它属性2,单价,出版社,版次 ,类别,停用,总销售数量 as 销售数量,总进货数量 as 进货数量 from bookinfo where bkid in (" & ls_jh & ")"
                End If
                '*****************************************************

            Else
                ' With a date range, purchases sum 数量 for Jh_zsd rows, and sales sum 数量 times -1
                ' for Lsd and Pf_zsd rows; sales rows holding -3 and -2 give 5. Only sales are
                ' limited by warehouse.
                jh_str = "select bkid,sum(数量) as 进货数量 from 库存动态表 "
                jh_str = jh_str & " where 库存动态表.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                jh_str = jh_str & " and 业务 in ( '" & YwDj_Type.Jh_zsd & "') and bkid in (" & ls_jh & ")"
                jh_str = jh_str & " group by bkid"

                XS_str = "select bkid,sum(数量*-1) as 销售数量 from 库存动态表 "
                XS_str = XS_str & " where 库存动态表.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                XS_str = XS_str & " and 业务 in ( '" & YwDj_Type.Lsd & "','" & YwDj_Type.Pf_zsd & "') and bkid in (" & ls_jh & ")"
                If cmbck.Text <> "" And cmbck.Text <> "所有仓库" Then
                    XS_str = XS_str & " and 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                End If
                XS_str = XS_str & " group by bkid"

                '******************************************************
                TJ_str = "select jhzk.bkid,bk.条形码,bk.品名,bk.单位,bk.其它属性2,bk.单价,bk.出版社,bk.类别,bk.版次 ,bk.停用 from (" & ls_jh & ") as jhzk left join bookinfo as bk on jhzk.bkid=bk.bkid"
                TJ_str = "select jhzk.*,jhsl.进货数量 from (" & TJ_str & ") as jhzk left join (" & jh_str & ") as jhsl on jhzk.bkid=jhsl.bkid"
                TJ_str = "select jhzk.* ,salesl.销售数量 from (" & TJ_str & ") as jhzk left join (" & XS_str & ") as salesl on jhzk.bkid=salesl.bkid"
                '******************************************************
            End If
            Dim ck_str As String = ""
            ' Stock comes from bookinfo.数量 for all warehouses, or from book仓库 for the chosen
            ' warehouse.
            If cmbck.Text = "" Or cmbck.Text = "所有仓库" Then
                ck_str = "select bkid,数量 as 库存数量 from bookinfo where bkid in (" & ls_jh & ")"
            Else
                ck_str = "select bkid,数量 as 库存数量 from book仓库 where bkid in (" & ls_jh & ") and 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
            End If

            ' The 单据数量 column is created by aliasing 单价; its values are all set to DBNull in the
            ' loop below, so it starts empty.
            disp_text = "select jhzk.bkid,jhzk.条形码,jhzk.品名,jhzk.其它属性2,jhzk.出版社,jhzk.单位,jhzk.单价,ck.库存数量,jhzk.单价 as 单据数量,jhzk.进货数量,jhzk.销售数量,jhzk.类别,jhzk.版次 ,停用 from (" & TJ_str & ") as jhzk left join (" & ck_str & ") as ck on jhzk.bkid=ck.bkid"
            ' A numeric txtkcsl keeps only rows with stock at or below it; "5" keeps stock 5, 0 or
            ' -2. Rows whose stock join found nothing give null, which the comparison does not
            ' keep.
            If IsNumeric(txtkcsl.Text) Then disp_text = disp_text & " where ck.库存数量 <=" & CDec(txtkcsl.Text)

            disp_text = disp_text & " order by jhzk.条形码"
            CNmain.RunSql(disp_text, rec)

            '=====显示

            DT = New DataTable
            DT.Load(rec)
            ' The loop runs backwards so that RemoveAt does not shift rows that have not been
            ' checked yet; rows flagged 停用 are dropped.
            For i = DT.Rows.Count - 1 To 0 Step -1
                If DT.Rows(i).Item("停用") = True Then
                    DT.Rows.RemoveAt(i)
                End If
            Next
            Dim hjgysmc As String = Uc_Gys1.Getmc()

            ' Both columns are inserted at position 0; 序号 goes second, so the final order is 序号,
            ' 供应商, then the query columns.
            DT.Columns.Add("供应商", GetType(String)).SetOrdinal(0)
            DT.Columns.Add("序号", GetType(Long)).SetOrdinal(0)
            For i = 0 To DT.Rows.Count - 1
                DT.Rows(i).Item("序号") = i + 1
                ' A selected supplier's name fills every row. With no name, as can happen when
                ' arrays were passed in, each row takes the supplier from its own 其它属性2, which is
                ' removed once it has been copied.
                DT.Rows(i).Item("供应商") = If(hjgysmc <> "", hjgysmc, DT.Rows(i).Item("其它属性2"))
                DT.Rows(i).Item("单据数量") = System.DBNull.Value
            Next
            DT.Columns.Remove("其它属性2")
            ' Passed quantities are matched to rows by bkid. The inner loop stops at the first
            ' match, so a bkid repeated in InBkid takes its first quantity.
            If Not IsNothing(InSL) Then
                For i = 0 To DT.Rows.Count - 1
                    Dim id_tmp As Integer = OC_DbFiledVal_Ret_LongVal(DT.Rows(i).Item("bkid"))
                    For j = 0 To InSL.GetUpperBound(0)
                        If id_tmp = InBkid(j) Then
                            DT.Rows(i).Item("单据数量") = InSL(j)
                            Exit For
                        End If
                    Next
                Next
            End If

            ' CLass_Dgv binds DT to DGV, using 品名 as the summary label column with no summed
            ' columns, and adds row numbers. The table name made from the form and grid names
            ' serves as its key.
            CLass_Dgv.T_Dt = DT
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sql_col_Hjcol
            CLass_Dgv.T_Sumcol_hjcols = Sql_col_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_Dt_To_Dgv()

            '***************************
            DGV.Controls.Add(Me.CmbGys)
            Fill_gys_Cmb_bh_mc(Nothing, CmbGys)
            CmbGys.Visible = False

            ' Every column except 单据数量 and 供应商 is locked, since these two are the only values
            ' startcreat reads as user input.
            DGV.ReadOnly = False
            For i = 0 To DGV.Columns.Count - 1
                Dim tmp_ColName As String = DGV.Columns(i).Name
                If tmp_ColName = "单据数量" Or tmp_ColName = "供应商" Then
                Else
                    DGV.Columns(i).ReadOnly = True
                End If
            Next

            ' Sets the total label from scratch; later edits adjust it step by step through
            ' JE_Row_Chg.
            Hj()

            YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)
        Catch ex As Exception
            ' Any failure in building, loading or binding the query ends here. DGV then stays
            ' empty, because its DataSource was cleared at the start.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        Finally
            '======关闭连接
            If Not IsNothing(rec) Then rec.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()

        End Try


    End Sub
    ''' <summary>
    ''' Adds up 单据数量 over every grid row into LBhjsl. JE_Row_Chg later reads that label back as its
    ''' starting value, so the label must hold a number.
    ''' </summary>
    Private Sub Hj()
        Dim sl As Decimal = 0

        For Each row As DataGridViewRow In DGV.Rows
            sl = sl + OC_DbFiledVal_Ret_DecimalVal(row.Cells("单据数量").Value)
        Next
        LBhjsl.Text = sl.ToString(OC_format_Num)

    End Sub

    ''' <summary>
    ''' Checks edits to 单据数量 before they are committed. Blank counts as 0. Text that is not numeric,
    ''' or a value above OC_Max_Val, cancels the edit and keeps the cell in edit mode.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating

        Dim myRow As Integer = e.RowIndex
        Dim cl_name As String = DGV.Columns(e.ColumnIndex).Name.ToString

        If cl_name = "单据数量" Then
            Try

                Dim tmp_newval As Decimal = 0
                If e.FormattedValue.ToString = "" Then
                    tmp_newval = 0
                ElseIf IsNumeric(e.FormattedValue.ToString) = False Then
                    MessageBox.Show("请录入数值!")
                    e.Cancel = True
                    Exit Sub
                Else
                    tmp_newval = CDec(e.FormattedValue.ToString)
                End If

                ' The old value is read before the new one is written into the cell, so the total
                ' can be adjusted by the difference.
                Dim tmp_sousl As Decimal = 0
                If IsNumeric(DGV.Rows(e.RowIndex).Cells("单据数量").Value) Then
                    tmp_sousl = CDec(DGV.Rows(e.RowIndex).Cells("单据数量").Value)
                End If

                Dim dgv_name As String = DGV.Columns(e.ColumnIndex).Name.ToString

                If dgv_name = "单据数量" Then
                    If tmp_newval > OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True
                        Exit Sub
                    End If
                    DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = tmp_newval
                End If
                '==================================
                JE_Row_Chg(3, DGV.Rows(e.RowIndex), tmp_sousl)

            Catch ex As Exception
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Entering a 供应商 cell lays CmbGys over the cell's on-screen rectangle with the grid's font;
    ''' any other column hides it. Any exception, such as no current cell, is ignored and leaves the
    ''' combo unchanged.
    ''' </summary>
    Private Sub DGV_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.CurrentCellChanged
        Try
            Dim ColumnIndex As Integer = DGV.CurrentCell.ColumnIndex

            If ColumnIndex = DGV.Columns("供应商").Index Then
                ' The flag stops the TextChanged handler from writing the value just loaded back
                ' into the cell.
                cmb_chg_flag = False
                Dim m_StartRc As Rectangle = DGV.GetCellDisplayRectangle(DGV.CurrentCell.ColumnIndex, DGV.CurrentCell.RowIndex, True)
                Dim tmp_val As String = DGV.CurrentCell.Value.ToString
                CmbGys.Text = DGV.CurrentCell.Value.ToString
                CmbGys.Location = New Point(m_StartRc.Left, m_StartRc.Top)
                CmbGys.Width = m_StartRc.Width
                CmbGys.Height = m_StartRc.Height
                CmbGys.Font = DGV.DefaultCellStyle.Font
                CmbGys.Visible = True
                CmbGys.Focus()
                cmb_chg_flag = True

            Else
                CmbGys.Visible = False

            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmbGys_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGys.LostFocus
        CmbGys.Visible = False
    End Sub
    ''' <summary>
    ''' Each change to the combo text, whether typed or picked, is written into the current cell at
    ''' once.
    ''' </summary>
    Private Sub cmbgys_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGys.TextChanged
        If cmb_chg_flag = False Then Exit Sub
        If IsNothing(DGV.CurrentCell) Then Exit Sub

        DGV.CurrentCell.Value = CmbGys.Text
        ' The cell stays in edit mode under the combo; its edit box takes the same text, since
        ' Mono writes the box back into the cell when the cell is left (Windows only a changed box).
        DGV.RefreshEdit()

    End Sub
    ''' <summary>
    ''' Scrolling or resizing columns moves the cell away from the combo, so the combo is hidden
    ''' rather than left over a different cell.
    ''' </summary>
    Private Sub dgv_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV.Scroll
        CmbGys.Visible = False
    End Sub

    Private Sub dgv_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DGV.ColumnWidthChanged
        CmbGys.Visible = False
    End Sub

    '******************************************************************************
    '******************************************************************************
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Sousl As Decimal)
        ' Recolours the changed row's 单据数量 cell before the total is adjusted.
        CLass_Dgv.DgvRow_Row_Set_Color(dr, "单据数量")
        '===================================================================
        Dim je As Decimal = 0
        Dim sl As Decimal = 0
        If IsNumeric(LBhjsl.Text) Then sl = CDec(LBhjsl.Text)

        Select Case Row_Proc
            Case 1
                je = CDec(dr.Cells("单据数量").Value)
                LBhjsl.Text = (sl + je).ToString(OC_format_Num)

            Case 3 '修改
                je = CDec(dr.Cells("单据数量").Value)
                LBhjsl.Text = (sl - Sousl + je).ToString(OC_format_Num)

            Case 2 '删除行
                je = Sousl
                LBhjsl.Text = (sl - je).ToString(OC_format_Num)

            Case 4 '全部删除
                LBhjsl.Text = 0.ToString(OC_format_Num)

            Case 5 '进行综合统计
                sl = 0
                For i = 0 To DGV.Rows.Count - 1
                    sl = sl + DGV.Rows(i).Cells("单据数量").Value
                Next
                ' Unlike the other cases, this writes the total without OC_format_Num.
                LBhjsl.Text = sl.ToString

        End Select
    End Sub

    '=================================显示存货档案========================
    Private Sub btnlooksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksp.Click
        Look_Doc()
    End Sub

    ''' <summary>
    ''' Opens the product record for the current row's bkid.
    ''' </summary>
    Private Sub Look_Doc()

        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim BKid As Long = CLng(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value)
        Dim sp As New Class_SP

        sp.OPEN_window_SP_Look(BKid)


    End Sub
    Private Sub BtnCreatDJ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCreatDJ.Click
        startcreat(False)
    End Sub
    Private Sub btncreat_th_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btncreat_th.Click
        startcreat(True)

    End Sub
    ''' <summary>
    ''' Th_Flag False creates purchase orders and True creates return orders. Only rows with a
    ''' non-zero 单据数量 count. Each such row must name an existing supplier, or the whole run stops
    ''' before any order is made.
    ''' </summary>
    Private Sub startcreat(ByVal Th_Flag As Boolean)
        Dim Gys_str As String = ""
        Dim gys_arr() As String = Nothing
        Dim gys_arr_count As Integer = -1
        Dim Flag_has_Sl As Boolean = False

        If DGV.Rows.Count = 0 Then
            MessageBox.Show("请先统计商品!")
            Exit Sub
        End If
        '========================================================
        '检查供应商名称是否存在
        For i = 0 To DGV.Rows.Count - 1
            If OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("单据数量").Value) = 0 Then Continue For
            Flag_has_Sl = True
            If Not GYS.Check_Exist_Gysmc(DGV.Rows(i).Cells("供应商").Value) Then
                MessageBox.Show("表格第" & (i + 1).ToString & "行的供应商还没有选择 或是 供应商名称不正确！" & vbCrLf & "请鼠标点击供应商进行选择！")
                Exit Sub
            End If
            Gys_str = DGV.Rows(i).Cells("供应商").Value

            ' gys_arr grows by one each time Check_arr_samp_strval returns False for the name; one
            ' order window is opened per entry, in row order.
            If Check_arr_samp_strval(gys_arr, Gys_str) = False Then
                gys_arr_count = gys_arr_count + 1
                ReDim Preserve gys_arr(gys_arr_count)

                gys_arr(gys_arr_count) = Gys_str
            End If
        Next
        If Flag_has_Sl = False Then
            MessageBox.Show("请先录入单据数量!")
            Exit Sub
        End If

        For i = 0 To gys_arr_count
            Creat_JHD(gys_arr(i), Th_Flag)
        Next

    End Sub
    '进行分析处理
    Private Function Creat_JHD(ByVal gysmc As String, ByVal Th_Flag As Boolean) As Boolean
        '新建进货单
        If GetSL(gysmc) = False Then
            Return False
        End If

        Dim Fjh As Frmjh
        If Th_Flag = True Then
            Fjh = Creat_New_Windows_Cg_th("")
        Else
            Fjh = Creat_New_Windows_Cg_jh("")
        End If

        If IsNothing(Fjh) = True Then
            Return False
        End If

        Fjh.WindowState = FormWindowState.Normal
        Fjh.Uc_Gys1.SetMc(gysmc)
        ' A window whose IN_Add_SP call returns False is disposed, so no half-filled order stays
        ' open.
        If Fjh.IN_Add_SP(True, True) = False Then
            Fjh.Dispose()
            Return False

        End If
        Return True

    End Function
    '为进货单准备 库存数据
    Private Function GetSL(ByVal gysmc As String) As Boolean
        Dim sp As New Class_SP
        Dim gys_tmp As New Class_GYS
        Dim bh As String = gys_tmp.Get_Gys_BH(gysmc)
        IN_Rec_num = -1

        For Each dr As DataGridViewRow In DGV.Rows
            If IsNumeric(dr.Cells("单据数量").Value) = True Then
                If OC_DbFiledVal_Ret_DecimalVal(dr.Cells("单据数量").Value) = 0 Then Continue For
                If gysmc = dr.Cells("供应商").Value Then
                    IN_Rec_num = IN_Rec_num + 1
                    ReDim Preserve IN_bkid(IN_Rec_num)
                    ReDim Preserve IN_SL(IN_Rec_num)
                    ReDim Preserve IN_DJ(IN_Rec_num)
                    ReDim Preserve IN_ZK(IN_Rec_num)

                    IN_bkid(IN_Rec_num) = dr.Cells("bkid").Value
                    IN_SL(IN_Rec_num) = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("单据数量").Value)
                    IN_DJ(IN_Rec_num) = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("单价").Value)
                    '=================统计折扣
                    IN_ZK(IN_Rec_num) = sp.Get_Gys_zk(IN_bkid(IN_Rec_num), bh, "进货折扣")

                End If
            End If
        Next

        ' False means no row had a quantity for this supplier.
        If IN_Rec_num = -1 Then Return False
        Return True
    End Function
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    '=================打印====================================================

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        '=======判断是否已经打开
        Dim prnFrm As frmprndgv = New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品补货", "")
        If IsNothing(prnFrm) OrElse prnFrm.IsDisposed = True Then Exit Sub

        prnFrm.ShowDialog()
        prnFrm.Dispose()


    End Sub

    Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelrow.Click
        Del_Row()
    End Sub
    ''' <summary>
    ''' Deletes selected rows bottom-up so the remaining indexes stay valid, taking each row's
    ''' quantity off the total first. If no row is selected, the current row is removed. Row numbers
    ''' are then rewritten.
    ''' </summary>
    Private Sub Del_Row()

        If MessageBox.Show("您确认要删除商品吗？", "删除提示", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub

        '====
        Dim del_yes As Boolean = False
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected = True Then
                JE_Row_Chg(2, DGV.Rows(i), OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("单据数量").Value))
                DGV.Rows.RemoveAt(i)
                del_yes = True
            End If
        Next
        If del_yes = False Then
            If Not DGV.CurrentRow Is Nothing Then
                JE_Row_Chg(2, DGV.CurrentRow, OC_DbFiledVal_Ret_DecimalVal(DGV.CurrentRow.Cells("单据数量").Value))
                DGV.Rows.Remove(DGV.CurrentRow)
                del_yes = True
            End If
        End If
        If del_yes = True Then
            CLass_Dgv.OC_Dgv_XH_rewrite()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
    End Sub

    ''' <summary>
    ''' After a supplier is picked, MsgBox returns 6 for Yes, 7 for No and 2 for Cancel. Because And
    ''' binds tighter than Or, Yes sets every row and No sets only the selected rows.
    ''' </summary>
    Private Sub BtnSelect_Gys_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelect_Gys.Click
        Using frm As FrmSelect_gys = New FrmSelect_gys(False, "")
        If frm.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim msb As Integer = MsgBox("选择的商品:" & vbCrLf & "是(Yes):所有商品" & vbCrLf & "否(No ):选中的商品" & vbCrLf & "取消(Cancel):返回", MsgBoxStyle.YesNoCancel)
        If msb = 2 Then Exit Sub
        For Each dr_tmp As DataGridViewRow In DGV.Rows
            If msb = 6 Or msb = 7 And dr_tmp.Selected = True Then
                dr_tmp.Cells("供应商").Value = frm.Uc_Gys1.Getmc
            End If
        Next
        End Using
    End Sub

    ''' <summary>
    ''' Runs the last query again using the kept 单据 table and quantities; btnreload is shown only
    ''' after an array-based load.
    ''' </summary>
    Private Sub btnreload_Click(sender As System.Object, e As System.EventArgs) Handles btnreload.Click
        Find_sp(_InBkid, _InSL, False)
    End Sub

    Private Sub btnsetgys_jh_history_all_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsetgys_jh_history_all.Click
        DGv_Fill_Gys_all()
    End Sub
    ''' <summary>
    ''' Overwrites every row's supplier with the text Get_SpJh_ALLGys_Mc_Text returns for its bkid;
    ''' quantities and the total are not changed.
    ''' </summary>
    Private Sub DGv_Fill_Gys_all()
        Dim sp As New Class_SP
        For Each dr_tmp As DataGridViewRow In DGV.Rows
            dr_tmp.Cells("供应商").Value = sp.Get_SpJh_ALLGys_Mc_Text(dr_tmp.Cells("bkid").Value)
        Next
    End Sub

    Private Sub btnsetgys_jh_history_last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsetgys_jh_history_last.Click

        DGv_Fill_Gys_last()
    End Sub
    ''' <summary>
    ''' Same as the method above, but uses Get_SpJh_LastGys_Mc_Text for each bkid.
    ''' </summary>
    Private Sub DGv_Fill_Gys_last()
        Dim sp As New Class_SP

        For Each dr_tmp As DataGridViewRow In DGV.Rows
            dr_tmp.Cells("供应商").Value = sp.Get_SpJh_LastGys_Mc_Text(dr_tmp.Cells("bkid").Value)
        Next
    End Sub

    Private Sub btnchgdhs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnchgdhs.Click
        Chg_SL()
    End Sub
    ''' <summary>
    ''' Applies one quantity rule to many rows. Rows are collected bottom-up: all rows, or the
    ''' selected ones, or else the current row. No rows gives an empty array, so the loop is skipped
    ''' and 0 rows is reported.
    ''' </summary>
    Private Sub Chg_SL()
        Using frm As New Frminput_Chg_SL(YwDj_Type.Jh_zsd)
        If IsNothing(frm) OrElse frm.IsDisposed = True Then Exit Sub

        If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim row_arr() As Integer = {}
        Dim row_num As Integer = -1
        Dim Flag_has_chg As Boolean = False
        Dim inputsl As Decimal = 0
        Dim tmpsl As Decimal = 0
        Dim newsl As Decimal = 0
        '1选择要修改的行
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If frm.OptRow_All.Checked = True Then
                row_num = row_num + 1
                ReDim Preserve row_arr(row_num)
                row_arr(row_num) = i
                Flag_has_chg = True
            ElseIf DGV.Rows(i).Selected = True Then
                row_num = row_num + 1
                ReDim Preserve row_arr(row_num)
                row_arr(row_num) = i
                Flag_has_chg = True
            End If
        Next

        If Flag_has_chg = False Then
            If Not DGV.CurrentRow Is Nothing Then
                row_num = row_num + 1
                ReDim Preserve row_arr(row_num)
                row_arr(row_num) = DGV.CurrentRow.Index
                Flag_has_chg = True
            End If
        End If
        For K = 0 To row_arr.GetUpperBound(0)
            Dim dr As DataGridViewRow = DGV.Rows(row_arr(K))
            tmpsl = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("单据数量").Value)
            '2加减乘除
            If frm.OptSL_New.Checked = True Then
                inputsl = CDec(frm.TxtSL.Text)
            End If
            If frm.OptSL_Add.Checked = True Then
                inputsl = CDec(frm.TxtSL.Text) + tmpsl
            End If
            If frm.OptSL_x.Checked = True Then
                inputsl = CDec(frm.TxtSL.Text) * tmpsl
            End If

            ' A value at or above OC_Max_Val stops the whole loop; rows already changed keep their
            ' new quantities and their share of the total.
            If inputsl < OC_Max_Val Then
                dr.Cells("单据数量").Value = inputsl
            Else
                MessageBox.Show("第 " & (dr.Index + 1).ToString & " 行的数量过大，修改失败！")
                Exit Sub
            End If
            '3网格重新计算
            JE_Row_Chg(3, dr, tmpsl)

        Next

        MessageBox.Show("已对 " & (row_arr.GetUpperBound(0) + 1) & " 行的商品做了数量修改。", "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Using

    End Sub


    ''' <summary>
    ''' Copies purchase quantity into order quantity for every row; a null purchase quantity clears
    ''' the cell.
    ''' </summary>
    Private Sub btndjsjhs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btndjsjhs.Click
        If MessageBox.Show("确认要将表格中的 【进货数量】 复制给 【单据数量】 ？", "数量", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        For Each dr_tmp As DataGridViewRow In DGV.Rows
            dr_tmp.Cells("单据数量").Value = dr_tmp.Cells("进货数量").Value
        Next
    End Sub

    ''' <summary>
    ''' Copies the sales quantity for the current statistics mode into 单据数量 for every row.
    ''' </summary>
    Private Sub btndjsxss_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btndjsxss.Click
        If MessageBox.Show("确认要将表格中的 【销售数量】 复制给 【单据数量】 ？", "数量", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        For Each dr_tmp As DataGridViewRow In DGV.Rows
            dr_tmp.Cells("单据数量").Value = dr_tmp.Cells("销售数量").Value
        Next
    End Sub

    ''' <summary>
    ''' Copies stock quantity into 单据数量 for every row; the stock figure is for the chosen warehouse
    ''' when one is selected.
    ''' </summary>
    Private Sub btndjskcs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btndjskcs.Click
        If MessageBox.Show("确认要将表格中的 【库存数量】 复制给 【单据数量】 ？", "数量", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        For Each dr_tmp As DataGridViewRow In DGV.Rows
            dr_tmp.Cells("单据数量").Value = dr_tmp.Cells("库存数量").Value
        Next
    End Sub
End Class
