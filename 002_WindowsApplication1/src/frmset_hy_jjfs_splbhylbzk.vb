' Edits per-store discount rates for each pairing of a top-level product category and a member
' category, kept in table 商品类别会员类别折扣, together with a per-store stacking mode (multiply or
' subtract). Changing the store reloads the product categories in dgvsplb and the stored mode.
' Picking a category fills DGVhylb with every member category and its rate. edit_flag records
' unsaved rate edits, so switching category or store first offers to save. The store "所有门店" is
' stored as an empty store name, and Option Compare Text makes these string comparisons
' case-insensitive.
Option Compare Text

Public Class frmset_hy_jjfs_splbhylbzk
    Dim SqlStr As String
    Dim Dt As New DataTable
    ''' <summary>
    ''' Set True whenever a 折扣 cell passes validation; cleared when a category is loaded, after a
    ''' successful save and after a delete.
    ''' </summary>
    Dim edit_flag As Boolean = False

    Private Sub frmset_hy_jfhs_hylb_Load(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles MyBase.Load

        edit_flag = False
        '填充 店名
        Mdl_填充.Fill_StoreName(cmbstorename, True, False, False)
        ' Assigning Text raises cmbstorename_TextChanged when the value changes, which also
        ' reloads the categories.
        cmbstorename.Text = "所有门店"
        ' lbstorename, not the combo, is the store that dgvsplb_select and _Save read, so it must
        ' be kept in step with the combo before loading.
        lbstorename.Text = cmbstorename.Text

        Call Load_info_dgvsplb()

    End Sub
    ''' <summary>
    ''' Builds the product-category table, restores the stacking-mode checkboxes for the store and
    ''' then loads the first category's member rates.
    ''' </summary>
    Private Sub Load_info_dgvsplb()
        Dim cDBReader As OleDb.OleDbDataReader = Nothing
        Dim CurRow As DataRow
        Dim splb As String

        Dim storename As String = Me.cmbstorename.Text
        ' The empty string is the key under which the shared all-stores scheme is stored.
        If storename = "所有门店" Or storename = "" Then
            storename = ""
        End If


        cDBReader = Nothing
        Try

            '-----------------------------------------------
            '添加 [类别名称] 到DGV
            Dt = New DataTable()
            Dt.Columns.Add("商品类别", GetType(String))

            SqlStr = "select 类别 as 类别名称  from 类别" & _
                    " where 项目='商品' and 类别层次=1 " & _
                    " order by [顺序] "
            If IsNothing(cDBReader) = False Then
                cDBReader.Close()
            End If

            CNmain.RunSql(SqlStr.ToString, cDBReader)

            While cDBReader.Read
                CurRow = Dt.NewRow
                CurRow("商品类别") = cDBReader("类别名称")
                Dt.Rows.Add(CurRow)
            End While

            If IsNothing(cDBReader) = False Then
                cDBReader.Close()
            End If

            ' Only the first matching row is read; this works because _Save stamps the same 折上折
            ' value on every row of the store.
            SqlStr = "select 折上折  from 商品类别会员类别折扣 where 门店名称='" & Replace(storename, "'", "''") & "'"
            If IsNothing(cDBReader) = False Then
                cDBReader.Close()
            End If

            CNmain.RunSql(SqlStr.ToString, cDBReader)
            ' With no stored rows, LOA_Str_hyjjfs_splbhylbzk_zsz is not reset, so the checkboxes
            ' show the previously loaded or saved mode.
            If cDBReader.HasRows Then
                cDBReader.Read()

                LOA_Str_hyjjfs_splbhylbzk_zsz = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(cDBReader("折上折"))
            End If

            Select Case LOA_Str_hyjjfs_splbhylbzk_zsz
                Case "按商品类别对会员类别打折_折上折_相乘"
                    chkhy_jjfs_splbhylbzk_x_lszk.Checked = True
                Case "按商品类别对会员类别打折_折上折_相减"
                    chkhy_jjfs_splbhylbzk_dec_lszk.Checked = True
                Case Else
                    chkhy_jjfs_splbhylbzk_x_lszk.Checked = False
                    chkhy_jjfs_splbhylbzk_dec_lszk.Checked = False
            End Select

            dgvsplb.DataSource = Dt
            dgvsplb.ReadOnly = True

            lbcurr_select_splb.Text = ""

            If dgvsplb.Rows.Count > 0 Then
                splb = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(dgvsplb.Rows(0).Cells("商品类别").Value)

                'dgvsplb为空的时候，执行这个函数会出错
                Call dgvsplb_select(splb)
            End If


        Catch EP As Exception
            MsgBox("读取 类别 出错！" & vbCrLf & vbCrLf & EP.Message, MsgBoxStyle.Critical)
            Exit Sub

        Finally
            If IsNothing(cDBReader) = False Then
                cDBReader.Close()
            End If
        End Try

    End Sub

    Private Sub dgvsplb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvsplb.Click

        If edit_flag = True Then

            ' The save runs before dgvsplb_select, so lbcurr_select_splb still names the category
            ' that was being edited.
            If MessageBox.Show("是否保存当前类别折扣?", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Call _Save()
            End If
        End If

        If IsNothing(Me.dgvsplb.CurrentRow) = True Then Exit Sub

        Dim splb As String
        splb = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(dgvsplb.CurrentRow.Cells("商品类别").Value)

        Call dgvsplb_select(splb)

    End Sub

    ''' <summary>
    ''' Lists every member category with a default rate of 1, then runs one lookup per member
    ''' category for a stored rate. For example, if only one member category has a stored row of
    ''' 0.9, that row shows 0.9000 and the rest show 1.0000.
    ''' </summary>
    Private Sub dgvsplb_select(ByVal splb As String)
        Dim cDBReader As OleDb.OleDbDataReader = Nothing
        Dim CDt As New DataTable
        Dim CurRow As DataRow

        Dim storename As String

        cDBReader = Nothing
        Try
            ' The grid is rebuilt from the database, so any earlier edits no longer count as
            ' pending.
            edit_flag = False

            lbcurr_select_splb.Text = splb

            '-----------------------------------------------
            '添加 [会员类别] 到DGV
            CDt.Columns.Add("会员类别", GetType(String))
            CDt.Columns.Add("折扣", GetType(Decimal))

            SqlStr = "select [类别名称] from [会员类别] order by [类别名称] "

            If IsNothing(cDBReader) = False Then
                cDBReader.Close()
            End If

            CNmain.RunSql(SqlStr.ToString, cDBReader)

            While cDBReader.Read
                CurRow = CDt.NewRow
                CurRow("会员类别") = cDBReader("类别名称")
                CurRow("折扣") = 1
                CDt.Rows.Add(CurRow)

            End While

            ' An empty store name selects the all-stores scheme, matching the key used by _Save.
            storename = lbstorename.Text
            If storename = "所有门店" Then storename = ""

            For i As Integer = 0 To CDt.Rows.Count - 1
                SqlStr = "select 门店名称,商品类别,会员类别,折扣  from 商品类别会员类别折扣 " & _
                            "where 门店名称='" & Replace(storename, "'", "''") & "' " & _
                            "and 商品类别='" & Replace(splb, "'", "''") & "' and 会员类别='" & Replace(CDt.Rows(i).Item("会员类别").ToString, "'", "''") & "'"

                If IsNothing(cDBReader) = False Then
                    cDBReader.Close()
                End If

                CNmain.RunSql(SqlStr.ToString, cDBReader)

                If cDBReader.HasRows = True Then
                    cDBReader.Read()
                    CDt.Rows(i).Item("折扣") = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(cDBReader("折扣"))
                End If
            Next

            DGVhylb.DataSource = CDt
            DGVhylb.ReadOnly = False
            DGVhylb.Columns("会员类别").ReadOnly = True
            DGVhylb.Columns("折扣").ReadOnly = False

            ' Rates are shown with four decimals, so 0.85 appears as 0.8500.
            DGVhylb.Columns("折扣").DefaultCellStyle.Format = "0.0000"

        Catch EP As Exception
            MsgBox("读取 商品类别对应的会员类别折扣 失败！" & vbCrLf & vbCrLf & EP.Message, MsgBoxStyle.Critical)
            Exit Sub

        Finally
            If IsNothing(cDBReader) = False Then
                cDBReader.Close()
            End If
        End Try

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub DGVhylb_CellValidating(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
                                    Handles DGVhylb.CellValidating

        ' Validation is skipped while the grid is read-only.
        If DGVhylb.ReadOnly = True Then Exit Sub

        Dim j As Integer = e.RowIndex
        Dim str_ColNmae As String = Me.DGVhylb.Columns(e.ColumnIndex).Name.ToString

        Select Case str_ColNmae
            Case "折扣"

                ' This is set as soon as the discount column is validated, which also happens when
                ' leaving a cell whose value did not change.
                edit_flag = True

                Try
                    If Not IsNumeric(e.FormattedValue.ToString) Then
                        e.Cancel = True
                        MsgBox("要求录入数字！", MsgBoxStyle.Information)
                        Exit Sub
                    Else
                        Dim dk As Decimal = CDec(e.FormattedValue.ToString())

                        ' If Check_Zk_validate_Flag rejects the rate, e.Cancel keeps focus in the
                        ' cell.
                        If MyProg.Mdl_公共子程序.Check_Zk_validate_Flag(dk) = False Then
                            e.Cancel = True
                            Exit Sub
                        End If

                        ' The parsed Decimal is written back so the cell holds a number rather
                        ' than the typed text.
                        Me.DGVhylb.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = dk
                    End If

                Catch ex As Exception
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End Try

        End Select

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Call _Save()

    End Sub
    ''' <summary>
    ''' Inside one transaction it deletes the selected category's rows for the store, reinserts one
    ''' row per grid row, then stamps the stacking mode on all of the store's rows.
    ''' </summary>
    Private Function _Save() As Boolean
        Dim cDBReader As OleDb.OleDbDataReader = Nothing
        Dim hylb As String
        Dim zkl As Decimal

        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()

        LOA_Str_hyjjfs_splbhylbzk_zsz = ""

        ' If both boxes were checked, the subtract mode would win because it is assigned last; the
        ' CheckedChanged handlers stop both being checked.
        If chkhy_jjfs_splbhylbzk_x_lszk.Checked = True Then
            LOA_Str_hyjjfs_splbhylbzk_zsz = "按商品类别对会员类别打折_折上折_相乘"
        End If

        If chkhy_jjfs_splbhylbzk_dec_lszk.Checked = True Then
            LOA_Str_hyjjfs_splbhylbzk_zsz = "按商品类别对会员类别打折_折上折_相减"
        End If

        Dim storename As String = Me.lbstorename.Text
        If storename = "所有门店" Then storename = ""

        Try
            ' Deleting and then reinserting means member categories missing from the grid lose
            ' their stored rate.
            CNmain.RunSql("delete * from  商品类别会员类别折扣 where 商品类别='" & Replace(lbcurr_select_splb.Text, "'", "''") & "'" & _
                          " and 门店名称='" & Replace(storename, "'", "''") & "'")

            For Each Drow As DataGridViewRow In Me.DGVhylb.Rows
                hylb = Drow.Cells("会员类别").Value.ToString
                ' zkl is concatenated into the SQL as a number, so its string form must use a
                ' decimal point the database accepts.
                zkl = CDec(Drow.Cells("折扣").Value)

                SqlStr = "insert into [商品类别会员类别折扣] (门店名称,商品类别,会员类别,折扣,折上折) values " & _
                         "('" & Replace(storename, "'", "''") & "','" & Replace(lbcurr_select_splb.Text, "'", "''") & "','" & Replace(hylb, "'", "''") & "'," & zkl & ",'" & LOA_Str_hyjjfs_splbhylbzk_zsz & "')"
                CNmain.RunSql(SqlStr)
            Next

            ' The update covers every category of the store, which keeps the single value read by
            ' Load_info_dgvsplb consistent.
            SqlStr = "update [商品类别会员类别折扣] set 折上折='" & LOA_Str_hyjjfs_splbhylbzk_zsz & "' " & _
                    "where 门店名称='" & Replace(storename, "'", "''") & "'"
            CNmain.RunSql(SqlStr)

            CNmain.Commit()      '现在提交修改

            MsgBox("信息已保存！")
            edit_flag = False

            Return True

        Catch ex As Exception          '不能全部删除 , 若抛出异常 , 表示修改失败,
            ' Rolling back also undoes the delete, so a failed insert does not leave the category
            ' without rates.
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally
            If IsNothing(cDBReader) = False Then cDBReader.Close()
            Me.Cursor = Cursors.Default

        End Try

    End Function
    Public Sub New()
        InitializeComponent()

        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub

    ''' <summary>
    ''' Reselects the first category once the form is visible so the grid's current cell matches
    ''' lbcurr_select_splb; any error here is ignored.
    ''' </summary>
    Private Sub frmset_hy_jjfs_splbhylbzk_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            If dgvsplb.Rows.Count > 0 Then
                dgvsplb.CurrentCell = dgvsplb.Rows(0).Cells("商品类别")
                dgvsplb_select(dgvsplb.Rows(0).Cells("商品类别").Value.ToString)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkhy_jjfs_hylbzk_x_lszk_CheckedChanged(sender As Object, e As EventArgs) Handles chkhy_jjfs_splbhylbzk_x_lszk.CheckedChanged

        ' Checking one mode clears the other. Unchecking does not check the other, so both may be
        ' off, which saves an empty mode.
        If chkhy_jjfs_splbhylbzk_x_lszk.Checked = True Then chkhy_jjfs_splbhylbzk_dec_lszk.Checked = Not chkhy_jjfs_splbhylbzk_x_lszk.Checked

    End Sub
    Private Sub chkhy_jjfs_hylbzk_dec_lszk_CheckedChanged(sender As Object, e As EventArgs) Handles chkhy_jjfs_splbhylbzk_dec_lszk.CheckedChanged

        If chkhy_jjfs_splbhylbzk_dec_lszk.Checked = True Then chkhy_jjfs_splbhylbzk_x_lszk.Checked = Not chkhy_jjfs_splbhylbzk_dec_lszk.Checked
    End Sub

    Private Sub cmbstorename_TextChanged(sender As Object, e As EventArgs) Handles cmbstorename.TextChanged
        ' Saving here uses lbstorename, which still holds the previous store because it is updated
        ' only after this prompt.
        If edit_flag = True Then
            If MessageBox.Show("是否保存当前类别折扣?", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Call _Save()
            End If
        End If

        lbstorename.Text = cmbstorename.Text
        Call Load_info_dgvsplb()
    End Sub

    Private Sub btndel_Click(sender As Object, e As EventArgs) Handles btndel.Click
        ' The all-stores scheme is the fallback for other stores, so it cannot be deleted.
        If Me.cmbstorename.Text = "所有门店" Then
            MessageBox.Show("所有门店 的折扣方案不可以删除!")
            Exit Sub
        End If


        If MessageBox.Show("您确认要删除门店:" & Me.cmbstorename.Text & " 的折扣方案?" & vbCrLf & _
                            "删除之后此门店将使用【所有门店】的统一折扣方案。", "删除", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub


        Dim str As String
        ' This removes every category's rates for the store in one statement, outside any
        ' transaction.
        str = "delete * from 商品类别会员类别折扣 where 门店名称='" & Replace(Me.cmbstorename.Text, "'", "''") & "'"
        CNmain.RunSql(str)
        ' The flag is cleared before the store changes, so the TextChanged handler does not offer
        ' to save the deleted rates.
        edit_flag = False

        ' Switching the combo to "所有门店" raises TextChanged, which reloads the shared scheme.
        Me.cmbstorename.Text = "所有门店"
    End Sub
End Class
