Imports System.IO
Imports WindowsApplication1

''' <summary>
''' 其它业务, from the program's start: 其它收入, 费用支出, 转帐, 图书预订管理 (查询预订记录, 到货提醒, 新增预订,
''' 取书, 退订金), 租金设置, 商品租借/归还 and the 租借报表.
''' </summary>
Public Class OtherBusinessTests
    ''' <summary>
    ''' Unlike MemberWindowsTests, these tests share the file in the startup folder, so each test
    ''' starts with TestData.ResetDataFiles.
    ''' </summary>
    Private Shared ReadOnly MainDb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    ''' <summary>
    ''' Statements that return nothing also go through ReadOne, and the result is thrown away.
    ''' </summary>
    Private Shared Sub Exec(ByVal sql As String)
        ToolForms.ReadOne(MainDb, sql)
    End Sub

    Private Shared Function One(ByVal sql As String, ByVal ParamArray values As Object()) As Object
        Return ToolForms.ReadOne(MainDb, sql, values)
    End Function

    ''' <summary>Two goods in 总店仓库: 预订甲 (20.00, 3 in stock) and 预订乙 (15.00, none in stock).</summary>
    Private Shared Sub AddGoods()
        ' The two goods rows are 预订甲 at 20 with 3 in stock and 预订乙 at 15 with 0 in stock. Both
        ' have discount 1 and are neither disabled nor deleted.
        Exec("insert into bookinfo (bkid,条形码,品名,单位,类别,单价,成本单价,数量,零售折扣,会员折扣,库存提醒,停用,删除) values " &
             "(1,'9787000000011','预订甲','本','图书',20,10,3,1,1,0,0,0),(2,'9787000000028','预订乙','本','图书',15,8,0,1,1,0,0,0)")
        ' The warehouse rows carry the same stock as bookinfo, 3 and 0, so 到货提醒 and 取书 see the
        ' same quantities.
        Exec("insert into [book仓库] (bkid,仓库,数量) values (1,'总店仓库',3),(2,'总店仓库',0)")
    End Sub

    ''' <summary>A booking YD1 of 2 x 预订甲 and 1 x 预订乙 with a 30.00 deposit taken in cash, as 新增预订 saves its rows.</summary>
    Private Shared Sub AddBooking()
        ' The header's totals match its lines: 合计码洋 55 is 2 x 20 + 1 x 15, and 合计数量 is 3. The
        ' booking is dated now, so it falls inside the current month the search windows look at.
        Exec("insert into 图书预订总表 (单据编号,有效,日期,预订人,联系电话,地址,进度,合计码洋,合计数量,已取数量,收取订金,已退订金,单据备注,门店名称,工号,机器编号,结算方式,取货零售单号,会员卡号) values " &
             "('YD1',1,'" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "','张三','13800000000','','新增',55,3,0,30,0,'','总店','管理员','01','现金','','')")
        ' The 码洋 of each line is quantity times price: 2 x 20 = 40 and 1 x 15 = 15. Both lines
        ' start with 0 picked up.
        Exec("insert into 图书预订明细表 (单据编号,bkid,数量,码洋,备注,已取数量) values ('YD1',1,2,40,'',0),('YD1',2,1,15,'',0)")
    End Sub

    ''' <summary>
    ''' OnKeyDown is protected, so it is called through reflection with the ToolForms.Hidden flags.
    ''' This runs the control's KeyDown handlers as a real key press would.
    ''' </summary>
    Private Shared Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", ToolForms.Hidden).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>
    ''' Choose registers a handler for the voucher selection window ahead of time. When that window
    ''' opens, the handler types the voucher number and presses BtnOk, so Choose must run before the
    ''' menu click that opens the window.
    ''' </summary>
    Private Shared Sub Choose(ByVal u As User, ByVal djbh As String)
        u.On("frmselect_djbh", Sub(w)
                                   ToolForms.Ctl(w, "Txtdjbh").Text = djbh
                                   CType(ToolForms.Ctl(w, "BtnOk"), Button).PerformClick()
                               End Sub)
    End Sub

    ''' <summary>
    ''' The 金额 of the 现金 row in 结算方式 is the running cash balance, and the tests compare it with the
    ''' money they booked.
    ''' </summary>
    Private Shared Function Cash() As Decimal
        Return CDec(One("select 金额 from 结算方式 where 名称='现金'"))
    End Function

    <Fact>
    Public Sub Booking_NewBookingTakesTheDeposit()
        TestData.ResetDataFiles()
        AddGoods()
        ' WithProgram runs the body with the main window f and with u. u.Replies answers the
        ' questions the program asks, in queue order, and u.Messages gathers the messages it
        ' shows.
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "图书预订管理", "新增预订")
                        Dim w = Application.OpenForms.OfType(Of frmsjyd_input)().Single()
                        ToolForms.Ctl(w, "txtlxr").Text = "张三"
                        ToolForms.Ctl(w, "txtdh").Text = "13800000000"
                        ' Each barcode is typed and added with Btnok, one copy per line, so the
                        ' booking gets two lines with a quantity of 1 each.
                        For Each txm In {"9787000000011", "9787000000028"}
                            ToolForms.Ctl(w, "txtbhtm").Text = txm
                            ToolForms.Click(w, "Btnok")
                        Next
                        CType(ToolForms.Ctl(w, "nudsqdj"), NumericUpDown).Value = 30
                        ToolForms.Ctl(w, "cmbjsfs").Text = "现金"
                        u.Replies.Enqueue("Yes")
                        CType(ToolForms.Ctl(w, "Btnsave"), Button).PerformClick()
                        ' The save message only has to start with 保存操作完成！, since more text follows
                        ' it.
                        Assert.Contains(u.Messages, Function(m) m.StartsWith("保存操作完成！"))
                        w.Dispose()
                    End Sub)
        ' The booking is found by the values typed in. 合计数量 is 2 because each book was added once.
        Dim djbh = CStr(One("select 单据编号 from 图书预订总表 where 预订人='张三' and 联系电话='13800000000' and 合计数量=2 and 收取订金=30 and 结算方式='现金' and 进度='新增'"))
        Assert.NotNull(djbh)
        ' The lines are sorted by bkid in the subquery before group_concat, so the expected text
        ' is "1,2".
        Assert.Equal("1,2", One("select group_concat(bkid) from (select bkid from 图书预订明细表 where 单据编号=@p order by bkid)", djbh))
        ' The 30 deposit must be booked as money in, in cash, against the booking. It is the only
        ' booking in the test, so the cash balance is 30 as well.
        Assert.Equal(30D, CDec(One("select 金额 from 出入金记录 where 单据类型='图书预订' and 单据类型_单据编号=@p and 结算方式='现金'", djbh)))
        Assert.Equal(30D, Cash())
    End Sub

    ''' <summary>查询预订记录 lists the month's unfinished bookings, and with 只显示未完成的 unticked the finished ones too.</summary>
    <Fact>
    Public Sub Booking_FindListsTheBookings()
        TestData.ResetDataFiles()
        AddGoods()
        AddBooking()
        ' YD2 has the same date but is marked 全部完成, so it only shows up once the unfinished-only
        ' filter is off.
        Exec("insert into 图书预订总表 (单据编号,有效,日期,预订人,联系电话,进度,合计数量,已取数量,收取订金,已退订金,结算方式) values ('YD2',1,'" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "','李四','13900000000','全部完成',1,1,0,0,'现金')")
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "图书预订管理", "查询预订记录")
                        Dim w = Application.OpenForms.OfType(Of frmsjyd_find)().Single()
                        ' The window lists YD1 alone as it opens, so the unfinished-only filter
                        ' starts ticked.
                        Assert.Equal({"YD1"}, Column(w, "单据编号"))
                        CType(ToolForms.Ctl(w, "chkwwc"), CheckBox).Checked = False
                        CType(ToolForms.Ctl(w, "BtnFind"), Button).PerformClick()
                        ' The rows are sorted before comparing, because the grid's order is not
                        ' part of the check.
                        Assert.Equal({"YD1", "YD2"}, Column(w, "单据编号").OrderBy(Function(x) x))
                        w.Dispose()
                    End Sub)
    End Sub

    ''' <summary>到货提醒 lists the open booking lines whose book is in stock: 预订甲, not 预订乙.</summary>
    <Fact>
    Public Sub Booking_ArrivalReminderListsTheBooksInStock()
        TestData.ResetDataFiles()
        AddGoods()
        AddBooking()
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "图书预订管理", "预订图书到货提醒")
                        Dim w = Application.OpenForms.OfType(Of frmsjyd_dhtx)().Single()
                        ' Only 预订甲 has stock (3 copies), so 预订乙 with 0 in stock must not be
                        ' listed.
                        Assert.Equal({"预订甲"}, Column(w, "品名"))
                        Assert.Equal({"YD1"}, Column(w, "预订单号"))
                        w.Dispose()
                    End Sub)
    End Sub

    ''' <summary>
    ''' 取书: the booked lines come into 前台零售 (预订乙 past its stock, as the cashier allows), the
    ''' payment window shows the deposit, and after the sale the deposit goes back through 退订金:
    ''' the booking is picked up, refunded and complete.
    ''' </summary>
    <Fact>
    Public Sub Booking_PickUpSellsTheBookedLinesAndReturnsTheDeposit()
        TestData.ResetDataFiles()
        AddGoods()
        AddBooking()
        WithProgram(Sub(f, u)
                        ' The selection handler and the two answers are queued before the menu
                        ' click because 取书 opens the selection window and asks its questions
                        ' within that click. One of those questions is about selling 预订乙 past its
                        ' stock of 0.
                        Choose(u, "YD1")
                        u.Replies.Enqueue("Yes")
                        u.Replies.Enqueue("Yes")
                        Program002.ClickMenu(f, "其它业务", "图书预订管理", "取书")
                        Dim qt = Application.OpenForms.OfType(Of frmqt)().Single()
                        Dim g = CType(ToolForms.Ctl(qt, "DGV"), DataGridView)
                        Assert.Equal({"1:2", "2:1"}, g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("bkid").Value & ":" & CInt(r.Cells("数量").Value)))
                        ' The payment window's deposit label is captured inside the handler and
                        ' checked once the sale has finished.
                        Dim deposit As String = Nothing
                        u.Replies.Enqueue("Yes")
                        u.On("frmqt_jywc", Sub(w)
                                               deposit = ToolForms.Ctl(w, "lbsjyd_sydj").Text
                                               ' 55 pays the full sale: 40 for the two 预订甲 plus 15
                                               ' for 预订乙.
                                               ToolForms.Ctl(w, "txtje1").Text = "55"
                                               CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                           End Sub)
                        ' The change window is closed by pressing Enter, and the refund window is
                        ' accepted with btnok, which refunds the whole deposit.
                        u.On("frmqt_zl", Sub(w) Key(w, Keys.Enter))
                        u.On("frmSjyd_Tui_Dj", Sub(w) CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick())
                        CType(ToolForms.Ctl(qt, "BtnJs_Cash"), Button).PerformClick()
                        Assert.Equal("可退预订金:30.00", deposit)
                        ' After the sale the retail grid is empty again.
                        Assert.Equal(0, g.Rows.Count)
                        qt.Dispose()
                    End Sub)
        ' The sale is found by its total of 55, and its number must be stored on the booking as
        ' 取货零售单号.
        Dim lsdh = CStr(One("select 单据编号 from 零售总表 where 合计金额=55"))
        ' The expected text is 3 picked up, 30 refunded, 全部完成 and the sale number, joined with
        ' commas.
        Assert.Equal("3,30,全部完成," & lsdh, One("select cast(已取数量 as int)||','||cast(已退订金 as int)||','||进度||','||取货零售单号 from 图书预订总表 where 单据编号='YD1'"))
        ' No line may remain with a picked-up quantity different from its booked quantity.
        Assert.Equal(0L, One("select count(*) from 图书预订明细表 where 已取数量<>数量"))
        ' The refund is booked as money out, so the negative amounts for YD1 add up to -30.
        Assert.Equal(-30D, CDec(One("select sum(金额) from 出入金记录 where 单据类型_单据编号='YD1' and 金额<0")))
    End Sub

    ''' <summary>取书 with one of the two books taken off the sale and the deposit kept: the booking is partly picked up, its deposit not refunded.</summary>
    <Fact>
    Public Sub Booking_PartPickUpKeepsTheDeposit()
        TestData.ResetDataFiles()
        AddGoods()
        AddBooking()
        ' Giving 预订乙 a stock of 5 means 取书 asks no stock question, so a single "Yes" is queued
        ' before the menu click.
        Exec("update [book仓库] set 数量=5 where bkid=2")
        WithProgram(Sub(f, u)
                        Choose(u, "YD1")
                        u.Replies.Enqueue("Yes")
                        Program002.ClickMenu(f, "其它业务", "图书预订管理", "取书")
                        Dim qt = Application.OpenForms.OfType(Of frmqt)().Single()
                        Dim g = CType(ToolForms.Ctl(qt, "DGV"), DataGridView)
                        ' The first row is made current and is the only selected row, so btndel
                        ' removes that line after its "Yes".
                        g.CurrentCell = g.Rows(0).Cells("品名")
                        g.ClearSelection()
                        g.Rows(0).Selected = True
                        u.Replies.Enqueue("Yes")
                        CType(ToolForms.Ctl(qt, "btndel"), Button).PerformClick()
                        u.Replies.Enqueue("Yes")
                        u.On("frmqt_jywc", Sub(w)
                                               ToolForms.Ctl(w, "txtje1").Text = "55"
                                               CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                           End Sub)
                        u.On("frmqt_zl", Sub(w) Key(w, Keys.Enter))
                        ' btnclose shuts the refund window without refunding, so the deposit is
                        ' kept.
                        u.On("frmSjyd_Tui_Dj", Sub(w) CType(ToolForms.Ctl(w, "btnclose"), Button).PerformClick())
                        CType(ToolForms.Ctl(qt, "BtnJs_Cash"), Button).PerformClick()
                        qt.Dispose()
                    End Sub)
        ' The where clause with 已取数量 between 1 and 2 finds a row only if the pickup was partial.
        ' That row must show 0 refunded and the part-pickup status.
        Assert.Equal("0,部分取书，订金未退", One("select cast(已退订金 as int)||','||进度 from 图书预订总表 where 单据编号='YD1' and 已取数量 between 1 and 2"))
    End Sub

    ''' <summary>退订金: nothing is refunded for 0; 20.00 of the 30.00 deposit goes back in cash and leaves the till.</summary>
    <Fact>
    Public Sub Booking_RefundBooksTheMoney()
        TestData.ResetDataFiles()
        AddGoods()
        AddBooking()
        WithProgram(Sub(f, u)
                        Choose(u, "YD1")
                        ' Inside the refund window, the remaining deposit must read 30.00. A
                        ' refund of 0 is refused with a message, and then 20 is refunded.
                        u.On("frmSjyd_Tui_Dj", Sub(w)
                                                   Assert.Equal("30.00", ToolForms.Ctl(w, "lbsydj").Text)
                                                   CType(ToolForms.Ctl(w, "nudtdj"), NumericUpDown).Value = 0
                                                   CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                                   CType(ToolForms.Ctl(w, "nudtdj"), NumericUpDown).Value = 20
                                                   CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                               End Sub)
                        Program002.ClickMenu(f, "其它业务", "图书预订管理", "退订金")
                        ' The only message shown is the refusal of 0, so the 20 refund goes
                        ' through without one.
                        Assert.Equal({"退回的订金要大于0！"}, u.Messages)
                    End Sub)
        ' After 20 of the 30 has been refunded, the status reads 订金已退.
        Assert.Equal("20,订金已退", One("select cast(已退订金 as int)||','||进度 from 图书预订总表 where 单据编号='YD1'"))
        Assert.Equal("-20,现金", One("select cast(金额 as int)||','||结算方式 from 出入金记录 where 单据类型='图书预订' and 单据类型_单据编号='YD1' and 金额<0"))
        ' AddBooking writes no 出入金记录 row, so the cash balance only reflects the -20 refund.
        Assert.Equal(-20D, Cash())
    End Sub

    ''' <summary>One line typed into 其它收入 or 费用支出: the category in the combo laid over its cell, then the amount.</summary>
    Private Shared Sub EnterLine(ByVal w As Form, ByVal lbColumn As String, ByVal lb As String, ByVal je As String)
        ' The category cell is made current first, so the form's hidden combo cmbLB lies over it.
        ' Moving to the 金额 cell carries the combo's text into the category cell, which the last
        ' assertion checks.
        Dim g = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
        g.CurrentCell = g.Rows(0).Cells(lbColumn)
        CType(w.GetType().GetProperty("cmbLB", ToolForms.Hidden).GetValue(w), ComboBox).Text = lb
        g.CurrentCell = g.Rows(0).Cells("金额")
        ' The amount is typed into the editing control, marked dirty and committed with EndEdit.
        ' Moving on to 摘要 then leaves the amount cell, so the form's handlers update the total.
        g.BeginEdit(True)
        g.EditingControl.Text = je
        g.NotifyCurrentCellDirty(True)
        g.EndEdit()
        g.CurrentCell = g.Rows(0).Cells("摘要")
        Assert.Equal(lb, g.Rows(0).Cells(lbColumn).Value)
    End Sub

    <Fact>
    Public Sub OtherIncome_BooksTheMoney()
        TestData.ResetDataFiles()
        ' The category row uses 项目 '收入', which is the kind of category the income window offers.
        Exec("insert into [类别] (项目,类别,顺序) values ('收入','房租收入',1)")
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "其它收入")
                        Dim w = Application.OpenForms.OfType(Of frmqtsr)().Single()
                        EnterLine(w, "收入类别", "房租收入", "100")
                        ' With one line of 100, the total box must read 100.00.
                        Assert.Equal("100.00", ToolForms.Ctl(w, "txthjje").Text)
                        ToolForms.Ctl(w, "cmbjsfs").Text = "现金"
                        ' Two "Yes" answers are queued for the questions the save asks.
                        u.Replies.Enqueue("Yes")
                        u.Replies.Enqueue("Yes")
                        CType(ToolForms.Ctl(w, "BtnSave"), Button).PerformClick()
                        w.Dispose()
                    End Sub)
        Dim djbh = CStr(One("select 单据编号 from 其它收入 where 收入类别='房租收入' and 金额=100 and 结算方式='现金'"))
        Assert.NotNull(djbh)
        ' Income is booked as +100 in cash, and the cash balance follows with 100.
        Assert.Equal(100D, CDec(One("select 金额 from 出入金记录 where 单据类型='其它收入' and 单据类型_单据编号=@p and 结算方式='现金'", djbh)))
        Assert.Equal(100D, Cash())
    End Sub

    <Fact>
    Public Sub Expense_BooksTheMoney()
        TestData.ResetDataFiles()
        Exec("insert into [类别] (项目,类别,顺序) values ('费用','水电费',1)")
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "费用支出")
                        Dim w = Application.OpenForms.OfType(Of frmfyzc)().Single()
                        EnterLine(w, "费用类别", "水电费", "40")
                        ToolForms.Ctl(w, "cmbjsfs").Text = "现金"
                        u.Replies.Enqueue("Yes")
                        u.Replies.Enqueue("Yes")
                        CType(ToolForms.Ctl(w, "BtnSave"), Button).PerformClick()
                        w.Dispose()
                    End Sub)
        Dim djbh = CStr(One("select 单据编号 from 费用支出 where 费用类别='水电费' and 金额=40 and 结算方式='现金'"))
        Assert.NotNull(djbh)
        ' An expense is booked with a negative amount: 40 spent shows as -40, both in the record
        ' and in the cash balance.
        Assert.Equal(-40D, CDec(One("select 金额 from 出入金记录 where 单据类型='费用支出' and 单据类型_单据编号=@p and 结算方式='现金'", djbh)))
        Assert.Equal(-40D, Cash())
    End Sub

    ''' <summary>A document's pictures saved again (as 费用支出 saves them) when the database refuses the insert: the pictures stored before stay.</summary>
    <Fact>
    Public Sub Expense_PicturesSaveThatFailsKeepsTheStoredOnes()
        TestData.ResetDataFiles()
        ' A picture stored for FY1 before the failing save starts.
        Exec("insert into 单据图片 (业务类型,单据编号,图片编号,名称,图片) values ('费用支出','FY1','P1','a.png',x'89504e47')")
        ' The trigger aborts every insert into 单据图片, so the save cannot write its rows.
        Exec("create trigger refuse before insert on 单据图片 begin select raise(abort,'disk full'); end")
        WithProgram(Sub(f, u)
                        Dim pics As New UC_ywdj_pic_list()
                        pics.initval("费用支出", "FY1")
                        ' ywdj_save is looked up by its full type name in the program's assembly
                        ' and invoked as a shared method, with Nothing as the target.
                        Dim save = GetType(frmfyzc).Assembly.GetType("WindowsApplication1.ywdj_pic.ywdj_pic").GetMethod("ywdj_save")
                        ' The save must return False and show exactly one message, which starts
                        ' with 保存图片失败！.
                        Assert.False(CBool(save.Invoke(Nothing, {"费用支出", "FY1", pics})))
                        Assert.StartsWith("保存图片失败！", u.Messages.Single())
                    End Sub)
        ' After the failed save, the picture stored beforehand must still be there.
        Assert.Equal("a.png", One("select 名称 from 单据图片 where 单据编号='FY1'"))
    End Sub

    ''' <summary>转帐: refused between one account and itself; 10.00 from 现金 to 微信 books money out and in.</summary>
    <Fact>
    Public Sub Transfer_MovesMoneyBetweenAccounts()
        TestData.ResetDataFiles()
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "转帐")
                        Dim w = Application.OpenForms.OfType(Of frmzz)().Single()
                        ToolForms.Ctl(w, "cmbjsfs_sou").Text = "现金"
                        ToolForms.Ctl(w, "cmbjsfs_dsg").Text = "现金"
                        ToolForms.Ctl(w, "txtzzje").Text = "10"
                        CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                        ' A transfer from 现金 to 现金 is refused with this single message, and 出入金记录
                        ' stays empty.
                        Assert.Equal({"转帐的帐户不能相同"}, u.Messages)
                        Assert.Equal(0L, One("select count(*) from 出入金记录"))
                        ToolForms.Ctl(w, "cmbjsfs_dsg").Text = "微信"
                        u.Replies.Enqueue("Yes")
                        u.Replies.Enqueue("Yes")
                        CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                        w.Dispose()
                    End Sub)
        ' Read in id order, the transfer gives money out of 现金 (-10) followed by money in to 微信
        ' (+10).
        Assert.Equal("出金,-10,现金;入金,10,微信", One("select group_concat(单据类型||','||cast(金额 as int)||','||结算方式,';') from (select * from 出入金记录 order by id)"))
        ' The two account balances move by the same 10: 现金 goes to -10 and 微信 to +10.
        Assert.Equal("现金,-10;微信,10", One("select group_concat(名称||','||cast(金额 as int),';') from 结算方式 where 名称 in ('现金','微信')"))
    End Sub

    ''' <summary>租借甲 in category 图书 (price 20, cost 10, 2 in stock).</summary>
    Private Shared Sub AddRentalGoods()
        ' The category row with 项目 '商品' gives the rent settings window a 图书 row. The goods come
        ' with 2 in both bookinfo and the warehouse.
        Exec("insert into [类别] (项目,类别,顺序) values ('商品','图书',1)")
        Exec("insert into bookinfo (bkid,条形码,品名,单位,类别,单价,成本单价,数量,零售折扣,会员折扣,库存提醒,停用,删除) values (1,'9787000000011','租借甲','本','图书',20,10,2,1,1,0,0,0)")
        Exec("insert into [book仓库] (bkid,仓库,数量) values (1,'总店仓库',2)")
    End Sub

    <Fact>
    Public Sub RentSettings_SetsTheCategoryRent()
        TestData.ResetDataFiles()
        AddRentalGoods()
        WithProgram(Sub(f, u)
                        ' The handlers are registered before the menu click. The settings window
                        ' selects the 图书 row and presses Btnchg, which opens the edit window that
                        ' the second handler fills. After the change, the settings window checks
                        ' the rent of 2 and closes.
                        u.On("frmzj_zjset", Sub(w)
                                                Dim g = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                                                g.CurrentCell = g.Rows(0).Cells("类别")
                                                CType(ToolForms.Ctl(w, "Btnchg"), Button).PerformClick()
                                                Assert.Equal(2D, CDec(g.Rows(0).Cells("散客租金").Value))
                                                w.Close()
                                            End Sub)
                        u.On("frmzj_zjset_select_chg", Sub(w)
                                                           CType(ToolForms.Ctl(w, "nudskzj"), NumericUpDown).Value = 2
                                                           CType(ToolForms.Ctl(w, "nudskzq"), NumericUpDown).Value = 7
                                                           CType(ToolForms.Ctl(w, "nudskcqzj"), NumericUpDown).Value = 1
                                                           CType(ToolForms.Ctl(w, "nudhyzj"), NumericUpDown).Value = 1
                                                           CType(ToolForms.Ctl(w, "nudhyzq"), NumericUpDown).Value = 14
                                                           CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                                       End Sub)
                        Program002.ClickMenu(f, "其它业务", "租金设置")
                    End Sub)
        ' The saved settings are read back as category, walk-in rent, walk-in term, walk-in
        ' overdue rent, member rent and member term, joined with commas.
        Assert.Equal("图书,2,7,1,1,14", One("select 类别||','||cast(散客租金 as int)||','||cast(散客租期 as int)||','||cast(散客超期租金 as int)||','||cast(会员租金 as int)||','||cast(会员租期 as int) from 租金设置"))
    End Sub

    ''' <summary>
    ''' 商品租借、商品归还: a walk-in renter takes 租借甲 at the category's rent (2.00 for 7 days) with its
    ''' price as deposit paid in cash; returning it the same day keeps the rent and gives back the
    ''' rest of the deposit, and the stock comes back.
    ''' </summary>
    <Fact>
    Public Sub Rental_RentsAndReturnsAGoods()
        TestData.ResetDataFiles()
        AddRentalGoods()
        ' The rent settings for 图书 are a walk-in rent of 2 for 7 days with an overdue rent of 1,
        ' and a member rent of 1 for 14 days.
        Exec("insert into 租金设置 (类别,散客租金,散客租期,散客超期租金,会员租金,会员租期,会员超期租金) values ('图书',2,7,1,1,14,0.5)")
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "商品租借、商品归还")
                        ' The rental window frmzj_cz and, later, the return window frmzj_gh are
                        ' opened from the frmzj_czgh window.
                        Dim w = Application.OpenForms.OfType(Of frmzj_czgh)().Single()
                        Dim cz = Application.OpenForms.OfType(Of frmzj_cz)().Single()
                        CType(ToolForms.Ctl(cz, "optsk"), RadioButton).Checked = True
                        ToolForms.Ctl(cz, "txtskmc").Text = "李四"
                        ToolForms.Ctl(cz, "txtbhtm").Text = "9787000000011"
                        ' Enter on the barcode adds the goods, and the deposit total equals its
                        ' price of 20.00.
                        Key(ToolForms.Ctl(cz, "txtbhtm"), Keys.Enter)
                        Assert.Equal("20.00", ToolForms.Ctl(cz, "lbhjyj").Text)
                        u.Replies.Enqueue("Yes")
                        ' The payment choice window is answered with 现金 and saved.
                        u.On("frmselect_cmb", Sub(s)
                                                  ToolForms.Ctl(s, "cmbmc").Text = "现金"
                                                  CType(ToolForms.Ctl(s, "BtnSave"), Button).PerformClick()
                                              End Sub)
                        CType(ToolForms.Ctl(cz, "BtnSave"), Button).PerformClick()
                        ' Renting one copy lowers the warehouse stock from 2 to 1.
                        Assert.Equal(1D, CDec(One("select 数量 from [book仓库] where bkid=1")))
                        ' The rental row ends with an empty 归还日期, which is why the expected text
                        ' ends in a comma.
                        Assert.Equal("散客,李四,2,7,20,", One("select 租借对象||','||租借人||','||cast(租金 as int)||','||cast(租期 as int)||','||cast(押金 as int)||','||归还日期 from 租借记录表"))

                        ' Switching to the return tab is what brings up frmzj_gh.
                        CType(ToolForms.Ctl(w, "TabControl1"), TabControl).SelectedTab = CType(ToolForms.Ctl(w, "TabPage_gh"), TabPage)
                        Dim gh = Application.OpenForms.OfType(Of frmzj_gh)().Single()
                        ToolForms.Ctl(gh, "txtbhtm").Text = "9787000000011"
                        Key(ToolForms.Ctl(gh, "txtbhtm"), Keys.Enter)
                        ' The amount due back is the rent of 2 kept minus the deposit of 20
                        ' returned: 2 - 20 = -18.00.
                        Assert.Equal("-18.00", ToolForms.Ctl(gh, "lbxj").Text)
                        u.Replies.Enqueue("Yes")
                        ' This time the payment choice is saved with whatever the window
                        ' preselects.
                        u.On("frmselect_cmb", Sub(s) CType(ToolForms.Ctl(s, "BtnSave"), Button).PerformClick())
                        CType(ToolForms.Ctl(gh, "btnsave"), Button).PerformClick()
                        Assert.Contains("归还完成！", u.Messages)
                        w.Dispose()
                    End Sub)
        ' After the return, the stock is back at 2 and no rental is left without a return date.
        Assert.Equal(2D, CDec(One("select 数量 from [book仓库] where bkid=1")))
        Assert.Equal(0L, One("select count(*) from 租借记录表 where 归还日期='' or 归还日期 is null"))
        ' Read in id order, the cash records are +20 for the deposit and -18 for the return, which
        ' leaves the cash balance at 2.
        Assert.Equal("20;-18", One("select group_concat(cast(金额 as int),';') from (select 金额 from 出入金记录 where 单据类型='租借' and 结算方式='现金' order by id)"))
        Assert.Equal(2D, Cash())
    End Sub

    ''' <summary>
    ''' Rentals to walk-in renters, as the rental window saves them: 李四 took 租借甲 20 days ago for 7
    ''' days and still has it (overdue); 王五 took 租借甲 today; 张三 took 租借乙 and 租借甲 today and
    ''' returned them.
    ''' </summary>
    Private Shared Sub AddRentals()
        Exec("insert into bookinfo (bkid,条形码,品名,单位,类别,单价,成本单价,数量,库存提醒,停用,删除) values " &
             "(1,'9787000000011','租借甲','本','图书',20,10,2,0,0,0),(2,'9787000000028','租借乙','本','图书',15,8,1,0,0,0)")
        ' The dates are written at midnight, in the same text form for every row.
        Dim today = Now.ToString("yyyy-MM-dd 00:00:00")
        ' Each array holds the rental id, the renter, the rental date, the bkid and the return
        ' date. R1 dates from 20 days ago with a 7-day term, so it is 13 days overdue. R3 and R4
        ' have a return date, so they count as returned.
        For Each r In {({"R1", "李四", Now.AddDays(-20).ToString("yyyy-MM-dd 00:00:00"), "1", ""}), ({"R2", "王五", today, "1", ""}), ({"R3", "张三", today, "2", today}), ({"R4", "张三", today, "1", today})}
            Exec("insert into 租借记录表 (租借ID,租借对象,租借人,租借日期,租借结算方式,bkid,租金,租期,超期租金,押金,租借仓库,租借门店,备注,归还日期,归还仓库,归还门店,归还结算方式,归还租金,实收租金) values " &
                 "('" & r(0) & "','散客','" & r(1) & "','" & r(2) & "','现金'," & r(3) & ",2,7,1,20,'总店仓库','总店','','" & r(4) & "','','','',0,0)")
        Next
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into "", so the totals row reads as an empty
    ''' renter.
    ''' </summary>
    Private Shared Function Column(ByVal w As Form, ByVal name As String) As String()
        Return CType(ToolForms.Ctl(w, "DGV"), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(name).Value)).ToArray()
    End Function

    <Fact>
    Public Sub RentalRecords_ListTodaysRentals()
        TestData.ResetDataFiles()
        AddRentals()
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "租借报表", "租借记录查询")
                        Dim w = Application.OpenForms.OfType(Of frmzj_find)().Single()
                        CType(ToolForms.Ctl(w, "BtnFind"), Button).PerformClick()
                        ' R1 falls outside today's range, so the list holds R2, R3 and R4 followed
                        ' by the totals row, whose renter is empty and whose 品名 reads 合计:.
                        Assert.Equal({"王五", "张三", "张三", ""}, Column(w, "租借人"))
                        Assert.Equal("合计:", Column(w, "品名").Last())
                        w.Dispose()
                    End Sub)
    End Sub

    ''' <summary>租借排行榜: the month's loans per goods, most first.</summary>
    <Fact>
    Public Sub RentalRanking_CountsTheLoansOfTheMonth()
        TestData.ResetDataFiles()
        AddRentals()
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "租借报表", "租借排行榜")
                        Dim w = Application.OpenForms.OfType(Of frmzj_report_php)().Single()
                        ' 租借甲 has three loans (R1, R2, R4) when R1's date falls in the current
                        ' month, and otherwise two. 租借乙 has one loan (R3).
                        Dim first = If(Now.AddDays(-20).Month = Now.Month, "3", "2")
                        Assert.Equal({"租借甲", "租借乙", "合计:"}, Column(w, "品名"))
                        Assert.Equal({first, "1"}, Column(w, "租借次数").Take(2))
                        w.Dispose()
                    End Sub)
    End Sub

    ''' <summary>超期未归还记录: only 李四's rental is past its term; the 合计 row stays.</summary>
    <Fact>
    Public Sub OverdueRentals_ListOnlyTheOverdueOnes()
        TestData.ResetDataFiles()
        AddRentals()
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "租借报表", "超期未归还记录")
                        Dim w = Application.OpenForms.OfType(Of frmzj_find)().Single()
                        ' Only R1 is both unreturned and past its 7-day term. R2 is still within
                        ' its term, and R3 and R4 were returned.
                        Assert.Equal({"李四", ""}, Column(w, "租借人"))
                        Assert.Equal({"租借甲", "合计:"}, Column(w, "品名"))
                        w.Dispose()
                    End Sub)
    End Sub

    ''' <summary>转帐 of -10.00 from 现金 to 微信 is refused: nothing is booked.</summary>
    <Fact>
    Public Sub Transfer_RefusesANegativeAmount()
        TestData.ResetDataFiles()
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "转帐")
                        Dim w = Application.OpenForms.OfType(Of frmzz)().Single()
                        ToolForms.Ctl(w, "cmbjsfs_sou").Text = "现金"
                        ToolForms.Ctl(w, "cmbjsfs_dsg").Text = "微信"
                        ' A negative amount between two different accounts must be refused with
                        ' the single message 转帐金额录入有误！ and nothing booked.
                        ToolForms.Ctl(w, "txtzzje").Text = "-10"
                        u.Replies.Enqueue("Yes")
                        u.Replies.Enqueue("Yes")
                        CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                        w.Dispose()
                        Assert.Equal({"转帐金额录入有误！"}, u.Messages)
                    End Sub)
        Assert.Equal(0L, One("select count(*) from 出入金记录"))
    End Sub

    ''' <summary>
    ''' 商品租借: after a saved rental the next renter's deposit can still be edited in the grid.
    ''' </summary>
    <Fact>
    Public Sub Rental_DepositStaysEditableAfterASave()
        TestData.ResetDataFiles()
        AddRentalGoods()
        Exec("insert into 租金设置 (类别,散客租金,散客租期,散客超期租金,会员租金,会员租期,会员超期租金) values ('图书',2,7,1,1,14,0.5)")
        WithProgram(Sub(f, u)
                        Program002.ClickMenu(f, "其它业务", "商品租借、商品归还")
                        Dim cz = Application.OpenForms.OfType(Of frmzj_cz)().Single()
                        CType(ToolForms.Ctl(cz, "optsk"), RadioButton).Checked = True
                        ' The same rental window rents 租借甲 twice in a row. Before each save the 押金
                        ' cell must still be editable, and that includes the second renter after
                        ' the first save.
                        For Each renter In {"李四", "王五"}
                            ToolForms.Ctl(cz, "txtskmc").Text = renter
                            ToolForms.Ctl(cz, "txtbhtm").Text = "9787000000011"
                            Key(ToolForms.Ctl(cz, "txtbhtm"), Keys.Enter)
                            Assert.False(CType(ToolForms.Ctl(cz, "DGV"), DataGridView).Rows(0).Cells("押金").ReadOnly)
                            u.Replies.Enqueue("Yes")
                            u.On("frmselect_cmb", Sub(s) CType(ToolForms.Ctl(s, "BtnSave"), Button).PerformClick())
                            CType(ToolForms.Ctl(cz, "BtnSave"), Button).PerformClick()
                        Next
                        ' Disposing of the host window also closes the rental window it contains.
                        Application.OpenForms.OfType(Of frmzj_czgh)().Single().Dispose()
                    End Sub)
        ' Two rentals take the stock of 租借甲 from 2 to 0.
        Assert.Equal(0D, CDec(One("select 数量 from [book仓库] where bkid=1")))
    End Sub
End Class
