' Edits a retail promotion activity: its header settings plus a grid of products with quantity and
' discount. Constructing the form with an activity type sets up the product input control and
' shows the panels that type needs. Load_HD resets every field through Clear_Val, which also
' rebuilds the grid through Dgv_init, and then calls the loader for that type. The grid is backed
' by the DataTable Dt, whose 45 columns come from the parallel DGVCOL arrays, and Add_row appends
' one product to Dt by querying it by bkid. Cur_HDType, set by both the constructor and Load_HD,
' decides which labels, panels and columns are visible.
Option Compare Text

Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyHD
Imports System.Text

Partial Public Class frmqt_hd_input_kbxs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only at the end of Dgv_init, to colour the editable columns.
    ''' </summary>
    Private YwDjTable As New Class_Ywdj_Table

    ''' <summary>
    ''' Name of the activity last passed to Load_HD; an empty name means a new activity.
    ''' </summary>
    Private Cur_HDName As String = ""


    Private CONST_Fsl_Color As System.Drawing.Color = System.Drawing.Color.Coral
    Private CONST_Zsl_Color As System.Drawing.Color = System.Drawing.Color.White

    ''' <summary>
    ''' Parallel arrays indexed by column position. The declared upper bound of 100 caps the
    ''' definition at 101 columns, and Dgv_init trims the name, type and flag arrays to the count it
    ''' actually fills.
    ''' </summary>
    Private DGVCOL_name(100) As String, DGVCOL_Type(100) As System.Type, DGVCOL_DispFlag(100) As Boolean, DGVCOL_Sort(100) As String
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Dgv_init replaces Dt with a new table each time, so rows from a previously loaded activity
    ''' are dropped. Sp supplies unit prices in Load_HD_KBXS.
    ''' </summary>
    Private SqlStr As New System.Text.StringBuilder, Dt As New System.Data.DataTable, Sp As New Class_SP

    Dim Item_Type As String = "商品"


    Public Sub New(ByVal HDtype As String)
        InitializeComponent()
        ' KeyPreview lets frmkcpd_KeyDown see F1, F3, F4 and F7 even while focus is inside the
        ' grid or the input control.
        Me.KeyPreview = True
        SetIcon(Me)

        UC_input_key1.Set_Windows_state(HDtype)
        UC_input_key1.Set_Th_Flag = False
        UC_input_key1.Set_Dwbh = ""

        UC_input_key1.Set_DGV_name(Me.Name & "." & HDtype)
        UC_input_key1.Set_CKname("")

        Cur_HDType = HDtype
        ''控件初始化 
        Panrxspzh.Visible = False
        Panhj.Visible = False

        Select Case Cur_HDType
            Case LSHD.KBXS
                Panhj.Visible = True
            Case LSHD.RXSPZH
                Panrxspzh.Visible = True
            Case LSHD.GDZHXS
                Panhj.Visible = True
                lbhdmc.Text = "活动编号:"
        End Select

        ' Puts the default activity time into Hdtime; Clear_Val repeats this on every load.
        Mdl_零售活动._hd_time_init(Hdtime)

    End Sub

#Region "读取单据、清空单据"

    ''' <summary>
    ''' Returns False only when the type's loader fails; an unrecognised type returns True with a
    ''' cleared form. The name and type are stored before Clear_Val because Clear_Val and Dgv_init
    ''' read Cur_HDType.
    ''' </summary>
    Public Function Load_HD(ByVal HDtype As String, ByVal HDname As String) As Boolean

        Cur_HDName = HDname
        Cur_HDType = HDtype

        ' Must run after Cur_HDType is set, since the labels it shows and the columns Check_Qx
        ' hides depend on the new type.
        Clear_Val()

        Select Case HDtype
            Case LSHD.KBXS
                Return Load_HD_KBXS(HDname)
            Case LSHD.DPZK
                Return Load_HD_DPZK(HDname)
            Case LSHD.RXSPZH
                Return Load_HD_RXSPZH(HDname)
            Case LSHD.GDZHXS
                Return Load_HD_GDZHXS(HDname)
            Case Else
                Return True
        End Select


    End Function

    ''' <summary>
    ''' Returns the array itself, so Class_Dgv works on the same array that Dgv_init filled.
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
    ''' Resets the header to defaults and rebuilds an empty grid, so the loaders only need to set
    ''' what the stored activity holds.
    ''' </summary>
    Private Sub Clear_Val()

        txthdmc.Text = ""
        txthdxq.Text = ""

        opthdyq_noyq.Checked = True
        Uc_Select_StoreName1.Init_Val(True, False)
        ' The default store scope selects all stores.
        Uc_Select_StoreName1.DgvStoreName_Set_StoreName_select("所有门店")

        Dgv_init()

        LBmain.Text = Cur_HDType
        Me.Text = Cur_HDType

        lbkbxs.Visible = False
        lbdpzk.Visible = False
        lbrxspzh.Visible = False
        lbgdzhxs.Visible = False

        Select Case Cur_HDType
            Case LSHD.KBXS
                lbkbxs.Visible = True
            Case LSHD.DPZK
                lbdpzk.Visible = True
            Case LSHD.RXSPZH
                lbrxspzh.Visible = True
            Case LSHD.GDZHXS
                lbgdzhxs.Visible = True
        End Select

        Fill_All_Splb()

        cmbhy.Items.Clear()
        cmbhy.Items.Add("不限")
        cmbhy.Items.Add("仅限会员参加")
        cmbhy.Items.Add("会员不可参加")

        ' Matches the Case Else default that Load_HD_KBXS uses for an unknown membership flag.
        cmbhy.Text = "不限"

        Mdl_零售活动._hd_time_init(Hdtime)
        txthdtime_readme.Text = Hdtime.readme

    End Sub
#End Region

#Region "保存活动门店范围"
    ''' <summary>
    ''' Reads the selection back as the single string the selector produces; Load_StoreName does the
    ''' reverse, setting the selection from a stored string.
    ''' </summary>
    Private Function Save_StoreName() As String

        Dim StoreName As String = Uc_Select_StoreName1.Get_Select_StoreName_To_Str


        Return StoreName

    End Function

    Private Sub Load_StoreName(ByVal HdStoreName As String)
        Uc_Select_StoreName1.DgvStoreName_Set_StoreName_select(HdStoreName)
    End Sub

    Private Sub focusmove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthdxq.KeyDown, txthdmc.KeyDown
        ' With wrap enabled, Enter moves through the tab order and wraps from the last control
        ' back to the first.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, True, True)
    End Sub
#End Region

#Region "表格定义"
    ''' <summary>
    ''' Defines the grid columns, builds Dt from them, binds it to DGV and then applies the edit and
    ''' visibility rules. It runs on every Clear_Val, so the grid is always rebuilt empty.
    ''' </summary>
    Private Sub Dgv_init()


        ' n is the running column index. Each block writes the name, type, display flag and sort
        ' value at position n before n is incremented. A False display flag keeps the column in Dt
        ' but passes it to Class_Dgv as not displayed.
        Dim n As Integer = 0
        DGVCOL_name(n) = "序号" : DGVCOL_Type(n) = GetType(System.Int32) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "bkid" : DGVCOL_Type(n) = GetType(System.Int64) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "条形码" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "品名" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "单位" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True

        n += 1
        DGVCOL_name(n) = "单价" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "数量" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""


        n += 1
        DGVCOL_name(n) = "折后价" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "金额" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "当前仓库库存" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "书号" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "类别" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""


        n += 1
        DGVCOL_name(n) = "库位" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "出版社" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "版次" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "著作" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "译者" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "开本" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "装帧" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "读者对象" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "页数" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "微商城分类" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "供应商" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""

        n += 1
        DGVCOL_name(n) = "总库存数" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "库存下限" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "零售折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "最低零售折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "批发折扣1" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "批发折扣2" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "最低批发折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "进货折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "会员折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "成本单价" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "最后进货价" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "提成点数" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "套装书" : DGVCOL_Type(n) = GetType(System.Boolean) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "库存提醒" : DGVCOL_Type(n) = GetType(System.Boolean) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "期刊" : DGVCOL_Type(n) = GetType(System.Boolean) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "积分商品" : DGVCOL_Type(n) = GetType(System.Boolean) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "建档时间" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "最后变更时间" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "最后进货时间" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "商品简介" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n += 1
        DGVCOL_name(n) = "图片路径" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""

        ' After the last entry n is 44, so ReDim Preserve shrinks the three arrays to 45 elements
        ' (0..44). DGVCOL_Sort keeps its declared size.
        ReDim Preserve DGVCOL_name(n)
        ReDim Preserve DGVCOL_Type(n)
        ReDim Preserve DGVCOL_DispFlag(n)

        ' Columns are added in array order, so a column's position in Dt matches its index in
        ' DGVCOL_name. Column names must be unique or Columns.Add throws.
        Dt = New DataTable
        For i = DGVCOL_name.GetLowerBound(0) To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next

        Class_Dgv.T_Add_NO = True
        ' Binds DGV to Dt with no SQL reader, so the grid starts empty and rows arrive only
        ' through Add_row.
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
        DGV.ReadOnly = False

        ' Turning sorting off keeps the grid rows in the order they were appended, and
        ' check_samp_sp reports duplicates by that row position.
        For i = 0 To DGV.Columns.Count - 1
            DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Only quantity, discount and discounted price can be edited; every other column,
        ' including 单价 and 金额, is read-only.
        For i = 0 To DGV.Columns.Count - 1

            Select Case DGV.Columns(i).Name
                Case "数量", "折扣", "折后价"
                    DGV.Columns(i).ReadOnly = False
                Case Else
                    DGV.Columns(i).ReadOnly = True
            End Select

        Next

        ' Has to follow column creation, because Check_Qx looks columns up by name.
        Check_Qx()

        YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)

    End Sub

    ''' <summary>
    ''' Passes the cost-related and stock column lists to Set_DGV_YgQx. For DPZK and RXSPZH it then
    ''' hides the quantity and amount columns, which the rest of the grid code still fills.
    ''' </summary>
    Private Sub Check_Qx()

        Dim ColList_ycj_str() As String = {"进货折扣", "最后进货价", "成本单价"}
        Dim ColList_ycj_str1() As String = {"当前仓库库存", "总库存数"}
        Set_DGV_YgQx(DGV, ColList_ycj_str, ColList_ycj_str1)

        Select Case Cur_HDType

            Case LSHD.DPZK

                DGV.Columns("数量").Visible = False
                DGV.Columns("金额").Visible = False

            Case LSHD.RXSPZH

                DGV.Columns("数量").Visible = False
                DGV.Columns("金额").Visible = False

        End Select

    End Sub


#End Region

    Private Sub frmset_spcx_dj_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Asks for confirmation only when the save button is both enabled and visible and the grid
        ' holds at least one row; answering No cancels the close.
        If BtnSave.Enabled = True And BtnSave.Visible = True Then
            If DGV.Rows.Count > 0 Then
                If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

    End Sub

    Private Sub frmkcpd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            ' Each shortcut acts only while its button or control is visible, so a hidden command
            ' can't be reached from the keyboard.
            Case Keys.F3  ''查询
                If UC_input_key1.Visible = True Then UC_input_key1._btnselect()
            Case Keys.F1  ''新增

                If UC_input_key1.Visible = True Then UC_input_key1.txtbhtm.Focus()

            Case Keys.F4  ''清空

                If Btncls.Visible = True Then Clear_DGV()
            Case Keys.F7  ''删行

                If Btndelrow.Visible = True Then Del_Row()
        End Select


    End Sub

    ''' <summary>
    ''' Returns 4 when the bkid is already in the grid and 0 otherwise. It scans from the bottom row
    ''' up and reports the row 1-based; for example, a match at index 2 is shown as row 3.
    ''' </summary>
    Private Function check_samp_sp(ByVal Add_Row_Field As _Ret_Input_Val) As Integer

        ''检查表中是否已录入该记录
        ''0：没有相同商品
        Dim i As Integer = 0
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Cells("bkid").Value = Add_Row_Field.Bkid Then

                MessageBox.Show("在表格的第:" & (i + 1).ToString & "行已有相同的商品，不可以重复录入！")
                Return 4
            End If
        Next

        Return 0

    End Function

    ''' <summary>
    ''' Appends one product row to Dt and returns True on success. Load_Dj_Flag True means a stored
    ''' activity is being loaded, which skips the duplicate check and the row recalculation.
    ''' </summary>
    Private Function Add_row(ByVal Add_Row_Field As _Ret_Input_Val, ByVal Load_Dj_Flag As Boolean) As Boolean

        ' A Bkid of 0 means no product was picked, so the method returns False without querying
        ' the database.
        If Add_Row_Field.Bkid = 0 Then Add_row = False : Exit Function

        Me.Cursor = Cursors.WaitCursor
        Dim Sp As New Class_SP
        Dim xxdataread As OleDb.OleDbDataReader = Nothing

        Try
            ' Queries the single product for this bkid. If there are no rows, it returns False and
            ' adds nothing.
            CNmain.RunSql(filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, "", ""), xxdataread)
            If xxdataread.HasRows = False Then
                If Not IsNothing(xxdataread) Then xxdataread.Close()
                Me.Cursor = Cursors.Default
                Return False
            End If

            ' The duplicate check runs only for interactive entry while the "新增一行" menu item is
            ' unchecked. When a stored activity is loaded, rows are added even if a bkid repeats.
            If Load_Dj_Flag = False And UC_input_key1.新增一行ToolStripMenuItem.Checked = False Then  ''对于单据重新打开，这里一般是活动导入，虽然从厂家订单中导入过来是没有该商品的，但还是不再作限制
                Select Case check_samp_sp(Add_Row_Field)
                    Case 1 To 2
                        Add_row = True : Exit Function
                    Case 4
                        Add_row = False : Exit Function
                End Select
            End If

            xxdataread.Read()
            Dim Dr As DataRow
            Dr = Dt.NewRow
            ' The row number is passed as Dt.Rows.Count + 1, so the third row added gets 3.
            filed_SP_DR_ADD(Dr, xxdataread, Dt.Rows.Count + 1, "", False, True)

            Dr.Item("数量") = Add_Row_Field.sl
            ' The price always comes from the queried 单价 column and replaces any Dj the caller
            ' passed in.
            Add_Row_Field.Dj = xxdataread.Item("单价")
            Dr.Item("单价") = Add_Row_Field.Dj
            Dr.Item("折扣") = Add_Row_Field.Zk
            ' 折后价 is price × discount, formatted with LOA_Str_dj_xsd and converted back, so it is
            ' rounded to that format's decimals. For example, if the format keeps two decimals,
            ' 12.6 × 0.83 = 10.458 becomes 10.46.
            Dr.Item("折后价") = CDec((Add_Row_Field.Dj * Add_Row_Field.Zk).ToString(LOA_Str_dj_xsd))
            Dr.Item("金额") = OC_DbFiledVal_Ret_DecimalVal(CMP_sp_row_je(Add_Row_Field.sl, Add_Row_Field.Dj, Add_Row_Field.Zk).ToString(LOA_Str_dj_xsd))

            If IsNumeric(Add_Row_Field.Already_Sale_Num) = False Then Add_Row_Field.Already_Sale_Num = 0
            If Add_Row_Field.Already_Sale_Num = Con_NotVal Then Add_Row_Field.Already_Sale_Num = 0

            Dt.Rows.Add(Dr)
            DGV.DataSource = Dt

            ' Loaded rows skip JE_Row_Chg and keep the values computed above.
            If Load_Dj_Flag = False Then
                JE_Row_Chg(1, DGV.Rows(DGV.Rows.Count - 1), 0, 0)
            End If

            ' Class_Dgv colours the new row according to its 数量 column.
            Class_Dgv.DgvRow_Row_Set_Color(DGV.Rows(DGV.Rows.Count - 1), "数量")

            If DGV.RowCount > 0 Then DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            Return True

        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Add_row = False
            Exit Function
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(xxdataread) Then xxdataread.Close()
        End Try

    End Function

#Region "开边销售、店品折扣、活动展位单据读取"
    ''' <summary>
    ''' Fills the header fields from the stored activity, then adds each stored product to the grid.
    ''' It expects Load_HD to have already cleared the form.
    ''' </summary>
    Public Function Load_HD_KBXS(ByVal hdmc As String) As Boolean
        Try

            ' An empty name means a new activity: the cleared form is kept and the method reports
            ' success.
            If hdmc = "" Then
                Load_HD_KBXS = True
                Exit Function
            End If

            Dim Current_HD() As _HD_KBXS
            Current_HD = HD_KBXS_Read_ALL(hdmc, "", "", False, True)

            ' A Nothing result shows a message and returns False. Only element 0 of the result is
            ' used after this point.
            If IsNothing(Current_HD) Then
                MessageBox.Show("读取活动详情失败！")
                Load_HD_KBXS = False : Exit Function
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            txthdmc.Text = Current_HD(0).mc
            txthdxq.Text = Current_HD(0).bz
            Hdtime = Current_HD(0).hdtime
            txthdtime_readme.Text = Hdtime.readme

            ' A value outside 0–2 leaves the radio button that Clear_Val selected.
            Select Case Current_HD(0).HDYQ
                Case 0 : opthdyq_noyq.Checked = True
                Case 1 : opthdyq_NoSampTypeHd.Checked = True
                Case 2 : opthdyq_NoAllHd.Checked = True
            End Select

            Select Case Current_HD(0).OnlyHY_Flagaa
                Case 1 : cmbhy.Text = "仅限会员参加"
                Case 2 : cmbhy.Text = "会员不可参加"
                Case Else : cmbhy.Text = "不限"
            End Select

            Load_StoreName(Current_HD(0).HdStoreName)

            txthjje.Text = Current_HD(0).HDhjje.ToString(LOA_Str_dj_xsd)
            txthjsl.Text = Current_HD(0).HDhjsl.ToString(OC_format_Num)
            chkstop.Checked = Current_HD(0).Stop_Flag


            Dim Add_Row_Field As _Ret_Input_Val

            ' HDbkid, HDspsl and HDspzk are read with the same index, so the other two must be at
            ' least as long as HDbkid. The return value of Add_row is discarded, so a product that
            ' is no longer found is skipped and loading continues.
            For i = 0 To Current_HD(0).HDbkid.GetUpperBound(0)
                Add_Row_Field.Bkid = Current_HD(0).HDbkid(i)
                Add_Row_Field.sl = Current_HD(0).HDspsl(i)
                ' Add_row replaces this price with the 单价 from its own query.
                Add_Row_Field.Dj = Sp.Get_Sp_Dj(Current_HD(0).HDbkid(i))
                Add_Row_Field.Zk = Current_HD(0).HDspzk(i)
                Add_row(Add_Row_Field, True)

            Next

            Load_HD_KBXS = True

        Catch ex As Exception
            ' If an exception stops loading part-way, the rows already added stay in the grid and
            ' the method returns False.
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Load_HD_KBXS = False
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try
    End Function


#End Region

End Class
