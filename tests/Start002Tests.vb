Imports WindowsApplication1

''' <summary>002, the main program: its start through My.Application, behind the login.</summary>
Public Class Start002Tests

    ''' <summary>Answers the start's login box as the seed operator does.</summary>
    Private Shared Sub AnswerLogin(ByVal sender As Object, ByVal e As EventArgs)
        For Each f In Application.OpenForms.OfType(Of frmenter)().Where(Function(x) x.Visible).ToList()
            CType(sender, Timer).Stop()
            CType(GetType(frmenter).GetProperty("Cmbgh", ToolForms.Hidden).GetValue(f), ComboBox).Text = "管理员"
            CType(GetType(frmenter).GetProperty("TxtPass", ToolForms.Hidden).GetValue(f), TextBox).Text = "123"
            CType(GetType(frmenter).GetProperty("BtnOk", ToolForms.Hidden).GetValue(f), Button).PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub StartLogsInAndOpensFrmmainUnregistered()
        TestData.ResetDataFiles()
        Using login As New Timer With {.Interval = 50}
            AddHandler login.Tick, AddressOf AnswerLogin
            login.Start()
            Dim f = ToolForms.StartForm(GetType(frmmain))
            Try
                Assert.IsType(Of frmmain)(f)
                Assert.Equal("管理员", ToolForms.Ctl(f, "Lbcurgh").Text)
                Assert.Equal("未注册", ToolForms.Ctl(f, "lbreginfo").Text)
                Assert.Contains(f.Controls.OfType(Of MenuStrip)().First().Items.Cast(Of ToolStripItem)(), Function(i) i.Text = "基础数据维护")
            Finally
                f.Dispose()
            End Try
        End Using
    End Sub
End Class
