' Wraps a caller's DataGridView in the change form, and closes the form at once when the
' OC_Check_Ygqx check on "更改商品" returns False.
Imports System.Data.SqlClient
Partial Public Class FrmDoc_Tool_Chg

    Public Sub New(ByRef _Dgv As DataGridView)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        DGV = _Dgv
        If OC_Check_Ygqx("更改商品", True, "") = False Then
            Close()
            Exit Sub
        End If
    End Sub
    Dim Item_Type As String = "商品"

    Private select_row_flag As Boolean = True
    ''' <summary>
    ''' Starts at -1, below any valid row index.
    ''' </summary>
    Dim Dgv_chg_rownum As Integer = -1


    Private Sub TabPage_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
