Option Compare Text
Imports WindowsApplication1.MyProg

Partial Public Class Class_SP

    '保存商品变更
    Public Function SP_Chg(ByVal Sou_bkid As Long, ByVal Chg_Type As String) As Boolean
        If Sou_bkid = 0 Then Return False
        Spxx.Bkid = Sou_bkid

        If Not Check_info() Then Return False

        '检测此编号是否已经存在
        If Not is_Exist_bkid(Sou_bkid) Then
            MsgBox(Sou_bkid & " 不存在,可能已被其它用户删除或修改，操作不成功！", MsgBoxStyle.Information)
            Return False
        End If

        Dim Rs As Data.OleDb.OleDbDataReader = Nothing

        ' The "表格式录入更改商品" mode opens no transaction here and later skips Commit and Rollback too,
        ' so the caller owns the transaction in that mode. Every other mode begins one here, and
        ' each exit path below ends it with either Commit or Rollback.
        If Chg_Type <> "表格式录入更改商品" Then CNmain.BeginTransaction()
        Try
            ' An empty picture path deletes the product's picture row. A path equal to the stored
            ' 图片路径, ignoring case and surrounding spaces, leaves the picture alone. Only a
            ' different path calls SP_Write_Pic, so an unchanged picture is not written again.
            If Spxx.Pic_Path_Filename.ToUpper.Trim.ToString.ToUpper.Trim = "" Then     '添加日期2009-9-7 解决录入更改商品时，把已录入的商品图片删除问题
                Cnmain.RunSql("delete * from [book图片] where [bkid]=" & Spxx.Bkid)
            Else
                Dim Tmp_picFilePathName As String = SP_Read_Val(Spxx.Bkid, "图片路径")
                If Spxx.Pic_Path_Filename.ToUpper.Trim = Tmp_picFilePathName.ToUpper.Trim Then
                    '添加日期2009-9-7 解决录入更改商品时，把已录入的商品图片删除问题
                Else
                    Call SP_Write_Pic(Spxx.Bkid, Spxx.Pic_Path_Filename)
                End If
            End If

            ' The current time is stamped before the update so that 最后变更时间 records this save.
            Spxx.Zhchgsj = Now.ToString(OC_format_DateTime)
            Spxx.Spjj = OC_Str_Rules_BZ_to_zy(Spxx.Spjj)

            ' A single UPDATE rewrites every listed bookinfo column for the product. Text values
            ' are passed through Sql_Quote_Text, while numbers and flags are appended as they are.
            SqlStr = "update [bookinfo] set "
            SqlStr = SqlStr & "   品名='" & Sql_Quote_Text(Spxx.Spmc) & "'"
            SqlStr = SqlStr & " , 条形码='" & Sql_Quote_Text(Spxx.Txm) & "'"
            SqlStr = SqlStr & " , 拼音编号='" & Sql_Quote_Text(Get_Py(Spxx.Spmc)) & "'"
            SqlStr = SqlStr & " , 类别='" & Sql_Quote_Text(Spxx.Lb) & "'"
            SqlStr = SqlStr & " , 单位='" & Sql_Quote_Text(Spxx.Dw) & "'"
            SqlStr = SqlStr & " , 单价=" & Spxx.Dj
            SqlStr = SqlStr & " , 进货折扣=" & Spxx.Jhzk
            SqlStr = SqlStr & " , 批发折扣1=" & Spxx.Pfzk1
            SqlStr = SqlStr & " , 批发折扣2=" & Spxx.Pfzk2
            SqlStr = SqlStr & " , 批发折扣3=" & Spxx.Pfzk3
            SqlStr = SqlStr & " , 批发折扣4=" & Spxx.Pfzk4
            SqlStr = SqlStr & " , 零售折扣=" & Spxx.Lszk
            SqlStr = SqlStr & " , 最低零售折扣=" & Spxx.ZdLszk
            SqlStr = SqlStr & " , 最低批发折扣=" & Spxx.ZdPfzk
            SqlStr = SqlStr & " , 会员折扣=" & Spxx.Hyzk
            SqlStr = SqlStr & " , 提成点数=" & Spxx.Tcds
            SqlStr = SqlStr & " , 书号='" & Sql_Quote_Text(Spxx.Sh) & "'"
            SqlStr = SqlStr & " , 货架号=''"
            SqlStr = SqlStr & " , 出版社='" & Sql_Quote_Text(Spxx.Cbs) & "'"
            SqlStr = SqlStr & " , 版次='" & Sql_Quote_Text(Spxx.Bc) & "'"
            SqlStr = SqlStr & " , 著作='" & Sql_Quote_Text(Spxx.ZZ) & "'"
            SqlStr = SqlStr & " , 译者='" & Sql_Quote_Text(Spxx.Yz) & "'"
            SqlStr = SqlStr & " , 开本='" & Sql_Quote_Text(Spxx.Kb) & "'"
            SqlStr = SqlStr & " , 装帧='" & Sql_Quote_Text(Spxx.Zd) & "'"
            SqlStr = SqlStr & " , 读者对象='" & Sql_Quote_Text(Spxx.Dz) & "'"
            SqlStr = SqlStr & " , 页数='" & Sql_Quote_Text(Spxx.Ys) & "'"
            SqlStr = SqlStr & " , 商品简介='" & Spxx.Spjj & "'"
            SqlStr = SqlStr & " , 图片路径='" & Sql_Quote_Text(Spxx.Pic_Path_Filename) & "'"
            SqlStr = SqlStr & " , 最后进货价=" & Spxx.Zhjhj
            ' Cbj depends on LOA_Str_cbhs. "进货价" sets it to 进货折扣 times 单价, so 0.6 and 25 give 15.
            ' "最后进货价" copies Zhjhj. "移动加权" and any other value keep the Cbj already in Spxx.
            Select Case LOA_Str_cbhs
                Case "移动加权"
                Case "进货价"
                    Spxx.Cbj = Spxx.Jhzk * Spxx.Dj
                Case "最后进货价"
                    Spxx.Cbj = Spxx.Zhjhj
            End Select
            SqlStr = SqlStr & " , 成本单价=" & Spxx.Cbj
            SqlStr = SqlStr & " , 库存下限=" & Spxx.KcXx
            SqlStr = SqlStr & " , 库存上限=" & Spxx.KcSx
            SqlStr = SqlStr & " , 套装书=" & Spxx.TZS_Flag
            SqlStr = SqlStr & " , 期刊=" & Spxx.QK_Flag
            SqlStr = SqlStr & " , 库存提醒=" & Spxx.Kctx_Flag
            SqlStr = SqlStr & " , 积分商品=" & Spxx.Jfsp_Flag
            SqlStr = SqlStr & " , 限购商品=" & Spxx.Xgsp_Flag
            SqlStr = SqlStr & " , 限购数量=" & Spxx.Xgsl
            SqlStr = SqlStr & " , 库存指向bkid=" & Spxx.Kczx_bkid
            SqlStr = SqlStr & " , 商品箱装数量=" & Spxx.Kczx_sl

            ' Only imports overwrite the last purchase and sale times. Other modes leave those two
            ' columns unchanged.
            If Chg_Type = "导入商品" Then
                SqlStr = SqlStr & " , 最后进货时间='" & Sql_Quote_Text(Spxx.Zhjhsj.ToString) & "'"
                SqlStr = SqlStr & " , 最后销售时间='" & Sql_Quote_Text(Spxx.Zhsalesj.ToString) & "'"
            End If

            SqlStr = SqlStr & " , 最后变更时间='" & Spxx.Zhchgsj.ToString & "'"

            SqlStr = SqlStr & " , 停用=" & Spxx.Stop_Flag
            SqlStr = SqlStr & " , 其它属性1='" & Sql_Quote_Text(Spxx.Qtsx1) & "'"
            SqlStr = SqlStr & " , 其它属性2='" & Sql_Quote_Text(Spxx.Qtsx2) & "'"
            SqlStr = SqlStr & " , 退货日期='" & Sql_Quote_Text(Spxx.Thrq) & "'"


            ' The row is matched by Sou_bkid, the same value copied into Spxx.Bkid at the start.
            SqlStr = SqlStr & " where bkid=" & Sou_bkid
            CNmain.RunSql(SqlStr.ToString)

            ' Imports and grid edits stop after the bookinfo update. They skip the customer,
            ' supplier, member, opening-stock and store tables and jump straight to the commit
            ' step.
            If Chg_Type = "导入商品" OrElse Chg_Type = "表格式录入更改商品" Then GoTo xxxxxxxxxxxxxxx2000

            ' If KhDj_Chg or Gysdj_Chg fails, the bookinfo update and picture change above are
            ' rolled back as well, so the save leaves nothing half-written.
            If Not KhDj_Chg(Sou_bkid, Pfdj) Then
                If Chg_Type <> "表格式录入更改商品" Then CNmain.Rollback()
                Return False
            End If
            If Not Gysdj_Chg(Sou_bkid, Jhdj) Then
                If Chg_Type <> "表格式录入更改商品" Then CNmain.Rollback()
                Return False
            End If

            '处理 会员折扣
            SqlStr = "delete * from [book会员折扣] where [bkid]=" & Sou_bkid
            ' Member discounts are replaced as a whole. All rows for the product are deleted
            ' first, then each Hyzk entry with a non-zero Bkid is inserted again. If Hyzk is
            ' Nothing, the product is left with no member discounts.
            CNmain.RunSql(SqlStr.ToString)
            If Not IsNothing(Hyzk) Then
                For N = 0 To Hyzk.GetUpperBound(0)
                    If Hyzk(N).Bkid = 0 Then Continue For
                    SqlStr = "insert into [book会员折扣] (bkid,会员类别,折扣) values ("
                    SqlStr = SqlStr & Hyzk(N).Bkid
                    SqlStr = SqlStr & ",'" & Sql_Quote_Text(Hyzk(N).Hylb) & "'"
                    SqlStr = SqlStr & "," & Hyzk(N).Zk
                    SqlStr = SqlStr & ")"
                    CNmain.RunSql(SqlStr.ToString)
                Next
            End If

            ' Opening quantities are written per warehouse only when LOA_Int_qcjz_flag is 1. Each
            ' KcTable entry with a non-zero Bkid goes to SP_Set_QCSL under Spxx.Bkid.
            If LOA_Int_qcjz_flag = 1 Then
                For N = 0 To KcTable.GetUpperBound(0)
                    If KcTable(N).Bkid = 0 Then Continue For
                    SP_Set_QCSL(Spxx.Bkid, KcTable(N).Ckname, KcTable(N).Sl)
                Next
            End If

            '更改分店折扣表
            SqlStr = "delete * from [分店价格表] where [bkid]=" & Sou_bkid
            ' Store prices use the same delete-then-insert pattern as member discounts. Entries
            ' with Bkid 0 are skipped, and 货架号 is always inserted empty.
            CNmain.RunSql(SqlStr.ToString)
            If Not IsNothing(Storenamejg) Then
                For N = 0 To Storenamejg.GetUpperBound(0)
                    If Storenamejg(N).Bkid = 0 Then Continue For
                    SqlStr = "insert into [分店价格表] (bkid,门店名称,零售折扣,有效,货架号,会员折扣) values ("
                    SqlStr = SqlStr & Storenamejg(N).Bkid
                    SqlStr = SqlStr & ",'" & Sql_Quote_Text(Storenamejg(N).StoreName) & "'"
                    SqlStr = SqlStr & "," & Storenamejg(N).Lszk
                    SqlStr = SqlStr & "," & Storenamejg(N).UseFlag_YesNo
                    SqlStr = SqlStr & ",''"
                    SqlStr = SqlStr & "," & Storenamejg(N).Hyzk
                    SqlStr = SqlStr & ")"
                    CNmain.RunSql(SqlStr.ToString)
                Next
            End If

' Imports and grid edits arrive here directly from the bookinfo update.
xxxxxxxxxxxxxxx2000:
            If Chg_Type <> "表格式录入更改商品" Then
                CNmain.Commit()
            End If
            ' Only the interactive modes show the success box. Imports and grid edits return
            ' silently, so batch callers get no message for each row.
            If Chg_Type <> "导入商品" And Chg_Type <> "表格式录入更改商品" Then
                MsgBox("商品更改成功！", MsgBoxStyle.Information)
            End If
            Return True

        Catch ex As Exception
            ' Any exception rolls back the transaction this method opened, reports the error and
            ' returns False. In grid mode the transaction is left for the caller to end.
            If Chg_Type <> "表格式录入更改商品" Then
                CNmain.Rollback()
            End If
            MsgBox("更改失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try

    End Function
    '保存客户价格表
    Function Khdj_Save(ByVal NewAdd_Pfjg() As _Pfdj) As Boolean
        Try
            ' Each entry first adds its quantity to the existing row for the same bkid and
            ' customer. A non-zero Zk also overwrites the stored discount, while Zk 0 keeps the
            ' old one. For example, a stored 数量 of 5 and an Sl of 3 give 8.
            For N As Integer = 0 To NewAdd_Pfjg.GetUpperBound(0)
                ' Entries with Bkid 0 are empty slots and are skipped.
                If NewAdd_Pfjg(N).Bkid = 0 Then Continue For
                Dim ret_val As Integer
                If NewAdd_Pfjg(N).Zk <> 0 Then
                    SqlStr = "update [book批发折扣] set 数量=数量 + " & NewAdd_Pfjg(N).Sl & ",[折扣]=" & NewAdd_Pfjg(N).Zk & " ,[日期]='" & Sql_Quote_Text(NewAdd_Pfjg(N).Rq_Str) & "' where [bkid]=" & NewAdd_Pfjg(N).Bkid & " and [客户编号]='" & Sql_Quote_Text(NewAdd_Pfjg(N).Khbh) & "'"
                Else
                    SqlStr = "update [book批发折扣] set 数量=数量 + " & NewAdd_Pfjg(N).Sl & " ,[日期]='" & Sql_Quote_Text(NewAdd_Pfjg(N).Rq_Str) & "' where [bkid]=" & NewAdd_Pfjg(N).Bkid & " and [客户编号]='" & Sql_Quote_Text(NewAdd_Pfjg(N).Khbh) & "'"
                End If
                CNmain.RunSql(SqlStr.ToString, Ret_val)
                ' An insert happens only when the update changed no row. The new row takes the
                ' entry's own Zk, Sl and Rq_Str, even when Zk is 0.
                If Ret_val < 1 Then

                    SqlStr = "insert into [book批发折扣] (bkid,客户编号,折扣,数量,日期)  values (" _
                        & NewAdd_Pfjg(N).Bkid _
                        & ",'" & Sql_Quote_Text(NewAdd_Pfjg(N).Khbh) & "'" _
                        & "," & NewAdd_Pfjg(N).Zk _
                        & "," & NewAdd_Pfjg(N).Sl _
                        & ",'" & Sql_Quote_Text(NewAdd_Pfjg(N).Rq_Str) & "'" _
                        & ")"
                    CNmain.RunSql(SqlStr.ToString)
                End If


            Next
            Return True

        Catch ex As Exception
            MsgBox("更新客户价格表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    '修改客户价格，仅改数量
    Function Khdj_Chg_SL(ByVal NewAdd_Pfjg() As _Pfdj) As Boolean

        Try
            For N As Integer = 0 To NewAdd_Pfjg.GetUpperBound(0)
                ' Only quantities are added here. There is no insert, so an entry with no matching
                ' row changes nothing. Entries with Bkid 0 are not skipped.
                SqlStr = "update [book批发折扣] set 数量=数量 + " & NewAdd_Pfjg(N).Sl & " where [bkid]=" & NewAdd_Pfjg(N).Bkid & " and [客户编号]='" & Sql_Quote_Text(NewAdd_Pfjg(N).Khbh) & "'"
                CNmain.RunSql(SqlStr.ToString)
            Next
            Return True

        Catch ex As Exception
            MsgBox("更新客户价格表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    '处理保存客户价格表时，相同编号的Sql语句
    Function Khdj_Chg(ByVal Sou_bkid As Long, ByVal NewAdd_Pfjg() As _Pfdj) As Boolean
        Dim Rs As Data.OleDb.OleDbDataReader = Nothing
        Dim i As Integer
        Try
            ' If NewAdd_Pfjg is Nothing, every customer price row for the product is removed.
            If NewAdd_Pfjg Is Nothing Then
                SqlStr = "delete * from [book批发折扣] where [bkid]=" & Sou_bkid
                CNmain.RunSql(SqlStr.ToString)
                Return True
            End If

            SqlStr = "select 客户编号,数量,日期 " _
                 & "from [book批发折扣] " _
                & "where [bkid]=" & Sou_bkid
            ' The stored 数量 and 日期 are read before the delete below. Each entry whose customer id
            ' matches a stored row takes those values, so re-saving keeps the accumulated quantity
            ' instead of resetting it. Entries with no stored row keep their own Sl and Rq_Str.
            CNmain.RunSql(SqlStr.ToString, Rs)
            Do While Rs.Read
                For i = 0 To NewAdd_Pfjg.GetUpperBound(0)
                    ' The first matching entry takes the values. Under Option Compare Text, the
                    ' comparison ignores case.
                    If NewAdd_Pfjg(i).Khbh = Rs!客户编号 Then
                        NewAdd_Pfjg(i).Sl = OC_DbFiledVal_Ret_DecimalVal(Rs!数量)
                        NewAdd_Pfjg(i).Rq_Str = OC_DbFiledVal_Ret_StrVal(Rs!日期)
                        Exit For
                    End If

                Next
            Loop

            ' The delete must come after the read loop. If it ran first, the stored quantities and
            ' dates would be lost before they were copied.
            SqlStr = "delete * from [book批发折扣] where [bkid]=" & Sou_bkid
            CNmain.RunSql(SqlStr.ToString)

            ' Rows are rebuilt from the updated array. The table was just emptied for this bkid,
            ' so each entry's update matches nothing and falls through to an insert. The array is
            ' changed in place, so the caller sees the copied quantities and dates.
            If Not KhDj_Save(NewAdd_Pfjg) Then Return False
            Return True

        Catch ex As Exception
            MsgBox("更新客户价格表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rs) Then Rs.Close()

        End Try
    End Function
    '保存供应商价格表
    Function Gysdj_Save(ByVal NewAdd_jhjg() As _Jhdj) As Boolean

        Try
            ' This mirrors Khdj_Save for supplier prices, keyed by bkid and 供应商编号. Entries with
            ' Bkid 0 are skipped, and Zk 0 keeps the stored discount on update.
            For N As Integer = 0 To NewAdd_jhjg.GetUpperBound(0)
                If NewAdd_jhjg(N).Bkid = 0 Then Continue For
                Dim ret_val As Integer
                If NewAdd_jhjg(N).Zk <> 0 Then
                    SqlStr = "update [book进货折扣] set 数量=数量 + " & NewAdd_jhjg(N).Sl & ",[折扣]=" & NewAdd_jhjg(N).Zk & ",[日期]='" & Sql_Quote_Text(NewAdd_jhjg(N).Rq_Str) & "' where [bkid]=" & NewAdd_jhjg(N).Bkid & " and [供应商编号]='" & Sql_Quote_Text(NewAdd_jhjg(N).Gysbh) & "'"
                Else
                    SqlStr = "update [book进货折扣] set 数量=数量 + " & NewAdd_jhjg(N).Sl & ",[日期]='" & Sql_Quote_Text(NewAdd_jhjg(N).Rq_Str) & "' where [bkid]=" & NewAdd_jhjg(N).Bkid & " and [供应商编号]='" & Sql_Quote_Text(NewAdd_jhjg(N).Gysbh) & "'"
                End If
                CNmain.RunSql(SqlStr.ToString, Ret_val)
                ' A new supplier row is inserted only when the update matched none.
                If Ret_val < 1 Then
                    SqlStr = "insert into [book进货折扣] (bkid,供应商编号,折扣,数量,日期)  values (" _
                        & NewAdd_jhjg(N).Bkid _
                        & ",'" & Sql_Quote_Text(NewAdd_jhjg(N).Gysbh) & "'" _
                        & "," & NewAdd_jhjg(N).Zk _
                        & "," & NewAdd_jhjg(N).Sl _
                        & ",'" & Sql_Quote_Text(NewAdd_jhjg(N).Rq_Str) & "'" _
                        & ")"
                    CNmain.RunSql(SqlStr.ToString)
                End If

            Next
            Return True
        Catch ex As Exception
            MsgBox("更新供应商价格表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally

        End Try


    End Function
    '修改供应商表数量
    Function Gysdj_Chg_SL(ByVal NewAdd_jhdj() As _Jhdj) As Boolean
        Dim Comm As New Data.OleDb.OleDbCommand
        Try
            For N As Integer = 0 To NewAdd_jhdj.GetUpperBound(0)
                ' Like Khdj_Chg_SL, this only adds quantities to existing supplier rows and never
                ' inserts.
                SqlStr = "update [book进货折扣] set 数量=数量 + " & NewAdd_jhdj(N).Sl & " where [bkid]=" & NewAdd_jhdj(N).Bkid & " and [供应商编号]='" & Sql_Quote_Text(NewAdd_jhdj(N).Gysbh) & "'"
                CNmain.RunSql(SqlStr.ToString)
            Next
            Return True
        Catch ex As Exception
            MsgBox("更新供应商价格表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally

        End Try


    End Function

    '文本值写入SQL字符串常量时，单引号成对书写
    Private Shared Function Sql_Quote_Text(ByVal Val As String) As String
        ' Nothing is returned as an empty string. Each single quote is doubled, so it's becomes
        ' it''s and stays inside the quoted literal.
        If Val Is Nothing Then Return ""
        Return Val.Replace("'", "''")
    End Function

End Class
