' Backs a customer form: the constructor keeps a code, the Load handler fills the lookup, bank and
' discount-type combo boxes and then calls Clear_Val, and the Shown handler calls Load_Khxx with
' that code only when it is non-empty. Because Load runs before Shown, the combo boxes already
' hold their items when a record is loaded. Option Compare Text makes this file's string
' comparisons case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports WindowsApplication1.MyProg
Partial Public Class frmkh
    Inherits System.Windows.Forms.Form

    Dim Item_Type As String = "客户"

    Dim Kh As New Class_Kh

#Region "声明，构造函数初始化，MY 程序载入，窗体SHOWN上载"
    Dim _Sou_Bh As String = ""
    ''' <summary>
    ''' Stays False through Load and until Shown finishes any record loading, then turns True just
    ''' before focus moves to Txtbh.
    ''' </summary>
    Dim Disa_Focus_Flag As Boolean = False
    '构造函数
    Public Sub New(ByVal Bh As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        ' An empty code means Shown loads no record and the form opens with cleared values.
        _Sou_Bh = Bh

    End Sub

    '载入
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        '客户类别初始化
        CmbLb.fill_data("客户", True)
        '价格类型与区域初始化
        Call Fill_Hkjsfs(cmbjsfs)
        Call Fill_Fhfs(cmbfhfs)
        Call Fill_Jyfw(cmbjyfw)
        Call Fill_Xydj(cmbxydj)
        Call Fill_StoreName(cmbstorename, True, True, False)
        If Check_CMB_samp_strval(cmbstorename, OC_Curr_StoreName) = True Then
            '避免删除到最后一个店铺，没有店铺名的问题
            '由于店铺信息中隐藏了对服务店铺的修改，所以店名可能去掉最后一个，因而导致此错误的发生
            Me.cmbstorename.Text = OC_Curr_StoreName
        End If

        CmbKhh1.Items.Add("中国银行")
        CmbKhh1.Items.Add("建设银行")
        CmbKhh1.Items.Add("工商银行")
        CmbKhh1.Items.Add("农业银行")
        CmbKhh1.Items.Add("交通银行")

        cmbkhh2.Items.Add("中国银行")
        cmbkhh2.Items.Add("建设银行")
        cmbkhh2.Items.Add("工商银行")
        cmbkhh2.Items.Add("农业银行")
        cmbkhh2.Items.Add("交通银行")

        cmbkhh3.Items.Add("中国银行")
        cmbkhh3.Items.Add("建设银行")
        cmbkhh3.Items.Add("工商银行")
        cmbkhh3.Items.Add("农业银行")
        cmbkhh3.Items.Add("交通银行")

        cmbkhh4.Items.Add("中国银行")
        cmbkhh4.Items.Add("建设银行")
        cmbkhh4.Items.Add("工商银行")
        cmbkhh4.Items.Add("农业银行")
        cmbkhh4.Items.Add("交通银行")

        cmbdj_val_type.Items.Clear()
        cmbdj_val_type.Items.Add("零售折扣")
        cmbdj_val_type.Items.Add("批发折扣1")
        cmbdj_val_type.Items.Add("批发折扣2")
        ' Only a flag of exactly 1 adds the two extra wholesale discount types; any other value
        ' leaves three items.
        If LOA_int_pfzk23_use_flag = 1 Then
            '批发折扣3 ，4
            cmbdj_val_type.Items.Add("批发折扣3")
            cmbdj_val_type.Items.Add("批发折扣4")
        End If
        ' The stored default type is used only when Check_CMB_samp_strval returns True; otherwise
        ' the text falls back to 批发折扣1.
        If Check_CMB_samp_strval(cmbdj_val_type, LOA_Str_kh_dj_val_type) = True Then
            cmbdj_val_type.Text = LOA_Str_kh_dj_val_type
        Else
            cmbdj_val_type.Text = "批发折扣1"
        End If

        chkdj_val_yxjy.Checked = CBool(IIf(LOA_Int_kh_dj_val_yxjy = 1, True, False))

        Call Clear_Val()

        ' Or does not short-circuit, so both bounds are read; a screen 800 pixels wide at any
        ' height, or 600 high at any width, maximizes the form.
        If My.Computer.Screen.Bounds.Height <= 610 Or _
            My.Computer.Screen.Bounds.Width <= 810 Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub


    '显示
    Private Sub frmkh_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If _Sou_Bh <> "" Then
            Call Load_Khxx(_Sou_Bh, True)
        End If
        Disa_Focus_Flag = True


        Me.Txtbh.Focus()
    End Sub
#End Region

End Class
