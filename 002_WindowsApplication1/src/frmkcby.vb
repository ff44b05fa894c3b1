' Provides a form for entering, viewing, saving, printing, voiding and un-voiding a 库存报溢 voucher
' whose detail lines live in the DataTable Dt bound to the grid DGV. Items arrive from
' UC_input_key1 through Ret_Input_Val into 批量增加行, which calls Add_row once per item. Add_row looks
' the item up, settles duplicates through check_samp_sp, appends a row and calls JE_Row_Chg, which
' keeps the three total labels and the temporary records keyed by TempSave_Djbh_Rq in step.
' Save_dj writes every grid line inside a CNmain transaction, either to 报溢待审核单 (By_ydd) or to 报溢单
' (By_zsd); formal saves also call SPKC_Add and kcdtb_add. Dj_ZF and Dj_CXZF undo and redo those
' stock effects, and Clear_val (run from Load) must build the grid before any row is added.
Option Compare Text

Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyYwlx

Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyYW_DJ

Imports WindowsApplication1.MyStr
Imports WindowsApplication1.Myshoukuandanwei

Imports WindowsApplication1.MySelect

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyTempSave
Imports WindowsApplication1.MyInData
Imports WindowsApplication1.MyVal

Imports WindowsApplication1.MyDataTable
Imports WindowsApplication1.MyYwList
Imports System.Text
Imports WindowsApplication1.MyFilename

Public Class frmkcby
    ''' <summary>
    ''' Used only in Dgv_init, to colour the columns that are still editable.
    ''' </summary>
    Dim YwDjTable As New Class_Ywdj_Table
    ''' <summary>
    ''' Key for the temporary records written by JE_Row_Chg. It stays empty until the first
    ''' JE_Row_Chg(4) call sets it to the current time as "yyyy-MM-dd HH:mm:ss". Later clears keep
    ''' this key and delete every record under it, and FormClosing deletes them as well.
    ''' </summary>
    Dim TempSave_Djbh_Rq As String = ""


    ''' <summary>
    ''' Empty for a new voucher. Save_dj uses it to choose between issuing a fresh number and
    ''' replacing a loaded voucher, and Prn_Dj uses it to decide whether the number is printed.
    ''' </summary>
    Public Sou_djbh As String = ""      '修改的时候,保存原单据号，
    ''' <summary>
    ''' Holds the Dj_Type passed to Load_Dj. Save_dj deletes the old voucher from this type's table,
    ''' and Djsh and the pending-to-formal path need it set.
    ''' </summary>
    Public Sou_Dj_Type As String = ""      '修改的时候,保存原单据类型，
    ''' <summary>
    ''' Parallel per-column arrays, indexed by column position, with 101 slots each. Dgv_init fills
    ''' them and then trims the name, type and display-flag arrays to the columns it defined.
    ''' DGVCOL_Sort keeps all 101 slots and stores each column's next sort direction.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String
    ''' <summary>
    ''' Configured in Dgv_init to bind Dt to DGV. It is also used to colour rows after quantity
    ''' changes and to rewrite 序号 after rows are deleted, sorted or merged.
    ''' </summary>
    Dim Class_Dgv As New Class_SQLRD_DT_DGV

    Dim SP As New Class_SP
    Dim SqlStr As New StringBuilder
    ''' <summary>
    ''' The table behind DGV. Dgv_init, header-click sorting and Clear_DGV each replace the
    ''' instance, and Add_row always appends to whichever instance Dt currently references.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Item_Type As String = "商品"

    ''' <summary>
    ''' Passing False skips the 库存报溢_查看单据 check. Otherwise a failed check calls Close from inside
    ''' the constructor, before the caller shows the form.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        If Check_Qx_Flag Then
            If Not OC_Check_Ygqx("库存报溢_查看单据", True, "") Then Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Returns the array itself, not a copy. Because Dgv_init reallocates it with ReDim Preserve, a
    ''' consumer must read the property again after each rebuild, as Dgv_init does when it passes it
    ''' to Class_Dgv.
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
    ''' The prompt appears only in an editable state (BtnSave enabled and visible) when the grid
    ''' holds rows. Answering No cancels the close and returns early, so the temporary records
    ''' survive. Every other path deletes them.
    ''' </summary>
    Private Sub frmkcby_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Close_Window_Prompt_Flag Then
            If BtnSave.Enabled And BtnSave.Visible = True Then '如果是可以保存的,说明是新增、修改单据时才提示
                If DGV.Rows.Count > 0 Then '如果明细有记录，才提示.........
                    If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then e.Cancel = True : Exit Sub
                End If
            End If
        End If

        ' Removes all temporary records stored under this form's key, so nothing written by
        ' JE_Row_Chg outlives the form.
        Mdl_临时文件.Del_ALL(TempSave_Djbh_Rq)
    End Sub
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Builds the grid, the voucher number and the warehouse list before UC_input_key1 is
        ' configured, so the warehouse name passed below comes from the freshly filled cmbck.
        Call Clear_val(False)
        UC_input_key1.Set_Windows_state(Mdl_全局变量.YwDj_Type.By_zsd)

        UC_input_key1.Set_Dwbh = ""
        ' The input control is told which grid settings to use through the form name plus ".报溢".
        UC_input_key1.Set_DGV_name(Me.Name & ".报溢")
        UC_input_key1.Set_CKname(cmbck.Text)
    End Sub
    ''' <summary>
    ''' Backing field for ZF_Flag. Writing through the property repaints the caption, while writing
    ''' this field directly does not.
    ''' </summary>
    Dim _Zf_Flag As Boolean
    Dim Skip_add_row_flag As Boolean = False
    ''' <summary>
    ''' Bkid and quantity arrays shared by Save_dj and Check_kc. Each of them rebuilds the arrays
    ''' before handing them to SPKC_Check_FKC, so no state carries over between calls.
    ''' </summary>
    Dim Check_Kcsl_Bkid() As Long
    Dim Check_Kcsl_SL() As Decimal
    Public Property ZF_Flag() As Boolean
        Set(ByVal Value As Boolean)
            _Zf_Flag = Value
            Call Set_Text()
        End Set
        Get
            Return _Zf_Flag
        End Get
    End Property
    ''' <summary>
    ''' Keeps LBmain and the window caption in agreement with the void flag: black "库存报溢" when
    ''' valid, LightCoral with the 【已作废】 suffix when voided.
    ''' </summary>
    Private Sub Set_Text()
        If ZF_Flag = False Then LBmain.ForeColor = Color.Black Else LBmain.ForeColor = Color.LightCoral
        If ZF_Flag = False Then LBmain.Text = "库存报溢" Else LBmain.Text = "库存报溢【已作废】"
        Me.Text = LBmain.Text
    End Sub
    ''' <summary>
    ''' Switches the form to read-only. BtnSave.Visible = False is the signal the rest of the form
    ''' tests (FormClosing, Dgv_init, BtnPrn_Click, the history lookup) to tell viewing apart from
    ''' editing, so a new edit path must keep that button visible.
    ''' </summary>
    Private Sub Lock_All()
        BtnSave.Visible = False
        BtnLook.Visible = False
        Btncls.Visible = False
        Btndelrow.Visible = False

        UC_input_key1.Visible = False
        cmbck.Enabled = False
        DTPrq.Enabled = False
        cmbdjbz.Enabled = False
        DGV.ReadOnly = True

        读回保存的记录ToolStripMenuItem.Visible = False
        将当前记录保存ToolStripMenuItem.Visible = False
        相同商品进行合并ToolStripMenuItem.Visible = False

    End Sub
    ''' <summary>
    ''' Recognises the states "查看", "新增" and "更改待审核单"; any other string applies only the date and
    ''' price-visibility checks. It returns False only for "新增" without either save right, and by
    ''' then the form has already been closed.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        '设置窗体的权限状态
        Dim _Work_State As String

        ' Applied in every state, before the state-specific rules.
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then DTPrq.Enabled = False
        If OC_Check_Ygqx("查看进货价", False, "") = False Then Lbhjsy.Visible = False

        _Work_State = _Work_State_str

        If _Work_State = "查看" Then
            Lock_All()
        ElseIf _Work_State = "新增" Then
            ' A new voucher needs at least one of the two save rights. With neither right the form
            ' closes at once, because Save_dj could not store anything.
            If OC_Check_Ygqx("库存报溢_存为待审核单", False, "") = False And OC_Check_Ygqx("库存报溢_存为正式单", False, "") = False Then
                MsgBox("权限不够:您没有【保存为待审核单、正式单】的权限！")
                Me.Close()
                Return False
            End If
        ElseIf _Work_State = "更改待审核单" Then
            ' Without the change right, a pending voucher is still shown but locked, instead of
            ' the form being closed.
            If OC_Check_Ygqx("库存报溢_待审核单_更改", False, "") = False Then Lock_All()
        End If

        Return True
    End Function
    ''' <summary>
    ''' With Prompt_Flag True, confirmation is asked only when the grid is bound and has rows;
    ''' answering No leaves everything untouched. Dgv_init rebuilds Dt empty, so all lines are
    ''' dropped before the totals are zeroed.
    ''' </summary>
    Private Sub Clear_val(ByVal Prompt_Flag As Boolean)
        If Prompt_Flag Then
            If IsNothing(DGV.DataSource) = False Then If DGV.Rows.Count > 0 Then If MessageBox.Show("您确认要将当前窗口录入的内容清空吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        End If

        Call Dgv_init()

        Sou_djbh = ""
        Sou_Dj_Type = ""
        ' This number is only for display. Save_dj requests the real number again with True as the
        ' second argument and overwrites Txtdjbh, so the saved number can differ from what is
        ' shown now.
        Txtdjbh.Text = Mdl_单据编号.GetORSet_New_Djbh(Mdl_全局变量.YwDj_Type.By_zsd, False, True)
        Mdl_填充.Fill_Ywdjbz(cmbdjbz)
        Mdl_填充.Fill_Ck(cmbck, Mdl_全局变量.YwDj_Type.By_zsd, False, True, True)
        ' Only the date part matters on save; Save_dj combines it with the clock time at the
        ' moment of saving.
        DTPrq.Value = Now()
        cmbdjbz.Text = ""

        ' Zeroes the three totals. On a fresh form it also creates TempSave_Djbh_Rq; on later
        ' clears it deletes the records held under the existing key.
        Call JE_Row_Chg(4, Nothing, 0, 0, 0)
        ' Header fields default to the current session; Load_Dj overwrites them with the values
        ' stored on the voucher.
        txtStoreName.Text = Mdl_全局变量.OC_Curr_StoreName
        txtgh.Text = Mdl_全局变量.OC_Curr_Gh
        txtjqbh.Text = Mdl_全局变量.OC_Curr_jqbh

        cmbck.Focus()

    End Sub
    ''' <summary>
    ''' Declares the grid columns in display order. The position of each entry is the column index
    ''' used by DGV_ColumnHeaderMouseClick to read and flip DGVCOL_Sort, so the grid columns must
    ''' keep this order.
    ''' </summary>
    Private Sub Dgv_init()
        Dim Colindex As Integer = 0


        ' Row number written by Add_row and rewritten by OC_Dgv_XH_rewrite. JE_Row_Chg also uses
        ' it as the row key of the temporary records.
        DGVCOL_name(Colindex) = "序号"
        DGVCOL_Type(Colindex) = GetType(Integer)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""


        Colindex += 1
        ' Checkbox toggled by DGV_CellMouseClick; Del_Row removes every row where it is True.
        DGVCOL_name(Colindex) = "选取"
        DGVCOL_Type(Colindex) = GetType(Boolean)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        ' Hidden item key used for duplicate detection, merging, stock queries and saving. Add_row
        ' rejects 0, and the merge uses 0 as its marker for rows to drop.
        DGVCOL_name(Colindex) = "bkid"
        DGVCOL_Type(Colindex) = GetType(Long)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""


        Colindex += 1
        DGVCOL_name(Colindex) = "条形码"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "品名"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "单位"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        ' One of only two editable columns. Every change to it recomputes 码洋 and 实洋 and goes
        ' through JE_Row_Chg(3).
        DGVCOL_name(Colindex) = "报溢数量"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        ' Hidden but required: 码洋 = 报溢数量 × 单价 everywhere in this form, e.g. 4 × 25.00 = 100.00.
        DGVCOL_name(Colindex) = "单价"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "码洋"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""


        Colindex += 1
        ' Filled from the item lookup, or from the stored line when loading. 实洋 = 报溢数量 × 成本单价,
        ' e.g. 3 × 12.50 = 37.50, and Save_dj writes it as both je and cbje of the stock record.
        DGVCOL_name(Colindex) = "成本单价"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""


        Colindex += 1
        DGVCOL_name(Colindex) = "实洋"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        ' Recomputed for every row in cmbck_SelectedIndexChanged when the warehouse changes.
        DGVCOL_name(Colindex) = "当前仓库库存"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        ' The second editable column; CellValidating copies its formatted text into the cell.
        DGVCOL_name(Colindex) = "备注"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "书号"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "类别"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "库位"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "出版社"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "版次"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "著作"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""


        Colindex += 1
        DGVCOL_name(Colindex) = "译者"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "开本"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "装帧"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        ' Columns flagged False still exist in Dt and in the grid; the flag is only handed to
        ' Class_Dgv and frmDgvMenu.
        Colindex += 1
        DGVCOL_name(Colindex) = "读者对象"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "页数"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "微商城分类"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "供应商"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = True
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "总库存数"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "库存下限"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "零售折扣"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "最低零售折扣"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "批发折扣1"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "批发折扣2"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "最低批发折扣"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "进货折扣"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "会员折扣"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "最后进货价"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "提成点数"
        DGVCOL_Type(Colindex) = GetType(Decimal)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""


        Colindex += 1
        ' The Boolean columns below are typed so that filed_SP_DR_ADD can store its values into
        ' them through the DataRow.
        DGVCOL_name(Colindex) = "套装书"
        DGVCOL_Type(Colindex) = GetType(Boolean)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "库存提醒"    'Boolean
        DGVCOL_Type(Colindex) = GetType(Boolean)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "期刊"         'Boolean
        DGVCOL_Type(Colindex) = GetType(Boolean)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "积分商品"         'Boolean
        DGVCOL_Type(Colindex) = GetType(Boolean)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "建档时间"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "最后变更时间"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "最后进货时间"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "商品简介"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""

        Colindex += 1
        DGVCOL_name(Colindex) = "图片路径"
        DGVCOL_Type(Colindex) = GetType(String)
        DGVCOL_DispFlag(Colindex) = False
        DGVCOL_Sort(Colindex) = ""


        '---
        ReDim Preserve DGVCOL_name(Colindex)
        ' Shrinks the three arrays to Colindex + 1 entries, so GetUpperBound matches the number of
        ' columns defined above.
        ReDim Preserve DGVCOL_Type(Colindex)
        ReDim Preserve DGVCOL_DispFlag(Colindex)

        ' A new table on every call, so any previous lines are discarded rather than cleared in
        ' place.
        Dt = New DataTable
        For j As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(j), DGVCOL_Type(j))
        Next

        ' T_SQLreader is Nothing, so the grid is bound to the empty Dt built above and rows are
        ' only added later by Add_row.
        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        ' Built-in sorting is switched off. Header clicks go through DGV_ColumnHeaderMouseClick
        ' instead, which re-sorts Dt, renumbers 序号 and rebuilds the temporary records.
        DGV.ReadOnly = False
        For j As Integer = 0 To DGV.Columns.Count - 1
            DGV.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' In an editable state only 报溢数量 and 备注 accept input, which matches the two columns
        ' handled in DGV_CellValidating. Otherwise the whole grid is read-only.
        If BtnSave.Enabled And BtnSave.Visible = True Then '如果是可以保存的,说明是新增、修改单据时才提示
            For i As Integer = 0 To DGV.Columns.Count - 1
                Select Case DGV.Columns(i).Name
                    Case "报溢数量", "备注"
                        DGV.Columns(i).ReadOnly = False
                    Case Else
                        DGV.Columns(i).ReadOnly = True
                End Select
            Next
        Else
            DGV.ReadOnly = True
        End If

        ' Column visibility rules and edit colouring are applied again after every rebuild,
        ' because the rebuild recreates the columns.
        Check_Qx()
        YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)

    End Sub

    ''' <summary>
    ''' Hands Set_DGV_YgQx two groups of column names for the grid. It runs after each Dgv_init and
    ''' after the column-settings dialog, so both rebuilt and reconfigured grids get the same
    ''' treatment.
    ''' </summary>
    Private Sub Check_Qx()
        Dim COL_1() As String = {"实洋", "进货折扣", "最后进货价", "成本单价"}
        Dim COL_2() As String = {"当前仓库库存", "总库存数"}
        Set_DGV_YgQx(DGV, COL_1, COL_2)
        If OC_Check_Ygqx("查看进货价", False, "") = False Then Lbhjsy.Visible = False
    End Sub

    ''' <summary>
    ''' Each shortcut acts only while its target control is visible, so a form locked by Lock_All
    ''' ignores F1, F3, F4 and F7. F5 also requires btnFind_dj to be enabled.
    ''' </summary>
    Private Sub frmkcby_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                If UC_input_key1.Visible Then Call UC_input_key1._btnselect()
            Case Keys.F1
                If UC_input_key1.Visible Then UC_input_key1.txtbhtm.Focus()
            Case Keys.F4
                If Btncls.Visible Then Call Clear_val(True)
            Case Keys.F7
                If Btndelrow.Visible Then Call Del_Row()
            Case Keys.F5
                If btnFind_dj.Visible And btnFind_dj.Enabled Then
                    Call btnFind_dj_Click(Me, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Scans from the last row upward and stops at the first row with the same bkid, i.e. the
    ''' latest duplicate. Choices 1 and 2 are applied to that row here; 3 and 4 are left to Add_row.
    ''' If a match is found but neither the prompt nor any preset item is checked, scanning
    ''' continues upward and the result can end as 0.
    ''' </summary>
    Private Function check_samp_sp(ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val) As Integer
        '如果原表格中已存储在相同的商品,相处理选择
        '返回值:0没有，1=数量累加在相同商品上 2=用新录入的数量覆盖相同商品的数量 ,3=新加一行，4=跳过 

        Dim LOA_Int_SampSp_Proc As Integer = 0     '加载时遇到相同商品的处理方式
        Dim i As Integer

        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Cells("bkid").Value = Add_Row_Field.Bkid Then
                Dim _Select_Form As frminput_samp_sp_proc

                ' Prompt mode: the dialog receives the 1-based row number i + 1, the row's current
                ' quantity, the bkid and the newly entered quantity.
                If UC_input_key1.进行提示并选择处理方式ToolStripMenuItem.Checked Then
                    _Select_Form = New frminput_samp_sp_proc(i + 1, CDec(DGV.Rows(i).Cells("报溢数量").Value), Add_Row_Field.Bkid, Add_Row_Field.sl, True)
                    ' -2 is returned when the dialog could not be created; Add_row treats it like
                    ' 0 and appends a new row.
                    If (_Select_Form Is Nothing OrElse _Select_Form.IsDisposed) Then Return -2
                    Select Case _Select_Form.ShowDialog()

                        Case DialogResult.OK
                            LOA_Int_SampSp_Proc = 1 '数量累加在相同商品上
                        Case DialogResult.Yes
                            LOA_Int_SampSp_Proc = 2 '用新录入的数量覆盖相同商品的数量
                        Case DialogResult.Abort
                            LOA_Int_SampSp_Proc = 3 '新加一行
                        Case DialogResult.Cancel
                            LOA_Int_SampSp_Proc = 4 '跳过
                    End Select
                    '如果点应用到所有商品时,设置UC_input_key1的默认值....
                    If _Select_Form.chkAll.Checked Then
                        Call UC_input_key1.Set_SampSp_Proc_Mode(LOA_Int_SampSp_Proc)
                    End If

                    ' The dialog is disposed before jumping to LOA_Proc, where i still points at
                    ' the matched row.
                    _Select_Form.Dispose()
                    GoTo LOA_Proc
                End If

                ' Without prompting, the preset menu items are tested in this fixed order and the
                ' first checked one wins.
                If UC_input_key1.新增一行ToolStripMenuItem.Checked Then
                    LOA_Int_SampSp_Proc = 3
                    GoTo LOA_Proc
                ElseIf UC_input_key1.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Checked Then
                    LOA_Int_SampSp_Proc = 2
                    GoTo LOA_Proc
                ElseIf UC_input_key1.数量累加在相同商品上ToolStripMenuItem.Checked Then
                    LOA_Int_SampSp_Proc = 1
                    GoTo LOA_Proc
                ElseIf UC_input_key1.跳过相同的商品不添加商品ToolStripMenuItem.Checked Then
                    LOA_Int_SampSp_Proc = 4
                    GoTo LOA_Proc
                End If
            End If
        Next
        Return 0

' A GoTo out of the For loop leaves i at the matched row index. For example, if rows 0..5 exist
' and row 4 holds the same bkid, i = 4 and choice 1 adds the new quantity to row 4.
LOA_Proc:

        Select Case LOA_Int_SampSp_Proc
            Case 3
            Case 1
                Add_SL(i, Add_Row_Field.sl)
            Case 2
                Replae_SL(i, Add_Row_Field.sl)
        End Select
        Return LOA_Int_SampSp_Proc
    End Function

    ''' <summary>
    ''' Captures the old quantity, 码洋 and 实洋 before overwriting, so that JE_Row_Chg(3) can take them
    ''' out of the totals. With 单价 20, a row of 5 (码洋 100) replaced by 3 becomes 码洋 60, and the 码洋
    ''' total drops by 100 and gains 60.
    ''' </summary>
    Private Sub Replae_SL(ByVal r As Integer, ByVal New_SL As Decimal)
        '替换指定行的数量＝New_SL
        Dim Zy_sl As Decimal = CDec(DGV.Rows(r).Cells("报溢数量").Value)
        Dim Zy_err_my As Decimal = CDec(DGV.Rows(r).Cells("码洋").Value)
        Dim Zy_err_sy As Decimal = CDec(DGV.Rows(r).Cells("实洋").Value)
        '---
        DGV.Rows(r).Cells("报溢数量").Value = New_SL
        DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("报溢数量").Value * DGV.Rows(r).Cells("单价").Value
        DGV.Rows(r).Cells("实洋").Value = DGV.Rows(r).Cells("报溢数量").Value * DGV.Rows(r).Cells("成本单价").Value
        JE_Row_Chg(3, DGV.Rows(r), Zy_sl, Zy_err_my, Zy_err_sy)
    End Sub
    ''' <summary>
    ''' Same bookkeeping as Replae_SL but accumulating: with 单价 20, a row of 5 plus 3 becomes 8 with
    ''' 码洋 160, so the 码洋 total loses the old 100 and gains 160.
    ''' </summary>
    Private Sub Add_SL(ByVal r As Integer, ByVal Add_SL As Decimal)
        '指定行的数量累加上＝Add_SL
        Dim Zy_sl As Decimal = CDec(DGV.Rows(r).Cells("报溢数量").Value)
        Dim Zy_err_my As Decimal = CDec(DGV.Rows(r).Cells("码洋").Value)
        Dim Zy_err_sy As Decimal = CDec(DGV.Rows(r).Cells("实洋").Value)
        '---
        DGV.Rows(r).Cells("报溢数量").Value += Add_SL
        DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("报溢数量").Value * DGV.Rows(r).Cells("单价").Value
        DGV.Rows(r).Cells("实洋").Value = DGV.Rows(r).Cells("报溢数量").Value * DGV.Rows(r).Cells("成本单价").Value
        JE_Row_Chg(3, DGV.Rows(r), Zy_sl, Zy_err_my, Zy_err_sy)
    End Sub
    ''' <summary>
    ''' Returns True when a row was appended or an existing duplicate was updated (choices 1 and 2).
    ''' It returns False for bkid 0, a quantity above OC_Max_Val, an unknown item, a skipped
    ''' duplicate or an error. Load_Dj_Flag True bypasses duplicate handling, so stored lines keep
    ''' their separate rows, and uses the supplied cost price.
    ''' </summary>
    Private Function Add_row(ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val, ByVal Load_Dj_Flag As Boolean) As Boolean
        If Add_Row_Field.Bkid = 0 Then Return False
        If Add_Row_Field.sl > OC_Max_Val Then MessageBox.Show("录入的数量:【" & Add_Row_Field.sl.ToString & "】值太大!") : Return False

        Me.Cursor = Cursors.WaitCursor
        Dim LP_SP As New Class_SP
        Dim QueryDs As OleDb.OleDbDataReader = Nothing

        Try
            ' Looks up the item for the current warehouse. No rows means nothing is added and the
            ' caller records a failure.
            CNmain.RunSql(Mdl_业务单据表格.filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, cmbck.Text, ""), QueryDs)

            If QueryDs.HasRows = False Then
                If IsNothing(QueryDs) = False Then QueryDs.Close()
                Me.Cursor = Cursors.Default
                Return False
            End If

            '判定是否有相相的商品........
            If Load_Dj_Flag = False Then
                If UC_input_key1.新增一行ToolStripMenuItem.Checked Then
                Else
                    Select Case Me.check_samp_sp(Add_Row_Field)
                        Case 1, 2
                            Return True
                        Case 3
                        Case 4  '跳过相同的商品不录入
                            Return False
                        Case 0
                    End Select
                End If
            End If
            '---
            QueryDs.Read()

            Dim newDr1 As DataRow = Dt.NewRow
            ' The row number passed is Dt.Rows.Count + 1, so 序号 stays 1-based and continuous while
            ' rows are only appended.
            Call filed_SP_DR_ADD(newDr1, QueryDs, Dt.Rows.Count + 1, cmbck.Text, False, True)
            newDr1("选取") = False
            ' When loading, the stored or supplied cost replaces the looked-up 成本单价, so 实洋
            ' reproduces the amount of the loaded voucher rather than the item's current cost.
            If Load_Dj_Flag Then newDr1("成本单价") = Add_Row_Field.Dj
            newDr1("报溢数量") = Add_Row_Field.sl
            ' Both amounts are computed before the row joins the table, so JE_Row_Chg(1) reads
            ' complete values from the last grid row.
            newDr1("码洋") = newDr1("单价") * newDr1("报溢数量")
            newDr1("实洋") = newDr1("成本单价") * newDr1("报溢数量")
            newDr1("备注") = Add_Row_Field.Bz

            Dt.Rows.Add(newDr1)
            DGV.DataSource = Dt

            ' Adds this row's 码洋, 实洋 and quantity to the totals and writes its temporary record.
            Call JE_Row_Chg(1, DGV.Rows(DGV.Rows.Count - 1), 0, 0, 0)

            If DGV.RowCount > 0 Then DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            Return True
        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(QueryDs) = False Then QueryDs.Close()
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds grid lines from 临时单据 on CNsys, matching the argument against 生成日期. Rows are
    ''' appended to whatever the grid already holds, using each item's cost from SP.Get_Sp_CBDj and
    ''' an empty remark. The header takes only the warehouse plus the current 工号 and store.
    ''' </summary>
    Public Function Load_TempSave_Dj(ByVal Djbh As String) As Boolean
        SqlStr = New StringBuilder
        ' Single quotes are doubled so the value stays inside its SQL string literal.
        SqlStr.Append("select * from 临时单据 where 生成日期='" & Replace(Djbh, "'", "''") & "'")

        Me.Cursor = Cursors.WaitCursor
        Dim Load_Add_Field As Mdl_全局变量._Ret_Input_Val
        Load_Add_Field = New Mdl_全局变量._Ret_Input_Val

        Dim QueryDs As OleDb.OleDbDataReader = Nothing

        Try
            '读取单据主表内容
            CNsys.RunSql(SqlStr.ToString(), QueryDs)
            If QueryDs.HasRows = False Then
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            Dim _first_flag As Boolean = False

            Do While QueryDs.Read()
                If _first_flag = False Then
                    ' The stored warehouse is applied only if cmbck already lists it; otherwise
                    ' the current selection stays.
                    If Mdl_填充.Check_CMB_Val_Exist(cmbck, QueryDs("仓库")) Then cmbck.Text = QueryDs("仓库")
                    txtgh.Text = Mdl_全局变量.OC_Curr_Gh
                    txtStoreName.Text = Mdl_全局变量.OC_Curr_StoreName
                    Me.ZF_Flag = False
                End If
                Load_Add_Field.Bkid = QueryDs("bkid")
                Load_Add_Field.sl = QueryDs("数量")
                Load_Add_Field.Dj = SP.Get_Sp_CBDj(Load_Add_Field.Bkid)
                Load_Add_Field.Bz = ""
                ' The result of Add_row is not checked, so an item that can no longer be found is
                ' dropped silently and the load still returns True.
                Call Add_row(Load_Add_Field, 1)
            Loop
            Return True

        Catch ex As Exception
            MsgBox("读取临时保存单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(QueryDs) = False Then QueryDs.Close()
        End Try
    End Function
    ''' <summary>
    ''' By_zsd reads 报溢单 and By_ydd reads 报溢待审核单. Lines are ordered by id, so the grid order follows
    ''' the order in which Save_dj inserted them.
    ''' </summary>
    Public Function Load_Dj(ByVal Djbh As String, ByVal Dj_Type As String) As Boolean
        SqlStr = New StringBuilder
        SqlStr.Append("select * from ")

        Select Case Dj_Type
            Case Mdl_全局变量.YwDj_Type.By_zsd
                SqlStr.Append(" [报溢单] ")
            Case Mdl_全局变量.YwDj_Type.By_ydd
                SqlStr.Append(" [报溢待审核单] ")
        End Select
        SqlStr.Append(" where [单据编号]='" & Replace(Djbh, "'", "''") & "'").Append(" order by [id]")


        Me.Cursor = Cursors.WaitCursor
        Dim Load_Add_Field As Mdl_全局变量._Ret_Input_Val
        Load_Add_Field = New Mdl_全局变量._Ret_Input_Val

        Dim QueryDs As OleDb.OleDbDataReader = Nothing

        Try
            '读取单据主表内容
            CNmain.RunSql(SqlStr.ToString(), QueryDs)
            If QueryDs.HasRows = False Then
                If IsNothing(QueryDs) = False Then QueryDs.Close()
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            Dim _first_flag As Boolean = False

            Do While QueryDs.Read()
                ' Save_dj writes the whole header on every line, so the first line is enough to
                ' fill the header fields and Sou_djbh / Sou_Dj_Type.
                If _first_flag = False Then
                    Txtdjbh.Text = QueryDs("单据编号")
                    Sou_djbh = Txtdjbh.Text
                    Sou_Dj_Type = Dj_Type
                    txtgh.Text = QueryDs("工号")
                    txtStoreName.Text = QueryDs("门店名称")
                    txtjqbh.Text = QueryDs("机器编号")

                    Mdl_填充.Fill_CMB_NOSampVal(cmbck, QueryDs("仓库"))
                    cmbck.Text = QueryDs("仓库")
                    cmbdjbz.Text = QueryDs("单据备注")
                    ' A pending voucher reopens with today's date, while a formal voucher shows
                    ' its stored date.
                    Select Case Dj_Type
                        Case Mdl_全局变量.YwDj_Type.By_ydd
                            DTPrq.Value = Now()
                        Case Else
                            DTPrq.Value = QueryDs("日期")
                    End Select
                    _first_flag = True
                End If
                Load_Add_Field.Bkid = QueryDs("bkid")
                ' The stored cost price travels in Dj; Add_row, called in load mode, writes it
                ' into 成本单价.
                Load_Add_Field.Dj = QueryDs("成本单价")
                Load_Add_Field.sl = QueryDs("报溢数量")
                Load_Add_Field.Bz = QueryDs("备注")
                Call Add_row(Load_Add_Field, 1)
            Loop
            Return True

        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(QueryDs) = False Then QueryDs.Close()
            Select Case Dj_Type
                Case Mdl_全局变量.YwDj_Type.By_zsd
                    Call Lock_All()
                Case Mdl_全局变量.YwDj_Type.By_ydd
                    If Mdl_单据打开_删除.Check_djbh_StoreName(Dj_Type, New String() {Djbh}) = False Then
                        Call Lock_All()
                        lblock_readme.Text = "当前工号的权限不允许修改删除不是自已门店录入的业务单据!"
                        lblock_readme.Visible = True
                    End If
            End Select
        End Try
    End Function

    ''' <summary>
    ''' Only 报溢数量 and 备注 are processed, and nothing happens while the grid is read-only. Setting
    ''' e.Cancel keeps the user in the cell until a valid number is entered.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly Then Exit Sub

        Dim i As Integer = e.RowIndex
        Dim ColumnsName As String = DGV.Columns(e.ColumnIndex).Name.ToString()

        Select Case ColumnsName
            Case "报溢数量"
                Try
                    If Not IsNumeric(e.FormattedValue.ToString) Then
                        e.Cancel = True
                        MsgBox("要求录入数字！", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    ' The previous quantity, 码洋 and 实洋 are saved before anything changes, and
                    ' non-numeric or DBNull cells count as 0. JE_Row_Chg needs these old values to
                    ' adjust the totals.
                    Dim sy_Zyrk_Zyck As Decimal = 0, sy_Zyrk_Zyck_cbdj As Decimal = 0
                    Dim sy_Zyck_ZyckMy As Decimal = 0, sy_Zyck_ZyckSy As Decimal = 0
                    Dim sy_Zysl As Decimal = 0

                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("码洋").Value) Then sy_Zyck_ZyckMy = DGV.Rows(e.RowIndex).Cells("码洋").Value
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("实洋").Value) Then sy_Zyck_ZyckSy = DGV.Rows(e.RowIndex).Cells("实洋").Value
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("报溢数量").Value) Then sy_Zysl = DGV.Rows(e.RowIndex).Cells("报溢数量").Value

                    ' Values above OC_Max_Val are refused in the same way as in Add_row.
                    If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True : Exit Sub
                    Else
                        ' The new value is written straight away so that the products below use it
                        ' before the grid commits the edit itself.
                        DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)
                    End If

                    sy_Zyrk_Zyck_cbdj = DGV.Rows(e.RowIndex).Cells("成本单价").Value
                    sy_Zyrk_Zyck = DGV.Rows(e.RowIndex).Cells("报溢数量").Value

                    ' For example, 报溢数量 6 with 单价 10 and 成本单价 7 gives 码洋 60 and 实洋 42.
                    DGV.Rows(e.RowIndex).Cells("码洋").Value = sy_Zyrk_Zyck * DGV.Rows(e.RowIndex).Cells("单价").Value
                    DGV.Rows(e.RowIndex).Cells("实洋").Value = sy_Zyrk_Zyck * sy_Zyrk_Zyck_cbdj

                    ' Removes the old row amounts from the totals and adds the new ones, and
                    ' updates the temporary record for this 序号.
                    Call JE_Row_Chg(3, DGV.Rows(e.RowIndex), sy_Zysl, sy_Zyck_ZyckMy, sy_Zyck_ZyckSy)


                Catch ex As Exception
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                End Try
            Case "备注"
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
        End Select

    End Sub

    ''' <summary>
    ''' Running totals live only in the label texts: each call parses them (anything non-numeric
    ''' counts as 0), adjusts them and writes them back. Case 3 example: 码洋 total 500, old row 码洋
    ''' 100, new 160 gives 560. Amounts use LOA_Str_dj_xsd and the quantity uses OC_format_Num.
    ''' </summary>
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Sousl As Decimal, ByVal Soumy As Decimal, ByVal Sousy As Decimal)
        '行金额变化
        '参数：所在行,行处理标记；Row_Proc=1 新增一行，Row_Proc=2 删除行，Row_Proc=3 修改数量，Row_Proc=4 数据清零

        Class_Dgv.DgvRow_Row_Set_Color(dr, "报溢数量")

        Dim _Sl As Decimal = 0
        Dim _Je As Decimal = 0
        Dim _Sy As Decimal = 0
        Dim MY_JE As Decimal = 0
        Dim SY_JE As Decimal = 0
        Dim SL As Decimal = 0

        If IsNumeric(lbhjmy.Text) Then MY_JE = lbhjmy.Text
        If IsNumeric(Lbhjsy.Text) Then SY_JE = Lbhjsy.Text
        If IsNumeric(LBhjsl.Text) Then SL = LBhjsl.Text
        Select Case Row_Proc
            Case 1  '新增一行商品
                ' Records the new row under TempSave_Djbh_Rq with its 序号, bkid, cost price and
                ' quantity; the discount is fixed at 1.
                Mdl_临时文件.Add_Rec(New _TempSave With {.Djbh_RQ = TempSave_Djbh_Rq, .dwmc = "", .Ywlx = Mdl_全局变量.YwDj_Type.By_zsd, .Ck = cmbck.Text, .TH_Flag = False, .RowNum = CInt(dr.Cells("序号").Value), .Bkid = CLng(dr.Cells("bkid").Value), .Dj = CDec(dr.Cells("成本单价").Value), .SL = CDec(dr.Cells("报溢数量").Value), .ZK = 1})
                _Je = CDec(dr.Cells("码洋").Value())
                _Sy = CDec(dr.Cells("实洋").Value())
                _Sl = CDec(dr.Cells("报溢数量").Value())

                lbhjmy.Text = (MY_JE + _Je).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (SY_JE + _Sy).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (SL + _Sl).ToString(OC_format_Num)
            Case 3  '改变数量
                ' Updates the temporary record that matches this row's 序号 with the new quantity
                ' and cost price.
                Mdl_临时文件.Chg_SL_DJ_ZK(TempSave_Djbh_Rq, CInt(dr.Cells("序号").Value), CDec(dr.Cells("报溢数量").Value), CDec(dr.Cells("成本单价").Value), 1)

                _Je = CDec(dr.Cells("码洋").Value())
                _Sy = CDec(dr.Cells("实洋").Value())
                _Sl = CDec(dr.Cells("报溢数量").Value())

                lbhjmy.Text = (MY_JE - Soumy + _Je).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (SY_JE - Sousy + _Sy).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (SL - Sousl + _Sl).ToString(OC_format_Num)
            Case 2  '删除行
                ' Called before the row is removed, so the cell values read below are still
                ' available.
                Mdl_临时文件.Del_Rec(TempSave_Djbh_Rq, CInt(dr.Cells("序号").Value))

                _Je = CDec(dr.Cells("码洋").Value())
                _Sy = CDec(dr.Cells("实洋").Value())
                _Sl = CDec(dr.Cells("报溢数量").Value())
                lbhjmy.Text = (MY_JE - _Je).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (SY_JE - _Sy).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (SL - _Sl).ToString(OC_format_Num)
            Case 4  '数据清零
                lbhjmy.Text = 0.ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = 0.ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = 0.ToString(OC_format_Num)
                ' The first clear creates the key; later clears delete every record under the
                ' existing key and keep it.
                If TempSave_Djbh_Rq <> "" Then
                    Mdl_临时文件.Del_ALL(TempSave_Djbh_Rq)
                Else
                    TempSave_Djbh_Rq = Now().ToString("yyyy-MM-dd HH:mm:ss")
                End If
        End Select

    End Sub

    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncls.Click
        Call Clear_val(True)
    End Sub
    ''' <summary>
    ''' Empties whichever table is currently bound to DGV, because the new DataTable is immediately
    ''' replaced by DGV.DataSource. It then zeroes the totals and temporary records through
    ''' JE_Row_Chg(4).
    ''' </summary>
    Private Sub Clear_DGV()
        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
        Call JE_Row_Chg(4, Nothing, 0, 0, 0)
    End Sub

    Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndelrow.Click
        Call Del_Row()
    End Sub

    ''' <summary>
    ''' Deletes every row whose 选取 is checked. If none is checked, it deletes the current row
    ''' instead. Each row goes through JE_Row_Chg(2) first, so the totals and temporary records drop
    ''' its values before it disappears.
    ''' </summary>
    Private Sub Del_Row()
        If MessageBox.Show("您确认要删除表格中选取的行吗？", "删除行", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then Exit Sub
        Dim _del_flag As Boolean = False

        ' The loop runs bottom-up so that removing a row does not shift the indices still to be
        ' visited.
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(i).Cells("选取").Value) Then
                Call JE_Row_Chg(2, DGV.Rows(i), DGV.Rows(i).Cells("报溢数量").Value, DGV.Rows(i).Cells("码洋").Value, DGV.Rows(i).Cells("实洋").Value)
                DGV.Rows.RemoveAt(i) : _del_flag = True
            End If
        Next

        If _del_flag = False Then
            If DGV.CurrentRow IsNot Nothing Then
                Call JE_Row_Chg(2, DGV.CurrentRow, DGV.CurrentRow.Cells("报溢数量").Value, DGV.CurrentRow.Cells("码洋").Value, DGV.CurrentRow.Cells("实洋").Value)
                DGV.Rows.Remove(DGV.CurrentRow) : _del_flag = True
            End If
        End If

        ' Rewrites 序号 so numbering stays continuous after deletions.
        If _del_flag Then
            Class_Dgv.OC_Dgv_XH_rewrite()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Each column alternates between ascending and descending, starting with ascending. For
    ''' example, the first click on 码洋 sorts "码洋 asc" and stores "desc" for the next click. ToTable
    ''' creates a new table, so Dt is replaced and rebound, and the temporary records are rebuilt
    ''' because 序号 changes.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Dim DataV As DataView = Dt.DefaultView
        Dim Sort_Mode As String
        If DGVCOL_Sort(e.ColumnIndex) = "" Or DGVCOL_Sort(e.ColumnIndex) = "asc" Then
            Sort_Mode = "asc"
            DGVCOL_Sort(e.ColumnIndex) = "desc"
        Else
            Sort_Mode = "desc"
            DGVCOL_Sort(e.ColumnIndex) = "asc"
        End If
        DataV.Sort = DGV.Columns(e.ColumnIndex).Name & " " & Sort_Mode
        Dt = DataV.ToTable
        DGV.DataSource = Dt

        '重写序号
        Class_Dgv.OC_Dgv_XH_rewrite()
        Call Mdl_临时文件.Re_Creat_ALL(TempSave_Djbh_Rq, "", cmbck.Text, Mdl_全局变量.YwDj_Type.By_zsd, False, DGV)
    End Sub

    ''' <summary>
    ''' Opens the column-settings dialog at the mouse position with the current column names and
    ''' display flags. Check_Qx then runs again on the reconfigured grid.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        '列设置菜单
        Dim chr_DgvMenu As frmDgvMenu = New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag)
        With chr_DgvMenu
            .Left = MousePosition.X
            .Top = MousePosition.Y
            .ShowDialog()
            .Dispose()
            Call Check_Qx()

        End With
    End Sub


    ''' <summary>
    ''' An editable form prints as By_ydd and a locked form as By_zsd. This decides whether Prn_Dj
    ''' includes the voucher number.
    ''' </summary>
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        If BtnSave.Enabled And BtnSave.Visible = True Then
            Call Prn_Dj(Mdl_全局变量.YwDj_Type.By_ydd, "", False, "")
        Else
            Call Prn_Dj(Mdl_全局变量.YwDj_Type.By_zsd, "", False, "")
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataSet of 公司信息, 单据汇总 (one column per header value) and 明细记录 (copied from DGV) for
    ''' FastReport. With _Edit_Flag the given layout opens in the designer. Otherwise, without a
    ''' printer name, frmprndj chooses the layout, printer, copies and preview; with a printer name,
    ''' the default layout prints directly.
    ''' </summary>
    Public Sub Prn_Dj(ByVal Djtype As String, Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Dim FReport As FastReport.Report
        Dim cds As DataSet = New DataSet, ctbDJ As DataTable, ctbjg As DataTable, ctbmx As DataTable
        ctbDJ = New DataTable : ctbDJ.TableName = "公司信息" : cds.Tables.Add(ctbDJ)
        ctbjg = New DataTable : ctbjg.TableName = "单据汇总" : cds.Tables.Add(ctbjg)
        ctbmx = New DataTable : ctbmx.TableName = "明细记录" : cds.Tables.Add(ctbmx)
        '--
        Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(ctbDJ)
        '--
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "单据编号", IIf(Djtype = Mdl_全局变量.YwDj_Type.By_zsd Or Sou_djbh <> "", Txtdjbh.Text, ""))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "制单工号", txtgh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "门店名称", txtStoreName.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "机器编号", txtjqbh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "是否作废", IIf(ZF_Flag = False, "", "作废"))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "制单日期", DTPrq.Value.ToString(OC_format_Date))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "仓库", cmbck.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "单据备注", cmbdjbz.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "数量合计", LBhjsl.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "码洋合计", lbhjmy.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(ctbjg, "实洋合计", Lbhjsy.Text)
        '--
        Fastreport_Prn.Mdl_prn.Prn_Fill_Dgv_To_DataTable(ctbmx, DGV, True, True)
        '---
        FReport = New FastReport.Report

        FReport.RegisterData(cds)
        FReport.PrintSettings.ShowDialog = False
        If _Edit_Flag = True Then
            FReport.Load(_FrxFilename)
            FReport.Design()
        Else
            ' The default layout is loaded first and used as is when a printer name is passed; the
            ' dialog path loads its own choice over it.
            FReport.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_by)

            FReport.PrintSettings.ShowDialog = False
            If _PrinterName = "" Then
                Using _frmprndj As New frmprndj(DGV, LOC_Str_PrnFile_by, Mdl_全局变量.YwDj_Type.By_zsd)
                ' Cancelling the dialog ends without printing. Using disposes the dialog on every
                ' exit path.
                If _frmprndj.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

                FReport.Load(Application.StartupPath & "\" & _frmprndj.cmbprnfilename.Text)
                FReport.PrintSettings.Printer = _frmprndj.CmbPrinter.Text
                FReport.PrintSettings.Copies = _frmprndj.NUDcopierNum.Value
                ' Preview shows the report and returns, so Print is not also called.
                If _frmprndj.Pre_Flag = True Then FReport.Show(True) : Exit Sub
                End Using
            Else
                FReport.PrintSettings.Printer = _PrinterName
            End If
            FReport.Print()
        End If


    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shared by three header controls: Enter moves focus forward, and after the remark box it
    ''' jumps to the barcode field of UC_input_key1 when that control is visible.
    ''' </summary>
    Private Sub cmbck_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbck.KeyDown, DTPrq.KeyDown, cmbdjbz.KeyDown
        If e.KeyCode = Keys.Enter Then

            Me.SelectNextControl(sender, True, True, True, True)
            If sender.name = cmbdjbz.Name Then
                If UC_input_key1.Visible Then UC_input_key1.txtbhtm.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only 当前仓库库存 is refreshed for each row. Cost prices and amounts stay as they were, and the
    ''' temporary records are moved to the new warehouse.
    ''' </summary>
    Private Sub cmbck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        UC_input_key1.Set_CKname(cmbck.Text)
        If DGV.Rows.Count > 0 Then
            Dim TEMP_SP As New Class_SP
            For i As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("当前仓库库存").Value = TEMP_SP.Get_SP_KCSL(DGV.Rows(i).Cells("bkid").Value, cmbck.Text)
            Next

            Call Mdl_临时文件.Chg_CK(TempSave_Djbh_Rq, cmbck.Text)
        End If
    End Sub
    Private Sub 将当前记录保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 将当前记录保存ToolStripMenuItem.Click
        Dim tempsavedjbh As String

        ' The array is sized from the grid; Nothing ends the save.
        Dim myTempsave() As _Temp_Save_djmx = TempSave_Init(DGV)
        If myTempsave Is Nothing Then Exit Sub

        ' Every row receives the same name, built from the voucher number and the current time, so
        ' the rows saved together belong to one snapshot.
        tempsavedjbh = "临时文件_报溢_" & Txtdjbh.Text & "_" & Now.ToString(OC_format_DateTime)
        For index As Integer = 0 To DGV.Rows.Count - 1
            myTempsave(index).ywlx = Mdl_全局变量.YwDj_Type.By_zsd
            myTempsave(index).mc = tempsavedjbh
            ' Only bkid and quantity are stored per row; cost price and remark are not kept.
            myTempsave(index).bkid = DGV.Rows(index).Cells("bkid").Value
            myTempsave(index).sl = DGV.Rows(index).Cells("报溢数量").Value
        Next

        Call Temp_DJ_Save(myTempsave)
    End Sub

    ''' <summary>
    ''' Reading back is delegated to UC_input_key1 for the By_zsd type.
    ''' </summary>
    Private Sub 读回保存的记录ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 读回保存的记录ToolStripMenuItem.Click
        UC_input_key1.Read_Temp_Save(Mdl_全局变量.YwDj_Type.By_zsd)
    End Sub

    ''' <summary>
    ''' The button is disabled during the save to block a second click. It is re-enabled before
    ''' Clear_val because Dgv_init reads BtnSave.Enabled to decide whether 报溢数量 and 备注 stay
    ''' editable. Finally re-enables it even after an exception.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            Dim Save_Djbh As String
            Try
                If BtnSave.Enabled = False Then Exit Sub
                BtnSave.Enabled = False
                Save_Djbh = Save_dj(False)
                BtnSave.Enabled = True

                ' A non-empty return means the voucher was saved, so the form resets for the next
                ' entry without asking.
                If Save_Djbh <> "" Then Call Clear_val(False)
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Finally
            BtnSave.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Returns False with a message when no warehouse is chosen.
    ''' </summary>
    Private Function Check_Start_Input_Condition()
        If cmbck.Text = "" Then MsgBox("请先选择您要报溢的仓库！") : Return False
        Return True
    End Function

    ''' <summary>
    ''' Converts the loaded voucher to a formal one without asking for the save type. Load_Dj must
    ''' have set Sou_djbh and Sou_Dj_Type, because Save_dj(True) moves the history to the new number
    ''' and deletes that source voucher after commit. Returns the new number, or an empty string on
    ''' failure.
    ''' </summary>
    Public Function Djsh(ByVal djbh As String) As String
        Djsh = Save_dj(True)
    End Function
    ''' <summary>
    ''' Returns the saved number, or an empty string when validation, type choice, the stock check
    ''' or any write fails. Every write happens inside one CNmain transaction, and the cleanup of a
    ''' converted pending voucher runs only after commit.
    ''' </summary>
    Private Function Save_dj(ByVal Djsh_Flag As Boolean) As String
        Dim _Dj_Type As String
        '验证录入
        If cmbck.Text = "" Then MsgBox("报溢的仓库名称不能为空！") : Return ""
        If DGV.Rows.Count = 0 Then MsgBox("您还没有录入，不能保存！") : Return ""

        ' Both checks must pass before anything is written; each returns False to stop the save.
        If END_QCJZ(False) = False Then Return ""
        If Check_JZ_Date(DTPrq.Value) = False Then Return ""

        _Dj_Type = ""
        If Djsh_Flag = False Then       '只有不是审核时，才需要选择保存类型
            Dim _Frm_SaveType_sel As Frmdjsavetype_select
            _Frm_SaveType_sel = New Frmdjsavetype_select(Mdl_全局变量.YwDj_Type.By_zsd)
            If (_Frm_SaveType_sel Is Nothing OrElse _Frm_SaveType_sel.IsDisposed) Then Return ""

            ' The dialog is disposed before its result is used: Yes saves as formal, No as
            ' pending, anything else cancels.
            Dim _Ret As DialogResult = _Frm_SaveType_sel.ShowDialog()
            _Frm_SaveType_sel.Dispose()          '释放窗口
            Select Case _Ret
                Case DialogResult.Yes
                    _Dj_Type = Mdl_全局变量.YwDj_Type.By_zsd
                Case DialogResult.No
                    _Dj_Type = Mdl_全局变量.YwDj_Type.By_ydd
                Case Else
                    Return ""
            End Select
        Else
            _Dj_Type = Mdl_全局变量.YwDj_Type.By_zsd
        End If

        ' Only formal saves change stock, so only they are checked first. A failed SPKC_Check_FKC
        ' stops the save before the transaction opens.
        If _Dj_Type = Mdl_全局变量.YwDj_Type.By_zsd Then
            ReDim Check_Kcsl_Bkid(DGV.Rows.Count - 1)
            ReDim Check_Kcsl_SL(DGV.Rows.Count - 1)

            For i As Integer = 0 To DGV.Rows.Count - 1
                Check_Kcsl_Bkid(i) = DGV.Rows(i).Cells("bkid").Value
                Check_Kcsl_SL(i) = DGV.Rows(i).Cells("报溢数量").Value

            Next
            Dim Temp_SP As New Class_SP
            If Temp_SP.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, cmbck.Text, True) = False Then Return ""

        End If
        Me.Cursor = Cursors.WaitCursor

        Dim LP_SP As New Class_SP
        Dim QueryDs As OleDb.OleDbDataReader = Nothing
        Dim Committed As Boolean = False

        ' Everything up to Commit either succeeds together or is rolled back, by the Catch or by
        ' jumping to Save_Dj_Err_Pro.
        CNmain.BeginTransaction()
        Try
            ' A loaded voucher saved as formal gets a fresh number, while Sou_djbh keeps the old
            ' one for deletion after commit. Saved as pending, the old voucher of Sou_Dj_Type is
            ' deleted inside the transaction and its number reused, so a rollback restores it.
            If Sou_djbh <> "" Then
                Txtdjbh.Text = Sou_djbh
                If _Dj_Type = Mdl_全局变量.YwDj_Type.By_zsd Then
                    Txtdjbh.Text = Mdl_单据编号.GetORSet_New_Djbh(_Dj_Type, True, True)
                Else
                    If Del_YWDJ(Sou_Dj_Type, New String() {Txtdjbh.Text}, False, "", False) = False Then GoTo Save_Dj_Err_Pro
                End If
            Else
                Txtdjbh.Text = Mdl_单据编号.GetORSet_New_Djbh(_Dj_Type, True, True)
            End If
            ' Without a number nothing may be written.
            If Txtdjbh.Text = "" Then GoTo Save_Dj_Err_Pro
            ' Combines the chosen date with the current clock time, e.g. a picked date plus
            ' 14:05:09 now, and parses the result back with CDate.
            Dim cRQ As DateTime = CDate(DTPrq.Value.ToString(OC_format_Date) & " " & Now.ToString(OC_format_Time))

            Dim dj_Head_Field As _DJStruct_BYD

            ' One record per grid line, each carrying the full header; this repetition is what
            ' lets Load_Dj read the header from the first line.
            For i As Integer = 0 To DGV.Rows.Count - 1
                dj_Head_Field.djbh = Txtdjbh.Text

                dj_Head_Field.Djzt = Mdl_全局变量.YwDj_Zt.YXDJ
                dj_Head_Field.Rq = cRQ
                dj_Head_Field.Ck = cmbck.Text
                dj_Head_Field.Gh = OC_Curr_Gh
                dj_Head_Field.StoreName = Mdl_全局变量.OC_Curr_StoreName
                ' The totals are taken from the label texts maintained by JE_Row_Chg.
                dj_Head_Field.Hjsl = LBhjsl.Text
                dj_Head_Field.Hjmy = lbhjmy.Text
                dj_Head_Field.Hjsy = Lbhjsy.Text
                dj_Head_Field.DjBz = cmbdjbz.Text

                dj_Head_Field.Bkid = DGV.Rows(i).Cells("bkid").Value
                dj_Head_Field.sl = DGV.Rows(i).Cells("报溢数量").Value
                dj_Head_Field.Cbdj = DGV.Rows(i).Cells("成本单价").Value
                dj_Head_Field.bymy = DGV.Rows(i).Cells("码洋").Value
                dj_Head_Field.bysy = DGV.Rows(i).Cells("实洋").Value
                dj_Head_Field.bz = DGV.Rows(i).Cells("备注").Value.ToString
                dj_Head_Field.Jqbh = OC_Curr_jqbh

                ' The target table follows _Dj_Type, through the type passed to KCBYD_ADD.
                If KCBYD_ADD(dj_Head_Field, _Dj_Type) = False Then GoTo Save_Dj_Err_Pro

                ' For formal vouchers only: SPKC_Add receives the positive 报溢数量, which Dj_ZF later
                ' reverses with the negated amount. A kcdtb record is added with 成本单价 as price and
                ' 实洋 as amount, and any failure rolls back the whole voucher.
                If _Dj_Type = Mdl_全局变量.YwDj_Type.By_zsd Then
                    If LP_SP.SPKC_Add(DGV.Rows(i).Cells("bkid").Value, cmbck.Text, DGV.Rows(i).Cells("报溢数量").Value, False, False, "", False, 0) = False Then GoTo Save_Dj_Err_Pro
                    '更新商品库存表
                    LP_SP.Kcdtb.djbh = dj_Head_Field.djbh : LP_SP.Kcdtb.dwbh = "" : LP_SP.Kcdtb.dwmc = "" : LP_SP.Kcdtb.rq = (dj_Head_Field.Rq.ToString(OC_format_DateTime))
                    LP_SP.Kcdtb.ywlx = Mdl_全局变量.YwDj_Type.By_zsd : LP_SP.Kcdtb.ck = dj_Head_Field.Ck
                    LP_SP.Kcdtb.Bkid = dj_Head_Field.Bkid : LP_SP.Kcdtb.sl = dj_Head_Field.sl
                    LP_SP.Kcdtb.Dj = dj_Head_Field.Cbdj : LP_SP.Kcdtb.Zk = 1 : LP_SP.Kcdtb.Zhdj = dj_Head_Field.Cbdj
                    LP_SP.Kcdtb.je = dj_Head_Field.bysy : LP_SP.Kcdtb.cbdj = dj_Head_Field.Cbdj : LP_SP.Kcdtb.cbje = dj_Head_Field.bysy
                    '--
                    LP_SP.Kcdtb.gh = dj_Head_Field.Gh : LP_SP.Kcdtb.Ywy = "" : LP_SP.Kcdtb.Tcje = 0 : LP_SP.Kcdtb.StoreName = dj_Head_Field.StoreName
                    LP_SP.Kcdtb.Jqbh = dj_Head_Field.Jqbh
                    If LP_SP.kcdtb_add(LP_SP.Kcdtb) = False Then GoTo Save_Dj_Err_Pro
                End If

            Next
            ' A normal save adds a "保存单据" history entry. The audit path instead moves the history
            ' from the pending number to the new formal number.
            If Djsh_Flag = False Then
                If Dj_Operation_History_Add(_Dj_Type, Txtdjbh.Text, "保存单据", "") = False Then GoTo Save_Dj_Err_Pro
            Else    '更新审核前的待审核单号
                If Dj_Operation_History_Chg(Mdl_全局变量.YwDj_Type.By_ydd, Sou_djbh, Mdl_全局变量.YwDj_Type.By_zsd, Txtdjbh.Text) = False Then GoTo Save_Dj_Err_Pro
            End If

            CNmain.Commit()
            Committed = True
            Me.Cursor = Cursors.Default

            ' Runs after commit, so deleting the old pending voucher or printing cannot undo the
            ' saved voucher. When LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd is 0 the user decides; any other
            ' value deletes it automatically.
            If Djsh_Flag = False Then
                If Sou_djbh <> "" And Sou_Dj_Type = Mdl_全局变量.YwDj_Type.By_ydd And _Dj_Type = Mdl_全局变量.YwDj_Type.By_zsd Then
                    If LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd = 0 Then  '询问是否删除.
                        If MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text & vbCrLf & vbCrLf & "是否要删除这张待审核单？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Call Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
                        End If
                    Else
                        Call Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
                        MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text & vbCrLf & vbCrLf & "原待审核单据【" & Sou_djbh & "】已自动删除")
                    End If
                Else
                    MsgBox("保存操作完成！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text)
                End If

                ' Setting Sou_djbh before printing makes Prn_Dj include the number even for a
                ' pending voucher.
                If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Sou_djbh = Txtdjbh.Text
                    Prn_Dj(_Dj_Type, "", False, "")
                End If
            Else
                ' Auditing always removes the source pending voucher.
                Call Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
            End If

            Return Txtdjbh.Text
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If Committed Then
                MsgBox("单据编号:" & Txtdjbh.Text & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
                Return Txtdjbh.Text
            End If
            CNmain.Rollback()
            MsgBox("单据保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If IsNothing(QueryDs) = False Then QueryDs.Close()
        End Try
' Reached only through GoTo from inside the Try; it rolls back the open transaction and reports
' failure with an empty string.
Save_Dj_Err_Pro:
        CNmain.Rollback()
        If IsNothing(QueryDs) = False Then QueryDs.Close()
        Me.Cursor = Cursors.Default
        Return ""
    End Function

    ''' <summary>
    ''' Confirms, runs Check_kc with negated quantities, then in one transaction reverses each
    ''' line's stock through SPKC_Add with the negated 报溢数量 (5 becomes -5). It then deletes the
    ''' kcdtb records for the number, marks every line 作废 = ZFDJ and adds a history entry.
    ''' </summary>
    Public Function Dj_ZF(ByVal djbh As String) As Boolean
        If MsgBox("您确认要对单据:" & djbh & " 进行作废吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
        If Check_kc(djbh, "作废") = False Then Return False

        Dim cn As OleDb.OleDbDataReader = Nothing
        Dim SP As New Class_SP
        Dim ctb As New DataTable

        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()

        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select bkid,仓库,报溢数量,作废 from [报溢单] ")
            SqlStr.Append(" where [单据编号]='" & Replace(djbh, "'", "''") & "'")

            CNmain.RunSql(SqlStr.ToString(), cn)

            ctb = New DataTable
            ' Every line is copied into ctb and the reader is closed before the per-line stock
            ' updates start.
            ctb.Load(cn)
            If IsNothing(cn) = False Then cn.Close()

            For i As Integer = 0 To ctb.Rows.Count - 1
                ' If any line is already voided, the whole operation is rolled back, so nothing is
                ' reversed twice.
                If ctb.Rows(i)("作废") = Mdl_全局变量.YwDj_Zt.ZFDJ Then
                    Me.Cursor = Cursors.Default
                    CNmain.Rollback()
                    MsgBox("单据已经是作废状态，不能再次作废！")
                    Return False
                End If

                If SP.SPKC_Add(ctb.Rows(i)("bkid"), ctb.Rows(i)("仓库"), -(OC_DbFiledVal_Ret_DecimalVal(ctb.Rows(i)("报溢数量"))), False, False, "", False, 0) = False Then GoTo Dj_ZF_Err_Pro

            Next
            '删除库存表明细记录
            If SP.kcdtb_del(djbh, Mdl_全局变量.YwDj_Type.By_zsd) = False Then GoTo Dj_ZF_Err_Pro

            SqlStr = New StringBuilder
            SqlStr.Append("update [报溢单] set [作废]='").Append(Mdl_全局变量.YwDj_Zt.ZFDJ).Append("'")  '单据作废
            SqlStr.Append(" where [单据编号]='" & Replace(djbh, "'", "''") & "'")
            CNmain.RunSql(SqlStr.ToString())

            If Dj_Operation_History_Add(Mdl_全局变量.YwDj_Type.By_zsd, djbh, "单据作废", "") = False Then GoTo Dj_ZF_Err_Pro

            CNmain.Commit()
            MsgBox("作废操作成功！")
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("单据作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(cn) = False Then cn.Close()
        End Try

Dj_ZF_Err_Pro:
        CNmain.Rollback()
        If IsNothing(cn) = False Then cn.Close()
        Me.Cursor = Cursors.Default
        Return False

    End Function

    ''' <summary>
    ''' Mirrors Dj_ZF: refuses if any line is still valid, reapplies the positive quantities and
    ''' recreates the kcdtb records, then marks the lines YXDJ. The records take date, cost price,
    ''' 实洋 and 工号 from the stored lines, but the store name from txtStoreName and the machine number
    ''' from the current session.
    ''' </summary>
    Public Function Dj_CXZF(ByVal djbh As String) As Boolean
        If MsgBox("您确认要对单据:" & djbh & " 进行撤消作废吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
        If Check_kc(djbh, "撤消作废") = False Then Return False

        Dim cn As OleDb.OleDbDataReader = Nothing
        Dim SP As New Class_SP
        Dim ctb As New DataTable

        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select bkid,仓库,报溢数量,作废,日期,成本单价,实洋,工号 from [报溢单] ")
            SqlStr.Append(" where [单据编号]='" & Replace(djbh, "'", "''") & "'")

            CNmain.RunSql(SqlStr.ToString(), cn)

            ctb = New DataTable
            ctb.Load(cn)
            If IsNothing(cn) = False Then cn.Close()

            For i As Integer = 0 To ctb.Rows.Count - 1
                ' If any line is already valid, everything is rolled back.
                If ctb.Rows(i)("作废") = Mdl_全局变量.YwDj_Zt.YXDJ Then
                    Me.Cursor = Cursors.Default
                    CNmain.Rollback()
                    MsgBox("单据已经是有效状态，不能再次撤消作废！")
                    Return False
                End If

                If SP.SPKC_Add(ctb.Rows(i)("bkid"), ctb.Rows(i)("仓库"), OC_DbFiledVal_Ret_DecimalVal((ctb.Rows(i)("报溢数量"))), False, False, "", False, 0) = False Then GoTo Dj_CXZF_Err_Pro
                '写入库存表明细记录
                SP.Kcdtb.djbh = djbh : SP.Kcdtb.dwbh = "" : SP.Kcdtb.dwmc = "" : SP.Kcdtb.rq = ctb.Rows(i)("日期")
                SP.Kcdtb.ywlx = Mdl_全局变量.YwDj_Type.By_zsd : SP.Kcdtb.ck = ctb.Rows(i)("仓库").ToString : SP.Kcdtb.Bkid = ctb.Rows(i)("bkid")
                SP.Kcdtb.sl = OC_DbFiledVal_Ret_DecimalVal((ctb.Rows(i)("报溢数量")))
                SP.Kcdtb.Dj = OC_DbFiledVal_Ret_DecimalVal(ctb.Rows(i)("成本单价")) : SP.Kcdtb.Zk = 1 : SP.Kcdtb.Zhdj = SP.Kcdtb.Dj
                'je 是实洋
                SP.Kcdtb.je = OC_DbFiledVal_Ret_DecimalVal(ctb.Rows(i)("实洋"))
                SP.Kcdtb.cbdj = OC_DbFiledVal_Ret_DecimalVal(ctb.Rows(i)("成本单价"))
                SP.Kcdtb.cbje = OC_DbFiledVal_Ret_DecimalVal(ctb.Rows(i)("实洋"))
                SP.Kcdtb.gh = ctb.Rows(i)("工号") : SP.Kcdtb.Ywy = "" : SP.Kcdtb.Tcje = 0 : SP.Kcdtb.StoreName = txtStoreName.Text
                SP.Kcdtb.Jqbh = OC_Curr_jqbh
                If SP.kcdtb_add(SP.Kcdtb) = False Then GoTo Dj_CXZF_Err_Pro

            Next

            SqlStr = New StringBuilder
            SqlStr.Append("update [报溢单] set [作废]='").Append(Mdl_全局变量.YwDj_Zt.YXDJ).Append("'")  '单据撤消作废
            SqlStr.Append(" where [单据编号]='" & Replace(djbh, "'", "''") & "'")
            CNmain.RunSql(SqlStr.ToString())

            If Dj_Operation_History_Add(Mdl_全局变量.YwDj_Type.By_zsd, djbh, "撤消作废", "") = False Then GoTo Dj_CXZF_Err_Pro

            CNmain.Commit()
            MsgBox("撤消作废操作成功！")
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("单据撤消作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(cn) = False Then cn.Close()
        End Try

Dj_CXZF_Err_Pro:
        CNmain.Rollback()
        If IsNothing(cn) = False Then cn.Close()
        Me.Cursor = Cursors.Default
        Return False

    End Function

    ''' <summary>
    ''' Gathers every line's bkid and quantity for one voucher and asks SPKC_Check_FKC whether
    ''' applying them is allowed. The warehouse of the last line read is used, since Save_dj gives
    ''' all lines the same warehouse. A missing voucher or an error returns False.
    ''' </summary>
    Private Function Check_kc(ByVal djbh As String, ByVal Work_Type As String) As Boolean
        '检测是否有负库存,
        Dim cn As OleDb.OleDbDataReader = Nothing
        Dim _kcck As String = ""
        Dim _j As Integer = 0
        Dim SP As New Class_SP
        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select bkid,仓库,报溢数量,作废  from [报溢单] ")
            SqlStr.Append(" where [单据编号]='" & Replace(djbh, "'", "''") & "'")

            CNmain.RunSql(SqlStr.ToString(), cn)
            If cn.HasRows = False Then MsgBox("单据不存在！") : Return False
            ReDim Check_Kcsl_Bkid(0)
            ReDim Check_Kcsl_SL(0)

            _j = 0
            Do While cn.Read()
                _kcck = cn("仓库")
                ' The arrays grow one slot per line read, so for n lines they end with exactly n
                ' entries.
                ReDim Preserve Check_Kcsl_Bkid(_j)
                ReDim Preserve Check_Kcsl_SL(_j)
                Check_Kcsl_Bkid(_j) = cn("bkid")
                Check_Kcsl_SL(_j) = cn("报溢数量")
                _j += 1
            Loop
            ' Voiding removes the quantities from stock, so they are checked negated, e.g. 5 is
            ' checked as -5. Un-voiding checks them as stored.
            If Work_Type = "作废" Then
                For i As Integer = 0 To _j - 1
                    Check_Kcsl_SL(i) = Check_Kcsl_SL(i) * -1
                Next
            End If

            SP = New Class_SP
            If SP.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, _kcck, True) = False Then Return False

            Return True
        Catch ex As Exception
            MsgBox("单据检测负库存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(cn) = False Then cn.Close()
        End Try
    End Function

    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        Me.ContextMenuStrip_Look.Show(MousePosition.X, MousePosition.Y)
    End Sub
    Private Sub 查看本单的操作记录ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看本单的操作记录ToolStripMenuItem.Click
        ' The same rule as BtnPrn_Click: an editable form looks up By_ydd history, a locked form
        ' By_zsd.
        Call Look_Dj_Operation_History(IIf(BtnSave.Enabled And BtnSave.Visible, Mdl_全局变量.YwDj_Type.By_ydd, Mdl_全局变量.YwDj_Type.By_zsd), Txtdjbh.Text)
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("仓库管理")
    End Sub

    Private Sub UC_input_key1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_input_key1.KeyDown
        ' Ignored when the barcode box is empty and the first entry of Ret_Input_Val has bkid 0.
        ' Keyboard input adds rows without the error report.
        If UC_input_key1.txtbhtm.Text = "" Then If Ret_Input_Val(0).Bkid = 0 Then Exit Sub
        Call 批量增加行(False)
    End Sub

    Private Sub UC_input_key1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UC_input_key1.MouseClick
        ' Mouse-triggered input adds rows and then shows the error report.
        Call 批量增加行(True)
    End Sub

    ''' <summary>
    ''' Adds every entry of Ret_Input_Val through Add_row while a stoppable progress window runs.
    ''' Each failure is logged with its source text and 1-based position. After a full pass i is one
    ''' past the last index, so it is clamped: ten entries leave i = 10, which becomes 9 for the
    ''' report.
    ''' </summary>
    Private Sub 批量增加行(ByVal Prompt_Flag As Boolean)
        ' The array is held across InData_Err_Init and reassigned afterwards, so the loop works on
        ' the entries that were present on entry.
        Dim Temp_Ret_Input_Val() As Mdl_全局变量._Ret_Input_Val = Ret_Input_Val
        Dim _frmproc_in As frmproc_in = New frmproc_in(1, Ret_Input_Val.GetUpperBound(0) + 1)
        _frmproc_in.Show(Me)
        Call InData_Err_Init()
        Ret_Input_Val = Temp_Ret_Input_Val

        Dim i As Integer
        For i = 0 To Ret_Input_Val.GetUpperBound(0)
            ' The user can stop the progress window; the remaining entries are then not added.
            If _frmproc_in.Get_End_Flag = True Then Exit For
            _frmproc_in.Add_1()
            ' Lets the progress window repaint and receive the stop request between rows.
            Application.DoEvents()
            If Not Add_row(Ret_Input_Val(i), 0) Then
                Call InData_Err_AddRec(Ret_Input_Val(i).Sou_Text, i + 1)
            End If

        Next
        If _frmproc_in.Visible Then _frmproc_in.Close()
        If DGV.Rows.Count > 0 Then DGV.FirstDisplayedScrollingRowIndex = DGV.Rows.Count - 1
        If i > Ret_Input_Val.GetUpperBound(0) Then i = Ret_Input_Val.GetUpperBound(0)

        If Prompt_Flag Then Call InData_Err_Disp_Report(i, "")    '提示
    End Sub

    Private Sub btnTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTool.Click
        Me.ContextMenuStrip_tool.Show(MousePosition.X, MousePosition.Y)
    End Sub

    ''' <summary>
    ''' For each pair of rows with the same non-zero bkid, the later row's quantity, 码洋 and 实洋 are
    ''' added to the earlier row and the later row's bkid is set to 0. Rows with bkid 0 are then
    ''' removed. Example: three rows with quantities 2, 3 and 4 become one row of 9, and MSG_Info is
    ''' 2.
    ''' </summary>
    Private Sub 相同商品进行合并ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 相同商品进行合并ToolStripMenuItem.Click

        If MessageBox.Show("您确认要对相同的商品合并为一行吗？", "合并", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim MSG_Info As Integer = 0

        For i = 0 To DGV.Rows.Count - 2
            For j = i + 1 To DGV.Rows.Count - 1
                If DGV.Rows(i).Cells("bkid").Value = DGV.Rows(j).Cells("bkid").Value AndAlso DGV.Rows(i).Cells("bkid").Value <> 0 Then
                    DGV.Rows(i).Cells("报溢数量").Value += DGV.Rows(j).Cells("报溢数量").Value
                    DGV.Rows(i).Cells("码洋").Value += DGV.Rows(j).Cells("码洋").Value
                    DGV.Rows(i).Cells("实洋").Value += DGV.Rows(j).Cells("实洋").Value

                    DGV.Rows(j).Cells("bkid").Value = 0
                    MSG_Info += 1
                End If
            Next
        Next
        ' The loop runs bottom-up so removals do not shift the rows still to be checked. Every row
        ' with bkid 0 is removed here.
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Cells("bkid").Value = 0 Then
                DGV.Rows.RemoveAt(i)
            End If
        Next

        ' The totals need no change because the sums are preserved, but 序号 and the temporary
        ' records must follow the new row set.
        If MSG_Info > 0 Then
            Class_Dgv.OC_Dgv_XH_rewrite()
            Call Mdl_临时文件.Re_Creat_ALL(TempSave_Djbh_Rq, "", cmbck.Text, Mdl_全局变量.YwDj_Type.By_zsd, False, DGV)
        End If
        MessageBox.Show("合并操作完成，共将 " & MSG_Info & " 行记录进行了合并", "相同合并", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right clicks are passed on to proc_dgv_mouse_right with the screen mouse position.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub


    Private Sub 查看上一张单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看上一张单据ToolStripMenuItem.Click
        ' Steps to the neighbouring formal voucher relative to the number currently shown; "up"
        ' and "down" choose the direction.
        Call Look_dj_UpORDown(Mdl_全局变量.YwDj_Type.By_zsd, Txtdjbh.Text, "up")
    End Sub

    Private Sub 查看下一张单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看下一张单据ToolStripMenuItem.Click
        Call Look_dj_UpORDown(Mdl_全局变量.YwDj_Type.By_zsd, Txtdjbh.Text, "down")
    End Sub

    Private Sub btnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind_dj.Click
        ' Opens the search form modeless, so this form stays usable.
        Dim _Form As frmkcby_Find = New frmkcby_Find
        If (_Form Is Nothing OrElse _Form.IsDisposed) Then Exit Sub
        _Form.Show()
    End Sub

    Private Sub DGV_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        Dim Result_Bkid As Long

        ' Header and row-header clicks carry index -1 and are ignored.
        If e.ColumnIndex = -1 Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub

        Result_Bkid = OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value)

        If DGV.Columns(e.ColumnIndex).Name = "选取" Then
            ' A DBNull 选取 cell counts as unchecked, so the first click sets it to True; later
            ' clicks invert it.
            If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
                DGV.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
            End If
        End If
    End Sub
    Private Sub 批量更改商品档案ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改商品档案ToolStripMenuItem.Click
        ' The batch-change dialog works on this grid and is shown modally, then disposed.
        Dim frm As FrmDoc_Tool_Chg = New FrmDoc_Tool_Chg(DGV)

        If (frm Is Nothing OrElse frm.IsDisposed) Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

End Class
