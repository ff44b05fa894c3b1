' Reads every row of the 新系统信息 parameter table into the parallel arrays Para_Item_name and
' Para_Item_val, then turns each named parameter into a module-level setting. A built-in default
' is used when the parameter is missing or its value is NULL. read_gsxx is the only routine here:
' it fills the arrays and Para_Item_n before its first Get_para_val call, then assigns settings in
' a fixed order. Some settings belong to this module and others to OffLineSale, HY_wxxcx, ZZSY and
' the payment configuration classes. A few values are clamped or normalized right after they are
' read. Option Compare Text makes every string = and <> comparison here ignore case. Any exception
' stops the rest of the load and shows a message box, and the reader is closed in Finally.
Option Compare Text
Imports WindowsApplication1.MyVal

Partial Module Mdl_读系统表
    ''' <summary>
    ''' Loads all system parameters in one pass, so it should run before any code that reads the
    ''' LOC_ settings. It works in two phases: it copies the table into the arrays, then resolves
    ''' each setting through Get_para_val and a default. If the load fails partway, every setting
    ''' after the failing line keeps whatever value it held before.
    ''' </summary>
    Public Sub read_gsxx()
        Dim myCmd As New OleDb.OleDbCommand
        ' The reader starts as Nothing so the Finally block can tell whether RunSql ever handed
        ' back a reader before closing it.
        Dim myre As OleDb.OleDbDataReader = Nothing
        Dim str_val As String
        Try
            ' RunSql receives myre and must leave it set to an open reader, because the loop below
            ' calls myre.Read straight away.
            CNsys.RunSql("select 参数名,值 from 新系统信息", myre)
            ' i is not declared in this method, so this shared counter is reset and reused here.
            ' It is incremented before each store, so the rows fill slots 1 to n and slot 0 is
            ' left untouched.
            i = 0
            ' The loop stops when Read returns False. An empty table leaves Para_Item_n at 0, so
            ' every lookup below falls back to its default.
            While myre.Read
                i = i + 1
                ' A row whose 值 is NULL is stored as Con_NotStr, so that parameter gets its
                ' default like a missing one.
                Para_Item_name(i) = CStr(myre("参数名"))
                Para_Item_val(i) = If(IsDBNull(myre("值")), Con_NotStr, CStr(myre("值")))
            End While
            ' Records how many slots hold real rows. For example, 3 rows give Para_Item_n = 3,
            ' filling indexes 1 to 3.
            Para_Item_n = i

            ' Each setting follows the same pattern: look the name up, then keep the text unless
            ' it equals the Con_NotStr marker, in which case use the default. For example, a table
            ' with no 公司名称 row makes LOC_Str_gsmc "示例科技". Because of Option Compare Text, the <>
            ' test against Con_NotStr ignores case.
            str_val = Get_para_val("公司名称")
            LOC_Str_gsmc = IIf(str_val <> Con_NotStr, str_val, "示例科技")

            str_val = Get_para_val("公司地址")
            LOC_Str_gsdz = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("联系人")
            LOC_Str_gslxr = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("电话")
            LOC_Str_gsdh = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("传真")
            LOC_Str_gscz = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("手机")
            LOC_Str_gssj = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("email")
            LOC_Str_gse_mail = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("http")
            LOC_Str_gshttp = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("帐号")
            LOC_Str_gszh = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("税号")
            LOC_Str_gssh = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("开户行")
            LOC_Str_gskhh = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("DbType")
            ' The database type defaults to "access" when the table does not set it.
            LOC_Str_DbType = IIf(str_val <> Con_NotStr, str_val, "access")

            str_val = Get_para_val("数据库路径")
            ' Application.StartupPath is the folder holding the running executable, so an unset
            ' database path points there.
            LOC_Str_dbpath = IIf(str_val <> Con_NotStr, str_val, Application.StartupPath)

            str_val = Get_para_val("备份数据库路径")
            ' An unset backup path falls back to the root of drive C.
            LOC_Str_bakdbpath = IIf(str_val <> Con_NotStr, str_val, "c:\")

            str_val = Get_para_val("SQLServerName")
            LOC_Str_SQLServerName = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("SQLDBname")
            LOC_Str_SQLDBname = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("SQLUsername")
            LOC_Str_SQLUsername = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("SQLPassword")
            LOC_Str_SQLPassword = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("备份方式")
            LOC_Str_bak_mode = IIf(str_val <> Con_NotStr, str_val, "覆盖")

            str_val = Get_para_val("删除早期备份文件")
            ' The numeric flags convert the text with CInt, and Val then turns the Object returned
            ' by IIf into a number for the field. For example, "1" gives 1. Text that CInt cannot
            ' parse raises an exception, which jumps to Catch and skips every later setting.
            LOC_Int_Bak_new_del_flag = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("删除早期备份文件_天数")
            ' When the day count for deleting old backups is unset, it defaults to 30.
            LOC_Int_Bak_new_del_day = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 30))

            str_val = Get_para_val("钱箱")
            LOC_Int_useqx = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("开箱指令")
            LOC_Str_kxzl = IIf(str_val <> Con_NotStr, str_val, "指令1_适用接POS小票打印机")

            str_val = Get_para_val("开箱端口")
            LOC_Str_kxdk = IIf(str_val <> Con_NotStr, str_val, "LPT1")

            str_val = Get_para_val("打印零售单据")
            LOC_Int_prn_lsdj = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("零售单打印份数")
            ' The receipt print copy count defaults to 1 copy.
            LOC_Int_prn_lsd_copyies_Num = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("使用客显")
            ' This branch hands the raw text to Val with no CInt, so it never throws. Val reads
            ' leading digits only: "1x" gives 1 and "x" gives 0.
            LOC_Int_pd_use = Val(IIf(str_val <> Con_NotStr, str_val, 0))

            str_val = Get_para_val("客显类型")
            LOC_Str_pd_type = IIf(str_val <> Con_NotStr, str_val, "单行11位")

            str_val = Get_para_val("客显端口")
            LOC_Str_pd_port = IIf(str_val <> Con_NotStr, str_val, "com1")

            str_val = Get_para_val("客显显示方式")
            LOC_Str_pd_dispmode = IIf(str_val <> Con_NotStr, str_val, "零售时显示每个商品的单价")

            str_val = Get_para_val("服务器密码")
            ' The value stored under 服务器密码 is copied as plain text, or left empty when the row is
            ' missing.
            LOC_Str_reg_num2 = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("首次运行")
            LOC_Int_first_run = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("退货提醒")
            LOC_Int_thtx = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("显示tooltip")
            ' Like the customer-display flag above, this uses Val on the raw text, so a
            ' non-numeric value becomes 0 instead of raising.
            LOC_Int_disptooltip = Val(IIf(str_val <> Con_NotStr, str_val, 1))

            str_val = Get_para_val("默认零售折扣")
            ' The discount is parsed with CSng, so decimal text such as "0.85" is accepted and
            ' missing means 1.
            LOC_Sng_mrlszk = Val(IIf(str_val <> Con_NotStr, CSng(str_val), 1))
            ' Keeps the default retail discount in the range 0 to 1. For example, 1.5 or -0.2
            ' becomes 1, while 0.85 is kept.
            If LOC_Sng_mrlszk < 0 Or LOC_Sng_mrlszk > 1 Then
                LOC_Sng_mrlszk = 1
            End If

            str_val = Get_para_val("默认客户类别")
            LOC_Str_default_kh_lbbh = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("默认供应商类别")
            LOC_Str_default_gys_lbbh = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("查找商品编号")
            LOC_Int_find_sh = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("查找商品编号_匹配模式")
            LOC_Int_find_sh_mode = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("查找品名")
            LOC_Int_find_name = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("查找品名_匹配模式")
            LOC_Int_find_name_mode = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("查找条形码")
            LOC_Int_find_txm = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("查找条形码_匹配模式")
            LOC_Int_find_txm_mode = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("查找名称拼音首字母")
            LOC_Int_find_py = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("查找名称拼音首字母_匹配模式")
            LOC_Int_find_py_mode = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("前台零售跳到数量栏")
            LOC_Int_QTLS_skip_num = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售必须录入零售单号才可以退货")
            LOC_Int_QTLS_TH_LSD = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售允许实收大于累计金额")
            LOC_Int_QTLS_ssje = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("批发进货创建临时文件")
            LOC_Int_pfjh_tempfile = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售后录入会员不影响单价")
            LOC_Int_QTLS_hy_backinput = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("会员生日提醒")
            LOC_Int_Tx_hy_srtx = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("超期未结清提醒")
            LOC_Int_Tx_cqwjq = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("欠款超上限提醒")
            LOC_Int_Tx_qkcsx = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("库存超出下限提醒")
            LOC_Int_Tx_kc_lowtx = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("前台零售不显示零库存商品")
            LOC_Int_QTLS_nodisp_zerokc = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售不显示零库存商品_拆借商品正常显示")
            LOC_Int_QTLS_nodisp_zerokc_cjsp = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售会员卡号查糊查找")
            LOC_Int_QTLS_HYKH_find = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("前台零售会员卡号查糊查找条件")
            ' The default is one string listing the searchable member fields, separated by colons.
            LOC_Int_QTLS_HYKH_find_item = IIf(str_val <> Con_NotStr, str_val, "会员卡号:姓名:拼音字母:证件号:联系电话:手机:联系地址:备注")

            str_val = Get_para_val("前台零售有交易挂起时进行提醒")
            LOC_Int_QTLS_jygq_exit_prompt = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("非销售时开钱箱需要密码验证")
            LOC_Int_QTLS_kx_pass = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("进货批发时显示折扣录入框")
            LOC_Int_JH_PF_disp_input_zk = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("进货批发时显示价格表")
            LOC_Int_JH_PF_disp_jg_msf = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("前台零售商品金额精度")
            LOC_Int_QTLS_spje_jd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("默认的批发结算方式")
            LOC_Str_JSFS_Default_PF = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("默认的采购结算方式")
            LOC_Str_JSFS_Default_JH = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("默认导入导出文件所在的路径")
            LOC_Str_default_File_Path = IIf(str_val <> Con_NotStr, str_val, Application.StartupPath)

            str_val = Get_para_val("单据录入商品_批发单_单价取值")
            Loc_str_input_ZK_pfd = IIf(str_val <> Con_NotStr, str_val, "按客户信息中设定的定价方式")

            str_val = Get_para_val("单据录入商品_进货单_单价取值")
            Loc_str_input_ZK_jhd = IIf(str_val <> Con_NotStr, str_val, "进货价")

            str_val = Get_para_val("单据录入商品_进货单_单价取值_优先取记忆价")
            Loc_int_input_ZK_jhd_YXJY = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("单据录入商品_批发单_折扣录入方式")
            Loc_str_input_zk_input_Mode_pfd = IIf(str_val <> Con_NotStr, str_val, "折扣")
            ' Any value other than "单价" is forced to "折扣", so this field only ever holds those two
            ' strings. For example, a stored "金额" becomes "折扣".
            If Loc_str_input_zk_input_Mode_pfd <> "单价" Then
                Loc_str_input_zk_input_Mode_pfd = "折扣"
            End If

            str_val = Get_para_val("单据录入商品_零售活动_折扣录入方式")
            Loc_str_input_zk_input_Mode_LSHD = IIf(str_val <> Con_NotStr, str_val, "折扣")
            ' This applies the same two-value rule as the wholesale order mode, this time for the
            ' retail promotion input mode.
            If Loc_str_input_zk_input_Mode_LSHD <> "单价" Then
                Loc_str_input_zk_input_Mode_LSHD = "折扣"
            End If

            str_val = Get_para_val("单据录入商品_进货单_折扣录入方式")
            Loc_str_input_zk_input_Mode_jhd = IIf(str_val <> Con_NotStr, str_val, "折扣")
            ' This applies the same two-value rule to the purchase order input mode.
            If Loc_str_input_zk_input_Mode_jhd <> "单价" Then
                Loc_str_input_zk_input_Mode_jhd = "折扣"
            End If

            str_val = Get_para_val("单据录入商品_批发单_退货数超过可退数")
            Loc_int_input_SlUpThSL_Prompt_pfd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("单据录入商品_进货单_退货数超过可退数")
            Loc_int_input_SlUpThSL_Prompt_jhd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("单据录入商品_批发单_录入备注")
            Loc_int_input_bz_pfd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("单据录入商品_进货单_录入备注")
            Loc_int_input_bz_jhd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("单据录入商品_批发单_录入包号")
            Loc_int_input_bzbh_pfd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("单据录入商品_进货单_显示进货价格信息")
            Loc_int_input_jhjg_jhd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("单据录入商品_批发单_显示销售价格信息")
            Loc_int_input_xsjg_pfd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售会员卡号录入方式")
            LOC_Str_Qtls_hykh_input_mode = IIf(str_val <> Con_NotStr, str_val, "手工录入")

            str_val = Get_para_val("前台零售会员卡号录入时间")
            ' Unlike its neighbours, this passes the IIf result straight to the field with no Val
            ' wrapper, after CInt has parsed the text.
            LOC_Int_Qtls_hykh_input_time = IIf(str_val <> Con_NotStr, CInt(str_val), 500)
            ' Values of 1 or less are replaced with 500. For example, 0 or 1 becomes 500, while
            ' 300 is kept.
            If LOC_Int_Qtls_hykh_input_time <= 1 Then
                LOC_Int_Qtls_hykh_input_time = 500
            End If

            str_val = Get_para_val("零售显示会员信息")
            ' The default lists two member fields, separated by a comma.
            Loc_Str_QTLS_Disp_Hyxx = IIf(str_val <> Con_NotStr, str_val, "姓名,会员类别")

            str_val = Get_para_val("零售编号条码空时回车的处理")
            Loc_Str_QTLS_Bhtm_Enter_Proc = IIf(str_val <> Con_NotStr, str_val, "不变")

            str_val = Get_para_val("零售窗口文字")
            Loc_Str_QTLS_Window_Text = IIf(str_val <> Con_NotStr, str_val, "前台零售")

            str_val = Get_para_val("前台零售相同商品合并在一行显示")
            ' Either the raw text or the number 1 is assigned directly, so any conversion happens
            ' at the assignment. There is no Val call here.
            LOC_Int_QTLS_Input_SampSp_HB = IIf(str_val <> Con_NotStr, str_val, 1)

            str_val = Get_para_val("前台零售相同商品合并在一行打印")
            LOC_Int_QTLS_Prn_SampSp_HB = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("打印格式文件_进货单")
            ' The print-format settings hold file names only. Each default is a .frx name chosen
            ' per document type.
            LOC_Str_PrnFile_jh = IIf(str_val <> Con_NotStr, str_val, "打印格式_进货单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_进货退款单")
            LOC_Str_PrnFile_jhtk = IIf(str_val <> Con_NotStr, str_val, "打印格式_进货差价调整单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_进货退货单")
            LOC_Str_PrnFile_jhth = IIf(str_val <> Con_NotStr, str_val, "打印格式_进货退货单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_批发单")
            LOC_Str_PrnFile_pf = IIf(str_val <> Con_NotStr, str_val, "打印格式_批发单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_批发退款单")
            LOC_Str_PrnFile_pftk = IIf(str_val <> Con_NotStr, str_val, "打印格式_销售差价调整单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_批发退货单")
            LOC_Str_PrnFile_pfth = IIf(str_val <> Con_NotStr, str_val, "打印格式_批发退货单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_零售单")
            LOC_Str_PrnFile_ls = IIf(str_val <> Con_NotStr, str_val, "打印格式_零售单_48mm.frx")

            str_val = Get_para_val("打印格式文件_零售退货单")
            LOC_Str_PrnFile_lsth = IIf(str_val <> Con_NotStr, str_val, "打印格式_零售退货单_48mm.frx")

            str_val = Get_para_val("打印格式文件_转仓单")
            LOC_Str_PrnFile_zc = IIf(str_val <> Con_NotStr, str_val, "打印格式_转仓单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_盘点单")
            LOC_Str_PrnFile_pd = IIf(str_val <> Con_NotStr, str_val, "打印格式_盘点单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_报损单")
            LOC_Str_PrnFile_bs = IIf(str_val <> Con_NotStr, str_val, "打印格式_报损单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_报溢单")
            LOC_Str_PrnFile_by = IIf(str_val <> Con_NotStr, str_val, "打印格式_报溢单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_调拨单")
            LOC_Str_PrnFile_db = IIf(str_val <> Con_NotStr, str_val, "打印格式_调拨单_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_出金单")
            LOC_Str_PrnFile_cj = IIf(str_val <> Con_NotStr, str_val, "打印格式_出金_小票.frx")

            str_val = Get_para_val("打印格式文件_入金单")
            LOC_Str_PrnFile_rj = IIf(str_val <> Con_NotStr, str_val, "打印格式_入金_小票.frx")

            str_val = Get_para_val("打印格式文件_会员充值单")
            LOC_Str_PrnFile_hycz = IIf(str_val <> Con_NotStr, str_val, "打印格式_会员充值_小票.frx")

            str_val = Get_para_val("打印格式文件_IC卡充值单")
            LOC_Str_PrnFile_ickcz = IIf(str_val <> Con_NotStr, str_val, "打印格式_IC卡充值_小票.frx")

            str_val = Get_para_val("打印格式文件_商品标签")
            LOC_Str_PrnFile_spbq = IIf(str_val <> Con_NotStr, str_val, "打印格式_标签_纸宽84mm标签25x15mm_每行3个.frx")

            str_val = Get_para_val("打印格式文件_库位标签")
            LOC_Str_PrnFile_kwbq = IIf(str_val <> Con_NotStr, str_val, "打印格式_库位标签_宽30高20_一行一个.frx")

            str_val = Get_para_val("打印格式文件_报表")
            LOC_Str_PrnFile_report = IIf(str_val <> Con_NotStr, str_val, "打印格式_报表_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_其它收入")
            LOC_Str_PrnFile_qtsr = IIf(str_val <> Con_NotStr, str_val, "打印格式_其它收入_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_费用支出")
            LOC_Str_PrnFile_fyzc = IIf(str_val <> Con_NotStr, str_val, "打印格式_费用支出_A4_210x297.frx")

            str_val = Get_para_val("打印格式文件_积分使用")
            LOC_Str_PrnFile_JFUse = IIf(str_val <> Con_NotStr, str_val, "打印格式_积分使用_48mm.frx")

            str_val = Get_para_val("打印格式文件_交班报表")
            LOC_Str_PrnFile_Jbbb = IIf(str_val <> Con_NotStr, str_val, "打印格式_交班报表_48mm.frx")

            str_val = Get_para_val("打印格式文件_客户标签")
            LOC_Str_PrnFile_khbq = IIf(str_val <> Con_NotStr, str_val, "打印格式_客户标签.frx")

            str_val = Get_para_val("打印格式文件_图书预订")
            LOC_Str_PrnFile_sjyd = IIf(str_val <> Con_NotStr, str_val, "打印格式_图书预订.frx")

            str_val = Get_para_val("打印格式文件_预收款单")
            LOC_Str_PrnFile_yskd = IIf(str_val <> Con_NotStr, str_val, "打印格式_预收款单_小票.frx")

            str_val = Get_para_val("打印格式文件_预付款单")
            LOC_Str_PrnFile_yfkd = IIf(str_val <> Con_NotStr, str_val, "打印格式_预付款单_小票.frx")

            str_val = Get_para_val("进入软件后自动打开零售窗口")
            LOC_Int_Auto_Open_LS = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("进入软件后自动打开业务提醒窗口")
            LOC_Int_Auto_Open_ywtx = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("进入软件后自动打开消息中心")
            LOC_Int_Auto_Open_msgcent = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("提示找不到商品的窗口只能按ESC关闭")
            ' Like the merge-display setting, this assigns the raw text or 1 directly, without
            ' Val.
            LOC_Int_NoSP_Prompt_ESC_Key_Close = IIf(str_val <> Con_NotStr, str_val, 1)

            str_val = Get_para_val("商品查询默认的排序_主")
            LOC_Str_default_DOC_FIND_Sort_Main = IIf(str_val <> Con_NotStr, str_val, "品名")

            str_val = Get_para_val("商品查询默认的排序_次")
            LOC_Str_default_DOC_FIND_Sort_Sec = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("商品查询默认的排序方向")
            LOC_Str_default_DOC_FIND_Sort_Fx = IIf(str_val <> Con_NotStr, str_val, "从小到大")
            ' The sort keys are checked only after all three sort settings are read. A main or
            ' secondary key of "书名" is rewritten to "品名", so both names lead to the same sort
            ' column.
            If LOC_Str_default_DOC_FIND_Sort_Main = "书名" Then
                LOC_Str_default_DOC_FIND_Sort_Main = "品名"
            End If
            If LOC_Str_default_DOC_FIND_Sort_Sec = "书名" Then
                LOC_Str_default_DOC_FIND_Sort_Sec = "品名"
            End If

            str_val = Get_para_val("前台零售出货仓库")
            LOC_Int_QTLS_chck = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售功能按钮宽度")
            LOC_Int_Qtls_Fun_Btn_Width = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 70))

            str_val = Get_para_val("前台零售功能按钮高度")
            LOC_Int_Qtls_Fun_Btn_Heigh = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 50))

            str_val = Get_para_val("前台零售功能按钮触屏模式宽度")
            LOC_Int_Qtls_Fun_Btn_TouchScreen_Width = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 100))

            str_val = Get_para_val("前台零售功能按钮触屏模式高度")
            LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 50))

            str_val = Get_para_val("前台零售功能按钮触屏模式字体尺寸")
            LOC_Int_Qtls_Fun_Btn_TouchScreen_fontsize = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 9))

            str_val = Get_para_val("前台零售功能按钮触屏模式商品宽度")
            LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Width = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 180))

            str_val = Get_para_val("前台零售功能按钮触屏模式商品高度")
            LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Heigh = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 70))

            str_val = Get_para_val("前台零售功能按钮触屏模式商品字体尺寸")
            LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_fontsize = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 9))

            str_val = Get_para_val("前台零售的结算方式_非会员_1")
            LOC_Str_Qtls_Jsfs_Mode_NoHY_1 = IIf(str_val <> Con_NotStr, str_val, "现金")

            str_val = Get_para_val("前台零售的结算方式_非会员_2")
            LOC_Str_Qtls_Jsfs_Mode_NoHY_2 = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("前台零售的结算方式_非会员_3")
            LOC_Str_Qtls_Jsfs_Mode_NoHY_3 = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("前台零售的结算方式_会员_余额不足_1")
            LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_1 = IIf(str_val <> Con_NotStr, str_val, "现金")

            str_val = Get_para_val("前台零售的结算方式_会员_余额不足_2")
            LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_2 = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("前台零售的结算方式_会员_余额不足_3")
            LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_3 = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("前台零售的结算方式_会员_余额足够_1")
            LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_1 = IIf(str_val <> Con_NotStr, str_val, "会员卡")

            str_val = Get_para_val("前台零售的结算方式_会员_余额足够_2")
            LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_2 = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("前台零售的结算方式_会员_余额足够_3")
            LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_3 = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("前台零售找零方式_会员消费低于指定金额的找零充值到卡")
            LOC_Int_Qtls_ZL_HySale_ToHYK = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售找零方式_会员销售_找零金额")
            ' CDec parses the change threshold as a decimal, and Val then stores it as a number. A
            ' missing value gives 1.
            LOC_Sng_Qtls_ZL_HySale_ZLJe = Val(IIf(str_val <> Con_NotStr, CDec(str_val), 1))

            str_val = Get_para_val("结算时允许空白金额完成交易")
            LOC_Int_Qtls_Empty_jywc = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("机器编号")
            ' The machine number defaults to "01" and is kept as text, so leading zeros survive.
            OC_Curr_jqbh = IIf(str_val <> Con_NotStr, str_val, "01")

            str_val = Get_para_val("启用断网销售")
            ' These offline-sale settings are written into fields of OffLineSale.Mdl_断网销售, not
            ' this module, and Set_OffLine_Info at the end runs after all of them are set.
            OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Use = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("强制进行断网销售")
            OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Must = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("启动软件时自动下载断网资料")
            OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Down_frequency = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("下载断网资料的日期")
            ' When no download date is stored, the default is OC_Min_Date formatted as yyyy-MM-dd.
            OffLineSale.Mdl_断网销售.LOC_Str_Offline_Down_Date = IIf(str_val <> Con_NotStr, str_val, OC_Min_Date.ToString("yyyy-MM-dd"))
            ' A stored value that IsDate rejects, such as "abc", is replaced with the same
            ' OC_Min_Date string, so this field always holds text that parses as a date.
            If Not IsDate(OffLineSale.Mdl_断网销售.LOC_Str_Offline_Down_Date) Then
                OffLineSale.Mdl_断网销售.LOC_Str_Offline_Down_Date = OC_Min_Date.ToString("yyyy-MM-dd")
            End If

            str_val = Get_para_val("退出时自动启动上传单据操作")
            OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Upload_Mode_ExitSystem = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("间隔时间点前的单据上传")
            OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Upload_Mode_Sleep = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))
            ' The value just read is replaced by 0, so this setting ends up 0 whatever the table
            ' holds. The lookup above still runs, so non-numeric text there still raises.
            OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Upload_Mode_Sleep = 0

            str_val = Get_para_val("启动上传单据操作的间隔时间")
            ' The upload interval defaults to 10 when it is unset.
            OffLineSale.Mdl_断网销售.LOC_Int_OffLineSale_Upload_Mode_Sleep_Time = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 10))

            str_val = Get_para_val("断网销售_下载模式")
            OffLineSale.Mdl_断网销售.LOC_Str_Offline_Down_Mode = IIf(str_val <> Con_NotStr, str_val, "增量")

            str_val = Get_para_val("断网销售_下载图片")
            OffLineSale.Mdl_断网销售.LOC_Int_Offline_Down_info_pic = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("断网销售_下载库存")
            OffLineSale.Mdl_断网销售.LOC_Int_Offline_Down_info_kcsl = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("前台零售找零窗口可以直接录入条形码")
            LOC_Int_qtls_ZL_input = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("声音文件_录入商品成功")
            Loc_Str_SoundFileName_SP_Input = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("声音文件_录入商品失败")
            Loc_Str_SoundFileName_SP_NoFind = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("声音文件_开钱箱")
            Loc_Str_SoundFileName_OpenCash = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("声音文件_交易完成")
            Loc_Str_SoundFileName_Qtls_Jywc = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("使用声音提醒")
            Loc_Int_Sound_Use = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("声音文本_录入会员")
            Loc_Str_Soundext_Hy_input_hykh = IIf(str_val <> Con_NotStr, str_val, "请输入会员卡号")

            str_val = Get_para_val("声音文本_录入会员密码")
            Loc_Str_Soundext_Hy_input_pass = IIf(str_val <> Con_NotStr, str_val, "请输入密码")

            str_val = Get_para_val("声音文本_会员密码验证失败")
            Loc_Str_Soundext_Hy_input_pass_err = IIf(str_val <> Con_NotStr, str_val, "密码验证失败")

            str_val = Get_para_val("声音文本_会员更改密码_录入新密码")
            Loc_Str_Soundext_Hy_chgpass_1th = IIf(str_val <> Con_NotStr, str_val, "请录入新密码")

            str_val = Get_para_val("声音文本_会员更改密码_再次录入新密码")
            Loc_Str_Soundext_Hy_chgpass_2th = IIf(str_val <> Con_NotStr, str_val, "请再次录入新密码")

            str_val = Get_para_val("声音文本_会员更改密码_两次比较不相同")
            Loc_Str_Soundext_Hy_2th_pass_no_samp = IIf(str_val <> Con_NotStr, str_val, "两次录入的密码不同 请确认")

            str_val = Get_para_val("声音文本_会员更改密码_成功")
            Loc_Str_Soundext_Hy_chgpass_success = IIf(str_val <> Con_NotStr, str_val, "密码更改成功")

            str_val = Get_para_val("使用声音微信支付宝收款提醒")
            Loc_Int_Sound_wxzfbsk_Use = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("声音文本_微信收款")
            ' The default voice text contains the literal {金额} token. This method stores it
            ' unchanged.
            Loc_Str_Soundext_wxsk = IIf(str_val <> Con_NotStr, str_val, "微信收款{金额}元")

            str_val = Get_para_val("声音文本_支付宝收款")
            Loc_Str_Soundext_zfbsk = IIf(str_val <> Con_NotStr, str_val, "支付宝收款{金额}元")

            str_val = Get_para_val("使用声音微商城提醒_新消息")
            Loc_Int_Sound_wsc_new_msg = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("重复打印小票只限当前门店")
            Loc_Int_QTLS_RePrn_OnlyCurStoreName = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售显示库存数量")
            LOC_Int_QTLS_Disp_Kcsl = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("前台零售黑色背景")
            LOC_Int_QtLS_Color_Black = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("选择类别自动获取新商品编号")
            LOC_Int_Doc_Select_LB_Auto_Get_Spbh = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("mdb自动备份")
            LOC_Int_Bak_auto_mode = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("mdb自动备份间隔时间")
            ' The interval for automatic mdb backups defaults to 360.
            LOC_Int_Bak_auto_time = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 360))

            str_val = Get_para_val("单据录入商品检索出的商品多于指定数量则进行提醒")
            LOC_Int_Find_Doc_Max_Prompt_Num = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 100))

            str_val = Get_para_val("书库匹配档案")
            LOC_Int_lib_down_doc = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("书库匹配进货")
            LOC_Int_lib_down_jh = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("书库匹配盘点")
            LOC_Int_lib_down_pd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("书库匹配批发")
            LOC_Int_lib_down_pf = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("书库匹配图书预订")
            LOC_Int_lib_down_sjyd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("书库匹配调拨")
            LOC_Int_lib_down_db = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("触屏最大显示商品数")
            LOC_Int_TouchScreen_Max_Disp_RecNum = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 200))
            ' Keeps the touch-screen item count between 10 and 500. For example, 5 becomes 10 and
            ' 800 becomes 500, while the default of 200 is kept.
            If LOC_Int_TouchScreen_Max_Disp_RecNum < 10 Then LOC_Int_TouchScreen_Max_Disp_RecNum = 10
            If LOC_Int_TouchScreen_Max_Disp_RecNum > 500 Then LOC_Int_TouchScreen_Max_Disp_RecNum = 500

            str_val = Get_para_val("触屏商品按钮显示单价")
            LOC_Int_TouchScreen_Disp_Spmc_ADD_Dj = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("零售单打印机名称")
            LOC_Str_prn_lsd_printername = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("触屏商品显示方式")
            Loc_Int_UcDoc_Disp_Mode = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("查找商品优先条形码")
            Loc_Int_First_Find_TXM_samp = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("默认商品类别")
            Loc_Str_Default_SPLB = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("打印折扣小数点")
            LOC_Str_Prn_Zk_Xsd = IIf(str_val <> Con_NotStr, str_val, "0.00")

            ' This is the same key as the earlier read into Loc_int_input_jhjg_jhd, now with a
            ' default of 1. This later assignment is the one that remains, so a missing key ends
            ' as 1, not 0.
            str_val = Get_para_val("单据录入商品_进货单_显示进货价格信息")
            Loc_int_input_jhjg_jhd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("单据录入商品_进货单_显示进货价格_对象")
            Loc_Str_input_jhjg_jhd_disp_object = IIf(str_val <> Con_NotStr, str_val, "所有")

            str_val = Get_para_val("单据录入商品_进货单_显示进货价格_方式")
            Loc_Str_input_jhjg_jhd_disp_mode = IIf(str_val <> Con_NotStr, str_val, "汇总")

            ' This repeats the earlier read into Loc_int_input_xsjg_pfd with a default of 1. Since
            ' it runs later, it decides the final value.
            str_val = Get_para_val("单据录入商品_批发单_显示销售价格信息")
            Loc_int_input_xsjg_pfd = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("单据录入商品_批发单_显示销售价格_对象")
            Loc_Str_input_xsjg_pfd_disp_object = IIf(str_val <> Con_NotStr, str_val, "所有")

            str_val = Get_para_val("单据录入商品_批发单_显示销售价格_方式")
            Loc_Str_input_xsjg_pfd_disp_mode = IIf(str_val <> Con_NotStr, str_val, "汇总")

            str_val = Get_para_val("双屏启用")
            LOC_Int_Screen2_Disp = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("双屏空闲切换到显示广告秒数")
            LOC_Int_Screen2_formJqToDispGG = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 3))

            str_val = Get_para_val("双屏广告图片切换显示间隔秒数")
            LOC_Int_Screen2_GGPicDispSPEED = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 3))

            str_val = Get_para_val("双屏广告图片所在文件夹")
            LOC_Str_Screen2_picpath = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("双屏显示dgv明细的简洁方式")
            LOC_Int_Screen2_dgv_dispmode_jj = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("业务单据商品找不到提示新增")
            ' The default is built by joining the purchase-order and stock-count members of
            ' Mdl_全局变量.YwDj_Type with a comma into one string.
            LOC_Str_Ywdj_Input_NoFind_NewAdd = IIf(str_val <> Con_NotStr, str_val, Mdl_全局变量.YwDj_Type.Jh_zsd & "," & Mdl_全局变量.YwDj_Type.Pd_zsd)

            str_val = Get_para_val("双屏图片显示方式")
            LOC_Str_Screen2_Pic_Disp_Mode = IIf(str_val <> Con_NotStr, str_val, "动态")

            str_val = Get_para_val("双屏固定图片文件")
            LOC_Str_Screen2_Pic_Disp_gz_picfilename = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("业务窗口新增商品简洁方式")
            LOC_Int_Doc_Yw_NewAdd_Simp = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("单据录入商品_进货单_预订商品到货提醒")
            Loc_int_input_jh_sjyd_tx = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("前台零售结算指定方式才开钱箱是否启用")
            ' The first flag switches this cash-drawer rule on. The three method names that follow
            ' default to "现金" and two empty slots.
            LOC_Int_Qtls_Jsfs_OpenCash_Use = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))
            str_val = Get_para_val("前台零售结算指定方式才开钱箱_结算方式1")
            LOC_Str_Qtls_Jsfs_OpenCash_1 = IIf(str_val <> Con_NotStr, str_val, "现金")
            str_val = Get_para_val("前台零售结算指定方式才开钱箱_结算方式2")
            LOC_Str_Qtls_Jsfs_OpenCash_2 = IIf(str_val <> Con_NotStr, str_val, "")
            str_val = Get_para_val("前台零售结算指定方式才开钱箱_结算方式3")
            LOC_Str_Qtls_Jsfs_OpenCash_3 = IIf(str_val <> Con_NotStr, str_val, "")


            str_val = Get_para_val("报表起始日期提前天数")
            LOC_Int_Report_StartDay_BeforeNum = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("支付宝参数设置仅限本机使用")
            LOC_Int_Pay_Zfb_para_Only_me = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("微信参数设置仅限本机使用")
            LOC_Int_Pay_Wx_para_Only_me = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("书库下载默认分类")
            LOC_Str_booklib_default_splb = IIf(str_val <> Con_NotStr, str_val, "远程下载")

            str_val = Get_para_val("书库下载分类空值设置为默认类别")
            ' These two book-library options are stored as the strings "1" and "0", not as
            ' numbers.
            LOC_Str_booklib_lb_empty_set_default = IIf(str_val <> Con_NotStr, str_val, "1")

            str_val = Get_para_val("书库下载分类固定设置为默认类别")
            LOC_Str_booklib_lb_set_local = IIf(str_val <> Con_NotStr, str_val, "0")

            str_val = Get_para_val("书库下载分类无匹配时的处理")
            LOC_Str_booklib_lb_no_samp_proc = IIf(str_val <> Con_NotStr, str_val, "newadd")

            str_val = Get_para_val("商品档案窗口尺寸_宽")
            ' An unset window width or height stays 0.
            LOC_Int_doc_windows_size_width = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("商品档案窗口尺寸_高")
            LOC_Int_doc_windows_size_height = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("Hy_wxxcx_order_list_auto_update")
            ' Refresh counts of 0 or below revert to their defaults: 100 for the order list, 50
            ' for the message list and 60 for chat. For example, -5 becomes 100.
            HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_order_list_auto_update = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 100))
            If HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_order_list_auto_update <= 0 Then
                HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_order_list_auto_update = 100
            End If

            str_val = Get_para_val("Hy_wxxcx_msgcent_list_auto_update")
            HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_msgcent_list_auto_update = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 50))
            If HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_msgcent_list_auto_update <= 0 Then
                HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_msgcent_list_auto_update = 50
            End If

            str_val = Get_para_val("Hy_wxxcx_chat_auto_update")
            HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_chat_auto_update = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 60))
            If HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_chat_auto_update <= 0 Then
                HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_chat_auto_update = 60
            End If

            str_val = Get_para_val("打印格式文件_零售单2")
            ' The second retail print-format setting has its own default file name, independent of
            ' the first receipt format.
            LOC_Str_PrnFile_2ls = IIf(str_val <> Con_NotStr, str_val, "打印格式_零售单 _2次打印标签_宽40高30_单列.frx")

            str_val = Get_para_val("打印零售单据2")
            LOC_Int_prn_2lsdj = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))
            str_val = Get_para_val("零售单打印机名称2")
            LOC_Str_prn_lsd_2printername = IIf(str_val <> Con_NotStr, str_val, "")
            str_val = Get_para_val("零售单打印份数2")
            LOC_Int_prn_lsd_2copyies_Num = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))
            str_val = Get_para_val("零售单2次打印分类")
            ' When unset, the category filter for the second receipt print is the marker text
            ' "::所有商品::".
            LOC_Str_prn_lsd_2print_splb = IIf(str_val <> Con_NotStr, str_val, "::所有商品::")

            str_val = Get_para_val("LOC_str_zzsy_pic")
            ' This value is written into ZZSY.mdlzzsy, not into this module.
            ZZSY.mdlzzsy.LOC_str_zzsy_pic = IIf(str_val <> Con_NotStr, str_val, "")

            str_val = Get_para_val("LOC_int_qtls_hykh_keep")
            LOC_int_qtls_hykh_keep = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("LOC_int_uc_input_key_autoenter")
            LOC_int_uc_input_key_autoenter = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("LOC_Int_wxxcx_pfxsd_zdr_set_ywy")
            LOC_Int_wxxcx_pfxsd_zdr_set_ywy = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("打印格式文件_表格输出小票")
            LOC_Str_PrnFile_dgv = IIf(str_val <> Con_NotStr, str_val, "打印格式_表格打印小票_宽48mm_无限页长.frx")

            str_val = Get_para_val("LOC_int_Qtls_th_hyk_no_zero_thd_knye")
            LOC_int_Qtls_th_hyk_no_zero_thd_knye = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))
            str_val = Get_para_val("LOC_int_Qtls_th_hyk_no_zero_thd_knye_check")
            LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 1))

            str_val = Get_para_val("LOC_Int_Screen2_dgv_width_add")
            LOC_Int_Screen2_dgv_width_add = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("LOC_int_doc_find_dt_save")
            LOC_int_doc_find_dt_save = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("Loc_int_input_text_no_find_save_text")
            Loc_int_input_text_no_find_save_text = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            str_val = Get_para_val("LOC_Str_PrnFile_wsc_order")
            LOC_Str_PrnFile_wsc_order = IIf(str_val <> Con_NotStr, str_val, "打印格式_商城订单.frx")

            str_val = Get_para_val("LOC_Int_spmc_space_as_like")
            LOC_Int_spmc_space_as_like = Val(IIf(str_val <> Con_NotStr, CInt(str_val), 0))

            ' ZFBZH is looked up only when the local-only Alipay flag read earlier equals 1, so
            ' that flag must be loaded before this block.
            If LOC_Int_Pay_Zfb_para_Only_me = 1 Then
                str_val = Get_para_val("ZFBZH")
                ZFB_config.Config.sj_Zfbzh = IIf(str_val <> Con_NotStr, str_val, "")
                ' The account just read is passed, together with Class_ocean.SOFTID, to
                ' zfbzf_read_para.
                Class_ocean.zfbzf_read_para(Class_ocean.SOFTID, ZFB_config.Config.sj_Zfbzh)
            End If

            ' WXSUBMCHID is read only when the local-only WeChat flag equals 1.
            If LOC_Int_Pay_Wx_para_Only_me = 1 Then
                str_val = Get_para_val("WXSUBMCHID")
                WxPayAPI.WxPayConfig.SUB_MCHID = IIf(str_val <> Con_NotStr, str_val, "")
                ' The sub-merchant ID, just stored in WxPayConfig.SUB_MCHID, is passed with SOFTID
                ' to wxzf_read_para.
                Class_ocean.wxzf_read_para(Class_ocean.SOFTID, WxPayAPI.WxPayConfig.SUB_MCHID)
            End If

            ' This runs last, after every offline-sale field above is assigned. Both branches pass
            ' the same value that Cur_OffLine_State_Flag holds.
            If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag Then
                OffLineSale.Mdl_断网销售.Set_OffLine_Info(True)
            Else
                OffLineSale.Mdl_断网销售.Set_OffLine_Info(False)
            End If
        Catch ex As Exception
            ' Any failure, including a CInt or CSng parse error, shows a critical message and ends
            ' the load. Settings not yet reached keep their previous values.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed whether or not loading succeeded. The Nothing test covers the
            ' case where RunSql failed before supplying one.
            If Not IsNothing(myre) Then
                myre.Close()
            End If
        End Try
    End Sub
End Module
