' Implements the right-click menu of a product barcode entry control. Entry-option items are
' toggled and persisted through write_gsxx_simp_para, and the panel layout and height are
' recomputed by Set_Windows_Heigh. Import items ask Mdl_导入数据 to load products from a temporary
' save, a text file, an Excel file, a filtered selection or another document. On success each
' handler passes the IN_ arrays to Mult_Sp_RetInputVal, clears the barcode box and calls
' End_in_OnMouseClick. Option Compare Text makes every string test here, such as SetMe.Text =
' "要求录入", ignore case.
Option Compare Text
Imports System.Windows.Forms
Imports WindowsApplication1.MyInData
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal.Mdl_全局常量
'商品条形码输入控件
Partial Public Class UC_input_key
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub Event_LostRetBkidEventHandler()   '失去焦点通知事件、并返回已找到的bkid

#Region "右键菜单"
    ''' <summary>
    ''' Both remark items share this handler, and the clicked sender decides the mode. The setting
    ''' is persisted only for wholesale and purchase document types; other types change visibility
    ''' for this session only. Panrow2 is shown here, but Set_Windows_Heigh then sets its visibility
    ''' to match Panspbz.
    ''' </summary>
    Private Sub 商品备注ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品备注要求录入ToolStripMenuItem.Click, 商品备注不录入ToolStripMenuItem.Click
        Menu_bz_Select()
        Dim SetMe As ToolStripMenuItem = sender
        SetMe.Checked = True
        If SetMe.Text = "要求录入" Then
            Panrow2.Visible = True
            Panspbz.Visible = True
        Else
            Panspbz.Visible = False
        End If
        Select Case DjType
            Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                ' Stores 1 when remarks are required and 0 otherwise, so the saved parameter is
                ' "1" or "0".
                Loc_int_input_bz_pfd = CInt(IIf(SetMe.Text = "要求录入", 1, 0))
                write_gsxx_simp_para("单据录入商品_批发单_录入备注", Loc_int_input_bz_pfd.ToString)
            Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                Loc_int_input_bz_jhd = CInt(IIf(SetMe.Text = "要求录入", 1, 0))
                write_gsxx_simp_para("单据录入商品_进货单_录入备注", Loc_int_input_bz_jhd.ToString)
        End Select
        '重新设置窗口大小        
        Set_Windows_Heigh()
    End Sub
    ''' <summary>
    ''' Clears both remark items so that only the item the caller checks next stays checked, making
    ''' the pair act like radio buttons.
    ''' </summary>
    Private Sub Menu_bz_Select()
        商品备注要求录入ToolStripMenuItem.Checked = False
        商品备注不录入ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Bale-number entry is persisted only for wholesale document types. The height is recomputed
    ''' afterwards, which also updates the autoenter label, since that label depends on
    ''' Panbzbh.Visible.
    ''' </summary>
    Private Sub 包号ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包号要求录入ToolStripMenuItem.Click, 包号不录入ToolStripMenuItem.Click
        Menu_bzbh_Select()
        Dim SetMe As ToolStripMenuItem = sender
        SetMe.Checked = True
        If SetMe.Text = "要求录入" Then
            Panbzbh.Visible = True
        Else
            Panbzbh.Visible = False
        End If
        Select Case DjType
            Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                Loc_int_input_bzbh_pfd = CInt(IIf(SetMe.Text = "要求录入", 1, 0))
                write_gsxx_simp_para("单据录入商品_批发单_录入包号", Loc_int_input_bzbh_pfd.ToString)
        End Select
        Set_Windows_Heigh()
    End Sub
    ''' <summary>
    ''' Unchecks both bale-number items before the handler checks the clicked one.
    ''' </summary>
    Private Sub Menu_bzbh_Select()
        包号要求录入ToolStripMenuItem.Checked = False
        包号不录入ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Only the checked state records the duplicate-product mode. Nothing is persisted here, so
    ''' callers restore it through Set_SampSp_Proc_Mode.
    ''' </summary>
    Private Sub 相同商品的处理ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增一行ToolStripMenuItem.Click, 数量累加在相同商品上ToolStripMenuItem.Click, 用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Click, 跳过相同的商品不添加商品ToolStripMenuItem.Click, 进行提示并选择处理方式ToolStripMenuItem.Click
        Menu_SampSp_Select()
        Dim SetMe As ToolStripMenuItem = sender
        SetMe.Checked = True
        Set_Windows_Heigh()
    End Sub
    ''' <summary>
    ''' Maps a numeric mode to its menu item and replays the click. For example, M = 2 checks the
    ''' overwrite-quantity item. Values other than 1, 2, 3, 4 and 6 do nothing and leave the
    ''' previous item checked.
    ''' </summary>
    Public Sub Set_SampSp_Proc_Mode(ByVal M As Integer)
        Dim EE As New System.EventArgs
        Select Case M
            Case 3 : 相同商品的处理ToolStripMenuItem1_Click(新增一行ToolStripMenuItem, EE)
            Case 1 : 相同商品的处理ToolStripMenuItem1_Click(数量累加在相同商品上ToolStripMenuItem, EE)
            Case 2 : 相同商品的处理ToolStripMenuItem1_Click(用新录入的数量覆盖相同商品的数量ToolStripMenuItem, EE)
            Case 6 : 相同商品的处理ToolStripMenuItem1_Click(进行提示并选择处理方式ToolStripMenuItem, EE)
            Case 4 : 相同商品的处理ToolStripMenuItem1_Click(跳过相同的商品不添加商品ToolStripMenuItem, EE)
        End Select
    End Sub
    ''' <summary>
    ''' Unchecks all five duplicate-product items so that exactly one is checked after a click.
    ''' </summary>
    Private Sub Menu_SampSp_Select()
        进行提示并选择处理方式ToolStripMenuItem.Checked = False
        新增一行ToolStripMenuItem.Checked = False
        数量累加在相同商品上ToolStripMenuItem.Checked = False
        用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Checked = False
        跳过相同的商品不添加商品ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Panrow2 always follows Panspbz, and the final height is row1 plus the product-info row, plus
    ''' row2 only when remarks are shown. With heights 30, 40 and 25 this gives 95 with remarks and
    ''' 70 without.
    ''' </summary>
    Private Sub Set_Windows_Heigh()
        Me.Height = Panrow1.Height + Panrowspxx.Height + Panrow2.Height
        Dim NewHeigh As Decimal
        Dim Spbz_show As Boolean = False
        If Panspbz.Visible = True Then Spbz_show = True
        Panrow2.Visible = Spbz_show
        NewHeigh = Panrow1.Height + Panrowspxx.Height
        If Panrow2.Visible = True Then
            NewHeigh += Panrow2.Height
        End If
        Me.Height = NewHeigh
        ' The autoenter label names the last box before Enter adds the product. It names the bale
        ' number if shown, else the discount if its panel is visible and the box is enabled, else
        ' the quantity.
        If Panbzbh.Visible Then
            autoenterToolStripMenuItem.Text = "包号输入,回车,自动增加商品（无需点击增加按钮）"
        ElseIf PanZk.Visible And txtzk.Enabled Then
            autoenterToolStripMenuItem.Text = "折扣输入,回车,自动增加商品（无需点击增加按钮）"
        Else
            autoenterToolStripMenuItem.Text = "数量输入,回车,自动增加商品（无需点击增加按钮）"
        End If
    End Sub
    ''' <summary>
    ''' Opens the add-product window with fixed arguments; no result is read back into this control.
    ''' </summary>
    Private Sub 添加新商品档案ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 添加新商品档案ToolStripMenuItem.Click
        SP.OPEN_window_SP_Add(False, "", False)
    End Sub
#End Region

#Region "无导入文件"

    ''' <summary>
    ''' The DjType parameter shadows the control's own DjType field. This is the only import path
    ''' that checks IN_ZK for Nothing, treating a missing discount array as no discounts.
    ''' </summary>
    Public Sub Read_Temp_Save(ByVal DjType As String)
        If Mdl_导入数据.Temp_DJ_read(DjType) = True Then
            Dim NewZk As Boolean = True
            If IN_ZK Is Nothing Then
                NewZk = False
            Else
                ' A first discount equal to Con_NotVal means no discounts were supplied, so the
                ' discount flag is False.
                NewZk = IIf(IN_ZK(0) = Con_NotVal, False, True)
            End If
            ' The "bkid" key passes Nothing for barcodes, so rows are matched by product id only.
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, NewZk, IN_ZK)
            txtbhtm.Text = ""
            txtbhtm.Focus()
            ' Clearing txtbhtm also fires TxtSpbh_TextChanged, which blanks the product info
            ' labels.
            End_in_OnMouseClick()
        End If
    End Sub
    Private Sub 从txt文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从txt文件导入ToolStripMenuItem.Click
        Read_txt_In(DjType, "")
    End Sub
    ''' <summary>
    ''' Text imports are keyed by "条形码" and pass IN_Txm, so rows are matched by barcode rather than
    ''' by id. The menu handler passes an empty file name.
    ''' </summary>
    Private Sub Read_txt_In(ByVal DjType As String, ByVal ReadFileName As String)
        If Mdl_导入数据.InData_From_Txtfile(DjType, ReadFileName) = True Then
            Mult_Sp_RetInputVal("条形码", IN_bkid, IN_Txm, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If
    End Sub
#End Region

#Region "Excel导入"
    Private Sub 从Excel文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从Excel文件导入ToolStripMenuItem.Click
        ' Excel import uses the same barcode-keyed call as the text import.
        If Mdl_导入数据.InData_From_Xlsfile(DjType) = True Then
            Mult_Sp_RetInputVal("条形码", IN_bkid, IN_Txm, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If
    End Sub
#End Region
#Region "按条件筛选导入商品"
    Private Sub 按条件筛选导入商品ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 按条件筛选导入商品ToolStripMenuItem.Click
        ' The filtered selection is given CkName along with the document type, and its results are
        ' matched by bkid.
        If Mdl_导入数据.InData_From_SelectDoc(DjType, CkName) = True Then
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            txtbhtm.Focus()
            End_in_OnMouseClick()
        End If
    End Sub
#End Region

#Region "从单据导入"
    ''' <summary>
    ''' Each document import below passes a fixed source type to InData_From_Djbh and then feeds the
    ''' results in by bkid.
    ''' </summary>
    Private Sub 从进货单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从进货单导入ToolStripMenuItem.Click
        If Mdl_导入数据.InData_From_Djbh(YwDj_Type.Jh_zsd) = True Then
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If

    End Sub

    Private Sub 从批发单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从批发单导入ToolStripMenuItem.Click
        If Mdl_导入数据.InData_From_Djbh(YwDj_Type.Pf_zsd) = True Then
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If
    End Sub
    Private Sub 从盘点单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从盘点单导入ToolStripMenuItem.Click
        If Mdl_导入数据.InData_From_Djbh(YwDj_Type.Pd_zsd) = True Then
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If

    End Sub
    Private Sub 从转仓单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从转仓单导入ToolStripMenuItem.Click
        If Mdl_导入数据.InData_From_Djbh(YwDj_Type.Zc_zsd) = True Then
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If

    End Sub
    Private Sub 从报损单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从报损单导入ToolStripMenuItem.Click
        If Mdl_导入数据.InData_From_Djbh(YwDj_Type.Bs_zsd) = True Then
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If
    End Sub
    ''' <summary>
    ''' Pre-order imports always pass False for the discount flag, whatever IN_ZK holds.
    ''' </summary>
    Private Sub 从图书预订单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从图书预订单导入ToolStripMenuItem.Click
        If Mdl_导入数据.InData_From_Djbh(YwDj_Type.Sjyd) = True Then
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, False, IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If
    End Sub
    Private Sub 从报溢单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从报溢单导入ToolStripMenuItem.Click
        If Mdl_导入数据.InData_From_Djbh(YwDj_Type.By_zsd) = True Then
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If
    End Sub
    Private Sub 从调拨单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从调拨单导入ToolStripMenuItem.Click
        If Mdl_导入数据.InData_From_Djbh(YwDj_Type.Db_zsd) = True Then
            Mult_Sp_RetInputVal("bkid", IN_bkid, Nothing, IN_SL, IIf(IN_ZK(0) = Con_NotVal, False, True), IN_ZK)
            txtbhtm.Text = ""
            End_in_OnMouseClick()
        End If

    End Sub
#End Region

#Region "Sl,Zk验证"
    ' Windows validates the box being left, and on closing the window the focused one; Mono's
    ' Form.WmClose validates every box (ValidateChildren), also the empty ones of a window opened
    ' only to audit a document. So under Mono only a focused box is checked, as on Windows (where a
    ' box left by a mouse click has already lost the focus when it is validated).
    Private Sub Txtsl_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtsl.Validated
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not CType(sender, TextBox).Focused Then Exit Sub
        ' A value that fails the decimal check pulls the focus back, so the user cannot leave the
        ' quantity box until it parses.
        If Check_TextBox_To_Decimal(sender) = False Then CType(sender, TextBox).Focus()
    End Sub
    Private Sub Txtzk_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtzk.Validated
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not CType(sender, TextBox).Focused Then Exit Sub
        ' In unit-price mode the box holds a price and is checked as a decimal; otherwise it is
        ' checked as a discount by Check_TextBox_To_ZK.
        If 折扣录入方式单价方式ToolStripMenuItem.Checked = True Then
            If Check_TextBox_To_Decimal(sender) = False Then CType(sender, TextBox).Focus()
        Else
            If Check_TextBox_To_ZK(sender) = False Then CType(sender, TextBox).Focus()
        End If
    End Sub
#End Region

    Private Sub 查看商品ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看商品ToolStripMenuItem.Click
        ' Zero means no product has been found yet, so there is nothing to show.
        If Already_Find_bkid = 0 Then
            Exit Sub
        End If
        SP.OPEN_window_SP_Look(Already_Find_bkid)
    End Sub

    Private Sub TxtSpbh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbhtm.TextChanged
        ' Emptying the barcode box clears all product info labels, so stale details from the last
        ' lookup are not shown.
        If txtbhtm.Text = "" Then
            lbspxx.Text = ""
            lbtxm.Text = ""
            lbmc.Text = ""
            lbdj.Text = ""
            lbkc.Text = ""
            lbjhzk.Text = ""
            lbzhjh.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Only toggles the check mark; unlike the other options, this one is not persisted here.
    ''' </summary>
    Private Sub 显示进货折扣ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示进货折扣ToolStripMenuItem.Click
        显示进货折扣ToolStripMenuItem.Checked = Not 显示进货折扣ToolStripMenuItem.Checked
    End Sub

    Private Sub 预订商品到货提醒ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 预订商品到货提醒ToolStripMenuItem.Click
        预订商品到货提醒ToolStripMenuItem.Checked = Not 预订商品到货提醒ToolStripMenuItem.Checked
        ' Saved as 1 when arrival reminders are on and 0 when off.
        Loc_int_input_jh_sjyd_tx = IIf(预订商品到货提醒ToolStripMenuItem.Checked = True, 1, 0)
        write_gsxx_simp_para("单据录入商品_进货单_预订商品到货提醒", Loc_int_input_jh_sjyd_tx)
    End Sub

    Private Sub autoenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autoenterToolStripMenuItem.Click
        autoenterToolStripMenuItem.Checked = Not autoenterToolStripMenuItem.Checked
        ' The parameter key is the variable's own name, with 1 for on and 0 for off.
        LOC_int_uc_input_key_autoenter = IIf(autoenterToolStripMenuItem.Checked, 1, 0)
        write_gsxx_simp_para("LOC_int_uc_input_key_autoenter", LOC_int_uc_input_key_autoenter.ToString)
    End Sub

    Private Sub 清空录入内容ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 清空录入内容ToolStripMenuItem.Click
        清空录入内容ToolStripMenuItem.Checked = True
        保留录入的文本内容ToolStripMenuItem.Checked = False
        ' Clearing the text maps to 0, the opposite of the "keep text" item, and both items write
        ' the same key.
        Loc_int_input_text_no_find_save_text = IIf(清空录入内容ToolStripMenuItem.Checked, 0, 1)
        write_gsxx_simp_para("Loc_int_input_text_no_find_save_text", Loc_int_input_text_no_find_save_text.ToString)
    End Sub

    Private Sub 保留录入的文本内容ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保留录入的文本内容ToolStripMenuItem.Click
        清空录入内容ToolStripMenuItem.Checked = False
        保留录入的文本内容ToolStripMenuItem.Checked = True
        ' Keeping the entered text maps to 1. Checking this item and unchecking the other keeps
        ' the pair mutually exclusive.
        Loc_int_input_text_no_find_save_text = IIf(保留录入的文本内容ToolStripMenuItem.Checked, 1, 0)
        write_gsxx_simp_para("Loc_int_input_text_no_find_save_text", Loc_int_input_text_no_find_save_text.ToString)
    End Sub
End Class
