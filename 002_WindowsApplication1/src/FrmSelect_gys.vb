' Modal picker dialog whose constructor prepares the embedded Uc_Gys1 control; the buttons close
' it with OK or Cancel for the caller to read.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Public Class FrmSelect_gys

    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Sub New(Allow_Add_Flag As Boolean, Default_gysbh As String)
        InitializeComponent()
        SetIcon(Me)
        Uc_Gys1.Fill_Val(Allow_Add_Flag, btnok)
        ' An empty default code skips SetBh.
        If Default_gysbh <> "" Then Uc_Gys1.SetBh(Default_gysbh)
    End Sub

    Private Sub btnok_Click(sender As System.Object, e As System.EventArgs) Handles btnok.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
