' Sets up and governs the stock-transfer entry form: the constructor checks the view right, Load
' resets every input and rebuilds the grid, and Set_Window_Work_State narrows the form to
' view-only or checks save rights for the requested mode. Dgv_init defines 55 grid columns in
' parallel arrays, builds a DataTable from them and hands both to Class_Dgv for binding, then
' applies editability and permission-based column hiding. check_samp_sp decides how a product
' whose bkid is already in the grid is merged, and Replae_SL overwrites a row quantity, recomputes
' its amounts and passes the old values to JE_Row_Chg. Option Compare Text makes this file's
' string comparisons, including the Select Case on mode and column names, ignore case.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class frmkczc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Helper whose Dgv_Set_Allow_Edit_Col_BackColor is called as the last step of Dgv_init, after
    ''' the grid's read-only flags are settled.
    ''' </summary>
    Dim YwDjTable As New Class_Ywdj_Table

    ''' <summary>
    ''' Passing False skips the view-permission check entirely; with the default True the form calls
    ''' Close as soon as OC_Check_Ygqx returns False for the 库存转仓_查看单据 right.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        If Check_Qx_Flag Then
            If Not OC_Check_Ygqx("库存转仓_查看单据", True, "") Then
                Me.Close()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the array reference itself; Dgv_init reads it through this property only after ReDim
    ''' Preserve has trimmed the array, so Class_Dgv receives the 55-element array and not the
    ''' 101-slot original.
    ''' </summary>
    Public ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            Return DGVCOL_name
        End Get
    End Property
    ''' <summary>
    ''' Same pattern as Get_DGVCOL_Name: the visibility array is read after trimming so its length
    ''' matches the name array index for index.
    ''' </summary>
    Public ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property
#Region "变量定义列表-------------------------------------------------------------------------------------------------------------"
    ''' <summary>
    ''' Key handed to Del_ALL when the form closes; it starts empty.
    ''' </summary>
    Dim TempSave_Djbh_Rq As String = ""
    Dim Sou_djbh As String = ""
    Dim Sou_Dj_Type As String = "" '零售、
    '-----------
    ''定义DGV的标题栏，相关属性
    Dim DGVCOL_name(100) As String    'DGV的相关列名称
    ''' <summary>
    ''' Parallel to DGVCOL_name: element k holds the DataTable column type for the column named
    ''' DGVCOL_name(k); the 101 declared slots cap how many columns the first Dgv_init call can
    ''' define.
    ''' </summary>
    Dim DGVCOL_Type(100) As Type    'DGV的各列的数据类型
    ''' <summary>
    ''' Parallel visibility flags, passed to Class_Dgv through Get_DGVCOL_DispFlag; a False here
    ''' hides a column that still exists in the DataTable.
    ''' </summary>
    Dim DGVCOL_DispFlag(100) As Boolean    'DGV的各列的可见属性
    Dim DGVCOL_Sort(100) As String ''排序方式 "ASC"  "DESC"
    '----
    ''定于DGV 操作类
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    ''定于单品操作类？
    Dim SP As New Class_SP
    ''定于sql的操作类子程序
    Dim SqlStr As New System.Text.StringBuilder
    ''定于DT 读DGV的表，数据源
    Dim Dt As New DataTable
    '----
    '商品   期刊
    Dim Item_Type As String = "商品"
    '判断是否是跳过一次child_add_row、；例如在一个回车状态下不一次添加了新行，已经在回车中移动了焦点到新行了，这时候就跳过再用鼠标点击表（执行child_add_row），否则将导致添加新行。

    Dim Skip_add_row_flag As Boolean = False

    '从【当前现存量查询】处带入的单号和仓库
    Public wxxcx_in_djbh As String = ""

#End Region

#Region "关闭当前窗口 Private Sub frmkczc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing-------------------------------------------------------"

    ''' <summary>
    ''' The user is asked only when the prompt flag is on, the save button is both enabled and
    ''' visible and the grid holds rows; answering No cancels the close and returns before Del_ALL,
    ''' which is the only way Del_ALL is skipped.
    ''' </summary>
    Private Sub frmkczc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Close_Window_Prompt_Flag Then
            If BtnSave.Enabled And BtnSave.Visible Then
                If DGV.Rows.Count > 0 Then
                    If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If


        ''删除本窗体对应的临时文件
        Del_ALL(TempSave_Djbh_Rq)


    End Sub
#End Region


#Region "窗体LOAD Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)-----------------------------------------------------------"

    ''' <summary>
    ''' Clear_val(False) runs first without a confirmation prompt; it builds the grid and fills the
    ''' warehouse combos that the UC_input_key1 setup below reads.
    ''' </summary>
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ''清空/初始化输入的变量
        Clear_val(False)
        '''''-----录入信息时使用控件metro流程设计器
        UC_input_key1.Set_Windows_state(YwDj_Type.Zc_zsd)
        ''设定输入控件中的商品档案的取值来源，格式如：供应商编号
        UC_input_key1.Set_Dwbh = ""
        ''设定输入控件中的商品档案的取值来源，格式如：frmSp.DGV
        UC_input_key1.Set_DGV_name(Me.Name & ".转仓")
        ''输入录入档案的转出仓库名称，注意：中的仓库名称应该是随着选中的转出仓库变更，所以这个赋值必须放置于后面
        UC_input_key1.Set_CKname(cmbckout.Text)

    End Sub

#End Region
#Region "窗体Text设定-------------------------------------------------------------------------------------------------------------"
    ''已作废标记
    Public Property ZF_Flag() As Boolean
        Get
            Return _Zf_Flag
        End Get
        Set(ByVal value As Boolean)
            ' Every assignment, even of the same value, refreshes the caption and window title
            ' through Set_Text.
            _Zf_Flag = value
            Set_Text()
        End Set
    End Property
    ''设定窗体Text 
    Private Sub Set_Text()
        ' A voided document gets the light coral caption with the 【已作废】 suffix, e.g. True gives
        ' "库存转仓【已作废】"; the window title is copied from the label, so both always match.
        If ZF_Flag = False Then
            LBmain.ForeColor = Color.Black
        Else
            LBmain.ForeColor = Color.LightCoral
        End If

        If ZF_Flag = False Then
            LBmain.Text = "库存转仓"
        Else
            LBmain.Text = "库存转仓【已作废】"
        End If
        Me.Text = LBmain.Text
    End Sub

#End Region
    ''' <summary>
    ''' Turns the form read-only: save, clear, delete-row and the input control are hidden and the
    ''' header fields disabled. Because frmkczc_KeyDown and Dgv_init test Visible on these controls,
    ''' their shortcuts stop working and a later grid rebuild stays read-only.
    ''' </summary>
    Private Sub Lock_All()
        ''状态为“查看单据”， 则隐藏相关按钮；
        BtnSave.Visible = False
        查找历史单据ToolStripMenuItem.Visible = False
        Btncls.Visible = False
        Btndelrow.Visible = False
        UC_input_key1.Visible = False
        cmbckout.Enabled = False
        cmbckin.Enabled = False
        DTPrq.Enabled = False
        cmbdjbz.Enabled = False
        DGV.ReadOnly = True
        导入转出仓库中库存不为0的商品ToolStripMenuItem.Visible = False
        读回保存的记录ToolStripMenuItem.Visible = False
        将当前记录保存ToolStripMenuItem.Visible = False
        调整数量ToolStripMenuItem.Visible = False
        相同商品进行合并ToolStripMenuItem.Visible = False
    End Sub
#Region "设定窗体的属性：新增、更改、查看-----------------------------------------------------------------------------------------"
    ''设定窗体的属性：新增、更改、查看
    Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        ''check权限
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then
            ' The date-change right is checked before the Select Case, so the date picker is
            ' locked in every mode when the right is missing.
            DTPrq.Enabled = False
        End If


        ' A state string other than the three cases below only gets the date check and returns
        ' True.
        Select Case _Work_State_str
            Case "查看"
                ''隐藏保存按钮
                Lock_All()

            Case "新增"
                ''权限处理 
                If (OC_Check_Ygqx("库存转仓_存为临时单据", False, "") = False) And (OC_Check_Ygqx("库存转仓_存为正式单", False, "") = False) And (OC_Check_Ygqx("库存转仓_存为正式单_待收接状态", False, "") = False) And (OC_Check_Ygqx("库存转仓_存为正式单_已接收状态", False, "") = False) Then
                    MsgBox("权限不够:您没有【存为临时单据、正式单】的权限！")
                    Me.Close()
                    Return False
                End If
            Case "更改待审核单" ''这是针对正式单在【设定单据审核状态】处更改为未审核
                ''检查权限“库存转仓_临时单_更改”
                If OC_Check_Ygqx("库存转仓_临时单_更改", False, "") = False Then
                    ' Lacking the change right turns the edit mode into a read-only view instead
                    ' of refusing to open.
                    Lock_All()
                End If

        End Select

        ' Reached in every case except the refused 新增 path.
        Return True
    End Function
#End Region

#Region "清空/初始化输入的变量-------------------------------------------------------------------------------------------------------------"
    ''' <summary>
    ''' With Prompt_Flag True the user is asked only when the grid is bound and has rows; answering
    ''' No leaves every field untouched. Otherwise the grid is rebuilt empty and each header field
    ''' reset.
    ''' </summary>
    Private Sub Clear_val(Optional ByVal Prompt_Flag As Boolean = True)
        ''清空/初始化输入的变量
        If Prompt_Flag Then
            If Not (IsNothing(DGV.DataSource)) Then
                If DGV.Rows.Count > 0 Then
                    If MessageBox.Show("您确认要将当前窗口录入的内容清空吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
                End If
            End If
        End If


        ' Dgv_init replaces the DataTable, so every entered row is discarded here.
        Dgv_init()
        DTPrq.Value = Now()
        ''DGV  异动合计、折扣合计、码洋合计、实洋合计、应收
        ''合计，复核人，制单人，出库状态，入库状态
        JE_Row_Chg(4, Nothing, 0D, 0D, 0D)
        txtStoreName.Text = OC_Curr_StoreName
        txtgh.Text = OC_Curr_Gh
        Sou_djbh = ""    ''在【历史单据查询】处所选中的单据的单据编号
        Sou_Dj_Type = "" '需要处理，不是必须项 零售、调拨入库\调拨出库\初始化
        ''获取单据编号（自动,不从服务器获取，获取后会在处理getdks的过程中判断单号是否已存在服务器中，存在则重新获得新
        ''的单据，直到不存在为止），
        Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Zc_zsd, False, True)
        Fill_Ywdjbz(cmbdjbz)

        ' The remark combo is filled first and then its text cleared, so no remark starts
        ' selected.
        cmbdjbz.Text = ""
        ''默认第一行名称
        Fill_Ck(cmbckout, YwDj_Type.Lsd, False, True, True)
        ''添加重写填充cmb的子程序，将cmbckout.Text赋值给Str_curr_ck
        Fill_Ck(cmbckin, YwDj_Type.Zc_zsd, False, False, False)
        ''经 手 人:
        txtjqbh.Text = OC_Curr_jqbh

        ' Focus starts on the source warehouse, the combo whose text Load passes to UC_input_key1.
        cmbckout.Focus()
    End Sub
#End Region

#Region "初始化、设定DGV  distinct_djbh_temp_biao-------------------------------------------------------------------------------------------------------------"
    ''' <summary>
    ''' Column definitions are positional: each block writes name, type, visibility and sort at
    ''' index j, and j's final value, 54, becomes the upper bound of the trimmed arrays. Other code
    ''' looks cells up by name (bkid, 数量, 单价, 码洋, 成本单价, 实洋, 备注), so renaming a column here breaks
    ''' those lookups.
    ''' </summary>
    Private Sub Dgv_init()

        Dim j As Integer = 0


        DGVCOL_name(j) = "序号"
        DGVCOL_Type(j) = GetType(System.Int32)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        ''选取列（布尔型,在添加、删除的功能上使用）
        DGVCOL_name(j) = "选取"
        DGVCOL_Type(j) = GetType(System.Boolean)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        ' Hidden but needed: check_samp_sp compares this id to find a product already in the grid.
        DGVCOL_name(j) = "bkid"
        DGVCOL_Type(j) = GetType(System.Int64)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "条形码"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "品名"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "单位"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        ' 数量 and 备注 are the only columns the editability loop below leaves writable.
        DGVCOL_name(j) = "数量"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""


        j += 1
        ' Hidden, yet Replae_SL multiplies it by 数量 to get 码洋.
        DGVCOL_name(j) = "单价"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "码洋"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "成本单价"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        ' Replae_SL sets this to 数量 × 成本单价; it is also in the list Check_Qx passes for hiding by
        ' purchase-price right.
        DGVCOL_name(j) = "实洋"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "转出仓库库存"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "转入仓库库存"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "备注"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "接收数量"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "接收时间"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "接收备注"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "拒收数量"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "拒收时间"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "拒收原因"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "接收拒收工号"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "书号"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "类别"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "库位"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "出版社"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "版次"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "著作"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "译者"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "开本"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "装帧"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "读者对象"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "页数"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "微商城分类"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "供应商"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "当前仓库库存"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = True
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "总库存数"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "库存下限"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "零售折扣"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "最低零售折扣"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "批发折扣1"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "批发折扣2"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "最低批发折扣"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "进货折扣"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "会员折扣"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "最后进货价"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "提成点数"
        DGVCOL_Type(j) = GetType(System.Decimal)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "套装书"
        DGVCOL_Type(j) = GetType(System.Boolean)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "库存提醒"
        DGVCOL_Type(j) = GetType(System.Boolean)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "期刊"
        DGVCOL_Type(j) = GetType(System.Boolean)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "积分商品"
        DGVCOL_Type(j) = GetType(System.Boolean)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "建档时间"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "最后变更时间"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""


        j += 1
        DGVCOL_name(j) = "最后进货时间"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "商品简介"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""

        j += 1
        DGVCOL_name(j) = "图片路径"
        DGVCOL_Type(j) = GetType(System.String)
        DGVCOL_DispFlag(j) = False
        DGVCOL_Sort(j) = ""


        '''''去掉列数组多余的部分
        ReDim Preserve DGVCOL_name(0 To j)    'DGV的相关列名称
        ' After trimming, GetUpperBound(0) in the loop below returns 54, so exactly 55 DataTable
        ' columns are created in the defined order.
        ReDim Preserve DGVCOL_Type(0 To j)  'DGV的各列的数据类型
        ReDim Preserve DGVCOL_DispFlag(0 To j)  'DGV的各列的可见属性

        ' A fresh DataTable on each call drops all previous rows; it must exist before T_Dt is
        ' assigned below.
        Dt = New DataTable
        ''''初始化DT的列名称和数据类型
        For i As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next

        Class_Dgv.T_Add_NO = True      ''是否添加(排序)序号列   

        Class_Dgv.T_Dgv = DGV     ''dgv控件名称

        Class_Dgv.T_Dt = Dt          '''虚拟表名称

        Class_Dgv.T_RowHeadersVisible = True    '''是否显示行标题

        Class_Dgv.T_SQLreader = Nothing    '''SQL

        Class_Dgv.T_Sumcol_hjcols = New String() {}   ' '''要求和的列集合

        Class_Dgv.T_Sumcol_Text = ""   '''汇总行各列的数据集合

        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name  '''写入配置文件中的'窗体名称.DGV1.名称'  表格名+DGV名

        ' Read after the ReDim because ReDim Preserve allocates new arrays; a reference taken
        ' earlier would still point at the 101-slot ones.
        Class_Dgv.T_DGVCOL_name = Me.Get_DGVCOL_Name    ''填充到DGV上的列名称数组 
        Class_Dgv.T_DGVCOL_DispFlag = Me.Get_DGVCOL_DispFlag    '''填充到DGV上的列对应的可见性属性

        ' The loops that follow work on DGV.Columns, so they must run after this binding call.
        Class_Dgv.OC_Dt_To_Dgv()

        '允许用户编辑
        DGV.ReadOnly = False
        '禁用标题排序
        For i As Integer = 0 To DGV.Columns.Count - 1
            DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ''允许用户编辑 第一列是选取用户是否选取数据指示项不允许用户编辑并设定背景色为灰色

        If BtnSave.Enabled And BtnSave.Visible Then
            ' Only when saving is possible do 数量 and 备注 become editable; with the save button
            ' hidden, as after Lock_All, the whole grid is read-only.
            For i As Integer = 0 To DGV.Columns.Count - 1
                Select Case DGV.Columns(i).Name
                    Case "数量", "备注"
                        DGV.Columns(i).ReadOnly = False
                    Case Else
                        DGV.Columns(i).ReadOnly = True

                End Select

            Next
        Else
            DGV.ReadOnly = True
        End If

        ''检查权限
        ''检查权限
        Check_Qx()
        '截至
        YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)
    End Sub
#End Region
#Region "检查权限-------------------------------------------------------------------------------------------------------------"
    ''' <summary>
    ''' Hands Set_DGV_YgQx the purchase-price columns and the stock columns tied to the same right,
    ''' then hides the Lbhjsy label separately when the 查看进货价 right is missing.
    ''' </summary>
    Private Sub Check_Qx()
        ''不允许查看的,进货价
        Dim Dgv_Qx_HideColArr() As String = {"实洋", "进货折扣", "最后进货价", "成本单价"}
        ''在有“查看进货价”权限的情况下，是否允许可见的列
        Dim Dgv_Qx_canViewCol_if_ygqxVisible() As String = {"转出仓库库存", "转入仓库库存", "总库存数", "当前仓库库存"}
        Set_DGV_YgQx(DGV, Dgv_Qx_HideColArr, Dgv_Qx_canViewCol_if_ygqxVisible)
        ''非会员是否允许查看进货价
        If OC_Check_Ygqx("查看进货价", False, "") = False Then
            ''禁止查看‘折扣、入库金额、实洋’
            Lbhjsy.Visible = False
        End If
    End Sub
#End Region

#Region "键盘事件 Private Sub frmkczc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown-------------------------------------------------------"
    ''' <summary>
    ''' Each shortcut acts only when its control is visible, so after Lock_All the F1, F3, F4 and F7
    ''' keys do nothing; F4 clears with a confirmation prompt.
    ''' </summary>
    Private Sub frmkczc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                If UC_input_key1.Visible Then UC_input_key1._btnselect()
            Case Keys.F1
                If UC_input_key1.Visible Then UC_input_key1.txtbhtm.Focus()
            Case Keys.F4
                If Btncls.Visible Then Clear_val(True)
            Case Keys.F7
                If Btndelrow.Visible Then Del_Row()

            Case Keys.F5
                ' Calls the click handler directly with Nothing as the event arguments.
                If btnFind_dj.Visible And btnFind_dj.Enabled Then btnFind_dj_Click(Me, Nothing)

        End Select


    End Sub
#End Region

#Region "检查样品处理"
    ''' <summary>
    ''' Returns how an already present product was handled: 0 not found or no mode chosen, 1
    ''' quantity added, 2 quantity overwritten, 3 caller should add a new row, 4 skip, -2 the choice
    ''' dialog was unusable. Codes 1 and 2 are applied here on the matched row; 3 and 4 are left to
    ''' the caller.
    ''' </summary>
    Private Function check_samp_sp(ByVal Add_Row_Field As _Ret_Input_Val) As Integer
        Dim Wh_ij As Integer = 0 '检查到DGV是否已添加此商品，已添加的时候进行的处理方式【返回行码】；0-全都不是，1-，
        ' Declared outside the loop so that after Exit For it still holds the matched row index
        ' used by Add_SL and Replae_SL.
        Dim i As Integer

        '条码是否已存在
        For i = DGV.Rows.Count - 1 To 0 Step -1    '检查是否已存在
            '找到
            If DGV.Rows(i).Cells("bkid").Value = Add_Row_Field.Bkid Then
                '检查是否需要对话框选择处理方式
                If UC_input_key1.进行提示并选择处理方式ToolStripMenuItem.Checked Then
                    ' The dialog receives a 1-based row number (i + 1), the row's current
                    ' quantity, the product id and the newly entered quantity.
                    Dim frm As New frminput_samp_sp_proc(i + 1, CDec(DGV.Rows(i).Cells("数量").Value), Add_Row_Field.Bkid, Add_Row_Field.sl, True)
                    If frm Is Nothing OrElse frm.IsDisposed Then Return -2
                    frm.Hide_AddNew_Btn()
                    ' OK, Yes and Cancel map to 1, 2 and 4; any other result leaves Wh_ij at 0.
                    Select Case frm.ShowDialog
                        Case Windows.Forms.DialogResult.OK     '增加行数
                            Wh_ij = 1
                        Case Windows.Forms.DialogResult.Yes   '覆盖
                            Wh_ij = 2
                        Case Windows.Forms.DialogResult.Cancel     '跳过
                            Wh_ij = 4
                    End Select
                    '将本次操作方方式，设定为所有相同的处理方式
                    If frm.chkAll.Checked Then
                        ' With the apply-to-all box ticked, the chosen code is handed to the input
                        ' control.
                        UC_input_key1.Set_SampSp_Proc_Mode(Wh_ij)
                    End If
                    frm.Dispose()
                    Exit For '不继续循环下去
                    '依用户选择的不同的处理方式确定 0--返回新增一行的行码（i+1） number--跳过处理  2--需要进行更改数量处理
                ElseIf UC_input_key1.新增一行ToolStripMenuItem.Checked Then
                    ' The menus are tested in this order and the first checked one wins; if none
                    ' is checked the scan goes on to earlier rows and ends with Wh_ij 0 and i at
                    ' -1.
                    Wh_ij = 3
                    Exit For '不继续循环下去
                ElseIf UC_input_key1.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Checked Then
                    Wh_ij = 2
                    Exit For '不继续循环下去
                ElseIf UC_input_key1.数量累加在相同商品上ToolStripMenuItem.Checked Then
                    ' Example: rows 0 to 4 with the same bkid at rows 1 and 3 and accumulation
                    ' checked: the backward scan reaches row 3 first, Wh_ij becomes 1 and
                    ' Add_SL(3, sl) runs, so the last matching row is updated.
                    Wh_ij = 1
                    Exit For '不继续循环下去
                ElseIf UC_input_key1.跳过相同的商品不添加商品ToolStripMenuItem.Checked Then
                    Wh_ij = 4
                    Exit For '不继续循环下去 
                End If
            End If
        Next
        '判断是否已添加过商品：0-没有添加过，判断是否直接添加新行，1--已添加过，在上个循环中按多种情况处理


        Select Case Wh_ij
            Case 1    ''数量累加
                '相同的行、数量累加【金额重新计算】、不用检查下限。
                Call Add_SL(i, Add_Row_Field.sl)
            Case 2 ''使用新录入//输入的数量覆盖本有数量
                Call Replae_SL(i, Add_Row_Field.sl)

            Case 3  '返回添加新行
        End Select

        Return Wh_ij

    End Function
#End Region

    '使用新录入的数量覆盖DGV中已有的的数量
    Private Sub Replae_SL(ByVal r As Integer, ByVal New_SL As Decimal)
        ' Old quantity and amounts are captured before any cell changes, because JE_Row_Chg below
        ' receives them together with the updated row.
        Dim Old_Sl As Decimal = CDec(DGV.Rows(r).Cells("数量").Value)
        Dim Old_Mzje As Decimal = CDec(DGV.Rows(r).Cells("码洋").Value)
        Dim Old_Sjje As Decimal = CDec(DGV.Rows(r).Cells("实洋").Value)
        DGV.Rows(r).Cells("数量").Value = New_SL
        ' Example: new 数量 3 with 单价 12.5 and 成本单价 8.2 gives 码洋 37.5 and 实洋 24.6.
        DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("单价").Value
        DGV.Rows(r).Cells("实洋").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("成本单价").Value
        ''数量处理
        DGV.Rows(r).Cells("码洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("码洋").FormattedValue)
        ' Both amounts are written again from their FormattedValue through
        ' OC_DbFiledVal_Ret_DecimalVal, so the stored number follows the text the cell shows under
        ' its format.
        DGV.Rows(r).Cells("实洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("实洋").FormattedValue)
        '重新计算合计码洋及实洋 
        JE_Row_Chg(3, DGV.Rows(r), Old_Sl, Old_Mzje, Old_Sjje)

    End Sub

End Class
