' Sends member notifications for top-ups, points changes, purchases and refunds. Each function
' packs its event into a JSON object and hands it, as a string, to
' HY_wxxcx.mdl_wxxcx_hy_para.post_hysale_modelmessage_send_async. A function returns True only
' when that sender reports success. Otherwise it writes a line through Sysrec_Add with the current
' time and Mdl_全局变量.OC_Curr_Gh, and returns False. The module-level fields are shared settings,
' and fwh_id must be filled before any send, since each function returns False while it is empty.
Option Compare Text
Option Explicit On

Imports System
Imports System.Data.SqlClient

Imports Newtonsoft.Json.Linq

Namespace HY_fwh
Module mdl_fwh
    ''' <summary>
    ''' Copied into every payload as "fwh_id"; while it stays empty, all four senders return False
    ''' without sending or logging.
    ''' </summary>
    Public fwh_id As String = ""
    Public fwh_appid As String = ""
    Public fwh_appsecret As String = ""
    Public fwh_time_start As String = ""
    Public fwh_time_end As String = ""
    Public fwh_is_lock As Int32 = 1             '是否有效
    Public fwh_newaddhy_default_lbmc As String = ""

    Public fwh_model_message_id_hycz As String = ""         '公众号订阅消息ID-会员充值
    Public fwh_model_message_id_hyxf As String = ""         '公众号订阅消息ID-会员消费
    Public fwh_model_message_id_hytk As String = ""         '公众号订阅消息ID-会员退款
    Public fwh_model_message_id_hyjfchg As String = ""         '公众号订阅消息ID-会员积分变更


    '公众号推送会员充值消息
    Public Function modelmessage_hycz(ByVal hykh As String, storename As String, ByVal czje As Decimal) As Boolean
        Const sFuncName As String = "modelmessage_hycz"
        Try
            ' In VB string comparison a Nothing card number also equals "", so a missing card
            ' number skips the send silently.
            If hykh = "" Then Return False
            If fwh_id = "" Then Return False
            Dim jo As New JObject
            jo.Add("opertype", "modelmessage_hycz")
            jo.Add("fwh_id", fwh_id)
            jo.Add("hykh", hykh)
            ' Amounts go out as text with exactly two decimals, so 12.5 becomes "12.50" and 3
            ' becomes "3.00".
            jo.Add("czje", czje.ToString("0.00"))
            jo.Add("storename", storename)

            ' The "opertype" key tells the receiver which kind of message this is, and the other
            ' keys differ by type.
            If HY_wxxcx.mdl_wxxcx_hy_para.post_hysale_modelmessage_send_async(jo.ToString()) Then
                Return True
            Else
                Call MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "公众号--会员充值消息推送失败")
                Return False
            End If

        Catch ex As Exception
            ' Any exception, from building the JSON or from the sender, is caught here. Callers
            ' therefore only see False, never an exception, and the log line adds the exception
            ' message.
            Call MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "公众号--会员充值消息推送失败" & ":" & ex.Message)
            Return False
        End Try
    End Function

    '公众号推送会员积分变更消息
    Public Function modelmessage_hyjfchg(ByVal hykh As String, storename As String, jfchgremark As String, jfchgval As Int64) As Boolean
        Const sFuncName As String = "modelmessage_hyjfchg"
        Try
            If hykh = "" Then Return False
            If fwh_id = "" Then Return False
            Dim jo As New JObject
            jo.Add("opertype", "modelmessage_hyjfchg")
            jo.Add("fwh_id", fwh_id)
            jo.Add("hykh", hykh)
            jo.Add("jfchgremark", jfchgremark)
            ' The points change is sent as plain integer text that keeps its sign, so -20 becomes
            ' "-20".
            jo.Add("jfchgval", jfchgval.ToString())
            jo.Add("storename", storename)

            If HY_wxxcx.mdl_wxxcx_hy_para.post_hysale_modelmessage_send_async(jo.ToString()) Then
                Return True
            Else
                Call MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "公众号--会员积分变更消息推送失败")
                Return False
            End If

        Catch ex As Exception
            Call MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "公众号--会员积分变更消息推送失败" & ":" & ex.Message)
            Return False
        End Try
    End Function

    '公众号推送会员消费消息
    Public Function modelmessage_hyxf(ByVal hykh As String, storename As String, ByVal xfje As Decimal, ByVal djbh As String) As Boolean
        Const sFuncName As String = "modelmessage_hyxf"
        Try
            If hykh = "" Then Return False
            If fwh_id = "" Then Return False
            Dim jo As New JObject
            jo.Add("opertype", "modelmessage_hyxf")
            jo.Add("fwh_id", fwh_id)
            jo.Add("hykh", hykh)
            jo.Add("storename", storename)
            ' The purchase amount uses the same two-decimal text, and djbh is passed through
            ' unchanged.
            jo.Add("xfje", xfje.ToString("0.00"))
            jo.Add("djbh", djbh)

            If HY_wxxcx.mdl_wxxcx_hy_para.post_hysale_modelmessage_send_async(jo.ToString()) Then
                Return True
            Else
                Call MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "公众号--会员消费消息推送失败")
                Return False
            End If

        Catch ex As Exception
            Call MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "公众号--会员消费消息推送失败" & ":" & ex.Message)
            Return False
        End Try
    End Function

    '公众号推送会员退款消息
    Public Function modelmessage_hytk(ByVal hykh As String, storename As String, ByVal tkje As Decimal, ByVal djbh As String) As Boolean
        Const sFuncName As String = "modelmessage_hytk"
        Try
            If hykh = "" Then Return False
            If fwh_id = "" Then Return False
            Dim jo As New JObject
            jo.Add("opertype", "modelmessage_hytk")
            jo.Add("fwh_id", fwh_id)
            jo.Add("hykh", hykh)
            jo.Add("storename", storename)
            ' The refund amount is formatted the same way, for example 8 becomes "8.00", and the
            ' refund document number goes in djbh.
            jo.Add("tkje", tkje.ToString("0.00"))
            jo.Add("djbh", djbh)

            If HY_wxxcx.mdl_wxxcx_hy_para.post_hysale_modelmessage_send_async(jo.ToString()) Then
                Return True
            Else
                Call MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "公众号--会员消费消息推送失败")
                Return False
            End If

        Catch ex As Exception
            Call MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "公众号--会员消费消息推送失败" & ":" & ex.Message)
            Return False
        End Try
    End Function


End Module
End Namespace
