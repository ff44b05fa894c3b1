' Edits one promotional activity of one of three kinds in a modal form. Load_HD resets every
' control with Clear_Val, then dispatches on the type string to a loader; that loader shows the
' panels the kind uses and, when a name is given, fills them from the stored record. Saving runs
' from btnsave_Click through the matching Check_ and Save_ methods: they build a record from the
' controls, delete the record stored under the name the form was opened with, add the new one, and
' re-add the old one if the add fails. Hdtime, Cur_HDName and Cur_HDType are shared by loading,
' saving and the time dialog, and the grids are bound only by Clear_Val, so Load_HD has to run
' before the grid buttons or Save are used. Option Compare Text makes the string comparisons here,
' including the type dispatch and the combo text checks, ignore case.
Option Compare Text
Imports WindowsApplication1.MyHD
Imports WindowsApplication1.MyProg

''' <summary>
''' Meant to be shown modally: DialogResult becomes OK only after a save succeeds and Cancel on
''' close, so the caller can tell whether the stored record changed.
''' </summary>
Public Class frmqt_hd_input
    ''' <summary>
    ''' Empty means a new activity; otherwise it is the name the record was loaded under, and saving
    ''' deletes the record under this name before adding the new one.
    ''' </summary>
    Private Cur_HDName As String = "" '录入的当前活动的名称

    ''' <summary>
    ''' Set in Load_HD and compared against the LSHD values in both Load_HD and btnsave_Click to
    ''' pick the matching loader and saver.
    ''' </summary>
    Private Cur_HDType As String '活动的类型，值为Mdl_全局变量.LSHD.定义的值
    ''' <summary>
    ''' Used to look up barcode, name, unit and prices for a goods id, both when loading and when
    ''' goods are picked.
    ''' </summary>
    Private SP As New Class_SP
    ''' <summary>
    ''' Holds the activity time settings. It is initialized in the constructor and Clear_Val,
    ''' replaced from a loaded record, exchanged with the time dialog through Pub_HDtime, and copied
    ''' into the record on save.
    ''' </summary>
    Dim Hdtime As _HD_time  '定义活动的时间类
    ''' <summary>
    ''' Puts every control into the state of a blank new activity: the store selector is set to all
    ''' stores, the membership combo is rebuilt with its three choices and set to unrestricted, the
    ''' grids are rebound empty, and the time settings are reset to defaults.
    ''' </summary>
    Private Sub Clear_Val()
        txthdmc.Text = ""
        txthdxq.Text = ""
        opthdyq_noyq.Checked = True

        txtmzje.Text = ""
        lbmzbkid.Text = "0"
        lbmzspinfo.Text = ""
        txtmzspsl.Text = ""

        txthdje.Text = ""
        txthdzk.Text = ""
        lbhdbkid.Text = "0"
        lbhdspinfo.Text = ""
        txthdspsl.Text = ""
        Uc_Select_StoreName1.Init_Val(True, False)
        Uc_Select_StoreName1.DgvStoreName_Set_StoreName_select("所有门店")
        ' Items are cleared first so that repeated resets do not duplicate the three choices.
        cmbhy.Items.Clear()
        cmbhy.Items.Add("不限")
        cmbhy.Items.Add("仅限会员参加")
        cmbhy.Items.Add("会员不可参加")
        cmbhy.Text = "不限"
        ' These rebind both grids to fresh empty tables. The loaders and grid buttons later cast
        ' DataSource to DataTable, so this has to run before them. Fill_All_Splb also checks
        ' OptAll, which makes all goods the default scope.
        Fill_All_Splb()
        Fill_All_Qtsx()
        _hd_time_init(Hdtime)
        txthdtime_readme.Text = Hdtime.readme
    End Sub

    ''' <summary>
    ''' Entry point for callers: resets the form, records the name and type, titles the form with
    ''' the type, and returns the loader's result. An unrecognized type returns False with the form
    ''' only reset.
    ''' </summary>
    Public Function Load_HD(ByVal HDtype As String, ByVal HDname As String) As Boolean
        Cur_HDName = HDname
        Cur_HDType = HDtype
        Call Clear_Val()
        Me.Text = Cur_HDType
        Me.LBmain.Text = Cur_HDType
        Select Case Cur_HDType
            Case LSHD.MJJE
                Return Load_HD_MJJE(HDname)
            Case LSHD.MJZK
                Return Load_HD_MJZK(HDname)
            Case LSHD.GSPZSP
                Return Load_HD_GSPZSP(HDname)
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Shows the amount panels and the goods scope grids, then copies the stored record into the
    ''' controls. An empty name stops after the layout step and returns True, leaving the blank
    ''' values from Clear_Val.
    ''' </summary>
    Private Function Load_HD_MJJE(ByVal hdmc As String) As Boolean
        Try
            opthdyq_havezk_nocj.Visible = True
            lbmzje.Text = "满足金额:"
            lbhdje.Text = "减免金额:"

            panmzsp.Visible = False

            panhdzk.Visible = False
            panhdsp.Visible = False
            Pansplb.Visible = True
            opthdyq_NoSampTypeHd.Visible = False
            Panbs.Visible = True
            lbmjje.Visible = True
            lbdpzk.Visible = False
            lbhy.Visible = True
            cmbhy.Visible = True
            If hdmc = "" Then
                Load_HD_MJJE = True
                Exit Function
            End If
            ' Only the first element is used. Nothing is treated as a read failure, and any
            ' exception, such as indexing an empty array, falls into the Catch and returns False.
            Dim Hd() As _HD_MJJE = HD_MJJE_Read_ALL(hdmc, "", False, True)
            If IsNothing(Hd) = True Then
                MessageBox.Show("读取活动详情失败！")
                Return False
            End If
            txthdmc.Text = Hd(0).mc
            txthdxq.Text = Hd(0).bz
            txthdtime_readme.Text = Hd(0).hdtime.readme
            Hdtime = Hd(0).hdtime
            ' Maps the stored HDYQ code 0 to 3 onto the four option buttons, the same mapping
            ' Save_HD_MJJE writes back; other codes leave the option set by Clear_Val.
            Select Case Hd(0).HDYQ
                Case 0
                    opthdyq_noyq.Checked = True
                Case 1
                    opthdyq_NoSampTypeHd.Checked = True
                Case 2
                    opthdyq_NoAllHd.Checked = True
                Case 3
                    opthdyq_havezk_nocj.Checked = True
            End Select

            txtmzje.Text = Hd(0).SaleJe.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            txthdje.Text = Hd(0).DecJe.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            chkhdmjje_bs.Checked = Hd(0).Bs_Flag
            ' 1 and 2 select the two restricted choices; any other value shows unrestricted, which
            ' Save_HD_MJJE writes back as 0.
            Select Case Hd(0).OnlyHY_Flag
                Case 1
                    cmbhy.Text = "仅限会员参加"
                Case 2
                    cmbhy.Text = "会员不可参加"
                Case Else
                    cmbhy.Text = "不限"
            End Select
            chkstop.Checked = Hd(0).Stop_Flag
            Call Load_StoreName(Hd(0).HdStoreName)

            ' Reads the scope string produced by Creat_Splb_String. The all-goods marker takes
            ' priority; otherwise Salesp_fl_name 0 sends category names to dgv, and any other
            ' value sends attribute names to dgvqtsx.
            If Check_Splb(Hd(0).Salesplb, "所有商品") = True Then
                OptAll.Checked = True
            Else
                If Hd(0).Salesp_fl_name = 0 Then
                    Optsplb.Checked = True
                    Dim dt As DataTable = New DataTable
                    ' Reuses the table bound by Fill_All_Splb, so the column named 商品类别 already
                    ' exists.
                    dt = dgv.DataSource
                    dt.Rows.Clear()
                    Dim strs As String = Hd(0).Salesplb
                    ' Replacing the delimiter in '::A::B::' and splitting gives empty, A, B,
                    ' empty. The empty pieces are skipped, so the grid gets rows A and B.
                    strs = strs.Replace("::", ControlChars.Lf)
                    Dim strs_fl() As String = strs.Split(ControlChars.Lf)
                    Dim dr As DataRow
                    For j As Integer = 0 To strs_fl.GetUpperBound(0)
                        If strs_fl(j) <> "" Then
                            dr = dt.NewRow
                            dr.Item("商品类别") = strs_fl(j)
                            dt.Rows.Add(dr)
                        End If
                    Next
                    dgv.DataSource = dt
                Else
                    Optqtsx.Checked = True
                    Dim dt As DataTable = New DataTable
                    ' Same parsing as the category branch, but into the table bound by
                    ' Fill_All_Qtsx.
                    dt = dgvqtsx.DataSource
                    dt.Rows.Clear()
                    Dim strs As String = Hd(0).Salesplb
                    strs = strs.Replace("::", ControlChars.Lf)
                    Dim strs_fl() As String = strs.Split(ControlChars.Lf)
                    Dim dr As DataRow
                    For j As Integer = 0 To strs_fl.GetUpperBound(0)
                        If strs_fl(j) <> "" Then
                            dr = dt.NewRow
                            dr.Item("其它属性") = strs_fl(j)
                            dt.Rows.Add(dr)
                        End If
                    Next
                    dgvqtsx.DataSource = dt
                End If

            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("读取活动详情失败！")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Validates before saving: a name is required, both amounts must be numeric and not negative,
    ''' and the deducted amount must be strictly below the threshold. So 100 and 20 pass, while 100
    ''' and 100 are rejected. It stops at the first problem and shows that problem's message.
    ''' </summary>
    Private Function Check_HD_MJJE() As Boolean
        If txthdmc.Text = "" Then
            MessageBox.Show("请先录入【活动名称】！")
            Return False
        End If
        ' IsNumeric is checked before CDec so that the conversions below do not throw on text such
        ' as an empty box.
        If IsNumeric(txtmzje.Text) = False Then
            MessageBox.Show("请先录入【满足金额】！")
            Return False
        End If
        If CDec(txtmzje.Text) < 0 Then
            MessageBox.Show("【满足金额】不能小于0！")
            Return False
        End If

        If IsNumeric(txthdje.Text) = False Then
            MessageBox.Show("请先录入【减免金额】！")
            Return False
        End If
        If CDec(txthdje.Text) < 0 Then
            MessageBox.Show("【减免金额】不能小于0！")
            Return False
        End If
        If CDec(txthdje.Text) >= CDec(txtmzje.Text) Then
            MessageBox.Show("【减免金额】要求小于【满足金额】！")
            Return False
        End If


        Return True
    End Function


    ''' <summary>
    ''' Builds a fresh record from the controls, so any field not set here keeps the record type's
    ''' default. Validation must pass first.
    ''' </summary>
    Private Function Save_HD_MJJE() As Boolean
        Try
            If Check_HD_MJJE() = False Then
                Return False
            End If

            Dim HD As New _HD_MJJE
            HD.mc = txthdmc.Text
            HD.bz = txthdxq.Text
            HD.hdtime = Hdtime
            HD.HdStoreName = Save_StoreName()
            ' Each option button writes its own code, the reverse of the mapping in Load_HD_MJJE.
            If opthdyq_noyq.Checked = True Then
                HD.HDYQ = 0
            End If
            If opthdyq_NoSampTypeHd.Checked = True Then
                HD.HDYQ = 1
            End If
            If opthdyq_NoAllHd.Checked = True Then
                HD.HDYQ = 2
            End If
            If opthdyq_havezk_nocj.Checked = True Then
                HD.HDYQ = 3
            End If
            HD.SaleJe = CDec(txtmzje.Text)
            HD.Bs_Flag = chkhdmjje_bs.Checked
            Dim strs As String = cmbhy.Text
            If strs = "仅限会员参加" Then
                HD.OnlyHY_Flag = 1
            ElseIf strs = "会员不可参加" Then
                HD.OnlyHY_Flag = 2
            Else
                HD.OnlyHY_Flag = 0
            End If

            HD.DecJe = CDec(txthdje.Text)
            If HD.DecJe > HD.SaleJe Then
                MessageBox.Show("减免金额不能大于销售金额！")
                Return False
            End If

            ' 0 covers both all goods and chosen categories. On load, the all-goods case is told
            ' apart by the marker in Salesplb, not by this flag.
            If OptAll.Checked = True Or Optsplb.Checked = True Then
                HD.Salesp_fl_name = 0
            Else
                HD.Salesp_fl_name = 1
            End If
            HD.Salesplb = Creat_Splb_String()
            HD.Stop_Flag = chkstop.Checked
            ' When editing an existing record, its stored copy is read before it is deleted so it
            ' can be restored if the add fails. If the delete fails, nothing is changed and the
            ' save stops.
            Dim OldHd() As _HD_MJJE = Nothing
            If Cur_HDName <> "" Then
                OldHd = HD_MJJE_Read_ALL(Cur_HDName, "", False, True)
                If Del_hdmc(Cur_HDName) = False Then
                    Return False
                End If
            End If
            If HD_mjje_Add(HD) = False Then
                ' Rollback: puts the previous record back so a failed add does not lose the
                ' activity. A new activity has no old copy, so nothing is restored.
                If IsNothing(OldHd) = False AndAlso OldHd.Length > 0 Then HD_mjje_Add(OldHd(0))
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("保存活动失败！")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Hides the goods and deducted-amount panels and labels the amount and discount fields. With
    ''' an empty name it returns True after the layout step; otherwise it fills the controls from
    ''' the stored record.
    ''' </summary>
    Private Function Load_HD_MJZK(ByVal hdmc As String) As Boolean
        Try
            lbmzje.Text = "满足金额:"
            lbhdzk.Text = "折扣:"

            panmzsp.Visible = False
            panhdje.Visible = False
            panhdsp.Visible = False
            If hdmc = "" Then
                Load_HD_MJZK = True
                Exit Function
            End If
            Dim Hd() As _HD_MJZK = HD_MJZK_Read_ALL(hdmc, "", False, True)
            If Hd Is Nothing Then
                MessageBox.Show("读取活动详情失败！")
                Return False
            End If
            txthdmc.Text = Hd(0).mc
            txthdxq.Text = Hd(0).bz
            Hdtime = Hd(0).hdtime
            txthdtime_readme.Text = Hdtime.readme
            ' Only codes 0 to 2 are mapped here; any other code keeps the option chosen by
            ' Clear_Val.
            Select Case Hd(0).HDYQ
                Case 0
                    opthdyq_noyq.Checked = True
                Case 1
                    opthdyq_NoSampTypeHd.Checked = True
                Case 2
                    opthdyq_NoAllHd.Checked = True
            End Select

            txtmzje.Text = Hd(0).SaleJe.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            txthdzk.Text = Hd(0).HDZK.ToString(Mdl_全局变量.LOA_Str_dj_xsd)

            chkstop.Checked = Hd(0).Stop_Flag
            Call Load_StoreName(Hd(0).HdStoreName)

            Return True
        Catch ex As Exception
            MessageBox.Show("读取活动详情失败！")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Requires a name, a non-negative threshold amount and a discount within 0 to 1 inclusive, so
    ''' 0.85 passes while 1.2 or -0.1 is rejected.
    ''' </summary>
    Private Function Check_HD_MJZK() As Boolean
        If txthdmc.Text = "" Then
            MessageBox.Show("请先录入【活动名称】！")
            Return False
        End If
        If IsNumeric(txtmzje.Text) = False Then
            MessageBox.Show("请先录入【满足金额】！")
            Return False
        End If
        If CDec(txtmzje.Text) < 0 Then
            MessageBox.Show("【满足金额】不能小于0！")
            Return False
        End If

        If IsNumeric(txthdzk.Text) = False Then
            MessageBox.Show("请先录入【折扣】！")
            Return False
        End If
        If CDec(txthdzk.Text) < 0 Or CDec(txthdzk.Text) > 1 Then
            MessageBox.Show("【折扣】要求不能小于0，不能大于1！")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Same delete-then-add with rollback as Save_HD_MJJE, with the discount in place of a deducted
    ''' amount and only codes 0 to 2 for HDYQ.
    ''' </summary>
    Private Function Save_HD_MJZK() As Boolean
        Try
            If Check_HD_MJZK() = False Then
                Return False
            End If
            Dim HD As New _HD_MJZK
            HD.mc = txthdmc.Text
            HD.bz = txthdxq.Text
            HD.hdtime = Hdtime
            HD.HdStoreName = Save_StoreName()
            If opthdyq_noyq.Checked = True Then
                HD.HDYQ = 0
            End If
            If opthdyq_NoSampTypeHd.Checked = True Then
                HD.HDYQ = 1
            End If
            If opthdyq_NoAllHd.Checked = True Then
                HD.HDYQ = 2
            End If
            HD.SaleJe = CDec(txtmzje.Text)
            HD.HDZK = CDec(txthdzk.Text)
            HD.Stop_Flag = chkstop.Checked
            Dim OldHd() As _HD_MJZK = Nothing
            If Cur_HDName <> "" Then
                OldHd = HD_MJZK_Read_ALL(Cur_HDName, "", False, True)
                If Del_hdmc(Cur_HDName) = False Then
                    Return False
                End If
            End If
            If HD_MJZK_Add(HD) = False Then
                If IsNothing(OldHd) = False AndAlso OldHd.Length > 0 Then HD_MJZK_Add(OldHd(0))
                Return False
            End If


            Return True
        Catch ex As Exception
            MessageBox.Show("保存活动失败！")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Hides both amount panels and relabels the goods fields as purchased and gifted goods. The id
    ''' labels are set to empty here rather than the 0 from Clear_Val; Check_HD_GSPZSP treats both
    ''' values as not selected.
    ''' </summary>
    Private Function Load_HD_GSPZSP(ByVal hdmc As String) As Boolean
        Try
            panmzje.Visible = False
            lbmzspbh.Text = "购买商品:"
            lbmzspsl.Text = "购买数量:"
            panhdje.Visible = False
            panhdzk.Visible = False
            lbhdspbh.Text = "赠送商品:"
            lbhdspsl.Text = "赠送数量:"
            lbmzbkid.Text = ""
            lbmzspinfo.Text = ""
            lbhdbkid.Text = ""
            lbhdspinfo.Text = ""
            lbdpzk.Visible = True
            lbmjje.Visible = False
            lbhy.Visible = True
            cmbhy.Visible = True
            If hdmc = "" Then
                Load_HD_GSPZSP = True
                Exit Function
            End If
            ' This reader takes one more argument than the other two kinds; only the first
            ' returned record is used.
            Dim Hd() As _HD_GSPZSP = HD_GSPZSP_Read_ALL(hdmc, "", "", False, True)
            If IsNothing(Hd) = True Then
                MessageBox.Show("读取活动详情失败！")
                Return False
            End If
            txthdmc.Text = Hd(0).mc
            txthdxq.Text = Hd(0).bz
            txthdtime_readme.Text = Hd(0).hdtime.readme
            Hdtime = Hd(0).hdtime
            Select Case Hd(0).HDYQ
                Case 0
                    opthdyq_noyq.Checked = True
                Case 1
                    opthdyq_NoSampTypeHd.Checked = True
                Case 2
                    opthdyq_NoAllHd.Checked = True
            End Select
            ' Output variables for the goods lookups below, filled by reference and reused for
            ' both the purchased and the gifted goods.
            Dim txm As String = Nothing
            Dim mc As String = Nothing
            Dim dw As String = Nothing
            Dim dj As Decimal = Nothing
            Dim hyj As Decimal = Nothing
            lbmzbkid.Text = Hd(0).SaleBkid.ToString()
            SP.Get_Sp_txm_mc_dw_dj(Hd(0).SaleBkid, txm, mc, dw, dj, hyj)
            ' A Nothing name means the lookup found no goods for the stored id. The info label is
            ' then left empty, which makes Check_HD_GSPZSP reject the save until the goods are
            ' picked again.
            If IsNothing(mc) = False Then
                lbmzspinfo.Text = "条码:" & txm & "; 名称:" & mc & "; 单位:" & dw & "; 单价:" & dj.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            Else
                lbmzspinfo.Text = ""
            End If

            ' Quantities use the global number format, and prices use the price format.
            txtmzspsl.Text = Hd(0).SaleSPsl.ToString(Mdl_全局变量.OC_format_Num)

            lbhdbkid.Text = Hd(0).HDbkid.ToString()
            SP.Get_Sp_txm_mc_dw_dj(Hd(0).HDbkid, txm, mc, dw, dj, hyj)
            If IsNothing(mc) = False Then
                lbhdspinfo.Text = "条码:" & txm & "; 名称:" & mc & "; 单位:" & dw & "; 单价:" & dj.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            Else
                lbhdspinfo.Text = ""
            End If

            txthdspsl.Text = Hd(0).HDspsl.ToString(Mdl_全局变量.OC_format_Num)
            ' This kind stores the membership rule in OnlyHY_Flagaa, with the same 1 and 2 codes
            ' as the other kind.
            Select Case Hd(0).OnlyHY_Flagaa
                Case 1
                    cmbhy.Text = "仅限会员参加"
                Case 2
                    cmbhy.Text = "会员不可参加"
                Case Else
                    cmbhy.Text = "不限"
            End Select

            chkstop.Checked = Hd(0).Stop_Flag
            Call Load_StoreName(Hd(0).HdStoreName)
            Return True
        Catch ex As Exception
            MessageBox.Show("读取活动详情失败！")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Both goods must be chosen and found: each id label must be neither empty nor 0, and each
    ''' info label must be filled. Both quantities must be numeric and greater than 0, so a quantity
    ''' of 0 or -1 is rejected.
    ''' </summary>
    Private Function Check_HD_GSPZSP() As Boolean
        If txthdmc.Text = "" Then
            MessageBox.Show("请先录入【活动名称】！")
            Return False
        End If
        If lbmzbkid.Text = "" Or lbmzbkid.Text = "0" Then
            MessageBox.Show("请先选择【购买商品】！")
            Return False
        End If
        If lbmzspinfo.Text = "" Then
            MessageBox.Show("【购买商品】不存在，请重新选择！")
            Return False
        End If
        If IsNumeric(txtmzspsl.Text) = False Then
            MessageBox.Show("请先录入【购买商品的数量】！")
            Return False
        End If
        If CDec(txtmzspsl.Text) <= 0 Then
            MessageBox.Show("【购买商品的数量】要求大于0！")
            Return False
        End If
        If lbhdbkid.Text = "" Or lbhdbkid.Text = "0" Then
            MessageBox.Show("请先选择【赠送商品】！")
            Return False
        End If
        If lbhdspinfo.Text = "" Then
            MessageBox.Show("【赠送商品】不存在，请重新选择！")
            Return False
        End If
        If IsNumeric(txthdspsl.Text) = False Then
            MessageBox.Show("请先录入【赠送商品的数量】！")
            Return False
        End If
        If CDec(txthdspsl.Text) <= 0 Then
            MessageBox.Show("【赠送商品的数量】要求大于0！")
            Return False
        End If

        Return True
    End Function

    Private Function Save_HD_GSPZSP() As Boolean
        Try
            If Check_HD_GSPZSP() = False Then
                Return False
            End If
            Dim HD As New _HD_GSPZSP
            HD.mc = txthdmc.Text
            HD.bz = txthdxq.Text
            HD.hdtime = Hdtime
            HD.HdStoreName = Save_StoreName()
            If opthdyq_noyq.Checked = True Then
                HD.HDYQ = 0
            End If
            If opthdyq_NoSampTypeHd.Checked = True Then
                HD.HDYQ = 1
            End If
            If opthdyq_NoAllHd.Checked = True Then
                HD.HDYQ = 2
            End If

            ' The id labels hold the goods id as text, set either on load or by
            ' BtnSelect_spbh_Click. Validation has already ruled out empty and 0.
            HD.SaleBkid = CLng(lbmzbkid.Text)
            HD.SaleSPsl = CDec(txtmzspsl.Text)
            HD.HDbkid = CLng(lbhdbkid.Text)
            HD.HDspsl = CDec(txthdspsl.Text)
            Dim strs As String = cmbhy.Text
            If strs = "仅限会员参加" Then
                HD.OnlyHY_Flagaa = 1
            ElseIf strs = "会员不可参加" Then
                HD.OnlyHY_Flagaa = 2
            Else
                HD.OnlyHY_Flagaa = 0
            End If
            HD.Stop_Flag = chkstop.Checked
            ' Replaces the stored record under its original name and restores the old one if the
            ' add fails, as the other two savers do.
            Dim OldHd() As _HD_GSPZSP = Nothing
            If Cur_HDName <> "" Then
                OldHd = HD_GSPZSP_Read_ALL(Cur_HDName, "", "", False, True)
                If Del_hdmc(Cur_HDName) = False Then
                    Return False
                End If
            End If
            If HD_GSPZSP_Add(HD) = False Then
                If IsNothing(OldHd) = False AndAlso OldHd.Length > 0 Then HD_GSPZSP_Add(OldHd(0))
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("保存活动失败！")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The store user control serializes its selection to a single string, which is stored as
    ''' HdStoreName and handed back to the control by Load_StoreName.
    ''' </summary>
    Private Function Save_StoreName() As String
        Return Uc_Select_StoreName1.Get_Select_StoreName_To_Str
    End Function

    Private Sub Load_StoreName(ByVal HDStoreName As String)
        Uc_Select_StoreName1.DgvStoreName_Set_StoreName_select(HDStoreName)
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modal form without saving anything.
    ''' </summary>
    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

  
    ''' <summary>
    ''' The type and current name are written into Hdtime before the saver copies Hdtime into the
    ''' record, so the saved time settings carry the name as entered, even when it was renamed. On
    ''' any failed check or save the form stays open for correction.
    ''' </summary>
    Private Sub btnsave_Click(sender As System.Object, e As System.EventArgs) Handles btnsave.Click
        Hdtime.hdtype = Cur_HDType
        Hdtime.mc = txthdmc.Text
        Select Case Cur_HDType
            Case LSHD.MJJE
                If Save_HD_MJJE() = False Then
                    Exit Sub
                End If
            Case LSHD.MJZK
                If Save_HD_MJZK() = False Then
                    Exit Sub
                End If
            Case LSHD.GSPZSP
                If Save_HD_GSPZSP() = False Then
                    Exit Sub
                End If
        End Select
        ' Reached only after a successful save, which closes the modal form with OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' One handler for both pick buttons. The button name, compared in upper case, decides which
    ''' pair of labels is filled: BtnSelect_sp2 fills the purchased goods and BtnSelect_sp1 fills
    ''' the gifted goods.
    ''' </summary>
    Private Sub BtnSelect_spbh_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelect_sp1.Click, BtnSelect_sp2.Click
        Dim LB_Bkid As System.Windows.Forms.Label = Nothing
        Dim LB_spinfo As System.Windows.Forms.Label = Nothing
        Select Case CType(sender, Button).Name.ToUpper
            Case "BtnSelect_sp2".ToUpper
                LB_Bkid = lbmzbkid
                LB_spinfo = lbmzspinfo
            Case "BtnSelect_sp1".ToUpper
                LB_Bkid = lbhdbkid
                LB_spinfo = lbhdspinfo
        End Select


        Dim F As New frmDoc_Find
        If F Is Nothing OrElse F.IsDisposed = True Then
            Exit Sub
        End If
        ' Opens the finder in single-select state; cancelling leaves both labels unchanged.
        F.Set_Window_Work_State("单选")
        F.WindowState = FormWindowState.Normal
        If F.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            F.Dispose()
            Exit Sub
        End If
        Dim txm As String = Nothing
        Dim mc As String = Nothing
        Dim dw As String = Nothing
        Dim dj As Decimal = Nothing
        Dim hyj As Decimal = Nothing
        ' The first selected entry is used both as the lookup key and as the id shown in the
        ' label, which Save_HD_GSPZSP later converts with CLng.
        SP.Get_Sp_txm_mc_dw_dj(F.Select_SP_2(0), txm, mc, dw, dj, hyj)
        LB_Bkid.Text = F.Select_SP_2(0)
        LB_spinfo.Text = "条码:" & txm & "; 名称:" & mc & "; 单位:" & dw & "; 单价:" & dj.ToString(Mdl_全局变量.LOA_Str_dj_xsd)


        F.Dispose()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab stop, wrapping after the last one, so values can be typed
    ''' in one after another without the mouse.
    ''' </summary>
    Private Sub txthdmc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txthdmc.KeyDown, txthdxq.KeyDown, txtmzje.KeyDown, txthdje.KeyDown, txthdzk.KeyDown, txthdspsl.KeyDown, txtmzspsl.KeyDown
        If e.KeyCode = Keys.Enter Then Call SelectNextControl(sender, True, True, True, True)
    End Sub

    
    ''' <summary>
    ''' Serializes the goods scope as a leading '::' followed by each name with '::' after it. All
    ''' goods gives '::所有商品::', and categories A and B give '::A::B::'. Load_HD_MJJE parses this
    ''' back by splitting on the delimiter and skipping empty pieces.
    ''' </summary>
    Private Function Creat_Splb_String() As String
        Dim str As String = "::"
        If OptAll.Checked = True Then
            str = str & "所有商品" & "::"
        Else
            If Optsplb.Checked = True Then    '指定类别的商品
                For Each Drv As DataGridViewRow In dgv.Rows
                    str = str & Drv.Cells("商品类别").Value.ToString & "::"
                Next
            End If
            If Optqtsx.Checked = True Then
                For Each Drv As DataGridViewRow In dgvqtsx.Rows
                    str = str & Drv.Cells("其它属性").Value.ToString & "::"
                Next
            End If
        End If
        Return str
    End Function
    ''' <summary>
    ''' Creates an empty one-column table and binds it to dgv through Class_SQLRD_DT_DGV with no
    ''' reader, so the grid starts with no rows. Failures are shown in a message box rather than
    ''' thrown.
    ''' </summary>
    Private Sub Fill_All_Splb()

        Dim DGV1 As New Class_SQLRD_DT_DGV
        Dim DT1 As New DataTable
        DT1.Columns.Add("商品类别", GetType(String))

        Try
            dgv.DataSource = Nothing
            With DGV1
                .T_Add_NO = False
                .T_Dgv = dgv
                .T_Dt = DT1
                .T_RowHeadersVisible = False
                .T_SQLreader = Nothing
                .T_Sumcol_hjcols = {}
                .T_Sumcol_Text = ""
                .T_table_Name = Me.Name & "." & dgv.Name
                .OC_Dt_To_Dgv()
            End With
            ' Makes all goods the default scope each time the form is reset.
            OptAll.Checked = True
            dgv.Columns(0).Width = 180
        Catch ex As Exception
            MsgBox("初始化表格失败！" & ControlChars.NewLine & ControlChars.NewLine & ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub

    ''' <summary>
    ''' Switches the scope to categories and passes the names already in the grid to frmlb as its
    ''' preselection. On OK, it replaces the grid rows with the first path element of each chosen
    ''' node. With an empty grid, the preselection array stays Nothing.
    ''' </summary>
    Private Sub btnsale_selectsplb_Click(sender As System.Object, e As System.EventArgs) Handles btnsale_selectsplb.Click
        Me.Optsplb.Checked = True

        Dim Flb As frmlb
        Dim node_select() As String = Nothing
        Dim li As Integer = -1
        For Each drv1 As DataGridViewRow In Me.dgv.Rows
            li = li + 1
            ReDim Preserve node_select(li)
            node_select(li) = drv1.Cells("商品类别").Value.ToString
        Next
        Flb = New frmlb
        If Flb Is Nothing OrElse Flb.IsDisposed = True Then Exit Sub

        Flb.Set_Item_Type = "商品"
        Flb.Allow_Edit = False
        Flb.allow_mult_select_flag = True
        Flb.Set_node_select_state(node_select)
        If Flb.ShowDialog <> DialogResult.OK Then Flb.Dispose() : Exit Sub

        Dim DT As New DataTable
        Dim DR As DataRow
        DT = dgv.DataSource
        ' Rows are cleared and rebuilt rather than merged, so the grid ends up holding exactly the
        ' dialog's selection.
        DT.Rows.Clear()
        For over As Integer = 0 To Flb.select_nodes.GetUpperBound(0)

            DR = DT.NewRow
            DR.Item("商品类别") = Flb.select_nodes(over).node_path(0)
            DT.Rows.Add(DR)
        Next
        dgv.DataSource = DT
        Flb.Dispose()
    End Sub
    ''' <summary>
    ''' Same binding as Fill_All_Splb, but for the attribute grid, and it does not change the scope
    ''' option.
    ''' </summary>
    Private Sub Fill_All_Qtsx()

        Dim DGV1 As New Class_SQLRD_DT_DGV
        Dim DT1 As New DataTable
        DT1.Columns.Add("其它属性", GetType(String))

        Try
            dgvqtsx.DataSource = Nothing
            With DGV1
                .T_Add_NO = False
                .T_Dgv = dgvqtsx
                .T_Dt = DT1
                .T_RowHeadersVisible = False
                .T_SQLreader = Nothing
                .T_Sumcol_hjcols = {}
                .T_Sumcol_Text = ""
                .T_table_Name = Me.Name & "." & dgvqtsx.Name
                .OC_Dt_To_Dgv()
            End With
          
            dgvqtsx.Columns(0).Width = 180
        Catch ex As Exception
            MsgBox("初始化表格失败！" & ControlChars.NewLine & ControlChars.NewLine & ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub
    ''' <summary>
    ''' Attribute counterpart of btnsale_selectsplb_Click, using the 其它属性1 item type and dgvqtsx.
    ''' </summary>
    Private Sub btnsale_selectallqtsx_Click(sender As System.Object, e As System.EventArgs) Handles btnsale_selectallqtsx.Click
        Me.Optqtsx.Checked = True

        Dim Flb As frmlb
        Dim node_select() As String = Nothing
        Dim li As Integer = -1
        For Each drv1 As DataGridViewRow In Me.dgvqtsx.Rows
            li = li + 1
            ReDim Preserve node_select(li)
            node_select(li) = drv1.Cells("其它属性").Value.ToString
        Next
        Flb = New frmlb
        If Flb Is Nothing OrElse Flb.IsDisposed = True Then Exit Sub

        Flb.Set_Item_Type = "其它属性1"
        Flb.Allow_Edit = False
        Flb.allow_mult_select_flag = True
        Flb.Set_node_select_state(node_select)
        If Flb.ShowDialog <> DialogResult.OK Then Flb.Dispose() : Exit Sub

        Dim DT As New DataTable
        Dim DR As DataRow
        DT = dgvqtsx.DataSource
        DT.Rows.Clear()
        For over As Integer = 0 To Flb.select_nodes.GetUpperBound(0)

            DR = DT.NewRow
            DR.Item("其它属性") = Flb.select_nodes(over).node_path(0)
            DT.Rows.Add(DR)
        Next
        dgvqtsx.DataSource = DT
        Flb.Dispose()
    End Sub

 
    ''' <summary>
    ''' Hdtime is initialized here as well as in Clear_Val, so it holds defaults even before Load_HD
    ''' runs.
    ''' </summary>
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        _hd_time_init(Hdtime)
    End Sub

    ''' <summary>
    ''' The time dialog exchanges data through the shared Pub_HDtime. The current settings go in
    ''' first and are copied back, with the summary text refreshed, only on OK, so cancelling keeps
    ''' the earlier settings.
    ''' </summary>
    Private Sub btnhdtime_Click(sender As System.Object, e As System.EventArgs) Handles btnhdtime.Click
        Pub_HDtime = Hdtime
        Dim hdtimefrm As New frmqt_hd_select_hdsj
        If hdtimefrm.ShowDialog = DialogResult.OK Then
            Hdtime = Pub_HDtime
            txthdtime_readme.Text = Hdtime.readme
        End If
        hdtimefrm.Dispose()
    End Sub
End Class
