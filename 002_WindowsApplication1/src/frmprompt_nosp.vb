''' <summary>
''' Prompt window whose close mode comes from the shared LOC_Int_NoSP_Prompt_ESC_Key_Close value: 1
''' hides the close button, leaving Escape to close it, while 0 shows the button; a context-menu
''' toggle flips that value, stores it and reapplies the mode.
''' </summary>
Public Class frmprompt_nosp

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        Call MyProg.Mdl_公共子程序.SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        ContextMenuStrip1.Show(MousePosition)
    End Sub

    Private Sub 只能按ESC键关闭此提示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 只能按ESC键关闭此提示ToolStripMenuItem.Click
        Me.只能按ESC键关闭此提示ToolStripMenuItem.Checked = Not Me.只能按ESC键关闭此提示ToolStripMenuItem.Checked
        ' Checked maps to 1 and unchecked to 0, the same encoding that Load and Set_Val read back.
        LOC_Int_NoSP_Prompt_ESC_Key_Close = IIf(Me.只能按ESC键关闭此提示ToolStripMenuItem.Checked, 1, 0)
        Call write_gsxx_simp_para("提示找不到商品的窗口只能按ESC关闭", LOC_Int_NoSP_Prompt_ESC_Key_Close)
        Call Set_Val()
    End Sub

    Private Sub frmprompt_nosp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape closes the window in both modes, since this handler ignores the setting.
        If e.KeyValue = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmprompt_nosp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.只能按ESC键关闭此提示ToolStripMenuItem.Checked = IIf(LOC_Int_NoSP_Prompt_ESC_Key_Close = 1, True, False)
        Call Set_Val()
    End Sub

    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub Set_Val()
        ' Set_Val reads only the shared value, so the toggle must update it before calling here.
        If LOC_Int_NoSP_Prompt_ESC_Key_Close = 1 Then
            Me.BtnClose.Visible = False
            Me.Text = "当前提示窗口只能按 ESC 键才能关闭！"
        Else
            Me.BtnClose.Visible = True
            Me.BtnClose.Focus()
            Me.Text = "提示"
        End If

    End Sub

End Class
