' Handles deleting, sorting, printing, closing, warehouse switching and saving for the stock-count
' grid DGV on this form. The grid and its bound table Dt are the shared state: deletions, sorts
' and warehouse changes rewrite the grid's rows and then call JE_Row_Chg or
' Class_Dgv.OC_Dgv_XH_rewrite. When PD_MODE is "盘点", each change is also written to the temporary
' file keyed by TempSave_Djbh_Rq, and that file is deleted when the form closes. Printing copies
' the header fields, the total labels and the grid rows into a DataSet and passes it to a
' FastReport template.
Option Compare Text

Imports WindowsApplication1.Mdl_全局变量.YwDj_Type
Imports LitJson
Imports zxing
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class frmkcpd
    Inherits System.Windows.Forms.Form

    Private Sub Del_Row()

        If MessageBox.Show("您确认要删除表格中选取的行吗？", "删除提示", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Dim have_Chked_Row_Flag As Boolean = False
        ' Rows are scanned from the last index down to 0 because RemoveAt shifts later rows up.
        ' With rows 1 and 2 checked, row 2 is removed first and row 1 keeps its index; a forward
        ' scan would skip whichever row moved up.
        For index = DGV.Rows.Count - 1 To 0 Step -1
            If OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(index).Cells("选取").Value) Then
                ' JE_Row_Chg gets mode 2 and the row's count values while the row is still in the
                ' grid, so this call must come before RemoveAt.
                JE_Row_Chg(2, DGV.Rows(index), DGV.Rows(index).Cells("盘点数量").Value, DGV.Rows(index).Cells("盘点码洋").Value, DGV.Rows(index).Cells("盘点实洋").Value)
                DGV.Rows.RemoveAt(index)
                have_Chked_Row_Flag = True
            End If
        Next
        '-----------------------------------------------------------------------------------------
        If have_Chked_Row_Flag = False Then
            ' The current row is used only when no row was checked, and only one row is removed
            ' then. CurrentRow is Nothing when the grid is empty, which leads to the message
            ' below.
            If Not DGV.CurrentRow Is Nothing Then
                '按当前行删除
                JE_Row_Chg(2, DGV.CurrentRow, DGV.CurrentRow.Cells("盘点数量").Value, DGV.CurrentRow.Cells("盘点码洋").Value, DGV.CurrentRow.Cells("盘点实洋").Value)
                DGV.Rows.Remove(DGV.CurrentRow)
                have_Chked_Row_Flag = True
            End If
        End If

        ' Rows are renumbered only when something was actually removed.
        If have_Chked_Row_Flag Then
            Class_Dgv.OC_Dgv_XH_rewrite()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
    End Sub


    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Dim NewDateView As DataView
        Dim oldAD As String
        NewDateView = Dt.DefaultView
        ' DGVCOL_Sort holds the next direction for each column. A blank or "asc" entry sorts
        ' ascending and stores "desc", so clicks go asc, desc, asc and so on.
        If DGVCOL_Sort(e.ColumnIndex) = "" Or DGVCOL_Sort(e.ColumnIndex) = "asc" Then
            oldAD = "asc"
            DGVCOL_Sort(e.ColumnIndex) = "desc"
        Else
            oldAD = "desc"
            DGVCOL_Sort(e.ColumnIndex) = "asc"
        End If
        ' The sort expression uses the grid column's Name, so it works only when that name matches
        ' a column in Dt.
        NewDateView.Sort = DGV.Columns(e.ColumnIndex).Name + " " + oldAD
        ' ToTable copies the rows in sorted order into a new table, which replaces Dt and is
        ' rebound to the grid.
        Dt = NewDateView.ToTable
        DGV.DataSource = Dt
        Class_Dgv.OC_Dgv_XH_rewrite()
        ' The temporary file is rebuilt from the grid so that it follows the new row order.
        If PD_MODE = "盘点" Then MyTempSave.Mdl_临时文件.Re_Creat_ALL(TempSave_Djbh_Rq, "", cmbck.Text, Mdl_全局变量.YwDj_Type.Pd_zsd, False, DGV)
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frmset As frmDgvMenu
        frmset = New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag)

        frmset.Left = MousePosition.X
        frmset.Top = MousePosition.Y
        frmset.ShowDialog()
        frmset.Dispose()
        ' Check_Qx runs after the column-settings dialog closes, because that dialog may have
        ' changed the grid's columns.
        Check_Qx()

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' While Save is enabled and visible, the document counts as unsaved and prints as Pd_ydd;
        ' otherwise it prints as Pd_zsd.
        If BtnSave.Enabled And BtnSave.Visible Then
            Prn_Dj(Mdl_全局变量.YwDj_Type.Pd_ydd)
        Else
            Prn_Dj(Mdl_全局变量.YwDj_Type.Pd_zsd)
        End If
    End Sub

    ''' <summary>
    ''' Builds three tables named 公司信息, 单据汇总 and 明细记录 and registers them with the report. _Edit_Flag
    ''' opens _FrxFilename in the designer instead of printing. A non-empty _PrinterName prints the
    ''' default template straight to that printer without showing a dialog.
    ''' </summary>
    Public Sub Prn_Dj(ByVal Djtype As String, Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        '如果是单据格式设置，生成一张标准单
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim dt_dgv As DataTable
        Dim dt_gsxx As New DataTable

        dt_gsxx.TableName = "公司信息"
        ds.Tables.Add(dt_gsxx)
        '---------------------------------------------
        dt = New DataTable
        dt.TableName = "单据汇总"
        ds.Tables.Add(dt)
        '---------------------------------------------
        dt_dgv = New DataTable
        dt_dgv.TableName = "明细记录"
        ds.Tables.Add(dt_dgv)
        '---------------------------------------------
        Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(dt_gsxx)
        '-----------------------------------------------------
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "单据编号", IIf(Djtype = Mdl_全局变量.YwDj_Type.Pd_zsd Or (Sou_djbh <> ""), Txtdjbh.Text, ""))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "制单工号", txtgh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "门店名称", txtStoreName.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "机器编号", txtjqbh.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "是否作废", IIf(ZF_Flag = False, "", "作废"))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "制单日期", DTPrq.Value.ToString(Mdl_全局变量.OC_format_Date))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "仓库", cmbck.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "单据备注", cmbdjbz.Text)

        ' Totals are copied from the label text as shown on screen, not recalculated from the
        ' rows.
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "盘点数量合计", LBhjsl.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "盘点码洋合计", lbhjmy.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "盘点实洋合计", LBhjsy.Text)

        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "盈亏数量合计", LBykhjsl.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "盈亏码洋合计", lbykhjmy.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "盈亏实洋合计", Lbykhjsy.Text)

        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "盘点前数量合计", LBpdqhjsl.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "盘点前码洋合计", lbpdqhjmy.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt, "盘点前实洋合计", LBpdqhjsy.Text)

        Fastreport_Prn.Mdl_prn.Prn_Fill_Dgv_To_DataTable(dt_dgv, DGV, True, True)
        '-----------------------------------------------------
        Dim _Report As New FastReport.Report
        _Report.RegisterData(ds)
        _Report.PrintSettings.ShowDialog = False

        If _Edit_Flag Then
            _Report.Load(_FrxFilename)
            _Report.Design()
            ' Exits after opening the designer, so nothing is printed.
            Exit Sub
        Else
            _Report.Load(Application.StartupPath + "\" + Mdl_全局变量.LOC_Str_PrnFile_pd)
            _Report.PrintSettings.ShowDialog = False
        End If

        If _PrinterName = "" Then
            Using _frmprndj As New frmprndj(DGV, LOC_Str_PrnFile_pd, YwDj_Type.Pd_zsd)
            ' Cancelling the print dialog prints nothing. The Using block disposes the dialog on
            ' every exit path.
            If _frmprndj.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' The template chosen in the dialog replaces the default one loaded above.
            _Report.Load(Application.StartupPath + "\" + _frmprndj.cmbprnfilename.Text)
            _Report.PrintSettings.Printer = _frmprndj.CmbPrinter.Text
            _Report.PrintSettings.Copies = _frmprndj.NUDcopierNum.Value
            ' Preview shows the report and returns without calling Print.
            If _frmprndj.Pre_Flag Then _Report.Show(True) : Exit Sub
            End Using
        Else
            _Report.PrintSettings.Printer = _PrinterName
        End If
        _Report.Print()
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub frmkcpd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Mdl_全局变量.Close_Window_Prompt_Flag Then
            ' The close prompt appears only when the global flag is set, Save is available and the
            ' grid has rows. Answering No cancels the close and exits before the temporary file is
            ' deleted.
            If BtnSave.Enabled And BtnSave.Visible Then
                If DGV.Rows.Count > 0 Then
                    If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If
        If PD_MODE = "盘点" Then MyTempSave.Mdl_临时文件.Del_ALL(TempSave_Djbh_Rq)

    End Sub
    Private Sub cmbck_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbck.KeyDown, DTPrq.KeyDown, cmbdjbz.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control. After the remarks box, focus jumps to the
            ' input control's txtbhtm field when that control is visible.
            Me.SelectNextControl(sender, True, True, True, True)
            If sender.name = cmbdjbz.Name Then
                If UC_input_key1.Visible Then
                    UC_input_key1.txtbhtm.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub cmbck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        Dim rowsum As Decimal
        Dim jesum As Decimal
        Dim slsum As Decimal

        UC_input_key1.Set_CKname(cmbck.Text)
        If DGV.Rows.Count > 0 Then
            Dim sp As New Class_SP
            For index = 0 To DGV.Rows.Count - 1
                ' The pre-count quantity is read again for each bkid in the newly selected
                ' warehouse. 码洋 is 单价 × quantity and 实洋 is 成本单价 × quantity, both formatted; for
                ' example, 25 × 4 is stored as the formatted text of 100.
                DGV.Rows(index).Cells("盘点前数量").Value = sp.Get_SP_KCSL(DGV.Rows(index).Cells("bkid").Value, cmbck.Text)
                DGV.Rows(index).Cells("盘点前码洋").Value = CDec(DGV.Rows(index).Cells("单价").Value * DGV.Rows(index).Cells("盘点前数量").Value).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                DGV.Rows(index).Cells("盘点前实洋").Value = CDec(DGV.Rows(index).Cells("成本单价").Value * DGV.Rows(index).Cells("盘点前数量").Value).ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            Next
            '-----------总合计
            For index As Integer = 0 To DGV.Rows.Count - 1
                ' The cells hold formatted strings, which VB converts to Decimal when adding them
                ' to the totals.
                rowsum = rowsum + DGV.Rows(index).Cells("盘点前码洋").Value
                jesum = jesum + DGV.Rows(index).Cells("盘点前实洋").Value
                slsum = slsum + DGV.Rows(index).Cells("盘点前数量").Value
            Next
            lbpdqhjmy.Text = rowsum.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            LBpdqhjsy.Text = jesum.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
            LBpdqhjsl.Text = slsum.ToString(Mdl_全局变量.OC_format_Num)
            ' Mode 5 is called with no row and -1 values once all rows have been recalculated.
            JE_Row_Chg(5, Nothing, -1, -1, -1)

            If PD_MODE = "盘点" Then MyTempSave.Mdl_临时文件.Chg_CK(TempSave_Djbh_Rq, cmbck.Text)
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim msg As String
        Try
            ' Save is disabled during Save_dj so that a second click cannot start another save.
            ' Finally re-enables it even if Save_dj throws an exception.
            If BtnSave.Enabled = False Then Exit Sub
            BtnSave.Enabled = False
            msg = Save_dj(False, False)
            BtnSave.Enabled = True
            ' The form is cleared only when Save_dj returns a non-empty message.
            If msg <> "" Then
                Clear_val(False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            BtnSave.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Calls Save_dj with its second argument set to True and returns Save_dj's message.
    ''' </summary>
    Public Function Djsh(ByVal djbh As String) As String
        Return Save_dj(False, True)
    End Function
End Class
