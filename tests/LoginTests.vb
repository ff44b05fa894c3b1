Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports WindowsApplication1

''' <summary>
''' 002's login and permission dialog frmenter, its rights check OC_Check_Ygqx and the unregistered
''' start, on the seed data (operator 管理员, password 123, group 管理员).
''' </summary>
Public Class LoginTests
    Implements IDisposable
    Private Shared ReadOnly Program As Assembly = GetType(frmenter).Assembly
    ''' <summary>
    ''' Db and SysDb are the program's own shared connection objects, taken from its modules, so the
    ''' code under test works on what the constructor opens.
    ''' </summary>
    Private ReadOnly Db As WindowsApplication1.MyDB = CType(Global_("Mdl_数据库相关", "CNmain"), WindowsApplication1.MyDB)
    Private ReadOnly SysDb As WindowsApplication1.MyDB = CType(Global_("Mdl_数据库相关", "CNsys"), WindowsApplication1.MyDB)

    ''' <summary>
    ''' Each test starts from freshly reset data files, both opened with the program's password, and
    ''' with no operator logged in: OC_Curr_Gh is empty and OC_Curr_Gh_Qx is cleared.
    ''' </summary>
    Public Sub New()
        TestData.ResetDataFiles()
        Dim pass As String = Global_("MyRunTimes.Mdl_加密", "Mdb_Pass")
        Assert.True(Db.OpenDb("access", Path.Combine(Application.StartupPath, "bkdata.mdb"), "", pass, ""))
        Assert.True(SysDb.OpenDb("access", Path.Combine(Application.StartupPath, "bksys.mdb"), "", pass, ""))
        SetGlobal("OC_Curr_Gh", "")
        SetGlobal("OC_Curr_Gh_Qx", Nothing)
    End Sub

    ''' <summary>
    ''' Closes the shared connections so that the next test's reset meets the files closed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Close()
        SysDb.Close()
    End Sub

    ''' <summary>
    ''' Reads a public shared field of a program module; the module name is given without the
    ''' WindowsApplication1 prefix.
    ''' </summary>
    Private Shared Function Global_(ByVal ModuleName As String, ByVal Name As String) As Object
        Return Program.GetType("WindowsApplication1." & ModuleName).GetField(Name).GetValue(Nothing)
    End Function
    Private Shared Sub SetGlobal(ByVal Name As String, ByVal Value As Object)
        Program.GetType("WindowsApplication1.Mdl_全局变量").GetField(Name).SetValue(Nothing, Value)
    End Sub
    Private Shared Function Ygqx(ByVal Qx As String, ByVal Gh As String) As Boolean
        ' Calls OC_Check_Ygqx with the right, False and the operator; an empty operator checks
        ' whoever is logged in, as the before-and-after-login assertions show.
        Return Program.GetType("WindowsApplication1.MyYgxx.Mdl_相关函数_员工").GetMethod("OC_Check_Ygqx").Invoke(Nothing, New Object() {Qx, False, Gh})
    End Function

    ''' <summary>Shows frmenter, types the operator and password and clicks OK, as the user does.</summary>
    Private Shared Function Enter(ByVal Qx As String, ByVal Gh As String, ByVal Pass As String, Optional ByRef Listed As List(Of String) = Nothing) As DialogResult
        Using f As New frmenter(Qx)
            ' Showing the form runs its Load, which fills the operator list before it is read.
            f.Show()
            Dim cmbgh = CType(GetType(frmenter).GetProperty("Cmbgh", ToolForms.Hidden).GetValue(f), ComboBox)
            ' The offered operator names are captured before Gh is typed, so Listed is what the
            ' login list shows.
            Listed = cmbgh.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
            cmbgh.Text = Gh
            CType(GetType(frmenter).GetProperty("TxtPass", ToolForms.Hidden).GetValue(f), TextBox).Text = Pass
            CType(GetType(frmenter).GetProperty("BtnOk", ToolForms.Hidden).GetValue(f), Button).PerformClick()
            ' The tests treat any result other than OK as a refusal.
            Return f.DialogResult
        End Using
    End Function

    <Fact>
    Public Sub SeedOperatorLogsIn_WrongPasswordIsRefused()
        Using answers As New ToolDialogAnswers()
            ' Password 12 against the seed 123 is refused: the message is captured, and no
            ' operator or rights are set.
            Assert.NotEqual(DialogResult.OK, Enter("进入系统", "管理员", "12"))
            Assert.Contains("密码错误，请重新录入！", answers.Messages)
            Assert.Equal("", Global_("Mdl_全局变量", "OC_Curr_Gh"))
            Assert.False(Ygqx("系统设置", ""))

            Assert.Equal(DialogResult.OK, Enter("进入系统", "管理员", "123"))
        End Using
        ' After logging in as 管理员, the current operator and Admin_Flag are set; the check passes
        ' for 系统设置 and 所有仓库 but reports False for 登录时隐藏此工号.
        Assert.Equal("管理员", Global_("Mdl_全局变量", "OC_Curr_Gh"))
        Assert.True(Global_("Mdl_全局变量", "Admin_Flag"))
        Assert.True(Ygqx("系统设置", ""))
        Assert.True(Ygqx("所有仓库", ""))
        Assert.False(Ygqx("登录时隐藏此工号", ""))
    End Sub

    <Fact>
    Public Sub PermissionDialog_NeedsTheRightInTheGroupOfTheOperatorEntered()
        ' Operator 02 is added before any dialog opens, so its hidden-at-login right is in place
        ' when the list is built.
        AddCashier()

        Dim listed As List(Of String) = Nothing
        Using answers As New ToolDialogAnswers()
            Assert.Equal(DialogResult.OK, Enter("进入系统", "管理员", "123"))
            ' The password is right, but group 收银员 has no 系统设置 right, so the dialog refuses 02.
            Assert.NotEqual(DialogResult.OK, Enter("系统设置", "02", "9", listed))
            Assert.Contains("您没有【系统设置】的权限！", answers.Messages)
            Assert.Equal(DialogResult.OK, Enter("系统设置", "管理员", "123"))
        End Using
        ' 02 carries 登录时隐藏此工号, so the list offers only 管理员.
        Assert.Equal(New List(Of String) From {"管理员"}, listed)
        Assert.Equal("管理员", Global_("Mdl_全局变量", "OC_Curr_Gh"))
        ' With Gh given, rights come from that operator. The 门店仓库权限 of 02, :总店仓库[操作]:, grants that
        ' warehouse but not 所有仓库, and the unknown 03 gets nothing.
        Assert.True(Ygqx("总店仓库[操作]", "02"))
        Assert.False(Ygqx("所有仓库", "02"))
        Assert.False(Ygqx("进入系统", "03"))
    End Sub

    ''' <summary>Operator 02 (password 9) of group 收银员: may enter, is hidden at login, works only in 总店仓库.</summary>
    Private Shared Sub AddCashier()
        Using c As New SqliteConnection("Data Source=" & Path.Combine(Application.StartupPath, "bkdata.mdb"))
            c.Open()
            ' Each row holds a statement followed by the values for @a, @b and @c; every statement
            ' is given all three parameters, used or not, and each group row grants 收银员 one right.
            For Each row In New String()() {
                    New String() {"insert into [员工信息] ([工号],[姓名],[密码],[用户组],[有效],[门店仓库权限]) values (@a,'收银','9',@b,1,@c)", "02", "收银员", ":总店仓库[操作]:"},
                    New String() {"insert into [员工新用户组] ([名称],[权限]) values (@b,@a)", "进入系统", "收银员", ""},
                    New String() {"insert into [员工新用户组] ([名称],[权限]) values (@b,@a)", "登录时隐藏此工号", "收银员", ""}}
                Using cmd As New SqliteCommand(row(0), c)
                    cmd.Parameters.AddWithValue("@a", row(1))
                    cmd.Parameters.AddWithValue("@b", row(2))
                    cmd.Parameters.AddWithValue("@c", row(3))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function Fill(ByVal Name As String, ByVal ParamArray Args() As Object) As List(Of String)
        Dim cmb As New ComboBox
        ' Every filler takes the ComboBox first, so it is put ahead of the other arguments; the
        ' items are returned as text.
        Program.GetType("WindowsApplication1.Mdl_填充").GetMethod(Name).Invoke(Nothing, New Object() {cmb}.Concat(Args).ToArray())
        Return cmb.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
    End Function

    <Fact>
    Public Sub Fillers_ListWhatTheFlagsAndTheOperatorsRightsLetIn()
        AddCashier()
        Using c As New SqliteConnection("Data Source=" & Path.Combine(Application.StartupPath, "bkdata.mdb"))
            c.Open()
            ' A second store, 分店, with its own warehouse, which the rights of 02 do not cover.
            Using cmd As New SqliteCommand("insert into [门店信息] ([顺序],[名称],[编号]) values (2,@a,'02'); insert into [仓库信息] ([顺序],[名称],[门店名称]) values (2,@b,@a)", c)
                cmd.Parameters.AddWithValue("@a", "分店")
                cmd.Parameters.AddWithValue("@b", "分店仓库")
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' The current store and default warehouse are set, and System_Init_Val is run, so that the
        ' fillers read settings the program holds after a start.
        SetGlobal("OC_Curr_StoreName", "总店")
        SetGlobal("OC_Curr_CK_Default_LS", "总店仓库")
        Program.GetType("WindowsApplication1.Mdl_读系统表").GetMethod("System_Init_Val").Invoke(Nothing, Nothing)
        Using answers As New ToolDialogAnswers()
            Assert.Equal(DialogResult.OK, Enter("进入系统", "02", "9"))
        End Using

        ' With the first flag, 所有仓库 comes first and every warehouse follows; with the second flag,
        ' or with 零售单 and the third, only 总店仓库 is listed, the one in 02's rights.
        Assert.Equal({"所有仓库", "总店仓库", "分店仓库"}, Fill("Fill_Ck", "", True, False, False))
        Assert.Equal({"总店仓库"}, Fill("Fill_Ck", "", False, True, False))
        Assert.Equal({"总店仓库"}, Fill("Fill_Ck", "零售单", False, False, True))
        ' Listing the warehouses of 分店 gives 分店仓库 when the flag is False, and nothing when it is
        ' True, because 02 has no right there.
        Assert.Equal({"分店仓库"}, Fill("Fill_CK_In_StoreName", "分店", False))
        Assert.Empty(Fill("Fill_CK_In_StoreName", "分店", True))
        ' Stores behave the same way: all of them, after 所有门店, or none once the third flag is set
        ' for 02.
        Assert.Equal({"所有门店", "总店", "分店"}, Fill("Fill_StoreName", True, True, False))
        Assert.Empty(Fill("Fill_StoreName", True, True, True))
        Assert.Equal("所有结算方式", Fill("Fill_JSFS", "", True)(0))
    End Sub

    <Fact>
    Public Sub SoftIdCheck_RefusedOrUnreachable_StaysUnregistered()
        Dim ocean = Program.GetType("WindowsApplication1.Class_ocean")
        ' LOA_Str_userlist holds the address the check calls; it is swapped for each case and
        ' restored in Finally.
        Dim setting = Program.GetType("WindowsApplication1.ASHX.mdl_ashx").GetField("LOA_Str_userlist")
        ' A local stub server is run with python3; the first line it writes to standard output is
        ' the address it listens on.
        Dim server As Process = Process.Start(New ProcessStartInfo("python3",
            """" & Path.Combine(Application.StartupPath, "..", "..", "stubs", "ocean", "ocean_server.py") & """ 0") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim old As Object = setting.GetValue(Nothing)
        Try
            Dim url As String = server.StandardOutput.ReadLine()
            ' There are two cases: the stub, which refuses, and an address with nothing listening.
            ' Each must leave the software unregistered.
            For Each address In New String() {url, "http://127.0.0.1:1/userlist.ashx"}
                setting.SetValue(Nothing, address)
                ' The fourth argument is ByRef, so Invoke writes the message back into args(3),
                ' which must be non-empty; the use flag and the image count must stay 0.
                Dim args As Object() = {"shop1", "softid", ocean.GetField("const_SOFT_NAME").GetValue(Nothing), ""}
                Assert.False(ocean.GetMethod("softid_usercheck").Invoke(Nothing, args))
                Assert.NotEqual("", args(3))
                Assert.Equal(0, ocean.GetField("retval_wsc_use_flag").GetValue(Nothing))
                Assert.Equal(0, ocean.GetField("retval_maximgnum").GetValue(Nothing))
            Next
            ' flag(1) is ByRef too; after the failed call it must still read noproc.
            Dim flag As Object() = {"softopen", "noproc"}
            ocean.GetField("SOFTID").SetValue(Nothing, "shop1")
            setting.SetValue(Nothing, url)
            Assert.False(ocean.GetMethod("Get_ocean_ftp_sql_http_info").Invoke(Nothing, flag))
            Assert.Equal("noproc", flag(1))
        Finally
            ' The shared fields are restored and the stub is stopped even when an assertion fails,
            ' since other tests read the same fields.
            ocean.GetField("SOFTID").SetValue(Nothing, "")
            setting.SetValue(Nothing, old)
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub UnregisteredStart_TakesOneFromTheTrialCounter()
        Dim liv = Program.GetType("WindowsApplication1.MyLiv.living").GetMethod("Check_Liv_Flag")
        ' The first call is a baseline start, and the count is read after it so that only the
        ' second call is measured; for example, 30 after the first call must be 29 after the
        ' second.
        liv.Invoke(Nothing, New Object() {False})
        Dim first As Integer = Global_("MyRunTimes.Mdl_加密", "Try_Use_Times")
        liv.Invoke(Nothing, New Object() {False})
        Assert.Equal("未注册", Global_("MyRunTimes.Mdl_加密", "Soft_Reg_Text"))
        Assert.Equal(first - 1, Global_("MyRunTimes.Mdl_加密", "Try_Use_Times"))
        Assert.True(first > 0)
    End Sub
End Class
