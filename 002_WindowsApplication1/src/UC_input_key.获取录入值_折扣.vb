' Collects one product line (product id, quantity, unit price, discount, package code, remark)
' from this input panel into Ret_Input_Val, either singly through the OK button or in bulk from
' caller-supplied arrays of ids or barcodes. Get_Input_Val checks the id it is given, stores it in
' Already_Find_bkid and fills the staging record Ret_Input_Val_TempSave from the text boxes, and
' Btnok_Click and Mult_Sp_RetInputVal then copy that record out. Get_zk picks a discount from the
' checked discount-source menu item and the document type in DjType, reading the product from
' Already_Find_bkid, so that field must be set before it is called. The menu handlers keep each
' group of choices mutually exclusive and save them with write_gsxx_simp_para, and the key
' handlers move focus between the fields. Option Compare Text makes the string comparisons in this
' file, including Select Case on labels, case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyYgxx

Partial Public Class UC_input_key
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Batch entry that runs every element of Ret_bkid through Get_Input_Val. Ret_SL must be at
    ''' least as long as Ret_bkid, as must Ret_Txm in barcode mode and Ret_zk when Have_zk_Flag is
    ''' set. Ret_bkid is an array, so the ids resolved from barcodes are written into the caller's
    ''' array.
    ''' </summary>
    Private Sub Mult_Sp_RetInputVal(ByVal InputValType As String, ByVal Ret_bkid() As Long, ByVal Ret_Txm() As String, ByVal Ret_SL() As Decimal, ByVal Have_zk_Flag As Boolean, ByVal Ret_zk() As Decimal)


        ' Panel and checkbox states are captured here so that the changes made during the batch
        ' can be put back afterwards.
        Dim loc_panZk_visible As Boolean = PanZk.Visible
        Dim LOC_ChkDefault_zk As Boolean = ChkDefault_zk.Checked
        Dim LOC_Panbzbh As Boolean = Panbzbh.Visible
        Dim Loc_Panspbz As Boolean = Panspbz.Visible
        Dim Loc_ChkDefault_bz As Boolean = ChkDefault_bz.Checked


        ' With the default-remark box off, the remark panel is hidden for the batch, so
        ' Get_Input_Val stores an empty remark for every item instead of the text currently in
        ' txtbz.
        If Loc_ChkDefault_bz = False Then
            Panspbz.Visible = False
        End If

        ' One output slot is created for each input id, so the result stays index-aligned with the
        ' input arrays even when some items fail.
        ReDim Ret_Input_Val(Ret_bkid.GetUpperBound(0))
        For i As Integer = 0 To Ret_bkid.GetUpperBound(0)
            Select Case InputValType
                ' In barcode mode each barcode is resolved to an exact-match id. An id of 0 means
                ' no product was found, and the jump to next_i records only the source text for
                ' that slot.
                Case "条形码"
                    txtbhtm.Text = Ret_Txm(i)
                    Ret_bkid(i) = MDL_业务单据表格.Get_bkid_simp_From_Txm(Ret_Txm(i), "=", False)
                    If Ret_bkid(i) = 0 Then
                        GoTo next_i
                    End If
                Case Else
                    ' In id mode the barcode is shown in txtbhtm, so Sou_Text ends up holding the
                    ' barcode rather than the id.
                    txtbhtm.Text = SP.Sp_Read_Txm(Ret_bkid(i))
            End Select

            ' Get_Input_Val validates the id and fills the staging record from the panel. Quantity
            ' and price are then taken from Ret_SL and SP instead, so Txtsl only matters for the
            ' over-return check inside Get_Input_Val.
            If Get_Input_Val(Ret_bkid(i)) Then
                Ret_Input_Val(i).Bkid = Ret_Input_Val_TempSave.Bkid
                Ret_Input_Val(i).sl = Ret_SL(i)
                Ret_Input_Val(i).Dj = SP.Get_Sp_Dj(Ret_bkid(i))
                ' A discount supplied by the caller takes priority. Otherwise it is looked up per
                ' item, but only when the discount panel is visible and the default-discount box
                ' is off.
                If Have_zk_Flag Then
                    Ret_Input_Val(i).Zk = Ret_zk(i)
                Else
                    If ChkDefault_zk.Checked = False And PanZk.Visible Then
                        ' Get_zk reads Already_Find_bkid, so it must point at this item before the
                        ' call.
                        Already_Find_bkid = Ret_Input_Val(i).Bkid
                        ' The discount is shown in txtzk and parsed back, so the stored value is
                        ' rounded to the display format. It is then clamped to the range 0 to
                        ' LOA_Sng_Zk_Max_Val, for example a max of 1 turns 1.2 into 1.
                        txtzk.Text = Get_zk.ToString(OC_format_ZK_Xsd)
                        If IsNumeric(txtzk.Text) Then

                            Ret_Input_Val(i).Zk = CDec(txtzk.Text)
                            If Ret_Input_Val(i).Zk < 0 Then
                                Ret_Input_Val(i).Zk = 0
                            End If
                            If Ret_Input_Val(i).Zk > LOA_Sng_Zk_Max_Val Then
                                Ret_Input_Val(i).Zk = LOA_Sng_Zk_Max_Val
                            End If
                        End If
                    Else
                        ' A multiplier of 1 means full price, because the discount is later
                        ' multiplied by the unit price in 零售折扣ToolStripMenuItem_Click.
                        Ret_Input_Val(i).Zk = 1
                    End If
                End If
                ' Only the remark is copied from the staging record. The package code is not
                ' copied in batch mode.
                Ret_Input_Val(i).Bz = Ret_Input_Val_TempSave.Bz
                Ret_Input_Val(i).Sou_Text = txtbhtm.Text


            Else
' Reached both by the jump for an unresolved barcode and when Get_Input_Val fails. The slot then
' carries only the text that was shown for that entry.
next_i:
                Ret_Input_Val(i).Sou_Text = txtbhtm.Text
            End If
        Next

        ' The panel visibility is restored, and the default-quantity box is cleared once the batch
        ' is finished.
        PanZk.Visible = loc_panZk_visible
        Panbzbh.Visible = LOC_Panbzbh
        Panspbz.Visible = Loc_Panspbz
        ChkDefault_sl.Checked = False

    End Sub
    ''' <summary>
    ''' 获取折扣名称，并根据折扣名称获取相应折扣值的公用函数
    ''' </summary>
    ''' <returns>返回商品零售折扣</returns>
    ''' <remarks></remarks>
    Public Function Get_zk() As Decimal
        ' The menu items are tested in a fixed order, so if several are checked the last one
        ' tested wins. If none is checked, the name stays empty and is passed to SP.Get_Sp_zk as
        ' it is.
        Dim zk_Name As String = ""
        If 会员折扣ToolStripMenuItem.Checked Then
            zk_Name = "会员折扣"
        End If
        If 进货折扣ToolStripMenuItem.Checked Then
            zk_Name = "进货折扣"
        End If
        If 零售折扣ToolStripMenuItem.Checked Then
            zk_Name = "零售折扣"
        End If
        If 批发折扣1ToolStripMenuItem.Checked Then
            zk_Name = "批发折扣1"
        End If
        If 批发折扣2ToolStripMenuItem.Checked Then
            zk_Name = "批发折扣2"
        End If
        If 批发折扣3ToolStripMenuItem.Checked Then
            zk_Name = "批发折扣3"
        End If
        If 批发折扣4ToolStripMenuItem.Checked Then
            zk_Name = "批发折扣4"
        End If

        If 按客户信息中设定的定价方式ToolStripMenuItem.Checked Then
            zk_Name = "按客户信息中设定的定价方式"
        End If
        Dim ret_val As Decimal = 0
        Select Case DjType
            ' For wholesale documents with customer-based pricing and Dj_Val_Yxjy = "是", the
            ' customer discount for Dwbh is tried first, using "批发折扣1" when Dj_Val_type is blank.
            ' A nonzero result returns at once and skips the txtzk masking step below.
            Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                If zk_Name = "按客户信息中设定的定价方式" Then
                    If Dj_Val_Yxjy = "是" Then
                        If Dj_Val_type <> "" Then
                            ret_val = SP.Get_kh_zk(Already_Find_bkid, Dwbh, Dj_Val_type)
                        Else
                            ret_val = SP.Get_kh_zk(Already_Find_bkid, Dwbh, "批发折扣1")
                        End If
                        If ret_val <> 0 Then
                            Return ret_val
                        End If

                    End If
                    ' A customer discount of zero counts as none, and the product discount named
                    ' by Dj_Val_type is used instead.
                    ret_val = SP.Get_Sp_zk(Already_Find_bkid, Dj_Val_type)
                Else
                    ret_val = SP.Get_Sp_zk(Already_Find_bkid, zk_Name)
                End If
                ' The purchase discount is masked with * unless the user holds the "查看进货价"
                ' permission.
                If zk_Name = "进货折扣" Then
                    If OC_Check_Ygqx("查看进货价", False, "") = False Then
                        txtzk.PasswordChar = "*"
                    Else
                        txtzk.PasswordChar = ""
                    End If
                Else
                    txtzk.PasswordChar = ""


                End If
            Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd '"进货单"  
                ' For purchase documents the box is masked without that permission whatever the
                ' discount source. This branch never clears the mask.
                If OC_Check_Ygqx("查看进货价", False, "") = False Then
                    txtzk.PasswordChar = "*"
                End If

                ' The remembered discount for supplier Dwbh is preferred when that option is on.
                ' Zero means nothing is remembered, and the product's own discount is used
                ' instead.
                If 优先使用记忆的上次进货折扣ToolStripMenuItem.Checked Then

                    ret_val = SP.Get_Gys_zk(Already_Find_bkid, Dwbh, zk_Name)
                    If ret_val <> 0 Then
                        Return ret_val
                    End If
                End If
                ret_val = SP.Get_Sp_zk(Already_Find_bkid, zk_Name)
            Case Else
                ret_val = SP.Get_Sp_zk(Already_Find_bkid, zk_Name)
        End Select

        Return ret_val
    End Function
    ''' <summary>
    ''' Returns the returnable quantity only while Th_Flag is set. The lookup uses the text in
    ''' txtbhtm and Dwbh by document name, and any other document type gives 0.
    ''' </summary>
    Private Function Get_Th_SL(ByVal Bkid As Long) As Decimal
        If Th_Flag = False Then
            Return 0
        End If
        Select Case DjType
            Case "批发单"
                Return SP.Get_kh_ThSl(txtbhtm.Text, Dwbh)
            Case "进货单"
                Return SP.Get_Gys_ThSL(txtbhtm.Text, Dwbh)
            Case Else
                Return 0
        End Select
    End Function
    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click, Button1.Click
        ' If text was typed but no product was resolved, an exact single-choice search runs in
        ' warehouse CkName. Nothing brings up a not-found prompt, and a first id of 0 leaves
        ' without a message.
        If txtbhtm.Text <> "" And Already_Find_bkid = 0 Then
            Dim tmpBkid() As Long
            tmpBkid = MDL_业务单据表格.Select_Simp_sp("单选", txtbhtm.Text, CkName, "", False, "=")
            If IsNothing(tmpBkid) Then
                Dim frm As New frmprompt_nosp
                frm.lbtext.Text = "查不到该商品，请检查编码输入是否有误!"
                frm.ShowDialog()
                Exit Sub
            Else
                If tmpBkid(0) <> 0 Then
                    Already_Find_bkid = tmpBkid(0)
                Else
                    Exit Sub
                End If
            End If
        End If
        ' On success the staging record becomes the single result. Sou_Text here is the id as
        ' text, set by Get_Input_Val, not the typed code.
        If Get_Input_Val(Already_Find_bkid) Then
            ReDim Ret_Input_Val(0)
            Ret_Input_Val(0).Bkid = Ret_Input_Val_TempSave.Bkid
            Ret_Input_Val(0).sl = Ret_Input_Val_TempSave.sl
            Ret_Input_Val(0).Dj = Ret_Input_Val_TempSave.Dj
            Ret_Input_Val(0).Zk = Ret_Input_Val_TempSave.Zk
            Ret_Input_Val(0).Bz = Ret_Input_Val_TempSave.Bz
            Ret_Input_Val(0).Bzbh = Ret_Input_Val_TempSave.Bzbh
            Ret_Input_Val(0).Sou_Text = Ret_Input_Val_TempSave.Sou_Text
            txtbhtm.Text = ""
            Already_Find_bkid = 0
            ' Raises the control's KeyDown event to the host as the "entry done" signal, then
            ' clears the inputs for the next product.
            End_in_OnMouseClickput_OnKeyDown(True)
        End If

    End Sub
#Region "获取录入的值文本信息"
    ''' <summary>
    ''' Validates the id in the order existence, quantity, return limit, then fills the staging
    ''' record from the visible panels. It returns False, after moving focus to the field to
    ''' correct, when any step fails or the user declines.
    ''' </summary>
    Private Function Get_Input_Val(ByVal bkid As Long) As Boolean
        Already_Find_bkid = bkid
        ' An id of 0 only warns the user when something was typed. An empty box fails silently.
        If Already_Find_bkid = 0 Then

            If txtbhtm.Text <> "" Then
                Hide_LBthsl()
                MsgBox("请先录入正确的条码、书号！")
                txtbhtm.Focus()
            End If
            Return False
        End If

        ' Sou_Text holds the id as text. Mult_Sp_RetInputVal ignores it and takes txtbhtm instead.
        Ret_Input_Val_TempSave.Sou_Text = Already_Find_bkid.ToString


        Dim tmpSp As New Class_SP
        If tmpSp.is_Exist_bkid(Already_Find_bkid) = False Then
            MessageBox.Show("您录入的商品 不存在，请检查！", "找不到商品", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Already_Find_bkid = 0
            txtbhtm.Focus()
            Return False
        End If
        Ret_Input_Val_TempSave.Bkid = Already_Find_bkid
        ' A quantity that is not numeric becomes 0 rather than failing.
        If IsNumeric(Txtsl.Text) Then
            Ret_Input_Val_TempSave.sl = CDec(Txtsl.Text)
        Else
            Ret_Input_Val_TempSave.sl = 0
        End If
        If Th_Flag Then
            ' lbthsl holds the returnable quantity. Hide_LBthsl sets it to "0", so it still parses
            ' when the return panel is hidden.
            If Ret_Input_Val_TempSave.sl > CDec(lbthsl.Text) Then
                Select Case DjType
                    Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd '"批发单"
                        ' The warning only appears when the matching over-return setting is 1. No
                        ' is the default button, so pressing Enter keeps the user on the quantity
                        ' field.
                        If Loc_int_input_SlUpThSL_Prompt_pfd = 1 Then
                            If MsgBox("您录入的退货数超出了商品的可退货数，是否要继续？", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                                Txtsl.Focus()
                                Return False
                            End If
                        End If
                    Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd '"进货单"
                        If Loc_int_input_SlUpThSL_Prompt_jhd = 1 Then
                            ' For purchase returns the prompt also lists the suppliers that
                            ' delivered this product, with their discount and total quantity.
                            Dim tmpstr As String = SP.Get_SpJh_ALLGys_Mc_Jhj_SL_Text(Already_Find_bkid)
                            If tmpstr = "" Then
                                tmpstr = "此商品没有采购记录！"
                            End If
                            If MsgBox("您录入的退货数超出了商品的可退货数，是否要继续？" & IIf(tmpstr <> "", vbNewLine & vbNewLine & "进货过的供应商(名称，折扣，累计数量）:" & vbNewLine & tmpstr, ""), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                                Txtsl.Focus()
                                Return False
                            End If

                        End If
                End Select
            End If

        End If
        Ret_Input_Val_TempSave.Dj = SP.Get_Sp_Dj(Already_Find_bkid)
        If PanZk.Visible Then
            If IsNumeric(txtzk.Text) Then
                ' In unit-price mode the typed value is a price, and it is turned into a ratio.
                ' For example, typed 15 against a price of 20 gives 0.75. A product price of 0
                ' falls back to 1 to avoid dividing by zero.
                If 折扣录入方式单价方式ToolStripMenuItem.Checked Then
                    If Ret_Input_Val_TempSave.Dj <> 0 Then
                        Ret_Input_Val_TempSave.Zk = CDec((CDec(txtzk.Text) / Ret_Input_Val_TempSave.Dj).ToString(OC_format_ZK_Xsd))
                    Else
                        Ret_Input_Val_TempSave.Zk = 1
                    End If
                Else
                    Ret_Input_Val_TempSave.Zk = CDec(txtzk.Text)
                End If
            Else
                Ret_Input_Val_TempSave.Zk = 1
            End If
        Else
            Ret_Input_Val_TempSave.Zk = 1
        End If
        ' Hidden panels store empty strings, which is how Mult_Sp_RetInputVal suppresses remarks
        ' by hiding Panspbz.
        If Panbzbh.Visible Then
            Ret_Input_Val_TempSave.Bzbh = txtbzbh.Text
        Else
            Ret_Input_Val_TempSave.Bzbh = ""
        End If
        If Panspbz.Visible Then
            Ret_Input_Val_TempSave.Bz = txtbz.Text
        Else
            Ret_Input_Val_TempSave.Bz = ""
        End If
        Return True
    End Function
#End Region
    ''' <summary>
    ''' These helpers raise the base KeyDown or MouseClick event with Nothing as arguments, so the
    ''' host is notified without a real key or mouse event.
    ''' </summary>
    Private Sub End_in_OnMouseClickput_OnKeyDown_NoFocus()
        MyBase.OnKeyDown(Nothing)
    End Sub
    Private Sub End_in_OnMouseClickput_OnKeyDown(ByVal Clear_Flag As Boolean)
        MyBase.OnKeyDown(Nothing)
        If Clear_Flag = True Then
            ReInput_Clear_Val()
        End If

    End Sub
    Private Sub End_in_OnMouseClick()
        MyBase.OnMouseClick(Nothing)
    End Sub
    ''' <summary>
    ''' Resets the return-quantity display to "0" so that Get_Input_Val can still parse lbthsl.
    ''' </summary>
    Private Sub Hide_LBthsl()
        lbthsl_DispText.Text = ""
        lbthsl.Text = "0"
        Panthsl.Visible = False
    End Sub

    Private Sub btnSet_sp_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet_sp_find.Click, Button2.Click
        ContextMenuStrip1.Show(Control.MousePosition.X, Control.MousePosition.Y)

    End Sub

    Private Sub 商品录入时的筛选设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品录入时的筛选设置ToolStripMenuItem.Click
        Dim frm As New FrmSet_sp_find
        If Not frm Is Nothing AndAlso Not frm.IsDisposed Then

        Else
            Exit Sub
        End If
        frm.ShowDialog()
        frm.Dispose()
        txtbhtm.Focus()

    End Sub

    ''' <summary>
    ''' Enter or Down moves forward through package code, then remark (only when the default-remark
    ''' box is off), then confirm. With LOC_int_uc_input_key_autoenter = 1 the entry is confirmed
    ''' directly instead of focusing the OK button. Up moves back to quantity, or to the code box
    ''' when quantity is hidden.
    ''' </summary>
    Private Sub txtzk_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtzk.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Panbzbh.Visible = True Then
                txtbzbh.Focus()
            Else
                If Panspbz.Visible = True And ChkDefault_bz.Checked = False Then
                    txtbz.Focus()
                Else
                    If LOC_int_uc_input_key_autoenter = 1 Then
                        Btnok_Click(Me, Nothing)
                    Else
                        Btnok.Focus()
                    End If

                End If
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If Txtsl.Visible = True Then
                Txtsl.Focus()
            Else
                txtbhtm.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same forward and back chain as the discount box, one step later, going back to the discount
    ''' box when it is visible.
    ''' </summary>
    Private Sub txtbzbh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbzbh.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Panspbz.Visible = True And ChkDefault_bz.Checked = False Then
                txtbz.Focus()
            Else
                If LOC_int_uc_input_key_autoenter = 1 Then
                    Btnok_Click(Me, Nothing)
                Else
                    Btnok.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Up Then

            If txtzk.Visible = True Then
                txtzk.Focus()
            Else
                If Txtsl.Visible = True Then
                    Txtsl.Focus()
                Else
                    txtbhtm.Focus()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same chain as the other fields, but Enter never confirms the entry automatically. Going back
    ''' requires the discount box to be enabled as well as visible.
    ''' </summary>
    Private Sub cmbhjh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If Panspbz.Visible = True And ChkDefault_bz.Checked = False Then
                txtbz.Focus()
            Else
                Btnok.Focus()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If PanZk.Visible = True And txtzk.Enabled Then
                txtzk.Focus()
            Else
                If Txtsl.Visible = True Then
                    Txtsl.Focus()
                Else
                    txtbhtm.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtbz_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbz.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Btnok.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            If PanZk.Visible = True And txtzk.Enabled Then
                txtzk.Focus()
            Else
                If Txtsl.Visible = True Then
                    Txtsl.Focus()
                Else
                    txtbhtm.Focus()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The remembered-supplier option toggles on its own, while the other discount sources are
    ''' exclusive. The discount box is then refreshed. In unit-price mode it shows discount times
    ''' price, for example 0.8 × 25 = 20.
    ''' </summary>
    Private Sub 零售折扣ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 零售折扣ToolStripMenuItem.Click, 批发折扣1ToolStripMenuItem.Click, 批发折扣2ToolStripMenuItem.Click, 批发折扣3ToolStripMenuItem.Click, 批发折扣4ToolStripMenuItem.Click, 会员折扣ToolStripMenuItem.Click, 进货折扣ToolStripMenuItem.Click, 按客户信息中设定的定价方式ToolStripMenuItem.Click, 优先使用记忆的上次进货折扣ToolStripMenuItem.Click
        Dim tsmTemp As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)

        If tsmTemp Is 优先使用记忆的上次进货折扣ToolStripMenuItem Then
            tsmTemp.Checked = Not tsmTemp.Checked
        Else
            MenuZk_Cancel_Select()
            tsmTemp.Checked = True
        End If
        If 折扣录入方式单价方式ToolStripMenuItem.Checked Then
            txtzk.Text = (Get_zk * SP.Get_Sp_Dj(Already_Find_bkid)).ToString(LOA_Str_dj_xsd)
        Else
            txtzk.Text = Get_zk.ToString(OC_format_ZK_Xsd)
        End If
        ' The choice is saved per document family, keyed by the menu text, so it is restored for
        ' the next document of that type.
        Select Case DjType
            Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd   ' "批发折零售单"
                Loc_str_input_ZK_pfd = tsmTemp.Text
                write_gsxx_simp_para("单据录入商品_批发单_单价取值", Loc_str_input_ZK_pfd)
            Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd  '"进货折零售单"
                If tsmTemp Is 优先使用记忆的上次进货折扣ToolStripMenuItem Then
                    Loc_int_input_ZK_jhd_YXJY = IIf(tsmTemp.Checked, 1, 0)
                    write_gsxx_simp_para("单据录入商品_进货单_单价取值_优先取记忆价", Loc_int_input_ZK_jhd_YXJY)
                Else
                    Loc_str_input_ZK_jhd = tsmTemp.Text
                    write_gsxx_simp_para("单据录入商品_进货单_单价取值", Loc_str_input_ZK_jhd)
                End If

        End Select
        Set_Windows_Heigh()
    End Sub

    Private Sub MenuZk_Cancel_Select()
        零售折扣ToolStripMenuItem.Checked = False
        会员折扣ToolStripMenuItem.Checked = False
        进货折扣ToolStripMenuItem.Checked = False
        批发折扣1ToolStripMenuItem.Checked = False
        批发折扣2ToolStripMenuItem.Checked = False
        批发折扣3ToolStripMenuItem.Checked = False
        批发折扣4ToolStripMenuItem.Checked = False
        按客户信息中设定的定价方式ToolStripMenuItem.Checked = False
    End Sub

    Private Sub MenuZkInputMode_Cancel_Select()
        折扣录入方式单价方式ToolStripMenuItem.Checked = False
        折扣录入方式折扣方式ToolStripMenuItem1.Checked = False
    End Sub
    ''' <summary>
    ''' The entry mode changes the box label and is saved separately for wholesale, purchase and
    ''' retail-promotion document types. Any other type changes only the current session.
    ''' </summary>
    Private Sub 折扣录入方式ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 折扣录入方式单价方式ToolStripMenuItem.Click, 折扣录入方式折扣方式ToolStripMenuItem1.Click
        MenuZkInputMode_Cancel_Select()
        Dim tsmTemp As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        tsmTemp.Checked = True
        If tsmTemp.Text = "单价方式" Then
            lbzkname.Text = "单价:"
        Else
            lbzkname.Text = "折扣:"
        End If

        If DjType = YwDj_Type.Pf_zsd Or DjType = YwDj_Type.Pf_cjtzd Then
            Loc_str_input_zk_input_Mode_pfd = IIf(tsmTemp.Text = "单价方式", "单价", "折扣")
            write_gsxx_simp_para("单据录入商品_批发单_折扣录入方式", Loc_str_input_zk_input_Mode_pfd.ToString)
        End If
        If DjType = YwDj_Type.Jh_zsd Or DjType = YwDj_Type.jh_cjtzd Then
            Loc_str_input_zk_input_Mode_jhd = IIf(tsmTemp.Text = "单价方式", "单价", "折扣")
            write_gsxx_simp_para("单据录入商品_进货单_折扣录入方式", Loc_str_input_zk_input_Mode_jhd.ToString)
        End If
        Select Case DjType
            Case LSHD.DPZK, LSHD.GSPZSP, LSHD.MJJE, LSHD.MJZK, LSHD.KBXS, LSHD.GDZHXS
                Loc_str_input_zk_input_Mode_LSHD = IIf(tsmTemp.Text = "单价方式", "单价", "折扣")
                write_gsxx_simp_para("单据录入商品_零售活动_折扣录入方式", Loc_str_input_zk_input_Mode_LSHD.ToString)
        End Select
        Set_Windows_Heigh()
    End Sub


    ''' <summary>
    ''' The prompt setting is 1 only for the menu text "提醒". Every document type other than
    ''' wholesale saves to the purchase setting.
    ''' </summary>
    Private Sub 退货数量超过可退数ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退货数量超过可退数不提醒ToolStripMenuItem.Click _
                                                                                                            , 退货数量超过可退数提醒ToolStripMenuItem.Click
        MenuTHSL_Cancel_Select()
        Dim tsmTemp As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        tsmTemp.Checked = True
        If DjType = YwDj_Type.Pf_zsd Or DjType = YwDj_Type.Pf_cjtzd Then
            Loc_int_input_SlUpThSL_Prompt_pfd = IIf(tsmTemp.Text = "提醒", 1, 0)
            write_gsxx_simp_para("单据录入商品_批发单_退货数超过可退数", Loc_int_input_SlUpThSL_Prompt_pfd.ToString)
        Else
            Loc_int_input_SlUpThSL_Prompt_jhd = IIf(tsmTemp.Text = "提醒", 1, 0)
            write_gsxx_simp_para("单据录入商品_进货单_退货数超过可退数", Loc_int_input_SlUpThSL_Prompt_jhd.ToString)
        End If
    End Sub

    Private Sub MenuTHSL_Cancel_Select()
        退货数量超过可退数提醒ToolStripMenuItem.Checked = False
        退货数量超过可退数不提醒ToolStripMenuItem.Checked = False
    End Sub

End Class
