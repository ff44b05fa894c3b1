' Lists retail promotion activities of one type at a time in a read-only grid and routes add,
' edit, delete, reorder and stop/enable actions to the activity module. The current type is kept
' in the label lbcurhdtype, whose text is one of the LSHD constants. Radio buttons, the F1–F6 keys
' and the form load set that label, and Load_HD dispatches on it to one of seven grid loaders.
' Each loader reads all activities of its type, builds a DataTable with type-specific columns and
' binds it through a fresh Class_SQLRD_DT_DGV. Actions read the type and 活动名称 from the current row
' and reload the grid only when the module call or edit dialog reports success. Option Compare
' Text makes string comparisons here, including each Select Case on the type text, ignore case.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyHD.Mdl_零售活动

Public Class frmqt_hd

    ''' <summary>
    ''' Grid-binding helper shared by all loaders; each loader replaces it with a new instance
    ''' before configuring it, so no property set for one activity type carries over to the next.
    ''' </summary>
    Private CLass_Dgv = New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Price/goods helper, used only by the GSPZSP loader to turn a bkid into barcode, name and
    ''' unit for display.
    ''' </summary>
    Private SP As New Class_SP                  '类：售价操作类
    Private Windows_Select_State As Boolean
    Private Cur_Jy_Je As Decimal
    ''' <summary>
    ''' Sets the radio button captions to the LSHD constants, because Select_HD uses a button's Text
    ''' directly as the type key that Load_HD and the add/edit dialogs match against.
    ''' </summary>
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' Without the 零售活动定义 permission the add, change and delete buttons are disabled;
        ' btnchg_Click also checks its own Enabled state, so double-clicking the grid cannot open
        ' the editor either.
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("零售活动定义", True, "") Then
            Me.btnadd.Enabled = False
            Me.btnchg.Enabled = False
            Me.btndel.Enabled = False
        End If
        Me.opthd_dpzk.Text = LSHD.DPZK
        Me.opthd_gspzsp.Text = LSHD.GSPZSP
        Me.opthd_mjje.Text = LSHD.MJJE
        Me.opthd_mjzk.Text = LSHD.MJZK
        Me.opthd_kbxs.Text = LSHD.KBXS
        Me.opthd_gdzhxs.Text = LSHD.GDZHXS
    End Sub
    ''' <summary>
    ''' Starts on single-item discount: the matching radio button is checked and the label is set to
    ''' the same constant before the first load.
    ''' </summary>
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        opthd_dpzk.Checked = True
        lbcurhdtype.Text = LSHD.DPZK
        Load_HD(lbcurhdtype.Text)

    End Sub

    ''' <summary>
    ''' F1–F6 pick a type radio button (F1 DPZK, F2 GSPZSP, F3 KBXS, F4 RXSPZH, F5 GDZHXS, F6 MJJE);
    ''' MJZK has no key here, and other keys leave RadOpt Nothing so nothing happens.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim RadOpt As RadioButton = Nothing
        Select Case e.KeyCode
            Case Keys.F1
                RadOpt = opthd_dpzk
            Case Keys.F2
                RadOpt = opthd_gspzsp
            Case Keys.F3
                RadOpt = opthd_kbxs
            Case Keys.F4
                RadOpt = opthd_rxspzh
            Case Keys.F5
                RadOpt = opthd_gdzhxs
            Case Keys.F6
                RadOpt = opthd_mjje
        End Select
        ' Select_HD reloads the grid from the button's text; the Checked assignment then moves the
        ' visible radio selection to match the key pressed.
        If Not IsNothing(RadOpt) Then
            Select_HD(RadOpt)
            RadOpt.Checked = True
        End If
    End Sub

#Region "按钮：打印 表格设置"

    ''' <summary>
    ''' Opens the print dialog for the grid as currently shown, passing the current type text along
    ''' with the fixed title.
    ''' </summary>
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frmprndgv As New frmprndgv(DGV, DGV.Name, "零售活动", lbcurhdtype.Text)
        If frmprndgv Is Nothing OrElse
        frmprndgv.IsDisposed Then Exit Sub
        frmprndgv.ShowDialog()
        frmprndgv.Dispose()
    End Sub

    '满就减金额
    Private Sub Load_dgv_HD_MJJE()
        ' Clearing DataSource before rebuilding unbinds the previous type's table, so the new
        ' table's columns replace the old ones instead of mixing with them.
        CLass_Dgv = New Class_SQLRD_DT_DGV
        DGV.DataSource = Nothing
        Try
            Dim Hd() As _HD_MJJE
            Dim i As Integer
            Dim dr As DataRow

            '读取所有的满就减金额活动
            Hd = HD_MJJE_Read_ALL("", "", False, True)

            Dim dt As New DataTable

            dt.Columns.Add("顺序", GetType(Integer))
            dt.Columns.Add("活动类型", GetType(String))
            dt.Columns.Add("活动名称", GetType(String))
            dt.Columns.Add("活动时间", GetType(String))
            dt.Columns.Add("活动范围", GetType(String))
            dt.Columns.Add("单笔满足金额", GetType(Decimal))
            dt.Columns.Add("减免金额", GetType(Decimal))
            dt.Columns.Add("倍数", GetType(Boolean))
            dt.Columns.Add("仅限会员参加", GetType(Boolean))
            dt.Columns.Add("活动详情", GetType(String))
            dt.Columns.Add("停止", GetType(Boolean))

            ' A Nothing result means no activities of this type; the empty table is still bound so
            ' the grid shows the column headers.
            If IsNothing(Hd) = False Then
                For i = 0 To Hd.GetUpperBound(0)
                    dr = dt.NewRow
                    ' 顺序 is the 1-based position in the array as read, so the element at index 2
                    ' shows as 3; the sort buttons reload the grid, so this number follows any
                    ' reordering.
                    dr("顺序") = i + 1
                    dr("活动类型") = LSHD.MJJE
                    dr("活动名称") = Hd(i).mc
                    dr("活动时间") = Hd(i).hdtime.readme
                    dr("活动范围") = Hd(i).HdStoreName
                    dr("单笔满足金额") = Hd(i).SaleJe
                    dr("减免金额") = Hd(i).DecJe
                    dr("倍数") = Hd(i).Bs_Flag
                    dr("仅限会员参加") = Hd(i).OnlyHY_Flag
                    dr("活动详情") = Hd(i).bz
                    dr("停止") = Hd(i).Stop_Flag
                    dt.Rows.Add(dr)
                Next
            End If

            ' The table key from Get_Tab_Dgv_Name contains the current type, and BtnDgvSet_Click
            ' passes the same key to frmDgvMenu, so grid settings are kept apart per activity
            ' type.
            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = dt
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()        '表名称
            CLass_Dgv.OC_Dt_To_Dgv()
            ' Set after binding so the grid stays read-only; all changes go through the edit
            ' dialogs and module calls.
            DGV.ReadOnly = True

        Catch ex As Exception
            MsgBox("读取【满就减金额】活动信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    '满就再打折
    Private Sub Load_dgv_HD_MJZK()
        ' Same rebuild pattern as the MJJE loader, with a requirement text column and a discount
        ' column instead of the reduction and multiple flags.
        CLass_Dgv = New Class_SQLRD_DT_DGV
        DGV.DataSource = Nothing
        Try
            Dim Hd() As _HD_MJZK
            Dim i As Integer
            Dim dr As DataRow

            '读取所有的满就折扣活动
            Hd = HD_MJZK_Read_ALL("", "", False, True)

            Dim dt As New DataTable

            dt.Columns.Add("顺序", GetType(Integer))
            dt.Columns.Add("活动类型", GetType(String))
            dt.Columns.Add("活动名称", GetType(String))
            dt.Columns.Add("活动时间", GetType(String))
            dt.Columns.Add("活动范围", GetType(String))
            dt.Columns.Add("活动要求", GetType(String))
            dt.Columns.Add("单笔满足金额", GetType(Decimal))
            dt.Columns.Add("折扣", GetType(Decimal))
            dt.Columns.Add("活动详情", GetType(String))
            dt.Columns.Add("停止", GetType(Boolean))

            If IsNothing(Hd) = False Then
                For i = 0 To Hd.GetUpperBound(0)
                    dr = dt.NewRow
                    dr("顺序") = i + 1
                    dr("活动类型") = LSHD.MJZK
                    dr("活动名称") = Hd(i).mc
                    dr("活动时间") = Hd(i).hdtime.readme
                    dr("活动范围") = Hd(i).HdStoreName
                    ' Get_HdYq_Text turns the stored requirement value HDYQ into display text; the
                    ' same conversion is used by every loader with a 活动要求 column.
                    dr("活动要求") = Get_HdYq_Text(Hd(i).HDYQ)
                    dr("单笔满足金额") = Hd(i).SaleJe
                    dr("折扣") = Hd(i).HDZK
                    dr("活动详情") = Hd(i).bz
                    dr("停止") = Hd(i).Stop_Flag
                    dt.Rows.Add(dr)
                Next
            End If

            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = dt
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()        '表名称
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.ReadOnly = True

        Catch ex As Exception
            MsgBox("读取【满就再打折】活动信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    'Gspzsp
    Private Sub Load_dgv_HD_GSPZSP()
        ' Each row shows two goods, the one to buy and the one given, and both are resolved from
        ' bkid to barcode, name and unit through SP.
        CLass_Dgv = New Class_SQLRD_DT_DGV
        DGV.DataSource = Nothing
        Try
            Dim Hd() As _HD_GSPZSP
            Dim i As Integer
            Dim dr As DataRow

            Hd = HD_GSPZSP_Read_ALL("", "", "", False, True)

            Dim dt As New DataTable

            dt.Columns.Add("顺序", GetType(Integer))
            dt.Columns.Add("活动类型", GetType(String))
            dt.Columns.Add("活动名称", GetType(String))
            dt.Columns.Add("活动时间", GetType(String))
            dt.Columns.Add("活动范围", GetType(String))
            dt.Columns.Add("活动要求", GetType(String))

            dt.Columns.Add("购买bkid", GetType(Long))
            dt.Columns.Add("购买条形码", GetType(String))
            dt.Columns.Add("购买品名", GetType(String))
            dt.Columns.Add("购买单位", GetType(String))
            dt.Columns.Add("购买数量", GetType(Decimal))

            dt.Columns.Add("换购bkid", GetType(Long))
            dt.Columns.Add("换购条形码", GetType(String))
            dt.Columns.Add("换购品名", GetType(String))
            dt.Columns.Add("换购单位", GetType(String))
            dt.Columns.Add("换购数量", GetType(Decimal))

            dt.Columns.Add("活动详情", GetType(String))
            dt.Columns.Add("仅限会员参加", GetType(String))
            dt.Columns.Add("停止", GetType(Boolean))

            If IsNothing(Hd) = False Then
                For i = 0 To Hd.GetUpperBound(0)
                    ' Initialising these inside the loop matters: a VB local declared in a loop
                    ' body without an initializer keeps its value from the previous pass, so a
                    ' lookup that sets nothing could show the last row's goods.
                    Dim SaleBarcode As String = Nothing
                    Dim SaleName As String = Nothing
                    Dim Saleunit As String = Nothing
                    Dim SalePrice As Decimal = Nothing
                    Dim HdPrice As Decimal = Nothing
                    dr = dt.NewRow
                    dr("顺序") = i + 1
                    dr("活动类型") = LSHD.GSPZSP
                    dr("活动名称") = Hd(i).mc
                    dr("活动时间") = Hd(i).hdtime.readme
                    dr("活动范围") = Hd(i).HdStoreName
                    dr("活动要求") = Get_HdYq_Text(Hd(i).HDYQ)

                    ' Fills the barcode, name and unit for the purchased item; the price outputs
                    ' are read but not shown.
                    SP.Get_Sp_txm_mc_dw_dj(Hd(i).SaleBkid, SaleBarcode, SaleName, Saleunit, SalePrice, HdPrice)
                    dr("购买bkid") = Hd(i).SaleBkid
                    dr("购买条形码") = SaleBarcode
                    dr("购买品名") = SaleName
                    dr("购买单位") = Saleunit
                    dr("购买数量") = Hd(i).SaleSPsl

                    ' The same variables are reused for the gift item, so the purchased item's
                    ' values must be copied into the row before this call overwrites them.
                    SP.Get_Sp_txm_mc_dw_dj(Hd(i).HDbkid, SaleBarcode, SaleName, Saleunit, SalePrice, HdPrice)
                    dr("换购bkid") = Hd(i).HDbkid
                    dr("换购条形码") = SaleBarcode
                    dr("换购品名") = SaleName
                    dr("换购单位") = Saleunit
                    dr("换购数量") = Hd(i).HDspsl
                    dr("活动详情") = Hd(i).bz
                    ' Three-way member rule: 仅限会员参加 and 会员不可参加 show their own text, and any other
                    ' value shows 不限, which is why this column is String here but Boolean in the
                    ' MJJE loader.
                    Select Case Hd(i).OnlyHY_Flagaa
                        Case EM_OnlyHY_Flag.仅限会员参加
                            dr("仅限会员参加") = "仅限会员参加"
                        Case EM_OnlyHY_Flag.会员不可参加
                            dr("仅限会员参加") = "会员不可参加"
                        Case Else
                            dr("仅限会员参加") = "不限"
                    End Select
                    dr("停止") = Hd(i).Stop_Flag
                    dt.Rows.Add(dr)
                Next
            End If

            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = dt
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()        '表名称
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.ReadOnly = True

        Catch ex As Exception
            MsgBox("读取【购指定商品赠送商品】活动信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' KBXS, DPZK, RXSPZH and GDZHXS use the input form that takes the type in its constructor;
    ''' every other type uses the general input form. An empty name tells the dialog to start a new
    ''' activity.
    ''' </summary>
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        Select Case lbcurhdtype.Text
            Case LSHD.KBXS, LSHD.DPZK, LSHD.RXSPZH, LSHD.GDZHXS
                Dim frm As New frmqt_hd_input_kbxs(lbcurhdtype.Text)
                frm.Load_HD(lbcurhdtype.Text, "")
                ' The grid reloads only when the dialog returns OK; the dialog is disposed in
                ' either case because ShowDialog does not dispose the form it shows.
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Load_HD(lbcurhdtype.Text)
                End If
                frm.Dispose()
            Case Else
                Dim frm As New frmqt_hd_input
                frm.Load_HD(lbcurhdtype.Text, "")
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Load_HD(lbcurhdtype.Text)
                End If
                frm.Dispose()
        End Select

    End Sub
    ''' <summary>
    ''' Also handles grid double-click, which is why the Enabled check comes first: the handler runs
    ''' even when the button itself is disabled.
    ''' </summary>
    Private Sub btnchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg.Click, DGV.DoubleClick
        If Not btnchg.Enabled Then Exit Sub
        If IsNothing(DGV.CurrentRow) Then
            MessageBox.Show("请先选择表格中的活动！")
        Else
            Select Case lbcurhdtype.Text
                Case LSHD.KBXS, LSHD.DPZK, LSHD.RXSPZH, LSHD.GDZHXS
                    Dim frm As New frmqt_hd_input_kbxs(lbcurhdtype.Text)
                    ' The activity is identified by the 活动名称 cell; for GDZHXS that cell holds the
                    ' activity number BH.
                    frm.Load_HD(lbcurhdtype.Text, DGV.CurrentRow.Cells("活动名称").Value.ToString)
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Load_HD(lbcurhdtype.Text)
                    End If
                    frm.Dispose()
                Case Else
                    Dim frm As New frmqt_hd_input
                    frm.Load_HD(lbcurhdtype.Text, DGV.CurrentRow.Cells("活动名称").Value.ToString)
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Load_HD(lbcurhdtype.Text)
                    End If
                    frm.Dispose()
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Bundle-sale loader; it shows the combined amount HDhjje and the same three-way member rule
    ''' as the GSPZSP loader.
    ''' </summary>
    Private Sub Load_dgv_HD_KBXS()
        CLass_Dgv = New Class_SQLRD_DT_DGV
        DGV.DataSource = Nothing
        Try
            Dim Hd() As _HD_KBXS
            Dim i As Integer
            Dim dr As DataRow

            Hd = HD_KBXS_Read_ALL("", "", "", False, True)

            Dim dt As New DataTable

            dt.Columns.Add("顺序", GetType(Integer))
            dt.Columns.Add("活动类型", GetType(String))
            dt.Columns.Add("活动名称", GetType(String))
            dt.Columns.Add("活动时间", GetType(String))
            dt.Columns.Add("活动范围", GetType(String))
            dt.Columns.Add("活动要求", GetType(String))
            dt.Columns.Add("合计金额", GetType(Decimal))
            dt.Columns.Add("活动详情", GetType(String))
            dt.Columns.Add("仅限会员参加", GetType(String))

            dt.Columns.Add("停止", GetType(Boolean))

            If IsNothing(Hd) = False Then
                For i = 0 To Hd.GetUpperBound(0)
                    dr = dt.NewRow
                    dr("顺序") = i + 1
                    dr("活动类型") = LSHD.KBXS
                    dr("活动名称") = Hd(i).mc
                    dr("活动时间") = Hd(i).hdtime.readme
                    dr("活动范围") = Hd(i).HdStoreName
                    dr("活动要求") = Get_HdYq_Text(Hd(i).HDYQ)
                    dr("合计金额") = Hd(i).HDhjje
                    dr("活动详情") = Hd(i).bz
                    Select Case Hd(i).OnlyHY_Flagaa
                        Case EM_OnlyHY_Flag.仅限会员参加
                            dr("仅限会员参加") = "仅限会员参加"
                        Case EM_OnlyHY_Flag.会员不可参加
                            dr("仅限会员参加") = "会员不可参加"
                        Case Else
                            dr("仅限会员参加") = "不限"
                    End Select
                    dr("停止") = Hd(i).Stop_Flag
                    dt.Rows.Add(dr)

                Next
            End If

            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = dt
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()        '表名称
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.ReadOnly = True

        Catch ex As Exception
            MsgBox("读取【捆绑销售】活动信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Loads fixed-combination sales, which have no display name in the grid: the number BH is
    ''' written into the 活动名称 column.
    ''' </summary>
    Private Sub Load_dgv_HD_GDZHXS()
        CLass_Dgv = New Class_SQLRD_DT_DGV
        DGV.DataSource = Nothing
        Try
            Dim Hd() As _HD_GDZHXS
            Dim i As Integer
            Dim dr As DataRow

            Hd = HD_GDZHXS_Read_ALL("", "", False, True)

            Dim dt As New DataTable

            dt.Columns.Add("顺序", GetType(Integer))
            dt.Columns.Add("活动类型", GetType(String))
            dt.Columns.Add("活动名称", GetType(String))
            dt.Columns.Add("活动时间", GetType(String))
            dt.Columns.Add("活动范围", GetType(String))
            dt.Columns.Add("活动要求", GetType(String))
            dt.Columns.Add("合计金额", GetType(Decimal))
            dt.Columns.Add("活动详情", GetType(String))
            dt.Columns.Add("仅限会员参加", GetType(String))

            dt.Columns.Add("停止", GetType(Boolean))

            If IsNothing(Hd) = False Then
                For i = 0 To Hd.GetUpperBound(0)
                    dr = dt.NewRow
                    dr("顺序") = i + 1
                    dr("活动类型") = LSHD.GDZHXS
                    ' Keeping BH under the column name 活动名称 lets edit, delete, reorder and
                    ' stop/enable read the same cell name for every type.
                    dr("活动名称") = Hd(i).BH
                    dr("活动时间") = Hd(i).hdtime.readme
                    dr("活动范围") = Hd(i).HdStoreName
                    dr("活动要求") = Get_HdYq_Text(Hd(i).HDYQ)
                    dr("合计金额") = Hd(i).HDhjje
                    dr("活动详情") = Hd(i).bz
                    Select Case Hd(i).OnlyHY_Flagaa
                        Case EM_OnlyHY_Flag.仅限会员参加
                            dr("仅限会员参加") = "仅限会员参加"
                        Case EM_OnlyHY_Flag.会员不可参加
                            dr("仅限会员参加") = "会员不可参加"
                        Case Else
                            dr("仅限会员参加") = "不限"
                    End Select
                    dr("停止") = Hd(i).Stop_Flag
                    dt.Rows.Add(dr)
                Next
            End If

            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = dt
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()        '表名称
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The header can only be renamed after OC_Dt_To_Dgv has created the grid columns; the
            ' column's Name stays 活动名称.
            DGV.Columns("活动名称").HeaderText = "活动编号"
            DGV.ReadOnly = True

        Catch ex As Exception
            MsgBox("读取【固定组合销售】活动信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    '单品折扣
    Private Sub Load_dgv_HD_DPZK()
        ' Single-item discount loader; 商品种类 comes from HDspzl and the member rule uses the same
        ' three-way mapping.
        CLass_Dgv = New Class_SQLRD_DT_DGV
        DGV.DataSource = Nothing
        Try
            Dim Hd() As _HD_DPZK
            Dim i As Integer
            Dim dr As DataRow

            Hd = HD_DPZK_Read_ALL("", "", "", False, True, False)

            Dim dt As New DataTable
            dt.Columns.Add("顺序", GetType(Integer))
            dt.Columns.Add("活动类型", GetType(String))
            dt.Columns.Add("活动名称", GetType(String))
            dt.Columns.Add("活动时间", GetType(String))
            dt.Columns.Add("活动范围", GetType(String))
            dt.Columns.Add("活动要求", GetType(String))
            dt.Columns.Add("商品种类", GetType(Decimal))
            dt.Columns.Add("活动详情", GetType(String))
            dt.Columns.Add("仅限会员参加", GetType(String))

            dt.Columns.Add("停止", GetType(Boolean))
            If IsNothing(Hd) = False Then
                For i = 0 To Hd.GetUpperBound(0)
                    dr = dt.NewRow
                    dr("顺序") = i + 1
                    dr("活动类型") = LSHD.DPZK
                    dr("活动名称") = Hd(i).mc
                    dr("活动时间") = Hd(i).hdtime.readme
                    dr("活动范围") = Hd(i).HdStoreName
                    dr("活动要求") = Get_HdYq_Text(Hd(i).HDYQ)
                    dr("商品种类") = Hd(i).HDspzl
                    dr("活动详情") = Hd(i).bz
                    Select Case Hd(i).OnlyHY_Flagaa
                        Case EM_OnlyHY_Flag.仅限会员参加
                            dr("仅限会员参加") = "仅限会员参加"
                        Case EM_OnlyHY_Flag.会员不可参加
                            dr("仅限会员参加") = "会员不可参加"
                        Case Else
                            dr("仅限会员参加") = "不限"
                    End Select
                    dr("停止") = Hd(i).Stop_Flag
                    dt.Rows.Add(dr)
                Next
            End If
            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = dt
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()        '表名称
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.ReadOnly = True

        Catch ex As Exception
            MsgBox("读取【单品折扣】活动信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    '任选商品组合
    Private Sub Load_dgv_HD_RXSPZH()
        ' Optional-combination loader; it adds the goods count, the required combination quantity
        ' and the discount value.
        CLass_Dgv = New Class_SQLRD_DT_DGV
        DGV.DataSource = Nothing
        Try
            Dim Hd() As _HD_RXSPZH
            Dim i As Integer
            Dim dr As DataRow

            Hd = HD_RXSPZH_Read_ALL("", "", "", False, True)

            Dim dt As New DataTable
            dt.Columns.Add("顺序", GetType(Integer))
            dt.Columns.Add("活动类型", GetType(String))
            dt.Columns.Add("活动名称", GetType(String))
            dt.Columns.Add("活动时间", GetType(String))
            dt.Columns.Add("活动范围", GetType(String))
            dt.Columns.Add("活动要求", GetType(String))

            dt.Columns.Add("商品种类", GetType(Decimal))
            dt.Columns.Add("组合要求数量", GetType(Decimal))
            dt.Columns.Add("活动方式", GetType(String))
            dt.Columns.Add("优惠值", GetType(Decimal))

            dt.Columns.Add("活动详情", GetType(String))
            dt.Columns.Add("仅限会员参加", GetType(String))
            dt.Columns.Add("停止", GetType(Boolean))

            If IsNothing(Hd) = False Then
                For i = 0 To Hd.GetUpperBound(0)
                    dr = dt.NewRow
                    dr("顺序") = i + 1
                    dr("活动类型") = LSHD.RXSPZH
                    dr("活动名称") = Hd(i).mc
                    dr("活动时间") = Hd(i).hdtime.readme
                    dr("活动范围") = Hd(i).HdStoreName
                    dr("活动要求") = Get_HdYq_Text(Hd(i).HDYQ)

                    dr("商品种类") = Hd(i).HDspzl
                    dr("组合要求数量") = Hd(i).HDsl
                    ' The method column is always the text 折扣 and 优惠值 is taken from HDZK, so every
                    ' row of this type shows a discount.
                    dr("活动方式") = "折扣"
                    dr("优惠值") = Hd(i).HDZK

                    dr("活动详情") = Hd(i).bz
                    Select Case Hd(i).OnlyHY_Flagaa
                        Case EM_OnlyHY_Flag.仅限会员参加
                            dr("仅限会员参加") = "仅限会员参加"
                        Case EM_OnlyHY_Flag.会员不可参加
                            dr("仅限会员参加") = "会员不可参加"
                        Case Else
                            dr("仅限会员参加") = "不限"
                    End Select
                    dr("停止") = Hd(i).Stop_Flag
                    dt.Rows.Add(dr)
                Next
            End If
            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = dt
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()        '表名称
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.ReadOnly = True

        Catch ex As Exception
            MsgBox("读取【任选商品组合】活动信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the type text to one loader; a text matching no LSHD constant calls no loader,
    ''' leaving the grid bound as before.
    ''' </summary>
    Public Sub Load_HD(ByVal HdType As String)
        Select Case HdType
            Case LSHD.KBXS
                Call Load_dgv_HD_KBXS()
            Case LSHD.MJJE
                Call Load_dgv_HD_MJJE()
            Case LSHD.MJZK
                Call Load_dgv_HD_MJZK()

            Case LSHD.GSPZSP
                Call Load_dgv_HD_GSPZSP()
            Case LSHD.DPZK
                Call Load_dgv_HD_DPZK()
            Case LSHD.RXSPZH
                Call Load_dgv_HD_RXSPZH()
            Case LSHD.GDZHXS
                Call Load_dgv_HD_GDZHXS()
        End Select
        ' Column sorting is switched off after each load so the rows keep the order in which they
        ' were read, matching 顺序 and the reorder buttons.
        For i As Integer = 0 To DGV.Columns.Count - 1
            DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DGV.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' One handler serves all seven type buttons; the clicked button arrives as sender and its text
    ''' becomes the new current type.
    ''' </summary>
    Private Sub opthd_jqhg_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opthd_gspzsp.Click, opthd_kbxs.Click, opthd_mjje.Click, opthd_dpzk.Click, opthd_mjzk.Click, opthd_rxspzh.Click, opthd_gdzhxs.Click
        Select_HD(sender)
    End Sub
    ''' <summary>
    ''' Label first, then load: Load_HD and Get_Tab_Dgv_Name both read lbcurhdtype.Text, so the
    ''' reversed order would load under the previous type's key.
    ''' </summary>
    Private Sub Select_HD(ByVal opt As RadioButton)
        lbcurhdtype.Text = opt.Text
        Load_HD(lbcurhdtype.Text)

    End Sub

#Region "按钮：退出按钮、帮助按钮"
    ''' <summary>
    ''' Reports Cancel to any caller that showed this form as a dialog.
    ''' </summary>
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call Show_Help("零售活动定义")
    End Sub
#End Region

    ''' <summary>
    ''' Asks for Yes/No confirmation first; Del_hdmc receives only the name from the 活动名称 cell, and
    ''' the grid reloads only when it returns True.
    ''' </summary>
    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        If IsNothing(DGV.CurrentRow) Then
            MessageBox.Show("请先选择表格中的活动！")
        Else

            If MessageBox.Show("您确认要删除活动:" & DGV.CurrentRow.Cells("活动名称").Value.ToString & " 吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
            If Del_hdmc(DGV.CurrentRow.Cells("活动名称").Value.ToString) Then
                MessageBox.Show("活动已删除！")
                Load_HD(lbcurhdtype.Text)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Opens the grid settings menu at the mouse position, keyed by the same table name the loaders
    ''' use.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' Builds the per-type grid key from form name, grid name and type text, for example a form
    ''' named F with type text T gives F.DGV.T.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name & "." & lbcurhdtype.Text
    End Function
    ''' <summary>
    ''' 刷新表格
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Btnfind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnfind.Click
        ' Re-reads all activities of the current type, picking up changes made outside this form.
        Load_HD(lbcurhdtype.Text)
    End Sub

#Region "调整活动的优先级 上移，下移，置顶，置尾"
    ''' <summary>
    ''' Clears the selection on every row and selects rows whose type and name both match, moving
    ''' CurrentCell to the first cell; with several matches the last one becomes current. Option
    ''' Compare Text makes both comparisons ignore case.
    ''' </summary>
    Private Sub select_dgv_row(ByVal hdtype As String, ByVal hdmc As String)
        Dim row As DataGridViewRow
        For Each row In DGV.Rows
            row.Selected = False
            If row.Cells("活动类型").Value.ToString = hdtype And row.Cells("活动名称").Value.ToString = hdmc Then
                row.Selected = True
                DGV.CurrentCell = DGV.Rows(row.Index).Cells(0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Type and name are read before the module call because Load_HD rebuilds all rows;
    ''' select_dgv_row then finds the moved activity again by those values, since its row index has
    ''' changed.
    ''' </summary>
    Private Sub btnsort_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsort_up.Click
        If IsNothing(DGV.CurrentRow) Then
            MessageBox.Show("请先选择表格中的活动！")
            Return
        End If
        Dim hdtype As String = DGV.CurrentRow.Cells("活动类型").Value.ToString
        Dim hdmc As String = DGV.CurrentRow.Cells("活动名称").Value.ToString

        Dim re As Boolean = HD_Sort_up_1(hdtype, hdmc)

        If re Then
            Load_HD(hdtype)
            select_dgv_row(hdtype, hdmc)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as moving up, using HD_Sort_down_1; nothing reloads when the call returns False.
    ''' </summary>
    Private Sub btnsort_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsort_down.Click
        If IsNothing(DGV.CurrentRow) Then
            MessageBox.Show("请先选择表格中的活动！")
            Return
        End If
        Dim hdtype As String = DGV.CurrentRow.Cells("活动类型").Value.ToString
        Dim hdmc As String = DGV.CurrentRow.Cells("活动名称").Value.ToString

        Dim re As Boolean = HD_Sort_down_1(hdtype, hdmc)

        If re Then
            Load_HD(hdtype)
            select_dgv_row(hdtype, hdmc)
        End If
    End Sub

    ''' <summary>
    ''' Moves the activity to the front through HD_Sort_first, then reloads and reselects it so
    ''' repeated moves act on the same activity.
    ''' </summary>
    Private Sub btnsort_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsort_first.Click
        If IsNothing(DGV.CurrentRow) Then
            MessageBox.Show("请先选择表格中的活动！")
            Return
        End If
        Dim hdtype As String = DGV.CurrentRow.Cells("活动类型").Value.ToString
        Dim hdmc As String = DGV.CurrentRow.Cells("活动名称").Value.ToString

        Dim re As Boolean = HD_Sort_first(hdtype, hdmc)

        If re Then
            Load_HD(hdtype)
            select_dgv_row(hdtype, hdmc)
        End If
    End Sub

    ''' <summary>
    ''' Moves the activity to the end through HD_Sort_end; the reload and reselect work as for the
    ''' other sort buttons.
    ''' </summary>
    Private Sub btnsort_end_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsort_end.Click
        If IsNothing(DGV.CurrentRow) Then
            MessageBox.Show("请先选择表格中的活动！")
            Return
        End If
        Dim hdtype As String = DGV.CurrentRow.Cells("活动类型").Value.ToString
        Dim hdmc As String = DGV.CurrentRow.Cells("活动名称").Value.ToString

        Dim re As Boolean = HD_Sort_end(hdtype, hdmc)

        If re Then
            Load_HD(hdtype)
            select_dgv_row(hdtype, hdmc)
        End If
    End Sub
#End Region

#Region "活动停止"
    ''' <summary>
    ''' 停止活动时如果表格中没有选择行，显示“请先在表格中选择一行！”
    ''' 其他情况直接更新数据库停止标记
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnhd_stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhd_stop.Click
        ' Passes True to mark the current row's activity as stopped; the grid reloads only when
        ' the update succeeds, so the 停止 column changes only then.
        If hd_stop_enable(True) = True Then
            Load_HD(lbcurhdtype.Text)
        End If
    End Sub

    ''' <summary>
    ''' Passes False to clear the stop flag of the current row's activity.
    ''' </summary>
    Private Sub btnhd_enable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhd_enable.Click
        If hd_stop_enable(False) = True Then
            Load_HD(lbcurhdtype.Text)
        End If
    End Sub

    ''' <summary>
    ''' Returns False without touching data when no row is current; otherwise it returns the result
    ''' of HD_Chg_Stop_Flag for that row's type and name, with no confirmation step.
    ''' </summary>
    Private Function hd_stop_enable(ByVal stop_flag As Boolean)
        Dim hdtype As String = ""
        Dim hdmc As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Return False
        Else
            hdtype = DGV.CurrentRow.Cells("活动类型").Value.ToString
            hdmc = DGV.CurrentRow.Cells("活动名称").Value.ToString
        End If
        Return HD_Chg_Stop_Flag(hdtype, hdmc, stop_flag)
    End Function

#End Region
End Class
