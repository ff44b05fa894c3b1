' Presents every store name as a row in dgvStoreName, marked with "√" or "□" text instead of real
' checkboxes, and turns the marked rows into a delimited string or array. dgvStoreName_Init builds
' the rows. The set method and cell clicks change the marks, and check_value_chg keeps the "所有门店"
' row consistent with the other rows. The two read-only properties recompute the selection through
' Get_CK on every read. Option Compare Text makes the "=" and "<>" string tests below use text
' comparison.
Option Compare Text
Public Class Uc_Select_StoreName
    Private Disp_ALL_StoreName_Flag As Boolean = False
    Private Ygqx_Check_Flag As Boolean = False
    ''' <summary>
    ''' Separator used to split incoming names and to join and wrap the selected names. It is
    ''' public, so the same value must be in place when setting and reading a selection.
    ''' </summary>
    Public Str_JGF As String = ":"

    Private Select_StoreName_To_Str As String
    Private Select_StoreName_To_Arr As String()
    ''' <summary>
    ''' Stores the flags before rebuilding the grid, because dgvStoreName_Init reads them when it
    ''' fills the store list.
    ''' </summary>
    Public Sub Init_Val(ByVal _Disp_ALL_StoreName_Flag As Boolean, ByVal _Ygqx_Check_Flag As Boolean)
        Disp_ALL_StoreName_Flag = _Disp_ALL_StoreName_Flag
        Ygqx_Check_Flag = _Ygqx_Check_Flag
        dgvStoreName_Init()
    End Sub
    ''' <summary>
    ''' Rebuilds the full list, then replaces every row of the bound table with one checked row for
    ''' the given name, so the grid shows only that store.
    ''' </summary>
    Public Sub Init_Val_Samp_StoreName(ByVal StoreName As String)
        dgvStoreName_Init()
        Dim dr As DataRow
        Dim dt As New DataTable
        dt = dgvStoreName.DataSource
        dt.Rows.Clear()
        dr = dt.NewRow
        dr.Item("选择") = "√"
        dr.Item("门店名称") = StoreName
        dt.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' Each item placed into the temporary ComboBox becomes a row marked "√", so a fresh grid
    ''' starts fully selected. Binding or column errors are shown in a message box instead of being
    ''' thrown. ReadOnly stops direct edits, so marks change only through code such as the CellClick
    ''' handler.
    ''' </summary>
    Private Sub dgvStoreName_Init()
        Dim dt As New DataTable
        Dim dr As DataRow
        dt = New DataTable
        dt.Columns.Add("选择", GetType(String))
        dt.Columns.Add("门店名称", GetType(String))
        Dim combo As New ComboBox
        Mdl_填充.Fill_StoreName(combo, Disp_ALL_StoreName_Flag, False, Ygqx_Check_Flag)
        For I As Int32 = 0 To combo.Items.Count - 1
            dr = dt.NewRow
            dr.Item("门店名称") = combo.Items(I)
            dr.Item("选择") = "√"
            dt.Rows.Add(dr)
        Next
        Try
            dgvStoreName.DataSource = dt
            dgvStoreName.Columns("门店名称").Width = 180
            dgvStoreName.Columns("选择").Width = 70
            dgvStoreName.Columns("选择").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvStoreName.ReadOnly = True
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Clears every row to "□"; an empty StoreName leaves them all cleared. Otherwise each row
    ''' whose name matches a separated part, ignoring case, gets "√". For example, "A:B" with the
    ''' ":" separator checks rows A and B. Returns False only when an exception is caught.
    ''' </summary>
    Public Function DgvStoreName_Set_StoreName_select(ByVal StoreName As String) As Boolean
        Dim str, Str_arr() As String
        Try
            For Each dr As DataGridViewRow In Me.dgvStoreName.Rows
                dr.Cells("选择").Value = "□"
            Next
            If StoreName = "" Then
                Return True
            End If
            str = StoreName
            Str_arr = str.Split(Str_JGF)
            For Each dr As DataGridViewRow In Me.dgvStoreName.Rows
                For Index As Int32 = 0 To Str_arr.GetUpperBound(0)
                    If dr.Cells("门店名称").Value.ToString.ToUpper = Str_arr(Index).ToUpper Then
                        dr.Cells("选择").Value = "√"
                    End If
                Next
            Next
            ' When the whole input is "所有门店", row 0 is checked only if the permission check
            ' passes.
            If StoreName = "所有门店" Then
                If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("所有门店", False, "") = True Then
                    If Me.dgvStoreName.Rows.Count > 0 Then
                        Me.dgvStoreName.Rows(0).Cells("选择").Value = "√"
                    End If
                End If
            End If
            ' Runs the cascade for row 0 without the visibility check, so a checked "所有门店" in that
            ' row also checks every other row.
            check_value_chg(0, False)
            Return True
        Catch ex As Exception
            MessageBox.Show("选中门店名称失败！" & vbCrLf & ex.Message)
            DgvStoreName_Set_StoreName_select = False
        End Try
    End Function

    ''' <summary>
    ''' Recomputes the selection from the marks. The names of checked rows are joined with the
    ''' separator. Reaching a checked "所有门店" row discards the collected names and stops, so the
    ''' result is then that name alone. Example: with A and B checked, the loop gives "A:B:",
    ''' trimming gives "A:B", the array is {A, B}, and the final string is ":A:B:". No checked rows
    ''' gives an empty string and a Nothing array.
    ''' </summary>
    Private Sub Get_CK()
        Select_StoreName_To_Str = ""
        Select_StoreName_To_Arr = Nothing
        ' An empty grid is rebuilt first, which leaves every store checked.
        If dgvStoreName.Rows.Count = 0 Then
            dgvStoreName_Init()
        End If
        For Each dr As DataGridViewRow In Me.dgvStoreName.Rows
            If dr.Cells("选择").Value = "√" Then
                If dr.Cells("门店名称").Value = "所有门店" Then
                    Select_StoreName_To_Str = "所有门店"
                    Exit For
                Else
                    Select_StoreName_To_Str = Select_StoreName_To_Str & dr.Cells("门店名称").Value & Str_JGF
                End If
            End If
        Next
        Select_StoreName_To_Str = Me.Select_StoreName_To_Str.Trim(Str_JGF)
        If Select_StoreName_To_Str = "" Then
            Select_StoreName_To_Arr = Nothing
        Else
            Select_StoreName_To_Arr = Select_StoreName_To_Str.Split(Str_JGF)
        End If
        If Me.Select_StoreName_To_Str <> "" Then
            Select_StoreName_To_Str = Str_JGF & Select_StoreName_To_Str & Str_JGF
        End If
    End Sub
    ''' <summary>
    ''' Each read calls Get_CK, so the value reflects the marks at the moment of reading.
    ''' </summary>
    Public ReadOnly Property Get_Select_StoreName_To_Str() As String
        Get
            Get_CK()
            Get_Select_StoreName_To_Str = Select_StoreName_To_Str
        End Get
    End Property

    ''' <summary>
    ''' Each read rebuilds the array from the current marks, and it is Nothing when nothing is
    ''' selected.
    ''' </summary>
    Public ReadOnly Property Get_Select_StoreName_To_Arr() As String()
        Get
            Get_CK()
            Get_Select_StoreName_To_Arr = Select_StoreName_To_Arr
        End Get
    End Property

    ''' <summary>
    ''' Clicks on the header row (row index -1) are ignored. A click in the mark column turns "□"
    ''' into "√" and any other value into "□", then applies the "所有门店" cascade for that row.
    ''' </summary>
    Private Sub dgvStoreName_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStoreName.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If Me.dgvStoreName.Columns(e.ColumnIndex).Name.ToString = "选择" Then
            If Me.dgvStoreName.Rows(e.RowIndex).Cells("选择").Value.ToString = "□" Then
                Me.dgvStoreName.Rows(e.RowIndex).Cells("选择").Value = "√"
            Else
                Me.dgvStoreName.Rows(e.RowIndex).Cells("选择").Value = "□"
            End If
            check_value_chg(e.RowIndex, True)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the "所有门店" row in step with the others. Checking "所有门店" checks all rows, and
    ''' unchecking it changes nothing else. Unchecking any other row unchecks "所有门店". Checking
    ''' another row checks "所有门店" only if no other row is still "□". Example: with stores A, B and
    ''' C, where A and B are already checked, checking C sets "所有门店" to "√". When check_show_flag is
    ''' set, nothing happens while the control is hidden.
    ''' </summary>
    Private Sub check_value_chg(ByVal rindex As Integer, ByVal check_show_flag As Boolean)
        Dim i As Integer, m_ret_none As Boolean
        If check_show_flag Then
            If Not Me.Visible Then
                Exit Sub
            End If
        End If
        If rindex < 0 Then
            Exit Sub
        End If
        With dgvStoreName
            Dim dgr As DataGridViewRow
            dgr = .Rows.Item(rindex)
            If dgr.Cells("门店名称").Value = "所有门店" Then
                If dgr.Cells("选择").Value = "√" Then
                    For i = 0 To .Rows.Count - 1
                        .Rows(i).Cells("选择").Value = "√"
                    Next
                End If
            Else
                If dgr.Cells("选择").Value = "□" Then
                    For i = 0 To .Rows.Count - 1
                        If .Rows(i).Cells("门店名称").Value = "所有门店" Then
                            .Rows(i).Cells("选择").Value = "□"
                            Exit For
                        End If
                    Next
                Else
                    m_ret_none = False
                    For i = 0 To .Rows.Count - 1
                        If .Rows(i).Cells("门店名称").Value <> "所有门店" Then
                            If .Rows(i).Cells("选择").Value = "□" Then
                                m_ret_none = True
                            End If
                        End If
                    Next
                    For i = 0 To .Rows.Count - 1
                        If .Rows(i).Cells("门店名称").Value = "所有门店" Then
                            .Rows(i).Cells("选择").Value = IIf(m_ret_none, "□", "√")
                            Exit For
                        End If
                    Next
                End If
            End If
        End With
    End Sub

End Class
