Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            ' 002 starts this tool with /sql for the SQL Server side; without it the Access side opens.
            If Me.CommandLineArgs.Contains("/sql") Then
                Me.MainForm = Global.创建SQL数据库.frmSqlDb
            Else
                Me.MainForm = Global.创建SQL数据库.frmMdbDb
            End If
        End Sub
    End Class
End Namespace
