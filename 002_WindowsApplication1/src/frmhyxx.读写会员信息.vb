' Moves member data between the shared HY.Hyxx record and this form's controls. Load_hyxx reads a
' member by card number through HY.HY_Read and copies each field into a control. Write_xx_To_HY
' copies the controls back into HY.Hyxx, and Clear_Val resets every control to its default.
' Clear_Val also builds the Dt table behind the DGV grid, and Load_hyxx clears and refills that
' table, so Dt must exist before any load. Set_Window_Work_State picks the visible action buttons
' from the mode string and the employee's permissions. Option Compare Text makes the = and Select
' Case string tests here case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Partial Public Class frmhyxx
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Clear_Val_Flag True lets Load_hyxx fill the controls even when no member was found. If the
    ''' card box is still empty afterwards and _Disp_hykh_flag is set, the searched card number is
    ''' prefilled so a new member can be entered under it.
    ''' </summary>
    Private Sub frmhyxx_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If _Sou_hyKh <> "" Then
            Load_hyxx(_Sou_hyKh, True)
        End If

        If Me.txthykh.Text = "" And _Sou_hyKh <> "" Then
            If _Disp_hykh_flag = True Then
                Me.txthykh.Text = _Sou_hyKh
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every action button is hidden first, and each mode then turns back on only the buttons it
    ''' needs. A denied mode permission closes the form and returns False. The default view mode
    ''' returns False after a message but leaves the form open.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Me.BtnAdd.Visible = False
        Me.btnAdd_Set.Visible = False
        Me.BtnChg.Visible = False
        Me.BtnDel.Visible = False
        Me.BtnCls.Visible = False
        Me.bh_Add_1_ToolStripMenuItem.Visible = False

        Me.LBmain.Text = _Work_State_str
        Me.Text = _Work_State_str

        Me.LBmain.Text = _Work_State_str
        Me.Text = _Work_State_str


        Select Case _Work_State_str
            Case "增加会员"
                ' The mode's own permission is checked with True as the second argument. The other
                ' rights are checked with False and only decide which extra buttons appear.
                If Mdl_相关函数_员工.OC_Check_Ygqx("增加会员", True, "") = False Then
                    Me.Close()
                    Return False
                End If
                If Mdl_相关函数_员工.OC_Check_Ygqx("更改会员", False, "") = True Then
                    Me.BtnChg.Visible = True
                End If
                If Mdl_相关函数_员工.OC_Check_Ygqx("删除会员", False, "") = True Then
                    Me.BtnDel.Visible = True
                End If
                Me.BtnAdd.Visible = True
                Me.BtnAdd.BringToFront()

                Me.BtnCls.Visible = True

                Me.btnAdd_Set.Visible = True

                Me.bh_Add_1_ToolStripMenuItem.Visible = True
            Case "更改会员"
                If Mdl_相关函数_员工.OC_Check_Ygqx("更改会员", True, "") = False Then
                    Me.Close()
                    Return False
                End If
                If Mdl_相关函数_员工.OC_Check_Ygqx("删除会员", False, "") = True Then
                    Me.BtnDel.Visible = True
                End If
                If Mdl_相关函数_员工.OC_Check_Ygqx("增加会员", False, "") = True Then
                    Me.BtnAdd.Visible = True
                End If

                Me.BtnChg.Visible = True
                Me.BtnCls.Visible = True
                Me.BtnSelect_hykh.Visible = True
            Case "删除会员"
                If Mdl_相关函数_员工.OC_Check_Ygqx("删除会员", True, "") = False Then
                    Me.Close()
                    Return False
                End If
                Me.BtnDel.Visible = True
            Case Else
                ' Any mode string other than the three edit modes counts as view-only and needs
                ' the 查看会员 right.
                If Mdl_相关函数_员工.OC_Check_Ygqx("查看会员", False, "") = False Then
                    MessageBox.Show("您没有查看会员的权限！", "权限不足", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If

                Me.bh_Add_1_ToolStripMenuItem.Visible = True
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Puts every field back to its blank-member default inside Try, so any failure is reported and
    ''' the cursor is still restored.
    ''' </summary>
    Public Sub Clear_Val()
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.LbSou_hykh.Text = ""
            Me.txthykh.Text = ""
            Me.TxTxm.Text = ""

            ' The default discount is the number 1, shown with the shared discount format.
            Me.txtzk.Text = 1.ToString(Mdl_全局变量.OC_format_ZK_Xsd)
            Me.txtzjh.Text = ""
            Me.NUDsr_year.Value = 0
            Me.NUDsr_month.Value = 0
            Me.NUDsr_day.Value = 0

            Me.txtdh.Text = ""
            Me.txtsj.Text = ""
            Me.txtdz.Text = ""
            Me.txtemail.Text = ""

            Me.chkwxhy.Checked = False
            Me.txtwxopenid.Text = ""
            Me.txtwxsession_key.Text = ""
            Me.txtfwh_openid.Text = ""

            Me.txtqq.Text = ""
            Me.CmbLb.Text = ""
            Me.cmbxx.Text = ""
            Me.cmbnj.Text = ""
            Me.cmbbj.Text = ""

            Me.txtpass.Text = ""
            Me.chkstop.Checked = False
            Me.chknoyh.Checked = False
            Me.txtknye.Text = "0.00"
            Me.txtJE_LsWfQk.Text = "0.00"
            Me.txtJE_SjYe.Text = "0.00"
            Me.txtJE_Allow_TzXf_Sx.Text = "0.00"
            Me.txtJE_SyKyed.Text = "0.00"
            Me.txtbz.Text = ""

            Me.DTPcreat_rq.Value = Now()
            Me.txtXfcs_AlreadyUse1.Text = "0"

            Me.txtnewsale_rq.Text = ""
            Me.txtsaletotalje.Text = "0.00"
            Me.txtMaxJe.Text = "0.00"
            ' New members default to chknochg checked and to a 100 percent limit on
            ' nudqtdjsje_zf_bfb_val.
            Me.chknochg.Checked = True
            Me.txtjfds.Text = "0"
            Me.txtljjf.Text = "0"
            Me.chkqtjsje_zf_xz.Checked = False
            Me.nudqtdjsje_zf_bfb_val.Value = 100

            Me.chkxfcs.Checked = False
            Me.txtxfcs.Text = "0"

            Me.txtXfcs_AlreadyUse2.Text = "0"
            Me.txtxfcs_sy.Text = "0"

            Me.chkxfsj.Checked = False
            Me.DTPXfsj_Start.Value = Now()
            Me.DTPXfsj_End.Value = Now()

            Me.txthykh.Focus()


            ' Load_hyxx fills the column names 序号, 条形码, 品名, 单价 and bkid by name, and
            ' Write_xx_To_HY reads the bkid cell from DGV rows. Renaming a column breaks both of
            ' them.
            Dt = New DataTable
            Dt.Columns.Add("序号", GetType(Int32))
            Dt.Columns.Add("条形码", GetType(String))
            Dt.Columns.Add("品名", GetType(String))
            Dt.Columns.Add("单价", GetType(Decimal))
            Dt.Columns.Add("bkid", GetType(Int64))

            ' CLass_Dgv is given the grid, the table and the display options before OC_Dt_To_Dgv
            ' binds them. It gets no row numbers and no sum columns.
            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.OC_Dt_To_Dgv()
            Me.DGV.ReadOnly = True


            Me.txttjr.Text = ""
            Me.Chkxgsp.Checked = False
            Me.panxgsp_win.Visible = False


            Fill_All_xgsp_lb()
            Me.Optxgsp_lb.Checked = True
            Me.Optxgsp_sp.Checked = True

        Catch ex As Exception
            MsgBox("清空失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Hides every control on the page and lays a red, bold, centred label over it carrying
    ''' DispText. Each call adds another label.
    ''' </summary>
    Private Sub TabPage_hide(ByVal Tpage As TabPage, ByVal DispText As String)
        For Each mcont As Control In Tpage.Controls
            mcont.Visible = False
        Next

        Dim LbHide As New Label
        LbHide.Text = DispText
        Tpage.Controls.Add(LbHide)
        ' Styling errors are swallowed, and the label has already been added to the page by then.
        Try
            LbHide.Font = New Font("宋体", 15, FontStyle.Bold)
            ' The height difference is divided as a Double and then converted to Integer. For
            ' example, a page 300 high with a label 23 high gives 138.5, which rounds to 138.
            LbHide.Top = (Tpage.Height - LbHide.Height) / 2
            LbHide.Width = Tpage.Width
            LbHide.TextAlign = ContentAlignment.MiddleCenter
            LbHide.ForeColor = Color.Red
            LbHide.BringToFront()

            LbHide.Refresh()


        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' HY.HY_Read fills HY.Hyxx for the card number. With Clear_Val_Flag False, an empty Hykh after
    ''' the read exits and leaves the controls untouched. With True, whatever HY.Hyxx holds is
    ''' copied into the controls.
    ''' </summary>
    Public Sub Load_hyxx(ByVal hykh As String, Optional ByVal Clear_Val_Flag As Boolean = True)
        HY.HY_Read(hykh, True)

        If Clear_Val_Flag = False Then
            If HY.Hyxx.Hykh = "" Then Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim Dr As OleDb.OleDbDataReader = Nothing

        Try
            ' Only employees with the 更改会员密码 right can edit the password box.
            Me.txtpass.Enabled = Mdl_相关函数_员工.OC_Check_Ygqx("更改会员密码", False, "")

            Me.LbSou_hykh.Text = HY.Hyxx.Hykh

            Me.txthykh.Text = HY.Hyxx.Hykh
            Me.TxTxm.Text = HY.Hyxx.Xm
            Me.txtzk.Text = HY.Hyxx.Zk.ToString(Mdl_全局变量.OC_format_ZK_Xsd)
            Me.txtzjh.Text = HY.Hyxx.Zjh

            ' Each birth part is clamped to its NumericUpDown range first, because assigning a
            ' Value outside Minimum..Maximum throws. The clamped value is also written back into
            ' HY.Hyxx, so a later save keeps it.
            If HY.Hyxx.Sr_Year < Me.NUDsr_year.Minimum Then HY.Hyxx.Sr_Year = Me.NUDsr_year.Minimum
            If HY.Hyxx.Sr_Year > Me.NUDsr_year.Maximum Then HY.Hyxx.Sr_Year = Me.NUDsr_year.Maximum

            If HY.Hyxx.Sr_Month < Me.NUDsr_month.Minimum Then HY.Hyxx.Sr_Month = Me.NUDsr_month.Minimum
            If HY.Hyxx.Sr_Month > Me.NUDsr_month.Maximum Then HY.Hyxx.Sr_Month = Me.NUDsr_month.Maximum

            If HY.Hyxx.Sr_Day < Me.NUDsr_day.Minimum Then HY.Hyxx.Sr_Day = Me.NUDsr_day.Minimum
            If HY.Hyxx.Sr_Day > Me.NUDsr_day.Maximum Then HY.Hyxx.Sr_Day = Me.NUDsr_day.Maximum

            Me.NUDsr_year.Value = HY.Hyxx.Sr_Year
            Me.NUDsr_month.Value = HY.Hyxx.Sr_Month
            Me.NUDsr_day.Value = HY.Hyxx.Sr_Day

            Me.txtdh.Text = HY.Hyxx.Dh
            Me.txtsj.Text = HY.Hyxx.Sj
            Me.txtdz.Text = HY.Hyxx.Dz
            Me.txtemail.Text = HY.Hyxx.Email

            ' wxhy is stored as text, and any value other than 是 leaves the box unchecked.
            ' Write_xx_To_HY stores 是 or 否 back.
            Me.chkwxhy.Checked = IIf(HY.Hyxx.wxhy <> "是", False, True)
            Me.txtwxopenid.Text = HY.Hyxx.wxopenid
            Me.txtwxsession_key.Text = HY.Hyxx.wxsession_key
            Me.txtfwh_openid.Text = HY.Hyxx.fwh_openid

            Me.txtqq.Text = HY.Hyxx.Qq
            Me.CmbLb.Text = HY.Hyxx.Lb
            Me.cmbxx.Text = HY.Hyxx.Xx
            Me.cmbnj.Text = HY.Hyxx.Nj
            Me.cmbbj.Text = HY.Hyxx.Bj
            ' Only 农历 selects optrqlx_yinl, and every other stored value selects optrqlx_yangl.
            ' That value is saved back as 阳历.
            If HY.Hyxx.rqlx = "农历" Then
                Me.optrqlx_yinl.Checked = True
            Else
                Me.optrqlx_yangl.Checked = True
            End If

            ' A store name missing from the list is added first, so that setting Text shows it.
            If Mdl_公共子程序.Check_CMB_samp_strval(Me.cmbstorename, HY.Hyxx.StoreName) = False Then
                Me.cmbstorename.Items.Add(HY.Hyxx.StoreName)
            End If
            Me.cmbstorename.Text = HY.Hyxx.StoreName

            If HY.Hyxx.Pass_Check_Mode = HY.Hy_Pass_Check_Mode.Dx Then
                Me.optpass_dx.Checked = True
            Else
                Me.optpass_input.Checked = True
            End If
            Me.txtpass.Text = HY.Hyxx.Pass
            Me.chkstop.Checked = HY.Hyxx.Stop_Flag
            Me.chknoyh.Checked = HY.Hyxx.Noyh_Flag
            Me.txtknye.Text = HY.Hyxx.Knye.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            Me.txtJE_LsWfQk.Text = HY.Hyxx.JE_LsWfQk.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            Me.txtJE_SjYe.Text = HY.Hyxx.JE_SjYe.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            Me.txtJE_Allow_TzXf_Sx.Text = HY.Hyxx.JE_Allow_TzXf_Sx.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            Me.txtJE_SyKyed.Text = HY.Hyxx.JE_SyKyed.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            Me.txtbz.Text = HY.Hyxx.Bz

            Me.DTPcreat_rq.Value = HY.Hyxx.Creat_Rq
            Me.txtXfcs_AlreadyUse1.Text = HY.Hyxx.Xfcs_AlreadyUse
            Me.txtnewsale_rq.Text = HY.Hyxx.NewSale_Rq
            Me.txtsaletotalje.Text = HY.Hyxx.SaleTotalJe.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            Me.txtMaxJe.Text = HY.Hyxx.MaxJe.ToString(Mdl_全局变量.LOA_Str_dj_xsd)

            Me.chknochg.Checked = HY.Hyxx.NoChg_flag
            Me.txtjfds.Text = HY.Hyxx.Jfds.ToString(Mdl_全局变量.OC_format_Num)
            Me.txtljjf.Text = HY.Hyxx.Ljjf.ToString(Mdl_全局变量.OC_format_Num)

            Me.chkxfcs.Checked = HY.Hyxx.Xfcs_Flag
            Me.txtxfcs.Text = HY.Hyxx.Xfcs.ToString(Mdl_全局变量.OC_format_Num)

            Me.txtXfcs_AlreadyUse2.Text = HY.Hyxx.Xfcs_AlreadyUse.ToString(Mdl_全局变量.OC_format_Num)
            ' Remaining uses are total minus used. For example, Xfcs 10 with 3 used shows 7.
            Me.txtxfcs_sy.Text = (HY.Hyxx.Xfcs - HY.Hyxx.Xfcs_AlreadyUse).ToString(Mdl_全局变量.OC_format_Num)

            Me.chkqtjsje_zf_xz.Checked = HY.Hyxx.Lsjs_xzzf_flag
            ' A percentage outside the control's range throws here and ends the load in the Catch
            ' block.
            Me.nudqtdjsje_zf_bfb_val.Value = HY.Hyxx.Lsjs_xzzf_bfb

            Me.chkxfsj.Checked = HY.Hyxx.Xfsj_Flag
            Me.DTPXfsj_Start.Value = HY.Hyxx.Xfsj_Start
            Me.DTPXfsj_End.Value = HY.Hyxx.Xfsj_End

            Me.txttjr.Text = HY.Hyxx.Tjr

            Me.Chkxgsp.Checked = HY.Hyxx.Xgsp_Flag

            Fill_All_xgsp_lb()

            ' Selected goods take priority: a Xgsp_bkid array fills the grid. A category string is
            ' used only when no array is present.
            Dt.Rows.Clear()
            If IsNothing(HY.Hyxx.Xgsp_bkid) = False Then
                Me.Optxgsp_sp.Checked = True

                For i = 0 To HY.Hyxx.Xgsp_bkid.GetUpperBound(0)
                    Dim _txm, _mc, _dw As String
                    Dim _dj, _kcsl As Decimal
                    _txm = ""
                    _mc = ""
                    _dw = ""
                    _dj = 0
                    _kcsl = 0


                    ' A bkid that the lookup cannot resolve is skipped. 序号 still uses i + 1, so if
                    ' the second of three items is missing, the rows are numbered 1 and 3.
                    If SP.Get_Sp_txm_mc_dw_dj(HY.Hyxx.Xgsp_bkid(i), _txm, _mc, _dw, _dj, _kcsl) = True Then
                        Dim drsp As DataRow
                        drsp = Dt.NewRow
                        drsp.Item("序号") = i + 1
                        drsp.Item("bkid") = HY.Hyxx.Xgsp_bkid(i)
                        drsp.Item("条形码") = _txm
                        drsp.Item("品名") = _mc
                        drsp.Item("单价") = _dj

                        Dt.Rows.Add(drsp)
                    End If
                Next
                Me.DGV.DataSource = Dt
            Else
                If HY.Hyxx.Xgsp_splb <> "" Then
                    Me.Optxgsp_lb.Checked = True
                    ' Each category row is marked √ when it appears in the stored list and □
                    ' otherwise.
                    For Each drlb As DataGridViewRow In Me.dgvxgsp_lb.Rows
                        drlb.Cells("参加").Value = IIf(Check_Splb(HY.Hyxx.Xgsp_splb, drlb.Cells("商品类别").Value.ToString), "√", "□")

                    Next
                End If
            End If

            Find_sp(HY.Hyxx.Hykh)
        Catch ex As Exception
            MsgBox("读取会员信息失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(Dr) = False Then
                Dr.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The list is colon-delimited, and a match needs colons on both sides of the name. For
    ''' example, ":食品:饮料:" with 饮料 finds ":饮料:" and returns True. A name at the very start or end
    ''' only matches if the list also begins and ends with ":". IndexOf is not affected by Option
    ''' Compare Text.
    ''' </summary>
    Public Function Check_Splb(ByVal ALL_Use_Lb As String, ByVal Check_Lb As String) As Boolean


        If ALL_Use_Lb.IndexOf(":" & Check_Lb & ":") >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub Txtzk_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtzk.Validated
        ' Focus goes back to the discount box while its text fails the shared discount check.
        If Mdl_公共子程序.Check_TextBox_To_ZK(sender) = False Then
            sender.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The text goes through CInt, so non-numeric input is reported and refocused, and fractions
    ''' round to even: 2.5 becomes 2 and 3.5 becomes 4. Negative counts are rejected. An accepted
    ''' value rewrites the box and recomputes the remaining uses; for example, 10 entered with 3
    ''' used shows 7.
    ''' </summary>
    Private Sub Txtxfcs_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtxfcs.Validated
        Dim newval As Decimal
        Dim txtsender As TextBox = sender
        Try
            newval = CInt(txtsender.Text)
        Catch ex As Exception
            MsgBox("消费次数录入有误，请检查！", MsgBoxStyle.Critical)
            txtsender.Focus()
            Exit Sub
        End Try

        If newval < 0 Then
            MsgBox("消费次数有误，请检查！" & vbCrLf & vbCrLf & "消费次数:要求不能小于0，", MsgBoxStyle.Critical)
            txtsender.Focus()
        Else
            txtsender.Text = newval.ToString
            Me.txtxfcs_sy.Text = newval - CInt(Me.txtXfcs_AlreadyUse2.Text)
        End If
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Reverses Load_hyxx. Numeric fields whose text fails IsNumeric are stored as 0, and an
    ''' invalid last-sale date is stored as empty text.
    ''' </summary>
    Private Sub Write_xx_To_HY()

        HY.Hyxx.Hykh = OC_Str_Rules(Me.txthykh.Text)
        HY.Hyxx.StoreName = OC_Str_Rules(Me.cmbstorename.Text)
        HY.Hyxx.Xm = Me.TxTxm.Text
        ' The discount is converted implicitly from the text with no check here. Txtzk_Validated
        ' is what vets it.
        HY.Hyxx.Zk = Me.txtzk.Text
        HY.Hyxx.Zjh = Me.txtzjh.Text
        ' Builds a zero-padded birth text: 1990, 5, 3 gives "1990-05-03", and the Clear_Val
        ' defaults give "0000-00-00".
        HY.Hyxx.Sr_Disp = Me.NUDsr_year.Value.ToString("0000") & "-" & Me.NUDsr_month.Value.ToString("00") & "-" & Me.NUDsr_day.Value.ToString("00")
        HY.Hyxx.Sr_Year = Me.NUDsr_year.Value
        HY.Hyxx.Sr_Month = Me.NUDsr_month.Value
        HY.Hyxx.Sr_Day = Me.NUDsr_day.Value

        HY.Hyxx.Dh = Me.txtdh.Text
        HY.Hyxx.Sj = Me.txtsj.Text
        HY.Hyxx.Dz = Me.txtdz.Text
        HY.Hyxx.Email = Me.txtemail.Text

        HY.Hyxx.wxhy = IIf(Me.chkwxhy.Checked = True, "是", "否")
        HY.Hyxx.wxopenid = Me.txtwxopenid.Text
        HY.Hyxx.wxsession_key = Me.txtwxsession_key.Text
        HY.Hyxx.fwh_openid = Me.txtfwh_openid.Text
        HY.Hyxx.Qq = Me.txtqq.Text
        HY.Hyxx.Lb = Me.CmbLb.Text
        If Me.optrqlx_yangl.Checked = True Then
            HY.Hyxx.rqlx = "阳历"
        Else
            HY.Hyxx.rqlx = "农历"
        End If
        HY.Hyxx.Xx = Me.cmbxx.Text
        HY.Hyxx.Nj = Me.cmbnj.Text
        HY.Hyxx.Bj = Me.cmbbj.Text

        ' If neither password option is checked, Pass_Check_Mode keeps whatever it held before.
        If Me.optpass_dx.Checked = True Then
            HY.Hyxx.Pass_Check_Mode = HY.Hy_Pass_Check_Mode.Dx
        End If
        If Me.optpass_input.Checked = True Then
            HY.Hyxx.Pass_Check_Mode = HY.Hy_Pass_Check_Mode.Pass
        End If
        HY.Hyxx.Pass = Me.txtpass.Text
        HY.Hyxx.Stop_Flag = Me.chkstop.Checked
        HY.Hyxx.Noyh_Flag = Me.chknoyh.Checked
        If IsNumeric(Me.txtknye.Text) = True Then
            HY.Hyxx.Knye = Me.txtknye.Text
        Else
            HY.Hyxx.Knye = 0
        End If

        If IsNumeric(Me.txtJE_LsWfQk.Text) = True Then
            HY.Hyxx.JE_LsWfQk = txtJE_LsWfQk.Text
        Else
            HY.Hyxx.JE_LsWfQk = 0
        End If

        If IsNumeric(Me.txtJE_SjYe.Text) = True Then
            HY.Hyxx.JE_SjYe = txtJE_SjYe.Text
        Else
            HY.Hyxx.JE_SjYe = 0
        End If
        If IsNumeric(Me.txtJE_Allow_TzXf_Sx.Text) = True Then
            HY.Hyxx.JE_Allow_TzXf_Sx = txtJE_Allow_TzXf_Sx.Text
        Else
            HY.Hyxx.JE_Allow_TzXf_Sx = 0
        End If

        If IsNumeric(Me.txtJE_SyKyed.Text) = True Then
            HY.Hyxx.JE_SyKyed = txtJE_SyKyed.Text
        Else
            HY.Hyxx.JE_SyKyed = 0
        End If
        HY.Hyxx.Bz = Me.txtbz.Text

        HY.Hyxx.Creat_Rq = Me.DTPcreat_rq.Value
        If IsNumeric(Me.txtXfcs_AlreadyUse1.Text) = True Then
            HY.Hyxx.Xfcs_AlreadyUse = Me.txtXfcs_AlreadyUse1.Text
        Else
            HY.Hyxx.Xfcs_AlreadyUse = 0
        End If

        If IsDate(Me.txtnewsale_rq.Text) = True Then
            HY.Hyxx.NewSale_Rq = Me.txtnewsale_rq.Text
        Else
            HY.Hyxx.NewSale_Rq = ""
        End If

        If IsNumeric(Me.txtsaletotalje.Text) = True Then
            HY.Hyxx.SaleTotalJe = Me.txtsaletotalje.Text
        Else
            HY.Hyxx.SaleTotalJe = 0
        End If

        If IsNumeric(Me.txtMaxJe.Text) = True Then
            HY.Hyxx.MaxJe = Me.txtMaxJe.Text
        Else
            HY.Hyxx.MaxJe = 0
        End If


        HY.Hyxx.NoChg_flag = Me.chknochg.Checked

        If IsNumeric(Me.txtjfds.Text) = True Then
            HY.Hyxx.Jfds = Me.txtjfds.Text
        Else
            HY.Hyxx.Jfds = 0
        End If

        If IsNumeric(Me.txtljjf.Text) = True Then
            HY.Hyxx.Ljjf = Me.txtljjf.Text
        Else
            HY.Hyxx.Ljjf = 0
        End If

        HY.Hyxx.Xfcs_Flag = Me.chkxfcs.Checked

        If IsNumeric(Me.txtxfcs.Text) = True Then
            ' CDec followed by CInt rounds a fractional count to even, so "2.5" is stored as 2.
            HY.Hyxx.Xfcs = CInt(CDec(Me.txtxfcs.Text))
        Else
            HY.Hyxx.Xfcs = 0
        End If

        HY.Hyxx.Lsjs_xzzf_flag = Me.chkqtjsje_zf_xz.Checked
        HY.Hyxx.Lsjs_xzzf_bfb = Me.nudqtdjsje_zf_bfb_val.Value


        HY.Hyxx.Xfsj_Flag = Me.chkxfsj.Checked
        HY.Hyxx.Xfsj_Start = Me.DTPXfsj_Start.Value
        HY.Hyxx.Xfsj_End = Me.DTPXfsj_End.Value
        HY.Hyxx.Xgsp_Flag = Me.Chkxgsp.Checked

        ' Both restriction forms are reset first, so that only the currently chosen one (category
        ' string or goods list) is saved.
        HY.Hyxx.Xgsp_bkid = Nothing
        HY.Hyxx.Xgsp_splb = ""
        If Me.Chkxgsp.Checked = True Then

            If Me.Optxgsp_lb.Checked = True Then
                HY.Hyxx.Xgsp_splb = Creat_xgsp_lb_String()
            Else
                Dim _upindex As Integer
                _upindex = -1
                ' The bkid array grows one slot per kept row, and rows whose bkid is 0 are
                ' skipped. For example, rows with 5, 0 and 9 give {5, 9}. With no kept rows the
                ' array stays Nothing.
                For i = 0 To Me.DGV.Rows.Count - 1
                    If DGV.Rows(i).Cells("bkid").Value.ToString <> 0 Then
                        _upindex = _upindex + 1
                        ReDim Preserve HY.Hyxx.Xgsp_bkid(_upindex)
                        HY.Hyxx.Xgsp_bkid(_upindex) = DGV.Rows(i).Cells("bkid").Value
                    End If

                Next
                If _upindex = -1 Then
                    HY.Hyxx.Xgsp_bkid = Nothing
                End If
            End If
        End If
        HY.Hyxx.Tjr = Me.txttjr.Text

    End Sub


End Class
