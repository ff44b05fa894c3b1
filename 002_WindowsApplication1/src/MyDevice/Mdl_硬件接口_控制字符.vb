'*****************************************************************************************************************
'名称：    硬件接口函数 -- 钱箱、顾客显示屏指令用的控制字符
'*****************************************************************************************************************

Namespace MyDevice
    Partial Module Mdl_硬件接口
        ''' <summary>
        ''' Each constant is a one-character string, so device commands can be built by
        ''' concatenating them.
        ''' </summary>
        Public Const CHAR_13 As String = ChrW(13)   'CR
        Public Const CHAR_27 As String = ChrW(27)   'ESC
        Public Const CHAR_64 As String = ChrW(64)   '@ (ESC @ = 初始化)
    End Module
End Namespace
