' Modal picker that lists the temporarily saved entries of one business type and hands back the
' chosen entry name. The constructor stores the type, and the Shown event loads the 临时保存 rows into
' the grid. Enter, double-click, F2 or the OK button each run Select_Rec, which asks for
' confirmation and then closes with OK. Callers read TC_REC_mc after an OK result.
Option Compare Text

Imports System.Windows.Forms
Imports WindowsApplication1.MyProg

Public Class frmselect_tempsave

#Region "  窗体变量"
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable
    ''' <summary>
    ''' Stays empty until Select_Rec confirms a row, so it only holds a chosen name when the dialog
    ''' returned OK.
    ''' </summary>
    Public TC_REC_mc As String = ""
    Private Ywlx As String = ""
#End Region
    Public Sub New(_ywlx As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Ywlx = _ywlx
    End Sub
    Private Sub frmtempsave_select_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Dgv_Load()
    End Sub


    Private Sub me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                btnok_Click(Me, Nothing)
            Case Keys.F5
                Btncancel_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub Dgv_Load()
        Dim SqlStr As String = "", da As OleDb.OleDbDataReader = Nothing
        Try
            ' Single quotes in the type are doubled so the value stays inside the SQL string
            ' literal.
            SqlStr = "select distinct 名称,记录数 from 临时保存 where 业务类型='" & Replace(Ywlx, "'", "''") & "' order by 名称"
            CNsys.RunSql(SqlStr, da)
            Dt.Load(da)
            DGV.DataSource = Dt
            DGV.Columns(0).Width = 320
        Catch ex As Exception
            MessageBox.Show("读取临时保存文件失败！" & vbCrLf & ex.Message)
        Finally
            ' Runs on success or failure, so the reader is closed even when Load or the grid
            ' binding throws.
            If Not IsNothing(da) Then da.Close()
        End Try
    End Sub

    Private Sub Btncancel_Click(sender As System.Object, e As System.EventArgs) Handles Btncancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(sender As System.Object, e As System.EventArgs) Handles btnok.Click
        Select_Rec()
    End Sub

    Private Sub DGV_DoubleClick(sender As Object, e As System.EventArgs) Handles DGV.DoubleClick
        Select_Rec()
    End Sub

    Private Sub DGV_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid from moving the current row down before the
            ' selection is read.
            e.Handled = True
            Select_Rec()
        End If
    End Sub

    Private Sub Select_Rec()
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先选持一笔要弹出的记录！")
            Exit Sub
        End If
        If MessageBox.Show("您确认要读取  【" & DGV.CurrentRow.Cells("名称").Value.ToString & "】 吗？" & vbCr & "注:读取后此笔记录将不再保留！", "读取", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        TC_REC_mc = DGV.CurrentRow.Cells("名称").Value.ToString
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
