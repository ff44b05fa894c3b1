' Lets the user edit the delivery address of one order, identified by the order number given to
' the constructor. The constructor fills the cmbshe list and prefills every field from its
' arguments. OK checks the fields, copies them into an address record through writx_xx and submits
' it with Order_sj_address_chg, closing with DialogResult.OK only when that call returns True. The
' cmbshi and cmbqu lists are rebuilt from the current upper-level choices each time they get
' focus.
Option Compare Text
Public Class frmset_hyxcx_order_chg_sj_address
    Dim order_djbh As String = ""
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btndown_ssq_info_Click(sender As System.Object, e As System.EventArgs) Handles btndown_ssq_info.Click
        Dim ret As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' An empty return counts as success, and only then is cmbshe refilled and the message
        ' shown. Any other result shows nothing, and the cursor is reset in both cases.
        ret = Class_ocean.down_ssq_info(Class_ocean.SOFTID)
        If ret = "" Then
            HY_wxxcx.mdl_wxxcx_hy_para.fill_cmbshe(cmbshe)
            MessageBox.Show("下载完成")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub New(ByVal _order_djbh As String, ByVal dz_she As String, ByVal dz_shi As String, ByVal dz_qu As String, ByVal dz_address As String, ByVal dz_lxr As String, ByVal dz_sj As String, ByVal dz_tel As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        order_djbh = _order_djbh
        ' The list is filled before Text is set, so filling it cannot overwrite the prefilled
        ' value.
        HY_wxxcx.mdl_wxxcx_hy_para.fill_cmbshe(cmbshe)
        cmbshe.Text = dz_she
        cmbshi.Text = dz_shi
        cmbqu.Text = dz_qu
        txtaddress.Text = dz_address
        txtlxr.Text = dz_lxr
        txtsj.Text = dz_sj
        txttel.Text = dz_tel
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click

        Dim Zt_address As HY_wxxcx.mdl_wxxcx_hy_para._Zt_address
        ' txttel is the only optional field. Or evaluates every test, with no short-circuit.
        If cmbshe.Text = "" Or cmbshi.Text = "" Or cmbqu.Text = "" Or txtaddress.Text = "" Or txtsj.Text = "" Or txtlxr.Text = "" Then
            MessageBox.Show("请填写完整!")
            Exit Sub
        End If
        ' The record is passed ByRef, so writx_xx fills it in place.
        Call writx_xx(Zt_address)
        If HY_wxxcx.mdl_wxxcx_hy_para.Order_sj_address_chg(order_djbh, Zt_address) = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub writx_xx(ByRef Zt_address_info As HY_wxxcx.mdl_wxxcx_hy_para._Zt_address)

        Zt_address_info.she = cmbshe.Text
        Zt_address_info.shi = cmbshi.Text
        Zt_address_info.qu = cmbqu.Text
        ' The combo values are copied as shown, while only the typed fields go through
        ' OC_Str_Rules. txtsj feeds storename.
        Zt_address_info.address = MyProg.Mdl_公共子程序.OC_Str_Rules(txtaddress.Text)
        Zt_address_info.lxr = MyProg.Mdl_公共子程序.OC_Str_Rules(txtlxr.Text)
        Zt_address_info.storename = MyProg.Mdl_公共子程序.OC_Str_Rules(txtsj.Text)
        Zt_address_info.tel = MyProg.Mdl_公共子程序.OC_Str_Rules(txttel.Text)
    End Sub

    Private Sub cmbshi_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbshi.GotFocus
        Dim temp_str As String
        ' The typed text is saved and put back, because refilling the list can replace it.
        temp_str = cmbshi.Text
        HY_wxxcx.mdl_wxxcx_hy_para.fill_cmbshi(cmbshi, cmbshe.Text)
        cmbshi.Text = temp_str
    End Sub

    Private Sub cmbqu_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbqu.GotFocus
        Dim temp_str As String
        temp_str = cmbqu.Text
        HY_wxxcx.mdl_wxxcx_hy_para.fill_cmbqu(cmbqu, cmbshe.Text, cmbshi.Text)
        cmbqu.Text = temp_str
    End Sub
End Class
