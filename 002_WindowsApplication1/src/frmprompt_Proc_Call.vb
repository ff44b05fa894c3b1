Imports System.ComponentModel
Imports System.Threading
Public Class frmprompt_Proc_Call
    Dim Disp_Text As String
    Dim frmprogress As TaskProgress

    ''' <summary>
    ''' A call while the worker is still busy acts as a toggle: it stops the indicator instead of
    ''' starting a second one.
    ''' </summary>
    Public Sub waitstart(Optional ByVal _Disp_Text As String = "软件正在处理，请稍等。。。")
        '如果线程仍在运行，此时用户关闭窗口，则关闭线程
        If Me.BackgroundWorker1.IsBusy() Then
            Call waitend()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Disp_Text = _Disp_Text
        ' The window is shown on the caller's thread and the worker only moves its indicator
        ' (ReportProgress): Mono's Windows Forms runs on one thread, and a window shown and pumped
        ' from the worker thread deadlocks it or corrupts the font cache under it.
        frmprogress = New TaskProgress
        frmprogress.Show()
        frmprogress.Text = Disp_Text
        frmprogress.lb1.Text = Disp_Text
        frmprogress.Refresh()
        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' 取消后台线程 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub waitend()
        ' This only requests cancellation. showProgress sees it on its next loop pass, within
        ' about 50 ms; the window goes at once.
        Me.BackgroundWorker1.CancelAsync()
        Me.Cursor = Cursors.Default
        If frmprogress Is Nothing Then Exit Sub
        frmprogress.Hide()
        frmprogress.Dispose()
        frmprogress = Nothing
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
        ' Value cycles 0, 5, … 100, then back to 0. That is 21 passes of 50 ms, about one second
        ' per sweep. The step must divide 100 exactly, or the reset never fires.
        Dim Value As Integer = 0
        While Not worker.CancellationPending
            If Value = 100 Then
                Value = 0
            Else
                Value += 5
            End If
            Thread.Sleep(50)
            worker.ReportProgress(Value)
        End While
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        If frmprogress Is Nothing Then Exit Sub
        frmprogress.ProgressIndicator.Value = e.ProgressPercentage
        frmprogress.Refresh()
    End Sub

End Class
