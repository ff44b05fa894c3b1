Imports WindowsApplication1.WxPayAPI

''' <summary>The devices and payments: WeChat Pay's request data.</summary>
Public Class DevicesPayTests

    <Fact>
    Public Sub WxPayData_SignsInKeyOrderAndRoundTripsXml()
        WxPayConfig.KEY = "192006250b4c09247ec02edce69f6a2d"
        Dim data As New WxPayData()
        data.SetValue("nonce_str", "ibuaiVcKdpRxkhJA")
        data.SetValue("mch_id", "10000100")
        data.SetValue("device_info", 1000)
        data.SetValue("body", "test")
        data.SetValue("appid", "wxd930ea5d5a258f4f")
        data.SetValue("attach", "")
        data.SetValue("sign", "old")
        Assert.Equal("9A0A8659F005D6984697E2CA0A9CF3B7", data.MakeSign())

        WxPayConfig.KEY = "K"
        Dim sent As New WxPayData()
        sent.SetValue("total_fee", 1234)
        sent.SetValue("body", "奶茶<大杯>")
        sent.SetValue("appid", "wx1")
        Dim back As New WxPayData()
        back.FromXml(sent.ToXml())
        Assert.Equal("奶茶<大杯>", back.GetValue("body"))
        Assert.Equal("1234", back.GetValue("total_fee"))
        Assert.False(back.IsSet("sign"))
        Assert.Equal("75889610C589064D3369ADBA08E99E77", back.MakeSign())
    End Sub

End Class
