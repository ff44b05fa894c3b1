Imports WindowsApplication1

''' <summary>002's 商品销售 menu without 前台零售 and 自助收银: wholesale sales, returns, price adjustments, advances, collections.</summary>
Public Class SalesTests

    Private Shared Function Customer(ByVal column As String) As Decimal
        Return Num("select " & column & " from 客户信息 where 客户编号='K1'")
    End Function

    ''' <summary>商品销售 > 批发销售: the sale takes the goods out of stock and the customer owes it.</summary>
    <Fact>
    Public Sub SaleTakesStockAndIsOwed()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Document(f, u, "商品销售", "批发销售", "2")
                    Assert.Equal(1D, Stock())
                    Assert.Equal(20D, Num("select 应收款 from 批发总表 where 客户编号='K1'"))
                    Assert.Equal(20D, Customer("总金额"))
                End Sub)
    End Sub

    ''' <summary>商品销售 > 退货: the return puts the goods back and is stored negative.</summary>
    <Fact>
    Public Sub ReturnPutsGoodsBack()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Document(f, u, "商品销售", "批发销售", "2")
                    Document(f, u, "商品销售", "退货", "1")
                    Assert.Equal(2D, Stock())
                    Assert.Equal(-10D, Num("select 合计实洋 from 批发总表 where 退货='退货'"))
                    Assert.Equal(10D, Customer("总金额"))
                End Sub)
    End Sub

    ''' <summary>商品销售 > 销售差价调整单: changes what the customer owes, not the stock.</summary>
    <Fact>
    Public Sub PriceAdjustmentChangesReceivableOnly()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Document(f, u, "商品销售", "批发销售", "2")
                    Document(f, u, "商品销售", "销售差价调整单", "1")
                    Assert.Equal(1D, Stock())
                    Assert.Equal(10D, Customer("总金额"))
                End Sub)
    End Sub

    ''' <summary>商品销售 > 预收: the advance is kept on the customer.</summary>
    <Fact>
    Public Sub AdvanceIsKeptOnCustomer()
        Session(Sub(f, u)
                    Program002.ClickMenu(f, "商品销售", "预收")
                    Dim w = Opened(Of frmsk_ys)()
                    ToolForms.Ctl(w, "cmbkh").Text = "K1"
                    ToolForms.Ctl(w, "txtje").Text = "100"
                    Save(u, w)
                    w.Close()
                    Assert.Equal(100D, Customer("已预收"))
                End Sub)
    End Sub

    ''' <summary>An advance whose remark holds a quote is saved with the remark as typed.</summary>
    <Fact>
    Public Sub AdvanceWithAQuoteInItsRemarkIsKept()
        Session(Sub(f, u)
                    Program002.ClickMenu(f, "商品销售", "预收")
                    Dim w = Opened(Of frmsk_ys)()
                    ToolForms.Ctl(w, "cmbkh").Text = "K1"
                    ToolForms.Ctl(w, "txtje").Text = "100"
                    ToolForms.Ctl(w, "cmbdjbz").Text = "K1's"
                    Save(u, w)
                    w.Close()
                    Assert.Equal(100D, Customer("已预收"))
                    Assert.Equal("K1's", ToolForms.ReadOne(Data, "select 备注 from 出入金记录"))
                End Sub)
    End Sub

    ''' <summary>
    ''' 商品销售 > 收款 on two sales: 列出单据 lists both (a union of sales, other income and
    ''' expenses); 点击结清 on the first and saving collects it, the second stays owed.
    ''' </summary>
    <Fact>
    Public Sub CollectionSettlesTheListedSale()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "5")
                    Document(f, u, "商品销售", "批发销售", "2")
                    Document(f, u, "商品销售", "批发销售", "1")
                    Program002.ClickMenu(f, "商品销售", "收款")
                    Dim w = Opened(Of frmsk)()
                    Dim grid = ListAndSettleFirst(w, "cmbkh", "K1")
                    Assert.Equal(3, grid.Rows.Count)
                    Assert.Equal(30D, CDec(grid.Rows(2).Cells("未收金额").Value))
                    Dim first = CStr(grid.Rows(0).Cells("单据编号").Value)
                    u.Replies.Enqueue("Yes")
                    ToolForms.Click(w, "BtnSave")
                    w.Close()
                    Assert.Equal(0D, Num("select 应收款 from 批发总表 where 单据编号=@p", first))
                    Assert.Equal(10D, Num("select sum(应收款) from 批发总表"))
                    Assert.Equal(20D, Customer("已收款"))
                End Sub)
    End Sub

    ''' <summary>Collecting by 微信 goes through the payment code window; the payment unpaid, nothing is collected.</summary>
    <Fact>
    Public Sub UnpaidMobileCollectionCollectsNothing()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Document(f, u, "商品销售", "批发销售", "2")
                    Program002.ClickMenu(f, "商品销售", "收款")
                    Dim w = Opened(Of frmsk)()
                    ListAndSettleFirst(w, "cmbkh", "K1")
                    ToolForms.Ctl(w, "cmbjsfs").Text = "微信"
                    u.Replies.Enqueue("Yes")
                    Dim code = ""
                    u.On("frmpay_input_fkm", Sub(p)
                                                 code = "130000000000000001"
                                                 ToolForms.Ctl(p, "txtfkm").Text = code
                                                 ToolForms.Click(p, "btnok")
                                             End Sub)
                    ToolForms.Click(w, "BtnSave")
                    w.Close()
                    Assert.NotEqual("", code)
                    Assert.Equal(20D, Num("select 应收款 from 批发总表"))
                    Assert.Equal(0D, Customer("已收款"))
                End Sub)
    End Sub

    ''' <summary>A sale beyond the stock asks whether stock may go negative; No keeps the sale unsaved.</summary>
    <Fact>
    Public Sub SaleBeyondStockStopsOnNo()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Program002.ClickMenu(f, "商品销售", "批发销售")
                    Dim w = Opened(Of frmpf)()
                    ToolForms.Ctl(w, "cmbkh").Text = "K1"
                    EnterGoods(w, "5")
                    Save(u, w, "BtnSave")
                    Assert.EndsWith("库存数不够，继续将使库存出现负值?", u.Messages.Last())
                    u.Replies.Enqueue("Yes")
                    w.Close()
                    Assert.Equal(0D, Num("select count(*) from 批发总表"))
                    Assert.Equal(3D, Stock())
                End Sub)
    End Sub

    ''' <summary>查找单据 > 作废 of a 销售差价调整单 (it moves no stock) goes through with no stock left.</summary>
    <Fact>
    Public Sub PriceAdjustmentIsVoidedWithNoStockLeft()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "3")
                    Document(f, u, "商品销售", "批发销售", "3")
                    Document(f, u, "商品销售", "销售差价调整单", "1")
                    Dim djbh = CStr(ToolForms.ReadOne(Data, "select 单据编号 from 批发总表 where 业务类型='销售差价调整单'"))
                    Dim find As New frmpf_find()
                    find.Show()
                    ToolForms.Click(find, "BtnFind")
                    Dim grid = CType(ToolForms.Ctl(find, "DGV"), DataGridView)
                    grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("单据编号").Value.ToString() = djbh).Cells("单据编号")
                    u.Replies.Enqueue("Yes")
                    ToolForms.Click(find, "btndj_zf")
                    find.Close()
                    Assert.Equal("作废操作成功！", u.Messages.Last())
                    Assert.Equal("作废", ToolForms.ReadOne(Data, "select 作废 from 批发总表 where 单据编号=@p", djbh))
                    Assert.Equal(0D, Stock())
                End Sub)
    End Sub

    ''' <summary>After 查看待审核单, a click on a column header of the collection grid sorts that grid.</summary>
    <Fact>
    Public Sub CollectionGridSortsAfterThePendingOrders()
        Session(Sub(f, u)
                    Document(f, u, "采购进货", "采购进货", "5")
                    Document(f, u, "商品销售", "批发销售", "2")
                    Document(f, u, "商品销售", "批发销售", "1")
                    Program002.ClickMenu(f, "商品销售", "收款")
                    Dim w = Opened(Of frmsk)()
                    Dim grid = ListAndSettleFirst(w, "cmbkh", "K1")
                    u.On("frmDgv", Sub(p) p.Close())
                    ToolForms.Click(w, "BtnLook_Ydd")
                    grid.GetType().GetMethod("OnColumnHeaderMouseClick", ToolForms.Hidden).Invoke(grid, {New DataGridViewCellMouseEventArgs(grid.Columns("未收金额").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
                    Assert.Equal({10D, 20D, 30D}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDec(r.Cells("未收金额").Value)))
                    w.Close()
                End Sub)
    End Sub
End Class
