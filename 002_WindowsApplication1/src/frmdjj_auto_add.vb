' Edits an automatic coupon-giving activity of one of two kinds, retail-sale gifts or
' member-recharge gifts, chosen by the type passed to the constructor. On Load, Clear_Val resets
' every control and fills four tick grids: the categories and stores that trigger a gift, and the
' categories and stores where the coupon can be used. On Shown, when a name was passed, Load_zjhd
' reads that activity through Class_djj and copies it into the controls. Save copies the controls
' into a fresh Class_djj, validates them and hands them to Zjhd_Save. The context-menu items act
' on whichever grid a select button last stored in curr_dgv, and only Set_Window_Work_State makes
' the save button visible.
Option Compare Text
Imports WindowsApplication1.Mdl_填充
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Public Class frmdjj_auto_add

    ''' <summary>
    ''' Name of the activity the form was opened for; empty means a new one. Shown only loads when
    ''' it is non-empty, and Save passes it unchanged to Zjhd_Save.
    ''' </summary>
    Private _SouHdmc As String = ""
    ''' <summary>
    ''' Only the value 会员充值赠券 changes the layout (see hide_hyczzj). Load_zjhd overwrites it with the
    ''' stored type, and Save writes it back.
    ''' </summary>
    Private _hdtype As String = ""         'hdtype:零售赠券 会员充值赠券 
    ''' <summary>
    ''' Used by Load_zjhd for reading and for its Check_Splb and Check_Storename tests; Save builds
    ''' its own instance instead.
    ''' </summary>
    Private CLDjj As New Class_djj
    ''' <summary>
    ''' Grid that the select-all, invert and clear menu items act on. The four select-button
    ''' handlers set it just before showing the menu, so it is Nothing until one of them has run.
    ''' </summary>
    Private curr_dgv As DataGridView = Nothing
    Sub New(ByVal Hdmc As String, ByVal hdtype As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        MyProg.Mdl_公共子程序.SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        _SouHdmc = Hdmc
        _hdtype = hdtype

        ' Any type other than 零售赠券 gets the member-recharge title, so there are exactly two
        ' possible titles.
        If _hdtype = "零售赠券" Then
            Me.Text = "零售交易自动赠券"
            LBmain.Text = Me.Text
        Else
            Me.Text = "会员充值自动赠券"
            LBmain.Text = Me.Text
        End If

    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Clear_Val()
    End Sub

    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        ' Hidden first, so the 代金券_更改 state with the edit permission is the only path that shows
        ' it.
        Me.Btnsave.Visible = False
        Select Case _Work_State_str
            Case "代金券_更改"
                '检查员工权限
                If OC_Check_Ygqx("代金券_更改", True, "") = False Then
                    Me.Close()
                    Return False
                Else
                    Me.Btnsave.Visible = True
                End If
            Case Else
                If OC_Check_Ygqx("代金券_查看", False, "") = False Then
                    MessageBox.Show("您没有查看代金券的权限！", "权限不足", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
        End Select
        Return True
    End Function

    Private Sub Clear_Val()
        ' The Finally restores the cursor even when a fill fails. Clear_Val runs on Load, before
        ' Shown, so Load_zjhd later overwrites these defaults.
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.txthdmc.Text = ""
            Me.chkOnlyHy_Zs.Checked = False
            Me.chkOnlyHy_MyUse.Checked = False
            Me.dtpZs_start.Value = Get_CurToday_DateAndTime000000()
            Me.dtpZs_end.Value = Get_CurToday_DateAndTime235959()
            Me.nudJyje_Min.Value = 10
            Me.optzssl_val.Checked = True
            Me.nudzssl_val.Value = 1
            Me.txtmc.Text = ""
            Me.txtjhm.Text = ""
            Me.txtnext_new_jhm.Text = ""
            Me.NUDje.Value = 0
            ' Items are cleared before adding, so repeated calls do not duplicate the two use
            ' methods.
            Me.cmbsyfs.Items.Clear()
            cmbsyfs.Items.Add("单次不找零")
            cmbsyfs.Items.Add("累计扣款")
            Me.NUDzdxfje.Value = 0
            Me.optyxq_mode_ts.Checked = True
            Me.nudts.Value = 30
            Me.DTPyxq_rq1.Value = Get_CurToday_DateAndTime000000()
            Me.DTPyxq_rq2.Value = Get_CurToday_DateAndTime235959()
            Me.chkonlyhy.Checked = False
            Me.chkxssp_zk_nozs.Checked = False
            ' Each list-type radio is set before its fill, because Fill_xf_All_Splb and
            ' Fill_hd_All_Splb pick their source list from the radios. With 所有商品 checked they take
            ' the else branch, so the grids hold the SysVal_Qtsx1_name list.
            Me.Optxfsplb_All.Checked = True
            Call Fill_xf_All_Splb()
            Me.optHDSplb_all.Checked = True
            Call Fill_hd_All_Splb()

            ' Both store fills end by checking their 所有门店 radio, so stores default to all.
            Call Fill_xf_All_storename()
            Call Fill_hd_All_storename()

            Call hide_hyczzj()

        Catch ex As Exception
            MsgBox("清空失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' For member-recharge activities, hides the sale-only controls and moves the store panel into
    ''' the space of the hidden category panel. For any other type it does nothing, and nothing here
    ''' makes those controls visible again. Calling it twice is harmless.
    ''' </summary>
    Private Sub hide_hyczzj()
        If _hdtype = "会员充值赠券" Then
            Me.panhdsplb.Visible = False
            Me.chkxssp_zk_nozs.Visible = False
            Me.chkOnlyHy_Zs.Visible = False
            Me.panhdstorename.Location = Me.panhdsplb.Location
        End If
    End Sub
    Private Sub frmdjj_chg_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Called again here because the type may have changed. With no name passed, the form stays
        ' as a new, empty activity.
        Call hide_hyczzj()

        If _SouHdmc <> "" Then
            Call Load_zjhd(_SouHdmc)
        End If
    End Sub

    Sub Load_zjhd(ByVal hdmc As String)
        ' Zjhd_read fills CLDjj.Zjhd. An empty HdMc afterwards is taken as not found, which leaves
        ' the reset defaults in place.
        CLDjj.Zjhd_read(hdmc)
        If CLDjj.Zjhd.HdMc = "" Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim _rd As OleDbDataReader = Nothing
        Try
            ' The stored type replaces the constructor's, so the layout follows the record. The
            ' title set in the constructor is not changed here.
            _hdtype = CLDjj.Zjhd.Hdtype
            hide_hyczzj()

            Me.txthdmc.Text = CLDjj.Zjhd.HdMc
            Me.chkOnlyHy_Zs.Checked = CLDjj.Zjhd.OnlyHy_Zs
            Me.chkOnlyHy_MyUse.Checked = CLDjj.Zjhd.OnlyHy_MyUse
            Me.dtpZs_start.Value = CLDjj.Zjhd.Zs_start
            Me.dtpZs_end.Value = CLDjj.Zjhd.Zs_end

            ' A stored count of 0 means by-multiple mode, which Save writes as 0 with BS True. The
            ' spin box then just gets 1.
            If CLDjj.Zjhd.Zssl = 0 Then
                Me.optzssl_bs.Checked = True
                Me.nudzssl_val.Value = 1
            Else
                Me.optzssl_val.Checked = True
                Me.nudzssl_val.Value = CLDjj.Zjhd.Zssl
            End If

            Me.nudJyje_Min.Value = CLDjj.Zjhd.Jyje_Min

            ' The test strings are the same markers that Creat_hd_Splb_String writes.
            If CLDjj.Check_Splb(CLDjj.Zjhd.HDSplb, "所有商品") Then
                Me.optHDSplb_all.Checked = True
            Else

                ' The radio must be checked before the rows are marked. Moving away from 所有商品
                ' fires that radio's CheckedChanged handler, which refills dgvhdsplb from the
                ' matching list and resets every mark to □, so earlier marks would be wiped. Each
                ' row then gets √ when Check_Splb finds its category in the stored string.
                If CLDjj.Check_Splb(CLDjj.Zjhd.HDSplb, "微商城类别") Then
                    Me.optHDSplb_spwsclb.Checked = True
                    For Each _dgvr As DataGridViewRow In Me.dgvhdsplb.Rows
                        _dgvr.Cells("参加").Value = IIf(CLDjj.Check_Splb(CLDjj.Zjhd.HDSplb, _dgvr.Cells("商品类别").Value.ToString), "√", "□")
                    Next

                Else

                    Me.optHDSplb_splb.Checked = True
                    For Each _dgvr As DataGridViewRow In Me.dgvhdsplb.Rows
                        _dgvr.Cells("参加").Value = IIf(CLDjj.Check_Splb(CLDjj.Zjhd.HDSplb, _dgvr.Cells("商品类别").Value.ToString), "√", "□")
                    Next
                End If

            End If

            ' The store radios have no refill handler, so the grid filled in Clear_Val is marked
            ' directly.
            If CLDjj.Check_Storename(CLDjj.Zjhd.HDStorename, "所有门店") Then
                Me.optHDstorename_all.Checked = True
            Else
                Me.optHDStorename_Storename.Checked = True
                For Each _dgvr As DataGridViewRow In Me.dgvhdstorename.Rows
                    _dgvr.Cells("参加").Value = IIf(CLDjj.Check_Storename(CLDjj.Zjhd.HDStorename, _dgvr.Cells("门店名称").Value.ToString), "√", "□")
                Next
            End If

            Me.txtmc.Text = CLDjj.Zjhd.JMc
            Me.txtjhm.Text = CLDjj.Zjhd.JStart_Jhm
            Me.txtnext_new_jhm.Text = CLDjj.Zjhd.next_new_jhm
            Me.NUDje.Value = CLDjj.Zjhd.Jje
            Me.cmbsyfs.Text = CLDjj.Zjhd.JSyfs
            Me.NUDzdxfje.Value = CLDjj.Zjhd.JZdxfje
            Me.chkonlyhy.Checked = CLDjj.Zjhd.JOnlyHyUse

            Me.chkxssp_zk_nozs.Checked = CLDjj.Zjhd.ZKSP_NoZs

            ' Any mode other than 天数 is treated as a fixed period. Only the fields of the chosen
            ' mode are loaded; the others keep their reset values.
            If CLDjj.Zjhd.JYxq_Mode = "天数" Then
                Me.optyxq_mode_ts.Checked = True
                Me.nudts.Value = CLDjj.Zjhd.Jts
            Else
                Me.optyxq_mode_qx.Checked = True
                Me.DTPyxq_rq1.Value = CLDjj.Zjhd.JYxq_start
                Me.DTPyxq_rq2.Value = CLDjj.Zjhd.JYxq_end
            End If

            ' Same pattern as the activity categories, applied to the usable-category grid
            ' dgvxfsplb and its radios.
            If CLDjj.Check_Splb(CLDjj.Zjhd.JXfSPLB, "所有商品") Then
                Me.Optxfsplb_All.Checked = True
            Else

                If CLDjj.Check_Splb(CLDjj.Zjhd.JXfSPLB, "微商城类别") Then
                    Me.Optxfsplb_spwsclb.Checked = True
                    For Each _dgvr As DataGridViewRow In Me.dgvxfsplb.Rows
                        _dgvr.Cells("参加").Value = IIf(CLDjj.Check_Splb(CLDjj.Zjhd.JXfSPLB, _dgvr.Cells("商品类别").Value.ToString), "√", "□")
                    Next
                Else

                    Me.Optxfsplb_splb.Checked = True
                    For Each _dgvr As DataGridViewRow In Me.dgvxfsplb.Rows
                        _dgvr.Cells("参加").Value = IIf(CLDjj.Check_Splb(CLDjj.Zjhd.JXfSPLB, _dgvr.Cells("商品类别").Value.ToString), "√", "□")
                    Next
                End If
            End If

            If CLDjj.Check_Storename(CLDjj.Zjhd.JXfStorename, "所有门店") Then
                Me.optXFstorename_all.Checked = True
            Else
                Me.optXFStorename_Storename.Checked = True
                For Each _dgvr As DataGridViewRow In Me.dgvxfstorename.Rows
                    _dgvr.Cells("参加").Value = IIf(CLDjj.Check_Storename(CLDjj.Zjhd.JXfStorename, _dgvr.Cells("门店名称").Value.ToString), "√", "□")
                Next
            End If
        Catch ex As Exception
            MsgBox("读取信息失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(_rd) = False Then
                _rd.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies every control into a new Class_djj and then validates it. The first failing check
    ''' shows a message, focuses its control and returns False, which keeps the form open. Any
    ''' exception shows its message and also returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            ' Every field is copied first and validated afterwards, so the checks below read Zjhd
            ' values rather than the controls.
            Dim _CL_zjhd As New Class_djj
            _CL_zjhd.Zjhd.Hdtype = _hdtype
            _CL_zjhd.Zjhd.HdMc = txthdmc.Text
            _CL_zjhd.Zjhd.OnlyHy_Zs = Me.chkOnlyHy_Zs.Checked
            _CL_zjhd.Zjhd.OnlyHy_MyUse = Me.chkOnlyHy_MyUse.Checked
            _CL_zjhd.Zjhd.Zs_start = Me.dtpZs_start.Value
            _CL_zjhd.Zjhd.Zs_end = Me.dtpZs_end.Value

            ' By-multiple mode is stored as Zssl 0 plus BS True, and Load_zjhd recognises it by
            ' Zssl = 0 alone. In fixed mode with the spin box at 3, the result is Zssl 3 with BS
            ' False.
            If Me.optzssl_bs.Checked = True Then
                _CL_zjhd.Zjhd.Zssl = 0  '赠券数量
                _CL_zjhd.Zjhd.BS = True '是否按倍数
            Else
                _CL_zjhd.Zjhd.Zssl = Convert.ToInt32(Me.nudzssl_val.Value)  '赠券数量
                _CL_zjhd.Zjhd.BS = False '是否按倍数
            End If


            _CL_zjhd.Zjhd.Jyje_Min = Me.nudJyje_Min.Value

            ' The four Creat_ functions encode their grids as strings delimited by ::. For
            ' example, categories A and B ticked under 商品类别 give "::商品类别::A::B::".
            _CL_zjhd.Zjhd.HDSplb = Me.Creat_hd_Splb_String()

            _CL_zjhd.Zjhd.HDStorename = Me.Creat_hd_storename_String

            _CL_zjhd.Zjhd.JMc = txtmc.Text                      '券名称
            _CL_zjhd.Zjhd.JStart_Jhm = txtjhm.Text              '券号码
            _CL_zjhd.Zjhd.next_new_jhm = txtnext_new_jhm.Text
            ' An empty next number falls back to the start number, so for a new activity both hold
            ' the same value unless one was typed.
            If _CL_zjhd.Zjhd.next_new_jhm = "" Then _CL_zjhd.Zjhd.next_new_jhm = _CL_zjhd.Zjhd.JStart_Jhm

            _CL_zjhd.Zjhd.Jje = NUDje.Value                     '券金额
            _CL_zjhd.Zjhd.JSyfs = cmbsyfs.Text                  '券使用方式
            _CL_zjhd.Zjhd.JZdxfje = NUDzdxfje.Value             '使用券时的最低消费金额
            _CL_zjhd.Zjhd.JOnlyHyUse = Me.chkonlyhy.Checked     '券是否只能会员使用

            If Me.optyxq_mode_ts.Checked = True Then
                _CL_zjhd.Zjhd.JYxq_Mode = "天数"
            Else
                _CL_zjhd.Zjhd.JYxq_Mode = "固定期限"
            End If
            ' Both the day count and the fixed dates are stored whatever the mode; JYxq_Mode tells
            ' which one applies.
            _CL_zjhd.Zjhd.Jts = Convert.ToInt32(nudts.Value)      '券有效期后延天数
            _CL_zjhd.Zjhd.JYxq_start = DTPyxq_rq1.Value         '券有效期起始
            _CL_zjhd.Zjhd.JYxq_end = DTPyxq_rq2.Value           '券有效期结束

            _CL_zjhd.Zjhd.JXfSPLB = Me.Creat_xf_Splb_String     '可用的商品类别
            _CL_zjhd.Zjhd.JXfStorename = Me.Creat_xf_storename_String  '可用的门店

            _CL_zjhd.Zjhd.ZKSP_NoZs = chkxssp_zk_nozs.Checked

            ' Checks run in this order and stop at the first failure, so a later field is only
            ' checked once all earlier ones pass.
            If _CL_zjhd.Zjhd.HdMc = "" Then
                MessageBox.Show("活动名称不可以为空！")
                txthdmc.Focus()
                Return False
            End If

            ' A minimum of 0 is rejected, so the default of 10 from Clear_Val passes.
            If _CL_zjhd.Zjhd.Jyje_Min <= 0 Then
                MessageBox.Show("交易的金额至少值要求大于0！")
                Me.nudJyje_Min.Focus()
                Return False
            End If

            If _CL_zjhd.Zjhd.JMc = "" Then
                MessageBox.Show("券名称不可以为空！")
                txtmc.Focus()
                Return False
            End If

            If _CL_zjhd.Zjhd.JStart_Jhm = "" Then
                MessageBox.Show("起始的券号码不可以为空！")
                txtjhm.Focus()
                Return False
            Else
                ' OC_Bh_Add_1 is used here only as a probe. A result equal to the input, or an
                ' empty one, means the number cannot be incremented, which the message ties to a
                ' last character that is not a digit. The probe's result is discarded; only the
                ' start number is stored.
                Dim next_jhm As String = OC_Bh_Add_1(_CL_zjhd.Zjhd.JStart_Jhm)
                If next_jhm = _CL_zjhd.Zjhd.JStart_Jhm Or next_jhm = "" Then
                    MessageBox.Show("起始的券号码格式有误，要求最后一位是数字，可以实现递增！")
                    txtjhm.Focus()
                    Return False
                End If
            End If

            If _CL_zjhd.Zjhd.Jje <= 0 Then
                MessageBox.Show("券金额要求大于0！")
                NUDje.Focus()
                Return False
            End If

            ' Only emptiness is checked here, not which of the two items was chosen.
            If _CL_zjhd.Zjhd.JSyfs = "" Then
                MessageBox.Show("请选择一种券的使用方式！")
                cmbsyfs.Focus()
                Return False
            End If

            ' The result of Zjhd_Save becomes Save's result, and that decides whether
            ' Btnsave_Click closes the form.
            Return _CL_zjhd.Zjhd_Save(_SouHdmc)

        Catch ex As Exception
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function
    Private Function Creat_hd_Splb_String() As String
        ' The result always starts and ends with ::, with a mode marker after the first ::. "All"
        ' gives "::所有商品::"; 商品类别 with nothing ticked gives "::商品类别::". Load_zjhd passes these same
        ' markers to Check_Splb, so the two must stay in step.
        Dim splbs As String = "::"
        If optHDSplb_all.Checked Then
            '所有商品类别
            splbs &= "所有商品::"
            Return splbs
        End If

        If optHDSplb_splb.Checked Then
            splbs &= "商品类别::"
        Else
            splbs &= "微商城类别::"
        End If
        ' Rows are read whatever their text, so ticked 【 rows are included too; the menu items can
        ' tick those rows.
        For Each rowdgvrow As DataGridViewRow In Me.dgvhdsplb.Rows
            If rowdgvrow.Cells("参加").Value.ToString = "√" Then
                splbs &= rowdgvrow.Cells("商品类别").Value.ToString & "::"
            End If
        Next
        Return splbs
    End Function

    Private Sub Fill_hd_All_Splb()
        Dim SQLRD_DT_DGV As New Class_SQLRD_DT_DGV

        Dim dt_sklb As New DataTable
        dt_sklb.Columns.Add("参加", GetType(String))
        dt_sklb.Columns.Add("商品类别", GetType(String))

        ' Rebuilds the table with every row unticked, so any earlier ticks are lost. Names come
        ' from SysVal_Splb_name when 商品类别 is chosen and from SysVal_Qtsx1_name otherwise, which
        ' covers both 微商城类别 and 所有商品. An empty array has an upper bound of -1 and gives no rows.
        If optHDSplb_splb.Checked Then
            For i As Integer = 0 To SysVal_Splb_name.GetUpperBound(0)
                Dim rowdt As DataRow
                rowdt = dt_sklb.NewRow
                rowdt.Item("参加") = "□"
                rowdt.Item("商品类别") = SysVal_Splb_name(i)
                dt_sklb.Rows.Add(rowdt)
            Next

        Else
            For i As Integer = 0 To SysVal_Qtsx1_name.GetUpperBound(0)
                Dim rowdt As DataRow
                rowdt = dt_sklb.NewRow
                rowdt.Item("参加") = "□"
                rowdt.Item("商品类别") = SysVal_Qtsx1_name(i)
                dt_sklb.Rows.Add(rowdt)
            Next
        End If

        ' The table is built outside the Try, so an exception there goes to the caller; Clear_Val
        ' catches it.
        Try
            Me.dgvhdsplb.DataSource = Nothing
            SQLRD_DT_DGV.T_Add_NO = False
            SQLRD_DT_DGV.T_Dgv = Me.dgvhdsplb
            SQLRD_DT_DGV.T_Dt = dt_sklb
            SQLRD_DT_DGV.T_RowHeadersVisible = False
            SQLRD_DT_DGV.T_SQLreader = Nothing
            SQLRD_DT_DGV.T_Sumcol_hjcols = {}
            SQLRD_DT_DGV.T_Sumcol_Text = ""
            SQLRD_DT_DGV.T_table_Name = Me.Name & "." & Me.dgvhdsplb.Name
            SQLRD_DT_DGV.OC_Dt_To_Dgv()

            ' NotSortable keeps header clicks from reordering rows. Header clicks still reach
            ' CellClick with RowIndex -1 and are ignored there.
            For i As Integer = 0 To Me.dgvhdsplb.Columns.Count - 1
                Me.dgvhdsplb.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dgvhdsplb_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvhdsplb.CellClick
        ' Header clicks arrive with RowIndex -1. Only clicks in the 参加 column toggle a row, and
        ' rows whose name starts with 【 cannot be toggled here.
        If e.RowIndex < 0 Then Exit Sub
        If Me.dgvhdsplb.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            If Me.dgvhdsplb.Rows(e.RowIndex).Cells("商品类别").Value.ToString.StartsWith("【") Then Exit Sub
            If Me.dgvhdsplb.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                Me.dgvhdsplb.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                Me.dgvhdsplb.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If

        End If
    End Sub

    Private Sub btnhd_selectallsplb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhd_selectallsplb.Click,
                                                                                                             btnhd_selectallspwsclb.Click
        ' One handler serves both buttons because both category lists live in the same grid. It
        ' records that grid for the menu items.
        curr_dgv = Me.dgvhdsplb
        Me.ContextMenuStrip_select.Show(MousePosition.X, MousePosition.Y)

    End Sub
    Private Function Creat_xf_Splb_String() As String
        ' Same encoding as Creat_hd_Splb_String, read from dgvxfsplb and its radios.
        Dim splbs As String = "::"
        If Optxfsplb_All.Checked Then
            '所有商品类别
            splbs &= "所有商品::"
            Return splbs
        End If
        If Optxfsplb_splb.Checked Then
            splbs &= "商品类别::"
        Else
            splbs &= "微商城类别::"
        End If

        For Each rowdgvrow As DataGridViewRow In Me.dgvxfsplb.Rows
            If rowdgvrow.Cells("参加").Value.ToString = "√" Then
                splbs &= rowdgvrow.Cells("商品类别").Value.ToString &
                "::"
            End If
        Next
        Return splbs
    End Function

    Private Sub Fill_xf_All_Splb()
        Dim SQLRD_DT_DGV As New Class_SQLRD_DT_DGV

        Dim dt_sklb As New DataTable
        dt_sklb.Columns.Add("参加", GetType(String))
        dt_sklb.Columns.Add("商品类别", GetType(String))

        ' Mirror of Fill_hd_All_Splb for dgvxfsplb, with the source list chosen by Optxfsplb_splb.
        If Optxfsplb_splb.Checked Then
            For i As Integer = 0 To SysVal_Splb_name.GetUpperBound(0)
                Dim rowdt As DataRow
                rowdt = dt_sklb.NewRow
                rowdt.Item("参加") = "□"
                rowdt.Item("商品类别") = SysVal_Splb_name(i)
                dt_sklb.Rows.Add(rowdt)
            Next

        Else
            For i As Integer = 0 To SysVal_Qtsx1_name.GetUpperBound(0)
                Dim rowdt As DataRow
                rowdt = dt_sklb.NewRow
                rowdt.Item("参加") = "□"
                rowdt.Item("商品类别") = SysVal_Qtsx1_name(i)
                dt_sklb.Rows.Add(rowdt)
            Next
        End If

        Try
            Me.dgvxfsplb.DataSource = Nothing
            SQLRD_DT_DGV.T_Add_NO = False
            SQLRD_DT_DGV.T_Dgv = Me.dgvxfsplb
            SQLRD_DT_DGV.T_Dt = dt_sklb
            SQLRD_DT_DGV.T_RowHeadersVisible = False
            SQLRD_DT_DGV.T_SQLreader = Nothing
            SQLRD_DT_DGV.T_Sumcol_hjcols = {}
            SQLRD_DT_DGV.T_Sumcol_Text = ""
            SQLRD_DT_DGV.T_table_Name = Me.Name & "." & Me.dgvxfsplb.Name
            SQLRD_DT_DGV.OC_Dt_To_Dgv()

            For i As Integer = 0 To Me.dgvxfsplb.Columns.Count - 1
                Me.dgvxfsplb.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dgvxfsplb_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvxfsplb.CellClick
        ' Same toggle rules as dgvhdsplb_CellClick, applied to the usable-category grid.
        If e.RowIndex < 0 Then Exit Sub
        If Me.dgvxfsplb.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            If Me.dgvxfsplb.Rows(e.RowIndex).Cells("商品类别").Value.ToString.StartsWith("【") Then Exit Sub
            If Me.dgvxfsplb.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                Me.dgvxfsplb.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                Me.dgvxfsplb.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub

    Private Sub btnsale_selectallsplb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsale_selectallsplb.Click,
                                                                                                               btnsale_selectallspwsclb.Click
        ' Same as the activity-category buttons, but the menu then acts on dgvxfsplb.
        curr_dgv = Me.dgvxfsplb
        Me.ContextMenuStrip_select.Show(MousePosition.X, MousePosition.Y)
    End Sub

    '_______________________________________________

    Private Function Creat_hd_storename_String() As String
        ' Stores carry no mode marker. "All" gives "::所有门店::"; otherwise the result is the ticked
        ' names, such as "::S1::S2::", or just "::" when none is ticked.
        Dim storenames As String = "::"
        If Me.optHDstorename_all.Checked Then
            '所有门店
            storenames &= "所有门店::"
            Return storenames
        End If
        For Each rowdgvrow As DataGridViewRow In dgvhdstorename.Rows
            If rowdgvrow.Cells("参加").Value.ToString = "√" Then
                storenames &= rowdgvrow.Cells("门店名称").Value.ToString & "::"
            End If
        Next
        Return storenames
    End Function

    Private Sub Fill_hd_All_storename()
        Dim SQLRD_DT_DGV As New Class_SQLRD_DT_DGV

        Dim dt_Store As New DataTable
        dt_Store.Columns.Add("参加", GetType(String))
        dt_Store.Columns.Add("门店名称", GetType(String))


        ' Unlike the category fills, the source list never changes here.
        For i As Integer = 0 To SysVal_Store_name.GetUpperBound(0)
            Dim rowdt As DataRow
            rowdt = dt_Store.NewRow
            rowdt.Item("参加") = "□"
            rowdt.Item("门店名称") = SysVal_Store_name(i)
            dt_Store.Rows.Add(rowdt)
        Next

        Try
            Me.dgvhdstorename.DataSource = Nothing
            SQLRD_DT_DGV.T_Add_NO = False
            SQLRD_DT_DGV.T_Dgv = Me.dgvhdstorename
            SQLRD_DT_DGV.T_Dt = dt_Store
            SQLRD_DT_DGV.T_RowHeadersVisible = False
            SQLRD_DT_DGV.T_SQLreader = Nothing
            SQLRD_DT_DGV.T_Sumcol_hjcols = {}
            SQLRD_DT_DGV.T_Sumcol_Text = ""
            SQLRD_DT_DGV.T_table_Name = Me.Name & "." & Me.dgvhdstorename.Name
            SQLRD_DT_DGV.OC_Dt_To_Dgv()
            ' Checked only after a successful bind, so the mode is reset to all after every fill.
            ' If the bind throws, the radio is left as it was.
            Me.optHDstorename_all.Checked = True

            For i As Integer = 0 To Me.dgvhdstorename.Columns.Count - 1
                Me.dgvhdstorename.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dgvhdstorename_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvhdstorename.CellClick
        ' Same toggle rules as the category grids, keyed on the 门店名称 column.
        If e.RowIndex < 0 Then Exit Sub
        If Me.dgvhdstorename.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            If Me.dgvhdstorename.Rows(e.RowIndex).Cells("门店名称").Value.ToString.StartsWith("【") Then Exit Sub
            If Me.dgvhdstorename.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                Me.dgvhdstorename.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                Me.dgvhdstorename.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub


    Private Sub btnhd_selectallstorename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhd_selectallstorename.Click
        curr_dgv = Me.dgvhdstorename
        Me.ContextMenuStrip_select.Show(MousePosition.X, MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Same encoding as Creat_hd_storename_String, read from dgvxfstorename.
    ''' </summary>
    Private Function Creat_xf_storename_String() As String
        Dim storenames As String = "::"
        If Me.optXFstorename_all.Checked Then
            '所有门店
            storenames &= "所有门店::"
            Return storenames
        End If
        For Each rowdgvrow As DataGridViewRow In dgvxfstorename.Rows
            If rowdgvrow.Cells("参加").Value.ToString = "√" Then
                storenames &= rowdgvrow.Cells("门店名称").Value.ToString & "::"
            End If
        Next
        Return storenames
    End Function

    Private Sub Fill_xf_All_storename()
        Dim SQLRD_DT_DGV As New Class_SQLRD_DT_DGV

        Dim dt_Store As New DataTable
        dt_Store.Columns.Add("参加", GetType(String))
        dt_Store.Columns.Add("门店名称", GetType(String))


        ' Mirror of Fill_hd_All_storename for the usable-store grid. It ends by checking
        ' optXFstorename_all.
        For i As Integer = 0 To SysVal_Store_name.GetUpperBound(0)
            Dim rowdt As DataRow
            rowdt = dt_Store.NewRow
            rowdt.Item("参加") = "□"
            rowdt.Item("门店名称") = SysVal_Store_name(i)
            dt_Store.Rows.Add(rowdt)
        Next

        Try
            Me.dgvxfstorename.DataSource = Nothing
            SQLRD_DT_DGV.T_Add_NO = False
            SQLRD_DT_DGV.T_Dgv = Me.dgvxfstorename
            SQLRD_DT_DGV.T_Dt = dt_Store
            SQLRD_DT_DGV.T_RowHeadersVisible = False
            SQLRD_DT_DGV.T_SQLreader = Nothing
            SQLRD_DT_DGV.T_Sumcol_hjcols = {}
            SQLRD_DT_DGV.T_Sumcol_Text = ""
            SQLRD_DT_DGV.T_table_Name = Me.Name & "." & Me.dgvxfstorename.Name
            SQLRD_DT_DGV.OC_Dt_To_Dgv()
            Me.optXFstorename_all.Checked = True

            For i As Integer = 0 To Me.dgvxfstorename.Columns.Count - 1
                Me.dgvxfstorename.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dgvxfstorename_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvxfstorename.CellClick
        ' Same toggle rules, applied to the usable-store grid.
        If e.RowIndex < 0 Then Exit Sub
        If Me.dgvxfstorename.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            If Me.dgvxfstorename.Rows(e.RowIndex).Cells("门店名称").Value.ToString.StartsWith("【") Then Exit Sub
            If Me.dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                Me.dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                Me.dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub
    Private Sub btnsale_selectallstorename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsale_selectallstorename.Click
        ' The menu then acts on dgvxfstorename.
        curr_dgv = Me.dgvxfstorename
        Me.ContextMenuStrip_select.Show(MousePosition.X, MousePosition.Y)
    End Sub


    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        ' Cancel tells the opener that nothing was saved.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        ' The form stays open when Save returns False, so the user can correct the field that Save
        ' focused.
        If Save() = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub


    Private Sub 选取所有行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选取所有行ToolStripMenuItem.Click
        ' Ticks every row of curr_dgv, including the 【 rows that CellClick refuses to toggle.
        For i As Integer = 0 To curr_dgv.Rows.Count - 1
            curr_dgv.Rows(i).Cells("参加").Value = "√"
        Next
    End Sub

    Private Sub 反向选取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 反向选取ToolStripMenuItem.Click
        For i As Integer = 0 To curr_dgv.Rows.Count - 1
            ' Any value other than □ becomes □, so only rows that are exactly □ become √.
            If curr_dgv.Rows(i).Cells("参加").Value = "□" Then
                curr_dgv.Rows(i).Cells("参加").Value = "√"
            Else
                curr_dgv.Rows(i).Cells("参加").Value = "□"
            End If

        Next
    End Sub

    Private Sub 取消所有选取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 取消所有选取ToolStripMenuItem.Click
        For i As Integer = 0 To curr_dgv.Rows.Count - 1
            curr_dgv.Rows(i).Cells("参加").Value = "□"
        Next
    End Sub

    Private Sub Optxfsplb_spwsclb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optxfsplb_spwsclb.CheckedChanged
        ' Unchecking also fires this event and is ignored by the Checked test. Switching the list
        ' type refills the grid, dropping all ticks, and shows the select button that belongs to
        ' that list.
        If Me.Optxfsplb_spwsclb.Checked Then
            Me.Fill_xf_All_Splb()
            Me.btnsale_selectallsplb.Visible = False
            Me.btnsale_selectallspwsclb.Visible = True
        End If
    End Sub

    Private Sub Optxfsplb_splb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optxfsplb_splb.CheckedChanged
        ' Counterpart of the handler above for the store category list.
        If Me.Optxfsplb_splb.Checked Then
            Me.Fill_xf_All_Splb()
            Me.btnsale_selectallsplb.Visible = True
            Me.btnsale_selectallspwsclb.Visible = False
        End If
    End Sub

    Private Sub Opthdsplb_spwsclb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHDSplb_spwsclb.CheckedChanged
        ' Same as the usable-category handlers, applied to dgvhdsplb and its two select buttons.
        If Me.optHDSplb_spwsclb.Checked Then
            Me.Fill_hd_All_Splb()
            Me.btnhd_selectallsplb.Visible = False
            Me.btnhd_selectallspwsclb.Visible = True

        End If
    End Sub

    Private Sub Opthdsplb_splb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHDSplb_splb.CheckedChanged
        ' Counterpart for the store category list of the activity grid.
        If Me.optHDSplb_splb.Checked Then
            Me.Fill_hd_All_Splb()
            Me.btnhd_selectallsplb.Visible = True
            Me.btnhd_selectallspwsclb.Visible = False
        End If
    End Sub
End Class
