' Generates automatic product numbers, reads how a product's stock is split across warehouses, and
' checks a product id against one stored id. The class also declares value-type structures, most
' of them keyed by Bkid, that group product, pricing and stock fields. sp_auto_creat_spbh reads a
' prefix, a serial length and the current serial from system parameters. It zero-pads the serial
' and probes is_Exist_Txm until a number is unused, then can store the next serial.
' Get_sp_ckname_and_sl_to_arr fills two parallel arrays from the rows of book仓库.
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Partial Public Class Class_SP
    ''' <summary>
    ''' 自动创建商品编号
    ''' </summary>
    Function sp_auto_creat_spbh(ByVal upadte_flag As Boolean) As String
        Dim LshLen As Integer
        Dim NewTxm As String
        Dim ser() As Int64
        Dim NewTxm_temp As String
        Dim i As Integer

        Try
            ' When the module-level switch is 0, the function returns an empty string without
            ' reading any parameter, the same value callers get on failure.
            If LOA_Int_SP_Auto_Creat_spbh_use = 0 Then
                Return ""
            End If
            LOA_Str_SP_Auto_Creat_spbh_start = Read_sysinfo_simp_para("商品编号自动创建前置编码")
            LOA_Int_SP_Auto_Creat_spbh_LSH_length = OC_DbFiledVal_Ret_IntegetVal(Read_sysinfo_simp_para("商品编号自动创建流水号长度"))

            ' A stored serial length of 2 or less falls back to 6 digits.
            If LOA_Int_SP_Auto_Creat_spbh_LSH_length <= 2 Then LOA_Int_SP_Auto_Creat_spbh_LSH_length = 6
            LOA_Int_SP_Auto_Creat_spbh_curr_LSH = OC_DbFiledVal_Ret_IntegetVal(Read_sysinfo_simp_para("商品编号自动创建当前流水号"))
            ' A serial of zero or less restarts numbering at 1.
            If LOA_Int_SP_Auto_Creat_spbh_curr_LSH <= 0 Then LOA_Int_SP_Auto_Creat_spbh_curr_LSH = 1
            '获取一个可用的新条码编号
            NewTxm_temp = ""
            ' Example: prefix "SP", length 6 and serial 42 give "000042", then "SP000042". If that
            ' number already exists, the next pass tries "SP000043". The loop has no upper bound
            ' and ends only when is_Exist_Txm returns False.
            Do
                NewTxm_temp = LOA_Int_SP_Auto_Creat_spbh_curr_LSH.ToString()
                LshLen = NewTxm_temp.Length()
                ' Zeros are prepended until the serial reaches the configured length. If the
                ' serial already has that many digits or more, the body never runs and nothing is
                ' truncated.
                For i = LshLen To LOA_Int_SP_Auto_Creat_spbh_LSH_length - 1
                    NewTxm_temp = "0" & NewTxm_temp
                Next
                NewTxm = LOA_Str_SP_Auto_Creat_spbh_start & NewTxm_temp
                ' ser is cleared before each probe so no result from the previous candidate is
                ' carried over.
                ser = Nothing
                If Not is_Exist_Txm(NewTxm, ser) Then Exit Do
                LOA_Int_SP_Auto_Creat_spbh_curr_LSH = LOA_Int_SP_Auto_Creat_spbh_curr_LSH + 1
            Loop

            ' With the flag set, the stored serial becomes one past the number just returned, so
            ' the next call starts after it. Without the flag nothing is written, and a later call
            ' can return the same number again.
            If upadte_flag = True Then
                LOA_Int_SP_Auto_Creat_spbh_curr_LSH = LOA_Int_SP_Auto_Creat_spbh_curr_LSH + 1
                write_sysinfo_simp_para("商品编号自动创建当前流水号", CStr(LOA_Int_SP_Auto_Creat_spbh_curr_LSH))
            End If

            Return NewTxm
        Catch ex As Exception
            ' Any failure shows a message box and returns "", which cannot be told apart from the
            ' disabled case above.
            MessageBox.Show("自动生成商品编码失败!" & vbCrLf & ex.Message)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' 查询商品的仓库分布情况
    ''' </summary>
    Function Get_sp_ckname_and_sl_to_arr(ByVal bkid As Int64, ByRef CKname() As String, ByRef SL() As Decimal) As Boolean
        ' Starting at -1 lets the first row ReDim both arrays to index 0.
        Dim num As Integer = -1
        ' Both outputs are reset first. When no rows match, they stay Nothing while the function
        ' still returns True, so callers must check for Nothing before indexing.
        CKname = Nothing
        SL = Nothing
        Dim rs As OleDbDataReader = Nothing
        Dim sql As String
        Try
            sql = "select bkid,仓库,数量 from book仓库 where  bkid=" & bkid
            CNmain.RunSql(sql, rs)
            While rs.Read
                num = num + 1
                ' Both arrays grow by one per row and stay parallel: CKname(i) is the warehouse
                ' for quantity SL(i).
                ReDim Preserve CKname(num)
                CKname(num) = CStr(rs.Item("仓库"))
                ReDim Preserve SL(num)
                SL(num) = OC_DbFiledVal_Ret_DecimalVal(rs.Item("数量"))
            End While
            Return True
        Catch ex As Exception
            MessageBox.Show("读取商品仓库数量失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            ' The reader is closed in Finally on both success and error paths.
            If Not IsNothing(rs) Then rs.Close()
        End Try
    End Function
    ''' <summary>
    ''' 检查是否存在冲销采购单生成的万民商品
    ''' </summary>
    Function check_sp_is_wmsp(ByVal bkid As Int64) As Boolean
        ' Returns True only when bkid equals the single id held in LOA_lon_wmsp.
        If LOA_lon_wmsp = bkid Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Structures are value types, so assigning a _CJ copies its scalar fields, but the copy shares
    ''' the same pdbkid and pdsl arrays as the original.
    ''' </summary>
    Public Structure _CJ
        Public bkid As Long
        Public Ret_cmp_pds As Long
        Public pdbkid() As Long
        Public pdsl() As Decimal
    End Structure

    Public Structure _Ckjg
        Public Bkid As Long
        Public StoreName As String
        Public Lszk As Decimal
        Public Hyzk As Decimal
        Public UseFlag_YesNo As Boolean
    End Structure

    Public Structure _CopyDj
        Public Bkid As Long
        Public SL As Decimal
        Public Dj As Decimal
        Public Zk As Decimal
        Public Bz As String
    End Structure

    Public Structure _Hyzk
        Public Bkid As Long
        Public Hylb As String
        Public Zk As Decimal
    End Structure

    Public Structure _Jhdj
        Public Bkid As Long
        Public Gysbh As String
        Public Zk As Decimal
        Public Sl As Decimal
        Public Rq_Str As String
    End Structure

    Public Structure _KcTable
        Public Bkid As Long
        Public Ckname As String
        Public Sl As Decimal
    End Structure

    Public Structure _Kcdtb
        Public djbh As String
        Public dwbh As String
        Public dwmc As String
        Public rq As DateTime
        Public ywlx As String
        Public ck As String
        Public Bkid As Long
        Public sl As Decimal
        Public Dj As Decimal
        Public Zk As Decimal
        Public Zhdj As Decimal
        Public je As Decimal
        Public cbdj As Decimal
        Public cbje As Decimal
        Public gh As String
        Public StoreName As String
        Public Jqbh As String
        Public Ywy As String
        Public Tcje As Decimal
    End Structure

    Public Structure _Pfdj
        Public Bkid As Long
        Public Khbh As String
        Public Zk As Decimal
        Public Sl As Decimal
        Public Rq_Str As String
    End Structure

    ''' <summary>
    ''' Because _SP is a structure, passing it ByVal or assigning it copies every field, and changes
    ''' to the copy do not reach the caller's record.
    ''' </summary>
    Public Structure _SP
        Public Bkid As Long
        Public Txm As String
        Public Spmc As String
        Public Spmc_Py As String
        Public Lb As String
        Public Dw As String
        Public Dj As Decimal
        Public Jhzk As Decimal
        Public Pfzk1 As Decimal
        Public Pfzk2 As Decimal
        Public Pfzk3 As Decimal
        Public Pfzk4 As Decimal
        Public Lszk As Decimal
        Public ZdLszk As Decimal
        Public ZdPfzk As Decimal
        Public Hyzk As Decimal
        Public Tcds As Decimal
        Public Sh As String
        Public Cbs As String
        Public Bc As String
        Public ZZ As String
        Public Yz As String
        Public Kb As String
        Public Zd As String
        Public Dz As String
        Public Ys As String
        Public Qtsx1 As String
        Public Qtsx2 As String
        Public KcXx As Decimal
        Public KcSx As Decimal
        Public Spjj As String
        Public Pic_Path_Filename As String
        Public Zhjhj As Decimal
        Public Cbj As Decimal
        Public Kcsl As Decimal
        Public TZS_Flag As Boolean
        Public QK_Flag As Boolean
        Public online_Flag As Boolean
        Public online_no As Integer
        Public Kctx_Flag As Boolean
        Public Jfsp_Flag As Boolean
        Public Stop_Flag As Boolean
        Public Del_Flag As Boolean
        Public Use_Flag As Boolean
        Public Xgsp_Flag As Boolean
        Public Xgsl As Decimal
        Public Kczx_sl As Decimal
        Public Kczx_bkid As Long
        Public Creatsj As String
        Public Zhchgsj As String
        Public Zhjhsj As String
        Public Zhsalesj As String
        Public TotalJhSL As Decimal
        Public TotalSaleSL As Decimal
        Public Thrq As String
    End Structure

    Public Structure _SpKwxx
        Public Bkid As Long
        Public kwmc As String
        Public chgdatetime As DateTime
    End Structure

    ''' <summary>
    ''' Unlike the other structures here, _Splib_xx carries no Bkid, only string and decimal product
    ''' attributes.
    ''' </summary>
    Public Structure _Splib_xx
        Public Txm As String
        Public Spmc As String
        Public Dw As String
        Public Dj As Decimal
        Public Cbs As String
        Public Bc As String
        Public Zz As String
        Public Yz As String
        Public Kb As String
        Public Zd As String
        Public Dz As String
        Public Ys As String
        Public Lb As String
        Public spjj As String
        Public picurl As String
    End Structure
End Class
