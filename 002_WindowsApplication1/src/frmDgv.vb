' Shows the grid DGV of documents for one business type, which is set at construction and kept in
' Ywlx; the user can print the grid or open the selected row's document through Look_YWDJ.
Imports WindowsApplication1.MyProg

Public Class frmDgv
    Dim Ywlx As String = ""
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print form gets the grid, a key made of form and grid names (for example
        ' "frmDgv.DGV"), and LBmain's text.
        Dim Print = New frmprndgv(DGV, Me.Name & "." & DGV.Name, LBmain.Text, "")
        ' The dialog is only shown if the print form was not already disposed.
        If Print Is Nothing OrElse Print.IsDisposed Then Exit Sub
        Print.ShowDialog()
        Print.Dispose()
    End Sub
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click
        Dim DjBH As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' Requires a "单据编号" column whose value is not Nothing in the current row.
        DjBH = DGV.CurrentRow.Cells("单据编号").Value.ToString
        Look_YWDJ(Ywlx, DjBH, False, False)
    End Sub
    Sub New(ByVal _Ywlx As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.Ywlx = _Ywlx
    End Sub
End Class
