' Lets the user set, for each member category, the spending amount that converts to one point. On
' load it lists every category from 会员类别 with a default of 0, then fills in saved ratios from the
' 类别积分设置表 rows whose 项目 is '会员'. Edits are checked cell by cell and saved by replacing all those
' rows in one transaction. Option Compare Text makes the category-name match compare strings as
' text.
Option Compare Text
Imports System.Data.OleDb
Public Class frmset_hy_jfhs_hylb

    Private SqlStr As String
    ''' <summary>
    ''' Backing table for DGV, filled in Load_info_dgv and bound as the grid's data source.
    ''' </summary>
    Dim Dt As New DataTable

    Private Sub frmset_hy_jfhs_hylb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_info_dgv()

    End Sub

    Private Sub Load_info_dgv()
        Dim Dr As OleDb.OleDbDataReader = Nothing
        Try

            ' Adding the columns here means a second call on the same form would fail on duplicate
            ' column names, so this runs once, from Load.
            Dt.Columns.Add("会员类别", GetType(String))
            Dt.Columns.Add("换算1个积分的消费金额", GetType(Decimal))

            '加载会员类别
            SqlStr = "select 类别名称 from 会员类别  order by [类别名称] "
            If Not IsNothing(Dr) Then Dr.Close()
            CNmain.RunSql(SqlStr.ToString, Dr)
            While Dr.Read
                Dim nrow As DataRow = Dt.NewRow
                nrow("会员类别") = Dr.Item("类别名称")
                ' Categories with no saved ratio keep this 0. For example, a category missing from
                ' 类别积分设置表 shows 0 and is saved back as 0.
                nrow("换算1个积分的消费金额") = 0
                Dt.Rows.Add(nrow)
            End While

            SqlStr = "select 类别编号,积分比率 from 类别积分设置表 where [项目]='会员'  "
            If Not IsNothing(Dr) Then Dr.Close()
            CNmain.RunSql(SqlStr.ToString, Dr)
            While Dr.Read

                ' For each saved row, the first category whose name matches takes its ratio. Saved
                ' rows naming no listed category are ignored.
                For Each co As DataRow In Dt.Rows
                    If co("会员类别") = Dr.Item("类别编号") Then
                        co("换算1个积分的消费金额") = Dr.Item("积分比率")
                        Exit For
                    End If
                Next

            End While


            DGV.DataSource = Dt
            DGV.Columns("会员类别").Width = 250
            DGV.Columns("换算1个积分的消费金额").Width = 150
            DGV.Columns("换算1个积分的消费金额").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.ReadOnly = False
            ' Only the ratio column is editable, because the category name is the key written back
            ' on save.
            DGV.Columns("会员类别").ReadOnly = True
        Catch ex As Exception
            MsgBox("读取 类别积分设置表 出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If Not IsNothing(Dr) Then Dr.Close()
        End Try

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub DGV_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        Select Case DGV.Columns(e.ColumnIndex).Name.ToString

            Case "换算1个积分的消费金额"
                Dim a As Decimal = 0
                ' IsNumeric screens the typed text before the implicit Decimal conversion below,
                ' which would otherwise throw.
                If Not IsNumeric(e.FormattedValue.ToString) Then
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End If

                a = e.FormattedValue.ToString
                ' Values below zero cancel the edit and keep focus in the cell; zero itself
                ' passes.
                If a < 0 Then
                    e.Cancel = True
                    MsgBox("要求大于0！", MsgBoxStyle.Information)
                    Exit Sub
                End If
                DGV.CurrentCell.Value = a

        End Select
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The dialog closes with OK only when the save committed; on failure it stays open for
        ' another attempt.
        If _Save() Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Function _Save() As Boolean
        Dim Dr As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try
            ' Every member row is deleted and then rewritten from the grid, so the table ends up
            ' holding exactly the grid's rows. If any insert fails, Rollback restores the old
            ' rows.
            CNmain.RunSql("delete * from  类别积分设置表 where 项目='会员' ")

            For Each rCo As DataGridViewRow In DGV.Rows

                Dim leibie As String = rCo.Cells("会员类别").Value.ToString
                Dim jfbl As Decimal = rCo.Cells("换算1个积分的消费金额").Value

                ' Doubling single quotes keeps names containing ' inside the SQL string literal.
                ' The ratio is inserted as the Decimal's string form.
                SqlStr = "insert into [类别积分设置表] (项目,类别编号,积分比率) values ('会员','" & leibie.Replace("'", "''") & "'," & jfbl & ")"
                CNmain.RunSql(SqlStr)
            Next


            '提交
            CNmain.Commit()
            MsgBox("信息已保存！")
            Return True
        Catch ex As Exception
            '事务处理 - 回滚
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Dr) Then Dr.Close()
            ' Restores the cursor on both the success path and the failure path.
            Me.Cursor = Cursors.Default
        End Try
    End Function

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub
End Class
