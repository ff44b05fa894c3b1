Option Compare Text
Namespace MyLiv
''' <summary>
''' Wraps the native living1 dongle library. Check_Liv_Flag decides when to check and which of two
''' credential sets to try, and Check_Liv opens a dongle, unlocks it and compares blocks 0 and 1.
''' The result is pushed into the shared Mdl_加密 state, and DOG_Serieal_NO is filled from the
''' dongle's hardware info.
''' </summary>
Module living
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''加密锁设置''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '加密锁默认密码
    Private Const LIV_SOFT_NO As Int32 = &H4A48464C   '开发商号
    ''' <summary>
    ''' Expected leading text of block 0 for the multi-store set; Check_Liv compares only the first
    ''' Length bytes of the block against it.
    ''' </summary>
    Private Const LIV_SOFT_BK_multstore As String = "DONGLE_BLOCK0_ID_MULTSTORE_PLACEHOLDER" '多门店软件
    Private Const LIV_SOFT_BK_1_multstore As String = "DONGLE_BLOCK1_ID_MULTSTORE_PLACEHOLDER" '多门店软件
    '加密锁默认密码
    Private Const LIV_SOFT_BK As String = "DONGLE_BLOCK0_ID_PLACEHOLDER" '软件
    ''' <summary>
    ''' Expected leading text of block 1 for the standard set, checked the same way as block 0.
    ''' </summary>
    Private Const LIV_SOFT_BK_1 As String = "DONGLE_BLOCK1_ID_PLACEHOLDER" '软件
    '加密锁默认密码
    Private Const LIV_SOFT_BK_PASS_multstore As String = "DONGLE_PASSWORD_MULTSTORE_PLACEHOLDER" '多门店软件
    ''' <summary>
    ''' Passed to LIV_passwd with flag 1 right after a device opens; a device that rejects it is
    ''' closed and the next index is tried.
    ''' </summary>
    Private Const LIV_SOFT_BK_PASS As String = "DONGLE_PASSWORD_PLACEHOLDER" '软件
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '错误代码定义
    Private Const LIV_SUCCESS As Int16 = 0                   '函数操作成功 
    ''' <summary>
    ''' Of these return codes, only LIV_SUCCESS is tested in this module; any other value counts as
    ''' failure.
    ''' </summary>
    Private Const LIV_OPEN_DEVICE_FAILED As Int16 = 1        '打开设备失败 
    Private Const LIV_FIND_DEVICE_FAILED As Int16 = 2        '找不到设备 
    Private Const LIV_INVALID_PARAMETER As Int16 = 3         '参数错误 
    Private Const LIV_INVALID_BLOCK_NUMBER As Int16 = 4      '错误的块号 
    Private Const LIV_HARDWARE_COMMUNICATE_ERROR As Int16 = 5 '通信错误 
    Private Const LIV_INVALID_PASSWORD As Int16 = 6          '错误的密码 
    Private Const LIV_ACCESS_DENIED As Int16 = 7             '拒绝访问 
    Private Const LIV_ALREADY_OPENED As Int16 = 8            '设备已经打开 
    Private Const LIV_ALLOCATE_MEMORY_FAILED As Int16 = 9    '分配内存失败 
    Private Const LIV_INVALID_UPDATE_PACKAGE As Int16 = 10   '无效的升级包 
    Private Const LIV_SYN_ERROR As Int16 = 11                '同步失败 
    Private Const LIV_OTHER_ERROR As Int16 = 12               '其他未定义的错误
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '加密锁设置函数定义
    Private Declare Function LIV_open Lib "living1" (ByVal vendor As Int32, ByVal index As Int32, ByRef handle As Int32) As Int32
    Private Declare Function LIV_close Lib "living1" (ByVal handle As Int32) As Int32
    Private Declare Function LIV_passwd Lib "living1" (ByVal handle As Int32, ByVal flag As Int32, ByVal passwd As String) As Int32
    Private Declare Function LIV_set_key Lib "living1" (ByVal handle As Int32, ByVal flag As Int32, ByVal key As String) As Int32
    Private Declare Function LIV_gen_update_pkg Lib "living1" (ByRef serial As Byte, ByVal block As Int32, ByRef buffer As Byte, ByRef key As Byte, ByRef updatePckg As Byte) As Int32
    Private Declare Function LIV_update Lib "living1" (ByVal handle As Int32, ByRef buffer As Byte) As Int32
    Private Declare Function LIV_hmac Lib "living1" (ByVal handle As Int32, ByRef text As Byte, ByVal textlen As Int32, ByRef digest As Byte) As Int32
    Private Declare Function LIV_hmac_software Lib "living1" (ByRef text As Byte, ByVal textlen As Int32, ByRef key As Byte, ByRef digest As Byte) As Int32
    Private Declare Function LIV_read Lib "living1" (ByVal handle As Int32, ByVal block As Int32, ByRef buffer As Byte) As Int32
    Private Declare Function LIV_write Lib "living1" (ByVal handle As Int32, ByVal block As Int32, ByRef buffer As Byte) As Int32
    Private Declare Function LIV_encrypt Lib "living1" (ByVal handle As Int32, ByRef plaintext As Byte, ByRef ciphertext As Byte) As Int32
    Private Declare Function LIV_decrypt Lib "living1" (ByVal handle As Int32, ByRef ciphertext As Byte, ByRef plaintext As Byte) As Int32
    Private Declare Function LIV_set_passwd Lib "living1" (ByVal handle As Int32, ByVal flag As Int32, ByVal newpasswd As String, ByVal reties As Int32) As Int32
    Private Declare Function LIV_change_passwd Lib "living1" (ByVal handle As Int32, ByVal flag As Int32, ByVal oldpasswd As String, ByVal newpasswd As String) As Int32
    Private Declare Function LIV_get_hardware_info Lib "living1" (ByVal handle As Int32, ByRef info As LIV_hardware_info) As Int32
    Private Declare Function LIV_get_software_info Lib "living1" (ByRef info As LIV_software_info) As Int32
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '加密锁信息返回
    Private Structure LIV_hardware_info
        Public developerNumber As Int32 '开发商号 
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)> Public serialNumber() As Byte '序列号 
        Public setDate As Int32 '写入日期 
        Public reservation As Int32 '保留 
    End Structure
    Private Structure LIV_software_info
        Public version As Int32     '版本号 
        Public reservation As Int32 '保留 
    End Structure
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public DOG_Serieal_NO As String = "" '加密锁序列号
    ''' <summary>
    ''' Failures Check_Liv tolerates before returning False; with 0, the first failure returns
    ''' False.
    ''' </summary>
    Private Dog_Check_Err_Num As Int32 = 0
    '----------------------------------------------
    Public Sub Check_Liv_Flag(ByRef Rand_Check_Flag As Boolean) '加密狗
        ' Random checks run only when Next() is divisible by 4, roughly one call in four: e.g. 12
        ' proceeds, 13 exits at once.
        If Rand_Check_Flag = True Then '如果是随机检测的话，则只随机检测部分引用
            Dim kClass As New System.Random
            Dim Ran_int As Int32
            Ran_int = kClass.Next()
            If Ran_int Mod 4 = 0 Then
            Else
                Exit Sub
            End If
        End If
        ''加密锁检测权限方式--------------------------------------------------Start
        WindowsApplication1.MyRunTimes.Mdl_加密.Multstore_flag = False
        If Check_Liv(LIV_SOFT_BK_PASS_multstore, LIV_SOFT_BK_multstore, LIV_SOFT_BK_1_multstore) = False Then
            ' The standard credentials are tried only after the multi-store set fails; both
            ' failing marks the software unregistered.
            If Check_Liv(LIV_SOFT_BK_PASS, LIV_SOFT_BK, LIV_SOFT_BK_1) = False Then '旧检测
                WindowsApplication1.MyRunTimes.Mdl_加密.Soft_Reg_Text = "未注册"
                ' When this flag is set, Soft_Open_Num_Check(True) runs and then End_Soft is
                ' called with the missing-dongle message.
                If WindowsApplication1.MyRunTimes.Mdl_加密.Soft_Check_Over_DjNum_Flag() = True Then
                    WindowsApplication1.MyRunTimes.Mdl_加密.Soft_Open_Num_Check(True)
                    WindowsApplication1.MyRunTimes.Mdl_加密.End_Soft("检测不到加密锁，请检查！")
                End If
                ' Only non-random calls also ask Soft_Open_Num_Check(False), and End_Soft is
                ' called when it returns False.
                If Rand_Check_Flag = False Then
                    If WindowsApplication1.MyRunTimes.Mdl_加密.Soft_Open_Num_Check(False) = False Then
                        WindowsApplication1.MyRunTimes.Mdl_加密.End_Soft("检测不到加密锁，请检查！")
                    End If
                End If
            Else
                ' Both success branches call Soft_Open_Num_Check(True) and mark the software
                ' registered; only the multi-store branch sets Multstore_flag.
                WindowsApplication1.MyRunTimes.Mdl_加密.Soft_Open_Num_Check(True)
                WindowsApplication1.MyRunTimes.Mdl_加密.Soft_Reg_Text = "已注册"
            End If
        Else
            WindowsApplication1.MyRunTimes.Mdl_加密.Multstore_flag = True
            WindowsApplication1.MyRunTimes.Mdl_加密.Soft_Open_Num_Check(True)
            WindowsApplication1.MyRunTimes.Mdl_加密.Soft_Reg_Text = "已注册"
        End If
        '------------------------------------------------------------End
    End Sub
    ''' <summary>
    ''' Returns True only when some device at index 0 to 10 opens and accepts PASS, blocks 0 and 1
    ''' start with SOFT_STR and SOFT_STR1, and close succeeds.
    ''' </summary>
    Private Function Check_Liv(ByVal PASS As String, ByVal SOFT_STR As String, ByVal SOFT_STR1 As String) As Boolean
        Dim handle As Object = Nothing
        Dim ret As Object
        Dim index As Int32
        Dim errCount As Int32
        Dim i As Int32
        errCount = 0
        Try
            ' Each pass of this outer loop rescans from index 0; it repeats after a failure until
            ' errCount exceeds Dog_Check_Err_Num.
            Do
                index = 0
                ' Scans device indexes 0 through 10 and stops at the first that opens and accepts
                ' PASS; if none does, index ends at 11.
                Do
                    ret = LIV_open(LIV_SOFT_NO, index, handle)
                    If ret = LIV_SUCCESS Then
                        ret = LIV_passwd(handle, 1, PASS)
                        If ret = LIV_SUCCESS Then
                            Exit Do
                        Else
                            ret = LIV_close(handle)
                        End If
                    End If
                    index = index + 1
                    If index > 10 Then
                        Exit Do
                    End If
                Loop
                ' index above 10 means the scan found no usable device, and the jump counts one
                ' failure.
                If index > 10 Then
                    GoTo err
                Else
                    ' One 512-byte block; e.g. a 5-character SOFT_STR checks bytes 0 to 4 and
                    ' ignores the other 507.
                    Dim _str(511) As Byte '缓冲 
                    ret = LIV_read(handle, 0, _str(0)) '读缓冲区
                    If ret = LIV_SUCCESS Then
                        For i = 0 To SOFT_STR.Length - 1
                            ' Each byte is turned into a character with Chr; under Option Compare
                            ' Text this test ignores case, so byte 97 ("a") matches "A".
                            If Chr(_str(i)) <> Mid(SOFT_STR, i + 1, 1) Then
                                GoTo err
                            End If
                        Next
                    Else
                        GoTo err
                    End If

                    Dim _str1(511) As Byte '缓冲 
                    ret = LIV_read(handle, 1, _str1(0)) '读缓冲区
                    If ret = LIV_SUCCESS Then
                        For i = 0 To Len(SOFT_STR1) - 1
                            If Chr(_str1(i)) <> Mid(SOFT_STR1, i + 1, 1) Then
                                GoTo err
                            End If
                        Next
                    Else
                        GoTo err
                    End If

                    ' The serial is built from the 8 bytes in hw.serialNumber, one Chr per byte;
                    ' e.g. bytes 65 and 66 start the string with "AB".
                    Dim hw As New LIV_hardware_info
                    LIV_get_hardware_info(handle, hw)

                    DOG_Serieal_NO = ""
                    For i = 0 To 7
                        DOG_Serieal_NO = DOG_Serieal_NO & Chr(hw.serialNumber(i))
                    Next
                    ' A close that does not return LIV_SUCCESS is treated like any other failure
                    ' and goes to the counting below.
                    ret = LIV_close(handle)
                    If ret <> LIV_SUCCESS Then
' Every GoTo err lands here; when the count is still within the limit, control falls out of the If
' and the outer loop rescans.
err:
                        errCount = errCount + 1
                        If errCount > Dog_Check_Err_Num Then
                            Return False '检测不到加密锁，请检查！
                        End If
                    Else
                        ' On success this OEM serial check runs before True is returned.
                        WindowsApplication1.OEM_NORLEREL.Mdl_OEM_NORLEREL.OEM_NORLEREL_soft_start_check_dogser()
                        Return True
                    End If
                End If
            Loop
        Catch ex As Exception
            ' An exception ends the check with no retry: a message box shows the error and False
            ' is returned.
            MessageBox.Show("检测加密锁有误！" & vbNewLine & ex.Message)
            Return False
        End Try
    End Function
End Module
End Namespace
