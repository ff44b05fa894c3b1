' Settles outstanding debt on retail bills in 零售总表 and handles picking, viewing and annotating
' bills in the search grid. The settle button gathers debt bills of a single member from the grid,
' and Lsqk_Js_ALL gathers every unpaid bill of a member through Get_All_Lsqk_Djbh. Both paths hand
' a member card, a summed total and an array of bill numbers to LsQk_Js. LsQk_Js rechecks each
' bill, takes payment in a dialog, and then writes payment records, card and debt balances and
' bill flags inside one transaction that commits or rolls back as a whole.
Option Compare Text

Imports System.Windows.Forms
Imports System.Math
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDJ

Partial Public Class frmqt_find
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' 快捷键结算
    ''' </summary>
    Private Sub btnjsqkd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjsqkd.Click
        ' Settlement reads per-bill columns such as 单据编号 and 欠款, so it is allowed only in the bill
        ' display mode.
        If Optdispmode_dj.Checked = False Then
            MessageBox.Show("请选择显示方式为【单据】，再做此项操作！")
            Return
        End If

        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先选择表格中的行！")
            Return
        End If

        Dim Hykh As String = ""
        Dim Djbh() As String = {}
        Dim hjje As Decimal = 0
        Dim iCount As Integer = -1
        Dim bOk As Boolean = False
        ' The scan excludes the final grid row, and it takes only rows that are selected and whose
        ' 欠款 cell is non-null and true.
        For i As Integer = 0 To DGV.Rows.Count - 2 Step 1

            '只有欠款且选择的才能被选中进行结清
            If DGV.Rows(i).Selected = True _
                AndAlso Not IsNothing(DGV.Rows(i).Cells("欠款")) _
                AndAlso DGV.Rows(i).Cells("欠款").Value IsNot DBNull.Value _
                AndAlso DGV.Rows(i).Cells("欠款").Value = True Then

                '只能选中同一个会员的欠款进行结清
                If Hykh = "" Then
                    ' The first qualifying row fixes the member card, and a later row with a
                    ' different card aborts the whole settlement.
                    Hykh = DGV.Rows(i).Cells("会员卡号").Value.ToString
                ElseIf Hykh <> DGV.Rows(i).Cells("会员卡号").Value.ToString Then
                    MessageBox.Show("您一次只能选择一个相同会员的单据进行结算！")
                    Return
                End If

                iCount += 1
                ReDim Preserve Djbh(iCount)
                Djbh(iCount) = DGV.Rows(i).Cells("单据编号").Value.ToString
                ' For example, two bills of 30 and 45 give hjje 75 and Djbh {bill1, bill2}.
                hjje += DGV.Rows(i).Cells("合计金额").Value
                bOk = True
            End If
        Next

        '用户如果只选中列表上的某一行，并没有真正单击选择框选中，记录当前行
        If Not bOk Then
            ' This is a fallback used only when no selected row qualified: the current row is
            ' taken if it still owes.
            If DGV.CurrentRow.Cells("欠款").Value IsNot DBNull.Value Then
                If DGV.CurrentRow.Cells("欠款").Value = True Then
                    Hykh = DGV.CurrentRow.Cells("会员卡号").Value.ToString
                    iCount += 1
                    ReDim Preserve Djbh(iCount)
                    Djbh(iCount) = DGV.CurrentRow.Cells("单据编号").Value.ToString
                    hjje += DGV.CurrentRow.Cells("合计金额").Value
                    bOk = True
                End If
            End If
        End If


        ' iCount stays at -1 only when neither the selection nor the current row supplied a debt
        ' bill.
        If iCount = -1 Then MessageBox.Show("您还没有选中欠款单据，请点击表格进行选择") : Return

        If LsQk_Js(Hykh, Hjje, Djbh) = True Then
            ' The grid is re-queried so that settled bills show their new status.
            Find_sp("sql", "")
        End If
    End Sub


    ''' <summary>
    ''' Loads every unpaid bill of the member regardless of date. It fills Djbh and sums Hjje
    ''' through ByRef. When there are no rows or the query fails, it clears both and returns False.
    ''' </summary>
    Private Function Get_All_Lsqk_Djbh(ByVal Hykh As String, ByRef Djbh() As String, ByRef Hjje As Decimal) As Boolean
        Dim dr As OleDbDataReader = Nothing
        Try
            Hjje = 0
            If Not IsNothing(dr) Then dr.Close()
            ' Single quotes in the card number are doubled so the value stays inside the SQL
            ' string literal.
            CNmain.RunSql("select 单据编号,合计金额 from 零售总表 where 欠款=true and 会员卡号='" & Replace(Hykh, "'", "''") & "'", dr)
            If dr.HasRows = False Then
                Hjje = 0
                Djbh = Nothing
                Return False
            End If

            Dim i As Integer = -1
            While (dr.Read() = True)
                i += 1
                ReDim Preserve Djbh(i)
                Djbh(i) = dr("单据编号")
                Hjje += dr("合计金额")
            End While
            Return True
        Catch ex As Exception
            MessageBox.Show("得到会员所有未结清的单据编号数据失败！" & vbNewLine & ex.Message)
            Hjje = 0
            Djbh = Nothing
            Return False
        Finally
            If Not IsNothing(dr) Then dr.Close()
        End Try
    End Function

    ''' <summary>
    ''' 结算所有会员欠款，这里的所有 不受时间段限制，将所有
    ''' </summary>
    Public Function Lsqk_Js_ALL(ByVal Hykh As String) As Boolean


        '先取得该会员所有的欠款总额和欠款单据编号数据，不受时间限制
        Dim Djbh() As String = {}
        Dim hjje As Decimal = 0

        ' A False result, meaning no unpaid bills or a query error, stops the process before any
        ' payment dialog opens.
        If Me.Get_All_Lsqk_Djbh(Hykh, Djbh, hjje) = False Then Return False

        Return LsQk_Js(Hykh, Hjje, Djbh)


    End Function

    ''' <summary>
    ''' 结算会员欠款
    ''' </summary>
    ''' <param name="Hykh">如果是零售单，传入的值就是会员卡号，传入的无意义</param>
    ''' <param name="Hjje">合计金额</param>
    ''' <param name="Djbh">是指单据编号数组，可以多张单同时结算</param>
    Private Function LsQk_Js(ByVal Hykh As String, ByVal Hjje As Decimal, ByVal Djbh() As String) As Boolean

        Dim dr As OleDbDataReader = Nothing
        Dim Bqk As Boolean

        '查单据是否全部存在并且欠款状态为true
        Try
            ' The pre-check runs before the transaction, so a single missing or already settled
            ' bill cancels everything before payment is taken.
            For i As Integer = 0 To Djbh.GetUpperBound(0)
                CNmain.RunSql("select 单据编号,欠款 from 零售总表 where 单据编号='" & Replace(Djbh(i), "'", "''") & "'", dr)
                If dr.HasRows = False Then
                    MessageBox.Show("单据:" & Djbh(i) & " 不存在,不能结算!")
                    Return False
                End If
                dr.Read()
                Bqk = OC_DbFiledVal_Ret_BooleanVal(dr("欠款"))
                If Bqk = False Then
                    MessageBox.Show("单据:" & Djbh(i) & " 已结清,不可多次结算!")
                    Return False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("检查零售单欠款状态失败:" & vbNewLine & ex.Message)
            Return False
        Finally
            If Not IsNothing(dr) Then dr.Close()
        End Try


        Dim CR_class As New Class_hy

        ' The payment dialog is seeded with the total. After OK, frmjs.Qtjs holds one entry per
        ' payment method, with its name, amount and card number.
        Dim frmjs As frmqt_jywc = New frmqt_jywc(Nothing, Hjje, "", "", True)
        Try
            frmjs.txtje1.Focus()
            If frmjs.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("结算失败！" & vbNewLine & ex.Message)
            Return False
        End Try

        ' The bill numbers are joined into one string for the payment records. For example, {A, B}
        ' first becomes ",A,B" and the trim turns it into "A,B".
        Dim strdjbh As String = ""

        For i As Integer = 0 To Djbh.GetUpperBound(0) Step 1
            strdjbh &= "," & Djbh(i)
        Next
        strdjbh = strdjbh.Trim(",")

        ' The transaction starts only after the user confirms payment, so a cancelled dialog
        ' leaves the database untouched.
        CNmain.BeginTransaction()


        Try

            Dim crjjr_data As New Mdl_金额_收款单_付款单._DJStruct_Crjjr

            ' One payment record is written per payment method, and each record is tagged with all
            ' settled bill numbers and the remark 结清欠款. A False result from any helper leaves
            ' through Exit Try and reaches the rollback after the Try block.
            For i As Integer = 0 To frmjs.Qtjs.GetUpperBound(0)
                If Mdl_金额_收款单_付款单.Crjjr_Add(New Mdl_金额_收款单_付款单._DJStruct_Crjjr With {
                        .DjType = YwDj_Type.Lsd,
                        .DjType_djbh = strdjbh,
                        .gh = OC_Curr_Gh,
                        .Hykh = Hykh,
                        .je = frmjs.Qtjs(i).je,
                        .StoreName = OC_Curr_StoreName,
                        .Jsfs = frmjs.Qtjs(i).name,
                        .Rq = Now(),
                        .Ywy = "",
                        .Bz = "结清欠款",
                        .Jqbh = OC_Curr_jqbh,
                        .Jsr = ""}) = False Then Exit Try
                '记录会员卡余额
                If frmjs.Qtjs(i).name = "会员卡" Then
                    ' A card payment is negated to deduct it from that card's balance, so paying
                    ' 50 adds -50.
                    If CR_class.Hy_knye_Add(frmjs.Qtjs(i).hykh, frmjs.Qtjs(i).je * -1) = False Then Exit Try
                End If
            Next


            '减少历史欠款的余额

            If CR_class.Hy_LsWfQk_Add(Hykh, Hjje * -1) = False Then Exit Try

            '修改单据
            For i As Integer = 0 To Djbh.GetUpperBound(0)
                ' Paid is set equal to the total and change to zero, so the bill reads as fully
                ' paid.
                CNmain.RunSql("update 零售总表 set 欠款=false , 客户给付=合计金额 , 找零金额 = 0 where 单据编号='" & Replace(Djbh(i), "'", "''") & "'")
            Next

            ' The commit is reached only when every step above succeeded. Any exception instead
            ' goes to the Catch block, which rolls back.
            CNmain.Commit()

            Return True
        Catch ex As Exception
            Cursor = Cursors.Default

            CNmain.Rollback()

            MsgBox("结算失败！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)

            Return False
        Finally
            If Not IsNothing(frmjs) Then
                frmjs.Close()
            End If
        End Try


        ' This is reached only through Exit Try, which means a payment, card-balance or debt
        ' helper reported failure.
        CNmain.Rollback()

        If Not IsNothing(frmjs) Then frmjs.Close()

        Cursor = Cursors.Default

        Return False

    End Function


    ''' <summary>
    ''' A grid double-click shares this handler. When the select button is visible, the form acts as
    ''' a picker and closes with OK once a bill number is captured. Otherwise the current bill is
    ''' opened for viewing.
    ''' </summary>
    Private Sub BtnSelect_djbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_djbh.Click, DGV.DoubleClick
        If Check_Btn_Allow() = False Then Return
        If BtnSelect_djbh.Visible = True Then
            If Ret_djbh() = True Then DialogResult = Windows.Forms.DialogResult.OK
        Else
            btnlook_Click(DGV, e)
        End If
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click
        If Check_Btn_Allow() = False Then Return

        Dim djbh As String = ""
        ' Without a current row there is no bill number to open.
        If IsNothing(DGV.CurrentRow) Then MsgBox("请先在表格中选择一行！") : Return

        djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString

        Look_YWDJ(YwDj_Type.Lsd, djbh, False, False)
    End Sub


    Private Function Ret_djbh() As Boolean
        ' Select_djbh is reset to a single empty entry first, so a failed call never leaves a
        ' previous selection behind.
        ReDim Select_djbh(0)
        Select_djbh(0) = "" '存放选中的单据编号
        If DGV.CurrentRow Is Nothing Then MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information) : Return False

        ReDim Select_djbh(0)
        Select_djbh(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
        ' A row whose bill number is empty counts as no selection.
        If Select_djbh(0) = "" Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function



    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        '12.21新增，-右键菜单-用于作废零售单
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The cursor position and the retail bill type are passed so the context menu acts on
            ' retail bills.
            proc_dgv_mouse_right(sender, e, MousePosition, YwDj_Type.Lsd)
        End If
    End Sub

    Private Sub btnchgbz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgbz.Click
        If Check_Btn_Allow() = False Then Return
        If Not Ret_djbh() Then Return
        Dim f As New frminput_chg_bz
        ' If the bill's remark cannot be loaded, the editor is never shown. After a confirmed
        ' edit, the grid is reloaded.
        If Not f.Load_dj_bz(Select_djbh(0), YwDj_Type.Lsd) Then Return
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Find_sp("sql", "")
        End If
    End Sub

End Class
