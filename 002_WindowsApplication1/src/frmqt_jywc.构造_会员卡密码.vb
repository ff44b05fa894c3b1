' Runs the settlement dialog for a sale. The constructor takes the total, member card, scanned
' WeChat/Alipay code and quick-settle flag, and subtracts any full-reduction promotion found for
' the calling frmqt form from the shown total. On activation, a negative total falls back to cash,
' and a scan code passed in settles at once through JSOk. Hykh_pwd_Check checks the password of
' each member-card line in Qtjs, skipping card numbers that Hykh_pwd_add has already put in
' Already_Check_Pwd_Hykh. Option Compare Text makes string equality here case-insensitive,
' including card-number matching.
Option Compare Text

Partial Public Class frmqt_jywc
    Inherits System.Windows.Forms.Form

    Dim HY As New Class_hy
    Dim CLdjj As New Class_djj
    Public Zlje As Decimal = 0

    Dim QKJS_flag As Boolean = False      '是否有快速结算状态（只有在零售开单窗口中查出快速结算才会有）

    Public Khgf As Decimal = 0   '客户的实时折扣 
    Dim Select_hykh_Flag As Boolean = False
    Private _TH_Flag As Boolean = False '是否为退货

    Dim WX_ZFB_skm As String = ""
    Dim _Sou_Djbh As String = ""

    Public Property TH_Flag() As Boolean
        Get
            Return _TH_Flag
        End Get
        Set(ByVal value As Boolean)
            ' Setting the flag also shows or hides the lbth label, so the label always follows the
            ' value.
            _TH_Flag = value

            Me.lbth.Visible = _TH_Flag
        End Set
    End Property


    ''' <summary>
    ''' Appends one card number by growing the array by one; the first call creates a one-element
    ''' array, and duplicates are not filtered out.
    ''' </summary>
    Private Sub Hykh_pwd_add(ByVal hykh As String)
        If Already_Check_Pwd_Hykh Is Nothing Then
            ReDim Already_Check_Pwd_Hykh(0)
            Already_Check_Pwd_Hykh(0) = hykh
        Else
            ReDim Preserve Already_Check_Pwd_Hykh(Already_Check_Pwd_Hykh.GetUpperBound(0) + 1)
            Already_Check_Pwd_Hykh(Already_Check_Pwd_Hykh.GetUpperBound(0)) = hykh
        End If
    End Sub

    ''' <summary>
    ''' Tries an empty password first and opens the password dialog only when that fails; the first
    ''' dialog not closed with OK returns False. Cards that pass are not recorded here.
    ''' </summary>
    Private Function Hykh_pwd_Check() As Boolean
        Dim i, j As Integer
        Dim Exist_Flag As Boolean

        For i = 0 To Qtjs.GetUpperBound(0)
            If Qtjs(i).name = "会员卡" Then

                If Already_Check_Pwd_Hykh Is Nothing Then     '一个都没检查过
                    If HY.Check_Hy_Pass(Qtjs(i).hykh, "") = False Then
                        Dim frmPass As New frmhyxx_CheckPass(Qtjs(i).hykh)
                        If frmPass.ShowDialog <> Windows.Forms.DialogResult.OK Then
                            Return False
                        End If
                    End If
                Else
                    Exist_Flag = False
                    For j = 0 To Already_Check_Pwd_Hykh.GetUpperBound(0)       '已经检查过的会员卡号
                        If Already_Check_Pwd_Hykh(j) = Qtjs(i).hykh Then
                            Exist_Flag = True
                            Exit For
                        End If
                    Next
                    If Exist_Flag = False Then
                        If HY.Check_Hy_Pass(Qtjs(i).hykh, "") = False Then
                            Dim frmPass As New frmhyxx_CheckPass(Qtjs(i).hykh)
                            If frmPass.ShowDialog <> Windows.Forms.DialogResult.OK Then
                                Return False
                            End If
                        End If
                    End If
                End If
            End If
        Next
        Return True
    End Function

    Public Sub New(ByRef _Fqt As frmqt, ByVal hjje As Decimal, ByVal hykh As String, ByVal _WX_ZFB_skm As String, ByVal _QKJS_flag As Boolean)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

        QKJS_flag = _QKJS_flag

        Me.lbhd_mjje.Text = "0.00"
        Me.lbhd_mjmc.Text = ""
        '会员卡
        QtHykh = hykh
        Fqt = _Fqt
        lbhjje.Text = hjje.ToString(LOA_Str_dj_xsd)

        If Not IsNothing(Fqt) Then
            Dim mjmc As String = ""
            Dim mjje As Decimal = 0
            If MyHD.Mdl_零售活动.Check_MjHD(Fqt, mjmc, mjje) Then       '检查满减活动
                Me.PanMjje.Visible = True
                Me.lbhjje_sou.Text = lbhjje.Text
                Me.lbhd_mjje.Text = (-mjje).ToString(LOA_Str_dj_xsd)
                Me.lbhd_mjmc.Text = mjmc
                ' The reduced total is parsed back from the formatted original text, so the
                ' display format's rounding applies; e.g. a total of 100 with a reduction of 10
                ' shows 100 as the source, -10 as the reduction and 90 as payable.
                lbhjje.Text = (CDec(lbhjje_sou.Text) - mjje).ToString(LOA_Str_dj_xsd)
            End If
        End If

        WX_ZFB_skm = _WX_ZFB_skm
    End Sub

    '激活事件
    Private Sub frmqt_jywc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '如果金额小于0，默认为现金
        If CDec(lbhjje.Text) < 0 Then
            Lbjsfs1.Text = "现金"
            panhy1.Visible = False
            txtje1.Text = lbhjje.Text
            txtje1.Enabled = False
            Lbzlje_Xj.Text = "0.00"
        End If
        ReComput_Window_Heigh()             '此处要重新计算窗体的高度(因为有可能会重新设置窗体大小)

        '将结算信息写入
        If WX_ZFB_skm <> "" Then
            Lbjsfs1.Text = "现金"
            panhy1.Visible = False
            txtje1.Text = "0.00"
            txtje1.Enabled = False
            ReComput_Window_Heigh()             '此处要重新计算窗体的高度(因为有可能会重新设置窗体大小)

            JSOk("微信支付宝", WX_ZFB_skm)
        End If
    End Sub


End Class
