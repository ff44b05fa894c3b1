' Manages storage locations (库位) for each warehouse: the user can add, rename, delete, print and
' pick them. Warehouse names come from SysVal_Ck_Info into DGVck. Clicking a warehouse calls
' load_kw, which sets cur_ck and queries 库位信息 into dgvkw. Each edit handler first needs cur_ck
' set, checked through check_input, then writes with CNmain.RunSql and reloads dgvkw through
' load_kw. In select mode the edit buttons are hidden, and the chosen warehouse and location names
' go back to the caller in Ret_ckname and Ret_kwmc with DialogResult OK.
Option Compare Text
Imports System.Data.OleDb
Public Class frmkw_info
    ''' <summary>
    ''' Name of the warehouse whose locations are shown in dgvkw. It stays "" until load_kw runs,
    ''' and check_input blocks every edit while it is "".
    ''' </summary>
    Private cur_ck As String = ""
    Private select_flag As Boolean = False
    ''' <summary>
    ''' Filled only by Get_select_kw_arr when the user confirms a selection. The caller reads these
    ''' two fields after ShowDialog returns OK.
    ''' </summary>
    Public Ret_ckname As String = ""
    Public Ret_kwmc() As String = Nothing
    ''' <summary>
    ''' _select_flag True opens the form as a picker and False opens it as an editor; Load reads the
    ''' flag to choose which buttons to show.
    ''' </summary>
    Public Sub New(ByVal _select_flag As Boolean)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        select_flag = _select_flag
    End Sub
    Private Sub frmkw_info_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs SysVal_read("库位") whenever the form closes, after any adds, renames or deletes made
        ' here.
        SysVal_read("库位")
    End Sub

    '---------------------------------------------------------------------------------------------------------------------------------------
    Private Sub frmkw_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If select_flag = True Then
            btnadd.Visible = False
            btndel.Visible = False
            btnchg.Visible = False
            btnselect.Visible = True
        Else
            btnselect.Visible = False
            btnadd.Visible = True
            btndel.Visible = True
            btnchg.Visible = True
        End If
        '---  员工权限判断
        If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("增加商品", False, "") = False And WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("更改商品", False, "") = False Then
            btnadd.Visible = False
            btndel.Visible = False
            btnchg.Visible = False
        End If
        init_ck()
        ' Shows the first warehouse's locations at once; with no warehouses the right grid stays
        ' unbound.
        If DGVck.Rows.Count > 0 Then
            load_kw(DGVck.Rows.Item(0).Cells("仓库").Value.ToString)
        End If
    End Sub
    Private Sub init_ck()
        Dim i As Integer
        Dim dt As New DataTable
        Dim dr As DataRow
        dt.Columns.Add("仓库", GetType(String))
        ' An empty SysVal_Ck_Info has upper bound -1, so the loop adds no rows.
        For i = 0 To SysVal_Ck_Info.GetUpperBound(0)
            dr = dt.NewRow
            dr.Item("仓库") = SysVal_Ck_Info(i).CkName
            dt.Rows.Add(dr)
        Next
        DGVck.DataSource = dt
        DGVck.Columns.Item(0).Width = 250
    End Sub
    Private Function Sql_Quote(ByVal s As String) As String
        ' Doubles each single quote so names can sit inside SQL string literals, e.g. A'1 becomes
        ' A''1.
        Return Replace(s, "'", "''")
    End Function
    Private Sub load_kw(ByVal ck As String)
        Dim tmp_SQLRD_DT_DGV As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV
        Dim Sql_Str As String = ""
        Dim rd As OleDbDataReader = Nothing
        Dim dt As DataTable
        ' Set before the query runs, so later edits and printing use this warehouse even if the
        ' grid ends up empty.
        cur_ck = ck
        lbckname.Text = "【" & ck & "】 的库位信息："
        ' Only locations of this warehouse, sorted by name. The alias 库位名称 is the column name the
        ' other handlers read from dgvkw.
        Sql_Str = "select 名称 as 库位名称  from 库位信息 where 仓库='" & Sql_Quote(ck) & "' order by 名称"
        CNmain.RunSql(Sql_Str, rd)
        dt = New DataTable
        tmp_SQLRD_DT_DGV.T_Add_NO = False
        tmp_SQLRD_DT_DGV.T_Dgv = dgvkw
        tmp_SQLRD_DT_DGV.T_Dt = dt
        tmp_SQLRD_DT_DGV.T_SQLreader = rd
        tmp_SQLRD_DT_DGV.T_RowHeadersVisible = False
        tmp_SQLRD_DT_DGV.T_Sumcol_hjcols = New String() {}
        tmp_SQLRD_DT_DGV.T_Sumcol_Text = ""
        tmp_SQLRD_DT_DGV.OC_SQLreader_fill_DT()
        tmp_SQLRD_DT_DGV.OC_Dt_To_Dgv()
        dgvkw.Columns.Item(0).Width = 250
    End Sub
    Private Function check_input() As Boolean
        If cur_ck = "" Then
            MessageBox.Show("请先选择左边的仓库!")
            Return False
        End If
        Return True
    End Function

    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        Dim s As String
        If check_input() = False Then
            Exit Sub
        End If
        s = ""
        ' Keeps prompting so several locations can be added in a row. A blank entry, which
        ' includes pressing Cancel because InputBox then returns "", ends the loop and refreshes
        ' the grid once.
        Do
            s = InputBox("库位名称", "库位", s)
            s = WindowsApplication1.MyProg.Mdl_公共子程序.OC_Str_Rules(s)
            s = s.Trim(New Char() {CChar(" ")})
            If s = "" Then
                load_kw(cur_ck)
                Exit Sub
            End If
            ' On a duplicate, s keeps the typed text, so the next prompt shows it again for
            ' editing.
            If check_kcmc_exist_flag(s) = True Then
                MessageBox.Show("名称已存不,不可以重复!")
            Else
                If add(cur_ck, s) = False Then
                    load_kw(cur_ck)
                    Exit Sub
                Else
                    ' After a successful insert the prompt starts empty again. The grid is
                    ' refreshed only when the loop ends.
                    s = ""
                    Continue Do
                End If
            End If
        Loop
    End Sub
    Private Function add(ByVal ck As String, ByVal KWMC As String) As Boolean
        Dim Sql_Str As String
        Try
            Sql_Str = ""
            Sql_Str = "insert into 库位信息 (仓库,名称) values ('" & Sql_Quote(ck) & "','" & Sql_Quote(KWMC) & "')"
            CNmain.RunSql(Sql_Str)
            Return True
        Catch ex As Exception
            MessageBox.Show("库位增加失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    Private Function check_kcmc_exist_flag(ByVal KWMC As String) As Boolean
        Dim Sql_Str As String = ""
        Dim rd As OleDbDataReader = Nothing
        ' Matches the name in every warehouse, not only cur_ck, so a name used anywhere counts as
        ' taken.
        Sql_Str = "select 名称  from 库位信息 where 名称='" & Sql_Quote(KWMC) & "'"
        CNmain.RunSql(Sql_Str, rd)
        ' HasRows is read before the reader is closed, because the reader can't be queried after
        ' Close.
        Dim has_rows As Boolean = rd.HasRows
        rd.Close()
        Return has_rows
    End Function

    Private Sub btnchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg.Click
        Dim s As String
        Dim s_old As String
        If check_input() = False Then
            Exit Sub
        End If
        If dgvkw.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的库位！", MsgBoxStyle.Information)
            Exit Sub
        End If
        s_old = dgvkw.CurrentRow.Cells.Item("库位名称").Value.ToString
        s = InputBox("库位名称", "库位", s_old)
        s = WindowsApplication1.MyProg.Mdl_公共子程序.OC_Str_Rules(s)
        s = s.Trim(New Char() {CChar(" ")})
        If s = "" Then
            MessageBox.Show("库位名称不可以为空!")
            Exit Sub
        End If
        ' Option Compare Text makes this comparison case-insensitive, so changing only the letter
        ' case counts as no change and nothing is written.
        If s = s_old Then
            Exit Sub
        End If
        If check_kcmc_exist_flag(s) = True Then
            MessageBox.Show("名称已存不,不可以重复!")
        Else
            If chg(cur_ck, s_old, s) = True Then
                load_kw(cur_ck)
            End If
        End If
    End Sub
    Private Function chg(ByVal ck As String, ByVal sou_KWMC As String, ByVal new_KWMC As String) As Boolean
        Dim Sql_Str As String
        Try
            Sql_Str = ""
            ' Renames inside the current warehouse only. The second statement renames matching
            ' rows in 库位表 by name across all rows, and it runs only if the first succeeds.
            Sql_Str = "update 库位信息 set 名称='" & Sql_Quote(new_KWMC) & "' where 仓库='" & Sql_Quote(ck) & "' and 名称='" & Sql_Quote(sou_KWMC) & "'"
            CNmain.RunSql(Sql_Str)
            Sql_Str = "update 库位表 set 名称='" & Sql_Quote(new_KWMC) & "' where 名称='" & Sql_Quote(sou_KWMC) & "'"
            CNmain.RunSql(Sql_Str)
            Return True
        Catch ex As Exception
            MessageBox.Show("库位更改失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        If check_input() = False Then
            Exit Sub
        End If
        If MsgBox("您确认要删除这些选中的库位吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim flag As Boolean = False
        Dim kwmc() As String = {}
        ' Select_Dgv_Rows fills kwmc with the 库位名称 values of the selected rows. A False result
        ' leads to the "nothing selected" message.
        If WindowsApplication1.MyProg.Mdl_公共子程序.Select_Dgv_Rows(dgvkw, "库位名称", kwmc, False, False, True, False) = True Then
            If del(cur_ck, kwmc) = True Then
                load_kw(cur_ck)
            End If
        Else
            MsgBox("您还没有选中库位，请点击表格进行选择")

        End If
    End Sub
    Private Function del(ByVal ck As String, ByVal kwmc() As String) As Boolean
        Dim Sql_Str As String
        Dim i As Integer
        Try
            If IsNothing(kwmc) Then
                Return False
            End If
            Sql_Str = ""
            ' Each name is removed from 库位信息 for this warehouse and from 库位表 by name alone. An
            ' exception stops the loop, so names handled before it stay deleted.
            For i = 0 To kwmc.GetUpperBound(0)
                Sql_Str = "delete * from 库位信息 where 仓库='" & Sql_Quote(ck) & "' and 名称='" & Sql_Quote(kwmc(i)) & "'"
                CNmain.RunSql(Sql_Str)
                Sql_Str = "delete * from 库位表 where 名称='" & Sql_Quote(kwmc(i)) & "'"
                CNmain.RunSql(Sql_Str)
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("库位删除失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn.Click
        Dim tmp_frmprndgv As New frmprndgv(dgvkw, Me.Name & dgvkw.Name, "库位信息", "仓库:" & cur_ck)
        ' Skips the dialog if the print form is already disposed once it is constructed.
        If tmp_frmprndgv Is Nothing OrElse tmp_frmprndgv.IsDisposed Then Exit Sub
        tmp_frmprndgv.ShowDialog()
        tmp_frmprndgv.Dispose()
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
    Private Sub btnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselect.Click
        Get_select_kw_arr()
        ' Setting DialogResult closes a form that was opened with ShowDialog and hands OK to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Get_select_kw_arr()
        Ret_ckname = cur_ck
        WindowsApplication1.MyProg.Mdl_公共子程序.Select_Dgv_Rows(dgvkw, "库位名称", Ret_kwmc, False, False, True, False)

    End Sub
    Private Sub DGVck_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGVck.MouseClick
        If IsNothing(DGVck.CurrentRow) Then
            Exit Sub
        End If
        Dim ck As String = DGVck.CurrentRow.Cells("仓库").Value.ToString
        load_kw(ck)

    End Sub


    ''' <summary>
    ''' Makes an 800×800 QR image from the current location name and shows it in a non-modal
    ''' frmimg_disp.
    ''' </summary>
    Private Sub btnqrcode_kw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim kwmc As String
        If dgvkw.CurrentRow Is Nothing Then
            MessageBox.Show("请行选择表格!")
            Exit Sub
        End If
        kwmc = dgvkw.CurrentRow.Cells("库位名称").Value.ToString
        Dim rtn As Image = WindowsApplication1.Qr_code.Mdl_qrcode.MakeQR(kwmc, 800, 800, 1)
        Dim tmp_frmimg_disp As frmimg_disp
        tmp_frmimg_disp = New frmimg_disp
        tmp_frmimg_disp.disp_pic_from_image(rtn, kwmc, "")
        tmp_frmimg_disp.Show()

    End Sub

    Private Sub dgvkw_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvkw.MouseDoubleClick
        If IsNothing(dgvkw.CurrentRow) Then
            Exit Sub
        End If
        ' The select button is visible only in picker mode, so a double-click confirms the choice
        ' there and does nothing in editor mode.
        If btnselect.Visible = True Then
            btnselect_Click(Me, Nothing)
        End If
    End Sub

    Private Sub btnprnbq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprnbq.Click
        ' New_Doc_Tool may trim dgvkw down to the selected rows before Prn_Dj prints the labels
        ' from the grid.
        If New_Doc_Tool() = False Then
            Exit Sub
        End If
        Creat_Prnkwbq_DGV()
    End Sub
    Private Sub Creat_Prnkwbq_DGV()
        WindowsApplication1.MyProg.Mdl_公共子程序.Prn_Dj(dgvkw, "库位标签", "", False, LOC_Str_PrnFile_kwbq)
    End Sub
    Private Function New_Doc_Tool() As Boolean
        Dim rtn As Integer
        If IsNothing(dgvkw.DataSource) Then
            MessageBox.Show("请先在表格中筛选出需要的信息！")
            Return False
        End If
        rtn = Select_Sp_Proc(False)
        ' ShowDialog returns a DialogResult as an Integer: 2 is Cancel and stops printing, and 1
        ' is OK and prints every row. Any other value, including -1 for an empty grid, falls
        ' through to trimming.
        If rtn = 2 Then
            Return False
        ElseIf rtn = 1 Then
            Return True
        End If
        ' Walks backwards so RemoveAt does not shift rows that are still to be checked. For
        ' example, with rows 0–2 and only row 1 selected, rows 2 and 0 are removed. load_kw
        ' restores the full list later.
        For i = dgvkw.Rows.Count - 1 To 0 Step -1
            If dgvkw.Rows(i).Selected = False Then
                dgvkw.Rows.RemoveAt(i)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Returns -1 when the grid has no rows, without opening the chooser. Otherwise it returns the
    ''' chooser's dialog result. Prompt_Flag only controls whether the warning is shown.
    ''' </summary>
    Private Function Select_Sp_Proc(Optional ByVal Prompt_Flag As Boolean = False) As Integer
        If dgvkw.Rows Is Nothing Then
            If Prompt_Flag = True Then

                MessageBox.Show("请先在表格中查询出信息!")
            End If
            Return -1
        End If
        If dgvkw.Rows.Count = 0 Then
            If Prompt_Flag = True Then

                MessageBox.Show("请先在表格中查询出信息!")
            End If
            Return -1
        End If
        Dim tmp_frm As New Frmselect_window
        tmp_frm.btnall.Text = "所有库位"
        tmp_frm.btnselect.Text = "选中的库位"
        Dim rtn As Integer = tmp_frm.ShowDialog()
        tmp_frm.Dispose()
        Return rtn

    End Function

End Class
