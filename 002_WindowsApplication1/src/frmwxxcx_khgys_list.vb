' Lists login accounts from mdl_wxxcx_khgys in a grid and edits a block of six title/value pairs
' kept in the same module. The Shown event and the find button call find_val, which rebuilds the
' columns and an empty DataTable through dgv_init, reads the records, and adds one row per record.
' Add and change open frmwxxcx_khgys_info modally and reload afterwards. Delete gathers the
' selected account values and deletes them one by one. Load fills the text boxes from sjxx, and
' the save button writes them back. Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg

Public Class frmwxxcx_khgys_list

    ''' <summary>
    ''' These four arrays run in parallel: index i in each describes the same grid column. They
    ''' start with 101 slots, and dgv_init trims the name, type and flag arrays to the columns
    ''' actually defined.
    ''' </summary>
    Private DGVCOL_name(100) As String
    Private DGVCOL_Type(100) As Type
    Private DGVCOL_DispFlag(100) As Boolean
    Private DGVCOL_Sort(100) As String
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    Private KH As New Class_Kh

    Private Dt As New DataTable

    ''' <summary>
    ''' The permission check runs before the form is shown; when it returns False, Close is called
    ''' and the rest of the constructor is skipped.
    ''' </summary>
    Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        '检查模块操作权限
        Dim tmpflag As Boolean
        tmpflag = OC_Check_Ygqx("系统设置", True, "")
        If tmpflag = False Then
            Me.Close()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns the field's array itself, so Class_Dgv gets the same array object and not a separate
    ''' list of names.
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
    ''' 表格显示控件的初始化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dgv_init()

        ' Each block fills one column and then advances the index, except the last block. ColIndex
        ' therefore ends at 9, and ReDim Preserve to index 9 keeps 10 entries.
        Dim ColIndex As Integer = 0

        DGVCOL_name(ColIndex) = "序号"
        DGVCOL_Type(ColIndex) = GetType(Integer)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""
        ColIndex = ColIndex + 1

        DGVCOL_name(ColIndex) = "登录帐号"
        DGVCOL_Type(ColIndex) = GetType(String)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""
        ColIndex = ColIndex + 1

        DGVCOL_name(ColIndex) = "显示呢称"
        DGVCOL_Type(ColIndex) = GetType(String)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""
        ColIndex = ColIndex + 1

        DGVCOL_name(ColIndex) = "身份类型"
        DGVCOL_Type(ColIndex) = GetType(String)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""
        ColIndex = ColIndex + 1

        DGVCOL_name(ColIndex) = "单位编号"
        DGVCOL_Type(ColIndex) = GetType(String)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""
        ColIndex = ColIndex + 1

        DGVCOL_name(ColIndex) = "单位名称"
        DGVCOL_Type(ColIndex) = GetType(String)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""
        ColIndex = ColIndex + 1

        DGVCOL_name(ColIndex) = "停用"
        DGVCOL_Type(ColIndex) = GetType(Boolean)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""
        ColIndex = ColIndex + 1

        DGVCOL_name(ColIndex) = "有效期"
        DGVCOL_Type(ColIndex) = GetType(String)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""
        ColIndex = ColIndex + 1

        DGVCOL_name(ColIndex) = "有效期起始"
        DGVCOL_Type(ColIndex) = GetType(String)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""
        ColIndex = ColIndex + 1

        DGVCOL_name(ColIndex) = "有效期终止"
        DGVCOL_Type(ColIndex) = GetType(String)
        DGVCOL_DispFlag(ColIndex) = True
        DGVCOL_Sort(ColIndex) = ""

        ReDim Preserve DGVCOL_name(ColIndex)
        ReDim Preserve DGVCOL_Type(ColIndex)
        ReDim Preserve DGVCOL_DispFlag(ColIndex)
        '*********************************************************************************

        Dt = New DataTable
        ' Columns are added in array order, and their names are the keys find_val uses when
        ' filling r1(...). Renaming a column here without changing find_val makes those
        ' assignments fail.
        For i As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next

        '参数初始化赋值
        Class_Dgv.T_Add_NO = True
        ' Class_Dgv is handed the grid and the newly created Dt, so each dgv_init call points it
        ' at a fresh table.
        Class_Dgv.T_Dgv = Me.dgv
        Class_Dgv.T_Dt = Me.Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing   '数据源方案为使用本地数据表
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""
        ' This form-and-grid name key is also passed to frmprndgv in BtnPrn_Click.
        Class_Dgv.T_table_Name = Me.Name & "." & Me.dgv.Name
        Class_Dgv.T_DGVCOL_name = Me.Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Me.Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        dgv.ReadOnly = True
    End Sub

    Private Sub find_val()
        Try

            ' Rebuilding the columns on every search replaces Dt with a new empty table, so
            ' earlier rows do not carry over.
            dgv_init()
            Dim incount As Integer
            incount = mdl_wxxcx_khgys.KhGys_Info_read("")
            ' With zero records the method returns before DataSource is set, leaving only the
            ' empty table that was given to Class_Dgv.
            If incount = 0 Then Exit Sub

            Dt.Rows.Clear()
            Dim i As Integer
            Dim r1 As DataRow
            For i = 0 To incount - 1
                With mdl_wxxcx_khgys.Wxxcx_khgys_info_arr(i)
                    r1 = Dt.NewRow
                    ' Numbering is 1-based: the record at array index 0 shows as 1.
                    r1("序号") = i + 1
                    r1("登录帐号") = .zh
                    r1("显示呢称") = .nc
                    r1("身份类型") = .zhtype
                    r1("单位编号") = .dwbh
                    r1("单位名称") = .dwmc

                    r1("停用") = .Stop_Flag

                    ' IIf evaluates both branches, so the yxq_start and yxq_end ToString calls on
                    ' the next lines run even when Yxq_Flag is False; their result is then
                    ' discarded in favour of "".
                    r1("有效期") = IIf(.Yxq_Flag = True, "有登录期限", "永久无期限")
                    r1("有效期起始") = IIf(.Yxq_Flag = True, .yxq_start.ToString(Mdl_全局变量.OC_format_DateTime), "")
                    r1("有效期终止") = IIf(.Yxq_Flag = True, .yxq_end.ToString(Mdl_全局变量.OC_format_DateTime), "")

                    Dt.Rows.Add(r1)
                End With
            Next

            Me.dgv.DataSource = Dt
        Catch ex As Exception
            ' Any failure while reading or filling shows the message, and rows added before the
            ' failure stay in Dt.
            MessageBox.Show("显示失败!" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' 窗口载入
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmwxxcx_kh_enter_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '装入商家信息内容内容
        Call load_sjxx()
    End Sub

    ''' <summary>
    ''' Reads six entries, index 0 through 5, from the module array after sjxx_read. Entry 0 has
    ''' only a value box and no title box.
    ''' </summary>
    Private Sub load_sjxx()
        Call mdl_wxxcx_khgys.sjxx_read()

        txtval0.Text = mdl_wxxcx_khgys.sjxx(0).val

        txttile1.Text = mdl_wxxcx_khgys.sjxx(1).title
        txtval1.Text = mdl_wxxcx_khgys.sjxx(1).val

        txttile2.Text = mdl_wxxcx_khgys.sjxx(2).title
        txtval2.Text = mdl_wxxcx_khgys.sjxx(2).val

        txttile3.Text = mdl_wxxcx_khgys.sjxx(3).title
        txtval3.Text = mdl_wxxcx_khgys.sjxx(3).val

        txttile4.Text = mdl_wxxcx_khgys.sjxx(4).title
        txtval4.Text = mdl_wxxcx_khgys.sjxx(4).val

        txttile5.Text = mdl_wxxcx_khgys.sjxx(5).title
        txtval5.Text = mdl_wxxcx_khgys.sjxx(5).val
    End Sub
    
    ''' <summary>
    ''' 保存【商家信息】
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnsave_sjxx_Click(sender As Object, e As EventArgs) Handles btnsave_sjxx.Click

        ' Writes the boxes back into the shared module array before sjxx_save persists it. The
        ' confirmation message appears only when sjxx_save returns True.
        mdl_wxxcx_khgys.sjxx(0).val = txtval0.Text

        mdl_wxxcx_khgys.sjxx(1).title = txttile1.Text
        mdl_wxxcx_khgys.sjxx(1).val = txtval1.Text

        mdl_wxxcx_khgys.sjxx(2).title = txttile2.Text
        mdl_wxxcx_khgys.sjxx(2).val = txtval2.Text

        mdl_wxxcx_khgys.sjxx(3).title = txttile3.Text
        mdl_wxxcx_khgys.sjxx(3).val = txtval3.Text

        mdl_wxxcx_khgys.sjxx(4).title = txttile4.Text
        mdl_wxxcx_khgys.sjxx(4).val = txtval4.Text

        mdl_wxxcx_khgys.sjxx(5).title = txttile5.Text
        mdl_wxxcx_khgys.sjxx(5).val = txtval5.Text

        If mdl_wxxcx_khgys.sjxx_save() Then
            MessageBox.Show("信息已保存!")
        End If
    End Sub

    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        ' An empty code opens the info form for a new account. The list reloads after the dialog
        ' closes, whatever the user did in it.
        Dim frm As New frmwxxcx_khgys_info("")
        frm.ShowDialog()
        frm.Dispose()
        Call find_val()
    End Sub

    Private Sub frmwxxcx_khgys_list_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call find_val()
    End Sub

    Private Sub btnchg_Click(sender As Object, e As EventArgs) Handles btnchg.Click
        Dim fry As frmwxxcx_khgys_info
        Dim frcode As String = ""

        ' CurrentRow is Nothing when the grid has no rows or no current cell.
        If IsNothing(dgv.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        Else
            frcode = dgv.CurrentRow.Cells("登录帐号").Value.ToString()
        End If

        ' The selected account value is passed so that the info form opens that record.
        fry = New frmwxxcx_khgys_info(frcode)
        fry.ShowDialog()
        fry.Dispose()
        Call find_val()
    End Sub

    Private Sub btndel_Click(sender As Object, e As EventArgs) Handles btndel.Click
        Dim wlan() As String
        Dim mysel As Boolean
        Dim ii As Integer

        ' mysel is True when the user answers No. The same variable is reused below for the
        ' selection result.
        mysel = MsgBox("您确认要删除这些选中的登录帐号吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No
        If mysel = True Then Exit Sub

        '获取要删除的记录
        wlan = {}
        ' wlan receives the 登录帐号 values of the chosen rows. A True return leads to deletion, and a
        ' False return leads to the "nothing selected" message.
        mysel = Mdl_公共子程序.Select_Dgv_Rows(Me.dgv, "登录帐号", wlan, False, False, True, False)
        If mysel = True Then

            If IsNothing(wlan) = True Then Exit Sub

            '删除选中的记录
            For ii = 0 To wlan.GetUpperBound(0)
                ' The loop stops at the first delete that returns False, so later accounts are not
                ' attempted. The completion message still appears.
                If mdl_wxxcx_khgys.KhGys_Info_del(wlan(ii)) = False Then Exit For
            Next
            '重新编号
            Call Class_Dgv.OC_Dgv_XH_rewrite()

            '完成
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
            ' Reloading rebuilds the table and its 序号 values from the records that remain.
            Call find_val()
        Else
            MsgBox("您还没有选中单据，请点击表格进行选择")
        End If
    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles btnprn.Click

        ' A print dialog whose construction left it disposed is skipped.
        Dim frmDgvPrn As New frmprndgv(dgv, Me.Name & "." & dgv.Name, "商家小程序登录帐号", "")
        If frmDgvPrn Is Nothing OrElse frmDgvPrn.IsDisposed Then Exit Sub
        frmDgvPrn.ShowDialog()
        frmDgvPrn.Dispose()

    End Sub

    Private Sub dgv_DoubleClick(sender As Object, e As EventArgs) Handles dgv.DoubleClick
        ' Double-clicking the grid reuses the change handler, including its no-row check.
        Call btnchg_Click(Me.dgv, e)
    End Sub

    Private Sub btnfind_Click(sender As Object, e As EventArgs) Handles btnfind.Click
        Call find_val()
    End Sub

    Private Sub btnhy_Click(sender As Object, e As EventArgs) Handles btnhy.Click
        Dim frm As New frmwxxcx_hy_enter
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnygxx_Click(sender As Object, e As EventArgs) Handles btnygxx.Click
        Dim frm As New FrmYgxx_Find
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub TabPage_close_Click(sender As Object, e As EventArgs) Handles TabPage_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tabs that hold controls are left alone. Only an empty tab whose name matches TabPage_close
    ''' closes the form, and that name comparison is case-insensitive because of Option Compare
    ''' Text.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim ctlname As String
        If Me.TabControl1.SelectedTab.Controls.Count > 0 Then
            Return
        End If

        ctlname = Me.TabControl1.SelectedTab.Name
        If ctlname = Me.TabPage_close.Name Then
            Me.Close()
            Return
        End If
    End Sub

    ''' <summary>
    ''' All four help buttons share this handler and open the same help topic.
    ''' </summary>
    Private Sub btnhelp1_Click(sender As Object, e As EventArgs) Handles btnhelp1.Click, btnhelp3.Click, btnhelp5.Click, btnhelp6.Click
        Call Mdl_公共子程序.Show_Help("商家小程序")
    End Sub
End Class
