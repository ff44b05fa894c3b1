' Edits three lists of shelf labels (floor, row, column) kept as rows of table [类别], keyed by 项目
' values '货架楼层', '货架排数' and '货架列数'. Setting Set_Item_Type loads all three grids, and each load
' pads its grid with 50 blank rows for new entries. Saving checks each grid for duplicate names,
' then in one transaction deletes all three lists and reinserts every non-blank row, after which
' the grids reload. In selection mode the grids are locked and get_select_val joins the current
' row of each grid with commas. Option Compare Text makes this file's string comparisons, such as
' the "" tests and Select Case, case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Mdl_数据库相关

Public Class frmhjh

    ' 货架号定义

    ' 公用变量
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Shared by every method and replaced with a fresh builder before each statement is built, so
    ''' no SQL text carries over between calls.
    ''' </summary>
    Dim SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' Each load swaps in a new table, so after Set_Item_Type finishes this field holds the 列数
    ''' grid's table.
    ''' </summary>
    Private Dt As New DataTable

    ''' <summary>
    ''' Serves as the window title, the label text, the permission case, part of the error messages
    ''' and the key passed to SysVal_read after saving.
    ''' </summary>
    Private Item_Type As String
  
    ''' <summary>
    ''' Setting this property does the form's loading, so it must be set before the grids show any
    ''' data; btnedit_click sets it again to reload.
    ''' </summary>
    Public Property Set_Item_Type() As String
        Get
            Return Item_Type
        End Get
        Set(ByVal value As String)
            Item_Type = value
            Me.Text = Item_Type
            LBmain.Text = Item_Type

            Select Case Item_Type
                Case "商品货架号"
                    ' The permission check runs only for "商品货架号"; when the call returns False,
                    ' Save is disabled but the grids still load. Any other value skips the check.
                    If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("管理商品辅助信息", False, "") Then
                        Set_Enabled_False()
                    End If
            End Select

           
            ' Runs on every assignment, so each reassignment discards unsaved grid edits.
            Load_info_dgv_lc()
            Load_info_dgv_ps()
            Load_info_dgv_ls()

        End Set
    End Property

    Private Sub Set_Enabled_False()
        BtnSave.Enabled = False
    End Sub

    Private Sub Load_info_dgv_lc()
        Dim SQLreader As OleDb.OleDbDataReader = Nothing

        Try

            SqlStr = New System.Text.StringBuilder()
            SqlStr.Append("select [类别] as [名称] from [类别] where [项目]='货架楼层'  order by [顺序] ")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable

            ' The helper is set up through these properties, pointed at this grid, the new table
            ' and the reader opened above, before its fill and bind calls.
            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV_lc
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Sumcol_hjcols = New String() {}
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.OC_SQLreader_fill_DT()

            ' Appends 50 empty rows after the stored values so users can type new names; e.g. 3
            ' stored floors give 53 rows. Blank rows are skipped by the duplicate check and by
            ' saving, and the loop relies on the 名称 alias from the SQL.
            For i As Integer = 1 To 50
                Dim NewRow As DataRow = Dt.Rows.Add()
                NewRow.Item("名称") = ""
            Next

            CLass_Dgv.OC_Dt_To_Dgv()

            ' Editing is switched on after binding, so Set_Select_Mode and btnedit_click must lock
            ' the grids after any reload.
            DGV_lc.ReadOnly = False

            DGV_lc.Columns(0).Width = 250

        Catch ex As Exception
            ' On failure the grid keeps whatever it showed before; the Finally block still closes
            ' the reader.
            MsgBox("读取" & Item_Type & "出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally

            If Not IsNothing(SQLreader) Then SQLreader.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Same load sequence as Load_info_dgv_lc, for the 货架排数 list and DGV_ps.
    ''' </summary>
    Private Sub Load_info_dgv_ps()
        Dim SQLreader As OleDb.OleDbDataReader = Nothing

        Try

            SqlStr = New System.Text.StringBuilder()
            SqlStr.Append("select [类别] as [名称] from [类别] where [项目]='货架排数'  order by [顺序] ")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable

            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV_ps
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Sumcol_hjcols = New String() {}
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.OC_SQLreader_fill_DT()

            For i As Integer = 1 To 50
                Dim NewRow As DataRow = Dt.Rows.Add()
                NewRow.Item("名称") = ""
            Next

            CLass_Dgv.OC_Dt_To_Dgv()

            DGV_ps.ReadOnly = False

            DGV_ps.Columns(0).Width = 250

        Catch ex As Exception
            MsgBox("读取" & Item_Type & "出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally

            If Not IsNothing(SQLreader) Then SQLreader.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Same load sequence as Load_info_dgv_lc, for the 货架列数 list and DGV_ls.
    ''' </summary>
    Private Sub Load_info_dgv_ls()
        Dim SQLreader As OleDb.OleDbDataReader = Nothing

        Try

            SqlStr = New System.Text.StringBuilder()
            SqlStr.Append("select [类别] as [名称] from [类别] where [项目]='货架列数'  order by [顺序] ")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable

            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV_ls
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Sumcol_hjcols = New String() {}
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.OC_SQLreader_fill_DT()

            For i As Integer = 1 To 50
                Dim NewRow As DataRow = Dt.Rows.Add()
                NewRow.Item("名称") = ""
            Next

            CLass_Dgv.OC_Dt_To_Dgv()

            DGV_ls.ReadOnly = False

            DGV_ls.Columns(0).Width = 250

        Catch ex As Exception
            MsgBox("读取" & Item_Type & "出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally

            If Not IsNothing(SQLreader) Then SQLreader.Close()

        End Try

    End Sub
    '
    '
    '                   关闭窗体
    ' ***********************************************************************
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it without saving.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    '
    '
    '                   DGV货架层 单元格输入控制
    ' ***********************************************************************
    Private Sub DGV_lc_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV_lc.CellValidating

        ' Only the 名称 column is rewritten; other columns pass validation unchanged.
        Dim coluName As String = DGV_lc.Columns(e.ColumnIndex).Name.ToString

        Select Case coluName

            Case "名称"
                ' The OC_Str_Rules result goes into both the cell and the open editor, so the
                ' committed value matches what is displayed.
                DGV_lc.CurrentCell.Value = OC_Str_Rules(e.FormattedValue.ToString)
                If DGV_lc.IsCurrentCellInEditMode Then DGV_lc.EditingControl.Text = OC_Str_Rules(e.FormattedValue.ToString)

        End Select


    End Sub
    '
    '
    '                   DGV 排数 单元格输入控制
    ' ***********************************************************************
    Private Sub DGV_ps_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV_ps.CellValidating

        Dim coluName As String = DGV_ps.Columns(e.ColumnIndex).Name.ToString

        Select Case coluName

            Case "名称"
                DGV_ps.CurrentCell.Value = OC_Str_Rules(e.FormattedValue.ToString)
                If DGV_ps.IsCurrentCellInEditMode Then DGV_ps.EditingControl.Text = OC_Str_Rules(e.FormattedValue.ToString)

        End Select

    End Sub
    '
    '
    '                   DGV 列数 单元格输入控制
    ' ***********************************************************************
    Private Sub DGV_ls_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV_ls.CellValidating

        Dim coluName As String = DGV_ls.Columns(e.ColumnIndex).Name.ToString

        Select Case coluName

            Case "名称"
                DGV_ls.CurrentCell.Value = OC_Str_Rules(e.FormattedValue.ToString)
                If DGV_ls.IsCurrentCellInEditMode Then DGV_ls.EditingControl.Text = OC_Str_Rules(e.FormattedValue.ToString)

        End Select

    End Sub
    '
    '
    '                   保存
    ' ***********************************************************************
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        ' Runs first, so a duplicate name stops the save before any row is deleted.
        If Not Check_DGv_RepeatVal() Then Exit Sub

        ' Passing True makes _Save show the success message.
        Dim Flag_save As Boolean = _Save(True)

        If Flag_save Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If

    End Sub
    '
    '
    '                   检查表格中的名称是否重复
    ' ***********************************************************************
    Private Function Check_DGv_RepeatVal() As Boolean

        ' All three grids share the 名称 column name, so one variable serves every loop.
        Dim coluName As String = "名称", valName As String = ""


        For i As Integer = 0 To DGV_lc.Rows.Count - 1

            ' Padding rows hold "", so skipping blanks keeps the 50 empty rows from counting as
            ' duplicates of each other.
            valName = DGV_lc.Rows(i).Cells(coluName).Value.ToString
            If valName = "" Then
                Continue For
            End If

            ' The first duplicate found in any grid stops the check, and the message names that
            ' grid.
            If Is_Exist_Dgv_Have_Val(DGV_lc, coluName, valName, i) Then
                MsgBox("楼层 : " & valName & " 的名称重复了！")
                Return False
            End If

        Next

        For i As Integer = 0 To DGV_ps.Rows.Count - 1

            valName = DGV_ps.Rows(i).Cells(coluName).Value.ToString
            If valName = "" Then
                Continue For
            End If

            If Is_Exist_Dgv_Have_Val(DGV_ps, coluName, valName, i) Then
                MsgBox("排数 : " & valName & " 的名称重复了！")
                Return False
            End If

        Next

        For i As Integer = 0 To DGV_ls.Rows.Count - 1

            valName = DGV_ls.Rows(i).Cells(coluName).Value.ToString
            If valName = "" Then
                Continue For
            End If

            If Is_Exist_Dgv_Have_Val(DGV_ls, coluName, valName, i) Then
                MsgBox("列数 : " & valName & " 的名称重复了！")
                Return False
            End If

        Next

     
        Return True

    End Function
    '
    '
    '                   保存：保存至数据库
    '                   Prompt_Falg:    是否提示保存成功与否的最后的结果信息
    ' ***********************************************************************
    Private Function _Save(ByVal Prompt_Falg As Boolean) As Boolean

        Dim ValName As String
        '数据库操作需声明
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        ' The wait cursor is set before the transaction begins and restored in Finally on both
        ' success and failure.
        Me.Cursor = Cursors.WaitCursor
        ' All three deletes and every insert share this one transaction, so a failure anywhere
        ' rolls back all of them.
        Mdl_数据库相关.CNmain.BeginTransaction()

        Try


            SqlStr = New System.Text.StringBuilder()

            ' Each list is replaced wholesale: its stored rows are deleted, then the grid contents
            ' are reinserted.
            CNmain.RunSql("delete * from  [类别] where [项目]='货架楼层'")
            CNmain.RunSql("delete * from  [类别] where [项目]='货架排数'")
            CNmain.RunSql("delete * from  [类别] where [项目]='货架列数'")

            For I As Integer = 0 To DGV_lc.Rows.Count - 1

                ValName = DGV_lc.Rows(I).Cells("名称").Value.ToString
                If ValName = "" Then
                    Continue For
                End If

                SqlStr = New System.Text.StringBuilder()
                SqlStr.Append("insert into [类别] (顺序,类别,类别层次,项目) values (")
                ' The name is uppercased and its single quotes doubled to form the SQL literal;
                ' e.g. a'b is stored as A''B in the text, i.e. A'B. 类别层次 is always 1.
                SqlStr.Append(I).Append(",'").Append(ValName.ToUpper.Replace("'", "''")).Append("',1,'货架楼层')")
                CNmain.RunSql(SqlStr.ToString)

            Next

            For I As Integer = 0 To DGV_ps.Rows.Count - 1

                ValName = DGV_ps.Rows(I).Cells("名称").Value.ToString
                If ValName = "" Then
                    Continue For
                End If

                SqlStr = New System.Text.StringBuilder()
                SqlStr.Append("insert into [类别] (顺序,类别,类别层次,项目) values (")
                SqlStr.Append(I).Append(",'").Append(ValName.ToUpper.Replace("'", "''")).Append("',1,'货架排数')")
                CNmain.RunSql(SqlStr.ToString)

            Next

            For I As Integer = 0 To DGV_ls.Rows.Count - 1

                ValName = DGV_ls.Rows(I).Cells("名称").Value.ToString
                If ValName = "" Then
                    Continue For
                End If

                SqlStr = New System.Text.StringBuilder()
                SqlStr.Append("insert into [类别] (顺序,类别,类别层次,项目) values (")
                SqlStr.Append(I).Append(",'").Append(ValName.ToUpper.Replace("'", "''")).Append("',1,'货架列数')")
                CNmain.RunSql(SqlStr.ToString)

            Next
            ' Commit happens only after all three lists are written.
            CNmain.Commit()

            If Prompt_Falg Then
                MsgBox("信息已保存！")
            End If

            ' Runs only after a successful commit, with Item_Type as its argument.
            Call Mdl_填充.SysVal_read(Item_Type)

            Return True

        Catch ex As Exception
            ' The rollback also undoes the deletes, so on any error the stored lists stay as they
            ' were.
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            ' Finally runs even after the Returns above, so the grids reload from the database
            ' both after success and after failure; on failure the unsaved edits shown in the
            ' grids are lost.
            Load_info_dgv_lc()
            Load_info_dgv_ps()
            Load_info_dgv_ls()
        End Try

    End Function
    '
    '
    '               编辑
    ' ***********************************************************************
    Public Sub btnedit_click(ByVal sender As Object, ByVal e As EventArgs) Handles btnedit.Click

        ' Set_info runs first; reassigning the property then reloads all three grids, and the
        ' lines below lock them again because each load leaves its grid editable.
        Call Set_info(Item_Type)
        Set_Item_Type = Item_Type
        DGV_lc.ReadOnly = True
        DGV_ps.ReadOnly = True
        DGV_ls.ReadOnly = True


    End Sub
    '
    '
    '               选择
    ' ***********************************************************************
    Public Sub btnselect_click(ByVal sender As Object, ByVal e As EventArgs) Handles Btnselect.Click
        ' ",," means all three parts were empty, e.g. every current row is a blank padding row. OK
        ' is returned only when at least one grid supplies a name.
        If get_select_val() <> ",," Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    '
    '
    '               选择状态
    ' ***********************************************************************
    Public Sub Set_Select_Mode()
        ' Hides Save and shows Select and Edit; the grids are locked so that only a row choice is
        ' possible.
        BtnSave.Visible = False
        Btnselect.Visible = True
        btnedit.Visible = True
        DGV_lc.ReadOnly = True
        DGV_ps.ReadOnly = True
        DGV_ls.ReadOnly = True
    End Sub
    '
    '
    '                   读出选择的货架号
    ' ***********************************************************************
    Public Function get_select_val() As String

        ' Each part stays "" unless its grid has a data source, at least one row, a current row
        ' and a 名称 column.
        Dim retVal_lc As String = "", retVal_ps As String = "", retVal_ls As String = ""

      
        If Not IsNothing(DGV_lc.DataSource) Then
            If DGV_lc.Rows.Count > 0 Then
                If Not IsNothing(DGV_lc.CurrentRow) Then
                    If Check_DGV_ColName_Exist_Flag(DGV_lc, "名称") Then
                        retVal_lc = DGV_lc.CurrentRow.Cells("名称").Value.ToString
                    End If
                End If
            End If
        End If
        If Not IsNothing(DGV_ps.DataSource) Then
            If DGV_ps.Rows.Count > 0 Then
                If Not IsNothing(DGV_ps.CurrentRow) Then
                    If Check_DGV_ColName_Exist_Flag(DGV_ps, "名称") Then
                        retVal_ps = DGV_ps.CurrentRow.Cells("名称").Value.ToString
                    End If
                End If
            End If
        End If
        If Not IsNothing(DGV_ls.DataSource) Then
            If DGV_ls.Rows.Count > 0 Then
                If Not IsNothing(DGV_ls.CurrentRow) Then
                    If Check_DGV_ColName_Exist_Flag(DGV_ls, "名称") Then
                        retVal_ls = DGV_ls.CurrentRow.Cells("名称").Value.ToString
                    End If
                End If
            End If
        End If

        ' Empty parts keep their commas; e.g. floor "1F" with no row or column picked yields
        ' "1F,,".
        Return retVal_lc & "," & retVal_ps & "," & retVal_ls

    End Function

    Private Sub frmhjh_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Only in editing mode with Save enabled are the three stored lists re-read on close,
        ' whether or not anything was saved. Selection mode hides Save and skips this.
        If BtnSave.Enabled And BtnSave.Visible Then

            Mdl_填充.SysVal_read("货架楼层")
            Mdl_填充.SysVal_read("货架排数")
            Mdl_填充.SysVal_read("货架列数")

        End If

    End Sub

End Class
