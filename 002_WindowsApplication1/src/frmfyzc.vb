' Drives a form for entering, reloading, saving and printing expense-payment documents (费用支出). The
' form holds a grid of numbered rows with category, amount and memo, header fields, and a choice
' of company, customer or supplier as the other party. Clear_val and Load_Dj both rebuild the grid
' through Dgv_init. Cell edits pass through DGV_CellValidating, which keeps txthjje as a running
' total, and the amount-box handlers recompute the payable amount. Saving runs Check_Save then
' Save_dj inside one CNmain transaction, and Sou_djbh tells new documents (empty) from loaded ones
' that are replaced. Prn_Dj trims trailing blank rows for the report, then pads the grid back to
' Row_Num.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.Fastreport_Prn

Public Class frmfyzc
    ''' <summary>
    ''' Number of rows a blank or loaded document is padded to. Load_Dj pads up to it after the
    ''' stored lines, and Prn_Dj pads back to it after printing.
    ''' </summary>
    Private Row_Num As Integer = 50
    ''' <summary>
    ''' Category drop-down laid over the current 费用类别 cell. It is parented to DGV in my_Load, so its
    ''' Location is in grid coordinates. It is hidden on scroll and column resize so it never floats
    ''' over the wrong cell.
    ''' </summary>
    Private WithEvents cmbLB As New ComboBox  '费用类别
    ''' <summary>
    ''' Number of the document read by Load_Dj; empty means a new document. Save_dj deletes and
    ''' rewrites the stored document when it is set, and Clear_val empties it.
    ''' </summary>
    Public Sou_djbh As String = ""        '单据编号

    ''' <summary>
    ''' The arrays start with 101 slots. Dgv_init trims the name, type and display-flag arrays to
    ''' the defined columns, so GetUpperBound(0) is the last column index.
    ''' </summary>
    Dim DGVCOL_name(100) As String            '表头标题
    Dim DGVCOL_Type(100) As System.Type        '数值类型
    Dim DGVCOL_DispFlag(100) As Boolean       '显示标记
    Dim DGVCOL_Sort(100) As String            '排序

    ''' <summary>
    ''' Receives the table, grid and column arrays in Dgv_init; its OC_Dt_To_Dgv is then called to
    ''' put Dt on DGV.
    ''' </summary>
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' Grid's backing table. Dgv_init replaces it, and Prn_Dj reassigns it from DGV.DataSource so
    ''' it refers to the bound rows.
    ''' </summary>
    Private Dt As New DataTable


    ''' <summary>
    ''' Hands out the array instance itself, not a copy, so a receiver can change entries in place.
    ''' Dgv_init's ReDim Preserve replaces the field with a new array, which is why Dgv_init reads
    ''' the property again each time it rebuilds.
    ''' </summary>
    Public ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            Return DGVCOL_name
        End Get
    End Property

    Public ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property

    ''' <summary>
    ''' Check_Qx_Flag lets a caller skip the view check. When checking and OC_Check_Ygqx returns
    ''' False for 费用支出_查看, the form closes right after construction, and Return skips any further
    ''' setup.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        If Check_Qx_Flag = True Then
            If OC_Check_Ygqx("费用支出_查看", True, "") = False Then
                Me.Close()
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks before closing only while the document can still be saved (BtnSave enabled and visible)
    ''' and some row has a category; amounts alone do not count. Answering No cancels the close so
    ''' the entered rows survive.
    ''' </summary>
    Private Sub frmpf_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True And BtnSave.Visible = True Then
            '如果保存按钮可用，说明这张单据还可以保存
            '判断是否有已录入的数据行
            Dim Has_Rows_Flag As New Boolean
            Has_Rows_Flag = False
            For Each row As DataGridViewRow In DGV.Rows
                If row.Cells("费用类别").Value <> "" Then
                    Has_Rows_Flag = True
                    Exit For
                End If
            Next
            If Has_Rows_Flag = True Then
                If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' F5 opens the search form only while BtnFind_dj is shown and enabled, so Lock_All also turns
    ''' off the shortcut.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, _
                           ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                If (BtnFind_dj.Visible = True) And (BtnFind_dj.Enabled = True) Then
                    Call BtnFind_dj_Click(Me, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Clear_val runs without prompting to build the empty grid and header defaults. The category
    ''' list is then filled, and cmbLB is parented to DGV and stays hidden until a category cell
    ''' becomes current.
    ''' </summary>
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Clear_val(False)

        '费用类别
        Call Fill_Fylb(cmbLB)
        DGV.Controls.Add(Me.cmbLB)
        cmbLB.Visible = False

    End Sub
    ''' <summary>
    ''' The overlay's position was computed for the earlier layout, so any scroll hides it until the
    ''' next cell change places it again.
    ''' </summary>
    Private Sub dgv_Scroll(ByVal sender As System.Object, _
                           ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV.Scroll
        cmbLB.Visible = False
    End Sub

    Private Sub dgv_ColumnWidthChanged(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DGV.ColumnWidthChanged
        cmbLB.Visible = False
    End Sub

    ''' <summary>
    ''' Places cmbLB over the current cell when it is in the 费用类别 column and focuses it; any other
    ''' column hides it. A read-only grid skips all this, so locked documents never show the
    ''' overlay.
    ''' </summary>
    Private Sub dgv_CurrentCellChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles DGV.CurrentCellChanged
        If DGV.ReadOnly = True Then Exit Sub

        ' Errors are ignored, for example CurrentCell being Nothing while the grid is rebound; the
        ' overlay then simply keeps its last state.
        Try
            If DGV.Columns(DGV.CurrentCell.ColumnIndex).Name = "费用类别" Then
                '获取单元格大小
                Dim re As New Rectangle
                ' With cutOverflow True this is the visible part of the cell in grid coordinates,
                ' matching cmbLB since DGV is its parent.
                re = DGV.GetCellDisplayRectangle(DGV.CurrentCell.ColumnIndex, _
                                                 DGV.CurrentCell.RowIndex, True)

                Dim cc As String = DGV.CurrentCell.Value.ToString

                ' Assigning Text raises cmbLB_TextChanged, which writes the same text back to the
                ' cell, so showing the overlay leaves the value unchanged.
                cmbLB.Text = DGV.CurrentCell.Value.ToString
                cmbLB.Location = New Point(re.Left, re.Top)
                cmbLB.Width = re.Width

                cmbLB.Height = re.Height
                cmbLB.Visible = True

                cmbLB.Focus()
            Else
                cmbLB.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every change in the overlay, typed or picked from the list, is copied into the current cell
    ''' at once. The grid value and cmbLB therefore stay equal until DGV_CellValidating checks the
    ''' category.
    ''' </summary>
    Private Sub cmbLB_TextChanged(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) Handles cmbLB.TextChanged
        DGV.CurrentCell.Value = cmbLB.Text
        ' The cell stays in edit mode under the overlay; its edit box takes the same text, since
        ' Mono writes the box back into the cell when the cell is left (Windows only a changed box).
        DGV.RefreshEdit()
    End Sub

    ''' <summary>
    ''' Called with a mode string after construction. 查看 locks everything. 新增 needs the entry
    ''' permission, and without it closes the form and returns False. 更改 locks everything unless the
    ''' change permission is held. Any other string leaves the form open and returns True.
    ''' Separately, the date picker is disabled without the date-change permission.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then
            DTPrq.Enabled = False
        End If

        Select Case _Work_State_str
            Case "查看"
                '不可改动
                Call Lock_All()
            Case "新增"
                If OC_Check_Ygqx("费用支出_录入", False, "") = False Then
                    MsgBox("权限不够:您没有【费用支出_录入】的权限！")
                    Me.Close()
                    Return False
                End If

            Case "更改"
                If OC_Check_Ygqx("费用支出_更改", False, "") = False Then
                    '不可改动
                    Call Lock_All()
                End If
        End Select
        Set_Window_Work_State = True
    End Function

    ''' <summary>
    ''' Hides save, search and clear and disables the header inputs and the grid. FormClosing, F5
    ''' and CurrentCellChanged all check these states, so they treat the document as fixed. The
    ''' picture list stays usable only for users holding 费用支出_更改; for them Work_db_flag is set to
    ''' True.
    ''' </summary>
    Private Sub Lock_All()
        BtnSave.Visible = False
        BtnFind_dj.Visible = False
        Btncls.Visible = False
        DTPrq.Enabled = False
        cmbjsfs.Enabled = False
        cmbdjbz.Enabled = False
        cmbjsr.Enabled = False
        txtfpdh.Enabled = False
        Optdwtype_gs.Enabled = False
        Optdwtype_gys.Enabled = False
        Optdwtype_kh.Enabled = False
        Pangys.Enabled = False
        Pankh.Enabled = False
        Panjsje.Enabled = False
        DGV.ReadOnly = True

        '禁用已上传的图片
        If OC_Check_Ygqx("费用支出_更改", False, "") = False Then
            lbdispic.Visible = False
            UC_ywdj_pic_list1.disable()
        Else
            UC_ywdj_pic_list1.Work_db_flag = True
        End If

    End Sub

    ''' <summary>
    ''' Resets the form to a new document. It rebuilds the grid with Row_Num blank rows, clears
    ''' Sou_djbh so the next save inserts, and refills the lists and defaults. With Prompt_Flag it
    ''' first asks, but only when the grid is bound and has rows; No leaves everything as it was.
    ''' </summary>
    Private Sub Clear_val(ByVal Prompt_Flag As Boolean)
        If Prompt_Flag = True Then
            If IsNothing(DGV.DataSource) = False Then
                If DGV.Rows.Count > 0 Then
                    If MessageBox.Show("您确认要将当前窗口录入的内容清空吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        Call Dgv_init(Row_Num)

        Sou_djbh = ""

        ' Shows a number from a call with False as second argument. Save_dj assigns Txtdjbh again
        ' from a call with True when a new document is saved.
        Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Fyzc, False, True)

        Call Fill_Ywdjbz(cmbdjbz)

        Call Fill_JSFS(cmbjsfs, YwDj_Type.Fyzc, False)

        Call Fill_Yggh(cmbjsr)

        DTPrq.Value = Now

        cmbdjbz.Text = ""
        txtfpdh.Text = ""


        ' DGV_CellValidating adjusts this total by differences, so it must start at the sum of the
        ' blank rows, which is zero.
        txthjje.Text = (0).ToString(LOA_Str_dj_xsd)
        txtgh.Text = OC_Curr_Gh
        txtjqbh.Text = OC_Curr_jqbh

        ' Clears both party pickers and shows all three party options again, undoing what Load_Dj
        ' hid. Checking the company option also hides the party panels through the CheckedChanged
        ' handler.
        Uc_kh1.Fill_Val(False, Nothing)
        Uc_Gys1.Fill_Val(False, Nothing)
        Optdwtype_gs.Visible = True
        Optdwtype_gys.Visible = True
        Optdwtype_kh.Visible = True
        Optdwtype_gs.Checked = True

        Call Fill_StoreName(cmbStoreName, False, True, True)

        UC_ywdj_pic_list1.cls()
        lbdispic_text()
    End Sub

    ''' <summary>
    ''' Enter in these header inputs moves to the next tab-stop control, going forward, into nested
    ''' containers and wrapping at the end.
    ''' </summary>
    Private Sub focusmove_KeyDown(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.KeyEventArgs) _
                                  Handles DTPrq.KeyDown, cmbdjbz.KeyDown, cmbjsfs.KeyDown, cmbjsr.KeyDown, txtfpdh.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Defines four columns in the DGVCOL arrays: 序号 Integer, 费用类别 String, 金额 Decimal and 摘要
    ''' String. It builds a new Dt with dgvrows blank rows numbered from 1 and binds it through
    ''' Class_Dgv. Load_Dj passes 0 so it can add stored lines first and pad afterwards.
    ''' </summary>
    Private Sub Dgv_init(ByVal dgvrows As Integer)

        ' Index of the column being defined; it ends at 3, which becomes the upper bound for the
        ' trim below.
        Dim Dgv_HRowIndex As Integer = 0
        DGVCOL_name(Dgv_HRowIndex) = "序号"
        DGVCOL_Type(Dgv_HRowIndex) = GetType(Integer)
        DGVCOL_DispFlag(Dgv_HRowIndex) = True
        DGVCOL_Sort(Dgv_HRowIndex) = ""

        Dgv_HRowIndex += 1
        DGVCOL_name(Dgv_HRowIndex) = "费用类别"
        DGVCOL_Type(Dgv_HRowIndex) = GetType(String)
        DGVCOL_DispFlag(Dgv_HRowIndex) = True
        DGVCOL_Sort(Dgv_HRowIndex) = ""

        Dgv_HRowIndex += 1
        DGVCOL_name(Dgv_HRowIndex) = "金额"
        DGVCOL_Type(Dgv_HRowIndex) = GetType(Decimal)
        DGVCOL_DispFlag(Dgv_HRowIndex) = True
        DGVCOL_Sort(Dgv_HRowIndex) = ""

        Dgv_HRowIndex += 1
        DGVCOL_name(Dgv_HRowIndex) = "摘要"
        DGVCOL_Type(Dgv_HRowIndex) = GetType(String)
        DGVCOL_DispFlag(Dgv_HRowIndex) = True
        DGVCOL_Sort(Dgv_HRowIndex) = ""


        ' Cuts the arrays to 4 entries so the loop below and Class_Dgv see only defined columns. A
        ' new column needs its own block above this trim.
        ReDim Preserve DGVCOL_name(Dgv_HRowIndex)
        ReDim Preserve DGVCOL_Type(Dgv_HRowIndex)
        ReDim Preserve DGVCOL_DispFlag(Dgv_HRowIndex)

        Dt = New DataTable
        For i As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next
        Dim dr As DataRow
        For i As Integer = 1 To dgvrows
            dr = Dt.NewRow
            dr("序号") = i
            dr("费用类别") = ""
            dr("金额") = 0
            dr("摘要") = ""
            Dt.Rows.Add(dr)
        Next
        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Me.Get_DGVCOL_Name()
        Class_Dgv.T_DGVCOL_DispFlag = Me.Get_DGVCOL_DispFlag()
        Class_Dgv.OC_Dt_To_Dgv()

        ' Grid-level ReadOnly is cleared so the column flags below decide what is editable.
        ' Sorting is then turned off on every column, keeping row order in step with 序号;
        ' Check_Save messages and Prn_Dj's bottom-up trimming rely on that order.
        DGV.ReadOnly = False

        '禁止排序:DGRV中用dgv.Columns(.....).SortMode = DataGridViewColumnSortMode.NotSortable
        For t As Integer = 0 To DGV.Columns.Count - 1
            DGV.Columns(t).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' While the document is savable, only category, amount and memo take input and 序号 stays
        ' fixed. A form locked by Lock_All gets a read-only grid, which also stops the overlay and
        ' validation.
        If BtnSave.Enabled = True And BtnSave.Visible = True Then
            '只需要更新"类别、金额和摘要"这三列
            For t As Integer = 0 To DGV.Columns.Count - 1
                Select Case DGV.Columns(t).Name
                    Case "费用类别", "金额", "摘要"
                        DGV.Columns(t).ReadOnly = False
                    Case Else
                        DGV.Columns(t).ReadOnly = True
                End Select
            Next
        Else
            DGV.ReadOnly = True
        End If

        Call Check_Qx()
    End Sub

    Private Sub Check_Qx()

    End Sub

    ''' <summary>
    ''' Reads every stored row under Djbh; each row is one expense line. Header fields come from the
    ''' first row only (Set_Val_flag). Lines are numbered from 1 in reader order, then blank rows
    ''' pad up to Row_Num, with no padding when there are already that many lines. Returns False
    ''' with a message when nothing is found or reading fails.
    ''' </summary>
    Public Function Load_Dj(ByVal Djbh As String) As Boolean
        Call Dgv_init(0)

        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select * from 费用支出")
        ' Single quotes are doubled so the number fits in the quoted literal; A'1 becomes A''1.
        SqlStr.Append(" where [单据编号]='" & Replace(Djbh, "'", "''") & "'")
        Me.Cursor = Cursors.WaitCursor

        Dim Ret_Input_Val As New _Ret_Input_Val
        Dim objKh As New Class_Kh

        Dim dr As System.Data.OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString, dr)
            ' Checked before Read so a missing number gets its own message; Finally still restores
            ' the cursor and closes the reader.
            If dr.HasRows = False Then
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Load_Dj = False
                Exit Function
            End If

            Dim Set_Val_flag As Boolean = False
            Dim i As Integer = 0
            Do While (dr.Read())
                If Set_Val_flag = False Then

                    Dim DwType As String
                    DwType = OC_DbFiledVal_Ret_StrVal(dr("单位类型"))
                    ' The stored party type picks the checked option and hides the other options,
                    ' so a loaded document's party cannot be switched. Customer and supplier
                    ' documents keep Panjsje visible; anything else is treated as company and
                    ' hides it.
                    Select Case DwType
                        Case "客户"
                            Optdwtype_kh.Checked = True
                            Uc_kh1.SetBh(dr("单位类型_单位编号"))

                            Optdwtype_gs.Visible = False
                            Optdwtype_gys.Visible = False
                            Panjsje.Visible = True
                        Case "供应商"
                            Optdwtype_gys.Checked = True
                            Uc_Gys1.SetBh(dr("单位类型_单位编号"))

                            Optdwtype_gs.Visible = False
                            Optdwtype_kh.Visible = False
                            Panjsje.Visible = True
                        Case Else
                            '为公司
                            Optdwtype_gs.Checked = True


                            Optdwtype_kh.Visible = False
                            Optdwtype_gys.Visible = False
                            Panjsje.Visible = False
                    End Select

                    ' Setting Sou_djbh makes Save_dj replace this document instead of adding a new
                    ' one.
                    Txtdjbh.Text = dr("单据编号")
                    Sou_djbh = Txtdjbh.Text

                    txtgh.Text = dr("制单人")
                    cmbjsr.Text = dr("经手人")
                    txtjqbh.Text = dr("机器编号")
                    cmbStoreName.Text = dr("门店名称")
                    cmbdjbz.Text = dr("单据备注")

                    DTPrq.Value = dr("日期")
                    cmbjsfs.Text = dr("结算方式")
                    txtfpdh.Text = dr("发票单号")


                    ' Setting these boxes raises txthjje_TextChanged, which recomputes txtyfzk.
                    ' Writing the stored payable last makes the stored value win over that
                    ' recomputation.
                    txthjje.Text = CDec(dr("合计金额")).ToString(LOA_Str_dj_xsd)
                    txtyfje.Text = OC_DbFiledVal_Ret_DecimalVal(dr("已付款")).ToString(LOA_Str_dj_xsd)
                    txtqlje.Text = OC_DbFiledVal_Ret_DecimalVal(dr("去零")).ToString(LOA_Str_dj_xsd)
                    txtyfzk.Text = OC_DbFiledVal_Ret_DecimalVal(dr("应付款")).ToString(LOA_Str_dj_xsd)

                    Set_Val_flag = True
                End If

                ' i counts stored lines so the padding loop continues numbering from i + 1.
                Dim Dr_dgv As DataRow = Dt.NewRow
                i += 1
                Dr_dgv("序号") = i
                Dr_dgv("费用类别") = dr("费用类别")
                Dr_dgv("金额") = dr("金额")
                Dr_dgv("摘要") = dr("摘要")

                Dt.Rows.Add(Dr_dgv)
            Loop

            ' With 3 stored lines and Row_Num 50, rows 4 to 50 are added blank. 金额 receives the
            ' formatted zero text, which the Decimal column converts on assignment.
            For i = i + 1 To Row_Num
                Dim Dr_dgv As DataRow = Dt.NewRow
                Dr_dgv("序号") = i
                Dr_dgv("费用类别") = ""
                Dr_dgv("金额") = 0.ToString(LOA_Str_dj_xsd)
                Dr_dgv("摘要") = ""
                Dt.Rows.Add(Dr_dgv)
            Next i

            DGV.DataSource = Dt

            ' Clear is hidden for a loaded document, so Clear_val(True) cannot be reached from
            ' this form while it is shown.
            Btncls.Visible = False

            ' Pictures are loaded for the requested number, then bound to the number now shown in
            ' Txtdjbh.
            Call ywdj_pic.ywdj_pic.load_ywdj_pic(YwDj_Type.Fyzc, Djbh, UC_ywdj_pic_list1)
            Call ywdj_pic.ywdj_pic.set_djbh(Txtdjbh.Text, UC_ywdj_pic_list1)
            Call lbdispic_text()

            Load_Dj = True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Load_Dj = False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(dr) = False Then
                dr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs as a cell is left, and e.Cancel keeps the user in the cell. A category must exist in
    ''' cmbLB's list or be added on the spot. An amount must be numeric and not above OC_Max_Val,
    ''' and it updates the running total. A memo is stored as typed.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly = True Then Exit Sub

        Dim Changed_ColName As String
        Changed_ColName = DGV.Columns(e.ColumnIndex).Name.ToString

        Select Case Changed_ColName
            Case "费用类别"
                ' An empty category is accepted. A non-empty one missing from cmbLB jumps to
                ' Add_fylb. Otherwise the cell takes cmbLB.Text, which cmbLB_TextChanged has
                ' already kept equal.
                If DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                    If Check_CMB_samp_strval(cmbLB, DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = False Then
                        GoTo Add_fylb
                    End If
                End If
                DGV.CurrentCell.Value = cmbLB.Text
                Exit Sub

' No clears the overlay, which also clears the cell through cmbLB_TextChanged, and cancels. Yes
' opens Set_Lb for 费用 and refills cmbLB; if the value is still not listed, the edit is cancelled
' the same way.
Add_fylb:
                If MessageBox.Show("您录入的费用类别不存在，是否需要新增加这个类别？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    cmbLB.Text = ""
                    e.Cancel = True
                    Exit Sub
                Else
                    Call Set_Lb("费用")
                    Call Fill_Fylb(cmbLB)
                    If Check_CMB_samp_strval(cmbLB, DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = False Then
                        cmbLB.Text = ""
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Exit Sub

            Case "金额"
                Dim Dec_val As Decimal
                Try
                    Dim Old_DeC As Decimal = 0
                    ' Empty input counts as zero; non-numeric input is refused with a message.
                    If e.FormattedValue.ToString = "" Then
                        Dec_val = 0
                    Else
                        If IsNumeric(e.FormattedValue.ToString) = False Then
                            e.Cancel = True
                            MsgBox("要求录入数字！", MsgBoxStyle.Information)
                            Exit Sub
                        Else
                            Dec_val = CDec(e.FormattedValue.ToString)
                        End If
                    End If

                    If Dec_val > OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' The total is adjusted by the difference instead of being summed again. With
                    ' total 150, old cell 50 and new 80, it becomes 150 - 50 + 80 = 180. The old
                    ' value must be read before the next line overwrites the cell.
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("金额").Value) Then
                        Old_DeC = CDec(DGV.Rows(e.RowIndex).Cells("金额").Value)
                    End If
                    DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Dec_val
                    txthjje.Text = (CDec(txthjje.Text) - Old_DeC + Dec_val).ToString(LOA_Str_dj_xsd)
                Catch ex As Exception
                    ' Any conversion error here, including in the total box, refuses the entry
                    ' with the same message.
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                End Try

            Case "摘要"
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
        End Select
    End Sub

    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncls.Click
        Call Clear_val(True)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Call Me.Prn_Dj()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Try
            If BtnSave.Enabled = False Then Exit Sub

            ' Disabled during Save_dj so a second click cannot start another save; Finally
            ' re-enables it in every case. Exceptions are discarded here.
            BtnSave.Enabled = False

            Dim Save_djbh As String

            ' A non-empty number means the save committed, so the form is cleared for the next
            ' document.
            Save_djbh = Me.Save_dj()
            If Save_djbh <> "" Then
                BtnSave.Enabled = True
                Clear_val(False)
            End If

        Catch ex As Exception

        Finally
            BtnSave.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Scans every grid row. A non-zero amount without a category stops with that row's 序号 in the
    ''' message, and at least one non-zero amount is required. Settlement method, the chosen
    ''' customer or supplier and the store must then be set. Rows with a category but zero amount
    ''' pass and are later skipped by Save_dj.
    ''' </summary>
    Private Function Check_Save() As Boolean
        Dim cR_TRUE As Boolean = False

        For Each RW As DataGridViewRow In Me.DGV.Rows
            If (RW.Cells("金额").Value <> 0) And (RW.Cells("费用类别").Value = "") Then
                MessageBox.Show("第 " & RW.Cells("序号").Value.ToString & " 行的类别没有录入！")
                Return False
            End If
            If RW.Cells("金额").Value <> 0 Then cR_TRUE = True
        Next

        If cR_TRUE = False Then
            MsgBox("您还没有录入费用项目，不能保存！")
            Return False
        End If

        If cmbjsfs.Text = "" Then
            MessageBox.Show("您还没有选择结算方式！")
            cmbjsfs.Focus()
            Return False
        End If

        If Optdwtype_kh.Checked = True Then
            If Uc_kh1.Check_kh_Exist() = False Then
                MessageBox.Show("您还没有选择客户！")
                Uc_kh1.Focus()
                Return False
            End If
        End If

        If Optdwtype_gys.Checked = True Then
            If Uc_Gys1.Check_gys_Exist() = False Then
                MessageBox.Show("您还没有选择供应商！")
                Uc_Gys1.Focus()
                Return False
            End If
        End If

        If cmbStoreName.Text = "" Then
            MessageBox.Show("您还没有选择门店！")
            cmbStoreName.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns the saved number, or empty when a check, a confirmation or any write fails. END_QCJZ
    ''' and Check_JZ_Date for the chosen date must both pass after Check_Save. All writes run in one
    ''' CNmain transaction; GoTo ErrRtn and the Catch both roll it back.
    ''' </summary>
    Private Function Save_dj() As String
        If Check_Save() = False Then Return ""
        If END_QCJZ(False) = False Then Return ""
        If Check_JZ_Date(DTPrq.Value) = False Then Return ""

        Dim DJ_Type As String = YwDj_Type.Fyzc

        ' The prompt differs for replacing a loaded document and adding a new one; No returns
        ' empty before any write.
        If Sou_djbh <> "" Then
            If MessageBox.Show("您确认要保存吗？", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Return ""
            End If
        Else
            If MessageBox.Show("您确认要增加吗？", "增加", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Return ""
            End If
        End If

        DJ_Type = YwDj_Type.Fyzc
        Me.Cursor = Cursors.WaitCursor

        Dim SP_Class As New Class_SP
        Dim Dr As System.Data.OleDb.OleDbDataReader = Nothing '用于SQL查询的DR
        Dim objKh As New Class_Kh
        Dim DJMXArr As Mdl_金额_收款单_付款单._DJStruct_FYZCD()

        CNmain.BeginTransaction()

        Try
            ' A replaced document keeps its number. Its old rows are deleted inside the
            ' transaction, so a later failure undoes the deletion too.
            If Sou_djbh <> "" Then
                Txtdjbh.Text = Sou_djbh
                '删除原来的单据记录
                If Mdl_金额_收款单_付款单.FYZCD_DEL(Txtdjbh.Text) = False Then
                    GoTo ErrRtn
                End If

            Else
                ' A new document draws its number here with True as second argument; an empty
                ' result aborts.
                Txtdjbh.Text = GetORSet_New_Djbh(DJ_Type, True, True)
            End If

            If Txtdjbh.Text = "" Then
                GoTo ErrRtn
            End If
            ' Starts empty and grows one element per saved row; DJMX_indexVal is the last filled
            ' index, and -1 means none.
            ReDim DJMXArr(-1)
            Dim DJMX_indexVal As Integer = -1
            For i As Integer = 0 To DGV.Rows.Count - 1
                ' Only rows with both a category and a non-zero amount are saved. Every element
                ' repeats all header fields, so each stored line carries the header, which is why
                ' Load_Dj can take it from the first row.
                If (DGV.Rows(i).Cells("费用类别").Value <> "") And _
                    (DGV.Rows(i).Cells("金额").Value <> 0) Then

                    DJMX_indexVal += 1
                    ReDim Preserve DJMXArr(DJMX_indexVal)

                    If Optdwtype_kh.Checked = True Then
                        DJMXArr(DJMX_indexVal).DwType = "客户"
                        DJMXArr(DJMX_indexVal).DwType_Dwbh = Uc_kh1.GetBh
                    End If
                    If Optdwtype_gys.Checked = True Then
                        DJMXArr(DJMX_indexVal).DwType = "供应商"
                        DJMXArr(DJMX_indexVal).DwType_Dwbh = Uc_Gys1.GetBh
                    End If
                    If Optdwtype_gs.Checked = True Then
                        DJMXArr(DJMX_indexVal).DwType = "公司"
                        DJMXArr(DJMX_indexVal).DwType_Dwbh = ""
                    End If

                    ' A non-numeric box gives zero, except payable, which falls back to the total.
                    DJMXArr(DJMX_indexVal).hjje = 0
                    If IsNumeric(txthjje.Text) Then
                        DJMXArr(DJMX_indexVal).hjje = CDec(txthjje.Text)
                    End If

                    DJMXArr(DJMX_indexVal).Fkje = 0
                    If IsNumeric(txtyfje.Text) Then
                        DJMXArr(DJMX_indexVal).Fkje = CDec(txtyfje.Text)
                    End If

                    DJMXArr(DJMX_indexVal).Qlje = 0
                    If IsNumeric(txtqlje.Text) Then
                        DJMXArr(DJMX_indexVal).Qlje = CDec(txtqlje.Text)
                    End If

                    DJMXArr(DJMX_indexVal).YFkje = DJMXArr(DJMX_indexVal).hjje
                    If IsNumeric(txtyfzk.Text) Then
                        DJMXArr(DJMX_indexVal).YFkje = CDec(txtyfzk.Text)
                    End If

                    ' A company payment counts as fully paid whatever the boxes show: total 300 is
                    ' stored with paid 300 and rounding and payable 0.
                    If Optdwtype_gs.Checked = True Then
                        DJMXArr(DJMX_indexVal).Fkje = DJMXArr(DJMX_indexVal).hjje
                        DJMXArr(DJMX_indexVal).Qlje = 0
                        DJMXArr(DJMX_indexVal).YFkje = 0
                    End If
                    DJMXArr(DJMX_indexVal).djbh = Txtdjbh.Text
                    DJMXArr(DJMX_indexVal).djbz = cmbdjbz.Text
                    DJMXArr(DJMX_indexVal).zdr = txtgh.Text
                    DJMXArr(DJMX_indexVal).StoreName = cmbStoreName.Text
                    DJMXArr(DJMX_indexVal).jsfs = cmbjsfs.Text
                    DJMXArr(DJMX_indexVal).jsr = cmbjsr.Text
                    DJMXArr(DJMX_indexVal).rq = DTPrq.Value
                    DJMXArr(DJMX_indexVal).fpdh = txtfpdh.Text
                    DJMXArr(DJMX_indexVal).zclb = DGV.Rows(i).Cells("费用类别").Value
                    DJMXArr(DJMX_indexVal).je = DGV.Rows(i).Cells("金额").Value
                    DJMXArr(DJMX_indexVal).bz = DGV.Rows(i).Cells("摘要").Value.ToString
                    ' Machine number is taken from OC_Curr_jqbh at save time, not from txtjqbh, so
                    ' a replaced document gets the current machine's number.
                    DJMXArr(DJMX_indexVal).Jqbh = OC_Curr_jqbh
                End If
            Next

            If DJMX_indexVal = -1 Then
                MessageBox.Show("没有记录需要保存！")
                GoTo ErrRtn
            End If

            ' Lines are added first, then pictures saved under the same number; both must succeed
            ' before Commit.
            If Mdl_金额_收款单_付款单.FYZCD_Add(DJMXArr, True) = False Then
                GoTo ErrRtn
            End If

            If ywdj_pic.ywdj_pic.ywdj_save(YwDj_Type.Fyzc, Txtdjbh.Text, UC_ywdj_pic_list1) = False Then
                GoTo ErrRtn
            End If

            CNmain.Commit()
            Me.Cursor = Cursors.Default
            ' Printing here reads the form fields, which still hold this document because
            ' BtnSave_Click calls Clear_val only after Save_dj returns.
            MsgBox("保存操作完成！" & vbCrLf & vbCrLf & "单据编号:" & DJMXArr(0).djbh)
            If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call Me.Prn_Dj()
            End If

            Save_dj = Txtdjbh.Text
            Exit Function
        Catch ex As Exception
            Me.Cursor = Cursors.Default

            CNmain.Rollback()
            MsgBox("单据保存失败！" & vbCrLf & vbCrLf & ex.Message _
                   , MsgBoxStyle.Critical)
            Save_dj = ""
            Exit Function
        Finally
            If IsNothing(Dr) = False Then
                Dr.Close()
            End If
        End Try
    ' Reached by GoTo from inside Try after its Finally has run. It rolls back and returns empty,
    ' so BtnSave_Click keeps the form filled.
    ErrRtn:
        CNmain.Rollback()
        If IsNothing(Dr) = False Then
            Dr.Close()
        End If
        Me.Cursor = Cursors.Default
        Return ""
    End Function
    ''' <summary>
    ''' Builds a DataSet of three tables for a FastReport report: 公司信息, 单据汇总 holding one set of
    ''' header fields, and 明细记录 from the grid. With _Edit_Flag it opens _FrxFilename in the
    ''' designer. Otherwise it prints to _PrinterName, or asks frmprndj for layout, printer, copies
    ''' and preview when that is empty. Refill_Rows then pads the grid back to Row_Num rows.
    ''' </summary>
    Public Overloads Sub Prn_Dj(Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Dim Ls_Ds As New DataSet '用于打印的Dataset

        Try
            ' Hidden because rows under it are about to be removed.
            cmbLB.Visible = False  '费用类别

            Dim Dt_Gsxx As New DataTable  '公司信息
            Dt_Gsxx.TableName = "公司信息"
            Ls_Ds.Tables.Add(Dt_Gsxx)

            Dim Dt_dj As New DataTable  '单据汇总
            Dt_dj.TableName = "单据汇总"
            Ls_Ds.Tables.Add(Dt_dj)

            Dim Dt_Mx As New DataTable  '明细表
            Dt_Mx.TableName = "明细记录"
            Ls_Ds.Tables.Add(Dt_Mx)

            Prn_Fill_Gsxx(Dt_Gsxx)
            Dt_Add_ColAndVal_Str(Dt_dj, "单据编号", Txtdjbh.Text)
            Dim DwType As String = ""
            Dim Dwbh As String = ""
            Dim Dwmc As String = ""
            If Optdwtype_gs.Checked = True Then
                DwType = "公司"
                Dwbh = ""
                Dwmc = ""
            End If
            If Optdwtype_gys.Checked = True Then
                DwType = "供应商"
                Dwbh = Uc_Gys1.GetBh
                Dwmc = Uc_Gys1.Getmc
            End If
            If Optdwtype_kh.Checked = True Then
                DwType = "客户"
                Dwbh = Uc_kh1.GetBh
                Dwmc = Uc_kh1.Getmc
            End If

            Dt_Add_ColAndVal_Str(Dt_dj, "单位类型", DwType)
            Dt_Add_ColAndVal_Str(Dt_dj, "单位编号", Dwbh)
            Dt_Add_ColAndVal_Str(Dt_dj, "单位名称", Dwmc)

            Dt_Add_ColAndVal_Str(Dt_dj, "制单工号", txtgh.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "经手人", cmbjsr.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "门店名称", cmbStoreName.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "机器编号", txtjqbh.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "制单日期", DTPrq.Value.ToString(OC_format_Date))
            Dt_Add_ColAndVal_Str(Dt_dj, "发票单号", txtfpdh.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "结算方式", cmbjsfs.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "合计金额", txthjje.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "已付金额", txtyfje.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "去零金额", txtqlje.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "应付金额", txtyfzk.Text)
            Dt_Add_ColAndVal_Str(Dt_dj, "合计金额大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(txthjje.Text)))
            Dt_Add_ColAndVal_Str(Dt_dj, "单据备注", cmbdjbz.Text)


            ' Removes trailing rows without a category, walking up from the last row and stopping
            ' at the first filled one. Blank rows between filled lines stay and print. Row 0 is
            ' never removed, so an empty grid still prints one row.
            For i As Integer = DGV.Rows.Count - 1 To 1 Step -1
                If DGV.Rows(i).Cells("费用类别").Value.ToString = "" Then
                    DGV.Rows.RemoveAt(i)
                Else
                    Exit For
                End If
            Next

            Prn_Fill_Dgv_To_DataTable(Dt_Mx, DGV, True, True)

            Using reportl As New FastReport.Report()
            reportl.RegisterData(Ls_Ds)
            reportl.PrintSettings.ShowDialog = False
            If _Edit_Flag = True Then
                reportl.Load(_FrxFilename)
                reportl.Design()
            Else
                reportl.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_fyzc)
                reportl.PrintSettings.ShowDialog = False
                If _PrinterName = "" Then
                    ' Cancelling frmprndj skips printing and goes straight to Refill_Rows. Preview
                    ' shows the report and also skips Print.
                    Using prndj As New frmprndj(DGV, LOC_Str_PrnFile_fyzc, YwDj_Type.Fyzc)
                    If prndj.ShowDialog <> Windows.Forms.DialogResult.OK Then
                        GoTo Refill_Rows
                    End If

                    ' The layout chosen in frmprndj replaces the default loaded above.
                    reportl.Load(Application.StartupPath & "\" & prndj.cmbprnfilename.Text)
                    reportl.PrintSettings.Printer = prndj.CmbPrinter.Text
                    reportl.PrintSettings.Copies = Convert.ToInt32(prndj.NUDcopierNum.Value)

                    If prndj.Pre_Flag = True Then
                        reportl.Show(True)
                        GoTo Refill_Rows
                    End If
                    End Using
                Else
                    reportl.PrintSettings.Printer = _PrinterName
                End If
                reportl.Print()
            End If
            End Using

' Appends blank rows numbered after those left: with 5 rows remaining and Row_Num 50, rows 6 to 50
' are added. Dt is pointed at the bound table so these rows reach the grid.
Refill_Rows:
            Dt = New DataTable
            Dt = DGV.DataSource
            Dim Dt_RowCount As Integer = Dt.Rows.Count
            For i As Integer = Dt_RowCount To Row_Num - 1
                Dim dr As DataRow = Dt.NewRow
                dr("序号") = i + 1
                dr("费用类别") = ""
                dr("金额") = 0
                dr("摘要") = ""
                Dt.Rows.Add(dr)
            Next i
            DGV.DataSource = Dt

        Catch ex As Exception
            MessageBox.Show("打印失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub BtnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind_dj.Click
        ' Static keeps the search form between clicks, so only one stays open; a disposed one is
        ' replaced by a new instance.
        Static Cfrms As frmfyzc_find

        If (Cfrms Is Nothing) = False AndAlso _
           (Cfrms.IsDisposed = False) Then
            Exit Sub
        End If
        Cfrms = New frmfyzc_find
        Cfrms.Show()
    End Sub

    ''' <summary>
    ''' Opens the column menu at the mouse position. frmDgvMenu receives the name and display-flag
    ''' arrays themselves rather than copies.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim m_fMenu_Dgv As frmDgvMenu = New frmDgvMenu(Me, DGV, "", DGVCOL_name, Me.Get_DGVCOL_DispFlag)
        m_fMenu_Dgv.Left = MousePosition.X
        m_fMenu_Dgv.Top = MousePosition.Y
        m_fMenu_Dgv.ShowDialog()
        m_fMenu_Dgv.Dispose()

        Call Check_Qx()
    End Sub

    Private Sub BtnLB_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles BtnLB.Click
        '费用类别
        Call Set_Lb("费用")
        ' Refills the overlay after Set_Lb so validation sees the edited 费用 categories.
        Call Fill_Fylb(cmbLB)
    End Sub

    ''' <summary>
    ''' Shared by all three options. Company hides the customer, supplier and payment panels.
    ''' Supplier or customer shows its own picker plus Panjsje. Pangys is moved onto Pankh's
    ''' position so both pickers use one spot.
    ''' </summary>
    Private Sub Optdwtype_kh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdwtype_kh.CheckedChanged, Optdwtype_gs.CheckedChanged, Optdwtype_gys.CheckedChanged
        Pangys.Location = Pankh.Location
        If Optdwtype_gs.Checked = True Then
            Pankh.Visible = False
            Pangys.Visible = False
            Panjsje.Visible = False
        End If

        If Optdwtype_gys.Checked = True Then
            Pangys.Visible = True
            Pankh.Visible = False
            Panjsje.Visible = True
        End If

        If Optdwtype_kh.Checked = True Then
            Pankh.Visible = True
            Pangys.Visible = False
            Panjsje.Visible = True
        End If

    End Sub

    Private Sub Re_Cmp_JE()
        Dim Dec_hjje As Decimal = 0
        If IsNumeric(txthjje.Text) Then
            Dec_hjje = CDec(txthjje.Text)
        End If
        Dim Dec_yfje As Decimal = 0
        If IsNumeric(txtyfje.Text) Then
            Dec_yfje = CDec(txtyfje.Text)
        End If
        Dim Dec_qlje As Decimal = 0
        If IsNumeric(txtqlje.Text) Then
            Dec_qlje = CDec(txtqlje.Text)
        End If

        ' Payable is total minus paid minus rounding, with non-numeric boxes counting as zero: 500
        ' - 300 - 0.5 gives 199.5, formatted with LOA_Str_dj_xsd.
        Dim Dec_yfzk As Decimal = Dec_hjje - Dec_yfje - Dec_qlje

        txtyfzk.Text = Dec_yfzk.ToString(LOA_Str_dj_xsd)

    End Sub

    ''' <summary>
    ''' txtyfzk itself is not watched, so writing it from Re_Cmp_JE cannot loop back here.
    ''' </summary>
    Private Sub txthjje_TextChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles _
                                    txthjje.TextChanged, txtyfje.TextChanged, txtqlje.TextChanged
        Call Re_Cmp_JE()
    End Sub

    ''' <summary>
    ''' Toggles the picture list and updates the link caption to match.
    ''' </summary>
    Private Sub lbdispic_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbdispic.LinkClicked
        UC_ywdj_pic_list1.Visible = Not UC_ywdj_pic_list1.Visible
        Call lbdispic_text()
    End Sub
    Private Sub lbdispic_text()
        If UC_ywdj_pic_list1.Visible = True Then
            lbdispic.Text = "点击隐藏单据图片 ▲"
        Else
            lbdispic.Text = "点击添加单据图片 ▼"
        End If
    End Sub


End Class
