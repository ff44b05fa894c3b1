' Handles replacing a lost IC card and issuing a batch of new cards from this form. The check
' button only looks up the old card. The replace button copies the old card's name and balance
' onto a new card, reads the card back, and then moves the database records from the old number to
' the number read from the card. Batch issuing first fills the shared ICkh_List through
' Get_ickh_List, which both IC_multfk and the preview button rely on. IC_multfk then checks every
' number, takes one payment for the whole batch, and issues the cards one at a time through fk.
' Option Compare Text makes string comparisons here, such as the payment-method test,
' case-insensitive.
Option Compare Text
Option Strict Off
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyInData

Partial Public Class frmIC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only reads: it shows the first row matching the entered number and writes nothing to the
    ''' card or the database.
    ''' </summary>
    Private Sub btnbk_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_check.Click
        If txtic_bk_sou_kh.Text = "" Then MessageBox.Show("请先录入原卡号!") : Exit Sub

        Dim Scmd_find As String, Srec_find As OleDb.OleDbDataReader = Nothing
        Dim soukh As String, Ssoud As String, newkh As String, Xfrq As String, Sfkrq As String
        Dim Ssou_jiner As Decimal

        Try

            ' Single quotes are doubled so the typed number stays inside the SQL literal.
            Scmd_find = "select * from IC卡 where 卡号='" & Replace(txtic_bk_sou_kh.Text, "'", "''") & "'"
            CNmain.RunSql(Scmd_find, Srec_find)
            If Not (Srec_find.HasRows) Then
                MessageBox.Show("卡号不存在,请重新录入!")
                Exit Sub
            End If

            Srec_find.Read()
            newkh = Srec_find("卡序号")
            soukh = Srec_find("卡号")
            Ssoud = Srec_find("姓名")
            Ssou_jiner = OC_DbFiledVal_Ret_DecimalVal(Srec_find("金额"))
            Sfkrq = OC_DbFiledVal_Ret_DateVal(Srec_find("发卡日期")).ToString(OC_format_DateTime)
            Xfrq = OC_DbFiledVal_Ret_DateVal(Srec_find("最新消费日期")).ToString(OC_format_DateTime)

            MessageBox.Show("卡号 : " & soukh & vbCrLf & "姓名 : " & Ssoud & vbCrLf & "金额 : " & Ssou_jiner.ToString("0.00") & vbCrLf & "发卡日期 : " & Sfkrq & vbCrLf & "最新消费日期 : " & Xfrq)

        Catch ex As Exception

            MessageBox.Show("检查IC卡号失败!" & vbCrLf & ex.Message)

        Finally

            ' Srec_find stays Nothing if RunSql threw before assigning it. Closing it in Finally
            ' also covers the early Exit Sub when no row is found.
            If Not (IsNothing(Srec_find)) Then
                Srec_find.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Runs the steps in order: validate the new number, load the old row, confirm, write the card,
    ''' read it back, then update the database. The database is only updated after the card write
    ''' and read-back both succeed.
    ''' </summary>
    Private Sub btnbk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk.Click

        If txtic_bk_sou_kh.Text = "" Then MessageBox.Show("请先录入原卡号!") : Exit Sub
        If txtic_bk_new_kh.Text = "" Then MessageBox.Show("请录入新的卡号!") : Exit Sub
        ' The new number must exactly match the configured length; for example, with a length of
        ' 8, "1234567" is rejected.
        If Not (txtic_bk_new_kh.Text.Length = LOA_Int_IC_KH_Leng) Then
            MessageBox.Show("新卡号的字符长度不正确,要求长度 = " & LOA_Int_IC_KH_Leng.ToString & vbCrLf & vbCrLf & "可以在设置页面调整长度!")
            Return
        End If

        Dim ic As New class_ic
        ' The new number must not already be in use before anything is written to a card.
        If ic.check_ic_kh_exist(txtic_bk_new_kh.Text) Then
            MessageBox.Show("新的卡号已经存在,不可以再做补卡用的新卡号!")
            Exit Sub
        End If

        Dim Scmd_find As String, Srec_find As OleDb.OleDbDataReader = Nothing
        Dim soukh As String, Ssoud As String, Sfkrq As String
        Dim sou_ICkh As String
        Dim Ssou_jiner As Decimal
        Dim Ssou_scxf As String

        Dim SRet As String

        Try

            Scmd_find = "select * from IC卡 where 卡号='" & Replace(txtic_bk_sou_kh.Text, "'", "''") & "'"
            CNmain.RunSql(Scmd_find, Srec_find)
            If Not (Srec_find.HasRows) Then
                MessageBox.Show("原卡号不存在,请重新录入!")
                Exit Sub
            End If

            Srec_find.Read()
            sou_ICkh = Srec_find("卡序号")
            soukh = Srec_find("卡号")
            Ssoud = Srec_find("姓名")
            Ssou_jiner = OC_DbFiledVal_Ret_DecimalVal(Srec_find("金额"))
            Sfkrq = OC_DbFiledVal_Ret_DateVal(Srec_find("发卡日期")).ToString(OC_format_DateTime)
            Ssou_scxf = OC_DbFiledVal_Ret_DateVal(Srec_find("最新消费日期")).ToString(OC_format_DateTime)

            ' Scmd_find is reused here to hold the confirmation text, not SQL.
            Scmd_find = "请将新卡放在读卡器上."
            Scmd_find = Scmd_find & vbCrLf & vbCrLf & "新卡号 : " & txtic_bk_new_kh.Text
            Scmd_find = Scmd_find & vbCrLf & vbCrLf & "原卡号 : " & soukh & vbCrLf & "姓名 : " & Ssoud & vbCrLf & "金额 : " & Ssou_jiner.ToString("0.00") & vbCrLf & "发卡日期 : " & Sfkrq & vbCrLf & "最新消费日期 : " & Ssou_scxf
            Scmd_find = Scmd_find & vbCrLf & vbCrLf & "现在确认补卡吗?"

            If MessageBox.Show(Scmd_find, "补卡", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            ' A non-empty return is an error message, and the method stops before any database
            ' change.
            SRet = ic.IC_new(txtic_bk_new_kh.Text, Ssoud, Ssou_jiner, True)
            If Not (SRet = "") Then MessageBox.Show(SRet) : Exit Sub

            ' Reading the card back means the updates below use the number and serial actually
            ' stored on the card, not the textbox value.
            SRet = ic.IC_read(False)
            If SRet = "" Then

                txtic_read_no.Text = ic.Ret_ICNO
                txtic_read_kh.Text = ic.Ret_UserKh
                txtic_read_xm.Text = ic.Ret_UserName
                txtic_read_je.Text = ic.Ret_JE.ToString("0.00")

                ' The old row keeps its name, balance and dates; only its number and serial are
                ' switched, matched by the old number.
                Scmd_find = "update IC卡 set 卡号='" & Replace(ic.Ret_UserKh, "'", "''") & "' , 卡序号='" & Replace(ic.Ret_ICNO, "'", "''") & "' where 卡号='" & Replace(txtic_bk_sou_kh.Text, "'", "''") & "'"
                Mdl_数据库相关.CNmain.RunSql(Scmd_find)

                '---
                Scmd_find = "update 出入金记录 set 会员卡号='" & Replace(ic.Ret_UserKh, "'", "''") & "' where 会员卡号='" & Replace(txtic_bk_sou_kh.Text, "'", "''") & "'"
                ' History moves to the new number so it follows the card. The two updates run
                ' separately, so if this one throws, the card row already carries the new number.
                Mdl_数据库相关.CNmain.RunSql(Scmd_find)
                '---

                MessageBox.Show("补卡成功")

            Else

                MessageBox.Show(SRet)

            End If

        Catch ex As Exception

            MessageBox.Show("补卡失败!" & vbCrLf & ex.Message)

        Finally

            If Not (IsNothing(Srec_find)) Then
                Srec_find.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Parameters are saved first so the reader test uses the settings currently on screen. The
    ''' hardware status is shown only when initialisation returns no error.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Save_Para()

        Dim ic As New class_ic
        Dim SRet As String

        SRet = ic.IC_init(True)
        If SRet = "" Then
            ic.IC_offline()
            lbHardVer.Text = ic.Ret_status
            MessageBox.Show("测试通过!")
        Else
            MessageBox.Show("测试失败!" & vbCrLf & SRet)
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds ICkh_List from the start number by repeated OC_Bh_Add_1. A count of 3 gives the
    ''' start number plus two successive results.
    ''' </summary>
    Private Function Get_ickh_List() As Boolean
        Try

            If txtic_multfk_startkh.Text = "" Then MessageBox.Show("请先录入起始卡号！") : Return False

            Dim i As Integer
            Dim xc As Integer

            Dim ickh As String

            xc = 0

            ickh = txtic_multfk_startkh.Text

            ' Resetting to one element drops entries left over from an earlier run.
            ReDim ICkh_List(0)
            ICkh_List(0) = ickh

            ' The loop starts at 2 because the start number already fills slot 0. A count of 0 or
            ' 1 leaves just the start number.
            For i = 2 To nudic_multfk_num.Value
                ickh = OC_Bh_Add_1(ickh)
                ' If incrementing wraps back to the start number, the list would repeat, so it is
                ' rejected.
                If ickh = txtic_multfk_startkh.Text Then MessageBox.Show("生成卡号列表失败！") : Return False
                ReDim Preserve ICkh_List(i - 1)
                ICkh_List(i - 1) = ickh
            Next

            Return True

        Catch ex As Exception

            MessageBox.Show("生成卡号列表失败！" & vbCrLf & ex.Message)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Validates the payment method, count, start-number length and amount before anything is
    ''' charged or written.
    ''' </summary>
    Private Sub btnmultfk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmultfk.Click
        Dim Sjsfs As String = cmbfk_jsfs.Text

        If Sjsfs = "" Then
            MessageBox.Show("请先选择付款方式!")
            Exit Sub
        End If

        If nudic_multfk_num.Value <= 0 Then
            MessageBox.Show("发卡数量要求大于0!")
            Exit Sub
        End If

        If txtic_multfk_startkh.Text = "" Then
            MessageBox.Show("请先录入发卡的起始卡号!")
            Exit Sub
        End If
        If Not (txtic_multfk_startkh.Text.Length = LOA_Int_IC_KH_Leng) Then
            MessageBox.Show("卡号的字符长度不正确,要求长度 = " & LOA_Int_IC_KH_Leng.ToString & vbCrLf & vbCrLf & "可以在设置页面调整长度!")
            Return
        End If

        If nudic_multfk_je.Value <= 0 Then
            MessageBox.Show("发卡金额要求大于0!")
            Exit Sub
        End If

        If IC_multfk() Then
            MessageBox.Show("批量发卡完成!")
        End If

    End Sub

    Private Function IC_multfk() As Boolean

        If Not (Get_ickh_List()) Then Return False


        Dim ic As New class_ic
        Dim i As Integer

        ' Every number is checked before payment, so one clash aborts the batch with nothing
        ' charged or issued.
        For i = 0 To ICkh_List.GetUpperBound(0)
            If ic.check_ic_kh_exist(ICkh_List(i)) Then
                MessageBox.Show("卡号 : " & ICkh_List(i) & " 已存在,不可以重复发卡!")
                Return False
            End If
        Next


        Dim Sjsfs As String = cmbfk_jsfs.Text

        Dim jiner As Decimal
        Dim sskstring As String

        ' The total is the per-card amount times the count; for example, 50 × 4 = 200.
        jiner = nudic_multfk_je.Value * nudic_multfk_num.Value

        If Sjsfs = "微信支付宝" Then

            ' For this method, one Pay call covers the whole batch. An empty result means failure,
            ' and a non-empty result replaces Sjsfs as the payment method passed to fk.
            sskstring = Pay(CDec(jiner.ToString("0.00")), "")
            If sskstring = "" Then
                MessageBox.Show("支付失败!")
                Return False
            End If

            Sjsfs = sskstring
        End If

        ' Cancelling or a failed fk stops the remaining cards; cards already issued stay issued.
        For i = 0 To ICkh_List.GetUpperBound(0)
            '------
            If MessageBox.Show("请将卡号是 " & ICkh_List(i) & " 的IC卡放在读卡器上" & vbCrLf & vbCrLf & "然后点击【确定】进行第 " & (i + 1).ToString & " 张卡的发卡", "发卡", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then Return False

            ' Every card gets the same name, amount and nudic_multfk_zs value.
            If Not (fk(ICkh_List(i), txtic_multfk_xm.Text, nudic_multfk_je.Value, nudic_multfk_zs.Value, Sjsfs)) Then Return False

        Next

        Return True

    End Function

    ''' <summary>
    ''' Shows the generated numbers without checking them or touching any card.
    ''' </summary>
    Private Sub btnpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpre.Click
        If Not (Get_ickh_List()) Then Exit Sub

        InData_Err_Init()

        Dim i As Integer

        For i = 0 To ICkh_List.GetUpperBound(0)
            ' Each number is recorded with its 1-based position.
            InData_Err_AddRec(ICkh_List(i), i + 1)
        Next

        ' The upper bound passed is the count minus one.
        InData_Err_Disp_Report(ICkh_List.GetUpperBound(0), "批量IC卡发卡-预览卡号列表")

    End Sub


End Class
