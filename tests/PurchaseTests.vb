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
    ''' Supplier G1, customer K1 and goods 6900000000001 at 10.00 (category 图书, added when asked),
    ''' entered as their windows enter them; then the start of 002 and its login.
    ''' </summary>
    Friend Function Begin(ByVal u As User) As frmmain
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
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
        Return f
    End Function

    ''' <summary>Types the code and the quantity into the document's entry box and presses its OK button.</summary>
    Friend Sub EnterGoods(ByVal w As Form, ByVal qty As String)
        ToolForms.Ctl(w, "txtbhtm").Text = Code
        ToolForms.Ctl(w, "Txtsl").Text = qty
        ToolForms.Click(w, "Btnok")
    End Sub

    ''' <summary>The window of that type the last click opened.</summary>
    Friend Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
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

    ''' <summary>
    ''' A purchase from the menu item 采购进货 (#35), typed in with goods and the supplier, saved
    ''' as a pending document (待审核单) and audited from 查找单据. The audit makes it a formal
    ''' purchase with its stock and payable, and the hidden window it uses closes without an input
    ''' error (issue 19.3).
    ''' </summary>
    <Fact>
    Public Sub PendingPurchaseIsAuditedFromFind()
        Using u As New User()
            Dim f = Begin(u)
            Try
                Program002.ClickMenu(f, "采购进货", "采购进货")
                Dim w = Opened(Of Frmjh)()
                ToolForms.Ctl(w, "cmbgys").Text = "G1"
                EnterGoods(w, "3")
                u.Replies.Enqueue("Yes")
                u.On("Frmdjsavetype_select", Sub(s) ToolForms.Click(s, "BtnNo"))
                ToolForms.Click(w, "BtnSave")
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
            Finally
                Program002.CloseMain(f)
            End Try
        End Using
    End Sub
End Class
