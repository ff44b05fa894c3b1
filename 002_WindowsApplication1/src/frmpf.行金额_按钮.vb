' Keeps a wholesale-sale grid, its running-total text boxes and a temporary record store in step
' with each other. JE_Row_Chg is the hub: row adds, deletes, edits and clears each go through it.
' It adjusts the totals by the row's amounts instead of re-adding the whole grid. It also mirrors
' the change into Mdl_临时文件 under the key TempSave_Djbh_Rq, then recomputes the outstanding amount.
' Sorting and warehouse changes update the temp store directly, and both save paths end in Save_dj
' with a different flag.
Option Compare Text
Imports System.Data.SqlClient
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyGrant.Mdl_Grant
Imports WindowsApplication1.MyPrn.Mdl_Prn
Imports WindowsApplication1.MyInData.Mdl_导入数据
Imports WindowsApplication1.MyTempSave.Mdl_临时文件
Imports WindowsApplication1.My临时文件操作.Mdl_临时文件操作
Imports WindowsApplication1.MyExcel.Mdl_Excel
Partial Public Class frmpf
    Inherits System.Windows.Forms.Form
#Region "变量定义"
    '提货单相关

#End Region

    ''' <summary>
    ''' Row_Proc selects the action: 1 adds a row, 2 deletes one, 3 edits one and 4 resets
    ''' everything. The Sou* arguments are the row's values before an edit, and only case 3 reads
    ''' them. For delete, dr must still hold its cells when this is called, because the amounts to
    ''' subtract are read from it.
    ''' </summary>
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Sousl As Decimal, ByVal SouSy As Decimal, ByVal SouMy As Decimal, ByVal Soutcje As Decimal)
        '表格行数发生变化，对合计重新计算
        Class_Dgv.DgvRow_Row_Set_Color(dr, "数量")
        '改变价格计算保存的金额-------------------
        Dim Tcje As Decimal = 0
        Dim my As Decimal = 0
        Dim sy As Decimal = 0
        Dim sl As Decimal = 0

        Dim sy_ys As Decimal = 0
        Dim my_ys As Decimal = 0
        Dim tcje_ys As Decimal = 0
        Dim sl_ys As Decimal = 0

        ' The current totals are read back from the text boxes, and any non-numeric text counts as
        ' 0. The totals are therefore only as correct as the sequence of incremental updates
        ' applied to them.
        If IsNumeric(txthjtcje.Text) = True Then
            tcje_ys = CDec(txthjtcje.Text)
        End If

        If IsNumeric(txthjmy.Text) = True Then
            my_ys = CDec(txthjmy.Text)
        End If

        If IsNumeric(txthjsy.Text) = True Then
            sy_ys = CDec(txthjsy.Text)
        End If
        If IsNumeric(txthjsl.Text) = True Then
            sl_ys = CDec(txthjsl.Text)
        End If
        '----------------------------------------

        Select Case Row_Proc
            Case 1
                ' Records the new row in the temp store first, then adds the row's list amount,
                ' net amount, commission and quantity to the totals.
                Call MyTempSave.Mdl_临时文件.Add_Rec(New MyTempSave._TempSave With {.Djbh_RQ = TempSave_Djbh_Rq, .dwmc = Uc_kh1.Getmc, .Ywlx = Cur_Dj_Type, .Ck = cmbck.Text, .TH_Flag = TH_Flag, .RowNum = dr.Cells("序号").Value, .Bkid = dr.Cells("bkid").Value, .Dj = dr.Cells("单价").Value, .SL = dr.Cells("数量").Value, .ZK = dr.Cells("折扣").Value})
                my = CDec(dr.Cells("码洋").Value)
                sy = CDec(dr.Cells("实洋").Value)
                Tcje = CDec(dr.Cells("提成金额").Value)
                sl = dr.Cells("数量").Value
                txthjtcje.Text = (tcje_ys + Tcje).ToString(LOA_Str_dj_xsd)
                txthjmy.Text = (my_ys + my).ToString(LOA_Str_dj_xsd)
                txthjsy.Text = (sy_ys + sy).ToString(LOA_Str_dj_xsd)

                txthjsl.Text = (sl_ys + sl).ToString(OC_format_Num)
            Case 3
                ' For an edit, the temp record for this serial number gets the new quantity, price
                ' and discount.
                Call MyTempSave.Mdl_临时文件.Chg_SL_DJ_ZK(TempSave_Djbh_Rq, dr.Cells("序号").Value, dr.Cells("数量").Value, dr.Cells("单价").Value, dr.Cells("折扣").Value)

                Tcje = CDec(dr.Cells("提成金额").Value)
                my = CDec(dr.Cells("码洋").Value)
                sy = CDec(dr.Cells("实洋").Value)
                sl = dr.Cells("数量").Value
                ' The old contribution is swapped for the new one. For example, a net total of 500
                ' with a row going from 100 to 120 gives 500 - 100 + 120 = 520.
                txthjtcje.Text = (tcje_ys - Soutcje + Tcje).ToString(LOA_Str_dj_xsd)
                txthjmy.Text = (my_ys - SouMy + my).ToString(LOA_Str_dj_xsd)
                txthjsy.Text = (sy_ys - SouSy + sy).ToString(LOA_Str_dj_xsd)
                txthjsl.Text = (sl_ys - Sousl + sl).ToString(OC_format_Num)
            Case 2
                ' Removes the temp record by serial number and subtracts the row's amounts from
                ' each total.
                Call MyTempSave.Mdl_临时文件.Del_Rec(TempSave_Djbh_Rq, dr.Cells("序号").Value)
                Tcje = CDec(dr.Cells("提成金额").Value)
                my = CDec(dr.Cells("码洋").Value)
                sy = CDec(dr.Cells("实洋").Value)
                sl = CDec(dr.Cells("数量").Value)
                txthjtcje.Text = (tcje_ys - Tcje).ToString(LOA_Str_dj_xsd)
                txthjmy.Text = (my_ys - my).ToString(LOA_Str_dj_xsd)
                txthjsy.Text = (sy_ys - sy).ToString(LOA_Str_dj_xsd)
                txthjsl.Text = (sl_ys - sl).ToString(OC_format_Num)

            ' The reset zeroes all totals plus the received and rounding-off amounts. If a temp
            ' key exists, all its records are deleted but the key is kept. If there is no key yet,
            ' a new one is created from the current time.
            Case 4
                txthjtcje.Text = 0.ToString(LOA_Str_dj_xsd)
                txthjmy.Text = 0.ToString(LOA_Str_dj_xsd)
                txthjsy.Text = 0.ToString(LOA_Str_dj_xsd)
                txthjtcje.Text = 0.ToString(LOA_Str_dj_xsd)
                txthjsl.Text = 0.ToString(OC_format_Num)
                txtysje.Text = 0.ToString(OC_format_Num)
                txtqlje.Text = 0.ToString(OC_format_Num)
                If TempSave_Djbh_Rq <> "" Then
                    MyTempSave.Mdl_临时文件.Del_ALL(TempSave_Djbh_Rq)
                Else
                    TempSave_Djbh_Rq = Now.ToString("yyyy-MM-dd HH:mm:ss")
                End If
        End Select
        '改变实收金额
        Dim ysje As Decimal = 0
        If IsNumeric(txtysje.Text) = True Then
            ysje = CDec(txtysje.Text)
        End If
        Dim qlje As Decimal = 0
        If IsNumeric(txtqlje.Text) = True Then
            qlje = CDec(txtqlje.Text)
        End If

        Dim sy_p1 As Decimal = 0

        If IsNumeric(txthjsy.Text) = True Then
            sy_p1 = CDec(txthjsy.Text)
        End If
        ' Outstanding equals the net total minus the received amount minus the rounding-off
        ' amount. For example, 520 - 400 - 0.5 = 119.5. This runs after every case.
        txtyszk.Text = (sy_p1 - ysje - qlje).ToString(LOA_Str_dj_xsd)
    End Sub
    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncls.Click
        Clear_val(True)
        Sysrec_Add(Now, OC_Curr_Gh, "批发销售-清空商品")
    End Sub
    ''' <summary>
    ''' Empties the table bound to the grid, then uses case 4 to zero the totals and clear the temp
    ''' records.
    ''' </summary>
    Private Sub Clear_DGV()
        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
        Call JE_Row_Chg(4, Nothing, 0, 0, 0, 0)
    End Sub

    Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndelrow.Click
        Del_Row()
    End Sub
    ''' <summary>
    ''' Deletes every checked row, or the current row when none is checked. After any deletion, the
    ''' serial numbers are rewritten.
    ''' </summary>
    Private Sub Del_Row()
        If MessageBox.Show("您确认要删除表格中选取的行吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim Is_Row_Del As Boolean = False
        ' The loop walks from the last row to the first, so RemoveAt does not shift the indexes of
        ' rows still to be visited.
        For I As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If OC_DbFiledVal_Ret_BooleanVal(DGV.Rows.Item(I).Cells("选取").Value) = True Then
                Sysrec_Add(Now, OC_Curr_Gh, "批发销售-删除商品-品名:" & DGV.Rows.Item(I).Cells("品名").Value.ToString & ",数量:" & DGV.Rows.Item(I).Cells("数量").Value.ToString _
                     & ",单价:" & DGV.Rows.Item(I).Cells("单价").Value.ToString & ",折扣:" & DGV.Rows.Item(I).Cells("折扣").Value.ToString & ",实洋:" & DGV.Rows.Item(I).Cells("实洋").Value.ToString)
                ' The totals and temp store are updated before the row is removed, because
                ' JE_Row_Chg reads the row's cells.
                Call JE_Row_Chg(2, DGV.Rows.Item(I), DGV.Rows.Item(I).Cells("数量").Value, DGV.Rows.Item(I).Cells("实洋").Value, DGV.Rows.Item(I).Cells("码洋").Value, DGV.Rows.Item(I).Cells("提成金额").Value)
                DGV.Rows.RemoveAt(I)
                Is_Row_Del = True
            End If
        Next
        If Is_Row_Del = False Then
            If DGV.CurrentRow IsNot Nothing Then
                Sysrec_Add(Now, OC_Curr_Gh, "批发销售-删除商品-品名:" & DGV.CurrentRow.Cells("品名").Value.ToString & ",数量:" & DGV.CurrentRow.Cells("数量").Value.ToString _
                     & ",单价:" & DGV.CurrentRow.Cells("单价").Value.ToString & ",折扣:" & DGV.CurrentRow.Cells("折扣").Value.ToString & ",实洋:" & DGV.CurrentRow.Cells("实洋").Value.ToString)
                Call JE_Row_Chg(2, DGV.CurrentRow, DGV.CurrentRow.Cells("数量").Value, DGV.CurrentRow.Cells("实洋").Value, DGV.CurrentRow.Cells("码洋").Value, DGV.CurrentRow.Cells("提成金额").Value)
                DGV.Rows.Remove(DGV.CurrentRow)
                Is_Row_Del = True
            End If
        End If
        If Is_Row_Del = True Then
            '删除了，重新排序
            Class_Dgv.OC_Dgv_XH_rewrite()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
    End Sub
    ''' <summary>
    ''' DGVCOL_Sort holds each column's next direction. An empty entry sorts ascending, and each
    ''' click flips the direction.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Dim dv As DataView = Dt.DefaultView  '排序
        Dim ss As String
        If DGVCOL_Sort(e.ColumnIndex) = "" Or DGVCOL_Sort(e.ColumnIndex) = "asc" Then
            ss = "asc"
            DGVCOL_Sort(e.ColumnIndex) = "desc"
        Else
            ss = "desc"
            DGVCOL_Sort(e.ColumnIndex) = "asc"
        End If
        dv.Sort = DGV.Columns(e.ColumnIndex).Name() & " " & ss
        ' The sorted view is copied into a new table and rebound. Serial numbers are rewritten in
        ' the new order. The temp store is then rebuilt from the grid, because its records are
        ' keyed by serial number.
        Dt = dv.ToTable '转成DataTable
        DGV.DataSource = Dt
        Class_Dgv.OC_Dgv_XH_rewrite()
        Call MyTempSave.Mdl_临时文件.Re_Creat_ALL(TempSave_Djbh_Rq, Uc_kh1.Getmc, cmbck.Text, YwDj_Type.Pf_zsd, TH_Flag, DGV)
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim DGV_Menu As New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag)
        DGV_Menu.Left = Control.MousePosition.X
        DGV_Menu.Top = Control.MousePosition.Y
        ' The column-settings dialog is modal. After it closes, Check_Qx is called again so the
        ' grid matches the user's permissions.
        DGV_Menu.ShowDialog()
        DGV_Menu.Dispose()
        '----定义权限-----
        Check_Qx()
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' A visible, enabled save button means the document is unsaved. Unsaved printing is
        ' blocked unless LOA_Int_dj_nosave_prn is non-zero, and then it prints as type Pf_ydd.
        ' Saved documents print as Pf_zsd.
        If BtnSave.Enabled = True And BtnSave.Visible = True Then
            If LOA_Int_dj_nosave_prn = 0 Then
                MessageBox.Show("请先保存单据，再进行打印！")
            Else
                Prn_Dj(YwDj_Type.Pf_ydd, "", False, "")
            End If
        Else
            Prn_Dj(YwDj_Type.Pf_zsd, "", False, "")
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
#Region "临时保存"
    ''' <summary>
    ''' A warehouse change re-reads each row's stock for the new warehouse and updates the warehouse
    ''' on the temp records. Nothing is done when the grid is empty.
    ''' </summary>
    Private Sub cmbck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        UC_input_key1.Set_CKname(cmbck.Text)
        If DGV.Rows.Count > 0 Then
            '重新获取商品的库存
            Dim sp As New Class_SP
            For I As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(I).Cells("当前仓库库存").Value = sp.Get_SP_KCSL(DGV.Rows(I).Cells("bkid").Value, cmbck.Text)
            Next
            Call MyTempSave.Mdl_临时文件.Chg_CK(TempSave_Djbh_Rq, cmbck.Text)
        End If
    End Sub

    Private Sub 将当前记录保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 将当前记录保存ToolStripMenuItem.Click
        ' Every row's entry gets the same name, built from the document number and the current
        ' time. This lets the rows be read back together later as one saved set.
        Dim temp_save() As _Temp_Save_djmx = TempSave_Init(DGV)
        If Not temp_save Is Nothing Then
            Dim temp_mc As String = "临时文件_批发_" & Txtdjbh.Text & "_" & Now().ToString(OC_format_DateTime)
            For I As Integer = 0 To DGV.Rows.Count - 1
                temp_save(I).ywlx = YwDj_Type.Pf_zsd
                temp_save(I).mc = temp_mc
                temp_save(I).bkid = DGV.Rows(I).Cells("bkid").Value
                temp_save(I).sl = DGV.Rows(I).Cells("数量").Value
                temp_save(I).zk = DGV.Rows(I).Cells("折扣").Value
            Next
            Call Temp_DJ_Save(temp_save)
        End If

    End Sub

    Private Sub 读回保存的记录ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 读回保存的记录ToolStripMenuItem.Click
        UC_input_key1.Read_Temp_Save(YwDj_Type.Pf_zsd)
    End Sub
#End Region

    ''' <summary>
    ''' Disabling the button first stops a second click from starting another save while one is
    ''' running. A non-empty document number from Save_dj means success, and only then is the form
    ''' cleared.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            If BtnSave.Enabled = False Then Exit Sub
            BtnSave.Enabled = False
            Dim Djbh_Return As String = Save_dj(False)
            BtnSave.Enabled = True
            If Djbh_Return <> "" Then
                Clear_val(False)   '保存数据成功，不能更新本地缓存
            End If
        Catch ex As Exception
            MessageBox.Show("保存失败：" & ex.Message)

        Finally
            BtnSave.Enabled = True
            ' This runs even when saving fails. It resets the payment due date to the document
            ' date plus the customer's credit days.
            dtpskqx.Value = DTPrq.Value.AddDays(KH.Kh_Read_Fkqx(Uc_kh1.GetBh)) '用客户的结帐期更新收款期限
        End Try
    End Sub
    ''' <summary>
    ''' Checks in order: the customer exists, the customer is not stopped, and a warehouse is
    ''' chosen. It returns False at the first failure and focuses the control to fix.
    ''' </summary>
    Private Function Check_Start_Input_Condition()
        If Uc_kh1.Check_kh_Exist = False Then
            MsgBox("请先选择客户！")
            Uc_kh1.cmbkh.Focus()
            Return False
        End If
        If KH.Check_Stop_Khbh_FLag(Uc_kh1.GetBh) = True Then
            MessageBox.Show("客户已被停用,不可以操作!")
            Uc_kh1.cmbkh.Focus()
            Return False
        End If
        If cmbck.Text = "" Then
            MsgBox("请先选择仓库！")
            cmbck.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Adds save-only checks to the start conditions: at least one row, and an outstanding text of
    ''' at most 12 characters when numeric. A salesperson is required only when LOA_Int_PF_useywy is
    ''' 1.
    ''' </summary>
    Private Function Check_Save() As Boolean
        If Check_Start_Input_Condition() = False Then Return False
        If DGV.Rows.Count = 0 Then
            MsgBox("您还没有录入商品，不能保存！")
            Return False
        End If
        If IsNumeric(txtyszk.Text) = True Then
            If txtyszk.Text.Length > 12 Then
                MessageBox.Show("数值过大，请检查收款金额、去零金额！")
                Return False
            End If
        End If
        If LOA_Int_PF_useywy = 1 And cmbywy.Text = "" Then
            MessageBox.Show("请选择业务员！")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Uses the same Save_dj as the save button but passes True instead of False.
    ''' </summary>
    Public Function Djsh(ByVal djbh As String) As String
        Return Save_dj(True)
    End Function
End Class
