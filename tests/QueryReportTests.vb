Imports System.IO
Imports WindowsApplication1

''' <summary>
''' 002's menu 查询报表 and the top-bar reports (F6 商品库存查询, F7 经营报表, F9 业务提醒), from the
''' program's start through frmmain's menus and keys, on the shop's documents written into the main
''' file before the start. Each report family is one job: its test opens each tab whose window runs
''' its own code, runs the tab's 查询/统计 and reads the figures it shows.
''' </summary>
Public Class QueryReportTests
    ''' <summary>
    ''' The main data file sits beside the test executable. Every seed and every extra document in
    ''' this class is written into it, and the program started afterwards reads its data from it.
    ''' </summary>
    Private Shared ReadOnly MainDb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    ''' <summary>
    ''' Sends each statement to ToolForms.ReadOne against MainDb, one after another in the order
    ''' given. A later statement may therefore rely on rows an earlier one wrote.
    ''' </summary>
    Private Shared Sub Exec(ByVal ParamArray statements As String())
        For Each statement In statements
            ToolForms.ReadOne(MainDb, statement)
        Next
    End Sub

    ''' <summary>
    ''' The shop's documents as the program writes them. Today: 10 of a good bought from supplier G1
    ''' at 6 (JH1, unpaid), 2 sold at retail for 12.50 each to member H1 in cash (LS1, in a
    ''' promotion), 3 sold wholesale to customer K1 at 10 (PF1, unpaid, due yesterday), other income
    ''' 50 (房租), an expense 20 (水电), a member top-up of 100. Settled, 402 to 400 days ago: 2
    ''' bought at 5 (JH0), 1 sold wholesale at 11.25 (PF0), 1 returned at retail (LS0). A second good,
    ''' bought then, never sold. The member's birthday is today.
    ''' </summary>
    Friend Shared Sub SeedDocuments()
        ' All dates are written as text in one format, so the reports compare them the same way.
        Dim today = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        ' The settled documents lie one day apart: JH0 at 402 days back, PF0 at 401, LS0 at 400. A
        ' date picker can then pick out one of them, as 日报 at 400 days back and 退货统计 from 401 days
        ' back do below.
        Dim d400 = Date.Now.AddDays(-400).ToString("yyyy-MM-dd HH:mm:ss")
        Dim d401 = Date.Now.AddDays(-401).ToString("yyyy-MM-dd HH:mm:ss")
        Dim d402 = Date.Now.AddDays(-402).ToString("yyyy-MM-dd HH:mm:ss")
        ' The seed keeps its figures in step. Good 1's movements sum to its stock: 2 - 1 + 1 + 10
        ' - 2 - 3 = 7, the same as bookinfo 数量 and book仓库. Good 2 holds 3. K1 owes 41.25 - 11.25 =
        ' 30, over its limit of 10. G1 is owed 100 - 40 = 60. Sales movements carry a negative
        ' quantity and amount, and the retail return LS0 a positive one.
        Exec("insert into 类别 (项目,类别,顺序,类别层次) values ('收入','房租',1,1),('费用','水电',1,1)",
             "insert into bookinfo (bkid,条形码,品名,单位,类别,其它属性2,单价,零售折扣,会员折扣,成本单价,数量,最后进货时间,最后销售时间,建档时间,退货日期,最后进货价,库存提醒,库存下限,出版社,版次,著作,译者,开本,装帧,读者对象,页数,书号,其它属性1,拼音编号,货架号) values " &
                "(1,'9787000000011','报表测试书','本','图书','供应商一',12.5,1,1,6,7,'" & today & "','" & today & "','" & today & "','" & Date.Now.AddDays(3).ToString("yyyy-MM-dd") & "',6,1,9,'','','','','','','','','','','','')," &
                "(2,'9787000000028','滞销测试书','本','图书','供应商一',20,1,1,10,3,'" & d402 & "',null,'" & d402 & "',null,10,0,0,'','','','','','','','','','','','')",
             "insert into book仓库 (bkid,仓库,数量) values (1,'总店仓库',7),(2,'总店仓库',3)",
             "insert into 分店价格表 (bkid,门店名称,零售折扣,会员折扣,有效) values (1,'总店',0.9,0.8,1)",
             "insert into 商品调拨数 (客户编号,bkid,数量) values ('K1',1,2)",
             "insert into 客户信息 (客户编号,客户,总金额,已收款,类别,欠款上限,欠款期限,门店名称) values ('K1','客户一',41.25,11.25,'',10,1,'总店')",
             "insert into 供应商信息 (供应商编号,供应商,总金额,已付款,类别,付款期限,门店名称) values ('G1','供应商一',100,40,'',1,'总店')",
             "insert into 会员信息 (会员卡号,姓名,会员类别,卡内余额,积分点数,累计积分,消费次数,消费累计金额,建卡日期,最新消费日期,门店名称,日期类型,出生日期月,出生日期日) values " &
                "('H1','会员一','普通会员',100,25,25,1,25,'" & today & "','" & today & "','总店','阳历'," & Date.Now.Month & "," & Date.Now.Day & ")",
             "insert into 进货总表 (单据编号,供应商编号,日期,付款期限,仓库,作废,门店名称,合计实洋,合计码洋,合计数量,统计用合计数量,退货,应付款,已付款,去零,业务类型,工号,机器编号,结算方式,经手人,单据备注,来货单号,进货方式,批次,价格类型,供应商流水号,当日流水号,打印,打印时间) values " &
                "('JH0','G1','" & d402 & "','" & d402 & "','总店仓库','有效','总店',40,85,5,5,'进货',0,40,0,'进货单','管理员','01','现金','','','','','','',1,1,0,'')," &
                "('JH1','G1','" & today & "','" & today & "','总店仓库','有效','总店',60,125,10,10,'进货',60,0,0,'进货单','管理员','01','现金','','','','','','',2,1,0,'')",
             "insert into 进货明细表 (单据编号,bkid,数量,统计用数量,实洋,单价,折扣,折后单价,码洋,存放货架号,备注,退货日期) values " &
                "('JH0',1,2,2,10,12.5,0.4,5,25,'','',null),('JH0',2,3,3,30,20,0.5,10,60,'','',null),('JH1',1,10,10,60,12.5,0.48,6,125,'','',null)",
             "insert into 零售总表 (单据编号,日期,门店名称,退货,合计金额,合计数量,合计码洋,合计成本金额,合计毛利金额,合计商品种类,会员卡号,工号,仓库,结算方式,机器编号,业务员) values " &
                "('LS0','" & d400 & "','总店','退货',-12.5,-1,-12.5,-6,-6.5,1,'','管理员','总店仓库','现金','01','管理员')," &
                "('LS1','" & today & "','总店','销售',25,2,25,12,13,1,'H1','管理员','总店仓库','现金','01','管理员')",
             "insert into 零售明细表 (单据编号,bkid,金额,数量,码洋,单价,折后单价,折扣,成本金额,毛利金额,成本单价,活动名称,活动类型) values " &
                "('LS0',1,-12.5,-1,-12.5,12.5,12.5,1,-6,-6.5,6,'','')," &
                "('LS1',1,25,2,25,12.5,12.5,1,12,13,6,'测试活动','单品折扣')",
             "insert into 批发总表 (单据编号,日期,客户编号,作废,门店名称,退货,仓库,合计实洋,合计码洋,合计数量,统计用合计数量,合计成本金额,合计毛利金额,应收款,已收款,去零,业务类型,工号,业务员,机器编号,结算方式,收款期限) values " &
                "('PF0','" & d401 & "','K1','有效','总店','销售','总店仓库',11.25,12.5,1,1,6,5.25,0,11.25,0,'批发单','管理员','管理员','01','现金','" & d401 & "')," &
                "('PF1','" & today & "','K1','有效','总店','销售','总店仓库',30,37.5,3,3,18,12,30,0,0,'批发单','管理员','管理员','01','现金','" & Date.Now.AddDays(-1).ToString("yyyy-MM-dd") & "')",
             "insert into 批发明细表 (单据编号,bkid,数量,统计用数量,实洋,折扣,单价,折后单价,码洋,成本金额,成本单价,毛利金额) values " &
                "('PF0',1,1,1,11.25,0.9,12.5,11.25,12.5,6,6,5.25),('PF1',1,3,3,30,0.8,12.5,10,37.5,18,6,12)",
             "insert into 库存动态表 (bkid,日期,业务,数量,金额,仓库,门店名称,单据编号,成本金额,单价,折扣,折后单价,成本单价,单位名称,单位编号,工号,业务员,提成金额,机器编号) values " &
                "(1,'" & d402 & "','进货单',2,10,'总店仓库','总店','JH0',10,12.5,0.4,5,5,'供应商一','G1','管理员','',0,'01')," &
                "(2,'" & d402 & "','进货单',3,30,'总店仓库','总店','JH0',30,20,0.5,10,10,'供应商一','G1','管理员','',0,'01')," &
                "(1,'" & d401 & "','批发单',-1,-11.25,'总店仓库','总店','PF0',-6,12.5,0.9,11.25,6,'客户一','K1','管理员','管理员',0,'01')," &
                "(1,'" & d400 & "','零售单',1,12.5,'总店仓库','总店','LS0',6,12.5,1,12.5,6,'','','管理员','管理员',0,'01')," &
                "(1,'" & today & "','进货单',10,60,'总店仓库','总店','JH1',60,12.5,0.48,6,6,'供应商一','G1','管理员','',0,'01')," &
                "(1,'" & today & "','零售单',-2,-25,'总店仓库','总店','LS1',-12,12.5,1,12.5,6,'','H1','管理员','管理员',1.25,'01')," &
                "(1,'" & today & "','批发单',-3,-30,'总店仓库','总店','PF1',-18,12.5,0.8,10,6,'客户一','K1','管理员','管理员',1.5,'01')",
             "insert into 收款单 (单据编号,日期,单位类型,单位类型_单位编号,收款金额,从预收款中扣除,去零金额,单据金额,结算方式,单据类型,单据类型_单据编号,工号,门店名称,机器编号,作废) values " &
                "('SK0','" & d401 & "','客户','K1',11.25,0,0,11.25,'现金','批发单','PF0','管理员','总店','01','有效')," &
                "('SK1','" & today & "','客户','K1',0,0,0,30,'现金','批发单','PF1','管理员','总店','01','有效')",
             "insert into 付款单 (单据编号,日期,单位类型,单位类型_单位编号,付款金额,从预付款中扣除,去零金额,单据金额,结算方式,单据类型,单据类型_单据编号,工号,门店名称,机器编号,作废) values " &
                "('FK0','" & d402 & "','供应商','G1',40,0,0,40,'现金','进货单','JH0','管理员','总店','01','有效')," &
                "('FK1','" & today & "','供应商','G1',0,0,0,60,'现金','进货单','JH1','管理员','总店','01','有效')",
             "insert into 其它收入 (单位类型,单位类型_单位编号,单据编号,日期,制单人,经手人,门店名称,合计金额,已收款,去零,应收款,结算方式,收入类别,摘要,金额,机器编号) values ('其它收入','','QT1','" & today & "','管理员','管理员','总店',50,50,0,0,'现金','房租','',50,'01')",
             "insert into 费用支出 (单位类型,单位类型_单位编号,单据编号,日期,制单人,经手人,门店名称,合计金额,已付款,去零,应付款,结算方式,费用类别,摘要,金额,机器编号) values ('费用支出','','FY1','" & today & "','管理员','管理员','总店',20,20,0,0,'现金','水电','',20,'01')",
             "insert into 会员充值记录表 (会员卡号,门店名称,日期,单据编号,机器编号,金额,经手人,制单人,结余) values ('H1','总店','" & today & "','CZ1','01',100,'管理员','管理员',100)",
             "insert into 会员积分表 (会员卡号,日期,门店名称,业务,积分变化,机器编号,备注) values ('H1','" & today & "','总店','零售生成积分',25,'01','LS1')",
             "insert into 出入金记录 (单据类型,单据类型_单据编号,结算方式,门店名称,日期,金额,工号,机器编号,会员卡号) values " &
                "('进货单','JH0','现金','总店','" & d402 & "',-40,'管理员','01','')," &
                "('批发单','PF0','现金','总店','" & d401 & "',11.25,'管理员','01','')," &
                "('零售单','LS0','现金','总店','" & d400 & "',-12.5,'管理员','01','')," &
                "('零售单','LS1','现金','总店','" & today & "',25,'管理员','01','H1')," &
                "('会员充值单','CZ1','现金','总店','" & today & "',100,'管理员','01','H1')," &
                "('其它收入','QT1','现金','总店','" & today & "',50,'管理员','01','')," &
                "('费用支出','FY1','现金','总店','" & today & "',-20,'管理员','01','')")
    End Sub

    ''' <summary>The seed documents, then 002 started as its user starts it.</summary>
    Private Shared Function StartWithDocuments() As frmmain
        ' The order matters. The files are reset, then the documents are written, and only then is
        ' the program started, so it starts on exactly these documents.
        TestData.ResetDataFiles()
        SeedDocuments()
        Return Program002.StartMain()
    End Function

    ''' <summary>Closes every window the test opened, then the main window.</summary>
    Private Shared Sub CloseAll(ByVal main As Form)
        ' Waits for any running query first, so nothing is still working on a window when it is
        ' disposed.
        WaitForPrompt()
        ' The list is copied with ToList because disposing changes Application.OpenForms. TopLevel
        ' leaves out the query windows embedded in tabs; they go with their host.
        For Each w In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot main AndAlso x.TopLevel).ToList()
            w.Dispose()
        Next
        ' The main window is closed last, after the windows it opened.
        Program002.CloseMain(main)
    End Sub

    ''' <summary>
    ''' Set only by OnWindow's handlers, because an exception there happens inside a modal window.
    ''' xUnit makes a new instance of the class for each test, so it never carries over from one
    ''' test to the next.
    ''' </summary>
    Private Failure As Exception

    ''' <summary>
    ''' Plays the steps on the modal window of the given type once it is on top, then closes it. An
    ''' exception in the steps is kept in Failure, for the test to throw once the window is gone.
    ''' </summary>
    Private Sub OnWindow(ByVal u As User, ByVal formName As String, ByVal steps As Action(Of Form))
        ' The steps are handed to u.On before the action that shows the window. The modal window
        ' holds the caller until it closes, so the test cannot reach it any other way.
        u.On(formName, Sub(w)
                           Try
                               steps(w)
                           Catch ex As Exception
                               Failure = ex
                           Finally
                               ' Closed in Finally, so the modal call returns even when a step
                               ' throws. Without this the test would stay stuck inside the window.
                               w.Close()
                           End Try
                       End Sub)
    End Sub

    Private Shared Sub PressKey(ByVal f As Form, ByVal key As Keys)
        ' Calls Control's OnKeyDown on the main window with the key, the handler a real key press
        ' reaches. F6, F7 and F9 are tested through this.
        GetType(Control).GetMethod("OnKeyDown", ToolForms.Hidden).Invoke(f, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>The window that the last action opened.</summary>
    Private Shared Function Opened(Of T As Form)() As T
        ' Takes the last open form of that type. When several are open, this is taken to be the
        ' one just opened.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Clicks 查询报表 > family > item (the family's own item when none is given) and returns the
    ''' window in the tab that the new report window shows.
    ''' </summary>
    Private Shared Function OpenTab(ByVal main As Form, ByVal family As String, Optional ByVal item As String = Nothing) As Form
        ' A copy of the open windows before the click, so the report host it opens can be told
        ' apart.
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        ' With no item, the family's own entry is clicked. Otherwise the item under the family is
        ' clicked.
        If item Is Nothing Then Program002.ClickMenu(main, "查询报表", family) Else Program002.ClickMenu(main, "查询报表", family, item)
        ' Single requires exactly one new window whose type name starts with frmreport_zh. None or
        ' several throws and fails the test.
        Dim host = Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name.StartsWith("frmreport_zh"))
        ' The host's TabControl1 is read by reflection. The selected tab's first control is the
        ' query window, embedded as a Form.
        Dim tabs = CType(host.GetType().GetProperty("TabControl1", ToolForms.Hidden).GetValue(host), TabControl)
        Return CType(tabs.SelectedTab.Controls(0), Form)
    End Function

    ''' <summary>
    ''' A query shows 软件正在处理 (frmprompt_Proc_Call) and takes it down when
    ''' it ends; as a user does, the test goes on once it is gone.
    ''' </summary>
    Private Shared Sub WaitForPrompt()
        ' Reaches the default instance of frmprompt_Proc_Call through My.Forms. Reading that
        ' property creates the instance if none exists, so there is always a worker to ask.
        Dim forms = GetType(frmmain).Assembly.GetType("WindowsApplication1.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
        Dim prompt = forms.GetType().GetProperty("frmprompt_Proc_Call").GetValue(forms)
        Dim worker = CType(prompt.GetType().GetProperty("BackgroundWorker1", ToolForms.Hidden).GetValue(prompt), ComponentModel.BackgroundWorker)
        Dim giveUp = Date.Now.AddSeconds(5)
        ' Application.DoEvents lets the UI thread run the worker's completion and take the prompt
        ' down. After 5 seconds the loop returns without error, so a query that hangs shows up as
        ' a failing assertion later.
        While worker.IsBusy AndAlso Date.Now < giveUp
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Runs the window's 查询/统计 button and gives its grid.</summary>
    Private Shared Function Search(ByVal w As Form) As DataGridView
        ' The click, then the wait, so the grid is read only after the query has filled it.
        ToolForms.Click(w, "BtnFind")
        WaitForPrompt()
        Return CType(ToolForms.Ctl(w, "DGV"), DataGridView)
    End Function

    ''' <summary>The given column of the grid's row whose key column shows keyValue.</summary>
    Private Shared Function Cell(ByVal g As DataGridView, ByVal key As String, ByVal keyValue As String, ByVal col As String) As Object
        ' Single throws when no row, or more than one row, shows keyValue, so a missing or
        ' duplicated row fails the test. Convert.ToString turns an empty cell into "", so an empty
        ' key can be matched too.
        Return g.Rows.Cast(Of DataGridViewRow)().Single(Function(r) Convert.ToString(r.Cells(key).Value) = keyValue).Cells(col).Value
    End Function

    ''' <summary>The given column of the grid's totals row, its last.</summary>
    Private Shared Function Total(ByVal g As DataGridView, ByVal col As String) As Object
        ' Reads the last row, taken as the totals row.
        Return g.Rows(g.Rows.Count - 1).Cells(col).Value
    End Function

    ''' <summary>The given column of each row above the totals row.</summary>
    Private Shared Function Texts(ByVal g As DataGridView, ByVal col As String) As String()
        ' Drops the last row, the totals row. On an empty grid Take(-1) gives no items, so the
        ' result is an empty array.
        Return g.Rows.Cast(Of DataGridViewRow)().Take(g.Rows.Count - 1).Select(Function(r) Convert.ToString(r.Cells(col).Value)).ToArray()
    End Function

    ''' <summary>Makes the row of the given good current and presses 查看明细.</summary>
    Private Shared Sub LookDetail(ByVal w As Form, ByVal g As DataGridView, ByVal good As String)
        ' Makes the 品名 cell of the good's row current, because 查看明细 acts on the current row.
        ' Single fails if the good is missing or listed twice.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().Single(Function(r) Convert.ToString(r.Cells("品名").Value) = good).Cells("品名")
        ToolForms.Click(w, "Btnlookmx")
        WaitForPrompt()
    End Sub

    Private Shared Sub SetPicker(ByVal w As Form, ByVal name As String, ByVal value As Date)
        ' Setting Value raises the picker's ValueChanged, as a change made by hand would.
        CType(ToolForms.Ctl(w, name), DateTimePicker).Value = value
    End Sub

    <Fact>
    Public Sub F6_GoodsStockQueryListsTheStock()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                ' F6 opens 商品库存查询 as frmreport_spkc, read with Opened.
                PressKey(f, Keys.F6)
                Dim g = Search(Opened(Of frmreport_spkc)())
                ' 7 is good 1's stock in the 总店仓库 warehouse, from book仓库.
                Assert.Equal(7D, CDec(Cell(g, "品名", "报表测试书", "库存数量")))
                ' 147.5 = 7 × 12.5 + 3 × 20. This is each good's stock times its 单价, not its cost
                ' of 6 or 10, which would give 72.
                Assert.Equal(147.5D, CDec(Total(g, "库存金额")))
                ' No message box appeared during the query.
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>
    ''' F7 opens 经营报表 as a dialog; it shows today's sales and margin at once, then the summary
    ''' and the seven-day sales chart (its chart control is the stand-in under stubs/Charting).
    ''' </summary>
    <Fact>
    Public Sub F7_BusinessReportShowsTodaysFiguresSummaryAndTrend()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                Dim sales As String = Nothing, margin As String = Nothing
                Dim summary As String() = Nothing, trend As DataGridView = Nothing
                ' The steps are set up before F7, which shows 经营报表 as a dialog. They read the
                ' window while it is open; the asserts run after it closes.
                OnWindow(u, "frmreport_jybb", Sub(w)
                                                  ' Today's sales are 55 = LS1 25 + PF1 30. The margin
                                                  ' is 25 = 13 + 12 from the same two documents.
                                                  sales = ToolForms.Ctl(w, "lbxsje_jt").Text
                                                  margin = ToolForms.Ctl(w, "lbml_jt").Text
                                                  ' optzh switches the grid to the summary. 采购进货 60
                                                  ' comes from JH1, today's only purchase.
                                                  CType(ToolForms.Ctl(w, "optzh"), RadioButton).Checked = True
                                                  Dim g = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                                                  summary = g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("项目").Value & "=" & r.Cells("金额").Value)).ToArray()
                                                  ' optchart switches to the seven-day trend. trend
                                                  ' keeps the same grid object and is read after the
                                                  ' dialog has closed.
                                                  CType(ToolForms.Ctl(w, "optchart"), RadioButton).Checked = True
                                                  trend = g
                                              End Sub)
                PressKey(f, Keys.F7)
                ' An exception from the dialog's steps surfaces here, once the dialog is gone.
                If Failure IsNot Nothing Then Throw Failure
                Assert.Empty(u.Messages)
                Assert.Equal("55.00", sales)
                Assert.Equal("25.00", margin)
                Assert.Contains("采购进货=60.00", summary)
                ' One row for each of seven days. Today's row, keyed MM-dd, holds 55.
                Assert.Equal(7, trend.Rows.Count)
                Assert.Equal(55D, CDec(Cell(trend, "日期", Date.Now.ToString("MM-dd"), "金额")))
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>
    ''' 综合查询: the family's item opens 商品查询; each of the 20 items opens its own tab holding its
    ''' query window; the 零售交班报表 tab totals the cash of each business type.
    ''' </summary>
    <Fact>
    Public Sub QueryCentreOpensEachTabsWindow()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                ' The family's own entry opens 商品查询.
                Assert.IsType(Of frmDoc_Find)(OpenTab(f, "综合查询"))
                Dim items = New Dictionary(Of String, Type) From {
                    {"商品查询", GetType(frmDoc_Find)}, {"库存查询", GetType(frmreport_spkc)}, {"会员查询", GetType(frmhyxx_find)},
                    {"客户", GetType(frmkh_Find)}, {"供应商", GetType(frmgys_Find)}, {"零售单", GetType(frmqt_find)},
                    {"出入金记录", GetType(frmqt_crj_find)}, {"经营报表", GetType(frmreport_jybb)}, {"零售交班报表", GetType(frmreport_jbbb)},
                    {"批发单", GetType(frmpf_find)}, {"进货单", GetType(Frmjh_Find)}, {"盘点单", GetType(FrmKcpd_Find)},
                    {"报损单", GetType(frmkcbs_Find)}, {"报溢单", GetType(frmkcby_Find)}, {"转仓单", GetType(frmkczc_admin)}, {"调拨单", GetType(frmkcdb_find)},
                    {"收款单", GetType(frmsk_find)}, {"付款单", GetType(Frmfk_find)}, {"其它收入", GetType(frmqtsr_find)}, {"费用支出", GetType(frmfyzc_find)}}
                ' Each item opens a new host. Assert.IsType checks the exact window type in its
                ' selected tab.
                For Each item In items
                    Dim w = OpenTab(f, "综合查询", item.Key)
                    Assert.IsType(item.Value, w)
                    ' 零售交班报表: 会员充值单 is 100 from CZ1. 零售销售合计 is 25, from LS1 alone; the return LS0,
                    ' 400 days back, is not in it.
                    If item.Key = "零售交班报表" Then
                        Dim g = Search(w)
                        Assert.Equal(100D, CDec(Cell(g, "项目", "会员充值单", "金额")))
                        Assert.Equal(25D, CDec(Cell(g, "项目", "零售销售合计", "金额")))
                    End If
                    ' Closing each host keeps the twenty hosts from piling up while the loop runs.
                    w.ParentForm.Close()
                Next
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    <Fact>
    Public Sub StockReports_BalancesMovementsAndAlerts()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                ' The family's own entry opens the stock query window.
                Assert.IsType(Of frmreport_spkc)(OpenTab(f, "库存报表"))
                Dim g = Search(OpenTab(f, "库存报表", "库存汇总"))
                ' 上期 2 = JH0 +2, PF0 -1, LS0 +1. 入库 10 is JH1. 出库 5 = LS1 2 + PF1 3. 结存 2 + 10 - 5
                ' = 7.
                Assert.Equal({2D, 10D, 5D, 7D}, {"上期结存数量", "本期入库数量", "本期出库数量", "本期结存数量"}.Select(Function(c) CDec(Cell(g, "品名", "报表测试书", c))))
                g = Search(OpenTab(f, "库存报表", "库存明细"))
                ' Only today's three movements are listed. Their changes total 10 - 2 - 3 = 5.
                Assert.Equal({"JH1", "LS1", "PF1"}, Texts(g, "单据编号"))
                Assert.Equal(5D, CDec(Total(g, "变动数量")))
                g = Search(OpenTab(f, "库存报表", "库存不足提醒"))
                ' The shortfall is the floor 9 minus the stock 7, which is 2.
                Assert.Equal(2D, CDec(Cell(g, "品名", "报表测试书", "缺货数量")))
                g = Search(OpenTab(f, "库存报表", "退货日期提醒"))
                ' Only good 1 has a return date, 3 days ahead. Good 2's is null and it is not
                ' listed.
                Assert.Equal({"报表测试书"}, Texts(g, "品名"))
                g = Search(OpenTab(f, "库存报表", "滞销商品"))
                ' Only good 2 is listed. It was bought 402 days back, never sold, and its last
                ' sale is null.
                Assert.Equal({"滞销测试书"}, Texts(g, "品名"))
                g = Search(OpenTab(f, "库存报表", "调拨数统计"))
                ' The 2 comes from the seeded 商品调拨数 row for K1.
                Assert.Equal(2D, CDec(Cell(g, "品名", "报表测试书", "数量")))
                g = Search(OpenTab(f, "库存报表", "库存对比"))
                ' 5 sold = 2 retail + 3 wholesale.
                Assert.Equal(5D, CDec(Cell(g, "品名", "报表测试书", "销售数量")))
                g = Search(OpenTab(f, "库存报表", "综合业务表"))
                ' Today's movement of each business type for good 1: stock 7, purchase +10,
                ' wholesale -3, retail -2.
                Assert.Equal({7D, 10D, -3D, -2D}, {"当前库存", "进货单", "批发单", "零售单"}.Select(Function(c) CDec(Cell(g, "品名", "报表测试书", c))))
                ' 调拨数统计's 查看明细 on a good lists the transfer documents of that good alone.
                Dim today = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
                ' Adds a transfer count and a document for good 2 beside good 1's DB1. This gives
                ' the detail below something it has to leave out.
                Exec("insert into 商品调拨数 (客户编号,bkid,数量) values ('K1',2,1)",
                     "insert into 调拨单 (单据编号,bkid,日期,仓库,作废,门店名称,客户编号,调拨方向,调拨数量) values ('DB1',1,'" & today & "','总店仓库','有效','总店','K1','调出',2),('DB2',2,'" & today & "','总店仓库','有效','总店','K1','调出',1)")
                Dim w = OpenTab(f, "库存报表", "调拨数统计")
                LookDetail(w, Search(w), "报表测试书")
                ' 查看明细 opens frmkcdb_find. Its grid must hold DB1 alone, not DB2 of good 2.
                Assert.Equal({"DB1"}, Texts(CType(ToolForms.Ctl(Opened(Of frmkcdb_find)(), "DGV"), DataGridView), "单据编号"))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    <Fact>
    Public Sub MemberReports_BalancesPurchasesAndPoints()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                ' The family's own entry opens the member query window.
                Assert.IsType(Of frmhyxx_find)(OpenTab(f, "会员报表"))
                Dim g = Search(OpenTab(f, "会员报表", "余额统计"))
                ' No opening balance. The top-up is 100, and the balance stays 100 because LS1 was
                ' paid in cash, not from the card.
                Assert.Equal({0D, 100D, 100D}, {"期初金额", "充值金额", "结存金额"}.Select(Function(c) CDec(Cell(g, "会员卡号", "H1", c))))
                g = Search(OpenTab(f, "会员报表", "充值消费明细"))
                Assert.Equal(100D, CDec(Cell(g, "单据编号", "CZ1", "金额")))
                ' The purchase LS1 shows as -25 beside the +100 top-up.
                Assert.Equal(-25D, CDec(Cell(g, "单据编号", "LS1", "金额")))
                g = Search(OpenTab(f, "会员报表", "购物汇总【会员】"))
                ' The margin is 13 = LS1's 25 minus its cost of 12.
                Assert.Equal(13D, CDec(Cell(g, "会员卡号", "H1", "销售毛利")))
                g = Search(OpenTab(f, "会员报表", "购物汇总【商品】"))
                Assert.Equal(2D, CDec(Cell(g, "品名", "报表测试书", "销售数量")))
                g = Search(OpenTab(f, "会员报表", "购物明细"))
                Assert.Equal(25D, CDec(Cell(g, "单据编号", "LS1", "销售实洋")))
                g = Search(OpenTab(f, "会员报表", "积分汇总"))
                ' The 25 points come from the 会员积分表 row with business 零售生成积分.
                Assert.Equal(25D, CDec(Cell(g, "会员卡号", "H1", "零售生成积分")))
                g = Search(OpenTab(f, "会员报表", "积分明细"))
                Assert.Equal(25D, CDec(Cell(g, "会员卡号", "H1", "积分变化")))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>客户报表; the ledger and the goods of one customer ask for the customer first.</summary>
    <Fact>
    Public Sub CustomerReports_LedgerSalesAndOverdue()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                Assert.IsType(Of frmkh_Find)(OpenTab(f, "客户报表"))
                Dim g = Search(OpenTab(f, "客户报表", "客户应收帐簿"))
                ' 上期 0 because PF0 was settled by SK0. 本期 30 is PF1's unpaid amount.
                Assert.Equal({0D, 30D, 30D}, {"上期结存金额", "本期发生金额", "本期结存金额"}.Select(Function(c) CDec(Cell(g, "客户编号", "K1", c))))
                Dim w = OpenTab(f, "客户报表", "往来明细帐")
                Search(w)
                ' With no customer chosen, the query only shows this message. The list is cleared
                ' so the final Assert.Empty checks just what follows.
                Assert.Equal({"请先选择客户！"}, u.Messages)
                u.Messages.Clear()
                ' The customer is chosen by its combo text, number and name joined by " | ".
                ToolForms.Ctl(w, "cmbkh").Text = "K1 | 客户一"
                g = Search(w)
                Assert.Contains("PF1", Texts(g, "单据编号"))
                g = Search(OpenTab(f, "客户报表", "销售汇总"))
                Assert.Equal(30D, CDec(Cell(g, "客户", "客户一", "应收款")))
                g = Search(OpenTab(f, "客户报表", "销售明细"))
                ' Only PF1 is listed; PF0, 401 days back, is not.
                Assert.Equal({"PF1"}, Texts(g, "单据编号"))
                w = OpenTab(f, "客户报表", "客户销售商品查询")
                ToolForms.Ctl(w, "cmbkh").Text = "K1 | 客户一"
                g = Search(w)
                Assert.Contains("报表测试书", Texts(g, "品名"))
                g = Search(OpenTab(f, "客户报表", "商品销售价差异"))
                ' The latest discount is PF1's 0.8, and the one before is PF0's 0.9.
                Assert.Equal({0.8D, 0.9D}, {"最后销售折扣", "上次销售折扣"}.Select(Function(c) CDec(Cell(g, "品名", "报表测试书", c))))
                g = Search(OpenTab(f, "客户报表", "欠款超上限的客户"))
                ' K1 owes 30, over its limit of 10.
                Assert.Equal({"K1"}, Texts(g, "客户编号"))
                g = Search(OpenTab(f, "客户报表", "超期未结清的单据"))
                ' PF1 fell due yesterday and is unpaid. PF0 was settled, so it is not listed.
                Assert.Equal({"PF1"}, Texts(g, "单据编号"))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>
    ''' 销售报表; 日报 on the day of the return has a retail document and no wholesale one, and
    ''' 退货统计 looks back to it.
    ''' </summary>
    <Fact>
    Public Sub SalesReports_AnalysesPeriodsRankingsAndReturns()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                Assert.IsType(Of frmDoc_Find)(OpenTab(f, "销售报表"))
                Dim g = Search(OpenTab(f, "销售报表", "销售分析ABC"))
                Assert.Equal("C-C-C", Cell(g, "品名", "报表测试书", "综合ABC"))
                g = Search(OpenTab(f, "销售报表", "销售汇总"))
                ' Good 1's totals: quantity 2 + 3 = 5, amount 25 + 30 = 55, margin 13 + 12 = 25.
                Assert.Equal({5D, 55D, 25D}, {"销售数量", "销售实洋", "销售毛利"}.Select(Function(c) CDec(Cell(g, "品名", "报表测试书", c))))
                g = Search(OpenTab(f, "销售报表", "销售明细"))
                Assert.Equal(30D, CDec(Cell(g, "单据编号", "PF1", "销售实洋")))
                g = Search(OpenTab(f, "销售报表", "年报"))
                ' This month's row: sales 55, other income 50 from QT1, expense 20 from FY1. The
                ' month key is yyyy-MM.
                Assert.Equal({55D, 50D, 20D}, {"实际销售", "其它收入", "费用支出"}.Select(Function(c) CDec(Cell(g, "月份", Date.Now.ToString("yyyy-MM"), c))))
                g = Search(OpenTab(f, "销售报表", "月报"))
                ' The day column's name has a space in it: "日 期".
                Assert.Equal(55D, CDec(Cell(g, "日 期", Date.Now.ToString("yyyy-MM-dd"), "实际销售")))
                Dim w = OpenTab(f, "销售报表", "日报")
                g = Search(w)
                Assert.Equal(55D, CDec(Total(g, "实际销售")))
                ' Moves the day to 400 days back. Only the return LS0 is listed, and its 12.5
                ' shows in the 销售退货 total.
                SetPicker(w, "dtprq", Date.Now.AddDays(-400))
                g = Search(w)
                Assert.Equal({"LS0"}, Texts(g, "单据编号"))
                Assert.Equal(12.5D, CDec(Total(g, "销售退货")))
                g = Search(OpenTab(f, "销售报表", "分时段"))
                ' The time rows are keyed by the current hour followed by 点.
                Assert.Equal(55D, CDec(Cell(g, "时 间", Date.Now.ToString("HH") & "点", "实际销售")))
                g = Search(OpenTab(f, "销售报表", "销售排行、分类汇总"))
                Assert.Equal(5D, CDec(Cell(g, "品名", "报表测试书", "销售数量")))
                w = OpenTab(f, "销售报表", "销售比较")
                ' The barcode picks good 1 for the comparison.
                ToolForms.Ctl(w, "txttxm").Text = "9787000000011"
                g = Search(w)
                Assert.Equal(5D, CDec(Total(g, "销售数量")))
                w = OpenTab(f, "销售报表", "退货统计")
                ' A start 401 days back takes in the return LS0, dated 400 days back.
                SetPicker(w, "DTPrq1", Date.Now.AddDays(-401))
                g = Search(w)
                Assert.Equal({"LS0"}, Texts(g, "单据编号"))
                g = Search(OpenTab(f, "销售报表", "零售活动统计"))
                ' LS1's detail carries the promotion 测试活动, so its 25 is counted there.
                Assert.Equal(25D, CDec(Cell(g, "活动名称", "测试活动", "销售实洋")))
                ' 销售汇总's 查看明细 on a good lists that good's sales alone.
                Exec("insert into 库存动态表 (bkid,日期,业务,数量,金额,仓库,门店名称,单据编号,成本金额,单价,工号,业务员,机器编号) values (2,'" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "','零售单',-1,-20,'总店仓库','总店','LS2',-10,20,'管理员','管理员','01')")
                ' Before this a sale LS2 of good 2 was added. The detail for good 1 must list LS1
                ' and PF1 only. Rows with an empty 单据编号 are dropped and the rest sorted before
                ' comparing.
                w = OpenTab(f, "销售报表", "销售汇总")
                LookDetail(w, Search(w), "报表测试书")
                Assert.Equal({"LS1", "PF1"}, Texts(CType(ToolForms.Ctl(Opened(Of frmreport_spxsmxb)(), "DGV"), DataGridView), "单据编号").Where(Function(d) d <> "").OrderBy(Function(d) d))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    <Fact>
    Public Sub SupplierReports_LedgerPurchasesAndGoods()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                ' The family's own entry opens the supplier query window.
                Assert.IsType(Of frmgys_Find)(OpenTab(f, "供应商报表"))
                Dim g = Search(OpenTab(f, "供应商报表", "供应商应付帐簿"))
                ' 本期 60 is JH1, unpaid. JH0 was settled by FK0, so 上期 is 0.
                Assert.Equal({0D, 60D, 60D}, {"上期结存金额", "本期发生金额", "本期结存金额"}.Select(Function(c) CDec(Cell(g, "供应商编号", "G1", c))))
                Dim w = OpenTab(f, "供应商报表", "往来明细")
                ' The supplier is chosen by its combo text, number and name joined by " | ".
                ToolForms.Ctl(w, "cmbgys").Text = "G1 | 供应商一"
                g = Search(w)
                Assert.Contains("JH1", Texts(g, "单据编号"))
                g = Search(OpenTab(f, "供应商报表", "采购汇总"))
                Assert.Equal(60D, CDec(Cell(g, "供应商编号", "G1", "采购实洋")))
                g = Search(OpenTab(f, "供应商报表", "采购明细"))
                Assert.Equal(60D, CDec(Cell(g, "单据编号", "JH1", "应付款")))
                w = OpenTab(f, "供应商报表", "供应商采购商品查询")
                ToolForms.Ctl(w, "cmbgys").Text = "G1 | 供应商一"
                g = Search(w)
                Assert.Contains("报表测试书", Texts(g, "品名"))
                g = Search(OpenTab(f, "供应商报表", "商品采购价差异"))
                ' JH1's discount is 0.48 = 6 / 12.5, and JH0's before it is 0.4.
                Assert.Equal({0.48D, 0.4D}, {"最后进货折扣", "上次进货折扣"}.Select(Function(c) CDec(Cell(g, "品名", "报表测试书", c))))
                g = Search(OpenTab(f, "供应商报表", "供应商商品库存汇总"))
                ' 10 = 7 + 3: both goods name 供应商一 in 其它属性2, so their stocks add up.
                Assert.Equal(10D, CDec(Cell(g, "供应商名称", "供应商一", "库存数量")))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>采购报表; a purchase found in its 进货单 tab opens, and 打印 writes its rows.</summary>
    <Fact>
    Public Sub PurchaseReports_TotalsRankingAndPrintedDocument()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                Assert.IsType(Of frmDoc_Find)(OpenTab(f, "采购报表"))
                Dim g = Search(OpenTab(f, "采购报表", "商品采购汇总"))
                ' Good 1's purchases in range add to 60, from JH1.
                Assert.Equal(60D, CDec(Cell(g, "品名", "报表测试书", "采购实洋")))
                g = Search(OpenTab(f, "采购报表", "商品采购明细"))
                Assert.Equal(10D, CDec(Cell(g, "单据编号", "JH1", "数量")))
                g = Search(OpenTab(f, "采购报表", "采购排行"))
                ' The category's discount is 0.48 = 实洋 60 / 码洋 125 of JH1.
                Assert.Equal(0.48D, CDec(Cell(g, "类别", "图书", "折扣")))

                Dim printOut = Path.Combine(Application.StartupPath, "printout")
                ' Old print files are removed, so the Single below finds exactly the file this
                ' print writes.
                If Directory.Exists(printOut) Then Directory.Delete(printOut, True)
                Dim find = OpenTab(f, "采购报表", "进货单")
                g = Search(find)
                ' The first listed purchase is made current, and btnlook opens it as Frmjh.
                g.CurrentCell = g.Rows(0).Cells("单据编号")
                ToolForms.Click(find, "btnlook")
                WaitForPrompt()
                ' The print dialog is modal, so its steps are set up before BtnPrn. Its btnprn
                ' writes the print file.
                OnWindow(u, "frmprndj", Sub(d) ToolForms.Click(d, "btnprn"))
                ToolForms.Click(Opened(Of Frmjh)(), "BtnPrn")
                If Failure IsNot Nothing Then Throw Failure
                Dim printed = File.ReadAllText(Directory.GetFiles(printOut).Single())
                Assert.Contains("打印格式" & vbTab & "打印格式_进货单_A4_210x297.frx", printed)
                Assert.Contains("供应商一", printed)
                Assert.Contains("JH1", printed)
                ' The good's name is searched after [明细记录], so it must be in the detail rows, not
                ' only in the heading.
                Assert.Contains("报表测试书", printed.Substring(printed.IndexOf("[明细记录]")))
                ' 商品采购汇总's 查看明细 on a good lists that good's purchases alone.
                Exec("insert into 库存动态表 (bkid,日期,业务,数量,金额,仓库,门店名称,单据编号,成本金额,单价,工号,机器编号) values (2,'" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "','进货单',1,10,'总店仓库','总店','JH2',10,20,'管理员','01')")
                ' Before this a purchase JH2 of good 2 was added. The detail for good 1 must list
                ' JH1 alone, not JH2.
                Dim w = OpenTab(f, "采购报表", "商品采购汇总")
                LookDetail(w, Search(w), "报表测试书")
                Assert.Equal({"JH1"}, Texts(CType(ToolForms.Ctl(Opened(Of frmreport_spcgmxb)(), "DGV"), DataGridView), "单据编号").Where(Function(d) d <> ""))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>进货单 query with 单据金额范围 价格区间 and only its lower amount given.</summary>
    <Fact>
    Public Sub PurchaseQuery_AmountRangeWithOnlyALowerBound()
        Dim f = StartWithDocuments()
        Try
            ' This test opens no User, so any message box is not recorded.
            Dim find = OpenTab(f, "采购报表", "进货单")
            Dim range = ToolForms.Ctl(find, "UC_jefwdj")
            ' The check box turns the amount range on. In 价格区间 mode with only the lower bound 50,
            ' JH1 at 60 qualifies and JH0 at 40 does not.
            CType(range.Controls.Find("ChkFind_je", True).Single(), CheckBox).Checked = True
            range.Controls.Find("cmbje_Gs", True).Single().Text = "价格区间"
            range.Controls.Find("txtje1", True).Single().Text = "50"
            Assert.Equal({"JH1"}, Texts(Search(find), "单据编号"))
        Finally
            CloseAll(f)
        End Try
    End Sub

    <Fact>
    Public Sub SalespersonReports_Commission()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                ' The family's own entry is 业绩汇总. Good 1's commission is 2.75 = LS1 1.25 + PF1
                ' 1.5.
                Dim g = Search(OpenTab(f, "业务员报表"))
                Assert.Equal(2.75D, CDec(Cell(g, "品名", "报表测试书", "提成金额")))
                g = Search(OpenTab(f, "业务员报表", "业务员业绩明细"))
                ' Each document's commission comes from its own movement row.
                Assert.Equal({1.25D, 1.5D}, {"LS1", "PF1"}.Select(Function(d) CDec(Cell(g, "单据编号", d, "提成金额"))))
                ' 查看明细 on a good of 业务员业绩汇总 lists that good's rows alone.
                Exec("insert into 库存动态表 (bkid,日期,业务,数量,金额,仓库,门店名称,单据编号,成本金额,单价,工号,业务员,提成金额,机器编号) values (2,'" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "','零售单',-1,-20,'总店仓库','总店','LS2',-10,20,'管理员','管理员',0.5,'01')")
                ' Before this a sale LS2 of good 2 with a commission of 0.5 was added. The detail
                ' for good 1 must hold LS1 and PF1 only.
                Dim w = OpenTab(f, "业务员报表")
                LookDetail(w, Search(w), "报表测试书")
                Assert.Equal({"LS1", "PF1"}, Texts(CType(ToolForms.Ctl(Opened(Of frmreport_ywymxb)(), "DGV"), DataGridView), "单据编号").OrderBy(Function(d) d))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    <Fact>
    Public Sub FinanceReports_StoreStatePricesAndIncomeExpense()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                ' The family's own entry opens FrmStart_Promt, the same window as F9.
                Assert.IsType(Of FrmStart_Promt)(OpenTab(f, "财务、运营"))
                Dim g = Search(OpenTab(f, "财务、运营", "店铺运营情况"))
                ' This month's sales, 55, keyed yyyy-MM.
                Assert.Equal(55D, CDec(Cell(g, "统计日期", Date.Now.ToString("yyyy-MM"), "销售金额")))
                g = Search(OpenTab(f, "财务、运营", "分店价格比较"))
                ' The branch retail price 11.25 = 12.5 × the 0.9 retail discount in 分店价格表.
                Assert.Equal({12.5D, 11.25D}, {"总店零售价", "分店零售价"}.Select(Function(c) CDec(Cell(g, "品名", "报表测试书", c))))
                g = Search(OpenTab(f, "财务、运营", "收支类别统计"))
                ' The category names appear in the grid with two leading spaces, and are matched
                ' that way.
                Assert.Equal({50D, 20D}, {"  房租", "  水电"}.Select(Function(c) CDec(Cell(g, "类别", c, "金额"))))
                g = Search(OpenTab(f, "财务、运营", "收支类别明细"))
                ' The expense shows negative, the income positive.
                Assert.Equal({50D, -20D}, {"QT1", "FY1"}.Select(Function(d) CDec(Cell(g, "单据编号", d, "金额"))))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    <Fact>
    Public Sub OtherIncomeQueryListsTheIncome()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                ' This menu item opens its window directly, with no report tab around it.
                Program002.ClickMenu(f, "查询报表", "财务、运营", "其它收入单查询")
                Dim g = Search(Opened(Of frmqtsr_find)())
                Assert.Equal(50D, CDec(Cell(g, "单据编号", "QT1", "合计金额")))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    <Fact>
    Public Sub ExpenseQueryListsTheExpense()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "查询报表", "财务、运营", "费用支出单查询")
                Dim g = Search(Opened(Of frmfyzc_find)())
                Assert.Equal(20D, CDec(Cell(g, "单据编号", "FY1", "合计金额")))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>
    ''' The customers' own query window: a barcode finds the good, and touching its card shows the
    ''' stock by store.
    ''' </summary>
    <Fact>
    Public Sub CustomerSelfQueryFindsTheGoodAndItsStock()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                Dim found As String = Nothing, stock As Object = Nothing
                ' Set up before the menu click, because the window is modal. The steps search,
                ' touch the card and read the stock while it is open.
                OnWindow(u, "frmDOc_UserFind", Sub(w)
                                                   ToolForms.Ctl(w, "txttxm").Text = "9787000000011"
                                                   ToolForms.Click(w, "BtnFind")
                                                   ' Exactly one card is expected for the barcode.
                                                   Dim card = ToolForms.Ctl(w, "FlowLayoutPanel_find").Controls.OfType(Of uc_userfind)().Single()
                                                   found = card.DocName
                                                   ' Calls the name box's protected OnClick, as
                                                   ' touching the card would.
                                                   GetType(Control).GetMethod("OnClick", ToolForms.Hidden).Invoke(card.Controls.Find("txtmc", True).Single(), {EventArgs.Empty})
                                                   stock = Cell(CType(w.GetType().GetProperty("DGV", ToolForms.Hidden).GetValue(w), DataGridView), "门店名称", "总店", "库存数")
                                               End Sub)
                Program002.ClickMenu(f, "查询报表", "顾客自助查询窗口")
                If Failure IsNot Nothing Then Throw Failure
                Assert.Equal("报表测试书", found)
                ' 7 is good 1's stock at 总店, from book仓库.
                Assert.Equal(7D, CDec(stock))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>
    ''' F9 (as 查询报表 > 业务提醒) opens the reminders: new and birthday members, goods under their
    ''' stock floor, overdue wholesale documents, customers over their credit limit.
    ''' </summary>
    <Fact>
    Public Sub F9_BusinessRemindersCountWhatNeedsAttention()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                PressKey(f, Keys.F9)
                Dim g = CType(ToolForms.Ctl(Opened(Of FrmStart_Promt)(), "DGV"), DataGridView)
                ' Each count is 1. H1 was created today and has its birthday today. Good 1 is 7
                ' against a floor of 9; good 2's floor is 0. PF1 is overdue. K1 owes 30 against
                ' 10. The item name is joined into both sides, so a failure names the item.
                For Each item In {"新增会员数", "当天生日的会员个数", "【库存数量】低于设定的下限的商品种类", "客户超期未结清的批发单数", "累计欠款超出上限的客户数"}
                    Assert.Equal(item & "=1", item & "=" & Convert.ToString(Cell(g, "项目名称", item, "数量")))
                Next
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>
    ''' A report's 图表 (Chart_Disp): with nothing counted yet it says so; with several amount
    ''' columns it asks which one, then the chart window draws one point a goods row.
    ''' </summary>
    <Fact>
    Public Sub ReportChart_AsksForTheColumnAndDrawsEachRow()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                Dim w = OpenTab(f, "库存报表", "库存汇总")
                ' Before any query the grid is empty, so the button shows only this message.
                ToolForms.Click(w, "btnchart")
                Assert.Equal({"表格中没有内容，请先统计！"}, u.Messages)
                Search(w)
                Dim points As String() = Nothing
                ' Two windows follow one click: the column picker, then the chart. Their steps are
                ' set up in that order, before the click.
                OnWindow(u, "frmselect_chart_colname", Sub(d)
                                                            ToolForms.Ctl(d, "cmblb").Text = "本期结存数量"
                                                            ToolForms.Click(d, "btnok")
                                                        End Sub)
                OnWindow(u, "frmchart", Sub(c)
                                            Dim chart = CType(c.GetType().GetProperty("Chart1", ToolForms.Hidden).GetValue(c), DataVisualization.Charting.Chart)
                                            points = chart.Series(0).Points.Take(2).Select(Function(p) p.AxisLabel & "=" & p.Label).ToArray()
                                        End Sub)
                ToolForms.Click(w, "btnchart")
                If Failure IsNot Nothing Then Throw Failure
                ' The first two points are the goods' closing stocks: good 1 7, good 2 3.
                Assert.Equal({"报表测试书=7", "滞销测试书=3"}, points)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>
    ''' F7 经营报表 by store, with a payment to a supplier by a method left empty: the sales-only
    ''' 小计 is 25 sales + 100 top-up; the full one subtracts the payment (25 + 100 + 50 income - 20
    ''' expense - 40). The slow sellers leave a date that was never set blank; the trend chart
    ''' ends on its closing zero point.
    ''' </summary>
    <Fact>
    Public Sub F7_BusinessReportStoreTotalsSlowSellersAndTrendEnd()
        Dim f = StartWithDocuments()
        Try
            ' A supplier payment of 40 with no payment method, written before the dialog opens.
            Exec("insert into 出入金记录 (单据类型,单据类型_单据编号,结算方式,门店名称,日期,金额,工号,机器编号,会员卡号) values ('付款单','FK2',null,'总店','" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "',-40,'管理员','01','')")
            Using u As New User()
                Dim saleOnly As Object = Nothing, subtotal As Object = Nothing, lastSale As Object = Nothing, lastBuy As Object = Nothing, closing As String = Nothing
                OnWindow(u, "frmreport_jybb", Sub(w)
                                                  ' The slow-seller list is filled first and read from
                                                  ' its own grid.
                                                  ToolForms.Click(w, "btnzxsp")
                                                  Dim slow = CType(ToolForms.Ctl(w, "dgvzxsp"), DataGridView)
                                                  lastSale = Cell(slow, "品名", "滞销测试书", "最后销售时间")
                                                  lastBuy = Cell(slow, "品名", "报表测试书", "最后进货时间")
                                                  ' With the store view chosen, the first 小计 is read
                                                  ' with the sales-only box as the window left it.
                                                  CType(ToolForms.Ctl(w, "optstorename"), RadioButton).Checked = True
                                                  Dim g = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                                                  saleOnly = Cell(g, "门店名称", "总店", "小计")
                                                  CType(ToolForms.Ctl(w, "chkstorename_onlysale"), CheckBox).Checked = False
                                                  ToolForms.Click(w, "BtnFind")
                                                  subtotal = Cell(g, "门店名称", "总店", "小计")
                                                  CType(ToolForms.Ctl(w, "optchart"), RadioButton).Checked = True
                                                  Dim chart = CType(w.GetType().GetProperty("Chart1", ToolForms.Hidden).GetValue(w), DataVisualization.Charting.Chart)
                                                  closing = chart.Series(0).Points.Last().Label
                                              End Sub)
                PressKey(f, Keys.F7)
                If Failure IsNot Nothing Then Throw Failure
                Assert.Empty(u.Messages)
                ' 125 = 25 sales + 100 top-up. 115 = 125 + 50 income - 20 expense - 40 payment.
                Assert.Equal({125D, 115D}, {CDec(saleOnly), CDec(subtotal)})
                Assert.Equal({"", ""}, {Convert.ToString(lastSale), Convert.ToString(lastBuy)})
                ' The trend chart's last point is labelled 0.
                Assert.Equal("0", closing)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>
    ''' 供应商报表 > 往来明细 with a payment record of a type the ledger does not list, and
    ''' 库存报表 > 库存对比 naming each good's latest supplier.
    ''' </summary>
    <Fact>
    Public Sub SupplierLedgerOtherTypeAndStockCompareSuppliers()
        Dim f = StartWithDocuments()
        Try
            ' A payment of type 期初建帐, beside the purchase payments. The book进货折扣 rows give each
            ' good a latest purchase from G1.
            Exec("insert into 付款单 (单据编号,日期,单位类型,单位类型_单位编号,付款金额,从预付款中扣除,去零金额,单据金额,结算方式,单据类型,单据类型_单据编号,工号,门店名称,机器编号,作废) values ('FK2','" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "','供应商','G1',0,0,0,0,'现金','期初建帐','','管理员','总店','01','有效')",
                 "insert into book进货折扣 (bkid,供应商编号,日期,数量,折扣) values (1,'G1','" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "',10,0.48),(2,'G1','" & Date.Now.AddDays(-402).ToString("yyyy-MM-dd HH:mm:ss") & "',3,0.5)")
            Using u As New User()
                Dim w = OpenTab(f, "供应商报表", "往来明细")
                ToolForms.Ctl(w, "cmbgys").Text = "G1 | 供应商一"
                Assert.Contains("JH1", Texts(Search(w), "单据编号"))
                Dim g = Search(OpenTab(f, "库存报表", "库存对比"))
                ' Both goods name 供应商一 as their supplier in the comparison.
                Assert.Equal({"供应商一", "供应商一"}, {"报表测试书", "滞销测试书"}.Select(Function(p) Convert.ToString(Cell(g, "品名", p, "供应商"))))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>销售分析ABC over days when only a free gift left the shop.</summary>
    <Fact>
    Public Sub SalesAbc_RangeWithOnlyAFreeGift()
        Dim f = StartWithDocuments()
        Try
            ' A free gift of good 2, 2 days back: quantity -1, amount 0.
            Exec("insert into 库存动态表 (bkid,日期,业务,数量,金额,仓库,门店名称,单据编号,成本金额,单价,折扣,折后单价,成本单价,单位名称,单位编号,工号,业务员,提成金额,机器编号) values (2,'" & Date.Now.AddDays(-2).ToString("yyyy-MM-dd HH:mm:ss") & "','零售单',-1,0,'总店仓库','总店','LS2',-10,20,0,0,10,'','','管理员','管理员',0,'01')")
            Using u As New User()
                Dim w = OpenTab(f, "销售报表", "销售分析ABC")
                ' The range from 3 days back to 1 day back leaves out today's and the old
                ' documents. Only the gift is in it, so the sales total is 0 and good 2's share is
                ' 0.00%.
                SetPicker(w, "DTPrq1", Date.Now.AddDays(-3))
                SetPicker(w, "DTPrq2", Date.Now.AddDays(-1))
                Dim g = Search(w)
                Assert.Equal("0.00%", Cell(g, "品名", "滞销测试书", "销售金额占比"))
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>
    ''' 销售比较 counts a 销售差价调整单 (a wholesale price change: no quantity, an amount) alike by
    ''' day, month and year.
    ''' </summary>
    <Fact>
    Public Sub SalesComparison_PriceAdjustmentCountsInEveryMode()
        ' The same start as StartWithDocuments, with a price adjustment written between the seed
        ' and the program's start.
        TestData.ResetDataFiles()
        SeedDocuments()
        ' The adjustment for good 1 today: quantity 0, amount -5.
        Exec("insert into 库存动态表 (bkid,日期,业务,数量,金额,仓库,门店名称,单据编号,成本金额,单价,折扣,折后单价,成本单价,单位名称,单位编号,工号,业务员,提成金额,机器编号) values " &
             "(1,'" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "','销售差价调整单',0,-5,'总店仓库','总店','PF2',0,12.5,1,0,6,'客户一','K1','管理员','管理员',0,'01')")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                Dim w = OpenTab(f, "销售报表", "销售比较")
                ToolForms.Ctl(w, "txttxm").Text = "9787000000011"
                Dim net As New List(Of Decimal)
                For Each mode In {"optday", "optmonth", "optyear"}
                    CType(ToolForms.Ctl(w, mode), RadioButton).Checked = True
                    net.Add(CDec(Total(Search(w), "销售实洋")))
                Next
                ' 60 = 25 + 30 + 5. The adjustment's -5 counts as 5 more sales, as sales rows
                ' carry negative amounts, and it counts the same by day, month and year.
                Assert.Equal({60D, 60D, 60D}, net)
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>商品进销明细: a name two goods share opens the picker; cancelling it runs no report.</summary>
    <Fact>
    Public Sub GoodsInOutDetail_CancelledPickRunsNoReport()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "查询报表", "综合查询")
                ' The host is found by its type, and the 商品进销明细 tab is selected by its page name.
                Dim host = Opened(Of frmreport_zhcx)()
                Dim tabs = CType(host.GetType().GetProperty("TabControl1", ToolForms.Hidden).GetValue(host), TabControl)
                tabs.SelectedTab = tabs.TabPages("TabPage_spjxmx")
                Dim w = CType(tabs.SelectedTab.Controls(0), Form)
                ' A start 403 days back takes in all the seeded documents.
                SetPicker(w, "DTPrq1", Date.Now.AddDays(-403))
                ' "测试书" is in both goods' names, so the query first asks which one.
                ToolForms.Ctl(w, "txtspmc").Text = "测试书"
                ' Setting DialogResult to Cancel is the cancelled pick.
                OnWindow(u, "frmDoc_Find", Sub(d) d.DialogResult = DialogResult.Cancel)
                Dim g = Search(w)
                If Failure IsNot Nothing Then Throw Failure
                ' The grid holds no rows at all, not even a totals row.
                Assert.Equal(0, g.Rows.Count)
                Assert.Empty(u.Messages)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub

    ''' <summary>业务员业绩汇总's 图表 offers its 提成金额 and draws it a goods row.</summary>
    <Fact>
    Public Sub SalespersonChart_DrawsTheCommission()
        Dim f = StartWithDocuments()
        Try
            Using u As New User()
                ' The family's own entry opens 业务员业绩汇总.
                Dim w = OpenTab(f, "业务员报表")
                Search(w)
                Dim points As String() = Nothing
                OnWindow(u, "frmselect_chart_colname", Sub(d)
                                                            ToolForms.Ctl(d, "cmblb").Text = "提成金额"
                                                            ToolForms.Click(d, "btnok")
                                                        End Sub)
                OnWindow(u, "frmchart", Sub(c)
                                            Dim chart = CType(c.GetType().GetProperty("Chart1", ToolForms.Hidden).GetValue(c), DataVisualization.Charting.Chart)
                                            points = chart.Series(0).Points.Take(1).Select(Function(p) p.AxisLabel & "=" & p.Label).ToArray()
                                        End Sub)
                ToolForms.Click(w, "btnchart")
                If Failure IsNot Nothing Then Throw Failure
                ' Good 1's point carries its commission 2.75 = 1.25 + 1.5.
                Assert.Equal({"报表测试书=2.75"}, points)
            End Using
        Finally
            CloseAll(f)
        End Try
    End Sub
End Class
