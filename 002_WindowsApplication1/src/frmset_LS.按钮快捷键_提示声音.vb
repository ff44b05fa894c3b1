' Option Compare Text makes every = between strings in this file ignore case, so both the
' duplicate-key check and the button-name dispatch compare without regard to case. The code backs
' a retail settings form with two sections: a grid of functions with shortcut keys, and a set of
' prompt sounds. Dgv_Init fills the grid dgv with a fixed list of functions and their default key,
' display mode and display text. Dgv_Load then overwrites those defaults row by row from the
' 零售功能设置 table, and write_LS_ButtonAndMenu rejects duplicate keys before replacing that whole
' table with the grid's contents. Cells are edited through three combo boxes that
' DGV_CurrentCellChanged lays over the current cell; they write back into dgv.CurrentCell and are
' hidden when scrolling or column resizing would leave them over the wrong cell.
Option Compare Text

Imports System.Runtime.InteropServices
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class frmset_LS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a DataTable with four string columns and one row per function, in a fixed order that
    ''' becomes the grid's row order and the order rows are saved in. Rows given an empty 显示方式, such
    ''' as 业务模式【销售】, get no display-mode editor later, because the handler for that column exits on
    ''' an empty value.
    ''' </summary>
    Private Sub Dgv_Init()
        Dim dt As New DataTable
        dt.Columns.Add("功能名称", GetType(String))
        dt.Columns.Add("快捷键", GetType(String))
        dt.Columns.Add("显示方式", GetType(String))
        dt.Columns.Add("显示文字", GetType(String))
        Dim rowIndex As Int32 = 0
        Dim dr As DataRow
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "业务模式【销售】" : dr("快捷键") = "Ctrl + S" : dr("显示方式") = "" : dr("显示文字") = "销售 S"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "业务模式【退货】" : dr("快捷键") = "Ctrl + B" : dr("显示方式") = "" : dr("显示文字") = "退货 B"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "选择业务员" : dr("快捷键") = "Ctrl + W" : dr("显示方式") = "" : dr("显示文字") = "业务员:"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "选择出货仓库" : dr("快捷键") = "Ctrl + R" : dr("显示方式") = "" : dr("显示文字") = "仓库:"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "录入单据备注" : dr("快捷键") = "" : dr("显示方式") = "" : dr("显示文字") = "备注:"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "光标跳转到【编号/条码】框" : dr("快捷键") = "F1" : dr("显示方式") = "" : dr("显示文字") = "光标F1"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "改变数量的默认状态" : dr("快捷键") = "" : dr("显示方式") = "" : dr("显示文字") = "默认"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "改变打印小票状态" : dr("快捷键") = "" : dr("显示方式") = "" : dr("显示文字") = "打印小票"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        ' This row's 显示文字 is left empty, unlike the rows around it.
        dr("功能名称") = "查看会员详情" : dr("快捷键") = "Ctrl + Y" : dr("显示方式") = "" : dr("显示文字") = ""
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "商品查询" : dr("快捷键") = "F8" : dr("显示方式") = "按钮" : dr("显示文字") = "商品查询 F8"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "会员消费" : dr("快捷键") = "F12" : dr("显示方式") = "按钮" : dr("显示文字") = "会员消费 F12"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "积分换购" : dr("快捷键") = "Ctrl + Q" : dr("显示方式") = "功能列表" : dr("显示文字") = "积分换购 Ctrl + Q"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "会员欠款结算" : dr("快捷键") = "Ctrl + D" : dr("显示方式") = "功能列表" : dr("显示文字") = "会员欠款结算 Ctrl + D"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "新增会员" : dr("快捷键") = "Ctrl + N" : dr("显示方式") = "功能列表" : dr("显示文字") = "新增会员 Ctrl + N"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "新增商品" : dr("快捷键") = "Alt + A" : dr("显示方式") = "按钮" : dr("显示文字") = "新增商品"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "查看活动" : dr("快捷键") = "Ctrl + H" : dr("显示方式") = "按钮" : dr("显示文字") = "查看活动 Ctrl + H"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "更改数量" : dr("快捷键") = "*" : dr("显示方式") = "按钮" : dr("显示文字") = "更改数量 *"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "单品打折" : dr("快捷键") = "+" : dr("显示方式") = "按钮" : dr("显示文字") = "修改折扣 +"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "整单打折" : dr("快捷键") = "F11" : dr("显示方式") = "按钮" : dr("显示文字") = "整单打折 F11"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "赠送商品" : dr("快捷键") = "Ctrl + E" : dr("显示方式") = "按钮" : dr("显示文字") = "赠送商品 Ctrl + E"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "删除商品" : dr("快捷键") = "F3" : dr("显示方式") = "按钮" : dr("显示文字") = "删除商品 F3"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "取消交易" : dr("快捷键") = "F4" : dr("显示方式") = "按钮" : dr("显示文字") = "取消交易 F4"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "按单退货" : dr("快捷键") = "Ctrl + L" : dr("显示方式") = "按钮" : dr("显示文字") = "按单退货 Ctrl + L"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "修改整单金额" : dr("快捷键") = "Ctrl + J" : dr("显示方式") = "按钮" : dr("显示文字") = "修改整单金额 Ctrl + J"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "交易结算" : dr("快捷键") = "=" : dr("显示方式") = "按钮" : dr("显示文字") = "交易结算 ="
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "出金" : dr("快捷键") = "F6" : dr("显示方式") = "按钮" : dr("显示文字") = "出金 F6"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "入金" : dr("快捷键") = "F7" : dr("显示方式") = "按钮" : dr("显示文字") = "入金 F7"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "挂单" : dr("快捷键") = "Ctrl + G" : dr("显示方式") = "按钮" : dr("显示文字") = "挂单 Ctrl + G"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "取单" : dr("快捷键") = "Ctrl + T" : dr("显示方式") = "按钮" : dr("显示文字") = "取单 Ctrl + T"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "打开钱箱" : dr("快捷键") = "F5" : dr("显示方式") = "按钮" : dr("显示文字") = "打开钱箱 F5"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "预订书籍" : dr("快捷键") = "" : dr("显示方式") = "功能列表" : dr("显示文字") = "预订书籍"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "预订取书" : dr("快捷键") = "" : dr("显示方式") = "功能列表" : dr("显示文字") = "预订取书"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "重复打印小票" : dr("快捷键") = "Ctrl + P" : dr("显示方式") = "按钮" : dr("显示文字") = "重复打印小票 Ctrl + P"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "更换操作员" : dr("快捷键") = "F9" : dr("显示方式") = "按钮" : dr("显示文字") = "更换操作员 F9"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "锁住屏幕" : dr("快捷键") = "F2" : dr("显示方式") = "按钮" : dr("显示文字") = "锁住屏幕 F2"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "计算器" : dr("快捷键") = "Ctrl + M" : dr("显示方式") = "功能列表" : dr("显示文字") = "计算器 Ctrl + M"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "导入商品清单" : dr("快捷键") = "" : dr("显示方式") = "功能列表" : dr("显示文字") = "导入商品清单"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "查询零售记录" : dr("快捷键") = "" : dr("显示方式") = "功能列表" : dr("显示文字") = "查询零售记录"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "查询出入金记录" : dr("快捷键") = "" : dr("显示方式") = "功能列表" : dr("显示文字") = "查询出入金记录"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "交班报表" : dr("快捷键") = "" : dr("显示方式") = "功能列表" : dr("显示文字") = "交班报表"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "设置外接设备" : dr("快捷键") = "" : dr("显示方式") = "按钮" : dr("显示文字") = "设置外接设备"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "设置零售参数" : dr("快捷键") = "" : dr("显示方式") = "按钮" : dr("显示文字") = "设置零售参数"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "会员充值" : dr("快捷键") = "" : dr("显示方式") = "功能列表" : dr("显示文字") = "会员充值"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "更改会员密码" : dr("快捷键") = "Ctrl + K" : dr("显示方式") = "" : dr("显示文字") = "更改会员密码 Ctrl + K"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "表格设置" : dr("快捷键") = "" : dr("显示方式") = "按钮" : dr("显示文字") = "表格设置"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "功能列表" : dr("快捷键") = "Alt + N" : dr("显示方式") = "" : dr("显示文字") = "功能列表 Alt + N"
        dt.Rows.Add(dr)
        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "无码商品" : dr("快捷键") = "Alt + W" : dr("显示方式") = "" : dr("显示文字") = "无码商品 Alt + W"
        dt.Rows.Add(dr)

        rowIndex += 1
        dr = dt.NewRow
        dr("功能名称") = "退出零售" : dr("快捷键") = "Ctrl + X" : dr("显示方式") = "按钮" : dr("显示文字") = "退出零售 Ctrl + X"
        dt.Rows.Add(dr)

        ' Binding the table creates grid columns named after the DataTable columns, which is what
        ' lets Columns("快捷键") and the Cells("…") lookups elsewhere find them. The widths can only
        ' be set after binding, because the columns exist only from that point.
        dgv.DataSource = dt
        dgv.Columns("功能名称").Width = 300
        dgv.Columns("快捷键").Width = 150
        dgv.Columns("显示方式").Width = 150
        dgv.Columns("显示文字").Width = 300
    End Sub

    ''' <summary>
    ''' Returns True only after the duplicate check passes and the table rewrite finishes without an
    ''' exception. It returns False in both failure cases and shows a message in each.
    ''' </summary>
    Private Function write_LS_ButtonAndMenu() As Boolean
        Dim sqlx$ = ""
        Try
            ' 判断是否有相同的快捷键
            Dim CurrentKey As String = ""
            ' Compares each non-empty key with every later row, so each pair is checked once. For
            ' example, if two rows both hold "F1", the first such pair is reported by its 功能名称 and
            ' nothing is written. Because of Option Compare Text, "ctrl + s" also counts as the
            ' same key as "Ctrl + S".
            For i = 0 To dgv.Rows.Count - 1
                ' A DBNull cell, for example one loaded from a null field, turns into "" through
                ' ToString and is skipped like an empty key.
                CurrentKey = dgv.Rows(i).Cells("快捷键").Value.ToString
                If CurrentKey = "" Then Continue For
                For ii = i + 1 To dgv.Rows.Count - 1
                    If CurrentKey = dgv.Rows(ii).Cells("快捷键").Value.ToString Then
                        MessageBox.Show("保存失败！" & vbCrLf & "【" & dgv.Rows(i).Cells("功能名称").Value.ToString & "】与【" & dgv.Rows(ii).Cells("功能名称").Value.ToString & "】的快捷键相同，请修改快捷键，设置为不同的快捷键！")
                        Return False
                    End If
                Next
            Next

            ' The table is emptied and refilled rather than updated row by row, so saved rows for
            ' functions not in the grid are dropped. An exception anywhere in this block leads to
            ' the Rollback call in the Catch.
            CNsys.BeginTransaction()
            CNsys.RunSql("delete * from [零售功能设置]")
            For Each dr As DataGridViewRow In dgv.Rows
                ' Each value has its single quotes doubled so it stays inside its SQL string
                ' literal. The & "" turns a null cell into an empty string before Replace is
                ' applied.
                sqlx = "insert into  [零售功能设置] (功能名称,快捷键,显示方式,显示文字) values ('" & Replace(dr.Cells("功能名称").Value & "", "'", "''") & "','" & Replace(dr.Cells("快捷键").Value & "", "'", "''") & "','" & Replace(dr.Cells("显示方式").Value & "", "'", "''") & "','" & Replace(dr.Cells("显示文字").Value & "", "'", "''") & "')"
                CNsys.RunSql(sqlx)
            Next
            CNsys.Commit()

            Return True
        Catch ex As Exception
            CNsys.Rollback()
            MessageBox.Show("保存零售参数失败！" & vbCrLf & ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For each grid row, looks up the saved record with the same 功能名称 and copies its other three
    ''' columns into the row. Rows with no saved record keep the values from Dgv_Init, and saved
    ''' records whose name is not in the grid are ignored, so the grid must already be filled.
    ''' </summary>
    Private Sub Dgv_Load()
        Dim sqlx$ = ""
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            For Each drx As DataGridViewRow In dgv.Rows
                sqlx = "select * from  零售功能设置 where 功能名称='" & Replace(drx.Cells("功能名称").Value & "", "'", "''") & "'"
                ' Closes the previous row's reader before RunSql puts the next query's reader into
                ' dr.
                If Not IsNothing(dr) Then dr.Close()
                CNsys.RunSql(sqlx, dr)
                ' Only the first matching record is read; any further records with the same name
                ' are ignored.
                If dr.HasRows Then
                    dr.Read()
                    drx.Cells("快捷键").Value = dr("快捷键")
                    drx.Cells("显示方式").Value = dr("显示方式")
                    drx.Cells("显示文字").Value = dr("显示文字")
                End If
            Next
        Catch ex As Exception
            ' An error here stops the loop, so rows not yet reached keep their defaults. The
            ' Finally still closes the last reader.
            MessageBox.Show("读取零售参数失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(dr) Then dr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows one editor over the current cell, chosen by its column, and hides the other two; any
    ''' other column hides all three. The position and size come from GetCellDisplayRectangle with
    ''' cutOverflow True, which gives the visible part of the cell.
    ''' </summary>
    Private Sub DGV_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv.CurrentCellChanged
        Try


            ' When CurrentCell is Nothing, this line throws, and the empty Catch ends the handler
            ' with nothing shown.
            Dim CurrentColumn% = dgv.CurrentCell.ColumnIndex
            If CurrentColumn = dgv.Columns("快捷键").Index Then
                Dim r As Rectangle = dgv.GetCellDisplayRectangle(dgv.CurrentCell.ColumnIndex, dgv.CurrentCell.RowIndex, True) '获取单元格大小和位置

                Dim vl$ = dgv.CurrentCell.Value.ToString '获取表格值

                ' In DropDownList style, setting Text selects the matching list item. This can
                ' raise SelectedIndexChanged, which only writes the same value back into the cell.
                CmbShortCutKeys.Text = dgv.CurrentCell.Value.ToString '获取表格值

                CmbShortCutKeys.Location = New Point(r.Left, r.Top) '设置ComboBox的位置

                CmbShortCutKeys.Width = r.Width '设置ComboBox的宽度

                CmbShortCutKeys.Height = r.Height '设置ComboBox的高度

                CmbShortCutKeys.Font = dgv.DefaultCellStyle.Font '设置字体

                CmbShortCutKeys.Visible = True '设置其可见

                CmbShortCutKeys.DropDownStyle = ComboBoxStyle.DropDownList '设置ComboBox的样式

                CmbShortCutKeys.Focus() '设置焦点

                CmbDispMode.Visible = False
                CmbDispText.Visible = False

            ElseIf CurrentColumn = dgv.Columns("显示方式").Index Then
                ' An empty display mode leaves every editor hidden, so rows that Dgv_Init gave no
                ' 显示方式 cannot be given one here.
                If dgv.CurrentCell.Value.ToString() = "" Then
                    CmbShortCutKeys.Visible = False
                    CmbDispMode.Visible = False
                    CmbDispText.Visible = False
                    Exit Sub
                End If
                Dim r As Rectangle = dgv.GetCellDisplayRectangle(dgv.CurrentCell.ColumnIndex, dgv.CurrentCell.RowIndex, True) '获取单元格大小和位置

                Dim vl$ = dgv.CurrentCell.Value.ToString '获取表格值

                CmbDispMode.Text = dgv.CurrentCell.Value.ToString '获取表格值

                CmbDispMode.Location = New Point(r.Left, r.Top) '设置ComboBox的位置

                CmbDispMode.Width = r.Width '设置ComboBox的宽度

                CmbDispMode.Height = r.Height '设置ComboBox的高度

                CmbDispMode.Font = dgv.DefaultCellStyle.Font '设置字体

                CmbDispMode.Visible = True '设置其可见

                CmbDispMode.DropDownStyle = ComboBoxStyle.DropDownList '设置ComboBox的样式

                CmbDispMode.Focus() '设置焦点

                CmbShortCutKeys.Visible = False
                CmbDispText.Visible = False

            ElseIf CurrentColumn = dgv.Columns("显示文字").Index Then
                ' CmbDispText keeps its default drop-down style, so free text can be typed, unlike
                ' the other two list-only editors.
                Dim r As Rectangle = dgv.GetCellDisplayRectangle(dgv.CurrentCell.ColumnIndex, dgv.CurrentCell.RowIndex, True) '获取单元格大小和位置

                Dim vl$ = dgv.CurrentCell.Value.ToString '获取表格值

                CmbDispText.Text = dgv.CurrentCell.Value.ToString '获取表格值

                CmbDispText.Location = New Point(r.Left, r.Top) '设置ComboBox的位置

                CmbDispText.Width = r.Width '设置ComboBox的宽度

                CmbDispText.Height = r.Height '设置ComboBox的高度

                CmbDispText.Font = dgv.DefaultCellStyle.Font '设置字体

                CmbDispText.Visible = True '设置其可见

                CmbDispText.Focus() '设置焦点

                CmbShortCutKeys.Visible = False
                CmbDispMode.Visible = False

            Else
                CmbShortCutKeys.Visible = False
                CmbDispMode.Visible = False
                CmbDispText.Visible = False

            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Writes into whichever cell is current. This relies on the combo being visible only while it
    ''' sits over that cell.
    ''' </summary>
    Private Sub CmbShortCutKeys_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbShortCutKeys.SelectedIndexChanged  'CmbShortCutKeys改变时，将值保存到表格

        If IsNothing(dgv.CurrentCell) Then Exit Sub
        dgv.CurrentCell.Value = CmbShortCutKeys.Text '将值保存到表格

    End Sub
    ''' <summary>
    ''' Uses the same write-back pattern as the shortcut combo, only for the 显示方式 column.
    ''' </summary>
    Private Sub CmbDispMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDispMode.SelectedIndexChanged  'CmbDispMode改变时，将值保存到表格

        If IsNothing(dgv.CurrentCell) Then Exit Sub
        dgv.CurrentCell.Value = CmbDispMode.Text '将值保存到表格

    End Sub
    ''' <summary>
    ''' TextChanged fires on every keystroke, so the cell follows the typing as it happens rather
    ''' than only when editing ends.
    ''' </summary>
    Private Sub CmbDispText_TextChanged(sender As Object, e As EventArgs) Handles CmbDispText.TextChanged  'CmbDispText改变时，将值保存到表格

        If IsNothing(dgv.CurrentCell) Then Exit Sub
        dgv.CurrentCell.Value = CmbDispText.Text '将值保存到表格

    End Sub

    ''' <summary>
    ''' The overlay's position was computed once from the cell rectangle, and scrolling would leave
    ''' it over a different cell, so all three editors are hidden. The next CurrentCellChanged
    ''' places them again.
    ''' </summary>
    Private Sub dgv_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles dgv.Scroll
        '设置其不可见
        CmbShortCutKeys.Visible = False
        CmbDispMode.Visible = False
        CmbDispText.Visible = False
    End Sub

    ''' <summary>
    ''' A column width change moves or resizes cells under the overlay in the same way as scrolling,
    ''' so the editors are hidden here too.
    ''' </summary>
    Private Sub dgv_ColumnWidthChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgv.ColumnWidthChanged
        '设置其不可见
        CmbShortCutKeys.Visible = False
        CmbDispMode.Visible = False
        CmbDispText.Visible = False
    End Sub

    ''' <summary>
    ''' One handler serves four buttons and tells them apart by the sender's Name. A cancelled
    ''' dialog returns "", which leaves the matching text box unchanged.
    ''' </summary>
    Private Sub btnselect_input_Click(sender As System.Object, e As System.EventArgs) Handles btnselect_input.Click, btnselect_NoFind.Click, btnselect_jywc.Click, btnselect_opencash.Click
        Dim FileName_wav$ = Select_Sound_FileName()
        If FileName_wav = "" Then Exit Sub
        Dim bName$ = DirectCast(sender, Button).Name
        If bName = btnselect_input.Name Then
            txtSoundFileName_input.Text = FileName_wav
        ElseIf bName = btnselect_NoFind.Name Then
            txtSoundFileName_NoFind.Text = FileName_wav
        ElseIf bName = btnselect_opencash.Name Then
            txtSoundFileName_opencash.Text = FileName_wav
        ElseIf bName = btnselect_jywc.Name Then
            txtSoundFileName_jywc.Text = FileName_wav
        End If
    End Sub

    ''' <summary>
    ''' Opens in the application's startup folder and lists only .wav files. It returns the chosen
    ''' path when the dialog result is OK and "" otherwise, and callers treat "" as a cancel.
    ''' </summary>
    Private Function Select_Sound_FileName() As String
        Dim f = New OpenFileDialog()
        f.InitialDirectory = Application.StartupPath

        f.Filter = "声音文件 *.wav|*.wav"

        f.FilterIndex = 1

        Dim i = f.ShowDialog()
        f.Dispose()
        If i = DialogResult.OK Then
            Return f.FileName
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Picks the text box that belongs to the pressed test button. The path is checked for being
    ''' non-empty and for existing before it is handed to PlaySound_Fn.
    ''' </summary>
    Private Sub btntest_input_Click(sender As Object, e As EventArgs) Handles btntest_input.Click, btntest_NoFind.Click, btntest_opencash.Click, btntest_jywc.Click
        Dim wavFileName$ = ""
        Dim bName$ = DirectCast(sender, Button).Name
        If bName = btntest_input.Name Then
            wavFileName = txtSoundFileName_input.Text
        ElseIf bName = btntest_NoFind.Name Then
            wavFileName = txtSoundFileName_NoFind.Text
        ElseIf bName = btntest_opencash.Name Then
            wavFileName = txtSoundFileName_opencash.Text
        ElseIf bName = btntest_jywc.Name Then
            wavFileName = txtSoundFileName_jywc.Text
        End If
        If wavFileName = "" Then
            MessageBox.Show("请先选择一个声音文件！")
            Exit Sub
        End If
        ' A path that is typed or was saved but no longer exists gets a message here and never
        ' reaches PlaySound_Fn.
        If Not IO.File.Exists(wavFileName) Then
            MessageBox.Show("文件不存在，请确认！")
            Exit Sub
        End If
        PlaySound_Fn(5, True, wavFileName)
    End Sub

End Class
