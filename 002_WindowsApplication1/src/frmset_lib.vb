' Shows and saves the product-library settings: whether the library is enabled, which business
' documents match against it, which document types offer to add a product when a lookup fails, and
' how new products are entered. The constructor checks the user's permission first. On Shown,
' load_gsxx fills the controls from shared module values and shows the licence status.
' btnsave_Click copies each control back into those same values and persists each one. Option
' Compare Text makes every string comparison here case-insensitive, including the document-type
' matches and the combo text check.
Option Compare Text

Imports WindowsApplication1.MyYgxx

Public Class frmset_lib
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        '权限检查
        Dim LOC_Bol_Check As Boolean
        ' If the permission check fails, the constructor closes the form and stops before any
        ' further setup.
        LOC_Bol_Check = OC_Check_Ygqx("系统设置", True, "")
        If LOC_Bol_Check = False Then
            Me.Close()
            Exit Sub
        Else

        End If
    End Sub

    Private Sub frmset_hyxcx_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        load_gsxx()

    End Sub

    Private Sub load_gsxx()

        lbsplib_use_flag_yxq.Text = ""
        Dim STR_VALIDATE As String = ""
        '验证用户是否授权
        If Class_ocean.softid_usercheck(Class_ocean.SOFTID, "splib", Class_ocean.const_SOFT_NAME, STR_VALIDATE) = True Then
            lbsplib_use_flag_yxq.Text = "可用 ，" & Class_ocean.retval_splib_time_start.ToString(OC_format_DateTime) & " - " & Class_ocean.retval_splib_time_end.ToString(OC_format_DateTime)
        Else
            lbsplib_use_flag_yxq.Text = "不可用 ，" & STR_VALIDATE
        End If

        ' Flags are stored as 1 or 0; any value other than 1 leaves the box unchecked.
        chkSPLIB_Use.Checked = IIf(LOA_Int_SPLIB_Use = 1, True, False)
        chklib_down_doc.Checked = IIf(LOC_Int_lib_down_doc = 1, True, False)
        chklib_down_jh.Checked = IIf(LOC_Int_lib_down_jh = 1, True, False)
        chklib_down_pd.Checked = IIf(LOC_Int_lib_down_pd = 1, True, False)
        chklib_down_pf.Checked = IIf(LOC_Int_lib_down_pf = 1, True, False)
        chklib_down_sjyd.Checked = IIf(LOC_Int_lib_down_sjyd = 1, True, False)
        chklib_down_db.Checked = IIf(LOC_Int_lib_down_db = 1, True, False)

        ' All boxes are cleared first, so only the types listed in the comma-separated setting end
        ' up checked.
        chknewadd_jh.Checked = False
        chknewadd_pf.Checked = False
        chknewadd_pd.Checked = False
        chknewadd_bs.Checked = False
        chknewadd_by.Checked = False
        chknewadd_zc.Checked = False
        Dim STRS() As String = LOC_Str_Ywdj_Input_NoFind_NewAdd.Split(",")
        For ii As Integer = 0 To STRS.GetUpperBound(0)
            If STRS(ii) = YwDj_Type.Jh_zsd Then chknewadd_jh.Checked = True
            If STRS(ii) = YwDj_Type.Pf_zsd Then chknewadd_pf.Checked = True
            If STRS(ii) = YwDj_Type.Pd_zsd Then chknewadd_pd.Checked = True
            If STRS(ii) = YwDj_Type.Bs_zsd Then chknewadd_bs.Checked = True
            If STRS(ii) = YwDj_Type.By_zsd Then chknewadd_by.Checked = True
            If STRS(ii) = YwDj_Type.Zc_zsd Then chknewadd_zc.Checked = True
        Next
        cmbDoc_Yw_NewAdd.Items.Clear()
        cmbDoc_Yw_NewAdd.Items.Add("【简洁方式】：商品新增与数量\单价在同一个窗口录入")
        cmbDoc_Yw_NewAdd.Items.Add("【完整方式】：先添加商品,再录入数量\单价,可录入商品的所有项目")
        ' 0 selects the full mode; any other value selects the simple mode.
        If LOC_Int_Doc_Yw_NewAdd_Simp = 0 Then
            cmbDoc_Yw_NewAdd.Text = "【完整方式】：先添加商品,再录入数量\单价,可录入商品的所有项目"
        Else
            cmbDoc_Yw_NewAdd.Text = "【简洁方式】：商品新增与数量\单价在同一个窗口录入"
        End If


    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
        Cursor = Cursors.WaitCursor

        Try
            ' Each setting is updated in memory and then written at once. Only the enable flag
            ' goes through write_sysinfo_simp_para; the rest use write_gsxx_simp_para.
            LOA_Int_SPLIB_Use = IIf(chkSPLIB_Use.Checked, 1, 0)
            write_sysinfo_simp_para("启用商品库", LOA_Int_SPLIB_Use.ToString)

            LOC_Int_lib_down_doc = IIf(chklib_down_doc.Checked, 1, 0)
            write_gsxx_simp_para("书库匹配档案", LOC_Int_lib_down_doc.ToString)

            LOC_Int_lib_down_jh = IIf(chklib_down_jh.Checked, 1, 0)
            write_gsxx_simp_para("书库匹配进货", LOC_Int_lib_down_jh.ToString)

            LOC_Int_lib_down_pd = IIf(chklib_down_pd.Checked, 1, 0)
            write_gsxx_simp_para("书库匹配盘点", LOC_Int_lib_down_pd.ToString)

            LOC_Int_lib_down_pf = IIf(chklib_down_pf.Checked, 1, 0)
            write_gsxx_simp_para("书库匹配批发", LOC_Int_lib_down_pf.ToString)

            LOC_Int_lib_down_sjyd = IIf(chklib_down_sjyd.Checked, 1, 0)
            write_gsxx_simp_para("书库匹配图书预订", LOC_Int_lib_down_sjyd.ToString)

            LOC_Int_lib_down_db = IIf(chklib_down_db.Checked, 1, 0)
            write_gsxx_simp_para("书库匹配调拨", LOC_Int_lib_down_db.ToString)


            ' Builds the list in a fixed order with a trailing comma, e.g. two checked types give
            ' "A,B,", which the Trim turns into "A,B". If no box is checked, an empty string is
            ' saved.
            Dim LOC_str_nofind_onadd As String = ""
            If chknewadd_jh.Checked = True Then LOC_str_nofind_onadd = LOC_str_nofind_onadd & YwDj_Type.Jh_zsd & ","
            If chknewadd_pf.Checked = True Then LOC_str_nofind_onadd = LOC_str_nofind_onadd & YwDj_Type.Pf_zsd & ","
            If chknewadd_pd.Checked = True Then LOC_str_nofind_onadd = LOC_str_nofind_onadd & YwDj_Type.Pd_zsd & ","
            If chknewadd_bs.Checked = True Then LOC_str_nofind_onadd = LOC_str_nofind_onadd & YwDj_Type.Bs_zsd & ","
            If chknewadd_by.Checked = True Then LOC_str_nofind_onadd = LOC_str_nofind_onadd & YwDj_Type.By_zsd & ","
            If chknewadd_zc.Checked = True Then LOC_str_nofind_onadd = LOC_str_nofind_onadd & YwDj_Type.Zc_zsd & ","
            LOC_Str_Ywdj_Input_NoFind_NewAdd = LOC_str_nofind_onadd.Trim(",")
            write_gsxx_simp_para("业务单据商品找不到提示新增", LOC_Str_Ywdj_Input_NoFind_NewAdd.ToString)

            ' Only an exact match with the full-mode text gives 0. Any other text, including typed
            ' text, is saved as simple mode (1), which mirrors the load logic.
            If cmbDoc_Yw_NewAdd.Text = "【完整方式】：先添加商品,再录入数量\单价,可录入商品的所有项目" Then
                LOC_Int_Doc_Yw_NewAdd_Simp = 0
            Else
                LOC_Int_Doc_Yw_NewAdd_Simp = 1
            End If

            write_gsxx_simp_para("业务窗口新增商品简洁方式", LOC_Int_Doc_Yw_NewAdd_Simp.ToString)

            Call Prompt_Proc_Close()
            MessageBox.Show("保存完成!")

        Catch ex As Exception
            Call Prompt_Proc_Close()
            MessageBox.Show("保存失败!" & ex.Message)
        Finally
            ' Restores the cursor on both paths. The progress prompt is closed separately in each
            ' branch.
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnabout.Click
        ' Each click opens another non-modal About window.
        Dim LOC_frm As New frmabout
        LOC_frm.Show()
    End Sub

  
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub


   
End Class
