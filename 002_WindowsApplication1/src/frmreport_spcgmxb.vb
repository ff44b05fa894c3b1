Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyDataBase.Mdl_数据库相关
Imports WindowsApplication1.Mdl_Class
Imports WindowsApplication1.OEM_NORLEREL.Mdl_OEM_NORLEREL
Public Class frmreport_spcgmxb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV             '定义DGV显示客户类
    Dim Dt As New DataTable
    Public Sub New()
        ' 设计器需要该调用。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        If OC_Check_Ygqx("报表_商品采购汇总表\明细表", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
        Call Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)               '填充商品过滤界面
    End Sub
    ''' <summary>
    ''' Presets a one-year, purchases-only query on one barcode and runs it at once. The flag is set
    ''' first so the product panel is shown; the barcode condition only counts while that panel is
    ''' shown.
    ''' </summary>
    Public Sub doc_history_pf_more(ByVal txm As String)
        Find_SP_Window_FLag_SetAndRet = True
        UC_find_windows_sp1.Txttxm.Text = txm
        Me.DTPrq1.Value = Now.AddYears(-1)         '起始日期
        Me.DTPrq2.Value = Now            '终止日期
        Me.chkyw_cjtz.Checked = False
        Call BtnFind_Click_1(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Load sizes Pan_find for the open product panel; setting the flag again here folds it back
    ''' when the flag is False.
    ''' </summary>
    Private Sub me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag             '高级条件标识切换
    End Sub
    Private Sub btnfind_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_sp.Click
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag             '高级条件标识切换
    End Sub
    Private Find_SP_Window_FLag As Boolean = False
    ''' <summary>
    ''' Always assign through this property, not the field, so the button text and panel heights
    ''' follow the flag.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal value As Boolean)             '查找商品条件 过滤界面
            Find_SP_Window_FLag = value
            Call Find_SP_Windows_Disp()
        End Set
    End Property
    ''' <summary>
    ''' Both panels are resized to fit the product filter control, even while Pansp is hidden.
    ''' </summary>
    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        Me.Pansp.Height = Me.UC_find_windows_sp1.Top + Me.UC_find_windows_sp1.Height
        Me.Pan_find.Height = Me.Pansp.Height + Me.Pansp.Top
    End Sub
    Private Sub Find_SP_Windows_Disp()             '查找商品窗口显示
        If Find_SP_Window_FLag = False Then             '查找商品条件
            btnfind_sp.Text = "增加商品筛选条件▼"
            Pansp.Visible = False
            Me.Pan_find.Height = Me.pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            Pansp.Visible = True
            Me.Pansp.Height = Me.UC_find_windows_sp1.Top + Me.UC_find_windows_sp1.Height
            Me.Pan_find.Height = Me.Pansp.Top + Me.Pansp.Height
        End If
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DTPrq1.Value = Get_ReportFind_Start_Date()
        Me.DTPrq2.Value = Get_ReportFind_End_Date()
        Call Uc_Gys1.Fill_Val(False, DTPrq1)       '供应商选择控件
        Call Fill_Ck(Me.cmbck, "", True, True, True)
        Call Fill_Yggh(cmbgh)
        Call Fill_Yggh(cmbywy)                                  '填充业务员
        Call Fill_StoreName(cmbStoreName, True, True, True)       '填充门店名称
        Call UC_find_windows_sp1_Resize(Me, Nothing)

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frmprndgv1 As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "商品采购明细表", "起始时间:" & Me.DTPrq1.Text & vbCrLf & "终止时间:" & Me.DTPrq2.Text)
        If frmprndgv1 Is Nothing OrElse frmprndgv1.IsDisposed Then Exit Sub
        frmprndgv1.ShowDialog()
        frmprndgv1.Dispose()

    End Sub

    ''' <summary>
    ''' Find_sp also runs directly from doc_history_pf_more, without a click.
    ''' </summary>
    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub
    Sub Find_sp()
        If QEM_NORLEREL_msf_no_dispdata("kh") = False Then Exit Sub
        Me.DGV.DataSource = Nothing
        Dim Sumcol_Text As String = "品名"
        Dim hjcols() As String = New String() {"数量", "采购实洋"}               '合计列
        Dim csqlstr As String = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Exit Sub inside Try still runs Finally, so the cursor is restored here too.
            If Me.chkyw_cjtz.Checked = False And Me.chkyw_jh.Checked = False Then
                MessageBox.Show("至少需要选择一种业务!")
                Exit Sub
            End If

            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Dim sqlstr As String = "select mx.业务,mx.日期,mx.单位名称 as 供应商名称,mx.单据编号,mx.bkid,[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[单位],mx.单价,mx.折扣,mx.折后单价,mx.数量,mx.金额 as 采购实洋,mx.仓库,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商"
            sqlstr = sqlstr & " from  库存动态表 as mx  left join bookinfo  on mx.bkid=bookinfo.bkid"
            sqlstr = sqlstr + " where [日期] between ? and ?"
            Dim Para As New List(Of Object) From {Me.DTPrq1.Value, Me.DTPrq2.Value}
            If Uc_Gys1.GetBh() <> "" Then sqlstr = sqlstr & " and mx.单位编号 = ?" : Para.Add(Uc_Gys1.GetBh())
            ' 进货 counts purchase documents, 差价调整 the purchase price adjustments.
            If chkyw_jh.Checked = True And Me.chkyw_cjtz.Checked = True Then
                sqlstr = sqlstr + " and 业务 in (?,?)" : Para.Add(YwDj_Type.Jh_zsd) : Para.Add(YwDj_Type.jh_cjtzd)
            Else
                If Me.chkyw_jh.Checked Then sqlstr = sqlstr + " and 业务 = ?" : Para.Add(YwDj_Type.Jh_zsd)
                If Me.chkyw_cjtz.Checked = True Then sqlstr = sqlstr + " and 业务 = ?" : Para.Add(YwDj_Type.jh_cjtzd)
            End If

            ' Product conditions apply only while the product panel is shown. Hidden conditions
            ' are ignored even if filled in.
            If Find_SP_Window_FLag = True Then
                csqlstr = UC_find_windows_sp1.Get_SQLstr(Me.cmbStoreName.Text, Me.cmbck.Text)
            End If
            If csqlstr <> "" Then
                sqlstr = sqlstr & " and " & csqlstr
            End If

            If cmbck.Text <> "所有仓库" Then sqlstr = sqlstr + " and mx.仓库 = ?" : Para.Add(cmbck.Text)
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then sqlstr = sqlstr + " and  mx.门店名称 = ?" : Para.Add(Me.cmbStoreName.Text)
            If cmbgh.Text <> "" Then sqlstr = sqlstr + " and mx.工号 = ?" : Para.Add(cmbgh.Text)
            If cmbywy.Text <> "" Then sqlstr = sqlstr + " and mx.业务员 = ?" : Para.Add(cmbywy.Text)

            Dt = Get_CNmain_Dt(sqlstr & " order by bookinfo.品名,mx.日期 ", Para.ToArray())
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            For I As Integer = 0 To Dt.Rows.Count - 1
                Dt.Rows(I).Item("序号") = I + 1
            Next
            ''''''''''合计行 及客户销售信息编辑
            CLass_Dgv.T_Dt = Dt              '设置DGV数据类
            CLass_Dgv.T_Dgv = Me.DGV              '设置DGV数据类
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = hjcols
            CLass_Dgv.T_Add_NO = True                '添加序号
            CLass_Dgv.T_RowHeadersVisible = False          '行标题
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name          '表格名称
            If chksubtotal.Checked Then
                CLass_Dgv.OC_DT_Add_xjRow(False, Nothing, Nothing, "", "")                 '添加小计行
            End If
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")             '添加合计行、
            CLass_Dgv.OC_Dt_To_Dgv()             '表格数据赋值

            ' Cost, margin and rate columns are set by staff rights after every load.
            Call Check_Qx()       '权限
        Catch ex As Exception
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        Dim dgv_colstr() As String = New String() {}
        Dim readonly_colstr() As String = New String() {}
        Call Set_DGV_YgQx(Me.DGV, dgv_colstr, readonly_colstr)
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim fmenu As frmDgvMenu
        fmenu = New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        fmenu.Left = MousePosition.X
        fmenu.Top = MousePosition.Y
        fmenu.ShowDialog()
        fmenu.Dispose()
        ' Rights are applied again after the grid settings dialog, which can change the columns.
        Call Check_Qx()       '权限
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub Look_dj()
        Dim dhbh As String = ""        '单号
        Dim ywlx As String = ""
        If IsNothing(Me.DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' The last row is the total row and has no document to open.
        If Me.DGV.CurrentRow.Index = Me.DGV.Rows.Count - 1 Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        dhbh = Me.DGV.CurrentRow.Cells("单据编号").Value.ToString
        ywlx = Me.DGV.CurrentRow.Cells("业务").Value.ToString
        Call Look_YWDJ(ywlx, dhbh, False, False)
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlook.Click
        Call Look_dj()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Call Look_dj()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' CLass_Dgv is kept as a field so header clicks act on the data of the last query.
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub btnlooksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksp.Click
        Call look_Doc()
    End Sub
    Private Sub look_Doc()          '查看当前行商品
        If Me.DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Class_SP As New Class_SP
        With Class_SP
            Call .OPEN_window_SP_Look(OC_DbFiledVal_Ret_LongVal(Me.DGV.Rows(Me.DGV.CurrentRow.Index).Cells("bkid").Value))
        End With

    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button() = MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
