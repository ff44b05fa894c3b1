Imports System.ComponentModel
Imports System.Threading
Public Class frmprompt_Proc_Call
    Dim Disp_Text As String
    Dim Mono_Progress As TaskProgress

    ''' <summary>
    ''' A call while the worker is still busy acts as a toggle: it stops the indicator instead of
    ''' starting a second one.
    ''' </summary>
    Public Sub waitstart(Optional ByVal _Disp_Text As String = "软件正在处理，请稍等。。。")
        '如果线程仍在运行，此时用户关闭窗口，则关闭线程
        If Me.BackgroundWorker1.IsBusy() OrElse Not IsNothing(Mono_Progress) Then
            Call waitend()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Under Mono a window made on the worker thread races the UI thread in Mono's X11 driver
        ' (libX11's input-method filter, the window table) and the process dies, so there the
        ' window is shown on this thread and stands still until waitend.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Mono_Progress = New TaskProgress
            Mono_Progress.Text = _Disp_Text
            Mono_Progress.lb1.Text = _Disp_Text
            Mono_Progress.Show()
            Mono_Progress.Refresh()
            Exit Sub
        End If
        Disp_Text = _Disp_Text
        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' 取消后台线程 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub waitend()
        ' This only requests cancellation. showProgress sees it on its next loop pass, within
        ' about 50 ms, then disposes the window.
        Me.BackgroundWorker1.CancelAsync()
        If Not IsNothing(Mono_Progress) Then Mono_Progress.Dispose() : Mono_Progress = Nothing
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' 运行第二个线程，使用后台线程技术显示进度
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BackgroundWorker1_DoWork1(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)

        showProgress(worker)

    End Sub

    Private Sub showProgress(ByVal worker As System.ComponentModel.BackgroundWorker)
        Dim frmprogress As New TaskProgress
        '显示进度窗体
        frmprogress.Show()
        frmprogress.Text = Disp_Text
        frmprogress.lb1.Text = Disp_Text
        frmprogress.Refresh()

        ' Value cycles 0, 5, … 100, then back to 0. That is 21 passes of 50 ms, about one second
        ' per sweep. The step must divide 100 exactly, or the reset never fires.
        While Not worker.CancellationPending
            If frmprogress.ProgressIndicator.Value = 100 Then
                frmprogress.ProgressIndicator.Value = 0
            Else
                frmprogress.ProgressIndicator.Value += 5
            End If
            Thread.Sleep(50)
            ' 强制窗体重绘便于测试progress，正式环境下，该语句可以去除
            frmprogress.Refresh()
            ' 强制窗体响应用户操作便于测试progress，正式环境下，该语句可以去除
            System.Windows.Forms.Application.DoEvents()
        End While

        frmprogress.ProgressIndicator.MarqueeAnimationSpeed = 0

        frmprogress.Hide()
        frmprogress.Dispose()
    End Sub

End Class
