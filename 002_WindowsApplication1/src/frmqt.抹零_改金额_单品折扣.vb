' Adjusts sale-line prices on the retail form in three ways: it strips promotions from rows and
' re-prices them, lowers the whole ticket total by spreading the reduction over rows as discounts,
' and applies a per-item discount through a dialog. The total paths run from the button handlers
' through Chg_ZD_Je into Chg_ZD_XCJE. Every path edits the same DGV cells (数量, 单价, 折扣, 金额, 提成点数).
' It then recomputes 金额 and 提成金额 and calls JE_Row_Chg(3, row, quantity, amount) so totals
' elsewhere follow. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports WindowsApplication1.MyHD
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyDevice
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.HY_wxxcx

Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every row whose 活动名称 matches a non-empty entry of Del_Row_Hdmc loses its promotion and
    ''' returns to the price and discount that Get_Ls_DjANDZk supplies for its bkid and quantity.
    ''' </summary>
    Public Sub Clear_Hdmc_Samp_Row(ByVal Del_Row_Hdmc() As String)
        Dim I, J As Integer

        For I = 0 To Del_Row_Hdmc.GetUpperBound(0)
            If Del_Row_Hdmc(I) <> "" Then
                For J = 0 To DGV.Rows.Count - 1
                    If DGV.Rows.Count = 0 Then Exit For
                    ' Rows named 赠送商品 are never reset, even when that name is in the list.
                    If DGV.Rows(J).Cells("活动名称").Value.ToString = Del_Row_Hdmc(I) And DGV.Rows(J).Cells("活动名称").Value.ToString <> "赠送商品" Then
                        DGV.Rows(J).Cells("活动名称").Value = ""
                        DGV.Rows(J).Cells("活动类型").Value = ""
                        Dim lngDj As Decimal = 0
                        Dim lngZk As Decimal = 0
                        ' lngDj and lngZk are filled by the call and then replace the promotional
                        ' price and discount.
                        Get_Ls_DjANDZk(DGV.Rows(J).Cells("bkid").Value, DGV.Rows(J).Cells("数量").Value, lngDj, lngZk)
                        DGV.Rows(J).Cells("单价").Value = lngDj
                        DGV.Rows(J).Cells("折扣").Value = lngZk
                        ' For example, quantity 2, price 30 and discount 0.8 give 码洋 60 and 金额 48.
                        ' With 提成点数 0.05 that makes 提成金额 2.4.
                        DGV.Rows(J).Cells("码洋").Value = DGV.Rows(J).Cells("数量").Value * DGV.Rows(J).Cells("单价").Value
                        DGV.Rows(J).Cells("金额").Value = DGV.Rows(J).Cells("数量").Value * DGV.Rows(J).Cells("单价").Value * DGV.Rows(J).Cells("折扣").Value
                        DGV.Rows(J).Cells("提成金额").Value = DGV.Rows(J).Cells("金额").Value * DGV.Rows(J).Cells("提成点数").Value
                        ' The amount passed here is the recomputed one, not the amount the row
                        ' held before the reset.
                        JE_Row_Chg(3, DGV.Rows(J), DGV.Rows(J).Cells("数量").Value, DGV.Rows(J).Cells("金额").Value)
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' The operator must confirm before the total's fractional part is dropped.
    ''' </summary>
    Private Sub btnhjje_del_xsd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhjje_del_xsd.Click, Mnuhjje_del_xsd.Click
        If MessageBox.Show("您确认要将当前合计金额的零头抹去吗？", "抹零", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return
        End If
        Chg_ZD_Je("合计抹零")
    End Sub


    Private Sub BtnChg_ZD_Je_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChg_ZD_Je.Click, MnuChg_ZD_Je.Click
        Chg_ZD_Je("更改整单金额")
    End Sub


    ''' <summary>
    ''' Checks permission and the configured shortfall limit, then works out the new total. For 合计抹零
    ''' it truncates; otherwise it asks for the amount actually collected. The difference is handed
    ''' to Chg_ZD_XCJE for all goods, and the customer display shows the new total. It returns False
    ''' on any refusal or exception.
    ''' </summary>
    Private Function Chg_ZD_Je(ByVal Chg_Mode As String) As Boolean
        Try
            ' Without the 零售_允许修改整单金额 right, a frmenter dialog must be confirmed with OK;
            ' cancelling aborts and returns focus to the barcode box.
            If OC_Check_Ygqx("零售_允许修改整单金额", False, "") = False Then
                Using mention As New frmenter("零售_允许修改整单金额")
                    If mention.ShowDialog() <> DialogResult.OK Then
                        txtbhtm.Focus()
                        Return False
                    End If
                End Using
            End If


            ' A zero setting means shortfalls are not allowed at all, so no reduction is possible.
            If LOC_Int_QTLS_ssje = 0 Then
                MessageBox.Show("系统设置了不允许少收！")
                Return False
            End If

            ' The maximum shortfall must be positive; it caps the reduction checked below.
            If LOA_Sng_QTLS_ssje_ss <= 0 Then
                MessageBox.Show("系统设置里没有规定可少收的金额，请先在系统设置里进行修改！")
                Return False
            End If

            If Not IsNumeric(txthjje.Text) OrElse CDec(txthjje.Text) <= 0 Then
                MessageBox.Show("没有金额可以修改！")
                Return False
            End If
            Dim New_Hjje As Decimal
            Select Case Chg_Mode
                Case "合计抹零"
                    ' Int truncates, so a total of 128.75 becomes 128, a reduction of 0.75.
                    New_Hjje = Int(CDec(txthjje.Text))
                Case Else
                    Dim sfje As String = ""
                    ' The default is the current total. Cancelling returns an empty string, which
                    ' fails IsNumeric and aborts.
                    sfje = InputBox("输入实际收取的金额( 小于" & txthjje.Text & " ):" & vbNewLine & vbNewLine _
                                     & "只可以用来调低金额" & vbNewLine & vbNewLine _
                                        & "调低的金额差价会在商品上以折扣的方式体现出来", "输入金额累计", txthjje.Text, -1, -1)
                    If Not IsNumeric(sfje) Then
                        Return False
                    End If
                    New_Hjje = CDec(sfje)
                    ' The typed amount goes through qtjelj_je_xs before the limit check, so the
                    ' check uses the adjusted value.
                    New_Hjje = qtjelj_je_xs(New_Hjje)

            End Select
            ' For example, with a limit of 5, lowering 128.75 to 120 (a reduction of 8.75) is
            ' refused.
            If Val(txthjje.Text) - New_Hjje > LOA_Sng_QTLS_ssje_ss Then
                MessageBox.Show("系统设置允许最多可以少收 " & LOA_Sng_QTLS_ssje_ss.ToString(LOA_Str_dj_xsd) & "元 ，您超出了限度！")
                Return False
            End If

            Dim New_XCJE As Decimal
            ' The reduction passed on is measured from txthjje_sou, not from the displayed txthjje
            ' checked above.
            New_XCJE = CDec(txthjje_sou.Text) - New_Hjje

            Chg_ZD_XCJE(New_XCJE, "所有商品", 0)

            ' txthjje is re-read here, so the display shows the total after the rows were changed.
            Call Pd_Disp("总计", "", 0, CDec(txthjje.Text), 0)

            txtbhtm.Focus()
            Return True
        Catch ex As Exception
            MessageBox.Show("修改整单金额失败！" & vbNewLine & ex.Message)
            Return False
        Finally
            txtbhtm.Focus()
        End Try
    End Function

    ''' <summary>
    ''' Spreads a reduction of XCJE over the DGV rows whose 类别 passes Check_Splb for Hdsplb. Each
    ''' eligible row loses the same fraction of its amount, and any rounding residue is then taken
    ''' from the row with the largest amount. It returns False without changing rows when nothing
    ''' can be reduced or XCJE exceeds the reducible amount.
    ''' </summary>
    Public Function Chg_ZD_XCJE(ByVal XCJE As Decimal, ByVal Hdsplb As String, ByVal salesp_lb_name As Long, Optional ByVal JS_Type As String = "") As Boolean
        Dim IsOverTime As Boolean = False
        Dim allow_je As Decimal = 0
        ' For JS_Type "4", the reducible amount is the order's goods money plus psmoney, and the
        ' eligible-goods count check is skipped.
        If JS_Type = CStr(4) Then

            allow_je = mdl_wxxcx_hy_para.ORDER_INFO.hjspssmoney + mdl_wxxcx_hy_para.ORDER_INFO.psmoney
        Else
            allow_je = Get_Qt_Dgv_Allow_Mj_je(Me, Hdsplb, salesp_lb_name, IsOverTime)
            If allow_je <= 0 Then
                MessageBox.Show("没有金额可以修改！")
                Return False
            End If
        End If


        ' cha_je is the target reducible total after the reduction.
        Dim cha_je As Decimal = allow_je - XCJE
        If cha_je < 0 Then
            MessageBox.Show("调整的金额大于当前交易金额，软件不做调整！")
            Return False
        End If

        Select Case JS_Type
            Case CStr(4)

            Case Else
                Dim allow_count As Decimal = Get_Qt_Dgv_Allow_Mj_spzl(Me, Hdsplb)
                If allow_count = 0 Then
                    MessageBox.Show("没有商品可以进行优惠扣减！")
                    Return False
                End If
        End Select

        ' The proportional factor. For example, a reduction of 20 on 200 reducible gives 0.1.
        Dim Xcje_cs As Decimal = XCJE / allow_je

        Dim maju_Count As Decimal = 0
        Dim hh_dj As Decimal = 0
        Dim hh_je As Decimal = 0
        For Each dgvr As DataGridViewRow In DGV.Rows
            Dim Str_Splb = dgvr.Cells("类别").Value.ToString
            If Check_Splb(Hdsplb, Str_Splb) <> True Then
                Continue For
            End If

            ' Only rows with a positive amount are discounted; zero and negative rows stay as they
            ' are.
            If dgvr.Cells("金额").Value > 0 Then
                maju_Count = dgvr.Cells("数量").Value
                hh_dj = dgvr.Cells("单价").Value
                hh_je = dgvr.Cells("金额").Value
                ' With factor 0.1, a row of 2 × 25 at discount 1 (amount 50) gets new_je 45, and
                ' so discount 0.9.
                Dim new_je As Decimal = hh_je - (Xcje_cs * hh_je)
                Dim strdqywlx As String = Mdl_全局变量.YwDj_Type.Lsd
                Dim strdqywdjbh As String = txtdjbh.Text

                ' The change is logged with the row's discount before the cell is overwritten, so
                ' the old value is recorded.
                abort_dj.Mdl_异常结算单据.insert(strdqywlx, strdqywdjbh, dgvr.Cells("bkid").Value, dgvr.Cells("折扣").Value, (new_je / (maju_Count * hh_dj)).ToString(OC_format_ZK_Xsd), "修改合计金额: ￥" & XCJE.ToString)

                ' The new discount is rounded to OC_format_ZK_Xsd, and 金额 goes through je_to_zero.
                ' As a result the summed amounts can miss cha_je slightly.
                dgvr.Cells("折扣").Value = CDec((new_je / (maju_Count * hh_dj)).ToString(OC_format_ZK_Xsd))
                dgvr.Cells("金额").Value = CDec(je_to_zero(CDec(dgvr.Cells("单价").Value * dgvr.Cells("数量").Value * dgvr.Cells("折扣").Value)))
                dgvr.Cells("提成金额").Value = dgvr.Cells("金额").Value * dgvr.Cells("提成点数").Value
                ' hh_je still holds the row's amount from before the change.
                JE_Row_Chg(3, dgvr, maju_Count, hh_je)
            End If
        Next
        ' The reducible amount is re-measured after the pass. Any gap from the target is charged
        ' to one row.
        allow_je = Get_Qt_Dgv_Allow_Mj_je(Me, Hdsplb, salesp_lb_name, IsOverTime)
        If Not (cha_je = allow_je) Then
            Dim maxje As Decimal = -1000
            Dim maxrow As DataGridViewRow = Nothing
            For Each dgvr As DataGridViewRow In DGV.Rows
                Dim Str_Splb = dgvr.Cells("类别").Value.ToString
                If Check_Splb(Hdsplb, Str_Splb) <> True Then
                    Continue For
                End If
                ' The largest-amount row is chosen among category-matching rows, whatever the sign
                ' of their amount.
                If dgvr.Cells("金额").Value > maxje Then
                    maxje = dgvr.Cells("金额").Value
                    maxrow = dgvr
                End If
            Next
            If Not maxje = -10000 Then
                ' For example, a target of 180 with 180.02 remaining takes 0.02 off that row. Its
                ' discount is then back-computed without rounding.
                maxrow.Cells("金额").Value = (maxrow.Cells("金额").Value - (allow_je - cha_je))
                maxrow.Cells("折扣").Value = maxrow.Cells("金额").Value / (maxrow.Cells("单价").Value * maxrow.Cells("数量").Value)
                maxrow.Cells("提成金额").Value = maxrow.Cells("金额").Value * maxrow.Cells("提成点数").Value
                maju_Count = maxrow.Cells("数量").Value
                hh_je = maxrow.Cells("金额").Value

                JE_Row_Chg(3, maxrow, maju_Count, hh_je)
            End If
        End If
        txtbhtm.Focus()
        Return True
    End Function

    ''' <summary>
    ''' Spreads XCJE as an equal money share per positive-amount row, measured against txthjje. For
    ''' example, 3 off across 3 rows takes 1 from each before the residue step.
    ''' </summary>
    Public Function old20161030Chg_ZD_XCJE(ByVal XCJE As Decimal) As Boolean
        Dim allow_je As Decimal = 0
        If IsNumeric(txthjje.Text) Then
            allow_je = txthjje.Text
        End If
        If allow_je <= 0 Then
            MessageBox.Show("没有金额可以修改！")
            Return False
        End If

        Dim cha_je As Decimal = allow_je - XCJE
        If cha_je < 0 Then
            MessageBox.Show("调整的金额大于当前交易金额，软件不做调整！")
            Return False
        End If

        Dim allow_count As Decimal = 0
        For Each dgvr As DataGridViewRow In DGV.Rows
            If dgvr.Cells("金额").Value > 0 Then
                allow_count = allow_count + 1
            End If
        Next

        If allow_count = 0 Then
            MessageBox.Show("没有商品可以进行优惠扣减！")
            Return False
        End If


        Dim Xcje_cs As Decimal = XCJE / allow_count

        Dim maju_Count As Decimal = 0
        Dim hh_je As Decimal = 0

        For Each dgvr As DataGridViewRow In DGV.Rows
            If dgvr.Cells("金额").Value > 0 Then
                maju_Count = dgvr.Cells("数量").Value
                hh_je = dgvr.Cells("金额").Value
                dgvr.Cells("折扣").Value = (dgvr.Cells("金额").Value - Xcje_cs) / (dgvr.Cells("单价").Value * dgvr.Cells("数量").Value)

                dgvr.Cells("金额").Value = CDec(je_to_zero(CDec(dgvr.Cells("单价").Value * dgvr.Cells("数量").Value * dgvr.Cells("折扣").Value)))
                dgvr.Cells("提成金额").Value = dgvr.Cells("金额").Value * dgvr.Cells("提成点数").Value
                JE_Row_Chg(3, dgvr, maju_Count, hh_je)
            End If
        Next

        ' Any residue against txthjje is charged to the row with the largest amount, as in
        ' Chg_ZD_XCJE.
        If Not (CDec(txthjje.Text) = cha_je) Then
            Dim maxje As Decimal = -1000
            Dim maxrow As DataGridViewRow = Nothing
            For Each dgvr As DataGridViewRow In DGV.Rows
                If dgvr.Cells("金额").Value > maxje Then
                    maxje = dgvr.Cells("金额").Value
                    maxrow = dgvr
                End If
            Next
            If Not maxje = -10000 Then
                maxrow.Cells("金额").Value = (maxrow.Cells("金额").Value - (CDec(txthjje.Text) - cha_je))
                maxrow.Cells("折扣").Value = maxrow.Cells("金额").Value / (maxrow.Cells("单价").Value * maxrow.Cells("数量").Value)
                maxrow.Cells("提成金额").Value = maxrow.Cells("金额").Value * maxrow.Cells("提成点数").Value
                maju_Count = maxrow.Cells("数量").Value
                hh_je = maxrow.Cells("金额").Value

                JE_Row_Chg(3, maxrow, maju_Count, hh_je)
            End If
        End If
        txtbhtm.Focus()
        Return True
    End Function


    Private Sub btndpzk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndpzk.Click, mnudpzk.Click

        Chg_DPZK()

    End Sub

    ''' <summary>
    ''' Opens frmqt_DPZK for the selected row. On OK it logs the change and, if enabled, an audit
    ''' record, then writes the new price and discount back and refreshes the customer display.
    ''' </summary>
    Private Function Chg_DPZK() As Boolean
        Try


            If DGV.CurrentRow Is Nothing Then
                MessageBox.Show("您还没有选中商品，请点击表格选择商品！")
                Return False
            ElseIf Not DGV.CurrentRow.Cells("活动类型").Value.ToString = "" Then
                MessageBox.Show("当前商品已参加了活动，不可以更改！")
                Return False
            End If
            If OC_Check_Ygqx("单品折扣", False, "") = False Then
                Using mention As New frmenter("单品折扣")
                    If mention.ShowDialog() <> DialogResult.OK Then
                        Return False
                    End If
                End Using
            End If

            ' The dialog gets the row's quantity, price, discount and amount. It also gets the
            ' floor price (price × 最低零售折扣) and that minimum discount.
            Using ZKfrm As New frmqt_DPZK(DGV.CurrentRow.Cells("数量").Value, DGV.CurrentRow.Cells("单价").Value, DGV.CurrentRow.Cells("折扣").Value, DGV.CurrentRow.Cells("金额").Value, DGV.CurrentRow.Cells("单价").Value * DGV.CurrentRow.Cells("最低零售折扣").Value, DGV.CurrentRow.Cells("最低零售折扣").Value)

            If ZKfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Quantity and amount are captured before the cells change, for JE_Row_Chg.
                Dim maju_Count As Decimal = DGV.CurrentRow.Cells("数量").Value
                Dim hh_je As Decimal = DGV.CurrentRow.Cells("金额").Value
                Dim strdqywlx As String = Mdl_全局变量.YwDj_Type.Lsd
                Dim strdqywdjbh As String = txtdjbh.Text
                abort_dj.Mdl_异常结算单据.insert(strdqywlx, strdqywdjbh, DGV.CurrentRow.Cells("bkid").Value, DGV.CurrentRow.Cells("折扣").Value, ZKfrm.nudzk.Value, "单品打折:" & ZKfrm.nudzk.Value.ToString)

                ' The audit text is built before the cells are overwritten, so it holds both old
                ' and new price and discount.
                If Mdl_全局变量.LOA_Int_Qtls_Sysrec_ALL = 1 Then
                    Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "前台零售-商品打折-商品:" & DGV.CurrentRow.Cells("品名").Value.ToString & ",原单价:" & _
                                CDec(DGV.CurrentRow.Cells("单价").Value).ToString(Mdl_全局变量.LOA_Str_dj_xsd) & ",新单价:" & ZKfrm.nuddj.Value.ToString & ",原折扣:" & _
                                CDec(DGV.CurrentRow.Cells("折扣").Value).ToString("0.0000") & ",新折扣:" & ZKfrm.nudzk.Value.ToString())
                End If
                DGV.CurrentRow.Cells("单价").Value = ZKfrm.nuddj.Value
                DGV.CurrentRow.Cells("折扣").Value = ZKfrm.nudzk.Value
                DGV.CurrentRow.Cells("金额").Value = CDec(je_to_zero(CDec(DGV.CurrentRow.Cells("单价").Value * DGV.CurrentRow.Cells("数量").Value * DGV.CurrentRow.Cells("折扣").Value)))
                DGV.CurrentRow.Cells("提成金额").Value = DGV.CurrentRow.Cells("金额").Value * DGV.CurrentRow.Cells("提成点数").Value

                ' The index is saved so the display call below reads the edited row by index
                ' rather than through CurrentRow after JE_Row_Chg.
                Dim rowindex As Integer = DGV.CurrentRow.Index
                JE_Row_Chg(3, DGV.CurrentRow, maju_Count, hh_je)
                Pd_Disp("商品", DGV.Rows(rowindex).Cells("品名").Value.ToString, DGV.Rows(rowindex).Cells("单价").Value, CDec(txthjje.Text), 0)
            End If
            End Using
            txtbhtm.Focus()
            Return True
        Catch ex As Exception
            MessageBox.Show("单品打折失败！" & vbNewLine & ex.Message)
            Return False
        Finally
            txtbhtm.Focus()
        End Try
    End Function

    ''' <summary>
    ''' Both the button and the menu item route to Chg_JYZK.
    ''' </summary>
    Private Sub btnjyzk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjyzk.Click, mnujyzk.Click
        Chg_JYZK()
    End Sub


End Class
