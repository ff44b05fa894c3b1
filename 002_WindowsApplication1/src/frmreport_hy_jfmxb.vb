' Shows a member points ledger report for a chosen date range, with optional member and store
' filters. The constructor checks the user's report permission before anything loads. Load fills
' in the default dates and the filter controls. Find_sp then builds the query, reads it and passes
' the reader to the shared CLass_Dgv helper, which fills Dt, adds a total row and binds the grid.
' Header sorting, printing and the voucher lookup all work on the grid this helper has filled.
Option Compare Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg
Imports System.Delegate
Imports NPOI

Public Class frmreport_hy_jfmxb
    ''' <summary>
    ''' Keeps the table and grid settings from the last query, so header-click sorting relies on
    ''' Find_sp having run first.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    Dim SqlStr As String
    Dim Dt As New DataTable
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' If the permission check fails, the form closes from inside its own constructor, so
        ' callers may end up holding a disposed form.
        If OC_Check_Ygqx("报表_会员积分汇总\明细", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmreport_sysrec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Uc_Find_windows_hy(UC_find_windows_hy1)
        Fill_StoreName(cmbStoreName, True, True, True)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        Dim T_Frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "会员积分明细表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        ' The print form may close itself while it is being built, so the dialog is shown only if
        ' it is still alive.
        If Not T_Frm Is Nothing AndAlso Not T_Frm.IsDisposed Then
        Else
            Exit Sub
        End If
        T_Frm.ShowDialog()
        T_Frm.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub

    Sub Find_sp()
        Dim Sumcolname As String = "姓名"
        Dim Sumcol_hjcols As String() = {"积分变化"}
        Dim sql As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim StoreNameStr As String = ""

            sql = "select zb.会员卡号,会员信息.姓名,会员信息.会员类别,会员信息.手机,zb.日期,zb.业务,zb.积分变化,zb.门店名称,zb.机器编号,zb.备注 "
            sql &= " from 会员积分表 zb left join 会员信息 on zb.会员卡号=会员信息.会员卡号"
            ' Both ends of the range are formatted with OC_format_DateTime and used inclusively
            ' through BETWEEN.
            sql &= " where zb.日期 between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If UC_find_windows_hy1.Get_SQLstr <> "" Then sql &= "and " & UC_find_windows_hy1.Get_SQLstr()
            ' Single quotes in the store name are doubled so they stay inside the SQL literal, and
            ' "所有门店" or an empty box adds no store filter.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then sql &= " and zb.门店名称 ='" & cmbStoreName.Text.Replace("'", "''") & "'"
            sql &= " order  by zb.会员卡号"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(sql, SQLreader)

            ' A new DataTable is made for every query, so rows from the previous search never mix
            ' with the new results.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcolname
            ' The total row sums only 积分变化 and puts its label in the 姓名 column.
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed even when filling fails, and the wait cursor and progress
            ' prompt are always cleared.
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim D_frm As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        D_frm.Left = Control.MousePosition.X
        D_frm.Top = Control.MousePosition.Y
        D_frm.ShowDialog()
        D_frm.Dispose()
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, System.Windows.Forms.Control.MousePosition, "")
        End If
    End Sub

    Private Sub btnlookdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookdj.Click
        Dim ywstr As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        Dim bz As String = DGV.CurrentRow.Cells("备注").Value.ToString
        ' Example: the remark "零售单号:L001 备注" becomes "|L001 备注". The start is found at index 1,
        ' the space turns into "$" at index 5, and the number "L001" is taken from between them.
        bz = bz.Replace("零售单号:", "|")

        Dim t_i As Integer = bz.IndexOf("|")
        ' Rows whose remark has no retail order tag do nothing.
        If t_i = -1 Then Exit Sub
        t_i = t_i + 1
        bz = bz.Replace(" ", "$")
        bz = bz.Replace(",", "$")
        bz = bz.Replace("，", "$")
        Dim i2 As Integer = bz.IndexOf("$", t_i)
        If i2 = -1 Then
            ' With no separator after the number, everything up to the end of the remark is taken
            ' as the order number.
            ywstr = bz.Substring(t_i, bz.Length - t_i)
        Else
            ywstr = bz.Substring(t_i, i2 - t_i)
        End If
        Look_YWDJ(YwDj_Type.Lsd, ywstr, False, False)
    End Sub
End Class
