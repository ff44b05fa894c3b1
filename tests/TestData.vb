Imports System.IO

''' <summary>The data files the programs open beside themselves, put back as the build wrote them.</summary>
Public Module TestData
    Public Sub ResetDataFiles()
        Dim here = System.Windows.Forms.Application.StartupPath
        For Each f In Directory.GetFiles(Path.Combine(here, "pristine"))
            File.Copy(f, Path.Combine(here, Path.GetFileName(f)), True)
        Next
    End Sub
End Module
