Option Compare Text
Imports WindowsApplication1.MyProg

Public Class UC_find_windows_sp
    Dim _Disp_State_Flag As Boolean = False
    Dim _Cur_Focus_Object As Object = Nothing
    Public Property Cur_Focus_Object() As Object
        Get
            Return _Cur_Focus_Object
        End Get
        Set(value As Object)
            _Cur_Focus_Object = value
        End Set
    End Property

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        txtthrq1.Text = Now.ToString(OC_format_Date)
        txtthrq2.Text = Now.AddDays(7).ToString(OC_format_Date)

    End Sub

    ''' <summary>
    ''' 不显示相应的panel控件
    ''' </summary>
    ''' <param name="NoDisp_Pan"></param>
    ''' <remarks></remarks>
    Public Sub Set_Pan_Disp(ByVal NoDisp_Pan As String)
        ' The height is reset to Pan_basic's height alone, so everything placed below the basic
        ' panel is cut off. Disp_State_Flag uses the same height when it hides Pan_state.
        Dim New_Hight As Integer = 0
        New_Hight += Pan_basic.Height
        Me.Height = New_Hight
    End Sub
    ''' <summary>
    ''' 获取选定查询条件的sql语句
    ''' </summary>
    ''' <param name="StoreName">如果是总部的话,为空,如果是门店的话，为门店名称</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_SQLstr(ByVal StoreName As String, ByVal CkName As String) As String
        ' Each free-text and combo field is passed through OC_Str_Rules and the result is written
        ' back into the control, so the user sees the same text that goes into the SQL. txtsh, the
        ' supplier from Uc_Gys1 and the date boxes skip this step and only have their single
        ' quotes doubled at the point of use.
        Txtspmc.Text = Mdl_公共子程序.OC_Str_Rules(Txtspmc.Text)
        Txttxm.Text = OC_Str_Rules(Txttxm.Text)
        cmbcbs.Text = OC_Str_Rules(cmbcbs.Text)
        cmbbc.Text = OC_Str_Rules(cmbbc.Text)
        cmbzz.Text = OC_Str_Rules(cmbzz.Text)
        cmbyz.Text = OC_Str_Rules(cmbyz.Text)
        cmbkb.Text = OC_Str_Rules(cmbkb.Text)
        cmbzd.Text = OC_Str_Rules(cmbzd.Text)
        cmbdz.Text = OC_Str_Rules(cmbdz.Text)
        txtkw.Text = Mdl_公共子程序.OC_Str_Rules(txtkw.Text)
        cmbqtsx1.Text = Mdl_公共子程序.OC_Str_Rules(cmbqtsx1.Text)
        CmbLb.Text = Mdl_公共子程序.OC_Str_Rules(CmbLb.Text)
        ' Every condition is added as " and ..." so the order of the blocks does not matter. The
        ' leading " and" is removed once at the end.
        Dim sqlstr_out As String = ""
        If Txttxm.Text <> "" Then
            ' When chkFind_SPbh_mhcz is checked, the barcode matches as a substring. Otherwise it
            ' must equal the field exactly, for example '123' matches only [条形码] = '123'.
            If chkFind_SPbh_mhcz.Checked = True Then
                sqlstr_out += " and [bookinfo].[条形码] like '%" & Txttxm.Text & "%'"
            Else
                sqlstr_out += " and [bookinfo].[条形码] = '" & Txttxm.Text & "'"
            End If
        End If
        If Txtspmc.Text <> "" Then
            Dim spmc_out As String = Txtspmc.Text
            ' When LOC_Int_spmc_space_as_like is 1, the spaces in the name become wildcards. Three
            ' halving passes shrink any run of up to 8 spaces to one, for example 8 → 4 → 2 → 1.
            ' Then "red  apple" becomes "red%apple" and the condition is like '%red%apple%'. A
            ' longer run leaves "%%", which still matches like a single wildcard.
            If LOC_Int_spmc_space_as_like = 1 Then
                spmc_out = spmc_out.Replace("  ", " ")
                spmc_out = spmc_out.Replace("  ", " ")
                spmc_out = spmc_out.Replace("  ", " ")
                spmc_out = spmc_out.Replace(" ", "%")
            End If
            ' With chkFind_py checked, a row also matches when the same pattern is found in
            ' [拼音编号]. The two tests are wrapped in parentheses so the OR does not escape the
            ' surrounding ANDs.
            If chkFind_py.Checked = False Then
                sqlstr_out += " and [bookinfo].[品名] like '%" & spmc_out & "%'"
            Else
                sqlstr_out += " and ([bookinfo].[品名] like '%" & spmc_out & "%' or [bookinfo].[拼音编号] like '%" & spmc_out & "%')"
            End If
        End If
        If CmbLb.Text <> "" Then
            ' Chkinsublb switches between matching the category itself and matching the IN list
            ' built by OC_Get_lb_Son for "商品". The same checkbox also controls the [其它属性1] filter
            ' further down.
            If Chkinsublb.Checked = True Then
                sqlstr_out += " and [bookinfo].[类别] in ( " & OC_Get_lb_Son(CmbLb.Text, "商品") & ")"
            Else
                sqlstr_out += " and [bookinfo].[类别] = '" & CmbLb.Text & "'"
            End If
        End If
        If Uc_Gys1.Getmc() <> "" Then
            sqlstr_out += " and [bookinfo].[其它属性2] = '" & Uc_Gys1.Getmc().Replace("'", "''") & "'"
        End If
        ' All filters in this block apply only while Pan_state is shown. Values left in hidden
        ' controls are ignored once Disp_State_Flag collapses the panel.
        If Pan_state.Visible = True Then
            If chkno_ywdj.Checked Then
                ' Products that have any row in 库存动态表 are excluded, whatever else that row holds.
                sqlstr_out += " and bkid not in ( select bkid from 库存动态表  )"
            End If
            If chkthrq.Checked = True Then
                If txtthrq1.Text <> "" Then
                    sqlstr_out += " and [bookinfo].[退货日期] >= '" & txtthrq1.Text.Replace("'", "''") & "'"
                End If

                If txtthrq2.Text <> "" Then
                    sqlstr_out += " and [bookinfo].[退货日期] <= '" & txtthrq2.Text.Replace("'", "''") & "'"
                End If
            End If

            If cmbcbs.Text <> "" Then
                sqlstr_out += " and [bookinfo].[出版社] like '%" & cmbcbs.Text & "%'"
            End If
            If cmbbc.Text <> "" Then
                sqlstr_out += " and [bookinfo].[版次] like '%" & cmbbc.Text & "%'"
            End If
            If cmbzz.Text <> "" Then
                sqlstr_out += " and [bookinfo].[著作] like '%" & cmbzz.Text & "%'"
            End If
            If cmbyz.Text <> "" Then
                sqlstr_out += " and [bookinfo].[译者] like '%" & cmbyz.Text & "%'"
            End If
            If cmbkb.Text <> "" Then
                sqlstr_out += " and [bookinfo].[开本] like '%" & cmbkb.Text & "%'"
            End If
            If cmbzd.Text <> "" Then
                sqlstr_out += " and [bookinfo].[装帧] like '%" & cmbzd.Text & "%'"
            End If
            If cmbdz.Text <> "" Then
                sqlstr_out += " and [bookinfo].[读者对象] like '%" & cmbdz.Text & "%'"
            End If
            If txtsh.Text <> "" Then
                sqlstr_out += " and [bookinfo].[书号] like '%" & txtsh.Text.Replace("'", "''") & "%'"
            End If
            If txtkw.Text <> "" Then
                Dim LOC_sqlstr_bkid As String
                ' The location filter works through a subquery, so the product must have a 库位表 row
                ' whose 名称 equals the chosen location.
                LOC_sqlstr_bkid = "select bkid from 库位表 where 名称 ='" & txtkw.Text & "'"
                sqlstr_out += " and [bookinfo].[bkid] in (" & LOC_sqlstr_bkid & ")"
            End If

            If cmbqtsx1.Text <> "" Then
                If Chkinsublb.Checked = True Then
                    sqlstr_out += " and [bookinfo].[其它属性1] in ( " & OC_Get_lb_Son(cmbqtsx1.Text, "其它属性1") & ")"
                Else
                    sqlstr_out += " and [bookinfo].[其它属性1] = '" & cmbqtsx1.Text & "'"
                End If
            End If

            ' Option Compare Text makes these Select Case tests compare as text, not binary.
            ' "所有商品" and any other unlisted value fall through to Case Else and add nothing.
            Select Case cmbpic.Text
                Case "有图片"
                    sqlstr_out += " and bkid in ( select imgid as bkid from imglist where 业务类型='商品' )"
                Case "无图片"
                    sqlstr_out += " and bkid not in ( select imgid as bkid from imglist where 业务类型='商品' )"
                Case Else
            End Select

            Select Case cmbstate_tzs.Text
                Case "套装书"
                    sqlstr_out += " and [bookinfo].[套装书]=true "
                Case "非套装书"
                    sqlstr_out += " and [bookinfo].[套装书]=false "
                Case Else
            End Select
            Select Case cmbstate_qk.Text
                Case "期刊"
                    sqlstr_out += " and [bookinfo].[期刊]=true "
                Case "非期刊"
                    sqlstr_out += " and [bookinfo].[期刊]=false "
                Case Else
            End Select

            Select Case cmbstate_kctx.Text
                Case "库存提醒"
                    sqlstr_out += " and [bookinfo].[库存提醒]=true "
                Case "非库存提醒"
                    sqlstr_out += " and [bookinfo].[库存提醒]=false "
                Case Else
            End Select

            Select Case cmbstate_stop.Text
                Case "停用商品"
                    sqlstr_out += " and [bookinfo].[停用]=true "
                Case "正常商品"
                    sqlstr_out += " and [bookinfo].[停用]=false "
                Case Else
            End Select

            Select Case cmbstate_jf.Text
                Case "积分商品"
                    sqlstr_out += " and [bookinfo].[积分商品]=true "
                Case "非积分商品"
                    sqlstr_out += " and [bookinfo].[积分商品]=false "
                Case Else
            End Select

            ' With no warehouse, or "所有仓库", stock is tested on bookinfo's own [数量]. Any other
            ' CkName moves the test onto per-warehouse sums in book仓库.
            If CkName = "" Or CkName = "所有仓库" Then
                Select Case cmbstate_kc.Text
                    Case "等于0"
                        sqlstr_out += " and [bookinfo].[数量]=0 "
                    Case "不等于0"
                        sqlstr_out += " and [bookinfo].[数量]<>0 "
                    Case "大于0"
                        sqlstr_out += " and [bookinfo].[数量]>0 "
                    Case "大于等于0"
                        sqlstr_out += " and [bookinfo].[数量]>=0 "
                    Case "小于0"
                        sqlstr_out += " and [bookinfo].[数量]<0 "
                    Case "小于等于0"
                        sqlstr_out += " and [bookinfo].[数量]<=0 "
                    Case Else
                        ' Besides the listed options, a typed number filters on exact stock. For
                        ' example, "5" adds [数量]= 5, while the default "所有商品" is not numeric and
                        ' adds nothing.
                        If IsNumeric(cmbstate_kc.Text) Then
                            sqlstr_out += " and [bookinfo].[数量]= " & CDec(cmbstate_kc.Text)
                        End If
                End Select
            Else
                '查询指定仓库的库存数量
                Dim LOC_sqlstr_bkid_ck As String = ""
                ' An upper bound of 0 means CkName holds no comma, so only one warehouse is given.
                ' Surrounding quotes are trimmed first so a name that already comes quoted is not
                ' quoted twice.
                If CkName.Split(",").GetUpperBound(0) = 0 Then
                    LOC_sqlstr_bkid_ck = "select bkid,sum(数量) as 数量 from book仓库 where 仓库 ='" & CkName.Trim("'").Replace("'", "''") & "' group by bkid"
                Else
                    ' For a list such as "A, 'B'", each part is trimmed of spaces and quotes and
                    ' then requoted, giving 仓库 in ('A','B'). Quantities are summed across the
                    ' listed warehouses per bkid before the comparison.
                    Dim LOC_ck_names() As String = CkName.Split(",")
                    For LOC_i As Integer = 0 To LOC_ck_names.GetUpperBound(0)
                        LOC_ck_names(LOC_i) = "'" & LOC_ck_names(LOC_i).Trim().Trim("'").Replace("'", "''") & "'"
                    Next
                    LOC_sqlstr_bkid_ck = "select bkid,sum(数量) as 数量 from book仓库 where 仓库 in (" & String.Join(",", LOC_ck_names) & ") group by bkid"
                End If
                ' The summed subquery is wrapped so the quantity test below can refer to
                ' [ck].[数量]. The trailing "where" must be followed by exactly one condition.
                LOC_sqlstr_bkid_ck = "select bkid from (" & LOC_sqlstr_bkid_ck & ") as ck where "
                Select Case cmbstate_kc.Text
                    Case "等于0"
                        LOC_sqlstr_bkid_ck += "  [ck].[数量]=0 "
                    Case "不等于0"
                        LOC_sqlstr_bkid_ck += "  [ck].[数量]<>0 "
                    Case "大于0"
                        LOC_sqlstr_bkid_ck += "  [ck].[数量]>0 "
                    Case "大于等于0"
                        LOC_sqlstr_bkid_ck += "  [ck].[数量]>=0 "
                    Case "小于0"
                        LOC_sqlstr_bkid_ck += "  [ck].[数量]<0 "
                    Case "小于等于0"
                        LOC_sqlstr_bkid_ck += "  [ck].[数量]<=0 "
                    Case Else
                        If IsNumeric(cmbstate_kc.Text) Then
                            LOC_sqlstr_bkid_ck += "  [ck].[数量]= " & CDec(cmbstate_kc.Text)
                        Else
                            ' When the stock choice is neither a listed option nor numeric, the
                            ' wrapped query would end in a bare "where". It is therefore cleared,
                            ' and no warehouse filter is added.
                            LOC_sqlstr_bkid_ck = ""
                        End If
                End Select
                If LOC_sqlstr_bkid_ck <> "" Then
                    sqlstr_out += " and [bookinfo].[bkid] in (" & LOC_sqlstr_bkid_ck & ")"
                End If

            End If
        End If


        ' The price filter is used only when its checkbox is on and the first price box is
        ' numeric. An empty or non-numeric lower bound drops the whole price condition.
        If ChkFind_LSJ.Checked And IsNumeric(txtLSJ1.Text) Then
            ' The shared price in bookinfo.[单价] is used when LOA_Int_FDJG_Use is 0 or no single
            ' store is named. Otherwise the per-store prices in 分店价格表 are tested.
            If LOA_Int_FDJG_Use = 0 Or StoreName = "" Or StoreName = "所有门店" Then
                Dim Loc_min_dec = CDec(txtLSJ1.Text)
                Dim Loc_max_dec As Decimal = 0
                If IsNumeric(txtLSJ2.Text) Then
                    Loc_max_dec = CDec(txtLSJ2.Text)
                End If
                Select Case cmbLsj_Gs.Text
                    Case "等于"
                        sqlstr_out += " and [bookinfo].[单价]= " & Loc_min_dec
                    Case "大于"
                        sqlstr_out += " and [bookinfo].[单价]> " & Loc_min_dec
                    Case "大于等于"
                        sqlstr_out += " and [bookinfo].[单价]>= " & Loc_min_dec
                    Case "小于"
                        sqlstr_out += " and [bookinfo].[单价]< " & Loc_min_dec
                    Case "小于等于"
                        sqlstr_out += " and [bookinfo].[单价]<= " & Loc_min_dec
                    ' "价格区间" always applies the lower bound, and applies the upper bound only when
                    ' txtLSJ2 is numeric. For example, 10 and 20 give [单价]>= 10 and [单价]<= 20,
                    ' while 10 and blank give only >= 10.
                    Case "价格区间"
                        sqlstr_out += " and [bookinfo].[单价]>= " & Loc_min_dec
                        If IsNumeric(txtLSJ2.Text) Then sqlstr_out += " and [bookinfo].[单价]<= " & Loc_max_dec
                    Case Else

                End Select
            Else
                Dim Loc_min_dec = CDec(txtLSJ1.Text)
                Dim Loc_max_dec As Decimal = 0
                If IsNumeric(txtLSJ2.Text) Then
                    Loc_max_dec = CDec(txtLSJ2.Text)
                End If
                Dim LOC_Sqlstr As String
                LOC_Sqlstr = "select bkid from 分店价格表 "
                LOC_Sqlstr += " where  门店名称='" & StoreName.Replace("'", "''") & "'"
                ' An unlisted comparison adds no price test here. The subquery is still appended,
                ' so results are limited to products that have a 分店价格表 row for this store.
                Select Case cmbLsj_Gs.Text
                    Case "等于"
                        LOC_Sqlstr += " and [单价]= " & Loc_min_dec
                    Case "大于"
                        LOC_Sqlstr += " and [单价]> " & Loc_min_dec
                    Case "大于等于"
                        LOC_Sqlstr += " and [单价]>= " & Loc_min_dec
                    Case "小于"
                        LOC_Sqlstr += " and [单价]< " & Loc_min_dec
                    Case "小于等于"
                        LOC_Sqlstr += " and [单价]<= " & Loc_min_dec
                    Case "价格区间"
                        LOC_Sqlstr += " and [单价]>= " & Loc_min_dec
                        If IsNumeric(txtLSJ2.Text) Then LOC_Sqlstr += " and [单价]<= " & Loc_max_dec
                    Case Else

                End Select
                sqlstr_out += " and [bookinfo].[bkid] in (" & LOC_Sqlstr & ")"
            End If

        End If

        If ChkCreatSj.Checked = True Then
            ' Both date ranges include their end points and are formatted with OC_format_DateTime.
            ' Load presets each range to today from 00:00:00 to 23:59:59.
            sqlstr_out += " and [bookinfo].[建档时间] >= '" & DTPCreat_rq1.Value.ToString(OC_format_DateTime) & "' and [bookinfo].[建档时间] <= '" & DTPCreat_rq2.Value.ToString(OC_format_DateTime) & "'"
        End If
        If ChkChgSj.Checked = True Then
            sqlstr_out += " and [bookinfo].[最后变更时间] >= '" & DTPChg_rq1.Value.ToString(OC_format_DateTime) & "' and [bookinfo].[最后变更时间] <= '" & DTPChg_rq2.Value.ToString(OC_format_DateTime) & "'"
        End If
        ' The deleted-flag condition is always appended, so the text is never empty and always
        ' starts with " and". Substring(4) leaves a result such as " [bookinfo].[删除]=false ", with
        ' no leading keyword.
        sqlstr_out += " and [bookinfo].[删除]=false "
        If sqlstr_out.StartsWith(" and") Then sqlstr_out = sqlstr_out.Substring(4)
        Return sqlstr_out
    End Function

    ''' <summary>
    ''' A read-only 商品 category picker opens here. Its selected node text becomes the category only
    ''' when the user confirms with OK.
    ''' </summary>
    Private Sub BtnLb_GEt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLb_GEt.Click
        Dim frm As New frmlb
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Set_Item_Type = "商品"
        frm.Allow_Edit = False
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CmbLb.Text = frm.Get_SelectNode_Text
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' These three inputs share one key handler, which records the last keyed control in
    ''' Cur_Focus_Object. Enter on a non-empty field selects its text and raises this control's own
    ''' KeyDown through MyBase.OnKeyDown, so a host form can react to it. Enter on an empty field
    ''' moves to the next control.
    ''' </summary>
    Private Sub Txtspbh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtspmc.KeyDown, Txttxm.KeyDown, CmbLb.KeyDown
        Cur_Focus_Object = sender
        With sender
            If e.KeyCode = Keys.Enter Then
                If .Text <> "" Then
                    .SelectAll()
                    .Focus()
                    MyBase.OnKeyDown(e)
                Else
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
            End If
            ' In text boxes, Up and Down step backward and forward through the tab order.
            If TypeOf (sender) Is TextBox Then
                If e.KeyCode = Keys.Up Then
                    Me.SelectNextControl(sender, False, True, True, True)
                End If
                If e.KeyCode = Keys.Down Then
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
            End If
            ' In combo boxes, Left and Right leave the field only when the caret is already at the
            ' start or the end, so normal caret movement inside the text still works.
            If TypeOf (sender) Is ComboBox Then
                If e.KeyCode = Keys.Left Then
                    If CType(sender, ComboBox).SelectionStart = 0 Then
                        Me.SelectNextControl(sender, False, True, True, True)
                    End If
                End If
                If e.KeyCode = Keys.Right Then
                    If CType(sender, ComboBox).SelectionStart = CType(sender, ComboBox).Text.Length Then
                        Me.SelectNextControl(sender, True, True, True, True)
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Load fills every state combo and sets its default. Only the stop filter defaults to a real
    ''' condition, "正常商品", which adds [停用]=false while Pan_state is visible.
    ''' </summary>
    Private Sub UC_find_windows_sp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbstate_stop.Items.Clear()
        cmbstate_stop.Items.Add("所有商品")
        cmbstate_stop.Items.Add("正常商品")
        cmbstate_stop.Items.Add("停用商品")
        cmbstate_stop.Text = "正常商品"

        cmbstate_jf.Items.Clear()
        cmbstate_jf.Items.Add("所有商品")
        cmbstate_jf.Items.Add("积分商品")
        cmbstate_jf.Items.Add("非积分商品")
        cmbstate_jf.Text = "所有商品"

        cmbstate_tzs.Items.Clear()
        cmbstate_tzs.Items.Add("所有商品")
        cmbstate_tzs.Items.Add("套装书")
        cmbstate_tzs.Items.Add("非套装书")
        cmbstate_tzs.Text = "所有商品"

        cmbstate_qk.Items.Clear()
        cmbstate_qk.Items.Add("所有商品")
        cmbstate_qk.Items.Add("期刊")
        cmbstate_qk.Items.Add("非期刊")
        cmbstate_qk.Text = "所有商品"

        cmbstate_kctx.Items.Clear()
        cmbstate_kctx.Items.Add("所有商品")
        cmbstate_kctx.Items.Add("库存提醒")
        cmbstate_kctx.Items.Add("非库存提醒")
        cmbstate_kctx.Text = "所有商品"

        cmbstate_kc.Items.Clear()
        cmbstate_kc.Items.Add("所有商品")
        cmbstate_kc.Items.Add("等于0")
        cmbstate_kc.Items.Add("不等于0")
        cmbstate_kc.Items.Add("大于0")
        cmbstate_kc.Items.Add("大于等于0")
        cmbstate_kc.Items.Add("小于0")
        cmbstate_kc.Items.Add("小于等于0")
        cmbstate_kc.Text = "所有商品"

        cmbLsj_Gs.Items.Clear()
        cmbLsj_Gs.Items.Add("等于")
        cmbLsj_Gs.Items.Add("大于")
        cmbLsj_Gs.Items.Add("大于等于")
        cmbLsj_Gs.Items.Add("小于")
        cmbLsj_Gs.Items.Add("小于等于")
        cmbLsj_Gs.Items.Add("价格区间")
        cmbLsj_Gs.Text = "等于"
        txtLSJ1.Text = ""
        txtLSJ2.Text = ""

        cmbpic.Items.Clear()
        cmbpic.Items.Add("所有商品")
        cmbpic.Items.Add("有图片")
        cmbpic.Items.Add("无图片")

        cmbpic.Text = "所有商品"


        DTPCreat_rq1.Value = Get_CurToday_DateAndTime000000()
        DTPCreat_rq2.Value = Get_CurToday_DateAndTime235959()

        DTPChg_rq1.Value = Get_CurToday_DateAndTime000000()
        DTPChg_rq2.Value = Get_CurToday_DateAndTime235959()


    End Sub

    ''' <summary>
    ''' Each click toggles the property, and its setter does the showing, hiding and resizing.
    ''' </summary>
    Private Sub btnstate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnstate.Click
        Disp_State_Flag = Not Disp_State_Flag
    End Sub
    Public Property Disp_State_Flag() As Boolean
        Get
            Return _Disp_State_Flag
        End Get
        Set(ByVal value As Boolean)
            ' When the panel is shown, the control grows to Pan_state's bottom edge plus a
            ' 10-pixel margin and the button shows ▲. When it is hidden, the control shrinks back
            ' to Pan_basic's height and the button shows ▼.
            _Disp_State_Flag = value
            Pan_state.Visible = _Disp_State_Flag
            If Pan_state.Visible = True Then
                btnstate.Text = "▲"
                Me.Height = Pan_state.Top + Pan_state.Height + 10
            Else
                btnstate.Text = "▼"
                Me.Height = Pan_basic.Height
            End If
        End Set
    End Property

    ''' <summary>
    ''' The second price box is needed only for a range, so it is hidden for every single-value
    ''' comparison.
    ''' </summary>
    Private Sub cmbLsj_Gs_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLsj_Gs.SelectedValueChanged
        Select Case cmbLsj_Gs.Text
            Case "价格区间"
                txtLSJ2.Visible = True
            Case Else
                txtLSJ2.Visible = False
        End Select
    End Sub

    Private Sub btnkw_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkw_select.Click
        ' An empty warehouse name or a Nothing location list from the dialog clears the location
        ' field. Otherwise only the first returned location name is used.
        Using frm As New frmkw_info(True)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If frm.Ret_ckname = "" Then
                txtkw.Text = ""
                Exit Sub
            End If
            If IsNothing(frm.Ret_kwmc) Then
                txtkw.Text = ""
                Exit Sub
            End If
            txtkw.Text = frm.Ret_kwmc(0)
        End If
        End Using
    End Sub

    ''' <summary>
    ''' The 其它属性1 list is refilled after the dialog whether it was confirmed or cancelled. On
    ''' cancel, the previous text is kept only when Check_arr_samp_strval returns True for it
    ''' against Mdl_填充.SysVal_Qtsx1_name, and is cleared otherwise.
    ''' </summary>
    Private Sub Btnqtsx1_GEt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnqtsx1_GEt.Click
        Dim frm As New frmlb
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Set_Item_Type = "其它属性1"
        frm.Allow_Edit = False
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Mdl_填充.Fill_Qtsx1(cmbqtsx1)
            cmbqtsx1.Text = frm.Get_SelectNode_Text
        Else
            Dim oldtext As String = cmbqtsx1.Text
            Mdl_填充.Fill_Qtsx1(cmbqtsx1)
            If Check_arr_samp_strval(Mdl_填充.SysVal_Qtsx1_name, oldtext) Then
                cmbqtsx1.Text = oldtext
            Else
                cmbqtsx1.Text = ""
            End If
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' A single-select product finder opens with its own embedded search control. Any barcode typed
    ''' here is copied into that control and preset as a substring search. On OK, the first selected
    ''' barcode from Select_SP_txm2 replaces the field.
    ''' </summary>
    Private Sub BtnSelect_spbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_spbh.Click
        Try
            Using frm As New frmDoc_Find
            If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
            frm.Set_Window_Work_State("单选")
            frm.PanTv.Visible = True
            If Txttxm.Text <> "" Then
                frm.UC_find_windows_sp1.Txttxm.Text = Txttxm.Text
                frm.Set_Window_Findsql("bookinfo.[条形码] like '%" & Txttxm.Text.Replace("'", "''") & "%'", False)
            End If
            frm.WindowState = FormWindowState.Normal
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Txttxm.Text = frm.Select_SP_txm2(0)
            End If
            End Using
        Catch ex As Exception
            ' Any error from the finder is shown to the user instead of being passed up. The
            ' Finally block returns focus to the barcode box in every case.
            MessageBox.Show(ex.Message)

        Finally
            Txttxm.Focus()
        End Try

    End Sub
End Class
