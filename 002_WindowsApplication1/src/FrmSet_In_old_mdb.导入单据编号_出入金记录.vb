' Copies data from the old database passed in as olddb into the tables reached through CNmain and
' the module routines, with one import function per source table. Each function first appends a
' row to the form's shared dt table (item name, total, progress) and moves dgv to it, then reads
' the source with an OleDbDataReader and advances that row's 进度 cell as records are processed. The
' cash, income and expense imports filter by the date in DTPrq, while the rental import takes
' every row. Each function shows a message box and returns False on any exception, and its Finally
' block closes the readers it opened. Option Compare Text makes the string comparisons below,
' including Select Case on 内容, case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyFrm
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.Mdl_数据库相关
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.MyProg.Main1
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyProg
Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

#Region "导入单据编号定义"
    ''' <summary>
    ''' Carries the document-number counters over from the single row of the old 编号表 into 单据编号定义 and
    ''' 当日流水号.
    ''' </summary>
    Private Function IN_djbh(olddb As MyDB) As Boolean
        Dim djbhdefDr As OleDbDataReader = Nothing
        Dim spdr As OleDbDataReader = Nothing
        Dim i As Integer = 0
        Try

            ' Counter import is one step, so the progress row is written as already complete (1 of
            ' 1).
            dr = dt.NewRow
            dr("项目") = "单据编号定义"
            dr("总数") = 1
            dr("进度") = 1
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0) : Application.DoEvents()

            olddb.RunSql("select * from 编号表", spdr)


            ' An empty 编号表 counts as success and leaves every counter unchanged.
            If spdr.HasRows = False Then
                Return True
            End If


            ' Only the first row of 编号表 is used.
            spdr.Read()

            '----------------------
            '单据编号定义
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & spdr("新盘点编号") - 1 & " where 单据类型='盘点单'")
            ' For 盘点单, 转仓单 and 零售单 the old value is reduced by one before it is stored as 当前流水号,
            ' so 新转仓单编号 = 120 stores 119.
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & spdr("新转仓单编号") - 1 & " where 单据类型='转仓单'")
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & spdr("新零售单编号") - 1 & " where 单据类型='零售单'")
            ' From here on the old values are converted with CLng and stored without adjustment.
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & CLng(spdr("新批发单总编号")) & " where 单据类型='批发单'")
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & CLng(spdr("新批发预订单总编号")) & " where 单据类型='批发待审核单'")
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & CLng(spdr("新进货单总编号")) & " where 单据类型='进货单'")
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & CLng(spdr("新进货预订单总编号")) & " where 单据类型='进货待审核单'")
            ' The member top-up counter goes through the helper and is raised to at least 1, so a
            ' stored 0 or a negative value becomes 1.
            Dim num As Integer = OC_DbFiledVal_Ret_IntegetVal(spdr("新充值单编号"))
            If num <= 0 Then num = 1
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & num & " where 单据类型='会员充值单'")
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & CLng(spdr("收款单单据编号")) & " where 单据类型='收款单'")
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & CLng(spdr("付款单单据编号")) & " where 单据类型='付款单'")

            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & CLng(spdr("费用支出单编号")) & " where 单据类型='费用支出'")
            CNmain.RunSql("update 单据编号定义 set 当前流水号=" & CLng(spdr("其它收入单编号")) & " where 单据类型='其它收入'")

            '当日流水号
            CNmain.RunSql("update 当日流水号 set 进货当日流水号=" & CLng(spdr("新进货单当日流水号")))
            ' The 当日流水号 updates have no WHERE clause, so they apply to every row of that table; a
            ' date column that IsDate rejects falls back to Now before formatting with
            ' OC_format_DateTime.
            Dim rq As DateTime
            rq = Now : If IsDate(spdr("新进货单当日流水号日期")) = True Then rq = spdr("新进货单当日流水号日期")
            CNmain.RunSql("update 当日流水号 set 进货日期='" & rq.ToString(OC_format_DateTime) & "'")
            CNmain.RunSql("update 当日流水号 set 批发当日流水号=" & CLng(spdr("新批发单当日流水号")))
            rq = Now : If IsDate(spdr("新批发单当日流水号日期")) = True Then rq = spdr("新批发单当日流水号日期")
            CNmain.RunSql("update 当日流水号 set 批发日期='" & rq.ToString(OC_format_DateTime) & "'")


            Return True
        Catch ex As Exception
            MessageBox.Show("导入单据编号定义失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(djbhdefDr) Then djbhdefDr.Close()
            If Not IsNothing(spdr) Then spdr.Close()
        End Try


    End Function
#End Region
#Region "导入出入金记录"
    ''' <summary>
    ''' Imports cash-in/cash-out records dated on or after DTPrq, mapping each one to a
    ''' _DJStruct_Crjjr and saving it through Crjjr_Add.
    ''' </summary>
    Private Function IN_crjjr(olddb As MyDB) As Boolean
        Dim crjjrdr As OleDbDataReader = Nothing
        Dim olddr As OleDbDataReader = Nothing
        Dim i As Integer = 0
        Dim djbh As String = ""
        Try

            If Not IsNothing(olddr) Then olddr.Close()

            ' The count query supplies the 总数 shown in the progress row; its filter text is built
            ' by concatenating the DTPrq value formatted with OC_format_DateTime.
            olddb.RunSql("select count(*) as spnum from 出入金记录 where 时间 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", olddr)

            olddr.Read()
            dr = dt.NewRow
            dr("项目") = "出入金记录"
            dr("总数") = olddr("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0) : Application.DoEvents()


            ' The count reader has to be closed before the same variable is reused for the record
            ' query.
            If Not IsNothing(olddr) Then olddr.Close()

            olddb.RunSql("select * from 出入金记录 where 时间 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", olddr)
            '打开数据表
            While olddr.Read = True
                i = i + 1 : dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = i
                ' Yields to the UI only on multiples of 50: i = 100 gives 2 = 2, while i = 101
                ' gives 2.02 ≠ 2.
                If i / 50 = Int(i / 50) Then Application.DoEvents()
                Dim DjInfo As New Mdl_金额_收款单_付款单._DJStruct_Crjjr
                ' Takes the date part from 时间 and the time part from 时间time, joining them into one
                ' timestamp.
                DjInfo.Rq = CDate(CDate(olddr("时间")).ToString("yyyy-MM-dd") & " " & CDate(olddr("时间time")).ToString("HH:mm:ss"))
                DjInfo.DjType_djbh = olddr("零售单号").ToString
                DjInfo.gh = olddr("工号").ToString
                ' Both StoreName and Jqbh take the old machine number.
                DjInfo.StoreName = olddr("机器编号").ToString
                DjInfo.Jqbh = olddr("机器编号").ToString
                DjInfo.Hykh = olddr("会员卡号").ToString
                DjInfo.Jsfs = olddr("结算方式").ToString
                DjInfo.Ywy = ""
                DjInfo.Bz = olddr("备注").ToString
                DjInfo.Jsr = ""
                ' Sales and returns become 零售单 with je = 入金 − 出金, so a return with 入金 0 and 出金 25
                ' gives −25.
                Select Case olddr("内容")
                    Case "销售"
                        DjInfo.DjType = "零售单"
                        DjInfo.je = olddr("入金") - olddr("出金")
                    Case "退货"
                        DjInfo.DjType = "零售单"
                        DjInfo.je = olddr("入金") - olddr("出金")
                    Case "出金"
                        DjInfo.DjType = "出金"
                        ' Cash-out amounts are stored as negative values.
                        DjInfo.je = olddr("出金") * -1
                    Case "入金"
                        DjInfo.DjType = "入金"
                        DjInfo.je = olddr("入金")
                    Case "会员充值"
                        DjInfo.DjType = "会员充值单"
                        DjInfo.je = olddr("入金")
                End Select
                ' Called for every row, including rows whose 内容 matches no case; those keep the
                ' structure's default DjType and je.
                Crjjr_Add(DjInfo)
            End While
            Return True
        Catch ex As Exception
            MessageBox.Show("导入出入金记录失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(crjjrdr) Then crjjrdr.Close()
            If Not IsNothing(olddr) Then olddr.Close()
        End Try

    End Function
#End Region


    '-----------------------------------------------------
#Region "导入租借记录"
    ''' <summary>
    ''' Imports every old rental record as a rental document through BKZJ_ADD, then posts a one-unit
    ''' stock decrease and a stock-ledger line for the rented book.
    ''' </summary>
    Private Function IN_zjjrb(olddb As MyDB) As Boolean
        Dim zjjrbdr As OleDbDataReader = Nothing
        Dim olddr As OleDbDataReader = Nothing
        Dim i As Integer = 0
        Dim djbh As String = ""
        ' Starts at -1 so that the first row gets sequence 0 in ZJid.
        Dim jishu As Integer = -1
        Dim SP As New Class_SP
        Dim crkjejsum As Decimal
        Try


            If Not IsNothing(olddr) Then olddr.Close()


            ' No date filter is applied, unlike the cash, income and expense imports.
            olddb.RunSql("select count(*) as spnum from 租借记录表 ", olddr)

            olddr.Read()
            dr = dt.NewRow
            dr("项目") = "租借记录表"
            dr("总数") = olddr("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0) : Application.DoEvents()


            If Not IsNothing(olddr) Then olddr.Close()


            olddb.RunSql("select * from 租借记录表 ", olddr)

            '打开数据表
            While olddr.Read = True
                i = i + 1 : dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = i
                If i / 50 = Int(i / 50) Then Application.DoEvents()

                jishu = jishu + 1

                Dim DJ1 As New Mdl_金额_收款单_付款单._DJStruct_Zj
                ' ZJid is the rental date and time as 14 digits (yyyyMMddHHmmss), then the current
                ' millisecond without padding (7 gives "7"), then jishu padded to three digits (0
                ' gives "000").
                DJ1.ZJid = CDate(CDate(olddr("租借日期")).ToString("yyyy-MM-dd") & " " & CDate(olddr("租借日期time")).ToString("HH:mm:ss")).ToString("yyyyMMddHHmmss") & Date.Now.Millisecond & jishu.ToString("000")
                DJ1.ZJck = olddr("出货仓库")
                DJ1.ZJrq = CDate(olddr("租借日期")).ToString(OC_format_Date)
                ' A non-empty member card number marks the rental as a member rental (ZJ_hy);
                ' otherwise it is ZJ_sk.
                DJ1.ZJobject = IIf(olddr("会员卡号") <> "", YwDj_DwType.ZJ_hy, YwDj_DwType.ZJ_sk)
                DJ1.ZJmc = olddr("会员卡号")
                DJ1.ZJstorename = OC_Curr_StoreName
                DJ1.ZJjsfs = "现金"
                DJ1.bkid = olddr("book_id")
                DJ1.zj = olddr("每天租金")
                DJ1.zq = 1
                DJ1.cqzj = olddr("超期租金")
                DJ1.yj = olddr("押金")
                DJ1.Bz = "旧系统导入"
                ' The GH fields are left blank or zero.
                DJ1.GHck = ""
                DJ1.GHrq = ""
                DJ1.GHstorename = ""
                DJ1.GHjsfs = ""
                DJ1.GHzj = 0
                DJ1.Sszj = 0
                ' If BKZJ_ADD fails, the function returns False without a message, and the
                ' remaining rows are not imported.
                If BKZJ_ADD(DJ1) = False Then Return False



                ' Quantity is 1 and unit price is 0, so hje and every amount posted below are 0.
                crkjejsum = 1
                Dim hdj As Decimal = 0
                Dim hje As Decimal = crkjejsum * hdj
                '开始处理库存度
                If SP.SPKC_Add(DJ1.bkid, DJ1.ZJck, -1 * crkjejsum, True, False, "", False, 0) = False Then Return False
                ' SP.Kcdtb is one shared record overwritten on each row; its djbh is set to ZJid,
                ' which links the ledger line to the rental just added.
                SP.Kcdtb.djbh = DJ1.ZJid
                SP.Kcdtb.dwbh = ""
                SP.Kcdtb.dwmc = ""
                ' The ledger date comes from DTPrq, not from the rental date.
                SP.Kcdtb.rq = DTPrq.Value.ToString(OC_format_DateTime)
                SP.Kcdtb.ywlx = YwDj_Type.Zj
                SP.Kcdtb.ck = DJ1.ZJck
                SP.Kcdtb.Bkid = DJ1.bkid
                SP.Kcdtb.sl = -1
                SP.Kcdtb.Dj = hdj
                SP.Kcdtb.Zk = crkjejsum
                SP.Kcdtb.Zhdj = hdj
                SP.Kcdtb.je = hje * -1
                SP.Kcdtb.cbdj = hdj
                SP.Kcdtb.cbje = hje * -1
                SP.Kcdtb.gh = OC_Curr_Gh
                SP.Kcdtb.Ywy = ""
                SP.Kcdtb.Tcje = 0
                SP.Kcdtb.StoreName = OC_Curr_StoreName
                SP.Kcdtb.Jqbh = OC_Curr_jqbh
                If SP.kcdtb_add(SP.Kcdtb) = False Then Return False

            End While
            Return True
        Catch ex As Exception
            MessageBox.Show("导入租借记录表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(zjjrbdr) Then zjjrbdr.Close()
            If Not IsNothing(olddr) Then olddr.Close()
        End Try

    End Function
#End Region

#Region "导入其它收入"
    ''' <summary>
    ''' Imports other-income records dated on or after DTPrq through QTSLD_Add, one record per call.
    ''' </summary>
    Private Function IN_Qtsl(olddb As MyDB) As Boolean
        Dim qtsldr As OleDbDataReader = Nothing
        Dim olddr As OleDbDataReader = Nothing
        Dim i As Integer = 0
        Try


            If Not IsNothing(olddr) Then olddr.Close()


            olddb.RunSql("select count(*) as spnum from 其它收入  where 日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", olddr)

            olddr.Read()
            dr = dt.NewRow
            dr("项目") = "其它收入"
            dr("总数") = olddr("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0) : Application.DoEvents()


            If Not IsNothing(olddr) Then olddr.Close()


            olddb.RunSql("select * from 其它收入 where 日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", olddr)

            '打开数据表
            Dim DSa(0) As Mdl_金额_收款单_付款单._DJStruct_QTSLd
            ' DSa holds a single element that is reused; every field is overwritten before each
            ' QTSLD_Add call.
            While olddr.Read = True
                i = i + 1 : dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = i
                If i / 50 = Int(i / 50) Then Application.DoEvents()
                ' rq is kept as text, built from the date part of 日期 and the time part of 日期time.
                DSa(0).rq = CDate(olddr("日期")).ToString("yyyy-MM-dd") & " " & CDate(olddr("日期time")).ToString("HH:mm:ss")
                DSa(0).djbh = olddr("系统单据号").ToString
                DSa(0).zdr = olddr("制单人").ToString
                DSa(0).jsr = olddr("经办人").ToString
                DSa(0).StoreName = olddr("机器编号").ToString
                DSa(0).Jqbh = olddr("机器编号").ToString
                DSa(0).hjje = olddr("合计金额")
                DSa(0).je = olddr("金额")
                ' The old bank account goes into jsfs, and the old 单据号 goes into fpdh.
                DSa(0).jsfs = olddr("银行帐户").ToString
                DSa(0).fpdh = olddr("单据号").ToString
                DSa(0).djbz = olddr("备注").ToString
                DSa(0).sllb = olddr("收入类别").ToString
                DSa(0).bz = olddr("摘要").ToString
                ' The return value is not checked, so later rows are still imported after a failed
                ' add.
                Mdl_金额_收款单_付款单.QTSLD_Add(DSa, False)
            End While
            Return True
        Catch ex As Exception
            MessageBox.Show("导入其它收入失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(qtsldr) Then qtsldr.Close()
            If Not IsNothing(olddr) Then olddr.Close()
        End Try

    End Function
#End Region
#Region "导入费用支出"
    ''' <summary>
    ''' Imports expense records dated on or after DTPrq through FYZCD_Add, using the same steps and
    ''' field mapping as IN_Qtsl.
    ''' </summary>
    Private Function IN_FYZC(olddb As MyDB) As Boolean
        Dim fyzcdr As OleDbDataReader = Nothing
        Dim olddr As OleDbDataReader = Nothing
        Dim i As Integer = 0
        Try

            If Not IsNothing(olddr) Then olddr.Close()


            olddb.RunSql("select count(*) as spnum from 费用支出  where 日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", olddr)

            olddr.Read()
            dr = dt.NewRow
            dr("项目") = "费用支出"
            dr("总数") = olddr("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0) : Application.DoEvents()


            If Not IsNothing(olddr) Then olddr.Close()


            olddb.RunSql("select * from 费用支出 where 日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", olddr)

            '打开数据表
            Dim DSa(0) As Mdl_金额_收款单_付款单._DJStruct_FYZCD

            While olddr.Read = True
                i = i + 1 : dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = i
                If i / 50 = Int(i / 50) Then Application.DoEvents()
                ' Joins the date part of 日期 with the time part of 日期TIME.
                DSa(0).rq = CDate(olddr("日期")).ToString("yyyy-MM-dd") & " " & CDate(olddr("日期TIME")).ToString("HH:mm:ss")
                DSa(0).djbh = olddr("系统单据号").ToString
                DSa(0).zdr = olddr("制单人").ToString
                DSa(0).jsr = olddr("经办人").ToString
                DSa(0).StoreName = olddr("机器编号").ToString
                DSa(0).Jqbh = olddr("机器编号").ToString
                DSa(0).hjje = olddr("合计金额")
                DSa(0).je = olddr("金额")
                DSa(0).jsfs = olddr("银行帐户").ToString
                DSa(0).fpdh = olddr("单据号").ToString
                DSa(0).djbz = olddr("备注").ToString
                ' The expense category goes into zclb, where IN_Qtsl writes its income category
                ' into sllb.
                DSa(0).zclb = olddr("费用类别").ToString
                DSa(0).bz = olddr("摘要").ToString
                ' As in IN_Qtsl, the result of the add is ignored and the loop continues.
                Mdl_金额_收款单_付款单.FYZCD_Add(DSa, False)
            End While
            Return True
        Catch ex As Exception
            MessageBox.Show("导入费用支出失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(fyzcdr) Then fyzcdr.Close()
            If Not IsNothing(olddr) Then olddr.Close()
        End Try

    End Function
#End Region

End Class
