' A grid editor for the product records in [bookinfo]. Find_sp queries rows, appends 200 blank
' rows and binds them to DGV through CLass_Dgv. DGV_CellValidating marks a changed row by painting
' its 序号 cell in edit_NewBack_color. Save reads only the marked rows: a first pass checks them,
' then a single transaction deletes, changes or adds each one through SP, after Write_xx_To_SP has
' copied the row into SP.Spxx. The Shown event runs an empty query first, so the grid has its
' columns, blank rows and edit_SouBack_color before any search or edit.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal

Public Class frmdoc_table_input

    ''' <summary>
    ''' Turns Dt into the grid. Find_sp sets all of its T_ fields before each bind, and the copy
    ''' command reuses it to renumber 序号.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Find_sp replaces this with a new table on every query, so rows from an earlier query never
    ''' carry over.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Both search triggers set this to "sql" before passing it to Find_sp as Find_Type.
    ''' </summary>
    Dim Cur_Find_Type As String = "sql"
    ''' <summary>
    ''' One lookup button serves every picker column. DGV_CellEnter re-parents it into DGV.Controls
    ''' and moves it over the entered cell.
    ''' </summary>
    Dim BtnSelect_Cpbh As New Windows.Forms.Button
    ''' <summary>
    ''' Holds the text of the cell as it was when the cell was entered. It is set in DGV_CellEnter.
    ''' </summary>
    Public Sou_Dgv_Val As String = ""
    Dim SP As New Class_SP
    Dim YwDjTable As New Class_Ywdj_Table
    ''' <summary>
    ''' This color is the edit marker. A row whose 序号 cell has this back color is written by Save,
    ''' and no other row is.
    ''' </summary>
    Dim edit_NewBack_color As System.Drawing.Color = Drawing.Color.Red
    ''' <summary>
    ''' Captured from row 0 after each query. Save paints every row back to it after a commit, which
    ''' clears all edit marks.
    ''' </summary>
    Dim edit_SouBack_color As System.Drawing.Color
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        '
        ' Add any initialization after the InitializeComponent() call.
        '
        Call SetIcon(Me)
        '=======================================================================
        'BtnSelect_cpbh      增加放大镜按钮
        '=======================================================================
        BtnSelect_Cpbh.Image = My.Resources.放大镜
        ' Only a starting position. DGV_CellEnter calls SetBounds on every picker cell it enters.
        BtnSelect_Cpbh.Location = New System.Drawing.Point(314, 13)
        BtnSelect_Cpbh.Margin = New System.Windows.Forms.Padding(4)
        BtnSelect_Cpbh.Name = "BtnSelect_cpbh"
        BtnSelect_Cpbh.Size = New System.Drawing.Size(32, 26)
        BtnSelect_Cpbh.TabIndex = 2
        BtnSelect_Cpbh.UseVisualStyleBackColor = True
        ' Stays hidden until a cell in one of the picker columns is entered.
        BtnSelect_Cpbh.Visible = False
        ' The handler takes no parameters. VB relaxed delegate conversion lets it be bound to
        ' Click anyway.
        AddHandler BtnSelect_Cpbh.Click, AddressOf BtnSelect_Cpbh_Click


        ' With EditOnEnter, entering a cell starts an edit at once. This is why
        ' BtnSelect_Cpbh_Click ends the edit after it writes a picked value.
        DGV.EditMode = DataGridViewEditMode.EditOnEnter

        DGV.AllowUserToAddRows = False
        DGV.AllowDrop = True
        DGV.AllowUserToAddRows = False
        ' Rows are removed only through the context-menu commands, which go through YwDjTable.
        DGV.AllowUserToDeleteRows = False '默认为true，可以删除，为false，不允许删除
        DGV.AllowUserToOrderColumns = True
        DGV.AllowUserToResizeColumns = True
        DGV.AllowUserToResizeRows = False
    End Sub
    Private Sub frmadd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Or evaluates all three checks. The form closes if any one of the three rights is
        ' missing.
        If OC_Check_Ygqx("增加商品", False, "") = False Or OC_Check_Ygqx("更改商品", False, "") = False Or OC_Check_Ygqx("删除商品", False, "") = False Then
            MessageBox.Show("需要【增加商品】【更改商品】【删除商品】的权限！")
            ' Closing from inside Load still returns here. Exit Sub keeps the search panel from
            ' being filled for a form that is closing.
            Me.Close()
            Exit Sub
        End If
        '
        Call Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        ' Calls the resize handler directly so Pan_find fits the search control before the first
        ' resize event arrives.
        Call UC_find_windows_sp1_Resize(Me, Nothing)
    End Sub
    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize

        ' Pan_find ends at the bottom edge of the search control. For example, Top 8 and Height
        ' 120 give a panel height of 128.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub
    Private Sub UC_find_windows_sp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_find_windows_sp1.KeyDown
        ' The handler does not filter keys, so every key that reaches the search control runs a
        ' new query.
        Cur_Find_Type = "sql"
        Call Find_sp(Cur_Find_Type, "")
    End Sub
    Private Sub BtnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Cur_Find_Type = "sql"
        Call Find_sp(Cur_Find_Type, "")
    End Sub
    Private Sub BtnSelect_Cpbh_Click()
        ' Chooses a picker by the current column's name. The names must match the cases in
        ' DGV_CellEnter that show the button. Any other column skips straight to the end-edit code
        ' below.
        Select Case DGV.Columns(DGV.CurrentCell.ColumnIndex).Name
            Case "类别"
                ' frmlb is set to list only 商品 items without editing, and the text of the chosen
                ' node goes into the cell.
                Dim m_frm As New frmlb
                If m_frm Is Nothing OrElse m_frm.IsDisposed = True Then
                    Exit Sub
                End If
                m_frm.Set_Item_Type = "商品"
                m_frm.Allow_Edit = False
                If m_frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.Get_SelectNode_Text
                End If
                m_frm.Dispose()

            Case "单位"
                ' Each frmselect_cmb branch works the same way: a different Fill_ routine loads
                ' cmbmc, and on OK the combobox text is copied into the cell.
                Dim m_frm As New frmselect_cmb
                Call Fill_Dw(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()
            Case "出版社"
                Dim m_frm As New frmselect_cmb
                Call Fill_Cbs(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()

            Case "版次"
                Dim m_frm As New frmselect_cmb
                Call Fill_bc(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()

            Case "著作"
                Dim m_frm As New frmselect_cmb
                Call Fill_zz(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()

            Case "译者"
                Dim m_frm As New frmselect_cmb
                Call Fill_yz(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()

            Case "开本"
                Dim m_frm As New frmselect_cmb
                Call Fill_kb(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()

            Case "装帧"
                Dim m_frm As New frmselect_cmb
                Call Fill_spzd(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()

            Case "读者对象"
                Dim m_frm As New frmselect_cmb
                Call Fill_spdz(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()

            Case "其它属性1"
                Dim m_frm As New frmselect_cmb
                Call Fill_Qtsx1(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()

            Case "其它属性2"
                Dim m_frm As New frmselect_cmb
                Call Fill_Qtsx2(m_frm.cmbmc)
                If m_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_frm.cmbmc.Text
                End If
                m_frm.Dispose()
            Case "图片路径"
                ' The picker opens in the directory named by the cell's current text.
                Dim m_filedialog As New OpenFileDialog()
                m_filedialog.InitialDirectory = DGV.CurrentCell.Value.ToString '选择图片的初始路径
                m_filedialog.Filter = "图片文件|*.jpg;*.bmp;*.gif;*.png" '过滤文件
                m_filedialog.FilterIndex = 1
                If m_filedialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    DGV.CurrentCell.Value = m_filedialog.FileName
                Else
                    ' On Cancel the method returns before the end-edit steps. The cell stays in
                    ' edit mode and the button stays visible.
                    Exit Sub
                End If
        End Select

        ' Ends the edit so the picked value goes through CellValidating and the row is flagged as
        ' edited. Mono then writes the unchanged edit box back into the cell (Windows only a changed
        ' box), so the picked value is put back, in the edit box too.
        Dim Picked_Val As Object = DGV.CurrentCell.Value
        DGV.EndEdit()
        DGV.CurrentCell.Value = Picked_Val
        DGV.RefreshEdit()
        ' Hidden after a pick, because the button was placed for this cell only.
        BtnSelect_Cpbh.Hide()


    End Sub
    Private Sub DGV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellEnter

        ' Detaches the lookup button from the grid on every cell enter. Only the picker cases
        ' below add it back, so other columns show no button.
        DGV.Controls.Clear()

        ' An index of -1 means a header cell. It has no value to read and no picker.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Then
            Exit Sub
        End If

        ' DGV_CellEnter records the text of the entered cell here.
        Sou_Dgv_Val = DGV.CurrentCell.Value.ToString

        ' Every case places the button the same way. Its right edge lines up with the cell's right
        ' edge and its height matches the cell. For example, a visible rectangle with Left 100 and
        ' Width 150, and a 32-pixel button, put the button at x = 218.
        Select Case DGV.Columns(e.ColumnIndex).Name
            Case "类别"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    ' Passing True clips the rectangle to the part of the cell that is visible, so
                    ' the button stays inside the grid's client area.
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)

                    BtnSelect_Cpbh.Show()



                End If
            Case "单位"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)
                    BtnSelect_Cpbh.Show()


                End If
            Case "出版社"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)
                    BtnSelect_Cpbh.Show()


                End If
            Case "版次"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)

                    BtnSelect_Cpbh.Show()


                End If
            Case "著作"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)

                    BtnSelect_Cpbh.Show()


                End If


            Case "译者"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)

                    BtnSelect_Cpbh.Show()

                End If
            Case "开本"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)

                    BtnSelect_Cpbh.Show()


                End If
            Case "装帧"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)

                    BtnSelect_Cpbh.Show()


                End If
            Case "读者对象"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)
                    BtnSelect_Cpbh.Show()
                End If
            Case "其它属性1"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)
                    BtnSelect_Cpbh.Show()
                End If
            Case "其它属性2"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)
                    BtnSelect_Cpbh.Show()
                End If
            Case "图片路径"
                If e.ColumnIndex <> -1 Then
                    Dim r As New Rectangle()
                    r = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    DGV.Controls.Add(BtnSelect_Cpbh)
                    BtnSelect_Cpbh.SetBounds(r.Left + r.Width - BtnSelect_Cpbh.Width, r.Top, BtnSelect_Cpbh.Width, r.Height)
                    BtnSelect_Cpbh.Show()

                End If

        End Select
    End Sub
    Private Sub DGV_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV.Scroll

        ' The button's position is fixed when the cell is entered, so after a scroll it would no
        ' longer line up with its cell.
        BtnSelect_Cpbh.Hide()
    End Sub
    ''' <summary>
    ''' Checks typed values for the numeric columns and marks the row as edited when its value
    ''' changes. Setting e.Cancel keeps the user in the cell until the value is accepted.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating

        Try
            Select Case DGV.Columns(e.ColumnIndex).Name

                ' Rate-type columns accept a value from 0 to 1, and a blank is stored as 0. For
                ' example, "0.85" is accepted, "1.2" is rejected, and "" becomes 0.
                Case "零售折扣", "最低零售折扣", "提成点数", "会员折扣", "批发折扣1", "批发折扣2", "进货折扣", "最低批发折扣"
                    Dim m_val As Decimal = 0
                    Dim m_sou_val As Decimal = 0

                    Try
                        If e.FormattedValue.ToString = "" Then
                            m_val = 0
                        Else
                            If Not IsNumeric(e.FormattedValue.ToString) Then
                                e.Cancel = True
                                MsgBox("要求录入数字！", MsgBoxStyle.Information)
                                Exit Sub
                            End If
                            If CDec(e.FormattedValue.ToString) > 1 Or CDec(e.FormattedValue.ToString) < 0 Then
                                MsgBox("要求录入的值范围是（0 - 1 ) ，请检查！")
                                e.Cancel = True
                                Exit Sub
                            End If
                            m_val = CDec(e.FormattedValue.ToString)
                        End If
                        '
                        m_sou_val = 0
                        ' The typed value is compared with the value the cell already holds. For
                        ' example, an old value of 1 and a typed 0.9 mark the row, while retyping
                        ' 1 leaves the mark as it is.
                        If IsNumeric(DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString) Then
                            m_sou_val = CDec(DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
                        End If
                        If m_sou_val <> m_val Then
                            DGV.Rows(e.RowIndex).Cells("序号").Style.BackColor = edit_NewBack_color
                        End If
                        ' Writes the parsed Decimal back into the cell, so a blank entry ends up
                        ' as 0 and not as empty text.
                        DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = m_val
                    Catch ex As Exception
                        ' A parse error, including an overflow in CDec, gives the same prompt and
                        ' keeps the user in the cell.
                        e.Cancel = True
                        MsgBox("要求录入数字！", MsgBoxStyle.Information)
                        Exit Sub
                    End Try

                ' Quantity and price columns have an upper bound of OC_Max_Val and no lower bound
                ' here. A blank becomes 0, as in the rate columns.
                Case "库存下限", "库存上限", "单价", "最后进货价", "成本单价"
                    Dim m_val As Decimal = 0
                    Dim m_sou_val As Decimal = 0

                    Try
                        If e.FormattedValue.ToString = "" Then
                            m_val = 0
                        Else
                            If Not IsNumeric(e.FormattedValue.ToString) Then
                                e.Cancel = True
                                MsgBox("要求录入数字！", MsgBoxStyle.Information)
                                Exit Sub
                            End If
                            '
                            If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
                                MsgBox("您录入的数值过大，请检查！")
                                e.Cancel = True
                                Exit Sub
                            End If
                            '
                            m_val = CDec(e.FormattedValue.ToString)
                        End If
                        '
                        m_sou_val = 0
                        If IsNumeric(DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString) Then
                            m_sou_val = CDec(DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
                        End If
                        If m_sou_val <> m_val Then
                            DGV.Rows(e.RowIndex).Cells("序号").Style.BackColor = edit_NewBack_color
                        End If
                        DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = m_val
                    Catch ex As Exception
                        e.Cancel = True
                        MsgBox("要求录入数字！", MsgBoxStyle.Information)
                        Exit Sub
                    End Try
                Case Else
                    ' Any other column is compared as text against the current cell. A change in
                    ' text marks the current row.
                    If Not e.FormattedValue.ToString = DGV.CurrentCell.Value.ToString Then
                        DGV.Rows(DGV.CurrentCell.RowIndex).Cells("序号").Style.BackColor = edit_NewBack_color
                    End If
            End Select
        Catch ex As Exception
            ' The outer handler does not set e.Cancel, so after an unexpected error here the edit
            ' is still accepted.
            MessageBox.Show("录入失败！" & vbCrLf + ex.Message)
        End Try
    End Sub
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp

        ' The edit menu opens only while BtnSave is enabled. btnsave_Click disables it while Save
        ' runs.
        If e.Button = Windows.Forms.MouseButtons.Right And BtnSave.Enabled = True Then
            Me.ContextMenuStrip_Edit.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub
    ''' <summary>
    ''' Builds the SELECT from [bookinfo] and rebinds the grid. "sql" takes its condition from the
    ''' search control, and "outform_in_sqlstr" takes it from the argument. Any other type runs
    ''' without a condition.
    ''' </summary>
    Private Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim m_and_flag As Boolean = False
        Dim Dr As OleDbDataReader = Nothing
        Dim m_where As String = ""
        Dim In_sql As String = ""
        ' The grid's columns come from this list. Every column name read elsewhere in the form,
        ' such as 条形码, 类别 and bkid, must appear here.
        In_sql = "select [条形码],[品名],[类别],[单位]"
        In_sql = In_sql + ",[单价],[零售折扣],[最低零售折扣],[会员折扣],[批发折扣1],[批发折扣2],[最低批发折扣],[进货折扣],[最后进货价],[成本单价],[提成点数],[库存下限],[库存上限]"
        In_sql = In_sql + ",[套装书],[期刊],[库存提醒],[积分商品],限购商品,限购数量"
        In_sql = In_sql + " ,[出版社],[版次],[著作],[译者],[开本],[装帧],[读者对象],[页数],[其它属性1],[其它属性2]"
        In_sql = In_sql + ",[商品简介],[图片路径],[停用],[建档时间],[最后变更时间],[最后进货时间],[最后销售时间],bkid"
        In_sql = In_sql + " from [bookinfo] "

        m_and_flag = False
        Select Case Find_Type.ToLower
            Case "sql"
                m_where = UC_find_windows_sp1.Get_SQLstr("", "")
                '如果没有打开"查询"窗口，则只显示没有停用的商品信息
                If UC_find_windows_sp1.Pan_state.Visible = False Then
                    ' When the search control's state panel is hidden, stopped items are left out
                    ' of the result.
                    m_where = m_where & " and [bookinfo].[停用] = false"

                End If

            Case "outform_in_sqlstr"
                m_where = Outform_in_Sqlstr
        End Select
        If Not m_where = "" Then
            ' m_and_flag is still False here, so the condition is always joined with " where ".
            ' For example, "1=0" gives "... from [bookinfo]  where 1=0 order by 类别,品名".
            In_sql = In_sql & IIf(m_and_flag, " and ", " where ") & m_where
            m_and_flag = True
        End If
        '
        In_sql = In_sql + " order by 类别,品名 "

        '
        Dr = Nothing
        '
        Cursor = Cursors.WaitCursor
        Try

            ' The wait prompt is shown for searches but not for the "outform_in_sqlstr" calls,
            ' which the Shown event and the clear command make.
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    ' DoEvents lets the prompt paint before the query blocks the UI thread.
                    Application.DoEvents()
            End Select
            '
            CNmain.RunSql(In_sql.ToString, Dr)

            Dim dtnew As New DataTable
            ' Dt.Load takes its columns from the reader, so Dt has the schema of the SELECT even
            ' when no rows match.
            Dt = New DataTable
            Dt.Load(Dr)
            ' Appends 200 blank entry rows after the results. The rate columns and two flags start
            ' at 1. These rows are not marked, so Save skips them until a cell in them is changed.
            For i = 1 To 200
                Dim row As DataRow = YwDjTable.Dt_New_Dr(Dt)
                row("零售折扣") = 1
                row("批发折扣1") = 1
                row("批发折扣2") = 1
                row("进货折扣") = 1
                row("会员折扣") = 1
                row("库存提醒") = 1
                row("积分商品") = 1
                Dt.Rows.Add(row)
            Next
            With CLass_Dgv
                .T_Dt = Dt
                .T_Dgv = DGV
                .T_Sumcol_Text = ""
                .T_Sumcol_hjcols = New String() {}
                ' 序号 is not selected by the query, but the lines below and the edit marking rely
                ' on the grid having it after these calls.
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .T_table_Name = Me.Name & "." & DGV.Name
                .OC_Dt_Add_No()
                .OC_Dt_To_Dgv()
            End With
            '
            Call Check_Qx()
            If DGV.Rows.Count > 0 Then
                DGV.Focus()
            End If
            '
            DGV.ReadOnly = False
            ' bkid is what Save uses to choose between delete, change and add, so it must not be
            ' typed over. The time columns are display-only.
            DGV.Columns("bkid").ReadOnly = True
            DGV.Columns("序号").ReadOnly = True
            DGV.Columns("最后销售时间").ReadOnly = True
            DGV.Columns("最后进货时间").ReadOnly = True
            DGV.Columns("建档时间").ReadOnly = True
            DGV.Columns("最后变更时间").ReadOnly = True

            ' Row 0 always exists because 200 blank rows are added, even when the query returns
            ' nothing.
            edit_SouBack_color = DGV.Rows(0).Cells("序号").Style.BackColor
            ' Runs after the unedited color is captured, so edit_SouBack_color is read before any
            ' color is set here.
            YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' Exit Sub in a Catch block still runs Finally, so the prompt is closed, the reader is
            ' closed and the cursor is reset.
            Exit Sub
        Finally
            Call Prompt_Proc_Close()
            If Not IsNothing(Dr) Then Dr.Close()

            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub Check_Qx()
        ' Passes two column-name lists to Set_DGV_YgQx, which applies the employee's column rights
        ' to the grid.
        Dim m_Ignore_col() As String = New String() {"进货折扣", "最后进货价", "成本单价"}
        Dim m_yzqx_col() As String = New String() {"库存数", "报损数", "库存小计"}

        Call Set_DGV_YgQx(DGV, m_Ignore_col, m_yzqx_col)
    End Sub
    Private Sub frmdoc_table_input_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs a query that matches nothing. This builds the columns and 200 blank rows before the
        ' user searches.
        Call Find_sp("outform_in_sqlstr", "1=0")
    End Sub
    ''' <summary>
    ''' Runs two passes over the marked rows. The first pass checks them and may add new categories;
    ''' any failure there returns False before the transaction starts. The second pass writes every
    ''' row inside one transaction, and returns True only after a commit.
    ''' </summary>
    Private Function Save() As Boolean

        Dim m_spbh As String = ""
        Dim m_spmc As String = ""
        Dim m_lbmc As String = ""
        Dim m_dwmc As String = ""
        Dim Class_GYS As New Class_GYS
        Dim m_tran_flag As Boolean

        m_tran_flag = False
        Dim m_spfl As Long = 0

        Try
            '检查类别是否存在，不存会提示增加。
            m_spbh = ""
            m_spmc = ""
            m_lbmc = ""
            m_dwmc = ""
            m_spfl = 0

            Me.Cursor = Cursors.WaitCursor
            For Each row As DataGridViewRow In DGV.Rows
                '

                If row.Cells("序号").Style.BackColor <> edit_NewBack_color Then
                    ' An unmarked row is skipped, whether it is blank, unchanged or was loaded
                    ' from the database.
                    Continue For
                End If

                m_spbh = row.Cells("条形码").Value.ToString
                m_spmc = row.Cells("品名").Value.ToString
                m_dwmc = row.Cells("单位").Value.ToString
                m_lbmc = row.Cells("类别").Value.ToString
                m_spfl = OC_DbFiledVal_Ret_LongVal(row.Cells("bkid").Value)

                ' A marked row with both 条形码 and 品名 blank passes the checks. In the second pass it
                ' becomes a delete if it has a bkid.
                If m_spbh = "" And m_spmc = "" Then
                Else
                    ' And binds tighter than Or, so this is true when exactly one of the two is
                    ' blank. For example, a bar code with no name stops the save.
                    If m_spbh = "" And Not m_spmc = "" Or Not m_spbh = "" And m_spmc = "" Then
                        MessageBox.Show("第 " & (row.Index + 1).ToString & " 行的条形码 、品名没有录入完整！" & vbCrLf & "如果要删除这个商品，请将条形码、品名都清空！")
                        Return False
                    End If
                    If m_dwmc = "" Then m_dwmc = "本"
                    If m_lbmc = "" Then
                        MessageBox.Show("第 " & (row.Index + 1).ToString & " 行的【类别】没有录入完整！")
                        Return False
                    End If
                    Dim flag As Boolean = False
                    ' The category name is matched against the loaded category list without regard
                    ' to case.
                    For i As Integer = 0 To SysVal_Splb_name.GetUpperBound(0)
                        If m_lbmc.ToUpper = SysVal_Splb_name(i).ToUpper Then flag = True
                    Next
                    If flag = False Then
                        If MessageBox.Show("第 " & (row.Index + 1).ToString & " 行的类别:【" & m_lbmc & "】在软件中不存在,您是要将此类别作为新类别添加吗？", "类别", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            Return False
                        Else
                            ' The new category's 顺序 is the current count of names. For example, 12
                            ' names (indices 0 to 11) give 12. Quotes are doubled for the SQL
                            ' literal. This insert runs before the transaction begins, so it stays
                            ' even if the later writes roll back.
                            CNmain.RunSql("insert into [类别] (顺序,类别,类别层次,项目) values (" & SysVal_Splb_name.GetUpperBound(0) + 1 & ",'" & m_lbmc.Replace("'", "''") & "',1,'商品')")
                            ' Reloads the category list, so a later row with the same new category
                            ' finds it and does not ask again.
                            Call Mdl_填充.SysVal_read("商品")
                        End If
                    End If
                End If
            Next


            CNmain.BeginTransaction()

            ' From here on, any Return False or exception rolls back in Finally, until the commit
            ' clears this flag.
            m_tran_flag = True
            For Each row As DataGridViewRow In DGV.Rows
                If row.Cells("序号").Style.BackColor <> edit_NewBack_color Then '只有背景色等于有价值的颜色才写入记录
                    Continue For
                End If

                m_spbh = row.Cells("条形码").Value.ToString
                m_spmc = row.Cells("品名").Value.ToString
                m_dwmc = row.Cells("单位").Value.ToString
                m_lbmc = row.Cells("类别").Value.ToString
                m_spfl = OC_DbFiledVal_Ret_LongVal(row.Cells("bkid").Value)


                ' A row with no bar code, no name and no bkid has nothing to write.
                If m_spbh = "" And m_spmc = "" And m_spfl = 0 Then
                Else
                    ' Fills SP.Spxx from the row before SP_Del, SP_Chg or SP_Add is called.
                    Call Write_xx_To_SP(row)
                    ' A nonzero bkid is an existing record: blank 条形码 and 品名 delete it, and
                    ' anything else changes it. A bkid of 0 adds a new record, and an SP_Add
                    ' result of 0 counts as a failure.
                    If m_spfl <> 0 Then
                        If m_spbh = "" And m_spmc = "" Then
                            If Not SP.SP_Del(New Long() {m_spfl}, New String() {"第" & (row.Index + 1).ToString & "行"}) Then
                                Return False
                            End If
                        Else
                            If Not SP.SP_Chg(m_spfl, "表格式录入更改商品") Then
                                Return False
                            End If
                        End If

                    Else
                        If SP.SP_Add("表格式录入增加商品", False, 0) = 0 Then
                            Return False
                        End If
                    End If
                End If
            Next
            '

            CNmain.Commit()
            ' Cleared right after the commit so Finally does not roll back work that is already
            ' committed.
            m_tran_flag = False
            '
            MessageBox.Show("保存完成！")
            For Each row As DataGridViewRow In DGV.Rows
                ' Clearing every mark means the same rows are not written again by the next save.
                row.Cells("序号").Style.BackColor = edit_SouBack_color
            Next

            '
            Return True
        Catch ex As Exception
            MessageBox.Show("保存失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If m_tran_flag = True Then
                CNmain.Rollback()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Copies one grid row into SP.Spxx. Numeric cells that do not parse become 0, for example
    ''' "12.5" becomes 12.5 and "" becomes 0. Text cells go through OC_Str_Rules, and flag cells go
    ''' through OC_DbFiledVal_Ret_BooleanVal.
    ''' </summary>
    Private Sub Write_xx_To_SP(ByVal dr As System.Windows.Forms.DataGridViewRow)

        SP.Spxx.Bkid = OC_DbFiledVal_Ret_IntegetVal(dr.Cells("bkid").Value)
        SP.Spxx.Txm = OC_Str_Rules(dr.Cells("条形码").Value.ToString)
        SP.Spxx.Spmc = OC_Str_Rules(dr.Cells("品名").Value.ToString)
        SP.Spxx.Lb = OC_Str_Rules(dr.Cells("类别").Value.ToString)
        SP.Spxx.Dw = OC_Str_Rules(dr.Cells("单位").Value.ToString)
        If IsNumeric(dr.Cells("单价").Value.ToString) Then SP.Spxx.Dj = CDec(dr.Cells("单价").Value.ToString) Else SP.Spxx.Dj = 0
        If IsNumeric(dr.Cells("零售折扣").Value.ToString) Then SP.Spxx.Lszk = CDec(dr.Cells("零售折扣").Value.ToString) Else SP.Spxx.Lszk = 0
        If IsNumeric(dr.Cells("批发折扣1").Value.ToString) Then SP.Spxx.Pfzk1 = CDec(dr.Cells("批发折扣1").Value.ToString) Else SP.Spxx.Pfzk1 = 0
        If IsNumeric(dr.Cells("批发折扣2").Value.ToString) Then SP.Spxx.Pfzk2 = CDec(dr.Cells("批发折扣2").Value.ToString) Else SP.Spxx.Pfzk2 = 0
        If IsNumeric(dr.Cells("进货折扣").Value.ToString) Then SP.Spxx.Jhzk = CDec(dr.Cells("进货折扣").Value.ToString) Else SP.Spxx.Jhzk = 0

        If IsNumeric(dr.Cells("会员折扣").Value.ToString) Then SP.Spxx.Hyzk = CDec(dr.Cells("会员折扣").Value.ToString) Else SP.Spxx.Hyzk = 0
        If IsNumeric(dr.Cells("最低批发折扣").Value.ToString) Then SP.Spxx.ZdPfzk = CDec(dr.Cells("最低批发折扣").Value.ToString) Else SP.Spxx.ZdPfzk = 0
        If IsNumeric(dr.Cells("最低零售折扣").Value.ToString) Then SP.Spxx.ZdLszk = CDec(dr.Cells("最低零售折扣").Value.ToString) Else SP.Spxx.ZdLszk = 0
        If IsNumeric(dr.Cells("提成点数").Value.ToString) Then SP.Spxx.Tcds = CDec(dr.Cells("提成点数").Value.ToString) Else SP.Spxx.Tcds = 0

        SP.Spxx.TZS_Flag = OC_DbFiledVal_Ret_BooleanVal(dr.Cells("套装书").Value)
        SP.Spxx.QK_Flag = OC_DbFiledVal_Ret_BooleanVal(dr.Cells("期刊").Value)
        SP.Spxx.Kctx_Flag = OC_DbFiledVal_Ret_BooleanVal(dr.Cells("库存提醒").Value)
        SP.Spxx.Jfsp_Flag = OC_DbFiledVal_Ret_BooleanVal(dr.Cells("积分商品").Value)
        SP.Spxx.Stop_Flag = OC_DbFiledVal_Ret_BooleanVal(dr.Cells("停用").Value)
        SP.Spxx.Xgsp_Flag = OC_DbFiledVal_Ret_BooleanVal(dr.Cells("限购商品").Value)
        If IsNumeric(dr.Cells("限购数量").Value.ToString) Then SP.Spxx.Xgsl = CDec(dr.Cells("限购数量").Value.ToString) Else SP.Spxx.Xgsl = 0

        SP.Spxx.Cbs = OC_Str_Rules(dr.Cells("出版社").Value.ToString)
        SP.Spxx.Bc = OC_Str_Rules(dr.Cells("版次").Value.ToString)
        SP.Spxx.ZZ = OC_Str_Rules(dr.Cells("著作").Value.ToString)
        SP.Spxx.Yz = OC_Str_Rules(dr.Cells("译者").Value.ToString)
        SP.Spxx.Kb = OC_Str_Rules(dr.Cells("开本").Value.ToString)
        SP.Spxx.Zd = OC_Str_Rules(dr.Cells("装帧").Value.ToString)
        SP.Spxx.Dz = OC_Str_Rules(dr.Cells("读者对象").Value.ToString)
        SP.Spxx.Ys = OC_Str_Rules(dr.Cells("页数").Value.ToString)
        SP.Spxx.Qtsx1 = OC_Str_Rules(dr.Cells("其它属性1").Value.ToString)
        SP.Spxx.Qtsx2 = OC_Str_Rules(dr.Cells("其它属性2").Value.ToString)

        If IsNumeric(dr.Cells("库存下限").Value.ToString) Then SP.Spxx.KcXx = CDec(dr.Cells("库存下限").Value.ToString) Else SP.Spxx.KcXx = 0
        If IsNumeric(dr.Cells("库存上限").Value.ToString) Then SP.Spxx.KcSx = CDec(dr.Cells("库存上限").Value.ToString) Else SP.Spxx.KcSx = 0

        If IsNumeric(dr.Cells("成本单价").Value.ToString) Then SP.Spxx.Cbj = CDec(dr.Cells("成本单价").Value.ToString) Else SP.Spxx.Cbj = 0
        If IsNumeric(dr.Cells("最后进货价").Value.ToString) Then SP.Spxx.Zhjhj = CDec(dr.Cells("最后进货价").Value.ToString) Else SP.Spxx.Zhjhj = 0

        If dr.Cells("图片路径").Value.ToString <> "" Then
            SP.Spxx.Pic_Path_Filename = dr.Cells("图片路径").Value.ToString
        Else
            SP.Spxx.Pic_Path_Filename = ""
        End If

        ' Unlike the other text fields, the summary text is copied without OC_Str_Rules.
        SP.Spxx.Spjj = dr.Cells("商品简介").Value.ToString
        ' The sales, purchase and stock totals are not taken from the grid. They are set to empty
        ' or zero on every row.
        SP.Spxx.Zhjhsj = ""
        SP.Spxx.Zhsalesj = ""
        SP.Spxx.TotalSaleSL = 0
        SP.Spxx.TotalJhSL = 0
        SP.Spxx.Kcsl = 0

        ' SP is shared by all rows, so these members are reset to Nothing to keep one row's data
        ' from carrying into the next call.
        SP.KcTable = Nothing
        SP.Storenamejg = Nothing
        SP.Pfdj = Nothing
        SP.Jhdj = Nothing
        SP.Hyzk = Nothing

    End Sub
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Disabled while Save runs. This also blocks the right-click edit menu, which checks
        ' BtnSave.Enabled.
        BtnSave.Enabled = False
        If Save() Then

        End If
        BtnSave.Enabled = True
    End Sub
    Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call Show_Help("表格式录入商品档案")
    End Sub
    Private Sub 查看产品ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看商品ToolStripMenuItem.Click
        Call Look_Doc()
    End Sub
    Private Sub Look_Doc()

        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        Else
            ' Opens the view window for the current row's bkid. A blank or unsaved row has a bkid
            ' of 0.
            SP.OPEN_window_SP_Look(OC_DbFiledVal_Ret_IntegetVal(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value))
        End If
    End Sub
    Private Sub 清空表格ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 清空表格ToolStripMenuItem.Click
        If MessageBox.Show("您确认现在要清空表格吗？", "清空", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Reruns the empty query, which throws away every unsaved edit and mark in the grid.
        Call Find_sp("outform_in_sqlstr", "1=0")
    End Sub
    Private Sub 插入空行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 插入空行ToolStripMenuItem.Click

        With YwDjTable
            ' Inserts one empty row at the current row's index.
            .Dgv_Insert_Empty_Row(DGV, DGV.CurrentRow.Index, 1)
        End With

    End Sub
    Private Sub 删除选中行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除选中行ToolStripMenuItem.Click

        With YwDjTable
            .Dgv_Del_Select_Row(DGV)
        End With
    End Sub
    Private Sub 删除产品间的空行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除产品间的空行ToolStripMenuItem.Click
        With YwDjTable
            .Dgv_Del_Cp_Bettwen_Empty_Row(DGV, "条形码")
        End With
    End Sub

    Private Sub 删除所有空行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除所有空行ToolStripMenuItem.Click
        With YwDjTable
            .Dgv_Del_ALL_Empty_Row(DGV, "条形码", True)
        End With

    End Sub

    Private Sub 上移ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上移ToolStripMenuItem.Click

        With YwDjTable
            .Dgv_Row_Move_Up(DGV)
        End With
    End Sub

    Private Sub 下移ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 下移ToolStripMenuItem.Click


        With YwDjTable
            .Dgv_Row_Move_Down(DGV)
        End With
    End Sub
    ''' <summary>
    ''' Duplicates the current row. The code relies on the source row being the current row, just
    ''' below the empty row that was inserted. For example, with the source at 5, the empty row goes
    ''' in at 5, the source moves to 6, and row 6 is copied into row 5.
    ''' </summary>
    Private Sub 复制商品ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制商品ToolStripMenuItem.Click
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If
        With YwDjTable
            .Dgv_Insert_Empty_Row(DGV, DGV.CurrentRow.Index, 1)
        End With

        Dim m_row As Integer = DGV.CurrentRow.Index
        Dim m_sou_Dr As DataGridViewRow = DGV.CurrentRow
        For i = 0 To DGV.Columns.Count - 1
            DGV.Rows(m_row - 1).Cells(i).Value = m_sou_Dr.Cells(i).Value
            DGV.Rows(m_row - 1).Cells(i).Style.BackColor = m_sou_Dr.Cells(i).Style.BackColor

        Next
        ' The current row loses its bkid, so Save adds it as a new product. The copy above keeps
        ' the original bkid.
        DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value = 0
        ' bkid was just set to 0, so the row is marked whenever 品名 is not empty.
        If Not (DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value = 0 And
                DGV.Rows(DGV.CurrentRow.Index).Cells("品名").Value.ToString = "") Then
            DGV.Rows(DGV.CurrentRow.Index).Cells("序号").Style.BackColor = edit_NewBack_color
        End If
        ' Renumbers 序号 after the insert so the numbers run in order again.
        CLass_Dgv.OC_Dgv_XH_rewrite()


    End Sub

    Private Sub btnedit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnedit.Click
        Me.ContextMenuStrip_Edit.Show(MousePosition.X, MousePosition.Y)
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click

        ' Opens the grid settings dialog at the mouse position and disposes it once it closes.
        Dim m_frm As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        m_frm.Left = MousePosition.X
        m_frm.Top = MousePosition.Y
        m_frm.ShowDialog()
        m_frm.Dispose()
    End Sub

    Private Sub btnprn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print dialog gets the same form.grid name that Find_sp gives CLass_Dgv as
        ' T_table_Name.
        Dim m_frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品", "")

        If m_frm Is Nothing OrElse m_frm.IsDisposed = True Then
            Exit Sub
        Else
            m_frm.ShowDialog()
            m_frm.Dispose()
        End If


    End Sub

End Class
