Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

''' <summary>
''' 登录窗口,也是权限密码窗口。Qx 为"进入系统"时是登录:工号、密码正确且有【进入系统】权限的员工成为当前员工。
''' 其它 Qx 是权限验证:工号、密码正确且这个工号有此权限时返回 OK,当前员工不变。
''' </summary>
Public Class frmenter
    ''' <summary>
    ''' Holds the permission being checked. It is set once in the constructor and used for the
    ''' title, lbqx and the permission test in BtnOk_Click.
    ''' </summary>
    Private Qx As String

    Public Sub New(ByVal _Qx As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        Qx = _Qx
        If Qx = "进入系统" Then
            Me.Text = "进入系统"
        Else
            Me.Text = "权限验证-" & Qx
        End If
        lbqx.Text = "【" & Qx & "】"
    End Sub

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Mdl_填充.Fill_Yggh(Cmbgh)
            ' 登录时隐藏此工号的员工不列出,但仍可以录入工号。
            For i As Integer = Cmbgh.Items.Count - 1 To 0 Step -1
                If Mdl_相关函数_员工.OC_Check_Ygqx("登录时隐藏此工号", False, Cmbgh.Items(i)) = True Then
                    Cmbgh.Items.RemoveAt(i)
                End If
            Next
            ' In permission mode the current employee's code is filled in, so frmenter_Shown then
            ' puts focus in the password box.
            If Qx <> "进入系统" Then Cmbgh.Text = OC_Curr_Gh
        Catch ex As Exception
            MsgBox("装入员工列表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The typed code is normalised and written back, so the password check, the permission
        ' check and OC_Curr_Gh all use the same text.
        Cmbgh.Text = Mdl_公共子程序.OC_Str_Rules(Cmbgh.Text.Trim)
        ' A wrong password keeps the dialog open and selects the password text so it can be
        ' retyped.
        If Mdl_相关函数_员工.OC_Check_Ygpass(TxtPass.Text, Cmbgh.Text) = False Then
            TxtPass.Focus()
            TxtPass.SelectAll()
            Exit Sub
        End If
        If Mdl_相关函数_员工.OC_Check_Ygqx(Qx, True, Cmbgh.Text) = False Then
            Cmbgh.Focus()
            Exit Sub
        End If
        If Qx = "进入系统" Then
            ' The permission list is built before anything is assigned. A refused login therefore
            ' leaves OC_Curr_Gh and OC_Curr_Gh_Qx as they were.
            Dim Qx_arr() As String = Get_QX_From_usergroupName(Get_Yg_UserGroup(Cmbgh.Text), Cmbgh.Text)
            ' 员工登陆设置:要有查看所有门店或本机所属门店的权限才可以登陆。
            If LOA_int_enter_system_check_storename = 1 AndAlso Not (Check_arr_samp_strval(Qx_arr, "所有门店") OrElse Check_arr_samp_strval(Qx_arr, OC_Curr_StoreName & "[查看]")) Then
                MessageBox.Show("您没有查看门店【" & OC_Curr_StoreName & "】的权限，不可以登陆！")
                Exit Sub
            End If
            ' The current code, its permissions and Admin_Flag are set together, and only after
            ' every check has passed.
            OC_Curr_Gh = Cmbgh.Text
            OC_Curr_Gh_Qx = Qx_arr
            Admin_Flag = (Get_Yg_UserGroup(Cmbgh.Text) = "管理员")
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Function Get_Yg_UserGroup(ByVal Gh As String) As String
        Dim cmd As New OleDb.OleDbCommand
        CNmain.Get_Oledb(cmd.Connection)
        cmd.CommandText = "select [用户组] from [员工信息] where [工号]=?"
        cmd.Parameters.Add("?", OleDb.OleDbType.VarChar).Value = Gh
        Return OC_DbFiledVal_Ret_StrVal(cmd.ExecuteScalar())
    End Function

    Private Sub TxtPass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPass.GotFocus
        ' Each field registers itself with the on-screen keypad, so the keypad types into
        ' whichever field has focus.
        Uc_input_Num1.Input_Box = sender
        CType(sender, TextBox).SelectAll()
    End Sub
    Private Sub Cmbgh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmbgh.GotFocus
        Uc_input_Num1.Input_Box = sender
    End Sub

    Private Sub txtpass_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPass.KeyDown, Cmbgh.KeyDown
        ' Enter in the password box confirms; otherwise keys move between the fields as in the other
        ' password dialogs.
        If e.KeyCode = Keys.Enter And sender Is TxtPass Then
            ' BtnOk_Click ignores its event arguments, so passing Nothing is enough.
            BtnOk_Click(BtnOk, Nothing)
            Exit Sub
        End If
        Proc_Cmb_Key(Me, sender, e)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmenter_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' On a non-touch screen the keypad panel is hidden and the form is narrowed by its width
        ' before Windows_Center runs. Centring then uses the final size.
        If Mdl_公共子程序.Check_Is_TouchScreen_LS_Windows = True Then
            '只要是平板的都显示数字键盘
        Else
            Me.PanKey.Visible = False
            Me.Width = Me.Width - Me.PanKey.Width
        End If
        Windows_Center(Me)
        If Cmbgh.Text = "" Then Cmbgh.Focus() Else TxtPass.Focus()
    End Sub

End Class
