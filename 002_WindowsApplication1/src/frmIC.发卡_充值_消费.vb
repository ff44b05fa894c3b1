' Issues new IC cards, tops them up, deducts from them and prints a top-up slip. Each card
' operation first writes through class_ic and then rereads the card with IC_read. Only when both
' calls return an empty string does it update the IC卡 table and add a record through Crjjr_Add;
' any other returned text is shown to the user as the error. When the settlement method is
' "微信支付宝", Pay runs before the card is touched, and its trade number replaces the settlement text.
' An empty trade number aborts the operation. Prn_Dj fills a two-table DataSet and hands it to
' FastReport.
Option Compare Text

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports FastReport
Imports WindowsApplication1.Fastreport_Prn
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class frmIC
    ''' <summary>
    ''' 公用打印程序
    ''' </summary>
    ''' <param name="_PrinterName">不传默认为零售打印机</param>
    ''' <param name="_Edit_Flag">默认为直接打印，设置为True显示设计页面不打印</param>
    ''' <param name="_FrxFilename">可以不传或者传入""，</param>
    Sub Prn_Dj(ByVal ICkh As String, _
               ByVal czje As Decimal, ByVal zsje As Decimal, ByVal ICknye As Decimal, ByVal czrq As Date, ByVal jsfs As String, ByVal jsr As String, ByVal storename As String, _
               Optional ByVal _PrinterName As String = "", _
               Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        ' FastReport registers each table under its TableName, so the report file refers to "公司信息"
        ' and "单据汇总" by these names; each table carries a single row of values.
        Dim ds As New DataSet
        Dim djhhead As New DataTable
        djhhead.TableName = "公司信息"
        ds.Tables.Add(djhhead)
        Dim djhdy As New DataTable
        djhdy.TableName = "单据汇总"
        ds.Tables.Add(djhdy)

        Mdl_prn.Prn_Fill_Gsxx(djhhead)

        Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "IC卡号", ICkh)
        Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "制单日期", czrq.ToString(Mdl_全局变量.OC_format_DateTime))
        ' In design mode the three amounts are zero placeholders, so the designer shows the layout
        ' without real figures; in print mode the real amounts are formatted with LOA_Str_dj_xsd.
        If _Edit_Flag Then
            Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "充值金额", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
            Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "赠送金额", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
            Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "充值后卡内余额", (0).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
        Else
            Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "充值金额", czje.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
            Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "赠送金额", zsje.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
            Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "充值后卡内余额", ICknye.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
        End If

        Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "结算方式", jsfs)
        Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "经手人", jsr)

        Mdl_prn.Dt_Add_ColAndVal_Str(djhdy, "门店名称", storename)

        Dim frpt As New Report
        frpt.RegisterData(ds)
        frpt.PrintSettings.ShowDialog = False

        If _Edit_Flag Then
            ' Design mode loads the caller's _FrxFilename as given, not joined to StartupPath, and
            ' opens the designer; nothing is printed.
            frpt.Load(_FrxFilename)
            frpt.Design()
        Else
            ' Print mode always loads the template named by LOC_Str_PrnFile_ickcz from the startup
            ' folder and ignores _FrxFilename.
            frpt.Load(Application.StartupPath + "\" + Mdl_全局变量.LOC_Str_PrnFile_ickcz)
            ' The configured printer name is tested again after Check_And_Update_Lsd_PrinterName;
            ' if it is empty at either point, the report keeps its own printer setting.
            If Not Mdl_全局变量.LOC_Str_prn_lsd_printername = "" Then
                Check_And_Update_Lsd_PrinterName()

                If Not Mdl_全局变量.LOC_Str_prn_lsd_printername = "" Then
                    frpt.PrintSettings.Printer = Mdl_全局变量.LOC_Str_prn_lsd_printername
                End If
            End If
            frpt.PrintSettings.ShowDialog = False
            frpt.Print()
        End If
    End Sub
    ''' <summary>
    ''' Checks run in this order: settlement method, a non-empty card number, its exact length (with
    ''' LOA_Int_IC_KH_Leng = 8, "1234567" is rejected), a positive amount, and that the card number
    ''' is not already on file. Payment is taken only after every check passes.
    ''' </summary>
    Private Sub btnfk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfk.Click
        Dim jsfs As String = cmbfk_jsfs.Text
        If jsfs = "" Then
            MessageBox.Show("请先选择付款方式!")
            Exit Sub
        End If

        If txtic_fk_kh.Text = "" Then
            MessageBox.Show("请先录入卡号!")
            Exit Sub
        End If
        If Not txtic_fk_kh.Text.Length = Mdl_全局变量.LOA_Int_IC_KH_Leng Then
            MessageBox.Show("卡号的字符长度不正确,要求长度 = " + Mdl_全局变量.LOA_Int_IC_KH_Leng.ToString + vbCrLf + vbCrLf + "可以在设置页面调整长度!")
            Exit Sub
        End If
        If nudic_fk_je.Value <= 0 Then
            MessageBox.Show("发卡金额要求大于0!")
            Exit Sub
        End If

        Dim ic As New class_ic()
        Dim tf As Boolean = ic.check_ic_kh_exist(txtic_fk_kh.Text)

        If tf Then
            MessageBox.Show("此卡号已经存在,不可以重复发卡!")
            Exit Sub
        End If

        If jsfs = "微信支付宝" Then
            Dim je As Decimal = Me.nudic_fk_je.Value
            ' Only the issue amount is charged, formatted like 50 → "50.00"; the gift amount
            ' nudic_fk_zs is not sent to Pay.
            Dim pay_out_trade_no As String = Pay(je.ToString("0.00"), "")

            If pay_out_trade_no = "" Then
                MessageBox.Show("支付失败!")
                Exit Sub
            Else
                ' The trade number takes the place of the method name, so the saved record carries
                ' the payment reference.
                jsfs = pay_out_trade_no
            End If
        End If
        tf = fk(Me.txtic_fk_kh.Text, Me.txtic_fk_xm.Text, Me.nudic_fk_je.Value, Me.nudic_fk_zs.Value, jsfs)

        If tf Then
            MessageBox.Show("发卡成功!")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the card write, the reread and Crjjr_Add all succeed. The card
    ''' receives paid plus gift, so 100 paid with 20 gift puts 120 on the card.
    ''' </summary>
    Private Function fk(ByVal ickh As String, ByVal icxm As String, ByVal je As Decimal, ByVal zsje As Decimal, ByVal jsfs As String) As Boolean
        Dim ic As New class_ic
        Dim back_str As String
        back_str = ic.IC_new(ickh, icxm, je + zsje, True)

        If back_str = "" Then
            ' Rereading fills ic.Ret_UserKh, Ret_UserName, Ret_JE and Ret_ICNO, so the inserted
            ' row uses what the card actually holds rather than the form inputs.
            back_str = ic.IC_read(False)

            If back_str = "" Then
                Dim bz As String = ""
                ' The remark is written only when a gift is given; it holds the gift amount
                ' formatted with LOA_Str_dj_xsd.
                If zsje > 0 Then
                    bz = "【充值赠送:" + zsje.ToString(Mdl_全局变量.LOA_Str_dj_xsd) + "】"
                End If

                '添加从库
                back_str = "insert into IC卡 " & _
                    "(卡号,姓名,金额,停用,发卡日期,最新消费日期,备注,卡序号,门店名称,机器编号) " & _
                    "values (" & _
                    "'" & Replace(ic.Ret_UserKh, "'", "''") & "','" & Replace(ic.Ret_UserName, "'", "''") & "'," & ic.Ret_JE & "," & "false" & ",'" & Now.ToString(Mdl_全局变量.OC_format_DateTime) & "','" & Now.ToString(Mdl_全局变量.OC_format_DateTime) & "','" & bz & "','" & ic.Ret_ICNO & "','" & Mdl_全局变量.OC_Curr_StoreName & "','" & Mdl_全局变量.OC_Curr_jqbh & "')"
                ' The new row starts with 停用 false, both the issue and last-consumption dates set
                ' to now, and the current store and machine number.
                CNmain.RunSql(back_str)

                '添加记录
                Dim djdata As New _DJStruct_Crjjr
                ' The record's je is the paid amount only; with 100 paid and 20 gift, je is 100
                ' and the gift appears only in Bz.
                With djdata
                    .DjType = Mdl_全局变量.YwDj_Type.ICcz
                    .DjType_djbh = ""

                    .gh = Mdl_全局变量.OC_Curr_Gh
                    .Hykh = ic.Ret_UserKh
                    .je = je
                    .StoreName = Mdl_全局变量.OC_Curr_StoreName
                    .Jsfs = jsfs
                    .Rq = Now.ToString(Mdl_全局变量.OC_format_DateTime)
                    .Ywy = ""
                    .Bz = "IC卡发卡,充值:" + je.ToString(Mdl_全局变量.LOA_Str_dj_xsd) + ",赠送:" + zsje.ToString(Mdl_全局变量.LOA_Str_dj_xsd)
                    .Jqbh = Mdl_全局变量.OC_Curr_jqbh
                    .Jsr = ""
                End With
                Dim tf As Boolean = Crjjr_Add(djdata)
                ' A False return here means the caller shows no success message, although the card
                ' and the IC卡 row have already been written.
                If Not tf Then
                    '保存记录失败
                    '保存记录也出错!

                    Return False
                End If
                Return True

            Else
                MessageBox.Show("发卡失败,不能读取到卡信息!")
                Return False
            End If
        Else
            MessageBox.Show(back_str)
            Return False
        End If

    End Function

    ''' <summary>
    ''' No card number is entered; the operation acts on whichever card the reader holds. As with
    ''' issuing, payment is taken before the card is written.
    ''' </summary>
    Private Sub btnczje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnczje.Click
        Dim jsfs As String = cmbcz_jsfs.Text
        If jsfs = "" Then
            MessageBox.Show("请先选择付款方式!")
            Exit Sub
        End If

        If nudic_cz_je.Value <= 0 Then
            MessageBox.Show("充值金额要求大于0")
            Exit Sub
        End If


        Dim ic As New class_ic

        Dim back_str As String = ""
        If jsfs = "微信支付宝" Then
            Dim je As Decimal = Me.nudic_cz_je.Value
            Dim pay_out_trade_no As String = Pay(je.ToString("0.00"), "")

            If pay_out_trade_no = "" Then
                MessageBox.Show("支付失败!")
                Exit Sub
            Else
                jsfs = pay_out_trade_no
            End If
        End If
        ' The card is increased by paid plus gift, so 50 paid with 10 gift adds 60.
        back_str = ic.IC_AddJE(Me.nudic_cz_je.Value + Me.nudic_cz_zs.Value, True)

        If back_str = "" Then
            back_str = ic.IC_read(False)
            If back_str = "" Then
                ' The table balance is raised by the same total. A remark holding the time, both
                ' amounts and the balance reread from the card is appended, and the row is matched
                ' by the card number read from the card.
                CNmain.RunSql("update IC卡 set 金额 = 金额 + " + (Me.nudic_cz_je.Value + Me.nudic_cz_zs.Value).ToString + ",备注=备注 + ',充值【时间：" & Now.ToString(Mdl_全局变量.OC_format_DateTime) & ",充值：" & nudic_cz_je.Value.ToString("0.00") & ",赠送：" & Me.nudic_cz_zs.Value.ToString("0.00") & ",余额:" & ic.Ret_JE.ToString("0.00") & "】'" & "   where 卡号='" & Replace(ic.Ret_UserKh, "'", "''") & "'")

                '添加记录
                Dim djdata As New _DJStruct_Crjjr
                With djdata
                    .DjType = Mdl_全局变量.YwDj_Type.ICcz
                    .DjType_djbh = ""

                    .gh = Mdl_全局变量.OC_Curr_Gh
                    .Hykh = ic.Ret_UserKh
                    ' As with issuing, je records only the paid amount.
                    .je = Me.nudic_cz_je.Value
                    .StoreName = Mdl_全局变量.OC_Curr_StoreName
                    .Jsfs = jsfs
                    .Rq = Now.ToString(Mdl_全局变量.OC_format_DateTime)
                    .Ywy = ""
                    .Bz = "IC卡充值,充值：" + nudic_cz_je.Value.ToString("0.00") + ",赠送：" + Me.nudic_cz_zs.Value.ToString("0.00") + ",充值后余额:" + ic.Ret_JE.ToString("0.00")
                    .Jqbh = Mdl_全局变量.OC_Curr_jqbh
                    .Jsr = ""
                End With
                Dim tf As Boolean = Crjjr_Add(djdata)
                If Not tf Then
                    '保存记录失败
                    '保存记录也出错!

                    Exit Sub
                End If

                back_str = "充值成功!"
                back_str += vbCrLf + vbCrLf + "卡号 : " + ic.Ret_UserKh
                back_str += vbCrLf + vbCrLf + "余额 : " + ic.Ret_JE.ToString("0.00")
                back_str += vbCrLf + vbCrLf + "," + "您现在要打印当前单据吗？"
                If MessageBox.Show(back_str, "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ' The slip shows the balance reread from the card, and the current Gh is
                    ' passed as the handler.
                    Prn_Dj(ic.Ret_UserKh, Me.nudic_cz_je.Value, Me.nudic_cz_zs.Value, ic.Ret_JE, Now, jsfs, Mdl_全局变量.OC_Curr_Gh, Mdl_全局变量.OC_Curr_StoreName)
                End If
            Else
                ' This branch runs when the card was credited but could not be reread, so the
                ' table is not updated and no record is added.
                MessageBox.Show("充值成功,但读卡失败!" + vbCrLf + back_str)
            End If
        Else
            MessageBox.Show(back_str)
        End If

    End Sub

    ''' <summary>
    ''' Deducts nudic_dec_je from the card on the reader, with no amount check, no table update and
    ''' no record; only the reread balance is reported.
    ''' </summary>
    Private Sub btndecje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndecje.Click
        Dim ic As New class_ic

        Dim back_str As String
        back_str = ic.IC_DecJE(Me.nudic_dec_je.Value, True)

        If back_str = "" Then
            back_str = ic.IC_read(False)
            If back_str = "" Then
                back_str = "扣款成功!"
                back_str += vbCrLf + vbCrLf + "卡号 : " + ic.Ret_UserKh
                back_str += vbCrLf + vbCrLf + "余额 : " + ic.Ret_JE.ToString("0.00")
                MessageBox.Show(back_str)
            Else
                MessageBox.Show("扣款成功,但读卡失败!" + vbCrLf + back_str)
            End If
        Else
            MessageBox.Show(back_str)
        End If
    End Sub


End Class
