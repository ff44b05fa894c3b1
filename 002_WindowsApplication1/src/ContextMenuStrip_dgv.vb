' Builds the right-click menu for one row of a grid, and which items it offers depends on the
' grid's columns and on the clicked row's values. The constructor reads those values into fields
' once. The handlers use those stored values later, so edits made to the row after the menu opens
' are not seen. The selection and visibility handlers work on every row of the same grid
' reference. Option Compare Text makes the string comparisons here ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class ContextMenuStrip_dgv
    Inherits ContextMenuStrip
    ''' <summary>
    ''' Text handed in by the caller; copystr puts it on the clipboard as it was when the menu was
    ''' built.
    ''' </summary>
    Private cell_val_str As String = ""
    Private _DGV As DataGridView = Nothing

    Dim bkid As Long = 0
    Dim txm As String = ""
    Dim khmc As String = ""
    Dim gysmc As String = ""
    Dim ywlx As String = ""
    Dim djbh As String = ""
    ''' <summary>
    ''' Number of labels to print, starting at 1 and replaced by the row's 数量 value when that column
    ''' exists.
    ''' </summary>
    Dim prn_bq_sl As Long = 1

    ''' <summary>
    ''' rowindex must be a valid row; each cell read checks that its column exists, but nothing
    ''' checks the row index.
    ''' </summary>
    Public Sub New(ByRef DGV As DataGridView, colindex As Integer, rowindex As Integer, colname As String, _cell_val_str As String, _ywlx As String)
        _DGV = DGV
        If Mdl_公共子程序.Check_DGV_ColName_Exist_Flag(DGV, "bkid") Then
            ' The six goods items appear only when a bkid column exists and its value is above 0,
            ' so the goods handlers never run with bkid 0.
            bkid = Mdl_公共子程序.OC_DbFiledVal_Ret_LongVal(DGV.Rows(rowindex).Cells("bkid").Value)

            txm = ""
            ' txm is read here but used only when the QR code item is chosen.
            If Mdl_公共子程序.Check_DGV_ColName_Exist_Flag(DGV, "条形码") Then
                txm = Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(DGV.Rows(rowindex).Cells("条形码").Value)
            End If
            If bkid > 0 Then
                Me.Items.Add("查看商品", Nothing, AddressOf lookdoc)
                Me.Items.Add("查看存放库位", Nothing, AddressOf look_kw)
                Me.Items.Add("打印商品标签", Nothing, AddressOf prn_spbq)
                Me.Items.Add("查看商品图片", Nothing, AddressOf lookdocpic)
                Me.Items.Add("生成商品二维码【微商城】", Nothing, AddressOf creatqrcode_goods)
                Me.Items.Add("生成商品的链接地址【微商城】，在公众号里可以使用链接打开商品", Nothing, AddressOf cread_wxxcx_link_cp_url)
            End If
        End If

        prn_bq_sl = 1
        If Mdl_公共子程序.Check_DGV_ColName_Exist_Flag(DGV, "数量") Then
            prn_bq_sl = Mdl_公共子程序.OC_DbFiledVal_Ret_LongVal(DGV.Rows(rowindex).Cells("数量").Value)
        End If

        If Mdl_公共子程序.Check_DGV_ColName_Exist_Flag(DGV, "供应商") Then
            gysmc = Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(DGV.Rows(rowindex).Cells("供应商").Value)
            ' The item is added only for a non-empty name, so lookgys always looks up a real name.
            If gysmc <> "" Then
                Me.Items.Add("查看供应商", Nothing, AddressOf lookgys)
            End If
        End If
        If Mdl_公共子程序.Check_DGV_ColName_Exist_Flag(DGV, "客户") Then
            khmc = Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(DGV.Rows(rowindex).Cells("客户").Value)
            If khmc <> "" Then
                Me.Items.Add("查看客户", Nothing, AddressOf lookkh)
            End If
        End If
        ywlx = _ywlx
        ' The document item needs both a non-empty business type from the caller and a non-empty
        ' 单据编号 in the row.
        If ywlx <> "" Then
            If Mdl_公共子程序.Check_DGV_ColName_Exist_Flag(DGV, "单据编号") Then
                djbh = Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(DGV.Rows(rowindex).Cells("单据编号").Value)
                If djbh <> "" Then
                    Me.Items.Add("查看单据", Nothing, AddressOf lookdj)
                End If
            End If
        End If

        cell_val_str = _cell_val_str
        Me.Items.Add("复制【" & colname & "】", Nothing, AddressOf copystr)
        Me.Items.Add("上移", Nothing, AddressOf Dgv_Row_Move_Up)
        Me.Items.Add("下移", Nothing, AddressOf Dgv_Row_Move_Down)

        ' These items are added only if the 选取 column exists, because every handler below looks up
        ' that column by name in each row.
        If Mdl_公共子程序.Check_DGV_ColName_Exist_Flag(DGV, "选取") Then
            Items.Add("-", Nothing)
            Me.Items.Add("选取所有行", Nothing, AddressOf select_rows_all)
            Me.Items.Add("反向选取所有行", Nothing, AddressOf select_rows_reall)
            Me.Items.Add("取消所有行的选取", Nothing, AddressOf select_rows_cls)
            Me.Items.Add("将当前选中行置为【选取】状态", Nothing, AddressOf select_rows_set_true)
            Me.Items.Add("取消当前选中行的【选取】状态", Nothing, AddressOf select_rows_set_false)
            Items.Add("-", Nothing)
            Me.Items.Add("隐藏没有选中的行", Nothing, AddressOf Me.hide_no_select_rows)
            Me.Items.Add("隐藏选中的行", Nothing, AddressOf Me.hide_select_rows)
            Me.Items.Add("显示所有的行", Nothing, AddressOf Me.disp_all_rows)
        End If
    End Sub
    Private Sub hide_no_select_rows()
        ' The current cell is cleared first because a DataGridView throws if the row holding the
        ' current cell is hidden.
        Me._DGV.CurrentCell = Nothing
        For Each dgvr As DataGridViewRow In _DGV.Rows
            If OC_DbFiledVal_Ret_BooleanVal(dgvr.Cells("选取").Value) Then
                dgvr.Visible = True
            Else
                dgvr.Visible = False
            End If
        Next
    End Sub
    Private Sub hide_select_rows()
        Me._DGV.CurrentCell = Nothing
        For Each dgvr As DataGridViewRow In _DGV.Rows
            If OC_DbFiledVal_Ret_BooleanVal(dgvr.Cells("选取").Value) Then
                dgvr.Visible = False
            Else
                dgvr.Visible = True
            End If
        Next
    End Sub
    Private Sub disp_all_rows()
        Me._DGV.CurrentCell = Nothing
        For Each dgvr As DataGridViewRow In _DGV.Rows
            dgvr.Visible = True
        Next
    End Sub
    Private Sub select_rows_all()
        For i As Integer = 0 To _DGV.Rows.Count - 1
            _DGV.Rows(i).Cells("选取").Value = True
        Next
    End Sub
    Private Sub select_rows_reall()
        For i As Integer = 0 To _DGV.Rows.Count - 1
            ' Empty cells (Nothing or DBNull) become True and all others are negated, so True
            ' becomes False and False becomes True.
            If _DGV.Rows(i).Cells("选取").Value Is Nothing Or _DGV.Rows(i).Cells("选取").Value Is DBNull.Value Then
                _DGV.Rows(i).Cells("选取").Value = True
            Else
                _DGV.Rows(i).Cells("选取").Value = Not _DGV.Rows(i).Cells("选取").Value
            End If
        Next
    End Sub
    Private Sub select_rows_cls()
        For i As Integer = 0 To _DGV.Rows.Count - 1
            _DGV.Rows(i).Cells("选取").Value = False
        Next
    End Sub
    Private Sub select_rows_set_true()
        If _DGV.SelectedRows Is Nothing Then Exit Sub
        Dim flag As Boolean = False
        ' Ticks every highlighted row; flag stays False only when none are highlighted, and then
        ' the current row is ticked instead.
        For Each dgvr As DataGridViewRow In _DGV.SelectedRows
            dgvr.Cells("选取").Value = True
            flag = True
        Next
        If Not flag Then
            If Not IsNothing(_DGV.CurrentRow) Then
                _DGV.CurrentRow.Cells("选取").Value = True
            End If
        End If
    End Sub
    Private Sub select_rows_set_false()
        Dim flag As Boolean = False
        For Each dgvr As DataGridViewRow In _DGV.SelectedRows
            dgvr.Cells("选取").Value = False
            flag = True
        Next
        ' If no rows are highlighted, the current row alone is unticked, the same as in
        ' select_rows_set_true.
        If Not flag Then
            If Not IsNothing(_DGV.CurrentRow) Then
                _DGV.CurrentRow.Cells("选取").Value = False
            End If
        End If
    End Sub
    Private Sub Dgv_Row_Move_Up()
        Call Mdl_公共子程序.Dgv_Row_Move_Up(Me._DGV)
    End Sub
    Private Sub Dgv_Row_Move_Down()
        Call Mdl_公共子程序.Dgv_Row_Move_Down(Me._DGV)
    End Sub
    Private Sub copystr()
        ' Copies the captured text, not the cell's present value.
        Clipboard.SetDataObject(cell_val_str)
    End Sub
    Private Sub lookdoc()
        Dim mysp As New Class_SP
        mysp.OPEN_window_SP_Look(bkid)
    End Sub
    Private Sub lookdocpic()
        Dim docpic As New UC_imglist
        docpic.init(bkid.ToString, "商品")
        docpic.look(0)
    End Sub

    Private Sub lookkh()
        Dim mykh As New Class_Kh
        ' The stored customer name is turned into a code first, and the window is opened by that
        ' code.
        mykh.OPEN_window_KH_Look(mykh.Get_kh_BH(khmc))
    End Sub
    Private Sub lookgys()
        Dim myGys As New Class_GYS
        myGys.OPEN_window_GYS_Look(myGys.Get_Gys_BH(gysmc))
    End Sub
    Private Sub lookdj()
        Call Mdl_单据打开_删除.Look_YWDJ(ywlx, djbh, False, False)
    End Sub
    Private Sub look_kw()
        ' Uses the same bkid as the goods items, so it can only be reached when bkid is above 0.
        Call class_kw.disp_doc_kw(bkid)
    End Sub

    Private Sub creatqrcode_goods()
        Call HY_wxxcx.mdl_wxxcx_hy_para.creatqrcode_goods(Me.bkid.ToString, Me.txm)
    End Sub
    Private Sub cread_wxxcx_link_cp_url()
        Call HY_wxxcx.mdl_wxxcx_hy_para.cread_wxxcx_link_cp_url(Me.bkid.ToString, True)
    End Sub

    Private Sub prn_spbq()
        Dim frmd As New frmDOC_Tool("打印标价签")
        If frmd Is Nothing OrElse frmd.IsDisposed Then Exit Sub
        frmd.Show() '进行初始化
        ' Builds a one-element id array with a matching one-element quantity array; for example,
        ' bkid 42 and 数量 3 give {42} and {3}.
        Dim bkids() As Long = Nothing
        Dim i As Integer = -1
        i += 1
        ReDim Preserve bkids(i)
        bkids(i) = bkid
        If i = -1 Then '没有选中的数据
            MessageBox.Show("没有选中的商品可以打印！")
        Else
            ' The rows are added only after the form has been shown.
            frmd.批量增加行(bkids, New Long() {prn_bq_sl})
        End If
    End Sub

End Class
