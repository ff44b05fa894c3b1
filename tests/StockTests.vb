Imports System.IO
Imports WindowsApplication1

''' <summary>
''' 002's 库存管理 menu, from the program's start and login: each job through its menu item, the
''' window's own buttons and the dialogs it opens, then the rows it leaves in the main file.
''' </summary>
Public Class StockTests
    Private Shared ReadOnly MainDb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    Private Shared Sub Exec(ByVal ParamArray statements As String())
        For Each s In statements
            ToolForms.ReadOne(MainDb, s)
        Next
    End Sub

    ''' <summary>Two titles, two customers and a saved purchase document JH1 of 6 and 4 copies.</summary>
    Private Shared Sub SeedPurchase()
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

    Private Shared Sub Pick(ByVal dgv As DataGridView)
        For Each r As DataGridViewRow In dgv.Rows
            r.Cells("选取").Value = True
        Next
    End Sub

    ''' <summary>An item of a window's context menus, by its field name.</summary>
    Private Shared Function MenuItem(ByVal w As Form, ByVal name As String) As ToolStripItem
        Return CType(w.GetType().GetProperty(name, ToolForms.Hidden).GetValue(w), ToolStripItem)
    End Function

    <Fact>
    Public Sub DistributeToCustomers_TakesAPurchaseDocumentsGoodsAndSplitsThem()
        TestData.ResetDataFiles()
        SeedPurchase()
        Dim f = Program002.StartMain()
        Dim titles As Integer = -1
        Try
            Using u As New User(), d As New Dialogs()
                d.On("frmtsff_input_kh", Sub(w)
                                             Try
                                                 ToolForms.Click(w, "btnbk_in_from_jhd")
                                                 Dim bk = CType(ToolForms.Ctl(w, "DGVbk"), DataGridView)
                                                 titles = bk.Rows.Count
                                                 bk.CurrentCell = bk.Rows(0).Cells("品名")
                                                 ToolForms.Click(w, "DGVbk")
                                                 ToolForms.Click(w, "btnkh_in")
                                                 MenuItem(w, "kh平摊数量ToolStripMenuItem").PerformClick()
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
                                                 bk.CurrentCell = bk.Rows(1).Cells("品名")
                                                 ToolForms.Click(w, "DGVbk")
                                                 ToolForms.Click(w, "btnck_in")
                                                 MenuItem(w, "kh平摊数量ToolStripMenuItem").PerformClick()
                                                 ToolForms.Click(w, "BtnSave")
                                             Finally
                                                 w.Close()
                                             End Try
                                         End Sub)
                d.On("frmselect_djbh", Sub(p)
                                           ToolForms.Ctl(p, "Txtdjbh").Text = "JH1"
                                           ToolForms.Click(p, "BtnOk")
                                       End Sub)
                d.On("frmselect_dgv", Sub(p) ToolForms.Click(p, "Btnok"))
                u.Replies.Enqueue("Yes")
                Program002.ClickMenu(f, "库存管理", "商品分发给门店仓库")
                Assert.Equal(2, titles)
                Assert.Equal("保存成功！", u.Messages.Last())
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(4D, CDec(ToolForms.ReadOne(MainDb, "select 总数 from 分发门店仓库的图书 where bkid=2")))
        Assert.Equal(4D, CDec(ToolForms.ReadOne(MainDb, "select 数量 from 分发门店仓库 where bkid=2 and 仓库=@p", "总店仓库")))
    End Sub
End Class

''' <summary>
''' Answers the modal windows a job opens by their type, each once when it comes on top, in any
''' order: a window that never opens (a broken job) leaves the others answered, where User's steps
''' wait strictly in turn. A step that throws closes its window; the error is thrown at Dispose.
''' Message boxes are left to User.
''' </summary>
Friend Class Dialogs
    Implements IDisposable
    Private ReadOnly Acts As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly Done As New HashSet(Of Form)
    Private ReadOnly Errors As New List(Of Exception)
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Public Sub New()
        Ticker.Start()
    End Sub

    Public Sub [On](ByVal formName As String, ByVal act As Action(Of Form))
        Acts(formName) = act
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim top = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If top Is Nothing OrElse Done.Contains(top) OrElse Not Acts.ContainsKey(top.GetType().Name) Then Return
        Done.Add(top)
        Dim act = Acts(top.GetType().Name)
        top.BeginInvoke(New MethodInvoker(Sub()
                                              Try
                                                  act(top)
                                              Catch ex As Exception
                                                  Errors.Add(ex)
                                                  top.Close()
                                              End Try
                                          End Sub))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
        If Errors.Count > 0 Then Throw New AggregateException(Errors)
    End Sub
End Class
