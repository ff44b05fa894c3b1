Imports System.IO
Imports WindowsApplication1

''' <summary>
''' 002's 库存管理 menu, from the program's start and login: each job through its menu item, the
''' window's own buttons and the dialogs it opens, then the rows it leaves in the main file.
''' </summary>
Public Class StockTests
    ''' <summary>
    ''' The program's main data file beside its executable. Every seed statement and every final
    ''' check in this class reads or writes it through ToolForms.ReadOne.
    ''' </summary>
    Private Shared ReadOnly MainDb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    ''' <summary>
    ''' Runs each statement in the order given and discards any result, so a later insert can rely
    ''' on rows an earlier one made.
    ''' </summary>
    Private Shared Sub Exec(ByVal ParamArray statements As String())
        For Each s In statements
            ToolForms.ReadOne(MainDb, s)
        Next
    End Sub

    ''' <summary>Two titles, two customers and a saved purchase document JH1 of 6 and 4 copies.</summary>
    Private Shared Sub SeedPurchase()
        ' Stock in bookinfo and in book仓库 agree (6 of 书甲, 4 of 书乙 in 总店仓库), so every test starts
        ' from 书甲 6 in the main warehouse. JH1's lines carry the same quantities at discount 0.7,
        ' and the distribution tests take their goods from JH1. Both customers are present so that
        ' a customer search with every row ticked returns two.
        Exec("insert into bookinfo (bkid,条形码,品名,单位,单价,数量) values (1,'9787000000011','书甲','本',20,6)",
             "insert into bookinfo (bkid,条形码,品名,单位,单价,数量) values (2,'9787000000028','书乙','本',10,4)",
             "insert into [book仓库] (bkid,仓库,数量) values (1,'总店仓库',6)",
             "insert into [book仓库] (bkid,仓库,数量) values (2,'总店仓库',4)",
             "insert into 客户信息 (客户编号,客户,停用) values ('K001','客户甲',0)",
             "insert into 客户信息 (客户编号,客户,停用) values ('K002','客户乙',0)",
             "insert into 进货总表 (单据编号,日期,仓库,门店名称,作废) values ('JH1','2026-01-02 10:00:00','总店仓库','总店','')",
             "insert into 进货明细表 (单据编号,bkid,数量,单价,折扣) values ('JH1',1,6,20,0.7)",
             "insert into 进货明细表 (单据编号,bkid,数量,单价,折扣) values ('JH1',2,4,10,0.7)")
    End Sub

    ''' <summary>
    ''' Ticks 选取 on every row of the grid, so a finder window returns all it listed (both seeded
    ''' customers in the distribution tests).
    ''' </summary>
    Private Shared Sub Pick(ByVal dgv As DataGridView)
        For Each r As DataGridViewRow In dgv.Rows
            r.Cells("选取").Value = True
        Next
    End Sub

    ''' <summary>An item of a window's context menus, by its field name.</summary>
    Private Shared Function MenuItem(ByVal w As Form, ByVal name As String) As ToolStripItem
        ' Uses GetProperty, not GetField, because Visual Basic exposes a WithEvents member of a
        ' form as a property over a hidden field. ToolForms.Hidden supplies the binding flags that
        ' reach non-public members.
        Return CType(w.GetType().GetProperty(name, ToolForms.Hidden).GetValue(w), ToolStripItem)
    End Function

    ''' <summary>Types a code and a quantity into the document's entry box and presses 确定.</summary>
    Private Shared Sub EnterGoods(ByVal w As Form, ByVal code As String, ByVal qty As String)
        ' The code box and the quantity box sit inside the entry user control, so they are found
        ' by a recursive search. Single fails if a name is missing or appears twice.
        Dim box = ToolForms.Ctl(w, "UC_input_key1")
        box.Controls.Find("txtbhtm", True).Single().Text = code
        box.Controls.Find("Txtsl", True).Single().Text = qty
        ' The protected OnClick is invoked directly, which raises Click on Btnok without going
        ' through PerformClick and its checks on the button's state.
        GetType(Control).GetMethod("OnClick", ToolForms.Hidden).Invoke(box.Controls.Find("Btnok", True).Single(), {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Opens a stock document from the 库存管理 menu; fill chooses its warehouses and returns the
    ''' document window (the one the menu opened, or one it opens from there). Enters 书甲 in the
    ''' given quantity and saves with the save-type button given (BtnSave 正式单, BtnNo 待审核单,
    ''' BtnJs 保存并结算), answering Yes to ending the opening period and No to printing (or the
    ''' replies given; 审核 is answered with its button), then runs after on the window. Returns the
    ''' messages shown.
    ''' </summary>
    Private Shared Function SaveDocument(ByVal f As Form, ByVal item As String, ByVal qty As String, ByVal saveType As String, ByVal fill As Func(Of Form, Form), Optional ByVal after As Action(Of Form) = Nothing, Optional ByVal replies As String() = Nothing) As List(Of String)
        ' Both helpers live only for one document, and their Dispose runs at the end of the Using.
        ' Dialogs then rethrows any error from a dialog step, which fails the test after the
        ' windows are cleaned up.
        Using u As New User(), d As New Dialogs()
            ' The save-type chooser comes in two window types (frmkczc uses its own), so both are
            ' answered with the same button, the one the caller asked for.
            d.On("Frmdjsavetype_select", Sub(s) ToolForms.Click(s, saveType))
            d.On("frmkczc_djsavetype_select", Sub(s) ToolForms.Click(s, saveType))
            d.On("Frmdjsh", Sub(s) ToolForms.Click(s, "Btnsh"))
            ' Replies are queued before the menu click, so they are already waiting, in order, for
            ' whichever message boxes the job shows.
            For Each r In If(replies, {"Yes"})
                u.Replies.Enqueue(r)
            Next
            Program002.ClickMenu(f, "库存管理", item)
            ' Takes the window the menu item just opened as the last entry of OpenForms.
            Dim opened = Application.OpenForms.Cast(Of Form)().Last()
            ' w starts as the opened window, so the Finally disposes something real even if fill
            ' throws before returning a window.
            Dim w = opened
            Try
                w = fill(opened)
                EnterGoods(w, "9787000000011", qty)
                ToolForms.Click(w, "BtnSave")
                ' The after step runs while the document window is still open, so it can use the
                ' window's own find and audit buttons.
                If after IsNot Nothing Then after(w)
            Finally
                w.Dispose()
                opened.Dispose()
            End Try
            ' The list is read before User is disposed. Callers index into it (said(1), Last) to
            ' pick out the save or void message.
            Return u.Messages
        End Using
    End Function

    ''' <summary>
    ''' Quantity of 书甲 (bkid 1) in one warehouse, read as a parameter; with no argument it is the
    ''' main warehouse seeded with 6.
    ''' </summary>
    Private Shared Function Stock(Optional ByVal ck As String = "总店仓库") As Decimal
        Return CDec(ToolForms.ReadOne(MainDb, "select 数量 from [book仓库] where bkid=1 and 仓库=@p", ck))
    End Function

    ''' <summary>The warehouse chosen in the document's cmbck; the same window goes on.</summary>
    Private Shared Function InMainWarehouse(ByVal w As Form) As Form
        ' Used as fill when the menu opens the document itself: only the warehouse is set, and the
        ' same window is handed back.
        ToolForms.Ctl(w, "cmbck").Text = "总店仓库"
        Return w
    End Function

    <Fact>
    Public Sub Stocktake_CountedQuantityBecomesTheStock()
        ' Each test resets the data files and reseeds before the program starts, so stock always
        ' begins at 6 and no rows remain from another test.
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        Try
            ' A count of 4 against a stock of 6 should set the stock to 4 and record a 盈亏数量 of 4 −
            ' 6 = −2.
            Dim said = SaveDocument(f, "库存盘点", "4", "BtnSave", AddressOf InMainWarehouse)
            Assert.StartsWith("保存操作完成！", said(1))
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(4D, Stock())
        ' Read after CloseMain, so the check sees what the program left in the file, not what the
        ' window shows.
        Assert.Equal(-2D, CDec(ToolForms.ReadOne(MainDb, "select 盈亏数量 from 盘点单 where bkid=1")))
    End Sub

    ''' <summary>
    ''' Shortage refused (销售库存不足提醒 3) with goods of a current 书单 left unchecked: 书甲 is passed
    ''' over and 书乙, short after it, is still refused.
    ''' </summary>
    <Fact>
    Public Sub StockCheck_BookListGoodsAreSkippedTheRestStillChecked()
        TestData.ResetDataFiles()
        SeedPurchase()
        ' The setting of 3 and the flag are written before the program starts. SD1 runs over a
        ' span that covers the present and lists only 书甲, which makes 书甲 a current 书单 product and
        ' leaves 书乙 off the list.
        Exec("insert into 新系统设置 (参数名,值) values ('销售库存不足提醒','3')",
             "insert into 新系统设置 (参数名,值) values ('LOA_Int_xskcbz_wsc_sd_no_check','1')",
             "insert into 书单总表 (单据编号,活动起始时间,活动终止时间) values ('SD1','2000-01-01 00:00:00','2099-12-31 23:59:59')",
             "insert into 书单明细表 (单据编号,bkid) values ('SD1',1)")
        Dim f = Program002.StartMain()
        Try
            ' User is opened after the start, so the Single below counts only the messages shown
            ' by the check itself.
            Using u As New User()
                ' Each title asks for −9, beyond both stocks of 6 and 4. The check is expected to
                ' pass over 书甲 and still return False for 书乙 alone, with exactly one message.
                Assert.False(New Class_SP().SPKC_Check_FKC({1L, 2L}, {-9D, -9D}, "总店仓库", True))
                Assert.StartsWith("库存不足！", u.Messages.Single())
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 库存转仓's new document from 总店仓库 into the given warehouse, 书甲 2, saved with 保存并结算;
    ''' returns the messages shown.
    ''' </summary>
    Private Shared Function Transfer(ByVal f As Form, ByVal into As String) As List(Of String)
        ' The 库存转仓 menu opens a list window first; btnnewadd_temp opens the frmkczc document,
        ' which fill returns. SaveDocument then disposes both windows. The outgoing warehouse is
        ' always the main one, and only the incoming one varies.
        Return SaveDocument(f, "库存转仓", "2", "BtnJs", Function(admin)
                                                           ToolForms.Click(admin, "btnnewadd_temp")
                                                           Dim w = Application.OpenForms.OfType(Of frmkczc)().Single()
                                                           ToolForms.Ctl(w, "cmbckout").Text = "总店仓库"
                                                           ToolForms.Ctl(w, "cmbckin").Text = into
                                                           Return w
                                                       End Function)
    End Function

    <Fact>
    Public Sub Transfer_SettledMovesStockToTheOtherWarehouse()
        TestData.ResetDataFiles()
        SeedPurchase()
        ' Adds a second warehouse under the same 门店名称, so the transfer has a distinct target.
        Exec("insert into 仓库信息 (顺序,名称,门店名称) values (2,'分店仓库','总店')")
        Dim f = Program002.StartMain()
        Try
            Dim said = Transfer(f, "分店仓库")
            Assert.StartsWith("保存操作完成！", said(1))
        Finally
            Program002.CloseMain(f)
        End Try
        ' The settled transfer of 2 leaves 6 − 2 = 4 in the main warehouse and 2 in 分店仓库, and
        ' records one 转仓单 line of 2 into 分店仓库.
        Assert.Equal(4D, Stock())
        Assert.Equal(2D, Stock("分店仓库"))
        Assert.Equal(2D, CDec(ToolForms.ReadOne(MainDb, "select 数量 from 转仓单 where bkid=1 and 转入仓库=@p", "分店仓库")))
    End Sub

    <Fact>
    Public Sub Transfer_IntoTheSameWarehouseIsRefused()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        Try
            Dim said = Transfer(f, "总店仓库")
            ' The refusal must be the only message shown: no save prompt follows it, and nothing
            ' is written.
            Assert.Equal({"转出与转入的仓库名称不能相同！"}, said)
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(6D, Stock())
        ' count(*) comes back as a Long, which is why the expected value is 0L.
        Assert.Equal(0L, ToolForms.ReadOne(MainDb, "select count(*) from 转仓单"))
    End Sub

    <Fact>
    Public Sub Loss_FinalDocumentTakesStock()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        Try
            ' A final (BtnSave) loss of 2 takes the stock from 6 to 4.
            Dim said = SaveDocument(f, "库存报损", "2", "BtnSave", AddressOf InMainWarehouse)
            Assert.StartsWith("保存操作完成！", said(1))
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(4D, Stock())
        Assert.Equal(2D, CDec(ToolForms.ReadOne(MainDb, "select 报损数量 from 报损单 where bkid=1")))
    End Sub

    <Fact>
    Public Sub Loss_PendingMovesNoStock_AuditTakesIt_VoidPutsItBack()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        ' Both values start at −1, so if the after step never runs or stops early, the asserts
        ' below fail instead of passing on a default of 0.
        Dim pending As Decimal = -1, audited As Decimal = -1
        Try
            ' Three replies are queued for this job, the extra ones for the prompts of the audit
            ' and the void.
            Dim said = SaveDocument(f, "库存报损", "3", "BtnNo", AddressOf InMainWarehouse,
                                    Sub(w)
                                        ' Read right after a pending (BtnNo) save of 3: the stock
                                        ' is expected to still be 6.
                                        pending = Stock()
                                        ToolForms.Click(w, "btnFind_dj")
                                        Dim find = Application.OpenForms.OfType(Of frmkcbs_Find)().Single()
                                        Try
                                            ' The find window lists pending documents under
                                            ' optdjtype_ydd and final ones under optdjtype_zsd.
                                            ' Auditing from the first list should move the stock
                                            ' to 6 − 3 = 3, and voiding from the second should put
                                            ' it back to 6.
                                            CType(ToolForms.Ctl(find, "optdjtype_ydd"), RadioButton).Checked = True
                                            ToolForms.Click(find, "BtnDjsh")
                                            audited = Stock()
                                            CType(ToolForms.Ctl(find, "optdjtype_zsd"), RadioButton).Checked = True
                                            ToolForms.Click(find, "btndj_zf")
                                        Finally
                                            ' The find window is disposed even when a step fails,
                                            ' so it cannot stay open over the main form that
                                            ' CloseMain then closes.
                                            find.Dispose()
                                        End Try
                                    End Sub, {"Yes", "No", "Yes"})
            Assert.Equal("作废操作成功！", said.Last())
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(6D, pending)
        Assert.Equal(3D, audited)
        Assert.Equal(6D, Stock())
        ' After the audit the pending table holds no row, so the document lives only in 报损单.
        Assert.Equal(0L, ToolForms.ReadOne(MainDb, "select count(*) from [报损待审核单]"))
        ' The 作废 column is compared with the program's own ZFDJ value, read from the shared
        ' YwDj_Zt field through reflection and late binding, rather than with a literal.
        Assert.Equal(CType(Program002.Member("YwDj_Zt"), Reflection.FieldInfo).GetValue(Nothing).ZFDJ, ToolForms.ReadOne(MainDb, "select 作废 from [报损单] where bkid=1"))
    End Sub

    <Fact>
    Public Sub Overage_FinalDocumentAddsStockAndReopensWithItsDateAndRows()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        Dim shownDate As Date, shownRows As Integer = -1
        Try
            Dim said = SaveDocument(f, "库存报溢", "2", "BtnSave", Function(w)
                                                                  ' The document date is set in fill, before the goods
                                                                  ' are entered and saved, so the saved document
                                                                  ' carries it.
                                                                  CType(ToolForms.Ctl(w, "DTPrq"), DateTimePicker).Value = #3/4/2026#
                                                                  Return InMainWarehouse(w)
                                                              End Function,
                                    Sub(w)
                                        ToolForms.Click(w, "btnFind_dj")
                                        Dim find = Application.OpenForms.OfType(Of frmkcby_Find)().Single()
                                        Try
                                            ' The search range starts before the document's date,
                                            ' so BtnFind lists the saved document.
                                            CType(ToolForms.Ctl(find, "DTPrq1"), DateTimePicker).Value = #1/1/2026#
                                            ToolForms.Click(find, "BtnFind")
                                            ToolForms.Click(find, "btnlook")
                                            ' btnlook opens a second frmkcby, told apart from the
                                            ' document window by reference. Its date and row count
                                            ' show what was stored: the date set above and one row
                                            ' of goods.
                                            Dim look = Application.OpenForms.OfType(Of frmkcby)().Single(Function(x) x IsNot w)
                                            shownDate = CType(ToolForms.Ctl(look, "DTPrq"), DateTimePicker).Value.Date
                                            shownRows = CType(ToolForms.Ctl(look, "DGV"), DataGridView).Rows.Count
                                            look.Dispose()
                                        Finally
                                            find.Dispose()
                                        End Try
                                    End Sub)
            Assert.StartsWith("保存操作完成！", said(1))
        Finally
            Program002.CloseMain(f)
        End Try
        ' A final overage of 2 takes the stock from 6 to 8.
        Assert.Equal(8D, Stock())
        Assert.Equal(2D, CDec(ToolForms.ReadOne(MainDb, "select 报溢数量 from 报溢单 where bkid=1")))
        Assert.Equal(#3/4/2026#, shownDate)
        Assert.Equal(1, shownRows)
    End Sub

    <Fact>
    Public Sub CustomerAllocation_OutTakesStockForTheCustomer()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        Try
            Dim said = SaveDocument(f, "调拨单", "2", "BtnSave", Function(w)
                                                                ' Direction and customer are set before saving.
                                                                ' SetBh is called late-bound through Object because
                                                                ' the user control's type is not referenced here.
                                                                ToolForms.Ctl(w, "CmbDrDc").Text = "调出"
                                                                CType(ToolForms.Ctl(w, "Uc_kh1"), Object).SetBh("K001")
                                                                Return InMainWarehouse(w)
                                                            End Function)
            Assert.StartsWith("保存操作完成！", said(1))
        Finally
            Program002.CloseMain(f)
        End Try
        ' An outgoing allocation of 2 takes 书甲 from 6 to 4, and the saved row keeps the customer
        ' code.
        Assert.Equal(4D, Stock())
        Assert.Equal("K001", ToolForms.ReadOne(MainDb, "select 客户编号 from 调拨单 where bkid=1 and 调拨方向='调出'"))
    End Sub

    <Fact>
    Public Sub StorageLocations_AreAddedToTheChosenWarehouse()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        ' Each input prompt takes the next answer from the queue. If more prompts come than
        ' answers, Dequeue throws, Dialogs closes that prompt, and the error surfaces when Dialogs
        ' is disposed.
        Dim names As New Queue(Of String)({"A区", "B区", ""})
        Try
            Using u As New User(), d As New Dialogs()
                ' The prompts are plain Form instances, so they match on the type name Form. Each
                ' has one TextBox and is confirmed with its OK button.
                d.On("Form", Sub(box)
                                 box.Controls.OfType(Of TextBox)().Single().Text = names.Dequeue()
                                 box.Controls.OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
                             End Sub)
                Program002.ClickMenu(f, "库存管理", "库位", "库位信息维护")
                Dim w = Application.OpenForms.OfType(Of frmkw_info)().Single()
                Try
                    ToolForms.Click(w, "btnadd")
                    ' The grid of the chosen warehouse is expected to show only the two names that
                    ' were added.
                    Assert.Equal(2, CType(ToolForms.Ctl(w, "dgvkw"), DataGridView).Rows.Count)
                Finally
                    w.Close()
                End Try
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(2L, ToolForms.ReadOne(MainDb, "select count(*) from 库位信息 where 仓库=@p and 名称 in ('A区','B区')", "总店仓库"))
    End Sub

    <Fact>
    Public Sub GoodsLocations_PickedGoodsGoToThePickedLocation()
        TestData.ResetDataFiles()
        SeedPurchase()
        ' One location, A区, is seeded in the main warehouse, so the location window has a row for
        ' btnselect to return.
        Exec("insert into 库位信息 (仓库,名称) values ('总店仓库','A区')")
        Dim f = Program002.StartMain()
        Try
            Using u As New User(), d As New Dialogs()
                d.On("frmkw_info", Sub(k) ToolForms.Click(k, "btnselect"))
                Program002.ClickMenu(f, "库存管理", "库位", "商品库位管理")
                Dim w = Application.OpenForms.OfType(Of frmkw_gl)().Single()
                Try
                    ToolForms.Click(w, "btnfind_sp")
                    Dim g = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                    ' Only 书乙 (bkid 2) is ticked. The comparison is a late-bound comparison of the
                    ' cell's Object value with an Integer.
                    g.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("bkid").Value = 2).Cells("选取").Value = True
                    ToolForms.Click(w, "btnkw_add")
                    ' No message box may appear while the location is assigned.
                    Assert.Empty(u.Messages)
                Finally
                    w.Close()
                End Try
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal("A区", ToolForms.ReadOne(MainDb, "select 名称 from 库位表 where bkid=2"))
        ' 书甲 was not ticked, so no location row exists for it and ReadOne returns Nothing.
        Assert.Null(ToolForms.ReadOne(MainDb, "select 名称 from 库位表 where bkid=1"))
    End Sub

    ''' <summary>商品库位管理 lists goods with no total row, so a click on the last row's 选取 ticks that product alone.</summary>
    <Fact>
    Public Sub GoodsLocations_ClickOnTheLastRowTicksThatProductOnly()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        Try
            Program002.ClickMenu(f, "库存管理", "库位", "商品库位管理")
            Dim w = Application.OpenForms.OfType(Of frmkw_gl)().Single()
            Try
                ToolForms.Click(w, "btnfind_sp")
                Dim g = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                ' Raises the grid's cell-click handler through reflection for the 选取 column of the
                ' last row, as a real mouse click would.
                g.GetType().GetMethod("OnCellMouseClick", ToolForms.Hidden).Invoke(g, {New DataGridViewCellMouseEventArgs(g.Columns("选取").Index, g.Rows.Count - 1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
                ' Two titles give two rows; only the clicked last row is ticked.
                Assert.Equal({False, True}, g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CBool(r.Cells("选取").Value)))
            Finally
                w.Close()
            End Try
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub DistributeToCustomers_TakesAPurchaseDocumentsGoodsAndSplitsThem()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        ' Starts at −1, so the count is known to come from the handler.
        Dim titles As Integer = -1
        Try
            Using u As New User(), d As New Dialogs()
                ' The whole distribution runs inside the modal frmtsff_input_kh window. The
                ' windows each button opens in turn (document number, goods finder, customer
                ' finder) are answered by the handlers registered below, in whatever order they
                ' appear.
                d.On("frmtsff_input_kh", Sub(w)
                                             Try
                                                 ToolForms.Click(w, "btnbk_in_from_jhd")
                                                 Dim bk = CType(ToolForms.Ctl(w, "DGVbk"), DataGridView)
                                                 ' Taking in JH1 lists both of its titles.
                                                 titles = bk.Rows.Count
                                                 ' With 书甲 made the current row, the customer add and
                                                 ' the even split act on 书甲.
                                                 bk.CurrentCell = bk.Rows(0).Cells("品名")
                                                 ToolForms.Click(w, "DGVbk")
                                                 ToolForms.Click(w, "btnkh_in")
                                                 MenuItem(w, "kh平摊数量ToolStripMenuItem").PerformClick()
                                                 ' 书甲 is taken in a second time from the goods list,
                                                 ' through frmDoc_Find with only bkid 1 ticked.
                                                 ToolForms.Click(w, "btnbk_in_from_bookinfo")
                                                 ToolForms.Click(w, "BtnSave")
                                             Finally
                                                 w.Close()
                                             End Try
                                         End Sub)
                d.On("frmselect_djbh", Sub(p)
                                           ToolForms.Ctl(p, "Txtdjbh").Text = "JH1"
                                           ToolForms.Click(p, "BtnOk")
                                       End Sub)
                d.On("frmDoc_Find", Sub(p)
                                        ToolForms.Click(p, "BtnFind")
                                        Dim g = CType(ToolForms.Ctl(p, "DGV"), DataGridView)
                                        g.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("bkid").Value = 1).Cells("选取").Value = True
                                        ToolForms.Click(p, "BtnSelect_Sp_2")
                                    End Sub)
                d.On("frmkh_Find", Sub(p)
                                       ToolForms.Click(p, "BtnFind")
                                       Pick(CType(ToolForms.Ctl(p, "DGV"), DataGridView))
                                       ToolForms.Click(p, "BtnSelect_kh_2")
                                   End Sub)
                u.Replies.Enqueue("Yes")
                Program002.ClickMenu(f, "库存管理", "商品分发给客户")
                Assert.Equal(2, titles)
                Assert.Equal("保存成功！", u.Messages.Last())
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        ' 书甲's 总数 of 12 is JH1's 6 twice. K002's 3 is that first 6 shared evenly over the two
        ' customers picked.
        Assert.Equal(12D, CDec(ToolForms.ReadOne(MainDb, "select 总数 from 分发客户的图书 where bkid=1")))
        Assert.Equal(3D, CDec(ToolForms.ReadOne(MainDb, "select 数量 from 分发客户 where bkid=1 and 客户编号=@p", "K002")))
    End Sub

    <Fact>
    Public Sub DistributeToWarehouses_TakesAPurchaseDocumentsGoods()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        Dim titles As Integer = -1
        Try
            Using u As New User(), d As New Dialogs()
                d.On("frmtsff_input_ck", Sub(w)
                                             Try
                                                 ToolForms.Click(w, "btnbk_in_from_jhd")
                                                 Dim bk = CType(ToolForms.Ctl(w, "DGVbk"), DataGridView)
                                                 titles = bk.Rows.Count
                                                 ' Row 1 is 书乙, so its 4 copies are the ones sent to
                                                 ' warehouses.
                                                 bk.CurrentCell = bk.Rows(1).Cells("品名")
                                                 ToolForms.Click(w, "DGVbk")
                                                 ToolForms.Click(w, "btnck_in")
                                                 MenuItem(w, "kh平摊数量ToolStripMenuItem").PerformClick()
                                                 ToolForms.Click(w, "BtnSave")
                                             Finally
                                                 w.Close()
                                             End Try
                                         End Sub)
                ' The same document-number window is used twice: the unknown JH9 only produces a
                ' message, and JH1 then loads the goods.
                d.On("frmselect_djbh", Sub(p)
                                           ToolForms.Ctl(p, "Txtdjbh").Text = "JH9"
                                           ToolForms.Click(p, "BtnOk")
                                           ToolForms.Ctl(p, "Txtdjbh").Text = "JH1"
                                           ToolForms.Click(p, "BtnOk")
                                       End Sub)
                ' The warehouse selection window is accepted as it comes.
                d.On("frmselect_dgv", Sub(p) ToolForms.Click(p, "Btnok"))
                u.Replies.Enqueue("Yes")
                Program002.ClickMenu(f, "库存管理", "商品分发给门店仓库")
                Assert.Equal(2, titles)
                ' The exact list shows the three messages appear in this order and that no other
                ' box is shown during the job.
                Assert.Equal({"没有找到单据:JH9", "您确认要保存吗?" & vbCrLf & vbCrLf & "保存后,在下次进入分发页面会自动调取显示当前的分发记录", "保存成功！"}, u.Messages)
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(4D, CDec(ToolForms.ReadOne(MainDb, "select 总数 from 分发门店仓库的图书 where bkid=2")))
        ' With one warehouse selected, all 4 copies of 书乙 go to 总店仓库.
        Assert.Equal(4D, CDec(ToolForms.ReadOne(MainDb, "select 数量 from 分发门店仓库 where bkid=2 and 仓库=@p", "总店仓库")))
    End Sub

    ''' <summary>
    ''' 调拨单: 书甲 entered twice as new rows and merged (相同商品进行合并) stays one row, so the
    ''' document saves 书甲 6 once.
    ''' </summary>
    <Fact>
    Public Sub CustomerAllocation_MergedRowsSaveAsOneRow()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        Try
            ' The caller's quantity of 1 is entered by SaveDocument after fill, so 书甲 totals 3 + 2
            ' + 1 = 6.
            Dim said = SaveDocument(f, "调拨单", "1", "BtnSave", Function(w)
                                                                ToolForms.Ctl(w, "CmbDrDc").Text = "调出"
                                                                CType(ToolForms.Ctl(w, "Uc_kh1"), Object).SetBh("K001")
                                                                InMainWarehouse(w)
                                                                Dim key = CType(ToolForms.Ctl(w, "UC_input_key1"), Object)
                                                                ' The entry mode is switched to 3 only for the two
                                                                ' entries that must form separate rows, then set
                                                                ' back to 1 before SaveDocument enters its own line.
                                                                key.Set_SampSp_Proc_Mode(3)
                                                                EnterGoods(w, "9787000000011", "3")
                                                                EnterGoods(w, "9787000000011", "2")
                                                                MenuItem(w, "相同商品进行合并ToolStripMenuItem").PerformClick()
                                                                key.Set_SampSp_Proc_Mode(1)
                                                                Return w
                                                            End Function, replies:={"Yes", "Yes"})
            ' Two replies are queued, so the save message is looked for anywhere in the list
            ' rather than at a fixed index.
            Assert.Contains(said, Function(m) m.StartsWith("保存操作完成！"))
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(0D, Stock())
        Assert.Equal(1L, ToolForms.ReadOne(MainDb, "select count(*) from 调拨单"))
        ' All 6 copies go out: stock falls from 6 to 0, and the single row's 合计码洋 is −(6 × 20) =
        ' −120.
        Assert.Equal(-120D, CDec(ToolForms.ReadOne(MainDb, "select 合计码洋 from 调拨单 where bkid=1")))
    End Sub

    ''' <summary>
    ''' 商品分发给门店仓库 on a saved plan of both titles to 总店仓库: a quantity typed for 书甲 outlives
    ''' 添加仓库, and 书乙 taken off the list (the last row: Mono's grid removes no other bound row) leaves the plan.
    ''' </summary>
    <Fact>
    Public Sub DistributeToWarehouses_KeepsEditsAndDropsARemovedBook()
        TestData.ResetDataFiles()
        SeedPurchase()
        ' The seeded plan sends all of both titles to 总店仓库, so the window opens with that plan
        ' already loaded.
        Exec("insert into 分发门店仓库的图书 (bkid,总数,已分发,剩余数) values (1,6,6,0),(2,4,4,0)",
             "insert into 分发门店仓库 (bkid,仓库,数量,单价,码洋,成本单价,实洋,备注) values (1,'总店仓库',6,20,120,14,84,''),(2,'总店仓库',4,10,40,7,28,'')")
        Dim f = Program002.StartMain()
        Try
            Using u As New User(), d As New Dialogs()
                d.On("frmtsff_input_ck", Sub(w)
                                             Try
                                                 ' The quantity is typed before 添加仓库, so the test
                                                 ' shows the edit is not lost when the warehouse grid
                                                 ' is rebuilt.
                                                 CType(ToolForms.Ctl(w, "DGVck"), DataGridView).Rows(0).Cells("数量").Value = 3D
                                                 ToolForms.Click(w, "btnck_in")
                                                 Dim bk = CType(ToolForms.Ctl(w, "DGVbk"), DataGridView)
                                                 bk.ClearSelection()
                                                 ' Row 1 is 书乙, and it is the only row selected for
                                                 ' the delete button.
                                                 bk.Rows(1).Selected = True
                                                 ToolForms.Click(w, "btnbk_del_select_row")
                                                 ToolForms.Click(w, "BtnSave")
                                             Finally
                                                 w.Close()
                                             End Try
                                         End Sub)
                d.On("frmselect_dgv", Sub(p) ToolForms.Click(p, "Btnok"))
                u.Replies.Enqueue("Yes")
                u.Replies.Enqueue("Yes")
                Program002.ClickMenu(f, "库存管理", "商品分发给门店仓库")
                Assert.Equal("保存成功！", u.Messages.Last())
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        ' The single remaining line shows that 书甲 kept the typed 3 and that 书乙 left the plan.
        Assert.Equal("1,总店仓库,3", ToolForms.ReadOne(MainDb, "select group_concat(bkid||','||仓库||','||cast(数量 as int),';') from 分发门店仓库"))
    End Sub

    ''' <summary>
    ''' 商品分发给客户 on a saved plan of both titles to 客户甲: a quantity typed for 书甲 outlives 添加客户,
    ''' 书乙 taken off the list (the last row) leaves the plan, and 统计 looks up no customer for its total row.
    ''' </summary>
    <Fact>
    Public Sub DistributeToCustomers_KeepsEditsAndDropsARemovedTitle()
        TestData.ResetDataFiles()
        SeedPurchase()
        Exec("insert into 分发客户的图书 (bkid,总数,已分发,剩余数) values (1,6,0,6),(2,4,0,4)",
             "insert into 分发客户 (bkid,客户编号,单价,数量,折扣,码洋,实洋,备注) values (1,'K001',20,0,1,0,0,''),(2,'K001',10,0,1,0,0,'')")
        Dim f = Program002.StartMain()
        Try
            Using u As New User(), d As New Dialogs()
                d.On("frmtsff_input_kh", Sub(w)
                                             Try
                                                 ' 书甲's quantity for K001 is changed from the seeded
                                                 ' 0 to 3 before 添加客户 brings in K002.
                                                 CType(ToolForms.Ctl(w, "DGVkh"), DataGridView).Rows(0).Cells("数量").Value = 3D
                                                 ToolForms.Click(w, "btnkh_in")
                                                 Dim bk = CType(ToolForms.Ctl(w, "DGVbk"), DataGridView)
                                                 bk.ClearSelection()
                                                 bk.Rows(1).Selected = True
                                                 ToolForms.Click(w, "btnbk_del_select_row")
                                                 ToolForms.Click(w, "BtnSave")
                                                 ' 统计 opens frmtsff_tj_kh, whose handler selects the
                                                 ' last row (the total row) and asks to look up its
                                                 ' customer; no error must result.
                                                 ToolForms.Click(w, "Btntj_kh")
                                             Finally
                                                 w.Close()
                                             End Try
                                         End Sub)
                d.On("frmkh_Find", Sub(p)
                                       ToolForms.Click(p, "BtnFind")
                                       Pick(CType(ToolForms.Ctl(p, "DGV"), DataGridView))
                                       ToolForms.Click(p, "BtnSelect_kh_2")
                                   End Sub)
                d.On("frmtsff_tj_kh", Sub(p)
                                          Dim g = CType(ToolForms.Ctl(p, "DGVkh"), DataGridView)
                                          g.CurrentCell = g.Rows(g.Rows.Count - 1).Cells("编号")
                                          ToolForms.Click(p, "btnlook_kh")
                                          p.Close()
                                      End Sub)
                u.Replies.Enqueue("Yes")
                u.Replies.Enqueue("Yes")
                Program002.ClickMenu(f, "库存管理", "商品分发给客户")
                Assert.Equal("保存成功！", u.Messages.Last())
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        ' The inner order by puts K001 before K002, as in the expected string. K002 was added with
        ' 0, and 书乙 has no line left.
        Assert.Equal("1,K001,3;1,K002,0", ToolForms.ReadOne(MainDb, "select group_concat(bkid||','||客户编号||','||cast(数量 as int),';') from (select * from 分发客户 order by 客户编号)"))
    End Sub
End Class

''' <summary>
''' Answers the modal windows a job opens by their type, each once when it comes on top, in any
''' order: a window that never opens (a broken job) leaves the others answered, where User's steps
''' wait strictly in turn. A step that throws closes its window; the error is thrown at Dispose,
''' which also disposes the windows played (the program's own code leaves its dialogs to the
''' finalizer). Message boxes are left to User.
''' </summary>
Friend Class Dialogs
    Implements IDisposable
    ''' <summary>
    ''' One action per window type name; a later On for the same name replaces the earlier one.
    ''' </summary>
    Private ReadOnly Acts As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' Windows already seen on top at least once. A window is played only on a later tick, never on
    ''' the tick that first sees it.
    ''' </summary>
    Private ReadOnly Seen As New HashSet(Of Form)
    ''' <summary>
    ''' Windows already played. Each is played at most once, and all of them are disposed in
    ''' Dispose.
    ''' </summary>
    Private ReadOnly Done As New HashSet(Of Form)
    Private ReadOnly Errors As New List(Of Exception)
    ''' <summary>
    ''' The Windows Forms timer ticks on the UI thread from the message loop, so it fires while a
    ''' modal window or DoEvents is pumping messages.
    ''' </summary>
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Public Sub New()
        ' The timer starts at construction, so actions registered with On take effect for any
        ' window that comes up later.
        Ticker.Start()
    End Sub

    Public Sub [On](ByVal formName As String, ByVal act As Action(Of Form))
        Acts(formName) = act
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        ' The last visible modal form in OpenForms is taken as the one on top.
        Dim top = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If top Is Nothing OrElse Done.Contains(top) OrElse Not Acts.ContainsKey(top.GetType().Name) Then Return
        ' A window is played a tick after it is first seen on top, and not from inside a handler's
        ' Application.DoEvents (a grid that Shown fills may still be empty then).
        If Seen.Add(top) OrElse New Diagnostics.StackTrace().GetFrames().Any(Function(x) x.GetMethod()?.Name = "DoEvents") Then Return
        ' The window is marked before its action runs, so later ticks while the action is still
        ' running do not play it again.
        Done.Add(top)
        Dim act = Acts(top.GetType().Name)
        ' The action is posted to the window's own message queue instead of running inside Tick.
        ' It may open further modal windows, and the timer goes on answering those from their
        ' message loops.
        top.BeginInvoke(New MethodInvoker(Sub()
                                              Try
                                                  act(top)
                                              Catch ex As Exception
                                                  ' The error is kept for Dispose, and the window is
                                                  ' closed so its modal loop ends and the job does not
                                                  ' hang waiting on it.
                                                  Errors.Add(ex)
                                                  top.Close()
                                              End Try
                                          End Sub))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped first, so no window gets played while the others are being
        ' disposed.
        Ticker.Dispose()
        For Each w In Done
            w.Dispose()
        Next
        ' Every error from every step is thrown together, and only after the played windows have
        ' been disposed.
        If Errors.Count > 0 Then Throw New AggregateException(Errors)
    End Sub
End Class
