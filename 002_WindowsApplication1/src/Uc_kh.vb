' A user control that wraps the cmbkh combo box for entering a code and name, and adds actions for
' picking, viewing and adding entries through the kh instance. Fill_Val should be called first: it
' loads the list from SysVal_Khinfo and stores the two settings that the Enter-key handler reads.
' On Enter, the handler can offer to add an unknown entry, then reload the list. Otherwise it
' moves focus to the stored target control or to the parent. Option Compare Text makes the string
' comparisons in this file case-insensitive.
Option Compare Text

Imports System.Windows.Forms
Imports WindowsApplication1.MyYgxx

Public Class Uc_kh
    Dim kh As New Class_Kh
    ''' <summary>
    ''' 当录入的编号不存在: 在弹出窗体 <增加编号> 是否，强制光标到该值
    ''' </summary>
    Dim Curror_skip_object As Object = Nothing
    ''' <summary>
    ''' 如果录入的值不存在: 是否可以触发增加窗口，默认为 否
    ''' </summary>
    Dim No_Exist_Add_Flag As Boolean = False

    ''' <summary>
    ''' This disables input and hides the add and BtnGEt controls. It moves btnkh_add_look into
    ''' BtnGEt's place, so the view menu item stays reachable.
    ''' </summary>
    Public Sub LockAll()
        Me.cmbkh.Enabled = False
        Me.新增客户ToolStripMenuItem.Visible = False
        Me.BtnGEt.Visible = False
        Me.btnkh_add_look.Left = Me.BtnGEt.Left
    End Sub
    ''' <summary>
    ''' Curror_Next_Object is only stored here, not written back. Both settings take effect on the
    ''' next Enter press.
    ''' </summary>
    Public Sub Fill_Val(ByVal Allow_Add As Boolean, ByRef Curror_Next_Object As Object)
        No_Exist_Add_Flag = Allow_Add
        Curror_skip_object = Curror_Next_Object
        Me.cmbkh.Fill_Val(SysVal_Khinfo)
    End Sub
    Public Sub SetBh(ByVal bh As String)
        Me.cmbkh.SetBh(bh)
    End Sub
    Public Sub SetMc(ByVal Mc As String)
        Me.cmbkh.SetMc(Mc)
    End Sub
    Public Function GetBh() As String
        Return Me.cmbkh.GetBh(Nothing)
    End Function
    Public Function Getmc() As String
        Return Me.cmbkh.GetMc()
    End Function
    Public Function Check_kh_Exist() As Boolean
        Dim vbh As String = GetBh()
        If vbh = "" Then Return False
        ' An empty code returns False before kh is queried.
        Return kh.Check_Exist_Khbh(GetBh())
    End Function
    Private Sub BtnGEt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGEt.Click
        cmbkh.SetBh(kh.Select_Bh())
    End Sub


    Private Sub btnkh_add_look_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkh_add_look.Click
        Me.ContextMenuStrip_kh.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 查看客户信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看客户信息ToolStripMenuItem.Click
        kh.OPEN_window_KH_Look(Me.cmbkh.GetBh(Nothing))
    End Sub

    Private Sub 新增客户ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增客户ToolStripMenuItem.Click
        kh.OPEN_window_KH_Add()
        Me.cmbkh.Fill_Val(SysVal_Khinfo)

    End Sub
    Private Sub cmbkh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbkh.KeyDown
        Dim result As Boolean
        If e.KeyCode <> Keys.Enter Then Exit Sub

        ' Empty text skips the existence check entirely.
        If Me.cmbkh.Text = "" Then Skip_window_curror() : Exit Sub
        ''如果 录入的客户名称不存在
        If No_Exist_Add_Flag Then
            If Not Check_kh_Exist() Then
                ' Answering No leaves focus in the combo.
                If MsgBox("您录入的客户不存在，是否要新增加？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                ' If the permission check or the add window returns False, nothing is reloaded.
                ' After a successful add, focus returns to the combo, so the user presses Enter
                ' again to move on.
                If OC_Check_Ygqx("增加客户", True, "") Then
                    result = kh.OPEN_window_KH_Add()
                    If Not result Then Exit Sub
                    Me.cmbkh.Fill_Val(SysVal_Khinfo)
                    Me.cmbkh.Focus()
                End If
            Else

                Skip_window_curror()

            End If
        Else
            Skip_window_curror()
        End If


    End Sub
    Private Sub Skip_window_curror()
        If Not IsNothing(Curror_skip_object) Then
            ' Enabled, Visible and Focus are resolved at run time because the field is typed
            ' Object. If the target is disabled or hidden, focus falls back to the parent.
            If (Curror_skip_object.Enabled = True) And (Curror_skip_object.Visible = True) Then Curror_skip_object.Focus() : Exit Sub
        End If
        If Not IsNothing(Me.Parent) Then
            Me.Parent.Focus()
        Else
            Exit Sub
        End If
    End Sub


    Private Sub cmbkh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbkh.TextChanged
        ' Each text edit raises this control's TabIndexChanged event, so containers can react to
        ' edits.
        MyBase.OnTabIndexChanged(Nothing)
    End Sub
End Class
