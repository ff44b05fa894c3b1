' Drives the window state of the purchase-receipt form Frmjh: document type, returned and voided
' flags, and view, new or edit modes decide which captions, colours, controls and hotkeys are
' active. The constructor checks the view right and then sets Cur_Dj_Type; its setter, along with
' TH_Flag and ZF_Flag, reruns Set_Text so the labels and title always match the current flags.
' Load resets the form through Clear_val and restores the purchase-history menu choices that
' FormClosing saves back as parameters. Set_Window_Work_State is meant to run after construction;
' it calls Lock_All for read-only states, and that hides the buttons the function-key handler
' checks before acting. Option Compare Text makes every "=" string comparison here
' case-insensitive.
Option Compare Text
Imports System.Text
Imports vb = Microsoft.VisualBasic
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyTempSave
Imports WindowsApplication1.MyDJBH
Partial Public Class Frmjh
    Inherits System.Windows.Forms.Form

    Dim YwDjTable As New Class_Ywdj_Table
    ''' <summary>
    ''' Key of the temporary save data for this form; FormClosing passes it to Del_ALL so the
    ''' temporary records are removed on every close that is not cancelled.
    ''' </summary>
    Dim TempSave_Djbh_Rq As String = "" '临时文件中保存的单据编号和日期
    Public Sou_djbh As String = ""      '来源单据编号
    Public Sou_Dj_Type As String = ""   '来源单据类型

    '设置表DGV中所有列的BOOL值 显示指定列
    Dim DGVCOL_name(100) As String
    ''' <summary>
    ''' Each of these parallel arrays holds 101 entries (indexes 0 to 100), one slot per grid
    ''' column.
    ''' </summary>
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String
    Dim GYS As New Class_GYS
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New StringBuilder
    Dim Dt As New DataTable
    Dim Sp As New Class_SP
    Dim Item_Type As String = "商品"
    Public wxxcx_in_djbh As String = ""
    ''' <summary>
    ''' Set up the designer controls and icon first, because Cur_Dj_Type's setter reaches into
    ''' labels and UC_input_key1 through Set_Text.
    ''' </summary>
    Private Cur_bkid As Long = 0
    Public Sub New(ByVal Dj_Typ As String, ByVal Check_Qx_Flag As Boolean)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用后添加任何初始化。
        SetIcon(Me)
        ' Without the view right the form closes and returns before the document type is assigned,
        ' so Set_Text never runs for it.
        If Check_Qx_Flag = True Then
            If OC_Check_Ygqx("采购进货_查看单据", True, "") = False Then
                Me.Close()
                Exit Sub
            End If
        End If
        Me.Cur_Dj_Type = Dj_Typ
    End Sub

    Public Property Cur_Dj_Type As String
        Get
            Return (_Cur_Dj_Type)
        End Get
        Set(value As String)
            ' Stored before TH_Flag is touched, so the Set_Text call made by TH_Flag's setter
            ' already sees the new type. A price-adjustment type forces TH_Flag to True, but other
            ' types never reset it to False.
            _Cur_Dj_Type = value
            '根据单据类型 设置TH_FLAG
            If _Cur_Dj_Type = YwDj_Type.jh_cjtzd Then
                Me.TH_Flag = True
            End If
            Set_Text()
        End Set
    End Property

    ''' <summary>
    ''' Hands out the array itself, not a copy, so a caller that changes entries changes the form's
    ''' column settings.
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

    Private Sub Frmjh_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim I_Row_Cnt As Integer = 0

        ' The confirmation appears only when prompting is enabled, the form is editable (save
        ' button visible and enabled) and the grid has at least one row; answering No cancels the
        ' close.
        If Close_Window_Prompt_Flag = True Then
            If (BtnSave.Enabled = True And BtnSave.Visible = True) Then
                I_Row_Cnt = DGV.Rows.Count
                If I_Row_Cnt > 0 Then
                    If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If
        Del_ALL(TempSave_Djbh_Rq)

        ' IIf returns Object, so the results are converted to 1/0 and text before they are stored.
        ' my_Load reads the same three values back into the menu items.
        Loc_int_input_jhjg_jhd = IIf(显示进货历史ToolStripMenuItem.Checked = True, 1, 0)
        Loc_Str_input_jhjg_jhd_disp_object = IIf(进货历史_只显示当前供应商ToolStripMenuItem.Checked = True, "当前供应商", "所有")
        Loc_Str_input_jhjg_jhd_disp_mode = IIf(进货历史_汇总ToolStripMenuItem.Checked = True, "汇总", "明细")

        write_gsxx_simp_para("单据录入商品_进货单_显示进货价格信息", Loc_int_input_jhjg_jhd.ToString)
        write_gsxx_simp_para("单据录入商品_进货单_显示进货价格_对象", Loc_Str_input_jhjg_jhd_disp_object.ToString)
        write_gsxx_simp_para("单据录入商品_进货单_显示进货价格_方式", Loc_Str_input_jhjg_jhd_disp_mode.ToString)

        Sysrec_Add(vb.Now(), OC_Curr_Gh, "采购进货-关闭")
    End Sub

    Private Sub Frmjh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown  '按键控制交易
        Select Case e.KeyCode
            Case Keys.F2
                ' Each hotkey first checks that its target control is visible or enabled, so keys
                ' stop working once Lock_All hides those controls.
                If Uc_Gys1.Enabled = True Then
                    Uc_Gys1.cmbgys.SetBh(Me.GYS.Select_Bh)
                End If
            Case Keys.F3
                If UC_input_key1.Visible = True Then
                    UC_input_key1._btnselect()
                End If

            Case Keys.F1
                If Me.UC_input_key1.Visible = True Then
                    UC_input_key1.txtbhtm.Focus()
                End If

            Case Keys.F4
                If Me.Btncls.Visible = True Then
                    Clear_val(True)
                End If
            Case Keys.F7
                If Me.Btndelrow.Visible = True Then
                    Del_Row()
                End If
            Case Keys.F5
                If Me.btnFind_dj.Visible = True And Me.btnFind_dj.Enabled = True Then
                    Me.btnFind_dj_Click(Me, Nothing)
                End If
            Case Keys.F10  '更新单据显示
                If Me.btnupdj.Visible = True And Me.btnupdj.Enabled = True Then
                    btnupdj_click(Me, Nothing)
                End If
            Case Keys.F11   '选择下一张单据，方向上
                If Me.btnnextdj.Visible = True And Me.btnnextdj.Enabled = True Then
                    btnnextdj_Click(Me, Nothing)
                End If
        End Select
        Exit Sub
    End Sub

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SysVal_read("供应商")
        ' No prompt here, because the grid has just been created and holds nothing to lose.
        Me.Clear_val(False) '加载窗体后清空各窗体值
        UC_input_key1.Set_Th_Flag = TH_Flag
        UC_input_key1.Set_Windows_state(YwDj_Type.Jh_zsd)
        ' UC_input_key1 is given the supplier number after Clear_val, which has already filled
        ' Uc_Gys1.
        UC_input_key1.Set_Dwbh = Me.Uc_Gys1.GetBh
        UC_input_key1.Set_DGV_name(Me.Name + ".进货")
        UC_input_key1.Set_CKname(cmbck.Text)

        Fill_JgType(Me.cmbJgType)
        Me.cmbJgType.Text = LOA_Str_JgType_Jh  '采购进货、采购进货理赔
        ' Rebuild the menu check marks from the values saved at close; each pair is set explicitly
        ' so exactly one item of the pair is checked.
        Me.显示进货历史ToolStripMenuItem.Checked = IIf(Loc_int_input_jhjg_jhd = 1, True, False)
        If Loc_Str_input_jhjg_jhd_disp_object = "当前供应商" Then
            Me.进货历史_只显示当前供应商ToolStripMenuItem.Checked = True
            Me.进货历史_所有供应商ToolStripMenuItem.Checked = False
        Else
            Me.进货历史_只显示当前供应商ToolStripMenuItem.Checked = False
            Me.进货历史_所有供应商ToolStripMenuItem.Checked = True
        End If
        If Loc_Str_input_jhjg_jhd_disp_mode = "汇总" Then
            Me.进货历史_汇总ToolStripMenuItem.Checked = True
            Me.进货历史_明细ToolStripMenuItem.Checked = False
        Else
            Me.进货历史_汇总ToolStripMenuItem.Checked = False
            Me.进货历史_明细ToolStripMenuItem.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Setting the voided flag reruns Set_Text, so the title gains or loses the 【已作废】 suffix right
    ''' away.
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

    Public Property TH_Flag As Boolean
        Get
            Return _Th_Flag
        End Get
        Set(value As Boolean)
            _Th_Flag = value
            Set_Text()
        End Set
    End Property

    ''' <summary>
    ''' Picks the captions from the type and flags. For example, with TH_Flag True and ZF_Flag False
    ''' on an ordinary purchase type, the panel turns red, the warehouse label becomes "出货仓库:" and
    ''' the title becomes "采购进货_退货单".
    ''' </summary>
    Private Sub Set_Text()
        Me.lbcjtzd.Visible = False
        ' The price-adjustment branch leaves lbfkrq's text and the title colour as they were, and
        ' does not pass TH_Flag on to UC_input_key1.
        If _Cur_Dj_Type = YwDj_Type.jh_cjtzd Then
            Me.lbcjtzd.Visible = True
            Me.Pan_btn.BackColor = System.Drawing.Color.DarkViolet
            Me.Lbck.Text = "退款仓库:"
            Me.lbyfje.Text = "已收金额:"
            Me.lbyfzk.Text = "应收金额:"
            If Me.ZF_Flag = False Then
                Me.LBmain.Text = "差价调整单"
            Else
                Me.LBmain.Text = "差价调整单【已作废】"
            End If
        Else
            UC_input_key1.Set_Th_Flag = TH_Flag
            If Me.TH_Flag = False Then
                Me.Pan_btn.BackColor = System.Drawing.Color.Silver
                Me.Lbck.Text = "存放仓库:"
                Me.lbfkrq.Text = "付款日期:"
                Me.lbyfje.Text = "已付金额:"
                Me.lbyfzk.Text = "应付金额:"
            Else
                Me.Pan_btn.BackColor = System.Drawing.Color.Red
                Me.Lbck.Text = "出货仓库:"
                Me.lbfkrq.Text = "收款日期:"
                Me.lbyfje.Text = "已收金额:"
                Me.lbyfzk.Text = "应收金额:"
            End If
            If Me.ZF_Flag = False Then
                Me.LBmain.ForeColor = System.Drawing.Color.Black
            Else
                Me.LBmain.ForeColor = System.Drawing.Color.LightCoral
            End If
            If Me.TH_Flag = False Then
                If Me.ZF_Flag = False Then
                    Me.LBmain.Text = "采购进货单"
                Else
                    Me.LBmain.Text = "采购进货单【已作废】"
                End If
            Else
                If Me.ZF_Flag = False Then
                    Me.LBmain.Text = "采购进货_退货单"
                Else
                    Me.LBmain.Text = "采购进货_退货单【已作废】"
                End If
            End If
        End If

        ' The window caption always copies the title label, so both change together.
        Me.Text = Me.LBmain.Text
    End Sub

    ''' <summary>
    ''' 设置窗口的工作状态
    ''' </summary>
    ''' <param name="Check_Qx_Flag">是否检查权限</param>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String, Optional ByVal Check_Qx_Flag As Boolean = True) As Boolean
        ' The date-editing right is checked for every state, including ones the Select below does
        ' not handle.
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then
            Me.DTPrq.Enabled = False
        End If
        ' Any state string other than these three is accepted with no change and returns True.
        Select Case _Work_State_str
            Case "查看"
                Me.Lock_All()
            Case "新增"
                ' A new document needs at least one of the two save rights. Without either, the
                ' form closes and False is returned so the caller can stop.
                If (OC_Check_Ygqx("采购进货_存为待审核单", False, "") = False And OC_Check_Ygqx("采购进货_存为正式单", False, "") = False) Then '没有【存为正式单】的权限
                    MsgBox("权限不够:您没有【保存为待审核单、正式单】的权限！")
                    Me.Close()
                    Return False
                End If
            Case "更改待审核单"
                ' Without the edit right, a pending document opens exactly as in view mode.
                If OC_Check_Ygqx("采购进货_待审核单_更改", False, "") = False Then
                    Lock_All()
                End If
        End Select
        Return True
    End Function
    ''' <summary>
    ''' 锁定所有
    ''' </summary>
    Private Sub Lock_All()
        Me.BtnSave.Visible = False
        Me.Uc_Gys1.LockAll()
        Me.Btncls.Visible = False
        Me.Btndelrow.Visible = False
        Me.UC_input_key1.Visible = False
        Me.cmbJgType.Enabled = False
        Me.cmbck.Enabled = False
        Me.DTPrq.Enabled = False
        Me.dtpfkqx.Enabled = False
        Me.cmbjsfs.Enabled = False
        Me.txtyfje.Enabled = False
        Me.txtqlje.Enabled = False
        Me.cmbdjbz.Enabled = False
        Me.txtpc.Enabled = False
        Me.txtlhdh.Enabled = False
        Me.cmbjhfs.Enabled = False
        Me.cmbjsr.Enabled = False
        ' The grid becomes read-only and its editing and import menus are hidden, so rows can only
        ' be viewed.
        DGV.ReadOnly = True
        Me.调整折扣ToolStripMenuItem.Visible = False
        Me.调整数量ToolStripMenuItem.Visible = False
        Me.相同商品进行合并ToolStripMenuItem.Visible = False
        Me.ToolStripMenuItem1.Visible = False
        Me.将当前记录保存ToolStripMenuItem.Visible = False
        Me.读回保存的记录ToolStripMenuItem.Visible = False
        Me.ToolStripMenuItem2.Visible = False
        Me.从mdb文件导入商品与单据ToolStripMenuItem.Visible = False
        Me.从Excel文件导入商品与单据.Visible = False
        ' The picture list stays usable on a locked document only for users allowed to change
        ' remarks on formal documents, and then it works directly against the database.
        If OC_Check_Ygqx("采购进货_正式单_修改备注", False, "") = False Then
            lbdispic.Visible = False
            UC_ywdj_pic_list1.disable()
        Else
            UC_ywdj_pic_list1.Work_db_flag = True
        End If

    End Sub


    ''' <summary>
    ''' 清空窗体各个控件的值
    ''' </summary>
    ''' <param name="Prompt_Flag">是否需要提示</param>
    Private Sub Clear_val(ByVal Prompt_Flag As Boolean)
        ' The prompt appears only when the caller asks for it and a bound grid already has rows;
        ' answering No leaves everything untouched.
        If Prompt_Flag Then
            If IsNothing(Me.DGV.DataSource) = False Then
                If Me.DGV.Rows.Count > 0 Then
                    If MessageBox.Show("您确认要将当前窗口录入的内容清空吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
                End If
            End If
        End If

        Dgv_init()     '初始化表
        Sou_djbh = ""
        Sou_Dj_Type = ""
        ' A fresh document number is taken for the purchase-receipt type each time the form is
        ' cleared.
        Me.Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Jh_zsd, False, True)   '单据编号
        Fill_Yggh_Only_StoreName(Me.cmbjsr, OC_Curr_StoreName, False)
        Me.Txtgyslsh.Text = ""         '供应商流水号
        Fill_Ywdjbz(Me.cmbdjbz)
        Fill_JhChfs(Me.cmbjhfs)
        Fill_Ck(Me.cmbck, YwDj_Type.Jh_zsd, False, True, True)
        Fill_JSFS(Me.cmbjsfs, YwDj_Type.Jh_zsd, False)

        ' The date is set before the receipt serial below, which is derived from DTPrq.Value.
        Me.DTPrq.Value = Now()        '制单日期
        Me.dtpfkqx.Value = Now()

        Me.cmbdjbz.Text = ""
        Me.txtpc.Text = ""
        Me.txtlhdh.Text = ""
        Me.cmbjhfs.Text = ""


        Me.JE_Row_Chg(4, Nothing, 0D, 0D, 0D)
        Me.txtStoreName.Text = OC_Curr_StoreName
        Me.txtgh.Text = OC_Curr_Gh

        Me.lbgys_qkxx.Text = "" : Me.lbgys_qkxx.Tag = "" : Me.lbgys_qkxx2.Text = "" : Me.lbgys_qkxx2.Tag = ""

        Me.txtjqbh.Text = OC_Curr_jqbh
        ' The supplier control is filled before the supplier serial and balance lookups, because
        ' both read Uc_Gys1.GetBh.
        Me.Uc_Gys1.Fill_Val(True, Me.UC_input_key1.txtbhtm)

        Me.Uc_Gys1.Focus()
        Me.Txtgyslsh.Text = Me.GYS.Get_New_GysLsh(Me.Uc_Gys1.GetBh)
        Me.txtdrlsh.Text = Me.GYS.Get_New_jhdrLsh(Me.DTPrq.Value)
        Me.UC_ywdj_pic_list1.cls()
        lbdispic_text()

        ' Runs last because it needs both the supplier number and the new document number to fill
        ' the two balance labels.
        Me.GYS.Get_Sqqk(Me.Uc_Gys1.GetBh, Me.Txtdjbh.Text, Me.lbgys_qkxx, Me.lbgys_qkxx2)
    End Sub


    Private Sub dgvjhjr_DoubleClick(sender As Object, e As EventArgs) Handles dgvjhjr.DoubleClick
        Dim djbh_Loc As String
        ' Does nothing when the history grid has no 单据编号 column, for example in summary mode if
        ' that layout leaves it out.
        If Check_DGV_ColName_Exist_Flag(Me.dgvjhjr, "单据编号") = False Then Exit Sub

        If IsNothing(Me.dgvjhjr.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        djbh_Loc = Me.dgvjhjr.CurrentRow.Cells("单据编号").Value.ToString
        Look_YWDJ(Mdl_全局变量.YwDj_Type.Jh_zsd, djbh_Loc, False, False)
    End Sub

    Private Sub DGVjhjr_MouseUp(sender As Object, e As MouseEventArgs) Handles dgvjhjr.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' MousePosition is in screen coordinates, which is what ContextMenuStrip.Show(x, y)
            ' expects, so the menu opens at the cursor.
            Me.ContextMenuStrip_jhjr.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub

    Private Sub focusmove_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles _
    DTPrq.KeyDown, _
    cmbck.KeyDown, _
    txtqlje.KeyDown, _
    txtyfje.KeyDown, _
    dtpfkqx.KeyDown, _
    cmbjsfs.KeyDown, _
    cmbdjbz.KeyDown, _
    cmbjhfs.KeyDown, _
    txtpc.KeyDown, _
    txtlhdh.KeyDown, _
    cmbjsr.KeyDown
        Dim Loc_ctrl_str As String
        Dim LOc_str_colname As String

        If e.KeyCode = Keys.Enter Then
            ' Enter moves to the next tab stop in order, including nested controls and wrapping at
            ' the end.
            Me.SelectNextControl(sender, True, True, True, True)
            If TypeOf sender Is ComboBox Then
                Loc_ctrl_str = CType(sender, ComboBox).Name.ToUpper
            End If
            If TypeOf sender Is TextBox Then
                LOc_str_colname = CType(sender, TextBox).Name.ToUpper
                ' The name was upper-cased, but Option Compare Text makes this comparison
                ' case-insensitive, so it still matches txtqlje. In an editable form, Enter there
                ' jumps to the save button.
                If LOc_str_colname = Me.txtqlje.Name Then
                    If (Me.BtnSave.Enabled = True And Me.BtnSave.Visible = True) Then
                        Me.BtnSave.Focus()
                    End If
                End If
            End If
        End If
    End Sub

End Class
