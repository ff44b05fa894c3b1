Imports System.IO
Imports Mono.Data.Sqlite
Imports WindowsApplication1

''' <summary>
''' 002's 系统 menu and the top bar's 聊天室 and 快速设置, each job from
''' frmmain's own menu item or button as the user runs it, then the rules those jobs rest on.
''' </summary>
Public Class SystemTests
    Friend Shared ReadOnly SysMdb As String = Path.Combine(Application.StartupPath, "bksys.mdb")
    Friend Shared ReadOnly MainMdb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    ''' <summary>The window of that type the main window opened with Show.</summary>
    Friend Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>Rows written into a data file as they stand there after earlier work, values as @a, @b, ….</summary>
    Friend Shared Sub Exec(ByVal file As String, ByVal sql As String, ByVal ParamArray values As Object())
        Using cn As New SqliteConnection("Data Source=" & file)
            cn.Open()
            Using cmd As New SqliteCommand(sql, cn)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@" & ChrW(AscW("a"c) + i), values(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A step for User: when it throws, its window is closed so that the program goes on and the
    ''' test fails on what the step left undone instead of waiting; the error is written out.
    ''' </summary>
    Friend Shared Function Guard(ByVal act As Action(Of Form)) As Action(Of Form)
        Return Sub(w)
                   Try
                       act(w)
                   Catch ex As Exception
                       Console.WriteLine("step on " & w.Name & " failed: " & ex.ToString())
                       w.Close()
                   End Try
               End Sub
    End Function

    ''' <summary>The permission dialog answered by the operator who is logged in (管理员, 123).</summary>
    Friend Shared Sub Password(ByVal u As User)
        u.On("frmenter", Guard(Sub(w)
                             ToolForms.Ctl(w, "TxtPass").Text = "123"
                             CType(ToolForms.Ctl(w, "BtnOk"), Button).PerformClick()
                         End Sub))
    End Sub

    ''' <summary>系统 > 系统设置, then the page the named button hosts in the settings window.</summary>
    Private Shared Function SettingsPage(Of T As Form)(ByVal main As Form, ByVal button As String) As T
        Program002.ClickMenu(main, "系统", "系统设置")
        Dim settings = Opened(Of frmset)()
        ToolForms.Click(settings, button)
        Return settings.Controls.Find("panset", True).Single().Controls.OfType(Of T)().Single()
    End Function

    Private Shared Function Setting(ByVal name As String) As Object
        Return ToolForms.ReadOne(SysMdb, "select 值 from 新系统信息 where 参数名=@p", name)
    End Function

    Private Shared Function MainSetting(ByVal name As String) As Object
        Return ToolForms.ReadOne(MainMdb, "select 值 from 新系统设置 where 参数名=@p", name)
    End Function

    ''' <summary>
    ''' 系统设置 > 零售参数设置 on a fresh install: the seeded settings (shortcut keys among them) pass
    ''' the page's checks, so a changed setting is saved and shown again after a restart.
    ''' </summary>
    <Fact>
    Public Sub RetailSettings_ChangedSettingIsSavedAndShownAfterARestart()
        TestData.ResetDataFiles()
        Dim was As Boolean
        Dim f = Program002.StartMain()
        Try
            Dim page = SettingsPage(Of frmset_LS)(f, "btnls")
            Dim box = CType(ToolForms.Ctl(page, "chkqtls_chck"), CheckBox)
            was = box.Checked
            box.Checked = Not was
            Using u As New User()
                ToolForms.Click(page, "Btnsave")
                Assert.Equal({"保存完成！"}, u.Messages)
            End Using
            Opened(Of frmset)().Close()
        Finally
            Program002.CloseMain(f)
        End Try
        f = Program002.StartMain()
        Try
            Dim page = SettingsPage(Of frmset_LS)(f, "btnls")
            Assert.Equal(Not was, CType(ToolForms.Ctl(page, "chkqtls_chck"), CheckBox).Checked)
            Opened(Of frmset)().Close()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 系统设置 > 单据编号: a middle part picked in the combo laid over the 中间 cell stays when the
    ''' user goes on to another cell, and 保存 writes it to 单据编号定义.
    ''' </summary>
    <Fact>
    Public Sub DocumentNumbers_PickedMiddlePartIsSaved()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Dim page = SettingsPage(Of frmset_ywdjbh)(f, "btndjbh")
            Dim grid = CType(ToolForms.Ctl(page, "DGV"), DataGridView)
            Dim kind = CStr(grid.Rows(0).Cells("单据类型").Value)
            grid.CurrentCell = grid.Rows(0).Cells("中间")
            grid.Controls.OfType(Of ComboBox)().Single().Text = "门店编号"
            grid.CurrentCell = grid.Rows(1).Cells("前缀")
            Using u As New User()
                ToolForms.Click(page, "BtnSave")
                Assert.Equal({"保存完成！"}, u.Messages)
            End Using
            Assert.Equal("门店编号", ToolForms.ReadOne(MainMdb, "select 中间 from 单据编号定义 where 单据类型=@p", kind))
            Opened(Of frmset)().Close()
            page.Dispose()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>Every page of 系统设置 opens in the settings window with no error box.</summary>
    <Fact>
    Public Sub Settings_EveryPageOpens()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Program002.ClickMenu(f, "系统", "系统设置")
            Dim settings = Opened(Of frmset)()
            Dim pages = {"btnls", "btnwjsb", "btnhy", "btndjbh", "btndb", "btnsql", "btnqtyw", "BtnOfflineSale", "btnsendesms", "btnscreen2", "btnSet_Sp_Find", "btnzfbpay", "btnwxpay", "btnzzsy"}
            Using u As New User()
                For Each b In pages
                    ToolForms.Click(settings, b)
                    Assert.Single(ToolForms.Ctl(settings, "panset").Controls.OfType(Of Form)())
                Next
                Assert.Empty(u.Messages)
            End Using
            settings.Close()
            ' The window takes each page out of its panel without closing it; they are closed here.
            For Each page In Application.OpenForms.Cast(Of Form)().Where(Function(w) Not w.TopLevel).ToList()
                page.Dispose()
            Next
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>系统 > 公司信息: the company's name is saved to the settings.</summary>
    <Fact>
    Public Sub CompanyInfo_IsSaved()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.On("FrmSet_gsxx", Guard(Sub(w)
                                        ToolForms.Ctl(w, "txtgsmc").Text = "新华书店"
                                        ToolForms.Click(w, "Btnsave")
                                    End Sub))
                Program002.ClickMenu(f, "系统", "公司信息")
                Assert.Equal({"保存完成！"}, u.Messages)
            End Using
            Assert.Equal("新华书店", Setting("公司名称"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' The start reads every setting though one is stored with no value, which counts as unset, and
    ''' keeps the fraction of a stored amount.
    ''' </summary>
    <Fact>
    Public Sub Start_SettingWithNoValueIsUnsetAndAmountsKeepTheirFraction()
        TestData.ResetDataFiles()
        Exec(SysMdb, "insert into 新系统信息 (参数名,值) values ('传真',NULL),('公司名称','新华书店')")
        Exec(MainMdb, "insert into 新系统设置 (参数名,值) values ('提示',NULL),('租借会员卡内余额','99.5')")
        Using u As New User()
            Program002.StartAndLogIn()
            Program002.CloseDatabases()
            Assert.Empty(u.Messages)
        End Using
        Assert.Equal("新华书店", CType(Program002.Member("LOC_Str_gsmc"), Reflection.FieldInfo).GetValue(Nothing))
        Assert.Equal(99.5D, CType(Program002.Member("LOA_Sng_Zj_hy_min_kyje"), Reflection.FieldInfo).GetValue(Nothing))
    End Sub

    ''' <summary>系统 > 员工信息与权限: an operator added in the staff window is listed and can log in.</summary>
    <Fact>
    Public Sub Staff_AddedOperatorIsListed()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.On("FrmYgxx_Find", Guard(Sub(w) ToolForms.Click(w, "Btnadd")))
                u.On("frmygxx", Guard(Sub(w)
                                    ToolForms.Ctl(w, "Txtgh").Text = "02"
                                    ToolForms.Ctl(w, "Txtxm").Text = "收银"
                                    ToolForms.Ctl(w, "Txtpass").Text = "9"
                                    ToolForms.Ctl(w, "cmbusergroup").Text = "管理员"
                                    ToolForms.Click(w, "btnsave")
                                End Sub))
                u.On("frmygxx", Guard(Sub(w) ToolForms.Click(w, "btnclose")))
                u.On("FrmYgxx_Find", Guard(Sub(w)
                                         Dim rows = CType(ToolForms.Ctl(w, "DGV"), DataGridView).Rows.Cast(Of DataGridViewRow)()
                                         Assert.Contains("02", rows.Select(Function(r) CStr(r.Cells("工号").Value)))
                                         ToolForms.Click(w, "btnclose")
                                     End Sub))
                Program002.ClickMenu(f, "系统", "员工信息与权限")
                Assert.Empty(u.Messages)
            End Using
            Assert.Equal("收银", ToolForms.ReadOne(MainMdb, "select 姓名 from 员工信息 where 工号=@p", "02"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>系统 > 更换操作员: after the confirmation the other operator logs in and is shown as current.</summary>
    <Fact>
    Public Sub ChangeOperator_TheOtherOperatorBecomesCurrent()
        TestData.ResetDataFiles()
        Exec(MainMdb, "insert into [员工信息] ([工号],[姓名],[密码],[用户组],[有效]) values ('02','收银','9','管理员',1)")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.Replies.Enqueue("Yes")
                u.On("frmenter", Guard(Sub(w)
                                     ToolForms.Ctl(w, "Cmbgh").Text = "02"
                                     ToolForms.Ctl(w, "TxtPass").Text = "9"
                                     CType(ToolForms.Ctl(w, "BtnOk"), Button).PerformClick()
                                 End Sub))
                Program002.ClickMenu(f, "系统", "更换操作员")
            End Using
            Assert.Equal("02", ToolForms.Ctl(f, "Lbcurgh").Text)
            Assert.Equal("02", CType(Program002.Member("OC_Curr_Gh"), Reflection.FieldInfo).GetValue(Nothing))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>系统 > 打印设置: the retail receipt's template is saved to the settings.</summary>
    <Fact>
    Public Sub PrintSettings_TemplateIsSaved()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.On("frmset_prn", Guard(Sub(w)
                                       ToolForms.Ctl(w, "txtls").Text = "打印格式_零售单_58mm.frx"
                                       ToolForms.Click(w, "Btnok")
                                   End Sub))
                Program002.ClickMenu(f, "系统", "打印设置")
                Assert.Equal({"保存成功！"}, u.Messages)
            End Using
            Assert.Equal("打印格式_零售单_58mm.frx", Setting("打印格式文件_零售单"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 系统 > 结帐: refused while the opening setup (期初建帐) is still open; after 结束期初 the chosen
    ''' month is closed with the customers' balances and the next closing moves on to the next month.
    ''' </summary>
    <Fact>
    Public Sub Closing_RefusedDuringOpeningThenClosesTheMonth()
        TestData.ResetDataFiles()
        Exec(MainMdb, "insert into [客户信息] ([客户编号],[客户],[总金额]) values ('K01','书店',300)")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.On("frmjz", Guard(Sub(w)
                                  ToolForms.Click(w, "BtnJz")
                                  ToolForms.Click(w, "btnclose")
                              End Sub))
                Program002.ClickMenu(f, "系统", "结帐")
                Assert.Equal({"当前系统还在期初建帐状态，还没有结束期初，不能结帐！" & vbCrLf & "您可以在菜单【系统】-点击【结束期初】"}, u.Messages)
            End Using
            Using u As New User()
                u.Replies.Enqueue("Yes")
                Program002.ClickMenu(f, "系统", "期初建帐", "结束期初")
                Dim month As Decimal
                u.On("frmjz", Guard(Sub(w)
                                  CType(ToolForms.Ctl(w, "NudYear"), NumericUpDown).Value = 2024
                                  CType(ToolForms.Ctl(w, "NudMonth"), NumericUpDown).Value = 2
                                  ToolForms.Click(w, "BtnJz")
                                  month = CType(ToolForms.Ctl(w, "NudMonth"), NumericUpDown).Value
                                  ToolForms.Click(w, "btnclose")
                              End Sub))
                Program002.ClickMenu(f, "系统", "结帐")
                Assert.Equal("结帐成功", u.Messages.Last())
                Assert.Equal(3D, month)
            End Using
            Assert.Equal(#2/29/2024 11:59:59 PM#, ToolForms.ReadOne(MainMdb, "select 结帐日期 from 结帐表_日期"))
            Assert.Equal(300D, Convert.ToDecimal(ToolForms.ReadOne(MainMdb, "select 结余金额 from 结帐表_客户 where 客户编号=@p", "K01")))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>系统 > 期初建帐 > 录入商品的期初库存、成本单价: an item's opening stock and cost are saved.</summary>
    <Fact>
    Public Sub OpeningGoods_StockAndCostAreSaved()
        TestData.ResetDataFiles()
        Exec(MainMdb, "insert into [bookinfo] ([bkid],[品名],[条形码],[单价]) values (1,'语文','9787000000001',20)")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.Replies.Enqueue("Yes")
                u.On("frmsys_qc_sp", Guard(Sub(w)
                                         ToolForms.Click(w, "BtnFind")
                                         Dim row = CType(ToolForms.Ctl(w, "DGV"), DataGridView).Rows(0)
                                         row.Cells("库存数量").Value = 5
                                         row.Cells("成本单价").Value = 12.5
                                         ToolForms.Click(w, "btnsave")
                                         ToolForms.Click(w, "Btnclose")
                                     End Sub))
                Program002.ClickMenu(f, "系统", "期初建帐", "录入商品的期初库存、成本单价")
                Assert.Equal("保存成功！", u.Messages.Last())
            End Using
            Assert.Equal(5D, Convert.ToDecimal(ToolForms.ReadOne(MainMdb, "select 数量 from book仓库 where bkid=1 and 仓库=@p", "总店仓库")))
            Assert.Equal(12.5D, Convert.ToDecimal(ToolForms.ReadOne(MainMdb, "select 成本单价 from bookinfo where bkid=@p", 1)))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>系统 > 期初建帐 > 录入客户的期初应收款: a customer's opening receivable is saved.</summary>
    <Fact>
    Public Sub OpeningCustomers_ReceivableIsSaved()
        TestData.ResetDataFiles()
        Exec(MainMdb, "insert into [客户信息] ([客户编号],[客户],[门店名称],[停用]) values ('K01','书店','所有门店',0)")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.Replies.Enqueue("Yes")
                u.On("frmsys_qc_kh", Guard(Sub(w)
                                         ToolForms.Click(w, "BtnFind")
                                         CType(ToolForms.Ctl(w, "DGV"), DataGridView).Rows(0).Cells("应收款").Value = 80
                                         ToolForms.Click(w, "btnsave")
                                         ToolForms.Click(w, "Btnclose")
                                     End Sub))
                Program002.ClickMenu(f, "系统", "期初建帐", "录入客户的期初应收款")
                Assert.Equal("保存成功！", u.Messages.Last())
            End Using
            Assert.Equal(80D, Convert.ToDecimal(ToolForms.ReadOne(MainMdb, "select 总金额-已收款-已预收-总去零 from 客户信息 where 客户编号=@p", "K01")))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>系统 > 期初建帐 > 录入供应商的期初应付款: a supplier's opening payable is saved.</summary>
    <Fact>
    Public Sub OpeningSuppliers_PayableIsSaved()
        TestData.ResetDataFiles()
        Exec(MainMdb, "insert into [供应商信息] ([供应商编号],[供应商],[门店名称],[停用]) values ('G01','出版社','所有门店',0)")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.Replies.Enqueue("Yes")
                u.On("frmsys_qc_gys", Guard(Sub(w)
                                          ToolForms.Click(w, "BtnFind")
                                          CType(ToolForms.Ctl(w, "DGV"), DataGridView).Rows(0).Cells("应付款").Value = 60
                                          ToolForms.Click(w, "btnsave")
                                          ToolForms.Click(w, "Btnclose")
                                      End Sub))
                Program002.ClickMenu(f, "系统", "期初建帐", "录入供应商的期初应付款")
                Assert.Equal("保存成功！", u.Messages.Last())
            End Using
            Assert.Equal(60D, Convert.ToDecimal(ToolForms.ReadOne(MainMdb, "select 总金额-已付款-已预付-总去零 from 供应商信息 where 供应商编号=@p", "G01")))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>系统 > 期初建帐 > 结束期初: after the confirmation the opening stock is posted and the opening setup is closed for good; when the database refuses one entry, nothing is posted and the setup stays open.</summary>
    <Fact>
    Public Sub EndOpening_PostsOpeningStockAndClosesTheSetup()
        TestData.ResetDataFiles()
        Exec(MainMdb, "insert into [bookinfo] ([bkid],[品名],[单价],[成本单价],[数量]) values (1,'语文',20,10,5)")
        Exec(MainMdb, "insert into [book仓库] ([bkid],[仓库],[数量]) values (1,'总店仓库',5)")
        Exec(MainMdb, "insert into [bookinfo] ([bkid],[品名],[单价],[成本单价],[数量]) values (2,'数学',20,10,3)")
        Exec(MainMdb, "insert into [book仓库] ([bkid],[仓库],[数量]) values (2,'总店仓库',3)")
        Exec(MainMdb, "create trigger refuse before insert on 库存动态表 when new.bkid=2 begin select raise(abort,'disk full'); end")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "系统", "期初建帐", "结束期初")
                Assert.Equal("1", MainSetting("期初建帐"))
                u.Replies.Enqueue("Yes")
                Program002.ClickMenu(f, "系统", "期初建帐", "结束期初")
                Assert.StartsWith("增加库存动态表失败！", u.Messages.Last())
            End Using
            Assert.Equal("1", MainSetting("期初建帐"))
            Assert.Equal(0L, Convert.ToInt64(ToolForms.ReadOne(MainMdb, "select count(*) from 库存动态表")))
            Exec(MainMdb, "drop trigger refuse")
            Using u As New User()
                u.Replies.Enqueue("Yes")
                Program002.ClickMenu(f, "系统", "期初建帐", "结束期初")
            End Using
            Assert.Equal("0", MainSetting("期初建帐"))
            Assert.Equal(5D, Convert.ToDecimal(ToolForms.ReadOne(MainMdb, "select sum(数量) from 库存动态表 where bkid=@p", 1)))
            Using u As New User()
                Program002.ClickMenu(f, "系统", "期初建帐", "结束期初")
                Assert.Equal({"系统已经结束期初了，不用再次操作此功能！"}, u.Messages)
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>系统 > 系统日志: the log lists what the operator did, here a saved company name.</summary>
    <Fact>
    Public Sub SystemLog_ListsTheOperatorsWork()
        TestData.ResetDataFiles()
        Exec(MainMdb, "insert into [系统日志] ([日期],[内容],[工号],[门店名称],[机器编号]) values (@a,'结帐2024-02-29','管理员','总店','01')", Now.ToString("yyyy-MM-dd HH:mm:ss"))
        Dim f = Program002.StartMain()
        Try
            Program002.ClickMenu(f, "系统", "系统日志")
            Dim log = Opened(Of frmreport_sysrec)()
            ToolForms.Click(log, "BtnFind")
            Dim rows = CType(ToolForms.Ctl(log, "DGV"), DataGridView).Rows.Cast(Of DataGridViewRow)()
            Assert.Contains("结帐2024-02-29", rows.Select(Function(r) Convert.ToString(r.Cells("内容").Value)))
            log.Close()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>系统 > 关于系统: the window shows the version and the unregistered state.</summary>
    <Fact>
    Public Sub About_ShowsVersionAndRegistration()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.On("frmabout", Guard(Sub(w)
                                     Assert.StartsWith("软件版本:", ToolForms.Ctl(w, "lbsoftver").Text)
                                     Assert.Equal("未注册", ToolForms.Ctl(w, "lbreg").Text)
                                     ToolForms.Click(w, "btnclose")
                                 End Sub))
                Program002.ClickMenu(f, "系统", "关于系统")
                Assert.Empty(u.Messages)
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 系统 > 退出系统: 返回 keeps the program open; 退出 logs the exit and closes the main window.
    ''' </summary>
    <Fact>
    Public Sub Exit_CancelKeepsTheProgramExitClosesIt()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Assert.NotEqual(IntPtr.Zero, f.Handle)
            Using u As New User()
                u.On("frmexitsystem", Guard(Sub(w) ToolForms.Click(w, "Btnclose")))
                Program002.ClickMenu(f, "系统", "退出系统")
                Assert.False(f.IsDisposed)
                u.On("frmexitsystem", Guard(Sub(w) ToolForms.Click(w, "btnexit")))
                Program002.ClickMenu(f, "系统", "退出系统")
            End Using
            Assert.True(f.IsDisposed)
            Assert.Equal("退出系统", ToolForms.ReadOne(MainMdb, "select 内容 from 系统日志 where 内容=@p", "退出系统"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>聊天室 (F8): a posted message is stored and listed with the operator.</summary>
    <Fact>
    Public Sub Chat_PostedMessageIsListed()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            ToolForms.Click(f, "Btntalk")
            Dim talk = Opened(Of Frmtalk)()
            Using u As New User()
                u.On("Form", Guard(Sub(w)
                                 w.Controls.OfType(Of TextBox)().Single().Text = "下午盘点"
                                 w.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                             End Sub))
                ToolForms.Click(talk, "btnSend")
            End Using
            Dim rows = CType(ToolForms.Ctl(talk, "DGV"), DataGridView).Rows.Cast(Of DataGridViewRow)()
            Assert.Equal("管理员", rows.Single(Function(r) CStr(r.Cells("内容").Value) = "下午盘点").Cells("工号").Value)
            talk.Close()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>快速设置: the setup window opens the settings on the retail page.</summary>
    <Fact>
    Public Sub FastSetup_OpensTheRetailSettings()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.On("FrmFirstRun", Guard(Sub(w)
                                        ToolForms.Click(w, "btnset_ls")
                                        ToolForms.Click(w, "Btnclose")
                                    End Sub))
                ToolForms.Click(f, "BtnFastSet")
                Assert.Empty(u.Messages)
            End Using
            Dim settings = Opened(Of frmset)()
            Assert.Single(ToolForms.Ctl(settings, "panset").Controls.OfType(Of frmset_LS)())
            settings.Close()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 系统 > 软件升级 against the update server stand-in: 检查更新 reads the server's version and asks
    ''' whether to update; No keeps the program as it is. Yes downloads the package, then starts it and
    ''' ends the program with End, which would end the test runner, so the download is called alone.
    ''' </summary>
    <Fact>
    Public Sub SoftwareUpdate_FindsTheServersVersionAndAsks()
        TestData.ResetDataFiles()
        Dim folder = Path.Combine(Path.GetTempPath(), "pos_ftp_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "progam"))
        File.WriteAllText(Path.Combine(folder, "progam", "update_bk.txt"), "新版本=2.0.0.1" & vbCrLf & "升级包=bksale_setup.exe" & vbCrLf)
        Dim package = Enumerable.Range(0, 3000).Select(Function(i) CByte(i Mod 251)).ToArray()
        File.WriteAllBytes(Path.Combine(folder, "progam", "bksale_setup.exe"), package)
        Dim server = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("/usr/bin/python3", """" & Path.Combine(Application.StartupPath, "..", "..", "stubs", "vendor", "update_ftp_server.py") & """ """ & folder & """ upd pw") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim f As frmmain = Nothing
        Try
            Dim port = server.StandardOutput.ReadLine()
            For Each value In {({"OCEAN_ftp_ftppath", "ftp://127.0.0.1:" & port & "/progam/"}), ({"OCEAN_ftp_userID", "upd"}), ({"OCEAN_ftp_ftppw", "pw"})}
                Exec(MainMdb, "insert into 新系统设置 (参数名,值) values (@a,@b)", value(0), Program002.Run("Str_EncryptData", value(1)))
            Next
            f = Program002.StartMain()
            Dim found As String = Nothing
            Using u As New User()
                u.On("FrmSet_SoftUpdate", Guard(Sub(w) ToolForms.Click(w, "btnok")))
                u.On("FrmSet_SoftUpdate", Guard(Sub(w)
                                              found = ToolForms.Ctl(w, "lbnewversion").Text
                                              ' Yes would go on to the download below, then start the package and End.
                                              Assert.True(CType(w, Frmset_SoftUpdate).updateXMl(""), ToolForms.Ctl(w, "TextBox1").Text)
                                              ToolForms.Click(w, "btncancel")
                                          End Sub))
                Program002.ClickMenu(f, "系统", "软件升级")
                Assert.StartsWith("检测到有新版本 ，您现在要更新软件吗？", u.Messages.Single())
            End Using
            Assert.Equal("2.0.0.1", found)
            Assert.Equal(package, File.ReadAllBytes(Path.Combine(Application.StartupPath, "update", "bksale_setup.exe")))
        Finally
            If f IsNot Nothing Then Program002.CloseMain(f)
            server.Kill()
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' 系统 > 使用帮助 asks for the vendor's help page. Mono here starts no browser for an address
    ''' (Process.Start throws), so the program's own 显示帮助有误！ box is what the user sees.
    ''' </summary>
    <Fact>
    Public Sub Help_WithoutABrowserShowsTheProgramsMessage()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "系统", "使用帮助")
                Assert.StartsWith("显示帮助有误！", u.Messages.Single())
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' Jobs that show the program's wait window (Prompt_Proc_Disp) and dialogs they never
    ''' dispose. The wait window is made on the program's own thread: under Mono a window made on the
    ''' worker thread races this one in the X11 driver and the process dies. A closed dialog lets go
    ''' of the message box shown over it, whose finalizer would otherwise lay the dialog out on the
    ''' finalizer thread. The collector then finalizes the dialogs and the program goes on working.
    ''' </summary>
    <Fact>
    Public Sub WaitWindowAndUndisposedDialogs_ThenCollector_WorkGoesOn()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Dim waitWindows As New List(Of Boolean)
        Using watch As New Timer With {.Interval = 20}
            AddHandler watch.Tick, Sub() waitWindows.AddRange(Application.OpenForms.OfType(Of TaskProgress)().Select(Function(w) w.InvokeRequired))
            watch.Start()
            Try
                Using u As New User()
                    Password(u)
                    u.On("FrmFrom_Select_file", Guard(Sub(w)
                                                    ToolForms.Ctl(w, "TxtPath_Filename").Text = SysMdb
                                                    ToolForms.Click(w, "BtnSave")
                                                End Sub))
                    Program002.ClickMenu(f, "工具", "移回单据")
                    Assert.NotEmpty(u.Messages)
                    u.On("frmhyxx_jf_add", Guard(Sub(w) ToolForms.Click(w, "btnclose")))
                    Program002.ClickMenu(f, "会员管理", "增加积分")
                    u.On("frmhyxx_jf_canceluse", Guard(Sub(w) ToolForms.Click(w, "btnclose")))
                    Program002.ClickMenu(f, "会员管理", "撤消使用积分")
                    Dim closing As Form = Nothing
                    u.On("frmjz", Guard(Sub(w)
                                            closing = w
                                            ToolForms.Click(w, "BtnJz")
                                            ToolForms.Click(w, "btnclose")
                                        End Sub))
                    Program002.ClickMenu(f, "系统", "结帐")
                    Assert.Empty(closing.OwnedForms)
                    u.On("frmset_wmsp", Guard(Sub(w) w.Close()))
                    Program002.ClickMenu(f, "基础数据维护", "定义无码商品(前台零售--无固定价格)")
                    Program002.ClickMenu(f, "基础数据维护", "代金券", "零售自动赠送代金券活动")
                    Opened(Of frmdjj_zjhd_find)().Close()
                End Using
                Assert.NotEmpty(waitWindows)
                Assert.DoesNotContain(True, waitWindows)
                For i = 1 To 3
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                Next
                Program002.ClickMenu(f, "系统", "系统日志")
                Dim log = Opened(Of frmreport_sysrec)()
                ToolForms.Click(log, "BtnFind")
                log.Close()
            Finally
                Program002.CloseMain(f)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' 系统设置 > 零售参数设置 with no shortcut keys stored: the page's own default keys are all
    ''' different, so 保存 passes its check for a key used twice and writes them.
    ''' </summary>
    <Fact>
    Public Sub RetailSettings_DefaultShortcutKeysAreSaved()
        TestData.ResetDataFiles()
        Exec(SysMdb, "delete from [零售功能设置]")
        Dim f = Program002.StartMain()
        Try
            Dim page = SettingsPage(Of frmset_LS)(f, "btnls")
            Using u As New User()
                ToolForms.Click(page, "Btnsave")
                Assert.Equal({"保存完成！"}, u.Messages)
            End Using
            Opened(Of frmset)().Close()
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal("更改会员密码 Ctrl + K", ToolForms.ReadOne(SysMdb, "select 显示文字 from [零售功能设置] where 快捷键='Ctrl + K'"))
    End Sub

    ''' <summary>
    ''' 系统设置 > 零售外接设备的设置 with a category list stored for the second receipt: the page shows that
    ''' list chosen by category, so 保存 keeps it instead of writing all goods.
    ''' </summary>
    <Fact>
    Public Sub DeviceSettings_StoredCategoryListIsKeptOnSave()
        TestData.ResetDataFiles()
        Exec(SysMdb, "insert into 新系统信息 (参数名,值) values ('零售单2次打印分类','::饮料::零食::')")
        Dim f = Program002.StartMain()
        Try
            Dim page = SettingsPage(Of frmset_wjsb)(f, "btnwjsb")
            Using u As New User()
                ToolForms.Click(page, "Btnok")
                Assert.Equal({"保存完成！"}, u.Messages)
            End Using
            Opened(Of frmset)().Close()
            page.Dispose()
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal("::饮料::零食::", Setting("零售单2次打印分类"))
    End Sub

    ''' <summary>
    ''' 系统设置 > 单据编号: a prefix the user clears is refused with 不可以为空！ when the cell is left;
    ''' once the edit is cancelled (Esc), 保存 keeps the prefix that was there.
    ''' </summary>
    <Fact>
    Public Sub DocumentNumbers_ClearedPrefixIsRefusedAndKept()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Dim page = SettingsPage(Of frmset_ywdjbh)(f, "btndjbh")
            Dim grid = CType(ToolForms.Ctl(page, "DGV"), DataGridView)
            Dim kind = CStr(grid.Rows(0).Cells("单据类型").Value)
            Dim prefix = CStr(grid.Rows(0).Cells("前缀").Value)
            grid.CurrentCell = grid.Rows(0).Cells("前缀")
            grid.BeginEdit(False)
            grid.EditingControl.Text = ""
            Using u As New User()
                grid.CurrentCell = grid.Rows(1).Cells("前缀")
                grid.CancelEdit()
                grid.CurrentCell = grid.Rows(1).Cells("前缀")
                ToolForms.Click(page, "BtnSave")
                Assert.Equal({"不可以为空！", "保存完成！"}, u.Messages)
            End Using
            Assert.Equal(prefix, ToolForms.ReadOne(MainMdb, "select 前缀 from 单据编号定义 where 单据类型=@p", kind))
            Opened(Of frmset)().Close()
            page.Dispose()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub
End Class
