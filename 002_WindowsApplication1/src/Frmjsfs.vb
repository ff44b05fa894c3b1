' Maintains the 结算方式 table through an editable grid and, when opening-balance mode is on, the
' opening amount held by each method. Loading puts each stored name in a hidden 原名称 column next to
' an editable 名称 copy and appends 20 blank rows. Saving compares the two columns row by row to
' delete, insert or rename. Inside one transaction it also carries renames into ten transaction
' tables and both default-method parameters. Opening amounts are written afterwards by QC_JE_Save,
' outside that transaction, and the grid is reloaded from the database after every save attempt.
Option Compare Text
Option Explicit On
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyDJ

Public Class frmjsfs
    ''' <summary>
    ''' Grid helper that is reconfigured and reused on every load, so its properties always describe
    ''' the latest query.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV()

    ''' <summary>
    ''' Scratch SQL text shared by the loader, the save and the opening-amount save.
    ''' </summary>
    Private SqlStr As String = ""
    Private Dt As New DataTable()
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        ' Without the 管理结算方式 permission the form closes itself before it is ever loaded.
        If Not OC_Check_Ygqx("管理结算方式", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label is shown only in opening-balance mode, the same flag that makes the 金额 column
        ' editable.
        If LOA_Int_qcjz_flag = 1 Then
            lbqczt.Visible = True
        Else
            lbqczt.Visible = False
        End If
        Load_jsfs_dgv()
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = MouseButtons.Right Then
            ' Right-clicks go to the shared grid context handler.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub


    Private Sub Load_jsfs_dgv()
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim Dr As DataRow
        Try
            ' 名称 is selected twice: the 原名称 copy is hidden and keeps the name as loaded, and _Save
            ' compares it with the edited 名称 to choose delete, insert or rename.
            SqlStr = "select [名称] as [原名称],[名称],[金额] from [结算方式]  " + " order by [顺序] "
            CNmain.RunSql(SqlStr.ToString(), SQLreader)
            Dt = New DataTable()

            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Sumcol_hjcols = New String() {}
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.T_Sumcol_Text = ""
            ' The helper reads the open reader into Dt; the reader is closed in Finally whether or
            ' not this succeeds.
            CLass_Dgv.OC_SQLreader_fill_DT()


            ' Blank rows leave 原名称 as DBNull, whose ToString is "", so _Save treats a name typed
            ' there as an insert.
            For i As Integer = 1 To 20  '加入一些空白行，用于增加类别
                Dr = Dt.Rows.Add()
                Dr("名称") = ""
                Dr("金额") = 0
            Next
            CLass_Dgv.OC_Dt_To_Dgv()


            DGV.Columns("原名称").Visible = False
            DGV.ReadOnly = False

            If LOA_Int_qcjz_flag = 1 Then  '如果是期初数据，那么就加入输入金额，否则就不加入
                DGV.Columns("金额").ReadOnly = False
            Else
                DGV.Columns("金额").ReadOnly = True
            End If
            ' The layout key from Get_Tab_Dgv_Name is the same one used by the print and
            ' grid-settings forms.
            DGV.Columns("名称").Width = 250
        Catch ex As Exception
            MsgBox("读取结算方式出错！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQLreader) Then
                SQLreader.Close()
            End If
        End Try
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        ' Setting DialogResult closes the form when it was shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frm As New frmprndgv(Me.DGV, Me.Name + "." + DGV.Name, "结算方式", "")
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub


    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        Dim heading As String = DGV.Columns(e.ColumnIndex).Name.ToString()
        If heading = "名称" Then
        ElseIf heading = "金额" Then

            Try
                ' Only the 金额 column is checked; names are accepted as typed and checked at save
                ' time.
                If Not IsNumeric(e.FormattedValue.ToString()) Then
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' Amounts above OC_Max_Val are refused. CDec can also throw on text it cannot
                ' hold, and the Catch then cancels the edit the same way.
                If CDec(e.FormattedValue.ToString()) > OC_Max_Val Then
                    MsgBox("您录入的数值过大，请检查！", MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
                ' The cell gets the Decimal value, e.g. "12.50" is stored as 12.5, so QC_JE_Save
                ' reads a number.
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString())
            Catch ex As System.Exception
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
            End Try
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        _Save(True)
    End Sub
    ''' <summary>
    ''' Returns False after showing a message when a non-empty name repeats or one of the five
    ''' required methods is missing. Only the first problem found is reported.
    ''' </summary>
    Private Function Check_DGv_RepeatVal() As Boolean
        Dim T_DgvColName As String = "名称"
        Dim T_Val As String = ""
        Dim havcz As Boolean = False '是否有现金结算方式
        Dim hvhyk As Boolean = False '是否有会员卡
        Dim hvdjq As Boolean = False '是否有内购电子券
        Dim hvwx As Boolean = False '是否有微信
        Dim hvzfb As Boolean = False '是否有支付宝

        For i As Integer = 0 To DGV.Rows.Count - 1
            T_Val = DGV.Rows(i).Cells(T_DgvColName).Value.ToString()
            If T_Val = "" Then Continue For  '如果为空，就不判断重复数据了

            ' The row index is passed so the helper can compare this row's value against the rest
            ' of the column; a True result stops the save.
            If Is_Exist_Dgv_Have_Val(DGV, T_DgvColName, T_Val, i) Then
                MsgBox(T_Val + " 的名称重复了！")
                Return False
            End If
        Next

        For i As Integer = 0 To DGV.Rows.Count - 1
            T_Val = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells(T_DgvColName).Value.ToString())
            ' Under Option Compare Text these comparisons ignore case.
            If T_Val = "现金" Then
                havcz = True
            End If


            If T_Val = "会员卡" Then
                hvhyk = True
            End If


            If T_Val = "代金券" Then
                hvdjq = True
            End If


            If T_Val = "微信" Then
                hvwx = True
            End If


            If T_Val = "支付宝" Then
                hvzfb = True
            End If

        Next

        ' Required names are reported in fixed order: 现金, 会员卡, 代金券, 微信, 支付宝.
        If havcz = False Then
            MessageBox.Show("结算方式里缺少: 现金 ,这个不可以缺少的,请在表格内添加!")
            Return False
        Else
            If hvhyk = False Then
                MessageBox.Show("结算方式里缺少: 会员卡 ,这个不可以缺少的,请在表格内添加!")
                Return False
            Else '如果不存在代金券的情况，就只要加入数据，不给保存
                If hvdjq = False Then
                    MessageBox.Show("结算方式里缺少: 代金券 ,这个不可以缺少的,请在表格内添加!")
                    Return False
                Else
                    If hvwx = False Then
                        MessageBox.Show("结算方式里缺少: 微信 ,这个不可以缺少的,请在表格内添加!")
                        Return False
                    Else
                        If hvzfb = False Then
                            MessageBox.Show("结算方式里缺少: 支付宝 ,这个不可以缺少的,请在表格内添加!")
                            Return False
                        Else
                            Return True
                        End If

                    End If

                End If

            End If

        End If
    End Function
    ''' <summary>
    ''' Prompt_Falg only controls the success message. Every exit after validation, including both
    ''' Rollback returns, passes through Finally, which reloads the grid from the database and drops
    ''' unsaved edits.
    ''' </summary>
    Private Function _Save(ByVal Prompt_Falg As Boolean) As Boolean
        If Check_DGv_RepeatVal() = False Then
            Return False
        End If
        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Dim JSFSMC As String
        Dim JSFSYL As String
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        ' The defaults are captured before the loop, so each renamed row is compared with the
        ' default names as they were before this save.
        Dim JSFS_Default_PF_Old As String = LOC_Str_JSFS_Default_PF
        Dim JSFS_Default_JH_Old As String = LOC_Str_JSFS_Default_JH
        Dim Pending_Jsfs_Sql As New System.Collections.Generic.List(Of String)


        Try
            '先清0,再添加
            CNmain.RunSql("update  [结算方式] set [顺序]=-1")
            '再添加
            For i As Integer = 0 To DGV.Rows.Count - 1

                JSFSYL = DGV.Rows(i).Cells("原名称").Value.ToString()
                JSFSMC = DGV.Rows(i).Cells("名称").Value.ToString().Trim()


                ' Deleted, new and renamed rows are decided by comparing 原名称 with the trimmed 名称.
                ' A blank row with both empty falls through and does nothing.
                If JSFSYL <> "" And JSFSMC = "" Then '原记录有，现在没有,删除
                    CNmain.RunSql("delete * from [结算方式] where [名称]='" & JSFSYL.Replace("'", "''") & "'")

                ElseIf JSFSYL = "" And JSFSMC <> "" Then '原记录中没有，现在有值，新增
                    ' New methods are stored in upper case with 金额 0; opening amounts are written
                    ' later by QC_JE_Save.
                    SqlStr = "insert into [结算方式] (顺序,名称,金额) values (" & i & ",'" & JSFSMC.ToUpper().Replace("'", "''") & "'," & 0 & ")"
                    CNmain.RunSql(SqlStr.ToString())
                ElseIf JSFSYL <> "" And JSFSMC <> "" Then '原记录中有，现在也有，修改
                    SqlStr = "update [结算方式] set [名称]='" & JSFSMC.ToUpper().Replace("'", "''") & "',[顺序]=" & i
                    ' The 顺序=-1 guard stops a row renamed earlier in this loop from matching
                    ' again. If row 0 renames A to B and row 1 renames B to A, row 1 only finds
                    ' the original B, which still has 顺序 -1.
                    SqlStr = SqlStr & " where [名称]='" & JSFSYL.Replace("'", "''") & "' and [顺序]=-1"
                    CNmain.RunSql(SqlStr.ToString())

                    ' With Option Compare Text this is a case-insensitive match, so a change of
                    ' letter case alone skips the default and table updates.
                    If JSFSYL.ToUpper() = JSFSMC.ToUpper() Then
                        Continue For
                    End If


                    If JSFS_Default_PF_Old = JSFSYL Then  '如果刚才修改的是默认的批发结算方式，那么要更新全局变量
                        LOC_Str_JSFS_Default_PF = JSFSMC
                    End If

                    If JSFS_Default_JH_Old = JSFSYL Then '如果刚才修改的是默认的采购结算方式，那么要更新全局变量
                        LOC_Str_JSFS_Default_JH = JSFSMC
                    End If
                    ' Both parameters are rewritten for every renamed row; a write failure rolls
                    ' back the whole transaction.
                    If write_gsxx_simp_para("默认的批发结算方式", LOC_Str_JSFS_Default_PF.ToString()) = False Then
                        CNmain.Rollback()
                        Return False
                    End If

                    If write_gsxx_simp_para("默认的采购结算方式", LOC_Str_JSFS_Default_JH.ToString()) = False Then
                        CNmain.Rollback()
                        Return False
                    End If



                    ' Slots are filled from index 1, and arr_index ends at 10, the bound of the
                    ' loop below.
                    Dim TableNameArr(100) As String

                    Dim arr_index As Integer = 0

                    arr_index += 1
                    TableNameArr(arr_index) = "出入金记录"


                    arr_index += 1
                    TableNameArr(arr_index) = "费用支出"


                    arr_index += 1
                    TableNameArr(arr_index) = "付款单"

                    arr_index += 1
                    TableNameArr(arr_index) = "进货待审核单总表"

                    arr_index += 1
                    TableNameArr(arr_index) = "进货总表"

                    arr_index += 1
                    TableNameArr(arr_index) = "零售总表"

                    arr_index += 1
                    TableNameArr(arr_index) = "批发待审核单总表"

                    arr_index += 1
                    TableNameArr(arr_index) = "批发总表"

                    arr_index += 1
                    TableNameArr(arr_index) = "其它收入"

                    arr_index += 1
                    TableNameArr(arr_index) = "收款单"


                    '进行各个表的结算方式变更，由JSFSYL-->>JSFSMC
                    For j As Integer = 1 To arr_index
                        ' Each rename goes through a placeholder, ChrW(1) followed by the row
                        ' index, and the final name is queued. If row 0 renames A to B and row 1
                        ' renames B to A, A becomes ChrW(1)&"0" and B becomes ChrW(1)&"1". The
                        ' queued updates then give B and A without the second rename catching the
                        ' first one's records.
                        SqlStr = "update [" & TableNameArr(j) & "] set [结算方式]='" & ChrW(1) & i & "' where [结算方式]='" & JSFSYL.Replace("'", "''") & "'"
                        CNmain.RunSql(SqlStr.ToString())
                        Pending_Jsfs_Sql.Add("update [" & TableNameArr(j) & "] set [结算方式]='" + JSFSMC.Replace("'", "''") + "' where [结算方式]='" & ChrW(1) & i & "'")
                    Next


                ElseIf JSFSYL = "" And JSFSMC = "" Then '原来没有有，现在也没有，或者原来的是－1，不做任何处理
                End If
            Next i
            ' The placeholder updates run only after every row has been processed, while the
            ' transaction is still open.
            For Each PendingSql As String In Pending_Jsfs_Sql
                CNmain.RunSql(PendingSql)
            Next
            ' Committed before the opening amounts are saved, so a failure in QC_JE_Save leaves
            ' the method changes in place.
            CNmain.Commit()
            If Not QC_JE_Save() Then
                SysVal_read("结算方式")
                Return False
            End If

            If Prompt_Falg Then
                MsgBox("信息已保存！", MsgBoxStyle.OkOnly)
            End If
            SysVal_read("结算方式")
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("保存失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(SQLreader) Then
                SQLreader.Close()
            End If
            Me.Cursor = Cursors.Default
            Me.Load_jsfs_dgv()
        End Try
    End Function


    ''' <summary>
    ''' 期初金额保存
    ''' </summary>
    ''' <remarks></remarks>
    Private Function QC_JE_Save() As Boolean

        ' Returns True without touching data when offline or when the 期初建帐 parameter is 0.
        ' Otherwise it rebuilds every opening-balance record from the grid.
        Me.Cursor = Cursors.WaitCursor
        Try


            '首先清空所以期初记录
            If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag Then
                Return True  '当程序处于断网状态下，就不要进行期初建帐数据的保存
            End If
            ' The flag is re-read from the stored parameter here, and the shared LOA_Int_qcjz_flag
            ' is updated with it.
            LOA_Int_qcjz_flag = OC_DbFiledVal_Ret_IntegetVal(Read_sysinfo_simp_para("期初建帐"))
            If LOA_Int_qcjz_flag = 0 Then
                Return True
            End If

            ' Opening records are recreated from scratch: old Qcjz entries are deleted and stored
            ' amounts zeroed before inserting.
            SqlStr = "delete * from 出入金记录 where 单据类型='" & YwDj_Type.Qcjz & "'"
            CNmain.RunSql(SqlStr)

            SqlStr = "update [结算方式] set [金额]=0"
            CNmain.RunSql(SqlStr)

            Dim JsfsMc As String
            Dim Je As Decimal

            For i As Integer = 0 To DGV.Rows.Count - 1
                JsfsMc = DGV.Rows(i).Cells("名称").Value.ToString()
                ' A non-numeric amount counts as 0, so it is skipped along with blank rows.
                If IsNumeric(DGV.Rows(i).Cells("金额").Value) Then
                    Je = CDec(DGV.Rows(i).Cells("金额").Value)
                Else
                    Je = 0
                End If
                If JsfsMc <> "" And Je <> 0 Then '插入交易记录

                    ' Each named row with a non-zero amount becomes one Qcjz record for that
                    ' method, stamped with the current user, store and terminal. The first failure
                    ' stops the loop.
                    If Crjjr_Add(New _DJStruct_Crjjr With {.DjType = YwDj_Type.Qcjz, .DjType_djbh = "", _
                   .gh = OC_Curr_Gh, .Hykh = "", .je = Je, .StoreName = OC_Curr_StoreName, .Jsfs = JsfsMc, _
                   .Rq = Now(), .Ywy = "", .Bz = "结算方式-期初金额", .Jqbh = OC_Curr_jqbh, .Jsr = ""}) = False Then
                        MsgBox("保存期初金额失败！")
                        Return False
                    End If

                End If

            Next i


            Return True

        Catch ex As Exception
            MsgBox("保存期初金额失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Function

    ''' <summary>
    ''' 设置默认结算方式
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSet_Default_jsfs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSet_Default_jsfs.Click

        ' The default-method form opens only after a silent save succeeds, so it works from the
        ' saved names.
        If Not Me._Save(False) Then
            Exit Sub
        End If

        Dim frm As New Frmlb_jsfs_set_default()
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name + "." + DGV.Name
    End Function
    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim frm As New frmDgvMenu(Me, Me.DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)

        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        ' The menu opens at the cursor position.
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
    End Sub
End Class
