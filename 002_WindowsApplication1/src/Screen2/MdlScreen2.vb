' Shows frmqt2 maximized on a chosen screen and arms the main form's Timerqt2_disp_GG timer
' alongside it. Disp_Screen2 uses the test flag and the LOC_Int_Screen2_* settings to decide
' whether to show it and on which screen. showOnMonitor then creates a fresh form there and hands
' it back through Fscreen2.
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Screen2
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.Screen1
Namespace Screen2
Module MdlScreen2
    ''' <summary>
    ''' Shared window instance, left Nothing whenever the second screen is not shown.
    ''' </summary>
    Public Fscreen2 As frmqt2 = New frmqt2()
    Sub Disp_Screen2(ByRef FrmMianScreen As WindowsApplication1.frmqt, ByVal test_disp_screen2_flag As Boolean)
        FrmMianScreen.Timerqt2_disp_GG.Enabled = False
        ' The setting is in seconds; the timer stays disabled unless a window is actually shown.
        FrmMianScreen.Timerqt2_disp_GG.Interval = LOC_Int_Screen2_formJqToDispGG * 1000
        If IsNothing(Fscreen2) Then Fscreen2 = New frmqt2()
        Fscreen2.Panbtn.Visible = False
        Dim MonitorYY = 1

        ' Test mode targets screen index 0 with a 600000 ms (ten-minute) interval; otherwise
        ' screen index 1 is used, unless the display setting is 0.
        If test_disp_screen2_flag = True Then
            MonitorYY = 0
            FrmMianScreen.Timerqt2_disp_GG.Interval = 600000
        ElseIf LOC_Int_Screen2_Disp = 0 Then
            Fscreen2 = Nothing
            Exit Sub
        End If

        If System.Windows.Forms.Screen.AllScreens.Length = 0 Then

            Fscreen2 = Nothing
        ElseIf showOnMonitor(Fscreen2, MonitorYY) = False Then
            Fscreen2 = Nothing
            FrmMianScreen.Timerqt2_disp_GG.Enabled = False
        Else
            ' Panleft is widened only if Panright would keep more than 500 pixels: a width of 800
            ' with an add of 200 gives 600, so Panleft grows by 200.
            If Fscreen2.Panright.Width - LOC_Int_Screen2_dgv_width_add > 500 Then
                Fscreen2.Panleft.Width = Fscreen2.Panleft.Width + LOC_Int_Screen2_dgv_width_add
            End If

            FrmMianScreen.Timerqt2_disp_GG.Enabled = True
            Fscreen2.Timer1.Interval = LOC_Int_Screen2_GGPicDispSPEED * 1000

        End If

    End Sub

    Private Function showOnMonitor(ByRef frm As Form, ByVal OnMonitorNum As Integer) As Boolean

        Try
            Dim screenArray() As System.Windows.Forms.Screen = System.Windows.Forms.Screen.AllScreens
            If OnMonitorNum >= screenArray.Length Then
                Return False
            End If
            ' A new form replaces whatever frm held, so the instance created earlier is never
            ' shown.
            frm = New frmqt2()
            frm.StartPosition = FormStartPosition.Manual
            frm.Location = New Point(screenArray(OnMonitorNum).Bounds.Left, screenArray(OnMonitorNum).Bounds.Top)
            frm.WindowState = FormWindowState.Maximized
            frm.Show()
            If OnMonitorNum = 0 Then CType(frm, frmqt2).Panbtn.Visible = True
            Return True

        Catch ex As Exception
            MessageBox.Show("显示副屏失败！" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

End Module
End Namespace
