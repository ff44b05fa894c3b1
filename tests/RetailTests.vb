Imports System.IO
Imports System.Net
Imports Mono.Data.Sqlite
Imports WindowsApplication1

''' <summary>
''' 商品销售 > 前台零售 (F2) and 自助收银, from the program's start: goods come in by barcode, 结算
''' writes the sale, the stock, the cash movement and the receipt (stubs/FastReport writes it to
''' printout beside the program); members, payment codes against stubs/pay, and booked goods.
''' </summary>
Public Class RetailTests
    Private Shared ReadOnly MainDb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")
    Private Shared ReadOnly PrintOut As String = Path.Combine(Application.StartupPath, "printout")

    Private Shared Sub Exec(ByVal sql As String)
        Using cn As New SqliteConnection("Data Source=" & MainDb)
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Two goods in 总店仓库: 零售甲 (12.50, member discount 0.8, earns points) and 零售乙 (8.00).</summary>
    Private Shared Sub AddGoods()
        Exec("insert into bookinfo (bkid,条形码,品名,单位,类别,单价,成本单价,数量,零售折扣,会员折扣,积分商品,库存提醒,停用,删除) values " &
             "(1,'9787000000011','零售甲','本','图书',12.5,5,10,1,0.8,1,0,0,0),(2,'9787000000028','零售乙','本','图书',8,5,5,1,1,0,0,0,0)")
        Exec("insert into [book仓库] (bkid,仓库,数量) values (1,'总店仓库',10),(2,'总店仓库',5)")
    End Sub

    ''' <summary>前台零售 as frmmain's menu opens it.</summary>
    Private Shared Function OpenRetail(ByVal main As frmmain) As frmqt
        Program002.ClickMenu(main, "商品销售", "前台零售")
        Return Application.OpenForms.OfType(Of frmqt)().Single()
    End Function

    ''' <summary>A barcode and quantity typed into 前台零售, then Enter, as a scanner does.</summary>
    Private Shared Sub Scan(ByVal qt As Form, ByVal code As String, Optional ByVal sl As String = "1")
        ToolForms.Ctl(qt, "txtsl").Text = sl
        Dim box = ToolForms.Ctl(qt, "txtbhtm")
        box.Text = code
        GetType(Control).GetMethod("OnKeyDown", ToolForms.Hidden).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>
    ''' The change window after a paid sale, closed with Enter as its text asks; one that stays open
    ''' is ended so the test fails instead of waiting.
    ''' </summary>
    Private Shared Sub CloseChange(ByVal u As User)
        u.On("frmqt_zl", Sub(w)
                             GetType(Control).GetMethod("OnKeyDown", ToolForms.Hidden).Invoke(w, {New KeyEventArgs(Keys.Enter)})
                             If w.Visible Then u.Messages.Add("找零窗口关不上") : w.DialogResult = DialogResult.Cancel
                         End Sub)
    End Sub

    Private Shared Function One(ByVal sql As String, ByVal ParamArray values As Object()) As Object
        Return ToolForms.ReadOne(MainDb, sql, values)
    End Function

    <Fact>
    Public Sub Retail_SellsTwoGoodsByBarcodeForCash()
        TestData.ResetDataFiles()
        If Directory.Exists(PrintOut) Then Directory.Delete(PrintOut, True)
        AddGoods()
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                Dim qt = OpenRetail(f)
                Scan(qt, "9787000000011", "2")
                Scan(qt, "9787000000028", "3")
                Assert.Equal(2, CType(ToolForms.Ctl(qt, "DGV"), DataGridView).Rows.Count)
                Assert.Equal(49D, CDec(ToolForms.Ctl(qt, "txthjje").Text))
                CType(ToolForms.Ctl(qt, "chkprn"), CheckBox).Checked = True
                u.Replies.Enqueue("Yes")
                u.On("frmqt_jywc", Sub(w)
                                       ToolForms.Ctl(w, "txtje1").Text = "50"
                                       CType(ToolForms.Ctl(w, "btnok"), Button).PerformClick()
                                   End Sub)
                CloseChange(u)
                CType(ToolForms.Ctl(qt, "BtnJs_Cash"), Button).PerformClick()
                Assert.Equal(0, CType(ToolForms.Ctl(qt, "DGV"), DataGridView).Rows.Count)
                Assert.DoesNotContain("找零窗口关不上", u.Messages)
                qt.Dispose()
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        Dim djbh = CStr(One("select 单据编号 from 零售总表 where 合计金额=49 and 结算方式 like '%现金%' and 退货='销售'"))
        Assert.NotNull(djbh)
        Assert.Equal("1,2,25;2,3,24", One("select group_concat(bkid||','||cast(数量 as int)||','||cast(金额 as int),';') from (select * from 零售明细表 where 单据编号=@p order by bkid)", djbh))
        Assert.Equal("8;2", One("select group_concat(cast(数量 as int),';') from (select 数量 from [book仓库] where 仓库='总店仓库' order by bkid)"))
        Assert.Equal(49D, CDec(One("select sum(金额) from 出入金记录 where 单据类型_单据编号 like '%'||@p and 结算方式='现金'", djbh)))
        Dim printed = File.ReadAllText(Directory.GetFiles(PrintOut).Single())
        Assert.Contains(djbh, printed.Substring(printed.IndexOf("[单据汇总]")))
        Dim rows = printed.Substring(printed.IndexOf("[明细记录]")).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Contains(rows, Function(r) r.Contains("9787000000011" & vbTab & "零售甲") AndAlso r.Contains("25.00"))
        Assert.Contains(rows, Function(r) r.Contains("9787000000028" & vbTab & "零售乙") AndAlso r.Contains("24.00"))
    End Sub

    <Fact>
    Public Sub Retail_UnknownBarcode_IsNotFound()
        TestData.ResetDataFiles()
        AddGoods()
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                Dim qt = OpenRetail(f)
                Dim prompt As String = Nothing
                u.On("frmprompt_nosp", Sub(w)
                                           prompt = ToolForms.Ctl(w, "lbtext").Text
                                           w.Close()
                                       End Sub)
                Scan(qt, "6999999999999")
                Assert.StartsWith("查不到该商品", prompt)
                Assert.Equal(0, CType(ToolForms.Ctl(qt, "DGV"), DataGridView).Rows.Count)
                qt.Dispose()
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub
End Class
