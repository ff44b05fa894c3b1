Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' Name and code of one store, typed for FrmStore_Ck_Jqbh, which checks them against the other
''' stores and writes them.
''' </summary>
Public Class Frmlb_jq

    Private Sub focusmove_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMc.KeyDown, TxtBh.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' As in frmlb_mc, the cleaned values stay in the boxes for the caller.
        TxtMc.Text = OC_Str_Rules(TxtMc.Text)
        TxtBh.Text = OC_Str_Rules(TxtBh.Text)

        If TxtMc.Text = "" Then
            MsgBox("名称不可以为空！")
            Exit Sub
        End If
        If TxtBh.Text = "" Then
            MsgBox("编号不可以为空！")
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
