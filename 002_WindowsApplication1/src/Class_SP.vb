' Reads and writes product records kept in the [bookinfo] table and product pictures kept as bytes
' in [book图片]. SP_Read first resets the shared Spxx structure through SP_Init and then fills it
' from one row. Single-column lookups go through SP_Read_Val, which Sp_Read_spmc, Sp_Read_Txm and
' SP_Read_Stop_state build on. SP_Read_DjAndLszk returns the price and discounts, preferring a
' branch row when branch pricing is on. Option Compare Text makes string comparisons ignore case,
' so Select Case on LOC_Str_DbType matches "Access" as well as "access".
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports WindowsApplication1.Class_SP
Imports WindowsApplication1.MyProg


Partial Public Class Class_SP
    ''' <summary>
    ''' Shared SQL text buffer: SP_Read_DjAndLszk and SP_Read_Val both overwrite it on every call,
    ''' so its content only reflects the latest query.
    ''' </summary>
    Dim SqlStr As String = ""
    Dim Dt As New DataTable
    Dim N As Integer
    Public SpDefault As _SP
    ''' <summary>
    ''' Holds the record loaded by SP_Read; every SP_Read call resets it first, so after a False
    ''' return it holds defaults or a partly filled record.
    ''' </summary>
    Public Spxx As _SP
    Private Spxx_From_In_Struct() As _SP
    Public Dj_Copyinfo() As _CopyDj
    Public Pfdj() As _Pfdj
    Public Jhdj() As _Jhdj
    Public KcTable() As _KcTable
    Public Storenamejg() As _Ckjg
    Public Hyzk() As _Hyzk



    Public Kcdtb As _Kcdtb
    Public Kcdtb_Arr() As _Kcdtb

    Public Kw_Arr() As _SpKwxx

    ''' <summary>
    ''' Puts a product structure into its default state, passed ByRef so the caller's own variable
    ''' is reset: discount fields start at 1, the minimum discounts at 0, the unit at "本", and
    ''' Kctx_Flag and Jfsp_Flag start True while the other flags start False.
    ''' </summary>
    Public Sub SP_Init(ByRef spxx As _SP)
        spxx.Bkid = 0
        spxx.Txm = ""
        spxx.Spmc = ""
        spxx.Spmc_Py = ""
        spxx.Lb = ""
        spxx.Dw = "本"
        spxx.Dj = 0
        spxx.Jhzk = 1
        spxx.Pfzk1 = 1
        spxx.Pfzk2 = 1
        spxx.Pfzk3 = 1
        spxx.Pfzk4 = 1
        spxx.Lszk = 1
        spxx.ZdLszk = 0
        spxx.ZdPfzk = 0
        spxx.Hyzk = 1
        spxx.Tcds = 0
        spxx.Sh = ""
        spxx.Cbs = ""
        spxx.Bc = ""
        spxx.ZZ = ""
        spxx.Yz = ""
        spxx.Kb = ""
        spxx.Zd = ""
        spxx.Dz = ""
        spxx.Ys = ""
        spxx.Qtsx1 = ""
        spxx.Qtsx2 = ""
        spxx.KcXx = 0
        spxx.KcSx = 0
        spxx.Spjj = ""
        spxx.Pic_Path_Filename = ""
        spxx.Zhjhj = 0
        spxx.Cbj = 0
        spxx.Kcsl = 0
        spxx.Xgsp_Flag = False
        spxx.Xgsl = 0
        spxx.Kczx_bkid = 0
        spxx.Kczx_sl = 1
        spxx.TZS_Flag = False
        spxx.QK_Flag = False
        spxx.online_Flag = False
        spxx.online_no = 0
        spxx.Kctx_Flag = True
        spxx.Jfsp_Flag = True
        spxx.Stop_Flag = False
        spxx.Del_Flag = False
        spxx.Use_Flag = False
        spxx.TotalJhSL = 0
        spxx.TotalSaleSL = 0
        spxx.Zhjhsj = ""
        spxx.Zhsalesj = ""
        spxx.Zhchgsj = ""
        spxx.Creatsj = ""
        spxx.Thrq = ""

    End Sub

    ''' <summary>
    ''' 读商品图片
    ''' </summary>
    ''' <param name="bkid"></param>
    ''' <param name="Pic">图片</param>
    ''' <returns> 
    ''' </returns>
    Public Function SP_Read_Pic(ByVal bkid As Long, ByRef Pic As PictureBox) As Boolean
        ' The picture box is cleared before any check, so every failed or skipped read leaves it
        ' empty rather than showing the previous product.
        Pic.Image = Nothing
        If bkid = 0 Then
            Return False
        End If
        '======================================================

        Dim dr As OleDbDataReader = Nothing
        Dim M_Img() As Byte
        Try
            ' RunSql fills dr through its ByRef argument; bkid is a Long, so it can be
            ' concatenated into the SQL as a plain number.
            CNmain.RunSql("select * from [book图片] where [bkid]=" & bkid, dr)
            If Not dr.HasRows Then
                Return False
            End If
            dr.Read()
            ''G 读显示文件
            M_Img = DirectCast(dr("图片"), Byte())
            Dim GC As New System.IO.MemoryStream(M_Img)
            Pic.Image = New System.Drawing.Bitmap(GC)
            GC.Dispose()
            Return True
        Catch ex As Exception
            MessageBox.Show("读取商品图片失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' Runs on every path, including the early Return on no rows, so the reader is always
            ' closed.
            If Not IsNothing(dr) Then
                dr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' 写商品图片
    ''' </summary>
    ''' <param name="bkid"></param>
    ''' <param name="Pic_Path_FileName">图片文件全路径</param>
    ''' <returns></returns>
    Public Function SP_Write_Pic(ByVal bkid As Long, ByVal Pic_Path_FileName As String) As Boolean
        ' bkid 0 is rejected before any file or database work.
        If bkid = 0 Then
            Return False
        End If
        '======================================================
        Dim Fs As System.IO.FileStream = Nothing
        Dim Ss As System.IO.StreamReader = Nothing
        Dim MyCommand As New OleDbCommand
        Dim MyConnection As New OleDbConnection(CNmain.ConnString)
        Dim drd As OleDbDataReader = Nothing
        Dim M_Img() As Byte
        Try
            ''========================================
            If Pic_Path_FileName = "" Then
                Return False

            End If
            If Not IO.File.Exists(Pic_Path_FileName) Then
                Return False

            End If

            Fs = New System.IO.FileStream(Pic_Path_FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            Ss = New IO.StreamReader(Fs)

            ' ReDim takes the upper bound, so Length - 1 gives exactly Length elements, e.g. a
            ' 1024-byte file gives indices 0 to 1023; CInt throws for files of 2 GB or more, which
            ' the Catch reports.
            ReDim M_Img(CInt(Fs.Length - 1))
            Fs.Read(M_Img, 0, CInt(Fs.Length))
            MyConnection.Open()
            MyCommand = New OleDbCommand

            MyCommand.Connection = MyConnection
            MyCommand.CommandType = CommandType.Text
            ' Deleting the old row before inserting keeps at most one picture per bkid from this
            ' method; Access needs "delete * from" while other databases take "delete from", and
            ' both sides are uppercased before comparing.
            MyCommand.CommandText = "delete  " & IIf(LOC_Str_DbType.ToUpper = "access".ToUpper, "*", "") & " from [book图片] where bkid=" & bkid
            MyCommand.ExecuteNonQuery()
            MyCommand = Nothing
            MyCommand = New OleDbCommand
            MyCommand.Connection = MyConnection
            MyCommand.CommandType = CommandType.Text
            ' OleDb binds parameters by position, so both branches add bkid then the image in the
            ' same order as the column list; only the placeholder text differs.
            Select Case LOC_Str_DbType
                Case "access"
                    ''参数形式
                    MyCommand.CommandText = "INSERT INTO book图片 (bkid,图片) VALUES (@bkid,@img)"
                    MyCommand.Parameters.Add("@bkid", OleDbType.BigInt).Value = bkid

                    MyCommand.Parameters.Add("@img", OleDbType.Binary).Value = M_Img
                Case Else
                    MyCommand.CommandText = "INSERT INTO book图片 (bkid,图片) VALUES (?,?)"
                    MyCommand.Parameters.Add("?", OleDbType.BigInt).Value = bkid

                    MyCommand.Parameters.Add("?", OleDbType.Binary).Value = M_Img

            End Select

            MyCommand.ExecuteNonQuery()
            MyCommand = Nothing
            Return True
        Catch ex As Exception
            MessageBox.Show("保存图片失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(drd) Then
                drd.Close()
            End If
            If MyConnection.State = ConnectionState.Open Then
                MyConnection.Close()
            End If
            MyConnection.Close()
            If Not IsNothing(Ss) Then
                Ss.Close()
                Ss = Nothing
            End If
            If Not IsNothing(Fs) Then
                Fs.Close()
                Fs = Nothing
            End If


        End Try
    End Function
    ''' <summary>
    ''' 读商品信息
    ''' </summary>
    ''' <param name="bkid">商品唯一标识</param>
    ''' <returns></returns>
    Public Function SP_Read(ByVal bkid As Long) As Boolean

        ' Spxx is reset before the bkid check, so even rejected ids leave it in its default state.
        SP_Init(Spxx)

        ' Both 0 and -1 count as no product and return False without querying.
        If bkid = 0 Or bkid = -1 Then
            Return False

        End If


        '======================================================
        Dim dr As OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select * from [bookinfo] where bkid=" & bkid, dr)
            If Not dr.HasRows Then
                Return False
            End If
            dr.Read()
            ' Each column below goes through an OC_DbFiledVal_Ret_* helper matched to the type of
            ' the Spxx field it fills.
            Spxx.Bkid = dr("bkid")
            Spxx.Txm = OC_DbFiledVal_Ret_StrVal(dr("条形码"))
            ''=====================================================
            Spxx.Spmc = OC_DbFiledVal_Ret_StrVal(dr("品名"))
            ''-------------------
            Spxx.Spmc_py = OC_DbFiledVal_Ret_StrVal(dr("拼音编号"))
            ''--------------------
            Spxx.Lb = OC_DbFiledVal_Ret_StrVal(dr("类别"))
            Spxx.Dw = OC_DbFiledVal_Ret_StrVal(dr("单位"))
            Spxx.Dj = OC_DbFiledVal_Ret_DecimalVal(dr("单价"))
            Spxx.Jhzk = OC_DbFiledVal_Ret_DecimalVal(dr("进货折扣"))
            Spxx.Pfzk1 = OC_DbFiledVal_Ret_DecimalVal(dr("批发折扣1"))
            Spxx.Pfzk2 = OC_DbFiledVal_Ret_DecimalVal(dr("批发折扣2"))
            Spxx.Pfzk3 = OC_DbFiledVal_Ret_DecimalVal(dr("批发折扣3"))
            Spxx.Pfzk4 = OC_DbFiledVal_Ret_DecimalVal(dr("批发折扣4"))
            Spxx.Lszk = OC_DbFiledVal_Ret_DecimalVal(dr("零售折扣"))
            Spxx.ZdLszk = OC_DbFiledVal_Ret_DecimalVal(dr("最低零售折扣"))
            Spxx.ZdPfzk = OC_DbFiledVal_Ret_DecimalVal(dr("最低批发折扣"))

            Spxx.Hyzk = OC_DbFiledVal_Ret_DecimalVal(dr("会员折扣"))
            Spxx.Tcds = OC_DbFiledVal_Ret_DecimalVal(dr("提成点数"))
            ''''=====================================================================================================
            Spxx.Sh = OC_DbFiledVal_Ret_StrVal(dr("书号"))
            Spxx.Cbs = OC_DbFiledVal_Ret_StrVal(dr("出版社"))
            Spxx.Bc = OC_DbFiledVal_Ret_StrVal(dr("版次"))

            Spxx.ZZ = OC_DbFiledVal_Ret_StrVal(dr("著作"))
            Spxx.Yz = OC_DbFiledVal_Ret_StrVal(dr("译者"))
            Spxx.Kb = OC_DbFiledVal_Ret_StrVal(dr("开本"))
            Spxx.Zd = OC_DbFiledVal_Ret_StrVal(dr("装帧"))
            Spxx.Dz = OC_DbFiledVal_Ret_StrVal(dr("读者对象"))
            Spxx.Ys = OC_DbFiledVal_Ret_StrVal(dr("页数"))
            Spxx.Qtsx1 = OC_DbFiledVal_Ret_StrVal(dr("其它属性1"))
            Spxx.Qtsx2 = OC_DbFiledVal_Ret_StrVal(dr("其它属性2"))
            ''''=====================================================================================================
            Spxx.KcXx = OC_DbFiledVal_Ret_DecimalVal(dr("库存下限"))
            Spxx.KcSx = OC_DbFiledVal_Ret_DecimalVal(dr("库存上限"))
            ' Flags are stored as integers and any nonzero value counts as set, so both 1 and -1
            ' give True.
            Spxx.TZS_Flag = (OC_DbFiledVal_Ret_IntegetVal(dr("套装书")) <> 0)
            Spxx.QK_Flag = (OC_DbFiledVal_Ret_IntegetVal(dr("期刊")) <> 0)
            Spxx.online_Flag = (OC_DbFiledVal_Ret_IntegetVal(dr("线上商品")) <> 0)
            Spxx.online_no = OC_DbFiledVal_Ret_IntegetVal(dr("线上顺序"))
            Spxx.Kctx_Flag = (OC_DbFiledVal_Ret_IntegetVal(dr("库存提醒")) <> 0)
            Spxx.Jfsp_Flag = (OC_DbFiledVal_Ret_IntegetVal(dr("积分商品")) <> 0)
            Spxx.Stop_Flag = (OC_DbFiledVal_Ret_IntegetVal(dr("停用")) <> 0)
            Spxx.Del_Flag = (OC_DbFiledVal_Ret_IntegetVal(dr("删除")) <> 0)
            Spxx.Use_Flag = (OC_DbFiledVal_Ret_IntegetVal(dr("使用")) <> 0)
            Spxx.Spjj = OC_DbFiledVal_Ret_StrVal(dr("商品简介"))
            Spxx.Spjj = OC_Str_Rules_BZ_to_char(Spxx.Spjj)
            Spxx.Pic_Path_Filename = OC_DbFiledVal_Ret_StrVal(dr("图片路径"))

            Spxx.Zhjhj = OC_DbFiledVal_Ret_DecimalVal(dr("最后进货价"))
            Spxx.Cbj = OC_DbFiledVal_Ret_DecimalVal(dr("成本单价"))
            Spxx.Kcsl = OC_DbFiledVal_Ret_DecimalVal(dr("数量"))
            Spxx.Xgsp_Flag = (OC_DbFiledVal_Ret_IntegetVal(dr("限购商品")) <> 0)
            Spxx.Xgsl = OC_DbFiledVal_Ret_DecimalVal(dr("限购数量"))
            Spxx.Kczx_sl = OC_DbFiledVal_Ret_DecimalVal(dr("商品箱装数量"))
            Spxx.Kczx_bkid = OC_DbFiledVal_Ret_LongVal(dr("库存指向bkid"))
            Spxx.TotalSaleSL = OC_DbFiledVal_Ret_DecimalVal(dr("总销售数量"))
            Spxx.TotalJhSL = OC_DbFiledVal_Ret_DecimalVal(dr("总进货数量"))
            Spxx.Zhjhsj = OC_DbFiledVal_Ret_StrVal(dr("最后进货时间"))
            Spxx.Zhsalesj = OC_DbFiledVal_Ret_StrVal(dr("最后销售时间"))
            Spxx.Zhchgsj = OC_DbFiledVal_Ret_StrVal(dr("最后变更时间"))
            Spxx.Creatsj = OC_DbFiledVal_Ret_StrVal(dr("建档时间"))
            Spxx.Thrq = OC_DbFiledVal_Ret_StrVal(dr("退货日期"))

            Return True
        Catch ex As Exception
            ' Fields assigned before the failing column keep their new values; the rest stay at
            ' SP_Init defaults.
            MsgBox("读取书籍信息出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            Return False
        Finally
            If Not IsNothing(dr) Then
                dr.Close()
            End If
        End Try
    End Function


    Public Function SP_Read_DjAndLszk(ByVal Bkid As Long, ByVal StoreName As String, ByRef Ret_Dj As Decimal, ByRef Ret_LSZK As Decimal, ByRef Ret_Hyzk As Decimal) As Boolean
        Dim dr As OleDbDataReader = Nothing
        Try
            ' Branch pricing applies only when LOA_Int_FDJG_Use is 1 and a store name is given;
            ' doubling single quotes keeps the string literal intact, e.g. O'Neil becomes O''Neil.
            If LOA_Int_FDJG_Use = 1 And StoreName <> "" Then
                SqlStr = "select  零售折扣, 会员折扣 from [分店价格表] where bkid=" & Bkid & " and 门店名称='" & StoreName.Replace("'", "''") & "' and 有效=true"
                If Not IsNothing(dr) Then
                    dr.Close()

                End If
                CNmain.RunSql(SqlStr.ToString, dr)
                ' With no active branch row, control falls through to the [bookinfo] query below.
                If dr.HasRows Then
                    dr.Read()
                    ' The branch row supplies only the two discounts; the price itself still comes
                    ' from Get_Sp_Dj.
                    Ret_Dj = Get_Sp_Dj(Bkid)
                    Ret_LSZK = OC_DbFiledVal_Ret_DecimalVal(dr("零售折扣"))
                    Ret_Hyzk = OC_DbFiledVal_Ret_DecimalVal(dr("会员折扣"))
                    Return True
                End If

            End If

            SqlStr = "select 单价,零售折扣, 会员折扣 from [bookinfo] where bkid=" & Bkid
            ' Closes any reader left open by the branch query before the variable is reused.
            If Not IsNothing(dr) Then
                dr.Close()

            End If
            CNmain.RunSql(SqlStr.ToString, dr)
            ' When the product is missing, the ByRef outputs are left unchanged and False is
            ' returned.
            If Not dr.HasRows Then
                Return False
            End If
            dr.Read()
            Ret_Dj = OC_DbFiledVal_Ret_DecimalVal(dr("单价"))
            Ret_LSZK = OC_DbFiledVal_Ret_DecimalVal(dr("零售折扣"))
            Ret_Hyzk = OC_DbFiledVal_Ret_DecimalVal(dr("会员折扣"))

            Return True
        Catch ex As Exception
            MsgBox("读取商品单价,零售折扣、会员折扣 出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            Return False

        Finally
            If Not IsNothing(dr) Then dr.Close()

        End Try
    End Function
    ''' <summary>
    ''' The function name serves as the local variable; Nothing, which covers a missing row, DBNull
    ''' and a read error, becomes an empty string.
    ''' </summary>
    Public Function Sp_Read_spmc(ByVal Bkid As Long) As String
        Sp_Read_spmc = SP_Read_Val(Bkid, "品名")
        If IsNothing(Sp_Read_spmc) Then Return ""
        Return Sp_Read_spmc.ToString
    End Function
    ''' <summary>
    ''' Same pattern as Sp_Read_spmc, for the barcode column.
    ''' </summary>
    Public Function Sp_Read_Txm(ByVal Bkid As Long) As String
        Sp_Read_Txm = SP_Read_Val(Bkid, "条形码")
        If IsNothing(Sp_Read_Txm) Then Return ""
        Return Sp_Read_Txm.ToString
    End Function
    ''' <summary>
    ''' 读取书籍信息中的   单个字段[Field_Name]的值
    ''' </summary>
    ''' <param name="Bkid">bkid</param>
    ''' <param name="Field_Name">字段名</param>
    ''' <returns></returns>
    Public Function SP_Read_Val(ByVal Bkid As Long, ByVal Field_Name As String) As Object
        Dim dr As OleDbDataReader = Nothing
        Try

            SqlStr = "select [" & Field_Name & "] from [bookinfo] where bkid=" & Bkid

            CNmain.RunSql(SqlStr.ToString, dr)
            If Not dr.HasRows Then
                SP_Read_Val = Nothing
                Exit Function
            End If
            dr.Read()
            ' The value is read back by the same column name used in the select list.
            If IsDBNull(dr.Item(Field_Name)) Then
                SP_Read_Val = Nothing
                Exit Function
            End If
            SP_Read_Val = dr.Item(Field_Name)
        Catch ex As Exception
            MsgBox("读取商品信息出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            Return Nothing
        Finally
            If Not IsNothing(dr) Then dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' 商品停用状态，true 停用
    ''' </summary>
    ''' <param name="Bkid"></param>
    ''' <param name="Prompt_Flag"></param>
    ''' <returns></returns>
    Public Function SP_Read_Stop_state(ByVal Bkid As Long, ByVal Prompt_Flag As Boolean) As Boolean
        Dim data As Object

        Try
            data = SP_Read_Val(Bkid, "停用")
            If data Is Nothing Then
                Return True
            End If
            ' The message appears only when the product is stopped and the caller asked for a
            ' prompt; the return value is the same either way.
            If CBool(data) And Prompt_Flag Then
                MessageBox.Show("商品已经被停用！")

            End If

            ' The raw column value is converted to Boolean on return, e.g. 0 gives False and -1 or
            ' 1 gives True.
            Return data

        Catch ex As Exception
            Return True
        End Try


    End Function

End Class
