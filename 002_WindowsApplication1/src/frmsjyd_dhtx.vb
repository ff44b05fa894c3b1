Option Compare Text

''' <summary>
''' 预订图书到货提醒: the reservation list window frmsjyd_jhtx, filled with every open
''' reservation line whose book now has stock.
''' </summary>
Public Class frmsjyd_dhtx
    Inherits frmsjyd_jhtx

    Public Sub New()
        MyBase.New(MyProg.Get_CNmain_Dt("select a.[单据编号] as [预订单号],a.[日期],a.[预订人],a.[联系电话],c.[条形码],c.[品名],b.[数量] as [预订数量],b.[已取数量],c.[数量] as [库存数量],b.[备注]" &
                                        " from [图书预订总表] a,[图书预订明细表] b,[bookinfo] c" &
                                        " where a.[单据编号]=b.[单据编号] and b.[bkid]=c.[bkid] and b.[数量]>b.[已取数量] and c.[数量]>? and a.[有效]=? and a.[进度]<>? order by a.[日期]", 0, True, "全部完成"))
        Me.Name = "frmsjyd_dhtx"
        Me.Text = "预订图书到货提醒"
        Label1.Text = "以下预订的图书已经到货"
        Panel1.Visible = False
        btnok.Text = "&X 关闭"
    End Sub

    ''' <summary>
    ''' Opened with Show, so OK closes it here.
    ''' </summary>
    Private Sub btnok_Click_Close(sender As Object, e As EventArgs) Handles btnok.Click
        If Not Modal Then Close()
    End Sub

End Class
