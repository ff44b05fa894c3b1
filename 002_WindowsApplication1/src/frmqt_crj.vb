' Records a cash withdrawal from or deposit into the till, with the direction chosen by the type
' string passed to the constructor. The constructor fills the settlement-method and handler lists,
' checks the matching permission and sets the captions. The OK handler validates and confirms the
' amount and passes the closing and date checks. For a withdrawal it negates the amount; for a
' WeChat or Alipay deposit it runs a payment first. It then saves the record, logs it, opens the
' drawer and prints through Prn_Dj, which rebuilds slip data from the form's controls.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyDJ

Public Class frmqt_crj

    ''' <summary>
    ''' Set once in the constructor; it chooses the captions, permission key, amount sign and print
    ''' template.
    ''' </summary>
    Private Cur_YwType As String

    ''' <summary>
    ''' Passing Check_Qx_Flag as False skips the permission check; if the check fails, the form is
    ''' closed and the remaining setup is skipped.
    ''' </summary>
    Public Sub New(ByRef yw As String, Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        Cur_YwType = yw

        ' The settlement list is filled with the business type, so its entries may differ between
        ' withdrawal and deposit.
        Fill_JSFS(cmbjsfs, Cur_YwType, False)
        Fill_Yggh(cmbjsr)

        ' A type matching neither case keeps the designer captions and is never
        ' permission-checked.
        Select Case Cur_YwType
            Case YwDj_Type.Cj
                If Check_Qx_Flag = True Then
                    If OC_Check_Ygqx("零售_出金", True, "") = False Then
                        Me.Close()
                        Exit Sub
                    End If
                End If

                Me.Text = "出金"
                lbje.Text = "领出的金额:"
            Case YwDj_Type.Rj
                If Check_Qx_Flag = True Then
                    If OC_Check_Ygqx("零售_入金", True, "") = False Then
                        Me.Close()
                        Exit Sub
                    End If
                End If

                Me.Text = "入金"
                lbje.Text = "存放的金额:"
        End Select

    End Sub

    Private Sub frmqt_cj_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Fill_Ywdjbz(cmbdjbz)

        txtje.Text = ""
    End Sub

    ''' <summary>
    ''' The F1, F2 and F5 shortcuts reuse the button handlers, which ignore their arguments.
    ''' </summary>
    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Call Btnhelp_Click(Me, Nothing)

            Case Keys.F2
                Call btnok_Click(Me, Nothing)

            Case Keys.F5
                Call btncancel_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        If cmbjsfs.Text = "" Then
            MessageBox.Show("请先选择结算方式！")
            Exit Sub
        End If

        ' The trimmed text is written back so the confirmation, the saved amount and Prn_Dj all
        ' read the same value.
        txtje.Text = txtje.Text.Trim

        If IsNumeric(txtje.Text) = False Then
            MessageBox.Show("请录入正确的金额！")
            Exit Sub
        End If

        ' Tracks whether the record was stored, so an exception during logging, the drawer or
        ' printing still closes the dialog with OK.
        Dim Saved_Flag As Boolean = False
        Try
            ' Disabled while processing to block a second submission; Finally re-enables it on
            ' every exit, including each Exit Sub below.
            btnok.Enabled = False

            Select Case Cur_YwType
                Case YwDj_Type.Cj
                    If MessageBox.Show("您确认出金: " & CDec(txtje.Text).ToString(LOA_Str_dj_xsd) & "元吗？", "确认", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                Case YwDj_Type.Rj
                    If MessageBox.Show("您确认入金: " & CDec(txtje.Text).ToString(LOA_Str_dj_xsd) & "元吗？", "确认", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
            End Select

            ' Either check returning False aborts before anything is saved.
            If END_QCJZ(False) = False Then
                Exit Sub
            End If
            If Check_JZ_Date(Now()) = False Then
                Exit Sub
            End If

            Dim djje As Decimal = CDec(txtje.Text)
            ' Rounds by formatting with the decimal-places pattern and parsing back; with a
            ' pattern of "0.00", 12.344 becomes 12.34.
            djje = CDec(djje.ToString(Mdl_全局变量.LOA_Str_dj_xsd))

            Select Case Cur_YwType
                Case YwDj_Type.Cj
                    ' Withdrawals are stored as negative amounts, so 50 is saved as -50.
                    djje = djje * (-1)
                Case YwDj_Type.Rj

                    ' Only a nonzero deposit settled by WeChat or Alipay runs a payment; a zero
                    ' deposit skips it and a negative one is rejected.
                    If djje <> 0 Then
                        Select Case cmbjsfs.Text
                            Case "微信", "支付宝"
                                If djje <= 0 Then
                                    MessageBox.Show("微信 \ 支付宝的结算不可以使用负金额!" & vbCrLf & vbCrLf & "本次实际收款金额小于等于0")
                                    Exit Sub
                                End If

                                ' An empty result means the payment did not complete; otherwise
                                ' the returned number replaces the settlement text, so the saved
                                ' record and the slip carry it.
                                Dim Pay_Result_Djbh As String = Pay(djje.ToString("0.00"), "")
                                If Pay_Result_Djbh = "" Then
                                    Exit Sub
                                End If

                                cmbjsfs.Text = Pay_Result_Djbh

                        End Select
                    End If

            End Select

            ' If saving fails, Saved_Flag stays False and the dialog remains open.
            If Crjjr_Add(New Mdl_金额_收款单_付款单._DJStruct_Crjjr With {.DjType = Cur_YwType, .DjType_djbh = "", _
                                                                        .gh = Mdl_全局变量.OC_Curr_Gh, _
                                                                        .Hykh = "", .je = djje, .StoreName = Mdl_全局变量.OC_Curr_StoreName, .Jsfs = cmbjsfs.Text, _
                                                                        .Rq = Now(), .Ywy = "", .Bz = cmbdjbz.Text, _
                                                                        .Jqbh = Mdl_全局变量.OC_Curr_jqbh, _
                                                                        .Jsr = cmbjsr.Text}) = False Then
                Exit Sub
            End If

            Saved_Flag = True

            ' The log text joins type and signed amount, e.g. the type, a colon and "-50.00".
            Call Sysrec_Add(Now(), Mdl_全局变量.OC_Curr_Gh, Cur_YwType & ":" & djje.ToString("0.00"))

            Application.DoEvents()
            ' The drawer opens only when the setting equals 1.
            If Mdl_全局变量.LOC_Int_useqx = 1 Then
                Call MyDevice.Mdl_硬件接口.OPEN_CASH("", "")
            End If
            Application.DoEvents()

            ' Any nonzero setting prints a slip.
            If Mdl_全局变量.LOC_Int_prn_lsdj <> 0 Then
                Call Prn_Dj(Cur_YwType)
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' The message is shown; the dialog stays open unless the record was already saved.
            MessageBox.Show(ex.Message)
            If Saved_Flag = True Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Finally
            btnok.Enabled = True
        End Try
    End Sub

    Private Sub Btnhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnhelp.Click
        Call Show_Help(Cur_YwType)
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab stop, wrapping around after the last one.
    ''' </summary>
    Private Sub focusmove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtje.KeyDown, cmbdjbz.KeyDown, cmbjsfs.KeyDown, cmbjsr.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataSet with a company-info table and a summary table for FastReport. In edit mode
    ''' it loads the given template and opens the designer; otherwise it loads the template for the
    ''' current type and prints without a dialog.
    ''' </summary>
    Public Sub Prn_Dj(ByVal Djtype As String, Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Dim ds As New DataSet


        Dim dt_gsxx As New DataTable
        dt_gsxx.TableName = "公司信息"
        ds.Tables.Add(dt_gsxx)

        Dim dt_djhz As New DataTable
        dt_djhz.TableName = "单据汇总"
        ds.Tables.Add(dt_djhz)

        Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(dt_gsxx)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "制单日期", Now.ToString(OC_format_DateTime))



        ' The amount comes from the text box unsigned, so a withdrawal prints as positive;
        ' non-numeric text prints 0.
        Dim Je As Decimal = 0
        If IsNumeric(txtje.Text) = True Then
            Je = txtje.Text
        End If
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "金额", Je.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "单据备注", cmbdjbz.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "制单工号", Mdl_全局变量.OC_Curr_Gh)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "门店名称", Mdl_全局变量.OC_Curr_StoreName)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "机器编号", Mdl_全局变量.OC_Curr_jqbh)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "结算方式", cmbjsfs.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_djhz, "经手人", cmbjsr.Text)

        ''打印前的数据准备
        ''==================================

        Dim Report As New FastReport.Report

        Report.RegisterData(ds)
        Report.PrintSettings.ShowDialog = False

        If _Edit_Flag = True Then
            Report.Load(_FrxFilename)
            Report.Design()
        Else
            ' The template path is the startup folder plus the withdrawal template when the type
            ' is Cj, else the deposit template.
            Report.Load(Application.StartupPath & "\" & IIf(Cur_YwType = YwDj_Type.Cj, Mdl_全局变量.LOC_Str_PrnFile_cj, _
                                                                        Mdl_全局变量.LOC_Str_PrnFile_rj))

            ' Check_And_Update_Lsd_PrinterName may change the stored printer name, so it is tested
            ' again before use.
            If Mdl_全局变量.LOC_Str_prn_lsd_printername <> "" Then
                Call Check_And_Update_Lsd_PrinterName()

                If Mdl_全局变量.LOC_Str_prn_lsd_printername <> "" Then
                    Report.PrintSettings.Printer = Mdl_全局变量.LOC_Str_prn_lsd_printername

                End If
            End If

            Report.PrintSettings.ShowDialog = False
            Report.Print()
        End If
    End Sub
End Class
