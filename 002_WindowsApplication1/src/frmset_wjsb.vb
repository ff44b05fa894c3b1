' A settings form for retail peripherals: the cash drawer, the customer display, the main receipt
' printer, and a second receipt printer that prints only chosen goods categories. On load, each
' combo is filled with fixed choices and then set to the value held in the shared LOC_ globals.
' Save writes each control back into its global and persists it through write_gsxx_simp_para. The
' category choice is kept as a "::"-delimited string: Creat_Splb_String builds it and the load
' handler parses it back into the grid. With Option Compare Text, the = and <> string tests here
' ignore case.
Option Compare Text

Imports System.Drawing.Printing
Imports WindowsApplication1.MyDevice

Public Class frmset_wjsb

    Private Sub frmset_wjsb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.cmbqx_port.Items.Clear()
        Me.cmbqx_port.Items.Add("接小票打印机上")
        Me.cmbqx_port.Items.Add("USB")
        Me.cmbqx_port.Items.Add("LPT1")
        Me.cmbqx_port.Items.Add("LPT2")
        Me.cmbqx_port.Items.Add("LPT3")
        Me.cmbqx_port.Items.Add("LPT4")
        Me.cmbqx_port.Items.Add("Com1")
        Me.cmbqx_port.Items.Add("Com2")
        Me.cmbqx_port.Items.Add("Com3")
        Me.cmbqx_port.Items.Add("Com4")
        Me.cmbqx_port.Items.Add("Com5")
        Me.cmbqx_port.Items.Add("Com6")
        ' This default is only a fallback, because the saved port assigned later in this method
        ' replaces it.
        Me.cmbqx_port.Text = "接小票打印机上"

        Me.cmbqx_open_command.Items.Clear()

        Me.cmbqx_open_command.Items.Add("指令0_根据端口自动检测")
        Me.cmbqx_open_command.Items.Add("指令1_适用接POS小票打印机")
        Me.cmbqx_open_command.Items.Add("指令2_适用接POS小票打印机")
        Me.cmbqx_open_command.Items.Add("指令3_接钱箱驱动卡")
        Me.cmbqx_open_command.Items.Add("指令4_串口钱箱")
        Me.cmbqx_open_command.Items.Add("指令5_钱箱接USB端口打印机")

        Me.cmbqx_open_command.Text = "指令0_根据端口自动检测"

        Me.cmbkx_port.Items.Clear()
        Me.cmbkx_port.Items.Add("Com1")
        Me.cmbkx_port.Items.Add("Com2")
        Me.cmbkx_port.Items.Add("Com3")
        Me.cmbkx_port.Items.Add("Com4")
        Me.cmbkx_port.Items.Add("Com5")
        Me.cmbkx_port.Items.Add("Com6")

        Me.cmbkx_type.Items.Clear()
        Me.cmbkx_type.Items.Add("单行11位")
        Me.cmbkx_type.Items.Add("单行20位[中文]")
        Me.cmbkx_type.Items.Add("单行8位")
        Me.cmbkx_type.Text = "单行11位"

        Me.cmbkx_disp_mode.Items.Clear()
        Me.cmbkx_disp_mode.Items.Add("零售时显示每个商品的单价")
        Me.cmbkx_disp_mode.Items.Add("零售时显示商品的累计金额")
        Me.cmbkx_disp_mode.Text = "零售时显示每个商品的单价"

        ' The Integer global converts implicitly to Boolean, so any nonzero value checks the box;
        ' Save only ever writes 1 or 0.
        Me.chkqx.Checked = LOC_Int_useqx
        ' The panel is synced directly because CheckedChanged does not fire when the loaded value
        ' equals the current state.
        Me.panqx.Enabled = Me.chkqx.Checked

        Me.cmbqx_port.Text = LOC_Str_kxdk
        Me.cmbqx_open_command.Text = LOC_Str_kxzl

        Me.chkkx.Checked = LOC_Int_pd_use
        Me.pankx.Enabled = Me.chkkx.Checked
        Me.cmbkx_port.Text = LOC_Str_pd_port
        Me.cmbkx_type.Text = LOC_Str_pd_type
        Me.cmbkx_disp_mode.Text = LOC_Str_pd_dispmode

        Me.chkprn.Checked = LOC_Int_prn_lsdj
        Me.panprn.Enabled = Me.chkprn.Checked

        ' NumericUpDown throws if the saved count lies outside the control's Minimum and Maximum,
        ' so the stored value must fit that range.
        Me.NUDprn_Copies.Value = LOC_Int_prn_lsd_copyies_Num
        Load_PrinterList()


        Me.chk2prn.Checked = LOC_Int_prn_2lsdj
        ' The second printer's panel is hidden rather than disabled, matching
        ' chk2prn_CheckedChanged.
        Me.pan2ls.Visible = Me.chk2prn.Checked
        Me.NUDprn_2Copies.Value = LOC_Int_prn_lsd_2copyies_Num
        Load_2PrinterList()


        ' This must run first. It binds an empty table with a 商品类别 column, which the lines below
        ' read back from dgv.DataSource.
        Fill_All_Splb()
        ' In VB string comparison a Nothing value also equals "", so an unset list also leaves all
        ' goods selected.
        If LOC_Str_prn_lsd_2print_splb = "" Then
            Me.OptAll.Checked = True
        Else
            ' A list holding 所有商品 means all goods when the till prints, so OptAll stays checked.
            If LOC_Str_prn_lsd_2print_splb.IndexOf("所有商品") < 0 Then Me.Optsplb.Checked = True
            Dim dt As System.Data.DataTable = New System.Data.DataTable
            dt = Me.dgv.DataSource
            dt.Rows.Clear()
            Dim valuelist As String = LOC_Str_prn_lsd_2print_splb
            ' Each "::" becomes a line feed before splitting. For example, "::A::B::" becomes
            ' pieces "", "A", "B", "", and the empty pieces are skipped below.
            valuelist = valuelist.Replace("::", vbLf)
            Dim str_list() As String = valuelist.Split(vbLf)

            For i As Integer = 0 To str_list.GetUpperBound(0)
                If str_list(i) <> "" Then
                    Dim dr As System.Data.DataRow = dt.NewRow
                    dr("商品类别") = str_list(i)
                    dt.Rows.Add(dr)
                End If
            Next
            Me.dgv.DataSource = dt
        End If

    End Sub
    ''' <summary>
    ''' With no printer installed, the saved name is cleared and persisted, and the placeholder
    ''' "没找到打印机" is shown; Save tests for that exact text. Otherwise the common check routine runs
    ''' before the list is read and before the saved name is put in the combo.
    ''' </summary>
    Private Sub Load_PrinterList()
        If PrinterSettings.InstalledPrinters.Count <= 0 Then
            LOC_Str_prn_lsd_printername = ""
            write_gsxx_simp_para("零售单打印机名称", LOC_Str_prn_lsd_printername.ToString)
            Me.CmbPrinter.Items.Clear()
            Me.CmbPrinter.Items.Add("没找到打印机")
            Me.CmbPrinter.Text = "没找到打印机"
            Exit Sub
        End If
        MyProg.Mdl_公共子程序.Check_And_Update_Lsd_PrinterName()
        Dim Prnlist() As String = Mdl_硬件接口.Get_PrinterList

        Me.CmbPrinter.Items.Clear()
        For i As Integer = 0 To Prnlist.GetUpperBound(0)
            Me.CmbPrinter.Items.Add(Prnlist(i))
        Next
        Me.CmbPrinter.Text = LOC_Str_prn_lsd_printername
    End Sub

    ''' <summary>
    ''' Same steps as Load_PrinterList, but for the second printer's global and its own key
    ''' "零售单打印机名称2".
    ''' </summary>
    Private Sub Load_2PrinterList()
        If PrinterSettings.InstalledPrinters.Count <= 0 Then
            LOC_Str_prn_lsd_2printername = ""
            write_gsxx_simp_para("零售单打印机名称2", LOC_Str_prn_lsd_2printername.ToString)
            Me.Cmb2Printer.Items.Clear()
            Me.Cmb2Printer.Items.Add("没找到打印机")
            Me.Cmb2Printer.Text = "没找到打印机"
            Exit Sub
        End If
        MyProg.Mdl_公共子程序.Check_And_Update_Lsd_2PrinterName()
        Dim Prnlist() As String = Mdl_硬件接口.Get_PrinterList

        Me.Cmb2Printer.Items.Clear()
        For i As Integer = 0 To Prnlist.GetUpperBound(0)
            Me.Cmb2Printer.Items.Add(Prnlist(i))
        Next
        Me.Cmb2Printer.Text = LOC_Str_prn_lsd_2printername
    End Sub


    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click
        ' Nothing is shown on failure here because Save reports its own errors.
        If Save() Then MessageBox.Show("保存完成！")
    End Sub
    ''' <summary>
    ''' Returns False after showing the error message when an exception occurs.
    ''' </summary>
    Private Function Save() As Boolean

        ' Each setting is persisted as soon as it is read, so an early Return False keeps every
        ' value written before it. The second printer's flag, name and copies are already saved
        ' when the category-length or first-printer check fails.
        Try
            If chk2prn.Checked = True Then
                If Me.Cmb2Printer.Text = "没找到打印机" Then
                    MessageBox.Show("您还没有安装打印机驱动，请先安装后，再选择打印！")
                    ' Unchecking lets the next save go through with printing turned off; the
                    ' handler also hides the second printer's panel.
                    chk2prn.Checked = False
                    Return False
                End If
            End If
            LOC_Int_prn_2lsdj = If(chk2prn.Checked = True, 1, 0)
            write_gsxx_simp_para("打印零售单据2", LOC_Int_prn_2lsdj.ToString)

            If Me.Cmb2Printer.Text = "没找到打印机" Then
                LOC_Str_prn_lsd_2printername = ""
            Else
                LOC_Str_prn_lsd_2printername = Me.Cmb2Printer.Text
            End If
            write_gsxx_simp_para("零售单打印机名称2", LOC_Str_prn_lsd_2printername.ToString)
            ' The Decimal Value is converted implicitly to the Integer global.
            LOC_Int_prn_lsd_2copyies_Num = NUDprn_2Copies.Value
            write_gsxx_simp_para("零售单打印份数2", LOC_Int_prn_lsd_2copyies_Num.ToString)

            LOC_Str_prn_lsd_2print_splb = Creat_Splb_String()

            ' The limit counts the "::" delimiters too. For example, "::所有商品::" is 8 characters.
            If LOC_Str_prn_lsd_2print_splb.Length > 125 Then
                MessageBox.Show("您选择的类别过多,请修改!")
                Return False
            End If
            write_gsxx_simp_para("零售单2次打印分类", LOC_Str_prn_lsd_2print_splb.ToString)

            If chkprn.Checked = True Then
                If Me.CmbPrinter.Text = "没找到打印机" Then
                    MessageBox.Show("您还没有安装打印机驱动，请先安装后，再选择打印！")
                    chkprn.Checked = False
                    Return False
                End If
            End If
            LOC_Int_prn_lsdj = If(chkprn.Checked = True, 1, 0)
            write_gsxx_simp_para("打印零售单据", LOC_Int_prn_lsdj.ToString)

            If Me.CmbPrinter.Text = "没找到打印机" Then
                LOC_Str_prn_lsd_printername = ""
            Else
                LOC_Str_prn_lsd_printername = Me.CmbPrinter.Text
            End If
            write_gsxx_simp_para("零售单打印机名称", LOC_Str_prn_lsd_printername.ToString)
            LOC_Int_prn_lsd_copyies_Num = NUDprn_Copies.Value
            write_gsxx_simp_para("零售单打印份数", LOC_Int_prn_lsd_copyies_Num.ToString)


            LOC_Int_useqx = If(chkqx.Checked = True, 1, 0)
            write_gsxx_simp_para("钱箱", LOC_Int_useqx.ToString)

            ' The full label text is stored, such as "指令0_根据端口自动检测", and the test button passes
            ' the same text to OPEN_CASH.
            LOC_Str_kxzl = cmbqx_open_command.Text
            write_gsxx_simp_para("开箱指令", LOC_Str_kxzl.ToString)

            LOC_Str_kxdk = cmbqx_port.Text
            write_gsxx_simp_para("开箱端口", LOC_Str_kxdk.ToString)

            LOC_Int_pd_use = If(chkkx.Checked = True, 1, 0)
            write_gsxx_simp_para("使用客显", LOC_Int_pd_use.ToString)


            LOC_Str_pd_type = cmbkx_type.Text
            write_gsxx_simp_para("客显类型", LOC_Str_pd_type.ToString)

            LOC_Str_pd_port = cmbkx_port.Text
            write_gsxx_simp_para("客显端口", LOC_Str_pd_port.ToString)

            LOC_Str_pd_dispmode = cmbkx_disp_mode.Text
            write_gsxx_simp_para("客显显示方式", LOC_Str_pd_dispmode.ToString)


            Return True
        Catch ex As Exception
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try


    End Function

    Private Sub chkqx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkqx.CheckedChanged
        panqx.Enabled = chkqx.Checked
    End Sub

    Private Sub chkkx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkkx.CheckedChanged
        pankx.Enabled = chkkx.Checked
    End Sub

    Private Sub chkprn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkprn.CheckedChanged
        panprn.Enabled = chkprn.Checked
    End Sub

    Private Sub btntest_Open_Cash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntest_Open_Cash.Click
        ' This tests the combo values currently on screen, not the saved globals, so it works
        ' before Save.
        Mdl_硬件接口.OPEN_CASH(cmbqx_port.Text, cmbqx_open_command.Text)
    End Sub

    Private Sub btnprn_page_free_prnset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn_page_free_prnset.Click
        Dim Fprm As New frmset_prn
        ' The third argument is False, while the test-print button passes True; this form creates
        ' the print form and closes it without showing it.
        Fprm.Prn_Set_LS(LOC_Str_PrnFile_ls, False, False)
        Fprm.Close()
    End Sub

    Private Sub btntest_Prn_Ls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntest_Prn_Ls.Click
        Dim Fprm As New frmset_prn
        Fprm.Prn_Set_LS(LOC_Str_PrnFile_ls, False, True)
        Fprm.Close()
    End Sub

    Private Sub btnprn_page_free_2prnset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn_page_free_2prnset.Click
        Dim Fprm As New frmset_prn
        ' Same as the first printer's setup button, but for the second receipt's layout file
        ' through Prn_Set_2LS.
        Fprm.Prn_Set_2LS(LOC_Str_PrnFile_2ls, False, False)
        Fprm.Close()

    End Sub

    Private Sub btntest_Prn_2Ls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntest_Prn_2Ls.Click
        Dim Fprm As New frmset_prn
        Fprm.Prn_Set_2LS(LOC_Str_PrnFile_2ls, False, True) '进行打印测试
        Fprm.Close()
    End Sub

    Private Sub btntest_disp_kx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntest_disp_kx.Click
        ' A fixed sample item goes to the display, which is then closed; no port or type from this
        ' form is passed.
        Mdl_硬件接口.Pd_Disp("商品", "测试", 8.8D, 18.8D, 0D)
        Mdl_硬件接口.Pd_close()
    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' This runs after InitializeComponent so the form exists when its icon is set.
        MyProg.Mdl_公共子程序.SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    Private Sub chk2prn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk2prn.CheckedChanged
        pan2ls.Visible = chk2prn.Checked
    End Sub

    ''' <summary>
    ''' Examples: with OptAll it returns "::所有商品::"; with Optsplb and rows A and B it returns
    ''' "::A::B::"; with neither option it returns "::". That last value is not "" on reload, so the
    ''' load handler checks Optsplb with an empty grid.
    ''' </summary>
    Private Function Creat_Splb_String() As String
        Dim str As String = "::"
        If Me.OptAll.Checked = True Then
            str &= "所有商品::"
        ElseIf Me.Optsplb.Checked = True Then
            For Each dr As System.Windows.Forms.DataGridViewRow In Me.dgv.Rows
                str &= dr.Cells("商品类别").Value.ToString & "::"
            Next
        End If
        Return str
    End Function

    ''' <summary>
    ''' It builds a one-column 商品类别 table with no SQL reader and hands it to the grid helper. It
    ''' also forces OptAll on, which is why the load handler sets Optsplb only after calling it.
    ''' </summary>
    Private Sub Fill_All_Splb()
        Dim GRD As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV
        Dim dt As New System.Data.DataTable
        dt.Columns.Add("商品类别", GetType(String))
        Try
            Me.dgv.DataSource = Nothing
            GRD.T_Add_NO = False
            GRD.T_Dgv = Me.dgv
            GRD.T_Dt = dt
            GRD.T_RowHeadersVisible = False
            GRD.T_SQLreader = Nothing
            GRD.T_Sumcol_hjcols = {}
            GRD.T_Sumcol_Text = ""
            ' The name is the form name and the grid name joined by a dot.
            GRD.T_table_Name = Me.Name + "." + Me.dgv.Name
            GRD.OC_Dt_To_Dgv()
            Me.OptAll.Checked = True
            ' This assumes binding produced at least one column; a failure lands in the Catch
            ' below.
            Me.dgv.Columns(0).Width = 180
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub btnsale_selectsplb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsale_selectsplb.Click

        ' Optsplb is checked even if the dialog is later cancelled.
        Me.Optsplb.Checked = True
        Dim F As frmlb
        Dim select_node() As String = Nothing
        Dim i As Integer = -1
        ' The current grid rows are collected so the dialog can show them as already selected;
        ' with no rows, select_node stays Nothing.
        For Each dr As System.Windows.Forms.DataGridViewRow In Me.dgv.Rows
            i += 1
            ' The array grows by one slot for each row, keeping earlier entries.
            ReDim Preserve select_node(i)
            select_node(i) = dr.Cells("商品类别").Value.ToString
        Next
        F = New frmlb
        If Not ((Not F Is Nothing) AndAlso (Not F.IsDisposed)) Then
            Exit Sub
        End If

        F.Set_Item_Type = "商品"
        F.Allow_Edit = False
        F.allow_mult_select_flag = True   '允许多选
        F.Set_node_select_state(select_node)
        If F.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim dt As System.Data.DataTable = New System.Data.DataTable
            dt = Me.dgv.DataSource
            ' On OK, the grid is rebuilt from scratch, so categories unselected in the dialog drop
            ' out.
            dt.Rows.Clear()
            For i = 0 To F.select_nodes.GetUpperBound(0)
                Dim dr As System.Data.DataRow = dt.NewRow
                ' Only the first element of each selected node's path is stored as the category.
                dr("商品类别") = F.select_nodes(i).node_path(0)
                dt.Rows.Add(dr)
            Next
            Me.dgv.DataSource = dt
        End If
    End Sub

    ''' <summary>
    ''' Both the first and second printer's setup buttons open the same print form modelessly, with
    ''' no layout file loaded.
    ''' </summary>
    Private Sub btnls_prn_set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnls_prn_set.Click, btn2ls_prn_set.Click
        Dim frm As frmset_prn = New frmset_prn
        frm.Show()
    End Sub
End Class
