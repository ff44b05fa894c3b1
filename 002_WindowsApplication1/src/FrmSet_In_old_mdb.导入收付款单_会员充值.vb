' Copies payment vouchers, receipt vouchers, their detail lines, member top-up records and member
' points records from the older database olddb into the current one, taking only rows dated on or
' after DTPrq. Each IN_ function repeats one pattern: count the matching rows, append a progress
' row with that total to dt (shown in dgv), then stream the rows through an OleDbDataReader,
' updating the progress cell per row. Voucher rows are filled into structures and handed to the
' FKD_/SKD_ADD_ helpers, while member rows become INSERT statements run on CNmain. On the first
' exception a function shows a message box and returns False; otherwise it returns True, and its
' readers are closed in Finally. Each function writes its progress into the last grid row, so the
' functions have to run one after another.
Option Compare Text
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyDJ.Mdl_商品

Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a single-quoted SQL literal, e.g. a'b
    ''' becomes a''b.
    ''' </summary>
    Private Shared Function OC_SqlStr(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Imports 付款单 headers. The count query and the row query use the same date filter, so the
    ''' total shown in the grid matches the number of rows the loop reads.
    ''' </summary>
    Private Function IN_FKD_ZB(ByVal olddb As MyDB) As Boolean
        Dim rs1 As OleDbDataReader = Nothing
        Dim rs2 As OleDbDataReader = Nothing
        Dim SpNUM As Integer = 0
        Dim SB As New System.Text.StringBuilder
        Try
            If Not IsNothing(rs2) Then rs2.Close()
            ' The cutoff is DTPrq formatted with OC_format_DateTime and placed between the ###
            ' markers in the query text passed to RunSql.
            olddb.RunSql("select count(*) as spnum from 付款单  where 日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            rs2.Read()
            dr = dt.NewRow()
            dr.Item("项目") = "付款单"
            dr.Item("总数") = rs2.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            ' Selecting a cell in the new last row scrolls the grid to it. The loop below always
            ' updates the last row, so no other row may be added to dt while this import runs.
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells.Item(0)
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select * from 付款单 where 日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            Do While rs2.Read
                SpNUM += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = SpNUM
                ' Floating division equals its Int only on multiples of 50: 100/50 = 2 = Int(2)
                ' pumps messages, while 101/50 = 2.02 does not. The form can then repaint and
                ' respond during long imports without paying for DoEvents on every row.
                If SpNUM / 50 = Int(SpNUM / 50) Then
                    Application.DoEvents()
                End If
                Dim b3 As New _DJStruct_Fkd_ZB

                b3.djbh = rs2.Item("付款单编号").ToString
                ' Rq joins the date part of 日期 with the time of day of 日期time as yyyy-MM-dd
                ' HH:mm:ss and parses the result back. A null in either column makes CDate throw,
                ' which ends the whole import with False.
                b3.Rq = CDate(CDate(rs2.Item("日期")).ToString("yyyy-MM-dd") & " " & CDate(rs2.Item("日期time")).ToString("HH:mm:ss"))
                b3.DwType = rs2.Item("单位类型").ToString
                b3.DwType_Dwbh = rs2.Item("单位编号").ToString
                ' CDec throws on a null amount, which also aborts the import. Rows already passed
                ' to FKD_ADD_ZB are not undone here.
                b3.Fkje = CDec(rs2.Item("付款金额"))
                ' The prepaid amount and the document amount are set to zero rather than read from
                ' the source row.
                b3.Dec_YFkje = 0
                b3.Qlje = CDec(rs2.Item("去零金额"))
                b3.DjJe = 0
                b3.Bz = rs2.Item("备注").ToString
                b3.Jsfs = rs2.Item("银行帐户").ToString
                b3.DjType = rs2.Item("单据类型").ToString
                b3.DjType_djbh = rs2.Item("单据号").ToString
                b3.Jsr = rs2.Item("经手人").ToString
                ' StoreName and Jqbh both take 机器编号.
                b3.StoreName = rs2.Item("机器编号").ToString
                b3.Jqbh = rs2.Item("机器编号").ToString
                ' Every imported header gets the state YwDj_Zt.YXDJ and an empty cz_bz.
                b3.ZF_state = YwDj_Zt.YXDJ
                b3.cz_bz = ""
                FKD_ADD_ZB(b3)

            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入付款单失败！" + vbCrLf + ex.Message)
            Return False
        Finally
            If Not IsNothing(rs1) Then rs1.Close()
            If Not IsNothing(rs2) Then rs2.Close()
        End Try
    End Function
    ''' <summary>
    ''' Imports 付款单明细 lines. Detail rows carry no date filter of their own; the join applies their
    ''' header's 日期 cutoff, and the count query uses the same join.
    ''' </summary>
    Private Function IN_FKD_MX(ByVal olddb As MyDB) As Boolean
        Dim rs1 As OleDbDataReader = Nothing
        Dim rs2 As OleDbDataReader = Nothing
        Dim SpNUM As Integer = 0
        Dim SB As New System.Text.StringBuilder
        Try
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select count(*) as spnum from 付款单明细 as mx left join 付款单 as zb on mx.付款单编号=zb.付款单编号 where   zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            rs2.Read()
            dr = dt.NewRow()
            dr.Item("项目") = "付款单明细"
            dr.Item("总数") = rs2.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells.Item(0)
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select mx.* from 付款单明细 as mx left join 付款单 as zb on mx.付款单编号=zb.付款单编号 where   zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            Do While rs2.Read
                SpNUM += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = SpNUM
                If SpNUM / 50 = Int(SpNUM / 50) Then
                    Application.DoEvents()
                End If
                Dim b3 As _DJStruct_Fkd_mx
                b3.djbh = rs2.Item("付款单编号").ToString
                b3.Xh = CInt(rs2.Item("序号"))
                ' Dates and amounts in detail rows go through the OC_DbFiledVal_Ret_ converters,
                ' whereas the header imports use CDate and CDec directly.
                b3.Rq = OC_DbFiledVal_Ret_DateVal(rs2.Item("日期").ToString)
                b3.Fkqx = OC_DbFiledVal_Ret_DateVal(rs2.Item("付款期限").ToString)
                b3.Zje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("总金额"))
                b3.Sou_Qkje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("原欠款金额"))
                b3.BcFkje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("本次付款"))
                b3.BcQlje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("本次去零"))
                b3.New_Qkje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("余下欠款"))
                ' Every payment detail line is tied to YwDj_Type.Jh_zsd, with its source document
                ' number taken from 进货单编号.
                b3.Ywlx = YwDj_Type.Jh_zsd
                b3.Ywlx_djbh = rs2.Item("进货单编号").ToString
                FKD_ADD_MX(b3)
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入付款单明细失败！" + vbCrLf + ex.Message)
            Return False
        Finally
            If Not IsNothing(rs1) Then rs1.Close()
            If Not IsNothing(rs2) Then rs2.Close()
        End Try
    End Function
    ''' <summary>
    ''' Imports 收款单 headers in the same way that IN_FKD_ZB imports payments, reading 收款单编号 and 收款金额
    ''' instead.
    ''' </summary>
    Private Function IN_SKD_ZB(ByVal olddb As MyDB) As Boolean
        Dim rs1 As OleDbDataReader = Nothing
        Dim rs2 As OleDbDataReader = Nothing
        Dim SpNUM As Integer = 0
        Dim SB As New System.Text.StringBuilder
        Try
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select count(*) as spnum from 收款单  where 日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            rs2.Read()
            dr = dt.NewRow()
            dr.Item("项目") = "收款单"
            dr.Item("总数") = rs2.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells.Item(0)
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select * from 收款单 where 日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            Do While rs2.Read
                SpNUM += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = SpNUM
                If SpNUM / 50 = Int(SpNUM / 50) Then
                    Application.DoEvents()
                End If
                Dim b3 As New _DJStruct_Skd_ZB
                b3.djbh = rs2.Item("收款单编号").ToString
                ' Same date-and-time merge as for payments: the date part comes from 日期 and the
                ' time of day from 日期time.
                b3.Rq = CDate(CDate(rs2.Item("日期")).ToString("yyyy-MM-dd") & " " & CDate(rs2.Item("日期time")).ToString("HH:mm:ss"))
                b3.DwType = rs2.Item("单位类型").ToString
                b3.DwType_Dwbh = rs2.Item("单位编号").ToString
                b3.Skje = CDec(rs2.Item("收款金额"))
                b3.Dec_YSkje = 0
                b3.Qlje = CDec(rs2.Item("去零金额"))
                b3.DjJe = 0
                b3.Bz = rs2.Item("备注").ToString
                b3.Jsfs = rs2.Item("银行帐户").ToString
                b3.DjType = rs2.Item("单据类型").ToString
                b3.DjType_djbh = rs2.Item("单据号").ToString
                b3.Jsr = rs2.Item("经手人").ToString
                b3.StoreName = rs2.Item("机器编号").ToString
                b3.Jqbh = rs2.Item("机器编号").ToString
                b3.ZF_state = YwDj_Zt.YXDJ
                b3.cz_bz = ""
                SKD_ADD_ZB(b3)

            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入收款单失败！" + vbCrLf + ex.Message)
            Return False
        Finally
            If Not IsNothing(rs1) Then rs1.Close()
            If Not IsNothing(rs2) Then rs2.Close()
        End Try
    End Function
    ''' <summary>
    ''' Imports 收款单明细 lines. The header's 日期 filter is applied through the join, as in IN_FKD_MX.
    ''' </summary>
    Private Function IN_SKD_MX(ByVal olddb As MyDB) As Boolean
        Dim rs1 As OleDbDataReader = Nothing
        Dim rs2 As OleDbDataReader = Nothing
        Dim SpNUM As Integer = 0
        Dim SB As New System.Text.StringBuilder
        Try
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select count(*) as spnum from 收款单明细 as mx left join 收款单 as zb on mx.收款单编号=zb.收款单编号 where   zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            rs2.Read()
            dr = dt.NewRow()
            dr.Item("项目") = "收款单明细"
            dr.Item("总数") = rs2.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells.Item(0)
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select mx.* from 收款单明细 as mx left join 收款单 as zb on mx.收款单编号=zb.收款单编号 where   zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            Do While rs2.Read
                SpNUM += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = SpNUM
                If SpNUM / 50 = Int(SpNUM / 50) Then
                    Application.DoEvents()
                End If
                Dim b4 As _DJStruct_Skd_mx
                Dim b3 As _DJStruct_Skd_ZB
                b4.djbh = rs2.Item("收款单编号").ToString
                b4.Xh = CInt(rs2.Item("序号"))
                b4.Rq = OC_DbFiledVal_Ret_DateVal(rs2.Item("日期").ToString)
                b4.Skqx = OC_DbFiledVal_Ret_DateVal(rs2.Item("收款期限").ToString)
                b4.Zje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("总金额"))
                b4.Sou_Qkje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("原欠款金额"))
                b4.Bcskje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("本次收款"))
                b4.BcQlje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("本次去零"))
                b4.New_Qkje = OC_DbFiledVal_Ret_DecimalVal(rs2.Item("余下欠款"))
                ' Every receipt detail line is tied to YwDj_Type.Pf_zsd, with its source number
                ' taken from 批发单编号.
                b4.Ywlx = YwDj_Type.Pf_zsd
                b4.Ywlx_djbh = rs2.Item("批发单编号").ToString
                ' SKD_ADD_MX takes the detail structure plus a header structure; b3 is passed with
                ' whatever values it holds.
                SKD_ADD_MX(b4, b3)
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入收款单明细失败！" + vbCrLf + ex.Message)
            Return False
        Finally
            If Not IsNothing(rs1) Then rs1.Close()
            If Not IsNothing(rs2) Then rs2.Close()
        End Try
    End Function
    ''' <summary>
    ''' Imports member top-ups filtered by 充值日期. Each row is written with its own INSERT into
    ''' [会员充值记录表] on CNmain.
    ''' </summary>
    Private Function IN_HYCZJRB(ByVal olddb As MyDB) As Boolean
        Dim rs1 As OleDbDataReader = Nothing
        Dim rs2 As OleDbDataReader = Nothing
        Dim SpNUM As Integer = 0
        Try
            Dim sql As String

            ' A single Class_hy instance is reused for all rows; the loop overwrites its HYCZD
            ' fields on every pass.
            Dim Hywldj As New Class_hy
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select count(*) as spnum from 会员充值记录表  where 充值日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            rs2.Read()
            dr = dt.NewRow()
            dr.Item("项目") = "会员充值记录表"
            dr.Item("总数") = rs2.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells.Item(0)
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select * from 会员充值记录表 where 充值日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            Do While rs2.Read
                SpNUM += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = SpNUM

                If SpNUM / 50 = Int(SpNUM / 50) Then
                    Application.DoEvents()
                End If
                With Hywldj
                    .HYCZD.djbh = rs2.Item("单据编号").ToString
                    .HYCZD.rq = CDate(rs2.Item("充值日期"))
                    .HYCZD.hykh = rs2.Item("会员卡号").ToString
                    .HYCZD.Czje = CDec(rs2.Item("充值金额"))
                    ' Zsje is fixed at zero, so the amount written below equals 充值金额 alone: Czje
                    ' 100 plus Zsje 0 inserts 100.
                    .HYCZD.Zsje = CDec(0)
                    .HYCZD.ye = CDec(rs2.Item("结余"))
                    .HYCZD.jsr = rs2.Item("经手人").ToString
                    .HYCZD.zdr = rs2.Item("制单人").ToString
                    .HYCZD.bz = rs2.Item("备注").ToString
                    .HYCZD.StoreName = rs2.Item("机器号").ToString
                    .HYCZD.Jqbh = rs2.Item("机器号").ToString

                    ' Column mapping: 充值日期 goes to 日期, Czje + Zsje to 金额, and 机器号 to both 门店名称 and
                    ' 机器编号.
                    sql = "insert into [会员充值记录表] ("
                    sql = sql & "[单据编号]"
                    sql = sql & ",[会员卡号]"
                    sql = sql & ",[备注]"
                    sql = sql & ",[日期]"
                    sql = sql & ",[金额]"
                    sql = sql & ",[结余]"
                    sql = sql & ",[经手人]"
                    sql = sql & ",[制单人]"
                    sql = sql & ",[门店名称]"
                    sql = sql & ",[机器编号]"
                    sql = sql & ")"
                    sql = sql & " values ("
                    ' Every text value is passed through OC_SqlStr before it is quoted.
                    sql = sql & "'" & OC_SqlStr(.HYCZD.djbh) & "'"
                    sql = sql & ",'" & OC_SqlStr(.HYCZD.hykh) & "'"
                    sql = sql & ",'" & OC_SqlStr(.HYCZD.bz) & "'"
                    sql = sql & ",###" & .HYCZD.rq.ToString(OC_format_DateTime) & "###"
                    ' Amounts are written unquoted, as CStr of the Decimal value.
                    sql = sql & "," & CStr(.HYCZD.Czje + .HYCZD.Zsje)
                    sql = sql & "," & CStr(.HYCZD.ye)
                    sql = sql & ",'" & OC_SqlStr(.HYCZD.jsr) & "'"
                    sql = sql & ",'" & OC_SqlStr(.HYCZD.zdr) & "'"
                    sql = sql & ",'" & OC_SqlStr(.HYCZD.StoreName) & "'"
                    sql = sql & ",'" & OC_SqlStr(.HYCZD.Jqbh) & "'"
                    sql = sql & ")"

                    ' No transaction is opened here, so if one row fails, the rows inserted before
                    ' it stay in place.
                    CNmain.runsql(sql)
                End With
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入会员充值记录表失败！" + vbCrLf + ex.Message)
            Return False
        Finally
            If Not IsNothing(rs1) Then rs1.Close()
            If Not IsNothing(rs2) Then rs2.Close()
        End Try
    End Function
    ''' <summary>
    ''' Imports member points rows filtered by 获得积分日期. Each row becomes one INSERT into [会员积分表] on
    ''' CNmain.
    ''' </summary>
    Private Function IN_HYJFB(ByVal olddb As MyDB) As Boolean
        Dim rs1 As OleDbDataReader = Nothing
        Dim rs2 As OleDbDataReader = Nothing
        Dim SpNUM As Integer = 0
        Try
            Dim hyjfbh As String

            Dim Hywldj As New Class_hy
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select count(*) as spnum from 会员积分表  where 获得积分日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            rs2.Read()
            dr = dt.NewRow()
            dr.Item("项目") = "会员积分表"
            dr.Item("总数") = rs2.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells.Item(0)
            If Not IsNothing(rs2) Then rs2.Close()
            olddb.RunSql("select * from 会员积分表 where 获得积分日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", rs2)
            Do While rs2.Read
                SpNUM += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = SpNUM

                If SpNUM / 50 = Int(SpNUM / 50) Then
                    Application.DoEvents()
                End If
                ' The points change defaults to 1. It is replaced only when 备注 splits on ':' into
                ' at least two parts and the second part is numeric: "x:25" gives 25, while "abc"
                ' and "x:abc" keep 1. The inner Try swallows conversion errors, so a bad note
                ' falls back to 1 instead of aborting the import.
                Dim jfjl As Decimal = 1
                Try
                    Dim tmpstr() As String
                    tmpstr = rs2.Item("备注").ToString.Split(":"c)
                    If Not IsNothing(tmpstr) AndAlso tmpstr.GetUpperBound(0) >= 1 AndAlso IsNumeric(tmpstr(1)) Then
                        jfjl = CDec(tmpstr(1))
                    End If
                Catch ex As Exception

                End Try

                ' When 获得积分日期 does not parse as a date, OC_Min_Date is written instead. Here the
                ' date is wrapped in single quotes rather than ### markers. The business type
                ' comes from Hywldj.Jf_Add_Dec_Ywlx.AddJf, 门店名称 and 机器编号 are left empty, and 备注 is
                ' copied unchanged.
                hyjfbh = "insert into [会员积分表] (会员卡号,积分变化,日期,业务,门店名称,机器编号,备注) " & _
                              " values ('" & OC_SqlStr(rs2.Item("会员卡号").ToString) & "'," & CStr(jfjl) & ",'" & CDate(IIf(IsDate(rs2.Item("获得积分日期").ToString), rs2.Item("获得积分日期").ToString, OC_Min_Date)).ToString(OC_format_DateTime) & _
                              "','" & Hywldj.Jf_Add_Dec_Ywlx.AddJf & "','','','" & OC_SqlStr(rs2.Item("备注").ToString) & "')"
                ' Each row is inserted on its own; a failure ends the loop but keeps the earlier
                ' rows.
                CNmain.runsql(hyjfbh.ToString)

            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入会员积分表失败！" + vbCrLf + ex.Message)
            Return False
        Finally
            If Not IsNothing(rs1) Then rs1.Close()
            If Not IsNothing(rs2) Then rs2.Close()
        End Try
    End Function
End Class
