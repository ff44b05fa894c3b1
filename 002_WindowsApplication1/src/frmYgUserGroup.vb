Option Compare Text
Option Strict Off
Option Explicit On

Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg

''' <summary>
''' Edits one employee user group. Call Load_UserGroup before showing the form. The result is OK
''' only after the permissions were saved.
''' </summary>
Public Class frmYgUserGroup
    ''' <summary>
    ''' One instance serves all five grids. Allqx_fill_Dgv sets its T_ properties for one grid and
    ''' calls OC_Dt_To_Dgv, then does the same for the next grid. Because the object is shared,
    ''' anything set for an earlier grid is still in place when the next grid is configured unless
    ''' it is assigned again. That is why every block assigns the full set of properties.
    ''' </summary>
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As String = ""
    ''' <summary>
    ''' Allqx_fill_Dgv points this field at a new DataTable for each grid and hands that instance to
    ''' Class_Dgv through T_Dt. When the method ends, the field refers to the table built for
    ''' dgv_report.
    ''' </summary>
    Private Dt As New DataTable
    ''' <summary>
    ''' The name the group had when it was loaded, or "" for a new or copied group. Save_Qx uses it
    ''' to delete the old rows and to move staff to the new name.
    ''' </summary>
    Private UserGroupName As String = "" '当前的用户组名称
#Region "加载用户组基本信息"
    ''' <summary>
    ''' _UserGroupName is the group to load, or "" for a blank new group. CopyAdd_FLag uses that
    ''' group's ticks as the starting point for a new group.
    ''' </summary>
    Public Sub Load_UserGroup(ByVal _UserGroupName As String, ByVal CopyAdd_FLag As Boolean)

        ' All five grids are rebuilt unticked first, so ticks from a group loaded earlier never
        ' carry over when the form is reused.
        Call Clear_Val()

        ' The name is stored before the early exit below. Loading a blank new group therefore also
        ' clears a name kept from an earlier load, and Save_Qx then treats the form as new: no
        ' delete under an old name and no staff update.
        UserGroupName = _UserGroupName

        ' An empty name means a new group: the grids stay as Clear_Val built them, with every box
        ' unticked.
        If UserGroupName = "" Then : Exit Sub : End If


        ' Load_QX reads UserGroupName, so the assignment above must come first. Load_QX puts the
        ' name into txtname and ticks the rows stored for that group.
        Call Load_QX()


        ' Copy mode loads the source group's ticks and then forgets its name, so saving creates a
        ' new group. Nothing is deleted under the source name and no staff are moved.
        If CopyAdd_FLag = True Then
            UserGroupName = ""
            ' With the box blank, the user must type a name before Save_Qx accepts the copy. If
            ' they type the source group's own name, Save_Qx's second delete removes the source
            ' group's rows, and the copy replaces that group's permissions.
            txtname.Text = ""
        End If

    End Sub

    '清空值
    Private Sub Clear_Val()
        ' Load_QX writes the name again when an existing group is loaded. A blank new group keeps
        ' this empty text.
        txtname.Text = ""

        ' Rebuilding all five grids sets every 是否 cell back to "□". Ticks left from a previous use
        ' of the form are gone before anything else happens.
        Call Allqx_fill_Dgv()

    End Sub

#End Region

#Region "dgv的相关操作"
    '单击Dgv进行选中
    Private Sub dgvqx_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_doc.CellClick, dgv_report.CellClick, dgv_sys.CellClick, dgv_wsc.CellClick, dgv_yw.CellClick
        ' Column header clicks arrive with RowIndex -1 and have no row to toggle.
        If e.RowIndex < 0 Then Exit Sub

        ' Only a click in the 是否 column toggles a row; clicking the permission name does nothing.
        If CType(sender, DataGridView).Columns(e.ColumnIndex).Name.ToString = "是否" Then
            ' Rows whose name starts with 【 never toggle. The grids are ReadOnly, so this handler
            ' is the only way a tick changes.
            If CType(sender, DataGridView).Rows(e.RowIndex).Cells("权限名称").Value.ToString.StartsWith("【") = True Then Exit Sub
            ' Example: a cell showing "□" becomes "√". Any other value, "√" included, becomes "□".
            ' So each click flips a built row between the two marks.
            If CType(sender, DataGridView).Rows(e.RowIndex).Cells("是否").Value.ToString = "□" Then
                ' Only the cell value changes. Nothing is written to the database until Save_Qx
                ' reads the grids.
                CType(sender, DataGridView).Rows(e.RowIndex).Cells("是否").Value = "√"
            Else
                ' A row set back to "□" is skipped by Save_Qx. Because the group's rows are
                ' deleted before the inserts, the permission is no longer stored.
                CType(sender, DataGridView).Rows(e.RowIndex).Cells("是否").Value = "□"
            End If
        End If


    End Sub


    ''' <summary>
    ''' Stored rows are matched by their 权限名称 text, so a name in Allqx_fill_Dgv must stay unchanged
    ''' once it has been saved. Renaming one drops it from every group that already has it.
    ''' </summary>
    Private Sub Load_QX()
        ' The loaded name is shown here. In copy mode, Load_UserGroup blanks it again once this
        ' method returns.
        txtname.Text = UserGroupName

        Dim qx_arr() As String
        ' The result is used as an array of stored permission names for the group, or Nothing when
        ' there are none, as the IsNothing test below shows. The second argument is passed as an
        ' empty string.
        qx_arr = Get_QX_From_usergroupName(UserGroupName, "")
        ' The grids are rebuilt here as well. On the Load_UserGroup path this follows the rebuild
        ' in Clear_Val, so matching always starts from rows that are all "□".
        Call Allqx_fill_Dgv()

        ' When nothing comes back for the group, every box stays unticked from the rebuild above
        ' and the columns are not resized.
        If IsNothing(qx_arr) = True Then
        Else
            ' The same counter is reused by all five grid loops below.
            Dim r As Integer
            ' For each row, the 权限名称 text is looked up in qx_arr through Check_arr_samp_strval. A
            ' match sets "√" and anything else sets "□". Example: if qx_arr holds "进入系统" and "结帐",
            ' those two dgv_sys rows are ticked and the rest stay unticked. A stored name that
            ' matches no row in any grid is skipped here without notice.
            With dgv_sys
                For r = 0 To .RowCount - 1
                    ' Rows with an empty 是否 cell are left as they are. Every row built here starts
                    ' at "□", so all of them are checked against the stored list.
                    If .Rows(r).Cells("是否").Value.ToString <> "" Then
                        If Check_arr_samp_strval(qx_arr, .Rows(r).Cells("权限名称").Value.ToString) = False Then
                            .Rows(r).Cells("是否").Value = "□"
                        Else
                            .Rows(r).Cells("是否").Value = "√"
                        End If
                    End If
                Next
                ' AllCells sizes each column to its header and to the widest value in any row, so
                ' the longest permission names show in full.
                .AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            End With
            ' Same lookup against the same qx_arr, applied to the rows of dgv_doc.
            With dgv_doc
                For r = 0 To .RowCount - 1
                    If .Rows(r).Cells("是否").Value.ToString <> "" Then
                        If Check_arr_samp_strval(qx_arr, .Rows(r).Cells("权限名称").Value.ToString) = False Then
                            .Rows(r).Cells("是否").Value = "□"
                        Else
                            .Rows(r).Cells("是否").Value = "√"
                        End If
                    End If
                Next
                .AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            End With
            ' Same lookup for dgv_yw, which holds the largest list, including the 批发销售_录单不允许修改单价折扣
            ' restriction.
            With dgv_yw
                For r = 0 To .RowCount - 1
                    If .Rows(r).Cells("是否").Value.ToString <> "" Then
                        If Check_arr_samp_strval(qx_arr, .Rows(r).Cells("权限名称").Value.ToString) = False Then
                            .Rows(r).Cells("是否").Value = "□"
                        Else
                            .Rows(r).Cells("是否").Value = "√"
                        End If
                    End If
                Next
                .AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            End With
            ' Same lookup for dgv_wsc.
            With dgv_wsc
                For r = 0 To .RowCount - 1
                    If .Rows(r).Cells("是否").Value.ToString <> "" Then
                        If Check_arr_samp_strval(qx_arr, .Rows(r).Cells("权限名称").Value.ToString) = False Then
                            .Rows(r).Cells("是否").Value = "□"
                        Else
                            .Rows(r).Cells("是否").Value = "√"
                        End If
                    End If
                Next
                .AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            End With
            ' Same lookup for dgv_report. Its names contain backslashes and slashes, which must
            ' match the stored text character for character.
            With dgv_report
                For r = 0 To .RowCount - 1
                    If .Rows(r).Cells("是否").Value.ToString <> "" Then
                        If Check_arr_samp_strval(qx_arr, .Rows(r).Cells("权限名称").Value.ToString) = False Then
                            .Rows(r).Cells("是否").Value = "□"
                        Else
                            .Rows(r).Cells("是否").Value = "√"
                        End If
                    End If
                Next
                .AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            End With
        End If


    End Sub

    ''' <summary>
    ''' Builds the five permission lists in display order. Each grid gets a fresh two-column
    ''' DataTable. 是否 holds "√" or "□", and 权限名称 holds the text that Save_Qx writes to 员工新用户组.权限.
    ''' Class_Dgv is shared, so every T_ property is set again before each OC_Dt_To_Dgv call.
    ''' </summary>
    Private Sub Allqx_fill_Dgv()

        '赋值系统类权限
        Try
            ' Each 权限名称 string below goes into Save_Qx's insert statement without doubling
            ' apostrophes, unlike the group name. A name added to these lists must therefore not
            ' contain an apostrophe, or its insert fails and Save_Qx reports the error.
            With dgv_sys
                ' The column names 是否 and 权限名称 are the keys that the click handler, Load_QX,
                ' Save_Qx, select_All_Qx and the clear-all handler look up. Renaming either column
                ' here breaks those lookups.
                Dt = New DataTable
                Dt.Columns.Add("是否", GetType(String))
                Dt.Columns.Add("权限名称", GetType(String))
                Dim i As Integer = 0
                ' Every row starts at "□". Load_QX and both select routines only touch rows whose
                ' 是否 is not empty, so each row built here takes part.
                i += 1 : Dim dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "进入系统" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "系统设置" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "打印设置" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "表格设置" : Dt.Rows.Add(dr)
                ' Grants like this one are ticked by select-all and unticked by clear-all. Only
                ' the entries named in those routines' Select Case lists behave the other way
                ' round.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "录入单据时制单日期允许更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "移回单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "移出单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "结帐" : Dt.Rows.Add(dr)
                ' This text is one of the restricting entries that select_All_Qx unticks and the
                ' clear-all handler ticks. Both match it by this exact string, so the text here
                ' and in their Case lists must stay identical.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "登录时隐藏此工号" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "登录微信小程序" : Dt.Rows.Add(dr)
                ' The second restricting entry in this grid. Like the one above, it is recognised
                ' only by its exact text in the two Case lists.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "只允许修改删除自已门店的单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "打印、导出" : Dt.Rows.Add(dr)

                ' The underscore is part of the stored name. 系统日志_查看 and 系统日志_删除 are two separate
                ' rows in 员工新用户组 when both are ticked.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "系统日志_查看" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "系统日志_删除" : Dt.Rows.Add(dr)

                ' These properties get the same values for every grid; only T_Dgv and T_Dt change
                ' from block to block.
                Class_Dgv.T_Add_NO = False
                Class_Dgv.T_Dgv = dgv_sys
                Class_Dgv.T_Dt = Dt
                Class_Dgv.T_RowHeadersVisible = False
                Class_Dgv.T_SQLreader = Nothing
                Class_Dgv.T_Sumcol_hjcols = New String() {}
                Class_Dgv.T_Sumcol_Text = ""
                Class_Dgv.T_table_Name = Me.Name & "." & dgv_sys.Name
                ' OC_Dt_To_Dgv runs only after every T_ property for this grid has been set.
                ' Moving the call above any assignment would use the value left over from the
                ' previous grid.
                Call Class_Dgv.OC_Dt_To_Dgv()
            End With
            '基础数据
            With dgv_doc
                ' A new DataTable, so dgv_doc's rows never share a table with dgv_sys.
                Dt = New DataTable
                Dt.Columns.Add("是否", GetType(String))
                Dt.Columns.Add("权限名称", GetType(String))
                Dim i As Integer = 0
                i += 1 : Dim dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理仓库信息" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理门店信息" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "定义机器编号" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理结算方式" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理商品辅助信息" : Dt.Rows.Add(dr)

                ' Rows appear in the order they are added, so each group of related entries stays
                ' together. New entries belong next to their group.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "查看会员" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "增加会员" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "更改会员" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "更改会员密码" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "删除会员" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "会员充值" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理会员积分" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "导出会员" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "导入会员" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理会员类别" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "代金券_查看" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "代金券_增加" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "代金券_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "代金券_删除" : Dt.Rows.Add(dr)

                ' Each IC卡 action is its own permission string and is ticked and stored
                ' separately.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "IC卡_查询" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "IC卡_发卡" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "IC卡_停用" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "IC卡_充值" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "IC卡_补卡" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "查看供应商" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "增加供应商" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "更改供应商" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "删除供应商" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "导出供应商" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "导入供应商" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理供应商类别" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "查看客户" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "增加客户" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "更改客户" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "删除客户" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "导出客户" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "导入客户" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理客户类别" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "增加商品" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "更改商品" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "删除商品" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "导出商品" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "导入商品" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理商品类别" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "商品促销_管理" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "商品促销_查看" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售活动定义" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "查看进货价" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "查看商品库存" : Dt.Rows.Add(dr)
                ' 禁看批发折扣1 to 4 restrict when ticked. They appear only in this grid, and dgv_doc is
                ' the only grid whose select-all and clear-all lists name them.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "禁看批发折扣1" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "禁看批发折扣2" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "禁看批发折扣3" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "禁看批发折扣4" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理收入类别" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "管理费用类别" : Dt.Rows.Add(dr)


                Class_Dgv.T_Add_NO = False
                Class_Dgv.T_Dgv = dgv_doc
                Class_Dgv.T_Dt = Dt
                Class_Dgv.T_RowHeadersVisible = False
                Class_Dgv.T_SQLreader = Nothing
                Class_Dgv.T_Sumcol_hjcols = New String() {}
                Class_Dgv.T_Sumcol_Text = ""
                Class_Dgv.T_table_Name = Me.Name & "." & dgv_sys.Name
                Call Class_Dgv.OC_Dt_To_Dgv()
            End With
            '业务
            With dgv_yw
                Dt = New DataTable
                Dt.Columns.Add("是否", GetType(String))
                Dt.Columns.Add("权限名称", GetType(String))

                Dim i As Integer = 0

                ' dgv_yw gets its own new DataTable, built the same way as the two grids before
                ' it.
                i += 1 : Dim dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "开钱箱" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "交班报表" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售登录" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售退货" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "单品折扣" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "交易折扣" : Dt.Rows.Add(dr)
                ' Names with a module prefix such as 零售_ are plain text. Nothing splits them at
                ' the underscore when loading or saving.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_重复打印小票" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_允许修改整单金额" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_删除商品" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_赠送商品" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_取消交易" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_取消结算" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_交易挂起" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_退出零售窗口" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_出金" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_入金" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "零售_查看单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "出入金记录_查看单据" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购进货_查看单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购进货_存为正式单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购进货_存为待审核单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购进货_正式单_作废" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购进货_正式单_修改备注" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购进货_待审核单_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购进货_待审核单_删除" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "批发销售_查看单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "批发销售_存为正式单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "批发销售_存为待审核单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "批发销售_正式单_作废" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "批发销售_正式单_修改备注" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "批发销售_待审核单_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "批发销售_待审核单_删除" : Dt.Rows.Add(dr)
                ' This is the restricting entry that the Case lists name as 批发销售_录单不允许修改单价折扣. Of
                ' those lists' four shared names, this is the only one in dgv_yw.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "批发销售_录单不允许修改单价折扣" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存盘点_查看单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存盘点_存为正式单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存盘点_存为待审核单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存盘点_正式单_作废" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存盘点_正式单_修改备注" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存盘点_待审核单_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存盘点_待审核单_删除" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报损_查看单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报损_存为正式单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报损_存为待审核单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报损_正式单_作废" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报损_正式单_修改备注" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报损_待审核单_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报损_待审核单_删除" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报溢_查看单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报溢_存为正式单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报溢_存为待审核单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报溢_正式单_作废" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报溢_正式单_修改备注" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报溢_待审核单_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存报溢_待审核单_删除" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "调拨单_查看单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "调拨单_存为正式单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "调拨单_存为待审核单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "调拨单_正式单_作废" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "调拨单_正式单_修改备注" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "调拨单_待审核单_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "调拨单_待审核单_删除" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存转仓_查看单据" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存转仓_存为临时单据" : Dt.Rows.Add(dr)
                ' 待收接状态 and 已接收状态 are two separate permissions and can be ticked independently.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存转仓_存为正式单_待收接状态" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存转仓_存为正式单_已接收状态" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存转仓_临时单_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存转仓_临时单_删除" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存转仓_正式单_撤消为临时单" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存转仓_正式单_接收拒收商品" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "库存转仓_正式单_更改单据数量" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "图书分发_查看" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "图书分发_管理" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "销售收款" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "销售收款_查看" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "销售收款_作废" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购付款" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购付款_查看" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "采购付款_作废" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "其它收入_查看" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "其它收入_录入" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "其它收入_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "其它收入_删除" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "费用支出_查看" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "费用支出_录入" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "费用支出_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "费用支出_删除" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "转帐" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "图书预订_查看" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "图书预订_新增" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "图书预订_更改" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "图书预订_删除" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "租借归还_设置租金" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "租借归还_查看租借记录" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "租借归还_租借" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "租借归还_归还" : Dt.Rows.Add(dr)

                ' Same configuration as the grids above, now pointing at dgv_yw and its table.
                Class_Dgv.T_Add_NO = False
                Class_Dgv.T_Dgv = dgv_yw
                Class_Dgv.T_Dt = Dt
                Class_Dgv.T_RowHeadersVisible = False
                Class_Dgv.T_SQLreader = Nothing
                Class_Dgv.T_Sumcol_hjcols = New String() {}
                Class_Dgv.T_Sumcol_Text = ""
                Class_Dgv.T_table_Name = Me.Name & "." & dgv_sys.Name
                Call Class_Dgv.OC_Dt_To_Dgv()
            End With
            '微商城
            With dgv_wsc
                ' dgv_wsc gets its own table. None of its names appear in the restricting lists,
                ' so select-all ticks all of its rows and clear-all unticks them.
                Dt = New DataTable
                Dt.Columns.Add("是否", GetType(String))
                Dt.Columns.Add("权限名称", GetType(String))
                Dim i As Integer = 0
                i += 1 : Dim dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "微商城管理" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "微商城_客服" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "微商城_订单_取消及退货" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "微商城_订单_删除" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "微商城_订单_其它操作" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "微商城_消息中心" : Dt.Rows.Add(dr)
                ' Class_Dgv is reconfigured for dgv_wsc before it converts this table.
                Class_Dgv.T_Add_NO = False
                Class_Dgv.T_Dgv = dgv_wsc
                Class_Dgv.T_Dt = Dt
                Class_Dgv.T_RowHeadersVisible = False
                Class_Dgv.T_SQLreader = Nothing
                Class_Dgv.T_Sumcol_hjcols = New String() {}
                Class_Dgv.T_Sumcol_Text = ""
                Class_Dgv.T_table_Name = Me.Name & "." & dgv_sys.Name
                Call Class_Dgv.OC_Dt_To_Dgv()
            End With
            '报表
            With dgv_report
                ' dgv_report gets its own table. Like dgv_wsc, it has no restricting entries.
                Dt = New DataTable
                Dt.Columns.Add("是否", GetType(String))
                Dt.Columns.Add("权限名称", GetType(String))
                Dim i As Integer = 0
                i += 1 : Dim dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_经营报表" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_销售年、月、日报表" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_日销售分时统计表" : Dt.Rows.Add(dr)

                ' VB string literals treat a backslash as an ordinary character, so the stored
                ' name contains it exactly as written.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_业务员业绩汇总表\明细表" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_收支类别统计\明细" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_商品库存查询" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_分店价格比较表" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_到期商品" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_滞销商品" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_库存报警" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_库存对比表" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_商品库存汇总表\明细表" : Dt.Rows.Add(dr)


                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_商品综合业务报表" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_商品销售比较表" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_商品销售汇总表\明细表" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_零售活动统计表" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_商品销售价差异表" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_商品进货价差异表" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_商品采购汇总表\明细表" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_客户销售汇总表\明细表" : Dt.Rows.Add(dr)
                ' The slash is stored literally as well. Stored rows must match this text exactly
                ' for Load_QX to tick the row.
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_客户应收帐簿/往来明细" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_客户销售商品查询" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_供应商供货汇总表\明细表" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_供应商应付帐簿/往来明细" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_供应商商品查询" : Dt.Rows.Add(dr)

                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_会员购物汇总\明细" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_会员积分汇总\明细" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_会员充值明细表" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_店铺运营情况" : Dt.Rows.Add(dr)
                i += 1 : dr = Dt.NewRow : dr("是否") = "□" : dr("权限名称") = "报表_采购需求分析" : Dt.Rows.Add(dr)

                ' The last grid is configured the same way. After this call, both Dt and
                ' Class_Dgv's settings refer to dgv_report.
                Class_Dgv.T_Add_NO = False
                Class_Dgv.T_Dgv = dgv_report
                Class_Dgv.T_Dt = Dt
                Class_Dgv.T_RowHeadersVisible = False
                Class_Dgv.T_SQLreader = Nothing
                Class_Dgv.T_Sumcol_hjcols = New String() {}
                Class_Dgv.T_Sumcol_Text = ""
                Class_Dgv.T_table_Name = Me.Name & "." & dgv_sys.Name
                Call Class_Dgv.OC_Dt_To_Dgv()
            End With
        Catch ex As Exception
            ' One message covers all five grids. A failure stops the grids after it (order sys,
            ' doc, yw, wsc, report) from being built.
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Nothing is saved here. Ticks made on screen are discarded with the form, and the caller sees
    ''' Cancel.
    ''' </summary>
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click

        ' Setting DialogResult closes a modally shown form. Esc also arrives here, because the
        ' designer makes this button the CancelButton.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Save_Qx shows its own success or error message before returning, so this handler shows none.
    ''' </summary>
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The form stays open when saving fails, so the ticks on screen are not lost.
        If Save_Qx() = True Then
            ' Callers can test for OK to know the group was written.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            ' Close is called after the result is set, so the form also closes when it was shown
            ' non-modally.
            Me.Close()

        End If
    End Sub

    '保存权限

    Function Save_Qx() As Boolean

        Dim SqlRd As OleDb.OleDbDataReader = Nothing
        Dim NewUserGroupName As String = ""
        ' The wait prompt opens before the Try. Every exit inside the Try closes it: the
        ' blank-name return, the success path and the Catch.
        Call Mdl_prompt.Prompt_Proc_Disp("软件正在处理，请稍等。。。")

        Try
            ' The name is trimmed before any check, so padding spaces are never stored or
            ' compared, and " 管理员" counts as the administrator group.
            NewUserGroupName = txtname.Text.Trim
            ' A blank name is rejected before anything is deleted.
            If NewUserGroupName = "" Then
                ' The prompt is closed before the message box, as on the other exit paths.
                Call Mdl_prompt.Prompt_Proc_Close()  '关闭等待窗口
                MessageBox.Show("请先录入用户组名称！")
                Return False
            End If


            ' The administrator group is always saved with the "select all" set, whatever was
            ' ticked on screen. This runs before the grids are read, so the forced ticks are what
            ' gets inserted.
            If NewUserGroupName = "管理员" Then
                Call select_All_Qx()
            End If

            ' The group's old rows are deleted before the new set is written, so unticked
            ' permissions disappear and a rename leaves nothing under the old name. For a new or
            ' copied group UserGroupName is "", so this only deletes rows whose 名称 is empty.
            CNmain.RunSql("delete * from 员工新用户组 where 名称='" & UserGroupName.Replace("'", "''") & "'")

            ' Deleting under the new name as well means saving onto a name that already exists
            ' replaces that group's permissions instead of adding a second copy of each row.
            CNmain.RunSql("delete * from 员工新用户组 where 名称='" & NewUserGroupName.Replace("'", "''") & "'")

            ' One counter serves all five insert loops.
            Dim r As Integer
            With dgv_sys
                For r = 0 To .RowCount - 1
                    If .Rows(r).Cells("是否").Value.ToString = "√" Then
                        ' Only ticked rows are stored, so an unticked permission is simply absent
                        ' from 员工新用户组. The table holds one row per permission per group.
                        CNmain.RunSql("insert into 员工新用户组 (名称,权限) values ('" & NewUserGroupName.Replace("'", "''") & "','" & .Rows(r).Cells("权限名称").Value.ToString & "')")
                    End If
                Next
            End With
            With dgv_doc
                For r = 0 To .RowCount - 1
                    If .Rows(r).Cells("是否").Value.ToString = "√" Then
                        ' The group name has its apostrophes doubled; for example, A'B is written
                        ' as 'A''B' and stored as A'B. The permission text is inserted as built in
                        ' Allqx_fill_Dgv.
                        CNmain.RunSql("insert into 员工新用户组 (名称,权限) values ('" & NewUserGroupName.Replace("'", "''") & "','" & .Rows(r).Cells("权限名称").Value.ToString & "')")
                    End If
                Next
            End With
            ' dgv_yw usually contributes the most rows, because it has the longest list.
            With dgv_yw
                For r = 0 To .RowCount - 1
                    If .Rows(r).Cells("是否").Value.ToString = "√" Then
                        CNmain.RunSql("insert into 员工新用户组 (名称,权限) values ('" & NewUserGroupName.Replace("'", "''") & "','" & .Rows(r).Cells("权限名称").Value.ToString & "')")
                    End If
                Next
            End With
            ' Same insert for each ticked dgv_wsc row.
            With dgv_wsc
                For r = 0 To .RowCount - 1
                    If .Rows(r).Cells("是否").Value.ToString = "√" Then
                        CNmain.RunSql("insert into 员工新用户组 (名称,权限) values ('" & NewUserGroupName.Replace("'", "''") & "','" & .Rows(r).Cells("权限名称").Value.ToString & "')")
                    End If
                Next
            End With
            ' Same insert for each ticked dgv_report row, with the backslashes and slashes kept as
            ' they are.
            With dgv_report
                For r = 0 To .RowCount - 1
                    If .Rows(r).Cells("是否").Value.ToString = "√" Then
                        CNmain.RunSql("insert into 员工新用户组 (名称,权限) values ('" & NewUserGroupName.Replace("'", "''") & "','" & .Rows(r).Cells("权限名称").Value.ToString & "')")
                    End If
                Next
            End With
            ' Staff are moved only when an existing group was loaded, so a new or copied group
            ' starts with no members. When the name is unchanged, the update writes back the same
            ' value. It runs after the inserts, so staff end up pointing at a name that already
            ' has its rows.
            If UserGroupName <> "" Then
                ' Rename example: a group loaded as 收银 and saved as 前台. Rows under both names are
                ' deleted, the ticked rows are inserted under 前台, and then every staff record
                ' whose 用户组 is 收银 is changed to 前台.
                CNmain.RunSql("update 员工信息 set 用户组='" & NewUserGroupName.Replace("'", "''") & "' where 用户组='" & UserGroupName.Replace("'", "''") & "'")
            End If
            ' Reached only after all deletes, inserts and the optional update have run without an
            ' exception.
            Call Mdl_prompt.Prompt_Proc_Close()  '关闭等待窗口
            MsgBox("权限已保存！")
            ' True lets Btnsave_Click set DialogResult to OK and close the form.
            Return True
        Catch ex As Exception
            ' An exception can come after the deletes have already run. Rows deleted or inserted
            ' before the failure stay as they are, and the staff update runs only if it was
            ' reached. The prompt is closed and the form stays open.
            Call Mdl_prompt.Prompt_Proc_Close()  '关闭等待窗口
            MsgBox("保存权限操作失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            Return False
        Finally
            If IsNothing(SqlRd) = False Then
                SqlRd.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' The menu item runs the same routine that Save_Qx applies to the administrator group, so
    ''' on-screen select-all and the forced save set the same ticks.
    ''' </summary>
    Private Sub 选中所有权限ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选中所有权限ToolStripMenuItem.Click
        Call select_All_Qx()
    End Sub

    ''' <summary>
    ''' Ticks every permission in all five grids except the restricting entries in each Select Case.
    ''' Save_Qx also calls this for the administrator group.
    ''' </summary>
    Sub select_All_Qx()
        ' One counter serves all five loops.
        Dim r As Integer

        With dgv_sys
            For r = 0 To .Rows.Count - 1
                ' With Option Strict Off, the cell value is compared late-bound. Rows whose 是否 is
                ' empty are skipped.
                If .Rows(r).Cells("是否").Value <> "" Then
                    ' Case matching uses exact text, compared under Option Compare Text. In
                    ' dgv_sys, 登录时隐藏此工号 and 只允许修改删除自已门店的单据 match. Names the grid does not contain
                    ' have no effect there.
                    Select Case .Rows(r).Cells("权限名称").Value
                        ' These entries restrict rather than grant: hide the login, limit to the
                        ' user's own store, lock the wholesale price and discount. "Select all"
                        ' therefore leaves them unticked, which gives the widest access.
                        Case "登录时隐藏此工号",
                             "库存转仓_只允许审核转入自已门店的单据",
                             "只允许修改删除自已门店的单据",
                             "批发销售_录单不允许修改单价折扣"
                            ' Example: "登录时隐藏此工号" ends up "□", whatever it showed before.
                            .Rows(r).Cells("是否").Value = "□"
                        Case Else
                            ' Example: "进入系统" and "结帐" end up "√".
                            .Rows(r).Cells("是否").Value = "√"
                    End Select
                End If

            Next

        End With

        With dgv_doc
            For r = 0 To .Rows.Count - 1
                If .Rows(r).Cells("是否").Value <> "" Then
                    Select Case .Rows(r).Cells("权限名称").Value
                        ' Same rule as dgv_sys, plus the four 禁看批发折扣 entries, each of which hides
                        ' a discount when ticked.
                        Case "登录时隐藏此工号",
                             "库存转仓_只允许审核转入自已门店的单据",
                             "只允许修改删除自已门店的单据",
                             "批发销售_录单不允许修改单价折扣",
                             "禁看批发折扣1",
                             "禁看批发折扣2",
                             "禁看批发折扣3",
                             "禁看批发折扣4"
                            .Rows(r).Cells("是否").Value = "□"
                        Case Else
                            .Rows(r).Cells("是否").Value = "√"
                    End Select
                End If

            Next

        End With
        ' Of the four listed names, only 批发销售_录单不允许修改单价折扣 occurs in dgv_yw, so that row alone is
        ' left unticked.
        With dgv_yw
            For r = 0 To .Rows.Count - 1
                If .Rows(r).Cells("是否").Value <> "" Then
                    Select Case .Rows(r).Cells("权限名称").Value
                        Case "登录时隐藏此工号",
                             "库存转仓_只允许审核转入自已门店的单据",
                             "只允许修改删除自已门店的单据",
                             "批发销售_录单不允许修改单价折扣"
                            .Rows(r).Cells("是否").Value = "□"
                        Case Else
                            .Rows(r).Cells("是否").Value = "√"
                    End Select
                End If

            Next

        End With

        ' No dgv_wsc name is in the list, so every row here is ticked.
        With dgv_wsc
            For r = 0 To .Rows.Count - 1
                If .Rows(r).Cells("是否").Value <> "" Then
                    Select Case .Rows(r).Cells("权限名称").Value
                        Case "登录时隐藏此工号",
                             "库存转仓_只允许审核转入自已门店的单据",
                             "只允许修改删除自已门店的单据",
                             "批发销售_录单不允许修改单价折扣"
                            .Rows(r).Cells("是否").Value = "□"
                        Case Else
                            .Rows(r).Cells("是否").Value = "√"
                    End Select
                End If


            Next

        End With
        ' No dgv_report name is in the list, so every row here is ticked.
        With dgv_report
            For r = 0 To .Rows.Count - 1
                If .Rows(r).Cells("是否").Value <> "" Then
                    Select Case .Rows(r).Cells("权限名称").Value
                        Case "登录时隐藏此工号",
                             "库存转仓_只允许审核转入自已门店的单据",
                             "只允许修改删除自已门店的单据",
                             "批发销售_录单不允许修改单价折扣"
                            .Rows(r).Cells("是否").Value = "□"
                        Case Else
                            .Rows(r).Cells("是否").Value = "√"
                    End Select
                End If

            Next

        End With

    End Sub

    ''' <summary>
    ''' This mirrors select_All_Qx. Clearing all ticks the restricting entries, which gives the
    ''' narrowest access. Keep the lists in both methods identical when a restriction is added.
    ''' </summary>
    Private Sub 取消所有权限ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 取消所有权限ToolStripMenuItem.Click
        ' One counter serves all five loops.
        Dim r As Integer

        With dgv_sys
            For r = 0 To .Rows.Count - 1
                ' Rows with an empty 是否 are skipped, as in select_All_Qx.
                If .Rows(r).Cells("是否").Value <> "" Then
                    Select Case .Rows(r).Cells("权限名称").Value
                        Case "登录时隐藏此工号",
                                "库存转仓_只允许审核转入自已门店的单据",
                                "只允许修改删除自已门店的单据",
                                "批发销售_录单不允许修改单价折扣"
                            ' Example in dgv_sys: 只允许修改删除自已门店的单据 becomes "√", so clearing all
                            ' still leaves the store limit switched on.
                            .Rows(r).Cells("是否").Value = "√"
                        Case Else
                            ' Example: "进入系统" becomes "□", so a group saved straight after
                            ' clearing all stores only its restricting entries.
                            .Rows(r).Cells("是否").Value = "□"
                    End Select
                End If

            Next

        End With
        With dgv_doc
            For r = 0 To .Rows.Count - 1
                If .Rows(r).Cells("是否").Value <> "" Then

                    Select Case .Rows(r).Cells("权限名称").Value
                        ' Same list as dgv_sys plus the four 禁看批发折扣 entries, matching the list in
                        ' select_All_Qx.
                        Case "登录时隐藏此工号",
                             "库存转仓_只允许审核转入自已门店的单据",
                             "只允许修改删除自已门店的单据",
                             "批发销售_录单不允许修改单价折扣",
                             "禁看批发折扣1",
                             "禁看批发折扣2",
                             "禁看批发折扣3",
                             "禁看批发折扣4"
                            ' In dgv_doc the four 禁看批发折扣 rows end up ticked, hiding all four
                            ' discounts.
                            .Rows(r).Cells("是否").Value = "√"
                        Case Else
                            .Rows(r).Cells("是否").Value = "□"
                    End Select
                End If

            Next

        End With

        With dgv_yw
            For r = 0 To .Rows.Count - 1
                If .Rows(r).Cells("是否").Value <> "" Then
                    Select Case .Rows(r).Cells("权限名称").Value
                        Case "登录时隐藏此工号",
                               "库存转仓_只允许审核转入自已门店的单据",
                               "只允许修改删除自已门店的单据",
                               "批发销售_录单不允许修改单价折扣"
                            ' Only 批发销售_录单不允许修改单价折扣 matches in dgv_yw, so that single row is
                            ' ticked.
                            .Rows(r).Cells("是否").Value = "√"
                        Case Else
                            .Rows(r).Cells("是否").Value = "□"
                    End Select
                End If

            Next

        End With

        ' No dgv_wsc name is in the list, so every row here is unticked.
        With dgv_wsc
            For r = 0 To .Rows.Count - 1
                If .Rows(r).Cells("是否").Value <> "" Then
                    Select Case .Rows(r).Cells("权限名称").Value
                        Case "登录时隐藏此工号",
                               "库存转仓_只允许审核转入自已门店的单据",
                               "只允许修改删除自已门店的单据",
                               "批发销售_录单不允许修改单价折扣"
                            .Rows(r).Cells("是否").Value = "√"
                        Case Else
                            .Rows(r).Cells("是否").Value = "□"
                    End Select
                End If

            Next

        End With
        ' No dgv_report name is in the list, so every row here is unticked.
        With dgv_report
            For r = 0 To .Rows.Count - 1
                If .Rows(r).Cells("是否").Value <> "" Then
                    Select Case .Rows(r).Cells("权限名称").Value
                        Case "登录时隐藏此工号",
                               "库存转仓_只允许审核转入自已门店的单据",
                               "只允许修改删除自已门店的单据",
                               "批发销售_录单不允许修改单价折扣"
                            .Rows(r).Cells("是否").Value = "√"
                        Case Else
                            .Rows(r).Cells("是否").Value = "□"
                    End Select
                End If

            Next

        End With
    End Sub

    Private Sub btnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselect.Click
        ' MousePosition is in screen coordinates, which is what this Show overload takes, so the
        ' menu opens at the cursor.
        Me.ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub frmYgUserGroup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' This is read once, when the form first appears after Load_UserGroup has filled the name.
        ' Editing the name later does not update the note. A copied administrator group has a
        ' blank name, so it shows no note.
        If txtname.Text = "管理员" Then
            ' The note only informs. The boxes can still be clicked, but Save_Qx re-applies
            ' select_All_Qx for this name when saving.
            lbadmin_readme.Visible = True

        Else
            ' The else branch hides the note for any other name, including a blank new or copied
            ' group.
            lbadmin_readme.Visible = False
        End If
    End Sub
End Class
