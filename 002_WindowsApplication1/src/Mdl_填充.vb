Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

''' <summary>
''' 系统值的读取与下拉框的填充。SysVal_read 把类别、仓库、门店、结算方式、客户、供应商等读到下面的数组里,
''' 各窗口的 Fill_* 再用这些数组或数据表填充下拉框。
''' </summary>
Module Mdl_填充
    ''' <summary>
    ''' Keeps the system lists in module-level arrays and fills combo boxes from them. SysVal_read
    ''' reloads the arrays, all of them for an empty Item_Type or one group otherwise. The Fill_*
    ''' routines copy an array into a box, or query the database directly for lists that are not
    ''' kept here. Each fill clears the box first and skips empty entries, and where a selection
    ''' matters it picks a default, such as this machine's warehouse or settlement method for the
    ''' document type, or else the first item. Permission checks through OC_Check_Ygqx narrow the
    ''' store and warehouse lists to what the current employee may see or operate.
    ''' </summary>
    Public Structure _Ck_Info
        Dim CkName As String
        Dim StoreName As String
    End Structure
    Public Structure _KW_Info
        Dim CkName As String
        Dim KwName As String
    End Structure
    Public Structure _Cbs_Info
        Dim bh As String
        Dim mc As String
    End Structure

    ''' <summary>
    ''' Each array starts with one empty entry rather than Nothing, so the loops below work before
    ''' SysVal_read has run; the fill routines skip empty entries, so such a box ends up empty.
    ''' </summary>
    Public SysVal_Ck_Info() As _Ck_Info = New _Ck_Info() {New _Ck_Info With {.CkName = "", .StoreName = ""}}
    Public SysVal_KW_Info() As _KW_Info = New _KW_Info() {New _KW_Info With {.CkName = "", .KwName = ""}}
    Public SysVal_Cbs_Info() As _Cbs_Info = New _Cbs_Info() {New _Cbs_Info With {.bh = "", .mc = ""}}
    Public SysVal_Khinfo() As ComboboxBhMc.Struct_BhMc = New ComboboxBhMc.Struct_BhMc() {New ComboboxBhMc.Struct_BhMc With {.Bh = "", .Mc = ""}}
    Public SysVal_Gysinfo() As ComboboxBhMc.Struct_BhMc = New ComboboxBhMc.Struct_BhMc() {New ComboboxBhMc.Struct_BhMc With {.Bh = "", .Mc = ""}}
    Public SysVal_Store_name() As String = New String() {""}
    Public SysVal_Jsfs_name() As String = New String() {""}
    Public SysVal_Splb_name() As String = New String() {""}
    Public SysVal_Qtsx1_name() As String = New String() {""}
    Public SysVal_Khlb_name() As String = New String() {""}
    Public SysVal_Gyslb_name() As String = New String() {""}
    Public SysVal_Hylb_name() As String = New String() {""}
    Public SysVal_nj_list() As String = New String() {""}

#Region "读取系统值"
    ''' <summary>
    ''' 读取系统值到数组。Item_Type 为空时全部重读,其它值只重读对应的一项。
    ''' </summary>
    Public Sub SysVal_read(ByVal Item_Type As String)
        ' An empty Item_Type reloads every group. Example: SysVal_read("结算方式") reloads
        ' SysVal_Jsfs_name alone and leaves the other arrays as they were.
        Dim All_Flag As Boolean = (Item_Type = "")
        If All_Flag Or Item_Type = "门店名称" Then SysVal_Store_name = Read_info_RetTOarr("门店名称")
        If All_Flag Or Item_Type = "仓库" Then Read_info_RetTOarr("仓库")
        If All_Flag Or Item_Type = "库位" Then Read_info_RetTOarr("库位")
        If All_Flag Or Item_Type = "商品出版社" Then Read_info_RetTOarr("商品出版社")
        If All_Flag Or Item_Type = "结算方式" Then SysVal_Jsfs_name = Read_info_RetTOarr("结算方式")
        If All_Flag Or Item_Type = "商品" Then SysVal_Splb_name = Read_info_RetTOarr("商品")
        If All_Flag Or Item_Type = "其它属性1" Then SysVal_Qtsx1_name = Read_info_RetTOarr("其它属性1")
        If All_Flag Or Item_Type = "会员类别" Then SysVal_Hylb_name = Read_info_RetTOarr("会员类别")
        If All_Flag Or Item_Type = "年级" Then SysVal_nj_list = Read_info_RetTOarr("年级")
        ' The customer category names and the customer number and name list are reloaded together,
        ' and the supplier group below works the same way.
        If All_Flag Or Item_Type = "客户" Then
            SysVal_Khlb_name = Read_info_RetTOarr("客户")
            SysVal_Khinfo = New Class_Kh().Get_Khxx_To_structBhMc()
        End If
        If All_Flag Or Item_Type = "供应商" Then
            SysVal_Gyslb_name = Read_info_RetTOarr("供应商")
            SysVal_Gysinfo = New Class_GYS().Get_gysxx_To_structBhMc()
        End If
    End Sub
#End Region

#Region "下拉框的通用操作"
    ''' <summary>
    ''' 用数组填充下拉框,空值不加入。
    ''' </summary>
    Private Sub Fill_Cmb_Arr(ByRef cmb As ComboBox, ByVal Arr() As String)
        ' Clearing comes first, so a Nothing array leaves the box empty rather than keeping its
        ' old items.
        cmb.Items.Clear()
        If Arr Is Nothing Then Exit Sub
        For Each s As String In Arr
            If s <> "" Then cmb.Items.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' 下拉框中有此值时返回 True。
    ''' </summary>
    Public Function Check_CMB_Val_Exist(ByRef cmb As ComboBox, ByVal StrVal As Object) As Boolean
        ' Takes an Object so that a database field can be passed in directly;
        ' OC_DbFiledVal_Ret_StrVal turns it into a string before the comparison.
        Return Check_CMB_samp_strval(cmb, OC_DbFiledVal_Ret_StrVal(StrVal))
    End Function

    ''' <summary>
    ''' 下拉框中没有此值时加入此值(单据里保存的值不在当前列表里时用)。
    ''' </summary>
    Public Sub Fill_CMB_NOSampVal(ByRef cmb As ComboBox, ByVal StrVal As Object)
        Dim s As String = OC_DbFiledVal_Ret_StrVal(StrVal)
        ' The value is added at the end only when missing, so a stored value becomes selectable
        ' without duplicating one already listed.
        If Not Check_CMB_samp_strval(cmb, s) Then cmb.Items.Add(s)
    End Sub

    Private Sub Cmb_Del_Items(ByRef cmb As ComboBox, ByVal ParamArray Del_Items() As String)
        ' Walks from the last index down so that RemoveAt does not shift the items still to be
        ' checked; a forward loop would skip the item after each removal.
        For i As Integer = cmb.Items.Count - 1 To 0 Step -1
            If Check_arr_samp_strval(Del_Items, cmb.Items(i).ToString) Then cmb.Items.RemoveAt(i)
        Next
    End Sub

    ''' <summary>
    ''' 去掉 IC卡 这种结算方式(IC卡充值、付款时不能再用IC卡)。
    ''' </summary>
    Public Sub Cmb_Del_ICcard(ByRef cmb As ComboBox)
        Cmb_Del_Items(cmb, "IC卡")
    End Sub

    ''' <summary>
    ''' 去掉微信、支付宝这两种要在线收款的结算方式。
    ''' </summary>
    Public Sub Cmb_Del_WxZfb(ByRef cmb As ComboBox)
        Cmb_Del_Items(cmb, "微信", "支付宝")
    End Sub

    ''' <summary>
    ''' 去掉微信代金券、微信、支付宝、会员积分、IC卡这些不能设为默认结算方式的项。
    ''' </summary>
    Public Sub Cmb_Del_WxdjjWxZfb_hyjf_ic(ByRef cmb As ComboBox)
        Cmb_Del_Items(cmb, "微信代金券", "微信", "支付宝", "会员积分", "IC卡")
    End Sub
#End Region

#Region "门店 仓库 机器"
    ''' <summary>
    ''' 填充门店名称。Disp_ALL_StoreName_Flag 加入"所有门店";Set_Curr_StoreName_Flag 选中当前门店;
    ''' Ygqx_Check_Flag 只列出当前员工有权查看的门店。
    ''' </summary>
    Public Sub Fill_StoreName(ByRef cmb As ComboBox, ByVal Disp_ALL_StoreName_Flag As Boolean, ByVal Set_Curr_StoreName_Flag As Boolean, Optional ByVal Ygqx_Check_Flag As Boolean = True)
        ' All_Qx is True when the check is switched off or the employee holds 所有门店. Only then may
        ' the 所有门店 entry appear, and each store is then listed without its own [查看] check.
        Dim All_Qx As Boolean = Not Ygqx_Check_Flag OrElse OC_Check_Ygqx("所有门店", False, "")
        cmb.Items.Clear()
        If Disp_ALL_StoreName_Flag And All_Qx Then cmb.Items.Add("所有门店")
        For Each s As String In SysVal_Store_name
            If s = "" Then Continue For
            If All_Qx OrElse OC_Check_Ygqx(s & "[查看]", False, "") Then cmb.Items.Add(s)
        Next
        If Set_Curr_StoreName_Flag Then
            ' The current store is put into Text without checking that it was listed.
            cmb.Text = OC_Curr_StoreName
        End If
    End Sub

    ''' <summary>
    ''' 当前员工可以操作(单据)或查看(Ck_Type 为空时)这个仓库时返回 True。
    ''' </summary>
    Private Function Check_Ck_Qx(ByVal CkName As String, ByVal DjType As String) As Boolean
        ' 所有仓库 grants everything, then [操作] on this warehouse does; [查看] counts only when DjType
        ' is empty. Example: an employee holding only 仓库A[查看] gets 仓库A for an empty DjType but not
        ' when a document type is given.
        If OC_Check_Ygqx("所有仓库", False, "") Then Return True
        If OC_Check_Ygqx(CkName & "[操作]", False, "") Then Return True
        Return DjType = "" AndAlso OC_Check_Ygqx(CkName & "[查看]", False, "")
    End Function

    ''' <summary>
    ''' 单据类型对应的本机默认仓库。
    ''' </summary>
    Private Function Get_Default_Ck(ByVal DjType As String) As String
        ' An empty type gives no default. YwDj_Type.Pf_zsd, Jh_zsd and Zj each get their own
        ' machine default, and any other type gets OC_Curr_CK_Default_LS.
        Select Case DjType
            Case "" : Return ""
            Case YwDj_Type.Pf_zsd : Return OC_Curr_CK_Default_PF
            Case YwDj_Type.Jh_zsd : Return OC_Curr_CK_Default_JH
            Case YwDj_Type.Zj : Return OC_Curr_CK_Default_ZJ
            Case Else : Return OC_Curr_CK_Default_LS
        End Select
    End Function

    ''' <summary>
    ''' 填充仓库。DjType 为单据类型(空为查询);Disp_ALL_Ck_Flag 加入"所有仓库";
    ''' Only_Curr_StoreName_Flag 只列当前门店的仓库;Ygqx_Check_Flag 只列当前员工有权的仓库。
    ''' 选中单据类型的默认仓库,没有时选第一项。
    ''' </summary>
    Public Sub Fill_Ck(ByRef cmb As ComboBox, ByVal DjType As String, ByVal Disp_ALL_Ck_Flag As Boolean, ByVal Only_Curr_StoreName_Flag As Boolean, ByVal Ygqx_Check_Flag As Boolean)
        cmb.Items.Clear()
        If Disp_ALL_Ck_Flag Then cmb.Items.Add("所有仓库")
        For Each ck As _Ck_Info In SysVal_Ck_Info
            If ck.CkName = "" Then Continue For
            If Only_Curr_StoreName_Flag AndAlso ck.StoreName <> OC_Curr_StoreName Then Continue For
            If Ygqx_Check_Flag AndAlso Not Check_Ck_Qx(ck.CkName, DjType) Then Continue For
            cmb.Items.Add(ck.CkName)
        Next
        Dim Default_Ck As String = Get_Default_Ck(DjType)
        ' The default is chosen only if it survived the filters. Example: DjType is
        ' YwDj_Type.Jh_zsd, its default belongs to another store, and Only_Curr_StoreName_Flag is
        ' set. The default is then not listed, so the first item is selected, which is 所有仓库 when
        ' Disp_ALL_Ck_Flag is True.
        If Default_Ck <> "" AndAlso Check_CMB_samp_strval(cmb, Default_Ck) Then
            cmb.Text = Default_Ck
        ElseIf cmb.Items.Count > 0 Then
            cmb.Text = cmb.Items(0).ToString
        End If
    End Sub

    ''' <summary>
    ''' 填充某个门店的仓库("所有门店"或空为全部),Ygqx_Check_Flag 只列当前员工可操作的仓库。
    ''' </summary>
    Public Sub Fill_CK_In_StoreName(ByRef cmb As ComboBox, ByVal StoreName As String, ByVal Ygqx_Check_Flag As Boolean)
        cmb.Items.Clear()
        For Each ck As _Ck_Info In SysVal_Ck_Info
            If ck.CkName = "" Then Continue For
            ' An empty StoreName or 所有门店 lists the warehouses of every store.
            If StoreName <> "" AndAlso StoreName <> "所有门店" AndAlso ck.StoreName <> StoreName Then Continue For
            ' Passing 操作 as the document type means a view-only right does not qualify; only 所有仓库
            ' or [操作] on the warehouse does.
            If Ygqx_Check_Flag AndAlso Not Check_Ck_Qx(ck.CkName, "操作") Then Continue For
            cmb.Items.Add(ck.CkName)
        Next
        ' Unlike Fill_Ck there is no machine default: the first listed warehouse is selected.
        If cmb.Items.Count > 0 Then cmb.Text = cmb.Items(0).ToString
    End Sub

    Public Sub Fill_jqbh(ByRef cmb As ComboBox)
        ' Read_Jqbh_Info is called with an empty string, and any empty entries in its result are
        ' dropped by Fill_Cmb_Arr.
        Fill_Cmb_Arr(cmb, Read_Jqbh_Info(""))
    End Sub
#End Region

#Region "员工"
    ''' <summary>
    ''' 填充所有有效员工的工号。
    ''' </summary>
    Public Sub Fill_Yggh(ByRef cmb As ComboBox)
        Dim R As OleDb.OleDbDataReader = Nothing
        ' The box is cleared before the query, so after an error it holds only the numbers read
        ' before the failure.
        cmb.Items.Clear()
        Try
            ' Only employees whose 有效 is nonzero are listed, in 工号 order.
            CNmain.RunSql("select [工号] from [员工信息] where [有效]<>0 order by [工号]", R)
            Do While R.Read
                cmb.Items.Add(OC_DbFiledVal_Ret_StrVal(R("工号")))
            Loop
        Catch ex As Exception
            MsgBox("读取员工工号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The Nothing check covers a reader that was never assigned because RunSql failed.
            If Not IsNothing(R) Then R.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 填充可以查看这个门店的员工工号,Add_Space_Flag 先加一个空项。
    ''' </summary>
    Public Sub Fill_Yggh_Only_StoreName(ByRef cmb As ComboBox, ByVal StoreName As String, ByVal Add_Space_Flag As Boolean)
        cmb.Items.Clear()
        ' The blank entry is added before the lookup, so it stays even when
        ' Get_all_StoreName_Look_yg_arr returns Nothing.
        If Add_Space_Flag Then cmb.Items.Add("")
        Dim arr() As String = Get_all_StoreName_Look_yg_arr(StoreName, False)
        If arr Is Nothing Then Exit Sub
        For Each s As String In arr
            cmb.Items.Add(s)
        Next
    End Sub

    Public Sub Fill_UserGroup(ByRef cmb As ComboBox)
        Dim R As OleDb.OleDbDataReader = Nothing
        cmb.Items.Clear()
        Try
            ' distinct lists each group name once even when several rows carry it.
            CNmain.RunSql("select distinct [名称] from [员工新用户组] order by [名称]", R)
            Do While R.Read
                cmb.Items.Add(OC_DbFiledVal_Ret_StrVal(R("名称")))
            Loop
        Catch ex As Exception
            MsgBox("读取用户组出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(R) Then R.Close()
        End Try
    End Sub
#End Region

#Region "结算方式"
    ''' <summary>
    ''' 填充结算方式。Disp_ALL_Flag 加入"所有结算方式"并选中它,否则选中单据类型的默认结算方式。
    ''' </summary>
    Public Sub Fill_JSFS(ByRef cmb As ComboBox, Optional ByVal DjType As String = "", Optional ByVal Disp_ALL_Flag As Boolean = False)
        Fill_Cmb_Arr(cmb, SysVal_Jsfs_name)
        If Disp_ALL_Flag Then
            ' Inserted at index 0 after the fill, and the routine returns here, so no document
            ' default is applied.
            cmb.Items.Insert(0, "所有结算方式")
            cmb.Text = "所有结算方式"
            Exit Sub
        End If
        Dim Default_Jsfs As String = ""
        ' Only YwDj_Type.Pf_zsd and Jh_zsd have a default settlement method. Other types, or a
        ' default missing from the list, select the first item.
        Select Case DjType
            Case YwDj_Type.Pf_zsd : Default_Jsfs = LOC_Str_JSFS_Default_PF
            Case YwDj_Type.Jh_zsd : Default_Jsfs = LOC_Str_JSFS_Default_JH
        End Select
        If Default_Jsfs <> "" AndAlso Check_CMB_samp_strval(cmb, Default_Jsfs) Then
            cmb.Text = Default_Jsfs
        ElseIf cmb.Items.Count > 0 Then
            cmb.Text = cmb.Items(0).ToString
        End If
    End Sub
#End Region

#Region "类别"
    Public Sub Fill_Splb(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, SysVal_Splb_name)
    End Sub
    Public Sub Fill_Qtsx1(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, SysVal_Qtsx1_name)
    End Sub
    Public Sub Fill_Qtsx2(ByRef cmb As ComboBox)
        ' Unlike the cached lists above, 其它属性2 is read from the database on each call, as are 收入
        ' and 费用 below.
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("其它属性2"))
    End Sub
    Public Sub Fill_Khlb(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, SysVal_Khlb_name)
    End Sub
    Public Sub Fill_Gyslb(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, SysVal_Gyslb_name)
    End Sub
    Public Sub Fill_hylb(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, SysVal_Hylb_name)
    End Sub
    Public Sub Fill_Srlb(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("收入"))
    End Sub
    Public Sub Fill_Fylb(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("费用"))
    End Sub
#End Region

#Region "信息(Set_info 维护的各项)"
    Public Sub Fill_Ywdjbz(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("业务单据的备注"))
    End Sub
    Public Sub Fill_Xydj(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("信用等级"))
    End Sub
    Public Sub Fill_Jyfw(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("经营范围"))
    End Sub
    Public Sub Fill_Hkjsfs(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("货款结算方式"))
    End Sub
    Public Sub Fill_Fhfs(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("发货方式"))
    End Sub
    Public Sub Fill_JhChfs(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("进货出货方式"))
    End Sub
    Public Sub Fill_wlgs(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("物流公司"))
    End Sub
    Public Sub Fill_send_gs(ByRef cmb As ComboBox)
        Fill_wlgs(cmb)
    End Sub
    Public Sub Fill_Dw(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("商品单位"))
    End Sub
    Public Sub Fill_bc(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("商品版次"))
    End Sub
    Public Sub Fill_zz(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("商品著作"))
    End Sub
    Public Sub Fill_yz(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("商品译者"))
    End Sub
    Public Sub Fill_kb(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("商品开本"))
    End Sub
    Public Sub Fill_spzd(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("商品装帧"))
    End Sub
    Public Sub Fill_spdz(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, Read_info_RetTOarr("商品读者对象"))
    End Sub
    ''' <summary>
    ''' 出版社填"编号 名称"中的名称。
    ''' </summary>
    Public Sub Fill_Cbs(ByRef cmb As ComboBox)
        ' Only the name is added. bh is not used here, and entries with an empty name, such as the
        ' initial placeholder, are skipped.
        cmb.Items.Clear()
        For Each cbs As _Cbs_Info In SysVal_Cbs_Info
            If cbs.mc <> "" Then cmb.Items.Add(cbs.mc)
        Next
    End Sub
#End Region

#Region "会员 单据 供应商"
    ''' <summary>
    ''' 会员资料里已有的学校、班级,年级按系统里年级的顺序。
    ''' </summary>
    Private Sub Fill_Hyxx_Distinct(ByRef cmb As ComboBox, ByVal ColName As String)
        Dim R As OleDb.OleDbDataReader = Nothing
        cmb.Items.Clear()
        Try
            ' The column is aliased to 值 so that one read line serves every column; empty strings
            ' are left out.
            CNmain.RunSql("select distinct [" & ColName & "] as 值 from [会员信息] where [" & ColName & "]<>'' order by [" & ColName & "]", R)
            Do While R.Read
                cmb.Items.Add(OC_DbFiledVal_Ret_StrVal(R("值")))
            Loop
        Catch ex As Exception
            MsgBox("读取会员的" & ColName & "出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(R) Then R.Close()
        End Try
    End Sub
    Public Sub Fill_hyxx_xx(ByRef cmb As ComboBox)
        Fill_Hyxx_Distinct(cmb, "学校")
    End Sub
    Public Sub Fill_hyxx_bj(ByRef cmb As ComboBox)
        Fill_Hyxx_Distinct(cmb, "班级")
    End Sub
    Public Sub Fill_hyxx_nj(ByRef cmb As ComboBox)
        ' Grades come from the cached SysVal_nj_list in the order it holds, not from member
        ' records.
        Fill_Cmb_Arr(cmb, SysVal_nj_list)
    End Sub

    ''' <summary>
    ''' 批发单的提货进度。
    ''' </summary>
    Public Sub Fill_thjd(ByRef cmb As ComboBox)
        ' The three progress states are fixed here, not read from the database.
        Fill_Cmb_Arr(cmb, New String() {"待提货", "部分提货", "已提货"})
    End Sub

    ''' <summary>
    ''' 进货、批发单的价格类型:记忆价格取往来单位上次的单价与折扣,商品档案取商品档案里的价格。
    ''' </summary>
    Public Sub Fill_JgType(ByRef cmb As ComboBox)
        Fill_Cmb_Arr(cmb, New String() {"记忆价格", "商品档案"})
    End Sub

    ''' <summary>
    ''' 用系统里的供应商填充:cmb_bh 填编号,cmb_mc 填名称,为 Nothing 的不填。
    ''' </summary>
    Public Sub Fill_gys_Cmb_bh_mc(ByVal cmb_bh As ComboBox, ByVal cmb_mc As ComboBox)
        If cmb_bh IsNot Nothing Then cmb_bh.Items.Clear()
        If cmb_mc IsNot Nothing Then cmb_mc.Items.Clear()
        For Each g As ComboboxBhMc.Struct_BhMc In SysVal_Gysinfo
            ' Entries with both fields empty, such as the initial placeholder, are skipped. When
            ' both boxes are given they receive items in the same order, so index i in one matches
            ' index i in the other.
            If g.Bh = "" And g.Mc = "" Then Continue For
            If cmb_bh IsNot Nothing Then cmb_bh.Items.Add(g.Bh)
            If cmb_mc IsNot Nothing Then cmb_mc.Items.Add(g.Mc)
        Next
    End Sub
#End Region

End Module
