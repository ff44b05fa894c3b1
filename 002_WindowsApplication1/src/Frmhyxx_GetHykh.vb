Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

''' <summary>
''' Looks up a member card from what the user types or swipes, checks that the member may be used,
''' and closes with OK so the caller can read the card number from txthykh. btnok_Click is the
''' central path: it cleans the input, can reject typing that is too slow, queries [会员信息] and
''' settles zero, one or many matches. It then hands the final card to Check_hykh, which runs the
''' stop, store, time-window, usage-count, password and arrears checks in that order. The
''' constructor flags choose which checks run, and DS is shared by the focus, text and OK handlers
''' to time how fast the input arrived.
''' </summary>
Public Class frmhyxx_GetHykh
    ''' <summary>
    ''' Moment the card box was last seen empty; btnok_Click measures the input speed from here.
    ''' </summary>
    Dim DS As Date = Now
    Dim hy As Class_hy = New Class_hy
    Dim Have_LsQkWf_Prompt_FLag As Boolean = False
    Dim Ywlx As String = "消费"
    Dim Check_Pass_Flag As Boolean = True
    Dim Allow_Emp_Val_Flag As Boolean = False
    ''' <summary>
    ''' The flags and business type are stored after InitializeComponent, so no event raised while
    ''' the controls are built can read them. Ywlx "存入" later skips the usage checks.
    ''' </summary>
    Public Sub New(ByVal _Have_LsQkWf_Prompt_FLag As Boolean, ByVal _Ywlx As String, ByVal _Check_Pass_Flag As Boolean, ByVal _Allow_Emp_Val_Flag As Boolean)
        MyBase.New()
        InitializeComponent()
        SetIcon(Me)
        Me.Check_Pass_Flag = _Check_Pass_Flag
        Me.Have_LsQkWf_Prompt_FLag = _Have_LsQkWf_Prompt_FLag
        Me.Ywlx = _Ywlx
        Me.Allow_Emp_Val_Flag = _Allow_Emp_Val_Flag

        PlaySound_Text(Loc_Str_Soundext_Hy_input_hykh, False)
    End Sub
    ''' <summary>
    ''' F2, F8 and F5 call the same handlers as the buttons, passing Nothing for the event
    ''' arguments, which those handlers never read.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2 : btnok_Click(Me, Nothing)
            Case Keys.F8 : BtnSelect_hykh_Click(Me, Nothing)
            Case Keys.F5 : btnaddhy_Click(Me, Nothing)
        End Select
    End Sub
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub txthykh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh.GotFocus
        ' Resetting DS while the box is empty makes the timer start at the first character typed
        ' or swiped.
        If Me.txthykh.Text = "" Then
            DS = Now
        End If
    End Sub
    Private Sub txthykh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txthykh.TextChanged
        If Me.txthykh.Text = "" Then
            DS = Now
        End If
    End Sub
    ''' <summary>
    ''' Stops at the first failed check and puts focus back in the card box. It returns True only
    ''' when every active check passes.
    ''' </summary>
    Private Function Check_hykh(ByVal hykh As String) As Boolean

        If hy.Is_Stop_Flag(hykh) = True Then
            MessageBox.Show("当前会员已被停用！")
            Me.txthykh.Focus()
            Return False
        End If

        If hy.HY_check_sotrename_allow_use(hykh, True) = False Then
            Me.txthykh.Focus()
            Return False
        End If

        Select Case Ywlx
            ' Deposits skip the time-window, usage-count and password checks, but still get the
            ' stop, store and arrears checks.
            Case "存入"

            Case Else
                '期初检查
                If hy.Check_Hy_Use_Time(hykh) = False Then
                    MessageBox.Show("当前会员有限制使用时间段，现在不可以使用！")
                    Me.txthykh.Focus()
                    Return False
                End If
                If hy.Check_Hy_Sale_Times(hykh) = False Then
                    MessageBox.Show("当前会员的消费次数已用完，不可以再使用！")
                    Me.txthykh.Focus()
                    Return False
                End If

                If Check_Pass_Flag Then
                    ' The password dialog opens only when an empty password fails Check_Hy_Pass.
                    ' Closing that dialog without OK rejects the card.
                    If hy.Check_Hy_Pass(hykh, "") = False Then
                        Dim F As frmhyxx_CheckPass = New frmhyxx_CheckPass(Me.txthykh.Text)
                        If F.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                        Else
                            Return False
                        End If
                    End If
                End If
        End Select

        ' The arrears prompt never blocks. Whether the user settles the debt or answers No, the
        ' function still returns True.
        If Have_LsQkWf_Prompt_FLag Then
            Dim HY_Ls_QkWf_Je As Decimal = hy.HY_Read_LsWfJe(hykh)
            If HY_Ls_QkWf_Je > 0 Then
                If MessageBox.Show("当前会员还有 " & HY_Ls_QkWf_Je.ToString(LOA_Str_dj_xsd) & " 元未结清，现在要进行结清欠款吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then

                Else
                    Dim F As Frmqt_Hy_Lsqk_Js = New Frmqt_Hy_Lsqk_Js(hykh)
                    F.ShowDialog()
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' The card is accepted only by setting DialogResult to OK. Every early Exit Sub leaves the
    ''' dialog open for another try.
    ''' </summary>
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Me.txthykh.Text = OC_Str_Rules(Me.txthykh.Text)
        Dim Rd As OleDbDataReader = Nothing
        Dim I As Integer
        Dim Sql As String
        Dim Card As String = ""
        Dim H As String

        ' Empty input either warns the user, or, when Allow_Emp_Val_Flag is set, closes with OK
        ' and an empty card.
        If Me.txthykh.Text = "" Then
            If Allow_Emp_Val_Flag = False Then
                PlaySound_Text(Loc_Str_Soundext_Hy_input_hykh, False)
                MessageBox.Show("请先录入卡号！")
                txthykh.Focus()
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
            Exit Sub
        End If
        ' In swipe/scan mode, input that took longer than LOC_Int_Qtls_hykh_input_time
        ' milliseconds counts as hand-typed. For example, with a limit of 300 and 900 ms since the
        ' box was empty, the input is cleared. A span too large for CInt throws and is rejected
        ' the same way.
        If LOC_Str_Qtls_hykh_input_mode <> "手工录入" Then
            Try
                Dim Dateold As DateTime = Now
                Dim Ms As Integer = CInt((Dateold - DS).TotalMilliseconds)
                If Ms > LOC_Int_Qtls_hykh_input_time Then
                    MsgBox("请使用刷卡或扫描的方式录入！")
                    txthykh.Text = ""
                    Me.txthykh.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("请使用刷卡或扫描的方式录入！")
                txthykh.Text = ""
                Me.txthykh.Focus()
                Exit Sub
            End Try
        End If

        ' Single quotes are doubled because the value is placed inside SQL string literals.
        Dim Kh As String = Replace(txthykh.Text, "'", "''")

        ' Fuzzy mode matches the text anywhere in the card number. It also searches each extra
        ' column whose name appears in the LOC_Int_QTLS_HYKH_find_item setting string.
        If LOC_Int_QTLS_HYKH_find = 1 Then
            Sql = "select 会员卡号 from [会员信息] where "
            Sql = Sql & "  ( [会员卡号] like '%" & Kh & "%' "
            If LOC_Int_QTLS_HYKH_find_item.IndexOf("姓名") >= 0 Then

                Sql = Sql & " or [姓名] like '%" & Kh & "%' "
            End If
            If LOC_Int_QTLS_HYKH_find_item.IndexOf("拼音字母") >= 0 Then


                Sql = Sql & " or [拼音字母] like '%" & Kh & "%' "
            End If
            If LOC_Int_QTLS_HYKH_find_item.IndexOf("证件号") >= 0 Then


                Sql = Sql & " or [证件号] like '%" & Kh & "%' "
            End If
            If LOC_Int_QTLS_HYKH_find_item.IndexOf("联系电话") >= 0 Then


                Sql = Sql & " or [联系电话] like '%" & Kh & "%' "
            End If
            If LOC_Int_QTLS_HYKH_find_item.IndexOf("手机") >= 0 Then


                Sql = Sql & " or [手机] like '%" & Kh & "%' "
            End If
            If LOC_Int_QTLS_HYKH_find_item.IndexOf("联系地址") >= 0 Then


                Sql = Sql & " or [联系地址] like '%" & Kh & "%' "
            End If
            If LOC_Int_QTLS_HYKH_find_item.IndexOf("备注") >= 0 Then


                Sql = Sql & " or [备注] like '%" & Kh & "%' "
            End If
            ' The closing parenthesis makes the 停用 filter below apply to every OR alternative.
            Sql = Sql & "  ) "

        Else
            Sql = "select 会员卡号 from [会员信息]  where"
            Sql = Sql & "  [会员卡号] = '" & Kh & "'"
        End If
        Sql = Sql & " and 停用 =false "
        If IsNothing(Rd) = False Then
            Rd.Close()
        End If
        CNmain.RunSql(Sql, Rd)

        I = 0

        ' Counts the matching rows. Card keeps the last one read, which matters only when exactly
        ' one row matched.
        Do While Rd.Read


            I += 1
            Card = Rd("会员卡号")

        Loop
        Rd.Close()

        ' No active match. Before offering to create a member, a stopped card is caught here,
        ' because the query filtered stopped cards out.
        If I = 0 Then

            If LOA_Int_Qtls_inputHYKH_noexist_creat = 1 Then


                If hy.Is_Stop_Flag(Me.txthykh.Text) = True Then
                    MessageBox.Show("此会员已经停用!")
                    Me.txthykh.Focus()
                    Exit Sub
                End If

                If MessageBox.Show("此会员不存在,是否要创建新会员?", "新会员", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                    Me.txthykh.Focus()
                    Exit Sub
                End If

                If add_hy(Me.txthykh.Text) = True Then
                    Card = Me.txthykh.Text

                Else
                    Me.txthykh.Focus()
                    Exit Sub
                End If

            Else

                MessageBox.Show("不能找到满足条件的卡号，请检查！")
                Me.txthykh.Focus()
                Exit Sub
            End If

        ElseIf I = 1 Then
            ' A single match replaces a partial entry, such as part of a name, with the full card
            ' number.
            Me.txthykh.Text = Card
        Else
            ' Several matches can be resolved only in manual mode, through the Get_Simp_Hykh
            ' picker. An empty pick abandons the attempt.
            If LOC_Str_Qtls_hykh_input_mode <> "手工录入" Then
                MessageBox.Show("不能唯一识别到一个卡号，请使用刷卡或扫描的方式录入！")
                Exit Sub
            End If
            Me.txthykh.Text = hy.Get_Simp_Hykh(Me.txthykh.Text, "综合查询")
            If Me.txthykh.Text <> "" Then
                Card = Me.txthykh.Text
            Else
                Exit Sub
            End If
        End If

        Me.txthykh.Text = Card
        If Check_hykh(Me.txthykh.Text) = False Then
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
    ''' <summary>
    ''' Creates a member for the given card. Depending on LOA_Int_Qtls_inputHYKH_noexist_open_hyxx,
    ''' it either saves silently with defaults or shows the member form.
    ''' </summary>
    Private Function add_hy(ByVal hykh As String) As Boolean
        Dim F As frmhyxx = New frmhyxx(hykh, IIf(LOA_Int_Qtls_inputHYKH_noexist_open_hyxx = 1, True, False))
        If F Is Nothing OrElse F.IsDisposed Then
            Return False
        End If
        F.Clear_Val()
        Fill_StoreName(F.cmbstorename, True, True, False)
        F.txthykh.Text = hykh
        F.txtpass.Text = ""
        F.txtzk.Text = ""
        F.CmbLb.Text = ""
        F.chkstop.Checked = False
        F.chknoyh.Checked = False
        ' Defaults for a new member: not stopped, discount 1.00 and a zero limit, in the current
        ' store.
        F.txtJE_Allow_TzXf_Sx.Text = "0"
        F.txtzk.Text = "1.00"
        F.cmbstorename.Text = OC_Curr_StoreName
        If LOA_Int_Qtls_inputHYKH_noexist_open_hyxx = 0 Then

            If F.Add_hy(False) = False Then
                MessageBox.Show("会员新增失败!")
                Return False
            Else
                Return True
            End If
        Else
            F.ShowDialog()
            ' The dialog's result is ignored. Success means the card now exists in the database.
            If hy.is_Exist_hykh(hykh) = True Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' After the picker returns a card, the OK path runs again, so the choice goes through the same
    ''' lookup and checks.
    ''' </summary>
    Private Sub BtnSelect_hykh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_hykh.Click
        If LOC_Str_Qtls_hykh_input_mode <> "手工录入" Then
            MessageBox.Show("请使用刷卡或扫描的方式录入！")
            Exit Sub
        End If
        Me.txthykh.Text = hy.Get_Simp_Hykh(Me.txthykh.Text, "综合查询")
        If Me.txthykh.Text <> "" Then
            btnok_Click(Me, Nothing)
        End If
    End Sub

    Private Sub frmhyxx_GetHykh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' In swipe/scan mode, any character typed with Ctrl held is blanked and a warning is
        ' shown.
        If Control.ModifierKeys = Keys.Control Then
            If LOC_Str_Qtls_hykh_input_mode <> "手工录入" Then
                e.KeyChar = ""
                MessageBox.Show("请使用刷卡或扫描的方式录入！")
                Exit Sub
            Else
                '按CTRL
            End If
        Else
            '没按CTRL
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Links the on-screen number pad to the card box. On non-touch screens the keypad panel is
    ''' hidden and the form shrinks to the input panel.
    ''' </summary>
    Private Sub me_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Uc_input_Num1.Input_Box = Me.txthykh
        If Check_Is_TouchScreen_LS_Windows() = False Then
            PanKey.Visible = False
            Me.Height = Paninput.Height + 50
        End If
        Set_Window_Black_White(Me)
    End Sub

    Private Sub btnaddhy_Click(sender As System.Object, e As System.EventArgs) Handles btnaddhy.Click
        ' Opens the add-member window from a new Class_hy instance. Nothing from it is written
        ' back into the card box.
        Dim AAA As New Class_hy
        AAA.OPEN_window_HY_Add()
    End Sub
End Class
