' Looks up the number in txthykh through Class_hy and shows its outstanding amount in lbQkje,
' formatted with LOA_Str_dj_xsd. Get_Hyqk is the shared step: construction, the F8 lookup, Enter
' in the box and both settle checks call it, so the amount is re-read before any settle action.
' Settle-all passes the number to frmqt_find.Lsqk_Js_ALL, while partial settle and detail viewing
' open a new frmqt_find preset to the same number.
Option Compare Text
Imports WindowsApplication1.MyProg
Public Class Frmqt_Hy_Lsqk_Js
    Dim HY As New Class_hy
    Public Sub New(ByVal hykh As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        txthykh.Text = hykh
        Call Get_Hyqk()
    End Sub

    Private Sub Frmqt_Hy_Lsqk_Js_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                BtnJs_All_Click(Me, Nothing)
            Case Keys.F2
                BtnJs_Bf_Click(Me, Nothing)
            Case Keys.F3
                BtnLookMx_Click(Me, Nothing)
            Case Keys.F8
                BtnSelect_hykh_Click(Me, Nothing)
        End Select
    End Sub

    Private Function Get_Hyqk() As Boolean
        ' The amount is reset to zero first, so a failed or empty lookup never leaves the previous
        ' number's amount on screen.
        lbQkje.Text = 0.ToString(LOA_Str_dj_xsd)
        ' Empty text returns False with no message; only a non-empty unknown number shows one.
        If txthykh.Text <> "" Then
            If HY.is_Exist_hykh(txthykh.Text) Then
            Else
                MessageBox.Show("会员卡号不存在！")
                Return False
            End If
            lbQkje.Text = HY.HY_Read_LsWfJe(txthykh.Text).ToString(LOA_Str_dj_xsd)
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub BtnSelect_hykh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_hykh.Click
        txthykh.Text = HY.Get_Simp_Hykh(txthykh.Text, "综合查询")
        Call Get_Hyqk()
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' On a modally shown form, setting DialogResult also closes it.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Function Check_Save() As Boolean
        ' The amount is re-read here rather than taken from the label, so edits to txthykh since
        ' the last lookup are honoured.
        If Not Get_Hyqk() Then Return False
        If Not IsNumeric(lbQkje.Text) Then
            MessageBox.Show("无欠款金额！")
            Return False
        End If
        ' A zero or negative amount, e.g. "0.00", blocks settling.
        If CDec(lbQkje.Text) <= 0 Then
            MessageBox.Show("无欠款金额！")
            Return False
        End If

        Return True
    End Function

    Private Sub BtnJs_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJs_All.Click
        If Not Check_Save() Then Exit Sub

        ' This frmqt_find is never shown; Using disposes it, and this form closes only when
        ' Lsqk_Js_ALL returns True.
        Using fm1 As New frmqt_find()
            If fm1.Lsqk_Js_ALL(txthykh.Text) Then
                MessageBox.Show("欠款已全部结清！")
                Me.Close()
            End If
        End Using
    End Sub
    Private Sub BtnJs_Bf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJs_Bf.Click
        If Not Check_Save() Then Exit Sub

        Look_Mx(True)

    End Sub
    Private Sub BtnLookMx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLookMx.Click
        Look_Mx()
    End Sub

    Private Sub Look_Mx(Optional ByVal Js_Flag As Boolean = False)
        ' An open frmqt_find is closed first, so only one detail window exists and it reflects the
        ' current number.
        Dim o As Object = Check_WinForm_Open("frmqt_find")
        If Not IsNothing(o) Then
            CType(o, frmqt_find).Close()
        End If
        Dim fm1 As New frmqt_find()
        If fm1 Is Nothing OrElse fm1.IsDisposed = True Then
            Return
        End If
        fm1.Show()
        fm1.chkjszt_qk.Checked = True
        fm1.chkjszt_jq.Checked = False
        ' The 1901 to 2100 range keeps the date filter from excluding any record.
        fm1.DTPrq1.Value = CDate("1901-1-1")
        fm1.DTPrq2.Value = CDate("2100-1-1")
        fm1.txthykh.Text = txthykh.Text
        ' The filters are set before Find_sp, so the search runs with them.
        fm1.Find_sp("sql", "")
        ' In settle mode the search panel is hidden after the search, so only the results show.
        If Js_Flag Then fm1.Pan_find.Visible = False
    End Sub

    Private Sub txthykh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthykh.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Focus moves to settle-all only after a successful lookup.
                If Get_Hyqk() Then
                    BtnJs_All.Focus()
                End If
        End Select
    End Sub
End Class
