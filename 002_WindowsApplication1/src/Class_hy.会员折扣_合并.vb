' Member-side helpers for Class_hy. They read member fields and discount settings through CNmain,
' work out a member's unit price and discount for a product, build a short member summary for the
' sales screen, merge one member card into another, open the member search and edit dialogs, and
' map an openid to a card number. Get_Sp_Hy_DjAndZk is the main path: it reads the member's
' category, gets prices from Class_SP, then applies the rule chosen by LOA_Str_hyjjfs, calling the
' lookup functions below. Most queries are built in the shared SqlStr field. Option Compare Text
' makes the = and Select Case string tests here case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg

Partial Public Class Class_hy

    ''' <summary>
    ''' Returns the discount for a product category and member category pair, and as a side effect
    ''' stores the chosen row's 折上折 mode in LOA_Str_hyjjfs_splbhylbzk_zsz, which Get_Sp_Hy_DjAndZk
    ''' reads right after the call. A result of 1 means no discount (no matching rows), and 0 means
    ''' the read failed.
    ''' </summary>
    Function HY_Get_SplbHylbzk(ByVal splb As String, ByVal hylb As String) As Decimal '读取商品类别需要的会员类别的折扣
        Dim dr As OleDbDataReader = Nothing

        Try
            SqlStr = "select 折扣,门店名称,折上折 from [商品类别会员类别折扣] where [商品类别]='" + Replace(splb, "'", "''") + "' and 会员类别='" + Replace(hylb, "'", "''") + "'"
            ' One query fetches both the row for the current store and the all-stores row, whose
            ' store name is empty, so the loop below can choose between them.
            SqlStr = SqlStr + " and 门店名称 in ('" + OC_Curr_StoreName + "','')"
            CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then Return 1
            Dim res As Boolean = False
            Dim ZSZ As String = ""
            Dim res_default As Decimal = 1

            Dim res_current As Boolean = False
            Dim ZSZ_current As String = ""
            Dim res_current_Value As Decimal = 1
            ' If several rows of one kind exist, the last one read wins. Example: rows ('', 0.9)
            ' and (current store, 0.8) give res_default 0.9 and res_current_Value 0.8.
            While dr.Read()
                If OC_DbFiledVal_Ret_StrVal(dr("门店名称")) = "" Then
                    res = True
                    res_default = OC_DbFiledVal_Ret_DecimalVal(dr("折扣"))
                    ZSZ = OC_DbFiledVal_Ret_StrVal(dr("折上折"))
                End If
                If OC_DbFiledVal_Ret_StrVal(dr("门店名称")) = OC_Curr_StoreName Then
                    res_current = True
                    res_current_Value = OC_DbFiledVal_Ret_DecimalVal(dr("折扣"))
                    ZSZ_current = OC_DbFiledVal_Ret_StrVal(dr("折上折"))
                End If
            End While

            ' A store-specific row always beats the all-stores row, so the example above returns
            ' 0.8 together with that row's 折上折 value.
            If res_current Then
                LOA_Str_hyjjfs_splbhylbzk_zsz = ZSZ_current
                Return res_current_Value
            End If

            If res Then
                LOA_Str_hyjjfs_splbhylbzk_zsz = ZSZ
                Return res_default
            End If
            LOA_Str_hyjjfs_splbhylbzk_zsz = ""
            Return 1
        Catch ex As Exception
            MsgBox("读取商品类别对应的会员类别的折扣时失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

    '读取会员信息
    Function HY_Read_Val(ByVal hykh As String, ByVal Field_Name As String)
        ' Returns the raw value of one column for the first row with this card number, or Nothing
        ' when the card is missing, the value is DBNull or the query fails. Field_Name goes into
        ' the SQL unescaped, inside brackets, so callers pass fixed column names.
        Dim dr As OleDbDataReader = Nothing

        Try
            SqlStr = "select [" + Field_Name + "] from [会员信息] where [会员卡号]='" + Replace(hykh, "'", "''") + "'"
            CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                Return Nothing
            End If
            dr.Read()
            If IsDBNull(dr(Field_Name)) Then
                Return Nothing
            Else
                Return dr(Field_Name)
            End If
        Catch ex As Exception
            MsgBox("读取会员信息出错！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

    '读取会员类别折扣
    Function HY_Read_hylb_ZK(ByVal hylb As String) As Decimal
        ' Returns the discount of the first matching member category, 1 when the category is not
        ' found, and 0 if the read fails.
        Dim dr As OleDbDataReader = Nothing

        Try
            SqlStr = "select 折扣 from [会员类别] where [类别名称]='" + Replace(hylb, "'", "''") + "'"
            CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                Return 1
            End If
            Dim Ret_Dec As Decimal
            dr.Read()
            Ret_Dec = OC_DbFiledVal_Ret_DecimalVal(dr("折扣"))
            Return Ret_Dec
        Catch ex As Exception
            MsgBox("读取 会员类别 的 折扣出错！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

    '获取商品的单价和折扣,此处的单价和折扣是基于 零售价的折扣 和 会员信息 所得
    Function Get_Sp_Hy_DjAndZk(ByVal Bkid As Long, ByVal ck As String, ByVal hykh As String, ByRef Ret_dj As Decimal, ByRef Ret_Zk As Decimal) As Boolean
        ' Returns False and leaves Ret_dj and Ret_Zk untouched when there is no card or the member
        ' is flagged 不享受优惠. CBool(Nothing) is False, so an unknown card gets past the second test.
        If hykh = "" Then Return False
        If CBool(HY_Read_Val(hykh, "不享受优惠")) Then Return False
        ' -1 marks "not set". If LOA_Str_hyjjfs matches none of the cases below, both outputs stay
        ' -1 and the function still returns True.
        Ret_dj = -1
        Ret_Zk = -1
        Dim OC_Class_Sp As New Class_SP
        Dim hylb As String = ""
        hylb = HY_Read_Val(hykh, "会员类别")

        '读取联动折扣
        Dim lddj As Decimal = 0
        Dim lszk As Decimal = 0
        Dim spdj As Decimal = 0
        ' After this call, lddj is used as the unit price in every branch, lszk as the base for
        ' 折上折 compounding and spdj as the discount in the book mode.
        OC_Class_Sp.SP_Read_DjAndLszk(Bkid, OC_Curr_StoreName, lddj, lszk, spdj)

        Select Case LOA_Str_hyjjfs
            Case "书籍会员折扣"
                Ret_Zk = spdj
                Ret_dj = lddj
            Case "商品会员类别折扣"
                Ret_Zk = OC_Class_Sp.SP_Read_HyLB_ZK(Bkid, hylb)
                Ret_dj = lddj
            Case "会员折扣"
                Ret_Zk = CDec(CStr(HY_Read_Val(hykh, "折扣")))
                Ret_dj = lddj
            Case "会员类别折扣"
                Ret_Zk = HY_Read_hylb_ZK(hylb)
                Ret_dj = lddj
                If hylb <> "" Then
                    Select Case LOA_Str_hyjjfs_hylbzk_zsz
                        ' Multiply mode treats a category discount of 0 as 1, so a missing
                        ' discount leaves lszk unchanged. Example: lszk 0.9 and category 0.8 give
                        ' 0.72.
                        Case "会员类别折扣_折上折_相乘"
                            If Ret_Zk = 0 Then Ret_Zk = 1
                            Ret_Zk = lszk * Ret_Zk
                        Case "会员类别折扣_折上折_相减"
                            ' Subtract mode treats a category discount of 1 as 0. Example: lszk
                            ' 0.9 and category 0.1 give 0.8. A negative result is clamped to 0
                            ' just below.
                            If Ret_Zk = 1 Then Ret_Zk = 0
                            Ret_Zk = lszk - Ret_Zk
                        Case Else
                    End Select
                End If
                If Ret_Zk < 0 Then Ret_Zk = 0
            Case "商品打折"
                Ret_dj = lddj '读取零售单价
                Ret_Zk = 1    '设定折扣为1
                ' The Object from HY_Read_Val is converted implicitly to Decimal, so a missing
                ' value becomes 0.
                Dim ljxf As Decimal = HY_Read_Val(hykh, "消费累计金额") '读取会员的累计消费

                ' A tier with threshold -1 is skipped, and the first remaining tier whose
                ' threshold is at or below the total and whose discount is non-zero wins. Example:
                ' thresholds (0, 1000, 5000, -1) and total 3000: tier 3 is skipped, 5000 fails,
                ' 1000 matches, so spzk(1) is used.
                For i = 3 To 0 Step -1 '累计消费越大的，折扣越大，所以从最高的大增量开始循环
                    If LOA_Sng_hyjj_ljxf(i) > -1 Then
                        If ljxf >= LOA_Sng_hyjj_ljxf(i) And LOA_Sng_hyjj_spzk(i) <> 0 Then
                            Ret_Zk = LOA_Sng_hyjj_spzk(i)
                            Exit For
                        End If
                    End If
                Next

            Case "按商品类别对会员类别打折"
                Dim splb As String
                Ret_dj = lddj '读取零售单价
                Ret_Zk = 1    '设定折扣为1
                ' Only the product's first-level category is used for the lookup.
                splb = OC_Class_Sp.Get_Sp_LB_level_first(Bkid)
                ' This overwrites the 1 set above, and it also sets the 折上折 mode that the Select
                ' below tests.
                Ret_Zk = HY_Get_SplbHylbzk(splb, hylb)
                If hylb <> "" Then
                    Select Case LOA_Str_hyjjfs_splbhylbzk_zsz
                        Case "按商品类别对会员类别打折_折上折_相乘"
                            If Ret_Zk = 0 Then Ret_Zk = 1
                            Ret_Zk = lszk * Ret_Zk
                        Case "按商品类别对会员类别打折_折上折_相减"
                            If Ret_Zk = 1 Then Ret_Zk = 0
                            Ret_Zk = lszk - Ret_Zk
                        Case Else
                    End Select
                End If
                If Ret_Zk < 0 Then Ret_Zk = 0
        End Select
        Return True
    End Function

    '获取会员信息显示字符串
    Function Get_Hy_Disp_Qtls_Info(ByVal hykh As String) As String
        ' HY_Read loads the member into the shared Hyxx record. Each field is added, with a
        ' leading comma, only when its label appears in Loc_Str_QTLS_Disp_Hyxx, and the Trim at
        ' the end removes the leading comma.
        Dim hyinfo_disp As String = ""
        HY_Read(hykh, True) '根据会员卡号读取会员信息
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("姓名") < 0, "", "," & Hyxx.Xm)
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("出生日期") < 0, "", "," & Hyxx.Sr_Disp)
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("可用积分") < 0, "", ",可用积分:" & Hyxx.Jfds.ToString(OC_format_Num))
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("累计积分") < 0, "", ",累计积分:" & Hyxx.Ljjf.ToString(OC_format_Num))
        ' The balance shown is the card balance minus the unpaid retail debt.
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("卡内余额") < 0, "", ",余额:" & (Hyxx.Knye - Hyxx.JE_LsWfQk).ToString(LOA_Str_dj_xsd))
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("手机") < 0, "", "," & Hyxx.Sj)
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("联系电话") < 0, "", "," & Hyxx.Dh)
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("消费累计金额") < 0, "", ",累计消费:" & Hyxx.SaleTotalJe.ToString(LOA_Str_dj_xsd))
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("会员类别") < 0, "", "," & Hyxx.Lb)
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("享受会员优惠") < 0, "", IIf(Hyxx.Noyh_Flag, ",无优惠", ",可享受优惠"))
        hyinfo_disp = hyinfo_disp & IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("地址") < 0, "", "," & Hyxx.Dz)
        hyinfo_disp = hyinfo_disp.Trim(","c)
        Return hyinfo_disp
    End Function

    ''' <summary>
    ''' Merges card Souhykh into Dsghykh. It adds the source's totals onto the target row, deletes
    ''' the source, moves its records to the target card and writes a log entry, all inside one
    ''' transaction so any failure undoes every step.
    ''' </summary>
    Function HY_HB(ByVal Souhykh As String, ByVal Dsghykh As String) As Boolean
        If Souhykh = "" Or Dsghykh = "" Then
            MessageBox.Show("请先选择卡号！")
            Return False
        End If
        If Souhykh = Dsghykh Then
            MessageBox.Show("两个会员卡号相同，无需合并!")
            Return False
        End If

        Dim dr1 As OleDbDataReader = Nothing
        Dim dr2 As OleDbDataReader = Nothing
        Dim Max_XfJe_Sou As Decimal = 0
        Dim Max_XfJe_dsg As Decimal = 0

        ' The transaction starts before the existence checks, which is why each early return calls
        ' Rollback.
        CNmain.BeginTransaction()

        Try
            CNmain.RunSql("select * from 会员信息  where [会员卡号]='" + Replace(Souhykh, "'", "''") + "'", dr1)
            If dr1.HasRows = False Then
                CNmain.Rollback()
                MessageBox.Show("会员卡号:" + Souhykh + " 不存在！")
                Return False
            End If
            CNmain.RunSql("select * from 会员信息  where [会员卡号]='" + Replace(Dsghykh, "'", "''") + "'", dr2)
            If dr2.HasRows = False Then
                CNmain.Rollback()
                MessageBox.Show("会员卡号:" + Dsghykh + " 不存在！")
                Return False
            End If

            ' The names are crossed: Max_XfJe_Sou receives the target's (dr2) maximum and
            ' Max_XfJe_Dsg the source's (dr1). So the test below copies the source's maximum onto
            ' the target only when it is higher.
            dr2.Read()
            Max_XfJe_Sou = dr2("最高消费金额")
            dr2.Close()

            ' dr1 stays open after this Read because its columns supply the amounts added in the
            ' UPDATE below.
            dr1.Read()
            Max_XfJe_Dsg = dr1("最高消费金额")

            SqlStr = "update 会员信息 set "
            ' The source values are written into the SQL as literal numbers and added to the
            ' target's current values inside the database.
            SqlStr = SqlStr & " 消费累计金额=消费累计金额+" & OC_DbFiledVal_Ret_DecimalVal(dr1("消费累计金额"))
            SqlStr = SqlStr & " , 消费次数=消费次数+" & OC_DbFiledVal_Ret_DecimalVal(dr1("消费次数"))
            SqlStr = SqlStr & " , 卡内余额=卡内余额+" & OC_DbFiledVal_Ret_DecimalVal(dr1("卡内余额"))
            SqlStr = SqlStr & " , 零售未付欠款=零售未付欠款+" & OC_DbFiledVal_Ret_DecimalVal(dr1("零售未付欠款"))
            SqlStr = SqlStr & " , 积分点数=积分点数+" & OC_DbFiledVal_Ret_DecimalVal(dr1("积分点数"))
            SqlStr = SqlStr & " , 累计积分=累计积分+" & OC_DbFiledVal_Ret_DecimalVal(dr1("累计积分"))

            If Max_XfJe_Dsg > Max_XfJe_Sou Then SqlStr = SqlStr & " , 最高消费金额=" & OC_DbFiledVal_Ret_DecimalVal(dr1("最高消费金额"))

            SqlStr = SqlStr & " where 会员卡号='" + Replace(Dsghykh, "'", "''") + "'"
            CNmain.RunSql(SqlStr)
            ' The target must already hold the summed totals before the source is deleted. A False
            ' result from any helper jumps to GoBack. Leaving the Try runs Finally first, so the
            ' readers are already closed when GoBack closes them again.
            If HY_Del(New String() {Souhykh}, True) = False Then GoTo GoBack
            If Hy_Chg_Hykh(Souhykh, Dsghykh) = False Then GoTo GoBack
            If Sysrec_Add(Now, OC_Curr_Gh, "合并会员:" + Souhykh + " 到会员:" + Dsghykh) = False Then GoTo GoBack
            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MessageBox.Show("合并会员操作失败！" + vbCrLf + ex.Message)
            Return False
        Finally
            If IsNothing(dr1) = False Then dr1.Close()
            If IsNothing(dr2) = False Then dr2.Close()
        End Try
GoBack:
        CNmain.Rollback()
        If IsNothing(dr1) = False Then dr1.Close()
        If IsNothing(dr2) = False Then dr2.Close()
        Return False
    End Function

    ''' <summary>
    ''' Opens the member search form in single-select mode, optionally with a preset filter, and
    ''' returns the first selected card number, or "" on cancel.
    ''' </summary>
    Public Function Get_Simp_Hykh(ByVal Find_hykh As String, ByVal Find_mode As String) As String
        Dim mfrm As New frmhyxx_find
        If mfrm Is Nothing OrElse mfrm.IsDisposed Then Return ""
        mfrm.Set_Window_Work_State("单选")
        If Find_hykh <> "" Then
            ' Quotes are doubled once here, before the text is placed in every LIKE pattern below.
            Find_hykh = Replace(Find_hykh, "'", "''")
            Select Case Find_mode
                Case "卡号"
                    SqlStr = "[会员卡号] like '%" + Find_hykh + "%'"
                Case "综合查询"
                    ' The combined search matches the text anywhere in notes, pinyin, card number,
                    ' name, ID number, phones or address, and the wrapper added next excludes
                    ' disabled cards.
                    SqlStr = " [备注] like '%" + Find_hykh + "%' or [拼音字母] like '%" + Find_hykh + "%' or [会员卡号] like '%" + Find_hykh + "%' or " + _
                                "[姓名] like '%" + Find_hykh + "%' or [证件号] like '%" + Find_hykh + _
                                "%' or [联系电话] like '%" + Find_hykh + "%'  or [手机] like '%" + Find_hykh + _
                                "%' or [联系地址] like '%" + Find_hykh + "%'"
                    SqlStr = "(" + SqlStr + ") and 停用 =false "
            End Select
            mfrm.Set_Window_Findsql(SqlStr, True)
        End If
        mfrm.WindowState = FormWindowState.Normal
        If mfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return mfrm.Select_HY_2(0)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Returns the selected card numbers in multi-select mode, or Nothing if the form refuses that
    ''' mode or the dialog is cancelled. The form is disposed in both of those cases.
    ''' </summary>
    Public Function Get_Mult_Hykh() As String()
        Dim mfrm As New frmhyxx_find
        If mfrm Is Nothing OrElse mfrm.IsDisposed Then Return Nothing
        If mfrm.Set_Window_Work_State("多选") = False Then
            mfrm.Dispose()
            Return Nothing
        End If
        mfrm.WindowState = FormWindowState.Normal

        If mfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return mfrm.Select_HY_2
        Else
            mfrm.Dispose()
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns False only when the form rejects the add mode. Otherwise it shows the dialog and
    ''' returns True whatever the user does there.
    ''' </summary>
    Public Function OPEN_window_HY_Add() As Boolean
        Dim mfrm As New frmhyxx("", False)
        If mfrm.Set_Window_Work_State("增加会员") = False Then
            mfrm.Dispose()
            Return False
        End If
        mfrm.ShowDialog()
        Return True
    End Function

    Public Function OPEN_window_HY_LOOK(ByVal hykh As String) As Boolean
        If IsNothing(hykh) Or hykh = "" Then
            hykh = ""
        End If
        Dim mfrm = New frmhyxx(hykh, False)
        Dim CountStr As String = "查看会员"
        ' The dialog opens in view-only mode unless the current employee has the 更改会员 permission.
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("更改会员", False, "") Then
            CountStr = "更改会员"
        End If
        If mfrm.Set_Window_Work_State(CountStr) = False Then
            mfrm.Dispose()
            Return False
        End If
        mfrm.ShowDialog()
        Return True
    End Function

    ''' <summary>
    ''' Returns the card number of the first member with this openid, "" when none is found and
    ''' Nothing if the query fails.
    ''' </summary>
    Function Get_Wx_openid_TO_hykh(ByVal openid As String) As String
        Dim dr As OleDbDataReader = Nothing

        Try
            SqlStr = "select 会员卡号 from [会员信息] where [微信openid]='" + Replace(openid, "'", "''") + "'"
            CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then Return ""
            dr.Read()
            Return dr("会员卡号")
        Catch ex As Exception
            MsgBox("从 openid 筛选会员卡号 失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

End Class
