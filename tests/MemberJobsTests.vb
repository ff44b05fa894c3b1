Imports System.IO
Imports WindowsApplication1

''' <summary>
''' 002's 会员管理 and IC卡 menus, from the program's start and login: each job through its menu
''' item, the window's own controls and buttons, then what it leaves in the main file.
''' </summary>
Public Class MemberJobsTests
    ''' <summary>
    ''' The main data file; each test reads it back through SQLite once the program has closed.
    ''' </summary>
    Private Shared ReadOnly MainDb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    ''' <summary>
    ''' Each statement runs in order through ReadOne, and its scalar result is thrown away, so
    ''' inserts and updates run the same way.
    ''' </summary>
    Private Shared Sub Exec(ByVal ParamArray statements As String())
        For Each s In statements
            ToolForms.ReadOne(MainDb, s)
        Next
    End Sub

    ''' <summary>A member as the program writes one, with a balance and points.</summary>
    Private Shared Sub AddMember(ByVal hykh As String, ByVal xm As String, ByVal knye As Decimal, ByVal jfds As Decimal)
        ' The member is written by the program's own Class_hy rather than by SQL, and HY_Add must
        ' report success.
        Dim hy As New Class_hy
        hy.Hyxx.Hykh = hykh
        hy.Hyxx.Xm = xm
        hy.Hyxx.Knye = knye
        hy.Hyxx.Jfds = jfds
        Assert.True(hy.HY_Add("旧版导入"))
    End Sub

    Private Shared Function Member(ByVal hykh As String, ByVal column As String) As Object
        ' The column name is put into the SQL in brackets and the card number is bound as @p; when
        ' no member matches, the result is Nothing.
        Return ToolForms.ReadOne(MainDb, "select [" & column & "] from [会员信息] where [会员卡号]=@p", hykh)
    End Function

    ''' <summary>Types into a field and leaves it, as the user's Tab does.</summary>
    Private Shared Sub Type(ByVal w As Form, ByVal name As String, ByVal text As String)
        Dim c = ToolForms.Ctl(w, name)
        ' Setting Text moves no focus, so Leave and LostFocus are raised by hand for the handlers
        ' that run when the user tabs out.
        c.Text = text
        GetType(Control).GetMethod("OnLeave", ToolForms.Hidden).Invoke(c, {EventArgs.Empty})
        GetType(Control).GetMethod("OnLostFocus", ToolForms.Hidden).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Clicks the 会员管理 menu item, plays the modal window it opens with act, then closes it.
    ''' Returns the messages shown.
    ''' </summary>
    Private Shared Function RunDialog(ByVal f As Form, ByVal item As String, ByVal formName As String, ByVal act As Action(Of Form), ByVal ParamArray replies As String()) As List(Of String)
        ' The replies are queued and the handler is registered before the menu click, because the
        ' click is what opens the window they serve.
        Using u As New User(), d As New Dialogs()
            For Each r In replies
                u.Replies.Enqueue(r)
            Next
            d.On(formName, Sub(w)
                               Try
                                   act(w)
                               Finally
                                   ' Closing in Finally keeps the window from staying open after
                                   ' act, even when an assertion inside act throws; a window that
                                   ' act has already closed is left alone.
                                   If w.Visible Then w.Close()
                               End Try
                           End Sub)
            Program002.ClickMenu(f, "会员管理", item)
            Return u.Messages
        End Using
    End Function

    <Fact>
    Public Sub MemberInformation_NewMemberIsSavedAndListed()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Using u As New User(), d As New Dialogs()
                ' frmhyxx is the edit window that the list's BtnAdd opens; it is filled, saved
                ' with its own BtnAdd and closed.
                d.On("frmhyxx", Sub(w)
                                    ToolForms.Ctl(w, "txthykh").Text = "H001"
                                    ToolForms.Ctl(w, "txtxm").Text = "李四"
                                    ToolForms.Click(w, "BtnAdd")
                                    w.Close()
                                End Sub)
                Program002.ClickMenu(f, "会员管理", "会员信息")
                ' The member list is still open once the menu click returns, so it is found among
                ' the open forms rather than handled as a dialog.
                Dim list = Application.OpenForms.OfType(Of frmhyxx_find)().Single()
                Try
                    ToolForms.Click(list, "BtnAdd")
                    Assert.Equal({"会员增加成功！"}, u.Messages)
                    ToolForms.Click(list, "BtnFind")
                    ' BtnFind reloads the grid, whose 会员卡号 column must then include H001.
                    Assert.Contains("H001", CType(ToolForms.Ctl(list, "DGV"), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("会员卡号").Value)))
                Finally
                    list.Close()
                End Try
            End Using
        Finally
            ' The main window is closed before the file is read, and in Finally, so a failing
            ' assertion still closes it.
            Program002.CloseMain(f)
        End Try
        Assert.Equal("李四", Member("H001", "姓名"))
    End Sub

    <Fact>
    Public Sub MemberChange_NameWithAnApostropheIsSaved()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            ' The apostrophe in the name is the case under test; the later HY_Chg on this member
            ' must still succeed.
            AddMember("H001", "O'Neil", 0D, 0D)
            Dim hy As New Class_hy
            Assert.True(hy.HY_Read("H001"))
            ' Only the phone changes, and the 联系电话 read back after closing shows that the update
            ' was written.
            hy.Hyxx.Dh = "12345"
            Using u As New User()
                Assert.True(hy.HY_Chg("H001"))
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal("12345", Member("H001", "联系电话"))
    End Sub

    <Fact>
    Public Sub NewCardNumber_StepsPastNumbersAlreadyTaken()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            AddMember("HY99", "张三", 0D, 0D)
            AddMember("HY100", "李四", 0D, 0D)
            ' With HY99 and HY100 already taken, the next number must be HY101.
            Assert.Equal("HY101", New Class_hy().Get_HY_New_hykh())
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub

    <Fact>
    Public Sub MemberCategories_AreSavedFromTheGrid()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Dim said = RunDialog(f, "会员类别", "frmhyxx_lb", Sub(w)
                                                             Dim g = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                                                             ' Row 0 is the grid's first row; the name and the
                                                             ' discount 0.8 are read back from 会员类别 after the
                                                             ' program has closed.
                                                             g.Rows(0).Cells("类别名称").Value = "金卡"
                                                             g.Rows(0).Cells("折扣").Value = 0.8D
                                                             ToolForms.Click(w, "BtnSave")
                                                         End Sub)
            Assert.Equal({"信息已保存！"}, said)
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(0.8D, CDec(ToolForms.ReadOne(MainDb, "select 折扣 from 会员类别 where 类别名称=@p", "金卡")))
    End Sub

    <Fact>
    Public Sub MemberCategories_SwappedNamesKeepEachMemberInItsCategory()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            AddMember("G001", "张三", 0D, 0D)
            AddMember("Y001", "李四", 0D, 0D)
            ' Two categories, with one member in each, are written directly so that the window
            ' loads both rows.
            Exec("insert into 会员类别 (类别名称,折扣) values ('金卡',0.8)", "insert into 会员类别 (类别名称,折扣) values ('银卡',0.9)",
                 "update 会员信息 set 会员类别='金卡' where 会员卡号='G001'", "update 会员信息 set 会员类别='银卡' where 会员卡号='Y001'")
            Dim said = RunDialog(f, "会员类别", "frmhyxx_lb", Sub(w)
                                                             For Each r As DataGridViewRow In CType(ToolForms.Ctl(w, "DGV"), DataGridView).Rows
                                                                 ' 原名称 holds each row's name as it was loaded; rows
                                                                 ' where it is empty are skipped, and the two loaded
                                                                 ' names are swapped.
                                                                 Dim old = r.Cells("原名称").Value.ToString
                                                                 If old <> "" Then r.Cells("类别名称").Value = If(old = "金卡", "银卡", "金卡")
                                                             Next
                                                             ToolForms.Click(w, "BtnSave")
                                                         End Sub)
            Assert.Equal({"信息已保存！"}, said)
        Finally
            Program002.CloseMain(f)
        End Try
        ' Each member must follow its category row, not its old name: G001 was in the 金卡 row,
        ' which is now named 银卡.
        Assert.Equal("银卡", Member("G001", "会员类别"))
        Assert.Equal("金卡", Member("Y001", "会员类别"))
    End Sub

    <Fact>
    Public Sub MemberMerge_OldCardsBalanceAndPointsGoToTheNewCard()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            ' The source, H001, holds 30 and 5 points; the target, H002, holds 20 and 7 points.
            AddMember("H001", "张三", 30D, 5D)
            AddMember("H002", "张三", 20D, 7D)
            Dim said = RunDialog(f, "会员合并", "frmhyxx_hb", Sub(w)
                                                             Type(w, "txthykh_sou", "H001")
                                                             Type(w, "txthykh_dsg", "H002")
                                                             ToolForms.Click(w, "btnok")
                                                         End Sub, "Yes")
            Assert.Equal("会员合并成功！", said.Last())
        Finally
            Program002.CloseMain(f)
        End Try
        ' The source row is gone, and the target holds the sums: balance 30 + 20 = 50, points 5 +
        ' 7 = 12.
        Assert.Null(Member("H001", "姓名"))
        Assert.Equal(50D, CDec(Member("H002", "卡内余额")))
        Assert.Equal(12D, CDec(Member("H002", "积分点数")))
    End Sub

    <Fact>
    Public Sub TopUp_RaisesBalanceAndWritesTheHistory()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            AddMember("T001", "张三", 30D, 0D)
            Dim said = RunDialog(f, "会员充值", "frmhyxx_hycz", Sub(w)
                                                               ' The card is typed and the field left first; then
                                                               ' 100 goes into txtczje and 20 into txtzsje.
                                                               Type(w, "txthykh", "T001")
                                                               ToolForms.Ctl(w, "txtczje").Text = "100"
                                                               ToolForms.Ctl(w, "txtzsje").Text = "20"
                                                               ToolForms.Ctl(w, "cmbjsfs").Text = "现金"
                                                               ToolForms.Click(w, "btnok")
                                                           End Sub)
            ' A successful top-up shows no message box at all.
            Assert.Empty(said)
        Finally
            Program002.CloseMain(f)
        End Try
        ' The balance is 30 + 100 + 20 = 150; the history row holds 金额 120, the two amounts
        ' together, and 结余 150, the balance after the top-up.
        Assert.Equal(150D, CDec(Member("T001", "卡内余额")))
        Assert.Equal(120D, CDec(ToolForms.ReadOne(MainDb, "select [金额] from [会员充值记录表] where [会员卡号]=@p", "T001")))
        Assert.Equal(150D, CDec(ToolForms.ReadOne(MainDb, "select [结余] from [会员充值记录表] where [会员卡号]=@p", "T001")))
    End Sub

    <Fact>
    Public Sub CardReplacement_KeepsBalanceAndPointsUnderTheNewNumber()
        TestData.ResetDataFiles()
        ' A history row for T001 is written before start; it must move to the new number along
        ' with the member.
        Exec("insert into [会员充值记录表] ([会员卡号],[单据编号],[金额]) values ('T001','HC1',50)")
        Dim f = Program002.StartMain()
        Try
            AddMember("T001", "张三", 50D, 8D)
            RunDialog(f, "会员补卡、换卡", "Frmhyxx_bk_hk", Sub(w)
                                                           Type(w, "txthykh", "T001")
                                                           ToolForms.Ctl(w, "txtnewhykh").Text = "T002"
                                                           ToolForms.Click(w, "btnok")
                                                       End Sub, "Yes")
        Finally
            Program002.CloseMain(f)
        End Try
        ' T001 is gone, and T002 carries its balance of 50 and its 8 points.
        Assert.Null(Member("T001", "姓名"))
        Assert.Equal(50D, CDec(Member("T002", "卡内余额")))
        Assert.Equal(8D, CDec(Member("T002", "积分点数")))
        Assert.Equal("T002", ToolForms.ReadOne(MainDb, "select [会员卡号] from [会员充值记录表] where [单据编号]=@p", "HC1"))
    End Sub

    <Fact>
    Public Sub PointsAdd_RaisesTheMembersPoints()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            AddMember("H001", "张三", 0D, 10D)
            ' The member has 10 points and 5 are typed, so 15 is expected, with one 会员积分表 row
            ' recording the change of 5.
            Dim said = RunDialog(f, "增加积分", "frmhyxx_jf_add", Sub(w)
                                                                 Type(w, "txthykh", "H001")
                                                                 ToolForms.Ctl(w, "txtjf").Text = "5"
                                                                 ToolForms.Click(w, "btnok")
                                                             End Sub)
            Assert.Equal({"增加成功！"}, said)
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(15D, CDec(Member("H001", "积分点数")))
        Assert.Equal(5D, CDec(ToolForms.ReadOne(MainDb, "select 积分变化 from 会员积分表 where 会员卡号=@p", "H001")))
    End Sub

    <Fact>
    Public Sub PointsUse_MoreThanAvailableIsRefusedTheRestTakesThem()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            AddMember("H001", "张三", 0D, 15D)
            Dim said = RunDialog(f, "使用积分", "frmhyxx_jf_use", Sub(w)
                                                                 Type(w, "txthykh", "H001")
                                                                 ' 16 is more than the 15 available and is refused;
                                                                 ' the same window then takes 12, leaving 15 - 12 =
                                                                 ' 3.
                                                                 ToolForms.Ctl(w, "txtjf").Text = "16"
                                                                 ToolForms.Click(w, "btnok")
                                                                 ToolForms.Ctl(w, "txtjf").Text = "12"
                                                                 ToolForms.Click(w, "btnok")
                                                             End Sub)
            ' The prompt after the save is the second message, so the refusal is the only other
            ' one.
            Assert.Equal({"使用的积分不能超出【当前可用积分】！", "保存操作完成,您现在要打印当前单据吗？"}, said)
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(3D, CDec(Member("H001", "积分点数")))
    End Sub

    <Fact>
    Public Sub PointsCancelUse_GivesThePointsBack()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            AddMember("H001", "张三", 0D, 3D)
            Dim said = RunDialog(f, "撤消使用积分", "frmhyxx_jf_canceluse", Sub(w)
                                                                         ' The member has 3 points, and the 2 given back make
                                                                         ' 5.
                                                                         Type(w, "txthykh", "H001")
                                                                         ToolForms.Ctl(w, "txtjf").Text = "2"
                                                                         ToolForms.Click(w, "btnok")
                                                                     End Sub)
            Assert.Equal({"操作成功！"}, said)
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(5D, CDec(Member("H001", "积分点数")))
    End Sub

    <Fact>
    Public Sub TopUpOffers_AreSavedFromTheGrid()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Dim said = RunDialog(f, "会员充值赠送活动", "frmhyxx_czhd_list", Sub(w)
                                                                        Dim g = CType(ToolForms.Ctl(w, "DGV"), DataGridView)
                                                                        ' The offer tops up 100 and adds 10; it is found
                                                                        ' again by 充值金额 = 100.
                                                                        g.Rows(0).Cells("活动名称").Value = "充100送10"
                                                                        g.Rows(0).Cells("充值金额").Value = 100D
                                                                        g.Rows(0).Cells("赠送金额").Value = 10D
                                                                        ToolForms.Click(w, "BtnSave")
                                                                    End Sub)
            Assert.Equal({"保存完成！"}, said)
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(10D, CDec(ToolForms.ReadOne(MainDb, "select 赠送金额 from 会员充值活动表 where 充值金额=100")))
    End Sub

    <Fact>
    Public Sub IcCard_IssuedCardReadsBackWithItsRecordAndIsToppedUp()
        TestData.ResetDataFiles()
        ' The card file is created empty before start, as in DevicesPayTests before issuing, and
        ' is deleted in Finally.
        Dim card = Path.Combine(Application.StartupPath, "mwrf32_card.bin")
        File.WriteAllBytes(card, New Byte() {})
        Dim f = Program002.StartMain()
        Try
            Using u As New User()
                Program002.ClickMenu(f, "IC卡", "IC卡管理")
                Dim w = Application.OpenForms.OfType(Of frmIC)().Single()
                Try
                    ToolForms.Ctl(w, "cmbfk_jsfs").Text = "现金"
                    ToolForms.Ctl(w, "txtic_fk_kh").Text = "00000001"
                    ToolForms.Ctl(w, "txtic_fk_xm").Text = "张三"
                    CType(ToolForms.Ctl(w, "nudic_fk_je"), NumericUpDown).Value = 100
                    CType(ToolForms.Ctl(w, "nudic_fk_zs"), NumericUpDown).Value = 20
                    ' Card 00000001 is issued for 张三 with 100 paid and 20 added, so it starts at
                    ' 120.
                    ToolForms.Click(w, "btnfk")
                    Assert.Equal({"发卡成功!"}, u.Messages)
                    ' Reading adds no message; the fields show 120.00, the name, 正常, the store,
                    ' and a note of the 20 added.
                    ToolForms.Click(w, "btnread")
                    Assert.Equal({"发卡成功!"}, u.Messages)
                    Assert.Equal("120.00", ToolForms.Ctl(w, "txtic_read_je").Text)
                    Assert.Equal("张三", ToolForms.Ctl(w, "txtic_read_xm").Text)
                    Assert.Equal("正常", ToolForms.Ctl(w, "txtic_read_stop").Text)
                    Assert.Equal("总店", ToolForms.Ctl(w, "txtic_read_storename").Text)
                    Assert.Equal("【充值赠送:20.00】", ToolForms.Ctl(w, "txtic_read_bz").Text)
                    Assert.NotEqual("", ToolForms.Ctl(w, "txtic_read_xfrq").Text)
                    ' Issuing the same number again is refused.
                    ToolForms.Click(w, "btnfk")
                    Assert.Equal("此卡号已经存在,不可以重复发卡!", u.Messages.Last())
                    ToolForms.Ctl(w, "cmbcz_jsfs").Text = "现金"
                    CType(ToolForms.Ctl(w, "nudic_cz_je"), NumericUpDown).Value = 30
                    ' Topping up 30 brings the IC卡 row to 120 + 30 = 150.
                    ToolForms.Click(w, "btnczje")
                    Assert.StartsWith("充值成功!", u.Messages.Last())
                Finally
                    w.Close()
                End Try
            End Using
        Finally
            Program002.CloseMain(f)
            File.Delete(card)
        End Try
        Assert.Equal(150D, CDec(ToolForms.ReadOne(MainDb, "select 金额 from IC卡 where 卡号=@p", "00000001")))
    End Sub

    <Fact>
    Public Sub MemberInformation_ClearedFormAddsTheNewMemberWithoutTheShownMembersValues()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            AddMember("H001", "张三", 0D, 0D)
            ' H001 gets 累计积分 and the three school fields, none of which a new member may inherit.
            Exec("update 会员信息 set 累计积分=40,学校='实验小学',年级='三年级',班级='二班' where 会员卡号='H001'")
            Using u As New User(), d As New Dialogs()
                d.On("frmhyxx", Sub(w)
                                    ' The window opens showing H001, so BtnCls must empty it for
                                    ' H002 to be added without H001's values.
                                    ToolForms.Click(w, "BtnCls")
                                    ToolForms.Ctl(w, "txthykh").Text = "H002"
                                    ToolForms.Ctl(w, "txtxm").Text = "李四"
                                    ToolForms.Click(w, "BtnAdd")
                                    w.Close()
                                End Sub)
                Program002.ClickMenu(f, "会员管理", "会员信息")
                Dim list = Application.OpenForms.OfType(Of frmhyxx_find)().Single()
                Try
                    ToolForms.Click(list, "BtnFind")
                    Dim g = CType(ToolForms.Ctl(list, "DGV"), DataGridView)
                    ' Selecting a cell of H001 makes BtnLook open the edit window on that member,
                    ' which the frmhyxx handler then clears.
                    g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("会员卡号").Value) = "H001").Cells("会员卡号")
                    ToolForms.Click(list, "BtnLook")
                    Assert.Equal({"会员增加成功！"}, u.Messages)
                Finally
                    list.Close()
                End Try
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        ' H002's 累计积分 must be 0, not 40, and its three school fields must be empty strings.
        Assert.Equal(0D, CDec(Member("H002", "累计积分")))
        Assert.Equal({"", "", ""}, {Member("H002", "学校"), Member("H002", "年级"), Member("H002", "班级")})
    End Sub

    <Fact>
    Public Sub PointsAdd_DateInAClosedPeriodIsRefused()
        TestData.ResetDataFiles()
        ' The closing row is later than the date chosen below, so that date falls inside a closed
        ' period.
        Exec("insert into 结帐表_日期 (结帐日期) values ('2024-02-29 23:59:59')")
        Dim f = Program002.StartMain()
        Try
            AddMember("H001", "张三", 0D, 10D)
            Dim said = RunDialog(f, "增加积分", "frmhyxx_jf_add", Sub(w)
                                                                 Type(w, "txthykh", "H001")
                                                                 CType(ToolForms.Ctl(w, "DTPrq"), DateTimePicker).Value = #2/10/2024#
                                                                 ToolForms.Ctl(w, "txtjf").Text = "5"
                                                                 ToolForms.Click(w, "btnok")
                                                             End Sub)
            ' Only the refusal is shown, and the points stay at 10.
            Assert.Equal({"当前时间已经结帐，不可以再操作！"}, said)
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(10D, CDec(Member("H001", "积分点数")))
    End Sub

    <Fact>
    Public Sub MemberCardNumbers_ReplacementGivingTwoMembersOneNumberChangesOnlyOne()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            ' With X removed, X1 becomes 1 and XX1 could become 1 too; the final counts require
            ' exactly one number 1 and one number still starting with X.
            AddMember("X1", "张三", 0D, 0D)
            AddMember("XX1", "李四", 0D, 0D)
            Using u As New User(), d As New Dialogs()
                u.Replies.Enqueue("Yes")
                ' Frmselect_window, whenever it opens, is answered with btnall.
                d.On("Frmselect_window", Sub(w) ToolForms.Click(w, "btnall"))
                d.On("frmhyxx_chg_hykh", Sub(w)
                                             CType(ToolForms.Ctl(w, "optall"), RadioButton).Checked = True
                                             ToolForms.Ctl(w, "txtsoubh").Text = "X"
                                             ToolForms.Ctl(w, "txtnewbh").Text = ""
                                             ToolForms.Click(w, "btnchgcpbh_ok")
                                             w.Close()
                                         End Sub)
                Program002.ClickMenu(f, "会员管理", "会员信息")
                Dim list = Application.OpenForms.OfType(Of frmhyxx_find)().Single()
                Try
                    ToolForms.Click(list, "BtnFind")
                    ' The menu item is a hidden property of the list; clicking it opens the change
                    ' window handled above.
                    CType(list.GetType().GetProperty("批量更改会员卡号ToolStripMenuItem", ToolForms.Hidden).GetValue(list), ToolStripMenuItem).PerformClick()
                    ' The first message counts the members to be changed: exactly 1.
                    Assert.Equal("将有 1 个会员匹配到会被更改，您确认吗？", u.Messages.First())
                Finally
                    list.Close()
                End Try
            End Using
        Finally
            Program002.CloseMain(f)
        End Try
        Assert.Equal(1L, CLng(ToolForms.ReadOne(MainDb, "select count(*) from 会员信息 where 会员卡号='1'")))
        Assert.Equal(1L, CLng(ToolForms.ReadOne(MainDb, "select count(*) from 会员信息 where 会员卡号 like 'X%'")))
    End Sub
End Class
