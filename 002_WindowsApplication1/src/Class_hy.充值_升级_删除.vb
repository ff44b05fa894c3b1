' Records member top-ups, changes card passwords, keeps per-sale running totals, reads points
' ratios, moves members between categories, adjusts balance and debt columns, deletes members and
' checks or generates card numbers, all by building SQL text and passing it to CNmain.RunSql.
' Hy_CZ is the one chained path: it obtains a new document number, reads the current balance,
' inserts the 会员充值记录表 row with the balance after the top-up, optionally adds a Crjjr record, and
' only then raises 卡内余额 through Hy_knye_Add. Most methods write their statement into the shared
' SqlStr field, so each call overwrites what an earlier one left there. Errors are shown in a
' message box and turned into False, 0 or an empty string instead of being rethrown. Option
' Compare Text makes the = and <> string comparisons below, such as the category-name matches,
' case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.OffLineSale.Mdl_断网销售
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Partial Public Class Class_hy


    ''' <summary>
    ''' Appends new_insert_bz to the existing 备注 of the rows with that document number; both values
    ''' have their single quotes doubled so they stay inside the SQL literals. The result is True
    ''' whenever RunSql does not throw.
    ''' </summary>
    Function Hy_CZ_rec_update_bz(ByVal hycz_djbh As String, ByVal new_insert_bz As String) As Boolean
        Try
            CNmain.RunSql("update 会员充值记录表 set 备注=备注+'" & Replace(new_insert_bz, "'", "''") & "' where 单据编号='" & Replace(hycz_djbh, "'", "''") & "'")
            Return True
        Catch ex As Exception
            MessageBox.Show("会员充值记录表--备注,插入内容失败!")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the new document number, or "" on any failure. Knye_Chg_Flag = False leaves 卡内余额
    ''' untouched, and Crjjr_Add_Flag = False skips the Crjjr record.
    ''' </summary>
    Function Hy_CZ(ByVal HYCZD As _DJStruct_HYCZD, Optional ByVal Knye_Chg_Flag As Boolean = True, Optional ByVal Crjjr_Add_Flag As Boolean = True) As String

        Dim New_Djbh As String
        Dim Tmp_Knye As Decimal

        Try

            ' An empty number stops the top-up here, before anything is written.
            New_Djbh = Mdl_单据编号.GetORSet_New_Djbh(YwDj_Type.Hycz, True, True)
            If New_Djbh = "" Then
                Return ""
            End If
            HYCZD.djbh = New_Djbh

            ' The balance is read before any update so that 结余 can be stored as the balance after
            ' this top-up. For example, a balance of 50 with Czje 100 and Zsje 20 stores 金额 120
            ' and 结余 170.
            Tmp_Knye = HY_Read_knye(HYCZD.hykh)

            SqlStr = "insert into [会员充值记录表] ("
            SqlStr &= "[单据编号]"
            SqlStr &= ",[会员卡号]"
            SqlStr &= ",[备注]"
            SqlStr &= ",[日期]"
            SqlStr &= ",[金额]"
            SqlStr &= ",[结余]"
            SqlStr &= ",[经手人]"
            SqlStr &= ",[制单人]"
            SqlStr &= ",[门店名称]"
            SqlStr &= ",[机器编号]"
            SqlStr &= ")"
            SqlStr &= " values ("
            SqlStr &= "'" & HYCZD.djbh & "'"
            SqlStr &= ",'" & Replace(HYCZD.hykh, "'", "''") & "'"

            ' The payment method is appended to bz before it is written. Both the record's 备注 and
            ' DR.Bz therefore carry it, and the 租借/归还 test further down also sees it.
            HYCZD.bz &= "【充值方式：" & HYCZD.Jsfs & "】"

            SqlStr &= ",'" & Replace(HYCZD.bz, "'", "''") & "'"
            SqlStr &= ",###" & HYCZD.rq.ToString(OC_format_DateTime) & "###"

            ' 金额 and 结余 include the bonus Zsje as well as Czje.
            SqlStr &= "," & (HYCZD.Czje + HYCZD.Zsje) & ""
            SqlStr &= "," & (HYCZD.Czje + HYCZD.Zsje + Tmp_Knye)
            SqlStr &= ",'" & Replace(HYCZD.jsr, "'", "''") & "'"
            SqlStr &= ",'" & Replace(HYCZD.zdr, "'", "''") & "'"
            SqlStr &= ",'" & Replace(HYCZD.StoreName, "'", "''") & "'"
            SqlStr &= ",'" & Replace(HYCZD.Jqbh, "'", "''") & "'"
            SqlStr &= ")"

            CNmain.RunSql(SqlStr)


            If Crjjr_Add_Flag Then
                Dim DR As _DJStruct_Crjjr
                DR = Nothing


                ' A remark containing 租借 or 归还 files the companion record under the Zj type
                ' instead of Hycz.
                If HYCZD.bz.IndexOf("租借") >= 0 Or HYCZD.bz.IndexOf("归还") >= 0 Then
                    DR.DjType = YwDj_Type.Zj
                Else
                    DR.DjType = YwDj_Type.Hycz
                End If

                DR.DjType_djbh = New_Djbh
                DR.gh = HYCZD.zdr
                DR.Jsr = HYCZD.jsr
                DR.Hykh = HYCZD.hykh
                ' Only Czje goes into the companion record. The stored 金额 and the balance increase
                ' both add Zsje.
                DR.je = HYCZD.Czje
                DR.StoreName = HYCZD.StoreName
                ' An empty payment method is recorded as 现金.
                DR.Jsfs = IIf(HYCZD.Jsfs = "", "现金", HYCZD.Jsfs)
                DR.Rq = HYCZD.rq
                DR.Ywy = ""
                DR.Bz = HYCZD.bz
                DR.Jqbh = HYCZD.Jqbh
                ' A failure here returns "" even though the 会员充值记录表 row has already been inserted.
                If Not Crjjr_Add(DR) Then
                    Return ""
                End If
            End If
            If Knye_Chg_Flag Then
                ' The balance is raised last, so it only changes after the insert and the optional
                ' Crjjr_Add have both succeeded.
                If Not Hy_knye_Add(HYCZD.hykh, (HYCZD.Czje + HYCZD.Zsje)) Then
                    Return ""
                End If
            End If

            Return New_Djbh

        Catch ex As Exception

            MessageBox.Show("会员充值失败！" & vbCrLf & ex.Message)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Overwrites 卡密码 with NewPass as given. The result is True whenever RunSql does not throw,
    ''' whether or not the card matched a row.
    ''' </summary>
    Function Hy_Chg_Pass(ByVal hykh As String, ByVal NewPass As String) As Boolean
        Try

            CNmain.RunSql("update 会员信息 set 卡密码='" & Replace(NewPass, "'", "''") & "' where 会员卡号='" & Replace(hykh, "'", "''") & "'")

            Return True

        Catch ex As Exception
            MessageBox.Show("会员更改密码失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    '累计项目
    '会员的 消费累计金额 消费累计次数, 最新消费日期,最高消费金额 --前台销售一单更新一次  不启用断网销售时用
    Function Hy_Ls_Set_Val(ByVal hykh As String, ByVal rq As Date, ByVal SaleJe As Decimal) As Object
        ' Returns a boxed True or False through the Object return type.
        Dim old_zgsjf_je As Decimal
        Try

            '--更新 最高销费金额 必须在执行更新最新销费之前执行  比较
            old_zgsjf_je = HY_Read_Val(hykh, "最高消费金额")

            '更新消费累计金额
            SqlStr = "update 会员信息 set 消费累计金额=消费累计金额 + " & SaleJe
            '更新消费累计次数
            If SaleJe > 0 Then
                ' The visit count rises only for positive amounts. A zero or negative SaleJe still
                ' changes 消费累计金额 by that amount and still sets 最新消费日期.
                SqlStr &= ", 消费次数 = 消费次数 + " & 1
            End If
            '更新最新消费日期
            SqlStr &= ", 最新消费日期 = '" & rq.ToString(OC_format_DateTime) & "'"
            ' 最高消费金额 only ever rises. With a stored maximum of 300, a sale of 450 sets it to 450,
            ' while a sale of 200 leaves the column out of the statement.
            If SaleJe > old_zgsjf_je Then
                SqlStr &= ",最高消费金额=" & SaleJe
            End If
            SqlStr &= " where 会员卡号 = '" & Replace(hykh, "'", "''") & "'"
            CNmain.RunSql(SqlStr)

            Return True
        Catch ex As Exception
            MsgBox("会员更新累计项目失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up the product's 类别 through Class_SP, then reads the 类别积分设置表 ratio for that category
    ''' where 项目 is '商品'. It returns 0 when no row exists or on error.
    ''' </summary>
    Function Get_jfbl_spbh(ByVal Bkid As Long) As Decimal
        Dim dbr As OleDbDataReader = Nothing
        Dim SP As New Class_SP
        Try
            SqlStr = "select [积分比率] from 类别积分设置表 where [项目]='商品' and [类别编号]='" & SP.SP_Read_Val(Bkid, "类别") & "'"

            CNmain.RunSql(SqlStr, dbr)

            If Not dbr.HasRows Then
                '没有设置兑换积分的比率  不累计积分
                Return 0
            End If
            ' Only the first matching row is used.
            dbr.Read()

            Return OC_DbFiledVal_Ret_DecimalVal(dbr.Item("积分比率"))
        Catch ex As Exception
            MessageBox.Show("读取商品类别对应的积分换算比率换败!" & vbCrLf & ex.Message)
            Return 0
        Finally
            If Not IsNothing(dbr) Then
                dbr.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Same lookup keyed on the member's 会员类别 with 项目 '会员'. A missing row or an error gives 0.
    ''' </summary>
    Function Get_jfbl_hykh(ByVal hykh As String) As Decimal
        Dim DBR As OleDbDataReader = Nothing
        Try
            SqlStr = "select [积分比率] from 类别积分设置表 where [项目]='会员' and [类别编号]='" & HY_Read_Val(hykh, "会员类别") & "'"

            CNmain.RunSql(SqlStr, DBR)

            If Not DBR.HasRows Then
                '没有设置兑换积分的比率  不累计积分
                Return 0
            End If

            DBR.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(DBR.Item("积分比率"))

        Catch ex As Exception

            MessageBox.Show("读取会员类别对应的积分换算比率换败!" & vbCrLf & ex.Message)
            Return 0

        Finally

            If Not IsNothing(DBR) Then
                DBR.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Moves a member to the first configured category whose thresholds they meet, judged on 消费累计金额
    ''' or 最高消费金额. When the points-based scheme is switched on, the work is handed to Hy_Lb_Up_ljjf.
    ''' </summary>
    Function Hy_Lb_Up(ByVal hykh As String) As Boolean
        Dim i As Integer
        Dim Curr_lb As String, j As Integer
        Dim Curr_ljxf As Decimal, Str_Fit_name As String
        Dim Idx_Up As Integer, Idx_Curr As Integer
        Dim Curr_xfje As Decimal

        Try

            If LOA_Int_hy_Vip_Up_ljjf_use = 1 Then
                '累计金额时不再使用累计消费项目升级
                Return Hy_Lb_Up_ljjf(hykh)
            End If

            ' A setting of 0 turns spending-based promotion off, and True is returned without any
            ' change.
            If LOA_Int_hy_Vip_Up_use = 0 Then
                Return True
            End If

            '断网时销售  不执行累计升级项目
            If Cur_OffLine_State_Flag Then
                ' While the offline-sale state flag is set, nothing is promoted.
                Return True
            End If

            Curr_ljxf = HY_Read_Val(hykh, "消费累计金额")
            Curr_xfje = HY_Read_Val(hykh, "最高消费金额")
            Str_Fit_name = ""
            ' 100 marks "no slot found" for both indexes. A current category that is not among the
            ' six names keeps Idx_Curr at 100, so any fitting slot counts as an upgrade.
            Idx_Up = 100
            Curr_lb = HY_Read_lb(hykh)
            Idx_Curr = 100

            '---查找当前的 会员类别的 下标编号
            For i = 0 To 5
                ' Empty slot names are skipped so that an empty current category does not match an
                ' unused slot.
                If LOA_Str_hy_vip_Up_name(i) <> "" And LOA_Str_hy_vip_Up_name(i) = Curr_lb Then
                    Idx_Curr = i
                    Exit For
                End If
            Next i


            ' Slots are scanned from 0 upward and the first match wins, so slot 0 acts as the top
            ' tier. For example, with thresholds 10000, 5000 and 1000 in slots 0 to 2, a total of
            ' 6000 picks slot 1.
            For j = 0 To 5
                If LOA_Str_hy_vip_Up_name(j) <> "" Then
                    ' Either test is enough: the accumulated total must reach its slot's value, or
                    ' the highest single sale must be strictly above its slot's value.
                    If Curr_ljxf >= LOA_Sng_hy_vip_Up_ljxf(j) Or Curr_xfje > LOA_Sng_hy_vip_Up_xfje(j) Then
                        '查找最高级的  所以 会员类别的链接够了
                        Str_Fit_name = LOA_Str_hy_vip_Up_name(j)
                        Idx_Up = j
                        Exit For
                    End If
                End If
            Next j
            If Str_Fit_name <> "" Then
                ' With LOA_Int_Hylb_Up_Disa_dec = 1 the category only changes when the fitting
                ' slot is higher than the current one, meaning a lower index. Otherwise the
                ' fitting name is written even when it is a lower tier.
                If LOA_Int_Hylb_Up_Disa_dec = 1 Then
                    If Idx_Up < Idx_Curr Then
                        CNmain.RunSql("update 会员信息 set 会员类别 ='" & Str_Fit_name & "' where 会员卡号='" & Replace(hykh, "'", "''") & "'")
                    End If
                Else
                    CNmain.RunSql("update 会员信息 set 会员类别 ='" & Str_Fit_name & "' where 会员卡号='" & Replace(hykh, "'", "''") & "'")
                End If
            End If

            Return True

        Catch ex As Exception

            MessageBox.Show("会员类别 升级失败！" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same slot scan as Hy_Lb_Up, but it uses the ljjf name and threshold arrays and compares only
    ''' 累计积分 with &gt;=.
    ''' </summary>
    Function Hy_Lb_Up_ljjf(ByVal hykh As String) As Boolean
        Dim i As Integer
        Dim Curr_lb As String, j As Integer
        Dim Curr_Ljjf As Decimal, Str_Fit_name As String
        Dim Idx_Up As Integer, Idx_Curr As Integer

        Try

            ' The method checks its own setting, so a direct call with the scheme off changes
            ' nothing.
            If LOA_Int_hy_Vip_Up_ljjf_use = 0 Then
                Return True
            End If

            '断网时销售  不执行累计升级项目
            If Cur_OffLine_State_Flag Then
                Return True
            End If

            Curr_Ljjf = HY_Read_Val(hykh, "累计积分")

            Str_Fit_name = ""
            Idx_Up = 100
            Curr_lb = HY_Read_lb(hykh)
            Idx_Curr = 100

            '---查找当前的 会员类别的 下标编号
            For i = 0 To 5
                If LOA_Str_hy_vip_Up_ljjf_name(i) <> "" And LOA_Str_hy_vip_Up_ljjf_name(i) = Curr_lb Then
                    Idx_Curr = i
                    Exit For
                End If
            Next i


            For j = 0 To 5
                If LOA_Str_hy_vip_Up_ljjf_name(j) <> "" Then
                    If Curr_Ljjf >= LOA_Sng_hy_vip_Up_ljjf(j) Then
                        '查找最高级的  所以 会员类别的链接够了
                        Str_Fit_name = LOA_Str_hy_vip_Up_ljjf_name(j)
                        Idx_Up = j
                        Exit For
                    End If
                End If
            Next j
            If Str_Fit_name <> "" Then
                If LOA_Int_Hylb_Up_Disa_dec = 1 Then
                    If Idx_Up < Idx_Curr Then
                        CNmain.RunSql("update 会员信息 set 会员类别 ='" & Str_Fit_name & "' where 会员卡号='" & Replace(hykh, "'", "''") & "'")
                    End If
                Else
                    CNmain.RunSql("update 会员信息 set 会员类别 ='" & Str_Fit_name & "' where 会员卡号='" & Replace(hykh, "'", "''") & "'")
                End If
            End If

            Return True

        Catch ex As Exception

            MessageBox.Show("会员类别 累计积分 升级失败！" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Adds je to 卡内余额 in a single UPDATE, so a negative je deducts. For example, a balance of 80
    ''' with je = -30 leaves 50.
    ''' </summary>
    Function Hy_knye_Add(ByVal hykh As String, ByVal je As Decimal) As Boolean

        Try

            SqlStr = "update [会员信息] set 卡内余额=卡内余额 + " & je & " where [会员卡号]='" & Replace(hykh, "'", "''") & "'"

            CNmain.RunSql(SqlStr)

            Return True

        Catch ex As Exception
            MsgBox("会员更新卡内余额失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Adds je to 零售未付欠款 in the same way. A negative amount reduces the debt.
    ''' </summary>
    Function Hy_LsWfQk_Add(ByVal hykh As String, ByVal je As Decimal) As Boolean

        Try

            SqlStr = "update [会员信息] set 零售未付欠款=零售未付欠款 + " & je & " where [会员卡号]='" & Replace(hykh, "'", "''") & "'"

            CNmain.RunSql(SqlStr)

            Return True

        Catch ex As Exception
            MsgBox("会员更新零售未付欠款失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes each listed card's rows from its related tables and logs each deletion. When
    ''' Work_HyHB_Flag is set (merging members), 会员积分表 and 会员充值记录表 rows are kept and the log text
    ''' says so.
    ''' </summary>
    Function HY_Del(ByVal hykh() As String, ByVal Work_HyHB_Flag As Boolean) As Boolean

        ' The 删除会员 permission is checked before anything else.
        If Not OC_Check_Ygqx("删除会员", True, "") Then
            Return False
        End If

        ' An empty array has an upper bound of -1.
        If hykh.GetUpperBound(0) = -1 Then
            MsgBox("请先选择一个会员！", MsgBoxStyle.Information)
            Return False
        End If

        Dim dbr As OleDbDataReader = Nothing

        Try

            For i As Integer = 0 To hykh.GetUpperBound(0)

                ' The list is filled from index 1, and slot 0 is never used.
                Dim tabNames(100) As String

                ' N is reset for every card because the tables chosen depend only on
                ' Work_HyHB_Flag.
                N = 0
                N += 1 : tabNames(N) = "会员信息"

                If Not Work_HyHB_Flag Then
                    N += 1 : tabNames(N) = "会员积分表"
                    N += 1 : tabNames(N) = "会员充值记录表"
                End If

                N += 1 : tabNames(N) = "会员限购商品"
                N += 1 : tabNames(N) = "会员限购品类"

                ' The first failing DELETE ends the whole call. Cards earlier in the array, and
                ' tables already cleared for the current card, stay deleted.
                For j As Integer = 1 To N

                    SqlStr = "delete * from  [" & tabNames(j) & "]  where [会员卡号]='" & Replace(hykh(i), "'", "''") & "'"
                    CNmain.RunSql(SqlStr.ToString())

                Next j

                If Not Work_HyHB_Flag Then
                    Sysrec_Add(Now, OC_Curr_Gh, "删除会员:" & hykh(i))
                Else
                    Sysrec_Add(Now, OC_Curr_Gh, "合并会员,删除旧会员:" & hykh(i))
                End If
            Next

            Return True

        Catch ex As Exception

            MsgBox("删除会员出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally
            If Not IsNothing(dbr) Then
                dbr.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns True when at least one 会员信息 row has this card number. A query error is shown and
    ''' also returns False, the same result as absent.
    ''' </summary>
    Function is_Exist_hykh(ByVal hykh As String) As Boolean

        Dim dbr As OleDbDataReader = Nothing

        Try

            SqlStr = "select 会员卡号 from [会员信息] where [会员卡号]='" & Replace(hykh, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString(), dbr)

            If Not dbr.HasRows Then
                Return False
            End If

            Return True

        Catch ex As Exception

            MsgBox("检测会员卡号是否存在:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally
            If Not IsNothing(dbr) Then
                dbr.Close()
            End If
        End Try
    End Function

    Function is_Exist_Xm(ByVal Xm As String) As Boolean

        Dim dbr As OleDbDataReader

        ' Nothing and "" return False without querying.
        If Xm Is Nothing Then
            Return False
        End If

        If Xm = "" Then
            Return False
        End If

        dbr = Nothing

        Try

            SqlStr = "select 会员卡号 from [会员信息] where [姓名]='" & Replace(Xm, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString(), dbr)

            If Not dbr.HasRows Then
                Return False
            End If

            Return True

        Catch ex As Exception

            MsgBox("检测姓名是否存在:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally

            If Not IsNothing(dbr) Then
                dbr.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Works like is_Exist_Xm, but matches the 手机 column.
    ''' </summary>
    Function is_Exist_Sj(ByVal sj As String) As Boolean

        Dim dbr As OleDbDataReader

        If sj Is Nothing Then
            Return False
        End If

        If sj = "" Then
            Return False
        End If

        dbr = Nothing

        Try

            SqlStr = "select 会员卡号 from [会员信息] where [手机]='" & Replace(sj, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString(), dbr)

            If Not dbr.HasRows Then
                Return False
            End If

            Return True

        Catch ex As Exception

            MsgBox("检测手机是否存在:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally

            If Not IsNothing(dbr) Then
                dbr.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Finds the text-wise largest card number and increments its trailing digits with OC_Bh_Add_1
    ''' until the result is unused. It returns "" when the table is empty, when the number cannot be
    ''' incremented, or on error.
    ''' </summary>
    Function Get_HY_New_hykh() As String  ': 获取会员卡号内码
        Dim dbr As OleDbDataReader = Nothing

        Dim Sng_Max_Id As String = ""
        Dim Sng_New_Id As String = ""

        Try

            ' The ordering is by text, so "9" sorts above "10", which is why the loop below checks
            ' for numbers that are already taken.
            SqlStr = "select top 1 会员卡号 from [会员信息] "
            SqlStr &= " order by 会员卡号 desc"

            CNmain.RunSql(SqlStr.ToString(), dbr)

            If Not dbr.HasRows Then
                MessageBox.Show("没能找到一个会员，因此不能从上一个会员卡号计算得出新的卡号！")
                Return ""
            End If

            dbr.Read()

            Sng_Max_Id = OC_DbFiledVal_Ret_StrVal(dbr.Item("会员卡号")).Trim
            ' The reader is closed here, before is_Exist_hykh runs further queries through CNmain.
            dbr.Close()

            Sng_New_Id = OC_Bh_Add_1(Sng_Max_Id)

            ' An unchanged value means OC_Bh_Add_1 could not increment it, which the message
            ' attributes to a card number without trailing digits.
            If Sng_Max_Id = Sng_New_Id Then
                MessageBox.Show("搜索到的最大卡号 " + Sng_Max_Id + " 的后面不是数字，不能生成新卡号！")
                Return ""
            End If

            ' The text-wise largest card may not be the numerically largest, so step past any
            ' number that is already taken.
            Do While is_Exist_hykh(Sng_New_Id)
                Sng_New_Id = OC_Bh_Add_1(Sng_New_Id)
            Loop

            Return Sng_New_Id


        Catch ex As Exception
            MsgBox("获取新会员卡号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(dbr) Then
                dbr.Close()
            End If
        End Try
    End Function


End Class
