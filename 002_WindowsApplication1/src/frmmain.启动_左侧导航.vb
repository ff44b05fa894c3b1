' Runs the main window's startup sequence and drives its left-hand navigation. The constructor
' opens the system database, applies first-run defaults and any pending database updates, opens
' the main database, blocks a second instance, and requires a successful login. After that, the
' Shown handler uses the offline state and window-type checks to open only the retail screen, the
' customer self-query window, or the full main window with its optional auto-opened tools. Seven
' left buttons share hover and click handlers, which use Btn_left_Click_Name to remember the
' selected button and to swap the visible middle panel. Option Compare Text makes every string
' comparison in this file case-insensitive, including the button-name checks.
Option Compare Text

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the currently selected left navigation button. It stays empty until the first click,
    ''' so the first call to UcLeft_Exit_Click skips resetting a previous button.
    ''' </summary>
    Dim Btn_left_Click_Name As String = ""
    Dim Btn_left_Click_Pan_Name As String = ""
    ''' <summary>
    ''' Captured in the constructor before LOC_Int_first_run is reset to 0 and saved. This lets
    ''' frmmain_Shown still know to show FrmFirstRun.
    ''' </summary>
    Dim First_Run_Flag As Boolean = False
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
        System_Default_init()
        Dim op As frmenter
        ' Without the system database nothing else can start. End is needed because Me.Close alone
        ' would not stop the rest of this constructor.
        Dim OpenOC_SysDbState As Boolean = Mdl_数据库相关.DbSys_open()
        If Not OpenOC_SysDbState Then
            Me.Close()
            End
        End If
        read_gsxx()
        MyProg.Mdl_公共子程序.Check_SoftUpdate_Flag()
        If MyProg.Mdl_公共子程序.Check_DbUpdate_Flag() Then
            Mdl_软件更新.DbUpdate_Sys()
        End If

        ' Must be read before the first-run block below resets LOC_Int_first_run and saves that
        ' change.
        First_Run_Flag = IIf(LOC_Int_first_run = 1, True, False)
        ' On first run, the database path and the four sound file paths are rebuilt from the
        ' startup folder and saved as settings.
        If LOC_Int_first_run = 1 Then
            LOC_Str_dbpath = Application.StartupPath
            write_gsxx_simp_para("数据库路径", LOC_Str_dbpath.ToString)


            LOC_Int_first_run = 0
            write_gsxx_simp_para("首次运行", LOC_Int_first_run.ToString)

            Loc_Str_SoundFileName_SP_Input = Application.StartupPath & "\声音\录入商品成功.wav"
            write_gsxx_simp_para("声音文件_录入商品成功", Loc_Str_SoundFileName_SP_Input.ToString)

            Loc_Str_SoundFileName_OpenCash = Application.StartupPath & "\声音\开钱箱.WAV"
            write_gsxx_simp_para("声音文件_开钱箱", Loc_Str_SoundFileName_OpenCash.ToString)

            Loc_Str_SoundFileName_Qtls_Jywc = Application.StartupPath & "\声音\叮.WAV"
            write_gsxx_simp_para("声音文件_交易完成", Loc_Str_SoundFileName_Qtls_Jywc.ToString)

            Loc_Str_SoundFileName_SP_NoFind = Application.StartupPath & "\声音\硬件故障.WAV"
            write_gsxx_simp_para("声音文件_录入商品失败", Loc_Str_SoundFileName_SP_NoFind.ToString)

            ' On first run the stored retail-receipt printer name row is removed from 新系统信息.
            CNsys.RunSql("delete * from 新系统信息 where 参数名='零售单打印机名称'")
        End If
        ' The offline-sale state is read before the main database is opened. Soft_Start,
        ' Down_State_check and frmmain_Shown all behave according to it.
        OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag = OffLineSale.Mdl_断网销售.CHeck_Use_OfflineSale_Flag() '读取当前软件状态
        Dim Dbmain_open_state As Boolean
        ' When a database update is pending, the local Access file is updated first, and only if
        ' present. The server database is updated only if it can be reached, and each connection
        ' is closed after its update.
        If MyProg.Mdl_公共子程序.Check_DbUpdate_Flag() Then
            '先更新本地的数据库
            Dim connmdfilename As String = Application.StartupPath & "\" & MyVal.Mdl_全局常量.Main_Mdb_Filename
            If System.IO.File.Exists(connmdfilename) Then
                CNmain.OpenDb("access", connmdfilename, "", MyRunTimes.Mdl_加密.Mdb_Pass, "")
                DbUpdate_Main("access")
                CNmain.Close()
            End If
            If (OffLineSale.Mdl_断网销售.Check_Link_Dbsys_Server()) Then
                '再更新服务器上的数据库
                Dbmain_open_state = DbMain_open()
                If Dbmain_open_state = True Then
                    DbUpdate_Main(LOC_Str_DbType)
                    CNmain.Close()
                End If
            End If

        End If

        OffLineSale.Mdl_断网销售.Soft_Start()
        ' The main database is opened again for normal use. On failure, Close_Window_Prompt_Flag
        ' is cleared and the system connection closed before the process ends.
        Dbmain_open_state = DbMain_open()
        If Dbmain_open_state = False Then
            Close_Window_Prompt_Flag = False
            CNsys.Close()
            Me.Close()
            End
        End If
        ' The open main connection is checked once more. A False result closes both connections
        ' and ends the process.
        Dbmain_open_state = OffLineSale.Mdl_断网销售.Down_State_check(CNmain)
        If Dbmain_open_state = False Then
            Close_Window_Prompt_Flag = False
            CNmain.Close()
            CNsys.Close()
            Me.Close()
            End
        End If
        Dim Unuseflag As Boolean = False
        MyLiv.living.Check_Liv_Flag(Unuseflag)

        If MyRunTimes.Mdl_加密.Multstore_flag = False Then
            ' GetProcessesByName includes this process. With one instance the array has length 1
            ' and UBound 0, so startup continues; with two instances UBound is 1 and the program
            ' ends.
            If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
                MessageBox.Show("软件已打开,正在运行!")
                End
            End If
        End If
        ' Settings, system info and staff values are read again after the update and offline steps
        ' above, before the login dialog.
        read_gsxx()
        Read_sysinfo()
        SysVal_read("员工")

        op = New frmenter("进入系统")
        ' Any result other than OK from the login dialog ends the program.
        If op.ShowDialog = Windows.Forms.DialogResult.OK Then


            Read_sysinfo()
            Read_DGV_Alig_Format_Width()
            System_Init_Val()
            ' Repeats until the stored machine number exists. Answering No ends the program; Yes
            ' opens the settings window for 机器编号 and checks again.
            Do While Not MyProg.Mdl_公共子程序.Check_Jqbh_Exist_Flag(OC_Curr_jqbh)
                If MessageBox.Show("机器编号:" & OC_Curr_jqbh & " 不存在，需要重新选择当前机器的编号，您现在要重新选择吗？", "机器编号不存在", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    End
                    Exit Sub
                End If
                MyProg.Mdl_公共子程序.Disp_SetGsxx_Windows("机器编号", True)
            Loop

            ' The selected staff number is copied from the login dialog before it is disposed.
            Lbcurgh.Text = op.Cmbgh.Text
            op.Dispose()
            LbStoreName.Text = OC_Curr_StoreName
            ' The label's own text is the format pattern, with the major version as argument 0 and
            ' the minor as argument 1. For example, version 2.3 puts 2 in {0} and 3 in {1}.
            lbver.Text = String.Format(lbver.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

            lbreginfo.Text = MyRunTimes.Mdl_加密.Soft_Reg_Text


            ' Start time is recorded only after a successful login.
            Mdb_Bak.mdb_bak.Soft_Start_DateTime = Now
        Else
            End
        End If
    End Sub
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 to F12 call the same handlers as the menu items. F3 instead pops up the
        ' stock-management context menu at the mouse position.
        Select Case e.KeyCode
            Case Keys.F1
                商品档案ToolStripMenuItem_Click(Me, Nothing)
            Case Keys.F2
                前台零售ToolStripMenuItem1_Click(Me, Nothing)
            Case Keys.F3
                ContextMenu_kcgl.Show(MousePosition.X, MousePosition.Y)
            Case Keys.F4
                采购进货ToolStripMenuItem1_Click(Me, Nothing)
            Case Keys.F5
                客户信息ToolStripMenuItem_Click(Me, Nothing)
            Case Keys.F6
                商品库存查询ToolStripMenuItem_Click(Me, Nothing)
            Case Keys.F7
                经营报表ToolStripMenuItem_Click(Me, Nothing)
            Case Keys.F8
                Btntalk_Click(Me, Nothing)
            Case Keys.F9
                业务提醒ToolStripMenuItem_Click(Me, Nothing)
            Case Keys.F10
                批发销售ToolStripMenuItem1_Click(Me, Nothing)
            Case Keys.F11
                会员信息ToolStripMenuItem_Click(Me, Nothing)
            Case Keys.F12
                退出系统ToolStripMenuItem_Click(Me, Nothing)
        End Select

    End Sub

    ''' <summary>
    ''' Runs on every activation, so changes made in other windows to the opening-balance flag or
    ''' store name show up when the user returns.
    ''' </summary>
    Private Sub frmmain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        期初建帐ToolStripMenuItem.Enabled = IIf(LOA_Int_qcjz_flag = 1, True, False)
        期初建帐ToolStripMenuItem1.Enabled = 期初建帐ToolStripMenuItem.Enabled
        LbStoreName.Text = OC_Curr_StoreName
    End Sub
    Private Sub frmmain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' If Exit_Soft_Proc returns False, closing is cancelled. Soft_Exit runs only when closing
        ' is allowed and no other handler has already set Cancel.
        If MyProg.Mdl_公共子程序.Exit_Soft_Proc() = False Then
            e.Cancel = True
        Else
            If e.Cancel = False Then
                OffLineSale.Mdl_断网销售.Soft_Exit()
            End If
        End If

    End Sub
    Private Sub frmmain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Retail and touch-screen retail windows hide the main form from the start.
        If MyProg.Mdl_公共子程序.Check_Is_LS_Windows() Or MyProg.Mdl_公共子程序.Check_Is_TouchScreen_LS_Windows() Then
            Me.Visible = False
        End If
        ' The status strip shows the version text, contact details and registration text.
        ToolStripLBver.Text = "软件版本:" & MyRunTimes.Mdl_加密.Get_CurSoft_Ver_Text()
        ToolStripLBver.Text += "   |  网址:" & MyVal.Mdl_全局常量.OCEAN_http_url & "  |  电话:0000-00000000  |  QQ:10000000  "

        ToolStripLBreg.Text = " 【" & MyRunTimes.Mdl_加密.Soft_Reg_Text & "】 "
    End Sub

    ''' <summary>
    ''' Opens the retail screen, then hides the main form. DoEvents lets the pending window messages
    ''' run before the caller continues.
    ''' </summary>
    Private Sub Only_Open_LS()
        前台零售ToolStripMenuItem1_Click(Me, Nothing)
        Me.Visible = False
        Application.DoEvents()
    End Sub
    Private Sub frmmain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        导入旧版软件里的数据ToolStripMenuItem.Visible = Admin_Flag
        导入旧版软件里的数据ToolStripMenuItem1.Visible = Admin_Flag

        ' Simulates a click on the base button so the base panel is shown and docked. Because
        ' Btn_left_Click_Name is still empty, no previous button is reset.
        UcLeft_Exit_Click(UCLeft_base, Nothing)
        Application.DoEvents()

        Dim breakflag As String = "noproc"
        ' The call can fill breakflag when it fails. "breakfunction" skips the rest of this
        ' handler, "endsoft" ends the software, and any other value lets startup continue.
        If Class_ocean.Get_ocean_ftp_sql_http_info("softopen", breakflag) = False Then

            Select Case breakflag
                Case "breakfunction"
                    Exit Sub
                Case "endsoft"
                    MyRunTimes.Mdl_加密.End_Soft("")
                    Exit Sub
            End Select

        End If

        lbhttp.Text = "Http://" & MyVal.Mdl_全局常量.OCEAN_http_url
        ' In offline mode only the retail screen is opened.
        If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag Then '断网软件打开
            Only_Open_LS()
        Else

            If MyProg.Mdl_公共子程序.Check_Is_UserFind_Windows Then
                Me.Visible = False
                顾客自助查询窗口ToolStripMenuItem_Click(Me, Nothing)
                Exit Sub
            End If '顾客自助查询
            ' In a normal window, retail opens automatically only if the auto-open setting is 1
            ' and the staff member has 零售登录 permission. In a retail window that permission is
            ' mandatory: failing it closes both connections and ends the program.
            If Not MyProg.Mdl_公共子程序.Check_Is_LS_Windows() And Not MyProg.Mdl_公共子程序.Check_Is_TouchScreen_LS_Windows() Then
                If LOC_Int_Auto_Open_LS = 1 And MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("零售登录", False, "") = True Then    '自动登录零售界面
                    前台零售ToolStripMenuItem1_Click(Me, Nothing)
                End If

            Else
                If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("零售登录", True, "") = False Then
                    CNmain.Close()
                    CNsys.Close()
                    End
                Else
                    Only_Open_LS()
                    Exit Sub
                End If

            End If
            If LOC_Int_Auto_Open_ywtx = 1 Then
                ' Missing report permission exits the handler here. That also skips the
                ' pending-documents window, the version check, the first-run form and the later
                ' steps.
                If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_经营报表", False, "") = False Then Exit Sub
                业务提醒ToolStripMenuItem_Click(Me, Nothing)
                Application.DoEvents()

            End If



            ' frmabort is shown minimized so its grid gets filled. It is restored only if the grid
            ' has rows; otherwise it is closed.
            Dim outobj As New frmabort
            If Not (outobj Is Nothing OrElse outobj.IsDisposed) Then
                outobj.WindowState = FormWindowState.Minimized
                outobj.Show()
                If outobj.DGV.Rows.Count > 0 Then
                    outobj.WindowState = FormWindowState.Normal
                Else
                    outobj.Close()
                End If
            End If
            Application.DoEvents()
            check_new_ver()

            ' FrmFirstRun appears only on the run that set First_Run_Flag in the constructor.
            If First_Run_Flag Then

                Dim FrmB As New FrmFirstRun()
                FrmB.ShowDialog()
            End If

            Dim tmp As String = ""
            Class_ocean.softid_usercheck(Class_ocean.SOFTID, "softid", Class_ocean.const_SOFT_NAME, tmp)
            ocean.ocean.Ocean_Soft_Prompt()

            ' The message-centre list opens only when its auto-open setting is 1.
            If LOC_Int_Auto_Open_msgcent = 1 Then
                HY_wxxcx.mdl_msgcent.window_msgcent_list_open()
                Application.DoEvents()
            End If
            Dim HY_Class As New Class_hy

            HY_Class.Hy_nj_up_start()

        End If

    End Sub
    Private Sub UcLeft_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcLeft_Exit.MouseLeave, UcLeft_Sys.MouseLeave, UcLeft_kcgl.MouseLeave, UcLeft_Srzc.MouseLeave, UcLeft_Cgjh.MouseLeave, UcLeft_Sale.MouseLeave, UCLeft_base.MouseLeave
        Dim MyButton As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)

        ' The selected button keeps its appearance. Hover borders apply only to the other buttons,
        ' and the name match is case-insensitive.
        If MyButton.Name = Btn_left_Click_Name Then Exit Sub
        MyButton.FlatAppearance.BorderSize = 0
    End Sub


    Private Sub UcLeft_Exit_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UcLeft_Exit.MouseMove, UcLeft_Sys.MouseMove, UcLeft_kcgl.MouseMove, UcLeft_Srzc.MouseMove, UcLeft_Cgjh.MouseMove, UcLeft_Sale.MouseMove, UCLeft_base.MouseMove
        Dim MyButton As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)

        If MyButton.Name = Btn_left_Click_Name Then Exit Sub


        MyButton.FlatAppearance.BorderSize = 1
    End Sub

    Private Sub UcLeft_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcLeft_Exit.Click, UcLeft_Sys.Click, UcLeft_kcgl.Click, UcLeft_Srzc.Click, UcLeft_Cgjh.Click, UcLeft_Sale.Click, UCLeft_base.Click
        Dim MyButton As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
        Dim predisppanmid As New Panel

        ' The previous button is found by name among Pan_Left's controls, so every left button
        ' must be a direct child of Pan_Left. Its image and border are cleared, and its panel is
        ' hidden and undocked so it stops filling the area.
        If Btn_left_Click_Name <> "" Then
            Dim oldbutton As System.Windows.Forms.Button = CType(Pan_Left.Controls(Btn_left_Click_Name), System.Windows.Forms.Button)

            oldbutton.BackgroundImage = Nothing

            oldbutton.FlatAppearance.BorderSize = 0

            Dim locbtnname As String

            locbtnname = Btn_left_Click_Name.ToLower
            ' Each left button maps to exactly one middle panel. The same mapping is repeated
            ' below for the newly clicked button.
            Select Case locbtnname
                Case UCLeft_base.Name.ToLower
                    predisppanmid = PanMid_base
                Case UcLeft_Sale.Name.ToLower
                    predisppanmid = PanMid_sale
                Case UcLeft_Cgjh.Name.ToLower
                    predisppanmid = PanMid_cgjh
                Case UcLeft_kcgl.Name.ToLower
                    predisppanmid = PanMid_kcgl
                Case UcLeft_Srzc.Name.ToLower
                    predisppanmid = PanMid_qtyw
                Case UcLeft_Sys.Name.ToLower
                    predisppanmid = PanMid_systool
                Case UcLeft_Exit.Name.ToLower
                    predisppanmid = PanMid_exit
            End Select
            predisppanmid.Visible = False
            predisppanmid.Dock = System.Windows.Forms.DockStyle.None '设置停靠的方式

        End If


        Btn_left_Click_Name = MyButton.Name

        Dim locmidpancurname As String

        locmidpancurname = Btn_left_Click_Name.ToLower
        Select Case locmidpancurname
            Case UCLeft_base.Name.ToLower
                predisppanmid = PanMid_base
            Case UcLeft_Sale.Name.ToLower
                predisppanmid = PanMid_sale
            Case UcLeft_Cgjh.Name.ToLower
                predisppanmid = PanMid_cgjh
            Case UcLeft_kcgl.Name.ToLower
                predisppanmid = PanMid_kcgl
            Case UcLeft_Srzc.Name.ToLower
                predisppanmid = PanMid_qtyw
            Case UcLeft_Sys.Name.ToLower
                predisppanmid = PanMid_systool
            ' The exit button calls Close, which runs frmmain_FormClosing. If the exit is
            ' cancelled there, the exit panel is still shown and marked as selected.
            Case UcLeft_Exit.Name.ToLower
                predisppanmid = PanMid_exit
                Close()
        End Select

        ' The chosen panel is made visible and docked to fill the middle area. Its button gets the
        ' selected image with no border.
        predisppanmid.Visible = True

        predisppanmid.Dock = System.Windows.Forms.DockStyle.Fill '设置停靠的方式
        MyButton.BackgroundImage = My.Resources.左边功能按钮_选中
        MyButton.FlatAppearance.BorderSize = 0
    End Sub

    Private Sub 员工信息与权限ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 员工信息与权限ToolStripMenuItem.Click

        ' Modal windows like this one are shown with ShowDialog and disposed after they close.
        Dim outobj As New FrmYgxx_Find()
        If outobj Is Nothing OrElse outobj.IsDisposed Then Exit Sub
        outobj.ShowDialog()
        outobj.Dispose()
    End Sub


    Private Sub 客户信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 客户查询ToolStripMenuItem.Click, 客户信息ToolStripMenuItem.Click, 快捷键_客户信息.Click

        Dim outobj As New frmkh_Find()
        If outobj Is Nothing OrElse outobj.IsDisposed Then Exit Sub
        ' Modeless search windows are shown only when Set_Window_Work_State accepts the empty
        ' mode. Otherwise they are disposed without being shown.
        If Not outobj.Set_Window_Work_State("") Then
            outobj.Dispose()
            Exit Sub
        End If
        outobj.Show()

    End Sub

    Private Sub 供应商信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 供应商查询ToolStripMenuItem.Click, 供应商信息ToolStripMenuItem.Click
        '供应商信息
        Dim outobj As New frmgys_Find()
        If outobj Is Nothing OrElse outobj.IsDisposed Then Exit Sub
        If Not outobj.Set_Window_Work_State("") Then
            outobj.Dispose()
            Exit Sub
        End If
        outobj.Show()

    End Sub

    Private Sub 结算方式ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 结算方式ToolStripMenuItem.Click
        Dim outobj As New frmjsfs()
        If outobj Is Nothing OrElse outobj.IsDisposed Then Exit Sub

        outobj.ShowDialog()
        outobj.Dispose()
    End Sub

    Private Sub 会员类别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 会员类别ToolStripMenuItem.Click

        Dim outobj As New frmhyxx_lb()
        If outobj Is Nothing OrElse outobj.IsDisposed Then Exit Sub

        outobj.ShowDialog()
        outobj.Dispose()
    End Sub

    Private Sub 商品类别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品类别ToolStripMenuItem.Click

        ' One shared routine edits every category list. The argument selects goods, customer,
        ' supplier, income or expense categories.
        MyProg.Mdl_公共子程序.Set_Lb("商品")


    End Sub

    Private Sub 客户类别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 客户类别ToolStripMenuItem.Click
        MyProg.Mdl_公共子程序.Set_Lb("客户")

    End Sub

    Private Sub 供应商类别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 供应商类别ToolStripMenuItem.Click
        MyProg.Mdl_公共子程序.Set_Lb("供应商")

    End Sub

    Private Sub 收入类别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 收入类别ToolStripMenuItem.Click
        MyProg.Mdl_公共子程序.Set_Lb("收入")

    End Sub

    Private Sub 费用类别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 费用类别ToolStripMenuItem.Click
        MyProg.Mdl_公共子程序.Set_Lb("费用")

    End Sub

    Private Sub 单位ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 单位ToolStripMenuItem.Click

        ' Units are edited through the shared Set_info routine, keyed by 商品单位.
        MyProg.Mdl_公共子程序.Set_info("商品单位")

    End Sub
End Class
