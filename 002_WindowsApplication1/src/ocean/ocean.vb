' Shows the stored "提示" system text in a modal frmsystem_prompt when it is non-empty, and clears
' it by writing "" back.
Option Compare Text

Imports WindowsApplication1.Mdl_读系统表

Namespace ocean
Module ocean
    Public Sub Ocean_Soft_Prompt()
        Dim str As String = ""
        str = Read_sysinfo_simp_para("提示")
        If str <> "" Then
            Dim frm As New frmsystem_prompt(str)
            frm.ShowDialog()
        End If
    End Sub

    Public Sub Ocean_Soft_DelPrompt()
        write_sysinfo_simp_para("提示", "")
    End Sub

End Module
End Namespace
