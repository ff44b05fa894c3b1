Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports WindowsApplication1

''' <summary>
''' Issue 10's outside services after the program's own start (data files, system values, login as
''' 管理员): 软件升级 against Debian's pyftpdlib on 127.0.0.1, and the shop's orders through the vendor
''' stand-in (stubs/vendor). The retail receipt is in RetailTests.
''' </summary>
Public Class Issue10Tests
    Implements IDisposable
    Private Shared ReadOnly Program As Assembly = GetType(frmqt).Assembly
    Private Shared ReadOnly Main_Db As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    Public Sub New()
        TestData.ResetDataFiles()
        Program002.StartAndLogIn()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program002.CloseDatabases()
    End Sub

    Private Shared Function Run(ByVal ModuleName As String, ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        Return Program.GetType("WindowsApplication1." & ModuleName).GetMethod(Name).Invoke(Nothing, Args)
    End Function
    Private Shared Sub Exec(ByVal Sql As String)
        Using cn As New SqliteConnection("Data Source=" & Main_Db)
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = Sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' check_new_ver's path: the FTP settings are read from 新系统设置 (stored with the program's own
    ''' Str_EncryptData), softUpdate fetches update_bk.txt and reads the new version, and updateXMl
    ''' downloads the package into the update folder. (Starting the package and End, which follow,
    ''' would end the test runner, so they are left out.)
    ''' </summary>
    <Fact>
    Public Sub SoftUpdate_FindsAndDownloadsTheNewerVersionOverFtp()
        Dim folder = Path.Combine(Path.GetTempPath(), "pos_ftp_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "progam"))
        File.WriteAllText(Path.Combine(folder, "progam", "update_bk.txt"), "新版本=2.0.0.1" & vbCrLf & "升级包=bksale_setup.exe" & vbCrLf)
        Dim package = Enumerable.Range(0, 3000).Select(Function(i) CByte(i Mod 251)).ToArray()
        File.WriteAllBytes(Path.Combine(folder, "progam", "bksale_setup.exe"), package)
        Dim server = Process.Start(New ProcessStartInfo("/usr/bin/python3", """" & Path.Combine(Application.StartupPath, "..", "..", "stubs", "vendor", "update_ftp_server.py") & """ """ & folder & """ upd pw") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            Dim port = server.StandardOutput.ReadLine()
            For Each setting In {({"OCEAN_ftp_ftppath", "ftp://127.0.0.1:" & port & "/progam/"}), ({"OCEAN_ftp_userID", "upd"}), ({"OCEAN_ftp_ftppw", "pw"})}
                Exec("insert into 新系统设置 (参数名,值) values ('" & setting(0) & "','" & Run("Mdl_读系统表", "Str_EncryptData", setting(1)) & "')")
            Next
            Run("Mdl_读系统表", "Read_sysinfo")

            Using answers As New ToolDialogAnswers()
                Using f As New FrmSet_SoftUpdate
                    Dim log = CType(ToolForms.Ctl(f, "TextBox1"), TextBox)
                    f.Only_Check_NewVer = True
                    Assert.True(f.softUpdate(""), log.Text)
                    Assert.Equal("2.0.0.1", ToolForms.Ctl(f, "lbnewversion").Text)
                    Assert.True(f.updateXMl(""), log.Text)
                End Using
            End Using
            Assert.Equal(package, File.ReadAllBytes(Path.Combine(Application.StartupPath, "update", "bksale_setup.exe")))
        Finally
            server.Kill()
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' A member's order, posted to the vendor stand-in's shop service (order_newadd) as the
    ''' mini-program sends it, is listed by the program's shop order window under 待发货.
    ''' </summary>
    <Fact>
    Public Sub MemberOnlineOrder_IsListedByTheShopOrderWindow()
        Dim folder = Path.Combine(Path.GetTempPath(), "pos_vendor_" & Guid.NewGuid().ToString("N"))
        Dim server = Process.Start(New ProcessStartInfo("python3", """" & Path.Combine(Application.StartupPath, "..", "..", "stubs", "vendor", "vendor_server.py") & """ """ & folder & """ --db """ & Main_Db & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            Dim base = server.StandardOutput.ReadLine()
            Dim order = "{""opertype"": ""order_newadd"", ""order"": {""会员卡号"": ""H0001"", ""收件人"": ""张三"", ""配送方式"": ""快递""}, ""goods"": [{""bkid"": 1, ""数量"": 2, ""金额小计"": 25}]}"
            Dim answer = New WebClient With {.Encoding = Text.Encoding.UTF8}.UploadString(base & "xcx/wsc.ashx", order)
            Dim djbh = CStr(Newtonsoft.Json.Linq.JObject.Parse(answer)("djbh"))
            Assert.False(String.IsNullOrEmpty(djbh), answer)

            Using answers As New ToolDialogAnswers()
                Dim f As New frmset_hyxcx_order_list
                f.Show()
                CType(ToolForms.Ctl(f, "btnjd_wait_send"), Button).PerformClick()
                Dim rows = CType(ToolForms.Ctl(f, "DGV"), DataGridView).Rows.Cast(Of DataGridViewRow)().Where(Function(r) Convert.ToString(r.Cells("单据编号").Value) = djbh).ToList()
                Assert.Single(rows)
                Assert.Equal("H0001", rows(0).Cells("会员卡号").Value)
                Assert.Equal(25D, CDec(rows(0).Cells("实收金额").Value))
                f.Dispose()
            End Using
        Finally
            server.Kill()
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub
End Class
