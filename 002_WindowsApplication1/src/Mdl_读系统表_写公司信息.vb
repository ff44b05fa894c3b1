' Saves the program's current settings into the [新系统信息] table as name/value rows. write_gsxx first
' fills the parallel arrays Para_Item_name and Para_Item_val from index 1 upward. It uses the
' counter i, which is not declared in the method and so lives outside it. The values come from
' module variables and from public members of OffLineSale, Hy_wxxcx, ZZSY, ZFB_config and
' WxPayAPI. It then records the entry count in Para_Item_n, and for each pair it runs an UPDATE
' through CNsys.RunSql keyed on 参数名, with an INSERT as the fallback when no row was updated. The
' method only copies values, so every setting must already hold what should be stored before it is
' called.
Partial Module Mdl_读系统表
    Sub write_gsxx()
        ' i must restart at 0 because it is not local and may still hold the count from an earlier
        ' run. Entries start at index 1, and index 0 is never written or read here, so both arrays
        ' need an upper bound at least equal to the final i. The fill happens outside the Try
        ' below, so an index overflow here reaches the caller instead of the message box.
        i = 0

        '基本信息
        i = i + 1
        ' Every entry follows the same pattern: increment i, then write the name and the value at
        ' that same index. The name is the exact 参数名 key that the save loop matches, so changing
        ' the text of a name makes the next save insert a new row rather than update the row
        ' stored under the old name.
        Para_Item_name(i) = "公司名称"
        Para_Item_val(i) = LOC_Str_gsmc


        i = i + 1
        Para_Item_name(i) = "公司地址"
        Para_Item_val(i) = LOC_Str_gsdz

        i = i + 1
        Para_Item_name(i) = "联系人"
        Para_Item_val(i) = LOC_Str_gslxr

        i = i + 1
        Para_Item_name(i) = "电话"
        Para_Item_val(i) = LOC_Str_gsdh

        i = i + 1
        Para_Item_name(i) = "传真"
        Para_Item_val(i) = LOC_Str_gscz

        i = i + 1
        Para_Item_name(i) = "手机"
        Para_Item_val(i) = LOC_Str_gssj

        i = i + 1
        Para_Item_name(i) = "email"
        Para_Item_val(i) = LOC_Str_gse_mail

        i = i + 1
        Para_Item_name(i) = "http"
        Para_Item_val(i) = LOC_Str_gshttp

        i = i + 1
        Para_Item_name(i) = "帐号"
        Para_Item_val(i) = LOC_Str_gszh

        i = i + 1
        Para_Item_name(i) = "税号"
        Para_Item_val(i) = LOC_Str_gssh

        i = i + 1
        Para_Item_name(i) = "开户行"
        Para_Item_val(i) = LOC_Str_gskhh

        i = i + 1
        Para_Item_name(i) = "备份数据库路径"
        ' Counting from the reset, this is entry 12. Whichever branch runs next, the six database
        ' entries therefore take indices 13 to 18.
        Para_Item_val(i) = LOC_Str_bakdbpath

        '数据库信息
        If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag = True Then
            '当前是可以下载断网资料的，是处于联络网用sqlserver的时候，将之前生成的sqlite的恢复回mdb的操作保留

            Dim LOC_Str_DbType_Ymdb = ""
            Dim LOC_Str_dbpath_Ymdb = ""
            Dim LOC_Str_SQLServerName_Ymdb = ""
            Dim LOC_Str_SQLDBname_Ymdb = ""
            Dim LOC_Str_SQLUsername_Ymdb = ""
            Dim LOC_Str_SQLPassword_Ymdb = ""

            ' In this branch the six connection entries take what Read_gsxx_simp_para returns for
            ' the same parameter names, not the in-memory LOC_Str_DbType group. So while
            ' Cur_OffLine_State_Flag is True, the live connection fields are not what gets saved.
            LOC_Str_DbType_Ymdb = Read_gsxx_simp_para("DbType")
            LOC_Str_dbpath_Ymdb = Read_gsxx_simp_para("数据库路径")
            LOC_Str_SQLServerName_Ymdb = Read_gsxx_simp_para("SQLServerName")
            LOC_Str_SQLDBname_Ymdb = Read_gsxx_simp_para("SQLDBname")
            LOC_Str_SQLUsername_Ymdb = Read_gsxx_simp_para("SQLUsername")
            LOC_Str_SQLPassword_Ymdb = Read_gsxx_simp_para("SQLPassword")

            ' The names and their order match the Else branch one for one. Both branches add
            ' exactly six entries, so the indices of everything after the If are the same in
            ' either case.
            i = i + 1
            Para_Item_name(i) = "DbType"
            Para_Item_val(i) = LOC_Str_DbType_Ymdb

            i = i + 1
            Para_Item_name(i) = "数据库路径"
            Para_Item_val(i) = LOC_Str_dbpath_Ymdb

            i = i + 1
            Para_Item_name(i) = "SQLServerName"
            Para_Item_val(i) = LOC_Str_SQLServerName_Ymdb

            i = i + 1
            Para_Item_name(i) = "SQLDBname"
            Para_Item_val(i) = LOC_Str_SQLDBname_Ymdb

            i = i + 1
            Para_Item_name(i) = "SQLUsername"
            Para_Item_val(i) = LOC_Str_SQLUsername_Ymdb

            i = i + 1
            Para_Item_name(i) = "SQLPassword"
            Para_Item_val(i) = LOC_Str_SQLPassword_Ymdb

        Else
            '当前是sqlite模式或sqlserver模式,正常记录

            i = i + 1
            ' Normal path: the live connection fields are written as they are, under the same six
            ' names the other branch uses.
            Para_Item_name(i) = "DbType"
            Para_Item_val(i) = LOC_Str_DbType
            i = i + 1
            Para_Item_name(i) = "数据库路径"
            Para_Item_val(i) = LOC_Str_dbpath
            i = i + 1
            Para_Item_name(i) = "SQLServerName"
            Para_Item_val(i) = LOC_Str_SQLServerName

            i = i + 1
            Para_Item_name(i) = "SQLDBname"
            Para_Item_val(i) = LOC_Str_SQLDBname

            i = i + 1
            Para_Item_name(i) = "SQLUsername"
            Para_Item_val(i) = LOC_Str_SQLUsername
            i = i + 1
            Para_Item_name(i) = "SQLPassword"
            Para_Item_val(i) = LOC_Str_SQLPassword
        End If
        '删除早期文件
        i = i + 1
        ' Continuing the count after the database block, 备份方式 is entry 19, 删除早期备份文件 is 20 and its
        ' day count is 21.
        Para_Item_name(i) = "备份方式"
        Para_Item_val(i) = LOC_Str_bak_mode


        i = i + 1
        Para_Item_name(i) = "删除早期备份文件"
        ' Integer settings are saved as their decimal text, so a flag of 1 becomes "1". Every
        ' value, numeric or not, reaches the 值 column through the same quoted string literal.
        Para_Item_val(i) = LOC_Int_Bak_new_del_flag.ToString


        i = i + 1
        Para_Item_name(i) = "删除早期备份文件_天数"
        Para_Item_val(i) = LOC_Int_Bak_new_del_day.ToString
        '钱箱
        i = i + 1
        Para_Item_name(i) = "钱箱"
        Para_Item_val(i) = LOC_Int_useqx.ToString

        i = i + 1
        Para_Item_name(i) = "开箱指令"
        Para_Item_val(i) = LOC_Str_kxzl

        i = i + 1
        Para_Item_name(i) = "开箱端口"
        Para_Item_val(i) = LOC_Str_kxdk
        '打印

        i = i + 1
        Para_Item_name(i) = "打印零售单据"
        Para_Item_val(i) = LOC_Int_prn_lsdj.ToString

        i = i + 1
        Para_Item_name(i) = "零售单打印份数"
        Para_Item_val(i) = LOC_Int_prn_lsd_copyies_Num.ToString


        '客显
        i = i + 1
        Para_Item_name(i) = "使用客显"
        Para_Item_val(i) = LOC_Int_pd_use.ToString

        i = i + 1
        Para_Item_name(i) = "客显类型"
        Para_Item_val(i) = LOC_Str_pd_type

        i = i + 1
        Para_Item_name(i) = "客显端口"
        Para_Item_val(i) = LOC_Str_pd_port

        i = i + 1
        Para_Item_name(i) = "客显显示方式"
        Para_Item_val(i) = LOC_Str_pd_dispmode

        i = i + 1
        Para_Item_name(i) = "服务器密码"
        Para_Item_val(i) = LOC_Str_reg_num2

        i = i + 1
        Para_Item_name(i) = "首次运行"
        Para_Item_val(i) = LOC_Int_first_run.ToString().ToString

        i = i + 1
        Para_Item_name(i) = "退货提醒"
        Para_Item_val(i) = LOC_Int_thtx.ToString().ToString
        '窗口提示文字
        i = i + 1
        Para_Item_name(i) = "显示tooltip"
        Para_Item_val(i) = LOC_Int_disptooltip.ToString


        '默认零售折扣
        i = i + 1
        Para_Item_name(i) = "默认零售折扣"
        ' Single.ToString follows the current culture. A discount of 0.95 is written as "0,95" on
        ' a machine whose decimal separator is a comma, so any code that parses it back has to use
        ' the same culture.
        Para_Item_val(i) = LOC_Sng_mrlszk.ToString


        '默认客户类别
        i = i + 1
        Para_Item_name(i) = "默认客户类别"
        Para_Item_val(i) = LOC_Str_default_kh_lbbh


        '默认供应商类别
        i = i + 1
        Para_Item_name(i) = "默认供应商类别"
        Para_Item_val(i) = LOC_Str_default_gys_lbbh  '供应类别编号

        '查找商品编号
        i = i + 1
        Para_Item_name(i) = "查找商品编号"
        ' Each product search field gets two consecutive entries: an on/off value and its matching
        ' mode. The same pairing repeats for product name, barcode and pinyin initials.
        Para_Item_val(i) = LOC_Int_find_sh.ToString
        i = i + 1
        Para_Item_name(i) = "查找商品编号_匹配模式"
        Para_Item_val(i) = LOC_Int_find_sh_mode.ToString
        '查找品名
        i = i + 1
        Para_Item_name(i) = "查找品名"
        Para_Item_val(i) = LOC_Int_find_name.ToString
        i = i + 1
        Para_Item_name(i) = "查找品名_匹配模式"
        Para_Item_val(i) = LOC_Int_find_name_mode.ToString

        '查找条形码
        i = i + 1
        Para_Item_name(i) = "查找条形码"
        Para_Item_val(i) = LOC_Int_find_txm.ToString
        i = i + 1
        Para_Item_name(i) = "查找条形码_匹配模式"
        Para_Item_val(i) = LOC_Int_find_txm_mode.ToString

        '查找 名称首字母
        i = i + 1
        Para_Item_name(i) = "查找名称拼音首字母"
        Para_Item_val(i) = LOC_Int_find_py.ToString
        i = i + 1
        Para_Item_name(i) = "查找名称拼音首字母_匹配模式"
        Para_Item_val(i) = LOC_Int_find_py_mode.ToString

        '前台零售多录入的商品跳到数量栏
        i = i + 1
        Para_Item_name(i) = "前台零售跳到数量栏"
        Para_Item_val(i) = LOC_Int_QTLS_skip_num.ToString

        '前台零售必须录入零售单号才可以退货
        i = i + 1
        Para_Item_name(i) = "前台零售必须录入零售单号才可以退货"
        Para_Item_val(i) = LOC_Int_QTLS_TH_LSD.ToString

        '前台零售允许实收金额大于org累计金额
        i = i + 1
        Para_Item_name(i) = "前台零售允许实收大于累计金额"
        Para_Item_val(i) = LOC_Int_QTLS_ssje.ToString

        '批发进货创建临时文件
        i = i + 1
        Para_Item_name(i) = "批发进货创建临时文件"
        Para_Item_val(i) = LOC_Int_pfjh_tempfile.ToString

        '前台零售后录入会员不影响单价
        i = i + 1
        Para_Item_name(i) = "前台零售后录入会员不影响单价"
        Para_Item_val(i) = LOC_Int_QTLS_hy_backinput.ToString

        '会员生日提醒
        i = i + 1
        Para_Item_name(i) = "会员生日提醒"
        Para_Item_val(i) = LOC_Int_Tx_hy_srtx.ToString


        '超期未结清提醒
        i = i + 1
        Para_Item_name(i) = "超期未结清提醒"
        Para_Item_val(i) = LOC_Int_Tx_cqwjq.ToString

        '欠款超上限提醒
        i = i + 1
        Para_Item_name(i) = "欠款超上限提醒"
        Para_Item_val(i) = LOC_Int_Tx_qkcsx.ToString

        '库存超出上下限提醒
        i = i + 1
        Para_Item_name(i) = "库存超出下限提醒"
        Para_Item_val(i) = LOC_Int_Tx_kc_lowtx.ToString

        '前台零售不显示零库存商品
        i = i + 1
        Para_Item_name(i) = "前台零售不显示零库存商品"
        Para_Item_val(i) = LOC_Int_QTLS_nodisp_zerokc.ToString
        i = i + 1
        Para_Item_name(i) = "前台零售不显示零库存商品_拆借商品正常显示"
        Para_Item_val(i) = LOC_Int_QTLS_nodisp_zerokc_cjsp.ToString

        '前台零售_会员卡号查找值输入超出length时直接查找
        i = i + 1
        Para_Item_name(i) = "前台零售会员卡号查糊查找"
        Para_Item_val(i) = LOC_Int_QTLS_HYKH_find.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售会员卡号查糊查找条件"
        Para_Item_val(i) = LOC_Int_QTLS_HYKH_find_item.ToString

        '前台零售有交易挂起时进行提醒
        i = i + 1
        Para_Item_name(i) = "前台零售有交易挂起时进行提醒"
        Para_Item_val(i) = LOC_Int_QTLS_jygq_exit_prompt.ToString
        '前台零售销售状态下才可以开钱箱
        i = i + 1
        Para_Item_name(i) = "非销售时开钱箱需要密码验证"
        Para_Item_val(i) = LOC_Int_QTLS_kx_pass.ToString


        '进货批发录入商品时显示折扣录入框
        i = i + 1
        Para_Item_name(i) = "进货批发时显示折扣录入框"
        Para_Item_val(i) = LOC_Int_JH_PF_disp_input_zk.ToString

        '进货批发录入商品时显示价格表
        i = i + 1
        Para_Item_name(i) = "进货批发时显示价格表"
        Para_Item_val(i) = LOC_Int_JH_PF_disp_jg_msf.ToString

        '前台零售的商品金额精度
        i = i + 1
        Para_Item_name(i) = "前台零售商品金额精度"
        Para_Item_val(i) = LOC_Int_QTLS_spje_jd.ToString


        '默认的批发结算方式
        i = i + 1
        Para_Item_name(i) = "默认的批发结算方式"
        ' These string settings are assigned directly without ToString, so their text, including
        ' any single quotes, is escaped only in the save loop.
        Para_Item_val(i) = LOC_Str_JSFS_Default_PF


        '默认的采购结算方式
        i = i + 1
        Para_Item_name(i) = "默认的采购结算方式"
        Para_Item_val(i) = LOC_Str_JSFS_Default_JH


        '默认导入导出文件所在的路径
        i = i + 1
        Para_Item_name(i) = "默认导入导出文件所在的路径"
        Para_Item_val(i) = LOC_Str_default_File_Path

        '单据录入商品单价取值
        i = i + 1
        Para_Item_name(i) = "单据录入商品_批发单_单价取值"
        Para_Item_val(i) = Loc_str_input_ZK_pfd

        i = i + 1
        Para_Item_name(i) = "单据录入商品_进货单_单价取值"
        Para_Item_val(i) = Loc_str_input_ZK_jhd
        '单据录入商品_进货单_单价取值_优先取记忆价
        i = i + 1
        Para_Item_name(i) = "单据录入商品_进货单_单价取值_优先取记忆价"
        Para_Item_val(i) = Loc_int_input_ZK_jhd_YXJY.ToString
        '单据录入商品折扣录入方式
        i = i + 1
        Para_Item_name(i) = "单据录入商品_批发单_折扣录入方式"
        Para_Item_val(i) = Loc_str_input_zk_input_Mode_pfd.ToString

        i = i + 1
        Para_Item_name(i) = "单据录入商品_进货单_折扣录入方式"
        Para_Item_val(i) = Loc_str_input_zk_input_Mode_jhd.ToString

        i = i + 1
        Para_Item_name(i) = "单据录入商品_零售活动_折扣录入方式"
        Para_Item_val(i) = Loc_str_input_zk_input_Mode_LSHD.ToString


        '单据录入商品_批发单_退货数超过可退数提醒
        i = i + 1
        Para_Item_name(i) = "单据录入商品_批发单_退货数超过可退数"
        Para_Item_val(i) = Loc_int_input_SlUpThSL_Prompt_pfd.ToString

        i = i + 1
        Para_Item_name(i) = "单据录入商品_进货单_退货数超过可退数"
        Para_Item_val(i) = Loc_int_input_SlUpThSL_Prompt_jhd.ToString

        '单据录入是否需要录入备注
        i = i + 1
        Para_Item_name(i) = "单据录入商品_批发单_录入备注"
        Para_Item_val(i) = Loc_int_input_bz_pfd.ToString

        i = i + 1
        Para_Item_name(i) = "单据录入商品_进货单_录入备注"
        Para_Item_val(i) = Loc_int_input_bz_jhd.ToString
        '单据录入是否需要录入包号
        i = i + 1
        Para_Item_name(i) = "单据录入商品_批发单_录入包号"
        Para_Item_val(i) = Loc_int_input_bzbh_pfd.ToString

        i = i + 1
        ' This name is written again further down from the same variable. The key therefore
        ' appears twice in the arrays: the first pass may insert the row, and the second pass then
        ' updates it with the identical value. When names repeat, the later entry is the one left
        ' in the table.
        Para_Item_name(i) = "单据录入商品_进货单_显示进货价格信息"
        Para_Item_val(i) = Loc_int_input_jhjg_jhd.ToString

        i = i + 1
        ' Like the entry above, this name is also repeated later with the same variable, so the
        ' last write stores the same value again.
        Para_Item_name(i) = "单据录入商品_批发单_显示销售价格信息"
        Para_Item_val(i) = Loc_int_input_xsjg_pfd.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售会员卡号录入方式"
        Para_Item_val(i) = LOC_Str_Qtls_hykh_input_mode.ToString
        i = i + 1
        Para_Item_name(i) = "前台零售会员卡号录入时间"
        Para_Item_val(i) = LOC_Int_Qtls_hykh_input_time.ToString

        i = i + 1
        Para_Item_name(i) = "零售显示会员信息"
        Para_Item_val(i) = Loc_Str_QTLS_Disp_Hyxx.ToString

        i = i + 1
        Para_Item_name(i) = "零售编号条码空时回车的处理"
        Para_Item_val(i) = Loc_Str_QTLS_Bhtm_Enter_Proc.ToString
        i = i + 1
        Para_Item_name(i) = "零售窗口文字"
        Para_Item_val(i) = Loc_Str_QTLS_Window_Text.ToString
        '前台零售相同商品是否合并在一行显示
        i = i + 1
        Para_Item_name(i) = "前台零售相同商品合并在一行显示"
        Para_Item_val(i) = LOC_Int_QTLS_Input_SampSp_HB.ToString

        '前台零售相同商品是否合并在一行打印
        i = i + 1
        Para_Item_name(i) = "前台零售相同商品合并在一行打印"
        Para_Item_val(i) = LOC_Int_QTLS_Prn_SampSp_HB.ToString


        '打印格式文件
        i = i + 1
        Para_Item_name(i) = "打印格式文件_进货单"
        ' From here on, many String fields are passed through ToString. If such a field is
        ' Nothing, ToString raises NullReferenceException outside the Try and the method stops
        ' before anything is saved, so these fields must not be Nothing when this runs.
        Para_Item_val(i) = LOC_Str_PrnFile_jh.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_进货退款单"
        Para_Item_val(i) = LOC_Str_PrnFile_jhtk.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_进货退货单"
        Para_Item_val(i) = LOC_Str_PrnFile_jhth.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_批发单"
        Para_Item_val(i) = LOC_Str_PrnFile_pf.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_批发退款单"
        Para_Item_val(i) = LOC_Str_PrnFile_pftk.ToString


        i = i + 1
        Para_Item_name(i) = "打印格式文件_批发退货单"
        Para_Item_val(i) = LOC_Str_PrnFile_pfth.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_零售单"
        Para_Item_val(i) = LOC_Str_PrnFile_ls.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_零售退货单"
        Para_Item_val(i) = LOC_Str_PrnFile_lsth.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_转仓单"
        Para_Item_val(i) = LOC_Str_PrnFile_zc.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_盘点单"
        Para_Item_val(i) = LOC_Str_PrnFile_pd.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_报损单"
        Para_Item_val(i) = LOC_Str_PrnFile_bs.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_报溢单"
        Para_Item_val(i) = LOC_Str_PrnFile_by.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_调拨单"
        Para_Item_val(i) = LOC_Str_PrnFile_db.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_出金单"
        Para_Item_val(i) = LOC_Str_PrnFile_cj.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_入金单"
        Para_Item_val(i) = LOC_Str_PrnFile_rj.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_会员充值单"
        Para_Item_val(i) = LOC_Str_PrnFile_hycz.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_IC卡充值单"
        Para_Item_val(i) = LOC_Str_PrnFile_ickcz.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_商品标签"
        Para_Item_val(i) = LOC_Str_PrnFile_spbq.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_库位标签"
        Para_Item_val(i) = LOC_Str_PrnFile_kwbq.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_报表"
        Para_Item_val(i) = LOC_Str_PrnFile_report.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_其它收入"
        Para_Item_val(i) = LOC_Str_PrnFile_qtsr.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_费用支出"
        Para_Item_val(i) = LOC_Str_PrnFile_fyzc.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_积分使用"
        Para_Item_val(i) = LOC_Str_PrnFile_JFUse.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_交班报表"
        Para_Item_val(i) = LOC_Str_PrnFile_Jbbb.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_客户标签"
        Para_Item_val(i) = LOC_Str_PrnFile_khbq.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_图书预订"
        Para_Item_val(i) = LOC_Str_PrnFile_sjyd.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_预收款单"
        Para_Item_val(i) = LOC_Str_PrnFile_yskd.ToString

        i = i + 1
        Para_Item_name(i) = "打印格式文件_预付款单"
        Para_Item_val(i) = LOC_Str_PrnFile_yfkd.ToString


        '进入软件后自动打开零售窗口
        i = i + 1
        Para_Item_name(i) = "进入软件后自动打开零售窗口"
        ' Startup behaviour flags are integers saved as text. Their names describe the window each
        ' one controls when the program starts.
        Para_Item_val(i) = LOC_Int_Auto_Open_LS.ToString

        i = i + 1
        Para_Item_name(i) = "进入软件后自动打开业务提醒窗口"
        Para_Item_val(i) = LOC_Int_Auto_Open_ywtx.ToString
        '进入软件后自动打开消息中心窗口
        i = i + 1
        Para_Item_name(i) = "进入软件后自动打开消息中心"
        Para_Item_val(i) = LOC_Int_Auto_Open_msgcent.ToString
        '新商品提示窗口只能按ESC关闭
        i = i + 1
        Para_Item_name(i) = "提示找不到商品的窗口只能按ESC关闭"
        Para_Item_val(i) = LOC_Int_NoSP_Prompt_ESC_Key_Close.ToString
        '商品查询窗体默认的排序
        i = i + 1
        Para_Item_name(i) = "商品查询默认的排序_主"
        ' The main sort, secondary sort and sort direction for product search are three separate
        ' entries, each under its own name.
        Para_Item_val(i) = LOC_Str_default_DOC_FIND_Sort_Main.ToString
        i = i + 1
        Para_Item_name(i) = "商品查询默认的排序_次"
        Para_Item_val(i) = LOC_Str_default_DOC_FIND_Sort_Sec.ToString
        i = i + 1
        Para_Item_name(i) = "商品查询默认的排序方向"
        Para_Item_val(i) = LOC_Str_default_DOC_FIND_Sort_Fx.ToString
        '零售出货仓库
        i = i + 1
        Para_Item_name(i) = "前台零售出货仓库"
        Para_Item_val(i) = LOC_Int_QTLS_chck.ToString
        'QTLS功能按钮宽度
        i = i + 1
        Para_Item_name(i) = "前台零售功能按钮宽度"
        Para_Item_val(i) = LOC_Int_Qtls_Fun_Btn_Width.ToString
        'QTLS功能按钮高度
        i = i + 1
        Para_Item_name(i) = "前台零售功能按钮高度"
        Para_Item_val(i) = LOC_Int_Qtls_Fun_Btn_Heigh.ToString
        '触屏模式qtls_功能按钮宽度
        i = i + 1
        Para_Item_name(i) = "前台零售功能按钮触屏模式宽度"
        Para_Item_val(i) = LOC_Int_Qtls_Fun_Btn_TouchScreen_Width.ToString
        '触屏模式qtls_功能按钮高度
        i = i + 1
        Para_Item_name(i) = "前台零售功能按钮触屏模式高度"
        Para_Item_val(i) = LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh.ToString
        '触屏模式qtls_功能按钮字体尺寸
        i = i + 1
        Para_Item_name(i) = "前台零售功能按钮触屏模式字体尺寸"
        Para_Item_val(i) = LOC_Int_Qtls_Fun_Btn_TouchScreen_fontsize.ToString

        '触屏模式qtls_商品按钮宽度
        i = i + 1
        Para_Item_name(i) = "前台零售功能按钮触屏模式商品宽度"
        Para_Item_val(i) = LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Width.ToString
        '触屏模式qtls_商品按钮高度
        i = i + 1
        Para_Item_name(i) = "前台零售功能按钮触屏模式商品高度"
        Para_Item_val(i) = LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Heigh.ToString
        '触屏模式qtls_商品按钮字体尺寸
        i = i + 1
        Para_Item_name(i) = "前台零售功能按钮触屏模式商品字体尺寸"
        Para_Item_val(i) = LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_fontsize.ToString
        '结算方式
        i = i + 1
        ' There are three settlement-method slots for each customer case: non-member, member with
        ' an insufficient balance, and member with enough balance. That makes nine consecutive
        ' entries in total.
        Para_Item_name(i) = "前台零售的结算方式_非会员_1"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_Mode_NoHY_1.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售的结算方式_非会员_2"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_Mode_NoHY_2.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售的结算方式_非会员_3"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_Mode_NoHY_3.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售的结算方式_会员_余额不足_1"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_1.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售的结算方式_会员_余额不足_2"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_2.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售的结算方式_会员_余额不足_3"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_3.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售的结算方式_会员_余额足够_1"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_1.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售的结算方式_会员_余额足够_2"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_2.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售的结算方式_会员_余额足够_3"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_3.ToString


        '前台零售找零方式_会员消费低于指定金额的找零充值到卡
        i = i + 1
        Para_Item_name(i) = "前台零售找零方式_会员消费低于指定金额的找零充值到卡"
        Para_Item_val(i) = LOC_Int_Qtls_ZL_HySale_ToHYK.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售找零方式_会员销售_找零金额"
        ' The change amount is a Single, so the same culture-dependent decimal separator applies
        ' as for the default retail discount.
        Para_Item_val(i) = LOC_Sng_Qtls_ZL_HySale_ZLJe.ToString
        '前台零售结算时允许用户空白金额完成交易
        i = i + 1
        Para_Item_name(i) = "结算时允许空白金额完成交易"
        Para_Item_val(i) = LOC_Int_Qtls_Empty_jywc.ToString


        '机器编号
        i = i + 1
        Para_Item_name(i) = "机器编号"
        Para_Item_val(i) = OC_Curr_jqbh.ToString
        '断网销售系统参数
        i = i + 1
        Para_Item_name(i) = "启用断网销售"
        ' The offline-selling entries read public members of OffLineSale.Mdl_断网销售 directly. That
        ' module's values must be current when this method runs, or stale values are saved.
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Use.ToString
        i = i + 1
        Para_Item_name(i) = "强制进行断网销售"
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Must.ToString

        i = i + 1
        Para_Item_name(i) = "启动软件时自动下载断网资料"
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Down_frequency.ToString

        i = i + 1
        Para_Item_name(i) = "下载断网资料的日期"
        ' The download date is stored as whatever text LOC_Str_Offline_Down_Date already holds; no
        ' date formatting is applied here.
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Str_Offline_Down_Date.ToString


        i = i + 1
        Para_Item_name(i) = "退出时自动启动上传单据操作"
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Upload_Mode_ExitSystem.ToString
        i = i + 1
        Para_Item_name(i) = "间隔时间点前的单据上传"
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Upload_Mode_Sleep.ToString
        i = i + 1
        Para_Item_name(i) = "启动上传单据操作的间隔时间"
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Upload_Mode_Sleep_Time.ToString

        i = i + 1
        Para_Item_name(i) = "断网销售_下载模式"
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Str_Offline_Down_Mode.ToString
        i = i + 1
        Para_Item_name(i) = "断网销售_下载图片"
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Int_Offline_Down_info_pic.ToString
        i = i + 1
        Para_Item_name(i) = "断网销售_下载库存"
        Para_Item_val(i) = OffLineSale.Mdl_断网销售.LOC_Int_Offline_Down_info_kcsl.ToString


        '前台零售找零窗口可以直接录入条形码计算器找零
        i = i + 1
        Para_Item_name(i) = "前台零售找零窗口可以直接录入条形码"
        Para_Item_val(i) = LOC_Int_qtls_ZL_input.ToString
        '声音文件
        i = i + 1
        Para_Item_name(i) = "声音文件_录入商品成功"
        ' The sound file names and the spoken texts that follow are plain strings passed through
        ' ToString, so the Nothing rule above applies to each of them.
        Para_Item_val(i) = Loc_Str_SoundFileName_SP_Input.ToString
        i = i + 1
        Para_Item_name(i) = "声音文件_录入商品失败"
        Para_Item_val(i) = Loc_Str_SoundFileName_SP_NoFind.ToString
        i = i + 1
        Para_Item_name(i) = "声音文件_开钱箱"
        Para_Item_val(i) = Loc_Str_SoundFileName_OpenCash.ToString
        i = i + 1
        Para_Item_name(i) = "声音文件_交易完成"
        Para_Item_val(i) = Loc_Str_SoundFileName_Qtls_Jywc.ToString
        i = i + 1
        Para_Item_name(i) = "使用声音提醒"
        Para_Item_val(i) = Loc_Int_Sound_Use.ToString
        '声音文件所代表的文本
        i = i + 1
        Para_Item_name(i) = "声音文本_录入会员"
        Para_Item_val(i) = Loc_Str_Soundext_Hy_input_hykh.ToString
        i = i + 1
        Para_Item_name(i) = "声音文本_录入会员密码"
        Para_Item_val(i) = Loc_Str_Soundext_Hy_input_pass.ToString
        i = i + 1
        Para_Item_name(i) = "声音文本_会员密码验证失败"
        Para_Item_val(i) = Loc_Str_Soundext_Hy_input_pass_err.ToString
        i = i + 1
        Para_Item_name(i) = "声音文本_会员更改密码_录入新密码"
        Para_Item_val(i) = Loc_Str_Soundext_Hy_chgpass_1th.ToString
        i = i + 1
        Para_Item_name(i) = "声音文本_会员更改密码_再次录入新密码"
        Para_Item_val(i) = Loc_Str_Soundext_Hy_chgpass_2th.ToString
        i = i + 1
        Para_Item_name(i) = "声音文本_会员更改密码_两次比较不相同"
        Para_Item_val(i) = Loc_Str_Soundext_Hy_2th_pass_no_samp.ToString
        i = i + 1
        Para_Item_name(i) = "声音文本_会员更改密码_成功"
        Para_Item_val(i) = Loc_Str_Soundext_Hy_chgpass_success.ToString
        '微信支付宝收款提醒
        i = i + 1
        Para_Item_name(i) = "使用声音微信支付宝收款提醒"
        Para_Item_val(i) = Loc_Int_Sound_wxzfbsk_Use.ToString
        i = i + 1
        Para_Item_name(i) = "声音文本_微信收款"
        Para_Item_val(i) = Loc_Str_Soundext_wxsk.ToString
        i = i + 1
        Para_Item_name(i) = "声音文本_支付宝收款"
        Para_Item_val(i) = Loc_Str_Soundext_zfbsk.ToString
        '微商城提醒
        i = i + 1
        Para_Item_name(i) = "使用声音微商城提醒_新消息"
        Para_Item_val(i) = Loc_Int_Sound_wsc_new_msg.ToString
        '零售打印只限当前门店名称
        i = i + 1
        Para_Item_name(i) = "重复打印小票只限当前门店"
        Para_Item_val(i) = Loc_Int_QTLS_RePrn_OnlyCurStoreName.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售显示库存数量"
        Para_Item_val(i) = LOC_Int_QTLS_Disp_Kcsl.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售黑色背景"
        Para_Item_val(i) = LOC_Int_QtLS_Color_Black.ToString


        i = i + 1
        Para_Item_name(i) = "选择类别自动获取新商品编号"
        Para_Item_val(i) = LOC_Int_Doc_Select_LB_Auto_Get_Spbh.ToString

        '备份方式读取
        i = i + 1
        Para_Item_name(i) = "mdb自动备份"
        ' The automatic backup mode and its interval are stored separately from the earlier 备份方式
        ' entry, under their own names.
        Para_Item_val(i) = LOC_Int_Bak_auto_mode.ToString
        '备份间隔时间
        i = i + 1
        Para_Item_name(i) = "mdb自动备份间隔时间"
        Para_Item_val(i) = LOC_Int_Bak_auto_time.ToString


        '单据录入商品多余一定数量则进行提醒
        i = i + 1
        Para_Item_name(i) = "单据录入商品检索出的商品多于指定数量则进行提醒"
        Para_Item_val(i) = LOC_Int_Find_Doc_Max_Prompt_Num.ToString


        '书库匹配档案
        i = i + 1
        Para_Item_name(i) = "书库匹配档案"
        Para_Item_val(i) = LOC_Int_lib_down_doc.ToString


        '书库匹配进货
        i = i + 1
        Para_Item_name(i) = "书库匹配进货"
        Para_Item_val(i) = LOC_Int_lib_down_jh.ToString

        '书库匹配盘点
        i = i + 1
        Para_Item_name(i) = "书库匹配盘点"
        Para_Item_val(i) = LOC_Int_lib_down_pd.ToString

        '书库匹配批发
        i = i + 1
        Para_Item_name(i) = "书库匹配批发"
        Para_Item_val(i) = LOC_Int_lib_down_pf.ToString

        '书库匹配图书预订
        i = i + 1
        Para_Item_name(i) = "书库匹配图书预订"
        Para_Item_val(i) = LOC_Int_lib_down_sjyd.ToString

        '书库匹配调拨
        i = i + 1
        Para_Item_name(i) = "书库匹配调拨"
        Para_Item_val(i) = LOC_Int_lib_down_db.ToString


        '触屏商品查询时显示最多的商品数
        i = i + 1
        Para_Item_name(i) = "触屏最大显示商品数"
        Para_Item_val(i) = LOC_Int_TouchScreen_Max_Disp_RecNum.ToString

        '触屏模式下是否显示商品单价
        i = i + 1
        Para_Item_name(i) = "触屏商品按钮显示单价"
        Para_Item_val(i) = LOC_Int_TouchScreen_Disp_Spmc_ADD_Dj.ToString

        i = i + 1
        Para_Item_name(i) = "零售单打印机名称"
        Para_Item_val(i) = LOC_Str_prn_lsd_printername.ToString

        i = i + 1
        Para_Item_name(i) = "触屏商品显示方式"
        Para_Item_val(i) = Loc_Int_UcDoc_Disp_Mode.ToString

        i = i + 1
        Para_Item_name(i) = "查找商品优先条形码"
        Para_Item_val(i) = Loc_Int_First_Find_TXM_samp.ToString
        i = i + 1
        Para_Item_name(i) = "默认商品类别"
        Para_Item_val(i) = Loc_Str_Default_SPLB.ToString
        i = i + 1
        Para_Item_name(i) = "打印折扣小数点"
        Para_Item_val(i) = LOC_Str_Prn_Zk_Xsd.ToString

        i = i + 1
        ' This is the second occurrence of this key, written from the same variable as the first,
        ' so the stored value does not change.
        Para_Item_name(i) = "单据录入商品_进货单_显示进货价格信息"
        Para_Item_val(i) = Loc_int_input_jhjg_jhd.ToString

        i = i + 1
        Para_Item_name(i) = "单据录入商品_进货单_显示进货价格_对象"
        Para_Item_val(i) = Loc_Str_input_jhjg_jhd_disp_object.ToString

        i = i + 1
        Para_Item_name(i) = "单据录入商品_进货单_显示进货价格_方式"
        Para_Item_val(i) = Loc_Str_input_jhjg_jhd_disp_mode.ToString

        i = i + 1
        Para_Item_name(i) = "单据录入商品_批发单_显示销售价格信息"
        Para_Item_val(i) = Loc_int_input_xsjg_pfd.ToString

        i = i + 1
        Para_Item_name(i) = "单据录入商品_批发单_显示销售价格_对象"
        Para_Item_val(i) = Loc_Str_input_xsjg_pfd_disp_object.ToString

        i = i + 1
        Para_Item_name(i) = "单据录入商品_批发单_显示销售价格_方式"
        Para_Item_val(i) = Loc_Str_input_xsjg_pfd_disp_mode.ToString

        '双屏启用
        i = i + 1
        Para_Item_name(i) = "双屏启用"
        Para_Item_val(i) = LOC_Int_Screen2_Disp.ToString
        i = i + 1
        Para_Item_name(i) = "双屏空闲切换到显示广告秒数"
        Para_Item_val(i) = LOC_Int_Screen2_formJqToDispGG.ToString
        '广播图片显示间隔
        i = i + 1
        Para_Item_name(i) = "双屏广告图片切换显示间隔秒数"
        Para_Item_val(i) = LOC_Int_Screen2_GGPicDispSPEED.ToString
        '广播图片文件夹
        i = i + 1
        Para_Item_name(i) = "双屏广告图片所在文件夹"
        Para_Item_val(i) = LOC_Str_Screen2_picpath.ToString

        '双屏dgv简洁方式
        i = i + 1
        Para_Item_name(i) = "双屏显示dgv明细的简洁方式"
        Para_Item_val(i) = LOC_Int_Screen2_dgv_dispmode_jj.ToString


        i = i + 1
        Para_Item_name(i) = "业务单据商品找不到提示新增"
        Para_Item_val(i) = LOC_Str_Ywdj_Input_NoFind_NewAdd.ToString


        '双屏图片显示方式
        i = i + 1
        Para_Item_name(i) = "双屏图片显示方式"
        Para_Item_val(i) = LOC_Str_Screen2_Pic_Disp_Mode.ToString

        i = i + 1
        Para_Item_name(i) = "双屏固定图片文件"
        Para_Item_val(i) = LOC_Str_Screen2_Pic_Disp_gz_picfilename.ToString

        i = i + 1
        Para_Item_name(i) = "业务窗口新增商品简洁方式"
        Para_Item_val(i) = LOC_Int_Doc_Yw_NewAdd_Simp.ToString


        '前台零售结算指定方式才开钱箱
        i = i + 1
        Para_Item_name(i) = "前台零售结算指定方式才开钱箱是否启用"
        Para_Item_val(i) = LOC_Int_Qtls_Jsfs_OpenCash_Use.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售结算指定方式才开钱箱_结算方式1"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_OpenCash_1.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售结算指定方式才开钱箱_结算方式2"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_OpenCash_2.ToString

        i = i + 1
        Para_Item_name(i) = "前台零售结算指定方式才开钱箱_结算方式3"
        Para_Item_val(i) = LOC_Str_Qtls_Jsfs_OpenCash_3.ToString

        i = i + 1
        Para_Item_name(i) = "报表起始日期提前天数"
        Para_Item_val(i) = LOC_Int_Report_StartDay_BeforeNum.ToString

        i = i + 1
        Para_Item_name(i) = "支付宝参数设置仅限本机使用"
        Para_Item_val(i) = LOC_Int_Pay_Zfb_para_Only_me.ToString

        i = i + 1
        Para_Item_name(i) = "微信参数设置仅限本机使用"
        Para_Item_val(i) = LOC_Int_Pay_Wx_para_Only_me.ToString


        i = i + 1
        Para_Item_name(i) = "书库下载默认分类"
        Para_Item_val(i) = LOC_Str_booklib_default_splb.ToString

        i = i + 1
        Para_Item_name(i) = "书库下载分类空值设置为默认类别"
        Para_Item_val(i) = LOC_Str_booklib_lb_empty_set_default.ToString

        '固定进分类
        i = i + 1
        Para_Item_name(i) = "书库下载分类固定设置为默认类别"
        Para_Item_val(i) = LOC_Str_booklib_lb_set_local.ToString

        i = i + 1
        Para_Item_name(i) = "书库下载分类无匹配时的处理"
        Para_Item_val(i) = LOC_Str_booklib_lb_no_samp_proc.ToString

        '窗口大小
        i = i + 1
        Para_Item_name(i) = "商品档案窗口尺寸_宽"
        Para_Item_val(i) = LOC_Int_doc_windows_size_width.ToString

        '窗口大小
        i = i + 1
        Para_Item_name(i) = "商品档案窗口尺寸_高"
        Para_Item_val(i) = LOC_Int_doc_windows_size_height.ToString

        '微信小程序_订单管理_单据列表自动更新
        i = i + 1
        Para_Item_name(i) = "Hy_wxxcx_order_list_auto_update"
        ' Values from Hy_wxxcx.mdl_wxxcx_hy_para are saved under names identical to their member
        ' names, so the key text must match what is used when reading them back.
        Para_Item_val(i) = Hy_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_order_list_auto_update.ToString

        '微信小程序_消息中心_消息列表自动更新
        i = i + 1
        Para_Item_name(i) = "Hy_wxxcx_msgcent_list_auto_update"
        Para_Item_val(i) = Hy_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_msgcent_list_auto_update.ToString

        i = i + 1
        Para_Item_name(i) = "Hy_wxxcx_chat_auto_update"
        Para_Item_val(i) = Hy_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_chat_auto_update.ToString

        '打印格式文件
        i = i + 1
        Para_Item_name(i) = "打印格式文件_零售单2"
        Para_Item_val(i) = LOC_Str_PrnFile_2ls.ToString


        i = i + 1
        Para_Item_name(i) = "打印零售单据2"
        Para_Item_val(i) = LOC_Int_prn_2lsdj.ToString

        i = i + 1
        Para_Item_name(i) = "零售单打印机名称2"
        Para_Item_val(i) = LOC_Str_prn_lsd_2printername.ToString

        i = i + 1
        Para_Item_name(i) = "零售单打印份数2"
        Para_Item_val(i) = LOC_Int_prn_lsd_2copyies_Num.ToString

        i = i + 1
        Para_Item_name(i) = "零售单2次打印分类"
        Para_Item_val(i) = LOC_Str_prn_lsd_2print_splb.ToString

        i = i + 1
        Para_Item_name(i) = "LOC_str_zzsy_pic"
        ' This value is read from ZZSY.mdlzzsy. As with the other modules read here, it must be
        ' set before this method runs.
        Para_Item_val(i) = ZZSY.mdlzzsy.LOC_str_zzsy_pic.ToString
        i = i + 1
        Para_Item_name(i) = "LOC_int_qtls_hykh_keep"
        Para_Item_val(i) = LOC_int_qtls_hykh_keep.ToString


        i = i + 1
        Para_Item_name(i) = "LOC_int_uc_input_key_autoenter"
        Para_Item_val(i) = LOC_int_uc_input_key_autoenter.ToString

        '打印格式文件
        i = i + 1
        Para_Item_name(i) = "打印格式文件_表格输出小票"
        Para_Item_val(i) = LOC_Str_PrnFile_dgv.ToString

        ' The Alipay account entry is added only when LOC_Int_Pay_Zfb_para_Only_me is exactly 1.
        ' With any other value no ZFBZH row is updated or inserted, so whatever was stored before
        ' stays in the table.
        If LOC_Int_Pay_Zfb_para_Only_me = 1 Then
            i = i + 1
            Para_Item_name(i) = "ZFBZH"
            Para_Item_val(i) = ZFB_config.Config.sj_Zfbzh.ToString
        End If

        ' The same rule applies to the WeChat sub-merchant id. Because both entries are
        ' conditional, the final count varies by up to two: with both flags at 1 there are two
        ' more entries than with neither.
        If LOC_Int_Pay_Wx_para_Only_me = 1 Then
            i = i + 1
            Para_Item_name(i) = "WXSUBMCHID"
            Para_Item_val(i) = WxPayAPI.WxPayConfig.SUB_MCHID.ToString
        End If

        ' Entries after the two conditional ones may sit one or two places lower in the arrays.
        ' This does not matter because the save matches by name, not by position.
        i = i + 1  '微信小程序修改出单员为业务员
        Para_Item_name(i) = "LOC_Int_wxxcx_pfxsd_zdr_set_ywy"
        Para_Item_val(i) = LOC_Int_wxxcx_pfxsd_zdr_set_ywy.ToString

        '会员卡转的卡里面有的余额写入会员余额而非零余额，为了解决微信已退卡的，重新转的时候买了东西发现扣零余额，所以指定零余额先用
        i = i + 1
        Para_Item_name(i) = "LOC_int_Qtls_th_hyk_no_zero_thd_knye"
        Para_Item_val(i) = LOC_int_Qtls_th_hyk_no_zero_thd_knye.ToString

        i = i + 1
        Para_Item_name(i) = "LOC_int_Qtls_th_hyk_no_zero_thd_knye_check"
        Para_Item_val(i) = LOC_int_Qtls_th_hyk_no_zero_thd_knye_check.ToString

        i = i + 1
        Para_Item_name(i) = "LOC_Int_Screen2_dgv_width_add"
        Para_Item_val(i) = LOC_Int_Screen2_dgv_width_add.ToString
        i = i + 1
        Para_Item_name(i) = "LOC_int_doc_find_dt_save"
        Para_Item_val(i) = LOC_int_doc_find_dt_save.ToString
        i = i + 1
        Para_Item_name(i) = "Loc_int_input_text_no_find_save_text"
        Para_Item_val(i) = Loc_int_input_text_no_find_save_text.ToString
        i = i + 1
        Para_Item_name(i) = "LOC_Str_PrnFile_wsc_order"
        Para_Item_val(i) = LOC_Str_PrnFile_wsc_order.ToString
        i = i + 1
        Para_Item_name(i) = "LOC_Int_spmc_space_as_like"
        Para_Item_val(i) = LOC_Int_spmc_space_as_like.ToString


        ' Para_Item_n records how many entries were filled in this run. The save loop stops there
        ' and ignores anything left in the shared arrays beyond it, such as the two payment
        ' entries from an earlier run when their flags are now off.
        Para_Item_n = i
        ' Only the database phase is inside Try. No transaction is opened here, so an exception on
        ' one entry skips every entry after it, while the entries already written stay written.
        Try
            ' The loop runs from 1 to Para_Item_n inclusive, matching the fill that began at index
            ' 1.
            For n As Integer = 1 To Para_Item_n
                ' A new StringBuilder for each statement keeps text from the previous entry's SQL
                ' out of this one.
                SQLstr = New System.Text.StringBuilder
                ' Single quotes are doubled in both the value and the name so they stay inside the
                ' SQL string literals. For example, the path D:\it's\bak becomes 'D:\it''s\bak'.
                SQLstr.Append("update  [新系统信息] set 值 = '").Append(Replace(Para_Item_val(n), "'", "''")).Append("' where 参数名='").Append(Replace(Para_Item_name(n), "'", "''")).Append("'")
                ' ss is reset to 0 before each call, so a count left over from the previous entry
                ' cannot be taken as a match for this one.
                Dim ss As Integer = 0
                CNsys.RunSql(SQLstr.ToString, ss)
                ' The code treats an ss below 1 as "no row exists for this name" and inserts one.
                ' A newly added setting therefore takes the insert path on its first save and the
                ' update path on later saves.
                If ss < 1 Then


                    SQLstr = New System.Text.StringBuilder
                    ' The insert uses the same quote escaping and is run without checking a result
                    ' count.
                    SQLstr.Append("insert into  [新系统信息] (参数名,值) values ('").Append(Replace(Para_Item_name(n), "'", "''")).Append("','").Append(Replace(Para_Item_val(n), "'", "''")).Append("')")
                    CNsys.RunSql(SQLstr.ToString)

                End If
            Next
        Catch ex As Exception
            ' The error text is shown to the user and the method then returns normally, so the
            ' caller cannot tell from the call itself that saving stopped partway.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Module
