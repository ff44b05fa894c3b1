' Collects a new item from a business-document window and returns its entry values to the caller
' through Mdl_全局变量.Ret_Input_Val(0). On OK, Save_Sp copies every field into a hidden FrmDOC, which
' adds the item and yields its bkid. Get_Ret_Input_Val then packs that bkid with quantity, price,
' ratio and note, and the form closes with DialogResult.OK. The price and ratio boxes keep each
' other in step against txtdj: editing a price recomputes its ratio, editing a ratio recomputes
' its price, and editing txtdj recomputes every price. Which panels appear depends on the
' constructor flags, and the window height is fitted to them when the form is shown.
Option Compare Text
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmdoc_yw_newadd
    ''' <summary>
    ''' Passed to frmlb so the category picker lists only this item type.
    ''' </summary>
    Dim Item_Type As String = "商品"
    ''' <summary>
    ''' Id of the item created by Save_Sp. Zero means no item is available yet, and
    ''' Get_Ret_Input_Val refuses to return while it is zero.
    ''' </summary>
    Dim Already_Find_bkid As Int64 = 0


    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New StringBuilder
    Dim Dt As New DataTable
    Dim DjType As String

    Dim Dwbh As String = ""
    Dim CkName As String = ""
    ''' <summary>
    ''' Used for lookups by barcode, for the existence check before returning, and for automatic
    ''' code creation.
    ''' </summary>
    Dim SP As New Class_SP
    Dim SouSpbh As String = ""
    ''' <summary>
    ''' The two display flags come from the caller. Set_Windows_Heigh applies them to PanZk and
    ''' Panbz.
    ''' </summary>
    Dim Disp_Zk_Flag As Boolean = True
    Dim Disp_Bz_Flag As Boolean = True
    Public Sub New(ByVal _DjType As String, ByVal _Dwbh As String, ByVal _spbh As String, ByVal _ck As String, ByVal _Disp_zk_Flag As Boolean, ByVal _Disp_bz_Flag As Boolean)
        InitializeComponent()
        ' Resets the shared result before the dialog opens. A caller that reads it after a
        ' cancelled dialog then sees Bkid 0, sl 0 and Zk 1, not values from an earlier entry.
        ReDim Mdl_全局变量.Ret_Input_Val(0)

        With Mdl_全局变量.Ret_Input_Val(0)
            .Bkid = 0
            .sl = 0
            .Dj = 0
            .Zk = 1
            .Sou_Text = ""
        End With

        DjType = _DjType
        CkName = _ck

        Dwbh = _Dwbh
        Disp_Zk_Flag = _Disp_zk_Flag
        Disp_Bz_Flag = _Disp_bz_Flag
        TxtTxm.Text = _spbh

        Txtspmc.Text = ""
        ' Fills the category, attribute, cbs and unit lists before defaults are set, so that
        ' CmbDw.Text can select its default from the filled list.
        CmbLb.fill_data("商品", True)
        cmbqtsx1.fill_data("其它属性1", True)
        Fill_Cbs(Me.Cmbcbs)
        Fill_Dw(Me.CmbDw)
        CmbDw.Text = "本"
        txtthrq.Text = ""


        txtsl.Text = "1"
        ' Every ratio box starts at 1.0000, so a price typed into txtdj is copied unchanged to
        ' each derived price. The two minimum ratios start at 0.0000, which gives a derived price
        ' of 0.
        txtzk.Text = "1.0000"
        txtdj.Text = ""
        txtjhzk.Text = "1.0000"
        Txtlszk.Text = "1.0000"
        Txtpfzk1.Text = "1.0000"
        txtpfzk2.Text = "1.0000"
        Txtzdlszk.Text = "0.0000"
        txtzdpfzk.Text = "0.0000"
        txthyzk.Text = "1.0000"

    End Sub


    ''' <summary>
    ''' Check marks mirror the stored mode flag: 0 checks mnudoc_yw_newadd_all, and any other value
    ''' checks mnudoc_yw_newadd_simp.
    ''' </summary>
    Private Sub frmdoc_yw_newadd_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If LOC_Int_Doc_Yw_NewAdd_Simp = 0 Then
            mnudoc_yw_newadd_all.Checked = True
            mnudoc_yw_newadd_simp.Checked = False
        Else
            mnudoc_yw_newadd_all.Checked = False
            mnudoc_yw_newadd_simp.Checked = True
        End If


    End Sub

    Private Sub frmselect_ys_cm_sl_dj_zk_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Sizing happens on Shown because panel visibility depends on the flags stored by the
        ' constructor.
        Set_Windows_Heigh()
        TxtTxm.Focus()

    End Sub

    ''' <summary>
    ''' The Finally block restores the cursor and re-enables the button on every exit, including the
    ''' early Exit Sub paths. Errors are only shown in a message box, and the form stays open.
    ''' </summary>
    Private Sub Btnok_Click(sender As Object, e As EventArgs) Handles Btnok.Click

        Try

            Me.Cursor = Cursors.WaitCursor
            ' Guards against re-entry while a save is running. F5 in me_KeyDown also calls this
            ' handler.
            If Btnok.Enabled = False Then Exit Sub
            Btnok.Enabled = False

            ' Saving must come first. Save_Sp sets Already_Find_bkid, and Get_Ret_Input_Val
            ' depends on it.
            If Save_Sp() = False Then Exit Sub
            If Get_Ret_Input_Val() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            Btnok.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Builds the single result entry from the visible panels. A hidden or non-numeric quantity
    ''' stays 0. A hidden ratio panel gives Zk 1, and a hidden note panel gives an empty note. Dj is
    ''' read from txtdj in every case.
    ''' </summary>
    Private Function Get_Ret_Input_Val() As Boolean

        If Already_Find_bkid = 0 Then
            MsgBox("请先录入正确的商品！")
            Return False
        End If

        ' The typed barcode goes to the separate TempSave record, not to Ret_Input_Val.
        Mdl_全局变量.Ret_Input_Val_TempSave.Sou_Text = TxtTxm.Text

        ' Confirms the new id is really present before handing it back. If it is not, the id is
        ' cleared so a retry must save again.
        If SP.is_Exist_bkid(Already_Find_bkid) = False Then
            MessageBox.Show("您录入的条码 " & TxtTxm.Text & " 不存在，请检查！", "找不到商品", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Already_Find_bkid = 0
            Return False

        End If
        Dim sl As Decimal = 0
        If Pansl.Visible Then
            If IsNumeric(txtsl.Text) Then sl = CDec(txtsl.Text)
        End If
        Dim Zk As Decimal = 1
        If PanZk.Visible Then
            If IsNumeric(txtzk.Text) Then
                Zk = CDec(txtzk.Text)
            End If
        End If
        Dim bz As String = ""
        If Panbz.Visible Then
            bz = txtbz.Text
        End If

        '保存录入数据
        ReDim Mdl_全局变量.Ret_Input_Val(0)

        With Mdl_全局变量.Ret_Input_Val(0)
            .Bkid = Already_Find_bkid
            .sl = sl
            .Dj = OC_DbFiledVal_Ret_DecimalVal(txtdj.Text)

            .Zk = Zk
            .Bz = bz

        End With


        Return True
    End Function

    Private Sub txtsl_KeyDown(sender As Object, e As KeyEventArgs) Handles txtsl.KeyDown
        ' Enter or Down moves to the next visible input: the ratio box, then the note box, then
        ' the OK button.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If PanZk.Visible Then
                txtzk.Focus()
            ElseIf Panbz.Visible Then
                txtbz.Focus()
            Else
                Btnok.Focus()
            End If

        ElseIf e.KeyCode = Keys.Up Then
            If Pansp.Visible Then
                txtpfzk2.Focus()
            Else

            End If
        Else

        End If
    End Sub

    Private Sub txtzk_KeyDown(sender As Object, e As KeyEventArgs) Handles txtzk.KeyDown
        ' With the note panel visible, focus moves to txtbz. The Up test below then does not
        ' match, so nothing else happens.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Panbz.Visible Then
                txtbz.Focus()

            Else
                Btnok.Focus()
                Exit Sub
            End If
        End If

        ' Up goes back to the quantity box when it is visible. Otherwise it goes to txtthrq, but
        ' only while the item panel is shown.
        If e.KeyCode = Keys.Up Then
            If Pansl.Visible Then
                txtsl.Focus()
                Exit Sub
            End If
            If Pansp.Visible Then
                txtthrq.Focus()
            Else

            End If
        Else

        End If
    End Sub

    Private Sub txtbz_KeyDown(sender As Object, e As KeyEventArgs) Handles txtbz.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            Btnok.Focus()

        ElseIf e.KeyCode = Keys.Up Then
            ' Up walks back through the visible inputs in reverse order: ratio, then quantity,
            ' then txtthrq.
            If PanZk.Visible Then
                txtzk.Focus()
                Exit Sub
            End If
            If Pansl.Visible Then
                txtsl.Focus()
                Exit Sub
            End If
            If Pansp.Visible Then
                txtthrq.Focus()
            Else

            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Sizes the window to the visible panels plus 50 pixels of margin. Hidden ratio and note
    ''' panels add nothing, so the form shrinks when the caller turns them off.
    ''' </summary>
    Private Sub Set_Windows_Heigh()

        PanZk.Visible = Disp_Zk_Flag

        Panbz.Visible = Disp_Bz_Flag

        Me.Height = Panbh.Height +
                            Pansp.Height +
                            Pansl.Height +
                            IIf(PanZk.Visible, PanZk.Height, 0) +
                            IIf(Panbz.Visible, Panbz.Height, 0) +
                            Panbtn.Height + 50

    End Sub

    ''' <summary>
    ''' Runs when a price box loses focus. For each derived price it recomputes the matching ratio
    ''' as price / txtdj. For txtdj itself it recomputes every derived price as ratio × txtdj.
    ''' Example: txtdj 20 and txtlsdj 15 give Txtlszk 0.75. If Txtlszk is 0.8 and txtdj becomes 25,
    ''' txtlsdj becomes 20.
    ''' </summary>
    Private Sub Txtlsj_Validated(sender As Object, e As EventArgs) Handles txtjhdj.Validated, txtlsdj.Validated, txtpfdj1.Validated, txtpfdj2.Validated, txthydj.Validated, txtzdlsdj.Validated, txtzdpfdj.Validated, txtdj.Validated
        ' Mono validates every box of a closing window, Windows only the focused one (as in UC_input_key).
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not CType(sender, TextBox).Focused Then Exit Sub


        ' An invalid entry keeps focus in the box and stops here, so no ratio is derived from bad
        ' text.
        If Check_TextBox_To_DjJe(sender) = False Then
            CType(sender, TextBox).Focus()
            Exit Sub
        End If

        Dim dj As Decimal = 0
        If IsNumeric(txtdj.Text) Then
            dj = CDec(txtdj.Text)
        End If

        If dj < 0 Then
            MessageBox.Show("单价不能小于0！")
            CType(sender, TextBox).Focus()
            Exit Sub
        End If

        Dim New_Zk As Decimal = 1
        Dim New_dj As Decimal = 0
        If IsNumeric(CType(sender, TextBox).Text) Then
            New_dj = CDec(CType(sender, TextBox).Text)
        End If

        ' A base price of 0 would divide by zero, so the ratio falls back to 1. A derived price of
        ' 0 gives ratio 0.
        If dj = 0 Then
            New_Zk = 1
        ElseIf New_dj = 0 Then
            New_Zk = 0
        Else
            New_Zk = New_dj / dj
        End If

        Select Case CType(sender, TextBox).Name
            Case txtlsdj.Name
                Txtlszk.Text = New_Zk.ToString(OC_format_ZK_Xsd)
            Case txtpfdj1.Name
                Txtpfzk1.Text = New_Zk.ToString(OC_format_ZK_Xsd)
            Case txtpfdj2.Name
                txtpfzk2.Text = New_Zk.ToString(OC_format_ZK_Xsd)
            Case txtjhdj.Name
                txtjhzk.Text = New_Zk.ToString(OC_format_ZK_Xsd)
            Case txthydj.Name
                txthyzk.Text = New_Zk.ToString(OC_format_ZK_Xsd)
            Case txtzdlsdj.Name
                Txtzdlszk.Text = New_Zk.ToString(OC_format_ZK_Xsd)
            Case txtzdpfdj.Name
                txtzdpfzk.Text = New_Zk.ToString(OC_format_ZK_Xsd)
            Case txtdj.Name
                ' The derived prices are rebuilt from the ratios already shown, so each ratio is
                ' kept and only the prices move.
                txtlsdj.Text = (OC_DbFiledVal_Ret_DecimalVal(Txtlszk.Text) * dj).ToString(LOA_Str_dj_xsd)
                txtpfdj1.Text = (OC_DbFiledVal_Ret_DecimalVal(Txtpfzk1.Text) * dj).ToString(LOA_Str_dj_xsd)
                txtpfdj2.Text = (OC_DbFiledVal_Ret_DecimalVal(txtpfzk2.Text) * dj).ToString(LOA_Str_dj_xsd)
                txtjhdj.Text = (OC_DbFiledVal_Ret_DecimalVal(txtjhzk.Text) * dj).ToString(LOA_Str_dj_xsd)
                txtzdlsdj.Text = (OC_DbFiledVal_Ret_DecimalVal(Txtzdlszk.Text) * dj).ToString(LOA_Str_dj_xsd)
                txtzdpfdj.Text = (OC_DbFiledVal_Ret_DecimalVal(txtzdpfzk.Text) * dj).ToString(LOA_Str_dj_xsd)
                txthydj.Text = (OC_DbFiledVal_Ret_DecimalVal(txthyzk.Text) * dj).ToString(LOA_Str_dj_xsd)
        End Select

    End Sub

    ''' <summary>
    ''' Runs when a ratio box loses focus and writes price = txtdj × ratio into the matching price
    ''' box. Example: txtdj 20 and Txtlszk 0.9 give txtlsdj 18. Non-numeric ratio text counts as 1,
    ''' which copies txtdj unchanged.
    ''' </summary>
    Private Sub Txtlszk_Validated(sender As Object, e As EventArgs) Handles Txtlszk.Validated, txthyzk.Validated, txtpfzk2.Validated, Txtpfzk1.Validated, txtjhzk.Validated, txtzdpfzk.Validated, Txtzdlszk.Validated
        ' Mono validates every box of a closing window, Windows only the focused one (as in UC_input_key).
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not CType(sender, TextBox).Focused Then Exit Sub

        If Check_TextBox_To_ZK(sender) = False Then
            CType(sender, TextBox).Focus()
            Exit Sub
        End If

        Dim dj As Decimal = 0
        If IsNumeric(txtdj.Text) Then dj = CDec(txtdj.Text)

        Dim New_Zk As Decimal = 1
        If IsNumeric(CType(sender, TextBox).Text) Then New_Zk = CDec(CType(sender, TextBox).Text)

        Dim New_DJ As Decimal = dj * New_Zk
        Dim value As String = New_DJ.ToString(LOA_Str_dj_xsd)

        Select Case CType(sender, TextBox).Name
            Case Txtlszk.Name
                txtlsdj.Text = value

            Case Txtpfzk1.Name
                txtpfdj1.Text = value

            Case txtpfzk2.Name
                txtpfdj2.Text = value

            Case txtjhzk.Name
                txtjhdj.Text = value

            Case txthyzk.Name
                txthydj.Text = value

            Case Txtzdlszk.Name
                txtzdlsdj.Text = value

            Case txtzdpfzk.Name
                txtzdpfdj.Text = value

        End Select
    End Sub

    Private Sub txtdj_TextChanged(sender As Object, e As EventArgs) Handles txtdj.TextChanged
        ' Only edits to txtdj refresh the amount. Changing quantity or ratio does not call Cmp_Je.
        Cmp_Je()
    End Sub


    ''' <summary>
    ''' Shows quantity × price × ratio in lbje. Example: sl 3, dj 12.5 and zk 0.8 give 30. With the
    ''' ratio panel hidden, zk stays 1.
    ''' </summary>
    Private Sub Cmp_Je()

        Dim zk As Decimal = 1
        Dim dj As Decimal = 0
        Dim sl As Decimal = 0

        If PanZk.Visible Then zk = OC_DbFiledVal_Ret_DecimalVal(txtzk.Text)
        dj = OC_DbFiledVal_Ret_DecimalVal(txtdj.Text)
        sl = OC_DbFiledVal_Ret_DecimalVal(txtsl.Text)

        lbje.Text = (sl * dj * zk).ToString(LOA_Str_dj_xsd)

    End Sub

    ''' <summary>
    ''' Barcode, name and category must be filled in. A zero price is allowed only after the user
    ''' answers Yes to the confirmation.
    ''' </summary>
    Private Function Check_val() As Boolean

        If TxtTxm.Text = "" Then MessageBox.Show("条形码还没有输入!") : Return False

        If Txtspmc.Text = "" Then MessageBox.Show("品名还没有输入!") : Return False

        If CmbLb.Text = "" Then MessageBox.Show("类别还没有输入!") : Return False

        If OC_DbFiledVal_Ret_DecimalVal(txtdj.Text) = 0 Then
            If MessageBox.Show("单价=0,您确认吗?", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If

        Return True



    End Function

    ''' <summary>
    ''' Keyboard shortcuts. Each one runs only when its target control or menu item is enabled, and
    ''' for controls also visible, so a shortcut cannot reach a hidden or disabled action.
    ''' </summary>
    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                If TxtTxm.Enabled And TxtTxm.Visible Then TxtTxm.Focus()
            Case Keys.F2
                If Txtspmc.Enabled And Txtspmc.Visible Then Txtspmc.Focus()
            Case Keys.F3
                If txtsl.Enabled And txtsl.Visible Then txtsl.Focus()
            Case Keys.F4
                If BtnLb_GEt.Visible And BtnLb_GEt.Enabled Then BtnLb_GEt_Click(Me, Nothing)
            Case Keys.F5
                If Btnok.Enabled And Btnok.Visible Then Btnok_Click(Me, Nothing)
            Case Keys.F8
                If 获取最新商品编码依据自动创建规则ToolStripMenuItem.Enabled Then 获取最新商品编码依据自动创建规则_click(Me, Nothing)
            Case Keys.F6
                If F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Enabled Then F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem_Click(Me, Nothing)
            Case Keys.Escape
                Me.Close()
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Opens the category picker without editing rights. The list is refilled in both outcomes
    ''' because the picker may have changed the categories.
    ''' </summary>
    Private Sub BtnLb_GEt_Click(sender As Object, e As EventArgs) Handles BtnLb_GEt.Click

        Try
            Dim Enity = New frmlb

            If Enity Is Nothing OrElse Enity.IsDisposed Then
                Exit Sub
            End If

            Enity.Set_Item_Type = Item_Type
            Enity.Allow_Edit = False

            If Enity.ShowDialog = Windows.Forms.DialogResult.OK Then
                Fill_Splb(CmbLb)
                CmbLb.Text = Enity.Get_SelectNode_Text
            Else
                Dim value As String = CmbLb.Text
                Fill_Splb(CmbLb)
                ' After a cancel, the previous text is kept only if it still names a known
                ' category. Otherwise the box is cleared.
                If Check_arr_samp_strval(SysVal_Splb_name, value) = True Then
                    CmbLb.Text = value
                Else
                    CmbLb.Text = ""
                End If
            End If
            ' Any error is swallowed, and focus returns to CmbLb either way.
            Enity.Dispose()
        Catch ex As Exception

        Finally
            CmbLb.Focus()
        End Try



    End Sub

    ''' <summary>
    ''' Masks the two jh boxes with '*' when the permission check for the named right fails, and
    ''' unmasks them when it passes.
    ''' </summary>
    Private Sub Check_Qx()
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("查看进货价", False, "") Then
            txtjhzk.PasswordChar = "*"
            txtjhdj.PasswordChar = "*"
        Else
            txtjhzk.PasswordChar = ""
            txtjhdj.PasswordChar = ""

        End If
    End Sub

    ''' <summary>
    ''' Zeroes Already_Find_bkid first. It becomes nonzero only when SP_Add returns an id. When the
    ''' item panel is hidden or disabled, the method returns True with no item added.
    ''' </summary>
    Private Function Save_Sp() As Boolean
        Already_Find_bkid = 0
        If Pansp.Visible = False Then Return True
        If Pansp.Enabled = False Then Return True
        If Check_val() = False Then Return False

        ' Builds a FrmDOC off screen and uses its own save path, so the new item goes through the
        ' same steps as the full item form.
        Dim Enity_Splr = New FrmDOC(0, True, "")

        If Enity_Splr Is Nothing OrElse Enity_Splr.IsDisposed Then Return False

        Enity_Splr.TxtTxm.Text = TxtTxm.Text
        Enity_Splr.txtspmc.Text = Txtspmc.Text
        Enity_Splr.CmbLb.Text = CmbLb.Text
        Enity_Splr.cmbqtsx1.Text = cmbqtsx1.Text
        Enity_Splr.Cmbcbs.Text = Cmbcbs.Text
        Enity_Splr.cmbbc.Text = cmbbc.Text
        Enity_Splr.CmbDw.Text = CmbDw.Text
        Enity_Splr.txtthrq.Text = txtthrq.Text
        Enity_Splr.txtsh.Text = txtsh.Text
        Enity_Splr.txtdj.Text = txtdj.Text
        Enity_Splr.txtjhdj.Text = txtjhdj.Text
        Enity_Splr.txtjhzk.Text = txtjhzk.Text
        Enity_Splr.txtlsdj.Text = txtlsdj.Text
        Enity_Splr.Txtlszk.Text = Txtlszk.Text
        Enity_Splr.txtpfdj1.Text = txtpfdj1.Text
        Enity_Splr.Txtpfzk1.Text = Txtpfzk1.Text
        Enity_Splr.txtpfdj2.Text = txtpfdj2.Text
        Enity_Splr.txtpfzk2.Text = txtpfzk2.Text
        Enity_Splr.txthydj.Text = txthydj.Text
        Enity_Splr.txtzdlsdj.Text = txtzdlsdj.Text
        Enity_Splr.Txtzdlszk.Text = Txtzdlszk.Text
        Enity_Splr.txtzdpfdj.Text = txtzdpfdj.Text
        Enity_Splr.txtzdpfzk.Text = txtzdpfzk.Text
        Enity_Splr.txthyzk.Text = txthyzk.Text

        Enity_Splr.Chkjfsp_flag.Checked = Chkjfsp_flag.Checked
        ' A new item is always saved without the stop flag, whatever the source form showed.
        Enity_Splr.Chkstop_flag.Checked = False

        ' Must run before SP_Add, which saves from Enity_Splr.SP and not from the text boxes.
        Enity_Splr.Write_xx_To_SP()

        Already_Find_bkid = Enity_Splr.SP.SP_Add("增加商品", False, 0)
        ' The id is taken before Dispose, so the hidden form can be released at once.
        Enity_Splr.Dispose()

        If Already_Find_bkid = 0 Then Return False

        Return True

    End Function


    Private Sub focusmove_Keydown(sender As Object, e As KeyEventArgs) Handles TxtTxm.KeyDown, Txtspmc.KeyDown, cmbbc.KeyDown, CmbDw.KeyDown, CmbLb.KeyDown, Cmbcbs.KeyDown, cmbqtsx1.KeyDown, txtsh.KeyDown, txtthrq.KeyDown, txtdj.KeyDown, txtjhdj.KeyDown, txtjhzk.KeyDown, txtlsdj.KeyDown, Txtlszk.KeyDown, txtpfdj1.KeyDown, Txtpfzk1.KeyDown, txtpfdj2.KeyDown, txtpfzk2.KeyDown, txtzdlsdj.KeyDown, Txtzdlszk.KeyDown, txthydj.KeyDown, txthyzk.KeyDown, txtzdpfdj.KeyDown, txtzdpfzk.KeyDown, Chkjfsp_flag.KeyDown

        ' Ignores keys while the form is hidden.
        If Me.Visible = False Then Exit Sub

        ' Proc_Cmb_Key reports the direction as "up" or "down". Only the cases below add behavior
        ' beyond that.
        Select Case Proc_Cmb_Key(Me, sender, e)
            Case "up"

                Select Case sender.Name.ToUpper
                    Case TxtTxm.Name.ToUpper : TxtTxm.Focus()

                    Case txtsl.Name.ToUpper : txtpfzk2.Focus()

                End Select
            Case "down"
                Select Case sender.Name.ToUpper

                    Case TxtTxm.Name.ToUpper
                        ' On leaving the barcode, the text is normalized with OC_Str_Rules. The
                        ' tax box and cbs box are then filled from the barcode only when blank, so
                        ' the user's entries are kept.
                        TxtTxm.Text = OC_Str_Rules(TxtTxm.Text)

                        If txtsh.Text = "" Then txtsh.Text = SP.Get_SH_From_Txm(TxtTxm.Text)
                        If Cmbcbs.Text = "" Then Cmbcbs.Text = SP.Get_Cbs_From_Txm(TxtTxm.Text)

                        Txtspmc.Focus()

                    Case Txtspmc.Name.ToUpper
                        Txtspmc.Text = OC_Str_Rules(Txtspmc.Text)

                    Case txtthrq.Name.ToUpper
                        ' From txtthrq, focus skips to quantity, or to the ratio box when quantity
                        ' is hidden.
                        If Pansl.Visible Then
                            txtsl.Focus()
                        ElseIf PanZk.Visible Then
                            txtzk.Focus()
                        End If
                    Case CmbLb.Name.ToUpper : CmbLb.Text = OC_Str_Rules(CmbLb.Text)

                End Select

        End Select


    End Sub


    Private Sub Txtjhzk_TextChanged(sender As Object, e As EventArgs) Handles txtjhzk.TextChanged
        ' For this document type, the entry ratio follows the jh ratio as it is typed, but only
        ' while SouSpbh is empty.
        If SouSpbh = "" And DjType = YwDj_Type.Jh_zsd Then txtzk.Text = txtjhzk.Text
    End Sub


    Private Sub Txtpfzk1_TextChanged(sender As Object, e As EventArgs) Handles Txtpfzk1.TextChanged
        ' Same mirroring as above, for the Pf_zsd type and the first pf ratio.
        If SouSpbh = "" And DjType = YwDj_Type.Pf_zsd Then txtzk.Text = Txtpfzk1.Text
    End Sub

    ''' <summary>
    ''' Switches to the simple mode and stores the setting under the named key. Nothing happens if
    ''' that mode is already active, and the change applies the next time a new item is prompted.
    ''' </summary>
    Private Sub mnudoc_yw_newadd_simp_Click(sender As Object, e As EventArgs) Handles mnudoc_yw_newadd_simp.Click
        If LOC_Int_Doc_Yw_NewAdd_Simp = 0 Then
            MessageBox.Show("在下次提示新增商品时,会以简洁的方式进行录入!")
            LOC_Int_Doc_Yw_NewAdd_Simp = 1
            mnudoc_yw_newadd_all.Checked = False
            mnudoc_yw_newadd_simp.Checked = True

            write_gsxx_simp_para("业务窗口新增商品简洁方式", LOC_Int_Doc_Yw_NewAdd_Simp.ToString)

        End If

    End Sub

    ''' <summary>
    ''' The reverse switch back to the full mode. It acts only when the stored flag is 1.
    ''' </summary>
    Private Sub mnudoc_yw_newadd_all_Click(sender As Object, e As EventArgs) Handles mnudoc_yw_newadd_all.Click
        If LOC_Int_Doc_Yw_NewAdd_Simp = 1 Then

            MessageBox.Show("在下次提示新增商品时,会以完整档案录入窗口的方式进行录入!")
            LOC_Int_Doc_Yw_NewAdd_Simp = 0
            mnudoc_yw_newadd_all.Checked = True
            mnudoc_yw_newadd_simp.Checked = False

            write_gsxx_simp_para("业务窗口新增商品简洁方式", LOC_Int_Doc_Yw_NewAdd_Simp.ToString)
        End If
    End Sub

    Private Sub btnSet_doc_yw_newadd_mode_Click(sender As Object, e As EventArgs) Handles btnSet_doc_yw_newadd_mode.Click
        ContextMenuStrip_doc_yw_newadd.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnState_Click(sender As Object, e As EventArgs) Handles btnState.Click
        选项ContextMenuStrip.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub

    Private Sub 条码自动创建规则_Click(sender As Object, e As EventArgs) Handles 条码自动创建规则.Click


        Dim Enity = New frmset_sp_auto_creat_spbh

        If Enity Is Nothing OrElse Enity.IsDisposed Then
            Exit Sub
        End If

        Enity.ShowDialog()
        Enity.Dispose()

    End Sub

    Private Sub 获取最新商品编码依据自动创建规则_click(sender As Object, e As EventArgs) Handles 获取最新商品编码依据自动创建规则ToolStripMenuItem.Click
        ' An empty result means no automatic code rule is set. The barcode is then left unchanged.
        Dim spbh As String = SP.sp_auto_creat_spbh(False)
        If spbh = "" Then
            MessageBox.Show("请先设置编码自动创建规则!")
            Exit Sub
        End If

        TxtTxm.Text = spbh

    End Sub

    Private Sub F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Click
        ' Trims only spaces, then appends the check digit that cmp_txm_12_to_13jym computes from
        ' the 12-digit code.
        Dim diff As String = cmp_txm_12_to_13jym(TxtTxm.Text.Trim(" "))
        TxtTxm.Text = TxtTxm.Text.Trim(" ") & diff
    End Sub

End Class
