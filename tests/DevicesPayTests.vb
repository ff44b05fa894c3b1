Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports WindowsApplication1
Imports WindowsApplication1.WxPayAPI

''' <summary>The IC card reader through the program's class_ic, and the payments through its Pay.</summary>
Public Class DevicesPayTests

    Private Shared ReadOnly Program As Assembly = GetType(WxPayData).Assembly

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

    <Fact>
    Public Sub IcCard_IssuedCardReadsBack()
        Dim card As String = Path.Combine(Path.GetDirectoryName(Program.Location), "mwrf32_card.bin")
        File.Delete(card)
        Dim ic As Object = Activator.CreateInstance(Program.GetType("WindowsApplication1.class_ic"))
        Assert.Equal("读卡失败:" & vbCrLf & "无卡", ic.IC_read(False))

        File.WriteAllBytes(card, New Byte() {})
        Assert.Equal("", ic.IC_new("12345678", "欧阳小明小", 12.34D, False))
        Assert.Equal("", ic.IC_read(False))
        Assert.Equal("", ic.IC_read(False))
        Assert.Equal("12345678", ic.Ret_UserKh)
        Assert.Equal("欧阳小明小", ic.Ret_UserName)
        Assert.Equal(12.34D, ic.Ret_JE)
        Assert.Matches("^[0-9a-f]{8}$", CStr(ic.Ret_ICNO))
        Assert.StartsWith("发卡失败:" & vbCrLf & "密码验证失败", CStr(ic.IC_new("12345679", "李四", 1D, False)))
        File.Delete(card)
    End Sub

    <Fact>
    Public Sub Pay_UnpaidWeChatAndAlipayCodes_LeaveTheSaleOpen()
        Dim server As Process = Process.Start(New ProcessStartInfo("python3",
            """" & Path.Combine(Application.StartupPath, "..", "..", "stubs", "pay", "pay_server.py") & """ 0") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            Dim url As String = server.StandardOutput.ReadLine()
            Environment.SetEnvironmentVariable("POS_PAY_URL", url)
            WxPayConfig.APPID = "wx1" : WxPayConfig.MCHID = "10000100" : WxPayConfig.KEY = "K" : WxPayConfig.BODY = "零售"

            ZFB_config.Config.appId = "2016000000000001"
            Dim pay As MethodInfo = Program.GetType("WindowsApplication1.MyProg.Mdl_公共子程序").GetMethod("Pay")

            Assert.Equal("", CallClosingMessages(Function() pay.Invoke(Nothing, New Object() {12.34D, "134567890123456789"})))
            Assert.Equal("", CallClosingMessages(Function() pay.Invoke(Nothing, New Object() {5.5D, "280000000000000001"})))
            Dim orders As String = New WebClient With {.Encoding = System.Text.Encoding.UTF8}.DownloadString(url & "/test/orders")
            Assert.Contains("""auth_code"": ""134567890123456789"", ""total"": ""1234"", ""state"": ""REVOKED""", orders)
            Assert.Contains("""auth_code"": ""280000000000000001"", ""total"": ""5.50"", ""state"": ""NOTPAY""", orders)
        Finally
            Environment.SetEnvironmentVariable("POS_PAY_URL", Nothing)
            server.Kill()
        End Try
    End Sub

    ''' <summary>Runs work, closing each message box it shows.</summary>
    Private Shared Function CallClosingMessages(work As Func(Of Object)) As Object
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If box.GetType().Name = "MessageBoxForm" Then box.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            Return work()
        Finally
            closer.Dispose()
        End Try
    End Function

End Class
