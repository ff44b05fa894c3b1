' Manages discount coupons and the three kinds of campaign that issue them, all through the shared
' CNmain connection to an OLE DB database. Gift campaigns (赠券活动) fire on a retail sale or a member
' top-up, claim campaigns (领券活动) let a member collect one coupon, and mall-login campaigns
' (登录商城活动) are stored the same way. Each area keeps its current record in a public structure field
' (Zjhd, Ljhd, Enterhd, Djj). The read methods fill that field and the save, add and issue methods
' consume it, so a caller sets or loads it before saving. Issuing reads the campaign, picks the
' first unused coupon number from the campaign's stored next number, writes the advanced number
' back, fills Djj and inserts it through Djj_Add. Option Compare Text makes the =, <>, < and >
' string comparisons here text comparisons rather than binary ones.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.mdl_数据库相关
Imports WindowsApplication1.mdl_全局变量
Imports WindowsApplication1.Mdl_数据校验
Imports System.Data.OleDb

Public Class Class_djj
    ''' <summary>
    ''' Shared buffer for SQL text reused by most methods, so its content only means something right
    ''' after it is set. Zjhd_LSZJ_Get_Zssl, Zjhd_Hycz_Get_Zssl and Ljhd_lj declare a local SqlStr
    ''' that shadows it.
    ''' </summary>
    Dim SqlStr As String = ""

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a '...' SQL literal, e.g. a'b becomes
    ''' a''b, and Nothing becomes an empty string. Dates, numbers and Booleans are concatenated
    ''' without passing through it.
    ''' </summary>
    Private Function SqlEsc(ByVal Val As String) As String
        If Val Is Nothing Then Return ""
        Return Val.Replace("'", "''")
    End Function

#Region "赠券活动 赠券活动 属性"

    ''' <summary>
    ''' Buffer for one row of 赠券活动: each field maps to one column written by Zjhd_Save and filled by
    ''' Zjhd_read. Fields starting with J describe the coupon each issue creates, the others decide
    ''' when the campaign fires. next_new_jhm maps to 下张新赠券号.
    ''' </summary>
    Structure _DJStruct_Zjhd
        Dim Hdtype As String
        Dim HdMc As String
        Dim OnlyHy_Zs As Boolean
        Dim OnlyHy_MyUse As Boolean
        Dim Zs_start As DateTime
        Dim Zs_end As DateTime
        Dim Jyje_Min As Decimal
        Dim BS As Boolean
        ''' <summary>
        ''' Coupons per qualifying transaction. 0 tells the issuing methods to derive the count as
        ''' the whole number of times Jyje_Min fits into the qualifying amount.
        ''' </summary>
        Dim Zssl As Int32
        ''' <summary>
        ''' Category list in the ':A::B:' form tested by Check_Splb, or any text containing 所有商品 to
        ''' match every category. HDStorename below uses the same form with 所有门店.
        ''' </summary>
        Dim HDSplb As String
        Dim HDStorename As String
        Dim JMc As String
        Dim JStart_Jhm As String
        Dim Jje As Decimal
        ''' <summary>
        ''' 天数 makes issued coupons expire Jts days after issue; any other value copies JYxq_start
        ''' and JYxq_end onto the coupon.
        ''' </summary>
        Dim JYxq_Mode As String '有效期方式
        Dim Jts As Int32 '天数
        Dim JYxq_start As DateTime '固定期限起始日期
        Dim JYxq_end As DateTime '固定期限终止日期
        Dim JSyfs As String
        Dim JZdxfje As Decimal
        Dim JOnlyHyUse As Boolean
        Dim JXfSPLB As String
        Dim JXfStorename As String
        ''' <summary>
        ''' When True, a sale with any discounted line (折扣 below 1) among the campaign's categories
        ''' issues nothing.
        ''' </summary>
        Dim ZKSP_NoZs As Boolean
        Dim next_new_jhm As String
    End Structure
    ''' <summary>
    ''' Current gift campaign. Zjhd_read overwrites it, and the issuing loops rely on it holding the
    ''' campaign being processed.
    ''' </summary>
    Public Zjhd As _DJStruct_Zjhd

    ''' <summary>
    ''' Saves the value OC_Bh_Add_1 returns for the number just used as the campaign's 下张新赠券号, so
    ''' the next issue starts past it. Returns False and shows a message on a database error.
    ''' </summary>
    Function Zjhd_update_next_new_jhm(ByVal zj_Hdmc As String, ByVal cur_already_use_jhm As String) As Boolean
        Dim next_new_jhm As String
        Try
            next_new_jhm = OC_Bh_Add_1(cur_already_use_jhm)  '更新赠券的下一个券号
            CNmain.RunSql("update 赠券活动 set 下张新赠券号='" & SqlEsc(next_new_jhm) & "' where 活动名称='" & SqlEsc(zj_Hdmc) & "'")
            Return True
        Catch ex As Exception
            MessageBox.Show("更新赠券的 下张新赠券号 失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Saves Zjhd by deleting the old row and inserting a new one. SouHdmc is the name the record
    ''' was loaded under, or empty for a new campaign. The duplicate-name check is skipped only when
    ''' the name is unchanged, so a new or renamed campaign fails if its new name already exists.
    ''' Returns False with a message on a name clash or a database error.
    ''' </summary>
    Function Zjhd_Save(ByVal SouHdmc As String) As Boolean
        If SouHdmc <> "" And SouHdmc = Zjhd.HdMc Then '不更改名称的情况
        Else
            If is_Exist_zjhdmc(Zjhd.HdMc) Then
                MsgBox("活动名称:" & Zjhd.HdMc & " 已存在，保存失败！", MsgBoxStyle.Information)
                Return False
            End If
        End If
        Try
            ' An existing campaign is replaced by deleting its row under the old name, which also
            ' covers a rename.
            If SouHdmc <> "" Then CNmain.RunSql("delete * from 赠券活动 where 活动名称='" & SqlEsc(SouHdmc) & "'")
            ' A campaign that has never issued a coupon starts numbering at its start number.
            If Zjhd.next_new_jhm = "" Then Zjhd.next_new_jhm = Zjhd.JStart_Jhm
            Me.SqlStr = "insert into [赠券活动] (活动类型,活动名称,只有会员消费才会赠券,赠送的券只有会员本人可以使用,赠送起始日期,赠送终止日期"
            Me.SqlStr &= ",交易的金额至少,倍数,赠送数量,活动商品类别,活动门店名称"
            Me.SqlStr &= ",券名称,券起始号码,金额,使用方式,仅限会员使用,最低消费金额,有效期方式,天数"
            Me.SqlStr &= ",固定期限起始日期,固定期限终止日期,消费商品类别,消费门店名称,折扣商品不能赠送,下张新赠券号"
            Me.SqlStr &= ") Values ("
            Me.SqlStr &= "'" & SqlEsc(Zjhd.Hdtype) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.HdMc) & "'"
            ' Booleans, decimals and integers go in unquoted, as produced by VB's default string
            ' conversion.
            Me.SqlStr &= "," & Zjhd.OnlyHy_Zs
            Me.SqlStr &= "," & Zjhd.OnlyHy_MyUse
            Me.SqlStr &= ",'" & Zjhd.Zs_start.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & Zjhd.Zs_end.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= "," & Zjhd.Jyje_Min
            Me.SqlStr &= "," & Zjhd.BS
            Me.SqlStr &= "," & Zjhd.Zssl
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.HDSplb) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.HDStorename) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.JMc) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.JStart_Jhm) & "'"
            Me.SqlStr &= "," & Zjhd.Jje
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.JSyfs) & "'"
            Me.SqlStr &= "," & Zjhd.JOnlyHyUse
            Me.SqlStr &= "," & Zjhd.JZdxfje
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.JYxq_Mode) & "'"
            Me.SqlStr &= "," & Zjhd.Jts
            Me.SqlStr &= ",'" & Zjhd.JYxq_start.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & Zjhd.JYxq_end.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.JXfSPLB) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.JXfStorename) & "'"
            Me.SqlStr &= "," & Zjhd.ZKSP_NoZs
            Me.SqlStr &= ",'" & SqlEsc(Zjhd.next_new_jhm) & "'"
            Me.SqlStr &= ")"
            CNmain.RunSql(Me.SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("赠券活动增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes every campaign named in Hdmc, one statement each, after OC_Check_Ygqx approves
    ''' 代金券_删除. An empty array shows a prompt and returns False. A failure partway through leaves
    ''' the earlier deletions in place.
    ''' </summary>
    Function Zjhd_Del(ByVal Hdmc() As String) As Boolean
        If Not OC_Check_Ygqx("代金券_删除", True, "") Then Return False
        '成批删除

        If Hdmc.GetUpperBound(0) = -1 Then
            MsgBox("请先选择一个赠券活动！", MsgBoxStyle.Information)
            Return False
        End If
        Dim Rd As OleDbDataReader = Nothing
        Try
            For i As Int32 = 0 To Hdmc.GetUpperBound(0)
                Me.SqlStr = "delete * from  赠券活动  where [活动名称]='" & SqlEsc(Hdmc(i)) & "'"
                CNmain.RunSql(Me.SqlStr.ToString)  '删除
            Next
            Return True
        Catch ex As Exception
            MsgBox("删除赠券活动出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens the gift-campaign form modally for name hdmc (Nothing becomes empty) and type hdtype,
    ''' and returns True once the form closes.
    ''' </summary>
    Function OPEN_window_zjhd_LOOK(ByVal hdmc As String, ByVal hdtype As String) As Boolean
        If IsNothing(hdmc) Or hdmc = "" Then hdmc = ""
        Dim fdjj_l As New frmdjj_auto_add(hdmc, hdtype)
        Dim Djj_Work_Flag As String = "代金券_查看"
        If OC_Check_Ygqx("代金券_更改", False, "") Then
            Djj_Work_Flag = "代金券_更改"
        End If
        fdjj_l.ShowDialog()
        Return True
    End Function
    ''' <summary>
    ''' Opens the same form with an empty name to create a campaign of type hdtype. Returns False
    ''' only if the new form is already disposed.
    ''' </summary>
    Function OPEN_window_zjhd_Add(ByVal hdtype As String) As Boolean
        Dim fdjj_Add As New frmdjj_auto_add("", hdtype)
        If fdjj_Add Is Nothing OrElse fdjj_Add.IsDisposed Then
            Return False
        End If
        fdjj_Add.ShowDialog()
        Return True
    End Function

    ''' <summary>
    ''' Loads the campaign named Hdmc into Zjhd and returns True if found. It returns False for an
    ''' empty name, no row, or any error (with a message). A failure partway through leaves Zjhd
    ''' partly overwritten.
    ''' </summary>
    Function Zjhd_read(ByVal Hdmc As String) As Boolean
        If Hdmc = "" Then Return False
        Dim Rd As OleDbDataReader = Nothing
        Try
            ' The reader stays open until the Finally block closes it on every path.
            CNmain.RunSql("select * from 赠券活动 where 活动名称='" & SqlEsc(Hdmc) & "'", Rd)
            If Not Rd.HasRows Then '有无记录
                Return False
            End If
            Rd.Read()
            Me.Zjhd.Hdtype = Rd("活动类型")
            Me.Zjhd.HdMc = Rd("活动名称")
            Me.Zjhd.OnlyHy_Zs = Rd("只有会员消费才会赠券")
            Me.Zjhd.OnlyHy_MyUse = Rd("赠送的券只有会员本人可以使用")
            ' Dates pass through OC_DbFiledVal_Ret_DateVal, are formatted with OC_format_DateTime
            ' and converted back to DateTime implicitly, so the field keeps only what that format
            ' carries.
            Me.Zjhd.Zs_start = OC_DbFiledVal_Ret_DateVal(Rd("赠送起始日期")).ToString(OC_format_DateTime)
            Me.Zjhd.Zs_end = OC_DbFiledVal_Ret_DateVal(Rd("赠送终止日期")).ToString(OC_format_DateTime)
            Me.Zjhd.Jyje_Min = Rd("交易的金额至少")
            Me.Zjhd.BS = Rd("倍数")
            ' Only 赠送数量 goes through OC_DbFiledVal_Ret_IntegetVal. The other columns are assigned
            ' directly, so a NULL in one of them raises a cast error that lands in the Catch.
            Me.Zjhd.Zssl = OC_DbFiledVal_Ret_IntegetVal(Rd("赠送数量"))
            Me.Zjhd.HDSplb = Rd("活动商品类别")
            Me.Zjhd.HDStorename = Rd("活动门店名称")

            Me.Zjhd.JMc = Rd("券名称")
            Me.Zjhd.JStart_Jhm = Rd("券起始号码")
            Me.Zjhd.Jje = Rd("金额")
            Me.Zjhd.JSyfs = Rd("使用方式")
            Me.Zjhd.JOnlyHyUse = Rd("仅限会员使用")
            Me.Zjhd.JZdxfje = Rd("最低消费金额")
            Me.Zjhd.JYxq_Mode = Rd("有效期方式")
            Me.Zjhd.Jts = Rd("天数")
            Me.Zjhd.JYxq_start = OC_DbFiledVal_Ret_DateVal(Rd("固定期限起始日期")).ToString(OC_format_DateTime)
            Me.Zjhd.JYxq_end = OC_DbFiledVal_Ret_DateVal(Rd("固定期限终止日期")).ToString(OC_format_DateTime)
            Me.Zjhd.JXfSPLB = Rd("消费商品类别")
            Me.Zjhd.JXfStorename = Rd("消费门店名称")

            Me.Zjhd.ZKSP_NoZs = Rd("折扣商品不能赠送")
            Me.Zjhd.next_new_jhm = Rd("下张新赠券号")
            ' An empty stored next number falls back to the start number, matching Zjhd_Save.
            If Me.Zjhd.next_new_jhm = "" Then Me.Zjhd.next_new_jhm = Zjhd.JStart_Jhm
            Return True
        Catch ex As Exception
            MsgBox("赠券活动读取失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Issues gift coupons for the retail sale shown in fqt and returns how many were issued. It
    ''' returns 0 for a return sale or when no campaign applies, and -1 when a query or insert
    ''' fails. Active 零售赠券 campaigns are tried from the highest minimum amount down. The method
    ''' returns after the first campaign that passes every filter, so one sale is served by at most
    ''' one campaign.
    ''' </summary>
    Function Zjhd_LSZJ_Get_Zssl(ByVal fqt As frmqt) As Int64
        Dim Used_Zssl As Int32 = 0
        Dim Rd As OleDbDataReader = Nothing
        Dim SqlStr As String = ""
        Try
            ' A sale marked as a return (optth checked) never earns coupons.
            If fqt.optth.Checked Then Return 0 '退货不赠送
            ' Active means the current time, formatted with OC_format_DateTime, lies between
            ' 赠送起始日期 and 赠送终止日期, both ends included.
            SqlStr = "select * from 赠券活动 where 赠送起始日期 <= ###" & Now.ToString(OC_format_DateTime) & "###"
            SqlStr &= " and  赠送终止日期 >=###" & Now.ToString(OC_format_DateTime) & "###"
            SqlStr &= " and  活动类型='零售赠券'"
            ' Descending order makes the campaign with the highest threshold the first candidate.
            SqlStr &= " order by 交易的金额至少 desc"
            CNmain.RunSql(SqlStr, Rd)
            If Not Rd.HasRows Then
                Return 0
            End If
            While (Rd.Read)
                ' Zjhd_read replaces Zjhd with this campaign; a campaign that cannot be read is
                ' skipped.
                If Not Zjhd_read(Rd("活动名称")) Then Continue While '读取 某一商品类别的赠券信息失败
                ' Both member-only flags require a member card number on the form, meaning lbhykh
                ' is not empty.
                If Zjhd.OnlyHy_Zs And fqt.lbhykh.Text = "" Then Continue While '需要会员才能赠送
                If Zjhd.OnlyHy_MyUse And fqt.lbhykh.Text = "" Then Continue While '只有会员本人才可以使用
                ' HDStorename must contain 所有门店 or ':store:' for the current store name
                ' OC_Curr_StoreName.
                If Not Check_Storename(Zjhd.HDStorename, OC_Curr_StoreName) Then Continue While '赠券活动 不是本店范围
                '如果订单中有该类别商品
                Dim Zssp_je As Decimal = 0 '赠送商品金额默认为0
                Dim Zssp_zk As Boolean = False
                For Each Hyrow As DataGridViewRow In fqt.DGV.Rows
                    Dim Hylbbm As String = Hyrow.Cells("类别").Value.ToString
                    If Check_Splb(Zjhd.HDSplb, Hylbbm) Then
                        Zssp_je += Hyrow.Cells("金额").Value
                        If (Hyrow.Cells("折扣").Value < 1) Then Zssp_zk = True  '判断是否有折扣，如果1的话，就不是无折扣了
                    End If
                Next
                ' The threshold applies to the matching amount only. E.g. 120 of matching goods
                ' against a minimum of 100 passes whatever the rest of the sale comes to.
                If Zssp_je < Zjhd.Jyje_Min Then Continue While
                If Zjhd.ZKSP_NoZs = True And Zssp_zk = True Then Continue While
                ' The count is either the fixed Zssl or, when Zssl is 0, the whole part of amount
                ' / minimum. E.g. 250 / 100 = 2.5 gives Int 2. A minimum of 0 with Zssl 0 makes
                ' the Decimal division throw, and the Catch returns -1.
                Dim G_CXsl = 1
                If Zjhd.Zssl = 0 Then
                    G_CXsl = Int(Zssp_je / Zjhd.Jyje_Min) '整数部分
                Else
                    G_CXsl = Zjhd.Zssl
                End If
                ' The count is added before any insert, but a failed insert returns -1 rather than
                ' this total.
                Used_Zssl += G_CXsl '赠送的数目
                For i = 1 To G_CXsl
                    ' Each pass restarts from the in-memory next_new_jhm, which this loop never
                    ' refreshes. The existence loop steps past coupons inserted on earlier passes,
                    ' so e.g. the second pass skips the number the first pass took.
                    Dim next_new_jhm As String = Zjhd.next_new_jhm
                    While is_Exist_jhm(next_new_jhm)
                        next_new_jhm = OC_Bh_Add_1(next_new_jhm)
                    End While
                    ' Saves the successor of the chosen number as the campaign's next number.
                    ' During this loop the database value runs ahead of Zjhd.next_new_jhm.
                    Me.Zjhd_update_next_new_jhm(Zjhd.HdMc, next_new_jhm)  '更新赠券的下一个券号
                    ' Djj is filled field by field, then Djj_Add validates and inserts it.
                    Me.Djj.Mc = Zjhd.JMc
                    Me.Djj.Jhm = next_new_jhm
                    Me.Djj.Je = Zjhd.Jje
                    Me.Djj.Syfs = Zjhd.JSyfs
                    Me.Djj.Zdxfje = Zjhd.JZdxfje
                    Me.Djj.Zt = "正常"
                    ' The coupon is bound to the buying member only for member-own-use campaigns.
                    ' Otherwise it is unbound and only JOnlyHyUse restricts it.
                    If Zjhd.OnlyHy_MyUse Then
                        Me.Djj.hykh = fqt.lbhykh.Text
                    Else
                        Me.Djj.hykh = ""
                    End If

                    Me.Djj.OnlyHyUse = Zjhd.JOnlyHyUse
                    ' In 天数 mode the coupon is valid from now to the end of the day Jts days
                    ' later. E.g. Jts 7 issued on day D ends at 23:59:59 on D+7. The string
                    ' converts to DateTime implicitly.
                    If Zjhd.JYxq_Mode = "天数" Then
                        Me.Djj.Yxq_start = Now.ToString(OC_format_DateTime)
                        Me.Djj.Yxq_end = Now.AddDays(Zjhd.Jts).ToString(OC_format_Date) & " 23:59:59"
                    Else
                        Me.Djj.Yxq_start = Me.Zjhd.JYxq_start
                        Me.Djj.Yxq_end = Me.Zjhd.JYxq_end
                    End If

                    Me.Djj.Zjsyrq = ""
                    Me.Djj.Djbh = ""
                    Me.Djj.Add_gh = OC_Curr_Gh
                    Me.Djj.Add_rq = Now.ToString(OC_format_DateTime)
                    Me.Djj.SPLB = Me.Zjhd.JXfSPLB
                    Me.Djj.Storename = Me.Zjhd.JXfStorename
                    Me.Djj.Creat_Ls_djbh = fqt.txtdjbh.Text
                    Me.Djj.Creat_Sou = "零售赠送"
                    ' A failed insert aborts at once with -1. Coupons inserted on earlier passes,
                    ' and the advanced next number, stay in the database.
                    If Not Me.Djj_Add() Then Return -1
                Next
                ' This return sits inside the While, so once one campaign has issued, later
                ' campaigns in the reader are never examined.
                Return Used_Zssl
            End While
            ' Reached when every active campaign was filtered out, with Used_Zssl still 0.
            Return Used_Zssl
        Catch ex As Exception
            MsgBox("赠券活动读取失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return -1
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Computes or issues gift coupons for a top-up of czje by member card hykh. With a non-empty
    ''' hycz_djbh, each coupon gets a number and is inserted. With an empty one nothing is inserted
    ''' and numbers stay empty, so the call works as a preview. Every coupon built is appended to
    ''' Djj_arr, which is reset first. Returns the count, 0 for a non-positive amount or no
    ''' applicable campaign, and -1 on failure.
    ''' </summary>
    Function Zjhd_Hycz_Get_Zssl(ByVal hykh As String, ByVal czje As Decimal, ByVal hycz_djbh As String) As Int64
        Me.Djj_arr = Nothing
        Dim arr_index As Int32 = -1
        Dim Used_Zssl As Int32 = 0
        Dim Rd As OleDbDataReader = Nothing
        Dim SqlStr As String = ""
        Try
            ' A zero or negative top-up issues nothing and leaves Djj_arr as Nothing.
            If (czje <= 0) Then Return 0
            SqlStr = "select * from 赠券活动 where 赠送起始日期 <= ###" & Now.ToString(OC_format_DateTime) & "###"
            SqlStr &= " and  赠送终止日期 >=###" & Now.ToString(OC_format_DateTime) & "###"
            SqlStr &= " and  活动类型='会员充值赠券'"
            SqlStr &= " order by 交易的金额至少 desc"
            CNmain.RunSql(SqlStr, Rd)
            If Not Rd.HasRows Then
                Return 0
            End If

            ' Same order and first-match rule as the retail method, but only the store and amount
            ' filters apply.
            While (Rd.Read)
                If Not Zjhd_read(Rd("活动名称")) Then Continue While '读取活动信息失败！
                If Not Check_Storename(Zjhd.HDStorename, OC_Curr_StoreName) Then Continue While '赠券活动 不是本店范围
                Dim G_CXsl = 1
                If (czje < Zjhd.Jyje_Min) Then Continue While '消费金额没有达到津贴活动的要求
                If Zjhd.Zssl = 0 Then
                    ' E.g. a top-up of 500 against a minimum of 200 gives Int(2.5) = 2 coupons.
                    G_CXsl = Int(czje / Zjhd.Jyje_Min) '整数部分
                Else
                    G_CXsl = Zjhd.Zssl
                End If
                Used_Zssl += G_CXsl '赠送的数目
                For i = 1 To G_CXsl
                    Dim next_new_jhm As String
                    ' A number is allocated, and the campaign's next number advanced, only when
                    ' the coupon will really be inserted.
                    If hycz_djbh <> "" Then
                        next_new_jhm = Zjhd.next_new_jhm
                        While is_Exist_jhm(next_new_jhm)
                            next_new_jhm = OC_Bh_Add_1(next_new_jhm)
                        End While
                        Me.Zjhd_update_next_new_jhm(Zjhd.HdMc, next_new_jhm)  '更新赠券的下一个券号
                    Else
                        next_new_jhm = ""
                    End If
                    Me.Djj.Mc = Zjhd.JMc
                    Me.Djj.Jhm = next_new_jhm
                    Me.Djj.Je = Zjhd.Jje
                    Me.Djj.Syfs = Zjhd.JSyfs
                    Me.Djj.Zdxfje = Zjhd.JZdxfje
                    Me.Djj.Zt = "正常"
                    If Zjhd.OnlyHy_MyUse Then
                        Me.Djj.hykh = hykh
                    Else
                        Me.Djj.hykh = ""
                    End If

                    Me.Djj.OnlyHyUse = Zjhd.JOnlyHyUse
                    If Zjhd.JYxq_Mode = "天数" Then
                        Me.Djj.Yxq_start = Now.ToString(OC_format_DateTime)
                        Me.Djj.Yxq_end = Now.AddDays(Zjhd.Jts).ToString(OC_format_Date) & " 23:59:59"
                    Else
                        Me.Djj.Yxq_start = Me.Zjhd.JYxq_start
                        Me.Djj.Yxq_end = Me.Zjhd.JYxq_end
                    End If

                    Me.Djj.Zjsyrq = ""
                    Me.Djj.Djbh = ""
                    Me.Djj.Add_gh = OC_Curr_Gh
                    Me.Djj.Add_rq = Now.ToString(OC_format_DateTime)
                    Me.Djj.SPLB = Me.Zjhd.JXfSPLB
                    Me.Djj.Storename = Me.Zjhd.JXfStorename
                    Me.Djj.Creat_Ls_djbh = hycz_djbh
                    Me.Djj.Creat_Sou = "零售赠送"
                    ' ReDim Preserve grows the array by one per coupon. Djj is a structure, so the
                    ' element receives a copy, and later changes to Djj leave it untouched.
                    arr_index += 1
                    ReDim Preserve Djj_arr(arr_index)
                    Me.Djj_arr(arr_index) = Me.Djj
                    If hycz_djbh <> "" Then '如果生成单号为空 的话，是计算赠券用的，不用增加赠券
                        If Not Me.Djj_Add() Then Return -1
                    End If

                Next
                Return Used_Zssl
            End While
            Return Used_Zssl
        Catch ex As Exception
            MsgBox("赠券活动读取失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return -1
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds a printable text block listing every coupon whose 生成券单号 equals the sale number
    ''' LsDjbh, in id order. It holds a heading, a column header line, and one line per coupon with
    ''' its number, its amount formatted by LOA_Str_dj_xsd and its end date in OC_format_Date.
    ''' Returns empty for an empty number, no coupons, or an error.
    ''' </summary>
    Function Zjhd_Get_Lsd_Jinfo_To_Prn(ByVal LsDjbh As String) As String
        Dim Rd As OleDbDataReader = Nothing
        Dim RsInfo As String = ""
        Try
            If LsDjbh = "" Then Return ""
            CNmain.RunSql("select * from 代金券 where 生成券单号='" & SqlEsc(LsDjbh) & "' order by id", Rd)
            If Not Rd.HasRows Then Return ""
            RsInfo = "赠券清单:"
            RsInfo &= vbCrLf & "券号码  面值  截止日期"
            While (Rd.Read)
                RsInfo &= vbCrLf & Rd("券号码") & " "
                Dim Je As Decimal = OC_DbFiledVal_Ret_DecimalVal(Rd("金额"))
                RsInfo &= Je.ToString(LOA_Str_dj_xsd) & " "
                Dim RqVal As DateTime = OC_DbFiledVal_Ret_DateVal(Rd("终止日期"))
                RsInfo &= RqVal.ToString(OC_format_Date)
            End While
            Return RsInfo
        Catch ex As Exception
            MessageBox.Show("获取打印赠券信息失败！" & vbCrLf & ex.Message)
            Return ""
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' True when a 赠券活动 row already has this name. A query error shows a message and returns False,
    ''' which Zjhd_Save reads as the name being free.
    ''' </summary>
    Function is_Exist_zjhdmc(ByVal hdmc As String) As Boolean
        Dim Rd As OleDbDataReader = Nothing
        Try
            Me.SqlStr = "select 活动名称 from [赠券活动] where [活动名称]='" & SqlEsc(hdmc) & "'"
            CNmain.RunSql(Me.SqlStr.ToString, Rd)
            If Not (Rd.HasRows) Then
                Return False  '没有找到
            Else
                Return True '存在
            End If
        Catch ex As Exception
            MsgBox("检查赠送活动的名称是否存在,操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function
#End Region


#Region "代金券 属性"

    ''' <summary>
    ''' Buffer for one 代金券 row: Djj_Read fills it, Djj_Add and Djj_Chg write it, and the issuing
    ''' methods build it field by field. Creat_Ls_djbh holds the document number the coupon was
    ''' issued for, the key Zjhd_Get_Lsd_Jinfo_To_Prn searches by.
    ''' </summary>
    Structure _DJStruct_djj
        Dim Mc As String
        Dim Jhm As String
        Dim Yxq_start As DateTime
        Dim Yxq_end As DateTime
        Dim Je As Decimal
        Dim Syfs As String
        Dim Zdxfje As Decimal
        Dim Zt As String
        Dim hykh As String
        Dim OnlyHyUse As Boolean
        Dim Zjsyrq As String
        Dim Djbh As String
        Dim Add_rq As DateTime
        Dim Add_gh As String
        Dim SPLB As String
        Dim Storename As String
        Dim Creat_Sou As String
        Dim Creat_Ls_djbh As String
    End Structure
    ''' <summary>
    ''' Current coupon. Djj_Add always inserts from this field, so every field must be set before
    ''' the call.
    ''' </summary>
    Public Djj As _DJStruct_djj
    ''' <summary>
    ''' Coupons built by the last Zjhd_Hycz_Get_Zssl call, or Nothing when that call built none.
    ''' </summary>
    Public Djj_arr() As _DJStruct_djj

    ''' <summary>
    ''' Opens the manual coupon entry form modally; returns False only if the new form is already
    ''' disposed.
    ''' </summary>
    Function OPEN_window_djj_Add() As Boolean
        Dim fdjj_Add As New frmdjj_add
        If fdjj_Add Is Nothing OrElse fdjj_Add.IsDisposed Then
            Return False
        End If
        fdjj_Add.ShowDialog()
        Return True
    End Function

    ''' <summary>
    ''' Validates Djj before an insert. It requires a name, a number, a use mode and a status, a
    ''' minimum spend of at least 0 and an amount above 0. The first failure shows a message and
    ''' returns False. Djj_Chg calls it, then calls Djj_Add, which calls it again.
    ''' </summary>
    Private Function Check_info() As Boolean
        ' Trimming before the empty test makes an all-space number count as empty. Jhm must not be
        ' Nothing here, as this runs outside any Try.
        Me.Djj.Jhm = Me.Djj.Jhm.Trim
        If Me.Djj.Mc = "" Then
            MsgBox("券的名称不能为空，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If Me.Djj.Jhm = "" Then
            MsgBox("券号码不能为空，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If Me.Djj.Syfs = "" Then
            MsgBox("请选择一种券使用方式，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If Me.Djj.Zt = "" Then
            MsgBox("请选择一种券的当前状态，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If Me.Djj.Zdxfje < 0 Then
            MsgBox("券最低消费要求金额不能小于0，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If Me.Djj.Je <= 0 Then
            MsgBox("券金额要求大于0，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Loads coupon Jhm into Djj and returns True if found. Djj.Jhm is cleared first, so after a
    ''' failed read it is empty while the other fields keep their old values.
    ''' </summary>
    Function Djj_Read(ByVal Jhm As String) As Boolean
        Me.Djj.Jhm = "" '先清标志
        If Jhm = "" Then Return False
        Dim Rd As OleDbDataReader = Nothing
        Try
            Me.SqlStr = "select * from [代金券] where [券号码]='" & SqlEsc(Jhm) & "'"
            CNmain.RunSql(Me.SqlStr.ToString, Rd)
            If Not Rd.HasRows Then '有无记录
                Return False
            End If
            Rd.Read()
            Me.Djj.Mc = Rd("名称")
            Me.Djj.Jhm = Rd("券号码")
            ' Nullable columns go through the OC_DbFiledVal_Ret_* helpers; 名称 and 券号码 are read
            ' directly.
            Me.Djj.Add_rq = OC_DbFiledVal_Ret_DateVal(Rd("添加日期")).ToString(OC_format_DateTime)
            Me.Djj.Add_gh = OC_DbFiledVal_Ret_StrVal(Rd("添加工号"))
            Me.Djj.Yxq_start = OC_DbFiledVal_Ret_DateVal(Rd("起始日期")).ToString(OC_format_DateTime)
            Me.Djj.Yxq_end = OC_DbFiledVal_Ret_DateVal(Rd("终止日期")).ToString(OC_format_DateTime)
            Me.Djj.Syfs = OC_DbFiledVal_Ret_StrVal(Rd("使用方式"))
            Me.Djj.Zt = OC_DbFiledVal_Ret_StrVal(Rd("状态"))
            Me.Djj.Zjsyrq = OC_DbFiledVal_Ret_StrVal(Rd("最近使用日期"))
            Me.Djj.Djbh = OC_DbFiledVal_Ret_StrVal(Rd("单据编号"))
            Me.Djj.OnlyHyUse = OC_DbFiledVal_Ret_BooleanVal(Rd("仅限会员使用"))
            Me.Djj.Je = OC_DbFiledVal_Ret_DecimalVal(Rd("金额"))
            ' Read as text and converted to Decimal implicitly.
            Me.Djj.Zdxfje = OC_DbFiledVal_Ret_StrVal(Rd("最低消费金额"))
            Me.Djj.hykh = OC_DbFiledVal_Ret_StrVal(Rd("会员卡号"))
            Me.Djj.SPLB = OC_DbFiledVal_Ret_StrVal(Rd("消费商品类别"))
            Me.Djj.Storename = OC_DbFiledVal_Ret_StrVal(Rd("消费门店名称"))
            Me.Djj.Creat_Sou = OC_DbFiledVal_Ret_StrVal(Rd("券生成方式"))
            Me.Djj.Creat_Ls_djbh = OC_DbFiledVal_Ret_StrVal(Rd("生成券单号"))
            Return True
        Catch ex As Exception
            MsgBox("读取券出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the number of a coupon named jmc held by member hykh, the greatest under text order.
    ''' Returns empty when there is none, either argument is empty, or the query fails. Ljhd_lj
    ''' treats a non-empty result as "already claimed".
    ''' </summary>
    Function Djj_check_hykh_have_jmc(ByVal hykh As String, ByVal jmc As String) As String
        Dim Rd As OleDbDataReader = Nothing
        If hykh = "" Then Return ""
        If jmc = "" Then Return ""
        Try
            Me.SqlStr = "select top 1 券号码 from [代金券] where [名称]='" & SqlEsc(jmc) & "' and 会员卡号='" & SqlEsc(hykh) & "'" & " order by 券号码 desc"
            CNmain.RunSql(Me.SqlStr.ToString, Rd)
            If Not Rd.HasRows Then Return ""  '没有找到
            Rd.Read()
            Return Rd("券号码")
        Catch ex As Exception
            MsgBox("检查会员 是否已经领取过 jmc 的券 失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' True when a coupon with exactly this number exists. A query error shows a message and
    ''' returns False, which the numbering loops treat as a free number.
    ''' </summary>
    Function is_Exist_jhm(ByVal jhm As String) As Boolean
        Dim Rd As OleDbDataReader = Nothing
        Try
            Me.SqlStr = "select 券号码 from [代金券] where [券号码]='" & SqlEsc(jhm) & "'"
            CNmain.RunSql(Me.SqlStr.ToString, Rd)
            If Not (Rd.HasRows) Then
                Return False '没有找到
            End If
            Return True '存在
        Catch ex As Exception
            MsgBox("检测代金券是否存在:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds a three-line description of coupon Jhm: first its name, then its use mode, minimum
    ''' spend (formatted with LOA_Str_dj_xsd), categories and stores, then its validity window.
    ''' Returns empty for an unknown number or on error.
    ''' </summary>
    Function Get_Djj_Disp_Text(ByVal Jhm As String) As String
        Dim Rd As OleDbDataReader = Nothing
        Dim RetStr As String = ""
        Try
            SqlStr = "select 名称,起始日期,终止日期,使用方式,最低消费金额,消费商品类别,消费门店名称 from 代金券 where 券号码='" & SqlEsc(Jhm) & "'"
            CNmain.RunSql(SqlStr, Rd)
            If Rd.HasRows Then
                Rd.Read()
                RetStr &= Rd("名称").ToString
                ' Lists stored as ':A::B:' display as 'A,B': the outer colons are trimmed and each
                ' '::' becomes a comma.
                RetStr &= vbCrLf & Rd("使用方式").ToString & ",最低消费【" & CType(Rd("最低消费金额"), Decimal).ToString(LOA_Str_dj_xsd) & "】,适用:" & Rd("消费商品类别").ToString.Trim(":").Replace("::", ",") & ",门店:" & Rd("消费门店名称").ToString.Trim(":").Replace("::", ",")
                RetStr &= vbCrLf & "有效期：" & CType(Rd("起始日期"), DateTime).ToString(OC_format_DateTime) & " 到 " & CType(Rd("终止日期"), DateTime).ToString(OC_format_DateTime)
            End If
            Return RetStr
        Catch ex As Exception
            MessageBox.Show("得到券的文本信息失败！" & vbCrLf & ex.Message)
            Return ""
        Finally
            If Rd Is Nothing = False Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts Djj as a new 代金券 row after Check_info and a duplicate-number check. Returns False
    ''' with a message on either failure or a database error. The column list and the value order
    ''' below must stay aligned.
    ''' </summary>
    Function Djj_Add() As Boolean
        If Not Check_info() Then Return False
        ' Runs after Check_info, so the trimmed number is the one tested.
        If is_Exist_jhm(Me.Djj.Jhm) Then
            MsgBox("代金券:" & Me.Djj.Jhm & " 已存在，增加失败！", MsgBoxStyle.Information)
            Return False
        End If
        Try
            Me.SqlStr = "insert into [代金券] (名称,券号码,添加日期,添加工号,起始日期,终止日期,使用方式"
            Me.SqlStr &= ",状态,最近使用日期,单据编号,仅限会员使用,金额,最低消费金额,会员卡号,消费商品类别,消费门店名称,券生成方式,生成券单号"
            Me.SqlStr &= ") Values ("
            Me.SqlStr &= "'" & SqlEsc(Me.Djj.Mc) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.Jhm) & "'"
            Me.SqlStr &= ",'" & Me.Djj.Add_rq.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.Add_gh) & "'"
            Me.SqlStr &= ",'" & Me.Djj.Yxq_start.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & Me.Djj.Yxq_end.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.Syfs) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.Zt) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.Zjsyrq) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.Djbh) & "'"
            ' Booleans and amounts go in unquoted, using VB's default string conversion.
            Me.SqlStr &= "," & Me.Djj.OnlyHyUse
            Me.SqlStr &= "," & Me.Djj.Je
            Me.SqlStr &= "," & Me.Djj.Zdxfje
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.hykh) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.SPLB) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.Storename) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.Creat_Sou) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Me.Djj.Creat_Ls_djbh) & "'"
            Me.SqlStr &= ")"
            CNmain.RunSql(Me.SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("代金券增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces the coupon stored under Sou_Jhm with Djj inside a transaction on CNmain. It deletes
    ''' the old row, inserts the new one through Djj_Add, logs the change with Sysrec_Add, then
    ''' commits. A failed insert or an exception rolls back, so the old row survives. The new number
    ''' is checked for duplicates only when it differs from Sou_Jhm.
    ''' </summary>
    Function Djj_Chg(ByVal Sou_Jhm As String) As Boolean
        If Not Check_info() Then Return False
        If Sou_Jhm <> Me.Djj.Jhm Then
            If is_Exist_jhm(Me.Djj.Jhm) Then
                MsgBox("代金券:" & Me.Djj.Jhm & " 已存在，操作失败！", MsgBoxStyle.Information)
                Return False
            End If
        End If
        ' The transaction starts only after the validation steps, which return without touching
        ' it.
        CNmain.BeginTransaction()
        Try
            ' The delete and the insert form one unit under the transaction, so a failed insert
            ' also undoes the delete.
            CNmain.RunSql("delete * from 代金券 where 券号码='" & SqlEsc(Sou_Jhm) & "'")
            If Not Me.Djj_Add() Then
                CNmain.Rollback() '出错,回滚
                Return False
            End If
            '成功记录日志
            Call Sysrec_Add(Now, OC_Curr_Gh, "更改代金券:原号码:" & Sou_Jhm & ",新号码:" & Me.Djj.Jhm)

            CNmain.Commit() '整体提交
            Return True
        Catch ex As Exception
            CNmain.Rollback() '出错,回滚
            MsgBox("代金券更改失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True only when the coupon exists with status 正常. Any other status, an unknown number or a
    ''' query error gives False.
    ''' </summary>
    Function Check_Jhm_use_Flag(ByVal Jhm As String) As Boolean
        Dim Rd As OleDbDataReader = Nothing
        Try
            Me.SqlStr = "select 状态 from 代金券 where 券号码='" & SqlEsc(Jhm) & "' and 状态='正常'"
            CNmain.RunSql(Me.SqlStr, Rd)
            Return Rd.HasRows
        Catch ex As Exception
            MessageBox.Show("检查代金券状态使用！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the coupon's minimum spend, or 0 for an unknown number or a failed query, so 0 does
    ''' not prove the coupon exists.
    ''' </summary>
    Function Get_Jhm_Zdxfje(ByVal Jhm As String) As Decimal
        Dim Rd As OleDbDataReader = Nothing
        Try
            Me.SqlStr = "select 最低消费金额 from 代金券 where 券号码='" & SqlEsc(Jhm) & "'"
            CNmain.RunSql(Me.SqlStr, Rd)
            If Rd.HasRows Then
                Rd.Read()
                Return Rd("最低消费金额")
            End If
            Return 0
        Catch ex As Exception
            MessageBox.Show("得到券最低消费金额失败！" & vbCrLf & ex.Message)
            Return 0
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the coupon's remaining amount, or 0 for an unknown number or a failed query.
    ''' </summary>
    Function Get_Jhm_Je(ByVal Jhm As String) As Decimal
        Dim Rd As OleDbDataReader = Nothing
        Try
            Me.SqlStr = "select 金额 from 代金券 where 券号码='" & SqlEsc(Jhm) & "'"
            CNmain.RunSql(Me.SqlStr, Rd)
            If Rd.HasRows Then
                Rd.Read()
                Return Rd("金额")
            End If
            Return 0
        Catch ex As Exception
            MessageBox.Show("得到券金额失败！" & vbCrLf & ex.Message)
            Return 0
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the coupon's use mode, or empty for an unknown number or a failed query.
    ''' </summary>
    Function Get_Jhm_syfs(ByVal Jhm As String) As String
        Dim Rd As OleDbDataReader = Nothing
        Try
            Me.SqlStr = "select 使用方式 from 代金券 where 券号码='" & SqlEsc(Jhm) & "'"
            CNmain.RunSql(Me.SqlStr, Rd)
            If Rd.HasRows Then
                Rd.Read()
                Return Rd("使用方式")
            End If
            Return ""
        Catch ex As Exception
            MessageBox.Show("得到券使用方式失败！" & vbCrLf & ex.Message)
            Return ""
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function


    ''' <summary>
    ''' Validates a coupon for use on a sale and, when DEC_JE_Flag is set, deducts UseDjjJe from it.
    ''' Check_Flag turns on the status, validity window, minimum spend and store checks; the member
    ''' checks and the amount cap always run. Each failure shows a message and returns False before
    ''' any update, so True with DEC_JE_Flag means the deduction was written.
    ''' </summary>
    Function Jhm_Check_Use(ByVal Check_Flag As Boolean, ByVal DEC_JE_Flag As Boolean, ByVal Jhm As String, ByVal LSD_Djbh As String, ByVal Lsd_je As Decimal, ByVal UseDjjJe As Decimal, ByVal Lsd_hykh As String) As Boolean
        Dim Rd As OleDbDataReader = Nothing
        Dim Xf_hykh As String
        Dim Yxq_start, Yxq_end As DateTime
        Dim Je, Zdxfje As Decimal
        Dim OnlyHyUse_Flag As Boolean
        Dim Syfs, xf_mdmc As String
        Try
            If Jhm = "" Then
                MessageBox.Show("券号码不可以为空！")
                Return False
            End If
            SqlStr = "select * from 代金券 where 券号码='" & SqlEsc(Jhm) & "'"
            CNmain.RunSql(SqlStr, Rd)
            If Not Rd.HasRows Then
                MessageBox.Show("券号码不存在！")
                Return False
            End If
            Rd.Read()
            Je = Rd("金额")
            Zdxfje = Rd("最低消费金额")
            Syfs = Rd("使用方式")
            OnlyHyUse_Flag = Rd("仅限会员使用")
            Xf_hykh = Rd("会员卡号")
            Yxq_start = Rd("起始日期")
            Yxq_end = Rd("终止日期")
            xf_mdmc = Rd("消费门店名称").ToString
            ' Values are copied out and the reader closed before Check_Jhm_use_Flag and the update
            ' run their own commands on CNmain.
            If Not IsNothing(Rd) Then Rd.Close()

            If Check_Flag Then
                Dim xml_ret As Boolean = Check_Jhm_use_Flag(Jhm)

                If xml_ret = False Then
                    MessageBox.Show("此券不可使用！")
                    Return False
                End If

                ' The times are compared as formatted strings under Option Compare Text, so the
                ' result follows the text order of OC_format_DateTime output. Both ends of the
                ' window are allowed.
                If Now.ToString(OC_format_DateTime) > Yxq_end.ToString(OC_format_DateTime) Or Now.ToString(OC_format_DateTime) < Yxq_start.ToString(OC_format_DateTime) Then
                    MessageBox.Show("此券不可以在此当前时段使用！")
                    Return False
                End If

                ' Minimum spend is tested against the sale amount Lsd_je passed in, not against an
                ' eligible category amount.
                If Lsd_je < Zdxfje Then
                    MessageBox.Show("当前消费金额没有达到券要求的最低消费金额！")
                    Return False
                End If
                If Not Check_Storename(xf_mdmc, OC_Curr_StoreName) Then
                    MessageBox.Show("此券不可以在当前门店使用！" & vbCrLf & "使用范围:" & vbCrLf & xf_mdmc)
                    Return False
                End If
            End If

            ' OnlyHyUse needs some member card on the sale. A coupon bound to a card (Xf_hykh)
            ' further needs that exact card.
            If OnlyHyUse_Flag And Lsd_hykh = "" Then
                MessageBox.Show("此券要求会员才可以使用！")
                Return False
            End If
            If Xf_hykh <> "" And Xf_hykh <> Lsd_hykh Then
                MessageBox.Show("此券指定了只有特定的会员卡号才可使用！")
                Return False
            End If

            ' A deduction equal to the balance is allowed: a balance of 50 permits a use of 50 but
            ' not 50.01.
            If UseDjjJe > Je Then
                MessageBox.Show("扣款金额超出了券金额！")
                Return False
            End If
            If DEC_JE_Flag Then
                ' The balance drops by the used amount, e.g. 50 minus 30 leaves 20. In 单次不找零 mode
                ' the coupon is also set to 已使用, so later checks with Check_Flag reject the
                ' leftover. The use time and sale number are recorded.
                SqlStr = "update 代金券 set 金额=金额 - " & UseDjjJe & " "
                If Syfs = "单次不找零" Then
                    SqlStr &= " , 状态='已使用'"
                End If
                SqlStr &= " , 最近使用日期='" & Now.ToString(OC_format_DateTime) & "',单据编号='" & SqlEsc(LSD_Djbh) & "'"
                SqlStr &= " where 券号码='" & SqlEsc(Jhm) & "'"
                CNmain.RunSql(SqlStr)
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("券使用、检查失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Rd Is Nothing = False Then Rd.Close()
        End Try
    End Function


    ''' <summary>
    ''' Opens the coupon edit form for Jhm: in change mode when OC_Check_Ygqx grants 代金券_更改,
    ''' otherwise in view mode. If the form rejects that state it is disposed and False returned;
    ''' otherwise it is shown modally and True returned.
    ''' </summary>
    Function OPEN_window_djj_LOOK(ByVal Jhm As String) As Boolean
        If IsNothing(Jhm) Or Jhm = "" Then Jhm = ""
        Dim fdjj_l As New frmdjj_chg(Jhm)
        Dim Djj_Work_Flag As String = "代金券_查看"
        If OC_Check_Ygqx("代金券_更改", False, "") Then
            Djj_Work_Flag = "代金券_更改"
        End If

        If Not fdjj_l.Set_Window_Work_State(Djj_Work_Flag) Then
            fdjj_l.Dispose()

            Return False
        End If

        fdjj_l.ShowDialog()
        Return True
    End Function

    ''' <summary>
    ''' Deletes every coupon numbered in jhm after the 代金券_删除 permission check. An empty array
    ''' prompts and returns False. Deletions before a failure stay in place.
    ''' </summary>
    Function Djj_Del(ByVal jhm() As String) As Boolean
        If Not OC_Check_Ygqx("代金券_删除", True, "") Then Return False
        '成批删除

        If jhm.GetUpperBound(0) = -1 Then
            MsgBox("请先选择一个券号码！", MsgBoxStyle.Information)
            Return False
        End If
        Dim Rd As OleDbDataReader = Nothing
        Try
            For i As Int32 = 0 To jhm.GetUpperBound(0)
                Me.SqlStr = "delete * from  代金券  where [券号码]='" & SqlEsc(jhm(i)) & "'"
                CNmain.RunSql(Me.SqlStr.ToString)  '删除
            Next
            Return True
        Catch ex As Exception
            MsgBox("删除代金券出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Category lists wrap every entry in colons, ':A::B:', and a list containing 所有商品 matches
    ''' everything. E.g. ':A::B:' contains ':B:', so B matches, while AB does not because ':AB:' is
    ''' absent. IndexOf is case-sensitive and not affected by Option Compare Text.
    ''' </summary>
    Function Check_Splb(ByVal ALL_Use_Lb As String, ByVal Check_Lb As String) As Boolean
        If ALL_Use_Lb.IndexOf("所有商品") >= 0 Then Return True  '所有商品 
        If ALL_Use_Lb.IndexOf(":" & Check_Lb & ":") >= 0 Then Return True '这个类别 有效
        Return False
    End Function
    ''' <summary>
    ''' Same matching rule for store lists, with 所有门店 as the match-all entry.
    ''' </summary>
    Function Check_Storename(ByVal ALL_Use_storename As String, ByVal Checkstorename As String) As Boolean
        If ALL_Use_storename.IndexOf("所有门店") >= 0 Then Return True  '所有门店 
        If ALL_Use_storename.IndexOf(":" & Checkstorename & ":") >= 0 Then Return True '这个门店 有效
        Return False
    End Function
    ''' <summary>
    ''' Returns the part of the sale in Fqt that coupon Jhm may pay for, and loads the coupon into
    ''' Djj on the way. With 所有商品 it is the whole total from txthjje; otherwise it is the sum of 金额
    ''' over grid rows whose category matches. Returns 0 when the coupon is missing or on error.
    ''' </summary>
    Function Get_Qt_Dgv_Allow_Jsje(ByRef Fqt As frmqt, ByVal Jhm As String) As Decimal
        Try
            If Not Me.Djj_Read(Jhm) Then
                MessageBox.Show("券不存在，不可以使用！")
                Return 0
            End If

            Dim Retje As Decimal = 0
            ' The total is parsed from the form's text box instead of being summed from the grid.
            If Me.Djj.SPLB.IndexOf("所有商品") >= 0 Then Return OC_DbFiledVal_Ret_DecimalVal(Fqt.txthjje.Text) '返回总金额

            ' A list mentioning 微商城分类 is matched against each row's 微商城分类 column; any other list
            ' is matched against the 类别 column.
            If Me.Djj.SPLB.IndexOf("微商城分类") >= 0 Then
                For Each Hyrow As DataGridViewRow In Fqt.DGV.Rows
                    Dim Hylbbm As String = Hyrow.Cells("微商城分类").Value.ToString
                    If Check_Splb(Djj.SPLB, Hylbbm) Then
                        Retje += Hyrow.Cells("金额").Value
                    End If
                Next
            Else
                For Each Hyrow As DataGridViewRow In Fqt.DGV.Rows
                    Dim Hylbbm As String = Hyrow.Cells("类别").Value.ToString
                    If Check_Splb(Djj.SPLB, Hylbbm) Then
                        Retje += Hyrow.Cells("金额").Value
                    End If
                Next
            End If
            Return Retje
        Catch ex As Exception
            MessageBox.Show("检查券可使用的结算金额失败！" & vbCrLf & ex.Message)
            Return 0
        End Try

    End Function

#End Region

#Region "领券活动"

    ''' <summary>
    ''' Buffer for one 领券活动 row: a claim window from Lj_start to Lj_end, plus the coupon template (J
    ''' fields) each claim creates. next_new_jhm maps to 下张新领券号.
    ''' </summary>
    Structure _DJStruct_Ljhd
        Dim HdMc As String
        Dim Lj_start As DateTime
        Dim Lj_end As DateTime
        Dim JMc As String
        Dim JStart_Jhm As String
        Dim Jje As Decimal
        Dim JYxq_Mode As String '有效期方式
        Dim Jts As Int32 '天数
        Dim JYxq_start As DateTime '固定期限起始日期
        Dim JYxq_end As DateTime '固定期限终止日期
        Dim JSyfs As String
        Dim JZdxfje As Decimal
        Dim JOnlyHyUse As Boolean
        Dim JXfSPLB As String
        Dim JXfStorename As String
        Dim next_new_jhm As String
    End Structure
    ''' <summary>
    ''' Current claim campaign, filled by Ljhd_read and written by Ljhd_Save.
    ''' </summary>
    Public Ljhd As _DJStruct_Ljhd

    ''' <summary>
    ''' Saves the value OC_Bh_Add_1 returns for the number just used as the campaign's 下张新领券号.
    ''' </summary>
    Function Ljhd_update_next_new_jhm(ByVal Lj_Hdmc As String, ByVal cur_already_use_jhm As String) As Boolean
        Dim next_new_jhm As String
        Try
            next_new_jhm = OC_Bh_Add_1(cur_already_use_jhm)  '更新领券的下一个券号
            CNmain.RunSql("update 领券活动 set 下张新领券号='" & SqlEsc(next_new_jhm) & "' where 活动名称='" & SqlEsc(Lj_Hdmc) & "'")
            Return True
        Catch ex As Exception
            MessageBox.Show("更新领券的 下张新领券号 失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Uses the same delete-then-insert save and rename rule as Zjhd_Save, applied to 领券活动 and the
    ''' Ljhd buffer.
    ''' </summary>
    Function Ljhd_Save(ByVal SouHdmc As String) As Boolean
        If SouHdmc <> "" And SouHdmc = Ljhd.HdMc Then '不更改名称的情况
        Else
            If is_Exist_Ljhdmc(Ljhd.HdMc) Then
                MsgBox("活动名称:" & Ljhd.HdMc & " 已存在，保存失败！", MsgBoxStyle.Information)
                Return False
            End If
        End If
        Try
            If SouHdmc <> "" Then CNmain.RunSql("delete * from 领券活动 where 活动名称='" & SqlEsc(SouHdmc) & "'")
            If Ljhd.next_new_jhm = "" Then Ljhd.next_new_jhm = Ljhd.JStart_Jhm
            Me.SqlStr = "insert into [领券活动] (活动名称,领券起始日期,领券终止日期"
            Me.SqlStr &= ",券名称,券起始号码,金额,使用方式,仅限会员使用,最低消费金额,有效期方式,天数"
            Me.SqlStr &= ",固定期限起始日期,固定期限终止日期,消费商品类别,消费门店名称,下张新领券号"
            Me.SqlStr &= ") Values ("
            Me.SqlStr &= "'" & SqlEsc(Ljhd.HdMc) & "'"
            Me.SqlStr &= ",'" & Ljhd.Lj_start.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & Ljhd.Lj_end.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Ljhd.JMc) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Ljhd.JStart_Jhm) & "'"
            Me.SqlStr &= "," & Ljhd.Jje
            Me.SqlStr &= ",'" & SqlEsc(Ljhd.JSyfs) & "'"
            Me.SqlStr &= "," & Ljhd.JOnlyHyUse
            Me.SqlStr &= "," & Ljhd.JZdxfje
            Me.SqlStr &= ",'" & SqlEsc(Ljhd.JYxq_Mode) & "'"
            Me.SqlStr &= "," & Ljhd.Jts
            Me.SqlStr &= ",'" & Ljhd.JYxq_start.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & Ljhd.JYxq_end.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Ljhd.JXfSPLB) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Ljhd.JXfStorename) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Ljhd.next_new_jhm) & "'"
            Me.SqlStr &= ")"
            CNmain.RunSql(Me.SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("领券活动增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes each named claim campaign, with the same permission and empty-array rules as
    ''' Zjhd_Del.
    ''' </summary>
    Function Ljhd_Del(ByVal Hdmc() As String) As Boolean
        If Not OC_Check_Ygqx("代金券_删除", True, "") Then Return False
        '成批删除

        If Hdmc.GetUpperBound(0) = -1 Then
            MsgBox("请先选择一个领券活动！", MsgBoxStyle.Information)
            Return False
        End If
        Dim Rd As OleDbDataReader = Nothing
        Try
            For i As Int32 = 0 To Hdmc.GetUpperBound(0)
                Me.SqlStr = "delete * from  领券活动  where [活动名称]='" & SqlEsc(Hdmc(i)) & "'"
                CNmain.RunSql(Me.SqlStr.ToString)  '删除
            Next
            Return True
        Catch ex As Exception
            MsgBox("删除领券活动出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens the claim-campaign form modally for hdmc (Nothing becomes empty) and returns True once
    ''' it closes.
    ''' </summary>
    Function OPEN_window_Ljhd_LOOK(ByVal hdmc As String) As Boolean
        If IsNothing(hdmc) Or hdmc = "" Then hdmc = ""
        Dim fdjj_l As New frmdjj_ljhd_add(hdmc)
        Dim Djj_Work_Flag As String = "代金券_查看"
        If OC_Check_Ygqx("代金券_更改", False, "") Then
            Djj_Work_Flag = "代金券_更改"
        End If
        fdjj_l.ShowDialog()
        Return True
    End Function
    ''' <summary>
    ''' Opens that form with an empty name to create a claim campaign.
    ''' </summary>
    Function OPEN_window_Ljhd_Add() As Boolean
        Dim fdjj_Add As New frmdjj_ljhd_add("")
        If fdjj_Add Is Nothing OrElse fdjj_Add.IsDisposed Then
            Return False
        End If
        fdjj_Add.ShowDialog()
        Return True
    End Function

    ''' <summary>
    ''' Loads the claim campaign named Hdmc into Ljhd; returns False for an empty name, no row or an
    ''' error.
    ''' </summary>
    Function Ljhd_read(ByVal Hdmc As String) As Boolean
        If Hdmc = "" Then Return False
        Dim Rd As OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select * from 领券活动 where 活动名称='" & SqlEsc(Hdmc) & "'", Rd)
            If Not Rd.HasRows Then '有无记录
                Return False
            End If
            Rd.Read()
            Me.Ljhd.HdMc = Rd("活动名称")
            ' The claim window round-trips through OC_format_DateTime text, as in Zjhd_read.
            Me.Ljhd.Lj_start = OC_DbFiledVal_Ret_DateVal(Rd("领券起始日期")).ToString(OC_format_DateTime)
            Me.Ljhd.Lj_end = OC_DbFiledVal_Ret_DateVal(Rd("领券终止日期")).ToString(OC_format_DateTime)

            Me.Ljhd.JMc = Rd("券名称")
            Me.Ljhd.JStart_Jhm = Rd("券起始号码")
            Me.Ljhd.Jje = Rd("金额")
            Me.Ljhd.JSyfs = Rd("使用方式")
            Me.Ljhd.JOnlyHyUse = Rd("仅限会员使用")
            Me.Ljhd.JZdxfje = Rd("最低消费金额")
            Me.Ljhd.JYxq_Mode = Rd("有效期方式")
            Me.Ljhd.Jts = Rd("天数")
            Me.Ljhd.JYxq_start = OC_DbFiledVal_Ret_DateVal(Rd("固定期限起始日期")).ToString(OC_format_DateTime)
            Me.Ljhd.JYxq_end = OC_DbFiledVal_Ret_DateVal(Rd("固定期限终止日期")).ToString(OC_format_DateTime)
            Me.Ljhd.JXfSPLB = Rd("消费商品类别")
            Me.Ljhd.JXfStorename = Rd("消费门店名称")


            Me.Ljhd.next_new_jhm = Rd("下张新领券号")
            ' An empty stored next number falls back to the start number, matching Ljhd_Save.
            If Me.Ljhd.next_new_jhm = "" Then Me.Ljhd.next_new_jhm = Ljhd.JStart_Jhm
            Return True
        Catch ex As Exception
            MsgBox("领券活动读取失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' True when a 领券活动 row has this name. A query error returns False after a message.
    ''' </summary>
    Function is_Exist_Ljhdmc(ByVal hdmc As String) As Boolean
        Dim Rd As OleDbDataReader = Nothing
        Try
            Me.SqlStr = "select 活动名称 from [领券活动] where [活动名称]='" & SqlEsc(hdmc) & "'"
            CNmain.RunSql(Me.SqlStr.ToString, Rd)
            If Not (Rd.HasRows) Then
                Return False  '没有找到
            Else
                Return True '存在
            End If
        Catch ex As Exception
            MsgBox("检查领券活动的名称是否存在,操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function


    ''' <summary>
    ''' Issues one coupon from claim campaign ljhd_mc to member hykh. The checks run in order: the
    ''' campaign exists, the member holds no coupon with this campaign's coupon name, and now lies
    ''' inside the claim window. On success ret_jhm receives the new coupon number and True is
    ''' returned. On any failure ret_jhm carries the reason text instead.
    ''' </summary>
    Function Ljhd_lj(ByVal hykh As String, ByVal ljhd_mc As String, ByRef ret_jhm As String) As Boolean
        Dim Rd As OleDbDataReader = Nothing
        Dim SqlStr As String = ""
        Try
            If Not Me.Ljhd_read(ljhd_mc) Then
                ret_jhm = "领券活动不存在!"
                Return False
            End If
            ' Matching is by coupon name, so campaigns issuing the same coupon name allow one
            ' claim per member between them. An empty hykh makes the helper return empty, so this
            ' check passes.
            If Djj_check_hykh_have_jmc(hykh, Ljhd.JMc) <> "" Then
                ret_jhm = "券已领"
                Return False
            End If
            ' The claim fails only when the start is after now or the end before now, so both ends
            ' are allowed.
            If Ljhd.Lj_start > Now Or Ljhd.Lj_end < Now Then
                ret_jhm = "当前时段无券可领"
                Return False
            End If

            ' The free number search starts at the stored next number and steps with OC_Bh_Add_1
            ' past numbers already in 代金券.
            Dim next_new_jhm As String = Ljhd.next_new_jhm
            While is_Exist_jhm(next_new_jhm)
                next_new_jhm = OC_Bh_Add_1(next_new_jhm)
            End While
            ' The next number is advanced before the insert, so a failed insert still uses up that
            ' number in the campaign.
            Me.Ljhd_update_next_new_jhm(Ljhd.HdMc, next_new_jhm)  '更新领券的下一个券号
            Me.Djj.Mc = Ljhd.JMc
            Me.Djj.Jhm = next_new_jhm
            Me.Djj.Je = Ljhd.Jje
            Me.Djj.Syfs = Ljhd.JSyfs
            Me.Djj.Zdxfje = Ljhd.JZdxfje
            Me.Djj.Zt = "正常"
            ' Claimed coupons are always bound to the claiming member.
            Me.Djj.hykh = hykh
            Me.Djj.OnlyHyUse = Ljhd.JOnlyHyUse
            If Ljhd.JYxq_Mode = "天数" Then
                Me.Djj.Yxq_start = Now.ToString(OC_format_DateTime)
                Me.Djj.Yxq_end = Now.AddDays(Ljhd.Jts).ToString(OC_format_Date) & " 23:59:59"
            Else
                Me.Djj.Yxq_start = Me.Ljhd.JYxq_start
                Me.Djj.Yxq_end = Me.Ljhd.JYxq_end
            End If
            Me.Djj.Zjsyrq = ""
            Me.Djj.Djbh = ""
            Me.Djj.Add_gh = OC_Curr_Gh
            Me.Djj.Add_rq = Now.ToString(OC_format_DateTime)
            Me.Djj.SPLB = Me.Ljhd.JXfSPLB
            Me.Djj.Storename = Me.Ljhd.JXfStorename
            ' No sale number is linked to a claimed coupon, so Zjhd_Get_Lsd_Jinfo_To_Prn, which
            ' returns early on an empty number, never lists it.
            Me.Djj.Creat_Ls_djbh = ""
            Me.Djj.Creat_Sou = "零售赠送"
            If Not Me.Djj_Add() Then
                ret_jhm = "代金券增加失败！"
                Return False
            End If
            ret_jhm = next_new_jhm
            Return True
        Catch ex As Exception
            MsgBox("领券活动失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ret_jhm = "领券活动失败！" & vbCrLf & vbCrLf & ex.Message
            Return False
        End Try
    End Function

#End Region

#Region "登录商城活动"

    ''' <summary>
    ''' Buffer for one 登录商城活动 row: a type, an active window from Hd_start to Hd_end, the 赠送方式 text
    ''' in Zs_mode, the 积分 count in Jfnum, and the same coupon template fields as the other
    ''' campaigns.
    ''' </summary>
    Structure _DJStruct_Enterhd
        Dim HdType As String
        Dim HdMc As String
        Dim Hd_start As DateTime
        Dim Hd_end As DateTime
        Dim Zs_mode As String
        Dim Jfnum As Int32
        Dim JMc As String
        Dim JStart_Jhm As String
        Dim Jje As Decimal
        Dim JYxq_Mode As String '有效期方式
        Dim Jts As Int32 '天数
        Dim JYxq_start As DateTime '固定期限起始日期
        Dim JYxq_end As DateTime '固定期限终止日期
        Dim JSyfs As String
        Dim JZdxfje As Decimal
        Dim JOnlyHyUse As Boolean
        Dim JXfSPLB As String
        Dim JXfStorename As String
        Dim next_new_jhm As String
    End Structure
    ''' <summary>
    ''' Current mall-login campaign, filled by Enterhd_read and written by Enterhd_Save.
    ''' </summary>
    Public Enterhd As _DJStruct_Enterhd

    ''' <summary>
    ''' Saves the successor of the used number in this table's 下张新领券号 column.
    ''' </summary>
    Function Enterhd_update_next_new_jhm(ByVal Hdmc As String, ByVal cur_already_use_jhm As String) As Boolean
        Dim next_new_jhm As String
        Try
            next_new_jhm = OC_Bh_Add_1(cur_already_use_jhm)  '更新领券的下一个券号
            CNmain.RunSql("update 登录商城活动 set 下张新领券号='" & SqlEsc(next_new_jhm) & "' where 活动名称='" & SqlEsc(Hdmc) & "'")
            Return True
        Catch ex As Exception
            MessageBox.Show("更新登录商城活动的 下张新领券号 失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Uses the same delete-then-insert save and rename rule as Zjhd_Save, for 登录商城活动 and the
    ''' Enterhd buffer.
    ''' </summary>
    Function Enterhd_Save(ByVal SouHdmc As String) As Boolean
        If SouHdmc <> "" And SouHdmc = Enterhd.HdMc Then '不更改名称的情况
        Else
            If is_Exist_Enterhdmc(Enterhd.HdMc) Then
                MsgBox("活动名称:" & Enterhd.HdMc & " 已存在，保存失败！", MsgBoxStyle.Information)
                Return False
            End If
        End If
        Try
            If SouHdmc <> "" Then CNmain.RunSql("delete * from 登录商城活动 where 活动名称='" & SqlEsc(SouHdmc) & "'")
            If Enterhd.next_new_jhm = "" Then Enterhd.next_new_jhm = Enterhd.JStart_Jhm
            Me.SqlStr = "insert into [登录商城活动] (活动名称,活动类型,活动起始日期,活动终止日期,赠送方式,积分"
            Me.SqlStr &= ",券名称,券起始号码,金额,使用方式,仅限会员使用,最低消费金额,有效期方式,天数"
            Me.SqlStr &= ",固定期限起始日期,固定期限终止日期,消费商品类别,消费门店名称,下张新领券号"
            Me.SqlStr &= ") Values ("
            Me.SqlStr &= "'" & SqlEsc(Enterhd.HdMc) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Enterhd.HdType) & "'"
            Me.SqlStr &= ",'" & Enterhd.Hd_start.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & Enterhd.Hd_end.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Enterhd.Zs_mode) & "'"
            ' The 积分 count is written as an unquoted integer.
            Me.SqlStr &= "," & Enterhd.Jfnum
            Me.SqlStr &= ",'" & SqlEsc(Enterhd.JMc) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Enterhd.JStart_Jhm) & "'"
            Me.SqlStr &= "," & Enterhd.Jje
            Me.SqlStr &= ",'" & SqlEsc(Enterhd.JSyfs) & "'"
            Me.SqlStr &= "," & Enterhd.JOnlyHyUse
            Me.SqlStr &= "," & Enterhd.JZdxfje
            Me.SqlStr &= ",'" & SqlEsc(Enterhd.JYxq_Mode) & "'"
            Me.SqlStr &= "," & Enterhd.Jts
            Me.SqlStr &= ",'" & Enterhd.JYxq_start.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & Enterhd.JYxq_end.ToString(OC_format_DateTime) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Enterhd.JXfSPLB) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Enterhd.JXfStorename) & "'"
            Me.SqlStr &= ",'" & SqlEsc(Enterhd.next_new_jhm) & "'"
            Me.SqlStr &= ")"
            CNmain.RunSql(Me.SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("领券活动增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes each named campaign from 登录商城活动 under the 代金券_删除 permission. An empty array prompts
    ''' and returns False.
    ''' </summary>
    Function Enterhd_Del(ByVal Hdmc() As String) As Boolean
        If Not OC_Check_Ygqx("代金券_删除", True, "") Then Return False
        '成批删除

        If Hdmc.GetUpperBound(0) = -1 Then
            MsgBox("请先选择一个领券活动！", MsgBoxStyle.Information)
            Return False
        End If
        Dim Rd As OleDbDataReader = Nothing
        Try
            For i As Int32 = 0 To Hdmc.GetUpperBound(0)
                Me.SqlStr = "delete * from  登录商城活动  where [活动名称]='" & SqlEsc(Hdmc(i)) & "'"
                CNmain.RunSql(Me.SqlStr.ToString)  '删除
            Next
            Return True
        Catch ex As Exception
            MsgBox("删除登录商城活动出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens the mall-login campaign form modally for type hdtype and name hdmc (Nothing becomes
    ''' empty).
    ''' </summary>
    Function OPEN_window_Enterhd_LOOK(ByVal hdtype As String, ByVal hdmc As String) As Boolean
        If IsNothing(hdmc) Or hdmc = "" Then hdmc = ""
        Dim fdjj_l As New frmDjj_enterhd_add(hdtype, hdmc)
        Dim Djj_Work_Flag As String = "代金券_查看"
        If OC_Check_Ygqx("代金券_更改", False, "") Then
            Djj_Work_Flag = "代金券_更改"
        End If
        fdjj_l.ShowDialog()
        Return True
    End Function
    ''' <summary>
    ''' Opens that form with an empty name to create a campaign of type hdtype.
    ''' </summary>
    Function OPEN_window_Enterhd_Add(ByVal hdtype As String) As Boolean
        Dim fdjj_Add As New frmDjj_enterhd_add(hdtype, "")
        If fdjj_Add Is Nothing OrElse fdjj_Add.IsDisposed Then
            Return False
        End If
        fdjj_Add.ShowDialog()
        Return True
    End Function

    ''' <summary>
    ''' Loads the named campaign into Enterhd. Only 积分 goes through OC_DbFiledVal_Ret_IntegetVal,
    ''' and an empty next number falls back to the start number. Returns False for an empty name, no
    ''' row or an error.
    ''' </summary>
    Function Enterhd_read(ByVal Hdmc As String) As Boolean
        If Hdmc = "" Then Return False
        Dim Rd As OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select * from 登录商城活动 where 活动名称='" & SqlEsc(Hdmc) & "'", Rd)
            If Not Rd.HasRows Then '有无记录
                Return False
            End If
            Rd.Read()
            Me.Enterhd.HdMc = Rd("活动名称")
            Me.Enterhd.HdType = Rd("活动类型")
            ' The activity window round-trips through OC_format_DateTime text, as in Zjhd_read.
            Me.Enterhd.Hd_start = OC_DbFiledVal_Ret_DateVal(Rd("活动起始日期")).ToString(OC_format_DateTime)
            Me.Enterhd.Hd_end = OC_DbFiledVal_Ret_DateVal(Rd("活动终止日期")).ToString(OC_format_DateTime)
            Me.Enterhd.Zs_mode = Rd("赠送方式")
            Me.Enterhd.Jfnum = OC_DbFiledVal_Ret_IntegetVal(Rd("积分"))
            Me.Enterhd.JMc = Rd("券名称")
            Me.Enterhd.JStart_Jhm = Rd("券起始号码")
            Me.Enterhd.Jje = Rd("金额")
            Me.Enterhd.JSyfs = Rd("使用方式")
            Me.Enterhd.JOnlyHyUse = Rd("仅限会员使用")
            Me.Enterhd.JZdxfje = Rd("最低消费金额")
            Me.Enterhd.JYxq_Mode = Rd("有效期方式")
            Me.Enterhd.Jts = Rd("天数")
            Me.Enterhd.JYxq_start = OC_DbFiledVal_Ret_DateVal(Rd("固定期限起始日期")).ToString(OC_format_DateTime)
            Me.Enterhd.JYxq_end = OC_DbFiledVal_Ret_DateVal(Rd("固定期限终止日期")).ToString(OC_format_DateTime)
            Me.Enterhd.JXfSPLB = Rd("消费商品类别")
            Me.Enterhd.JXfStorename = Rd("消费门店名称")

            Me.Enterhd.next_new_jhm = Rd("下张新领券号")
            If Me.Enterhd.next_new_jhm = "" Then Me.Enterhd.next_new_jhm = Enterhd.JStart_Jhm
            Return True
        Catch ex As Exception
            MsgBox("登录商城活动读取失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' True when a 登录商城活动 row has this name. A query error returns False after a message.
    ''' </summary>
    Function is_Exist_Enterhdmc(ByVal hdmc As String) As Boolean
        Dim Rd As OleDbDataReader = Nothing
        Try
            Me.SqlStr = "select 活动名称 from [登录商城活动] where [活动名称]='" & SqlEsc(hdmc) & "'"
            CNmain.RunSql(Me.SqlStr.ToString, Rd)
            If Not (Rd.HasRows) Then
                Return False  '没有找到
            Else
                Return True '存在
            End If
        Catch ex As Exception
            MsgBox("检查登录商城活动的名称是否存在,操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function
#End Region

End Class
