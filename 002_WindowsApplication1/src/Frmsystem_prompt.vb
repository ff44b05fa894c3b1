' Shows a supplied message with the version, registration text and web address, and offers three
' exits: a plain close, a password-gated close that calls Ocean_Soft_DelPrompt, or opening the
' update form followed by that same call. Option Compare Text makes string comparisons
' case-insensitive, including the password and title checks.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.ocean
Public Class frmsystem_prompt

    ''' <summary>
    ''' Disp_info becomes the dialog's message text.
    ''' </summary>
    Public Sub New(ByVal Disp_info As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)

        txtinfo.Text = Disp_info
    End Sub

    Private Sub frmabout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lbver.Text = "当前版本:" & MyRunTimes.Mdl_加密.Get_CurSoft_Ver_Text
        Me.lbreg.Text = MyRunTimes.Mdl_加密.Soft_Reg_Text
        Me.lbhttp.Text = "网址:" & MyVal.Mdl_全局常量.OCEAN_http_url

        ' An empty assembly title falls back to the assembly name without its extension.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        '关闭
        Me.Close()
    End Sub

    Private Sub Btnclose_No_prompt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose_No_prompt.Click
        '关闭，并不再提示。此操作需要密码。
        Dim user_ps_input As String
        Dim user_ps_rigth As String
        '自动进行密码运算，运算密码为：现在的年+日*100+月
        '例如，2016年02月29日。则密码为：2016+29*100+2=4918
        Dim Year, Day, Month As String
        Dim num As Long

        ' Answering No skips the password and just closes the dialog.
        If MessageBox.Show("此提示下次软件打开时将不再进行提醒，您确认吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Year = Now.ToString("yyyy") : Month = Now.ToString("MM") : Day = Now.ToString("dd")
            num = OC_DbFiledVal_Ret_LongVal(Year) + OC_DbFiledVal_Ret_LongVal(Day) * 100 + OC_DbFiledVal_Ret_LongVal(Month)
            user_ps_rigth = num.ToString
            user_ps_input = "" : user_ps_input = InputBox("请输入操作密码:", "取消提示", "")
            ' A wrong or cancelled entry leaves the form open, because Exit Sub runs before
            ' Me.Close.
            If user_ps_input <> user_ps_rigth Then MessageBox.Show("密码有误,操作失败!") : Exit Sub
            Call Ocean_Soft_DelPrompt()
        End If
        Me.Close()
    End Sub

    Private Sub Btnupsoft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnupsoft.Click
        '软件升级
        Using FRM As New FrmSet_SoftUpdate
            FRM.ShowDialog()
        End Using
        ' The prompt is dismissed however the update dialog was closed.
        Call Ocean_Soft_DelPrompt()
        Me.Close()
    End Sub

    Private Sub lbhttp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbhttp.Click
        System.Diagnostics.Process.Start("http://" & MyVal.Mdl_全局常量.OCEAN_http_url)
    End Sub
End Class
