' Edits the member recharge promotion table through the grid DGV. When the form is shown, Find_sp
' loads every row of 会员充值活动表 ordered by bonus amount, appends 100 blank rows and binds the result
' through Class_SQLRD_DT_DGV. DGV_CellValidating turns amounts into decimals and dates into
' OC_format_DateTime text as cells are edited. Save replaces the whole table in one transaction,
' and editing and saving are switched off for users without the 系统设置 right. Option Compare Text
' makes the column-name comparisons below case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyYgxx

Public Class frmhyxx_czhd_list
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Holds the loaded rows plus the blank rows, and is rebuilt on each Find_sp call.
    ''' </summary>
    Dim Dt As New DataTable    '用于商品编号 查询
    Dim Cur_Find_Type As String = "sql"
    Dim BtnSelect_Cpbh As New Button
    Public Sou_Dgv_Val As String = ""
    Private SP As New Class_SP
    Private YwDjTable As New Class_Ywdj_Table

    Dim edit_NewBack_color As Color = Color.Red
    Dim edit_SouBack_color As Color
    Public Sub New()
        InitializeComponent()
        Call SetIcon(Me)
    End Sub
    ''' <summary>
    ''' Skipped entirely when the grid is read-only, so permission-locked grids are never rewritten
    ''' here.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly = True Then
            Exit Sub
        End If
        Dim Cur_Rows As Integer = e.RowIndex
        Dim Cur_ColumnName As String = DGV.Columns(e.ColumnIndex).Name.ToString
        If Cur_ColumnName = "充值金额" _
              Or Cur_ColumnName = "赠送金额" Then
            Try
                ' For example, "12.5" passes and is written back as the decimal 12.5, while "abc"
                ' cancels the edit and keeps focus in the cell.
                If IsNumeric(e.FormattedValue.ToString) = False Then
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' A value too large for Decimal makes CDec throw, and the Catch below rejects it
                ' the same way as non-numeric input.
                If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
                    MsgBox("您录入的数值过大，请检查！")
                    e.Cancel = True
                    Exit Sub
                Else
                    DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)
                End If
            Catch ex As Exception
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
            End Try
        ElseIf Cur_ColumnName = "活动名称" Then
            DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
        ElseIf Cur_ColumnName = "活动起始时间" Or Cur_ColumnName = "活动终止时间" Then
            If IsDate(e.FormattedValue.ToString) = False Then
                e.Cancel = True
                MsgBox("要求录入日期格式！" & Chr(13) & Chr(10) & "如:" & Chr(13) & Chr(10) & Now.ToString(OC_format_DateTime), MsgBoxStyle.Information)
                Exit Sub
            Else
                ' Rewrites any parseable date into OC_format_DateTime text, so Save later sees one
                ' uniform format.
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDate(e.FormattedValue.ToString).ToString(OC_format_DateTime)
            End If
        End If
    End Sub
    Private Sub Find_sp()
        Dim Cls_DtWxxxB As DataTable
        Dim Bl_isDebug As Boolean = False
        Dim Cur_Sql As String = ""
        Dim sqlstr As String
        Dim drtemp As OleDb.OleDbDataReader = Nothing
        ' The aliases make the grid column names match the names used by the validator and by
        ' Save.
        sqlstr = "select 活动名称,充值金额,赠送金额,起始时间 as 活动起始时间,终止时间 as 活动终止时间"
        sqlstr = sqlstr & " from 会员充值活动表 "
        sqlstr = sqlstr & " order by 赠送金额 "
        Me.Cursor = Cursors.WaitCursor

        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Application.DoEvents()
            CNmain.RunSql(sqlstr.ToString, drtemp)
            Cls_DtWxxxB = New DataTable
            Dt = New DataTable
            Dt.Load(drtemp)
            ' Adds 100 empty rows for new entries; their empty name and zero amounts make Save
            ' skip them unless the user fills them in.
            For Sou_Row As Integer = 1 To 100
                Dim New_DtRow As DataRow = YwDjTable.Dt_New_Dr(Dt)
                New_DtRow("活动名称") = ""
                New_DtRow("充值金额") = 0
                New_DtRow("赠送金额") = 0
                New_DtRow("活动起始时间") = Get_CurToday_DateAndTime000000()
                New_DtRow("活动终止时间") = Get_CurToday_DateAndTime235959()
                Dt.Rows.Add(New_DtRow)
            Next
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Name & "." & DGV.Name
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
            If DGV.Rows.Count > 0 Then
                DGV.Focus()
            End If
            ' Editing is enabled first and only then taken away again if the user lacks the 系统设置
            ' right.
            DGV.ReadOnly = False

            If OC_Check_Ygqx("系统设置", False, "") = False Then
                BtnSave.Visible = False
                DGV.ReadOnly = True
            End If
        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' Exit Sub inside Catch still runs Finally, so the reader is closed and the cursor is
            ' restored on failure.
            Exit Sub
        Finally
            Prompt_Proc_Close()
            If IsNothing(drtemp) = False Then
                drtemp.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub Check_Qx()
        Dim Col_hj() As String = {"进货折扣", "最后进货价", "成本单价"}
        Dim Col_Sum() As String = {"库存数", "报损数", "库存小计"}
        Call Set_DGV_YgQx(DGV, Col_hj, Col_Sum)
    End Sub
    Private Sub frmdoc_table_input_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call Find_sp()
    End Sub
    ''' <summary>
    ''' Bl_Commit stays True from BeginTransaction until after Commit, so any exception in between
    ''' makes Finally roll back, undoing the delete as well.
    ''' </summary>
    Private Function Save() As Boolean

        Dim Sql_Str As String = ""
        Dim Bl_Commit As Boolean = False

        Try
            CNmain.BeginTransaction()
            Bl_Commit = True

            Dim Cur_Hdmc As String
            Dim Cur_czje As Decimal
            Dim Cur_zsje As Decimal

            Dim Cur_QSSJ As String
            Dim Cur_ZZSJ As String
            ' Every row is deleted first, so the grid becomes the only source. Rows that the
            ' filters below skip are therefore not written back.
            Sql_Str = "delete * from 会员充值活动表"
            CNmain.RunSql(Sql_Str)
            For Sou_Row As Integer = 0 To DGV.Rows.Count - 1
                Cur_Hdmc = OC_DbFiledVal_Ret_StrVal(DGV.Rows(Sou_Row).Cells("活动名称").Value.ToString)
                Cur_czje = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(Sou_Row).Cells("充值金额").Value.ToString)
                Cur_zsje = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(Sou_Row).Cells("赠送金额").Value.ToString)
                Cur_QSSJ = OC_DbFiledVal_Ret_StrVal(DGV.Rows(Sou_Row).Cells("活动起始时间").Value.ToString)
                Cur_ZZSJ = OC_DbFiledVal_Ret_StrVal(DGV.Rows(Sou_Row).Cells("活动终止时间").Value.ToString)

                ' A row is inserted only if it has a name, two parseable dates and at least one
                ' nonzero amount.
                If Cur_Hdmc = "" Then
                    Continue For
                End If
                If IsDate(Cur_QSSJ) = False Or IsDate(Cur_ZZSJ) = False Then
                    Continue For
                End If
                Cur_QSSJ = OC_DbFiledVal_Ret_DateVal(Cur_QSSJ).ToString(OC_format_DateTime)
                Cur_ZZSJ = OC_DbFiledVal_Ret_DateVal(Cur_ZZSJ).ToString(OC_format_DateTime)
                ' For example, a row with 充值金额 0 and 赠送金额 0 is dropped even when it has a name.
                If Cur_czje = 0 And Cur_zsje = 0 Then
                    Continue For
                End If
                ' Single quotes in the name are doubled to keep the SQL literal intact, and
                ' amounts are formatted with LOA_Str_dj_xsd.
                Sql_Str = "insert into 会员充值活动表 (活动名称,充值金额,赠送金额,起始时间,终止时间) values ('" & Replace(Cur_Hdmc, "'", "''") & "'," &
                    Cur_czje.ToString(LOA_Str_dj_xsd) & "," &
                    Cur_zsje.ToString(LOA_Str_dj_xsd) & ",'" &
                    Cur_QSSJ & "','" &
                    Cur_ZZSJ & "')"
                CNmain.RunSql(Sql_Str)
            Next
            CNmain.Commit()
            Bl_Commit = False
            MessageBox.Show("保存完成！")
            Save = True
        Catch ex As Exception
            MessageBox.Show("保存失败！" & vbCrLf & ex.Message)
            Save = False
        Finally
            Me.Cursor = Cursors.Default
            If Bl_Commit = True Then
                CNmain.Rollback()
            End If
        End Try
    End Function

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The button stays disabled while Save runs so that a second click cannot start an
        ' overlapping transaction.
        Me.BtnSave.Enabled = False
        If Save() = True Then
            ' DialogResult is set to OK only when Save succeeded.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.BtnSave.Enabled = True
    End Sub
    Private Sub btnprn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim fprn As New frmprndgv(DGV, Name & "." & DGV.Name, "充值活动", "")
        ' Returns without showing anything if the print form was not created or is already
        ' disposed.
        If fprn Is Nothing OrElse fprn.IsDisposed = True Then
            Exit Sub
        End If
        fprn.ShowDialog()
        fprn.Dispose()
    End Sub

End Class
