Imports WindowsApplication1

''' <summary>002, the main program: its start through My.Application, behind the login.</summary>
Public Class Start002Tests

    ''' <summary>
    ''' Starts the real program through its login and checks what the main form shows before any
    ''' registration; the Finally always closes the main form, even when an assert fails.
    ''' </summary>
    <Fact>
    Public Sub StartLogsInAndOpensFrmmainUnregistered()
        TestData.ResetDataFiles()
        Dim f = Program002.StartMain()
        Try
            Assert.Equal("管理员", ToolForms.Ctl(f, "Lbcurgh").Text)
            Assert.Equal("未注册", ToolForms.Ctl(f, "lbreginfo").Text)
            Program002.ClickMenu(f, "基础数据维护", "客户信息")
            ' The menu item opens a frmkh_Find window, and Single fails the test unless exactly
            ' one is open; it is closed so CloseMain finds only the main form.
            Application.OpenForms.OfType(Of frmkh_Find)().Single().Close()
        Finally
            Program002.CloseMain(f)
        End Try
    End Sub
End Class
