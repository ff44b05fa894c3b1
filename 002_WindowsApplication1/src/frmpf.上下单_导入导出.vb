Option Compare Text

'批发销售单: 销售历史、单据浏览、导入导出、利润与数量折扣的调整(与采购进货单 Frmjh 相同的做法)
Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 显示商品的批发销售历史(所有客户/当前客户，汇总/明细)
    ''' </summary>
    Private Sub Dgvxsjr_Load(ByVal bkid As Long, ByVal Reload_Flag As Boolean)
        If bkid = 0 Then Exit Sub
        If bkid = Cur_bkid And Reload_Flag = False Then Exit Sub
        Cur_bkid = bkid
        dgvxsjr.Visible = 显示销售历史ToolStripMenuItem.Checked
        If 显示销售历史ToolStripMenuItem.Checked = False Then Exit Sub
        ' The shared FROM/WHERE clause joins detail, header and customer rows. Its two
        ' placeholders take the bkid and YwDj_Zt.YXDJ, so only documents whose 作废 column holds
        ' that state are counted.
        Dim Where As String = " from [批发明细表] b,[批发总表] a,[客户信息] c where a.[单据编号]=b.[单据编号] and a.[客户编号]=c.[客户编号] and b.[bkid]=? and a.[作废]=?"
        Dim Vals As New List(Of Object) From {bkid, YwDj_Zt.YXDJ}
        ' Placeholders are filled by position. The customer condition is appended last, so its
        ' value must also be added last to Vals.
        If 销售历史_只显示当前客户ToolStripMenuItem.Checked Then Where &= " and a.[客户编号]=?" : Vals.Add(Uc_kh1.GetBh)
        Dim Sql As String
        ' Summary mode gives one row per customer with the sale count, quantity total, amount
        ' total and latest date, sorted by most recent sale. Detail mode lists every sale line,
        ' newest first.
        If 销售历史_汇总ToolStripMenuItem.Checked Then
            Sql = "select c.[客户],count(*) as [次数],sum(b.[数量]) as [数量],sum(b.[实洋]) as [实洋],max(a.[日期]) as [最后日期]" & Where & " group by c.[客户] order by max(a.[日期]) desc"
        Else
            Sql = "select a.[日期],a.[单据编号],c.[客户],b.[数量],b.[单价],b.[折扣],b.[折后单价],b.[实洋]" & Where & " order by a.[日期] desc"
        End If
        Dim Cld As New Class_SQLRD_DT_DGV
        Cld.T_SQLreader = Nothing
        Cld.T_Dt = MyProg.Get_CNmain_Dt(Sql, Vals.ToArray)
        Cld.T_Dgv = dgvxsjr
        Cld.T_Add_NO = True
        Cld.T_RowHeadersVisible = False
        Cld.T_Sumcol_Text = ""
        Cld.T_Sumcol_hjcols = {}
        Cld.T_table_Name = Me.Name & "." & dgvxsjr.Name
        ' The result fills dgvxsjr with row numbers, no row headers and no sum columns. Its layout
        ' is keyed by the form name plus the grid name.
        Cld.OC_Dt_To_Dgv()
    End Sub

    '点击表格行: 显示该商品的销售历史
    Private Sub DGV_Click(sender As Object, e As EventArgs) Handles DGV.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub
        ' The bkid cell goes through the conversion helper. A zero result makes Dgvxsjr_Load
        ' return at once. Passing False means clicking the same product again does not re-query.
        Dgvxsjr_Load(MyProg.OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value), False)
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then MyProg.proc_dgv_mouse_right(sender, e, MousePosition, "")
    End Sub

    Private Sub frmpf_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        dgvxsjr.Visible = 显示销售历史ToolStripMenuItem.Checked
        If UC_input_key1.Visible Then UC_input_key1.txtbhtm.Focus()
    End Sub

    '收款金额、去零金额改变后重算应收金额
    Private Sub txtysje_LostFocus(sender As Object, e As EventArgs) Handles txtysje.LostFocus, txtqlje.LostFocus
        Dim T As TextBox = CType(sender, TextBox)
        ' An emptied box is refilled with zero in the document amount format before validation.
        ' This way the recalculation never sees an empty string.
        If T.Text = "" Then T.Text = 0.ToString(LOA_Str_dj_xsd)
        If MyProg.Check_TextBox_To_DjJe(T) = False Then Exit Sub
        ' This call passes kind 0 with no row and zero old amounts. Chg_Zk, by contrast, passes
        ' kind 3 with the row and its previous values.
        JE_Row_Chg(0, Nothing, 0D, 0D, 0D, 0D)
    End Sub

    Private Sub btnFind_dj_Click(sender As Object, e As EventArgs) Handles btnFind_dj.Click
        Dim frm As New frmpf_find
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Show()
    End Sub

    Private Sub btnupdj_Click(sender As Object, e As EventArgs) Handles btnupdj.Click
        ' The strings "up" and "down" choose the direction to move from the current document
        ' number.
        Look_dj_UpORDown(YwDj_Type.Pf_zsd, Txtdjbh.Text, "up")
    End Sub

    Private Sub btnnextdj_Click(sender As Object, e As EventArgs) Handles btnnextdj.Click
        Look_dj_UpORDown(YwDj_Type.Pf_zsd, Txtdjbh.Text, "down")
    End Sub

    Private Sub 查看本单的结算记录ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 查看本单的结算记录ToolStripMenuItem.Click
        Look_Dj_Js_History(YwDj_Type.Pf_zsd, Txtdjbh.Text)
    End Sub

    ''' <summary>
    ''' 单据利润 = 合计实洋 - 合计成本(成本单价 × 数量)
    ''' </summary>
    Private Sub 查看单据利润ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 查看单据利润ToolStripMenuItem.Click
        Dim Xsje As Decimal = 0, Cbje As Decimal = 0
        ' The sums run over every grid row. For example, rows with 实洋 100 (cost price 6, qty 10)
        ' and 实洋 50 (cost price 4, qty 5) give amount 150, cost 80 and profit 70. Cmp_Mll receives
        ' the amount and the profit.
        For Each R As DataGridViewRow In DGV.Rows
            Xsje += MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("实洋").Value)
            Cbje += MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("成本单价").Value) * MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("数量").Value)
        Next
        MessageBox.Show("合计金额:" & Xsje.ToString(LOA_Str_dj_xsd) & vbCrLf & "合计成本:" & Cbje.ToString(LOA_Str_dj_xsd) & vbCrLf &
                        "单据利润:" & (Xsje - Cbje).ToString(LOA_Str_dj_xsd) & vbCrLf & "毛利率:" & MyProg.Cmp_Mll(Xsje, Xsje - Cbje).ToString("0.00%"), "单据利润")
    End Sub

    Private Sub 调整数量ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 调整数量ToolStripMenuItem.Click
        Dim frm As New Frminput_Chg_SL(YwDj_Type.Pf_zsd)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim Rows As New List(Of Integer)
        For Each R As DataGridViewRow In DGV.Rows
            ' A row is taken when its 选取 cell is ticked, or every row is taken when the all-rows
            ' option is checked.
            If frm.OptRow_All.Checked OrElse MyProg.OC_DbFiledVal_Ret_BooleanVal(R.Cells("选取").Value) Then Rows.Add(R.Index)
        Next
        ' With nothing ticked, only the current row is changed.
        If Rows.Count = 0 And DGV.CurrentRow IsNot Nothing Then Rows.Add(DGV.CurrentRow.Index)
        For Each r As Integer In Rows
            ' The entered quantity is parsed again for each row. Entering 2 on a quantity of 5
            ' gives 7 with the add option, 10 with multiply, and 2 otherwise.
            Dim New_Val As Decimal = CDec(frm.TxtSL.Text)
            If frm.OptSL_Add.Checked Then New_Val += DGV.Rows(r).Cells("数量").Value
            If frm.OptSL_x.Checked Then New_Val *= DGV.Rows(r).Cells("数量").Value
            ' A value at or above OC_Max_Val stops the loop. Rows already processed keep their new
            ' quantities, and the completion message is not shown.
            If New_Val >= MyVal.OC_Max_Val Then
                MessageBox.Show("录入的数量:【" & New_Val.ToString & "】值太大!")
                Exit Sub
            End If
            Replae_SL(r, New_Val)
        Next
        MessageBox.Show("已对 " & Rows.Count & " 行的商品做了数量修改。", "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    Private Sub Chg_Zk()
        Dim frm As New Frminput_Chg_Zk
        If frm Is Nothing OrElse frm.IsDisposed() Then Exit Sub
        If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim Rows As New List(Of DataGridViewRow)
        For Each R As DataGridViewRow In DGV.Rows
            If frm.OptRow_All.Checked OrElse MyProg.OC_DbFiledVal_Ret_BooleanVal(R.Cells("选取").Value) Then Rows.Add(R)
        Next
        If Rows.Count = 0 And DGV.CurrentRow IsNot Nothing Then Rows.Add(DGV.CurrentRow)
        For Each R As DataGridViewRow In Rows
            ' These values are captured before any cell is edited, so JE_Row_Chg receives the
            ' row's previous quantity, amounts and commission.
            Dim Old_sl As Decimal = R.Cells("数量").Value, Old_sy As Decimal = R.Cells("实洋").Value
            Dim Old_my As Decimal = R.Cells("码洋").Value, Old_tcje As Decimal = R.Cells("提成金额").Value
            ' The discount follows the same add, multiply or replace rule against the row's
            ' current 折扣. For example, 0.9 multiplied onto 0.8 gives 0.72.
            Dim Zk As Decimal = CDec(frm.Txtzk.Text)
            If frm.OptZk_Add.Checked = True Then Zk += R.Cells("折扣").Value
            If frm.OptZk_x.Checked = True Then Zk *= R.Cells("折扣").Value
            ' The log entry is written while the 折扣 cell still holds the old discount.
            MyProg.Sysrec_Add(Now, OC_Curr_Gh, "批发销售-商品打折-品名:" & R.Cells("品名").Value.ToString & ",原折扣:" & Format(R.Cells("折扣").Value, "0.0000") & ",新折扣:" & Zk.ToString)
            R.Cells("折扣").Value = Zk
            Dim Dj As Decimal = R.Cells("单价").Value
            ' Each derived value is rounded by formatting with LOA_Str_dj_xsd and converting back.
            ' For example, 单价 12.5 at discount 0.72 gives 折后价 9.
            R.Cells("折后价").Value = MyProg.OC_DbFiledVal_Ret_DecimalVal((Dj * Zk).ToString(LOA_Str_dj_xsd))
            ' 码洋 is quantity times the undiscounted 单价, so it does not depend on the new discount.
            R.Cells("码洋").Value = MyProg.OC_DbFiledVal_Ret_DecimalVal((Old_sl * Dj).ToString(LOA_Str_dj_xsd))
            R.Cells("实洋").Value = MyProg.OC_DbFiledVal_Ret_DecimalVal(MyProg.CMP_sp_row_je(Old_sl, Dj, Zk).ToString(LOA_Str_dj_xsd))
            ' The commission reads the 实洋 written just above, so these two assignments must stay
            ' in this order.
            R.Cells("提成金额").Value = MyProg.OC_DbFiledVal_Ret_DecimalVal((R.Cells("实洋").Value * R.Cells("提成点数").Value).ToString(LOA_Str_dj_xsd))
            JE_Row_Chg(3, R, Old_sl, Old_sy, Old_my, Old_tcje)
        Next
        MessageBox.Show("已对 " & Rows.Count & " 行的商品做了折扣修改。", "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    Private Sub 复制商品与单据到mdb文件ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 复制商品与单据到mdb文件ToolStripMenuItem.Click
        Dim CopySP As New Class_SP
        If DGV.Rows.Count = 0 Then MessageBox.Show("没有商品可以复制！") : Exit Sub
        ' Copybkid and Dj_Copyinfo both hold one entry per grid row at the same index.
        Dim Copybkid(DGV.Rows.Count - 1) As Long
        ReDim CopySP.Dj_Copyinfo(DGV.Rows.Count - 1)
        For i As Integer = 0 To DGV.Rows.Count - 1
            Dim dr As DataGridViewRow = DGV.Rows(i)
            CopySP.Dj_Copyinfo(i).Bkid = dr.Cells("bkid").Value
            CopySP.Dj_Copyinfo(i).SL = dr.Cells("数量").Value
            CopySP.Dj_Copyinfo(i).Dj = dr.Cells("单价").Value
            CopySP.Dj_Copyinfo(i).Zk = dr.Cells("折扣").Value
            CopySP.Dj_Copyinfo(i).Bz = MyProg.OC_DbFiledVal_Ret_StrVal(dr.Cells("备注").Value)
            Copybkid(i) = dr.Cells("bkid").Value
        Next
        CopySP.导出商品与单据到MDB(Copybkid, True)
    End Sub

    Private Sub 从mdb文件导入商品与单据ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 从mdb文件导入商品与单据ToolStripMenuItem.Click
        Dim CopySP As New Class_SP
        CopySP.从文件导入商品("mdb", "单据")
        ' If Dj_Copyinfo is still Nothing after the import, no rows were read, so nothing is
        ' added.
        If IsNothing(CopySP.Dj_Copyinfo) = True Then Exit Sub
        ' Ret_Input_Val is rebuilt to match the imported entries. Sou_Text carries the bkid as
        ' text, and 批量增加行 reads the whole array afterwards.
        ReDim Ret_Input_Val(UBound(CopySP.Dj_Copyinfo))
        For i As Integer = 0 To UBound(CopySP.Dj_Copyinfo)
            Ret_Input_Val(i).Bkid = CopySP.Dj_Copyinfo(i).Bkid
            Ret_Input_Val(i).sl = CopySP.Dj_Copyinfo(i).SL
            Ret_Input_Val(i).Dj = CopySP.Dj_Copyinfo(i).Dj
            Ret_Input_Val(i).Zk = CopySP.Dj_Copyinfo(i).Zk
            Ret_Input_Val(i).Bz = CopySP.Dj_Copyinfo(i).Bz
            Ret_Input_Val(i).Sou_Text = CopySP.Dj_Copyinfo(i).Bkid.ToString
        Next
        批量增加行(False)
    End Sub

    Private Sub 从Excel文件导入商品与单据_Click(sender As Object, e As EventArgs) Handles 从Excel文件导入商品与单据.Click
        ' A successful read fills MyInData's IN_ arrays. Those rows are then added using the
        ' file's own prices and discounts where present, with prompting on.
        If MyInData.InData_From_Xlsfile(YwDj_Type.Pf_zsd) = False Then Exit Sub
        IN_Add_SP(True, True)
    End Sub

    ''' <summary>
    ''' 将 MyInData 的 IN_ 数组(IN_Rec_num 为最后下标)中的商品加入表格。
    ''' Use_IN_DjZk_Flag=False 时单价取商品档案的单价，折扣取该客户的批发折扣。
    ''' </summary>
    Public Function IN_Add_SP(ByVal Use_IN_DjZk_Flag As Boolean, ByVal Prompt_Flag As Boolean) As Boolean
        ' IN_Rec_num is the last index, so a negative value means nothing was read.
        If MyInData.IN_Rec_num < 0 Then Return False
        ' The customer's 单价取值 setting is read once and used to look up every row's discount.
        Dim Dj_Type As String = MyProg.OC_DbFiledVal_Ret_StrVal(KH.KH_Read_Val(Uc_kh1.GetBh, "", "单价取值"))
        ReDim Ret_Input_Val(MyInData.IN_Rec_num)
        For i As Integer = 0 To MyInData.IN_Rec_num
            Dim Bkid As Long = MyInData.IN_bkid(i)
            ' When the import has no bkid, the code falls back to an exact ("=") barcode lookup,
            ' but only if the barcode array reaches index i. Otherwise the bkid stays zero.
            If Bkid = 0 AndAlso MyInData.IN_Txm IsNot Nothing AndAlso i <= MyInData.IN_Txm.GetUpperBound(0) Then Bkid = Get_bkid_simp_From_Txm(MyInData.IN_Txm(i), "=", False)
            Ret_Input_Val(i).Bkid = Bkid
            Ret_Input_Val(i).sl = MyInData.IN_SL(i)
            Ret_Input_Val(i).Dj = MyProg.OC_DbFiledVal_Ret_DecimalVal(Sp.SP_Read_Val(Bkid, "单价"))
            Ret_Input_Val(i).Zk = Sp.Get_kh_zk(Bkid, Uc_kh1.GetBh, Dj_Type)
            If Use_IN_DjZk_Flag Then
                ' Con_NotVal marks a price or discount missing from the import, so a file value
                ' overrides the archive value only when it is actually present.
                If MyInData.IN_DJ(i) <> MyVal.Con_NotVal Then Ret_Input_Val(i).Dj = MyInData.IN_DJ(i)
                If MyInData.IN_ZK(i) <> MyVal.Con_NotVal Then Ret_Input_Val(i).Zk = MyInData.IN_ZK(i)
            End If
            Ret_Input_Val(i).Bz = ""
            Ret_Input_Val(i).Sou_Text = Bkid.ToString
        Next
        Dim Old_Count As Integer = DGV.Rows.Count
        批量增加行(Prompt_Flag)
        ' The function returns True only if the grid gained rows. If 批量增加行 adds nothing, the
        ' result is False.
        Return DGV.Rows.Count > Old_Count
    End Function

End Class
