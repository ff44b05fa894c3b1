' Voids a wholesale document inside one transaction on CNmain, after the user confirms. Dj_ZF
' first reads the header from 批发总表 and stops if the document is missing or already voided. Except
' for the Pf_cjtzd type, it runs Check_kc and later restores stock and the customer price-book
' quantities line by line. It then marks the header voided, posts a receipt with negated amounts
' through Skd_Add and KH.Kh_Je_Chg, and writes a log and history entry. Sp_Kc_Flag is True only
' while the transaction is open, so the Catch block and err1 roll back only before commit.
' TH_Flag, Cur_Dj_Type, SqlStr and the Check_Kcsl arrays are shared state outside these methods,
' and Option Compare Text makes the literal string tests case-insensitive.
Option Compare Text

Imports System.Text
Imports WindowsApplication1.Mdl_数据库相关
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.OffLineSale

Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

#Region "变量"

#End Region

#Region "单据作废"
    Public Function Dj_ZF(ByVal djbh As String) As Boolean
        If MsgBox("您确认要对单据:" & djbh & " 进行作废吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Dj_ZF = False
            Exit Function
        End If

        ' Bkids collected here are handed to SP_KCSL_cj_proc only after commit, so the follow-up
        ' work stays outside the transaction.
        Dim SPKC_Change_Sn() As Long = Nothing
        Dim SPKC_Change_Sn_Total As Integer = -1
        Dim Sp_Kc_Flag As Boolean = False

        Dim SDR As OleDb.OleDbDataReader = Nothing

        Dim SP As New Class_SP
        Dim Kc As String = ""
        Dim Sl As Decimal = 0
        Dim OljDate As Date = Now

        Dim Khbh As String
        Dim DjZb As New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_ZB

        Dim DjMxArr() As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_mx
        Dim DjMx As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_mx

        Dim Jsqk_Je, SKje, Qlje As Decimal

        Dim ds As New DataTable

        Me.Cursor = Cursors.WaitCursor
        ' Sp_Kc_Flag is set right after the transaction opens, so every failure path after this
        ' point knows a rollback is due.
        CNmain.BeginTransaction()
        Sp_Kc_Flag = True
        Try
            '读出单据金额 客户编号
            SqlStr = New StringBuilder
            SqlStr.Append("select 单据编号,日期,业务类型,[客户编号],[作废],[退货],[仓库],合计实洋,已收款,去零,门店名称,结算方式 from [批发总表] ")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, SDR)
            ' The reader left open on this path is closed by the Finally block.
            If SDR.HasRows = False Then
                Me.Cursor = Cursors.Default
                CNmain.Rollback()
                Sp_Kc_Flag = False
                MsgBox("单据不存在，不能作废！")
                Dj_ZF = False
                Exit Function
            Else
                ds = New DataTable
                ds.Load(SDR)
                If IsNothing(SDR) = False Then SDR.Close()

                ' The void-state value is compared with the literal 作废.
                If ds.Rows(0).Item("作废") = "作废" Then
                    Me.Cursor = Cursors.Default
                    CNmain.Rollback()
                    Sp_Kc_Flag = False
                    MsgBox("单据已经是作废状态，不能再次作废！")
                    Dj_ZF = False
                    Exit Function
                End If

                TH_Flag = IIf(ds.Rows(0).Item("退货") = "退货", True, False)

                Kc = ds.Rows(0).Item("仓库")
                OljDate = CDate(ds.Rows(0).Item("日期"))
                khbh = ds.Rows(0).Item("客户编号")

                ' From here the stored business type decides the stock check, the receipt's
                ' DjType and the stock-restore branch below.
                Cur_Dj_Type = ds.Rows(0).Item("业务类型")
                ' For Pf_cjtzd documents the negative-stock check is skipped here, and the stock
                ' restore is skipped later.
                If Cur_Dj_Type <> YwDj_Type.Pf_cjtzd Then
                    If Check_kc(djbh, "作废") = False Then GoTo err1
                End If

                ' This always passes Pf_zsd, whatever Cur_Dj_Type holds.
                If SP.kcdtb_del(djbh, YwDj_Type.Pf_zsd) = False Then GoTo err1


                '修改批发总表里的作废状态
                SqlStr = New StringBuilder
                SqlStr.Append("update [批发总表] set [作废]='" & YwDj_Zt.ZFDJ & "'")
                SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
                CNmain.RunSql(SqlStr.ToString)

                Jsqk_Je = OC_DbFiledVal_Ret_DecimalVal(ds.Rows(0).Item("合计实洋"))
                SKje = OC_DbFiledVal_Ret_DecimalVal(ds.Rows(0).Item("已收款"))
                Qlje = OC_DbFiledVal_Ret_DecimalVal(ds.Rows(0).Item("去零"))
                ' The negation reverses the original amounts. For example, 合计实洋 500, 已收款 300 and
                ' 去零 0 become -500, -300 and 0.
                Jsqk_Je = Jsqk_Je * (-1)
                SKje = SKje * (-1)
                Qlje = Qlje * (-1)

                '生成收款单
                '''实洋
                '''已收款

                DjZb.djbh = ""
                DjZb.Bz = "作废单据"
                DjZb.DjType = Cur_Dj_Type
                DjZb.DjType_djbh = ds.Rows(0).Item("单据编号").ToString
                DjZb.DwType = YwDj_DwType.Kh
                DjZb.DwType_Dwbh = ds.Rows(0).Item("客户编号").ToString
                DjZb.DjJe = Jsqk_Je
                DjZb.Skje = SKje
                DjZb.Qlje = Qlje
                DjZb.Dec_YSkje = 0
                DjZb.StoreName = ds.Rows(0).Item("门店名称").ToString
                DjZb.Jsfs = ds.Rows(0).Item("结算方式").ToString
                ' The receipt takes the form's date picker value, not the original document date.
                DjZb.Rq = Me.DTPrq.Value
                DjZb.Jqbh = OC_Curr_jqbh
                DjZb.ZF_state = YwDj_Zt.YXDJ
                DjZb.cz_bz = ""

                DjMx.djbh = ""
                DjMx.Xh = 1
                DjMx.Rq = DjZb.Rq
                DjMx.Skqx = ""
                DjMx.Zje = DjZb.DjJe
                DjMx.Sou_Qkje = DjZb.DjJe
                DjMx.Bcskje = DjZb.Skje
                DjMx.BcQlje = DjZb.Qlje
                ' With the example above, New_Qkje = -500 - (-300) - 0 = -200, which cancels the
                ' 200 the document left outstanding.
                DjMx.New_Qkje = DjMx.Zje - DjMx.Bcskje - DjMx.BcQlje
                DjMx.Ywlx = Cur_Dj_Type
                DjMx.Ywlx_djbh = DjZb.DjType_djbh
                ReDim DjMxArr(0)
                DjMxArr(0) = DjMx
                ' An empty return from Skd_Add is treated as failure.
                If Skd_Add(DjZb, DjMxArr) = "" Then GoTo err1
                ' The same negated amounts are passed here so the customer totals match the
                ' reversal receipt.
                If KH.Kh_Je_Chg(ds.Rows(0).Item("客户编号").ToString, Jsqk_Je, SKje, 0, Qlje) = False Then GoTo err1

                If Cur_Dj_Type <> YwDj_Type.Pf_cjtzd Then

                    '''恢复批发库存、收货库存、客户商品单价库
                    SqlStr = New StringBuilder
                    SqlStr.Append("select [bkid],[数量],[折后单价]  from [批发明细表] ")
                    SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
                    CNmain.RunSql(SqlStr.ToString, SDR)
                    ds = New DataTable
                    ds.Load(SDR)
                    If IsNothing(SDR) = False Then SDR.Close()

                    For i As Integer = 0 To ds.Rows.Count - 1
                        Sl = OC_DbFiledVal_Ret_DecimalVal(ds.Rows(i).Item("数量"))
                        ' Sl holds the stored quantity negated. SPKC_Add below receives the stored
                        ' quantity and Sl; for a stored 10, it gets 10 and -10.
                        Sl = Sl * (-1)
                        '恢复批发库存
                        If SP.SPKC_Add(ds.Rows(i).Item("bkid"), Kc, Sl * (-1), False, False, "", True, Sl) = False Then GoTo err1
                        '记管理批发量变动数组
                        If (Sl * (-1) < 0) And Cur_OffLine_State_Flag = False Then
                            SPKC_Change_Sn_Total = SPKC_Change_Sn_Total + 1
                            ReDim Preserve SPKC_Change_Sn(SPKC_Change_Sn_Total)
                            SPKC_Change_Sn(SPKC_Change_Sn_Total) = ds.Rows(i).Item("bkid")
                        End If

                        '恢复客户商品单价库 流水账结存数量
                        ReDim SP.Pfdj(0)
                        SP.Pfdj(0).Bkid = ds.Rows(i).Item("bkid")
                        SP.Pfdj(0).Khbh = Khbh
                        SP.Pfdj(0).Sl = Sl

                        If SP.Khdj_Chg_SL(SP.Pfdj) = False Then GoTo err1

                    Next

                End If


                '写系统日志
                Sysrec_Add(Now, OC_Curr_Gh, "批发销售-单据作废-单号:" & djbh)


                ' The history entry is always filed under Pf_zsd.
                If Dj_Operation_History_Add(YwDj_Type.Pf_zsd, djbh, "单据作废", "") = False Then GoTo err1

                CNmain.Commit()
                Sp_Kc_Flag = False
                ' This runs after commit with Sp_Kc_Flag cleared, so an exception here does not
                ' roll back the committed void. If no bkid was queued, the array is still Nothing.
                SP.SP_KCSL_cj_proc(SPKC_Change_Sn, Kc)
                MsgBox("作废操作成功！")
                Dj_ZF = True

            End If
        Catch ex As Exception
            ' The rollback happens only if the transaction is still open, so a failure after
            ' commit is reported without undoing the void.
            If Sp_Kc_Flag = True Then CNmain.Rollback()
            MsgBox("单据作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Dj_ZF = False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(SDR) = False Then SDR.Close()
        End Try
        ' Without this exit, the success and Catch paths would fall through into err1.
        Exit Function
' Reached by GoTo from inside the Try, after the Finally block has run. Closing SDR again and
' resetting the cursor repeat what Finally already did.
err1:
        If Sp_Kc_Flag = True Then CNmain.Rollback()
        If IsNothing(SDR) = False Then SDR.Close()
        Me.Cursor = Cursors.Default
        Dj_ZF = False
    End Function

    '检测是否允许负库存
    Private Function Check_kc(ByVal djbh As String, ByVal Work_Type As String) As Boolean
        ' Check_kc reads the warehouse and detail quantities of a stored document into
        ' Check_Kcsl_Bkid and Check_Kcsl_SL, then asks SP.SPKC_Check_FKC whether negative stock
        ' would result.
        Dim OldDR As OleDb.OleDbDataReader = Nothing

        Dim Kc As String = ""
        Dim i As Integer = 0

        ' Returns True without querying for Pf_cjtzd documents.
        If Cur_Dj_Type = YwDj_Type.Pf_cjtzd Then
            Check_kc = True
            Exit Function
        End If


        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select [仓库],[退货] from [批发总表] ")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, OldDR)
            If OldDR.HasRows = False Then
                MsgBox("单据不存在！")
                Check_kc = False
                Exit Function
            Else
                OldDR.Read()
                ' This sets the shared TH_Flag again from the header, as Dj_ZF also does.
                TH_Flag = IIf(OldDR("退货") = "退货", True, False)
                Kc = OldDR("仓库")
                OldDR.Close()
                SqlStr = New StringBuilder
                SqlStr.Append("select [bkid],[数量]  from [批发明细表] ")
                SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
                CNmain.RunSql(SqlStr.ToString, OldDR)

                ' Both arrays are reset to one element, so a document with no detail rows still
                ' passes one default entry to SPKC_Check_FKC.
                ReDim Check_Kcsl_Bkid(0)
                ReDim Check_Kcsl_SL(0)
                i = 0
                Do While OldDR.Read
                    ReDim Preserve Check_Kcsl_Bkid(i)
                    ReDim Preserve Check_Kcsl_SL(i)
                    Check_Kcsl_Bkid(i) = OldDR("bkid")
                    Check_Kcsl_SL(i) = OldDR("数量")
                    i = i + 1
                Loop
                '如果不是作废，需要把数量转为负值。因为检测库存时，负值代表扣库存，正值代表加库存
                If Work_Type <> "作废" Then
                    For j As Integer = 0 To i - 1
                        Check_Kcsl_SL(j) = Check_Kcsl_SL(j) * (-1)
                    Next
                End If


                Dim SP As New Class_SP

                If SP.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, Kc, True) = False Then
                    Check_kc = False
                    Exit Function
                End If
                Check_kc = True
            End If
        Catch ex As Exception
            MsgBox("单据检测负库存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Check_kc = False
        Finally
            ' This also closes the reader on the early exit for a missing document.
            If IsNothing(OldDR) = False Then OldDR.Close()
        End Try
    End Function

#End Region

End Class
