Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports WindowsApplication1

''' <summary>
''' 002's member windows (top-up, card replacement, card password) and the opening-balance windows,
''' after the program's own start (system values, login as 管理员), through the windows' own handlers.
''' </summary>
Public Class MemberWindowsTests
    Implements IDisposable
    ''' <summary>The main file, copied fresh into a folder of its own: no link that another test left open shares it.</summary>
    Private ReadOnly MainDb As String

    ''' <summary>
    ''' Each test instance works on its own copy of the main file in a new folder named by a fresh
    ''' GUID, so no connection left open elsewhere can reach it. The data files are reset first. The
    ''' copy must be in place before StartAndLogIn, because that call points the program at this
    ''' folder.
    ''' </summary>
    Public Sub New()
        TestData.ResetDataFiles()
        Dim folder = Path.Combine(Path.GetTempPath(), "MemberWindowsTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        MainDb = Path.Combine(folder, "bkdata.mdb")
        File.Copy(Path.Combine(Application.StartupPath, "pristine", "bkdata.mdb"), MainDb)
        Program002.StartAndLogIn(folder)
    End Sub

    ''' <summary>
    ''' Dispose closes the program's databases before it deletes the folder recursively, so no open
    ''' connection still holds the copied file when it is removed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Program002.CloseDatabases()
        Directory.Delete(Path.GetDirectoryName(MainDb), True)
    End Sub


    ''' <summary>
    ''' Exec writes straight into the copied main file through a connection of its own. The Using
    ''' blocks close that connection before the windows read the rows back.
    ''' </summary>
    Private Sub Exec(ByVal statement As String)
        Using cn As New SqliteConnection("Data Source=" & MainDb)
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = statement
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A member as the program writes one, with a balance, points and a card password.</summary>
    Private Shared Sub AddMember(ByVal hykh As String, ByVal xm As String, ByVal knye As Decimal, Optional ByVal jfds As Decimal = 0, Optional ByVal pass As String = "")
        ' AddMember fills a Class_hy and saves it with HY_Add, so the row is stored the same way
        ' the program stores a member. The test fails at once if HY_Add returns False.
        Dim hy As New Class_hy
        hy.Hyxx.Hykh = hykh
        hy.Hyxx.Xm = xm
        hy.Hyxx.Knye = knye
        hy.Hyxx.Jfds = jfds
        hy.Hyxx.Pass = pass
        Assert.True(hy.HY_Add("旧版导入"))
    End Sub

    Private Function Member(ByVal hykh As String, ByVal column As String) As Object
        Return ToolForms.ReadOne(MainDb, "select [" & column & "] from [会员信息] where [会员卡号]=@p", hykh)
    End Function

    <Fact>
    Public Sub TopUp_UnknownCardIsRefusedAndNothingWritten()
        Dim f As New frmhyxx_hycz(True)
        Try
            f.Show()
            ToolForms.Ctl(f, "txthykh").Text = "NONE"
            ToolForms.Ctl(f, "txtczje").Text = "100"
            ' Every message the click shows while this scope is open ends up in d.Messages.
            Using d As New ToolDialogAnswers()
                ToolForms.Click(f, "btnok")
                Assert.Contains("会员卡号不存在，请检查！", d.Messages)
            End Using
            ' A window that refuses the input stays open, so its DialogResult must not be OK.
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
        Finally
            f.Dispose()
        End Try
        ' count(*) comes back as a 64-bit integer, which is why the check compares with 0L.
        Assert.Equal(0L, CLng(ToolForms.ReadOne(MainDb, "select count(*) from [会员充值记录表] where [会员卡号]=@p", "NONE")))
    End Sub

    <Fact>
    Public Sub CardReplacement_NewNumberInUseIsRefused()
        ' T002 already exists, so replacing T001's card with that number has to be refused.
        AddMember("T001", "张三", 50D)
        AddMember("T002", "李四", 5D)
        Dim f As New Frmhyxx_bk_hk(True)
        Try
            f.Show()
            ToolForms.Ctl(f, "txthykh").Text = "T001"
            ToolForms.Ctl(f, "txtnewhykh").Text = "T002"
            Using d As New ToolDialogAnswers()
                ToolForms.Click(f, "btnok")
                Assert.Contains("新会员卡号已经存在，请换一个卡号！", d.Messages)
            End Using
        Finally
            f.Dispose()
        End Try
        ' Both balances, 50 for T001 and 5 for T002, must be unchanged after the refusal.
        Assert.Equal(50D, CDec(Member("T001", "卡内余额")))
        Assert.Equal(5D, CDec(Member("T002", "卡内余额")))
    End Sub

    <Fact>
    Public Sub CardPassword_WrongOneIsRefusedRightOneAccepted()
        AddMember("T001", "张三", 0D, 0D, "123")
        Dim f As New frmhyxx_CheckPass("T001")
        Try
            f.Show()
            ' The wrong password and the right one are tried on the same window instance, so a
            ' refused attempt has to leave the window usable.
            ToolForms.Ctl(f, "txtpass").Text = "999"
            Using d As New ToolDialogAnswers()
                ToolForms.Click(f, "btnok")
                Assert.Contains("会员卡密码错误，请重新输入！", d.Messages)
            End Using
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
            ToolForms.Ctl(f, "txtpass").Text = "123"
            Using d As New ToolDialogAnswers()
                ToolForms.Click(f, "btnok")
                ' The right password must show no message at all and must close the window with
                ' OK.
                Assert.Empty(d.Messages)
            End Using
            Assert.Equal(DialogResult.OK, f.DialogResult)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OpeningReceivable_IsSavedAsTheCustomersBalance()
        ' The customer is inserted with only a number and a name, and BtnFind must then list it as
        ' the grid's single row.
        Exec("insert into [客户信息] ([客户编号],[客户]) values ('K001','客户甲')")
        Dim f As New frmsys_qc_kh()
        Try
            f.Show()
            Using d As New ToolDialogAnswers()
                ToolForms.Click(f, "BtnFind")
                Assert.Empty(d.Messages)
            End Using
            Dim dgv = CType(ToolForms.Ctl(f, "DGV"), DataGridView)
            Assert.Equal(1, dgv.Rows.Count)
            dgv.Rows(0).Cells("应收款").Value = 300D
            ' The "Yes" is handed to ToolDialogAnswers so that the question asked before saving is
            ' answered.
            Using d As New ToolDialogAnswers("Yes")
                ToolForms.Click(f, "btnsave")
                Assert.Contains("保存成功！", d.Messages)
            End Using
        Finally
            f.Dispose()
        End Try
        ' The balance is read as 总金额 minus 已收款, 已预收 and 总去零, so the 300 typed into the grid must
        ' come out of that difference.
        Assert.Equal(300D, CDec(ToolForms.ReadOne(MainDb, "select [总金额]-[已收款]-[已预收]-[总去零] from [客户信息] where [客户编号]=@p", "K001")))
    End Sub

    <Fact>
    Public Sub OpeningStockAndCost_AreSavedForTheWarehouse()
        ' The book is inserted with bkid 1, and the warehouse must be chosen before BtnFind lists
        ' it.
        Exec("insert into [bookinfo] ([bkid],[条形码],[品名],[单价]) values (1,'9787000000001','书甲',20)")
        Dim f As New frmsys_qc_sp()
        Try
            f.Show()
            ToolForms.Ctl(f, "cmbck").Text = "总店仓库"
            Using d As New ToolDialogAnswers()
                ToolForms.Click(f, "BtnFind")
                Assert.Empty(d.Messages)
            End Using
            Dim dgv = CType(ToolForms.Ctl(f, "DGV"), DataGridView)
            Assert.Equal(1, dgv.Rows.Count)
            dgv.Rows(0).Cells("库存数量").Value = 12D
            dgv.Rows(0).Cells("成本单价").Value = 8.5D
            Using d As New ToolDialogAnswers("Yes")
                ToolForms.Click(f, "btnsave")
                Assert.Contains("保存成功！", d.Messages)
            End Using
        Finally
            f.Dispose()
        End Try
        ' Three checks follow the save of 12 copies at 8.5: the warehouse row's quantity, the
        ' book's total quantity and its cost price.
        Assert.Equal(12D, CDec(ToolForms.ReadOne(MainDb, "select [数量] from [book仓库] where [bkid]=1 and [仓库]=@p", "总店仓库")))
        Assert.Equal(12D, CDec(ToolForms.ReadOne(MainDb, "select [数量] from [bookinfo] where [bkid]=@p", 1)))
        Assert.Equal(8.5D, CDec(ToolForms.ReadOne(MainDb, "select [成本单价] from [bookinfo] where [bkid]=@p", 1)))
    End Sub
End Class
