Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
''' <summary>
''' Covers the retail screen until the cashier on duty types his password; it cannot be closed
''' otherwise.
''' </summary>
Public Class frmqt_LockScreen
    Private Unlocked As Boolean = False

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        TxtPass.Text = OC_Str_Rules(TxtPass.Text)
        If Not Mdl_相关函数_员工.OC_Check_Ygpass(TxtPass.Text, OC_Curr_Gh) Then
            TxtPass.SelectAll()
            TxtPass.Focus()
            Exit Sub
        End If
        Unlocked = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmqt_LockScreen_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not Unlocked Then e.Cancel = True
    End Sub

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
