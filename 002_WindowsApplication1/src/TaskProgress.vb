''' <summary>
''' The "please wait" window frmprompt_Proc_Call shows while a long task runs on a worker; the
''' caller sets the text in lb1 and moves ProgressIndicator round.
''' </summary>
Public Class TaskProgress
End Class
