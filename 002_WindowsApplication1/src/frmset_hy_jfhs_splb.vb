' Lets the user set, for each product category, the purchase amount that earns one point, and
' stores it in 类别积分设置表. Load_info_dgv lists every 项目='商品' category in 顺序 order with a default of
' 0. It then overlays any stored ratio whose 类别编号 equals the category name; Option Compare Text
' makes that match case-insensitive. DGV_CellValidating keeps the ratio numeric and non-negative,
' and _Save replaces all stored 商品 rows with the grid contents in one transaction.
Option Compare Text

Public Class frmset_hy_jfhs_splb
    Dim SqlStr As String
    Dim Dt As New DataTable

    Public Sub New()
        InitializeComponent()
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub

    Private Sub frmset_hy_jfhs_hylb_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Load_info_dgv()
    End Sub

    Private Sub Load_info_dgv()
        Dim dRow As DataRow
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            ' Columns are added to the form-level Dt, so this routine must run only once per form
            ' instance; a second call would throw on the duplicate column names and show the error
            ' box.
            Dt.Columns.Add("商品类别", GetType(System.String))
            Dt.Columns.Add("换算1个积分的消费金额", GetType(System.Decimal))

            SqlStr = "select 类别 as 类别名称 " & _
            "from 类别 " & _
            "where 项目='商品' " & _
            "order by [顺序] "
            If IsNothing(dr) = False Then dr.Close()
            CNmain.RunSql(SqlStr.ToString, dr)
            While dr.Read = True
                dRow = Dt.NewRow()
                dRow("商品类别") = dr("类别名称")
                ' A category with no stored setting keeps 0, and the next save writes that 0 back.
                dRow("换算1个积分的消费金额") = 0
                Dt.Rows.Add(dRow)      '加入到数据表Dt
            End While

            SqlStr = "select 类别编号,积分比率 " & _
            "from 类别积分设置表 " & _
            "where [项目]='商品'  "
            If IsNothing(dr) = False Then dr.Close()
            CNmain.RunSql(SqlStr.ToString, dr)
            While dr.Read = True
                ' The first row whose name equals 类别编号 takes the ratio. A stored setting for a
                ' category that is no longer listed is not shown, and the next save deletes it.
                For Each dr2 As DataRow In Dt.Rows
                    If dr2("商品类别") = dr("类别编号") Then
                        dr2("换算1个积分的消费金额") = dr("积分比率")
                        Exit For
                    End If
                Next
            End While

            DGV.DataSource = Dt  '数据源
            DGV.Columns("商品类别").Width = 250
            DGV.Columns("换算1个积分的消费金额").Width = 150
            DGV.Columns("换算1个积分的消费金额").DefaultCellStyle.Format = LOA_Str_dj_xsd

            DGV.ReadOnly = False   '允许修改单元格 
            DGV.Columns("商品类别").ReadOnly = True   '商品类别不允许修改
        Catch ex As Exception
            MsgBox("读取 类别积分设置表 出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub DGV_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        Dim Flag As String
        Dim v As Decimal

        Flag = DGV.Columns.Item(e.ColumnIndex).Name.ToString
        If Flag = "换算1个积分的消费金额" Then
            v = 0
            ' Zero passes both checks. Only non-numeric text or a negative value cancels the edit,
            ' which keeps focus in the cell.
            If IsNumeric(e.FormattedValue.ToString) = False Then    '数据校验功能
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
                Exit Sub
            End If
            v = e.FormattedValue.ToString
            If v < 0 Then    '数据校验功能
                e.Cancel = True
                MsgBox("要求大于0！", MsgBoxStyle.Information)
                Exit Sub
            End If
            DGV.CurrentCell.Value = v   '不能用 DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ... 会发生错误
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' DialogResult becomes OK only when _Save reports success; on failure the user's edits
        ' stay in the grid.
        If _Save() = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Function _Save() As Boolean
        Dim 商品类别 As String
        Dim 积分比率 As Decimal
        Dim dr As OleDb.OleDbDataReader = Nothing

        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try

            ' The delete and the inserts share one transaction, so if any insert throws, Rollback
            ' restores the previous settings instead of leaving the table partly empty.
            CNmain.RunSql("delete * from  类别积分设置表 where 项目='商品' ")  '清空表数据

            For Each DGVRow As DataGridViewRow In DGV.Rows
                商品类别 = DGVRow.Cells("商品类别").Value.ToString
                积分比率 = DGVRow.Cells("换算1个积分的消费金额").Value
                SqlStr = "insert into [类别积分设置表] " & _
                "(项目,类别编号,积分比率) " & _
                "values ('商品','" & Replace(商品类别, "'", "''") & "'," & 积分比率 & ")"
                CNmain.RunSql(SqlStr)
            Next

            CNmain.Commit()
            MsgBox("信息已保存！")
            Return True

        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(dr) = False Then dr.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Function

End Class
