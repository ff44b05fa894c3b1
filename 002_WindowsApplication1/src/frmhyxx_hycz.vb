Option Compare Text

Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' 会员充值: tops up one member card through Class_hy.Hy_CZ, which writes the 会员充值记录表 row,
''' the 出入金记录 and the new 卡内余额 in one transaction.
''' </summary>
Public Class frmhyxx_hycz
    ''' <summary>
    ''' HY is shared by the whole form. Disp_hyxx loads the member into it, txtczje_Leave asks it
    ''' for a matching activity, and btnok_Click fills HY.HYCZD and saves through it.
    ''' </summary>
    Dim HY As New Class_hy
    ''' <summary>
    ''' Cur_Djbh holds the number that Hy_CZ returns, and Prn_Dj prints it. If Prn_Dj runs before a
    ''' save, its 单据编号 field is empty.
    ''' </summary>
    Dim Cur_Djbh As String = ""
    ''' <summary>
    ''' Czhd_mc is cleared each time the amount box is left and set again only when an activity
    ''' matches. btnok_Click writes it into the record's remark only when it is not empty.
    ''' </summary>
    Dim Czhd_mc As String = ""

    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' Passing False skips the 会员充值 permission check completely.
        If Check_Qx_Flag Then
            If Not OC_Check_Ygqx("会员充值", True, "") Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmhyxx_hycz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' clear_val runs first, then Disp_hyxx shows whatever card number txthykh holds at load
        ' time.
        Call clear_val()
        Call Disp_hyxx()
    End Sub

    Private Sub clear_val()
        txtczje.Text = ""
        txtzsje.Text = ""
        DTPrq.Value = Now
        Call Fill_Yggh(cmbjsr)
        Call Fill_Ywdjbz(cmbdjbz)
        Call Fill_JSFS(cmbjsfs, YwDj_Type.Hycz, False)
        ' 现金 becomes the default only when Fill_JSFS has put it in the list; otherwise the combo
        ' is left as filled.
        If Check_CMB_samp_strval(cmbjsfs, "现金") Then
            cmbjsfs.Text = "现金"
        End If
    End Sub

    ''' <summary>
    ''' Shows the name and balance of the member whose number is in txthykh; both are empty when
    ''' the number is unknown.
    ''' </summary>
    Private Function Disp_hyxx() As Boolean
        lbxm.Text = ""
        lbknye.Text = ""
        ' OrElse keeps an empty number away from HY_Read. On any failure the labels stay empty and
        ' False is returned.
        If txthykh.Text = "" OrElse Not HY.HY_Read(txthykh.Text) Then Return False
        lbxm.Text = HY.Hyxx.Xm
        lbknye.Text = HY.HY_Read_knye(txthykh.Text).ToString(LOA_Str_dj_xsd)
        Return True
    End Function

    Private Sub txthykh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthykh.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Focus moves to the amount box only when the member is found, so a bad number keeps
            ' the cursor in the card box.
            If Disp_hyxx() Then txtczje.Focus() Else MessageBox.Show("会员卡号不存在，请检查！")
        End If
    End Sub

    Private Sub txthykh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh.Leave
        Disp_hyxx()
    End Sub

    ''' <summary>
    ''' A running 会员充值活动 that the amount reaches fills in its gift amount; the user may still
    ''' change it.
    ''' </summary>
    Private Sub txtczje_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtczje.Leave
        Czhd_mc = ""
        lbczhd.Text = ""
        ' A non-numeric amount clears the activity but leaves the earlier gift amount in txtzsje.
        If Not IsNumeric(txtczje.Text) Then Exit Sub
        Dim Hd_czje, Hd_zsje As Decimal
        If HY.Czhd_get_hdmc(CDec(txtczje.Text), Czhd_mc, Hd_czje, Hd_zsje) Then
            txtzsje.Text = Hd_zsje.ToString(LOA_Str_dj_xsd)
            lbczhd.Text = "充值活动：" & Czhd_mc
        End If
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        ' The checks run in order, and the first one that fails stops the save before any
        ' transaction is opened.
        If Not Check_JZ_Date(DTPrq.Value) Then Exit Sub
        ' This reread also refreshes lbknye before the top-up, so the printed 卡内余额 is the balance
        ' before this top-up.
        If Not Disp_hyxx() Then
            MessageBox.Show("会员卡号不存在，请检查！") : txthykh.Focus() : Exit Sub
        End If
        If cmbjsfs.Text = "" Then
            MessageBox.Show("结算方式没有选择！") : Exit Sub
        End If
        If Not IsNumeric(txtczje.Text) Then
            MessageBox.Show("充值金额不是合法数值，请检查！") : Exit Sub
        End If
        ' An empty gift box is saved as 0.00, so only the top-up amount is required.
        If txtzsje.Text = "" Then txtzsje.Text = "0.00"
        If Not IsNumeric(txtzsje.Text) Then
            MessageBox.Show("赠送金额不是合法数值，请检查！") : Exit Sub
        End If

        ' djbh is passed empty and ye as 0; the saved number comes back from Hy_CZ.
        HY.HYCZD.djbh = ""
        HY.HYCZD.rq = DTPrq.Value
        HY.HYCZD.hykh = txthykh.Text
        HY.HYCZD.Czje = CDec(txtczje.Text)
        HY.HYCZD.Zsje = CDec(txtzsje.Text)
        HY.HYCZD.Jsfs = cmbjsfs.Text
        HY.HYCZD.ye = 0
        HY.HYCZD.jsr = cmbjsr.Text
        HY.HYCZD.zdr = OC_Curr_Gh
        HY.HYCZD.bz = cmbdjbz.Text
        HY.HYCZD.StoreName = OC_Curr_StoreName
        HY.HYCZD.Jqbh = OC_Curr_jqbh

        ' Hy_CZ returns an empty number on failure; then nothing of this top-up is kept.
        CNmain.BeginTransaction()
        Cur_Djbh = HY.Hy_CZ(HY.HYCZD, True, True)
        If Cur_Djbh = "" Then
            CNmain.Rollback()
            Exit Sub
        End If
        ' The activity remark is written in the same transaction, so a failure here also rolls
        ' back the top-up. For example, the activity name A is saved as 【充值活动：A】.
        If Czhd_mc <> "" AndAlso Not HY.Hy_CZ_rec_update_bz(Cur_Djbh, "【充值活动：" & Czhd_mc & "】") Then
            CNmain.Rollback()
            Exit Sub
        End If
        CNmain.Commit()

        ' Printing happens only after the commit. Setting DialogResult then closes the dialog with
        ' OK.
        If chkprn.Checked Then Prn_Dj()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub Prn_Dj(Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Dim ds As New DataSet

        Dim dt_gsxx As New DataTable
        dt_gsxx.TableName = "公司信息"
        ds.Tables.Add(dt_gsxx)

        Dim dt_djhz As New DataTable
        dt_djhz.TableName = "单据汇总"
        ds.Tables.Add(dt_djhz)

        ' RegisterData exposes the two tables to the report under the names 公司信息 and 单据汇总.
        Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(dt_gsxx)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "单据编号", Cur_Djbh)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "制单日期", DTPrq.Value.ToString(OC_format_DateTime))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "会员卡号", txthykh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "会员姓名", lbxm.Text)
        ' The amounts are printed as the boxes show them, not as the converted values in HYCZD.
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "充值金额", txtczje.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "赠送金额", txtzsje.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "卡内余额", lbknye.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "结算方式", cmbjsfs.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "单据备注", cmbdjbz.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "经手人", cmbjsr.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "制单工号", OC_Curr_Gh)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "门店名称", OC_Curr_StoreName)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "机器编号", OC_Curr_jqbh)

        Dim Report As New FastReport.Report

        Report.RegisterData(ds)
        ' No print dialog appears. An empty _PrinterName leaves the printer setting unchanged.
        Report.PrintSettings.ShowDialog = False

        ' In edit mode the given template opens in the designer and nothing prints.
        If _Edit_Flag = True Then
            Report.Load(_FrxFilename)
            Report.Design()
        Else
            Report.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_hycz)
            If _PrinterName <> "" Then Report.PrintSettings.Printer = _PrinterName
            Report.Print()
        End If
    End Sub

End Class
