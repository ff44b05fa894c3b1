Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' One machine number and its four default warehouses, picked from the warehouses of the store
''' named in Fill_Ck, for FrmStore_Ck_Jqbh, which checks the number and writes the row.
''' </summary>
Public Class Frmlb_jqbh

    ''' <summary>
    ''' Fills the four warehouse lists with the warehouses of StoreName, in their order.
    ''' </summary>
    Public Sub Fill_Ck(ByVal StoreName As String)
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select [名称] from [仓库信息] where [门店名称]='" & StoreName.Replace("'", "''") & "' order by [顺序]", rs)
            While rs.Read
                For Each cmb As ComboBox In New ComboBox() {cmbls, cmbpf, cmbjh, cmbzj}
                    cmb.Items.Add(rs("名称").ToString)
                Next
            End While
        Catch ex As Exception
            MsgBox("读取仓库信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try
    End Sub

    Private Sub focusmove_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtJqbh.KeyDown, cmbls.KeyDown, cmbpf.KeyDown, cmbjh.KeyDown, cmbzj.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        TxtJqbh.Text = OC_Str_Rules(TxtJqbh.Text)
        If TxtJqbh.Text = "" Then
            MsgBox("机器编号不可以为空！")
            Exit Sub
        End If
        ' The machine works in these warehouses, so each one must be chosen.
        For Each cmb As ComboBox In New ComboBox() {cmbls, cmbpf, cmbjh, cmbzj}
            If cmb.Text = "" Then
                MsgBox("请选择机器默认的仓库！")
                cmb.Focus()
                Exit Sub
            End If
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
