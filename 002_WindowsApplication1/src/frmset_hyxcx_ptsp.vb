' Maintains the list of group-buy (拼团) products stored in 微商城_拼团商品 through a grid bound to one
' shared DataTable, Dt. Dgv_init lays out the columns and binds Dt. When the form is first shown,
' load_data fills Dt with saved rows joined to bookinfo, plus live order counts per product.
' Products can be picked, imported from files or copied from business documents, and every one of
' these paths goes through 批量增加行 into Add_row. save deletes the stored list and rewrites it from
' the grid rows in one transaction. The column names set in Dgv_init must match those used by
' Add_row, load_data and save.
Option Compare Text
Imports System.Data.OleDb
Imports System.Management
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDj
Imports WindowsApplication1.MyPub
Imports WindowsApplication1.MyInData
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.HY_wxxcx
Imports WindowsApplication1.WX_XCX
Imports System.Web

Public Class frmset_hyxcx_ptsp
    ''' <summary>
    ''' Loading waits for Shown and first lets pending window messages run, so the form is already
    ''' visible when the query starts. dgvpt_myorder_font depends on this because it does nothing
    ''' while the form is hidden.
    ''' </summary>
    Private Sub me_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        load_data()
    End Sub

#Region "窗体设置"
    Private DGVCOL_name(100) As String
    Private DGVCOL_Type(100) As Type
    Private DGVCOL_DispFlag(100) As Boolean
    Private DGVCOL_Sort(100) As String
    Private Class_Dgv As New Class_SQLRD_DT_DGV

    ''' <summary>
    ''' Returns the array itself rather than a copy, so Class_Dgv sees the same trimmed column list
    ''' that built Dt.
    ''' </summary>
    Public ReadOnly Property Get_DGVCOL_Name As String()
        Get
            Return DGVCOL_name
        End Get
    End Property
    Public ReadOnly Property Get_DGVCOL_DispFlag As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property
    ''' <summary>
    ''' Builds the fixed column layout, creates a fresh Dt with exactly these columns and binds it
    ''' to the grid through Class_Dgv. load_data calls it once before reading rows. Every row added
    ''' later must use these names, and the column types decide how assigned values are converted.
    ''' </summary>
    Private Sub Dgv_init()
        Dim Col_index As Integer = 0

        DGVCOL_name(Col_index) = "序号" : DGVCOL_Type(Col_index) = GetType(Integer) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "bkid" : DGVCOL_Type(Col_index) = GetType(Int64) : DGVCOL_DispFlag(Col_index) = False : DGVCOL_Sort(Col_index) = ""

        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "条形码" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "品名" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "单位" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "单价" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "拼团折扣" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "拼团折后价" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        ' The activity window is held as text. New rows get times formatted with
        ' OC_format_DateTime, while loaded rows keep the stored text as it is.
        DGVCOL_name(Col_index) = "活动起始时间" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "活动终止时间" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "每人最多可购买数" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "成团人数" : DGVCOL_Type(Col_index) = GetType(Integer) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "成团时效" : DGVCOL_Type(Col_index) = GetType(Integer) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "包邮" : DGVCOL_Type(Col_index) = GetType(Boolean) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""


        Col_index = Col_index + 1
        ' Only load_data fills these four count columns, from order data. Add_row leaves them
        ' empty for products added during this session.
        DGVCOL_name(Col_index) = "拼团中_订单数" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "拼团中_商品数" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "拼团成功_订单数" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "拼团成功_商品数" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""


        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "零售折扣" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "会员折扣" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "书号" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "类别" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "出版社" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "版次" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "著作" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "译者" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "开本" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "装帧" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "微商城分类" : DGVCOL_Type(Col_index) = GetType(String) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""
        Col_index = Col_index + 1
        DGVCOL_name(Col_index) = "总库存数" : DGVCOL_Type(Col_index) = GetType(Decimal) : DGVCOL_DispFlag(Col_index) = True : DGVCOL_Sort(Col_index) = ""

        ' After trimming, the upper bound equals Col_index (29), so the loop adds exactly 30
        ' DataTable columns and no unnamed ones.
        ReDim Preserve DGVCOL_name(Col_index) : ReDim Preserve DGVCOL_Type(Col_index) : ReDim Preserve DGVCOL_DispFlag(Col_index)
        Dt = New DataTable
        For I As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(I), DGVCOL_Type(I))
        Next


        ' The table name key is form name plus grid name, the same key Get_Tab_Dgv_Name returns
        ' for printing. OC_Dt_To_Dgv then binds Dt to the grid using the settings above.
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
        Class_Dgv.OC_Dt_To_Dgv()

        ' The grid is read-only, so rows are changed only by adding, deleting or the edit form.
        ' The permission lists are applied next. 包邮 stays in the table because save reads it, but
        ' it is hidden from view.
        DGV.ReadOnly = True
        Check_Qx()
        Dim CL_ywxx3 As New Class_Ywdj_Table
        CL_ywxx3.Dgv_Set_Allow_Edit_Col_BackColor(DGV)
        DGV.Columns("包邮").Visible = False
    End Sub
    ''' <summary>
    ''' Passes two lists of column names to Set_DGV_YgQx for this grid. Of all these names, only
    ''' 总库存数 is a column of this grid. The call is repeated after the column settings dialog closes.
    ''' </summary>
    Private Sub Check_Qx()
        Dim Allow_View_Col(2) As String
        Dim Allow_View_Col2(1) As String

        Allow_View_Col(0) = "进货折扣"
        Allow_View_Col(1) = "最后进货价"
        Allow_View_Col(2) = "成本单价"

        Allow_View_Col2(0) = "当前仓库库存"
        Allow_View_Col2(1) = "总库存数"


        Set_DGV_YgQx(DGV, Allow_View_Col, Allow_View_Col2)
    End Sub
#End Region

#Region "SUB FUNC"
    ''' <summary>
    ''' Dt is shared by Dgv_init, Add_row, load_data and Clear_DGV, and after any of them runs it is
    ''' the grid's data source.
    ''' </summary>
    Private SqlStr As New System.Text.StringBuilder
    Private Dt As New DataTable
    Private Sp As New Class_SP
    Private Item_Type As String = "商品"

    ''' <summary>
    ''' Appends one product looked up by bkid. It returns False for zero, for an id not found in
    ''' bookinfo, for an id already in the grid, or on any error, which is shown in a message box.
    ''' New rows get fixed group-buy defaults. The Finally block resets the cursor and closes the
    ''' reader on every exit from the Try, including the duplicate return.
    ''' </summary>
    Public Function Add_row(Bkid As Long) As Boolean
        If Bkid = 0 Then Return False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim Sp As New Class_SP
        Dim myreader As OleDbDataReader = Nothing
        Try
            ' Bkid is a Long, so concatenating it puts only digits into the SQL text.
            Dim sqlstr As String = "select bkid,条形码,品名,单位,单价,零售折扣,会员折扣,书号,类别,出版社,版次,著作,译者,开本,装帧,其它属性1,数量" & _
                " from bookinfo where bkid = " & Bkid.ToString

            CNmain.RunSql(sqlstr, myreader)
            If Not myreader.HasRows Then
                If Not IsNothing(myreader) Then
                    myreader.Close()
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Return False
            End If

            ' Duplicates are checked against the grid only after the query has run. check_samp_sp
            ' returns 4 for a match, and any nonzero result drops the product without a message.
            If check_samp_sp(Bkid) <> 0 Then Return False
            myreader.Read()
            Dim dr As DataRow = Dt.NewRow
            ' 序号 continues from the current row count, so with 3 rows the new row is numbered 4.
            ' Deletions renumber the rows through OC_Dgv_XH_rewrite.
            dr("序号") = Dt.Rows.Count + 1
            dr("bkid") = OC_DbFiledVal_Ret_StrVal(myreader("bkid"))
            dr("条形码") = OC_DbFiledVal_Ret_StrVal(myreader("条形码"))
            dr("品名") = OC_DbFiledVal_Ret_StrVal(myreader("品名"))
            dr("单位") = OC_DbFiledVal_Ret_StrVal(myreader("单位"))
            dr("单价") = OC_DbFiledVal_Ret_DecimalVal(myreader("单价"))

            ' The group-buy discount starts at the product's retail discount, and the discounted
            ' price is price times discount. For example, 单价 40 with a discount of 0.8 gives 32.
            dr("拼团折扣") = OC_DbFiledVal_Ret_DecimalVal(myreader("零售折扣"))
            dr("拼团折后价") = dr("单价") * dr("拼团折扣")

            ' The defaults are an activity running from the start of today to the end of today,
            ' one purchase per person, a group size of 2, a 成团时效 of 24 and 包邮 True.
            dr("活动起始时间") = Get_CurToday_DateAndTime000000.ToString(OC_format_DateTime)
            dr("活动终止时间") = Get_CurToday_DateAndTime235959.ToString(OC_format_DateTime)
            dr("每人最多可购买数") = 1
            dr("成团人数") = 2
            dr("成团时效") = 24
            dr("包邮") = True

            dr("零售折扣") = OC_DbFiledVal_Ret_DecimalVal(myreader("零售折扣"))
            dr("会员折扣") = OC_DbFiledVal_Ret_DecimalVal(myreader("会员折扣"))
            dr("书号") = OC_DbFiledVal_Ret_StrVal(myreader("书号"))
            dr("类别") = OC_DbFiledVal_Ret_StrVal(myreader("类别"))
            dr("出版社") = OC_DbFiledVal_Ret_StrVal(myreader("出版社"))
            dr("版次") = OC_DbFiledVal_Ret_StrVal(myreader("版次"))
            dr("著作") = OC_DbFiledVal_Ret_StrVal(myreader("著作"))
            dr("译者") = OC_DbFiledVal_Ret_StrVal(myreader("译者"))
            dr("开本") = OC_DbFiledVal_Ret_StrVal(myreader("开本"))
            dr("装帧") = OC_DbFiledVal_Ret_StrVal(myreader("装帧"))
            dr("微商城分类") = OC_DbFiledVal_Ret_StrVal(myreader("其它属性1"))
            dr("总库存数") = OC_DbFiledVal_Ret_DecimalVal(myreader("数量"))


            Dt.Rows.Add(dr)
            ' Rebinding the same table after each added row keeps the grid showing Dt.
            DGV.DataSource = Dt

            Return True
        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            If Not IsNothing(myreader) Then
                myreader.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Scans the grid from the last row upward. It returns 4 at the first row whose bkid equals the
    ''' given id, and 0 if no row matches.
    ''' </summary>
    Private Function check_samp_sp(Bkid As Long) As Integer
        For rowindex As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(rowindex).Cells("bkid").Value = Bkid Then
                Return 4
            End If
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Opens the column menu at the mouse position. Afterwards the permission lists and the hidden
    ''' 包邮 column are applied again, whatever layout the dialog leaves.
    ''' </summary>
    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        Dim F1 As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        If IsNothing(F1) OrElse F1.IsDisposed = True Then
            Exit Sub
        End If
        F1.Left = MousePosition.X
        F1.Top = MousePosition.Y
        F1.ShowDialog()
        F1.Dispose()

        Check_Qx()

        DGV.Columns("包邮").Visible = False
    End Sub
    ''' <summary>
    ''' Walks the rows from the bottom so that RemoveAt does not shift rows not yet visited. For
    ''' example, with rows 1 and 2 selected, row 2 is removed before row 1. 序号 is renumbered
    ''' afterwards, and nothing reaches the database until save.
    ''' </summary>
    Private Sub btndel_Click(sender As System.Object, e As System.EventArgs) Handles btndel.Click
        If MsgBox("您确认要去除这些选中的商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        For rowindex As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(rowindex).Selected = True Then
                DGV.Rows.RemoveAt(rowindex)
            End If
        Next

        Class_Dgv.OC_Dgv_XH_rewrite()
        MsgBox("操作完成！", MsgBoxStyle.Information)
    End Sub
    Private Sub btnsp_select_Click(sender As System.Object, e As System.EventArgs) Handles btnsp_select.Click
        Select_sp()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Opens the product finder in multi-select mode. Select_SP_2 holds the chosen ids, and a first
    ''' entry of zero is treated as nothing chosen.
    ''' </summary>
    Private Sub Select_sp()
        Dim FShopId As New frmDoc_Find

        If IsNothing(FShopId) OrElse FShopId.IsDisposed = True Then Exit Sub

        FShopId.Set_Window_Work_State("多选")
        FShopId.WindowState = FormWindowState.Normal

        If FShopId.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If FShopId.Select_SP_2(0) <> 0 Then 批量增加行(FShopId.Select_SP_2, Nothing)
        End If
        FShopId.Dispose()
    End Sub

    Private Sub Btncls_Click(sender As System.Object, e As System.EventArgs) Handles btncls.Click
        Clear_DGV()
    End Sub
    ''' <summary>
    ''' Clears the rows of the table the grid is bound to while keeping its columns, so later
    ''' additions still match the layout. The DataTable created on the first line is replaced
    ''' straight away.
    ''' </summary>
    Private Sub Clear_DGV()
        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
    End Sub
    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds each id in turn through Add_row, so zero, unknown and already listed ids are skipped.
    ''' An error on one id is reported without stopping the others.
    ''' </summary>
    Public Sub 批量增加行(Ret_Bkid() As Int64, Ret_SL() As Int64)
        For i = 0 To Ret_Bkid.GetUpperBound(0)
            Add_row(Ret_Bkid(i))
        Next
    End Sub

    Private Sub 从txt文件导入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从txt文件导入ToolStripMenuItem.Click
        Read_txt_In("条形码", "")
    End Sub
    ''' <summary>
    ''' On success, the import leaves the matching ids in IN_bkid, and those ids are added. The
    ''' click handler passes 条形码 as the lookup type and an empty file name.
    ''' </summary>
    Public Sub Read_txt_In(DjType As String, ReadFileName As String)
        If InData_From_Txtfile(DjType, ReadFileName) = True Then 批量增加行(IN_bkid, Nothing)
    End Sub

    Private Sub 从Excel文件导入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从Excel文件导入ToolStripMenuItem.Click
        ' Reads from an Excel file with 条形码 as the lookup type, then adds the ids found in
        ' IN_bkid.
        If InData_From_Xlsfile("条形码") = True Then 批量增加行(IN_bkid, Nothing)
    End Sub


    ''' <summary>
    ''' Each document import fills IN_bkid from a chosen document of the given YwDj_Type and, on
    ''' success, adds those ids in the same way.
    ''' </summary>
    Private Sub 从进货单导入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从进货单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Jh_zsd) = True Then 批量增加行(IN_bkid, Nothing)
    End Sub

    Private Sub 从批发单导入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从批发单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Pf_zsd) = True Then 批量增加行(IN_bkid, Nothing)
    End Sub

    Private Sub 从盘点单导入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从盘点单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Pd_zsd) = True Then 批量增加行(IN_bkid, Nothing)
    End Sub

    Private Sub 从转仓单导入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从转仓单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Zc_zsd) = True Then 批量增加行(IN_bkid, Nothing)
    End Sub

    Private Sub 从报损单导入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从报损单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Bs_zsd) = True Then 批量增加行(IN_bkid, Nothing)
    End Sub

    Private Sub 从报溢单导入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从报溢单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.By_zsd) = True Then 批量增加行(IN_bkid, Nothing)
    End Sub

    Private Sub 从调拨单导入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从调拨单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Db_zsd) = True Then 批量增加行(IN_bkid, Nothing)
    End Sub

    ''' <summary>
    ''' Returns False and shows a prompt when the grid has no rows to work on.
    ''' </summary>
    Private Function Check_DGV() As Boolean
        If DGV.Rows Is Nothing Then
            MessageBox.Show("请先在表格中添加商品!") : Return False
        End If
        If DGV.Rows.Count = 0 Then
            MessageBox.Show("请先在表格中添加商品!") : Return False
        End If
        Return True
    End Function

    Private Sub btnsp_in_Click(sender As Object, e As EventArgs) Handles btnsp_in.Click
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

#End Region

    ''' <summary>
    ''' This is the same form-and-grid key that Dgv_init gives Class_Dgv, so the print dialog shares
    ''' it.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name
    End Function

    ''' <summary>
    ''' Opens the print dialog over the grid. Its Excel export button is enabled only when
    ''' OC_Check_Ygqx grants 导出商品.
    ''' </summary>
    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        Dim F1 As New frmprndgv(DGV, Get_Tab_Dgv_Name, "微商城_拼团商品", "")
        If IsNothing(F1) OrElse F1.IsDisposed = True Then
            Exit Sub
        End If

        F1.btnoutxls.Enabled = OC_Check_Ygqx("导出商品", False, "")

        F1.ShowDialog()
        F1.Dispose()
    End Sub

    Private Sub Btnsave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
        If save() Then MessageBox.Show("保存完成!")
    End Sub

    ''' <summary>
    ''' Replaces the whole stored list with the grid's current rows inside one transaction. It
    ''' stores the shared free-shipping flag, deletes every row of 微商城_拼团商品, then inserts each grid
    ''' row in display order. Any failure rolls everything back, leaving the previous list, and
    ''' reports the error. After commit, the change is logged with the current operator through
    ''' Sysrec_Add. If check_wsc_allow_use refuses, it returns False before touching any data.
    ''' </summary>
    Private Function save() As Boolean
        If check_wsc_allow_use() = False Then Return False
        Prompt_Proc_Disp("软件正在处理，请稍等。。。")
        CNmain.BeginTransaction()
        Dim sqlstr As String = ""
        Try
            ' The checkbox sets the global Hy_wxxcx_pt_baoyou to 1 or 0, and the value is stored
            ' as a system parameter. load_data reads the global back into the checkbox.
            If chkpt_baoyou.Checked Then
                Hy_wxxcx_pt_baoyou = 1
            Else
                Hy_wxxcx_pt_baoyou = 0
            End If
            write_sysinfo_simp_para("微信小程序_拼团商品_包邮", Hy_wxxcx_pt_baoyou.ToString)

            ' Deleting first means rows removed from the grid also leave the table. Because the
            ' inserts share the transaction, a failed insert undoes the delete through Rollback.
            sqlstr = "delete * from 微商城_拼团商品 "
            CNmain.RunSql(sqlstr)

            Dim bkid As Int64
            Dim 单价, 折扣, 折后价 As Decimal
            Dim 起始时间, 终止时间 As String
            Dim 每人最多可购买数, 成团人数, 成团时效 As Integer
            Dim 包邮 As Boolean

            ' Values come from the grid rows rather than from Dt, so the current display order and
            ' cell contents are what get stored.
            For Each Dgvr As DataGridViewRow In DGV.Rows
                bkid = OC_DbFiledVal_Ret_LongVal(Dgvr.Cells("bkid").Value)
                单价 = OC_DbFiledVal_Ret_DecimalVal(Dgvr.Cells("单价").Value)
                折扣 = OC_DbFiledVal_Ret_DecimalVal(Dgvr.Cells("拼团折扣").Value)
                折后价 = OC_DbFiledVal_Ret_DecimalVal(Dgvr.Cells("拼团折后价").Value)
                起始时间 = Dgvr.Cells("活动起始时间").Value.ToString
                终止时间 = Dgvr.Cells("活动终止时间").Value.ToString
                每人最多可购买数 = OC_DbFiledVal_Ret_IntegetVal(Dgvr.Cells("每人最多可购买数").Value)
                成团人数 = OC_DbFiledVal_Ret_IntegetVal(Dgvr.Cells("成团人数").Value)
                成团时效 = OC_DbFiledVal_Ret_IntegetVal(Dgvr.Cells("成团时效").Value)
                包邮 = OC_DbFiledVal_Ret_IntegetVal(Dgvr.Cells("包邮").Value)

                ' Numeric values are concatenated as text. The two time strings are wrapped in
                ' single quotes, with any embedded quote doubled so the literal stays intact.
                sqlstr = "insert into 微商城_拼团商品 ( bkid,单价,折扣,折后价,每人最多可购买数,起始时间,终止时间,成团人数,成团时效,包邮) values ("
                sqlstr += "" & bkid
                sqlstr += "," & 单价
                sqlstr += "," & 折扣
                sqlstr += "," & 折后价
                sqlstr += "," & 每人最多可购买数
                sqlstr += ",'" & Replace(起始时间, "'", "''") & "'"
                sqlstr += ",'" & Replace(终止时间, "'", "''") & "'"
                sqlstr += "," & 成团人数
                sqlstr += "," & 成团时效
                sqlstr += "," & 包邮
                sqlstr += ")"
                CNmain.RunSql(sqlstr)
            Next

            ' The wait prompt is closed on both the success and the failure path, so it never
            ' outlives the save.
            CNmain.Commit()
            Prompt_Proc_Close()
            Sysrec_Add(Now, OC_Curr_Gh, "更改-微商城_拼团商品")
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            Prompt_Proc_Close()
            MsgBox("保存-微商城_拼团商品失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the grid from the database. It sets the checkbox from the global flag, lays out
    ''' fresh columns, then reads the saved rows joined to bookinfo, ordered by mx.id. The left join
    ''' keeps saved rows whose bkid has no bookinfo record, with their product fields null.
    ''' </summary>
    Private Function load_data()
        Dim Dr As OleDbDataReader = Nothing
        Dim sqlstr As String = ""

        Try
            chkpt_baoyou.Checked = IIf(Hy_wxxcx_pt_baoyou = 1, True, False)

            Dgv_init()
            sqlstr = "select mx.bkid,sp.条形码,sp.品名,sp.单位,mx.单价,mx.折扣,mx.折后价,mx.起始时间,mx.终止时间,mx.每人最多可购买数,mx.成团人数,mx.成团时效,mx.包邮             ,sp.零售折扣,sp.会员折扣,sp.书号,sp.类别,sp.出版社,sp.版次,sp.著作,sp.译者,sp.开本,sp.装帧,sp.其它属性1,sp.数量 from 微商城_拼团商品 mx left join  bookinfo sp on mx.bkid=sp.bkid order by mx.id "
            If Not IsNothing(Dr) Then Dr.Close()
            CNmain.RunSql(sqlstr, Dr)

            While Dr.Read
                Dim Dr_new As DataRow
                Dr_new = Dt.NewRow
                Dr_new("序号") = Dt.Rows.Count + 1
                Dr_new("bkid") = OC_DbFiledVal_Ret_StrVal(Dr("bkid"))
                Dr_new("条形码") = OC_DbFiledVal_Ret_StrVal(Dr("条形码"))
                Dr_new("品名") = OC_DbFiledVal_Ret_StrVal(Dr("品名"))
                Dr_new("单位") = OC_DbFiledVal_Ret_StrVal(Dr("单位"))
                Dr_new("单价") = OC_DbFiledVal_Ret_DecimalVal(Dr("单价"))
                Dr_new("拼团折扣") = OC_DbFiledVal_Ret_DecimalVal(Dr("折扣"))
                Dr_new("拼团折后价") = OC_DbFiledVal_Ret_DecimalVal(Dr("折后价"))
                Dr_new("活动起始时间") = OC_DbFiledVal_Ret_StrVal(Dr("起始时间"))
                Dr_new("活动终止时间") = OC_DbFiledVal_Ret_StrVal(Dr("终止时间"))
                Dr_new("每人最多可购买数") = OC_DbFiledVal_Ret_IntegetVal(Dr("每人最多可购买数"))
                Dr_new("成团人数") = OC_DbFiledVal_Ret_IntegetVal(Dr("成团人数"))
                Dr_new("成团时效") = OC_DbFiledVal_Ret_IntegetVal(Dr("成团时效"))
                Dr_new("包邮") = OC_DbFiledVal_Ret_BooleanVal(Dr("包邮"))


                Dr_new("零售折扣") = OC_DbFiledVal_Ret_DecimalVal(Dr("零售折扣"))
                Dr_new("会员折扣") = OC_DbFiledVal_Ret_DecimalVal(Dr("会员折扣"))
                Dr_new("书号") = OC_DbFiledVal_Ret_StrVal(Dr("书号"))
                Dr_new("类别") = OC_DbFiledVal_Ret_StrVal(Dr("类别"))
                Dr_new("出版社") = OC_DbFiledVal_Ret_StrVal(Dr("出版社"))
                Dr_new("版次") = OC_DbFiledVal_Ret_StrVal(Dr("版次"))
                Dr_new("著作") = OC_DbFiledVal_Ret_StrVal(Dr("著作"))
                Dr_new("译者") = OC_DbFiledVal_Ret_StrVal(Dr("译者"))
                Dr_new("开本") = OC_DbFiledVal_Ret_StrVal(Dr("开本"))
                Dr_new("装帧") = OC_DbFiledVal_Ret_StrVal(Dr("装帧"))
                Dr_new("微商城分类") = OC_DbFiledVal_Ret_StrVal(Dr("其它属性1"))
                Dr_new("总库存数") = OC_DbFiledVal_Ret_DecimalVal(Dr("数量"))


                Dim 拼团中_订单数, 拼团成功_订单数, 拼团成功_商品数 As Int32
                Dim 拼团中_商品数 As Decimal
                ' For each product, the order helper fills its by-reference arguments with order
                ' and item counts for in-progress and successful groups, keyed by bkid as text.
                order_pt_get_ordernum_salenum_from_cpbh(OC_DbFiledVal_Ret_StrVal((Dr("bkid"))), 拼团中_订单数, 拼团中_商品数, 拼团成功_订单数, 拼团成功_商品数)
                Dr_new("拼团中_订单数") = 拼团中_订单数
                Dr_new("拼团中_商品数") = 拼团中_商品数
                Dr_new("拼团成功_订单数") = 拼团成功_订单数
                Dr_new("拼团成功_商品数") = 拼团成功_商品数
                Dt.Rows.Add(Dr_new)
            End While

            DGV.DataSource = Dt
            ' Bold fonts can only be applied after binding, because the columns exist only once
            ' the grid has Dt.
            dgvpt_myorder_font()

            Return True
        Catch ex As Exception
            MessageBox.Show("装入商品清单失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(Dr) Then Dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' Skips styling while the form is hidden. load_data runs from Shown, so the form is visible at
    ''' that point.
    ''' </summary>
    Private Sub dgvpt_myorder_font()
        If Me.Visible = False Then Exit Sub
        DGV.Columns("拼团中_订单数").DefaultCellStyle.Font = New System.Drawing.Font("宋体", 10, FontStyle.Bold)
        DGV.Columns("拼团中_商品数").DefaultCellStyle.Font = New System.Drawing.Font("宋体", 10, FontStyle.Bold)
        DGV.Columns("拼团成功_订单数").DefaultCellStyle.Font = New System.Drawing.Font("宋体", 10, FontStyle.Bold)
        DGV.Columns("拼团成功_商品数").DefaultCellStyle.Font = New System.Drawing.Font("宋体", 10, FontStyle.Bold)

        DGV.Columns("拼团中_订单数").HeaderCell.Style.Font = New System.Drawing.Font("宋体", 10, FontStyle.Bold)
        DGV.Columns("拼团中_商品数").HeaderCell.Style.Font = New System.Drawing.Font("宋体", 10, FontStyle.Bold)
        DGV.Columns("拼团成功_订单数").HeaderCell.Style.Font = New System.Drawing.Font("宋体", 10, FontStyle.Bold)
        DGV.Columns("拼团成功_商品数").HeaderCell.Style.Font = New System.Drawing.Font("宋体", 10, FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' A right-click is passed to proc_dgv_mouse_right with the screen mouse position.
    ''' </summary>
    Private Sub dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    ''' <summary>
    ''' A double-click on the grid runs the same path as the edit button.
    ''' </summary>
    Private Sub DGV_DoubleClick(sender As Object, e As EventArgs) Handles DGV.DoubleClick
        btnedit_Click(DGV, e)
    End Sub
    Private Sub btnedit_Click(sender As Object, e As EventArgs) Handles btnedit.Click

        Dim SelectedIndex() As Integer = Nothing, I As Int32 = -1

        For i2 = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i2).Selected = True Then
                I = I + 1
                ReDim Preserve SelectedIndex(I)
                SelectedIndex(I) = i2
            End If
        Next

        If I = -1 Then
            MessageBox.Show("请先选择表格中的商品")
        Else
            Dim frmset_hyxcx_ptsp_edit As New frmset_hyxcx_ptsp_edit(DGV, SelectedIndex)
            frmset_hyxcx_ptsp_edit.ShowDialog()
            frmset_hyxcx_ptsp_edit.Dispose()
        End If

    End Sub

End Class
