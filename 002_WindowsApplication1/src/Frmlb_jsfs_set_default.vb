' Lets a user holding the settlement-method management permission choose default settlement
' methods for wholesale and for purchasing. On load, both combo boxes are filled with the locally
' stored list and preset to the current defaults held in LOC_Str_JSFS_Default_PF and
' LOC_Str_JSFS_Default_JH. Save requires both choices, writes them to those shared variables,
' stores each under its own parameter name and returns OK.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class Frmlb_jsfs_set_default
    '设置默认的结算方式
    Dim Item_Type As String = "结算方式"

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the permission check fails, the form closes before any list is loaded.
        If Not OC_Check_Ygqx("管理结算方式", True, "") Then '判断权限
            Me.Close()
            Exit Sub
        End If
        Dim locarr(0 To 0) As String '要查询的数组变量
        '查询本机的所有结算方式
        locarr = Read_info_RetTOarr(Item_Type)
        Dim Ls_Value_FF As Integer
        Ls_Value_FF = locarr.GetUpperBound(0)
        Me.CmbLb_Pf.Items.Clear()

        ' The loop runs from index 0 to the upper bound, and empty entries are skipped so that no
        ' blank choice is offered.
        For i As Integer = 0 To Ls_Value_FF
            If Not locarr(i) = "" Then
                Me.CmbLb_Pf.Items.Add(locarr(i))
                Me.CmbLb_Jh.Items.Add(locarr(i))
            End If
        Next
        Me.CmbLb_Pf.Text = LOC_Str_JSFS_Default_PF
        Me.CmbLb_Jh.Text = LOC_Str_JSFS_Default_JH
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Both boxes must be filled; with Option Compare Text, this comparison is text-based.
        If Me.CmbLb_Pf.Text = "" Or Me.CmbLb_Jh.Text = "" Then
            MsgBox("请先选择一个默认结算方式！")
            Exit Sub
        End If

        ' The shared variables are set first, and then each value is stored under its own
        ' parameter.
        LOC_Str_JSFS_Default_PF = Me.CmbLb_Pf.Text
        LOC_Str_JSFS_Default_JH = Me.CmbLb_Jh.Text
        '更新本机的数据库
        write_gsxx_simp_para("默认的批发结算方式", LOC_Str_JSFS_Default_PF.ToString)
        write_gsxx_simp_para("默认的采购结算方式", LOC_Str_JSFS_Default_JH.ToString)

        ' Setting DialogResult closes the modal form and reports OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
