''' <summary>
''' Thin wrappers that start and end the frmprompt_Proc_Call wait prompt, with a default message.
''' </summary>
Module Mdl_prompt

    Public Sub Prompt_Proc_Disp(Optional ByVal _Disp_Text As String = "软件正在处理，请稍等。。。")
        frmprompt_Proc_Call.waitstart(_Disp_Text)
    End Sub

    Public Sub Prompt_Proc_Close()
        frmprompt_Proc_Call.waitend()
    End Sub

End Module
