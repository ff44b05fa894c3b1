' Drives a data-entry window for a book reservation document: a header with contact details, a
' deposit amount and a payment method, plus a grid of reserved titles backed by the DataTable DT.
' Items arrive from UC_input_key1 through 批量增加行 and Add_row, which reads each product by bkid,
' merges duplicates through check_samp_sp and recomputes the footer totals with JE_Row_Chg; grid
' edits pass through DGV_CellValidating. Load_Dj fills the form from the two reservation tables
' and sets Sou_djbh. SaveDj then uses Sou_djbh to choose between deleting and rewriting that
' document or creating a new one, all inside one database transaction. Prn_Dj copies the header
' labels and grid into a DataSet for a FastReport template. Option Compare Text makes the file's
' string comparisons case-insensitive, including the Select Case on column names and payment
' methods.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.Fastreport_Prn
Imports WindowsApplication1.MyInData

Public Class frmsjyd_input
  ''' <summary>
  ''' Used by Dgv_init to colour the columns that stay editable.
  ''' </summary>
  Dim YwDjTable As New Class_Ywdj_Table
  ''' <summary>
  ''' Number of the saved document currently loaded; empty means a new document. When it is set,
  ''' SaveDj deletes and rewrites that number, and get_sjyd_sydj reads its remaining deposit for the
  ''' card balance check.
  ''' </summary>
  Public Sou_djbh As String = ""
  ''' <summary>
  ''' Table bound to DGV. Dgv_init replaces it, Add_row appends to it, and the header-click sort
  ''' swaps in a sorted copy.
  ''' </summary>
  Dim DT As New DataTable
  ''' <summary>
  ''' Parallel per-column arrays: name, type, visibility and sort direction share one index.
  ''' Dgv_init fills the first 45 slots and trims every array except DGVCOL_Sort to that length, so
  ''' DGVCOL_Sort keeps its 101 slots and DGV_ColumnHeaderMouseClick indexes it by grid column.
  ''' </summary>
  Dim DGVCOL_name(100) As String
  Dim DGVCOL_Type(100) As Type
  Dim DGVCOL_DispFlag(100) As Boolean
  Dim DGVCOL_Sort(100) As String
  ''' <summary>
  ''' Builds DGV's columns from DT and the name and visibility arrays, and renumbers the 序号 column
  ''' after deletes and sorts.
  ''' </summary>
  Dim Class_Dgv As New Class_SQLRD_DT_DGV
  ''' <summary>
  ''' Used by Load_Dj to fetch each product's current cost price through Get_Sp_Dj.
  ''' </summary>
  Dim SP As New Class_SP
  Dim Strsql As String = ""
  Dim Skip_add_row_flag As Boolean = False

  ''' <summary>
  ''' Passing False for Check_Qx_Flag skips the view-permission check here and leaves checks to
  ''' Set_Window_Work_State. When the check runs and fails, Close is called while the form is still
  ''' being constructed.
  ''' </summary>
  Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

    ' 此调用是设计器所必需的。
    InitializeComponent()
    '将此代码防在 InitializeComponent() 之后。
    SetIcon(Me)

    If Check_Qx_Flag Then
      If Not OC_Check_Ygqx("图书预订_查看", True, "") Then
        Me.Close()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Checks the permission for the given state ("查看", "新增" or "更改"). When the check fails it closes
  ''' the window and returns False, so the caller should stop using the form. Any other state string
  ''' passes unchecked and returns True. "查看" also calls Lock_ALL. The date picker is disabled for
  ''' users without the date-change permission, whatever the state.
  ''' </summary>
  Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean

    If Not OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") Then
      DTPrq.Enabled = False
    End If

    Select Case _Work_State_str
      Case "查看"
        If Not OC_Check_Ygqx("图书预订_查看", False, "") Then
          MsgBox("权限不够:您没有【图书预订_查看】的权限！")
          Me.Close()
          Return False
        End If
        Lock_ALL()
      Case "新增"
        If Not OC_Check_Ygqx("图书预订_新增", False, "") Then
          MsgBox("权限不够:您没有【图书预订_新增】的权限！")
          Me.Close()
          Return False
        End If
      Case "更改"
        If Not OC_Check_Ygqx("图书预订_更改", False, "") Then
          Me.Close()
          Return False
        End If
    End Select

    Return True
  End Function


  ''' <summary>
  ''' Puts the form in read-only mode by disabling the inputs and hiding the save, clear, delete-row
  ''' and item-entry controls. Hiding them also disables their shortcuts in frmkcpd_KeyDown. Because
  ''' Btnsave becomes hidden, any later Dgv_init leaves the grid read-only.
  ''' </summary>
  Public Sub Lock_ALL()
    DTPrq.Enabled = False
    chkuse.Enabled = False
    txtlxr.ReadOnly = True
    txtdh.ReadOnly = True
    txtdz.ReadOnly = True
    cmbdjbz.Enabled = False
    Btncls.Visible = False
    Btndelrow.Visible = False
    UC_input_key1.Visible = False
    DGV.ReadOnly = True
    cmbjsfs.Enabled = False
    Btnsave.Visible = False
    nudsqdj.Enabled = False
  End Sub

  ''' <summary>
  ''' Resets the form for a new document: header fields, total labels, a fresh grid and Sou_djbh. It
  ''' runs on load, on the clear button or F4, and after a successful save.
  ''' </summary>
  Private Sub Clear_Val()
    DTPrq.Value = Now
    chkuse.Checked = True
    txtlxr.Text = ""
    txtdh.Text = ""
    nudsqdj.Value = 0
    ' lbytdj must hold a number before JE_Row_Chg and nudsqdj_ValueChanged run, because both parse
    ' it with CDec.
    lbytdj.Text = "0.00"
    lbsydj.Text = "0.00"
    LBhjsl.Text = "0"
    lbhjyqsl.Text = "0"
    lbhjsysl.Text = "0"
    lbhjmy.Text = "0.00"
    txtdz.Text = ""
    lbjd.Text = "新增"


    ' Shows a provisional number. For a new document, SaveDj requests a number again with the
    ' second argument True and overwrites this text.
    Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Sjyd, False, True)
    Fill_Ywdjbz(cmbdjbz)
    cmbdjbz.Text = ""

    ' Rebuilds DT and the grid columns, so every entered row is dropped.
    Dgv_init()

    ' With Sou_djbh cleared, the next save inserts a new document instead of replacing a loaded
    ' one.
    Sou_djbh = ""

    JE_Row_Chg()
    Fill_JSFS(cmbjsfs, YwDj_Type.Lsd, False)
    ' 现金 is preselected only when it appears in SysVal_Jsfs_name.
    If Check_arr_samp_strval(SysVal_Jsfs_name, "现金") Then
      cmbjsfs.Text = "现金"
    End If

    lbhykh.Text = ""
    lbsykyed.Text = ""

    txtStoreName.Text = OC_Curr_StoreName
    txtgh.Text = OC_Curr_Gh
    txtjqbh.Text = OC_Curr_jqbh
    lbqhlsdh.Text = ""
    lbqhsj.Text = ""

  End Sub

  ''' <summary>
  ''' Defines the grid's 45 columns in the parallel arrays, builds an empty DT with those names and
  ''' types, and hands both to Class_Dgv to create the columns. Column editability is then decided
  ''' from the save button's state at this moment, so the order of calls between Dgv_init and
  ''' Lock_ALL or Btnsave changes matters.
  ''' </summary>
  Private Sub Dgv_init()
    Dim ColIndex As Integer = 0

    DGVCOL_name(ColIndex) = "序号" : DGVCOL_Type(ColIndex) = GetType(Int32) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "bkid" : DGVCOL_Type(ColIndex) = GetType(Int64) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "条形码" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "品名" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "单位" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "数量" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "单价" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "码洋" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "已取数量" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "成本单价" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "当前仓库库存" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "备注" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""

    ColIndex += 1 : DGVCOL_name(ColIndex) = "书号" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "类别" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "库位" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "出版社" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "版次" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "著作" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "译者" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "开本" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "装帧" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "读者对象" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "页数" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "微商城分类" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "供应商" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = True : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "总库存数" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "库存下限" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "零售折扣" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "最低零售折扣" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "批发折扣1" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "批发折扣2" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "最低批发折扣" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "进货折扣" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "会员折扣" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "最后进货价" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "提成点数" : DGVCOL_Type(ColIndex) = GetType(Decimal) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "套装书" : DGVCOL_Type(ColIndex) = GetType(Boolean) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "库存提醒" : DGVCOL_Type(ColIndex) = GetType(Boolean) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "期刊" : DGVCOL_Type(ColIndex) = GetType(Boolean) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "积分商品" : DGVCOL_Type(ColIndex) = GetType(Boolean) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""


    ColIndex += 1 : DGVCOL_name(ColIndex) = "建档时间" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "最后变更时间" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "最后进货时间" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "商品简介" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""
    ColIndex += 1 : DGVCOL_name(ColIndex) = "图片路径" : DGVCOL_Type(ColIndex) = GetType(String) : DGVCOL_DispFlag(ColIndex) = False : DGVCOL_Sort(ColIndex) = ""


    ' Trimming to ColIndex (44) leaves exactly 45 entries. GetUpperBound below therefore stops at
    ' the last defined column, and no empty name reaches DT.Columns.Add.
    ReDim Preserve DGVCOL_name(ColIndex)
    ReDim Preserve DGVCOL_Type(ColIndex)
    ReDim Preserve DGVCOL_DispFlag(ColIndex)

    DT = New DataTable
    For i = 0 To DGVCOL_name.GetUpperBound(0)
      DT.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
    Next

    Class_Dgv.T_Add_NO = True
    Class_Dgv.T_Dgv = DGV
    Class_Dgv.T_Dt = DT
    Class_Dgv.T_RowHeadersVisible = True
    Class_Dgv.T_SQLreader = Nothing
    Class_Dgv.T_Sumcol_hjcols = New String() {}
    Class_Dgv.T_Sumcol_Text = ""
    Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name

    Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
    Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
    Class_Dgv.OC_Dt_To_Dgv()

    DGV.ReadOnly = False
    ' Built-in sorting is turned off. DGV_ColumnHeaderMouseClick sorts DT itself so that 序号 can be
    ' renumbered afterwards.
    For i = 0 To DGV.Columns.Count - 1
      DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
    Next
    ' While saving is possible, only 数量, 已取数量 and 备注 stay editable; the other columns hold product
    ' data read from the database.
    If Btnsave.Enabled And Btnsave.Visible Then
      For I = 0 To DGV.Columns.Count - 1
        Select Case DGV.Columns(I).Name
          Case "数量", "备注"
            DGV.Columns(I).ReadOnly = False
          Case "已取数量"
            DGV.Columns(I).ReadOnly = False
          Case Else
            DGV.Columns(I).ReadOnly = True
        End Select
      Next
    Else
      DGV.ReadOnly = True
    End If
    ' Permission-restricted columns are applied after the layout, so every rebuild reapplies them.
    Check_Qx()
    YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)
  End Sub
  ''' <summary>
  ''' Hands two lists of column names to Set_DGV_YgQx, which applies the user's permissions to them.
  ''' BtnDgvSet_Click calls this again after the column-settings dialog, so the permission settings
  ''' sit on top of whatever that dialog changed.
  ''' </summary>
  Private Sub Check_Qx()
    Dim Col_name() As String = {"实洋", "进货折扣", "最后进货价", "成本单价"}
    Dim Col_name_old() As String = {"当前仓库库存", "总库存数"}

    Set_DGV_YgQx(DGV, Col_name, Col_name_old)

  End Sub
  ''' <summary>
  ''' Returns the form's own array, not a copy, so a caller that writes to it changes the form's
  ''' column list.
  ''' </summary>
  Public ReadOnly Property Get_DGVCOL_Name() As String()
    Get
      Return DGVCOL_name
    End Get
  End Property
  Public ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
    Get
      Return DGVCOL_DispFlag
    End Get
  End Property

  ''' <summary>
  ''' Each shortcut acts only while its control is visible, so the shortcuts stop working once
  ''' Lock_ALL has hidden those controls.
  ''' </summary>
  Private Sub frmkcpd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      Case Keys.F3
        If UC_input_key1.Visible Then UC_input_key1._btnselect() '调用选取码数据界面子程序

      Case Keys.F1
        If UC_input_key1.Visible Then UC_input_key1.txtbhtm.Focus() '输入焦点至录入文本框

      Case Keys.F4
        If Btncls.Visible Then Clear_Val() '清除录入的商品

      Case Keys.F7
        If Btndelrow.Visible Then Del_Row() '删除选中行

    End Select
  End Sub

  ''' <summary>
  ''' Looks for an existing row with the same bkid and decides how to merge the new entry into it.
  ''' Returns 1 after adding the quantity to that row, 2 after replacing it, 4 to skip the entry,
  ''' and -2 when the prompt window could not be opened. Returns 0 when no match is found or no
  ''' handling mode applies, and Add_row then appends a new row.
  ''' </summary>
  Private Function check_samp_sp(ByVal Add_Row_Field As _Ret_Input_Val) As Integer
    Dim i As Integer

    Dim Ret_ChgStateFlag As Integer
    '设置处理完相同的商品，是否使用原来的方式
    'Frminput_Samp_SP_Proc.chkall.Checked=true 时，
    'Flag=0 不处理
    'Flag=1 用新录入的数量覆盖相同商品的数量
    'Flag=2 数量累加在相同商品上
    'Flag=3 跳过相同的商品不添加商品
    Ret_ChgStateFlag = 0
    ' The scan runs from the last row, so the most recently added duplicate is the one merged.
    ' After Exit For, i still points at that row and is used below; when no match is found the
    ' flag stays 0 and i is never used.
    For i = DGV.Rows.Count - 1 To 0 Step -1
      If DGV.Rows(i).Cells("bkid").Value = Add_Row_Field.Bkid Then

        If UC_input_key1.进行提示并选择处理方式ToolStripMenuItem.Checked Then
          ' The prompt receives the 1-based row number, the row's current quantity, the bkid and
          ' the newly entered quantity.
          Dim frminput_samp_sp_proc = New frminput_samp_sp_proc(i + 1, DGV.Rows(i).Cells("数量").Value, Add_Row_Field.Bkid, Add_Row_Field.sl, True)
          frminput_samp_sp_proc.Hide_AddNew_Btn()
          If frminput_samp_sp_proc Is Nothing OrElse frminput_samp_sp_proc.IsDisposed Then
            Return -2 '没有新增加行
          End If
          ' OK maps to adding the quantities, Yes to replacing, and Cancel to skipping. Any other
          ' result leaves the flag at 0, so the entry is appended as a new row.
          Select Case frminput_samp_sp_proc.ShowDialog
            Case DialogResult.OK
              Ret_ChgStateFlag = 1
            Case DialogResult.Yes
              Ret_ChgStateFlag = 2
            Case DialogResult.Cancel
              Ret_ChgStateFlag = 4
          End Select
          If frminput_samp_sp_proc.chkAll.Checked Then UC_input_key1.Set_SampSp_Proc_Mode(Ret_ChgStateFlag)
          frminput_samp_sp_proc.Dispose()
          Exit For
        Else
          ' Without the prompt, the checked menu item on UC_input_key1 picks the mode. The
          ' overwrite item maps to 2 and the accumulate item to 1, matching the Select Case below.
          If UC_input_key1.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Checked Then
            Ret_ChgStateFlag = 2
            Exit For
          ElseIf UC_input_key1.数量累加在相同商品上ToolStripMenuItem.Checked Then
            Ret_ChgStateFlag = 1
            Exit For
          ElseIf UC_input_key1.跳过相同的商品不添加商品ToolStripMenuItem.Checked Then
            Ret_ChgStateFlag = 4
            Exit For
          End If


        End If
      End If
    Next

    If Ret_ChgStateFlag = 0 Then Return Ret_ChgStateFlag

    Select Case Ret_ChgStateFlag
      Case 1
        Add_SL(i, Add_Row_Field.sl) '数量累加
      Case 2
        Replae_SL(i, Add_Row_Field.sl) '数量覆盖
    End Select
    Return Ret_ChgStateFlag
  End Function

  ''' <summary>
  ''' Overwrites the quantity of row r, resets 已取数量 to 0 first, and recomputes 码洋. Example: 单价 12
  ''' with a new quantity of 3 gives 码洋 36.
  ''' </summary>
  Private Sub Replae_SL(ByVal r As Integer, ByVal New_SL As Decimal)
    DGV.Rows(r).Cells("已取数量").Value = 0
    DGV.Rows(r).Cells("数量").Value = New_SL
    DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("单价").Value

    JE_Row_Chg()
  End Sub

  ''' <summary>
  ''' Adds to row r's quantity and recomputes 码洋; 已取数量 stays unchanged. Example: 数量 2 plus 3 at 单价
  ''' 10 gives 数量 5 and 码洋 50.
  ''' </summary>
  Private Sub Add_SL(ByVal r As Integer, ByVal Add_SL As Decimal)
    DGV.Rows(r).Cells("数量").Value = DGV.Rows(r).Cells("数量").Value + Add_SL
    DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("单价").Value

    JE_Row_Chg()
  End Sub
  ''' <summary>
  ''' Reads the product for Add_Row_Field.Bkid and appends it to DT with the entered quantity.
  ''' Returns True when a row is added or an existing row absorbs the quantity. Load_Dj passes
  ''' Load_Dj_Flag True, which skips the duplicate merge and copies the stored cost price into 成本单价.
  ''' A bkid of 0, a quantity outside 0..OC_Max_Val, an unknown product, a skip decision or an
  ''' exception all return False.
  ''' </summary>
  Private Function Add_row(ByVal Add_Row_Field As _Ret_Input_Val, ByVal Load_Dj_Flag As Boolean) As Boolean

    If Add_Row_Field.Bkid = 0 Then Return False

    If Add_Row_Field.sl > OC_Max_Val Then
      MessageBox.Show("录入的数量:【" & Add_Row_Field.sl.ToString & "】值太大!")
      Return False
    End If

    If Add_Row_Field.sl < 0 Then
      MessageBox.Show("录入的数量:【" & Add_Row_Field.sl.ToString & "】不能小于0!")
      Return False
    End If

    Me.Cursor = Cursors.WaitCursor
    Dim SP As New Class_SP
    Dim dr As OleDb.OleDbDataReader = Nothing
    Try

      CNmain.RunSql(filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, "", ""), dr)

      If Not dr.HasRows Then
        If Not IsNothing(dr) Then dr.Close()
        Me.Cursor = Cursors.Default

        Return False
      End If

      ' The duplicate check also runs only while the 新增一行 menu item is unchecked; with it checked,
      ' every entry becomes its own row.
      If Not Load_Dj_Flag And Not UC_input_key1.新增一行ToolStripMenuItem.Checked Then '如果是更新单据就不要判断是否存在商品了
        Dim Ret_Val As Integer = 0
        Ret_Val = check_samp_sp(Add_Row_Field)
        ' 1 and 2 mean an existing row already absorbed the quantity, and 4 means the user chose
        ' to skip. 0 and any other value fall through and append a new row.
        Select Case Ret_Val
          Case 1, 2
            Return True

          Case 3
            '继续执行

          Case 4
            Return False

          Case 0
            '继续执行

        End Select
      End If
      ' The reader moves onto the product only after the duplicate check, which may return early.
      ' The Finally block closes the reader on every path.
      dr.Read()
      Dim DR_Dgv As DataRow = DT.NewRow '将sqldatareader 数据赋值到DGV

      ' DT.Rows.Count + 1 is the 1-based position the new row will take.
      filed_SP_DR_ADD(DR_Dgv, dr, DT.Rows.Count + 1, "", False, True)

      If Load_Dj_Flag Then DR_Dgv("成本单价") = Add_Row_Field.Dj
      DR_Dgv("数量") = Add_Row_Field.sl
      DR_Dgv("已取数量") = Add_Row_Field.Already_Sale_Num
      ' 码洋 is price times quantity: 单价 25 and 数量 3 give 75.
      DR_Dgv("码洋") = DR_Dgv("单价") * DR_Dgv("数量")

      DR_Dgv("备注") = Add_Row_Field.Bz

      DT.Rows.Add(DR_Dgv)
      ' Totals are recomputed, then the current cell moves to the new last row so the latest entry
      ' stays in view.
      DGV.DataSource = DT
      JE_Row_Chg()
      If DGV.RowCount > 0 Then DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)

      Return True
    Catch ex As Exception
      MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
      Return False
    Finally
      Me.Cursor = Cursors.Default
      If Not IsNothing(dr) Then dr.Close()
    End Try


  End Function


  ''' <summary>
  ''' Asks before closing only when the global Close_Window_Prompt_Flag is set, saving is possible
  ''' and the grid has rows. Answering No cancels the close. A locked view never prompts.
  ''' </summary>
  Private Sub me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    If Close_Window_Prompt_Flag Then
      If Btnsave.Enabled And Btnsave.Visible Then
        If DGV.Rows.Count > 0 Then
          If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            e.Cancel = True
          End If
        End If
      End If
    End If
  End Sub
  ''' <summary>
  ''' Clear_Val runs before the entry control is set up for the reservation document type, so the
  ''' form opens blank with a provisional number.
  ''' </summary>
  Private Sub frmsjyd_input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Clear_Val()

    UC_input_key1.Set_Windows_state(YwDj_Type.Sjyd)
    UC_input_key1.Set_Dwbh = ""
    UC_input_key1.Set_DGV_name(Me.Name & "." & YwDj_Type.Sjyd)
  End Sub


  ''' <summary>
  ''' Returns the remaining deposit (收取订金 minus 已退订金) of a stored reservation. An empty number, a
  ''' missing document or a read error gives 0. hycz uses this value to count the deposit already
  ''' held by the document being edited.
  ''' </summary>
  Function get_sjyd_sydj(ByVal Djbh As String) As Decimal
    If Djbh = "" Then Return 0

    Dim dr As OleDb.OleDbDataReader = Nothing
    Dim SYDJ As Decimal = 0
    Dim Strsql As String = ""
    Try
      ' Single quotes in the number are doubled so the value stays inside the SQL string literal.
      Strsql = "select 结算方式,收取订金-已退订金 as 剩余订金,会员卡号 from 图书预订总表 where 单据编号='" & Replace(Djbh, "'", "''") & "'"
      CNmain.RunSql(Strsql, dr)
      If Not dr.HasRows Then Return 0
      dr.Read()
      SYDJ = dr("剩余订金")
      Return SYDJ
    Catch ex As Exception
      MessageBox.Show("获取预订单的剩余订金失败！" & vbCrLf & ex.Message)
      Return 0
    Finally
      If Not IsNothing(dr) Then dr.Close()
    End Try

  End Function


  ''' <summary>
  ''' Fills the form from a saved document: first the header from 图书预订总表, then each line from
  ''' 图书预订明细表 through Add_row with Load_Dj_Flag True. Sou_djbh is set to the loaded number, so a
  ''' later SaveDj replaces this document. On failure, any header fields already filled stay on the
  ''' form and False is returned.
  ''' </summary>
  Function Load_Dj(ByVal Djbh As String) As Boolean
    Me.Cursor = Cursors.WaitCursor


    Dim Inputval = New _Ret_Input_Val
    Dim Load_Err As Boolean = False

    Dim dr As OleDb.OleDbDataReader = Nothing
    Try
      Strsql = "select 单据编号,有效,日期,预订人,联系电话,地址,进度,单据备注,门店名称,机器编号,工号,合计码洋,合计数量,已取数量,收取订金,已退订金,结算方式,取货零售单号,取货时间,会员卡号 from 图书预订总表 " _
           & "   "
      Strsql = Strsql & " where [单据编号]='" & Replace(Djbh, "'", "''") & "'"


      If Not IsNothing(dr) Then dr.Close()
      CNmain.RunSql(Strsql.ToString, dr)

      If Not dr.HasRows Then
        If Not IsNothing(dr) Then dr.Close()
        Me.Cursor = Cursors.Default
        MsgBox("单据编号不存在，读取单据失败！")
        Return False
      End If

      While dr.Read
        DTPrq.Value = dr("日期")
        chkuse.Checked = dr("有效")

        txtlxr.Text = dr("预订人")
        txtdh.Text = dr("联系电话")
        txtdz.Text = dr("地址")
        lbjd.Text = dr("进度")
        lbqhlsdh.Text = dr("取货零售单号")
        lbqhsj.Text = dr("取货时间")

        LBhjsl.Text = OC_DbFiledVal_Ret_DecimalVal(dr("合计数量")).ToString(OC_format_Num)
        lbhjyqsl.Text = OC_DbFiledVal_Ret_DecimalVal(dr("已取数量")).ToString(OC_format_Num)
        ' Remaining quantity is the total minus the quantity already taken, e.g. 10 − 4 = 6.
        lbhjsysl.Text = (CDec(LBhjsl.Text) - CDec(lbhjyqsl.Text)).ToString(OC_format_Num)
        lbhjmy.Text = OC_DbFiledVal_Ret_DecimalVal(dr("合计码洋")).ToString(LOA_Str_dj_xsd)
        nudsqdj.Value = OC_DbFiledVal_Ret_DecimalVal(dr("收取订金"))
        lbytdj.Text = OC_DbFiledVal_Ret_DecimalVal(dr("已退订金")).ToString(LOA_Str_dj_xsd)
        ' Remaining deposit is collected minus refunded, e.g. 100 − 30 = 70. JE_Row_Chg and
        ' nudsqdj_ValueChanged compute it the same way.
        lbsydj.Text = (nudsqdj.Value - CDec(lbytdj.Text)).ToString(LOA_Str_dj_xsd)


        cmbdjbz.Text = dr("单据备注")
        txtgh.Text = dr("工号")
        txtStoreName.Text = dr("门店名称")
        txtjqbh.Text = dr("机器编号")
        cmbjsfs.Text = dr("结算方式")
        lbhykh.Text = OC_DbFiledVal_Ret_StrVal(dr("会员卡号"))
        Dim Class_hy = New Class_hy
        ' The card's available amount is read live from the member data, not from the document.
        Dim Sykyed As Decimal = Class_hy.HY_Read_Sykyed(lbhykh.Text)
        lbsykyed.Text = Sykyed.ToString("0.00")
        Txtdjbh.Text = dr("单据编号")

        Sou_djbh = Txtdjbh.Text
      End While

      '====================================明细
      Strsql = "select 单据编号,bkid,数量,码洋,备注,已取数量 from 图书预订明细表 " _
         & "   "
      Strsql = Strsql & " where [单据编号]='" & Replace(Djbh, "'", "''") & "'"


      If Not IsNothing(dr) Then dr.Close()
      CNmain.RunSql(Strsql.ToString, dr)

      ' A header with no detail rows is reported the same way as a missing document.
      If Not dr.HasRows Then
        If Not IsNothing(dr) Then dr.Close()
        Me.Cursor = Cursors.Default
        MsgBox("单据编号不存在，读取单据失败！")
        Return False
      End If

      While dr.Read
        Inputval.Bkid = dr("bkid")
        ' The product's current cost price is passed as Dj, and Add_row writes it into 成本单价 when
        ' loading.
        Inputval.Dj = SP.Get_Sp_Dj(Inputval.Bkid) '如果要求装载真实成本，进这里
        Inputval.sl = dr("数量")
        Inputval.Already_Sale_Num = dr("已取数量")
        Inputval.Bz = dr("备注")

        If Not Add_row(Inputval, True) Then Load_Err = True

      End While
      ' A row whose product can no longer be read is left out; the load then reports failure, so
      ' the user knows a save would rewrite the reservation without it.
      If Load_Err Then
        MsgBox("读取单据失败！")
        Return False
      End If
      Return True
    Catch ex As Exception
      MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
      Return False
    Finally
      Me.Cursor = Cursors.Default
      If Not IsNothing(dr) Then dr.Close()
    End Try

  End Function

  ''' <summary>
  ''' Cancelling Validating keeps focus on the payment method box when the member-card choice was
  ''' abandoned.
  ''' </summary>
  Private Sub cmbjsfs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbjsfs.Validating
    If Not Select_hykh() Then e.Cancel = True
  End Sub

  ''' <summary>
  ''' For the member-card method, asks for a card number and shows that card's available amount.
  ''' Cancelling the picker clears the method, card and amount and returns False. Any other method
  ''' clears the card number, so only member-card payments carry one into the saved header.
  ''' </summary>
  Private Function Select_hykh() As Boolean
    If cmbjsfs.Text = "会员卡" Then '如果使用的是会员卡方式进，则录入会员卡号
      Dim frmlook = New frmhyxx_GetHykh(False, "存入", True, False)
      If frmlook.ShowDialog = Windows.Forms.DialogResult.OK Then
        lbhykh.Text = frmlook.txthykh.Text
        Dim Class_hy = New Class_hy
        Dim KY_EUD As Decimal = Class_hy.HY_Read_Sykyed(lbhykh.Text)
        lbsykyed.Text = KY_EUD.ToString("0.00")
      Else
        cmbjsfs.Text = ""
        lbhykh.Text = ""
        lbsykyed.Text = ""
        Return False
      End If
    Else
      lbhykh.Text = ""
    End If
    Return True
  End Function

  ''' <summary>
  ''' Validates the form, takes any online payment, then writes the document inside one transaction.
  ''' Returns the document number, or an empty string when anything stops the save. DELDJ_ADD is
  ''' True only between BeginTransaction and Commit, so any Return or exception in that span rolls
  ''' back through the Finally block.
  ''' </summary>
  Private Function SaveDj() As String

    Dim DELDJ_ADD As Boolean = False
    Try
      ' A False from Check_JZ_Date ends the save without a message here.
      If Not Check_JZ_Date(DTPrq.Value) Then Return ""
      If txtlxr.Text = "" Or txtdh.Text = "" Then
        MessageBox.Show("预订人和电话不能为空！")
        Return ""
      End If
      If DGV.Rows.Count = 0 Then '如果没有记录，不能保存，否则无法登帐
        MsgBox("您还没有录入预订书籍，不能保存！")
        Return ""
      End If

      If nudsqdj.Value > 0 Then
        If cmbjsfs.Text = "" Then
          MessageBox.Show("请先选择一个收取订金的结算方式！")
          Return ""
        End If
      End If

      If nudsqdj.Value < 0 Then
        MessageBox.Show("收取的订金不可以小于0!")
        Return ""
      End If

      '检查已取数量
      For Each dr As DataGridViewRow In DGV.Rows
        Dim Row_SL, QH_SL As Decimal
        Row_SL = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("数量").Value.ToString)
        QH_SL = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("已取数量").Value.ToString)

        ' Each line's 已取数量 may not exceed its 数量: 数量 2 with 已取数量 3 blocks the save. Cell edits
        ' never compare the two, so the rule is enforced only here.
        If QH_SL > Row_SL Then
          MessageBox.Show("已取数量 不能超出 数量！")
          Return ""
        End If
      Next

      ' The amount shown is lbsydj, the deposit after refunds, which is also the amount posted
      ' through Crjjr_Add below.
      If MessageBox.Show("您确认要保存吗？" & vbCrLf & vbCrLf & "收取预订金:" & lbsydj.Text, "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return ""

      ' Online payment is taken only for a new document with a deposit, and it happens before the
      ' transaction starts. An empty result from Pay aborts the save; any other result replaces
      ' the payment method text and is stored in 结算方式.
      If Sou_djbh = "" And nudsqdj.Value > 0 Then


        Select Case cmbjsfs.Text
          Case "微信", "支付宝"
            Dim Be_Pay_Money As Decimal = nudsqdj.Value
            Dim Pay_Ret_Num As String = Pay(CDec(Be_Pay_Money.ToString("0.00")), "")
            If Pay_Ret_Num = "" Then Return ""
            cmbjsfs.Text = Pay_Ret_Num
        End Select
      End If

      CNmain.BeginTransaction()

      DELDJ_ADD = True

      ' hycz runs inside the transaction, so a refused card or a failed deduction rolls everything
      ' back. Its balance check counts the old document's deposit, which Del_YWDJ below handles in
      ' the same transaction.
      If Not hycz() Then Return ""

      ' An edit keeps the original number: the old document is deleted first, with a remark about
      ' returning and re-collecting the deposit, and then rewritten under the same number.
      If Sou_djbh <> "" Then
        Txtdjbh.Text = Sou_djbh
        Del_YWDJ(YwDj_Type.Sjyd, {Txtdjbh.Text}, True, "图书预订--更改单据--先退回再重收押金", False)
      Else
        Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Sjyd, True, True)
      End If

      If Txtdjbh.Text = "" Then
        MessageBox.Show("单据编号不能为空！")
        Return ""
      End If

      Dim bkid As String
      Dim Bz As String
      Dim sl, yqsl, Zje As Decimal

      For Each dr As DataGridViewRow In DGV.Rows
        bkid = dr.Cells("bkid").Value
        Bz = dr.Cells("备注").Value.ToString
        sl = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("数量").Value.ToString)
        yqsl = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("已取数量").Value.ToString)
        Zje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("码洋").Value.ToString)

        ' Lines with quantity 0 are not stored, though they stay in the grid totals.
        If sl = 0 Then Continue For

        Strsql = "insert into 图书预订明细表 (单据编号,bkid,数量,码洋,备注,已取数量  ) "
        Strsql &= " values ('" & Replace(Txtdjbh.Text, "'", "''") & "'," & bkid & "," & sl & "," & Zje & ",'" & Replace(Bz, "'", "''") & "'," & yqsl & ")"
        CNmain.RunSql(Strsql)
      Next

      ' Header totals come from the labels, so they reflect the last JE_Row_Chg run rather than a
      ' fresh sum.
      Strsql = "insert into 图书预订总表 (单据编号,有效,日期,预订人,联系电话,地址,进度"
      Strsql &= ",合计码洋,合计数量,已取数量,收取订金,已退订金,单据备注,门店名称,工号,机器编号,结算方式,取货零售单号,取货时间,会员卡号) values ('" & Replace(Txtdjbh.Text, "'", "''") & "',"
      Strsql &= chkuse.Checked & ",'" & DTPrq.Value.ToString(OC_format_DateTime) & "'"
      Strsql &= " ,'" & Replace(txtlxr.Text, "'", "''") & "','" & Replace(txtdh.Text, "'", "''") & "','" & Replace(txtdz.Text, "'", "''") & "','" & Replace(lbjd.Text, "'", "''") & "',"
      Strsql &= CDec(lbhjmy.Text) & "," & CDec(LBhjsl.Text) & "," & CDec(lbhjyqsl.Text) & "," & nudsqdj.Value & "," & CDec(lbytdj.Text) & ",'" & Replace(cmbdjbz.Text, "'", "''") & "'"
      Strsql &= ",'" & Replace(txtStoreName.Text, "'", "''") & "','" & Replace(txtgh.Text, "'", "''") & "','" & Replace(txtjqbh.Text, "'", "''") & "','" & Replace(cmbjsfs.Text, "'", "''") & "','" & Replace(lbqhlsdh.Text, "'", "''") & "','" & Replace(lbqhsj.Text, "'", "''") & "','" & Replace(lbhykh.Text, "'", "''") & "')"
      CNmain.RunSql(Strsql)
      ' The deposit record posts lbsydj, the collected amount minus anything already refunded.
      Dim CrjjrAdd As _DJStruct_Crjjr '收金额

      CrjjrAdd.Bz = "图书预订--收取押金"
      CrjjrAdd.DjType = YwDj_Type.Sjyd
      CrjjrAdd.DjType_djbh = Txtdjbh.Text
      CrjjrAdd.gh = OC_Curr_Gh
      CrjjrAdd.Hykh = lbhykh.Text
      CrjjrAdd.je = lbsydj.Text
      CrjjrAdd.Jqbh = OC_Curr_jqbh
      CrjjrAdd.Jsfs = cmbjsfs.Text
      CrjjrAdd.Rq = Now
      CrjjrAdd.StoreName = OC_Curr_StoreName
      CrjjrAdd.Ywy = ""
      CrjjrAdd.Jsr = ""
      Crjjr_Add(CrjjrAdd)


      CNmain.Commit()
      ' Clearing the flag right after Commit stops the Finally block from rolling back a committed
      ' save.
      DELDJ_ADD = False

      MsgBox("保存操作完成！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text)

      If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
        ' Sou_djbh is set to the saved number before printing; Btnsave_Click clears the form
        ' afterwards on success.
        Sou_djbh = Txtdjbh.Text
        Prn_Dj(YwDj_Type.Sjyd)
      End If

      Return Txtdjbh.Text

    Catch ex As Exception
      MessageBox.Show("保存单据失败！" & vbCrLf & ex.Message)
      Return ""
    Finally
      If DELDJ_ADD Then CNmain.Rollback()

    End Try

  End Function

  ''' <summary>
  ''' For the member-card method, checks the card's balance and password and deducts the deposit
  ''' from the card. Any other method returns True without touching a card. A False return makes
  ''' SaveDj abandon and roll back the save.
  ''' </summary>
  Private Function hycz() As Boolean
    If cmbjsfs.Text <> "会员卡" Then Return True
    ' With no card chosen yet, the picker opens but the save still stops, and the user has to save
    ' again.
    If cmbjsfs.Text = "会员卡" And lbhykh.Text = "" Then
      Select_hykh()
      Return False
    End If

    Dim Class_hy = New Class_hy
    Dim Sou_Djbh_Sydj As Decimal = get_sjyd_sydj(Sou_djbh)
    Dim Cal_ye As Decimal = Class_hy.HY_Read_Sykyed(lbhykh.Text)
    ' The limit is the card's available amount plus the remaining deposit already held by the
    ' document being edited, or 0 for a new one. Example: a deposit of 150, a card with 100 and an
    ' old deposit of 60 gives 150 ≤ 160, so the save passes.
    If nudsqdj.Value > Cal_ye + Sou_Djbh_Sydj Then
      MessageBox.Show("会员卡内总的剩余可用额度不够，不成完成交易！")
      Return False
    End If


    ' The password dialog appears only when Check_Hy_Pass fails with an empty password.
    Dim Pass_Flag As Boolean = Class_hy.Check_Hy_Pass(lbhykh.Text, "")
    If Not Pass_Flag Then
      Dim frm = New frmhyxx_CheckPass(lbhykh.Text)
      Pass_Flag = (frm.ShowDialog = Windows.Forms.DialogResult.OK)

      If Not Pass_Flag Then Return False
    End If

    '会员卡充值
    Class_hy.HYCZD.djbh = ""
    Class_hy.HYCZD.rq = Now
    Class_hy.HYCZD.hykh = lbhykh.Text
    ' The deposit is booked as a negative top-up, so a deposit of 50 lowers the card by 50.
    Class_hy.HYCZD.Czje = nudsqdj.Value * -1 '充值金额为正，是让会员卡余额增加
    Class_hy.HYCZD.ye = 0
    Class_hy.HYCZD.jsr = OC_Curr_Gh '以工号代替
    Class_hy.HYCZD.zdr = OC_Curr_Gh '以工号代替
    Class_hy.HYCZD.Zsje = 0
    Class_hy.HYCZD.bz = ""
    Class_hy.HYCZD.bz &= "图书预订--收取押金"

    Class_hy.HYCZD.StoreName = OC_Curr_StoreName
    Class_hy.HYCZD.Jqbh = OC_Curr_jqbh
    Class_hy.HYCZD.Jsfs = cmbjsfs.Text

    Dim ret As String = Class_hy.Hy_CZ(Class_hy.HYCZD, True, False)

    ' Hy_CZ returns an empty string on failure. Any other value counts as success. The caller's
    ' transaction is rolled back by SaveDj when False is returned.
    If Not ret = "" Then
      Return True
    Else
      Return False
    End If

  End Function


  ''' <summary>
  ''' Shared key handler for the header inputs. Proc_Cmb_Key handles navigation and returns a
  ''' direction string; on "up", only the DTPrq sender gets focus set back to itself.
  ''' </summary>
  Private Sub DTPrq_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPrq.KeyDown, chkuse.KeyDown, txtlxr.KeyDown, txtdh.KeyDown, txtdz.KeyDown, nudsqdj.KeyDown

    Select Case Proc_Cmb_Key(Me, sender, e)
      Case "up"
        If sender.Name.ToUpper = DTPrq.Name.ToUpper Then
          DTPrq.Focus()
        End If

    End Select

  End Sub
  ''' <summary>
  ''' Validates edits to 数量 and 已取数量 as numbers from 0 to OC_Max_Val. It writes the parsed value
  ''' into the cell, recomputes 码洋 from 数量 and 单价, and refreshes the totals. Any parse failure
  ''' cancels the edit and keeps the user in the cell.
  ''' </summary>
  Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating


    ' Nothing is validated while the grid is read-only.
    If DGV.ReadOnly Then Exit Sub

    Dim Row As Integer = e.RowIndex
    Dim Col_name = DGV.Columns(e.ColumnIndex).Name.ToString
    Select Case Col_name
      Case "数量", "已取数量"
        Try
          If Not IsNumeric(e.FormattedValue.ToString) Then
            e.Cancel = True
            MsgBox("要求录入数字！", MsgBoxStyle.Information)
            Exit Sub
          End If

          If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
            MsgBox("您录入的数值过大，请检查！")
            e.Cancel = True
            Exit Sub
          End If
          If CDec(e.FormattedValue.ToString) < 0 Then
            MsgBox("您录入的数值不能小于0，请检查！")
            e.Cancel = True
            Exit Sub
          End If

          ' The value is written before the 码洋 calculation, which reads 数量 back from the cell.
          ' Editing 已取数量 therefore recalculates 码洋 from the unchanged quantity.
          DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)
          Dim New_SL As Decimal = DGV.Rows(e.RowIndex).Cells("数量").Value
          DGV.Rows(e.RowIndex).Cells("码洋").Value = New_SL * DGV.Rows(e.RowIndex).Cells("单价").Value
          JE_Row_Chg()
        Catch ex As Exception
          e.Cancel = True
          MsgBox("要求录入数字！", MsgBoxStyle.Information)
        End Try
      Case "备注"
        DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
    End Select

  End Sub

  ''' <summary>
  ''' Recomputes every footer total from the grid rows: 码洋, quantity, quantity taken, remaining
  ''' quantity and remaining deposit. It must run after each change to rows or quantities, because
  ''' SaveDj stores these labels as the header totals. Example: rows of 2 and 3, with 1 taken, give
  ''' 5, 1 and 4.
  ''' </summary>
  Private Sub JE_Row_Chg()
    Dim je As Decimal = 0, sl As Decimal = 0, slyq As Decimal = 0

    For Each dr As DataGridViewRow In DGV.Rows
      je += dr.Cells("码洋").Value
      sl += dr.Cells("数量").Value
      slyq += dr.Cells("已取数量").Value
    Next

    lbhjmy.Text = je.ToString(LOA_Str_dj_xsd)
    LBhjsl.Text = sl.ToString(OC_format_Num)
    lbhjyqsl.Text = slyq.ToString(OC_format_Num)
    lbhjsysl.Text = (sl - slyq).ToString(OC_format_Num)
    lbsydj.Text = (nudsqdj.Value - CDec(lbytdj.Text)).ToString(LOA_Str_dj_xsd)
  End Sub

  Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncls.Click
    Clear_Val()
  End Sub
  ''' <summary>
  ''' The DataTable created here is replaced at once by the grid's bound table. Clear removes its
  ''' rows but keeps the columns.
  ''' </summary>
  Private Sub Clear_DGV()
    DT = New DataTable
    DT = DGV.DataSource
    DT.Clear()
    DGV.DataSource = DT
    JE_Row_Chg()
  End Sub
  Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndelrow.Click
    Del_Row()
  End Sub

  ''' <summary>
  ''' After confirmation, removes the selected rows, or the current row when none is selected, and
  ''' renumbers 序号. Looping from the bottom keeps the indexes of rows not yet visited valid while
  ''' rows are removed. Only the JE_Row_Chg after the loop sees the final rows; the calls inside the
  ''' loop run before each removal.
  ''' </summary>
  Private Sub Del_Row()
    If MessageBox.Show("您确认要删除吗？", "删除行", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = Windows.Forms.DialogResult.No Then Exit Sub

    Dim ExitSub As Boolean = False
    For i = DGV.Rows.Count - 1 To 0 Step -1
      If DGV.Rows(i).Selected Then
        JE_Row_Chg()
        DGV.Rows.RemoveAt(i)
        ExitSub = True
      End If
    Next

    If Not ExitSub Then
      If Not DGV.CurrentRow Is Nothing Then
        JE_Row_Chg()
        DGV.Rows.Remove(DGV.CurrentRow)
        ExitSub = True
      End If
    End If

    JE_Row_Chg()

    If ExitSub Then
      Class_Dgv.OC_Dgv_XH_rewrite()
    Else
      MsgBox("您还没有选中商品，请点击表格选择商品")
    End If
  End Sub

  ''' <summary>
  ''' Sorts DT by the clicked column, alternating ascending and descending for that column, with
  ''' ascending on the first click. DGVCOL_Sort stores the direction to use next time. The sorted
  ''' view is copied into a new table and rebound, so the new order becomes the row order later
  ''' saved and printed, and 序号 is renumbered.
  ''' </summary>
  Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
    Dim dv As DataView = DT.DefaultView
    Dim findDesc As String

    If DGVCOL_Sort(e.ColumnIndex) = "" Or DGVCOL_Sort(e.ColumnIndex) = "asc" Then
      findDesc = "asc"
      DGVCOL_Sort(e.ColumnIndex) = "desc"
    Else
      findDesc = "desc"
      DGVCOL_Sort(e.ColumnIndex) = "asc"
    End If
    dv.Sort = DGV.Columns(e.ColumnIndex).Name & " " & findDesc

    DT = dv.ToTable
    DGV.DataSource = DT

    Class_Dgv.OC_Dgv_XH_rewrite()
  End Sub

  ''' <summary>
  ''' Opens the column-settings dialog at the mouse position and reapplies the permission column
  ''' settings once it closes.
  ''' </summary>
  Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
    Dim frm As frmDgvMenu

    frm = New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag)

    frm.Left = System.Windows.Forms.Control.MousePosition.X
    frm.Top = System.Windows.Forms.Control.MousePosition.Y
    frm.ShowDialog()
    frm.Dispose()

    Check_Qx()
  End Sub

  Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
    If Btnsave.Enabled And Btnsave.Visible Then
      Prn_Dj(YwDj_Type.Sjyd)
    Else
      Prn_Dj(YwDj_Type.Sjyd)
    End If
  End Sub
  ''' <summary>
  ''' Builds a DataSet with three named tables, 公司信息, 单据汇总 and 明细记录, for the report template to bind
  ''' to. With _Edit_Flag, the given template opens in the designer. Otherwise the default template
  ''' is loaded; without a printer name, frmprndj lets the user choose template, printer and copies,
  ''' and choosing preview returns without printing. A given printer name prints the default
  ''' template directly.
  ''' </summary>
  Public Sub Prn_Dj(ByVal Djtype As String, Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
    Dim My_DataSet As DataSet = New DataSet
    Dim DT_GSXX As New DataTable '公司信息
    Dim DT_Dj As New DataTable '单据汇总
    Dim DT_Dgv As New DataTable '明细

    DT_GSXX.TableName = "公司信息"
    My_DataSet.Tables.Add(DT_GSXX)

    DT_Dj.TableName = "单据汇总"
    My_DataSet.Tables.Add(DT_Dj)

    DT_Dgv.TableName = "明细记录"
    My_DataSet.Tables.Add(DT_Dgv)

    Prn_Fill_Gsxx(DT_GSXX)
    Dt_Add_ColAndVal_Str(DT_Dj, "单据编号", Txtdjbh.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "制单工号", txtgh.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "门店名称", txtStoreName.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "机器编号", txtjqbh.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "制单日期", DTPrq.Value.ToString(OC_format_Date))
    Dt_Add_ColAndVal_Str(DT_Dj, "单据备注", cmbdjbz.Text)

    Dt_Add_ColAndVal_Str(DT_Dj, "有效", IIf(chkuse.Checked = True, "有效", "无效"))
    Dt_Add_ColAndVal_Str(DT_Dj, "预订人", txtlxr.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "电话", txtdh.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "地址", txtdz.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "进度", lbjd.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "结算方式", cmbjsfs.Text)

    Dt_Add_ColAndVal_Str(DT_Dj, "码洋合计", lbhjmy.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "预订数量", LBhjsl.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "已取数量", lbhjyqsl.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "剩余数量", lbhjsysl.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "收取订金", nudsqdj.Value.ToString(LOA_Str_dj_xsd))
    Dt_Add_ColAndVal_Str(DT_Dj, "已退订金", lbytdj.Text)
    Dt_Add_ColAndVal_Str(DT_Dj, "剩余订金", lbsydj.Text)

    ' Detail lines are taken from DGV rather than from the database.
    Prn_Fill_Dgv_To_DataTable(DT_Dgv, DGV, True, True)

    Using _report_mes As New FastReport.Report()

    _report_mes.RegisterData(My_DataSet)
    _report_mes.PrintSettings.ShowDialog = False
    If _Edit_Flag Then
      _report_mes.Load(_FrxFilename)
      _report_mes.Design()
    Else
      _report_mes.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_sjyd)
      _report_mes.PrintSettings.ShowDialog = False
      If _PrinterName = "" Then
        Using _frmprndj As New frmprndj(DGV, LOC_Str_PrnFile_sjyd, YwDj_Type.Sjyd)
        If _frmprndj.ShowDialog <> Windows.Forms.DialogResult.OK Then
          Exit Sub
        End If
        _report_mes.Load(Application.StartupPath & "\" & _frmprndj.cmbprnfilename.Text)
        _report_mes.PrintSettings.Printer = _frmprndj.CmbPrinter.Text
        _report_mes.PrintSettings.Copies = _frmprndj.NUDcopierNum.Value

        If _frmprndj.Pre_Flag Then
          ' Exit Sub after the preview leaves both Using blocks, which disposes the dialog and the
          ' report.
          _report_mes.Show(True)
          Exit Sub
        End If
        End Using
      Else
        _report_mes.PrintSettings.Printer = _PrinterName
      End If

      _report_mes.Print()
    End If
    End Using
  End Sub
  Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Disabling the button while SaveDj runs stops a second click from starting another save. It is
  ''' re-enabled before Clear_Val because Dgv_init reads Btnsave.Enabled to decide whether the new
  ''' grid is editable. Only a non-empty document number clears the form.
  ''' </summary>
  Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
    Try
      If Not Btnsave.Enabled Then Exit Sub
      Btnsave.Enabled = False
      Dim SaveDj_Dh As String
      SaveDj_Dh = SaveDj()
      Btnsave.Enabled = True

      If SaveDj_Dh <> "" Then
        Clear_Val()
      End If

    Catch ex As Exception
    Finally
      Btnsave.Enabled = True
    End Try
  End Sub
  Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
    Show_Help("预订")
  End Sub


  Private Sub UC_input_key1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_input_key1.KeyDown

    ' Nothing is added when the input box is empty and the first pending entry has no product.
    If UC_input_key1.txtbhtm.Text = "" Then
      If Ret_Input_Val(0).Bkid = 0 Then Exit Sub
    End If
    批量增加行(False)
  End Sub

  Private Sub UC_input_key1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UC_input_key1.MouseClick
    批量增加行(True)
  End Sub

  ''' <summary>
  ''' Adds each entry of the shared Ret_Input_Val array through Add_row while a progress window
  ''' counts up; Get_End_Flag on that window can end the loop early. Each failure is recorded with
  ''' its source text and 1-based position. The error report is shown only when Prompt_Flag is True,
  ''' which is the mouse-click path.
  ''' </summary>
  Private Sub 批量增加行(ByVal Prompt_Flag As Boolean)
    Dim Ret_Input_Val_NUM_temp_array() As _Ret_Input_Val = Ret_Input_Val
    Dim frmproc_in = New frmproc_in(1, Ret_Input_Val.GetUpperBound(0) + 1)

    frmproc_in.Show(Me)
    InData_Err_Init()

    ' The array reference taken before InData_Err_Init is put back afterwards, so the loop works
    ' on the entries collected before that call.
    Ret_Input_Val = Ret_Input_Val_NUM_temp_array

    Dim i As Integer
    For i = 0 To Ret_Input_Val.GetUpperBound(0)
      If frmproc_in.Get_End_Flag Then Exit For

      frmproc_in.Add_1()
      ' DoEvents lets the progress window repaint and respond between rows.
      Application.DoEvents()
      If Not Add_row(Ret_Input_Val(i), False) Then InData_Err_AddRec(Ret_Input_Val(i).Sou_Text, i + 1)
    Next


    If frmproc_in.Visible Then frmproc_in.Close()

    If DGV.Rows.Count > 0 Then DGV.FirstDisplayedScrollingRowIndex = DGV.Rows.Count - 1

    ' A completed loop leaves i one past the last index; clamping keeps the count passed to the
    ' report within the array.
    If i > Ret_Input_Val.GetUpperBound(0) Then i = Ret_Input_Val.GetUpperBound(0)

    If Prompt_Flag Then InData_Err_Disp_Report(i, "")
  End Sub
  Private Sub lbcrjjr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbcrjjr.Click
    Dim frmlook = New frmqt_crj_find

    If frmlook Is Nothing OrElse frmlook.IsDisposed Then Exit Sub
    ' Opens the search window without blocking and starts its search at once.
    frmlook.Show()
    frmlook.Find_sp()
  End Sub

  Private Sub nudsqdj_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudsqdj.ValueChanged
    ' Keeps the remaining deposit in step with the deposit box; 80 collected and 0.00 refunded
    ' show 80.00.
    lbsydj.Text = (nudsqdj.Value - CDec(lbytdj.Text)).ToString(LOA_Str_dj_xsd)
  End Sub

  Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
    If e.Button = Windows.Forms.MouseButtons.Right Then

      ' Right-clicks are passed to proc_dgv_mouse_right with the screen mouse position.
      proc_dgv_mouse_right(sender, e, MousePosition, "")

    End If
  End Sub

  Private Sub lbhykh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbhykh.Click
    Dim Class_hy = New Class_hy
    ' Opens the member view for the card number currently shown.
    Class_hy.OPEN_window_HY_LOOK(lbhykh.Text)
  End Sub
End Class
