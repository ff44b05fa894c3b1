' Sets up a supplier maintenance form. The constructor stores a supplier code, Load fills the
' lookup lists and blanks the fields, and Shown then loads that supplier if a code was given.
' Set_Window_Work_State picks the visible buttons from a work-state string and permission checks,
' and closes the form when the mode's own permission fails. Option Compare Text makes string
' comparisons in this file ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math
Partial Public Class frmgys
    Inherits System.Windows.Forms.Form

    Dim Item_Type As String = "供应商"
    Dim Gys As New Class_GYS

    ''' <summary>
    ''' Supplier code passed to the constructor; an empty string means the form opens blank.
    ''' </summary>
    Dim _Sou_Bh As String = ""
    ''' <summary>
    ''' Stays False through Load and the first supplier load in Shown, and becomes True only after
    ''' that load.
    ''' </summary>
    Dim Disa_Focus_Flag As Boolean = False

    Public Sub New(ByVal Bh As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me) '设置窗体的图标
        ' Only stored here, because Load runs Clear_Val, which would blank any supplier loaded
        ' before it; Shown loads it after Load has finished.
        _Sou_Bh = Bh
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CmbLb.fill_data("供应商", True)  '填充供应商类别
        Call Fill_Hkjsfs(cmbjsfs) '付款结算方式
        Call Fill_Fhfs(cmbfhfs) '发货方式
        Call Fill_Jyfw(cmbjyfw) '经营范围
        Call Fill_Xydj(cmbxydj)  '信誉等级

        Call Fill_StoreName(cmbstorename, True, True, False) '填充所有的仓库。
        ' The current store is selected only when the combo already lists it, so the text never
        ' holds a name outside the list.
        If Check_CMB_samp_strval(cmbstorename, OC_Curr_StoreName) = True Then cmbstorename.Text = OC_Curr_StoreName '设置当前仓库。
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

        ' Runs only after every lookup list is filled, resetting the supplier record and the date
        ' range.
        Call Clear_Val()
        ' Uses Or, so both tests run, and either one is enough: a 1024x600 screen has height 600,
        ' so the form opens maximized.
        If My.Computer.Screen.Bounds.Height <= 600 Or My.Computer.Screen.Bounds.Width <= 800 Then
            Me.WindowState = FormWindowState.Maximized
        End If

    End Sub

    Private Sub frmgys_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If _Sou_Bh <> "" Then
            Call Load_gysxx(_Sou_Bh, True) '填充供应商的信息
        End If
        Disa_Focus_Flag = True
        Txtbh.Focus()
    End Sub

    ''' <summary>
    ''' Returns False after closing the form when the mode's required permission is denied, so
    ''' callers should stop using the form.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean '设置窗口的工作状态
        Work_State_str = _Work_State_str
        ' When this flag is 1, the total amount box becomes editable and its label is shown;
        ' otherwise the box is read-only.
        If LOA_Int_qcjz_flag = 1 Then
            lbqczt.Visible = True
            txtzje.ReadOnly = False
            txtzje.BackColor = Color.White
        Else
            lbqczt.Visible = False
            txtzje.ReadOnly = True
        End If
        '显示按钮
        BtnAdd.Visible = False
        BtnChg.Visible = False
        BtnDel.Visible = False
        BtnCls.Visible = False
        '更新当前的状态
        LBmain.Text = Work_State_str
        Me.Text = Work_State_str

        Select Case Work_State_str
            Case "增加供应商" '增加供应商
                ' The mode's own permission is checked with True and closes the form on failure;
                ' the extra buttons are checked with False and only decide visibility.
                If OC_Check_Ygqx("增加供应商", True, "") = False Then
                    Me.Close()
                    Return False
                End If
                If OC_Check_Ygqx("更改供应商", False, "") = True Then BtnChg.Visible = True
                If OC_Check_Ygqx("删除供应商", False, "") = True Then BtnDel.Visible = True
                BtnAdd.Visible = True
                BtnAdd.BringToFront()
                BtnCls.Visible = True
                Chkbh_Add_1.Visible = True
                ChkSave_xx.Visible = True
                BtnReport.Visible = False
            Case "更改供应商" '更改供应商
                If OC_Check_Ygqx("更改供应商", True, "") = False Then
                    Me.Close()
                    Return False
                End If
                If OC_Check_Ygqx("删除供应商", False, "") = True Then BtnDel.Visible = True
                If OC_Check_Ygqx("增加供应商", False, "") = True Then BtnAdd.Visible = True
                BtnSelect_bh.Visible = True
                BtnCls.Visible = True
                BtnChg.Visible = True
                BtnReport.Visible = True
                Chkbh_Add_1.Visible = False
                ChkSave_xx.Visible = False
            Case "删除供应商" '删除供应商
                If OC_Check_Ygqx("删除供应商", True, "") = False Then
                    Me.Close()
                    Return False
                End If
                BtnDel.Visible = True
                BtnReport.Visible = True

            ' Any unrecognised state string ends up here and opens the form view-only.
            Case Else '查看供应商
                If OC_Check_Ygqx("查看供应商", True, "") = False Then
                    Me.Close()
                    Return False
                End If
                Call Lock_All()
                BtnReport.Visible = True
        End Select
        Return True
    End Function

    Private Sub Lock_All() '锁定控件。
        chkstop.Enabled = False
        Chkbh_Add_1.Visible = False
        ChkSave_xx.Visible = False
        lbqczt.Visible = False
        btnGet_spbh.Visible = False
        Btnclose.Visible = True
    End Sub

    Private Sub Clear_Val() '清空数值。
        LbSou_bh.Text = ""
        LbSou_mc.Text = ""
        ' Resets the shared supplier record before loading an empty code, so every field shows
        ' blank values.
        Call Gys.GYS_Init(Gys.Gysxx)
        Call Load_gysxx("", True) '填充供应商的信息
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Txtbh.Focus()
    End Sub
End Class
