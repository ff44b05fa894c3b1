' Lets a user edit how document numbers are built for each document type in the [单据编号定义] table,
' plus two numbering flags kept in global variables. On load the form checks the 系统设置 permission
' and closes if it is refused. Otherwise Disp_list fills DGV through the Class_SQLRD_DT_DGV helper
' and leaves only 前缀, 中间 and 流水号位数 editable. A hidden ComboBox is laid over the current 中间 cell so
' a preset pattern can be picked or text typed, and each change is copied straight into the cell.
' BtnSave sends one UPDATE per grid row and then stores both flags.
Option Compare Text

Public Class frmset_ywdjbh

    ''' <summary>
    ''' One helper instance is reused, and Disp_list sets all of its T_ properties again before each
    ''' OC_Sqlrd_To_Dgv call.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Disp_list and _Save_simp_dj share this builder, and each replaces it with a new one before
    ''' appending, so no SQL text carries over between them.
    ''' </summary>
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable

    '***************************************************************************************************************** 
    Private WithEvents cmbmid As New ComboBox
    '******************************* 
    Private Sub FrmYgxx_find_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Closing here happens before the grid or the combo are set up, so a refused user never
        ' sees the data.
        If Not (MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "")) Then
            Me.Close()
            Exit Sub
        End If

        Disp_list() '刷新数据表格

        With Me.DGV
            ' Being a child of the grid, the combo is positioned in grid coordinates, which are
            ' the same coordinates GetCellDisplayRectangle returns in DGV_CurrentCellChanged.
            Me.DGV.Controls.Add(cmbmid)
            cmbmid.Items.Clear()
            ' The blank first entry lets the user pick an empty middle part.
            cmbmid.Items.Add("")
            cmbmid.Items.Add("日期")
            cmbmid.Items.Add("日期+门店名称")
            cmbmid.Items.Add("门店名称")
            cmbmid.Items.Add("日期+门店编号")
            cmbmid.Items.Add("门店编号")
            cmbmid.Items.Add("机器编号")
            cmbmid.Items.Add("门店编号+机器编号")
            cmbmid.Items.Add("日期+机器编号")
            ' DropDown style allows free text as well as the presets, and cmbmid_TextChanged
            ' copies typed text into the cell.
            cmbmid.DropDownStyle = ComboBoxStyle.DropDown
            cmbmid.Visible = False

            ' The flags are held as integers: only 1 checks the box, and any other value leaves it
            ' unchecked.
            Me.chkywdjbh_rq_lsh_day_1.Checked = IIf(LOA_Int_ywdjbh_rq_lsh_day_1 = 1, True, False)
            Me.chkLOA_Int_Qtls_djbh_datetime.Checked = IIf(LOA_Int_Qtls_djbh_datetime = 1, True, False)
        End With

        Exit Sub
    End Sub

    Public Sub Disp_list()
        Dim Rd As System.Data.OleDb.OleDbDataReader = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor

            With Me.DGV

                SqlStr = New System.Text.StringBuilder

                ' The column names selected here are the names every other handler uses to find
                ' grid columns.
                SqlStr.Append("select 单据类型,前缀,中间,流水号位数,当前流水号 " & _
                              "from [单据编号定义] " & _
                              "order by 序号 ")

                CNmain.RunSql(SqlStr.ToString, Rd)

                Dt = New DataTable()

                CLass_Dgv.T_Add_NO = True

                CLass_Dgv.T_Dt = Dt
                CLass_Dgv.T_SQLreader = Rd
                CLass_Dgv.T_Dgv = Me.DGV
                CLass_Dgv.T_Sumcol_Text = ""
                CLass_Dgv.T_Sumcol_hjcols = {}
                CLass_Dgv.T_RowHeadersVisible = False
                CLass_Dgv.T_table_Name = ""

                CLass_Dgv.OC_Sqlrd_To_Dgv()

                '设置网格属性

                Me.DGV.ReadOnly = False
                Dim I As Integer
                ' The grid itself is made editable, and then each column is locked unless it is
                ' one of the three that users may change.
                For I = 0 To Me.DGV.Columns.Count - 1
                    Select Case Me.DGV.Columns(I).Name
                        Case "前缀", "中间", "流水号位数"
                            Me.DGV.Columns(I).ReadOnly = False
                        Case Else
                            Me.DGV.Columns(I).ReadOnly = True
                    End Select
                Next

                ' The light grey background marks the two columns that are locked.
                Me.DGV.Columns("单据类型").DefaultCellStyle.BackColor = Color.WhiteSmoke
                Me.DGV.Columns("当前流水号").DefaultCellStyle.BackColor = Color.WhiteSmoke

            End With

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed in Finally, so it is released even when filling the grid fails;
            ' it stays Nothing if RunSql failed first.
            If IsNothing(Rd) = False Then Rd.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '*****************
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If Me.DGV.ReadOnly = True Then Exit Sub

        Dim xssl_Length As Integer
        Dim Rowid As Integer
        Dim valuestr As String


        Rowid = e.RowIndex
        valuestr = DGV.Columns(e.ColumnIndex).Name.ToString

        Select Case valuestr
            Case "流水号位数"
                Try
                    ' Setting e.Cancel keeps focus in the cell until a valid value is entered.
                    If Not (IsNumeric(e.FormattedValue.ToString())) Then
                        e.Cancel = True
                        MsgBox("要求录入数字！", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    ' A value that cannot be converted throws here and is caught below.
                    xssl_Length = e.FormattedValue.ToString()

                    ' Bounds are inclusive: for example 1 or 11 is rejected, while 2 and 10 are
                    ' kept.
                    If xssl_Length < 2 Or xssl_Length > 10 Then
                        e.Cancel = True
                        MessageBox.Show("流水号的长度超出, 长度值要求大于等于2 、小于等于10！")
                    End If

                Catch ex As Exception
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                End Try

            Case "前缀"
                ' Only the prefix must be non-empty; the middle part may be blank.
                If e.FormattedValue.ToString() = "" Then
                    e.Cancel = True
                    MessageBox.Show("不可以为空！")
                    Exit Sub
                End If

                ' Writes the edited text into the cell.
                Me.DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString()

            Case "中间"
                Me.DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString()

        End Select

        Exit Sub
    End Sub
    '*****************
    Private Sub DGV_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.CurrentCellChanged
        Try
            If Me.DGV.ReadOnly = True Then Exit Sub

            ' The combo is hidden first so it disappears whenever the current cell moves off the
            ' 中间 column.
            cmbmid.Visible = False

            Dim t As Integer = Me.DGV.CurrentCell.ColumnIndex
            If t = Me.DGV.Columns("中间").Index Then
                Dim rec As Rectangle = Me.DGV.GetCellDisplayRectangle(Me.DGV.CurrentCell.ColumnIndex, Me.DGV.CurrentCell.RowIndex, True)
                Dim dwText As String

                dwText = Me.DGV.CurrentCell.Value.ToString
                ' Setting Text raises cmbmid_TextChanged, which writes the same value back into
                ' the cell.
                Me.cmbmid.Text = Me.DGV.CurrentCell.Value.ToString
                Me.cmbmid.Location = New Point(rec.Left, rec.Top)
                Me.cmbmid.Width = rec.Width
                Me.cmbmid.Height = rec.Height
                Me.cmbmid.Font = DGV.DefaultCellStyle.Font
                Me.cmbmid.Visible = True
                ' If anything above throws, for example because there is no current cell, the
                ' empty Catch swallows it and the combo stays hidden.
                Me.cmbmid.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '*****************
    Private Sub cmbmid_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbmid.SelectedIndexChanged
        If IsNothing(Me.DGV.CurrentCell) Then Exit Sub
        Me.DGV.CurrentCell.Value = sender.Text
    End Sub

    ''' <summary>
    ''' The combo keeps the cell rectangle it had when it was shown, so scrolling or resizing a
    ''' column would leave it misplaced; hiding it is the response.
    ''' </summary>
    Private Sub dgv_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV.Scroll
        Me.cmbmid.Visible = False
    End Sub
    Private Sub dgv_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DGV.ColumnWidthChanged
        Me.cmbmid.Visible = False
    End Sub

    Private Sub cmbmid_TextChanged(sender As Object, e As EventArgs) Handles cmbmid.TextChanged
        If IsNothing(Me.DGV.CurrentCell) Then Exit Sub
        Me.DGV.CurrentCell.Value = cmbmid.Text
        ' The cell stays in edit mode under the combo; its edit box takes the same text, since
        ' Mono writes the box back into the cell when the cell is left (Windows only a changed box).
        Me.DGV.RefreshEdit()
    End Sub

    Private Sub cmbmid_LostFocus(sender As Object, e As EventArgs) Handles cmbmid.LostFocus
        ' Focus goes back to the grid, and if the current cell is still in 中间 it returns to the
        ' combo, so the combo stays focused until the current cell moves to another column.
        Me.DGV.Focus()
        Dim colname = Me.DGV.Columns(Me.DGV.CurrentCell.ColumnIndex).Name.ToString

        Console.Write(colname)
        Select Case colname
            Case "中间"
                cmbmid.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Single quotes in the text values are doubled, so a prefix O'K is sent as 'O''K'. The length
    ''' is appended as a bare number. Rows are matched by 单据类型 only, and 当前流水号 is never changed.
    ''' Returns False after showing the error.
    ''' </summary>
    Private Function _Save_simp_dj(ByVal ywlx As String, ByVal before_str As String, ByVal Mid_str As String, ByVal LshLenger As Integer) As Boolean
        Try
            SqlStr = New System.Text.StringBuilder

            SqlStr.Append("update [单据编号定义] set [前缀]='").Append(Replace(before_str, "'", "''")).Append("',[中间]='").Append(Replace(Mid_str, "'", "''") & "'")
            SqlStr.Append(" , [流水号位数]=").Append(LshLenger)
            SqlStr.Append(" where [单据类型]='" & Replace(ywlx, "'", "''") & "'")

            CNmain.RunSql(SqlStr.ToString)

            _Save_simp_dj = True
        Catch ex As Exception
            MsgBox("保存单据编号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            _Save_simp_dj = False
        End Try
    End Function
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim x As Integer
        For x = 0 To Me.DGV.Rows.Count - 1
            ' The Boolean result is ignored, so a failed row shows its own message and the loop
            ' goes on with the next row.
            _Save_simp_dj(Me.DGV.Rows(x).Cells("单据类型").Value.ToString, Me.DGV.Rows(x).Cells("前缀").Value.ToString, Me.DGV.Rows(x).Cells("中间").Value.ToString, Me.DGV.Rows(x).Cells("流水号位数").Value)
        Next

        ' Each global is updated first, so the running program uses the new value, and then saved
        ' with write_sysinfo_simp_para.
        LOA_Int_ywdjbh_rq_lsh_day_1 = IIf(Me.chkywdjbh_rq_lsh_day_1.Checked, 1, 0)
        write_sysinfo_simp_para("LOA_Int_ywdjbh_rq_lsh_day_1", LOA_Int_ywdjbh_rq_lsh_day_1.ToString())

        LOA_Int_Qtls_djbh_datetime = IIf(Me.chkLOA_Int_Qtls_djbh_datetime.Checked, 1, 0)
        write_sysinfo_simp_para("LOA_Int_Qtls_djbh_datetime", LOA_Int_Qtls_djbh_datetime.ToString())

        MessageBox.Show("保存完成！")
    End Sub


    Public Sub New()
        InitializeComponent()
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub

End Class
