' Bulk-renames member card numbers taken from the "会员卡号" column of a grid supplied by the caller,
' by text substitution. get_all_hykh_and_newHykh fills three parallel arrays: original numbers,
' proposed new numbers and remark strings. It then clears any proposal that collides with an
' existing card or with an earlier proposal. The preview button shows these arrays in a report.
' The OK button applies each remaining proposal through HY.Hy_Chg_Hykh after confirmation. Both
' buttons rely on the builder having just reset and refilled the shared counters and arrays.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class frmhyxx_chg_hykh
    Private DGV As DataGridView
    Sub New(ByRef _Dgv As DataGridView)

        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        DGV = _Dgv

        ' If the "更改会员" permission check fails, the constructor returns before the grid reference
        ' is stored.
        If OC_Check_Ygqx("更改会员", True, "") = False Then
            Me.Close()
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' hyknum and ok_hyknum are last-index counters, so -1 means none and the real counts are value
    ''' + 1; souhykh, newhykh and bz stay index-aligned.
    ''' </summary>
    Dim hyknum As Integer = -1, souhykh() As String = Nothing, newhykh() As String = Nothing, bz() As String = Nothing, ok_hyknum As Integer = -1
    Dim HY As New Class_hy
    Private Function get_all_hykh_and_newHykh() As Boolean
        hyknum = -1 : souhykh = Nothing : newhykh = Nothing : ok_hyknum = -1
        ' The message box and the False return are the only results when validation fails; the
        ' arrays stay cleared.
        If optall.Checked = False And optfirst_1.Checked = False And oprany_1.Checked = False Then
            MessageBox.Show("请先选择一种文字替换方式!")
            Return False
        End If
        If txtsoubh.Text = "" Then
            MessageBox.Show("原卡号包含的文字不可为空")
            Return False
        End If
        For i As Integer = 0 To DGV.Rows.Count - 1
            Dim Tstr = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("会员卡号").Value)
            ' Rows with an empty card number are skipped entirely and take no slot in the arrays.
            If Tstr = "" Then Continue For
            hyknum += 1
            ReDim Preserve souhykh(hyknum), newhykh(hyknum), bz(hyknum)
            souhykh(hyknum) = Tstr
            newhykh(hyknum) = ""
            bz(hyknum) = ""

            Dim serstr As String = txtsoubh.Text, serlen As Integer = serstr.Length()
            Dim tihstr As String = txtnewbh.Text
            ' A card shorter than the search text keeps an empty proposal and an empty remark, so
            ' it is silently left unchanged.
            If Tstr.Length < serlen Then Continue For
            ' Prefix mode only matches at position 0; e.g. card "AB123", search "AB", replace "X"
            ' gives "X123", while "1AB2" is marked 不匹配.
            If optfirst_1.Checked = True Then
                Dim tIndex As Integer = Tstr.IndexOf(serstr) ' first index
                If tIndex <> 0 Then
                    bz(hyknum) = "不匹配"
                    Continue For
                Else '可以替换
                    Dim newstr = tihstr & Tstr.Substring(serlen, Tstr.Length - serlen)
                    If newstr = "" Then
                        bz(hyknum) = "新卡号不能为空"
                        Continue For

                    End If
                    newhykh(hyknum) = newstr
                End If
            End If

            If oprany_1.Checked = True Then
                '*******************从任意位置第一个
                Dim tIndex As Integer = Tstr.IndexOf(serstr) ' first index
                If tIndex = -1 Then
                    bz(hyknum) = "不匹配"
                    Continue For
                Else '可以替换
                    ' Only the first occurrence is replaced; e.g. "1AB2AB" with "AB"→"X" gives
                    ' "1X2AB".
                    Dim newstr = Tstr.Substring(0, tIndex) & tihstr & Tstr.Substring(tIndex + serlen, Tstr.Length - tIndex - serlen)
                    If newstr = "" Then
                        bz(hyknum) = "新卡号不能为空"
                        Continue For
                    End If
                    newhykh(hyknum) = newstr
                End If
            End If

            If optall.Checked = True Then
                Dim tIndex As Integer = Tstr.IndexOf(serstr) ' first index
                If tIndex = -1 Then '不匹配
                    bz(hyknum) = "不匹配"
                Else  '可以匹配
                    ' Every occurrence is replaced, so "1AB2AB" becomes "1X2X".
                    Dim newstr = Tstr.Replace(serstr, tihstr)

                    If newstr = "" Then
                        bz(hyknum) = "新卡号不能为空"
                        Continue For
                    End If
                    newhykh(hyknum) = newstr
                End If
            End If

        Next
        ' Existing-card collisions are checked first, then clashes with earlier proposals, so the
        ' earlier row keeps a duplicated new number. Under Option Compare Text these equality
        ' tests ignore case.
        For k As Integer = 0 To hyknum
            If HY.is_Exist_hykh(newhykh(k)) = True Then
                newhykh(k) = ""
                bz(k) = "新卡号与现在卡号会重复"
            End If
            For j As Integer = 0 To k - 1
                If newhykh(k) <> "" AndAlso newhykh(j) = newhykh(k) Then
                    newhykh(k) = ""
                    bz(k) = "新卡号与其他新卡号会重复"
                End If
            Next
            If newhykh(k) <> "" Then ok_hyknum += 1
        Next
        If ok_hyknum = -1 Then
            MessageBox.Show("没有匹配到可替换的会员卡号")
            Return False
        End If
        Return True
    End Function
    Private Sub btnchgcpbh_cpqd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgcpbh_cpqd.Click
        Try
            get_all_hykh_and_newHykh()
            ' The report still opens when no row is changeable, as long as at least one card was
            ' read.
            If hyknum = -1 Then Exit Sub
            Dim frmFR As New frmFrom_Report
            frmFR.LBmain.Text = "匹配替换的会员清单"
            frmFR.Text = frmFR.LBmain.Text
            frmFR.LB1.Text = "共有：" & (hyknum + 1).ToString & " 个会员，其中匹配到可修改的有：" & (ok_hyknum + 1).ToString & " 个会员"
            frmFR.lb2.Text = "会员清单:"
            frmFR.Disp_ret_hy_chg_hykh_report(souhykh, newhykh, bz)
            frmFR.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnchgcpbh_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgcpbh_ok.Click
        Try

            get_all_hykh_and_newHykh()
            If ok_hyknum = -1 Then Exit Sub
            If MessageBox.Show("将有 " & (ok_hyknum + 1).ToString & " 个会员匹配到会被更改，您确认吗？", "确认", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Dim i As Integer
            ' Updates run one by one; on the first failure the loop stops and earlier cards stay
            ' changed.
            For i = 0 To hyknum
                If newhykh(i) <> "" Then
                    If HY.Hy_Chg_Hykh(souhykh(i), newhykh(i)) = False Then
                        Prompt_Proc_Close()
                        Exit Sub
                    End If
                End If
            Next
            Prompt_Proc_Close()
            MsgBox("操作完成！" & vbCrLf & "共有:" & (ok_hyknum + 1).ToString & " 个会员被更改", vbInformation)
        Catch ex As Exception
            Prompt_Proc_Close()
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

End Class
