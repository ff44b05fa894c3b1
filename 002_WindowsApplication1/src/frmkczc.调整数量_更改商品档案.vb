' Changes the quantity of grid rows through an input dialog, recomputes each changed row's two
' amount columns, and passes the row with its old quantity and amounts to JE_Row_Chg; a menu
' handler also opens a batch product-record dialog on the same grid. Target rows are every row,
' the checked rows, or else the current row.
Option Compare Text

Imports System.Web
Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Xml.Serialization
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Drawing.Imaging

Partial Public Class frmkczc
    Inherits System.Windows.Forms.Form

#Region "事件"
    Private Sub Chg_SL()
        Dim num_new As Decimal
        Using Fom2 As New Frminput_Chg_SL(Mdl_全局变量.YwDj_Type.Zc_zsd)
        If Fom2 Is Nothing OrElse Fom2.IsDisposed = True Then Exit Sub
        If Fom2.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim DRow() As Integer
        ReDim DRow(-1)
        Dim N As Integer = -1
        Dim Row_All As Boolean = False
        Dim SL_Old As Decimal
        Dim J_Old As Decimal
        Dim CB_Old As Decimal

        ' Walks from the last row to the first, so DRow holds indices in descending order.
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If Fom2.OptRow_All.Checked = True Then
                N = N + 1
                ReDim Preserve DRow(N)
                DRow(N) = i
                Row_All = True
            Else
                If DGV.Rows(i).Cells("选取").Value = True Then
                    N = N + 1
                    ReDim Preserve DRow(N)
                    DRow(N) = i
                    Row_All = True
                End If
            End If
        Next

        ' Falls back to the current row only when neither option produced a row.
        If Row_All = False Then
            If DGV.CurrentRow Is Nothing = False Then
                N = N + 1
                ReDim Preserve DRow(N)
                DRow(N) = DGV.CurrentRow.Index
                Row_All = True
            End If
        End If
        ' If DRow is still empty, its upper bound is -1, so this loop is skipped and the summary
        ' reports 0 rows.
        For i As Integer = 0 To DRow.GetUpperBound(0)
            With DGV.Rows(DRow(i))
                SL_Old = .Cells("数量").Value
                J_Old = .Cells("码洋").Value
                CB_Old = .Cells("实洋").Value
                ' Example: input 5 on a quantity of 3 gives 5 (set), 8 (add) or 15 (multiply).
                If Fom2.OptSL_New.Checked = True Then num_new = CDec(Fom2.TxtSL.Text)
                If Fom2.OptSL_Add.Checked = True Then num_new = CDec(Fom2.TxtSL.Text) + .Cells("数量").Value
                If Fom2.OptSL_x.Checked = True Then num_new = CDec(Fom2.TxtSL.Text) * .Cells("数量").Value
                ' Rows updated before the one that fails keep their new values, and the summary
                ' message is skipped.
                If num_new < MyVal.OC_Max_Val Then
                    .Cells("数量").Value = num_new
                Else
                    MessageBox.Show("第 " & (.Index + 1).ToString & " 行的数量过大，修改失败！")
                    Exit Sub
                End If
                ' Example: quantity 8 with unit price 2.5 gives 20.
                .Cells("码洋").Value = .Cells("数量").Value * .Cells("单价").Value
                .Cells("实洋").Value = .Cells("数量").Value * .Cells("成本单价").Value

                ' Passes the values captured before this row changed, together with mode 3.
                Call JE_Row_Chg(3, DGV.Rows(DRow(i)), SL_Old, J_Old, CB_Old)
            End With
        Next

        MessageBox.Show("已对 " & (DRow.GetUpperBound(0) + 1) & " 行的商品做了数量修改。", "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Using
    End Sub

    Private Sub 批量更改商品档案ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 批量更改商品档案ToolStripMenuItem.Click
        ' Passes the grid itself, so the dialog works on these rows.
        Using Fom2 As New FrmDoc_Tool_Chg(DGV)
        If Fom2 Is Nothing OrElse Fom2.IsDisposed = True Then Exit Sub
        Fom2.ShowDialog()
        End Using
    End Sub

#End Region

End Class
