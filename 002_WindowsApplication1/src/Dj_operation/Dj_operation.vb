' Opens, audits and deletes business documents by document number: stock-count,
' warehouse-transfer, loss, overage, allocation, purchase and wholesale documents, plus receipt,
' payment, income, expense, book-reservation and sales-detail windows. Each Look_DJ_ function
' creates the form for its kind, asks it for a work state that decides the title, shows it, loads
' the document under a progress prompt, and returns the form or Nothing. Each Djsh_ function
' reuses its Look_DJ_ function to open the pending document minimized, returns the form's own Djsh
' result and closes the form with the global Close_Window_Prompt_Flag lowered. Each Del_DJ_
' function runs one DELETE per table per number through the shared CNmain connection; Del_dj_sjyd
' first reverses a reservation's remaining deposit. Option Compare Text makes the string
' comparisons here ignore case.
Option Compare Text

Imports WindowsApplication1.MyDJ
Imports System.Text
Imports WindowsApplication1.MyProg

Namespace Dj_operation
    ''' <summary>
    ''' Apart from SqlStr, the functions keep no state of their own; they rely on globals such as
    ''' CNmain, OC_Curr_Gh, OC_Curr_StoreName and Close_Window_Prompt_Flag.
    ''' </summary>
    Module Dj_operation

        ''' <summary>
        ''' Holds the text of the DELETE statements. A fresh builder is assigned before each
        ''' statement is appended, so no text from an earlier statement or call is carried into the
        ''' next one.
        ''' </summary>
        Dim SqlStr As New StringBuilder

        ''' <summary>
        ''' Audits a pending stock-count document. It opens the document minimized through
        ''' Look_DJ_pd with the pending type and returns what the form's Djsh returns. It returns an
        ''' empty string when no window could be opened: an empty number, a form disposed during
        ''' construction, or a refused work state.
        ''' </summary>
        Public Function Djsh_Pd(ByVal djbh As String) As String
            Dim Pd_frm As frmkcpd = Look_DJ_pd(djbh, YwDj_Type.Pd_ydd, True)
            If Pd_frm Is Nothing Then Return ""
            Djsh_Pd = Pd_frm.Djsh(djbh)
            ' Close_Window_Prompt_Flag is global. It is lowered only around this Close and then
            ' set back to True, so windows closed later see it raised again.
            Close_Window_Prompt_Flag = False
            Pd_frm.Close()
            Close_Window_Prompt_Flag = True
        End Function
        ''' <summary>
        ''' Returns the shown form with the document loaded, or Nothing. Only the final type Pd_zsd
        ''' opens under the "查看" (view) title. Every other DJ_TYPE, including an unrecognised one,
        ''' gets the "更改待审核单" (change pending document) title.
        ''' </summary>
        Public Function Look_DJ_pd(ByVal djbh As String, ByVal DJ_TYPE As String, Optional ByVal _Windowstate_Min_flag As Boolean = False) As frmkcpd
            Dim Pd_frm As frmkcpd
            Dim rkck_title_str As String
            ' An empty number opens no window and returns Nothing, which the Djsh_ functions turn
            ' into an empty result.
            If djbh = "" Then Return Nothing
            Select Case DJ_TYPE
                Case YwDj_Type.Pd_zsd
                    rkck_title_str = "查看"
                Case Else
                    rkck_title_str = "更改待审核单"
            End Select
            Pd_frm = New frmkcpd(True)
            ' A form just created with New can fail this test only through IsDisposed, that is,
            ' when it was disposed during its own construction.
            If Pd_frm Is Nothing OrElse Pd_frm.IsDisposed Then Return Nothing
            ' When the form refuses the requested work state it is disposed here. The caller
            ' receives Nothing and so has no reference with which to release the form.
            If Not Pd_frm.Set_Window_Work_State(rkck_title_str, True) Then
                Pd_frm.Dispose()
                Return Nothing
            End If

            ' WindowState is set before Show so the window appears already minimized; Djsh_Pd asks
            ' for this.
            If _Windowstate_Min_flag Then Pd_frm.WindowState = FormWindowState.Minimized
            ' The form is shown before Load_Dj, so the document is filled into a window that is
            ' already visible.
            Pd_frm.Show()
            ' The progress prompt is opened just before Load_Dj and closed right after it, so it
            ' covers only the load.
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Pd_frm.Load_Dj(djbh, DJ_TYPE)
            Prompt_Proc_Close()
            Look_DJ_pd = Pd_frm

        End Function

        ''' <summary>
        ''' Deletes each listed stock-count number from the document table chosen by DJ_TYPE. When
        ''' Del_Operation_History_Flag is True it also deletes the number from the operation-history
        ''' table. It returns False with a message for a zero-length array or at the first statement
        ''' that throws. Numbers processed before that failure stay deleted, because no rollback is
        ''' issued here.
        ''' </summary>
        Public Function Del_DJ_pd(ByVal djbh() As String, ByVal DJ_TYPE As String, ByVal Del_Operation_History_Flag As Boolean) As Boolean
            Dim DJ_Table_str() As String
            Dim i As Integer, j As Integer
            ' GetUpperBound(0) is -1 for a zero-length array, so an empty selection is rejected
            ' before any SQL runs.
            If djbh.GetUpperBound(0) = -1 Then
                MsgBox("请先选择一个单据！", MsgBoxStyle.Information)
                Return False
            End If
            Try
                ' The array has two slots: slot 0 holds the document table for DJ_TYPE and slot 1
                ' the history table. The loop below visits them in that order.
                ReDim DJ_Table_str(1)
                Select Case DJ_TYPE
                    Case YwDj_Type.Pd_ydd
                        DJ_Table_str(0) = "盘点待审核单"
                    Case YwDj_Type.Pd_zsd
                        DJ_Table_str(0) = "盘点单"
                End Select

                DJ_Table_str(1) = "单据操作历史"


                For i = 0 To djbh.GetUpperBound(0)
                    For j = 0 To DJ_Table_str.GetUpperBound(0)
                        ' Jumping to the label just before Next skips only the history table for
                        ' this number, so it works like Continue.
                        If Del_Operation_History_Flag = False And DJ_Table_str(j) = "单据操作历史" Then GoTo Label_Mark
                        SqlStr = New StringBuilder
                        With SqlStr
                            ' Single quotes in the number are doubled so it stays inside the
                            ' string literal. For example, the number A'7 produces where
                            ' [单据编号]='A''7'.
                            .Append("delete * from  [").Append(DJ_Table_str(j)).Append("]  where [单据编号]='").Append(djbh(i).Replace("'", "''")).Append("'")
                        End With
                        ' Each table gets its own statement. With two numbers and the flag set,
                        ' four statements run: number 1 document, number 1 history, number 2
                        ' document, number 2 history.
                        CNmain.RunSql(SqlStr.ToString)
Label_Mark:
                    Next
                Next
                ' Reached only when every statement has run without throwing.
                Del_DJ_pd = True


            Catch ex As Exception
                MsgBox("删除单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

                Del_DJ_pd = False
            End Try

        End Function

        ''' <summary>
        ''' Audits a pending warehouse transfer in the same way as Djsh_Pd. Look_DJ_zc is asked for
        ''' a normal load rather than a copy, and Already_Js_Flag is passed through to the form's
        ''' Djsh.
        ''' </summary>
        Public Function Djsh_zc(ByVal djbh As String, ByVal Already_Js_Flag As Boolean) As String
            Dim Zc_Frm As frmkczc = Look_DJ_zc(djbh, YwDj_Type.Zc_ydd, False, True)
            If Zc_Frm Is Nothing Then Return ""
            Djsh_zc = Zc_Frm.Djsh(djbh, Already_Js_Flag)
            Close_Window_Prompt_Flag = False
            Zc_Frm.Close()
            Close_Window_Prompt_Flag = True
        End Function

        ''' <summary>
        ''' Copy_Flag overrides DJ_TYPE. When it is True the title is "新增" (new) whatever the type,
        ''' and the flag is also passed to Load_Dj so the form loads the document as a copy. When it
        ''' is False, Zc_zsd opens for viewing and every other type opens as a pending document to
        ''' change.
        ''' </summary>
        Public Function Look_DJ_zc(ByVal djbh As String, ByVal DJ_TYPE As String, ByVal Copy_Flag As Boolean, Optional ByVal _Windowstate_Min_flag As Boolean = False) As frmkczc
            Dim Zc_frm As frmkczc
            Dim zc_Title_str As String
            If djbh = "" Then Return Nothing
            If Copy_Flag = False Then
                Select Case DJ_TYPE
                    Case YwDj_Type.Zc_zsd
                        zc_Title_str = "查看"
                    Case Else
                        zc_Title_str = "更改待审核单"
                End Select

            Else
                zc_Title_str = "新增"
            End If


            Zc_frm = New frmkczc(True)
            If Zc_frm Is Nothing OrElse Zc_frm.IsDisposed Then Return Nothing
            ' Here Set_Window_Work_State receives only the title, while the stock-count and
            ' purchase forms also receive True.
            If Not Zc_frm.Set_Window_Work_State(zc_Title_str) Then
                Zc_frm.Dispose()

                Return Nothing
            End If

            If _Windowstate_Min_flag Then Zc_frm.WindowState = FormWindowState.Minimized
            Zc_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' Load_Dj receives Copy_Flag, so the same number can be loaded either as itself or as
            ' the basis of a new document.
            Zc_frm.Load_Dj(djbh, DJ_TYPE, Copy_Flag)
            Prompt_Proc_Close()
            Look_DJ_zc = Zc_frm
        End Function

        ''' <summary>
        ''' Uses the same deletion scheme as Del_DJ_pd. Slot 0 is the pending or the final
        ''' warehouse-transfer table, depending on DJ_TYPE.
        ''' </summary>
        Public Function Del_DJ_zc(ByVal djbh() As String, ByVal DJ_TYPE As String, ByVal Del_Operation_History_Flag As Boolean) As Boolean
            Dim DJ_Table_str() As String
            Dim i As Integer, j As Integer
            If djbh.GetUpperBound(0) = -1 Then
                MsgBox("请先选择一个单据！", MsgBoxStyle.Information)
                Return False
            End If
            Try
                ReDim DJ_Table_str(1)
                Select Case DJ_TYPE
                    Case YwDj_Type.Zc_ydd
                        DJ_Table_str(0) = "转仓待审核单"

                    Case YwDj_Type.Zc_zsd
                        DJ_Table_str(0) = "转仓单"
                End Select
                DJ_Table_str(1) = "单据操作历史"


                For i = 0 To djbh.GetUpperBound(0)
                    For j = 0 To DJ_Table_str.GetUpperBound(0)
                        If Del_Operation_History_Flag = False And DJ_Table_str(j) = "单据操作历史" Then GoTo Label_Mark
                        SqlStr = New StringBuilder
                        With SqlStr
                            .Append("delete * from  [").Append(DJ_Table_str(j)).Append("]  where [单据编号]='").Append(djbh(i).Replace("'", "''")).Append("'")
                        End With
                        CNmain.RunSql(SqlStr.ToString)
Label_Mark:
                    Next
                Next
                Del_DJ_zc = True


            Catch ex As Exception
                MsgBox("删除单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

                Del_DJ_zc = False
            End Try

        End Function


        ''' <summary>
        ''' Audits a pending loss report with frmkcbs, following the Djsh_Pd flow.
        ''' </summary>
        Public Function Djsh_bs(ByVal djbh As String) As String
            Dim Bs_Frm As frmkcbs = Look_DJ_bs(djbh, YwDj_Type.Bs_ydd, True)
            If Bs_Frm Is Nothing Then Return ""
            Djsh_bs = Bs_Frm.Djsh(djbh)
            Close_Window_Prompt_Flag = False
            Bs_Frm.Close()
            Close_Window_Prompt_Flag = True
        End Function
        ''' <summary>
        ''' Bs_zsd opens for viewing and every other type opens as a pending document to change. The
        ''' window is minimized when requested, then shown and loaded under the progress prompt.
        ''' </summary>
        Public Function Look_DJ_bs(ByVal djbh As String, ByVal DJ_TYPE As String, Optional ByVal _Windowstate_Min_flag As Boolean = False) As frmkcbs
            Dim Bs_frm As frmkcbs
            Dim bs_Title_str As String
            If djbh = "" Then Return Nothing
            Select Case DJ_TYPE
                Case YwDj_Type.Bs_zsd
                    bs_Title_str = "查看"
                Case Else
                    bs_Title_str = "更改待审核单"
            End Select

            Bs_frm = New frmkcbs(True)
            If Bs_frm Is Nothing OrElse Bs_frm.IsDisposed Then Return Nothing
            If Not Bs_frm.Set_Window_Work_State(bs_Title_str) Then
                Bs_frm.Dispose()
                Return Nothing
            End If

            If _Windowstate_Min_flag Then Bs_frm.WindowState = FormWindowState.Minimized
            Bs_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Bs_frm.Load_Dj(djbh, DJ_TYPE)
            Prompt_Proc_Close()
            Look_DJ_bs = Bs_frm
        End Function
        ''' <summary>
        ''' Deletes book reservations. For each number whose header row exists, it first returns the
        ''' remaining deposit: it records a negative cash-journal entry and, for member-card
        ''' payments, credits the amount back to the card. crjbz is the remark written to both
        ''' records. It returns False with a message at the first exception; earlier numbers are
        ''' already refunded and deleted by then.
        ''' </summary>
        Public Function Del_dj_sjyd(ByVal Djbh() As String, ByVal crjbz As String) As Boolean
            Dim Dr As OleDb.OleDbDataReader = Nothing
            Dim jsfs As String = ""
            Dim hykh As String = ""
            Dim yebd As Decimal = 0
            Dim Sql As String = ""
            Dim Del_Flag As Boolean = True
            Dim Crjjr_str As _DJStruct_Crjjr
            Try
                For i As Integer = 0 To Djbh.GetUpperBound(0)

                    If Del_Flag Then

                        ' The remaining deposit is computed in SQL as collected minus refunded
                        ' deposit. For example, 100 collected and 30 refunded gives 70.
                        Sql = "select 结算方式,收取订金-已退订金 as 剩余订金,会员卡号 from 图书预订总表 where 单据编号='" & Djbh(i).Replace("'", "''") & "'"

                        CNmain.RunSql(Sql, Dr)
                        ' With no header row there is nothing to refund, so the jump goes straight
                        ' to the deletes, which still run for this number.
                        If Not Dr.HasRows Then GoTo Label_Mark
                        Dr.Read()

                        hykh = OC_DbFiledVal_Ret_StrVal(Dr("会员卡号").ToString)
                        jsfs = Dr("结算方式").ToString
                        ' The amount is negated so the journal records money leaving: the 70 from
                        ' the example becomes -70.
                        yebd = Dr("剩余订金") * (-1)
                        ' The journal entry carries the reservation type and number, the current
                        ' operator, terminal and store, and the current time. Salesperson and
                        ' handler are left empty.
                        With Crjjr_str
                            .Bz = crjbz
                            .DjType = YwDj_Type.Sjyd
                            .DjType_djbh = Djbh(i)
                            .gh = OC_Curr_Gh
                            .Hykh = hykh
                            .je = yebd
                            .Jqbh = OC_Curr_jqbh
                            .Jsfs = jsfs
                            .Rq = Now
                            .StoreName = OC_Curr_StoreName
                            .Ywy = ""
                            .Jsr = ""
                        End With
                        Crjjr_Add(Crjjr_str)


                        ' The card is credited only for member-card payments that have a card
                        ' number. Any other payment method gets only the journal entry.
                        If jsfs = "会员卡" And hykh <> "" Then

                            Dim Hy_class As Class_hy = New Class_hy
                            ' The recharge record has no document number, a zero bonus and a zero
                            ' balance field, and it carries the same remark as the journal entry.
                            Hy_class.HYCZD.djbh = ""
                            Hy_class.HYCZD.rq = Now
                            Hy_class.HYCZD.hykh = hykh
                            ' Negating again restores the positive amount, so in the example the
                            ' card is credited 70 while the journal shows -70.
                            Hy_class.HYCZD.Czje = yebd * (-1)
                            Hy_class.HYCZD.ye = 0
                            Hy_class.HYCZD.jsr = OC_Curr_Gh
                            Hy_class.HYCZD.zdr = OC_Curr_Gh
                            Hy_class.HYCZD.Zsje = 0
                            Hy_class.HYCZD.bz = crjbz
                            Hy_class.HYCZD.StoreName = OC_Curr_StoreName
                            Hy_class.HYCZD.Jqbh = OC_Curr_jqbh
                            Hy_class.HYCZD.Jsfs = jsfs
                            Hy_class.Hy_CZ(Hy_class.HYCZD, True, False)
                        End If

                    End If
' The header and detail rows are deleted whether or not a header was found, header first.
Label_Mark:
                    CNmain.RunSql("delete * from  图书预订总表 where 单据编号='" & Djbh(i).Replace("'", "''") & "'")
                    CNmain.RunSql("delete * from  图书预订明细表 where 单据编号='" & Djbh(i).Replace("'", "''") & "'")
                Next
                Return True
            Catch ex As Exception
                MessageBox.Show("删除图书预订单失败！" & vbCrLf & ex.Message)
                Return False
            Finally
                ' Closes the reader if one was obtained, both when the loop finishes and when it
                ' throws.
                If Not IsNothing(Dr) Then Dr.Close()
            End Try
        End Function
        ''' <summary>
        ''' Uses the same deletion scheme as Del_DJ_pd, with the pending or final loss-report table
        ''' in slot 0.
        ''' </summary>
        Public Function Del_DJ_bs(ByVal djbh() As String, ByVal DJ_TYPE As String, ByVal Del_Operation_History_Flag As Boolean) As Boolean
            Dim DJ_Table_str() As String
            Dim i As Integer, j As Integer
            If djbh.GetUpperBound(0) = -1 Then
                MsgBox("请先选择一个单据！", MsgBoxStyle.Information)
                Return False
            End If
            Try
                ReDim DJ_Table_str(1)
                Select Case DJ_TYPE
                    Case YwDj_Type.Bs_ydd
                        DJ_Table_str(0) = "报损待审核单"

                    Case YwDj_Type.Bs_zsd
                        DJ_Table_str(0) = "报损单"
                End Select

                DJ_Table_str(1) = "单据操作历史"


                For i = 0 To djbh.GetUpperBound(0)
                    For j = 0 To DJ_Table_str.GetUpperBound(0)
                        If Del_Operation_History_Flag = False And DJ_Table_str(j) = "单据操作历史" Then GoTo Label_Mark
                        SqlStr = New StringBuilder
                        With SqlStr
                            .Append("delete * from  [").Append(DJ_Table_str(j)).Append("]  where [单据编号]='").Append(djbh(i).Replace("'", "''")).Append("'")
                        End With
                        CNmain.RunSql(SqlStr.ToString)
Label_Mark:
                    Next
                Next
                Del_DJ_bs = True


            Catch ex As Exception
                MsgBox("删除单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

                Del_DJ_bs = False
            End Try

        End Function
        ''' <summary>
        ''' Audits a pending overage report with frmkcby, following the Djsh_Pd flow.
        ''' </summary>
        Public Function Djsh_by(ByVal djbh As String) As String
            Dim By_Frm As frmkcby = Look_DJ_by(djbh, YwDj_Type.By_ydd, True)
            If By_Frm Is Nothing Then Return ""
            Djsh_by = By_Frm.Djsh(djbh)
            Close_Window_Prompt_Flag = False
            By_Frm.Close()
            Close_Window_Prompt_Flag = True
        End Function
        ''' <summary>
        ''' By_zsd opens for viewing and every other type opens as a pending document to change,
        ''' minimized when requested.
        ''' </summary>
        Public Function Look_DJ_by(ByVal djbh As String, ByVal DJ_TYPE As String, Optional ByVal _Windowstate_Min_flag As Boolean = False) As frmkcby
            Dim By_frm As frmkcby
            Dim By_Title_str As String
            If djbh = "" Then Return Nothing
            Select Case DJ_TYPE
                Case YwDj_Type.By_zsd
                    By_Title_str = "查看"
                Case Else
                    By_Title_str = "更改待审核单"
            End Select

            By_frm = New frmkcby(True)
            If By_frm Is Nothing OrElse By_frm.IsDisposed Then Return Nothing
            If Not By_frm.Set_Window_Work_State(By_Title_str) Then
                By_frm.Dispose()
                Return Nothing
            End If

            If _Windowstate_Min_flag Then By_frm.WindowState = FormWindowState.Minimized
            By_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            By_frm.Load_Dj(djbh, DJ_TYPE)
            Prompt_Proc_Close()
            Look_DJ_by = By_frm

        End Function


        ''' <summary>
        ''' Uses the same deletion scheme as Del_DJ_pd, with the pending or final overage-report
        ''' table in slot 0.
        ''' </summary>
        Public Function Del_DJ_by(ByVal djbh() As String, ByVal DJ_TYPE As String, ByVal Del_Operation_History_Flag As Boolean) As Boolean
            Dim DJ_Table_str() As String
            Dim i As Integer, j As Integer
            If djbh.GetUpperBound(0) = -1 Then
                MsgBox("请先选择一个单据！", MsgBoxStyle.Information)
                Return False
            End If
            Try
                ReDim DJ_Table_str(1)
                Select Case DJ_TYPE
                    Case YwDj_Type.By_ydd
                        DJ_Table_str(0) = "报溢待审核单"

                    Case YwDj_Type.By_zsd
                        DJ_Table_str(0) = "报溢单"
                End Select

                DJ_Table_str(1) = "单据操作历史"


                For i = 0 To djbh.GetUpperBound(0)
                    For j = 0 To DJ_Table_str.GetUpperBound(0)
                        If Del_Operation_History_Flag = False And DJ_Table_str(j) = "单据操作历史" Then GoTo Label_Mark
                        SqlStr = New StringBuilder
                        With SqlStr
                            .Append("delete * from  [").Append(DJ_Table_str(j)).Append("]  where [单据编号]='").Append(djbh(i).Replace("'", "''")).Append("'")
                        End With
                        CNmain.RunSql(SqlStr.ToString)
Label_Mark:
                    Next
                Next
                Del_DJ_by = True


            Catch ex As Exception
                MsgBox("删除单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

                Del_DJ_by = False
            End Try

        End Function


        ''' <summary>
        ''' Audits a pending allocation document through Look_DJ_Db and the form's Djsh, following
        ''' the Djsh_Pd flow.
        ''' </summary>
        Public Function Djsh_Dd(ByVal djbh As String) As String
            Dim Db_Frm As frmkcdb = Look_DJ_Db(djbh, YwDj_Type.Db_ydd, True)
            If Db_Frm Is Nothing Then Return ""
            Djsh_Dd = Db_Frm.Djsh(djbh)
            Close_Window_Prompt_Flag = False
            Db_Frm.Close()
            Close_Window_Prompt_Flag = True
        End Function

        ''' <summary>
        ''' Db_zsd opens for viewing and every other type opens as a pending document to change. The
        ''' result is Nothing for an empty number or a refused work state.
        ''' </summary>
        Public Function Look_DJ_Db(ByVal djbh As String, ByVal DJ_TYPE As String, Optional ByVal _Windowstate_Min_flag As Boolean = False) As frmkcdb
            Dim Db_frm As frmkcdb
            Dim Db_Title_str As String
            If djbh = "" Then Return Nothing
            Select Case DJ_TYPE
                Case YwDj_Type.Db_zsd
                    Db_Title_str = "查看"
                Case Else
                    Db_Title_str = "更改待审核单"
            End Select

            Db_frm = New frmkcdb(True)
            If Db_frm Is Nothing OrElse Db_frm.IsDisposed Then Return Nothing
            If Not Db_frm.Set_Window_Work_State(Db_Title_str) Then
                Db_frm.Dispose()
                Return Nothing
            End If

            If _Windowstate_Min_flag Then Db_frm.WindowState = FormWindowState.Minimized
            Db_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Db_frm.Load_Dj(djbh, DJ_TYPE)
            Prompt_Proc_Close()
            Look_DJ_Db = Db_frm
        End Function
        ''' <summary>
        ''' Uses the same deletion scheme as Del_DJ_pd, with the pending or final allocation table
        ''' in slot 0.
        ''' </summary>
        Public Function Del_DJ_Db(ByVal djbh() As String, ByVal DJ_TYPE As String, ByVal Del_Operation_History_Flag As Boolean) As Boolean
            Dim DJ_Table_str() As String
            Dim i As Integer, j As Integer
            If djbh.GetUpperBound(0) = -1 Then
                MsgBox("请先选择一个单据！", MsgBoxStyle.Information)
                Return False
            End If
            Try
                ReDim DJ_Table_str(1)
                Select Case DJ_TYPE
                    Case YwDj_Type.Db_ydd
                        DJ_Table_str(0) = "调拨待审核单"
                    Case YwDj_Type.Db_zsd
                        DJ_Table_str(0) = "调拨单"
                End Select

                DJ_Table_str(1) = "单据操作历史"


                For i = 0 To djbh.GetUpperBound(0)
                    For j = 0 To DJ_Table_str.GetUpperBound(0)
                        If Del_Operation_History_Flag = False And DJ_Table_str(j) = "单据操作历史" Then GoTo Label_Mark
                        SqlStr = New StringBuilder
                        With SqlStr
                            .Append("delete * from  [").Append(DJ_Table_str(j)).Append("]  where [单据编号]='").Append(djbh(i).Replace("'", "''")).Append("'")
                        End With
                        CNmain.RunSql(SqlStr.ToString)
Label_Mark:
                    Next
                Next
                Del_DJ_Db = True


            Catch ex As Exception
                MsgBox("删除单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

                Del_DJ_Db = False
            End Try

        End Function
        ''' <summary>
        ''' When Copy_Flag is True, a new purchase document ("新增") is opened and loaded as a copy.
        ''' Otherwise both Jh_zsd and jh_cjtzd open for viewing, and any other type opens as a
        ''' pending document to change. The form is constructed with an empty string as its first
        ''' argument.
        ''' </summary>
        Public Function Look_DJ_jh(ByVal djbh As String, ByVal DJ_TYPE As String, ByVal Copy_Flag As Boolean, Optional ByVal _Windowstate_Min_flag As Boolean = False) As Frmjh
            Dim Jh_frm As Frmjh
            Dim jh_Title_str As String
            If djbh = "" Then Return Nothing
            If Copy_Flag = False Then
                Select Case DJ_TYPE
                    Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                        jh_Title_str = "查看"
                    Case Else
                        jh_Title_str = "更改待审核单"
                End Select

            Else
                jh_Title_str = "新增"
            End If

            Jh_frm = New Frmjh("", True)
            If Jh_frm Is Nothing OrElse Jh_frm.IsDisposed Then Return Nothing
            If Not Jh_frm.Set_Window_Work_State(jh_Title_str, True) Then
                Jh_frm.Dispose()
                Return Nothing
            End If

            If _Windowstate_Min_flag Then Jh_frm.WindowState = FormWindowState.Minimized
            Jh_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Jh_frm.Load_Dj(djbh, DJ_TYPE, Copy_Flag)
            Prompt_Proc_Close()
            Look_DJ_jh = Jh_frm

        End Function

        ''' <summary>
        ''' Passes Copy_Flag False so the pending purchase document is audited as itself, not as a
        ''' copy, in a minimized window.
        ''' </summary>
        Public Function Djsh_jh(ByVal djbh As String) As String
            Dim Jh_frm As Frmjh = Look_DJ_jh(djbh, YwDj_Type.Jh_ydd, False, True)
            If Jh_frm Is Nothing Then Return ""
            Djsh_jh = Jh_frm.Djsh(djbh)
            Close_Window_Prompt_Flag = False
            Jh_frm.Close()
            Close_Window_Prompt_Flag = True
        End Function

        ''' <summary>
        ''' Purchase documents span a header table and a detail table, so three slots are used:
        ''' header, detail, history. For each number, the attached pictures are removed first, then
        ''' the tables in slot order, and finally a system log entry is written.
        ''' </summary>
        Public Function Del_DJ_jh(ByVal djbh() As String, ByVal DJ_TYPE As String, ByVal Del_Operation_History_Flag As Boolean) As Boolean
            Dim DJ_Table_str() As String
            Dim i As Integer, j As Integer
            If djbh.GetUpperBound(0) = -1 Then
                MsgBox("请先选择一个单据！", MsgBoxStyle.Information)
                Return False
            End If
            Try
                ReDim DJ_Table_str(2)
                Select Case DJ_TYPE
                    Case YwDj_Type.Jh_ydd
                        DJ_Table_str(0) = "进货待审核单总表"
                        DJ_Table_str(1) = "进货待审核单明细表"
                    Case YwDj_Type.Jh_zsd
                        DJ_Table_str(0) = "进货总表"
                        DJ_Table_str(1) = "进货明细表"
                End Select

                DJ_Table_str(2) = "单据操作历史"


                For i = 0 To djbh.GetUpperBound(0)

                    SqlStr = New StringBuilder
                    ' Picture rows are matched on the final purchase type Jh_zsd for both pending
                    ' and final deletions, whatever DJ_TYPE is.
                    SqlStr.Append("delete * from  单据图片  where [单据编号]='").Append(djbh(i).Replace("'", "''")).Append("' and 业务类型='" & YwDj_Type.Jh_zsd & "'")
                    CNmain.RunSql(SqlStr.ToString)


                    For j = 0 To DJ_Table_str.GetUpperBound(0)
                        If Del_Operation_History_Flag = False And DJ_Table_str(j) = "单据操作历史" Then GoTo Label_Mark
                        SqlStr = New StringBuilder
                        With SqlStr
                            .Append("delete * from  [").Append(DJ_Table_str(j)).Append("]  where [单据编号]='").Append(djbh(i).Replace("'", "''")).Append("'")
                        End With
                        CNmain.RunSql(SqlStr.ToString)

Label_Mark:
                    Next
                    ' The log line records the time, the current operator, DJ_TYPE and the number.
                    ' It is written even when the history rows were kept.
                    Sysrec_Add(Now, OC_Curr_Gh, "删除单据-" & DJ_TYPE & ",单号:" & djbh(i))
                Next
                Del_DJ_jh = True


            Catch ex As Exception
                MsgBox("删除单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

                Del_DJ_jh = False
            End Try

        End Function


        ''' <summary>
        ''' Loads the payment document before showing it modally. ShowDialog returns only after the
        ''' user closes the window, and a form closed after ShowDialog is hidden rather than
        ''' disposed. The returned reference is therefore still usable but no longer on screen.
        ''' </summary>
        Public Function Look_DJ_FKD(ByVal djbh As String) As frmfk

            Dim FKD_frm As frmfk

            If djbh = "" Then Return Nothing
            FKD_frm = New frmfk
            If FKD_frm Is Nothing OrElse FKD_frm.IsDisposed Then Return Nothing
            FKD_frm.Load_Dj(djbh)

            FKD_frm.ShowDialog()
            Look_DJ_FKD = FKD_frm

        End Function

        ''' <summary>
        ''' Audits a pending wholesale document through Look_DJ_pf without copying, following the
        ''' Djsh_Pd flow.
        ''' </summary>
        Public Function Djsh_pf(ByVal djbh As String) As String
            Dim pf_Frm As frmpf = Look_DJ_pf(djbh, YwDj_Type.Pf_ydd, False, True)
            If pf_Frm Is Nothing Then Return ""
            Djsh_pf = pf_Frm.Djsh(djbh)
            Close_Window_Prompt_Flag = False
            pf_Frm.Close()
            Close_Window_Prompt_Flag = True
        End Function
        ''' <summary>
        ''' When Copy_Flag is True, a new wholesale document is opened and loaded as a copy.
        ''' Otherwise Pf_zsd and Pf_cjtzd open for viewing, and any other type opens as a pending
        ''' document to change.
        ''' </summary>
        Public Function Look_DJ_pf(ByVal djbh As String, ByVal DJ_TYPE As String, ByVal Copy_Flag As Boolean, Optional ByVal _Windowstate_Min_flag As Boolean = False) As frmpf
            Dim PF_frm As frmpf
            Dim PF_Title_str As String
            If djbh = "" Then Return Nothing
            If Copy_Flag = False Then
                Select Case DJ_TYPE
                    Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                        PF_Title_str = "查看"
                    Case Else
                        PF_Title_str = "更改待审核单"
                End Select

            Else
                PF_Title_str = "新增"
            End If

            PF_frm = New frmpf("", True)
            If PF_frm Is Nothing OrElse PF_frm.IsDisposed Then Return Nothing
            If Not PF_frm.Set_Window_Work_State(PF_Title_str) Then
                PF_frm.Dispose()
                Return Nothing
            End If

            If _Windowstate_Min_flag Then PF_frm.WindowState = FormWindowState.Minimized
            PF_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            PF_frm.Load_Dj(djbh, DJ_TYPE, Copy_Flag)
            Prompt_Proc_Close()
            Look_DJ_pf = PF_frm

        End Function

        ''' <summary>
        ''' Looks up the counterpart of a wholesale or purchase document: the customer number for Pf
        ''' types and the supplier number for Jh types. The name comes from Class_Kh or Class_GYS.
        ''' Both ByRef outputs are cleared first, so a missing row or a failure leaves them empty; a
        ''' failure only shows a message.
        ''' </summary>
        Public Sub Get_DJ_dwbh_dwmc(ByVal djbh As String, ByVal DJ_TYPE As String, ByRef dwbh As String, ByRef dwmc As String)
            dwbh = ""
            dwmc = ""
            Dim query As String = ""
            Dim kh_cls As New Class_Kh
            Dim gys_cls As New Class_GYS

            Dim dr As OleDb.OleDbDataReader = Nothing
            Try
                ' Only these four types build a query. The second Select Case uses the same
                ' grouping to choose which column and which name lookup apply.
                Select Case DJ_TYPE
                    Case YwDj_Type.Pf_zsd
                        query = "select 客户编号 from 批发总表 where 单据编号='" & djbh.Replace("'", "''") & "'"
                    Case YwDj_Type.Pf_ydd
                        query = "select 客户编号 from 批发待审核单总表 where 单据编号='" & djbh.Replace("'", "''") & "'"
                    Case YwDj_Type.Jh_zsd
                        query = "select 供应商编号 from 进货总表 where 单据编号='" & djbh.Replace("'", "''") & "'"
                    Case YwDj_Type.Jh_ydd
                        query = "select 供应商编号 from 进货待审核单总表 where 单据编号='" & djbh.Replace("'", "''") & "'"
                End Select
                CNmain.RunSql(query, dr)
                ' If no matching document exists, both outputs stay empty, and Finally still
                ' closes the reader.
                If Not dr.HasRows Then Exit Sub
                dr.Read()

                Select Case DJ_TYPE
                    Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_ydd
                        dwbh = dr("客户编号")
                        dwmc = kh_cls.Get_kh_Mc(dwbh)
                    Case YwDj_Type.Jh_zsd, YwDj_Type.Jh_ydd
                        dwbh = dr("供应商编号")
                        dwmc = gys_cls.Get_Gys_Mc(dwbh)
                End Select

            Catch ex As Exception
                MsgBox("获取单据的单位信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Finally
                If Not IsNothing(dr) Then dr.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Works like Del_DJ_jh but with the wholesale header and detail tables. Picture rows are
        ''' matched on Pf_zsd for both pending and final deletions.
        ''' </summary>
        Public Function Del_DJ_pf(ByVal djbh() As String, ByVal DJ_TYPE As String, ByVal Del_Operation_History_Flag As Boolean) As Boolean
            Dim DJ_Table_str() As String
            Dim i As Integer, j As Integer
            If djbh.GetUpperBound(0) = -1 Then
                MsgBox("请先选择一个单据！", MsgBoxStyle.Information)
                Return False
            End If
            Try
                ReDim DJ_Table_str(2)
                Select Case DJ_TYPE
                    Case YwDj_Type.Pf_ydd
                        DJ_Table_str(0) = "批发待审核单总表"
                        DJ_Table_str(1) = "批发待审核单明细表"
                    Case YwDj_Type.Pf_zsd
                        DJ_Table_str(0) = "批发总表"
                        DJ_Table_str(1) = "批发明细表"
                End Select

                DJ_Table_str(2) = "单据操作历史"


                For i = 0 To djbh.GetUpperBound(0)

                    SqlStr = New StringBuilder
                    SqlStr.Append("delete * from  单据图片  where [单据编号]='").Append(djbh(i).Replace("'", "''")).Append("' and 业务类型='" & YwDj_Type.Pf_zsd & "'")
                    CNmain.RunSql(SqlStr.ToString)

                    For j = 0 To DJ_Table_str.GetUpperBound(0)
                        If Del_Operation_History_Flag = False And DJ_Table_str(j) = "单据操作历史" Then GoTo Label_Mark
                        SqlStr = New StringBuilder
                        With SqlStr
                            .Append("delete * from  [").Append(DJ_Table_str(j)).Append("]  where [单据编号]='").Append(djbh(i).Replace("'", "''")).Append("'")
                        End With
                        CNmain.RunSql(SqlStr.ToString)

Label_Mark:
                    Next
                    Sysrec_Add(Now, OC_Curr_Gh, "删除单据-" & DJ_TYPE & ",单号:" & djbh(i))
                Next
                Del_DJ_pf = True


            Catch ex As Exception
                MsgBox("删除单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

                Del_DJ_pf = False
            End Try

        End Function

        ''' <summary>
        ''' Opens the receipt window without setting a work state. The form is shown, loaded under
        ''' the progress prompt and returned non-modal.
        ''' </summary>
        Public Function Look_DJ_SKD(ByVal djbh As String) As frmsk
            Dim skd_frm As frmsk
            If djbh = "" Then Return Nothing
            skd_frm = New frmsk
            If skd_frm Is Nothing OrElse skd_frm.IsDisposed Then Return Nothing

            skd_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            skd_frm.Load_Dj(djbh)
            Prompt_Proc_Close()
            Look_DJ_SKD = skd_frm

        End Function


        ''' <summary>
        ''' Loads an income document with the form in the "更改" (change) state. When Lock_Flag is
        ''' True, it switches the form to "查看" (view) after the data is in, and the result of that
        ''' second switch is not checked. It returns Nothing if the form refuses the first state.
        ''' </summary>
        Public Function Look_DJ_qtsr(ByVal djbh As String, ByVal Lock_Flag As Boolean) As frmqtsr
            Dim qtsrd_frm As frmqtsr
            If djbh = "" Then Return Nothing
            qtsrd_frm = New frmqtsr(True)
            If qtsrd_frm Is Nothing OrElse qtsrd_frm.IsDisposed Then Return Nothing
            If Not qtsrd_frm.Set_Window_Work_State("更改") Then
                qtsrd_frm.Dispose()
                Return Nothing
            End If
            qtsrd_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            qtsrd_frm.Load_Dj(djbh)
            Prompt_Proc_Close()
            If Lock_Flag Then qtsrd_frm.Set_Window_Work_State("查看")

            Look_DJ_qtsr = qtsrd_frm

        End Function

        ''' <summary>
        ''' Follows the same flow as Look_DJ_qtsr for expense documents: loads in the change state,
        ''' then switches to view when Lock_Flag is True.
        ''' </summary>
        Public Function Look_DJ_fyzc(ByVal djbh As String, ByVal Lock_Flag As Boolean) As frmfyzc
            Dim fyzcd_frm As frmfyzc
            If djbh = "" Then Return Nothing
            fyzcd_frm = New frmfyzc(True)
            If fyzcd_frm Is Nothing OrElse fyzcd_frm.IsDisposed Then Return Nothing
            If Not fyzcd_frm.Set_Window_Work_State("更改") Then
                fyzcd_frm.Dispose()
                Return Nothing
            End If
            fyzcd_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            fyzcd_frm.Load_Dj(djbh)
            Prompt_Proc_Close()
            If Lock_Flag Then fyzcd_frm.Set_Window_Work_State("查看")

            Look_DJ_fyzc = fyzcd_frm

        End Function

        ''' <summary>
        ''' Opens a book reservation for editing in the "更改" state. Look_DJ_sjyd uses the same form
        ''' and differs only in its view state and the Lock_ALL call.
        ''' </summary>
        Public Function Chg_DJ_sjyd(ByVal djbh As String) As frmsjyd_input
            Dim sjyd_frm As frmsjyd_input
            If djbh = "" Then Return Nothing
            sjyd_frm = New frmsjyd_input(True)
            If sjyd_frm Is Nothing OrElse sjyd_frm.IsDisposed Then Return Nothing
            If Not sjyd_frm.Set_Window_Work_State("更改") Then
                sjyd_frm.Dispose()
                Return Nothing
            End If
            sjyd_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            sjyd_frm.Load_Dj(djbh)
            Prompt_Proc_Close()
            Return sjyd_frm
        End Function

        Public Function Look_DJ_sjyd(ByVal djbh As String) As frmsjyd_input
            Dim sjyd_frm As frmsjyd_input
            If djbh = "" Then Return Nothing
            sjyd_frm = New frmsjyd_input(True)
            If sjyd_frm Is Nothing OrElse sjyd_frm.IsDisposed Then Return Nothing
            If Not sjyd_frm.Set_Window_Work_State("查看") Then
                sjyd_frm.Dispose()
                Return Nothing
            End If
            sjyd_frm.Show()
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            sjyd_frm.Load_Dj(djbh)
            Prompt_Proc_Close()
            ' Lock_ALL runs after Load_Dj, so the controls filled by the load are locked as well.
            sjyd_frm.Lock_ALL()
            Return sjyd_frm
        End Function

        ''' <summary>
        ''' Load_Dj's Boolean result decides whether the window is shown at all. On False the caller
        ''' gets Nothing and the form is never shown. Otherwise it is shown modally and returned
        ''' after the user closes it.
        ''' </summary>
        Public Function Look_DJ_LSD(ByVal djbh As String) As Frmqt_dj_info

            Dim LSD_frm As Frmqt_dj_info

            If djbh = "" Then Return Nothing
            LSD_frm = New Frmqt_dj_info

            If Not LSD_frm.Load_Dj(djbh) Then Return Nothing

            LSD_frm.ShowDialog()
            Look_DJ_LSD = LSD_frm

        End Function


        ''' <summary>
        ''' Opens Frmfk_yf non-modally and loads it after showing, with no work state and no
        ''' progress prompt.
        ''' </summary>
        Public Function Look_DJ_yfd(ByVal djbh As String) As Frmfk_yf
            Dim yfd_frm As Frmfk_yf
            If djbh = "" Then Return Nothing
            yfd_frm = New Frmfk_yf(True)
            If yfd_frm Is Nothing OrElse yfd_frm.IsDisposed Then Return Nothing

            yfd_frm.Show()

            yfd_frm.Load_Dj(djbh)
            Look_DJ_yfd = yfd_frm

        End Function

        ''' <summary>
        ''' Opens frmsk_ys in the same way as Look_DJ_yfd: shown first, then loaded, with no work
        ''' state and no progress prompt.
        ''' </summary>
        Public Function Look_DJ_ysd(ByVal djbh As String) As frmsk_ys
            Dim SKD_frm As frmsk_ys
            If djbh = "" Then Return Nothing
            SKD_frm = New frmsk_ys(True)
            If SKD_frm Is Nothing OrElse SKD_frm.IsDisposed Then Return Nothing

            SKD_frm.Show()

            SKD_frm.Load_Dj(djbh)
            Look_DJ_ysd = SKD_frm
        End Function


    End Module
End Namespace
