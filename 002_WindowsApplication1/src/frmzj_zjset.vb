Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' 租金设置: the rent, rental days and overdue rent of each product category, for members and for
''' walk-in renters, as Class_SP.Get_SP_Zj_Zq_Cqzj reads them from 租金设置. The selected
''' categories are changed together through frmzj_zjset_select_chg.
''' </summary>
Public Class frmzj_zjset
    ''' <summary>
    ''' Shared by every Disp_zjset call, which replaces its table each time the settings are
    ''' reloaded.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' Users without the 租借归还_设置租金 right see the form close at once.
        If Not OC_Check_Ygqx("租借归还_设置租金", True, "") Then Me.Close()

    End Sub

    Private Sub frmzj_zjset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Disp_zjset()
    End Sub

    ''' <summary>
    ''' One row a product category; a category without a 租金设置 row shows zeros.
    ''' </summary>
    Public Sub Disp_zjset()
        ' Every category of 项目 "商品" is listed, whether or not it has a rent row, because of the
        ' left join.
        CLass_Dgv.T_Dt = MyProg.Get_CNmain_Dt("select a.[类别],b.[散客租金],b.[散客租期],b.[散客超期租金],b.[会员租金],b.[会员租期],b.[会员超期租金]" &
                                              " from [类别] a left join [租金设置] b on a.[类别]=b.[类别] where a.[项目]=? order by a.[顺序]", "商品")
        For Each R As DataRow In CLass_Dgv.T_Dt.Rows
            For Each C As DataColumn In CLass_Dgv.T_Dt.Columns
                ' Every empty rent field becomes 0, so the grid and the edit dialog show 0 for an
                ' unset category instead of a blank.
                If C.ColumnName <> "类别" AndAlso IsDBNull(R(C)) Then R(C) = 0
            Next
        Next
        CLass_Dgv.T_Dgv = DGV
        CLass_Dgv.T_Sumcol_Text = ""
        ' No totals row is shown.
        CLass_Dgv.T_Sumcol_hjcols = {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True
        CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()
    End Sub

    ''' <summary>
    ''' Double-clicking the grid opens the same editor as the button.
    ''' </summary>
    Private Sub Btnchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnchg.Click, DGV.DoubleClick
        If DGV.CurrentRow Is Nothing Then MsgBox("请先在表格中选取类别！") : Exit Sub
        Dim Lb As New List(Of String)
        ' Every selected category gets the same values. When nothing is selected, only the current
        ' row is changed (254).
        For Each R As DataGridViewRow In DGV.SelectedRows
            Lb.Add(R.Cells("类别").Value.ToString)
        Next
        If Lb.Count = 0 Then Lb.Add(DGV.CurrentRow.Cells("类别").Value.ToString)

        Dim F As New frmzj_zjset_select_chg
        ' The dialog starts from the current row's values, even when several categories are
        ' selected.
        With DGV.CurrentRow
            F.nudskzj.Value = OC_DbFiledVal_Ret_DecimalVal(.Cells("散客租金").Value)
            F.nudskzq.Value = OC_DbFiledVal_Ret_DecimalVal(.Cells("散客租期").Value)
            F.nudskcqzj.Value = OC_DbFiledVal_Ret_DecimalVal(.Cells("散客超期租金").Value)
            F.nudhyzj.Value = OC_DbFiledVal_Ret_DecimalVal(.Cells("会员租金").Value)
            F.nudhyzq.Value = OC_DbFiledVal_Ret_DecimalVal(.Cells("会员租期").Value)
            F.nudhycqzj.Value = OC_DbFiledVal_Ret_DecimalVal(.Cells("会员超期租金").Value)
        End With
        ' Cancelling saves nothing.
        If F.ShowDialog() <> Windows.Forms.DialogResult.OK Then F.Dispose() : Exit Sub

        ' The grid is reloaded only when every category was saved.
        If Save_zjset(Lb, F.nudskzj.Value, F.nudskzq.Value, F.nudskcqzj.Value, F.nudhyzj.Value, F.nudhyzq.Value, F.nudhycqzj.Value) Then Disp_zjset()
        F.Dispose()
    End Sub

    ''' <summary>
    ''' Replaces the 租金设置 row of each category.
    ''' </summary>
    Public Function Save_zjset(ByVal Lb As List(Of String), ByVal Skzj As Decimal, ByVal Skzq As Decimal, ByVal Skcqzj As Decimal, ByVal Hyzj As Decimal, ByVal Hyzq As Decimal, ByVal Hycqzj As Decimal) As Boolean
        Dim Cn As OleDbConnection = Nothing
        Try
            CNmain.Get_Oledb(Cn)
            For Each L As String In Lb
                ' Deleting before inserting leaves each category with exactly one row, whether or
                ' not it had one before.
                Dim Del As New OleDbCommand("delete from [租金设置] where [类别]=?", Cn)
                Del.Parameters.AddWithValue("lb", L)
                Del.ExecuteNonQuery()
                Dim Ins As New OleDbCommand("insert into [租金设置] ([类别],[散客租金],[散客租期],[散客超期租金],[会员租金],[会员租期],[会员超期租金]) values (?,?,?,?,?,?,?)", Cn)
                ' Parameters are bound by position, so this order must match the column list of
                ' the insert.
                For Each V As Object In New Object() {L, Skzj, Skzq, Skcqzj, Hyzj, Hyzq, Hycqzj}
                    Ins.Parameters.AddWithValue("?", V)
                Next
                Ins.ExecuteNonQuery()
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("保存租金设置失败！" & vbCrLf & ex.Message)
            ' Categories before the failing one stay saved; the caller then skips the reload.
            Return False
        End Try
    End Function

    Private Sub Btnusergroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnusergroup.Click
        Dim F As New frmzj_usergroup_Find
        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

End Class
