' The programs share their data files beside the executable and open WinForms windows: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Under Mono the runtime finalizes every live window as the runner's process ends: a closed dialog still
' owned by a closed window then lays that window out on the finalizer thread, over fonts already
' finalized, and the process ends in an error after every result is written. So once the runner is done,
' its process ends with the runner's own exit code and without finalizers, as it would under .NET.
<Assembly: EndWithoutFinalizers>

<AttributeUsage(AttributeTargets.Assembly)>
Public Class EndWithoutFinalizersAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute
    Private Shared Hooked As Boolean
    Private Declare Sub End_Process Lib "libc" Alias "_exit" (ByVal status As Integer)
    Public Overrides Sub Before(ByVal methodUnderTest As System.Reflection.MethodInfo)
        If Hooked Then Return
        Hooked = True
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() End_Process(Environment.ExitCode)
    End Sub

    ' libgdiplus deletes a finalized font's family without a lock, so a font finalized while a test draws
    ' ended runs in a double free: finalizers run between tests, while the test's thread waits, and
    ' run.sh's large nursery leaves few collections within a test.
    Public Overrides Sub After(ByVal methodUnderTest As System.Reflection.MethodInfo)
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
