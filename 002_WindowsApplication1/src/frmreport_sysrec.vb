' Lists and deletes log records for the current user. The view check in the constructor decides
' whether the form stays open, and the delete check decides whether the delete button works.
' Find_sp builds one SQL query from the date range and the optional machine, staff, store and
' content filters. It reads the results through CNmain into the shared Dt and shows them in DGV
' using the CLass_Dgv helper. After a deletion the same Find_sp runs again so the grid shows the
' current rows. Option Compare Text makes every string comparison in this file case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmreport_sysrec
    ''' <summary>
    ''' This is a field, not a local, because header clicks reuse the same instance that filled the
    ''' grid.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable

    Sub New() ' 常规日志

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' If the view check returns False, the form closes and the delete check below never runs.
        If OC_Check_Ygqx("系统日志_查看", True, "") = False Then Me.Close() : Exit Sub

        ' The delete button is usable only when the second permission check returns True.
        btndel.Enabled = OC_Check_Ygqx("系统日志_删除", False, "")

    End Sub

    Private Sub frmreport_sysrec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Yggh(cmbgh)
        Fill_StoreName(cmbStoreName, True, True, True)

        ' The list is cleared first so a second Load does not duplicate the entries. The text is
        ' then set empty so no content filter applies by default.
        cmbdjbz.Items.Clear()
        cmbdjbz.Items.Add("前台零售")
        cmbdjbz.Items.Add("前台零售-进入")
        cmbdjbz.Items.Add("前台零售-业务模式")
        cmbdjbz.Items.Add("前台零售-录入商品")
        cmbdjbz.Items.Add("前台零售-交易完成")
        cmbdjbz.Items.Add("前台零售-取消交易")
        cmbdjbz.Items.Add("前台零售-删除商品")
        cmbdjbz.Items.Add("前台零售-单品打折")
        cmbdjbz.Items.Add("前台零售-整单打折")
        cmbdjbz.Items.Add("前台零售-挂单")
        cmbdjbz.Items.Add("前台零售-取单")
        cmbdjbz.Items.Add("前台零售-更改数量")
        cmbdjbz.Items.Add("前台零售-非销售时开钱箱")
        cmbdjbz.Items.Add("前台零售-关闭零售")
        cmbdjbz.Items.Add("前台零售-退出系统")
        cmbdjbz.Items.Add("前台零售-关机")
        cmbdjbz.Items.Add("采购进货")
        cmbdjbz.Items.Add("采购进货-单据保存")
        cmbdjbz.Items.Add("采购进货-单据审核")
        cmbdjbz.Items.Add("批发销售")
        cmbdjbz.Items.Add("批发销售-单据保存")
        cmbdjbz.Items.Add("批发销售-单据审核")
        cmbdjbz.Items.Add("登录微信小程序")
        cmbdjbz.Items.Add("授权")

        cmbdjbz.Text = ""
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frm1 As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "系统日志", _
                                  "起始时间:" & Me.DTPrq1.Text & vbCrLf & _
                                  "终止时间:" & Me.DTPrq2.Text)

        ' The dialog is shown only if the print form still exists and has not been disposed during
        ' construction.
        If frm1 Is Nothing OrElse frm1.IsDisposed = True Then Exit Sub

        frm1.ShowDialog()
        frm1.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    ''' <summary>
    ''' The filters are appended with AND, and an empty filter text adds no condition.
    ''' </summary>
    Private Sub Find_sp()
        Dim SumColName As String = ""
        Dim SqlReader As OleDb.OleDbDataReader = Nothing
        Dim Sumcol_hjcols() As String = {""}
        Dim Sumcol_Text As String = ""
        Dim TName As String = ""

        Me.Cursor = Cursors.WaitCursor

        Try

            TName = ""
            TName = "系统日志"

            SqlStr = "select 日期, 内容,工号 ,门店名称,机器编号,id from 系统日志"
            ' BETWEEN includes both ends, so rows stamped exactly at either picker value are
            ' returned.
            SqlStr = SqlStr & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & _
                                "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            If Me.txtjqbh.Text <> "" Then
                ' Apostrophes are doubled so the text stays one SQL literal, for example ab'c
                ' becomes 'ab''c'.
                SqlStr = SqlStr & " and 机器编号 ='" & Replace(Me.txtjqbh.Text, "'", "''") & "'"
            End If

            If Me.cmbgh.Text <> "" Then
                SqlStr = SqlStr & " and 工号 ='" & Replace(Me.cmbgh.Text, "'", "''") & "'"
            End If

            ' The all-stores entry, like an empty box, means no store condition.
            If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                SqlStr = SqlStr & " and 门店名称 ='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If

            If Me.cmbdjbz.Text <> "" Then
                ' This is a substring match, so choosing 前台零售 also returns every 前台零售-… entry.
                SqlStr = SqlStr & " and 内容 like '%" & Replace(Me.cmbdjbz.Text, "'", "''") & "%'"
            End If

            ' Rows come back with the highest id first.
            SqlStr = SqlStr & " order by  id desc"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(SqlStr.ToString, SqlReader)

            ' A fresh table on each search stops rows from an earlier search from accumulating.
            Dt = New DataTable

            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = SqlReader
                .T_Dgv = Me.DGV
                .T_Sumcol_Text = Sumcol_Text
                .T_Sumcol_hjcols = Sumcol_hjcols
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .T_table_Name = Me.Name & "." & Me.DGV.Name
                .OC_SQLreader_fill_DT()
                .OC_Dt_To_Dgv()
            End With
            ' The id column stays in the grid, hidden, because the delete handler reads each row's
            ' id from it.
            Me.DGV.Columns("id").Visible = False

            Exit Sub

        Catch ex As Exception
            MsgBox("查找系统日志出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            ' Finally runs after both the success and error Exit Sub paths, so the reader, cursor
            ' and prompt are always reset.
            If Not IsNothing(SqlReader) Then
                SqlReader.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim frm1 As frmDgvMenu

        frm1 = New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        frm1.Left = MousePosition.X
        frm1.Top = MousePosition.Y
        frm1.ShowDialog()
        frm1.Dispose()
    End Sub

    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles btndel.Click
        If MsgBox("您确认要删除这些选中的系统日志吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim tsccg As Boolean = False
        ' Rows are walked from last to first, and each selected row is deleted by its id. The
        ' first False result jumps to the label.
        For i As Int32 = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected Then
                If Not Sysrec_Del(CInt(DGV.Rows(i).Cells("id").Value)) Then GoTo tsccg_label
                tsccg = True
            End If
        Next
        ' When no row is selected, the current row is deleted instead.
        If Not tsccg Then
            If Not (DGV.CurrentRow Is Nothing) Then
                If Not Sysrec_Del(CInt(DGV.CurrentRow.Cells("id").Value)) Then GoTo tsccg_label
                tsccg = True
            End If
        End If
        If tsccg Then
            MsgBox("删除操作完成！", MsgBoxStyle.Information) '删除成功
            ' The deletion is itself written as a new log entry before the grid is refreshed.
            Sysrec_Add(Now, OC_Curr_Gh, "删除系统日志")
            Find_sp()
            Return
        End If
' This is reached when nothing was deleted or a delete returned False.
tsccg_label:
        MsgBox("您还没有选中记录，请点击表格选择记录")
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

End Class
