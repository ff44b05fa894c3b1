' Runs an entry form for 其它收入 (other income) documents, with header fields for unit type,
' settlement method, handler, store, date and totals, and a grid of income lines whose 收入类别 cell
' is edited through a ComboBox laid over it. Clear_val and Dgv_init build a blank grid padded to
' Row_Num rows. Load_Dj refills the form from one stored document, and Save_dj writes the filled
' lines in one transaction, first deleting the old lines when Sou_djbh holds a loaded number.
' DGV_CellValidating keeps the running total in txthjje, and changes to the totals drive
' Re_Cmp_JE. Set_Window_Work_State selects view, new or change mode, and Prn_Dj hands the form's
' data to FastReport. Option Compare Text makes the = and <> string tests and Select Case matches
' in this file compare text without regard to case.
Option Compare Text
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.Fastreport_Prn
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.ywdj_pic

Public Class frmqtsr

    ''' <summary>
    ''' Count of grid rows the table is padded to, so there are always empty lines to type into.
    ''' Clear_val, Load_Dj and Prn_Dj all pad up to this number.
    ''' </summary>
    Dim Row_Num As Integer = 50
    ''' <summary>
    ''' Overlay editor for the 收入类别 column. It is added to DGV's own Controls, so cell rectangles
    ''' from the grid can be used as its location directly.
    ''' </summary>
    Private WithEvents cmbLB As New ComboBox
    ''' <summary>
    ''' Number of the document loaded by Load_Dj, or empty for a new one. Save_dj uses it to choose
    ''' between deleting and rewriting that number and asking for a new number.
    ''' </summary>
    Public Sou_djbh As String = ""
    ''' <summary>
    ''' Sized 0 to 100 only as scratch space. Dgv_init fills the first four entries and shrinks the
    ''' name, type and display-flag arrays to exactly those four.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String
    ''' <summary>
    ''' Helper that binds Dt to DGV in Dgv_init, using the column names and display flags given by
    ''' the two properties below.
    ''' </summary>
    Dim Class_Dgv As New Class_SQLRD_DT_DGV

    Dim SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' Table behind the grid. Dgv_init replaces it, and Prn_Dj reassigns it to the grid's current
    ''' DataSource before padding.
    ''' </summary>
    Dim Dt As New DataTable

    ''' <summary>
    ''' When Check_Qx_Flag is True and the view check fails, the form closes right away. Callers
    ''' that pass False skip this check and rely on Set_Window_Work_State.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        If Check_Qx_Flag = True Then
            If Not OC_Check_Ygqx("其它收入_查看", True, "") Then
                Me.Close()
                Exit Sub
            End If
        Else

        End If

    End Sub
    ''' <summary>
    ''' Returns the field array itself, not a copy, so Class_Dgv and frmDgvMenu see the same array
    ''' that Dgv_init filled.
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
    ''' Asks before closing only while the save button is usable, which means in an editable state.
    ''' A grid with any non-empty 收入类别 cell counts as unsaved input, and answering No cancels the
    ''' close.
    ''' </summary>
    Private Sub frmpf_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled And BtnSave.Visible Then
            Dim Ifsaverow_Flag As Boolean = False
            For Each Row As DataGridViewRow In DGV.Rows
                If Row.Cells("收入类别").Value <> "" Then
                    Ifsaverow_Flag = True
                    Exit For
                End If
            Next
            If Ifsaverow_Flag = True Then
                If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                Else

                End If
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' F5 opens the find form, but only when the find button is shown and enabled, so a form locked
    ''' by Lock_All ignores it.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                If BtnFind_dj.Visible And BtnFind_dj.Enabled Then
                    BtnFind_dj_Click(Me, Nothing)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Clear_val(False) builds the 50-row grid without a prompt. The category list is filled before
    ''' the overlay is placed inside the grid and hidden until a 收入类别 cell becomes current.
    ''' </summary>
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Clear_val(False)
        Fill_Srlb(cmbLB)
        DGV.Controls.Add(cmbLB)
        cmbLB.Visible = False
    End Sub


    ''' <summary>
    ''' The overlay has a fixed position, so after a scroll it would sit over the wrong cell. It is
    ''' hidden until the current cell changes again.
    ''' </summary>
    Private Sub dgv_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV.Scroll
        cmbLB.Visible = False
    End Sub

    Private Sub dgv_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DGV.ColumnWidthChanged
        cmbLB.Visible = False
    End Sub

    ''' <summary>
    ''' A read-only grid never shows the overlay, so locked or loaded-for-view documents cannot be
    ''' edited through it.
    ''' </summary>
    Private Sub dgv_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.CurrentCellChanged
        If DGV.ReadOnly = True Then Exit Sub

        ' Any failure here is swallowed, for example when CurrentCell is Nothing while the grid is
        ' being rebuilt.
        Try
            If DGV.Columns(DGV.CurrentCell.ColumnIndex).Name = "收入类别" Then
                ' The rectangle is in grid client coordinates, which match the overlay's
                ' coordinates because the overlay is a child of DGV.
                Dim CellRct As Drawing.Rectangle = DGV.GetCellDisplayRectangle(DGV.CurrentCell.ColumnIndex, DGV.CurrentCell.RowIndex, True)
                Dim strval As String = DGV.CurrentCell.Value.ToString
                ' Setting the combo text raises cmbLB_TextChanged, which writes the same text back
                ' into the cell, so the cell and overlay start out equal.
                cmbLB.Text = DGV.CurrentCell.Value.ToString
                cmbLB.Location = New Point(CellRct.Left, CellRct.Top)
                cmbLB.Width = CellRct.Width
                cmbLB.Height = CellRct.Height
                cmbLB.Visible = True
                cmbLB.Focus()

            Else
                cmbLB.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub cmbLB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLB.TextChanged
        ' Every keystroke or selection in the overlay is copied into the cell at once, so
        ' DGV_CellValidating checks the cell's value rather than e.FormattedValue.
        DGV.CurrentCell.Value = cmbLB.Text
        ' The cell stays in edit mode under the overlay; its edit box takes the same text, since
        ' Mono writes the box back into the cell when the cell is left (Windows only a changed box).
        DGV.RefreshEdit()
    End Sub
    ''' <summary>
    ''' The date picker is disabled in every mode when the date-change check fails. 查看 always locks.
    ''' 新增 without entry rights closes the form and returns False. 更改 without change rights falls
    ''' back to a locked view. Any other string only applies the date check and returns True.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then DTPrq.Enabled = False

        Select Case _Work_State_str
            Case "查看"
                Lock_All()
            Case "新增"
                If OC_Check_Ygqx("其它收入_录入", False, "") = False Then
                    MsgBox("权限不够:您没有【其它收入_录入】的权限！")
                    Me.Close()
                    Return False
                Else
                End If
            Case "更改"

                If OC_Check_Ygqx("其它收入_更改", False, "") = False Then
                    Lock_All()
                End If
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Hiding BtnSave also affects later code, because FormClosing and Dgv_init test
    ''' BtnSave.Enabled And Visible. After a lock, any rebuild of the grid stays read-only and
    ''' closing never asks for confirmation.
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

        ' The picture list stays usable on a locked form only for users who pass the change check.
        ' For them Work_db_flag is set instead of disabling the list.
        If OC_Check_Ygqx("其它收入_更改", False, "") = False Then
            lbdispic.Visible = False
            UC_ywdj_pic_list1.disable()
        Else
            UC_ywdj_pic_list1.Work_db_flag = True
        End If
    End Sub

    ''' <summary>
    ''' With Prompt_Flag, the user is asked only if the grid is bound and has rows. Without it, for
    ''' example after a save or on first load, the form is reset silently.
    ''' </summary>
    Private Sub Clear_val(ByVal Prompt_Flag As Boolean)

        If Prompt_Flag Then
            If Not IsNothing(DGV.DataSource) Then
                If DGV.Rows.Count > 0 Then
                    If MessageBox.Show("您确认要将当前窗口录入的内容清空吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        Dgv_init(Row_Num)

        ' Clearing Sou_djbh makes the next save create a new document instead of overwriting the
        ' last one loaded.
        Sou_djbh = ""
        Txtdjbh.Text = MyDJBH.GetORSet_New_Djbh(YwDj_Type.Qtsr, False, True)

        Fill_Ywdjbz(cmbdjbz)
        Fill_JSFS(cmbjsfs, YwDj_Type.Qtsr, False)
        Fill_Yggh(cmbjsr)

        DTPrq.Value = Now
        cmbdjbz.Text = ""
        txtfpdh.Text = ""

        ' Each total is set to zero in the document number format. Each of the first three
        ' assignments raises Re_Cmp_JE, and txtyszk is then set to zero as well.
        txthjje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtysje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtqlje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtyszk.Text = 0.ToString(LOA_Str_dj_xsd)

        txtgh.Text = OC_Curr_Gh
        txtjqbh.Text = OC_Curr_jqbh

        Uc_kh1.Fill_Val(False, Nothing)
        Uc_Gys1.Fill_Val(False, Nothing)

        Fill_StoreName(cmbStoreName, False, True, True)

        Optdwtype_gs.Visible = True
        Optdwtype_gys.Visible = True
        Optdwtype_kh.Visible = True
        ' Company is the default unit type. The three radio buttons are shown again because
        ' Load_Dj hides the two that were not chosen.
        Optdwtype_gs.Checked = True

        UC_ywdj_pic_list1.cls()
        lbdispic_text()

    End Sub


    ''' <summary>
    ''' Enter moves to the next tab stop, wrapping at the end, for the header fields listed in
    ''' Handles.
    ''' </summary>
    Private Sub focusmove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbdjbz.KeyDown, cmbjsr.KeyDown, DTPrq.KeyDown, txtfpdh.KeyDown, cmbjsfs.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Defines the four grid columns (序号, 收入类别, 金额, 摘要) and builds a table with dgvrows blank lines
    ''' numbered from 1. For example, dgvrows = 50 gives 序号 1 to 50, and dgvrows = 0 gives an empty
    ''' table with only the columns.
    ''' </summary>
    Private Sub Dgv_init(ByVal dgvrows As Integer)
        Dim J As Integer = 0
        DGVCOL_name(J) = "序号"
        DGVCOL_Type(J) = GetType(System.Int32)
        DGVCOL_DispFlag(J) = True
        DGVCOL_Sort(J) = ""


        J = J + 1
        DGVCOL_name(J) = "收入类别"
        DGVCOL_Type(J) = GetType(System.String)
        DGVCOL_DispFlag(J) = True
        DGVCOL_Sort(J) = ""

        J = J + 1
        DGVCOL_name(J) = "金额"
        DGVCOL_Type(J) = GetType(System.Decimal)
        DGVCOL_DispFlag(J) = True
        DGVCOL_Sort(J) = ""

        J = J + 1
        DGVCOL_name(J) = "摘要"
        DGVCOL_Type(J) = GetType(System.String)
        DGVCOL_DispFlag(J) = True
        DGVCOL_Sort(J) = ""

        ' J is 3 here, so these arrays shrink to four entries and the column loop below adds
        ' exactly four columns. DGVCOL_Sort keeps its original size.
        ReDim Preserve DGVCOL_name(J)
        ReDim Preserve DGVCOL_Type(J)
        ReDim Preserve DGVCOL_DispFlag(J)

        Dt = New DataTable
        For I As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(I), DGVCOL_Type(I))
        Next

        Dim NewRec As DataRow

        Dim To_Row_Index As Integer = 1
        For I As Integer = To_Row_Index To dgvrows
            NewRec = Dt.NewRow
            NewRec("序号") = I
            NewRec("收入类别") = ""
            NewRec("金额") = 0
            NewRec("摘要") = ""

            Dt.Rows.Add(NewRec)
        Next


        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        DGV.ReadOnly = False

        ' Header-click sorting is turned off so the rows keep their 序号 order. Prn_Dj relies on
        ' that order when it trims empty rows from the bottom.
        For i As Integer = 0 To DGV.Columns.Count - 1
            DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Only the three data columns become editable, and only while saving is possible. 序号 and
        ' any other columns stay read-only. Otherwise the whole grid is read-only.
        If BtnSave.Enabled And BtnSave.Visible Then
            For i As Integer = 0 To DGV.Columns.Count - 1
                Dim COL_name As String = DGV.Columns(i).Name
                Dim tmp_int As Integer
                Select Case COL_name
                    Case "收入类别", "金额", "摘要"
                        tmp_int = 1
                    Case Else
                        tmp_int = 0
                End Select
                If tmp_int = 1 Then
                    DGV.Columns(i).ReadOnly = False
                Else
                    DGV.Columns(i).ReadOnly = True
                End If
            Next
        Else
            DGV.ReadOnly = True
        End If

        Check_Qx()
    End Sub
    Private Sub Check_Qx()

    End Sub
    ''' <summary>
    ''' Dgv_init(0) leaves an empty table with the right columns, so the stored lines can be
    ''' appended in order before padding.
    ''' </summary>
    Public Function Load_Dj(ByVal Djbh As String) As Boolean
        Dgv_init(0)

        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select * from 其它收入")

        ' Single quotes in the number are doubled before it goes into the SQL literal. For
        ' example, ab'c becomes 'ab''c'.
        SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("'")


        Cursor = Cursors.WaitCursor
        Dim In_Val As New _Ret_Input_Val
        Dim Kh_Info As New Class_Kh

        Dim Rd As OleDb.OleDbDataReader = Nothing

        Try
            CNmain.RunSql(SqlStr.ToString, Rd)

            ' Returning here still runs the Finally block below, which resets the cursor and
            ' closes the reader.
            If Not Rd.HasRows Then
                Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            Dim Fill_Islrbo_Flag As Boolean = False
            Dim Row_Index As Integer

            While Rd.Read
                ' Header fields are taken from the first row only. Every row repeats them because
                ' Save_dj writes the full header into each line record.
                If Fill_Islrbo_Flag = False Then
                    Dim Dwtype As String = OC_DbFiledVal_Ret_StrVal(Rd("单位类型"))
                    ' For a loaded document, the other unit-type radio buttons are hidden, so its
                    ' unit type cannot be switched. Only the customer and supplier types show the
                    ' settlement panel.
                    Select Case Dwtype
                        Case "客户"
                            Optdwtype_kh.Checked = True

                            Uc_kh1.SetBh(Rd("单位类型_单位编号"))
                            Optdwtype_gs.Visible = False
                            Optdwtype_gys.Visible = False
                            Panjsje.Visible = True

                        Case "供应商"
                            Optdwtype_gys.Checked = True
                            Uc_Gys1.SetBh(Rd("单位类型_单位编号"))
                            Optdwtype_gs.Visible = False
                            Optdwtype_kh.Visible = False
                            Panjsje.Visible = True
                        Case Else
                            Optdwtype_gs.Checked = True
                            Optdwtype_kh.Visible = False
                            Optdwtype_gys.Visible = False
                            Panjsje.Visible = False
                    End Select
                    Txtdjbh.Text = Rd("单据编号")
                    Sou_djbh = Txtdjbh.Text
                    txtgh.Text = Rd("制单人")
                    cmbjsr.Text = Rd("经手人")
                    cmbStoreName.Text = Rd("门店名称")
                    txtjqbh.Text = Rd("机器编号")
                    cmbdjbz.Text = Rd("单据备注")
                    DTPrq.Value = Rd("日期")
                    cmbjsfs.Text = Rd("结算方式")
                    txtfpdh.Text = Rd("发票单号")
                    ' The totals come from storage, not from the grid lines. Each of the first
                    ' three assignments triggers Re_Cmp_JE, but txtyszk is assigned last, so the
                    ' stored 应收款 is what remains on screen.
                    txthjje.Text = OC_DbFiledVal_Ret_DecimalVal(Rd("合计金额")).ToString(LOA_Str_dj_xsd)
                    txtysje.Text = OC_DbFiledVal_Ret_DecimalVal(Rd("已收款")).ToString(LOA_Str_dj_xsd)
                    txtqlje.Text = OC_DbFiledVal_Ret_DecimalVal(Rd("去零")).ToString(LOA_Str_dj_xsd)
                    txtyszk.Text = OC_DbFiledVal_Ret_DecimalVal(Rd("应收款")).ToString(LOA_Str_dj_xsd)
                    Fill_Islrbo_Flag = True
                End If
                Dim NewRec As DataRow = Dt.NewRow
                Row_Index = Row_Index + 1
                NewRec("序号") = Row_Index
                NewRec("收入类别") = Rd("收入类别")
                NewRec("金额") = Rd("金额")
                NewRec("摘要") = Rd("摘要")
                Dt.Rows.Add(NewRec)
            End While

            ' Pads the grid after the last loaded line up to Row_Num. For example, 3 stored lines
            ' get blank rows 4 to 50. With more than Row_Num lines, no rows are added.
            For I As Integer = Row_Index + 1 To Row_Num
                Dim NewRec As DataRow = Dt.NewRow
                NewRec("序号") = I
                NewRec("收入类别") = ""
                NewRec("金额") = 0.ToString(LOA_Str_dj_xsd)
                NewRec("摘要") = ""
                Dt.Rows.Add(NewRec)
            Next

            DGV.DataSource = Dt


            ' The clear button is hidden, so a loaded document cannot be reset into a new one from
            ' this form.
            Btncls.Visible = False

            load_ywdj_pic(YwDj_Type.Qtsr, Djbh, UC_ywdj_pic_list1)
            set_djbh(Txtdjbh.Text, UC_ywdj_pic_list1)

            lbdispic_text()
            Load_Dj = True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Load_Dj = False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(Rd) Then
                Rd.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds a DataSet with three tables: 公司信息, 单据汇总 (one column per header value) and 明细记录 (the
    ''' grid lines). It then designs, previews or prints it, and finally pads the grid back to
    ''' Row_Num rows.
    ''' </summary>
    Public Sub Prn_Dj(Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Dim DS As New DataSet
        Try

            ' The overlay is hidden before rows are removed from the grid below, so it is not left
            ' over a missing row.
            cmbLB.Visible = False

            Dim Dt_Gsxx As New DataTable
            Dt_Gsxx.TableName = "公司信息"
            DS.Tables.Add(Dt_Gsxx)
            Dim Dt_Dj As New DataTable
            Dt_Dj.TableName = "单据汇总"
            DS.Tables.Add(Dt_Dj)
            Dim Dt_Mx As New DataTable
            Dt_Mx.TableName = "明细记录"
            DS.Tables.Add(Dt_Mx)

            Prn_Fill_Gsxx(Dt_Gsxx)
            Dt_Add_ColAndVal_Str(Dt_Dj, "单据编号", Txtdjbh.Text)

            Dim DWtype As String = ""
            Dim Dwbh As String = ""
            Dim Dwmc As String = ""
            If Optdwtype_gs.Checked Then
                DWtype = "公司"
                Dwbh = ""
                Dwmc = ""
            End If
            If Optdwtype_gys.Checked Then
                DWtype = "供应商"
                Dwbh = Uc_Gys1.GetBh
                Dwmc = Uc_Gys1.Getmc
            End If
            If Optdwtype_kh.Checked Then
                DWtype = "客户"
                Dwbh = Uc_kh1.GetBh
                Dwmc = Uc_kh1.Getmc
            End If
            Dt_Add_ColAndVal_Str(Dt_Dj, "单位类型", DWtype)
            Dt_Add_ColAndVal_Str(Dt_Dj, "单位编号", Dwbh)
            Dt_Add_ColAndVal_Str(Dt_Dj, "单位名称", Dwmc)
            Dt_Add_ColAndVal_Str(Dt_Dj, "制单工号", txtgh.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "经手人", cmbjsr.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "门店名称", cmbStoreName.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "机器编号", txtjqbh.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "制单日期", DTPrq.Value.ToString(OC_format_Date))
            Dt_Add_ColAndVal_Str(Dt_Dj, "发票单号", txtfpdh.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "结算方式", cmbjsfs.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "合计金额", txthjje.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "已收金额", txtysje.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "去零金额", txtqlje.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "应收金额", txtyszk.Text)
            Dt_Add_ColAndVal_Str(Dt_Dj, "合计金额大写", RMB_DX(OC_DbFiledVal_Ret_DecimalVal(txthjje.Text)))
            Dt_Add_ColAndVal_Str(Dt_Dj, "单据备注", cmbdjbz.Text)

            For r As Integer = DGV.Rows.Count - 1 To 1 Step -1
                If DGV.Rows(r).Cells("收入类别").Value.ToString = "" Then
                    DGV.Rows.RemoveAt(r)
                Else
                    Exit For
                End If
            Next

            Prn_Fill_Dgv_To_DataTable(Dt_Mx, DGV, True, True)

            Dim Rpt_prn As New FastReport.Report
            Rpt_prn.RegisterData(DS)
            Rpt_prn.PrintSettings.ShowDialog = False
            ' Design mode opens the given template in the designer and skips printing. It still
            ' jumps to Fill_Rows to restore the blank rows.
            If _Edit_Flag Then
                Rpt_prn.Load(_FrxFilename)
                Rpt_prn.Design()
                GoTo Fill_Rows
            End If
            Rpt_prn.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_qtsr)
            Rpt_prn.PrintSettings.ShowDialog = False

            ' With no printer name, a dialog chooses the template, printer and copy count. Preview
            ' shows the report instead of printing, and cancelling prints nothing. A given printer
            ' name prints the default template directly.
            If _PrinterName = "" Then
                Using frmprndj As New frmprndj(DGV, LOC_Str_PrnFile_qtsr, YwDj_Type.Qtsr)
                If frmprndj.ShowDialog = Windows.Forms.DialogResult.OK Then

                    Rpt_prn.Load(Application.StartupPath & "\" & frmprndj.cmbprnfilename.Text)
                    Rpt_prn.PrintSettings.Printer = frmprndj.CmbPrinter.Text
                    Rpt_prn.PrintSettings.Copies = frmprndj.NUDcopierNum.Value
                    If frmprndj.Pre_Flag Then
                        Rpt_prn.Show(True)
                        GoTo Fill_Rows
                    End If

                Else
                    GoTo Fill_Rows
                End If
                End Using
            Else
                Rpt_prn.PrintSettings.Printer = _PrinterName
            End If

            Rpt_prn.Print()

' Every path after the row trimming lands here. New rows take 序号 = I + 1, so a grid trimmed to 3
' rows gets rows numbered 4 to 50.
Fill_Rows:
            Dt = New DataTable
            Dt = DGV.DataSource
            Dim NewRec As DataRow

            For I As Integer = Dt.Rows.Count To Row_Num - 1
                NewRec = Dt.NewRow
                NewRec("序号") = I + 1
                NewRec("收入类别") = ""
                NewRec("金额") = 0
                NewRec("摘要") = ""
                Dt.Rows.Add(NewRec)
            Next
            DGV.DataSource = Dt

        Catch ex As Exception
            MessageBox.Show("打印失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs before the edited value is committed, so reading the cell's Value gives the old amount
    ''' needed for the running total.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly = True Then Exit Sub

        Dim Col_name As String = DGV.Columns(e.ColumnIndex).Name.ToString

        Select Case Col_name
            Case "收入类别"

                ' A category not found in the overlay list can be added on the spot. Declining, or
                ' adding it without it then appearing after Fill_Srlb refreshes the list, clears
                ' the overlay (and so the cell) and keeps focus in the cell.
                If DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" AndAlso Check_CMB_samp_strval(cmbLB, DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = False Then
                    If MessageBox.Show("您录入的收入类别不存在，是否需要新增加这个类别？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        cmbLB.Text = ""
                        e.Cancel = True
                        Exit Sub
                    Else
                        Set_Lb("收入")
                        Fill_Srlb(cmbLB)
                        If Check_CMB_samp_strval(cmbLB, DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = False Then
                            cmbLB.Text = ""
                            e.Cancel = True
                        Else

                        End If
                    End If
                Else
                    ' An empty or known category is written into the cell from the overlay text.
                    DGV.CurrentCell.Value = cmbLB.Text
                End If
            Case "金额"
                Try
                    Dim Dw_je As Decimal = 0
                    ' An empty amount counts as 0. Non-numeric input, or a value above OC_Max_Val,
                    ' keeps the user in the cell.
                    If e.FormattedValue.ToString = "" Then
                        Dw_je = 0
                    Else
                        If Not IsNumeric(e.FormattedValue.ToString) Then
                            e.Cancel = True
                            MsgBox("要求录入数字！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        Dw_je = CDec(e.FormattedValue.ToString)

                    End If
                    If Dw_je > OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True
                        Exit Sub
                    End If

                    Dim Old_SumMoney As Decimal = 0
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("金额").Value) Then
                        Old_SumMoney = CDec(DGV.Rows(e.RowIndex).Cells("金额").Value)
                    End If

                    DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Dw_je
                    ' Keeps the total without re-summing the grid: total minus the old line amount
                    ' plus the new one. For example, 150.00 with a line changed from 50 to 80
                    ' becomes 180.00. The change to txthjje then recomputes the receivable.
                    txthjje.Text = (CDec(txthjje.Text) - Old_SumMoney + Dw_je).ToString(LOA_Str_dj_xsd)

                Catch ex As Exception
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                End Try
            Case "摘要"
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
        End Select

    End Sub
    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncls.Click
        Clear_val(True)
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Prn_Dj()
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button is disabled during the save to block a second click. It is re-enabled before
    ''' Clear_val because Dgv_init only makes columns editable while BtnSave is enabled, and Finally
    ''' re-enables it on every path.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            Dim save_djbh As String
            Try
                If BtnSave.Enabled = False Then Exit Sub
                BtnSave.Enabled = False
                save_djbh = Save_dj()
                If save_djbh <> "" Then
                    BtnSave.Enabled = True
                    Clear_val(False)
                End If
            Catch ex As Exception

            End Try
        Finally
            BtnSave.Enabled = True
        End Try


    End Sub

    ''' <summary>
    ''' A line with a non-zero amount must have a category, and at least one non-zero amount is
    ''' required. Lines with a category but a zero amount pass here and are skipped by Save_dj.
    ''' Settlement method, store, and the chosen customer or supplier are also required.
    ''' </summary>
    Private Function Check_Save() As Boolean
        Dim IFsaverow_Flag As Boolean = False
        For Each Row As DataGridViewRow In DGV.Rows
            If (Row.Cells("金额").Value <> 0 And Row.Cells("收入类别").Value = "") Then
                MessageBox.Show("第 " & Row.Cells("序号").Value.ToString & " 行的类别没有录入！")
                Return False
            End If
            If Row.Cells("金额").Value <> 0 Then IFsaverow_Flag = True
        Next

        If IFsaverow_Flag = False Then
            MsgBox("您还没有录入收入项目，不能保存！")
            Return False
        End If


        If cmbjsfs.Text = "" Then
            MessageBox.Show("您还没有选择结算方式！")
            cmbjsfs.Focus()
            Return False
        End If


        If Optdwtype_kh.Checked Then
            If Uc_kh1.Check_kh_Exist = False Then
                MessageBox.Show("您还没有选择客户！")
                Uc_kh1.Focus()
                Return False
            End If
        End If

        If Optdwtype_gys.Checked Then
            If Uc_Gys1.Check_gys_Exist = False Then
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
    ''' Returns the saved document number, or an empty string when a check fails, the user declines,
    ''' or any step inside the transaction fails.
    ''' </summary>
    Private Function Save_dj() As String
        If Check_Save() = False Then Return ""
        If END_QCJZ(False) = False Then Return ""
        If Check_JZ_Date(DTPrq.Value) = False Then Return ""

        Dim tmp_lb As String = YwDj_Type.Qtsr
        If Sou_djbh <> "" Then
            If MessageBox.Show("您确认要保存吗？", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return ""
        Else
            If MessageBox.Show("您确认要增加吗？", "增加", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return ""
        End If
        tmp_lb = YwDj_Type.Qtsr
        Cursor = Cursors.WaitCursor

        Dim Sp_Info As New Class_SP
        Dim Rd As OleDb.OleDbDataReader = Nothing
        Dim Kh_Info As New Class_Kh

        ' Deleting the old lines, writing the new ones and saving pictures all happen in this one
        ' transaction. Every failure path rolls it back, either in Catch or at Exit_Save_dj.
        CNmain.BeginTransaction()

        Try
            ' An edit keeps its number: the stored lines are deleted and then rewritten under the
            ' same 单据编号. A new document takes its number only at save time.
            If Sou_djbh <> "" Then
                Txtdjbh.Text = Sou_djbh
                If QTSLD_DEL(Txtdjbh.Text) = False Then GoTo Exit_Save_dj
            Else
                Txtdjbh.Text = MyDJBH.GetORSet_New_Djbh(tmp_lb, True, True)
            End If

            If Txtdjbh.Text = "" Then GoTo Exit_Save_dj

            Dim Dj_Rec(-1) As _DJStruct_QTSLd
            Dim icount As Integer = -1

            ' Only rows with both a category and a non-zero amount are stored. Each record repeats
            ' the full header, so a document is stored as one row per line.
            For I As Integer = 0 To DGV.Rows.Count - 1
                If DGV.Rows(I).Cells("收入类别").Value <> "" And DGV.Rows(I).Cells("金额").Value <> 0 Then
                    icount = icount + 1
                    ReDim Preserve Dj_Rec(icount)

                    If Optdwtype_kh.Checked Then
                        Dj_Rec(icount).DwType = "客户"
                        Dj_Rec(icount).DwType_Dwbh = Uc_kh1.GetBh
                    End If
                    If Optdwtype_gys.Checked Then
                        Dj_Rec(icount).DwType = "供应商"
                        Dj_Rec(icount).DwType_Dwbh = Uc_Gys1.GetBh
                    End If
                    If Optdwtype_gs.Checked Then
                        Dj_Rec(icount).DwType = "公司"
                        Dj_Rec(icount).DwType_Dwbh = ""
                    End If

                    Dj_Rec(icount).hjje = 0
                    If IsNumeric(txthjje.Text) Then Dj_Rec(icount).hjje = CDec(txthjje.Text)
                    Dj_Rec(icount).Skje = 0
                    If IsNumeric(txtysje.Text) Then Dj_Rec(icount).Skje = CDec(txtysje.Text)
                    Dj_Rec(icount).Qlje = 0
                    If IsNumeric(txtqlje.Text) Then Dj_Rec(icount).Qlje = CDec(txtqlje.Text)
                    ' The receivable defaults to the total when txtyszk is not numeric.
                    Dj_Rec(icount).YSkje = Dj_Rec(icount).hjje
                    If IsNumeric(txtyszk.Text) Then Dj_Rec(icount).YSkje = CDec(txtyszk.Text)

                    ' A company-type document is stored as fully received. For example, a total of
                    ' 500 gives 已收 500, 去零 0 and 应收 0, whatever the on-screen fields say.
                    If Optdwtype_gs.Checked Then
                        Dj_Rec(icount).Skje = Dj_Rec(icount).hjje
                        Dj_Rec(icount).Qlje = 0
                        Dj_Rec(icount).YSkje = 0
                    End If


                    Dj_Rec(icount).djbh = Txtdjbh.Text
                    Dj_Rec(icount).djbz = cmbdjbz.Text
                    Dj_Rec(icount).zdr = txtgh.Text
                    Dj_Rec(icount).StoreName = cmbStoreName.Text
                    Dj_Rec(icount).jsfs = cmbjsfs.Text
                    Dj_Rec(icount).jsr = cmbjsr.Text
                    Dj_Rec(icount).rq = DTPrq.Value
                    Dj_Rec(icount).fpdh = txtfpdh.Text
                    Dj_Rec(icount).sllb = DGV.Rows(I).Cells("收入类别").Value
                    Dj_Rec(icount).je = DGV.Rows(I).Cells("金额").Value
                    Dj_Rec(icount).bz = DGV.Rows(I).Cells("摘要").Value.ToString
                    Dj_Rec(icount).Jqbh = OC_Curr_jqbh
                End If
            Next

            If icount = -1 Then
                MessageBox.Show("没有记录需要保存！")
                GoTo Exit_Save_dj
            End If

            If QTSLD_Add(Dj_Rec, True) = False Then GoTo Exit_Save_dj
            If ywdj_save(YwDj_Type.Qtsr, Txtdjbh.Text, UC_ywdj_pic_list1) = False Then GoTo Exit_Save_dj

            ' The commit happens before the success message and the print prompt, so a print
            ' failure, which Prn_Dj catches itself, cannot undo the save.
            CNmain.Commit()
            Cursor = Cursors.Default

            MsgBox("保存操作完成！" & vbCrLf & vbCrLf & "单据编号:" & Dj_Rec(0).djbh)


            If MsgBox("您现在要打印当前单据吗？", vbYesNo) = vbYes Then
                Prn_Dj()
            End If

            Return Txtdjbh.Text
        Catch ex As Exception
            Cursor = Cursors.Default
            CNmain.Rollback()
            MsgBox("单据保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(Rd) Then
                Rd.Close()
            End If
        End Try

' Reached by GoTo from the Try block when a step reports failure without throwing. It rolls back
' the open transaction and returns an empty string.
Exit_Save_dj:
        CNmain.Rollback()
        If Not IsNothing(Rd) Then
            Rd.Close()
        End If

        Cursor = Cursors.Default
        Return ""
    End Function


    Private Sub BtnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind_dj.Click
        ' Opens a new, modeless find form on each click.
        Dim tmp_form As New frmqtsr_find
        If tmp_form Is Nothing OrElse tmp_form.IsDisposed Then
        Else
            tmp_form.Show()
        End If
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' The column menu is shown modally at the mouse position. It gets this form, the grid, and
        ' the column name and display-flag arrays.
        Dim X As New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag)
        X.Left = Control.MousePosition.X
        X.Top = Control.MousePosition.Y
        X.ShowDialog()
        X.Dispose()
        Check_Qx()

    End Sub

    ''' <summary>
    ''' Refills the overlay list after Set_Lb so categories added there can be picked straight away.
    ''' </summary>
    Private Sub BtnLB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLB.Click
        Set_Lb("收入")
        Fill_Srlb(cmbLB)
    End Sub
    ''' <summary>
    ''' Handles all three radio buttons. It reads their current state, so it gives the same result
    ''' whether it was raised by the button being unchecked or the one being checked. The supplier
    ''' panel is moved onto the customer panel's spot, so only one of them shows at a time.
    ''' </summary>
    Private Sub Optdwtype_kh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdwtype_gys.CheckedChanged, Optdwtype_kh.CheckedChanged, Optdwtype_gs.CheckedChanged
        Pangys.Location = Pankh.Location
        If Optdwtype_gs.Checked Then
            Pankh.Visible = False
            Pangys.Visible = False
            Panjsje.Visible = False
        End If
        If Optdwtype_gys.Checked Then
            Pangys.Visible = True
            Pankh.Visible = False
            Panjsje.Visible = True
        End If
        If Optdwtype_kh.Checked Then
            Pankh.Visible = True
            Pangys.Visible = False
            Panjsje.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Receivable = total − received − rounding, with any non-numeric field counted as 0. For
    ''' example, 1000 − 600 − 0.5 gives 399.5, shown in the document number format.
    ''' </summary>
    Private Sub Re_Cmp_JE()
        Dim Jehj As Decimal = 0
        If IsNumeric(txthjje.Text) Then Jehj = CDec(txthjje.Text)

        Dim ysje As Decimal = 0
        If IsNumeric(txtysje.Text) Then ysje = CDec(txtysje.Text)

        Dim qlje As Decimal = 0
        If IsNumeric(txtqlje.Text) Then qlje = CDec(txtqlje.Text)

        Dim yszk As Decimal = Jehj - ysje - qlje

        txtyszk.Text = yszk.ToString(LOA_Str_dj_xsd)
    End Sub
    ''' <summary>
    ''' txtyszk is not in this list, so setting it directly, as Load_Dj does last, is not
    ''' overwritten until one of the other three fields changes.
    ''' </summary>
    Private Sub txthjje_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txthjje.TextChanged, txtysje.TextChanged, txtqlje.TextChanged
        Re_Cmp_JE()
    End Sub



    ''' <summary>
    ''' Toggles the picture list and keeps the link text in step with its visibility.
    ''' </summary>
    Private Sub lbdispic_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbdispic.LinkClicked
        UC_ywdj_pic_list1.Visible = Not UC_ywdj_pic_list1.Visible
        lbdispic_text()
    End Sub
    Private Sub lbdispic_text()
        If UC_ywdj_pic_list1.Visible Then
            lbdispic.Text = "点击隐藏单据图片 ▲"
        Else
            lbdispic.Text = "点击添加单据图片 ▼"
        End If
    End Sub
End Class
