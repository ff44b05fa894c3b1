' Edits one named product group, stored as one row per product in 微商城_商品分组 holding the group name,
' a 规格 value and a bkid. The name given to the constructor is kept in _Sou_groupmc: empty means a
' new group, otherwise save replaces that group's rows and BtnChg/BtnDel stay visible. Load_info
' binds a DataTable to DGV, Add_row and Clear_DGV then work on that bound table, and save
' validates the grid before deleting and re-inserting rows in one transaction. Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Public Class frmset_hyxcx_sp_group_info
    ''' <summary>
    ''' Scratch holder for the statement last built by Load_info or save.
    ''' </summary>
    Dim sql As String = ""
    ''' <summary>
    ''' The DataTable bound to DGV. Load_info creates it, while Add_row and Clear_DGV read it back
    ''' from DGV.DataSource.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Name of the group as first loaded. Save uses it to find the rows to replace, and Clear_Val
    ''' empties it to switch to new-group mode.
    ''' </summary>
    Dim _Sou_groupmc As String = ""
    ''' <param name="groupmc">初始分组名称，空=新建，非空=修改</param>
    Public Sub New(ByVal groupmc As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        _Sou_groupmc = groupmc
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clear_Val calls this with an empty name to rebuild the grid from the same query, so the
    ''' column set never changes.
    ''' </summary>
    Sub Load_info(ByVal groupmc As String)
        Dim rd As OleDb.OleDbDataReader = Nothing
        Try
            txtmc.Text = groupmc
            ' The left join keeps group rows whose bkid is absent from bookinfo, with empty
            ' product columns. Ordering by id returns rows in the order save inserted them.
            sql = "select son.bkid,son.规格,bk.条形码,bk.品名,bk.单位,bk.单价  from [微商城_商品分组] as [son] left join [bookinfo] as [bk] on [son].[bkid]=[bk].[bkid] where [son].[分组名称]='" & Replace(groupmc, "'", "''") & "' order by [son].[id] "
            CNmain.RunSql(sql.ToString, rd)
            Dim RD_Dt As New Class_SQLRD_DT_DGV
            Dt = New DataTable
            Dt.Load(rd)
            ' Added after Load so it becomes the first column. It is filled only after binding.
            Dt.Columns.Add("序号", GetType(System.Int32)).SetOrdinal(0)
            For Each Dw As DataRow In Dt.Rows
                ' Converted for display here. Save applies OC_Str_Rules_BZ_to_zy before writing,
                ' so a round trip goes through both helpers.
                Dw("规格") = OC_Str_Rules_BZ_to_char(Dw("规格"))
            Next

            RD_Dt.T_Dt = Dt
            RD_Dt.T_Dgv = DGV
            RD_Dt.T_Add_NO = True
            RD_Dt.T_RowHeadersVisible = False
            RD_Dt.T_Sumcol_Text = ""
            RD_Dt.T_Sumcol_hjcols = {}
            RD_Dt.T_table_Name = ""
            RD_Dt.T_RowHeadersVisible = True
            RD_Dt.OC_Dt_To_Dgv()

            ' Only 规格 stays editable. Every other column is locked by the loop below.
            DGV.ReadOnly = False
            For i As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("序号").Value = i + 1
            Next
            For zz As Integer = 0 To DGV.Columns.Count - 1
                If DGV.Columns(zz).Name = "规格" Then
                    DGV.Columns("规格").ReadOnly = False
                Else
                    DGV.Columns(zz).ReadOnly = True
                End If
            Next
            DGV.Columns("规格").Width = 120
            RD_Dt.Dgv_Set_Allow_Edit_Col_BackColor(DGV)

        Catch ex As Exception
            MsgBox("装入商品清单失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on success and on failure, so the reader is closed even when the load shows an
            ' error.
            If Not (IsNothing(rd)) Then rd.Close()
        End Try
    End Sub
    ''' <summary>
    ''' After this, BtnAdd is the only save path, and it creates a new group.
    ''' </summary>
    Private Sub Clear_Val()
        Load_info("")
        txtmc.Focus()
        _Sou_groupmc = ""
        If _Sou_groupmc = "" Then
            BtnChg.Visible = False
            BtnDel.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Saves without an original name, so the duplicate check covers the whole table. On success
    ''' the form resets for the next group.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If save() = True Then Clear_Val()
    End Sub
    ''' <summary>
    ''' An empty soumc inserts a new group, and a non-empty one replaces group soumc. Checks run in
    ''' order: name, empty grid, 规格 values, then name clash.
    ''' </summary>
    Private Function save(Optional ByVal soumc As String = "") As Boolean
        '保存成功返回TRUE，失败返回FALSE
        Dim rd As OleDb.OleDbDataReader = Nothing
        ' The normalized name is written back so the text checked and stored is what the user
        ' sees.
        txtmc.Text = OC_Str_Rules(txtmc.Text)
        If txtmc.Text = "" Then
            MessageBox.Show("分组名称还没有录入! ")
            Return False
        End If
        If DGV.Rows.Count = 0 Then
            MessageBox.Show("还没有添加商品")
            Return False
        End If
        For i As Integer = 0 To DGV.Rows.Count - 1
            Dim val_gg As String = DGV.Rows(i).Cells("规格").Value.ToString()
            If val_gg = "" Then
                MessageBox.Show("第 " & (i + 1).ToString & " 行商品的规格没有录入!")
                Return False
            End If


            ' A row passes only when the helper returns its own index i. Any other result is
            ' reported as a duplicate at row i+1.
            If Check_Dgv_samp_StrVal(DGV, "规格", val_gg) <> i Then
                MessageBox.Show("第 " & (i + 1).ToString & " 行商品的规格有重复!")
                Return False
            End If
        Next

        '检查分组名是否已存在
        If soumc <> "" Then
            ' Under Option Compare Text, a rename that only changes letter case skips the clash
            ' check.
            If soumc <> txtmc.Text Then
                '名称有改变时才检查是否重复
                sql = "select top 1 * from 微商城_商品分组 where 分组名称='" & Replace(txtmc.Text, "'", "''") & "'"
                CNmain.RunSql(sql, rd)
                If rd.HasRows = True Then
                    rd.Close()
                    '已存在新的名称不允许重复
                    MessageBox.Show("分组名称已存在,不可以重复!")
                    Return False
                End If
                rd.Close()
            End If
        Else
            '新加时检查是否重复
            sql = "select top 1 * from 微商城_商品分组 where 分组名称='" & Replace(txtmc.Text, "'", "''") & "'"
            CNmain.RunSql(sql, rd)
            If rd.HasRows = True Then
                rd.Close()
                '已存在新的名称不允许重复
                MessageBox.Show("分组名称已存在,不可以重复!")
                Return False
            End If
            rd.Close()
        End If


        '保存
        CNmain.BeginTransaction()
        ' The delete of the old group and every insert run in one transaction. If any row fails,
        ' all changes made in this save are rolled back.
        Try
            '修改时先删除原组
            If soumc <> "" Then CNmain.RunSql("delete * from 微商城_商品分组 where 分组名称='" & Replace(soumc, "'", "''") & "'")
            ' Each grid row becomes one insert under the current name, in grid order.
            For Each row As DataGridViewRow In DGV.Rows
                Dim val_gg As String = OC_Str_Rules_BZ_to_zy(row.Cells("规格").Value.ToString())
                sql = "insert into [微商城_商品分组] (分组名称,规格,bkid)"
                sql = sql & " Values ("
                sql = sql & "'" & Replace(txtmc.Text, "'", "''") & "'"
                sql = sql & ",'" & Replace(val_gg, "'", "''") & "'"
                ' bkid is written unquoted, as a number.
                sql = sql & "," & row.Cells("bkid").Value & ""
                sql = sql & ")"
                CNmain.RunSql(sql.ToString)
            Next
            ' Commit comes only after every insert. Returning True then lets the caller close or
            ' reset the form.
            CNmain.Commit()
            MsgBox("保存成功！", MsgBoxStyle.Information)
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MessageBox.Show("保存失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Passes the original name so the old rows are removed even when the name was changed. The
    ''' form stays open with the cursor restored if saving fails.
    ''' </summary>
    Private Sub BtnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChg.Click
        If _Sou_groupmc = "" Then
            MsgBox("您还没有选择要修改的分组！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If save(_Sou_groupmc) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub btndgv_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_add.Click
        Select_sp()
    End Sub
    ''' <summary>
    ''' Opens the finder in 多选 mode. A first returned id of 0 is treated as nothing chosen.
    ''' </summary>
    Private Sub Select_sp()
        Dim rt_Fmdoc_Find As New frmDoc_Find
        If (IsNothing(rt_Fmdoc_Find)) OrElse (rt_Fmdoc_Find.IsDisposed) Then Exit Sub
        rt_Fmdoc_Find.Set_Window_Work_State("多选")
        rt_Fmdoc_Find.WindowState = FormWindowState.Normal
        If rt_Fmdoc_Find.ShowDialog = Windows.Forms.DialogResult.OK Then
            If rt_Fmdoc_Find.Select_SP_2(0) = 0 Then
                rt_Fmdoc_Find.Dispose()
                Exit Sub
            End If
            批量增加行(rt_Fmdoc_Find.Select_SP_2)
        End If
        rt_Fmdoc_Find.Dispose()
    End Sub
    ''' <summary>
    ''' Adds ids in array order. A failed id makes Add_row return False without stopping the loop.
    ''' </summary>
    Public Sub 批量增加行(ByVal Ret_Bkid() As Long)
        For zz = 0 To Ret_Bkid.GetUpperBound(0)
            Add_row(Ret_Bkid(zz))
        Next
    End Sub

    ''' <summary>
    ''' Returns False for id 0, an unknown bkid or an error. It relies on DGV already being bound to
    ''' the table from Load_info. The same bkid may be added twice, because save only checks 规格 for
    ''' duplicates.
    ''' </summary>
    Public Function Add_row(ByVal Bkid As Long) As Boolean
        '返回 True = 加入成功，False=加入失败
        If Bkid = 0 Then Return False
        Me.Cursor = Cursors.WaitCursor
        Dim Rcls As New Class_SP
        Dim rd As OleDb.OleDbDataReader = Nothing
        Try
            Call CNmain.RunSql(filed_SP_Get_SQLSTR(Bkid, "", ""), rd)
            If rd.HasRows = False Then
                If Not (IsNothing(rd)) Then rd.Close()
                Me.Cursor = Cursors.Default
                Return False
            End If
            ' Only the first returned row is used.
            rd.Read()
            Dt = DGV.DataSource
            Dim DR As DataRow = Dt.NewRow
            ' With 3 rows already present, the new row gets 4.
            DR("序号") = Dt.Rows.Count + 1
            DR("bkid") = Bkid
            ' Left empty, so save refuses until the user types a 规格.
            DR("规格") = ""
            DR("条形码") = rd("条形码")
            DR("品名") = rd("品名")
            DR("单位") = rd("单位")
            DR("单价") = OC_DbFiledVal_Ret_DecimalVal(rd("单价"))
            Dt.Rows.Add(DR)
            DGV.DataSource = Dt
            Return True
        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not (IsNothing(rd)) Then rd.Close()
        End Try
    End Function

    Private Sub btndgv_cls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_cls.Click
        Clear_DGV()
    End Sub
    ''' <summary>
    ''' Clear removes rows but keeps the columns, so Add_row can still add to the table afterwards.
    ''' </summary>
    Private Sub Clear_DGV()
        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
    End Sub
    Private Sub btndgv_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_del.Click
        If MsgBox("您确认要去除这些选中的商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Walks from the bottom so RemoveAt never shifts rows not yet visited. For example, with
        ' rows 1 and 3 selected out of 0–3, row 3 goes first and row 1 keeps its index.
        For zz As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(zz).Selected = True Then
                DGV.Rows.RemoveAt(zz)
            End If
        Next
        ' Renumbers the remaining rows 1..n after removal.
        Dgv_XH_rewrite(DGV)
        MsgBox("操作完成！", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Does nothing if there is no 序号 column, and stops after the first match.
    ''' </summary>
    Private Sub Dgv_XH_rewrite(ByRef Dgv As DataGridView)
        '重写序号
        For ii As Integer = 0 To Dgv.Columns.Count - 1
            If Dgv.Columns(ii).Name.ToString = "序号" Then
                For xxrow As Integer = 0 To Dgv.Rows.Count - 1
                    Dgv.Rows(xxrow).Cells("序号").Value = xxrow + 1
                Next
                Exit Sub
            End If
        Next
    End Sub
    Private Sub BtnCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCls.Click
        Clear_Val()
    End Sub

    ''' <summary>
    ''' Deletes every row stored under the original name as a single statement, then closes the
    ''' form.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If _Sou_groupmc = "" Then
            MsgBox("请先选取一个分组！")
            Exit Sub
        End If
        If MsgBox("您确认要删除这个分组吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        CNmain.RunSql("delete * from 微商城_商品分组 where 分组名称='" & Replace(_Sou_groupmc, "'", "''") & "'")
        MsgBox("删除成功！")
        Me.Close()
    End Sub

    Private Sub btndgv_looksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_looksp.Click
        Look_Doc()
    End Sub
    ''' <summary>
    ''' Passes 0 when there is no current row.
    ''' </summary>
    Private Sub Look_Doc()
        If DGV.CurrentRow Is Nothing Then
            Dim r_clsSP As New Class_SP
            r_clsSP.OPEN_window_SP_Look(0)
        Else
            Dim r_clsSP As New Class_SP
            r_clsSP.OPEN_window_SP_Look(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value)
        End If
    End Sub
    ''' <summary>
    ''' Hides the buttons in new-group mode, so they show only when the form was built with a name.
    ''' </summary>
    Private Sub frmset_hyxcx_sp_group_info_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If _Sou_groupmc = "" Then
            BtnChg.Visible = False
            BtnDel.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Passes MousePosition, which is in screen coordinates, to the shared right-click handler.
    ''' </summary>
    Private Sub dgv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
