' Voids a purchase receipt in one database transaction once the user confirms. The header in 进货总表
' is loaded, and a missing or already voided document is refused. For types other than jh_cjtzd,
' Check_kc then confirms that stock can absorb the reversal. The steps that follow remove
' stock-change records, mark the header voided, post a negating payment document and reverse the
' supplier account. For types other than jh_cjtzd, each detail line's cost, stock, supplier
' quantity and total purchase quantity are also reversed. A failed step leaves the Try through
' Exit Try and reaches Exit_FC, which rolls back, and Catch rolls back on exceptions.
Option Compare Text

Imports System.Data.OleDb
Imports System.Text
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyProg

Partial Public Class Frmjh
    Inherits System.Windows.Forms.Form

#Region "作废"


    ''' <summary>
    ''' Returns True only after the commit. It returns False on cancel, a missing or already voided
    ''' document, any failed step, or an exception.
    ''' </summary>
    Public Function Dj_ZF(ByVal djbh As String) As Boolean

        If MsgBox("您确认要对单据:" & djbh & " 进行作废吗？", MsgBoxStyle.YesNo) = vbNo Then Return False


        Dim OleDbDr As OleDbDataReader = Nothing
        Dim SP_Mdl As New Class_SP



        '提取进货单信息
        Dim djck As String = ""
        ' SP_Sl and SP_Cbj are reused for every detail row in the loop below.
        Dim SP_Sl As Decimal = Decimal.Zero

        Dim SP_Cbj As Decimal = Decimal.Zero

        Dim djrq As Date = Now
        Dim GYS_BH As String

        Dim zbDt As New DataTable

        Me.Cursor = Cursors.WaitCursor '设置为等待形状光标 

        ' The confirmation happens outside the transaction, so returns before this point need no
        ' rollback.
        CNmain.BeginTransaction()

        Try


            '更新单据状态
            SqlStr = New StringBuilder
            SqlStr.Append("select 单据编号,日期,业务类型,[供应商编号],[作废],[退货],[仓库],合计实洋,已付款,去零,门店名称,结算方式 from [进货总表] ")
            ' Doubling apostrophes keeps the number inside the SQL literal, so AB'C is sent as
            ' 'AB''C'.
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, OleDbDr)
            ' Nothing has been written yet, but the open transaction is still rolled back before
            ' the message.
            If OleDbDr.HasRows = False Then
                Me.Cursor = Cursors.Default  '设置为箭头 
                CNmain.Rollback()
                MsgBox("单据不存在，不能作废！")
                Return False
            End If

            zbDt = New DataTable
            ' Load consumes the reader, and all later header values come from Rows(0) of this
            ' table.
            zbDt.Load(OleDbDr)
            If Not IsNothing(OleDbDr) Then OleDbDr.Close()

            If zbDt.Rows(0)("作废") = "作废" Then
                Me.Cursor = Cursors.Default  '设置为箭头 
                CNmain.Rollback()
                MsgBox("单据已经是作废状态，不能再次作废！")
                Return False
            End If

            ' TH_Flag and Cur_Dj_Type are form-level fields shared with Check_kc, which reads
            ' Cur_Dj_Type, so they must be set before it is called.
            TH_Flag = IIf(zbDt.Rows(0)("退货") = "退货", True, False)

            djrq = zbDt.Rows(0)("日期")
            djck = zbDt.Rows(0)("仓库")
            GYS_BH = zbDt.Rows(0)("供应商编号")
            Cur_Dj_Type = zbDt.Rows(0)("业务类型")
            '检测该单的库存
            If Cur_Dj_Type <> YwDj_Type.jh_cjtzd Then
                ' Exit Try runs the Finally block, which restores the cursor and closes the
                ' reader, and then falls through to Exit_FC for the rollback.
                If Not Check_kc(djbh, "作废") Then Exit Try
            End If
            Dim Dec_He_SYJE As Decimal = OC_DbFiledVal_Ret_DecimalVal(zbDt.Rows(0)("合计实洋"))
            Dim Dec_YFkje As Decimal = OC_DbFiledVal_Ret_DecimalVal(zbDt.Rows(0)("已付款"))
            Dim Dec_Qlje As Decimal = OC_DbFiledVal_Ret_DecimalVal(zbDt.Rows(0)("去零"))
            ' Negating the totals lets the payment document and the supplier change cancel the
            ' original, so 500, 300 and 2 become -500, -300 and -2.
            Dec_He_SYJE = Dec_He_SYJE * -1
            Dec_YFkje = Dec_YFkje * -1
            Dec_Qlje = Dec_Qlje * -1

            '库存变动
            If Not SP_Mdl.kcdtb_del(djbh, YwDj_Type.Jh_zsd) Then Exit Try

            '更新单据状态
            SqlStr = New StringBuilder
            SqlStr.Append("update [进货总表] set [作废]='" & YwDj_Zt.ZFDJ & "'")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString)

            '新增付款单
            Dim Fkd_zb As Mdl_金额_收款单_付款单._DJStruct_Fkd_ZB
            Dim Fkd_mx As Mdl_金额_收款单_付款单._DJStruct_Fkd_mx
            Fkd_zb = New Mdl_金额_收款单_付款单._DJStruct_Fkd_ZB
            Fkd_zb.djbh = ""
            Fkd_zb.Bz = "作废单据"
            Fkd_zb.DjType = Cur_Dj_Type
            Fkd_zb.DjType_djbh = zbDt.Rows(0)("单据编号").ToString
            Fkd_zb.DwType = YwDj_DwType.Gys
            Fkd_zb.DwType_Dwbh = zbDt.Rows(0)("供应商编号").ToString
            Fkd_zb.DjJe = Dec_He_SYJE
            Fkd_zb.Fkje = Dec_YFkje
            Fkd_zb.Qlje = Dec_Qlje
            Fkd_zb.Dec_YFkje = Decimal.Zero
            Fkd_zb.StoreName = zbDt.Rows(0)("门店名称").ToString
            Fkd_zb.Jsfs = zbDt.Rows(0)("结算方式").ToString '结算方式
            ' The payment document takes the date shown on the form's picker, not the receipt's
            ' own 日期.
            Fkd_zb.Rq = Me.DTPrq.Value
            Fkd_zb.Jqbh = OC_Curr_jqbh
            Fkd_zb.ZF_state = YwDj_Zt.YXDJ
            Fkd_zb.cz_bz = ""

            Fkd_mx.djbh = ""
            Fkd_mx.Xh = 1
            Fkd_mx.Rq = Fkd_zb.Rq
            Fkd_mx.Fkqx = ""
            Fkd_mx.Zje = Fkd_zb.DjJe
            Fkd_mx.Sou_Qkje = Fkd_zb.DjJe
            Fkd_mx.BcFkje = Fkd_zb.Fkje
            Fkd_mx.BcQlje = Fkd_zb.Qlje
            ' With the example figures this gives -500 - (-300) - (-2) = -198, the negative of the
            ' balance the receipt left outstanding.
            Fkd_mx.New_Qkje = Fkd_mx.Zje - Fkd_mx.BcFkje - Fkd_mx.BcQlje
            Fkd_mx.Ywlx = Fkd_zb.DjType
            Fkd_mx.Ywlx_djbh = Fkd_zb.DjType_djbh
            Dim Tmp_Err_Str As String = Fkd_Add(Fkd_zb, New Mdl_金额_收款单_付款单._DJStruct_Fkd_mx() {Fkd_mx})
            ' An empty string returned by Fkd_Add aborts through the rollback path.
            If Tmp_Err_Str = "" Then Exit Try

            '帐目变动
            If Not GYS.Gys_Je_Chg(zbDt.Rows(0)("供应商编号").ToString, Dec_He_SYJE, Dec_YFkje, Decimal.Zero, Dec_Qlje) Then Exit Try


            '检测若是厂家退补单，则单本书 不要进行 库存、品名 文件的变动
            If Cur_Dj_Type <> YwDj_Type.jh_cjtzd Then '厂家退补单时不操作品名及库存文件

                '清空库存变动后，再进行品名文件变动
                '========计算平均成本价======
                SqlStr = New StringBuilder
                SqlStr.Append("select [bkid],[数量],[折后单价] from [进货明细表] ")
                SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
                CNmain.RunSql(SqlStr.ToString, OleDbDr)
                zbDt = New DataTable
                zbDt.Load(OleDbDr)
                If Not IsNothing(OleDbDr) Then OleDbDr.Close()

                Dim rowindex As Integer

                ' In each detail row the quantity is negated and the discounted price stays
                ' positive, so a row of 10 at 8.5 is passed on as -10 at 8.5.
                For rowindex = 0 To zbDt.Rows.Count - 1 '循环读取每一行
                    SP_Sl = OC_DbFiledVal_Ret_DecimalVal(zbDt.Rows(rowindex)("数量"))
                    SP_Cbj = OC_DbFiledVal_Ret_DecimalVal(zbDt.Rows(rowindex)("折后单价"))
                    SP_Sl = SP_Sl * -1

                    ' Cost is adjusted before stock within each row, and a False from either call
                    ' abandons the whole void.
                    If Not SP_Mdl.SP_Chg_CBJ(zbDt.Rows(rowindex)("bkid"), SP_Sl, SP_Cbj, False) Then Exit Try
                    If Not SP_Mdl.SPKC_Add(zbDt.Rows(rowindex)("bkid"), djck, SP_Sl, True, False, "", False, Decimal.Zero) Then Exit Try

                    '更新供应商进货价
                    ReDim SP_Mdl.Jhdj(0)
                    ' Jhdj is redimensioned to a single element on every iteration, so
                    ' Gysdj_Chg_SL only ever sees the current row.
                    SP_Mdl.Jhdj(0).Bkid = zbDt.Rows(rowindex)("bkid")
                    SP_Mdl.Jhdj(0).Gysbh = GYS_BH
                    SP_Mdl.Jhdj(0).Sl = SP_Sl
                    If Not SP_Mdl.Gysdj_Chg_SL(SP_Mdl.Jhdj) Then Exit Try
                    If Not SP_Mdl.SP_Chg_TotalJhSL(zbDt.Rows(rowindex)("bkid"), SP_Sl) Then Exit Try

                Next
            End If

            '记录操作
            Sysrec_Add(Now, OC_Curr_Gh, "采购进货-单据作废-单号:" & djbh)
            ' The history entry is written inside the transaction, so if it fails everything done
            ' above is rolled back.
            If Not Dj_Operation_History_Add(YwDj_Type.Jh_zsd, djbh, "单据作废", "") Then Exit Try

            CNmain.Commit()
            MsgBox("作废操作成功！")

            Return True

        Catch ex As Exception
            ' Finally still runs after this, resetting the cursor and closing any open reader.
            CNmain.Rollback()

            MsgBox("单据作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default  '设置为箭头 

            If Not IsNothing(OleDbDr) Then OleDbDr.Close()
        End Try

' This label is reached only by leaving the Try through Exit Try, because every other path inside
' it returns.
Exit_FC:    '对应Rollback 的跳出
        CNmain.Rollback()
        If Not IsNothing(OleDbDr) Then OleDbDr.Close()
        Me.Cursor = Cursors.Default  '设置为箭头
        Return False
    End Function

    '检测该单据 可作废数量
    Private Function Check_kc(ByVal djbh As String, ByVal Work_Type As String) As Boolean
        ' Cur_Dj_Type must already hold the receipt's type, which Dj_ZF sets before calling this.
        If Cur_Dj_Type = YwDj_Type.jh_cjtzd Then Return True '厂家退补单时跳过

        Dim OleDbDr As OleDbDataReader = Nothing

        '提取进货单信息

        Dim djck As String = ""
        Dim XjRowMaxIndex As Integer = 0

        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select [仓库],[退货] from [进货总表] ")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, OleDbDr)
            If OleDbDr.HasRows = False Then
                MsgBox("单据不存在！")
                Return False
            End If

            ' Only the first header row is read, which supplies the warehouse and the 退货 flag.
            OleDbDr.Read()
            TH_Flag = IIf(OleDbDr.Item("退货") = "退货", True, False)
            djck = OleDbDr.Item("仓库")

            OleDbDr.Close()

            '提取单据细节
            SqlStr = New StringBuilder
            SqlStr.Append("select [bkid],[数量]  from [进货明细表] ")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")

            CNmain.RunSql(SqlStr.ToString, OleDbDr)

            ' The arrays are reset to one element, so a receipt with no detail rows passes a
            ' single default entry to the stock check.
            ReDim Check_Kcsl_Bkid(0)
            ReDim Check_Kcsl_SL(0)
            XjRowMaxIndex = 0
            Do While OleDbDr.Read()
                ' Both arrays grow by one slot per detail row and stay index-aligned, bkid with
                ' quantity.
                ReDim Preserve Check_Kcsl_Bkid(XjRowMaxIndex)
                ReDim Preserve Check_Kcsl_SL(XjRowMaxIndex)
                Check_Kcsl_Bkid(XjRowMaxIndex) = OleDbDr.Item("bkid")
                Check_Kcsl_SL(XjRowMaxIndex) = OleDbDr.Item("数量")
                XjRowMaxIndex += 1
            Loop

            '作废时，将对应数量转为负数后进行检测
            If Work_Type = "作废" Then
                For ix As Integer = 0 To XjRowMaxIndex - 1
                    Check_Kcsl_SL(ix) = Check_Kcsl_SL(ix) * -1
                Next
            End If

            '检查是否有负库存
            Dim SP_Mdl As New Class_SP
            ' SPKC_Check_FKC checks every bkid and quantity pair against the warehouse djck, and a
            ' False result blocks the void.
            If Not SP_Mdl.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, djck, True) Then Return False

            Return True

        Catch ex As Exception

            MsgBox("单据检测负库存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            ' The reader may already be closed at this point, and closing it again is harmless.
            If Not IsNothing(OleDbDr) Then OleDbDr.Close()
        End Try


    End Function

#End Region

End Class
