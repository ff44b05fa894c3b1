' Saves the program's in-memory settings into the [新系统设置] table as name/value rows. Write_sysinfo
' first fills the paired arrays Para_Item_name and Para_Item_val, one slot per setting, by
' stepping the counter i. It then records the slot count in Para_Item_n and walks the slots in
' order. For each slot it issues an UPDATE keyed on 参数名 and falls back to an INSERT when no row
' changed. Values come from this module's LOA_ fields and from fields of other modules, so those
' must already hold the wanted values when the method is called.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports WindowsApplication1.OffLineSale
Imports WindowsApplication1.WxPayAPI
Imports WindowsApplication1.HY_wxxcx

Partial Module Mdl_读系统表
    ''' <summary>
    ''' Builds the whole list of settings before touching the database, so the write loop only deals
    ''' with strings. The early exit keeps every stored row as it was, with no partial write.
    ''' </summary>
    Public Sub Write_sysinfo()
        If Cur_OffLine_State_Flag Then Exit Sub '当前是断网销售时,不再更新此内容
        ' Receives the affected-row count from CNmain.RunSql for each UPDATE. That count is how
        ' the loop decides whether the key already exists.
        Dim Record_Num As Integer
        ' i is not declared in this method, so it is state shared outside it. Resetting it to 0
        ' and incrementing before each store puts the first setting in slot 1 and leaves slot 0
        ' unused.
        i = 0

        ' Every block follows the same order: increment i, then write the name and the value at
        ' that same index. Keeping that order is what keeps each name paired with its value. A
        ' block that skipped the increment would overwrite the previous setting's slot.
        i += 1
        ' The name string is the database key matched in the UPDATE's where clause. Renaming a key
        ' here does not rename the stored row. It updates nothing, inserts a new row under the new
        ' name, and leaves the old row in place.
        Para_Item_name(i) = "去零金额"
        Para_Item_val(i) = LOA_Int_qlje.ToString

        i += 1
        Para_Item_name(i) = "销售库存不足提醒"
        Para_Item_val(i) = LOA_Int_xskcbztx.ToString

        i += 1
        ' Some keys are the variable's own identifier rather than a descriptive label. They are
        ' matched exactly as written, so they must stay identical to whatever name the table
        ' already holds.
        Para_Item_name(i) = "LOA_Int_xskcbz_wsc_sd_no_check"
        Para_Item_val(i) = LOA_Int_xskcbz_wsc_sd_no_check.ToString

        i += 1
        Para_Item_name(i) = "自动填写转仓单"
        Para_Item_val(i) = LOA_Int_autowritezcd.ToString

        i += 1
        Para_Item_name(i) = "已导出"
        Para_Item_val(i) = LOA_Int_already_out.ToString

        i += 1
        Para_Item_name(i) = "客户供应商最大流水号"
        Para_Item_val(i) = LOA_Int_kh_gys_max_lsh.ToString

        i += 1
        Para_Item_name(i) = "当日最大流水号"
        Para_Item_val(i) = LOA_Int_dr_max_lsh.ToString

        i += 1
        Para_Item_name(i) = "价格类型_进货"
        Para_Item_val(i) = LOA_Str_JgType_Jh.ToString


        i += 1
        Para_Item_name(i) = "价格类型_批发"
        Para_Item_val(i) = LOA_Str_JgType_Pf.ToString


        i += 1
        Para_Item_name(i) = "新增品名相同提醒"
        Para_Item_val(i) = LOA_Int_spmcxttx.ToString

        i += 1
        Para_Item_name(i) = "新增条形码相同提醒"
        Para_Item_val(i) = LOA_Int_txmxttx.ToString

        i += 1
        Para_Item_name(i) = "期初建帐"
        Para_Item_val(i) = LOA_Int_qcjz_flag.ToString

        i += 1
        Para_Item_name(i) = "成本核算"
        Para_Item_val(i) = LOA_Str_cbhs.ToString

        i += 1
        Para_Item_name(i) = "单据未保存前可以打印"
        Para_Item_val(i) = LOA_Int_dj_nosave_prn.ToString

        i += 1
        ' Already-string fields are stored directly without ToString. Numeric fields are turned
        ' into text by ToString, so the stored text is whatever that conversion produces for the
        ' current value.
        Para_Item_name(i) = "前台累计金额小数位数"
        Para_Item_val(i) = LOA_Str_qtljje_xsd_DP

        i += 1
        Para_Item_name(i) = "前台累计金额取值"
        Para_Item_val(i) = LOA_Str_qtljje_xsd_45

        i += 1
        Para_Item_name(i) = "默认批发价"
        Para_Item_val(i) = LOA_Int_mrpfj.ToString

        i += 1
        Para_Item_name(i) = "软件编号"
        Para_Item_val(i) = LOA_Str_softcode

        i += 1
        Para_Item_name(i) = "会员计价方式"
        Para_Item_val(i) = LOA_Str_hyjjfs

        i += 1
        Para_Item_name(i) = "会员计价方式_会员类别折扣_折上折"
        Para_Item_val(i) = LOA_Str_hyjjfs_hylbzk_zsz

        i += 1
        Para_Item_name(i) = "按商品类别对会员类别打折_会员类别折扣_折上折"
        Para_Item_val(i) = LOA_Str_hyjjfs_splbhylbzk_zsz

        i += 1
        ' The tier arrays are zero-based while the key suffixes start at 1. For example,
        ' LOA_Sng_hyjj_ljxf(2) is stored under 消费累计3 and LOA_Sng_hyjj_spzk(2) under 折扣3. Each 消费累计
        ' slot is immediately followed by the 折扣 slot with the same array index.
        Para_Item_name(i) = "消费累计1"
        Para_Item_val(i) = LOA_Sng_hyjj_ljxf(0).ToString

        i += 1
        Para_Item_name(i) = "折扣1"
        Para_Item_val(i) = LOA_Sng_hyjj_spzk(0).ToString

        i += 1
        Para_Item_name(i) = "消费累计2"
        Para_Item_val(i) = LOA_Sng_hyjj_ljxf(1).ToString

        i += 1
        Para_Item_name(i) = "折扣2"
        Para_Item_val(i) = LOA_Sng_hyjj_spzk(1).ToString

        i += 1
        Para_Item_name(i) = "消费累计3"
        Para_Item_val(i) = LOA_Sng_hyjj_ljxf(2).ToString

        i += 1
        Para_Item_name(i) = "折扣3"
        Para_Item_val(i) = LOA_Sng_hyjj_spzk(2).ToString

        i += 1
        Para_Item_name(i) = "消费累计4"
        Para_Item_val(i) = LOA_Sng_hyjj_ljxf(3).ToString

        i += 1
        Para_Item_name(i) = "折扣4"
        Para_Item_val(i) = LOA_Sng_hyjj_spzk(3).ToString

        i += 1
        Para_Item_name(i) = "含子类别"
        Para_Item_val(i) = LOA_Int_in_sublb.ToString

        i += 1
        Para_Item_name(i) = "退货一笔完成后自动恢复成销售"
        Para_Item_val(i) = LOA_Int_QTLS_thtoxs.ToString

        i += 1
        Para_Item_name(i) = "使用会员积分"
        Para_Item_val(i) = LOA_Int_hyjf_use.ToString

        i += 1
        Para_Item_name(i) = "会员积分_金额"
        Para_Item_val(i) = LOA_Sng_hyjf_Hsmode.ToString

        i += 1
        Para_Item_name(i) = "会员积分_固定比率_金额"
        Para_Item_val(i) = LOA_Sng_hyjf_Hsmode_0_je.ToString

        i += 1
        Para_Item_name(i) = "会员积分方式"
        Para_Item_val(i) = LOA_Str_hy_jffs

        i += 1
        Para_Item_name(i) = "使用积分换算充值"
        Para_Item_val(i) = LOA_Int_JF_cz_use.ToString

        i += 1
        Para_Item_name(i) = "积分换算充值比率"
        Para_Item_val(i) = LOA_Sng_JF_cz_jebl.ToString

        i += 1
        Para_Item_name(i) = "折扣商品不计积分"
        Para_Item_val(i) = LOA_Int_JF_Zksp_Nojf.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_JF_lshdsp_Nojf"
        Para_Item_val(i) = LOA_Int_JF_lshdsp_Nojf.ToString

        i += 1
        Para_Item_name(i) = "会员生日当天消费双倍积分"
        Para_Item_val(i) = LOA_Int_Hy_SR_DoubleJF.ToString

        i += 1
        Para_Item_name(i) = "会员结算金额不计积分"
        Para_Item_val(i) = LOA_Int_JF_hyjs_Nojf.ToString

        i += 1
        Para_Item_name(i) = "使用Vip升级"
        Para_Item_val(i) = LOA_Int_hy_Vip_Up_use.ToString

        i += 1
        ' Within each level, the three VIP fields are spent amount, accumulated spending and level
        ' name. Level index 0 uses keys with no numeric suffix. Indexes 1 to 5 use suffixes 2 to
        ' 6, so the key for index k is the base name plus k+1, except when k is 0.
        Para_Item_name(i) = "会员VIP消费金额"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_xfje(0).ToString

        i += 1
        Para_Item_name(i) = "会员VIP累计消费"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljxf(0).ToString

        i += 1
        Para_Item_name(i) = "会员VIP升级名称"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_name(0)


        i += 1
        Para_Item_name(i) = "会员VIP消费金额2"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_xfje(1).ToString

        i += 1
        Para_Item_name(i) = "会员VIP累计消费2"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljxf(1).ToString

        i += 1
        Para_Item_name(i) = "会员VIP升级名称2"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_name(1)

        i += 1
        Para_Item_name(i) = "会员VIP消费金额3"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_xfje(2).ToString

        i += 1
        Para_Item_name(i) = "会员VIP累计消费3"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljxf(2).ToString

        i += 1
        Para_Item_name(i) = "会员VIP升级名称3"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_name(2)

        i += 1
        Para_Item_name(i) = "会员VIP消费金额4"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_xfje(3).ToString

        i += 1
        Para_Item_name(i) = "会员VIP累计消费4"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljxf(3).ToString

        i += 1
        Para_Item_name(i) = "会员VIP升级名称4"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_name(3)

        i += 1
        Para_Item_name(i) = "会员VIP消费金额5"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_xfje(4).ToString

        i += 1
        Para_Item_name(i) = "会员VIP累计消费5"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljxf(4).ToString

        i += 1
        Para_Item_name(i) = "会员VIP升级名称5"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_name(4)

        i += 1
        Para_Item_name(i) = "会员VIP消费金额6"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_xfje(5).ToString

        i += 1
        Para_Item_name(i) = "会员VIP累计消费6"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljxf(5).ToString

        i += 1
        Para_Item_name(i) = "会员VIP升级名称6"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_name(5)

        i += 1
        ' The accumulated-points upgrade flag is written before its six levels. These levels
        ' follow the same naming rule as the VIP levels above: index 0 has no suffix, and index k
        ' from 1 to 5 gets suffix k+1. Each level writes a threshold slot followed by a name slot.
        Para_Item_name(i) = "使用累计积分升级"
        Para_Item_val(i) = LOA_Int_hy_Vip_Up_ljjf_use.ToString

        i += 1
        Para_Item_name(i) = "会员达到累计积分"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljjf(0).ToString

        i += 1
        Para_Item_name(i) = "会员累计积分升级名称"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_ljjf_name(0)

        i += 1
        Para_Item_name(i) = "会员达到累计积分2"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljjf(1).ToString

        i += 1
        Para_Item_name(i) = "会员累计积分升级名称2"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_ljjf_name(1)

        i += 1
        Para_Item_name(i) = "会员达到累计积分3"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljjf(2).ToString

        i += 1
        Para_Item_name(i) = "会员累计积分升级名称3"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_ljjf_name(2)

        i += 1
        Para_Item_name(i) = "会员达到累计积分4"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljjf(3).ToString

        i += 1
        Para_Item_name(i) = "会员累计积分升级名称4"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_ljjf_name(3)

        i += 1
        Para_Item_name(i) = "会员达到累计积分5"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljjf(4).ToString

        i += 1
        Para_Item_name(i) = "会员累计积分升级名称5"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_ljjf_name(4)

        i += 1
        Para_Item_name(i) = "会员达到累计积分6"
        Para_Item_val(i) = LOA_Sng_hy_vip_Up_ljjf(5).ToString

        i += 1
        Para_Item_name(i) = "会员累计积分升级名称6"
        Para_Item_val(i) = LOA_Str_hy_vip_Up_ljjf_name(5)

        i += 1
        Para_Item_name(i) = "前台零售使用业务员"
        Para_Item_val(i) = LOA_Int_QTLS_useywy.ToString

        i += 1
        Para_Item_name(i) = "前台_实收金额_最多可以少收"
        Para_Item_val(i) = LOA_Sng_QTLS_ssje_ss.ToString

        i += 1
        Para_Item_name(i) = "批发欠款超上限"
        Para_Item_val(i) = LOA_Str_PF_QKCSX_TX

        i += 1
        Para_Item_name(i) = "会员卡消费结算方式"
        Para_Item_val(i) = LOA_Str_Hyczk_Jsfs

        i += 1
        Para_Item_name(i) = "是否使用分店价格"
        Para_Item_val(i) = LOA_Int_FDJG_Use.ToString

        i += 1
        Para_Item_name(i) = "单价小数点"
        Para_Item_val(i) = LOA_Str_dj_xsd

        i += 1
        Para_Item_name(i) = "允许会员欠款消费"
        Para_Item_val(i) = LOA_Int_HY_QK.ToString

        i += 1
        ' This value is stored exactly as held in LOA_Str_reg_num, without passing through
        ' Str_EncryptData, unlike the entries near the end of the list.
        Para_Item_name(i) = "服务器密码"
        Para_Item_val(i) = LOA_Str_reg_num

        i += 1
        Para_Item_name(i) = "显示备注"
        Para_Item_val(i) = LOA_Int_Disp_DJBZ.ToString

        i += 1
        Para_Item_name(i) = "显示公告信息"
        Para_Item_val(i) = LOA_Int_Disp_GGXX.ToString

        i += 1
        Para_Item_name(i) = "公告信息"
        Para_Item_val(i) = LOA_Str_GGXX.ToString

        i += 1
        Para_Item_name(i) = "待审核单据存为正式单自动删除自已"
        Para_Item_val(i) = LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd.ToString

        i += 1
        Para_Item_name(i) = "前台零售找零到会员的最大金额"
        Para_Item_val(i) = LOA_Sng_QTLS_zlTOhyk_Max_Je.ToString

        i += 1
        Para_Item_name(i) = "批发销售单价低于利润点黄色显示提示"
        Para_Item_val(i) = LOA_Int_Pf_DjLowCbj_Yelow_Prompt.ToString


        i += 1
        Para_Item_name(i) = "批发销售单价低于利润点黄色显示利润值"
        Para_Item_val(i) = LOA_Sng_Pf_DjLowCbj_Yelow_val.ToString
        i += 1
        Para_Item_name(i) = "批发销售单价低于利润点红色显示提示"
        Para_Item_val(i) = LOA_Int_Pf_DjLowCbj_Red_Prompt.ToString


        i += 1
        Para_Item_name(i) = "批发销售单价低于利润点红色显示利润值"
        Para_Item_val(i) = LOA_Sng_Pf_DjLowCbj_Red_val.ToString

        i += 1
        Para_Item_name(i) = "折扣最大值"
        Para_Item_val(i) = LOA_Sng_Zk_Max_Val.ToString

        i += 1
        Para_Item_name(i) = "提示"
        Para_Item_val(i) = LOA_Str_Soft_Open_Prompt_Text.ToString

        i += 1
        Para_Item_name(i) = "租期内租金计算方式"
        Para_Item_val(i) = LOA_Str_Zj_mode.ToString

        i += 1
        Para_Item_name(i) = "软件登陆的工号只列出有查看权限的员工"
        Para_Item_val(i) = LOA_Int_Yg_OnlyDisp_MyStoreName.ToString

        i += 1
        Para_Item_name(i) = "会员类别禁止降级"
        Para_Item_val(i) = LOA_Int_Hylb_Up_Disa_dec.ToString

        i += 1
        Para_Item_name(i) = "判断导入的商品与原商品是否相同的条件"
        Para_Item_val(i) = LOA_Int_InSp_Samp_Num.ToString

        i += 1
        Para_Item_name(i) = "导入的商品与原商品相同的处理方式"
        Para_Item_val(i) = LOA_Int_InSp_Samp_proc.ToString

        i += 1
        ' From here the values are read from fields of WxPayConfig rather than from this module.
        ' Whatever those fields hold at the time of the call is what gets stored.
        Para_Item_name(i) = "WXHYKAPPID"
        Para_Item_val(i) = WxPayConfig.Wxhyk_APPID.ToString

        i += 1
        Para_Item_name(i) = "WXAPPSECRET"
        Para_Item_val(i) = WxPayConfig.APPSECRET.ToString

        i += 1
        Para_Item_name(i) = "会员激活默认的会员类别"
        Para_Item_val(i) = WxPayConfig.WXHYK_ACTIVE_DEFAULT_HYLB.ToString

        i += 1
        Para_Item_name(i) = "会员激活赠送的积分数"
        Para_Item_val(i) = WxPayConfig.WXHYK_ACTIVE_DEFAULT_JFS.ToString

        i += 1
        Para_Item_name(i) = "微信会员卡启用"
        Para_Item_val(i) = WxPayConfig.LOA_Int_Wx_hyk_use.ToString

        i += 1
        Para_Item_name(i) = "微信会员卡url"
        Para_Item_val(i) = WxPayConfig.LOA_Str_Wx_http

        i += 1
        Para_Item_name(i) = "微信支付赠会员卡"
        Para_Item_val(i) = WxPayConfig.LOA_Int_Wx_Sale_Zs_Hyk.ToString

        i += 1
        Para_Item_name(i) = "微信支付赠会员卡card_id"
        Para_Item_val(i) = WxPayConfig.LOA_Str_Wx_Sale_Zs_Hyk_Card_id.ToString

        i += 1
        Para_Item_name(i) = "微信支付赠代金券"
        Para_Item_val(i) = WxPayConfig.LOA_Int_Wx_Sale_Zs_cash.ToString

        ' Two consumption-amount and card_id pairs are stored, each under keys numbered 1 and 2.
        ' Their key names must keep that suffix for the update to find the existing rows.
        i += 1
        Para_Item_name(i) = "微信支付赠代金券_消费金额1"
        Para_Item_val(i) = WxPayConfig.LOA_Sng_Wx_Sale_Zs_cash_Je_1.ToString

        i += 1
        Para_Item_name(i) = "微信支付赠代金券_card_id1"
        Para_Item_val(i) = WxPayConfig.LOA_Str_Wx_Sale_Zs_cash_Card_id_1.ToString

        i += 1
        Para_Item_name(i) = "微信支付赠代金券_消费金额2"
        Para_Item_val(i) = WxPayConfig.LOA_Sng_Wx_Sale_Zs_cash_Je_2.ToString

        i += 1
        Para_Item_name(i) = "微信支付赠代金券_card_id2"
        Para_Item_val(i) = WxPayConfig.LOA_Str_Wx_Sale_Zs_cash_Card_id_2.ToString

        i += 1
        Para_Item_name(i) = "商品启用批发折扣3和折扣4"
        Para_Item_val(i) = LOA_int_pfzk23_use_flag.ToString

        i += 1
        Para_Item_name(i) = "租借会员押金收取"
        Para_Item_val(i) = LOA_Int_Zj_hy_no_yj.ToString

        i += 1
        Para_Item_name(i) = "租借会员卡内余额"
        Para_Item_val(i) = LOA_Sng_Zj_hy_min_kyje.ToString


        i += 1
        Para_Item_name(i) = "前台零售录入会员不存在提示新增快速创建"
        Para_Item_val(i) = LOA_Int_Qtls_inputHYKH_noexist_creat.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_Qtls_inputHYKH_noexist_open_hyxx"
        Para_Item_val(i) = LOA_Int_Qtls_inputHYKH_noexist_open_hyxx.ToString

        i += 1
        Para_Item_name(i) = "IC卡读卡器类型"
        ' The five IC-card fields are written back to back with no blank lines between them. They
        ' still follow the usual increment-then-store pattern and take five consecutive slots.
        Para_Item_val(i) = LOA_Str_IC_ReaderType.ToString
        i += 1
        Para_Item_name(i) = "IC卡卡类型"
        Para_Item_val(i) = LOA_Str_IC_CardType.ToString
        i += 1
        Para_Item_name(i) = "IC卡端口号"
        Para_Item_val(i) = LOA_Int_IC_PortNO.ToString
        i += 1
        Para_Item_name(i) = "IC卡波特率"
        Para_Item_val(i) = LOA_Int_IC_Baud.ToString
        i += 1
        Para_Item_name(i) = "IC卡卡号长度"
        Para_Item_val(i) = LOA_Int_IC_KH_Leng.ToString

        i += 1
        Para_Item_name(i) = "启用商品库"
        Para_Item_val(i) = LOA_Int_SPLIB_Use.ToString

        i += 1
        Para_Item_name(i) = "进货单保存更新商品进货折扣"
        Para_Item_val(i) = LOA_Int_JHD_Save_Update_SPJHZK.ToString

        i += 1
        Para_Item_name(i) = "会员推荐人返利启用"
        Para_Item_val(i) = LOA_Int_Hy_JfFL_use.ToString

        i += 1
        Para_Item_name(i) = "会员推荐人返利1级百分比"
        Para_Item_val(i) = LOA_Sng_Hy_JfFL_level_1.ToString

        i += 1
        Para_Item_name(i) = "会员推荐人返利2级百分比"
        Para_Item_val(i) = LOA_Sng_Hy_JfFL_level_2.ToString

        i += 1
        Para_Item_name(i) = "会员推荐新会员注册启用"
        Para_Item_val(i) = LOA_Int_Hy_JfFL_newhylogin_use.ToString

        i += 1
        Para_Item_name(i) = "会员推荐新会员注册活动起始时间"
        Para_Item_val(i) = LOA_Str_Hy_JfFL_newhylogin_rq_start.ToString

        i += 1
        Para_Item_name(i) = "会员推荐新会员注册活动结束时间"
        Para_Item_val(i) = LOA_Str_Hy_JfFL_newhylogin_rq_end.ToString

        i += 1
        Para_Item_name(i) = "会员推荐新会员注册活动返利积分点数"
        Para_Item_val(i) = LOA_Sng_Hy_JfFL_newhylogin_fl_jfds.ToString

        ' This slot is added only when LOC_Int_Pay_Zfb_para_Only_me is 0. For any other value the
        ' key gets no slot. The loop then neither updates nor inserts it, so the stored row keeps
        ' its previous value. It also shifts every later setting down by one index.
        If LOC_Int_Pay_Zfb_para_Only_me = 0 Then
            i += 1
            Para_Item_name(i) = "ZFBZH"
            Para_Item_val(i) = ZFB_config.Config.sj_Zfbzh.ToString
        End If
        ' Same rule for WxPayConfig.SUB_MCHID under LOC_Int_Pay_Wx_para_Only_me. Together the two
        ' flags make the total slot count vary by up to two. The arrays must therefore be large
        ' enough for the case where both flags are 0.
        If LOC_Int_Pay_Wx_para_Only_me = 0 Then
            i += 1
            Para_Item_name(i) = "WXSUBMCHID"
            Para_Item_val(i) = WxPayConfig.SUB_MCHID.ToString
        End If

        i += 1
        Para_Item_name(i) = "前台零售交易取单机器"
        Para_Item_val(i) = LOA_Str_QTLS_Allow_JYTC_Computer.ToString

        i += 1
        Para_Item_name(i) = "会员计价不取最低价"
        Para_Item_val(i) = LOA_Int_hy_no_select_min_zk.ToString

        i += 1
        ' The following block copies fields of mdl_wxxcx_hy_para in sequence. As with WxPayConfig,
        ' these are stored exactly as they are in memory when the method runs.
        Para_Item_name(i) = "微信小程序_会员_线上销售商品"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_online_all.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_名称"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_name.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_电话"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_gsxx_dh.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_手机"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_gsxx_sj.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_联系人"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_gsxx_lxr.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_地址"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_gsxx_dz.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_仓库"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_ckname.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_库存检查"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_kcsl_check.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_库存不足判断取库存数"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_disp_kcbz_get_kcsl.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_类别取值"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_disp_lbname.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_库存不足的处理"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_disp_kcbz_sp.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_库存是否显示"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_disp_kcsl_flag.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_新增_默认类别"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_newhy_lb.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_新增_默认折扣"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_newhy_zk.ToString
        '微信小程序_配送费

        i += 1
        ' The fee settings come in two order-amount and fee-amount pairs. Each 订单金额 key is
        ' immediately followed by the 配送金额 key with the same suffix.
        Para_Item_name(i) = "微信小程序_配送费_订单金额1"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_psmoney_ddje1.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_配送费_配送金额1"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_psmoney_psje1.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_配送费_订单金额2"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_psmoney_ddje2.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_配送费_配送金额2"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_psmoney_psje2.ToString
        '微信小程序_pay_mch_id
        '微信小程序_pay_key
        i += 1
        ' These two keys are written back to back without separating blank lines but still occupy
        ' separate consecutive slots. The key text must match the stored 参数名 exactly.
        Para_Item_name(i) = "微信小程序_pay_mch_id"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_pay_mch_id.ToString
        i += 1
        Para_Item_name(i) = "微信小程序_pay_key"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_pay_key.ToString

        i += 1
        ' This is a flag from this module placed between the mdl_wxxcx_hy_para entries. Slot order
        ' only affects processing order in the loop, not which row a value lands in, because
        ' matching is by name.
        Para_Item_name(i) = "前台零售_有异常结算记录的_要求输入原由文字"
        Para_Item_val(i) = LOA_Int_QTLS_abort_dj_save_input_remark.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_拼团商品_包邮"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_pt_baoyou.ToString

        i += 1
        Para_Item_name(i) = "softid"
        ' Stored from Class_ocean.SOFTID like any other setting. Its position in the list has no
        ' effect beyond processing order.
        Para_Item_val(i) = Class_ocean.SOFTID.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_会员_remark"
        ' The remark is passed through MyProg.Mdl_公共子程序.OC_Str_Rules_BZ_to_zy before storage. The
        ' stored text is therefore that routine's output rather than the raw field.
        Para_Item_val(i) = MyProg.Mdl_公共子程序.OC_Str_Rules_BZ_to_zy(mdl_wxxcx_hy_para.Hy_wxxcx_gsxx_remark.ToString)

        '商品编号自动创建使用  LOA_Int_SP_Auto_Creat_spbh_use  LOA_Str_SP_Auto_Creat_spbh_start LOA_Int_SP_Auto_Creat_spbh_LSH_length
        i += 1
        ' These four settings are saved together: enable flag, prefix, serial length and current
        ' serial. The current serial is taken from memory at the time of the call, so each run
        ' overwrites the stored counter with this process's value.
        Para_Item_name(i) = "商品编号自动创建使用"
        Para_Item_val(i) = LOA_Int_SP_Auto_Creat_spbh_use.ToString

        i += 1
        Para_Item_name(i) = "商品编号自动创建前置编码"
        Para_Item_val(i) = LOA_Str_SP_Auto_Creat_spbh_start.ToString

        i += 1
        Para_Item_name(i) = "商品编号自动创建流水号长度"
        Para_Item_val(i) = LOA_Int_SP_Auto_Creat_spbh_LSH_length.ToString

        i += 1
        Para_Item_name(i) = "商品编号自动创建当前流水号"
        Para_Item_val(i) = LOA_Int_SP_Auto_Creat_spbh_curr_LSH.ToString

        i += 1
        Para_Item_name(i) = "微信小程序_在手机上显示商品的已销售数"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_disp_total_salenum.ToString

        i += 1
        Para_Item_name(i) = "fwh_id"
        ' These values come from fields of HY_fwh.mdl_fwh. Their keys use the field names as
        ' written, lowercase included, and must stay that way to keep matching existing rows.
        Para_Item_val(i) = HY_fwh.mdl_fwh.fwh_id.ToString

        i += 1
        Para_Item_name(i) = "fwh_newaddhy_default_lbmc"
        Para_Item_val(i) = HY_fwh.mdl_fwh.fwh_newaddhy_default_lbmc.ToString

        i += 1
        Para_Item_name(i) = "fwh_model_message_id_hycz"
        Para_Item_val(i) = HY_fwh.mdl_fwh.fwh_model_message_id_hycz.ToString

        i += 1
        Para_Item_name(i) = "fwh_model_message_id_hyxf"
        Para_Item_val(i) = HY_fwh.mdl_fwh.fwh_model_message_id_hyxf.ToString

        i += 1
        Para_Item_name(i) = "fwh_model_message_id_hytk"
        Para_Item_val(i) = HY_fwh.mdl_fwh.fwh_model_message_id_hytk.ToString

        i += 1
        Para_Item_name(i) = "fwh_model_message_id_hyjfchg"
        Para_Item_val(i) = HY_fwh.mdl_fwh.fwh_model_message_id_hyjfchg.ToString


        i += 1
        Para_Item_name(i) = "LOA_Int_HJJE_cmp_mode"
        Para_Item_val(i) = LOA_Int_HJJE_cmp_mode.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_hy_sale_storename_use"
        Para_Item_val(i) = LOA_Int_hy_sale_storename_use.ToString

        i += 1
        Para_Item_name(i) = "上期结存计算方式"
        Para_Item_val(i) = LOA_Int_sqjc_comput_mode.ToString

        i += 1
        Para_Item_name(i) = "无码商品"
        ' LOA_lon_wmsp has its own prefix but goes through the same ToString and slot pattern as
        ' the others. The two following settings are stored right after it.
        Para_Item_val(i) = LOA_lon_wmsp.ToString


        i += 1
        Para_Item_name(i) = "无码商品的固定利润率"
        Para_Item_val(i) = LOA_Int_wmsp_gdlll_mode.ToString

        i += 1
        Para_Item_name(i) = "无码商品利润百分比"
        Para_Item_val(i) = LOA_sng_wmsp_ll_bfb.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_qtls_xsj_low_cbj_prompt"
        Para_Item_val(i) = LOA_Int_qtls_xsj_low_cbj_prompt.ToString


        i += 1
        Para_Item_name(i) = "LOA_Str_kh_dj_val_type"
        Para_Item_val(i) = LOA_Str_kh_dj_val_type.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_kh_dj_val_yxjy"
        Para_Item_val(i) = LOA_Int_kh_dj_val_yxjy.ToString


        i += 1
        Para_Item_name(i) = "LOA_Int_hy_jffb_flag"
        Para_Item_val(i) = LOA_Int_hy_jffb_flag.ToString

        i += 1
        Para_Item_name(i) = "LOA_Str_hy_jffb_mode"
        Para_Item_val(i) = LOA_Str_hy_jffb_mode.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_hy_jffb_mode_num"
        Para_Item_val(i) = LOA_Int_hy_jffb_mode_num.ToString

        i += 1
        Para_Item_name(i) = "商家小程序_商品查询排序_主"
        Para_Item_val(i) = LOA_Str_XCX_DOC_FIND_Sort_Main.ToString

        i += 1
        Para_Item_name(i) = "商家小程序_商品查询排序方向"
        Para_Item_val(i) = LOA_Str_XCX_DOC_FIND_Sort_Fx.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_hy_nj_up_flag"
        Para_Item_val(i) = LOA_Int_hy_nj_up_flag.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_hy_nj_up_month"
        Para_Item_val(i) = LOA_Int_hy_nj_up_month.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_hy_nj_up_day"
        Para_Item_val(i) = LOA_Int_hy_nj_up_day.ToString


        i += 1
        Para_Item_name(i) = "LOA_Str_hy_nj_up_Last_date"
        Para_Item_val(i) = LOA_Str_hy_nj_up_Last_date.ToString


        i += 1
        Para_Item_name(i) = "loa_Int_pf_zk_get_from_storename"
        Para_Item_val(i) = LOA_Int_pf_zk_get_from_storename.ToString

        i += 1
        Para_Item_name(i) = "LOA_Str_userlist"
        ' From here several values pass through Str_EncryptData before being stored. The row holds
        ' that routine's output, so code reading these keys must apply the matching reverse step
        ' to recover the field value.
        Para_Item_val(i) = Str_EncryptData(ASHX.mdl_ashx.LOA_Str_userlist.ToString)

        i += 1
        Para_Item_name(i) = "LOA_Str_IMGlist_url_look_first"
        Para_Item_val(i) = Str_EncryptData(ASHX.mdl_ashx.LOA_Str_IMGlist_url_look_first.ToString)

        i += 1
        Para_Item_name(i) = "LOA_Str_IMGlist_url_upload"
        Para_Item_val(i) = Str_EncryptData(ASHX.mdl_ashx.LOA_Str_IMGlist_url_upload.ToString)

        i += 1
        Para_Item_name(i) = "OCEAN_http_url"
        ' The values for these four keys are taken from MyVal.Mdl_全局常量 and passed through
        ' Str_EncryptData like the preceding ASHX entries. The key for the user id is written as
        ' OCEAN_ftp_userID even though the field is OCEAN_ftp_userid.
        Para_Item_val(i) = Str_EncryptData(MyVal.Mdl_全局常量.OCEAN_http_url.ToString)

        i += 1
        Para_Item_name(i) = "OCEAN_ftp_ftppath"
        Para_Item_val(i) = Str_EncryptData(MyVal.Mdl_全局常量.OCEAN_ftp_ftppath.ToString)

        i += 1
        Para_Item_name(i) = "OCEAN_ftp_userID"
        Para_Item_val(i) = Str_EncryptData(MyVal.Mdl_全局常量.OCEAN_ftp_userid.ToString)

        i += 1
        Para_Item_name(i) = "OCEAN_ftp_ftppw"
        Para_Item_val(i) = Str_EncryptData(MyVal.Mdl_全局常量.OCEAN_ftp_ftppw.ToString)

        '<table name="sp_lib">
        i += 1
        Para_Item_name(i) = "LOA_Str_splib"
        ' This value and the next three, from ASHX.mdl_ashx, are also stored only after going
        ' through Str_EncryptData.
        Para_Item_val(i) = Str_EncryptData(ASHX.mdl_ashx.LOA_Str_splib.ToString)
        
        i += 1
        Para_Item_name(i) = "hysale_modelmessage_send"
        Para_Item_val(i) = Str_EncryptData(ASHX.mdl_ashx.hysale_modelmessage_send.ToString)

        i += 1
        Para_Item_name(i) = "wsc_http"
        Para_Item_val(i) = Str_EncryptData(ASHX.mdl_ashx.wsc_http.ToString)

        i += 1
        Para_Item_name(i) = "wsc_refund"
        Para_Item_val(i) = Str_EncryptData(ASHX.mdl_ashx.wsc_refund.ToString)

        i += 1
        Para_Item_name(i) = "LOA_Int_ywdjbh_rq_lsh_day_1"
        ' From here on, values are stored again without Str_EncryptData, converted only by
        ' ToString.
        Para_Item_val(i) = LOA_Int_ywdjbh_rq_lsh_day_1.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_Qtls_Sysrec_ALL"
        Para_Item_val(i) = LOA_Int_Qtls_Sysrec_ALL.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_Qtls_djbh_datetime"
        Para_Item_val(i) = LOA_Int_Qtls_djbh_datetime.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_Qtls_js_wx_zfb_feng"
        Para_Item_val(i) = LOA_Int_Qtls_js_wx_zfb_feng.ToString

        i += 1
        Para_Item_name(i) = "Hy_wxxcx_sd_disptext"
        ' This field of mdl_wxxcx_hy_para sits among this module's flags. The next slot is written
        ' without a blank line but with its own increment.
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_sd_disptext.ToString
        i += 1
        Para_Item_name(i) = "LOA_int_enter_system_check_storename"
        Para_Item_val(i) = LOA_int_enter_system_check_storename.ToString

        i += 1
        Para_Item_name(i) = "LOA_int_hy_have_mgh_no_zj"
        Para_Item_val(i) = LOA_int_hy_have_mgh_no_zj.ToString

        i += 1
        Para_Item_name(i) = "LOA_Str_hy_xfsz_bfb_js_xsd"
        Para_Item_val(i) = LOA_Str_hy_xfsz_bfb_js_xsd.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_PF_useywy"
        Para_Item_val(i) = LOA_Int_PF_useywy.ToString

        i += 1
        Para_Item_name(i) = "Hy_wxxcx_sd_enter_wsc"
        Para_Item_val(i) = mdl_wxxcx_hy_para.Hy_wxxcx_sd_enter_wsc.ToString

        i += 1
        Para_Item_name(i) = "LOA_Int_hy_zk_qtls_input_pwd_check"
        Para_Item_val(i) = LOA_Int_hy_zk_qtls_input_pwd_check.ToString

        ' i now equals the number of filled slots. Copying it to Para_Item_n fixes the loop bound,
        ' so slots beyond it from an earlier, longer run are ignored.
        Para_Item_n = i
        Dim j As Integer
        ' Only the database writes are inside the Try. A failure on any slot ends the loop there,
        ' and the slots after it are not written in this call.
        Try

            ' Processes slots 1 through Para_Item_n in order, matching the 1-based filling above.
            ' Slot 0 is skipped.
            For j = 1 To Para_Item_n Step 1
                '没有就新增;
                SQLstr = New StringBuilder
                ' Single quotes in both value and name are doubled so they stay inside the SQL
                ' string literals. For example, a value of ab'c becomes 'ab''c' in the statement.
                SQLstr.Append("update  [新系统设置] set 值 = '").Append(Replace(Para_Item_val(j), "'", "''")).Append("' where 参数名='").Append(Replace(Para_Item_name(j), "'", "''")).Append("'")
                ' Reset before each call so a count left from the previous slot cannot hide a
                ' missing row. If RunSql leaves it unchanged, the slot is treated as having no
                ' row.
                Record_Num = 0
                CNmain.RunSql(SQLstr.ToString, Record_Num)
                ' A count below 1 means the where clause matched no row for this name, so the
                ' setting is new to the table and gets inserted. A name that already exists is
                ' only updated, never inserted again.
                If Record_Num < 1 Then

                    SQLstr = New StringBuilder
                    ' The insert applies the same quote doubling to name and value, so the stored
                    ' text matches what the update would have written.
                    SQLstr.Append("insert into  [新系统设置] (参数名,值) values ('" & Replace(Para_Item_name(j), "'", "''") & "','" & Replace(Para_Item_val(j), "'", "''") & "')")
                    CNmain.RunSql(SQLstr.ToString)

                End If

            Next
        Catch ex As Exception
            ' Shows the error text to the user and ends the method. There is no retry, and the
            ' remaining slots are not attempted.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Module
