Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx

''' <summary>
''' Edits one employee record in the [员工信息] table together with the warehouse and store permissions
''' stored in that record. A caller runs Load_ygxx with an ID to edit that row, or with an empty
''' string to enter a new one. Sou_gh keeps the ID as loaded, and it decides whether saving replaces
''' an existing row or inserts a new one. The two grids are rebuilt on every load, then set from the
''' saved permission tokens. On save, their check marks are packed back into one colon-delimited
''' string. The dialog closes with OK only after a successful insert and commit.
''' </summary>
Public Class frmygxx
    Structure _Ygxx
        Dim Gh As String
        Dim Xm As String
        Dim Lxdh As String
        Dim XL As String
        Dim Rzrq As Date
        Dim Jj As String
        Dim Pass As String
        Dim UserGroup As String
        Dim Use_Flag As Boolean
        Dim MdCkqx As String
    End Structure
    ''' <summary>
    ''' Shared by both grid-fill methods, which reset every T_ property before each OC_Dt_To_Dgv
    ''' call, so neither grid inherits the other's settings.
    ''' </summary>
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    ''' <summary>
    ''' Scratch buffer used both by Btnsave_Click and by From_DGV_Get_Qx. It is safe in Save only
    ''' because the permission string is built inside Write_Frm_to_ygxx_Structure before the INSERT
    ''' text is assigned.
    ''' </summary>
    Dim SqlStr As String = ""
    ''' <summary>
    ''' ID of the row being edited. An empty value means new-entry mode, so Btnsave_Click checks for
    ''' duplicates and skips the delete step.
    ''' </summary>
    Dim Sou_gh As String
    ''' <summary>
    ''' Group as last loaded, compared in Btnsave_Click to catch a member leaving the "管理员" group.
    ''' </summary>
    Dim Sou_usergroup As String = ""
    ''' <summary>
    ''' Doubles each single quote so a value such as O'Neil becomes O''Neil and stays inside the
    ''' quoted SQL literal.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function
    Sub Load_ygxx(ByVal _gh As String)
        ' Reset comes first, so an empty or unknown ID leaves a blank form with fresh grids.
        Clear_Val()
        Sou_gh = _gh
        If Sou_gh = "" Then Exit Sub
        Dim yx As New _Ygxx
        Read_db_to_ygxx_Structure(Sou_gh, yx)
        ' Taken from the row read, not from the argument. When no row matches, yx.Gh stays "" and
        ' the form falls back to new-entry mode.
        Sou_gh = yx.Gh
        Txtgh.Text = yx.Gh
        Txtxm.Text = yx.Xm
        cmbusergroup.Text = yx.UserGroup
        Sou_usergroup = yx.UserGroup
        Txtpass.Text = yx.Pass
        Txtdh.Text = yx.Lxdh
        CmbXL.Text = yx.XL
        DTPrzrq.Value = yx.Rzrq
        Txtjj.Text = yx.Jj
        ChkUse.Checked = yx.Use_Flag
        ' Must run after Clear_Val has rebuilt the grids, because it marks existing rows by
        ' warehouse and store name.
        Load_Ygqx_mdckqx(yx.UserGroup, yx.Gh)
    End Sub
    Private Sub Clear_Val()
        Sou_gh = ""
        Txtgh.Text = ""
        Txtxm.Text = ""
        Txtdh.Text = ""
        Txtpass.Text = ""
        ' Refilled on every load so Btnsave_Click can check the chosen group against the current
        ' list.
        Fill_UserGroup(cmbusergroup)
        CmbXL.Items.Clear()
        CmbXL.Items.Add("大学")
        CmbXL.Items.Add("高中")
        CmbXL.Items.Add("初中")
        CmbXL.Items.Add("小学")
        CmbXL.Items.Add("其它")
        Txtjj.Text = ""
        ChkUse.Checked = True
        AllCk_fill_Dgvck()
        AllStoreName_fill_DgvStoreName()
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub Read_db_to_ygxx_Structure(ByVal Gh As String, ByRef Ygxx As _Ygxx)
        ' Defaults are set first, so a missing row or a read error still hands back a usable
        ' structure.
        Ygxx.Gh = ""
        Ygxx.Xm = ""
        Ygxx.XL = ""
        Ygxx.Lxdh = ""
        Ygxx.Jj = ""
        Ygxx.Rzrq = Now.ToString(OC_format_Date)
        Ygxx.Pass = ""
        Ygxx.UserGroup = ""
        Ygxx.Use_Flag = True
        Ygxx.MdCkqx = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select * from [员工信息] where [工号]='" & SqlText(Gh) & "'", SQLreader)
            If Not SQLreader.HasRows Then Exit Sub
            SQLreader.Read()
            Ygxx.Gh = SQLreader("工号").ToString
            Ygxx.Xm = SQLreader("姓名").ToString
            Ygxx.XL = OC_DbFiledVal_Ret_StrVal(SQLreader("学历"))
            Ygxx.Lxdh = OC_DbFiledVal_Ret_StrVal(SQLreader("联系电话"))
            Ygxx.Jj = OC_DbFiledVal_Ret_StrVal(SQLreader("简介"))
            Ygxx.Pass = OC_DbFiledVal_Ret_StrVal(SQLreader("密码"))
            If IsDate(SQLreader("入职日期")) Then Ygxx.Rzrq = CDate(SQLreader("入职日期")).ToString(OC_format_Date) Else Ygxx.Rzrq = Now.ToString(OC_format_Date)
            Ygxx.UserGroup = OC_DbFiledVal_Ret_StrVal(SQLreader("用户组"))
            ' Any nonzero value in 有效 counts as active. For example, 0 becomes False and 1 or -1
            ' becomes True.
            Ygxx.Use_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(SQLreader("有效")) = 0, False, True)
            Ygxx.MdCkqx = OC_DbFiledVal_Ret_StrVal(SQLreader("门店仓库权限"))
        Catch ex As Exception
            MsgBox("读取员工信息错误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
        End Try
    End Sub
    Private Sub Write_Frm_to_ygxx_Structure(ByRef Ygxx As _Ygxx)
        ' Each text box is normalised in place through OC_Str_Rules, so the form shows exactly
        ' what gets saved.
        Txtgh.Text = OC_Str_Rules(Txtgh.Text.Trim)
        If Txtgh.Text = "管理员" Then
            ' The ID "管理员" is forced to all warehouses and all stores before From_DGV_Get_Qx reads
            ' the option buttons.
            OptAllCk.Checked = True
            OptAllStoreName.Checked = True
        End If
        Txtxm.Text = OC_Str_Rules(Txtxm.Text.Trim)
        Txtpass.Text = OC_Str_Rules(Txtpass.Text.Trim)
        CmbXL.Text = OC_Str_Rules(CmbXL.Text.Trim)
        Txtdh.Text = OC_Str_Rules(Txtdh.Text.Trim)
        Txtjj.Text = OC_Str_Rules(Txtjj.Text.Trim)

        Ygxx.Gh = Txtgh.Text
        Ygxx.Xm = Txtxm.Text
        Ygxx.XL = CmbXL.Text
        Ygxx.Lxdh = Txtdh.Text
        Ygxx.Jj = Txtjj.Text
        Ygxx.Rzrq = DTPrzrq.Value.ToString(OC_format_Date)
        Ygxx.Pass = Txtpass.Text
        Ygxx.UserGroup = cmbusergroup.Text
        Ygxx.Use_Flag = ChkUse.Checked
        Ygxx.MdCkqx = From_DGV_Get_Qx()
    End Sub
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim Ygxx As New _Ygxx
        Try
            If Not Sou_gh = "" Then
                ' Moving this employee out of "管理员" is blocked when Check_Admin_Gh_Exist returns
                ' False for the original ID.
                If Sou_usergroup = "管理员" And Not cmbusergroup.Text = "管理员" Then
                    If Not Check_Admin_Gh_Exist(Sou_gh) Then
                        MessageBox.Show("不可以删除所有【管理员】用户组的员工,必须至少有一个管理员！")
                        Exit Sub
                    End If
                End If
            End If
            Write_Frm_to_ygxx_Structure(Ygxx)
            If Ygxx.Gh = "" Then
                MsgBox("工号还没有填写！", MsgBoxStyle.Information)
                Txtgh.Focus()
                Exit Sub
            End If
            If Ygxx.Xm = "" Then
                MsgBox("姓名还没有填写！", MsgBoxStyle.Information)
                Txtxm.Focus()
                Exit Sub
            End If
            If Ygxx.UserGroup = "" Then
                MsgBox("用户组还没有选择！", MsgBoxStyle.Information)
                cmbusergroup.Focus()
                Exit Sub
            End If
            ' The typed group must match an item of the refilled combo; free text that matches no
            ' item is rejected.
            If Not OC_Cmb_val_ExistAndSetValAndRetTrue_NoexistRetFalse(cmbusergroup, cmbusergroup.Text) Then
                MessageBox.Show("用户组不正确，请重新选择！")
                cmbusergroup.Focus()
                Exit Sub
            End If
            If Not Sou_gh = "" Then

                ' A changed ID must not collide with another row. The unchanged ID is skipped,
                ' since that row is about to be replaced.
                If Not Sou_gh = Ygxx.Gh Then
                    CNmain.RunSql("select [工号] from [员工信息] where [工号]='" & SqlText(Ygxx.Gh) & "'", SQLreader)
                    If SQLreader.HasRows Then
                        MsgBox("工号已经存在了，不可以重复！", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                End If
                ' The old row is deleted and the new one inserted in one transaction, so a failed
                ' insert leaves the employee as stored.
                CNmain.BeginTransaction()
                CNmain.RunSql("delete * from [员工信息] where [工号]='" & SqlText(Sou_gh) & "'")
            Else
                CNmain.RunSql("select [工号] from [员工信息] where [工号]='" & SqlText(Ygxx.Gh) & "'", SQLreader)
                If SQLreader.HasRows Then
                    MsgBox("工号已经存在了，不可以重复！", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            ' Both new and edited employees end here. An edit becomes delete-then-insert, so every
            ' column is written again from the form.
            SqlStr = "insert into [员工信息] (工号,姓名,学历,密码,联系电话,入职日期,简介,用户组,有效,门店仓库权限) values "
            ' Use_Flag is stored as 1 or 0, and the date is written with OC_format_DateTime. All
            ' text values go through SqlText.
            SqlStr &= "('" & SqlText(Ygxx.Gh) & "','" & SqlText(Ygxx.Xm) & "','" & SqlText(Ygxx.XL) & "','" & SqlText(Ygxx.Pass) & "','" & SqlText(Ygxx.Lxdh) & "','" & Ygxx.Rzrq.ToString(OC_format_DateTime) & "','" & SqlText(Ygxx.Jj) & "','" & SqlText(Ygxx.UserGroup) & "'," & IIf(Ygxx.Use_Flag, 1, 0) & ",'" & SqlText(Ygxx.MdCkqx) & "')"
            CNmain.RunSql(SqlStr.ToString)
            CNmain.Commit()
            ' Setting DialogResult on a modally shown form closes it, and tells the caller the row
            ' was saved.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
        End Try
    End Sub

    Private Sub Txtdh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtgh.KeyDown, Txtxm.KeyDown, CmbXL.KeyDown, Txtdh.KeyDown, cmbusergroup.KeyDown, Txtpass.KeyDown
        ' Enter moves focus to the next control in tab order, wrapping at the end, so data entry
        ' works without the mouse.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub
    ''' <summary>
    ''' Builds tokens of the form :name[mark]:. For example, warehouse A ticked for 操作 and store S
    ''' ticked for 查看 give ":A[操作]::S[查看]:". The all-options write a single ":所有仓库:" or ":所有门店:"
    ''' token instead.
    ''' </summary>
    Private Function From_DGV_Get_Qx() As String
        SqlStr = ""
        If OptAllCk.Checked Then
            SqlStr &= ":所有仓库:"
        Else
            For i = 0 To dgvck.RowCount - 1
                ' 操作 is tested first and only one token is written per row. A row with both marks
                ' stores only [操作], which Load_Ygqx_mdckqx reads back as both.
                If dgvck.Rows(i).Cells("操作").Value.ToString = "√" Then
                    SqlStr &= ":" & dgvck.Rows(i).Cells("仓库名称").Value.ToString & "[操作]" & ":"
                ElseIf dgvck.Rows(i).Cells("查看").Value.ToString = "√" Then
                    SqlStr &= ":" & dgvck.Rows(i).Cells("仓库名称").Value.ToString & "[查看]" & ":"
                End If
            Next
        End If
        If OptAllStoreName.Checked Then
            SqlStr &= ":所有门店:"
        Else
            For i = 0 To dgvstorename.RowCount - 1
                If dgvstorename.Rows(i).Cells("查看").Value.ToString = "√" Then
                    SqlStr &= ":" & dgvstorename.Rows(i).Cells("门店名称").Value.ToString & "[查看]" & ":"
                End If
            Next
        End If
        Return SqlStr
    End Function
    Private Sub Load_Ygqx_mdckqx(ByVal UserGroupName, ByVal yggh)
        ' A Nothing result leaves the grids as Clear_Val built them, with both all-options checked
        ' and every cell unmarked.
        Dim arr() As String = Get_QX_From_usergroupName(UserGroupName, yggh)
        If IsNothing(arr) Then Exit Sub
        If Check_arr_samp_strval(arr, "所有仓库") Then
            OptAllCk.Checked = True
        Else
            OptCk.Checked = True
            ' Every row is set explicitly to √ or □, so marks from an earlier load do not survive.
            For i = 0 To dgvck.RowCount - 1
                If Not Check_arr_samp_strval(arr, dgvck.Rows(i).Cells("仓库名称").Value.ToString & "[查看]") Then
                    dgvck.Rows(i).Cells("查看").Value = "□"
                Else
                    dgvck.Rows(i).Cells("查看").Value = "√"
                End If
            Next
            ' This pass runs after the 查看 pass, because an [操作] token must also turn 查看 on for
            ' that row.
            For i = 0 To dgvck.RowCount - 1
                If Not Check_arr_samp_strval(arr, dgvck.Rows(i).Cells("仓库名称").Value.ToString & "[操作]") Then
                    dgvck.Rows(i).Cells("操作").Value = "□"
                Else
                    dgvck.Rows(i).Cells("操作").Value = "√"
                    dgvck.Rows(i).Cells("查看").Value = "√"
                End If
            Next
        End If
        If Check_arr_samp_strval(arr, "所有门店") Then
            OptAllStoreName.Checked = True
        Else
            OptStoreName.Checked = True
            ' Stores carry only the 查看 mark, matched by name plus "[查看]".
            For i = 0 To dgvstorename.RowCount - 1
                If Not Check_arr_samp_strval(arr, dgvstorename.Rows(i).Cells("门店名称").Value.ToString & "[查看]") Then
                    dgvstorename.Rows(i).Cells("查看").Value = "□"
                Else
                    dgvstorename.Rows(i).Cells("查看").Value = "√"
                End If
            Next
        End If
        dgvck.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        dgvstorename.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub
    ''' <summary>
    ''' Builds one unmarked row per entry of SysVal_Ck_Info, from index 0 to its upper bound, and
    ''' sets the all-warehouses option as the default.
    ''' </summary>
    Private Sub AllCk_fill_Dgvck()
        OptAllCk.Checked = True
        Dt = New DataTable
        Dt.Columns.Add("仓库名称", GetType(String))
        Dt.Columns.Add("操作", GetType(String))
        Dt.Columns.Add("查看", GetType(String))
        Dim dr As DataRow
        For i = 0 To SysVal_Ck_Info.GetUpperBound(0)
            dr = Dt.NewRow
            dr.Item("仓库名称") = SysVal_Ck_Info(i).CkName
            dr.Item("操作") = "□"
            dr.Item("查看") = "□"
            Dt.Rows.Add(dr)
        Next
        Try
            Class_Dgv.T_Add_NO = False
            Class_Dgv.T_Dgv = Me.dgvck
            Class_Dgv.T_Dt = Dt
            Class_Dgv.T_RowHeadersVisible = False
            Class_Dgv.T_SQLreader = Nothing
            Class_Dgv.T_Sumcol_hjcols = New String() {}
            Class_Dgv.T_Sumcol_Text = ""
            ' The name is built as form name plus grid name, which gives each grid its own key
            ' within Class_Dgv.
            Class_Dgv.T_table_Name = Me.Name & "." & dgvck.Name
            Class_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            ' On failure the grid keeps its previous contents and the load goes on.
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as AllCk_fill_Dgvck, but for SysVal_Store_name, with a single 查看 column.
    ''' </summary>
    Private Sub AllStoreName_fill_DgvStoreName()
        OptAllStoreName.Checked = True
        Dt = New DataTable
        Dt.Columns.Add("门店名称", GetType(String))
        Dt.Columns.Add("查看", GetType(String))
        Dim dr As DataRow
        For i = 0 To SysVal_Store_name.GetUpperBound(0)
            dr = Dt.NewRow
            dr.Item("门店名称") = SysVal_Store_name(i)
            dr.Item("查看") = "□"
            Dt.Rows.Add(dr)
        Next
        Try
            Class_Dgv.T_Add_NO = False
            Class_Dgv.T_Dgv = Me.dgvstorename
            Class_Dgv.T_Dt = Dt
            Class_Dgv.T_RowHeadersVisible = False
            Class_Dgv.T_SQLreader = Nothing
            Class_Dgv.T_Sumcol_hjcols = New String() {}
            Class_Dgv.T_Sumcol_Text = ""
            Class_Dgv.T_table_Name = Me.Name & "." & dgvstorename.Name
            Class_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    Private Sub dgvck_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvck.CellClick
        ' A header click gives index -1 and is ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If dgvck.Columns(e.ColumnIndex).Name.ToString = "操作" Then
            ' Marks follow one rule: 操作 implies 查看. Ticking 操作 also ticks 查看, and clearing 查看
            ' (below) also clears 操作.
            If dgvck.Rows(e.RowIndex).Cells("操作").Value.ToString = "□" Then
                dgvck.Rows(e.RowIndex).Cells("操作").Value = "√"
                dgvck.Rows(e.RowIndex).Cells("查看").Value = "√"
            Else
                dgvck.Rows(e.RowIndex).Cells("操作").Value = "□"
            End If
        ElseIf dgvck.Columns(e.ColumnIndex).Name.ToString = "查看" Then
            If dgvck.Rows(e.RowIndex).Cells("查看").Value.ToString = "□" Then
                dgvck.Rows(e.RowIndex).Cells("查看").Value = "√"
            Else
                dgvck.Rows(e.RowIndex).Cells("查看").Value = "□"
                dgvck.Rows(e.RowIndex).Cells("操作").Value = "□"
            End If
        End If
    End Sub
    Private Sub dgvstorename_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvstorename.CellClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If dgvstorename.Columns(e.ColumnIndex).Name.ToString = "查看" Then
            ' Store rows have only a 查看 mark, so a click simply toggles it.
            If dgvstorename.Rows(e.RowIndex).Cells("查看").Value.ToString = "□" Then
                dgvstorename.Rows(e.RowIndex).Cells("查看").Value = "√"
            Else
                dgvstorename.Rows(e.RowIndex).Cells("查看").Value = "□"
            End If
        End If
    End Sub

    Private Sub btnlookqx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookqx.Click
        ' Opens the group viewer for whatever text is in the group combo, even if it was never
        ' saved.
        Dim usergroupname As String = cmbusergroup.Text
        Dim Is_Admin_Gh As Boolean = False

        Dim F As New frmYgUserGroup
        F.Load_UserGroup(usergroupname, Is_Admin_Gh)

        ' Is_Admin_Gh starts False and is passed to Load_UserGroup. When it is False after that
        ' call and the group is "管理员", the name box is locked.
        If usergroupname = "管理员" And Not Is_Admin_Gh Then F.txtname.Enabled = False
        F.ShowDialog()
        ' The viewer is shown modally and disposed right after it closes, so no form handle stays
        ' open.
        F.Dispose()
    End Sub


End Class
