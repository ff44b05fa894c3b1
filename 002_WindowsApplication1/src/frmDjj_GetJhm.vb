Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' The number of the voucher (代金券) a retail sale is paid with; the caller reads its value.
''' </summary>
Public Class frmDjj_GetJhm

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        txtjhm.Text = OC_Str_Rules(txtjhm.Text).Trim
        If txtjhm.Text = "" Then
            MsgBox("请录入代金券的券号码！")
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtjhm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtjhm.KeyDown
        If e.KeyCode = Keys.Enter Then BtnSave_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Jsje is the amount to pay, shown for the cashier; Hykh the member card of the sale.
    ''' </summary>
    Public Sub New(ByVal Jsje As Decimal, ByVal Hykh As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        lbjsje.Text = Jsje.ToString("0.00")
    End Sub
End Class
