Option Compare Text
Option Strict Off
Option Explicit On
Public Class frmselect_hjh

    ''' <summary>
    ''' The chosen shelf-floor value replaces txthjh. An empty result from Select_info leaves the
    ''' textbox unchanged.
    ''' </summary>
    Private Sub btnselecthjh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnselecthjh.Click
        Dim selectstr As String = ""
        selectstr = MyProg.Mdl_公共子程序.Select_info("货架楼层")
        If selectstr = "" Then Exit Sub
        txthjh.Text = selectstr

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Setting DialogResult before closing lets a ShowDialog caller tell Cancel from OK and
        ' read txthjh only when wanted.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
