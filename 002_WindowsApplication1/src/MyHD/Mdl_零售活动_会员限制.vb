Namespace MyHD
    Partial Module Mdl_零售活动
        ''' <summary>
        ''' 活动的会员限制(OnlyHY_Flagaa): 0=不限, 1=仅限会员参加, 2=会员不可参加
        ''' </summary>
        Public Enum EM_OnlyHY_Flag
            不限 = 0
            仅限会员参加 = 1
            会员不可参加 = 2
        End Enum
    End Module
End Namespace
