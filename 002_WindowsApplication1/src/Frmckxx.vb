' Lets a permitted user maintain the list of warehouse names in an editable grid and writes the
' changes back to the database in one transaction. On load, each stored name is put in both a
' hidden original-name column and an editable name column, and 20 blank rows are added. On save,
' each row's original/new pair decides the action: a blank new name deletes, a blank original name
' adds, and two different names rename. A rename is carried into every table that stores the name.
' Option Compare Text makes the = and <> string tests below ignore case.
Option Compare Text

Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class Frmckxx
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New StringBuilder
    Dim Dt As New DataTable

    ''' <summary>
    ''' When OC_Check_Ygqx returns False, the constructor calls Close and exits before the rest of
    ''' its code runs.
    ''' </summary>
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)  '窗体左上角 显示自定义图标
        '-------------------------检查权限
        If OC_Check_Ygqx("管理仓库信息", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub my_Load(sender As Object, e As EventArgs) Handles Me.Load
        Load_ckxx_dgv()
    End Sub

    ''' <summary>
    ''' Rebuilds Dt from the warehouse table in stored order and binds it to DGV. _Save reads the
    ''' hidden 原名称 column to tell existing rows from new ones.
    ''' </summary>
    Private Sub Load_ckxx_dgv()

        ' The reader is passed to RunSql to be filled and is closed in Finally, whether or not
        ' filling succeeds.
        Dim SQlreader As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select [名称] as [原名称],[名称] from [仓库信息]  " & _
                          " order by [顺序] ")
            CNmain.RunSql(SqlStr.ToString, SQlreader)

            Dt = New DataTable
            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQlreader
            CLass_Dgv.T_RowHeadersVisible = False
            ' Resizing to -1 leaves an empty array, so no columns are given to the class as sum
            ' columns.
            ReDim CLass_Dgv.T_Sumcol_hjcols(-1)
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.OC_SQLreader_fill_DT()

            ' The 20 blank rows are where new warehouses are typed. Their 原名称 is left unset and
            ' reads as "" in _Save, so a name typed there counts as an addition.
            For i = 1 To 20 Step 1
                Dim NewRow As DataRow = Dt.Rows.Add()
                NewRow.Item("名称") = ""
            Next
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The original name stays in the row for _Save but cannot be seen or edited.
            DGV.Columns("原名称").Visible = False
            DGV.ReadOnly = False

            DGV.Columns("名称").Width = 250
        Catch ex As Exception
            MsgBox("读取仓库信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQlreader) Then SQlreader.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Setting DialogResult closes the form when it was shown with ShowDialog.
    ''' </summary>
    Private Sub Btnclose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrn.Click

        Dim Frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "仓库信息", "")
        ' The print form is shown only if it was not already disposed while being constructed.
        If Frm Is Nothing OrElse Frm.IsDisposed Then
            Exit Sub
        End If

        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        ' Only the name column is normalised through OC_Str_Rules; other columns are not checked.
        Dim ColName As String = DGV.Columns(e.ColumnIndex).Name.ToString
        If ColName = "名称" Then
            ' The adjusted text is written back to the editor (or the cell) before the edit is committed.
            If DGV.IsCurrentCellInEditMode AndAlso DGV.EditingControl IsNot Nothing Then
                DGV.EditingControl.Text = OC_Str_Rules(e.FormattedValue.ToString)
            Else
                DGV.CurrentCell.Value = OC_Str_Rules(e.FormattedValue.ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The duplicate check runs before _Save, so nothing is written while two rows share a name.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click
        If Check_DGv_RepeatVal() = False Then Exit Sub
        _Save(True)

    End Sub

    '----------------检查Dgv重复值
    Private Function Check_DGv_RepeatVal() As Boolean
        Dim ColName As String = "名称"
        Dim Val As String = ""

        ' Blank rows are skipped. Each non-blank name is checked against the grid with its own row
        ' index, and the first duplicate found stops the check.
        For i = 0 To DGV.Rows.Count - 1 Step 1
            Val = DGV.Rows(i).Cells(ColName).Value.ToString()
            If Val = "" Then
                '不做处理
            Else
                If Is_Exist_Dgv_Have_Val(DGV, ColName, Val, i) = True Then
                    MsgBox(Val & " 的名称重复了！")
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' All steps run in one transaction, and any exception rolls everything back. Prompt_Falg
    ''' controls only the success message.
    ''' </summary>
    Private Function _Save(ByVal Prompt_Falg As Boolean) As Boolean
        Dim SQlreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor

        CNmain.BeginTransaction()
        Try
            SqlStr = New StringBuilder
            ' Every stored row is first marked with order -1. The renames and deletes below match
            ' only rows still at -1, so a row already renamed in this save is not matched again.
            ' For example, if row 0 renames A to B, the later update for the original B still
            ' finds only the untouched row.
            SqlStr.Append("update  [仓库信息] set [顺序]=-1")
            CNmain.RunSql(SqlStr.ToString)

            Dim OLD_NAME, NEW_NAME As String
            Dim FROM_NAME, TO_NAME As String
            Dim st() As String

            ' Pass 1 moves references to a temporary name per row, pass 2 moves them to the new name.
            For pass As Integer = 1 To 2 Step 1
            For i = 0 To DGV.Rows.Count - 1 Step 1
                OLD_NAME = DGV.Rows(i).Cells("原名称").Value.ToString
                NEW_NAME = DGV.Rows(i).Cells("名称").Value.ToString
                ' A warehouse whose stock table still has any row with a non-zero quantity cannot
                ' be deleted. In that case the whole transaction is rolled back, and Finally
                ' reloads the grid from the database.
                If pass = 1 And OLD_NAME <> "" And NEW_NAME = "" Then '删除
                    If Not IsNothing(SQlreader) Then SQlreader.Close()
                    SqlStr = New StringBuilder
                    SqlStr.Append("select * from [book仓库] where [仓库]='").Append(OLD_NAME.Replace("'", "''")).Append("' and 数量 <> 0")
                    CNmain.RunSql(SqlStr.ToString, SQlreader)
                    If SQlreader.HasRows Then
                        CNmain.Rollback()
                        MessageBox.Show("仓库【" & OLD_NAME & "】里还有库存，不可以删除！")
                        Return False
                    End If

                    If Not IsNothing(SQlreader) Then SQlreader.Close()
                    SqlStr = New StringBuilder
                    SqlStr.Append("delete * from [仓库信息] where [名称]='").Append(OLD_NAME.Replace("'", "''")).Append("' and [顺序]=-1")
                    CNmain.RunSql(SqlStr.ToString)

                    SqlStr = New StringBuilder
                    SqlStr.Append("delete * from [book仓库] where [仓库]='").Append(OLD_NAME.Replace("'", "''")).Append("'")
                    CNmain.RunSql(SqlStr.ToString)

                ElseIf pass = 1 And OLD_NAME = "" And NEW_NAME <> "" Then '新增
                    SqlStr = New StringBuilder
                    ' The stored order is the grid row index, so gaps are allowed: names in rows
                    ' 0, 1 and 5 get orders 0, 1 and 5. Loading sorts by this order, so the grid
                    ' order is kept.
                    SqlStr.Append("insert into [仓库信息] (顺序,名称) values (").Append(i).Append(",'").Append(NEW_NAME.ToUpper.Replace("'", "''")).Append("')")
                    CNmain.RunSql(SqlStr.ToString)

                    SqlStr = New StringBuilder
                    ' A new warehouse gets a zero-quantity stock row for every book in bookinfo.
                    SqlStr.Append("insert into book仓库 select bkid,'" & NEW_NAME.ToUpper.Replace("'", "''") & "' as 仓库,0 as 数量 from bookinfo")
                    CNmain.RunSql(SqlStr.ToString)

                ElseIf OLD_NAME <> "" And NEW_NAME <> "" Then  '修改
                    ' The warehouse row itself is renamed and reordered only in pass 1. Rows whose
                    ' name is unchanged also pass through here, which resets their order from -1.
                    If pass = 1 Then
                    SqlStr = New StringBuilder
                    SqlStr.Append("update [仓库信息] set [名称]='").Append(NEW_NAME.ToUpper.Replace("'", "''")).Append("',[顺序]=").Append(i) _
                        .Append(" where [名称]='").Append(OLD_NAME.Replace("'", "''")).Append("' and [顺序]=-1")
                    CNmain.RunSql(SqlStr.ToString)
                    End If
                    ' If the names differ at most in case, for example "abc" to "ABC", the
                    ' reference tables are left alone in both passes.
                    If OLD_NAME.ToUpper = NEW_NAME.ToUpper Then Continue For
                    If pass = 1 Then
                        ' ChrW(1) followed by the row index gives each row its own temporary name.
                        FROM_NAME = OLD_NAME : TO_NAME = ChrW(1) & i.ToString
                    Else
                        FROM_NAME = ChrW(1) & i.ToString : TO_NAME = NEW_NAME
                    End If

                    ' Index 0 is left unused, so j ends at 17 and the loop runs from 1 to 17. To
                    ' cover another table with a warehouse column, add another j += 1 line; the
                    ' array holds up to index 100.
                    ReDim st(100)
                    Dim j As Integer = 0
                    j += 1 : st(j) = "book仓库"
                    j += 1 : st(j) = "零售总表"
                    j += 1 : st(j) = "批发总表"
                    j += 1 : st(j) = "批发待审核单总表"
                    j += 1 : st(j) = "进货总表"
                    j += 1 : st(j) = "进货待审核单总表"
                    j += 1 : st(j) = "盘点单"
                    j += 1 : st(j) = "盘点待审核单"
                    j += 1 : st(j) = "盘点过商品清单"
                    j += 1 : st(j) = "报损单"
                    j += 1 : st(j) = "报损待审核单"
                    j += 1 : st(j) = "报溢单"
                    j += 1 : st(j) = "报溢待审核单"
                    j += 1 : st(j) = "调拨单"
                    j += 1 : st(j) = "调拨待审核单"
                    j += 1 : st(j) = "库存动态表"
                    j += 1 : st(j) = "bookckxx"

                    For x = 1 To j Step 1
                        SqlStr = New StringBuilder
                        SqlStr.Append("update [").Append(st(x)).Append("] set [仓库]='").Append(TO_NAME.Replace("'", "''")) _
                           .Append("' where [仓库]='").Append(FROM_NAME.Replace("'", "''")).Append("'")
                        CNmain.RunSql(SqlStr.ToString)
                    Next

                    ' The transfer table holds a warehouse name in two columns, and each column is
                    ' moved separately.
                    SqlStr = New StringBuilder
                    SqlStr.Append("update [转仓单] set [转出仓库]='").Append(TO_NAME.Replace("'", "''")) _
                        .Append("' where [转出仓库]='").Append(FROM_NAME.Replace("'", "''")).Append("'")
                    CNmain.RunSql(SqlStr.ToString)

                    SqlStr = New StringBuilder
                    SqlStr.Append("update [转仓单] set [转入仓库]='").Append(TO_NAME.Replace("'", "''")) _
                        .Append("' where [转入仓库]='").Append(FROM_NAME.Replace("'", "''")).Append("'")
                    CNmain.RunSql(SqlStr.ToString)

                    ' The default-machine table has separate retail, wholesale and purchase
                    ' warehouse columns, and each is updated in turn.
                    SqlStr = New StringBuilder
                    SqlStr.Append("update [默认机器信息] set [零售仓库]='").Append(TO_NAME.Replace("'", "''")) _
                        .Append("' where [零售仓库]='").Append(FROM_NAME.Replace("'", "''")).Append("'")
                    CNmain.RunSql(SqlStr.ToString)

                    SqlStr = New StringBuilder
                    SqlStr.Append("update [默认机器信息] set [批发仓库]='").Append(TO_NAME.Replace("'", "''")) _
                        .Append("' where [批发仓库]='").Append(FROM_NAME.Replace("'", "''")).Append("'")
                    CNmain.RunSql(SqlStr.ToString)

                    SqlStr = New StringBuilder
                    SqlStr.Append("update [默认机器信息] set [进货仓库]='").Append(TO_NAME.Replace("'", "''")) _
                        .Append("' where [进货仓库]='").Append(FROM_NAME.Replace("'", "''")).Append("'")
                    CNmain.RunSql(SqlStr.ToString)


                End If
            Next
            Next

            ' The commit comes only after both passes finish for every row.
            CNmain.Commit()
            If Prompt_Falg = True Then
                MsgBox("信息已保存！")
            End If

            ' These two calls run only after a successful commit.
            SysVal_read("仓库")
            Read_Jqbh_Default_Info()

            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(SQlreader) Then SQlreader.Close()
            Me.Cursor = Cursors.Default
            ' The grid is reloaded after both success and failure, so the hidden original names
            ' always match what is stored and unsaved edits are replaced.
            Load_ckxx_dgv()

        End Try
    End Function
End Class
