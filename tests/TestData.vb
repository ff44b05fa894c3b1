Imports System.IO

''' <summary>The data files the programs open beside themselves, put back as the build wrote them.</summary>
Public Module TestData
    Public Sub ResetDataFiles()
        Dim here = System.Windows.Forms.Application.StartupPath
        For Each f In Directory.GetFiles(Path.Combine(here, "pristine"))
            File.Copy(f, Path.Combine(here, Path.GetFileName(f)), True)
        Next
    End Sub
End Module

''' <summary>002's module members (its modules are Friend) and its start as frmmain runs it.</summary>
Public Module Program002
    Public Function Member(ByVal name As String) As System.Reflection.MemberInfo
        Const Statics = System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static
        Return GetType(WindowsApplication1.MyDB).Assembly.GetTypes().SelectMany(Function(t) t.GetMember(name, Statics)).First()
    End Function

    Public Function Run(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return CType(Member(name), System.Reflection.MethodInfo).Invoke(Nothing, args)
    End Function

    ''' <summary>frmmain's start on the seed data, the main file in the given folder: settings, both databases, then the seed operator logs in.</summary>
    Public Sub StartAndLogIn(Optional ByVal mainDbFolder As String = Nothing)
        Run("System_Default_init")
        Assert.True(Run("DbSys_open"))
        Run("read_gsxx")
        CType(Member("LOC_Str_dbpath"), System.Reflection.FieldInfo).SetValue(Nothing, If(mainDbFolder, System.Windows.Forms.Application.StartupPath))
        Assert.True(Run("DbMain_open"))
        Run("read_gsxx")
        Run("Read_sysinfo")
        Run("SysVal_read", "员工")
        Using f As New WindowsApplication1.frmenter("进入系统")
            f.Show()
            ToolForms.Ctl(f, "Cmbgh").Text = "管理员"
            ToolForms.Ctl(f, "TxtPass").Text = "123"
            CType(ToolForms.Ctl(f, "BtnOk"), System.Windows.Forms.Button).PerformClick()
            Assert.Equal(System.Windows.Forms.DialogResult.OK, f.DialogResult)
        End Using
        Run("Read_sysinfo")
        Run("Read_DGV_Alig_Format_Width")
        Run("System_Init_Val")
    End Sub

    ''' <summary>
    ''' 002 as its user starts it: My.Application makes frmmain, whose New runs the whole start and the
    ''' login, which is answered as the seed operator 管理员 with 123. The window is not shown (its
    ''' Shown steps open the first-run and reminder windows); its menus run as when clicked.
    ''' </summary>
    Public Function StartMain() As WindowsApplication1.frmmain
        Using login As New Timer With {.Interval = 50}
            AddHandler login.Tick, Sub()
                                       For Each f In Application.OpenForms.OfType(Of WindowsApplication1.frmenter)().Where(Function(x) x.Visible).ToList()
                                           login.Stop()
                                           ToolForms.Ctl(f, "Cmbgh").Text = "管理员"
                                           ToolForms.Ctl(f, "TxtPass").Text = "123"
                                           CType(ToolForms.Ctl(f, "BtnOk"), Button).PerformClick()
                                       Next
                                   End Sub
            login.Start()
            Return CType(ToolForms.StartForm(GetType(WindowsApplication1.frmmain)), WindowsApplication1.frmmain)
        End Using
    End Function

    ''' <summary>The program started as its user starts it, the job run against it with the modal-window player, and the program ended.</summary>
    Public Sub WithProgram(ByVal job As Action(Of WindowsApplication1.frmmain, User))
        Dim f = StartMain()
        Try
            Using u As New User()
                job(f, u)
            End Using
        Finally
            CloseMain(f)
        End Try
    End Sub

    ''' <summary>Clicks the item of the main window's menu bar found by its texts, top menu first.</summary>
    Public Sub ClickMenu(ByVal main As Form, ByVal ParamArray texts As String())
        Dim items As ToolStripItemCollection = main.Controls.OfType(Of MenuStrip)().First().Items
        Dim item As ToolStripMenuItem = Nothing
        For Each t In texts
            item = items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text.Replace("&", "") = t)
            items = item.DropDownItems
        Next
        item.PerformClick()
    End Sub

    ''' <summary>
    ''' Ends what StartMain started: the window, without its closing questions, every window the test
    ''' left (the dialogs the program never disposes stay among Mono's open forms), and both database links.
    ''' </summary>
    Public Sub CloseMain(ByVal main As Form)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        main.Dispose()
        CloseDatabases()
    End Sub

    ''' <summary>Closes the two database links the start opened.</summary>
    Public Sub CloseDatabases()
        CType(CType(Member("CNmain"), System.Reflection.FieldInfo).GetValue(Nothing), WindowsApplication1.MyDB).Close()
        CType(CType(Member("CNsys"), System.Reflection.FieldInfo).GetValue(Nothing), WindowsApplication1.MyDB).Close()
    End Sub
End Module

''' <summary>
''' Plays the user on the modal windows the code under test opens: a message box is noted and
''' answered (a Yes/No box with the next of Replies, else No); any other window, once it is on
''' top, gets the next step written for its type.
''' </summary>
Public Class User
    Implements IDisposable
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Replies As New Queue(Of String)
    Private ReadOnly Steps As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly Busy As New HashSet(Of Form)
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Public Sub New()
        Ticker.Start()
    End Sub

    Public Sub [On](ByVal formName As String, ByVal act As Action(Of Form))
        Steps.Enqueue(New KeyValuePair(Of String, Action(Of Form))(formName, act))
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim top = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If top Is Nothing OrElse Busy.Contains(top) Then Return
        If top.GetType().Name = "MessageBoxForm" Then
            Busy.Add(top)
            Messages.Add(CStr(top.GetType().GetField("msgbox_text", ToolForms.Hidden).GetValue(top)))
            Dim buttons = top.Controls.OfType(Of Button)().ToList()
            Dim reply = If(buttons.Any(Function(b) b.Text = "Yes"), If(Replies.Count > 0, Replies.Dequeue(), "No"), "OK")
            buttons.First(Function(b) b.Text = reply).PerformClick()
        ElseIf Steps.Count > 0 AndAlso Steps.Peek().Key = top.GetType().Name Then
            Dim act = Steps.Dequeue().Value
            Busy.Add(top)
            top.BeginInvoke(New MethodInvoker(Sub()
                                                  Try
                                                      act(top)
                                                  Finally
                                                      Busy.Remove(top)
                                                  End Try
                                              End Sub))
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
