' Builds and drives the stock-count grid on this form. Dgv_init defines the column layout in the
' DGVCOL_ arrays, builds the shared DataTable Dt from them and hands both to Class_Dgv for
' binding. It then limits which columns can be edited and applies the employee permission rules.
' Grid lines are added through Add_row, which Cread_New_dj_ToChgSL and Load_TempSave_Dj both call.
' Add_row relies on Dt having the columns Dgv_init creates. For ordinary entries it first asks
' check_samp_sp whether the item is already listed, and may then change that row through Add_SL or
' Replae_SL instead of adding a new one. Option Compare Text makes string comparisons here, such
' as the column-name Select Case, case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyStr
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyYgxx
Partial Public Class frmkcpd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the parallel column arrays (name, type, visibility, sort) one entry per line, then
    ''' creates Dt, binds the grid through Class_Dgv and sets editability and permissions.
    ''' </summary>
    Private Sub Dgv_init()
        Dim i As Integer = 0

        ' The order of these lines is the column order of Dt and of the grid. Other code addresses
        ' cells by name, such as the hidden "bkid" column used to detect duplicates, so renaming
        ' an entry breaks those lookups.
        DGVCOL_name(i) = "序号" : DGVCOL_Type(i) = GetType(Integer) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "选取" : DGVCOL_Type(i) = GetType(Boolean) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "bkid" : DGVCOL_Type(i) = GetType(Int64) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "条形码" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "品名" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "单位" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "单价" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "成本单价" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1

        DGVCOL_name(i) = "盘点数量" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "盘点码洋" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "盘点实洋" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "盘点前数量" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "盘点前码洋" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "盘点前实洋" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "盈亏数量" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "盈亏码洋" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "盈亏实洋" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "备注" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "已盘点" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1

        DGVCOL_name(i) = "书号" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "类别" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "库位" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "出版社" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "版次" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "著作" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "译者" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "开本" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "装帧" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "读者对象" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "页数" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "微商城分类" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "供应商" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1

        DGVCOL_name(i) = "当前仓库库存" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "总库存数" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "库存下限" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1

        DGVCOL_name(i) = "零售折扣" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "最低零售折扣" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1

        DGVCOL_name(i) = "批发折扣1" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "批发折扣2" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "最低批发折扣" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1

        DGVCOL_name(i) = "进货折扣" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "会员折扣" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1

        DGVCOL_name(i) = "最后进货价" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "提成点数" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "套装书" : DGVCOL_Type(i) = GetType(Boolean) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "库存提醒" : DGVCOL_Type(i) = GetType(Boolean) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "期刊" : DGVCOL_Type(i) = GetType(Boolean) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "积分商品" : DGVCOL_Type(i) = GetType(Boolean) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1

        DGVCOL_name(i) = "建档时间" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "最后销售时间" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "最后变更时间" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "最后进货时间" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        DGVCOL_name(i) = "商品简介" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = "" : i += 1
        ' The last entry does not increment i, so i ends as the index of the final column.
        DGVCOL_name(i) = "图片路径" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = ""

        ' Trims each array to exactly i+1 entries so GetUpperBound below matches the column count.
        ' DGVCOL_Sort is not trimmed.
        ReDim Preserve DGVCOL_name(i)
        ReDim Preserve DGVCOL_Type(i)
        ReDim Preserve DGVCOL_DispFlag(i)

        Dt = New DataTable
        For i = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next
        ' Class_Dgv receives the table, grid, column names and visibility flags before
        ' OC_Dt_To_Dgv binds them. Its table name is the form and grid names joined by a dot.
        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name()
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag()
        Class_Dgv.OC_Dt_To_Dgv()
        ' Column sorting is turned off so that row indexes stay in insertion order. Add_row relies
        ' on the last row being the one it just added.
        DGV.ReadOnly = False
        For i = 0 To DGV.Columns.Count - 1
            DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Only when saving is possible are the count quantity and remark left editable. Every
        ' other column is locked.
        If BtnSave.Enabled And BtnSave.Visible Then
            For i = 0 To DGV.Columns.Count - 1
                Select Case DGV.Columns(i).Name
                    Case "盘点数量", "备注"
                        DGV.Columns(i).ReadOnly = False
                    Case Else
                        DGV.Columns(i).ReadOnly = True
                End Select
            Next
        Else
            ' With saving disabled or hidden, the whole grid is read-only.
            DGV.ReadOnly = True
        End If
        ' Permissions are applied after editability is set. The editable-column coloring then runs
        ' last, on the final state.
        Check_Qx()
        YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)
    End Sub

    Private Sub Check_Qx()
        ' Two groups of cost-related and stock columns are passed to the shared permission
        ' routine. Without the "查看进货价" right, the three cost total labels are also hidden.
        Dim Limit_Col3() As String = New String() {"盘点实洋", "盘点前实洋", "盈亏实洋", "进货折扣", "最后进货价", "成本单价"}
        Dim Limit_Col4() As String = New String() {"总库存数"}
        Mdl_公共子程序.Set_DGV_YgQx(DGV, Limit_Col3, Limit_Col4)
        If OC_Check_Ygqx("查看进货价", False, "") = False Then
            LBhjsy.Visible = False
            LBpdqhjsy.Visible = False
            Lbykhjsy.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Function-key shortcuts run an action only while its button or input control is visible, and
    ''' for F5 also enabled.
    ''' </summary>
    Private Sub frmkcpd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                If UC_input_key1.Visible Then UC_input_key1._btnselect()
            Case Keys.F1
                If UC_input_key1.Visible Then UC_input_key1.txtbhtm.Focus()
            Case Keys.F4 '清空
                If Btncls.Visible Then Clear_val(True)
            Case Keys.F7 '删除当前（一行）
                If Btndelrow.Visible Then Del_Row()
            Case Keys.F5
                If btnFind_dj.Visible And btnFind_dj.Enabled Then btnFind_dj_Click(Me, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' 检测录入的商品是否已经存在于表格中,存在则按选定的方式处理并返回处理方式,不存在则返回0
    ''' </summary>
    Private Function check_samp_sp(ByVal Add_Row_Field As _Ret_Input_Val) As Integer
        ' Result codes: 0 means not found (or no handling mode chosen), 1 means accumulated, 2
        ' means replaced, 4 means skip, and -2 means the dialog could not be created.
        Dim Proc_Mode As Integer = 0
        ' Scans from the bottom up, so the match acted on is the lowest row with that bkid.
        For Row As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(Row).Cells("bkid").Value = Add_Row_Field.Bkid Then
                ' When prompting is enabled, a dialog shows the 1-based row number, the current
                ' count and the new quantity. It lets the user choose how to handle the duplicate.
                If UC_input_key1.进行提示并选择处理方式ToolStripMenuItem.Checked Then
                    Dim dlg As New frminput_samp_sp_proc(Row + 1, CDec(DGV.Rows(Row).Cells("盘点数量").Value), Add_Row_Field.Bkid, Add_Row_Field.sl, True)
                    dlg.Hide_AddNew_Btn()
                    If dlg Is Nothing OrElse dlg.IsDisposed = True Then
                        Return -2
                    End If
                    ' OK maps to accumulate, Yes to replace and Cancel to skip. Any other result
                    ' leaves the mode at 0.
                    Select Case dlg.ShowDialog()
                        Case Windows.Forms.DialogResult.OK
                            Proc_Mode = 1
                        Case Windows.Forms.DialogResult.Yes
                            Proc_Mode = 2
                        Case Windows.Forms.DialogResult.Cancel
                            Proc_Mode = 4
                    End Select
                    ' Ticking the "apply to all" box stores the chosen mode on the input control
                    ' for later entries.
                    If dlg.chkAll.Checked Then
                        UC_input_key1.Set_SampSp_Proc_Mode(Proc_Mode)
                    End If
                    dlg.Dispose()
                Else
                    ' Without prompting, the mode comes from the first checked menu option:
                    ' overwrite, then accumulate, then skip. If none is checked, the mode stays 0.
                    If UC_input_key1.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Checked Then
                        Proc_Mode = 2
                    ElseIf UC_input_key1.数量累加在相同商品上ToolStripMenuItem.Checked Then
                        Proc_Mode = 1
                    ElseIf UC_input_key1.跳过相同的商品不添加商品ToolStripMenuItem.Checked Then
                        Proc_Mode = 4
                    End If
                End If
                ' Only modes 1 and 2 change the row. Mode 4 leaves the grid as it is, and the
                ' caller then adds nothing.
                Select Case Proc_Mode
                    Case 1 '累加数量
                        Add_SL(Row, Add_Row_Field.sl)
                    Case 2 '直接替换数量
                        Replae_SL(Row, Add_Row_Field.sl)
                End Select
                Return Proc_Mode
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Overwrites the count of row r. The old quantity and amounts are read first so JE_Row_Chg
    ''' (mode 3) can adjust from them. For example, with an old quantity of 5 and New_SL of 8, it
    ''' receives 5 while the cell holds 8.
    ''' </summary>
    Private Sub Replae_SL(ByVal r As Integer, ByVal New_SL As Decimal)
        Dim SL_old As Decimal
        Dim JE_MY_old As Decimal
        Dim JE_SY_old As Decimal
        SL_old = CDec(DGV.Rows(r).Cells("盘点数量").Value)
        JE_MY_old = CDec(DGV.Rows(r).Cells("盘点码洋").Value)
        JE_SY_old = CDec(DGV.Rows(r).Cells("盘点实洋").Value)
        DGV.Rows(r).Cells("盘点数量").Value = New_SL
        JE_Row_Chg(3, DGV.Rows(r), SL_old, JE_MY_old, JE_SY_old)
    End Sub

    ''' <summary>
    ''' Adds Add_SL to the existing count of row r, for example 5 + 3 = 8. The pre-change quantity
    ''' and amounts are passed to JE_Row_Chg in the same way as in Replae_SL.
    ''' </summary>
    Private Sub Add_SL(ByVal r As Integer, ByVal Add_SL As Decimal)
        Dim SL_old As Decimal
        Dim JE_MY_old As Decimal
        Dim JE_SY_old As Decimal
        SL_old = CDec(DGV.Rows(r).Cells("盘点数量").Value)
        JE_MY_old = CDec(DGV.Rows(r).Cells("盘点码洋").Value)
        JE_SY_old = CDec(DGV.Rows(r).Cells("盘点实洋").Value)
        DGV.Rows(r).Cells("盘点数量").Value += Add_SL
        JE_Row_Chg(3, DGV.Rows(r), SL_old, JE_MY_old, JE_SY_old)
    End Sub

    '商品售完后,如果需要让单据优先完成,则创建一个更改数量的单据
    Public Function Cread_New_dj_ToChgSL(ByVal CkName As String, ByVal Bkid As Int64, ByVal SL As Decimal) As String
        Try
            ' The warehouse name is added to the combo before selecting it, so setting Text works
            ' even if the name was not listed.
            cmbck.Items.Add(CkName)
            cmbck.Text = CkName
            PD_MODE = "更改库存"
            Dim Add_Row_Field As New _Ret_Input_Val
            With Add_Row_Field
                .Bkid = Bkid
                .sl = SL
            End With
            ' Uses the non-load path, so the duplicate check in check_samp_sp applies here too.
            If Add_row(Add_Row_Field, False) = False Then Return ""
            cmbdjbz.Text = "更改库存"
            Return Save_dj(True, False)
        Catch ex As Exception
            MessageBox.Show("建立更改数量的单据失败！" & vbCrLf & ex.Message)
            Return ""
        End Try
    End Function

    Private Function Add_row(ByVal Add_Row_Field As _Ret_Input_Val, ByVal Load_Dj_Flag As Boolean) As Boolean
        ' A bkid of 0 is rejected with no message. A quantity above OC_Max_Val is rejected with a
        ' message.
        If Add_Row_Field.Bkid = 0 Then Return False
        If Add_Row_Field.sl > OC_Max_Val Then MessageBox.Show("录入的数量:【" & Add_Row_Field.sl.ToString & "】值太大!") : Return False

        Cursor = Cursors.WaitCursor
        Dim Mysp As New Class_SP
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            '商品不存在,则返回
            CNmain.RunSql(filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, cmbck.Text, ""), dr)
            If dr.HasRows = False Then
                If Not IsNothing(dr) Then dr.Close()
                Cursor = Cursors.Default
                Return False
            End If

            ' When loading a saved document, every stored line becomes its own row. For typed
            ' entries, an existing row may absorb the quantity instead.
            If Load_Dj_Flag = True Then '如果是 直接调入单据,则不检测是否sp,直接调入即可
            Else
                ' Modes 1 and 2 have already updated an existing row, so True is returned. Mode 4
                ' returns False. Any other code, including 0 and -2, falls through and adds a new
                ' row.
                Select Case check_samp_sp(Add_Row_Field)
                    Case 1, 2 '商品已经存在表格中
                        Return True
                    Case 4
                        Return False
                End Select
            End If
            dr.Read()
            Dim dr2 As DataRow = Dt.NewRow
            ' Fills the new row from the reader. Its sequence number is the current row count + 1.
            filed_SP_DR_ADD(dr2, dr, Dt.Rows.Count + 1, cmbck.Text, False, True)
            dr2("选取") = False
            dr2("盘点数量") = Add_Row_Field.sl
            ' Loaded documents supply the cost price and the pre-count quantity. Otherwise the
            ' pre-count quantity is the item's current stock in the selected warehouse.
            If Load_Dj_Flag Then
                dr2("成本单价") = Add_Row_Field.Dj
                dr2("盘点前数量") = Add_Row_Field.PdqSL
            Else
                dr2("盘点前数量") = Mysp.Get_SP_KCSL(dr2("bkid"), cmbck.Text)
            End If
            dr2("备注") = Add_Row_Field.Bz
            ' The pre-count totals are unit price or cost times the pre-count quantity. For
            ' example, with price 20, cost 12 and quantity 10, they are 200 and 120.
            dr2("盘点前码洋") = dr2("单价") * dr2("盘点前数量")
            dr2("盘点前实洋") = dr2("成本单价") * dr2("盘点前数量")
            ' The difference is counted minus pre-count quantity, for example 8 - 10 = -2, which
            ' is a loss of 2.
            dr2("盈亏数量") = dr2("盘点数量") - dr2("盘点前数量")
            ' Marked "是" if the item already carries a count flag for this warehouse, and "否" if
            ' not.
            dr2("已盘点") = IIf(SP_Pdflag_Check_already_Pdflag(dr2("bkid"), cmbck.Text), "是", "否")
            dr2("最后销售时间") = dr("最后销售时间")
            Dt.Rows.Add(dr2)
            DGV.DataSource = Dt
            ' The new row is always last. JE_Row_Chg gets zero old values because the row had no
            ' previous amounts.
            JE_Row_Chg(1, DGV.Rows(DGV.Rows.Count - 1), 0, 0, 0)
            Me.Set_PdFlag_Color()
            ' Moves the focus to the new row so it is shown.
            If DGV.RowCount > 0 Then DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            Return True
        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Cursor = Cursors.Default
            If Not IsNothing(dr) Then dr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reloads a temporarily saved document whose 生成日期 field equals Djbh. Single quotes are doubled
    ''' before the value is placed in the SQL text.
    ''' </summary>
    Public Function Load_TempSave_Dj(ByVal Djbh As String) As Boolean
        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select * from 临时单据 where 生成日期='" & Replace(Djbh, "'", "''") & "'")

        Cursor = Cursors.WaitCursor
        Dim Add_Row_Field As New _Ret_Input_Val
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            CNsys.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            Dim Mode_Change_Cmb_ck_Flag As Boolean = False
            ' Each stored line yields one Add_row call.
            Do While dr.Read
                If Mode_Change_Cmb_ck_Flag = False Then
                    ' The saved warehouse is selected only if the combo already lists it.
                    ' Otherwise the current selection stays. Employee number and store name come
                    ' from the current session.
                    If Check_CMB_Val_Exist(cmbck, dr("仓库")) Then
                        cmbck.Text = dr("仓库")
                    End If
                    txtgh.Text = OC_Curr_Gh
                    txtStoreName.Text = OC_Curr_StoreName
                    ZF_Flag = False
                End If
                With Add_Row_Field
                    .Bkid = dr("bkid")
                    .sl = dr("数量")
                    ' The pre-count quantity and cost price are looked up now, for the warehouse
                    ' selected at this point. They are not taken from the saved document.
                    .PdqSL = SP.Get_SP_KCSL(.Bkid, cmbck.Text)
                    .Dj = SP.Get_Sp_CBDj(.Bkid)
                    .Bz = ""
                End With
                ' The result of Add_row is not checked, so lines whose item is not found are
                ' skipped silently.
                Add_row(Add_Row_Field, True)
            Loop
            ' Returns True once the stored lines are processed, even if some were skipped.
            Return True
        Catch ex As Exception
            MsgBox("读取临时保存单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Cursor = Cursors.Default
            If Not IsNothing(dr) Then dr.Close()
        End Try
    End Function
End Class
