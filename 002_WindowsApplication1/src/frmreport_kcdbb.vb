' Builds a stock comparison report between a stock warehouse (cmbck) and a sales warehouse
' (cmbsaleck). Find_sp_mx assembles one nested SQL query from product info, each warehouse's
' stock, the latest supplier and recent sales; it loads the result into Dt, adds two shortfall
' columns and hands the table to CLass_Dgv to fill DGV. Printing, the row-hiding menus, the
' product viewer and the transfer and purchase document builders all read the filled grid rather
' than querying again, so a search must run first. Find_SP_Window_FLag is the shared state that
' decides whether the product-filter control is shown and whether its conditions enter the query.
' Option Compare Text makes the file's string comparisons case-insensitive, including the Select
' Case checks on combo text and the supplier match in GetSL.
Option Compare Text
Imports System.Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyInData
Public Class frmreport_kcdbb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    Dim Work_State_str As String = ""
    ''' <summary>
    ''' Read through Find_SP_Window_FLag_SetAndRet by the UI handlers, because only the property
    ''' setter also refreshes the panel layout; Find_sp_mx reads the field directly to decide
    ''' whether to add product filter conditions.
    ''' </summary>
    Dim Find_SP_Window_FLag As Boolean = False '查找窗口

    Public Sub New()
        InitializeComponent()
        Call MyProg.Mdl_公共子程序.SetIcon(Me)
        ' When the permission check returns False, the form calls Close from inside its own
        ' constructor.
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_库存对比表", True, "") = False Then Me.Close()
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both warehouse combos are filled the same way; Find_sp_mx refuses to run until each has
        ' text.
        Call Fill_Ck(cmbck, "", False, True, True)
        Call Fill_Ck(cmbsaleck, "", False, True, True)
        Call MyProg.Mdl_公共子程序.Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        '填充 下拉选择
        cmbsaleck_kcsl.Items.Clear()
        ' The texts added here must match the Case labels in Find_sp_mx exactly. Any text that
        ' matches no label, including 所有商品, leaves that warehouse without a quantity filter.
        cmbsaleck_kcsl.Items.Add("所有商品")
        cmbsaleck_kcsl.Items.Add("等于0")
        cmbsaleck_kcsl.Items.Add("不等于0")
        cmbsaleck_kcsl.Items.Add("大于0")
        cmbsaleck_kcsl.Items.Add("大于等于0")
        cmbsaleck_kcsl.Items.Add("小于0")
        cmbsaleck_kcsl.Items.Add("小于等于0")
        cmbsaleck_kcsl.Text = "所有商品"
        cmbck_kcsl.Items.Clear()
        cmbck_kcsl.Items.Add("所有商品")
        cmbck_kcsl.Items.Add("等于0")
        cmbck_kcsl.Items.Add("不等于0")
        cmbck_kcsl.Items.Add("大于0")
        cmbck_kcsl.Items.Add("大于等于0")
        cmbck_kcsl.Items.Add("小于0")
        cmbck_kcsl.Items.Add("小于等于0")
        cmbck_kcsl.Text = "所有商品"

    End Sub

    Private Sub me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Applies the initial flag, which is False, through the setter so the filter control
        ' starts hidden and the panel shrinks to pandj's height.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub
    Private Sub btnfind_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_sp.Click
        ' Each click flips the flag, and the setter redraws the button text and the panel.
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal value As Boolean)
            Find_SP_Window_FLag = value
            ' Setting the property always redraws, even when the value does not change.
            Find_SP_Windows_Disp()
        End Set
    End Property

    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the panel tall enough to hold the filter control whenever that control changes
        ' size.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

    Private Sub Find_SP_Windows_Disp()
        If Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            ' When hidden, the panel only needs to be as tall as pandj. When shown, it is
            ' stretched to the filter control's bottom edge.
            Pan_find.Height = pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        End If
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        'Dt 与 打印的表格对应
        Dim i, j As Integer
        ' Columns 10–14 show short texts under a span header. For printing they are swapped for
        ' their column names and restored after the dialog. Columns past the grid's last column
        ' are skipped.
        Dim k As Integer = 10
        ' Example: a grid with 16 columns gives Z = 14, so columns 10 to 14 are swapped. A grid
        ' with 12 columns gives Z = 11, so only 10 and 11 are swapped.
        Dim Z As Integer = Math.Min(14, DGV.Columns.Count - 1)
        ' Sized to the full column count so the original header can be stored at the same index it
        ' came from.
        Dim arrColHeadText(0 To DGV.Columns.Count - 1) As String
        For i = k To Z
            arrColHeadText(i) = DGV.Columns(i).HeaderText
            DGV.Columns(i).HeaderText = DGV.Columns(i).Name
        Next
        Dim frmprndgv_inst As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "库存对比表", "")
        If frmprndgv_inst Is Nothing OrElse frmprndgv_inst.IsDisposed = True Then : GoTo 111 : End If
        ' The dialog is modal, so the headers stay swapped only while it is open; they are
        ' restored as soon as it closes.
        frmprndgv_inst.ShowDialog() : frmprndgv_inst.Dispose()
        For j = k To Z
            DGV.Columns(j).HeaderText = arrColHeadText(j)
        Next
111:
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp_mx()
    End Sub

    Private Function Check_Start_Find_Condition() As Boolean
        ' Always allows the search.
        Return True
    End Function
    Private Sub Find_sp_mx()
        ' Sumcol_Text and ColName_hj are passed to CLass_Dgv below as the label column and the
        ' columns to total.
        Dim Sumcol_Text As String = "品名"
        Dim SQLstr_sp_tj As String = "" : Dim myReader As OleDbDataReader = Nothing : Dim ColName_hj() As String = {"存货仓库的库存", "销售仓库的库存", "销售仓库对比销售数量的欠缺量", "存货仓库对比欠缺量的提货欠缺数", "销售数量"}
        Dim rq As Date
        Cursor = Cursors.WaitCursor
        Try
            ' Exit Sub inside Try still runs the Finally block, which resets the cursor and closes
            ' the prompt.
            If cmbck.Text = "" Then MessageBox.Show("请先选择存货仓库！") : Exit Sub
            If cmbsaleck.Text = "" Then MessageBox.Show("请先选择销售仓库！") : Exit Sub
            ' Quotes in the warehouse name are doubled so that the name stays inside the SQL
            ' string literal.
            Dim SQLstr_sale_kc As String = "select bkid from book仓库 where 仓库='" & Replace(cmbsaleck.Text, "'", "''") & "'"
            Select Case cmbsaleck_kcsl.Text : Case "等于0" : SQLstr_sale_kc &= " and [数量]=0 "
                Case "不等于0" : SQLstr_sale_kc &= " and [数量]<>0 "
                Case "大于0" : SQLstr_sale_kc &= " and [数量]>0 "
                Case "大于等于0" : SQLstr_sale_kc &= " and [数量]>=0 "
                Case "小于0" : SQLstr_sale_kc &= " and [数量]<0 "
                Case "小于等于0" : SQLstr_sale_kc &= " and [数量]<=0 "
                ' For 所有商品 the subquery is discarded, so no bkid-in clause is added for this
                ' warehouse.
                Case Else : SQLstr_sale_kc = ""
            End Select
            Dim SQLstr_ck_kc As String = "select bkid from book仓库 where 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
            Select Case cmbck_kcsl.Text
                Case "等于0" : SQLstr_ck_kc &= " and [数量]=0 "
                Case "不等于0" : SQLstr_ck_kc &= " and [数量]<>0 "
                Case "大于0" : SQLstr_ck_kc &= " and [数量]>0 "
                Case "大于等于0" : SQLstr_ck_kc &= " and [数量]>=0 "
                Case "小于0" : SQLstr_ck_kc &= " and [数量]<0 "
                Case "小于等于0" : SQLstr_ck_kc &= " and [数量]<=0 "
                Case Else : SQLstr_ck_kc = ""
            End Select
            Dim Find_SP_Add_Flag As Boolean = False
            '========Bookinfo 商品基础信息表   加过滤条件
            Dim SQLstr_Bookinfo_sp As String = "select bkid,条形码,品名,[类别],[单位],单价,进货折扣,最后进货价,出版社 from bookinfo "
            If Find_SP_Window_FLag = True Then
                ' The filter control builds its condition text from its own fields; it also
                ' receives the sales warehouse's quantity choice.
                SQLstr_sp_tj = UC_find_windows_sp1.Get_SQLstr(cmbsaleck_kcsl.Text, "")
            End If
            If SQLstr_sp_tj <> "" Then
                Find_SP_Add_Flag = True
                SQLstr_Bookinfo_sp &= " where (" & SQLstr_sp_tj & ")"
            End If
            If SQLstr_sale_kc <> "" Then
                ' IIf picks " where " for the first condition and " and " after that. Example:
                ' with filter text and a sales-warehouse choice of 大于0 the result is ... where
                ' (filter) and bkid in (select bkid from book仓库 where 仓库='X' and [数量]>0 ).
                SQLstr_Bookinfo_sp &= IIf(Find_SP_Add_Flag = True, " and ", " where ") & "bkid in (" & SQLstr_sale_kc & ")"
                Find_SP_Add_Flag = True
            End If
            If SQLstr_ck_kc <> "" Then
                SQLstr_Bookinfo_sp &= IIf(Find_SP_Add_Flag = True, " and ", " where ") & "bkid in (" & SQLstr_ck_kc & ")"
                Find_SP_Add_Flag = True
            End If
            '取 ck 、 salck 都有商品
            Dim SQLstr_hz1_p1 As String = "select sp.*,ckkc.数量 as 存货仓库的库存 from (" & SQLstr_Bookinfo_sp & ") sp left join book仓库 ckkc on sp.bkid=ckkc.bkid where 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
            Dim SQLstr_hz1_p2 As String = "select ckkc.*,salekc.数量 as 销售仓库的库存 from (" & SQLstr_hz1_p1 & ") ckkc left join book仓库 salekc on ckkc.bkid=salekc.bkid where 仓库='" & Replace(cmbsaleck.Text, "'", "''") & "'"
            ' The correlated subquery keeps, for each bkid, the purchase-discount record with the
            ' latest 日期, then joins it to supplier info to get the supplier name.
            Dim SQLstr_gys As String = "select jhdj.bkid,gysxx.供应商 from book进货折扣 jhdj left join 供应商信息 gysxx on jhdj.供应商编号=gysxx.供应商编号 where jhdj.日期=(select max(t.日期) from book进货折扣 t where t.bkid=jhdj.bkid) "
            '取最近的一个供应商
            Dim SQLstr_hz1_p4 As String = "select salekc.*,gys.供应商 from (" & SQLstr_hz1_p2 & ") salekc left join (" & SQLstr_gys & ") gys on salekc.bkid=gys.bkid  "
            '销售数量 
            rq = Now()
            ' Nudday sets the sales window in days counted back from now. Example: 30 covers the
            ' last 30 days up to the current moment.
            Dim SaleSl_Begin_Rq As Date = rq.AddDays(Nudday.Value * -1)
            ' Each quantity is negated before summing, so 销售数量 has the opposite sign of the stored
            ' movement quantities.
            Dim SQLstr_SaleSL As String = "select bkid,sum(数量*-1) as 销售数量  from 库存动态表   "
            SQLstr_SaleSL &= " where [日期] between ###" & SaleSl_Begin_Rq.ToString(WindowsApplication1.OC_format_DateTime) & "### and ###" & rq.ToString(WindowsApplication1.OC_format_DateTime) & "###"
            ' Only movements whose 业务 is one of these two document types, in the sales warehouse,
            ' count toward 销售数量.
            SQLstr_SaleSL &= "  and 业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Pf_zsd & "') "
            SQLstr_SaleSL &= "  and 仓库='" & Replace(cmbsaleck.Text, "'", "''") & "'"
            SQLstr_SaleSL &= " group by bkid "
            '最后指明字段
            Dim SQLstr_hz1 As String = "select sp.bkid,sp.[条形码],sp.[品名],sp.[类别],sp.[单位],sp.单价,sp.进货折扣,sp.最后进货价,sp.出版社 "
            SQLstr_hz1 &= " ,sp.销售仓库的库存 ,salesl.销售数量"
            SQLstr_hz1 &= ",sp.存货仓库的库存,供应商"
            ' Left join, so products without sales in the window keep their row, with a null 销售数量.
            SQLstr_hz1 &= " from (" & SQLstr_hz1_p4 & ") sp left join (" & SQLstr_SaleSL & ") salesl on sp.bkid=salesl.bkid "
            SQLstr_hz1 &= " order by sp.bkid"
            '最后取出的数据，对其中的每个数值行进行判断.满足条件的显示，不满足条件的删除。 
            '处理数据
            Mdl_prompt.Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            '筛选 库存的数量   

            CNmain.RunSql(SQLstr_hz1.ToString(), myReader)
            ' After loading, columns are inserted so that the table reads 序号 0, bkid 1 through 出版社
            ' 9, sales stock 10, sales 11, sales shortfall 12, stock-warehouse stock 13, pick
            ' shortfall 14 and supplier 15. Each SetOrdinal uses the count taken after its own
            ' Add, for example 15 - 3 = 12. The span headers below rely on indexes 10 to 14.
            Dt = New DataTable
            Dt.Load(myReader)
            '======="添加序号列"
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            '添加 统计列
            Dt.Columns.Add("销售仓库对比销售数量的欠缺量", GetType(Decimal)).SetOrdinal(Dt.Columns.Count - 3)
            '添加 统计列
            Dt.Columns.Add("存货仓库对比欠缺量的提货欠缺数", GetType(Decimal)).SetOrdinal(Dt.Columns.Count - 2)
            '对欠缺量进行处理 
            Dim Temp_Decimal As Decimal = 0 : Dim sale_sl_decimal As Decimal = 0 : Dim sale_kc_decimal As Decimal = 0
            ' Nulls from the left joins fail IsNumeric and count as 0. Example: sales 30 and sales
            ' stock 12 give a shortfall of 18; stock-warehouse stock 5 then gives a pick shortfall
            ' of 13. With stock 20 the result is -2, and the cell is stored as null.
            For i As Integer = 0 To Dt.Rows.Count - 1
                Dt.Rows(i).Item("序号") = i + 1
                If IsNumeric(Dt.Rows(i).Item("销售数量")) = True Then
                    sale_sl_decimal = Dt.Rows(i).Item("销售数量")
                Else
                    sale_sl_decimal = 0
                End If
                If IsNumeric(Dt.Rows(i).Item("销售仓库的库存")) = True Then
                    sale_kc_decimal = Dt.Rows(i).Item("销售仓库的库存")
                Else
                    sale_kc_decimal = 0
                End If
                Temp_Decimal = sale_sl_decimal - sale_kc_decimal

                ' A shortfall of zero or less is stored as DBNull, so the cell reads as
                ' non-numeric. The hide menus and GetSL rely on that to skip the row.
                Dt.Rows(i).Item("销售仓库对比销售数量的欠缺量") = IIf(Temp_Decimal <= 0, DBNull.Value, Temp_Decimal)
                If IsNothing(Dt.Rows(i).Item("销售仓库对比销售数量的欠缺量")) = False Then
                    '对 最后的欠缺数进行处理：欠缺数-存货仓库的库存量==》 存货仓库对比欠缺量的提货欠缺数
                    If IsNumeric(Dt.Rows(i).Item("销售仓库对比销售数量的欠缺量")) = True Then
                        sale_sl_decimal = Dt.Rows(i).Item("销售仓库对比销售数量的欠缺量")
                    Else
                        sale_sl_decimal = 0
                    End If
                    If IsNumeric(Dt.Rows(i).Item("存货仓库的库存")) = True Then
                        sale_kc_decimal = Dt.Rows(i).Item("存货仓库的库存")
                    Else
                        sale_kc_decimal = 0
                    End If
                    Temp_Decimal = sale_sl_decimal - sale_kc_decimal
                    Dt.Rows(i).Item("存货仓库对比欠缺量的提货欠缺数") = IIf(Temp_Decimal <= 0, DBNull.Value, Temp_Decimal)
                End If
            Next

            ' All T_ settings are assigned before OC_DT_Add_SumRow and OC_Dt_To_Dgv are called, in
            ' that order.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = ColName_hj
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            CLass_Dgv.OC_Dt_To_Dgv()
            ' Runs after the grid is filled, because it acts on DGV's columns by name.
            Call Check_Qx() '使用 员工权限 设置 表格。
            DGV.ReadOnly = True
            ' Existing span information is cleared before the spans below are added. The taller
            ' fixed header height leaves room for a span title above the short column texts.
            DGV.ColumnHeadersHeight = 80 : DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing : DGV.ClearSpanInfo()
            ' Each group is added only if the grid has enough columns. Columns 10 to 12 sit under
            ' the sales warehouse name and 13 to 14 under the stock warehouse name, matching the
            ' table layout built above.
            If DGV.Columns.Count - 1 >= 12 Then
                DGV.AddSpanHeader(10, 3, cmbsaleck.Text)
                DGV.Columns(10).HeaderText = "库存"
                DGV.Columns(11).HeaderText = "销售数"
                DGV.Columns(12).HeaderText = "库存-销售数"
            End If
            If DGV.Columns.Count - 1 >= 14 Then
                DGV.AddSpanHeader(13, 2, cmbck.Text)
                DGV.Columns(13).HeaderText = "库存"
                DGV.Columns(14).HeaderText = "库存-销售数"
            End If
        Catch ex As Exception : MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical) : Finally : If IsNothing(myReader) = False Then : myReader.Close() : End If : Cursor = Cursors.Default : Call Mdl_prompt.Prompt_Proc_Close() : End Try
    End Sub
    Private Sub Check_Qx()
        Dim hide_Col_Name_arr() As String = {}
        ' The stock-warehouse stock column is passed to the shared permission routine in its
        ' disable list.
        Dim disable_Col_Name_arr() As String = {"存货仓库的库存"}
        Call MyProg.Mdl_公共子程序.Set_DGV_YgQx(DGV, hide_Col_Name_arr, disable_Col_Name_arr)
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Header clicks are handed to CLass_Dgv, which owns the grid binding.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click

        Dim frmDgvMenu_inst As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        ' The menu form is positioned at the mouse pointer and disposed as soon as it closes.
        With frmDgvMenu_inst : .Left = MousePosition.X : .Top = MousePosition.Y : .ShowDialog() : .Dispose() : End With
    End Sub

    Private Sub 显示有欠缺的商品ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示有欠缺的商品ToolStripMenuItem.Click
        ' Walks backwards so that each RemoveAt leaves the rows not yet visited at their indexes;
        ' the last grid row is never checked. Rows whose shortfall cell is null are removed, and
        ' the numbering is then rewritten.
        For i As Integer = DGV.Rows.Count - 2 To 0 Step -1
            If IsNumeric(DGV.Rows(i).Cells("销售仓库对比销售数量的欠缺量").Value) = False Then
                DGV.Rows.RemoveAt(i)
            End If
        Next
        CLass_Dgv.OC_Dgv_XH_rewrite()

    End Sub

    Private Sub 显示不够提货的商品ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示不够提货的商品ToolStripMenuItem.Click
        ' Same backward removal as above, keyed on the pick-shortfall column instead.
        For i As Integer = DGV.Rows.Count - 2 To 0 Step -1
            If IsNumeric(DGV.Rows(i).Cells("存货仓库对比欠缺量的提货欠缺数").Value) = False Then
                DGV.Rows.RemoveAt(i)
            End If
        Next
        CLass_Dgv.OC_Dgv_XH_rewrite()

    End Sub

    Private Sub btnlooksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksp.Click
        Look_Doc()
    End Sub
    Private Sub Look_Doc()
        If DGV.CurrentRow Is Nothing Then MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information) : Exit Sub
        Dim SP_MyClass As New Class_SP
        ' Opens the product viewer for the bkid in the current row; with no current row the method
        ' stops earlier with a message.
        SP_MyClass.OPEN_window_SP_Look(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value)

    End Sub

    Private Sub 生成库存转仓单ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 生成库存转仓单ToolStripMenuItem.Click
        Creat_ZCD()

    End Sub

    Private Sub 生成进货单ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 生成进货单ToolStripMenuItem.Click
        Cread_Data()
    End Sub
    Private Sub Cread_Data()

        ' The dialog offers the three quantity columns, and the chosen text in cmblb is later used
        ' directly as a grid column name.
        Using SelectInfo As New FrmSelect_Info("进货数:", "销售数量", New String() {"销售数量", "销售仓库对比销售数量的欠缺量", "存货仓库对比欠缺量的提货欠缺数"})
        If SelectInfo.ShowDialog = DialogResult.Cancel Then Exit Sub
        Dim YorN As Integer = MsgBox("选择的商品:" & vbCrLf & "是(Yes):所有商品" & vbCrLf & "否(No ):选中的商品" & vbCrLf & "取消(Cancel):返回", MsgBoxStyle.YesNoCancel)

        If YorN = MsgBoxResult.Cancel Then Exit Sub
        Dim Index As Integer
        Dim bkid_arr() As Long = Nothing
        Dim arr_sl() As Decimal = Nothing

        Index = -1
        For Each row As DataGridViewRow In DGV.Rows()
            ' Yes takes every grid row and No takes only the selected rows; Cancel has already
            ' returned.
            If YorN = MsgBoxResult.Yes Or (YorN = MsgBoxResult.No And row.Selected = True) Then '生成单据的开始
                ' Rows whose bkid converts to 0 are skipped, so they never reach the purchase
                ' document.
                If OC_DbFiledVal_Ret_IntegetVal(row.Cells("bkid").Value) <> 0 Then
                    Index += 1
                    ' The arrays grow by one slot per accepted row, so bkid_arr and arr_sl stay
                    ' the same length and index-aligned.
                    ReDim Preserve bkid_arr(Index)
                    ReDim Preserve arr_sl(Index)

                    bkid_arr(Index) = row.Cells("bkid").Value
                    arr_sl(Index) = OC_DbFiledVal_Ret_DecimalVal(row.Cells(SelectInfo.cmblb.Text).Value)
                End If
            End If
        Next
        ' Index stays -1 when no row qualified, and then no purchase window opens.
        If Index = -1 Then
            MessageBox.Show("没有商品需要生成单据！")
        Else
            Creat_New_Windows_jh_bh(bkid_arr, arr_sl, "")
        End If
        End Using
    End Sub
    Private Function Creat_ZCD() As Boolean
        Using SelectInfo As New FrmSelect_Info("进货数:", "销售数量", New String() {"销售数量", "销售仓库对比销售数量的欠缺量", "存货仓库对比欠缺量的提货欠缺数"})
        If SelectInfo.ShowDialog = DialogResult.Cancel Then Return False
        Dim ColNameSL_str As String = SelectInfo.cmblb.Text
        If ColNameSL_str = "" Then Return False
        ' GetSL has to fill IN_bkid and IN_SL before the transfer form is created, and it returns
        ' False when no row has a non-zero quantity.
        If GetSL(ColNameSL_str, Nothing) = False Then Return False
        Dim frmkczc_inst As New frmkczc(True)
        If frmkczc_inst Is Nothing OrElse frmkczc_inst.IsDisposed = True Then Return False
        ' When the transfer form cannot enter its add state it is disposed and nothing is added.
        If frmkczc_inst.Set_Window_Work_State("新增") = False Then : frmkczc_inst.Dispose() : Return False : End If
        frmkczc_inst.Show()
        ' Stock moves out of the stock warehouse and into the sales warehouse. Both combos are set
        ' after Show and before IN_Add_SP is called.
        frmkczc_inst.cmbckout.Text = cmbck.Text
        frmkczc_inst.cmbckin.Text = cmbsaleck.Text
        If frmkczc_inst.IN_Add_SP() = False Then
            frmkczc_inst.Dispose() : Return False
        End If
        Return True
        End Using
    End Function
    Private Function GetSLColName() As String

        Dim frmselect_SL_inst As New Frmselect_SL
        frmselect_SL_inst.cmbSLtype.Items.Clear()
        frmselect_SL_inst.cmbSLtype.Items.Add("销售数量")
        frmselect_SL_inst.cmbSLtype.Items.Add("销售仓库对比销售数量的欠缺量")
        frmselect_SL_inst.cmbSLtype.Items.Add("存货仓库对比欠缺量的提货欠缺数")
        ' Returns the chosen column name, or "" when the dialog does not end with OK.
        If frmselect_SL_inst.ShowDialog = DialogResult.OK Then
            Return frmselect_SL_inst.cmbSLtype.Text
        End If
        Return ""
    End Function
    Private Function GetSL(ByVal ColName_SL As String, ByVal gysmc As String) As Boolean
        ' Resets the shared count to -1 so the arrays are rebuilt from scratch on every call.
        IN_Rec_num = -1
        For I As Integer = 0 To DGV.Rows.Count - 2
            ' Non-numeric cells, such as the null shortfalls, and zero values are skipped;
            ' negative values are still collected. Example: cells 5, 0 and null give one entry,
            ' and IN_Rec_num ends at 0.
            If IsNumeric(DGV.Rows(I).Cells(ColName_SL).Value) Then
                If CDec(DGV.Rows(I).Cells(ColName_SL).Value) = 0 Then
                    Continue For
                End If
                ' Comparing a String with Nothing in VB is also true for "", so Nothing or an
                ' empty supplier means no supplier filter. Any other supplier name must match the
                ' row's 供应商 without regard to case.
                If gysmc = Nothing OrElse gysmc = DGV.Rows(I).Cells("供应商").Value Then
                    IN_Rec_num = IN_Rec_num + 1
                    ReDim Preserve IN_bkid(IN_Rec_num)
                    ReDim Preserve IN_SL(IN_Rec_num)
                    IN_bkid(IN_Rec_num) = DGV.Rows(I).Cells("bkid").Value
                    IN_SL(IN_Rec_num) = CDec(DGV.Rows(I).Cells(ColName_SL).Value)

                End If
            End If
        Next I
        If IN_Rec_num = -1 Then Return False
        Return True
    End Function
    Private Sub btnhiderow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhiderow.Click
        ' Both buttons open their context menu at the mouse pointer; the menu items do the actual
        ' work.
        ContextMenuStrip_HideRow.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub BtnCreatDJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreatDJ.Click
        ContextMenuStrip_CreadDJ.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only right-clicks are passed on to the shared grid routine.
            Call Mdl_公共子程序.proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
