' Lets the user choose one product as the setting stored under 无码商品, along with a
' fixed-profit-rate flag and a profit percentage. On load, Read_sysinfo fills the LOA_ globals,
' which the form copies into its controls; on save, the controls are written back to those globals
' and to the system table. The chosen product id is held in BtnSelect_sp1.Tag, and 0 means no
' product.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports MyDBoperate.uofsql.mdl_Sql
Imports MyDBoperate.uofsql.DbOleSqlQuery
Imports MyDBoperate.uofsql.mdlmain
Public Class frmset_wmsp
    Dim SP As New Class_SP

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' Saving is allowed only when the 更改商品 permission check passes.
        btnsave.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("更改商品", False, "")
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub BtnSelect_sp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_sp1.Click

        Dim A As New frmDoc_Find

        If A Is Nothing OrElse A.IsDisposed() Then : Exit Sub
        End If
        A.Set_Window_Work_State("单选")

        A.WindowState = FormWindowState.Normal
        If A.ShowDialog() = DialogResult.OK Then
            ' The first selected id is stored as text; btnsave and lbspinfo1 convert it back with
            ' OC_DbFiledVal_Ret_LongVal.
            DirectCast(sender, Button).Tag = A.Select_SP_2(0).ToString()
            lbspinfo1.Text = Disp_Spinfo(A.Select_SP_2(0))
        Else
            ' Cancelling clears the selection to 0, which Disp_Spinfo turns into an empty label.
            DirectCast(sender, Button).Tag = 0
            lbspinfo1.Text = ""
        End If
        A.Dispose()
    End Sub
    Function Disp_Spinfo(ByVal bkid As Long) As String
        Try
            Dim BarCode As String = ""
            Dim SpName As String = ""
            Dim PriceLave As Decimal = 0
            Dim LaveCount As Decimal = 0
            Dim Bzdw As String = ""

            ' An id of 0 means nothing is selected, so no lookup or message is done.
            If bkid = 0 Then
                Return ""
            End If

            If SP.is_Exist_bkid(bkid) = False Then
                MessageBox.Show("商品不存在，请检查！")
                Return ""
            End If
            ' The by-reference arguments are filled here; the reserved stock count is not shown in
            ' the text.
            SP.Get_Sp_txm_mc_dw_dj(bkid, BarCode, SpName, Bzdw, PriceLave, LaveCount)
            Return "条码：" & BarCode & _
                   vbCrLf & "品名：" & SpName & _
                   vbCrLf & "单位：" & Bzdw & _
                   vbCrLf & "单价：" & PriceLave.ToString(LOA_Str_dj_xsd)

        Catch ex As Exception
            MessageBox.Show("显示商品信息失败！" & vbCrLf & ex.Message)
        End Try
        Return ""
    End Function

    Private Sub btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click
        BtnSelect_sp1.Tag = 0
        lbspinfo1.Text = ""
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        LOA_lon_wmsp = OC_DbFiledVal_Ret_LongVal(BtnSelect_sp1.Tag)

        ' The checkbox is saved as 1 or 0.
        LOA_Int_wmsp_gdlll_mode = IIf(chkgdlll.Checked, 1, 0)
        LOA_sng_wmsp_ll_bfb = OC_DbFiledVal_Ret_DecimalVal(nudmll.Value)

        Mdl_读系统表.write_sysinfo_simp_para("无码商品", LOA_lon_wmsp.ToString)
        Mdl_读系统表.write_sysinfo_simp_para("无码商品的固定利润率", LOA_Int_wmsp_gdlll_mode.ToString)
        Mdl_读系统表.write_sysinfo_simp_para("无码商品利润百分比", LOA_sng_wmsp_ll_bfb.ToString(OC_format_Num))

        MessageBox.Show("设置已保存!")
    End Sub

    Private Sub frmset_wmsp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnSelect_sp1.Tag = 0
        lbspinfo1.Text = ""
        ' This must run before the LOA_ values below are read.
        Read_sysinfo()
        BtnSelect_sp1.Tag = LOA_lon_wmsp.ToString

        lbspinfo1.Text = Disp_Spinfo(LOA_lon_wmsp)

        chkgdlll.Checked = IIf(LOA_Int_wmsp_gdlll_mode = 0, False, True)
        ' NumericUpDown rejects out-of-range values, so a stored 150 with a maximum of 100 is
        ' clamped to 100 first.
        If LOA_sng_wmsp_ll_bfb < nudmll.Minimum Then LOA_sng_wmsp_ll_bfb = nudmll.Minimum
        If LOA_sng_wmsp_ll_bfb > nudmll.Maximum Then LOA_sng_wmsp_ll_bfb = nudmll.Maximum

        nudmll.Value = LOA_sng_wmsp_ll_bfb

    End Sub

    Private Sub lbspinfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbspinfo1.Click
        Dim SP As New Class_SP
        ' Opens the product view for whatever id the Tag currently holds.
        SP.OPEN_window_SP_Look(OC_DbFiledVal_Ret_LongVal(BtnSelect_sp1.Tag))
    End Sub
End Class
