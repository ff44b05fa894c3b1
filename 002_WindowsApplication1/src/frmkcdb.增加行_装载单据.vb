' Maintains the grid of transfer lines: adding a product line, changing quantities, loading saved
' documents and validating edited cells. Both loaders read database rows into a _Ret_Input_Val and
' pass each one to Add_row with Load_Dj_Flag set to True. Add_row looks up the product, appends a
' DataRow to Dt, rebinds DGV and calls JE_Row_Chg with code 1. Every quantity edit (Add_SL,
' Chg_SL, DGV_CellValidating) first saves the row's old quantity, 码洋 and 实洋. It then recomputes 码洋
' as quantity × 单价 and 实洋 as quantity × 成本单价, and passes the saved values to JE_Row_Chg with code
' 3. Option Compare Text makes the string comparisons here, such as the "调出" check,
' case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal
Partial Public Class frmkcdb
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' 通过按钮 调整数量 增加 选中行 数量
    ''' 此不调用update函数,即函数内部不更新 calc_sl_andje函数
    ''' </summary>
    ''' <param name="r"></param>
    ''' <param name="Add_SL"></param>
    ''' <remarks></remarks>
    Private Sub Add_SL(ByVal r As Integer, ByVal Add_SL As Decimal)
        ' The old values must be read before the quantity changes, because JE_Row_Chg receives
        ' them as the before-state of the row.
        Dim old_sl As Decimal, old_mz As Decimal, old_sz As Decimal

        old_sl = DGV.Rows(r).Cells("调拨数量").Value
        old_mz = DGV.Rows(r).Cells("码洋").Value
        old_sz = DGV.Rows(r).Cells("实洋").Value


        ' A negative Add_SL lowers the quantity. For example, quantity 5 plus 2 gives 7; with 单价
        ' 10 and 成本单价 6, 码洋 becomes 70 and 实洋 becomes 42.
        DGV.Rows(r).Cells("调拨数量").Value += Add_SL

        DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("调拨数量").Value * DGV.Rows(r).Cells("单价").Value
        DGV.Rows(r).Cells("实洋").Value = DGV.Rows(r).Cells("调拨数量").Value * DGV.Rows(r).Cells("成本单价").Value

        ' The cell's formatted display text is passed through OC_DbFiledVal_Ret_DecimalVal and the
        ' result is stored back, so the value follows the column's display format.
        DGV.Rows(r).Cells("码洋").Value = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("码洋").FormattedValue)
        DGV.Rows(r).Cells("实洋").Value = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("实洋").FormattedValue)

        ' Code 3 is the same code used by every quantity change in this class, paired with the
        ' saved old quantity and amounts.
        JE_Row_Chg(3, DGV.Rows(r), old_sl, old_mz, old_sz)

    End Sub

    ''' <summary>
    ''' 增加一行
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Add_row(ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val, _
                             ByVal Load_Dj_Flag As Boolean) As Boolean
        Dim ret As Boolean

        Dim SP As Class_SP
        Dim blReader As OleDb.OleDbDataReader = Nothing  '实例化对象,初始值为空
        Dim d_row As DataRow

        ' A Bkid of 0 means no product was given, so the function returns False without touching
        ' the grid.
        If Add_Row_Field.Bkid = 0 Then
            Return False
        End If

        ' Quantities above OC_Max_Val are rejected before any database access.
        If Add_Row_Field.sl > Mdl_全局常量.OC_Max_Val Then
            MessageBox.Show("录入的数量:【" & Add_Row_Field.sl.ToString & "】值太大!")

            Return False
        End If

        Me.Cursor = Cursors.WaitCursor
        SP = New Class_SP
        Try
            '检查 商品是否存在于 数据库中, 如果存在则读取并获取当前价格
            Call CNmain.RunSql(filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, Me.cmbck.Text, ""), blReader)
            If blReader.HasRows = False Then
                If Not IsNothing(blReader) Then
                    blReader.Close()
                End If
                Me.Cursor = Cursors.Default
                Return False
            End If

            ' When loading a document, or when the "新增一行" menu item is checked, the duplicate
            ' check is skipped, so each record becomes its own row.
            If Load_Dj_Flag Or Me.UC_input_key1.新增一行ToolStripMenuItem.Checked Then
                ''不检查
            Else
                ' A result of 1 or 2 means the input was merged into an existing row, so True is
                ' returned without adding a row. A result of 4 returns False. Results 0, 3 and any
                ' other value fall through to add a new row.
                Select Case check_samp_sp(Add_Row_Field)
                    Case Is = 1, 2
                        ''合并累加
                        Return True
                    Case Is = 3
                        ''增加新行
                    Case Is = 4
                        ''raise error
                        Return False
                    Case Is = 0
                        ''增加新行
                End Select

            End If

            ' Read moves to the first product row, which filed_SP_DR_ADD copies into the new
            ' DataRow. The sequence number is Dt.Rows.Count + 1, so with 3 existing rows it is 4.
            blReader.Read()
            d_row = Dt.NewRow()
            Call filed_SP_DR_ADD(d_row, blReader, Dt.Rows.Count + 1, cmbck.Text, False, True)

            d_row("选取") = False

            ' When loading a document, the cost price from the document replaces the looked-up
            ' one. Interactive adds keep the 成本单价 filled from the product lookup.
            If Load_Dj_Flag Then
                d_row("成本单价") = Add_Row_Field.Dj
            End If

            d_row("调拨数量") = Add_Row_Field.sl
            ' For example, 单价 12.5 and quantity 4 give 码洋 50.
            d_row("码洋") = d_row("单价") * d_row("调拨数量")
            d_row("实洋") = d_row("成本单价") * d_row("调拨数量")
            d_row("备注") = Add_Row_Field.Bz

            Dt.Rows.Add(d_row)
            DGV.DataSource = Dt  '' 此处会自动定位到 新增行上.因此在此处自动计算 增加的行的码洋 实洋
            ' A new row has no prior amounts, so zeros are passed as its old quantity, 码洋 and 实洋.
            Call JE_Row_Chg(1, DGV.Rows(DGV.Rows.Count - 1), 0, 0, 0)
            If DGV.RowCount > 0 Then    ''转动当前对象
                ' Focus moves to the first cell of the last grid row, where the appended row
                ' appears.
                DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            End If

            Add_row = True

        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Add_row = False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(blReader) Then
                blReader.Close()
            End If
        End Try
    End Function

    Private Sub 调整数量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 调整数量ToolStripMenuItem.Click

        Chg_SL()

    End Sub

    Private Sub Chg_SL()
        ' The dialog is built for the Db_zsd document type, and Using disposes it when the method
        ' exits, including on the early Exit Sub paths.
        Using frm As Frminput_Chg_SL = New Frminput_Chg_SL(YwDj_Type.Db_zsd)
        Dim i_row_index() As Integer
        Dim ii_pointer As Integer
        Dim Chg_Flag As Boolean

        Dim new_val As Decimal
        Dim Row As DataGridViewRow
        If frm Is Nothing OrElse frm.IsDisposed Then
            '不做任何事
        Else
            ' Cancelling the dialog leaves the grid unchanged.
            If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ReDim i_row_index(-1)
            ii_pointer = -1
            Chg_Flag = False
            Dim old_sl As Decimal = 0, old_mz As Decimal = 0, old_sz As Decimal = 0


            ' Rows are collected from the bottom up, so they are changed in reverse grid order.
            ' All rows are taken when OptRow_All is checked; otherwise only rows whose 选取 cell is
            ' True.
            For ii_row As Integer = DGV.Rows.Count - 1 To 0 Step -1
                If frm.OptRow_All.Checked Then
                    ii_pointer = ii_pointer + 1
                    ReDim Preserve i_row_index(ii_pointer)
                    i_row_index(ii_pointer) = ii_row
                    Chg_Flag = True
                Else
                    If Me.DGV.Rows(ii_row).Cells("选取").Value = True Then
                        ii_pointer = ii_pointer + 1
                        ReDim Preserve i_row_index(ii_pointer)
                        i_row_index(ii_pointer) = ii_row
                        Chg_Flag = True
                    End If
                End If
            Next

            If Chg_Flag = False Then     '如果没有行被 标记,则调整焦点行.
                ' With no marked rows and no current row, the index array stays empty, the loop
                ' below does nothing and the message reports 0 rows.
                If Not Me.DGV.CurrentRow Is Nothing Then
                    ii_pointer = ii_pointer + 1
                    ReDim Preserve i_row_index(ii_pointer)
                    i_row_index(ii_pointer) = Me.DGV.CurrentRow.Index
                    Chg_Flag = True
                End If
            End If

            For ii As Integer = 0 To i_row_index.GetUpperBound(0)
                Row = DGV.Rows(i_row_index(ii))
                old_sl = Row.Cells("调拨数量").Value
                old_mz = Row.Cells("码洋").Value
                old_sz = Row.Cells("实洋").Value


                ' The three options are replace, add or multiply. With TxtSL 3 and a current
                ' quantity of 5, the results are 3, 8 and 15.
                If frm.OptSL_New.Checked Then
                    new_val = frm.TxtSL.Text
                End If
                If frm.OptSL_Add.Checked Then
                    new_val = CDec(frm.TxtSL.Text) + Row.Cells("调拨数量").Value
                End If
                If frm.OptSL_x.Checked Then
                    new_val = CDec(frm.TxtSL.Text) * Row.Cells("调拨数量").Value
                End If
                ' A value at or above OC_Max_Val stops processing. Rows already changed keep their
                ' new values, and no summary message is shown.
                If new_val < Mdl_全局常量.OC_Max_Val Then
                    Row.Cells("调拨数量").Value = new_val
                Else
                    MessageBox.Show("第 " & (Row.Index + 1).ToString & " 行的调拨数量过大，修改失败！")
                    Exit Sub
                End If

                Row.Cells("码洋").Value = Row.Cells("调拨数量").Value * Row.Cells("单价").Value
                Row.Cells("实洋").Value = Row.Cells("调拨数量").Value * Row.Cells("成本单价").Value

                JE_Row_Chg(3, Row, old_sl, old_mz, old_sz)

            Next

            ' The count shown is the upper bound of the index array plus one.
            MessageBox.Show("已对 " & (i_row_index.GetUpperBound(0) + 1) & " 行的商品做了调拨数量修改。", "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        End Using
    End Sub

    ''' <summary>
    ''' 装载一个单据
    ''' </summary>
    ''' <param name="Djbh"> </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Load_TempSave_Dj(ByVal Djbh As String) As Boolean
        SqlStr = New Text.StringBuilder
        ' Temporary documents are keyed by 生成日期. Single quotes are doubled so the key stays inside
        ' the SQL literal. This query runs on CNsys, not CNmain.
        SqlStr.Append("select * from 临时单据 where 生成日期='" & Replace(Djbh, "'", "''") & "'")

        Dim blReader As OleDb.OleDbDataReader = Nothing  '实例化对象,初始值为空

        Me.Cursor = Cursors.WaitCursor
        Dim Input1 As Mdl_全局变量._Ret_Input_Val
        Dim Master_Flag As Boolean
        Dim ComboBox_Filed_Flag As Boolean

        Input1 = New Mdl_全局变量._Ret_Input_Val

        Try
            '' 读明细
            Call CNsys.RunSql(SqlStr.ToString, blReader)
            If blReader.HasRows = False Then
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！", MsgBoxStyle.OkOnly)
                Return False
            End If


            Master_Flag = False
            While blReader.Read
                If Not Master_Flag Then
                    ' The warehouse is applied only if it already exists in the combo list. Work
                    ' number and store name come from the current session values, not from the
                    ' record.
                    ComboBox_Filed_Flag = Mdl_填充.Check_CMB_Val_Exist(Me.cmbck, blReader.Item("仓库"))
                    If ComboBox_Filed_Flag Then
                        Me.cmbck.Text = blReader.Item("仓库")
                    End If

                    Me.txtgh.Text = OC_Curr_Gh
                    Me.txtStoreName.Text = OC_Curr_StoreName


                    Me.ZF_Flag = False

                End If

                Input1.Bkid = blReader.Item("bkid")
                Input1.sl = blReader.Item("数量")
                ' The cost price comes from SP.Get_Sp_CBDj for each product. Passing True to
                ' Add_row makes it use this price and skips merging. A row Add_row rejects is
                ' dropped, and loading continues.
                Input1.Dj = Me.SP.Get_Sp_CBDj(Input1.Bkid)
                Input1.Bz = ""

                Call Me.Add_row(Input1, True)


            End While

            Return True
        Catch ex As Exception
            MsgBox("读取临时保存单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(blReader) Then
                blReader.Close()
            End If
        End Try

    End Function

    Public Function Load_Dj(ByVal Djbh As String, ByVal Dj_Type As String) As Boolean
        SqlStr = New Text.StringBuilder
        SqlStr.Append("select * from ")
        Select Case Dj_Type
            Case Is = Mdl_全局变量.YwDj_Type.Db_zsd
                SqlStr.Append(" [调拨单] ")
            Case Is = Mdl_全局变量.YwDj_Type.Db_ydd
                SqlStr.Append(" [调拨待审核单] ")
        End Select
        ' Rows are ordered by id, so lines appear in the order they were saved.
        SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("'")
        SqlStr.Append(" order by [id]")

        Dim blReader As OleDb.OleDbDataReader = Nothing  '实例化对象,初始值为空

        Me.Cursor = Cursors.WaitCursor
        Dim Input1 As Mdl_全局变量._Ret_Input_Val
        Dim Master_Flag As Boolean
        Dim ComboBox_Filed_Flag As Boolean

        Input1 = New Mdl_全局变量._Ret_Input_Val

        Dim Class_Kh As Class_Kh = New Class_Kh

        Try
            Call CNmain.RunSql(SqlStr.ToString, blReader)
            If blReader.HasRows = False Then
                If Not IsNothing(blReader) Then
                    blReader.Close()
                End If
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！", MsgBoxStyle.OkOnly)
                Return False
            End If


            Master_Flag = False
            While blReader.Read
                ' Header fields are read from the first row only, because Master_Flag is set to
                ' True at the end of this block.
                If Not Master_Flag Then
                    Me.CmbDrDc.Text = blReader.Item("调拨方向")
                    Me.Uc_kh1.SetBh(blReader.Item("客户编号"))

                    Me.Txtdjbh.Text = blReader.Item("单据编号")
                    Me.Sou_djbh = Me.Txtdjbh.Text

                    Me.Sou_Dj_Type = Dj_Type

                    Me.txtgh.Text = blReader.Item("工号")
                    Me.txtStoreName.Text = blReader.Item("门店名称")
                    Me.txtjqbh.Text = blReader.Item("机器编号")

                    ' The warehouse is put into the combo's list before its text is set, so the
                    ' saved value can be shown.
                    Call Fill_CMB_NOSampVal(Me.cmbck, blReader.Item("仓库"))
                    Me.cmbck.Text = blReader.Item("仓库")

                    Me.cmbdjbz.Text = blReader.Item("单据备注")

                    ' A Db_ydd document is loaded with today's date; any other type keeps its
                    ' saved date.
                    Select Case Dj_Type
                        Case Is = (Mdl_全局变量.YwDj_Type.Db_ydd)
                            Me.DTPrq.Value = Now
                        Case Else
                            Me.DTPrq.Value = blReader.Item("日期")
                    End Select


                    Master_Flag = True

                End If

                Input1.Bkid = blReader.Item("bkid")
                Input1.Dj = blReader.Item("成本单价")
                Input1.sl = blReader.Item("调拨数量")
                Input1.Bz = blReader.Item("备注")

                ' Outgoing transfers are shown with negative quantities, so a stored 10 becomes
                ' -10 in the grid.
                If Me.CmbDrDc.Text = "调出" Then
                    Input1.sl = Input1.sl * -1
                End If

                Call Me.Add_row(Input1, True)


            End While

            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' Failure is returned through the function name after the error is shown.
            Load_Dj = False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(blReader) Then
                blReader.Close()
            End If

            ' This block runs after both success and failure. Db_zsd documents are always locked.
            ' Db_ydd documents are locked, with an explanation label, only when
            ' Check_djbh_StoreName returns False.
            Select Case Dj_Type
                Case Is = Mdl_全局变量.YwDj_Type.Db_zsd
                    Call Lock_All()
                Case Is = Mdl_全局变量.YwDj_Type.Db_ydd
                    If Check_djbh_StoreName(Dj_Type, {Djbh}) = False Then
                        Call Lock_All()
                        Me.lblock_readme.Text = "当前工号的权限不允许修改删除不是自已门店录入的业务单据!"
                        Me.lblock_readme.Visible = True
                    End If

            End Select

        End Try

    End Function

    ''' <summary>
    '''  单元格数据校验
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        ' A read-only grid skips validation entirely.
        If Me.DGV.ReadOnly Then Exit Sub
        Dim c_Dj As Decimal
        Dim cell_name As String
        Dim Old_mz As Decimal, Old_sz As Decimal, old_sl As Decimal   'DGV.Rows(r).Cells(c).Value   原值

        Dim rowIndex As Integer = e.RowIndex

        cell_name = DGV.Columns(e.ColumnIndex).Name.ToString
        Select Case cell_name
            Case Is = "调拨数量"
                ''此处设置当 更改数量的时候,要关闭自动修改明细的小数位数
                Try
                    If Not IsNumeric(e.FormattedValue.ToString) Then
                        ' Cancelling the event keeps the cell in edit mode until a number is
                        ' entered.
                        e.Cancel = True
                        MsgBox("要求录入数字！", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    Old_mz = 0
                    Old_sz = 0
                    old_sl = 0

                    ' Old values default to 0 when a cell is not numeric, such as an empty cell.
                    If IsNumeric(Me.DGV.Rows(e.RowIndex).Cells("码洋").Value) Then
                        Old_mz = Me.DGV.Rows(e.RowIndex).Cells("码洋").Value
                    End If
                    If IsNumeric(Me.DGV.Rows(e.RowIndex).Cells("实洋").Value) Then
                        Old_sz = Me.DGV.Rows(e.RowIndex).Cells("实洋").Value
                    End If
                    If IsNumeric(Me.DGV.Rows(e.RowIndex).Cells("调拨数量").Value) Then
                        old_sl = Me.DGV.Rows(e.RowIndex).Cells("调拨数量").Value
                    End If

                    If CDec(e.FormattedValue.ToString) > Mdl_全局常量.OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' The parsed value is written into the cell during validation, so the
                    ' recomputation below uses the new quantity.
                    Me.DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)

                    c_Dj = Me.DGV.Rows(e.RowIndex).Cells("成本单价").Value
                    Dim new_sl As Decimal = Me.DGV.Rows(e.RowIndex).Cells("调拨数量").Value


                    Me.DGV.Rows(e.RowIndex).Cells("码洋").Value = new_sl * Me.DGV.Rows(e.RowIndex).Cells("单价").Value
                    Me.DGV.Rows(e.RowIndex).Cells("实洋").Value = new_sl * c_Dj

                    Me.DGV.Rows(e.RowIndex).Cells("码洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(e.RowIndex).Cells("码洋").FormattedValue)
                    Me.DGV.Rows(e.RowIndex).Cells("实洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(e.RowIndex).Cells("实洋").FormattedValue)

                    ''此处设置当 更改数量的时候,要关闭自动修改明细的小数位数   其他情况会在 update函数中 关闭明细行的 变动连动
                    JE_Row_Chg(3, Me.DGV.Rows(e.RowIndex), old_sl, Old_mz, Old_sz)
                Catch ex As Exception
                    ' Any error during conversion or recomputation cancels the edit with the same
                    ' message as non-numeric input.
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End Try

            Case Is = "备注"
                ' 备注 is stored as entered text; other columns pass validation unchanged.
                Me.DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
        End Select


    End Sub

End Class
