' Sets up module-wide values and looks up named parameters. System_Init_Val first calls
' SysVal_read with an empty argument, then System_Default_init assigns fixed labels to the fields
' of HD_time_type, LSHD, YwDj_Type, YwDj_Zt and YwDj_DwType. Get_para_val searches the name/value
' arrays held in this module's private state.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyVal
Partial Module Mdl_读系统表
    ''' <summary>
    ''' These are parallel arrays, so entry k of Para_Item_name pairs with entry k of Para_Item_val;
    ''' each has indexes 0 to 500, and Get_para_val reads only 1 through Para_Item_n.
    ''' </summary>
    Private Para_Item_name(500) As String
    Private Para_Item_val(500) As String
    Private Para_Item_n As Long
    Dim SQLparam As New OleDbParameter
    Dim SQLapt As New OleDbDataAdapter
    Dim SQLstr As Text.StringBuilder
    Dim i As Integer
    Dim pass_str As String = "YOUR_SYSTEM_TABLE_PASSWORD"
    ''' <summary>
    ''' SysVal_read runs before System_Default_init, so the fixed labels are assigned after the read
    ''' step returns.
    ''' </summary>
    Public Sub System_Init_Val()
        SysVal_read("")
        System_Default_init()
    End Sub
    Public Sub System_Default_init()
        ' Every assignment here is a constant, so repeated calls leave the same values.
        HD_time_type.sjfw = "sjfw"
        HD_time_type.day = "day"
        HD_time_type.week = "week"
        HD_time_type.month = "month"
        LSHD.DPZK = "单品折扣"
        LSHD.KBXS = "捆绑销售"
        LSHD.MJJE = "满就减金额"
        LSHD.MJZK = "满就再打折"
        LSHD.GSPZSP = "购指定商品赠送商品"
        LSHD.RXSPZH = "任选商品组合"
        LSHD.GDZHXS = "固定组合销售"
        YwDj_Type.Bs_zsd = "报损单"
        YwDj_Type.Bs_ydd = "报损待审核单"
        YwDj_Type.By_zsd = "报溢单"
        YwDj_Type.By_ydd = "报溢待审核单"
        YwDj_Type.Pd_zsd = "盘点单"
        YwDj_Type.Pd_ydd = "盘点待审核单"
        YwDj_Type.Zc_zsd = "转仓单"
        YwDj_Type.Zc_ydd = "转仓待审核单"
        YwDj_Type.jh_cjtzd = "进货差价调整单"
        YwDj_Type.Jh_zsd = "进货单"
        YwDj_Type.Jh_ydd = "进货待审核单"
        YwDj_Type.Pf_cjtzd = "销售差价调整单"
        YwDj_Type.Pf_zsd = "批发单"
        YwDj_Type.Pf_ydd = "批发待审核单"
        YwDj_Type.Lsd = "零售单"
        YwDj_Type.Lsthd = "零售退货单"
        YwDj_Type.Skd = "收款单"
        YwDj_Type.Yskd = "预收款单"
        YwDj_Type.Fkd = "付款单"
        YwDj_Type.Yfkd = "预付款单"
        YwDj_Type.Hycz = "会员充值单"
        YwDj_Type.Cj = "出金"
        YwDj_Type.Rj = "入金"
        YwDj_Type.Qtsr = "其它收入"
        YwDj_Type.Fyzc = "费用支出"
        YwDj_Type.Qcjz = "期初建帐"
        YwDj_Type.Use_Ysje = "使用预收金额"
        YwDj_Type.Ysje = "预收金额"
        YwDj_Type.Use_Yfje = "使用预付金额"
        YwDj_Type.Yfje = "预付金额"
        YwDj_Type.Db_zsd = "调拨单"
        YwDj_Type.Db_ydd = "调拨待审核单"
        YwDj_Type.Zj = "租借"
        YwDj_Type.Sjyd = "图书预订"
        YwDj_Type.ICcz = "IC卡充值"
        YwDj_Zt.YXDJ = "有效"
        YwDj_Zt.ZFDJ = "作废"
        YwDj_DwType.Qtsr = "其它收入"
        YwDj_DwType.Qcjz = "期初建帐"
        YwDj_DwType.Lsd = "零售单"
        YwDj_DwType.Kh = "客户"
        YwDj_DwType.Fyzc = "费用支出"
        YwDj_DwType.Gys = "供应商"
        YwDj_DwType.ZJ_hy = "会员"
        YwDj_DwType.ZJ_sk = "散客"
        YwDj_DwType.Gs = "公司"
        ' PT and Dj_hd belong to YwDj_Type even though they are set after the YwDj_DwType group.
        YwDj_Type.PT = "拼团"
        YwDj_Type.Dj_hd = "单据核对"
    End Sub


    ''' <summary>
    ''' The search is linear and ignores case because both names are upper-cased. The first match
    ''' wins, so for a duplicate name the later value is never returned. With Para_Item_n = 0, or
    ''' with no match, the result is Con_NotStr. For example, name(1) = "Shop" with find_name "SHOP"
    ''' returns val(1).
    ''' </summary>
    Private Function Get_para_val(ByVal find_name As String) As String
        Dim i As Integer
        For i = 1 To Para_Item_n
            If Para_Item_name(i).ToUpper = find_name.ToUpper Then Return Para_Item_val(i)
        Next
        Return Con_NotStr
    End Function
End Module
