' Shows, in a grid, the saved delivery addresses for the member card number passed to the
' constructor, and in single-select mode hands the chosen address id back to the caller. The list
' is queried and bound when the form is first shown and again on each Find. Choosing a row stores
' its shdzid in select_shdzid and sets DialogResult to OK, which closes a modal form so the caller
' can read the field. Call Set_Window_Work_State before showing the form to reveal the select
' button.
Option Compare Text
Imports System.Data.OleDb
Public Class frmset_hyxcx_khsh_address_list
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Dim hykh As String = ""
    Public select_shdzid As String = ""
    Public Sub New(ByVal _hykh As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        hykh = _hykh
    End Sub

    Private Sub me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        load_list()
    End Sub

    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Select Case _Work_State_str
            ' Only the exact text "单选" shows the select button; any other value hides it.
            Case "单选"
                btnselect_simp.Visible = True
            Case Else
                btnselect_simp.Visible = False
        End Select
        Return True
    End Function

    Private Sub load_list()
        Dim RD As OleDbDataReader = Nothing
        Dim Sql As String
        Try
            ' Single quotes in the card number are doubled so it stays inside the SQL literal,
            ' e.g. ab'c becomes ab''c.
            Sql = "select shdzid,省,市,区,详细地址,邮编,电话,手机,收货人,默认 from 微商城_客户收货地址 where 会员卡号='" & Replace(hykh, "'", "''") & "'"
            Call CNmain.RunSql(Sql, RD)

            ' A new table on every load makes a reload replace the previous rows instead of adding
            ' to them.
            Dt = New DataTable
            Dt.Load(RD)

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & DGV.Name
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The id column stays in the table because Ret_id reads it, but the user does not see
            ' it.
            DGV.Columns("shdzid").Visible = False
            DGV.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells

        Catch ex As Exception
            MessageBox.Show("装入客户的收货地址列表失败!" & vbCrLf & ex.Message)
        End Try

    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        load_list()
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim fs As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "地址", "")
        If fs Is Nothing OrElse fs.IsDisposed Then Exit Sub
        fs.ShowDialog()
        fs.Dispose()
    End Sub

    Private Sub btnselect_simp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselect_simp.Click
        If btnselect_simp.Visible = True Then
            Ret_id()
        End If
    End Sub

    Private Sub Ret_id()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格的行！", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Setting DialogResult closes the modal form and returns OK to the caller.
        select_shdzid = DGV.Rows(DGV.CurrentRow.Index).Cells("shdzid").Value.ToString
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
