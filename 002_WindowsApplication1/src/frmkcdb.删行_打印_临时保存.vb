' Handles the stock transfer form's row deletion, running totals, sorting, printing and draft
' saving. JE_Row_Chg is the hub: each add, change or delete of a grid row is mirrored into a
' temp-save store keyed by TempSave_Djbh_Rq, and the quantity, 码洋 and 实洋 total labels are updated.
' Prn_Dj later copies those labels into the report data. Deleting, clearing, sorting and changing
' warehouse each keep the grid, the temp-save records and the totals in step. Saving and auditing
' both go through Save_dj, with a flag telling them apart. Option Compare Text makes string
' comparisons in this file ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Partial Public Class frmkcdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 根据要求修改数据表
    ''' </summary>
    ''' <param name="dr">DataGridViewRow</param>
    ''' <remarks></remarks>
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Sousl As Decimal, ByVal Soumy As Decimal, ByVal Sousy As Decimal)
        Class_Dgv.DgvRow_Row_Set_Color(dr, "调拨数量")  '将数据设置颜色
        Dim _Decimal_mysum As Decimal = 0
        Dim _Decimal_sysum As Decimal = 0
        Dim _Decimal_slsum As Decimal = 0
        Dim _JE_mysum As Decimal = 0
        Dim _JE_sysum As Decimal = 0
        Dim _JE_slsum As Decimal = 0
        ' A label that does not hold a number counts as 0, so the first row added to an empty form
        ' starts from zero.
        If IsNumeric(lbhjmy.Text) = True Then _JE_mysum = CDec(lbhjmy.Text)
        If IsNumeric(Lbhjsy.Text) = True Then _JE_sysum = CDec(Lbhjsy.Text)
        If IsNumeric(LBhjsl.Text) = True Then _JE_slsum = CDec(LBhjsl.Text)

        ' Row_Proc picks the action: 1 adds a row, 3 updates a changed row, 2 removes a row, 4
        ' resets the whole document and 5 only recalculates. Sousl, Soumy and Sousy are the row's
        ' previous quantity, 码洋 and 实洋, and only case 3 uses them.
        Select Case Row_Proc
            Case 1
                ' The new row is written to the temp store under the current key with discount 1,
                ' using its serial number, bkid, cost price and transfer quantity.
                MyTempSave.Mdl_临时文件.Add_Rec(New MyTempSave._TempSave With {.Djbh_RQ = TempSave_Djbh_Rq, .dwmc = "", .Ywlx = YwDj_Type.Db_zsd, .Ck = cmbck.Text, .TH_Flag = False, .RowNum = dr.Cells("序号").Value, .Bkid = dr.Cells("bkid").Value, .Dj = dr.Cells("成本单价").Value, .SL = dr.Cells("调拨数量").Value, .ZK = 1})
                _Decimal_mysum = dr.Cells("码洋").Value
                _Decimal_sysum = dr.Cells("实洋").Value
                _Decimal_slsum = dr.Cells("调拨数量").Value
                lbhjmy.Text = (_JE_mysum + _Decimal_mysum).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (_JE_sysum + _Decimal_sysum).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (_JE_slsum + _Decimal_slsum).ToString(OC_format_Num)
            Case 3
                MyTempSave.Mdl_临时文件.Chg_SL_DJ_ZK(TempSave_Djbh_Rq, dr.Cells("序号").Value, dr.Cells("调拨数量").Value, dr.Cells("成本单价").Value, 1)   '则修改数据中该记录的数量
                _Decimal_mysum = dr.Cells("码洋").Value
                _Decimal_sysum = dr.Cells("实洋").Value
                _Decimal_slsum = dr.Cells("调拨数量").Value

                ' The row's old values are taken out before its new ones are added: a total of
                ' 100, an old row value of 20 and a new value of 30 give 110.
                lbhjmy.Text = (_JE_mysum - Soumy + _Decimal_mysum).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (_JE_sysum - Sousy + _Decimal_sysum).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (_JE_slsum - Sousl + _Decimal_slsum).ToString(OC_format_Num)
            Case 2
                ' The row is dropped from the temp store by its serial number, and its values are
                ' subtracted from the totals.
                MyTempSave.Mdl_临时文件.Del_Rec(TempSave_Djbh_Rq, dr.Cells("序号").Value)
                _Decimal_mysum = dr.Cells("码洋").Value
                _Decimal_sysum = dr.Cells("实洋").Value
                _Decimal_slsum = dr.Cells("调拨数量").Value
                lbhjmy.Text = (_JE_mysum - _Decimal_mysum).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (_JE_sysum - _Decimal_sysum).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (_JE_slsum - _Decimal_slsum).ToString(OC_format_Num)
            Case 4
                lbhjmy.Text = 0.ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = 0.ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = 0.ToString(OC_format_Num)
                ' When a key already exists, all its temp records are deleted; otherwise a new key
                ' is made from the current time, so later Add_Rec calls have a document to attach
                ' to.
                If TempSave_Djbh_Rq <> "" Then
                    MyTempSave.Mdl_临时文件.Del_ALL(TempSave_Djbh_Rq)
                Else
                    TempSave_Djbh_Rq = Now.ToString("yyyy-MM-dd HH:mm:ss")
                End If
            Case 5
        End Select

        ' After any action, the 码洋 and 实洋 labels are rebuilt from the grid, replacing the
        ' incremental values set above; only the quantity label keeps the incremental result.
        _JE_mysum = 0
        _JE_sysum = 0
        For Each Drx As DataGridViewRow In DGV.Rows
            ' Rows whose bkid is 0 are left out of the sums.
            If Drx.Cells("bkid").Value = 0 Then Continue For
            _JE_mysum = _JE_mysum + OC_DbFiledVal_Ret_DecimalVal(Drx.Cells("码洋").FormattedValue)
            _JE_sysum = _JE_sysum + OC_DbFiledVal_Ret_DecimalVal(Drx.Cells("实洋").FormattedValue)
        Next
        lbhjmy.Text = _JE_mysum.ToString(LOA_Str_dj_xsd)
        Lbhjsy.Text = _JE_sysum.ToString(LOA_Str_dj_xsd)

    End Sub

    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncls.Click
        Clear_val(True)
    End Sub
    ''' <summary>
    ''' 清除显示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_DGV()
        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
        ' Case 4 zeroes the totals and clears or starts the temp-save key for the emptied grid.
        JE_Row_Chg(4, Nothing, 0, 0, 0)
    End Sub

    Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndelrow.Click
        Del_Row()
    End Sub
    Private Sub Del_Row()
        If Windows.Forms.MessageBox.Show("您确认要删除表格中选取的行吗？", "删除行", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim _chk As Boolean = False
        ' Walking from the last row to the first keeps the indexes of rows not yet visited valid
        ' while rows are removed.
        For _setrow As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(_setrow).Cells("选取").Value) = True Then
                ' Totals and temp records are adjusted while the row still exists, because
                ' JE_Row_Chg reads its cells.
                JE_Row_Chg(2, DGV.Rows(_setrow), DGV.Rows(_setrow).Cells("调拨数量").Value, DGV.Rows(_setrow).Cells("码洋").Value, DGV.Rows(_setrow).Cells("实洋").Value)
                DGV.Rows.RemoveAt(_setrow)
                _chk = True
            End If
        Next
        ' When no row has 选取 ticked, the current row is deleted instead.
        If _chk = False Then
            If DGV.CurrentRow IsNot Nothing Then
                JE_Row_Chg(2, DGV.CurrentRow, DGV.CurrentRow.Cells("调拨数量").Value, DGV.CurrentRow.Cells("码洋").Value, DGV.CurrentRow.Cells("实洋").Value)
                DGV.Rows.Remove(DGV.CurrentRow)
                _chk = True
            End If
        End If
        If _chk = True Then
            ' This recalculation runs after all removals, because the grid sums inside the earlier
            ' calls still counted rows that were about to be removed; the serial numbers are then
            ' rewritten.
            JE_Row_Chg(5, Nothing, 0, 0, 0)
            Class_Dgv.OC_Dgv_XH_rewrite()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Dim _Dv As DataView = Dt.DefaultView
        Dim _orderstr As String
        ' Each column remembers its next direction: empty or asc sorts ascending and stores desc,
        ' so repeated clicks alternate.
        If DGVCOL_Sort(e.ColumnIndex) = "" Or DGVCOL_Sort(e.ColumnIndex) = "asc" Then
            _orderstr = "asc"
            DGVCOL_Sort(e.ColumnIndex) = "desc"
        Else
            _orderstr = "desc"
            DGVCOL_Sort(e.ColumnIndex) = "asc"
        End If
        _Dv.Sort = DGV.Columns(e.ColumnIndex).Name & " " & _orderstr
        ' The sorted view is copied into a new table and rebound. Serial numbers are then
        ' rewritten and the temp store is rebuilt from the grid, so its records follow the new
        ' order.
        Dt = _Dv.ToTable
        DGV.DataSource = Dt
        Class_Dgv.OC_Dgv_XH_rewrite()
        MyTempSave.Mdl_临时文件.Re_Creat_ALL(TempSave_Djbh_Rq, "", cmbck.Text, YwDj_Type.Db_zsd, False, DGV)
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim NewFrmDgvMenu As frmDgvMenu '声明窗体
        NewFrmDgvMenu = New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag) 'New该窗体类' 
        With NewFrmDgvMenu '设置该窗体'
            .Left = Control.MousePosition.X
            .Top = Control.MousePosition.Y
            .ShowDialog()
            .Dispose()
        End With
        Check_Qx()

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' An enabled, visible save button means the document is unsaved, so it prints as Db_ydd,
        ' which leaves 单据编号 blank unless Sou_djbh is set.
        If BtnSave.Enabled = True And BtnSave.Visible = True Then '暂时还没保存
            Prn_Dj(YwDj_Type.Db_ydd)
        Else
            Prn_Dj(YwDj_Type.Db_zsd)
        End If
    End Sub
    ''' <summary>
    ''' Builds a DataSet of four named tables (company, customer, header, detail) for the FastReport
    ''' template. With _Edit_Flag it opens _FrxFilename in the designer. With no printer name it
    ''' shows frmprndj to choose the template, printer, copies and preview. Otherwise it prints
    ''' straight to _PrinterName.
    ''' </summary>
    Public Sub Prn_Dj(ByVal Djtype As String, Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Dim Rpt As FastReport.Report
        Dim DtS As New DataSet
        Dim _dtgs_xx As New DataTable
        _dtgs_xx.TableName = "公司信息"
        DtS.Tables.Add(_dtgs_xx)
        Dim _dtkh_xx As New DataTable
        _dtkh_xx.TableName = "客户信息"
        DtS.Tables.Add(_dtkh_xx)
        Dim _dtDjhz As New DataTable
        _dtDjhz.TableName = "单据汇总"
        DtS.Tables.Add(_dtDjhz)
        Dim _DtDjmx As New DataTable
        _DtDjmx.TableName = "明细记录"
        DtS.Tables.Add(_DtDjmx)
        Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(_dtgs_xx)
        Fastreport_Prn.Mdl_prn.Prn_Fill_khxx(_dtkh_xx, Uc_kh1.GetBh)
        '填充单据汇总信息

        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "单据编号", IIf(Djtype = YwDj_Type.Db_zsd Or Sou_djbh <> "", Txtdjbh.Text, ""))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "调拨方向", CmbDrDc.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "制单工号", txtgh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "门店名称", txtStoreName.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "机器编号", txtjqbh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "是否作废", IIf(ZF_Flag = True, "作废", ""))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "制单日期", DTPrq.Value.ToString(OC_format_Date))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "仓库", cmbck.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "单据备注", cmbdjbz.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "数量合计", LBhjsl.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "码洋合计", lbhjmy.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "实洋合计", Lbhjsy.Text)
        ' The uppercase-amount field comes from the 实洋 total label converted to a decimal and
        ' passed to RMB_DX.
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(_dtDjhz, "合计实洋大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(Lbhjsy.Text)))
        '填充单据明细信息
        Fastreport_Prn.Mdl_prn.Prn_Fill_Dgv_To_DataTable(_DtDjmx, DGV, True, True)

        Rpt = New FastReport.Report
        ' Exit Sub inside Try still runs Finally, so the report is disposed on every path,
        ' including after the designer, a cancelled dialog or a preview.
        Try

        Rpt.RegisterData(DtS)
        Rpt.PrintSettings.ShowDialog = False

        If _Edit_Flag = True Then
            Rpt.Load(_FrxFilename)
            Rpt.Design()
            Exit Sub
        End If
        Rpt.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_db)
        Rpt.PrintSettings.ShowDialog = False
        If _PrinterName = "" Then '判定为要显示打印设置窗口
            Using prnfrm As frmprndj = New frmprndj(DGV, LOC_Str_PrnFile_db, YwDj_Type.Db_zsd)
            If prnfrm.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' The template chosen in the dialog replaces the default loaded above, so only the
            ' printer-name path prints with LOC_Str_PrnFile_db.
            Rpt.Load(Application.StartupPath & "\" & prnfrm.cmbprnfilename.Text)
            Rpt.PrintSettings.Printer = prnfrm.CmbPrinter.Text
            Rpt.PrintSettings.Copies = prnfrm.NUDcopierNum.Value
            If prnfrm.Pre_Flag = True Then
                Rpt.Show(True)
                Exit Sub
            End If
            End Using
        Else
            Rpt.PrintSettings.Printer = _PrinterName
        End If
        Rpt.Print()
        Finally
            Rpt.Dispose()
        End Try
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub cmbck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        ' The input control is told the new warehouse. Only when the grid has rows is each row's
        ' 当前仓库库存 reread for that warehouse and the temp records moved to it.
        UC_input_key1.Set_CKname(cmbck.Text)
        If DGV.Rows.Count > 0 Then
            Dim cls_kc As New Class_SP
            For _I As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(_I).Cells("当前仓库库存").Value = cls_kc.Get_SP_KCSL(DGV.Rows(_I).Cells("bkid").Value, cmbck.Text)
            Next
            MyTempSave.Mdl_临时文件.Chg_CK(TempSave_Djbh_Rq, cmbck.Text)
        End If
    End Sub

    Private Sub 将当前记录保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 将当前记录保存ToolStripMenuItem.Click
        Dim _Temp_save As MyInData.Mdl_导入数据._Temp_Save_djmx() = MyInData.Mdl_导入数据.TempSave_Init(Me.DGV)
        If _Temp_save Is Nothing Then Exit Sub
        ' Every row gets the same name, 临时文件_调拨_ plus the document number and a timestamp, so the
        ' rows are stored as one draft.
        Dim mc As String = "临时文件_调拨_" & Txtdjbh.Text & "_" & Now.ToString(OC_format_DateTime)
        ' The array is indexed by grid row, so TempSave_Init must return at least one element per
        ' row.
        For i As Integer = 0 To DGV.Rows.Count - 1
            _Temp_save(i).ywlx = YwDj_Type.Db_zsd
            _Temp_save(i).mc = mc
            _Temp_save(i).bkid = DGV.Rows(i).Cells("bkid").Value
            _Temp_save(i).sl = DGV.Rows(i).Cells("调拨数量").Value
        Next
        MyInData.Mdl_导入数据.Temp_DJ_Save(_Temp_save)
    End Sub

    Private Sub 读回保存的记录ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 读回保存的记录ToolStripMenuItem.Click
        UC_input_key1.Read_Temp_Save(YwDj_Type.Db_zsd)
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            ' The button is disabled during the save so a second click cannot start another save.
            ' Finally re-enables it even when Save_dj throws, and the exception is then shown.
            If BtnSave.Enabled = False Then Exit Sub
            BtnSave.Enabled = False
            Dim _djbh As String = Save_dj(False)
            BtnSave.Enabled = True
            ' The form is cleared only when Save_dj returned a document number; an empty string
            ' keeps the entries on screen.
            If _djbh <> "" Then Clear_val(False)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            BtnSave.Enabled = True
        End Try

    End Sub
    ''' <summary>
    ''' Returns False after a message when no warehouse is chosen, True otherwise.
    ''' </summary>
    Private Function Check_Start_Input_Condition()
        If cmbck.Text = "" Then
            MsgBox("请先选择您要调拨的仓库！")
            Return False
        End If
        Return True
    End Function
    Public Function Djsh(ByVal djbh As String) As String
        ' Auditing reuses the save path with the flag set to True and returns what Save_dj
        ' returns.
        Return Save_dj(True)
    End Function
End Class
