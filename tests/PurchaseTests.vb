Imports System.IO
Imports WindowsApplication1

''' <summary>
''' Steps of 002's purchasing and sales windows as their user takes them, from frmmain's menus:
''' the supplier, customer and goods the documents need, goods typed into a document's entry box.
''' </summary>
Friend Module TradeSteps
    Friend ReadOnly Data As String = Path.Combine(Application.StartupPath, "bkdata.mdb")
    Friend Const Code As String = "6900000000001"

    ''' <summary>
    ''' 002 started and logged in, with supplier G1, customer K1 and goods 6900000000001 at 10.00
    ''' (category 图书, added when asked) entered as their windows enter them; then the job.
    ''' </summary>
    Friend Sub Session(ByVal job As Action(Of frmmain, User))
        Using u As New User()
            TestData.ResetDataFiles()
            Dim f = Program002.StartMain()
            Try
                Dim g As New Class_GYS
                g.Gysxx.gysbh = "G1" : g.Gysxx.gysmc = "供应商一"
                Assert.True(g.Gys_Add("增加供应商"))
                Dim k As New Class_Kh
                k.Khxx.Khbh = "K1" : k.Khxx.Khmc = "客户一"
                Assert.True(k.KH_Add("增加客户"))
                u.Replies.Enqueue("Yes")
                Dim d As FrmDOC = New Class_SP().OPEN_window_SP_Add(False, "", False)
                ToolForms.Ctl(d, "TxtTxm").Text = Code
                ToolForms.Ctl(d, "txtspmc").Text = "测试商品"
                ToolForms.Ctl(d, "CmbLb").Text = "图书"
                ToolForms.Ctl(d, "txtdj").Text = "10"
                d.GetType().GetMethod("BtnAdd_Click", ToolForms.Hidden).Invoke(d, {Nothing, EventArgs.Empty})
                d.Close()
                job(f, u)
            Finally
                Program002.CloseMain(f)
            End Try
        End Using
    End Sub

    ''' <summary>Types the code into the document's entry box and Enter (it looks the goods up as it loses the focus), then the quantity, and presses OK.</summary>
    Friend Sub EnterGoods(ByVal w As Form, ByVal qty As String)
        Dim box = ToolForms.Ctl(w, "txtbhtm")
        box.Focus()
        box.Text = Code
        GetType(Control).GetMethod("OnKeyDown", ToolForms.Hidden).Invoke(box, {New KeyEventArgs(Keys.Enter)})
        ToolForms.Ctl(w, "Txtsl").Text = qty
        ToolForms.Click(w, "Btnok")
    End Sub

    ''' <summary>The window of that type the last click opened.</summary>
    Friend Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Presses the window's save button, ending the opening period when the program asks; a document's save-type window gets the given button.</summary>
    Friend Sub Save(ByVal u As User, ByVal w As Form, Optional ByVal button As String = Nothing)
        If Num("select 值 from 新系统设置 where 参数名='期初建帐'") = 1 Then u.Replies.Enqueue("Yes")
        If button IsNot Nothing Then u.On("Frmdjsavetype_select", Sub(s) ToolForms.Click(s, button))
        ToolForms.Click(w, "BtnSave")
    End Sub

    ''' <summary>A document of the menu item typed for supplier G1 or customer K1 with qty of the goods, saved formal.</summary>
    Friend Sub Document(ByVal f As Form, ByVal u As User, ByVal menu As String, ByVal item As String, ByVal qty As String)
        Program002.ClickMenu(f, menu, item)
        Dim w = Application.OpenForms.Cast(Of Form)().Last(Function(x) TypeOf x Is Frmjh OrElse TypeOf x Is frmpf)
        ToolForms.Ctl(w, If(TypeOf w Is Frmjh, "cmbgys", "cmbkh")).Text = If(TypeOf w Is Frmjh, "G1", "K1")
        EnterGoods(w, qty)
        Save(u, w, "BtnSave")
        w.Close()
    End Sub

    ''' <summary>付款 or 收款 window: the party chosen, 列出单据, then 点击结清 on the first listed document.</summary>
    Friend Function ListAndSettleFirst(ByVal w As Form, ByVal party As String, ByVal bh As String) As DataGridView
        ToolForms.Ctl(w, party).Text = bh
        ToolForms.Click(w, "btndisp")
        Dim grid = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
        grid.GetType().GetMethod("OnCellMouseClick", ToolForms.Hidden).Invoke(grid, {New DataGridViewCellMouseEventArgs(grid.Columns("点击结清").Index, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
        Return grid
    End Function

    Friend Function Num(ByVal sql As String, ByVal ParamArray values As Object()) As Decimal
        Return Convert.ToDecimal(If(ToolForms.ReadOne(Data, sql, values), 0))
    End Function

    Friend Function Stock() As Decimal
        Return Num("select sum(数量) from book仓库 where bkid=(select bkid from bookinfo where 条形码=@p)", Code)
    End Function
End Module

''' <summary>002's 采购进货 menu: purchases, returns, price adjustments, prepayments, payments, restocking.</summary>
Public Class PurchaseTests

    Private Shared Function Supplier(ByVal column As String) As Decimal
        Return Num("select " & column & " from 供应商信息 where 供应商编号='G1'")
    End Function

    ''' <summary>
    ''' A purchase from the menu item 采购进货, typed in with goods and the supplier, saved
    ''' as a pending document (待审核单) and audited from 查找单据. The audit makes it a formal
    ''' purchase with its stock and payable, and the hidden window it uses closes without an input
    ''' error.
    ''' </summary>
    <Fact>
    Public Sub PendingPurchaseIsAuditedFromFind()
        Session(Sub(f, u)
                    Program002.ClickMenu(f, "采购进货", "采购进货")
                    Dim w = Opened(Of Frmjh)()
                    ToolForms.Ctl(w, "cmbgys").Text = "G1"
                    EnterGoods(w, "3")
                    Save(u, w, "BtnNo")
                    Assert.Equal(30D, Num("select 合计实洋 from 进货待审核单总表 where 供应商编号='G1'"))
                    Assert.Equal(0D, Stock())

                    ToolForms.Click(w, "btnFind_dj")
                    Dim find = Opened(Of Frmjh_Find)()
                    CType(ToolForms.Ctl(find, "optdjtype_ydd"), RadioButton).Checked = True
                    ToolForms.Click(find, "BtnFind")
                    CType(ToolForms.Ctl(find, "DGV"), DataGridView).Rows(0).Selected = True
                    u.On("Frmdjsh", Sub(s) ToolForms.Click(s, "Btnsh"))
                    ToolForms.Click(find, "BtnDjsh")
                    find.Close()
                    w.Close()

                    Assert.DoesNotContain("不是数值，录入有误！", u.Messages)
                    Assert.Equal(0D, Num("select count(*) from 进货待审核单总表"))
                    Assert.Equal(30D, Num("select 应付款 from 进货总表 where 供应商编号='G1'"))
                    Assert.Equal(3D, Stock())
                End Sub)
    End Sub

    ''' <summary>相同商品进行合并: the same goods entered twice are saved as one line with the quantity and both amounts of the two.</summary>
    <Fact>
    Public Sub MergedLinesKeepTheirListAmount()
        Session(Sub(f, u)
                    Program002.ClickMenu(f, "采购进货", "采购进货")
                    Dim w = Opened(Of Frmjh)()
                    ToolForms.Ctl(w, "cmbgys").Text = "G1"
                    EnterGoods(w, "1")
                    u.On("frminput_samp_sp_proc", Sub(s) ToolForms.Click(s, "BtnNewRow"))
                    EnterGoods(w, "2")
                    Assert.Equal(2, CType(ToolForms.Ctl(w, "DGV"), DataGridView).Rows.Count)
                    u.Replies.Enqueue("Yes")
                    CType(w.GetType().GetProperty("相同商品进行合并ToolStripMenuItem", ToolForms.Hidden).GetValue(w), ToolStripItem).PerformClick()
                    Save(u, w, "BtnSave")
                    w.Close()
                    Assert.Equal("3,30,30", ToolForms.ReadOne(Data, "select group_concat(cast(数量 as int)||','||cast(码洋 as int)||','||cast(实洋 as int)) from 进货明细表"))
                End Sub)
    End Sub

    ''' <summary>采购进货 > 退货: the return takes the goods back out of stock and is stored negative.</summary>
    <Fact>
    Public Sub ReturnTakesGoodsOutOfStock()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Document(f, u, "采购进货", "退货", "1")
                    Assert.Equal(2D, Stock())
                    Assert.Equal(-10D, Num("select 合计实洋 from 进货总表 where 退货='退货'"))
                    Assert.Equal(20D, Supplier("总金额"))
                End Sub)
    End Sub

    ''' <summary>采购进货 > 采购差价调整单: changes the supplier's payable, not the stock.</summary>
    <Fact>
    Public Sub PriceAdjustmentChangesPayableOnly()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Document(f, u, "采购进货", "采购差价调整单", "1")
                    Assert.Equal(3D, Stock())
                    Assert.Equal(20D, Supplier("总金额"))
                End Sub)
    End Sub

    ''' <summary>采购进货 > 预付: the prepayment is kept on the supplier.</summary>
    <Fact>
    Public Sub PrepaymentIsKeptOnSupplier()
        Session(Sub(f, u)
                    Prepay(f, u, "100")
                    Assert.Equal(100D, Supplier("已预付"))
                End Sub)
    End Sub

    Private Shared Sub Prepay(ByVal f As Form, ByVal u As User, ByVal amount As String)
        Program002.ClickMenu(f, "采购进货", "预付")
        Dim w = Opened(Of Frmfk_yf)()
        ToolForms.Ctl(w, "cmbgys").Text = "G1"
        ToolForms.Ctl(w, "txtje").Text = amount
        Save(u, w)
        w.Close()
    End Sub

    ''' <summary>
    ''' 采购进货 > 付款 on two purchases: 列出单据 lists both (a union of purchases, other
    ''' income and expenses); 点击结清 on the first and saving pays it, the second stays owed.
    ''' </summary>
    <Fact>
    Public Sub PaymentSettlesTheListedPurchase()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Document(f, u, "采购进货", "采购进货", "2")
                    Program002.ClickMenu(f, "采购进货", "付款")
                    Dim w = Opened(Of frmfk)()
                    Dim grid = ListAndSettleFirst(w, "cmbgys", "G1")
                    Assert.Equal(3, grid.Rows.Count)
                    Assert.Equal(50D, CDec(grid.Rows(2).Cells("未付金额").Value))
                    Dim first = CStr(grid.Rows(0).Cells("单据编号").Value)
                    u.Replies.Enqueue("Yes")
                    ToolForms.Click(w, "BtnSave")
                    w.Close()
                    Assert.Equal(0D, Num("select 应付款 from 进货总表 where 单据编号=@p", first))
                    Assert.Equal(20D, Num("select sum(应付款) from 进货总表"))
                    Assert.Equal(30D, Supplier("已付款"))
                End Sub)
    End Sub

    ''' <summary>付款 with 使用预付款 (ticked as it opens): the prepayment pays first and only the rest is paid out.</summary>
    <Fact>
    Public Sub PaymentTakesThePrepaymentFirst()
        Session(Sub(f, u)
                    Prepay(f, u, "100")
                    Document(f, u, "采购进货", "采购进货", "3")
                    Program002.ClickMenu(f, "采购进货", "付款")
                    Dim w = Opened(Of frmfk)()
                    ListAndSettleFirst(w, "cmbgys", "G1")
                    u.Replies.Enqueue("Yes")
                    ToolForms.Click(w, "BtnSave")
                    w.Close()
                    Assert.Equal(70D, Supplier("已预付"))
                    Assert.Equal(30D, Num("select 从预付款中扣除 from 付款单 where 单据类型='付款单' and 付款金额=0"))
                    Assert.Equal(0D, Num("select 应付款 from 进货总表"))
                End Sub)
    End Sub

    ''' <summary>商品补货管理: the goods last bought from the supplier are listed with their stock; a quantity typed in makes a purchase window with them.</summary>
    <Fact>
    Public Sub RestockMakesPurchaseForSupplier()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    SystemTests.Exec(Data, "insert into [供应商信息] ([供应商编号],[供应商],[门店名称],[停用]) values ('G2','供应商二','所有门店',0)")
                    Program002.ClickMenu(f, "采购进货", "商品补货管理")
                    Dim w = Opened(Of frmjh_bh)()
                    Dim gys = CType(ToolForms.Ctl(w, "cmbgys"), ComboBox)
                    gys.SelectedItem = gys.Items.Cast(Of String)().Single(Function(x) x.StartsWith("G1 "))
                    ToolForms.Ctl(w, "cmbglfs").Text = "同一商品按最后进货关联"
                    ToolForms.Click(w, "btntj")
                    Dim grid = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                    Assert.Equal(1, grid.Rows.Count)
                    Assert.Equal(3D, CDec(grid.Rows(0).Cells("库存数量").Value))
                    grid.Rows(0).Cells("单据数量").Value = 5D
                    ' The row's supplier is picked in the combo laid over its cell, then the user goes on.
                    grid.CurrentCell = grid.Rows(0).Cells("供应商")
                    grid.Controls.OfType(Of ComboBox)().Single().Text = "供应商二"
                    grid.CurrentCell = grid.Rows(0).Cells("单据数量")
                    u.On("frmFrom_Report", Sub(r) r.Close())
                    ToolForms.Click(w, "BtnCreatDJ")
                    Dim jh = Opened(Of Frmjh)()
                    Assert.Equal(5D, CDec(CType(ToolForms.Ctl(jh, "DGV"), DataGridView).Rows(0).Cells("数量").Value))
                    Assert.Equal("G2", CType(ToolForms.Ctl(jh, "Uc_Gys1"), Uc_Gys).GetBh())
                    u.Replies.Enqueue("Yes")
                    jh.Close()
                    w.Close()
                End Sub)
    End Sub

    ''' <summary>付款: after 列出单据 for G1, picking G2 and viewing its 待审核单 does not let the listed documents be paid as G2's.</summary>
    <Fact>
    Public Sub PaymentRefusesAnotherSupplierAfterPendingView()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    SystemTests.Exec(Data, "insert into [供应商信息] ([供应商编号],[供应商],[门店名称],[停用]) values ('G2','供应商二','所有门店',0)")
                    Program002.ClickMenu(f, "采购进货", "付款")
                    Dim w = Opened(Of frmfk)()
                    ListAndSettleFirst(w, "cmbgys", "G1")
                    ToolForms.Ctl(w, "cmbgys").Text = "G2"
                    u.On("frmDgv", Sub(d) d.Close())
                    ToolForms.Click(w, "BtnLook_Ydd")
                    u.Replies.Enqueue("Yes")
                    ToolForms.Click(w, "BtnSave")
                    w.Close()
                    Assert.Contains("您当前选择的供应商与表格中的单据不相符，请重新列出单据 或是 选择单据的供应商！", u.Messages)
                    Assert.Equal(0D, Num("select count(*) from 付款单 where 单据类型='付款单'"))
                    Assert.Equal(30D, Num("select 应付款 from 进货总表"))
                End Sub)
    End Sub

    ''' <summary>商品补货管理: a listed row whose 单据数量 is still empty is deleted.</summary>
    <Fact>
    Public Sub RestockDeletesARowWithoutQuantity()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Program002.ClickMenu(f, "采购进货", "商品补货管理")
                    Dim w = Opened(Of frmjh_bh)()
                    Dim gys = CType(ToolForms.Ctl(w, "cmbgys"), ComboBox)
                    gys.SelectedItem = gys.Items.Cast(Of String)().Single(Function(x) x.StartsWith("G1 "))
                    ToolForms.Ctl(w, "cmbglfs").Text = "同一商品按最后进货关联"
                    ToolForms.Click(w, "btntj")
                    Dim grid = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                    grid.Rows(0).Selected = True
                    u.Replies.Enqueue("Yes")
                    ToolForms.Click(w, "btnDelrow")
                    Assert.Equal(0, grid.Rows.Count)
                    w.Close()
                End Sub)
    End Sub

    ''' <summary>查找单据 > 作废, then 撤消作废, of a 采购差价调整单 (it moves no stock) go through with no stock left.</summary>
    <Fact>
    Public Sub PriceAdjustmentIsVoidedAndRestoredWithNoStockLeft()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Document(f, u, "商品销售", "批发销售", "3")
                    Document(f, u, "采购进货", "采购差价调整单", "1")
                    Dim djbh = CStr(ToolForms.ReadOne(Data, "select 单据编号 from 进货总表 where 业务类型='进货差价调整单'"))
                    Dim find As New Frmjh_Find()
                    find.Show()
                    For Each button In {"btndj_zf", "btndj_cxzf"}
                        ToolForms.Click(find, "BtnFind")
                        Dim grid = CType(ToolForms.Ctl(find, "DGV"), DataGridView)
                        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("单据编号").Value.ToString() = djbh).Cells("单据编号")
                        u.Replies.Enqueue("Yes")
                        ToolForms.Click(find, button)
                    Next
                    find.Close()
                    Assert.Contains("作废操作成功！", u.Messages)
                    Assert.Equal("撤消作废操作成功！", u.Messages.Last())
                    Assert.Equal("有效", ToolForms.ReadOne(Data, "select 作废 from 进货总表 where 单据编号=@p", djbh))
                    Assert.Equal(0D, Stock())
                End Sub)
    End Sub
End Class
