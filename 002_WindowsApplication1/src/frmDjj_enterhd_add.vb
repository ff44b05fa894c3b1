' Edits one login-mall activity, given an activity type and, optionally, the name of an existing
' activity. On Load the controls are reset to defaults and the product-category and store grids
' are filled. On Shown, if a name was given, the stored record is read through Class_djj and
' copied into the controls, replacing those defaults. Save reads the controls back into a new
' Class_djj, checks the voucher fields only when the voucher reward is chosen, and turns the
' ticked grid rows into '::'-separated strings. Under Option Compare Text, the string comparisons
' in this file ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmDjj_enterhd_add
    ''' <summary>
    ''' Name of the activity being edited, as passed to the constructor; empty means a new activity.
    ''' It decides whether Shown loads a record and is also the argument to Enterhd_Save.
    ''' </summary>
    Private _SouHdmc As String = ""
    '控制该窗体_hdtype为登录商城积分兑现
    Public Sub New(ByVal _hdtype As String, ByVal Hdmc As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        _SouHdmc = Hdmc
        ' hdtype must be set here, before the form loads, because the Load handler uses it for the
        ' caption and Save stores it as the record's HdType.
        hdtype = _hdtype
    End Sub
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load runs before Shown, so these defaults are in place before Load_Enterhd replaces them
        ' for an existing activity.
        Call Clear_Val()
        ' The caption is the activity type followed by a fixed suffix, and the header label
        ' repeats it.
        Text = hdtype + "登录商城活动"
        LBmain.Text = Text
    End Sub
    '是否能设置微商城的窗体属性
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Btnsave.Visible = False
        Select Case _Work_State_str
            Case "代金券_更改"
                If Not (OC_Check_Ygqx("代金券_更改", True, "")) Then
                    Me.Close()
                    Return False
                Else
                    Btnsave.Visible = True
                End If
            Case Else
                If Not (OC_Check_Ygqx("代金券_查看", False, "")) Then
                    MessageBox.Show("您没有查看代金券的权限！", "权限不足", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If


        End Select

        Return True

    End Function
    '清空
    Private Sub Clear_Val()
        '清空
        Me.Cursor = Cursors.WaitCursor
        Try

            txthdmc.Text = ""
            ' The activity period defaults to today, from the start of the day to its last second.
            dtpZs_start.Value = Get_CurToday_DateAndTime000000()
            dtpZs_end.Value = Get_CurToday_DateAndTime235959()

            optzs_jf.Checked = True
            nudzsjfnum.Value = 1

            '微商城赠送的券
            txtmc.Text = ""
            txtjhm.Text = ""
            txtnext_new_jhm.Text = ""
            NUDje.Value = 0
            cmbsyfs.Items.Clear()
            ' Only one usage mode is offered, so it is both the single list item and the selected
            ' text.
            cmbsyfs.Items.Add("单次不找零")
            cmbsyfs.Text = "单次不找零"

            NUDzdxfje.Value = 0
            optyxq_mode_ts.Checked = True
            ' Validity defaults to 30 days, and the fixed-range dates are also set so they hold
            ' sensible values if the user switches mode.
            nudts.Value = 30
            DTPyxq_rq1.Value = Get_CurToday_DateAndTime000000()
            DTPyxq_rq2.Value = Get_CurToday_DateAndTime235959()
            chkonlyhy.Checked = False

            '参加的商品名称
            Optxfsplb_All.Checked = True
            ' With the all-products option checked, Fill_xf_All_Splb takes its else branch and
            ' fills the grid from SysVal_Qtsx1_name, not SysVal_Splb_name.
            Fill_xf_All_Splb()

            '参加的门店名称
            Fill_xf_All_storename()

        Catch ex As Exception
            MsgBox("清空失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmdjj_chg_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only an activity opened by name is read back; a new one keeps the defaults from
        ' Clear_Val.
        If _SouHdmc <> "" Then
            Call Load_Enterhd(_SouHdmc) '载入原有资料

        End If
    End Sub


    ''' <summary>
    ''' Holds the record read by Load_Enterhd; Save builds its own separate instance instead of
    ''' using this one.
    ''' </summary>
    Private CLDjj As Class_djj = New Class_djj
    Private hdtype As String = ""
    ''' <summary>
    ''' Reads the named activity into CLDjj.Enterhd and copies each field into its control. If HdMc
    ''' is empty after the read, the activity is treated as not found and the form keeps its current
    ''' values.
    ''' </summary>
    Public Sub Load_Enterhd(ByVal hdmc As String)
        CLDjj.Enterhd_read(hdmc)
        If CLDjj.Enterhd.HdMc = "" Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim rd As OleDb.OleDbDataReader = Nothing
        Try
            txthdmc.Text = CLDjj.Enterhd.HdMc
            dtpZs_start.Value = CLDjj.Enterhd.Hd_start
            dtpZs_end.Value = CLDjj.Enterhd.Hd_end
            If CLDjj.Enterhd.Zs_mode = "代金券" Then
                optzs_djj.Checked = True
            Else
                optzs_jf.Checked = True
            End If
            nudzsjfnum.Value = CLDjj.Enterhd.Jfnum

            txtmc.Text = CLDjj.Enterhd.JMc
            txtjhm.Text = CLDjj.Enterhd.JStart_Jhm
            txtnext_new_jhm.Text = CLDjj.Enterhd.next_new_jhm
            NUDje.Value = CLDjj.Enterhd.Jje
            cmbsyfs.Text = CLDjj.Enterhd.JSyfs
            NUDzdxfje.Value = CLDjj.Enterhd.JZdxfje
            chkonlyhy.Checked = CLDjj.Enterhd.JOnlyHyUse
            ' Only the fields of the chosen validity mode are loaded; the other mode's controls
            ' keep their defaults.
            If CLDjj.Enterhd.JYxq_Mode = "天数" Then
                optyxq_mode_ts.Checked = True
                nudts.Value = CLDjj.Enterhd.Jts
            Else
                optyxq_mode_qx.Checked = True
                DTPyxq_rq1.Value = CLDjj.Enterhd.JYxq_start
                DTPyxq_rq2.Value = CLDjj.Enterhd.JYxq_end
            End If
            '参加的商品名称
            If CLDjj.Check_Splb(CLDjj.Enterhd.JXfSPLB, "所有商品") Then
                Optxfsplb_All.Checked = True
            Else
                If CLDjj.Check_Splb(CLDjj.Enterhd.JXfSPLB, "微商城类别") Then
                    Optxfsplb_spwsclb.Checked = True
                    For Each dr As DataGridViewRow In dgvxfsplb.Rows
                        ' Each row is ticked when Check_Splb finds its category name in the stored
                        ' string, and is set to unticked otherwise.
                        dr.Cells("参加").Value = IIf(CLDjj.Check_Splb(CLDjj.Enterhd.JXfSPLB, dr.Cells("商品类别").Value.ToString), "√", "□")
                    Next
                Else
                    Optxfsplb_splb.Checked = True
                    For Each dr As DataGridViewRow In dgvxfsplb.Rows
                        dr.Cells("参加").Value = IIf(CLDjj.Check_Splb(CLDjj.Enterhd.JXfSPLB, dr.Cells("商品类别").Value.ToString), "√", "□")
                    Next
                End If

            End If
            '参加的门店名称
            If CLDjj.Check_Storename(CLDjj.Enterhd.JXfStorename, "所有门店") Then
                optXFstorename_all.Checked = True
            Else
                optXFStorename_Storename.Checked = True
                For Each dr As DataGridViewRow In dgvxfstorename.Rows
                    dr.Cells("参加").Value = IIf(CLDjj.Check_Storename(CLDjj.Enterhd.JXfStorename, dr.Cells("门店名称").Value.ToString), "√", "□")
                Next
            End If


        Catch ex As Exception
            MsgBox("读取信息失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If Not IsNothing(rd) Then rd.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when Enterhd_Save does. A failed check shows a message, focuses the
    ''' control at fault and returns False. Any exception is reported and also returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            Dim TmpEnt As Class_djj = New Class_djj
            TmpEnt.Enterhd.HdType = hdtype
            TmpEnt.Enterhd.HdMc = txthdmc.Text
            TmpEnt.Enterhd.Hd_start = dtpZs_start.Value
            TmpEnt.Enterhd.Hd_end = dtpZs_end.Value
            If optzs_djj.Checked Then
                TmpEnt.Enterhd.Zs_mode = "代金券"
            Else
                TmpEnt.Enterhd.Zs_mode = "积分"
            End If
            TmpEnt.Enterhd.Jfnum = nudzsjfnum.Value
            TmpEnt.Enterhd.JMc = txtmc.Text
            TmpEnt.Enterhd.JStart_Jhm = txtjhm.Text
            TmpEnt.Enterhd.next_new_jhm = txtnext_new_jhm.Text
            ' A blank next-number field falls back to the starting number.
            If TmpEnt.Enterhd.next_new_jhm = "" Then
                TmpEnt.Enterhd.next_new_jhm = TmpEnt.Enterhd.JStart_Jhm
            End If
            TmpEnt.Enterhd.Jje = NUDje.Value
            TmpEnt.Enterhd.JSyfs = cmbsyfs.Text
            TmpEnt.Enterhd.JZdxfje = NUDzdxfje.Value
            TmpEnt.Enterhd.JOnlyHyUse = chkonlyhy.Checked
            If optyxq_mode_ts.Checked Then
                TmpEnt.Enterhd.JYxq_Mode = "天数"
            Else
                TmpEnt.Enterhd.JYxq_Mode = "固定期限"
            End If
            ' Both the day count and the date range are saved, whichever validity mode is chosen.
            TmpEnt.Enterhd.Jts = nudts.Value
            TmpEnt.Enterhd.JYxq_start = DTPyxq_rq1.Value
            TmpEnt.Enterhd.JYxq_end = DTPyxq_rq2.Value

            TmpEnt.Enterhd.JXfSPLB = Creat_xf_Splb_String()
            TmpEnt.Enterhd.JXfStorename = Creat_xf_storename_String()

            ' These checks run only for the voucher reward; in points mode even an empty activity
            ' name reaches Enterhd_Save.
            If optzs_djj.Checked Then
                If TmpEnt.Enterhd.HdMc = "" Then
                    MessageBox.Show("活动名称不可以为空！") : txthdmc.Focus() : Return False
                End If
                If TmpEnt.Enterhd.JMc = "" Then
                    MessageBox.Show("券名称不可以为空！") : txtmc.Focus() : Return False
                End If

                If TmpEnt.Enterhd.JStart_Jhm = "" Then
                    MessageBox.Show("起始的券号码不可以为空！") : txtjhm.Focus() : Return False
                End If
                ' OC_Bh_Add_1 is used only as a probe: a start number it leaves unchanged, or for
                ' which it returns an empty string, is rejected as not incrementable.
                Dim temp_bh As String = OC_Bh_Add_1(TmpEnt.Enterhd.JStart_Jhm)
                If temp_bh = TmpEnt.Enterhd.JStart_Jhm Or temp_bh = "" Then
                    MessageBox.Show("起始的券号码格式有误，要求最后一位是数字，可以实现递增！") : txtjhm.Focus() : Return False
                End If
                If TmpEnt.Enterhd.Jje <= 0 Then
                    MessageBox.Show("券金额要求大于0！") : NUDje.Focus() : Return False
                End If
                If TmpEnt.Enterhd.JSyfs = "" Then
                    MessageBox.Show("请选择一种券的使用方式！") : cmbsyfs.Focus() : Return False
                End If
            End If

            ' The name the form was opened with is passed along; it is empty for a new activity.
            Return TmpEnt.Enterhd_Save(_SouHdmc)
        Catch ex As Exception
            MsgBox("保存失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function
    '获得消费的商品类别
    '                                             "::所有商品","::商品类别","::微商城类别"
    Private Function Creat_xf_Splb_String() As String
        ' Builds '::', then a mode tag, then each ticked row's name, each followed by '::'. For
        ' example, product-category mode with rows A and C ticked gives '::商品类别::A::C::'. With
        ' nothing ticked the string is just the tag, and the all-products mode ignores the grid
        ' entirely.
        Dim temp As String = "::"
        If Optxfsplb_All.Checked Then
            temp = temp + "所有商品::"
        Else
            If Optxfsplb_splb.Checked Then
                temp = temp + "商品类别::"
            Else
                temp = temp + "微商城类别::"
            End If
            For Each dr As DataGridViewRow In dgvxfsplb.Rows
                If dr.Cells("参加").Value.ToString = "√" Then
                    temp = temp + dr.Cells("商品类别").Value.ToString + "::"
                End If
            Next
        End If
        Return temp
    End Function
    '填充表格
    Private Sub Fill_xf_All_Splb()
        ' Rebuilds dgvxfsplb with every row unticked, which discards any earlier ticks. Only the
        ' product-category option uses SysVal_Splb_name; the mall-category and all-products
        ' options both use SysVal_Qtsx1_name. GetUpperBound gives -1 for an empty array, so the
        ' loop then adds no rows.
        Dim OC_SQLRD_DT = New Class_SQLRD_DT_DGV

        Dim dtv As DataTable = New DataTable
        dtv.Columns.Add("参加", GetType(System.String))
        dtv.Columns.Add("商品类别", GetType(System.String))

        Dim newrow As DataRow
        If Optxfsplb_splb.Checked Then
            For I As Integer = 0 To SysVal_Splb_name.GetUpperBound(0)
                newrow = dtv.NewRow()
                newrow.Item("参加") = "□"
                newrow.Item("商品类别") = SysVal_Splb_name(I)
                dtv.Rows.Add(newrow)
            Next
        Else
            For I As Integer = 0 To SysVal_Qtsx1_name.GetUpperBound(0)
                newrow = dtv.NewRow()
                newrow.Item("参加") = "□"
                newrow.Item("商品类别") = SysVal_Qtsx1_name(I)
                dtv.Rows.Add(newrow)
            Next
        End If

        Try

            ' The old binding is dropped before Class_SQLRD_DT_DGV binds the new table.
            dgvxfsplb.DataSource = Nothing
            OC_SQLRD_DT.T_Add_NO = False
            OC_SQLRD_DT.T_Dgv = dgvxfsplb

            OC_SQLRD_DT.T_Dt = dtv
            OC_SQLRD_DT.T_RowHeadersVisible = False
            OC_SQLRD_DT.T_SQLreader = Nothing
            OC_SQLRD_DT.T_Sumcol_hjcols = {}
            OC_SQLRD_DT.T_Sumcol_Text = ""
            OC_SQLRD_DT.T_table_Name = Me.Name + "." + dgvxfsplb.Name
            OC_SQLRD_DT.OC_Dt_To_Dgv()

            ' Sorting is turned off so clicks on a column header cannot reorder the rows.
            For I As Integer = 0 To dgvxfsplb.Columns.Count - 1
                dgvxfsplb.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            MsgBox("初始化表格失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    Private Sub dgvxfsplb_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvxfsplb.CellClick
        ' Clicks on the header row (index -1) are ignored, and only the 参加 column toggles between
        ' □ and √.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If dgvxfsplb.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            '如果是商品类别前面有【
            If dgvxfsplb.Rows(e.RowIndex).Cells("商品类别").Value.ToString.StartsWith("【") Then
                ' Rows whose name starts with 【 cannot be toggled by a click, though the
                ' select-all menu command still ticks them.
                Exit Sub
            End If
            ' Any value other than □ is treated as ticked and becomes □.
            If dgvxfsplb.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                dgvxfsplb.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                dgvxfsplb.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub

    '点击选取商品类别
    Private Sub btnsale_selectallsplb_Click(sender As Object, e As EventArgs) Handles btnsale_selectallsplb.Click, btnsale_selectallspwsclb.Click
        ' One handler serves both category select buttons. It stores the target grid in curr_dgv
        ' so the shared context menu commands know which grid to change.
        curr_dgv = dgvxfsplb
        ContextMenuStrip_select.Show(MousePosition.X, MousePosition.Y)
    End Sub


    ''' <summary>
    ''' Set by the select buttons just before ContextMenuStrip_select is shown; all three menu
    ''' handlers act on this grid.
    ''' </summary>
    Private curr_dgv As DataGridView = Nothing

#Region "选取商品类别"
    '选取所有行
    Private Sub 选取所有行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 选取所有行ToolStripMenuItem.Click
        ' Ticks every row, including rows starting with 【 that a cell click leaves alone.
        For I As Integer = 0 To curr_dgv.Rows.Count - 1
            curr_dgv.Rows(I).Cells("参加").Value = "√"
        Next
    End Sub
    '反向选取
    Private Sub 反向选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 反向选取ToolStripMenuItem.Click
        For I As Integer = 0 To curr_dgv.Rows.Count - 1
            ' Rows holding □ become √, and every other value becomes □.
            If curr_dgv.Rows(I).Cells("参加").Value = "□" Then
                curr_dgv.Rows(I).Cells("参加").Value = "√"
            Else
                curr_dgv.Rows(I).Cells("参加").Value = "□"
            End If
        Next
    End Sub
    '取消所有选取
    Private Sub 取消所有选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 取消所有选取ToolStripMenuItem.Click
        For I As Integer = 0 To curr_dgv.Rows.Count - 1
            curr_dgv.Rows(I).Cells("参加").Value = "□"
        Next
    End Sub
#End Region

#Region "商品类别 切换"
    Private Sub Optxfsplb_spwsclb_CheckedChanged(sender As Object, e As EventArgs) Handles Optxfsplb_spwsclb.CheckedChanged
        ' CheckedChanged fires both for the button being checked and for the one being cleared;
        ' the If keeps only the newly checked case. Refilling clears all ticks, and the visible
        ' select button is swapped to match the mode.
        If Optxfsplb_spwsclb.Checked Then
            Fill_xf_All_Splb()
            btnsale_selectallsplb.Visible = False
            btnsale_selectallspwsclb.Visible = True
        End If
    End Sub

    Private Sub Optxfsplb_splb_CheckedChanged(sender As Object, e As EventArgs) Handles Optxfsplb_splb.CheckedChanged
        ' Works the same way for product-category mode. The all-products option has no handler, so
        ' choosing it leaves the grid as it was.
        If Optxfsplb_splb.Checked Then
            Fill_xf_All_Splb()
            btnsale_selectallsplb.Visible = True
            btnsale_selectallspwsclb.Visible = False
        End If
    End Sub
#End Region

    Private Function Creat_xf_storename_String() As String
        ' Uses the same '::' format as the category string but with no mode tag: all stores gives
        ' '::所有门店::', and stores A and B ticked gives '::A::B::'.
        Dim temp As String = "::"
        If optXFstorename_all.Checked Then
            temp = temp + "所有门店::"
        Else
            For Each dr As DataGridViewRow In dgvxfstorename.Rows
                If dr.Cells("参加").Value.ToString = "√" Then
                    temp = temp + dr.Cells("门店名称").Value.ToString + "::"
                End If
            Next
        End If
        Return temp
    End Function
    Private Sub Fill_xf_All_storename()
        ' Rebuilds dgvxfstorename from SysVal_Store_name, with every store unticked.
        Dim OC_SQLRD_DT = New Class_SQLRD_DT_DGV

        Dim dtv As DataTable = New DataTable
        dtv.Columns.Add("参加", GetType(System.String))
        dtv.Columns.Add("门店名称", GetType(System.String))

        Dim newrow As DataRow
        For I As Integer = 0 To SysVal_Store_name.GetUpperBound(0)
            newrow = dtv.NewRow()
            newrow.Item("参加") = "□"
            newrow.Item("门店名称") = SysVal_Store_name(I)
            dtv.Rows.Add(newrow)
        Next

        Try

            dgvxfstorename.DataSource = Nothing
            OC_SQLRD_DT.T_Add_NO = False
            OC_SQLRD_DT.T_Dgv = dgvxfstorename

            OC_SQLRD_DT.T_Dt = dtv
            OC_SQLRD_DT.T_RowHeadersVisible = False
            OC_SQLRD_DT.T_SQLreader = Nothing
            OC_SQLRD_DT.T_Sumcol_hjcols = {}
            OC_SQLRD_DT.T_Sumcol_Text = ""
            OC_SQLRD_DT.T_table_Name = Me.Name + "." + dgvxfstorename.Name
            OC_SQLRD_DT.OC_Dt_To_Dgv()

            ' Each refill also resets the selection to all stores, so a loaded store choice has to
            ' be applied after this runs. Load_Enterhd does this, because Clear_Val runs on Load
            ' first.
            optXFstorename_all.Checked = True

            For I As Integer = 0 To dgvxfstorename.Columns.Count - 1
                dgvxfstorename.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            MsgBox("初始化表格失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try


    End Sub
    Private Sub dgvxfstorename_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvxfstorename.CellClick
        ' Follows the same toggle rules as the category grid: header clicks and rows starting with
        ' 【 are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If dgvxfstorename.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            '如果是门店名称前面有【
            If dgvxfstorename.Rows(e.RowIndex).Cells("门店名称").Value.ToString.StartsWith("【") Then
                Exit Sub
            End If

            If dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub

    '点击选取门店
    Private Sub btnsale_selectallstorename_Click(sender As Object, e As EventArgs) Handles btnsale_selectallstorename.Click
        ' Points the shared context menu at the store grid.
        curr_dgv = dgvxfstorename
        ContextMenuStrip_select.Show(MousePosition.X, MousePosition.Y)

    End Sub


    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        ' Cancel tells the caller that nothing was saved.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        ' The form closes with OK only after a successful save; on failure it stays open so the
        ' input can be corrected.
        If Save() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub


End Class
