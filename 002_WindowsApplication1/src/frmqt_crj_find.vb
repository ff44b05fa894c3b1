' A search form over the 出入金记录 table. On load it fills the filter combo boxes and the date range;
' Find_sp then builds a SQL query from whichever filters are set and runs it through CNmain.RunSql
' into a data reader. It hands that reader to the shared CLass_Dgv, which fills a DataTable,
' appends a sum row and shows the result in DGV. Other handlers print the grid, open the selected
' row's document, or open a grid-settings dialog. Option Compare Text makes the text comparisons
' against values like "所有业务" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OEM_NORLEREL

Public Class frmqt_crj_find
    ''' <summary>
    ''' This object is reused across searches; Find_sp reassigns every property it relies on before
    ''' each fill.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        ' If the permission check fails, the form is closed and the constructor stops.
        If OC_Check_Ygqx("出入金记录_查看单据", True) = False Then
            Me.Close()
            Exit Sub

        End If
    End Sub

    Private Sub me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyClass.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_JSFS(cmbjsfs, , True)
        Fill_Yggh(cmbgh)
        Fill_Yggh(cmbjsr)
        cmbyw.Items.Clear()
        cmbyw.Items.Add(YwDj_Type.Cj)
        cmbyw.Items.Add(YwDj_Type.Rj)
        cmbyw.Items.Add(YwDj_Type.Fkd)
        cmbyw.Items.Add(YwDj_Type.Yfkd)
        cmbyw.Items.Add(YwDj_Type.Skd)
        cmbyw.Items.Add(YwDj_Type.Yskd)
        cmbyw.Items.Add(YwDj_Type.Fyzc)
        cmbyw.Items.Add(YwDj_Type.Qtsr)
        cmbyw.Items.Add(YwDj_Type.Hycz)
        cmbyw.Items.Add(YwDj_Type.Lsd)
        cmbyw.Items.Add(YwDj_Type.Lsthd)
        ' This is a LIKE pattern rather than a single type, because the type filter uses like;
        ' picking it matches every 单据类型 that starts with 零售.
        cmbyw.Items.Add("零售%")
        cmbyw.Items.Add(YwDj_Type.Zj)
        cmbyw.Items.Add(YwDj_Type.Qcjz)
        cmbyw.Items.Add(YwDj_Type.Sjyd)
        ' Choosing this entry, or leaving the box empty, skips the business-type filter.
        cmbyw.Items.Add("所有业务")
        Fill_StoreName(cmbStoreName, True, True, True)
        Fill_jqbh(cmbjqbh)
        Fill_Ywdjbz(cmbdjbz)
        ' The remark filter is a substring match, so this matches any remark containing 转帐.
        cmbdjbz.Items.Add("转帐")
        '默认选择控件给一个空的文本
        cmbdjbz.Text = ""
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frmprndgv As New frmprndgv(DGV, Me.Name + "." + DGV.Name() _
                                       , "出入金记录", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)

        ' Guards the case where the print form closed itself while it was being constructed.
        If frmprndgv Is Nothing OrElse frmprndgv.IsDisposed Then Exit Sub

        frmprndgv.ShowDialog()
        frmprndgv.Dispose()


    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()

    End Sub

    Private Sub btnlook_dj_Click(sender As Object, e As EventArgs) Handles btnlook_dj.Click
        look_dj()
    End Sub
    Private Sub look_dj()
        Dim djlx As String
        Dim djbh As String

        If IsNothing(DGV.CurrentRow) = True Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' These column names come from the aliases in the Find_sp query, so renaming those aliases
        ' breaks this lookup.
        djlx = DGV.CurrentRow.Cells("业务类型").Value.ToString
        djbh = DGV.CurrentRow.Cells("业务单号").Value.ToString

        Select Case djlx
            ' Both retail sales and retail returns are opened with the retail-sale type.
            Case YwDj_Type.Lsd, YwDj_Type.Lsthd '零售单也可以用退货单打开
                Look_YWDJ(YwDj_Type.Lsd, djbh)
            Case Else

                Look_YWDJ(djlx, djbh)
        End Select

    End Sub
    Public Sub Find_sp()
        Dim str_cols_sum() As String = {"金额"}
        Dim Sumcol_Text As String = ""
        Dim dr As OleDbDataReader = Nothing
        Dim Sumcol As String = "业务类型"

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strame As String = ""
            Dim fzmc As String = ""
            strame = "出入金记录"
            ' Columns are aliased to the headings shown in the grid; 业务类型 and 业务单号 are read back
            ' by look_dj.
            SqlStr = "select 日期,单据类型 as 业务类型 ,单据类型_单据编号 as  业务单号, 金额,结算方式,业务员,会员卡号 as 卡号,经手人,工号,门店名称,机器编号,备注 from 出入金记录"
            SqlStr = SqlStr + " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & _
                              "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If (cmbyw.Text <> "") And (cmbyw.Text <> "所有业务") Then
                ' Single quotes are doubled so the typed text stays inside the SQL string literal.
                SqlStr = SqlStr + " and 单据类型 like '" & Replace(cmbyw.Text, "'", "''") & "'"
            End If

            If (cmbjsfs.Text <> "") And (cmbjsfs.Text <> "所有结算方式") Then
                SqlStr = SqlStr + " and [结算方式] = '" & Replace(cmbjsfs.Text, "'", "''") & "'"
            End If

            If (Txtdjbh.Text <> "") Then
                ' The document number matches as a substring, e.g. "12" finds any number
                ' containing 12.
                SqlStr = SqlStr + " and [单据类型_单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            End If
            If (cmbgh.Text <> "") Then
                SqlStr = SqlStr + " and 工号 ='" & Replace(cmbgh.Text, "'", "''") & "'"
            End If
            If (cmbjsr.Text <> "") Then
                SqlStr = SqlStr + " and 经手人 ='" & Replace(cmbjsr.Text, "'", "''") & "'"
            End If
            If (cmbStoreName.Text <> "") And (cmbStoreName.Text <> "所有门店") Then
                SqlStr = SqlStr + " and 门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            If (txthykh.Text <> "") Then
                SqlStr = SqlStr + " and 会员卡号 ='" & Replace(txthykh.Text, "'", "''") & "'"
            End If
            If (cmbjqbh.Text <> "") Then
                SqlStr = SqlStr + " and  机器编号 = '" & Replace(cmbjqbh.Text, "'", "''") & "'"
            End If
            If (cmbdjbz.Text <> "") Then
                SqlStr = SqlStr + " and  备注 like '%" & Replace(cmbdjbz.Text, "'", "''") & "%'"
            End If

            If Not QEM_NORLEREL_Check_look_kh_qx() Then
                ' When this permission check returns False, rows of the Skd and Yskd types are
                ' excluded from the results.
                SqlStr = SqlStr + " and 单据类型 not in  ('" & YwDj_Type.Skd & "','" & YwDj_Type.Yskd & "')"
            End If

            If Not QEM_NORLEREL_Check_look_qtsr_qx() Then
                SqlStr = SqlStr + " and 单据类型 not in  ('" & YwDj_Type.Fyzc & "','" & YwDj_Type.Qtsr & "')"
            End If

            '金额范围
            If chkjefw.Checked Then
                ' The range is inclusive; with 100 and 500 it keeps rows where 100 ≤ 金额 ≤ 500. The
                ' numeric values are inserted unquoted.
                SqlStr = SqlStr + " and  金额 >=" & nudjefw1.Value & " and 金额 <=" & nudjefw2.Value
            End If

            ' Sorting by id after date keeps rows that share a date in a stable order.
            SqlStr = SqlStr + " order by 日期,id"


            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, dr)

            ' A fresh table for each search keeps earlier results from mixing into the new ones.
            Dt = New DataTable

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = dr
            CLass_Dgv.T_Dgv = Me.DGV
            ' 业务类型 is the column that carries the sum row's label, and 金额 is the column that is
            ' totalled.
            CLass_Dgv.T_Sumcol_Text = Sumcol
            CLass_Dgv.T_Sumcol_hjcols = str_cols_sum
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name

            CLass_Dgv.OC_SQLreader_fill_DT()

            '先汇总，在填充表格
            CLass_Dgv.OC_DT_Add_SumRow()

            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查找出入金记录出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed here even when the query fails; the cursor and the progress
            ' prompt are reset in both cases.
            If Not IsNothing(dr) Then
                dr.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition)

        End If
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Header clicks are handed to CLass_Dgv, which holds the table it filled.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frmDgvMenu As New frmDgvMenu(Me, DGV)
        ' The settings dialog opens at the mouse pointer.
        frmDgvMenu.Left = MousePosition.X
        frmDgvMenu.Top = MousePosition.Y
        frmDgvMenu.ShowDialog()
        frmDgvMenu.Dispose()

    End Sub
End Class
