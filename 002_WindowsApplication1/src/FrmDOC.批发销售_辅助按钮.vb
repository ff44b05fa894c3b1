' Gives the product record form its helper buttons and menu items: a quick wholesale sale of the
' current product, switching how new products are entered, picking unit and edition values,
' showing location info, choosing a linked product, printing price labels, opening sales and
' purchase history reports, and adding a barcode check digit. The sale and location handlers first
' make sure the product has a saved id, saving it through Save_Add when needed. The new id is
' written back to LbSou_bkid, so later clicks skip the save prompt. Option Compare Text makes the
' string comparisons below case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports WindowsApplication1.WindowsApplication1
Imports System.Management
Imports NPOI.HSSF.UserModel
Imports System.Data.OleDb
Imports NPOI.HPSF
Imports NPOI.POIFS.FileSystem
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.Record
Partial Public Class FrmDOC
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "


#End Region

    Private Sub btnpfxs_Click(sender As System.Object, e As System.EventArgs) Handles btnpfxs.Click


        pfxs()
    End Sub

    ''' <summary>
    ''' Steps run in order: get a product id, ask for a quantity, open a new wholesale window, then
    ''' pass the product to that window through the shared import module. Any cancel or failure
    ''' along the way ends the method without opening or filling a window.
    ''' </summary>
    Private Sub pfxs()
        Dim Loc_bkid As Int64 = 0
        '1.0  非保存条码，先保存
        If LbSou_bkid.Text = "" Or LbSou_bkid.Text = "0" Then
            If MessageBox.Show("当前商品【" & TxtTxm.Text & "】还没有保存，是否要保存为新商品？", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Save_Add returns 0 when the save does not happen, and the method stops there.
            Loc_bkid = Me.Save_Add(False, False)
            If Loc_bkid = 0 Then Exit Sub
            LbSou_bkid.Text = Loc_bkid.ToString
        Else
            ' If the label holds non-numeric text, Loc_bkid stays 0 and the sale goes ahead with
            ' that id.
            If IsNumeric(LbSou_bkid.Text) Then
                Loc_bkid = LbSou_bkid.Text
            End If
        End If

        ''2.0 输入销售数量
        Dim Loc_xsqty As Decimal = -1
        Dim Loc_str As String = ""
        ' The prompt defaults to 1. Cancel or an empty box returns "", which ends the sale. An
        ' entry such as "2.5" passes IsNumeric and becomes 2.5D.
        Loc_str = InputBox("销售数量", "数量", 1)
        If Loc_str = "" Then
            Exit Sub
        Else
            If Not IsNumeric(Loc_str) Then
                MessageBox.Show("数量要求录入数字格式！")
                Exit Sub
            End If
            Loc_xsqty = CDec(Loc_str)
        End If

        ''3.0 新建批发窗口及付款窗口
        Dim frmcx As frmpf

        ' Nothing here means no window was created, so nothing is written.
        frmcx = Creat_New_Windows_pf_xs("")
        If frmcx Is Nothing Then Exit Sub

        '4.0 写入商品
        MyInData.Mdl_导入数据.IN_Rec_num = 0
        MyInData.Mdl_导入数据.IN_bkid = {Loc_bkid}
        MyInData.Mdl_导入数据.IN_SL = {Loc_xsqty}
        MyInData.Mdl_导入数据.IN_DJ = {0D}
        MyInData.Mdl_导入数据.IN_ZK = {1D}
        MyInData.Mdl_导入数据.IN_Sou_Text = {Loc_bkid.ToString}
        frmcx.IN_Add_SP(False, True)


    End Sub

    Private Sub mnudoc_yw_newadd_simp_Click(sender As System.Object, e As System.EventArgs) Handles mnudoc_yw_newadd_simp.Click

        ' The mode is only switched and stored ("1") when it is not already simple, so clicking
        ' the checked item again does nothing. The two menu checks are kept mutually exclusive.
        If LOC_Int_Doc_Yw_NewAdd_Simp = 0 Then
            MessageBox.Show("在下次提示新增商品时,会以简洁的方式进行录入!")
            LOC_Int_Doc_Yw_NewAdd_Simp = 1
            mnudoc_yw_newadd_all.Checked = False
            mnudoc_yw_newadd_simp.Checked = True
            write_gsxx_simp_para("业务窗口新增商品简洁方式", LOC_Int_Doc_Yw_NewAdd_Simp.ToString)
        End If

    End Sub

    Private Sub mnudoc_yw_newadd_all_Click(sender As System.Object, e As System.EventArgs) Handles mnudoc_yw_newadd_all.Click
        ' Mirror of the simple-mode handler: it switches to full entry, stores "0" and flips both
        ' checks.
        If LOC_Int_Doc_Yw_NewAdd_Simp = 1 Then
            MessageBox.Show("在下次提示新增商品时,会以完整档案录入窗口的方式进行录入!")
            LOC_Int_Doc_Yw_NewAdd_Simp = 0
            mnudoc_yw_newadd_all.Checked = True
            mnudoc_yw_newadd_simp.Checked = False
            write_gsxx_simp_para("业务窗口新增商品简洁方式", LOC_Int_Doc_Yw_NewAdd_Simp.ToString)
        End If
    End Sub

    Private Sub btnSet_doc_yw_newadd_mode_Click(sender As System.Object, e As System.EventArgs) Handles btnSet_doc_yw_newadd_mode.Click
        ' The mode menu opens at the current cursor position in screen coordinates.
        ContextMenuStrip_doc_yw_newadd.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub btnselectdw_Click(sender As System.Object, e As System.EventArgs) Handles btnselectdw.Click
        ' An empty result means nothing was chosen, and the combo keeps its current text.
        Dim d As String = Mdl_公共子程序.Select_info("商品单位")
        If d <> "" Then CmbDw.Text = d
    End Sub

    Private Sub btnselectbc_Click(sender As System.Object, e As System.EventArgs) Handles btnselectbc.Click
        Dim d As String = Mdl_公共子程序.Select_info("商品版次")
        If d <> "" Then cmbbc.Text = d
    End Sub

    Private Sub btnkwinfo_Click(sender As System.Object, e As System.EventArgs) Handles btnkwinfo.Click
        ' Uses the same save-first sequence as pfxs, then shows location info for the resulting
        ' id.
        Dim Loc_bkid As Int64 = 0
        '1.0  非保存条码，先保存
        If LbSou_bkid.Text = "" Or LbSou_bkid.Text = "0" Then
            If MessageBox.Show("当前商品【" & TxtTxm.Text & "】还没有保存，是否要保存为新商品？", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Loc_bkid = Me.Save_Add(False, False)
            If Loc_bkid = 0 Then Exit Sub
            LbSou_bkid.Text = Loc_bkid.ToString
        Else
            If IsNumeric(LbSou_bkid.Text) Then
                Loc_bkid = LbSou_bkid.Text
            End If
        End If
        class_kw.disp_doc_kw(Loc_bkid)
    End Sub

    ''' <summary>
    ''' Opens the finder in single-select mode. When a barcode is typed, the list is prefiltered
    ''' with a LIKE match. Quotes are doubled first, so ab'c becomes '%ab''c%'. The first selected
    ''' row fills the name, id and barcode fields.
    ''' </summary>
    Private Sub BtnSelect_spbh_1_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelect_spbh_1.Click
        Dim frm_inq As frmDoc_Find
        Try
            frm_inq = New frmDoc_Find
            If frm_inq Is Nothing OrElse frm_inq.IsDisposed Then Exit Sub

            frm_inq.Set_Window_Work_State("单选")
            frm_inq.PanTv.Visible = True
            If TxtKczxtxm.Text <> "" Then
                frm_inq.UC_find_windows_sp1.Txttxm.Text = TxtKczxtxm.Text
                frm_inq.Set_Window_Findsql("bookinfo.[条形码] like '%" & TxtKczxtxm.Text.Replace("'", "''") & "%'", False)
            End If
            frm_inq.WindowState = FormWindowState.Normal
            If frm_inq.ShowDialog = Windows.Forms.DialogResult.OK Then
                lbkczxspmc.Text = frm_inq.Select_SP_spmc2(0)
                lbkczxbkid.Text = frm_inq.Select_SP_2(0)
                TxtKczxtxm.Text = frm_inq.Select_SP_txm2(0)
            End If
            frm_inq.Dispose()
        Catch ex As Exception

        Finally
            TxtTxm.Focus()
        End Try
    End Sub

    Private Sub btnkczx_cls_bkid_Click(sender As System.Object, e As System.EventArgs) Handles btnkczx_cls_bkid.Click
        ' Resets the linked-product selection and sets the quantity back to 1.
        TxtXzsl.Text = "1"
        lbkczxspmc.Text = ""
        lbkczxbkid.Text = ""
        TxtKczxtxm.Text = ""
    End Sub

    Private Sub Btnczreadme_Click(sender As System.Object, e As System.EventArgs) Handles Btnczreadme.Click
        Mdl_公共子程序.Show_Help("拆借说明")
    End Sub

    Private Sub btnprnbjq_Click(sender As System.Object, e As System.EventArgs) Handles btnprnbjq.Click

        ' The label text is converted to a long. A result of 0 means no product is saved or
        ' loaded.
        Dim loc_bkid As Int64 = Mdl_公共子程序.OC_DbFiledVal_Ret_LongVal(LbSou_bkid.Text)
        If loc_bkid = 0 Then
            MessageBox.Show("请先增加此商品, 或是调取一个商品信息!")
            Exit Sub
        End If

        Dim frm_spjg As frmDOC_Tool
        frm_spjg = New frmDOC_Tool("打印标价签")
        If frm_spjg Is Nothing OrElse frm_spjg.IsDisposed Then Exit Sub
        ' The tool form is shown modelessly before rows are added. It receives a one-element id
        ' array.
        frm_spjg.Show()

        Dim loc_para1() As Int64 = {loc_bkid}
        frm_spjg.批量增加行(loc_para1, Nothing)
    End Sub

    Private Sub 条码自动创建规则_Click(sender As System.Object, e As System.EventArgs) Handles 条码自动创建规则.Click
        Dim frm As frmset_sp_auto_creat_spbh = New frmset_sp_auto_creat_spbh
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnhistory_pf_more_Click(sender As System.Object, e As System.EventArgs) Handles btnhistory_pf_more.Click
        ' Both history reports are keyed by the barcode text, so an empty box stops here.
        If TxtTxm.Text = "" Then
            MessageBox.Show("请先录入条形码!")
            Exit Sub
        End If
        Dim frmsearch As frmreport_spxsmxb = New frmreport_spxsmxb
        If frmsearch Is Nothing OrElse frmsearch.IsDisposed Then Exit Sub
        frmsearch.Show()
        frmsearch.doc_history_pf_more(TxtTxm.Text)
    End Sub

    Private Sub btnhistory_jh_more_Click(sender As System.Object, e As System.EventArgs) Handles btnhistory_jh_more.Click
        If TxtTxm.Text = "" Then
            MessageBox.Show("请先录入条形码!")
            Exit Sub
        End If
        Dim frmsearch As frmreport_spcgmxb = New frmreport_spcgmxb
        If frmsearch Is Nothing OrElse frmsearch.IsDisposed Then Exit Sub
        frmsearch.Show()
        frmsearch.doc_history_pf_more(TxtTxm.Text)
    End Sub

    Private Sub 将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Click
        ' Only spaces are trimmed. The computed check digit is appended to the trimmed code, so 12
        ' entered digits become 13 characters.
        Dim loc_jym13 As String = cmp_txm_12_to_13jym(TxtTxm.Text.Trim(" "c))
        Me.TxtTxm.Text = Me.TxtTxm.Text.Trim(" "c) & loc_jym13
    End Sub
End Class
