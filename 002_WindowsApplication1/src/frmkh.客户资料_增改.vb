' Drives the customer add/change/view form. Set_Window_Work_State runs first: it picks the mode
' from a string, checks permissions with OC_Check_Ygqx, and shows only the buttons that mode
' allows. Records pass through the shared Kh.Khxx buffer in both directions: Load_Khxx fills it
' with KH_Read and copies it into the controls, and Write_xx_To_kh copies the controls back before
' KH_Add or KH_Chg saves. LbSou_bh and LbSou_mc keep the key of the loaded record for later
' renames. Option Compare Text makes string "=" and "<>" in this file case-insensitive.
Option Compare Text
Partial Public Class frmkh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the mode string, then hides all four action buttons so each Select Case branch
    ''' reveals only what that mode and the user's rights allow. If the required permission fails,
    ''' the form closes and the function returns False, so callers must check the result before
    ''' showing the form.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Work_State_str = _Work_State_str
        ' Only when LOA_Int_qcjz_flag is 1 can the total amount be typed in and the lbqczt label
        ' shown; otherwise the total is display-only.
        If LOA_Int_qcjz_flag = 1 Then
            lbqczt.Visible = True
            txtzje.ReadOnly = False
            txtzje.BackColor = Color.White
        Else
            lbqczt.Visible = False
            txtzje.ReadOnly = True
        End If

        BtnAdd.Visible = False
        BtnChg.Visible = False
        BtnDel.Visible = False
        BtnCls.Visible = False
        LBmain.Text = Work_State_str
        Me.Text = Work_State_str
        Select Case Work_State_str
            Case "增加客户"
                ' The check passing True is the one this mode requires; the checks passing False
                ' only decide whether extra buttons appear.
                If (OC_Check_Ygqx("增加客户", True) = False) Then Me.Close() : Return False
                If (OC_Check_Ygqx("更改客户", False) = True) Then
                    BtnChg.Visible = True
                End If
                If (OC_Check_Ygqx("删除客户", False) = True) Then
                    BtnDel.Visible = True
                End If
                BtnAdd.Visible = True
                BtnAdd.BringToFront()
                BtnCls.Visible = True
                Chkbh_Add_1.Visible = True
                ChkSave_xx.Visible = True
            Case "更改客户"
                If OC_Check_Ygqx("更改客户", True) = False Then Me.Close() : Return False
                If OC_Check_Ygqx("删除客户", False) = True Then
                    BtnDel.Visible = True
                End If
                If OC_Check_Ygqx("增加客户", False) = True Then
                    BtnAdd.Visible = True
                    ' In change mode the add button is relabelled, so it saves the edited fields
                    ' as a new customer instead of overwriting the loaded one.
                    BtnAdd.Text = "&A 保存为新客户"
                End If
                BtnSelect_bh.Visible = True
                BtnCls.Visible = True
                BtnChg.Visible = True
                Chkbh_Add_1.Visible = False
                ChkSave_xx.Visible = False

            Case "删除客户"
                If OC_Check_Ygqx("删除客户", True) = False Then Me.Close() : Return False
                BtnDel.Visible = True
            ' Any mode string not matched above, including an unknown one, falls back to view
            ' mode, which needs the view permission and then locks the form.
            Case Else
                If OC_Check_Ygqx("查看客户", True) = False Then Me.Close() : Return False
                Me.Lock_All()
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Disables or hides the option checkboxes and helper controls for view mode and shows the
    ''' close button. Text boxes are not touched here, and the action buttons stay hidden from
    ''' Set_Window_Work_State. It also re-hides lbqczt even when LOA_Int_qcjz_flag showed it.
    ''' </summary>
    Private Sub Lock_All()
        chkstop.Enabled = False
        Chkbh_Add_1.Visible = False
        ChkSave_xx.Visible = False
        chkdj_val_yxjy.Enabled = False
        lbqczt.Visible = False
        btnGet_spbh.Visible = False
        Btnclose.Visible = True
    End Sub
    ''' <summary>
    ''' Resets the buffer with KH_Init, then calls Load_Khxx with an empty key and True. The True
    ''' makes it copy the blank buffer into every control instead of stopping when no customer
    ''' number is found.
    ''' </summary>
    Private Sub Clear_Val()
        LbSou_bh.Text = ""
        LbSou_mc.Text = ""
        Kh.KH_Init(Kh.Khxx)
        Load_Khxx("", True)
        ' The configured default price type is used only if the combo already lists it; otherwise
        ' the form falls back to "批发折扣1".
        If Check_CMB_samp_strval(cmbdj_val_type, LOA_Str_kh_dj_val_type) = True Then
            cmbdj_val_type.Text = LOA_Str_kh_dj_val_type
        Else
            cmbdj_val_type.Text = "批发折扣1"
        End If
        chkdj_val_yxjy.Checked = IIf(LOA_Int_kh_dj_val_yxjy = 1, True, False)

        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Txtbh.Focus()
    End Sub
    ''' <summary>
    ''' Reads customer Khbh into Kh.Khxx and mirrors every field into its control. With
    ''' Clear_Val_Flag False, a lookup that finds nothing (empty Khbh in the buffer) leaves the form
    ''' as it is, so a typed number that matches no customer keeps the user's input. LbSou_bh and
    ''' LbSou_mc set here are the original key that BtnChg_Click later passes to KH_Chg.
    ''' </summary>
    Public Sub Load_Khxx(ByVal Khbh As String, ByVal Clear_Val_Flag As Boolean)
        If (QEM_NORLEREL_msf_no_dispdata("kh") = False) Then Exit Sub
        Kh.KH_Read(Khbh, "")
        If Clear_Val_Flag = False AndAlso Kh.Khxx.Khbh = "" Then Exit Sub
        LbSou_bh.Text = Kh.Khxx.Khbh
        Txtbh.Text = Kh.Khxx.Khbh
        LbSou_mc.Text = Kh.Khxx.Khmc
        TxtMc.Text = Kh.Khxx.Khmc
        CmbLb.Text = Kh.Khxx.Lb
        TxtDh.Text = Kh.Khxx.Dh
        TxtSj.Text = Kh.Khxx.Sj
        Txtcz.Text = Kh.Khxx.Cz
        Txtemail.Text = Kh.Khxx.Email
        Txthttp.Text = Kh.Khxx.Http
        txtqq.Text = Kh.Khxx.qq
        Txtyb.Text = Kh.Khxx.Yb
        TxtDz.Text = Kh.Khxx.Dz
        CmbKhh1.Text = Kh.Khxx.Khh0.ToString
        cmbkhh2.Text = Kh.Khxx.Khh1.ToString
        cmbkhh3.Text = Kh.Khxx.Khh2.ToString
        cmbkhh4.Text = Kh.Khxx.Khh3.ToString
        Txtzh1.Text = Kh.Khxx.Zh0.ToString
        txtzh2.Text = Kh.Khxx.Zh1.ToString
        txtzh3.Text = Kh.Khxx.Zh2.ToString
        txtzh4.Text = Kh.Khxx.Zh3.ToString
        txtsh.Text = Kh.Khxx.Sh
        txtbz.Text = Kh.Khxx.Bz
        cmbjsfs.Text = Kh.Khxx.Jsfs
        cmbfhfs.Text = Kh.Khxx.Fhfs
        cmbjyfw.Text = Kh.Khxx.Jyfw
        cmbxydj.Text = Kh.Khxx.Xydj
        ' Adds a store name the combo doesn't list yet, so assigning Text below shows the saved
        ' value.
        If Check_CMB_samp_strval(cmbstorename, Kh.Khxx.StoreName) = False Then '如果不包括则增加
            cmbstorename.Items.Add(Kh.Khxx.StoreName)
        End If
        cmbstorename.Text = Kh.Khxx.StoreName
        txtqkqx.Text = Kh.Khxx.Qkqx
        ' Money and amount fields are formatted with the shared LOA_Str_dj_xsd format string.
        txtqksx.Text = Kh.Khxx.Qksx.ToString(LOA_Str_dj_xsd)
        cmbdj_val_type.Text = Kh.Khxx.Dj_Val_type
        ' The flag is stored as the text "是"/"否"; Write_xx_To_kh writes back the same two strings.
        chkdj_val_yxjy.Checked = IIf(Kh.Khxx.Dj_Val_Yxjy = "是", True, False)
        txtzje.Text = Kh.Khxx.Zje.ToString(LOA_Str_dj_xsd)
        txtzsk.Text = Kh.Khxx.Zsk.ToString(LOA_Str_dj_xsd)
        txtzyus.Text = Kh.Khxx.ZyUs.ToString(LOA_Str_dj_xsd)
        txtzql.Text = Kh.Khxx.Zql.ToString(LOA_Str_dj_xsd)
        txtzyis.Text = Kh.Khxx.Zyis.ToString(LOA_Str_dj_xsd)
        chkstop.Checked = Kh.Khxx.Stop_Flag
        ' The three contact slots Lxr(0) to Lxr(2) map to the controls with suffixes 1 to 3.
        TxtLxr1.Text = Kh.Khxx.Lxr(0).Xm
        txtzw1.Text = Kh.Khxx.Lxr(0).Zw
        txtdh1.Text = Kh.Khxx.Lxr(0).Dh
        txtsj1.Text = Kh.Khxx.Lxr(0).Sj
        txtqq1.Text = Kh.Khxx.Lxr(0).Qq
        txtemail1.Text = Kh.Khxx.Lxr(0).Email

        TxtLxr2.Text = Kh.Khxx.Lxr(1).Xm
        txtzw2.Text = Kh.Khxx.Lxr(1).Zw
        txtdh2.Text = Kh.Khxx.Lxr(1).Dh
        txtsj2.Text = Kh.Khxx.Lxr(1).Sj
        txtqq2.Text = Kh.Khxx.Lxr(1).Qq
        txtemail2.Text = Kh.Khxx.Lxr(1).Email

        TxtLxr3.Text = Kh.Khxx.Lxr(2).Xm
        txtzw3.Text = Kh.Khxx.Lxr(2).Zw
        txtdh3.Text = Kh.Khxx.Lxr(2).Dh
        txtsj3.Text = Kh.Khxx.Lxr(2).Sj
        txtqq3.Text = Kh.Khxx.Lxr(2).Qq
        txtemail3.Text = Kh.Khxx.Lxr(2).Email
    End Sub
    ''' <summary>
    ''' F1 focuses the number box, F2 opens the customer finder, F3 triggers btnGet_spbh and F4
    ''' opens the category picker. Each key acts only when its target is visible and enabled, so
    ''' controls hidden by Lock_All ignore their shortcut.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.F1
                If Txtbh.Enabled = True And Txtbh.Visible = True Then Txtbh.Focus()
            Case Keys.F3
                If btnGet_spbh.Enabled = True And btnGet_spbh.Visible = True Then Call btnGet_spbh_Click(Me, Nothing)
            Case Keys.F2
                If BtnSelect_bh.Enabled = True And BtnSelect_bh.Visible = True Then Call BtnSelect_bh_Click(Me, Nothing)
            Case Keys.F4
                If BtnLb_GEt.Visible = True And BtnLb_GEt.Enabled = True Then BtnLb_GEt_Click(Me, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Opens the category picker with editing disabled. On OK the category list is refilled and the
    ''' picked node is taken. On cancel the list is still refilled, and the previous text is kept
    ''' only if SysVal_Khlb_name still contains it; otherwise the category is cleared.
    ''' </summary>
    Private Sub BtnLb_GEt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLb_GEt.Click
        Dim Findform As New frmlb
        Dim Old_Cmb_Val As String
        If Findform Is Nothing OrElse Findform.IsDisposed = True Then
        Else
            Findform.Set_Item_Type = Item_Type
            Findform.Allow_Edit = False
            If Findform.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Fill_Khlb(CmbLb)
                CmbLb.Text = Findform.Get_SelectNode_Text
            Else
                Old_Cmb_Val = CmbLb.Text
                Fill_Khlb(CmbLb)
                If Check_arr_samp_strval(SysVal_Khlb_name, Old_Cmb_Val) = True Then
                    CmbLb.Text = Old_Cmb_Val
                Else
                    CmbLb.Text = ""
                End If
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            Findform.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Parses the credit limit as Decimal. Bad text or a value above OC_Max_Val resets the box to
    ''' "0" and returns focus to it. Valid input is rewritten in the LOA_Str_dj_xsd format.
    ''' </summary>
    Private Sub txtqksx_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtqksx.Validated
        Dim Added_Val As Decimal
        Dim Ctl As TextBox
        Ctl = sender
        Try
            Added_Val = CDec(Ctl.Text)
        Catch ex As Exception
            MsgBox("欠款上限录入有误！", MsgBoxStyle.Critical)
            Ctl.Text = "0"
            Ctl.Focus()
            Exit Sub
        End Try

        If Added_Val > OC_Max_Val Then
            MsgBox("录入的值过大了，请检查！", MsgBoxStyle.Critical)
            Ctl.Text = "0"
            Ctl.Focus()
        Else
            Ctl.Text = Added_Val.ToString(LOA_Str_dj_xsd)
        End If

    End Sub
    ''' <summary>
    ''' Parses the credit period with CInt, which rounds fractions to the nearest even integer:
    ''' "2.5" becomes 2 and "3.5" becomes 4. Negative values such as "-1" are rejected and reset to
    ''' "0".
    ''' </summary>
    Private Sub Txtqkqx_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtqkqx.Validated
        Dim Added_Val As Integer
        Dim Ctl As TextBox
        Ctl = sender
        Try
            Added_Val = CInt(Ctl.Text)
        Catch ex As Exception
            MsgBox("欠款期限录入有误，请检查！", MsgBoxStyle.Critical)
            Ctl.Text = "0"
            Ctl.Focus()
            Exit Sub
        End Try
        If Added_Val < 0 Then
            MsgBox("欠款期限有误，请检查！" & vbCrLf & vbCrLf & _
                   "欠款期限:要求不能小于0，", MsgBoxStyle.Critical)
            Ctl.Text = "0"
            Ctl.Focus()
            Exit Sub
        Else
            Ctl.Text = Added_Val.ToString
        End If
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies every control into Kh.Khxx and must run before KH_Add or KH_Chg. Text fields go
    ''' through OC_Str_Rules; the remark field is the only text copied unchanged.
    ''' </summary>
    Private Sub Write_xx_To_kh()
        Kh.Khxx.Khbh = OC_Str_Rules(Txtbh.Text)
        Kh.Khxx.Khmc = OC_Str_Rules(TxtMc.Text)
        Kh.Khxx.Lb = OC_Str_Rules(CmbLb.Text)
        Kh.Khxx.Dh = OC_Str_Rules(TxtDh.Text)
        Kh.Khxx.Sj = OC_Str_Rules(TxtSj.Text)
        Kh.Khxx.Cz = OC_Str_Rules(Txtcz.Text)
        Kh.Khxx.Email = OC_Str_Rules(Txtemail.Text)
        Kh.Khxx.Http = OC_Str_Rules(Txthttp.Text)
        Kh.Khxx.qq = OC_Str_Rules(txtqq.Text)
        Kh.Khxx.Yb = OC_Str_Rules(Txtyb.Text)
        Kh.Khxx.Dz = OC_Str_Rules(TxtDz.Text)
        Kh.Khxx.Khh0 = OC_Str_Rules(CmbKhh1.Text)
        Kh.Khxx.Khh1 = OC_Str_Rules(cmbkhh2.Text)
        Kh.Khxx.Khh2 = OC_Str_Rules(cmbkhh3.Text)
        Kh.Khxx.Khh3 = OC_Str_Rules(cmbkhh4.Text)
        Kh.Khxx.Zh0 = OC_Str_Rules(Txtzh1.Text)
        Kh.Khxx.Zh1 = OC_Str_Rules(txtzh2.Text)
        Kh.Khxx.Zh2 = OC_Str_Rules(txtzh3.Text)
        Kh.Khxx.Zh3 = OC_Str_Rules(txtzh4.Text)
        Kh.Khxx.Sh = OC_Str_Rules(txtsh.Text)
        Kh.Khxx.Bz = txtbz.Text
        Kh.Khxx.Jsfs = OC_Str_Rules(cmbjsfs.Text)
        Kh.Khxx.Fhfs = OC_Str_Rules(cmbfhfs.Text)
        Kh.Khxx.Jyfw = OC_Str_Rules(cmbjyfw.Text)
        Kh.Khxx.Xydj = OC_Str_Rules(cmbxydj.Text)
        Kh.Khxx.StoreName = OC_Str_Rules(cmbstorename.Text)
        ' Amount boxes that IsNumeric rejects, such as empty text, are saved as 0 instead of
        ' throwing.
        If IsNumeric(txtzje.Text) = True Then
            Kh.Khxx.Zje = txtzje.Text
        Else
            Kh.Khxx.Zje = 0
        End If
        If IsNumeric(txtzsk.Text) = True Then
            Kh.Khxx.Zsk = txtzsk.Text
        Else
            Kh.Khxx.Zsk = 0
        End If
        If IsNumeric(txtzyis.Text) = True Then
            Kh.Khxx.Zyis = txtzyis.Text
        Else
            Kh.Khxx.Zyis = 0

        End If
        If IsNumeric(txtzyus.Text) = True Then
            Kh.Khxx.ZyUs = txtzyus.Text
        Else
            Kh.Khxx.ZyUs = 0
        End If
        If IsNumeric(txtzql.Text) = True Then
            Kh.Khxx.Zql = txtzql.Text
        Else
            Kh.Khxx.Zql = 0
        End If
        ' Assigning text to the numeric fields converts implicitly and throws on non-numeric
        ' input; the Catch stores 0 instead.
        Try
            Kh.Khxx.Qkqx = txtqkqx.Text
        Catch ex As Exception
            Kh.Khxx.Qkqx = 0
        End Try
        Try
            Kh.Khxx.Qksx = txtqksx.Text
        Catch ex As Exception
            Kh.Khxx.Qksx = 0
        End Try
        Kh.Khxx.Dj_Val_type = OC_Str_Rules(cmbdj_val_type.Text)
        Kh.Khxx.Dj_Val_Yxjy = IIf(chkdj_val_yxjy.Checked = True, "是", "否")
        Kh.Khxx.Stop_Flag = chkstop.Checked
        Kh.Khxx.Lxr(0).Xm = OC_Str_Rules(TxtLxr1.Text)
        Kh.Khxx.Lxr(0).Zw = OC_Str_Rules(txtzw1.Text)
        Kh.Khxx.Lxr(0).Dh = OC_Str_Rules(txtdh1.Text)
        Kh.Khxx.Lxr(0).Sj = OC_Str_Rules(txtsj1.Text)
        Kh.Khxx.Lxr(0).Qq = OC_Str_Rules(txtqq1.Text)
        Kh.Khxx.Lxr(0).Email = OC_Str_Rules(txtemail1.Text)

        Kh.Khxx.Lxr(1).Xm = OC_Str_Rules(TxtLxr2.Text)
        Kh.Khxx.Lxr(1).Zw = OC_Str_Rules(txtzw2.Text)
        Kh.Khxx.Lxr(1).Dh = OC_Str_Rules(txtdh2.Text)
        Kh.Khxx.Lxr(1).Sj = OC_Str_Rules(txtsj2.Text)
        Kh.Khxx.Lxr(1).Qq = OC_Str_Rules(txtqq2.Text)
        Kh.Khxx.Lxr(1).Email = OC_Str_Rules(txtemail2.Text)

        Kh.Khxx.Lxr(2).Xm = OC_Str_Rules(TxtLxr3.Text)
        Kh.Khxx.Lxr(2).Zw = OC_Str_Rules(txtzw3.Text)
        Kh.Khxx.Lxr(2).Dh = OC_Str_Rules(txtdh3.Text)
        Kh.Khxx.Lxr(2).Sj = OC_Str_Rules(txtsj3.Text)
        Kh.Khxx.Lxr(2).Qq = OC_Str_Rules(txtqq3.Text)
        Kh.Khxx.Lxr(2).Email = OC_Str_Rules(txtemail3.Text)

    End Sub
    ''' <summary>
    ''' Saves the form as a new customer. The number is captured before Clear_Val blanks the form,
    ''' so Chkbh_Add_1 can prefill the next number from it. With ChkSave_xx checked the other fields
    ''' stay filled for similar entries. If KH_Add fails, Exit Sub still runs the Finally block.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim Old_bh As String
        Try
            Me.Cursor = Cursors.WaitCursor
            Call Write_xx_To_kh()
            If Kh.KH_Add("增加客户") = False Then Exit Sub
            Old_bh = Txtbh.Text
            If ChkSave_xx.Checked = False Then
                Call Clear_Val()
            End If
            If Chkbh_Add_1.Checked = True Then '是否自动加1
                Txtbh.Text = OC_Bh_Add_1(Old_bh)
            End If
        Catch ex As Exception
            MsgBox("保存客户失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            Txtbh.Focus()
            ' Makes focusmove_up ignore the next key release once, so the key that triggered the
            ' save does not also navigate or reload a record from Txtbh.
            Disa_Focus_Flag = True
        End Try

    End Sub
    ''' <summary>
    ''' Updates the loaded customer, identified by LbSou_bh and LbSou_mc rather than the edited
    ''' boxes, so the number and name themselves can change. It refuses when nothing is loaded, and
    ''' after success it clears the form.
    ''' </summary>
    Private Sub BtnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChg.Click
        Try

            If LbSou_bh.Text = "" Then
                MsgBox("您还没有选择要修改的客户！", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Because of Option Compare Text, a change only in letter case, such as "a01" to
            ' "A01", does not count as a new number and asks for no confirmation.
            If LbSou_bh.Text <> Txtbh.Text Then
                If MessageBox.Show("您确认要更将原编号:" & _
                LbSou_bh.Text & " 变更为新编号:" & Txtbh.Text & " 吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
            Me.Cursor = Cursors.WaitCursor
            Call Write_xx_To_kh()
            If Kh.KH_Chg(LbSou_bh.Text, LbSou_mc.Text) = False Then Exit Sub
            Call Me.Clear_Val()
        Catch ex As Exception
            MsgBox("更改客户失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            Txtbh.Focus()
            Disa_Focus_Flag = True
        End Try

    End Sub

    ''' <summary>
    ''' Opens the finder in single-select mode. The finder is pre-filtered by the typed number, or
    ''' by the name if no number is typed. On OK the first selected customer is loaded with False,
    ''' so an empty selection leaves the form unchanged.
    ''' </summary>
    Private Sub BtnSelect_bh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_bh.Click
        Dim findform As New frmkh_Find
        If findform Is Nothing OrElse findform.IsDisposed = True Then
        Else
            If findform.Set_Window_Work_State("单选") = False Then findform.Dispose() : Exit Sub
            findform.WindowState = FormWindowState.Normal
            If Txtbh.Text <> "" Then
                findform.Visible = True
                ' Single quotes are doubled so the typed text stays inside the SQL string literal;
                ' for example, O'Neil becomes O''Neil.
                findform.Set_Window_Findsql("[客户编号] like '%" & Replace(Txtbh.Text, "'", "''") & "%'", False)
                findform.Visible = False
            ElseIf TxtMc.Text <> "" Then
                findform.Visible = True
                findform.Set_Window_Findsql("[客户] like '%" & Replace(TxtMc.Text, "'", "''") & "%'", False)
                findform.Visible = False
            End If
            If findform.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Call Load_Khxx(findform.Select_kh_2(0), False)
            End If
            findform.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Shared KeyUp handler for the entry controls. Proc_Cmb_Key interprets the key and returns
    ''' "up" or "down", and this method adds the special moves: leaving the number box loads that
    ''' customer, and leaving the total amount jumps to the action buttons.
    ''' </summary>
    Private Sub focusmove_up(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    CmbLb.KeyUp, TxtDz.KeyUp, _
        TxtDh.KeyUp, TxtSj.KeyUp, Txtbh.KeyUp, TxtMc.KeyUp, Txtemail.KeyUp, Txthttp.KeyUp, TxtLxr1.KeyUp, txtqq.KeyUp, Txtyb.KeyUp, Txtcz.KeyUp, _
     CmbKhh1.KeyUp, Txtzh1.KeyUp, cmbkhh2.KeyUp, txtzh2.KeyUp, cmbkhh3.KeyUp, txtzh3.KeyUp, cmbkhh4.KeyUp, txtzh4.KeyUp, txtsh.KeyUp, txtqksx.KeyUp, cmbstorename.KeyUp, _
     cmbdj_val_type.KeyUp, chkdj_val_yxjy.KeyUp, txtzje.KeyUp, txtqkqx.KeyUp, cmbxydj.KeyUp, cmbjyfw.KeyUp, cmbfhfs.KeyUp, cmbjsfs.KeyUp, chkstop.KeyUp, _
         txtzw1.KeyUp, txtdh1.KeyUp, txtsj1.KeyUp, txtqq1.KeyUp, txtemail1.KeyUp, TxtLxr2.KeyUp, txtzw2.KeyUp, txtdh2.KeyUp, txtsj2.KeyUp, txtqq2.KeyUp, txtemail2.KeyUp, _
         txtzw3.KeyUp, txtdh3.KeyUp, txtsj3.KeyUp, txtqq3.KeyUp, txtemail3.KeyUp, TxtLxr3.KeyUp
        Dim focusobj As String '='up',则聚焦到 touchup,否则 聚焦到 touchdown 
        ' The flag set by the add and change handlers is used up here, skipping exactly one key
        ' release.
        If Disa_Focus_Flag = True Then
            Disa_Focus_Flag = False
            Exit Sub
        End If

        focusobj = Proc_Cmb_Key(Me, sender, e)

        If focusobj = "up" Then
            If sender.Name.ToUpper = Txtbh.Name.ToUpper Then
                Txtbh.Focus()
            End If
        End If
        If focusobj = "down" Then
            If sender.Name.ToUpper = Txtbh.Name.ToUpper Then
                ' The typed number is normalized the same way as on save, then looked up with
                ' False, so an unknown number keeps whatever the user typed.
                Txtbh.Text = OC_Str_Rules(Txtbh.Text)
                Call Load_Khxx(Txtbh.Text, False)
                TxtMc.Focus()
            ElseIf sender.Name.ToUpper = TxtMc.Name.ToUpper Then
                CmbLb.Focus()
            ElseIf sender.Name.ToUpper = txtzje.Name.ToUpper Then
                ' When both buttons are available, the change button wins because it receives
                ' focus last.
                If BtnAdd.Visible = True And BtnAdd.Enabled = True Then BtnAdd.Focus()
                If BtnChg.Visible = True And BtnChg.Enabled = True Then BtnChg.Focus()
                Exit Sub
            ElseIf sender.Name.ToUpper = txtqksx.Name.ToUpper Then
                ' When the total amount can't take focus, focus goes to the next tab-stop control
                ' after the button panel.
                If txtzje.Enabled = True Then
                    txtzje.Focus()
                Else
                    PanBtn.Focus()
                    Me.SelectNextControl(PanBtn, True, True, True, True)
                End If
            ElseIf sender.Name.ToUpper = chkstop.Name.ToUpper Then
                cmbdj_val_type.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears the form through the same path used after a successful change.
    ''' </summary>
    Private Sub BtnCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCls.Click
        Call Clear_Val()
    End Sub
End Class
