' Imports purchase pre-order headers, wholesale headers and wholesale lines from the old database,
' reading only rows whose 状态 is 有效 and whose 日期 is on or after DTPrq, and passes each row to the
' MyDJ and Class_SP writers. Each import function first counts its rows and appends a progress row
' to the shared dt table shown in dgv. It then updates that row's 进度 cell for each record and
' yields to the UI every 50 records. In the two header imports, a failing record is logged with
' Sysrec_Add and the loop goes on. A failure outside that loop, or any failure in the line import,
' shows a message and returns False. Option Compare Text makes string = tests here ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg

Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

#Region "业务单据"
    ''' <summary>
    '''  订单总表
    ''' </summary>
    Private Function IN_JHyddZB(ByVal olddb As MyDB) As Boolean
        Dim Oledr_zb As System.Data.OleDb.OleDbDataReader = Nothing
        Dim OleDr_Mx As System.Data.OleDb.OleDbDataReader = Nothing
        Dim OleDr_Temp As System.Data.OleDb.OleDbDataReader = Nothing
        Dim Iprt As Integer = 0
        Dim Sstr As New Text.StringBuilder
        Dim Endstr As String
        Try
            If Not IsNothing(OleDr_Mx) Then OleDr_Mx.Close()
            ' The count uses the same status and date filter as the row query, so 总数 matches the
            ' rows read.
            olddb.RunSql("select count(*) as spnum from 进货预订单总表  where 状态 = '有效' and  日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", OleDr_Mx)
            ' The count query always returns one row, so a single Read positions the reader on
            ' spnum.
            OleDr_Mx.Read()
            ' The progress row is appended as the last row of dt, and the loop below always
            ' updates the last grid row, so it must stay last until this import ends.
            dr = dt.NewRow
            dr("项目") = "进货预订单总表"
            dr("总数") = OleDr_Mx("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            '记录单号的分发仓库
            Endstr = "select 进货单编号,min(分发仓库) as ffck from 进货预订单明细表 group by 进货单编号 "
            ' The left join pairs each header with one 分发仓库 of its lines, the lowest name, so a
            ' header whose lines use two warehouses is still read and added once.
            Endstr = "select zb.*,mx.ffck as 分发仓库 from 进货预订单总表 as zb left join (" & Endstr & ") as mx on zb.进货单编号 = mx.进货单编号  where zb.状态 = '有效' and  zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###"
            If Not IsNothing(OleDr_Mx) Then OleDr_Mx.Close()
            olddb.RunSql(Endstr, OleDr_Mx)
            ' Iprt is the count of headers read, shown as 进度 against 总数.
            While OleDr_Mx.Read
                Iprt += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = Iprt
                ' The test holds only when Iprt is a multiple of 50: at 50 it compares 1 with 1,
                ' at 51 it compares 1.02 with 1.
                If Iprt / 50 = Int(Iprt / 50) Then Application.DoEvents()
                ' This inner Try limits a bad header to a log entry, so the remaining headers are
                ' still imported and the function still returns True.
                Try
                    Dim kcd As New MyDJ._DJStruct_Jhd_ZB
                    kcd.djbh = OleDr_Mx("进货单编号").ToString
                    kcd.ck = ""
                    ' A header with no lines gets DBNull from the left join, which ToString turns
                    ' into an empty ck.
                    kcd.ck = OleDr_Mx("分发仓库").ToString
                    kcd.djbz = OleDr_Mx("备注").ToString
                    kcd.drlsh = OC_DbFiledVal_Ret_IntegetVal(OleDr_Mx("当日流水号"))
                    kcd.fkqx_date = OleDr_Mx("付款期限")
                    kcd.gh = OleDr_Mx("工号").ToString
                    kcd.gysbh = OleDr_Mx("供应商编号").ToString
                    kcd.gyslsh = OC_DbFiledVal_Ret_IntegetVal(OleDr_Mx("供应商流水号"))
                    kcd.hjmy = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("合计码洋"))
                    kcd.hjsy = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("合计实洋"))
                    kcd.hjql = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("去零"))
                    kcd.hjsl = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("合计数量"))
                    kcd.hjyfje = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("已付款"))
                    kcd.hjyfzk = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("应付款"))
                    kcd.StoreName = OleDr_Mx("机器编号")            '在导入数据时这个存机器编号
                    kcd.Jqbh = OleDr_Mx("机器编号")
                    kcd.jsfs = OleDr_Mx("银行帐户")
                    ' Joins the day part of 日期 with the clock part of 日期time into one timestamp,
                    ' because the old table keeps them in separate fields.
                    kcd.rq = CDate(CDate(OleDr_Mx("日期")).ToString("yyyy-MM-dd") & " " & CDate(OleDr_Mx("日期time")).ToString("HH:mm:ss"))
                    ' 退货 = 1 marks a return; any other value is imported as an ordinary purchase.
                    kcd.th = IIf(OleDr_Mx("退货") = 1, "退货", "进货")
                    kcd.zf = IIf(OleDr_Mx("状态").ToString = "作废", "作废", "有效")
                    kcd.JgType = "记忆价格"
                    kcd.Dj_Type = WindowsApplication1.YwDj_Type.Jh_zsd
                    kcd.pc = ""
                    ' TJ_Use_hjsl starts equal to the imported total quantity.
                    kcd.TJ_Use_hjsl = kcd.hjsl
                    MyDJ.JHD_ADD_ZB(kcd, WindowsApplication1.YwDj_Type.Jh_ydd)
                Catch ex As Exception
                    ' The reader is still on the failed row here, so its 进货单编号 names the header in
                    ' the log.
                    Sysrec_Add(Now(), OC_Curr_Gh, "导入旧版数据--进货预订单总表--单号:" & OleDr_Mx("进货单编号").ToString & " 失败!")
                End Try
            End While
            Return True
        Catch ex As Exception
            MessageBox.Show("导入进货预订单总表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(Oledr_zb) Then Oledr_zb.Close()
            If Not IsNothing(OleDr_Mx) Then OleDr_Mx.Close()
            If Not IsNothing(OleDr_Temp) Then OleDr_Temp.Close()
        End Try
    End Function
#End Region
#Region "批发单据"

    ''' <summary>
    '''  批发明细表
    ''' </summary>
    Private Function IN_PFMXB(ByVal olddb As MyDB) As Boolean
        Dim kcdtb As New MyDJ._DJStruct_Pfd_MX
        Dim Kcbhb As New Class_SP
        Dim KH As New Class_Kh
        Dim OleDr_Kh As System.Data.OleDb.OleDbDataReader = Nothing
        Dim OleDr_Mx As System.Data.OleDb.OleDbDataReader = Nothing
        Dim OleDr_Temp As System.Data.OleDb.OleDbDataReader = Nothing
        Dim Iprt As Integer = 0
        Dim Sstr As New Text.StringBuilder
        Try
            ' Loads the customer code and name list once into SysVal_Khinfo, so the name lookup
            ' below does not query for each line.
            SysVal_Khinfo = KH.Get_Khxx_To_structBhMc
            If Not IsNothing(OleDr_Mx) Then OleDr_Mx.Close()
            ' The WHERE tests header columns, so lines whose 批发单编号 has no header drop out of both
            ' the count and the row query.
            olddb.RunSql("select count(*) as spnum from 批发明细表 as mx left join  批发总表 as zb on mx.批发单编号=zb.批发单编号 where   zb.状态 = '有效' and  zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", OleDr_Mx)
            OleDr_Mx.Read()
            dr = dt.NewRow
            dr("项目") = "批发明细表"
            dr("总数") = OleDr_Mx("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            If Not IsNothing(OleDr_Mx) Then OleDr_Mx.Close()
            olddb.RunSql("select mx.* from 批发明细表 as mx left join  批发总表 as zb on mx.批发单编号=zb.批发单编号 where   zb.状态 = '有效' and  zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", OleDr_Mx)
            While OleDr_Mx.Read
                Iprt += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = Iprt
                If Iprt / 50 = Int(Iprt / 50) Then Application.DoEvents()

                ' kcdtb is one structure reused for every line; each field used is reassigned on
                ' every pass, so no value from the previous line carries over.
                kcdtb.djbh = OleDr_Mx("批发单编号").ToString
                kcdtb.Bkid = OleDr_Mx("book_id")
                kcdtb.sl = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("数量"))
                kcdtb.zk = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("折扣"))
                kcdtb.zkdj = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("单价"))
                ' dj is the undiscounted price rebuilt from the discounted price. For example, 单价
                ' 7.2 with 折扣 0.8 gives 9; if either is 0, dj is 0 instead of dividing.
                If kcdtb.zk = 0 Or kcdtb.zkdj = 0 Then
                    kcdtb.dj = 0
                Else
                    kcdtb.dj = kcdtb.zkdj / kcdtb.zk
                End If
                kcdtb.pfmy = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("码洋"))
                kcdtb.pfsy = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("实洋"))
                kcdtb.bz = ""                                           '不导入旧版的备注信息
                ' 成本价 holds the line's total cost, so it becomes a unit cost here. For example, 60
                ' over 数量 10 gives cbdj 6, and cbje below stays 60. When 数量 is 0, cbdj keeps the
                ' total.
                kcdtb.cbdj = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("成本价"))
                If Not kcdtb.sl = 0 Then
                    kcdtb.cbdj = kcdtb.cbdj / kcdtb.sl
                End If
                kcdtb.cbje = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("成本价"))
                kcdtb.tcds = 0
                kcdtb.tcje = 0
                kcdtb.Bh = ""
                ' The margin is sales value minus cost. For example, 实洋 72 less cbje 60 gives mlje
                ' 12, which Cmp_Mll turns into a rate against 72.
                kcdtb.mlje = kcdtb.pfsy - kcdtb.cbje
                kcdtb.mll = Cmp_Mll(kcdtb.pfsy, kcdtb.mlje)

                '处理退货单
                If Not IsNothing(OleDr_Temp) Then OleDr_Temp.Close()
                ' The header key is concatenated unquoted, so the comparison is numeric. If no
                ' header is found, the line is still added below, but without any sign change or
                ' stock row.
                olddb.RunSql("select * from 批发总表 where 批发单编号=" & OleDr_Mx("批发单编号"), OleDr_Temp)
                If OleDr_Temp.HasRows Then
                    OleDr_Temp.Read()
                    ' For a return, quantities and amounts become negative, while cbdj, zk, zkdj
                    ' and dj stay positive.
                    If OleDr_Temp("退货") = 1 Then
                        kcdtb.sl = kcdtb.sl * -1
                        kcdtb.pfmy = kcdtb.pfmy * -1
                        kcdtb.pfsy = kcdtb.pfsy * -1
                        kcdtb.cbje = kcdtb.cbje * -1
                        kcdtb.tcje = kcdtb.tcje * -1
                        kcdtb.mlje = kcdtb.mlje * -1
                        kcdtb.mll = kcdtb.mll * -1
                    End If
                End If

                '增加批发单表
                MyDJ.PFD_ADD_MXB(kcdtb, WindowsApplication1.YwDj_Type.Pf_zsd, WindowsApplication1.YwDj_Type.Pf_zsd)

                ' OleDr_Temp is still positioned on the header read above, which supplies the
                ' customer, date, operator and machine number.
                If OleDr_Temp.HasRows Then
                    '写出库单表，这里要得判断OleDr_Temp中的数量是否为负，若为负数则是销售退货
                    Kcbhb.Kcdtb.djbh = kcdtb.djbh
                    Kcbhb.Kcdtb.dwbh = OleDr_Temp("客户编号").ToString
                    Kcbhb.Kcdtb.dwmc = ""
                    ' Matches customer codes without regard to case and keeps the first match; if
                    ' none matches, dwmc stays empty.
                    For i As Integer = 0 To SysVal_Khinfo.GetUpperBound(0)
                        If Kcbhb.Kcdtb.dwbh.ToUpper = SysVal_Khinfo(i).Bh.ToUpper Then
                            Kcbhb.Kcdtb.dwmc = SysVal_Khinfo(i).Mc
                            Exit For
                        End If
                    Next
                    Kcbhb.Kcdtb.rq = CDate(CDate(OleDr_Temp("日期")).ToString("yyyy-MM-dd") & " " & CDate(OleDr_Temp("日期time")).ToString("HH:mm:ss"))
                    Kcbhb.Kcdtb.ywlx = WindowsApplication1.YwDj_Type.Pf_zsd
                    ' The warehouse comes from the line itself, not from the header.
                    Kcbhb.Kcdtb.ck = OleDr_Mx("仓库").ToString
                    Kcbhb.Kcdtb.Bkid = kcdtb.Bkid
                    ' Flips the stored sign for the stock movement. A sale of 5 is stored as 5 and
                    ' goes out as -5; a return stored as -5 goes back in as 5. je and cbje follow
                    ' the same rule.
                    Kcbhb.Kcdtb.sl = kcdtb.sl * -1     '存时已对负数进行处理，此处再*-1
                    Kcbhb.Kcdtb.Zk = kcdtb.zk
                    Kcbhb.Kcdtb.Dj = kcdtb.zkdj
                    Kcbhb.Kcdtb.je = kcdtb.pfsy * -1 '存时已对负数进行处理
                    Kcbhb.Kcdtb.cbdj = kcdtb.cbdj
                    Kcbhb.Kcdtb.cbje = kcdtb.cbje * -1 '存时已对负数进行处理
                    Kcbhb.Kcdtb.gh = OleDr_Temp("工号").ToString
                    Kcbhb.Kcdtb.Ywy = ""
                    Kcbhb.Kcdtb.Tcje = 0
                    Kcbhb.Kcdtb.StoreName = OleDr_Temp("机器编号").ToString
                    Kcbhb.Kcdtb.Jqbh = OleDr_Temp("机器编号").ToString
                    ' Each line that has a header adds exactly one stock row.
                    Kcbhb.kcdtb_add(Kcbhb.Kcdtb)
                End If

            End While
            Return True
        Catch ex As Exception
            MessageBox.Show("导入批发明细表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(OleDr_Kh) Then OleDr_Kh.Close()
            If Not IsNothing(OleDr_Mx) Then OleDr_Mx.Close()
            If Not IsNothing(OleDr_Temp) Then OleDr_Temp.Close()
        End Try
    End Function


    ''' <summary>
    '''  批发总表
    ''' </summary>
    Private Function IN_PFZB(ByVal olddb As MyDB) As Boolean
        Dim Oledr_zb As System.Data.OleDb.OleDbDataReader = Nothing
        Dim OleDr_Temp As System.Data.OleDb.OleDbDataReader = Nothing
        Dim OleDr_Mx As System.Data.OleDb.OleDbDataReader = Nothing
        Dim OleDr_Kh As System.Data.OleDb.OleDbDataReader = Nothing
        Dim Iprt As Integer = 0
        Dim Sstr As New Text.StringBuilder
        Dim Endstr As String
        Try
            If Not IsNothing(OleDr_Mx) Then OleDr_Mx.Close()
            ' Uses the same status and date filter as the joined header query below, so 总数 matches
            ' the rows processed.
            olddb.RunSql("select count(*) as spnum from 批发总表  where  状态 = '有效' and  日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", OleDr_Mx)
            OleDr_Mx.Read()
            dr = dt.NewRow
            dr("项目") = "批发总表"
            dr("总数") = OleDr_Mx("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            '记录单号的所用仓库
            Endstr = "select 批发单编号,min(仓库) as ffck from 批发明细表 group by 批发单编号 "
            ' The left join pairs each header with one 仓库 of its lines, the lowest name, so a header
            ' spread over two warehouses is added once, and a header with no lines gets an empty ck
            ' through ToString.
            Endstr = "select zb.*,mx.ffck as 仓库 from 批发总表 as zb left join (" & Endstr & ") as mx on zb.批发单编号 = mx.批发单编号  where  zb.状态 = '有效' and  zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###"

            If Not IsNothing(OleDr_Mx) Then OleDr_Mx.Close()
            olddb.RunSql(Endstr, OleDr_Mx)
            ' Progress and the UI yield work the same way as in the purchase header import: 进度
            ' counts headers, with DoEvents on every 50th.
            While OleDr_Mx.Read
                Iprt += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = Iprt
                If Iprt / 50 = Int(Iprt / 50) Then Application.DoEvents()
                Try
                    Dim kcd As New MyDJ._DJStruct_Pfd_ZB

                    kcd.djbh = OleDr_Mx("批发单编号").ToString
                    kcd.ck = ""
                    '仓库名字要按单号在分录单表中取
                    kcd.ck = OleDr_Mx("仓库").ToString
                    kcd.djbz = OleDr_Mx("备注").ToString
                    kcd.drlsh = OC_DbFiledVal_Ret_IntegetVal(OleDr_Mx("当日流水号"))
                    kcd.skqx_date = OleDr_Mx("收款期限")
                    kcd.gh = OleDr_Mx("工号").ToString
                    kcd.khbh = OleDr_Mx("客户编号").ToString
                    kcd.khlsh = OC_DbFiledVal_Ret_IntegetVal(OleDr_Mx("客户流水号"))
                    kcd.hjmy = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("合计码洋"))
                    kcd.hjsy = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("合计实洋"))
                    kcd.hjql = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("去零"))
                    kcd.hjsl = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("合计数量"))
                    kcd.hjysje = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("已收款"))
                    kcd.hjyszk = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("应收款"))
                    kcd.StoreName = OleDr_Mx("机器编号").ToString            '在导入数据时这个存机器编号
                    kcd.Jqbh = OleDr_Mx("机器编号").ToString
                    kcd.jsfs = OleDr_Mx("银行帐户").ToString
                    kcd.rq = CDate(CDate(OleDr_Mx("日期")).ToString("yyyy-MM-dd") & " " & CDate(OleDr_Mx("日期time")).ToString("HH:mm:ss"))
                    ' The 退货 text is compared with the number 1, so "1" marks a sale return and
                    ' anything else a sale.
                    kcd.th = IIf(OleDr_Mx("退货").ToString = 1, "退货", "销售")
                    kcd.zf = IIf(OleDr_Mx("状态").ToString = "作废", "作废", "有效")
                    kcd.ywy = ""
                    kcd.hjcbje = OC_DbFiledVal_Ret_DecimalVal(OleDr_Mx("合计成本价"))
                    kcd.hjtcje = 0
                    kcd.TJ_Use_hjsl = kcd.hjsl
                    kcd.Pc = ""
                    kcd.Chfs = ""
                    '下面开始送货信息部分
                    kcd.SHXX_dz = ""
                    kcd.SHXX_lxr = ""
                    kcd.SHXX_dh = ""
                    kcd.SHXX_sj = ""
                    kcd.WLXX_fhsj = ""
                    kcd.WLXX_dh = ""
                    kcd.WLXX_gs = ""
                    kcd.WLXX_bz = ""
                    kcd.WLXX_qssj = ""
                    kcd.WLXX_qsr = ""

                    kcd.SjDkrq = ""
                    kcd.Prn_times = 0
                    kcd.Prn_DateTime_Str = ""

                    If Not IsNothing(OleDr_Temp) Then OleDr_Temp.Close()
                    CNmain.RunSql("select sum(毛利金额) as hjmlje from 批发明细表 where 单据编号='" & kcd.djbh.Replace("'", "''") & "'", OleDr_Temp)
                    OleDr_Temp.Read()
                    kcd.hjmlje = OC_DbFiledVal_Ret_DecimalVal(OleDr_Temp("hjmlje"))
                    ' The header margin is total 实洋 minus total cost. For example, 500 less 420
                    ' gives hjmlje 80, which Cmp_Mll turns into the rate.
                    kcd.hjmlje = kcd.hjsy - kcd.hjcbje
                    kcd.hjmll = Cmp_Mll(kcd.hjsy, kcd.hjmlje)
                    ' For returns, only quantity, commission and margin fields are negated; hjmy,
                    ' hjsy, hjcbje and the received amount keep the stored sign.
                    If kcd.th = "退货" Then
                        kcd.hjsl = kcd.hjsl * -1
                        kcd.hjtcje = kcd.hjtcje * -1
                        kcd.hjmlje = kcd.hjmlje * -1
                        kcd.hjmll = kcd.hjmll * -1
                    End If
                    kcd.Dj_Type = WindowsApplication1.YwDj_Type.Pf_zsd
                    kcd.JgType = "记忆价格"
                    ' The header is written before the 有效 check, so a header is added whether or
                    ' not a Crjjr entry follows.
                    MyDJ.PFD_ADD_ZB(kcd, WindowsApplication1.YwDj_Type.Pf_zsd, False)
                    ' Each 有效 header also adds a Crjjr entry carrying the received amount 已收款 as
                    ' je, along with the header's date, payment account, operator and machine
                    ' number.
                    If kcd.zf = "有效" Then
                        MyDJ.Crjjr_Add(New MyDJ._DJStruct_Crjjr With {.DjType = WindowsApplication1.YwDj_Type.Pf_zsd, .DjType_djbh = kcd.djbh, .gh = kcd.gh, .Hykh = "", .je = kcd.hjysje, .StoreName = kcd.StoreName, .Jsfs = kcd.jsfs, .Rq = CDate(kcd.rq), .Ywy = kcd.ywy, .Bz = kcd.djbz, .Jqbh = kcd.Jqbh, .Jsr = ""})
                    End If
                Catch ex As Exception
                    ' The failure is logged under the header's 批发单编号 and the loop continues with
                    ' the next header.
                    Sysrec_Add(Now(), OC_Curr_Gh, "导入旧版数据--批发总表--单号:" & OleDr_Mx("批发单编号").ToString & " 失败!")
                End Try
            End While
            ' Returns True even when some headers were only logged as failed.
            Return True
        Catch ex As Exception
            MessageBox.Show("导入批发总表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(Oledr_zb) Then Oledr_zb.Close()
            If Not IsNothing(OleDr_Temp) Then OleDr_Temp.Close()
            If Not IsNothing(OleDr_Mx) Then OleDr_Mx.Close()
            If Not IsNothing(OleDr_Kh) Then OleDr_Kh.Close()
        End Try
    End Function
#End Region

End Class
