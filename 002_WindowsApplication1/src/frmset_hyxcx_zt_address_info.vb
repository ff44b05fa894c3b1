' Edits one address record through a form: three linked region combo boxes, address, phone,
' contact, warehouse and a default flag. The constructor stores the id. Load fills the top region
' list and the warehouse list before Shown copies the stored record into the controls, so the
' lists exist when their text is set. OK checks the required fields, copies the controls into a
' new record through writx_xx and saves it, closing with DialogResult.OK only if the save
' succeeds.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Public Class frmset_hyxcx_zt_address_info

    ''' <summary>
    ''' Id of the record being edited. An empty value makes Shown load nothing, and the saved record
    ''' then carries an empty id.
    ''' </summary>
    Dim sou_address_id As String = ""

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
    Private Sub btndown_ssq_info_Click(sender As Object, e As EventArgs) Handles btndown_ssq_info.Click
        ' The region lists are refilled and the message is shown only when the download returns an
        ' empty string.
        Me.Cursor = Cursors.WaitCursor
        If Class_ocean.down_ssq_info(Class_ocean.SOFTID) = "" Then
            Call HY_wxxcx.mdl_wxxcx_hy_para.fill_cmbshe(cmbshe)
            MessageBox.Show("下载完成")
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Sub New(_sou_address_id As String)
        InitializeComponent()
        sou_address_id = _sou_address_id
    End Sub
    Public Sub load_info(address_id As String)
        sou_address_id = address_id
        Call HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_read_arr(address_id)
        ' When the read leaves the shared array as Nothing, the controls keep their current
        ' values.
        If HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR Is Nothing Then

        Else

            cmbshe.Text = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR(0).she
            cmbshi.Text = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR(0).shi
            cmbqu.Text = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR(0).qu
            txtaddress.Text = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR(0).address
            txttel.Text = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR(0).tel
            txtlxr.Text = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR(0).lxr

            ' The store label is set before the warehouse text, so a SelectedValueChanged raised
            ' by that assignment recomputes the label from the warehouse.
            lbstorename.Text = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR(0).storename
            cmbckname.Text = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR(0).ckname
            chkdefault_address_flag.Checked = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_ARR(0).default_address_flag
        End If
    End Sub
    Private Sub frmset_hyxcx_zt_address_info_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call HY_wxxcx.mdl_wxxcx_hy_para.fill_cmbshe(cmbshe)
        Call Mdl_填充.Fill_Ck(cmbckname, "", False, True, True)
        lbstorename.Text = ""

    End Sub

    Private Sub frmset_hyxcx_zt_address_info_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If sou_address_id <> "" Then
            Call load_info(sou_address_id)
        End If

    End Sub

    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
        ' Any one of these six blank fields blocks the save. Warehouse and store are not required.
        If cmbshe.Text = "" Or
            cmbshi.Text = "" Or
            cmbqu.Text = "" Or
            txtaddress.Text = "" Or
            txttel.Text = "" Or
            txtlxr.Text = "" Then
            MessageBox.Show("请填写完整!")
            Exit Sub
        End If
        Dim Zt_address_info2 As New HY_wxxcx.mdl_wxxcx_hy_para._Zt_address

        Call writx_xx(Zt_address_info2)
        Dim baccess As Boolean = HY_wxxcx.mdl_wxxcx_hy_para.Zt_address_save(Zt_address_info2)
        If baccess Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub writx_xx(ByRef Zt_address_info As HY_wxxcx.mdl_wxxcx_hy_para._Zt_address)
        Zt_address_info.address_id = sou_address_id
        Zt_address_info.she = cmbshe.Text
        Zt_address_info.shi = cmbshi.Text
        Zt_address_info.qu = cmbqu.Text
        ' Only address, phone and contact pass through OC_Str_Rules. The combo and label texts are
        ' copied unchanged.
        Zt_address_info.address = OC_Str_Rules(txtaddress.Text)
        Zt_address_info.tel = OC_Str_Rules(txttel.Text)
        Zt_address_info.lxr = OC_Str_Rules(txtlxr.Text)

        Zt_address_info.storename = lbstorename.Text
        Zt_address_info.ckname = cmbckname.Text
        Zt_address_info.default_address_flag = chkdefault_address_flag.Checked
    End Sub

    Private Sub cmbshi_GotFocus(sender As Object, e As EventArgs) Handles cmbshi.GotFocus
        ' The list is rebuilt for the current upper-level region, and the typed text is saved and
        ' put back so the refill does not lose it.
        Dim shistr As String = cmbshi.Text
        Call HY_wxxcx.mdl_wxxcx_hy_para.fill_cmbshi(cmbshi, cmbshe.Text)
        cmbshi.Text = shistr
    End Sub

    Private Sub cmbqu_GotFocus(sender As Object, e As EventArgs) Handles cmbqu.GotFocus
        Dim qustr As String = cmbqu.Text
        Call HY_wxxcx.mdl_wxxcx_hy_para.fill_cmbqu(cmbqu, cmbshe.Text, cmbshi.Text)
        cmbqu.Text = qustr
    End Sub

    Private Sub cmbckname_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbckname.SelectedValueChanged
        ' The store label always follows the chosen warehouse name.
        lbstorename.Text = MyProg.Mdl_公共子程序.get_storename_from_ck(cmbckname.Text)
    End Sub
End Class
