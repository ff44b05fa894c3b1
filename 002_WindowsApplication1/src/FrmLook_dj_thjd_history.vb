' Shows the pickup progress records for one item (bkid) on one document, identified by document
' type and number, in a read-only grid. The constructor stores the three keys; Load runs Find_sp,
' which fills the header labels with the item and customer details, queries the 提货进度表 table
' ordered by date, and has CLass_Dgv fill and bind the grid. The print button, header clicks and
' right clicks all act on that same DGV.
Imports WindowsApplication1.Dj_operation
Imports WindowsApplication1.MyProg

Public Class FrmLook_dj_thjd_history

    ''' <summary>
    ''' Holds the reader, table and grid used for binding, and is reused later by the column-header
    ''' click handler.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable
    Dim DjType As String = ""
    Dim Djbh As String = ""
    Dim bkid As Long = 0
    Dim SP As New Class_SP

    ''' <summary>
    ''' The three keys must be set here, since Load reads them without any other source.
    ''' </summary>
    Sub New(ByVal _Djtype As String, ByVal _djbh As String, ByVal _bkid As Long)
        InitializeComponent()
        DjType = _Djtype
        Djbh = _djbh
        bkid = _bkid
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Find_sp()
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frmprndgv As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "商品提货操作记录", "")
        If (frmprndgv Is Nothing OrElse frmprndgv.IsDisposed) Then
            Exit Sub
        Else
            frmprndgv.ShowDialog()
            frmprndgv.Dispose()
        End If
    End Sub

    Private Sub Find_sp()

        Dim strSumcol_Text As String = ""
        Dim StrSumcol_hjcols(0) As String
        StrSumcol_hjcols(0) = ""

        Dim SqlReader As System.Data.OleDb.OleDbDataReader = Nothing

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            Dim spbh As String = ""
            Dim spmc As String = ""
            Dim txm As String = ""
            Dim Sppf_Dj As Decimal = Nothing
            Dim Spls_Dj As Decimal = Nothing
            Dim dw As String = Nothing

            ' Fills txm, spmc, dw and the two prices by reference from bkid; only the barcode and
            ' name are shown.
            SP.Get_Sp_txm_mc_dw_dj(bkid, txm, spmc, dw, Sppf_Dj, Spls_Dj)

            lbdjbh.Text = Djbh
            lbtxm.Text = txm
            lbspmc.Text = spmc

            Dim dwbh As String = ""
            Dim dwmc As String = ""
            ' Returns the document's unit number and name by reference; only the name is
            ' displayed.
            Get_DJ_dwbh_dwmc(Djbh, DjType, dwbh, dwmc)
            lbkhmc.Text = dwmc

            SqlStr = "select 日期 ,数量 as 提货数量, 备注,保存时间 from 提货进度表"
            ' Doubling single quotes lets the text keys sit inside SQL literals; bkid is a Long,
            ' so it is appended as a bare number.
            SqlStr = SqlStr & " where 单据编号='" & Replace(Djbh, "'", "''") & "' and 单据类型='" & Replace(DjType, "'", "''") & "'"
            SqlStr = SqlStr & " and bkid=" & bkid
            SqlStr = SqlStr & " order by  日期"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SqlReader)
            Console.WriteLine(SqlReader.HasRows)
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SqlReader
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = strSumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = StrSumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
            ' The fill from the reader must run before OC_Dt_To_Dgv, which binds the filled table
            ' to DGV.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查看商品的提货操作记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on success or failure, closing the reader, restoring the cursor and closing the
            ' prompt opened before the query.
            If Not IsNothing(SqlReader) Then SqlReader.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only the right button opens the grid's context handling; other buttons are ignored.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

End Class
