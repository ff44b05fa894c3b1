' Shared module routines that wipe or re-import business data through CNmain, block changes dated
' inside a closed accounting period, compute a ratio, and fill search controls, charts and grid
' selections. Both data routines first require an OK from a frmenter dialog, then confirm with the
' user or pick a file. Check_JZ_Date relies on Get_Up_Jz_Date, which rethrows so the check fails
' closed. Option Compare Text makes string "=" and Select Case matches in this file
' case-insensitive, so table names below match regardless of letter case.
Option Compare Text
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyRunTimes

Namespace MyProg
Partial Module Mdl_公共子程序

    ''' <summary>
    ''' Returns False if either dialog is refused. On success the connections are closed and End
    ''' stops the application, so the user must restart it.
    ''' </summary>
    Public Function Cls_ALL_data() As Boolean
        Dim frm As New frmenter("系统设置")

        If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Return False
        End If


        If MessageBox.Show("您确认要清空所有数据吗？" & vbCrLf & "注:清空后，数据将不可恢复，建议先做好备份再操作", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
            Return False
        End If

        ' Filled by CNmain.DB_Ret_ALL_TableName; a False return aborts before anything is changed.
        Dim TableName() As String = Nothing
        Try
            If Not CNmain.DB_Ret_ALL_TableName(TableName) Then
                Return False
            End If
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            For k As Integer = 0 To TableName.GetUpperBound(0)
                ' Names containing "~" are skipped, so those tables are never deleted or reset.
                If TableName(k).IndexOf("~") >= 0 Then ''临时表
                    Continue For
                End If

                ' Three outcomes per table: the first Case list keeps its rows untouched, the next
                ' five Cases reset counters or amounts or delete only some rows, and Case Else
                ' deletes every row.
                Select Case TableName(k)
                    Case "员工信息", "员工新用户组", "仓库信息", "新系统设置", "门店信息", "默认机器信息", "出版社信息"

                    Case "类别"
                        ' Only 类别 rows whose 项目 is in the listed five values are deleted; rows for
                        ' other 项目 survive.
                        CNmain.RunSql("delete * from " & TableName(k) & " where 项目 in ('商品','客户','供应商','收入','费用')")
                    Case "当日流水号"
                        CNmain.RunSql("update " & TableName(k) & " set 进货当日流水号=1,批发当日流水号=1")
                    Case "单据编号定义"
                        CNmain.RunSql("update " & TableName(k) & " set 当前流水号=1")
                    Case "会员类别"
                        CNmain.RunSql("update " & TableName(k) & " set 折扣=1")
                    Case "结算方式"
                        CNmain.RunSql("update " & TableName(k) & " set 金额=0")
                    Case Else
                        CNmain.RunSql("delete * from " & TableName(k))
                End Select

                Console.WriteLine(TableName(k))
            Next
            ' The flag is set before Write_sysinfo so the saved system info records that a wipe
            ' took place.
            LOA_Int_qcjz_flag = 1
            Write_sysinfo()

            ' The log entry is added after the wipe, so it is one of the few rows the cleared log
            ' tables hold afterwards.
            Sysrec_Add(Now, OC_Curr_Gh, "清空所有数据")

            Prompt_Proc_Close()
            MessageBox.Show("操作成功，软件将自动退出，请重新进入软件！")
            Close_Window_Prompt_Flag = False
            ' Both connections are closed before End, because End ends the process without running
            ' further cleanup.
            CNmain.Close()
            CNsys.Close()
            End

            Return True
        Catch ex As Exception
            Prompt_Proc_Close()
            MessageBox.Show("操作失败！" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Cancelling the file picker returns True, so a caller cannot tell a cancel from a successful
    ''' import; an import failure returns False.
    ''' </summary>
    Public Function 移回单据() As Boolean

        Dim frm As New frmenter("系统设置")

        If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Return False
        End If
        ' Restricted to .mdb files through the Find_File_Type filter.
        Dim Select_FileN As New FrmFrom_Select_file("")
        Select_FileN.Find_File_Type = "Mdb文件|*.mdb"
        Select_FileN.LBmain.Text = "选择要移回的Mdb文件"
        Select_FileN.Text = Select_FileN.LBmain.Text

        If Select_FileN.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Return True
        End If

        Dim MdbFN As String = Select_FileN.TxtPath_Filename.Text

        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' All fifteen table copies share one transaction, so a failure in any of them undoes
            ' every table copied before it.
            CNmain.BeginTransaction()
            ' Each failing copy jumps to Err_Rtn, which rolls back; an exception instead goes to
            ' the Catch block, which also rolls back.
            If Not Table_Copy_From_MdbFN(MdbFN, "零售总表", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "零售明细表", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "出入金记录", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "其它收入", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "费用支出", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "盘点单", False) Then
                GoTo Err_Rtn
            End If

            If Not Table_Copy_From_MdbFN(MdbFN, "转仓单", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "报损单", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "报溢单", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "调拨单", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "批发总表", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "批发明细表", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "进货总表", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "进货明细表", False) Then
                GoTo Err_Rtn
            End If
            If Not Table_Copy_From_MdbFN(MdbFN, "库存动态表", False) Then
                GoTo Err_Rtn
            End If

            ' The log entry and the success message come only after the commit, so nothing is
            ' logged for a partial import.
            CNmain.Commit()
            Sysrec_Add(Now, OC_Curr_Gh, "移回单据，文件名:" & MdbFN)
            Prompt_Proc_Close()
            MsgBox("移回单据成功！")
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            Prompt_Proc_Close()
            MsgBox("移回单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try


' Reached only by GoTo from a failed copy; no message is shown here, the copy routine is expected
' to report its own failure.
Err_Rtn:
        CNmain.Rollback()
        Prompt_Proc_Close()

        Return False

    End Function
    ''' <summary>
    ''' Opens the given Access file with Jet 4.0 OLE DB and the Mdb_Pass password, then fills
    ''' TableName with its table names.
    ''' </summary>
    Private Function Get_MdbFN_ALL_TableName(ByVal MdbFn As String, ByRef TableName() As String) As Boolean
        Dim CNFILE As New Data.OleDb.OleDbConnection
        Try

            Dim ConnStr As String
            ConnStr = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0}", MdbFn)
            ' The password value gets a trailing ";" appended, which ends the connection-string
            ' pair.
            ConnStr &= String.Format(";User ID=admin;Jet OLEDB:Database Password={0}", Mdb_Pass & ";")

            CNFILE = New Data.OleDb.OleDbConnection(ConnStr)
            CNFILE.Open()
            ' The fourth restriction is the table type, so only tables of type "table" are listed,
            ' not views or system tables.
            Dim tbFile As Data.DataTable = CNFILE.GetSchema("tables", New String() {Nothing, Nothing, Nothing, "table"})
            ' With zero rows this becomes (0 To -1), an empty array, and the method still returns
            ' True.
            ReDim TableName(0 To tbFile.Rows.Count - 1)
            For i As Integer = 0 To tbFile.Rows.Count - 1
                TableName(i) = tbFile.Rows(i)("table_name").ToString()
            Next
            Return True
        Catch ex As Exception

            MessageBox.Show("获取mdb文件的所有表名失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' The Finally block closes the file connection on both success and failure.
            If CNFILE.State = ConnectionState.Open Then
                CNFILE.Close()
            End If

        End Try

    End Function


    ''' <summary>
    ''' Shows FrmDown_Excel modally and ignores its result.
    ''' </summary>
    Public Sub Install_AccessDatabaseEngine()

        Dim Frm As New FrmDown_Excel()
        Frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Returns True when there is no closing record or Ywdj_Date is later than the last one, and
    ''' False on a read error or a date on or before it.
    ''' </summary>
    Public Function Check_JZ_Date(ByVal Ywdj_Date As DateTime) As Boolean
        '判断Ywdj_Date是否已结帐过了
        Dim Up_JZ_Date As DateTime
        Try
            Up_JZ_Date = Get_Up_Jz_Date()
        Catch ex As Exception
            MessageBox.Show("获取上次结帐日期有误! " & vbCrLf & ex.Message)
            Return False
        End Try
        ' A DateTime compared with Nothing is compared with DateTime.MinValue, the value returned
        ' when there are no rows.
        If Up_JZ_Date = Nothing Then
            Return True
        End If
        ' The comparison is inclusive: a document timestamped exactly at the last closing time is
        ' refused too.
        If Ywdj_Date <= Up_JZ_Date Then
            MessageBox.Show("当前时间已经结帐，不可以再操作！")
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Takes the greatest 结帐日期; with no rows it returns Nothing, which is DateTime.MinValue for a
    ''' DateTime result.
    ''' </summary>
    Public Function Get_Up_Jz_Date() As DateTime
        '获取最后一次的结帐日期
        Dim Rd As Data.OleDb.OleDbDataReader = Nothing
        Dim SS As String = "select top 1 结帐日期  from 结帐表_日期 order by 结帐日期 desc"

        Try
            ' RunSql fills Rd through its second argument; the Finally block closes it on every
            ' path.
            CNmain.RunSql(SS, Rd)
            If Rd.HasRows = False Then

                Return Nothing
            Else
                Rd.Read()
                Dim Up_JzRQ As Date = Rd.Item("结帐日期")
                Return Up_JzRQ
            End If

        Catch ex As Exception
            ' A failed query is passed on to the caller, so Check_JZ_Date can refuse the edit.
            Throw
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try

    End Function
    ''' <summary>
    ''' Finds the closing that applies to Rq: an exact record one second before Rq wins; otherwise
    ''' the latest record strictly before Rq; otherwise OC_Min_Date.
    ''' </summary>
    Public Function Get_Jz_Date(ByVal Rq As DateTime) As DateTime
        Dim S As String
        Dim Rd As Data.OleDb.OleDbDataReader = Nothing
        Dim Up_JzRQ As DateTime = OC_Min_Date
        Try

            If Not IsNothing(Rd) Then Rd.Close()
            ' Example: with Rq at the start of a day, this looks for a closing stamped 23:59:59 on
            ' the previous day.
            S = "select * from 结帐表_日期 where 结帐日期= ###" & Rq.AddSeconds(-1).ToString(OC_format_DateTime) & "###"
            CNmain.RunSql(S, Rd)
            If Rd.HasRows Then
                Up_JzRQ = Rq.AddSeconds(-1)
            Else

                If Not IsNothing(Rd) Then Rd.Close()
                ' Sorted descending, so the single Read below picks the closing nearest before Rq.
                S = "select * from 结帐表_日期 where 结帐日期< ###" & Rq.ToString(OC_format_DateTime) & "### order by 结帐日期 desc"
                CNmain.RunSql(S, Rd)

                If Not Rd.HasRows Then
                    Up_JzRQ = OC_Min_Date
                Else
                    Rd.Read()
                    Up_JzRQ = Rd.Item("结帐日期")
                End If
            End If

            Return Up_JzRQ

        Catch ex As Exception
            MessageBox.Show("获取上次结帐日期有误! ")
            Return Up_JzRQ

        Finally
            If Not IsNothing(Rd) Then Rd.Close()

        End Try

    End Function

    ''' <summary>
    ''' Returns Xsml / Xsje; for example Xsje 200 and Xsml 50 gives 0.25.
    ''' </summary>
    Public Function Cmp_Mll(ByVal Xsje As Decimal, ByVal Xsml As Decimal) As Decimal
        Try


            ' A zero Xsje would make the division throw, so the result is reduced to the sign of
            ' Xsml: 0, 1 or -1 (e.g. Xsml -5 gives -1).
            If Xsje = 0 Then
                If Xsml = 0 Then Return 0
                If Xsml > 0 Then Return 1
                Return -1
            End If

            Return Xsml / Xsje
        Catch ex As Exception
            MessageBox.Show("计算毛利率 Cmp_Mll 失败!" & vbCrLf & ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Fills each drop-down of the product search control, clears the keyword box and loads the
    ''' supplier picker.
    ''' </summary>
    Public Sub Fill_Uc_Find_windows_Sp(ByRef uc_find_windows_sp1 As UC_find_windows_sp)

        With uc_find_windows_sp1
            Fill_Cbs(.cmbcbs)
            Fill_bc(.cmbbc)
            Fill_zz(.cmbzz)
            Fill_yz(.cmbyz)
            Fill_kb(.cmbkb)
            .txtkw.Text = ""
            .CmbLb.fill_data("商品", False)
            .cmbqtsx1.fill_data("其它属性1", False)
            Fill_spzd(.cmbzd)
            Fill_spdz(.cmbdz)
            .Uc_Gys1.Fill_Val(False, Nothing)
            ' Without the 查看供应商 permission the supplier picker is filled but locked, so it cannot
            ' be changed.
            If Not OC_Check_Ygqx("查看供应商", False, "") Then
                .Uc_Gys1.LockAll()
            End If

        End With


    End Sub
    Public Sub Fill_Uc_Find_windows_Kh(ByRef uc_find_windows_kh1 As UC_find_windows_kh, ByVal lbf1_disp_Flag As Boolean)
        uc_find_windows_kh1.CmbLb.fill_data("客户", False)

        With uc_find_windows_kh1
            Fill_StoreName(.cmbstorename, True, True, True)
            ' 所有门店 is chosen as the default only if the filled list contains it; otherwise the
            ' combo keeps its own selection.
            If Check_CMB_samp_strval(.cmbstorename, "所有门店") Then
                .cmbstorename.Text = "所有门店"
            End If

        End With

        ' The caller decides whether lbf1 is shown; the same pattern is used in
        ' Fill_Uc_Find_windows_gys.
        uc_find_windows_kh1.lbf1.Visible = lbf1_disp_Flag
    End Sub
    Public Sub Fill_Uc_Find_windows_gys(ByRef UC_find_windows_gys1 As UC_find_windows_gys, ByVal lbf1_disp_Flag As Boolean)
        UC_find_windows_gys1.CmbLb.fill_data("供应商", False)

        With UC_find_windows_gys1

            Fill_StoreName(.cmbstorename, True, True, True)
            If Check_CMB_samp_strval(.cmbstorename, "所有门店") Then
                .cmbstorename.Text = "所有门店"
            End If

        End With

        UC_find_windows_gys1.lbf1.Visible = lbf1_disp_Flag
    End Sub


    Public Sub Fill_Uc_Find_windows_hy(ByRef uc_find_windows_hy1 As UC_find_windows_hy)
        Fill_hylb(uc_find_windows_hy1.CmbhyLb)
    End Sub

    ''' <summary>
    ''' Returns the chart form unshown when ret_frm_flag is True; otherwise shows it modally and
    ''' returns Nothing, as every refusal or cancel does.
    ''' </summary>
    Public Function Chart_Disp(ByVal dgv As DataGridView, ByVal ChartTitle As String, ByVal Xcolname As String, ByVal Ycolname() As String, ByVal DgvTotalRow As Integer, Optional ByVal ret_frm_flag As Boolean = False) As frmchart
        If dgv.DataSource Is Nothing Or DgvTotalRow <= 0 Then
            MessageBox.Show("表格中没有内容，请先统计！")
            Return Nothing
        End If
        Dim Ycol As String = ""

        ' Collects only the Y columns that are visible in the grid, growing arr one slot per
        ' match.
        Dim arr(0) As String
        Dim k As Integer = -1
        For i As Integer = 0 To Ycolname.GetUpperBound(0)
            If dgv.Columns(Ycolname(i)).Visible Then
                k += 1
                ReDim Preserve arr(0 To k)
                arr(k) = Ycolname(i)
            End If
        Next
        ' Two or more visible columns let the user pick one in a dialog; a single visible column
        ' is used directly.
        If arr.GetUpperBound(0) >= 1 Then
            Dim Frm_SelectCol As New frmselect_chart_colname(arr)
            If Frm_SelectCol.ShowDialog <> DialogResult.OK Then
                Return Nothing
            End If
            Ycol = Frm_SelectCol.cmblb.Text
        Else
            Ycol = arr(0)
        End If


        Dim NewDgvTotalRow As Integer = 0
        Dim Tmp_Str As String = ""
        ' Up to 40 rows are charted in full; above that the user is asked for a row count,
        ' defaulting to all rows.
        If DgvTotalRow > 40 Then
            Tmp_Str = InputBox("选择图表显示的表格行数（从第1行起,最大行数到:" & DgvTotalRow & "):", "选择行数", DgvTotalRow)

            ' Non-numeric input or a value beyond Integer range ends the call, so the CInt below
            ' cannot overflow.
            If Not IsNumeric(Tmp_Str) OrElse Math.Abs(CDbl(Tmp_Str)) > Integer.MaxValue Then
                Return Nothing
            End If
            NewDgvTotalRow = CInt(Tmp_Str)
        Else
            NewDgvTotalRow = DgvTotalRow
        End If


        ' Example: with 100 rows, entering 30 charts the first 30; entering 150 is refused here.
        If NewDgvTotalRow > DgvTotalRow Then
            MessageBox.Show("您录入的行数超出了范围！")
            Return Nothing
        End If

        Dim Frm As New frmchart
        Frm.Disp_Data(dgv, ChartTitle, Ycol, Xcolname, Ycol, NewDgvTotalRow)
        If ret_frm_flag Then
            Return Frm
        Else
            Frm.ShowDialog()
            Return Nothing
        End If

    End Function


    ''' <summary>
    ''' Values are gathered from selected rows (or all rows when Select_ALL_Rows_Flag is set); if
    ''' none survive the null and duplicate filters, the current row is used, but only when
    ''' NoSelctRow_Get_CurRow_Flag allows it.
    ''' </summary>
    Public Function Select_Dgv_Rows(ByRef Dgv As DataGridView, ByVal Select_Colname As String, ByRef Ret_Val() As String, ByVal Allow_Repeat_Flag As Boolean, ByVal Allow_Null_Flag As Boolean, ByVal NoSelctRow_Get_CurRow_Flag As Boolean, Optional ByVal Select_ALL_Rows_Flag As Boolean = False) As Boolean
        '获取dgv中已选中的行中具有列名为 Select_Colname的行数据
        '参数： Select_Colname：一般为商品代码，会员卡号，供应商代码
        '  Allow_Repeat_Flag：是否允许重复
        '  Allow_Null_Flag:是否允许为空
        '  NoSelctRow_Get_CurRow_Flag：当用户一行都没有选择的时候 ，是否用表格中的当前行
        Dim Ret_Code As Boolean = False
        Dim Tmp_Val As String
        ReDim Ret_Val(0)
        Dim k As Integer = -1
        Try

            ' Example: selected cells A, A and empty with both Allow flags False give Ret_Val =
            ' {"A"}.
            For Each r As DataGridViewRow In Dgv.Rows
                If Select_ALL_Rows_Flag Or ((Not Select_ALL_Rows_Flag) And r.Selected) Then

                    ' Cell values go through OC_DbFiledVal_Ret_StrVal before the empty and
                    ' duplicate checks.
                    Tmp_Val = OC_DbFiledVal_Ret_StrVal(r.Cells(Select_Colname).Value.ToString())
                    If (Not Allow_Null_Flag) And Tmp_Val = "" Then
                        Continue For
                    End If

                    ' The duplicate test scans the whole Ret_Val array, including its initial
                    ' single slot before anything is added.
                    If (Not Allow_Repeat_Flag) Then
                        '不能有重复
                        If Check_arr_samp_strval(Ret_Val, Tmp_Val) Then
                            '有重复
                            Continue For
                        End If
                    End If
                    k += 1
                    ReDim Preserve Ret_Val(0 To k)
                    Ret_Val(k) = Tmp_Val
                    Ret_Code = True
                End If
            Next

            ' Ret_Code is set only when a value was kept, so selected rows that were all filtered
            ' out also lead to the current-row fallback.
            If Not Ret_Code Then
                '用户没有选择行
                If Not NoSelctRow_Get_CurRow_Flag Then
                    Return False
                End If
                If Dgv.CurrentRow Is Nothing Then
                    Return False
                End If

                Tmp_Val = OC_DbFiledVal_Ret_StrVal(Dgv.CurrentRow.Cells(Select_Colname).Value.ToString())
                If (Not Allow_Null_Flag) And Tmp_Val = "" Then
                    Return False
                End If

                ' The fallback always returns exactly one element.
                k = 0
                ReDim Ret_Val(k)
                Ret_Val(k) = Tmp_Val
                Return True
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("选择表格行失败！")
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Adds one history row stamped with the current time, the current operator, store and machine
    ''' number; on failure it shows the error and returns False.
    ''' </summary>
    Function Dj_Operation_History_Add(ByVal ywlx As String, ByVal djbh As String, ByVal OperationReadme As String, ByVal Djbz As String) As Boolean
        Dim Sql_upd As String = ""
        Try
            ' Single quotes in the passed-in texts are doubled so they stay inside the SQL string
            ' literals.
            Sql_upd = "insert into 单据操作历史 (单据类型,事件,单据编号,日期,备注,工号,门店名称,机器编号) values ('" & Replace(ywlx, "'", "''") & "','" & Replace(OperationReadme, "'", "''") & "','" & Replace(djbh, "'", "''") & "','" & Now.ToString(OC_format_DateTime) & "','" & Replace(Djbz, "'", "''") & "','" & OC_Curr_Gh & "','" & OC_Curr_StoreName & "','" & OC_Curr_jqbh & "')"
            CNmain.RunSql(Sql_upd)
            Return True
        Catch ex As Exception
            MessageBox.Show("保存单据操作历史失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Moves every history row of the old document type and number onto the new type and number.
    ''' </summary>
    Function Dj_Operation_History_Chg(ByVal Sou_ywlx As String, ByVal Sou_djbh As String, ByVal New_ywlx As String, ByVal New_Djbh As String) As Boolean
        Dim Sql_upd As String = ""

        Try
            ' The old number is prepended to each row's 备注 in a bracketed note, so the rows still
            ' show where they came from after the move.
            Sql_upd = "update 单据操作历史 set  单据类型='" & Replace(New_ywlx, "'", "''") & "',单据编号='" & Replace(New_Djbh, "'", "''") & "',备注='【这是待审核单号:" & Replace(Sou_djbh, "'", "''") & "的操作记录】'+备注 where 单据编号='" & Replace(Sou_djbh, "'", "''") & "' and 单据类型='" & Replace(Sou_ywlx, "'", "''") & "'"
            CNmain.RunSql(Sql_upd)
            Return True
        Catch ex As Exception
            MessageBox.Show("更新单据操作历史失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

End Module

End Namespace
