Imports System.IO
Imports System.Reflection
Imports WindowsApplication1
Imports WindowsApplication1.WxPayAPI

''' <summary>The IC card reader through the program's class_ic, and WeChat Pay's signed messages (the payments themselves: RetailTests).</summary>
Public Class DevicesPayTests

    Private Shared ReadOnly Program As Assembly = GetType(WxPayData).Assembly

    <Fact>
    Public Sub WxPayData_SignsInKeyOrderAndRoundTripsXml()
        ' KEY is shared state read by MakeSign, so it is set before each expected digest; the
        ' stale sign and the empty attach are part of the input the fixed digest is checked
        ' against.
        WxPayConfig.KEY = "192006250b4c09247ec02edce69f6a2d"
        Dim data As New WxPayData()
        data.SetValue("nonce_str", "ibuaiVcKdpRxkhJA")
        data.SetValue("mch_id", "10000100")
        data.SetValue("device_info", 1000)
        data.SetValue("body", "test")
        data.SetValue("appid", "wxd930ea5d5a258f4f")
        data.SetValue("attach", "")
        data.SetValue("sign", "old")
        ' The expected digest is compared as given; the test only checks that MakeSign reproduces
        ' it for this set of values and this KEY.
        Assert.Equal("9A0A8659F005D6984697E2CA0A9CF3B7", data.MakeSign())

        WxPayConfig.KEY = "K"
        Dim sent As New WxPayData()
        sent.SetValue("total_fee", 1234)
        sent.SetValue("body", "奶茶<大杯>")
        sent.SetValue("appid", "wx1")
        Dim back As New WxPayData()
        ' The round trip must keep the angle brackets in body, return the integer total_fee as the
        ' string 1234, and add no sign of its own.
        back.FromXml(sent.ToXml())
        Assert.Equal("奶茶<大杯>", back.GetValue("body"))
        Assert.Equal("1234", back.GetValue("total_fee"))
        Assert.False(back.IsSet("sign"))
        Assert.Equal("75889610C589064D3369ADBA08E99E77", back.MakeSign())
    End Sub

    <Fact>
    Public Sub IcCard_IssuedCardReadsBack()
        ' The card file sits beside the program's assembly; whether it exists is what the test
        ' varies.
        Dim card As String = Path.Combine(Path.GetDirectoryName(Program.Location), "mwrf32_card.bin")
        File.Delete(card)
        ' ic is typed as Object, so every call on it below is late bound.
        Dim ic As Object = Activator.CreateInstance(Program.GetType("WindowsApplication1.class_ic"))
        ' With the card file deleted, reading reports that there is no card.
        Assert.Equal("读卡失败:" & vbCrLf & "无卡", ic.IC_read(False))

        File.WriteAllBytes(card, New Byte() {})
        ' An empty file is present, so issuing succeeds; success returns an empty string, and so
        ' does each of the two reads.
        Assert.Equal("", ic.IC_new("12345678", "欧阳小明小", 12.34D, False))
        Assert.Equal("", ic.IC_read(False))
        Assert.Equal("", ic.IC_read(False))
        Assert.Equal("12345678", ic.Ret_UserKh)
        Assert.Equal("欧阳小明小", ic.Ret_UserName)
        Assert.Equal(12.34D, ic.Ret_JE)
        Assert.Matches("^[0-9a-f]{8}$", CStr(ic.Ret_ICNO))
        ' A second issue onto the card already issued is expected to fail at password
        ' verification.
        Assert.StartsWith("发卡失败:" & vbCrLf & "密码验证失败", CStr(ic.IC_new("12345679", "李四", 1D, False)))
        File.Delete(card)
    End Sub

End Class
