' Looks up per-product trading data in an OleDb database and records transfer quantities for the
' same products. It covers remembered customer and supplier discounts and quantities, supplier
' summary strings, product master fields and a product's top-level category. Every method builds
' its SQL in the shared SqlStr and runs it through CNmain.RunSql, and any reader opened is closed
' in Finally. Failures show a message box and return a neutral value (0, "" or False) instead of
' throwing. Option Compare Text makes string comparisons here case-insensitive, including the
' empty-string checks and the category match.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg

Partial Public Class Class_SP

#Region "扩展可记忆许多单据【商品调价】检索辅助函数"

    ''' <summary>
    ''' Upserts one customer's transfer quantity for a product. It first adds SL to the existing 数量
    ''' and inserts a new row only when no row was updated. For example, an existing 5 with SL=3
    ''' becomes 8, and a missing row is inserted as 3.
    ''' </summary>
    Private Function SpDbs_Chg(ByVal Bkid As Long, ByVal Khbh As String, ByVal SL As Decimal) As Boolean
        Try
            ' A zero id, blank customer code or zero quantity leaves nothing to record and still
            ' counts as success; a negative SL is applied as a subtraction.
            If Bkid = 0 Or Khbh = "" Or SL = 0 Then Return True
            SqlStr = "update [商品调拨数] set 数量=数量 + " & SL & " where bkid=" & Bkid & " and [客户编号]='" & Replace(Khbh, "'", "''") & "'"
            Dim RvAffectedLines As Integer
            CNmain.RunSql(SqlStr.ToString(), RvAffectedLines)
            ' Relies on the affected-row count RunSql reports in RvAffectedLines; fewer than one
            ' means the bkid/customer pair has no row yet.
            If RvAffectedLines < 1 Then
                SqlStr = "insert into [商品调拨数] (bkid,客户编号,数量)  values (" & Bkid & ",'" & Replace(Khbh, "'", "''") & "'," & SL & ")"
                CNmain.RunSql(SqlStr.ToString())
            End If
            Return True
        Catch excp As Exception
            MsgBox("更新商品调拨数失败！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resolves a customer's discount in three steps. A positive value from
    ''' Class_Kh.Get_kh_zk_from_storename wins first, then the book批发折扣 row for this customer. With
    ''' no row, the result is 1 when If0ThenGetThisDjType is empty, otherwise Get_Sp_zk for that
    ''' bill type. A return of 0 means a zero Bkid or an error, which is distinct from 1 for no
    ''' discount.
    ''' </summary>
    Public Function Get_kh_zk(ByVal Bkid As Long, ByVal Khbh As String, ByVal If0ThenGetThisDjType As String) As Decimal
        If Bkid = 0 Then Return 0
        Dim CLS_Kh As Class_Kh = New Class_Kh
        Dim Got_oc_Set_SP_zk As Decimal = CLS_Kh.Get_kh_zk_from_storename(Khbh, Bkid, "")
        ' Only a positive value short-circuits; zero or negative falls through to the remembered
        ' table.
        If Got_oc_Set_SP_zk > 0 Then
            Return Got_oc_Set_SP_zk
        End If

        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select [折扣]  from [book批发折扣] where bkid=" & Bkid & " and [客户编号]='" & Replace(Khbh, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            If Not MyDr.HasRows Then
                '没有该客户的折扣，则试图看是否有全局的，
                If If0ThenGetThisDjType = "" Then Return 1 '检索全局的？就直接返回1
                Return Get_Sp_zk(Bkid, If0ThenGetThisDjType) '否则就继续检索全局的，注意全局折扣至少有1
            End If
            ' If several rows match the pair, only the first one read is used.
            MyDr.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(MyDr("折扣"))
        Catch excp As Exception
            MsgBox("读取客户记忆折扣时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Reads the remembered quantity from the same customer discount table. A missing row, a zero
    ''' Bkid and an error all return 0, so callers cannot tell them apart.
    ''' </summary>
    Public Function Get_kh_ThSl(ByVal Bkid As Long, ByVal Khbh As String) As Decimal
        If Bkid = 0 Then Return 0
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select  [数量]  from [book批发折扣] where bkid=" & Bkid & " and [客户编号]='" & Replace(Khbh, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            If Not MyDr.HasRows Then
                Return 0
            End If

            MyDr.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(MyDr("数量"))
        Catch excp As Exception
            MsgBox("读取客户记忆单价时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same fallback rules as Get_kh_zk but against book进货折扣 and without the store-name lookup
    ''' step.
    ''' </summary>
    Public Function Get_Gys_zk(ByVal Bkid As Long, ByVal Gysbh As String, ByVal If0ThenGetThisDjType As String) As Decimal
        If Bkid = 0 Then Return 0
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select [折扣]   from [book进货折扣] where bkid=" & Bkid & " and [供应商编号]='" & Replace(Gysbh, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            If Not MyDr.HasRows Then
                '没有该供应商的折扣，则试图看是否有全局的，
                If If0ThenGetThisDjType = "" Then Return 1 '检索全局的？就直接返回1
                Return Get_Sp_zk(Bkid, If0ThenGetThisDjType) '否则就继续检索全局的，注意全局折扣至少有1
            End If

            MyDr.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(MyDr("折扣"))
        Catch excp As Exception
            MsgBox("读取供应商记忆折扣时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the name of the supplier whose remembered purchase row has the latest 日期. Ret is
    ''' unused here; the value is returned directly.
    ''' </summary>
    Public Function Get_SpJh_LastGys_Mc_Text(ByVal Bkid As Long) As String
        If Bkid = 0 Then Return ""
        Dim Ret As String = ""
        Dim MyDr As OleDbDataReader = Nothing
        Try
            ' The left join keeps discount rows whose supplier code has no 供应商信息 entry.
            SqlStr = "select top 1 gys.供应商  from book进货折扣 as jhj left join 供应商信息 as gys on jhj.供应商编号=gys.供应商编号  where jhj.bkid=" & Bkid
            SqlStr &= " order by jhj.日期 desc "
            CNmain.RunSql(SqlStr.ToString(), MyDr)

            If MyDr.HasRows Then
                MyDr.Read()
                Return OC_DbFiledVal_Ret_StrVal(MyDr("供应商"))
            End If
            Return ""
        Catch excp As Exception
            MsgBox("读取商品的最新进货一个供应商名称时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Joins every supplier name for the product with commas. Trim(",") removes commas at both
    ''' ends, so "A,B," becomes "A,B" and a leading empty name's comma is dropped too.
    ''' </summary>
    Public Function Get_SpJh_ALLGys_Mc_Text(ByVal Bkid As Long) As String
        If Bkid = 0 Then Return ""
        Dim Ret As String = ""
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select gys.供应商   from book进货折扣 as jhj left join 供应商信息 as gys on jhj.供应商编号=gys.供应商编号  where jhj.bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            While MyDr.Read()
                Ret &= OC_DbFiledVal_Ret_StrVal(MyDr("供应商")) & ","
            End While
            Return Ret.Trim(",")
        Catch excp As Exception
            MsgBox("读取商品的供应商名称时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds one line per supplier as "name , discount , quantity". The discount is formatted with
    ''' OC_format_ZK_Xsd_Per and the quantity with OC_format_Num.
    ''' </summary>
    Public Function Get_SpJh_ALLGys_Mc_Jhj_SL_Text(ByVal Bkid As Long) As String
        If Bkid = 0 Then Return ""
        Dim Ret As String = ""
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select gys.供应商,jhj.折扣,数量   from book进货折扣 as jhj left join 供应商信息 as gys on jhj.供应商编号=gys.供应商编号  where jhj.bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            While MyDr.Read()
                Ret &= OC_DbFiledVal_Ret_StrVal(MyDr("供应商")) & " , " & OC_DbFiledVal_Ret_DecimalVal(MyDr("折扣")).ToString(OC_format_ZK_Xsd_Per) & " , " & OC_DbFiledVal_Ret_DecimalVal(MyDr("数量")).ToString(OC_format_Num) & vbNewLine
            End While
            ' Trimming the newline characters removes the trailing line break left after the last
            ' row.
            Return Ret.Trim(vbNewLine.ToCharArray())
        Catch excp As Exception
            MsgBox("读取商品的供应商名称时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Like Get_SpJh_LastGys_Mc_Text but also appends the latest discount, without a quantity; no
    ''' row gives "".
    ''' </summary>
    Public Function Get_SpJh_LastOnetimes_Gys_Mc_Jhj_SL_Text(ByVal Bkid As Long) As String
        If Bkid = 0 Then Return ""
        Dim Ret As String = ""
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select top 1 gys.供应商,jhj.折扣   from book进货折扣 as jhj left join 供应商信息 as gys on jhj.供应商编号=gys.供应商编号  where jhj.bkid=" & Bkid & " order by jhj.日期 desc "
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            If Not MyDr.HasRows Then
                Return ""
            End If
            MyDr.Read()
            Ret &= OC_DbFiledVal_Ret_StrVal(MyDr("供应商")) & " , " & OC_DbFiledVal_Ret_DecimalVal(MyDr("折扣")).ToString(OC_format_ZK_Xsd_Per)
            Return Ret
        Catch excp As Exception
            MsgBox("读取商品的供应商与折扣 失败！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Produces "name(discount),name(discount)" using OC_format_ZK_Xsd, then strips the outer
    ''' commas as in Get_SpJh_ALLGys_Mc_Text.
    ''' </summary>
    Public Function Get_SpJh_ALLGys_Mc_Jhj_Text(ByVal Bkid As Long) As String
        If Bkid = 0 Then Return ""
        Dim Ret As String = ""
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select gys.供应商,jhj.折扣   from book进货折扣 as jhj left join 供应商信息 as gys on jhj.供应商编号=gys.供应商编号  where jhj.bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            While MyDr.Read()
                Ret &= OC_DbFiledVal_Ret_StrVal(MyDr("供应商")) & "(" & OC_DbFiledVal_Ret_DecimalVal(MyDr("折扣")).ToString(OC_format_ZK_Xsd) & "),"
            End While
            Return Ret.Trim(",")
        Catch excp As Exception
            MsgBox("读取商品的供应商名称时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Supplier counterpart of Get_kh_ThSl, reading 数量 from book进货折扣; it returns 0 for a missing
    ''' row, a zero Bkid or an error alike.
    ''' </summary>
    Public Function Get_Gys_ThSL(ByVal Bkid As Long, ByVal Gysbh As String) As Decimal
        If Bkid = 0 Then Return 0
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select  [数量]  from [book进货折扣] where bkid=" & Bkid & " and [供应商编号]='" & Replace(Gysbh, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            If Not MyDr.HasRows Then
                Return 0
            End If

            MyDr.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(MyDr("数量"))
        Catch excp As Exception
            MsgBox("读取供应商记忆单价时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Outputs are reset first so that every False return leaves callers with empty strings and
    ''' zeros. True means a bookinfo row was found and all five fields were copied.
    ''' </summary>
    Public Function Get_Sp_txm_mc_dw_dj(ByVal Bkid As Long, ByRef Ret_Txm As String, ByRef Ret_spmc As String, ByRef Ret_dw As String, ByRef Ret_dj As Decimal, ByRef Ret_jhzk As Decimal) As Boolean
        Ret_Txm = ""
        Ret_spmc = ""
        Ret_dj = 0
        Ret_jhzk = 0
        Ret_dw = ""
        If Bkid = 0 Then Return False
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select  条形码,品名,单价,单位,进货折扣  from [bookinfo] where bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            If Not MyDr.HasRows Then
                Return False
            End If

            MyDr.Read()
            Ret_Txm = OC_DbFiledVal_Ret_StrVal(MyDr("条形码"))
            Ret_spmc = OC_DbFiledVal_Ret_StrVal(MyDr("品名"))
            Ret_dj = OC_DbFiledVal_Ret_DecimalVal(MyDr("单价"))
            Ret_dw = OC_DbFiledVal_Ret_StrVal(MyDr("单位"))
            Ret_jhzk = OC_DbFiledVal_Ret_DecimalVal(MyDr("进货折扣"))
            Return True
        Catch excp As Exception
            MsgBox("读取商品信息时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads all 商品 categories in 顺序 order into parallel name and level arrays. It then walks
    ''' backward from the end and, once the product's own category has been passed, returns the
    ''' first level-1 entry met. For example, with 电子(1), 手机(2), 食品(1), 饮料(2) and a product in 饮料,
    ''' it skips 饮料 (level 2) and returns 食品. A category that is itself level 1 returns immediately.
    ''' </summary>
    Public Function Get_Sp_LB_level_first(ByVal bkid As Long) As String
        Dim bkLb As String = Get_Sp_LB(bkid)
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select  类别,类别层次  from [类别] where 项目='商品' order by 顺序  "
            CNmain.RunSql(SqlStr.ToString(), MyDr)

            Dim IArr As Integer = -1
            Dim LbArr() As String = Nothing
            Dim LCArr() As Integer = Nothing
            Dim IIsEqual As Boolean
            If Not MyDr.HasRows Then Return ""
            While MyDr.Read()
                IArr += 1
                ReDim Preserve LbArr(IArr)
                LbArr(IArr) = OC_DbFiledVal_Ret_StrVal(MyDr("类别"))
                ReDim Preserve LCArr(IArr)
                LCArr(IArr) = OC_DbFiledVal_Ret_IntegetVal(MyDr("类别层次"))
            End While

            IIsEqual = False
            ' The answer is the nearest preceding level-1 entry, so it only matches the real
            ' parent when 顺序 lists each sub-category after its level-1 parent.
            For i As Integer = IArr To 0 Step -1
                If LbArr(i) = bkLb Then
                    '先检查本身是否在进行。可能存在二级大类跨级在这一级，这样的是返回这个名称，如果本身跨级，则向上检查，只要找到当前在大类的层级则返回
                    IIsEqual = True
                End If
                If IIsEqual And LCArr(i) = 1 Then
                    Return LbArr(i)
                End If
            Next
            ' Reached when the product's category is absent or no level-1 entry precedes it.
            Return "" '完全没有在大类下存在的在当前这个单位上级时
        Catch excp As Exception
            MsgBox("读取商品类别所属的一级大类时失败！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Calling ToString on the field turns a DBNull category into "", the same as a missing row.
    ''' </summary>
    Public Function Get_Sp_LB(ByVal Bkid As Long) As String
        If Bkid = 0 Then Return ""
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select  类别  from [bookinfo] where bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            If Not MyDr.HasRows Then
                Return ""
            End If

            MyDr.Read()
            Return MyDr("类别").ToString()
        Catch excp As Exception
            MsgBox("读取商品类别时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as Get_Sp_LB for the product name: a zero Bkid, a missing row or a null name
    ''' all give "".
    ''' </summary>
    Public Function Get_Sp_MC(ByVal Bkid As Long) As String
        If Bkid = 0 Then Return ""
        Dim MyDr As OleDbDataReader = Nothing
        Try
            SqlStr = "select  品名  from [bookinfo] where bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString(), MyDr)
            If Not MyDr.HasRows Then
                Return ""
            End If

            MyDr.Read()
            Return MyDr("品名").ToString()
        Catch excp As Exception
            MsgBox("读取商品品名时出错！" & vbNewLine & vbNewLine & excp.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(MyDr) Then
                MyDr.Close()
            End If
        End Try
    End Function

End Class
