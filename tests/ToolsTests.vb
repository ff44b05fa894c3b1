Imports System.IO
Imports WindowsApplication1

''' <summary>
''' 002's 工具 menu, each job from frmmain's own menu item as the user runs it,
''' behind the permission dialog the jobs open, then the rules those jobs rest on.
''' </summary>
Public Class ToolsTests
    ''' <summary>
    ''' Both paths come from SystemTests, so every Exec, Count and ReadOne here works on the same
    ''' system and main data files that the program started by Program002.StartMain uses. Each test
    ''' calls TestData.ResetDataFiles before it writes any row.
    ''' </summary>
    Private Shared ReadOnly SysMdb As String = SystemTests.SysMdb
    Private Shared ReadOnly MainMdb As String = SystemTests.MainMdb

    ''' <summary>
    ''' Wraps the table name in square brackets so a name made of Chinese characters passes as one
    ''' identifier. The single count(*) value is converted with CLng, which is why every comparison
    ''' against this result uses a Long literal such as 0L or 1L.
    ''' </summary>
    Private Shared Function Count(ByVal file As String, ByVal table As String) As Long
        Return CLng(ToolForms.ReadOne(file, "select count(*) from [" & table & "]"))
    End Function

    ''' <summary>工具 > 软件异常退出时没保存的单据: a document left by a crash is listed and can be deleted.</summary>
    <Fact>
    Public Sub UnsavedDocuments_AreListedAndDeleted()
        ' The reset comes before the insert, so the grid's Single() below sees only this one row
        ' and no row left behind by another test.
        TestData.ResetDataFiles()
        ' One row written straight into 临时单据 of the system file gives the window something to
        ' list. Its 业务类型 value 批发单 is what the grid assertion looks for.
        SystemTests.Exec(SysMdb, "insert into [临时单据] ([生成日期],[仓库],[数量],[bkid],[业务类型]) values ('2024-03-01 10:00:00','总店仓库',2,1,'批发单')")
        Dim f = Program002.StartMain()
        Try
            Program002.ClickMenu(f, "工具", "软件异常退出时没保存的单据")
            ' The menu click opens the window itself; Opened(Of frmabort) only fetches the
            ' instance the click left open.
            Dim w = SystemTests.Opened(Of frmabort)()
            Dim grid = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
            ' Single() fails on zero rows and on two or more, so this checks both that the row is
            ' listed and that nothing else is.
            Assert.Equal("批发单", grid.Rows.Cast(Of DataGridViewRow)().Single().Cells("业务类型").Value)
            ' Setting CurrentCell is how the row to delete is chosen; Btndel acts on that row.
            grid.CurrentCell = grid.Rows(0).Cells("业务类型")
            ' The queued "Yes" answers the confirmation that Btndel raises. The queue is filled
            ' before the click so the answer is already there when the question comes up.
            Using u As New User()
                u.Replies.Enqueue("Yes")
                ToolForms.Click(w, "Btndel")
            End Using
            ' Checked in the file rather than in the grid, so the delete has to reach the
            ' database.
            Assert.Equal(0L, Count(SysMdb, "临时单据"))
            ' The window is closed inside Try, while the main window is closed in Finally whether
            ' or not an assertion failed.
            w.Close()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 工具 > 软件异常退出时没保存的单据: two documents left at the same second, of two business
    ''' types; deleting the one selected keeps the other.
    ''' </summary>
    <Fact>
    Public Sub UnsavedDocuments_DeletingOneKeepsAnotherOfTheSameTime()
        TestData.ResetDataFiles()
        ' Both rows share the same 生成日期 down to the second and differ in bkid, 数量 and 业务类型. A
        ' delete that matched on the time alone would remove both rows and fail the check below.
        SystemTests.Exec(SysMdb, "insert into [临时单据] ([生成日期],[仓库],[数量],[bkid],[业务类型]) values ('2024-03-01 10:00:00','总店仓库',2,1,'批发单'),('2024-03-01 10:00:00','总店仓库',3,2,'采购单')")
        Dim f = Program002.StartMain()
        Try
            Program002.ClickMenu(f, "工具", "软件异常退出时没保存的单据")
            Dim w = SystemTests.Opened(Of frmabort)()
            Dim grid = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
            ' The row is picked by its 业务类型 value rather than by index, since the test does not
            ' fix the order in which the grid lists the two rows.
            grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("业务类型").Value) = "批发单").Cells("业务类型")
            Using u As New User()
                u.Replies.Enqueue("Yes")
                ToolForms.Click(w, "Btndel")
            End Using
            ' group_concat joins the 业务类型 of every remaining row into one string. The single value
            ' "采购单" therefore means exactly one row is left, and it is the one that was not
            ' selected.
            Assert.Equal("采购单", ToolForms.ReadOne(SysMdb, "select group_concat(业务类型) from 临时单据"))
            w.Close()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>工具 > 清除所有表格的格式设置: behind the password and the question, every saved grid layout is removed.</summary>
    <Fact>
    Public Sub ClearGridLayouts_RemovesEverySavedLayout()
        TestData.ResetDataFiles()
        ' Saved grid layouts live in col_order.mdb in the program folder, not in the system or
        ' main data file.
        Dim layouts = Path.Combine(Application.StartupPath, "col_order.mdb")
        ' One row goes into each of 列顺序表 and 表字体, both under the same 表名, so the checks below
        ' cover the column layout and the font table alike.
        SystemTests.Exec(layouts, "insert into [列顺序表] ([表名],[列名称],[列宽度]) values ('frmkh_Find.DGV','客户','120')")
        SystemTests.Exec(layouts, "insert into [表字体] ([表名],[大小],[字体名]) values ('frmkh_Find.DGV',12,'宋体')")
        Dim f = Program002.StartMain()
        Try
            ' Replies are taken in the order the prompts appear: SystemTests.Password answers the
            ' password dialog first, then "Yes" answers the question. Both are queued before the
            ' menu click.
            Using u As New User()
                SystemTests.Password(u)
                u.Replies.Enqueue("Yes")
                Program002.ClickMenu(f, "工具", "清除所有表格的格式设置")
                ' Messages keeps every message the program showed inside this scope; only the last
                ' one is the job's result.
                Assert.Equal("操作成功！", u.Messages.Last())
            End Using
            Assert.Equal(0L, Count(layouts, "列顺序表"))
            Assert.Equal(0L, Count(layouts, "表字体"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 工具 > 删除所有记忆的客户单价, …的供应商单价, 删除所有分店的价格: each empties its own table
    ''' once confirmed; answering No keeps it.
    ''' </summary>
    <Fact>
    Public Sub RememberedPrices_EachItemEmptiesItsTable()
        TestData.ResetDataFiles()
        ' Puts one row in each of the three tables the loop below empties, so every item starts
        ' from a count of 1.
        SystemTests.Exec(MainMdb, "insert into [book批发折扣] ([bkid],[客户编号],[折扣]) values (1,'K01',0.8)")
        SystemTests.Exec(MainMdb, "insert into [book进货折扣] ([bkid],[供应商编号],[折扣]) values (1,'G01',0.6)")
        SystemTests.Exec(MainMdb, "insert into [分店价格表] ([bkid],[门店名称],[零售折扣]) values (1,'分店',0.9)")
        Dim f = Program002.StartMain()
        Try
            ' Each pair is a menu caption and the table that item is expected to empty. The three
            ' items run one after another against the same main window.
            For Each item In {({"删除所有记忆的客户单价", "book批发折扣"}), ({"删除所有记忆的供应商单价", "book进货折扣"}), ({"删除所有分店的价格", "分店价格表"})}
                Using u As New User()
                    ' First pass: the password is answered but no reply is queued for the
                    ' question. The question is therefore left unconfirmed, and the table must
                    ' still hold its row afterwards.
                    SystemTests.Password(u)
                    Program002.ClickMenu(f, "工具", item(0))
                    Assert.Equal(1L, Count(MainMdb, item(1)))
                    ' Second pass on the same item: the password again, then "Yes". After it the
                    ' item reports 操作成功！ and the count drops from 1 to 0.
                    SystemTests.Password(u)
                    u.Replies.Enqueue("Yes")
                    Program002.ClickMenu(f, "工具", item(0))
                    Assert.Equal("操作成功！", u.Messages.Last())
                End Using
                Assert.Equal(0L, Count(MainMdb, item(1)))
            Next
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>移出单据 of one customer's sales: that customer's receipts go into the file, another customer's stay.</summary>
    <Fact>
    Public Sub MoveOut_OfOneCustomer_TakesItsReceiptsOnly()
        TestData.ResetDataFiles()
        For Each k In {"K1", "K2"}
            ' Adds two receipts on the same January date that differ only in the customer code in
            ' 单位类型_单位编号 (K1 or K2). Their document numbers, SKK1 and SKK2, are built from that
            ' code.
            SystemTests.Exec(MainMdb, "insert into [收款单] ([单据编号],[日期],[单位类型],[单位类型_单位编号]) values (@a,'2024-01-05 09:00:00','客户',@b)", "SK" & k, k)
        Next
        Dim f = Program002.StartMain()
        ' Declared outside Try so that Finally can delete the file the move created even when an
        ' assertion fails.
        Dim movedTo As String = Nothing
        Try
            Using u As New User()
                SystemTests.Password(u)
                Program002.ClickMenu(f, "工具", "移出单据、删除单据")
                Dim w = SystemTests.Opened(Of frmMoveORDel_DJ)()
                ' The range runs from 1 January to 23:59:59 on 31 January. Both 5 January receipts
                ' fall inside it, so only the customer choice separates them.
                CType(ToolForms.Ctl(w, "DTPrq1"), DateTimePicker).Value = #1/1/2024#
                CType(ToolForms.Ctl(w, "DTPrq2"), DateTimePicker).Value = #1/31/2024 11:59:59 PM#
                ' Checking chkpfd with cmbkh set to K1 narrows the move to that customer's
                ' documents, and SKK2 must stay in the main file.
                CType(ToolForms.Ctl(w, "chkpfd"), CheckBox).Checked = True
                ToolForms.Ctl(w, "cmbkh").Text = "K1"
                u.Replies.Enqueue("Yes")
                ToolForms.Click(w, "btnmove")
                ' The last line of the final message is the new file's path. Backslashes are
                ' turned into forward slashes before the file is opened or deleted.
                movedTo = u.Messages.Last().Split({vbCrLf}, StringSplitOptions.None).Last().Replace("\", "/")
                w.Close()
            End Using
            ' group_concat over each file shows the main file keeps only SKK2 and the moved file
            ' holds only SKK1.
            Assert.Equal("SKK2", ToolForms.ReadOne(MainMdb, "select group_concat(单据编号) from 收款单"))
            Assert.Equal("SKK1", ToolForms.ReadOne(movedTo, "select group_concat(单据编号) from 收款单"))
        Finally
            Program002.CloseMain(f)
            If movedTo IsNot Nothing AndAlso File.Exists(movedTo) Then File.Delete(movedTo)
        End Try
    End Sub

    ''' <summary>
    ''' 工具 > 移出单据、删除单据: the expenses of the chosen dates go into a new file and leave the
    ''' main file; 移回单据 with that file brings them back.
    ''' </summary>
    <Fact>
    Public Sub MoveOut_ThenMoveBack_RestoresTheDocuments()
        TestData.ResetDataFiles()
        ' FY001 falls in January and FY002 in February; with the range set below to January, only
        ' FY001 is moved.
        SystemTests.Exec(MainMdb, "insert into [费用支出] ([单据编号],[日期],[门店名称],[金额]) values ('FY001','2024-01-05 09:00:00','总店',50)")
        SystemTests.Exec(MainMdb, "insert into [费用支出] ([单据编号],[日期],[门店名称],[金额]) values ('FY002','2024-02-05 09:00:00','总店',70)")
        Dim f = Program002.StartMain()
        Dim movedTo As String = Nothing
        Try
            Using u As New User()
                SystemTests.Password(u)
                Program002.ClickMenu(f, "工具", "移出单据、删除单据")
                Dim w = SystemTests.Opened(Of frmMoveORDel_DJ)()
                CType(ToolForms.Ctl(w, "DTPrq1"), DateTimePicker).Value = #1/1/2024#
                CType(ToolForms.Ctl(w, "DTPrq2"), DateTimePicker).Value = #1/31/2024 11:59:59 PM#
                ' chkfyzc is the only document kind checked, so the move takes expenses and
                ' nothing else.
                CType(ToolForms.Ctl(w, "chkfyzc"), CheckBox).Checked = True
                u.Replies.Enqueue("Yes")
                ToolForms.Click(w, "btnmove")
                ' The final message is split on vbCrLf. Its first line is the completion text and
                ' its third line (index 2) is the new file's path; the second line is not checked.
                Dim done = u.Messages.Last().Split({vbCrLf}, StringSplitOptions.None)
                Assert.Equal("移出操作完成！", done(0))
                ' Kept with the backslashes as reported, because the file window for 移回单据 receives
                ' it in that form. Direct reads and the final delete use the slash form.
                movedTo = done(2)
                w.Close()
            End Using
            Assert.Equal("FY002", ToolForms.ReadOne(MainMdb, "select group_concat(单据编号) from 费用支出"))
            Assert.Equal("FY001", ToolForms.ReadOne(movedTo.Replace("\", "/"), "select group_concat(单据编号) from 费用支出"))

            Using u As New User()
                SystemTests.Password(u)
                ' Runs when FrmFrom_Select_file opens during the menu click: it types the moved
                ' file's path and presses BtnSave, which is how the file to bring back is chosen.
                u.On("FrmFrom_Select_file", SystemTests.Guard(Sub(w)
                                                ToolForms.Ctl(w, "TxtPath_Filename").Text = movedTo
                                                ToolForms.Click(w, "BtnSave")
                                            End Sub))
                Program002.ClickMenu(f, "工具", "移回单据")
                Assert.Equal("移回单据成功！", u.Messages.Last())
            End Using
            ' Reading 金额 back as 50 shows FY001 returned with its amount, not only its number.
            Assert.Equal(50D, Convert.ToDecimal(ToolForms.ReadOne(MainMdb, "select 金额 from 费用支出 where 单据编号=@p", "FY001")))
        Finally
            Program002.CloseMain(f)
            If movedTo IsNot Nothing Then File.Delete(movedTo.Replace("\", "/"))
        End Try
    End Sub

    ''' <summary>
    ''' 工具 > 系统重建 and 清空所有数据 end the program with End once done, so they are run up to
    ''' their last question: behind the password, answering No leaves every row in place.
    ''' </summary>
    <Fact>
    Public Sub RebuildAndClearAll_NoAtTheLastQuestionKeepsTheData()
        TestData.ResetDataFiles()
        ' This one expense row is the data that must survive both jobs below.
        SystemTests.Exec(MainMdb, "insert into [费用支出] ([单据编号],[日期],[金额]) values ('FY001','2024-01-05 09:00:00',50)")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                SystemTests.Password(u)
                ' Drives the rebuild window to its end: btnok starts the job and raises the last
                ' question, and btnclose closes the window afterwards.
                u.On("Frmsys_re_Creat", SystemTests.Guard(Sub(w)
                                            ToolForms.Click(w, "btnok")
                                            ToolForms.Click(w, "btnclose")
                                        End Sub))
                Program002.ClickMenu(f, "工具", "系统重建")
                ' No reply is queued, so the question goes unconfirmed. Single() also shows it was
                ' the only message the rebuild produced.
                Assert.StartsWith("确认现在要开始重建系统吗？", u.Messages.Single())
            End Using
            Using u As New User()
                SystemTests.Password(u)
                ' The second job gets a fresh User scope, so its messages are counted apart from
                ' the rebuild's.
                Program002.ClickMenu(f, "工具", "清空所有数据")
                Assert.StartsWith("您确认要清空所有数据吗？", u.Messages.Single())
            End Using
            ' The row is still there after both jobs, so neither of them emptied 费用支出.
            Assert.Equal(1L, Count(MainMdb, "费用支出"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>工具 > 系统重建 whose last table cannot be emptied (a database error) leaves the tables it emptied before as they were.</summary>
    <Fact>
    Public Sub Rebuild_FailedStepKeepsTheData()
        TestData.ResetDataFiles()
        SystemTests.Exec(MainMdb, "insert into [费用支出] ([单据编号],[日期],[金额]) values ('FY001','2024-01-05 09:00:00',50)")
        ' Dropping 图书预订明细表 makes the rebuild's step on that table fail with a database error.
        SystemTests.Exec(MainMdb, "drop table [图书预订明细表]")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                SystemTests.Password(u)
                ' This time the last question is confirmed, so the rebuild runs on until the
                ' missing table stops it.
                u.Replies.Enqueue("Yes")
                u.On("Frmsys_re_Creat", SystemTests.Guard(Sub(w)
                                            ToolForms.Click(w, "btnok")
                                            ToolForms.Click(w, "btnclose")
                                        End Sub))
                Program002.ClickMenu(f, "工具", "系统重建")
                Assert.StartsWith("系统重建失败！", u.Messages.Last())
            End Using
            ' A count of 1 means the expense row, in a table handled before the failing step, is
            ' back as it was.
            Assert.Equal(1L, Count(MainMdb, "费用支出"))
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>工具 > 商品批量更改、打印标签: goods chosen in the goods list are printed as labels.</summary>
    <Fact>
    Public Sub Labels_ChosenGoodsArePrinted()
        TestData.ResetDataFiles()
        ' Adds a single good named 语文; the printed file is later searched for that name.
        SystemTests.Exec(MainMdb, "insert into [bookinfo] ([bkid],[品名],[条形码],[单价]) values (1,'语文','9787000000001',20)")
        Dim printout = Path.Combine(Application.StartupPath, "printout")
        ' Files already in printout are counted first, since earlier runs may have left some
        ' there; the check below expects exactly one more.
        Dim before = If(Directory.Exists(printout), Directory.GetFiles(printout).Length, 0)
        Dim f = Program002.StartMain()
        Try
            Program002.ClickMenu(f, "工具", "商品批量更改、打印标签")
            Dim w = SystemTests.Opened(Of frmDOC_Tool)()
            Using u As New User()
                ' The find window opens from btnsp_select. BtnFind lists the goods, the first row
                ' is ticked in 选取, and BtnSelect_Sp_2 hands the ticked goods back to frmDOC_Tool.
                u.On("frmDoc_Find", SystemTests.Guard(Sub(find)
                                        ToolForms.Click(find, "BtnFind")
                                        CType(ToolForms.Ctl(find, "DGV"), DataGridView).Rows(0).Cells("选取").Value = True
                                        ToolForms.Click(find, "BtnSelect_Sp_2")
                                    End Sub))
                ToolForms.Click(w, "btnsp_select")
                Assert.Equal("语文", CType(ToolForms.Ctl(w, "DGV"), DataGridView).Rows(0).Cells("品名").Value)
                ' Registered after the goods are chosen and before the print button, so it answers
                ' the frmprndj window that BtnPrnSpbq opens by pressing btnprn.
                u.On("frmprndj", SystemTests.Guard(Sub(prn) ToolForms.Click(prn, "btnprn")))
                ToolForms.Click(w, "BtnPrnSpbq")
                ' An empty message list means the print ran without any warning or error.
                Assert.Empty(u.Messages)
            End Using
            ' The newest file by last write time is taken as this print's output.
            Dim printed = Directory.GetFiles(printout).OrderBy(Function(p) File.GetLastWriteTime(p)).Last()
            Assert.Equal(before + 1, Directory.GetFiles(printout).Length)
            Assert.Contains("语文", File.ReadAllText(printed))
            w.Close()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' 工具 > 导入早期7.xx旧版软件里的数据: behind the password the import refuses to run over a
    ''' database that already holds goods.
    ''' </summary>
    <Fact>
    Public Sub OldVersionImport_RefusedOverExistingGoods()
        TestData.ResetDataFiles()
        ' A single bookinfo row is enough for the import to find goods already present.
        SystemTests.Exec(MainMdb, "insert into [bookinfo] ([bkid],[品名]) values (1,'语文')")
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                SystemTests.Password(u)
                u.On("FrmSet_In_old_mdb", SystemTests.Guard(Sub(w)
                                              ' The test checks the caption of BtnCls_All_Data
                                              ' before pressing btnStartIn and then closing the
                                              ' window.
                                              Assert.Equal("点击清空所有数据", ToolForms.Ctl(w, "BtnCls_All_Data").Text)
                                              ToolForms.Click(w, "btnStartIn")
                                              ToolForms.Click(w, "btnclose")
                                          End Sub))
                Program002.ClickMenu(f, "工具", "导入早期7.xx旧版软件里的数据")
                ' Single() shows the refusal is the only message, so nothing was imported
                ' alongside it.
                Assert.StartsWith("当前数据库里已经有数据了，不能再导入！", u.Messages.Single())
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    ''' <summary>
    ''' One 批量导入数据 item with a workbook of one row under the given headers (the columns the
    ''' importer reads): the file is chosen in the program's file window and the import confirmed.
    ''' Returns the program's messages.
    ''' </summary>
    Private Shared Function Import(ByVal item As String, ByVal headers As String, ByVal values As Dictionary(Of String, String), Optional ByVal itemChoice As String = Nothing, Optional ByVal firstColumn As Integer = 0) As List(Of String)
        ' A new GUID in the name gives each call its own workbook in the temp folder; Finally
        ' deletes it.
        Dim workbook = Path.Combine(Path.GetTempPath(), "import_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim book As New NPOI.XSSF.UserModel.XSSFWorkbook()
        Dim sheet = book.CreateSheet("Sheet1")
        ' Headers are split on single spaces, so no header name may contain one. Their order gives
        ' the column order in the sheet.
        Dim names = headers.Split(" "c)
        Dim head = sheet.CreateRow(0)
        Dim row = sheet.CreateRow(1)
        ' Row 0 gets the headers and row 1 the values; a header missing from values gets an empty
        ' cell. firstColumn shifts both rows to the right: with 1, the first header lands in
        ' column B and column A stays empty.
        For c = 0 To names.Length - 1
            head.CreateCell(c + firstColumn).SetCellValue(names(c))
            row.CreateCell(c + firstColumn).SetCellValue(If(values.ContainsKey(names(c)), values(names(c)), ""))
        Next
        Using fs = File.Create(workbook)
            book.Write(fs)
        End Using
        ' The data reset comes after the workbook is written and before the program starts, so
        ' every import begins from the same data.
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                u.On("FrmFrom_Select_file", SystemTests.Guard(Sub(w)
                                                ToolForms.Ctl(w, "TxtPath_Filename").Text = workbook
                                                ToolForms.Click(w, "BtnSave")
                                            End Sub))
                ' Some items open a further window before reading. When that window's name is
                ' given, it is answered by pressing BtnSave.
                If itemChoice IsNot Nothing Then u.On(itemChoice, SystemTests.Guard(Sub(w) ToolForms.Click(w, "BtnSave")))
                ' The queued "Yes" answers the confirmation before the import runs.
                u.Replies.Enqueue("Yes")
                ' The menu path has three levels: 工具, then 批量导入数据, then the item.
                Program002.ClickMenu(f, "工具", "批量导入数据", item)
                ' Returned from inside the Using block; Finally still runs afterwards, closing the
                ' main window and deleting the workbook.
                Return u.Messages
            End Using
        Finally
            Program002.CloseMain(f)
            File.Delete(workbook)
        End Try
    End Function

    ''' <summary>工具 > 批量导入数据 > 从excel文件导入商品信息: a workbook's goods become goods of the program.</summary>
    <Fact>
    Public Sub ImportGoods_FromAWorkbook()
        ' Only 条形码, 品名, 单价 and 单位 get values, while every other header is present with an empty
        ' cell. frmdoc_in_out_item_select is the extra window this item opens.
        Dim said = Import("从excel文件导入商品信息",
            "条形码 品名 类别 单位 单价 出版社 著作 供应商 进货折扣 零售折扣 会员折扣 批发折扣1 批发折扣2 批发折扣3 批发折扣4 最低零售折扣 最低批发折扣 库存下限 库存提醒 库位 提成点数 积分商品 限购商品 限购数量 套装书 期刊 开本 版次 装帧 页数 译者 读者对象 商品简介 微商城分类 导入单据的数量 导入单据的折扣 退货日期",
            New Dictionary(Of String, String) From {{"条形码", "9787000000001"}, {"品名", "语文"}, {"单价", "20"}, {"单位", "本"}},
            "frmdoc_in_out_item_select")
        Assert.Contains("导入操作完成，共读取到1 个商品，导入成功了 1 个商品!", said)
        ' Read back by 品名 through a parameter, a price of 20 shows the cell's text reached
        ' bookinfo as a number.
        Assert.Equal(20D, Convert.ToDecimal(ToolForms.ReadOne(MainMdb, "select 单价 from bookinfo where 品名=@p", "语文")))
    End Sub

    ''' <summary>工具 > 批量导入数据 > 从excel文件导入客户信息: a workbook's customer becomes a customer.</summary>
    <Fact>
    Public Sub ImportCustomers_FromAWorkbook()
        Dim said = Import("从excel文件导入客户信息",
            "客户编号 客户 类别 联系人 电话 手机 传真 email http qq 邮编 地址 开户行1 开户行2 开户行3 开户行4 帐号1 帐号2 帐号3 帐号4 税号 欠款期限 欠款上限 货款结算方式 发货方式 经营范围 信用等级 单价取值 优先使用记忆的单价 备注",
            New Dictionary(Of String, String) From {{"客户编号", "K01"}, {"客户", "书店"}, {"电话", "0571-1234"}})
        Assert.Contains("导入操作完成，共读取到1 个客户，导入成功了 1 个客户!", said)
        Assert.Equal("0571-1234", ToolForms.ReadOne(MainMdb, "select 电话 from 客户信息 where 客户编号=@p", "K01"))
    End Sub

    ''' <summary>A customer's quote in its text and its pricing tier 批发折扣3 come in as written.</summary>
    <Fact>
    Public Sub ImportCustomers_KeepTheirPricingTierAndAQuoteInTheirText()
        Dim said = Import("从excel文件导入客户信息",
            "客户编号 客户 类别 联系人 电话 手机 传真 email http qq 邮编 地址 开户行1 开户行2 开户行3 开户行4 帐号1 帐号2 帐号3 帐号4 税号 欠款期限 欠款上限 货款结算方式 发货方式 经营范围 信用等级 单价取值 优先使用记忆的单价 备注",
            New Dictionary(Of String, String) From {{"客户编号", "K01"}, {"客户", "书店"}, {"传真", "0571'1234"}, {"单价取值", "批发折扣3"}})
        Assert.Contains("导入操作完成，共读取到1 个客户，导入成功了 1 个客户!", said)
        Assert.Equal("批发折扣3", ToolForms.ReadOne(MainMdb, "select 单价取值 from 客户信息 where 传真=@p", "0571'1234"))
    End Sub

    ''' <summary>A workbook whose rows all lack a supplier code reads no supplier, and nothing is imported.</summary>
    <Fact>
    Public Sub ImportSuppliers_RowsWithoutACodeReadNoSupplier()
        Dim said = Import("从excel文件导入供应商信息",
            "供应商编号 供应商 类别 联系人 电话 手机 传真 email http qq 邮编 地址 开户行1 开户行2 开户行3 开户行4 帐号1 帐号2 帐号3 帐号4 税号 付款期限 货款结算方式 发货方式 经营范围 信用等级 备注",
            New Dictionary(Of String, String) From {{"供应商", "出版社"}})
        Assert.Equal("没能读取到供应商，导入失败！", said.Last())
        Assert.Equal(0L, ToolForms.ReadOne(MainMdb, "select count(*) from 供应商信息"))
    End Sub

    ''' <summary>The same import from a sheet whose table starts in column B: each value stays under its header.</summary>
    <Fact>
    Public Sub ImportCustomers_FromASheetStartingInColumnB()
        Dim said = Import("从excel文件导入客户信息",
            "客户编号 客户 类别 联系人 电话 手机 传真 email http qq 邮编 地址 开户行1 开户行2 开户行3 开户行4 帐号1 帐号2 帐号3 帐号4 税号 欠款期限 欠款上限 货款结算方式 发货方式 经营范围 信用等级 单价取值 优先使用记忆的单价 备注",
            New Dictionary(Of String, String) From {{"客户编号", "K01"}, {"客户", "书店"}, {"电话", "0571-1234"}}, Nothing, 1)
        Assert.Contains("导入操作完成，共读取到1 个客户，导入成功了 1 个客户!", said)
        Assert.Equal("0571-1234", ToolForms.ReadOne(MainMdb, "select 电话 from 客户信息 where 客户编号=@p", "K01"))
    End Sub

    ''' <summary>工具 > 批量导入数据 > 从excel文件导入供应商信息: a workbook's supplier becomes a supplier.</summary>
    <Fact>
    Public Sub ImportSuppliers_FromAWorkbook()
        Dim said = Import("从excel文件导入供应商信息",
            "供应商编号 供应商 类别 联系人 电话 手机 传真 email http qq 邮编 地址 开户行1 开户行2 开户行3 开户行4 帐号1 帐号2 帐号3 帐号4 税号 付款期限 货款结算方式 发货方式 经营范围 信用等级 备注",
            New Dictionary(Of String, String) From {{"供应商编号", "G01"}, {"供应商", "出版社"}, {"电话", "010-5678"}})
        ' Only the start of the completion text is checked here, in the last message.
        Assert.Contains("导入操作完成", said.Last())
        Assert.Equal("010-5678", ToolForms.ReadOne(MainMdb, "select 电话 from 供应商信息 where 供应商编号=@p", "G01"))
    End Sub

    ''' <summary>工具 > 批量导入数据 > 从excel文件导入会员信息: a workbook's member becomes a member.</summary>
    <Fact>
    Public Sub ImportMembers_FromAWorkbook()
        Dim said = Import("从excel文件导入会员信息",
            "会员卡号 姓名 会员类别 证件号 联系电话 手机 email qq 出生日期 联系地址 折扣 积分点数 卡内余额 卡密码 备注 不享受优惠 允许透支消费上限 设有消费次数 允许消费次数 设有消费时间 起始消费时间 终止消费时间 零售结算限制支付 零售结算限制支付百分比",
            New Dictionary(Of String, String) From {{"会员卡号", "H0001"}, {"姓名", "张三"}, {"手机", "13800000000"}})
        Assert.Contains("导入操作完成", said.Last())
        Assert.Equal("13800000000", ToolForms.ReadOne(MainMdb, "select 手机 from 会员信息 where 会员卡号=@p", "H0001"))
    End Sub
End Class
