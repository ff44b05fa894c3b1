Imports System.IO
Imports System.Net
Imports WindowsApplication1

''' <summary>
''' 商品销售 > 前台零售 (F2) and 自助收银, from the program's start: goods come in by barcode, 结算
''' writes the sale, the stock, the cash movement and the receipt (stubs/FastReport writes it to
''' printout beside the program); a member's discount and points; payment codes against stubs/pay.
''' </summary>
Public Class RetailTests
    Private Shared ReadOnly MainDb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")
    Private Shared ReadOnly PrintOut As String = Path.Combine(Application.StartupPath, "printout")

    Private Shared Sub Exec(ByVal sql As String)
        ToolForms.ReadOne(MainDb, sql)
    End Sub

    Private Shared Function One(ByVal sql As String, ByVal ParamArray values As Object()) As Object
        Return ToolForms.ReadOne(MainDb, sql, values)
    End Function

    ''' <summary>
    ''' The data files put back, two goods in 总店仓库: 零售甲 (12.50, member discount 0.8, earns points)
    ''' and 零售乙 (8.00); then the program started as its user starts it, the job run against it
    ''' with the modal-window player, and the program ended.
    ''' </summary>
    Private Shared Sub WithGoods(ByVal job As Action(Of frmmain, User))
        TestData.ResetDataFiles()
        Exec("insert into bookinfo (bkid,条形码,品名,单位,类别,单价,成本单价,数量,零售折扣,会员折扣,积分商品,库存提醒,停用,删除) values " &
             "(1,'9787000000011','零售甲','本','图书',12.5,5,10,1,0.8,1,0,0,0),(2,'9787000000028','零售乙','本','图书',8,5,5,1,1,0,0,0,0)")
        Exec("insert into [book仓库] (bkid,仓库,数量) values (1,'总店仓库',10),(2,'总店仓库',5)")
        Exec("insert into 新系统设置 (参数名,值) values ('使用会员积分','1')")
        Program002.WithProgram(job)
    End Sub

    ''' <summary>
    ''' The payment gateways' stand-in (stubs/pay) on a free port, the program pointed at it, and the
    ''' merchant parameters the vendor's service hands out (it refuses, so the test sets them and
    ''' puts them back); the job gets the stand-in's address.
    ''' </summary>
    Private Shared Sub WithPayServer(ByVal job As Action(Of String))
        Dim server = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("python3", """" & Path.Combine(Application.StartupPath, "..", "..", "stubs", "pay", "pay_server.py") & """ 0") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            Dim url = server.StandardOutput.ReadLine()
            Environment.SetEnvironmentVariable("POS_PAY_URL", url)
            WxPayAPI.WxPayConfig.APPID = "wx1" : WxPayAPI.WxPayConfig.MCHID = "10000100" : WxPayAPI.WxPayConfig.KEY = "K" : WxPayAPI.WxPayConfig.BODY = "零售"
            ZFB_config.Config.appId = "2016000000000001"
            job(url)
        Finally
            Environment.SetEnvironmentVariable("POS_PAY_URL", Nothing)
            WxPayAPI.WxPayConfig.APPID = "" : WxPayAPI.WxPayConfig.MCHID = "" : WxPayAPI.WxPayConfig.KEY = "" : WxPayAPI.WxPayConfig.BODY = ""
            ZFB_config.Config.appId = ""
            server.Kill()
        End Try
    End Sub

    ''' <summary>前台零售 as frmmain's menu opens it.</summary>
    Private Shared Function OpenRetail(ByVal main As frmmain) As frmqt
        Program002.ClickMenu(main, "商品销售", "前台零售")
        Return Application.OpenForms.OfType(Of frmqt)().Single()
    End Function

    Private Shared Sub Enter(ByVal c As Control)
        GetType(Control).GetMethod("OnKeyDown", ToolForms.Hidden).Invoke(c, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>A barcode and quantity typed into 前台零售, then Enter, as a scanner does.</summary>
    Private Shared Sub Scan(ByVal qt As Form, ByVal code As String, Optional ByVal sl As String = "1")
        ToolForms.Ctl(qt, "txtsl").Text = sl
        ToolForms.Ctl(qt, "txtbhtm").Text = code
        Enter(ToolForms.Ctl(qt, "txtbhtm"))
    End Sub

    Private Shared Function Rows(ByVal qt As Form) As Integer
        Return CType(ToolForms.Ctl(qt, "DGV"), DataGridView).Rows.Count
    End Function

    ''' <summary>
    ''' 结算 paid in cash with the given amount, and the change window closed with its 关闭 button; a
    ''' change window that stays open is ended so the test fails instead of waiting.
    ''' </summary>
    Private Shared Sub PayCash(ByVal qt As Form, ByVal u As User, ByVal je As String)
        u.On("frmqt_jywc", Sub(w)
                               ToolForms.Ctl(w, "txtje1").Text = je
                               CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                           End Sub)
        CloseChange(u)
        CType(ToolForms.Ctl(qt, "BtnJs_Cash"), Button).PerformClick()
        Assert.DoesNotContain("找零窗口关不上", u.Messages)
    End Sub

    Private Shared Sub CloseChange(ByVal u As User)
        u.On("frmqt_zl", Sub(w)
                             Try
                                 ToolForms.Click(w, "btnclose")
                             Catch ex As Exception
                             End Try
                             If w.Visible Then u.Messages.Add("找零窗口关不上") : w.DialogResult = DialogResult.Cancel
                         End Sub)
    End Sub

    ''' <summary>The staff exit of 自助收银: the operator logs in again and the welcome window closes.</summary>
    Private Shared Sub ExitSelfCheckout(ByVal u As User, ByVal welcome As Form)
        u.On("frmenter", Sub(w)
                             ToolForms.Ctl(w, "Cmbgh").Text = "管理员"
                             ToolForms.Ctl(w, "TxtPass").Text = "123"
                             CType(ToolForms.Ctl(w, "BtnOk"), Button).PerformClick()
                         End Sub)
        ToolForms.Click(welcome, "lbexit")
        Assert.True(welcome.IsDisposed)
    End Sub

    ''' <summary>What the window system does when a dialog comes up (Xvfb has no window manager to do it).</summary>
    Private Shared Sub Activate(ByVal w As Form)
        GetType(Form).GetMethod("OnActivated", ToolForms.Hidden).Invoke(w, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The message loop let run until it idles, as between a user's keys (Mono's DoEvents raises no
    ''' Idle): a window shown modal that closes at the first idle.
    ''' </summary>
    Private Shared Sub Idle()
        Using w As New Form
            Dim close As EventHandler = Sub() w.Close()
            AddHandler Application.Idle, close
            w.ShowDialog()
            RemoveHandler Application.Idle, close
        End Using
    End Sub

    ''' <summary>Whether a grid cell shows text on screen: drawn as the grid draws it, its inside holds more than one colour.</summary>
    Private Shared Function ShowsText(ByVal g As DataGridView, ByVal row As Integer, ByVal column As String) As Boolean
        Dim r = g.GetCellDisplayRectangle(g.Columns(column).Index, row, False)
        Dim colours As New HashSet(Of Integer)
        Using b As New Drawing.Bitmap(g.Width, g.Height)
            g.DrawToBitmap(b, New Drawing.Rectangle(0, 0, g.Width, g.Height))
            For x = r.Left + 2 To r.Right - 3
                For y = r.Top + 2 To r.Bottom - 3
                    colours.Add(b.GetPixel(x, y).ToArgb())
                Next
            Next
        End Using
        Return colours.Count > 1
    End Function

    <Fact>
    Public Sub Retail_SellsTwoGoodsByBarcodeForCash()
        If Directory.Exists(PrintOut) Then Directory.Delete(PrintOut, True)
        WithGoods(Sub(f, u)
                      Dim qt = OpenRetail(f)
                      Idle()
                      Scan(qt, "9787000000011", "2")
                      Scan(qt, "9787000000028", "3")
                      Assert.Equal(2, Rows(qt))
                      For Each column In {"条形码", "品名", "数量", "金额"}
                          Assert.True(ShowsText(CType(ToolForms.Ctl(qt, "DGV"), DataGridView), 0, column), column)
                          Assert.True(ShowsText(CType(ToolForms.Ctl(qt, "DGV"), DataGridView), 1, column), column)
                      Next
                      Assert.Equal(49D, CDec(ToolForms.Ctl(qt, "txthjje").Text))
                      CType(ToolForms.Ctl(qt, "chkprn"), CheckBox).Checked = True
                      u.Replies.Enqueue("Yes")
                      PayCash(qt, u, "50")
                      Assert.Equal(0, Rows(qt))
                      qt.Dispose()
                  End Sub)
        Dim djbh = CStr(One("select 单据编号 from 零售总表 where 合计金额=49 and 结算方式 like '%现金%' and 退货='销售'"))
        Assert.NotNull(djbh)
        Assert.Equal("1,2,25;2,3,24", One("select group_concat(bkid||','||cast(数量 as int)||','||cast(金额 as int),';') from (select * from 零售明细表 where 单据编号=@p order by bkid)", djbh))
        Assert.Equal("8;2", One("select group_concat(cast(数量 as int),';') from (select 数量 from [book仓库] where 仓库='总店仓库' order by bkid)"))
        Assert.Equal(49D, CDec(One("select sum(金额) from 出入金记录 where 单据类型_单据编号 like '%'||@p and 结算方式='现金'", djbh)))
        Dim printed = File.ReadAllText(Directory.GetFiles(PrintOut).Single())
        Assert.Contains(djbh, printed.Substring(printed.IndexOf("[单据汇总]")))
        Dim lines = printed.Substring(printed.IndexOf("[明细记录]")).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Contains(lines, Function(r) r.Contains("9787000000011" & vbTab & "零售甲") AndAlso r.Contains("25.00"))
        Assert.Contains(lines, Function(r) r.Contains("9787000000028" & vbTab & "零售乙") AndAlso r.Contains("24.00"))
    End Sub

    ''' <summary>
    ''' A member entered with 会员卡 before the goods, points switched on (使用会员积分): 零售甲 takes the
    ''' goods' member discount (0.8, the default 书籍会员折扣 pricing) and earns points at the default
    ''' rate (one a yuan of the points goods), 零售乙 earns none; the sale and the member record it.
    ''' </summary>
    <Fact>
    Public Sub Retail_MemberTakesDiscountAndPoints()
        WithGoods(Sub(f, u)
                      Dim hy As New Class_hy
                      hy.Hyxx.Hykh = "H001"
                      hy.Hyxx.Xm = "会员甲"
                      hy.Hyxx.Jfds = 3
                      Assert.True(hy.HY_Add("旧版导入"))
                      Dim qt = OpenRetail(f)
                      u.On("frmhyxx_GetHykh", Sub(w)
                                                  ToolForms.Ctl(w, "txthykh").Text = "H001"
                                                  CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                              End Sub)
                      ToolForms.Click(qt, "btnhyk")
                      Assert.Equal("H001", ToolForms.Ctl(qt, "lbhykh").Text)
                      Scan(qt, "9787000000011", "2")
                      Scan(qt, "9787000000028", "1")
                      Assert.Equal(28D, CDec(ToolForms.Ctl(qt, "txthjje").Text))
                      u.Replies.Enqueue("Yes")
                      PayCash(qt, u, "28")
                      qt.Dispose()
                  End Sub)
        Assert.Equal("28,H001,20", One("select cast(合计金额 as int)||','||会员卡号||','||cast(本单积分 as int) from 零售总表"))
        Assert.Equal("1,0.8,20;2,1,8", One("select group_concat(bkid||','||折扣||','||cast(金额 as int),';') from (select * from 零售明细表 order by bkid)"))
        Assert.Equal("23,28,1", One("select cast(积分点数 as int)||','||cast(消费累计金额 as int)||','||消费次数 from 会员信息"))
    End Sub

    ''' <summary>
    ''' Payment codes scanned at 前台零售: an Alipay code the payer has not paid gets the code's 支付失败
    ''' message and the sale stays open; a WeChat code the test marks paying completes the sale.
    ''' </summary>
    <Fact>
    Public Sub Retail_PaymentCodes_UnpaidLeavesTheSaleOpen_PaidCompletesIt()
        WithGoods(Sub(f, u) WithPayServer(Sub(url)
                                              Dim qt = OpenRetail(f)
                                              Scan(qt, "9787000000011", "2")
                                              u.Replies.Enqueue("Yes")
                                              u.On("frmqt_jywc", Sub(w)
                                                                     Activate(w)
                                                                     CType(ToolForms.Ctl(w, "btncancel"), Button).PerformClick()
                                                                 End Sub)
                                              Scan(qt, "284567890123456789")
                                              Assert.StartsWith("支付失败！", u.Messages.Last())
                                              Assert.Equal(1, Rows(qt))
                                              Assert.Equal(0L, One("select count(*) from 零售总表"))

                                              Call New WebClient().UploadString(url & "/test/paid", "auth_code=134567890123456789")
                                              u.On("frmqt_jywc", AddressOf Activate)
                                              CloseChange(u)
                                              Scan(qt, "134567890123456789")
                                              Assert.Equal(0, Rows(qt))
                                              qt.Dispose()
                                          End Sub))
        Assert.Equal("微信,25", One("select 结算方式||','||cast(合计金额 as int) from 零售总表"))
        Assert.Equal("微信,25", One("select group_concat(结算方式||','||cast(金额 as int)) from 出入金记录"))
    End Sub

    ''' <summary>
    ''' 商品销售 > 自助收银: the guest checkout scans a goods and pays with a WeChat code (marked paying
    ''' by the test); the sale ends in the same rows as at 前台零售, and the staff exit ends the mode.
    ''' </summary>
    <Fact>
    Public Sub SelfCheckout_ScanAndPay()
        WithGoods(Sub(f, u) WithPayServer(Sub(url)
                                              Call New WebClient().UploadString(url & "/test/paid", "auth_code=134567890123456789")
                                              Program002.ClickMenu(f, "商品销售", "自助收银")
                                              Dim welcome = Application.OpenForms.OfType(Of frmqt_zzsy_emp)().Single()
                                              CType(ToolForms.Ctl(welcome, "btnnohyjs"), Button).PerformClick()
                                              Dim scan = Application.OpenForms.OfType(Of frmqt_zzsy_sp_input)().Single()
                                              ToolForms.Ctl(scan, "txtbhtm").Text = "9787000000028"
                                              Enter(ToolForms.Ctl(scan, "txtbhtm"))
                                              Assert.Equal(8D, CDec(ToolForms.Ctl(scan, "lbhjje").Text))
                                              u.Replies.Enqueue("Yes")
                                              u.On("frmqt_zzsy_pay_input_fkm", Sub(w)
                                                                                   ToolForms.Ctl(w, "txtfkm").Text = "134567890123456789"
                                                                                   CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                                                               End Sub)
                                              u.On("frmqt_jywc", AddressOf Activate)
                                              u.On("frmqt_zzsy_jywc", Sub(w) w.Close())
                                              CType(ToolForms.Ctl(scan, "btnjs_wxzfb"), Button).PerformClick()
                                              Assert.True(scan.IsDisposed)
                                              ExitSelfCheckout(u, welcome)
                                          End Sub))
        Assert.Equal("微信,8", One("select 结算方式||','||cast(合计金额 as int) from 零售总表"))
        Assert.Equal("2,1,8", One("select bkid||','||cast(数量 as int)||','||cast(金额 as int) from 零售明细表"))
        Assert.Equal(4D, CDec(One("select 数量 from [book仓库] where bkid=2")))
        Assert.Equal("微信,8", One("select group_concat(结算方式||','||cast(金额 as int)) from 出入金记录"))
    End Sub

    ''' <summary>
    ''' 自助收银 without the retail login right: the goods screen says so and closes, and the
    ''' welcome window stays.
    ''' </summary>
    <Fact>
    Public Sub SelfCheckout_WithoutRetailRightCloses()
        WithGoods(Sub(f, u)
                      Dim qx = GetType(frmqt).Assembly.GetType("WindowsApplication1.Mdl_全局变量").GetField("OC_Curr_Gh_Qx")
                      qx.SetValue(Nothing, CType(qx.GetValue(Nothing), String()).Where(Function(q) q <> "零售登录").ToArray())
                      Program002.ClickMenu(f, "商品销售", "自助收银")
                      Dim welcome = Application.OpenForms.OfType(Of frmqt_zzsy_emp)().Single()
                      CType(ToolForms.Ctl(welcome, "btnnohyjs"), Button).PerformClick()
                      Application.DoEvents()
                      Assert.Contains("您没有【零售登录】的权限！", u.Messages)
                      Assert.Empty(Application.OpenForms.OfType(Of frmqt_zzsy_sp_input)())
                      ExitSelfCheckout(u, welcome)
                  End Sub)
    End Sub

    ''' <summary>
    ''' 交易挂起: the park window takes the customer; the parked sale keeps it with its goods, and the
    ''' screen is cleared for the next guest.
    ''' </summary>
    <Fact>
    Public Sub Retail_ParkedSaleKeepsWhatTheParkWindowTakes()
        WithGoods(Sub(f, u)
                      Dim qt = OpenRetail(f)
                      Scan(qt, "9787000000011", "2")
                      u.Replies.Enqueue("Yes")
                      u.On("frmqt_jygq", Sub(w)
                                             ToolForms.Ctl(w, "txtkhmc").Text = "客户甲"
                                             CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                         End Sub)
                      ToolForms.Click(qt, "btnjygq")
                      Assert.Equal(0, Rows(qt))
                      qt.Dispose()
                  End Sub)
        Assert.Equal("客户甲,1,2", One("select z.客户名称||','||m.bkid||','||cast(m.数量 as int) from 挂单总表 z join 挂单明细表 m on m.单据编号=z.单据编号"))
    End Sub

    <Fact>
    Public Sub Retail_UnknownBarcode_IsNotFound()
        WithGoods(Sub(f, u)
                      Dim qt = OpenRetail(f)
                      Dim prompt As String = Nothing
                      u.On("frmprompt_nosp", Sub(w)
                                                 prompt = ToolForms.Ctl(w, "lbtext").Text
                                                 w.Close()
                                             End Sub)
                      Scan(qt, "6999999999999")
                      Assert.StartsWith("查不到该商品", prompt)
                      Assert.Equal(0, Rows(qt))
                      qt.Dispose()
                  End Sub)
    End Sub

    ''' <summary>
    ''' 改数量 on a purchase-limited goods (限购数量 5) already in the sale: raising 2 to 5 stays within
    ''' the limit and is taken; the limit counts the row's new quantity once.
    ''' </summary>
    <Fact>
    Public Sub Retail_LimitedGoods_QuantityRaisedToTheLimitIsTaken()
        WithGoods(Sub(f, u)
                      Exec("update bookinfo set 限购商品=1,限购数量=5 where bkid=1")
                      Dim qt = OpenRetail(f)
                      Scan(qt, "9787000000011", "2")
                      u.On("frmqt_chg_sl", Sub(w)
                                               ToolForms.Ctl(w, "txtsl").Text = "5"
                                               CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                           End Sub)
                      ToolForms.Click(qt, "btnchgSL")
                      Assert.DoesNotContain(u.Messages, Function(m) m.StartsWith("此商品是限购的"))
                      Assert.Equal(5D, CDec(CType(ToolForms.Ctl(qt, "DGV"), DataGridView).Rows(0).Cells("数量").Value))
                      Assert.Equal(62.5D, CDec(ToolForms.Ctl(qt, "txthjje").Text))
                      qt.Dispose()
                  End Sub)
    End Sub

    ''' <summary>
    ''' 单品折扣 at 0.8, then 改单价 confirmed as offered: the unit price stays 12.50 and the discount
    ''' is taken once, so the row comes to 10.
    ''' </summary>
    <Fact>
    Public Sub Retail_SingleDiscount_PriceConfirmedAsOfferedKeepsTheAmount()
        WithGoods(Sub(f, u)
                      Dim qt = OpenRetail(f)
                      Scan(qt, "9787000000011")
                      u.On("frmqt_DPZK", Sub(w)
                                             CType(ToolForms.Ctl(w, "nudzk"), NumericUpDown).Value = 0.8D
                                             u.On("frmqt_chg_dj", Sub(d) CType(ToolForms.Ctl(d, "btnok"), Button).PerformClick())
                                             CType(ToolForms.Ctl(w, "btnchgdj"), Button).PerformClick()
                                             CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                         End Sub)
                      ToolForms.Click(qt, "btndpzk")
                      Dim row = CType(ToolForms.Ctl(qt, "DGV"), DataGridView).Rows(0)
                      Assert.Equal(12.5D, CDec(row.Cells("单价").Value))
                      Assert.Equal(10D, CDec(row.Cells("金额").Value))
                      qt.Dispose()
                  End Sub)
    End Sub

    ''' <summary>
    ''' 合计抹零 takes 12.50 down to 12 on a goods with commission (提成点数 0.1): the sale saves the
    ''' commission of the new amount, 1.20.
    ''' </summary>
    <Fact>
    Public Sub Retail_WholeAmountRounded_CommissionFollowsTheNewAmount()
        WithGoods(Sub(f, u)
                      Exec("update bookinfo set 提成点数=0.1 where bkid=1")
                      Dim qt = OpenRetail(f)
                      Scan(qt, "9787000000011")
                      u.Replies.Enqueue("Yes")
                      ToolForms.Click(qt, "btnhjje_del_xsd")
                      Assert.Equal(12D, CDec(ToolForms.Ctl(qt, "txthjje").Text))
                      u.Replies.Enqueue("Yes")
                      PayCash(qt, u, "12")
                      qt.Dispose()
                  End Sub)
        Assert.Equal("1200,120", One("select cast(round(金额*100) as int)||','||cast(round(提成金额*100) as int) from 零售明细表"))
    End Sub

    ''' <summary>
    ''' 结算 cancelled in the payment window: nothing is saved, and the offline sales' upload is not
    ''' left marked busy (a busy mark makes every later upload and download give up).
    ''' </summary>
    <Fact>
    Public Sub Retail_PaymentCancelled_LeavesUploadFree()
        WithGoods(Sub(f, u)
                      Dim qt = OpenRetail(f)
                      Scan(qt, "9787000000011")
                      u.On("frmqt_jywc", Sub(w)
                                             Activate(w)
                                             CType(ToolForms.Ctl(w, "btncancel"), Button).PerformClick()
                                         End Sub)
                      CType(ToolForms.Ctl(qt, "BtnJs_Cash"), Button).PerformClick()
                      Assert.Equal(1, Rows(qt))
                      Assert.False(CBool(CType(Program002.Member("Cur_OfflineSale_UploadingOR_Downing_Flag"), Reflection.FieldInfo).GetValue(Nothing)))
                      qt.Dispose()
                  End Sub)
        Assert.Equal(0L, One("select count(*) from 零售总表"))
    End Sub

    ''' <summary>
    ''' 零售活动定义: a spend-and-save activity renamed in its edit window to the name another activity
    ''' holds is refused, and the activity edited stays as it was stored.
    ''' </summary>
    <Fact>
    Public Sub RetailActivity_RenamedToATakenName_KeepsTheActivity()
        TestData.ResetDataFiles()
        Program002.WithProgram(Sub(f, u)
                                   Program002.ClickMenu(f, "基础数据维护", "零售活动定义")
                                   Dim hd = Application.OpenForms.OfType(Of frmqt_hd)().Single()
                                   ToolForms.Click(hd, "opthd_mjje")
                                   For Each a In {({"满百减十", "100", "10"}), ({"满二百减三十", "200", "30"})}
                                       u.On("frmqt_hd_input", Sub(d)
                                                                  ToolForms.Ctl(d, "txthdmc").Text = a(0)
                                                                  ToolForms.Ctl(d, "txtmzje").Text = a(1)
                                                                  ToolForms.Ctl(d, "txthdje").Text = a(2)
                                                                  ToolForms.Click(d, "btnsave")
                                                              End Sub)
                                       ToolForms.Click(hd, "btnadd")
                                   Next
                                   Dim g = CType(ToolForms.Ctl(hd, "DGV"), DataGridView)
                                   g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("活动名称").Value) = "满百减十").Cells("活动名称")
                                   u.On("frmqt_hd_input", Sub(d)
                                                              ToolForms.Ctl(d, "txthdmc").Text = "满二百减三十"
                                                              ToolForms.Click(d, "btnsave")
                                                              ToolForms.Click(d, "Btnclose")
                                                          End Sub)
                                   ToolForms.Click(hd, "btnchg")
                                   Assert.Contains("此活动名称已经在活动有使用了，不可以再次使用！", u.Messages)
                               End Sub)
        Assert.Equal("满二百减三十,200,30;满百减十,100,10", One("select group_concat(活动名称||','||cast(满足金额 as int)||','||cast(活动金额 as int),';') from (select * from 零售活动 order by 活动名称)"))
    End Sub

    ''' <summary>
    ''' A member's small change goes to the card (前台零售找零方式_会员消费低于指定金额的找零充值到卡, up to
    ''' 5.00): the cashier types 30 and then 31 in cash for a 28.00 sale, and the card gets 3.00.
    ''' </summary>
    <Fact>
    Public Sub Retail_MemberChangeToCard_FollowsTheLastAmountTyped()
        WithGoods(Sub(f, u)
                      ToolForms.ReadOne(Path.Combine(Application.StartupPath, "bksys.mdb"), "insert into 新系统信息 (参数名,值) values ('前台零售找零方式_会员消费低于指定金额的找零充值到卡','1'),('前台零售找零方式_会员销售_找零金额','5')")
                      Dim hy As New Class_hy
                      hy.Hyxx.Hykh = "H001"
                      hy.Hyxx.Xm = "会员甲"
                      Assert.True(hy.HY_Add("旧版导入"))
                      Dim qt = OpenRetail(f)
                      u.On("frmhyxx_GetHykh", Sub(w)
                                                  ToolForms.Ctl(w, "txthykh").Text = "H001"
                                                  CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                              End Sub)
                      ToolForms.Click(qt, "btnhyk")
                      Scan(qt, "9787000000011", "2")
                      Scan(qt, "9787000000028", "1")
                      Assert.Equal(28D, CDec(ToolForms.Ctl(qt, "txthjje").Text))
                      u.Replies.Enqueue("Yes")
                      u.On("frmqt_jywc", Sub(w)
                                             ToolForms.Ctl(w, "txtje1").Text = "30"
                                             ToolForms.Ctl(w, "txtje1").Text = "31"
                                             CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                         End Sub)
                      CloseChange(u)
                      CType(ToolForms.Ctl(qt, "BtnJs_Cash"), Button).PerformClick()
                      Assert.DoesNotContain("找零窗口关不上", u.Messages)
                      qt.Dispose()
                  End Sub)
        Assert.Equal("找零存卡【3.00】", One("select 找零方式 from 零售总表"))
        Assert.Equal(3D, CDec(One("select 卡内余额 from 会员信息")))
    End Sub

    ''' <summary>
    ''' A return (退货 B) paid back to a member's IC card, a method the shop has added: the card on the
    ''' reader and its record in IC卡 both take the amount back.
    ''' </summary>
    <Fact>
    Public Sub Retail_ReturnPaidToAnIcCard_RefundsTheCardAndItsRecord()
        Dim card = Path.Combine(Application.StartupPath, "mwrf32_card.bin")
        File.WriteAllBytes(card, New Byte() {})
        Try
            WithGoods(Sub(f, u)
                          Dim ic As Object = Activator.CreateInstance(GetType(frmqt).Assembly.GetType("WindowsApplication1.class_ic"))
                          Assert.Equal("", ic.IC_new("00000001", "张三", 100D, False))
                          Exec("insert into IC卡 (卡号,姓名,金额,停用) values ('00000001','张三',100,0)")
                          Dim hy As New Class_hy
                          hy.Hyxx.Hykh = "00000001"
                          hy.Hyxx.Xm = "张三"
                          Assert.True(hy.HY_Add("旧版导入"))
                          Exec("insert into [结算方式] ([顺序],[名称],[金额]) values (6,'IC卡',0)")
                          Program002.Run("SysVal_read", "结算方式")
                          Dim qt = OpenRetail(f)
                          CType(ToolForms.Ctl(qt, "optth"), RadioButton).PerformClick()
                          Scan(qt, "9787000000011", "1")
                          u.On("frmqt_jywc", Sub(w)
                                                 ToolForms.Click(w, "btnjs_add")
                                                 ToolForms.Ctl(w, "txtje1").Text = "0"
                                                 CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                             End Sub)
                          u.On("frmqt_jywc_addjsfs", Sub(w)
                                                         ToolForms.Ctl(w, "cmbjsfs").Text = "IC卡"
                                                         w.GetType().GetMethod("Select_hykh", ToolForms.Hidden).Invoke(w, Nothing)
                                                     End Sub)
                          u.Replies.Enqueue("Yes")
                          CloseChange(u)
                          CType(ToolForms.Ctl(qt, "BtnJs_Cash"), Button).PerformClick()
                          qt.Dispose()
                      End Sub)
            Assert.Equal("退货", One("select 退货 from 零售总表"))
            Assert.Equal(112.5D, CDec(One("select 金额 from IC卡 where 卡号='00000001'")))
            Dim ic2 As Object = Activator.CreateInstance(GetType(frmqt).Assembly.GetType("WindowsApplication1.class_ic"))
            Assert.Equal("", ic2.IC_read(False))
            Assert.Equal(112.5D, CDec(ic2.Ret_JE))
        Finally
            File.Delete(card)
        End Try
    End Sub
End Class
