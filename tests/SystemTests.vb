Imports System.IO
Imports WindowsApplication1

''' <summary>
''' 002's 系统 menu (jobs #108–#122), each job from frmmain's own menu item as the user runs it,
''' then the rules those jobs rest on.
''' </summary>
Public Class SystemTests
    Private Shared ReadOnly SysMdb As String = Path.Combine(Application.StartupPath, "bksys.mdb")
    Private Shared ReadOnly MainMdb As String = Path.Combine(Application.StartupPath, "bkdata.mdb")

    ''' <summary>The window of that type the main window opened with Show.</summary>
    Private Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>系统 > 系统设置, then the page the named button hosts in the settings window.</summary>
    Private Shared Function SettingsPage(Of T As Form)(ByVal main As Form, ByVal button As String) As T
        Program002.ClickMenu(main, "系统", "系统设置")
        Dim settings = Opened(Of frmset)()
        ToolForms.Click(settings, button)
        Return settings.Controls.Find("panset", True).Single().Controls.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' 系统设置 > 零售参数设置 on a fresh install: the seeded settings (shortcut keys among them) pass
    ''' the page's checks, so a changed setting is saved and shown again after a restart.
    ''' </summary>
    <Fact>
    Public Sub RetailSettings_ChangedSettingIsSavedAndShownAfterARestart()
        TestData.ResetDataFiles()
        Dim was As Boolean
        Dim f = Program002.StartMain()
        Try
            Dim page = SettingsPage(Of frmset_LS)(f, "btnls")
            Dim box = CType(ToolForms.Ctl(page, "chkqtls_chck"), CheckBox)
            was = box.Checked
            box.Checked = Not was
            Using u As New User()
                ToolForms.Click(page, "Btnsave")
                Assert.Equal({"保存完成！"}, u.Messages)
            End Using
            Opened(Of frmset)().Close()
        Finally
            Program002.CloseMain(f)
        End Try
        f = Program002.StartMain()
        Try
            Dim page = SettingsPage(Of frmset_LS)(f, "btnls")
            Assert.Equal(Not was, CType(ToolForms.Ctl(page, "chkqtls_chck"), CheckBox).Checked)
            Opened(Of frmset)().Close()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub
End Class
