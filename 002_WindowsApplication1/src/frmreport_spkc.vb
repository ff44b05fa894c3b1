' Lists stock per product for the whole store, every warehouse side by side, or one warehouse, and
' lets the user print the result. Find_sp builds an OleDb SELECT from the search control, the
' warehouse, the price column and the grouping choice. It hands the reader to the shared
' Class_SQLRD_DT_DGV helper, which fills Dt, adds subtotal and total rows and binds the grid.
' After binding, Find_sp hides product rows if asked, styles subtotal rows, applies the column
' permissions in Check_Qx and merges each quantity/amount pair under one span header. Printing
' either sends the grid to frmprndgv or copies it into a DataSet for a FastReport template.
Option Compare Text
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.Fastreport_Prn
Public Class frmreport_spkc
    ''' <summary>
    ''' Shared by Find_sp, which fills it, and by the header click handler, which passes clicks to
    ''' it. It keeps the state of the last query between events.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        ' The form is closed as soon as it is built when the user lacks the right to this report.
        If OC_Check_Ygqx("报表_商品库存查询", True, "") = False Then
            Me.Close()
        End If
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The search control is filled first and the panel is then sized to its bottom edge, so
        ' the panel fits however tall the control became.
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        UC_find_windows_sp1_Resize(Me, Nothing)

        Fill_Ck(cmbck, "", True, True, True)
        cmbck.Items.Add("仓库合计")
        cmbck.Text = "仓库合计"

        cmbdj.Items.Clear()
        cmbdj.Items.Add("单价")
        ' Each entry here is used as a bookinfo column name in Find_sp. The cost and last-purchase
        ' prices are offered only to users allowed to see purchase prices.
        If OC_Check_Ygqx("查看进货价", False, "") Then
            cmbdj.Items.Add("成本单价")
            cmbdj.Items.Add("最后进货价")
        End If
        cmbdj.Text = "单价"

        cmbflhz.Items.Clear()
        cmbflhz.Items.Add("无")
        cmbflhz.Items.Add("类别")
        cmbflhz.Items.Add("出版社")
        cmbflhz.Items.Add("微商城分类")
        cmbflhz.Text = "无"

    End Sub

    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
    End Sub

   
    ''' <summary>
    ''' The span headers from Find_sp set every pair to the same 数量/金额 text. From column 12 onward
    ''' the print uses the column names (aliases such as 库存数量 or A_数量), so the printout can tell
    ''' columns apart, and the headers are restored afterwards.
    ''' </summary>
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        '设置打印时的列头
        Dim x_ys As Integer = 12
        Dim Col_Max As Integer = DGV.Columns.Count - 1
        Dim old_Text(DGV.Columns.Count - 1) As String
        For i As Integer = x_ys To Col_Max
            old_Text(i) = DGV.Columns(i).HeaderText
            DGV.Columns(i).HeaderText = DGV.Columns(i).Name
        Next

        '开始打印
        Dim PrnDoc As New frmprndgv(DGV, Get_Tab_Dgv_Name, "商品库存查询", "")
        ' Stops if the print form could not be built or closed itself while loading.
        If PrnDoc Is Nothing OrElse PrnDoc.IsDisposed = True Then Exit Sub
        PrnDoc.ShowDialog()
        PrnDoc.Dispose()

        '还原打印时的列头
        For i As Integer = x_ys To Col_Max
            DGV.Columns(i).HeaderText = old_Text(i)
        Next
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        
        Find_sp()

    End Sub
    Public Sub Find_sp()
        ' Holds the grouping column given to the helper; it falls back to 类别 when there is no
        ' grouping, though subtotals are then skipped.
        Dim str_fzhz As String = "类别"
        Dim sumcols() As String
        Dim reader As OleDb.OleDbDataReader = Nothing

        Dim CkName As String = cmbck.Text
        Dim i As Integer
        If CkName = "所有仓库" Then
            ' The index is kept as a string that starts at -1, so the first increment turns it
            ' into 0. With 3 warehouses the upper bound 2 gives 2*2+1 = 5, that is six slots:
            ' A_数量, A_金额, B_数量, B_金额, C_数量, C_金额. These are the columns the helper totals.
            Dim str_col As String = -1
            ReDim sumcols(SysVal_Ck_Info.GetUpperBound(0) * 2 + 1)
            For i = 0 To SysVal_Ck_Info.GetUpperBound(0)
                str_col = str_col + 1
                sumcols(str_col) = SysVal_Ck_Info(i).CkName & "_数量"
                str_col = str_col + 1
                sumcols(str_col) = SysVal_Ck_Info(i).CkName & "_金额"
            Next
        Else
            sumcols = {"库存数量", "库存金额"}
        End If

        Dim SQLstr As String = ""

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim _s_str As String = ""
            Dim _s_str2 As String = ""

            ' The search control returns only a condition (possibly empty) and no WHERE keyword.
            ' It is wrapped in brackets below so that its ORs cannot bind with the zero filter.
            SQLstr = UC_find_windows_sp1.Get_SQLstr("", cmbck.Text)

            _s_str = " select bookinfo.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性1 as 微商城分类,bookinfo.其它属性2 as 供应商,bookinfo.出版社, bookinfo.单位,bookinfo.退货日期,bookinfo.零售折扣,bookinfo.会员折扣,bookinfo.进货折扣 "

            ' The chosen price column is aliased to 单价. The all-warehouses wrapping below refers
            ' to it as sp.单价 to compute each warehouse amount.
            _s_str = _s_str & " ,bookinfo." & cmbdj.Text & " as 单价 "

            Select Case cmbck.Text
                Case "仓库合计"
                    '单仓库
                    _s_str = _s_str & ",bookinfo.数量 as 库存数量,bookinfo." & cmbdj.Text & " * bookinfo.数量 as 库存金额 "
                    _s_str = _s_str & " from bookinfo "
                    If SQLstr <> "" Then
                        _s_str = _s_str & " where  (" & SQLstr & ")"
                    End If
                    ' The zero filter joins the search condition with AND when one exists and
                    ' otherwise opens the WHERE clause itself.
                    If chkHidezero.Checked = True Then
                        If SQLstr <> "" Then
                            _s_str = _s_str & " and "
                        Else
                            _s_str = _s_str & " where "
                        End If
                        _s_str = _s_str & " bookinfo.数量<>0"
                    End If
                    ' Ordering by the grouping column first keeps each group's rows next to one
                    ' another. 微商城分类 is an alias here, so the base column 其它属性1 is used.
                    Select Case cmbflhz.Text
                        Case "无"
                            _s_str = _s_str & " order by bookinfo.类别,bookinfo.bkid"
                        Case "微商城分类"
                            _s_str = _s_str & " order by bookinfo.其它属性1,bookinfo.bkid"
                        Case Else
                            _s_str = _s_str & " order by bookinfo." & cmbflhz.Text & ",bookinfo.bkid"
                    End Select
                Case "所有仓库"
                    _s_str = _s_str & ",bookinfo.数量 as 库存数量,bookinfo." & cmbdj.Text & " * bookinfo.数量 as 库存金额 "
                    _s_str = _s_str & " from bookinfo "
                    If SQLstr <> "" Then
                        _s_str = _s_str & " where  (" & SQLstr & ")"
                    End If
                    If chkHidezero.Checked = True Then
                        If SQLstr <> "" Then
                            _s_str = _s_str & " and "
                        Else
                            _s_str = _s_str & " where "
                        End If
                        ' In this mode the zero filter tests the store-wide bookinfo.数量, not each
                        ' warehouse quantity.
                        _s_str = _s_str & " bookinfo.数量<>0"
                    End If
                    ' Each pass wraps the query so far as sp and left joins one warehouse's
                    ' quantities, adding two columns. With warehouses A and B, pass one adds
                    ' A_数量/A_金额 and pass two wraps that, adding B_数量/B_金额. The left join keeps
                    ' products with no book仓库 row, whose quantity is then NULL.
                    For i = 0 To SysVal_Ck_Info.GetUpperBound(0)
                        _s_str2 = "select bkid,数量  from book仓库 where 仓库='" & Replace(SysVal_Ck_Info(i).CkName, "'", "''") & "'"
                        _s_str = "select sp.*,ck.数量 as [" & SysVal_Ck_Info(i).CkName & "_数量],sp.单价 * ck.数量 as [" & SysVal_Ck_Info(i).CkName & "_金额]  " & " from  (" & _s_str & ")  sp left join (" & _s_str2 & ") ck on sp.bkid=ck.bkid"
                    Next
                    ' The ORDER BY is added only once, after all the wrapping, and uses the outer
                    ' aliases (sp.微商城分类) because the base column names are no longer visible.
                    Select Case cmbflhz.Text
                        Case "无"
                            _s_str = _s_str & " order by sp.类别,sp.品名"
                        Case "微商城分类"
                            _s_str = _s_str & " order by sp.微商城分类,sp.品名"
                        Case Else
                            _s_str = _s_str & " order by sp." & cmbflhz.Text & ",sp.品名"
                    End Select
                Case Else
                    '单仓库
                    _s_str2 = "select bkid,数量 from book仓库 where 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                    _s_str = _s_str & ",ck.数量 as 库存数量,bookinfo." & cmbdj.Text & " * ck.数量 as 库存金额 "
                    _s_str = _s_str & " from bookinfo left join (" & _s_str2 & ") ck on bookinfo.bkid = ck.bkid"
                    If SQLstr <> "" Then
                        _s_str = _s_str & " where  (" & SQLstr & ")"
                    End If
                    If chkHidezero.Checked = True Then
                        If SQLstr <> "" Then
                            _s_str = _s_str & " and "
                        Else
                            _s_str = _s_str & " where "
                        End If
                        ' A product with no row in this warehouse has a NULL ck.数量. NULL<>0 is not
                        ' true in SQL, so hiding zeros also drops these rows.
                        _s_str = _s_str & " ck.数量<>0"
                    End If
                    Select Case cmbflhz.Text
                        Case "无"
                            _s_str = _s_str & " order by bookinfo.类别,bookinfo.品名"
                        Case "微商城分类"
                            _s_str = _s_str & " order by bookinfo.其它属性1,bookinfo.品名"
                        Case Else
                            _s_str = _s_str & " order by bookinfo." & cmbflhz.Text & ",bookinfo.品名"
                    End Select
            End Select
            Select Case cmbflhz.Text
                Case "无"
                    str_fzhz = "类别"
                Case Else
                    str_fzhz = cmbflhz.Text
            End Select

            '读取记录
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(_s_str, reader)

            ' Drops a storage-location column that btndispkw may have added to the grid, so it
            ' does not linger after a refill.
            Dim Bl_Exist As Boolean = Check_DGV_ColName_Exist_Flag(DGV, "库位")
            If Bl_Exist Then DGV.Columns.Remove("库位")
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = reader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = str_fzhz
            CLass_Dgv.T_Sumcol_hjcols = sumcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_SQLreader_fill_DT()

            ' Subtotal rows are added only when grouping is chosen; a grand total row is always
            ' added after them.
            If cmbflhz.Text <> "无" Then
                CLass_Dgv.OC_DT_Add_xjRow(True, Nothing, Nothing, "", "")
            End If
            CLass_Dgv.OC_DT_Add_SumRow({"品名"}, {""}, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            Select Case cmbck.Text
                Case "所有仓库"
                    For i = 0 To SysVal_Ck_Info.GetUpperBound(0)
                        DGV.Columns(SysVal_Ck_Info(i).CkName & "_数量").DefaultCellStyle.Format = OC_format_Num
                        DGV.Columns(SysVal_Ck_Info(i).CkName & "_数量").Width = 100
                        DGV.Columns(SysVal_Ck_Info(i).CkName & "_数量").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        DGV.Columns(SysVal_Ck_Info(i).CkName & "_数量").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        DGV.Columns(SysVal_Ck_Info(i).CkName & "_金额").DefaultCellStyle.Format = LOA_Str_dj_xsd
                        DGV.Columns(SysVal_Ck_Info(i).CkName & "_金额").Width = 100
                        DGV.Columns(SysVal_Ck_Info(i).CkName & "_金额").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        DGV.Columns(SysVal_Ck_Info(i).CkName & "_金额").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                    Next
            End Select
            If cmbflhz.Text <> "无" Then
                ' Rows with a non-empty 品名 are product rows, so this leaves only the rows with an
                ' empty 品名, that is the subtotal and total rows. The loop runs backwards so
                ' removing a row does not shift the rows still to be visited.
                If chkkhao_sp_hide.Checked = True Then
                    For i = DGV.Rows.Count - 1 To 0 Step -1
                        If DGV.Rows(i).Cells("品名").Value.ToString <> "" Then
                            DGV.Rows.RemoveAt(i)
                        End If
                    Next
                End If
            End If

            ' Rows with an empty 品名 get the subtotal colour. The loop stops before the last row,
            ' so the last row keeps its own style.
            For i = 0 To DGV.Rows.Count - 2
                If DGV.Rows(i).Cells("品名").Value.ToString = "" Then
                    DGV.Rows(i).DefaultCellStyle.BackColor = CLass_Dgv.XjRow_BackColor
                    DGV.Rows(i).DefaultCellStyle.Font = New Font("宋体", 9, FontStyle.Regular)
                End If
            Next


            Check_Qx()

            Me.DGV.ColumnHeadersHeight = 50
            Me.DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            DGV.ClearSpanInfo()
            ' The spans assume the quantity/amount pairs start at grid column 14, two columns per
            ' warehouse. Each block is guarded by the column count, so only pairs that exist are
            ' merged, and pairs past column 27 keep their plain headers.
            If DGV.Columns.Count - 1 >= 15 Then
                If cmbck.Text = "仓库合计" Or cmbck.Text = "所有仓库" Then
                    DGV.AddSpanHeader(14, 2, "仓库合计")
                Else
                    DGV.AddSpanHeader(14, 2, cmbck.Text)
                End If
                DGV.Columns(14).HeaderText = "数量"
                DGV.Columns(15).HeaderText = "金额"
            End If
            If DGV.Columns.Count - 1 >= 17 Then
                Dim name_sp As String = DGV.Columns(16).HeaderText
                ' Before this is overwritten, the header still reads like A_数量, so the part before
                ' the first underscore gives the warehouse name A.
                DGV.AddSpanHeader(16, 2, name_sp.Split("_")(0))
                DGV.Columns(16).HeaderText = "数量"
                DGV.Columns(17).HeaderText = "金额"
            End If
            If DGV.Columns.Count - 1 >= 19 Then
                Dim name_sp As String = DGV.Columns(18).HeaderText
                DGV.AddSpanHeader(18, 2, name_sp.Split("_")(0))
                DGV.Columns(18).HeaderText = "数量"
                DGV.Columns(19).HeaderText = "金额"
            End If
            If DGV.Columns.Count - 1 >= 21 Then
                Dim name_sp As String = DGV.Columns(20).HeaderText
                DGV.AddSpanHeader(20, 2, name_sp.Split("_")(0))
                DGV.Columns(20).HeaderText = "数量"
                DGV.Columns(21).HeaderText = "金额"
            End If
            If DGV.Columns.Count - 1 >= 23 Then
                Dim name_sp As String = DGV.Columns(22).HeaderText
                DGV.AddSpanHeader(22, 2, name_sp.Split("_")(0))
                DGV.Columns(22).HeaderText = "数量"
                DGV.Columns(23).HeaderText = "金额"
            End If
            If DGV.Columns.Count - 1 >= 25 Then
                Dim name_sp As String = DGV.Columns(24).HeaderText
                DGV.AddSpanHeader(24, 2, name_sp.Split("_")(0))
                DGV.Columns(24).HeaderText = "数量"
                DGV.Columns(25).HeaderText = "金额"
            End If
            If DGV.Columns.Count - 1 >= 27 Then
                Dim name_sp As String = DGV.Columns(26).HeaderText
                DGV.AddSpanHeader(26, 2, name_sp.Split("_")(0))
                DGV.Columns(26).HeaderText = "数量"
                DGV.Columns(27).HeaderText = "金额"
            End If
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        Finally
            ' The reader is closed here on both success and error. The wait cursor and the
            ' progress prompt are also always cleared.
            If IsNothing(reader) = False Then reader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds two column lists for Set_DGV_YgQx: price and amount columns in the first, quantity
    ''' columns in the second. In the all-warehouses case they follow the warehouse list, so they
    ''' match the columns Find_sp created.
    ''' </summary>
    Private Sub Check_Qx()
        '权限
        Dim unVisi_cols() As String = {"单价"}
        Dim disp_cols() As String = {"库存数量"}
        If cmbck.Text = "所有仓库" Then
            Dim str_col As String = -1
            ' Two slots per warehouse plus two at the end for 单价 and 进货折扣. With 3 warehouses the
            ' bound is 7: amounts go in 1, 3 and 5, the extras in 6 and 7, slot 0 takes 库存金额,
            ' and slots 2 and 4 stay Nothing.
            ReDim unVisi_cols(SysVal_Ck_Info.GetUpperBound(0) * 2 + 1 + 2)
            ReDim disp_cols(SysVal_Ck_Info.GetUpperBound(0) * 2 + 1)
            For i As Integer = 0 To SysVal_Ck_Info.GetUpperBound(0)
                str_col = str_col + 1
                disp_cols(str_col) = SysVal_Ck_Info(i).CkName & "_数量"
                str_col = str_col + 1
                unVisi_cols(str_col) = SysVal_Ck_Info(i).CkName & "_金额"
            Next
            unVisi_cols(unVisi_cols.GetUpperBound(0) - 1) = "单价"
            unVisi_cols(unVisi_cols.GetUpperBound(0)) = "进货折扣"
            unVisi_cols(0) = "库存金额"
        Else
            unVisi_cols = {"单价", "库存金额", "进货折扣"}
            disp_cols = {"库存数量"}
        End If
        Set_DGV_YgQx(DGV, unVisi_cols, disp_cols)

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim Menu_Dgv As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        Menu_Dgv.Left = MousePosition.X
        Menu_Dgv.Top = MousePosition.Y
        Menu_Dgv.ShowDialog()
        Menu_Dgv.Dispose()
        ' Applied again so the column rules hold for whatever the settings dialog left in the
        ' grid.
        Check_Qx()
    End Sub
    ''' <summary>
    ''' Gives the form-and-grid key, such as frmreport_spkc.DGV. The print form and the settings
    ''' menu both receive this key.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        Dim Tbl_fullname As String
        Tbl_fullname = Me.Name & "." & DGV.Name
        Return Tbl_fullname
    End Function


    Private Sub btnlooksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksp.Click, DGV.DoubleClick
        look_Doc()
    End Sub
    ''' <summary>
    ''' Opens the product whose bkid is in the current row. The grid's double click lands here too.
    ''' </summary>
    Private Sub look_Doc()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim YWdate As New Class_SP
        YWdate.OPEN_window_SP_Look(OC_DbFiledVal_Ret_LongVal(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value))
    End Sub

    Private Sub cmbflhz_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbflhz.SelectedValueChanged
        ' The hide checkbox appears only with grouping, because Find_sp removes product rows only
        ' in that case.
        If cmbflhz.Text = "无" Then
            chkkhao_sp_hide.Visible = False
        Else
            chkkhao_sp_hide.Visible = True
        End If
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btndispkw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndispkw.Click
        If class_kw.DGV_disp_kcmc(DGV, "") Then
            MessageBox.Show("商品的存放库位信息已经显示的表格的末尾列!")
        End If
    End Sub

    Private Sub btnprnpos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprnpos.Click
        Prn_Dj(1, False, "", False)
    End Sub
    ''' <summary>
    ''' Copies the grid into a DataSet for a FastReport template. The table names 公司信息 and 明细记录 are
    ''' the names the registered data carries into the report.
    ''' </summary>
    Public Sub Prn_Dj(ByVal PrnCopies As Integer, ByVal _Edit_Flag As Boolean, ByVal _FrxFilename As String, ByVal Prn_Test_Page_Flag As Boolean)
        '打印单据
        'PrnCopies---打印份数
        '_Edit_Flag--是否使用临时单据布局文件
        '_FrxFilename---布局文件名（不含目录）
        Try
            Dim dtBase As New DataTable '创建DataTable1
            '定义打印数据集
            Dim ds_shiji As New DataSet

            '"定义打印数据，数据源"
            Dim dtGs As New DataTable
            dtGs.TableName = "公司信息"
            ds_shiji.Tables.Add(dtGs)
            '填充公司信息
            Prn_Fill_Gsxx(dtGs)

            Dim dtMain As New DataTable '创建DataTable1
            dtMain.TableName = "明细记录"
            ds_shiji.Tables.Add(dtMain)
            DGV_TO_DT(DGV, dtMain)


            Using report As New FastReport.Report

            report.RegisterData(ds_shiji)
            report.PrintSettings.ShowDialog = False
            ' In edit mode the given layout file is opened in the designer, or printed straight
            ' away as a test page with the set copies.
            If _Edit_Flag Then
                '使用FR的设计工具来修改,测试
                report.Load(_FrxFilename)
                If Prn_Test_Page_Flag = False Then
                    report.Design()
                Else
                    report.PrintSettings.Copies = PrnCopies
                    report.PrintSettings.ShowDialog = False
                    If LOC_Str_prn_lsd_printername <> "" Then
                        ' The saved printer name is checked again after the update, because the
                        ' update may clear it. An empty name leaves the report's default printer.
                        Check_And_Update_Lsd_PrinterName()
                        If LOC_Str_prn_lsd_printername <> "" Then
                            report.PrintSettings.Printer = LOC_Str_prn_lsd_printername
                        End If
                    End If
                    report.Print()
                End If
            Else
                ' The normal path loads the grid template from the program folder and shows a
                ' modal preview instead of printing directly.
                report.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_dgv) '读取模板文件
                report.PrintSettings.Copies = PrnCopies '设置打印份数
                If LOC_Str_prn_lsd_printername <> "" Then Check_And_Update_Lsd_PrinterName()
                If LOC_Str_prn_lsd_printername <> "" Then
                    report.PrintSettings.Printer = LOC_Str_prn_lsd_printername
                End If
                report.PrintSettings.ShowDialog = False '设置是否预览
                report.Show(True)
            End If

            End Using
        Catch ex As Exception
            MessageBox.Show("打印出错" & vbCrLf & ex.Message)
        End Try


    End Sub

End Class
