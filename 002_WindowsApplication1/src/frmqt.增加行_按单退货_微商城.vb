' Builds the lines of a retail grid from parallel input arrays and then completes the transaction
' through JYWC. Add_row is the single path that turns one _Ret_Input_Val into a grid row: it
' queries the item, optionally checks stock, fills a DataRow in Dt and refreshes totals. The
' public entry points usually reset the form with Clear_Val, fill IN_bkid/IN_SL/IN_DJ/IN_ZK and
' related arrays up to the upper index IN_Rec_num, and then call Add_row for each index. The
' mall-order path spreads a delivery fee and a merchant reduction across the rows. The return path
' switches the form into return mode first and, once JYWC succeeds, writes returned quantities
' back to the source sale.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports WindowsApplication1.MyInData.Mdl_导入数据
Imports WindowsApplication1.MyDevice.Mdl_硬件接口
Imports WindowsApplication1.MyHD.Mdl_零售活动
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.HY_wxxcx

Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds each entry of Ret_Input_Val through Add_row with a stock check. A progress form is
    ''' shown only when there are two or more entries. Each failed entry is recorded with its
    ''' 1-based position, and the error report is shown only when Prompt_Flag is True.
    ''' </summary>
    Private Sub 批量增加行(ByVal Prompt_Flag As Boolean, Optional ByVal Check_Input_conditon_flag As Boolean = True)

        ' And does not short-circuit, so Check_Input_conditon runs even when the flag is False.
        ' The sub exits only when the flag is True and the check fails.
        If Check_Input_conditon_flag And Not (Check_Input_conditon()) Then
            Exit Sub
        End If


        Dim Amt_imp As New frmproc_in(1, Ret_Input_Val.GetUpperBound(0) + 1)

        If Ret_Input_Val.GetUpperBound(0) > 0 Then
            Amt_imp.Show(Me)
        End If


        InData_Err_Init()

        Dim i As Integer
        For i = 0 To Ret_Input_Val.GetUpperBound(0)
            ' Get_End_Flag lets the progress form stop the loop early. In that case i is left at
            ' the first entry that was not processed.
            If Amt_imp.Get_End_Flag Then Exit For
            Amt_imp.Add_1()

            ' DoEvents lets the progress form repaint and take a cancel click while rows are being
            ' added.
            System.Windows.Forms.Application.DoEvents()

            ' Per-row sound plays only when no final report is wanted, because PlaySound_Flag is
            ' Not Prompt_Flag.
            If Not (Add_row(Ret_Input_Val(i), Not (Prompt_Flag), True, False)) Then
                InData_Err_AddRec(Ret_Input_Val(i).Sou_Text, i + 1)
            End If

        Next

        If Amt_imp.Visible Then
            Amt_imp.Close()
        End If

        Amt_imp = Nothing

        If Me.DGV.Rows.Count > 0 Then
            Me.DGV.FirstDisplayedScrollingRowIndex = Me.DGV.Rows.Count - 1
        End If

        ' A completed For loop leaves i one past the upper bound, so it is clamped back. For
        ' example, with 3 entries (0..2) i ends at 3 and becomes 2 before the report.
        If i > Ret_Input_Val.GetUpperBound(0) Then i = Ret_Input_Val.GetUpperBound(0)

        If Prompt_Flag Then
            InData_Err_Disp_Report(i, "")
        End If

    End Sub

    ''' <summary>
    ''' Loads the IN_ arrays with price 0 and discount 1, so every row's 码洋 and 金额 come out as 0,
    ''' and skips the stock check. It returns "" as soon as one row fails, otherwise it returns what
    ''' JYWC gives for Js_type.
    ''' </summary>
    Public Function Hyxx_jf_Use(ByVal ck As String, ByVal hykh As String, ByVal Js_type As String) As String


        Clear_Val(True)

        Me.cmbck.Text = ck

        Me.lbhykh.Text = hykh


        Dim _Ry_inputexcel_Para As New _Ret_Input_Val

        ' IN_Rec_num is an upper index, so the loop is inclusive. One _Ret_Input_Val instance is
        ' reused and overwritten on each pass, and HDname/HDtype stay Nothing, which makes Add_row
        ' write blank activity fields.
        For i As Integer = 0 To IN_Rec_num

            _Ry_inputexcel_Para.Bkid = IN_bkid(i)
            _Ry_inputexcel_Para.sl = IN_SL(i)
            _Ry_inputexcel_Para.Dj = 0
            _Ry_inputexcel_Para.Zk = 1

            If Not (Add_row(_Ry_inputexcel_Para, False, False, False)) Then
                Return ""
            End If
        Next

        '-------------录入完毕-------------------------


        Return JYWC(Js_type, "", "")


    End Function
    ''' <summary>
    ''' 进行微商城处理过程
    ''' </summary>
    ''' <param name="order_ckname">传入微商城仓库</param>
    ''' <param name="order_storename">传入微商城HOST名称</param>
    ''' <returns>返回零售，零售的单号</returns>
    ''' <remarks></remarks>
    Public Function wsc_proc(ByVal order_ckname As String, ByVal order_storename As String) As String


        Clear_Val(True)
        ' Rows are added while the warehouse is Hy_wxxcx_ckname. The combo is switched to
        ' order_ckname only after all adjustments are done.
        Me.cmbck.Text = mdl_wxxcx_hy_para.Hy_wxxcx_ckname
        Me.lbhykh.Text = mdl_wxxcx_hy_para.ORDER_INFO.hykh


        Dim _Ry_inputexcel_Para As New _Ret_Input_Val

        For i As Integer = 0 To IN_Rec_num

            _Ry_inputexcel_Para.Bkid = IN_bkid(i)
            _Ry_inputexcel_Para.sl = IN_SL(i)
            _Ry_inputexcel_Para.Dj = IN_DJ(i)
            _Ry_inputexcel_Para.Zk = IN_ZK(i)
            ' wsc_Flag True makes Add_row skip operation logging, the customer display and
            ' Check_HD. Stock is not checked.
            If Not (Add_row(_Ry_inputexcel_Para, False, False, True)) Then
                Return ""
            End If
        Next

        '-------------录入完毕-------------------------
        If mdl_wxxcx_hy_para.ORDER_INFO.psmoney > 0 Then
            ' Spreads the delivery fee over the rows in proportion to each row's 金额, with the
            ' share rounded by LOA_Str_dj_xsd and capped at the fee still unassigned. Example: fee
            ' 10, goods total 100, rows 60 and 40 give c 0.1, so the rows get 6 and 4 and nothing
            ' is left.
            Dim c As Decimal = mdl_wxxcx_hy_para.ORDER_INFO.psmoney / mdl_wxxcx_hy_para.ORDER_INFO.hjspssmoney
            Dim c_j As Decimal = mdl_wxxcx_hy_para.ORDER_INFO.psmoney
            Dim sysdj As Decimal
            Dim c_sl As Decimal

            For i As Integer = 0 To DGV.Rows.Count - 1
                c_sl = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("金额").FormattedValue)
                sysdj = c_sl * c
                ' Rounding is done by formatting with the price-decimals format string and
                ' converting back to Decimal.
                sysdj = CDec(sysdj.ToString(LOA_Str_dj_xsd))
                If sysdj > c_j Then
                    sysdj = c_j
                End If
                DGV.Rows(i).Cells("金额").Value = c_sl + sysdj
                c_j = c_j - sysdj
            Next

            ' Any fee left over by rounding goes to the last row.
            If c_j > 0 Then
                DGV.Rows(DGV.Rows.Count - 1).Cells("金额").Value = DGV.Rows(DGV.Rows.Count - 1).Cells("金额").Value + c_j
            End If

            ' Discount is recomputed as 金额/码洋, so each row's stored discount matches its adjusted
            ' amount. A row with 码洋 0 keeps discount 1.
            Dim Zk As Decimal = 1, bhs_jey, Ysje As Decimal

            For i As Integer = 0 To DGV.Rows.Count - 1
                Zk = 1
                bhs_jey = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("金额").FormattedValue)
                Ysje = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("码洋").FormattedValue)

                If Ysje = 0 Then
                    Zk = 1
                Else
                    Zk = CDec((bhs_jey / Ysje).ToString(OC_format_ZK_Xsd))
                End If

                DGV.Rows(i).Cells("折扣").Value = Zk
            Next
        End If

        If mdl_wxxcx_hy_para.ORDER_INFO.sjdecmoney > 0 Then
            ' The merchant reduction is spread over goods plus delivery fee, because the row
            ' amounts already include the fee at this point. Example: reduction 11, goods 100 and
            ' fee 10 give c 0.1, so rows of 66 and 44 become 59.4 and 39.6.
            Dim c As Decimal = mdl_wxxcx_hy_para.ORDER_INFO.sjdecmoney / (mdl_wxxcx_hy_para.ORDER_INFO.hjspssmoney + mdl_wxxcx_hy_para.ORDER_INFO.psmoney)
            Dim c_j As Decimal = mdl_wxxcx_hy_para.ORDER_INFO.sjdecmoney
            Dim sysdj As Decimal
            Dim c_sl As Decimal

            For i As Integer = 0 To DGV.Rows.Count - 1
                c_sl = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("金额").FormattedValue)
                sysdj = c_sl * c
                sysdj = CDec(sysdj.ToString(LOA_Str_dj_xsd))
                If sysdj > c_j Then
                    sysdj = c_j
                End If
                DGV.Rows(i).Cells("金额").Value = c_sl - sysdj
                c_j = c_j - sysdj
            Next

            ' A rounding remainder is taken from the row with the largest 金额 (the first one on
            ' ties, since the test is strict >). That is the row least likely to go below zero.
            If c_j > 0 Then
                Dim gtmp, x As Integer : gtmp = 0 : Dim htmp_val As Decimal = 0
                For x = 0 To Me.DGV.Rows.Count - 1
                    If Me.DGV.Rows(x).Cells("金额").Value > htmp_val Then gtmp = x : htmp_val = CDec(Me.DGV.Rows(x).Cells("金额").Value)
                Next
                DGV.Rows(gtmp).Cells("金额").Value = DGV.Rows(gtmp).Cells("金额").Value - c_j
            End If


            Dim Zk As Decimal = 1, bhs_jey, Ysje As Decimal

            For i As Integer = 0 To DGV.Rows.Count - 1
                Zk = 1
                bhs_jey = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("金额").FormattedValue)
                Ysje = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("码洋").FormattedValue)

                If Ysje = 0 Then
                    Zk = 1
                Else
                    Zk = CDec((bhs_jey / Ysje).ToString(OC_format_ZK_Xsd))
                End If

                DGV.Rows(i).Cells("折扣").Value = Zk
            Next
        End If

        ' Runs after the direct cell edits above, so whatever JE_Row_Chg derives from the grid
        ' reflects the adjusted amounts.
        JE_Row_Chg(5, Nothing, 0, 0)

        cmbdjbz.Text = "微商城订单:" & mdl_wxxcx_hy_para.ORDER_INFO.djbh


        If mdl_wxxcx_hy_para.ORDER_INFO.psmoney > 0 Then
            cmbdjbz.Text &= ",收取配送费:" & mdl_wxxcx_hy_para.ORDER_INFO.psmoney.ToString("0.00")
        End If

        '商家减免金额
        If mdl_wxxcx_hy_para.ORDER_INFO.sjdecmoney > 0 Then
            cmbdjbz.Text &= ",商家减免:" & mdl_wxxcx_hy_para.ORDER_INFO.sjdecmoney.ToString("0.00")
        End If

        ' The name is added to the items before Text is set, so the combo can show a warehouse
        ' name that was not in its list.
        Me.cmbck.Items.Add(order_ckname)

        Me.cmbck.Text = order_ckname

        Me.txtStoreName.Text = order_storename


        Return JYWC(4, "", "")



    End Function
    ''' <summary>
    ''' Builds a return against sale SouDjbh from the IN_ arrays, including activity name and type.
    ''' If JYWC yields a return number, it updates the source sale's detail and header rows and
    ''' returns that number; otherwise it returns "".
    ''' </summary>
    Public Function TH_Sou_Djbh(ByVal Hykh As String, ByVal ywy As String, ByVal SouDjbh As String, ByVal djbz As String, ByVal ALL_Flag As Boolean) As String


        Clear_Val(True)

        ' The mode switch must happen right after Clear_Val, because Chg_Sale_Mode refuses to
        ' change mode while the grid has rows.
        Chg_Sale_Mode(True)

        Input_HY(Hykh)

        Dim _Ry_inputexcel_Para As New _Ret_Input_Val

        For i As Integer = 0 To IN_Rec_num

            _Ry_inputexcel_Para.Bkid = IN_bkid(i)
            _Ry_inputexcel_Para.sl = IN_SL(i)
            _Ry_inputexcel_Para.Dj = IN_DJ(i)
            _Ry_inputexcel_Para.Zk = IN_ZK(i)
            _Ry_inputexcel_Para.HDname = IN_HDname(i)
            _Ry_inputexcel_Para.HDtype = IN_HDtype(i)

            ' Stock is not checked, because a return brings goods back in.
            If Not (Add_row(_Ry_inputexcel_Para, False, True, False)) Then
                Return ""
            End If
        Next

        '-------------录入完毕-------------------------

        Me.cmbdjbz.Text = "原零售单号:" & SouDjbh

        If Not (djbz = "") Then
            Me.cmbdjbz.Text &= " 退货原因:" & djbz
        End If

        ' Mode 3 with the source number. An empty result means the return was not completed, so
        ' the source sale is left untouched.
        Dim ReNew_djbh = JYWC(3, SouDjbh, "")

        If Not (ReNew_djbh = "") Then
            '退货处理
            Dim SouDjbh_Sql As String = Replace(SouDjbh, "'", "''")
            Dim ReNew_djbh_Sql As String = Replace(ReNew_djbh, "'", "''")

            '这里要修改零售单
            For i As Integer = 0 To IN_Rec_num

                ' Adds each returned quantity to 已退货数 of the source line whose id is IN_ID(i).
                ' IN_ID must stay index-aligned with IN_SL.
                CNmain.RunSql("update 零售明细表 set 已退货数=已退货数 + " & IN_SL(i) & " where 单据编号='" & SouDjbh_Sql & "' and id=" & IN_ID(i))

            Next

            If ALL_Flag Then
                CNmain.RunSql("update 零售总表 set 单据备注=单据备注 + '，整单退货，退货单号:" & ReNew_djbh_Sql & "' where 单据编号='" & SouDjbh_Sql & "'")
            Else
                CNmain.RunSql("update 零售总表 set 单据备注=单据备注 + '，部分退货，退货单号:" & ReNew_djbh_Sql & "' where 单据编号='" & SouDjbh_Sql & "'")
            End If


            Return ReNew_djbh
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Adds activity items after first checking stock for all of them, so a shortage on any item
    ''' adds nothing. Prices come from SP.Get_Sp_Dj rather than IN_DJ.
    ''' </summary>
    Public Function HD_Add_SP() As Boolean

        For i As Integer = 0 To IN_Rec_num

            If Not (Check_Sp_KCSL_Simp(IN_bkid(i), IN_SL(i))) Then
                Return False
            End If

        Next
        ' Row count before adding, which is the index of the first row this call will add.
        Dim CurRow_Next = Me.DGV.Rows.Count

        Dim _Ry_inputexcel_Para As New _Ret_Input_Val
        For i As Integer = 0 To IN_Rec_num

            _Ry_inputexcel_Para.Bkid = IN_bkid(i)
            _Ry_inputexcel_Para.sl = IN_SL(i)
            _Ry_inputexcel_Para.Dj = SP.Get_Sp_Dj(IN_bkid(i))
            _Ry_inputexcel_Para.Zk = IN_ZK(i)
            _Ry_inputexcel_Para.HDname = IN_HDname(i)
            _Ry_inputexcel_Para.HDtype = IN_HDtype(i)

            If Not (Add_row(_Ry_inputexcel_Para, False, False, False)) Then

                ' Rolls back only the rows added by this call, last first, passing each row's
                ' quantity and amount to JE_Row_Chg mode 2 before removing it. Example: with 3
                ' existing rows, added rows 3 and 4 are removed if the third item fails.
                For jkk As Integer = Me.DGV.Rows.Count - 1 To CurRow_Next Step -1
                    JE_Row_Chg(2, Me.DGV.Rows(jkk), CDec(Me.DGV.Rows(jkk).Cells("数量").Value), CDec(Me.DGV.Rows(jkk).Cells("金额").Value))
                    Me.DGV.Rows.RemoveAt(jkk)
                Next

                Return False
            End If
        Next

        Return True


    End Function

    ''' <summary>
    ''' Returns False without a message for Bkid 0 or an unknown item. When stock is checked and
    ''' found short, it also returns False with no message here.
    ''' </summary>
    Private Function Add_row(ByVal Add_Row_Field As _Ret_Input_Val, Optional ByVal PlaySound_Flag As Boolean = False, Optional ByVal Check_FKC_Flag As Boolean = True, Optional ByVal wsc_Flag As Boolean = False) As Boolean

        If Add_Row_Field.Bkid = 0 Then
            Return False
        End If

        If Add_Row_Field.sl > OC_Max_Val Then
            MessageBox.Show("录入的数量:【" & Add_Row_Field.sl.ToString & "】值太大!")
            Return False
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim SP_temp As New Class_SP

        Dim Dr As OleDb.OleDbDataReader = Nothing

        Try

            ' Dr is filled with the item's record for the current warehouse. A return inside Try
            ' still passes through Finally, which resets the cursor and closes Dr.
            CNmain.RunSql(filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, cmbck.Text, ""), Dr)

            If Not (Dr.HasRows) Then
                '查询条码不正确
                If Not (IsNothing(Dr)) Then
                    Dr.Close()
                End If
                Me.Cursor = Cursors.Default

                Return False
            End If

            '检查销售的时候，要库存检查
            If Check_FKC_Flag Then
                If Not (Check_Sp_KCSL_Simp(Add_Row_Field.Bkid, Add_Row_Field.sl)) Then
                    '检查库存时，指定不能负库存检查，并且库存不够
                    Return False
                End If
            End If


            Dim samp_row As Integer = check_samp_sp(Add_Row_Field)

            ' When check_samp_sp returns 1, no new DataRow is built for this entry.
            If samp_row = 1 Then

            Else

                Dr.Read()
                Dim Dr_Val As DataRow = Dt.NewRow()
                ' The new row number is Dt.Rows.Count + 1, so the numbering is 1-based.
                filed_SP_DR_ADD(Dr_Val, Dr, Dt.Rows.Count + 1, cmbck.Text, True, True)
                lbkcsl.Text = CDec(Dr_Val("当前仓库库存")).ToString(OC_format_Num) & Dr_Val("单位")
                Dr_Val("数量") = Add_Row_Field.sl
                Dr_Val("单价") = Add_Row_Field.Dj
                Dr_Val("折扣") = Add_Row_Field.Zk
                ' 码洋 = quantity × price and 金额 = 码洋 × discount. Example: quantity 2, price 15 and
                ' discount 0.8 give 码洋 30 and 金额 24, and commission is 24 × 提成点数.
                Dr_Val("码洋") = Add_Row_Field.sl * Add_Row_Field.Dj
                Dr_Val("金额") = Add_Row_Field.sl * Add_Row_Field.Dj * Add_Row_Field.Zk
                Dr_Val("提成金额") = Dr_Val("金额") * Dr_Val("提成点数")

                ' If either activity field is Nothing, both are written as blank.
                If IsNothing(Add_Row_Field.HDname) Or IsNothing(Add_Row_Field.HDtype) Then
                    Dr_Val("活动名称") = ""
                    Dr_Val("活动类型") = ""
                Else
                    Dr_Val("活动名称") = Add_Row_Field.HDname
                    Dr_Val("活动类型") = Add_Row_Field.HDtype
                End If

                Dt.Rows.Add(Dr_Val)

                ' Dt is rebound so the grid shows the added row before the code below indexes its
                ' last row.
                Me.DGV.DataSource = Dt

                JE_Row_Chg(1, Me.DGV.Rows(DGV.Rows.Count - 1), 0, 0)
                Class_Dgv.DgvRow_Row_Set_Color(DGV.Rows(DGV.Rows.Count - 1), "数量")

                If Not (wsc_Flag) Then
                    '记录销售商品
                    If LOA_Int_Qtls_Sysrec_ALL = 1 Then
                        Sysrec_Add(Now, OC_Curr_Gh, "前台零售-录入商品-名称:" & Me.DGV.Rows(DGV.Rows.Count - 1).Cells("品名").Value.ToString & ",数量:" & DGV.Rows(DGV.Rows.Count - 1).Cells("数量").Value.ToString & ",单价:" & DGV.Rows(DGV.Rows.Count - 1).Cells("单价").Value.ToString & ",折扣:" & DGV.Rows(DGV.Rows.Count - 1).Cells("折扣").Value.ToString & ",金额:" & Me.DGV.Rows(DGV.Rows.Count - 1).Cells("金额").Value.ToString)
                    End If
                End If

                If Not (wsc_Flag) Then
                    Pd_Disp("商品", Dr_Val("品名"), Dr_Val("单价"), txthjje.Text, 0)
                End If
            End If

            If DGV.RowCount > 0 Then
                DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            End If

            If PlaySound_Flag Then
                PlaySound_Fn(2, False, "")
            End If

            If Not (wsc_Flag) Then
                Check_HD(Me, "")
            End If

            JE_Row_Chg(5, Nothing, 0, 0)

            Return True
        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not (IsNothing(Dr)) Then
                Dr.Close()
            End If


        End Try


    End Function
    ''' <summary>
    ''' Switches between sale and return mode. Switching to return needs the 零售退货 right or an
    ''' authorisation through frmenter. Any refused switch resets the radio buttons to match the
    ''' unchanged TH_Flag.
    ''' </summary>
    Private Sub Chg_Sale_Mode(ByVal SaleMode_TH_Flag As Boolean)


        Try
            ' Requesting the current mode does nothing.
            If SaleMode_TH_Flag = TH_Flag Then
                Exit Sub
            End If

            If SaleMode_TH_Flag Then
                If Not (Mdl_相关函数_员工.OC_Check_Ygqx("零售退货", False, "")) Then
                    Dim new_Frm As New frmenter("零售退货")
                    If Not (new_Frm.ShowDialog() = DialogResult.OK) Then
                        '退出
                        If Not (TH_Flag) Then
                            optxs.Checked = True
                            TH_Flag = False
                        Else
                            If TH_Flag = True Then
                                optth.Checked = True
                                TH_Flag = True
                            End If
                        End If
                        Exit Sub
                    End If
                End If
            End If


            ' The mode cannot change once rows are entered, because existing rows were priced
            ' under the old mode.
            If DGV.Rows.Count > 0 Then
                MsgBox("当前已经录入了交易商品,不可以变更。请先完成交成 或是 取消交易")

                If Not (TH_Flag) Then
                    optxs.Checked = True
                    TH_Flag = False
                Else
                    If TH_Flag = True Then
                        optth.Checked = True
                        TH_Flag = True
                    End If
                End If

                Exit Sub
            End If



            TH_Flag = SaleMode_TH_Flag

            If Not (TH_Flag) Then
                If Not (optxs.Checked) Then
                    optxs.Checked = True
                End If
            Else
                If TH_Flag = True Then
                    If Not (optth.Checked) Then
                        optth.Checked = True
                    End If
                End If
            End If
            If LOA_Int_Qtls_Sysrec_ALL = 1 Then
                Sysrec_Add(Now, OC_Curr_Gh, "前台零售-业务模式=‘" & IIf(TH_Flag, "退货", "销售"))
            End If

        Catch ex As Exception

        Finally
            ' Runs on every path, including the early exits, so focus always returns to the
            ' barcode box. Exceptions in this sub are swallowed.
            txtbhtm.Focus()
        End Try


    End Sub
    Private Sub optth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optth.Click
        Chg_Sale_Mode(True)
    End Sub

    Private Sub optxs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optxs.Click
        Chg_Sale_Mode(False)
    End Sub

    ''' <summary>
    ''' Works out the retail price and discount through Ret_DJ/Ret_ZK. The store discount is capped
    ''' by the transaction discount in txtjyzk (default 1) and then raised to the item's minimum
    ''' discount, so the minimum wins. Example: store 0.95, txtjyzk 0.9 and minimum 0.92 give 0.92.
    ''' </summary>
    Private Sub Get_Ls_DjANDZk(ByVal bkid As Long, ByVal SL As Decimal, ByRef Ret_DJ As Decimal, ByRef Ret_ZK As Decimal)

        Dim base_lsdj As Decimal = -1
        Dim base_lszk As Decimal = -1

        Dim base_hy_dj As Decimal = -1
        Dim base_hy_zk As Decimal = -1


        Dim app_ls_dj As Decimal = -1
        Dim app_ls_zk As Decimal = -1

        Dim HY_dj As Decimal = -1
        Dim Hy_zk As Decimal = -1

        Dim min_ls_zk As Decimal = -1

        Dim FHZK As Decimal

        Try

            SP.SP_Read_DjAndLszk(bkid, OC_Curr_StoreName, app_ls_dj, app_ls_zk, base_hy_zk)

            min_ls_zk = CDec(SP.SP_Read_Val(bkid, "最低零售折扣"))

            FHZK = 1
            If IsNumeric(txtjyzk.Text) Then
                FHZK = CDec(txtjyzk.Text)
            End If

            If app_ls_zk > FHZK Then
                app_ls_zk = FHZK
            End If

            If app_ls_zk < min_ls_zk Then
                app_ls_zk = min_ls_zk
            End If

            Ret_DJ = app_ls_dj
            Ret_ZK = app_ls_zk

            '会员价
            If hy.Get_Sp_Hy_DjAndZk(bkid, cmbck.Text, lbhykh.Text, HY_dj, Hy_zk) Then
                base_hy_dj = HY_dj
                base_hy_zk = Hy_zk

                If base_hy_zk < min_ls_zk Then
                    base_hy_zk = min_ls_zk
                End If


                If LOA_Int_hy_no_select_min_zk = 0 Then
                    '取 低者
                    If (base_hy_dj * base_hy_zk) > (Ret_DJ * Ret_ZK) Then
                        'ret_dj 不变
                        'ret_zk不变
                    Else
                        Ret_DJ = base_hy_dj
                        Ret_ZK = base_hy_zk
                    End If
                Else
                    '强制用会员价
                    Ret_DJ = base_hy_dj
                    Ret_ZK = base_hy_zk
                End If
            End If

        Catch ex As Exception
            ' On failure, Ret_DJ/Ret_ZK keep whatever had been assigned before the error.
            MessageBox.Show("计算销售单价、折扣失败！" & vbNewLine & ex.Message)
        End Try


    End Sub

End Class
