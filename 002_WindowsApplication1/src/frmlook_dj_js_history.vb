' Lists the receipt or payment settlements recorded against one business document and lets the
' user print them or open one. The constructor stores the document type and number, and the Load
' event calls Find_sp. Find_sp builds a query for that type, runs it through CNmain.RunSql into a
' data reader, and passes the reader, a new DataTable and the grid to CLass_Dgv. CLass_Dgv fills
' the table and then the grid. The grid's column names come from aliases in that query, and
' btnlookdj_Click reads them back.
Option Compare Text
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports WindowsApplication1.MyProg
Public Class frmlook_dj_js_history
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As String
    Private Dt As New DataTable

    Private DjType As String = ""
    Private Djbh As String = ""
    ''' <summary>
    ''' Only stores the type and number; the query runs later at Load, so both must be set here.
    ''' </summary>
    Public Sub New(ByVal _Djtype As String, ByVal _djbh As String)

        InitializeComponent()
        SetIcon(Me)

        DjType = _Djtype
        Djbh = _djbh
    End Sub
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Find_sp()
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The key passed here is built the same way as T_table_Name in Find_sp.
        Dim frmprn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "单据结算记录", "")
        If frmprn Is Nothing OrElse frmprn.IsDisposed Then Exit Sub
        frmprn.ShowDialog()
        frmprn.Dispose()
    End Sub
    Private Sub Find_sp()
        Dim sum_Colname As String = ""    '1.合计列 如 合计:{0}为合计' 
        Dim Sumcol() As String = {""}       '2.需要合计的列
        Dim Msg As String = ""
        Dim Dr As OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only these two types build a query, and each picks the alias, 收款单号 or 付款单号, that
            ' btnlookdj_Click reads.
            Select Case DjType
                Case YwDj_Type.Pf_zsd
                    SqlStr = "select mx.日期,mx.单据编号 as 收款单号,mx.本次收款 as 收款金额,mx.本次去零 as 去零金额,zb.结算方式,zb.经手人,zb.门店名称,zb.机器编号, zb.单据备注 from 收款单明细 as mx left join 收款单 as zb on mx.单据编号=zb.单据编号"
                Case YwDj_Type.Jh_zsd
                    SqlStr = "select mx.日期,mx.单据编号 as 付款单号,mx.本次付款 as 付款金额,mx.本次去零 as 去零金额,zb.结算方式,zb.经手人,zb.门店名称,zb.机器编号, zb.单据备注 from 付款单明细 as mx left join 付款单 as zb on mx.单据编号=zb.单据编号"
            End Select
            ' Doubling single quotes keeps a number such as A'1 inside the literal, as 'A''1'.
            SqlStr = SqlStr & " where mx.业务单据编号='" & Replace(Djbh, "'", "''") & "'"
            ' Rows whose header is marked void are left out, and date order lists settlements
            ' oldest first.
            SqlStr = SqlStr & " and zb.作废 <> '" & YwDj_Zt.ZFDJ & "'"
            SqlStr += " order by  mx.日期"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, Dr)
            Console.WriteLine(Dr.HasRows)

            ' A fresh table on each call keeps earlier results out.
            Dt = New DataTable

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = Dr
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = sum_Colname
            CLass_Dgv.T_Sumcol_hjcols = Sumcol
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            ' The reader must fill the table before the table is pushed to the grid.
            CLass_Dgv.OC_SQLreader_fill_DT()

            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查找单据结算记录出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
        Finally
            ' Runs even when the query or fill throws, so the reader is released and the cursor
            ' and prompt are reset.
            If Not IsNothing(Dr) Then Dr.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub btnlookdj_Click(sender As Object, e As EventArgs) Handles btnlookdj.Click
        Dim djbh As String = ""
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Select Case DjType
            Case YwDj_Type.Pf_zsd
                ' This name must match the alias in the Find_sp query, or the lookup fails.
                djbh = DGV.CurrentRow.Cells("收款单号").Value.ToString
                Look_YWDJ(YwDj_Type.Skd, djbh, False, False)
            Case YwDj_Type.Jh_zsd
                djbh = DGV.CurrentRow.Cells("付款单号").Value.ToString
                Look_YWDJ(YwDj_Type.Fkd, djbh, False, False)
        End Select
    End Sub

End Class
