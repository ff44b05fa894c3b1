' Changes the grade of every member listed in a grid handed in by the caller. The constructor
' closes the form when the permission check returns False. One button sets all members to the
' grade chosen in the combo box, saving each member's old and new grade and then one system log
' entry. Two other buttons collect the card numbers and pass them to Class_hy to move every member
' up or down one grade.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmhyxx_chg_nj
    ''' <summary>
    ''' Every row of this grid counts as a member to change, not just selected rows, and each row
    ''' needs a "会员卡号" cell.
    ''' </summary>
    Private DGV As DataGridView
    Private HY As New Class_hy
    Public Sub New(ByRef _Dgv As DataGridView)
        InitializeComponent()
        Call SetIcon(Me)
        DGV = _Dgv
        If OC_Check_Ygqx("更改会员", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click
        Dim frm As New frmhyxx_chg_nj_looklist
        ' A newly created form is never Nothing or disposed, so Show always runs.
        If frm Is Nothing OrElse frm.IsDisposed = True Then
        Else
            frm.Show()
        End If
    End Sub
    Private Sub frmhyxx_chg_nj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Fill_hyxx_nj(cmbnj)
    End Sub
    Private Sub btnchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg.Click
        Try
            Dim old_nj As String
            Dim hykh As String
            Dim i As Integer
            For i = 0 To DGV.Rows.Count - 1
                hykh = DGV.Rows(i).Cells("会员卡号").Value
                ' The old grade is read before the update so the change record can hold both the
                ' old and the new value.
                old_nj = HY.HY_Read_nj(hykh)
                ' Quotes are doubled for the SQL literal; an exception stops the loop and leaves
                ' earlier rows already changed.
                CNmain.RunSql("update 会员信息 set 年级 =  '" & Replace(cmbnj.Text, "'", "''") & "'  where 会员卡号='" & Replace(hykh, "'", "''") & "'")
                HY.Hy_nj_write_hy_up_rec(hykh, Now(), old_nj, cmbnj.Text, "批量更改会员的年级,新年级=" & cmbnj.Text)
            Next
            Call Sysrec_Add(Now(), OC_Curr_Gh, "批量更改会员的年级,新年级=" & cmbnj.Text)
            MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个会员被更改", vbInformation)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Sub btnup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnup.Click
        Try
            Dim i, hk_index As Integer
            Dim hk() As String = Nothing
            hk_index = -1
            For i = 0 To DGV.Rows.Count - 1
                hk_index = hk_index + 1
                ' The array grows by one per row, so 3 rows give hk(0..2) and hk_index 2, reported
                ' as 3; with no rows hk_index stays -1.
                ReDim Preserve hk(hk_index)
                hk(hk_index) = DGV.Rows(i).Cells("会员卡号").Value
            Next
            If hk_index > -1 Then
                ' True moves up one grade, and btndown passes False to move down.
                HY.hy_nj_up_proc(hk, True, "批量更改会员的年级:升一级")
                Call Sysrec_Add(Now(), OC_Curr_Gh, "批量更改会员的年级:升一级")
                MsgBox("操作完成！" & vbCrLf & "共有:" & (hk_index + 1).ToString & " 个会员被更改", vbInformation)
            Else
                MessageBox.Show("没有选中会员!")
            End If
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btndown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndown.Click
        Try
            Dim i, hk_index As Integer
            Dim hk() As String = Nothing
            hk_index = -1
            For i = 0 To DGV.Rows.Count - 1
                hk_index = hk_index + 1
                ReDim Preserve hk(hk_index)
                hk(hk_index) = DGV.Rows(i).Cells("会员卡号").Value
            Next
            If hk_index > -1 Then
                HY.hy_nj_up_proc(hk, False, "批量更改会员的年级:降一级")
                Call Sysrec_Add(Now(), OC_Curr_Gh, "批量更改会员的年级:降一级")
                MsgBox("操作完成！" & vbCrLf & "共有:" & (hk_index + 1).ToString & " 个会员被更改", vbInformation)
            Else
                MessageBox.Show("没有选中会员!")
            End If
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
