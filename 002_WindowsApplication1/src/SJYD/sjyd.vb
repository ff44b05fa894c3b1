' Reads and maintains one book reservation order, a row of 图书预订总表 keyed by 单据编号, through
' CNmain.RunSql. Single quotes are doubled in every value spliced into the SQL. JD_Update either
' derives the progress text 进度 from quantities and deposits or writes a given text directly. The
' getters each return one field, with a fallback value when the row is missing or the read fails.
' JD_Chg, Tui_DJ and QBook are user actions: they let the user pick an order when none is passed,
' then combine the getters with dialogs, and QBook hands the order's untaken detail lines to the
' frmqt form. Readers are closed in Finally blocks, so early Returns do not leave them open.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal

Namespace SJYD
Module sjyd

    '更新*图书预订单*的进度**
    Public Function JD_Update(ByVal djbh As String, Optional ByVal new_jd As String = "") As Boolean
        Dim Rdr As OleDb.OleDbDataReader = Nothing
        Dim sqlstr As String = "select * from 图书预订总表 where 单据编号='" & Replace(djbh, "'", "''") & "'"
        Dim jd_str As String = "新增"
        Dim f_dj As Decimal
        Dim f_yq As Decimal
        Dim f_ytui As Decimal
        Dim f_ssum As Decimal
        Dim f_ysum As Decimal
        Dim f_sydj As Decimal
        Try
            '如果new_jd不为空,表示要改变事件丶台账的进度,不用计算..
            If new_jd <> "" Then
                CNmain.RunSql("update 图书预订总表 set 进度='" & Replace(new_jd, "'", "''") & "' where 单据编号='" & Replace(djbh, "'", "''") & "'")
                Return True
            End If

            CNmain.RunSql(sqlstr, Rdr)
            ' A missing order returns False and writes nothing.
            If Not Rdr.HasRows Then Return False
            Rdr.Read()

            ' CDec on a DBNull field throws, which lands in the Catch and returns False without
            ' any update.
            f_ysum = CDec(Rdr("合计数量"))
            f_yq = CDec(Rdr("已取数量"))
            f_ssum = f_ysum - f_yq

            f_dj = CDec(Rdr("收取订金"))
            f_ytui = CDec(Rdr("已退订金"))
            f_sydj = f_dj - f_ytui


            ' The first matching branch wins. Example: 合计数量 10, 已取数量 4, 收取订金 50 gives f_ssum 6,
            ' so "部分取书，订金未退" with 已退订金 0 (f_sydj 50) as with 已退订金 50 (f_sydj 0).
            If f_yq = 0 And f_ytui = 0 Then
                jd_str = "新增"
            ElseIf f_ssum = 0 And f_sydj = 0 Then
                jd_str = "全部完成"
            ElseIf f_yq > 0 And (f_ssum > 0 Or f_sydj = 0) Then
                jd_str = "部分取书，订金未退"
            ElseIf f_ssum = 0 And f_sydj > 0 Then
                jd_str = "取书完成，订金未退"
            End If
            CNmain.RunSql("update 图书预订总表 set 进度='" & jd_str & "' where 单据编号='" & Replace(djbh, "'", "''") & "'")
            Return True
        Catch ex As Exception
            MessageBox.Show("更新图书预订单的进度失败！")
            Return False
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()

        End Try

    End Function

    '获取*图书预订单*的进度
    Public Function JD_Get(ByVal djbh As String) As String
        Dim Rdr As OleDb.OleDbDataReader = Nothing
        Dim sqlstr As String = "select 进度 from 图书预订总表 where 单据编号='" & Replace(djbh, "'", "''") & "'"
        Dim jd_str As String = "新增"
        Try
            CNmain.RunSql(sqlstr, Rdr)
            ' An empty string means either that there is no such order or that the read failed;
            ' JD_Chg passes it on as the preselected progress.
            If Not Rdr.HasRows Then Return ""
            Rdr.Read()
            Return Rdr("进度").ToString
        Catch ex As Exception
            MessageBox.Show("读取图书预订单的进度失败！")
            Return ""
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()

        End Try
    End Function

    '获取*图书预订单*的订金
    Public Function Dj_Get(ByVal djbh As String, ByRef Ret_Sqdj As Decimal, ByRef Ret_Ytdj As Decimal, ByRef Ret_Sydj As Decimal) As Boolean
        ' The outputs are zeroed first, so a caller sees 0 for all three when the order is missing
        ' or the read fails.
        Ret_Sqdj = 0
        Ret_Ytdj = 0
        Ret_Sydj = 0

        Dim Rdr As OleDb.OleDbDataReader = Nothing
        Dim sqlstr As String = "select 收取订金,已退订金 from 图书预订总表 where 单据编号='" & Replace(djbh, "'", "''") & "'"
        Dim jd_str As String = "新增"

        Try
            CNmain.RunSql(sqlstr, Rdr)
            If Not Rdr.HasRows Then Return False
            Rdr.Read()
            Ret_Sqdj = Rdr("收取订金")
            Ret_Ytdj = Rdr("已退订金")
            ' The remaining deposit is the amount collected minus the amount refunded; for
            ' example, 50 and 20 give 30.
            Ret_Sydj = Ret_Sqdj - Ret_Ytdj

            Return True
        Catch ex As Exception
            MessageBox.Show("读取图书预订单的订金失败！")
            Return False
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()

        End Try
    End Function


    '获取*图书预订单*的可退订金
    Public Function Dj_Ktui_Get(ByVal djbh As String) As Decimal

        Dim Rdr As OleDb.OleDbDataReader = Nothing
        Dim sqlstr As String = "select 收取订金,已退订金 from 图书预订总表 where 单据编号='" & Replace(djbh, "'", "''") & "'"

        Try
            CNmain.RunSql(sqlstr, Rdr)
            If Not Rdr.HasRows Then Return 0
            Rdr.Read()

            ' Returns the same difference as Dj_Get's Ret_Sydj. Because 0 is also returned for a
            ' missing order or an error, a zero result cannot tell these cases apart.
            Return Rdr("收取订金") - Rdr("已退订金")

        Catch ex As Exception
            MessageBox.Show("读取图书预订单的订金失败！")
            Return 0
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()

        End Try
    End Function

    '获取*图书预订单*的预订人
    Public Function Ydr_Get(ByVal djbh As String) As String
        Dim Rdr As OleDb.OleDbDataReader = Nothing
        Dim sqlstr As String = "select 预订人 from 图书预订总表 where 单据编号='" & Replace(djbh, "'", "''") & "'"
        Try
            CNmain.RunSql(sqlstr, Rdr)
            If Not Rdr.HasRows Then Return ""
            Rdr.Read()
            Return CStr(Rdr("预订人"))
        Catch ex As Exception
            MessageBox.Show("读取图书预订单的预订人失败！")
            Return ""
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()

        End Try
    End Function

    '获取*图书预订单*的日期
    Public Function Ydrq_Get(ByVal djbh As String) As Date
        Dim Rdr As OleDb.OleDbDataReader = Nothing
        Dim sqlstr As String = "select 日期 from 图书预订总表 where 单据编号='" & Replace(djbh, "'", "''") & "'"
        Try
            CNmain.RunSql(sqlstr, Rdr)
            ' The date is formatted with OC_format_DateTime and the string is converted back to
            ' Date on return. A missing row or an error yields the current time instead.
            If Not Rdr.HasRows Then Return Now.ToString(OC_format_DateTime)
            Rdr.Read()
            Return CDate(Rdr("日期")).ToString(OC_format_DateTime)
        Catch ex As Exception
            MessageBox.Show("读取图书预订单的日期失败！")
            Return Now.ToString(OC_format_DateTime)
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()

        End Try
    End Function

    '更改进度
    Public Function JD_Chg(ByVal _Djbh As String) As Boolean
        Try
            Dim djbh_str As String = ""
            Dim jd_str As String = ""
            ' An empty _Djbh means the user chooses the order in frmselect_djbh, limited to the
            ' Sjyd type; cancelling returns False.
            If _Djbh = "" Then
                Dim FrmSelect As New frmselect_djbh
                FrmSelect.Set_DjType = YwDj_Type.Sjyd
                FrmSelect.LBmain.Text = "选择图书预订单"
                FrmSelect.Name = FrmSelect.LBmain.Text
                FrmSelect.BtnOk.Text = "&Y 确认"

                If FrmSelect.ShowDialog <> Windows.Forms.DialogResult.OK Then Return False
                djbh_str = FrmSelect.Txtdjbh.Text

            Else
                djbh_str = _Djbh

            End If
            '获取原来的进度
            jd_str = JD_Get(djbh_str)

            '修改进度
            Dim sel_item() As String = {"新增", "部分取书，订金未退", "取书完成，订金未退", "全部完成", "订金已退"}
            ' The current progress is offered as the initial choice among five fixed texts. It is
            ' written only when the user confirms, yet the method returns True either way.
            Dim FrmChg As New FrmSelect_Info("进度", jd_str, sel_item)
            If FrmChg.ShowDialog = Windows.Forms.DialogResult.OK Then
                CNmain.RunSql("update 图书预订总表  set 进度='" & Replace(FrmChg.cmblb.Text, "'", "''") & "' where 单据编号='" & Replace(djbh_str, "'", "''") & "'")

            End If


            Return True
        Catch ex As Exception
            MessageBox.Show("更改进度失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''退订金
    Public Function Tui_DJ(ByVal _Djbh As String) As Boolean
        Try
            Dim djbh_str As String = ""


            If _Djbh = "" Then
                Dim FrmSelect As New frmselect_djbh
                FrmSelect.Set_DjType = YwDj_Type.Sjyd
                FrmSelect.LBmain.Text = "选择图书预订单"
                FrmSelect.Name = FrmSelect.LBmain.Text
                FrmSelect.BtnOk.Text = "&Y 确认"

                If FrmSelect.ShowDialog <> Windows.Forms.DialogResult.OK Then Return False
                djbh_str = FrmSelect.Txtdjbh.Text

            Else
                djbh_str = _Djbh

            End If
            '获取*图书预订单*的订金
            Dim f_sqdj As Decimal = 0
            Dim f_ytdj As Decimal = 0
            Dim f_sydj As Decimal = 0
            ' Dj_Get already reports a failed read, so a False here simply stops.
            If Dj_Get(djbh_str, f_sqdj, f_ytdj, f_sydj) = False Then Return False

            Dim _rq As Date = Ydrq_Get(djbh_str)
            Dim _ydr As String = Ydr_Get(djbh_str)
            Dim FormTui As New frmSjyd_Tui_Dj
            FormTui.lbdjbh.Text = djbh_str
            FormTui.lbydr.Text = _ydr
            FormTui.lbrq.Text = _rq.ToString(OC_format_DateTime)
            FormTui.lbsqdj.Text = f_sqdj.ToString(LOA_Str_dj_xsd)
            FormTui.lbytdj.Text = f_ytdj.ToString(LOA_Str_dj_xsd)
            FormTui.lbsydj.Text = f_sydj.ToString(LOA_Str_dj_xsd)
            ' The refund amount field starts at the full remaining deposit.
            FormTui.nudtdj.Value = f_sydj


            If FormTui.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only 进度 is written here, through JD_Update's direct-write branch, so no
                ' quantities or deposits are recomputed.
                JD_Update(djbh_str, "订金已退")

            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("退订金失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''退订金

    ''取书
    Public Function QBook(ByVal _Djbh As String) As Boolean
        Dim Rdr As OleDb.OleDbDataReader = Nothing

        Dim sql_str As String = ""
        Try
            Dim djbh_str As String = ""


            If _Djbh = "" Then
                Dim FrmSelect As New frmselect_djbh
                FrmSelect.Set_DjType = YwDj_Type.Sjyd
                ' Unlike JD_Chg and Tui_DJ, this picker keeps its default caption and button
                ' texts.
                If FrmSelect.ShowDialog <> Windows.Forms.DialogResult.OK Then Return False
                djbh_str = FrmSelect.Txtdjbh.Text

            Else
                djbh_str = _Djbh

            End If
            '获取*图书预订单*的订金
            Dim f_sydj As Decimal = 0
            '获取*有效单(单据状态=1)* 的剩余订金=收取订金-已退定金  (不是订单总表中的剩余订金，因为那个是历史全部，如果已退过订金，则这个不为0了，而是已经付出去的，但是可能取了全部的书，但是只有部分订金，那么就不能再退所谓的剩余订金了...)
            CNmain.RunSql("select 进度,有效,合计数量,已取数量,合计数量-已取数量 as 剩余数量,收取订金,已退订金,收取订金-已退订金 as 剩余订金  from 图书预订总表 where 单据编号='" & Replace(djbh_str, "'", "''") & "'", Rdr)
            If Not Rdr.HasRows Then
                MessageBox.Show("不能读取到订单，取书失败！")
                Return False
            End If

            Rdr.Read()
            f_sydj = OC_DbFiledVal_Ret_DecimalVal(Rdr("剩余订金"))
            ' The checks run in this order: a 全部完成 progress, then no remaining quantity, then a
            ' false 有效 flag. Each one stops with its own message.
            If OC_DbFiledVal_Ret_StrVal(Rdr("进度")) = "全部完成" Then
                MessageBox.Show("当前订单的进度是【已完成】，不可以再取书！" & vbCrLf & vbCrLf & "如要取书，请修改订单的进度!")
                Return False
            End If
            If OC_DbFiledVal_Ret_DecimalVal(Rdr("剩余数量")) = 0 Then
                MessageBox.Show("当前订单的书已全部取完！")
                Return False
            End If
            If OC_DbFiledVal_Ret_BooleanVal(Rdr("有效")) = False Then
                MessageBox.Show("当前订单已失效，不可以取书！")
                Return False
            End If
            ' Rdr is closed here because the next query reassigns it; the Finally block only
            ' closes the last reader.
            If Not IsNothing(Rdr) Then Rdr.Close()


            '***********************************************************   

            '获取订单明细表** 
            '将剩余数量(数量-已取数量)大于0的，返回，否则，跳过
            CNmain.RunSql("select bkid,数量,已取数量,数量-已取数量 as 剩余数量,备注  from 图书预订明细表 where 单据编号='" & Replace(djbh_str, "'", "''") & "' order by id", Rdr)
            If Not Rdr.HasRows Then
                MessageBox.Show("不能读取到订单商品，取书失败！")
                Return False
            End If

            '先将bkid和剩余数量读取到数组中


            Dim f_bkid() As Long = Nothing
            Dim f_num() As String = Nothing
            Dim f_yq() As Decimal = Nothing

            Dim f_Qnum() As Decimal = Nothing

            Dim f_dj() As Decimal = Nothing
            Dim f_pihao() As String = Nothing

            Dim sp_count As Integer = -1

            Do While Rdr.Read


                Dim f_ssum As Decimal = OC_DbFiledVal_Ret_DecimalVal(Rdr("剩余数量"))
                ' Fully taken lines are skipped. For example, lines with 数量/已取数量 of 5/5 and 3/1
                ' leave a single entry with f_yq(0) = 2.
                If f_ssum = 0 Then
                    Continue Do
                End If

                ' All six arrays grow together with ReDim Preserve, so index sp_count describes
                ' the same detail line in each. f_yq holds the remaining quantity, while the
                ' f_Qnum and f_dj slots start as Con_NotVal.
                sp_count += 1

                ReDim Preserve f_num(sp_count)
                f_num(sp_count) = ""

                ReDim Preserve f_bkid(sp_count)
                f_bkid(sp_count) = CLng(Rdr("bkid"))

                ReDim Preserve f_yq(sp_count)
                f_yq(sp_count) = f_ssum

                ReDim Preserve f_Qnum(sp_count)
                f_Qnum(sp_count) = Con_NotVal

                ReDim Preserve f_dj(sp_count)
                f_dj(sp_count) = Con_NotVal

                ReDim Preserve f_pihao(sp_count)
                f_pihao(sp_count) = ""
            Loop


            ' sp_count stays at -1 when every detail line is already fully taken.
            If sp_count = -1 Then
                MessageBox.Show("没有读取到可取的图书！")
                Return False
            End If

            If MessageBox.Show("您确认要选择预订取书吗？" & vbCrLf & vbCrLf & "预订单号:" & djbh_str & vbCrLf & vbCrLf & "可退回订金:" & f_sydj.ToString(LOA_Str_dj_xsd) _
                               , "取书", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Return False
            End If

            Dim frm_qt As frmqt
            ' An already open frmqt is reused and brought forward maximized; otherwise a new one
            ' is created and shown.
            Dim frm_check As Object = Check_WinForm_Open("frmqt")
            If Not IsNothing(frm_check) Then
                frm_qt = CType(frm_check, frmqt)
                frm_qt.WindowState = FormWindowState.Maximized
                frm_qt.TopLevel = True
                frm_qt.Visible = True
                frm_qt.Focus()
            Else
                frm_qt = New frmqt(True)
                If frm_qt Is Nothing OrElse frm_qt.IsDisposed Then
                    Return False
                End If

                frm_qt.Show()
                frm_qt.TopLevel = True
            End If

            ' The form is cleared first, then given the six parallel arrays, and only then
            ' assigned the order number.
            frm_qt.Clear_Val(True)
            frm_qt.Mult_Sp_RetInputVal(f_bkid, f_num, f_yq _
                                      , f_Qnum, f_dj, f_pihao _
                                       , False)

            frm_qt.Sjyd_Djbh = djbh_str

            Return True
        Catch ex As Exception
            MessageBox.Show("更改进度失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()
        End Try
    End Function

    ''取书

End Module
End Namespace
