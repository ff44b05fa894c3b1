' Holds the program's shared state as public module fields: flags, format patterns, setting
' defaults, and structures whose fields or constants are read by name. Members of a Module are
' shared and need no qualifier, so every form reads and writes one single copy, and a value set in
' one place is seen everywhere until it is overwritten. Field initializers run once, top to
' bottom, when the module is first accessed, so a field may use only values declared above it.
' Option Compare Text makes string comparisons written in this file case-insensitive; it does not
' change comparisons in other files that read these strings.
Option Compare Text

Module Mdl_全局变量
    '管理员权限标记
    Public Admin_Flag As Boolean = False
    ''' <summary>
    ''' Six public one-character strings. They are set at initialization and stay mutable, so any
    ''' code can reassign them later.
    ''' </summary>
    Public oc_text_y As String = "洋"
    Public oc_text_5 As String = "5"
    Public oc_text_9 As String = "9"
    Public oc_text_r As String = "软"
    Public oc_text_0 As String = "0"
    Public oc_text_7 As String = "7"

    ''' <summary>
    ''' One DataTable is created at initialization and shared by reference. Any grid or variable
    ''' that is given this field works on the same table, so clearing its rows affects every holder.
    ''' Assigning a new table to the field does not update references that were taken earlier.
    ''' </summary>
    Public doc_find_dt As New DataTable
    ''' <summary>
    ''' -1 lies outside the zero-based row index range, so it means no row is recorded. Check for it
    ''' before using it to index rows.
    ''' </summary>
    Public doc_find_rowIndex As Integer = -1
    '添加在单据选择列表中的节点（树状控件）
    Public doc_find_tree_width As Integer = -1
    Public doc_find_tree_expand_nodes_num As Integer = -1
    ''' <summary>
    ''' The array is not allocated (Nothing), so reading Length or indexing it fails until a caller
    ''' assigns or ReDims it. A null check must come first.
    ''' </summary>
    Public doc_find_tree_expand_nodes_name() As String = Nothing
    Public doc_find_tree_top_node_name As String = ""

    ''' <summary>
    ''' The four window geometry fields all start at -1, which marks that no position or size has
    ''' been stored yet.
    ''' </summary>
    Public doc_find_window_postion_x As Integer = -1
    Public doc_find_window_postion_y As Integer = -1
    Public doc_find_window_width As Integer = -1
    Public doc_find_window_heigh As Integer = -1

    '标记在关闭单据选择时候，是否保存分组排序的注册表项
    '1为保存，0为不保存
    Public LOC_int_doc_find_dt_save As Integer = 0

    ''' <summary>
    ''' Because this field is a structure, reading it into a local makes a copy, and changing the
    ''' copy leaves the global unchanged. Assigning a member directly through the field, such as
    ''' Zc_rec_nojs.djbh = x, changes the global in place.
    ''' </summary>
    Public Zc_rec_nojs As _Zc_rec_nojs     '购物篮中已到货及不到货的记录。
    ''' <summary>
    ''' Value type. Until assigned, its String fields are Nothing, its Decimal fields are 0, and its
    ''' Boolean fields are False.
    ''' </summary>
    Public Structure _Zc_rec_nojs
        Public djbh As String
        Public bkid As Int64
        Public ZCSL As Decimal
        ''' <summary>
        ''' Each Decimal amount here sits next to a Boolean. Decimal defaults to 0, so only the
        ''' Boolean can tell an amount that was never set from an entered zero.
        ''' </summary>
        Public recsl_Flag As Boolean
        Public recsl As Decimal
        Public recsj_text As String
        Public recbz As String
        Public nojssl_Flag As Boolean
        Public nojssl As Decimal
        Public nojssj_text As String
        Public nojsbz As String
        Public RecNojs_Gh As String
    End Structure

    '各页面返回（交互）的商品单价、数量、折扣
    Public Ret_Input_Val() As _Ret_Input_Val
    '用于录入数据时，保存交易窗口中的值（单价、折扣）
    Public Ret_Input_Val_TempSave As _Ret_Input_Val
    ''' <summary>
    ''' Dim inside a Structure declares Public fields, so every member of this type can be read and
    ''' written from other files.
    ''' </summary>
    Public Structure _Ret_Input_Val
        ''' <summary>
        ''' The array at the declaration above is Nothing until it is sized. After a ReDim, each
        ''' element starts with all fields at their defaults (0 or Nothing).
        ''' </summary>
        Dim Bkid As Int64
        Dim sl As Decimal
        Dim Dj As Decimal

        '折扣
        Dim Zk As Decimal

        '标注信息
        Dim Bz As String
        Dim Bzbh As String

        '盘点数量
        Dim PdqSL As Decimal
        '已售数量
        Dim Already_Sale_Num As Decimal
        ''' <summary>
        ''' Sou_Text and the other Strings without an initializer start as Nothing. Calling a method
        ''' on them before assignment fails.
        ''' </summary>
        Dim Sou_Text As String

        '活动类型
        Dim HDname As String
        Dim HDtype As String

        '退货时间,以备预订时，可选择参考日期来修改单价，不使用最新的价格。
        Dim Thrq As String

        '录入时候的退货数量,以备退货提货时，数量超出提示
        Dim thsl As Decimal

        '录入时候的收货入库时间，因为可以修改收货时间，以备出货时候判断哪个早当成成本。
        Dim thsjrq As String
    End Structure

    ''' <summary>
    ''' 记录软件打开的门店名称
    ''' </summary>
    Public OC_Curr_StoreName As String
    ''' <summary>
    ''' 记录软件打开的门店编号
    ''' </summary>
    Public OC_Curr_StoreBh As String
    ''' <summary>
    ''' This field has no initializer and starts as Nothing, while OC_Curr_Gh below starts as "". A
    ''' VB = "" comparison treats both alike, but .Length or .Trim on Nothing throws.
    ''' </summary>
    Public OC_Curr_jqbh As String

    ''' <summary>
    ''' An Int32 field with no initializer starts at 0.
    ''' </summary>
    Public LOC_Int_NoSP_Prompt_ESC_Key_Close As Int32

    ''' <summary>
    ''' Application.StartupPath is read once, when the module initializes. Later changes to the
    ''' working directory do not affect this value.
    ''' </summary>
    Public LOC_Str_default_File_Path As String = Application.StartupPath

    Public OC_Curr_Gh As String = ""
    ''' <summary>
    ''' This array is Nothing until assigned, like doc_find_tree_expand_nodes_name, so test for
    ''' Nothing before you loop over it.
    ''' </summary>
    Public OC_Curr_Gh_Qx() As String = Nothing

    ''' <summary>
    ''' The four warehouse defaults and the two settlement defaults below all start as empty
    ''' strings, not Nothing.
    ''' </summary>
    Public OC_Curr_CK_Default_LS As String = ""
    Public OC_Curr_CK_Default_PF As String = ""
    Public OC_Curr_CK_Default_JH As String = ""
    Public OC_Curr_CK_Default_ZJ As String = ""
    Public LOC_Str_JSFS_Default_PF As String = ""
    Public LOC_Str_JSFS_Default_JH As String = ""

    ''' <summary>
    ''' Four fixed decimals: 0.85D formats as "0.8500".
    ''' </summary>
    Public OC_format_ZK_Xsd As String = "0.0000"
    ''' <summary>
    ''' Two decimals with rounding: 0.855D formats as "0.86".
    ''' </summary>
    Public OC_format_ZK_Xsd_PrnPos As String = "0.00"
    ''' <summary>
    ''' The % specifier multiplies by 100: 0.855D formats as "85.50%".
    ''' </summary>
    Public OC_format_ZK_Xsd_Per As String = "0.00%"
    ''' <summary>
    ''' HH is the 24-hour clock, so 2:05:09 PM formats as "14:05:09".
    ''' </summary>
    Public OC_format_Time As String = "HH:mm:ss"
    ''' <summary>
    ''' A moment at 9:03:07 AM on the 5th of March in year Y formats as "Y-03-05 09:03:07". The zero
    ''' padding gives fixed-width text that sorts in time order.
    ''' </summary>
    Public OC_format_DateTime As String = "yyyy-MM-dd HH:mm:ss"
    Public OC_format_Date As String = "yyyy-MM-dd"
    ''' <summary>
    ''' Year and month only: the same moment formats as "Y-03".
    ''' </summary>
    Public OC_format_yyyy_MM As String = "yyyy-MM"
    ''' <summary>
    ''' No year: the moment above formats as "03-05 09:03".
    ''' </summary>
    Public OC_format_DT_MMddHHmm As String = "MM-dd HH:mm"
    ''' <summary>
    ''' # drops trailing zeros, keeping at most four decimals: 2.50 gives "2.5", 3 gives "3", and
    ''' 1.23456 gives "1.2346".
    ''' </summary>
    Public OC_format_Num As String = "0.####"
    ''' <summary>
    ''' Pads to at least five digits: 42 gives "00042". Longer numbers are not cut, so 123456 stays
    ''' "123456".
    ''' </summary>
    Public OC_format_Lsh As String = "00000"

    'used_for_soft_close_process
    Public Close_Window_Prompt_Flag As Boolean = True

    'Close_Window_Soft_User_GMSG
    Public Soft_User_GMSG_Flag As Boolean = False

    ''' <summary>
    ''' Every field is a String and starts as Nothing, so each one must be assigned before it is
    ''' read. The single instance is the field declared after the structure.
    ''' </summary>
    Public Structure _YwDj_Type
        Public Bs_zsd As String
        Public Bs_ydd As String
        Public By_zsd As String
        Public By_ydd As String

        Public Pd_zsd As String
        Public Pd_ydd As String
        Public Zc_zsd As String
        Public Zc_ydd As String

        ''' <summary>
        ''' 进货函定订单
        ''' </summary>
        Public jh_cjtzd As String
        Public Jh_zsd As String
        Public Jh_ydd As String
        ''' <summary>
        ''' 批发函定订单
        ''' </summary>
        Public Pf_cjtzd As String
        Public Pf_zsd As String
        Public Pf_ydd As String

        ''' <summary>
        ''' 零售单
        ''' </summary>
        Public Lsd As String

        ''' <summary>
        ''' 零售退货单
        ''' </summary>
        Public Lsthd As String

        Public Skd As String
        Public Yskd As String
        Public Fkd As String
        Public Yfkd As String
        Public Hycz As String
        Public Cj As String
        Public Rj As String
        Public Qtsr As String
        Public Fyzc As String
        Public Qcjz As String
        Public Use_Ysje As String
        Public Ysje As String
        Public Use_Yfje As String
        Public Yfje As String
        Public Db_zsd As String
        Public Db_ydd As String
        Public Zj As String
        Public Sjyd As String
        Public ICcz As String
        Public PT As String
        Public Dj_hd As String
    End Structure
    ''' <summary>
    ''' Because this is a field, code can assign members in place, for example YwDj_Type.Lsd =
    ''' value. Going through a property or a local copy would change only a copy.
    ''' </summary>
    Public YwDj_Type As _YwDj_Type

    ''' <summary>
    ''' The structure holds only String fields. Its one instance is the next field, and it follows
    ''' the same copy rules as YwDj_Type.
    ''' </summary>
    Public Structure _YwDj_DwType
        Public Qtsr As String
        Public Lsd As String
        Public Kh As String
        Public Qcjz As String
        Public Fyzc As String
        Public Gys As String
        Public ZJ_hy As String
        Public ZJ_sk As String
        Public Gs As String
    End Structure
    Public YwDj_DwType As _YwDj_DwType

    ''' <summary>
    ''' Two String fields, with one shared instance declared right after the structure.
    ''' </summary>
    Public Structure _YwDj_Zt
        Public YXDJ As String
        Public ZFDJ As String
    End Structure
    Public YwDj_Zt As _YwDj_Zt

    ''' <summary>
    ''' Seven String fields, all Nothing until assigned. They are read through the LSHD instance.
    ''' </summary>
    Public Structure _LSHD
        Public DPZK As String
        Public KBXS As String
        Public MJJE As String
        Public MJZK As String
        Public GSPZSP As String
        ''' <summary>
        ''' 任选商品折扣
        ''' </summary>
        Public RXSPZH As String
        ''' <summary>
        ''' 固定总金额、固定总折扣
        ''' </summary>
        Public GDZHXS As String
    End Structure
    Public LSHD As _LSHD

    ''' <summary>
    ''' Four String fields, read through the HD_time_type instance.
    ''' </summary>
    Public Structure _HD_time_type
        Public sjfw As String
        Public day As String
        Public week As String
        Public month As String
    End Structure
    Public HD_time_type As _HD_time_type

    ''' <summary>
    ''' Holds only Const members. Constants are implicitly Shared, so they are read through the type
    ''' name, and no instance field is declared.
    ''' </summary>
    Public Structure _Thjd
        ''' <summary>
        ''' The three constants hold three distinct texts, so two of them never compare equal.
        ''' </summary>
        Const wait As String = "待提货"
        Const bfth As String = "部分提货"
        Const wc As String = "已提货"
    End Structure

    '这些参数的使用，应先进行判断是否已使用了申请号。
    '系统运行时，加载的那个，将可能是使用其它申请号的参数。
    '解决办法，系统初始，将申请号、使用口令是否正确，保存起来，
    '系统运行中，使用系统使用时，进行读取
    Public LOC_Str_gsmc As String
    ''' <summary>
    ''' The company fields in this group have no initializer and stay Nothing until loaded. The
    ''' comment above says when they should be read.
    ''' </summary>
    Public LOC_Str_gsdz As String
    Public LOC_Str_gslxr As String
    Public LOC_Str_gsdh As String
    Public LOC_Str_gscz As String
    Public LOC_Str_gssj As String
    Public LOC_Str_gse_mail As String
    Public LOC_Str_gshttp As String
    Public LOC_Str_gszh As String
    Public LOC_Str_gssh As String
    Public LOC_Str_gskhh As String

    ''' <summary>
    ''' The database settings below all start as Nothing or 0. Any code that opens a connection from
    ''' them needs them filled first.
    ''' </summary>
    Public LOC_Str_DbType As String
    Public LOC_Str_dbpath As String
    Public LOC_Str_bakdbpath As String
    Public LOC_Str_SQLServerName As String
    Public LOC_Str_SQLDBname As String
    Public LOC_Str_SQLUsername As String
    Public LOC_Str_SQLPassword As String
    Public LOC_Str_bak_mode As String
    ''' <summary>
    ''' This Int32 starts at 0. The next field shows the pattern used here for a nonzero default.
    ''' </summary>
    Public LOC_Int_Bak_new_del_flag As Int32

    ''' <summary>
    ''' These three defaults are 10, 0 and 360. They hold only until a load step overwrites them.
    ''' </summary>
    Public LOC_Int_Bak_new_del_day As Integer = 10
    Public LOC_Int_Bak_auto_mode As Integer = 0
    Public LOC_Int_Bak_auto_time As Integer = 360
    Public LOC_Int_useqx As Int32
    Public LOC_Str_kxzl As String
    Public LOC_Str_kxdk As String
    ''' <summary>
    ''' The print settings that follow come in a first and a second group. Each group has an Int32
    ''' flag, a copy count and a printer name; none has an initializer.
    ''' </summary>
    Public LOC_Int_prn_lsdj As Int32
    Public LOC_Int_prn_lsd_copyies_Num As Int32
    Public LOC_Str_prn_lsd_printername As String

    Public LOC_Int_prn_2lsdj As Int32
    Public LOC_Int_prn_lsd_2copyies_Num As Int32
    Public LOC_Str_prn_lsd_2printername As String
    Public LOC_Str_prn_lsd_2print_splb As String
    Public LOC_Int_pd_use As Int32
    Public LOC_Str_pd_type As String
    Public LOC_Str_pd_port As String
    Public LOC_Str_pd_dispmode As String
    Public LOC_Str_reg_num2 As String

    Public LOC_Int_first_run As Int32
    Public LOC_Int_thtx As Int32
    Public LOC_Int_disptooltip As Int32
    ''' <summary>
    ''' A Single, not a Decimal. Values such as 0.1 are stored as the nearest binary fraction.
    ''' </summary>
    Public LOC_Sng_mrlszk As Single
    Public LOA_Int_Disp_DJBZ As Integer
    Public LOA_Int_Disp_GGXX As Integer

    Public LOC_Str_default_kh_lbbh As String
    Public LOC_Str_default_gys_lbbh As String

    '单据查找的默认排序方式。为排序方式的码；
    Public LOC_Str_default_DOC_FIND_Sort_Main As String
    ''' <summary>
    ''' The sort keys are Strings with no initializer, so they are Nothing until set.
    ''' </summary>
    Public LOC_Str_default_DOC_FIND_Sort_Sec As String
    Public LOC_Str_default_DOC_FIND_Sort_Fx As String

    ''' <summary>
    ''' The search options come in pairs: each Int32 switch has a matching _mode field, and all of
    ''' them default to 0.
    ''' </summary>
    Public LOC_Int_find_sh As Int32
    Public LOC_Int_find_sh_mode As Int32
    Public LOC_Int_find_txm As Int32
    Public LOC_Int_find_txm_mode As Int32
    Public LOC_Int_find_name As Int32
    Public LOC_Int_find_name_mode As Int32
    Public LOC_Int_find_py As Int32
    Public LOC_Int_find_py_mode As Int32

    ''' <summary>
    ''' 在零售开单时，不存在的商品编号，是否进行提示。
    ''' 0表示不提示。
    ''' 1表示提示。
    ''' </summary>
    Public LOC_Int_QTLS_TH_LSD As Int32



    ''' <summary>
    ''' 是否希望在零售界面显示规格、别号等商品内容。
    ''' </summary>
    Public LOC_Int_QTLS_Input_SampSp_HB As Int32

    ''' <summary>
    ''' 是否希望零售开单中，跳过输入数量时候的提示
    ''' </summary>
    Public LOC_Int_QTLS_skip_num As Int32

    ''' <summary>
    ''' 零售开单中，希望输入数量时候跳过的数量
    ''' </summary>
    Public LOC_Int_QTLS_ssje As Int32

    ''' <summary>
    ''' 批发进货时，销售定价单，是否希望暂存到一个特定的位置。
    ''' </summary>
    Public LOC_Int_pfjh_tempfile As Int32

    ''' <summary>
    ''' 零售退货时，是否希望保存输入的商品记录
    ''' </summary>
    Public LOC_Int_QTLS_hy_backinput As Int32

    ''' <summary>
    ''' Four Int32 switches with no initializer, all 0 at start.
    ''' </summary>
    Public LOC_Int_Tx_hy_srtx As Int32
    Public LOC_Int_Tx_kc_lowtx As Int32
    Public LOC_Int_Tx_qkcsx As Int32
    Public LOC_Int_Tx_cqwjq As Int32


    ''' <summary>
    ''' 在零售开单时，是否希望跳过库存不足的商品
    ''' </summary>
    Public LOC_Int_QTLS_nodisp_zerokc As Int32
    ''' <summary>
    '''  在零售开单时，是否希望一些功能不显示库存不足的商品
    ''' </summary>
    Public LOC_Int_QTLS_nodisp_zerokc_cjsp As Int32

    ''' <summary>
    ''' Int32 with no default, so it starts at 0.
    ''' </summary>
    Public LOC_Int_QTLS_HYKH_find As Int32

    Public LOC_Int_QTLS_jygq_exit_prompt As Int32
    Public LOC_Int_QTLS_kx_pass As Int32
    Public LOC_Int_JH_PF_disp_input_zk As Int32
    Public LOC_Int_JH_PF_disp_jg_msf As Int32

    ''' <summary>
    ''' Both fields start at 0.
    ''' </summary>
    Public LOC_Int_QTLS_spje_jd As Int32
    Public LOC_Int_QTLS_Disp_Kcsl As Int32

    ''' <summary>
    ''' The LOA_ Int32 fields in this run all start at 0, and the Strings start as Nothing.
    ''' </summary>
    Public LOA_Int_qlje As Int32
    Public LOA_Int_xskcbztx As Int32
    Public LOA_Int_autowritezcd As Int32
    Public LOA_Int_already_out As Int32
    Public LOA_Int_kh_gys_max_lsh As Int32
    Public LOA_Int_dr_max_lsh As Int32

    Public LOA_Str_JgType_Pf As String
    Public LOA_Str_JgType_Jh As String
    Public LOA_Str_dj_xsd As String
    Public LOA_Int_spmcxttx As Int32
    Public LOA_Int_txmxttx As Int32
    Public LOA_Str_cbhs As String
    Public LOA_Int_dj_nosave_prn As Int32
    Public LOA_Str_qtljje_xsd_DP As String
    Public LOA_Str_qtljje_xsd_45 As String
    Public LOA_Int_mrpfj As Int32
    Public LOA_Str_softcode As String

    Public LOA_Str_hyjjfs As String
    Public LOA_Int_in_sublb As Int32
    Public LOA_Int_QTLS_thtoxs As Int32

    Public LOA_Int_hyjf_use As Int32
    Public LOA_Str_hy_jffs As String
    ''' <summary>
    ''' Two Single values with no initializer, both 0.0 at start.
    ''' </summary>
    Public LOA_Sng_hyjf_Hsmode As Single
    Public LOA_Sng_hyjf_Hsmode_0_je As Single

    Public LOA_Int_JF_cz_use As Int32
    Public LOA_Sng_JF_cz_jebl As Single
    Public LOA_Int_JF_Zksp_Nojf As Int32
    Public LOA_Int_JF_hyjs_Nojf As Int32
    Public LOA_Int_JF_lshdsp_Nojf As Integer
    Public LOA_Int_hy_Vip_Up_use As Int32
    Public LOA_Int_hy_Vip_Up_ljjf_use As Int32
    ''' <summary>
    ''' A String with no initializer, Nothing until assigned.
    ''' </summary>
    Public LOA_Str_Hyczk_Jsfs As String
    Public LOA_Int_QTLS_useywy As Int32
    Public LOA_Int_PF_useywy As Integer
    Public LOA_Sng_QTLS_ssje_ss As Single

    Public LOA_Str_PF_QKCSX_TX As String

    Public LOA_Str_reg_num As String
    Public LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd As Int32

    ''' <summary>
    ''' The name says Sng, but the type is String holding "1". Any arithmetic needs an explicit
    ''' conversion first.
    ''' </summary>
    Public LOC_Sng_Qtls_ZL_HySale_ZLJe As String = "1"
    '零售，当使用会员卡时，进行转零是否把零金额满***元 计入会员卡中。
    Public LOC_Int_Qtls_ZL_HySale_ToHYK As Int32 = 0

    ''' <summary>
    ''' Defaults to 1, unlike most switches here, which default to 0.
    ''' </summary>
    Public LOC_Int_Qtls_Empty_jywc As Int32 = 1

    ''' <summary>
    ''' Despite the Int name, this is a String of eight labels separated by colons. Split(":"c)
    ''' yields eight entries in the order written.
    ''' </summary>
    Public LOC_Int_QTLS_HYKH_find_item As String = "会员卡号:姓名:拼音字母:证件号:联系电话:手机:联系地址:备注"
    Public LOC_Str_Qtls_hykh_input_mode As String = "手工录入"
    ''' <summary>
    ''' Int32 that defaults to 1.
    ''' </summary>
    Public LOC_Int_Qtls_hykh_input_time As Int32 = 1

    ''' <summary>
    ''' Standard buttons default to 100 by 35. The touch-screen variants below default to 100 by 50
    ''' and 180 by 70, all with font size 9.
    ''' </summary>
    Public LOC_Int_Qtls_Fun_Btn_Width As Int32 = 100
    Public LOC_Int_Qtls_Fun_Btn_Heigh As Int32 = 35
    Public LOC_Int_Qtls_Fun_Btn_TouchScreen_Width As Int32 = 100
    Public LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh As Int32 = 50
    Public LOC_Int_Qtls_Fun_Btn_TouchScreen_fontsize As Int32 = 9

    Public LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Width As Int32 = 180
    Public LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Heigh As Int32 = 70
    Public LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_fontsize As Int32 = 9


    ''' <summary>
    ''' The input defaults in this block mix text choices and Int32 switches. The switches start at
    ''' 1 or 0 as written.
    ''' </summary>
    Public Loc_str_input_ZK_pfd As String = "按客户信息中设定的定价方式"
    Public Loc_str_input_ZK_jhd As String = "进货折扣"
    Public Loc_int_input_ZK_jhd_YXJY As Int32 = 1
    Public Loc_str_input_zk_input_Mode_pfd As String = "折扣"
    Public Loc_str_input_zk_input_Mode_jhd As String = "折扣"
    Public Loc_str_input_zk_input_Mode_LSHD As String = "折扣"
    Public Loc_int_input_jh_sjyd_tx As Int32 = 1
    Public Loc_int_input_SlUpThSL_Prompt_pfd As Int32 = 1
    Public Loc_int_input_SlUpThSL_Prompt_jhd As Int32 = 1
    Public Loc_int_input_bz_pfd As Int32 = 0
    Public Loc_int_input_bz_jhd As Int32 = 0
    Public Loc_int_input_jhjg_jhd As Int32 = 1
    ''' <summary>
    ''' The two text pairs for the purchase and sales screens start with the same values. They are
    ''' separate fields, so changing one pair leaves the other unchanged.
    ''' </summary>
    Public Loc_Str_input_jhjg_jhd_disp_object As String = "所有"
    Public Loc_Str_input_jhjg_jhd_disp_mode As String = "汇总"
    Public Loc_int_input_xsjg_pfd As Int32 = 1
    Public Loc_Str_input_xsjg_pfd_disp_object As String = "所有"
    Public Loc_Str_input_xsjg_pfd_disp_mode As String = "汇总"
    Public Loc_int_input_bzbh_pfd As Int32 = 0

    '是否希望零售界面显示会员的详细内容（姓名+会员类别+会员电话+....）
    Public Loc_Str_QTLS_Disp_Hyxx As String = "姓名,会员类别"
    ''' <summary>
    ''' The default is the first of the options listed in the trailing comment.
    ''' </summary>
    Public Loc_Str_QTLS_Bhtm_Enter_Proc As String = "结算" '结算、回车、虚拟键、不处理
    Public Loc_Str_QTLS_Window_Text As String = "零售"
    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Public LOC_Int_QTLS_chck As Int32 = 0

    Public LOA_Int_xskcbz_wsc_sd_no_check As Int32 = 0
    Public LOA_Int_qcjz_flag As Int32 = 0
    Public LOA_Str_hyjjfs_hylbzk_zsz As String = ""
    Public LOA_Str_hyjjfs_splbhylbzk_zsz As String = ""
    Public LOA_Int_hy_no_select_min_zk As Int32 = 0
    ''' <summary>
    ''' In VB, (5) is the upper bound, so each of these two arrays has six elements, indexed 0
    ''' through 5.
    ''' </summary>
    Public LOA_Sng_hyjj_ljxf(5) As Single
    Public LOA_Sng_hyjj_spzk(5) As Single
    ''' <summary>
    ''' (6) gives seven elements, indexed 0 through 6. All five arrays in this group share that
    ''' bound, so the same index is valid in each.
    ''' </summary>
    Public LOA_Sng_hy_vip_Up_xfje(6) As Single
    Public LOA_Sng_hy_vip_Up_ljxf(6) As Single
    Public LOA_Str_hy_vip_Up_name(6) As String
    Public LOA_Sng_hy_vip_Up_ljjf(6) As Single
    Public LOA_Str_hy_vip_Up_ljjf_name(6) As String
    ''' <summary>
    ''' A Single that defaults to 10.
    ''' </summary>
    Public LOA_Sng_QTLS_zlTOhyk_Max_Je As Single = 10
    Public LOA_Int_QTLS_abort_dj_save_input_remark As Int32 = 0
    Public LOA_Int_FDJG_Use As Int32 = 0

    ''' <summary>
    ''' Default text for the reader type. The trailing comments list other values that can be set in
    ''' its place.
    ''' </summary>
    Public LOA_Str_IC_ReaderType As String = "明华urf_r330"  ''urf_r330,lib_card,kb_103u或urf_r210,kb_104u,lib_card
    Public LOA_Str_IC_CardType As String = "M1"   '停用m1、cpu、loc_card.dll是加密的会员卡，urf_i230只能读cpu卡
    ''' <summary>
    ''' Int16 with no initializer, separate from the Int32 field on the next line. The two hold
    ''' independent values.
    ''' </summary>
    Public LOC_Int_IC_Port As Int16
    Public LOA_Int_IC_PortNO As Int32 = 0
    Public LOC_Int_IC_baud As Int32
    ''' <summary>
    ''' This field defaults to 0, while the Int32 above it has no initializer and so is also 0.
    ''' </summary>
    Public LOA_Int_IC_Baud As Int32 = 0

    Public LOC_Int_IC_Data_Start As Int32 = 0  '读卡、写卡起始块
    ''' <summary>
    ''' Starts at block 0 with a length of 16. Both are plain defaults that can be overwritten.
    ''' </summary>
    Public LOC_Int_IC_Data_Len As Int32 = 16
    Public LOA_Int_IC_KH_Leng As Int32 = 8  'IC卡位数，即读取IC卡时候，是取前8位，还是15位，目前密码箱需要全读15位。
    Public LOC_Int_qtls_ZL_input As Int32 = 0

    Public LOC_Int_QTLS_Prn_SampSp_HB As Integer = 1

    '零售开单（收款）时，根据付款方式打开钱箱。
    Public LOC_Int_Qtls_Jsfs_OpenCash_Use As Int32 = 0
    ''' <summary>
    ''' Only the first of the three cash-drawer slots has a value. The other two start empty.
    ''' </summary>
    Public LOC_Str_Qtls_Jsfs_OpenCash_1 As String = "现金"
    Public LOC_Str_Qtls_Jsfs_OpenCash_2 As String = ""
    Public LOC_Str_Qtls_Jsfs_OpenCash_3 As String = ""

    ''' <summary>
    ''' Defaults to 1.
    ''' </summary>
    Public LOA_Int_SPLIB_Use As Int32 = 1

    '是否允许进货单保存时，更新商品中的进货折扣
    Public LOA_Int_JHD_Save_Update_SPJHZK As Int32 = 0

    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Public LOC_Int_Report_StartDay_BeforeNum As Int32 = 0

    Public LOA_Int_Hy_JfFL_use As Int32 = 0
    ''' <summary>
    ''' Decimal literals with the D suffix keep the exact values 0.1 and 0.02, so level_1 is exactly
    ''' five times level_2.
    ''' </summary>
    Public LOA_Sng_Hy_JfFL_level_1 As Decimal = 0.1D
    Public LOA_Sng_Hy_JfFL_level_2 As Decimal = 0.02D
    Public LOA_Int_Hy_JfFL_newhylogin_use As Int32 = 0
    Public LOA_Str_Hy_JfFL_newhylogin_rq_start As String = Now.ToString(OC_format_DateTime)
    Public LOA_Str_Hy_JfFL_newhylogin_rq_end As String = Now.ToString(OC_format_DateTime)
    ''' <summary>
    ''' A Decimal with no initializer, 0 at start.
    ''' </summary>
    Public LOA_Sng_Hy_JfFL_newhylogin_fl_jfds As Decimal
    Public LOC_Int_Pay_Wx_para_Only_me As Int32 = 0
    Public LOC_Int_Pay_Zfb_para_Only_me As Int32 = 0
    Public LOA_Int_Hy_SR_DoubleJF As Int32 = 0
    ''' <summary>
    ''' The book library settings store "1", "0" and "newadd" as text, not numbers.
    ''' </summary>
    Public LOC_Str_booklib_default_splb As String = "远程下载"
    Public LOC_Str_booklib_lb_empty_set_default As String = "1"
    Public LOC_Str_booklib_lb_set_local As String = "0"
    Public LOC_Str_booklib_lb_no_samp_proc As String = "newadd"
    ''' <summary>
    ''' Both dimensions start at 0.
    ''' </summary>
    Public LOC_Int_doc_windows_size_width As Int32 = 0
    Public LOC_Int_doc_windows_size_height As Int32 = 0


    Public LOA_Int_HY_QK As Int32 = 0
    ''' <summary>
    ''' The payment method defaults form three groups with three slots each. Only slot 1 in each
    ''' group is filled.
    ''' </summary>
    Public LOC_Str_Qtls_Jsfs_Mode_NoHY_1 As String = "现金"
    Public LOC_Str_Qtls_Jsfs_Mode_NoHY_2 As String = ""
    Public LOC_Str_Qtls_Jsfs_Mode_NoHY_3 As String = ""
    Public LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_1 As String = "现金"
    Public LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_2 As String = ""
    Public LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_3 As String = ""
    Public LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_1 As String = "会员卡"
    Public LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_2 As String = ""
    Public LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_3 As String = ""


    ''' <summary>
    ''' The four arrays use bound 1000, so each has 1001 slots (0 through 1000). The count starts at
    ''' 0. Widths are stored as Strings and need conversion before use as numbers.
    ''' </summary>
    Public ColName_num As Integer = 0
    Public ColName(1000) As String
    Public ColName_Alig(1000) As String
    Public ColName_format(1000) As String
    Public ColName_width(1000) As String

    ''' <summary>
    ''' Three Int32 switches with no initializer, all 0.
    ''' </summary>
    Public LOC_Int_Auto_Open_LS As Int32
    Public LOC_Int_Auto_Open_ywtx As Int32
    Public LOC_Int_Auto_Open_msgcent As Int32

    ''' <summary>
    ''' This structure and the three after it hold only shared constants. They are read as
    ''' TypeName.Constant, and none has an instance field.
    ''' </summary>
    Public Structure djj_auto_add_hdtype
        Const lszj As String = "零售赠券"
        Const hyczzj As String = "会员充值赠券"   '单据分录中当为款时使用。
    End Structure

    Public Structure Djj_creatsou
        Const add As String = "手工添加"
        Const Ls_Zs As String = "零售赠送"
    End Structure

    Public Structure Djj_state
        Const Normal As String = "正常"
        Const Disable As String = "停用"
        Const Used As String = "已使用"
    End Structure

    Public Structure Djj_syfs
        Const Simp As String = "单次不找零"
        Const Mult As String = "累计扣款"
    End Structure

    ''' <summary>
    ''' Constants grouped by the LB_, Info_ and SysRead_ prefixes. Each value is a distinct text, so
    ''' each can serve as a lookup key.
    ''' </summary>
    Public Structure Set_info_OR_LB_Val
        Const LB_CYL As String = "常用类"
        Const SysRead_Yg As String = "员工"
        Const LB_Sp As String = "商品"
        Const LB_Kh As String = "客户"
        Const LB_Gys As String = "供应商"
        Const LB_Sr As String = "收入"
        Const LB_Fy As String = "费用"
        Const LB_Hylb As String = "会员类别"
        Const LB_Qtsx1 As String = "其它属性1"
        Const LB_Qtsx2 As String = "其它属性2"

        Const Info_jsfs As String = "结算方式"
        Const Info_Ck As String = "仓库"
        Const Info_Kw As String = "库位"
        Const Info_StoreName As String = "门店名称"
        Const Info_Jqbh As String = "机器编号"
        Const Info_Spdw As String = "商品单位"
        Const Info_Spcbs As String = "商品出版社"
        Const Info_Spbc As String = "商品版次"
        Const Info_Spzz As String = "商品著作"
        Const Info_Spyz As String = "商品译者"
        Const Info_Spkb As String = "商品开本"
        Const Info_spzd As String = "商品装帧"
        Const Info_spdz As String = "商品读者对象"
        Const Info_Xydj As String = "信用等级"
        Const Info_Jyfw As String = "经营范围"
        Const Info_Hkjsfs As String = "货款结算方式"
        Const Info_Fhfs As String = "发货方式"
        Const Info_Ywdjbz As String = "业务单据的备注"
        Const Info_JhChfs As String = "进货出货方式"
        Const Info_send_gs As String = "物流公司"
        Const Info_shen_shi_qu As String = "省市区"
    End Structure

    ''' <summary>
    ''' Five state texts. The three that begin with the same word differ by their suffix.
    ''' </summary>
    Public Structure Zcd_State
        Const Temp As String = "临时单据"
        Const Wait_rec As String = "等待接收"
        Const Already_wc As String = "完成"
        Const Already_wc_all As String = "完成_全部接收"
        Const Already_wc_js As String = "完成_有拒收"
    End Structure

    ''' <summary>
    ''' Six state constants, all distinct texts.
    ''' </summary>
    Public Structure Sjyd_State
        Const NewAdd As String = "新增"
        Const Bfqs_djwt As String = "部分取书，订金未退"
        Const Qswc_djwt As String = "取书完成，订金未退"
        Const finish As String = "全部完成"
        Const ALL_No_finish As String = "所有未完成的预订"
        Const tdj As String = "订金已退"
    End Structure

    ''' <summary>
    ''' The three texts that LOA_Str_QTLS_Allow_JYTC_Computer is set from.
    ''' </summary>
    Public Structure QTLS_Allow_JYTC_Computer
        Const ALL As String = "所有机器"
        Const only_my_jqbh As String = "只限自已机器"
        Const samp_storename As String = "同一个门店所有机器"
    End Structure
    ''' <summary>
    ''' The initializer repeats the text of only_my_jqbh above instead of referring to the constant,
    ''' so the two must be kept in step by hand.
    ''' </summary>
    Public LOA_Str_QTLS_Allow_JYTC_Computer As String = "只限自已机器"

    ''' <summary>
    '''  在零售开单，查询完交易历史，是否希望重新自动选择商品，列表模式先自动选择第一个。
    ''' </summary>
    Public LOC_Int_Doc_Select_LB_Auto_Get_Spbh As Int32

    ''' <summary>
    ''' The print file names below have no initializer and stay Nothing until they are assigned.
    ''' </summary>
    Public LOC_Str_PrnFile_wsc_order As String
    Public LOC_Str_PrnFile_jh As String
    Public LOC_Str_PrnFile_jhtk As String
    Public LOC_Str_PrnFile_jhth As String
    Public LOC_Str_PrnFile_pf As String
    Public LOC_Str_PrnFile_pftk As String
    Public LOC_Str_PrnFile_pfth As String
    Public LOC_Str_PrnFile_ls As String
    Public LOC_Str_PrnFile_2ls As String
    Public LOC_Str_PrnFile_lsth As String
    Public LOC_Str_PrnFile_zc As String
    Public LOC_Str_PrnFile_pd As String
    Public LOC_Str_PrnFile_bs As String
    Public LOC_Str_PrnFile_by As String
    Public LOC_Str_PrnFile_db As String
    Public LOC_Str_PrnFile_cj As String
    Public LOC_Str_PrnFile_rj As String
    Public LOC_Str_PrnFile_hycz As String
    Public LOC_Str_PrnFile_ickcz As String
    Public LOC_Str_PrnFile_spbq As String
    Public LOC_Str_PrnFile_report As String
    Public LOC_Str_PrnFile_qtsr As String
    Public LOC_Str_PrnFile_fyzc As String
    Public LOC_Str_PrnFile_JFUse As String
    Public LOC_Str_PrnFile_Jbbb As String
    Public LOC_Str_PrnFile_khbq As String
    Public LOC_Str_PrnFile_sjyd As String
    Public LOC_Str_PrnFile_kwbq As String
    Public LOC_Str_PrnFile_yskd As String
    Public LOC_Str_PrnFile_yfkd As String
    Public LOC_Str_PrnFile_dgv As String

    '----------------------------------------------语音使用标记和文件相对名称
    Public Loc_Int_Sound_Use As Int32 = 0
    '（零售开单）打开钱箱时候，是否要发音
    Public Loc_Str_SoundFileName_OpenCash As String = ""
    ''' <summary>
    ''' The sound file names and speech texts in this block start as empty strings.
    ''' </summary>
    Public Loc_Str_SoundFileName_SP_Input As String = ""
    '如：C:\Windows\Media\Windows Foreground.wav
    Public Loc_Str_SoundFileName_SP_NoFind As String = ""
    Public Loc_Str_SoundFileName_Qtls_Jywc As String = ""

    Public Loc_Str_Soundext_Hy_input_hykh As String = ""
    '请输入会员密码
    Public Loc_Str_Soundext_Hy_input_pass As String = ""
    '会员密码错误，请重新输入或输入0放弃
    Public Loc_Str_Soundext_Hy_input_pass_err As String = ""
    '请输入新密码
    Public Loc_Str_Soundext_Hy_chgpass_1th As String = ""
    '请再输入一次密码
    Public Loc_Str_Soundext_Hy_chgpass_2th As String = ""
    '两次输入密码不一至，请重新输入
    Public Loc_Str_Soundext_Hy_2th_pass_no_samp As String = ""
    ''' <summary>
    ''' Starts as an empty string, like the other sound texts in this group.
    ''' </summary>
    Public Loc_Str_Soundext_Hy_chgpass_success As String = ""

    '微信收款、支付宝收款能收到款项时候，发送音频。
    Public Loc_Int_Sound_wxzfbsk_Use As Int32 = 1
    '销售微信收款发音文本。 收到 #fkje# 元微信收款
    Public Loc_Str_Soundext_wxsk As String = ""
    ''' <summary>
    ''' Starts empty. The switch above it defaults to 1.
    ''' </summary>
    Public Loc_Str_Soundext_zfbsk As String = ""
    '-----------------------------------------
    '网上商城信息发音
    Public Loc_Int_Sound_wsc_new_msg As Int32 = 0
    '新订单发音。您有 # 条新订单

    ''' <summary>
    ''' RePrn零售单时，只打印当前门店名称
    ''' </summary>
    Public Loc_Int_QTLS_RePrn_OnlyCurStoreName As Int32

    '零售销售单价减去零售成本小于 等于  时，给出黄色提示，
    Public LOA_Int_Pf_DjLowCbj_Yelow_Prompt As Int32 = 0
    ''' <summary>
    ''' The yellow threshold defaults to 10 and the red to 5. Under the less-than-or-equal rule in
    ''' the comments, a difference of 7 meets only the yellow one, and 4 meets both.
    ''' </summary>
    Public LOA_Sng_Pf_DjLowCbj_Yelow_val As Decimal = 10
    ''' <summary>
    ''' Both prompt switches default to 0.
    ''' </summary>
    Public LOA_Int_Pf_DjLowCbj_Red_Prompt As Int32 = 0
    '零售销售单价减去零售成本小于 等于  时，给出红色提示，
    Public LOA_Sng_Pf_DjLowCbj_Red_val As Decimal = 5
    ''' <summary>
    ''' 在零售销售褒遍单时候，最大折扣率，超过这个折扣时给出提示
    ''' </summary>
    Public LOA_Sng_Zk_Max_Val As Decimal = 1

    '临时单零售单据在开单时（即未结算时候），给出字体黑色
    Public LOC_Int_QtLS_Color_Black As Int32
    ''' <summary>
    ''' 软件打开时，提示的文本
    ''' </summary>
    Public LOA_Str_Soft_Open_Prompt_Text As String = ""

    ''' <summary>
    ''' Defaults to 50.
    ''' </summary>
    Public LOC_Int_Find_Doc_Max_Prompt_Num As Int32 = 50

    ''' <summary>
    ''' All six download switches default to 1.
    ''' </summary>
    Public LOC_Int_lib_down_doc As Int32 = 1
    Public LOC_Int_lib_down_jh As Int32 = 1
    Public LOC_Int_lib_down_pd As Int32 = 1
    Public LOC_Int_lib_down_pf As Int32 = 1
    Public LOC_Int_lib_down_sjyd As Int32 = 1
    Public LOC_Int_lib_down_db As Int32 = 1

    ''' <summary>
    ''' Default text value.
    ''' </summary>
    Public LOA_Str_Zj_mode As String = "按租期"

    ''' <summary>
    ''' 向从键盘查询商品信息后取到触屏或大屏显示时候，最大的显示商品数量。
    ''' </summary>
    Public LOC_Int_TouchScreen_Max_Disp_RecNum As Int32 = 200
    ''' <summary>
    ''' 在触显零售中，商品名称是类似‘商品-规格-折扣--:(低)’这样格式，来看出打折扣。
    ''' </summary>
    Public LOC_Int_TouchScreen_Disp_Spmc_ADD_Dj As Int32 = 0

    ''' <summary>
    ''' 在UC_lsd_sp_name的控件上显示，1是显示操作提示（即viewmode）
    ''' </summary>
    Public Loc_Int_UcDoc_Disp_Mode As Int32 = 0

    ''' <summary>
    ''' Defaults to 1.
    ''' </summary>
    Public Loc_Int_First_Find_TXM_samp As Int32 = 1

    ''' <summary>
    ''' 默认的商品类型简码，有些时候可以自动使用默认类型。
    ''' </summary>
    Public Loc_Str_Default_SPLB As String = ""

    '增加商品因为界面的缩小，而增加的列宽。
    Public LOC_Int_Screen2_dgv_width_add As Int32 = 0

    ''' <summary>
    ''' Default text for the display mode. The directory field below starts empty.
    ''' </summary>
    Public LOC_Str_Screen2_Pic_Disp_Mode As String = "动态"
    ''' <summary>
    ''' 指定第二屏动态状态下，显示图片目录
    ''' </summary>
    Public LOC_Str_Screen2_Pic_Disp_gz_picfilename As String = ""
    Public LOC_Int_Screen2_dgv_dispmode_jj As Int32 = 0

    ''' <summary>
    ''' The three Int32 display settings default to 1, 3 and 3.
    ''' </summary>
    Public LOC_Int_Screen2_Disp As Int32 = 1
    Public LOC_Int_Screen2_formJqToDispGG As Int32 = 3
    Public LOC_Int_Screen2_GGPicDispSPEED As Int32 = 3
    Public LOC_Str_Screen2_picpath As String = "D:\360安全浏览器下载\pic1"

    ''' <summary>
    ''' The same pattern as OC_format_ZK_Xsd_PrnPos, but stored in a separate field, so changing one
    ''' does not change the other.
    ''' </summary>
    Public LOC_Str_Prn_Zk_Xsd As String = "0.00"

    ''' <summary>
    ''' Starts as an empty string.
    ''' </summary>
    Public LOA_Str_GGXX As String = ""
    Public LOA_Int_Yg_OnlyDisp_MyStoreName As Int32 = 0
    '员工信息，只显示本门店的员工。
    '未找到业务编码时的处理方式。'这里只能使用新增，才可以设置改表后的提示显示在抬头中。
    Public LOC_Str_Ywdj_Input_NoFind_NewAdd As String = "进货单,盘点单"

    ''' <summary>
    ''' Defaults to 1.
    ''' </summary>
    Public LOC_Int_Doc_Yw_NewAdd_Simp As Int32 = 1
    Public LOC_Int_qt_disp_btn As Int32 = 1
    Public LOA_Int_Hylb_Up_Disa_dec As Int32 = 0

    ''' <summary>
    ''' Defaults to 1. The next two fields default to 3 and 0.
    ''' </summary>
    Public LOA_Int_Qtls_Sysrec_ALL As Int32 = 1
    '零售开单，是否显示全部的库存商品记录？1为全部，0为有库的商品记录
    Public LOA_Int_InSp_Samp_Num As Int32 = 3
    '开单录入时，是否希望相同商品合并为一个。1/0
    Public LOA_Int_InSp_Samp_proc As Int32 = 0
    ''' <summary>
    ''' Both default to 0.
    ''' </summary>
    Public LOA_int_pfzk23_use_flag As Int32 = 0
    Public LOA_Int_Zj_hy_no_yj As Int32 = 0

    ''' <summary>
    ''' A Decimal that defaults to 100.
    ''' </summary>
    Public LOA_Sng_Zj_hy_min_kyje As Decimal = 100
    '继续租书时，因为余额提示的处理。
    Public LOA_Int_Qtls_inputHYKH_noexist_creat As Int32 = 1
    ''' <summary>
    ''' Defaults to 0. The field above it defaults to 1.
    ''' </summary>
    Public LOA_Int_Qtls_inputHYKH_noexist_open_hyxx As Int32 = 0
    '零售开单，当输入的会员卡记录下不存在时，是否自动创建?。1/0

    Public LOA_Int_SP_Auto_Creat_spbh_use As Integer = 0
    ''' <summary>
    ''' Kept as the String "88", so its exact characters are preserved. The length and current
    ''' number beside it are Integers set to 6 and 1.
    ''' </summary>
    Public LOA_Str_SP_Auto_Creat_spbh_start As String = "88"
    '自动创建的商品编号的起始数字
    Public LOA_Int_SP_Auto_Creat_spbh_LSH_length As Integer = 6
    '商品编号中表示当前流水号的起始个数。
    Public LOA_Int_SP_Auto_Creat_spbh_curr_LSH As Integer = 1

    ''' <summary>
    ''' Defaults to 1.
    ''' </summary>
    Public LOA_Int_HJJE_cmp_mode As Int32 = 1
    '合计合额计算方式

    Public LOA_Int_hy_sale_storename_use As Integer = 0

    '是否使用门店消费积分功能？因为最近有一个客户，要求为分店单独的消费折现及积分考核。
    Public LOA_Int_sqjc_comput_mode As Int32 = 0

    ''' <summary>
    ''' The prefix reads lon, but the type is Int32 with a default of 0.
    ''' </summary>
    Public LOA_lon_wmsp As Int32 = 0
    '是否开启未卖商品录入功能？
    Public LOA_Int_wmsp_gdlll_mode As Int32 = 1
    '未卖商品录入功能，是0表示固定利率，是1表示按销售时的折扣率。
    Public LOA_sng_wmsp_ll_bfb As Decimal

    ''' <summary>
    ''' Defaults to 0.
    ''' </summary>
    Public LOA_Int_qtls_xsj_low_cbj_prompt As Int32 = 0
    '零售销售单据时候，当前销售单价低于零售成本时，是否要提示。1/0

    '将客户信息中的批发折扣等定价方式初步整合起来。
    Public LOA_Str_kh_dj_val_type As String = "批发折扣1"
    ''' <summary>
    ''' Defaults to 1. The text default above it is a plain string.
    ''' </summary>
    Public LOA_Int_kh_dj_val_yxjy As Int32 = 1

    '未卖商品的商品编号
    Public LOA_Str_wmsp_bh As String = "800001"

    ''' <summary>
    ''' 会员积分是按星期计算，还是月度计算
    ''' </summary>
    Public LOA_Int_hy_jffb_flag As Integer = 0
    ''' <summary>
    ''' Text mode "week" with a count of 1. The flag above it defaults to 0.
    ''' </summary>
    Public LOA_Str_hy_jffb_mode As String = "week"
    Public LOA_Int_hy_jffb_mode_num As Integer = 1

    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Public LOC_int_qtls_hykh_keep As Integer = 0

    ''' <summary>
    ''' Two text defaults for the sort key and the sort direction.
    ''' </summary>
    Public LOA_Str_XCX_DOC_FIND_Sort_Main As String = "品名"
    Public LOA_Str_XCX_DOC_FIND_Sort_Fx As String = "从小到大"

    '关于会员自动晋级
    Public LOA_Int_hy_nj_up_flag As Integer = 0

    ''' <summary>
    ''' Month 9 and day 1 are plain Integers. The last-date String below starts empty.
    ''' </summary>
    Public LOA_Int_hy_nj_up_month As Integer = 9
    Public LOA_Int_hy_nj_up_day As Integer = 1
    Public LOA_Str_hy_nj_up_Last_date As String = ""


    ''' <summary>
    ''' Both switches in this pair default to 0.
    ''' </summary>
    Public LOA_Int_pf_zk_get_from_storename As Int32 = 0

    Public LOC_int_uc_input_key_autoenter As Int32 = 0
    Public LOA_Int_ywdjbh_rq_lsh_day_1 As Int32 = 0

    ''' <summary>
    ''' 微信小程序批发销售单中，是否指定零售员为当前登录人。
    ''' </summary>
    Public LOC_Int_wxxcx_pfxsd_zdr_set_ywy As Int32 = 0
    ''' <summary>
    ''' Defaults to 0.
    ''' </summary>
    Public LOA_Int_Qtls_djbh_datetime As Int32 = 0

    ''' <summary>
    ''' 零售收银中，是否提示现金微信、支付宝方式
    ''' </summary>
    Public LOA_Int_Qtls_js_wx_zfb_feng As Int32 = 1

    ''' <summary>
    ''' This switch and the check switch below it both default to 1.
    ''' </summary>
    Public LOC_int_Qtls_th_hyk_no_zero_thd_knye As Int32 = 1
    ''' <summary>
    ''' 零售退货时检查必须零退时联的会员卡可用余额大于0
    ''' </summary>
    Public LOC_int_Qtls_th_hyk_no_zero_thd_knye_check As Int32 = 1

    ''' <summary>
    ''' Defaults to 0.
    ''' </summary>
    Public LOA_int_enter_system_check_storename As Int32 = 0
    ''' <summary>
    ''' 会员卡账号已存在的情况下，不允许再增加卡号
    ''' </summary>
    Public LOA_int_hy_have_mgh_no_zj As Int32 = 0

    ''' <summary>
    ''' Held as the text "0", not a number. Arithmetic needs a conversion first.
    ''' </summary>
    Public LOA_Str_hy_xfsz_bfb_js_xsd As String = "0"

    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Public Loc_int_input_text_no_find_save_text As Int32 = 0

    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Public LOA_Int_hy_zk_qtls_input_pwd_check As Int32 = 0

    ''' <summary>
    ''' The last setting, an Integer that defaults to 0.
    ''' </summary>
    Public LOC_Int_spmc_space_as_like As Integer = 0
End Module
