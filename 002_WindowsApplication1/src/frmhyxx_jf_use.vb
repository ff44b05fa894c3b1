' Lets a user spend a member card's points, optionally handing out up to four goods as gifts, then
' records the deduction and can print a slip. Leaving the card box runs Get_Hyxx, which shows the
' name and available points; each goods button stores the picked goods id in its Tag ("0" means an
' empty slot) and shows a summary label. On save, Check_Save_conditon validates everything and
' fills IN_Rec_num, IN_bkid and IN_SL, which are not declared in this form; btnok_Click then
' creates a retail document for any goods and deducts the points. After a save the inputs lock,
' and Prn_Dj prints from the form's current values.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyInData

Public Class frmhyxx_jf_use
    ''' <summary>
    ''' Helper instances reused for every member (HY) and goods (SP) lookup made by this form.
    ''' </summary>
    Dim HY As New Class_hy
    Dim SP As New Class_SP

    ''' <summary>
    ''' When True, a successful save closes the form with DialogResult.OK. Otherwise the form stays
    ''' open for printing or a new entry.
    ''' </summary>
    Private Just_close_Flag As Boolean = False
    ''' <summary>
    ''' If the current user lacks permission to manage member points, the form is closed and the
    ''' flag keeps its default of False. Setting every goods Tag to "0" marks all four slots as
    ''' empty.
    ''' </summary>
    Public Sub New(ByVal Just_close_Flag As Boolean)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        If OC_Check_Ygqx("管理会员积分", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
        Me.Just_close_Flag = Just_close_Flag
        BtnSelect_sp1.Tag = "0"
        BtnSelect_sp2.Tag = "0"
        BtnSelect_sp3.Tag = "0"
        BtnSelect_sp4.Tag = "0"
    End Sub

    ''' <summary>
    ''' Resets the entry fields. If the user may not change the document date, the date picker is
    ''' disabled, and it stays at the Now value set by clear_val.
    ''' </summary>
    Private Sub frmhyxx_jf_add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call clear_val()
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then
            DTPrq.Enabled = False
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Clears the name, available-points and points-to-use boxes first, so a failed lookup never
    ''' leaves stale values behind. With txtkyjf blank, Check_Save_conditon treats available points
    ''' as 0 and rejects any amount. Returns False for a blank card, an unknown card, a stopped
    ''' member or an unreadable points value.
    ''' </summary>
    Public Function Get_Hyxx() As Boolean
        Try
            Me.TxTxm.Text = ""
            Me.txtkyjf.Text = ""
            Me.txtjf.Text = ""
            ' A blank card returns False with no message, because this runs on every focus loss
            ' from the card box.
            If Me.txthykh.Text = "" Then

                Return False
            End If
            If Me.HY.is_Exist_hykh(Me.txthykh.Text) = False Then
                MessageBox.Show("会员卡号不存在，请检查！")

                Return False
            End If
            If Me.HY.Is_Stop_Flag(Me.txthykh.Text) = True Then
                MessageBox.Show("当前会员已被停用，不可以使用！")

                Return False
            End If

            Me.TxTxm.Text = Me.HY.HY_Read_xm(Me.txthykh.Text)
            Dim Decjf As Decimal
            Decjf = Me.HY.HY_Read_jf_kyuse(Me.txthykh.Text)
            ' Con_NotVal signals that the points could not be read; the available-points box stays
            ' empty.
            If Decjf = Con_NotVal Then
                Return False
            End If
            ' Check_SP and Check_Save_conditon parse this text back with IsNumeric/CDec, so
            ' OC_format_Num must produce parseable numbers.
            Me.txtkyjf.Text = Decjf.ToString(OC_format_Num)
            Return True
        Catch ex As Exception
            MessageBox.Show("读取会员信息有误！" & vbCrLf & ex.Message)

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Puts the form back into fresh-entry state without touching the card number; btnnew_Click
    ''' clears that separately. Printing stays disabled until a save succeeds, and each quantity
    ''' defaults to 1.
    ''' </summary>
    Private Sub clear_val()
        Me.TxTxm.Text = ""
        Me.txtkyjf.Text = ""
        Me.txtjf.Text = ""

        Call Fill_Ywdjbz(Me.cmbbz)
        Me.DTPrq.Value = Now

        ' The warehouse list is filled for the retail-document type, because gift goods are issued
        ' through a retail document created on save.
        Call Fill_Ck(Me.cmbck, YwDj_Type.Lsd, False, True, True)

        BtnSelect_sp1.Tag = "0"
        BtnSelect_sp2.Tag = "0"
        BtnSelect_sp3.Tag = "0"
        BtnSelect_sp4.Tag = "0"

        Me.BtnSelect_hykh.Enabled = True
        Me.txthykh.Enabled = True
        Me.txtjf.Enabled = True
        Me.DTPrq.Enabled = True
        Me.cmbbz.Enabled = True
        Me.cmbck.Enabled = True
        Me.cmbbz.Text = ""

        Me.BtnSelect_sp1.Enabled = True
        Me.txtSL1.Enabled = True
        Me.BtnSelect_sp2.Enabled = True
        Me.txtSL2.Enabled = True
        Me.BtnSelect_sp3.Enabled = True
        Me.txtSL3.Enabled = True
        Me.BtnSelect_sp4.Enabled = True
        Me.txtSL4.Enabled = True
        Me.btnok.Enabled = True
        Me.btnprn.Enabled = False

        Me.cmbbz.Text = ""

        Me.txtSL1.Text = "1"
        Me.lbspinfo1.Text = ""
        Me.txtSL2.Text = "1"
        Me.lbspinfo2.Text = ""
        Me.txtSL3.Text = "1"
        Me.lbspinfo3.Text = ""
        Me.txtSL4.Text = "1"
        Me.lbspinfo4.Text = ""
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters. The date check comes first, then validation, which fills the IN_* arrays.
    ''' Next comes the optional retail document, and the points deduction comes last. The button is
    ''' disabled while this runs so a second click cannot save twice.
    ''' </summary>
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Dim DecSydjf As Decimal = 0
        Try
            Me.btnok.Enabled = False
            If Check_JZ_Date(DTPrq.Value) = False Then
                Exit Sub
            End If

            If Check_Save_conditon() = False Then
                Exit Sub
            End If
            Dim Lsd_refno As String = ""
            ' IN_Rec_num was just set by Check_Save_conditon. A value of -1 means no goods were
            ' chosen, so no retail document is created.
            If IN_Rec_num <> -1 Then
                Dim Tmpfrmqt As New frmqt(True)
                Lsd_refno = Tmpfrmqt.Hyxx_jf_Use(cmbck.Text, txthykh.Text, 2)
                ' An empty document number aborts the save before any points are deducted.
                If Lsd_refno = "" Then
                    Exit Sub
                End If
            End If
            ' Safe to convert because Check_Save_conditon already required a positive number no
            ' larger than the available points.
            DecSydjf = CDec(txtjf.Text)

            ' The amount is passed negated, so using 30 points records -30. When goods were
            ' issued, the remark gets a gift note and the retail document number appended.
            If Me.HY.Jf_Add_Dec(txthykh.Text, -1 * DecSydjf, DTPrq.Value, Class_hy.Jf_Add_Dec_Ywlx.UseJf, Me.cmbbz.Text & IIf(Lsd_refno = "", "", ",赠送商品，零售单号:" & Lsd_refno), True) = False Then
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show("保存出错" & vbCrLf & ex.Message)
            Exit Sub
        Finally
            ' Finally also runs on every Exit Sub above, so the button comes back after any
            ' failure. A successful save disables it again below.
            Me.btnok.Enabled = True

        End Try

        ' Reached only after a successful save, because each failure path exits inside the Try.
        ' Locking the inputs keeps a later print consistent with what was saved.
        Me.BtnSelect_hykh.Enabled = False
        Me.txthykh.Enabled = False
        Me.txtjf.Enabled = False
        Me.DTPrq.Enabled = False
        Me.cmbbz.Enabled = False

        Me.BtnSelect_sp1.Enabled = False
        Me.txtSL1.Enabled = False
        Me.BtnSelect_sp2.Enabled = False
        Me.txtSL2.Enabled = False
        Me.BtnSelect_sp3.Enabled = False
        Me.txtSL3.Enabled = False
        Me.BtnSelect_sp4.Enabled = False
        Me.txtSL4.Enabled = False
        Me.cmbck.Enabled = False
        Me.btnok.Enabled = False
        Me.btnprn.Enabled = True

        If MsgBox("保存操作完成,您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call Prn_Dj(1, False, "", False)
        End If

        ' If the caller asked for an immediate close, it receives OK after the optional print.
        If Me.Just_close_Flag = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: the points amount must be numeric, greater than zero and no
    ''' more than the available points (with 120 available, 150 and 0 both fail). Then the goods
    ''' slots, the warehouse, the member state, purchase limits and the same-name rule are checked.
    ''' The first failure shows a message and returns False.
    ''' </summary>
    Private Function Check_Save_conditon() As Boolean
        Dim DecSydjf As Decimal = 0
        ' Non-numeric available-points text counts as 0, so any positive amount then fails the
        ' limit check.
        If IsNumeric(txtkyjf.Text) = True Then
            DecSydjf = CDec(txtkyjf.Text)
        End If
        Dim Decjf As Decimal = 0
        If IsNumeric(Me.txtjf.Text) = True Then
            Decjf = CDec(Me.txtjf.Text)
        Else
            MessageBox.Show("请录入要使用的积分数，要求是数值！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        If Decjf <= 0 Then
            MessageBox.Show("使用的积分数要求大于零！")
            Return False
        End If
        If Decjf > DecSydjf Then
            MessageBox.Show("使用的积分不能超出【当前可用积分】！")
            Return False
        End If

        ' Rebuilt from scratch on each call. Each non-empty slot is appended in order, and ReDim
        ' Preserve grows the arrays. If slots 1 and 3 are filled, IN_Rec_num ends at 1, IN_bkid(0)
        ' holds slot 1's id and IN_bkid(1) holds slot 3's.
        IN_Rec_num = -1
        Dim Bkid As Long = 0

        Bkid = CLng(Me.BtnSelect_sp1.Tag)
        If Bkid <> 0 Then
            If Me.Check_SP(Bkid, Me.txtSL1.Text, 1) = False Then
                Return False
            End If
            IN_Rec_num = IN_Rec_num + 1
            ReDim Preserve IN_bkid(IN_Rec_num)
            ReDim Preserve IN_SL(IN_Rec_num)
            IN_bkid(IN_Rec_num) = Bkid
            IN_SL(IN_Rec_num) = CDec(Me.txtSL1.Text)
        End If

        Bkid = CLng(Me.BtnSelect_sp2.Tag)
        If Bkid <> 0 Then
            If Me.Check_SP(Bkid, Me.txtSL2.Text, 2) = False Then
                Return False
            End If
            IN_Rec_num = IN_Rec_num + 1
            ReDim Preserve IN_bkid(IN_Rec_num)
            ReDim Preserve IN_SL(IN_Rec_num)
            IN_bkid(IN_Rec_num) = Bkid
            IN_SL(IN_Rec_num) = CDec(Me.txtSL2.Text)
        End If

        Bkid = CLng(Me.BtnSelect_sp3.Tag)
        If Bkid <> 0 Then
            If Me.Check_SP(Bkid, Me.txtSL3.Text, 3) = False Then
                Return False
            End If
            IN_Rec_num = IN_Rec_num + 1
            ReDim Preserve IN_bkid(IN_Rec_num)
            ReDim Preserve IN_SL(IN_Rec_num)
            IN_bkid(IN_Rec_num) = Bkid
            IN_SL(IN_Rec_num) = CDec(Me.txtSL3.Text)
        End If

        Bkid = CLng(Me.BtnSelect_sp4.Tag)
        If Bkid <> 0 Then
            If Me.Check_SP(Bkid, Me.txtSL4.Text, 4) = False Then
                Return False
            End If
            IN_Rec_num = IN_Rec_num + 1
            ReDim Preserve IN_bkid(IN_Rec_num)
            ReDim Preserve IN_SL(IN_Rec_num)
            IN_bkid(IN_Rec_num) = Bkid
            IN_SL(IN_Rec_num) = CDec(Me.txtSL4.Text)
        End If
        ' A warehouse is required only when at least one goods slot is filled.
        If IN_Rec_num <> -1 Then
            If cmbck.Text = "" Then
                MessageBox.Show("请先选择一个出货仓库!")

                Return False
            End If
        End If
        ' The member is checked again at save time, whatever the earlier lookup on focus loss
        ' found.
        If Me.HY.is_Exist_hykh(Me.txthykh.Text) = False Then
            MessageBox.Show("会员卡号:" & Me.txthykh.Text & " 不存在,请重新录入卡号！")

            Return False

        End If
        If Me.HY.Is_Stop_Flag(Me.txthykh.Text) = True Then
            MessageBox.Show("当前会员已被停用，不可以使用！")

            Return False
        End If
        ' For a member with purchase limits, each filled slot must pass Check_Xgsp_spbh, and the
        ' message names the failing slot number.
        If Me.HY.Is_Xgsp_Flag(Me.txthykh.Text) = True Then
            Bkid = CLng(Me.BtnSelect_sp1.Tag)
            If Bkid <> 0 Then
                If Me.HY.Check_Xgsp_spbh(Me.txthykh.Text, Bkid) = False Then
                    MessageBox.Show("当前会员设置了限购条件，商品1不可兑换！")
                    Return False
                End If
            End If
            Bkid = CLng(Me.BtnSelect_sp2.Tag)
            If Bkid <> 0 Then
                If Me.HY.Check_Xgsp_spbh(Me.txthykh.Text, Bkid) = False Then
                    MessageBox.Show("当前会员设置了限购条件，商品2不可兑换！")
                    Return False
                End If
            End If
            Bkid = CLng(Me.BtnSelect_sp3.Tag)
            If Bkid <> 0 Then
                If Me.HY.Check_Xgsp_spbh(Me.txthykh.Text, Bkid) = False Then
                    MessageBox.Show("当前会员设置了限购条件，商品3不可兑换！")
                    Return False
                End If
            End If
            Bkid = CLng(Me.BtnSelect_sp4.Tag)
            If Bkid <> 0 Then
                If Me.HY.Check_Xgsp_spbh(Me.txthykh.Text, Bkid) = False Then
                    MessageBox.Show("当前会员设置了限购条件，商品4不可兑换！")
                    Return False
                End If
            End If
        End If

        '检查会员是否存在同名
        If Me.HY.HY_check_sotrename_allow_use(txthykh.Text, True) = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Validates one goods slot. The quantity must be numeric and not above OC_Max_Val, and the
    ''' goods must exist and not be stopped. No is used only to name the slot in messages. A stopped
    ''' goods item returns False without a message from this method.
    ''' </summary>
    Private Function Check_SP(ByVal Bkid As Long, ByVal StrSL As String, ByVal No As Integer) As Boolean
        If IsNumeric(StrSL) = False Then
            MessageBox.Show("数量:" & StrSL & " 录入的不是数字,请检查！")
            Return False
        End If
        Dim Decsl As Decimal = CDec(StrSL)

        If Decsl > OC_Max_Val Then
            MessageBox.Show("数量录入值过大，请检查！")
            Return False
        End If
        If Me.SP.is_Exist_bkid(Bkid) = False Then
            MessageBox.Show("商品" & No.ToString & " 不存在,请检查！")
            Return False
        End If
        If Me.SP.SP_Read_Stop_state(Bkid, True) = True Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' One handler serves all four buttons, and the sender's name picks the matching info label. On
    ''' OK, the first selected goods id goes into the button's Tag and its summary goes into the
    ''' label. On cancel, the Tag becomes 0, so the slot is skipped on save and print.
    ''' </summary>
    Private Sub BtnSelect_sp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_sp3.Click, BtnSelect_sp2.Click, BtnSelect_sp1.Click, BtnSelect_sp4.Click

        Dim TmpLab As New Label

        Select Case CType(sender, Button).Name
            Case Me.BtnSelect_sp1.Name
                TmpLab = Me.lbspinfo1
            Case Me.BtnSelect_sp2.Name
                TmpLab = Me.lbspinfo2
            Case Me.BtnSelect_sp3.Name
                TmpLab = Me.lbspinfo3
            Case Me.BtnSelect_sp4.Name
                TmpLab = Me.lbspinfo4
        End Select

        Dim frmdoc As New frmDoc_Find
        If frmdoc Is Nothing OrElse frmdoc.IsDisposed = True Then
            Exit Sub
        End If
        ' Single-select mode, so only the first entry of Select_SP_2 is used.
        frmdoc.Set_Window_Work_State("单选")
        frmdoc.WindowState = FormWindowState.Normal
        If frmdoc.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CType(sender, Button).Tag = frmdoc.Select_SP_2(0).ToString
            TmpLab.Text = Me.Disp_Spinfo(frmdoc.Select_SP_2(0))
        Else
            CType(sender, Button).Tag = 0
            TmpLab.Text = ""
        End If
        frmdoc.Dispose()
    End Sub

    ''' <summary>
    ''' Shared by the entry controls: Enter moves focus to the next control in tab order.
    ''' </summary>
    Private Sub txtjf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbbz.KeyDown, txtSL3.KeyDown, txtSL2.KeyDown, txtSL1.KeyDown, txtjf.KeyDown, txthykh.KeyDown, DTPrq.KeyDown, txtSL4.KeyDown, cmbck.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns focus to the card box, so leaving it afterwards triggers Get_Hyxx for the chosen
    ''' card.
    ''' </summary>
    Private Sub BtnSelect_hykh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_hykh.Click
        Me.txthykh.Text = Me.HY.Get_Simp_Hykh(Me.txthykh.Text, "综合查询")
        Me.txthykh.Focus()
    End Sub

    Private Sub txthykh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh.LostFocus
        Me.Get_Hyxx()
    End Sub

    ''' <summary>
    ''' With _Edit_Flag True, the given template file is loaded and either opened in the designer
    ''' or, with Prn_Test_Page_Flag, printed as a test page. Otherwise the configured points-use
    ''' template from the startup folder prints PrnCopies copies. The data comes from the form's
    ''' controls, not from saved records.
    ''' </summary>
    Public Sub Prn_Dj(ByVal PrnCopies As Integer, ByVal _Edit_Flag As Boolean, ByVal _FrxFilename As String, ByVal Prn_Test_Page_Flag As Boolean)
        Try


            Dim Dt_Mx As New DataTable
            Dt_Mx.Columns.Add("bkid", GetType(Long))
            Dt_Mx.Columns.Add("条形码", GetType(String))
            Dt_Mx.Columns.Add("书名", GetType(String))
            Dt_Mx.Columns.Add("品名", GetType(String))
            Dt_Mx.Columns.Add("类别", GetType(String))
            Dt_Mx.Columns.Add("单位", GetType(String))
            Dt_Mx.Columns.Add("单价", GetType(String))
            Dt_Mx.Columns.Add("换购数量", GetType(String))
            Dt_Mx.Columns.Add("换购金额", GetType(String))

            Dt_Mx.Columns.Add("商品简介", GetType(String))

            Dim I As Integer = -1
            Dim Bkid(4) As Long
            Dim Sl(4) As Decimal
            If BtnSelect_sp1.Tag <> "0" And IsNumeric(txtSL1.Text) = True Then
                I = I + 1
                Bkid(I) = CLng(BtnSelect_sp1.Tag)
                Sl(I) = CDec(Me.txtSL1.Text)
            End If
            If BtnSelect_sp2.Tag <> "0" And IsNumeric(txtSL2.Text) = True Then
                I = I + 1
                Bkid(I) = CLng(BtnSelect_sp2.Tag)
                Sl(I) = CDec(Me.txtSL2.Text)
            End If
            If BtnSelect_sp3.Tag <> "0" And IsNumeric(txtSL3.Text) = True Then
                I = I + 1
                Bkid(I) = CLng(BtnSelect_sp3.Tag)
                Sl(I) = CDec(Me.txtSL3.Text)
            End If
            If BtnSelect_sp4.Tag <> "0" And IsNumeric(txtSL4.Text) = True Then
                I = I + 1
                Bkid(I) = CLng(BtnSelect_sp4.Tag)
                Sl(I) = CDec(Me.txtSL4.Text)
            End If

            Dim Tmp_drow_sp As DataRow
            Dim TmpSP_Class As New Class_SP
            ' Builds one detail row per filled slot. The amount is price times quantity, so a
            ' price of 12.50 with quantity 2 gives 25.00 in LOA_Str_dj_xsd format. Both name
            ' columns receive Spmc.
            For J As Integer = 0 To I
                TmpSP_Class.SP_Read(Bkid(J))
                Tmp_drow_sp = Dt_Mx.NewRow

                Tmp_drow_sp("bkid") = TmpSP_Class.Spxx.Bkid
                Tmp_drow_sp("条形码") = TmpSP_Class.Spxx.Txm
                Tmp_drow_sp("书名") = TmpSP_Class.Spxx.Spmc
                Tmp_drow_sp("品名") = TmpSP_Class.Spxx.Spmc
                Tmp_drow_sp("类别") = TmpSP_Class.Spxx.Lb
                Tmp_drow_sp("单位") = TmpSP_Class.Spxx.Dw
                Tmp_drow_sp("单价") = TmpSP_Class.Spxx.Dj.ToString(LOA_Str_dj_xsd)
                Tmp_drow_sp("换购数量") = Sl(J)
                Tmp_drow_sp("换购金额") = (TmpSP_Class.Spxx.Dj * Sl(J)).ToString(LOA_Str_dj_xsd)
                Tmp_drow_sp("商品简介") = TmpSP_Class.Spxx.Spjj


                Dt_Mx.Rows.Add(Tmp_drow_sp)
            Next
            '-----------------------------------------------------

            Dim DS_prn As New DataSet
            ' The report template looks up tables by these names ("公司信息", "单据汇总", "明细记录"), so
            ' renaming them breaks existing templates.
            Dim TmpDtZj As New DataTable

            TmpDtZj.TableName = "公司信息"
            DS_prn.Tables.Add(TmpDtZj)

            Dim TmpDtDj As New DataTable
            TmpDtDj.TableName = "单据汇总"
            DS_prn.Tables.Add(TmpDtDj)
            Call Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(TmpDtZj)

            Dt_Mx.TableName = "明细记录"
            DS_prn.Tables.Add(Dt_Mx)

            ' Each call adds a named text value to the summary table. Available and used points
            ' are taken from the form text as entered before the save.
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "当前可用积分", txtkyjf.Text)
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "本次使用积分", txtjf.Text)
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "会员卡号", Me.txthykh.Text)

            ' The member is re-read for the slip, so remaining points reflect the stored balance.
            ' With 120 available and 30 used, the slip shows 120, 30 and, once the deduction is
            ' recorded, 90.
            Dim TmpHyDjClass As New Class_hy
            TmpHyDjClass.HY_Read(txthykh.Text, True)

            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "会员姓名", TmpHyDjClass.Hyxx.Xm)
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "会员类别", TmpHyDjClass.Hyxx.Lb)
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "剩余积分", TmpHyDjClass.Hyxx.Jfds.ToString(OC_format_Num))
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "卡内余额", TmpHyDjClass.Hyxx.Knye.ToString(LOA_Str_dj_xsd))
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "卡内余额_大写", RMB_DX(TmpHyDjClass.Hyxx.Knye))
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "时间", DTPrq.Value.ToString(OC_format_DateTime))
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(TmpDtDj, "单据备注", cmbbz.Text)


            Dim FastReport1 As New FastReport.Report

            FastReport1.RegisterData(DS_prn)
            FastReport1.PrintSettings.ShowDialog = False
            If _Edit_Flag = True Then
                FastReport1.Load(_FrxFilename)
                If Prn_Test_Page_Flag = False Then
                    FastReport1.Design()
                Else
                    FastReport1.PrintSettings.ShowDialog = False
                    FastReport1.Print()
                End If
            Else
                FastReport1.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_JFUse)
                ' The configured printer name is checked again after
                ' Check_And_Update_Lsd_PrinterName, and it is assigned only if it is still
                ' non-empty.
                If LOC_Str_prn_lsd_printername <> "" Then
                    Call Check_And_Update_Lsd_PrinterName()
                    If LOC_Str_prn_lsd_printername <> "" Then
                        FastReport1.PrintSettings.Printer = LOC_Str_prn_lsd_printername
                    End If
                End If
                FastReport1.PrintSettings.ShowDialog = False
                FastReport1.PrintSettings.Copies = PrnCopies
                FastReport1.Print()
            End If
            FastReport1 = Nothing

        Catch ex As Exception
            MessageBox.Show("打印出错" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike clear_val, this also clears the card number, then reapplies the date-change
    ''' permission. Focus is set only when the form is visible and the card box is enabled.
    ''' </summary>
    Private Sub btnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnew.Click
        Me.txthykh.Text = ""
        Call clear_val()
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then
            DTPrq.Enabled = False
        End If
        If Me.Visible = True And Me.txthykh.Enabled = True Then
            Me.txthykh.Focus()
        End If
    End Sub

    Private Sub btnprn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn.Click
        Call Prn_Dj(1, False, "", False)
    End Sub
    ''' <summary>
    ''' Returns "" for id 0, for a goods item that does not exist, or on error. Otherwise it joins
    ''' barcode, name, unit and formatted price with "、" for the slot's info label.
    ''' </summary>
    Public Function Disp_Spinfo(ByVal bkid As Long) As String
        Try
            Dim Sptxm As String = ""
            Dim SpMc As String = ""
            Dim DecDj As Decimal = 0
            Dim DecKc As Decimal = 0
            Dim SpDw As String = ""

            If bkid = 0 Then
                Return ""
            End If
            If SP.is_Exist_bkid(bkid) = False Then
                MessageBox.Show("商品不存在，请检查！")
                Return ""
            End If
            Call SP.Get_Sp_txm_mc_dw_dj(bkid, Sptxm, SpMc, SpDw, DecDj, DecKc)
            Return Sptxm & "、" & SpMc & "、" & SpDw & "、" & DecDj.ToString(LOA_Str_dj_xsd)

        Catch ex As Exception
            MessageBox.Show("显示商品信息失败！" & vbCrLf & ex.Message)
            Return ""
        End Try
    End Function
End Class
