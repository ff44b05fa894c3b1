Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports WindowsApplication1

''' <summary>
''' 002's menu 【增值服务】 from frmmain, against the vendor's services at this machine (stubs/vendor,
''' stubs/ocean) with the addresses written as the README says. The account service refuses every
''' soft ID, so the shop jobs begin behind the soft ID check: the test sets the state Class_ocean
''' keeps after a registered answer.
''' </summary>
Public Class ValueAddedTests
    Implements IDisposable
    ''' <summary>
    ''' Points to bkdata.mdb in the program folder. Every Exec here and most assertions read or
    ''' write it, and StartWithVendor passes it to the vendor server as well.
    ''' </summary>
    Private Shared ReadOnly Main_Db As String = Path.Combine(Application.StartupPath, "bkdata.mdb")
    ''' <summary>
    ''' Each test instance gets its own folder. The vendor server receives it as its first argument,
    ''' keeps its records there as one JSON file per kind with pictures under img, and Dispose
    ''' deletes it.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "pos_vendor_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Holds every process Serve started; Dispose kills them all so no server outlives its test.
    ''' </summary>
    Private ReadOnly Servers As New List(Of Process)
    ''' <summary>
    ''' The vendor server's first printed line. It is the address prefix for the settings written in
    ''' StartWithVendor and for every Post.
    ''' </summary>
    Private Base As String

    Public Sub New()
        ' xUnit builds a new instance for each test, so the data files are reset before each one.
        TestData.ResetDataFiles()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each s In Servers
            s.Kill()
        Next
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        ' The Class_ocean fields are Shared and outlive the test instance. Setting them back to
        ' empty and zero keeps the registered state or a lock from one test out of the next.
        Class_ocean.SOFTID = ""
        Class_ocean.retval_is_lock = 0
        Class_ocean.retval_wsc_use_flag = 0
        Class_ocean.retval_sjxcx_use_flag = 0
        Class_ocean.retval_maximgnum = 0
    End Sub

    ''' <summary>Starts a stand-in server and gives the first line it prints; waits while another run holds port 443.</summary>
    Private Function Serve(ByVal script As String, ByVal args As String) As String
        ' Tries up to 40 times, 500 ms apart, about 20 seconds in all. A process that ends without
        ' printing makes ReadLine return Nothing, and the next try starts a new process. Only a
        ' process that printed a line is kept for Dispose.
        For attempt = 1 To 40
            ' The script path is built from the program folder, two levels up, under stubs.
            ' python3 runs it with standard output redirected so its first line can be read.
            Dim p = Process.Start(New ProcessStartInfo("python3", """" & Path.Combine(Application.StartupPath, "..", "..", "stubs", script) & """ " & args) With {
                .UseShellExecute = False, .RedirectStandardOutput = True})
            Dim line = p.StandardOutput.ReadLine()
            If line IsNot Nothing Then Servers.Add(p) : Return line
            Threading.Thread.Sleep(500)
        Next
        Throw New InvalidOperationException("the stand-in " & script & " did not start")
    End Function

    Private Shared Sub Exec(ByVal Sql As String, ByVal ParamArray values As Object())
        ' Discards the value ReadOne returns; this helper is used for inserts and updates only.
        ToolForms.ReadOne(Main_Db, Sql, values)
    End Sub

    ''' <summary>
    ''' The vendor's services started at this machine and their addresses written into 新系统设置 as
    ''' the program's own Str_EncryptData of them (README "Vendor shop services"), then 002's start.
    ''' With fixedHosts the stand-in also answers https at the host names the code fixes.
    ''' </summary>
    Private Function StartWithVendor(Optional ByVal fixedHosts As Boolean = False) As frmmain
        ' The vendor server is given the test's folder and the main data file. With fixedHosts it
        ' also gets the --tls certificate, so it answers https.
        Base = Serve("vendor/vendor_server.py", """" & Folder & """ --db """ & Main_Db & """" & If(fixedHosts, " --tls /etc/ssl/pos-vendor/server.pem", ""))
        Dim userlist = Serve("ocean/ocean_server.py", "")
        ' Str_EncryptData is found by reflection on the module type and invoked with Nothing as
        ' target, since module members are Shared. The addresses are stored encrypted, in the form
        ' the program reads.
        Dim encrypt = GetType(frmmain).Assembly.GetType("WindowsApplication1.Mdl_读系统表").GetMethod("Str_EncryptData")
        ' Four addresses are paths under Base and the fifth is the ocean server's own printed
        ' line. Each pair is a setting name and its plain value.
        For Each setting In {({"wsc_http", Base & "xcx/wsc.ashx"}), ({"wsc_refund", Base & "xcx/wsc_refund.ashx"}), ({"hysale_modelmessage_send", Base & "wsctest/hysale_modelmessage_send.ashx"}),
                             ({"LOA_Str_splib", Base & "xcx/splib.ashx"}), ({"LOA_Str_userlist", userlist})}
            Exec("insert into 新系统设置 (参数名,值) values (@p,@p1)", setting(0), encrypt.Invoke(Nothing, {setting(1)}))
        Next
        ' 002 starts only after all five settings are in 新系统设置.
        Return Program002.StartMain()
    End Function

    Private Function StartBehindCheck(Optional ByVal fixedHosts As Boolean = False) As frmmain
        Dim f = StartWithVendor(fixedHosts)
        ' Registered runs after 002 is up, so the registered state is in place when a test opens
        ' its first window.
        Registered()
        Return f
    End Function

    ''' <summary>
    ''' The state Class_ocean keeps after the vendor's account service has answered that the soft ID
    ''' is registered for the shop, the merchant mini-program and the catalogue. Windows that ask the
    ''' service again on opening (微商城) lose it, as they do after any refusal.
    ''' </summary>
    Private Shared Sub Registered()
        ' shop01 is also the softid every Post body sends. A lock of 0 and both use flags at 1
        ' pass the soft ID check, and maximgnum is set to 5.
        Class_ocean.SOFTID = "shop01"
        Class_ocean.retval_is_lock = 0
        Class_ocean.retval_wsc_use_flag = 1
        Class_ocean.retval_sjxcx_use_flag = 1
        Class_ocean.retval_maximgnum = 5
    End Sub

    ''' <summary>Posts to the vendor stand-in as the mini-programs do.</summary>
    Private Function Post(ByVal json As String) As Newtonsoft.Json.Linq.JObject
        ' Sends the body as UTF-8 so the Chinese keys and values arrive intact. Every post goes to
        ' xcx/wsc.ashx under Base, and the answer is parsed as one JSON object.
        Return Newtonsoft.Json.Linq.JObject.Parse(New WebClient With {.Encoding = Text.Encoding.UTF8}.UploadString(Base & "xcx/wsc.ashx", json))
    End Function

    ''' <summary>The records of one kind the vendor stand-in keeps (what the program sent it).</summary>
    Private Function Records(ByVal kind As String) As Newtonsoft.Json.Linq.JArray
        ' Reads the kind's file in Folder as a JSON array; the read throws if the server has
        ' written no record of that kind.
        Return Newtonsoft.Json.Linq.JArray.Parse(File.ReadAllText(Path.Combine(Folder, kind & ".json")))
    End Function

    Private Function MemberOrder(ByVal hykh As String) As String
        ' Places a member order for 2 of book 1, with a 金额小计 of 25, shipped by 快递 from 总店仓库. It
        ' returns the djbh the server assigned.
        Return CStr(Post("{""opertype"": ""order_newadd"", ""softid"": ""shop01"", ""order"": {""会员卡号"": """ & hykh & """, ""配送方式"": ""快递"", ""仓库"": ""总店仓库"", ""门店名称"": ""总店""}, ""goods"": [{""bkid"": 1, ""数量"": 2, ""金额小计"": 25}]}")("djbh"))
    End Function

    ''' <summary>Two books and a customer in the shop's own files.</summary>
    Private Shared Sub Goods()
        ' Book 1 sells at 12.5 and book 2 at 20, each with 10 in stock; K001 is the only customer.
        Exec("insert into bookinfo (bkid,条形码,品名,单位,类别,单价,成本单价,数量,库存提醒,停用,删除) values (1,'9787000000011','语文一年级','本','图书',12.5,6,10,0,0,0),(2,'9787000000028','数学一年级','本','图书',20,9,10,0,0,0)")
        Exec("insert into 客户信息 (客户编号,客户,停用) values ('K001','实验小学',0)")
    End Sub

    Private Shared Function Texts(ByVal grid As DataGridView, ByVal column As String) As List(Of String)
        ' Cell values are read as strings and blanks are dropped. A grid's empty rows therefore do
        ' not count, and the result can be compared straight to an array of expected values.
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(column).Value)).Where(Function(x) x <> "").ToList()
    End Function

    Private Shared Function Sys(ByVal name As String) As Object
        ' Reads from 新系统信息 in bksys.mdb, not from 新系统设置 in Main_Db.
        Return ToolForms.ReadOne(Path.Combine(Application.StartupPath, "bksys.mdb"), "select 值 from 新系统信息 where 参数名=@p", name)
    End Function

    ''' <summary>The account service refuses the soft ID, so it is not kept and the shop stays unregistered.</summary>
    <Fact>
    Public Sub MerchantNumber_RefusedByTheAccountServiceIsNotKept()
        ' Started without Registered, so the soft ID entered below is checked against the account
        ' service, which refuses shop01.
        Dim f = StartWithVendor()
        Try
            Using u As New User()
                u.On("frmsoftid", Sub(d)
                                      ToolForms.Ctl(d, "txtsoftid").Text = "shop01"
                                      ToolForms.Click(d, "BtnSave")
                                  End Sub)
                Program002.ClickMenu(f, "【增值服务】", "设置商家编号")
                ' Single() shows the refusal is the only message; its text carries the reason the
                ' service gave.
                Assert.Equal("检查失败:" & vbCrLf & "软件ID未注册(softid_usercheck)", u.Messages.Single())
            End Using
            ' Neither the shared state nor the softid setting keeps the refused ID.
            Assert.Equal("", Class_ocean.SOFTID)
            Assert.Equal("", ToolForms.ReadOne(Main_Db, "select 值 from 新系统设置 where 参数名='softid'"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>A customer's login for the merchant mini-program is added and listed.</summary>
    <Fact>
    Public Sub MiniProgramAccounts_CustomerLoginIsAddedAndListed()
        Goods()
        Dim f = StartBehindCheck()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "商家-微信小程序", "微信商家小程序登陆帐号设置：客户、供应商、会员")
                Dim w = Application.OpenForms.OfType(Of frmwxxcx_khgys_list)().Single()
                ' Drives the info window as a customer login: account, password and nickname are
                ' typed, the customer radio is checked, and the combo item containing K001 is
                ' chosen by index.
                u.On("frmwxxcx_khgys_info", Sub(d)
                                                ToolForms.Ctl(d, "txtzh").Text = "xx01"
                                                ToolForms.Ctl(d, "txtpwd").Text = "pw"
                                                ToolForms.Ctl(d, "txtnc").Text = "实验小学采购"
                                                CType(ToolForms.Ctl(d, "optzhtype_kh"), RadioButton).Checked = True
                                                Dim kh = CType(ToolForms.Ctl(d, "cmbkh"), ComboBox)
                                                kh.SelectedIndex = kh.Items.Cast(Of Object)().ToList().FindIndex(Function(i) i.ToString().Contains("K001"))
                                                ToolForms.Click(d, "btnsave")
                                            End Sub)
                ToolForms.Click(w, "btnadd")
                ' Exactly one message is shown, the save confirmation.
                Assert.Equal({"保存成功!"}, u.Messages)
                Dim grid = CType(ToolForms.Ctl(w, "dgv"), DataGridView)
                Assert.Equal({"xx01"}, Texts(grid, "登录帐号"))
                ' 单位编号 and 单位名称 in the list come from the chosen customer, not from anything
                ' typed.
                Assert.Equal("K001", grid.Rows(0).Cells("单位编号").Value)
                Assert.Equal("实验小学", grid.Rows(0).Cells("单位名称").Value)
                w.Close()
            End Using
            ' The password is stored as typed.
            Assert.Equal("pw", ToolForms.ReadOne(Main_Db, "select 密码 from 微信小程序客户供应商登录 where 帐号='xx01'"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>Documents handed in from the merchant mini-program are listed; one becomes a wholesale sale.</summary>
    <Fact>
    Public Sub MiniProgramDocuments_AreListedAndOneBecomesAWholesaleSale()
        Goods()
        Dim f = StartBehindCheck()
        Try
            ' Handed in by 管理员, a staff account: 30 of book 1 at 12.5 × 0.8 = 300, and 20 of book
            ' 2 at 20 × 0.8 = 320.
            Dim sale = CStr(Post("{""opertype"": ""dj_newadd"", ""dj"": {""业务类型"": ""批发销售单"", ""单位编号"": ""K001"", ""仓库"": ""总店仓库"", ""传入帐号"": ""管理员""}, ""goods"": [" &
                                 "{""bkid"": 1, ""条形码"": ""9787000000011"", ""数量"": 30, ""单价"": 12.5, ""折扣"": 0.8, ""码洋"": 375, ""金额"": 300, ""备注"": """"}, " &
                                 "{""bkid"": 2, ""条形码"": ""9787000000028"", ""数量"": 20, ""单价"": 20, ""折扣"": 0.8, ""码洋"": 400, ""金额"": 320, ""备注"": """"}]}")("djbh"))
            ' Handed in under the customer's own code K001 as 自助下单: 5 of book 2 at 20 with no
            ' discount, giving 100.
            Dim own = CStr(Post("{""opertype"": ""dj_newadd"", ""dj"": {""业务类型"": ""自助下单"", ""单位编号"": ""K001"", ""仓库"": ""总店仓库"", ""传入帐号"": ""K001""}, ""goods"": [" &
                                "{""bkid"": 2, ""条形码"": ""9787000000028"", ""数量"": 5, ""单价"": 20, ""折扣"": 1, ""码洋"": 100, ""金额"": 100, ""备注"": """"}]}")("djbh"))
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "商家-微信小程序", "微信商家小程序传入的单据")
                Dim w = Application.OpenForms.OfType(Of frmreport_wxxcx)().Single()
                Dim staff = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                Dim customers = CType(ToolForms.Ctl(w, "DGVkh"), DataGridView)
                ' The staff document appears only in DGV and the customer's own only in DGVkh.
                ' 客户名称 shows 实验小学, which the posted document did not carry, and 合计金额 is its 100.
                Assert.Equal({sale}, Texts(staff, "单据编号"))
                Assert.Equal({own}, Texts(customers, "单据编号"))
                Assert.Equal("实验小学", customers.Rows(0).Cells("客户名称").Value)
                Assert.Equal(100D, CDec(customers.Rows(0).Cells("合计金额").Value))

                staff.CurrentCell = staff.Rows(0).Cells("单据编号")
                u.Replies.Enqueue("Yes")
                ' With "Yes" queued, btncreat turns the selected staff document into an open
                ' frmpf.
                ToolForms.Click(w, "btncreat")
                Dim pf = Application.OpenForms.OfType(Of frmpf)().Single()
                ' Only rows with a bkid are kept, which drops the sale window's empty rows.
                Dim lines = CType(ToolForms.Ctl(pf, "DGV"), DataGridView).Rows.Cast(Of DataGridViewRow)().Where(Function(r) Convert.ToString(r.Cells("bkid").Value) <> "").ToList()
                ' Each line keeps its quantity, discount and 实洋 from the handed-in document: 30 ×
                ' 12.5 × 0.8 = 300.00 and 20 × 20 × 0.8 = 320.00.
                Assert.Equal({"1:30:0.8:300.00", "2:20:0.8:320.00"}, lines.Select(Function(r) r.Cells("bkid").Value & ":" & r.Cells("数量").Value & ":" & r.Cells("折扣").Value & ":" & r.Cells("实洋").Value))
                ' The customer control carries K001 over.
                Assert.Equal("K001", CType(ToolForms.Ctl(pf, "Uc_kh1"), Uc_kh).GetBh())
                pf.Dispose()
                w.Close()
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 微商城信息 shows the home picture from the fixed https address (hosts entry and trusted
    ''' certificate), and its 参数 page saves the shop's name and uploads a pasted logo there.
    ''' </summary>
    <Fact>
    Public Sub Shop_InformationShowsTheHomePictureAndUploadsTheLogo()
        ' Writes a 3×2 home picture where the server keeps pictures and a 4×4 logo to upload; the
        ' two sizes tell the images apart.
        Picture(Path.Combine(Folder, "img", "wsc_index.png"), 3, 2)
        Dim logo = Path.Combine(Folder, "logo.png")
        Picture(logo, 4, 4)
        Dim cached = Path.Combine(Application.StartupPath, "ftp_temp_img", "wsc_index.png")
        ' Any cached copy of the home picture is removed first, so the one shown must come from
        ' the server.
        If File.Exists(cached) Then File.Delete(cached)
        Dim f = StartBehindCheck(True)
        Try
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "微商城", "微商城")
                Dim w = Application.OpenForms.OfType(Of frmwxsc_set)().Single()
                ' Opening 微商城 asks the account service again, which clears the registered state,
                ' so the state is set again before btnSet.
                Registered()
                ToolForms.Click(w, "btnSet")
                Dim home = Application.OpenForms.OfType(Of frmset_hyxcx_wsc_index)().Single()
                ' A 3×2 image proves the picture came from the server.
                Assert.Equal(New Drawing.Size(3, 2), CType(home.Controls("pic"), PictureBox).Image.Size)

                Dim zh = Application.OpenForms.OfType(Of frmset_hyxcx_zh)().Single()
                ' Selecting TabPage_para brings up the frmset_hyxcx page fetched next.
                CType(ToolForms.Ctl(zh, "TabControl1"), TabControl).SelectedTab = CType(ToolForms.Ctl(zh, "TabPage_para"), TabPage)
                Dim para = Application.OpenForms.OfType(Of frmset_hyxcx)().Single()
                ToolForms.Ctl(para, "txtname").Text = "测试书店"
                ' The logo goes in through the clipboard as a file drop list, which is what
                ' btnpastefile inside UC_imglist_logo reads.
                Clipboard.SetFileDropList(New Specialized.StringCollection From {logo})
                CType(ToolForms.Ctl(para, "UC_imglist_logo").Controls.Find("btnpastefile", True).Single(), Button).PerformClick()
                ToolForms.Click(para, "btnsave")
                Assert.Equal({"保存完成!"}, u.Messages)
                w.Close()
            End Using
            Assert.Equal("测试书店", ToolForms.ReadOne(Main_Db, "select 值 from 新系统设置 where 参数名='微信小程序_会员_名称'"))
            ' The uploaded file's name is read from imglist for softid shop01 and imgid
            ' shop01_logo, then opened from the server's img folder. Its 4×4 size shows the logo
            ' itself arrived.
            Dim uploaded = CStr(ToolForms.ReadOne(Main_Db, "select picfn from imglist where softid='shop01' and imgid='shop01_logo'"))
            Using img = Drawing.Image.FromFile(Path.Combine(Folder, "img", uploaded))
                Assert.Equal(New Drawing.Size(4, 4), img.Size)
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the parent folder first, then saves a blank bitmap of the given size as PNG; the
    ''' size is all the tests compare.
    ''' </summary>
    Private Shared Sub Picture(ByVal file As String, ByVal width As Integer, ByVal height As Integer)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using b As New Drawing.Bitmap(width, height)
            b.Save(file, Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>Two members' orders are listed under 待发货 and shipped together.</summary>
    <Fact>
    Public Sub ShopOrders_TwoMemberOrdersAreShippedTogether()
        Dim f = StartBehindCheck()
        Try
            ' Two member orders are placed through the server before the list opens.
            Dim djbh = {MemberOrder("H0001"), MemberOrder("H0002")}
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "微商城", "商城订单")
                Dim w = Application.OpenForms.OfType(Of frmset_hyxcx_order_list)().Single()
                ' btnjd_wait_send shows the orders waiting to ship. Both numbers must be there,
                ' compared sorted since the list order is not fixed.
                ToolForms.Click(w, "btnjd_wait_send")
                Dim grid = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                Assert.Equal(djbh.OrderBy(Function(x) x), Texts(grid, "单据编号").OrderBy(Function(x) x))
                ' Ticks 选取 only on rows holding an order number, so empty rows stay unticked.
                For Each r As DataGridViewRow In grid.Rows
                    r.Cells("选取").Value = Convert.ToString(r.Cells("单据编号").Value) <> ""
                Next
                ' Two "Yes" answers are queued for the questions the shipping raises.
                u.Replies.Enqueue("Yes") : u.Replies.Enqueue("Yes")
                ' The courier window gets a courier and the number SF100, then is confirmed.
                u.On("frmset_hyxcx_order_jd_chg", Sub(d)
                                                      ToolForms.Ctl(d, "cmbsend_gs").Text = "顺丰"
                                                      ToolForms.Ctl(d, "txtsend_dh").Text = "SF100"
                                                      ToolForms.Click(d, "btnok")
                                                  End Sub)
                ToolForms.Click(w, "btnoper")
                ' ContextMenuStrip1 is not public, so it is read by reflection with
                ' ToolForms.Hidden; the item is found by the start of its caption.
                Dim menu = CType(w.GetType().GetProperty("ContextMenuStrip1", ToolForms.Hidden).GetValue(w), ContextMenuStrip)
                menu.Items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text.StartsWith("进度-->订单发货")).PerformClick()
                Assert.Contains("更新完成!", u.Messages)
                ' The waiting list is empty afterwards, since both orders have left 待发货.
                Assert.Empty(Texts(grid, "单据编号"))
                w.Close()
            End Using
            ' In 微商城_订单总表, both orders are now 待收货 with tracking number SF100.
            For Each bh In djbh
                Assert.Equal("待收货", ToolForms.ReadOne(Main_Db, "select 进度 from 微商城_订单总表 where 单据编号=@p", bh))
                Assert.Equal("SF100", ToolForms.ReadOne(Main_Db, "select 物流单号 from 微商城_订单总表 where 单据编号=@p", bh))
            Next
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>A school book list of two books is saved, listed and gets its QR code from the shop service.</summary>
    <Fact>
    Public Sub SchoolBookList_TwoBooksAreSavedListedAndGetTheirQrCode()
        Goods()
        Dim f = StartBehindCheck()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "微商城", "学校书单")
                Dim w = Application.OpenForms.OfType(Of frmset_hyxcx_sd_list)().Single()
                ' Fills the book-list window with a name and a school, picks goods through
                ' btnsp_select, sets 限购数量 to 2 on book 2 and saves.
                u.On("frmset_hyxcx_sd_info", Sub(d)
                                                 ToolForms.Ctl(d, "txtsdmc").Text = "一年级书单"
                                                 ToolForms.Ctl(d, "txtxx").Text = "实验小学"
                                                 ToolForms.Click(d, "btnsp_select")
                                                 CType(ToolForms.Ctl(d, "DGV"), DataGridView).Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells("bkid").Value) = 2).Cells("限购数量").Value = 2D
                                                 ToolForms.Click(d, "Btnsave")
                                             End Sub)
                ' Ticks every row in the find window opened from btnsp_select, so both books are
                ' taken. It is registered before btnadd because it opens from inside the book-list
                ' window.
                u.On("frmDoc_Find", Sub(d)
                                        ToolForms.Click(d, "BtnFind")
                                        For Each r As DataGridViewRow In CType(ToolForms.Ctl(d, "DGV"), DataGridView).Rows
                                            r.Cells("选取").Value = True
                                        Next
                                        ToolForms.Click(d, "BtnSelect_Sp_2")
                                    End Sub)
                ToolForms.Click(w, "btnadd")
                Dim grid = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                Assert.Equal({"一年级书单"}, Texts(grid, "书单名称"))
                Assert.Equal("实验小学", grid.Rows(0).Cells("学校").Value)
                Dim djbh = CStr(grid.Rows(0).Cells("单据编号").Value)
                grid.CurrentCell = grid.Rows(0).Cells("书单名称")
                u.Replies.Enqueue("Yes")
                ' With the list selected and "Yes" queued, btncreat_ewm asks the server for a QR
                ' code and shows it in frmimg_disp.
                ToolForms.Click(w, "btncreat_ewm")
                Dim qr = Application.OpenForms.OfType(Of frmimg_disp)().Single()
                Assert.NotNull(CType(ToolForms.Ctl(qr, "pic"), PictureBox).Image)
                ' The server recorded exactly one qrcode request, of kind sd_djbh, for this list's
                ' number.
                Assert.Equal("sd_djbh:" & djbh, Records("qrcode").Select(Function(r) r("kind").ToString() & ":" & r("bh").ToString()).Single())
                Assert.Empty(u.Messages.Where(Function(m) m.Contains("失败")))
                qr.Close()
                w.Close()
                ' Read after the windows close: both books were saved, book 2 with its limit of 2.
                Assert.Equal(2L, ToolForms.ReadOne(Main_Db, "select count(*) from 书单明细表 where 单据编号=@p", djbh))
                Assert.Equal(2D, CDec(ToolForms.ReadOne(Main_Db, "select 限购数量 from 书单明细表 where 单据编号=@p and bkid=2", djbh)))
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>A member's chat message is shown and the shop's answer is sent to that member.</summary>
    <Fact>
    Public Sub Chat_MemberMessageIsShownAndAnswered()
        Dim f = StartBehindCheck()
        Try
            ' Posts a text message from member H0001 to shop01, as the mini-program would, before
            ' the chat opens.
            Post("{""opertype"": ""talk_newadd_rec"", ""softid"": ""shop01"", ""sendid"": ""H0001"", ""recid"": ""shop01"", ""msgtype"": ""text"", ""msgcontent"": ""请问有货吗""}")
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "微商城", "客服")
                Dim w = Application.OpenForms.OfType(Of frmset_hyxcx_chat)().Single()
                Dim members = CType(ToolForms.Ctl(w, "DGVkhlist"), DataGridView)
                Assert.Equal({"H0001"}, Texts(members, "会员卡号"))
                ' The list shows one new message for that member.
                Assert.Equal(1, members.Rows(0).Cells("新消息数").Value)
                members.CurrentCell = members.Rows(0).Cells(0)
                ' Selecting the member and clicking the list opens the conversation.
                ToolForms.Click(w, "DGVkhlist")
                ToolForms.Ctl(w, "txtinput").Text = "有货"
                ToolForms.Click(w, "btnsendtext")
                Dim said = ToolForms.Ctl(w, "pantalk").Controls.OfType(Of uc_talk_text)().Select(Function(t) t.Controls.Find("rtbtext", True).Single().Text)
                ' The panel lists the shop's reply first, then the member's question.
                Assert.Equal({"有货", "请问有货吗"}, said)
                Assert.Empty(u.Messages)
                w.Close()
            End Using
            ' The server recorded the reply from shop01 to H0001.
            Assert.Contains(Records("talk"), Function(r) r("sendid").ToString() = "shop01" AndAlso r("recid").ToString() = "H0001" AndAlso r("msgcontent").ToString() = "有货")
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>The new-order messages of two members are listed unread and marked read at the service.</summary>
    <Fact>
    Public Sub MessageCentre_TwoNewOrderMessagesAreListedAndMarkedRead()
        Dim f = StartBehindCheck()
        Try
            ' Each member order produces one 提交新订单 message, and msgcontent1 carries the order
            ' number.
            Dim djbh = {MemberOrder("H0001"), MemberOrder("H0002")}
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "微商城", "消息中心")
                Dim w = Application.OpenForms.OfType(Of frmset_hyxcx_msgcent_list)().Single()
                Dim grid = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                Assert.Equal({"H0001", "H0002"}, Texts(grid, "会员卡号").OrderBy(Function(x) x))
                Assert.Equal(djbh.OrderBy(Function(x) x), Texts(grid, "msgcontent1").OrderBy(Function(x) x))
                Assert.Equal({"未读", "未读"}, Texts(grid, "状态"))
                Assert.Equal({"提交新订单", "提交新订单"}, Texts(grid, "消息"))
                ' btnread_all with "Yes" marks both messages 已读 in the grid, and each record at
                ' the server gets a looktime.
                u.Replies.Enqueue("Yes")
                ToolForms.Click(w, "btnread_all")
                Assert.Equal({"已读", "已读"}, Texts(grid, "状态"))
                w.Close()
            End Using
            Assert.All(Records("msgcent"), Sub(r) Assert.NotEqual("", r("looktime").ToString()))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>The catalogue's settings are saved; the catalogue service refuses, so it shows as not usable.</summary>
    <Fact>
    Public Sub Catalogue_SettingsAreSavedAndTheRefusedServiceShowsNotUsable()
        Dim f = StartBehindCheck()
        Try
            Dim shown = ""
            Using u As New User()
                ' The label is read before anything changes, while it shows the catalogue
                ' service's answer. Then the catalogue is turned on, chklib_down_jh is turned off,
                ' and the window is saved and closed.
                u.On("frmset_lib", Sub(d)
                                       shown = ToolForms.Ctl(d, "lbsplib_use_flag_yxq").Text
                                       CType(ToolForms.Ctl(d, "chkSPLIB_Use"), CheckBox).Checked = True
                                       CType(ToolForms.Ctl(d, "chklib_down_jh"), CheckBox).Checked = False
                                       ToolForms.Click(d, "btnsave")
                                       ToolForms.Click(d, "btnclose")
                                   End Sub)
                Program002.ClickMenu(f, "【增值服务】", "商品库")
                Assert.Equal({"保存完成!"}, u.Messages)
            End Using
            ' The label names the reason the catalogue service gave for refusing.
            Assert.Equal("不可用 ，软件ID未注册(softid_usercheck)", shown)
            Assert.Equal("1", ToolForms.ReadOne(Main_Db, "select 值 from 新系统设置 where 参数名='启用商品库'"))
            ' chklib_down_jh left unchecked is stored as "0" under 书库匹配进货 in bksys.mdb, not in
            ' Main_Db.
            Assert.Equal("0", Sys("书库匹配进货"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>A service-account ID the account service refuses is not saved; without one the message IDs are.</summary>
    <Fact>
    Public Sub ServiceAccount_RefusedIdIsNotSavedAndMessageIdsAre()
        Dim f = StartBehindCheck()
        Try
            ' Starts as "?" so that Nothing afterwards proves the read ran and found no saved
            ' message ID.
            Dim savedAfterRefusal As Object = "?"
            Using u As New User()
                u.On("frmfwh_set", Sub(d)
                                       ' The first save uses ID fwh01, which the account service
                                       ' refuses, so the message ID must not be saved. The second
                                       ' save, with the ID emptied, goes through.
                                       ToolForms.Ctl(d, "txtfwh_id").Text = "fwh01"
                                       ToolForms.Ctl(d, "txtfwh_model_message_id_hycz").Text = "M-CZ"
                                       ToolForms.Click(d, "btnsave")
                                       savedAfterRefusal = ToolForms.ReadOne(Main_Db, "select 值 from 新系统设置 where 参数名='fwh_model_message_id_hycz'")
                                       ToolForms.Ctl(d, "txtfwh_id").Text = ""
                                       ToolForms.Click(d, "btnsave")
                                       ToolForms.Click(d, "Btnclose")
                                   End Sub)
                Program002.ClickMenu(f, "【增值服务】", "会员-公众号推送消息及自助操作")
                ' The refusal comes first, then the confirmation of the second save.
                Assert.Equal({"检查失败:" & vbCrLf & "软件ID未注册(fwh_id_usercheck)", "保存完成!"}, u.Messages)
            End Using
            Assert.Null(savedAfterRefusal)
            Assert.Equal("M-CZ", ToolForms.ReadOne(Main_Db, "select 值 from 新系统设置 where 参数名='fwh_model_message_id_hycz'"))
            Assert.Equal("", ToolForms.ReadOne(Main_Db, "select 值 from 新系统设置 where 参数名='fwh_id'"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' The soft ID check in front of the shop jobs: with no soft ID each job only names the menu that
    ''' sets it; a locked soft ID, or one whose shop or merchant mini-program is not opened, is refused.
    ''' </summary>
    <Fact>
    Public Sub ShopJobs_RefusedWithoutARegisteredOpenSoftId()
        ' Registered is not called, so no soft ID is set.
        Dim f = StartWithVendor()
        Try
            Using u As New User()
                ' Each item shows the same message naming 设置商家编号; the four 微商城 items and the
                ' document list make five.
                For Each item In {"商城订单", "学校书单", "客服", "消息中心"}
                    Program002.ClickMenu(f, "【增值服务】", "微商城", item)
                Next
                Program002.ClickMenu(f, "【增值服务】", "商家-微信小程序", "微信商家小程序传入的单据")
                Assert.Equal(Enumerable.Repeat("请先在菜单【增值服务】--【设置商家编号】", 5), u.Messages)
                ' The document list still opens after its message, so it is closed here.
                Application.OpenForms.OfType(Of frmreport_wxxcx)().Single().Close()

                u.Messages.Clear()
                ' From here each refusal has a single cause: the lock first, then the 微商城 flag,
                ' then the mini-program flag. Each is set only after the previous one is cleared.
                Registered()
                Class_ocean.retval_is_lock = 1
                Program002.ClickMenu(f, "【增值服务】", "微商城", "商城订单")
                Class_ocean.retval_is_lock = 0
                Class_ocean.retval_wsc_use_flag = 0
                Program002.ClickMenu(f, "【增值服务】", "微商城", "商城订单")
                Class_ocean.retval_sjxcx_use_flag = 0
                Program002.ClickMenu(f, "【增值服务】", "商家-微信小程序", "微信商家小程序传入的单据")
                Assert.Equal({"商家编号已被锁定,请联系管理员", "您没有开启使用【微商城】功能", "您没有开启使用【商家版小程序】功能"}, u.Messages)
                ' The order list never opened, while the document list opens with no rows.
                Assert.Empty(Application.OpenForms.OfType(Of frmset_hyxcx_order_list)())
                Dim docs = Application.OpenForms.OfType(Of frmreport_wxxcx)().Single()
                Assert.Equal(0, CType(ToolForms.Ctl(docs, "DGV"), DataGridView).Rows.Count)
                docs.Close()
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 小程序单据's merge: two handed-in wholesale sales become one, each book's quantities summed and
    ''' priced at its latest line; documents of another type are not merged with them.
    ''' </summary>
    <Fact>
    Public Sub MiniProgramDocuments_MergeSumsEachBook()
        Goods()
        Dim f = StartBehindCheck()
        Try
            ' Posts two sales, of 3 and of 4 copies of book 1, with 码洋 and 金额 sent as 0, so any
            ' amounts seen later are worked out by the merge.
            For Each n In {3, 4}
                Post("{""opertype"": ""dj_newadd"", ""dj"": {""业务类型"": ""批发销售单"", ""单位编号"": ""K001"", ""仓库"": ""总店仓库"", ""传入帐号"": ""管理员""}, ""goods"": [" &
                     "{""bkid"": 1, ""条形码"": ""9787000000011"", ""数量"": " & n & ", ""单价"": 12.5, ""折扣"": 0.8, ""码洋"": 0, ""金额"": 0, ""数量2"": 0, ""备注"": """"}]}")
            Next
            ' A purchase document from G001 without lines, of a different 业务类型.
            Post("{""opertype"": ""dj_newadd"", ""dj"": {""业务类型"": ""采购进货单"", ""单位编号"": ""G001"", ""仓库"": ""总店仓库"", ""传入帐号"": ""管理员""}, ""goods"": []}")
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "商家-微信小程序", "微信商家小程序传入的单据")
                Dim w = Application.OpenForms.OfType(Of frmreport_wxxcx)().Single()
                Dim staff = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                ' Selects every numbered row, so the purchase document is among them.
                For Each r As DataGridViewRow In staff.Rows
                    r.Selected = Convert.ToString(r.Cells("单据编号").Value) <> ""
                Next
                u.Replies.Enqueue("Yes")
                ToolForms.Click(w, "btndjhb")
                ' Skip(1) leaves out the first message, so the refusal must be the only one after
                ' it.
                Assert.Equal({"只可以合并业务类型是相同的单据!"}, u.Messages.Skip(1))
                For Each r As DataGridViewRow In staff.Rows
                    ' Only the two sales are selected this time.
                    r.Selected = Convert.ToString(r.Cells("业务类型").Value) = "批发销售单"
                Next
                u.Replies.Enqueue("Yes")
                ToolForms.Click(w, "btndjhb")
                ' Two numbers remain: the merged sale and the purchase document.
                Assert.Equal(2, Texts(staff, "单据编号").Count)
                w.Close()
            End Using
            ' One sale header is left. Its quantity is 3 + 4 = 7, its 码洋 7 × 12.5 = 87.5, and its
            ' 合计金额 87.5 × 0.8 = 70.
            Assert.Equal(1L, ToolForms.ReadOne(Main_Db, "select count(*) from 单据待处理导入汇总 where 业务类型='批发销售单'"))
            Assert.Equal(7D, CDec(ToolForms.ReadOne(Main_Db, "select 数量 from 单据待处理导入明细 where 业务类型='批发销售单'")))
            Assert.Equal(87.5D, CDec(ToolForms.ReadOne(Main_Db, "select 码洋 from 单据待处理导入明细 where 业务类型='批发销售单'")))
            Assert.Equal(70D, CDec(ToolForms.ReadOne(Main_Db, "select 合计金额 from 单据待处理导入汇总 where 业务类型='批发销售单'")))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub
    ''' <summary>A handed-in document whose lines carry no 备注 opens with its lines.</summary>
    <Fact>
    Public Sub MiniProgramDocuments_ADocumentWithoutRemarksOpens()
        Goods()
        Dim f = StartBehindCheck()
        Try
            ' The line has no 备注 key at all.
            Post("{""opertype"": ""dj_newadd"", ""dj"": {""业务类型"": ""批发销售单"", ""单位编号"": ""K001"", ""仓库"": ""总店仓库"", ""传入帐号"": ""管理员""}, ""goods"": [" &
                 "{""bkid"": 1, ""条形码"": ""9787000000011"", ""数量"": 3, ""单价"": 12.5, ""折扣"": 0.8, ""码洋"": 37.5, ""金额"": 30, ""数量2"": 0}]}")
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "商家-微信小程序", "微信商家小程序传入的单据")
                Dim w = Application.OpenForms.OfType(Of frmreport_wxxcx)().Single()
                Dim staff = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                staff.CurrentCell = staff.Rows(0).Cells("单据编号")
                ' OnDoubleClick is protected, so it is invoked by reflection to open the selected
                ' document as a double-click would.
                GetType(Control).GetMethod("OnDoubleClick", ToolForms.Hidden).Invoke(staff, {EventArgs.Empty})
                Assert.Empty(u.Messages)
                Dim shown = Application.OpenForms.OfType(Of frmFrom_Report)().Single()
                ' The opened report shows the line's quantity of 3.
                Assert.Equal(3D, CDec(CType(ToolForms.Ctl(shown, "DGV"), DataGridView).Rows(0).Cells("数量").Value))
                shown.Close()
                w.Close()
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>The shop's own product list loads a product whose member discount is empty.</summary>
    <Fact>
    Public Sub OnlineGoods_AProductWithoutAMemberDiscountIsListed()
        Goods()
        ' Book 1 goes online with 会员折扣 set to NULL, while book 2 stays off the online list.
        Exec("update bookinfo set 线上商品=1,线上顺序=0,会员折扣=NULL where bkid=1")
        Exec("insert into 新系统设置 (参数名,值) values ('微信小程序_会员_线上销售商品','0')")
        Dim f = StartBehindCheck()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "微商城", "微商城")
                Dim w = Application.OpenForms.OfType(Of frmwxsc_set)().Single()
                ' Opening 微商城 clears the registered state, so it is set again.
                Registered()
                ToolForms.Click(w, "btnonline_sale_sp")
                ' DoEvents lets pending window messages run, so the product list window is up
                ' before the test looks for it.
                Application.DoEvents()
                Dim sp = Application.OpenForms.OfType(Of frmset_hyxcx_onlinesp)().Single()
                Assert.Empty(u.Messages)
                ' Only book 1 is listed, and no message is shown.
                Assert.Equal({"语文一年级"}, Texts(CType(ToolForms.Ctl(sp, "DGV"), DataGridView), "品名"))
                w.Close()
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>商城订单's line view caps at 3000 lines: the newest order's lines are among them, as the list shows newest first.</summary>
    <Fact>
    Public Sub ShopOrders_TheNewestOrderIsListedPastTheLineCap()
        Exec("insert into 微商城_订单总表 (单据编号,会员卡号,进度,下单时间,配送方式) values ('OLD1','H0009','待发货','2020-01-01 10:00:00','快递')")
        ' The recursive query counts from 1 to 3000, giving the 2020 order OLD1 3000 lines of book
        ' 1, enough to fill the line cap on its own.
        Exec("with recursive n(i) as (select 1 union all select i+1 from n where i<3000) insert into 微商城_订单明细表 (单据编号,bkid,数量,金额小计) select 'OLD1',1,1,12.5 from n")
        Dim f = StartBehindCheck()
        Try
            Dim djbh = MemberOrder("H0001")
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "微商城", "商城订单")
                Dim w = Application.OpenForms.OfType(Of frmset_hyxcx_order_list)().Single()
                ' Optdispmode_mx switches the list to one row per line.
                CType(ToolForms.Ctl(w, "Optdispmode_mx"), RadioButton).Checked = True
                ' The new order is listed even though OLD1 alone fills 3000 lines.
                Assert.Contains(djbh, Texts(CType(ToolForms.Ctl(w, "DGV"), DataGridView), "单据编号"))
                w.Close()
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>An order operation refused in 商品统计 mode acts on none of the orders picked for the operation before it.</summary>
    <Fact>
    Public Sub ShopOrders_RefusedInStatisticsModeNothingIsSentForTheEarlierPick()
        Dim f = StartBehindCheck()
        Try
            MemberOrder("H0001")
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "微商城", "商城订单")
                Dim w = Application.OpenForms.OfType(Of frmset_hyxcx_order_list)().Single()
                ToolForms.Click(w, "btnjd_wait_send")
                CType(ToolForms.Ctl(w, "DGV"), DataGridView).Rows(0).Cells("选取").Value = True
                ' The menu item is not public, so it is read by reflection; the same instance is
                ' clicked twice below.
                Dim send = CType(w.GetType().GetProperty("发送订单已受理消息ToolStripMenuItem", ToolForms.Hidden).GetValue(w), ToolStripMenuItem)
                u.Replies.Enqueue("Yes")
                send.PerformClick()
                ' The first click, with the order ticked in the normal mode, sends the message.
                Assert.Contains("消息已发送!", u.Messages)
                u.Messages.Clear()
                ' Switches to Optdispmode_tj without touching the ticks. The second click must
                ' give only the refusal, with no 消息已发送! for the order ticked earlier.
                CType(ToolForms.Ctl(w, "Optdispmode_tj"), RadioButton).Checked = True
                u.Replies.Enqueue("Yes")
                send.PerformClick()
                Assert.Equal({"商品统计模式,不能操作单据"}, u.Messages)
                w.Close()
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>A new book list whose save stopped at the missing name gets no QR code: its number was never saved.</summary>
    <Fact>
    Public Sub SchoolBookList_AnUnsavedListGetsNoQrCode()
        Dim f = StartBehindCheck()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "微商城", "学校书单")
                Dim w = Application.OpenForms.OfType(Of frmset_hyxcx_sd_list)().Single()
                u.Replies.Enqueue("Yes")
                ' Saves the list with no name, then asks for its QR code; the handler closes the
                ' window afterwards.
                u.On("frmset_hyxcx_sd_info", Sub(d)
                                                 ToolForms.Click(d, "Btnsave")
                                                 ToolForms.Click(d, "btncreat_ewm")
                                                 d.Close()
                                             End Sub)
                ToolForms.Click(w, "btnadd")
                ' The save stops at the missing name, and the QR request is refused because no
                ' list number exists yet.
                Assert.Equal({"书单名称还没有填写!", "单号还没有创建,请先保存,然后再次调取打开书单!"}, u.Messages)
                ' No QR window was opened.
                Assert.Empty(Application.OpenForms.OfType(Of frmimg_disp)())
                w.Close()
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 书单统计 puts a book that is new to a class in that class even when the class is met again
    ''' after another: 1班 and １班 (typed full-width) are one class, but are sorted apart.
    ''' </summary>
    <Fact>
    Public Sub SchoolBookList_ClassTotalsKeepABookInItsOwnClass()
        Goods()
        Exec("insert into 书单总表 (单据编号,书单名称,学校,年级,班级,配送方式,配送电话,配送地址,配送联系人,配送时间,提货地址,提货电话,提货联系人) values ('sd1','一年级书单','实验小学','','','','','','','','','','')")
        ' Each triple is an order number, a class and a book: o1 is 1班 with book 1, o2 is 2班 with
        ' book 1, and o3 is １班 (full-width 1) with book 2, each for 2 copies.
        For Each o In {({"o1", "1班", "1"}), ({"o2", "2班", "1"}), ({"o3", "１班", "2"})}
            Exec("insert into 微商城_订单总表 (单据编号,书单单据编号,学生班级) values (@p,'sd1',@p1)", o(0), o(1))
            Exec("insert into 微商城_订单明细表 (单据编号,bkid,数量) values (@p,@p1,2)", o(0), CLng(o(2)))
        Next
        ' WithProgram supplies the main window and a User scope; the statistics window is built
        ' directly for sd1.
        Program002.WithProgram(Sub(f, u)
                                   Dim w As New frmset_hyxcx_sd_tj("sd1")
                                   w.Show()
                                   ToolForms.Click(w, "btnfind")
                                   Assert.Empty(u.Messages)
                                   ' First row: 1班 and １班 together, with 语文 2 from o1 and 数学 2
                                   ' from o3, even though 2班 comes between them. Second row: 2班
                                   ' with 语文 2. Third row: 语文 2 + 2 = 4 and 数学 2 over all three
                                   ' orders.
                                   Assert.Equal({"语文一年级（2）,数学一年级（2）", "语文一年级（2）", "语文一年级（4）,数学一年级（2）"}, Texts(CType(ToolForms.Ctl(w, "DGV"), DataGridView), "商品信息"))
                                   w.Close()
                               End Sub)
    End Sub

    ''' <summary>A login whose change is refused (a member got its name as card number since) stays, not deleted.</summary>
    <Fact>
    Public Sub MiniProgramAccounts_ARefusedChangeKeepsTheLogin()
        Goods()
        ' Login 8001 and member card 8001 exist side by side.
        Exec("insert into 微信小程序客户供应商登录 (帐号,密码,呢称,身份类型,单位编号,单位名称) values ('8001','pw','采购','客户','K001','实验小学')")
        Exec("insert into 会员信息 (会员卡号,姓名) values ('8001','张三')")
        Dim f = StartBehindCheck()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "【增值服务】", "商家-微信小程序", "微信商家小程序登陆帐号设置：客户、供应商、会员")
                Dim w = Application.OpenForms.OfType(Of frmwxxcx_khgys_list)().Single()
                Dim grid = CType(ToolForms.Ctl(w, "dgv"), DataGridView)
                ' Selects the existing login; btnchg opens it, and the nickname is changed to 采购部
                ' and saved.
                grid.CurrentCell = grid.Rows(0).Cells("登录帐号")
                u.On("frmwxxcx_khgys_info", Sub(d)
                                                ToolForms.Ctl(d, "txtnc").Text = "采购部"
                                                ToolForms.Click(d, "btnsave")
                                                d.Close()
                                            End Sub)
                ToolForms.Click(w, "btnchg")
                ' The save is refused with these two messages, in this order.
                Assert.Equal({"会员信息里有重名的卡号,请检查!", "登录帐号:8001 已存在，增加失败！"}, u.Messages)
                ' The login is still listed, and its stored nickname is still 采购.
                Assert.Equal({"8001"}, Texts(grid, "登录帐号"))
                w.Close()
            End Using
            Assert.Equal("采购", ToolForms.ReadOne(Main_Db, "select 呢称 from 微信小程序客户供应商登录 where 帐号='8001'"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>A book added in 商品档案 reaches the catalogue with its name whole, "+" and all.</summary>
    <Fact>
    Public Sub Catalogue_AnAddedBookKeepsAPlusInItsName()
        Dim f = StartBehindCheck()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "基础数据维护", "商品档案")
                Dim d = Application.OpenForms.OfType(Of FrmDOC)().Single()
                ToolForms.Ctl(d, "TxtTxm").Text = "9787000000035"
                ToolForms.Ctl(d, "txtspmc").Text = "C++程序设计"
                ToolForms.Ctl(d, "CmbLb").Text = "图书"
                ToolForms.Ctl(d, "txtdj").Text = "30"
                ' BtnAdd_Click is not public, so it is invoked by reflection with a Nothing
                ' sender.
                d.GetType().GetMethod("BtnAdd_Click", ToolForms.Hidden).Invoke(d, {Nothing, EventArgs.Empty})
                Assert.Equal({"商品增加成功！"}, u.Messages)
                d.Close()
            End Using
            ' The server holds exactly one catalogue record, and its mc is the full name including
            ' "++".
            Assert.Equal("C++程序设计", CStr(Records("splib").Single()("mc")))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub
End Class
