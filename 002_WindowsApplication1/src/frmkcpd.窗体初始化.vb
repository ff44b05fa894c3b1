' Sets up the inventory-count document window: permission checks, resetting the entry fields,
' locking controls for read-only use, and the voided-state title. The constructor can close the
' form when the viewing permission is missing. On Load, Clear_val runs first and fills the
' warehouse list, so cmbck.Text is set before UC_input_key1 receives it. Callers then pass a state
' string to Set_Window_Work_State, which may lock the form or close it. Setting ZF_Flag
' immediately refreshes the label and caption.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工

Partial Public Class frmkcpd
    Inherits System.Windows.Forms.Form

    Dim YwDjTable As New Class_Ywdj_Table

    Dim TempSave_Djbh_Rq As String = ""  '暂存的单据短号+日期
    Public Sou_djbh As String = "" '查单据时，记录传输过来的单号

    Public Sou_Dj_Type As String = ""
    ''' <summary>
    ''' These arrays have 101 slots (indices 0 to 100), because VB array bounds are inclusive.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String

    Public PD_MODE As String = "盘点"
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Dim SP As New Class_SP
    Dim SqlStr As New Text.StringBuilder
    Dim Dt As New DataTable
    Dim CONST_Pd_State_Color_true As Color = Color.LavenderBlush
    Dim CONST_Pd_State_Color_False As Color = Color.White
    Dim Item_Type As String = "商品"

    ''' <summary>
    ''' Passing False skips the viewing-permission check. When the check fails, Close is called
    ''' inside the constructor, and Exit Sub stops any further setup.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)

        '检查权限
        If Check_Qx_Flag = True Then
            If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("库存盘点_查看单据", True, "") Then

            Else
                Me.Close()
                Exit Sub
            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' Returns the field's array reference itself, so a caller's writes go straight into this
    ''' form's column names.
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

    Private Sub my_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' False clears without asking for confirmation, because nothing has been entered yet on
        ' Load.
        Call Clear_val(False)
        Call UC_input_key1.Set_Windows_state(YwDj_Type.Pd_zsd)
        UC_input_key1.Set_Dwbh = ""
        UC_input_key1.Set_DGV_name(Me.Name + ".盘点")
        UC_input_key1.Set_CKname(Me.cmbck.Text)
    End Sub

    ''' <summary>
    ''' Every assignment re-runs Set_Text, even when the value does not change.
    ''' </summary>
    Public Property ZF_Flag As Boolean
        Set(ByVal value As Boolean)
            _Zf_Flag = value
            Call Set_Text()
        End Set
        Get
            Return _Zf_Flag
        End Get
    End Property

    Private Sub Set_Text()
        If Me.ZF_Flag = False Then
            Me.LBmain.ForeColor = Color.Black
        Else
            Me.LBmain.ForeColor = Color.LightCoral
        End If
        If Me.ZF_Flag = False Then
            Me.LBmain.Text = "库存盘点"
        Else
            Me.LBmain.Text = "库存盘点【已作废】"
        End If
        ' The window caption always mirrors the label, including the voided suffix.
        Me.Text = Me.LBmain.Text
    End Sub

    ''' <summary>
    ''' Used for view-only mode and for pending documents the user may not change. It hides every
    ''' editing button and import/save menu item, disables the header fields and makes the grid
    ''' read-only.
    ''' </summary>
    Private Sub Lock_All()
        BtnSave.Visible = False
        BtnLook.Visible = False
        Btncls.Visible = False
        Btndelrow.Visible = False
        UC_input_key1.Visible = False
        调整数量ToolStripMenuItem.Visible = False
        Me.cmbck.Enabled = False
        Me.DTPrq.Enabled = False
        Me.cmbdjbz.Enabled = False
        Me.DGV.ReadOnly = True
        从Excel文件导入商品信息数量折扣ToolStripMenuItem.Visible = False
        导入当前仓库中未被盘点过的商品并置数量为0ToolStripMenuItem.Visible = False
        导入当前仓库中未被盘点过的商品并置数量为0仅库存不为0的商品ToolStripMenuItem.Visible = False
        读回保存的记录ToolStripMenuItem.Visible = False
        将当前记录保存ToolStripMenuItem.Visible = False
        批量导入商品ToolStripMenuItem.Visible = False
        清除商品的盘点标记ToolStripMenuItem.Visible = False
        调整数量ToolStripMenuItem.Visible = False
    End Sub

    Public wxxcx_in_djbh As String = ""

    Public Function Set_Window_Work_State(ByVal _Work_State_str As String, ByVal Check_Qx_Flag As Boolean) As Boolean
        ' This runs before the state switch, so the date picker stays disabled in every state for
        ' users without the date-change permission.
        If Not OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") Then Me.DTPrq.Enabled = False

        Select Case _Work_State_str
            Case "查看"
                Call Lock_All()

            Case "新增"
                If Check_Qx_Flag Then
                    ' A new document needs at least one of the two save permissions. For example,
                    ' a user with only the pending-review permission passes; a user with neither
                    ' sees the message, and the form closes with False.
                    If (Not OC_Check_Ygqx("库存盘点_存为待审核单", False, "")) And (Not OC_Check_Ygqx("库存盘点_存为正式单", False, "")) Then
                        MsgBox("权限不够:您没有【保存为待审核单、正式单】的权限！")
                        Me.Close()
                        Return False
                    End If
                End If

            Case "更改待审核单"
                If (Not OC_Check_Ygqx("库存盘点_待审核单_更改", False, "")) Then Call Lock_All()

        End Select
        Return True
    End Function

    Private Sub Clear_val(ByVal Prompt_Flag As Boolean)

        Dim ds As Integer
        ' The confirmation appears only when the grid has a data source with at least one row.
        ' Answering No leaves everything untouched.
        If Prompt_Flag Then
            If Not IsNothing(DGV.DataSource) Then
                If DGV.Rows.Count > 0 Then
                    ds = MessageBox.Show("您确认要将当前窗口录入的内容清空吗？", "提示", MessageBoxButtons.YesNo)
                    If ds = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        Call Dgv_init()
        Sou_djbh = ""
        Sou_Dj_Type = ""
        ' A fresh document number for the count type is fetched on every reset.
        Txtdjbh.Text = WindowsApplication1.MyDJBH.Mdl_单据编号.GetORSet_New_Djbh(YwDj_Type.Pd_zsd, False, True)
        Fill_Ywdjbz(cmbdjbz)
        Fill_Ck(cmbck, YwDj_Type.Pd_zsd, False, True, True)
        DTPrq.Value = Now

        Me.cmbdjbz.Text = ""
        Call JE_Row_Chg(4, Nothing, 0, 0, 0)

        ' The header always shows the current store, staff number and machine number from the
        ' global session values.
        Me.txtStoreName.Text = OC_Curr_StoreName
        Me.txtgh.Text = OC_Curr_Gh
        Me.txtjqbh.Text = OC_Curr_jqbh
        cmbck.Focus()
    End Sub


End Class
