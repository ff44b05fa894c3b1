' Applies bulk edits to the bookinfo rows picked in the grid DGV: category, yes/no flags, a chosen
' discount column, a price derived from another price, and per-member-class discounts in book会员折扣.
' The Load handler fills the option lists and then calls get_Dgv_chg_row, which records the target
' grid row indices in Dgv_chg_row and the last used index in Dgv_chg_rownum. Every button handler
' loops over those indices, runs one SQL statement per row keyed by the row's bkid cell, and
' reports Dgv_chg_rownum + 1 as the count.
Option Compare Text

Imports WindowsApplication1.MyProg

Partial Public Class FrmDoc_Tool_Chg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the lists first and resolves the target rows last; if no row qualifies the form shows
    ''' a message and closes before the user can act.
    ''' </summary>
    Private Sub frmDOC_Tool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_hylb(cmbnewhylb)
        Fill_hylb(cmbsouhylb)
        txtchghylb_addzk.Text = "0.0000"

        Fill_hylb(cmbhylb)

        cmbqtsx1.fill_data("其它属性1", True)
        cmblb.fill_data("商品", True)

        Fill_gys_Cmb_bh_mc(Nothing, cmbgys)
        cmbgys.Items.Add("")
        cmbgys.Text = ""


        cmbzk.Items.Clear()
        cmbzk.Items.Add("零售折扣")
        cmbzk.Items.Add("最低零售折扣")

        cmbzk.Items.Add("批发折扣1")
        cmbzk.Items.Add("批发折扣2")
        cmbzk.Items.Add("批发折扣3")
        cmbzk.Items.Add("批发折扣4")
        cmbzk.Items.Add("最低批发折扣")
        cmbzk.Items.Add("进货折扣")
        cmbzk.Items.Add("会员折扣")

        cmbzk.Items.Add("提成点数")


        ' The source list has one entry, 最后进货折扣, that the target lists lack, so that value can be
        ' read but not chosen as a column to write.
        cmbsouzk.Items.Clear()
        cmbsouzk.Items.Add("零售折扣")
        cmbsouzk.Items.Add("最低零售折扣")

        cmbsouzk.Items.Add("批发折扣1")
        cmbsouzk.Items.Add("批发折扣2")
        cmbsouzk.Items.Add("批发折扣3")
        cmbsouzk.Items.Add("批发折扣4")
        cmbsouzk.Items.Add("最低批发折扣")
        cmbsouzk.Items.Add("进货折扣")
        cmbsouzk.Items.Add("会员折扣")
        cmbsouzk.Items.Add("提成点数")
        cmbsouzk.Items.Add("最后进货折扣")


        cmbnewzk.Items.Clear()
        cmbnewzk.Items.Add("零售折扣")
        cmbnewzk.Items.Add("最低零售折扣")

        cmbnewzk.Items.Add("批发折扣1")
        cmbnewzk.Items.Add("批发折扣2")
        cmbnewzk.Items.Add("批发折扣3")
        cmbnewzk.Items.Add("批发折扣4")
        cmbnewzk.Items.Add("最低批发折扣")
        cmbnewzk.Items.Add("进货折扣")
        cmbnewzk.Items.Add("会员折扣")
        cmbnewzk.Items.Add("提成点数")


        cmbdjnew.Items.Clear()
        cmbdjnew.Items.Add("单价")
        cmbdjnew.Items.Add("成本单价")

        ' As with the discounts, the source price list has two entries, 进货单价 and 最后进货价, that the
        ' target list cmbdjnew does not offer.
        cmbdjsou.Items.Clear()
        cmbdjsou.Items.Add("单价")
        cmbdjsou.Items.Add("成本单价")
        cmbdjsou.Items.Add("进货单价")
        cmbdjsou.Items.Add("最后进货价")


        Fill_StoreName(cmbfdjg_sou, False, False, True)
        Fill_StoreName(cmbfdjg_dsg, False, False, True)
        ' Only cmbfdjg_dsg gets this extra entry beyond the store names; cmbfdjg_sou does not.
        cmbfdjg_dsg.Items.Add("商品档案里的价格折扣")

        Fill_Dw(cmbdw)
        Fill_zz(cmbzz)

        txttcds.Text = 0.ToString(OC_format_ZK_Xsd)

        select_sp()


        ' Needs DGV already populated, and select_sp runs just before this call.
        get_Dgv_chg_row()
        If Dgv_chg_rownum = -1 Then
            MessageBox.Show("表格中没有选中需要修改的商品")
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds Dgv_chg_row from scratch; Dgv_chg_rownum holds the last index, so -1 means no rows.
    ''' For example, with five rows, rows 1 and 3 ticked and row 4 a sum row, the result is {1, 3}
    ''' and Dgv_chg_rownum = 1.
    ''' </summary>
    Private Sub get_Dgv_chg_row()
        Dgv_chg_rownum = -1
        Dgv_chg_row = Nothing

        Dim Sum_row_flag As Boolean

        ' With no data source, no rows, or no 选取 column, the result stays empty and the caller
        ' closes the form.
        If IsNothing(DGV.DataSource) Then
            Exit Sub
        End If

        If DGV.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim r As Boolean = Check_DGV_ColName_Exist_Flag(DGV, "选取")
        If r = False Then
            Exit Sub
        End If

        Sum_row_flag = Check_Dgv_Last_Row_Is_SumRow_FLag()

        For i = 0 To DGV.Rows.Count - 1
            ' When select_row_flag is True the tick box is ignored and every row is taken.
            If select_row_flag = False And OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(i).Cells("选取").Value) = False Then
                Continue For
            End If

            ' A totals row at the end has no product behind it, so it is never added.
            If i = DGV.Rows.Count - 1 Then
                If Sum_row_flag = True Then
                    Continue For
                End If
            End If

            Dgv_chg_rownum = Dgv_chg_rownum + 1
            ' The array grows by one slot per accepted row while keeping the earlier entries.
            ReDim Preserve Dgv_chg_row(Dgv_chg_rownum)
            Dgv_chg_row(Dgv_chg_rownum) = i
        Next


        ' Falls back to the current row when nothing is ticked, unless that row is the totals row.
        If Dgv_chg_rownum = -1 Then
            If DGV.CurrentRow Is Nothing = False Then
                If DGV.CurrentRow.Index = DGV.Rows.Count - 1 And Sum_row_flag = True Then
                    Exit Sub
                End If

                Dgv_chg_rownum = Dgv_chg_rownum + 1
                ReDim Preserve Dgv_chg_row(Dgv_chg_rownum)
                Dgv_chg_row(Dgv_chg_rownum) = DGV.CurrentRow.Index

                ' Ticks the fallback row so the grid shows which row the edits will affect.
                DGV.CurrentRow.Cells("选取").Value = True
            End If
        End If

    End Sub


    Private Sub btnchglb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchglb.Click
        Try
            For i = 0 To Dgv_chg_rownum
                ' Single quotes in the category are doubled so the text stays a valid SQL literal.
                ' An exception ends the loop at that row and skips the completion message.
                CNmain.RunSql("update bookinfo set 类别='" & cmblb.Text.Replace("'", "''") & "' where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the category picker read-only for Item_Type and copies the chosen node text into cmblb
    ''' only when the dialog returns OK; the dialog is disposed either way.
    ''' </summary>
    Private Sub BtnLb_GEt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLb_GEt.Click
        Dim frm As frmlb = New frmlb
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.Set_Item_Type = Item_Type
        frm.Allow_Edit = False
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            cmblb.Text = frm.Get_SelectNode_Text
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Same picker, fixed to the 其它属性1 list, filling cmbqtsx1.
    ''' </summary>
    Private Sub Btnqtsx_GEt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnqtsx_GEt.Click
        Dim frm As frmlb = New frmlb
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.Set_Item_Type = "其它属性1"
        frm.Allow_Edit = False
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            cmbqtsx1.Text = frm.Get_SelectNode_Text
        End If
        frm.Dispose()
    End Sub


    Private Sub btnchg_zt_tzs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_zt_tzs.Click
        Try
            For i = 0 To Dgv_chg_rownum
                ' Checked is concatenated as the text True or False, which becomes the value
                ' written to 套装书. The four handlers below do the same for their own columns.
                CNmain.RunSql("update bookinfo set 套装书=" & Chktzs_flag.Checked & " where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnchg_zt_jf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_zt_jf.Click
        Try
            For i = 0 To Dgv_chg_rownum
                CNmain.RunSql("update bookinfo set 积分商品=" & Chkjfsp_flag.Checked & " where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnchg_zt_qk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_zt_qk.Click
        Try
            For i = 0 To Dgv_chg_rownum
                CNmain.RunSql("update bookinfo set 期刊=" & Chkqkflag.Checked & " where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub btnchg_zt_stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_zt_stop.Click
        Try
            For i = 0 To Dgv_chg_rownum
                CNmain.RunSql("update bookinfo set 停用=" & Chkstop_flag.Checked & " where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnchg_zt_kctx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_zt_kctx.Click
        Try
            For i = 0 To Dgv_chg_rownum
                CNmain.RunSql("update bookinfo set 库存提醒=" & Chkkctx_flag.Checked & " where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnchgzk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgzk.Click

        ' The column name is put straight into the SQL, so only text that exactly matches a listed
        ' item is accepted.
        If cmbzk.Text = "" Or Not cmbzk.Items.Contains(cmbzk.Text) Then
            MessageBox.Show("请先选择更改的折扣项目！")
            Exit Sub
        End If

        Dim r As Boolean

        Try
            ' Check_TextBox_To_ZK validates the entered discount; on False the handler stops
            ' before touching any row.
            r = Check_TextBox_To_ZK(txtchgzk_zk)
            If r = False Then
                Exit Sub
            End If


            For i = 0 To Dgv_chg_rownum
                ' The value is rounded in SQL to as many decimals as the discount display format
                ' has, as counted by Get_Xsd_lenger.
                CNmain.RunSql("update bookinfo set " & cmbzk.Text & "=round(" & CDec(txtchgzk_zk.Text) & "," & Get_Xsd_lenger(OC_format_ZK_Xsd) & ") where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next

            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' The 进货单价 branch of btnchgdj uses neither the factor nor the amount, so their panel is hidden
    ''' for that source.
    ''' </summary>
    Private Sub cmbdjsou_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbdjsou.SelectedValueChanged
        Select Case cmbdjsou.Text
            Case "进货单价"
                Panjhdj.Visible = False
            Case Else
                Panjhdj.Visible = True
        End Select
    End Sub
    Private Sub btnchgdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgdj.Click

        ' Both column names are spliced into the SQL, so each must match one of its list's items.
        If cmbdjnew.Text = "" Or cmbdjsou.Text = "" Or Not cmbdjnew.Items.Contains(cmbdjnew.Text) Or Not cmbdjsou.Items.Contains(cmbdjsou.Text) Then
            MessageBox.Show("请先选择更改的单价项目！")
            Exit Sub
        End If


        Try

            Select Case cmbdjsou.Text
                Case "进货单价"

                    For i = 0 To Dgv_chg_rownum
                        ' Here the new price is computed from the row's own 进货折扣 and 单价, not from
                        ' the entered inputs.
                        CNmain.RunSql("update bookinfo set " & cmbdjnew.Text & "= round( 进货折扣 * 单价 ," & Get_Xsd_lenger(LOA_Str_dj_xsd) & ") where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
                    Next

                Case Else

                    If optzk.Checked = True Then

                        If Not IsNumeric(txtchgdj_zk.Text) Then
                            MsgBox("单价录入有误！", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                        ' Zero and negative values are rejected.
                        If CDec(txtchgdj_zk.Text) <= 0 Then
                            MessageBox.Show("折扣要求大于0")
                            Exit Sub
                        End If


                        For i = 0 To Dgv_chg_rownum
                            ' Multiplies the source column by the factor. For example, with source
                            ' 单价 = 25, factor 0.8 and a price format of "0.00", the target becomes
                            ' round(20.0, 2) = 20.00.
                            CNmain.RunSql("update bookinfo set " & cmbdjnew.Text & "= round(" & cmbdjsou.Text & " *  " & CDec(txtchgdj_zk.Text) & " ," & Get_Xsd_lenger(LOA_Str_dj_xsd) & ") where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
                        Next


                    End If

                    ' Not an ElseIf, so this check runs independently of the optzk check above.
                    If optje.Checked = True Then

                        Dim r As Boolean = Check_TextBox_To_DjJe(txtchgdj_je)
                        If r = False Then
                            Exit Sub
                        End If

                        For i = 0 To Dgv_chg_rownum
                            ' Adds the entered amount to the source column, after
                            ' Check_TextBox_To_DjJe has accepted the text; a negative amount
                            ' lowers the price.
                            CNmain.RunSql("update bookinfo set " & cmbdjnew.Text & "= round(" & cmbdjsou.Text & " + " & CDec(txtchgdj_je.Text) & "," & Get_Xsd_lenger(LOA_Str_dj_xsd) & ") where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
                        Next

                    End If

            End Select

            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the number of characters after the first dot of a format string, e.g. "0.0000" gives
    ''' 4 and "0" gives 0; the callers pass it to SQL round().
    ''' </summary>
    Private Function Get_Xsd_lenger(ByVal V As String) As Integer
        Dim vals() As String
        vals = V.Split(".")
        If vals.GetUpperBound(0) = 0 Then
            Return 0
        Else
            Return vals(1).Length
        End If
    End Function

    ''' <summary>
    ''' Sets one member class's discount for each target row, updating the existing row or inserting
    ''' one.
    ''' </summary>
    Private Sub btnchghylbzk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchghylbzk.Click
        If cmbhylb.Text = "" Then
            MessageBox.Show("请先选择更改的会员类！")
            Exit Sub
        End If

        Dim r As Boolean

        Try
            r = Check_TextBox_To_ZK(txtchghylb_zk)
            If r = False Then
                Exit Sub
            End If

            Dim recordc As Integer

            For i = 0 To Dgv_chg_rownum
                ' Reset for each row so the previous row's count cannot hide a missing record.
                recordc = 0
                CNmain.RunSql("update book会员折扣 set 折扣= " & CDec(txtchghylb_zk.Text) & " where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value & " and 会员类别='" & cmbhylb.Text.Replace("'", "''") & "'", recordc)
                ' RunSql reports the number of affected rows through recordc; zero means this bkid
                ' has no row for the class yet, so one is inserted with the same discount.
                If recordc < 1 Then
                    CNmain.RunSql("insert into book会员折扣 (bkid,会员类别,折扣) values (" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value & ",'" & cmbhylb.Text.Replace("'", "''") & "'," & CDec(txtchghylb_zk.Text) & ")")
                End If
            Next

            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
