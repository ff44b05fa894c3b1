Option Compare Text

Imports WindowsApplication1.WxPayAPI
Imports WindowsApplication1.HY_fwh
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg

Partial Module Mdl_读系统表
    ''' <summary>
    ''' Loads the whole 新系统设置 table into the Para_Item_name/Para_Item_val arrays, then resolves each
    ''' option through Get_para_val. A result equal to Con_NotStr means the key was not found, and
    ''' the hard-coded default is used instead. The reads run in a fixed order inside one Try, so
    ''' the first exception stops every read after it. Those later options keep whatever values they
    ''' held before this call.
    ''' </summary>
    Public Sub Read_sysinfo()
        ' rs starts as Nothing so the Finally block can tell whether a reader was ever obtained.
        ' If RunSql fails before assigning it, only the Catch message appears and no Close is
        ' attempted.
        Dim rs As OleDb.OleDbDataReader = Nothing
        Dim ssql As String
        ' Str_para_val is reused for every lookup and overwritten before each use, so no value
        ' carries from one option to the next. Str_soft_id_pic holds the 图片列表softid text until it
        ' is compared with SOFTID near the end.
        Dim Str_para_val, Str_soft_id_pic As String
        Try
            ' There is no WHERE clause, so every row is loaded and each row is one parameter
            ' name/value pair.
            ssql = "select 参数名,值 from 新系统设置"
            ' rs is passed in and read straight after, so this call must leave rs holding an open
            ' reader. If it stays Nothing, rs.Read below raises an exception that lands in the
            ' Catch, and none of the options is loaded.
            CNmain.RunSql(ssql, rs)
            ' i restarts at 0 and is incremented before each store, so entries sit at indexes 1 to
            ' Para_Item_n and index 0 is not written here. An empty table leaves Para_Item_n at 0.
            i = 0
            ' Each row takes the next slot with no bound check here: 120 rows fill indexes 1 to
            ' 120. An index past either array's upper bound throws, and the Catch turns that into
            ' a message that also stops every read after it.
            Do While rs.Read
                i = i + 1
                ' Name and value share index i, so a name and its value sit at the same position
                ' in the two arrays.
                Para_Item_name(i) = rs("参数名")
                ' A NULL value is stored as Con_NotStr, the same marker the checks below test for,
                ' so a row that exists with a NULL value also takes the hard-coded default.
                Para_Item_val(i) = If(IsDBNull(rs("值")), Con_NotStr, CStr(rs("值")))
            Loop
            ' Para_Item_n is the number of rows read from the table. The extra entry appended
            ' further down is not counted in it.
            Para_Item_n = i

            ' Numeric options pass the stored text through CInt, CSng, CDec or CLng inside IIf and
            ' then through Val. The text must therefore parse under that conversion, and an empty
            ' stored value such as "" makes CInt throw.
            Str_para_val = Get_para_val("去零金额")
            ' IIf is an ordinary function, so both branches are evaluated and CInt(Str_para_val)
            ' runs whether or not the key was found. CInt rounds half to even, so a stored "2.5"
            ' becomes 2 and "3.5" becomes 4. Under Option Compare Text, the comparison with
            ' Con_NotStr ignores case.
            LOA_Int_qlje = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            ' Defaults to 1 when missing. The related key read next uses the field's own name,
            ' LOA_Int_xskcbz_wsc_sd_no_check, as its table key and defaults to 0.
            Str_para_val = Get_para_val("销售库存不足提醒")
            LOA_Int_xskcbztx = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("LOA_Int_xskcbz_wsc_sd_no_check")
            LOA_Int_xskcbz_wsc_sd_no_check = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' 自动填写转仓单 and 已导出 both default to 0 when their rows are absent.
            Str_para_val = Get_para_val("自动填写转仓单")
            LOA_Int_autowritezcd = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("已导出")
            LOA_Int_already_out = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' Both serial-number limits default to 1000000. CInt accepts stored values up to
            ' 2147483647, and a larger number such as "3000000000" overflows and throws.
            Str_para_val = Get_para_val("客户供应商最大流水号")
            LOA_Int_kh_gys_max_lsh = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1000000))
            Str_para_val = Get_para_val("当日最大流水号")
            LOA_Int_dr_max_lsh = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1000000))

            ' Price-type options are kept as the stored text with no conversion, so any string is
            ' accepted here. The default for both purchase and wholesale is 记忆价格.
            Str_para_val = Get_para_val("价格类型_进货")
            LOA_Str_JgType_Jh = IIf(Str_para_val <> Con_NotStr, Str_para_val, "记忆价格")
            Str_para_val = Get_para_val("价格类型_批发")
            LOA_Str_JgType_Pf = IIf(Str_para_val <> Con_NotStr, Str_para_val, "记忆价格")

            ' 新增品名相同提醒 and 新增条形码相同提醒 both default to 1.
            Str_para_val = Get_para_val("新增品名相同提醒")
            LOA_Int_spmcxttx = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("新增条形码相同提醒")
            LOA_Int_txmxttx = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            Str_para_val = Get_para_val("期初建帐")
            LOA_Int_qcjz_flag = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            ' 成本核算 is a text option, and 移动加权 is used when no row exists.
            Str_para_val = Get_para_val("成本核算")
            LOA_Str_cbhs = IIf(Str_para_val <> Con_NotStr, Str_para_val, "移动加权")

            Str_para_val = Get_para_val("单据未保存前可以打印")
            LOA_Int_dj_nosave_prn = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            ' Both front-desk total options are plain text. The decimal-places setting defaults to
            ' "0.0" and the rounding choice to 四舍五入, and neither is checked against a list here.
            Str_para_val = Get_para_val("前台累计金额小数位数")
            LOA_Str_qtljje_xsd_DP = IIf(Str_para_val <> Con_NotStr, Str_para_val, "0.0")
            Str_para_val = Get_para_val("前台累计金额取值")
            LOA_Str_qtljje_xsd_45 = IIf(Str_para_val <> Con_NotStr, Str_para_val, "四舍五入")

            Str_para_val = Get_para_val("默认批发价")
            LOA_Int_mrpfj = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            ' 软件编号 is kept as text, so leading zeros survive: a stored "007" stays "007", and the
            ' fallback is "000".
            Str_para_val = Get_para_val("软件编号")
            LOA_Str_softcode = IIf(Str_para_val <> Con_NotStr, Str_para_val, "000")

            ' 会员计价方式 defaults to 书籍会员折扣. The two 折上折 options that follow fall back to an empty
            ' string, so later code sees "" when they are unset.
            Str_para_val = Get_para_val("会员计价方式")
            LOA_Str_hyjjfs = IIf(Str_para_val <> Con_NotStr, Str_para_val, "书籍会员折扣")
            Str_para_val = Get_para_val("会员计价方式_会员类别折扣_折上折")
            LOA_Str_hyjjfs_hylbzk_zsz = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("按商品类别对会员类别打折_会员类别折扣_折上折")
            LOA_Str_hyjjfs_splbhylbzk_zsz = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            ' Tiers 1 to 3 read 消费累计n into LOA_Sng_hyjj_ljxf and 折扣n into LOA_Sng_hyjj_spzk
            ' through CSng. A missing threshold becomes 0, and fractions are kept, so "1500.5"
            ' becomes 1500.5.
            Str_para_val = Get_para_val("消费累计1")
            ' The key suffixes are 1-based and the array indexes are 0-based: 消费累计1/折扣1 go to
            ' index 0, and 消费累计4/折扣4 go to index 3.
            LOA_Sng_hyjj_ljxf(0) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("折扣1")
            LOA_Sng_hyjj_spzk(0) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            ' A discount rate must lie in 0..1. Anything outside that range is replaced by 1, so
            ' 1.2 or -0.1 both become 1, while 0.85 is kept. A missing 折扣 key yields 0, which is
            ' inside the range and is kept.
            If LOA_Sng_hyjj_spzk(0) < 0 Or LOA_Sng_hyjj_spzk(0) > 1 Then LOA_Sng_hyjj_spzk(0) = 1

            ' Tier 2 repeats tier 1 at index 1. For example, 折扣2 = "0.9" stays 0.9 and "1.5"
            ' becomes 1 after the range check.
            Str_para_val = Get_para_val("消费累计2")
            LOA_Sng_hyjj_ljxf(1) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("折扣2")
            LOA_Sng_hyjj_spzk(1) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            If LOA_Sng_hyjj_spzk(1) < 0 Or LOA_Sng_hyjj_spzk(1) > 1 Then LOA_Sng_hyjj_spzk(1) = 1

            ' Tier 3 fills index 2 in the same way, with the same 0..1 check on its discount.
            Str_para_val = Get_para_val("消费累计3")
            LOA_Sng_hyjj_ljxf(2) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("折扣3")
            LOA_Sng_hyjj_spzk(2) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            If LOA_Sng_hyjj_spzk(2) < 0 Or LOA_Sng_hyjj_spzk(2) > 1 Then LOA_Sng_hyjj_spzk(2) = 1

            Str_para_val = Get_para_val("消费累计4")
            ' Tier 4 skips CSng and hands the raw text to Val. Val reads the leading number and
            ' ignores the rest, so "0.85x" gives 0.85 here, while the CSng used for tiers 1 to 3
            ' throws on the same text.
            LOA_Sng_hyjj_ljxf(3) = Val(IIf(Str_para_val <> Con_NotStr, Str_para_val, 0))
            ' Without CSng, an unparsable 折扣4 such as "abc" gives Val = 0. That passes the range
            ' check and stays 0 instead of throwing.
            Str_para_val = Get_para_val("折扣4")
            LOA_Sng_hyjj_spzk(3) = Val(IIf(Str_para_val <> Con_NotStr, Str_para_val, 0))
            ' The range check still runs for tier 4, so a stored "2" becomes 1 and "-1" becomes 1.
            If LOA_Sng_hyjj_spzk(3) < 0 Or LOA_Sng_hyjj_spzk(3) > 1 Then LOA_Sng_hyjj_spzk(3) = 1

            ' 含子类别 defaults to 1, and the return-to-sale option on the next lines also defaults to
            ' 1.
            Str_para_val = Get_para_val("含子类别")
            LOA_Int_in_sublb = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            Str_para_val = Get_para_val("退货一笔完成后自动恢复成销售")
            LOA_Int_QTLS_thtoxs = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            ' 使用会员积分 defaults to 0. The two amounts that follow go through CSng, so values such as
            ' 0.5 are kept, and the fixed-ratio amount defaults to 1 rather than 0.
            Str_para_val = Get_para_val("使用会员积分")
            LOA_Int_hyjf_use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("会员积分_金额")
            LOA_Sng_hyjf_Hsmode = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员积分_固定比率_金额")
            LOA_Sng_hyjf_Hsmode_0_je = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 1))

            ' Appends the resolved 会员积分_固定比率_金额 value (1 when the key is missing) at index
            ' Para_Item_n + 1. The arrays need room for one slot beyond the row count. If the
            ' table already had this key, the name now appears twice.
            i = i + 1
            Para_Item_name(i) = "会员积分_固定比率_金额"
            ' Single.ToString formats with the current culture, so 1.5 becomes "1.5" on a machine
            ' that uses a dot and "1,5" on one that uses a comma. The default 1 becomes "1".
            Para_Item_val(i) = LOA_Sng_hyjf_Hsmode_0_je.ToString

            ' 会员积分方式 falls back to 累计消费 when the row is absent.
            Str_para_val = Get_para_val("会员积分方式")
            LOA_Str_hy_jffs = IIf(Str_para_val <> Con_NotStr, Str_para_val, "累计消费")

            ' 使用Vip升级 defaults to 0. The six tiers that follow are read whatever its value, so a
            ' run that reaches the end refreshes every tier slot.
            Str_para_val = Get_para_val("使用Vip升级")
            LOA_Int_hy_Vip_Up_use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP消费金额")
            ' There are six upgrade tiers at indexes 0 to 5. The first tier's keys carry no digit
            ' suffix, and the keys for indexes 1 to 5 end in 2 to 6.
            LOA_Sng_hy_vip_Up_xfje(0) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP累计消费")
            LOA_Sng_hy_vip_Up_ljxf(0) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP升级名称")
            LOA_Str_hy_vip_Up_name(0) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            ' Index 1 reads the keys ending in 2. Each tier takes a 消费金额 amount and a 累计消费 amount,
            ' both defaulting to 0, and a name that defaults to "".
            Str_para_val = Get_para_val("会员VIP消费金额2")
            LOA_Sng_hy_vip_Up_xfje(1) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP累计消费2")
            LOA_Sng_hy_vip_Up_ljxf(1) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP升级名称2")
            LOA_Str_hy_vip_Up_name(1) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("会员VIP消费金额3")
            LOA_Sng_hy_vip_Up_xfje(2) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP累计消费3")
            LOA_Sng_hy_vip_Up_ljxf(2) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP升级名称3")
            LOA_Str_hy_vip_Up_name(2) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("会员VIP消费金额4")
            LOA_Sng_hy_vip_Up_xfje(3) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP累计消费4")
            LOA_Sng_hy_vip_Up_ljxf(3) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP升级名称4")
            LOA_Str_hy_vip_Up_name(3) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("会员VIP消费金额5")
            LOA_Sng_hy_vip_Up_xfje(4) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP累计消费5")
            LOA_Sng_hy_vip_Up_ljxf(4) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP升级名称5")
            LOA_Str_hy_vip_Up_name(4) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            ' The last tier, index 5, uses suffix 6, and no key beyond 6 is read. The three tier
            ' arrays therefore need at least six slots.
            Str_para_val = Get_para_val("会员VIP消费金额6")
            LOA_Sng_hy_vip_Up_xfje(5) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP累计消费6")
            LOA_Sng_hy_vip_Up_ljxf(5) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员VIP升级名称6")
            LOA_Str_hy_vip_Up_name(5) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            ' 使用累计积分升级 defaults to 0. Like the VIP switch, it does not gate the tier reads that
            ' follow.
            Str_para_val = Get_para_val("使用累计积分升级")
            LOA_Int_hy_Vip_Up_ljjf_use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("会员达到累计积分")
            ' Same layout as the VIP tiers: the unsuffixed key fills index 0, and suffixes 2 to 6
            ' fill indexes 1 to 5.
            LOA_Sng_hy_vip_Up_ljjf(0) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员累计积分升级名称")
            LOA_Str_hy_vip_Up_ljjf_name(0) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("会员达到累计积分2")
            LOA_Sng_hy_vip_Up_ljjf(1) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员累计积分升级名称2")
            LOA_Str_hy_vip_Up_ljjf_name(1) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("会员达到累计积分3")
            LOA_Sng_hy_vip_Up_ljjf(2) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员累计积分升级名称3")
            LOA_Str_hy_vip_Up_ljjf_name(2) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("会员达到累计积分4")
            LOA_Sng_hy_vip_Up_ljjf(3) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员累计积分升级名称4")
            LOA_Str_hy_vip_Up_ljjf_name(3) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("会员达到累计积分5")
            LOA_Sng_hy_vip_Up_ljjf(4) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员累计积分升级名称5")
            LOA_Str_hy_vip_Up_ljjf_name(4) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            ' Index 5, with suffix 6, ends the points-based tiers. Each threshold defaults to 0
            ' and each name to "".
            Str_para_val = Get_para_val("会员达到累计积分6")
            LOA_Sng_hy_vip_Up_ljjf(5) = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 0))
            Str_para_val = Get_para_val("会员累计积分升级名称6")
            LOA_Str_hy_vip_Up_ljjf_name(5) = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("前台零售使用业务员")
            LOA_Int_QTLS_useywy = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' 前台_实收金额_最多可以少收 defaults to 10, and CSng keeps fractions such as 0.5.
            Str_para_val = Get_para_val("前台_实收金额_最多可以少收")
            LOA_Sng_QTLS_ssje_ss = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 10))

            ' 批发欠款超上限 is text and defaults to 不提醒.
            Str_para_val = Get_para_val("批发欠款超上限")
            LOA_Str_PF_QKCSX_TX = IIf(Str_para_val <> Con_NotStr, Str_para_val, "不提醒")

            ' The switch 使用积分换算充值 defaults to 0, while the rate 积分换算充值比率 read next defaults to
            ' 100.
            Str_para_val = Get_para_val("使用积分换算充值")
            LOA_Int_JF_cz_use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("积分换算充值比率")
            LOA_Sng_JF_cz_jebl = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 100))

            Str_para_val = Get_para_val("会员卡消费结算方式")
            LOA_Str_Hyczk_Jsfs = IIf(Str_para_val <> Con_NotStr, Str_para_val, "使用会员卡结算，从卡里扣款")
            Str_para_val = Get_para_val("折扣商品不计积分")
            LOA_Int_JF_Zksp_Nojf = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' This key is the field's own name, as with the other LOA_-prefixed keys further down,
            ' and it defaults to 0.
            Str_para_val = Get_para_val("LOA_Int_JF_lshdsp_Nojf")
            LOA_Int_JF_lshdsp_Nojf = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("会员生日当天消费双倍积分")
            LOA_Int_Hy_SR_DoubleJF = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("会员结算金额不计积分")
            LOA_Int_JF_hyjs_Nojf = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("是否使用分店价格")
            LOA_Int_FDJG_Use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' 单价小数点 is kept as text with a default of "0.00".
            Str_para_val = Get_para_val("单价小数点")
            LOA_Str_dj_xsd = IIf(Str_para_val <> Con_NotStr, Str_para_val, "0.00")
            ' 服务器密码 goes into LOA_Str_reg_num as the stored text. Unlike the address and
            ' credential block near the end, it is not passed through Str_DecryptData.
            Str_para_val = Get_para_val("服务器密码")
            LOA_Str_reg_num = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("允许会员欠款消费")
            LOA_Int_HY_QK = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("显示备注")
            ' These options have no Val wrapper. CInt is applied to the IIf result directly, so a
            ' stored non-numeric value throws here instead of becoming 0.
            LOA_Int_Disp_DJBZ = CInt(IIf(Str_para_val <> Con_NotStr, Str_para_val, 0))
            ' 显示公告信息 defaults to 1 and the 公告信息 text to "". A stored "1.5" reaches CInt as text
            ' and rounds to 2.
            Str_para_val = Get_para_val("显示公告信息")
            LOA_Int_Disp_GGXX = CInt(IIf(Str_para_val <> Con_NotStr, Str_para_val, 1))
            Str_para_val = Get_para_val("公告信息")
            LOA_Str_GGXX = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("待审核单据存为正式单自动删除自已")
            LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd = CInt(IIf(Str_para_val <> Con_NotStr, Str_para_val, 1))

            ' Defaults to 10 and is kept as a Single.
            Str_para_val = Get_para_val("前台零售找零到会员的最大金额")
            LOA_Sng_QTLS_zlTOhyk_Max_Je = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 10))

            ' Each colour warning has a switch that defaults to 0 and a threshold that defaults to
            ' 10 for yellow and 5 for red.
            Str_para_val = Get_para_val("批发销售单价低于利润点黄色显示提示")
            LOA_Int_Pf_DjLowCbj_Yelow_Prompt = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("批发销售单价低于利润点黄色显示利润值")
            LOA_Sng_Pf_DjLowCbj_Yelow_val = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 10))

            Str_para_val = Get_para_val("批发销售单价低于利润点红色显示提示")
            LOA_Int_Pf_DjLowCbj_Red_Prompt = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("批发销售单价低于利润点红色显示利润值")
            LOA_Sng_Pf_DjLowCbj_Red_val = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 5))

            ' 折扣最大值 defaults to 1. The two text options after it default to "" and 按租期.
            Str_para_val = Get_para_val("折扣最大值")
            LOA_Sng_Zk_Max_Val = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 1))
            Str_para_val = Get_para_val("提示")
            LOA_Str_Soft_Open_Prompt_Text = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("租期内租金计算方式")
            LOA_Str_Zj_mode = IIf(Str_para_val <> Con_NotStr, Str_para_val, "按租期")

            Str_para_val = Get_para_val("软件登陆的工号只列出有查看权限的员工")
            LOA_Int_Yg_OnlyDisp_MyStoreName = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("会员类别禁止降级")
            LOA_Int_Hylb_Up_Disa_dec = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' The comparison setting defaults to 3 and the handling setting to 0.
            Str_para_val = Get_para_val("判断导入的商品与原商品是否相同的条件")
            LOA_Int_InSp_Samp_Num = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 3))
            Str_para_val = Get_para_val("导入的商品与原商品相同的处理方式")
            LOA_Int_InSp_Samp_proc = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' The WeChat settings are written straight into WxPayConfig members, so each value is
            ' in place as soon as its line runs, even if a later read throws.
            Str_para_val = Get_para_val("WXHYKAPPID")
            WxPayConfig.Wxhyk_APPID = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("WXAPPSECRET")
            WxPayConfig.APPSECRET = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("会员激活默认的会员类别")
            WxPayConfig.WXHYK_ACTIVE_DEFAULT_HYLB = IIf(Str_para_val <> Con_NotStr, Str_para_val, "普通卡")
            ' Card activation defaults to the 普通卡 category and 0 points.
            Str_para_val = Get_para_val("会员激活赠送的积分数")
            WxPayConfig.WXHYK_ACTIVE_DEFAULT_JFS = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("微信会员卡启用")
            WxPayConfig.LOA_Int_Wx_hyk_use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("微信会员卡url")
            WxPayConfig.LOA_Str_Wx_http = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            ' The gift-card switch defaults to 0 and its card_id text to "".
            Str_para_val = Get_para_val("微信支付赠会员卡")
            WxPayConfig.LOA_Int_Wx_Sale_Zs_Hyk = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("微信支付赠会员卡card_id")
            WxPayConfig.LOA_Str_Wx_Sale_Zs_Hyk_Card_id = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            ' Two amount and card_id pairs follow, suffixed 1 and 2. Each amount defaults to 0 and
            ' each card_id to "".
            Str_para_val = Get_para_val("微信支付赠代金券")
            WxPayConfig.LOA_Int_Wx_Sale_Zs_cash = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("微信支付赠代金券_消费金额1")
            ' CDec keeps the decimal text exactly. Val then returns a Double, which is what gets
            ' stored in the field.
            WxPayConfig.LOA_Sng_Wx_Sale_Zs_cash_Je_1 = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))
            Str_para_val = Get_para_val("微信支付赠代金券_card_id1")
            WxPayConfig.LOA_Str_Wx_Sale_Zs_cash_Card_id_1 = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("微信支付赠代金券_消费金额2")
            WxPayConfig.LOA_Sng_Wx_Sale_Zs_cash_Je_2 = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))
            Str_para_val = Get_para_val("微信支付赠代金券_card_id2")
            WxPayConfig.LOA_Str_Wx_Sale_Zs_cash_Card_id_2 = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("商品启用批发折扣3和折扣4")
            LOA_int_pfzk23_use_flag = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("租借会员押金收取")
            LOA_Int_Zj_hy_no_yj = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("租借会员卡内余额")
            ' The amount goes through CSng, so any fraction is kept: "99.5" stays 99.5 and
            ' "100.5" stays 100.5.
            LOA_Sng_Zj_hy_min_kyje = Val(IIf(Str_para_val <> Con_NotStr, CSng(Str_para_val), 100))

            Str_para_val = Get_para_val("前台零售录入会员不存在提示新增快速创建")
            LOA_Int_Qtls_inputHYKH_noexist_creat = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("LOA_Int_Qtls_inputHYKH_noexist_open_hyxx")
            LOA_Int_Qtls_inputHYKH_noexist_open_hyxx = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' The IC card group defaults to text values for reader and card type, port 0, baud
            ' 115200 and a card-number length of 8.
            Str_para_val = Get_para_val("IC卡读卡器类型")
            LOA_Str_IC_ReaderType = IIf(Str_para_val <> Con_NotStr, Str_para_val, "明华urf_r330")
            Str_para_val = Get_para_val("IC卡卡类型")
            LOA_Str_IC_CardType = IIf(Str_para_val <> Con_NotStr, Str_para_val, "M1")
            Str_para_val = Get_para_val("IC卡端口号")
            LOA_Int_IC_PortNO = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("IC卡波特率")
            LOA_Int_IC_Baud = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 115200))
            Str_para_val = Get_para_val("IC卡卡号长度")
            LOA_Int_IC_KH_Leng = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 8))

            ' 启用商品库 defaults to 1, and the purchase-discount update option defaults to 0.
            Str_para_val = Get_para_val("启用商品库")
            LOA_Int_SPLIB_Use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("进货单保存更新商品进货折扣")
            LOA_Int_JHD_Save_Update_SPJHZK = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' The switch defaults to 0. Both referral percentages go through CDec and then Val, so
            ' "2.5" arrives as 2.5.
            Str_para_val = Get_para_val("会员推荐人返利启用")
            LOA_Int_Hy_JfFL_use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("会员推荐人返利1级百分比")
            LOA_Sng_Hy_JfFL_level_1 = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))
            Str_para_val = Get_para_val("会员推荐人返利2级百分比")
            LOA_Sng_Hy_JfFL_level_2 = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))

            Str_para_val = Get_para_val("会员推荐新会员注册启用")
            LOA_Int_Hy_JfFL_newhylogin_use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("会员推荐新会员注册活动起始时间")
            ' When either date key is missing, it defaults to the current time formatted with
            ' OC_format_DateTime. If both are missing, the start and end are at most moments
            ' apart.
            LOA_Str_Hy_JfFL_newhylogin_rq_start = IIf(Str_para_val <> Con_NotStr, Str_para_val, Now().ToString(OC_format_DateTime))
            Str_para_val = Get_para_val("会员推荐新会员注册活动结束时间")
            LOA_Str_Hy_JfFL_newhylogin_rq_end = IIf(Str_para_val <> Con_NotStr, Str_para_val, Now().ToString(OC_format_DateTime))
            ' The points value goes through CDec and Val and defaults to 0.
            Str_para_val = Get_para_val("会员推荐新会员注册活动返利积分点数")
            LOA_Sng_Hy_JfFL_newhylogin_fl_jfds = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))


            ' Class_ocean.SOFTID is only read from the softid key further down. This call
            ' therefore receives whatever SOFTID held before Read_sysinfo started. When
            ' LOC_Int_Pay_Zfb_para_Only_me is nonzero, neither sj_Zfbzh nor zfbzf_read_para is
            ' touched, and both keep their existing state.
            If LOC_Int_Pay_Zfb_para_Only_me = 0 Then
                ' sj_Zfbzh is assigned before zfbzf_read_para, so the call receives this pass's
                ' account value together with the earlier SOFTID.
                Str_para_val = Get_para_val("ZFBZH")
                ZFB_config.Config.sj_Zfbzh = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
                Class_ocean.zfbzf_read_para(Class_ocean.SOFTID, ZFB_config.Config.sj_Zfbzh)
            End If
            ' The same ordering applies here: SOFTID has not yet been loaded in this pass. A
            ' nonzero LOC_Int_Pay_Wx_para_Only_me leaves SUB_MCHID unchanged and skips
            ' wxzf_read_para.
            If LOC_Int_Pay_Wx_para_Only_me = 0 Then
                ' SUB_MCHID is likewise set before wxzf_read_para receives it.
                Str_para_val = Get_para_val("WXSUBMCHID")
                WxPayConfig.SUB_MCHID = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
                Class_ocean.wxzf_read_para(Class_ocean.SOFTID, WxPayConfig.SUB_MCHID)
            End If

            ' 前台零售交易取单机器 defaults to 只限自已机器.
            Str_para_val = Get_para_val("前台零售交易取单机器")
            LOA_Str_QTLS_Allow_JYTC_Computer = IIf(Str_para_val <> Con_NotStr, Str_para_val, "只限自已机器")
            Str_para_val = Get_para_val("会员计价不取最低价")
            LOA_Int_hy_no_select_min_zk = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' Mini-program settings go into Hy_wxxcx members. Text fields default to "", and the
            ' display switches default to 1, except 库存检查, which defaults to 0.
            Str_para_val = Get_para_val("微信小程序_会员_线上销售商品")
            Hy_wxxcx.Hy_wxxcx_online_all = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("微信小程序_会员_名称")
            Hy_wxxcx.Hy_wxxcx_name = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("微信小程序_会员_电话")
            Hy_wxxcx.Hy_wxxcx_gsxx_dh = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("微信小程序_会员_手机")
            Hy_wxxcx.Hy_wxxcx_gsxx_sj = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("微信小程序_会员_联系人")
            Hy_wxxcx.Hy_wxxcx_gsxx_lxr = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("微信小程序_会员_地址")
            Hy_wxxcx.Hy_wxxcx_gsxx_dz = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("微信小程序_会员_仓库")
            Hy_wxxcx.Hy_wxxcx_ckname = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("微信小程序_会员_库存检查")
            Hy_wxxcx.Hy_wxxcx_kcsl_check = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("微信小程序_会员_库存不足判断取库存数")
            Hy_wxxcx.Hy_wxxcx_disp_kcbz_get_kcsl = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("微信小程序_会员_类别取值")
            Hy_wxxcx.Hy_wxxcx_disp_lbname = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("微信小程序_会员_库存不足的处理")
            Hy_wxxcx.Hy_wxxcx_disp_kcbz_sp = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("微信小程序_会员_库存是否显示")
            Hy_wxxcx.Hy_wxxcx_disp_kcsl_flag = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            ' New members get an empty default category and a discount of 1 when unset. CDec keeps
            ' "0.95" exact before Val converts it.
            Str_para_val = Get_para_val("微信小程序_会员_新增_默认类别")
            Hy_wxxcx.Hy_wxxcx_newhy_lb = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("微信小程序_会员_新增_默认折扣")
            Hy_wxxcx.Hy_wxxcx_newhy_zk = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 1))

            ' There are two delivery-fee pairs of order amount and fee, suffixed 1 and 2, and each
            ' value defaults to 0.
            Str_para_val = Get_para_val("微信小程序_配送费_订单金额1")
            Hy_wxxcx.Hy_wxxcx_psmoney_ddje1 = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))
            Str_para_val = Get_para_val("微信小程序_配送费_配送金额1")
            Hy_wxxcx.Hy_wxxcx_psmoney_psje1 = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))

            Str_para_val = Get_para_val("微信小程序_配送费_订单金额2")
            Hy_wxxcx.Hy_wxxcx_psmoney_ddje2 = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))
            Str_para_val = Get_para_val("微信小程序_配送费_配送金额2")
            Hy_wxxcx.Hy_wxxcx_psmoney_psje2 = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))

            Str_para_val = Get_para_val("前台零售_有异常结算记录的_要求输入原由文字")
            LOA_Int_QTLS_abort_dj_save_input_remark = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' 拼团商品_包邮 defaults to 1 and goes through CDec, so a fractional stored value is not
            ' rounded here.
            Str_para_val = Get_para_val("微信小程序_拼团商品_包邮")
            Hy_wxxcx.Hy_wxxcx_pt_baoyou = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 1))

            ' The mini-program payment identifiers are stored as read, without Str_DecryptData,
            ' and default to "".
            Str_para_val = Get_para_val("微信小程序_pay_mch_id")
            Hy_wxxcx.Hy_wxxcx_pay_mch_id = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("微信小程序_pay_key")
            Hy_wxxcx.Hy_wxxcx_pay_key = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("微信小程序_会员_remark")
            Hy_wxxcx.Hy_wxxcx_gsxx_remark = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            ' OC_Str_Rules_BZ_to_char runs after defaulting, so it also receives "" when the key
            ' is missing.
            Hy_wxxcx.Hy_wxxcx_gsxx_remark = OC_Str_Rules_BZ_to_char(Hy_wxxcx.Hy_wxxcx_gsxx_remark)

            ' Auto-numbering defaults to switch 0, prefix "88", length 6 and current serial 1. The
            ' prefix is text, so leading zeros are kept, while the serial goes through CInt and
            ' throws above 2147483647.
            Str_para_val = Get_para_val("商品编号自动创建使用")
            LOA_Int_SP_Auto_Creat_spbh_use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("商品编号自动创建前置编码")
            LOA_Str_SP_Auto_Creat_spbh_start = IIf(Str_para_val <> Con_NotStr, Str_para_val, "88")
            Str_para_val = Get_para_val("商品编号自动创建流水号长度")
            LOA_Int_SP_Auto_Creat_spbh_LSH_length = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 6))
            Str_para_val = Get_para_val("商品编号自动创建当前流水号")
            LOA_Int_SP_Auto_Creat_spbh_curr_LSH = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("微信小程序_在手机上显示商品的已销售数")
            Hy_wxxcx.Hy_wxxcx_disp_total_salenum = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 1))

            Str_para_val = Get_para_val("LOA_Int_Qtls_Sysrec_ALL")
            LOA_Int_Qtls_Sysrec_ALL = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            Str_para_val = Get_para_val("LOA_Int_Qtls_djbh_datetime")
            LOA_Int_Qtls_djbh_datetime = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' The fwh settings go into mdl_fwh members. Each is text and defaults to "".
            Str_para_val = Get_para_val("fwh_id")
            mdl_fwh.fwh_id = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("fwh_newaddhy_default_lbmc")
            mdl_fwh.fwh_newaddhy_default_lbmc = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("fwh_model_message_id_hycz")
            mdl_fwh.fwh_model_message_id_hycz = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("fwh_model_message_id_hyxf")
            mdl_fwh.fwh_model_message_id_hyxf = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("fwh_model_message_id_hytk")
            mdl_fwh.fwh_model_message_id_hytk = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            Str_para_val = Get_para_val("fwh_model_message_id_hyjfchg")
            mdl_fwh.fwh_model_message_id_hyjfchg = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            Str_para_val = Get_para_val("LOA_Int_HJJE_cmp_mode")
            LOA_Int_HJJE_cmp_mode = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            Str_para_val = Get_para_val("LOA_Int_hy_sale_storename_use")
            LOA_Int_hy_sale_storename_use = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("上期结存计算方式")
            LOA_Int_sqjc_comput_mode = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' 无码商品 is read with CLng, so it accepts values beyond the Integer range: "3000000000"
            ' passes here, where CInt would throw.
            Str_para_val = Get_para_val("无码商品")
            LOA_lon_wmsp = Val(IIf(Str_para_val <> Con_NotStr, CLng(Str_para_val), 0))

            ' The fixed-margin mode defaults to 1, and the percentage goes through CDec and
            ' defaults to 0.
            Str_para_val = Get_para_val("无码商品的固定利润率")
            LOA_Int_wmsp_gdlll_mode = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("无码商品利润百分比")
            LOA_sng_wmsp_ll_bfb = Val(IIf(Str_para_val <> Con_NotStr, CDec(Str_para_val), 0))

            Str_para_val = Get_para_val("LOA_Int_qtls_xsj_low_cbj_prompt")
            LOA_Int_qtls_xsj_low_cbj_prompt = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            ' LOA_Str_kh_dj_val_type is text and defaults to 批发折扣1. The option after it defaults
            ' to 1.
            Str_para_val = Get_para_val("LOA_Str_kh_dj_val_type")
            LOA_Str_kh_dj_val_type = IIf(Str_para_val <> Con_NotStr, Str_para_val, "批发折扣1")
            Str_para_val = Get_para_val("LOA_Int_kh_dj_val_yxjy")
            LOA_Int_kh_dj_val_yxjy = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            ' In the jffb group, the flag defaults to 0, the mode to "month" and the mode number
            ' to 1.
            Str_para_val = Get_para_val("LOA_Int_hy_jffb_flag")
            LOA_Int_hy_jffb_flag = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("LOA_Str_hy_jffb_mode")
            LOA_Str_hy_jffb_mode = IIf(Str_para_val <> Con_NotStr, Str_para_val, "month")
            Str_para_val = Get_para_val("LOA_Int_hy_jffb_mode_num")
            LOA_Int_hy_jffb_mode_num = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))

            ' The sort field defaults to 品名 and the direction to 从小到大.
            Str_para_val = Get_para_val("商家小程序_商品查询排序_主")
            LOA_Str_XCX_DOC_FIND_Sort_Main = IIf(Str_para_val <> Con_NotStr, Str_para_val, "品名")
            Str_para_val = Get_para_val("商家小程序_商品查询排序方向")
            LOA_Str_XCX_DOC_FIND_Sort_Fx = IIf(Str_para_val <> Con_NotStr, Str_para_val, "从小到大")
            ' A stored sort field of "书名" is rewritten to "品名", so later code only ever sees "品名"
            ' for this option.
            If LOA_Str_XCX_DOC_FIND_Sort_Main = "书名" Then LOA_Str_XCX_DOC_FIND_Sort_Main = "品名"

            ' This group defaults to flag 0, month 9, day 1 and an empty last date. Month and day
            ' are not range-checked here, so a stored 13 is kept as 13.
            Str_para_val = Get_para_val("LOA_Int_hy_nj_up_flag")
            LOA_Int_hy_nj_up_flag = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("LOA_Int_hy_nj_up_month")
            LOA_Int_hy_nj_up_month = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 9))
            Str_para_val = Get_para_val("LOA_Int_hy_nj_up_day")
            LOA_Int_hy_nj_up_day = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 1))
            Str_para_val = Get_para_val("LOA_Str_hy_nj_up_Last_date")
            LOA_Str_hy_nj_up_Last_date = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            ' The key is spelled with a lower-case loa_ prefix. The next option is text and
            ' defaults to "0".
            Str_para_val = Get_para_val("loa_Int_pf_zk_get_from_storename")
            LOA_Int_pf_zk_get_from_storename = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("LOA_Str_hy_xfsz_bfb_js_xsd")
            LOA_Str_hy_xfsz_bfb_js_xsd = IIf(Str_para_val <> Con_NotStr, Str_para_val, "0")

            ' softid is resolved before 图片列表softid, so the fallback test below compares against
            ' this pass's SOFTID.
            Str_para_val = Get_para_val("softid")
            ' SOFTID is assigned here, after the payment-parameter reads above have already used
            ' it.
            Class_ocean.SOFTID = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            ' Str_soft_id_pic is used only for the fallback test that follows and is not stored
            ' anywhere else.
            Str_para_val = Get_para_val("图片列表softid")
            Str_soft_id_pic = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")

            ' If softid is empty but 图片列表softid is set, that value is adopted and written back
            ' under the softid key. A later start then finds softid directly and does not take
            ' this branch.
            If Class_ocean.SOFTID = "" And Str_soft_id_pic <> "" Then
                Class_ocean.SOFTID = Str_soft_id_pic
                ' The write-back runs inside the Try, so an exception from it also skips every
                ' later read in this method.
                write_sysinfo_simp_para("softid", Class_ocean.SOFTID)
            End If

            ' Every address and credential from here on follows the same rule. A missing or empty
            ' stored value gets the built-in default, and any other stored value is passed through
            ' Str_DecryptData. The built-in defaults are used as written and never decrypted.
            Str_para_val = Get_para_val("LOA_Str_userlist")
            ASHX.LOA_Str_userlist = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If ASHX.LOA_Str_userlist = "" Then
                ASHX.LOA_Str_userlist = "https://www.shop-service.example/xcx/userlist.ashx"
            Else
                ' If Str_DecryptData throws on the stored text, the Catch reports it, and every
                ' later address, including the FTP fields, keeps its previous value.
                ASHX.LOA_Str_userlist = Str_DecryptData(ASHX.LOA_Str_userlist)
            End If
            ' The second check covers the case where decryption returns an empty string. Without
            ' it, an unreadable stored value would leave the address empty instead of falling back
            ' to the default.
            If ASHX.LOA_Str_userlist = "" Then ASHX.LOA_Str_userlist = "https://www.shop-service.example/xcx/userlist.ashx"

            ' The image-view address follows the same three steps as LOA_Str_userlist: take the
            ' stored text or "", then default or decode, then default again if the result is
            ' empty.
            Str_para_val = Get_para_val("LOA_Str_IMGlist_url_look_first")
            ASHX.LOA_Str_IMGlist_url_look_first = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If ASHX.LOA_Str_IMGlist_url_look_first = "" Then
                ASHX.LOA_Str_IMGlist_url_look_first = "https://www.shop-service.example/xcx_img/"
            Else
                ASHX.LOA_Str_IMGlist_url_look_first = Str_DecryptData(ASHX.LOA_Str_IMGlist_url_look_first)
            End If
            If ASHX.LOA_Str_IMGlist_url_look_first = "" Then ASHX.LOA_Str_IMGlist_url_look_first = "https://www.shop-service.example/xcx_img/"

            Str_para_val = Get_para_val("LOA_Str_IMGlist_url_upload")
            ASHX.LOA_Str_IMGlist_url_upload = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If ASHX.LOA_Str_IMGlist_url_upload = "" Then
                ASHX.LOA_Str_IMGlist_url_upload = "https://www.shop-service.example/xcx/wximg.ashx"
            Else
                ASHX.LOA_Str_IMGlist_url_upload = Str_DecryptData(ASHX.LOA_Str_IMGlist_url_upload)
            End If
            If ASHX.LOA_Str_IMGlist_url_upload = "" Then ASHX.LOA_Str_IMGlist_url_upload = "https://www.shop-service.example/xcx/wximg.ashx"

            ' OCEAN_http_url follows the same rule, but its default carries no scheme prefix,
            ' unlike the ASHX defaults.
            Str_para_val = Get_para_val("OCEAN_http_url")
            OCEAN_http_url = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If OCEAN_http_url = "" Then
                OCEAN_http_url = "www.vendor-home.example"
            Else
                OCEAN_http_url = Str_DecryptData(OCEAN_http_url)
            End If
            If OCEAN_http_url = "" Then OCEAN_http_url = "www.vendor-home.example"

            ' The FTP path, user and password must all be final before Ftp_re_set runs at the end
            ' of the Try.
            Str_para_val = Get_para_val("OCEAN_ftp_ftppath")
            OCEAN_ftp_ftppath = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If OCEAN_ftp_ftppath = "" Then
                OCEAN_ftp_ftppath = "ftp://vendor-home.example/httpdocs/progam/"
            Else
                OCEAN_ftp_ftppath = Str_DecryptData(OCEAN_ftp_ftppath)
            End If
            If OCEAN_ftp_ftppath = "" Then OCEAN_ftp_ftppath = "ftp://vendor-home.example/httpdocs/progam/"

            Str_para_val = Get_para_val("OCEAN_ftp_userID")
            ' The same missing-then-decrypt-then-empty rule applies to the FTP user and password
            ' fields. A stored value must already be in the form Str_DecryptData expects.
            OCEAN_ftp_userid = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If OCEAN_ftp_userid = "" Then
                OCEAN_ftp_userid = "<FTP_USER>"
            Else
                OCEAN_ftp_userid = Str_DecryptData(OCEAN_ftp_userid)
            End If
            If OCEAN_ftp_userid = "" Then OCEAN_ftp_userid = "<FTP_USER>"

            Str_para_val = Get_para_val("OCEAN_ftp_ftppw")
            OCEAN_ftp_ftppw = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If OCEAN_ftp_ftppw = "" Then
                OCEAN_ftp_ftppw = "<FTP_PASSWORD>"
            Else
                OCEAN_ftp_ftppw = Str_DecryptData(OCEAN_ftp_ftppw)
            End If
            If OCEAN_ftp_ftppw = "" Then OCEAN_ftp_ftppw = "<FTP_PASSWORD>"

            ' LOA_Str_splib, hysale_modelmessage_send, wsc_http and wsc_refund repeat the same
            ' rule of missing value, then decoding, then an empty check, each into its ASHX
            ' member.
            Str_para_val = Get_para_val("LOA_Str_splib")
            ASHX.LOA_Str_splib = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If ASHX.LOA_Str_splib = "" Then
                ASHX.LOA_Str_splib = "https://www.shop-service.example/xcx/splib.ashx"
            Else
                ASHX.LOA_Str_splib = Str_DecryptData(ASHX.LOA_Str_splib)
            End If
            If ASHX.LOA_Str_splib = "" Then ASHX.LOA_Str_splib = "https://www.shop-service.example/xcx/splib.ashx"

            Str_para_val = Get_para_val("hysale_modelmessage_send")
            ASHX.hysale_modelmessage_send = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If ASHX.hysale_modelmessage_send = "" Then
                ASHX.hysale_modelmessage_send = "https://www.shop-service.example/wsctest/hysale_modelmessage_send.ashx"
            Else
                ASHX.hysale_modelmessage_send = Str_DecryptData(ASHX.hysale_modelmessage_send)
            End If
            If ASHX.hysale_modelmessage_send = "" Then ASHX.hysale_modelmessage_send = "https://www.shop-service.example/wsctest/hysale_modelmessage_send.ashx"

            Str_para_val = Get_para_val("wsc_http")
            ASHX.wsc_http = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If ASHX.wsc_http = "" Then
                ASHX.wsc_http = "https://www.shop-service.example/xcx/wsc.ashx"
            Else
                ASHX.wsc_http = Str_DecryptData(ASHX.wsc_http)
            End If
            If ASHX.wsc_http = "" Then ASHX.wsc_http = "https://www.shop-service.example/xcx/wsc.ashx"

            Str_para_val = Get_para_val("wsc_refund")
            ASHX.wsc_refund = IIf(Str_para_val <> Con_NotStr, Str_para_val, "")
            If ASHX.wsc_refund = "" Then
                ASHX.wsc_refund = "https://www.shop-service.example/xcx/wsc_refund.ashx"
            Else
                ASHX.wsc_refund = Str_DecryptData(ASHX.wsc_refund)
            End If
            If ASHX.wsc_refund = "" Then ASHX.wsc_refund = "https://www.shop-service.example/xcx/wsc_refund.ashx"

            ' This option and the one after it default to 0.
            Str_para_val = Get_para_val("LOA_Int_ywdjbh_rq_lsh_day_1")
            LOA_Int_ywdjbh_rq_lsh_day_1 = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("LOA_Int_Qtls_js_wx_zfb_feng")
            LOA_Int_Qtls_js_wx_zfb_feng = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            ' Hy_wxxcx_sd_disptext defaults to 学校. It is the only text option in this last group,
            ' and the rest are numeric switches that default to 0.
            Str_para_val = Get_para_val("Hy_wxxcx_sd_disptext")
            Hy_wxxcx.Hy_wxxcx_sd_disptext = IIf(Str_para_val <> Con_NotStr, Str_para_val, "学校")

            Str_para_val = Get_para_val("LOA_int_enter_system_check_storename")
            LOA_int_enter_system_check_storename = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("LOA_int_hy_have_mgh_no_zj")
            LOA_int_hy_have_mgh_no_zj = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))
            Str_para_val = Get_para_val("LOA_Int_PF_useywy")
            LOA_Int_PF_useywy = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("Hy_wxxcx_sd_enter_wsc")
            Hy_wxxcx.Hy_wxxcx_sd_enter_wsc = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))

            Str_para_val = Get_para_val("LOA_Int_hy_zk_qtls_input_pwd_check")
            LOA_Int_hy_zk_qtls_input_pwd_check = Val(IIf(Str_para_val <> Con_NotStr, CInt(Str_para_val), 0))


            ' Ftp_re_set comes after every OCEAN_ftp_* field above has its final value. It is
            ' skipped, along with Read_Jqbh_Default_Info, if any earlier read throws.
            Call Class_ocean.Ftp_re_set()
            ' Read_Jqbh_Default_Info is called last, so it starts only after every option above
            ' has been assigned in this pass.
            Call Read_Jqbh_Default_Info()
        Catch ex As Exception
            ' The error is only shown in a message box, and the Sub then returns normally. Callers
            ' cannot tell whether every option was loaded.
            MsgBox(ex.Message, vbCritical)
        Finally
            ' Runs on both success and failure. rs is still Nothing when RunSql did not produce a
            ' reader, so the check avoids calling Close on Nothing.
            If Not IsNothing(rs) Then rs.Close()
        End Try
    End Sub
End Module
