' Shows the rows of [默认机器信息] in a read-only grid so the user can pick one, and returns that row's
' 机器编号 through Get_jqbh when the dialog closes with OK. Disp_list runs on Load and fills the grid.
' When the form is first shown with no rows, Shown keeps opening FrmStore_Ck_Jqbh and reloading
' until a row exists; if the user declines, the whole application ends.
Option Compare Text

Public Class FrmSet_Jqbh_default
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New Text.StringBuilder
    Private Dt As New DataTable

    Private Select_jqbh As String = ""

    Public Sub New()
        InitializeComponent()
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub

    Private Sub FrmYgxx_find_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Disp_list()
    End Sub

    Public Sub Disp_list()
        Dim Dr_odb As OleDb.OleDbDataReader = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            SqlStr = New Text.StringBuilder
            ' 原机器编号 repeats 机器编号 under a second name. Disp_list hides it, so renaming this alias
            ' breaks that step.
            SqlStr.Append("select 机器编号,门店名称,零售仓库,批发仓库,进货仓库,租借仓库,机器编号 as 原机器编号 from [默认机器信息] order by 机器编号 ")
            CNmain.RunSql(SqlStr.ToString(), Dr_odb)
            Dt = New DataTable
            Dt.Load(Dr_odb)
            With CLass_Dgv
                .T_Add_NO = True
                .T_Dt = Dt
                .T_Dgv = DGV
                .T_Sumcol_Text = ""
                .T_Sumcol_hjcols = {}
                .T_RowHeadersVisible = False
                .T_table_Name = ""
                .OC_Dt_To_Dgv()
            End With
            DGV.ReadOnly = True
            DGV.Columns("原机器编号").Visible = False
        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed here whether the query and load worked or failed.
            If Not IsNothing(Dr_odb) Then Dr_odb.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncancel.Click
        Me.Close()
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        MyProg.Mdl_公共子程序.Show_Help("机器编号")
    End Sub

    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        ' An empty result means no data source or no selected row, so the dialog stays open. A
        ' selected row whose 机器编号 is empty also stays open.
        If Get_jqbh = "" Then
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public ReadOnly Property Get_jqbh() As String
        Get
            ' Each read resets the stored value and can show a message box, so reading it twice
            ' may prompt twice.
            Select_jqbh = ""
            If DGV.DataSource Is Nothing Then Return Select_jqbh
            If DGV.CurrentRow Is Nothing Then
                MsgBox("请先选择表格中的机器！", MsgBoxStyle.Information)
                Select_jqbh = ""
                Return Select_jqbh
            End If
            Select_jqbh = DGV.Rows(Me.DGV.CurrentRow.Index).Cells("机器编号").Value.ToString
            Return Select_jqbh
        End Get
    End Property


    Private Sub DGV_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        ' Double-clicking does the same as the Select button.
        Me.BtnSelect_Click(Me, Nothing)
    End Sub

    Private Sub FrmSet_Jqbh_default_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim FrmSet_jqbh_add As FrmStore_Ck_Jqbh
        If DGV.DataSource Is Nothing Then GoTo L1
        If DGV.Rows.Count = 0 Then GoTo L1
        Exit Sub
L1:
        ' The loop ends only when rows exist after a reload or the add form is unusable. Answering
        ' No calls End, which ends the process.
        Do While True
            If DGV.Rows.Count > 0 Then Exit Do
            If MessageBox.Show("系统中不能找到一个机器编号，需要至少一个机器编号，您现在需要添加吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                MessageBox.Show("系统不能指定机器编号，软件将退出!")
                End
            End If
            FrmSet_jqbh_add = New FrmStore_Ck_Jqbh
            If FrmSet_jqbh_add Is Nothing OrElse FrmSet_jqbh_add.IsDisposed Then Exit Do
            FrmSet_jqbh_add.ShowDialog()
            FrmSet_jqbh_add.Dispose()
            ' Reloading refreshes the grid so Rows.Count shows any machine just added.
            Me.Disp_list()
        Loop
    End Sub
End Class
