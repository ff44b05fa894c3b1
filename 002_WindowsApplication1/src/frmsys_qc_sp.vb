Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyYgxx

''' <summary>
''' 录入商品的期初库存、成本单价: while the books are still opening (期初建帐), the stock of each
''' product in one warehouse and its cost price are typed into the grid and saved; END_QCJZ later
''' turns them into the opening entries.
''' </summary>
Public Class frmsys_qc_sp
    ''' <summary>
    ''' The one grid helper that fills DGV in Find_sp; the column-header click at 113 goes through
    ''' the same instance, so it always acts on the last search.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced with a new table on every search, so rows from the previous warehouse or filter
    ''' never linger.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Set by DGV_CellValidating when a typed stock or cost differs from what the cell showed.
    ''' Cleared by Find_sp (after the user agrees to drop the edits) and by a save that finishes all
    ''' rows.
    ''' </summary>
    Dim Chg_sp_Flag As Boolean = False

    Public Sub New()
        InitializeComponent()   '此调用是设计器所必需的。
        SetIcon(Me)
        ' The form closes at once if the user lacks this right.
        If OC_Check_Ygqx("更改商品", True, "") = False Then Me.Close() : Exit Sub
    End Sub

    Private Sub frmadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        Dim Myread As OleDbDataReader = Nothing
        Try
            ' Warehouse names in their [顺序] order. The first one becomes the default at 36.
            CNmain.RunSql("select [名称] from [仓库信息] order by [顺序]", Myread)
            Do While Myread.Read
                cmbck.Items.Add(Myread("名称").ToString)
            Loop
        Finally
            If Not IsNothing(Myread) Then Myread.Close()
        End Try
        ' Setting the index raises cmbck_SelectedIndexChanged, but that handler queries only when
        ' the grid has rows, so loading runs a single search, at 38.
        If cmbck.Items.Count > 0 Then cmbck.SelectedIndex = 0
        Lbhjje.Text = "0.00"
        ' True adds "1=0", so the grid gets its columns but no rows; products appear only after
        ' Find.
        Find_sp(True)
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp(False)
    End Sub

    Private Sub cmbck_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        ' While the grid is empty, choosing another warehouse does nothing until the next Find.
        If DGV.Rows.Count > 0 Then Find_sp(False)
    End Sub

    Private Sub Find_sp(Optional ByVal Init_Dgv_flag As Boolean = False)
        ' Answering No abandons the search and leaves the grid and its unsaved edits as they are.
        If Chg_sp_Flag = True Then If MessageBox.Show("当前表格里商品还没有保存，您确认不要保存吗？", "提示保存", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Chg_sp_Flag = False

        ' The stock column is the quantity held in the chosen warehouse, 0 where it has none.
        Dim SqlStr As String = "select [bookinfo].[bkid],[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[单价]," &
                               "(select sum([数量]) from [book仓库] where [book仓库].[bkid]=[bookinfo].[bkid] and [book仓库].[仓库]=?) as [库存数量]," &
                               "[bookinfo].[成本单价] from [bookinfo] where 1=1"
        If Init_Dgv_flag Then
            ' "1=0" matches no row but still returns the column schema, so the grid is laid out
            ' with no data.
            SqlStr &= " and 1=0 "
        Else
            ' The find control builds the product filter; an empty result means all products.
            Dim Sqlfilter As String = UC_find_windows_sp1.Get_SQLstr("", cmbck.Text)
            If Sqlfilter <> "" Then SqlStr &= " and " & Sqlfilter
        End If
        SqlStr &= " order by [bookinfo].[条形码] "

        Dim Cn As OleDbConnection = Nothing
        Dim Myread As OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            CNmain.Get_Oledb(Cn)
            Dim Cmd As New OleDbCommand(SqlStr, Cn)
            ' OleDb binds ? placeholders by position, not by name. This value fills the warehouse
            ' ? of the stock subquery, the first ? in the text.
            Cmd.Parameters.AddWithValue("ck", cmbck.Text)
            Myread = Cmd.ExecuteReader()

            Dt = New DataTable
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = Myread
                .T_Dgv = DGV
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                ' "frmsys_qc_sp.DGV" names this grid's layout; BtnPrn_Click passes the same key to
                ' the print window.
                .T_table_Name = Me.Name & "." & DGV.Name
                .OC_SQLreader_fill_DT()
                .OC_Dt_To_Dgv()
            End With

            ' Only the stock and the cost price are typed in.
            DGV.ReadOnly = False
            For I As Integer = 0 To DGV.Columns.Count - 1
                ' Every column except 库存数量 and 成本单价 becomes read-only, so for example 品名 and 条形码
                ' cannot be edited.
                DGV.Columns(I).ReadOnly = Not (DGV.Columns(I).Name = "库存数量" OrElse DGV.Columns(I).Name = "成本单价")
            Next
            ' bkid stays in the row while hidden, because BtnSave_Click reads it to know which
            ' product to write.
            If DGV.Columns.Contains("bkid") Then DGV.Columns("bkid").Visible = False
            cmp_hj()
        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(Myread) Then Myread.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The total is the stock's cost: quantity times cost price, summed over the rows.
    ''' </summary>
    Private Sub cmp_hj()
        Dim Sum As Decimal = 0
        For Each f As DataGridViewRow In DGV.Rows
            ' For example, rows of 10 × 2.50 and 4 × 1.25 give 25.00 + 5.00 = 30.00, formatted
            ' with LOA_Str_dj_xsd.
            Sum += OC_DbFiledVal_Ret_DecimalVal(f.Cells("库存数量").Value) * OC_DbFiledVal_Ret_DecimalVal(f.Cells("成本单价").Value)
        Next
        Lbhjje.Text = Sum.ToString(LOA_Str_dj_xsd)
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        ' Only the two editable columns are checked below; any other column passes unchanged.
        If DGV.ReadOnly = True Then Exit Sub
        Dim strDgvnm As String = DGV.Columns(e.ColumnIndex).Name
        If strDgvnm = "库存数量" OrElse strDgvnm = "成本单价" Then
            Try
                If Not IsNumeric(e.FormattedValue.ToString) Then
                    ' Cancelling keeps the focus in the cell until a number is typed.
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' A number above OC_Max_Val is refused the same way.
                If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
                    MsgBox("您录入的数值过大，请检查！")
                    e.Cancel = True
                    Exit Sub
                End If
                ' The typed text is compared with the text the cell showed, so retyping the same
                ' text does not mark the grid as changed.
                If e.FormattedValue.ToString <> DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString Then Chg_sp_Flag = True
                ' The value is written now, before the edit commits, so cmp_hj on the next line
                ' already counts it.
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)
                cmp_hj()
            Catch ex As Exception
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
            End Try
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim F As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品期初库存", "")
        If F Is Nothing OrElse F.IsDisposed Then Exit Sub '防止重复窗体
        ' Excel export is enabled only for users with the 导出商品 right.
        F.btnoutxls.Enabled = OC_Check_Ygqx("导出商品", False, "")
        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' The column-settings menu opens where the mouse is.
        Dim o As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        If o Is Nothing OrElse o.IsDisposed Then Exit Sub '防止重复窗体
        o.Left = MousePosition.X
        o.Top = MousePosition.Y
        o.ShowDialog()
        o.Dispose()
    End Sub

    ''' <summary>
    ''' Writes each row's stock into the chosen warehouse (Class_SP.SPKC_Chg, which also sets the
    ''' product's total) and its cost price into bookinfo, row by row as frmsys_qc_gys does.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If MessageBox.Show("您确认要保存这些期初值吗？", "保存", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        ' The warehouse check comes after the confirmation, so an empty choice is reported only
        ' once the user has said Yes.
        If cmbck.Text = "" Then MessageBox.Show("请先选择仓库！") : Exit Sub

        Dim CLass_SP As New Class_SP
        Dim Cn As OleDbConnection = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            CNmain.Get_Oledb(Cn)
            For Each i As DataGridViewRow In DGV.Rows
                Dim Bkid As Long = OC_DbFiledVal_Ret_LongVal(i.Cells("bkid").Value)
                ' The stock is written before the cost price. If SPKC_Chg returns False, the loop
                ' stops silently: rows already handled stay written and Chg_sp_Flag stays set.
                If Not CLass_SP.SPKC_Chg(Bkid, cmbck.Text, OC_DbFiledVal_Ret_DecimalVal(i.Cells("库存数量").Value)) Then Exit Sub
                Dim Cmd As New OleDbCommand("update [bookinfo] set [成本单价]=? where [bkid]=?", Cn)
                Cmd.Parameters.AddWithValue("cbdj", OC_DbFiledVal_Ret_DecimalVal(i.Cells("成本单价").Value))
                Cmd.Parameters.AddWithValue("bkid", Bkid)
                ' The cost price is written to bookinfo, so it applies to the product whichever
                ' warehouse is chosen.
                Cmd.ExecuteNonQuery()
            Next
            ' Cleared only once every row has been written.
            Chg_sp_Flag = False
            MessageBox.Show("保存成功！")
        Catch ex As Exception
            ' An exception partway through leaves the rows before it saved.
            MessageBox.Show("保存失败！" & vbCrLf & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
