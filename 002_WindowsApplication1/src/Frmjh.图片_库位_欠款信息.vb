' Event handlers for the purchase form's extra features: showing or hiding the document picture
' list, opening the supplier's transaction documents, opening a batch product-edit dialog on the
' grid, showing storage locations in the grid, and checking grid rows whose products have
' pictures.
Option Compare Text

Partial Public Class Frmjh
    Inherits System.Windows.Forms.Form

    Private Sub lbdispic_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbdispic.LinkClicked
        UC_ywdj_pic_list1.Visible = Not UC_ywdj_pic_list1.Visible

        ' Runs after the toggle so the label text matches the list's new visibility.
        lbdispic_text()
    End Sub

    Private Sub lbdispic_text()

        If UC_ywdj_pic_list1.Visible Then
            Me.lbdispic.Text = "点击隐藏单据图片 ▲"
        Else
            Me.lbdispic.Text = "点击添加单据图片 ▼"
        End If
    End Sub

    Private Sub lbgys_qkxx_Click(sender As Object, e As EventArgs) Handles lbgys_qkxx.Click
#Region "打开对应客户的往来单据"
        ' Opens documents only when the label's Tag holds a value, which is passed on as the
        ' document key.
        If Me.lbgys_qkxx.Tag <> "" Then
            Look_YWDJ(YwDj_Type.Jh_zsd, CStr(Me.lbgys_qkxx.Tag), False, False)
        End If
#End Region
    End Sub

    Private Sub 批量更改商品档案ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 批量更改商品档案ToolStripMenuItem.Click
        Dim f3 As New FrmDoc_Tool_Chg(Me.DGV)

        If IsNothing(f3) Then Exit Sub
        If f3.IsDisposed Then Exit Sub
        f3.ShowDialog()
        f3.Dispose()

    End Sub

    Private Sub 显示商品的存放库位信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 显示商品的存放库位信息ToolStripMenuItem.Click
        ' The message appears only when the call reports success; otherwise nothing is shown.
        If class_kw.DGV_disp_kcmc(Me.DGV, "") Then
            MessageBox.Show("商品的存放库位信息已经显示在表格中!")
        Else

        End If
    End Sub

    Private Sub 将有图片的商品勾选ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 将有图片的商品勾选ToolStripMenuItem.Click
        Dim SpId As Int64 = 0

        For j As Integer = 0 To Me.DGV.Rows.Count - 1
            ' Each row is unchecked first, so rows with no valid product id or no picture end
            ' unchecked.
            Me.DGV.Rows(j).Cells("选取").Value = False
            SpId = WindowsApplication1.MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_LongVal(Me.DGV.Rows(j).Cells("bkid").Value)
            If SpId <= 0 Then Continue For
            If Sp.Get_Sp_picurl(SpId) <> "" Then
                Me.DGV.Rows(j).Cells("选取").Value = True
            End If
        Next
    End Sub
End Class
