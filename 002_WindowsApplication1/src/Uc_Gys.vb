' A supplier picker control built around the combo box cmbgys, which is filled from
' SysVal_Gysinfo, with a button that sets the code from GYS.Select_Bh and a menu to view or add a
' supplier. Call Fill_Val first: it loads the list, sets whether unknown suppliers may be added,
' and sets which control gets focus after Enter. On Enter, focus moves on, or an unknown code can
' open the add window and reload the list.
Option Compare Text
Public Class Uc_Gys
    Private GYS As New Class_GYS
    ''' <summary>
    ''' Held as Object, so Enabled, Visible and Focus are resolved late, at run time.
    ''' </summary>
    Private Curror_skip_object = Nothing ' 通过回车或者TAB键跳 到的下一个控件
    Private No_Exist_Add_Flag As Boolean = False  '如果选择或输入的供应商不存在，是否可以新增加
    Public Sub LockAll()
        cmbgys.Enabled = False
        新增供应商ToolStripMenuItem.Visible = False
        BtnGEt.Visible = False
        ' The view/add button takes over the position of the hidden pick button.
        btngys_add_look.Left = BtnGEt.Left
    End Sub
    Public Sub Fill_Val(ByVal Allow_Add As Boolean, ByRef Curror_Next_Object As Object)
        No_Exist_Add_Flag = Allow_Add
        Me.Curror_skip_object = Curror_Next_Object
        cmbgys.Fill_Val(SysVal_Gysinfo)
    End Sub
    Public Sub SetBh(bh As String)
        cmbgys.SetBh(bh)
    End Sub

    Public Sub SetMc(Mc As String)
        cmbgys.SetMc(Mc)
    End Sub
    Public Function GetBh() As String
        Return cmbgys.GetBh(Nothing)
    End Function
    Public Function Getmc() As String
        Return cmbgys.GetMc
    End Function
    ''' <summary>
    ''' An empty code returns False without querying GYS.
    ''' </summary>
    Public Function Check_gys_Exist() As Boolean
        Dim jdbh As String = ""
        jdbh = GetBh()
        If jdbh = "" Then
            Return False
        End If
        Return GYS.Check_Exist_Gysbh(GetBh)
    End Function
    Private Sub BtnGEt_Click(sender As Object, e As EventArgs) Handles BtnGEt.Click
        cmbgys.SetBh(GYS.Select_Bh)
    End Sub

    Private Sub btngys_add_look_Click(sender As Object, e As EventArgs) Handles btngys_add_look.Click
        ContextMenuStrip_gys.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub

    Private Sub 查看供应商信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 查看供应商信息ToolStripMenuItem.Click
        GYS.OPEN_window_GYS_Look(cmbgys.GetBh(Nothing))
    End Sub

    Private Sub 新增供应商ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新增供应商ToolStripMenuItem.Click
        GYS.OPEN_window_GYS_Add()
        cmbgys.Fill_Val(SysVal_Gysinfo)
    End Sub

    Private Sub cmbgys_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbgys.KeyDown
        ' Key code 13 is Enter; every other key is ignored here.
        If e.KeyCode <> 13 Then Exit Sub
        ' Empty text means no supplier was chosen, so focus simply moves on.
        If cmbgys.Text = "" Then
            Skip_window_curror()
            Exit Sub
        End If
        If No_Exist_Add_Flag = True Then
            If Check_gys_Exist() = False Then
                If MsgBox("您录入的供应商不存在，是否要新增加？", vbYesNo) = vbNo Then

                    Exit Sub
                End If
                ' If this check returns False, nothing else happens and focus stays in the combo
                ' box.
                If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("增加供应商", True, "") = True Then
                    If GYS.OPEN_window_GYS_Add() = False Then
                        Exit Sub
                    End If
                    ' After a successful add, the list is reloaded and focus returned, so the next
                    ' Enter finds the new supplier and moves on.
                    cmbgys.Fill_Val(SysVal_Gysinfo)
                    cmbgys.Focus()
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
            ' A target that is disabled or hidden is passed over in favour of the parent.
            If Curror_skip_object.Enabled = True And Curror_skip_object.Visible = True Then
                Curror_skip_object.Focus()
                Exit Sub
            End If
        End If
        If Not IsNothing(Me.Parent) Then
            Me.Parent.Focus()
        End If
    End Sub

    Private Sub cmbgys_TextChanged(sender As Object, e As EventArgs) Handles cmbgys.TextChanged
        ' Text edits are reported to the host through the TabIndexChanged event, with Nothing as
        ' its arguments.
        MyBase.OnTabIndexChanged(Nothing)
    End Sub
 
End Class
