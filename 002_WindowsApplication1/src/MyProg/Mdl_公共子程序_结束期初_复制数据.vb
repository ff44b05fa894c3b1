' Keeps shared helpers for the main program: copying a product-search control's filter state to
' another instance, editing categories and then reloading them, ending the opening-balance state,
' finding files and folders, testing database connections, and copying table rows between the main
' database and an Access file. Ending the opening state reads every nonzero warehouse stock row
' with its cost price first, then writes the system flag and one opening entry per row in a single
' transaction, and restores the in-memory flag if that fails. The two table-copy functions list
' each side's column names with a private helper, check that one list is contained in the other,
' and then insert one INSERT statement per row built from literal values. Option Compare Text
' makes every = between strings in this file case-insensitive, including the column-name match and
' the empty-string checks.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.OffLineSale.Class_Offlinsale_SP
Imports WindowsApplication1.MyRunTimes.Mdl_加密
Imports WindowsApplication1.OffLineSale
Imports WindowsApplication1.XiaDan.Class_OrderDanClass
Imports WindowsApplication1.MyAPi.KingDee.SdkApi
Imports WindowsApplication1.MyAPi.YIXIN.Com.Yixin.Open.Api
Imports WindowsApplication1.MyAPi.YIXIN.Com.Yixin.Open.Api.Resp

Namespace MyProg

    Partial Module Mdl_公共子程序


        '********************
        '******窗体类******
        '********************

        Public Sub Copy_UC_find_windows_sp(ByRef Sou_UC As UC_find_windows_sp, ByRef Dsg_UC As UC_find_windows_sp)

            ' Each filter setting is copied one control at a time, so a control not listed here
            ' keeps its own value in the destination.
            With Dsg_UC
                .chkFind_SPbh_mhcz.Checked = Sou_UC.chkFind_SPbh_mhcz.Checked
                .Txttxm.Text = Sou_UC.Txttxm.Text
                .Txtspmc.Text = Sou_UC.Txtspmc.Text
                .CmbLb.Text = Sou_UC.CmbLb.Text
                .Chkinsublb.Checked = Sou_UC.Chkinsublb.Checked
                .txtkw.Text = Sou_UC.txtkw.Text
                .cmbbc.Text = Sou_UC.cmbbc.Text
                .cmbcbs.Text = Sou_UC.cmbcbs.Text
                .cmbzz.Text = Sou_UC.cmbzz.Text
                .cmbyz.Text = Sou_UC.cmbyz.Text
                .cmbkb.Text = Sou_UC.cmbkb.Text
                .cmbstate_stop.Text = Sou_UC.cmbstate_stop.Text
                .cmbstate_jf.Text = Sou_UC.cmbstate_jf.Text
                .cmbstate_tzs.Text = Sou_UC.cmbstate_tzs.Text
                .cmbstate_qk.Text = Sou_UC.cmbstate_qk.Text
                .cmbstate_kc.Text = Sou_UC.cmbstate_kc.Text
                .cmbstate_kctx.Text = Sou_UC.cmbstate_kctx.Text
                .ChkCreatSj.Checked = Sou_UC.ChkCreatSj.Checked
                .DTPCreat_rq1.Value = Sou_UC.DTPCreat_rq1.Value
                .DTPCreat_rq2.Value = Sou_UC.DTPCreat_rq2.Value
                .ChkChgSj.Checked = Sou_UC.ChkChgSj.Checked
                .DTPChg_rq1.Value = Sou_UC.DTPChg_rq1.Value
                .DTPChg_rq2.Value = Sou_UC.DTPChg_rq2.Value
                .cmbqtsx1.Text = Sou_UC.cmbqtsx1.Text
                ' The supplier picker is copied through its GetBh/SetBh pair instead of a Text
                ' property.
                .Uc_Gys1.SetBh(Sou_UC.Uc_Gys1.GetBh)
                .PanLSJ.Visible = Sou_UC.PanLSJ.Visible
                .ChkFind_LSJ.Checked = Sou_UC.ChkFind_LSJ.Checked
                .cmbLsj_Gs.Text = Sou_UC.cmbLsj_Gs.Text
                .txtLSJ1.Text = Sou_UC.txtLSJ1.Text
                .txtLSJ2.Text = Sou_UC.txtLSJ2.Text

                ' The display flag and height are copied last so the destination shows the same
                ' layout as the source.
                .Disp_State_Flag = Sou_UC.Disp_State_Flag

                .Height = Sou_UC.Height
            End With

        End Sub

        ''' <summary>
        ''' Opens the category editor for the given item type with editing allowed, then reloads
        ''' that type's system values so callers see what was changed in the dialog.
        ''' </summary>
        Public Sub Set_Lb(ByVal LbType As String)
            Dim frmlb As New frmlb

            If frmlb Is Nothing OrElse frmlb.IsDisposed Then
                Exit Sub
            End If

            frmlb.Set_Item_Type = LbType
            frmlb.Allow_Edit = True


            frmlb.ShowDialog()


            ' ShowDialog blocks until the editor closes, so this reload reads the values as they
            ' were saved there.
            Call SysVal_read(LbType)


            frmlb.Dispose()

        End Sub

        ''' <summary>
        ''' Returns True when the system is out of the opening state on exit, whether it was already
        ''' out or has just left it, and False when the user cancels or any step fails. In
        ''' offline-sale mode it returns True without reading or writing anything.
        ''' </summary>
        Public Function END_QCJZ(Optional ByVal Prompt_Already_NoQcstate_Flag As Boolean = False) As Boolean
            If Mdl_断网销售.Cur_OffLine_State_Flag Then
                Return True
            End If

            ' A flag value of 0 means the opening state has already ended, and the function
            ' returns True without asking.
            LOA_Int_qcjz_flag = OC_DbFiledVal_Ret_IntegetVal(Read_sysinfo_simp_para("期初建帐"))
            If LOA_Int_qcjz_flag = 0 Then
                If Prompt_Already_NoQcstate_Flag Then

                    MessageBox.Show("系统已经结束期初了，不用再次操作此功能！")
                End If

                Return True
            End If

            ' No is the default button, so pressing Enter cancels and returns False with nothing
            ' changed.
            If MsgBox("系统将结束期初建帐状态，你现在要继续吗？" & vbCr & vbCr & "注:结束期初后不能再录入期初的金额与数量" & vbCr & vbCr & "        可以使用【工具】菜单下的【系统重建】功能恢复为期初状态", vbYesNo + vbDefaultButton2, "提示") = vbNo Then
                Return False
            End If


            Dim oc_selectdate As DateTime
            Dim CurSP As New Class_SP
            Dim dr As OleDb.OleDbDataReader = Nothing

            ' Every opening entry gets the same date, three minutes before now. For example, a run
            ' at 10:00:00 stamps 09:57:00.
            oc_selectdate = DateAndTime.Now
            oc_selectdate = oc_selectdate.AddMinutes(-3)


            ' Last_I stays -1 when the query returns no rows. Otherwise the array grows by one
            ' slot per row through ReDim Preserve.
            Dim Last_I As Integer = -1


            Try
                ' The WHERE clause excludes rows whose quantity is zero or null, so the quantity
                ' can be cast directly with CDec. The left join can still yield a null cost price,
                ' so the price always goes through OC_DbFiledVal_Ret_DecimalVal.
                CNmain.RunSql("select ck.bkid,ck.数量,ck.仓库,sp.成本单价 from book仓库 ck left join bookinfo sp on ck.bkid=sp.bkid where ck.数量<>0", dr)

                Do While dr.Read

                    Last_I = Last_I + 1
                    ReDim Preserve CurSP.Kcdtb_Arr(Last_I)

                    CurSP.Kcdtb_Arr(Last_I).djbh = ""
                    CurSP.Kcdtb_Arr(Last_I).dwbh = ""
                    CurSP.Kcdtb_Arr(Last_I).dwmc = ""
                    ' The date is passed through OC_format_DateTime and parsed back, so it is kept
                    ' only to the precision that format holds.
                    CurSP.Kcdtb_Arr(Last_I).rq = CDate(oc_selectdate.ToString(OC_format_DateTime))
                    CurSP.Kcdtb_Arr(Last_I).ywlx = YwDj_Type.Qcjz
                    CurSP.Kcdtb_Arr(Last_I).ck = CStr(dr("仓库"))
                    CurSP.Kcdtb_Arr(Last_I).Bkid = CLng(dr("bkid"))
                    CurSP.Kcdtb_Arr(Last_I).sl = CDec(dr("数量"))
                    CurSP.Kcdtb_Arr(Last_I).Dj = OC_DbFiledVal_Ret_DecimalVal(dr("成本单价"))
                    ' The amount is quantity times cost price, for example 5 × 12.40 = 62.00. The
                    ' cost amount below uses the same product.
                    CurSP.Kcdtb_Arr(Last_I).je = OC_DbFiledVal_Ret_DecimalVal(dr("数量")) * OC_DbFiledVal_Ret_DecimalVal(dr("成本单价"))
                    CurSP.Kcdtb_Arr(Last_I).cbdj = OC_DbFiledVal_Ret_DecimalVal(dr("成本单价"))
                    CurSP.Kcdtb_Arr(Last_I).cbje = OC_DbFiledVal_Ret_DecimalVal(dr("数量")) * OC_DbFiledVal_Ret_DecimalVal(dr("成本单价"))
                    CurSP.Kcdtb_Arr(Last_I).gh = ""

                    CurSP.Kcdtb_Arr(Last_I).StoreName = ""

                Loop

                If Not IsNothing(dr) Then
                    dr.Close()
                End If


            Catch
                ' A read failure returns False before the transaction starts, so neither the flag
                ' nor the stock entries have been touched.
                MsgBox("结束期初状态失败_读取当前期初值失败！", MsgBoxStyle.Critical)
                If Not IsNothing(dr) Then
                    dr.Close()
                End If
                Return False
            End Try

            ' The original flag is kept so the in-memory value can be put back when the
            ' transaction is rolled back.
            Dim Sou_qcjz_flag As Integer = LOA_Int_qcjz_flag
            ' The flag and every opening entry are written in one transaction, so a failure
            ' further down rolls back the flag and the entries already written.
            CNmain.BeginTransaction()
            Try
                ' The flag is set to 0 and saved before any entry is added, and the commit below
                ' makes both permanent together.
                LOA_Int_qcjz_flag = 0
                Write_sysinfo()


                ' When no stock row was read, only the flag change is committed.
                If Last_I <> -1 Then

                    For i As Integer = 0 To CurSP.Kcdtb_Arr.GetUpperBound(0)

                        ' A False result jumps to 失败返回. Leaving the Try this way runs the Finally
                        ' block first, and then the rollback at the label.
                        If Not CurSP.kcdtb_add(CurSP.Kcdtb_Arr(i)) Then
                            GoTo 失败返回
                        End If
                    Next

                End If


                CNmain.Commit()
                If Prompt_Already_NoQcstate_Flag Then
                    MessageBox.Show("结束期初操作完成，您可以开始录入业务单据！")
                End If
                Return True

            Catch ex As Exception
                ' The rollback undoes the saved flag and any entries already added, and the
                ' in-memory flag is set back to match.
                CNmain.Rollback()
                LOA_Int_qcjz_flag = Sou_qcjz_flag
                MsgBox("结束期初状态失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return False

            Finally
                If Not IsNothing(dr) Then
                    dr.Close()
                End If
            End Try

失败返回:
            ' Reached only when kcdtb_add returns False. It restores the same state as the Catch
            ' block but shows no message.
            CNmain.Rollback()
            LOA_Int_qcjz_flag = Sou_qcjz_flag
            If Not IsNothing(dr) Then
                dr.Close()
            End If
            Return False

        End Function

        ''' <summary>
        ''' A missing folder is created first, so GetFiles returns an empty array instead of
        ''' failing. The pattern takes wildcards such as "*.mdb".
        ''' </summary>
        Public Function Get_ALL_Fn(ByVal Find_Directory As String, ByVal File_Find_str As String) As IO.FileInfo()
            Dim ret_fileInfo() As IO.FileInfo
            If Not IO.Directory.Exists(Find_Directory) Then
                IO.Directory.CreateDirectory(Find_Directory)
            End If

            Dim Dir As New System.IO.DirectoryInfo(Find_Directory)
            ret_fileInfo = Dir.GetFiles(File_Find_str)

            Return ret_fileInfo
        End Function

        ''' <summary>
        ''' Works like Get_ALL_Fn, but matches subfolder names instead of files.
        ''' </summary>
        Public Function Get_ALL_Directory(ByVal Find_Directory As String, ByVal File_Find_str As String) As IO.DirectoryInfo()
            Dim ret_Dir() As IO.DirectoryInfo
            If Not IO.Directory.Exists(Find_Directory) Then
                IO.Directory.CreateDirectory(Find_Directory)
            End If

            Dim Dir As New System.IO.DirectoryInfo(Find_Directory)
            ret_Dir = Dir.GetDirectories(File_Find_str)

            Return ret_Dir
        End Function

        ''' <summary>
        ''' Any exception from the connection test is shown to the user and reported as False, so
        ''' callers only need to check the return value.
        ''' </summary>
        Public Function Test_Link_Mdb(ByVal MdbPathFile As String) As Boolean
            Dim OffLineConnect As New OffLineSale.Class_ConnectTest
            Dim Ret_flag As Boolean = False
            Try
                Ret_flag = OffLineConnect.ConnectTest("access", MdbPathFile, "", Mdb_Pass, "", 2)
                Return Ret_flag
            Catch ex As Exception
                MessageBox.Show("检测连接服务器失败！" & vbCrLf & ex.Message)

                Return False
            Finally
                OffLineConnect = Nothing
            End Try

        End Function

        ''' <summary>
        ''' The server, database and user name must be non-empty before a test is tried. An empty
        ''' password is passed through.
        ''' </summary>
        Public Function Test_Link_SQL(ByVal ServerName As String, ByVal SqlDBname As String, ByVal SqlUsername As String, ByVal SqlPassword As String) As Boolean
            Dim OffLineConnect As New OffLineSale.Class_ConnectTest
            Dim Ret_flag As Boolean = False
            Try
                If ServerName = "" Then
                    MessageBox.Show("服务器地址没有填写！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                ElseIf SqlDBname = "" Then
                    MessageBox.Show("数据库名称没有填写！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                ElseIf SqlUsername = "" Then
                    MessageBox.Show("登录用户名没有填写！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

                Ret_flag = OffLineConnect.ConnectTest("sqlserveroledb", SqlDBname, SqlUsername, SqlPassword, ServerName, 2)
                Return Ret_flag

            Catch ex As Exception
                MessageBox.Show("检测连接服务器失败！" & vbCrLf & ex.Message)

                Return False
            Finally
                OffLineConnect = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Writability is checked by creating and then deleting a test_write subfolder. Any
        ''' failure, or a folder that cannot be created, falls back to the application's startup
        ''' folder.
        ''' </summary>
        Public Function Get_Output_Path() As String
            If IO.Directory.Exists(LOC_Str_default_File_Path) Then
                Try
                    IO.Directory.CreateDirectory(LOC_Str_default_File_Path & "\test_write")
                    IO.Directory.Delete(LOC_Str_default_File_Path & "\test_write")
                    Return LOC_Str_default_File_Path
                Catch ex As Exception
                    Return Application.StartupPath
                End Try
            End If

            Try
                IO.Directory.CreateDirectory(LOC_Str_default_File_Path)
                Return LOC_Str_default_File_Path
            Catch ex As Exception
                Return Application.StartupPath
            End Try
        End Function

        ''' <summary>
        ''' Process.Start on a file path opens it with the program that Windows associates with its
        ''' extension. A failure is only reported in a message box.
        ''' </summary>
        Public Sub Open_File_Xls(ByVal FN As String)
            Try
                Process.Start(FN)
            Catch ex As Exception
                Call MessageBox.Show("打开文件:" & FN & " 失败！" & vbCrLf & ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Exports the rows returned by Strsql from CurDB into the same-named table of the Access
        ''' file FN. The column list is taken from the file's table, and the id column is left out.
        ''' </summary>
        Public Function Table_Copy_To_MdbFN(ByVal CurDB As MyDB, ByVal FN As String, ByVal Strsql As String, ByVal TableName As String) As Boolean
            Dim CN As New MyDB
            Dim MdbFN_field() As String = Nothing
            Dim CNmaim_field() As String = Nothing
            Dim dr As OleDb.OleDbDataReader = Nothing

            Try
                CN.OpenDb("access", FN, "admin", Mdb_Pass, "")

                MdbFN_field = Get_MdbFN_ALL_Fields_Name(CN, TableName)

                CNmaim_field = Get_CNmain_ALL_Fields_Name(TableName)
                ' Every column of the file's table must exist in the main database's table, while
                ' extra main-database columns are allowed. Both lists come from CNmain, not from
                ' CurDB. If either helper returned Nothing, the comparison throws and the Catch
                ' reports the copy as failed.
                If Compare_Arr_Samp(MdbFN_field, CNmaim_field) = False Then
                    MessageBox.Show("表:" & TableName & " 不相同，请检查数据库是否是相同版本的软件生成的！")
                    Return False
                End If

                If Not IsNothing(dr) Then
                    dr.Close()
                End If

                ' Once the query has run, Strsql is reused to hold each INSERT statement.
                CurDB.RunSql(Strsql, dr)

                Do While dr.Read
                    Strsql = "insert into " & TableName & "("

                    For i As Integer = 0 To MdbFN_field.GetUpperBound(0)
                        Strsql = Strsql & MdbFN_field(i) & ","
                    Next

                    Strsql = Strsql.TrimEnd(","c)
                    Strsql = Strsql & ") values ("

                    For i As Integer = 0 To MdbFN_field.GetUpperBound(0)

                        ' The literal format is chosen from the source column's type. Int32,
                        ' Decimal and Boolean values are written bare, with DBNull as NULL.
                        ' DateTime values are formatted and wrapped in ### markers. Every other
                        ' type, including other numeric types, is quoted, so a null becomes '' and
                        ' O'Neil becomes 'O''Neil'. A null date makes CDate throw, and the Catch
                        ' ends the whole copy.
                        Select Case dr.GetFieldType(dr.GetOrdinal(MdbFN_field(i)))
                            Case GetType(Int32), GetType(Decimal), GetType(Boolean)
                                Strsql = Strsql & " " & If(IsDBNull(dr(MdbFN_field(i))), "NULL", dr(MdbFN_field(i)).ToString()) & " ,"
                            Case GetType(DateTime)
                                Strsql = Strsql & "###" & CDate(dr(MdbFN_field(i))).ToString(OC_format_DateTime) & "###,"
                            Case Else
                                Strsql = Strsql & "'" & dr(MdbFN_field(i)).ToString().Replace("'", "''") & "',"

                        End Select

                    Next

                    Strsql = Strsql.TrimEnd(","c)

                    Strsql = Strsql & " ) "

                    ' Each row is inserted as soon as it is built, and rows already inserted
                    ' before an error are not removed here.
                    CN.RunSql(Strsql)
                Loop

                Return True

            Catch ex As Exception
                MessageBox.Show(" 【" & TableName & "】 复制数据失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(dr) Then
                    dr.Close()
                End If
                ' The reader and the Access connection are closed on every path, including the
                ' early return after a failed column check.
                CN.Close()
            End Try

        End Function

        ''' <summary>
        ''' Imports every row of the table from the Access file into the main database, optionally
        ''' deleting its existing rows first. The containment check runs the other way from
        ''' Table_Copy_To_MdbFN: every main-database column must exist in the file.
        ''' </summary>
        Private Function Table_Copy_From_MdbFN(ByVal FN As String, ByVal TableName As String, ByVal Del_Owner_ALL_Rec_Flag As Boolean) As Boolean
            Dim CN As New MyDB
            Dim MdbFN_field() As String = Nothing
            Dim CNmaim_field() As String = Nothing
            Dim Sql_Str As String = ""
            Dim dr As OleDb.OleDbDataReader = Nothing


            Try
                CN.OpenDb("access", FN, "admin", Mdb_Pass, "")

                MdbFN_field = Get_MdbFN_ALL_Fields_Name(CN, TableName)
                CNmaim_field = Get_CNmain_ALL_Fields_Name(TableName)

                If Compare_Arr_Samp(CNmaim_field, MdbFN_field) = False Then
                    MessageBox.Show("表:" & TableName & " 不相同，请检查数据库是否是相同版本的软件生成的！")
                    Return False
                End If

                If Del_Owner_ALL_Rec_Flag Then
                    ' Rows are deleted only after the source file is opened and its fields compared.
                    CNmain.RunSql(" delete * from " & TableName)
                End If


                If Not IsNothing(dr) Then
                    dr.Close()
                End If

                CN.RunSql("select * from " & TableName, dr)

                Do While dr.Read
                    Sql_Str = "insert into " & TableName & "("

                    For i As Integer = 0 To CNmaim_field.GetUpperBound(0)
                        Sql_Str = Sql_Str & CNmaim_field(i) & ","
                    Next

                    Sql_Str = Sql_Str.TrimEnd(","c)
                    Sql_Str = Sql_Str & ") values ("

                    For i As Integer = 0 To CNmaim_field.GetUpperBound(0)

                        ' Values are turned into literals by the same type rules as the export,
                        ' but the column order comes from the main database's list.
                        Select Case dr.GetFieldType(dr.GetOrdinal(CNmaim_field(i)))
                            Case GetType(Int32), GetType(Decimal), GetType(Boolean)
                                Sql_Str = Sql_Str & " " & If(IsDBNull(dr(CNmaim_field(i))), "NULL", dr(CNmaim_field(i)).ToString()) & " ,"
                            Case GetType(DateTime)
                                Sql_Str = Sql_Str & "###" & CDate(dr(CNmaim_field(i))).ToString(OC_format_DateTime) & "###,"
                            Case Else
                                Sql_Str = Sql_Str & "'" & dr(CNmaim_field(i)).ToString().Replace("'", "''") & "',"

                        End Select

                    Next

                    Sql_Str = Sql_Str.TrimEnd(","c)

                    Sql_Str = Sql_Str & " ) "

                    ' Rows are inserted one at a time into CNmain, so an error partway through
                    ' leaves the rows inserted so far, after any deletion above.
                    CNmain.RunSql(Sql_Str)
                Loop

                Return True

            Catch ex As Exception
                MessageBox.Show(" 【" & TableName & "】 复制数据失败!" & vbCrLf & ex.Message)
                Return False
            Finally
                If Not IsNothing(dr) Then
                    dr.Close()
                End If
                CN.Close()
            End Try
        End Function

        ''' <summary>
        ''' Reads column names from the schema loaded by a "top 1" query, so an empty table still
        ''' yields its columns. A column named id, in any case, is skipped. It returns Nothing on
        ''' any error, or when id is the only column.
        ''' </summary>
        Private Function Get_MdbFN_ALL_Fields_Name(ByVal Sou_MDb_CN As MyDB, ByVal TableName As String) As String()
            Dim ret_str_Arr() As String = Nothing
            Dim dr As OleDb.OleDbDataReader = Nothing
            Dim aTable As New Data.DataTable

            Try

                Sou_MDb_CN.RunSql("select top 1 * from " & TableName, dr)

                aTable.Load(dr)

                Dim Field_Name As String = ""
                Dim Last_Index As Integer = -1

                For i As Integer = 0 To aTable.Columns.Count - 1

                    Dim cur_column As String = aTable.Columns.Item(i).ColumnName.ToUpper
                    If cur_column = "id".ToUpper Then
                        Continue For

                    Else

                        Last_Index = Last_Index + 1
                        ReDim Preserve ret_str_Arr(Last_Index)

                        ' The name is stored in its original case, and that form is later placed
                        ' into the INSERT statements.
                        ret_str_Arr(Last_Index) = aTable.Columns.Item(i).ColumnName

                    End If

                Next

                Return ret_str_Arr

            Catch ex As Exception
                Return Nothing

            Finally
                If Not IsNothing(dr) Then
                    dr.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Works the same way as the Access-file version, but queries the main connection CNmain.
        ''' </summary>
        Private Function Get_CNmain_ALL_Fields_Name(ByVal TableName As String) As String()
            Dim ret_str_Arr() As String = Nothing
            Dim dr As OleDb.OleDbDataReader = Nothing
            Dim aTable As New Data.DataTable

            Try

                CNmain.RunSql("select top 1 * from " & TableName, dr)

                aTable.Load(dr)

                Dim Field_Name As String = ""
                Dim Last_Index As Integer = -1

                For i As Integer = 0 To aTable.Columns.Count - 1

                    Dim cur_column As String = aTable.Columns.Item(i).ColumnName.ToUpper
                    If cur_column = "id".ToUpper Then
                        Continue For

                    Else

                        Last_Index = Last_Index + 1
                        ReDim Preserve ret_str_Arr(Last_Index)

                        ret_str_Arr(Last_Index) = aTable.Columns.Item(i).ColumnName

                    End If

                Next

                Return ret_str_Arr

            Catch ex As Exception
                Return Nothing

            Finally
                If Not IsNothing(dr) Then
                    dr.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' A subset test: it returns True when each name in Sou_Arr appears somewhere in Dsg_Arr,
        ''' ignoring order and case. For example, {A,B} against {b,a,C} gives True, while {A,D}
        ''' gives False at D. A Nothing array makes GetUpperBound throw to the caller.
        ''' </summary>
        Private Function Compare_Arr_Samp(ByVal Sou_Arr() As String, ByVal Dsg_Arr() As String) As Boolean

            For i As Integer = 0 To Sou_Arr.GetUpperBound(0)
                Dim flag As Boolean = False
                For j As Integer = 0 To Dsg_Arr.GetUpperBound(0)
                    If Sou_Arr(i) = Dsg_Arr(j) Then
                        flag = True
                        Exit For
                    End If

                Next

                If Not flag Then
                    Return False
                End If
            Next

            Return True
        End Function

    End Module

End Namespace
