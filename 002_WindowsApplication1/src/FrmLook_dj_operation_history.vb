' Shows the operation history of one document, picked by the type and number given to the
' constructor. On load, Find_sp builds a date-ordered query on that type and number and runs it
' through CNmain. It then hands the reader, a new DataTable and the grid to CLass_Dgv, which fills
' the table and then the grid. Header clicks go to the same CLass_Dgv instance, and printing
' passes the grid to frmprndgv.
Option Explicit On
Imports System.Data.OleDb
Public Class FrmLook_dj_operation_history
    Sub New(ByVal _Djtype As String, ByVal _djbh As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
        ' DjType and Djbh must be set before Load fires, because Find_sp reads them to filter the
        ' query.
        DjType = _Djtype
        Djbh = _djbh
    End Sub
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable
    Dim DjType As String = ""
    Dim Djbh As String = ""
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Find_sp()
    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        Dim myfrmprndgv = New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "单据操作记录", "")
        If myfrmprndgv Is Nothing OrElse myfrmprndgv.IsDisposed Then Exit Sub
        myfrmprndgv.ShowDialog()

        myfrmprndgv.Dispose()
    End Sub

    Private Sub Find_sp()

        Dim Sum_hjcol As String = ""
        Dim Tmp_sum_hjcols() As String = {""}
        Dim mySQLstr As String = ""
        Dim SQLreader As OleDbDataReader = Nothing

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            SqlStr = "select 日期,单据编号,单据类型,事件,工号 ,门店名称 ,机器编号, 备注 from 单据操作历史"
            ' Single quotes are doubled, so a value like O'Brien becomes O''Brien inside the
            ' literal.
            SqlStr += " where 单据编号='" & Replace(Djbh, "'", "''") & "' and 单据类型='" & Replace(DjType, "'", "''") & "'"
            SqlStr += " order by  日期"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString(), SQLreader)
            Console.WriteLine(SQLreader.HasRows)

            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = Sum_hjcol
            CLass_Dgv.T_Sumcol_hjcols = Tmp_sum_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
            ' The table is filled from the reader first, and then the grid is shown from that
            ' table.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("查找单据操作记录出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            ' The Finally block still runs after Exit Sub, so the cursor and the prompt are reset
            ' on failure too.
            Exit Sub
        Finally
            ' SQLreader may still be Nothing if the query failed, so it is closed only when it was
            ' set.
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

End Class
