Option Compare Text

'商品档案: 各价格表格的装入、价格折扣互算、表格单元的检查(与 frmdoc_yw_newadd 相同的算法)
Partial Class FrmDOC

    '把结果表显示到表格中
    Private Sub Dt_To_Dgv(ByVal T As DataTable, ByVal G As DataGridView)
        ' Shared by every price and history grid below, so all of them get the same display
        ' settings.
        Dim Cld As New Class_SQLRD_DT_DGV
        Cld.T_SQLreader = Nothing
        Cld.T_Dt = T
        Cld.T_Dgv = G
        Cld.T_Add_NO = True
        Cld.T_RowHeadersVisible = False
        Cld.T_Sumcol_Text = ""
        Cld.T_Sumcol_hjcols = {}
        ' Form name plus grid name, for example "FrmDOC.DGVkhjg", gives each grid its own table
        ' name.
        Cld.T_table_Name = Me.Name & "." & G.Name
        Cld.OC_Dt_Add_No()
        Cld.OC_Dt_To_Dgv()
    End Sub

    '客户价格(记忆的批发折扣)
    Private Sub Load_Spxx_dgvkhjg(ByVal Bkid As Long)
        ' An inner join on the customer number, so remembered discounts whose customer is missing
        ' from 客户信息 are not listed. The ? is bound to Bkid.
        Dt_To_Dgv(MyProg.Get_CNmain_Dt("select b.[客户编号],c.[客户] as [客户名称],b.[折扣],b.[数量] as [客户购买数],b.[日期] as [最后发生日期] from [book批发折扣] b,[客户信息] c" &
                                       " where b.[客户编号]=c.[客户编号] and b.[bkid]=? order by b.[客户编号]", Bkid), DGVkhjg)
    End Sub

    '供应商价格(记忆的进货折扣)
    Private Sub Load_Spxx_dgvgysjg(ByVal Bkid As Long)
        ' Same shape as the customer grid, joined on supplier number, so discount rows with no
        ' matching supplier are left out.
        Dt_To_Dgv(MyProg.Get_CNmain_Dt("select b.[供应商编号],c.[供应商],b.[折扣],b.[数量] as [供应商采购数],b.[日期] as [最后发生日期] from [book进货折扣] b,[供应商信息] c" &
                                       " where b.[供应商编号]=c.[供应商编号] and b.[bkid]=? order by b.[供应商编号]", Bkid), DGVgysjg)
    End Sub

    '各会员类别的折扣: 每个会员类别一行，商品没有设定时取会员类别的折扣
    Private Sub Load_Spxx_dgvhylbzk(ByVal Bkid As Long)
        ' Starts with every member category and its default discount, so categories with no
        ' setting for this product still get a row.
        Dim T As DataTable = MyProg.Get_CNmain_Dt("select [类别名称] as [会员类别],[折扣] from [会员类别] order by [类别名称]")
        Dim Sp_Zk As DataTable = MyProg.Get_CNmain_Dt("select [会员类别],[折扣] from [book会员折扣] where [bkid]=?", Bkid)
        For Each R As DataRow In T.Rows
            For Each Z As DataRow In Sp_Zk.Rows
                ' Option Compare Text makes this name match case-insensitive. If the product has
                ' more than one row for a category, the last one wins.
                If Z("会员类别").ToString = R("会员类别").ToString Then R("折扣") = Z("折扣")
            Next
        Next
        Dt_To_Dgv(T, DGVhylbzk)
        DGVhylbzk.ReadOnly = False
        For Each C As DataGridViewColumn In DGVhylbzk.Columns
            ' Only the 折扣 column stays editable, for example 会员类别 is read-only.
            C.ReadOnly = (C.Name <> "折扣")
        Next
    End Sub

    '分店价格: 每个门店一行，没有设定的门店取商品的零售折扣与会员折扣，不生效
    Private Sub Load_Spxx_DGVStoreNamejg(ByVal Bkid As Long)
        Dim T As New DataTable
        T.Columns.Add("门店名称", GetType(String))
        T.Columns.Add("零售折扣", GetType(Decimal))
        T.Columns.Add("会员折扣", GetType(Decimal))
        T.Columns.Add("有效", GetType(Boolean))
        Dim Fd As DataTable = MyProg.Get_CNmain_Dt("select [门店名称],[零售折扣],[会员折扣],[有效] from [分店价格表] where [bkid]=?", Bkid)
        For Each StoreName As String In SysVal_Store_name
            ' Each store starts with the product's own retail and member discounts and 有效 = False,
            ' so a store with no saved row shows the defaults as not in effect.
            Dim R As DataRow = T.Rows.Add(StoreName, SP.Spxx.Lszk, SP.Spxx.Hyzk, False)
            For Each F As DataRow In Fd.Rows
                If F("门店名称").ToString = StoreName Then
                    ' Values from the database go through the conversion helpers before they reach
                    ' the typed Decimal and Boolean columns.
                    R("零售折扣") = MyProg.OC_DbFiledVal_Ret_DecimalVal(F("零售折扣"))
                    R("会员折扣") = MyProg.OC_DbFiledVal_Ret_DecimalVal(F("会员折扣"))
                    R("有效") = MyProg.OC_DbFiledVal_Ret_BooleanVal(F("有效"))
                End If
            Next
        Next
        Dt_To_Dgv(T, DGVStoreNamejg)
        DGVStoreNamejg.ReadOnly = False
        For Each C As DataGridViewColumn In DGVStoreNamejg.Columns
            ' Three columns stay editable: 零售折扣, 会员折扣 and 有效; the store name is read-only.
            C.ReadOnly = (C.Name <> "零售折扣" And C.Name <> "会员折扣" And C.Name <> "有效")
        Next
    End Sub

    '最近的进货记录(全部记录见 btnhistory_jh_more)
    Private Sub Load_Spxx_dgvhistory_jh(ByVal Bkid As Long)
        ' Newest first, at most 20 rows, and only documents whose 作废 flag equals YwDj_Zt.YXDJ.
        Dt_To_Dgv(MyProg.Get_CNmain_Dt("select top 20 a.[日期],a.[单据编号],c.[供应商],b.[数量],b.[单价],b.[折扣],b.[实洋] from [进货明细表] b,[进货总表] a,[供应商信息] c" &
                                       " where a.[单据编号]=b.[单据编号] and a.[供应商编号]=c.[供应商编号] and b.[bkid]=? and a.[作废]=? order by a.[日期] desc", Bkid, YwDj_Zt.YXDJ), dgvhistory_jh)
    End Sub

    '最近的批发记录(全部记录见 btnhistory_pf_more)
    Private Sub Load_Spxx_dgvhistory_pf(ByVal Bkid As Long)
        ' Same limit, order and document-state filter as the purchase history, taken from the
        ' wholesale tables.
        Dt_To_Dgv(MyProg.Get_CNmain_Dt("select top 20 a.[日期],a.[单据编号],c.[客户],b.[数量],b.[单价],b.[折扣],b.[实洋] from [批发明细表] b,[批发总表] a,[客户信息] c" &
                                       " where a.[单据编号]=b.[单据编号] and a.[客户编号]=c.[客户编号] and b.[bkid]=? and a.[作废]=? order by a.[日期] desc", Bkid, YwDj_Zt.YXDJ), dgvhistory_pf)
    End Sub

    ''' <summary>
    ''' 价格换算成相对单价的折扣，如 单价 20、零售价 16 得零售折扣 0.8000；单价为0时折扣为1，价格为0时折扣为0。
    ''' 单价改变时，各价格按各自的折扣重算。
    ''' </summary>
    Private Sub txtdj_Validated(sender As Object, e As EventArgs) Handles txtdj.Validated, txtjhdj.Validated, txtlsdj.Validated, txtpfdj1.Validated, txtpfdj2.Validated,
                                                                          txthydj.Validated, txtzdlsdj.Validated, txtzdpfdj.Validated
        Dim T As TextBox = CType(sender, TextBox)
        ' An invalid amount keeps focus in the box and stops, so no discount or price is
        ' recalculated.
        If MyProg.Check_TextBox_To_DjJe(T) = False Then T.Focus() : Exit Sub
        ' The base unit price is always read from txtdj, whichever box raised the event.
        Dim dj As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(txtdj.Text)
        If dj < 0 Then
            MessageBox.Show("单价不能小于0！")
            T.Focus()
            Exit Sub
        End If
        ' Changing the unit price rescales every price by its own discount: with discount 0.8 and
        ' a new unit price of 25, the price becomes 20.
        If T Is txtdj Then
            For Each P As TextBox() In Zk_Dj_Pairs()
                P(1).Text = (MyProg.OC_DbFiledVal_Ret_DecimalVal(P(0).Text) * dj).ToString(LOA_Str_dj_xsd)
            Next
            Exit Sub
        End If
        ' Any other price box turns into a discount relative to the unit price: 16 / 20 = 0.8. A
        ' price of 0 gives 0, and a unit price of 0 leaves the discount at 1.
        Dim New_dj As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(T.Text)
        Dim New_Zk As Decimal = 1
        If dj <> 0 Then New_Zk = New_dj / dj
        For Each P As TextBox() In Zk_Dj_Pairs()
            ' Only the discount paired with the edited price box is rewritten.
            If P(1) Is T Then P(0).Text = New_Zk.ToString(OC_format_ZK_Xsd)
        Next
    End Sub

    ''' <summary>
    ''' 折扣换算成价格: 价格 = 单价 × 折扣，如 0.85 × 40 = 34
    ''' </summary>
    Private Sub Txtlszk_Validated(sender As Object, e As EventArgs) Handles Txtlszk.Validated, txthyzk.Validated, Txtpfzk1.Validated, txtpfzk2.Validated, txtpfzk3.Validated,
                                                                            txtpfzk4.Validated, txtjhzk.Validated, txtzdpfzk.Validated, Txtzdlszk.Validated
        Dim T As TextBox = CType(sender, TextBox)
        ' An invalid discount keeps focus in the box and leaves the paired price as it is.
        If MyProg.Check_TextBox_To_ZK(T) = False Then T.Focus() : Exit Sub
        Dim dj As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(txtdj.Text)
        For Each P As TextBox() In Zk_Dj_Pairs()
            ' Only the price paired with the edited discount box changes, using the unit price
            ' from txtdj.
            If P(0) Is T Then P(1).Text = (dj * MyProg.OC_DbFiledVal_Ret_DecimalVal(T.Text)).ToString(LOA_Str_dj_xsd)
        Next
    End Sub

    '折扣框与对应的价格框
    Private Function Zk_Dj_Pairs() As TextBox()()
        ' Nine pairs; in each, index 0 is the discount box and index 1 the price box, and both
        ' Validated handlers rely on that order.
        Return {New TextBox() {Txtlszk, txtlsdj}, New TextBox() {Txtpfzk1, txtpfdj1}, New TextBox() {txtpfzk2, txtpfdj2}, New TextBox() {txtpfzk3, txtpfdj3},
                New TextBox() {txtpfzk4, txtpfdj4}, New TextBox() {txtjhzk, txtjhdj}, New TextBox() {txthyzk, txthydj}, New TextBox() {Txtzdlszk, txtzdlsdj},
                New TextBox() {txtzdpfzk, txtzdpfdj}}
    End Function

    '成本价、最后进货价
    Private Sub Txtcbj_Validated(sender As Object, e As EventArgs) Handles Txtcbj.Validated, txtzhjhj.Validated
        ' A failed check keeps focus in the same box; nothing else is recalculated.
        If MyProg.Check_TextBox_To_DjJe(sender) = False Then CType(sender, TextBox).Focus()
    End Sub

    '库存上限、库存下限、限购数量
    Private Sub Txtkcsx_Validated(sender As Object, e As EventArgs) Handles Txtkcsx.Validated, Txtkcxx.Validated, Txtxgsl.Validated
        ' These quantity boxes only need to hold a number; there is no price or discount link.
        If MyProg.Check_TextBox_To_Decimal(sender) = False Then CType(sender, TextBox).Focus()
    End Sub

    '提成点数
    Private Sub txttcds_Validated(sender As Object, e As EventArgs) Handles txttcds.Validated
        ' The commission points use the same check as a discount.
        If MyProg.Check_TextBox_To_ZK(txttcds) = False Then txttcds.Focus()
    End Sub

    '分店价格、会员类别折扣中的折扣要求是有效的折扣
    Private Sub DGVStoreNamejg_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DGVStoreNamejg.CellValidating, DGVhylbzk.CellValidating
        Dim G As DataGridView = CType(sender, DataGridView)
        ' A read-only grid has nothing to validate.
        If G.ReadOnly Then Exit Sub
        Select Case G.Columns(e.ColumnIndex).Name
            ' Only discount columns are checked; the store name and 有效 columns pass without
            ' checks.
            Case "零售折扣", "会员折扣", "折扣"
                ' Non-numeric text cancels the edit and keeps the user in the cell, so CDec below
                ' only ever sees numeric text.
                If Not IsNumeric(e.FormattedValue.ToString) Then
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    e.Cancel = True
                    Exit Sub
                End If
                ' The range rule lives in Check_Zk_validate_Flag; a False result cancels the edit
                ' without a message from this handler.
                If MyProg.Check_Zk_validate_Flag(CDec(e.FormattedValue.ToString)) = False Then e.Cancel = True
        End Select
    End Sub

    Private Sub BtnLb_GEt_Click(sender As Object, e As EventArgs) Handles BtnLb_GEt.Click
        Dim frm As New frmlb
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        ' The category picker opens with this form's Item_Type.
        frm.Set_Item_Type = Item_Type
        frm.Allow_Edit = False
        ' Only OK copies the chosen node's text; Cancel leaves CmbLb unchanged.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then CmbLb.Text = frm.Get_SelectNode_Text
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frm.Dispose()
    End Sub

    Private Sub Btnqtsx1_GEt_Click(sender As Object, e As EventArgs) Handles Btnqtsx1_GEt.Click
        Dim frm As New frmlb
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        ' The same picker is used with the fixed type "其它属性1" to fill cmbqtsx1.
        frm.Set_Item_Type = "其它属性1"
        frm.Allow_Edit = False
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then cmbqtsx1.Text = frm.Get_SelectNode_Text
        frm.Dispose()
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

End Class
