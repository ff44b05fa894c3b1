' Collects the product-editing fields of the form into the shared SP object and saves them as one
' new product, as a batch of variants, or as a change to an existing product. Save_Add and
' BtnChg_Click always call Write_xx_To_SP first. That method copies the text boxes, check boxes
' and five grids into SP.Spxx and SP's detail arrays. Then SP.SP_Add or SP.SP_Chg persists the
' data, and UC_imglist1 saves images under the product's bkid. The key handler moves focus between
' fields and, when a barcode is confirmed, loads a matching product. Option Compare Text makes
' string comparisons such as c = "up" and Work_State_str = "增加商品" case-insensitive.
Option Compare Text

Imports System.Windows.Forms.DataVisualization.Charts
Imports System.Data.SqlClient
Imports WindowsApplication1.MyProg.Mdl_公共子类
Imports WindowsApplication1.ADODB_Conn
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyProg.Class_CKJG
Imports WindowsApplication1.MySql_Access_Function
Imports WindowsApplication1.Oracle_Access_Function
Imports System.Data.OleDb

Partial Public Class FrmDOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False only when UC_imglist1.check_allow_user_flag is False, and then leaves SP
    ''' untouched. Otherwise it overwrites every Spxx field and detail array and returns True, so SP
    ''' always reflects the current screen before SP_Add or SP_Chg runs.
    ''' </summary>
    Function Write_xx_To_SP() As Boolean
        If UC_imglist1.check_allow_user_flag = False Then
            Return False
        End If
        ' When the label is empty or non-numeric, the value already held in _Sou_bkid is kept and
        ' written to Spxx.Bkid.
        If IsNumeric(LbSou_bkid.Text) Then
            _Sou_bkid = LbSou_bkid.Text
        End If
        SP.Spxx.Bkid = _Sou_bkid
        SP.Spxx.Txm = OC_Str_Rules(TxtTxm.Text)
        SP.Spxx.Spmc = OC_Str_Rules(txtspmc.Text)
        SP.Spxx.Lb = OC_Str_Rules(CmbLb.Text)
        SP.Spxx.Dw = OC_Str_Rules(CmbDw.Text)
        ' Numeric fields follow one pattern: valid text is assigned and converted implicitly to
        ' the property type, and anything else gets a fallback. For example, "12.5" gives 12.5,
        ' while "" or "abc" gives 0 for the price.
        If IsNumeric(txtdj.Text) = True Then
            SP.Spxx.Dj = txtdj.Text
        Else
            SP.Spxx.Dj = 0
        End If

        ' Discount fields fall back to 1 rather than 0 when blank or non-numeric.
        If IsNumeric(txtjhzk.Text) = True Then
            SP.Spxx.Jhzk = txtjhzk.Text
        Else
            SP.Spxx.Jhzk = 1
        End If

        If IsNumeric(Txtpfzk1.Text) = True Then
            SP.Spxx.Pfzk1 = Txtpfzk1.Text
        Else
            SP.Spxx.Pfzk1 = 1
        End If

        If IsNumeric(txtpfzk2.Text) = True Then
            SP.Spxx.Pfzk2 = txtpfzk2.Text
        Else
            SP.Spxx.Pfzk2 = 1
        End If
        ' When panpfzk34 is hidden, the third and fourth wholesale discounts are forced to 1,
        ' whatever their text boxes contain.
        If panpfzk34.Visible = True Then
            If IsNumeric(txtpfzk3.Text) = True Then
                SP.Spxx.Pfzk3 = txtpfzk3.Text
            Else
                SP.Spxx.Pfzk3 = 1
            End If

            If IsNumeric(txtpfzk4.Text) = True Then
                SP.Spxx.Pfzk4 = txtpfzk4.Text
            Else
                SP.Spxx.Pfzk4 = 1
            End If
        Else
            SP.Spxx.Pfzk3 = 1
            SP.Spxx.Pfzk4 = 1
        End If

        If IsNumeric(Txtlszk.Text) = True Then
            SP.Spxx.Lszk = Txtlszk.Text
        Else
            SP.Spxx.Lszk = 1
        End If

        ' The limit discounts, member discount, Tcds, stock limits, cost and last purchase price
        ' fall back to 0.
        If IsNumeric(Txtzdlszk.Text) = True Then
            SP.Spxx.ZdLszk = Txtzdlszk.Text
        Else
            SP.Spxx.ZdLszk = 0
        End If
        If IsNumeric(txtzdpfzk.Text) = True Then
            SP.Spxx.ZdPfzk = txtzdpfzk.Text
        Else
            SP.Spxx.ZdPfzk = 0
        End If
        If IsNumeric(txthyzk.Text) = True Then
            SP.Spxx.Hyzk = txthyzk.Text
        Else
            SP.Spxx.Hyzk = 0
        End If
        If IsNumeric(txttcds.Text) = True Then
            SP.Spxx.Tcds = txttcds.Text
        Else
            SP.Spxx.Tcds = 0
        End If
        SP.Spxx.TZS_Flag = chktzs_flag.Checked
        SP.Spxx.QK_Flag = chkqk_Flag.Checked
        SP.Spxx.Kctx_Flag = chkkctx_flag.Checked
        SP.Spxx.Jfsp_Flag = Chkjfsp_flag.Checked
        SP.Spxx.Stop_Flag = Chkstop_flag.Checked
        SP.Spxx.Sh = txtsh.Text
        SP.Spxx.Cbs = Cmbcbs.Text
        SP.Spxx.Bc = cmbbc.Text
        SP.Spxx.ZZ = cmbzz.Text
        SP.Spxx.Yz = cmbyz.Text
        SP.Spxx.Kb = cmbkb.Text
        SP.Spxx.Zd = cmbzd.Text
        SP.Spxx.Dz = cmbdz.Text
        SP.Spxx.Ys = txtys.Text
        SP.Spxx.Qtsx1 = cmbqtsx1.Text
        SP.Spxx.Qtsx2 = Uc_Gys1.Getmc
        If IsNumeric(Txtkcxx.Text) = True Then
            SP.Spxx.KcXx = Txtkcxx.Text
        Else
            SP.Spxx.KcXx = 0
        End If
        If IsNumeric(Txtkcsx.Text) Then
            SP.Spxx.KcSx = Txtkcsx.Text
        Else
            SP.Spxx.KcSx = 0
        End If
        If IsNumeric(Txtcbj.Text) = True Then
            SP.Spxx.Cbj = Txtcbj.Text
        Else
            SP.Spxx.Cbj = 0
        End If
        If IsNumeric(txtzhjhj.Text) = True Then
            SP.Spxx.Zhjhj = (txtzhjhj.Text)
        Else
            SP.Spxx.Zhjhj = 0
        End If

        ' Valid dates are normalised to OC_format_DateTime, and an unparsable entry becomes an
        ' empty string rather than a default date.
        If IsDate(txtZhjhsj.Text) = True Then
            SP.Spxx.Zhjhsj = CDate(txtZhjhsj.Text).ToString(OC_format_DateTime)
        Else
            SP.Spxx.Zhjhsj = ""
        End If
        If IsDate(txtZhsalesj.Text) = True Then
            SP.Spxx.Zhsalesj = CDate(txtZhsalesj.Text).ToString(OC_format_DateTime)
        Else
            SP.Spxx.Zhsalesj = ""
        End If
        If IsNumeric(txttotalsalesl.Text) = True Then
            SP.Spxx.TotalSaleSL = (txttotalsalesl.Text)
        Else
            SP.Spxx.TotalSaleSL = 0
        End If
        If IsNumeric(txttotaljhsl.Text) = True Then
            SP.Spxx.TotalJhSL = (txttotaljhsl.Text)
        Else
            SP.Spxx.TotalJhSL = 0
        End If
        SP.Spxx.Spjj = Txtspjj.Text
        SP.Spxx.Thrq = txtthrq.Text
        ' An empty Thrq stays empty. A non-empty value is kept only if it parses as a date,
        ' reformatted with OC_format_Date; otherwise it is blanked.
        If SP.Spxx.Thrq <> "" Then
            If IsDate(SP.Spxx.Thrq) = True Then
                SP.Spxx.Thrq = CDate(SP.Spxx.Thrq).ToString(OC_format_Date)
            Else
                SP.Spxx.Thrq = ""
            End If
        End If
        SP.Spxx.Xgsp_Flag = ChkXgsp_Flag.Checked

        If IsNumeric(Txtxgsl.Text) = True Then
            SP.Spxx.Xgsl = (Txtxgsl.Text)
        Else
            SP.Spxx.Xgsl = 0
        End If
        ' Kczx_sl falls back to 1, unlike the other quantities, which fall back to 0.
        If IsNumeric(TxtXzsl.Text) = True Then
            SP.Spxx.Kczx_sl = (TxtXzsl.Text)
        Else
            SP.Spxx.Kczx_sl = 1
        End If
        SP.Spxx.Kczx_bkid = OC_DbFiledVal_Ret_LongVal(lbkczxbkid.Text)
        ' The total Kcsl is reset to 0 here. Per-warehouse quantities go into KcTable instead.
        SP.Spxx.Kcsl = 0
        With DGVkcsl
            ' Each detail array grows one slot per row with ReDim Preserve, and each element is
            ' stamped with Spxx.Bkid. When the grid has no rows to copy, the array is set to
            ' Nothing, so rows from an earlier call on the same SP object are not carried into
            ' this save.
            If .RowCount > 1 Then

                ' The loop stops at RowCount - 2, so the grid's last row is never copied. A grid
                ' with exactly one row is treated like an empty one.
                For i = 0 To .RowCount - 2
                    If i = 0 Then
                        ReDim SP.KcTable(0)
                    Else
                        ReDim Preserve SP.KcTable(i)
                    End If
                    SP.KcTable(i).Bkid = SP.Spxx.Bkid
                    SP.KcTable(i).Ckname = .Rows(i).Cells("仓库名称").Value.ToString
                    ' Warehouse quantities are copied only when LOA_Int_qcjz_flag is 1; otherwise
                    ' every warehouse row is saved with quantity 0.
                    If LOA_Int_qcjz_flag = 1 Then
                        SP.KcTable(i).Sl = .Rows(i).Cells("库存数量").Value.ToString
                    Else
                        SP.KcTable(i).Sl = 0
                    End If
                Next
            Else
                SP.KcTable = Nothing
            End If
        End With
        With DGVStoreNamejg
            ' Unlike DGVkcsl, this loop and the three that follow copy every row, 0 to RowCount -
            ' 1.
            If .RowCount > 0 Then
                For i = 0 To .RowCount - 1
                    If i = 0 Then
                        ReDim SP.Storenamejg(0)
                    Else
                        ReDim Preserve SP.Storenamejg(i)
                    End If
                    SP.Storenamejg(i).Bkid = SP.Spxx.Bkid
                    SP.Storenamejg(i).StoreName = .Rows(i).Cells("门店名称").Value.ToString

                    ' These cells are assigned without ToString, so their values go straight
                    ' through implicit conversion to the Storenamejg field types.
                    SP.Storenamejg(i).Lszk = .Rows(i).Cells("零售折扣").Value
                    SP.Storenamejg(i).Hyzk = .Rows(i).Cells("会员折扣").Value
                    SP.Storenamejg(i).UseFlag_YesNo = .Rows(i).Cells("有效").Value
                Next
            Else
                SP.Storenamejg = Nothing
            End If
        End With

        ' Copies customer-specific price rows. Discount, quantity and date are read as strings and
        ' converted implicitly to the Pfdj field types.
        With DGVkhjg
            If .RowCount > 0 Then
                For i = 0 To .RowCount - 1
                    If i = 0 Then
                        ReDim SP.Pfdj(0)
                    Else
                        ReDim Preserve SP.Pfdj(i)
                    End If
                    SP.Pfdj(i).Bkid = SP.Spxx.Bkid
                    SP.Pfdj(i).Khbh = .Rows(i).Cells("客户编号").Value.ToString
                    SP.Pfdj(i).Zk = .Rows(i).Cells("折扣").Value.ToString
                    SP.Pfdj(i).Sl = .Rows(i).Cells("客户购买数").Value.ToString
                    SP.Pfdj(i).Rq_Str = .Rows(i).Cells("最后发生日期").Value.ToString
                Next
            Else
                SP.Pfdj = Nothing
            End If
        End With

        ' Same copy for supplier purchase prices into SP.Jhdj.
        With DGVgysjg
            If .RowCount > 0 Then
                For i = 0 To .RowCount - 1
                    If i = 0 Then
                        ReDim SP.Jhdj(0)
                    Else
                        ReDim Preserve SP.Jhdj(i)
                    End If
                    SP.Jhdj(i).Bkid = SP.Spxx.Bkid
                    SP.Jhdj(i).Gysbh = .Rows(i).Cells("供应商编号").Value.ToString
                    SP.Jhdj(i).Zk = .Rows(i).Cells("折扣").Value.ToString
                    SP.Jhdj(i).Sl = .Rows(i).Cells("供应商采购数").Value.ToString
                    SP.Jhdj(i).Rq_Str = .Rows(i).Cells("最后发生日期").Value.ToString
                Next
            Else
                SP.Jhdj = Nothing
            End If
        End With
        ' Member-category discounts go into SP.Hyzk, keyed by category name.
        With DGVhylbzk
            If .RowCount > 0 Then
                For i = 0 To .RowCount - 1
                    If i = 0 Then
                        ReDim SP.Hyzk(0)
                    Else
                        ReDim Preserve SP.Hyzk(i)
                    End If
                    SP.Hyzk(i).Bkid = SP.Spxx.Bkid
                    SP.Hyzk(i).Hylb = .Rows(i).Cells("会员类别").Value.ToString
                    SP.Hyzk(i).Zk = .Rows(i).Cells("折扣").Value.ToString
                Next
            Else
                SP.Hyzk = Nothing
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' Batch add: Save_Add is called with Mult_Add_Flag True, so frmdoc_mult_add supplies the
    ''' variants.
    ''' </summary>
    Private Sub btnmult_add_Click(sender As Object, e As EventArgs) Handles btnmult_add.Click
        Save_Add(True, True)
    End Sub

    ''' <summary>
    ''' Only previews the next generated code, calling sp_auto_creat_spbh with False, and fills the
    ''' barcode box. An empty result is reported as no rule being set.
    ''' </summary>
    Private Sub 获取最新商品编码依据自动创建规则_click(sender As Object, e As EventArgs) Handles 获取最新商品编码依据自动创建规则ToolStripMenuItem.Click
        Dim mytxm As String
        mytxm = SP.sp_auto_creat_spbh(False)
        If mytxm = "" Then
            MessageBox.Show("请先设置编码自动创建规则!")
        Else
            TxtTxm.Text = mytxm
        End If
    End Sub

    ''' <summary>
    ''' A code is generated only when the barcode box is empty. It is first requested with False,
    ''' and sp_auto_creat_spbh is called again with True only after the user confirms. If no code
    ''' can be generated, the save proceeds with the barcode left blank.
    ''' </summary>
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Dim mytxm As String
        If TxtTxm.Text = "" Then
            mytxm = SP.sp_auto_creat_spbh(False)
            If mytxm <> "" Then
                If MessageBox.Show("软件自动生成条码：" + mytxm + " ，您确认吗？", "自动创建商品编码", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    TxtTxm.Text = mytxm
                    SP.sp_auto_creat_spbh(True)
                End If
            End If
        End If
        Save_Add(True)
    End Sub
    ''' <summary>
    ''' Returns the bkid of the last product added, or 0 when loading the fields fails, the batch
    ''' dialog is cancelled, or any SP_Add returns 0. The wait cursor is reset on every exit path.
    ''' </summary>
    Private Function Save_Add(Clear_Windows As Boolean, Optional Mult_Add_Flag As Boolean = False) As Long
        Dim _Bkid As Long = 0
        Dim i As Integer
        Dim old_lb As String

        Me.Cursor = Cursors.WaitCursor
        If Write_xx_To_SP() = False Then
            Me.Cursor = Cursors.Default
            Return 0
        End If
        ' The category is remembered before any clearing and restored at the end, so consecutive
        ' adds keep the same category.
        old_lb = CmbLb.Text
        If Mult_Add_Flag = False Then


            ' Single add: after SP_Add returns a non-zero bkid, images are saved under that id and
            ' the product record is also passed to Class_oceanlib.add_bk.
            _Bkid = SP.SP_Add("增加商品", True, 0)
            If _Bkid = 0 Then
                Me.Cursor = Cursors.Default
                Return 0
            Else
                UC_imglist1.save(_Bkid.ToString, _Bkid.ToString)
                Dim tic As New oceanlib.Class_oceanlib
                tic.add_bk(SP.Spxx)
            End If
        Else
            Dim fmult As New frmdoc_mult_add(txtspmc.Text)
            If fmult.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Me.Cursor = Cursors.Default
                Return 0
            End If
            ' The loop starts at index 1 of BcText, so element 0 is never used. Each pass
            ' overwrites either Spmc or Bc, depending on optspmc, in the shared Spxx and adds one
            ' product. A zero bkid stops the loop and returns 0. Unlike the single-add path,
            ' add_bk is not called here.
            For i = 1 To UBound(fmult.BcText)
                If fmult.optspmc.Checked Then
                    SP.Spxx.Spmc = fmult.BcText(i)
                Else
                    SP.Spxx.Bc = fmult.BcText(i)
                End If
                _Bkid = SP.SP_Add("增加商品", False, 0)
                If _Bkid = 0 Then
                    Me.Cursor = Cursors.Default
                    Return 0
                End If


                UC_imglist1.save(_Bkid.ToString, _Bkid.ToString)

            Next

        End If
        ' Both callers pass True, so clearing depends only on the "keep screen after save" menu
        ' option.
        If Clear_Windows = True Then
            If Me.保存后界面保留不清空ToolStripMenuItem.Checked = False Then
                Me.Clear_Val(False)
            End If
        End If
        CmbLb.Text = old_lb
        TxtTxm.Focus()
        Me.Cursor = Cursors.Default
        Return _Bkid
    End Function
    ''' <summary>
    ''' Requires a product already loaded into LbSou_bkid. SP_Chg and the image save both use that
    ''' label's text as the product id. On any failure the method exits with the fields left as
    ''' entered.
    ''' </summary>
    Private Sub BtnChg_Click(sender As Object, e As EventArgs) Handles BtnChg.Click
        If LbSou_bkid.Text = "" Then
            MsgBox("您还没有选择要修改的商品！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If Write_xx_To_SP() = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If SP.SP_Chg(LbSou_bkid.Text, "更改商品") = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        UC_imglist1.save(LbSou_bkid.Text, LbSou_bkid.Text)

        Me.Cursor = Cursors.Default
        If Me.保存后界面保留不清空ToolStripMenuItem.Checked = False Then
            Me.Clear_Val(False)
        Else
            TxtTxm.Focus()
        End If
    End Sub
#Region "选择商品"

    ''' <summary>
    ''' Opens the finder in single-select mode. When a barcode is typed, it is pre-filtered with a
    ''' LIKE match on that barcode, with single quotes doubled. On OK, the first selected product is
    ''' loaded. The dialog is always disposed in Finally, and focus returns to the barcode box.
    ''' </summary>
    Private Sub BtnSelect_spbh_Click(sender As Object, e As EventArgs) Handles BtnSelect_spbh.Click
        Dim LC_Form As frmDoc_Find = Nothing
        Try
            LC_Form = New frmDoc_Find
            If LC_Form Is Nothing OrElse LC_Form.IsDisposed Then
                Exit Sub
            End If
            LC_Form.Set_Window_Work_State("单选")
            LC_Form.PanTv.Visible = True
            If TxtTxm.Text <> "" Then
                LC_Form.UC_find_windows_sp1.Txttxm.Text = TxtTxm.Text '给点初值显示用
                LC_Form.Set_Window_Findsql("bookinfo.[条形码] like '%" & TxtTxm.Text.Replace("'", "''") & "%'", False)
            End If
            LC_Form.WindowState = FormWindowState.Normal
            If LC_Form.ShowDialog = Windows.Forms.DialogResult.OK Then
                Call Load_Spxx(LC_Form.Select_SP_2(0), False)
                Cur_skip()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            If LC_Form IsNot Nothing Then
                LC_Form.Dispose()
            End If
            TxtTxm.Focus()
        End Try
    End Sub
#End Region

    Private Sub focusmove_Keydown(sender As Object, e As KeyEventArgs) Handles _
        txtsh.KeyDown,
        CmbLb.KeyDown,
        txtdj.KeyDown,
        txtspmc.KeyDown,
        TxtTxm.KeyDown,
        CmbDw.KeyDown,
        txtpfzk2.KeyDown,
        Txtpfzk1.KeyDown,
        txtjhzk.KeyDown,
        Txtzdlszk.KeyDown,
        Txtlszk.KeyDown,
        Chkjfsp_flag.KeyDown,
        Chkstop_flag.KeyDown,
        Cmbcbs.KeyDown,
        txtzhjhj.KeyDown,
        Txtcbj.KeyDown,
        Txtkcsx.KeyDown,
        Txtkcxx.KeyDown,
        ChkXgsp_Flag.KeyDown,
        Txtxgsl.KeyDown,
        cmbbc.KeyDown,
        cmbqtsx1.KeyDown,
        txtjhdj.KeyDown,
        chktzs_flag.KeyDown,
        chkqk_Flag.KeyDown,
        chkkctx_flag.KeyDown,
        txtzdpfzk.KeyDown,
        txtzdpfdj.KeyDown,
        txtzdlsdj.KeyDown,
        txtlsdj.KeyDown,
        txtpfdj2.KeyDown,
        txtpfdj1.KeyDown,
        txthydj.KeyDown,
        txthyzk.KeyDown,
        cmbzz.KeyDown,
        cmbyz.KeyDown,
        cmbkb.KeyDown,
        txttcds.KeyDown,
        txtys.KeyDown,
        cmbdz.KeyDown,
        cmbzd.KeyDown,
        txtpfdj4.KeyDown,
        txtpfdj3.KeyDown,
        txtpfzk3.KeyDown,
        txtpfzk4.KeyDown

        Dim c As String
        Dim _bkid As Long

        ' Proc_Cmb_Key classifies the key as "up" or "down". Any other result is ignored, as are
        ' keys pressed while the form is hidden.
        If Me.Visible = False Then Exit Sub
        c = Proc_Cmb_Key(Me, sender, e)
        ' Only two controls have an explicit upward target; for the others, nothing more happens
        ' in this handler.
        If c = "up" Then
            Select Case sender.Name.ToUpper
                Case TxtTxm.Name.ToUpper
                    TxtTxm.Focus()
                Case txtjhzk.Name.ToUpper
                    txtdj.Focus()
            End Select
            Exit Sub
        End If
        If c = "down" Then
            Select Case sender.Name.ToUpper
                ' Normalises the barcode, refreshes the helper grid and moves to the name box.
                Case TxtTxm.Name.ToUpper '条形码
                    TxtTxm.Text = OC_Str_Rules(TxtTxm.Text)
                    Call Disp_DGVFZB("条形码", TxtTxm.Text)
                    txtspmc.Focus()
                    Call Application.DoEvents()
                    txtspmc.Focus()
                    ' Searches for an existing product with an exact barcode match. If one is
                    ' found, it is loaded, with the second argument False while the form is in the
                    ' add state and True otherwise.
                    If TxtTxm.Text <> "" Then
                        '搜索原单
                        _bkid = Get_bkid_simp_From_Txm(TxtTxm.Text, "=", IIf(LOC_Int_lib_down_doc = 1, True, False))
                        If _bkid <> 0 Then
                            Call Load_Spxx(_bkid, IIf(Work_State_str = "增加商品", False, True))
                        End If
                    End If
                    ' Tax code and publisher are derived from the barcode only when still empty,
                    ' so user-entered values are kept.
                    If txtsh.Text = "" Then
                        txtsh.Text = SP.Get_SH_From_Txm(TxtTxm.Text)
                    End If
                    If Cmbcbs.Text = "" Then
                        Cmbcbs.Text = SP.Get_Cbs_From_Txm(TxtTxm.Text)
                    End If
                    Me.Focus()
                    txtspmc.Focus()
                    Call Cur_skip()
                Case txtspmc.Name.ToUpper '品名
                    txtspmc.Text = OC_Str_Rules(txtspmc.Text)
                    Call Disp_DGVFZB("品名", txtspmc.Text)
                Case txtdj.Name.ToUpper '单价
                    txtjhzk.Focus()
                ' After txtys, focus goes to the third wholesale discount when that panel is
                ' shown. Otherwise it goes to whichever of Add or Change is visible and enabled,
                ' with Add checked first.
                Case txtys.Name.ToUpper
                    If panpfzk34.Visible = True Then
                        txtpfzk3.Focus()
                    ElseIf BtnAdd.Visible = True And BtnAdd.Enabled = True Then
                        BtnAdd.Focus()
                    ElseIf BtnChg.Visible = True And BtnChg.Enabled = True Then
                        BtnChg.Focus()
                    End If
                Case txtpfdj4.Name.ToUpper
                    If BtnAdd.Visible = True And BtnAdd.Enabled = True Then
                        BtnAdd.Focus()
                    ElseIf BtnChg.Visible = True And BtnChg.Enabled = True Then
                        BtnChg.Focus()
                    End If
                Case txtzdpfdj.Name.ToUpper
                    Uc_Gys1.Focus()
                Case txtpfdj2.Name.ToUpper
                    ' The member discount is skipped when hidden, jumping to the limit retail
                    ' discount instead.
                    If txthyzk.Visible = True Then
                        txthyzk.Focus()
                    Else
                        Txtzdlszk.Focus()
                    End If
                Case Chkstop_flag.Name.ToUpper
                    Txtzdlszk.Focus()
                Case CmbLb.Name.ToUpper
                    CmbLb.Text = OC_Str_Rules(CmbLb.Text)
                    Call Disp_DGVFZB("类别", CmbLb.Text)
            End Select
        End If
    End Sub
End Class
