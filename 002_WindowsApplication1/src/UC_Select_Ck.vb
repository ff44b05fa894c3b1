' A user control that lists warehouses in a grid, with text marks "√" for checked and "□" for
' unchecked, and reports the checked names. The rows come from the cmbck combo box after Fill_Ck
' fills it. Clicks toggle a mark, and check_value_chg then keeps the "所有仓库" row in step with the
' others. DgvCK_Set_CkName_select applies a saved selection. The two read-only properties rebuild
' their results from the grid through Get_CK on every read. Option Compare Text makes the "=" and
' "<>" string comparisons below case-insensitive.
Option Compare Text

Public Class UC_Select_Ck
    Private DjType As String = ""
    Private Disp_ALL_Ck_Flag As Boolean = True

    ''' <summary>
    ''' Separator used both to join names and to split them. Split and Trim receive it as their
    ''' character argument.
    ''' </summary>
    Private Str_JGF As String = ","

    Public Sub Init_Val(ByVal _DjType As String, ByVal _Disp_ALL_Ck_Flag As Boolean)
        DjType = _DjType
        Disp_ALL_Ck_Flag = _Disp_ALL_Ck_Flag
        DGVCK_Init()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid, then empties its bound table and adds one checked row for Ckname, so only
    ''' that warehouse can be read back.
    ''' </summary>
    Public Sub Init_Val_Samp_CK(ByVal Ckname As String)
        DGVCK_Init()

        Dim dt As New DataTable
        Dim dr As DataRow
        dt = DGVCK.DataSource
        dt.Rows.Clear()
        dr = dt.NewRow
        dr("选择") = "√"
        dr("仓库名称") = Ckname
        dt.Rows.Add(dr)
    End Sub

    Private Sub DGVCK_Init()
        Dim dt As New DataTable
        Dim i As Integer
        Dim dr As DataRow

        ' Each combo item becomes one row. The item equal to cmbck.Text starts checked.
        Fill_Ck(Me.cmbck, DjType, Disp_ALL_Ck_Flag, True, True)

        dt.Columns.Add("选择", GetType(String))
        dt.Columns.Add("仓库名称", GetType(String))

        For i = 0 To cmbck.Items.Count - 1
            dr = dt.NewRow
            dr("选择") = "□"
            dr("仓库名称") = cmbck.Items(i).ToString
            If cmbck.Items(i).ToString = cmbck.Text Then
                dr("选择") = "√"
            End If
            dt.Rows.Add(dr)
        Next
        DGVCK.DataSource = dt

        DGVCK.Columns("选择").Width = 60
        DGVCK.Columns("选择").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGVCK.Columns("选择").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGVCK.Columns("仓库名称").Width = 120
        DGVCK.Columns("仓库名称").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DGVCK.Columns("仓库名称").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' The following check_value_chg(0, False) runs even while the control is hidden. If row 0
        ' is "所有仓库" and is checked, every row becomes checked.
        DGVCK.ReadOnly = True

        '选所有仓库时，将其它仓库全部选中
        check_value_chg(0, False)
    End Sub

    ''' <summary>
    ''' Clears every mark, then checks each row whose name matches a comma-separated entry, either
    ''' bare or wrapped in single quotes. For example, "'A',b" checks rows A and B, so a string from
    ''' Get_Select_Ck_To_Str can be fed back. Returns False only after showing the exception
    ''' message.
    ''' </summary>
    Public Function DgvCK_Set_CkName_select(ByVal ck As String) As Boolean
        Try
            Dim dgr As DataGridViewRow
            For Each dgr In DGVCK.Rows
                dgr.Cells("选择").Value = "□"
            Next

            If ck = "" Then
                '不再选择仓库时，所有仓库都不选，返回上级函数时需判断是否已选仓库
                Return True
            End If

            Dim ck1() As String
            ck1 = ck.Split(Str_JGF)
            For Each dgr In DGVCK.Rows
                For i As Integer = 0 To ck1.GetUpperBound(0)
                    If dgr.Cells("仓库名称").Value.ToString.ToUpper = ck1(i).ToUpper Or _
                        "'" + dgr.Cells("仓库名称").Value.ToString.ToUpper + "'" = ck1(i).ToUpper Then
                        dgr.Cells("选择").Value = "√"
                    End If
                Next
            Next

            Return True
        Catch ex As Exception
            MessageBox.Show("选中仓库失败！" + vbCrLf + ex.Message)
            Return False
        End Try
    End Function

    Private Select_Ck_To_Str As String
    Private Select_Ck_To_Arr() As String
    ''' <summary>
    ''' Collects the checked rows. With A and B checked, the string "'A','B'," is trimmed to
    ''' "'A','B'", and the array becomes {"'A'","'B'"} with the quotes kept. If "所有仓库" is checked,
    ''' the string is that name alone.
    ''' </summary>
    Private Sub Get_CK()
        Select_Ck_To_Str = ""
        Select_Ck_To_Arr = Nothing
        ' An empty grid is rebuilt first, so reading the properties before Init_Val still has rows
        ' to scan.
        If DGVCK.Rows.Count = 0 Then
            DGVCK_Init()
        End If
        Dim dr As DataGridViewRow
        For Each dr In DGVCK.Rows
            If dr.Cells("选择").Value = "√" Then
                If dr.Cells("仓库名称").Value = "所有仓库" Then
                    Select_Ck_To_Str = "所有仓库"
                    Exit For
                Else
                    Select_Ck_To_Str &= "'" & dr.Cells("仓库名称").Value & "'" & Str_JGF
                End If
            End If
        Next
        Select_Ck_To_Str = Select_Ck_To_Str.Trim(Str_JGF)
        ' When nothing is checked, the result becomes "所有仓库" if that row exists. Otherwise it is
        ' an empty string with a Nothing array.
        If Select_Ck_To_Str = "" Then
            Dim flag As Boolean = False
            '检查是否选中所有仓库
            For Each dr In DGVCK.Rows
                If dr.Cells("仓库名称").Value.ToString = "所有仓库" Then
                    flag = True
                End If
            Next
            If flag = True Then
                Select_Ck_To_Str = "所有仓库"
                Select_Ck_To_Arr = {"所有仓库"}
            Else
                Select_Ck_To_Arr = Nothing
            End If

            Exit Sub
        End If

        Select_Ck_To_Arr = Select_Ck_To_Str.Split(Str_JGF)
    End Sub

    ''' <summary>
    ''' Each read rescans the grid, so the value follows the current marks.
    ''' </summary>
    Public ReadOnly Property Get_Select_Ck_To_Str() As String
        Get
            Call Get_CK()
            Return Select_Ck_To_Str
        End Get
    End Property

    Public ReadOnly Property Get_Select_Ck_To_Arr() As String()
        Get
            Call Get_CK()
            Return Select_Ck_To_Arr
        End Get
    End Property

    ''' <summary>
    ''' Only clicks on a data row in the mark column toggle it. The header row has index -1 and is
    ''' skipped.
    ''' </summary>
    Private Sub DGVCK_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVCK.CellClick

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If DGVCK.Columns(e.ColumnIndex).Name.ToString = "选择" Then
            If DGVCK.Rows(e.RowIndex).Cells("选择").Value.ToString = "□" Then
                DGVCK.Rows(e.RowIndex).Cells("选择").Value = "√"
            Else
                DGVCK.Rows(e.RowIndex).Cells("选择").Value = "□"
            End If
            check_value_chg(e.RowIndex, True)
        End If
    End Sub

    ''' <summary>
    ''' Checking "所有仓库" checks every row. Unchecking another row unchecks "所有仓库". Checking another
    ''' row checks "所有仓库" only when every other row is checked. For example, with A checked,
    ''' checking B marks "所有仓库". Unchecking "所有仓库" leaves the other rows as they are. With
    ''' check_show_flag True, nothing happens while the control is hidden.
    ''' </summary>
    Private Sub check_value_chg(ByVal rindex As Integer, ByVal check_show_flag As Boolean)
        If check_show_flag = True Then
            If Me.Visible = False Then
                Exit Sub
            End If
        End If

        '变更后，值做处理
        '逻辑：选择所有仓库时，将其它仓库全部选中
        '     当不是选择所有仓库时，除所有仓库外，如果有一个未选中则将所有仓库选中

        If rindex < 0 Then
            Exit Sub
        End If
        With DGVCK
            Dim dr As DataGridViewRow = .Rows(rindex)
            If dr.Cells("仓库名称").Value = "所有仓库" Then
                If dr.Cells("选择").Value = "√" Then
                    For i As Integer = 0 To .Rows.Count - 1
                        .Rows(i).Cells("选择").Value = "√"
                    Next
                End If
            Else
                If dr.Cells("选择").Value = "□" Then
                    For i As Integer = 0 To .Rows.Count - 1
                        If .Rows(i).Cells("仓库名称").Value = "所有仓库" Then
                            .Rows(i).Cells("选择").Value = "□"
                            Exit For
                        End If
                    Next
                Else
                    Dim noselect_flag As Boolean = False
                    For i As Integer = 0 To .Rows.Count - 1
                        If .Rows(i).Cells("仓库名称").Value <> "所有仓库" Then
                            If .Rows(i).Cells("选择").Value = "□" Then
                                noselect_flag = True
                            End If
                        End If
                    Next
                    For i As Integer = 0 To .Rows.Count - 1
                        If .Rows(i).Cells("仓库名称").Value = "所有仓库" Then
                            ' One unchecked non-"所有仓库" row is enough to leave "所有仓库" unchecked.
                            .Rows(i).Cells("选择").Value = IIf(noselect_flag = True, "□", "√")
                            Exit For
                        End If
                    Next
                End If

            End If
        End With

    End Sub

End Class
