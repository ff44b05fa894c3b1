' Records a customer advance receipt and can also show one that was saved earlier. The form
' collects the customer, the settlement method, the amount, the date and a remark. save_dj checks
' these, may run a payment step, then in one transaction writes a receipt header with one detail
' line, updates the customer's amounts and saves attached pictures. Load_Dj reads a saved receipt
' back, shows its void state and locks the form through Lock_ALL. Prn_Dj feeds the visible values
' into a FastReport template. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.Fastreport_Prn
Public Class frmsk_ys
    ''' <summary>
    ''' Holds the number of an external document passed to load_wxxcx_dj. An empty value means there
    ''' is none. After a commit succeeds, a non-empty value is passed to Wxxcx.MDL_wxxcx.deldj.
    ''' </summary>
    Dim wxxcx_in_djbh As String = ""
    Public Sub New(Optional Check_Qx_Flag As Boolean = True)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' The permission check runs only when the caller asks for it. If the permission is
        ' refused, Close is called before the form is ever shown.
        If Check_Qx_Flag = True Then
            If Mdl_相关函数_员工.OC_Check_Ygqx("销售收款", True, "") = False Then
                Me.Close()
            Else
            End If
        Else
        End If
    End Sub

    Private Sub me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                ' F5 does nothing once Lock_ALL has hidden the find button, which happens whenever
                ' a saved receipt is on screen.
                If BtnFind_dj.Visible = True And BtnFind_dj.Enabled = True Then
                    BtnFind_dj_Click(Me, Nothing)
                End If
            Case Else
        End Select
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '清理界面
        Clear_val()
        ' The date picker stays editable only for staff who have the separate permission to change
        ' the document date.
        If Mdl_相关函数_员工.OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then
            DTPrq.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Clear_val runs from the Load event and overwrites every field set here except the stored
    ''' document number. Call this only after the form has loaded, or the values are lost. The
    ''' amount is always shown with two decimals, so 12.5 becomes "12.50". The function always
    ''' returns True.
    ''' </summary>
    Public Function load_wxxcx_dj(ByVal djbh As String, ByVal khbh As String, ByVal jsfs As String, ByVal je As Decimal, ByVal djbz As String) As Boolean
        wxxcx_in_djbh = djbh
        Uc_kh1.SetBh(khbh)
        cmbjsfs.Text = jsfs
        cmbdjbz.Text = djbz
        txtje.Text = je.ToString("0.00")
        Return True
    End Function
    Private Sub Clear_val()
        ' Shows a document number for the new receipt. The real number is assigned by Skd_Add
        ' during saving and replaces this one.
        Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Skd, False, True)
        Fill_JSFS(cmbjsfs, YwDj_Type.Jh_zsd, False)
        DTPrq.Value = Now
        cmbdjbz.Text = ""
        txtStoreName.Text = OC_Curr_StoreName
        txtgh.Text = OC_Curr_Gh
        Fill_Ywdjbz(cmbdjbz)
        Uc_kh1.Fill_Val(True, DTPrq)
        txtje.Text = ""

        ' The four summary boxes start at zero, formatted with the form's decimal format.
        ' disp_je_info fills them with real values later.
        txtzje.Text = 0.ToString(LOA_Str_dj_xsd)

        txtysje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtqlje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtyszk.Text = 0.ToString(LOA_Str_dj_xsd)
        UC_ywdj_pic_list1.cls()
        lbdispic_text()
    End Sub
    Private Sub disp_je_info()
        Dim OBJ_kh As New Class_Kh
        Dim Sum_zje As Decimal
        Dim SUM_YSK As Decimal
        Dim SUM_WSK As Decimal
        Dim SUM_WSKQkje As Decimal
        Dim sum_Yhk As Decimal
        ' Get_kh_Je returns five totals for the current customer through its arguments.
        OBJ_kh.Get_kh_Je(Uc_kh1.GetBh, Sum_zje, SUM_YSK, SUM_WSK, SUM_WSKQkje, sum_Yhk)
        txtzje.Text = Sum_zje.ToString(LOA_Str_dj_xsd)
        ' The received box shows the sum of the second and third totals. For example, 300 and 200
        ' display as 500.
        txtysje.Text = (SUM_YSK + SUM_WSK).ToString(LOA_Str_dj_xsd)

        txtqlje.Text = SUM_WSKQkje.ToString(LOA_Str_dj_xsd)
        txtyszk.Text = sum_Yhk.ToString(LOA_Str_dj_xsd)
    End Sub
    Private Sub btnreload_Click(sender As System.Object, e As System.EventArgs) Handles btnreload.Click
        disp_je_info()
    End Sub

    ''' <summary>
    ''' The customer totals are refreshed whenever the customer control raises TabIndexChanged. The
    ''' reload button refreshes them the same way.
    ''' </summary>
    Private Sub Uc_kh1_TabIndexChanged(sender As Object, e As System.EventArgs) Handles Uc_kh1.TabIndexChanged
        disp_je_info()
    End Sub

    '检测录入的数据是否正确
    Private Function Check_Save() As Boolean
        ' The checks run in a fixed order: customer, then settlement method, then amount. The
        ' first one that fails shows a message, moves focus to the failing control and stops the
        ' save.
        If Uc_kh1.Check_kh_Exist = False Then
            MsgBox("您还没有选择客户，不能保存！")
            Uc_kh1.Focus()
            Return False
        ElseIf cmbjsfs.Text = "" Then
            MsgBox("您还没有选择结算方式，不能保存！")
            cmbjsfs.Focus()
            Return False
        ElseIf txtje.Text = "" Then
            MsgBox("您还没有录入金额，不能保存！")
            txtje.Focus()
            Return False
        Else
            Dim dje As Decimal
            Try
                ' CDec throws on text that is not a number, and the Catch reports it. Zero is
                ' rejected. Negative amounts pass this check.
                dje = CDec(txtje.Text)
                If dje = 0 Then
                    MsgBox("您还没有录入金额，不能保存！")
                    txtje.Focus()
                    Return False
                Else
                    ' On success the amount box is rewritten in the display format. Later steps
                    ' re-read it from this box.
                    txtje.Text = dje.ToString(LOA_Str_dj_xsd)
                End If
            Catch ex As Exception
                MsgBox("录入金额有误，不能保存！")
                txtje.Focus()
                Return False
            End Try

            Return True
        End If
    End Function
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            ' This is a re-entry guard against posting twice. Exceptions from save_dj are
            ' shown here, and Finally always re-enables the button.
            If BtnSave.Enabled = False Then
                Exit Sub
            End If
            BtnSave.Enabled = False
            save_dj()
        Catch ex As Exception
            MsgBox("单据保存操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            BtnSave.Enabled = True
        End Try
    End Sub
    Private Function save_dj() As Boolean
        ' These three checks must all pass before anything is written. None of them opens a
        ' transaction.
        If Check_Save() = False Then Return False
        If END_QCJZ(False) = False Then Return False
        If Check_JZ_Date(DTPrq.Value) = False Then Return False

        Dim dje As Decimal = 0

        If IsNumeric(txtje.Text) Then dje = CDec(txtje.Text)
        If dje <> 0 Then
            Select Case cmbjsfs.Text
                ' Only these two method names lead to the Pay call, and only while wxzfb_no_sm is
                ' unchecked. For them the amount must be positive. Pay gets the amount rounded to
                ' two decimals. Pay's result replaces the settlement method, and an empty result
                ' cancels the save. This step runs before BeginTransaction, so it is outside the
                ' database transaction.
                Case "微信", "支付宝"
                    If wxzfb_no_sm.Checked = True Then

                    Else
                        If dje <= 0 Then
                            MessageBox.Show("微信 \ 支付宝的结算不可以使用负金额!" & vbCrLf & vbCrLf & "金额小于等于0")
                            Return False
                        Else
                            Dim str_jsfs As String = Pay(CDec(dje.ToString("0.00")), "")
                            If str_jsfs = "" Then Return False
                            cmbjsfs.Text = str_jsfs
                        End If

                    End If
                Case Else

            End Select
        End If


        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try
            ' Check_Save has already rejected zero, so this branch always builds a receipt.
            dje = CDec(txtje.Text)
            If dje <> 0 Then

                '创建帐单对象
                Dim ZB_Obj As New _DJStruct_Skd_ZB
                ZB_Obj.djbh = ""
                ZB_Obj.Bz = cmbdjbz.Text
                ZB_Obj.DjType = YwDj_Type.Yskd
                ZB_Obj.DjType_djbh = ""
                ZB_Obj.DwType = YwDj_DwType.Kh
                ZB_Obj.DwType_Dwbh = Uc_kh1.GetBh()
                ZB_Obj.Skje = dje
                ZB_Obj.Dec_YSkje = 0
                ZB_Obj.StoreName = OC_Curr_StoreName
                ZB_Obj.Jsr = OC_Curr_Gh
                ZB_Obj.Jsfs = cmbjsfs.Text
                ZB_Obj.Qlje = 0
                ZB_Obj.DjJe = 0
                ZB_Obj.Rq = DTPrq.Value
                ZB_Obj.Jqbh = OC_Curr_jqbh
                ZB_Obj.ZF_state = YwDj_Zt.YXDJ
                ZB_Obj.cz_bz = ""

                Dim MX_OBJ As New _DJStruct_Skd_mx
                MX_OBJ.djbh = ""
                MX_OBJ.Xh = 1
                MX_OBJ.Rq = ZB_Obj.Rq
                MX_OBJ.Skqx = ""
                MX_OBJ.Zje = 0
                MX_OBJ.Sou_Qkje = 0
                MX_OBJ.Bcskje = ZB_Obj.Skje
                MX_OBJ.BcQlje = 0
                ' With no prior balance and nothing written off, the new balance is the negative
                ' of the amount received. For example, 100 received gives -100.
                MX_OBJ.New_Qkje = MX_OBJ.Zje - MX_OBJ.Bcskje - MX_OBJ.BcQlje
                MX_OBJ.Ywlx = YwDj_Type.Yskd
                MX_OBJ.Ywlx_djbh = ZB_Obj.DjType_djbh

                Dim str_New_DjBh As String = ""

                ' Skd_Add returns the saved receipt's number, or an empty string on failure. On
                ' failure the transaction is rolled back.
                str_New_DjBh = Skd_Add(ZB_Obj, {MX_OBJ})
                If str_New_DjBh = "" Then
                    CNmain.Rollback()
                    Me.Cursor = Cursors.Default

                    Return False

                End If
                ' The real number must be in the text box before the picture save below, because
                ' the pictures are stored under this number.
                Txtdjbh.Text = str_New_DjBh

            End If

            '2.修改客户 已收金额

            Dim obj_kh = New Class_Kh
            ' The received amount goes in the fourth amount argument. Any failure here, or in the
            ' picture save, rolls back the receipt as well.
            If obj_kh.Kh_Je_Chg(Uc_kh1.GetBh(), 0, 0, dje, 0) = False Then
                CNmain.Rollback()
                Me.Cursor = Cursors.Default
                Return False
            End If

            If ywdj_pic.ywdj_pic.ywdj_save(YwDj_Type.Yskd, Txtdjbh.Text, UC_ywdj_pic_list1) = False Then
                CNmain.Rollback()
                Me.Cursor = Cursors.Default
                Return False
            End If

            CNmain.Commit()
            ' These steps run after the commit, inside their own Try. A failure here is reported
            ' as a warning and does not undo the saved receipt.
            Try
                If wxxcx_in_djbh <> "" Then
                    Wxxcx.MDL_wxxcx.deldj(wxxcx_in_djbh)
                End If
                MsgBox("单据保存操作成功！")
                ' BtnSave_Click has disabled the save button at this point. Because of that,
                ' Prn_Dj keeps the new number on the printout instead of blanking it.
                If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Prn_Dj()
                End If
            Catch ex As Exception
                MsgBox("单据已保存，但后续操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try
            ' The form is reset for the next entry only after a successful commit.
            Clear_val()
            save_dj = True
        Catch ex As Exception
            ' Any exception between BeginTransaction and the commit ends here and rolls the whole
            ' transaction back. The Finally block restores the cursor on every path.
            CNmain.Rollback()
            MsgBox("单据保存操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            save_dj = False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("批发销售")
    End Sub


    Private Sub BtnFind_dj_Click(sender As System.Object, e As System.EventArgs) Handles BtnFind_dj.Click
        Dim myform As New frmsk_find
        If myform Is Nothing OrElse myform.IsDisposed Then
            Exit Sub
        Else
            myform.Show()
        End If
    End Sub

    Public Function Load_Dj(ByVal djbh As String) As Boolean
        Dim sql As String = ""
        Dim sdr As OleDbDataReader = Nothing
        Try

            ' Single quotes in the number are doubled before it is placed in the SQL text. The
            ' query only matches receipts of the advance type.
            sql = "select * from 收款单  where [单据编号]='" & Replace(djbh, "'", "''") & "' and 单据类型='" & YwDj_Type.Yskd & "'"
            CNmain.RunSql(sql, sdr)
            If sdr.HasRows = False Then
                Return False
            End If

            sdr.Read()
            Txtdjbh.Text = sdr("单据编号")
            txtStoreName.Text = sdr("门店名称")
            txtgh.Text = sdr("经手人")
            Uc_kh1.SetBh(sdr("单位类型_单位编号"))
            DTPrq.Value = sdr("日期")
            cmbjsfs.Text = sdr("结算方式")
            txtje.Text = OC_DbFiledVal_Ret_DecimalVal(sdr("收款金额")).ToString(LOA_Str_dj_xsd)
            cmbdjbz.Text = sdr("单据备注")

            ' The pictures are loaded for the requested number and then bound to the number shown.
            ' This lets the picture list work against the saved receipt.
            ywdj_pic.ywdj_pic.load_ywdj_pic(YwDj_Type.Yskd, djbh, UC_ywdj_pic_list1)
            ywdj_pic.ywdj_pic.set_djbh(Txtdjbh.Text, UC_ywdj_pic_list1)
            lbdispic_text()
            ' For a voided receipt the panel turns red and the stored reason is shown. The void
            ' button is hidden so it cannot be voided twice.
            If OC_DbFiledVal_Ret_StrVal(sdr("作废")) = YwDj_Zt.ZFDJ Then
                Me.Panmain.BackColor = Color.Red
                panzf.Visible = True
                lbzf_bz.Text = OC_DbFiledVal_Ret_StrVal(sdr("操作说明"))
                btnzf.Visible = False
            Else
                btnzf.Visible = True
            End If

            txtgh.Text = sdr("经手人")

            Lock_ALL()
            ' The summary boxes are emptied because they describe the customer's current totals,
            ' not this receipt.
            txtzje.Text = ""
            txtqlje.Text = ""

            txtysje.Text = ""
            txtyszk.Text = ""
            Return True

        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            ' The reader is closed on every path, including the early return when no row matches.
            If IsNothing(sdr) = False Then sdr.Close()
        End Try
    End Function
    Private Sub Lock_ALL()
        Uc_kh1.LockAll()
        DTPrq.Enabled = False
        cmbjsfs.Enabled = False
        txtje.Enabled = False
        cmbdjbz.Enabled = False
        ' Hiding the save button also makes Prn_Dj print the real document number.
        BtnSave.Visible = False
        BtnFind_dj.Visible = False
        BtnHelp.Visible = False
        '相关功能 锁定
        If Mdl_相关函数_员工.OC_Check_Ygqx("销售收款", False, "") = False Then
            lbdispic.Visible = False
            UC_ywdj_pic_list1.disable()
        Else
            UC_ywdj_pic_list1.Work_db_flag = True
        End If


    End Sub
    Private Sub lbdispic_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbdispic.LinkClicked
        UC_ywdj_pic_list1.Visible = Not UC_ywdj_pic_list1.Visible

        lbdispic_text()

    End Sub
    Private Sub lbdispic_text()
        If UC_ywdj_pic_list1.Visible = True Then
            ' The link text tracks the picture list's visibility. Call this after every change to
            ' that visibility.
            lbdispic.Text = "点击隐藏单据图片 ▲"
        Else
            lbdispic.Text = "点击添加单据图片 ▼"
        End If
    End Sub


    ''' <summary>
    ''' With no arguments it prints using the standard template and printer. With _Edit_Flag set, it
    ''' opens the file named in _FrxFilename in the report designer instead of printing.
    ''' </summary>
    Public Sub Prn_Dj(Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Dim _ds As New DataSet
        Dim dt_Gsxx As New DataTable
        Dim dt_khxx As New DataTable
        Dim dt_Hztj As New DataTable

        ' The three tables are registered under these names, and the template reads its data
        ' through them.
        dt_Gsxx.TableName = "公司信息"
        _ds.Tables.Add(dt_Gsxx)

        dt_khxx.TableName = "客户信息"
        _ds.Tables.Add(dt_khxx)

        dt_Hztj.TableName = "单据汇总"
        _ds.Tables.Add(dt_Hztj)

        Prn_Fill_Gsxx(dt_Gsxx)
        Prn_Fill_khxx(dt_khxx, Uc_kh1.GetBh)


        Dim djbh_str As String = Txtdjbh.Text
        ' A save button that is enabled and visible means a new, unsaved receipt. Its number is
        ' left blank on the printout because it may still change.
        If BtnSave.Enabled = True And BtnSave.Visible = True Then
            djbh_str = ""
        End If
        dt_Add_ColAndVal_Str(dt_Hztj, "单据编号", djbh_str)

        dt_Add_ColAndVal_Str(dt_Hztj, "付款日期", DTPrq.Value.ToString(OC_format_DateTime))
        dt_Add_ColAndVal_Str(dt_Hztj, "结算方式", cmbjsfs.Text)
        dt_Add_ColAndVal_Str(dt_Hztj, "单据备注", cmbdjbz.Text)

        Dim zsy_je As Decimal = 0


        ' A non-numeric amount prints as zero instead of raising an error.
        If IsNumeric(txtje.Text) Then zsy_je = CDec(txtje.Text)
        dt_Add_ColAndVal_Str(dt_Hztj, "预付金额", zsy_je.ToString(LOA_Str_dj_xsd))


        dt_Add_ColAndVal_Str(dt_Hztj, "制单工号", OC_Curr_Gh)
        dt_Add_ColAndVal_Str(dt_Hztj, "门店名称", OC_Curr_StoreName)
        dt_Add_ColAndVal_Str(dt_Hztj, "机器编号", OC_Curr_jqbh)


        Dim Prn_rp As New FastReport.Report
        Prn_rp.RegisterData(_ds)
        Prn_rp.PrintSettings.ShowDialog = False
        If _Edit_Flag = True Then
            Prn_rp.Load(_FrxFilename)
            Prn_rp.Design()
        Else
            Prn_rp.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_yskd)

            ' A configured printer name is re-checked first. It is used only if it is still
            ' non-empty after that check. Otherwise the default printer is used.
            If LOC_Str_prn_lsd_printername <> "" Then
                Check_And_Update_Lsd_PrinterName()
                If LOC_Str_prn_lsd_printername <> "" Then
                    Prn_rp.PrintSettings.Printer = LOC_Str_prn_lsd_printername
                End If
            End If

            Prn_rp.PrintSettings.ShowDialog = False
            Prn_rp.Print()
        End If
    End Sub

    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        Prn_Dj()
    End Sub


    Private Sub llbmenu_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbmenu.LinkClicked
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Flips the flag that save_dj reads to skip the Pay step for the two app-payment methods.
    ''' </summary>
    Private Sub wxzfb_no_sm_Click(sender As Object, e As EventArgs) Handles wxzfb_no_sm.Click
        wxzfb_no_sm.Checked = Not (wxzfb_no_sm.Checked)
    End Sub


    Private Sub btnzf_Click(sender As Object, e As EventArgs) Handles btnzf.Click
        Try
            btnzf.Enabled = False
            Dim str_zf_djbh As String
            ' Answering No leaves through Exit Sub, but the Finally block still re-enables the
            ' button.
            If MessageBox.Show("您确认要将此单作废吗？", "作废", MessageBoxButtons.YesNo) = DialogResult.No Then

                Exit Sub
            End If
            str_zf_djbh = Txtdjbh.Text
            ' After a successful void the form is cleared and the same receipt is reloaded, so the
            ' red voided state shows.
            If Yskd_zf(str_zf_djbh) = True Then
                Clear_val()
                Load_Dj(str_zf_djbh)
            End If
        Catch ex As Exception
            MessageBox.Show("作废失败" & vbCrLf & ex.Message)
        Finally
            btnzf.Enabled = True
        End Try
    End Sub
End Class
