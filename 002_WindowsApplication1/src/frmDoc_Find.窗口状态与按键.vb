' Drives a product lookup window whose searches all go through Find_sp, with a find-type string
' telling it where the criteria come from: "sql" from the search control, "tvlb" from the category
' tree, "outform_in_sqlstr" from a caller's SQL. Callers set the window's role with
' Set_Window_Work_State, which controls which buttons are visible. The key handler maps F1–F12 to
' those buttons and digits 1–9 to grid rows while the grid has focus. Option Compare Text makes
' string comparisons case-insensitive, including the Select Case tests on work-state strings.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Text
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.HPSF
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Partial Public Class frmDoc_Find
    Inherits System.Windows.Forms.Form

    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New StringBuilder
    Private Dt As New DataTable()
    Private Item_Type As String = "商品"
    Private Sumcol_Text = "品名"
    Private Sumcol_hjcols As String() = New String() {"库存数"}
    ''' <summary>
    ''' Every search entry point in this part assigns this just before calling Find_sp and passes it
    ''' along as the first argument.
    ''' </summary>
    Private Cur_Find_Type As String = "sql"

    Public Property Allow_From_Splib_Down() As Boolean
        Get
            Return _Allow_From_Splib_Down
        End Get
        Set(value As Boolean)
            ' Hiding the button also disables F12, because the key handler only clicks buttons
            ' that are both visible and enabled.
            _Allow_From_Splib_Down = value
            BtnAllow_From_Splib_Down.Visible = _Allow_From_Splib_Down
        End Set
    End Property

    ''' <summary>
    ''' Kept in step by the grid's GotFocus and LostFocus handlers; the digit-key row selection in
    ''' frmDoc_Find_KeyDown runs only while this is True.
    ''' </summary>
    Private Dgv_Select_Focust_Flag As Boolean = False
    Private Disp_zk_to_dj_flag As Boolean = False

    ''' <summary>
    ''' Each import and export menu item is enabled according to OC_Check_Ygqx for the matching
    ''' permission. The display mode starts as 简洁模式, which also becomes part of the grid layout key
    ''' built by Get_Tab_Dgv_Name.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        从excel文件导入ToolStripMenuItem.Enabled = OC_Check_Ygqx("导入商品", False, "")
        从mdb文件导入ToolStripMenuItem.Enabled = OC_Check_Ygqx("导入商品", False, "")
        导出为mdb文件ToolStripMenuItem.Enabled = OC_Check_Ygqx("导出商品", False, "")
        导出为excel文件ToolStripMenuItem.Enabled = OC_Check_Ygqx("导出商品", False, "")
        cmbdisp_mode.Items.Clear()
        cmbdisp_mode.Items.Add("详细模式")
        cmbdisp_mode.Items.Add("简洁模式")
        cmbdisp_mode.Text = "简洁模式"
        btnchgsl.Visible = OC_Check_Ygqx("库存盘点_存为正式单", False, "")
    End Sub

    Private Sub frmadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        UC_find_windows_sp1.lbf1.Visible = True
        Call OC_Treeview_Load_lb(TVLB, Item_Type, Nothing)
        UC_Select_Ck1.Init_Val("", True)
        Fill_StoreName(CmbStoreName, True, False, True)
        ' Calls the resize handler directly so the layout is applied once after the controls are
        ' filled, without waiting for a real resize.
        UC_find_windows_sp1_Resize(Me, Nothing)
        ' The checkbox is ticked only when LOC_int_doc_find_dt_save equals exactly 1; any other
        ' value leaves it unticked.
        chkdoc_find_dt_save.Checked = IIf(LOC_int_doc_find_dt_save = 1, True, False)
    End Sub

    Private Sub DGV_GotFocus(sender As Object, e As EventArgs) Handles DGV.GotFocus
        Dgv_Select_Focust_Flag = True
    End Sub

    Private Sub DGV_LostFocus(sender As Object, e As EventArgs) Handles DGV.LostFocus
        Dgv_Select_Focust_Flag = False
    End Sub

    Private Sub frmDoc_Find_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim xh As Integer = 0
        ' Each function key runs a button's click handler only if that button is visible and
        ' enabled, so buttons hidden by the work state cannot be reached from the keyboard.
        Select Case e.KeyCode
            Case Keys.F1
                If UC_find_windows_sp1.Enabled And UC_find_windows_sp1.Visible Then
                    UC_find_windows_sp1.Txttxm.Focus()
                End If

            Case Keys.F2
                If BtnSelect_Sp_1.Visible And BtnSelect_Sp_1.Enabled Then
                    BtnSelect_Sp_1_Click(sender, e)
                End If
            Case Keys.F3
                If BtnSelect_Sp_2.Visible And BtnSelect_Sp_2.Enabled Then
                    BtnSelect_Sp_2_Click(sender, e)
                End If
            Case Keys.F5
                If BtnFind.Visible And BtnFind.Enabled Then
                    BtnFind_Click(sender, e)
                End If

            Case Keys.F6
                If BtnLook.Visible And BtnLook.Enabled Then
                    BtnLook_Click(sender, e)
                End If
            Case Keys.F7
                If BtnAdd.Visible And BtnAdd.Enabled Then
                    BtnAdd_Click(sender, e)
                End If
            Case Keys.F8
                If BtnDel.Visible And BtnDel.Enabled Then
                    BtnDel_Click(sender, e)
                End If
            Case Keys.F9
                If btnchgsl.Visible And btnchgsl.Enabled Then
                    btnchgsl_Click(sender, e)
                End If
            Case Keys.F12
                If BtnAllow_From_Splib_Down.Visible And BtnAllow_From_Splib_Down.Enabled Then
                    BtnAllow_From_Splib_Down_Click(sender, e)
                End If
        End Select
        ' Digits pick a row only while the grid has focus; elsewhere they reach the focused
        ' control normally.
        If Dgv_Select_Focust_Flag = False Then Return
        Select Case e.KeyCode
            Case Keys.D1, Keys.NumPad1
                xh = 1
            Case Keys.D2, Keys.NumPad2
                xh = 2
            Case Keys.D3, Keys.NumPad3
                xh = 3
            Case Keys.D4, Keys.NumPad4
                xh = 4
            Case Keys.D5, Keys.NumPad5
                xh = 5
            Case Keys.D6, Keys.NumPad6
                xh = 6
            Case Keys.D7, Keys.NumPad7
                xh = 7
            Case Keys.D8, Keys.NumPad8
                xh = 8
            Case Keys.D9, Keys.NumPad9
                xh = 9

        End Select
        If xh = 0 Then Return
        ' The last row can never be picked this way: with 4 rows, xh = 3 passes (3 < 3 is False)
        ' and selects index 2, but xh = 4 returns (3 < 4).
        If DGV.Rows.Count - 1 < xh Then Return
        ' Moves the current cell to column 0 of row xh - 1 before Ret_sp is called.
        DGV.CurrentCell = DGV.Rows(xh - 1).Cells(0)
        Call Ret_sp()
    End Sub

    Private Sub UC_find_windows_sp1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_find_windows_sp1.KeyDown
        Cur_Find_Type = "sql"
        ' Runs an "sql" search on every KeyDown raised by the search control.
        Call Find_sp(Cur_Find_Type, "")

        If ChkNo_Clear_Dgv.Checked = False Then
            If DGV.DataSource IsNot Nothing Then
                ' Focus moves to the grid only when it has more than one row; with zero or one
                ' row, focus goes back to the control recorded in Cur_Focus_Object.
                If DGV.Rows.Count > 1 Then
                    DGV.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' Any exception while restoring focus is swallowed, so a search is never interrupted by a
        ' focus failure.
        Try
            If Not IsNothing(UC_find_windows_sp1.Cur_Focus_Object) Then
                UC_find_windows_sp1.Cur_Focus_Object.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' "单选" hides the category tree and narrows the form by half the tree's width, e.g. a 200-pixel
    ''' tree takes 100 pixels off. "多选" turns on grid multi-select. Any other string shows the add
    ''' and delete buttons. It returns True in every case.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Select Case _Work_State_str
            Case "单选"
                BtnAdd.Visible = False
                BtnDel.Visible = False
                DGV.MultiSelect = False
                BtnSelect_Sp_1.Visible = True
                BtnSelect_Sp_2.Visible = False
                lbselect_readme.Visible = True
                PanTv.Visible = False
                Splitter1.Width = 0
                Me.Width = Me.Width - PanTv.Width / 2
            Case "多选"
                BtnAdd.Visible = False
                BtnDel.Visible = False
                DGV.MultiSelect = True
                BtnSelect_Sp_1.Visible = False
                BtnSelect_Sp_2.Visible = True
                lbselect_readme.Visible = True
            Case Else
                BtnAdd.Visible = True
                BtnDel.Visible = True
                BtnSelect_Sp_1.Visible = False
                BtnSelect_Sp_2.Visible = False
                lbselect_readme.Visible = False
        End Select

        Return True
    End Function
    ''' <summary>
    ''' With the hide flag set, the search panel, tree and splitter are hidden and the grid fills
    ''' the form; either way the caller's SQL is run at once through Find_sp.
    ''' </summary>
    Public Sub Set_Window_Findsql(ByVal Outform_in_Sqlstr As String, ByVal Find_btn_Hide_Flag As Boolean)
        If Find_btn_Hide_Flag = True Then
            BtnFind.Visible = False
            Pan_find.Visible = False
            PanTv.Visible = False
            Splitter1.Visible = False
            DGV.Left = 0
            DGV.Dock = DockStyle.Fill
        End If


        Cur_Find_Type = "outform_in_sqlstr"
        Call Find_sp(Cur_Find_Type, Outform_in_Sqlstr)
    End Sub

    Private Function Get_Tab_Dgv_Name() As String
        ' Joins form name, grid name and display mode with dots, e.g. "frmDoc_Find.DGV.简洁模式", so
        ' each display mode gets its own print layout key.
        Get_Tab_Dgv_Name = Me.Name + "." + DGV.Name + "." + cmbdisp_mode.Text
        Return Get_Tab_Dgv_Name
    End Function
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' Opens the print form on the grid using that layout key; it is skipped if the new form
        ' was not created or is already disposed.
        Dim Prnfrm As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "商品信息", "")
        If Prnfrm Is Nothing OrElse Prnfrm.IsDisposed = True Then Exit Sub
        ' Export from the print dialog follows the same 导出商品 permission as the export menu items.
        Prnfrm.btnoutxls.Enabled = OC_Check_Ygqx("导出商品", False, "")
        Prnfrm.ShowDialog()
        Prnfrm.Dispose()
    End Sub

    Private Sub TVLB_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TVLB.DoubleClick
        Cur_Find_Type = "tvlb"
        Call Find_sp(Cur_Find_Type, "")
    End Sub

    Private Sub TVLB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TVLB.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TVLB.SelectedNode Is Nothing Then Exit Sub
            ' Enter reuses the double-click search, but only when a tree node is selected.
            TVLB_DoubleClick(Me, Nothing)
        End If
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Try
            ' The button stays disabled during the search so it cannot be started twice. Finally
            ' re-enables it even if the search throws, and the error message is shown to the user.
            BtnFind.Enabled = False
            Cur_Find_Type = "sql"
            Call Find_sp(Cur_Find_Type, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            BtnFind.Enabled = True
        End Try

    End Sub
End Class
