Option Compare Text
'*****************************************************************************************************************
'名称：    自助收银
'*****************************************************************************************************************

Namespace ZZSY
    ''' <summary>
    ''' Module-level state for self-service checkout: the in-use flag and the welcome picture path
    ''' are public fields that any caller can read or change.
    ''' </summary>
    Module mdlzzsy
        ''' <summary>自助收银窗口在使用中</summary>
        Public Zzsy_use_flag As Boolean = False
        ''' <summary>自助收银欢迎窗口的图片文件(参数 LOC_str_zzsy_pic)</summary>
        Public LOC_str_zzsy_pic As String = ""

        ''' <summary>
        ''' 进入自助收银：显示欢迎窗口(非会员结算/会员结算/退出)
        ''' </summary>
        Public Sub start()
            ' The flag is raised before the welcome form opens. Show returns at once, so start
            ' does not wait for the session to end.
            Zzsy_use_flag = True
            Dim frm As New frmqt_zzsy_emp
            frm.Show()
        End Sub

        ''' <summary>
        ''' 显示提示窗口，Disp_ms 毫秒后自动关闭
        ''' </summary>
        Public Sub disp_prompt_window(ByVal Prompt_Str As String, ByVal Disp_ms As Integer)
            Dim frm As New frmqt_zzsy_prompt
            frm.lbtext.Text = Prompt_Str
            ' The interval is set before ShowDialog, which blocks the caller until the prompt
            ' closes.
            frm.Timer1.Interval = Disp_ms
            frm.ShowDialog()
        End Sub
    End Module
End Namespace
