' Runs the monthly closing and its undo for stock, customer receivables and supplier payables,
' storing one snapshot per closing date in the 结帐表_ tables. Clear_Val reads the last closing date
' through Get_Up_Jz_Date, then either lets the user pick any month or locks the pickers to the
' month after that date. BtnJz_Click turns the chosen month into its last second and passes it to
' one of two methods. First_Jz works backward from current totals, and Next_Jz rolls the previous
' snapshot forward by the movements since then. Both read everything first and only then write
' inside one CNmain transaction, and BtnDel_Click removes the latest snapshot through Del_Jz. With
' Option Compare Text, string comparisons here, such as the warehouse and bkid matching in
' Next_Jz, ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmjz
    ''' <summary>
    ''' If Check_Qx_Flag is False, the OC_Check_Ygqx call for "结帐" is skipped. If that call returns
    ''' False, the form closes itself from inside the constructor.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        If Check_Qx_Flag Then
            If OC_Check_Ygqx("结帐", True, "") = False Then
                Me.Close()
            Else

            End If
        Else
        End If
    End Sub
    Private Sub frmjz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Presets the month pickers each time the form loads.
        Call Clear_Val()
    End Sub
    '!!!!给控件输入框赋值初始值!!!!
    Private Sub Clear_Val()
        Dim Up_Jz_Date As Date
        Up_Jz_Date = Get_Up_Jz_Date()

        ' Get_Up_Jz_Date yields the default Date when nothing has been closed yet, and comparing a
        ' Date with Nothing tests against that default value.
        If Up_Jz_Date = Nothing Then
            '还没有结过帐
            NudYear.Value = Today.Year
            NudMonth.Value = Today.Month
            NudYear.Enabled = True
            NudMonth.Enabled = True
        Else
            ' The next closing has to be the month after the last one, so the pickers are preset
            ' and disabled. For example, a last closing in month 12 gives month 1 of the following
            ' year.
            Up_Jz_Date = Up_Jz_Date.AddMonths(1)
            NudYear.Value = Up_Jz_Date.Year
            NudMonth.Value = Up_Jz_Date.Month
            NudYear.Enabled = False
            NudMonth.Enabled = False
        End If
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' When the form is shown with ShowDialog, setting DialogResult hides it and returns Cancel
        ' to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnJz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJz.Click
        ' While LOA_Int_qcjz_flag is 1, closing is refused before any date is computed or data is
        ' read.
        If LOA_Int_qcjz_flag = 1 Then
            MessageBox.Show("当前系统还在期初建帐状态，还没有结束期初，不能结帐！" & vbCrLf & "您可以在菜单【系统】-点击【结束期初】")
            Exit Sub
        End If
        Dim Year_val As Decimal
        Dim Month_val As Decimal
        Year_val = NudYear.Value
        Month_val = NudMonth.Value
        Dim Jz_Date, Up_Jz_Date As Date
        ' Jz_Date becomes the final second of the chosen month. Day 1 of the month plus one month,
        ' minus that date's Day (always 1), lands on the month's last day, e.g. month 2 of a
        ' non-leap year gives day 28. The time is then appended as text in OC_format_Date and
        ' parsed back.
        Jz_Date = CDate(Year_val.ToString & "-" & Month_val.ToString & "-1")
        Jz_Date = Jz_Date.AddMonths(1)
        Dim TempDate As Date
        TempDate = Jz_Date.AddDays(-Jz_Date.Day)
        Jz_Date = CDate(TempDate.ToString(OC_format_Date) & " 23:59:59")

        Up_Jz_Date = Get_Up_Jz_Date() '查询已经结帐的日期,没有结帐就返回0

        Dim blyz As Boolean
        ' With no earlier snapshot, balances must be derived from current totals; otherwise the
        ' last snapshot is extended.
        If Up_Jz_Date = Nothing Then
            '还没有结过帐
            blyz = First_Jz(Jz_Date)

        Else
            blyz = Next_Jz(Jz_Date)
        End If

        ' Clear_Val then re-reads the last closing date, so the pickers advance to the following
        ' month.
        If blyz Then
            MessageBox.Show("结帐成功")
            Call Clear_Val()
        End If

    End Sub
    ''' <summary>
    ''' Builds the first snapshot by taking today's figures and subtracting everything dated after
    ''' Jz_Date, which leaves the position at the end of the chosen month. Returns True only after
    ''' the write transaction commits.
    ''' </summary>
    Private Function First_Jz(ByVal Jz_Date As Date) As Boolean
        Dim rs As OleDb.OleDbDataReader = Nothing
        Dim tmprs As OleDb.OleDbDataReader = Nothing

        Dim i As Integer
        Dim strsql, str As String

        Me.Cursor = Cursors.WaitCursor


        '----------库存结存------------
        Dim Sp_ck_Counts As Long = -1
        ' Each group of arrays is parallel and indexed 0 to its count. A count of -1 means empty,
        ' so the For i = 0 To count insert loops run zero times and the Nothing arrays are never
        ' indexed.
        Dim Sp_ck_Ck() As String = Nothing
        Dim Sp_ck_Bkid() As Long = Nothing
        Dim Sp_Ck_Kc() As Decimal = Nothing
        Dim Sp_ck_Je() As Decimal = Nothing

        '---------客户结存---------------
        Dim Kh_Counts As Long = -1
        Dim Kh_Bh() As String = Nothing
        Dim Kh_Je() As Decimal = Nothing
        '----------供应商结存----------
        Dim Gys_Counts As Long = -1
        Dim Gys_Bh() As String = Nothing
        Dim Gys_Je() As Decimal = Nothing

        ' The read phase runs outside any transaction; on failure it returns False before anything
        ' has been written.
        Try
            '------先查找本月份到结帐日期的库存动态,并与book仓库表金额数量做一下比较--------------------
            '库存结转数创立
            For i = 0 To SysVal_Ck_Info.GetUpperBound(0)
                ' Current stock per item in this warehouse is its book仓库 quantity, valued at
                ' today's bookinfo 成本单价.
                strsql = "select  ck.bkid, ck.数量,sp.成本单价, ck.数量 * sp.成本单价  as 金额  from book仓库 ck left join bookinfo sp " & "  on ck.bkid=sp.bkid where ck.仓库='" & SysVal_Ck_Info(i).CkName & "'"
                str = "select bkid,sum(数量) as 动态数量,sum(成本金额) as 动态成本金额  from 库存动态表 "
                ' Only movements dated strictly after Jz_Date are summed, because those are what
                ' separate today's stock from the closing position.
                str = str & " where 日期 > ###" & Jz_Date.ToString(OC_format_DateTime) & "### and 仓库='" & SysVal_Ck_Info(i).CkName & "'"
                str = str & " group by bkid"

                ' The outer query starts from book仓库, so an item with movements but no book仓库 row
                ' in this warehouse gets no snapshot row.
                strsql = "select ck.bkid,ck.数量,dtb.动态数量,ck.金额,dtb.动态成本金额 from (" & strsql & ") as ck left join (" & str & ") as dtb on ck.bkid=dtb.bkid"

                ' The previous reader is closed before the variable is filled again, so it is not
                ' left open.
                If IsNothing(rs) = False Then rs.Close() '避免rs reader fanhui关闭状态
                CNmain.RunSql(strsql, rs)

                Do While rs.Read
                    ' Closing quantity is the current quantity minus later movements. For example,
                    ' current 10 with later movements summing to 4 stores 6, while 10 and 10 nets
                    ' to 0 and is skipped. The amount is derived the same way from 金额 and 动态成本金额.
                    If OC_DbFiledVal_Ret_DecimalVal(rs.Item("数量")) - OC_DbFiledVal_Ret_DecimalVal(rs.Item("动态数量")) <> 0 Then
                        Sp_ck_Counts = Sp_ck_Counts + 1
                        ReDim Preserve Sp_ck_Bkid(Sp_ck_Counts) '上次结存
                        ReDim Preserve Sp_ck_Ck(Sp_ck_Counts)
                        ReDim Preserve Sp_Ck_Kc(Sp_ck_Counts)
                        ReDim Preserve Sp_ck_Je(Sp_ck_Counts)

                        Sp_ck_Bkid(Sp_ck_Counts) = rs("bkid")
                        Sp_ck_Ck(Sp_ck_Counts) = SysVal_Ck_Info(i).CkName
                        Sp_Ck_Kc(Sp_ck_Counts) = OC_DbFiledVal_Ret_DecimalVal(rs.Item("数量")) - OC_DbFiledVal_Ret_DecimalVal(rs.Item("动态数量"))
                        Sp_ck_Je(Sp_ck_Counts) = OC_DbFiledVal_Ret_DecimalVal(rs.Item("金额")) - OC_DbFiledVal_Ret_DecimalVal(rs.Item("动态成本金额"))
                    End If
                Loop
            Next

            str = "select 单位类型_单位编号 as 客户编号,sum(单据金额-收款金额-去零金额-从预收款中扣除) as 收款金额  from 收款单"
            str = str & "  where 日期 > ###" & Jz_Date.ToString(OC_format_DateTime) & "### and 单位类型='客户' "
            ' Documents whose 作废 equals YwDj_Zt.ZFDJ are left out of the post-closing sums.
            str = str & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            str = str & " group by 单位类型_单位编号"
            ' Every customer in 客户信息 appears, and the left join keeps customers with no later
            ' receipts.
            strsql = "select kh.客户编号,(kh.总金额-kh.已收款-kh.已预收-kh.总去零) as 当前应收, skd.收款金额  from 客户信息 kh left join (" & str & ") skd on kh.客户编号=skd.客户编号"

            If IsNothing(rs) = False Then rs.Close() '避免rs reader fanhui关闭状态
            CNmain.RunSql(strsql, rs)
            Do While rs.Read
                Kh_Counts = Kh_Counts + 1
                ReDim Preserve Kh_Bh(Kh_Counts)
                ReDim Preserve Kh_Je(Kh_Counts)

                Kh_Bh(Kh_Counts) = rs("客户编号")
                ' Balance at closing is the current receivable minus what later documents changed.
                ' For example, current 500 and a later sum of 200 store 300, and every customer
                ' gets a row even when the result is 0.
                Kh_Je(Kh_Counts) = OC_DbFiledVal_Ret_DecimalVal(rs.Item("当前应收")) - OC_DbFiledVal_Ret_DecimalVal(rs.Item("收款金额"))
            Loop

            '供应商结存
            str = "select 单位类型_单位编号 as 供应商编号,sum(单据金额-付款金额-去零金额-从预付款中扣除) as 付款金额  from 付款单 "
            str = str & " where 日期 > ###" & Jz_Date.ToString(OC_format_DateTime) & "### and 单位类型='供应商' "
            str = str & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            str = str & " group by 单位类型_单位编号"
            ' Supplier balances follow the same pattern using 付款单 and the payable columns of
            ' 供应商信息.
            strsql = "select kh.供应商编号,(kh.总金额-kh.已付款-kh.已预付-kh.总去零) as 当前应付, skd.付款金额  from 供应商信息 kh left join (" & str & ") skd on kh.供应商编号=skd.供应商编号"

            If IsNothing(rs) = False Then rs.Close() '避免rs reader fanhui关闭状态
            CNmain.RunSql(strsql, rs)
            Do While rs.Read
                Gys_Counts = Gys_Counts + 1
                ReDim Preserve Gys_Bh(Gys_Counts)
                ReDim Preserve Gys_Je(Gys_Counts)

                Gys_Bh(Gys_Counts) = rs("供应商编号")
                Gys_Je(Gys_Counts) = OC_DbFiledVal_Ret_DecimalVal(rs.Item("当前应付")) - OC_DbFiledVal_Ret_DecimalVal(rs.Item("付款金额"))

            Loop

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("结帐失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' The Finally block also runs after the Return in Catch, so the reader is closed on
            ' every exit path.
            If IsNothing(rs) = False Then rs.Close()
            If IsNothing(tmprs) = False Then tmprs.Close()
        End Try

        ' The write phase groups every insert, the 结帐表_日期 row and the Sysrec_Add call in one
        ' transaction, so a failed insert rolls back the rows written before it.
        CNmain.BeginTransaction()
        Try
            '商品
            For i = 0 To Sp_ck_Counts
                ' The formatted Jz_Date is the key shared by all four tables. Next_Jz and Del_Jz
                ' look rows up by that exact value.
                strsql = "insert into 结帐表_商品 (结帐日期,bkid,仓库,结余数量,结余金额) values ('" & Jz_Date.ToString(OC_format_DateTime) & "','" & Sp_ck_Bkid(i) & "','" & Sp_ck_Ck(i) & "'," & Sp_Ck_Kc(i) & "," & Sp_ck_Je(i) & ")"
                CNmain.RunSql(strsql)
            Next
            '客户
            For i = 0 To Kh_Counts
                strsql = "insert into 结帐表_客户 (结帐日期,客户编号,结余金额) values ('" & Jz_Date.ToString(OC_format_DateTime) & "','" & Kh_Bh(i) & "'," & Kh_Je(i) & ")"
                CNmain.RunSql(strsql)
            Next
            '供应商
            For i = 0 To Gys_Counts
                strsql = "insert into 结帐表_供应商 (结帐日期,供应商编号,结余金额) values ('" & Jz_Date.ToString(OC_format_DateTime) & "','" & Gys_Bh(i) & "'," & Gys_Je(i) & ")"
                CNmain.RunSql(strsql)
            Next
            '，记录日期
            strsql = "insert into 结帐表_日期(结帐日期,发生时间,工号) values ('" & Jz_Date.ToString(OC_format_DateTime) & "','" & Now.ToString(OC_format_DateTime) & "','" & OC_Curr_Gh & "')"
            CNmain.RunSql(strsql)
            ' Records who ran the closing and for which date.
            Sysrec_Add(Now, OC_Curr_Gh, "结帐" & Jz_Date.ToString(OC_format_DateTime))

            CNmain.Commit()
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Rolls back before the message appears, so the table is left without a partial
            ' snapshot.
            CNmain.Rollback()
            MsgBox("结帐失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally
            If IsNothing(rs) = False Then rs.Close()
            If IsNothing(tmprs) = False Then tmprs.Close()
        End Try


    End Function
    '下次结帐
    Private Function Next_Jz(ByVal Jz_Date As Date) As Boolean
        ' Rolls the previous snapshot forward by every movement and document dated after it, up to
        ' and including Jz_Date. It relies on Clear_Val locking the pickers so that Jz_Date falls
        ' after the previous closing.
        Dim rs As OleDb.OleDbDataReader = Nothing
        Dim tmprs As OleDb.OleDbDataReader = Nothing
        Dim strsql, str, jzsql As String
        Dim i As Integer
        Dim Up_Jz_Date As Date

        Me.Cursor = Cursors.WaitCursor

        '----------库存结存------------
        Dim Sp_ck_Counts As Long = -1
        Dim Sp_ck_Ck() As String = Nothing
        Dim Sp_ck_Bkid() As String = Nothing
        Dim Sp_Ck_Kc() As Decimal = Nothing
        Dim Sp_ck_Je() As Decimal = Nothing

        '---------客户结存---------------
        Dim Kh_Counts As Long = -1
        Dim Kh_Bh() As String = Nothing
        Dim Kh_Je() As Decimal = Nothing

        '----------供应商结存----------
        Dim Gys_Counts As Long = -1
        Dim Gys_Bh() As String = Nothing
        Dim Gys_Je() As Decimal = Nothing

        ' The previous closing date is read again here rather than passed in by BtnJz_Click.
        Up_Jz_Date = Get_Up_Jz_Date() '查询已经结帐的日期,没有结帐就返回0
        Try

            '商品
            '--------取上次库存结存数,相当于目前已经有的结存
            'model 库存结转表
            strsql = "select  bkid,仓库,结余数量,结余金额 from  结帐表_商品 where 结帐日期=###" & Up_Jz_Date.ToString(OC_format_DateTime) & "###"

            If IsNothing(rs) = False Then rs.Close() '避免rs reader fanhui关闭状态
            CNmain.RunSql(strsql, rs)

            ' Loads the stored stock balances, which become the starting point that period
            ' movements are added to.
            Do While rs.Read
                Sp_ck_Counts = Sp_ck_Counts + 1
                ReDim Preserve Sp_ck_Bkid(Sp_ck_Counts) '上次结存
                ReDim Preserve Sp_ck_Ck(Sp_ck_Counts)
                ReDim Preserve Sp_Ck_Kc(Sp_ck_Counts)
                ReDim Preserve Sp_ck_Je(Sp_ck_Counts)

                Sp_ck_Bkid(Sp_ck_Counts) = rs("bkid")
                Sp_ck_Ck(Sp_ck_Counts) = rs("仓库")
                Sp_Ck_Kc(Sp_ck_Counts) = rs("结余数量")
                Sp_ck_Je(Sp_ck_Counts) = rs("结余金额")
            Loop

            '--------取变动库存,添加到结存数中----------
            '增加到结帐表中,想当于取本月到结帐日期为止的库存动态表story
            str = "select bkid,仓库,sum(数量) as 动态数量,sum(成本金额) as 动态成本金额  from 库存动态表 "
            ' The window excludes the previous closing second and includes the new one. Since both
            ' are stored as a month's last second, consecutive closings never count a movement
            ' twice.
            str = str & " where 日期 > ###" & Up_Jz_Date.ToString(OC_format_DateTime) & "### and 日期 <= ###" & Jz_Date.ToString(OC_format_DateTime) & "###"
            str = str & " group by bkid,仓库"

            If IsNothing(rs) = False Then rs.Close() '避免rs reader fanhui关闭状态
            CNmain.RunSql(str, rs)
            Do While rs.Read
                Dim yz As Boolean = False
                '逐一比对是否在上次的库存结存中
                For i = 0 To Sp_ck_Counts
                    ' A linear search finds the matching warehouse and bkid pair and adds the
                    ' period totals. For example, a stored 6 plus a movement of -2 becomes 4.
                    If ((Sp_ck_Ck(i) = rs("仓库")) And (Sp_ck_Bkid(i) = rs("bkid"))) Then
                        '存在就将最后结存数累加
                        Sp_Ck_Kc(i) = Sp_Ck_Kc(i) + rs("动态数量")
                        Sp_ck_Je(i) = Sp_ck_Je(i) + rs("动态成本金额")
                        yz = True
                        Exit For
                    End If
                Next
                If yz = False Then
                    ' A pair not found in the snapshot is appended only if its net quantity is
                    ' nonzero. Pairs that were already stored stay even if they net to 0.
                    If rs("动态数量") <> 0 Then
                        '不能存在就增加这条记录
                        Sp_ck_Counts = Sp_ck_Counts + 1
                        ReDim Preserve Sp_ck_Bkid(Sp_ck_Counts)
                        ReDim Preserve Sp_ck_Ck(Sp_ck_Counts)
                        ReDim Preserve Sp_Ck_Kc(Sp_ck_Counts)
                        ReDim Preserve Sp_ck_Je(Sp_ck_Counts)

                        Sp_ck_Bkid(Sp_ck_Counts) = rs("bkid")
                        Sp_ck_Ck(Sp_ck_Counts) = rs("仓库")
                        Sp_Ck_Kc(Sp_ck_Counts) = rs("动态数量")
                        Sp_ck_Je(Sp_ck_Counts) = rs("动态成本金额")
                    End If
                End If
            Loop
            '客户
            '  上次结帐日期前的结余数
            str = "select 单位类型_单位编号 as 客户编号,sum(单据金额-收款金额-去零金额-从预收款中扣除) as 收款金额  from 收款单 "
            str = str & " where 日期 > ###" & Up_Jz_Date.ToString(OC_format_DateTime) & "### and 日期 <= ###" & Jz_Date.ToString(OC_format_DateTime) & "### and 单位类型='客户' "
            str = str & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            str = str & " group by 单位类型_单位编号"

            '调出上次结帐
            jzsql = "select  客户编号,结余金额 from  结帐表_客户 where 结帐日期=###" & Up_Jz_Date.ToString(OC_format_DateTime) & "###"

            ' Every customer in 客户信息 appears. The stored 结余金额 is null for customers added since
            ' the last closing.
            strsql = "select kh.客户编号,jzb.结余金额 from 客户信息 kh left join (" & jzsql & ") as jzb on kh.客户编号=jzb.客户编号"
            '两者连接起来
            strsql = "select kh.客户编号,kh.结余金额,dtb.收款金额  from (" & strsql & ") as kh left join (" & str & ") dtb on kh.客户编号=dtb.客户编号"

            If IsNothing(rs) = False Then rs.Close() '避免rs reader fanhui关闭状态
            CNmain.RunSql(strsql, rs)

            '保存结帐结果
            Do While rs.Read
                Kh_Counts = Kh_Counts + 1
                ReDim Preserve Kh_Bh(Kh_Counts)
                ReDim Preserve Kh_Je(Kh_Counts)
                Kh_Bh(Kh_Counts) = rs("客户编号")
                ' Here the period sum is added to the previous balance, unlike the subtraction in
                ' First_Jz, because it moves forward in time. For example, 300 plus a period sum
                ' of 150 stores 450.
                Kh_Je(Kh_Counts) = OC_DbFiledVal_Ret_DecimalVal(rs("结余金额")) + OC_DbFiledVal_Ret_DecimalVal(rs("收款金额"))
            Loop
            '供应商
            '-----注意上次结帐日期前的结余要与本月结余相加--------------------
            '取本月份到结帐日期时候的付款单数
            str = "select 单位类型_单位编号 as 供应商编号,sum(单据金额-付款金额-去零金额-从预付款中扣除) as 付款金额  from 付款单 "
            str = str & " where 日期 > ###" & Up_Jz_Date.ToString(OC_format_DateTime) & "### and 日期 <= ###" & Jz_Date.ToString(OC_format_DateTime) & "### and 单位类型='供应商' "
            str = str & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            str = str & " group by 单位类型_单位编号"

            jzsql = "select  供应商编号,结余金额 from  结帐表_供应商 where 结帐日期=###" & Up_Jz_Date.ToString(OC_format_DateTime) & "###"

            strsql = "select gys.供应商编号,jzb.结余金额 from 供应商信息 gys left join (" & jzsql & ") as jzb on gys.供应商编号=jzb.供应商编号"
            ' Supplier balances use the same previous-plus-period formula with 付款单.
            strsql = "select gys.供应商编号,gys.结余金额,dtb.付款金额   from (" & strsql & ") as gys left join (" & str & ") dtb on gys.供应商编号=dtb.供应商编号"

            If IsNothing(rs) = False Then rs.Close() '避免rs reader fanhui关闭状态
            CNmain.RunSql(strsql, rs)

            '保存结帐结果
            Do While rs.Read
                Gys_Counts = Gys_Counts + 1
                ReDim Preserve Gys_Bh(Gys_Counts)
                ReDim Preserve Gys_Je(Gys_Counts)
                Gys_Bh(Gys_Counts) = rs("供应商编号")
                Gys_Je(Gys_Counts) = OC_DbFiledVal_Ret_DecimalVal(rs("结余金额")) + OC_DbFiledVal_Ret_DecimalVal(rs("付款金额"))
            Loop

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("结帐失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(rs) = False Then rs.Close()
            If IsNothing(tmprs) = False Then tmprs.Close()
        End Try

        ' The write phase matches First_Jz, storing the rolled-forward arrays under Jz_Date in one
        ' transaction.
        CNmain.BeginTransaction()
        Try
            '商品
            For i = 0 To Sp_ck_Counts
                strsql = "insert into 结帐表_商品 (结帐日期,bkid,仓库,结余数量,结余金额) values ('" & Jz_Date.ToString(OC_format_DateTime) & "','" & Sp_ck_Bkid(i) & "','" & Sp_ck_Ck(i) & "'," & Sp_Ck_Kc(i) & "," & Sp_ck_Je(i) & ")"
                CNmain.RunSql(strsql)
            Next
            '客户
            For i = 0 To Kh_Counts
                strsql = "insert into 结帐表_客户 (结帐日期,客户编号,结余金额) values ('" & Jz_Date.ToString(OC_format_DateTime) & "','" & Kh_Bh(i) & "'," & Kh_Je(i) & ")"
                CNmain.RunSql(strsql)
            Next
            '供应商
            For i = 0 To Gys_Counts
                strsql = "insert into 结帐表_供应商 (结帐日期,供应商编号,结余金额) values ('" & Jz_Date.ToString(OC_format_DateTime) & "','" & Gys_Bh(i) & "'," & Gys_Je(i) & ")"
                CNmain.RunSql(strsql)
            Next
            '，记录日期
            strsql = "insert into 结帐表_日期(结帐日期,发生时间,工号) values ('" & Jz_Date.ToString(OC_format_DateTime) & "','" & Now.ToString(OC_format_DateTime) & "','" & OC_Curr_Gh & "')"
            CNmain.RunSql(strsql)
            Sysrec_Add(Now, OC_Curr_Gh, "结帐" & Jz_Date.ToString(OC_format_DateTime))

            CNmain.Commit()
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CNmain.Rollback()
            MsgBox("结帐失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally
            If IsNothing(rs) = False Then rs.Close()
            If IsNothing(tmprs) = False Then tmprs.Close()
        End Try


    End Function
    ''' <summary>
    ''' Removes every row stored under jzrq from the four closing tables and writes a log entry,
    ''' committing all of it together or rolling all of it back.
    ''' </summary>
    Private Function Del_Jz(ByVal jzrq As Date) As Boolean
        Dim strsql As String
        CNmain.BeginTransaction()
        Try
            '删除结帐表，取最后一行记录（商品结存保存的也是本期最后结余数）
            Dim du As Date
            du = jzrq
            ' The delete matches the exact formatted date the closing inserts used, so only that
            ' snapshot is removed.
            strsql = "delete * from  结帐表_商品 where 结帐日期=###" & du.ToString(OC_format_DateTime) & "###"
            CNmain.RunSql(strsql)
            strsql = "delete * from  结帐表_客户 where 结帐日期=###" & du.ToString(OC_format_DateTime) & "###"
            CNmain.RunSql(strsql)
            strsql = "delete * from  结帐表_供应商 where 结帐日期=###" & du.ToString(OC_format_DateTime) & "###"
            CNmain.RunSql(strsql)
            strsql = "delete * from  结帐表_日期 where 结帐日期=###" & du.ToString(OC_format_DateTime) & "###"
            CNmain.RunSql(strsql)

            Sysrec_Add(Now, OC_Curr_Gh, "撤消结帐" & du.ToString(OC_format_DateTime))

            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("撤消结帐失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closings are undone one at a time, always the date Get_Up_Jz_Date returns, so repeated use
    ''' steps back through earlier months.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click

        '取出来前一个结帐月 为了提示用户作用
        Dim du As Date
        du = Get_Up_Jz_Date()
        If du = Nothing Then
            MessageBox.Show("结帐记录已全部被撤消！")
            Exit Sub
        End If
        ' The prompt shows the year as four digits and the month as two, e.g. month 3 appears as
        ' 03月.
        If MessageBox.Show("您确认要删除上一次的结帐吗？" & vbCrLf & "上次结帐日期:" & du.Year.ToString("0000") & "年" & du.Month.ToString("00") & "月", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        If Del_Jz(du) = True Then
            MessageBox.Show("撤消结帐成功！")
            ' If no closings remain, Clear_Val unlocks the pickers; otherwise it locks them to the
            ' month after the new last closing.
            Call Clear_Val()
        End If

    End Sub

End Class
