Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' A discount for the rows of a document grid: which rows (OptRow_All or the chosen ones) and how
''' Txtzk applies (OptZk_New replaces, OptZk_Add adds to, OptZk_x multiplies the old discount). The
''' caller changes the rows.
''' </summary>
Public Class Frminput_Chg_Zk

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' A new discount must be a valid discount; an amount to add or multiply by only a number.
        If OptZk_New.Checked Then
            If Not Check_TextBox_To_ZK(Txtzk) Then Exit Sub
        ElseIf Not IsNumeric(Txtzk.Text) Then
            MsgBox("不是数值，录入有误！", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
