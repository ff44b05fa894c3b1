Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' How a new transfer (转仓单) is saved: OK waiting for the receiving warehouse, Yes received and
''' settled at once, No as a reusable document (常用单据); Cancel does not save.
''' </summary>
Public Class frmkczc_djsavetype_select

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnJs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJs.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub BtnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNo.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' DjType is the formal type of the transfer being saved.
    ''' </summary>
    Public Sub New(ByVal DjType As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
