' Holds, as shared module variables, the web service addresses the program uses for styles, users,
' images, message sending, payment and refunds. init_softid rewrites only the two image addresses,
' the viewing folder prefix and the upload handler, to match Class_ocean.SOFTID. Every other
' address keeps its initial value.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports System

Imports System.Security.Cryptography

Imports System.Data.SqlClient

Imports System.Windows
Imports System.Windows.Forms
Imports System.Drawing


Namespace ASHX
''' <summary>
''' 全局变量
''' </summary>
''' <remarks></remarks>
Module mdl_ashx

    ''' <summary>
    ''' 获取所有款式的接口
    ''' </summary>
    Public LOA_Str_splib As String = "https://www.shopcloud.example/xcx/splib.ashx"

    ''' <summary>
    ''' 获取所有用户的接口
    ''' </summary>
    Public LOA_Str_userlist As String = "https://www.shopcloud.example/xcx/userlist.ashx"

    ''' <summary>
    ''' 获取所有的款式-图片的接口-图片索引文件夹-具体的文件夹名-文件要带上扩展名的
    ''' </summary>
    Public LOA_Str_IMGlist_url_look_first As String = "https://www.shopcloud.example/xcx_img/"

    ''' <summary>
    ''' 获取所有的款式-图片的上传地址
    ''' </summary>
    Public LOA_Str_IMGlist_url_upload As String = "https://www.shopcloud.example/xcx/wximg.ashx"

    ''' <summary>
    ''' 模板消息--销售单提交成功后--发送的地址
    ''' </summary>
    Public hysale_modelmessage_send As String = "https://www.shopcloud.example/wsctest/hysale_modelmessage_send.ashx"

    ''' <summary>
    ''' 从进货下单中前往微信支付的入口
    ''' </summary>
    Public wsc_http As String = "https://www.shopcloud.example/xcx/wsc.ashx"

    ''' <summary>
    ''' 微信退款
    ''' </summary>
    Public wsc_refund As String = "https://www.shopcloud.example/xcx/wsc_refund.ashx" '微信退款入口


#Region ""
    ''' <summary>
    ''' 根据软件i信息-赋值各个接口的地址
    ''' </summary>
    Public Sub init_softid()
        ' Option Compare Text makes this match case-insensitive, so "LCJ" also takes the first
        ' branch. That branch's folder prefix appends the software id exactly as stored, so "LCJ"
        ' gives img_LCJ/.
        Select Case Class_ocean.SOFTID
            Case "lcj"
                LOA_Str_IMGlist_url_look_first = "https://www.imgpartner.example/img_" & Class_ocean.SOFTID & "/"
                LOA_Str_IMGlist_url_upload = "https://www.imgpartner.example/sjbxcx/wximg.ashx"

            ' Every other id restores the default pair, so calling init_softid again after SOFTID
            ' changes leaves no earlier override in place.
            Case Else
                LOA_Str_IMGlist_url_look_first = "https://www.shopcloud.example/xcx_img/"
                LOA_Str_IMGlist_url_upload = "https://www.shopcloud.example/xcx/wximg.ashx"

        End Select


    End Sub
#End Region

End Module
End Namespace
