Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions
Imports System.Threading
Imports 创建SQL数据库

''' <summary>
''' 005, the database tool: frmSqlDb (started with /sql) against the stand-in SQL Server in a folder
''' of its own, and frmMdbDb (started without it) on the Access files.
''' </summary>
Public Class DatabaseToolTests
    Implements IDisposable
    ''' <summary>
    ''' Each test instance gets its own server folder, so created .mdf files never collide between
    ''' tests.
    ''' </summary>
    Private ReadOnly server As String = Path.Combine(Path.GetTempPath(), "sqlserver_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The previous environment values are kept so Dispose can put them back.
    ''' </summary>
    Private ReadOnly oldServer As String = Environment.GetEnvironmentVariable("POS_SQLSERVER_DIR")
    Private ReadOnly oldPath As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub New()
        ' The stand-in server keeps its databases here; osql is found beside the programs, as the README starts it.
        Directory.CreateDirectory(server)
        Environment.SetEnvironmentVariable("POS_SQLSERVER_DIR", server)
        Environment.SetEnvironmentVariable("PATH", Application.StartupPath & Path.PathSeparator & oldPath)
    End Sub

    ''' <summary>
    ''' Dispose restores both variables and deletes the server folder with everything the tests
    ''' created in it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("POS_SQLSERVER_DIR", oldServer)
        Environment.SetEnvironmentVariable("PATH", oldPath)
        Directory.Delete(server, True)
    End Sub

    ''' <summary>
    ''' This always passes /sql so a frmSqlDb comes back, then fills server, user and database name;
    ''' callers click the buttons and dispose the form.
    ''' </summary>
    Private Function OpenSqlForm(ByVal dbName As String) As Form
        Dim f = ToolForms.StartForm(GetType(frmSqlDb), "/sql")
        f.Show()
        ToolForms.Ctl(f, "TxtSQLServerName").Text = "(local)"
        ToolForms.Ctl(f, "TxtSQLUsername").Text = "sa"
        ToolForms.Ctl(f, "TxtSQLDBname").Text = dbName
        Return f
    End Function

    ''' <summary>
    ''' Each /proc entry's cmdline is searched for osql.exe; entries that are not processes, or
    ''' processes that end mid-scan, throw and are skipped.
    ''' </summary>
    Private Shared Function OsqlRunning() As Boolean
        For Each proc In Directory.GetDirectories("/proc")
            Try
                If IO.File.ReadAllText(proc & "/cmdline").Contains("osql.exe") Then Return True
            Catch ex As Exception
            End Try
        Next
        Return False
    End Function

    <Fact>
    Public Sub StartFormFollowsSqlSwitch()
        ' The same type is passed both times; only the /sql switch decides whether frmSqlDb or
        ' frmMdbDb is built.
        Dim sqlForm = ToolForms.StartForm(GetType(frmSqlDb), "/sql")
        Assert.IsType(Of frmSqlDb)(sqlForm)
        sqlForm.Dispose()
        Dim mdbForm = ToolForms.StartForm(GetType(frmSqlDb))
        Assert.IsType(Of frmMdbDb)(mdbForm)
        mdbForm.Dispose()
    End Sub

    <Fact>
    Public Sub TestLinkReachesTheServer()
        Dim f = OpenSqlForm("bksale_net")
        ' Messages shown while d is in scope collect in d.Messages, and Single demands exactly one
        ' of them.
        Using d As New ToolDialogAnswers()
            ToolForms.Click(f, "btnTestLink")
            f.Dispose()
            Assert.Equal("连接到服务器成功！", d.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub EmptyServerNameIsRefused()
        Dim f = OpenSqlForm("bksale_net")
        ToolForms.Ctl(f, "TxtSQLServerName").Text = ""
        Using d As New ToolDialogAnswers()
            ToolForms.Click(f, "Btnok")
            f.Dispose()
            Assert.Equal("服务器地址没有填写！", d.Messages.Single())
        End Using
        ' The refusal happens before any database file is written to the server folder.
        Assert.Empty(Directory.GetFiles(server))
    End Sub

    <Fact>
    Public Sub CreateRunsTheScriptOfEachVersionThroughOsql()
        For Each version In {"2005", "2008", "2016"}
            Dim f = OpenSqlForm("shop_" & version)
            ToolForms.Ctl(f, "cmbDbVer").Text = "sql server " & version
            Using d As New ToolDialogAnswers()
                ToolForms.Click(f, "Btnok")
                f.Dispose()
                Assert.StartsWith("创建数据库操作成功！", d.Messages.Single())
            End Using
            ' The generated script is read as UTF-16 from beside the programs; its USE line proves
            ' it targets the new name.
            Dim script = IO.File.ReadAllText(Path.Combine(Application.StartupPath, "creat_sqldb.sql"), Text.Encoding.Unicode)
            Assert.StartsWith("USE [shop_" & version & "]", script)
            ' The tool waits for osql before it reports; should one still run, wait here until it has ended.
            For i = 1 To 150
                If Not OsqlRunning() Then Exit For
                Thread.Sleep(200)
            Next
            ' The table names are taken from each CREATE TABLE [dbo].[name] line of the script.
            Dim tables = Regex.Matches(script, "CREATE TABLE \[dbo\]\.\[([^\]]+)\]").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
            Dim file = Path.Combine(server, "shop_" & version & ".mdf")
            Assert.NotEmpty(tables)
            For Each t In tables
                Assert.True(CLng(ToolForms.ReadOne(file, "select count(*) from sqlite_master where type='table' and name=@p", t)) = 1, "table " & t)
            Next
        Next
    End Sub

    <Fact>
    Public Sub ExistingNameIsNotCreatedAgain()
        ' An empty shop.mdf is enough for the name "shop" to count as existing.
        IO.File.WriteAllBytes(Path.Combine(server, "shop.mdf"), {})
        Dim f = OpenSqlForm("shop")
        Using d As New ToolDialogAnswers()
            ToolForms.Click(f, "Btnok")
            f.Dispose()
            Assert.Equal("数据库名已存在，请录入新的数据库名！", d.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub BackupThenRestoreUnderANewName()
        ' The source database is seeded directly with one table holding one row, so the restore
        ' can be checked by content.
        Dim source = Path.Combine(server, "shop.mdf")
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & source)
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = "create table 商品 (名称 text); insert into 商品 values ('书')"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim f = OpenSqlForm("shop")
        Try
            ' "Yes" answers the confirmation; more than one message appears, so only the last is
            ' checked.
            Using d As New ToolDialogAnswers("Yes")
                ToolForms.Click(f, "BtnBak_Sql_Db")
                Assert.StartsWith("备份成功！", d.Messages.Last())
            End Using
            ' d:\ is the stand-in server's folder d.
            Dim bakFile = Directory.GetFiles(Path.Combine(server, "d"), "SQL数据库备份_shop_*.bak").Single()
            ' The name is changed before restoring, and bakFile is handed in as the dialog's
            ' answer.
            ToolForms.Ctl(f, "TxtSQLDBname").Text = "shop_restored"
            Using d As New ToolDialogAnswers(bakFile)
                ToolForms.Click(f, "BtnRestore_Sql_Db")
                Assert.StartsWith("恢复成功！", d.Messages.Single())
            End Using
        Finally
            f.Dispose()
        End Try
        ' The restored copy must hold the row seeded into the source.
        Assert.Equal("书", ToolForms.ReadOne(Path.Combine(server, "shop_restored.mdf"), "select 名称 from 商品"))
    End Sub

    <Fact>
    Public Sub AccessFilesAreBackedUpToDriveCAndRestoredIntoTheChosenFolder()
        ' The data files are reset because the backup is compared byte for byte with them.
        TestData.ResetDataFiles()
        Dim target = Path.Combine(server, "data")
        Directory.CreateDirectory(target)
        ' Without /sql the tool opens frmMdbDb.
        Dim f = ToolForms.StartForm(GetType(frmSqlDb))
        f.Show()
        Dim folder As String
        Try
            Using d As New ToolDialogAnswers()
                ToolForms.Click(f, "btnbak")
                Assert.StartsWith("备份操作成功！", d.Messages.Single())
                ' c:\数据备份_<time> is that folder on the drive stand-in (POS_DRIVES).
                folder = Path.Combine(Environment.GetEnvironmentVariable("POS_DRIVES"), "c", d.Messages.Single().Split("\"c).Last())
            End Using
            ' Each .mdb must match its .bak in the backup folder exactly.
            For Each pair In {({"bkdata.mdb", "bkdata.bak"}), ({"bksys.mdb", "bksys.bak"})}
                Assert.Equal(IO.File.ReadAllBytes(Path.Combine(Application.StartupPath, pair(0))), IO.File.ReadAllBytes(Path.Combine(folder, pair(1))))
            Next
            ' The target folder and the bkdata.bak path are supplied as the dialog answers for
            ' BtnSelectFile and btnrestore.
            Using d As New ToolDialogAnswers(target, Path.Combine(folder, "bkdata.bak"))
                ToolForms.Click(f, "BtnSelectFile")
                ToolForms.Click(f, "btnrestore")
                Assert.Equal("数据恢复成功！", d.Messages.Single())
            End Using
        Finally
            f.Dispose()
        End Try
        Dim sys = Path.Combine(target, "bksys.mdb")
        Assert.Equal(IO.File.ReadAllBytes(Path.Combine(folder, "bkdata.bak")), IO.File.ReadAllBytes(Path.Combine(target, "bkdata.mdb")))
        ' The restore also writes into target's bksys.mdb: the database path becomes target and
        ' 数据库升级 becomes "1".
        Assert.Equal(target, ToolForms.ReadOne(sys, "select 值 from 新系统信息 where 参数名=@p", "数据库路径"))
        Assert.Equal("1", ToolForms.ReadOne(sys, "select 值 from 新系统信息 where 参数名=@p", "数据库升级"))
    End Sub

    <Fact>
    Public Sub TestLinkTakesAPasswordHoldingASemicolon()
        Dim f = OpenSqlForm("bksale_net")
        ' A semicolon separates the pairs of a connection string, so success shows the password
        ' reached the server whole.
        ToolForms.Ctl(f, "TxtSQLPassword").Text = "pa;ss"
        Using d As New ToolDialogAnswers()
            ToolForms.Click(f, "btnTestLink")
            f.Dispose()
            Assert.Equal("连接到服务器成功！", d.Messages.Single())
        End Using
    End Sub
End Class
