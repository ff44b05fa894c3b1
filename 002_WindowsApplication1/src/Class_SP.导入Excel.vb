' Imports goods records from an Excel sheet that the user picks into the class's
' Spxx_From_In_Struct array, and adds each new category name to the caller's SPLB array. Control
' passes through a file-picker dialog, then an item-selection dialog, then an NPOI read into a
' DataTable, and then a loop that turns each usable row into one record. The checkboxes of the
' second dialog decide which price and discount fields keep their sheet values.
' Spxx_From_In_Struct, Kw_Arr and Dj_Copyinfo share the row index i and the key Bkid = i +
' 8000000. Option Compare Text makes this file's string comparisons case-insensitive, including
' the Select Case on examplefile.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Imports WindowsApplication1.MyVal.Mdl_全局常量

Partial Public Class Class_SP
#Region "变量定义"

#End Region

    ''' <summary>
    ''' Returns the number of imported rows on success. It returns -1 when either dialog is
    ''' cancelled, when the sheet has no rows or when an exception is caught, and 0 when the reader
    ''' returns Nothing. examplefile sets the path the picker starts at and also selects whether
    ''' document quantities are filled in.
    ''' </summary>
    Private Function 导入excel_读取商品信息与类别(ByRef SPLB() As String,
                            ByVal examplefile As String) As Integer

        Dim Frm As New FrmFrom_Select_file("")
        Frm.Find_File_Type = "Excel文件|*.xls;*.xlsx"
        Frm.LBmain.Text = "选择要导入的Excel文件"
        Frm.Lbfiletype.Text = "Excel文件:"
        Frm.Text = Frm.LBmain.Text
        Frm.Look_Find_PathFilename = examplefile

        ' Cancelling the picker returns before any class array is reset.
        If Frm.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return -1

        Dim fileNmae As String = Frm.TxtPath_Filename.Text


        Dim is_exist_sp_flag As String = ""
        Dim is_two_product_flag As Boolean = False

        ' Both arrays are cut back to a single default element, so they hold one entry even when
        ' no row fills them.
        ReDim Me.Dj_Copyinfo(0)
        ReDim Me.Kw_Arr(0)

        ' i is the index of the last stored record, so -1 means none yet. Three accepted rows
        ' leave i = 2, and the function returns 3.
        Dim i As Integer = -1

        Try
            ' The choices in this dialog are read for every row further down. Cancelling it also
            ' returns -1 before the file is read.
            Dim sp_xx_frm As New frmdoc_in_out_item_select
            If sp_xx_frm.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return -1
            End If


            Dim excel_dt As New DataTable

            excel_dt = WindowsApplication1.ExcelProc.Mdl_npoi.ReadExcelToDatatable(fileNmae)

            If excel_dt Is Nothing Then
                Return 0
            End If
            ' A sheet with no rows returns -1, the same value as a cancel, while a Nothing table
            ' returns 0.
            If excel_dt.Rows.Count = 0 Then Return -1

            ' This is the last used index in SPLB. Starting at -1 puts the first new category at
            ' SPLB(0).
            Dim m_lb_simple_val As Integer = -1 '类别码

            ' A "书名" column takes priority as the name column; otherwise "品名" is used. Only the
            ' optional columns below are checked first. Reading any other column that is missing
            ' throws, which ends in the Catch and returns -1.
            Dim spmc_col_name As String = "品名"
            If Check_Dt_ColName_Exist_Flag(excel_dt, "书名") Then
                spmc_col_name = "书名"
            End If

            Dim check_gys_flag As Boolean = False
            check_gys_flag = Check_Dt_ColName_Exist_Flag(excel_dt, "供应商")

            Dim check_pfzk3_flag As Boolean = False
            check_pfzk3_flag = Check_Dt_ColName_Exist_Flag(excel_dt, "批发折扣3")
            Dim check_pfzk4_flag As Boolean = False
            check_pfzk4_flag = Check_Dt_ColName_Exist_Flag(excel_dt, "批发折扣4")

            Dim check_thrq_flag As Boolean = False
            check_thrq_flag = Check_Dt_ColName_Exist_Flag(excel_dt, "退货日期")
            Dim check_kckw_flag As Boolean = False
            check_kckw_flag = Check_Dt_ColName_Exist_Flag(excel_dt, "库位")

            For Each row As DataRow In excel_dt.Rows

                ' A row with a blank barcode or blank name is skipped and does not use up an
                ' index, so the stored records stay contiguous.
                If OC_DbFiledVal_Ret_StrVal(row("条形码")) = "" Or OC_DbFiledVal_Ret_StrVal(row(spmc_col_name)) = "" Then
                    Continue For
                End If

                i = i + 1

                ReDim Preserve Me.Spxx_From_In_Struct(i)
                SP_Init(Spxx_From_In_Struct(i))

                ' This is a temporary key for the same row in Kw_Arr and Dj_Copyinfo. For example,
                ' the first accepted row gets 8000000.
                Spxx_From_In_Struct(i).Bkid = i + 8000000

                Spxx_From_In_Struct(i).Txm = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("条形码")))

                ' The Sh value comes from the cleaned barcode, not from a sheet column.
                Spxx_From_In_Struct(i).Sh = OC_Str_Rules(Get_SH_From_Txm(Spxx_From_In_Struct(i).Txm))


                Spxx_From_In_Struct(i).Spmc = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row(spmc_col_name)))
                Spxx_From_In_Struct(i).Spmc_Py = OC_Str_Rules(WindowsApplication1.MyProg.Mdl_公共子程序.Get_Py(Spxx_From_In_Struct(i).Spmc))

                '类别
                Spxx_From_In_Struct(i).Lb = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("类别")))

                Spxx_From_In_Struct(i).Dw = OC_DbFiledVal_Ret_StrVal(row("单位"))
                ' A blank unit defaults to "本".
                If Spxx_From_In_Struct(i).Dw = "" Then Spxx_From_In_Struct(i).Dw = "本"

                Spxx_From_In_Struct(i).Dj = OC_DbFiledVal_Ret_DecimalVal(row("单价"))

                ' Every discount follows the same rule: a blank cell gives 1, and a value outside
                ' 0..1 is also reset to 1. So 0.75 is kept, while 1.2 and -0.1 both become 1. IIf
                ' evaluates both branches, so the decimal conversion also runs on blank cells.
                Spxx_From_In_Struct(i).Jhzk = IIf(OC_DbFiledVal_Ret_StrVal(row("进货折扣")) = "", 1, OC_DbFiledVal_Ret_DecimalVal(row("进货折扣")))
                If Spxx_From_In_Struct(i).Jhzk < 0 Or Spxx_From_In_Struct(i).Jhzk > 1 Then
                    Spxx_From_In_Struct(i).Jhzk = 1
                End If

                Spxx_From_In_Struct(i).Pfzk1 = IIf(OC_DbFiledVal_Ret_StrVal(row("批发折扣1")) = "", 1, OC_DbFiledVal_Ret_DecimalVal(row("批发折扣1")))
                If Spxx_From_In_Struct(i).Pfzk1 < 0 Or Spxx_From_In_Struct(i).Pfzk1 > 1 Then
                    Spxx_From_In_Struct(i).Pfzk1 = 1
                End If
                Spxx_From_In_Struct(i).Pfzk2 = IIf(OC_DbFiledVal_Ret_StrVal(row("批发折扣2")) = "", 1, OC_DbFiledVal_Ret_DecimalVal(row("批发折扣2")))
                If Spxx_From_In_Struct(i).Pfzk2 < 0 Or Spxx_From_In_Struct(i).Pfzk2 > 1 Then
                    Spxx_From_In_Struct(i).Pfzk2 = 1
                End If
                ' When the sheet has no 批发折扣3 column, the field keeps the default of 1.
                Spxx_From_In_Struct(i).Pfzk3 = 1
                If check_pfzk3_flag Then
                    Spxx_From_In_Struct(i).Pfzk3 = IIf(OC_DbFiledVal_Ret_StrVal(row("批发折扣3")) = "", 1, OC_DbFiledVal_Ret_DecimalVal(row("批发折扣3")))
                End If
                If Spxx_From_In_Struct(i).Pfzk3 < 0 Or Spxx_From_In_Struct(i).Pfzk3 > 1 Then
                    Spxx_From_In_Struct(i).Pfzk3 = 1
                End If

                Spxx_From_In_Struct(i).Pfzk4 = 1
                If check_pfzk4_flag Then
                    Spxx_From_In_Struct(i).Pfzk4 = IIf(OC_DbFiledVal_Ret_StrVal(row("批发折扣4")) = "", 1, OC_DbFiledVal_Ret_DecimalVal(row("批发折扣4")))
                End If
                If Spxx_From_In_Struct(i).Pfzk4 < 0 Or Spxx_From_In_Struct(i).Pfzk4 > 1 Then
                    Spxx_From_In_Struct(i).Pfzk4 = 1
                End If


                Spxx_From_In_Struct(i).Lszk = IIf(OC_DbFiledVal_Ret_StrVal(row("零售折扣")) = "", 1, OC_DbFiledVal_Ret_DecimalVal(row("零售折扣")))
                If Spxx_From_In_Struct(i).Lszk < 0 Or Spxx_From_In_Struct(i).Lszk > 1 Then
                    Spxx_From_In_Struct(i).Lszk = 1
                End If
                ' The minimum discounts use 0 instead of 1, both for a blank cell and for an
                ' out-of-range value. Tcds below follows the same 0 rule.
                Spxx_From_In_Struct(i).ZdLszk = IIf(OC_DbFiledVal_Ret_StrVal(row("最低零售折扣")) = "", 0, OC_DbFiledVal_Ret_DecimalVal(row("最低零售折扣")))
                If Spxx_From_In_Struct(i).ZdLszk < 0 Or Spxx_From_In_Struct(i).ZdLszk > 1 Then
                    Spxx_From_In_Struct(i).ZdLszk = 0
                End If
                Spxx_From_In_Struct(i).ZdPfzk = IIf(OC_DbFiledVal_Ret_StrVal(row("最低批发折扣")) = "", 0, OC_DbFiledVal_Ret_DecimalVal(row("最低批发折扣")))
                If Spxx_From_In_Struct(i).ZdPfzk < 0 Or Spxx_From_In_Struct(i).ZdPfzk > 1 Then
                    Spxx_From_In_Struct(i).ZdPfzk = 0
                End If
                Spxx_From_In_Struct(i).Hyzk = IIf(OC_DbFiledVal_Ret_StrVal(row("会员折扣")) = "", 1, OC_DbFiledVal_Ret_DecimalVal(row("会员折扣")))
                If Spxx_From_In_Struct(i).Hyzk < 0 Or Spxx_From_In_Struct(i).Hyzk > 1 Then
                    Spxx_From_In_Struct(i).Hyzk = 1
                End If


                Spxx_From_In_Struct(i).Tcds = IIf(OC_DbFiledVal_Ret_StrVal(row("提成点数")) = "", 0, OC_DbFiledVal_Ret_DecimalVal(row("提成点数")))
                If Spxx_From_In_Struct(i).Tcds < 0 Or Spxx_From_In_Struct(i).Tcds > 1 Then
                    Spxx_From_In_Struct(i).Tcds = 0
                End If

                Spxx_From_In_Struct(i).Cbs = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("出版社")))
                If Spxx_From_In_Struct(i).Cbs = "" Then
                    ' When the publisher cell is blank, the publisher is derived from the barcode.
                    Spxx_From_In_Struct(i).Cbs = Get_Cbs_From_Txm(Spxx_From_In_Struct(i).Txm)
                End If
                Spxx_From_In_Struct(i).Bc = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("版次")))
                Spxx_From_In_Struct(i).ZZ = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("著作")))
                Spxx_From_In_Struct(i).Yz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("译者")))
                Spxx_From_In_Struct(i).Kb = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("开本")))

                Spxx_From_In_Struct(i).Zd = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("装帧")))
                Spxx_From_In_Struct(i).Dz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("读者对象")))
                Spxx_From_In_Struct(i).Ys = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("页数")))
                Spxx_From_In_Struct(i).KcXx = OC_DbFiledVal_Ret_DecimalVal(row("库存下限"))
                Spxx_From_In_Struct(i).Spjj = OC_DbFiledVal_Ret_StrVal(row("商品简介"))
                ' Over 250 characters the text is cut to 250. For example, a 300-character intro
                ' keeps its first 250 characters.
                If Spxx_From_In_Struct(i).Spjj.Length > 250 Then
                    Spxx_From_In_Struct(i).Spjj = Spxx_From_In_Struct(i).Spjj.Substring(0, 250)
                End If

                Spxx_From_In_Struct(i).Pic_Path_Filename = ""
                ' Yes/no columns are converted by Get_xls_col_boolean_Val from the cell text.
                Spxx_From_In_Struct(i).TZS_Flag = Get_xls_col_boolean_Val(OC_DbFiledVal_Ret_StrVal(row("套装书")))

                Spxx_From_In_Struct(i).QK_Flag = Get_xls_col_boolean_Val(OC_DbFiledVal_Ret_StrVal(row("期刊")))

                ' Fields that are not in the sheet get fixed starting values: not online, zero
                ' sales and purchase totals, and Kczx_sl of 1.
                Spxx_From_In_Struct(i).online_Flag = False
                Spxx_From_In_Struct(i).online_no = 0
                Spxx_From_In_Struct(i).Kctx_Flag = Get_xls_col_boolean_Val(OC_DbFiledVal_Ret_StrVal(row("库存提醒")))
                Spxx_From_In_Struct(i).Jfsp_Flag = Get_xls_col_boolean_Val(OC_DbFiledVal_Ret_StrVal(row("积分商品")))
                Spxx_From_In_Struct(i).TotalSaleSL = 0
                Spxx_From_In_Struct(i).TotalJhSL = 0
                Spxx_From_In_Struct(i).Xgsp_Flag = Get_xls_col_boolean_Val(OC_DbFiledVal_Ret_StrVal(row("限购商品")))
                Spxx_From_In_Struct(i).Xgsl = OC_DbFiledVal_Ret_DecimalVal(row("限购数量"))
                Spxx_From_In_Struct(i).Qtsx1 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("微商城分类")))
                Spxx_From_In_Struct(i).Qtsx2 = ""
                ' Qtsx2 holds the supplier only when that column exists. Otherwise it stays blank.
                If check_gys_flag Then
                    Spxx_From_In_Struct(i).Qtsx2 = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("供应商")))
                End If
                Spxx_From_In_Struct(i).Kczx_bkid = 0
                Spxx_From_In_Struct(i).Kczx_sl = 1

                Spxx_From_In_Struct(i).Thrq = ""
                If check_thrq_flag Then
                    Spxx_From_In_Struct(i).Thrq = OC_DbFiledVal_Ret_StrVal(row("退货日期"))
                End If

                ' Kw_Arr is only extended when a 库位 column exists, and its index matches the row's
                ' index in Spxx_From_In_Struct.
                If check_kckw_flag Then
                    ReDim Preserve Me.Kw_Arr(i)
                    Me.Kw_Arr(i).Bkid = i + 8000000
                    Me.Kw_Arr(i).kwmc = OC_DbFiledVal_Ret_StrVal(row("库位"))
                    Me.Kw_Arr(i).chgdatetime = Now
                End If

                ' This runs after the sheet values are read, so an unchecked item overrides them
                ' with a neutral value: discounts become 1, Zhjhj and Cbj become 0, and the
                ' supplier becomes blank. Zhjhj and Cbj are not read from the sheet, so when
                ' checked they keep whatever SP_Init set.
                If sp_xx_frm.chklszk.Checked = False Then
                    Spxx_From_In_Struct(i).Lszk = 1
                End If
                If sp_xx_frm.chkjhzk.Checked = False Then
                    Spxx_From_In_Struct(i).Jhzk = 1
                End If
                If sp_xx_frm.chkpfzk1.Checked = False Then
                    Spxx_From_In_Struct(i).Pfzk1 = 1
                End If
                If sp_xx_frm.chkpfzk2.Checked = False Then
                    Spxx_From_In_Struct(i).Pfzk2 = 1
                End If
                If sp_xx_frm.chkpfzk3.Checked = False Then
                    Spxx_From_In_Struct(i).Pfzk3 = 1
                End If
                If sp_xx_frm.chkpfzk4.Checked = False Then
                    Spxx_From_In_Struct(i).Pfzk4 = 1
                End If
                If sp_xx_frm.chkhyzk.Checked = False Then
                    Spxx_From_In_Struct(i).Hyzk = 1
                End If
                If sp_xx_frm.chkzhjhj.Checked = False Then
                    Spxx_From_In_Struct(i).Zhjhj = 0
                End If
                If sp_xx_frm.chkcbdj.Checked = False Then
                    Spxx_From_In_Struct(i).Cbj = 0
                End If
                If sp_xx_frm.chkgys.Checked = False Then
                    Spxx_From_In_Struct(i).Qtsx2 = ""
                End If

                ' Only these two example-file modes fill Dj_Copyinfo. For any other examplefile it
                ' stays at the single element set before the loop.
                Select Case examplefile
                    Case Con_商品信息格式范例导入商品且填写单据数量

                        ReDim Preserve Me.Dj_Copyinfo(i)
                        Me.Dj_Copyinfo(i).Bkid = i + 8000000
                        Me.Dj_Copyinfo(i).SL = OC_DbFiledVal_Ret_DecimalVal(row("导入单据的数量"))
                        ' In this mode the quantity comes from the sheet, the price is the row's
                        ' 单价 and the discount is fixed at 1.
                        Me.Dj_Copyinfo(i).Dj = Spxx_From_In_Struct(i).Dj '6.25 统一采用“单价”字段做为复制的单价
                        Me.Dj_Copyinfo(i).Zk = 1 '设置折扣为1，方和会员零售与批发分开做，一个折扣设置为1，只是方和会员零售与批发分开折扣时，导入商品可以自动设置折扣为1，不影响其它的情况
                        Me.Dj_Copyinfo(i).Bz = ""

                    Case Con_商品信息格式范例导入商品且填写单据数量折扣

                        ReDim Preserve Me.Dj_Copyinfo(i)
                        Me.Dj_Copyinfo(i).Bkid = i + 8000000
                        Me.Dj_Copyinfo(i).SL = OC_DbFiledVal_Ret_DecimalVal(row("导入单据的数量"))
                        Me.Dj_Copyinfo(i).Dj = Spxx_From_In_Struct(i).Dj '6.25 统一采用“单价”字段做为复制的单价
                        ' The document discount is taken as read from the sheet, with none of the
                        ' 0..1 clamping applied to the goods discounts.
                        Me.Dj_Copyinfo(i).Zk = OC_DbFiledVal_Ret_DecimalVal(row("导入单据的折扣"))
                        Me.Dj_Copyinfo(i).Bz = ""


                End Select

                ' The raw category text is collected here, not the OC_Str_Rules result stored in
                ' Lb. A category that is already in SPLB is not added again.
                If Not Check_arr_samp_strval(SPLB, OC_DbFiledVal_Ret_StrVal(row("类别"))) Then
                    m_lb_simple_val = m_lb_simple_val + 1
                    ReDim Preserve SPLB(m_lb_simple_val)
                    SPLB(m_lb_simple_val) = OC_DbFiledVal_Ret_StrVal(row("类别"))
                End If

            Next
            ' i + 1 is the count of accepted rows, not of sheet rows.
            Return i + 1
        Catch ex As Exception
            ' Any error shows a message and returns -1. Records stored before the failing row stay
            ' in the class arrays.
            MsgBox("读取导入Excel文件的商品信息出错！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function

End Class
