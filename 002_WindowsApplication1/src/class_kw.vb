' Reads, filters, displays and edits the location names stored in 库位表, one row per bkid and 名称.
' SP_get_kwmc_arr reads the names for one bkid and can keep only those belonging to a store. It
' does this by mapping each name to a CkName through SysVal_KW_Info, then checking that CkName
' against the store's entries in SysVal_Ck_Info. SP_get_kwmc_str joins that array, and
' DGV_disp_kcmc calls it once per grid row. The add, move, clear and delete routines loop over a
' bkid array, run one SQL statement per element through CNmain.RunSql, and wrap the work in the
' Prompt_Proc_Disp/Prompt_Proc_Close busy prompt.
Option Compare Text

Imports WindowsApplication1.MyProg

Public Class class_kw

    ''' <summary>
    ''' Scans SysVal_KW_Info in order and returns the CkName of the first entry whose KwName matches
    ''' case-insensitively, or "" when nothing matches.
    ''' </summary>
    Public Shared Function get_ck_from_kwmc(kwmc As String) As String
        Dim k As Integer
        For k = 0 To SysVal_KW_Info.GetUpperBound(0)
            If SysVal_KW_Info(k).KwName.ToUpper = kwmc.ToUpper Then
                Return SysVal_KW_Info(k).CkName
            End If
        Next

        Return ""
    End Function

    ''' <summary>
    ''' If Check_WinForm_Open finds an open frmdoc_disp_kw, it is raised and reloaded with bkid. Any
    ''' exception on that path falls through to creating and showing a new form instead.
    ''' </summary>
    Public Shared Sub disp_doc_kw(bkid As Long)
        Dim f As Object
        Dim doc_disp_kw As frmdoc_disp_kw

        f = Check_WinForm_Open("frmdoc_disp_kw")
        If Not IsNothing(f) Then
            Try
                CType(f, frmdoc_disp_kw).TopLevel = True
                CType(f, frmdoc_disp_kw).Focus()
                CType(f, frmdoc_disp_kw).disp_info(bkid)
                Return
            Catch ex As Exception

            End Try
        End If

        doc_disp_kw = New frmdoc_disp_kw
        If doc_disp_kw Is Nothing OrElse doc_disp_kw.IsDisposed Then
            Return
        End If

        doc_disp_kw.Show()
        doc_disp_kw.TopLevel = True
        doc_disp_kw.disp_info(bkid)

    End Sub

    ''' <summary>
    ''' Returns the 名称 values for bkid in name order, or Nothing on error. It also returns Nothing
    ''' when no row survives, because the result array is only allocated on the first kept name.
    ''' </summary>
    Public Shared Function SP_get_kwmc_arr(bkid As Long, storename As String) As String()
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing
        Dim k As Integer
        Dim k1 As Integer
        Dim kwmc As String
        Dim ck_name As String
        Dim ck_in_para() As String = Nothing
        Dim ck_in_para_cnt As Integer
        Dim res_kw_name() As String = Nothing
        Dim res_kw_name_cnt As Integer

        res_kw_name_cnt = -1
        Try
            ck_in_para_cnt = -1
            ' An empty storename or "所有门店" leaves ck_in_para_cnt at -1, which switches off the
            ' store filter in the read loop.
            If storename <> "" And storename <> "所有门店" Then
                For k = 0 To SysVal_Ck_Info.GetUpperBound(0)
                    If SysVal_Ck_Info(k).StoreName.ToUpper = storename.ToUpper Then
                        ck_in_para_cnt = ck_in_para_cnt + 1
                        ReDim Preserve ck_in_para(ck_in_para_cnt)
                        ck_in_para(ck_in_para_cnt) = SysVal_Ck_Info(k).CkName
                    End If
                Next
            End If

            kwmc = "select 名称 from 库位表 where bkid=" & bkid & " order by 名称"

            Call CNmain.RunSql(kwmc, rd)
            Do While rd.Read
                If ck_in_para_cnt > -1 Then
                    ' Names with no SysVal_KW_Info entry map to "" and so never match a store's
                    ' CkName.
                    ck_name = get_ck_from_kwmc(rd("名称") & "")
                    ' A name is appended once for every matching entry, so a CkName listed twice
                    ' for the store yields the name twice.
                    For k1 = 0 To ck_in_para_cnt
                        If ck_in_para(k1).ToUpper = ck_name.ToUpper Then
                            res_kw_name_cnt = res_kw_name_cnt + 1
                            ReDim Preserve res_kw_name(res_kw_name_cnt)
                            res_kw_name(res_kw_name_cnt) = rd("名称")
                        End If
                    Next
                Else
                    res_kw_name_cnt = res_kw_name_cnt + 1
                    ReDim Preserve res_kw_name(res_kw_name_cnt)
                    res_kw_name(res_kw_name_cnt) = rd("名称")

                End If
            Loop

            Return res_kw_name

        Catch ex As Exception
            MessageBox.Show("读取商品的库位失败!" & vbCrLf & ex.Message)
            Return Nothing
        Finally
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns False without touching rows if DGV is Nothing, has no DataSource, or lacks a bkid
    ''' column. Otherwise it creates the 库位 column when absent and fills it per row. The busy prompt
    ''' is opened before the checks, so Finally closes it on every path.
    ''' </summary>
    Public Shared Function DGV_disp_kcmc(ByRef DGV As System.Windows.Forms.DataGridView, storename As String) As Boolean
        Dim bkid As Long
        Dim cols As DataGridViewTextBoxColumn
        Dim kwmc As String
        Dim k As Integer
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            If IsNothing(DGV) Then
                Return False
            End If

            If DGV.DataSource Is Nothing Then
                Return False
            End If

            If Not Check_DGV_ColName_Exist_Flag(DGV, "bkid") Then
                Return False
            End If

            If Not Check_DGV_ColName_Exist_Flag(DGV, "库位") Then
                cols = New DataGridViewTextBoxColumn()
                cols.HeaderText = "库位"
                cols.Name = "库位"
                DGV.Columns.Add(cols)
                DGV.Columns("库位").Width = 100
            End If

            bkid = -1
            For k = 0 To DGV.Rows.Count - 1
                bkid = OC_DbFiledVal_Ret_LongVal(DGV.Rows(k).Cells("bkid").Value)
                ' Rows whose bkid converts to 0 keep whatever 库位 value they already had.
                If bkid = 0 Then Continue For
                kwmc = SP_get_kwmc_str(bkid, storename)
                DGV.Rows(k).Cells("库位").Value = kwmc
            Next

            Return True

        Catch ex As Exception
            Prompt_Proc_Close()
            MessageBox.Show("显示商品的库位信息失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            Prompt_Proc_Close()
        End Try
    End Function

    ''' <summary>
    ''' Joins the names with commas. For example, {"A1","B2"} builds "A1,B2," and the trim gives
    ''' "A1,B2". Trim also strips commas at the very start or end of the first or last name.
    ''' </summary>
    Public Shared Function SP_get_kwmc_str(bkid As Long, storename As String) As String
        Dim ret As String = ""
        Dim k As Integer
        Dim pa() As String

        Try
            pa = SP_get_kwmc_arr(bkid, storename)
            If IsNothing(pa) Then
                Return ""
            End If

            For k = 0 To pa.GetUpperBound(0)
                ret = ret & pa(k) & ","
            Next

            ret = ret.Trim(","c)

            Return ret

        Catch ex As Exception
            MessageBox.Show("读取商品的库位失败!" & vbCrLf & ex.Message)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Inserts kwmc for each bkid that does not already have it, stamping 变更时间 with Now in
    ''' OC_format_DateTime. Because existence is checked before each insert, a bkid repeated in the
    ''' array gets only one row. Passing False for disp_prompt_windows_flag suppresses the busy
    ''' prompt for callers that manage their own.
    ''' </summary>
    Public Shared Function SP_add_kwmc(bkid() As Long, kwmc As String, Optional disp_prompt_windows_flag As Boolean = True) As Boolean
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing
        Dim k As Integer
        Dim ssql As String
        Try
            If disp_prompt_windows_flag Then
                Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                Application.DoEvents()
            End If

            For k = 0 To bkid.GetUpperBound(0)
                ssql = "select * from 库位表 where bkid=" & bkid(k) & " and 名称='" & Replace(kwmc, "'", "''") & "'"
                Call CNmain.RunSql(ssql, rd)
                ' The flag is read out first because the reader is closed before the insert
                ' command runs.
                Dim exist_flag As Boolean = rd.HasRows
                rd.Close()
                If Not exist_flag Then
                    ssql = "insert into 库位表 (bkid,名称,变更时间) values (" & bkid(k) & ",'" & Replace(kwmc, "'", "''") & "','" & Now.ToString(OC_format_DateTime) & "')"
                    Call CNmain.RunSql(ssql)
                End If
            Next

            Return True
        Catch ex As Exception
            MessageBox.Show("库位增加失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If disp_prompt_windows_flag Then Call Prompt_Proc_Close()
            If Not IsNothing(rd) Then rd.Close()

        End Try
    End Function

    ''' <summary>
    ''' Renames sou_kwmc to new_kwmc for every listed bkid and restamps 变更时间. A bkid that has no
    ''' sou_kwmc row is left unchanged by its update.
    ''' </summary>
    Public Shared Function SP_move_kwmc(bkid() As Long, sou_kwmc As String, new_kwmc As String) As Boolean
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing
        Dim k As Integer
        Dim ssql As String
        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Application.DoEvents()


            For k = 0 To bkid.GetUpperBound(0)

                ssql = "update 库位表 set 名称 ='" & Replace(new_kwmc, "'", "''") & "',变更时间='" & Now.ToString(OC_format_DateTime) & "' where bkid=" & bkid(k) & " and 名称='" & _
                       Replace(sou_kwmc, "'", "''") & "'"

                Call CNmain.RunSql(ssql)
            Next

            Return True
        Catch ex As Exception
            MessageBox.Show("库位移动失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            Call Prompt_Proc_Close()
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' One confirmation covers the whole array. Answering No returns True, the same value as
    ''' success.
    ''' </summary>
    Public Shared Function SP_clsall_kwmc(bkid() As Long) As Boolean
        Dim rd As System.Data.OleDb.OleDbDataReader
        Dim k As Integer
        Dim ssql As String

        If MessageBox.Show("您确认要将选中的商品所有的库位都清除吗?", "清空库位", MessageBoxButtons.YesNo) = DialogResult.No Then
            Return True
        End If

        rd = Nothing
        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Application.DoEvents()


            For k = 0 To bkid.GetUpperBound(0)
                ' Removes every location row of this bkid, whatever its name.
                ssql = "delete * from 库位表  where bkid=" & bkid(k)
                Call CNmain.RunSql(ssql)
            Next

            Return True
        Catch ex As Exception
            MessageBox.Show("库位清除失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            Call Prompt_Proc_Close()
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Function


    ''' <summary>
    ''' With prompt_flag False no confirmation is asked. Otherwise, answering No returns True
    ''' without deleting anything.
    ''' </summary>
    Public Shared Function SP_del_kwmc(bkid() As Long, kwmc As String, prompt_flag As Boolean) As Boolean
        Dim rd As System.Data.OleDb.OleDbDataReader
        Dim k As Integer
        Dim ssql As String

        If prompt_flag Then
            If MessageBox.Show("您确认要将商品的库位删除吗?", "删除库位", MessageBoxButtons.YesNo) = DialogResult.No Then
                Return True
            End If
        End If

        rd = Nothing
        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Application.DoEvents()


            For k = 0 To bkid.GetUpperBound(0)
                ssql = "delete * from 库位表  where bkid=" & bkid(k) & " and 名称='" & Replace(kwmc, "'", "''") & "'"
                Call CNmain.RunSql(ssql)
            Next

            Return True
        Catch ex As Exception
            MessageBox.Show("删除库位失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            Call Prompt_Proc_Close()
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens frmkw_info modally. It returns the first entry of Ret_kwmc only after OK, with a
    ''' non-empty Ret_ckname and a non-Nothing Ret_kwmc; every other outcome gives "".
    ''' </summary>
    Public Shared Function Select_kw_simp() As String
        Dim frm As frmkw_info

        frm = New frmkw_info(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
            Return ""
        End If

        If frm.ShowDialog() = DialogResult.OK Then
            If frm.Ret_ckname = "" Then
                Return ""
            End If

            If IsNothing(frm.Ret_kwmc) Then Return ""

            Return frm.Ret_kwmc(0)
        Else
            Return ""
        End If
    End Function
End Class
