' Drives the retail screen's member, menu, timer and category-button actions on the shared grid
' DGV and its bound table Dt. Gift marking and row splitting rewrite a grid row's price, amount
' and commission cells and pass the old quantity and amount to JE_Row_Chg. The points-redemption
' handler copies up to four grid rows into that form's product slots. Sub-category buttons are
' rebuilt in order: Find_MinLb reads the category table, Load_MinLb clears the panel through
' Cls_MinLb, creates one button per name, sets Cur_MinLb and then calls Find_Doc. Option Compare
' Text makes every string comparison in this file case-insensitive, including the category-name
' match.
Option Compare Text

Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyQTLS.Mdl_QTLS
Imports WindowsApplication1.MyDevice.Mdl_硬件接口
Imports WindowsApplication1.abort_dj.Mdl_异常结算单据
Imports WindowsApplication1.OffLineSale.Mdl_断网销售
Imports WindowsApplication1.Mdl_全局变量

Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the redemption form without blocking and fills it with the member card and the first
    ''' four grid rows. Each grid row index 0 to 3 feeds slot 1 to 4 (Tag, quantity box and
    ''' Disp_Spinfo). The handler returns as soon as the index reaches 4, so a 6-row grid fills
    ''' slots 1-4 and rows 5-6 are ignored. Any exception in these steps is caught and shown as a
    ''' redemption failure.
    ''' </summary>
    Private Sub BtnUseHyJf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUseHyJf.Click, MnuUseHyJf.Click

        Try
            Dim Frmhyxx_jf_use_ As New frmhyxx_jf_use(False)
            If Frmhyxx_jf_use_ Is Nothing OrElse Frmhyxx_jf_use_.IsDisposed Then Exit Sub
            ' Show does not block, so the code below fills the form after it is already on screen.
            Frmhyxx_jf_use_.Show()
            If lbhykh.Text <> "" Then '选择会员编号
                Frmhyxx_jf_use_.txthykh.Text = lbhykh.Text
                ' The card number is written into txthykh before Get_Hyxx runs.
                Frmhyxx_jf_use_.Get_Hyxx()
                Frmhyxx_jf_use_.txtjf.Focus()

            End If


            If DGV.Rows.Count > 0 Then '表格内容传递
                For DgvRowIndex As Integer = 0 To DGV.Rows.Count - 1
                    If DgvRowIndex >= 4 Then
                        Exit Sub
                    End If
                    Select Case DgvRowIndex
                        Case 0
                            ' The slot button's Tag keeps bkid as text, while Disp_Spinfo receives
                            ' the cell's raw value.
                            Frmhyxx_jf_use_.BtnSelect_sp1.Tag = DGV.Rows(DgvRowIndex).Cells("bkid").Value.ToString
                            Frmhyxx_jf_use_.txtSL1.Text = DGV.Rows(DgvRowIndex).Cells("数量").Value.ToString
                            Frmhyxx_jf_use_.Disp_Spinfo(DGV.Rows(DgvRowIndex).Cells("bkid").Value)
                        Case 1
                            Frmhyxx_jf_use_.BtnSelect_sp2.Tag = DGV.Rows(DgvRowIndex).Cells("bkid").Value.ToString
                            Frmhyxx_jf_use_.txtSL2.Text = DGV.Rows(DgvRowIndex).Cells("数量").Value.ToString
                            Frmhyxx_jf_use_.Disp_Spinfo(DGV.Rows(DgvRowIndex).Cells("bkid").Value)
                        Case 2
                            Frmhyxx_jf_use_.BtnSelect_sp3.Tag = DGV.Rows(DgvRowIndex).Cells("bkid").Value.ToString
                            Frmhyxx_jf_use_.txtSL3.Text = DGV.Rows(DgvRowIndex).Cells("数量").Value.ToString
                            Frmhyxx_jf_use_.Disp_Spinfo(DGV.Rows(DgvRowIndex).Cells("bkid").Value)
                        Case 3
                            Frmhyxx_jf_use_.BtnSelect_sp4.Tag = DGV.Rows(DgvRowIndex).Cells("bkid").Value.ToString
                            Frmhyxx_jf_use_.txtSL4.Text = DGV.Rows(DgvRowIndex).Cells("数量").Value.ToString
                            Frmhyxx_jf_use_.Disp_Spinfo(DGV.Rows(DgvRowIndex).Cells("bkid").Value)
                    End Select
                Next
            End If


        Catch ex As Exception
            MessageBox.Show("积分换购操作失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub BtnHy_Lsqk_Js_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHy_Lsqk_Js.Click, MnuHy_Lsqk_Js.Click

        ' Passes the current member card text, which may be empty, and puts focus back on the
        ' barcode box once the dialog closes.
        Dim Frmqt_Hy_Lsqk_Js_ As New Frmqt_Hy_Lsqk_Js(lbhykh.Text)
        Frmqt_Hy_Lsqk_Js_.ShowDialog()
        txtbhtm.Focus()
    End Sub

    Private Sub Timer_time_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_time.Tick
        lbmain.Text = Loc_Str_QTLS_Window_Text
        ' Both timers rebuild Me.Text from scratch, so the title shows whatever the most recent
        ' tick of either timer wrote.
        Me.Text = Loc_Str_QTLS_Window_Text & Space(5) & Now.ToString("yyyy-MM-dd HH:mm:ss") & Space(5) & IIf(Cur_OffLine_State_Flag, "断网销售", "连机销售")

    End Sub

    Private Sub Timer_GD_disp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_GD_disp.Tick
        Dim Cur_Jygq_Num As Long
        Cur_Jygq_Num = Read_Jygq_RecNum(OC_Curr_StoreName, OC_Curr_jqbh)
        ' Rebuilds the title, then adds the pending-order count from Read_Jygq_RecNum only when it
        ' is above zero.
        Me.Text = Loc_Str_QTLS_Window_Text & Space(5) & Now.ToString("yyyy-MM-dd HH:mm:ss") & Space(5) & IIf(Cur_OffLine_State_Flag, "断网销售", "连机销售")
        If Cur_Jygq_Num > 0 Then
            ' With a count of 3, the title ends with five spaces followed by "挂单:3笔".
            Text &= Space(5) & "挂单:" & Cur_Jygq_Num.ToString & "笔"

        End If
    End Sub

    Private Sub MnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHelp.Click
        Show_Help("前台零售")
    End Sub

    Private Sub MnuOfflineSale_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOfflineSale_Down.Click
        Down_Info(True, True)
    End Sub

    Private Sub MnuOfflineSale_Upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOfflineSale_Upload.Click
        Upload_Data(False, True)
    End Sub

    Private Sub Timer_OfflineSale_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_OfflineSale.Tick


    End Sub

    Private Sub BtnTh_SOu_Djbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTh_SOu_Djbh.Click, MNUTh_SOu_Djbh.Click

        ' Only bills of type YwDj_Type.Lsd are offered. A bill is loaded and shown only when the
        ' picker returns OK.
        Dim Frmselect_djbh_ As New frmselect_djbh
        Dim Frmyhjje_ As Frmqt_dj_info
        Frmselect_djbh_.Set_DjType = YwDj_Type.Lsd
        If Frmselect_djbh_.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Frmyhjje_ = New Frmqt_dj_info
            Frmyhjje_.Load_Dj(Frmselect_djbh_.Txtdjbh.Text)
            Frmyhjje_.ShowDialog()
        End If

        ' TH_Flag is reset only while optth is disabled; otherwise it keeps its value.
        If Not optth.Enabled Then
            TH_Flag = False
        End If
        txtbhtm.Focus()


    End Sub

    Private Sub MnuSoft_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSoft_Update.Click
        Dim Frmset_SoftUpdate_ As New FrmSet_SoftUpdate
        Frmset_SoftUpdate_.ShowDialog()
        '检查更新
    End Sub

    Private Sub MnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAbout.Click
        Dim Frmabout_ As New frmabout
        Frmabout_.ShowDialog()
        txtbhtm.Focus()

    End Sub

    Private Sub MnuSys_Rec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSys_Rec.Click

        Dim Frmreport_sysrec_ As New frmreport_sysrec
        If Frmreport_sysrec_ Is Nothing OrElse Frmreport_sysrec_.IsDisposed Then Exit Sub
        Frmreport_sysrec_.ShowDialog()
        txtbhtm.Focus()

    End Sub

    Private Sub MnuPrnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrnSet.Click

        Dim Frmset_prn_ As New frmset_prn
        If Frmset_prn_ Is Nothing OrElse Frmset_prn_.IsDisposed Then Exit Sub
        Frmset_prn_.ShowDialog()
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is disposed
        ' explicitly here.
        Frmset_prn_.Dispose()
        txtbhtm.Focus()

    End Sub

    Private Sub mnuset_gsxx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuset_gsxx.Click
        Dim FrmSet_gsxx_ As New FrmSet_gsxx(True)
        If FrmSet_gsxx_ Is Nothing OrElse FrmSet_gsxx_.IsDisposed Then Exit Sub
        FrmSet_gsxx_.ShowDialog()
    End Sub


    Private Sub BtnZsSp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZsSp.Click, MnuZsSp.Click

        ZsSp_Row()
        txtbhtm.Focus()
    End Sub

    ''' <summary>
    ''' Marks selected grid rows as free gifts. If the employee lacks the "零售_赠送商品" right, frmenter
    ''' must return OK before anything continues, and the user must then confirm. Rows that already
    ''' have an 活动类型 are skipped. A row gifted once gets the type "赠送商品", so gifting it again does
    ''' nothing. If no selected row qualifies, the current row is tried instead. When the selection
    ''' holds only rows already in an activity and the current row is also in one, the "not
    ''' selected" message is shown.
    ''' </summary>
    Private Sub ZsSp_Row()
        Dim Flag As Boolean
        Dim Frmenter_ As frmenter
        Dim Row_JE, Row_SL, Row_SL_Cur, Row_JE_Cur As Decimal

        If Not OC_Check_Ygqx("零售_赠送商品", False, "") Then
            Frmenter_ = New frmenter("零售_赠送商品")
            If Frmenter_.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        End If

        If MessageBox.Show("您确认要赠送商品吗？" & vbCrLf & "注:已参加活动的商品不可以赠送！", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Flag = False
        ' Walks the rows from the last to the first and acts only on rows that are selected.
        For Row_Index As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(Row_Index).Selected = True Then
                If DGV.Rows(Row_Index).Cells("活动类型").Value.ToString = "" Then
                    ' Quantity and amount are read before the cells are zeroed, so JE_Row_Chg
                    ' receives the values the row had before the gift.
                    Row_SL = DGV.Rows(Row_Index).Cells("数量").Value
                    Row_JE = DGV.Rows(Row_Index).Cells("金额").Value
                    DGV.Rows(Row_Index).Cells("单价").Value = 0
                    DGV.Rows(Row_Index).Cells("金额").Value = 0
                    DGV.Rows(Row_Index).Cells("提成金额").Value = 0

                    DGV.Rows(Row_Index).Cells("活动名称").Value = "赠送商品"
                    DGV.Rows(Row_Index).Cells("活动类型").Value = "赠送商品"

                    Insert(YwDj_Type.Lsd, Me.txtdjbh.Text, DGV.Rows(Row_Index).Cells("bkid").Value, DGV.Rows(Row_Index).Cells("折扣").Value, 0, "赠送商品")
                    ' A system log entry is written only when LOA_Int_Qtls_Sysrec_ALL equals 1.
                    If LOA_Int_Qtls_Sysrec_ALL = 1 Then
                        MyProg.Mdl_公共子程序.Sysrec_Add(Now, OC_Curr_Gh, "前台零售-赠送商品-商品:" & DGV.Rows(Row_Index).Cells("品名").Value.ToString)
                    End If
                    JE_Row_Chg(3, DGV.Rows(Row_Index), Row_SL, Row_JE)
                    Flag = True
                End If
            End If
        Next

        ' Fallback for when nothing selected qualified: apply the same changes to DGV.CurrentRow,
        ' if there is one.
        If Not Flag Then
            If DGV.CurrentRow IsNot Nothing Then
                If DGV.CurrentRow.Cells("活动类型").Value.ToString = "" Then
                    If LOA_Int_Qtls_Sysrec_ALL = 1 Then
                        MyProg.Mdl_公共子程序.Sysrec_Add(Now, OC_Curr_Gh, "前台零售-赠送商品-商品:" & DGV.CurrentRow.Cells("品名").Value.ToString)
                    End If
                    Row_SL_Cur = DGV.CurrentRow.Cells("数量").Value
                    Row_JE_Cur = DGV.CurrentRow.Cells("金额").Value
                    DGV.CurrentRow.Cells("单价").Value = 0
                    DGV.CurrentRow.Cells("金额").Value = 0
                    DGV.CurrentRow.Cells("提成金额").Value = 0
                    DGV.CurrentRow.Cells("活动名称").Value = "赠送商品"
                    DGV.CurrentRow.Cells("活动类型").Value = "赠送商品"
                    Insert(YwDj_Type.Lsd, Me.txtdjbh.Text, DGV.CurrentRow.Cells("bkid").Value, DGV.CurrentRow.Cells("折扣").Value, 0, "赠送商品")
                    JE_Row_Chg(3, DGV.CurrentRow, Row_SL_Cur, Row_JE_Cur)
                    Flag = True
                End If
            End If
        End If
        If Flag Then
            ' After at least one row changed, the row numbers are rewritten and Pd_Disp receives
            ' the total shown in txthjje.
            Class_Dgv.OC_Dgv_XH_rewrite()
            Pd_Disp("总计", "", 0, txthjje.Text, 0)
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品！")
        End If

    End Sub

    Private Sub TxtBhTm_SetFocus()
        ' Focus is moved only when the barcode box can actually take it; the click and focus
        ' handlers below all route through here.
        If txtbhtm.Enabled And txtbhtm.Visible Then
            txtbhtm.Focus()
        End If
    End Sub

    Private Sub FlowLayoutPanel_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlowLayoutPanel_Btn.Click, PanInput_hjje.Click, PanInput_sp.Click, PanInput_hjqt.Click, chkprn.Click
        TxtBhTm_SetFocus()
    End Sub

    ''' <summary>
    ''' Any summary box that gets focus passes it straight back to the barcode box, so these boxes
    ''' never keep the keyboard.
    ''' </summary>
    Private Sub txthjje_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthjje.GotFocus, txthjspzl.GotFocus, txthjje_sou.GotFocus, txthjsl.GotFocus, txthjyhje.GotFocus
        TxtBhTm_SetFocus()
    End Sub

    Private Sub txtsl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsl.KeyDown
        Select Case e.KeyCode
            ' Up or Enter in the quantity box returns to the barcode box; other keys are left
            ' alone.
            Case Keys.Up, Keys.Enter
                txtbhtm.Focus()
            Case Else

        End Select
    End Sub

    Private Sub MnuSet_Offlinesale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSet_Offlinesale.Click
        Dim Frmset_offlinesale_ As New FrmSet_OffLineSale
        Frmset_offlinesale_.FormBorderStyle = FormBorderStyle.Sizable
        Frmset_offlinesale_.ShowDialog()
    End Sub

    ''' <summary>
    ''' Setting either status property rebuilds the label as "info,count" from both backing fields.
    ''' When both are empty, the lone "," is cleared, while info "A" with an empty count shows "A,".
    ''' </summary>
    Private Property Str_Up_Dj_Info() As String
        Get
            Return _Str_Up_Dj_Info
        End Get
        Set(ByVal Value As String)
            _Str_Up_Dj_Info = Value
            lbUp_Dj_info_And_Jygq.Text = _Str_Up_Dj_Info & "," & _Str_Jygq_Num
            If lbUp_Dj_info_And_Jygq.Text = "," Then
                lbUp_Dj_info_And_Jygq.Text = ""
            End If
            ' Keeps the label 30 pixels from the form's right edge: a 1024-wide form with a
            ' 200-wide label puts it at Left 794.
            lbUp_Dj_info_And_Jygq.Left = Width - lbUp_Dj_info_And_Jygq.Width - 30

        End Set
    End Property

    Private Property Str_Jygq_Num() As String
        Get
            Return _Str_Jygq_Num
        End Get
        Set(ByVal Value As String)
            _Str_Jygq_Num = Value
            lbUp_Dj_info_And_Jygq.Text = _Str_Up_Dj_Info & "," & _Str_Jygq_Num
            If lbUp_Dj_info_And_Jygq.Text = "," Then
                lbUp_Dj_info_And_Jygq.Text = ""
            End If
            lbUp_Dj_info_And_Jygq.Left = Width - lbUp_Dj_info_And_Jygq.Width - 30
            ' Unlike Str_Up_Dj_Info, this setter also reapplies the black-and-white window
            ' styling.
            MyProg.Mdl_公共子程序.Set_Window_Black_White(Me)
        End Set
    End Property

    Private Sub BtnHy_Chg_pass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHy_Chg_pass.Click, MnuHy_Chg_Pass.Click

        Dim Frmhyxx_GetHykh_ As frmhyxx_GetHykh
        Dim Frmhyxx_Input_New_Pass_ As frmhyxx_Input_New_Pass
        Dim Hykh As String
        ' Requires the "更改会员密码" right, then a card number from frmhyxx_GetHykh. The new-password
        ' form opens only if that dialog returns OK.
        If Not OC_Check_Ygqx("更改会员密码", True, "") Then
            Exit Sub
        End If

        Frmhyxx_GetHykh_ = New frmhyxx_GetHykh(True, "消费", False, False)
        If Frmhyxx_GetHykh_.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Hykh = ""
        Hykh = Frmhyxx_GetHykh_.txthykh.Text
        Frmhyxx_Input_New_Pass_ = New frmhyxx_Input_New_Pass(Hykh)
        Frmhyxx_Input_New_Pass_.ShowDialog()

    End Sub


    Private Sub BtnHy_CZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHy_CZ.Click, MnuHy_CZ.Click
        Dim Frmhyxx_hycz_ As frmhyxx_hycz

        ' Requires the "会员充值" right. The top-up form is then prefilled with the card number from
        ' lbhykh, which may be empty.
        If Not OC_Check_Ygqx("会员充值", True, "") Then
            Exit Sub
        End If
        Frmhyxx_hycz_ = New frmhyxx_hycz(True)

        If Frmhyxx_hycz_ Is Nothing OrElse Frmhyxx_hycz_.IsDisposed Then Exit Sub
        Frmhyxx_hycz_.txthykh.Text = lbhykh.Text


        Frmhyxx_hycz_.txthykh.Focus()

        Frmhyxx_hycz_.ShowDialog()

    End Sub

    ''' <summary>
    ''' Splits grid row DgvRowNum in two. The row keeps NewRow_SPSL units, and a copy holding the
    ''' remainder is appended to Dt. Both rows recompute 码洋 = 单价×数量, 金额 = je_to_zero(单价×数量×折扣) and
    ''' 提成金额 = 金额×提成点数. For example, 5 units at 单价 10 and 折扣 0.9 split by 2 give 2 units (码洋 20, 金额
    ''' from 18) and 3 units (码洋 30, 金额 from 27). Grid row indexes must match Dt row indexes.
    ''' Returns False after showing a message with the 1-based row number if anything throws.
    ''' </summary>
    Public Function DGV_Row_SPLIT(ByVal DgvRowNum As Integer, ByVal NewRow_SPSL As Decimal) As Boolean
        Dim Row_JE, Row_SL As Decimal
        Dim i As Integer
        Dim Dr_Temp As DataRow
        Try
            Row_SL = DGV.Rows(DgvRowNum).Cells("数量").Value
            Row_JE = DGV.Rows(DgvRowNum).Cells("金额").Value
            Dr_Temp = Dt.NewRow
            For i = 0 To Dt.Columns.Count - 1
                ' Every column is copied before the original row is changed, so Dr_Temp still
                ' holds the full original quantity.
                Dr_Temp(CInt(i)) = Dt.Rows(DgvRowNum).Item(i)
            Next
            '前拆分
            Dt.Rows(DgvRowNum)("数量") = NewRow_SPSL
            Dt.Rows(DgvRowNum)("码洋") = Dt.Rows(DgvRowNum)("单价") * Dt.Rows(DgvRowNum)("数量")
            Dt.Rows(DgvRowNum)("金额") = je_to_zero(Dt.Rows(DgvRowNum)("单价") * Dt.Rows(DgvRowNum)("数量") * Dt.Rows(DgvRowNum)("折扣"))
            Dt.Rows(DgvRowNum)("提成金额") = Dt.Rows(DgvRowNum)("金额") * Dt.Rows(DgvRowNum)("提成点数")
            '后拆分
            Dr_Temp("数量") -= NewRow_SPSL
            Dr_Temp("码洋") = Dr_Temp("单价") * Dr_Temp("数量")
            Dr_Temp("金额") = je_to_zero(Dr_Temp("单价") * Dr_Temp("数量") * Dr_Temp("折扣"))
            Dr_Temp("提成金额") = Dr_Temp("金额") * Dr_Temp("提成点数")
            Dt.Rows.Add(Dr_Temp)
            DGV.DataSource = Dt
            ' Both JE_Row_Chg calls receive the original full quantity and amount read before the
            ' split.
            JE_Row_Chg(3, DGV.Rows(DgvRowNum), Row_SL, Row_JE)
            ' This treats the grid's last row as the copy just appended to Dt.
            JE_Row_Chg(3, DGV.Rows(DGV.Rows.Count - 1), Row_SL, Row_JE)
            Return True
        Catch ex As Exception
            MessageBox.Show("表格行:" & (DgvRowNum + 1).ToString & " 拆分失败！" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Row headers are hidden in every case. All other styling happens only when
    ''' LOC_Int_QtLS_Color_Black is nonzero. With Only_Dgv_Flag False, only the window-level
    ''' Set_Window_Black_White call runs.
    ''' </summary>
    Public Sub Set_Color_Style(ByVal Only_Dgv_Flag As Boolean)
        Dim Dgv_Cell As DataGridViewColumn
        Dim Dgv_Row As DataGridViewRow

        DGV.RowHeadersVisible = False
        If LOC_Int_QtLS_Color_Black = 0 Then Exit Sub
        '黑色背景，白色前景'
        Set_Window_Black_White(Me)
        If Only_Dgv_Flag Then
            DGV.BackgroundColor = Color.Black
            DGV.GridColor = Color.Red

            DGV.DefaultCellStyle.ForeColor = Color.White
            DGV.DefaultCellStyle.BackColor = Color.Black
            DGV.DefaultCellStyle.SelectionForeColor = Color.Black
            DGV.DefaultCellStyle.SelectionBackColor = Color.White

            ' Header cell colors take effect only when header visual styles are turned off.
            DGV.EnableHeadersVisualStyles = False

            For Each Dgv_Cell In DGV.Columns
                Dgv_Cell.DefaultCellStyle.ForeColor = Color.White
                Dgv_Cell.DefaultCellStyle.BackColor = Color.Black

                DGV.Columns(Dgv_Cell.Index).HeaderCell.Style.ForeColor = Color.White
                DGV.Columns(Dgv_Cell.Index).HeaderCell.Style.BackColor = Color.Black


            Next

            ' Styles on existing rows take precedence over column styles. Rows added later get
            ' only the column and default styles set above.
            For Each Dgv_Row In DGV.Rows
                Dgv_Row.DefaultCellStyle.ForeColor = Color.White
                Dgv_Row.DefaultCellStyle.BackColor = Color.Black
            Next
        Else

        End If


    End Sub

    Private Sub frmqt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The barcode box's background serves as the marker for whether the scheme is already
        ' applied. This path reapplies it only when the setting is exactly 1.
        If (txtbhtm.BackColor <> Color.Black) And LOC_Int_QtLS_Color_Black = 1 Then
            Set_Color_Style(True)
        End If

    End Sub


    Private Sub chkdefault_sl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkdefault_sl.CheckedChanged

        ' Changes to the checkbox while the form is hidden are ignored.
        If Not Visible Then
            Exit Sub
        End If
        If chkdefault_sl.Checked Then
            Dim Cur_Not_Pay_Je As Integer = 1
            Dim Str_Pay_stype As String = ""
            '输入数量
            Dim Frmqt_chg_sl_ As New frmqt_chg_sl
            Frmqt_chg_sl_.Lbzl.Text = "默认数量:"
            Frmqt_chg_sl_.Text = "默认数量"
            Frmqt_chg_sl_.txtsl.Text = txtsl.Text.ToString
            ' Cancelling leaves the box checked and txtsl unchanged.
            If Frmqt_chg_sl_.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' CInt rounds to even, so 2.5 becomes 2 and 3.5 becomes 4. Non-numeric text throws,
            ' and nothing here catches it.
            Cur_Not_Pay_Je = CInt(CDec(Frmqt_chg_sl_.txtsl.Text))
            txtsl.Text = Cur_Not_Pay_Je.ToString(OC_format_Num)
        Else
            txtsl.Text = "1"
        End If
        txtbhtm.Focus()
    End Sub

    ''' <summary>
    ''' The panel's buttons are first copied into an array and only then removed and disposed.
    ''' Removing them inside the For Each would change the collection being enumerated. The For Each
    ''' casts every child to uc_lb_max, so any other control type in the panel throws. An empty
    ''' panel leaves Labels_Count at -1 and skips the removal loop.
    ''' </summary>
    Private Sub Cls_MaxLb()
        Me.FlowLayoutDocSPLBmax.Height = LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh + 5
        Me.ResizeRedraw = False
        Dim Control_Array() As uc_lb_max = Nothing
        Dim Labels_Count As Integer

        Labels_Count = -1
        For Each Ctl As uc_lb_max In Me.FlowLayoutDocSPLBmax.Controls

            Labels_Count += 1
            ReDim Preserve Control_Array(Labels_Count)
            Control_Array(Labels_Count) = Ctl
        Next

        For i = Labels_Count To 0 Step -1
            Me.FlowLayoutDocSPLBmax.Controls.Remove(Control_Array(i))
            Control_Array(i).Dispose()
            Control_Array(i) = Nothing
        Next
        Me.ResizeRedraw = True
    End Sub
    ''' <summary>
    ''' Same two-pass clearing as Cls_MinLb above, applied to the sub-category panel and uc_lb_min.
    ''' </summary>
    Private Sub Cls_MinLb()
        Me.FlowLayoutDocSPLBmin.Height = LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh + 5
        Me.ResizeRedraw = False
        Dim Control_Array() As uc_lb_min = Nothing
        Dim Labels_Count As Integer

        Labels_Count = -1
        For Each Ctl As uc_lb_min In Me.FlowLayoutDocSPLBmin.Controls

            Labels_Count += 1
            ReDim Preserve Control_Array(Labels_Count)
            Control_Array(Labels_Count) = Ctl
        Next

        For i = Labels_Count To 0 Step -1
            Me.FlowLayoutDocSPLBmin.Controls.Remove(Control_Array(i))
            Control_Array(i).Dispose()
            Control_Array(i) = Nothing
        Next
        Me.ResizeRedraw = True
    End Sub

    ''' <summary>
    ''' Reads product categories in 顺序 order and collects the ones that follow Cur_MaxLb while their
    ''' 类别层次 is above 1, stopping at the next level-1 row. With A(1), a1(2), a2(2), B(1), b1(2),
    ''' selecting A gives [a1, a2] and selecting B gives [b1]. No rows, no match or no followers all
    ''' call Load_MinLb(Nothing). The Finally block closes the reader and restores the cursor even
    ''' after the Catch exits.
    ''' </summary>
    Private Sub Find_MinLb()

        ' Pending window messages are processed before the wait cursor is set.
        Application.DoEvents()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim DR As OleDb.OleDbDataReader
        Dim Myrs As IDataReader
        Dim SqlStr As String = ""
        SqlStr = "select 类别,类别层次 from [类别]  where  项目='商品' order by 顺序"
        DR = Nothing
        Try
            Dim DocSPLbMinmc() As String = Nothing
            Myrs = DR
            CNmain.RunSql(SqlStr.ToString, Myrs)
            DR = Myrs
            If Not DR.HasRows Then
                Load_MinLb(Nothing)
            Else
                Dim iCount As Integer = -1
                Dim Flag As Boolean = False
                Do While DR.Read

                    If DR("类别") = Cur_MaxLb Then
                        Flag = True
                    Else
                        If Flag Then
                            If DR("类别层次") > 1 Then
                                iCount += 1
                                ReDim Preserve DocSPLbMinmc(iCount)
                                DocSPLbMinmc(iCount) = DR("类别")
                            Else    '查到下一个大类，跳出！
                                Exit Do
                            End If
                        End If
                    End If

                Loop

                If iCount = -1 Then
                    Load_MinLb(Nothing)
                Else

                    Load_MinLb(DocSPLbMinmc)
                End If

            End If

        Catch ex As Exception
            MsgBox("显示小类名称失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        Finally
            If Not IsNothing(DR) Then
                DR.Close()
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the sub-category buttons after Cls_MinLb has disposed the old ones. Each name gets
    ''' a uc_lb_min sized and styled from the touch-screen settings and wired to MinLb_Click.
    ''' Cur_MinLb becomes the first name, or "" when nothing is passed. Find_Doc("") runs in both
    ''' cases, after Cur_MinLb is set.
    ''' </summary>
    Private Sub Load_MinLb(ByVal MinLbmc() As String)
        Cls_MinLb()
        If MinLbmc Is Nothing Then
            Cur_MinLb = ""
        Else
            ' The MinLb array is replaced with one sized to the incoming names, so index i always
            ' matches MinLbmc(i).
            ReDim MinLb(MinLbmc.GetUpperBound(0))
            For i = 0 To MinLbmc.GetUpperBound(0)
                MinLb(i) = New uc_lb_min
                MinLb(i).Btn.Text = MinLbmc(i)

                MinLb(i).Width = LOC_Int_Qtls_Fun_Btn_TouchScreen_Width
                MinLb(i).Height = LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh
                MinLb(i).Btn.Font = New Drawing.Font("宋体", LOC_Int_Qtls_Fun_Btn_TouchScreen_fontsize, FontStyle.Bold)
                AddHandler MinLb(i).Btn.Click, AddressOf MinLb_Click
                Me.FlowLayoutDocSPLBmin.Controls.Add(MinLb(i))
            Next
            If MinLbmc.GetUpperBound(0) >= 0 Then
                Cur_MinLb = MinLbmc(0)
            End If
        End If

        '默认选择第一个小类名称
        Find_Doc("")
    End Sub


End Class
