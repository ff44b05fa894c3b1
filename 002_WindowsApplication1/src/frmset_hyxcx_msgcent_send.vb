' Builds a grid of members, identified by card number, and sends each of them either an activity
' message or a voucher through HY_wxxcx.mdl_msgcent. On Load, Dgv_init defines the columns,
' creates the DataTable Dt and binds it to DGV through Class_Dgv. Any card numbers passed to the
' constructor are then added with Add_row, which reads each member through HY and skips card
' numbers already in the grid. The picker buttons fill the labels that the two send handlers read,
' and an empty label means nothing has been chosen yet. Option Compare Text makes string
' comparisons, including the duplicate check on card numbers, case-insensitive.
Option Compare Text
Imports System.Text
Imports System.Data.OleDb
Public Class frmset_hyxcx_msgcent_send
    ''' <summary>
    ''' Column definition arrays are sized for 101 entries; Dgv_init fills the first nine and trims
    ''' the name, type and display-flag arrays so their upper bound matches the columns actually
    ''' used.
    ''' </summary>
    Private DGVCOL_name(100) As String
    Private DGVCOL_Type(100) As System.Type
    Private DGVCOL_DispFlag(100) As Boolean
    Private DGVCOL_Sort(100) As String

    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    Dim HY As New Class_hy

    ''' <summary>
    ''' The card numbers are only stored here; they are added in Load, after Dgv_init has created
    ''' the table that Add_row writes to.
    ''' </summary>
    Sub New(ByVal _default_hykh() As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()
        lbhdbh.Text = ""
        lbhdmc.Text = ""
        lbljhdmc.Text = ""
        lbjmc.Text = ""
        lbjje.Text = "0.00"
        default_hykh = _default_hykh
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    ''' <summary>
    ''' Returns the array itself, so Class_Dgv sees the trimmed column list that Dgv_init produced.
    ''' </summary>
    ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            Return DGVCOL_name
        End Get
    End Property
    ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property
    ''' <summary>
    ''' Must run before any Add_row call, because Add_row writes cells by these exact column names.
    ''' </summary>
    Private Sub Dgv_init()
        Dim i As Integer

        i = 0
        DGVCOL_name(i) = "序号" : DGVCOL_Type(i) = GetType(Integer) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" '序号
        i = i + 1
        DGVCOL_name(i) = "会员卡号" : DGVCOL_Type(i) = GetType(System.String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "姓名" : DGVCOL_Type(i) = GetType(System.String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "手机" : DGVCOL_Type(i) = GetType(System.String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "会员类别" : DGVCOL_Type(i) = GetType(System.String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "积分点数" : DGVCOL_Type(i) = GetType(System.Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "卡内余额" : DGVCOL_Type(i) = GetType(System.Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "消费累计金额" : DGVCOL_Type(i) = GetType(System.Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "最新消费日期" : DGVCOL_Type(i) = GetType(System.String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""

        ' After the last assignment i is 8, so the arrays become indices 0 to 8 and the loop below
        ' adds exactly nine columns instead of reading unfilled entries.
        ReDim Preserve DGVCOL_name(i) : ReDim Preserve DGVCOL_Type(i) : ReDim Preserve DGVCOL_DispFlag(i)

        Dt = New DataTable
        For i = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next
        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        DGV.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Returns False for an empty card number, a member HY_Read cannot find, a card number already
    ''' in the grid, or any exception; the Finally block resets the cursor on every one of these
    ''' paths.
    ''' </summary>
    Public Function Add_row(ByVal hykh As String) As Boolean
        If hykh = "" Then Return False
        Me.Cursor = Cursors.WaitCursor
        Dim DR As OleDbDataReader = Nothing

        Try

            If HY.HY_Read(hykh, False) = False Then
                Me.Cursor = Cursors.Default
                Return False
            End If
            '   检查会员是否已经选择了
            If check_samp_sp(hykh) <> 0 Then Return False

            Dim R As DataRow

            R = Dt.NewRow
            ' The sequence number continues the current count: with 3 rows already in Dt, the new
            ' row gets 4.
            R.Item("序号") = Dt.Rows.Count + 1
            R.Item("会员卡号") = HY.Hyxx.Hykh
            R.Item("姓名") = HY.Hyxx.Xm
            R.Item("手机") = HY.Hyxx.Sj
            R.Item("会员类别") = HY.Hyxx.Lb
            R.Item("积分点数") = HY.Hyxx.Jfds
            R.Item("卡内余额") = HY.Hyxx.Knye
            R.Item("消费累计金额") = HY.Hyxx.SaleTotalJe
            R.Item("最新消费日期") = HY.Hyxx.NewSale_Rq

            Dt.Rows.Add(R)
            DGV.DataSource = Dt

            Return True

        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, 16)
            Return False

        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(DR) = False Then DR.Close()
        End Try
    End Function
    ''' <summary>
    ''' Scans the grid rows and returns 4 on the first card-number match, otherwise 0; callers only
    ''' test for nonzero.
    ''' </summary>
    Private Function check_samp_sp(ByVal hykh As String) As Integer
        Dim i As Integer
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Cells("会员卡号").Value = hykh Then Return 4
        Next
        Return 0
    End Function

    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        If MsgBox("您确认要去除这些选中的会员吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim i As Integer
        ' Rows are removed from the bottom up so that each RemoveAt does not shift the indices of
        ' rows not yet checked.
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected = True Then
                DGV.Rows.RemoveAt(i)
            End If
        Next
        Class_Dgv.OC_Dgv_XH_rewrite()

        MsgBox("操作完成！", 64)
    End Sub

    Private Sub btnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselect.Click
        ' Get_Mult_Hykh yields Nothing when no members are returned; a rejected card number
        ' (duplicate or unknown) is skipped silently by Add_row.
        Dim hykh() As String = HY.Get_Mult_Hykh()
        If IsNothing(hykh) Then Exit Sub
        Dim i As Integer
        For i = 0 To hykh.GetUpperBound(0)
            Add_row(hykh(i))
        Next
    End Sub

    Private Sub btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click
        Clear_DGV()
    End Sub
    ''' <summary>
    ''' Takes back the table bound to DGV and clears its rows while keeping its columns, so later
    ''' Add_row calls still find the expected column names.
    ''' </summary>
    Private Sub Clear_DGV()
        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
    End Sub
    ''' <summary>
    ''' Opens the activity list in single-select mode; only a dialog result of OK replaces the
    ''' activity number and name.
    ''' </summary>
    Private Sub btnselecthd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselecthd.Click
        Dim oFrm As frmset_hyxcx_hd_ggxx_list
        oFrm = New frmset_hyxcx_hd_ggxx_list("pubhd")
        If oFrm Is Nothing OrElse oFrm.IsDisposed Then Exit Sub
        oFrm.Set_Window_Work_State("单选")
        oFrm.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

        If oFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lbhdbh.Text = oFrm.select_hdbh
            lbhdmc.Text = oFrm.select_hdmc
        End If
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Close()
    End Sub

    ''' <summary>
    ''' The button stays disabled during sending; Finally re-enables it even when a check fails and
    ''' the Sub exits early.
    ''' </summary>
    Private Sub Btnsendhd_Click(sender As Object, e As EventArgs) Handles Btnsendhd.Click
        Dim rz As Boolean

        Try
            Btnsendhd.Enabled = False

            If lbhdbh.Text = "" Then
                System.Windows.Forms.MessageBox.Show("您还没有选择活动!")
                Exit Sub
            End If

            If DGV.Rows.Count = 0 Then
                System.Windows.Forms.MessageBox.Show("您还没有选择接收消息的会员!")
                Exit Sub
            End If

            If System.Windows.Forms.MessageBox.Show("您确认要将消息发送给会员吗?", "消息", System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' Lets the wait cursor and the disabled button repaint before the loop keeps the UI
            ' thread busy.
            Application.DoEvents()

            For Each R As DataGridViewRow In DGV.Rows
                ' Sending stops at the first member for which msgcent_send returns False; members
                ' earlier in the grid have already been sent to, and later ones are not attempted.
                rz = HY_wxxcx.mdl_msgcent.msgcent_send("活动", R.Cells("会员卡号").Value.ToString, lbhdbh.Text, lbhdmc.Text, "")
                If rz = False Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next

            Me.Cursor = Cursors.Default
            System.Windows.Forms.MessageBox.Show("消息发送成功"")")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            System.Windows.Forms.MessageBox.Show("消息发送失败!" & vbCrLf & ex.Message)
        Finally
            Btnsendhd.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the activity send, this continues past failures and collects each failed card number
    ''' with its error text in two parallel arrays.
    ''' </summary>
    Private Sub Btnsenddjj_Click(sender As Object, e As EventArgs) Handles btnsenddjj.Click
        Dim rz As Boolean
        Dim errmsg As String = ""
        ' i is the index of the last recorded failure, so -1 after the loop means every member
        ' succeeded.
        Dim i As Integer = -1
        Dim err_hykh() As String = Nothing
        Dim err_msg() As String = Nothing

        Try
            btnsenddjj.Enabled = False

            If lbljhdmc.Text = "" Then
                System.Windows.Forms.MessageBox.Show("您还没有选择代金券!")
                ' Exit Try still runs the Finally block, which restores the cursor and the button.
                Exit Try
            End If

            If DGV.Rows.Count = 0 Then
                System.Windows.Forms.MessageBox.Show("您还没有选择接收代金券的会员!")
                Exit Try
            End If

            If System.Windows.Forms.MessageBox.Show("您确认要将代金券发送给会员吗?", "消息", System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Exit Try
            End If

            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            For Each R As DataGridViewRow In DGV.Rows
                ' errmsg is reused for every call, and the value it holds after a failed call is
                ' what gets recorded for that member.
                rz = HY_wxxcx.mdl_msgcent.msgcent_hy_send_djj(R.Cells("会员卡号").Value.ToString, lbljhdmc.Text, lbjmc.Text, lbjje.Text, errmsg)
                If rz = False Then
                    i = i + 1
                    ' Both arrays grow by one slot per failure so that matching indices pair a
                    ' card number with its message.
                    ReDim Preserve err_hykh(i)
                    ReDim Preserve err_msg(i)
                    err_hykh(i) = R.Cells("会员卡号").Value.ToString
                    err_msg(i) = errmsg
                End If
            Next

            Me.Cursor = Cursors.Default
            If i = -1 Then
                System.Windows.Forms.MessageBox.Show("代金券全部发送成功"")")
            Else
                Dim x As New frmFrom_Report
                x.LBmain.Text = "发券失败清单"
                x.Text = x.LBmain.Text
                x.LB1.Text = "共发送会员数:" & DGV.Rows.Count.ToString
                ' The failure count is the upper bound plus one: failures recorded at indices 0
                ' and 1 give 2.
                x.lb2.Text = "其中发送失改的会员数:" & (err_hykh.GetUpperBound(0) + 1).ToString
                x.Disp_hyxx_send_djj_err(err_hykh, err_msg)
                x.ShowDialog()
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            System.Windows.Forms.MessageBox.Show("代金券发送失败!" & vbCrLf & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            btnsenddjj.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Dgv_init runs first; the preset card numbers are then added and the field is cleared.
    ''' </summary>
    Private Sub frmset_hyxcx_msgcent_send_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dgv_init()
        If IsNothing(default_hykh) = False Then
            Dim i As Integer
            For i = 0 To default_hykh.GetUpperBound(0)
                Add_row(default_hykh(i))
            Next
            default_hykh = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Set by the constructor and read only once, in Load.
    ''' </summary>
    Private default_hykh() As String = Nothing

    ''' <summary>
    ''' Fills the voucher activity name, voucher name and amount labels; a non-empty activity name
    ''' is what Btnsenddjj requires.
    ''' </summary>
    Private Sub btnselectdjj_Click(sender As Object, e As EventArgs) Handles btnselectdjj.Click
        Dim oFrm As frmdjj_ljhd_find
        oFrm = New frmdjj_ljhd_find
        oFrm.btnselect_simp.Visible = True
        If oFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lbljhdmc.Text = oFrm.ret_select_ljhdmc
            lbjmc.Text = oFrm.ret_select_jmc
            ' The amount is formatted with two decimals, so 5 is shown as "5.00".
            lbjje.Text = oFrm.ret_select_je.ToString("0.00")
        End If
    End Sub
End Class
