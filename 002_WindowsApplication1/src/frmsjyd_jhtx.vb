' Shows a DataTable passed in by the caller in a grid, totals its "预订数量" column, and lets the user
' open the selected row's document or confirm with OK. The table is stored in the constructor but
' bound only in Shown, and the total is computed after binding. F2 and F5 call the same handlers
' as the two buttons.
Imports WindowsApplication1.MyProg

Public Class frmsjyd_jhtx
    Private DT As DataTable
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Sub New(ByRef _dt As DataTable)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        DT = _dt
    End Sub

    Private Sub frmsjyd_jhtx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                Call btnok_Click(Me, Nothing)
            Case Keys.F5
                Call btnlook_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub frmsjyd_jhtx_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CLass_Dgv.T_Dt = DT
        CLass_Dgv.T_Dgv = DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True
        CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()
        Call disp_hjsl()
    End Sub

    ''' <summary>
    ''' Reads the bound grid rows, not DT, so it must run after OC_Dt_To_Dgv; with no rows the label
    ''' shows zero formatted.
    ''' </summary>
    Private Sub disp_hjsl()
        Me.lbhjsl.Text = "0"
        Dim hjsl As Decimal = 0
        For Each dgvr As DataGridViewRow In Me.DGV.Rows
            Dim j As Decimal = OC_DbFiledVal_Ret_DecimalVal(dgvr.Cells("预订数量").Value)
            hjsl += j
        Next
        Me.lbhjsl.Text = hjsl.ToString(OC_format_Num)
    End Sub
    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
        ' On a modal dialog, setting DialogResult closes the form and returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnlook_Click(sender As Object, e As EventArgs) Handles btnlook.Click, DGV.DoubleClick
        Dim ywdjno As String = ""
        ' Stops before reading "预订单号" when no row is selected, for example when the grid is empty.
        If IsNothing(DGV.CurrentRow) = True Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ywdjno = DGV.CurrentRow.Cells("预订单号").Value.ToString
        Call Look_YWDJ(YwDj_Type.Sjyd, ywdjno, False, False)
    End Sub

End Class
