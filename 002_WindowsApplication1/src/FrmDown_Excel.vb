''' <summary>
''' Form whose link opens, in the default browser, a download address for the Access database engine
''' installer built from a shared host constant.
''' </summary>
Public Class FrmDown_Excel
   
    Private Sub lbhttp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbhttp.LinkClicked
        ' Marks the link visited so it shows its visited color.
        CType(sender, LinkLabel).LinkVisited = True
        System.Diagnostics.Process.Start("http://" & MyVal.Mdl_全局常量.OCEAN_http_url & "/progam/AccessDatabaseEngine.exe")
    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' Runs after InitializeComponent, once the form exists.
        MyProg.Mdl_公共子程序.SetIcon(Me)

    End Sub
End Class
