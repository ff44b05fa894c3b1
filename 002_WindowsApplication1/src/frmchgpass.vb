Option Compare Text
Imports System.Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmchgpass
#Region "-基本变量定义-"
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New StringBuilder
    Dim Dt As New DataTable
#End Region

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Rd As OleDbDataReader = Nothing

        Try
            Fill_Yggh(Cmbgh)
            ' The upper bound is fixed when the loop starts, so after removals this guard exits
            ' once i passes the shrunken count; with 3 items and index 0 removed, the count
            ' becomes 2 and the loop stops when i reaches 2.
            For i As Integer = 0 To Cmbgh.Items.Count - 1
                If Cmbgh.Items.Count = 0 Or i > Cmbgh.Items.Count - 1 Then Exit For
                ' Hides each ID for which this check returns True; after RemoveAt, i is stepped
                ' back so the item that slid into slot i is checked on the next pass.
                If Mdl_相关函数_员工.OC_Check_Ygqx("登录时隐藏此工号", False, Cmbgh.Items(i)) = True Then
                    Cmbgh.Items.RemoveAt(i)
                    i = i - 1
                End If
            Next
        Catch ex As Exception
            MsgBox("装入员工列表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(Rd) = False Then
                Rd.Close()
            End If
        End Try

    End Sub

    Private Sub Btnchgpass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnChgpass.Click
        TxtPass.Text = Mdl_公共子程序.OC_Str_Rules(TxtPass.Text)
        TxtNewpass.Text = Mdl_公共子程序.OC_Str_Rules(TxtNewpass.Text)
        TxtNewpass2.Text = Mdl_公共子程序.OC_Str_Rules(TxtNewpass2.Text)

        ' Checks run in order (ID exists, old password, matching confirmation, server update), and
        ' each failure exits before anything is written locally.
        If OC_Get_Ygname_From_Gh(Cmbgh.Text) = "" Then
            MessageBox.Show("工号不存在，请重新选择！")
            Cmbgh.Focus()
            Exit Sub
        End If
        If Mdl_相关函数_员工.OC_Check_Ygpass(TxtPass.Text, Cmbgh.Text) = False Then
            TxtPass.Focus()
            Exit Sub
        End If
        If TxtNewpass.Text <> TxtNewpass2.Text Then
            MsgBox("您录入的新密码 要求与 确认密码相同！", MsgBoxStyle.Information)
            TxtNewpass.Focus()
            Exit Sub
        End If
        ' The server is updated first; if it returns False the local table is left unchanged, so
        ' the two do not diverge.
        If OffLineSale.Chg_Server_Yg_Pass(Cmbgh.Text, TxtNewpass.Text) = False Then
            Exit Sub
        End If

        SqlStr = New StringBuilder
        ' Single quotes are doubled so the value stays inside the SQL literal: O'K is written as
        ' 'O''K'.
        SqlStr.Append("update [员工信息] set [密码]='").Append(TxtNewpass.Text.Replace("'", "''")).Append("' ")
        SqlStr.Append("where [工号]='").Append(Cmbgh.Text.Replace("'", "''")).Append("'")
        CNmain.RunSql(SqlStr.ToString)

        MsgBox("更改密码成功！")
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    '全选，光标，录入全在一起带来的坏处！唉
    Private Sub TxtNewpass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPass.GotFocus, TxtNewpass.GotFocus, TxtNewpass2.GotFocus
        ' Points the on-screen keypad at whichever box has focus, so its keys type into that box.
        Uc_input_Num1.Input_Box = sender
        CType(sender, TextBox).SelectAll()
    End Sub
    Private Sub Cmbgh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmbgh.GotFocus
        Uc_input_Num1.Input_Box = sender
    End Sub

    Private Sub txtpass_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPass.KeyDown, TxtNewpass.KeyDown, TxtNewpass2.KeyDown, Cmbgh.KeyDown
        Proc_Cmb_Key(Me, sender, e)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmchgpass_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Without a touch screen the keypad panel is hidden and the form is cut to the left
        ' panel's width before it is centred at that size.
        If Mdl_公共子程序.Check_Is_TouchScreen_LS_Windows = True Then
            '只要是平板的都显示数字键盘
        Else
            Me.PanKey.Visible = False
            Me.Width = Me.Panleft.Width
        End If

        Windows_Center(Me)
    End Sub

End Class
