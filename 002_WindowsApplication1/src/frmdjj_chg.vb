' Edits or views one voucher record in a dialog. On Load, Clear_Val resets every field and fills
' two check grids, one of product categories and one of stores, with unchecked rows. On Shown,
' Load_djj reads the record for the code given to the constructor and overwrites the fields and
' checkmarks. Set_Window_Work_State decides from a permission check whether the OK button shows.
' On OK, Save gathers the fields, encodes both grids as "::"-delimited lists and hands them to
' Class_djj.Djj_Chg, and only a True result closes the dialog with OK.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmdjj_chg

    ''' <summary>
    ''' Record code given to the constructor. If it is empty, Shown loads nothing and the form stays
    ''' cleared. Save also passes it to Djj_Chg, separately from the possibly edited txtjhm value.
    ''' </summary>
    Private _Sou_Jhm As String = ""
    ''' <summary>
    ''' Used only for reading and for the Check_Splb/Check_Storename lookups. Save builds its own
    ''' fresh Class_djj instead.
    ''' </summary>
    Private CLDjj As New Class_djj

    Public Sub New(ByVal jhm As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        _Sou_Jhm = jhm
    End Sub

    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Clear_Val()

    End Sub

    ''' <summary>
    ''' Returns False when the permission check fails, so the caller can stop before using the form.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean

        ' Hidden first, so only a passed change-mode check can make OK visible. View mode never
        ' shows it.
        btnok.Visible = False ''默认是不可以更改，要显示保存按钮，则要权限检查通过

        Select Case _Work_State_str
            Case "代金券_更改"  ''开始更改
                If OC_Check_Ygqx("代金券_更改", True, "") = False Then
                    ''没有权限，是否弹出提示
                    Me.Close() ''关闭窗体
                    Return False ''没有通过权限检查
                Else
                    btnok.Visible = True ''允许显示确定按钮
                End If

            Case Else  ''仅查看
                If OC_Check_Ygqx("代金券_查看", False, "") = False Then
                    ''没有权限，弹出提示
                    MessageBox.Show("您没有查看代金券的权限！", "权限不足", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False ''没有通过权限检查
                End If
        End Select
        Return True '''通过权限检查
    End Function


    Private Sub Clear_Val()
        Me.Cursor = Cursors.WaitCursor
        Try
            txtmc.Text = ""
            txtjhm.Text = ""
            NUDje.Value = 0
            ' The validity range starts as today's start and end times, as returned by these
            ' helpers.
            DTPyxq_rq1.Value = Get_CurToday_DateAndTime000000()
            DTPyxq_rq2.Value = Get_CurToday_DateAndTime235959()

            ' Both lists are cleared before they are filled, so calling this again does not
            ' duplicate items. cmbsyfs gets no default text, unlike cmbzt and cmbCreat_Sou.
            cmbsyfs.Items.Clear()
            cmbsyfs.Items.Add("单次不找零")
            cmbsyfs.Items.Add("累计扣款")

            NUDzdxfje.Value = 0

            cmbzt.Items.Clear()
            cmbzt.Items.Add("正常")
            cmbzt.Items.Add("停用")
            cmbzt.Items.Add("已使用")
            cmbzt.Text = "正常"

            txthykh.Text = ""

            chkonlyhy.Checked = False


            cmbCreat_Sou.Items.Clear()
            cmbCreat_Sou.Items.Add("手工添加")
            cmbCreat_Sou.Items.Add("零售赠送")
            cmbCreat_Sou.Text = "手工添加"
            txtCreat_Ls_djbh.Text = ""

            ' The grids are built here, during Load, so that Load_djj, which runs later on Shown,
            ' has rows whose checkmarks it can set.
            Fill_All_Splb()
            Fill_xf_All_storename()

        Catch ex As Exception
            MsgBox("清空失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub focusmove_Keydown(sender As Object, e As KeyEventArgs) Handles txtjhm.KeyDown, txtjhm.KeyDown, _
        cmbsyfs.KeyDown, txtmc.KeyDown, cmbzt.KeyDown, DTPyxq_rq1.KeyDown, DTPyxq_rq2.KeyDown, NUDje.KeyDown, NUDzdxfje.KeyDown, chkonlyhy.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab: focus goes forward through tab-stop controls, including nested
            ' ones, and wraps around at the end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        ' On a modal dialog, setting DialogResult also closes the form, so no Close call is
        ' needed.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
        If Save() = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Function Save() As Boolean
        Try
            Dim CL As New Class_djj
            CL.Djj.Mc = txtmc.Text
            CL.Djj.Jhm = txtjhm.Text
            ' The picker value is formatted with OC_format_DateTime and parsed back, so only what
            ' that format keeps reaches the record.
            CL.Djj.Yxq_start = CDate(DTPyxq_rq1.Value.ToString(OC_format_DateTime))
            CL.Djj.Yxq_end = CDate(DTPyxq_rq2.Value.ToString(OC_format_DateTime))
            CL.Djj.Je = NUDje.Value
            CL.Djj.Syfs = cmbsyfs.Text
            CL.Djj.Zdxfje = NUDzdxfje.Value
            CL.Djj.Zt = cmbzt.Text
            CL.Djj.hykh = txthykh.Text
            CL.Djj.OnlyHyUse = chkonlyhy.Checked
            CL.Djj.Zjsyrq = txtzjsyrq.Text
            CL.Djj.Djbh = txtxfdjbh.Text
            CL.Djj.Add_rq = CDate(dtpAdd_rq.Value.ToString(OC_format_DateTime))
            CL.Djj.Add_gh = txtAdd_gh.Text
            CL.Djj.SPLB = Creat_Splb_String()
            CL.Djj.Storename = Creat_xf_storename_String()
            CL.Djj.Creat_Sou = cmbCreat_Sou.Text
            CL.Djj.Creat_Ls_djbh = txtCreat_Ls_djbh.Text

            ' The Boolean result of Djj_Chg becomes the result of Save, so a False return keeps
            ' the dialog open without a message from this method.
            Return CL.Djj_Chg(_Sou_Jhm)

        Catch ex As Exception
            ' Any failure shows its message and returns False, and the dialog stays open.
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Private Sub frmdjj_chg_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loading is done in Shown rather than Load because Clear_Val (run in Load) must first
        ' build the grid rows.
        If _Sou_Jhm <> "" Then
            Load_djj(_Sou_Jhm)
        End If
    End Sub

    Public Sub Load_djj(ByVal Jhm As String)
        CLDjj.Djj_Read(Jhm)
        ' An empty code after the read means no record was filled in. The form keeps its cleared
        ' values.
        If CLDjj.Djj.Jhm = "" Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim dr As OleDb.OleDbDataReader = Nothing

        Try
            txtmc.Text = CLDjj.Djj.Mc ''名称
            txtjhm.Text = CLDjj.Djj.Jhm ''券号码
            ' A NumericUpDown throws if the value is outside its Minimum/Maximum. The catch below
            ' then reports it, and the fields after this one stay unset.
            NUDje.Value = CLDjj.Djj.Je ''券金额
            DTPyxq_rq1.Value = CLDjj.Djj.Yxq_start ''有效期
            DTPyxq_rq2.Value = CLDjj.Djj.Yxq_end ''有效期
            cmbsyfs.Text = CLDjj.Djj.Syfs ''使用方式
            NUDzdxfje.Value = CLDjj.Djj.Zdxfje ''最低消费额
            cmbzt.Text = CLDjj.Djj.Zt ''状态
            chkonlyhy.Checked = CLDjj.Djj.OnlyHyUse ''仅限会员使用
            txthykh.Text = CLDjj.Djj.hykh ''使用券的会员卡号
            dtpAdd_rq.Value = CLDjj.Djj.Add_rq ''添加日期
            txtAdd_gh.Text = CLDjj.Djj.Add_gh ''添加工号
            txtzjsyrq.Text = CLDjj.Djj.Zjsyrq  ''最近使用日期
            txtxfdjbh.Text = CLDjj.Djj.Djbh ''消费单据编号
            cmbCreat_Sou.Text = CLDjj.Djj.Creat_Sou ''券来源 
            txtCreat_Ls_djbh.Text = CLDjj.Djj.Creat_Ls_djbh ''生成券的零售单号

            ' The marker value takes precedence. Otherwise every row's mark is recomputed,
            ' replacing the □ written by Fill_All_Splb.
            If CLDjj.Check_Splb(CLDjj.Djj.SPLB, "所有商品") = True Then
                OptAll.Checked = True

            Else
                Optsplb.Checked = True
                For Each r As DataGridViewRow In dgv.Rows
                    r.Cells("参加").Value = IIf(CLDjj.Check_Splb(CLDjj.Djj.SPLB, r.Cells("商品类别").Value.ToString) = True, "√", "□")
                Next
            End If

            If CLDjj.Check_Storename(CLDjj.Djj.Storename, "所有门店") = True Then
                optXFstorename_all.Checked = True

            Else
                optXFStorename_Storename.Checked = True
                For Each r As DataGridViewRow In dgvxfstorename.Rows
                    r.Cells("参加").Value = IIf(CLDjj.Check_Storename(CLDjj.Djj.Storename, r.Cells("门店名称").Value.ToString) = True, "√", "□")
                Next
            End If

        Catch ex As Exception
            MsgBox("读取信息失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If IsNothing(dr) = False Then
                dr.Close()
            End If

            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Function Creat_Splb_String() As String
        ' Example: with rows A and B checked, the result is "::A::B::". With the all option, it is
        ' "::所有商品::". With nothing checked, it is just "::".
        Dim spstr As String = "::"
        If OptAll.Checked = True Then
            spstr = spstr & "所有商品" & "::"
        Else
            For Each r As DataGridViewRow In dgv.Rows
                If r.Cells("参加").Value.ToString = "√" Then
                    spstr = spstr & r.Cells("商品类别").Value.ToString & "::"
                End If
            Next
        End If
        Return spstr

    End Function

    Private Sub Fill_All_Splb()
        Dim _CLass_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV

        Dim dt As New DataTable
        dt.Columns.Add("参加", GetType(System.String))
        dt.Columns.Add("商品类别", GetType(System.String))

        ' GetUpperBound(0) covers every element. An empty array gives -1, so the loop adds no
        ' rows.
        For i As Integer = 0 To SysVal_Splb_name.GetUpperBound(0)
            Dim newitem As DataRow = dt.NewRow()
            newitem("参加") = "□"
            newitem("商品类别") = SysVal_Splb_name(i)
            dt.Rows.Add(newitem)
        Next

        Try
            dgv.DataSource = Nothing

            _CLass_SQLRD_DT_DGV.T_Add_NO = False
            _CLass_SQLRD_DT_DGV.T_Dgv = dgv
            _CLass_SQLRD_DT_DGV.T_Dt = dt
            _CLass_SQLRD_DT_DGV.T_RowHeadersVisible = False
            _CLass_SQLRD_DT_DGV.T_SQLreader = Nothing
            _CLass_SQLRD_DT_DGV.T_Sumcol_hjcols = New String() {}
            _CLass_SQLRD_DT_DGV.T_Sumcol_Text = ""

            _CLass_SQLRD_DT_DGV.T_table_Name = Me.Name & "." & dgv.Name
            _CLass_SQLRD_DT_DGV.OC_Dt_To_Dgv()

            ' The all option is the default until Load_djj finds a specific list.
            OptAll.Checked = True

            ' Sorting is turned off, so clicking a header cannot reorder rows.
            For i As Integer = 0 To dgv.Columns.Count - 1
                dgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellClick
        If e.RowIndex < 0 Then Exit Sub

        If dgv.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            ' Rows whose name starts with 【 are left as they are, so a click never toggles them.
            If dgv.Rows(e.RowIndex).Cells("商品类别").Value.ToString.StartsWith("【") Then
            Else
                If dgv.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                    dgv.Rows(e.RowIndex).Cells("参加").Value = "√"
                Else
                    dgv.Rows(e.RowIndex).Cells("参加").Value = "□"
                End If
            End If

        End If
        Return
    End Sub

    Private Sub btnsale_selectallsplb_Click(sender As Object, e As EventArgs) Handles btnsale_selectallsplb.Click
        ' Marks every row, including the 【 rows that a cell click refuses to toggle. Those rows
        ' then also appear in Creat_Splb_String.
        For i As Integer = 0 To dgv.Rows.Count - 1
            dgv.Rows(i).Cells("参加").Value = "√"
        Next
    End Sub

    Private Function Creat_xf_storename_String() As String
        ' Same encoding as Creat_Splb_String, but over store names. Example: stores X and Y
        ' checked gives "::X::Y::".
        Dim spstr As String = "::"
        If optXFstorename_all.Checked = True Then
            spstr = spstr & "所有门店" & "::"
        Else
            For Each r As DataGridViewRow In dgvxfstorename.Rows
                If r.Cells("参加").Value.ToString = "√" Then
                    spstr = spstr & r.Cells("门店名称").Value.ToString & "::"
                End If
            Next
        End If
        Return spstr
    End Function

    Private Sub Fill_xf_All_storename()
        Dim _CLass_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV

        Dim dt As New DataTable
        dt.Columns.Add("参加", GetType(System.String))
        dt.Columns.Add("门店名称", GetType(System.String))

        ' Same row building as Fill_All_Splb, over SysVal_Store_name.
        For i As Integer = 0 To SysVal_Store_name.GetUpperBound(0)
            Dim newitem As DataRow = dt.NewRow()
            newitem("参加") = "□"
            newitem("门店名称") = SysVal_Store_name(i)
            dt.Rows.Add(newitem)
        Next

        Try
            dgvxfstorename.DataSource = Nothing

            _CLass_SQLRD_DT_DGV.T_Add_NO = False
            _CLass_SQLRD_DT_DGV.T_Dgv = dgvxfstorename
            _CLass_SQLRD_DT_DGV.T_Dt = dt
            _CLass_SQLRD_DT_DGV.T_RowHeadersVisible = False
            _CLass_SQLRD_DT_DGV.T_SQLreader = Nothing
            _CLass_SQLRD_DT_DGV.T_Sumcol_hjcols = New String() {}
            _CLass_SQLRD_DT_DGV.T_Sumcol_Text = ""

            _CLass_SQLRD_DT_DGV.T_table_Name = Me.Name & "." & dgvxfstorename.Name
            _CLass_SQLRD_DT_DGV.OC_Dt_To_Dgv()

            optXFstorename_all.Checked = True

            For i As Integer = 0 To dgvxfstorename.Columns.Count - 1
                dgvxfstorename.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dgvxfstorename_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvxfstorename.CellClick
        If e.RowIndex < 0 Then Exit Sub

        If dgvxfstorename.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            ' As in dgv_CellClick, store rows starting with 【 cannot be toggled by clicking.
            If dgvxfstorename.Rows(e.RowIndex).Cells("门店名称").Value.ToString.StartsWith("【") Then
            Else
                If dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                    dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "√"
                Else
                    dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "□"
                End If
            End If

        End If
        Return
    End Sub

    Private Sub btnsale_selectallstorename_Click(sender As Object, e As EventArgs) Handles btnsale_selectallstorename.Click
        ' Also marks 【 rows, which clicking alone cannot change.
        For i As Integer = 0 To dgvxfstorename.Rows.Count - 1
            dgvxfstorename.Rows(i).Cells("参加").Value = "√"
        Next
    End Sub
End Class
