Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports 数据库连接参数修改工具

''' <summary>
''' 001, the database link tool. Its Load asks for the authorisation code before anything else; the
''' check stays as written and these tests begin behind it: the form is built as the start builds it
''' but not shown, and the settings file is opened as Load opens it after the check.
''' </summary>
Public Class DbLinkToolTests
    Private ReadOnly SysMdb As String = Path.Combine(Application.StartupPath, "bksys.mdb")

    Private Function OpenBehindCheck() As Form
        TestData.ResetDataFiles()
        Dim f = ToolForms.StartForm(GetType(frmDb_Link_CHG))
        Dim sysDb = CType(f.GetType().GetField("SysDb", ToolForms.Hidden).GetValue(f), MyDB)
        sysDb.OpenDb("access", SysMdb, "admin", "", "")
        Return f
    End Function

    <Fact>
    Public Sub StartOpensTheLinkForm()
        Dim f = ToolForms.StartForm(GetType(frmDb_Link_CHG))
        Assert.IsType(Of frmDb_Link_CHG)(f)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ChosenFileGivesItsFolderAndSaveStoresIt()
        Dim f = OpenBehindCheck()
        Dim folder = Path.Combine(Path.GetTempPath(), "link_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.Copy(SysMdb, Path.Combine(folder, "bkdata.mdb"))
        Try
            Using d As New ToolDialogAnswers(Path.Combine(folder, "bkdata.mdb"), "Yes")
                ToolForms.Click(f, "BtnSelectFile")
                Assert.Equal(folder, ToolForms.Ctl(f, "TxtDbPath").Text)
                ToolForms.Click(f, "BtnSave_Mdb")
                Assert.Equal("更新完成！", d.Messages.Last())
            End Using
            Assert.Equal(folder, ToolForms.ReadOne(SysMdb, "select 值 from 新系统信息 where 参数名=@p", "数据库路径"))
        Finally
            f.Dispose()
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub FolderWithoutTheMainFileIsRefused()
        Dim f = OpenBehindCheck()
        Dim before = ToolForms.ReadOne(SysMdb, "select 值 from 新系统信息 where 参数名=@p", "数据库路径")
        ToolForms.Ctl(f, "TxtDbPath").Text = Path.GetTempPath()
        Using d As New ToolDialogAnswers("Yes")
            ToolForms.Click(f, "BtnSave_Mdb")
            Assert.Equal("数据库文件不能找到！", d.Messages.Last())
        End Using
        Assert.Equal(before, ToolForms.ReadOne(SysMdb, "select 值 from 新系统信息 where 参数名=@p", "数据库路径"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SqlServerSettingsAreSavedAndReadBack()
        Dim f = OpenBehindCheck()
        Dim values As New Dictionary(Of String, String) From {
            {"SQLServerName", "(local)"}, {"SQLDBname", "bksale_net"}, {"SQLUsername", "sa"}, {"SQLPassword", "p'w"}}
        For Each v In values
            ToolForms.Ctl(f, "Txt" & v.Key).Text = v.Value
        Next
        Using d As New ToolDialogAnswers("Yes")
            ToolForms.Click(f, "BtnSave_Sql")
            Assert.Equal("更新完成！", d.Messages.Last())
        End Using
        For Each v In values
            Assert.Equal(v.Value, ToolForms.ReadOne(SysMdb, "select 值 from 新系统信息 where 参数名=@p", v.Key))
        Next
        f.Dispose()
    End Sub

    <Fact>
    Public Sub OfflineSaleSwitchIsStored()
        Dim f = OpenBehindCheck()
        CType(ToolForms.Ctl(f, "chkdwxs"), CheckBox).Checked = True
        Using d As New ToolDialogAnswers("Yes")
            ToolForms.Click(f, "btndwxs")
            Assert.Equal("更新完成！", d.Messages.Last())
        End Using
        Assert.Equal("1", ToolForms.ReadOne(SysMdb, "select 值 from 新系统信息 where 参数名=@p", "启用断网销售"))
        f.Dispose()
    End Sub
End Class

''' <summary>Drives the small tools' forms as a user does: the start form, controls by name, clicks.</summary>
Public Module ToolForms
    Public Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The form the program's My.Application makes its main form, for the given command line.</summary>
    Public Function StartForm(ByVal formType As Type, ByVal ParamArray args As String()) As Form
        Dim appType = formType.Assembly.GetTypes().First(Function(t) t.Name = "MyApplication")
        Dim app = Activator.CreateInstance(appType, True)
        appType.GetProperty("InternalCommandLine", Hidden).SetValue(app, New ReadOnlyCollection(Of String)(args))
        appType.GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        Return CType(appType.GetProperty("MainForm", Hidden Or BindingFlags.Public).GetValue(app), Form)
    End Function

    Public Function Ctl(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True).Single()
    End Function

    ''' <summary>Runs what a click on the named control runs.</summary>
    Public Sub Click(ByVal f As Form, ByVal name As String)
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(Ctl(f, name), {EventArgs.Empty})
    End Sub

    ''' <summary>The first column of the first row a query gives on a data file, Nothing for none.</summary>
    Public Function ReadOne(ByVal file As String, ByVal sql As String, ByVal ParamArray values As Object()) As Object
        Using cn As New SqliteConnection("Data Source=" & file)
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = sql
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue(If(i = 0, "@p", "@p" & i), values(i))
                Next
                Dim v = cmd.ExecuteScalar()
                Return If(IsDBNull(v), Nothing, v)
            End Using
        End Using
    End Function
End Module

''' <summary>
''' Answers the modal dialogs that the code under test opens and keeps the text of each message box.
''' A box with only OK is answered OK; a Yes/No box, a file or a folder dialog takes the next reply
''' in turn ("Yes", "No", or the path to choose); with no reply left it is answered No or Cancel.
''' </summary>
Public Class ToolDialogAnswers
    Implements IDisposable
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly replies As Queue(Of String)
    Private ReadOnly answered As New HashSet(Of Form)
    Private WithEvents ticker As New Timer With {.Interval = 50}

    Public Sub New(ByVal ParamArray replies As String())
        Me.replies = New Queue(Of String)(replies)
        ticker.Start()
    End Sub

    Private Function NextReply(ByVal fallback As String) As String
        Return If(replies.Count > 0, replies.Dequeue(), fallback)
    End Function

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        Const Own = ToolForms.Hidden Or BindingFlags.DeclaredOnly
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not answered.Contains(x)).ToList()
            answered.Add(f)
            Dim owner = f.GetType().GetField("owner", Own)?.GetValue(f)
            If TypeOf owner Is FileDialog Then
                Dim chosen = NextReply(Nothing)
                If chosen Is Nothing Then f.DialogResult = DialogResult.Cancel : Continue For
                CType(GetType(FileDialog).GetField("fileNameComboBox", Own).GetValue(owner), ComboBox).Text = chosen
                CType(GetType(FileDialog).GetField("openSaveButton", Own).GetValue(owner), Button).PerformClick()
            ElseIf TypeOf owner Is FolderBrowserDialog Then
                Dim chosen = NextReply(Nothing)
                If chosen IsNot Nothing Then CType(owner, FolderBrowserDialog).SelectedPath = chosen
                f.DialogResult = If(chosen Is Nothing, DialogResult.Cancel, DialogResult.OK)
            Else
                Dim text = f.GetType().GetField("msgbox_text", Own)?.GetValue(f)
                If text IsNot Nothing Then Messages.Add(text)
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim reply = If(buttons.Any(Function(b) b.Text = "Yes"), NextReply("No"), "OK")
                buttons.First(Function(b) b.Text = reply OrElse b.Text = "Cancel").PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
