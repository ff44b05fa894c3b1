' Presents the member category table as an editable grid of names and discounts and writes the
' whole table back on save. Loading reads the rows sorted by name and keeps each row's original
' name in a hidden column. It then appends blank rows so new categories can be typed in. Saving
' checks for duplicate names, deletes every category and reinserts the non-blank rows inside one
' transaction. Renamed categories are carried into three related tables in two passes through
' temporary marker values; Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class frmhyxx_lb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable


    Public Sub New()

        ' 此调用是必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If OC_Check_Ygqx("管理会员类别", True, "") = False Then
            Me.Close()
            Return
        End If
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Load_hylb_dgv()
    End Sub
    Private Sub Load_hylb_dgv()
        Dim reader As OleDb.OleDbDataReader = Nothing
        Try
            Dim Dr As DataRow
            Try
                ' 填充表格
                SqlStr = New System.Text.StringBuilder
                ' The name is selected twice so the hidden 原名称 column keeps the loaded name; on
                ' save, comparing it with the edited name detects a rename.
                SqlStr.Append("select [类别名称] as [原名称],[类别名称],[折扣] from [会员类别] ") _
                .Append("  order by [类别名称] ")
                CNmain.RunSql(SqlStr.ToString, reader)
                Dt = New DataTable
                CLass_Dgv.T_Add_NO = False
                CLass_Dgv.T_Dgv = DGV
                CLass_Dgv.T_Dt = Dt
                CLass_Dgv.T_SQLreader = reader
                CLass_Dgv.T_RowHeadersVisible = False
                CLass_Dgv.T_Sumcol_hjcols = New String() {}
                CLass_Dgv.T_Sumcol_Text = ""
                CLass_Dgv.OC_SQLreader_fill_DT()
                ' Fifty blank rows with discount 1.0 give room for new entries; blank names are
                ' ignored when saving, and their empty original name never triggers a rename.
                For i = 1 To 50
                    Dr = Dt.Rows.Add()
                    Dr("类别名称") = ""
                    Dr("折扣") = 1.0
                Next
                CLass_Dgv.OC_Dt_To_Dgv()
                '设置列可录入
                DGV.ReadOnly = False
                DGV.Columns("原名称").Visible = False
            Catch ex As Exception
                MsgBox("读取会员类别出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return
            End Try
        Finally
            ' The reader is closed here whether filling succeeded or failed.
            If IsNothing(reader) = False Then
                reader.Close()
            End If
        End Try
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim Prn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "会员类别", "")
        ' If the print form is already disposed, nothing is shown.
        If IsNothing(Prn) OrElse Prn.IsDisposed Then
            Return
        End If
        Prn.ShowDialog()
        Prn.Dispose()
    End Sub

    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        Dim Grid_ColName_Type As String = DGV.Columns(e.ColumnIndex).Name.ToString
        Select Case Grid_ColName_Type
            Case "折扣"
                Dim TB As New TextBox
                TB.Text = e.FormattedValue.ToString
                ' The discount text goes through a temporary TextBox so the shared check can
                ' validate and rewrite it; cancelling keeps the user in the cell.
                If Check_TextBox_To_ZK(TB) = False Then
                    e.Cancel = True
                    Return
                End If
                DGV.CurrentCell.Value = TB.Text
            Case "类别名称"
                DGV.CurrentCell.Value = OC_Str_Rules(e.FormattedValue.ToString)
        End Select
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        '检查名称重复性
        If Check_DGv_RepeatVal() = False Then
            Return
        End If
        '保存
        _Save()
    End Sub

#Region "保存"

    '检查名称重复性
    Private Function Check_DGv_RepeatVal() As Boolean
        Dim Grid_ColHeadText As String = "类别名称"
        Dim A As String = ""
        For i = 0 To DGV.Rows.Count - 1
            ' Blank names are skipped; any other name found in another row of the same column
            ' stops the save.
            A = DGV.Rows(i).Cells(Grid_ColHeadText).Value.ToString
            If A = "" Then
            ElseIf Is_Exist_Dgv_Have_Val(DGV, Grid_ColHeadText, A, i) = True Then
                MsgBox(A & " 的会员类别名称重复了！")
                Return False
            End If
        Next
        Return True
    End Function

    Private Function _Save() As Boolean
        Dim r_SqlReader As OleDb.OleDbDataReader = Nothing
        CNmain.BeginTransaction()
        Try
            SqlStr = New System.Text.StringBuilder
            ' Every category is deleted and the grid rows are reinserted, so rows removed from the
            ' grid disappear; the transaction rolls back if any step fails.
            SqlStr.Append("delete * from [会员类别]")
            CNmain.RunSql(SqlStr.ToString)
            Dim A As String, names() As String
            Dim B As String, C As Decimal
            Dim E As Integer
            Dim F As Integer
            Dim T As String
            Dim pending As New System.Collections.Generic.List(Of String())
            For i = 0 To DGV.Rows.Count - 1
                A = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("原名称").Value.ToString)
                B = DGV.Rows(i).Cells("类别名称").Value.ToString
                C = DGV.Rows(i).Cells("折扣").Value
                If B = "" Then
                Else
                    SqlStr = New System.Text.StringBuilder
                    ' Single quotes are doubled so names containing them still form valid SQL.
                    SqlStr.Append("insert into [会员类别] (类别名称,折扣) values ('").Append(B.Replace("'", "''")).Append("',").Append(C).Append(")")
                    CNmain.RunSql(SqlStr.ToString)
                    ' Because comparison is case-insensitive, a change of letter case alone is not
                    ' treated as a rename.
                    If A <> "" And B <> "" And A.ToUpper <> B.ToUpper Then
                        ReDim names(100)
                        E = 0
                        E += 1
                        names(E) = "会员信息"
                        E += 1
                        names(E) = "商品类别会员类别折扣"
                        E += 1
                        names(E) = "book会员折扣"
                        '类别名称修改，同时修改相关表里对应的会员类别
                        T = ChrW(1) & i.ToString
                        pending.Add(New String() {T, B})
                        For F = 1 To E
                            SqlStr = New System.Text.StringBuilder
                            SqlStr.Append("update [").Append(names(F)).Append("] set [会员类别]='").Append(T.Replace("'", "''")) _
                           .Append("' where [会员类别]='").Append(A.Replace("'", "''")).Append("'")
                            CNmain.RunSql(SqlStr.ToString)
                        Next
                    End If
                End If
            Next
            ' The second pass replaces each marker with its new name. E is 3 whenever pending has
            ' entries, so all three tables are updated.
            For Each P As String() In pending
                For F = 1 To E
                    SqlStr = New System.Text.StringBuilder
                    SqlStr.Append("update [").Append(names(F)).Append("] set [会员类别]='").Append(P(1).Replace("'", "''")) _
                   .Append("' where [会员类别]='").Append(P(0).Replace("'", "''")).Append("'")
                    CNmain.RunSql(SqlStr.ToString)
                Next
            Next
            CNmain.Commit()
            ' The category data is reread only after the commit succeeds.
            SysVal_read("会员类别")

            MsgBox("信息已保存！")
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(r_SqlReader) = False Then
                r_SqlReader.Close()
            End If
        End Try

    End Function

#End Region
End Class
