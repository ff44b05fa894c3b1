''' <summary>
''' Shows a store-selection dialog whose caller reads ywlx once it closes with OK; it offers two
''' business-type checkboxes that build ywlx on OK, and Cancel closes it without setting ywlx.
''' </summary>
Public Class frmselect_storename_rq


    ''' <summary>
    ''' Holds quoted business-type codes joined by commas, one per checked box.
    ''' </summary>
    Public ywlx As String = ""
    Private Sub frmselect_storename_rq_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call Fill_StoreName(cmbstorename, True, True, True)
        Me.nudts.Value = 6

    End Sub

    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnok_Click(sender As System.Object, e As System.EventArgs) Handles btnok.Click
        ' With neither box checked, a message appears and the dialog stays open.
        If Me.chkyw_ls.Checked = False And Me.chkyw_pf.Checked = False Then
            MessageBox.Show("必须要选择一项业务!")
            Exit Sub
        End If
        Me.ywlx = ""
        If Me.chkyw_ls.Checked = True Then Me.ywlx &= ",'" & YwDj_Type.Lsd & "'"
        If Me.chkyw_pf.Checked = True Then Me.ywlx &= ",'" & YwDj_Type.Pf_zsd & "'"

        ' Each code was appended with a leading comma, so trimming removes the extra first one.
        Me.ywlx = Me.ywlx.Trim(","c)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
