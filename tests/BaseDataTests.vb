Imports System.IO
Imports System.Reflection
Imports WindowsApplication1

''' <summary>
''' 002's menu 基础数据维护, each job from the program's start: frmmain's menu item, then the window
''' it opens, its controls and buttons, then the rows the job leaves in the main file.
''' </summary>
Public Class BaseDataTests
    ''' <summary>
    ''' The program's main data file, found beside the executable; Read and every assertion on saved
    ''' rows query it.
    ''' </summary>
    Private ReadOnly Bkdata As String = Path.Combine(Application.StartupPath, "bkdata.mdb")
    ''' <summary>
    ''' The running program's main window for the current job: Run sets it, Menu clicks through it,
    ''' and it is the only form the cleanup leaves for CloseMain.
    ''' </summary>
    Private Main As frmmain

    ''' <summary>
    ''' Runs one statement against bkdata.mdb, filling its @ parameters from values, and gives back
    ''' a single value. The jobs expect Nothing where no row matches, and some pass inserts through
    ''' it too.
    ''' </summary>
    Private Function Read(ByVal sql As String, ByVal ParamArray values As Object()) As Object
        Return ToolForms.ReadOne(Bkdata, sql, values)
    End Function

    ''' <summary>The seed data, the program started and logged in, then the job; the program is ended whatever happens.</summary>
    Private Sub Run(ByVal job As Action)
        ' The reset comes before StartMain, so the program opens the seeded files and each job
        ' starts from the same rows whatever an earlier one saved.
        TestData.ResetDataFiles()
        Main = Program002.StartMain()
        ' A window no step answers would hold the run: after 20 s it is named and cancelled.
        Dim stuck As String = Nothing
        ' A WinForms timer ticks on the UI thread whenever messages are pumped, as a modal
        ' window's own loop does, so it still fires while the job is blocked inside a dialog;
        ' 20000 ms is the 20 s.
        Dim watch As New Timer With {.Interval = 20000}
        AddHandler watch.Tick, Sub()
                                   ' OpenForms lists windows in the order they opened, so Reverse
                                   ' takes the innermost modal window first, and the one beneath
                                   ' it can close once it is gone. Each tick appends again, so a
                                   ' window that will not close is named more than once.
                                   For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).Reverse().ToList()
                                       ' A window with a msgbox_text field also gives that text,
                                       ' so a stuck message box says what it asked; for other
                                       ' windows CStr of Nothing adds an empty string.
                                       stuck &= f.GetType().Name & " " & f.Text & " " & CStr(f.GetType().GetField("msgbox_text", ToolForms.Hidden)?.GetValue(f)) & "; "
                                       ' Setting DialogResult on a modal window ends its
                                       ' ShowDialog, which lets the step that opened it carry on.
                                       f.DialogResult = DialogResult.Cancel
                                   Next
                               End Sub
        watch.Start()
        Try
            job()
            ' Even a job that ran to its end fails here if the timer had to cancel a window,
            ' because its steps never answered that window.
            Assert.Null(stuck)
        Catch ex As Exception When stuck IsNot Nothing
            Throw New Exception("left open: " & stuck, ex)
        Finally
            ' Disposed first, so the timer cannot cancel windows while the cleanup below runs.
            watch.Dispose()
            ' A search's wait prompt (frmprompt_Proc_Call's TaskProgress) is given up to 5 s to go before
            ' the windows left are disposed.
            Dim t0 = Date.Now
            ' The loop always sleeps once, then keeps waiting while a TaskProgress is open, and
            ' gives up after about 5 s so a prompt that never closes cannot hold the run.
            Do
                Threading.Thread.Sleep(100)
            Loop While Application.OpenForms.OfType(Of TaskProgress)().Any() AndAlso (Date.Now - t0).TotalSeconds < 5
            ' ToList copies the list first, because a disposed form leaves OpenForms while it is
            ' being walked; the main window is skipped and closed by CloseMain instead.
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot Main).ToList()
                f.Dispose()
            Next
            Program002.CloseMain(Main)
        End Try
    End Sub

    ''' <summary>
    ''' Every path starts at 基础数据维护: Menu("商品辅助信息", "商品类别") clicks 基础数据维护, then 商品辅助信息, then 商品类别.
    ''' </summary>
    Private Sub Menu(ByVal ParamArray texts As String())
        Program002.ClickMenu(Main, {"基础数据维护"}.Concat(texts).ToArray())
    End Sub

    ''' <summary>The one open window of that type, as frmmain's Show left it.</summary>
    Private Shared Function Opened(Of T As Form)() As T
        ' Single throws when no window or more than one of the type is open, so a window an
        ' earlier step left open, such as a FrmDOC not closed, fails the next lookup.
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>The form's own control of that name (a user control inside may hold one of the same name).</summary>
    Private Shared Function Own(ByVal f As Form, ByVal name As String) As Control
        ' The name is looked up as a property of the form's own type, public or hidden, not
        ' searched in Controls. A name the type lacks gives Nothing from GetProperty and so a
        ' NullReferenceException.
        Return CType(f.GetType().GetProperty(name, ToolForms.Hidden Or BindingFlags.Public).GetValue(f), Control)
    End Function

    Private Shared Sub Press(ByVal f As Form, ByVal name As String)
        ' The protected OnClick raises Click directly, with no check of Enabled or Visible. A
        ' Button's OnClick also passes on its DialogResult, and a RadioButton's checks the button,
        ' which is how an option such as opthd_mjje is picked.
        GetType(Control).GetMethod("OnClick", ToolForms.Hidden).Invoke(Own(f, name), {EventArgs.Empty})
    End Sub

    Private Shared Sub Type_(ByVal f As Form, ByVal name As String, ByVal text As String)
        ' Setting Text raises TextChanged when the text differs, but no Validated or KeyDown
        ' handler runs; Leave or Enter are used where the form acts on those.
        Own(f, name).Text = text
    End Sub

    Private Shared Sub SetValue(ByVal f As Form, ByVal name As String, ByVal value As Decimal)
        ' A value outside the control's Minimum to Maximum range makes the Value setter throw
        ' ArgumentOutOfRangeException; a changed value raises ValueChanged.
        CType(Own(f, name), NumericUpDown).Value = value
    End Sub

    ''' <summary>Leaves a box with the given text: its Validated handler runs as when the user tabs on.</summary>
    Private Shared Sub Leave(ByVal f As Form, ByVal name As String, ByVal text As String)
        Dim c = Own(f, name)
        c.Text = text
        ' Only Validated is raised. A Validating handler, which a real tab would run first and
        ' which could cancel the leave, does not run.
        GetType(Control).GetMethod("OnValidated", ToolForms.Hidden).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Enter pressed in a box with the given text: its KeyDown handler runs.</summary>
    Private Shared Sub Enter(ByVal f As Form, ByVal name As String, ByVal text As String)
        Dim c = Own(f, name)
        c.Text = text
        ' Only KeyDown is raised, with Keys.Enter as its KeyCode; KeyPress and KeyUp handlers do
        ' not run.
        GetType(Control).GetMethod("OnKeyDown", ToolForms.Hidden).Invoke(c, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>
    ''' Most lists in these windows are named DGV; others, such as the store window's DGVCK and
    ''' DGVJQ, are named by the caller.
    ''' </summary>
    Private Shared Function Grid(ByVal f As Form, Optional ByVal name As String = "DGV") As DataGridView
        Return CType(Own(f, name), DataGridView)
    End Function

    Private Shared Function Text_(ByVal v As Object) As String
        ' Nothing and DBNull both read as "", so an unfilled cell and a blank new-entry row match
        ' an empty value in the row searches below.
        Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
    End Function

    ''' <summary>A click on the grid's row whose column holds the value.</summary>
    Private Shared Sub ClickRow(ByVal f As Form, ByVal gridName As String, ByVal column As String, ByVal value As String)
        Dim dgv = Grid(f, gridName)
        ' First throws when no row holds the value, so a missing record fails here rather than
        ' clicking another row.
        Dim row = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) Text_(r.Cells(column).Value) = value)
        ' The current cell is moved first, so a handler reading CurrentRow or CurrentCell sees the
        ' clicked row, as it would after a mouse click.
        dgv.CurrentCell = row.Cells(column)
        ' OnCellClick is raised with the column's index and the row's index, the same arguments a
        ' real click on that cell gives.
        GetType(DataGridView).GetMethod("OnCellClick", ToolForms.Hidden).Invoke(dgv, {New DataGridViewCellEventArgs(dgv.Columns(column).Index, row.Index)})
    End Sub

    Private Shared Function GridValues(ByVal f As Form, ByVal gridName As String, ByVal column As String) As List(Of String)
        ' Blank rows are included as "", which is why some callers drop them before comparing.
        Return Grid(f, gridName).Rows.Cast(Of DataGridViewRow)().Select(Function(r) Text_(r.Cells(column).Value)).ToList()
    End Function

    ''' <summary>Typed into the first blank row of a list that offers blank rows for new entries: column, text, column, text …</summary>
    Private Shared Sub NewRow(ByVal f As Form, ByVal ParamArray cells As String())
        ' The row is chosen by its first named column alone; the later pairs are written into that
        ' same row.
        Dim row = Grid(f).Rows.Cast(Of DataGridViewRow)().First(Function(r) Text_(r.Cells(cells(0)).Value) = "")
        ' Cells come in column–text pairs, so ("名称", "甲级") writes 甲级 into 名称. An odd count makes
        ' cells(i + 1) run past the end and throw.
        For i = 0 To cells.Length - 1 Step 2
            row.Cells(cells(i)).Value = cells(i + 1)
        Next
    End Sub

    ''' <summary>Products added in 商品档案 as its user adds them: barcode 6900000000001, 2, …, the name, list price 10.</summary>
    Private Sub AddProducts(ByVal ParamArray names As String())
        ' Each product is entered with list price 10 in category 图书. Barcodes are "690000000000" &
        ' (i + 1), so the first is 6900000000001 and a tenth would be the fourteen-digit
        ' 69000000000010.
        Menu("商品档案")
        Dim d = Opened(Of FrmDOC)()
        ' The User scope gathers what each add shows; nothing it gathers is checked here.
        Using u As New User()
            For i = 0 To names.Length - 1
                Type_(d, "TxtTxm", "690000000000" & (i + 1))
                Type_(d, "txtspmc", names(i))
                Type_(d, "CmbLb", "图书")
                ' Leave, not Type_, so the price handler runs on the list price before the add
                ' reads it.
                Leave(d, "txtdj", "10")
                Press(d, "BtnAdd")
            Next
            ' Closed so that the next Opened(Of FrmDOC) finds only the window the job itself
            ' opens.
            d.Close()
        End Using
    End Sub

    ''' <summary>frmDoc_Find as a picker: the products with barcode 69… are listed, the named ones ticked and made current, then its pick button.</summary>
    Private Shared Sub PickProducts(ByVal f As Form, ByVal ParamArray names As String())
        ' The prefix 69 is shared by every barcode AddProducts gives, so the products it added are
        ' listed before the named ones are ticked.
        Own(f, "UC_find_windows_sp1").Controls.Find("Txttxm", True).Single().Text = "69"
        Press(f, "BtnFind")
        Dim dgv = Grid(f)
        For Each r As DataGridViewRow In dgv.Rows
            If names.Contains(Text_(r.Cells("品名").Value)) Then
                r.Cells("选取").Value = True
                ' The last ticked row is left current, for a pick that reads the current row as
                ' well as the ticks.
                dgv.CurrentCell = r.Cells("品名")
            End If
        Next
        ' BtnSelect_Sp_2 is pressed when it is visible, otherwise BtnSelect_Sp_1.
        Press(f, If(Own(f, "BtnSelect_Sp_2").Visible, "BtnSelect_Sp_2", "BtnSelect_Sp_1"))
    End Sub

    <Fact>
    Public Sub ProductFile_AddsAProductWithItsPricesAndStockRow_RefusesAnEmptyName()
        Run(Sub()
                Menu("商品档案")
                Dim f = Opened(Of FrmDOC)()
                Using u As New User()
                    Type_(f, "TxtTxm", "6900000000001")
                    ' Pressed with only a barcode typed, so the first expected message is the
                    ' refusal for the empty 品名.
                    Press(f, "BtnAdd")
                    Type_(f, "txtspmc", "测试商品")
                    Type_(f, "CmbLb", "图书")
                    Leave(f, "txtdj", "20")
                    Leave(f, "Txtlszk", "0.9")
                    Press(f, "BtnAdd")
                    Assert.Equal({"品名不能为空，操作失败！", "商品增加成功！"}, u.Messages)
                End Using
                ' The saved retail price is list price 20 times retail discount 0.9, which is 18.
                Assert.Equal(18D, CDec(Read("select 单价*零售折扣 from bookinfo where 条形码='6900000000001' and 品名='测试商品'")))
                ' A new product also gets a stock row of 0 in 总店仓库.
                Assert.Equal(0D, CDec(Read("select 数量 from book仓库 where 仓库='总店仓库' and bkid=(select bkid from bookinfo where 条形码='6900000000001')")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductFile_RecomputesPricesAndDiscountsOnLeavingEachField()
        Run(Sub()
                Menu("商品档案")
                Dim f = Opened(Of FrmDOC)()
                Leave(f, "txtdj", "40")
                Leave(f, "Txtlszk", "0.85")
                ' 40 × 0.85 = 34, and "0.##" drops trailing zeros, so 34.00 compares as "34".
                Assert.Equal("34", CDec(Own(f, "txtlsdj").Text).ToString("0.##"))
                Leave(f, "txtpfdj1", "30")
                ' A wholesale price of 30 on list price 40 gives the discount 30 / 40 = 0.75.
                Assert.Equal("0.75", CDec(Own(f, "Txtpfzk1").Text).ToString("0.##"))
                ' A new list price rebuilds every price from its discount.
                Leave(f, "txtdj", "50")
                ' The discounts stay when the list price changes: 50 × 0.85 = 42.5 and 50 × 0.75 =
                ' 37.5.
                Assert.Equal("42.5", CDec(Own(f, "txtlsdj").Text).ToString("0.##"))
                Assert.Equal("37.5", CDec(Own(f, "txtpfdj1").Text).ToString("0.##"))
                ' With no list price, a price gives discount 1.
                Leave(f, "txtdj", "0")
                Leave(f, "txthydj", "12")
                Assert.Equal("1", CDec(Own(f, "txthyzk").Text).ToString("0.##"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductSearch_ListsTheProductsOfABarcodeAndDeletesTheTickedOne()
        Run(Sub()
                AddProducts("甲书", "乙书")
                Menu("商品查询")
                Dim f = Opened(Of frmDoc_Find)()
                ' The prefix 690000000000 covers both products added above; Intersect checks that
                ' both are listed even if seed products share the prefix.
                Own(f, "UC_find_windows_sp1").Controls.Find("Txttxm", True).Single().Text = "690000000000"
                Press(f, "BtnFind")
                Assert.Equal(2, GridValues(f, "DGV", "品名").Intersect({"甲书", "乙书"}).Count())
                ' Only 乙书 is ticked, so only it should be deleted.
                Grid(f).Rows.Cast(Of DataGridViewRow)().First(Function(r) Text_(r.Cells("品名").Value) = "乙书").Cells("选取").Value = True
                Using u As New User()
                    ' The queued Yes answers the delete question, the first message expected.
                    u.Replies.Enqueue("Yes")
                    Press(f, "BtnDel")
                    Assert.Equal({"您确认要删除这些选中的商品吗？", "删除操作完成！"}, u.Messages)
                End Using
                ' 1L rather than 1: Read's value is compared as an object, and a boxed Integer
                ' does not equal a boxed Long.
                Assert.Equal(1L, Read("select count(*) from bookinfo where 品名='甲书'"))
                Assert.Equal(0L, Read("select count(*) from bookinfo where 品名='乙书'"))
            End Sub)
    End Sub

    ''' <summary>商品查询 with 零售价 价格区间 and only its lower price given.</summary>
    <Fact>
    Public Sub ProductSearch_PriceRangeWithOnlyALowerBound()
        Run(Sub()
                AddProducts("甲书")
                Menu("商品查询")
                Dim f = Opened(Of frmDoc_Find)()
                Dim find = Own(f, "UC_find_windows_sp1")
                ' Only the retail-price range is switched on, with lower bound 5 and the upper box
                ' left empty; 甲书's list price 10 is above 5, so it must still be listed.
                CType(find.Controls.Find("ChkFind_LSJ", True).Single(), CheckBox).Checked = True
                find.Controls.Find("cmbLsj_Gs", True).Single().Text = "价格区间"
                find.Controls.Find("txtLSJ1", True).Single().Text = "5"
                Press(f, "BtnFind")
                Assert.Contains("甲书", GridValues(f, "DGV", "品名"))
            End Sub)
    End Sub

    ''' <summary>
    ''' 商品查询 > 表格式录入商品: a unit picked with the cell's magnifier stays in the cell and is saved.
    ''' </summary>
    <Fact>
    Public Sub TableInput_UnitPickedInTheCellIsSaved()
        Run(Sub()
                AddProducts("甲书")
                ' Adds 套 to the 商品单位 entries of the file SystemTests.MainMdb names, before the
                ' window opens, so the unit picker can offer it.
                SystemTests.Exec(SystemTests.MainMdb, "insert into [类别] ([类别],[项目],[顺序]) values ('套','商品单位',1)")
                Menu("商品查询")
                Dim f = Opened(Of frmDoc_Find)()
                Using u As New User()
                    ' Registered before the menu click below that opens the table window; the
                    ' steps search for 甲书, pick a unit for it, save and close.
                    u.On("frmdoc_table_input", Sub(w)
                                                   Own(w, "UC_find_windows_sp1").Controls.Find("Txttxm", True).Single().Text = "690000000000"
                                                   Press(w, "BtnFind")
                                                   Dim g = Grid(w)
                                                   Dim row = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) Text_(r.Cells("品名").Value) = "甲书")
                                                   g.CurrentCell = row.Cells("单位")
                                                   ' Registered before the magnifier is clicked,
                                                   ' because the picker opens during that click and has
                                                   ' to be answered there.
                                                   u.On("frmselect_cmb", Sub(d)
                                                                             Own(d, "cmbmc").Text = "套"
                                                                             Press(d, "BtnSave")
                                                                         End Sub)
                                                   ' The grid's only child Button is taken as the
                                                   ' cell's magnifier; Single fails if the grid holds
                                                   ' none or several.
                                                   GetType(Control).GetMethod("OnClick", ToolForms.Hidden).Invoke(g.Controls.OfType(Of Button)().Single(), {EventArgs.Empty})
                                                   ' Moving off 单位 ends the edit there, so the picked
                                                   ' unit is in the row when BtnSave reads it.
                                                   g.CurrentCell = row.Cells("品名")
                                                   ' Queued for the question BtnSave asks before it
                                                   ' saves.
                                                   u.Replies.Enqueue("Yes")
                                                   Press(w, "BtnSave")
                                                   w.Close()
                                               End Sub)
                    Dim tools = CType(Own(f, "ContextMenuStripTool"), ContextMenuStrip)
                    ' The item is found by part of its text; PerformClick runs its Click handler,
                    ' which opens frmdoc_table_input.
                    tools.Items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text.Contains("表格式录入商品")).PerformClick()
                End Using
                Assert.Equal("套", Read("select 单位 from bookinfo where 品名='甲书'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RetailActivities_ASpendAndSaveActivityIsSaved_RefusedWhenTheReductionReachesTheSpend()
        Run(Sub()
                Menu("零售活动定义")
                Dim f = Opened(Of frmqt_hd)()
                ' Picks the 满就减金额 type that the saved row is checked for.
                Press(f, "opthd_mjje")
                Using u As New User()
                    u.On("frmqt_hd_input", Sub(d)
                                               Type_(d, "txthdmc", "满百减十")
                                               Type_(d, "txtmzje", "100")
                                               ' The first save has a reduction of 100 on a spend
                                               ' of 100 and must be refused, since the reduction
                                               ' has to be below the spend; 10 then saves.
                                               Type_(d, "txthdje", "100")
                                               Press(d, "btnsave")
                                               Type_(d, "txthdje", "10")
                                               Press(d, "btnsave")
                                           End Sub)
                    Press(f, "btnadd")
                    ' Only the refusal is expected, because the successful save shows no message.
                    Assert.Equal({"【减免金额】要求小于【满足金额】！"}, u.Messages)
                End Using
                Assert.Equal({"满百减十"}, GridValues(f, "DGV", "活动名称"))
                Assert.Equal(10D, CDec(Read("select 活动金额 from 零售活动 where 活动名称='满百减十' and 活动类型='满就减金额'")))
            End Sub)
    End Sub

    <Fact>
    Public Sub Categories_EachListOfTheMenuKeepsItsOwnCategories()
        Run(Sub()
                ' Each pair is a menu path under 基础数据维护 and the 项目 its categories are stored
                ' under, so each list has to keep its entry apart from the others.
                Dim lists = {({"商品辅助信息", "商品类别"}, "商品"), ({"商品辅助信息", "【微商城】的商品分类"}, "其它属性1"),
                             ({"客户、供应商的辅助信息", "客户类别"}, "客户"), ({"客户、供应商的辅助信息", "供应商类别"}, "供应商"),
                             ({"收入类别"}, "收入"), ({"费用类别"}, "费用")}
                For Each l In lists
                    Using u As New User()
                        ' The handlers follow the windows in order: frmlb adds, frmlb_mc names and
                        ' saves, then frmlb again to close.
                        u.On("frmlb", Sub(f) Press(f, "BtnAdd"))
                        u.On("frmlb_mc", Sub(f)
                                             Type_(f, "TxtMc", l.Item2 & "甲")
                                             Press(f, "BtnSave")
                                         End Sub)
                        u.On("frmlb", Sub(f) Press(f, "Btnclose"))
                        Menu(l.Item1)
                        Assert.Empty(u.Messages)
                    End Using
                Next
                For Each l In lists
                    ' group_concat joins every 类别 of that 项目, so the value equals the one name
                    ' only if nothing else is stored under it and it was saved once.
                    Assert.Equal(l.Item2 & "甲", Read("select group_concat(类别) from 类别 where 项目=@p", l.Item2))
                Next
            End Sub)
    End Sub

    Private Shared Sub TypeName(ByVal f As Form, ByVal name As String)
        ' Used with "" as well, to reach the empty-name refusal.
        Type_(f, "TxtMc", name)
        Press(f, "BtnSave")
    End Sub

    Private Shared Sub Pick(ByVal f As Form, ByVal name As String)
        ' TreeNodeCollection.Find matches a node's Name key, not its Text, and with True searches
        ' child nodes too; Single needs exactly one such node.
        Dim tv = CType(Own(f, "TVLB"), TreeView)
        tv.SelectedNode = tv.Nodes.Find(name, True).Single()
    End Sub

    Private Function Category(ByVal name As String) As String
        ' 类别层次 and 顺序 joined as "层次,顺序", or Nothing when no 商品 category has that name.
        Return CStr(Read("select 类别层次 || ',' || 顺序 from 类别 where 项目='商品' and 类别=@p", name))
    End Function

    <Fact>
    Public Sub Categories_SubcategoryRenameAndDelete_RefuseEmptyRepeatedAndParentWithChildren()
        Run(Sub()
                Using u As New User()
                    ' One Yes is queued, for the question asked before a delete goes ahead.
                    u.Replies.Enqueue("Yes")
                    u.On("frmlb", Sub(f) Press(f, "BtnAdd"))
                    ' The empty name is refused, then 文具 is added as a top category.
                    u.On("frmlb_mc", Sub(f) TypeName(f, ""))
                    u.On("frmlb_mc", Sub(f) TypeName(f, "文具"))
                    u.On("frmlb", Sub(f)
                                      Pick(f, "文具")
                                      ' BtnAdd_Son on the picked 文具 adds 笔 beneath it.
                                      Press(f, "BtnAdd_Son")
                                  End Sub)
                    u.On("frmlb_mc", Sub(f) TypeName(f, "笔"))
                    u.On("frmlb", Sub(f) Press(f, "BtnAdd"))
                    ' A second top category named 文具 must be refused as a repeat.
                    u.On("frmlb_mc", Sub(f) TypeName(f, "文具"))
                    u.On("frmlb", Sub(f)
                                      Pick(f, "文具")
                                      Press(f, "BtnChg")
                                  End Sub)
                    ' 文具 is renamed to 办公用品.
                    u.On("frmlb_mc", Sub(f) TypeName(f, "办公用品"))
                    u.On("frmlb", Sub(f)
                                      Pick(f, "办公用品")
                                      ' Deleting 办公用品 must be refused while 笔 is under it; 笔
                                      ' itself is then deleted.
                                      Press(f, "BtnDel")
                                      Pick(f, "笔")
                                      Press(f, "BtnDel")
                                      Press(f, "Btnclose")
                                  End Sub)
                    Menu("商品辅助信息", "商品类别")
                    ' Questions starting 您确认 are dropped, so only the refusals are compared, in
                    ' the order the steps met them.
                    Assert.Equal({"名称不可以为空！", "类别名称已存在，不可以有重复！", "此类别下还有子类，请先删除子类！"}, u.Messages.Where(Function(m) Not m.StartsWith("您确认")))
                End Using
                ' After the rename no 文具 remains, 笔 is gone, and 办公用品 is kept with 类别层次 1.
                Assert.Null(Category("文具"))
                Assert.Null(Category("笔"))
                Assert.StartsWith("1,", Category("办公用品"))
            End Sub)
    End Sub

    <Fact>
    Public Sub InfoLists_EachItemOfTheMenuKeepsItsOwnList()
        Run(Sub()
                ' Thirteen lists, each a menu path and the 项目 its entries are stored under.
                Dim lists = {({"商品辅助信息", "商品单位"}, "商品单位"), ({"商品辅助信息", "版次"}, "商品版次"), ({"商品辅助信息", "著作"}, "商品著作"),
                             ({"商品辅助信息", "译者"}, "商品译者"), ({"商品辅助信息", "开本"}, "商品开本"), ({"商品辅助信息", "装帧"}, "商品装帧"),
                             ({"商品辅助信息", "读者对象"}, "商品读者对象"), ({"客户、供应商的辅助信息", "信用等级"}, "信用等级"),
                             ({"客户、供应商的辅助信息", "经营范围"}, "经营范围"), ({"客户、供应商的辅助信息", "货款结算方式"}, "货款结算方式"),
                             ({"客户、供应商的辅助信息", "发货方式"}, "发货方式"), ({"业务单据的备注"}, "业务单据的备注"), ({"进货、出货方式"}, "进货出货方式")}
                For Each l In lists
                    Using u As New User()
                        u.On("Frminfo", Sub(f)
                                            ' The new entry goes into the list's blank row, named
                                            ' after its 项目 so each list's entry differs.
                                            NewRow(f, "名称", l.Item2 & "甲")
                                            Press(f, "BtnSave")
                                            Press(f, "Btnclose")
                                        End Sub)
                        Menu(l.Item1)
                        ' One save message is expected for each list.
                        Assert.Equal({"信息已保存！"}, u.Messages)
                    End Using
                Next
                For Each l In lists
                    Assert.Equal(l.Item2 & "甲", Read("select group_concat(类别) from 类别 where 项目=@p", l.Item2))
                Next
                ' The product file offers the units it keeps.
                Menu("商品档案")
                ' Cast(Of String) throws if any item of the units box is not a String.
                Assert.Contains("商品单位甲", CType(Own(Opened(Of FrmDOC)(), "CmbDw"), ComboBox).Items.Cast(Of String)())
            End Sub)
    End Sub

    <Fact>
    Public Sub InfoList_RefusesARepeatedName_AndAPickerHandsBackTheChosenRow()
        Run(Sub()
                Using u As New User()
                    u.On("Frminfo", Sub(f)
                                        NewRow(f, "名称", "甲级")
                                        NewRow(f, "名称", "乙级")
                                        NewRow(f, "名称", "甲级")
                                        ' The repeated 甲级 must stop the first save with a repeat
                                        ' message; blanking it lets the second save go through.
                                        Press(f, "BtnSave")
                                        ' Last takes the repeated row, not the first, so the
                                        ' original 甲级 is kept.
                                        Grid(f).Rows.Cast(Of DataGridViewRow)().Last(Function(r) Text_(r.Cells("名称").Value) = "甲级").Cells("名称").Value = ""
                                        Press(f, "BtnSave")
                                        Press(f, "Btnclose")
                                    End Sub)
                    Menu("客户、供应商的辅助信息", "信用等级")
                    Assert.Equal({"名称:甲级 重复了！", "信息已保存！"}, u.Messages)
                End Using
                ' The blanked row is not saved: only 甲级 and 乙级 remain.
                Assert.Equal("甲级,乙级", Read("select group_concat(类别) from 类别 where 项目='信用等级'"))
                ' The customer file picks a grade from the same list.
                Dim picked As String = Nothing
                Using u As New User()
                    ' The first frmkh handler opens the grade picker; the second reads what the
                    ' picker left in cmbxydj and closes.
                    u.On("frmkh", Sub(k) Press(k, "btnselectxydj"))
                    u.On("Frminfo", Sub(f)
                                        ' Rows(1) is the second row, 乙级 as saved above.
                                        Grid(f).CurrentCell = Grid(f).Rows(1).Cells("名称")
                                        Press(f, "Btnselect")
                                    End Sub)
                    u.On("frmkh", Sub(k)
                                      picked = Own(k, "cmbxydj").Text
                                      Press(k, "Btnclose")
                                  End Sub)
                    Menu("客户信息")
                    ' BtnAdd on the customer search opens the frmkh the handlers answer.
                    Press(Opened(Of frmkh_Find)(), "BtnAdd")
                End Using
                Assert.Equal("乙级", picked)
            End Sub)
    End Sub

    <Fact>
    Public Sub Publishers_AreSavedAndNameTheProductOfTheirBarcode_RefuseARepeatedCode()
        Run(Sub()
                Using u As New User()
                    u.On("Frmcbs", Sub(f)
                                       ' Two rows with code 7-115: the save must refuse the
                                       ' second, and recoding it to 7-020 lets the next save pass.
                                       NewRow(f, "编号", "7-115", "名称", "人民邮电出版社")
                                       NewRow(f, "编号", "7-115", "名称", "另一出版社")
                                       Press(f, "BtnSave")
                                       Grid(f).Rows.Cast(Of DataGridViewRow)().Last(Function(r) Text_(r.Cells("编号").Value) = "7-115").Cells("编号").Value = "7-020"
                                       Press(f, "BtnSave")
                                       Press(f, "Btnclose")
                                   End Sub)
                    Menu("商品辅助信息", "出版社")
                    Assert.Equal({"编号:7-115 重复了！", "信息已保存！"}, u.Messages)
                End Using
                ' The first row keeps 7-115 with its own name.
                Assert.Equal("人民邮电出版社", Read("select 名称 from 出版社信息 where 编号='7-115'"))
                Menu("商品档案")
                Dim d = Opened(Of FrmDOC)()
                ' 9787115123456 is 978 followed by 7-115…, so Enter in the barcode box should fill
                ' the publisher saved under 7-115.
                Enter(d, "TxtTxm", "9787115123456")
                Assert.Equal("人民邮电出版社", Own(d, "Cmbcbs").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub VoucherQuery_ListsAVoucherAddedFromItAndDeletesIt()
        Run(Sub()
                Menu("代金券", "查询代金券")
                Dim f = Opened(Of frmdjj_find)()
                Using u As New User()
                    u.On("frmdjj_add", Sub(d)
                                           Type_(d, "txtmc", "十元券")
                                           Type_(d, "txtjhm", "Q100")
                                           SetValue(d, "NUDje", 10)
                                           Own(d, "cmbsyfs").Text = "单次不找零"
                                           Press(d, "btnadd")
                                       End Sub)
                    ' The report window shown after adding is closed, so the add window can
                    ' return.
                    u.On("frmFrom_Report", Sub(r) Press(r, "Btnclose"))
                    Press(f, "BtnAdd")
                End Using
                Press(f, "BtnFind")
                Assert.Contains("Q100", GridValues(f, "DGV", "券号码"))
                ' The 使用方式 saved for Q100 is read back through Class_djj.
                Assert.Equal("单次不找零", New Class_djj().Get_Jhm_syfs("Q100"))
                Dim row = Grid(f).Rows.Cast(Of DataGridViewRow)().First(Function(r) Text_(r.Cells("券号码").Value) = "Q100")
                ' BtnDel acts on the selected row here, so the selection is cleared and only
                ' Q100's row selected.
                Grid(f).ClearSelection()
                row.Selected = True
                Using u As New User()
                    u.Replies.Enqueue("Yes")
                    Press(f, "BtnDel")
                    ' Only the last message is checked, since the confirm question comes first.
                    Assert.Equal("删除操作完成！", u.Messages.Last())
                End Using
                Assert.Equal(0L, Read("select count(*) from 代金券 where 券号码='Q100'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub VoucherAdd_IssuesARunOfNumbers_RefusesANoughtAmount()
        Run(Sub()
                Using u As New User()
                    u.On("frmdjj_add", Sub(d)
                                           Type_(d, "txtmc", "五元券")
                                           Type_(d, "txtjhm", "A0008")
                                           ' Three vouchers from A0008 with the amount still
                                           ' unset, so the first add must be refused.
                                           SetValue(d, "NUDAddNum", 3)
                                           Own(d, "cmbsyfs").Text = "累计扣款"
                                           Press(d, "btnadd")
                                           SetValue(d, "NUDje", 5)
                                           Press(d, "btnadd")
                                       End Sub)
                    u.On("frmFrom_Report", Sub(r) Press(r, "Btnclose"))
                    Menu("代金券", "手工新增代金券")
                    Assert.Equal({"券金额要求大于0，操作失败！"}, u.Messages)
                End Using
                ' A0008, A0009, A0010: the trailing digits count up and carry into the tens while
                ' the four-digit width stays.
                Assert.Equal("A0008,A0009,A0010", Read("select group_concat(券号码) from (select 券号码 from 代金券 where 名称='五元券' and 金额=5 order by 券号码)"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AutoVoucherActivities_RetailAndTopUpEachKeepTheirOwnActivities()
        Run(Sub()
                ' Each pair is a menu item under 代金券 and the 活动类型 its activities must be stored
                ' with.
                For Each item In {({"零售自动赠送代金券活动"}, "零售赠券"), ({"会员充值自动赠送代金券活动"}, "会员充值赠券")}
                    Menu({"代金券"}.Concat(item.Item1).ToArray())
                    Dim f = Opened(Of frmdjj_zjhd_find)()
                    Using u As New User()
                        u.On("frmdjj_auto_add", Sub(d)
                                                    Type_(d, "txthdmc", item.Item2 & "活动")
                                                    Type_(d, "txtmc", "赠券")
                                                    ' Z has no final digit to count up from, so the
                                                    ' first save is refused; Z001 is accepted.
                                                    Type_(d, "txtjhm", "Z")
                                                    SetValue(d, "NUDje", 5)
                                                    Own(d, "cmbsyfs").Text = "单次不找零"
                                                    Press(d, "Btnsave")
                                                    Type_(d, "txtjhm", "Z001")
                                                    Press(d, "Btnsave")
                                                End Sub)
                        Press(f, "BtnAdd")
                        Assert.Equal({"起始的券号码格式有误，要求最后一位是数字，可以实现递增！"}, u.Messages)
                    End Using
                    Press(f, "BtnFind")
                    ' Blank rows are dropped; each list must show only its own activity, not the
                    ' other type's.
                    Assert.Equal({item.Item2 & "活动"}, GridValues(f, "DGV", "活动名称").Where(Function(x) x <> ""))
                    ' Closed so that the next Opened finds only the next list's window.
                    f.Close()
                Next
                Assert.Equal("零售赠券", Read("select 活动类型 from 赠券活动 where 活动名称='零售赠券活动'"))
                Assert.Equal("会员充值赠券", Read("select 活动类型 from 赠券活动 where 活动名称='会员充值赠券活动'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ShopVoucherActivity_IsSavedAndListed()
        Run(Sub()
                Menu("代金券", "微商城领券活动")
                Dim f = Opened(Of frmdjj_ljhd_find)()
                Using u As New User()
                    u.On("frmdjj_ljhd_add", Sub(d)
                                                Type_(d, "txthdmc", "新人领券")
                                                Type_(d, "txtmc", "新人券")
                                                Type_(d, "txtjhm", "L001")
                                                SetValue(d, "NUDje", 8)
                                                Own(d, "cmbsyfs").Text = "单次不找零"
                                                Press(d, "Btnsave")
                                            End Sub)
                    Press(f, "BtnAdd")
                    ' A successful save shows no message.
                    Assert.Empty(u.Messages)
                End Using
                Press(f, "BtnFind")
                Assert.Contains("新人领券", GridValues(f, "DGV", "活动名称"))
                ' The amount set in NUDje is stored as 8.
                Assert.Equal(8D, CDec(Read("select 金额 from 领券活动 where 活动名称='新人领券'")))
            End Sub)
    End Sub

    <Fact>
    Public Sub TouchScreenProducts_PickedProductsAreSavedInOrderAndShownAgain()
        Run(Sub()
                AddProducts("甲书", "乙书", "丙书")
                Dim shown As List(Of String) = Nothing
                Using u As New User()
                    ' First opening: the pick button, the picker ticks 甲书 and 丙书, then save and
                    ' close.
                    u.On("frmDOC_TouchScreen_SP", Sub(f) Press(f, "btnsp_select"))
                    u.On("frmDoc_Find", Sub(f) PickProducts(f, "甲书", "丙书"))
                    u.On("frmDOC_TouchScreen_SP", Sub(f)
                                                      Press(f, "btnsave")
                                                      f.Close()
                                                  End Sub)
                    Menu("定义触摸屏零售常用类商品")
                    ' The second opening only reads back the list it shows.
                    u.On("frmDOC_TouchScreen_SP", Sub(f)
                                                      shown = GridValues(f, "DGV", "品名")
                                                      f.Close()
                                                  End Sub)
                    Menu("定义触摸屏零售常用类商品")
                    Assert.Equal({"保存操作成功！"}, u.Messages)
                End Using
                ' Compared sorted, so only which products were kept is checked here.
                Assert.Equal({"丙书", "甲书"}.OrderBy(Function(x) x), shown.OrderBy(Function(x) x))
                ' The order saved in 序号 must match the order shown on reopening.
                Assert.Equal(String.Join(",", shown), Read("select group_concat(品名) from (select b.品名 from 常用类 c join bookinfo b on b.bkid=c.bkid where c.名称='常用类' order by c.序号)"))
            End Sub)
    End Sub

    <Fact>
    Public Sub NoCodeProduct_TheChosenProductAndMarginAreKept()
        Run(Sub()
                AddProducts("甲书", "乙书")
                Dim shown As String = Nothing
                Using u As New User()
                    u.On("frmset_wmsp", Sub(f) Press(f, "BtnSelect_sp1"))
                    u.On("frmDoc_Find", Sub(f) PickProducts(f, "乙书"))
                    u.On("frmset_wmsp", Sub(f)
                                            ' The fixed-margin box is ticked with a margin of 20.
                                            CType(Own(f, "chkgdlll"), CheckBox).Checked = True
                                            SetValue(f, "nudmll", 20)
                                            Press(f, "btnsave")
                                            f.Close()
                                        End Sub)
                    Menu("定义无码商品(前台零售--无固定价格)")
                    u.On("frmset_wmsp", Sub(f)
                                            shown = Own(f, "lbspinfo1").Text
                                            f.Close()
                                        End Sub)
                    Menu("定义无码商品(前台零售--无固定价格)")
                    Assert.Equal({"设置已保存!"}, u.Messages)
                End Using
                Assert.Contains("乙书", shown)
                ' The chosen product's bkid, as text, is stored as 无码商品's value.
                Assert.Equal(Read("select cast(bkid as text) from bookinfo where 品名='乙书'"), Read("select 值 from 新系统设置 where 参数名='无码商品'"))
                ' "1" is stored for the ticked fixed-margin box.
                Assert.Equal("1", Read("select 值 from 新系统设置 where 参数名='无码商品的固定利润率'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Customers_AddedFoundChangedAndDeleted_RefuseARepeatedCode()
        Run(Sub()
                Menu("客户信息")
                Dim f = Opened(Of frmkh_Find)()
                Using u As New User()
                    u.On("frmkh", Sub(k)
                                      Type_(k, "Txtbh", "K001")
                                      Type_(k, "TxtMc", "客户一")
                                      Press(k, "BtnAdd")
                                      ' The same code K001 again must be refused.
                                      Type_(k, "Txtbh", "K001")
                                      Type_(k, "TxtMc", "客户二")
                                      Press(k, "BtnAdd")
                                      Press(k, "Btnclose")
                                  End Sub)
                    Press(f, "BtnAdd")
                    Assert.Equal({"客户增加成功！", "客户编号:K001 已存在，增加失败！"}, u.Messages)
                End Using
                Press(f, "BtnFind")
                ' The clicked row is the one BtnLook opens.
                ClickRow(f, "DGV", "客户编号", "K001")
                Using u As New User()
                    u.On("frmkh", Sub(k)
                                      Type_(k, "TxtMc", "客户甲")
                                      Press(k, "BtnChg")
                                      Press(k, "Btnclose")
                                  End Sub)
                    Press(f, "BtnLook")
                End Using
                Assert.Equal("客户甲", Read("select 客户 from 客户信息 where 客户编号='K001'"))
                Press(f, "BtnFind")
                ClickRow(f, "DGV", "客户编号", "K001")
                Using u As New User()
                    u.Replies.Enqueue("Yes")
                    ' Yes confirms the delete.
                    Press(f, "BtnDel")
                End Using
                Assert.Null(Read("select 客户 from 客户信息 where 客户编号='K001'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Customers_ASecondClickOnAColumnHeaderSortsItDescending()
        Run(Sub()
                Menu("客户信息")
                Dim f = Opened(Of frmkh_Find)()
                Using u As New User()
                    u.On("frmkh", Sub(k)
                                      For Each bh In {"K001", "K002"}
                                          Type_(k, "Txtbh", bh)
                                          Type_(k, "TxtMc", "客户" & bh)
                                          Press(k, "BtnAdd")
                                      Next
                                      Press(k, "Btnclose")
                                  End Sub)
                    Press(f, "BtnAdd")
                End Using
                Press(f, "BtnFind")
                Dim dgv = Grid(f)
                ' RowIndex -1 marks the header; the same arguments serve both clicks.
                Dim header = New DataGridViewCellMouseEventArgs(dgv.Columns("客户编号").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                ' The first click sorts ascending, putting K001 first; the second reverses,
                ' putting K002 first.
                For Each expected In {"K001", "K002"}
                    GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", ToolForms.Hidden).Invoke(dgv, {header})
                    Assert.Equal(expected, GridValues(f, "DGV", "客户编号")(0))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Suppliers_AddedFoundAndDeleted_RefuseARepeatedName()
        Run(Sub()
                Menu("供应商信息")
                Dim f = Opened(Of frmgys_Find)()
                Using u As New User()
                    u.On("frmgys", Sub(k)
                                       Type_(k, "Txtbh", "G001")
                                       Type_(k, "TxtMc", "供应商一")
                                       Press(k, "BtnAdd")
                                       Type_(k, "Txtbh", "G002")
                                       ' The same name under a new code must be refused.
                                       Type_(k, "TxtMc", "供应商一")
                                       Press(k, "BtnAdd")
                                       Press(k, "Btnclose")
                                   End Sub)
                    Press(f, "BtnAdd")
                    Assert.Equal({"供应商增加成功！", "供应商名称:供应商一 已存在，增加失败？"}, u.Messages)
                End Using
                ' G002 is never saved.
                Assert.Null(Read("select 供应商 from 供应商信息 where 供应商编号='G002'"))
                Press(f, "BtnFind")
                ClickRow(f, "DGV", "供应商编号", "G001")
                Using u As New User()
                    u.Replies.Enqueue("Yes")
                    Press(f, "BtnDel")
                End Using
                Assert.Null(Read("select 供应商 from 供应商信息 where 供应商编号='G001'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Suppliers_CodeAndNameChanged_CarryTheNewNameToStockRows()
        Run(Sub()
                Menu("供应商信息")
                Dim f = Opened(Of frmgys_Find)()
                Using u As New User()
                    u.On("frmgys", Sub(k)
                                       Type_(k, "Txtbh", "G001")
                                       Type_(k, "TxtMc", "供应商一")
                                       Press(k, "BtnAdd")
                                       Press(k, "Btnclose")
                                   End Sub)
                    Press(f, "BtnAdd")
                End Using
                ' A purchase row naming G001 and its name, inserted straight into 库存动态表, for the
                ' change to carry.
                SystemTests.Exec(Bkdata, "insert into 库存动态表 (业务,单位编号,单位名称) values ('进货单',@a,@b)", "G001", "供应商一")
                Press(f, "BtnFind")
                ClickRow(f, "DGV", "供应商编号", "G001")
                Using u As New User()
                    ' Yes answers the question the change asks.
                    u.Replies.Enqueue("Yes")
                    u.On("frmgys", Sub(k)
                                       Type_(k, "Txtbh", "G002")
                                       Type_(k, "TxtMc", "供应商甲")
                                       Press(k, "BtnChg")
                                       Press(k, "Btnclose")
                                   End Sub)
                    Press(f, "BtnLook")
                End Using
                ' The stock row is found by the new code and carries the new name.
                Assert.Equal("供应商甲", Read("select 单位名称 from 库存动态表 where 单位编号='G002'"))
            End Sub)
    End Sub

    <Fact>
    Public Sub StoresWarehouses_NewWarehousesTakeTheNextOrderOfTheirStore()
        Run(Sub()
                Dim shown As List(Of String) = Nothing
                Using u As New User()
                    u.On("FrmStore_Ck_Jqbh", Sub(f)
                                                 ' 总店 is picked before the first add so both
                                                 ' warehouses go to it; the second add relies on it
                                                 ' staying picked.
                                                 ClickRow(f, "DGV", "名称", "总店")
                                                 Press(f, "BtnCk_Add")
                                             End Sub)
                    u.On("frmlb_mc", Sub(f) TypeName(f, "二号仓库"))
                    u.On("FrmStore_Ck_Jqbh", Sub(f) Press(f, "BtnCk_Add"))
                    u.On("frmlb_mc", Sub(f) TypeName(f, "三号仓库"))
                    u.On("FrmStore_Ck_Jqbh", Sub(f)
                                                 shown = GridValues(f, "DGVCK", "名称")
                                                 f.Close()
                                             End Sub)
                    Menu("管理门店信息及所属的仓库和机器")
                    Assert.Empty(u.Messages)
                End Using
                ' The existing 总店仓库 first, then the new ones in the order added.
                Assert.Equal({"总店仓库", "二号仓库", "三号仓库"}, shown)
                ' The new warehouses take 顺序 2 and 3.
                Assert.Equal(2L, Read("select 顺序 from 仓库信息 where 名称='二号仓库' and 门店名称='总店'"))
                Assert.Equal(3L, Read("select 顺序 from 仓库信息 where 名称='三号仓库' and 门店名称='总店'"))
            End Sub)
    End Sub

    ''' <summary>A store renamed, then its machine renumbered, carry its wholesale documents and payments with them.</summary>
    <Fact>
    Public Sub StoresWarehouses_RenamesReachWholesaleDocumentsAndPayments()
        Run(Sub()
                ' Rows for store 总店 and machine 01 in the wholesale and payment tables.
                ToolForms.ReadOne(Bkdata, "insert into 批发总表 (单据编号,门店名称,机器编号) values ('PF1','总店','01')")
                ToolForms.ReadOne(Bkdata, "insert into 付款单 (单据编号,门店名称,机器编号) values ('FK1','总店','01')")
                Using u As New User()
                    u.On("FrmStore_Ck_Jqbh", Sub(f)
                                                 ClickRow(f, "DGV", "名称", "总店")
                                                 Press(f, "BtnStore_Chg")
                                             End Sub)
                    u.On("Frmlb_jq", Sub(f) TypeName(f, "一店"))
                    u.On("FrmStore_Ck_Jqbh", Sub(f)
                                                 ' After the rename the store is found under its new
                                                 ' name 一店.
                                                 ClickRow(f, "DGV", "名称", "一店")
                                                 ClickRow(f, "DGVJQ", "机器编号", "01")
                                                 Press(f, "BtnJq_Chg")
                                             End Sub)
                    u.On("Frmlb_jqbh", Sub(f)
                                           Type_(f, "TxtJqbh", "02")
                                           Press(f, "BtnSave")
                                       End Sub)
                    u.On("FrmStore_Ck_Jqbh", Sub(f) f.Close())
                    Menu("管理门店信息及所属的仓库和机器")
                    Assert.Empty(u.Messages)
                End Using
                ' Both tables must carry the new store name and the new machine number.
                Assert.Equal({"一店", "02", "一店", "02"}, {Read("select 门店名称 from 批发总表"), Read("select 机器编号 from 批发总表"), Read("select 门店名称 from 付款单"), Read("select 机器编号 from 付款单")})
            End Sub)
    End Sub

    <Fact>
    Public Sub PaymentMethods_SaveOnTheFirstTry_RefuseWithoutCash()
        Run(Sub()
                Using u As New User()
                    u.On("frmjsfs", Sub(f)
                                        NewRow(f, "名称", "银行转帐")
                                        ' 银行转帐 saves on the first press.
                                        Press(f, "BtnSave")
                                        ' With 现金 blanked the save must be refused.
                                        Grid(f).Rows.Cast(Of DataGridViewRow)().First(Function(r) Text_(r.Cells("名称").Value) = "现金").Cells("名称").Value = ""
                                        Press(f, "BtnSave")
                                        Press(f, "Btnclose")
                                    End Sub)
                    Menu("结算方式")
                    Assert.Equal({"信息已保存！", "结算方式里缺少: 现金 ,这个不可以缺少的,请在表格内添加!"}, u.Messages)
                End Using
                Assert.NotNull(Read("select 顺序 from 结算方式 where 名称='银行转帐'"))
                ' 现金 is still stored after the refused save.
                Assert.NotNull(Read("select 顺序 from 结算方式 where 名称='现金'"))
            End Sub)
    End Sub

    ''' <summary>Two methods' names swapped in one save: each record follows its own method to the new name.</summary>
    <Fact>
    Public Sub PaymentMethods_SwappedNamesKeepEachRecordsMethod()
        Run(Sub()
                ' The record with amount 1 uses 微信代金券, the one with amount 2 uses 会员积分.
                Read("insert into 出入金记录 (结算方式,金额) values ('微信代金券',1),('会员积分',2)")
                Using u As New User()
                    u.On("frmjsfs", Sub(f)
                                        Dim a = Grid(f).Rows.Cast(Of DataGridViewRow)().First(Function(r) Text_(r.Cells("名称").Value) = "微信代金券")
                                        Dim b = Grid(f).Rows.Cast(Of DataGridViewRow)().First(Function(r) Text_(r.Cells("名称").Value) = "会员积分")
                                        ' Both names are swapped before a single save.
                                        a.Cells("名称").Value = "会员积分"
                                        b.Cells("名称").Value = "微信代金券"
                                        Press(f, "BtnSave")
                                        Press(f, "Btnclose")
                                    End Sub)
                    Menu("结算方式")
                End Using
                ' Ordered by amount, record 1 now reads 会员积分 and record 2 微信代金券, so each record
                ' followed its own method rather than both ending under one name.
                Assert.Equal("会员积分;微信代金券", Read("select group_concat(结算方式,';') from (select 结算方式 from 出入金记录 order by 金额)"))
            End Sub)
    End Sub

    ''' <summary>
    ''' 商品查询 > 表格式录入商品: the 库存下限 and 库存上限 typed into a row are saved each in its own
    ''' column.
    ''' </summary>
    <Fact>
    Public Sub TableInput_StockLimitsAreSavedInTheirOwnColumns()
        Run(Sub()
                AddProducts("甲书")
                Menu("商品查询")
                Dim f = Opened(Of frmDoc_Find)()
                Using u As New User()
                    u.On("frmdoc_table_input", Sub(w)
                                                   Own(w, "UC_find_windows_sp1").Controls.Find("Txttxm", True).Single().Text = "690000000000"
                                                   Press(w, "BtnFind")
                                                   Dim g = Grid(w)
                                                   Dim row = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) Text_(r.Cells("品名").Value) = "甲书")
                                                   For Each c In {({"库存下限", "5"}), ({"库存上限", "50"})}
                                                       g.CurrentCell = row.Cells(c(0))
                                                       ' BeginEdit(True) opens the cell's editor with its
                                                       ' text selected, and writing to EditingControl
                                                       ' stands for typing.
                                                       g.BeginEdit(True)
                                                       g.EditingControl.Text = c(1)
                                                   Next
                                                   ' Moving to 品名 commits the last edit before the
                                                   ' save.
                                                   g.CurrentCell = row.Cells("品名")
                                                   u.Replies.Enqueue("Yes")
                                                   Press(w, "BtnSave")
                                                   w.Close()
                                               End Sub)
                    Dim tools = CType(Own(f, "ContextMenuStripTool"), ContextMenuStrip)
                    tools.Items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text.Contains("表格式录入商品")).PerformClick()
                End Using
                ' 5 must land in 库存下限 and 50 in 库存上限, not the other way round.
                Assert.Equal(5D, CDec(Read("select 库存下限 from bookinfo where 品名='甲书'")))
                Assert.Equal(50D, CDec(Read("select 库存上限 from bookinfo where 品名='甲书'")))
            End Sub)
    End Sub
End Class
