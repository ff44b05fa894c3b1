' Handles the product-code entry box of the input control. When the box loses focus, the typed
' text is resolved to a product id. For 13-character codes on certain document types the code
' first tries SP.Check_Lib_Add, and if that fails it may offer to add the product. Once an id is
' found, product details are shown and default quantity, discount and return quantity are filled
' in before focus moves on or the entry is submitted through Btnok_Click. Already_Find_bkid holds
' the current product id and Ret_Input_Val(0) carries entry results; a lookup that returns several
' products takes a bulk path that asks once for quantity and discount.
Option Compare Text

Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg

Partial Public Class UC_input_key
    Inherits System.Windows.Forms.UserControl

    Private Sub Disp_spxx(ByVal bkid As Long)

        ' An id of zero clears every label and still raises Event_LostRetBkid, so listeners learn
        ' that no product is selected.
        If bkid = 0 Then
            lbspxx.Text = ""
            lbtxm.Text = ""
            lbmc.Text = ""
            lbdj.Text = ""
            lbkc.Text = ""
            lbjhzk.Text = ""
            lbzhjh.Text = ""
            RaiseEvent Event_LostRetBkid()
            Exit Sub
        End If
        Dim Ret_Spbh As String = "", Ret_mc As String = "", Ret_dw As String = "", Ret_dj As Decimal = 0,
            Ret_jhzk As Decimal = 0

        ' The lookup fills the ByRef outputs; on failure the labels show not-found, and unlike the
        ' zero case no event is raised.
        If SP.Get_Sp_txm_mc_dw_dj(bkid, Ret_Spbh, Ret_mc, Ret_dw, Ret_dj, Ret_jhzk) = False Then
            lbspxx.Text = "商品不存在！"
            lbtxm.Text = "商品不存在"
            lbmc.Text = ""
            lbdj.Text = ""
            lbkc.Text = ""
            lbjhzk.Text = ""
            lbzhjh.Text = ""
            Exit Sub
        End If
        ' An empty code leaves the labels cleared or unchanged and returns without updating the
        ' box or raising the event.
        If Ret_Spbh = "" Then

            Exit Sub
        End If
        txtbhtm.Text = Ret_Spbh
        ' This summary is a placeholder: both permission branches below overwrite it with the
        ' stock value or the *** mask.
        lbspxx.Text = Ret_Spbh & "，" & Ret_mc & Ret_dw & "，" & Ret_dj.ToString(LOA_Str_dj_xsd)

        ' Stock for warehouse CkName is shown only with the stock-view permission; otherwise both
        ' labels show *** followed by the unit.
        If OC_Check_Ygqx("查看商品库存", False, "") Then
            Dim Kc_Dec As Decimal = SP.Get_SP_KCSL(Already_Find_bkid, CkName)
            lbspxx.Text = Ret_Spbh & "，" & Ret_mc & "，" & Ret_dj.ToString(LOA_Str_dj_xsd) & "," & Kc_Dec.ToString(OC_format_Num) & Ret_dw
            lbkc.Text = Kc_Dec.ToString(OC_format_Num) & Ret_dw
        Else
            lbspxx.Text = Ret_Spbh & "，" & Ret_mc & "，" & Ret_dj.ToString(LOA_Str_dj_xsd) & ",***" & Ret_dw
            lbkc.Text = "***" & Ret_dw
        End If
        ' Purchase discount and last-purchase text need three things: the menu item checked, a
        ' wholesale or purchase document, and the purchase-price permission. With the menu
        ' unchecked the labels are hidden; if it is checked but the type or permission fails,
        ' their visibility is left as it was.
        If 显示进货折扣ToolStripMenuItem.Checked = True Then

            If DjType = YwDj_Type.Pf_zsd Or DjType = YwDj_Type.Pf_ydd _
                    Or DjType = YwDj_Type.Jh_zsd Or DjType = YwDj_Type.Jh_ydd Then
                If OC_Check_Ygqx("查看进货价", False, "") = True Then
                    lbzhjh.Visible = True
                    lbzhjh1.Visible = True
                    lbjhzk.Visible = True
                    lbjhzk1.Visible = True
                    lbspxx.Text += "," & "进货折扣:" & Ret_jhzk.ToString(LOA_Str_dj_xsd)
                    '取得最后一次进货信息
                    Dim jhxx As String = SP.Get_SpJh_LastOnetimes_Gys_Mc_Jhj_SL_Text(bkid)
                    If jhxx <> "" Then
                        lbspxx.Text += "【最后进货:" & jhxx & "】"
                    End If
                    lbzhjh.Visible = True
                    lbzhjh1.Visible = True
                    lbzhjh.Text = "【" & jhxx & "】"
                    lbjhzk.Visible = True
                    lbjhzk1.Visible = True

                    ' The same discount is shown with the percentage format here but with the
                    ' price format in lbspxx above.
                    lbjhzk.Text = Ret_jhzk.ToString(OC_format_ZK_Xsd_Per)
                End If
            End If
        Else
            lbzhjh.Visible = False
            lbzhjh1.Visible = False
            lbjhzk.Visible = False
            lbjhzk1.Visible = False
        End If

        lbtxm.Text = Ret_Spbh
        lbmc.Text = Ret_mc
        lbdj.Text = Ret_dj.ToString(LOA_Str_dj_xsd)

        ' The event fires only after all labels are updated, so handlers can read the new values.
        RaiseEvent Event_LostRetBkid()
    End Sub
    Private Sub TxtSpbh_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbhtm.LostFocus

        sender.BackColor = Color.White
        ' Labels are cleared first so that a stale product is not shown while the new text is
        ' resolved.
        lbspxx.Text = ""
        lbtxm.Text = ""
        lbmc.Text = ""
        lbdj.Text = ""
        lbkc.Text = ""
        lbjhzk.Text = ""
        lbzhjh.Text = ""
        Dim Ret_Spbh As String = "", Ret_mc As String = "", Ret_dw As String = "", Ret_dj As Decimal = 0,
            Ret_jhzk As Decimal = 0
        ' Focus moves ahead before the lookup; later steps may move it again depending on the
        ' outcome.
        If Txtsl.Visible = True And ChkDefault_sl.Checked = False Then
            Txtsl.Focus()
        ElseIf txtzk.Visible = True And ChkDefault_zk.Checked = False Then
            txtzk.Focus()
        Else
            Btnok.Focus()
        End If
        ' An empty box resets the current id and leaves a single Ret_Input_Val entry with Bkid 0,
        ' so Txtbhtm_KeyDown sees no product.
        If txtbhtm.Text = "" Then
            Already_Find_bkid = 0
            ReDim Ret_Input_Val(0)
            Ret_Input_Val(0).Bkid = 0
            End_in_OnMouseClickput_OnKeyDown(False)

            Exit Sub
        End If
        Dim Find_Lib As Long
        ' Return value -1 means the search gave nothing and 0 means it returned a zero id; both go
        ' to the fallback and add-product handling. A result of 1 means products were already
        ' chosen by Select_Ret_mult_sp, so it falls through to the display step.
        Select Case Spbh_key13_proc("like")
            Case -1, 0

                ' For a 13-character code on a document type whose matching LOC_Int_lib_down_*
                ' setting is 1, SP.Check_Lib_Add is tried. A nonzero result becomes the current id
                ' and skips all add-product prompts.
                If txtbhtm.Text.ToUpper.Length = 13 Then
                    If ((DjType = YwDj_Type.Jh_zsd Or DjType = YwDj_Type.Jh_ydd Or DjType = YwDj_Type.jh_cjtzd) And
                            LOC_Int_lib_down_jh = 1 _
                            Or (DjType = YwDj_Type.Pd_zsd Or DjType = YwDj_Type.Pd_ydd) And LOC_Int_lib_down_pd = 1 _
                            Or (DjType = YwDj_Type.Pf_zsd Or DjType = YwDj_Type.Pf_ydd Or DjType = YwDj_Type.Pf_cjtzd) And
                            LOC_Int_lib_down_pf = 1 _
                            Or (DjType = YwDj_Type.Db_zsd Or DjType = YwDj_Type.Db_ydd) And LOC_Int_lib_down_db = 1 _
                            Or DjType = YwDj_Type.Sjyd And LOC_Int_lib_down_sjyd = 1
                            ) Then
                        '在库中未查到，则在云库中查找,不超期
                        Find_Lib = SP.Check_Lib_Add(txtbhtm.Text, False, True) '检查条码在本地库中是否存在
                        If Find_Lib <> 0 Then '若存在，则返回ｂｋｉｄ
                            Already_Find_bkid = Find_Lib
                            Exit Select
                        End If
                    End If
                End If
                ' Adding a product is offered only with the add permission and when the document
                ' type is listed in LOC_Str_Ywdj_Input_NoFind_NewAdd.
                If OC_Check_Ygqx("增加商品", False, "") = True And _
                                        LOC_Str_Ywdj_Input_NoFind_NewAdd.Contains(DjType) = True Then

                    If MessageBox.Show("商品不存在，是否要添加新商品？", "添加商品", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        lbspxx.Text = "商品不存在！"
                        ' The not-found setting decides whether the typed text is discarded (0) or
                        ' kept selected for correction (1).
                        If Loc_int_input_text_no_find_save_text = 0 Then '0不保存，1保存
                            txtbhtm.Text = ""
                        Else
                            '1保存则将文本选中
                            txtbhtm.SelectAll()
                        End If

                        txtbhtm.Focus()
                        Exit Sub
                    End If
                    ' Setting 0 opens the full product-add window with the typed text and returns
                    ' without displaying anything; any other value goes to the quick-add dialog at
                    ' a100.
                    If LOC_Int_Doc_Yw_NewAdd_Simp = 0 Then
                        Dim text1 As String = txtbhtm.Text
                        txtbhtm.Text = ""
                        Already_Find_bkid = 0
                        Dim newsp As New Class_SP
                        Dim win As FrmDOC
                        win = newsp.OPEN_window_SP_Add(False, text1, True)

                        win.Focus()

                        txtbhtm.Text = text1

                        Exit Sub
                    Else
                        Already_Find_bkid = 0
                        GoTo a100
                    End If
                Else
                    ' Without the add permission, or for unlisted types, a not-found prompt is
                    ' shown and bhtm_get_focus_flag is set.
                    Already_Find_bkid = 0
                    Dim win As New frmprompt_nosp
                    win.lbtext.Text = "查不到该商品，请检查编码输入是否有误!"
                    win.ShowDialog()
                    win.Dispose()
                    If Loc_int_input_text_no_find_save_text = 0 Then '0不保存，1保存
                        txtbhtm.Text = ""
                    Else
                        '1保存则将文本选中
                        txtbhtm.SelectAll()
                    End If
                    bhtm_get_focus_flag = True
                    Exit Sub
                End If

            Case 1

        End Select
        ' Disp_spxx shows details, then spbh_Get_Val replaces the box text with the stored barcode
        ' and fills defaults, possibly submitting immediately.
        Disp_spxx(Already_Find_bkid)
        spbh_Get_Val()
        ' A zero id here, for example from a bulk selection that reset it, clears the box and
        ' returns focus for the next entry.
        If Already_Find_bkid <> 0 Then
            If Txtsl.Visible = True And ChkDefault_sl.Checked = False Then
                Txtsl.Focus()
            ElseIf txtzk.Visible = True And ChkDefault_zk.Checked = False Then
                txtzk.Focus()
            Else
                Btnok.Focus()
            End If
            RaiseEvent Event_LostRetBkid()
        Else
            txtbhtm.Text = ""
            txtbhtm.Focus()
        End If
        Exit Sub
a100:
        Dim Mult_Sp_SL_Ret_Inpt_Val() As _Ret_Input_Val = Nothing
        ' The quick-add dialog receives the document type, unit, typed text, warehouse, and
        ' whether the discount and remark panels are visible.
        Dim Win_doc_yw_newadd = New frmdoc_yw_newadd(DjType, Dwbh, txtbhtm.Text, CkName, PanZk.Visible, Panspbz.Visible)
        Dim Dlg_Ret As Windows.Forms.DialogResult = Win_doc_yw_newadd.ShowDialog
        Win_doc_yw_newadd.Dispose()
        If Dlg_Ret <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        Else
            ' After OK, Ret_Input_Val(0) is read as the dialog's result; a zero Bkid means no
            ' product was produced and nothing is submitted.
            Already_Find_bkid = Ret_Input_Val(0).Bkid
            If Ret_Input_Val(0).Bkid = 0 Then
                Already_Find_bkid = 0
                Exit Sub
            End If
            ' The returned fields are copied into the input boxes, then Btnok_Click submits them
            ' as if confirm had been pressed.
            txtbhtm.Text = Ret_Input_Val(0).Sou_Text
            Txtsl.Text = Ret_Input_Val(0).sl.ToString
            txtzk.Text = Ret_Input_Val(0).Zk.ToString(OC_format_ZK_Xsd)
            txtbz.Text = Ret_Input_Val(0).Bz.ToString
            Call Btnok_Click(Me, Nothing)

        End If
    End Sub

    Private Sub Txtbhtm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbhtm.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            ' Enter or Down does nothing while the box is empty and no product is held; otherwise
            ' focus goes to the first editable field. This needs Ret_Input_Val to have at least
            ' one element.
            If Ret_Input_Val(0).Bkid = 0 And txtbhtm.Text = "" Then
            Else
                If Txtsl.Visible = True And ChkDefault_sl.Checked = False Then
                    Txtsl.Focus()
                ElseIf txtzk.Visible = True And ChkDefault_zk.Checked = False Then
                    txtzk.Focus()
                Else
                    Btnok.Focus()
                End If
            End If
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Find_Mode is passed unchanged to Select_Simp_sp. The function returns -1 for no result, 0
    ''' for an empty box or a zero first id, and 1 when ids were handed to Select_Ret_mult_sp.
    ''' </summary>
    Private Function Spbh_key13_proc(ByVal Find_Mode As String) As Integer
        ' The id is cleared first so that a failed search never leaves the previous product
        ' selected.
        Already_Find_bkid = 0 '找条码的时候，开始时需清空字段中的ＢＫＩＤ
        If txtbhtm.Text = "" Then Return 0
        Dim Ret_Vector As Long() = Select_Simp_sp("多选", txtbhtm.Text, CkName, "", False, Find_Mode)

        If IsNothing(Ret_Vector) = True Then
            Return -1
        ElseIf Ret_Vector(0) = 0 Then
            Return 0
        Else
            Select_Ret_mult_sp(Ret_Vector)
            ' With more than one id, the bulk path has already submitted them, so the box and id
            ' are reset; a single id stays as set by Select_Ret_mult_sp.
            If Ret_Vector.GetUpperBound(0) > 0 Then
                txtbhtm.Text = ""
                Already_Find_bkid = 0
            End If
            Return 1
        End If
    End Function

    Private Sub spbh_Get_Val()
        ' The box text is replaced by the stored barcode of the current id, which is empty when
        ' the id is 0, so the later checks depend on this read.
        txtbhtm.Text = SP.Sp_Read_Txm(Already_Find_bkid)

        ' In return mode the returnable quantity comes from the customer or supplier history for
        ' unit Dwbh, depending on the document type; other types show 0. lbthsl keeps the raw
        ' value that Txtsl_KeyDown parses.
        If (Th_Flag = True And txtbhtm.Text <> "") Then
            Dim this_kh_Th_Sl As Decimal
            Select Case DjType
                Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                    this_kh_Th_Sl = SP.Get_kh_ThSl(Already_Find_bkid, Dwbh)
                Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                    this_kh_Th_Sl = SP.Get_Gys_ThSL(Already_Find_bkid, Dwbh)
            End Select
            lbthsl.Text = this_kh_Th_Sl.ToString
            lbthsl_DispText.Text = "当前可退数量:" & this_kh_Th_Sl.ToString(OC_format_Num)
            Panthsl.Visible = True
        End If
        If PanZk.Visible = True Then
            If ChkDefault_zk.Checked = False Then
                Dim Dec_zk As Decimal = Get_zk()
                ' In price mode the discount becomes a price: a price of 20 with Get_zk returning
                ' 0.85 fills 17; otherwise the discount factor itself is shown.
                If 折扣录入方式单价方式ToolStripMenuItem.Checked = True Then


                    txtzk.Text = (SP.Get_Sp_Dj(Already_Find_bkid) * Dec_zk).ToString(LOA_Str_dj_xsd)
                Else
                    txtzk.Text = Dec_zk.ToString(OC_format_ZK_Xsd)
                End If
            End If
        End If
        If Set_Th_Flag Then
            Set_Windows_Heigh()
        End If

        txtbzbh.Text = ""
        ' For stocktaking documents the quantity defaults to current stock in CkName, so the user
        ' only corrects differences.
        If ChkDefault_sl.Checked = False Then
            Select Case DjType
                Case YwDj_Type.Pd_zsd, YwDj_Type.Pd_ydd
                    Txtsl.Text = SP.Get_SP_KCSL(Already_Find_bkid, CkName)
                Case Else
            End Select
            If Txtsl.Visible Then
                Txtsl.Focus()
            Else
                txtzk.Focus()
            End If

        Else
            ' With quantity fixed by default, focus goes to the first field still needing input;
            ' if none does, the entry is submitted at once.
            If PanZk.Visible = True And ChkDefault_zk.Checked = False And txtzk.Enabled = True Then
                txtzk.Focus()
                txtzk.Focus()
            ElseIf Panbzbh.Visible Then
                txtbzbh.Focus()
            ElseIf Panspbz.Visible = True And ChkDefault_bz.Checked = False Then
                txtbz.Focus()
            Else
                Dim e As New EventArgs()
                Call Btnok_Click(Btnok, e)
            End If
        End If
    End Sub


    Private Sub Txtsl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtsl.KeyDown
        ' Quantity and returnable quantity are parsed with fallback to 0 for non-numeric text;
        ' then focus follows the same chain as spbh_Get_Val, submitting when no further field
        ' needs input.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Th_Flag = True Then
                Dim kh_thsl As Decimal
                Dim this_th_sl As Decimal
                Try
                    kh_thsl = CDec(lbthsl.Text)
                Catch ex As Exception
                    kh_thsl = 0
                End Try
                Try
                    this_th_sl = CDec(Txtsl.Text)
                Catch ex As Exception
                    this_th_sl = 0
                End Try


            End If
            If PanZk.Visible = True And ChkDefault_zk.Checked = False _
                    And txtzk.Enabled = True Then
                txtzk.Focus()
            ElseIf Panbzbh.Visible Then
                txtbzbh.Focus()
            ElseIf Panspbz.Visible = True And ChkDefault_bz.Checked = False Then
                txtbz.Focus()
            Else
                If LOC_int_uc_input_key_autoenter = 1 Then
                    Call Btnok_Click(Me, Nothing)

                Else
                    Call Btnok_Click(Me, Nothing)

                End If

            End If

            Exit Sub
        End If
        ' Up returns to the code box so the product can be changed.
        If e.KeyCode = Keys.Up Then
            txtbhtm.Focus()
            Exit Sub
        End If


    End Sub
    Private Sub my_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not IsNothing(e) Then
            ' F3 opens the same multi-select search as the search button.
            If e.KeyCode = Keys.F3 Then
                _btnselect()
            End If
        End If
        Exit Sub
    End Sub


    Private Sub BtnSelect_spbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_spbh.Click
        _btnselect()
    End Sub
    ''' <summary>
    ''' Opens the search window in multi-select mode; on OK the chosen ids go to Select_Ret_mult_sp,
    ''' and the window is disposed either way.
    ''' </summary>
    Public Sub _btnselect()
        Dim fm_Find = New frmDoc_Find
        fm_Find.Set_Window_Work_State("多选")
        fm_Find.WindowState = FormWindowState.Normal
        If fm_Find.ShowDialog = Windows.Forms.DialogResult.OK Then
            Select_Ret_mult_sp(fm_Find.Select_SP_2)

        End If
        fm_Find.Dispose()

    End Sub

    Private Sub Select_Ret_mult_sp(ByVal ret_bkid() As Long)
        Dim JHj_ret_Vector() As Decimal

        Dim Sl_validate_Flag As Boolean

        '2 验证数量有效性
        Dim Sl As String = ""
        Dim MX As Integer
        Dim Temp_SL As New Decimal(0)
        '选择了一个商品
        If ret_bkid.GetUpperBound(0) = 0 Then
            Already_Find_bkid = ret_bkid(0)


            spbh_Get_Val()
            Disp_spxx(Already_Find_bkid)
            If Txtsl.Visible = True And ChkDefault_sl.Checked = False Then
                Txtsl.Focus()
            ElseIf txtzk.Visible = True And ChkDefault_zk.Checked = False Then
                txtzk.Focus()
            ElseIf txtbzbh.Visible = True Then
                txtbzbh.Focus()
            Else
                Btnok.Focus()
            End If

        Else
            ' The quantity prompt wording depends on the document type; the two LSHD cases use a
            ' fixed quantity of 1 without asking.
            Select Case DjType
                Case YwDj_Type.Sjyd
                    Sl = InputBox("录入预订数:", "录入预订数量")
                Case YwDj_Type.Pd_zsd
                    Sl = InputBox("录入盘点数:", "录入盘点数量")
                Case YwDj_Type.Bs_zsd
                    Sl = InputBox("录入报损数:", "录入报损数量")
                Case YwDj_Type.By_zsd
                    Sl = InputBox("录入报溢数:", "录入报溢数量")
                Case YwDj_Type.Db_zsd
                    Sl = InputBox("录入调拨数:", "录入调拨数量")
                Case YwDj_Type.Zc_zsd
                    Sl = InputBox("录入转仓数:", "录入转仓数量")
                Case LSHD.DPZK, LSHD.RXSPZH
                    Sl = "1"
                Case Else
                    Sl = InputBox("录入数量:", "录入数量", "1")

            End Select

            ' A cancelled or non-numeric quantity abandons the whole bulk entry without adding
            ' anything.
            If IsNumeric(Sl) = False Then
                Exit Sub
            End If

            ' One quantity applies to every id, so selecting 3 products and entering 2 gives {2,
            ' 2, 2}.
            Dim this_sl_array(ret_bkid.GetUpperBound(0)) As Decimal
            For MX = 0 To ret_bkid.GetUpperBound(0)
                this_sl_array(MX) = CDec(Sl)
            Next
            Dim this_zk As String = ""
            Dim zk As Decimal
            Sl_validate_Flag = False
            Dim this_zk_array(ret_bkid.GetUpperBound(0)) As Decimal
            Select Case DjType
                Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd, YwDj_Type.Pf_ydd _
                        , YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd _
                        , YwDj_Type.Jh_ydd
                    ' For wholesale and purchase types the discount prompt repeats until the input
                    ' is empty, numeric and accepted by Check_Zk_validate_Flag. Empty input keeps
                    ' the zero-filled array and a False flag so the product defaults apply.
                    Do While 1 = 1
                        this_zk = ""
                        this_zk = InputBox("录入折扣:" & vbCrLf & vbCrLf & "如果不录入则会使用商品档案中的默认折扣", "录入折扣")
                        If this_zk = "" Then
                            Exit Do
                        Else
                            If Not IsNumeric(this_zk) Then
                                MessageBox.Show("录入的折扣值不对，要求是数字！")
                                Continue Do
                            Else
                                zk = CDec(this_zk)
                                If Check_Zk_validate_Flag(zk) = False Then
                                    Continue Do
                                End If
                                Sl_validate_Flag = True
                                For MX = 0 To this_zk_array.GetUpperBound(0)
                                    this_zk_array(MX) = zk
                                Next
                            End If
                            Exit Do
                        End If
                    Loop

                Case Else

            End Select

            ReDim JHj_ret_Vector(ret_bkid.GetUpperBound(0))

            ' All selected ids are submitted together, with the flag True only when a discount was
            ' entered.
            Mult_Sp_RetInputVal("bkid", ret_bkid, Nothing, this_sl_array, Sl_validate_Flag, this_zk_array)

            ' Afterwards the entry state is reset to no product, so the next keystroke starts a
            ' fresh entry.
            txtbhtm.Text = ""
            Call End_in_OnMouseClickput_OnKeyDown(True)
            ReDim Ret_Input_Val(0)
            Ret_Input_Val(0).Bkid = 0
            Exit Sub
        End If
    End Sub


End Class
