Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' A Yes/No question whose text the caller puts in lbtext; ShowDialog returns Yes or No.
''' </summary>
Public Class frmprompt_Select_YesNo

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' Title names the task the question is about.
    ''' </summary>
    Public Sub New(ByVal Title As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        Me.Text = Title
        Btnclose.DialogResult = Windows.Forms.DialogResult.No
    End Sub
End Class
