Option Compare Text

Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyInData.Mdl_导入数据

''' <summary>
''' 批量增加会员: adds one member for each card number of a range, e.g. prefix VIP, 1 to 100 and
''' length 4 give VIP0001 to VIP0100, all of one category. A number that already exists is left
''' alone and listed in the report.
''' </summary>
Public Class frmhyxx_add_mult

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        If Not OC_Check_Ygqx("增加会员", True, "") Then Me.Close()

    End Sub

    Private Sub frmhyxx_add_mult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_hylb(cmblb)
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The card numbers of the range; Nothing when the range is wrong.
    ''' </summary>
    Public Function Get_Hykh_List() As List(Of String)
        If nudend.Value < nudstart.Value Then MessageBox.Show("结束号码不能小于起始号码！") : Return Nothing
        Dim L As New List(Of String)
        For N As Decimal = nudstart.Value To nudend.Value
            L.Add(txtqz.Text.Trim & CLng(N).ToString.PadLeft(CInt(nudlen.Value), "0"c))
        Next
        Return L
    End Function

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click
        Dim L As List(Of String) = Get_Hykh_List()
        If L Is Nothing Then Exit Sub
        InData_Err_Init()
        For i As Integer = 0 To L.Count - 1
            InData_Err_AddRec(L(i), i)
        Next
        InData_Err_Disp_Report(L.Count - 1, "批量增加会员-预览会员列表")
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Dim L As List(Of String) = Get_Hykh_List()
        If L Is Nothing Then Exit Sub
        If MessageBox.Show("将增加 " & L.Count & " 个会员，您确认吗？", "确认", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim HY As New Class_hy
        InData_Err_Init()
        For i As Integer = 0 To L.Count - 1
            If HY.is_Exist_hykh(L(i)) Then InData_Err_AddRec(L(i), i) : Continue For
            HY.HY_Init(HY.Hyxx)
            HY.Hyxx.Hykh = L(i)
            HY.Hyxx.Lb = cmblb.Text
            HY.Hyxx.Pass = txtpass.Text
            If Not HY.HY_Add("批量增加会员") Then InData_Err_AddRec(L(i), i)
        Next
        InData_Err_Disp_Report(L.Count - 1, "批量增加会员-增加结果")
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
