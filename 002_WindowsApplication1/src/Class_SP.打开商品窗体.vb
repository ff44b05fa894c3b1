' Looks up product data and opens the product windows. The picture and rent lookups each read
' through CNmain.RunSql into an OleDbDataReader, which the Finally block closes on every path. The
' rent lookup first resolves the product's category with Get_Sp_LB. The two window openers share
' one FrmDOC instance found by Check_WinForm_Open: viewing closes it and opens a fresh one, while
' adding reuses it. Check_Lib_Add merges barcode data from two library sources into a dialog that
' returns the new product id. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工

Partial Public Class Class_SP



    ''' <summary>
    ''' 获取商品的首张图片
    ''' </summary>
    ''' <param name="bkid"></param>
    ''' <returns>没有图片返回"",有图片返回图片名</returns>
    Function Get_Sp_picurl(ByVal bkid As Long) As String

        ' An id of 0 means there is no product, so no query is run.
        If bkid = 0 Then Return ""
        Dim bkidStr As String = bkid.ToString
        If bkidStr = "" Then Return ""

        Dim SqlStr As String = ""

        Dim TmpRs As OleDbDataReader = Nothing
        Try
            ' Rows are ordered by id, so the first row read is the lowest-id image stored for this
            ' product under the current SOFTID.
            SqlStr = "select * from imglist where softid='" & Class_ocean.SOFTID & "' and imgid='" & bkidStr & "' and 业务类型='商品' order by id"
            CNmain.RunSql(SqlStr, TmpRs)
            ' The Return inside the loop hands back picfn from the first row only. With no rows,
            ' control falls through to "", and the Finally block still closes the reader.
            While TmpRs.Read
                Return TmpRs("picfn")
            End While
            Return ""

        Catch ex As Exception
            ' A failure is shown to the user but returns "", the same value as "no picture", so
            ' callers cannot tell the two cases apart.
            MessageBox.Show("读取商品的首张图片失败!" & vbCrLf & ex.Message)
            Return ""
        Finally
            If Not IsNothing(TmpRs) Then TmpRs.Close()
        End Try

    End Function

    '获取商品租金
    'Zj-租金 Zq-租期 Cqzj-超期租金
    Function Get_SP_Zj_Zq_Cqzj(ByVal bkid As Long, ByVal ZJobject As String, ByRef Zj As Decimal, ByRef Zq As Long, ByRef Cqzj As Decimal) As Boolean

        ' This returns before the outputs are reset, so the ByRef arguments keep the caller's
        ' values when bkid is 0.
        If bkid = 0 Then Return False

        ' Zeroing the outputs first means every later return leaves them defined.
        Zj = 0
        Zq = 0
        Cqzj = 0

        Dim TmpRs As OleDbDataReader = Nothing
        Try
            Dim SP_LbStr As String = Get_Sp_LB(bkid)
            If SP_LbStr = "" Then Return False

            ' Single quotes in the category are doubled so it stays inside the SQL literal. SqlStr
            ' on the next line is this same member field.
            Me.SqlStr = "select  散客租金,散客租期,散客超期租金,会员租金,会员租期,会员超期租金 from [租金设置] where 类别='" & Replace(SP_LbStr, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, TmpRs)
            ' A category with no rent settings counts as success with zero rent, which is distinct
            ' from the False returned on failure.
            If Not TmpRs.HasRows Then

                Zj = 0
                Zq = 0
                Cqzj = 0

                Return True
            End If

            ' Only the first matching row is used.
            TmpRs.Read()
            ' If ZJobject matches neither case, the outputs stay 0 and the function still returns
            ' True.
            Select Case ZJobject
                Case Mdl_全局变量.YwDj_DwType.ZJ_hy
                    Zj = OC_DbFiledVal_Ret_DecimalVal(TmpRs("会员租金"))
                    ' Zq is a Long, so a fractional period is rounded on assignment, to the
                    ' nearest even number on a tie: 2.5 becomes 2 and 3.5 becomes 4.
                    Zq = OC_DbFiledVal_Ret_DecimalVal(TmpRs("会员租期"))
                    Cqzj = OC_DbFiledVal_Ret_DecimalVal(TmpRs("会员超期租金"))
                Case Mdl_全局变量.YwDj_DwType.ZJ_sk
                    Zj = OC_DbFiledVal_Ret_DecimalVal(TmpRs("散客租金"))
                    Zq = OC_DbFiledVal_Ret_DecimalVal(TmpRs("散客租期"))
                    Cqzj = OC_DbFiledVal_Ret_DecimalVal(TmpRs("散客超期租金"))
            End Select
            Return True

        Catch ex As Exception
            MsgBox("读取商品租金失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally
            If Not IsNothing(TmpRs) Then TmpRs.Close()

        End Try

    End Function

    ''' <summary>
    ''' 打开商品窗体(查看)
    ''' </summary>
    ''' <param name="Bkid"></param>
    ''' <returns>打开成功返回TRUE,如果员工没有权限,执行到只读模式</returns>
    ''' <remarks></remarks>
    Function OPEN_window_SP_Look(ByVal Bkid As Long) As Boolean
        Try
            ' Any open product window is closed first, so the view always starts fresh for the
            ' requested Bkid.
            Dim frmdoc_if As Object = Check_WinForm_Open("frmdoc")
            If Not IsNothing(frmdoc_if) Then
                CType(frmdoc_if, FrmDOC).Close()
            End If

            Dim RemindFrm As FrmDOC = New FrmDOC(Bkid, False, "")
            Dim RemindFrmWorkState As String = "查看商品"
            ' Users with the "更改商品" right get the window in edit mode; all others get view-only
            ' mode.
            If OC_Check_Ygqx("更改商品", False, "") Then
                RemindFrmWorkState = "更改商品"
            End If

            ' If the form rejects the work state, it is disposed before it is ever shown.
            If Not RemindFrm.Set_Window_Work_State(RemindFrmWorkState) Then
                RemindFrm.Dispose()
                Return False
            End If
            RemindFrm.Show()
            Return True

        Catch ex As Exception
            ' Exceptions are swallowed, and the caller only sees False.
            Return False
        End Try
    End Function


    ''' <summary>
    ''' 商品窗体-查找或增加(MODE0)
    ''' </summary>
    ''' <param name="ShowDialog_flag"></param>
    ''' <param name="showtxm"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function OPEN_window_SP_Add(ByVal ShowDialog_flag As Boolean, ByVal showtxm As String, ByVal Disp_set_Yw_NewAdd_SetBtn_Flag As Boolean) As FrmDOC
        Try
            Dim frmdoc_if As Object = Check_WinForm_Open("frmdoc")
            ' An open window is reused instead: it is restored, its barcode box is overwritten
            ' with showtxm, and it is returned at once, so ShowDialog_flag has no effect in this
            ' case.
            If Not IsNothing(frmdoc_if) Then
                If CType(frmdoc_if, FrmDOC).WindowState = FormWindowState.Minimized Then
                    CType(frmdoc_if, FrmDOC).WindowState = FormWindowState.Normal
                End If
                CType(frmdoc_if, FrmDOC).TxtTxm.Text = showtxm
                CType(frmdoc_if, FrmDOC).Focus()
                Return frmdoc_if
            End If

            Dim RemindFrm As FrmDOC = New FrmDOC(0, False, showtxm)
            RemindFrm.btnSet_doc_yw_newadd_mode.Visible = Disp_set_Yw_NewAdd_SetBtn_Flag
            If Not RemindFrm.Set_Window_Work_State("增加商品") Then
                RemindFrm.Dispose()
                Return Nothing
            End If

            '无论show或showdialog都会有返回值
            If ShowDialog_flag Then
                ' ShowDialog blocks until the form closes, so the returned form is already closed;
                ' with Show it is returned still open.
                RemindFrm.ShowDialog()
            Else
                RemindFrm.Show()
            End If
            Return RemindFrm

        Catch ex As Exception
            Return Nothing
        End Try

    End Function



    ''' <summary>
    ''' 商品选择窗口（含选择或增加模式）
    ''' </summary>
    ''' <param name="Txm"></param>
    ''' <param name="NoFind_Prompt_flag">找不到是否弹出窗口</param>
    ''' <param name="edit_flag">true - 增加模式 false -选择模式</param>
    ''' <returns>返回增加的商品ID,0表示没有或找不到</returns>
    ''' <remarks></remarks>
    Function Check_Lib_Add(ByVal Txm As String, ByVal NoFind_Prompt_flag As Boolean, ByVal edit_flag As Boolean) As Long

        Try
            ' A value of 0 turns the library lookup off entirely.
            If Mdl_全局变量.LOA_Int_SPLIB_Use = 0 Then
                Return 0
            End If

            '码长度是否正确
            If Txm.Length < 10 Or Txm.Length > 13 Then
                Return 0
            End If
            ' Only strings of 10 to 13 characters that IsNumeric accepts go on; a 13-digit EAN
            ' passes, and a 9-digit code returns 0.
            If Not IsNumeric(Txm) Then
                Return 0
            End If

            '接收变量赋值
            Dim bk_dt As DataTable = Nothing
            Dim bk_dt_Local As DataTable = Nothing

            '获取资料
            Dim maindb As New Class_ucdrs_booklib
            bk_dt = maindb.get_bk(Txm)
            Dim ocbook As New oceanlib.Class_oceanlib
            Dim retMsg As String = ""
            bk_dt_Local = ocbook.get_bk(Txm, retMsg)

            '判断获取的资料代表那些内容
            If IsNothing(bk_dt_Local) And retMsg <> "" Then
                ' An error message from the local source takes precedence, so any remote result is
                ' discarded and the message is shown.
                bk_dt = Nothing
                MessageBox.Show(retMsg)
            ElseIf IsNothing(bk_dt) And IsNothing(bk_dt_Local) Then  '远程和本地资料都没有找到
                bk_dt = Nothing
            ElseIf Not IsNothing(bk_dt) And Not IsNothing(bk_dt_Local) Then
                ' When both sources return data, the local rows are merged into the remote table.
                bk_dt.Merge(bk_dt_Local)
            ElseIf Not IsNothing(bk_dt) And IsNothing(bk_dt_Local) Then
                '远程有
            Else
                ' This branch is reached only when the remote table is Nothing and the local one
                ' is not.
                bk_dt = bk_dt_Local
            End If

            ' 是否找到符合条件的书信息
            If IsNothing(bk_dt) Then
                If NoFind_Prompt_flag Then
                    System.Windows.Forms.MessageBox.Show("不能从远程服务器资料库中找到此条码的商品!")
                End If
                Return 0
            End If

            ' An empty table is treated the same as no result.
            If bk_dt.Rows.Count = 0 Then
                If NoFind_Prompt_flag Then
                    System.Windows.Forms.MessageBox.Show("不能从远程服务器资料库中找到此条码的商品!")
                End If
                Return 0
            End If

            ' 若找到显示书本信息
            Using F_Form As New frmDoc_splib(edit_flag)
            If F_Form Is Nothing OrElse F_Form.IsDisposed() Then
                Return 0
            End If

            '这里disply数据
            If Not F_Form.Disp_xx(Txm, bk_dt) Then
                ' If the form cannot display the data, that is also reported as not found.
                If NoFind_Prompt_flag Then
                    System.Windows.Forms.MessageBox.Show("不能从远程服务器资料库中找到此条码的商品!")
                End If
                Return 0
            End If

            ' Only an OK result yields the added id. Using disposes the form on every exit path.
            If F_Form.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Return F_Form.Add_Ret_Bkid
            End If
            Return 0
            End Using

        Catch ex As Exception
            ' Any exception is reported to the user and returns 0, the same value as "not found".
            MessageBox.Show("从书库获取信息失败-Check_Lib_Add!" & vbCrLf & ex.Message)
            Return 0
        End Try


    End Function


End Class
