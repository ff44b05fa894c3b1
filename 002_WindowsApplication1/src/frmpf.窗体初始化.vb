' Backs a document-entry form that opens for a given document type, runs the user's entry session
' and saves a few view settings when it closes. The constructor may check a permission and close
' at once; otherwise it stores the type, which can set the TH_Flag. Each change to TH_Flag or
' ZF_Flag reruns Set_Text, so titles, labels and colours follow the current type and flags. Load
' reads system values, sets up the input control and restores the history-menu checks, and
' FormClosing writes those checks back. Set_Window_Work_State locks the form through Lock_All,
' depending on the work state and on permissions.
Option Compare Text

Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    Dim YwDjTable As New Class_Ywdj_Table

    Public Sub New(ByVal Dj_Typ As String, ByVal Check_Qx_Flag As Boolean)
        InitializeComponent()
        If Check_Qx_Flag Then
            ' If the permission check fails, the form closes and the constructor exits before
            ' Cur_Dj_Type is assigned.
            If Not WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("批发销售_查看单据", True, "") Then
                Me.Close()
                Exit Sub

            End If

        End If
        Me.Cur_Dj_Type = Dj_Typ
    End Sub

    Public Property Cur_Dj_Type() As String
        Get
            Return _Cur_Dj_Type
        End Get
        Set(ByVal value As String)
            _Cur_Dj_Type = value
            ' Under Option Compare Text, this equality ignores case. This setter only ever turns
            ' TH_Flag on and never resets it to False.
            If _Cur_Dj_Type = YwDj_Type.Pf_cjtzd Then
                TH_Flag = True
            End If

        End Set
    End Property

    Dim TempSave_Djbh_Rq As String = ""

    Dim CONST_Fsl_Color As Color = Color.Coral

    Dim CONST_Zsl_Color As Color = Color.White

    Dim Sou_djbh As String = ""

    Dim Sou_Dj_Type As String = ""

    ''' <summary>
    ''' These four arrays each hold 101 slots (indexes 0 to 100). The read-only properties below
    ''' hand out the array reference itself, so a caller that writes into it changes the form's own
    ''' data.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String
    Dim KH As New Class_Kh
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    Dim Sp As New Class_SP
    Dim Item_Type As String = "商品"
    Public wxxcx_in_djbh As String = ""
    Dim Cur_bkid As Long = 0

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

    Private Sub frmpf_FormClosing(ByVal sender As Object, ByVal e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when this flag is set, the save button is enabled and visible,
        ' and the grid has rows. Answering No cancels the close and skips the clean-up and
        ' settings writes below.
        If Close_Window_Prompt_Flag Then
            If BtnSave.Enabled And BtnSave.Visible Then
                If DGV.Rows.Count > 0 Then
                    If MsgBox("表格里已录入了记录，您确认要关闭吗？", vbYesNo) = MsgBoxResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If
        '窗体即将关闭
        WindowsApplication1.MyTempSave.Mdl_临时文件.Del_ALL(TempSave_Djbh_Rq)
        ' Each menu check becomes a stored value: 1 or 0 for the history display, and one of two
        ' fixed texts for the target and mode. my_Load reads these same three settings back when
        ' the form next opens.
        Loc_int_input_xsjg_pfd = IIf(显示销售历史ToolStripMenuItem.Checked, 1, 0)
        Loc_Str_input_xsjg_pfd_disp_object = IIf(销售历史_只显示当前客户ToolStripMenuItem.Checked, "当前客户", "所有")
        Loc_Str_input_xsjg_pfd_disp_mode = IIf(销售历史_汇总ToolStripMenuItem.Checked, "汇总", "明细")
        Call write_gsxx_simp_para("单据录入商品_批发单_显示销售价格信息", Loc_int_input_xsjg_pfd.ToString())
        Call write_gsxx_simp_para("单据录入商品_批发单_显示销售价格_对象", Loc_Str_input_xsjg_pfd_disp_object.ToString())
        Call write_gsxx_simp_para("单据录入商品_批发单_显示销售价格_方式", Loc_Str_input_xsjg_pfd_disp_mode.ToString())

        WindowsApplication1.MyProg.Mdl_公共子程序.Sysrec_Add(Now, OC_Curr_Gh, "批发销售-关闭")
    End Sub

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '将系统设置值读入
        SysVal_read("客户")
        ' Clear_val runs before the input control is set up, so the customer code and warehouse
        ' text are read after the reset.
        Clear_val(False)

        UC_input_key1.Set_Th_Flag = TH_Flag
        ' The window state is always the Pf_zsd type here, whatever Cur_Dj_Type holds. Only the
        ' TH_Flag passed just above varies.
        UC_input_key1.Set_Windows_state(Mdl_全局变量.YwDj_Type.Pf_zsd)
        UC_input_key1.Set_Dwbh = Uc_kh1.GetBh
        UC_input_key1.Set_DGV_name(Me.Name & "." & "批发")
        UC_input_key1.Set_CKname(cmbck.Text)


        Fill_JgType(cmbJgType)
        ' The price-type list is filled first, so the stored default can be chosen from its items.
        cmbJgType.Text = LOA_Str_JgType_Pf

        '显示销售历史的设置
        显示销售历史ToolStripMenuItem.Checked = IIf(Loc_int_input_xsjg_pfd = 1, 1, 0)
        ' Any text other than the exact stored value falls to the else branch. So exactly one of
        ' the two target items is always checked, and the same holds for the two mode items below.
        If Loc_Str_input_xsjg_pfd_disp_object = "当前客户" Then
            销售历史_只显示当前客户ToolStripMenuItem.Checked = True
            销售历史_所有客户ToolStripMenuItem.Checked = False
        Else
            销售历史_只显示当前客户ToolStripMenuItem.Checked = False
            销售历史_所有客户ToolStripMenuItem.Checked = True
        End If
        If Loc_Str_input_xsjg_pfd_disp_mode = "汇总" Then
            销售历史_汇总ToolStripMenuItem.Checked = True
            销售历史_明细ToolStripMenuItem.Checked = False
        Else
            销售历史_汇总ToolStripMenuItem.Checked = False
            销售历史_明细ToolStripMenuItem.Checked = True
        End If

    End Sub

    Public Property ZF_Flag() As Boolean
        Get
            Return _Zf_Flag
        End Get
        Set(ByVal value As Boolean)
            _Zf_Flag = value

            Set_Text()
        End Set
    End Property


    Public Property TH_Flag() As Boolean
        Get
            Return _Th_Flag
        End Get
        Set(ByVal value As Boolean)
            _Th_Flag = value

            Set_Text()
        End Set
    End Property


    ''' <summary>
    ''' For example, with a non-Pf_cjtzd type, TH_Flag True and ZF_Flag False, the panel turns red,
    ''' the payment labels switch to the payable wording and the title becomes "批发销售_退货单". The
    ''' Pf_cjtzd branch leaves LBmain's colour, lbfkrq and the input control's flag unchanged.
    ''' </summary>
    Private Sub Set_Text()
        lbcjtzd.Visible = False
        If Cur_Dj_Type = YwDj_Type.Pf_cjtzd Then
            lbcjtzd.Visible = True

            Pan_btn.BackColor = Color.DarkViolet
            Lbck.Text = "退款仓库:"
            lbysje.Text = "已付金额:"
            lbyszk.Text = "应付金额:"
            If Not ZF_Flag Then
                LBmain.Text = "差价调整单"
            Else
                LBmain.Text = "差价调整单【已作废】"
            End If
        Else
            UC_input_key1.Set_Th_Flag = TH_Flag
            If Not TH_Flag Then
                Pan_btn.BackColor = Color.Silver
                Lbck.Text = "出货仓库:"
                lbfkrq.Text = "收款日期:"
                lbysje.Text = "已收金额:"
                lbyszk.Text = "应收金额:"
            Else
                Pan_btn.BackColor = Color.Red
                Lbck.Text = "存放仓库:"
                lbfkrq.Text = "付款日期:"
                lbysje.Text = "已付金额:"
                lbyszk.Text = "应付金额:"
            End If
            If Not ZF_Flag Then
                LBmain.ForeColor = Color.Black
            Else
                LBmain.ForeColor = Color.LightCoral
            End If
            If Not TH_Flag Then
                If Not ZF_Flag Then
                    LBmain.Text = "批发销售单"
                Else
                    LBmain.Text = "批发销售单【已作废】"
                End If
            Else
                If Not ZF_Flag Then
                    LBmain.Text = "批发销售_退货单"
                Else
                    LBmain.Text = "批发销售_退货单【已作废】"
                End If
            End If
        End If
        ' The window caption always copies the title label, so it follows every flag change.
        Me.Text = Me.LBmain.Text
    End Sub
    ''' <summary>
    ''' Returns False only in the "新增" state when the user has neither of the two save permissions,
    ''' after the form has been closed. Any other state string changes nothing beyond the
    ''' date-picker check.
    ''' </summary>
    Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        '权限处理=============================
        If Not WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") Then
            ' This check runs before the state is examined, so the date stays locked in every
            ' state, including "新增", for users without this permission.
            Me.DTPrq.Enabled = False
        End If
        Select Case _Work_State_str
            Case "查看"
                Lock_All()
            Case "新增"
                If (Not WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("批发销售_存为待审核单", False, "") And Not WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("批发销售_存为正式单", False, "")) Then
                    MsgBox("权限不够:您没有【保存为待审核单、正式单】的权限！")
                    Me.Close()
                    Return False
                End If
            Case "更改待审核单"
                If Not WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("批发销售_待审核单_更改", False, "") Then
                    ' Without the edit permission, a pending document opens exactly as in "查看"
                    ' mode.
                    Lock_All()
                End If
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Hides or disables every editing control and menu entry. The discount menu is shown again for
    ''' users with the system-settings permission, and the picture list and btnth both depend on the
    ''' remark-edit permission.
    ''' </summary>
    Private Sub Lock_All()
        BtnSave.Visible = False
        Uc_kh1.LockAll()

        Btncls.Visible = False
        Btndelrow.Visible = False
        UC_input_key1.Visible = False
        cmbJgType.Enabled = False
        cmbck.Enabled = False
        DTPrq.Enabled = False
        dtpskqx.Enabled = False
        cmbjsfs.Enabled = False
        txtysje.Enabled = False
        txtqlje.Enabled = False
        cmbdjbz.Enabled = False
        cmbchfs.Enabled = False
        txtpc.Enabled = False
        cmbywy.Enabled = False
        cmbjsr.Enabled = False

        DGV.ReadOnly = True
        调整折扣ToolStripMenuItem.Visible = False
        调整数量ToolStripMenuItem.Visible = False
        If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", False, "") Then
            调整折扣ToolStripMenuItem.Visible = True
        End If

        相同商品进行合并ToolStripMenuItem.Visible = False
        ToolStripMenuItem1.Visible = False
        将当前记录保存ToolStripMenuItem.Visible = False
        读回保存的记录ToolStripMenuItem.Visible = False
        ToolStripSeparator2.Visible = False


        从mdb文件导入商品与单据ToolStripMenuItem.Visible = False
        从Excel文件导入商品与单据.Visible = False
        If Not WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("批发销售_正式单_修改备注", False, "") Then
            lbdispic.Visible = False
            ' Without that permission the picture list is disabled. With it, the list is switched
            ' to its database mode, so pictures can still be handled on a locked document.
            UC_ywdj_pic_list1.disable()
        Else
            UC_ywdj_pic_list1.Work_db_flag = True
        End If
        btnth.Visible = WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("批发销售_正式单_修改备注", False, "")
        cmbthjd.Enabled = False
        lbdispshxx.Visible = False
        panshxx.Enabled = False
        btnselect_shxx.Visible = False


        lbdispwlxx.Visible = False
        panwlxx.Enabled = False


    End Sub


End Class
