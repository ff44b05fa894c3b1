' Stand-in for FastReport's preview and designer windows (see Report.vb): the preview shows the
' registered tables, one grid a table, with a print button; the designer edits the template's
' text and saves it back to its file.
Imports System.IO
Imports System.Windows.Forms

Namespace Global.FastReport

    Friend Class PreviewForm
        Inherits Form

        Public Sub New(ByVal report As Report)
            Text = "打印预览 - " & Path.GetFileName(report.FileName)
            Width = 800 : Height = 600
            Dim tabs As New TabControl With {.Dock = DockStyle.Fill}
            For Each dt As DataTable In report.Tables
                Dim page As New TabPage(dt.TableName)
                page.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = dt})
                tabs.TabPages.Add(page)
            Next
            Dim btnPrint As New Button With {.Text = "打印", .Dock = DockStyle.Top}
            AddHandler btnPrint.Click, Sub() report.Print()
            Controls.Add(tabs)
            Controls.Add(btnPrint)
        End Sub
    End Class

    Friend Class DesignForm
        Inherits Form

        Public Sub New(ByVal report As Report)
            Text = "打印格式设计 - " & Path.GetFileName(report.FileName)
            Width = 800 : Height = 600
            Dim txt As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Both,
                                         .Text = File.ReadAllText(report.FileName)}
            Dim btnSave As New Button With {.Text = "保存", .Dock = DockStyle.Top}
            AddHandler btnSave.Click, Sub()
                                          File.WriteAllText(report.FileName, txt.Text)
                                          report.Load(report.FileName)
                                      End Sub
            Controls.Add(txt)
            Controls.Add(btnSave)
        End Sub
    End Class

End Namespace
