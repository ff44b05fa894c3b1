' Loads a stocktake document into the grid, changes counted quantities on chosen rows, checks
' quantities typed into the grid and keeps the form's running totals in sync. Load_Dj fills the
' header controls from the first record and passes each detail record to Add_row. Chg_SL and
' DGV_CellValidating write the new quantity, then call JE_Row_Chg with the row's old quantity,
' list amount and cost amount. JE_Row_Chg uses those old values to move the totals by the
' difference. The total labels hold the shared state: their text is read back as numbers on every
' call. Option Compare Text makes string comparisons here, such as "是" and "盘点", text comparisons.
Option Compare Text
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyTempSave

Partial Public Class frmkcpd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False when the document number has no rows or when reading fails, and True
    ''' otherwise. Committed documents are always locked after loading, while pending ones are
    ''' locked only when the store check fails.
    ''' </summary>
    Public Function Load_Dj(ByVal Djbh As String, ByVal Dj_Type As String) As Boolean
        ' For committed documents the temp-file flag is zeroed while rows are added; the Finally
        ' block sets it again from the company parameter on every exit path.
        If Dj_Type = YwDj_Type.Pd_zsd Then LOC_Int_pfjh_tempfile = 0
        SqlStr = New Text.StringBuilder
        '尝试读第一条记录，若不成功则说明单号不存在
        SqlStr.Append("select * from ")
        Select Case Dj_Type
            Case YwDj_Type.Pd_zsd
                SqlStr.Append(" [盘点单] ")
            Case YwDj_Type.Pd_ydd
                SqlStr.Append(" [盘点待审核单] ")
        End Select
        ' Single quotes are doubled so the number stays one SQL literal, e.g. A'1 becomes 'A''1'.
        SqlStr.Append(" where [单据编号]='" & Replace(Djbh, "'", "''") & "'")
        ' Ordering by id fixes which record supplies the header and keeps detail rows in stored
        ' order.
        SqlStr.Append(" order by [id]")
        Me.Cursor = Cursors.WaitCursor
        Dim Ret_val As New _Ret_Input_Val
        Dim Dr_Fd_Val As OleDbDataReader = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString, Dr_Fd_Val)
            ' With no rows the reader is closed and False is returned; the Finally block still
            ' runs, resetting the flag and applying locks.
            If Dr_Fd_Val.HasRows = False Then
                If IsNothing(Dr_Fd_Val) = False Then Dr_Fd_Val.Close()
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            Else
                Dim BFirst_Flag As Boolean = False '取单头时的标记
                Do While Dr_Fd_Val.Read
                    ' Every record carries the same header columns, so they are copied to the
                    ' controls only once, from the first record read.
                    If BFirst_Flag = False Then
                        Txtdjbh.Text = Dr_Fd_Val("单据编号")
                        Sou_djbh = Txtdjbh.Text
                        Sou_Dj_Type = Dj_Type
                        txtgh.Text = Dr_Fd_Val("工号")
                        txtStoreName.Text = Dr_Fd_Val("门店名称")
                        txtjqbh.Text = Dr_Fd_Val("机器编号")
                        Fill_CMB_NOSampVal(Me.cmbck, Dr_Fd_Val("仓库"))
                        Me.cmbck.Text = Dr_Fd_Val("仓库")
                        cmbdjbz.Text = Dr_Fd_Val("单据备注")
                        ' Pending documents take today's date, while committed ones keep the
                        ' stored date.
                        Select Case Dj_Type
                            Case YwDj_Type.Pd_ydd
                                Me.DTPrq.Value = Now
                            Case Else
                                Me.DTPrq.Value = Dr_Fd_Val("日期")
                        End Select
                        ' Any 作废 value other than "有效" marks the document as voided.
                        ZF_Flag = IIf(Dr_Fd_Val("作废") = "有效", False, True)
                        BFirst_Flag = True
                    End If
                    ' One Ret_val instance is reused, and its fields are overwritten for each
                    ' record before it is passed to Add_row.
                    Ret_val.Bkid = Dr_Fd_Val("bkid")
                    Ret_val.sl = Dr_Fd_Val("盘点数量")
                    Ret_val.PdqSL = Dr_Fd_Val("盘点前数量")
                    Ret_val.Bz = Dr_Fd_Val("备注")
                    Ret_val.Dj = Dr_Fd_Val("成本单价")
                    Add_row(Ret_val, True)
                Loop
            End If
            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(Dr_Fd_Val) = False Then Dr_Fd_Val.Close()
            ' Any parameter value other than "0" sets the flag to 1.
            LOC_Int_pfjh_tempfile = IIf(Read_gsxx_simp_para("批发进货创建临时文件") <> "0", 1, 0)
            '检查单据是否锁定 
            Select Case Dj_Type
                Case YwDj_Type.Pd_zsd
                    Lock_All()
                Case YwDj_Type.Pd_ydd
                    '检查权
                    If Check_djbh_StoreName(Dj_Type, New String() {Djbh}) = False Then
                        Lock_All()
                        Me.lblock_readme.Text = "当前工号的权限不允许修改删除不是自已门店录入的业务单据!"
                        Me.lblock_readme.Visible = True
                    End If
            End Select
        End Try
    End Function
    ''' <summary>
    ''' Only the last grid row is checked and coloured light red when its 已盘点 cell is "是"; an empty
    ''' grid does nothing.
    ''' </summary>
    Private Sub Set_PdFlag_Color()
        If DGV.Rows.Count < 1 Then Exit Sub
        '只对最后一行着色
        Dim Last_RowNum As Integer = DGV.Rows.Count - 1
        If IsNothing(DGV.Rows(Last_RowNum).Cells("已盘点")) = True Then Exit Sub
        If DGV.Rows(Last_RowNum).Cells("已盘点").Value.ToString = "是" Then
            DGV.Rows(Last_RowNum).DefaultCellStyle.BackColor = Color.FromArgb(255, 192, 192)
        End If
    End Sub

    Private Sub 调整数量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 调整数量ToolStripMenuItem.Click
        Chg_SL()
    End Sub
    ''' <summary>
    ''' Applies one quantity rule from Frminput_Chg_SL to the chosen rows, then updates the amounts
    ''' and totals for each row.
    ''' </summary>
    Private Sub Chg_SL()
        Using Frm As New Frminput_Chg_SL(YwDj_Type.Pd_zsd)
        If Frm Is Nothing OrElse Frm.IsDisposed Then
            Exit Sub
        End If
        ' A cancelled dialog leaves the grid untouched.
        If Frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim Rows_SelNum() As Integer = {}
        Dim Cnt_Row_Sel As Integer = -1
        Dim Bflag As Boolean = False

        Dim Sl_input, SoumySl, SouMY, souSy As Decimal

        SoumySl = 0
        SouMY = 0
        souSy = 0
        ' Rows are scanned from last to first, so Rows_SelNum holds indexes in descending order.
        ' The all-rows option takes every row; otherwise only rows whose 选取 cell is True are
        ' taken.
        For intCnt = DGV.Rows.Count - 1 To 0 Step -1
            If Frm.OptRow_All.Checked Then
                Cnt_Row_Sel += 1
                ReDim Preserve Rows_SelNum(Cnt_Row_Sel)
                Rows_SelNum(Cnt_Row_Sel) = intCnt
                Bflag = True
            ElseIf DGV.Rows(intCnt).Cells("选取").Value = True Then
                Cnt_Row_Sel += 1
                ReDim Preserve Rows_SelNum(Cnt_Row_Sel)
                Rows_SelNum(Cnt_Row_Sel) = intCnt
                Bflag = True
            End If
        Next
        ' With nothing ticked, the current row is used. With no current row either, the array
        ' stays empty, GetUpperBound gives -1, no row is changed, and the message reports 0 rows.
        If Bflag = False Then
            If Not DGV.CurrentRow Is Nothing Then
                Cnt_Row_Sel += 1
                ReDim Preserve Rows_SelNum(Cnt_Row_Sel)
                Rows_SelNum(Cnt_Row_Sel) = DGV.CurrentRow.Index
                Bflag = True
            End If
        End If
        ' The old quantity and amounts are read before the change, because JE_Row_Chg subtracts
        ' them from the totals.
        For intCnt = 0 To Rows_SelNum.GetUpperBound(0)
            Dim Dr As DataGridViewRow = DGV.Rows(Rows_SelNum(intCnt))
            SoumySl = Dr.Cells("盘点数量").Value
            SouMY = Dr.Cells("盘点码洋").Value
            souSy = Dr.Cells("盘点实洋").Value
            ' Example with pre-count 10, counted 3 and input 5: New gives 5, Add gives 8, multiply
            ' gives 15, and the pre-count option gives 13.
            If Frm.OptSL_New.Checked = True Then
                Sl_input = CDec(Frm.TxtSL.Text)
            End If
            If Frm.OptSL_Add.Checked = True Then
                Sl_input = CDec(Frm.TxtSL.Text) + Dr.Cells("盘点数量").Value
            End If
            If Frm.OptSL_x.Checked = True Then
                Sl_input = CDec(Frm.TxtSL.Text) * Dr.Cells("盘点数量").Value
            End If
            If Frm.OptSL_pd.Checked = True Then
                Sl_input = Dr.Cells("盘点前数量").Value + Dr.Cells("盘点数量").Value
            End If
            ' A value at or above OC_Max_Val stops the whole run at that row. Rows already handled
            ' keep their new values and totals, and the completion message is not shown.
            If Sl_input < OC_Max_Val Then
                Dr.Cells("盘点数量").Value = Sl_input
            Else '过大
                MessageBox.Show("第 " & (Dr.Index + 1).ToString & " 行的数量过大，修改失败！")
                Exit Sub
            End If
            Dr.Cells("盘点码洋").Value = Dr.Cells("盘点数量").Value * Dr.Cells("单价").Value
            Dr.Cells("盘点实洋").Value = Dr.Cells("盘点数量").Value * Dr.Cells("成本单价").Value
            ' Mode 3 moves the totals by the difference between the new and old values of this
            ' row.
            JE_Row_Chg(3, Dr, SoumySl, SouMY, souSy)
        Next
        MessageBox.Show("已对 " & (Rows_SelNum.GetUpperBound(0) + 1) & " 行的商品做了数量修改。", "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Using
    End Sub

    ''' <summary>
    ''' Clicks on header cells are ignored. When the location checkbox is ticked and the form is
    ''' visible, the clicked book's location is shown.
    ''' </summary>
    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        If e.ColumnIndex = -1 Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub

        Dim dr_bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value)
        If chkdoc_disp_kw.Checked = True And Me.Visible = True Then class_kw.disp_doc_kw(dr_bkid)
        If DGV.Columns(e.ColumnIndex).Name = "选取" Then
            ' A DBNull selection cell becomes True; otherwise the cell value is flipped.
            If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
                DGV.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only 盘点数量 and 备注 are handled; a read-only grid skips all checks.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly = True Then Exit Sub
        Dim ii As Integer
        ii = e.RowIndex

        Dim colname As String = DGV.Columns(e.ColumnIndex).Name.ToString
        If colname = "盘点数量" Then
            Try
                ' Cancelling keeps the user in the cell until a number is entered.
                If IsNumeric(e.FormattedValue.ToString) = False Then
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End If
                Dim Ck_MY, Ck_SY, Ck_SL As Decimal
                Ck_MY = 0
                Ck_SY = 0
                Ck_SL = 0
                ' Old amounts are captured before the cell is overwritten; non-numeric cells count
                ' as 0.
                If IsNumeric(DGV.Rows(e.RowIndex).Cells("盘点码洋").Value) = True Then Ck_MY = DGV.Rows(e.RowIndex).Cells("盘点码洋").Value
                If IsNumeric(DGV.Rows(e.RowIndex).Cells("盘点实洋").Value) = True Then Ck_SY = DGV.Rows(e.RowIndex).Cells("盘点实洋").Value
                If IsNumeric(DGV.Rows(e.RowIndex).Cells("盘点数量").Value) = True Then Ck_SL = DGV.Rows(e.RowIndex).Cells("盘点数量").Value

                Dim colname_val As String = DGV.Columns(e.ColumnIndex).Name.ToString
                If colname_val = "盘点数量" Then
                    If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' The parsed value is written right away so JE_Row_Chg computes with the new
                    ' quantity.
                    DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)
                End If
                JE_Row_Chg(3, DGV.Rows(ii), Ck_SL, Ck_MY, Ck_SY)
            Catch ex As Exception
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
            End Try
        ElseIf colname = "备注" Then
            DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Mode 1 adds a row, 2 removes one, 3 changes a quantity and 4 clears everything. Totals are
    ''' read from label text, and non-numeric text is treated as 0. The old-value arguments are used
    ''' only by mode 3.
    ''' </summary>
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Sousl As Decimal, ByVal Soumy As Decimal, ByVal SouSy As Decimal)
        Dim Dr_Mymy, Dr_Mysy, dr_sl As Decimal
        Dr_Mymy = 0
        Dr_Mysy = 0
        dr_sl = 0
        Dim Hj_Mymy, Hj_Mysy, HJsl As Decimal
        Hj_Mymy = 0
        Hj_Mysy = 0
        HJsl = 0
        If IsNumeric(lbhjmy.Text) = True Then Hj_Mymy = lbhjmy.Text
        If IsNumeric(LBhjsy.Text) = True Then Hj_Mysy = LBhjsy.Text
        If IsNumeric(LBhjsl.Text) = True Then HJsl = LBhjsl.Text
        If Not IsNothing(dr) Then
            ' List amount is unit price times quantity, and cost amount is cost price times
            ' quantity.
            dr.Cells("盘点码洋").Value = dr.Cells("单价").Value * dr.Cells("盘点数量").Value
            dr.Cells("盘点实洋").Value = dr.Cells("成本单价").Value * dr.Cells("盘点数量").Value

            ' Example: pre-count 10, counted 13, unit price 2 and pre-count list amount 20 give a
            ' gain of 3 and a list gain of 26 - 20 = 6.
            dr.Cells("盈亏数量").Value = dr.Cells("盘点数量").Value - dr.Cells("盘点前数量").Value
            dr.Cells("盈亏码洋").Value = dr.Cells("盘点码洋").Value - dr.Cells("盘点前码洋").Value
            dr.Cells("盈亏实洋").Value = dr.Cells("盘点实洋").Value - dr.Cells("盘点前实洋").Value
            Dr_Mymy = dr.Cells("盘点码洋").Value
            Dr_Mysy = dr.Cells("盘点实洋").Value
            dr_sl = dr.Cells("盘点数量").Value
        End If
        Class_Dgv.DgvRow_Row_Set_Color(dr, "盈亏数量")

        Select Case Row_Proc
            Case 1 '增加行记录
                ' The temp save record is written only in 盘点 mode.
                If PD_MODE = "盘点" Then
                    Add_Rec(New _TempSave With {.Djbh_RQ = TempSave_Djbh_Rq, _
                       .dwmc = "", _
                       .Ywlx = YwDj_Type.Pd_zsd, _
                       .Ck = cmbck.Text, _
                       .TH_Flag = False, _
                       .RowNum = dr.Cells("序号").Value, _
                       .Bkid = dr.Cells("bkid").Value, _
                       .Dj = dr.Cells("成本单价").Value, _
                       .SL = dr.Cells("盘点数量").Value, _
                       .ZK = 1 _
                       })
                End If

                ' Adding a row raises both the counted totals and the pre-count totals.
                lbhjmy.Text = (Hj_Mymy + Dr_Mymy).ToString(LOA_Str_dj_xsd)
                LBhjsy.Text = (Hj_Mysy + Dr_Mysy).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (HJsl + dr_sl).ToString(OC_format_Num)

                lbpdqhjmy.Text = (CDec(lbpdqhjmy.Text) + CDec(dr.Cells("盘点前码洋").Value)).ToString(LOA_Str_dj_xsd)
                LBpdqhjsy.Text = (CDec(LBpdqhjsy.Text) + CDec(dr.Cells("盘点前实洋").Value)).ToString(LOA_Str_dj_xsd)
                LBpdqhjsl.Text = (CDec(LBpdqhjsl.Text) + CDec(dr.Cells("盘点前数量").Value)).ToString(OC_format_Num)


            Case 3 '更改数量数据
                If PD_MODE = "盘点" Then
                    Chg_SL_DJ_ZK(TempSave_Djbh_Rq, dr.Cells("序号").Value, dr.Cells("盘点数量").Value, dr.Cells("成本单价").Value, 1)
                End If

                ' Example: a total of 100 with a row moving from 26 to 30 becomes 104. Pre-count
                ' totals stay put because the pre-count is fixed.
                lbhjmy.Text = (Hj_Mymy + Dr_Mymy - Soumy).ToString(LOA_Str_dj_xsd)
                LBhjsy.Text = (Hj_Mysy + Dr_Mysy - SouSy).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (HJsl + dr_sl - Sousl).ToString(OC_format_Num)

            Case 2 '减行记录
                If PD_MODE = "盘点" Then Del_Rec(TempSave_Djbh_Rq, dr.Cells("序号").Value)

                lbhjmy.Text = (Hj_Mymy - Dr_Mymy).ToString(LOA_Str_dj_xsd)
                LBhjsy.Text = (Hj_Mysy - Dr_Mysy).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (HJsl - dr_sl).ToString(OC_format_Num)

                ' Removing a row lowers both the counted totals and the pre-count totals.
                lbpdqhjmy.Text = CDec(CDec(lbpdqhjmy.Text) - dr.Cells("盘点前码洋").Value).ToString(LOA_Str_dj_xsd)
                LBpdqhjsy.Text = CDec(CDec(LBpdqhjsy.Text) - dr.Cells("盘点前实洋").Value).ToString(LOA_Str_dj_xsd)
                LBpdqhjsl.Text = CDec(CDec(LBpdqhjsl.Text) - dr.Cells("盘点前数量").Value).ToString(OC_format_Num)
            Case 4 '清空
                lbhjmy.Text = 0.ToString(LOA_Str_dj_xsd)
                LBhjsy.Text = 0.ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = 0.ToString(OC_format_Num)
                lbpdqhjmy.Text = 0.ToString(LOA_Str_dj_xsd)
                LBpdqhjsy.Text = 0.ToString(LOA_Str_dj_xsd)
                LBpdqhjsl.Text = 0.ToString(OC_format_Num)
                If PD_MODE = "盘点" Then
                    ' An existing temp key has its records deleted; an empty key is replaced by
                    ' the current timestamp.
                    If Not TempSave_Djbh_Rq = "" Then Del_ALL(TempSave_Djbh_Rq) Else TempSave_Djbh_Rq = Now.ToString("yyyy-MM-dd HH:mm:ss")
                End If
        End Select
        Dim Dr_YkMymy, Dr_YkMysy, Dr_Yksl As Decimal
        Dr_YkMymy = 0
        Dr_YkMysy = 0
        Dr_Yksl = 0
        If IsNumeric(lbpdqhjmy.Text) = True Then Dr_YkMymy = CDec(lbpdqhjmy.Text)
        If IsNumeric(LBpdqhjsy.Text) = True Then Dr_YkMysy = CDec(LBpdqhjsy.Text)
        If IsNumeric(LBpdqhjsl.Text) = True Then Dr_Yksl = CDec(LBpdqhjsl.Text)

        ' After every mode, each gain/loss total is recomputed as the counted total minus the
        ' pre-count total.
        lbykhjmy.Text = (CDec(lbhjmy.Text) - Dr_YkMymy).ToString(LOA_Str_dj_xsd)
        Lbykhjsy.Text = (CDec(LBhjsy.Text) - Dr_YkMysy).ToString(LOA_Str_dj_xsd)
        LBykhjsl.Text = (CDec(LBhjsl.Text) - Dr_Yksl).ToString(OC_format_Num)
    End Sub

    ''' <summary>
    ''' No return type is declared, so the Boolean result comes back as Object.
    ''' </summary>
    Private Function Check_Start_Input_Condition()
        If Me.cmbck.Text = "" Then
            MsgBox("请先选择您要盘点的仓库！")
            Return False
        End If
        Return True
    End Function

    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncls.Click
        Clear_val(True)
    End Sub

    Private Sub Clear_DGV()
        ' The new DataTable is replaced at once by the grid's bound table. Clear removes its rows
        ' but keeps its columns.
        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
        ' Mode 4 zeroes every total label and resets the temp save.
        JE_Row_Chg(4, Nothing, 0, 0, 0)
    End Sub

    Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndelrow.Click
        Del_Row()
    End Sub

End Class
