' Lets a user pick a category for a customer, supplier or member after a permission check.
' Set_Window_Work_State must be called before the form is shown. It stores the type, checks the
' matching right and fills the combo box. It returns False, closing the form, when the check
' fails, and returns False without closing for an unknown type. A browse button opens frmlb for
' the stored type, and OK requires a non-empty choice.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyPub
Imports WindowsApplication1.MyLogin
Imports WindowsApplication1.MyYgxx
Public Class frmselect_lb

    ''' <summary>
    ''' Stored so that GetLB can open the picker for the same type.
    ''' </summary>
    Private _Lb_Type As String
    Public Function Set_Window_Work_State(ByVal Lb_Type As String) As Boolean
        '得到选择的数据类型包括：客户、供应商、会员 
        _Lb_Type = Lb_Type

        Select Case Lb_Type
            Case "客户"
                ' If the right is denied, the form is closed and False tells the caller not to
                ' show it.
                If (OC_Check_Ygqx("更改客户", True, "") = False) Then
                    Me.Close()
                    Return False
                Else
                    Call Fill_Khlb(cmblb)
                    Return True
                End If
            Case "供应商"
                If (OC_Check_Ygqx("更改供应商", True, "") = False) Then
                    Me.Close()
                    Return False
                Else
                    Call Fill_Gyslb(cmblb)
                    Return True
                End If
            Case "会员"
                If (OC_Check_Ygqx("更改会员", True, "") = False) Then
                    Me.Close()
                    Return False
                Else
                    Call Fill_hylb(cmblb)
                    ' For members the browse button is hidden, so only the filled list is offered.
                    BtnLb_GEt.Visible = False
                    Return True
                End If
            ' An unknown type fills nothing and leaves the form open.
            Case Else
                Return False
        End Select

    End Function

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
        ' Leaving DialogResult unset keeps the dialog open until a category is chosen.
        If (cmblb.Text = "") Then
            MessageBox.Show("请先选择类别！")
            Exit Sub
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub GetLB()
        Dim Fm As New frmlb
        If Fm Is Nothing OrElse Fm.IsDisposed Then
            Exit Sub
        End If
        Fm.Set_Item_Type = _Lb_Type
        Fm.Allow_Edit = False
        ' Only OK copies the selected node's text, and a cancel leaves the current text unchanged.
        If Fm.ShowDialog = Windows.Forms.DialogResult.OK Then
            cmblb.Text = Fm.Get_SelectNode_Text
        End If
        ' A form shown with ShowDialog is not disposed on close, so it is released here.
        Fm.Dispose()
    End Sub

    Private Sub BtnLb_GEt_Click(sender As Object, e As EventArgs) Handles BtnLb_GEt.Click
        GetLB()
    End Sub

    Private Sub cmblb_KeyDown(sender As Object, e As KeyEventArgs) Handles cmblb.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control in tab order, wrapping around at the end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
    End Sub
End Class
