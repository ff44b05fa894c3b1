Imports System.IO
Imports 数据库连接参数修改工具

''' <summary>
''' The programs' own MyDB (001's copy) on a Jet
''' file and on a SQL Server catalog, as the programs send their SQL: create a table, fill, read
''' while writing, update with true row counts, count, list, probe, back up.
''' </summary>
Public Class DatabaseTests
    Implements IDisposable
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "dbtests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly oldServer As String = Environment.GetEnvironmentVariable("POS_SQLSERVER_DIR")

    Public Sub New()
        Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("POS_SQLSERVER_DIR", Path.Combine(folder, "server"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("POS_SQLSERVER_DIR", oldServer)
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>版本表 as Must_Update creates it when the probe fails, with a date column added.</summary>
    Private Sub CreateVersionTable(ByVal db As MyDB)
        Assert.False(db.DB_Table_Check_exist("版本表"))
        Assert.True(db.DB_Table_add("版本表", New String() {"3", "版本号", "备注", "日期"}, New String() {"", "nvarchar(255) NULL", "nvarchar(255) NULL", "datetime"}))
        Assert.True(db.DB_Table_Check_exist("版本表"))
        Assert.True(db.DB_Field_Check_exist("版本表", "备注"))
        Assert.False(db.DB_Field_Check_exist("版本表", "无此列"))
        db.RunSql("insert into [版本表] (版本号,备注,日期) values ('V1','a',###2024-01-05 10:00:00###)")
        db.RunSql("insert into [版本表] (版本号,备注,日期) values ('V2','b',###2024-02-01 00:00:00###)")
    End Sub

    <Fact>
    Public Sub AccessFileIsFilledReadUpdatedAndListed()
        Dim file = Path.Combine(folder, "bkdata.mdb")
        IO.File.WriteAllBytes(file, New Byte() {})
        Dim db As New MyDB
        Assert.True(db.OpenDb("access", file, "admin", "", ""))
        CreateVersionTable(db)

        ' Rows matched by a text comparison that ignores case, and rewritten while the reader is open.
        Dim rs As IDataReader = Nothing
        db.RunSql("select * from 版本表 where 日期 between ###2024-01-01 00:00:00### and ###2024-01-31 23:59:59###", rs)
        Assert.True(rs.Read())
        Assert.Equal(New Date(2024, 1, 5, 10, 0, 0), rs("日期"))
        db.RunSql("update 版本表 set 备注=备注+'x' where 版本号='" & rs("版本号") & "'")
        Assert.False(rs.Read())
        rs.Close()

        Dim rows As Integer
        db.RunSql("update 版本表 set 备注='c' where 版本号='v1'", rows)
        Assert.Equal(1, rows)
        db.RunSql("update 版本表 set 备注='c' where 版本号='v9'", rows)
        Assert.Equal(0, rows)
        db.RunSql("delete * from 版本表 where 版本号='V2'", rows)
        Assert.Equal(1, rows)
        Assert.Equal(1, db.GetOneData("select count(*) from 版本表"))
        Dim names() As String = Nothing
        Assert.True(db.DB_Ret_ALL_TableName(names))
        Assert.Equal(New String() {"版本表"}, names)
        db.Close()
    End Sub

    ''' <summary>Unions as 付款, 收款 and the reports build them: members in parentheses, one sorted result.</summary>
    <Fact>
    Public Sub ParenthesisedUnionMembersAreSortedTogether()
        Dim file = Path.Combine(folder, "bkdata.mdb")
        IO.File.WriteAllBytes(file, New Byte() {})
        Dim db As New MyDB
        Assert.True(db.OpenDb("access", file, "admin", "", ""))
        CreateVersionTable(db)
        Dim rs As IDataReader = Nothing
        db.RunSql("(select 日期,版本号 from 版本表 where 版本号='V2') union all (select 日期,'其它' as 版本号 from [版本表] where 版本号='V1') order by [日期]", rs)
        Dim t As New DataTable
        t.Load(rs)
        Assert.Equal({"其它", "V2"}, t.Rows.Cast(Of DataRow)().Select(Function(r) r("版本号")))
        ' As 前台零售's 查询 (access branch) nests it: the first member is the outer select's source.
        Assert.Equal(4, db.GetOneData("select count(*) from (select  *  from    (select 版本号 from 版本表) union all   (select 备注 from 版本表)  )"))
        db.Close()
    End Sub

    ''' <summary>销售日报 merges a day's wholesale rows into its retail ones, each tagged with a text constant.</summary>
    <Fact>
    Public Sub TextConstantColumnIsTextWithoutRows()
        Dim file = Path.Combine(folder, "bkdata.mdb")
        IO.File.WriteAllBytes(file, New Byte() {})
        Dim db As New MyDB
        Assert.True(db.OpenDb("access", file, "admin", "", ""))
        CreateVersionTable(db)
        Dim rs As IDataReader = Nothing
        db.RunSql("select '零售' as 业务,版本号 from 版本表 where 版本号='V9'", rs)
        Assert.Equal(GetType(String), rs.GetFieldType(0))
        rs.Close()
        db.Close()
    End Sub

    <Fact>
    Public Sub SqlServerCatalogIsCreatedFilledAndBackedUp()
        Dim master As New MyDB
        Assert.True(master.OpenDb("sqlserveroledb", "master", "sa", "", "(local)"))
        master.RunSql("CREATE DATABASE [pos_test]")
        Dim db As New MyDB
        Assert.True(db.OpenDb("sqlserveroledb", "pos_test", "sa", "pw", "(local)"))
        CreateVersionTable(db)
        Dim rows As Integer
        db.RunSql("update 版本表 set 备注=备注+'x' where 版本号='v1'", rows)
        Assert.Equal(1, rows)
        Dim names() As String = Nothing
        Assert.True(db.DB_Ret_ALL_TableName(names))
        Assert.Equal(New String() {"版本表"}, names)

        ' As 002's frmSet_db_select_SQL backs up, then restored under another name on the same server.
        db.RunSql("BACKUP DATABASE [pos_test] TO DISK='C:\SQL备份_pos_test.bak'  WITH Format")
        master.RunSql("RESTORE DATABASE [pos_copy] FROM DISK='C:\SQL备份_pos_test.bak'")
        Dim copy As New MyDB
        Assert.True(copy.OpenDb("sqlserveroledb", "pos_copy", "sa", "", "(local)"))
        Assert.Equal("ax", copy.GetOneData("select top 1 备注 from 版本表 order by 版本号"))
        copy.Close()
        db.Close()
        master.Close()
    End Sub

    ''' <summary>002's own MyDB on SQL Server turns the words True and False into 1 and 0, and leaves text that holds them.</summary>
    <Fact>
    Public Sub SqlServerTrueFalseWordsOnlyBecomeDigits()
        Dim master As New MyDB
        Assert.True(master.OpenDb("sqlserveroledb", "master", "sa", "", "(local)"))
        master.RunSql("CREATE DATABASE [pos_tf]")
        Dim db As New WindowsApplication1.MyDB
        Assert.True(db.OpenDb("sqlserveroledb", "pos_tf", "sa", "", "(local)"))
        db.RunSql("create table [员工] ([姓名] nvarchar(255), [有效] bit)")
        db.RunSql("insert into [员工] ([姓名],[有效]) values ('Trueman',True)")
        Assert.Equal("Trueman", db.GetOneData("select [姓名] from [员工] where [有效]=true"))
        db.Close()
        master.Close()
    End Sub
End Class
