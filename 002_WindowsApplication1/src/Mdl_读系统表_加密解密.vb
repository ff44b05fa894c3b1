Option Compare Text

Partial Module Mdl_读系统表
    ''' <summary>
    ''' Encrypts with a new EncryptDataStr.Simple3Des keyed by the module-level pass_str; any
    ''' exception returns an empty string.
    ''' </summary>
    Public Function Str_EncryptData(ByVal 要加密锁字符串 As String) As String
        Try
            Dim Simple3DesObject As New EncryptDataStr.Simple3Des(pass_str)
            Str_EncryptData = Simple3DesObject.EncryptData(要加密锁字符串)

        Catch ex As Exception
            Str_EncryptData = ""
        End Try
    End Function
    ''' <summary>
    ''' Reverses Str_EncryptData, so it needs the same pass_str that was used to encrypt.
    ''' </summary>
    Public Function Str_DecryptData(ByVal 要解密的字符串 As String) As String
        Try
            Dim Simple3DesObject As New EncryptDataStr.Simple3Des(pass_str)
            Str_DecryptData = Simple3DesObject.DecryptData(要解密的字符串)

        Catch ex As Exception
            ' Any exception while building or decrypting returns an empty string.
            Str_DecryptData = ""
        End Try
    End Function

End Module
