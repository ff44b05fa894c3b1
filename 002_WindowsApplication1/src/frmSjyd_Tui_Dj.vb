Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' 退订金: refunds part or all of a reservation's remaining deposit. SJYD.sjyd.Tui_DJ fills the
''' labels and sets the progress once this returns OK. A deposit taken from a member card goes
''' back onto the card through Class_hy.Hy_CZ.
''' </summary>
Public Class frmSjyd_Tui_Dj

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        If nudtdj.Value <= 0 Then MessageBox.Show("退回的订金要大于0！") : Exit Sub
        If nudtdj.Value > CDec(lbsydj.Text) Then MessageBox.Show("退回的订金不能大于剩余订金！") : Exit Sub

        Dim Yd As DataTable = MyProg.Get_CNmain_Dt("select [会员卡号],[结算方式] from [图书预订总表] where [单据编号]=?", lbdjbh.Text)
        If Yd.Rows.Count = 0 Then MessageBox.Show("图书预订单不存在！") : Exit Sub

        Try
            ' A deposit taken from a member card goes back onto it first; the refund is recorded
            ' only once that worked.
            If OC_DbFiledVal_Ret_StrVal(Yd.Rows(0)("结算方式")) = "会员卡" Then
                Dim HY As New Class_hy
                HY.HYCZD.djbh = ""
                HY.HYCZD.rq = Now
                HY.HYCZD.hykh = OC_DbFiledVal_Ret_StrVal(Yd.Rows(0)("会员卡号"))
                HY.HYCZD.Czje = nudtdj.Value
                HY.HYCZD.Zsje = 0
                HY.HYCZD.ye = 0
                HY.HYCZD.jsr = OC_Curr_Gh
                HY.HYCZD.zdr = OC_Curr_Gh
                HY.HYCZD.bz = "图书预订--退回订金"
                HY.HYCZD.StoreName = OC_Curr_StoreName
                HY.HYCZD.Jqbh = OC_Curr_jqbh
                HY.HYCZD.Jsfs = "会员卡"
                CNmain.BeginTransaction()
                If HY.Hy_CZ(HY.HYCZD, True, False) = "" Then
                    CNmain.Rollback()
                    Exit Sub
                End If
                CNmain.Commit()
            End If

            Dim Cn As OleDbConnection = Nothing
            CNmain.Get_Oledb(Cn)
            Dim Cmd As New OleDbCommand("update [图书预订总表] set [已退订金]=[已退订金]+? where [单据编号]=?", Cn)
            Cmd.Parameters.AddWithValue("tdj", nudtdj.Value)
            Cmd.Parameters.AddWithValue("djbh", lbdjbh.Text)
            Cmd.ExecuteNonQuery()

            ' The refund leaves the till as the deposit came in, as the deposit's intake and the
            ' booking's deletion book it.
            Dim Crjjr As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Crjjr
            Crjjr.Bz = "图书预订--退回订金"
            Crjjr.DjType = YwDj_Type.Sjyd
            Crjjr.DjType_djbh = lbdjbh.Text
            Crjjr.gh = OC_Curr_Gh
            Crjjr.Hykh = OC_DbFiledVal_Ret_StrVal(Yd.Rows(0)("会员卡号"))
            Crjjr.je = nudtdj.Value * -1
            Crjjr.Jqbh = OC_Curr_jqbh
            Crjjr.Jsfs = OC_DbFiledVal_Ret_StrVal(Yd.Rows(0)("结算方式"))
            Crjjr.Rq = Now
            Crjjr.StoreName = OC_Curr_StoreName
            Crjjr.Ywy = ""
            Crjjr.Jsr = ""
            MyDJ.Mdl_金额_收款单_付款单.Crjjr_Add(Crjjr)
        Catch ex As Exception
            MessageBox.Show("退订金失败！" & vbCrLf & ex.Message)
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
