' Main-form click handlers that open other windows or show the server's current time; each handler
' stands alone, with no shared state or required call order.
Option Compare Text

Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.dbconn
Imports WindowsApplication1.dbconn.SQLHelper
Imports System.Data.SqlClient
Imports System


Imports NPOI.HSSF.UserModel
Imports NPOI.XSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.Extractor
Imports NPOI.Util
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    Private Sub 会员充值自动赠送代金券活动ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 会员充值自动赠送代金券活动ToolStripMenuItem.Click
        ' Each click builds a new instance, so repeated clicks open separate windows.
        Dim F As New frmdjj_zjhd_find("会员充值赠券")
        ' A just-constructed form is never Nothing, so Show runs unless construction left it
        ' disposed.
        If F Is Nothing OrElse F.IsDisposed Then
        Else
            F.Show()
        End If
    End Sub





    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The time comes from the server, formatted with the shared OC_format_DateTime pattern.
        MessageBox.Show(Class_ocean.return_server_datetime.ToString(OC_format_DateTime))
    End Sub

    Private Sub 微信商家小程序登陆帐号设置客户供应商会员ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 微信商家小程序登陆帐号设置客户供应商会员ToolStripMenuItem.Click
        Dim F As New frmwxxcx_khgys_list
        If F Is Nothing OrElse F.IsDisposed Then
        Else
            F.Show()
        End If
    End Sub

    Private Sub 书单ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 书单ToolStripMenuItem.Click
        ' Opening is left entirely to the module method.
        HY_wxxcx.mdl_msgcent.window_sd_list_open()
    End Sub
End Class
