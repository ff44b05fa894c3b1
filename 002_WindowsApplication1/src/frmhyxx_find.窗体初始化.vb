' Lookup form for member records that checks permissions, fills its filter controls and runs
' searches in one of several window modes. The constructor checks the view permission, enables
' each bulk import, export, edit and points menu item by its own permission, and fills the
' display-mode and cmbxx, cmbnj and cmbbj lists. Load then fills the store, category and tree
' controls and sets every state filter to its "all" choice. Callers pick a layout with
' Set_Window_Work_State or push an outside query with Set_Window_Findsql. Each search path stores
' its kind in Cur_Find_Type before calling Find_hy, and Option Compare Text makes the string tests
' here case-insensitive.
Option Compare Text

Imports System.Text
Imports System.Math
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg

Partial Public Class frmhyxx_find
    Inherits System.Windows.Forms.Form

    ''本窗体不使用代码UI，仅在窗体设计器中设计,保证所有逻辑处理只在一个地面，便于后期修改

    '变量声明
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    Dim Item_Type As String = "会员类别"
    Dim Sumcol_Text = "姓名"
    ''' <summary>
    ''' Column names that get totals in the grid; Sumcol_Text above has no declared type, so it is
    ''' held as Object.
    ''' </summary>
    Dim Sumcol_hjcols() As String = {"卡内余额", "零售未付欠款", "实际余额", "剩余可用额度", "积分点数", "消费累计金额"}

    ''' <summary>
    ''' Kind of the last search handed to Find_hy: "sql" from the find button, "tvlb" from the
    ''' category tree, "outform_in_sqlstr" when another form supplies the query.
    ''' </summary>
    Dim Cur_Find_Type As String = "sql"
    Dim _Disp_State_Flag As Boolean = False ' True=select data main form' data= is called


    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        '检查权限
        If OC_Check_Ygqx("查看会员", True, "") = False Then
            ' Close runs while the form is still being constructed, and the constructor goes on to
            ' Ret_hy and the menu and combo setup that follows.
            Me.Close()
            Ret_hy()
        End If

        '设置子菜单
        从excel文件导入ToolStripMenuItem.Enabled = OC_Check_Ygqx("导入会员", False, "")
        从mdb文件导入ToolStripMenuItem.Enabled = OC_Check_Ygqx("导入会员", False, "")
        导出为mdb文件ToolStripMenuItem.Enabled = OC_Check_Ygqx("导出会员", False, "")
        导出为excel文件ToolStripMenuItem.Enabled = OC_Check_Ygqx("导出会员", False, "")
        批量更改会员卡号ToolStripMenuItem.Enabled = OC_Check_Ygqx("更改会员", False, "")
        批理更改状态ToolStripMenuItem.Enabled = OC_Check_Ygqx("更改会员", False, "")
        批量更改类别ToolStripMenuItem.Enabled = OC_Check_Ygqx("更改会员", False, "")
        批量更改折扣ToolStripMenuItem.Enabled = OC_Check_Ygqx("更改会员", False, "")
        批量修改允许消费上限ToolStripMenuItem.Enabled = OC_Check_Ygqx("更改会员", False, "")
        批量使用积分ToolStripMenuItem.Enabled = OC_Check_Ygqx("管理会员积分", False, "")
        批量增加积分ToolStripMenuItem.Enabled = OC_Check_Ygqx("管理会员积分", False, "")
        批量撤消使用积分ToolStripMenuItem.Enabled = OC_Check_Ygqx("管理会员积分", False, "")
        批量使用积分积分全部置0ToolStripMenuItem.Enabled = OC_Check_Ygqx("管理会员积分", False, "")


        ' The list is cleared before filling so the two modes appear once, and the concise mode is
        ' the starting choice.
        Me.cmbdisp_mode.Items.Clear()
        Me.cmbdisp_mode.Items.Add("详细模式")
        Me.cmbdisp_mode.Items.Add("简洁模式")
        Me.cmbdisp_mode.Text = "简洁模式"


        Fill_hyxx_xx(Me.cmbxx)
        Fill_hyxx_nj(Me.cmbnj)
        Fill_hyxx_bj(Me.cmbbj)


    End Sub


    ''' <summary>
    ''' Each function key acts only when its button is both visible and enabled, so the keys follow
    ''' the layout chosen by Set_Window_Work_State; for example, F8 does nothing in the
    ''' single-select and multi-select layouts because BtnDel is hidden there.
    ''' </summary>
    Private Sub frmhyxx_find_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'F1
        If e.KeyCode = Keys.F1 Then
            If txthykh.Visible = True Then txthykh.Focus()
        End If

        'F2
        If e.KeyCode = Keys.F2 Then
            If BtnSelect_Hy_1.Visible = True And BtnSelect_Hy_1.Enabled = True Then BtnSelect_Hy_1_Click(sender, e)
        End If

        'F3
        If e.KeyCode = Keys.F3 Then
            If BtnSelect_Hy_2.Visible = True And BtnSelect_Hy_2.Enabled = True Then BtnSelect_HY_2_Click(sender, e)
        End If

        'F5
        If e.KeyCode = Keys.F5 Then
            If BtnFind.Visible = True And BtnFind.Enabled = True Then BtnFind_Click(sender, e)
        End If
        'F6
        If e.KeyCode = Keys.F6 Then
            If BtnLook.Visible = True And BtnLook.Enabled = True Then BtnLook_Click(sender, e)
        End If
        'F7
        If e.KeyCode = Keys.F7 Then
            If BtnAdd.Visible = True And BtnAdd.Enabled = True Then BtnAdd_Click(sender, e)
        End If
        'F8
        If e.KeyCode = Keys.F8 Then
            If BtnDel.Visible = True And BtnDel.Enabled = True Then BtnDel_Click(sender, e)
        End If


    End Sub
   
    Private Sub frmadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Fill_StoreName(Me.cmbstorename, True, False, False)

        Fill_hylb(Me.CmbLb)

        OC_Treeview_Load_hylb(Me.TVLB)


        ' Start and end of the month/day range both default to today's month and day, so an
        ' untouched range covers just the current day.
        Me.NUDsr_month_start.Value = Today.Month
        Me.NUDsr_month_end.Value = Today.Month
        Me.NUDsr_day_start.Value = Today.Day
        Me.NUDsr_day_end.Value = Today.Day


        Me.cmbstate_pass.Items.Clear()
        Me.cmbstate_pass.Items.Add("所有会员")
        Me.cmbstate_pass.Items.Add("有密码")
        Me.cmbstate_pass.Items.Add("无密码")

        Me.cmbstate_pass.Text = "所有会员"


        Me.cmbstate_stop.Items.Clear()
        Me.cmbstate_stop.Items.Add("所有会员")
        Me.cmbstate_stop.Items.Add("正常会员")
        Me.cmbstate_stop.Items.Add("停用会员")

        Me.cmbstate_stop.Text = "所有会员"

        Me.cmbstate_yh.Items.Clear()
        Me.cmbstate_yh.Items.Add("所有会员")
        Me.cmbstate_yh.Items.Add("享受优惠")
        Me.cmbstate_yh.Items.Add("不享受优惠")
        Me.cmbstate_yh.Text = "所有会员"

        Me.cmbstate_xg.Items.Clear()
        Me.cmbstate_xg.Items.Add("所有会员")
        Me.cmbstate_xg.Items.Add("有限购商品")
        Me.cmbstate_xg.Items.Add("无限购")
        Me.cmbstate_xg.Text = "所有会员"


        ' The four amount filters share the same four choices, so code that reads them can treat
        ' them alike, with "所有会员" meaning no condition.
        Me.cmbstate_knye.Items.Clear()
        Me.cmbstate_knye.Items.Add("所有会员")
        Me.cmbstate_knye.Items.Add("大于0")
        Me.cmbstate_knye.Items.Add("等于0")
        Me.cmbstate_knye.Items.Add("小于0")
        Me.cmbstate_knye.Text = "所有会员"


        Me.cmbstate_lsqkwf.Items.Clear()
        Me.cmbstate_lsqkwf.Items.Add("所有会员")
        Me.cmbstate_lsqkwf.Items.Add("大于0")
        Me.cmbstate_lsqkwf.Items.Add("等于0")
        Me.cmbstate_lsqkwf.Items.Add("小于0")
        Me.cmbstate_lsqkwf.Text = "所有会员"


        Me.cmbstate_sjye.Items.Clear()
        Me.cmbstate_sjye.Items.Add("所有会员")
        Me.cmbstate_sjye.Items.Add("大于0")
        Me.cmbstate_sjye.Items.Add("等于0")
        Me.cmbstate_sjye.Items.Add("小于0")
        Me.cmbstate_sjye.Text = "所有会员"

        Me.cmbstate_tzje.Items.Clear()
        Me.cmbstate_tzje.Items.Add("所有会员")
        Me.cmbstate_tzje.Items.Add("大于0")
        Me.cmbstate_tzje.Items.Add("等于0")
        Me.cmbstate_tzje.Items.Add("小于0")
        Me.cmbstate_tzje.Text = "所有会员"

        Me.cmbstate_sykyed.Items.Clear()
        Me.cmbstate_sykyed.Items.Add("所有会员")
        Me.cmbstate_sykyed.Items.Add("大于0")
        Me.cmbstate_sykyed.Items.Add("等于0")
        Me.cmbstate_sykyed.Items.Add("小于0")
        Me.cmbstate_sykyed.Text = "所有会员"

        '密码检查
        Me.cmbpass_check_mode.Items.Clear()
        ' Like the other filters, the password-check filter defaults to its first entry, the one
        ' with no restriction.
        Me.cmbpass_check_mode.Items.Add("所有会员")
        Me.cmbpass_check_mode.Items.Add("密码")
        Me.cmbpass_check_mode.Items.Add("短信")
        Me.cmbpass_check_mode.Text = "所有会员"

        '微信会员
        Me.cmbwxhy.Items.Clear()
        Me.cmbwxhy.Items.Add("所有")
        Me.cmbwxhy.Items.Add("是")
        Me.cmbwxhy.Items.Add("否")
        Me.cmbwxhy.Text = "所有"
        '支付宝会员
        Me.cmbstate_zfbfb.Items.Clear()
        Me.cmbstate_zfbfb.Items.Add("所有")
        Me.cmbstate_zfbfb.Items.Add("是")
        Me.cmbstate_zfbfb.Items.Add("否")
        Me.cmbstate_zfbfb.Text = "所有"
        '服务号_openid
        Me.cmbfwh_openid.Items.Clear()
        Me.cmbfwh_openid.Items.Add("所有")
        Me.cmbfwh_openid.Items.Add("是")
        Me.cmbfwh_openid.Items.Add("否")
        Me.cmbfwh_openid.Text = "所有"

    End Sub


    ''' <summary>
    ''' The "单选" and "多选" cases differ only in grid MultiSelect and in which select button (F2 or
    ''' F3) is shown. Case Else handles any other text, the empty string included: it shows the add,
    ''' delete and bulk-add buttons, hides both select buttons and leaves the grid selection
    ''' settings and btntool as they were. The function returns True on every path.
    ''' </summary>
    Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        '根据传入的状态设置窗体工作状态 
        ' 如："单选" ,表示设置为打开窗体为单选模式，"多选"，表示设置为多选模式，如果为空，则不设置

        Select Case _Work_State_str
            Case Is = "单选" '设置为查找单位方式调用
                Me.BtnDel.Visible = False
                Me.btnadd_mult.Visible = False
                Me.DGV.MultiSelect = False
                Me.DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Me.BtnSelect_Hy_1.Visible = True
                Me.BtnSelect_Hy_2.Visible = False
                Me.btntool.Visible = False

            Case Is = "多选"
                Me.BtnDel.Visible = False
                Me.btnadd_mult.Visible = False
                Me.DGV.MultiSelect = True
                Me.DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Me.BtnSelect_Hy_1.Visible = False
                Me.BtnSelect_Hy_2.Visible = True
                Me.btntool.Visible = False

            Case Else 'update
                Me.BtnAdd.Visible = True
                Me.BtnDel.Visible = True
                Me.btnadd_mult.Visible = True
                Me.BtnSelect_Hy_1.Visible = False
                Me.BtnSelect_Hy_2.Visible = False

                Me.BtnSelect_Hy_1.Visible = False
                Me.BtnSelect_Hy_2.Visible = False

        End Select

        Return True

    End Function


    ''' <summary>
    ''' Shows a query built by another form. With the hide flag set, the search controls, the tree
    ''' panel and its splitter are hidden, and the grid fills the whole window.
    ''' </summary>
    Sub Set_Window_Findsql(ByVal Outform_in_Sqlstr As String, ByVal Find_btn_Hide_Flag As Boolean)
        '用EXCEPT过程从其他窗体调入，主要用于将其他窗体的查找结果展示出来 

        If Find_btn_Hide_Flag = True Then
            Me.BtnFind.Visible = False
            Me.Pan_find.Visible = False
            Me.PanTv.Visible = False
            Me.Splitter1.Visible = False
            Me.DGV.Left = 0
            Me.DGV.Dock = DockStyle.Fill
            Me.btntool.Visible = False
        End If

        ' The mode is stored before the search so later code can read how the current results were
        ' produced.
        Cur_Find_Type = "outform_in_sqlstr"
        Find_hy(Cur_Find_Type, Outform_in_Sqlstr)

        Me.DGV.Focus()

    End Sub
  
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click

        ' The grid and a settings key built from the form and grid names are passed to the print
        ' form, and exporting there is allowed only with the export permission.
        Dim frm As New frmprndgv(Me.DGV, Me.Name & "." & DGV.Name, "会员信息", "")
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

        frm.btnoutxls.Enabled = OC_Check_Ygqx("导出会员", False, "")
        frm.ShowDialog()
        ' Dispose is needed because a form closed after ShowDialog is hidden, not disposed.
        frm.Dispose()

    End Sub
  
    Private Sub TVLB_DoubleClick(sender As Object, e As EventArgs) Handles TVLB.DoubleClick

        Cur_Find_Type = "tvlb"
        Find_hy(Cur_Find_Type, "")

    End Sub
 
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click

        Cur_Find_Type = "sql"
        Find_hy(Cur_Find_Type, "")
    End Sub
    
    ''' <summary>
    ''' Builds a "yyyy-MM-dd" string from the current year and the given month and day, then
    ''' converts it to Date through the ByRef argument. When the day does not exist, for example
    ''' month 2 with day 30, the conversion throws, new_date keeps its old value, an optional
    ''' message is shown and the function returns False. Whether February 29 is accepted depends on
    ''' the current year.
    ''' </summary>
    Private Function cov_date(ByVal m As Integer, ByVal d As Integer, ByRef new_date As Date, ByVal prompt_flag As Boolean) As Boolean
        '将日转换为日期，并测试是否是正确日期


        Try
            new_date = Now.ToString("yyyy") & "-" & m.ToString("00") & "-" & d.ToString("00")

        Catch ex As Exception
            If prompt_flag Then MessageBox.Show("日期不对,请检查日!")
            Return False
        End Try

        Return True

    End Function
End Class
