' Lets the user pick a source product and a target product through frmDoc_Find, shows each pick's
' id and details in labels, then passes both ids to SP.SP_HB. When the caller asks for a
' permission check, OC_Check_Ygqx runs first in the constructor. The save step reads its ids back
' from the labels the pick buttons filled.
Option Compare Text

Public Class frmdoc_hb
    Dim SP As New Class_SP
    Public Sub New(Optional Check_Qx_Flag As Boolean = True)
        InitializeComponent()
        Call SetIcon(Me)
        If Check_Qx_Flag = True Then
            If OC_Check_Ygqx("更改商品", True, "") = False Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnSelect_spbh_Click(sender As Object, e As EventArgs) Handles BtnSelect_sp2.Click, BtnSelect_sp1.Click  '商品
        Dim Frm_find As frmDoc_Find
        Dim k As String

        Dim lb_bkid, lb_info As Label
        lb_bkid = Nothing
        lb_info = Nothing
        ' One handler serves both pick buttons: BtnSelect_sp2 fills the source labels (lbsou…) and
        ' BtnSelect_sp1 fills the target labels (lbdsg…).
        k = CType(sender, Button).Name.ToUpper
        If k = "BtnSelect_sp2".ToUpper Then
            lb_bkid = lbsoubkid
            lb_info = lbsouspinfo
        ElseIf k = "BtnSelect_sp1".ToUpper Then
            lb_bkid = lbdsgbkid
            lb_info = lbdsgspinfo
        End If

        Frm_find = New frmDoc_Find
        If Frm_find Is Nothing OrElse Frm_find.IsDisposed = True Then
            Exit Sub
        Else
            Frm_find.Set_Window_Work_State("单选")
            Frm_find.WindowState = FormWindowState.Normal
            If Frm_find.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim sp_txm, sp_pm, sp_dw As String
                Dim sp_dj, sp_kc As Decimal
                sp_txm = Nothing
                sp_pm = Nothing
                sp_dw = Nothing
                sp_dj = Nothing
                sp_kc = Nothing
                ' Only the first entry of Select_SP_2 is used. The lookup fills sp_txm through
                ' sp_kc by reference before they are shown.
                SP.Get_Sp_txm_mc_dw_dj(Frm_find.Select_SP_2(0), sp_txm, sp_pm, sp_dw, sp_dj, sp_kc)
                lb_bkid.Text = Frm_find.Select_SP_2(0)
                lb_info.Text = "条码:" & sp_txm & "; 名称:" & sp_pm & "; 单位:" & sp_dw & "; 单价:" & sp_dj.ToString(LOA_Str_dj_xsd)
            End If
            Frm_find.Dispose()
        End If
    End Sub

    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        Dim soubkid As Long = 0
        Dim newbkid As Long = 0
        ' Both ids are parsed from label text, so a side that was never picked gives whatever
        ' OC_DbFiledVal_Ret_LongVal returns for that text.
        soubkid = OC_DbFiledVal_Ret_LongVal(lbsoubkid.Text)
        newbkid = OC_DbFiledVal_Ret_LongVal(lbdsgbkid.Text)

        ' The form closes only when SP_HB returns True. Otherwise it stays open with the current
        ' picks.
        If SP.SP_HB(soubkid, newbkid) = True Then
            MessageBox.Show("合并操作完成！")
            Me.Close()
        End If
    End Sub
End Class
