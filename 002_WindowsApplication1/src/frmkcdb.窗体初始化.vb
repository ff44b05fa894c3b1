' Runs the entry window for a stock-transfer document (调拨单), from an optional permission check at
' construction to a clean-up on close. Load calls Clear_val, which rebuilds the grid through
' Dgv_init and refills the header controls, and only then passes the chosen warehouse to
' UC_input_key1. The opener then calls Set_Window_Work_State to choose view, new or pending-edit
' mode, which may lock the form. When an entered product is already in the grid, check_samp_sp
' decides whether to add to it, replace it, add a new row or skip it, and Replae_SL recomputes a
' replaced row. Option Compare Text makes every string comparison here ignore case, including the
' Select Case on work-state strings and column names.
Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyTempSave
Imports WindowsApplication1.MySp
Imports WindowsApplication1.MyJhSp
Imports WindowsApplication1.MyFile

Partial Public Class frmkcdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used in the shown code only to colour the grid's editable columns at the end of Dgv_init.
    ''' </summary>
    Private YwDjTable As New Class_Ywdj_Table
    ''' <summary>
    ''' Key passed to Del_ALL when the form closes.
    ''' </summary>
    Private TempSave_Djbh_Rq As String = ""
    ''' <summary>
    ''' Reset together with Sou_Dj_Type each time Clear_val runs.
    ''' </summary>
    Private Sou_djbh As String = ""
    Private Sou_Dj_Type As String = ""
    ''' <summary>
    ''' The four column-metadata arrays start with room for indexes 0 to 100. Dgv_init fills them in
    ''' parallel by index and then shrinks the name, type and display-flag arrays to the used
    ''' length; DGVCOL_Sort keeps its full length.
    ''' </summary>
    Private DGVCOL_name(100) As String
    Private DGVCOL_Type(100) As Type
    Private DGVCOL_DispFlag(100) As Boolean
    Private DGVCOL_Sort(100) As String
    Private KH As New Class_Kh
    ''' <summary>
    ''' Binding helper that Dgv_init configures and then asks to build the grid from Dt.
    ''' </summary>
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    Private SP As New Class_SP

    Private SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' Replaced by a fresh table on every Dgv_init, so earlier rows are discarded with it.
    ''' </summary>
    Private Dt As New System.Data.DataTable
    Private Item_Type As String = "商品"
    Private Skip_add_row_flag As Boolean = False

    ''' <summary>
    ''' Passing False skips the view-permission check, so callers can open the form without it. When
    ''' the permission is missing, Close is called and construction stops there.
    ''' </summary>
    Public Sub New(Optional Check_Qx_Flag As Boolean = True)
        InitializeComponent()
        SetIcon(Me)

        If Check_Qx_Flag = True Then '后面还会用到有不查权限的调拨单的场合
            If Not OC_Check_Ygqx("调拨单_查看单据", True, "") Then
                Me.Close()
                Exit Sub
            End If
        End If
    End Sub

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
    ''' Asks for confirmation only when the global prompt flag is set, saving is still possible and
    ''' the grid has rows. Answering No cancels the close and skips Del_ALL; every close that goes
    ''' ahead runs Del_ALL.
    ''' </summary>
    Private Sub frmkcdb_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Close_Window_Prompt_Flag Then
            If BtnSave.Enabled = True And BtnSave.Visible = True Then
                If DGV.Rows.Count > 0 Then
                    If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If

        Del_ALL(TempSave_Djbh_Rq)
    End Sub

    ''' <summary>
    ''' Clear_val must run first: it fills cmbck, whose text is then handed to UC_input_key1.
    ''' </summary>
    Private Sub my_Load(sender As Object, e As EventArgs) Handles Me.Load
        Clear_val(False)

        UC_input_key1.Set_Windows_state(Mdl_全局变量.YwDj_Type.Db_zsd)
        UC_input_key1.Set_Dwbh = ""
        UC_input_key1.Set_DGV_name(Me.Name & ".调拨")
        UC_input_key1.Set_CKname(cmbck.Text)
    End Sub

    ''' <summary>
    ''' Setting the flag immediately refreshes the caption and colour through Set_Text.
    ''' </summary>
    Public Property ZF_Flag As Boolean
        Get
            Return _Zf_Flag
        End Get
        Set(value As Boolean)
            _Zf_Flag = value
            Set_Text()
        End Set
    End Property
    ''' <summary>
    ''' The form's title bar copies LBmain, so both show the voided marker together.
    ''' </summary>
    Private Sub Set_Text()
        If ZF_Flag = False Then
            LBmain.ForeColor = Color.Black
        Else
            LBmain.ForeColor = Color.LightCoral
        End If
        If ZF_Flag = False Then
            LBmain.Text = "调拨单"
        Else
            LBmain.Text = "调拨单【已作废】"
        End If

        Me.Text = LBmain.Text
    End Sub
    ''' <summary>
    ''' Hides or disables every editing control and makes the grid read-only, which turns the form
    ''' into a viewer. The F-key shortcuts check these same controls' visibility, so they also stop
    ''' working.
    ''' </summary>
    Private Sub Lock_All()
        Me.BtnSave.Visible = False
        Me.BtnLook.Visible = False
        Me.CmbDrDc.Enabled = False
        Me.Btncls.Visible = False
        Me.Btndelrow.Visible = False
        Me.UC_input_key1.Visible = False
        Me.cmbck.Enabled = False
        Me.DTPrq.Enabled = False
        Me.cmbdjbz.Enabled = False
        Me.调整数量ToolStripMenuItem.Visible = False
        Me.DGV.ReadOnly = True
        Uc_kh1.LockAll()
        Me.读回保存的记录ToolStripMenuItem.Visible = False
        Me.将当前记录保存ToolStripMenuItem.Visible = False
        Me.相同商品进行合并ToolStripMenuItem.Visible = False
        Me.从mdb文件导入商品与单据ToolStripMenuItem.Visible = False
        Me.调整数量ToolStripMenuItem.Visible = False
        Me.复制商品与单据到mdb文件ToolStripMenuItem.Visible = False
    End Sub

    ''' <summary>
    ''' The date-change and purchase-price checks run for every state. It returns False only for
    ''' "新增" when the user may save neither a pending nor a final document, and in that case the
    ''' form is closed first. Example: "更改待审核单" without edit permission runs Lock_All and still
    ''' returns True. Any other string leaves the form unlocked.
    ''' </summary>
    Public Function Set_Window_Work_State(_Work_State_str As String) As Boolean

        If Not OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") Then
            Me.DTPrq.Enabled = False
        End If
        If Not OC_Check_Ygqx("查看进货价", False, "") Then
            Me.Lbhjsy.Visible = False
        End If

        Select Case _Work_State_str
            Case "查看"
                Lock_All()

            Case "新增"
                ' Blocks only when both save permissions are missing; having either one is enough.
                If Not OC_Check_Ygqx("调拨单_存为待审核单", False, "") And Not OC_Check_Ygqx("调拨单_存为正式单", False, "") Then
                    MsgBox("权限不够:您没有【保存为待审核单、正式单】的权限！")
                    Me.Close()
                    Return False
                End If

            Case "更改待审核单"
                If Not OC_Check_Ygqx("调拨单_待审核单_更改", False, "") Then
                    Lock_All()
                End If
        End Select

        Return True
    End Function


    ''' <summary>
    ''' Asks before clearing only when Prompt_Flag is set, the grid is bound and it holds rows.
    ''' Otherwise it always rebuilds the grid and gets a new document number, so unsaved rows are
    ''' lost.
    ''' </summary>
    Private Sub Clear_val(Prompt_Flag As Boolean)
        If Prompt_Flag Then
            If Not IsNothing(DGV.DataSource) Then
                If DGV.Rows.Count > 0 Then
                    If MessageBox.Show("您确认要将当前窗口录入的内容清空吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        Dgv_init()

        Sou_djbh = ""
        Sou_Dj_Type = ""

        Me.Txtdjbh.Text = GetORSet_New_Djbh(Mdl_全局变量.YwDj_Type.Db_zsd, False, True)
        Fill_Ywdjbz(Me.cmbdjbz)
        Fill_Ck(Me.cmbck, Mdl_全局变量.YwDj_Type.Db_zsd, False, True, True)
        Me.DTPrq.Value = Now
        Me.cmbdjbz.Text = ""
        ' Calls JE_Row_Chg in mode 4 with no row and zero amounts. Replae_SL, by contrast, uses
        ' mode 3 with a real row and its old values.
        JE_Row_Chg(4, Nothing, 0D, 0D, 0D)
        Me.txtStoreName.Text = OC_Curr_StoreName
        Me.txtgh.Text = OC_Curr_Gh
        Uc_kh1.Fill_Val(True, Me.UC_input_key1.txtbhtm)
        ' The first item is empty, so the transfer direction starts unselected.
        Me.CmbDrDc.Items.Clear()
        Me.CmbDrDc.Items.Add("")
        Me.CmbDrDc.Items.Add("调入")
        Me.CmbDrDc.Items.Add("调出")
        Me.CmbDrDc.Text = ""
        Me.txtjqbh.Text = OC_Curr_jqbh

        Me.CmbDrDc.Focus()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order, wrapping at the end.
    ''' </summary>
    Private Sub focusmove_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbdjbz.KeyDown, DTPrq.KeyDown, cmbck.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Defines the grid schema as parallel entries, one per column. The last block has no r += 1,
    ''' so r ends as the last index, 45, and ReDim keeps 46 entries. Other code looks up "bkid",
    ''' "调拨数量", "单价", "码洋", "成本单价" and "实洋" by name, so renaming these breaks check_samp_sp and
    ''' Replae_SL.
    ''' </summary>
    Private Sub Dgv_init()
        Dim r As Integer = 0
        DGVCOL_name(r) = "序号"
        DGVCOL_Type(r) = GetType(Integer)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "选取"
        DGVCOL_Type(r) = GetType(Boolean)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "bkid"
        DGVCOL_Type(r) = GetType(Int64)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "条形码"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "品名"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "单位"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "调拨数量"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "单价"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "码洋"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "成本单价"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "实洋"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "当前仓库库存"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "备注"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "书号"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "类别"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "库位"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "出版社"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "版次"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "著作"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "译者"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "开本"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "装帧"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "读者对象"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "页数"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "微商城分类"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "供应商"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = True
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "总库存数"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "库存下限"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "零售折扣"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "最低零售折扣"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "批发折扣1"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "批发折扣2"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "最低批发折扣"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "进货折扣"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "会员折扣"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "最后进货价"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "提成点数"
        DGVCOL_Type(r) = GetType(Decimal)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "套装书"
        DGVCOL_Type(r) = GetType(Boolean)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "库存提醒"
        DGVCOL_Type(r) = GetType(Boolean)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "期刊"
        DGVCOL_Type(r) = GetType(Boolean)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "积分商品"
        DGVCOL_Type(r) = GetType(Boolean)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "建档时间"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "最后变更时间"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "最后进货时间"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "商品简介"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""
        r += 1
        DGVCOL_name(r) = "图片路径"
        DGVCOL_Type(r) = GetType(String)
        DGVCOL_DispFlag(r) = False
        DGVCOL_Sort(r) = ""

        ReDim Preserve Me.DGVCOL_name(r)
        ReDim Preserve Me.DGVCOL_Type(r)
        ReDim Preserve Me.DGVCOL_DispFlag(r)

        ' Each column's type comes from DGVCOL_Type at the same index, so the table always matches
        ' the arrays.
        Dt = New System.Data.DataTable

        For c = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(c), DGVCOL_Type(c))
        Next

        ' All properties are set before OC_Dt_To_Dgv builds the grid. The layout name is the form
        ' name and the grid name joined by a dot.
        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = Me.DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        ' Sorting is turned off on every column, so rows keep the order in which they were
        ' entered.
        Me.DGV.ReadOnly = False
        For c = 0 To DGV.Columns.Count - 1
            DGV.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' When saving is possible, only the quantity and remark columns stay editable. Otherwise
        ' the whole grid is read-only.
        If BtnSave.Enabled = True And BtnSave.Visible = True Then
            For c = 0 To DGV.Columns.Count - 1
                Select Case DGV.Columns(c).Name
                    Case "调拨数量", "备注"
                        DGV.Columns(c).ReadOnly = False
                    Case Else
                        DGV.Columns(c).ReadOnly = True
                End Select
            Next
        Else
            Me.DGV.ReadOnly = True
        End If
        ' The permission-based column rules and the edit colouring run last, so they apply to the
        ' finished column set.
        Check_Qx()
        YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(Me.DGV)
    End Sub

    ''' <summary>
    ''' Hands Set_DGV_YgQx the purchase-price columns and the stock columns, which are restricted by
    ''' separate permissions. It also hides the total label without the purchase-price permission.
    ''' </summary>
    Private Sub Check_Qx()
        Dim C_Name_jh() As String = {"实洋", "进货折扣", "最后进货价", "成本单价"}
        Dim C_Name_kc() As String = {"当前仓库库存", "总库存数"}
        Set_DGV_YgQx(DGV, C_Name_jh, C_Name_kc)

        If Not OC_Check_Ygqx("查看进货价", False, "") Then
            Lbhjsy.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each shortcut first checks that its control is visible or enabled, so in locked view mode
    ''' the keys do nothing.
    ''' </summary>
    Private Sub frmkcdb_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                If UC_input_key1.Visible Then
                    UC_input_key1._btnselect()
                End If
            Case Keys.F1
                If UC_input_key1.Visible Then
                    UC_input_key1.txtbhtm.Focus()
                End If
            Case Keys.F4
                If Btncls.Visible = True Then Call Clear_val(True)
            Case Keys.F7
                If Btndelrow.Visible Then Call Del_Row()
            Case Keys.F2
                ' F2 passes the result of KH.Select_Bh() to the customer box's SetBh.
                If Uc_kh1.Enabled Then Uc_kh1.cmbkh.SetBh(KH.Select_Bh())
            Case Keys.F5
                If btnFind_dj.Visible And btnFind_dj.Enabled Then btnFind_dj_Click(Me, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Scans from the bottom, so the lowest row with the same bkid is handled first. It returns 0
    ''' for no match, 1 after adding the quantity, 2 after replacing it, 3 when the caller should
    ''' add a new row, 4 to skip and -2 if the dialog could not be created. If no mode is checked,
    ''' every match is passed over and 0 is returned, as if there were no duplicate.
    ''' </summary>
    Private Function check_samp_sp(Add_Row_Field As Mdl_全局变量._Ret_Input_Val) As Integer
        Dim Ret_IsFo_flag As Integer = 0
        For I = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(I).Cells("bkid").Value = Add_Row_Field.Bkid Then
                If UC_input_key1.进行提示并选择处理方式ToolStripMenuItem.Checked = True Then
                    ' The dialog shows a 1-based row number, so grid index 2 appears as row 3. It
                    ' also receives that row's current quantity and the new quantity.
                    Dim frm As New frminput_samp_sp_proc(I + 1, DGV.Rows(I).Cells("调拨数量").Value, Add_Row_Field.Bkid, Add_Row_Field.sl, True)
                    If frm Is Nothing Then
                        Return -2
                    Else
                        If frm.IsDisposed Then
                            Return -2
                        End If
                    End If
                    ' Any dialog result other than these four leaves the flag at 0, so the caller
                    ' treats the product as new.
                    Select Case frm.ShowDialog()
                        Case Windows.Forms.DialogResult.OK
                            Ret_IsFo_flag = 1  '累加数量
                        Case Windows.Forms.DialogResult.Yes
                            Ret_IsFo_flag = 2   '用新录入的数量覆盖相同商品的数量
                        Case Windows.Forms.DialogResult.Abort
                            Ret_IsFo_flag = 3    '新增一行
                        Case Windows.Forms.DialogResult.Cancel
                            Ret_IsFo_flag = 4    '跳过相同的商品不添加商品
                    End Select
                    ' When "apply to all" is ticked, the choice is stored in UC_input_key1, and
                    ' later duplicates use the menu path below without asking.
                    If frm.chkAll.Checked = True Then
                        UC_input_key1.Set_SampSp_Proc_Mode(Ret_IsFo_flag)
                    End If
                    frm.Dispose()
                Else
                    If UC_input_key1.新增一行ToolStripMenuItem.Checked = True Then
                        Ret_IsFo_flag = 3
                    ElseIf UC_input_key1.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Checked = True Then
                        Ret_IsFo_flag = 2
                    ElseIf UC_input_key1.数量累加在相同商品上ToolStripMenuItem.Checked = True Then
                        Ret_IsFo_flag = 1
                    ElseIf UC_input_key1.跳过相同的商品不添加商品ToolStripMenuItem.Checked = True Then
                        Ret_IsFo_flag = 4
                    Else
                        Continue For
                    End If
                End If

                ' Cases 1 and 2 change the existing row here. Case 3 falls through to return 3,
                ' and the caller adds the row.
                Select Case Ret_IsFo_flag
                    Case 1
                        Call Add_SL(I, Add_Row_Field.sl)
                    Case 2
                        Call Replae_SL(I, Add_Row_Field.sl)
                    Case 4
                        Return 4            '跳过相同的商品不添加商品
                End Select

                Return Ret_IsFo_flag
            End If
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Saves the old quantity, list amount and cost amount before overwriting them, because
    ''' JE_Row_Chg needs the values from before the change. Example: quantity 5 × 单价 20 gives 码洋
    ''' 100, and 5 × 成本单价 12 gives 实洋 60.
    ''' </summary>
    Private Sub Replae_SL(r As Integer, New_SL As Decimal)
        Dim Row_ysl As Decimal = DGV.Rows(r).Cells("调拨数量").Value
        Dim Row_old_my As Decimal = DGV.Rows(r).Cells("码洋").Value
        Dim Row_old_sy As Decimal = DGV.Rows(r).Cells("实洋").Value

        DGV.Rows(r).Cells("调拨数量").Value = New_SL
        DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("调拨数量").Value * DGV.Rows(r).Cells("单价").Value
        DGV.Rows(r).Cells("实洋").Value = DGV.Rows(r).Cells("调拨数量").Value * DGV.Rows(r).Cells("成本单价").Value

        ' Re-reads each amount from its formatted display text, so the stored value matches what
        ' the cell shows under its format.
        DGV.Rows(r).Cells("码洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("码洋").FormattedValue)
        DGV.Rows(r).Cells("实洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("实洋").FormattedValue)

        JE_Row_Chg(3, DGV.Rows(r), Row_ysl, Row_old_my, Row_old_sy)
    End Sub


End Class
