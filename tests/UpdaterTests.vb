Imports System.IO
Imports System.Linq
Imports Microsoft.Win32
Imports upsoft

''' <summary>
''' 004, the updater. The folder it runs from (here the test run's folder) is the update package; it is
''' copied over an install folder of the test's own, found through Mono's registry or chosen.
''' </summary>
Public Class UpdaterTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test gets its own install folder. The
    ''' constructor creates it and Dispose deletes it with its contents.
    ''' </summary>
    Private ReadOnly install As String = Path.Combine(Path.GetTempPath(), "install_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The program's file name comes from the package's soft.ini: the single line starting with
    ''' exename=, with those 8 characters cut off. Single fails when that line is missing or
    ''' repeated.
    ''' </summary>
    Private ReadOnly exeName As String = File.ReadAllLines(Path.Combine(Application.StartupPath, "soft.ini")).
        Single(Function(l) l.StartsWith("exename=")).Substring(8)

    Public Sub New()
        Directory.CreateDirectory(install)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(install, True)
    End Sub

    <Fact>
    Public Sub StartShowsPackageAndInstallPathFromRegistry()
        Using key = Registry.LocalMachine.CreateSubKey("Software\bksalepath")
            ' Stored with a trailing backslash, while txtpath is expected to show the folder
            ' without it.
            key.SetValue("path", install & "\")
        End Using
        Try
            Dim f = ToolForms.StartForm(GetType(Frmupsoft))
            Assert.IsType(Of Frmupsoft)(f)
            f.Show()
            Assert.Equal(install, ToolForms.Ctl(f, "txtpath").Text)
            Assert.NotEqual("", ToolForms.Ctl(f, "lbSoftName").Text)
            Assert.True(ToolForms.Ctl(f, "btnok").Enabled)
            f.Dispose()
        Finally
            ' Removed in Finally so that later tests do not find this install path.
            Registry.LocalMachine.DeleteSubKeyTree("Software\bksalepath")
        End Try
    End Sub

    <Fact>
    Public Sub UpgradeBacksUpThenCopiesThePackageOverTheChosenFolderAndStartsUpdb()
        ' Old files are put in place first: the program file holding "old" and an extra kept.txt.
        ' This lets the test check both the backup and what survives the copy.
        File.WriteAllText(Path.Combine(install, exeName), "old")
        File.WriteAllText(Path.Combine(install, "kept.txt"), "kept")
        ' The working directory is saved here and restored in Finally, so the tests after this one
        ' start from the same directory.
        Dim here = Directory.GetCurrentDirectory()
        Dim f = ToolForms.StartForm(GetType(Frmupsoft))
        Try
            f.Show()
            ' The dialog answers carry the program file's path, which the folder choice behind
            ' BtnSelectFile receives; txtpath then shows that file's folder.
            Using d As New ToolDialogAnswers(Path.Combine(install, exeName))
                ToolForms.Click(f, "BtnSelectFile")
                Assert.Equal(install, ToolForms.Ctl(f, "txtpath").Text)
                ToolForms.Click(f, "btnok")
                ' An empty message list means the upgrade asked nothing and reported no failure.
                Assert.Empty(d.Messages)
            End Using
            ' The form disposes itself once the upgrade finishes.
            Assert.True(f.IsDisposed)
        Finally
            f.Dispose()
            Directory.SetCurrentDirectory(here)
        End Try
        ' Each of these package files must be byte-for-byte the same in the install folder after
        ' the copy.
        For Each name In {exeName, "upsoft.exe", "soft.ini", "updb.exe"}
            Assert.Equal(File.ReadAllBytes(Path.Combine(Application.StartupPath, name)), File.ReadAllBytes(Path.Combine(install, name)))
        Next
        Assert.True(File.Exists(Path.Combine(install, "kept.txt")))
        ' 升级前进行备份 copied the install folder's files, as they were, to c:\…_升级前备份_<time>.
        Dim backup = Directory.GetDirectories(Path.Combine(Environment.GetEnvironmentVariable("POS_DRIVES"), "c"), "*_升级前备份_*").Single()
        Assert.Equal("old", File.ReadAllText(Path.Combine(backup, exeName)))
        Assert.Equal("kept", File.ReadAllText(Path.Combine(backup, "kept.txt")))
    End Sub

    <Fact>
    Public Sub FolderWithoutTheProgramIsLeftAloneOnNo()
        Dim f = ToolForms.StartForm(GetType(Frmupsoft))
        f.Show()
        ToolForms.Ctl(f, "txtpath").Text = install
        ' With no program file in the folder, the upgrade asks whether to go on; answering "No"
        ' must leave the folder empty.
        Using d As New ToolDialogAnswers("No")
            ToolForms.Click(f, "btnok")
            Assert.Equal("不能从软件安装路径里找到指定的程序，您确认要升级吗？", d.Messages.Single())
        End Using
        Assert.Empty(Directory.GetFileSystemEntries(install))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub UpgradeConfirmedOnAnEmptyPathFailsAndLeavesTheButtonUsable()
        Dim f = ToolForms.StartForm(GetType(Frmupsoft))
        Try
            f.Show()
            ToolForms.Ctl(f, "txtpath").Text = ""
            ' The backup is turned off, so the copy is the step that fails on the empty path. The
            ' failure is the second message, after the confirmation.
            CType(ToolForms.Ctl(f, "chkbak"), CheckBox).Checked = False
            Using d As New ToolDialogAnswers("Yes")
                ToolForms.Click(f, "btnok")
                Assert.StartsWith("复制文件失败", d.Messages(1))
            End Using
            Assert.False(f.IsDisposed)
            Assert.True(ToolForms.Ctl(f, "btnok").Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CurrentVersionFollowsTheFolderInThePathBox()
        Dim f = ToolForms.StartForm(GetType(Frmupsoft))
        Try
            f.Show()
            ' Pointing the path at the package folder itself makes the current version the one
            ' being installed, so both labels show the same value.
            ToolForms.Ctl(f, "txtpath").Text = Application.StartupPath
            Assert.NotEqual("", ToolForms.Ctl(f, "LbCurVer").Text)
            Assert.Equal(ToolForms.Ctl(f, "LbNewVer").Text, ToolForms.Ctl(f, "LbCurVer").Text)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
