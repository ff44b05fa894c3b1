' Option Compare Text makes every string comparison in this form ignore case, including the
' void-state check in Load_Dj. The form records a supplier prepayment as a Yfkd document, and can
' also reopen, void and print one. Clear_val prepares a blank entry, and load_wxxcx_dj can prefill
' it. save_dj validates the input, then inside one CNmain transaction writes a header with a
' single detail row, adjusts the supplier's balances and saves the attached pictures, committing
' only if all three succeed. Load_Dj shows a stored document and calls Lock_ALL to make it
' read-only. Prn_Dj prints whatever the fields hold through FastReport.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.Fastreport_Prn
Imports WindowsApplication1.ywdj_pic

Public Class Frmfk_yf

    ''' <summary>
    ''' Set only by load_wxxcx_dj. Clear_val never resets it, so after a successful commit in
    ''' save_dj that source record is deleted; a later save from the same form instance tries to
    ''' delete it again.
    ''' </summary>
    Private wxxcx_in_djbh As String = ""

    ''' <summary>
    ''' When Check_Qx_Flag is True and the "采购付款" permission check fails, the constructor calls
    ''' Close and stops initialising; passing False skips the check entirely.
    ''' </summary>
    Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        '此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        SetIcon(Me)

        '在 InitializeComponent() 调用之后添加任何初始化。
        If Check_Qx_Flag Then
            If Not Mdl_相关函数_员工.OC_Check_Ygqx("采购付款", True, "") Then
                Me.Close()
                Exit Sub
            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' F5 only triggers the search when its button is both visible and enabled. Lock_ALL hides the
    ''' button, so F5 does nothing on a loaded document.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                If BtnFind_dj.Visible And BtnFind_dj.Enabled Then
                    BtnFind_dj_Click(Me, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The date picker stays editable only for users who hold the permission to change the document
    ''' date.
    ''' </summary>
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Clear_val()
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") Then DTPrq.Enabled = False
    End Sub

    '用于外协采销处理
    Public Function load_wxxcx_dj(ByVal djbh As String, ByVal gysbh As String, ByVal jsfs As String, ByVal je As Decimal, ByVal djbz As String) As Boolean
        ' This only fills the fields and always returns True. The amount uses a fixed "0.00"
        ' format, but Check_Save rewrites it with LOA_Str_dj_xsd when saving.
        wxxcx_in_djbh = djbh
        Uc_Gys1.SetBh(gysbh)
        cmbjsfs.Text = jsfs
        cmbdjbz.Text = djbz
        txtje.Text = je.ToString("0.00")
        Return True
    End Function

    Private Sub Clear_val()

        ' The preview number is requested with the Fkd type, while the payment-method list and the
        ' saved document use Yfkd. The number shown here is replaced by the one Fkd_Add returns.
        Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Fkd, False, True)
        Mdl_填充.Fill_JSFS(cmbjsfs, YwDj_Type.Yfkd, False)
        DTPrq.Value = Now()
        cmbdjbz.Text = ""
        txtStoreName.Text = Mdl_全局变量.OC_Curr_StoreName
        txtgh.Text = Mdl_全局变量.OC_Curr_Gh

        Mdl_填充.Fill_Ywdjbz(cmbdjbz)
        ' DTPrq is set above first because the supplier control receives the date picker here.
        Uc_Gys1.Fill_Val(True, DTPrq)
        txtje.Text = ""

        txtzje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtyfje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtqlje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtyfzk.Text = 0.ToString(LOA_Str_dj_xsd)

        UC_ywdj_pic_list1.cls()
        lbdispic_text()

    End Sub

    ''' <summary>
    ''' The paid box shows two returned amounts added together. For example, 300 plus 200 is shown
    ''' as 500.
    ''' </summary>
    Private Sub disp_je_info()
        Dim Gys As New Class_GYS
        Dim Ret_Zje As Decimal
        Dim Ret_YFkje, Ret_Qlje, Ret_Yfkze, Ret_yfzk As Decimal
        Gys.Get_Gys_Je(Uc_Gys1.GetBh(), Ret_Zje, Ret_YFkje, Ret_Yfkze, Ret_Qlje, Ret_yfzk)
        txtzje.Text = Ret_Zje.ToString(LOA_Str_dj_xsd)
        txtyfje.Text = (Ret_YFkje + Ret_Yfkze).ToString(LOA_Str_dj_xsd)
        txtqlje.Text = Ret_Qlje.ToString(LOA_Str_dj_xsd)
        txtyfzk.Text = Ret_yfzk.ToString(LOA_Str_dj_xsd)
    End Sub

    Private Sub btnreload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreload.Click
        disp_je_info()
    End Sub

    ''' <summary>
    ''' Balances refresh whenever the supplier control raises TabIndexChanged, and also when the
    ''' reload button is pressed.
    ''' </summary>
    Private Sub Uc_Gys1_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Uc_Gys1.TabIndexChanged
        disp_je_info()
    End Sub

    ''' <summary>
    ''' The checks run in order: supplier, payment method, then amount. Text that does not parse as
    ''' a Decimal throws and is caught. A zero amount is refused, but negative amounts pass. An
    ''' accepted amount such as "12.5" is rewritten with LOA_Str_dj_xsd, so save_dj converts the
    ''' normalised text.
    ''' </summary>
    Private Function Check_Save() As Boolean
        If Not Uc_Gys1.Check_gys_Exist() Then
            MsgBox("您还没有选择供应商，不能保存！")
            Uc_Gys1.Focus()
            Return False
        End If
        If cmbjsfs.Text = "" Then
            MsgBox("您还没有选择结算方式，不能保存！")
            cmbjsfs.Focus()
            Return False
        End If
        If txtje.Text = "" Then
            MsgBox("您还没有录入金额，不能保存！")
            txtje.Focus()
            Return False
        Else
            Try
                Dim Dec_txtje As Decimal = CType(txtje.Text, Decimal)
                If Dec_txtje = Decimal.Zero Then
                    MsgBox("您还没有录入金额，不能保存！")
                    txtje.Focus()
                    Return False
                Else
                    txtje.Text = Dec_txtje.ToString(LOA_Str_dj_xsd)
                End If
            Catch ex As Exception
                MsgBox("录入金额有误，不能保存！")
                txtje.Focus()
                Return False
            End Try
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            If Not BtnSave.Enabled Then Exit Sub

            ' Disabling the button stops a second click from starting a nested save. A False
            ' result is not reported here because save_dj shows its own messages.
            BtnSave.Enabled = False

            save_dj()

        Catch ex As Exception
            MsgBox("单据保存操作失败！" + ControlChars.CrLf + ControlChars.CrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            BtnSave.Enabled = True
        End Try
    End Sub


    ''' <summary>
    ''' The three checks run before the transaction begins. Every Exit Try path skips the commit and
    ''' ends at the rollback after the Try block.
    ''' </summary>
    Private Function save_dj() As Boolean

        If Not Check_Save() Then Return False
        If Not END_QCJZ(False) Then Return False
        If Not Check_JZ_Date(DTPrq.Value) Then Return False


        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()

        Try

            Dim Dec_Dje As Decimal = CType(txtje.Text, Decimal)
            Dim Dj As _DJStruct_Fkd_ZB
            Dim i_mx As _DJStruct_Fkd_mx
            ' Check_Save already refused zero, so this branch always runs after validation.
            If Dec_Dje <> Decimal.Zero Then
                Dj = New _DJStruct_Fkd_ZB()
                Dj.djbh = ""
                Dj.Bz = cmbdjbz.Text
                Dj.DjType = YwDj_Type.Yfkd
                Dj.DjType_djbh = ""
                Dj.DwType = YwDj_DwType.Gys
                Dj.DwType_Dwbh = Uc_Gys1.GetBh()
                Dj.DjJe = Decimal.Zero
                Dj.Fkje = Dec_Dje
                Dj.Qlje = Decimal.Zero
                Dj.Dec_YFkje = Decimal.Zero
                Dj.StoreName = OC_Curr_StoreName
                Dj.Jsr = OC_Curr_Gh
                Dj.Jsfs = cmbjsfs.Text
                Dj.Rq = DTPrq.Value
                Dj.Jqbh = OC_Curr_jqbh
                Dj.ZF_state = YwDj_Zt.YXDJ
                Dj.cz_bz = ""

                i_mx = New _DJStruct_Fkd_mx()
                i_mx.djbh = ""
                i_mx.Xh = 1
                i_mx.Rq = Dj.Rq
                i_mx.Fkqx = ""
                i_mx.Zje = Decimal.Zero
                i_mx.Sou_Qkje = Decimal.Zero
                i_mx.BcFkje = Dj.Fkje
                i_mx.BcQlje = Decimal.Zero
                ' With one row and no total, the new balance is 0 minus the payment. For example,
                ' paying 500 gives -500.
                i_mx.New_Qkje = i_mx.Zje - i_mx.BcFkje - i_mx.BcQlje
                i_mx.Ywlx = Dj.DjType
                i_mx.Ywlx_djbh = Dj.DjType_djbh

                Dim Ret_Fkd_djbh As String = ""
                Ret_Fkd_djbh = Fkd_Add(Dj, {i_mx})
                ' An empty number means Fkd_Add failed, which leads to the final rollback. On
                ' success the returned number goes into Txtdjbh, which the picture save below
                ' uses.
                If Ret_Fkd_djbh = "" Then Exit Try

                Txtdjbh.Text = Ret_Fkd_djbh

            End If

            Dim Gys As New Class_GYS
            ' The prepayment is passed in the third amount slot inside the same transaction, so a
            ' failure here also undoes Fkd_Add.
            If Not Gys.Gys_Je_Chg(Uc_Gys1.GetBh(), Decimal.Zero, Decimal.Zero, Dec_Dje, Decimal.Zero) Then
                Exit Try
            End If

            '保存图片记录
            If Not WindowsApplication1.ywdj_pic.ywdj_pic.ywdj_save(YwDj_Type.Yfkd, Txtdjbh.Text, UC_ywdj_pic_list1) Then
                Exit Try
            End If

            ' After the commit, failures in the follow-up steps are only reported as "saved, but
            ' later steps failed". Nothing is rolled back at that point.
            CNmain.Commit()

            Try
                If wxxcx_in_djbh <> "" Then
                    WindowsApplication1.Wxxcx.MDL_wxxcx.deldj(wxxcx_in_djbh)
                End If
                MsgBox("单据保存操作成功！")

                If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Printing happens before Clear_val, so Prn_Dj still reads the saved values.
                    ' BtnSave is disabled during the save, so the real document number is printed.
                    Prn_Dj("", False, "")
                End If
            Catch ex As Exception
                MsgBox("单据已保存，但后续操作失败！" + ControlChars.CrLf + ControlChars.CrLf + ex.Message, MsgBoxStyle.Exclamation)
            End Try

            Clear_val()
            Save_dj = True
            Exit Function
        Catch ex As Exception
            ' Any exception rolls back and returns False. The Finally block restores the cursor on
            ' every path.
            CNmain.Rollback()
            MsgBox("单据保存操作失败！" + ControlChars.CrLf + ControlChars.CrLf + ex.Message, MsgBoxStyle.Critical)
            Save_dj = False
            Exit Function
        Finally
            Me.Cursor = Cursors.Default
        End Try

        ' This is reached only through Exit Try, after Finally has already run.
        CNmain.Rollback()
        Me.Cursor = Cursors.Default
        Save_dj = False

    End Function

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("采购业务")
    End Sub

    Private Sub BtnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind_dj.Click
        Dim Frmfind As New Frmfk_find
        If Frmfind Is Nothing OrElse Frmfind.IsDisposed Then Exit Sub
        Frmfind.Show()

    End Sub

    ''' <summary>
    ''' Single quotes in djbh are doubled before the number is inserted into the SQL. Only Yfkd rows
    ''' match. If there is no row, the function returns False without a message, and dr is still
    ''' closed in Finally.
    ''' </summary>
    Public Function Load_Dj(ByVal djbh As String) As Boolean
        Dim dr As Data.OleDb.OleDbDataReader = Nothing
        Dim sql As String = ""

        Try
            sql = "select * from 付款单  where [单据编号]='" + Replace(djbh, "'", "''") + "' and 单据类型='" + YwDj_Type.Yfkd + "'"
            CNmain.RunSql(sql, dr)
            If Not dr.HasRows Then Return False

            dr.Read()
            Txtdjbh.Text = dr("单据编号")
            txtStoreName.Text = dr("门店名称")
            txtgh.Text = dr("经手人")
            Uc_Gys1.SetBh(dr("单位类型_单位编号"))
            DTPrq.Value = dr("日期")
            cmbjsfs.Text = dr("结算方式")

            txtje.Text = OC_DbFiledVal_Ret_DecimalVal(dr("付款金额")).ToString(LOA_Str_dj_xsd)

            cmbdjbz.Text = dr("单据备注")

            '加载图片内容
            WindowsApplication1.ywdj_pic.ywdj_pic.load_ywdj_pic(YwDj_Type.Yfkd, djbh, UC_ywdj_pic_list1)
            WindowsApplication1.ywdj_pic.ywdj_pic.set_djbh(Txtdjbh.Text, UC_ywdj_pic_list1)

            lbdispic_text()

            ' A voided document turns the panel red, shows the stored note and hides the void
            ' button.
            If OC_DbFiledVal_Ret_StrVal(dr("作废")) = YwDj_Zt.ZFDJ Then
                Panmain.BackColor = Color.Red
                panzf.Visible = True
                lbzf_bz.Text = OC_DbFiledVal_Ret_StrVal(dr("操作说明"))
                btnzf.Visible = False
            Else
                btnzf.Visible = True
            End If

            ' The balance boxes are blanked because they show the supplier's current balances, not
            ' values stored with this document.
            Lock_ALL()

            txtzje.Text = ""
            txtqlje.Text = ""
            txtyfje.Text = ""
            txtyfzk.Text = ""

            Load_Dj = True
        Catch ex As Exception
            MsgBox("读取单据失败！" + ControlChars.CrLf + ControlChars.CrLf + ex.Message, MsgBoxStyle.Critical)
            Load_Dj = False
        Finally
            If Not IsNothing(dr) Then dr.Close()
        End Try

    End Function

    ''' <summary>
    ''' Hiding BtnSave also makes Prn_Dj print the stored number. Pictures stay editable only for
    ''' users holding the "采购付款" permission.
    ''' </summary>
    Private Sub Lock_ALL()
        Uc_Gys1.LockAll()
        DTPrq.Enabled = False
        cmbjsfs.Enabled = False
        txtje.Enabled = False
        cmbdjbz.Enabled = False
        BtnSave.Visible = False
        BtnFind_dj.Visible = False
        BtnHelp.Visible = False
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("采购付款", False, "") Then
            lbdispic.Visible = False
            UC_ywdj_pic_list1.disable()
        Else
            UC_ywdj_pic_list1.Work_db_flag = True
        End If
    End Sub

    Private Sub lbdispic_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbdispic.LinkClicked
        UC_ywdj_pic_list1.Visible = Not UC_ywdj_pic_list1.Visible
        lbdispic_text()
    End Sub

    Private Sub lbdispic_text()
        ' The link text follows the picture list's current visibility, so call this after every
        ' visibility change.
        If UC_ywdj_pic_list1.Visible Then lbdispic.Text = "点击隐藏单据图片 ▲" Else lbdispic.Text = "点击添加单据图片 ▼"
    End Sub

    ''' <summary>
    ''' The report receives three named tables. The number is left blank when BtnSave is visible and
    ''' enabled, as on unsaved entry. With _Edit_Flag set, the given template opens in the designer;
    ''' otherwise the Yfkd template under the startup path is printed with no dialog.
    ''' </summary>
    Sub Prn_Dj(Optional ByVal _PrinterName As String = "", _
               Optional ByVal _Edit_Flag As Boolean = False, _
               Optional ByVal _FrxFilename As String = "")

        Dim ds As New DataSet
        Dim d_GS As New DataTable
        d_GS.TableName = "公司信息"
        ds.Tables.Add(d_GS)

        Dim d_gys As New DataTable
        d_gys.TableName = "供应商信息"
        ds.Tables.Add(d_gys)

        Dim d_main As New DataTable
        d_main.TableName = "单据汇总"
        ds.Tables.Add(d_main)

        '首先填充公司的相关信息
        Prn_Fill_Gsxx(d_GS)

        '填充供应商信息
        Prn_Fill_Gysxx(d_gys, Uc_Gys1.GetBh())

        Dim d_Djbh As String = Txtdjbh.Text
        If (BtnSave.Enabled And BtnSave.Visible) Then d_Djbh = ""
        Dt_Add_ColAndVal_Str(d_main, "单据编号", d_Djbh)
        Dt_Add_ColAndVal_Str(d_main, "付款日期", DTPrq.Value.ToString(OC_format_DateTime))
        Dt_Add_ColAndVal_Str(d_main, "结算方式", cmbjsfs.Text)
        Dt_Add_ColAndVal_Str(d_main, "单据备注", cmbdjbz.Text)

        Dim d_je As Decimal = 0
        ' An amount that is not numeric prints as 0.
        If IsNumeric(txtje.Text) Then d_je = CType(txtje.Text, Decimal)
        Dt_Add_ColAndVal_Str(d_main, "预付金额", d_je.ToString(LOA_Str_dj_xsd))

        Dt_Add_ColAndVal_Str(d_main, "制单工号", OC_Curr_Gh)
        Dt_Add_ColAndVal_Str(d_main, "门店名称", OC_Curr_StoreName)
        Dt_Add_ColAndVal_Str(d_main, "机器编号", OC_Curr_jqbh)

        Using rpt As New FastReport.Report
        rpt.RegisterData(ds)
        rpt.PrintSettings.ShowDialog = False
        If _Edit_Flag Then
            rpt.Load(_FrxFilename)
            rpt.Design()
        Else
            rpt.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_yfkd)
            ' The stored printer is applied only if it is still set after
            ' Check_And_Update_Lsd_PrinterName runs.
            If LOC_Str_prn_lsd_printername <> "" Then
                Check_And_Update_Lsd_PrinterName()
                If LOC_Str_prn_lsd_printername <> "" Then rpt.PrintSettings.Printer = LOC_Str_prn_lsd_printername
            End If
            rpt.PrintSettings.ShowDialog = False
            rpt.Print()
        End If
        End Using

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Prn_Dj("", False, "")
    End Sub

    ''' <summary>
    ''' Exit Sub on "No" still passes through Finally and re-enables the button. After a successful
    ''' void, the form is cleared and reloaded so it shows the voided state.
    ''' </summary>
    Private Sub btnzf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzf.Click
        Try
            btnzf.Enabled = False
            If MessageBox.Show("您确认要将此单作废吗？", "作废", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
            Dim Djbh As String = Txtdjbh.Text
            If Yfkd_zf(Djbh) Then
                Clear_val()
                Load_Dj(Djbh)
            End If
        Catch ex As Exception
            MessageBox.Show("作废失败" + ControlChars.CrLf + ex.Message)
        Finally
            btnzf.Enabled = True
        End Try
    End Sub
End Class
