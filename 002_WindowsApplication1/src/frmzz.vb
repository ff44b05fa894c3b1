' Records a transfer of money between two settlement accounts as a pair of entries, one outgoing
' and one incoming. The constructor checks the transfer permission before the form is used, and
' Load fills the account, handler and note lists through clear_val. Picking an account shows its
' current balance. The OK button validates the input, runs the period and date checks, asks for
' confirmation, and then writes both entries. Option Compare Text makes this file's string
' comparisons, such as the same-account check, ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyDJ

Public Class frmzz

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

        SetIcon(Me)

        ' If the transfer permission check returns False, the form closes during construction and
        ' no entries can be entered.
        If OC_Check_Ygqx("转帐", True, "") = False Then
            Me.Close() : Exit Sub
        End If
    End Sub
    Private Sub frmzz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        clear_val()
        ' Without permission to change the document date, the date picker is locked at its initial
        ' value.
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then DTPrq.Enabled = False
    End Sub
    ''' <summary>
    ''' Resets the form after load and after each successful transfer by refilling the lists and
    ''' blanking the amount and both balance boxes.
    ''' </summary>
    Private Sub clear_val()
        Call Fill_JSFS(Me.cmbjsfs_sou, "", False)
        Call Fill_JSFS(Me.cmbjsfs_dsg, "", False)
        Call Fill_Yggh(Me.cmbjsr)
        Call Fill_Ywdjbz(cmbdjbz)
        txtzzje.Text = ""
        txtje_dsg.Text = ""
        txtje_sou.Text = ""
        Call Fill_Ywdjbz(cmbdjbz)
    End Sub
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Dim je As Decimal, rj As Decimal
        If cmbjsfs_sou.Text = "" Or cmbjsfs_dsg.Text = "" Then
            MessageBox.Show("请先选择转帐的帐户") : Exit Sub
        End If
        If cmbjsfs_sou.Text = cmbjsfs_dsg.Text Then
            MessageBox.Show("转帐的帐户不能相同") : Exit Sub
        End If
        If IsNumeric(txtzzje.Text) = False Then
            MessageBox.Show("转帐金额录入有误！") : Exit Sub
        End If
        rj = CType(txtzzje.Text, Decimal)
        ' Rounds the amount through the same format string used for display, so the stored value
        ' matches what is shown. With a two-decimal format, 0.004 becomes 0.00 and is then
        ' rejected as not positive.
        je = CType(rj.ToString(LOA_Str_dj_xsd), Decimal)

        If je <= 0 Then
            MessageBox.Show("转帐金额录入有误！") : Exit Sub
        End If
        If je > OC_Max_Val Then
            MessageBox.Show("转帐金额过大！")
            Exit Sub
        End If

        ' These checks run only after the amount is valid, and either one returning False stops
        ' the transfer before anything is written.
        If END_QCJZ(False) = False Then Exit Sub
        If Check_JZ_Date(DTPrq.Value) = False Then Exit Sub

        If MessageBox.Show("您确认要开始转帐吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub

        ' The outgoing entry is written first, with the amount negated; it shares its date,
        ' handler and note with the incoming entry, so the pair nets to zero. Both are written in
        ' one transaction, so a failed incoming entry takes the outgoing one back.
        CNmain.BeginTransaction()
        ' The outgoing entry uses type Cj and the source account, so a transfer of 500 is stored
        ' here as -500.
        If Crjjr_Add(New _DJStruct_Crjjr With {.DjType = YwDj_Type.Cj, .DjType_djbh = "", .Jsr = cmbjsr.Text, _
            .gh = OC_Curr_Gh, .Hykh = "", .je = je * -1, .StoreName = OC_Curr_StoreName, .Jsfs = cmbjsfs_sou.Text, _
            .Rq = DTPrq.Value, .Ywy = "", .Bz = "转帐 " + cmbdjbz.Text, .Jqbh = OC_Curr_jqbh}) = False Then
            CNmain.Rollback() : Exit Sub
        End If
        ' The incoming entry uses type Rj, the destination account and the positive amount.
        If Crjjr_Add(New _DJStruct_Crjjr With {.DjType = YwDj_Type.Rj, .DjType_djbh = "", .Jsr = cmbjsr.Text, _
            .gh = OC_Curr_Gh, .Hykh = "", .je = je, .StoreName = OC_Curr_StoreName, .Jsfs = cmbjsfs_dsg.Text, _
            .Rq = DTPrq.Value, .Ywy = "", .Bz = "转帐 " + cmbdjbz.Text, .Jqbh = OC_Curr_jqbh}) = False Then
            CNmain.Rollback() : Exit Sub
        End If
        CNmain.Commit()
        MessageBox.Show("转帐成功!" + vbCrLf + "您可以在【出入金查询】窗口查看")
        Call clear_val()
    End Sub

    Private Sub cmbjsfs_sou_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbjsfs_sou.SelectedIndexChanged
        ' Shows the chosen account's current balance, formatted like the document amounts.
        txtje_sou.Text = Get_JSFS_Je(cmbjsfs_sou.Text).ToString(LOA_Str_dj_xsd)
    End Sub
    Private Sub cmbjsfs_dsg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbjsfs_dsg.SelectedIndexChanged
        txtje_dsg.Text = Get_JSFS_Je(cmbjsfs_dsg.Text).ToString(LOA_Str_dj_xsd)
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order and wraps at the end, so the form can be
    ''' filled from the keyboard.
    ''' </summary>
    Private Sub focusmove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtzzje.KeyDown, DTPrq.KeyDown, cmbjsr.KeyDown, cmbjsfs_sou.KeyDown, cmbjsfs_dsg.KeyDown, cmbdjbz.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Opens the search window filtered to transfer notes dated from the first of the current
    ''' month, then runs its search.
    ''' </summary>
    Private Sub btnfind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind.Click
        Dim vfrm As New frmqt_crj_find
        If vfrm Is Nothing OrElse vfrm.IsDisposed Then Exit Sub

        vfrm.Show()
        ' The filters are set after Show and before Find_sp so the first search uses them.
        vfrm.cmbdjbz.Text = "转帐"
        vfrm.DTPrq1.Value = Get_CurMonth_First_DateAndTime()
        vfrm.Find_sp()
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
