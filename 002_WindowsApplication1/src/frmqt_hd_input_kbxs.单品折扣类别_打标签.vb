' Sets up a discount activity screen that can target single items or whole item categories.
' dpzk_disp_set switches the layout between the two modes. The category grid starts as an empty
' one-column table (Fill_All_Splb) and is refilled from a multi-select tree dialog. Other handlers
' send the listed items to a label-printing tool, move a shared textbox beside the chosen option,
' and exchange the activity time with a dialog through Mdl_零售活动.Pub_HDtime.
Option Compare Text

Partial Public Class frmqt_hd_input_kbxs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when Cur_HDType is LSHD.DPZK. If the DGV has no data source, btnchg_zk keeps
    ''' whatever visibility it already had, because only the bound case follows the "折扣" column.
    ''' </summary>
    Private Sub dpzk_disp_set()
        If Cur_HDType = Mdl_全局变量.LSHD.DPZK Then
            With Me
                If .optdpzk_sp.Checked = True Then
                    .Pandpzk_select.Dock = DockStyle.Top
                    ' Shrinks the selection panel to the height of Pandpzk_select_sp_lb, leaving
                    ' the rest of the form to DGV.
                    .Pandpzk_select.Height = .Pandpzk_select_sp_lb.Height
                    Me.Pandpzk_splb.Visible = False

                    Me.DGV.Visible = True
                    UC_input_key1.Visible = True
                    If IsNothing(.DGV.DataSource) = False Then
                        btnchg_zk.Visible = .DGV.Columns("折扣").Visible
                    End If
                    pandpzk_lb.Visible = False
                Else
                    UC_input_key1.Visible = False
                    DGV.Visible = False

                    Me.Pandpzk_select.Dock = DockStyle.Fill
                    Me.Pandpzk_splb.Visible = True
                    btnchg_zk.Visible = False
                    pandpzk_lb.Visible = True
                End If
            End With
        End If
    End Sub

    Private Sub btnsale_selectsplb_Click(sender As Object, e As EventArgs) Handles btnsale_selectsplb.Click
        ' count starts at -1, so the first row lands at index 0. With no rows, cur_node_path stays
        ' Nothing when passed to Set_node_select_state.
        Dim cur_node_path() As String = Nothing, count As Integer = -1
        For Each row As DataGridViewRow In dgvsplb.Rows
            count += 1
            ReDim Preserve cur_node_path(count)
            cur_node_path(count) = row.Cells("商品类别").Value.ToString
        Next

        Dim frmlb As New frmlb
        If frmlb Is Nothing OrElse frmlb.IsDisposed Then
        Else
            With frmlb
                .Set_Item_Type = "商品"
                .Allow_Edit = False
                .allow_mult_select_flag = True
                .Set_node_select_state(cur_node_path)
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim dt As New DataTable
                    dt = dgvsplb.DataSource
                    ' Clearing the bound table replaces the previous selection instead of
                    ' appending to it. Each selected node adds one row holding node_path(0); with
                    ' 3 nodes, n = 2 and the loop runs for i = 0, 1, 2.
                    dt.Rows.Clear()
                    Dim i, n As Integer
                    i = 0
                    n = .select_nodes.GetUpperBound(0)
                    Do While i <= n
                        Dim row As DataRow = dt.NewRow
                        row("商品类别") = .select_nodes(i).node_path(0)
                        dt.Rows.Add(row)
                        i += 1
                    Loop
                    dgvsplb.DataSource = dt
                End If
            End With
            ' A form shown with ShowDialog is not disposed on close, so it is released here.
            frmlb.Dispose()
        End If

    End Sub

    Private Sub Fill_All_Splb()
        ' Binding an empty table with no reader gives the grid its column layout without data. The
        ' table name comes out as "frmqt_hd_input_kbxs.dgvsplb".
        Dim cls_msdg As New Class_SQLRD_DT_DGV
        Dim dt As New DataTable
        dt.Columns.Add("商品类别", GetType(String))
        Try
            dgvsplb.DataSource = Nothing
            cls_msdg.T_Add_NO = False
            cls_msdg.T_Dgv = dgvsplb
            cls_msdg.T_Dt = dt
            cls_msdg.T_RowHeadersVisible = False
            cls_msdg.T_SQLreader = Nothing
            cls_msdg.T_Sumcol_hjcols = New String() {}
            cls_msdg.T_Sumcol_Text = ""
            cls_msdg.T_table_Name = Me.Name & "." & dgvsplb.Name
            cls_msdg.OC_Dt_To_Dgv()
            ' Set after binding, because the column exists only once OC_Dt_To_Dgv has run.
            dgvsplb.Columns(0).Width = 180
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnprnbjq_Click(sender As Object, e As EventArgs) Handles btnprnbjq.Click
        ' One slot per grid row, each with quantity 1. The loop runs backward, but every index is
        ' written, so the arrays keep grid order.
        Dim SPIDs(DGV.Rows.Count - 1) As Long
        Dim 数量(DGV.Rows.Count - 1) As Long
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            SPIDs(i) = CLng(DGV.Rows(i).Cells("bkid").Value)
            数量(i) = 1
        Next
        Dim DOCTool As New frmDOC_Tool("打印标价签")
        If DOCTool Is Nothing OrElse DOCTool.IsDisposed Then
        Else
            ' The tool opens non-modally, and the rows are added once it is showing.
            DOCTool.Show()
            DOCTool.批量增加行(SPIDs, 数量)
        End If
    End Sub

    Private Sub opthd_zslowdjsp_CheckedChanged(sender As Object, e As EventArgs) Handles opthd_zslowdjsp.CheckedChanged
        If opthd_zslowdjsp.Checked = True Then
            ' Keeps the X position and aligns the textbox vertically with the checked option.
            txtrxspzh_zk.Location = New Point(txtrxspzh_zk.Location.X, opthd_zslowdjsp.Location.Y)
        End If
    End Sub

    Private Sub opthd_zk_CheckedChanged(sender As Object, e As EventArgs) Handles opthd_zk.CheckedChanged
        If opthd_zk.Checked = True Then
            txtrxspzh_zk.Location = New Point(txtrxspzh_zk.Location.X, opthd_zk.Location.Y)
        End If
    End Sub

    Private Sub btnhdtime_Click(sender As Object, e As EventArgs) Handles btnhdtime.Click
        ' The dialog reads and writes the module field. Hdtime is copied back only on OK, so
        ' Cancel leaves it unchanged.
        MyHD.Mdl_零售活动.Pub_HDtime = Hdtime
        Dim frm As New frmqt_hd_select_hdsj
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Hdtime = MyHD.Mdl_零售活动.Pub_HDtime
            txthdtime_readme.Text = Hdtime.readme
        End If
        frm.Dispose()
    End Sub
End Class
