Public Class frmqt_zl
    Private fqt As frmqt
    Public Lsd_Djbh As String = ""
    Public Allow_Close As Boolean = True
    Public Sub New(ByRef _fqt As frmqt)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        fqt = _fqt
    End Sub
    Private Sub frmqt_zl_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If txtjelj.Enabled = True Then
            TextBox1.Focus()
        End If
    End Sub

    Private Sub frmqt_zl_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If Not Allow_Close Then
            Exit Sub
        End If
        ' Cleared before the Enabled check, so an earlier key is not carried back to the sales
        ' screen.
        fqt.QTLS_ZL_input_str = ""

        If Me.Enabled = False Then
            Exit Sub
        End If
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Space, Keys.Escape
                Me.Close()
            Case Else
                If e.KeyCode = Keys.F2 Then
                    If OC_Check_Ygqx("零售_重复打印小票", False, "") = True Then
                        fqt.Prn_Dj(Lsd_Djbh, 1, False, "", False, False)

                        If LOC_Int_prn_2lsdj <> 0 Then
                            fqt.Prn_Dj(Lsd_Djbh, 1, False, "", False, True) '2016-06-23 现金单双联打印
                        End If

                    End If
                    ' Leaving here keeps the dialog open on F2, and F2 is not passed
                    ' back as a typed key.
                    Exit Sub
                End If

                If LOC_Int_qtls_ZL_input = 1 Then

                    'Keypad
                    Select Case e.KeyCode
                        Case Keys.NumPad0 To Keys.NumPad9
                            '小键盘数字
                            fqt.QTLS_ZL_input_str = CStr(e.KeyCode - 96)

                        Case Else
                            ' For letters and top-row digits the key code equals the character
                            ' code, so Keys.A becomes "A".
                            fqt.QTLS_ZL_input_str = Chr((e.KeyCode))

                    End Select

                    Me.Close()
                End If
        End Select


    End Sub
    Sub Set_Enable(ByVal TF As Boolean)
        Select Case TF
            Case False
                lbreadme.Text = "正在保存交易，请稍候。。。"
            Case True
                ' The F2 hint is shown only to staff with reprint permission, the same check used
                ' in KeyDown.
                If OC_Check_Ygqx("零售_重复打印小票", False, "") = False Then
                    lbreadme.Text = "交易已保存，按回车键关闭窗口"
                Else
                    lbreadme.Text = "交易已保存，按回车键关闭窗口，按 F2 可以重复打印当前单据"
                End If

        End Select


    End Sub

    ' btnclose.Click comes with plain EventArgs (a mouse click under Mono, the keyboard on Windows).
    Private Sub frmqt_zl_MouseClick(sender As Object, e As EventArgs) Handles Me.MouseClick, btnclose.Click, Pan2.MouseClick, Pan3.MouseClick, Pan4.MouseClick, Pan5.MouseClick, txtjelj.MouseClick, txtssje.MouseClick, txtzlje.MouseClick

        If Not Allow_Close Then
            Exit Sub
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' The window was shown once before this ShowDialog (frmqt's Save_Lsdj). Mono's ShowDialog then
    ''' disables it with the other open forms, and a disabled window takes no key, click or Close.
    ''' </summary>
    Private Sub frmqt_zl_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Modal Then Enabled = True
    End Sub
End Class
