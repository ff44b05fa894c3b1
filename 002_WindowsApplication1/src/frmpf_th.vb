' Records a new pickup against an existing wholesale document. Rows are copied from the owning
' frmpf grid into a local DataTable with extra pickup columns, the user types this pickup's
' quantity, date and note, and the result is saved. On Shown, Dgv_init builds and binds the empty
' table first, then load_djmx fills it, so that order must be kept. CellValidating keeps the
' subtotal and remaining columns in step with the typed quantity. save_dj writes a history row and
' adds to the detail quantity for each line with a nonzero amount, then update_dj_thjd recomputes
' the document's overall pickup status.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.lODOP_Printing 'lodop必备命名空间
Imports WindowsApplication1.MY_Class_01
Imports WindowsApplication1.MyVal
Public Class frmpf_th
    Dim YwDjTable As New Class_Ywdj_Table
    ''' <summary>
    ''' The owning wholesale form; load_djmx reads its grid, document number and customer, so it
    ''' must be fully loaded before this form is shown.
    ''' </summary>
    Dim frmpfdj As frmpf
    Sub New(ByRef _frmpfdj As frmpf)

        ' 此调用是可视化窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        frmpfdj = _frmpfdj
    End Sub

    Private Sub frmpf_th_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Builds the column layout first, because load_djmx adds rows to the Dt that Dgv_init
        ' creates.
        load_djmx()
    End Sub
    Private Sub load_djmx()

        Dgv_init()

        ' The parent grid must be bound to a DataTable holding 数量, 提货数量 and every column of Dt not
        ' handled below, since the Case Else branch reads each caption by name.
        Dim dgvpf As DataTable = frmpfdj.DGV.DataSource
        With dgvpf
            lbdjbh.Text = frmpfdj.Txtdjbh.Text
            lbkhmc.Text = frmpfdj.Uc_kh1.Getmc
            ' Example: a parent row with 数量 10 and 提货数量 4 gives 已提货 4, 小计 4, 剩余 6, 本次 0, and
            ' today's date as 本次提货日期.
            For k As Integer = 0 To .Rows.Count - 1
                Dim rk As DataRow = Dt.NewRow
                For k11 As Integer = 0 To Dt.Columns.Count - 1
                    Select Case Dt.Columns(k11).Caption
                        Case "本次提货数量"
                            rk(Dt.Columns(k11).Caption) = 0
                        Case "本次提货日期"
                            rk(Dt.Columns(k11).Caption) = Now.ToString(OC_format_Date)
                        Case "本次提货备注"
                            rk(Dt.Columns(k11).Caption) = ""

                        ' Only applies if Dt carries a 选取 column; the column list in Dgv_init does
                        ' not declare one itself.
                        Case "选取"
                            rk(Dt.Columns(k11).Caption) = False
                        Case "已提货数量", "小计提货数量"
                            ' Nothing has been entered for this pickup yet, so the running
                            ' subtotal starts equal to what was already picked up.
                            rk(Dt.Columns(k11).Caption) = .Rows(k).Item("提货数量")
                        Case "剩余提货数量"
                            rk(Dt.Columns(k11).Caption) = OC_DbFiledVal_Ret_DecimalVal(.Rows(k).Item("数量")) - OC_DbFiledVal_Ret_DecimalVal(.Rows(k).Item("提货数量"))

                        Case Else
                            rk(Dt.Columns(k11).Caption) = .Rows(k).Item(Dt.Columns(k11).Caption)

                    End Select
                Next
                Dt.Rows.Add(rk)
            Next

            ' Rebinds the grid to the now filled table after Dgv_init bound it while it was still
            ' empty.
            DGV.DataSource = Dt
        End With
    End Sub
    Private Sub Dgv_init()
        Dim i As Integer = 0
        ' Each index i fills the same slot in all four arrays, and that order becomes the column
        ' order of Dt.
        DGVCOL_name(i) = "序号" : DGVCOL_Type(i) = GetType(Integer) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "bkid" : DGVCOL_Type(i) = GetType(Long) : DGVCOL_DispFlag(i) = False : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "条形码" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "品名" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "单位" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "数量" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "已提货数量" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "提货日期" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "本次提货数量" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "本次提货日期" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "本次提货备注" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "小计提货数量" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "剩余提货数量" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "当前仓库库存" : DGVCOL_Type(i) = GetType(Decimal) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "类别" : DGVCOL_Type(i) = GetType(String) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "批发id" : DGVCOL_Type(i) = GetType(Integer) : DGVCOL_DispFlag(i) = True : DGVCOL_Sort(i) = ""


        ' Trims the arrays to i+1 entries (16 here), so the GetUpperBound loop and the two getters
        ' see only the defined columns; DGVCOL_Sort keeps its full size.
        ReDim Preserve DGVCOL_name(i) : ReDim Preserve DGVCOL_Type(i) : ReDim Preserve DGVCOL_DispFlag(i)
        ' A fresh table replaces the field each call, so any earlier rows are dropped.
        Dt = New DataTable
        For k As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(k), DGVCOL_Type(k))
        Next

        With Class_Dgv
            .T_Add_NO = True
            .T_Dgv = DGV
            .T_Dt = Dt
            .T_RowHeadersVisible = True
            .T_SQLreader = Nothing
            .T_Sumcol_hjcols = {}
            .T_Sumcol_Text = ""
            .T_table_Name = Me.Name & "." & DGV.Name
            .T_DGVCOL_name = Get_DGVCOL_Name
            .T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
            .T_Add_Select = True
            .OC_Dt_To_Dgv()
        End With

        ' The grid is made editable, and then every column except the three 本次 input columns is
        ' locked again.
        DGV.ReadOnly = False
        For k As Integer = 0 To DGV.Columns.Count - 1
            Select Case DGV.Columns(k).Name
                Case "本次提货数量", "本次提货日期", "本次提货备注"
                    DGV.Columns(k).ReadOnly = False
                Case Else
                    DGV.Columns(k).ReadOnly = True
            End Select
        Next

        YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)
    End Sub
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly = True Then Exit Sub
        Dim row As Integer = e.RowIndex
        Dim sth As String = DGV.Columns(e.ColumnIndex).Name.ToString

        Select Case sth
            Case "本次提货数量"
                Try
                    ' Setting e.Cancel keeps the focus in the cell until a number is entered.
                    If Not IsNumeric(e.FormattedValue.ToString) Then
                        e.Cancel = True
                        MsgBox("要求录入数字！", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    Dim jhsl As Decimal = 0
                    Dim bcsl As Decimal = 0
                    Dim xjsl As Decimal = 0
                    Dim shyl As Decimal = 0

                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("已提货数量").Value) Then jhsl = CDec(DGV.Rows(e.RowIndex).Cells("已提货数量").Value)
                    ' Values above OC_Max_Val are refused before they reach the cell.
                    If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' The typed value is written to the cell first because the next step reads
                    ' 本次提货数量 back from that cell. Example: 数量 10, 已提货 4, typed 3 gives 小计 7 and 剩余
                    ' 3.
                    DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString) '必须放在这里。。 

                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("本次提货数量").Value) Then bcsl = CDec(DGV.Rows(e.RowIndex).Cells("本次提货数量").Value)

                    xjsl = jhsl + bcsl
                    ' There is no lower limit, so entering more than is left makes 剩余 negative;
                    ' save_dj asks about such rows.
                    shyl = DGV.Rows(e.RowIndex).Cells("数量").Value - xjsl
                    DGV.Rows(e.RowIndex).Cells("小计提货数量").Value = xjsl
                    DGV.Rows(e.RowIndex).Cells("剩余提货数量").Value = shyl

                Catch ex As Exception
                    ' Any conversion failure above ends up here, and the edit is rejected the same
                    ' way as a non-numeric entry.
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                End Try
            Case "备注"
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString '必须放在这里。。 
        End Select

    End Sub
    ''' <summary>
    ''' Fixed at 101 slots; Dgv_init fills the leading ones and then trims the arrays.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String
    ''' <summary>
    ''' Returns the array itself, so Class_Dgv sees the same trimmed list that Dgv_init built.
    ''' </summary>
    Public ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            Return DGVCOL_name
        End Get
    End Property
    Public ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    ''' <summary>
    ''' Fills every row with the full remaining amount. Example: 数量 10, 已提货 4 gives 本次 6, 小计 10, 剩余
    ''' 0. These are set in code, so CellValidating does not run for them.
    ''' </summary>
    Private Sub btnallth_Click(sender As Object, e As EventArgs) Handles btnallth.Click
        For Each row As DataGridViewRow In DGV.Rows
            row.Cells("本次提货数量").Value = OC_DbFiledVal_Ret_DecimalVal(row.Cells("数量").Value) - OC_DbFiledVal_Ret_DecimalVal(row.Cells("已提货数量").Value)
            row.Cells("小计提货数量").Value = row.Cells("数量").Value
            row.Cells("剩余提货数量").Value = 0
        Next
    End Sub

    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        If save_dj() = True Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The first pass only asks about rows whose remaining amount is negative; answering No returns
    ''' before any database write.
    ''' </summary>
    Private Function save_dj()
        Try

            Dim num As Integer = 0 '用于储存本次保存提货记录的条数。如果为0，就报错：要求录入提货数量!
            For Each row As DataGridViewRow In DGV.Rows
                Dim shl As Decimal = OC_DbFiledVal_Ret_DecimalVal(row.Cells("剩余提货数量").Value)
                If shl < 0 Then
                    If MessageBox.Show("表格第 " & row.Index + 1 & "行,本次提货数超出了订单数,您要继续吗?", "提醒", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        save_dj = False
                        Exit Function
                    End If
                End If
                '也不判断了，允许多提。
            Next
            Dim sqlstr As String = ""
            ' All rows are written in one transaction, so a failed row leaves none of them saved.
            CNmain.BeginTransaction()
            ' The second pass writes a history row and updates the detail line for each row with a
            ' pickup amount.
            For Each row As DataGridViewRow In DGV.Rows
                Dim bcsl = OC_DbFiledVal_Ret_DecimalVal(row.Cells("本次提货数量").Value)
                If bcsl = 0 Then Continue For '没有录入本次提货数,跳过
                sqlstr = "insert into 提货进度表 (单据类型,单据编号,bkid,数量,日期,备注,保存时间,批发id) values ("
                ' Single quotes in the text values are doubled before being placed in the SQL
                ' literal.
                sqlstr &= "'" & YwDj_Type.Pf_zsd & "','" & lbdjbh.Text.Replace("'", "''") & "'," & row.Cells("bkid").Value & "," & bcsl & ",'" & row.Cells("本次提货日期").Value.ToString.Replace("'", "''") & "','" & row.Cells("本次提货备注").Value.ToString.Replace("'", "''") & "','" & Now.ToString(OC_format_DateTime) & "'," & row.Cells("批发id").Value & ")"
                CNmain.RunSql(sqlstr)

                ' Adds to the stored 提货数量 instead of overwriting it, matching the line by document
                ' number, bkid and 批发id.
                sqlstr = "update 批发明细表 set 提货数量=提货数量 + " & bcsl & ",提货日期='" & row.Cells("本次提货日期").Value.ToString.Replace("'", "''") & "' where 单据编号='" & lbdjbh.Text.Replace("'", "''") & "' and bkid=" & row.Cells("bkid").Value.ToString & " and id=" & row.Cells("批发id").Value
                CNmain.RunSql(sqlstr)
                num += 1
            Next
            CNmain.Commit()
            ' When every row had a zero amount, nothing was written, the method returns False, and
            ' btnsave_Click leaves the form open.
            If num = 0 Then
                MessageBox.Show("您还没有录入本次的提货数量!")
                save_dj = False
                Exit Function
            Else
                ' The status recompute runs after Commit, outside the transaction.
                update_dj_thjd(lbdjbh.Text)
                MessageBox.Show("提货操作已保存!")
                Me.Close()
            End If
            save_dj = True
        Catch ex As Exception
            ' Any exception in either pass lands here and rolls the transaction back before
            ' reporting.
            CNmain.Rollback()
            MessageBox.Show("保存单据提货数量失败!" & vbCrLf & ex.Message)
            save_dj = False
        End Try
    End Function

    ''' <summary>
    ''' Sums 数量 and 提货数量 over all detail lines of the document. 0 picked up gives 待提货; equal totals
    ''' give 已提货, including when both are 0; anything else gives 部分提货. Example: 10 and 4 gives 部分提货,
    ''' and 10 and 12 also gives 部分提货.
    ''' </summary>
    Private Function update_dj_thjd(djbh As String)
        Dim rd As OleDb.OleDbDataReader = Nothing
        Try
            ' The sum query uses lbdjbh.Text while the update uses djbh; the only caller passes
            ' lbdjbh.Text, so the two match.
            Dim sqlstr As String = "select sum(数量) as sl ,sum(提货数量) as thsl  from 批发明细表 where 单据编号='" & lbdjbh.Text.Replace("'", "''") & "'"
            CNmain.RunSql(sqlstr, rd)
            If rd.HasRows Then
                rd.Read()
                Dim sl As Decimal = OC_DbFiledVal_Ret_DecimalVal(rd("sl"))
                Dim thsl As Decimal = OC_DbFiledVal_Ret_DecimalVal(rd("thsl"))
                Dim thjd As String = ""
                If thsl = 0 Then thjd = "待提货"
                If sl = thsl Then thjd = "已提货"
                If sl <> thsl AndAlso thsl <> 0 Then thjd = "部分提货"
                sqlstr = "update 批发总表 set 提货进度='" & thjd & "' where 单据编号='" & djbh.Replace("'", "''") & "'"
                CNmain.RunSql(sqlstr)
            End If
            update_dj_thjd = True
        Catch ex As Exception
            MessageBox.Show("更新单据的提货进度失败!" & vbCrLf & ex.Message)
            update_dj_thjd = False
        Finally
            ' The reader is closed on both success and failure.
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Function

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnLook_dj_thjd_history_Click(sender As Object, e As EventArgs) Handles btnLook_dj_thjd_history.Click
        ' History needs a selected row with a nonzero bkid.
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先选择表格中的商品!")
            Exit Sub
        End If
        Dim bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value)
        If bkid = 0 Then MessageBox.Show("您还没有选择商品!") : Exit Sub
        Dim frmlook As New FrmLook_dj_thjd_history(YwDj_Type.Pf_zsd, lbdjbh.Text, bkid)
        frmlook.Show()
    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        '使用dgv打印
        Dim frmPrn As New frmprndgv(DGV, Me.Name & DGV.Name, "提货记录", "单据编号:" & lbdjbh.Text & vbCrLf & "客户名称:" & lbkhmc.Text)
        If frmPrn Is Nothing OrElse frmPrn.IsDisposed Then Exit Sub
        frmPrn.ShowDialog()
        frmPrn.Dispose()
    End Sub


    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click


        ' Grid settings are keyed by Me.Name & DGV.Name, the same key the print form uses here.
        Dim frmMenu As New frmDgvMenu(Me, DGV, Me.Name & DGV.Name, Nothing, Nothing)

        frmMenu.Left = Control.MousePosition.X
        frmMenu.Top = Control.MousePosition.Y
        frmMenu.ShowDialog()
        frmMenu.Dispose()
    End Sub


    Private Sub btndisp_Click(sender As Object, e As EventArgs) Handles btndisp.Click

        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)

    End Sub

    Private Sub 显示全部行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 显示全部行ToolStripMenuItem.Click
        For i As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Visible = True
        Next
    End Sub

    Private Sub 仅显示剩余提货数不为0的行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 仅显示剩余提货数不为0的行ToolStripMenuItem.Click
        ' The current cell is cleared first, because a DataGridView cannot hide the row that holds
        ' it.
        DGV.CurrentCell = Nothing
        For Each row As DataGridViewRow In DGV.Rows
            If OC_DbFiledVal_Ret_DecimalVal(row.Cells("剩余提货数量").Value) <> 0 Then
                row.Visible = True
            Else
                row.Visible = False
            End If
        Next
    End Sub

    Private Sub 仅显示剩余提货数0的行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 仅显示剩余提货数0的行ToolStripMenuItem.Click
        DGV.CurrentCell = Nothing
        For Each row As DataGridViewRow In DGV.Rows
            If OC_DbFiledVal_Ret_DecimalVal(row.Cells("剩余提货数量").Value) <> 0 Then
                row.Visible = False
            Else
                row.Visible = True
            End If
        Next
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Opens the help topic for the wholesale pickup screen.
        Show_Help("批发销售_提货")
    End Sub
End Class
