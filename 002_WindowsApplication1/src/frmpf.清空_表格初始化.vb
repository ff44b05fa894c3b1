' Resets the wholesale document entry form, builds its line-item grid, maps Enter and function
' keys, applies permission locks and decides what happens when an item already in the grid is
' entered again. Clear_val can ask for confirmation, then calls Dgv_init to rebuild the grid. It
' then refills the combos, gets a new document number and new sequence numbers, and reloads the
' customer-dependent labels. Dgv_init describes the columns in parallel arrays, builds a DataTable
' from them, hands it to Class_Dgv, sets which columns are editable, and only then calls Check_Qx
' so that permission locks override those settings. check_samp_sp finds a row with the same bkid
' and picks a handling mode, either from the input control's menu choices or from a dialog. For
' mode 2 it calls Replae_SL, which recomputes the row amounts and passes the old values to
' JE_Row_Chg. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Partial Public Class frmpf
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' 清空
    ''' </summary>
    Private Sub Clear_val(ByVal Prompt_Flag As Boolean)

        ' The confirmation appears only when Prompt_Flag is True and the grid is bound with at
        ' least one row; otherwise the form is cleared silently. Answering No returns before
        ' anything is changed.
        If Prompt_Flag = True Then
            If IsNothing(DGV.DataSource) = False Then
                If DGV.Rows.Count > 0 Then
                    If MessageBox.Show("您确认要将当前窗口录入的内容清空吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' The grid is rebuilt first, which discards every entered row before the header fields are
        ' reset.
        Dgv_init()
        Sou_djbh = ""
        Sou_Dj_Type = ""

        ' A new document number is requested for YwDj_Type.Pf_zsd, and the later customer-balance
        ' lookup depends on it.
        Me.Txtdjbh.Text = MyDJBH.Mdl_单据编号.GetORSet_New_Djbh(YwDj_Type.Pf_zsd, False, True)
        Txtkhlsh.Text = ""

        Mdl_填充.Fill_Ywdjbz(Me.cmbdjbz)

        Mdl_填充.Fill_JhChfs(Me.cmbchfs)

        Mdl_填充.Fill_Ck(Me.cmbck, YwDj_Type.Pf_zsd, False, True, True)

        Mdl_填充.Fill_JSFS(Me.cmbjsfs, YwDj_Type.Pf_zsd, False)

        Mdl_填充.Fill_Yggh_Only_StoreName(Me.cmbjsr, OC_Curr_StoreName, False)

        ' The clerk combo's items are copied into cmbywy. Its text is then blanked so no
        ' salesperson is preselected.
        MyProg.Mdl_公共子程序.cmb_copy(Me.cmbjsr, Me.cmbywy)
        Me.cmbywy.Text = ""

        Me.DTPrq.Value = Now
        Me.dtpskqx.Value = Now


        Me.cmbdjbz.Text = ""
        Me.cmbchfs.Text = ""
        Me.txtpc.Text = ""
        ' Mode 4 is passed with no row and all-zero old amounts; Replae_SL uses mode 3 with a real
        ' row and its previous values.
        JE_Row_Chg(4, Nothing, 0, 0, 0, 0)
        Me.txtStoreName.Text = OC_Curr_StoreName
        Me.txtgh.Text = OC_Curr_Gh
        lbkh_qkxx.Text = ""
        lbkh_qkxx.Tag = ""
        lbkh_qkxx2.Text = ""
        lbkh_qkxx2.Tag = ""

        txtjqbh.Text = OC_Curr_jqbh
        ' Uc_kh1 must be filled before Get_New_KhLsh is called, because that call reads the
        ' customer number from Uc_kh1.GetBh.
        Uc_kh1.Fill_Val(True, Me.UC_input_key1.txtbhtm)
        Uc_kh1.cmbkh.Focus()

        Txtkhlsh.Text = KH.Get_New_KhLsh(Uc_kh1.GetBh)

        ' This depends on DTPrq having just been set to Now, so the sequence number is taken for
        ' today's date.
        txtdrlsh.Text = KH.Get_New_pfdrLsh(Me.DTPrq.Value)


        Me.UC_ywdj_pic_list1.cls()


        lbdispic_text()
        Me.txtshxx_dz.Text = ""
        Me.txtshxx_lxr.Text = ""
        Me.txtshxx_dh.Text = ""
        Me.txtshxx_sj.Text = ""
        ' The label refreshes run after their text boxes are blanked, so they show the cleared
        ' state.
        lbdispshxx_text()

        Mdl_填充.Fill_wlgs(Me.cmbwl_gs)
        Me.txtwl_fhsj.Text = ""
        Me.cmbwl_gs.Text = ""
        Me.txtwl_dh.Text = ""
        Me.txtwl_bz.Text = ""
        Me.txtwl_qssj.Text = ""
        Me.txtwl_qsr.Text = ""
        lbdispwlxx_text()


        Mdl_填充.Fill_thjd(Me.cmbthjd)
        ' The default stage text is set only after Fill_thjd has filled the list.
        Me.cmbthjd.Text = "待提货"
        ' Uses the customer chosen above and the new document number to fill the two balance
        ' labels that were blanked earlier.
        KH.Get_Sqqk(Uc_kh1.GetBh, Me.Txtdjbh.Text, Me.lbkh_qkxx, Me.lbkh_qkxx2)


    End Sub

    Private Sub DGVxsjr_MouseUp(sender As Object, e As MouseEventArgs) Handles dgvxsjr.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' MousePosition is in screen coordinates, which is what ContextMenuStrip.Show(x, y)
            ' expects, so the menu opens at the cursor.
            ContextMenuStrip_xsjr.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub

    ''' <summary>
    ''' 焦点移动
    ''' </summary>
    Private Sub focusmove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpskqx.KeyDown, cmbjsfs.KeyDown, txtqlje.KeyDown, txtysje.KeyDown, _
         DTPrq.KeyDown, cmbck.KeyDown, cmbywy.KeyDown, cmbdjbz.KeyDown, txtpc.KeyDown, cmbchfs.KeyDown, cmbjsr.KeyDown

        Dim Cmb_Txt As System.String
        Dim Txt_Txt As System.String
        If e.KeyCode = Keys.Enter Then

            ' Enter moves focus forward in tab order, considering only tab-stop controls,
            ' including nested ones, and wrapping at the end.
            Me.SelectNextControl(sender, True, True, True, True)

            If TypeOf sender Is ComboBox Then
                Cmb_Txt = CType(sender, ComboBox).Name.ToUpper
            End If
            If TypeOf sender Is TextBox Then
                Txt_Txt = CType(sender, TextBox).Name.ToUpper
                ' Txt_Txt is upper-cased but txtqlje.Name is not; they still match because Option
                ' Compare Text compares without case. Focus is then moved to BtnSave instead of
                ' the next control, but only when the button can be used.
                If Txt_Txt = txtqlje.Name Then
                    If BtnSave.Enabled = True And BtnSave.Visible = True Then
                        BtnSave.Focus()
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' DGV初始化
    ''' </summary>
    Private Sub Dgv_init()
        ' Each column is described by one index across the parallel DGVCOL arrays, and this order
        ' becomes the DataTable and grid column order. Hidden columns such as bkid, cost and stock
        ' still exist in the table and are only left out of display.
        Dim ICOL As Integer = 0
        DGVCOL_name(ICOL) = "序号" : DGVCOL_Type(ICOL) = GetType(Integer) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "选取" : DGVCOL_Type(ICOL) = GetType(Boolean) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "bkid" : DGVCOL_Type(ICOL) = GetType(Int64) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "条形码" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "品名" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "单位" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "数量" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "单价" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "折扣" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "折后价" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "码洋" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "实洋" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "备注" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "包号" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "提成点数" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "提成金额" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "存放库位" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "提货数量" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "提货日期" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "当前仓库库存" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "书号" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "类别" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "库位" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "出版社" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "版次" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "著作" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "译者" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "开本" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "装帧" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "读者对象" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "页数" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "微商城分类" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "供应商" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "总库存数" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "库存下限" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "零售折扣" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "最低零售折扣" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "批发折扣1" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "批发折扣2" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "最低批发折扣" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "进货折扣" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "会员折扣" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "成本单价" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = True : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "最后进货价" : DGVCOL_Type(ICOL) = GetType(Decimal) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "套装书" : DGVCOL_Type(ICOL) = GetType(Boolean) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "库存提醒" : DGVCOL_Type(ICOL) = GetType(Boolean) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "期刊" : DGVCOL_Type(ICOL) = GetType(Boolean) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "积分商品" : DGVCOL_Type(ICOL) = GetType(Boolean) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "建档时间" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "最后变更时间" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "最后进货时间" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""
        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "商品简介" : DGVCOL_Type(ICOL) = GetType(String) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "图片路径" : DGVCOL_Type(ICOL) = GetType(System.String) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ICOL = ICOL + 1 : DGVCOL_name(ICOL) = "批发id" : DGVCOL_Type(ICOL) = GetType(System.Int32) : DGVCOL_DispFlag(ICOL) = False : DGVCOL_Sort(ICOL) = ""

        ' Shrinks the three arrays to exactly ICOL + 1 entries, keeping their values, so
        ' GetUpperBound below matches the number of columns defined.
        ReDim Preserve DGVCOL_name(ICOL)
        ReDim Preserve DGVCOL_Type(ICOL)
        ReDim Preserve DGVCOL_DispFlag(ICOL)

        '生成表
        Dt = New DataTable
        ' One DataTable column is created per entry, using the name and type at the same index. A
        ' repeated name would make Columns.Add throw a DuplicateNameException.
        For j As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(j), DGVCOL_Type(j))

        Next


        '将dt内容导入DGV
        '------------------------------“录单DGV”

        Class_Dgv.T_Add_NO = True
        ' Class_Dgv is configured through properties and then OC_Dt_To_Dgv binds Dt to DGV.
        ' T_table_Name joins the form name and grid name as the key for this grid.
        Class_Dgv.T_Dgv = Me.DGV
        Class_Dgv.T_Dt = Me.Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
        Class_Dgv.T_DGVCOL_name = Me.Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Me.Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        ' The grid is made editable first so that individual columns can be locked. The Else
        ' branch locks the whole grid when BtnSave is not both enabled and visible.
        DGV.ReadOnly = False

        '设置各列排序方式
        For i = 0 To DGV.Columns.Count - 1
            ' Sorting is turned off for every column so rows keep their entry order.
            DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        '设置列可编辑属性
        If Me.BtnSave.Enabled = True And Me.BtnSave.Visible = True Then
            For i = 0 To DGV.Columns.Count - 1
                ' Only quantity, discount, remark, package number and discounted price are
                ' editable; every other column is read-only.
                Select Case DGV.Columns(i).Name
                    Case "数量", "折扣", "备注", "包号", "折后价"
                        DGV.Columns(i).ReadOnly = False
                    Case Else
                        DGV.Columns(i).ReadOnly = True
                End Select
            Next
        Else
            DGV.ReadOnly = True
        End If

        '权限检查
        Check_Qx()

        ' Called last, after every ReadOnly change made here and in Check_Qx.
        YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)

    End Sub
    ''' <summary>
    ''' 检查员工权限
    ''' </summary>
    Private Sub Check_Qx()

        '列权限
        Dim StrArray() As String

        ' Two column-name lists go to Set_DGV_YgQx: the purchase-cost columns and the
        ' stock-quantity columns. How each list is treated is decided there.
        ReDim StrArray(2)
        StrArray(0) = "进货折扣"
        StrArray(1) = "最后进货价"
        StrArray(2) = "成本单价"

        Dim StrArray2() As String
        ReDim StrArray2(1)
        StrArray2(0) = "当前仓库库存" : StrArray2(1) = "总库存数"


        MyProg.Mdl_公共子程序.Set_DGV_YgQx(DGV, StrArray, StrArray2)

        Dim result As Boolean

        result = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("批发销售_录单不允许修改单价折扣", False, "")

        ' When this permission is set, discount entry is blocked both in the input box and in the
        ' grid columns.
        If result = True Then
            ' Locking both grid columns as well as the input box blocks both ways of changing a
            ' discount.
            UC_input_key1.txtzk.Enabled = False
            DGV.Columns("折扣").ReadOnly = True
            DGV.Columns("折后价").ReadOnly = True
        End If
    End Sub

    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F4 clears with confirmation, F7 deletes a row, and F5, F10 and F11 call the button
        ' handlers directly. Each action fires only when its control is visible, and for the
        ' handler keys also enabled.
        Select Case e.KeyCode

            Case Keys.F2
                If Uc_kh1.Enabled = True Then
                    Uc_kh1.cmbkh.SetBh(KH.Select_Bh)
                End If
            Case Keys.F3
                If UC_input_key1.Visible Then
                    UC_input_key1._btnselect()
                End If
            Case Keys.F1
                If UC_input_key1.Visible = True Then UC_input_key1.txtbhtm.Focus()
            Case Keys.F4
                If Btncls.Visible = True Then Clear_val(True)
            Case Keys.F7
                If Btndelrow.Visible = True Then Del_Row()
            Case Keys.F5

                If btnFind_dj.Visible = True And btnFind_dj.Enabled = True Then Call btnFind_dj_Click(Me, Nothing)

            Case Keys.F10
                If btnupdj.Visible = True And btnupdj.Enabled = True Then Call btnupdj_Click(Me, Nothing)
            Case Keys.F11
                If btnnextdj.Visible = True And btnnextdj.Enabled = True Then Call btnnextdj_Click(Me, Nothing)
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' 检查是否在DGV里有相同的商品
    ''' </summary>
    ''' <param name="Add_Row_Field"></param>
    ''' <returns>0 不存在;1 进行累加;2 进行覆盖;3 新增一行;4 跳过;-2 处理窗口无效</returns>
    Private Function check_samp_sp(ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val) As Integer
        ' The function returns the mode code from the summary. The loop scans from the last row
        ' upward, so the matching row nearest the bottom is the one handled.
        Dim Ret As Integer = 0
        Dim i As Integer
        ' If no row matches, the loop ends with i = -1 and Ret = 0, and no row is touched. A
        ' matching row with none of the mode menu items checked also leaves Ret at 0, and the scan
        ' continues upward.
        For i = DGV.Rows.Count - 1 To 0 Step -1

            If DGV.Rows(i).Cells("bkid").Value = Add_Row_Field.Bkid Then

                If Me.UC_input_key1.进行提示并选择处理方式ToolStripMenuItem.Checked = True Then
                    ' The dialog receives the 1-based row number (i + 1), the row's current
                    ' quantity, the bkid and the newly entered quantity.
                    Dim Frm As New frminput_samp_sp_proc(i + 1, CDec(DGV.Rows(i).Cells("数量").Value), Add_Row_Field.Bkid, Add_Row_Field.sl, True)


                    If Frm Is Nothing OrElse Frm.IsDisposed Then
                        Return -2
                    End If


                    ' OK means add, Yes means overwrite, Abort means new row and Cancel means
                    ' skip. Any other result leaves Ret at 0, so the entry is treated as having no
                    ' match.
                    Select Case Frm.ShowDialog
                        Case Windows.Forms.DialogResult.OK
                            Ret = 1
                        Case Windows.Forms.DialogResult.Yes
                            Ret = 2
                        Case Windows.Forms.DialogResult.Abort
                            Ret = 3
                        Case Windows.Forms.DialogResult.Cancel
                            Ret = 4
                    End Select

                    ' When "all" is ticked, the choice is passed to Set_SampSp_Proc_Mode.
                    If Frm.chkAll.Checked = True Then
                        Me.UC_input_key1.Set_SampSp_Proc_Mode(Ret)
                    End If
                    Frm.Dispose()
                    Exit For
                ElseIf Me.UC_input_key1.新增一行ToolStripMenuItem.Checked = True Then
                    Ret = 3
                    Exit For
                ElseIf Me.UC_input_key1.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Checked = True Then
                    Ret = 2
                    Exit For
                ElseIf Me.UC_input_key1.数量累加在相同商品上ToolStripMenuItem.Checked = True Then
                    Ret = 1
                    Exit For
                ElseIf Me.UC_input_key1.跳过相同的商品不添加商品ToolStripMenuItem.Checked = True Then
                    Ret = 4
                    Exit For
                End If
            End If
        Next

        ' Only modes 1 and 2 change the grid here, using the matched row kept in i by Exit For.
        ' Mode -2 has already returned, so Case Else only ever handles 2.
        Select Case Ret
            Case 0, 3, 4
            Case 1
                Me.Add_SL(i, Add_Row_Field.sl)
            Case Else
                Call Replae_SL(i, Add_Row_Field.sl)
        End Select

        Return Ret
    End Function
    ''' <summary>
    ''' 替换DGV行数量
    ''' </summary>
    Private Sub Replae_SL(ByVal r As Integer, ByVal New_SL As Decimal)
        Dim Old_SL As Decimal
        ' The old quantity and amounts are captured before any cell changes, for the log entry and
        ' for JE_Row_Chg.
        Old_SL = CDec(DGV.Rows(r).Cells("数量").Value)
        Dim Old_sy As Decimal = CDec(DGV.Rows(r).Cells("实洋").Value)
        Dim Old_mry As Decimal
        Old_mry = CDec(DGV.Rows(r).Cells("码洋").Value)
        Dim Old_tcje As Decimal = CDec(DGV.Rows(r).Cells("提成金额").Value)

        DGV.Rows(r).Cells("数量").Value = New_SL

        ' 码洋 is quantity × unit price; for example, 3 × 20 gives 60. 实洋 comes from CMP_sp_row_je
        ' using quantity, price and discount.
        DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("单价").Value
        DGV.Rows(r).Cells("实洋").Value = MyProg.Mdl_公共子程序.CMP_sp_row_je(DGV.Rows(r).Cells("数量").Value, DGV.Rows(r).Cells("单价").Value, DGV.Rows(r).Cells("折扣").Value)

        ' Commission is 实洋 × 提成点数; for example, 48 × 0.05 gives 2.4.
        DGV.Rows(r).Cells("提成金额").Value = DGV.Rows(r).Cells("实洋").Value * DGV.Rows(r).Cells("提成点数").Value

        ' Each amount is replaced by the decimal parsed from its formatted display text, so the
        ' stored value matches the precision the grid shows.
        DGV.Rows(r).Cells("码洋").Value = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("码洋").FormattedValue)
        DGV.Rows(r).Cells("实洋").Value = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("实洋").FormattedValue)
        DGV.Rows(r).Cells("提成金额").Value = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("提成金额").FormattedValue)

        ' Writes a system log entry with the current operator number, the item name, and the old
        ' and new quantities.
        Call MyProg.Mdl_公共子程序.Sysrec_Add(Now, OC_Curr_Gh, "批发销售-商品更改数量-品名:" & DGV.Rows(r).Cells("品名").Value.ToString & ",原数量:" & Old_SL.ToString & ",新数量:" & New_SL.ToString)
        ' Mode 3 passes the updated row with its previous quantity and amounts.
        JE_Row_Chg(3, DGV.Rows(r), Old_SL, Old_sy, Old_mry, Old_tcje)

    End Sub


End Class
