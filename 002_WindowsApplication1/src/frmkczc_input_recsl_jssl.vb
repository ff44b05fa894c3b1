Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' How much of one transferred item the receiving warehouse takes and how much it refuses, with
''' when and why; the caller writes them. Received plus refused must equal the transferred quantity.
''' </summary>
Public Class frmkczc_input_recsl_jssl
    Dim _Djbh As String
    Dim _bkid As Long
    Dim _Zcsl As Decimal

    Public Sub New(ByVal Djbh As String, ByVal Bkid As Long)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        _Djbh = Djbh
        _bkid = Bkid
    End Sub

    Private Sub frmkczc_input_recsl_jssl_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        Fill_Ywdjbz(cmbrecbz)
        Fill_Ywdjbz(cmbnojsbz)
        Dim buf As New Mdl_全局变量._Zc_rec_nojs
        If MyDJ.Mdl_金额_收款单_付款单.ZCD_Get_sl(_Djbh, _bkid, buf) = False Then Exit Sub
        _Zcsl = buf.ZCSL
        lbzcsl.Text = buf.ZCSL.ToString(Mdl_全局变量.OC_format_Num)
        txtrecsl.Text = buf.recsl.ToString(Mdl_全局变量.OC_format_Num)
        txtnojssl.Text = buf.nojssl.ToString(Mdl_全局变量.OC_format_Num)
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        Dim recsl As Decimal = 0
        Dim nojssl As Decimal = 0
        If IsNumeric(txtrecsl.Text) Then recsl = txtrecsl.Text
        If IsNumeric(txtnojssl.Text) Then nojssl = txtnojssl.Text
        If recsl + nojssl <> _Zcsl Then
            MessageBox.Show("接收数 + 拒收数 要求等于 转仓数量 !")
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
