' Bulk-edits the grid rows currently chosen for change: each handler walks indexes 0 through
' Dgv_chg_rownum, maps each one through Dgv_chg_row to a row of Dgv, and reads that row's bkid
' cell. For each item it sends SQL through CNmain.RunSql to bookinfo, 分店价格表 or book会员折扣. Several
' handlers try an UPDATE first and INSERT only when no row was affected, so rows are created on
' demand. Option Compare Text makes the literal string comparisons below, including Select Case,
' case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Mdl_数据库相关

Partial Public Class FrmDoc_Tool_Chg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Offsets one member category's discount per item and writes the result under another
    ''' category. If the source category has no row for an item, the old value counts as 0, so the
    ''' target gets just the offset. Example: old 0.85 with offset -0.05 stores 0.80.
    ''' </summary>
    Private Sub btnchghylbzk_add_Click(sender As Object, e As EventArgs) Handles btnchghylbzk_add.Click
        If cmbnewhylb.Text = "" Then
            MessageBox.Show("请先选择更改的会员类！") : Exit Sub
        End If
        If cmbsouhylb.Text = "" Then
            MessageBox.Show("请先选择更改的会员类！") : Exit Sub
        End If

        Dim Read_Dtr As OleDb.OleDbDataReader = Nothing
        Try
            ' An empty offset box leaves Chg_ZK_jg at 0, which copies the source discount to the
            ' target category unchanged.
            Dim Chg_ZK_jg, Old_Hylb_ZK, New_Hylb_ZK As Decimal
            Chg_ZK_jg = 0
            If txtchghylb_addzk.Text <> "" Then
                If IsNumeric(txtchghylb_addzk.Text) Then
                    Chg_ZK_jg = CDec(txtchghylb_addzk.Text)
                Else
                    MessageBox.Show("请录入数值!")
                    Exit Sub
                End If
            End If

            Dim Query_Res As Integer

            ' The loop bound is inclusive, so the reported count is Dgv_chg_rownum + 1.
            For II As Integer = 0 To Dgv_chg_rownum
                Old_Hylb_ZK = 0
                ' The same reader variable is reused on every pass, so the previous reader must be
                ' closed before RunSql fills it again.
                If Not IsNothing(Read_Dtr) Then Read_Dtr.Close()
                CNmain.RunSql("select 折扣 from book会员折扣 where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value & " and 会员类别='" & cmbsouhylb.Text.Replace("'", "''") & "'", Read_Dtr)
                If Read_Dtr.HasRows Then
                    Read_Dtr.Read()
                    Old_Hylb_ZK = OC_DbFiledVal_Ret_DecimalVal(Read_Dtr!折扣)
                End If

                New_Hylb_ZK = Chg_ZK_jg + Old_Hylb_ZK
                Query_Res = 0
                ' Query_Res receives the affected row count; it is reset first so a stale count
                ' from the previous item cannot skip the insert.
                CNmain.RunSql("update book会员折扣 set 折扣= " & New_Hylb_ZK & " where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value & " and 会员类别='" & cmbnewhylb.Text.Replace("'", "''") & "'", Query_Res)
                If Query_Res < 1 Then
                    CNmain.RunSql("insert into book会员折扣 (bkid,会员类别,折扣) values (" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value & ",'" & cmbnewhylb.Text.Replace("'", "''") & "'," & New_Hylb_ZK & ")")
                End If
            Next 'For II As Integer = 0 To Dgv_chg_rownum

            '顺便更新一下会员折扣:
            CNmain.RunSql("update book会员折扣 set 折扣= 0 where 折扣<0", Query_Res)
            ' These two clamps run over the whole table, not only the selected items: negatives
            ' become 0, and anything above LOA_Sng_Zk_Max_Val is reset to 1.
            CNmain.RunSql("update book会员折扣 set 折扣= 1 where 折扣>" & LOA_Sng_Zk_Max_Val, Query_Res)
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information, Nothing)

        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        Finally
            ' Closes the reader even when a query throws partway through the loop.
            If Not IsNothing(Read_Dtr) Then Read_Dtr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only updates existing branch price rows; items with no row for that store are left without
    ''' one.
    ''' </summary>
    Private Sub btnchgfdjg_flag_Click(sender As Object, e As EventArgs) Handles btnchgfdjg_flag.Click

        If cmbfdjg_sou.Text = "" Then
            MessageBox.Show("请先选择一个更改的分店名称")
            cmbfdjg_sou.Focus()
            Exit Sub
        End If

        Try
            For II As Integer = 0 To Dgv_chg_rownum
                ' The Boolean is concatenated as its text form (True/False) directly into the SQL.
                CNmain.RunSql("update 分店价格表 set 有效=" & chkfdjg_flag.Checked & " where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value & " and 门店名称='" & cmbfdjg_sou.Text.Replace("'", "''") & "'")
            Next 'For II As Integer = 0 To Dgv_chg_rownum
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information, Nothing)

        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies retail and member discounts into the branch in cmbfdjg_sou, taking them either from
    ''' the product record or from another branch's row. Items that have no source row are skipped
    ''' silently.
    ''' </summary>
    Private Sub btnchgfdjg_jgAndZk_Click(sender As Object, e As EventArgs) Handles btnchgfdjg_jgAndZk.Click
        If cmbfdjg_sou.Text = "" Then
            MessageBox.Show("请先选择一个更改的分店名称")
            cmbfdjg_sou.Focus()
            Exit Sub
        End If
        If cmbfdjg_dsg.Text = "" Then
            MessageBox.Show("请先选择一个取值的分店名称")
            cmbfdjg_dsg.Focus()
            Exit Sub
        End If

        Dim Read_Dtr As OleDb.OleDbDataReader = Nothing
        Try
            Dim strsql As String
            Dim Query_Res As Integer
            For II As Integer = 0 To Dgv_chg_rownum

                If Not IsNothing(Read_Dtr) Then Read_Dtr.Close()
                ' This literal choice means the product master; any other text is treated as a
                ' branch name.
                If cmbfdjg_dsg.Text = "商品档案里的价格折扣" Then
                    CNmain.RunSql("select bkid,零售折扣,会员折扣 from bookinfo where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value, Read_Dtr)
                Else
                    CNmain.RunSql("select * from 分店价格表 where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value & " and 门店名称='" & cmbfdjg_dsg.Text.Replace("'", "''") & "'", Read_Dtr)
                End If
                If Read_Dtr.HasRows Then
                    Read_Dtr.Read()
                    strsql = ""
                    ' The source values are spliced in as read, so the SQL relies on their text
                    ' form being valid numbers.
                    strsql = "update 分店价格表 set 会员折扣=" & Read_Dtr("会员折扣") & ",零售折扣=" & Read_Dtr("零售折扣")
                    If cmbfdjg_dsg.Text = "商品档案里的价格折扣" Then
                        ' Product-master rows carry no validity flag, so copies from them are
                        ' always marked valid.
                        strsql = strsql & ",有效= " & True
                    Else
                        strsql = strsql & ",有效=" & Read_Dtr("有效")
                    End If
                    ' The WHERE clause uses the bkid from the source row, which matches the
                    ' selected grid item's bkid.
                    strsql = strsql & " where bkid=" & Read_Dtr("bkid") & " and 门店名称='" & cmbfdjg_sou.Text.Replace("'", "''") & "'"
                    Query_Res = 0 : CNmain.RunSql(strsql, Query_Res)
                    ' Zero affected rows means the target branch has no row for this item yet, so
                    ' one is inserted with an empty shelf number (货架号).
                    If Query_Res = 0 Then
                        strsql = "insert into 分店价格表 (bkid,门店名称,零售折扣,会员折扣,货架号,有效) values ("
                        strsql = strsql & "'" & Read_Dtr("bkid") & "'"
                        strsql = strsql & ",'" & cmbfdjg_sou.Text.Replace("'", "''") & "'"
                        strsql = strsql & "," & Read_Dtr("零售折扣")
                        strsql = strsql & "," & Read_Dtr("会员折扣")
                        strsql = strsql & ",''"
                        If cmbfdjg_dsg.Text = "商品档案里的价格折扣" Then
                            strsql = strsql & "," & True
                        Else
                            strsql = strsql & "," & Read_Dtr("有效")
                        End If
                        strsql = strsql & ")"
                        CNmain.RunSql(strsql)
                    End If
                End If
            Next 'For II As Integer = 0 To Dgv_chg_rownum
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information, Nothing)

        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(Read_Dtr) Then Read_Dtr.Close()
        End Try
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the combo text into 其它属性1 for every selected item; an empty box blanks the field.
    ''' </summary>
    Private Sub btnchgqtsx1_Click(sender As Object, e As EventArgs) Handles btnchgqtsx1.Click
        Try
            For II As Integer = 0 To Dgv_chg_rownum
                CNmain.RunSql("update bookinfo set 其它属性1='" & cmbqtsx1.Text.Replace("'", "''") & "' where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value)
            Next 'For II As Integer = 0 To Dgv_chg_rownum
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information, Nothing)

        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnchggys_Click(sender As Object, e As EventArgs) Handles btnchggys.Click
        Try
            ' The supplier must pass Check_CMB_samp_strval before any row is touched.
            If Not Check_CMB_samp_strval(cmbgys, cmbgys.Text) Then
                MessageBox.Show("供应商不存在,请重新选择!") : Exit Sub
            End If
            For II As Integer = 0 To Dgv_chg_rownum
                CNmain.RunSql("update bookinfo set 其它属性2='" & cmbgys.Text.Replace("'", "''") & "' where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value)
            Next 'For II As Integer = 0 To Dgv_chg_rownum
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information, Nothing)

        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets one discount column from another, either adding a constant or multiplying by a factor.
    ''' Both column names come straight from the combo text and are spliced in as SQL identifiers,
    ''' so the Check_CMB_samp_strval checks must pass first.
    ''' </summary>
    Private Sub btnchgzk2_Click(sender As Object, e As EventArgs) Handles btnchgzk2.Click
        If cmbnewzk.Text = "" Or cmbsouzk.Text = "" Then
            MessageBox.Show("请先选择更改的折扣项目！") : Exit Sub
        End If
        If Not Check_CMB_samp_strval(cmbnewzk, cmbnewzk.Text) OrElse Not Check_CMB_samp_strval(cmbsouzk, cmbsouzk.Text) Then
            MessageBox.Show("折扣项目不存在,请重新选择!") : Exit Sub
        End If

        Try
            If optaddzk.Checked Then
                Dim Chg_ZK_jg As Decimal
                Chg_ZK_jg = 0  '默认为0
                ' In add mode an empty box means add 0, which copies the source column.
                If txtaddzk.Text = "" Then
                    Chg_ZK_jg = 0
                ElseIf Not IsNumeric(txtaddzk.Text) Then
                    MessageBox.Show("请录入数值!") : Exit Sub
                Else
                    Chg_ZK_jg = CDec(txtaddzk.Text)
                End If

                Select Case cmbsouzk.Text
                    ' 最后进货折扣 is derived from 最后进货价 / 单价, rounded to the digit count Get_Xsd_lenger
                    ' returns for "0.0000". Example: 6 / 10 = 0.6, plus 0.05 gives 0.65. The 单价<>0
                    ' filter avoids division by zero; those items are simply not updated.
                    Case "最后进货折扣"
                        For II As Integer = 0 To Dgv_chg_rownum
                            CNmain.RunSql("update bookinfo set " & cmbnewzk.Text & "= round( 最后进货价 / 单价 " & "," & Get_Xsd_lenger("0.0000") & ") + " & Chg_ZK_jg.ToString & " where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value & " and 单价<>0")
                        Next 'For II As Integer = 0 To Dgv_chg_rownum
                    ' Any other source is an existing column, so the SQL reads it per row.
                    ' Example: source 0.7 plus 0.1 stores 0.8.
                    Case Else
                        For II As Integer = 0 To Dgv_chg_rownum
                            CNmain.RunSql("update bookinfo set " & cmbnewzk.Text & "=" & cmbsouzk.Text & " + " & Chg_ZK_jg.ToString & " where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value)
                        Next 'For II As Integer = 0 To Dgv_chg_rownum
                End Select
            Else
                Dim Chg_ZK_bs As Decimal
                Chg_ZK_bs = 0  '默认为0
                ' Unlike add mode, multiply mode rejects an empty box, because an empty string is
                ' not numeric.
                If Not IsNumeric(txtcyzk.Text) Then
                    MessageBox.Show("请录入乘以的数值!") : Exit Sub
                Else
                    Chg_ZK_bs = CDec(txtcyzk.Text)
                End If

                Select Case cmbsouzk.Text
                    Case "最后进货折扣"
                        For II As Integer = 0 To Dgv_chg_rownum
                            ' Same derived ratio as above, scaled instead. Example: 0.6 × 1.1 =
                            ' 0.66.
                            CNmain.RunSql("update bookinfo set " & cmbnewzk.Text & "= round( 最后进货价 / 单价 " & "," & Get_Xsd_lenger("0.0000") & ") * " & Chg_ZK_bs.ToString & " where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value & " and 单价<>0")
                        Next 'For II As Integer = 0 To Dgv_chg_rownum
                    Case Else
                        For II As Integer = 0 To Dgv_chg_rownum
                            CNmain.RunSql("update bookinfo set " & cmbnewzk.Text & "=" & cmbsouzk.Text & " * " & Chg_ZK_bs.ToString & " where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value)
                        Next 'For II As Integer = 0 To Dgv_chg_rownum
                End Select
            End If

            ' The count shown is the number of selected items, not the number of rows the database
            ' changed, because the 单价<>0 filter can skip some.
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information, Nothing)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the retail discount for the branch in cmbfdjg_sou, but only on existing rows.
    ''' Check_TextBox_To_ZK must accept the input before CDec is applied to it.
    ''' </summary>
    Private Sub btnfdjg_lszk_Click(sender As Object, e As EventArgs) Handles btnfdjg_lszk.Click
        If Not Check_TextBox_To_ZK(txtfdjg_lszk) Then Exit Sub
        Try
            For II As Integer = 0 To Dgv_chg_rownum
                ' Rounding happens in SQL, to the digit count Get_Xsd_lenger derives from
                ' OC_format_ZK_Xsd.
                CNmain.RunSql("update 分店价格表 set 零售折扣=round(" & CDec(txtfdjg_lszk.Text) & "," & Get_Xsd_lenger(OC_format_ZK_Xsd) & ") where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value & " and 门店名称='" & cmbfdjg_sou.Text.Replace("'", "''") & "'")
            Next 'For II As Integer = 0 To Dgv_chg_rownum
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information, Nothing)

        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Member-discount counterpart of the retail handler above; it uses the same store combo, the
    ''' same validation and the same rounding.
    ''' </summary>
    Private Sub btnfdjg_hyzk_Click(sender As Object, e As EventArgs) Handles btnfdjg_hyzk.Click
        If Not Check_TextBox_To_ZK(txtfdjg_hyzk) Then Exit Sub
        Try
            For II As Integer = 0 To Dgv_chg_rownum
                CNmain.RunSql("update 分店价格表 set 会员折扣=round(" & CDec(txtfdjg_hyzk.Text) & "," & Get_Xsd_lenger(OC_format_ZK_Xsd) & ") where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value & " and 门店名称='" & cmbfdjg_sou.Text.Replace("'", "''") & "'")
            Next 'For II As Integer = 0 To Dgv_chg_rownum
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information, Nothing)

        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets 提成点数 for every selected item. Non-numeric text is not rejected here; it silently leaves
    ''' the value at 0.
    ''' </summary>
    Private Sub btnchg_tcds_Click(sender As Object, e As EventArgs) Handles btnchg_tcds.Click
        Try
            Dim Chg_tcds_Val As Decimal
            Chg_tcds_Val = 0  '默认为0
            If IsNumeric(txttcds.Text) Then
                Chg_tcds_Val = CDec(txttcds.Text)
                ' Formatting with OC_format_ZK_Xsd and parsing back rounds the value to that
                ' format's precision before it is stored.
                Chg_tcds_Val = CDec(Chg_tcds_Val.ToString(OC_format_ZK_Xsd))
            End If
            ' Zero is allowed; only negative values stop the update.
            If Chg_tcds_Val < 0 Then
                MessageBox.Show("提成点数要求不能小于0!") : Exit Sub
            End If

            For II As Integer = 0 To Dgv_chg_rownum
                CNmain.RunSql("update bookinfo set 提成点数=" & Chg_tcds_Val & " where bkid=" & Dgv.Rows(Dgv_chg_row(II)).Cells("bkid").Value)
            Next 'For II As Integer = 0 To Dgv_chg_rownum
            MsgBox("操作完成！" & vbCrLf & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information, Nothing)

        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
