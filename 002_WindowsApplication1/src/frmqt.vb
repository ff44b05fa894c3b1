' Runs the retail front-desk sale window: it picks a layout for touch-screen or normal mode, fills
' header fields from shared store, clerk and machine settings, and resets the entry grid and
' document fields for each new sale. FormClosing asks for permission, warns about entered goods
' and suspended records, then acts on a close dialog's result to close the window, exit the
' program or shut down. Option Compare Text makes every string comparison in this file
' case-insensitive.
Option Compare Text

Imports WindowsApplication1.OffLineSale.Mdl_断网销售
Imports WindowsApplication1.Screen2.MdlScreen2
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyProg.Mdl_WriteLogsToTXT
Imports WindowsApplication1.MyDJBH.Mdl_单据编号
Imports WindowsApplication1.MyDevice.Mdl_硬件接口
Imports WindowsApplication1.MyQTLS.Mdl_QTLS
Imports WindowsApplication1.MyYgxx

Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnmaxlb_right As System.Windows.Forms.Button
    Friend WithEvents BtnSjyd_Qbook As System.Windows.Forms.Button
    Friend WithEvents MnuSjyd_Qbook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSjyd_new As System.Windows.Forms.Button
    Friend WithEvents MnuSjyd_new As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timerqt2_disp_GG As System.Windows.Forms.Timer
    Friend WithEvents lbmain As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panywlx As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkTouchScreen As System.Windows.Forms.CheckBox
    Friend WithEvents btnhjje_del_xsd As System.Windows.Forms.Button
    Friend WithEvents Mnuhjje_del_xsd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Btnaddsp As System.Windows.Forms.Button
    Friend WithEvents Mnuaddsp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnFindSp As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panselect As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lbggxx As System.Windows.Forms.Label
    Friend WithEvents Timer_GD_disp As System.Windows.Forms.Timer
    Friend WithEvents BtnHy_CZ As System.Windows.Forms.Button
    Friend WithEvents MnuHy_CZ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnwmsp As System.Windows.Forms.Button

    ''' <summary>
    ''' Both arrays start as zero-length arrays rather than Nothing, so their Length can be read
    ''' before anything fills them.
    ''' </summary>
    Dim LS_ShortCutKeys() As String = {}
    Dim LS_ShortCutKeys_Name() As String = {}

    ''' <summary>
    ''' Passing False for Check_Qx_Flag skips the "零售登录" permission check; when the check fails,
    ''' Close is requested right after the controls are built.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        chkTouchScreen.Checked = Check_Is_TouchScreen_LS_Windows()
        ' The second panel of SplitContainer_Sp is shown only in touch-screen mode and collapsed
        ' otherwise.
        If Check_Is_TouchScreen_LS_Windows() = True Then
            SplitContainer_Sp.Panel2Collapsed = False
        Else
            SplitContainer_Sp.Panel2Collapsed = True
        End If

        ' These shared strings are emptied so nothing from an earlier session carries into this
        ' window.
        Str_Up_Dj_Info = ""
        Str_Jygq_Num = ""
        If Check_Qx_Flag = True Then
            If Mdl_相关函数_员工.OC_Check_Ygqx("零售登录", True, "") = False Then Me.Close()
        End If
    End Sub

    Private Sub frmqt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim myform As frmenter
        Dim retval As Integer
        Dim countret As Long
        ' Pd_close runs on every close attempt, before any prompt, even when the close is later
        ' cancelled.
        Pd_close()

        ' With the prompt flag off, the window closes with no confirmation at all, and the event
        ' is logged as a plain close.
        If Close_Window_Prompt_Flag = False Then
            Soft_Exit()
            Sysrec_Add(Now(), OC_Curr_Gh, "前台零售-关闭零售")
            Exit Sub
        Else
            ' A clerk without the exit permission must get OK from the frmenter dialog; any other
            ' result cancels the close.
            If Mdl_相关函数_员工.OC_Check_Ygqx("零售_退出零售窗口", False, "") = False Then
                myform = New frmenter("零售_退出零售窗口")
                If myform.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If


            If DGV.Rows.Count > 0 Then
                If MessageBox.Show("表格中已有商品录入，您确认要退出吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' Counts suspended records for this store and machine; the warning appears only when
            ' the count is above zero and the setting equals 1, so a count of 3 shows "有 3
            ' 笔挂起的记录".
            countret = Read_Jygq_RecNum(OC_Curr_StoreName, OC_Curr_jqbh)
            If (countret > 0) And (LOC_Int_QTLS_jygq_exit_prompt = 1) Then
                If MessageBox.Show("有 " & countret.ToString & " 笔挂起的记录，您确认要退出吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            Dim myform1 As Frmqt_close

            ' The dialog gets True when this is either kind of retail window.
            myform1 = New Frmqt_close(Check_Is_LS_Windows() Or Check_Is_TouchScreen_LS_Windows())
            retval = myform1.ShowDialog()
            ' Result 2 cancels, 1 closes only this window, 3 exits the program, and 7 exits and
            ' then calls Computer_Close; any other value lets the close go ahead with no cleanup.
            Select Case retval
                Case 2
                    e.Cancel = True
                Case 1
                    ' The second-screen form and any open touch-screen product finder are closed
                    ' so they do not stay open after this window.
                    If Not IsNothing(Screen2.MdlScreen2.Fscreen2) Then
                        Screen2.MdlScreen2.Fscreen2.Close()
                    End If
                    Dim test
                    test = Check_WinForm_Open("frmqt_TouchScreen_findSp")
                    If Not IsNothing(test) Then
                        DirectCast(test, frmqt_TouchScreen_findSp).Close()
                    End If

                    Soft_Exit()
                    Sysrec_Add(Now(), OC_Curr_Gh, "前台零售-关闭零售")
                Case 3

                    ' A False result from Exit_Soft_Proc keeps the window open before anything is
                    ' closed.
                    If Exit_Soft_Proc() = False Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    Soft_Exit()
                    Sysrec_Add(Now(), OC_Curr_Gh, "前台零售-退出系统")
                    ' Both connections are closed before End, because End stops the process at
                    ' once and runs no further form events.
                    CNmain.Close()
                    CNsys.Close()
                    End
                Case 7

                    If Exit_Soft_Proc() = False Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    Soft_Exit()
                    Sysrec_Add(Now(), OC_Curr_Gh, "前台零售-关机")
                    CNmain.Close()
                    CNsys.Close()
                    Computer_Close()


            End Select

        End If


    End Sub


    Private Sub frmqt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call read_gsxx()
        lbjqbh.Text = OC_Curr_jqbh

        ' IIf returns Object, which is converted to Boolean here; a panel is visible only when its
        ' setting is exactly 1.
        Me.PanCk.Visible = IIf(LOC_Int_QTLS_chck = 1, True, False)
        Me.PanYwy.Visible = IIf(LOA_Int_QTLS_useywy = 1, True, False)
        Me.PanBz.Visible = IIf(LOA_Int_Disp_DJBZ = 1, True, False)
        Me.txtStoreName.Text = OC_Curr_StoreName
        txtgh.Text = OC_Curr_Gh

        PanHeader3.Visible = IIf(LOA_Int_Disp_GGXX = 1, True, False)
        lbggxx.Text = LOA_Str_GGXX
    End Sub

    Private Sub frmqt_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' An exception skips every remaining step in this block without a message, but
        ' Set_Color_Style still runs after the block.
        Try
            ' Places btnwmsp 10 pixels to the right of PanInput_sp and 2 pixels below its top.
            btnwmsp.Location = New Point(PanInput_sp.Location.X + PanInput_sp.Width + 10, PanInput_sp.Location.Y + 2)
            LS_BtnAndMenu_Load()
            Clear_Val(True)

            ' The top panel height is 2 plus each visible header's height; with visible headers of
            ' 30 and 20 it becomes 52.
            pantop.Height = 2 + IIf(PanHeader2.Visible = True, PanHeader2.Height, 0) + IIf(PanHeader3.Visible = True, PanHeader3.Height, 0)
            If LOC_Int_OffLineSale_Use = 1 Then
                MnuOfflineSale_Down.Visible = True
                MnuOfflineSale_Upload.Visible = Cur_OffLine_State_Flag
            Else
                MnuOfflineSale_Down.Visible = False
                MnuOfflineSale_Upload.Visible = False
            End If

            ' The upload timer runs only while offline; the setting is in minutes, so 5 gives
            ' 300000 ms.
            Timer_OfflineSale.Enabled = IIf(Cur_OffLine_State_Flag = True, True, False)
            Timer_OfflineSale.Interval = LOC_Int_OffLineSale_Upload_Mode_Sleep_Time * 60000
            ' Member-related actions are disabled while offline.
            BtnHy_Lsqk_Js.Enabled = Not Cur_OffLine_State_Flag
            MnuHy_Lsqk_Js.Enabled = Not Cur_OffLine_State_Flag
            BtnAddHy.Enabled = Not Cur_OffLine_State_Flag
            MnuAddHy.Enabled = Not Cur_OffLine_State_Flag
            MnuSys_Rec.Visible = Cur_OffLine_State_Flag
            MnuSoft_Update.Visible = Cur_OffLine_State_Flag

            If Check_Is_TouchScreen_LS_Windows() = True Then
                Find_maxLb()
            End If

            Check_And_Update_Lsd_PrinterName()

            Sysrec_Add(Now(), OC_Curr_Gh, "前台零售-进入")

            Disp_Screen2(Me, False)
            ' Panselect is hidden only when the remark, salesperson and warehouse panels are all
            ' hidden.
            If PanBz.Visible = False And PanYwy.Visible = False And PanCk.Visible = False Then
                Panselect.Visible = False
            Else
                Panselect.Visible = True
            End If

            ' A member card number already held in zzsy_in_hykh is applied to the new sale.
            If zzsy_in_hykh <> "" Then zzsy_input_hykh(zzsy_in_hykh)
        Catch ex As Exception

        End Try
        Set_Color_Style(False)
    End Sub

    ''' <summary>
    ''' Prepares the window for a new document; passing True also resets the print checkbox from its
    ''' setting and ticks the default-quantity box.
    ''' </summary>
    Sub Clear_Val(ByVal Clear_Default_Val_Flag As Boolean)
        Sjyd_Djbh = ""
        Dgv_Init()

        Fill_Ywdjbz(cmbdjbz)
        cmbdjbz.Text = ""

        txtjyzk.Text = LOC_Sng_mrlszk.ToString(OC_format_ZK_Xsd)

        Fill_Yggh_Only_StoreName(cmbywy, OC_Curr_StoreName, False)
        cmbywy.Text = ""

        ' Gets a new document number; in offline mode "-off" is appended to it.
        txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Lsd, False, True)
        If Cur_OffLine_State_Flag = True Then txtdjbh.Text = txtdjbh.Text & "-off"
        txtgh.Text = OC_Curr_Gh
        txtStoreName.Text = OC_Curr_StoreName
        lbjqbh.Text = OC_Curr_jqbh
        Fill_Ck(cmbck, YwDj_Type.Lsd, False, True, True)
        If Clear_Default_Val_Flag = True Then
            chkprn.Checked = IIf(LOC_Int_prn_lsdj <> 0, True, False)
            chkdefault_sl.Checked = True
        End If
        ' optth is disabled when the setting is 1, and nothing here enables it again.
        If LOC_Int_QTLS_TH_LSD = 1 Then optth.Enabled = False
        lbhykh.Text = ""
        lbhy_info.Text = ""
        txtbhtm.Text = ""
        txtsl.Text = "1"
        lbjqbh.Text = OC_Curr_jqbh
        ' When the setting is 1, every reset returns the window to sale mode and clears TH_Flag.
        If LOA_Int_QTLS_thtoxs = 1 Then
            optxs.Checked = True
            TH_Flag = False
        End If
        JE_Row_Chg(4, Nothing, 0, 0)

        ' The stock label needs both the "查看商品库存" permission and the display setting set to 1.
        If Mdl_相关函数_员工.OC_Check_Ygqx("查看商品库存", False, "") = True And LOC_Int_QTLS_Disp_Kcsl = 1 Then
            lbkcsl.Visible = True
        Else
            lbkcsl.Visible = False
        End If
        Set_Color_Style(False)
        ' Sends the total label and the refreshed total amount to Pd_Disp after the amounts are
        ' recalculated.
        Pd_Disp("总计", "", 0, txthjje.Text, 0)
        abort_dj.cls()
    End Sub

End Class
