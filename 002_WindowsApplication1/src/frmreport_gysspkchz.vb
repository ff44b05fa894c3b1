' Builds a per-supplier stock summary report: the query button runs Find_sp_mx, which sums
' quantities and amounts from bookinfo grouped by 其它属性2 and hands the reader to CLass_Dgv, which
' fills Dt, adds a totals row and shows the result in DGV. The amount column 实洋 depends on the
' price basis chosen in cmbdj, and the optional supplier filter comes from Uc_Gys1. Three buttons
' open other report forms, passing the supplier name from the current grid row and running their
' query at once. Text comparison mode makes string comparisons here case-insensitive.
Option Compare Text
Imports System.Text
Imports System.Data.OleDb
Imports System.Math
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyDataGridView
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Public Class frmreport_gysspkchz
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by Find_sp_mx and the header click handler, so column sorting acts on the table last
    ''' loaded.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New StringBuilder()
    Private Dt As New DataTable()
    Dim Work_State_str As String = ""
    Private Find_SP_Window_FLag As Boolean = False
    Private GYS As New Class_GYS
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' When the permission check fails, Close is called and the rest of the constructor is
        ' skipped.
        If Not OC_Check_Ygqx("报表_供应商商品查询") Then Me.Close() : Exit Sub
    End Sub
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' BtnFind is passed to the supplier control along with False.
        Uc_Gys1.Fill_Val(False, BtnFind)

        cmbdj.Items.Clear()
        cmbdj.Items.Add("进货折扣")
        cmbdj.Items.Add("最后进货价")
        cmbdj.Items.Add("成本单价")
        ' Setting the text here makes the discount-based formula the default for 实洋.
        cmbdj.Text = "进货折扣"

    End Sub


    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim prn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "供应商商品库存汇总", "")

        If prn Is Nothing OrElse prn.IsDisposed Then

            Exit Sub
        End If
        prn.ShowDialog()
        prn.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click

        Find_sp_mx()

    End Sub

    ''' <summary>
    '''  检查查询条件
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Check_Start_Find_Condition() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' 统计单品信息
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Find_sp_mx()
        Dim SQLdr As OleDbDataReader = Nothing

        ' When this check returns False the query is skipped and the grid keeps its previous
        ' content.
        If Not OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub

        Dim hjstr1 As String = "供应商名称"

        ' These columns are summed into the totals row, whose label text goes in the 供应商名称 column.
        Dim hjcols As String() = New String() {"库存数量", "码洋", "实洋", "总销售数量", "总进货数量"}

        Dim BJR_STR As String = ""

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim Strsql As String = ""

            '''''''''' 查询商品信息
            Strsql = ""

            Strsql = "select 其它属性2 as 供应商名称 , sum(数量) as 库存数量, sum(数量*单价) as 码洋"

            ' Chooses how 实洋 is computed: with 数量 10 and 成本单价 5, "成本单价" gives 50; with 单价 20 and
            ' 进货折扣 0.6, the default gives 10*20*0.6 = 120. Any text other than the two named cases
            ' uses the discount formula.
            Select Case cmbdj.Text

                Case "最后进货价"
                    Strsql = Strsql + ", sum(数量*最后进货价) as 实洋"
                Case "成本单价"
                    Strsql = Strsql + ", sum(数量*成本单价) as 实洋"
                Case Else
                    Strsql = Strsql + ", sum(数量*单价*进货折扣) as 实洋"
            End Select

            Strsql = Strsql + ",sum(总销售数量) as 总销售数量 ,sum(总进货数量) as 总进货数量 from bookinfo"


            ''''''   判断条件
            If Uc_Gys1.Getmc <> "" Then
                ' Single quotes in the name are doubled, so A'B becomes A''B and stays inside the
                ' SQL literal; an empty name leaves every supplier in the result.
                Strsql = Strsql & " where 其它属性2='" & Replace(Uc_Gys1.Getmc, "'", "''") & "'"
            End If
            Strsql = Strsql & " group by  其它属性2  "
            Strsql = Strsql + " order by  其它属性2  "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Strsql.ToString, SQLdr)

            ' A fresh table is handed to CLass_Dgv on each run, and every T_ property is set
            ' before the three OC_ calls, which run in that order.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLdr
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = hjstr1
            CLass_Dgv.T_Sumcol_hjcols = hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True

            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow()
            CLass_Dgv.OC_Dt_To_Dgv()

            ' Permissions are applied after the grid is filled, because they act on DGV's columns,
            ' here 库存数量.
            Check_Qx()
            ''''''修改人员权限
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            ' Runs even after the Exit Sub in Catch, so the reader is closed and the cursor and
            ' prompt are reset on failure too.
            If Not IsNothing(SQLdr) Then SQLdr.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub Check_Qx()
        Set_DGV_YgQx(DGV, {}, {"库存数量"})
    End Sub


    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim dgvmenus As New frmDgvMenu(Me, DGV)
        dgvmenus.Left = MousePosition.X
        dgvmenus.Top = MousePosition.Y
        dgvmenus.ShowDialog()
        dgvmenus.Dispose()
    End Sub


    Private Sub btnreport_spcghzb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreport_spcghzb.Click
        ' No current row, or the grid's last row, gives an empty name, which the target report
        ' receives as its supplier value.
        Dim BJDW_STR As String = If(IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1, "", DGV.CurrentRow.Cells("供应商名称").Value.ToString)

        Dim prn As New frmreport_spcghzb

        If prn Is Nothing OrElse prn.IsDisposed Then

            Exit Sub
        End If
        ' Here the form is shown before the supplier name is set and the query runs.
        prn.Show()
        prn.UC_find_windows_sp1.Uc_Gys1.SetMc(BJDW_STR)
        prn.Find_sp()
    End Sub

    Private Sub btnreport_spxshzb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreport_spxshzb.Click
        Dim BJDW_STR As String = If(IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1, "", DGV.CurrentRow.Cells("供应商名称").Value.ToString)

        Dim prn As New frmreport_spxshzb

        If prn Is Nothing OrElse prn.IsDisposed Then

            Exit Sub
        End If
        ' The flag and supplier name are set before Show, unlike the other two report buttons.
        prn.Find_SP_Window_FLag_SetAndRet = True
        prn.UC_find_windows_sp1.Uc_Gys1.SetMc(BJDW_STR)
        prn.Show()
        prn.Find_sp()
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only the right button is handled, and the screen mouse position is passed along with
            ' the event.
            proc_dgv_mouse_right(sender, e, MousePosition)
        End If
    End Sub


    Private Sub btngyssp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngyssp.Click
        Dim BJDW_STR As String = If(IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1, "", DGV.CurrentRow.Cells("供应商名称").Value.ToString)

        Dim prn As New frmreport_gyssp

        If prn Is Nothing OrElse prn.IsDisposed Then

            Exit Sub
        End If
        prn.Show()
        prn.Uc_Gys1.SetMc(BJDW_STR)
        prn.Find_sp_mx()
    End Sub


End Class
