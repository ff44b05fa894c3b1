' Product editing window: on load it fills the lookup combo boxes, clears the fields, and applies
' staff permissions by masking price fields or replacing tab pages with a notice. On show it
' either loads a product by _Sou_bkid or pre-fills a barcode from ShowTxm, then applies the saved
' window size. Set_Window_Work_State chooses which action buttons appear for the requested mode.
' Load_Spxx copies the record held in SP.Spxx into the controls and then refreshes every side
' grid, including the per-warehouse stock grid built by Load_Spxx_dgvkcsl. Option Compare Text
' makes the string comparisons below, including the warehouse-name match, use text rather than
' binary comparison.
Option Compare Text
Imports System.Data.OleDb
Imports System.Text
Imports System.Windows.Forms.DataVisualization.Charting
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OEM_NORLEREL
Partial Public Class FrmDOC
    Inherits Form


    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When the feature switch is 0, this tab's controls are hidden and the given notice is
        ' shown in their place.
        If Mdl_全局变量.LOA_Int_FDJG_Use = 0 Then TabPage_hide(TabPage_fdjgb, "请先在【系统设置】-【零售业务】窗口开启此项功能！")
        CmbLb.fill_data("商品", True)
        cmbqtsx1.fill_data("其它属性1", True)
        Mdl_填充.Fill_Dw(CmbDw)
        Mdl_填充.Fill_Cbs(Cmbcbs)
        Mdl_填充.Fill_bc(cmbbc)
        Mdl_填充.Fill_zz(cmbzz)
        Mdl_填充.Fill_yz(cmbyz)
        Mdl_填充.Fill_kb(cmbkb)
        Mdl_填充.Fill_spzd(cmbzd)
        Mdl_填充.Fill_spdz(cmbdz)

        Uc_Gys1.Fill_Val(True, txtsh)
        ' Clear_Val runs Load_Spxx(-1, True), so the fields and grids are reset before Check_Qx.
        ' At this point the price grids may still be unbound, so Check_Qx skips their column
        ' toggles.
        Clear_Val(True)
        Check_Qx()

        ' Small screens (height up to 600 or width up to 800) open maximized. FrmDOC_Shown can
        ' still override this from the saved size setting.
        If My.Computer.Screen.Bounds.Height <= 600 Or My.Computer.Screen.Bounds.Width <= 800 Then
            Me.WindowState = FormWindowState.Maximized
        End If


        ' Exactly one of the two menu items ends up checked, mirroring the global setting: 0
        ' selects the "all" item, any other value the "simp" item.
        If Mdl_全局变量.LOC_Int_Doc_Yw_NewAdd_Simp = 0 Then
            mnudoc_yw_newadd_all.Checked = True
            mnudoc_yw_newadd_simp.Checked = False
        Else
            mnudoc_yw_newadd_all.Checked = False
            mnudoc_yw_newadd_simp.Checked = True
        End If


    End Sub

    Private Sub FrmDOC_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A nonzero _Sou_bkid wins over ShowTxm. With a barcode only, the tax code and the field
        ' shown in Cmbcbs are derived from it, but only where they are still blank, so earlier
        ' values are kept.
        If _Sou_bkid <> 0 Then
            Load_Spxx(_Sou_bkid, _Clear_Val_Flag)
            Cur_skip()
        ElseIf ShowTxm <> "" Then
            TxtTxm.Text = ShowTxm
            If txtsh.Text = "" Then txtsh.Text = SP.Get_SH_From_Txm(TxtTxm.Text)
            If Cmbcbs.Text = "" Then Cmbcbs.Text = SP.Get_Cbs_From_Txm(TxtTxm.Text)
            txtspmc.Focus()
        End If
        ' The panel is visible only when the flag equals exactly 1.
        panpfzk34.Visible = IIf(Mdl_全局变量.LOA_int_pfzk23_use_flag = 1, True, False)
        ' Any exception in resizing or hiding is swallowed, so a failure in the resize step also
        ' skips the QEM_NORLEREL_Hide call.
        Try
            ' -1 maximizes, 0 keeps the designed size, and any other value is treated as a width.
            ' The clamped values are written back into the global settings.
            Select Case Mdl_全局变量.LOC_Int_doc_windows_size_width
                Case -1
                    Me.WindowState = FormWindowState.Maximized
                Case 0
                Case Else
                    If Mdl_全局变量.LOC_Int_doc_windows_size_width < 840 Then Mdl_全局变量.LOC_Int_doc_windows_size_width = 840
                    If Mdl_全局变量.LOC_Int_doc_windows_size_height < 630 Then Mdl_全局变量.LOC_Int_doc_windows_size_height = 630
                    Dim oldWidth As Integer = Me.Width
                    Dim oldHeight As Integer = Me.Height
                    Me.Size = New Size(Mdl_全局变量.LOC_Int_doc_windows_size_width, Mdl_全局变量.LOC_Int_doc_windows_size_height)
                    Dim newWidth As Integer = Me.Width
                    Dim newHeight As Integer = Me.Height
                    ' Shifting by half the growth keeps the window centred. For example, going
                    ' from 900 to 1000 wide moves Left by 50.
                    Me.Left -= (newWidth - oldWidth) / 2
                    Me.Top -= (newHeight - oldHeight) / 2
            End Select
            Mdl_OEM_NORLEREL.QEM_NORLEREL_Hide("kh", {DGVkhjg, pankhjg, dgvhistory_pf, panhistory_pf})
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Check_Qx()
        ' Without "查看进货价", the purchase-discount, purchase-price, cost and last-purchase-price
        ' boxes show '*'. The discount columns are toggled only on grids that already have a
        ' DataSource, since Columns("折扣") exists only after binding.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("查看进货价", False, "") Then
            txtjhzk.PasswordChar = "*"
            txtjhdj.PasswordChar = "*"
            Txtcbj.PasswordChar = "*"
            txtzhjhj.PasswordChar = "*"
            If Not IsNothing(DGVgysjg.DataSource) Then
                DGVgysjg.Columns("折扣").Visible = False
            End If
            If Not IsNothing(dgvhistory_jh.DataSource) Then
                dgvhistory_jh.Columns("折扣").Visible = False
            End If
        Else
            txtjhzk.PasswordChar = ""
            txtjhdj.PasswordChar = ""
            Txtcbj.PasswordChar = ""
            txtzhjhj.PasswordChar = ""
            If Not IsNothing(DGVgysjg.DataSource) Then
                DGVgysjg.Columns("折扣").Visible = True
            End If
            If Not IsNothing(dgvhistory_jh.DataSource) Then
                dgvhistory_jh.Columns("折扣").Visible = True
            End If
        End If

        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("查看商品库存", False, "") Then
            TabPage_hide(TabPage_kc, "权限不够，不能查看！")
        End If

        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("查看客户", False, "") Then
            TabPage_hide(TabPage_khjg, "权限不够，不能查看！")
            TabPage_hide(TabPage_history_xs, "权限不够，不能查看！")
        End If

        ' The supplier price tab and the purchase history tab need both permissions. Lacking
        ' either one hides both tabs.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("查看供应商", False, "") Or Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("查看进货价", False, "") Then
            TabPage_hide(TabPage_gysjg, "权限不够，不能查看！")
            TabPage_hide(TabPage_history_jh, "权限不够，不能查看！")
        End If
        ' The sense here is inverted: holding a "禁看批发折扣n" permission masks that wholesale discount
        ' and its price, and lacking it unmasks them.
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("禁看批发折扣1", False, "") Then
            Txtpfzk1.PasswordChar = "*"
            txtpfdj1.PasswordChar = "*"
        Else
            Txtpfzk1.PasswordChar = ""
            txtpfdj1.PasswordChar = ""
        End If
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("禁看批发折扣2", False, "") Then
            txtpfzk2.PasswordChar = "*"
            txtpfdj2.PasswordChar = "*"
        Else
            txtpfzk2.PasswordChar = ""
            txtpfdj2.PasswordChar = ""
        End If
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("禁看批发折扣3", False, "") Then
            txtpfzk3.PasswordChar = "*"
            txtpfdj3.PasswordChar = "*"
        Else
            txtpfzk3.PasswordChar = ""
            txtpfdj3.PasswordChar = ""
        End If
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("禁看批发折扣4", False, "") Then
            txtpfzk4.PasswordChar = "*"
            txtpfdj4.PasswordChar = "*"
        Else
            txtpfzk4.PasswordChar = ""
            txtpfdj4.PasswordChar = ""
        End If

    End Sub


    ''' <summary>
    ''' Every action button is hidden first and then re-shown for the mode, so nothing carries over
    ''' from a previous call. The mode is stored in Work_State_str. A False result means the form
    ''' has already been closed because the required permission check failed.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        BtnAdd.Visible = False
        btnmult_add.Visible = False
        BtnChg.Visible = False
        BtnDel.Visible = False
        BtnCls.Visible = False

        ' When LOA_Int_qcjz_flag is 1, the Lbqc_kc label is shown and the stock-change, purchase
        ' and wholesale buttons stay hidden. Any other value reverses this.
        If LOA_Int_qcjz_flag = 1 Then
            Lbqc_kc.Visible = True
            BtnChg_kc.Visible = False
            btncgjh.Visible = False
            btnpfxs.Visible = False
        Else
            Lbqc_kc.Visible = False
            BtnChg_kc.Visible = True
            btncgjh.Visible = True
            btnpfxs.Visible = True
        End If


        Work_State_str = _Work_State_str
        Select Case _Work_State_str

            Case "增加商品"
                ' In add mode, change and delete buttons appear only if those permissions are also
                ' held. BringToFront keeps BtnAdd above whatever button shares its spot.
                If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("增加商品", True, "") Then Me.Close() : Return False
                If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("更改商品", False, "") Then BtnChg.Visible = True
                If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("删除商品", False, "") Then BtnDel.Visible = True
                BtnAdd.Visible = True
                btnmult_add.Visible = True
                BtnAdd.BringToFront()
                BtnCls.Visible = True
                PanLeft.Visible = True
                pandgvfzcxb_Set_Display(True)
            Case "更改商品"
                If Not OC_Check_Ygqx("更改商品", True, "") Then Me.Close() : Return False
                If OC_Check_Ygqx("删除商品", False, "") Then BtnDel.Visible = True
                ' In change mode, the add and multi-add buttons appear together, and only with the
                ' add permission.
                If OC_Check_Ygqx("增加商品", False, "") Then BtnAdd.Visible = True : btnmult_add.Visible = True
                BtnChg.Visible = True
                BtnCls.Visible = True
                BtnSelect_spbh.Visible = True
                pandgvfzcxb_Set_Display(True)

            Case "删除商品"
                If Not OC_Check_Ygqx("删除商品", True, "") Then Me.Close() : Return False
                BtnDel.Visible = True
                pandgvfzcxb_Set_Display(True)

            ' Any unrecognised mode leaves all five action buttons hidden.
            Case Else
                pandgvfzcxb_Set_Display(True)
        End Select

        Return True
    End Function

    Private Sub Clear_Val(ByVal Load_Defautl_Val_Flag As Boolean)
        LbSou_bkid.Text = ""
        ' The "1=0" condition can never be true, so the auxiliary grid is shown with no rows.
        Disp_DGVFZB("", "1=0")
        SP.SP_Init(SP.Spxx)
        Load_Spxx(-1, True)
        ' The default category is applied only when it is set and Check_CMB_samp_strval accepts it
        ' for CmbLb.
        If Loc_Str_Default_SPLB <> "" Then If Check_CMB_samp_strval(CmbLb, Loc_Str_Default_SPLB) Then CmbLb.Text = Loc_Str_Default_SPLB
        UC_imglist1.Max_pic_num = Class_ocean.retval_maximgnum
        UC_imglist1.init("", "商品")
        TxtTxm.Focus()


    End Sub

    ''' <summary>
    ''' Hiding is one-way: the original controls stay invisible, and each call adds another notice
    ''' label. The controls are hidden and the label added before the Try, so only the label styling
    ''' can fail silently.
    ''' </summary>
    Private Sub TabPage_hide(ByVal Tpage As TabPage, ByVal DispText As String)
        For Each ctr As Control In Tpage.Controls
            ctr.Visible = False
        Next
        Dim lb As New Label
        lb.Text = DispText
        Tpage.Controls.Add(lb)
        Try
            lb.Font = New Font("宋体", 15, FontStyle.Bold)
            ' Top is set so the label sits vertically centred; its width spans the page so centred
            ' text lands mid-page.
            lb.Top = (Tpage.Height - lb.Height) / 2
            lb.Width = Tpage.Width
            lb.TextAlign = ContentAlignment.MiddleCenter
            lb.ForeColor = Color.Red
            lb.BringToFront()
            lb.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pandgvfzcxb_Set_Display(ByVal Disp_Flag As Boolean)
    End Sub
    ''' <summary>
    ''' A nonzero Bkid reads that record into SP.Spxx; 0 keeps whatever SP.Spxx already holds. With
    ''' Clear_Val_Flag False, an empty current record (Bkid 0) stops here. With Clear_Val_Flag True,
    ''' Bkid 0 stops without touching the fields. Exit Sub inside the Try still runs Finally, so the
    ''' cursor is always restored.
    ''' </summary>
    Public Sub Load_Spxx(ByVal Bkid As Long, ByVal Clear_Val_Flag As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Try
            If Bkid <> 0 Then SP.SP_Read(Bkid)
            CmbLb.fill_data("商品", True)
            If Not Clear_Val_Flag Then If SP.Spxx.Bkid = 0 Then Me.Cursor = Cursors.Default : Exit Sub
            If Clear_Val_Flag And Bkid = 0 Then Me.Cursor = Cursors.Default : Exit Sub
            LbSou_bkid.Text = SP.Spxx.Bkid.ToString
            TxtTxm.Text = SP.Spxx.Txm
            txtspmc.Text = SP.Spxx.Spmc
            CmbLb.Text = SP.Spxx.Lb
            CmbDw.Text = SP.Spxx.Dw
            txtdj.Text = SP.Spxx.Dj.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            txtjhzk.Text = SP.Spxx.Jhzk.ToString(OC_format_ZK_Xsd)
            ' Each unit price box is Dj times its discount, using the LOA_Str_dj_xsd format. For
            ' example, Dj 50 with a discount of 0.8 shows 40.
            txtjhdj.Text = (SP.Spxx.Dj * SP.Spxx.Jhzk).ToString(LOA_Str_dj_xsd)
            Txtpfzk1.Text = SP.Spxx.Pfzk1.ToString(OC_format_ZK_Xsd)
            txtpfdj1.Text = (SP.Spxx.Dj * SP.Spxx.Pfzk1).ToString(LOA_Str_dj_xsd)
            txtpfzk2.Text = SP.Spxx.Pfzk2.ToString(OC_format_ZK_Xsd)
            txtpfdj2.Text = (SP.Spxx.Dj * SP.Spxx.Pfzk2).ToString(LOA_Str_dj_xsd)
            txtpfzk3.Text = SP.Spxx.Pfzk3.ToString(OC_format_ZK_Xsd)
            txtpfdj3.Text = (SP.Spxx.Dj * SP.Spxx.Pfzk3).ToString(LOA_Str_dj_xsd)
            txtpfzk4.Text = SP.Spxx.Pfzk4.ToString(OC_format_ZK_Xsd)
            txtpfdj4.Text = (SP.Spxx.Dj * SP.Spxx.Pfzk4).ToString(LOA_Str_dj_xsd)
            Txtlszk.Text = SP.Spxx.Lszk.ToString(OC_format_ZK_Xsd)
            txtlsdj.Text = (SP.Spxx.Dj * SP.Spxx.Lszk).ToString(LOA_Str_dj_xsd)
            Txtzdlszk.Text = SP.Spxx.ZdLszk.ToString(OC_format_ZK_Xsd)
            txtzdlsdj.Text = (SP.Spxx.Dj * SP.Spxx.ZdLszk).ToString(LOA_Str_dj_xsd)
            txtzdpfzk.Text = SP.Spxx.ZdPfzk.ToString(OC_format_ZK_Xsd)
            txtzdpfdj.Text = (SP.Spxx.Dj * SP.Spxx.ZdPfzk).ToString(LOA_Str_dj_xsd)
            txthyzk.Text = SP.Spxx.Hyzk.ToString(OC_format_ZK_Xsd)
            txthydj.Text = (SP.Spxx.Dj * SP.Spxx.Hyzk).ToString(LOA_Str_dj_xsd)
            txttcds.Text = SP.Spxx.Tcds.ToString(OC_format_ZK_Xsd)
            chktzs_flag.Checked = SP.Spxx.TZS_Flag
            chkqk_Flag.Checked = SP.Spxx.QK_Flag
            chkkctx_flag.Checked = SP.Spxx.Kctx_Flag
            Chkjfsp_flag.Checked = SP.Spxx.Jfsp_Flag
            Chkstop_flag.Checked = SP.Spxx.Stop_Flag
            txtsh.Text = SP.Spxx.Sh
            Cmbcbs.Text = SP.Spxx.Cbs
            cmbbc.Text = SP.Spxx.Bc
            cmbzz.Text = SP.Spxx.ZZ
            cmbyz.Text = SP.Spxx.Yz
            cmbkb.Text = SP.Spxx.Kb
            cmbzd.Text = SP.Spxx.Zd
            cmbdz.Text = SP.Spxx.Dz
            txtys.Text = SP.Spxx.Ys
            cmbqtsx1.Text = SP.Spxx.Qtsx1
            Uc_Gys1.SetMc(SP.Spxx.Qtsx2)
            Txtkcxx.Text = SP.Spxx.KcXx.ToString(OC_format_Num)
            Txtkcsx.Text = SP.Spxx.KcSx.ToString(OC_format_Num)
            Txtcbj.Text = SP.Spxx.Cbj.ToString(WindowsApplication1.MyVal.Mdl_全局常量.OC_CBJ_Xsd)
            txtzhjhj.Text = SP.Spxx.Zhjhj.ToString(LOA_Str_dj_xsd)
            txtZhjhsj.Text = SP.Spxx.Zhjhsj.ToString
            txtZhsalesj.Text = SP.Spxx.Zhsalesj.ToString
            txttotalsalesl.Text = SP.Spxx.TotalSaleSL.ToString(OC_format_Num)
            txttotaljhsl.Text = SP.Spxx.TotalJhSL.ToString(OC_format_Num)
            Txtspjj.Text = SP.Spxx.Spjj
            txtthrq.Text = SP.Spxx.Thrq
            ChkXgsp_Flag.Checked = SP.Spxx.Xgsp_Flag
            Txtxgsl.Text = SP.Spxx.Xgsl.ToString(OC_format_Num)

            TxtXzsl.Text = SP.Spxx.Kczx_sl.ToString(OC_format_Num)
            lbkczxbkid.Text = SP.Spxx.Kczx_bkid.ToString
            ' Kczx_bkid 0 means no linked item, so both link fields are blanked. Otherwise only
            ' the linked item's barcode and name are shown from the lookup.
            If SP.Spxx.Kczx_bkid = 0 Then
                TxtKczxtxm.Text = ""
                lbkczxspmc.Text = ""
            Else
                Dim tmcmc As String = ""
                Dim tmctxm As String = ""
                Dim tmcpfdj1 As Decimal = 0
                Dim tmcdw As String = ""
                Dim tmcdj As Decimal = 0
                SP.Get_Sp_txm_mc_dw_dj(SP.Spxx.Kczx_bkid, tmctxm, tmcmc, tmcdw, tmcpfdj1, tmcdj)
                lbkczxspmc.Text = tmcmc
                TxtKczxtxm.Text = tmctxm
            End If

            ' The grids receive the Bkid argument, not SP.Spxx.Bkid. When called with 0 to
            ' redisplay the current record, the stock grid therefore shows every warehouse at 0.
            Load_Spxx_dgvkhjg(Bkid)
            Load_Spxx_dgvkcsl(Bkid)
            Load_Spxx_DGVStoreNamejg(Bkid)
            Load_Spxx_dgvgysjg(Bkid)
            Load_Spxx_dgvhylbzk(Bkid)

            Load_Spxx_dgvhistory_jh(Bkid)
            Load_Spxx_dgvhistory_pf(Bkid)

            UC_imglist1.init(SP.Spxx.Bkid.ToString, "商品")

            ' The selected tab is saved and restored so that showing the picture tab does not
            ' leave the user on a different tab.
            Dim ctb As TabPage = TabSP.SelectedTab
            If UC_imglist1.DGV.Rows.Count > 0 Then TabPage_pic.Show() : UC_imglist1.dgv_disp_pic(-1)
            TabSP.SelectedTab = ctb
            If Clear_Val_Flag And SP.Spxx.Bkid = 0 Then TxtTxm.Text = SP.Spxx.Txm

        Catch ex As Exception
            ' After a failure the fields may be only partly filled, because assignments before the
            ' exception remain.
            MsgBox("读取商品信息失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The warehouse list in SysVal_Ck_Info sets the rows, each starting at 0. Matching rows from
    ''' the database then overwrite the quantities, so warehouses without a stock row show 0. Dt and
    ''' SqlStr are declared outside this method and are replaced here.
    ''' </summary>
    Private Sub Load_Spxx_dgvkcsl(ByVal Bkid As Long)
        Dt = New DataTable
        Dt.Columns.Add("序号", GetType(Integer))
        Dt.Columns.Add("仓库名称", GetType(String))
        Dt.Columns.Add("库存数量", GetType(Decimal))
        ' An empty SysVal_Ck_Info has upper bound -1, so no rows are added and every database row
        ' finds no match.
        For i As Integer = 0 To SysVal_Ck_Info.GetUpperBound(0)
            Dt.Rows.Add()
            Dt.Rows(i)("序号") = i + 1
            Dt.Rows(i)("仓库名称") = SysVal_Ck_Info(i).CkName
            Dt.Rows(i)("库存数量") = 0
        Next

        If Not Bkid = 0 Then
            Dim Rd As OleDbDataReader = Nothing
            Try
                SqlStr = New Text.StringBuilder
                SqlStr.Append("select [仓库] as [仓库名称],[数量] as [库存数量] from [book仓库] " & _
                            " where [bkid]=" & Bkid)
                CNmain.RunSql(SqlStr.ToString, Rd)

                If Rd.HasRows Then
                    Do While Rd.Read
                        ' Rows with a null warehouse or quantity are skipped. Rows naming a
                        ' warehouse not in the list are ignored. If a warehouse appears twice, the
                        ' last row read wins. For example, rows A=5 and B=3 fill those two
                        ' warehouses and leave the others at 0.
                        If Not IsDBNull(Rd("库存数量")) And Not IsDBNull(Rd("仓库名称")) Then
                            For j As Integer = 0 To Dt.Rows.Count - 1
                                If Dt.Rows(j)("仓库名称") = Rd("仓库名称") Then
                                    Dt.Rows(j)("库存数量") = CDec(Rd("库存数量"))
                                End If
                            Next
                        End If
                    Loop
                End If
            Catch ex As Exception
                MsgBox("装入库存数据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                ' On a read failure the method leaves before binding, so DGVkcsl keeps its
                ' previous contents.
                Exit Sub
            Finally
                If Not IsNothing(Rd) Then Rd.Close()
            End Try

        End If

        ' The table is bound to DGVkcsl with 仓库名称 as the label column and 库存数量 as the summed
        ' column of the row OC_DT_Add_SumRow adds. OC_Close_DGV_Sort(-1) is called after binding.
        Dim cld2 As New Class_SQLRD_DT_DGV
        cld2.T_SQLreader = Nothing
        cld2.T_Dt = Dt
        cld2.T_Dgv = DGVkcsl
        cld2.T_Add_NO = True
        cld2.T_RowHeadersVisible = False
        cld2.T_Sumcol_Text = "仓库名称"
        cld2.T_Sumcol_hjcols = {"库存数量"}
        cld2.T_table_Name = ""
        cld2.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
        cld2.OC_Dt_To_Dgv()
        cld2.OC_Close_DGV_Sort(-1)

        '编辑可写
        If LOA_Int_qcjz_flag = 1 Then
            ' In the LOA_Int_qcjz_flag = 1 state, only the quantity cells are editable: the number
            ' and name columns and the last grid row stay locked.
            DGVkcsl.ReadOnly = False
            DGVkcsl.Columns("序号").ReadOnly = True
            DGVkcsl.Columns("仓库名称").ReadOnly = True
            DGVkcsl.Rows(DGVkcsl.Rows.Count - 1).ReadOnly = True
        Else
            DGVkcsl.ReadOnly = True
        End If


    End Sub


End Class
