Imports WindowsApplication1

''' <summary>002, the main program: its start through My.Application.</summary>
Public Class Start002Tests

    <Fact>
    Public Sub StartOpensFrmmainWithItsMenu()
        Dim f = ToolForms.StartForm(GetType(frmmain))
        Try
            Assert.IsType(Of frmmain)(f)
            ' Showing it runs InitializeComponent's resource reads and the form's own start.
            f.Show()
            Dim menu = f.Controls.OfType(Of MenuStrip)().First()
            Assert.Contains(menu.Items.Cast(Of ToolStripItem)(), Function(i) i.Text = "基础数据维护")
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
