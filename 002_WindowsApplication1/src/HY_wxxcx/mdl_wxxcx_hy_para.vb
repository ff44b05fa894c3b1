' Holds the settings, in-memory record arrays and helper routines a desktop client uses to run the
' online mall (微商城). Local tables are read and written through CNmain.RunSql, with SQL text built
' by joining strings. Order changes go to a remote service as JSON posts through post_wsc. Read
' routines fill module-level arrays such as HD_GGXX_ARR, FeedBack_ARR and KhPj_ARR, or the single
' ORDER_INFO structure, which later calls and forms then use. Each remote call builds a JObject
' with an opertype and the SOFTID, posts it, parses the reply with LitJson and treats any retval
' other than "0" as failure. Option Compare Text makes every string =, <> and Select Case in this
' module ignore letter case.
Option Compare Text
Imports WindowsApplication1.ASHX.mdl_ashx
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyInData
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Namespace HY_wxxcx
    Module mdl_wxxcx_hy_para
        Public Hy_wxxcx_name As String = "示例微商城"
        Public Hy_wxxcx_pay_mch_id As String
        Public Hy_wxxcx_pay_key As String
        ''' <summary>
        ''' Declared without a type, so it holds YwDj_Type.Lsd as Object; proc requests the new
        ''' retail sale number under the same document type.
        ''' </summary>
        Public wscname = YwDj_Type.Lsd
        Public Hy_wxxcx_gsxx_remark As String = ""
        Public Hy_wxxcx_gsxx_dh As String = ""
        Public Hy_wxxcx_gsxx_sj As String = ""
        Public Hy_wxxcx_gsxx_lxr As String = ""
        Public Hy_wxxcx_gsxx_dz As String = ""
        ''' <summary>
        ''' Warehouse name used by get_hyxcx_allow_sale_sp_sql in its stock condition; left empty,
        ''' that condition compares against an empty 仓库 value.
        ''' </summary>
        Public Hy_wxxcx_ckname As String = ""
        Public Hy_wxxcx_disp_kcsl_flag As Integer = 1 ''1-显示库存数量，0-不显示库存数量
        Public Hy_wxxcx_disp_lbname As Integer = 1
        Public Hy_wxxcx_disp_kcbz_get_kcsl As Integer = 1 '' 1-有库存的 ，0-全部的
        ''' <summary>
        ''' Read by get_hyxcx_allow_sale_sp_sql: 0 keeps products with non-zero stock, -1 keeps only
        ''' positive stock, and any other value, including this default of 1, adds no stock
        ''' condition at all.
        ''' </summary>
        Public Hy_wxxcx_disp_kcbz_sp As Integer = 1
        Public Hy_wxxcx_kcsl_check As Integer = 0
        Public Hy_wxxcx_newhy_zk As Decimal = 1.0 ''新会员自动获得
        Public Hy_wxxcx_newhy_lb As String = "" ''新会员自动获得

        Public Hy_wxxcx_online_all As Integer = 1  ''1- 所有 , 0-在线

        Public Hy_wxxcx_psmoney_ddje1 As Decimal = 0
        Public Hy_wxxcx_psmoney_psje1 As Decimal = 0
        Public Hy_wxxcx_psmoney_ddje2 As Decimal = 0
        Public Hy_wxxcx_psmoney_psje2 As Decimal = 0

        ''新的消息通知-微信消息,电话语音，短信，声音
        Public msgcent_new_msg_sound_fn As String = Application.StartupPath & "\声音\叮咚2.wav"
        ''' <summary>
        ''' These paths are built once, when the module is first used, from Application.StartupPath
        ''' plus a 声音 subfolder, so the sound files are looked for next to the running executable.
        ''' </summary>
        Public msgcent_new_msgtype_yzf_sound_fn As String = Application.StartupPath & "\声音\叮咚您有新的订单请及时处理.wav"
        Public msgcent_new_msgtype_sqqx_sound_fn As String = Application.StartupPath & "\声音\有用户申请取消订单了.wav"
        Public msgcent_new_msgtype_sqth_sound_fn As String = Application.StartupPath & "\声音\有用户申请退单了.wav"

        Public Hy_wxxcx_pt_baoyou As Integer = 1  '1, 0-不选
        Public Hy_wxxcx_disp_total_salenum As Integer = 1  '1, 0-不选
        Public Hy_wxxcx_chat_auto_update As Integer = 60
        Public Hy_wxxcx_msgcent_list_auto_update As Integer = 50
        Public Hy_wxxcx_order_list_auto_update As Integer = 100

        Public Hy_wxxcx_sd_disptext As String = "学校"
        Public Hy_wxxcx_sd_enter_wsc As Integer = 0


        ''' <summary>
        ''' Filled by HD_GGXX_read_arr, and Nothing when no row matched. HD_GGXX_save reads only
        ''' element 0, so a caller creating or editing an item must place it at index 0 before
        ''' saving.
        ''' </summary>
        Public HD_GGXX_ARR() As _HD_GGXX

        ''' <summary>
        ''' One display item of hyxcx_hd_ggxx. xh orders items within one ywlx, and bkidlist is the
        ''' product list HD_GGXX_save writes to hyxcx_hd_ggxx_splist. HD_GGXX_read_arr fills every
        ''' other field but leaves bkidlist unset.
        ''' </summary>
        Public Structure _HD_GGXX
            Dim xh As Integer ''排列展示顺序
            Dim ywlx As String
            Dim openmode As String
            Dim pageurl As String
            Dim bh As String ''编号，id
            Dim mc As String
            Dim remark As String
            Dim start_rqsj As Date
            Dim end_rqsj As Date
            Dim disp_flag As Boolean
            Dim update_rqsj As Date
            Dim sprecnum As Integer
            Dim bkidlist() As Long

        End Structure
        ''' <summary>
        ''' Texts stored in the ywlx column. HD_GGXX_read_arr, Hg_GGXX_get_maxxh and HD_GGXX_re_xh
        ''' each limit their query to one ywlx, so xh numbering runs separately for each of these
        ''' values.
        ''' </summary>
        Public Structure Item_ywlx
            Const lbt = "lbt"
            Const gnq = "gnq"
            Const wzhd = "wzhd"
            Const twhd = "twhd"
            Const splist = "splist"
            Const pubhd = "pubhd"
        End Structure
        ''' <summary>
        ''' Texts for _HD_GGXX.openmode. HD_GGXX_save refuses an empty openmode but does not check
        ''' the value against these constants.
        ''' </summary>
        Public Structure Item_click_openmode
            Const info = "info"
            Const pageurl = "pageurl"
            Const splist = "splist"
        End Structure
        ''' <summary>
        ''' Filled by FeedBack_read_arr; Nothing means the last read matched no row.
        ''' </summary>
        Public FeedBack_ARR() As _FeedBack
        ''' <summary>
        ''' hf_rqsj_str stays text. FeedBack_read_arr treats an empty value as "not yet answered",
        ''' and FeedBack_hf makes a row answered by writing a non-empty value.
        ''' </summary>
        Public Structure _FeedBack
            Dim bh As String ''编号，id
            Dim hykh As String
            Dim fk_rqsj As Date
            Dim fk_remark As String
            Dim hf_rqsj_str As String
            Dim hf_remark As String
            Dim hf_gh As String
        End Structure
        ''' <summary>
        ''' Filled by KhPj_read_arr, ordered by member and then newest review first unless a single
        ''' 评价单号 was asked for.
        ''' </summary>
        Public KhPj_ARR() As _khpj
        ''' <summary>
        ''' One review from 微商城_评价表. The sp_ fields come from the bookinfo row joined on bkid, so
        ''' they have nothing to take when the product is no longer in the catalog.
        ''' </summary>
        Public Structure _khpj
            Dim pjdh As String
            Dim ddbh As String
            Dim hykh As String
            Dim bkid As Long
            Dim sp_txm As String
            Dim sp_mc As String
            Dim sp_cbs As String
            Dim sp_zhuzuo As String
            Dim sp_bc As String

            Dim pj_rqsj As Date
            Dim pj_remark As String

            Dim hf_rqsj_str As String
            Dim hf_remark As String
            Dim hf_gh As String
        End Structure

        ''' <summary>
        ''' Filled by Zt_address_read_arr in address_id order; Nothing when no pickup address is
        ''' stored.
        ''' </summary>
        Public Zt_address_ARR() As _Zt_address
        ''' <summary>
        ''' Pickup address row of 微商城_自提地址. Order_sj_address_chg also takes this structure and maps
        ''' its fields onto the order's receiving-address columns.
        ''' </summary>
        Public Structure _Zt_address
            Dim address_id As String
            Dim she As String
            Dim shi As String
            Dim qu As String
            Dim address As String
            Dim tel As String
            Dim lxr As String
            Dim storename As String
            Dim ckname As String
            Dim default_address_flag As Boolean
        End Structure
        ''' <summary>
        ''' Filled by KhVisit_read_arr for a time range, sorted by member and then latest visit
        ''' first.
        ''' </summary>
        Public KhVisit_ARR() As _kh_visit

        Public Structure _kh_visit
            Dim id As Long
            Dim hykh As String
            Dim bkid As Long
            Dim sp_txm As String
            Dim sp_mc As String
            Dim sp_cbs As String
            Dim sp_zhuzuo As String
            Dim sp_bc As String
            Dim rq As String
            Dim rqsj As Date
        End Structure
        ''' <summary>
        ''' A 书单 header as kept in 书单总表. nj and bj hold comma-separated lists that SD_read also
        ''' splits into nj_arr and bj_arr. SD_save writes only nj and bj, so editing the arrays
        ''' alone is not saved.
        ''' </summary>
        Public Structure _Sd
            Dim djbh As String
            Dim sdmc As String
            Dim gmyq As Integer
            Dim gxzt As Integer
            Dim psmode As String
            Dim psdh As String
            Dim psdz As String
            Dim pslxr As String
            Dim pssj As String
            Dim yf As Decimal
            Dim thdz As String
            Dim thdh As String
            Dim thlxr As String
            Dim xx As String
            Dim nj As String
            Dim nj_arr() As String
            Dim bj As String
            Dim bj_arr() As String
            Dim hd_start_rq As DateTime
            Dim hd_end_rq As DateTime
            Dim update_rq As DateTime
            Dim bz As String
            Dim ckname As String
            Dim storename As String

            Dim mx() As _sdmx
        End Structure

        ''' <summary>
        ''' no is the position in the list. SD_read sets it from the read order; SD_save ignores it
        ''' and writes the loop index as 顺序 instead.
        ''' </summary>
        Public Structure _sdmx
            Dim no As Long
            Dim bkid As Long
            Dim dj As Decimal
            Dim xgsl As Decimal
        End Structure
        ''' <summary>
        ''' Progress texts as stored in the 进度 column. Order_info_read copies that column into
        ''' jd_state and Order_cancel_or_th branches on these constants, so changing a text here
        ''' stops it matching existing rows.
        ''' </summary>
        Public Structure Order_Jd
            Const wait_pay As String = "待支付"
            Const wait_send As String = "待发货"
            Const wait_rec As String = "待收货"
            Const wait_th As String = "待提货"
            Const already_rec As String = "已收货"
            Const already_cancel As String = "已取消"
            Const already_exit As String = "已退货"
            Const already_end As String = "已完结"
            Const sqqx As String = "申请取消"
            Const sqth As String = "申请退货"

            Const pting As String = "拼团中"

            Const transaction_id As String = "微信支付单号"

            Const del As String = "删除订单"
            Const chgrematk As String = "修改留言"
        End Structure
        ''' <summary>
        ''' Order_info_read compares psmode with the literal texts 自提 and 配送 rather than with these
        ''' constants, so both places must change together.
        ''' </summary>
        Public Structure Order_psmode
            Const ps As String = "配送"
            Const zt As String = "自提"
            Const kd As String = "快递"
        End Structure


        ''' <summary>
        ''' Order_cancel_or_th offers a refund to 微信 only when the order was paid that way; every
        ''' other pay mode can be refunded only to 卡内余额.
        ''' </summary>
        Public Structure Order_paymode
            Const wxzf As String = "微信"
            Const knye As String = "卡内余额"
        End Structure

        ''' <summary>
        ''' The one order currently loaded. Order_info_read resets and refills it, and proc and
        ''' Order_cancel_or_th use it right after reading. order_update_remark takes its order
        ''' number and member from here.
        ''' </summary>
        Public ORDER_INFO As _order_info_stru


        ''' <summary>
        ''' Time-like fields here are strings. Order_info_read formats jd_rqsj and creattime with
        ''' OC_format_DateTime, while paytime, send_sj, locksj and PT_end_rqsj are copied as stored.
        ''' </summary>
        Public Structure _order_info_stru
            Dim id As Long
            Dim djbh As String

            Dim jd_state As String
            Dim jd_rqsj As String

            Dim hykh As String
            Dim hy_xm As String
            Dim hy_sj As String
            Dim hy_lbname As String

            Dim rec_she As String
            Dim rec_shi As String
            Dim rec_qu As String
            Dim rec_address As String
            Dim rec_tel As String
            Dim rec_sj As String
            Dim rec_xm As String
            Dim creattime As String
            Dim hjspnum As Decimal
            Dim hjspssmoney As Decimal

            Dim paymode As String
            Dim psmode As String
            Dim psmoney As Decimal
            Dim sjdjj_use_code As String
            Dim sjdjj_use_name As String
            Dim sjdjj_dec_money As Decimal
            Dim jf_use_num As Decimal
            Dim jf_dec_money As Decimal
            Dim sjdecmoney As Decimal
            Dim totalmoney As Decimal

            Dim sale_djbh As String
            Dim paytime As String

            Dim invoice As String  ''发票
            Dim send_gs As String
            Dim send_dh As String
            Dim send_sj As String
            Dim remark As String

            Dim zt_she As String
            Dim zt_shi As String
            Dim zt_qu As String
            Dim zt_address As String
            Dim zt_tel As String
            Dim zt_lxr As String
            Dim zt_storename As String
            Dim zt_ckname As String

            Dim thmoney As Decimal
            Dim PT_flag As Boolean
            Dim PT_end_rqsj As String
            Dim PT_tz_flag As Boolean
            Dim PT_tz_djbh As String


            Dim ckname As String
            Dim storename As String

            Dim sd_djbh As String
            Dim sd_mc As String
            Dim sd_xx As String
            Dim sd_xsxm As String
            Dim sd_xsdh As String
            Dim sd_xsnj As String
            Dim sd_xsbj As String

            Dim lock As Integer
            Dim locksj As String

            ''' <summary>
            ''' jdlist runs newest first (id desc) and goodslist in id order. Each stays Nothing
            ''' when the order has no such rows, so code that loops over them must check for Nothing
            ''' first.
            ''' </summary>
            Dim jdlist() As _order_jd_stru
            Dim goodslist() As _order_goodslist_stru
        End Structure

        Public Structure _order_jd_stru
            Dim id As Long
            Dim name As String
            Dim rqsj As String
            Dim remark As String
            Dim send_dh As String
            Dim send_gs As String

        End Structure

        ''' <summary>
        ''' soudj is the catalog price from bookinfo, zhdj the unit price charged on the order, and
        ''' zk their ratio as computed by Order_info_read.
        ''' </summary>
        Public Structure _order_goodslist_stru
            Dim id As Long
            Dim bkid As Long
            Dim txm As String
            Dim cpname As String
            Dim dw As String
            Dim cbs As String
            Dim zhuzuo As String
            Dim bc As String
            Dim soudj As Decimal
            Dim zk As Decimal
            Dim zhdj As Decimal
            Dim num As Decimal
            Dim spsoumoney As Decimal
            Dim spdecmoney As Decimal
            Dim spssmoney As Decimal
            Dim ggmc As String
            Dim bz As String
        End Structure
        ''' <summary>
        ''' Returns True when bkid is listed in at least one 书单 whose activity window contains the
        ''' current time. The inner query picks the active 书单 numbers by comparing stored times with
        ''' Now rendered through OC_format_DateTime, and the outer query tests membership. Any
        ''' exception shows a message and returns False.
        ''' </summary>
        Public Function SD_check_sp_wsc_sd_have_flag(bkid As Long) As Boolean
            Dim sql = ""
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try

                ' Both bounds are inclusive, so a 书单 whose window starts or ends at exactly this
                ' moment still counts as active.
                sql = "select 单据编号 from 书单总表 where 活动起始时间<= '" & Now.ToString(OC_format_DateTime) & "' and 活动终止时间 >= '" & Now.ToString(OC_format_DateTime) & "'"
                sql = "select bkid from 书单明细表 where bkid=" & bkid & " and 单据编号 in (" & sql & ")"
                CNmain.RunSql(sql, rds)
                If rds.HasRows Then
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception
                MessageBox.Show("检测商品是否在活动有效期内的书单里，失败:" & ex.Message)
                Return False
            Finally
                ' The reader is closed in every path, including the early Return inside the Try.
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Saves a 书单 by delete-then-insert. When sou_djbh is given, SD_del first removes that
        ''' number's header and detail rows, then the header and each entry of sd.mx are inserted
        ''' under sd.djbh, so an edit may also change the number. sd is ByVal, so setting update_rq
        ''' affects only the local copy. The statements run one at a time; an exception shows a
        ''' message and returns False, and rows already written stay.
        ''' </summary>
        Public Function SD_save(ByVal sd As _Sd, ByVal sou_djbh As String) As Boolean
            Dim sql As String = ""
            Try
                If sou_djbh <> "" Then SD_del(sou_djbh)
                sd.update_rq = Now
                sql = "insert into 书单总表(单据编号,书单名称,购买要求,勾选状态,配送方式,配送电话,配送地址,配送联系人,配送时间,运费,提货地址,提货电话,提货联系人,学校,年级,班级,活动起始时间,活动终止时间,更新时间,备注,仓库,门店名称) values ("
                sql &= "'" & SqlText(sd.djbh) & "'"
                sql &= ",'" & SqlText(sd.sdmc) & "'"
                ' gmyq, gxzt and yf are written as unquoted numbers; the text fields go through
                ' SqlText so quotes inside them survive.
                sql &= "," & sd.gmyq
                sql &= "," & sd.gxzt
                sql &= ",'" & SqlText(sd.psmode) & "'"
                sql &= ",'" & SqlText(sd.psdh) & "'"
                sql &= ",'" & SqlText(sd.psdz) & "'"
                sql &= ",'" & SqlText(sd.pslxr) & "'"
                sql &= ",'" & SqlText(sd.pssj) & "'"
                sql &= "," & sd.yf
                sql &= ",'" & SqlText(sd.thdz) & "'"
                sql &= ",'" & SqlText(sd.thdh) & "'"
                sql &= ",'" & SqlText(sd.thlxr) & "'"
                sql &= ",'" & SqlText(sd.xx) & "'"
                sql &= ",'" & SqlText(sd.nj) & "'"
                sql &= ",'" & SqlText(sd.bj) & "'"
                sql &= ",'" & sd.hd_start_rq.ToString(OC_format_DateTime) & "'"
                sql &= ",'" & sd.hd_end_rq.ToString(OC_format_DateTime) & "'"
                sql &= ",'" & sd.update_rq.ToString(OC_format_DateTime) & "'"
                sql &= ",'" & SqlText(sd.bz) & "'"
                sql &= ",'" & SqlText(sd.ckname) & "'"
                sql &= ",'" & SqlText(sd.storename) & "'"
                sql &= ")"
                CNmain.RunSql(sql)

                ' sd.mx must hold at least one element; if it is Nothing, GetUpperBound throws
                ' after the header is already inserted. 顺序 is the loop index, which fixes the
                ' order in which SD_read returns the details.
                For i As Integer = 0 To sd.mx.GetUpperBound(0)
                    sql = "insert into 书单明细表(单据编号,顺序,bkid,单价,限购数量) values ("
                    sql &= "'" & SqlText(sd.djbh) & "'"
                    sql &= "," & i
                    sql &= "," & sd.mx(i).bkid
                    sql &= "," & sd.mx(i).dj
                    sql &= "," & sd.mx(i).xgsl
                    sql &= ")"
                    CNmain.RunSql(sql)
                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("保存书单失败" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Removes a 书单 header and then its detail rows by number. No return type is declared, so
        ''' True or False comes back as Object. SD_save ignores that result and goes on inserting
        ''' even after this method shows a failure message.
        ''' </summary>
        Public Function SD_del(ByVal sd_djbh As String)
            Dim sql As String = ""
            Try
                sql = "delete * from 书单总表 where 单据编号='" & SqlText(sd_djbh) & "'"
                CNmain.RunSql(sql)
                sql = "delete * from 书单明细表 where 单据编号='" & SqlText(sd_djbh) & "'"
                CNmain.RunSql(sql)
                Return True
            Catch ex As Exception
                MessageBox.Show("删除书单失败" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Loads one 书单 (djbh given) or all of them, latest end time first, into SD and returns the
        ''' last index filled. It returns 0 for a single match and -1 when nothing matched or an
        ''' error occurred. Elements are written in place from index 0, so pass an empty array. With
        ''' read_spmx_flag set, each header's details are read in 顺序 order into mx, and no is
        ''' renumbered from 0.
        ''' </summary>
        Public Function SD_read(ByVal djbh As String, ByRef SD() As _Sd, ByVal read_spmx_flag As Boolean) As Integer
            Dim lngrec As Integer
            Dim sql As String = ""
            Dim rds As OleDb.OleDbDataReader = Nothing
            Dim rdsmx As OleDb.OleDbDataReader = Nothing
            lngrec = -1
            Try
                sql = "select * from  书单总表"
                If djbh <> "" Then sql &= " where 单据编号='" & SqlText(djbh) & "'"
                sql &= " order by  活动终止时间 desc"
                CNmain.RunSql(sql, rds)

                Do While rds.Read
                    lngrec = lngrec + 1
                    ReDim Preserve SD(lngrec)
                    With SD(lngrec)
                        ' These columns are assigned without the OC_DbFiledVal helpers, so a NULL
                        ' in any of them raises an exception and the whole read returns -1.
                        .djbh = rds("单据编号")
                        .sdmc = rds("书单名称")
                        .gmyq = rds("购买要求")
                        .gxzt = rds("勾选状态")
                        .psmode = rds("配送方式")
                        .psdh = rds("配送电话")
                        .psdz = rds("配送地址")
                        .pslxr = rds("配送联系人")
                        .pssj = rds("配送时间")
                        .yf = rds("运费")
                        .thdz = rds("提货地址")
                        .thdh = rds("提货电话")
                        .thlxr = rds("提货联系人")
                        .xx = rds("学校")
                        .nj = rds("年级")
                        ' Split on commas: a stored value 1,2,3 gives three entries, while an
                        ' empty value gives one empty entry rather than an empty array.
                        .nj_arr = .nj.Split(","c)
                        .bj = rds("班级")
                        .bj_arr = .bj.Split(","c)
                        .hd_start_rq = OC_DbFiledVal_Ret_DateVal(rds("活动起始时间"))
                        .hd_end_rq = OC_DbFiledVal_Ret_DateVal(rds("活动终止时间"))
                        .update_rq = OC_DbFiledVal_Ret_DateVal(rds("更新时间"))
                        .bz = OC_DbFiledVal_Ret_StrVal(rds("备注"))
                        .ckname = OC_DbFiledVal_Ret_StrVal(rds("仓库"))
                        .storename = OC_DbFiledVal_Ret_StrVal(rds("门店名称"))
                    End With

                    If read_spmx_flag Then
                        Dim mxrec As Integer = -1
                        sql = "select * from  书单明细表  where 单据编号='" & SqlText(SD(lngrec).djbh) & "' order by  顺序 "
                        ' A second reader opens while rds is still positioned on the header; it is
                        ' closed after each header's details so the next header can reuse the
                        ' variable.
                        CNmain.RunSql(sql, rdsmx)
                        Do While rdsmx.Read
                            mxrec = mxrec + 1
                            ReDim Preserve SD(lngrec).mx(mxrec)
                            With SD(lngrec).mx(mxrec)
                                .no = mxrec
                                .bkid = OC_DbFiledVal_Ret_LongVal(rdsmx("bkid"))
                                .dj = OC_DbFiledVal_Ret_DecimalVal(rdsmx("单价"))
                                .xgsl = OC_DbFiledVal_Ret_DecimalVal(rdsmx("限购数量"))
                            End With
                        Loop
                        If Not IsNothing(rdsmx) Then rdsmx.Close()
                    End If
                Loop
                ' Example: three stored lists and an empty djbh return 2, with SD(0) holding the
                ' list that ends latest.
                Return lngrec
            Catch ex As Exception
                MessageBox.Show("保存书单失败" & vbCrLf & ex.Message)
                Return -1
            Finally
                If Not IsNothing(rds) Then rds.Close()
                If Not IsNothing(rdsmx) Then rdsmx.Close()
            End Try
        End Function
        ''' <summary>
        ''' Builds the in-app page path that opens a product; SOFTID S01 and bkid 123 give
        ''' pages/login/login?scene=S01&amp;cpbh=123. With Disp_window_flag set, the path is also
        ''' shown in a modal text window. Returns an empty string, after check_wsc_allow_use has
        ''' shown its reason, when mall use is refused.
        ''' </summary>
        Public Function cread_wxxcx_link_cp_url(ByVal bkid As String, ByVal Disp_window_flag As Boolean) As String
            If check_wsc_allow_use() = False Then
                Return ""
            Else
                Dim url As String = "pages/login/login?scene=" & Class_ocean.SOFTID & "&cpbh=" & bkid.ToString
                If Disp_window_flag Then
                    Dim frm As New frmprompt_text
                    frm.Text = "微商城--商品--链接地址"
                    frm.rtbtext.Text = url
                    frm.ShowDialog()
                End If
                Return url
            End If
        End Function
        ''' <summary>
        ''' Gate used before mall features in this module. The conditions are checked in order, and
        ''' the first one that fails shows its message and returns False: a missing SOFTID is
        ''' reported before a lock, and a lock before a disabled mall flag.
        ''' </summary>
        Public Function check_wsc_allow_use() As Boolean
            If Class_ocean.SOFTID = "" Then
                MessageBox.Show("请先在菜单【增值服务】--【设置商家编号】")
                Return False
            ElseIf Class_ocean.retval_is_lock <> 0 Then
                MessageBox.Show("商家编号已被锁定,请联系管理员")
                Return False
            ElseIf Class_ocean.retval_wsc_use_flag = 0 Then
                MessageBox.Show("您没有开启使用【微商城】功能")
                Return False
            Else
                Return True
            End If
        End Function
        ''' <summary>
        ''' Asks for confirmation, checks mall access, requests an activity code image through
        ''' creatqrcode_goods_sjhdbh and shows the returned picture URL in a non-modal viewer. A
        ''' Nothing or empty number, a No answer or a refused check ends the sub without a request.
        ''' </summary>
        Public Sub creatqrcode_sjhdbh(ByVal sjhdbh As String, ByVal hdmc As String)
            If IsNothing(sjhdbh) Then Exit Sub
            If sjhdbh = "" Then Exit Sub
            If MessageBox.Show("您是要获取此活动在商城中的二维码图片吗?" & vbCrLf & vbCrLf & "微信扫一扫图片,就可以进入【微商城】，并打开活动详情页", "微商城活动码", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then Exit Sub
            If check_wsc_allow_use() = False Then Exit Sub
            Dim picurl As String = creatqrcode_goods_sjhdbh("sjhdbh", sjhdbh)
            If picurl = "" Then
                MessageBox.Show("获取活动二维码失败!")
            Else
                Dim frm As New frmimg_disp
                frm.disp_pic_from_http(picurl, hdmc, "")
                frm.Show()
            End If
        End Sub
        ''' <summary>
        ''' Same flow as creatqrcode_sjhdbh for a 书单 number. sec_text is passed to the viewer as a
        ''' second caption line.
        ''' </summary>
        Public Sub creatqrcode_sd(ByVal sd_djbh As String, ByVal disp_text As String, Optional ByVal sec_text As String = "")
            If IsNothing(sd_djbh) Then Exit Sub
            If sd_djbh = "" Then Exit Sub
            If MessageBox.Show("您是要获取书单在商城中的二维码图片吗?" & vbCrLf & vbCrLf & "微信扫一扫图片,就可以进入【微商城】，并打开书单详情页", "微商城书单码", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then Exit Sub
            If check_wsc_allow_use() = False Then Exit Sub
            Dim picurl As String = creatqrcode_goods_sjhdbh("sd", sd_djbh)
            If picurl = "" Then
                MessageBox.Show("获取商品二维码失败!")
            Else
                Dim frm As New frmimg_disp
                frm.disp_pic_from_http(picurl, disp_text, sec_text)
                frm.Show()
            End If
        End Sub
        ''' <summary>
        ''' Same flow for a product number; the viewer gets disp_text as its caption and no second
        ''' line.
        ''' </summary>
        Public Sub creatqrcode_goods(ByVal cpbh As String, ByVal disp_text As String)
            If IsNothing(cpbh) Then Exit Sub
            If cpbh = "" Then Exit Sub
            If MessageBox.Show("您是要获取商品在商城中的二维码图片吗?" & vbCrLf & vbCrLf & "微信扫一扫图片,就可以进入【微商城】，并打开商品详情页", "微商城商品码", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then Exit Sub
            If check_wsc_allow_use() = False Then Exit Sub
            Dim picurl As String = creatqrcode_goods_sjhdbh("cpbh", cpbh)
            If picurl = "" Then
                MessageBox.Show("获取商品二维码失败!")
            Else
                Dim frm As New frmimg_disp
                frm.disp_pic_from_http(picurl, disp_text, "")
                frm.Show()
            End If
        End Sub
        ''' <summary>
        ''' Single request path for the three code images. qrcode_type selects the opertype and the
        ''' key the number is sent under, and any other type returns an empty string without a
        ''' request; Option Compare Text lets SD or CPBH select the same branches. picurl is
        ''' returned only when retval is "0". Other retvals return an empty string silently, and
        ''' exceptions show a message first.
        ''' </summary>
        Public Function creatqrcode_goods_sjhdbh(ByVal qrcode_type As String, ByVal bh As String) As String
            Try
                Dim j As JObject = New JObject()
                Dim picurl As String = ""
                Select Case qrcode_type
                    Case "sd"
                        j.Add("opertype", "creatqrcode_sd")
                        j.Add("softid", Class_ocean.SOFTID)
                        j.Add("sd_djbh", bh)
                    Case "cpbh"
                        j.Add("opertype", "creatqrcode_goods")
                        j.Add("softid", Class_ocean.SOFTID)
                        j.Add("cpbh", bh)
                    Case "sjhdbh"
                        j.Add("opertype", "creatqrcode_sjhdbh")
                        j.Add("softid", Class_ocean.SOFTID)
                        j.Add("sjhdbh", bh)
                    Case Else
                        Return ""
                End Select
                Dim jsonstr As String = post_wsc(j.ToString)
                ' The request is built with Newtonsoft's JObject, but the reply is parsed with
                ' LitJson. This split runs through every remote call in the module.
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    Return ""
                End If
                picurl = jo("picurl")
                Return picurl
            Catch ex As Exception
                MessageBox.Show("获取【微商城】二维码失败!" & vbCrLf & ex.Message)
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Turns one mall order into a retail sale. It loads the order into ORDER_INFO and copies
        ''' each goods line into the Mdl_导入数据 import arrays. frmqt.wsc_proc then creates the sale
        ''' under a newly allocated number in the order's warehouse and store. Finally the service
        ''' is told the order is finished, and local 出入金记录 rows are re-pointed to the sale. An empty
        ''' djbh returns True without work, and every failure returns False. frmqt is created before
        ''' the Try, so the Finally closes it on every path.
        ''' </summary>
        Public Function proc(ByVal djbh As String) As Boolean
            Dim frm As New frmqt(True)
            Try
                Dim csp As New Class_SP
                If djbh = "" Then Return True
                If Order_info_read(djbh) = False Then
                    MessageBox.Show("订单:" & djbh & " ,不能读取,转销售单失败!")
                    Return False
                End If

                Dim hjspssmoney As Decimal = ORDER_INFO.hjspssmoney
                Dim sjdecmoney As Decimal = ORDER_INFO.sjdecmoney
                Dim spmoney As Decimal = hjspssmoney - sjdecmoney
                Dim psmoney As Decimal = ORDER_INFO.psmoney
                Dim totalmoney As Decimal = ORDER_INFO.totalmoney

                ' Setting the counter back to -1 makes the first ReDim Preserve shrink the shared
                ' import arrays to one element, so lines left from an earlier import are dropped.
                ' An order with no goods lines makes GetUpperBound throw on the Nothing goodslist
                ' and ends in the Catch.
                Mdl_导入数据.IN_Rec_num = -1
                For i As Integer = 0 To ORDER_INFO.goodslist.GetUpperBound(0)
                    Dim bkid As Long = ORDER_INFO.goodslist(i).bkid
                    ' dj is the product's current price from Class_SP, not the catalog price
                    ' Order_info_read stored in soudj, so the discount is measured against today's
                    ' price.
                    Dim dj As Decimal = csp.Get_Sp_Dj(bkid)
                    Dim sl As Decimal = ORDER_INFO.goodslist(i).num
                    Dim zhdj As Decimal = ORDER_INFO.goodslist(i).zhdj
                    Dim zk As Decimal = 1
                    If dj = 0 Then
                        zk = 1
                    Else
                        ' Example: zhdj 7.5 against dj 10 gives 0.75, and the ToString/CDec round
                        ' trip then rounds it to the decimals of OC_format_ZK_Xsd. A zero dj keeps
                        ' zk at 1 instead of dividing by zero.
                        zk = zhdj / dj
                        zk = CDec(zk.ToString(OC_format_ZK_Xsd))
                    End If
                    Mdl_导入数据.IN_Rec_num = Mdl_导入数据.IN_Rec_num + 1
                    ReDim Preserve Mdl_导入数据.IN_bkid(Mdl_导入数据.IN_Rec_num)
                    ReDim Preserve Mdl_导入数据.IN_SL(Mdl_导入数据.IN_Rec_num)
                    ReDim Preserve Mdl_导入数据.IN_DJ(Mdl_导入数据.IN_Rec_num)
                    ReDim Preserve Mdl_导入数据.IN_ZK(Mdl_导入数据.IN_Rec_num)
                    Mdl_导入数据.IN_bkid(Mdl_导入数据.IN_Rec_num) = bkid
                    Mdl_导入数据.IN_DJ(Mdl_导入数据.IN_Rec_num) = dj
                    Mdl_导入数据.IN_ZK(Mdl_导入数据.IN_Rec_num) = zk
                    Mdl_导入数据.IN_SL(Mdl_导入数据.IN_Rec_num) = sl
                Next

                ' The number is requested for YwDj_Type.Lsd and put into the form before wsc_proc
                ' runs. wsc_proc returns the sale number it saved, or an empty string when it did
                ' not save.
                frm.txtdjbh.Text = MyDJBH.Mdl_单据编号.GetORSet_New_Djbh(YwDj_Type.Lsd, False, True)
                Dim sale_djbh As String = frm.wsc_proc(ORDER_INFO.ckname, ORDER_INFO.storename)
                If sale_djbh <> "" Then
                    Dim j As JObject = New JObject()
                    j.Add("opertype", "order_jd_to_already_end")
                    j.Add("softid", Class_ocean.SOFTID)
                    j.Add("order_djbh", ORDER_INFO.djbh)
                    j.Add("sale_djbh", sale_djbh)
                    j.Add("operyg", OC_Curr_Gh)
                    ' The local sale already exists when this request is sent. A non-zero retval
                    ' returns False and skips the 出入金记录 update below.
                    Dim jsonstr As String = post_wsc(j.ToString)
                    Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                    Dim retval As String = jo("retval")
                    If retval <> "0" Then
                        Return False
                    End If
                    ' Rows keyed by the mall order number in 单据类型_单据编号 are re-tagged as
                    ' retail-sale rows of sale_djbh, and the order number is kept in 备注 as
                    ' 商城订单:number.
                    CNmain.RunSql("update 出入金记录 set 单据类型='" & SqlText(YwDj_Type.Lsd) & "', 单据类型_单据编号='" & SqlText(sale_djbh) & "',备注='商城订单:" & SqlText(ORDER_INFO.djbh) & "'  where 单据类型_单据编号='" & SqlText(ORDER_INFO.djbh) & "'")
                Else
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("商城订单:" & djbh & " 生成零售单-proc 失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                frm.Close()
                frm = Nothing
            End Try
        End Function
        ''' <summary>
        ''' Stops an action taken from a stale screen. It reads the order's current progress and
        ''' returns True only when that equals sou_jdname or, if given, sou_jdname2. Example: called
        ''' with 待发货 and 申请取消 while the stored progress is 申请取消, it passes; a stored 已取消 shows the
        ''' latest progress with its time and returns False. A failed read also returns False.
        ''' </summary>
        Public Function order_check_jd(ByVal djbh As String, ByVal sou_jdname As String, Optional ByVal sou_jdname2 As String = "") As Boolean
            Dim jdname As String = ""
            Dim jdtime As String = ""
            If Order_info_get_jd_jdsj(djbh, jdname, jdtime) = False Then
                MessageBox.Show("订单读取失败!")
                Return False
            Else
                If sou_jdname <> jdname Then
                    If sou_jdname2 <> "" Then
                        If sou_jdname2 <> jdname Then
                            MessageBox.Show("订单进度已变更,需要刷新订单后再操作!" & vbCrLf & vbCrLf & "最新进度：" & jdname & vbCrLf & "发生时间：" & jdtime)
                            Return False
                        End If
                    Else
                        MessageBox.Show("订单进度已变更,需要刷新订单后再操作!" & vbCrLf & vbCrLf & "最新进度：" & jdname & vbCrLf & "发生时间：" & jdtime)
                        Return False
                    End If
                End If
                Return True
            End If
        End Function
        ''' <summary>
        ''' Reads only the two progress columns of one order. Both outputs are cleared first, so
        ''' callers see empty strings on any failure; a missing order returns False without a
        ''' message.
        ''' </summary>
        Public Function Order_info_get_jd_jdsj(ByVal djbh As String, ByRef jdname As String, ByRef jdtime As String) As Boolean
            jdname = ""
            jdtime = ""
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try
                str = "select 进度,进度时间 from 微商城_订单总表   where 单据编号 ='" & SqlText(djbh) & "'"
                CNmain.RunSql(str, rds)
                If rds.HasRows = False Then
                    Return False
                End If
                rds.Read()
                jdname = rds("进度").ToString
                jdtime = OC_DbFiledVal_Ret_DateVal(rds("进度时间").ToString).ToString(OC_format_DateTime)
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_订单_读取_失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Fills ORDER_INFO for one order from up to four local queries: the header, the progress
        ''' history, the goods lines joined to bookinfo and, when the delivery mode needs it, the
        ''' pickup address. Assigning Nothing first returns every field to its default, so nothing
        ''' from the previously loaded order survives. The single reader variable is closed before
        ''' each next query. Returns False when the header is missing or any step throws, and
        ''' ORDER_INFO may then be partly filled.
        ''' </summary>
        Public Function Order_info_read(ByVal djbh As String) As Boolean
            ORDER_INFO = Nothing
            Dim rds As OleDb.OleDbDataReader = Nothing
            Dim zt_flag As Boolean
            Try
                str = "select * from 微商城_订单总表   where 单据编号 ='" & SqlText(djbh) & "'"
                CNmain.RunSql(str, rds)
                If rds.HasRows = False Then
                    Return False
                End If
                rds.Read()
                ORDER_INFO.id = OC_DbFiledVal_Ret_LongVal(rds("id").ToString)
                ORDER_INFO.djbh = rds("单据编号").ToString
                ORDER_INFO.ckname = rds("仓库").ToString
                ORDER_INFO.storename = rds("门店名称").ToString
                ORDER_INFO.jd_state = rds("进度").ToString
                ORDER_INFO.jd_rqsj = OC_DbFiledVal_Ret_DateVal(rds("进度时间").ToString).ToString(OC_format_DateTime)
                ORDER_INFO.hykh = rds("会员卡号").ToString
                ' Member name, phone and category are not columns of the order header and stay
                ' empty after this read.
                ORDER_INFO.hy_xm = ""
                ORDER_INFO.hy_sj = ""
                ORDER_INFO.hy_lbname = ""
                ORDER_INFO.rec_she = rds("省").ToString
                ORDER_INFO.rec_shi = rds("市").ToString
                ORDER_INFO.rec_qu = rds("区").ToString
                ORDER_INFO.rec_address = rds("收件地址").ToString
                ORDER_INFO.rec_tel = rds("收件电话").ToString
                ORDER_INFO.rec_sj = rds("收件手机").ToString
                ORDER_INFO.rec_xm = rds("收件人").ToString
                ORDER_INFO.creattime = OC_DbFiledVal_Ret_DateVal(rds("下单时间").ToString).ToString(OC_format_DateTime)
                ORDER_INFO.hjspnum = OC_DbFiledVal_Ret_DecimalVal(rds("合计数量").ToString)
                ORDER_INFO.hjspssmoney = OC_DbFiledVal_Ret_DecimalVal(rds("合计金额").ToString)
                ORDER_INFO.paymode = rds("支付方式").ToString
                ORDER_INFO.psmode = rds("配送方式").ToString
                ORDER_INFO.psmoney = OC_DbFiledVal_Ret_DecimalVal(rds("配送金额").ToString)
                ORDER_INFO.sjdjj_use_code = rds("代金劵号码").ToString
                ORDER_INFO.sjdjj_use_name = rds("代金劵名称").ToString
                ORDER_INFO.sjdjj_dec_money = OC_DbFiledVal_Ret_DecimalVal(rds("代金劵减免金额").ToString)
                ORDER_INFO.jf_use_num = OC_DbFiledVal_Ret_DecimalVal(rds("使用积分数").ToString)
                ORDER_INFO.jf_dec_money = OC_DbFiledVal_Ret_DecimalVal(rds("积分减免金额").ToString)
                ORDER_INFO.sjdecmoney = OC_DbFiledVal_Ret_DecimalVal(rds("商家减免金额").ToString)
                ORDER_INFO.totalmoney = OC_DbFiledVal_Ret_DecimalVal(rds("实收金额").ToString)
                ORDER_INFO.thmoney = OC_DbFiledVal_Ret_DecimalVal(rds("实退金额").ToString)
                ORDER_INFO.sale_djbh = rds("销售单号").ToString
                ORDER_INFO.paytime = rds("收款时间").ToString
                ORDER_INFO.invoice = rds("发票").ToString
                ORDER_INFO.send_gs = rds("物流公司").ToString
                ORDER_INFO.send_dh = rds("物流单号").ToString
                ORDER_INFO.send_sj = rds("发货时间").ToString
                ' order_update_remark applies OC_Str_Rules_BZ_to_zy to a remark before sending it,
                ' while this read applies OC_Str_Rules_BZ_to_char to the stored text.
                ORDER_INFO.remark = OC_Str_Rules_BZ_to_char(rds("备注").ToString)
                ORDER_INFO.PT_flag = OC_DbFiledVal_Ret_BooleanVal(rds("拼团_是否活动"))
                ORDER_INFO.PT_end_rqsj = OC_DbFiledVal_Ret_StrVal(rds("拼团_成团截止时间").ToString)
                ORDER_INFO.PT_tz_flag = OC_DbFiledVal_Ret_BooleanVal(rds("拼团_是否团主"))
                ORDER_INFO.PT_tz_djbh = OC_DbFiledVal_Ret_StrVal(rds("拼团_团主_单据编号").ToString)
                ORDER_INFO.sd_djbh = OC_DbFiledVal_Ret_StrVal(rds("书单单据编号").ToString)
                ORDER_INFO.sd_mc = OC_DbFiledVal_Ret_StrVal(rds("书单名称").ToString)
                ORDER_INFO.sd_xx = OC_DbFiledVal_Ret_StrVal(rds("学校").ToString)
                ORDER_INFO.sd_xsxm = OC_DbFiledVal_Ret_StrVal(rds("学生姓名").ToString)
                ORDER_INFO.sd_xsdh = OC_DbFiledVal_Ret_StrVal(rds("学生电话").ToString)
                ORDER_INFO.sd_xsnj = OC_DbFiledVal_Ret_StrVal(rds("学生年级").ToString)
                ORDER_INFO.sd_xsbj = OC_DbFiledVal_Ret_StrVal(rds("学生班级").ToString)
                ORDER_INFO.lock = OC_DbFiledVal_Ret_IntegetVal(rds("锁单").ToString)
                ORDER_INFO.locksj = OC_DbFiledVal_Ret_StrVal(rds("锁单时间").ToString)
                ORDER_INFO.sd_xsbj = OC_DbFiledVal_Ret_StrVal(rds("学生班级").ToString)
                ORDER_INFO.sd_xsbj = OC_DbFiledVal_Ret_StrVal(rds("学生班级").ToString)
                If Not IsNothing(rds) Then rds.Close()

                ' Progress rows come newest first, so jdlist(0) is the latest step.
                str = "select * from 微商城_订单进度明细   where 单据编号 ='" & SqlText(djbh) & "' order by id desc"
                CNmain.RunSql(str, rds)
                Dim jdrec As Long = -1
                ORDER_INFO.jdlist = Nothing
                Do While rds.Read
                    jdrec = jdrec + 1
                    ReDim Preserve ORDER_INFO.jdlist(jdrec)
                    With ORDER_INFO.jdlist(jdrec)
                        .id = OC_DbFiledVal_Ret_LongVal(rds("id").ToString)
                        .name = rds("进度").ToString
                        .rqsj = OC_DbFiledVal_Ret_DateVal(rds("日期").ToString).ToString(OC_format_DateTime)
                        .remark = rds("备注").ToString
                        .send_dh = rds("配送单号").ToString
                        .send_gs = rds("配送公司").ToString
                    End With
                Loop
                If Not IsNothing(rds) Then rds.Close()

                ' The left join keeps order lines whose bkid has no bookinfo row; for those lines
                ' the catalog columns, including 原价, come back empty.
                str = "select mx.*,sp.单价 as 原价,sp.品名,sp.条形码,sp.单位,sp.出版社,sp.著作,sp.版次 from 微商城_订单明细表 as mx left join bookinfo as sp on mx.bkid=sp.bkid  where 单据编号 ='" & SqlText(djbh) & "' order by id "
                CNmain.RunSql(str, rds)
                Dim sprec As Long = -1
                ORDER_INFO.goodslist = Nothing
                Do While rds.Read
                    sprec = sprec + 1
                    ReDim Preserve ORDER_INFO.goodslist(sprec)
                    With ORDER_INFO.goodslist(sprec)
                        .id = OC_DbFiledVal_Ret_LongVal(rds("id").ToString)
                        .bkid = OC_DbFiledVal_Ret_LongVal(rds("bkid").ToString)
                        .txm = rds("条形码").ToString
                        .cpname = rds("品名").ToString
                        .dw = rds("单位").ToString
                        .cbs = rds("出版社").ToString
                        .zhuzuo = rds("著作").ToString
                        .bc = rds("版次").ToString
                        .soudj = OC_DbFiledVal_Ret_DecimalVal(rds("原价").ToString)
                        .zhdj = OC_DbFiledVal_Ret_DecimalVal(rds("单价").ToString)
                        ' zk is the plain ratio and is not rounded here: 单价 15 against 原价 20 gives
                        ' 0.75, and a zero 原价 gives 1.
                        If .soudj = 0 Then
                            .zk = 1
                        Else
                            .zk = .zhdj / .soudj
                        End If
                        .num = OC_DbFiledVal_Ret_DecimalVal(rds("数量").ToString)
                        .spsoumoney = OC_DbFiledVal_Ret_DecimalVal(rds("金额小计").ToString)
                        .spdecmoney = OC_DbFiledVal_Ret_DecimalVal(rds("减免金额").ToString)
                        .spssmoney = OC_DbFiledVal_Ret_DecimalVal(rds("实收金额").ToString)
                        .ggmc = rds("规格").ToString
                        .bz = rds("备注").ToString
                    End With
                Loop

                ORDER_INFO.zt_she = ""
                ORDER_INFO.zt_shi = ""
                ORDER_INFO.zt_qu = ""
                ORDER_INFO.zt_address = ""
                ORDER_INFO.zt_tel = ""
                ORDER_INFO.zt_lxr = ""
                ORDER_INFO.zt_storename = ""
                ORDER_INFO.zt_ckname = ""

                ' Pickup data is loaded for 自提 orders. For orders tied to a 书单 it is also loaded
                ' when the mode is 配送; for any other order the zt_ fields stay empty.
                zt_flag = False
                If ORDER_INFO.sd_djbh = "" Then
                    If ORDER_INFO.psmode = "自提" Then zt_flag = True
                Else
                    If ORDER_INFO.psmode = "自提" Then zt_flag = True
                    If ORDER_INFO.psmode = "配送" Then zt_flag = True
                End If

                If zt_flag Then
                    If Not IsNothing(rds) Then rds.Close()
                    str = "select * from 微商城_订单自提地址   where 单据编号 ='" & SqlText(djbh) & "'"
                    CNmain.RunSql(str, rds)
                    ' When several pickup rows exist for the order, each overwrites the last, so
                    ' the final row read wins.
                    Do While rds.Read
                        ORDER_INFO.zt_she = rds("省").ToString
                        ORDER_INFO.zt_shi = rds("市").ToString
                        ORDER_INFO.zt_qu = rds("区").ToString
                        ORDER_INFO.zt_address = rds("地址").ToString
                        ORDER_INFO.zt_tel = rds("电话").ToString
                        ORDER_INFO.zt_lxr = rds("联系人").ToString
                        ORDER_INFO.zt_storename = rds("门店名称").ToString
                        ORDER_INFO.zt_ckname = rds("仓库").ToString
                    Loop
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_订单_读取_失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Lists every order of the group purchase that order_djbh belongs to. The first query
        ''' confirms the order is a group-purchase order and takes its leader's order number. The
        ''' second collects all orders carrying that leader number, latest progress time first, into
        ''' DT. DT is always replaced by a new six-column table. False comes back when the order is
        ''' missing, not a group purchase, has no members, or a query throws.
        ''' </summary>
        Public Function order_get_pt_djlist_form_order_djbh(ByVal order_djbh As String, ByRef DT As DataTable) As Boolean
            Dim rds As OleDb.OleDbDataReader = Nothing
            DT = New DataTable
            DT.Columns.Add("是否团主", GetType(Boolean))
            DT.Columns.Add("单据编号", GetType(String))
            DT.Columns.Add("会员卡号", GetType(String))
            DT.Columns.Add("日期", GetType(String))
            DT.Columns.Add("当前进度", GetType(String))
            DT.Columns.Add("成团截止时间", GetType(String))
            Dim pt_flag As Boolean
            Dim tz_djbh As String
            Dim sql As String
            Try
                sql = "select 单据编号,拼团_是否活动,拼团_成团截止时间,拼团_团主_单据编号,会员卡号,进度时间  from  微商城_订单总表  where 单据编号='" & SqlText(order_djbh) & "'"
                CNmain.RunSql(sql, rds)
                If rds.HasRows = False Then
                    Return False
                End If
                rds.Read()
                pt_flag = OC_DbFiledVal_Ret_BooleanVal(rds("拼团_是否活动"))
                If pt_flag = False Then
                    Return False
                End If
                tz_djbh = rds("拼团_团主_单据编号").ToString
                sql = "select 拼团_是否团主,单据编号,拼团_是否活动,拼团_成团截止时间,拼团_团主_单据编号,会员卡号,进度时间,进度  from  微商城_订单总表  where 拼团_团主_单据编号='" & SqlText(tz_djbh) & "'"
                sql &= " order by 进度时间 desc"
                If Not IsNothing(rds) Then rds.Close()
                CNmain.RunSql(sql, rds)
                Do While rds.Read
                    Dim dr As DataRow = DT.NewRow
                    dr("是否团主") = OC_DbFiledVal_Ret_BooleanVal(rds("拼团_是否团主"))
                    dr("单据编号") = rds("单据编号")
                    dr("会员卡号") = rds("会员卡号")
                    ' 日期 holds the member order's 进度时间 formatted with OC_format_DateTime, not the
                    ' order creation time.
                    dr("日期") = OC_DbFiledVal_Ret_DateVal(rds("进度时间")).ToString(OC_format_DateTime)
                    dr("当前进度") = rds("进度")
                    dr("成团截止时间") = rds("拼团_成团截止时间")
                    DT.Rows.Add(dr)
                Loop
                If DT.Rows.Count = 0 Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("读取订单的拼团信息失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Reloads HD_GGXX_ARR with the display items of one ywlx in xh order. An empty find_bh
        ''' returns all items of that ywlx. Otherwise find_mode "=" matches bh exactly and any other
        ''' mode matches bh containing the text. An empty find_bh with mode "=" returns False
        ''' without a query. When no row matched, the array is Nothing even though the result is
        ''' True.
        ''' </summary>
        Public Function HD_GGXX_read_arr(ByVal find_bh As String, ByVal find_mode As String, ByVal ywlx As String) As Boolean
            HD_GGXX_ARR = Nothing
            Dim lngrec As Integer = -1
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try
                If find_bh = "" And find_mode = "=" Then
                    Return False
                End If
                str = "select xh,bh,mc,remark,start_rqsj,end_rqsj,disp_flag,update_rqsj,sprecnum,ywlx,openmode,pageurl  from hyxcx_hd_ggxx "
                str &= "where ywlx = '" & SqlText(ywlx) & "'"
                If find_bh <> "" Then
                    If find_mode = "=" Then
                        str &= "and bh = '" & SqlText(find_bh) & "'"
                    Else
                        str &= "and bh like '%" & SqlText(find_bh) & "%'"
                    End If
                End If
                str &= " order by xh asc"
                CNmain.RunSql(str, rds)

                Do While rds.Read
                    lngrec = lngrec + 1
                    ReDim Preserve HD_GGXX_ARR(lngrec)
                    With HD_GGXX_ARR(lngrec)
                        .xh = OC_DbFiledVal_Ret_IntegetVal(rds("xh"))
                        .bh = rds("bh")
                        ' mc, remark and pageurl pass through OC_Str_Rules_BZ_to_char here, while
                        ' HD_GGXX_save applies OC_Str_Rules_BZ_to_zy to the same three fields
                        ' before writing, so the pair must stay matched.
                        .mc = OC_Str_Rules_BZ_to_char(rds("mc"))
                        .remark = OC_Str_Rules_BZ_to_char(rds("remark"))
                        .start_rqsj = OC_DbFiledVal_Ret_DateVal(rds("start_rqsj"))
                        .end_rqsj = OC_DbFiledVal_Ret_DateVal(rds("end_rqsj"))
                        .disp_flag = OC_DbFiledVal_Ret_BooleanVal(rds("disp_flag"))
                        .update_rqsj = OC_DbFiledVal_Ret_DateVal(rds("update_rqsj"))
                        .sprecnum = OC_DbFiledVal_Ret_IntegetVal(rds("sprecnum"))
                        .ywlx = OC_DbFiledVal_Ret_StrVal(rds("ywlx"))
                        .pageurl = OC_Str_Rules_BZ_to_char(OC_DbFiledVal_Ret_StrVal(rds("pageurl")))
                        .openmode = OC_DbFiledVal_Ret_StrVal(rds("openmode"))
                    End With
                Loop
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_展示项目信息_读取_失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Deletes each listed bh from hyxcx_hd_ggxx with one statement per element. A Nothing list
        ''' returns False. An exception stops at that element, and earlier deletions stay done.
        ''' </summary>
        Public Function HD_GGXX_del(ByVal bh() As String) As Boolean
            Try
                If IsNothing(bh) Then Return False
                For i As Integer = 0 To bh.GetUpperBound(0)
                    str = "delete * from hyxcx_hd_ggxx where bh='" & SqlText(bh(i)) & "'"
                    CNmain.RunSql(str)
                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_展示项目信息_删除_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Returns the highest xh within one ywlx, or 0 when that ywlx has no items or the query
        ''' fails, so the first item saved for a ywlx gets xh 1.
        ''' </summary>
        Private Function Hg_GGXX_get_maxxh(ByVal ywlx As String) As Integer
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try
                str = "select top 1 xh  from hyxcx_hd_ggxx "
                str &= "where ywlx = '" & SqlText(ywlx) & "'"
                str &= "order by  xh desc"
                CNmain.RunSql(str, rds)
                If rds.HasRows = False Then
                    Return 0
                End If
                rds.Read()
                Return OC_DbFiledVal_Ret_IntegetVal(rds("xh"))
            Catch ex As Exception
                MessageBox.Show("获取活动最大顺序号失败!" & vbCrLf & ex.Message)
                Return 0
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Saves HD_GGXX_ARR(0). An empty soubh inserts a new item with the next xh and a generated
        ''' bh. A non-empty soubh updates that item, keeping its xh, and clears its product list
        ''' first. Either way the product list is then written from bkidlist. The With targets the
        ''' array element itself, so afterwards it holds the converted text and the final bh.
        ''' Returns that bh, or an empty string when openmode is empty or a statement fails.
        ''' </summary>
        Public Function HD_GGXX_save(ByVal soubh As String) As String
            Try
                With HD_GGXX_ARR(0)
                    If .openmode = "" Then
                        MessageBox.Show("您没有选择项目点击打开方式")
                        Return ""
                    End If
                    Dim spnum As Integer = 0
                    If Not IsNothing(.bkidlist) Then spnum = .bkidlist.GetUpperBound(0) + 1
                    ' The conversions change the stored element, so saving the same element again
                    ' applies OC_Str_Rules_BZ_to_zy to already converted text.
                    .mc = OC_Str_Rules_BZ_to_zy(.mc)
                    .remark = OC_Str_Rules_BZ_to_zy(.remark)
                    .pageurl = OC_Str_Rules_BZ_to_zy(.pageurl)
                    If soubh = "" Then
                        .xh = Hg_GGXX_get_maxxh(.ywlx) + 1
                        ' The generated bh is hd- followed by the yyMMddHHmmss time and three
                        ' millisecond digits, 18 characters in all.
                        .bh = "hd-" & Now.ToString("yyMMddHHmmss") & Now.Millisecond.ToString("000")
                        str = "insert into hyxcx_hd_ggxx ( bh,mc,remark,start_rqsj,end_rqsj,disp_flag,update_rqsj,sprecnum,ywlx,openmode,pageurl,xh ) values ("
                        str &= "'" & SqlText(.bh) & "'"
                        str &= ",'" & SqlText(.mc) & "'"
                        str &= ",'" & SqlText(.remark) & "'"
                        str &= ",'" & .start_rqsj.ToString(OC_format_DateTime) & "'"
                        str &= ",'" & .end_rqsj.ToString(OC_format_DateTime) & "'"
                        ' A Boolean joined into the SQL text renders as True or False.
                        str &= "," & .disp_flag
                        str &= ",'" & Now.ToString(OC_format_DateTime) & "'"
                        str &= "," & .sprecnum
                        str &= ",'" & SqlText(.ywlx) & "'"
                        str &= ",'" & SqlText(.openmode) & "'"
                        str &= ",'" & SqlText(.pageurl) & "'"
                        str &= "," & .xh
                        str &= ")"
                    Else
                        .bh = soubh
                        str = "update hyxcx_hd_ggxx set  "
                        str &= " mc='" & SqlText(.mc) & "'"
                        str &= " ,remark='" & SqlText(.remark) & "'"
                        str &= " ,start_rqsj='" & .start_rqsj.ToString(OC_format_DateTime) & "'"
                        str &= " ,end_rqsj='" & .end_rqsj.ToString(OC_format_DateTime) & "'"
                        str &= " ,disp_flag=" & .disp_flag
                        str &= " ,update_rqsj='" & Now.ToString(OC_format_DateTime) & "'"
                        str &= " ,sprecnum=" & .sprecnum
                        str &= " ,ywlx='" & SqlText(.ywlx) & "'"
                        str &= " ,openmode='" & SqlText(.openmode) & "'"
                        str &= " ,pageurl='" & SqlText(.pageurl) & "'"
                        str &= " where bh='" & SqlText(.bh) & "'"
                        ' On update the old product rows are removed before the insert loop below,
                        ' so bkidlist replaces the list entirely; an update with bkidlist Nothing
                        ' leaves the item with no products.
                        CNmain.RunSql("delete * from hyxcx_hd_ggxx_splist where bh='" & SqlText(.bh) & "'")
                    End If
                    CNmain.RunSql(str)
                    If Not IsNothing(.bkidlist) Then
                        For i As Integer = 0 To .bkidlist.GetUpperBound(0)
                            str = "insert into hyxcx_hd_ggxx_splist ( bh,bkid ) values ("
                            str &= "'" & SqlText(.bh) & "'"
                            str &= "," & .bkidlist(i)
                            str &= ")"
                            CNmain.RunSql(str)
                        Next
                    End If
                    Return .bh
                End With
            Catch ex As Exception
                MessageBox.Show("微商城_展示项目信息_保存_失败!" & vbCrLf & ex.Message)
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Rewrites xh as 1, 2, 3 and so on in the order of bh, within one ywlx. For example
        ''' {"hd-a","hd-b"} sets hd-a to 1 and hd-b to 2. Items of that ywlx missing from the list
        ''' keep their old xh, and a Nothing list counts as success.
        ''' </summary>
        Public Function HD_GGXX_re_xh(ByVal ywlx As String, ByVal bh() As String) As Boolean
            Try
                If IsNothing(bh) Then Return True
                For i As Integer = 0 To bh.GetUpperBound(0)
                    CNmain.RunSql("update hyxcx_hd_ggxx set xh=" & (i + 1).ToString & " where bh='" & SqlText(bh(i)) & "' and ywlx='" & SqlText(ywlx) & "'")
                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("更新活动的顺序失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Reloads FeedBack_ARR. A non-empty fk_djbh fetches that one feedback and ignores every
        ''' other filter. Otherwise rows are limited to fk_rqsj between sr and er and, optionally,
        ''' to one member. hf_state -1 keeps only unanswered rows (empty hf_rqsj_str), 1 only
        ''' answered rows, and any other value both. Results sort by member, then newest first.
        ''' </summary>
        Public Function FeedBack_read_arr(ByVal fk_djbh As String, ByVal sr As Date, ByVal er As Date, ByVal find_hykh As String, hf_state As Integer) As Boolean
            FeedBack_ARR = Nothing
            Dim lngrec As Integer = -1
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try
                str = "select bh,hykh,fk_rqsj,fk_remark ,hf_rqsj_str,hf_remark,hf_gh  from hyxcx_feedback "
                If fk_djbh <> "" Then
                    str &= "where bh = '" & SqlText(fk_djbh) & "'"
                Else
                    str &= " where [fk_rqsj] between ###" & sr.ToString(OC_format_DateTime) & "### and ###" & er.ToString(OC_format_DateTime) & "###"
                    If find_hykh <> "" Then str &= "and hykh = '" & SqlText(find_hykh) & "'"
                    Select Case hf_state
                        Case -1
                            str &= "and hf_rqsj_str = ''"
                        Case 1
                            str &= "and hf_rqsj_str <> ''"
                    End Select
                    str &= " order by hykh asc , fk_rqsj desc"
                End If

                CNmain.RunSql(str, rds)

                Do While rds.Read
                    lngrec = lngrec + 1
                    ReDim Preserve FeedBack_ARR(lngrec)
                    With FeedBack_ARR(lngrec)
                        .bh = rds("bh").ToString
                        .hykh = rds("hykh").ToString
                        .fk_rqsj = OC_DbFiledVal_Ret_DateVal(rds("fk_rqsj"))
                        .fk_remark = OC_Str_Rules_BZ_to_char(rds("fk_remark").ToString)
                        .hf_rqsj_str = rds("hf_rqsj_str").ToString
                        .hf_remark = OC_Str_Rules_BZ_to_char(rds("hf_remark").ToString)
                        .hf_gh = rds("hf_gh").ToString
                    End With
                Loop
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_会员反馈_读取_失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        Public Structure _msgcent_msglist
            Dim id As Long
            Dim djbh As String
            Dim msgtype As String
            Dim sendtime As String
            Dim sendid As String
            Dim recid As String
            Dim msgcontent1 As String
            Dim msgcontent2 As String
            Dim msgcontent3 As String
            Dim looktime As String

        End Structure

        Public Structure msgcent_msgtype
            Const ddsqth = "订单申请退货"
            Const ddyth = "订单已退货"
            Const ddsqqx = "订单申请取消"
            Const ddyqx = "订单已取消"
            Const newtalk = "新客服消息"
            Const ddyzf = "订单已支付"
            Const ddyfh = "订单已发货"
            Const ddkth = "订单可提货"
            Const ddysh = "订单已收货"
            Const ddygj = "订单已改价"

            Const msghd = "活动"
            Const sqjj = "申请拒绝"
            Const ddnewadd = "提交新订单"
            Const ddysl = "订单已受理"
            Const remarkchg = "订单留言已修改"
            Const ddytj = "订单已调价"

            Const ddyct = "订单已成团"
            Const ddptcancel = "订单已取消,原因:期限内未能成团"
        End Structure


        Public Structure talk_msgtype
            Const text = "text"
            Const img = "img"
            Const more = "more"
        End Structure
        ''' <summary>
        ''' Module-wide scratch buffer for SQL text. Each method that uses it rebuilds it from the
        ''' start before running it, so no value carries over between calls.
        ''' </summary>
        Dim str As String = ""

        ''' <summary>
        ''' Makes a value fit inside a single-quoted SQL literal by doubling each single quote, so
        ''' it's becomes it''s. Nothing becomes an empty string, so a missing value is written as
        ''' ''.
        ''' </summary>
        Private Function SqlText(ByVal value As String) As String
            If value Is Nothing Then Return ""
            Return value.Replace("'", "''")
        End Function

        ''' <summary>
        ''' Deletes each listed keyword from 微商城_关键字热搜; a Nothing list counts as success.
        ''' </summary>
        Public Function searchkeywords_hot_del(ByVal bh() As String) As Boolean
            Try
                If IsNothing(bh) Then Return True
                For i As Integer = 0 To bh.GetUpperBound(0)
                    str = "delete * from 微商城_关键字热搜 where 关键字='" & SqlText(bh(i)) & "'"
                    CNmain.RunSql(str)
                    str = "select "
                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_关键字热搜_删除_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Deletes each listed feedback by bh; a Nothing list counts as success, and an exception
        ''' stops at that element.
        ''' </summary>
        Public Function FeedBack_del(ByVal bh() As String) As Boolean
            Try
                If IsNothing(bh) Then Return True
                For i As Integer = 0 To bh.GetUpperBound(0)
                    str = "delete * from hyxcx_feedback where bh='" & SqlText(bh(i)) & "'"
                    CNmain.RunSql(str)
                    str = "select "
                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_客户反馈_删除_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Stores a reply on one feedback row. The text goes through OC_Str_Rules_BZ_to_zy,
        ''' matching the OC_Str_Rules_BZ_to_char applied by FeedBack_read_arr. A non-empty
        ''' hf_rqsj_str is what makes that read count the row as answered. Returns bh, or an empty
        ''' string after a message on failure.
        ''' </summary>
        Public Function FeedBack_hf(ByVal bh As String, ByVal hf_rqsj_str As String, ByVal hf_remark As String, ByVal hf_gh As String) As String
            Try
                hf_remark = OC_Str_Rules_BZ_to_zy(hf_remark)
                str = "update hyxcx_feedback set  "
                str &= " hf_rqsj_str='" & SqlText(hf_rqsj_str) & "'"
                str &= " ,hf_remark='" & SqlText(hf_remark) & "'"
                str &= " ,hf_gh='" & SqlText(hf_gh) & "'"
                str &= " where bh='" & SqlText(bh) & "'"
                CNmain.RunSql(str)
                Return bh
            Catch ex As Exception
                MessageBox.Show("微商城_客户反馈_保存_失败!" & vbCrLf & ex.Message)
                Return ""
            End Try
        End Function


        ''获取展示销售商品的条件
        Public Function get_hyxcx_allow_sale_sp_sql()
            ' Builds a subquery that selects the bkid values the mall may show for sale, or
            ' returns an empty string when no limit applies. Two independent parts are combined:
            ' the online product list in 微商城_线上商品 and a stock condition on book仓库 chosen by
            ' Hy_wxxcx_disp_kcbz_sp. No return type is declared, so the text comes back as Object.
            Dim sql = ""
            Dim zhuyaosql = ""
            Dim wangshangsql = ""
            Dim kcsql = ""
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try
                ' An empty 微商城_线上商品 means no online restriction. A row with bkid -1 also lifts it;
                ' otherwise only listed products qualify.
                sql = "select top 1 bkid from 微商城_线上商品 "
                If Not IsNothing(rds) Then rds.Close()
                CNmain.RunSql(sql, rds)
                If rds.HasRows = False Then
                    wangshangsql = ""
                Else
                    sql = "select bkid from 微商城_线上商品 where bkid=-1"
                    If Not IsNothing(rds) Then rds.Close()
                    CNmain.RunSql(sql, rds)
                    If rds.HasRows = True Then
                        wangshangsql = ""
                    Else
                        wangshangsql = "select bkid from 微商城_线上商品"
                    End If
                End If

                ' The stock condition uses the warehouse Hy_wxxcx_ckname; the value -1 demands a
                ' positive quantity, while 0 accepts any non-zero one, negative included.
                Select Case Hy_wxxcx_disp_kcbz_sp
                    Case 0
                        kcsql = "select bkid from book仓库 where 数量<>0 and 仓库='" & SqlText(Hy_wxxcx_ckname) & "'"
                    Case -1
                        kcsql = "select bkid from book仓库 where 数量>0 and 仓库='" & SqlText(Hy_wxxcx_ckname) & "'"
                    Case Else
                        kcsql = ""
                End Select

                If wangshangsql = "" Then
                    If kcsql = "" Then
                        Return ""
                    Else
                        Return kcsql
                    End If
                Else
                    If kcsql = "" Then
                        Return wangshangsql
                    Else
                        ' Both parts present: warehouse 总仓 with mode -1 and a real online list
                        ' give select bkid from book仓库 where 数量>0 and 仓库='总仓' and bkid in (select
                        ' bkid from 微商城_线上商品).
                        Return kcsql & " and bkid in (" & wangshangsql & ")"
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show("获取线上商品筛选sql语句失败!" & vbCrLf & ex.Message)
                Return ""
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try

        End Function
        ''' <summary>
        ''' Deletes each listed review by 评价单号; a Nothing list counts as success.
        ''' </summary>
        Public Function KhPj_del(ByVal bh() As String) As Boolean
            Try
                If IsNothing(bh) Then Return True
                For i As Integer = 0 To bh.GetUpperBound(0)
                    str = "delete * from 微商城_评价表 where 评价单号='" & SqlText(bh(i)) & "'"
                    CNmain.RunSql(str)

                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_评价表_删除_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Same pattern as FeedBack_hf for product reviews. It stores the reply time, the converted
        ''' text and the staff number by 评价单号, and returns that number, or an empty string on
        ''' failure.
        ''' </summary>
        Public Function KhPj_hf(ByVal pjdh As String, ByVal hf_rqsj_str As String, ByVal hf_remark As String, ByVal hf_gh As String) As String
            Try
                hf_remark = OC_Str_Rules_BZ_to_zy(hf_remark)
                str = "update 微商城_评价表 set  "
                str &= " 回复时间='" & SqlText(hf_rqsj_str) & "'"
                str &= " ,回复内容='" & SqlText(hf_remark) & "'"
                str &= " ,回复工号='" & SqlText(hf_gh) & "'"
                str &= " where 评价单号='" & SqlText(pjdh) & "'"
                CNmain.RunSql(str)
                Return pjdh
            Catch ex As Exception
                MessageBox.Show("微商城_评价表_回复操作_失败!" & vbCrLf & ex.Message)
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Same filtering as FeedBack_read_arr, applied to 评价时间 and 回复时间. A non-empty pj_djbh
        ''' fetches one review; otherwise the range, member and hf_state filters apply. The left
        ''' join to bookinfo adds the product fields.
        ''' </summary>
        Public Function KhPj_read_arr(ByVal pj_djbh As String, ByVal sr As Date, ByVal er As Date, ByVal find_hykh As String, hf_state As Integer) As Boolean
            KhPj_ARR = Nothing
            Dim lngrec As Integer = -1
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try
                str = "select 评价单号,订单编号,会员卡号,评价时间 ,评价内容,回复时间,回复内容,回复工号,pj.bkid,bk.条形码,bk.品名,bk.出版社,bk.版次,bk.著作  from 微商城_评价表 as pj left join bookinfo as bk on pj.bkid=bk.bkid "
                If pj_djbh <> "" Then
                    str &= "where 评价单号 = '" & SqlText(pj_djbh) & "'"
                Else
                    str &= " where [评价时间] between ###" & sr.ToString(OC_format_DateTime) & "### and ###" & er.ToString(OC_format_DateTime) & "###"
                    If find_hykh <> "" Then str &= "and 会员卡号 = '" & SqlText(find_hykh) & "'"
                    Select Case hf_state
                        Case -1
                            str &= "and 回复时间 = ''"
                        Case 1
                            str &= "and 回复时间 <> ''"

                    End Select

                    str &= " order by 会员卡号 asc , 评价时间 desc"

                End If

                CNmain.RunSql(str, rds)

                Do While rds.Read
                    lngrec = lngrec + 1
                    ReDim Preserve KhPj_ARR(lngrec)
                    With KhPj_ARR(lngrec)
                        .pjdh = rds("评价单号").ToString
                        .ddbh = rds("订单编号").ToString
                        .hykh = rds("会员卡号").ToString
                        .bkid = OC_DbFiledVal_Ret_LongVal(rds("bkid").ToString)
                        .sp_txm = OC_DbFiledVal_Ret_StrVal(rds("条形码"))
                        .sp_mc = OC_DbFiledVal_Ret_StrVal(rds("品名"))
                        .sp_cbs = OC_DbFiledVal_Ret_StrVal(rds("出版社"))
                        .sp_zhuzuo = OC_DbFiledVal_Ret_StrVal(rds("著作"))
                        .sp_bc = OC_DbFiledVal_Ret_StrVal(rds("版次"))

                        .pj_rqsj = OC_DbFiledVal_Ret_DateVal(rds("评价时间"))
                        .pj_remark = OC_Str_Rules_BZ_to_char(rds("评价内容").ToString)
                        .hf_rqsj_str = rds("回复时间").ToString
                        .hf_remark = OC_Str_Rules_BZ_to_char(rds("回复内容").ToString)
                        .hf_gh = rds("回复工号").ToString
                    End With
                Loop
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_评价表_读取_失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Deletes browsing records by numeric id; a Nothing list counts as success.
        ''' </summary>
        Public Function KhVisit_del(ByVal id() As Long) As Boolean
            Try
                If IsNothing(id) Then Return True
                For i As Integer = 0 To id.GetUpperBound(0)
                    str = "delete * from 微商城_浏览痕迹 where id=" & id(i)
                    CNmain.RunSql(str)
                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_浏览痕迹_删除_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reloads KhVisit_ARR with visits whose 日期时间 falls between sr and er, optionally for one
        ''' member. rq keeps the 日期 column as text, while rqsj holds the full time as a Date.
        ''' </summary>
        Public Function KhVisit_read_arr(ByVal sr As Date, ByVal er As Date, ByVal find_hykh As String) As Boolean
            KhVisit_ARR = Nothing
            Dim lngrec As Integer = -1
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try

                str = "select pj.id,会员卡号,日期,日期时间,pj.bkid,bk.条形码,bk.品名,bk.出版社,bk.版次,bk.著作 from 微商城_浏览痕迹 as pj left join bookinfo as bk on pj.bkid=bk.bkid "
                str &= " where [日期时间] between ###" & sr.ToString(OC_format_DateTime) & "### and ###" & er.ToString(OC_format_DateTime) & "###"
                If find_hykh <> "" Then str &= "and 会员卡号 = '" & SqlText(find_hykh) & "'"
                str &= " order by 会员卡号 asc , 日期时间 desc"
                CNmain.RunSql(str, rds)

                Do While rds.Read
                    lngrec = lngrec + 1
                    ReDim Preserve KhVisit_ARR(lngrec)
                    With KhVisit_ARR(lngrec)

                        .id = OC_DbFiledVal_Ret_LongVal(rds("id").ToString)
                        .hykh = rds("会员卡号").ToString
                        .bkid = OC_DbFiledVal_Ret_LongVal(rds("bkid").ToString)
                        .sp_txm = OC_DbFiledVal_Ret_StrVal(rds("条形码"))
                        .sp_mc = OC_DbFiledVal_Ret_StrVal(rds("品名"))
                        .sp_cbs = OC_DbFiledVal_Ret_StrVal(rds("出版社"))
                        .sp_zhuzuo = OC_DbFiledVal_Ret_StrVal(rds("著作"))
                        .sp_bc = OC_DbFiledVal_Ret_StrVal(rds("版次"))
                        .rqsj = OC_DbFiledVal_Ret_DateVal(rds("日期时间"))
                        .rq = rds("日期").ToString
                    End With
                Loop
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_浏览痕迹_读取_失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Filled by KhSpFollow_read_arr; Nothing when no follow record matched.
        ''' </summary>
        Public KhSpfollow_ARR() As _kh_spfollow
        Public Structure _kh_spfollow
            Dim id As Long
            Dim hykh As String
            Dim bkid As Long
            Dim sp_txm As String
            Dim sp_mc As String
            Dim sp_cbs As String
            Dim sp_zhuzuo As String
            Dim sp_bc As String
            Dim rq As Date

        End Structure

        ''' <summary>
        ''' Deletes product-follow records by numeric id; a Nothing list counts as success.
        ''' </summary>
        Public Function KhSpFollow_del(ByVal id() As Long) As Boolean
            Try
                If IsNothing(id) Then Return True
                For i As Integer = 0 To id.GetUpperBound(0)
                    str = "delete * from 微商城_商品关注 where id=" & id(i)
                    CNmain.RunSql(str)
                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_商品关注_删除_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reloads KhSpfollow_ARR with follow records whose 关注日期 falls between sr and er,
        ''' optionally for one member, sorted by member and then newest first.
        ''' </summary>
        Public Function KhSpFollow_read_arr(ByVal sr As Date, ByVal er As Date, ByVal find_hykh As String) As Boolean
            KhSpfollow_ARR = Nothing
            Dim lngrec As Integer = -1
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try
                str = "select pj.id,会员卡号,关注日期,pj.bkid,bk.条形码,bk.品名,bk.出版社,bk.版次,bk.著作 from 微商城_商品关注 as pj left join bookinfo as bk on pj.bkid=bk.bkid "
                str &= " where [关注日期] between ###" & sr.ToString(OC_format_DateTime) & "### and ###" & er.ToString(OC_format_DateTime) & "###"
                If find_hykh <> "" Then str &= "and 会员卡号 = '" & SqlText(find_hykh) & "'"
                str &= " order by 会员卡号 asc , 关注日期 desc"
                CNmain.RunSql(str, rds)

                Do While rds.Read
                    lngrec = lngrec + 1
                    ReDim Preserve KhSpfollow_ARR(lngrec)
                    With KhSpfollow_ARR(lngrec)

                        .id = OC_DbFiledVal_Ret_LongVal(rds("id").ToString)
                        .hykh = rds("会员卡号").ToString
                        .bkid = OC_DbFiledVal_Ret_LongVal(rds("bkid").ToString)
                        .sp_txm = OC_DbFiledVal_Ret_StrVal(rds("条形码"))
                        .sp_mc = OC_DbFiledVal_Ret_StrVal(rds("品名"))
                        .sp_cbs = OC_DbFiledVal_Ret_StrVal(rds("出版社"))
                        .sp_zhuzuo = OC_DbFiledVal_Ret_StrVal(rds("著作"))
                        .sp_bc = OC_DbFiledVal_Ret_StrVal(rds("版次"))
                        .rq = OC_DbFiledVal_Ret_DateVal(rds("关注日期"))
                    End With
                Loop
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_商品关注_读取_失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Refills the province list with every level-1 row of 省市区表. The combo's text is saved
        ''' before Clear and restored afterwards, so the shown name survives the refill. There is no
        ''' error handling here, so a query failure reaches the caller.
        ''' </summary>
        Public Sub fill_cmbshe(ByRef cmbshe As ComboBox)

            Dim currname As String = cmbshe.Text
            cmbshe.Items.Clear()
            Dim sql = "select name from 省市区表 where level =1"
            Dim rds As OleDb.OleDbDataReader = Nothing
            CNmain.RunSql(sql, rds)

            Do While rds.Read
                cmbshe.Items.Add(rds("name"))
            Loop

            cmbshe.Text = currname

            If Not IsNothing(rds) Then rds.Close()
        End Sub
        ''' <summary>
        ''' Lists the level-2 rows belonging to the named province. Rows are tied by id range, not
        ''' by a parent column: the bounds keep the province id's first two digits, so id 320000
        ''' selects ids above 320000 up to 329999. An empty or unknown province leaves the list
        ''' empty.
        ''' </summary>
        Public Sub fill_cmbshi(ByRef cmbshi As ComboBox, ByVal curr_she As String)
            Dim currname As String = cmbshi.Text
            cmbshi.Items.Clear()
            If curr_she = "" Then Exit Sub

            Dim sql As String = ""

            Dim rds As OleDb.OleDbDataReader = Nothing
            Dim currid = 0
            sql = "select id from 省市区表 where level =1 and name='" & SqlText(curr_she) & "'"
            If Not IsNothing(rds) Then rds.Close()
            CNmain.RunSql(sql, rds)
            If rds.HasRows Then
                rds.Read()
                currid = rds("id")
            Else
                If Not IsNothing(rds) Then rds.Close()
                Exit Sub
            End If

            ' The province id must have at least two digits for Substring; CInt of the joined text
            ' gives the numeric bounds.
            Dim startid As Integer = CInt(currid.ToString.Substring(0, 2) & "0000")
            Dim endid As Integer = CInt(currid.ToString.Substring(0, 2) & "9999")

            sql = "select name  from 省市区表 where level =2 and id>" & startid.ToString & " And id<=" & endid.ToString
            If Not IsNothing(rds) Then rds.Close()
            CNmain.RunSql(sql, rds)

            Do While rds.Read
                cmbshi.Items.Add(rds("name"))
            Loop
            cmbshi.Text = currname

            If Not IsNothing(rds) Then rds.Close()


        End Sub
        ''' <summary>
        ''' Finds the province as fill_cmbshi does, then the city within that range. It lists
        ''' level-3 rows whose ids share the city's first four digits, so city 320100 selects ids
        ''' above 320100 up to 320199. A missing or unknown province or city leaves the list empty.
        ''' </summary>
        Public Sub fill_cmbqu(ByRef cmbqu As ComboBox, ByVal curr_she As String, ByVal curr_shi As String)
            Dim currname As String = cmbqu.Text
            cmbqu.Items.Clear()
            If curr_she = "" Then Exit Sub
            If curr_shi = "" Then Exit Sub
            Dim sql As String = ""

            Dim rds As OleDb.OleDbDataReader = Nothing
            Dim currid = 0
            sql = "select id from 省市区表 where level =1 and name='" & SqlText(curr_she) & "'"
            If Not IsNothing(rds) Then rds.Close()
            CNmain.RunSql(sql, rds)
            If rds.HasRows Then
                rds.Read()
                currid = rds("id")
            Else
                If Not IsNothing(rds) Then rds.Close()
                Exit Sub
            End If

            Dim startid As Integer = CInt(currid.ToString.Substring(0, 2) & "0000")
            Dim endid As Integer = CInt(currid.ToString.Substring(0, 2) & "9999")
            Dim currid2 = 0
            sql = "select id  from 省市区表 where level =2 and id>" & startid.ToString & " And id<=" & endid.ToString & " and name='" & SqlText(curr_shi) & "'"
            If Not IsNothing(rds) Then rds.Close()

            CNmain.RunSql(sql, rds)
            If rds.HasRows Then
                rds.Read()
                currid2 = rds("id")
            Else
                If Not IsNothing(rds) Then rds.Close()
                Exit Sub
            End If

            Dim start2id As Integer = CInt(currid2.ToString.Substring(0, 4) & "00")
            Dim end2id As Integer = CInt(currid2.ToString.Substring(0, 4) & "99")

            sql = "select name  from 省市区表 where level =3 and id>" & start2id.ToString & " And id<=" & end2id.ToString

            If Not IsNothing(rds) Then rds.Close()

            CNmain.RunSql(sql, rds)

            Do While rds.Read
                cmbqu.Items.Add(rds("name"))
            Loop
            If Not IsNothing(rds) Then rds.Close()
            cmbqu.Text = currname
            If Not IsNothing(rds) Then rds.Close()

        End Sub

        ''' <summary>
        ''' Deletes an order on the remote service once the staff permission 微商城_订单_删除 passes; an
        ''' empty number counts as done. A non-zero retval shows the service's errmsg and returns
        ''' False. No local table is changed here.
        ''' </summary>
        Public Function Order_del(ByVal order_djbh As String) As Boolean
            Try
                If order_djbh = "" Then Return True
                If Not Mdl_相关函数_员工.OC_Check_Ygqx("微商城_订单_删除", True, "") Then Return False
                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_del")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("order_djbh", order_djbh)
                j.Add("operyg", OC_Curr_Gh)
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")

                If retval <> "0" Then
                    Dim errmsg As String = jo("errmsg")
                    MessageBox.Show(errmsg)
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_订单_删除_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Asks the service to cancel every group purchase whose deadline has passed. A refusal is
        ''' logged through Sysrec_Add with the service's errmsg, with no message box, while an
        ''' exception still shows one.
        ''' </summary>
        Public Function order_qxdd_all_pt_out_end_rqsj() As Boolean
            Try
                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_qxdd_all_pt_out_end_rqsj")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("operyg", OC_Curr_Gh)
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    Dim errmsg As String = jo("errmsg")
                    Sysrec_Add(Now, OC_Curr_Gh, "取消订单--拼团超期未能成团的订单-失败," & errmsg)
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("取消订单--拼团超期未能成团的订单--操作失败" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Counts one product's order lines in the local tables. The pting_ outputs cover lines
        ''' whose order progress is 拼团中. The ptok_ outputs cover lines whose progress is anything
        ''' but 拼团中, 已退货 or 已取消, which includes orders that never were group purchases. Each detail
        ''' row adds one to the order count, so an order with the product on two lines counts twice.
        ''' All four outputs are zeroed first.
        ''' </summary>
        Public Function order_pt_get_ordernum_salenum_from_cpbh(ByVal bkid As Long,
                                                                ByRef pting_ordernum As Integer,
                                                                ByRef pting_salenum As Decimal,
                                                                ByRef ptok_ordernum As Integer,
                                                                ByRef ptok_salenum As Integer
                                                                ) As Boolean

            Dim sql As String = ""
            Dim rds As OleDb.OleDbDataReader = Nothing
            pting_ordernum = 0
            pting_salenum = 0
            ptok_ordernum = 0
            ptok_salenum = 0
            Try

                ' With the left join, a line without a header has a NULL 进度, which matches neither
                ' this condition nor the NOT IN below.
                sql = "select mx.数量 from 微商城_订单明细表 as mx left join  微商城_订单总表 as zb  on mx.单据编号=zb.单据编号 "
                sql &= " where bkid=" & bkid.ToString
                sql &= " and 进度='拼团中'"

                CNmain.RunSql(sql, rds)

                Do While rds.Read
                    pting_ordernum += 1
                    pting_salenum += OC_DbFiledVal_Ret_DecimalVal(rds("数量"))
                Loop

                If Not IsNothing(rds) Then rds.Close()

                sql = "select mx.数量 from 微商城_订单明细表 as mx left join  微商城_订单总表 as zb  on mx.单据编号=zb.单据编号 "
                sql &= " where bkid=" & bkid.ToString
                sql &= " and 进度  not in ('拼团中' , '已退货' , '已取消') "
                CNmain.RunSql(sql, rds)

                Do While rds.Read
                    ptok_ordernum += 1
                    ' ptok_salenum is an Integer, so each new total is converted back from Decimal
                    ' and fractional quantities are rounded away.
                    ptok_salenum += OC_DbFiledVal_Ret_DecimalVal(rds("数量"))
                Loop

                Return True
            Catch ex As Exception
                MessageBox.Show("统计商品的拼团数量失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Cancels or refunds an order after the permission 微商城_订单_取消及退货 passes. The order is
        ''' reloaded into ORDER_INFO, so the decision uses its stored progress. The first Select
        ''' collects a reason and, for paid states, the refund amount and method through a dialog,
        ''' and a cancelled dialog returns False. The second Select either sends order_qxdd to the
        ''' service or refuses the state.
        ''' </summary>
        Public Function Order_cancel_or_th(ByVal djbh As String) As Boolean
            Try
                If Not Mdl_相关函数_员工.OC_Check_Ygqx("微商城_订单_取消及退货", True, "") Then Return False
                Dim jd As String = "已取消"
                Dim jdbz As String = ""
                Dim jdbzself As String = ""
                Dim Class_hy As New Class_hy

                If IsNothing(djbh) Then Return False
                If Order_info_read(djbh) = False Then Return False


                ' Defaults used when no dialog runs: the full received amount, 现金 as the refund
                ' method and an empty reason. A 拼团中 order is sent with exactly these values.
                Dim refundmoney As Decimal = ORDER_INFO.totalmoney
                Dim tkjsfs As String = "现金"
                Select Case ORDER_INFO.jd_state
                    ' An unpaid order needs only a reason, so the default amount and method are
                    ' sent unchanged.
                    Case "待支付"
                        Dim frm As New frmselect_cmb
                        frm.lbmc.Text = "取消订单原因:"
                        frm.Text = "取消订单原因:"
                        Fill_Ywdjbz(frm.cmbmc)
                        frm.btndjbz_gl.Visible = True
                        frm.cmbmc.DropDownStyle = ComboBoxStyle.DropDown
                        If frm.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                            Return False
                        End If
                        jdbz = OC_Str_Rules(frm.cmbmc.Text)


                    ' Paid and request states open the refund dialog, prefilled with the order's
                    ' amounts. The refund can be set from 0 up to the amount received: with a
                    ' total of 50.00 and 30 entered, tk_je is sent as 30.00.
                    Case Order_Jd.wait_send, Order_Jd.wait_rec, Order_Jd.wait_th, Order_Jd.already_rec, Order_Jd.sqqx, Order_Jd.sqth
                        If ORDER_INFO.jd_state = Order_Jd.already_rec Or ORDER_INFO.jd_state = Order_Jd.sqth Then
                            jd = Order_Jd.already_exit
                        End If
                        Dim frm As New frmset_hyxcx_input_thmoney
                        frm.lbhjspssmoney.Text = ORDER_INFO.hjspssmoney.ToString("0.00")
                        frm.lbpsmoney.Text = ORDER_INFO.psmoney.ToString("0.00")
                        frm.lbjf_dec_money.Text = ORDER_INFO.jf_dec_money.ToString("0.00")
                        frm.lbsjdjj_dec_money.Text = ORDER_INFO.sjdjj_dec_money.ToString("0.00")
                        frm.lbsjdecmoney.Text = ORDER_INFO.sjdecmoney.ToString("0.00")
                        frm.lbtotalmoney.Text = ORDER_INFO.totalmoney.ToString("0.00")
                        frm.nudval.Minimum = 0
                        frm.nudval.Maximum = ORDER_INFO.totalmoney
                        frm.nudval.Value = ORDER_INFO.totalmoney
                        Fill_Ywdjbz(frm.cmbmc)

                        frm.lbpaymode.Text = ORDER_INFO.paymode
                        ' An order paid through 微信 may be refunded there or to 卡内余额; any other pay
                        ' mode is offered 卡内余额 only.
                        If ORDER_INFO.paymode = Order_paymode.wxzf Then
                            frm.cmbtkjsfs.Items.Clear()
                            frm.cmbtkjsfs.Items.Add(Order_paymode.wxzf)
                            frm.cmbtkjsfs.Items.Add(Order_paymode.knye) ''卡内余额
                            frm.cmbtkjsfs.Text = Order_paymode.wxzf
                        Else
                            frm.cmbtkjsfs.Items.Clear()
                            frm.cmbtkjsfs.Items.Add(Order_paymode.knye)
                            frm.cmbtkjsfs.Text = Order_paymode.knye
                        End If
                        frm.cmbmc.DropDownStyle = ComboBoxStyle.DropDown

                        If frm.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                            Return False
                        End If

                        refundmoney = frm.nudval.Value
                        jdbz = OC_Str_Rules(frm.cmbmc.Text)
                        tkjsfs = frm.cmbtkjsfs.Text

                End Select

                Select Case ORDER_INFO.jd_state
                    ' These states send the cancellation with the chosen reason, method and
                    ' amount. Finished, cancelled or returned orders are refused with a message.
                    ' Any progress text not named in either list returns True without a request.
                    Case Order_Jd.pting, Order_Jd.wait_pay, Order_Jd.wait_send, Order_Jd.wait_rec, Order_Jd.wait_th, Order_Jd.already_rec, Order_Jd.already_rec, Order_Jd.sqqx, Order_Jd.sqth

                        Dim jsonstr As String
                        Dim j As JObject = New JObject()
                        j.Add("opertype", "order_qxdd")
                        j.Add("softid", Class_ocean.SOFTID)
                        j.Add("order_djbh", ORDER_INFO.djbh)
                        j.Add("sendid", Class_ocean.SOFTID)
                        j.Add("recid", ORDER_INFO.hykh)
                        j.Add("remark", jdbz)
                        j.Add("tk_jsfs", tkjsfs)
                        j.Add("tk_je", refundmoney.ToString("0.00"))
                        j.Add("operyg", OC_Curr_Gh)
                        jsonstr = post_wsc(j.ToString)
                        Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                        Dim retval As String = jo("retval")
                        If retval <> "0" Then
                            Dim errmsg As String = jo("errmsg")
                            MessageBox.Show(errmsg)
                            Return False
                        Else
                            ' Only a cancellation the service accepted is written to the system
                            ' log.
                            Sysrec_Add(Now, OC_Curr_Gh, "微商城订单--取消--单号:" & djbh)
                        End If
                        Return True
                    Case Order_Jd.already_end
                        MessageBox.Show("订单已完结,不可以再次操作!")
                        Return False
                    Case Order_Jd.already_cancel
                        MessageBox.Show("订单已取消,不可以再次操作!")
                        Return False
                    Case Order_Jd.already_exit
                        MessageBox.Show("订单已退货,不可以再次操作!")
                        Return False
                    Case Else
                        Return True

                End Select
            Catch ex As Exception
                MessageBox.Show("商城订单_取消_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The request takes the order number and member from ORDER_INFO, not from order_djbh or
        ''' hykh, so Order_info_read must have loaded this same order before the call. order_djbh
        ''' appears only in the error message. A refusal shows the service's errmsg.
        ''' </summary>
        Public Function order_update_remark(ByVal order_djbh As String, ByVal hykh As String, ByVal remark As String, ByVal sendmsg_flag As Boolean) As Boolean
            Try
                Dim sendremark = OC_Str_Rules_BZ_to_zy(remark)

                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_chg_remark")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("order_djbh", ORDER_INFO.djbh)
                j.Add("sendid", Class_ocean.SOFTID)
                j.Add("recid", ORDER_INFO.hykh)
                j.Add("remark", sendremark)
                j.Add("operyg", OC_Curr_Gh)
                ' sendmsg travels as the text "1" or "0", telling the service whether to notify
                ' the member.
                Dim sendstr = "1"
                If sendmsg_flag = False Then
                    sendstr = "0"
                End If
                j.Add("sendmsg", sendstr)
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    Dim errmsg As String = jo("errmsg")
                    MessageBox.Show(errmsg)
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("商城订单:" & order_djbh & " 修改留言" & " 失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Sends the new lock value as text for the service to apply; a refusal shows the service's
        ''' errmsg and returns False.
        ''' </summary>
        Public Function order_update_lock_val(ByVal order_djbh As String, lock_val As Integer) As Boolean
            Try
                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_chg_lock")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("order_djbh", order_djbh)
                j.Add("lock", lock_val.ToString)
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    Dim errmsg As String = jo("errmsg")
                    MessageBox.Show(errmsg)
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("商城订单:" & order_djbh & " 调价--配送金额" & " 失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Asks the service to move the order to warehouse newckname; a refusal shows errmsg and
        ''' returns False.
        ''' </summary>
        Public Function order_update_ck(ByVal order_djbh As String, newckname As String) As Boolean
            Try
                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_chg_ckname")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("order_djbh", order_djbh)
                j.Add("newckname", newckname)
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    Dim errmsg As String = jo("errmsg")
                    MessageBox.Show(errmsg)
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("商城订单:" & order_djbh & " 调价--配送金额" & " 失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Switches the order's receiving address to the member's saved address shdzid on the
        ''' service, and always asks it to notify the member.
        ''' </summary>
        Public Function order_chg_shdz(ByVal order_djbh As String, ByVal hykh As String, shdzid As String) As Boolean
            Try
                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_chg_shdz")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("order_djbh", order_djbh)
                j.Add("hykh", hykh)
                j.Add("shdzid", shdzid)
                j.Add("sendid", Class_ocean.SOFTID)
                j.Add("recid", hykh)
                j.Add("sendmsg", "1")
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    MessageBox.Show("修改--收货地址失败:" & vbCrLf & jo("errmsg").ToString)
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("商城订单:" & order_djbh & " 修改--收货地址失败" & " 失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Switches the order's pickup point to address_id on the service, with member notification
        ''' always requested.
        ''' </summary>
        Public Function order_chg_ztdz(ByVal order_djbh As String, ByVal hykh As String, address_id As String) As Boolean

            Try
                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_chg_ztdz")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("order_djbh", order_djbh)
                j.Add("hykh", hykh)
                j.Add("address_id", address_id)
                j.Add("sendid", Class_ocean.SOFTID)
                j.Add("recid", hykh)
                j.Add("sendmsg", "1")
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    MessageBox.Show("修改--自提地址失败:" & vbCrLf & jo("errmsg").ToString)
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("商城订单:" & order_djbh & " 修改--收货地址" & " 失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Unlike most change requests this one sends no operyg, and a refusal returns False
        ''' without showing errmsg, leaving any report to the caller. The amount is sent with two
        ''' decimals, so 8.5 goes as 8.50.
        ''' </summary>
        Public Function order_update_psmoney(ByVal order_djbh As String, ByVal hykh As String, ByVal new_je As Decimal, sendmsg_flag As Boolean) As Boolean
            Try
                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_chg_psmoney")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("order_djbh", order_djbh)
                j.Add("sendid", Class_ocean.SOFTID)
                j.Add("recid", hykh)
                j.Add("newpsmoney", new_je.ToString("0.00"))
                Dim sendstr = "1"
                If sendmsg_flag = False Then
                    sendstr = "0"
                End If
                j.Add("sendmsg", sendstr)
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("商城订单:" & order_djbh & " 调价--配送金额" & " 失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Changes the merchant reduction of the whole order. The amount is sent with two decimals,
        ''' and a refusal returns False without a message.
        ''' </summary>
        Public Function order_update_sjdecmoney(ByVal order_djbh As String, ByVal hykh As String, ByVal new_je As Decimal, sendmsg_flag As Boolean) As Boolean
            Try
                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_chg_sjdecmoney")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("order_djbh", order_djbh)
                j.Add("sendid", Class_ocean.SOFTID)
                j.Add("recid", hykh)
                j.Add("newsjdecmoney", new_je.ToString("0.00"))
                j.Add("operyg", OC_Curr_Gh)
                Dim sendstr = "1"
                If sendmsg_flag = False Then
                    sendstr = "0"
                End If
                j.Add("sendmsg", sendstr)
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("商城订单:" & order_djbh & " 调价--商家减免金额" & " 失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Changes the reduction on one product line, named by bkid sent as cpbh. As with the other
        ''' price changes, a refusal returns False silently.
        ''' </summary>
        Public Function order_update_goods_je(ByVal order_djbh As String, ByVal hykh As String, ByVal bkid As Long, ByVal new_je As Decimal, sendmsg_flag As Boolean) As Boolean
            Try
                Dim jsonstr As String
                Dim j As JObject = New JObject()
                j.Add("opertype", "order_chg_goods_decmoney")
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("order_djbh", order_djbh)
                j.Add("cpbh", bkid.ToString)
                j.Add("sendid", Class_ocean.SOFTID)
                j.Add("recid", hykh)
                j.Add("newdecmoney", new_je.ToString("0.00"))
                j.Add("operyg", OC_Curr_Gh)
                Dim sendstr = "1"
                If sendmsg_flag = False Then
                    sendstr = "0"
                End If
                j.Add("sendmsg", sendstr)
                jsonstr = post_wsc(j.ToString)
                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(jsonstr)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("商城订单:" & order_djbh & " 调价--商品金额" & " 失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''展示点击-订单
        Public Sub Look_dj(ByVal djbh As String)
            ' Opens the order detail window modally. load_dj_info may close the form, so it is
            ' checked again before ShowDialog.
            Dim frm As New frmset_hyxcx_order_info
            If frm Is Nothing OrElse frm.IsDisposed = True Then
                Exit Sub
            End If

            frm.load_dj_info(djbh)
            If frm Is Nothing OrElse frm.IsDisposed = True Then
                Exit Sub
            End If

            frm.ShowDialog()

        End Sub
        ''' <summary>
        ''' Starts a JSON POST to hysale_modelmessage_send without waiting for it. True means only
        ''' that the upload began; the reply and any later error of UploadDataAsync are not observed
        ''' here. Exceptions raised while starting are logged through Sysrec_Add.
        ''' </summary>
        Public Function post_hysale_modelmessage_send_async(ByVal parameters As String) As Boolean
            Try
                Dim wc As New System.Net.WebClient()
                wc.Headers.Add("Content-Type", "application/json;charset=UTF-8")
                wc.Headers.Add("Accept", "application/json")
                Dim data As Byte() = Text.Encoding.GetEncoding("UTF-8").GetBytes(parameters)
                Dim msgtui As System.Uri = New System.Uri(hysale_modelmessage_send)
                wc.UploadDataAsync(msgtui, "POST", data)
                Return True
            Catch ex As Exception
                Sysrec_Add(Now, OC_Curr_Gh, "公众号--消息推送失败:" & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Synchronous form of the same post. Returns the UTF-8 reply text, or Nothing after
        ''' logging when the request fails.
        ''' </summary>
        Public Function old_post_hysale_modelmessage_send(ByVal parameters As String) As String


            Dim responseData As String = Nothing

            Try
                Dim wc As New System.Net.WebClient()
                wc.Headers.Add("Content-Type", "application/json;charset=UTF-8")
                wc.Headers.Add("Accept", "application/json")
                Dim data As Byte() = Text.Encoding.GetEncoding("UTF-8").GetBytes(parameters)
                Dim b As Byte() = wc.UploadData(hysale_modelmessage_send, "POST", data)
                responseData = Text.Encoding.UTF8.GetString(b)

            Catch ex As Exception
                Sysrec_Add(Now, OC_Curr_Gh, "公众号--消息推送失败:" & ex.Message)
            End Try
            Return responseData
        End Function

        ''' <summary>
        ''' Each remote mall request in this module except the refund goes through here. The JSON
        ''' text is posted UTF-8 encoded to wsc_http, and the reply bytes are decoded as UTF-8. On
        ''' any failure the exception text is shown and Nothing is returned, which callers then pass
        ''' to LitJson.
        ''' </summary>
        Public Function post_wsc(ByVal parameters As String) As String
            Dim responseData As String = Nothing

            Try
                Dim wc As New System.Net.WebClient()
                wc.Headers.Add("Content-Type", "application/json;charset=UTF-8")
                wc.Headers.Add("Accept", "application/json")
                Dim data As Byte() = Text.Encoding.GetEncoding("UTF-8").GetBytes(parameters)
                Dim b As Byte() = wc.UploadData(wsc_http, "POST", data)
                responseData = Text.Encoding.UTF8.GetString(b)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Return responseData
        End Function
        ''' <summary>
        ''' Posts a refund to wsc_refund directly rather than through post_wsc. The amount must be
        ''' above zero and is sent in hundredths, so 12.34 becomes 1234. CInt rounds halves to even,
        ''' so 12.345 gives 1234. A non-zero retval shows errmsg and returns False.
        ''' </summary>
        Public Function post_wsc_refund(ByVal djbh As String, ByVal tkje As Decimal) As Boolean
            Try
                If tkje <= 0 Then
                    MessageBox.Show("退款金额要求大于0!")
                    Return False
                End If


                Dim tkje_fen As Integer = CInt(tkje * 100)

                Dim j As JObject = New JObject()
                j.Add("softid", Class_ocean.SOFTID)
                j.Add("djbh", djbh)
                j.Add("ywlx", "wsc")
                j.Add("tkje", tkje_fen.ToString)
                Dim responseData As String = Nothing
                Dim wc As New System.Net.WebClient()
                wc.Headers.Add("Content-Type", "application/json;charset=UTF-8")
                wc.Headers.Add("Accept", "application/json")
                Dim data As Byte() = Text.Encoding.GetEncoding("UTF-8").GetBytes(j.ToString)
                Dim b As Byte() = wc.UploadData(wsc_refund, "POST", data)
                responseData = Text.Encoding.UTF8.GetString(b)

                Dim jo As LitJson.JsonData = LitJson.JsonMapper.ToObject(responseData)
                Dim retval As String = jo("retval")
                If retval <> "0" Then
                    MessageBox.Show("退款失败:" & vbCrLf & jo("errmsg").ToString)
                    Return False
                End If
                Return True
            Catch ex As Exception
                MessageBox.Show("退款失败:" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Reuses an open chat window when Check_WinForm_Open finds one. It maximises and focuses
        ''' that window and selects hykh when one is given. Otherwise it creates a new window with
        ''' hykh preselected through Default_select_hykh before Show. Errors while reusing are
        ''' swallowed and fall through to creating a new window.
        ''' </summary>
        Public Sub window_talk_open(ByVal hykh As String)
            If check_wsc_allow_use() = False Then Exit Sub

            Dim ret = Check_WinForm_Open("frmset_hyxcx_chat")
            If IsNothing(ret) = False Then
                Try

                    DirectCast(ret, frmset_hyxcx_chat).WindowState = System.Windows.Forms.FormWindowState.Maximized
                    DirectCast(ret, frmset_hyxcx_chat).TopLevel = True
                    DirectCast(ret, frmset_hyxcx_chat).Visible = True
                    DirectCast(ret, frmset_hyxcx_chat).Focus()
                    If hykh <> "" Then DirectCast(ret, frmset_hyxcx_chat).select_hy_disp_talk(hykh)
                    Exit Sub
                Catch ex As Exception

                End Try
            End If

            Dim frm As New frmset_hyxcx_chat

            If frm Is Nothing OrElse frm.IsDisposed = True Then
                Exit Sub
            End If

            frm.Default_select_hykh = hykh
            frm.Show()
            frm.TopLevel = True
        End Sub

        ''' <summary>
        ''' Display names offered for a page link. Each name must have a matching branch in
        ''' pageurl_get_url and pageurl_get_name, and the leading empty item maps to an empty path.
        ''' </summary>
        Public Sub pageurl_fill(ByRef cmb As ComboBox)
            cmb.Items.Clear()
            cmb.Items.Add("")
            cmb.Items.Add("领券中心")
            cmb.Items.Add("建议反馈")
            cmb.Items.Add("关于我们")
            cmb.Items.Add("邀新返利")
            cmb.Items.Add("订单中心")
            cmb.Items.Add("客服")
            cmb.Items.Add("拼团商品列表")
            cmb.Items.Add("我的")
            cmb.Text = ""

        End Sub
        ''' <summary>
        ''' Maps a name to its page path. Any unlisted text, including the empty choice, returns an
        ''' empty string, and the comparison ignores case because of Option Compare Text.
        ''' </summary>
        Public Function pageurl_get_url(ByRef cmb As ComboBox) As String
            If cmb.Text = "建议反馈" Then
                Return "/pages/sj/feedback/list/list"
            ElseIf cmb.Text = "领券中心" Then
                Return "/pages/djj/djj_ljhd/djj_ljhd"
            ElseIf cmb.Text = "关于我们" Then
                Return "/pages/sj/info/info"
            ElseIf cmb.Text = "邀新返利" Then
                Return "/pages/sj/code/code"
            ElseIf cmb.Text = "订单中心" Then
                Return "/pages/order/list/list?orderjd=''"
            ElseIf cmb.Text = "客服" Then
                Return "/pages/contact/contact"
            ElseIf cmb.Text = "拼团商品列表" Then
                Return "/pages/goods/list/list?valtype=ptsplist"
            ElseIf cmb.Text = "我的" Then
                Return "/pages/sj/me/me"

            Else
                Return ""
            End If
        End Function
        ''' <summary>
        ''' Reverse of pageurl_get_url, used to show a stored path as its name. Because of Option
        ''' Compare Text, /Pages/sj/me/me still maps to 我的, and an unknown path gives an empty name.
        ''' </summary>
        Public Function pageurl_get_name(ByRef pageurl As String) As String
            If pageurl = "/pages/sj/feedback/list/list" Then
                Return "建议反馈"
            ElseIf pageurl = "/pages/djj/djj_ljhd/djj_ljhd" Then
                Return "领券中心"
            ElseIf pageurl = "/pages/sj/info/info" Then
                Return "关于我们"
            ElseIf pageurl = "/pages/sj/code/code" Then
                Return "邀新返利"
            ElseIf pageurl = "/pages/order/list/list?orderjd=''" Then
                Return "订单中心"
            ElseIf pageurl = "/pages/contact/contact" Then
                Return "客服"
            ElseIf pageurl = "/pages/goods/list/list?valtype=ptsplist" Then
                Return "拼团商品列表"
            ElseIf pageurl = "/pages/sj/me/me" Then
                Return "我的"
            Else
                Return ""
            End If
        End Function
        ''' <summary>
        ''' Reloads Zt_address_ARR with all pickup addresses, or only the one with the given
        ''' address_id, ordered by address_id.
        ''' </summary>
        Public Function Zt_address_read_arr(ByVal address_id As String) As Boolean
            Zt_address_ARR = Nothing
            Dim lngrec As Integer = -1
            Dim rds As OleDb.OleDbDataReader = Nothing
            Try
                str = "select address_id,省,市,区,地址,电话,联系人,门店名称,仓库,默认 from 微商城_自提地址 "
                If address_id <> "" Then
                    str &= " where address_id='" & SqlText(address_id) & "'"
                End If
                str &= " order by address_id asc "

                CNmain.RunSql(str, rds)

                Do While rds.Read
                    lngrec = lngrec + 1
                    ReDim Preserve Zt_address_ARR(lngrec)
                    With Zt_address_ARR(lngrec)
                        .address_id = OC_DbFiledVal_Ret_StrVal(rds("address_id").ToString)
                        .she = OC_DbFiledVal_Ret_StrVal(rds("省"))
                        .shi = OC_DbFiledVal_Ret_StrVal(rds("市").ToString)
                        .qu = OC_DbFiledVal_Ret_StrVal(rds("区"))
                        .address = OC_DbFiledVal_Ret_StrVal(rds("地址"))
                        .tel = OC_DbFiledVal_Ret_StrVal(rds("电话"))
                        .lxr = OC_DbFiledVal_Ret_StrVal(rds("联系人"))
                        .storename = OC_DbFiledVal_Ret_StrVal(rds("门店名称"))
                        .ckname = OC_DbFiledVal_Ret_StrVal(rds("仓库"))
                        .default_address_flag = OC_DbFiledVal_Ret_BooleanVal(rds("默认"))
                    End With
                Loop
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_自提地址_读取_失败!" & vbCrLf & ex.Message)

                Return False
            Finally
                If Not IsNothing(rds) Then rds.Close()
            End Try
        End Function
        ''' <summary>
        ''' Deletes each listed pickup address; a Nothing list counts as success. Zt_address_save
        ''' also calls this to replace an existing row.
        ''' </summary>
        Public Function Zt_address_del(ByVal address_id() As String) As Boolean
            Try
                If IsNothing(address_id) Then Return True
                For i As Integer = 0 To address_id.GetUpperBound(0)
                    str = "delete * from 微商城_自提地址 where address_id='" & SqlText(address_id(i)) & "'"
                    CNmain.RunSql(str)
                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_自提地址_删除_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function


        ''' <summary>
        ''' An existing address_id is saved by deleting that row and inserting it again under the
        ''' same id; an empty id gets a new GUID string. When the address is marked default, every
        ''' row's 默认 is cleared first, so the new row is the only default. A non-default save leaves
        ''' other rows alone. The id is set on the ByVal copy, so the caller does not receive it.
        ''' </summary>
        Public Function Zt_address_save(ByVal Zt_address_info As _Zt_address) As Boolean
            Try
                If IsNothing(Zt_address_info) Then Return True
                Dim sou As Guid = Nothing
                If Zt_address_info.address_id <> "" Then
                    Dim arr(0) As String
                    arr(0) = Zt_address_info.address_id
                    Zt_address_del(arr)
                Else
                    sou = Guid.NewGuid 'GUID赋值
                    Zt_address_info.address_id = sou.ToString
                End If

                If Zt_address_info.default_address_flag = True Then
                    str = "update 微商城_自提地址 set 默认=false"
                    CNmain.RunSql(str)

                End If

                str = "insert into 微商城_自提地址 (address_id,省,市,区,地址,电话,联系人,门店名称,仓库,默认 ) values ( "
                str &= "'" & SqlText(Zt_address_info.address_id) & "'"
                str &= ",'" & SqlText(Zt_address_info.she) & "'"
                str &= ",'" & SqlText(Zt_address_info.shi) & "'"
                str &= ",'" & SqlText(Zt_address_info.qu) & "'"
                str &= ",'" & SqlText(Zt_address_info.address) & "'"
                str &= ",'" & SqlText(Zt_address_info.tel) & "'"
                str &= ",'" & SqlText(Zt_address_info.lxr) & "'"
                str &= ",'" & SqlText(Zt_address_info.storename) & "'"
                str &= ",'" & SqlText(Zt_address_info.ckname) & "'"
                str &= "," & Zt_address_info.default_address_flag
                str &= ")"
                CNmain.RunSql(str)

                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_自提地址_保存_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Writes a new receiving address straight into the local order header, unlike the
        ''' order_chg_ methods, which go through the service. she, shi and qu fill 省, 市 and 区, and
        ''' address, tel and lxr fill the address, phone and recipient.
        ''' </summary>
        Public Function Order_sj_address_chg(ByVal order_djbh As String, ByVal Zt_address_info As _Zt_address) As Boolean
            Try
                If IsNothing(Zt_address_info) Then Return True


                ' frmset_hyxcx_order_chg_sj_address passes the mobile (手机) in storename.
                str = "update 微商城_订单总表 set 省='" & SqlText(Zt_address_info.she) & "',市='" & SqlText(Zt_address_info.shi) & "',区='" &
                    SqlText(Zt_address_info.qu) & "',收件地址='" & SqlText(Zt_address_info.address) & "',收件电话='" & SqlText(Zt_address_info.tel) & "',收件手机='" &
                    SqlText(Zt_address_info.storename) & "',收件人='" & SqlText(Zt_address_info.lxr) & "'" &
                    " where 单据编号 ='" & SqlText(order_djbh) & "'"

                CNmain.RunSql(str)
                Return True
            Catch ex As Exception
                MessageBox.Show("微商城_订单_更改收件地址_失败!" & vbCrLf & ex.Message)
                Return False
            End Try
        End Function
    End Module
End Namespace
