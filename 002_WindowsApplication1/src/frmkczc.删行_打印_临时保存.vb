' Code for the warehouse-transfer form's item grid: deleting rows, sorting by a column, refreshing
' stock columns when a warehouse changes, temporary save and restore, saving and printing. Row
' deletion passes each removed row's quantity, list amount and actual amount to JE_Row_Chg first,
' then renumbers the grid through Class_Dgv.OC_Dgv_XH_rewrite. Printing copies form fields and
' grid rows into a DataSet of three named tables, which a FastReport report reads. Option Compare
' Text makes string "=" ignore case, so "ASC" matches "asc" in the sort toggle.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.Fastreport_Prn
Imports WindowsApplication1.MyTempSave
Imports WindowsApplication1.MyInData

Partial Public Class frmkczc
    Inherits System.Windows.Forms.Form

    Private Sub Clear_DGV()
        ' The new DataTable is replaced at once by the grid's bound table. Clear empties that
        ' table, and JE_Row_Chg is then called with code 4, no row and zero amounts.
        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
        JE_Row_Chg(4, Nothing, 0, 0, 0)
    End Sub

    Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndelrow.Click
        Del_Row()
    End Sub

    ''' <summary>
    ''' Deletes every row whose 选取 cell is true. If none is ticked, it deletes only the current row;
    ''' if there is no current row either, it just shows a message.
    ''' </summary>
    Private Sub Del_Row()
        Dim del As Integer
        Dim Del_flag As Boolean
        If MessageBox.Show("您确认要删除表格中选取的行吗？", "删除行", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = vbNo Then Exit Sub
        Del_flag = False
        ' Walks backwards so RemoveAt does not shift rows not yet checked. For example, with rows
        ' 1 and 3 ticked in a 5-row grid, row 3 goes first, and row 1 is still at index 1.
        For del = DGV.Rows.Count - 1 To 0 Step -1
            If OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(del).Cells("选取").Value) Then
                ' JE_Row_Chg runs before the removal, while the row's cells can still be read.
                JE_Row_Chg(2, DGV.Rows(del), DGV.Rows(del).Cells("数量").Value, DGV.Rows(del).Cells("码洋").Value, DGV.Rows(del).Cells("实洋").Value)
                DGV.Rows.RemoveAt(del)
                Del_flag = True
            End If
        Next
        If Del_flag = False Then
            If Not (DGV.CurrentRow Is Nothing) Then
                JE_Row_Chg(2, DGV.CurrentRow, DGV.CurrentRow.Cells("数量").Value, DGV.CurrentRow.Cells("码洋").Value, DGV.CurrentRow.Cells("实洋").Value)
                DGV.Rows.Remove(DGV.CurrentRow)
                Del_flag = True
            End If
        End If
        If Del_flag Then
            ' Runs only after something was removed, so that row numbers stay continuous.
            Class_Dgv.OC_Dgv_XH_rewrite()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
    End Sub


    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Dim MyDV As DataView = Dt.DefaultView '改成视图
        Dim Sort_Str As String

        ' DGVCOL_Sort holds the direction for each column's next click. Blank or "asc" sorts
        ' ascending and stores "desc", so clicking 数量 twice gives "数量 asc" and then "数量 desc".
        If DGVCOL_Sort(e.ColumnIndex) = "" Or DGVCOL_Sort(e.ColumnIndex) = "asc" Then
            Sort_Str = "asc"
            DGVCOL_Sort(e.ColumnIndex) = "desc"
        Else
            Sort_Str = "desc"
            DGVCOL_Sort(e.ColumnIndex) = "asc"
        End If
        MyDV.Sort = DGV.Columns(e.ColumnIndex).Name & " " & Sort_Str ' 修改排序方式
        ' ToTable builds a new table in the sorted order. Dt and the grid are rebound to it, so
        ' the new order stays after the view is gone.
        Dt = MyDV.ToTable
        DGV.DataSource = Dt
        Class_Dgv.OC_Dgv_XH_rewrite()
        Re_Creat_ALL(TempSave_Djbh_Rq, "", cmbckout.Text, Mdl_全局变量.YwDj_Type.Zc_zsd, False, DGV)
    End Sub


    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim F_DgvSet As frmDgvMenu
        F_DgvSet = New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag())
        ' The settings dialog opens at the mouse position. Check_Qx runs after it is disposed.
        F_DgvSet.Left = MousePosition.X
        F_DgvSet.Top = MousePosition.Y
        F_DgvSet.ShowDialog()
        F_DgvSet.Dispose()
        Check_Qx()
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' If the save button is usable, the document is unsaved. Printing is then refused unless
        ' LOA_Int_dj_nosave_prn is nonzero, and it uses type Zc_ydd. Otherwise it uses Zc_zsd.
        If BtnSave.Enabled And BtnSave.Visible Then
            If LOA_Int_dj_nosave_prn = 0 Then
                MessageBox.Show("请先保存单据，再进行打印！")
                Exit Sub
            End If
            Prn_Dj(Mdl_全局变量.YwDj_Type.Zc_ydd)
        Else
            Prn_Dj(Mdl_全局变量.YwDj_Type.Zc_zsd)
        End If
    End Sub

    Public Sub Prn_Dj(ByVal Djtype As String, Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Dim DS_prn As New DataSet
        Dim Dt_Gsxx As New DataTable
        Dim Dt_Dj As DataTable
        Dim Dt_mx As DataTable
        ' The names 公司信息, 单据汇总 and 明细记录 are the table names the report sees after RegisterData.
        Dt_Gsxx.TableName = "公司信息"
        DS_prn.Tables.Add(Dt_Gsxx)
        Dt_Dj = New DataTable   '取单据信息表
        Dt_Dj.TableName = "单据汇总"
        DS_prn.Tables.Add(Dt_Dj)
        Dt_mx = New DataTable  '取表格内容
        Dt_mx.TableName = "明细记录"
        DS_prn.Tables.Add(Dt_mx)
        Prn_Fill_Gsxx(Dt_Gsxx)
        ' The document number is printed only for type Zc_zsd or when Sou_djbh is not blank.
        ' Otherwise the field is empty.
        Dt_Add_ColAndVal_Str(Dt_Dj, "单据编号", IIf(Djtype = Mdl_全局变量.YwDj_Type.Zc_zsd Or Sou_djbh <> "", Txtdjbh.Text, ""))
        Dt_Add_ColAndVal_Str(Dt_Dj, "制单工号", txtgh.Text)
        Dt_Add_ColAndVal_Str(Dt_Dj, "门店名称", txtStoreName.Text)
        Dt_Add_ColAndVal_Str(Dt_Dj, "机器编号", txtjqbh.Text)
        Dt_Add_ColAndVal_Str(Dt_Dj, "是否作废", IIf(ZF_Flag = False, "", "作废"))
        Dt_Add_ColAndVal_Str(Dt_Dj, "制单日期", DTPrq.Value.ToString(Mdl_全局变量.OC_format_Date))
        Dt_Add_ColAndVal_Str(Dt_Dj, "转出仓库", cmbckout.Text)
        Dt_Add_ColAndVal_Str(Dt_Dj, "转入仓库", cmbckin.Text)
        Dt_Add_ColAndVal_Str(Dt_Dj, "单据备注", cmbdjbz.Text)
        Dt_Add_ColAndVal_Str(Dt_Dj, "数量合计", LBhjsl.Text)
        Dt_Add_ColAndVal_Str(Dt_Dj, "码洋合计", lbhjmy.Text)
        Dt_Add_ColAndVal_Str(Dt_Dj, "实洋合计", Lbhjsy.Text)
        Dim F_Ptn_Set As frmprndj
        Prn_Fill_Dgv_To_DataTable(Dt_mx, DGV, True, True)
        Dim Rep As New FastReport.Report
        Rep.RegisterData(DS_prn)
        Rep.PrintSettings.ShowDialog = False
        ' Edit mode loads the given report file and opens the designer. Nothing is printed.
        If _Edit_Flag Then
            Rep.Load(_FrxFilename)
            Rep.Design()
        Else
            Rep.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_zc)
            Rep.PrintSettings.ShowDialog = False
            ' With no printer name, a dialog picks the report file, printer and copy count. Cancel
            ' exits without printing. The Finally block disposes the dialog even on the early Exit
            ' Sub paths.
            If _PrinterName = "" Then
                F_Ptn_Set = New frmprndj(DGV, LOC_Str_PrnFile_zc, Mdl_全局变量.YwDj_Type.Zc_zsd)
                Try
                    If F_Ptn_Set.ShowDialog() <> DialogResult.OK Then Exit Sub
                    Rep.Load(Application.StartupPath & "\" & F_Ptn_Set.cmbprnfilename.Text)
                    Rep.PrintSettings.Printer = F_Ptn_Set.CmbPrinter.Text
                    Rep.PrintSettings.Copies = Convert.ToInt32(F_Ptn_Set.NUDcopierNum.Value)

                    ' Preview shows the report and returns without printing.
                    If F_Ptn_Set.Pre_Flag Then '如果点击的预览，就显示预览窗口
                        Rep.Show(True)
                        Exit Sub
                    End If
                Finally
                    F_Ptn_Set.Dispose()
                End Try
            Else
                ' If a printer name is given, the dialog is skipped and the default report file is
                ' printed.
                Rep.PrintSettings.Printer = _PrinterName
            End If
            Rep.Print()
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub cmbck_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPrq.KeyDown, cmbckout.KeyDown, cmbckin.KeyDown, cmbdjbz.KeyDown
        ' Enter moves focus to the next control. Leaving the remark combo jumps to the input
        ' control's text box when it is visible.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
            If sender.name = cmbdjbz.Name Then
                If UC_input_key1.Visible Then
                    UC_input_key1.txtbhtm.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub cmbckout_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbckout.SelectedIndexChanged
        Dim i As Integer
        ' Every row's 转出仓库库存 cell is reloaded by bkid for the new warehouse, and Chg_CK is called
        ' only when the grid has rows.
        UC_input_key1.Set_CKname(cmbckout.Text)
        '更改表格内所有商品库存
        If DGV.Rows.Count > 0 Then
            Dim SP_Stock As New Class_SP
            For i = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("转出仓库库存").Value = SP_Stock.Get_SP_KCSL(DGV.Rows(i).Cells("bkid").Value, cmbckout.Text)
            Next
            Chg_CK(TempSave_Djbh_Rq, cmbckout.Text)
        Else

        End If
    End Sub

    Private Sub cmbckin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbckin.SelectedIndexChanged
        Dim i As Integer
        ' Same refresh for 转入仓库库存, with no Chg_CK call.
        If DGV.Rows.Count > 0 Then
            Dim SP_Stock As New Class_SP
            For i = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("转入仓库库存").Value = SP_Stock.Get_SP_KCSL(DGV.Rows(i).Cells("bkid").Value, cmbckin.Text)
            Next
        Else

        End If
    End Sub

    Private Sub 将当前记录保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 将当前记录保存ToolStripMenuItem.Click
        Dim temp_save As _Temp_Save_djmx()
        Dim Temp_save_Title As String
        ' A Nothing result aborts the save. The loop writes one array element per grid row by
        ' index. The title includes the document number and a timestamp, so each save gets its own
        ' name.
        temp_save = TempSave_Init(DGV)
        If temp_save Is Nothing Then Exit Sub
        Temp_save_Title = "临时文件_转仓_" & Txtdjbh.Text & "_" & Now.ToString(Mdl_全局变量.OC_format_DateTime)
        For i As Integer = 0 To DGV.Rows.Count - 1
            temp_save(i).ywlx = Mdl_全局变量.YwDj_Type.Zc_zsd
            temp_save(i).mc = Temp_save_Title
            temp_save(i).bkid = DGV.Rows(i).Cells("bkid").Value
            temp_save(i).sl = DGV.Rows(i).Cells("数量").Value
        Next
        Temp_DJ_Save(temp_save)
    End Sub

    Private Sub 读回保存的记录ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 读回保存的记录ToolStripMenuItem.Click
        UC_input_key1.Read_Temp_Save(Mdl_全局变量.YwDj_Type.Zc_zsd)
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim djbh As String
        Try
            ' The button is disabled during Save_dj so a second click cannot start another save.
            ' Finally re-enables it even when Save_dj throws. The form is cleared only when a
            ' document number comes back.
            If BtnSave.Enabled = False Then Exit Sub


            BtnSave.Enabled = False

            djbh = Save_dj(False, False)
            BtnSave.Enabled = True
            If djbh <> "" Then Clear_val(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            BtnSave.Enabled = True
        End Try
    End Sub

    Private Function Check_Start_Input_Condition()
        ' Fails with a message when either warehouse box is blank.
        If cmbckout.Text = "" Or cmbckin.Text = "" Then
            MsgBox("请先选择您要转仓的仓库！")
            Return False
        End If
        Return True
    End Function

    Public Function Djsh(ByVal djbh As String, ByVal Already_Js_Flag As Boolean) As String
        ' Calls Save_dj with True as its first flag, passes Already_Js_Flag through, and returns
        ' the document number it gives.
        Djsh = Save_dj(True, Already_Js_Flag)
    End Function

End Class
