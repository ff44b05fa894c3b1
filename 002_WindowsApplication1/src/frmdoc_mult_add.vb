Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' Several goods added at once from the goods form: each line typed is either one more name
''' (optspmc) or one more edition (版次) of the name shown. BcText(1) onwards holds the lines.
''' </summary>
Public Class frmdoc_mult_add
    Public BcText() As String = {""}

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim Lines As New List(Of String)
        Lines.Add("")
        For Each s As String In rtbmc.Lines
            s = OC_Str_Rules(s).Trim
            If s <> "" Then Lines.Add(s)
        Next
        If Lines.Count = 1 Then
            MsgBox("请录入要增加的内容，每行一个！")
            Exit Sub
        End If
        BcText = Lines.ToArray
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub New(ByVal Spmc As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        lbspmc.Text = Spmc
    End Sub
End Class
