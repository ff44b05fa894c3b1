' Shows an about dialog whose Load handler fills labels with the version text, the registration
' text, the title and the dog serial number, and whose link label opens OCEAN_http_url in the
' browser. Get_RetVal gathers those values into the Read_Info field, along with this machine's IP
' and MAC, the earliest 日期 in 零售总表 and in 批发总表, and the row counts of three tables. It reuses one
' reader, closing it before each query and in Finally. On OEM_NORLEREL builds, double-clicking
' picsq grants the two view flags from a staff user's rights, and double-clicking the panel
' revokes them.
Option Compare Text
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg
Imports System.Data.OleDb
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.OEM_NORLEREL
Imports WindowsApplication1.MyYgxx
Partial Public Class frmabout
    ''' <summary>
    ''' Filled only by Get_RetVal; a query that returns no rows leaves its member as Nothing.
    ''' </summary>
    Dim Read_Info As _Read_Info
    Private Function Get_IP() As String
        Try
            ' Takes whichever address the resolver lists first, whatever its family; any
            ' exception, including an empty list, gives "".
            Get_IP = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName).AddressList(0).ToString
        Catch ex As Exception
            Get_IP = ""
        End Try
    End Function

    Private Function Get_MAC() As String
        Try
            ' The first adapter in enumeration order with IPEnabled true wins, so with several
            ' active adapters the result depends on that order.
            Dim query As New Management.ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
            For Each obj As System.Management.ManagementObject In query.Get()
                If CBool(obj("IPEnabled")) Then Return CStr(obj("MACAddress"))
            Next obj
            Return ""
        Catch ex As Exception
            ' Errors are shown to the user and turned into "", so callers never see an exception.
            MessageBox.Show("获取MAC取败 " & Chr(13) & Chr(10) & ex.Message)
            Get_MAC = ""
        End Try
    End Function
    Private Function Get_RetVal() As String
        Dim rs As OleDbDataReader = Nothing
        Try

            ' Reads the values again from the shared modules instead of the labels, and also
            ' repeats the title and serial-number label updates done in Load.
            Read_Info.CurVer = MyRunTimes.Mdl_加密.Get_CurSoft_Ver_Text
            Read_Info.Dog_Serieal_NO = MyLiv.living.DOG_Serieal_NO
            Read_Info.RegStr = MyRunTimes.Mdl_加密.Soft_Reg_Text
            Read_Info.User_info = "名称:" & LOC_Str_gsmc & ",地址:" & LOC_Str_gsdz & ",电话:" & LOC_Str_gsdh & ",手机:" & LOC_Str_gssj
            If My.Application.Info.Title <> "" Then
                ApplicationTitle.Text = My.Application.Info.Title
            Else
                ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            End If
            lbdog_serieal_no.Text = MyLiv.living.DOG_Serieal_NO
            Read_Info.IP = Get_IP()
            Read_Info.MAC = Get_MAC()


            ' The same guard comes before every RunSql so the reader from the previous query is
            ' closed before rs is handed over again.
            If Not IsNothing(rs) Then rs.Close()
            ' Top 1 with ascending order gives the earliest date, formatted with
            ' OC_format_DateTime; an empty table leaves the member unset.
            Mdl_数据库相关.CNmain.RunSql("select top 1 日期 from 零售总表 order by 日期 ", rs)
            If rs.HasRows Then
                rs.Read()
                Read_Info.First_YWDJ_DateTime_LS = CStr(rs("日期").ToString(OC_format_DateTime))
            End If
            If Not IsNothing(rs) Then rs.Close()
            Mdl_数据库相关.CNmain.RunSql("select top 1 日期 from 批发总表 order by 日期 ", rs)
            If rs.HasRows Then
                rs.Read()
                Read_Info.First_YWDJ_DateTime_PF = CStr(rs("日期").ToString(OC_format_DateTime))
            End If
            If Not IsNothing(rs) Then rs.Close()
            ' An aggregate without GROUP BY always returns one row, so an empty bookinfo gives
            ' "0"; count(column) skips NULL values.
            Mdl_数据库相关.CNmain.RunSql("select count(bkid) as hjnum  from bookinfo  ", rs)
            If rs.HasRows Then
                rs.Read()
                Read_Info.Num_SP = CStr(rs("hjnum").ToString)
            End If
            If Not IsNothing(rs) Then rs.Close()
            Mdl_数据库相关.CNmain.RunSql("select count(客户) as hjnum  from 客户信息  ", rs)
            If rs.HasRows Then
                rs.Read()
                Read_Info.Num_KH = CStr(rs("hjnum").ToString)
            End If
            If Not IsNothing(rs) Then rs.Close()
            Mdl_数据库相关.CNmain.RunSql("select count(供应商) as hjnum  from 供应商信息  ", rs)
            If rs.HasRows Then
                rs.Read()
                Read_Info.Num_GYS = CStr(rs("hjnum").ToString)
            End If
            If Not IsNothing(rs) Then rs.Close()
            ' The function's return value comes from this scan, the same as Get_MAC; Read_Info is
            ' filled as a side effect and keeps whatever was set before any exception.
            Dim query As New Management.ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
            For Each obj As System.Management.ManagementObject In query.Get()
                If CBool(obj("IPEnabled")) Then Return CStr(obj("MACAddress"))
            Next obj
            Return ""
        Catch ex As Exception
            MessageBox.Show("获取MAC取败 " & Chr(13) & Chr(10) & ex.Message)
            Get_RetVal = ""
        Finally
            ' Runs on the early Return inside the loop as well as on exceptions.
            If Not IsNothing(rs) Then rs.Close()
        End Try
    End Function
    Private Sub frmabout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load touches neither the database nor the network; only Get_RetVal does.
        lbsoftver.Text = "软件版本:" & MyRunTimes.Mdl_加密.Get_CurSoft_Ver_Text
        lbreg.Text = MyRunTimes.Mdl_加密.Soft_Reg_Text

        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        lbdog_serieal_no.Text = MyLiv.living.DOG_Serieal_NO
        lbhttp.Text = "网址:" & OCEAN_http_url
    End Sub

    Private Sub lbhttp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbhttp.Click
        ' The scheme is prepended here, so OCEAN_http_url is used without one.
        System.Diagnostics.Process.Start("http://" & OCEAN_http_url)
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnsoft_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsoft_update.Click

        Dim Frm As New FrmSet_SoftUpdate
        ' Modal, so this form waits until the update dialog closes.
        Frm.ShowDialog()
    End Sub
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub

    ''' <summary>
    ''' Only acts on OEM_NORLEREL builds. It asks for a staff login, then sets both view flags from the
    ''' rights of the user entered in that dialog.
    ''' </summary>
    Private Sub picsq_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picsq.DoubleClick
        If Not OEM_NORLEREL_yes Then Exit Sub
        Dim str_user As String
        Dim frm As New frmenter("进入系统")
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            str_user = frm.Cmbgh.Text
        Else
            ' Cancelling the login leaves both flags and the customer arrays as they were.
            Exit Sub
        End If

        If Mdl_相关函数_员工.OC_Check_Ygqx("查看客户", False, str_user) Then
            OEM_NORLEREL_int_qx_look_kh = True
        Else
            OEM_NORLEREL_int_qx_look_kh = False
        End If
        ' A denied user gets one-element arrays with empty Bh, Mc and name, rather than Nothing; a
        ' permitted user gets them reloaded through SysVal_read.
        If Not OEM_NORLEREL_int_qx_look_kh Then
            ReDim Mdl_填充.SysVal_Khinfo(0)
            Mdl_填充.SysVal_Khinfo(0).Bh = ""
            Mdl_填充.SysVal_Khinfo(0).Mc = ""
            ReDim Mdl_填充.SysVal_Khlb_name(0)
            Mdl_填充.SysVal_Khlb_name(0) = ""
        Else
            SysVal_read("客户")
        End If
        If Mdl_相关函数_员工.OC_Check_Ygqx("费用支出_查看", False, str_user) Then
            OEM_NORLEREL_int_qx_look_qtsr = True
        Else
            OEM_NORLEREL_int_qx_look_qtsr = False
        End If
    End Sub

    Private Sub PanOEM_NORLEREL_CLOSE_QX_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanOEM_NORLEREL_CLOSE_QX.MouseDoubleClick

        If Not OEM_NORLEREL_yes Then Exit Sub
        ' Answering No changes nothing.
        If MessageBox.Show("现在关闭权限吗？", "关闭", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        OEM_NORLEREL_int_qx_look_kh = False
        OEM_NORLEREL_int_qx_look_qtsr = False
        ' Unlike the denial branch above, this sets SysVal_Khinfo to Nothing and leaves
        ' SysVal_Khlb_name untouched.
        Mdl_填充.SysVal_Khinfo = Nothing
    End Sub

    ''' <summary>
    ''' Every member is text: dates use OC_format_DateTime and counts are the database value
    ''' converted with ToString.
    ''' </summary>
    Public Structure _Read_Info
        Public CurVer As String
        Public RegStr As String
        Public Dog_Serieal_NO As String
        Public User_info As String
        Public MAC As String
        Public IP As String
        Public First_YWDJ_DateTime_LS As String
        Public First_YWDJ_DateTime_PF As String
        Public Num_SP As String
        Public Num_KH As String
        Public Num_GYS As String
    End Structure
End Class
