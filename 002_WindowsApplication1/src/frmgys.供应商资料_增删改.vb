' Lets the user view, add, change and delete one supplier record, and open supplier-filtered
' reports from it. Load_gysxx reads a record through Gys.Gys_Read into the shared Gys.Gysxx
' structure and copies it into the controls. Write_xx_To_gys copies the controls back into
' Gys.Gysxx just before Gys_Add or Gys_Chg. LbSou_bh and LbSou_mc remember the code and name as
' last loaded, and the change handler uses them as the original key. Disa_Focus_Flag is set by the
' button handlers and consumed by focusmove_up. Option Compare Text makes every string "=" and
' "<>" here case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyProg.Ctrl

Imports System.Drawing.Printing

Partial Public Class frmgys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Always calls Gys_Read first. With Clear_Val_Flag False, a read that leaves Gysxx.gysbh empty
    ''' returns before any control is touched, so typing an unknown code keeps what is on the form.
    ''' With True, the controls are overwritten with whatever Gysxx holds, even an empty code.
    ''' </summary>
    Public Sub Load_gysxx(ByVal gysbh As String, ByVal Clear_Val_Flag As Boolean)
        Gys.Gys_Read(gysbh, "")

        If Clear_Val_Flag = False Then
            If Gys.Gysxx.gysbh = "" Then
                Exit Sub
            End If
        End If

        ' The labels keep the loaded code and name apart from the editable boxes. BtnChg_Click
        ' compares LbSou_bh with Txtbh to detect a rename and passes both labels to Gys_Chg as the
        ' original key.
        LbSou_bh.Text = Gys.Gysxx.gysbh
        Txtbh.Text = Gys.Gysxx.gysbh

        LbSou_mc.Text = Gys.Gysxx.gysmc
        TxtMc.Text = Gys.Gysxx.gysmc

        CmbLb.Text = Gys.Gysxx.Lb

        ' Adds the stored store name to the combo's items when it is missing, so it is among the
        ' items before Text is set to it.
        If Check_CMB_samp_strval(cmbstorename, Gys.Gysxx.StoreName) = False Then cmbstorename.Items.Add(Gys.Gysxx.StoreName)
        cmbstorename.Text = Gys.Gysxx.StoreName

        TxtDh.Text = Gys.Gysxx.Dh
        TxtSj.Text = Gys.Gysxx.Sj
        Txtcz.Text = Gys.Gysxx.Cz
        Txtemail.Text = Gys.Gysxx.Email
        Txthttp.Text = Gys.Gysxx.Http
        txtqq.Text = Gys.Gysxx.qq
        Txtyb.Text = Gys.Gysxx.Yb
        TxtDz.Text = Gys.Gysxx.Dz
        CmbKhh1.Text = Gys.Gysxx.Khh0.ToString()
        cmbkhh2.Text = Gys.Gysxx.Khh1.ToString()
        cmbkhh3.Text = Gys.Gysxx.Khh2.ToString()
        cmbkhh4.Text = Gys.Gysxx.Khh3.ToString()
        Txtzh1.Text = Gys.Gysxx.Zh0.ToString()
        txtzh2.Text = Gys.Gysxx.Zh1.ToString()
        txtzh3.Text = Gys.Gysxx.Zh2.ToString()
        txtzh4.Text = Gys.Gysxx.Zh3.ToString()
        txtsh.Text = Gys.Gysxx.Sh
        txtbz.Text = Gys.Gysxx.Bz

        cmbjsfs.Text = Gys.Gysxx.Jsfs
        cmbfhfs.Text = Gys.Gysxx.Fhfs
        cmbjyfw.Text = Gys.Gysxx.Jyfw
        cmbxydj.Text = Gys.Gysxx.Xydj
        txtfkqx.Text = CStr(Gys.Gysxx.Fkqx)

        ' All five amounts use the LOA_Str_dj_xsd format, the same one txtzje_LostFocus applies,
        ' so loaded and edited totals display alike.
        txtzje.Text = Gys.Gysxx.Zje.ToString(LOA_Str_dj_xsd)
        txtzfk.Text = Gys.Gysxx.Zfk.ToString(LOA_Str_dj_xsd)
        txtzyuf.Text = Gys.Gysxx.Zyuf.ToString(LOA_Str_dj_xsd)
        txtzql.Text = Gys.Gysxx.Zql.ToString(LOA_Str_dj_xsd)
        txtzyif.Text = Gys.Gysxx.Zyif.ToString(LOA_Str_dj_xsd)

        chkstop.Checked = Gys.Gysxx.Stop_Flag

        ' Contact slots 0, 1 and 2 of Lxr map to the controls with suffixes 1, 2 and 3, and
        ' Write_xx_To_gys uses the same mapping. Lxr must have at least three elements.
        TxtLxr1.Text = Gys.Gysxx.Lxr(0).Xm
        txtzw1.Text = Gys.Gysxx.Lxr(0).Zw
        txtdh1.Text = Gys.Gysxx.Lxr(0).Dh
        txtsj1.Text = Gys.Gysxx.Lxr(0).Sj
        txtqq1.Text = Gys.Gysxx.Lxr(0).Qq
        txtemail1.Text = Gys.Gysxx.Lxr(0).Email

        TxtLxr2.Text = Gys.Gysxx.Lxr(1).Xm
        txtzw2.Text = Gys.Gysxx.Lxr(1).Zw
        txtdh2.Text = Gys.Gysxx.Lxr(1).Dh
        txtsj2.Text = Gys.Gysxx.Lxr(1).Sj
        txtqq2.Text = Gys.Gysxx.Lxr(1).Qq
        txtemail2.Text = Gys.Gysxx.Lxr(1).Email

        TxtLxr3.Text = Gys.Gysxx.Lxr(2).Xm
        txtzw3.Text = Gys.Gysxx.Lxr(2).Zw
        txtdh3.Text = Gys.Gysxx.Lxr(2).Dh
        txtsj3.Text = Gys.Gysxx.Lxr(2).Sj
        txtqq3.Text = Gys.Gysxx.Lxr(2).Qq
        txtemail3.Text = Gys.Gysxx.Lxr(2).Email
    End Sub

    ''' <summary>
    ''' Each shortcut acts only when its target control is both enabled and visible, so the keys
    ''' follow the same availability as the mouse. F1 focuses the code box, F2 searches, F3
    ''' generates a code and F4 picks a category.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                If Txtbh.Enabled = True And Txtbh.Visible = True Then Txtbh.Focus()

            Case Keys.F3
                If btnGet_spbh.Enabled = True And btnGet_spbh.Visible = True Then btnGet_spbh_Click(Me, Nothing)

            Case Keys.F2
                If BtnSelect_bh.Enabled = True And BtnSelect_bh.Visible = True Then BtnSelect_bh_Click(Me, Nothing)

            Case Keys.F4
                If BtnLb_GEt.Visible = True And BtnLb_GEt.Enabled = True Then BtnLb_GEt_Click(Me, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Opens the category picker with editing off. On OK the category list is refilled and the
    ''' picked node's text is taken. Otherwise the list is still refilled, and the previous text is
    ''' restored only if it still appears in SysVal_Gyslb_name; if it does not, the box is emptied.
    ''' </summary>
    Private Sub BtnLb_GEt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLb_GEt.Click
        Dim f As New frmlb
        Dim s As String
        If f Is Nothing OrElse f.IsDisposed = True Then
        Else
            f.Set_Item_Type = Item_Type
            f.Allow_Edit = False

            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Fill_Gyslb(CmbLb)
                CmbLb.Text = f.Get_SelectNode_Text
            Else
                s = Me.CmbLb.Text
                Fill_Gyslb(CmbLb)
                If Check_arr_samp_strval(SysVal_Gyslb_name, s) = True Then
                    Me.CmbLb.Text = s
                Else
                    Me.CmbLb.Text = ""
                End If
            End If
            f.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Runs after the payment-term box validates. Text that CInt rejects, or a negative result,
    ''' resets the box to "0" and returns focus to it. Otherwise the text is rewritten from the
    ''' parsed value, so "030" becomes "30" and "7.5" rounds to "8".
    ''' </summary>
    Private Sub Txtfkqx_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtfkqx.Validated
        Dim t As TextBox
        Dim v As Integer
        t = CType(sender, TextBox)
        Try
            v = CInt(t.Text)
        Catch ex As Exception
            MsgBox("付款期限录入有误，请检查！", MsgBoxStyle.Critical)
            t.Text = "0"
            t.Focus()
            Exit Sub
        End Try

        If v < 0 Then
            MsgBox("付款期限有误，请检查！" & vbCrLf & vbCrLf & "付款期限:要求不能小于0，", MsgBoxStyle.Critical)
            t.Text = "0"
            t.Focus()
        Else
            t.Text = CStr(v)
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills Gys.Gysxx from the controls. Gys_Add and Gys_Chg receive no record argument, so this
    ''' must run right before them. Every text field except Bz passes through OC_Str_Rules; Bz is
    ''' stored exactly as typed.
    ''' </summary>
    Private Sub Write_xx_To_gys()
        Gys.Gysxx.gysbh = OC_Str_Rules(Txtbh.Text)
        Gys.Gysxx.gysmc = OC_Str_Rules(TxtMc.Text)
        Gys.Gysxx.Lb = OC_Str_Rules(CmbLb.Text)

        Gys.Gysxx.StoreName = OC_Str_Rules(cmbstorename.Text)

        Gys.Gysxx.Dh = OC_Str_Rules(TxtDh.Text)
        Gys.Gysxx.Sj = OC_Str_Rules(TxtSj.Text)
        Gys.Gysxx.Cz = OC_Str_Rules(Txtcz.Text)
        Gys.Gysxx.Email = OC_Str_Rules(Txtemail.Text)
        Gys.Gysxx.Http = OC_Str_Rules(Txthttp.Text)
        Gys.Gysxx.qq = OC_Str_Rules(txtqq.Text)
        Gys.Gysxx.Yb = OC_Str_Rules(Txtyb.Text)
        Gys.Gysxx.Dz = OC_Str_Rules(TxtDz.Text)
        Gys.Gysxx.Khh0 = OC_Str_Rules(CmbKhh1.Text)
        Gys.Gysxx.Khh1 = OC_Str_Rules(cmbkhh2.Text)
        Gys.Gysxx.Khh2 = OC_Str_Rules(cmbkhh3.Text)
        Gys.Gysxx.Khh3 = OC_Str_Rules(cmbkhh4.Text)


        Gys.Gysxx.Zh0 = OC_Str_Rules(Txtzh1.Text)
        Gys.Gysxx.Zh1 = OC_Str_Rules(txtzh2.Text)
        Gys.Gysxx.Zh2 = OC_Str_Rules(txtzh3.Text)
        Gys.Gysxx.Zh3 = OC_Str_Rules(txtzh4.Text)

        Gys.Gysxx.Sh = OC_Str_Rules(txtsh.Text)
        Gys.Gysxx.Bz = txtbz.Text

        Gys.Gysxx.Jsfs = OC_Str_Rules(cmbjsfs.Text)
        Gys.Gysxx.Fhfs = OC_Str_Rules(cmbfhfs.Text)
        Gys.Gysxx.Jyfw = OC_Str_Rules(cmbjyfw.Text)
        Gys.Gysxx.Xydj = OC_Str_Rules(cmbxydj.Text)

        ' A non-numeric amount, including an empty box, is stored as 0 instead of raising, so a
        ' save never fails on these fields.
        If IsNumeric(txtzje.Text) = True Then
            Gys.Gysxx.Zje = CDec(txtzje.Text)
        Else
            Gys.Gysxx.Zje = 0
        End If

        If IsNumeric(txtzfk.Text) = True Then
            Gys.Gysxx.Zfk = CDec(txtzfk.Text)
        Else
            Gys.Gysxx.Zfk = 0
        End If

        If IsNumeric(txtzql.Text) = True Then
            Gys.Gysxx.Zql = CDec(txtzql.Text)
        Else
            Gys.Gysxx.Zql = 0
        End If

        If IsNumeric(txtzyif.Text) = True Then
            Gys.Gysxx.Zyif = CDec(txtzyif.Text)
        Else
            Gys.Gysxx.Zyif = 0
        End If

        If IsNumeric(txtzyuf.Text) = True Then
            Gys.Gysxx.Zyuf = CDec(txtzyuf.Text)
        Else
            Gys.Gysxx.Zyuf = 0
        End If


        Gys.Gysxx.Stop_Flag = chkstop.Checked


        ' Uses the same 0 fallback as Txtfkqx_Validated in case the box was never validated.
        Try
            Gys.Gysxx.Fkqx = CInt(txtfkqx.Text)
        Catch ex As Exception
            Gys.Gysxx.Fkqx = 0
        End Try

        Gys.Gysxx.Lxr(0).Xm = OC_Str_Rules(TxtLxr1.Text)
        Gys.Gysxx.Lxr(0).Zw = OC_Str_Rules(txtzw1.Text)
        Gys.Gysxx.Lxr(0).Dh = OC_Str_Rules(txtdh1.Text)
        Gys.Gysxx.Lxr(0).Sj = OC_Str_Rules(txtsj1.Text)
        Gys.Gysxx.Lxr(0).Qq = OC_Str_Rules(txtqq1.Text)
        Gys.Gysxx.Lxr(0).Email = OC_Str_Rules(txtemail1.Text)

        Gys.Gysxx.Lxr(1).Xm = OC_Str_Rules(TxtLxr2.Text)
        Gys.Gysxx.Lxr(1).Zw = OC_Str_Rules(txtzw2.Text)
        Gys.Gysxx.Lxr(1).Dh = OC_Str_Rules(txtdh2.Text)
        Gys.Gysxx.Lxr(1).Sj = OC_Str_Rules(txtsj2.Text)
        Gys.Gysxx.Lxr(1).Qq = OC_Str_Rules(txtqq2.Text)
        Gys.Gysxx.Lxr(1).Email = OC_Str_Rules(txtemail2.Text)

        Gys.Gysxx.Lxr(2).Xm = OC_Str_Rules(TxtLxr3.Text)
        Gys.Gysxx.Lxr(2).Zw = OC_Str_Rules(txtzw3.Text)
        Gys.Gysxx.Lxr(2).Dh = OC_Str_Rules(txtdh3.Text)
        Gys.Gysxx.Lxr(2).Sj = OC_Str_Rules(txtsj3.Text)
        Gys.Gysxx.Lxr(2).Qq = OC_Str_Rules(txtqq3.Text)
        Gys.Gysxx.Lxr(2).Email = OC_Str_Rules(txtemail3.Text)

    End Sub

    ''' <summary>
    ''' On success the typed code is kept in newbh before Clear_Val can wipe it. ChkSave_xx decides
    ''' whether the form is cleared, and Chkbh_Add_1 puts OC_Bh_Add_1(newbh) in the code box, ready
    ''' for the next entry. If Gys_Add returns False, the form is left as it was. The Finally block
    ''' runs on every path and sets Disa_Focus_Flag, so the next KeyUp reaching focusmove_up is
    ''' ignored rather than treated as navigation out of Txtbh.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim newbh As String
        Try
            Me.Cursor = Cursors.WaitCursor
            Write_xx_To_gys()

            If Gys.Gys_Add("增加供应商") = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            newbh = Txtbh.Text

            If ChkSave_xx.Checked = False Then Clear_Val()

            If Chkbh_Add_1.Checked = True Then
                Txtbh.Text = OC_Bh_Add_1(newbh)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Txtbh.Focus()
            Disa_Focus_Flag = True
        End Try
    End Sub

    ''' <summary>
    ''' Requires a loaded record, because LbSou_bh is empty until Load_gysxx has filled it. A
    ''' different code in Txtbh is treated as a rename and must be confirmed. Under Option Compare
    ''' Text a change of letter case only is not seen as different, so there is no prompt for it.
    ''' </summary>
    Private Sub BtnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChg.Click
        Try
            If LbSou_bh.Text = "" Then
                MsgBox("您还没有选择要修改的供应商！", MsgBoxStyle.Information)
                Exit Sub
            End If

            If LbSou_bh.Text <> Txtbh.Text Then
                If MessageBox.Show("您确认要更将原编号:" & LbSou_bh.Text & " 变更为新编号:" & Txtbh.Text & " 吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            ' The wait cursor is set only after both prompts, so a cancelled prompt never changes
            ' the cursor. The early Exit Sub after a failed Gys_Chg still passes through Finally,
            ' which restores it.
            Me.Cursor = Cursors.WaitCursor
            Write_xx_To_gys()

            If Gys.Gys_Chg(LbSou_bh.Text, LbSou_mc.Text) = False Then Exit Sub
            Clear_Val()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Txtbh.Focus()
            Disa_Focus_Flag = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens the find form in "单选" mode, and disposes of it if that mode cannot be set. A non-empty
    ''' code box takes precedence over the name for the prefilter. Single quotes are doubled inside
    ''' the LIKE pattern, so A'1 becomes '%A''1%'. On OK, the first selected code is loaded with
    ''' Clear_Val_Flag False.
    ''' </summary>
    Private Sub BtnSelect_bh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSelect_bh.Click
        Dim f As New frmgys_Find

        If f.Set_Window_Work_State("单选") = False Then
            f.Dispose()
            Exit Sub
        End If

        If Txtbh.Text <> "" Then
            f.Visible = True
            f.Set_Window_Findsql("[供应商编号] like '%" & Replace(Txtbh.Text, "'", "''") & "%'", False)
            f.Visible = False
        ElseIf TxtMc.Text <> "" Then
            f.Visible = True
            f.Set_Window_Findsql("[供应商] like '%" & Replace(TxtMc.Text, "'", "''") & "%'", False)
            f.Visible = False
        End If

        f.WindowState = FormWindowState.Normal

        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Load_gysxx(f.Select_gys_2(0), False)
        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' One KeyUp handler serves every input control. A pending Disa_Focus_Flag is cleared, and that
    ''' single event is dropped. Proc_Cmb_Key decides the direction; only "up" and "down" lead to
    ''' further action here. The chain below moves focus only from the listed controls.
    ''' </summary>
    Private Sub focusmove_up(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbjsfs.KeyUp, txtzje.KeyUp, cmbxydj.KeyUp, cmbjyfw.KeyUp, cmbfhfs.KeyUp, txtfkqx.KeyUp, CmbLb.KeyUp, Txtyb.KeyUp, Txtcz.KeyUp, cmbkhh4.KeyUp, txtzh4.KeyUp, cmbkhh3.KeyUp, txtzh3.KeyUp, cmbkhh2.KeyUp, txtzh2.KeyUp, txtsh.KeyUp, CmbKhh1.KeyUp, Txtzh1.KeyUp, TxtDz.KeyUp, Txthttp.KeyUp, Txtemail.KeyUp, TxtSj.KeyUp, TxtDh.KeyUp, Txtbh.KeyUp, TxtMc.KeyUp, chkstop.KeyUp, txtqq.KeyUp, txtzw1.KeyUp, txtzw2.KeyUp, txtzw3.KeyUp, txtqq3.KeyUp, txtemail3.KeyUp, txtsj3.KeyUp, txtdh3.KeyUp, TxtLxr3.KeyUp, txtqq2.KeyUp, txtemail2.KeyUp, txtsj2.KeyUp, txtdh2.KeyUp, TxtLxr2.KeyUp, txtqq1.KeyUp, txtemail1.KeyUp, txtsj1.KeyUp, txtdh1.KeyUp, TxtLxr1.KeyUp, cmbstorename.KeyUp
        Dim f As Form
        Dim s As String
        Dim v As Object

        If Disa_Focus_Flag = True Then
            Disa_Focus_Flag = False
            Exit Sub
        End If

        f = Me
        s = Proc_Cmb_Key(f, sender, e)

        If s = "up" Then

            ' Names are uppercased before comparing; Option Compare Text would ignore case in any
            ' event.
            v = CType(sender, Object).Name.ToUpper
            If v = Txtbh.Name.ToUpper Then
                Txtbh.Focus()
            End If

        ElseIf s = "down" Then
            '计算出下一个
            v = CType(sender, Object).Name.ToUpper

            If v = Txtbh.Name.ToUpper Then
                Txtbh.Text = OC_Str_Rules(Txtbh.Text)
                ' The code is normalized and then looked up with Clear_Val_Flag False. An unknown
                ' code leaves the rest of the form as it is, so a new supplier can be keyed in.
                Load_gysxx(Txtbh.Text, False)
                TxtMc.Focus()
            ElseIf v = TxtMc.Name.ToUpper Then
                CmbLb.Focus()
            ElseIf v = txtzje.Name.ToUpper Then
                ' When both buttons are usable, BtnChg ends up with focus because its Focus call
                ' comes second.
                If BtnAdd.Visible = True And BtnAdd.Enabled = True Then BtnAdd.Focus()
                If BtnChg.Visible = True And BtnChg.Enabled = True Then BtnChg.Focus()
            ElseIf v = txtfkqx.Name.ToUpper Then
                If txtzje.Enabled = True Then
                    txtzje.Focus()
                Else
                    ' When the total amount box is disabled, focus passes to the button panel.
                    ' SelectNextControl then moves forward to the next tab-stop control after
                    ' Panbtn, including controls nested in it, wrapping at the end.
                    Panbtn.Focus()
                    Me.SelectNextControl(Panbtn, True, True, True, True)
                End If

            ElseIf v = chkstop.Name.ToUpper Then
                cmbjsfs.Focus()
            End If
        End If
    End Sub

    Private Sub BtnCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCls.Click
        Clear_Val()
    End Sub

    ''' <summary>
    ''' Deletes whatever code is in Txtbh, even if it was never loaded. Gys_Del takes an array of
    ''' codes, so a one-element array is built. The form is cleared only when Gys_Del reports
    ''' success.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Try
            If Txtbh.Text = "" Then
                MsgBox("请先选取一个供应商！")
                Exit Sub
            End If

            If MsgBox("您确认要删除供应商:" & Txtbh.Text & "吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Dim t(0) As String
            t(0) = Txtbh.Text
            If Gys.Gys_Del(t) = True Then
                MsgBox("供应商已被删除！")
                Clear_Val()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Txtbh.Focus()
            Disa_Focus_Flag = True
        End Try
    End Sub

    ''' <summary>
    ''' Read-only boxes are left as they are. Otherwise the text is reformatted with LOA_Str_dj_xsd,
    ''' and non-numeric text becomes a formatted 0. The result is then copied to txtzyif.
    ''' </summary>
    Private Sub txtzje_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtzje.LostFocus
        If txtzje.ReadOnly = True Then Exit Sub

        If IsNumeric(txtzje.Text) = False Then
            txtzje.Text = CInt(0).ToString(LOA_Str_dj_xsd)
        Else
            txtzje.Text = CDec(txtzje.Text).ToString(LOA_Str_dj_xsd)

        End If

        txtzyif.Text = txtzje.Text
    End Sub
    ''' <summary>
    ''' Mirrors every edit of txtzje into txtzyif, so the two boxes always show the same text.
    ''' </summary>
    Private Sub txtzje_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtzje.TextChanged

        txtzyif.Text = txtzje.Text
    End Sub

    ''' <summary>
    ''' The new code is derived from the category currently shown; F3 calls this same handler.
    ''' </summary>
    Private Sub btnGet_spbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet_spbh.Click
        Txtbh.Text = Gys.Get_gys_New_gysbh(CmbLb.Text)
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("供应商信息")
    End Sub

    ''' <summary>
    ''' This handler and the five after it share one pattern. They refuse an empty code, open the
    ''' report form non-modally, set its supplier filter to Txtbh and run Find_sp. Some reach the
    ''' supplier control through UC_find_windows_sp1.
    ''' </summary>
    Private Sub BtnReport_gysyfzb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_gysyfzb.Click
        If Txtbh.Text = "" Then
            MessageBox.Show("供应商编号为空，请先录入！")
            Exit Sub
        End If
        Dim f As New frmreport_gysyfzb
        If f Is Nothing OrElse f.IsDisposed = True Then
        Else
            f.Show()
            f.Uc_Gys1.SetBh(Txtbh.Text)
            f.Find_sp()
        End If
    End Sub
    Private Sub MnuReport_Fkd_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_Fkd_Find.Click
        If Txtbh.Text = "" Then
            MessageBox.Show("供应商编号为空，请先录入！")
            Exit Sub
        End If
        Dim f As New Frmfk_find
        If f Is Nothing OrElse f.IsDisposed = True Then
        Else
            f.Show()
            f.Uc_Gys1.SetBh(Txtbh.Text)
            f.Find_sp()
        End If
    End Sub
    Private Sub MnuReport_Gyssphz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_Gyssphz.Click
        If Txtbh.Text = "" Then
            MessageBox.Show("供应商编号为空，请先录入！")
            Exit Sub
        End If
        Dim f As New frmreport_spcghzb
        If f Is Nothing OrElse f.IsDisposed = True Then
        Else
            f.Show()
            f.UC_find_windows_sp1.Uc_Gys1.SetBh(Txtbh.Text)
            f.Find_sp()
        End If
    End Sub

    Private Sub MnuReport_Gysjehz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_Gysjehz.Click
        If Txtbh.Text = "" Then
            MessageBox.Show("供应商编号为空，请先录入！")
            Exit Sub
        End If
        Dim f As New frmreport_gysghhzb
        If f Is Nothing OrElse f.IsDisposed = True Then
        Else
            f.Show()
            f.Uc_Gys1.SetBh(Txtbh.Text)

            f.Find_sp()
        End If
    End Sub


    Private Sub MnuReport_SPDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_SPDT.Click
        If Txtbh.Text = "" Then
            MessageBox.Show("供应商编号为空，请先录入！")
            Exit Sub
        End If

        Dim f As New frmreport_spzhywbb
        If f Is Nothing OrElse f.IsDisposed = True Then
        Else
            f.Show()
            ' Set before the filter and the query run, as MnuReport_Sale_Click also does.
            f.Find_SP_Window_FLag_SetAndRet = True
            f.UC_find_windows_sp1.Uc_Gys1.SetBh(Txtbh.Text)
            f.Find_sp()
        End If
    End Sub
    Private Sub MnuReport_Sale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_Sale.Click
        If Txtbh.Text = "" Then
            MessageBox.Show("供应商编号为空，请先录入！")
            Exit Sub
        End If

        Dim f As New frmreport_spxshzb
        If f Is Nothing OrElse f.IsDisposed = True Then
        Else
            f.Show()
            f.Find_SP_Window_FLag_SetAndRet = True
            f.UC_find_windows_sp1.Uc_Gys1.SetBh(Txtbh.Text)
            f.Find_sp()
        End If
    End Sub
End Class
