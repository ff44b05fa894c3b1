' Builds and prints a retail sales receipt through a FastReport template, or opens the template
' designer. Prn_Dj reads the receipt's line items from 零售明细表 and its header from 零售总表, plus card
' and payment records from 出入金记录. It turns them into formatted strings in three named tables of
' one DataSet: 公司信息, 明细记录 and 单据汇总. The one OleDb reader Rs1 is reused for every query, so it is
' closed before each new RunSql call and again in Finally. Option Compare Text makes the string
' "=" tests here, such as the 退货 and 结算方式 matches, ignore case.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.Fastreport_Prn
Imports WindowsApplication1.MyDJ
Partial Public Class frmqt
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' djbh is the receipt number. _Edit_Flag with Prn_Test_Page_Flag False opens the designer on
    ''' _FrxFilename, and with it True prints a test page. prn2_flag sends a category-filtered copy
    ''' to the second receipt printer. PrnCopies is the number of copies. When editing and the
    ''' receipt is missing, placeholder values stand in so the template still has data.
    ''' </summary>
    Public Sub Prn_Dj(ByVal djbh As String, ByVal PrnCopies As Integer, ByVal _Edit_Flag As Boolean, ByVal _FrxFilename As String, ByVal Prn_Test_Page_Flag As Boolean, ByVal prn2_flag As Boolean)
        Dim dr As DataRow
        Dim Rs As DataTable, j As Integer, Jsfs_Je() As Decimal
        Dim Rs1 As OleDb.OleDbDataReader = Nothing
        Dim HyCard_Str As String
        ' Sign multiplier for the totals. It starts at 1 and is set to -1 once the header shows a
        ' return, so return totals print as negative amounts.
        Dim n As Decimal = 1
        Try


            ' Every column is a String because values are formatted here with the global format
            ' strings and the report prints them as they are. The merge step below parses them
            ' back with CDec.
            Rs = New DataTable
            Rs.Columns.Add("bkid", GetType(String))
            Rs.Columns.Add("条形码", GetType(String))
            Rs.Columns.Add("品名", GetType(String))
            Rs.Columns.Add("书名", GetType(String))
            Rs.Columns.Add("类别", GetType(String))
            Rs.Columns.Add("单位", GetType(String))

            Rs.Columns.Add("单据_数量", GetType(String))
            Rs.Columns.Add("单据_单价", GetType(String))
            Rs.Columns.Add("单据_折扣", GetType(String))
            Rs.Columns.Add("单据_折后单价", GetType(String))
            Rs.Columns.Add("单据_金额", GetType(String))
            Rs.Columns.Add("单据_码洋", GetType(String))
            Rs.Columns.Add("单据_优惠金额", GetType(String))
            Rs.Columns.Add("单据_活动名称", GetType(String))
            Rs.Columns.Add("单据_活动类型", GetType(String))
            Rs.Columns.Add("单据_提成点数", GetType(String))
            Rs.Columns.Add("单据_提成金额", GetType(String))

            Rs.Columns.Add("库位", GetType(String))
            Rs.Columns.Add("出版社", GetType(String))
            Rs.Columns.Add("版次", GetType(String))
            Rs.Columns.Add("著作", GetType(String))
            Rs.Columns.Add("译者", GetType(String))
            Rs.Columns.Add("开本", GetType(String))
            Rs.Columns.Add("装帧", GetType(String))
            Rs.Columns.Add("读者对象", GetType(String))
            Rs.Columns.Add("页数", GetType(String))
            Rs.Columns.Add("商品简介", GetType(String))
            Rs.Columns.Add("零售折扣", GetType(String))
            Rs.Columns.Add("最低零售折扣", GetType(String))
            Rs.Columns.Add("批发折扣1", GetType(String))
            Rs.Columns.Add("批发折扣2", GetType(String))
            Rs.Columns.Add("进货折扣", GetType(String))
            Rs.Columns.Add("最后进货价", GetType(String))
            Rs.Columns.Add("会员折扣", GetType(String))
            Rs.Columns.Add("成本单价", GetType(String))

            If Not IsNothing(Rs1) Then Rs1.Close()

            ' Single quotes in djbh are doubled so that the number stays one SQL string literal.
            CNmain.RunSql("select * from 零售明细表 where 单据编号='" & Replace(djbh, "'", "''") & "'", Rs1)

            ' In normal printing a receipt with no line items stops here with a message. In edit
            ' mode the method goes on and builds a sample row instead.
            If _Edit_Flag = False Then
                If Rs1.HasRows = False Then
                    MessageBox.Show("不能找到零售单:" & djbh.ToString & " 打印失败！")
                    Exit Sub
                End If
            End If

            ' Edit mode with no line items: one sample row with "无" names and zero amounts, so
            ' every field the template uses still exists.
            If Rs1.HasRows = False Then
                dr = Rs.NewRow
                dr("bkid") = ""
                dr("条形码") = "无"
                dr("书名") = "无"
                dr("品名") = "无"
                dr("类别") = "无"
                dr("单位") = "无"
                dr("单据_数量") = (0).ToString(Mdl_全局变量.OC_format_Num)
                dr("单据_单价") = (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                dr("单据_折扣") = (0).ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                dr("单据_折后单价") = (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                dr("单据_码洋") = (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                dr("单据_金额") = (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                dr("单据_优惠金额") = (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                dr("单据_活动名称") = ""
                dr("单据_活动类型") = ""
                dr("单据_提成点数") = (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                dr("单据_提成金额") = (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd)

                dr("库位") = ""
                dr("出版社") = ""
                dr("版次") = ""
                dr("著作") = ""
                dr("译者") = ""
                dr("开本") = ""
                dr("装帧") = ""
                dr("读者对象") = ""
                dr("页数") = ""
                dr("商品简介") = ""
                dr("零售折扣") = (0).ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                dr("最低零售折扣") = (0).ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                dr("批发折扣1") = (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                dr("批发折扣2") = (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                dr("进货折扣") = (0).ToString(Mdl_全局变量.OC_format_ZK_Xsd)
                dr("最后进货价") = (0).ToString(Mdl_全局变量.OC_format_ZK_Xsd)
                dr("会员折扣") = (0).ToString(Mdl_全局变量.OC_format_ZK_Xsd)
                dr("成本单价") = (0).ToString(Mdl_全局变量.OC_format_ZK_Xsd)
                Rs.Rows.Add(dr)
            Else
                ' Has_Rec records whether any line survived the second-printer category filter.
                Dim Has_Rec As Boolean = False
                While Rs1.Read <> False
                    ' SP_Read loads the product for this line's bkid into the shared SP.Spxx,
                    ' which supplies every product column filled below.
                    SP.SP_Read(CType(Rs1("bkid"), Int64))
                    If prn2_flag = True Then
                        ' The second printer only gets lines whose category appears in the
                        ' configured list, or every line when the list contains 所有商品. IndexOf is a
                        ' substring test, so category "图书" matches a list such as "文具,图书".
                        If (Mdl_全局变量.LOC_Str_prn_lsd_2print_splb.IndexOf("所有商品") >= 0) Or (Mdl_全局变量.LOC_Str_prn_lsd_2print_splb.IndexOf(SP.Spxx.Lb) >= 0) Then
                        Else
                            Continue While
                        End If
                    End If
                    Has_Rec = True
                    dr = Rs.NewRow
                    dr("bkid") = SP.Spxx.Bkid.ToString
                    dr("条形码") = SP.Spxx.Txm
                    dr("书名") = SP.Spxx.Spmc
                    dr("品名") = SP.Spxx.Spmc
                    dr("类别") = SP.Spxx.Lb
                    dr("单位") = SP.Spxx.Dw
                    ' Line values come through OC_DbFiledVal_Ret_DecimalVal and are formatted with
                    ' the quantity, price or discount format that each column uses.
                    dr("单据_数量") = (OC_DbFiledVal_Ret_DecimalVal(Rs1("数量")) * n).ToString(Mdl_全局变量.OC_format_Num)
                    dr("单据_单价") = (OC_DbFiledVal_Ret_DecimalVal(Rs1("单价"))).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                    dr("单据_折扣") = (OC_DbFiledVal_Ret_DecimalVal(Rs1("折扣"))).ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                    dr("单据_折后单价") = (OC_DbFiledVal_Ret_DecimalVal(Rs1("折后单价"))).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                    dr("单据_码洋") = (OC_DbFiledVal_Ret_DecimalVal(Rs1("码洋")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                    dr("单据_金额") = (OC_DbFiledVal_Ret_DecimalVal(Rs1("金额")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                    dr("单据_优惠金额") = (OC_DbFiledVal_Ret_DecimalVal(Rs1("优惠金额")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                    dr("单据_活动名称") = Rs1("活动名称").ToString()
                    dr("单据_活动类型") = Rs1("活动类型").ToString()
                    dr("单据_提成点数") = (OC_DbFiledVal_Ret_DecimalVal(Rs1("提成点数"))).ToString(Mdl_全局变量.OC_format_ZK_Xsd)
                    dr("单据_提成金额") = (OC_DbFiledVal_Ret_DecimalVal(Rs1("提成金额")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                    ' Location names for this product in the current store (OC_Curr_StoreName), as
                    ' given by class_kw.SP_get_kwmc_str.
                    dr("库位") = class_kw.SP_get_kwmc_str(SP.Spxx.Bkid, Mdl_全局变量.OC_Curr_StoreName)
                    dr("出版社") = SP.Spxx.Cbs
                    dr("版次") = SP.Spxx.Bc
                    dr("著作") = SP.Spxx.ZZ
                    dr("译者") = SP.Spxx.Yz
                    dr("开本") = SP.Spxx.Kb
                    dr("装帧") = SP.Spxx.Zd
                    dr("读者对象") = SP.Spxx.Dz
                    dr("页数") = SP.Spxx.Ys
                    dr("商品简介") = SP.Spxx.Spjj
                    dr("零售折扣") = SP.Spxx.Lszk.ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                    dr("最低零售折扣") = SP.Spxx.ZdLszk.ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                    dr("批发折扣1") = SP.Spxx.Pfzk1.ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                    dr("批发折扣2") = SP.Spxx.Pfzk2.ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                    dr("进货折扣") = SP.Spxx.Jhzk.ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                    dr("最后进货价") = SP.Spxx.Zhjhj.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                    dr("会员折扣") = SP.Spxx.Hyzk.ToString(Mdl_全局变量.OC_format_ZK_Xsd_PrnPos)
                    dr("成本单价") = SP.Spxx.Cbj.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                    Rs.Rows.Add(dr)
                End While
                ' When the filter dropped every line, nothing prints on the second printer and no
                ' message is shown.
                If Has_Rec = False Then Exit Sub
            End If
            '合并单行
            If LOC_Int_QTLS_Prn_SampSp_HB = 1 Then


                ' When merging is on (flag value 1), each later row that matches an earlier one is
                ' folded into it. Example: two rows for one bkid with quantities 2 and 1 and
                ' amounts 20 and 10 become one row with quantity 3 and amount 30.
                For i As Integer = 0 To Rs.Rows.Count - 2
                    For j = i + 1 To Rs.Rows.Count - 1
                        If Rs.Rows(i)("bkid") = Rs.Rows(j)("bkid") Then
                            ' Rows match only on the same bkid, formatted unit price, formatted
                            ' discount and activity name. Prices that differ only beyond the
                            ' format's decimals therefore count as equal.
                            If (Rs.Rows(i)("单据_单价") = Rs.Rows(j)("单据_单价")) And (Rs.Rows(i)("单据_折扣") = Rs.Rows(j)("单据_折扣")) And (Rs.Rows(i)("单据_活动名称") = Rs.Rows(j)("单据_活动名称")) Then
                                Rs.Rows(i)("单据_数量") = (CDec(Rs.Rows(i)("单据_数量")) + CDec(Rs.Rows(j)("单据_数量"))).ToString(Mdl_全局变量.OC_format_Num)
                                Rs.Rows(i)("单据_金额") = (CDec(Rs.Rows(i)("单据_金额")) + CDec(Rs.Rows(j)("单据_金额"))).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                                Rs.Rows(i)("单据_码洋") = (CDec(Rs.Rows(i)("单据_码洋")) + CDec(Rs.Rows(j)("单据_码洋"))).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                                Rs.Rows(i)("单据_提成金额") = (CDec(Rs.Rows(i)("单据_提成金额")) + CDec(Rs.Rows(j)("单据_提成金额"))).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                                Rs.Rows(i)("单据_优惠金额") = (CDec(Rs.Rows(i)("单据_优惠金额")) + CDec(Rs.Rows(j)("单据_优惠金额"))).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                                ' A blank bkid marks the absorbed row for deletion. It also stops
                                ' that row from matching again, because a blank bkid never equals
                                ' a real one.
                                Rs.Rows(j)("bkid") = ""
                            End If
                        End If
                    Next
                Next
            End If

            ' Removes every row whose bkid is blank. The loop runs backwards because Delete on a
            ' newly added row takes it out of Rows at once, which would shift later indexes in a
            ' forward loop.
            For i As Integer = Rs.Rows.Count - 1 To 0 Step -1
                If Rs.Rows(i)("bkid") = "" Then
                    Rs.Rows(i).Delete()
                End If
            Next

            ' The table names become the data source names that the .frx template binds to, so
            ' renaming them breaks existing templates.
            Dim DS As New DataSet, Rs2_Head As New DataTable

            Rs2_Head.TableName = "公司信息"
            DS.Tables.Add(Rs2_Head)
            Dim Rs2_Foot As New DataTable
            Rs2_Foot.TableName = "单据汇总"
            DS.Tables.Add(Rs2_Foot)

            ' Prn_Fill_Gsxx supplies the company header table.
            Prn_Fill_Gsxx(Rs2_Head)
            Rs.TableName = "明细记录"
            DS.Tables.Add(Rs)
            If Not IsNothing(Rs1) Then Rs1.Close()

            ' The header query, with the same quoting as the detail query. Edit mode again
            ' tolerates a missing record.
            CNmain.RunSql("select * from 零售总表 where 单据编号='" & Replace(djbh, "'", "''") & "'", Rs1)

            If _Edit_Flag = False Then
                If Rs1.HasRows = False Then
                    MessageBox.Show("不能找到零售单:" & djbh.ToString & " 打印失败！")
                    Exit Sub
                End If
            End If

            ' Sample footer values for the designer. The fixed card numbers and names are only
            ' display text for layout.
            If Rs1.HasRows = False Then
                Dt_Add_ColAndVal_Str(Rs2_Foot, "单据编号", "单号")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "业务类型", "销售")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "制单工号", "测试工号")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "时间", Now.ToString(OC_format_DateTime))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "时间_月日时分", Now.ToString(OC_format_DT_MMddHHmm))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "仓库", "仓库")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "结算方式", "现金")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "单据备注", "单据备注")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "业务员", "业务员")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "门店名称", "门店名称")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "机器编号", "机器编号")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "找零方式", "找零方式")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "找零卡号", "找零卡号")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计码洋", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计码洋_大写", "")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计金额", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计金额_大写", "")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计优惠金额", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计优惠金额_大写", "")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计数量", (0).ToString(Mdl_全局变量.OC_format_Num))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计商品种类", (0).ToString(Mdl_全局变量.OC_format_Num))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计提成金额", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计提成金额_大写", "")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "客户给付", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "找零金额", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "会员卡号", "800001")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "本单积分", "0")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "会员姓名", "")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "会员类别", "")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "积分点数", "0")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "累计积分", "0")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "卡内余额", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "卡内余额_大写", "")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "IC卡号", "12345678")
                Dt_Add_ColAndVal_Str(Rs2_Foot, "IC卡余额", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "打印次数", "0")
            Else
                ' Only the first header row is used.
                Rs1.Read()
                ' A header whose 退货 field equals 退货 is a return, and n becomes -1. Example: a
                ' stored 合计金额 of 35.5 is written as -35.5 in the LOA_Str_dj_xsd format, and its 大写
                ' text is built from the signed value too.
                If Rs1("退货") = "退货" Then n = -1 Else n = 1
                Dt_Add_ColAndVal_Str(Rs2_Foot, "单据编号", Rs1("单据编号").ToString)
                Dt_Add_ColAndVal_Str(Rs2_Foot, "业务类型", Rs1("退货"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "制单工号", Rs1("工号"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "时间", CDate(Rs1("日期")).ToString(Mdl_全局变量.OC_format_DateTime))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "时间_月日时分", CDate(Rs1("日期")).ToString(Mdl_全局变量.OC_format_DT_MMddHHmm))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "仓库", Rs1("仓库"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "结算方式", Rs1("结算方式"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "单据备注", Rs1("单据备注"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "业务员", Rs1("业务员"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "门店名称", Rs1("门店名称"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "机器编号", Rs1("机器编号"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "找零方式", Rs1("找零方式"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "找零卡号", Rs1("找零卡号"))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计码洋", (OC_DbFiledVal_Ret_DecimalVal(Rs1("合计码洋")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                ' RMB_DX turns the signed total into the 大写 amount text that sits next to each
                ' numeric total.
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计码洋_大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(Rs1("合计码洋")) * n))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计金额", (OC_DbFiledVal_Ret_DecimalVal(Rs1("合计金额")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计金额_大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(Rs1("合计金额")) * n))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计优惠金额", (OC_DbFiledVal_Ret_DecimalVal(Rs1("合计优惠金额")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计优惠金额_大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(Rs1("合计优惠金额")) * n))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计数量", (OC_DbFiledVal_Ret_DecimalVal(Rs1("合计数量")) * n).ToString(Mdl_全局变量.OC_format_Num))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计商品种类", (OC_DbFiledVal_Ret_DecimalVal(Rs1("合计商品种类")) * n).ToString(Mdl_全局变量.OC_format_Num))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计提成金额", (OC_DbFiledVal_Ret_DecimalVal(Rs1("合计提成金额")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "合计提成金额_大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(Rs1("合计提成金额")) * n))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "客户给付", (OC_DbFiledVal_Ret_DecimalVal(Rs1("客户给付")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "找零金额", (OC_DbFiledVal_Ret_DecimalVal(Rs1("找零金额")) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "本单积分", (OC_DbFiledVal_Ret_DecimalVal(Rs1("本单积分")) * n).ToString(Mdl_全局变量.OC_format_Num))
                ' The printed count includes this print: a stored 打印 of 2 shows 3.
                Dt_Add_ColAndVal_Str(Rs2_Foot, "打印次数", OC_DbFiledVal_Ret_IntegetVal(Rs1("打印")) + 1)

                ' When the header has no member card, the card comes from a 会员卡 payment in 出入金记录
                ' for this receipt. If neither has one, the card string stays empty and HY_Read is
                ' called with it.
                HyCard_Str = OC_DbFiledVal_Ret_StrVal(Rs1("会员卡号"))
                If HyCard_Str = "" Then
                    If Not IsNothing(Rs1) Then Rs1.Close()
                    CNmain.RunSql("select 会员卡号,金额  from 出入金记录 where 单据类型_单据编号='" & Replace(djbh, "'", "''") & "' and 结算方式='会员卡'", Rs1)
                    If Rs1.HasRows = True Then
                        Rs1.Read()
                        HyCard_Str = OC_DbFiledVal_Ret_StrVal(Rs1("会员卡号"))
                    Else
                        HyCard_Str = ""
                    End If
                End If
                Dt_Add_ColAndVal_Str(Rs2_Foot, "会员卡号", HyCard_Str)
                Dim Hy As New Class_hy
                ' HY_Read fills Hy.Hyxx, which supplies the member name, category, points and card
                ' balance columns.
                Hy.HY_Read(HyCard_Str, True)
                Dt_Add_ColAndVal_Str(Rs2_Foot, "会员姓名", Hy.Hyxx.Xm)
                Dt_Add_ColAndVal_Str(Rs2_Foot, "会员类别", Hy.Hyxx.Lb)
                Dt_Add_ColAndVal_Str(Rs2_Foot, "积分点数", Hy.Hyxx.Jfds.ToString(Mdl_全局变量.OC_format_Num))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "累计积分", Hy.Hyxx.Ljjf.ToString(Mdl_全局变量.OC_format_Num))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "卡内余额", Hy.Hyxx.Knye.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                Dt_Add_ColAndVal_Str(Rs2_Foot, "卡内余额_大写", RMB_DX(Hy.Hyxx.Knye))
                Dim IC_Cardno_Str As String = ""
                If Not IsNothing(Rs1) Then Rs1.Close() '5.1.46
                ' The IC card is taken from this receipt's most recent IC卡 payment record (highest
                ' id). The balance printed is the current one that class_ic reads from the
                ' database.
                CNmain.RunSql("select 会员卡号,金额  from 出入金记录 where 单据类型_单据编号='" & Replace(djbh, "'", "''") & "' and 结算方式='IC卡' order by id desc", Rs1)
                If Rs1.HasRows = True Then
                    Rs1.Read()
                    IC_Cardno_Str = OC_DbFiledVal_Ret_StrVal(Rs1("会员卡号"))
                Else
                    IC_Cardno_Str = ""
                End If
                Dim myIC As New class_ic
                Dt_Add_ColAndVal_Str(Rs2_Foot, "IC卡号", IC_Cardno_Str)
                Dt_Add_ColAndVal_Str(Rs2_Foot, "IC卡余额", myIC.Get_IC_kh_je_From_DB(IC_Cardno_Str).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
            End If
            If Not IsNothing(Rs1) Then Rs1.Close() '5.1.46


            Dim Jsfs_Je_Str As String
            ' One amount slot per configured payment method name, in the same order as
            ' SysVal_Jsfs_name and starting at zero.
            ReDim Jsfs_Je(SysVal_Jsfs_name.GetUpperBound(0))
            For i As Integer = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                Jsfs_Je(i) = 0  '支付方式金额
            Next
            If Not IsNothing(Rs1) Then Rs1.Close() '5.1.46
            ' The query sums the receipt's payments per method. A method whose name matches no
            ' entry in SysVal_Jsfs_name is left out of every total.
            CNmain.RunSql("select 结算方式, sum(金额) as je from 出入金记录 where 单据类型_单据编号='" & Replace(djbh, "'", "''") & "' group by 结算方式", Rs1)
            While Rs1.Read
                For i As Integer = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                    If Rs1("结算方式") = SysVal_Jsfs_name(i) Then
                        Jsfs_Je(i) += OC_DbFiledVal_Ret_DecimalVal(Rs1("je"))

                    End If
                Next
            End While

            Jsfs_Je_Str = ""

            For i As Integer = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                ' Every configured method gets an 实收 column, zero or not, so templates can name
                ' it. Only non-zero ones join the summary text, e.g. "现金:100.00,微信:20.00," before
                ' the trim, with the figures in the LOA_Str_dj_xsd format.
                Dt_Add_ColAndVal_Str(Rs2_Foot, "实收" & SysVal_Jsfs_name(i), (Jsfs_Je(i) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                If Jsfs_Je(i) <> 0 Then Jsfs_Je_Str &= SysVal_Jsfs_name(i) & ":" & (Jsfs_Je(i) * n).ToString(Mdl_全局变量.LOA_Str_dj_xsd) & ","
            Next
            ' Drops the comma after the last entry. If no method has an amount the text stays
            ' empty.
            Jsfs_Je_Str = Jsfs_Je_Str.Trim(",")
            Dt_Add_ColAndVal_Str(Rs2_Foot, "有结算金额的支付方式", Jsfs_Je_Str)

            ' The coupon list text for this receipt comes from CLdjj.Zjhd_Get_Lsd_Jinfo_To_Prn.
            Dt_Add_ColAndVal_Str(Rs2_Foot, "赠券清单", CLdjj.Zjhd_Get_Lsd_Jinfo_To_Prn(djbh))
            ' Ywdj_Prn_Flag_Set runs here on every path that gets this far, design and test-page
            ' modes included, before any template is loaded.
            Ywdj_Prn_Flag_Set(YwDj_Type.Lsd, djbh)

            Dim myReport As FastReport.Report
            myReport = New FastReport.Report
            ' Registering the DataSet exposes all three tables to whichever template is loaded
            ' next.
            myReport.RegisterData(DS)
            myReport.PrintSettings.ShowDialog = False

            ' The normal receipt printer uses LOC_Str_prn_lsd_printername, and the second printer
            ' uses LOC_Str_prn_lsd_2printername with its own template.
            If prn2_flag = False Then
                If _Edit_Flag = True Then
                    myReport.Load(_FrxFilename)
                    If Prn_Test_Page_Flag = False Then
                        ' Design opens the designer on the registered data, so sample or real
                        ' fields can be placed.
                        myReport.Design()
                    Else
                        ' A test page prints all copies as one job through PrintSettings.Copies.
                        myReport.PrintSettings.Copies = PrnCopies
                        myReport.PrintSettings.ShowDialog = False
                        ' The printer name is tested again after Check_And_Update_Lsd_PrinterName.
                        ' The report's printer is only set when the name is still non-empty,
                        ' otherwise the report keeps its default.
                        If LOC_Str_prn_lsd_printername <> "" Then
                            Check_And_Update_Lsd_PrinterName()
                            If LOC_Str_prn_lsd_printername <> "" Then myReport.PrintSettings.Printer = LOC_Str_prn_lsd_printername
                        End If
                        myReport.Print()

                    End If
                Else
                    ' The template path is relative to the program folder: LOC_Str_PrnFile_ls for
                    ' a sale, LOC_Str_PrnFile_lsth when n is -1 for a return.
                    myReport.Load(Application.StartupPath & "\" & IIf(n = 1, LOC_Str_PrnFile_ls, LOC_Str_PrnFile_lsth))
                    myReport.PrintSettings.Copies = 1
                    If LOC_Str_prn_lsd_printername <> "" Then
                        Check_And_Update_Lsd_PrinterName()
                        If LOC_Str_prn_lsd_printername <> "" Then myReport.PrintSettings.Printer = LOC_Str_prn_lsd_printername
                    End If
                    myReport.PrintSettings.ShowDialog = False
                    Dim myEnvironmentSettings As New FastReport.EnvironmentSettings
                    myEnvironmentSettings.ReportSettings.ShowProgress = False

                    ' Normal printing sets Copies to 1 and calls Print PrnCopies times, so each
                    ' copy is a separate job. A PrnCopies of 0 or less prints nothing.
                    For i As Integer = 1 To PrnCopies
                        myReport.Print()
                    Next
                End If
                myReport = Nothing
            Else
                If _Edit_Flag = True Then
                    myReport.Load(_FrxFilename)

                    If Prn_Test_Page_Flag = False Then
                        myReport.Design()
                    Else
                        myReport.PrintSettings.Copies = PrnCopies
                        myReport.PrintSettings.ShowDialog = False
                        If LOC_Str_prn_lsd_2printername <> "" Then
                            Check_And_Update_Lsd_2PrinterName()
                            If LOC_Str_prn_lsd_2printername <> "" Then myReport.PrintSettings.Printer = LOC_Str_prn_lsd_2printername
                        End If

                        myReport.Print()

                    End If
                Else
                    ' The second printer always uses LOC_Str_PrnFile_2ls, for sales and returns
                    ' alike.
                    myReport.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_2ls)
                    myReport.PrintSettings.Copies = 1
                    If LOC_Str_prn_lsd_2printername <> "" Then
                        Check_And_Update_Lsd_2PrinterName()

                        If LOC_Str_prn_lsd_2printername <> "" Then myReport.PrintSettings.Printer = LOC_Str_prn_lsd_2printername
                    End If
                    myReport.PrintSettings.ShowDialog = False
                    Dim myEnvironmentSettings As New FastReport.EnvironmentSettings
                    myEnvironmentSettings.ReportSettings.ShowProgress = False
                    ' As on the main printer, each copy is its own Print call.
                    For i As Integer = 1 To PrnCopies
                        myReport.Print()
                    Next
                End If
                myReport = Nothing
            End If
        Catch ex As Exception
            ' Any failure, from a query to a missing template or printer, ends in this message.
            ' Finally still closes the reader.
            MessageBox.Show("打印出错" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(Rs1) Then Rs1.Close()
        End Try
    End Sub

End Class
