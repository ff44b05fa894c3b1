' Lets the user view or edit one voucher campaign record held by Class_djj. The constructor stores
' the source campaign name. Load resets every control and builds the two check grids. Shown then
' reads the record into the controls, so the grids already exist when their checkmarks are
' applied. Set_Window_Work_State decides from permissions whether the save button appears. Save
' copies the controls into a fresh Class_djj, validates them and passes the original name to
' Ljhd_Save. Category and store choices are stored as "::"-delimited strings, and grid cells hold
' "√" or "□" as their checked flag.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmdjj_ljhd_add
    ''' <summary>
    ''' Name passed to the constructor; when empty, Shown loads nothing. It is also handed unchanged
    ''' to Ljhd_Save, even if the user edits txthdmc.
    ''' </summary>
    Private _SouHdmc As String = ""
    ''' <summary>
    ''' Holds the record read by Load_ljhd; Save builds its own separate instance instead of reusing
    ''' this one.
    ''' </summary>
    Private CLDjj As New Class_djj
    ''' <summary>
    ''' Set by the select-all button handlers just before the context menu opens. The three menu
    ''' handlers act on whatever grid it points to, so they rely on one of those buttons having been
    ''' clicked first.
    ''' </summary>
    Private curr_dgv As DataGridView = Nothing

    Public Sub New(ByVal Hdmc As String) '新增、更改、查看

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        _SouHdmc = Hdmc
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Clear_Val()
    End Sub

    ''' <summary>
    ''' Hides save first, so only the "代金券_更改" state can reveal it, and only after the edit
    ''' permission passes. That failure closes the form and returns False. Every other state is
    ''' read-only and needs the view permission; failing it shows a message but leaves the form
    ''' open, so the caller must act on the return value.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean

        '0.重置按钮
        Btnsave.Visible = False

        Select Case _Work_State_str
            Case "代金券_更改"
                If Not OC_Check_Ygqx("代金券_更改", True, "") Then
                    Me.Close()
                    Return False
                End If
                Btnsave.Visible = True

            Case Else
                If Not OC_Check_Ygqx("代金券_查看", False, "") Then
                    MessageBox.Show("您没有查看代金券的权限！", "权限不足", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If

        End Select

        Return True
    End Function

    ''' <summary>
    ''' Default form: both date ranges span today from 00:00:00 to 23:59:59, validity is 30 days,
    ''' and all categories and stores are selected. The grids are filled after Optxfsplb_All is set,
    ''' so Fill_xf_All_Splb takes its non-category branch.
    ''' </summary>
    Private Sub Clear_Val()
        Me.Cursor = Cursors.WaitCursor
        Try
            txthdmc.Text = ""
            dtpZs_start.Value = Get_CurToday_DateAndTime000000()
            dtpZs_end.Value = Get_CurToday_DateAndTime235959()

            txtmc.Text = ""
            txtjhm.Text = ""
            txtnext_new_jhm.Text = ""
            NUDje.Value = 0
            ' The usage-mode list is rebuilt with a single entry, so cmbsyfs starts with that
            ' value and Save's empty-mode check only fires if the text is cleared.
            cmbsyfs.Items.Clear()
            cmbsyfs.Items.Add("单次不找零")
            cmbsyfs.Text = "单次不找零"
            NUDzdxfje.Value = 0
            optyxq_mode_ts.Checked = True
            nudts.Value = 30
            DTPyxq_rq1.Value = Get_CurToday_DateAndTime000000()
            DTPyxq_rq2.Value = Get_CurToday_DateAndTime235959()
            chkonlyhy.Checked = False

            Optxfsplb_All.Checked = True
            Fill_xf_All_Splb()
            Fill_xf_All_storename()

        Catch ex As Exception
            MsgBox("清空失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs after Load, so Clear_Val has already filled both grids before Load_ljhd marks rows in
    ''' them.
    ''' </summary>
    Private Sub frmdjj_chg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If _SouHdmc <> "" Then
            Load_ljhd(_SouHdmc)
        End If
    End Sub

    ''' <summary>
    ''' After Ljhd_read, an empty HdMc means nothing was found, and the cleared form is left as is.
    ''' A value outside a NumericUpDown's range throws, which lands in the catch with a message and
    ''' leaves the remaining controls unset.
    ''' </summary>
    Public Sub Load_ljhd(ByVal hdmc As String)
        CLDjj.Ljhd_read(hdmc)

        If CLDjj.Ljhd.HdMc = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim reader As OleDb.OleDbDataReader = Nothing
        Try

            txthdmc.Text = CLDjj.Ljhd.HdMc
            dtpZs_start.Value = CLDjj.Ljhd.Lj_start
            dtpZs_end.Value = CLDjj.Ljhd.Lj_end

            txtmc.Text = CLDjj.Ljhd.JMc
            txtjhm.Text = CLDjj.Ljhd.JStart_Jhm
            txtnext_new_jhm.Text = CLDjj.Ljhd.next_new_jhm
            NUDje.Value = CLDjj.Ljhd.Jje
            cmbsyfs.Text = CLDjj.Ljhd.JSyfs
            NUDzdxfje.Value = CLDjj.Ljhd.JZdxfje
            chkonlyhy.Checked = CLDjj.Ljhd.JOnlyHyUse

            ' Any mode other than "天数" is treated as a fixed date range. Only the chosen branch's
            ' controls receive record values; the others keep their Clear_Val defaults.
            If CLDjj.Ljhd.JYxq_Mode = "天数" Then
                optyxq_mode_ts.Checked = True
                nudts.Value = CLDjj.Ljhd.Jts
            Else
                optyxq_mode_qx.Checked = True
                DTPyxq_rq1.Value = CLDjj.Ljhd.JYxq_start
                DTPyxq_rq2.Value = CLDjj.Ljhd.JYxq_end
            End If

            ' The stored string carries a marker for its mode, tested in this order. Checking
            ' Optxfsplb_spwsclb or Optxfsplb_splb fires its CheckedChanged handler, which refills
            ' the category grid before the loop below marks rows in it.
            If CLDjj.Check_Splb(CLDjj.Ljhd.JXfSPLB, "所有商品") Then
                Optxfsplb_All.Checked = True
            ElseIf CLDjj.Check_Splb(CLDjj.Ljhd.JXfSPLB, "微商城类别") Then
                Optxfsplb_spwsclb.Checked = True
                For Each dgr As DataGridViewRow In dgvxfsplb.Rows
                    ' Each row's category is looked up in the stored string, so names no longer
                    ' present in the list are silently dropped.
                    dgr.Cells("参加").Value = IIf(CLDjj.Check_Splb(CLDjj.Ljhd.JXfSPLB, dgr.Cells("商品类别").Value.ToString()), "√", "□")
                Next
            Else
                Optxfsplb_splb.Checked = True
                For Each dgr As DataGridViewRow In dgvxfsplb.Rows
                    dgr.Cells("参加").Value = IIf(CLDjj.Check_Splb(CLDjj.Ljhd.JXfSPLB, dgr.Cells("商品类别").Value.ToString()), "√", "□")
                Next
            End If

            ' The store grid is not refilled here; its rows come from Clear_Val and are only
            ' marked.
            If CLDjj.Check_Storename(CLDjj.Ljhd.JXfStorename, "所有门店") Then
                optXFstorename_all.Checked = True
            Else
                optXFStorename_Storename.Checked = True
                For Each dgr As DataGridViewRow In dgvxfstorename.Rows
                    dgr.Cells("参加").Value = IIf(CLDjj.Check_Storename(CLDjj.Ljhd.JXfStorename, dgr.Cells("门店名称").Value.ToString()), "√", "□")
                Next
            End If

        Catch ex As Exception
            MsgBox("读取信息失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(reader) Then reader.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' All fields are copied before any check, and checks run in a fixed order, so the first
    ''' failing field gets focus. Any exception shows a message and returns False, which keeps the
    ''' form open.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            Dim cls_djj As New Class_djj

            cls_djj.Ljhd.HdMc = txthdmc.Text
            cls_djj.Ljhd.Lj_start = dtpZs_start.Value
            cls_djj.Ljhd.Lj_end = dtpZs_end.Value
            cls_djj.Ljhd.JMc = txtmc.Text
            cls_djj.Ljhd.JStart_Jhm = txtjhm.Text
            cls_djj.Ljhd.next_new_jhm = txtnext_new_jhm.Text
            ' A blank next number falls back to the starting number; for example, start "A001"
            ' with nothing typed saves next "A001".
            If cls_djj.Ljhd.next_new_jhm = "" Then cls_djj.Ljhd.next_new_jhm = cls_djj.Ljhd.JStart_Jhm
            cls_djj.Ljhd.Jje = NUDje.Value
            cls_djj.Ljhd.JSyfs = cmbsyfs.Text
            cls_djj.Ljhd.JZdxfje = NUDzdxfje.Value
            cls_djj.Ljhd.JOnlyHyUse = chkonlyhy.Checked

            If optyxq_mode_ts.Checked Then
                cls_djj.Ljhd.JYxq_Mode = "天数"
            Else
                cls_djj.Ljhd.JYxq_Mode = "固定期限"
            End If
            ' Days and both range dates are saved whatever the mode; JYxq_Mode tells which of them
            ' applies.
            cls_djj.Ljhd.Jts = Convert.ToInt32(nudts.Value)
            cls_djj.Ljhd.JYxq_start = DTPyxq_rq1.Value
            cls_djj.Ljhd.JYxq_end = DTPyxq_rq2.Value

            cls_djj.Ljhd.JXfSPLB = Creat_xf_Splb_String()
            cls_djj.Ljhd.JXfStorename = Creat_xf_storename_String()

            If cls_djj.Ljhd.HdMc = "" Then
                MessageBox.Show("活动名称不可以为空！")
                txthdmc.Focus()
                Return False
            End If

            If cls_djj.Ljhd.JMc = "" Then
                MessageBox.Show("券名称不可以为空！")
                txtmc.Focus()
                Return False
            End If

            If cls_djj.Ljhd.JStart_Jhm = "" Then
                MessageBox.Show("起始的券号码不可以为空！")
                txtjhm.Focus()
                Return False
            End If
            ' The starting code must be incrementable. As the message states, its last character
            ' must be a digit, so a result that is empty or equal to the input is rejected.
            Dim jhm_jia_1 As String = OC_Bh_Add_1(cls_djj.Ljhd.JStart_Jhm)
            If jhm_jia_1 = cls_djj.Ljhd.JStart_Jhm Or jhm_jia_1 = "" Then
                MessageBox.Show("起始的券号码格式有误，要求最后一位是数字，可以实现递增！")
                txtjhm.Focus()
                Return False
            End If

            ' Only the face value must be positive; the minimum spend NUDzdxfje has no check, so 0
            ' is accepted.
            If cls_djj.Ljhd.Jje <= 0 Then
                MessageBox.Show("券金额要求大于0！")
                NUDje.Focus()
                Return False
            End If

            If cls_djj.Ljhd.JSyfs = "" Then
                MessageBox.Show("请选择一种券的使用方式！")
                cmbsyfs.Focus()
                Return False
            End If

            ' The name the form was opened with is passed, not the possibly edited txthdmc value.
            Return cls_djj.Ljhd_Save(_SouHdmc)
        Catch ex As Exception
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a delimited list with a mode marker. For example, category mode with rows A and B
    ''' checked gives "::商品类别::A::B::", and the all option gives "::所有商品::". The leading and
    ''' trailing "::" wrap every entry in delimiters. Any state other than the first two options
    ''' counts as the mall-category mode.
    ''' </summary>
    Private Function Creat_xf_Splb_String() As String
        Dim sp_str As String = "::"
        If Optxfsplb_All.Checked Then
            sp_str &= "所有商品::"
        Else
            If Optxfsplb_splb.Checked Then
                sp_str &= "商品类别::"
            Else
                sp_str &= "微商城类别::"
            End If
            For Each dgr As DataGridViewRow In dgvxfsplb.Rows
                If dgr.Cells("参加").Value.ToString() = "√" Then
                    sp_str &= dgr.Cells("商品类别").Value.ToString() & "::"
                End If
            Next
        End If
        Return sp_str
    End Function

    ''' <summary>
    ''' Rows come from SysVal_Splb_name only when Optxfsplb_splb is checked, and from
    ''' SysVal_Qtsx1_name otherwise, including when all is checked. Every row starts as "□", so a
    ''' refill discards earlier checkmarks.
    ''' </summary>
    Private Sub Fill_xf_All_Splb()
        Dim OC_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
        Dim dt As New DataTable

        dt.Columns.Add("参加", GetType(String))
        dt.Columns.Add("商品类别", GetType(String))

        If Optxfsplb_splb.Checked Then
            For i As Integer = 0 To SysVal_Splb_name.GetUpperBound(0)
                Dim r As DataRow = dt.NewRow

                r("参加") = "□"
                r("商品类别") = SysVal_Splb_name(i)

                dt.Rows.Add(r)
            Next
        Else
            For i As Integer = 0 To SysVal_Qtsx1_name.GetUpperBound(0)
                Dim r As DataRow = dt.NewRow

                r("参加") = "□"
                r("商品类别") = SysVal_Qtsx1_name(i)

                dt.Rows.Add(r)
            Next
        End If

        Try
            dgvxfsplb.DataSource = Nothing

            OC_SQLRD_DT_DGV.T_Add_NO = False

            OC_SQLRD_DT_DGV.T_Dgv = dgvxfsplb
            OC_SQLRD_DT_DGV.T_Dt = dt
            OC_SQLRD_DT_DGV.T_RowHeadersVisible = False
            OC_SQLRD_DT_DGV.T_SQLreader = Nothing
            OC_SQLRD_DT_DGV.T_Sumcol_hjcols = New String() {}
            OC_SQLRD_DT_DGV.T_Sumcol_Text = ""
            ' The grid is bound through Class_SQLRD_DT_DGV from the in-memory table with no reader
            ' and no sum columns, keyed by form and grid name.
            OC_SQLRD_DT_DGV.T_table_Name = Me.Name & "." & dgvxfsplb.Name

            OC_SQLRD_DT_DGV.OC_Dt_To_Dgv()

            ' Sorting is turned off on every column after binding.
            For i As Integer = 0 To dgvxfsplb.Columns.Count - 1
                dgvxfsplb.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking a checkmark cell toggles it, and the header row (index -1) is ignored. Rows whose
    ''' name starts with "【" cannot be toggled by click, though the context-menu handlers have no
    ''' such check.
    ''' </summary>
    Private Sub dgvxfsplb_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvxfsplb.CellClick
        If e.RowIndex < 0 Then Exit Sub

        If dgvxfsplb.Columns(e.ColumnIndex).Name.ToString() = "参加" Then
            If dgvxfsplb.Rows(e.RowIndex).Cells("商品类别").Value.ToString().StartsWith("【") Then
                Exit Sub
            End If
            If dgvxfsplb.Rows(e.RowIndex).Cells("参加").Value.ToString() = "□" Then
                dgvxfsplb.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                dgvxfsplb.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both category buttons aim the menu at the same grid; the menu opens at the mouse position.
    ''' </summary>
    Private Sub btnsale_selectallsplb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsale_selectallsplb.Click, btnsale_selectallspwsclb.Click
        curr_dgv = dgvxfsplb
        ContextMenuStrip_select.Show(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Unlike the category string, the specific-store form has no mode marker. For example, stores
    ''' S1 and S2 checked give "::S1::S2::", and none checked gives "::".
    ''' </summary>
    Private Function Creat_xf_storename_String() As String
        Dim sp_str As String = "::"
        If optXFstorename_all.Checked Then
            sp_str &= "所有门店::"
        Else

            For Each dgr As DataGridViewRow In dgvxfstorename.Rows
                If dgr.Cells("参加").Value.ToString() = "√" Then
                    sp_str &= dgr.Cells("门店名称").Value.ToString() & "::"
                End If
            Next
        End If
        Return sp_str
    End Function

    ''' <summary>
    ''' Rows come from SysVal_Store_name and all start as "□".
    ''' </summary>
    Private Sub Fill_xf_All_storename()
        Dim OC_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
        Dim dt As New DataTable

        dt.Columns.Add("参加", GetType(String))
        dt.Columns.Add("门店名称", GetType(String))

        For i As Integer = 0 To SysVal_Store_name.GetUpperBound(0)
            Dim r As DataRow = dt.NewRow

            r("参加") = "□"
            r("门店名称") = SysVal_Store_name(i)

            dt.Rows.Add(r)
        Next

        Try
            dgvxfstorename.DataSource = Nothing

            OC_SQLRD_DT_DGV.T_Add_NO = False

            OC_SQLRD_DT_DGV.T_Dgv = dgvxfstorename
            OC_SQLRD_DT_DGV.T_Dt = dt
            OC_SQLRD_DT_DGV.T_RowHeadersVisible = False
            OC_SQLRD_DT_DGV.T_SQLreader = Nothing
            OC_SQLRD_DT_DGV.T_Sumcol_hjcols = New String() {}
            OC_SQLRD_DT_DGV.T_Sumcol_Text = ""
            OC_SQLRD_DT_DGV.T_table_Name = Me.Name & "." & dgvxfstorename.Name

            OC_SQLRD_DT_DGV.OC_Dt_To_Dgv()

            ' Every fill resets the option to all stores, so the grid's marks only count once
            ' Load_ljhd or the user switches to specific stores.
            optXFstorename_all.Checked = True

            For i As Integer = 0 To dgvxfstorename.Columns.Count - 1
                dgvxfstorename.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dgvxfstorename_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvxfstorename.CellClick
        If e.RowIndex < 0 Then Exit Sub

        If dgvxfstorename.Columns(e.ColumnIndex).Name.ToString() = "参加" Then
            If dgvxfstorename.Rows(e.RowIndex).Cells("门店名称").Value.ToString().StartsWith("【") Then
                Exit Sub
            End If
            If dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value.ToString() = "□" Then
                dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub

    Private Sub btnsale_selectallstorename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsale_selectallstorename.Click
        curr_dgv = dgvxfstorename
        ContextMenuStrip_select.Show(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Cancel result tells the caller nothing was saved.
    ''' </summary>
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes with OK only on a successful save; a failed validation leaves the form open on the
    ''' offending field.
    ''' </summary>
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        If Save() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub 选取所有行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选取所有行ToolStripMenuItem.Click
        For i As Integer = 0 To curr_dgv.Rows.Count - 1
            curr_dgv.Rows(i).Cells("参加").Value = "√"
        Next
    End Sub


    ''' <summary>
    ''' Any value other than "□" becomes "□", so the inversion treats only "□" as unchecked.
    ''' </summary>
    Private Sub 反向选取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 反向选取ToolStripMenuItem.Click
        For i As Integer = 0 To curr_dgv.Rows.Count - 1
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

    ''' <summary>
    ''' Switching to mall categories refills the grid from the other list, discarding checkmarks,
    ''' and shows the matching select-all button.
    ''' </summary>
    Private Sub Optxfsplb_spwsclb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optxfsplb_spwsclb.CheckedChanged
        If Optxfsplb_spwsclb.Checked Then
            Fill_xf_All_Splb()
            btnsale_selectallsplb.Visible = False
            btnsale_selectallspwsclb.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Switching to product categories refills from SysVal_Splb_name and swaps the buttons back.
    ''' Selecting the all option triggers neither handler's refill.
    ''' </summary>
    Private Sub Optxfsplb_splb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optxfsplb_splb.CheckedChanged
        If Optxfsplb_splb.Checked Then
            Fill_xf_All_Splb()
            btnsale_selectallsplb.Visible = True
            btnsale_selectallspwsclb.Visible = False
        End If
    End Sub

End Class
