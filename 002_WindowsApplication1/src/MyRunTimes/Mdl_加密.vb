Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Namespace MyRunTimes
''' <summary>
''' Keeps a start counter in two places, the 服务器密码 entry of the gsxx store and of the sysinfo store.
''' Each copy is encrypted with its own key as "ocean" plus a two-digit count. Set_Install_State
''' seeds both copies with 50. Soft_Open_Num_Check decodes both through Check_RegNumStr, takes the
''' lower one, spends one start, writes both back and puts what remains in Try_Use_Times. End_Soft
''' locks the running forms, shows the about form and ends the process, while
''' Soft_Check_Over_DjNum_Flag counts retail and wholesale documents against fixed limits.
''' </summary>
Module Mdl_加密
    Public Multstore_flag As Boolean = False
    Public Soft_Reg_Text As String = "未注册"
    Public Mdb_Pass As String = "<database-password>"
    ''' <summary>
    ''' Key for the sysinfo copy of the counter; reg_num2_pass below keys the gsxx copy, and each
    ''' copy can only be read back with its own key.
    ''' </summary>
    Private reg_num_pass As String = "<registration-key>"
    Private reg_num2_pass As String = "<registration-key-2>"
    '-----------------------------------------
    Public Try_Use_Times As Integer = 0

    Public Function Get_CurSoft_Ver_Text() As String
        ' For example, version 3.5 gives "03.05".
        Get_CurSoft_Ver_Text = My.Application.Info.Version.Major.ToString("00") + "." + My.Application.Info.Version.Minor.ToString("00")
    End Function

    ''' <summary>
    ''' End stops the whole process, so nothing after a call to this sub runs; an empty Prompt_Text
    ''' skips the message box.
    ''' </summary>
    Public Sub End_Soft(ByVal Prompt_Text As String)
        Dim frmobj As Form
        Dim Windowname As String
        Dim doexit As Boolean
        Close_Window_Prompt_Flag = False
        For Each frmobj In Application.OpenForms
            '-----------------------------
            Windowname = frmobj.Name.ToUpper
            ' The about form stays enabled so it can still be used while every other open form is
            ' locked.
            doexit = Windowname = frmabout.Name.ToUpper
            '-----------------------------
            If doexit Then
                Continue For
            Else
                ' A disabled form with a wait cursor keeps the user from acting on it while the
                ' message is shown.
                frmobj.Enabled = False
                frmobj.Cursor = Cursors.WaitCursor
            End If
            '------------------------------------------------
        Next
        ' A new about form is shown even when one is already open, because the loop only spared
        ' forms that already existed.
        Dim newfrm As New frmabout
        newfrm.Show()
        '-----------------------------------------------
        If Prompt_Text <> "" Then
            MessageBox.Show(Prompt_Text)
        End If
        End
    End Sub

    Public Sub Set_Install_State()
        LOC_Int_first_run = 1
        ' Both stores start from the same count of 50, so the alignment in Soft_Open_Num_Check
        ' begins equal.
        LOC_Str_reg_num2 = Str_EncryptData(reg_num2_pass, "ocean50")
        ' The gsxx entries are written first, then the matching sysinfo entries below.
        Call Mdl_读系统表.write_gsxx_simp_para("服务器密码", LOC_Str_reg_num2)
        Call Mdl_读系统表.write_gsxx_simp_para("首次运行", LOC_Int_first_run)
        '---------------------------------------------------------------
        LOA_Int_qcjz_flag = 1
        LOA_Str_reg_num = Str_EncryptData(reg_num_pass, "ocean50")

        Call Mdl_读系统表.write_sysinfo_simp_para("期初建帐", LOA_Int_qcjz_flag)
        Call Mdl_读系统表.write_sysinfo_simp_para("服务器密码", LOA_Str_reg_num)

        CNsys.RunSql("delete * from 临时单据")
        CNsys.RunSql("delete * from 表格不打印项")
        '-------------------------------------------------------
        Dim sltcord As Class_Col_Order
        sltcord = New Class_Col_Order(Nothing, "")
        sltcord.Del_All_table()
    End Sub

    ''' <summary>
    ''' Returns True when there are more than 200 retail or more than 100 wholesale documents. Any
    ''' query error returns False.
    ''' </summary>
    Public Function Soft_Check_Over_DjNum_Flag() As Boolean
        Dim OverdjnumL As Integer = 200
        Dim OverdjnumP As Integer = 100
        Dim Djnum As Integer
        Dim Mydb As OleDbDataReader = Nothing
        Try
            If Not IsNothing(Mydb) Then Mydb.Close()
            CNmain.RunSql("select count([单据编号]) as djnum from 零售总表", Mydb)
            ' A missing row returns False at once, so the wholesale table is then not counted.
            If Not Mydb.HasRows Then Return False
            Mydb.Read()
            Djnum = OC_DbFiledVal_Ret_IntegetVal(Mydb("djnum"))
            ' A retail count over its limit returns True without querying the wholesale table.
            If Djnum > OverdjnumL Then Return True
            '----------------------------------------------
            If Not IsNothing(Mydb) Then Mydb.Close()
            CNmain.RunSql("select count([单据编号]) as djnum from 批发总表", Mydb)
            If Not Mydb.HasRows Then Return False
            Mydb.Read()
            Djnum = OC_DbFiledVal_Ret_IntegetVal(Mydb("djnum"))
            If Djnum > OverdjnumP Then Return True
            '------------------------------------
            Return False
        Catch OBJerr As Exception
            Return False
        Finally
            ' Runs for every return path above, closing whichever reader is still open.
            If Not IsNothing(Mydb) Then Mydb.Close()
        End Try
    End Function

    ''' <summary>
    ''' Spends one start from the counter. For example, if the stores hold 50 and 48, the lower
    ''' value 48 is used for both. It drops to 47, is saved as "ocean47" under each key, and
    ''' Try_Use_Times becomes 47. Set_Num_O_Flag instead writes "ocean00" to both stores, so the
    ''' next call decodes 0, drops to -1 and returns False.
    ''' </summary>
    Public Function Soft_Open_Num_Check(ByVal Set_Num_O_Flag As Boolean) As Boolean
        LOC_Str_reg_num2 = Read_gsxx_simp_para("服务器密码")
        LOA_Str_reg_num = Read_sysinfo_simp_para("服务器密码")
        '-------------------------------------------------------------------------------
        Dim loc_reg_num2 As Integer = Check_RegNumStr(reg_num2_pass, LOC_Str_reg_num2)
        Dim loa_reg_num As Integer = Check_RegNumStr(reg_num_pass, LOA_Str_reg_num)
        '-----------------------------------------------------------------------------
        If loc_reg_num2 = -1 Or loa_reg_num = -1 Then Return False
        '-----------------------------------------------------------------------------
        If loa_reg_num > loc_reg_num2 Then
            loa_reg_num = loc_reg_num2
        End If
        If loc_reg_num2 > loa_reg_num Then
            loc_reg_num2 = loa_reg_num
        End If
        '-----------------------------------------------------------------------------
        loa_reg_num -= 1 : loc_reg_num2 -= 1
        ' If the count would reach 0, it returns False and leaves the stores unchanged, so the
        ' last start is never granted.
        If loa_reg_num <= 0 Or loc_reg_num2 <= 0 Then Return False
        '----------------------------------------------------------------------------
        If Set_Num_O_Flag Then
            If loa_reg_num > 0 Then
                loa_reg_num = 0 : loc_reg_num2 = 0
            Else
                Return False
            End If
        End If

        ' This is 0 when Set_Num_O_Flag is set.
        Try_Use_Times = loa_reg_num
        '-----------------------------------------------------
        LOA_Str_reg_num = Str_EncryptData(reg_num_pass, "ocean" + loa_reg_num.ToString("00"))
        LOC_Str_reg_num2 = Str_EncryptData(reg_num2_pass, "ocean" + loc_reg_num2.ToString("00"))
        '-----------------------------------------------------
        Call write_gsxx_simp_para("服务器密码", LOC_Str_reg_num2)
        Call write_sysinfo_simp_para("服务器密码", LOA_Str_reg_num)
        Return True
    End Function

    ''' <summary>
    ''' Returns the two digits after "ocean" as an integer, or -1 on any decryption or format
    ''' failure.
    ''' </summary>
    Private Function Check_RegNumStr(ByVal pass As String, ByVal RegNumStr As String) As Integer
        Dim NumVal As Integer = 0
        Dim RegStrs As String
        Try
            RegStrs = Str_DecryptData(pass, RegNumStr)
            ' A valid plaintext is "ocean" followed by two digits, such as "ocean50" after
            ' install. Any other plaintext gives -1.
            If RegStrs.IndexOf("ocean") <> 0 Then
                Return -1
            End If
            ' A string shorter than 7 characters throws here, and the Catch turns that into -1.
            RegStrs = RegStrs.Substring(5, 2)
            If Not IsNumeric(RegStrs) Then
                Return -1
            Else
                NumVal = CInt(RegStrs)
                Return NumVal
            End If
        Catch obje As Exception
            Return -1
        End Try
    End Function

    Private Function Str_EncryptData(ByVal pass As String, ByVal 要加密锁字符串 As String) As String
        ' A new Simple3Des is built from pass on every call, and Str_DecryptData must get the same
        ' pass to read the text back.
        Dim dec As New WindowsApplication1.EncryptDataStr.Simple3Des(pass)
        Return dec.EncryptData(要加密锁字符串)
    End Function

    Private Function Str_DecryptData(ByVal pass As String, ByVal 要解密的字符串 As String) As String
        Dim dec As New WindowsApplication1.EncryptDataStr.Simple3Des(pass)
        Return dec.DecryptData(要解密的字符串)
    End Function


End Module
End Namespace
