' Lets the user move some or all of a customer's change onto a member card, capped at the change
' amount given to the constructor. The constructor shows that cap, prefills it as the amount, and
' shows the balance of any card number passed in. The card can be picked or replaced through a
' lookup dialog. Confirming validates the amount and card, stores the result and closes with OK,
' so the caller reads Get_ZLJE after the dialog closes.
Option Compare Text
Public Class frmqt_jywc_ZL_hyk
    Dim HY As New Class_hy
    Dim Zlje As Decimal
    '控制最大找零金额不能超出客户给付的找零金额！
    Public Sub New(ByVal Hykh As String, ByVal Str_Max_Zlje As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
        Me.lbzlje.Text = Str_Max_Zlje
        Me.txtje.Text = Str_Max_Zlje

        ' An empty card number leaves both labels blank, so btnok_Click rejects any nonzero amount
        ' until a card is chosen.
        If Hykh = "" Then
            Me.lbhykh.Text = ""
            Me.lbknye.Text = ""
        Else
            Me.lbhykh.Text = Hykh
            Me.lbknye.Text = HY.HY_Read_knye(Hykh).ToString(LOA_Str_dj_xsd)
        End If
    End Sub
    ''' <summary>
    ''' F2 and F5 reuse the click handlers, passing Nothing for the event arguments, which those
    ''' handlers never read.
    ''' </summary>
    Private Sub me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                BtnSelectHykh_Click(Me, Nothing)
            Case Keys.F5
                btnok_Click(Me, Nothing)
        End Select
    End Sub
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' This is 0 unless btnok_Click accepted a positive amount.
    ''' </summary>
    ReadOnly Property Get_ZLJE() As Decimal
        Get
            Return Zlje
        End Get
    End Property
    '确认，存会员卡
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        ' Reset first so any rejected entry leaves 0 for the caller.
        Zlje = 0
        Dim Str_Hyje As Decimal = 0
        Dim Str_Max_Zlje As Decimal = Me.lbzlje.Text
        If Me.txtje.Text = "" Then
            Str_Hyje = 0
        Else
            If Not IsNumeric(Me.txtje.Text) Then
                MessageBox.Show("请先录入找零到卡里的金额！")
                Exit Sub
            End If
            Str_Hyje = Me.txtje.Text
        End If
        ' A zero amount closes with OK even without a card. With a cap of 50, entering 60 is
        ' refused, while 30 with a card sets Zlje to 30.
        If Str_Hyje = 0 Then
            DialogResult = Windows.Forms.DialogResult.OK
        ElseIf Str_Hyje < 0 Then
            MessageBox.Show("找零到卡的金额不能小于0！")
        ElseIf Str_Hyje > Str_Max_Zlje Then
            MessageBox.Show("存卡的找零金额不能超出客户给付的找零金额【" & Me.lbzlje.Text & "】")
        ElseIf Me.lbhykh.Text = "" Then
            MessageBox.Show("请先选择一个会员卡，用来存放找零的金额！")
        Else
            Zlje = Str_Hyje
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnSelectHykh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectHykh.Click
        Using ff As New frmhyxx_GetHykh(False, "消费", False, False)
            If ff.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.lbhykh.Text = ff.txthykh.Text
                Me.lbknye.Text = HY.HY_Read_knye(Me.lbhykh.Text).ToString(LOA_Str_dj_xsd)
            End If
        End Using
    End Sub

    Private Sub txtje_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtje.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the confirm button rather than confirming at once.
            Me.btnok.Focus()  '回车 确认
        End If
    End Sub
    Private Sub frmqt_jywc_ZL_hyk_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        MyProg.Mdl_公共子程序.Set_Window_Black_White(Me)
    End Sub

End Class
