' Shows the operation records of abnormal settlements for one document, selected by the business
' type and document number passed to the constructor. Load runs the query, which joins each record
' to its book details. A shared helper then fills a DataTable from the reader and shows it in the
' grid. The print button hands the same grid to a print dialog, and column header clicks are
' passed to the helper.
Option Compare Text
Imports System.Data.OleDb

Public Class FrmLook_dj_ycjs

    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    Dim SqlStr As String
    Dim Dt As New DataTable
    Dim DjType As String = ""
    Dim Djbh As String = ""

    ''' <summary>
    ''' The type and number are stored here so that Find_sp, which runs on Load, filters by them.
    ''' </summary>
    Sub New(ByVal _Djtype As String, ByVal _djbh As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        DjType = _Djtype
        Djbh = _djbh

    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Find_sp()

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        '新窗体打印report
        Dim Frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "异常结算单据操作记录", "")
        If Frm Is Nothing OrElse Frm.IsDisposed = True Then Return

        Frm.ShowDialog()
        Frm.Dispose()

    End Sub
    Private Sub Find_sp()
        '查找商品信息
        Dim SumStr As String = ""
        Dim Sumcol_hjcols(0) As String : Sumcol_hjcols(0) = "" '需合计的列名   

        Dim SQLreader As OleDbDataReader = Nothing

        Cursor = Cursors.WaitCursor
        Try
            '查找商品信息 
            SqlStr = "select mx.bkid,[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[单位] ,bookinfo.单价,[出版社],原折扣,新折扣,事件说明  from 异常结算单据 mx left join bookinfo on mx.bkid=bookinfo.bkid"

            ' Single quotes are doubled so the values stay inside the SQL literals, e.g. O'Brien
            ' becomes O''Brien. Rows are ordered by bkid.
            SqlStr &= " where  mx.单据编号='" & Replace(Djbh, "'", "''") & "'" & " and 业务类型='" & Replace(DjType, "'", "''") & "' order by mx.bkid"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Console.WriteLine((SQLreader.HasRows))

            ' A fresh table for each query keeps rows from an earlier query out of the grid.
            Dt = New DataTable
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = SQLreader
                .T_Dgv = DGV
                .T_Sumcol_Text = SumStr
                .T_Sumcol_hjcols = Sumcol_hjcols
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                ' This key matches the name the print dialog receives.
                .T_table_Name = Me.Name & "." & DGV.Name

                ' The reader must fill the table before the table is bound to the grid.
                .OC_SQLreader_fill_DT()

                .OC_Dt_To_Dgv()
            End With

        Catch ex As Exception
            MsgBox("查找单据操作记录出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' Finally still runs after this exit, so the reader is closed, the cursor is reset and
            ' the prompt is hidden.
            Exit Sub
        Finally
            If Not (IsNothing(SQLreader)) Then
                SQLreader.Close()
            End If
            Cursor = Cursors.Default
            Prompt_Proc_Close()

        End Try
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()

    End Sub
End Class
