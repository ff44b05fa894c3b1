' Edits one book list: a header of delivery, pickup, school, grade, class, store and date fields
' plus a grid of books, each with a list price and a purchase limit. The constructor only stores
' the list number; on Load, clear_val builds the grid columns and default choices, then load_dj
' fills them from HY_wxxcx.mdl_wxxcx_hy_para.SD_read when the number is not empty. Rows reach the
' grid only through Add_row, which reads one bookinfo record and appends it to the shared
' DataTable Dt bound to DGV. On save, write_val copies the controls and every grid row into the SD
' structure, and Btnsave checks it before passing it to SD_save.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyYgxx
Public Class frmset_hyxcx_sd_info

    ''' <summary>
    ''' The four column arrays are parallel, so index k describes the same column in each; they
    ''' start with 101 slots, and Dgv_init trims the first three to the columns it actually defines.
    ''' </summary>
    Dim DGVCOL_name(100) As String  '表格列名称
    Dim DGVCOL_Type(100) As System.Type '数据类型
    Dim DGVCOL_DispFlag(100) As Boolean  '是否显示
    Dim DGVCOL_Sort(100) As String '排序方法  asc/desc
    ''' <summary>
    ''' Grid binder configured once in Dgv_init and reused by btndel_Click to renumber rows after
    ''' deletions.
    ''' </summary>
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' DataTable behind DGV; Add_row appends to it, and Dgv_init and Clear_DGV reassign it, so it
    ''' must always be the table the grid is bound to.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Dtnj As New DataTable
    Dim Dtbj As New DataTable
    Dim Sp As New Class_SP
    ''' <summary>
    ''' Number of the list being edited; empty means a new list. It decides whether load_dj reads
    ''' anything, which number write_val stores, what SD_save receives, and whether a QR code may be
    ''' made.
    ''' </summary>
    Dim sou_djbh As String = ""
    ''' <summary>
    ''' Filled field by field in write_val just before each save attempt.
    ''' </summary>
    Dim SD As HY_wxxcx.mdl_wxxcx_hy_para._Sd

    ''' <summary>
    ''' Only the number is kept here; reading the record waits for the Load event, after the grid
    ''' exists.
    ''' </summary>
    Sub New(_sou_djbh As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        sou_djbh = _sou_djbh
    End Sub

    Private Sub frmset_hyxcx_sd_info_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' clear_val must run first: it creates Dt's columns and binds the grid that load_dj's
        ' Add_row calls write into, and load_dj then overwrites its default store, warehouse and
        ' dates.
        clear_val()
        load_dj(sou_djbh)
    End Sub

    Private Sub clear_val()
        Dgv_init()
        Fill_StoreName(cmbStoreName, False, True, False)
        ' The warehouse list is filled from whatever store the store combo shows after it is
        ' filled, so the two calls cannot swap order.
        Fill_CK_In_StoreName(cmbck, cmbStoreName.Text, False)
        ' Default start and end values for the activity window; load_dj replaces both when an
        ' existing list is opened.
        dtphd_start_rq.Value = Get_CurToday_DateAndTime000000()
        dtphd_end_rq.Value = Get_CurToday_DateAndTime235959()

    End Sub

    ''' <summary>
    ''' 返回表格列名称
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Get_DGVCOL_Name As String()
        Get
            ' Returns the array object itself, so after Dgv_init trims it the caller sees the
            ' trimmed 18 names.
            Return DGVCOL_name
        End Get
    End Property
    ''' <summary>
    ''' 返回是否显示标志,True为显示,Flase为隐藏
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Get_DGVCOL_DispFlag As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property
    ''' <summary>
    ''' 表格格式初始化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Dgv_init()

        ' k is the running column index: each block fills the same slot in all four arrays, and
        ' the block order is the DataTable column order. To add a column, insert a block before
        ' the ReDim lines.
        Dim k As Integer = 0
        DGVCOL_name(k) = "序号"
        DGVCOL_Type(k) = GetType(Integer)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        ' Hidden column, but it is the key used by check_samp_sp for duplicates and by write_val
        ' for the saved detail lines.
        DGVCOL_name(k) = "bkid"
        DGVCOL_Type(k) = GetType(Int64)
        DGVCOL_DispFlag(k) = False
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "条形码"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "品名"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "单位"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "单价"
        DGVCOL_Type(k) = GetType(Decimal)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        ' List price and purchase limit are the only two columns the user may edit; their names
        ' must match the checks in the loop below and in DGV_CellValidating.
        DGVCOL_name(k) = "书单价"
        DGVCOL_Type(k) = GetType(Decimal)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "限购数量"
        DGVCOL_Type(k) = GetType(Decimal)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "书号"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "类别"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "出版社"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "版次"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "著作"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "译者"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "开本"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "装帧"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "微商城分类"
        DGVCOL_Type(k) = GetType(String)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""
        k += 1
        DGVCOL_name(k) = "总库存数"
        DGVCOL_Type(k) = GetType(Decimal)
        DGVCOL_DispFlag(k) = True
        DGVCOL_Sort(k) = ""

        ' After the last block k is 17, so the trim leaves 18 entries and the loop below adds
        ' exactly 18 columns; DGVCOL_Sort is not trimmed and keeps 101 entries.
        ReDim Preserve DGVCOL_name(k)
        ReDim Preserve DGVCOL_Type(k)
        ReDim Preserve DGVCOL_DispFlag(k)

        ' A fresh table on every call keeps the 18 columns from being added a second time.
        Dt = New DataTable
        Dim i As Integer
        For i = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next

        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        ' Runs only after all the T_ settings above are assigned, since they are read by this
        ' call.
        Class_Dgv.OC_Dt_To_Dgv()

        ' The grid as a whole is opened for editing, then every column except the list price and
        ' the limit is locked one by one.
        DGV.ReadOnly = False
        Dim j As Integer
        For j = 0 To DGV.Columns.Count - 1
            If DGV.Columns(j).Name = "书单价" OrElse DGV.Columns(j).Name = "限购数量" Then
                DGV.Columns(j).ReadOnly = False
            Else
                DGV.Columns(j).ReadOnly = True
            End If
        Next

        With New Class_Ywdj_Table
            ' Called after the column ReadOnly flags are final, because it receives the grid in
            ' that state.
            .Dgv_Set_Allow_Edit_Col_BackColor(DGV)
        End With

    End Sub

    ''' <summary>
    ''' Checks only the two editable columns. Non-numeric text, a value above OC_Max_Val, or a
    ''' conversion error cancels the edit and keeps focus in the cell. For example "12.5" passes and
    ''' is stored as Decimal 12.5, while "abc" fails IsNumeric.
    ''' </summary>
    Private Sub DGV_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly Then Return

        Dim rowi As Integer = e.RowIndex
        Dim tmp_colName As String = DGV.Columns(e.ColumnIndex).Name.ToString
        If tmp_colName = "书单价" OrElse tmp_colName = "限购数量" Then
            Try
                Dim tmp_val As String = e.FormattedValue.ToString()
                If Not IsNumeric(tmp_val) Then
                    e.Cancel = True
                    MsgBox("要求录入数字！", vbInformation)
                    Exit Sub
                End If

                If CDec(tmp_val) > OC_Max_Val Then
                    MsgBox("您录入的数值过大，请检查！")
                    e.Cancel = True
                    Exit Sub
                End If
                ' Writes the converted Decimal back so that the cell holds a number, not the typed
                ' text, when write_val reads it.
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString())
            Catch ex As Exception
                e.Cancel = True
                MsgBox("要求录入数字！", vbInformation)
                Exit Sub
            End Try
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns 4 when any grid row already has this bkid and 0 otherwise; Add_row uses the result
    ''' as a Boolean, so any nonzero value means duplicate.
    ''' </summary>
    Private Function check_samp_sp(ByVal Bkid As Int64) As Integer
        Dim i As Integer
        For i = DGV.Rows.Count - 1 To 0 Step -1

            If DGV.Rows(i).Cells("bkid").Value = Bkid Then
                Return 4

            End If
        Next

        Return 0
    End Function

    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        Dim ofrm As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)

        If ofrm Is Nothing OrElse ofrm.IsDisposed Then
        Else
            ' The settings menu opens at the mouse pointer's screen position.
            ofrm.Left = MousePosition.X
            ofrm.Top = MousePosition.Y
            ofrm.ShowDialog()
            ofrm.Dispose()
        End If
    End Sub

    Private Sub btndel_Click(sender As System.Object, e As System.EventArgs) Handles btndel.Click
        If MsgBox("您确认要去除这些选中的商品吗？", MsgBoxStyle.YesNo) = vbNo Then Exit Sub

        ' Walks from the last row to the first so that each RemoveAt leaves the indices still to
        ' be checked unchanged; with rows 1 and 2 of 0..3 selected, i=2 is removed and then i=1.
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected Then
                DGV.Rows.RemoveAt(i)
            End If
        Next

        ' Rewritten afterwards because removal leaves gaps in the 序号 numbers.
        Class_Dgv.OC_Dgv_XH_rewrite()
        MsgBox("操作完成！", MsgBoxStyle.Information)
    End Sub

    Private Sub btnsp_select_Click(sender As System.Object, e As System.EventArgs) Handles btnsp_select.Click
        Select_sp()
    End Sub
    ''' <summary>
    ''' 查找商品
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Select_sp()
        Dim ofrm As New frmDoc_Find()
        If ofrm Is Nothing OrElse ofrm.IsDisposed Then
        Else
            ofrm.Set_Window_Work_State("多选")
            ofrm.WindowState = FormWindowState.Normal
            If ofrm.ShowDialog = DialogResult.OK Then
                ' A first picked id of 0 is treated as an empty selection, and nothing is added.
                If ofrm.Select_SP_2(0) = 0 Then
                    ofrm.Dispose()
                    Exit Sub
                End If
                批量增加行(ofrm.Select_SP_2, Nothing)
            End If
            ofrm.Dispose()
        End If
    End Sub

    Private Sub Btncls_Click(sender As System.Object, e As System.EventArgs) Handles btncls.Click
        Clear_DGV()
    End Sub

    Private Sub Clear_DGV()
        Dt = New DataTable
        ' Dt is pointed at the grid's own source, so the clear empties the shared table but keeps
        ' its columns for later Add_row calls.
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
    End Sub
    ''' <summary>
    ''' 批量添加行
    ''' </summary>
    ''' <param name="Ret_Bkid"></param>
    ''' <param name="Ret_SL"></param>
    ''' <remarks></remarks>
    Public Sub 批量增加行(ByVal Ret_Bkid() As Int64, ByVal Ret_SL() As Int64)
        Dim i As Integer
        ' Each id goes through Add_row with no stored price, so it takes the book's own price and
        ' a limit of 1000; zero, unknown and duplicate ids are skipped silently. Ret_SL is not
        ' read.
        For i = 0 To Ret_Bkid.GetUpperBound(0)
            Add_row(Ret_Bkid(i), False, 0, 0)
        Next
    End Sub
    ''' <summary>
    ''' 检查DGV是否有效
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Check_DGV() As Boolean

        ' Reports an empty grid with a message and returns False; True means at least one row
        ' exists.
        If DGV.Rows Is Nothing Then
            MessageBox.Show("请先在表格中添加商品!")
            Return False
        End If
        If DGV.Rows.Count = 0 Then
            MessageBox.Show("请先在表格中添加商品!")
            Return False
        End If
        Return True
    End Function

    Private Function Get_Tab_Dgv_Name() As String
        ' Same key that Dgv_init gives Class_Dgv.T_table_Name, so the print form refers to the
        ' same table name.
        Return Me.Name & "." & DGV.Name
    End Function


    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click

        Dim ofrm As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "线上商品", "")
        If ofrm Is Nothing OrElse ofrm.IsDisposed Then
        Else

            ' Export from the print window is enabled only when the permission check for 导出商品
            ' passes.
            ofrm.btnoutxls.Enabled = OC_Check_Ygqx("导出商品", False, "")
            ofrm.ShowDialog()
            ofrm.Dispose()
        End If
    End Sub

    Private Sub load_dj(ByVal djbh As String)
        ' An empty number means a new list, and the defaults from clear_val stay in place.
        If djbh = "" Then Exit Sub
        Dim sdresult() As HY_wxxcx.mdl_wxxcx_hy_para._Sd = Nothing
        ' A status of -1 means the number was not found; otherwise only the first returned record
        ' is used.
        Dim i_stats As Integer = HY_wxxcx.mdl_wxxcx_hy_para.SD_read(djbh, sdresult, True)
        If i_stats = -1 Then
            MessageBox.Show("书单号:" & djbh & " 不存在!")
            Exit Sub
        End If
        With sdresult(0)
            lbdjbh.Text = .djbh
            txtsdmc.Text = .sdmc
            ' Any delivery mode other than 配送 is shown as 自提.
            If .psmode = "配送" Then
                optpsmode_ps.Checked = True
            Else
                optpsmode_zt.Checked = True
            End If
            txtpsdh.Text = .psdh 'psdh
            txtpsdz.Text = .psdz 'psdz
            txtpslxr.Text = .pslxr 'pslxr
            txtpssj.Text = .pssj 'pssj
            nudyf.Value = .yf 'yf
            txtthdz.Text = .thdz 'thdz
            txtthdh.Text = .thdh 'thdh
            txtthlxr.Text = .thlxr 'thlxr
            txtxx.Text = .xx
            txtnj.Text = .nj
            txtbj.Text = .bj
            txtbz.Text = .bz
            ' The radio handlers at the end of the file couple these choices. With gxzt 0 and gmyq
            ' 1, checking optgxzt_no first forces optgwyq_zygx, and then checking optgmyq_all
            ' forces optgxzt_all, so the form shows gxzt as 1.
            If .gxzt = 1 Then
                optgxzt_all.Checked = True
            Else
                optgxzt_no.Checked = True
            End If
            If .gmyq = 1 Then
                optgmyq_all.Checked = True
            Else
                optgwyq_zygx.Checked = True
            End If
            ' Setting the store text does not refill the warehouse list; only
            ' cmbStoreName_LostFocus does that.
            cmbck.Text = .ckname
            cmbStoreName.Text = .storename
            dtphd_start_rq.Value = .hd_start_rq
            dtphd_end_rq.Value = .hd_end_rq
            Dim i As Integer
            ' Requires the record to carry detail lines, since the upper bound of .mx is read
            ' directly; each line is re-added with its saved price and limit.
            For i = 0 To .mx.GetUpperBound(0)
                Add_row(.mx(i).bkid, True, .mx(i).dj, .mx(i).xgsl)
            Next

        End With
    End Sub
    ''' <summary>
    ''' 检查有效 返回True执行增加， 返回False不处理
    ''' </summary>
    ''' <param name="Bkid"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Add_row(ByVal Bkid As Int64 _
                            , ByVal have_sdj_flag As Boolean _
                            , ByVal sdj As Decimal _
                            , ByVal xgsl As Decimal _
                            ) As Boolean
        ' A zero id is rejected before any database work or cursor change.
        If Bkid = 0 Then
            Return False
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim Sp As New Class_SP
        Dim sqlrd As OleDb.OleDbDataReader = Nothing

        Try
            Dim sql As String = "select bkid,条形码,品名,单位,单价,零售折扣,会员折扣,书号,类别,出版社,版次,著作,译者,开本,装帧,其它属性1,数量 from bookinfo where bkid = " & Bkid.ToString

            ' The reader filled here is closed in Finally on every path, including the duplicate
            ' return below.
            CNmain.RunSql(sql, sqlrd)


            If sqlrd.HasRows = False Then
                If IsNothing(sqlrd) = False Then sqlrd.Close()
                Me.Cursor = Cursors.Default
                Return False
            End If

            ' The duplicate check comes after the lookup, so an unknown id reports False as well,
            ' without a message.
            If check_samp_sp(Bkid) Then
                Return False
            End If

            sqlrd.Read()

            Dim row_dt As DataRow = Dt.NewRow()
            With row_dt
                ' Numbering follows the table's row count, so the third row added gets 3.
                .Item("序号") = Dt.Rows.Count + 1
                .Item("bkid") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("bkid"))
                .Item("条形码") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("条形码"))
                .Item("品名") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("品名"))
                .Item("单位") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("单位"))
                .Item("单价") = OC_DbFiledVal_Ret_DecimalVal(sqlrd.Item("单价"))
                ' The list price starts as the book's own price and the limit as 1000; both are
                ' replaced when a saved list is being loaded.
                .Item("书单价") = OC_DbFiledVal_Ret_DecimalVal(sqlrd.Item("单价")) '完成读取以后,再进行书单的密码
                .Item("限购数量") = 1000
                If have_sdj_flag Then
                    .Item("书单价") = sdj
                    .Item("限购数量") = xgsl
                End If

                .Item("书号") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("书号"))
                .Item("类别") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("类别"))
                .Item("出版社") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("出版社"))
                .Item("版次") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("版次"))
                .Item("著作") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("著作"))
                .Item("译者") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("译者"))
                .Item("开本") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("开本"))
                .Item("装帧") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("装帧"))
                ' The 微商城分类 column is filled from the 其它属性1 field, and 总库存数 from 数量.
                .Item("微商城分类") = OC_DbFiledVal_Ret_StrVal(sqlrd.Item("其它属性1"))
                .Item("总库存数") = OC_DbFiledVal_Ret_DecimalVal(sqlrd.Item("数量"))
            End With

            Dt.Rows.Add(row_dt)
            ' Rebinding after each added row keeps the grid showing Dt.
            DGV.DataSource = Dt
            Return True
        Catch ex As Exception
            ' Any failure while reading or filling the row is shown to the user and reported as
            ' False.
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(sqlrd) = False Then sqlrd.Close()
        End Try
    End Function

    Private Sub write_val()
        ' A new list gets "sd" followed by 12 digits of the current time and 3 digits of
        ' milliseconds, 17 characters in all. Because sou_djbh stays empty, each save attempt on a
        ' new list makes a new number.
        If sou_djbh <> "" Then
            lbdjbh.Text = sou_djbh
        Else
            lbdjbh.Text = "sd" & Now.ToString("yyMMddHHmmss") & Now.Millisecond.ToString("000")
        End If


        SD.djbh = lbdjbh.Text
        SD.sdmc = txtsdmc.Text
        ' If neither delivery radio is checked, psmode keeps its previous value.
        If optpsmode_ps.Checked Then SD.psmode = "配送"
        If optpsmode_zt.Checked Then SD.psmode = "自提"
        SD.psdh = txtpsdh.Text 'psdh
        SD.psdz = txtpsdz.Text 'psdz
        SD.pslxr = txtpslxr.Text 'pslxr
        SD.pssj = txtpssj.Text 'pssj
        SD.yf = nudyf.Value 'yf
        ' Both flags are stored as 1 for the 全部 radio and 0 otherwise, matching how load_dj reads
        ' them.
        SD.gxzt = IIf(optgxzt_all.Checked, 1, 0) 'gxzt
        SD.gmyq = IIf(optgmyq_all.Checked, 1, 0) 'gmyq
        SD.thdz = txtthdz.Text 'thdz
        SD.thdh = txtthdh.Text 'thdh
        SD.thlxr = txtthlxr.Text 'thlxr
        SD.xx = txtxx.Text

        ' Full-width commas become ASCII commas and leading and trailing commas are trimmed, also
        ' in the text box; "，一年级,二年级，" becomes "一年级,二年级".
        txtnj.Text = txtnj.Text.Replace("，", ",")
        txtnj.Text = txtnj.Text.Trim(","c)
        SD.nj = txtnj.Text

        txtbj.Text = txtbj.Text.Replace("，", ",")
        txtbj.Text = txtbj.Text.Trim(","c)
        SD.bj = txtbj.Text

        SD.bz = txtbz.Text
        SD.hd_start_rq = dtphd_start_rq.Value
        SD.hd_end_rq = dtphd_end_rq.Value
        SD.ckname = cmbck.Text
        SD.storename = cmbStoreName.Text
        Dim i As Integer = -1
        ' The detail array is rebuilt from the grid one row at a time; with no rows it stays
        ' Nothing, which Btnsave checks.
        SD.mx = Nothing
        For Each row_dt As DataGridViewRow In DGV.Rows
            i += 1
            ReDim Preserve SD.mx(i)
            SD.mx(i).bkid = row_dt.Cells("bkid").Value
            SD.mx(i).dj = row_dt.Cells("书单价").Value
            SD.mx(i).xgsl = row_dt.Cells("限购数量").Value

        Next
    End Sub

    Private Sub btndgv_move_up_Click(sender As Object, e As EventArgs) Handles btndgv_move_up.Click
        Dgv_Row_Move_Up(DGV)
    End Sub

    Private Sub btndgv_move_down_Click(sender As Object, e As EventArgs) Handles btndgv_move_down.Click
        Dgv_Row_Move_Down(DGV)
    End Sub

    Private Sub dgv_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right clicks are passed to the shared grid context handler.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btnselect_psdh_Click(sender As Object, e As EventArgs) Handles btnselect_psdh.Click
        ' Offers values already stored in this column of 书单总表; Nothing means there is nothing to
        ' offer, and the picker is not shown.
        Dim mc As String() = HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "配送电话", Nothing)
        If IsNothing(mc) Then
            MessageBox.Show("无内容可以选择!")
            Exit Sub
        End If
        Dim ofrm As New frmselect_cmb
        ofrm.lbmc.Text = "配送电话"
        ofrm.cmbmc.Items.Clear()
        Dim i As Integer
        For i = 0 To mc.GetUpperBound(0)
            ofrm.cmbmc.Items.Add(mc(i))
        Next

        ' The text box changes only when the picker closes with OK. The other btnselect handlers
        ' below follow this same pattern for their own columns.
        If ofrm.ShowDialog = DialogResult.OK Then
            txtpsdh.Text = ofrm.cmbmc.Text
        End If
        ofrm.Dispose()
    End Sub

    Private Sub btnselect_psdz_Click(sender As Object, e As EventArgs) Handles btnselect_psdz.Click
        Dim mc As String() = HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "配送地址", Nothing)
        If IsNothing(mc) Then
            MessageBox.Show("无内容可以选择!")
            Exit Sub
        End If
        Dim ofrm As New frmselect_cmb
        ofrm.lbmc.Text = "配送地址"
        ofrm.cmbmc.Items.Clear()
        Dim i As Integer
        For i = 0 To mc.GetUpperBound(0)
            ofrm.cmbmc.Items.Add(mc(i))
        Next

        If ofrm.ShowDialog = DialogResult.OK Then
            txtpsdz.Text = ofrm.cmbmc.Text
        End If
        ofrm.Dispose()
    End Sub

    Private Sub btnselect_xx_Click(sender As Object, e As EventArgs) Handles btnselect_xx.Click
        Dim mc As String() = HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "学校", Nothing)
        If IsNothing(mc) Then
            MessageBox.Show("无内容可以选择!")
            Exit Sub
        End If
        Dim ofrm As New frmselect_cmb
        ofrm.lbmc.Text = "学校"
        ofrm.cmbmc.Items.Clear()
        Dim i As Integer
        For i = 0 To mc.GetUpperBound(0)
            ofrm.cmbmc.Items.Add(mc(i))
        Next

        If ofrm.ShowDialog = DialogResult.OK Then
            txtxx.Text = ofrm.cmbmc.Text
        End If
        ofrm.Dispose()
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        ' Closing asks for confirmation only when the grid holds rows.
        If DGV.Rows.Count > 0 Then
            If MessageBox.Show("确认关闭当前窗口吗?", "关闭", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        ' Values are gathered before the checks, so the comma cleanup and the new number show in
        ' the form even when the save is refused.
        write_val()
        If txtsdmc.Text = "" Then
            MessageBox.Show("书单名称还没有填写!")
            Exit Sub
        End If
        If IsNothing(SD.mx) Then
            MessageBox.Show("书单商品还没有选择!")
            Exit Sub
        End If
        ' Both sides of Or are evaluated; an empty warehouse or an empty store blocks the save.
        If SD.ckname = "" Or SD.storename = "" Then
            MessageBox.Show("您需要选择出货的仓库和门店!")
            Exit Sub
        End If
        ' The caller sees DialogResult OK only when SD_save reports success; on failure the form
        ' stays open.
        If HY_wxxcx.mdl_wxxcx_hy_para.SD_save(SD, sou_djbh) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnselect_pslxr_Click(sender As Object, e As EventArgs) Handles btnselect_pslxr.Click
        Dim mc As String() = HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "配送联系人", Nothing)
        If IsNothing(mc) Then
            MessageBox.Show("无内容可以选择!")
            Exit Sub
        End If
        Dim ofrm As New frmselect_cmb
        ofrm.lbmc.Text = "配送联系人"
        ofrm.cmbmc.Items.Clear()
        Dim i As Integer
        For i = 0 To mc.GetUpperBound(0)
            ofrm.cmbmc.Items.Add(mc(i))
        Next

        If ofrm.ShowDialog = DialogResult.OK Then
            txtpslxr.Text = ofrm.cmbmc.Text
        End If
        ofrm.Dispose()
    End Sub

    Private Sub btnselect_thdz_Click(sender As Object, e As EventArgs) Handles btnselect_thdz.Click
        Dim mc As String() = HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "提货地址", Nothing)
        If IsNothing(mc) Then
            MessageBox.Show("无内容可以选择!")
            Exit Sub
        End If
        Dim ofrm As New frmselect_cmb
        ofrm.lbmc.Text = "提货地址"
        ofrm.cmbmc.Items.Clear()
        Dim i As Integer
        For i = 0 To mc.GetUpperBound(0)
            ofrm.cmbmc.Items.Add(mc(i))
        Next

        If ofrm.ShowDialog = DialogResult.OK Then
            txtthdz.Text = ofrm.cmbmc.Text
        End If
        ofrm.Dispose()
    End Sub

    Private Sub btnselect_thdh_Click(sender As Object, e As EventArgs) Handles btnselect_thdh.Click
        Dim mc As String() = HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "提货电话", Nothing)
        If IsNothing(mc) Then
            MessageBox.Show("无内容可以选择!")
            Exit Sub
        End If
        Dim ofrm As New frmselect_cmb
        ofrm.lbmc.Text = "提货电话"
        ofrm.cmbmc.Items.Clear()
        Dim i As Integer
        For i = 0 To mc.GetUpperBound(0)
            ofrm.cmbmc.Items.Add(mc(i))
        Next

        If ofrm.ShowDialog = DialogResult.OK Then
            txtthdh.Text = ofrm.cmbmc.Text
        End If
        ofrm.Dispose()
    End Sub

    Private Sub btnselect_thlxr_Click(sender As Object, e As EventArgs) Handles btnselect_thlxr.Click
        Dim mc As String() = HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "提货联系人", Nothing)
        If IsNothing(mc) Then
            MessageBox.Show("无内容可以选择!")
            Exit Sub
        End If
        Dim ofrm As New frmselect_cmb
        ofrm.lbmc.Text = "提货联系人"
        ofrm.cmbmc.Items.Clear()
        Dim i As Integer
        For i = 0 To mc.GetUpperBound(0)
            ofrm.cmbmc.Items.Add(mc(i))
        Next

        If ofrm.ShowDialog = DialogResult.OK Then
            txtthlxr.Text = ofrm.cmbmc.Text
        End If
        ofrm.Dispose()
    End Sub

    Private Sub btnselect_nj_Click(sender As Object, e As EventArgs) Handles btnselect_nj.Click
        Dim mc As String() = HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "年级", Nothing)
        If IsNothing(mc) Then
            MessageBox.Show("无内容可以选择!")
            Exit Sub
        End If
        Dim ofrm As New frmselect_cmb
        ofrm.lbmc.Text = "年级"
        ofrm.cmbmc.Items.Clear()
        Dim i As Integer
        For i = 0 To mc.GetUpperBound(0)
            ofrm.cmbmc.Items.Add(mc(i))
        Next

        If ofrm.ShowDialog = DialogResult.OK Then
            txtnj.Text = ofrm.cmbmc.Text
        End If
        ofrm.Dispose()
    End Sub

    Private Sub btnselect_bj_Click(sender As Object, e As EventArgs) Handles btnselect_bj.Click
        Dim mc As String() = HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "班级", Nothing)
        If IsNothing(mc) Then
            MessageBox.Show("无内容可以选择!")
            Exit Sub
        End If
        Dim ofrm As New frmselect_cmb
        ofrm.lbmc.Text = "班级"
        ofrm.cmbmc.Items.Clear()
        Dim i As Integer
        For i = 0 To mc.GetUpperBound(0)
            ofrm.cmbmc.Items.Add(mc(i))
        Next

        If ofrm.ShowDialog = DialogResult.OK Then
            txtbj.Text = ofrm.cmbmc.Text
        End If
        ofrm.Dispose()
    End Sub

    Private Sub optgmyq_all_CheckedChanged(sender As Object, e As EventArgs) Handles optgmyq_all.CheckedChanged
        ' Choosing 全部 for gmyq forces gxzt to 全部 as well.
        If optgmyq_all.Checked Then optgxzt_all.Checked = True
    End Sub

    Private Sub optgxzt_no_CheckedChanged(sender As Object, e As EventArgs) Handles optgxzt_no.CheckedChanged
        ' Choosing no for gxzt forces gmyq onto its other option, the reverse of the rule above.
        If optgxzt_no.Checked Then optgwyq_zygx.Checked = True
    End Sub

    Private Sub btncreat_ewm_Click(sender As Object, e As EventArgs) Handles btncreat_ewm.Click
        ' A QR code is made only for a list opened by its saved number, since a new list's label
        ' may hold a number that was never saved.
        If lbdjbh.Text = "" OrElse sou_djbh = "" Then
            MessageBox.Show("单号还没有创建,请先保存,然后再次调取打开书单!")
            Exit Sub
        End If
        ' The caption carries the activity start and end, formatted with OC_format_DateTime.
        HY_wxxcx.mdl_wxxcx_hy_para.creatqrcode_sd(lbdjbh.Text, txtsdmc.Text, "限时下单时间：" & dtphd_start_rq.Value.ToString(OC_format_DateTime) & " - " & dtphd_end_rq.Value.ToString(OC_format_DateTime))
    End Sub

    Private Sub cmbStoreName_LostFocus(sender As Object, e As EventArgs) Handles cmbStoreName.LostFocus
        Dim lscktext As String = cmbck.Text
        ' The warehouse list is rebuilt for the newly chosen store, and the previous warehouse is
        ' restored only if the new list still contains it.
        Fill_CK_In_StoreName(cmbck, cmbStoreName.Text, False)
        If Check_CMB_samp_strval(cmbck, lscktext) Then
            cmbck.Text = lscktext
        End If
    End Sub
End Class
