' Shared helpers for this program's forms. They hide grid columns according to employee rights,
' read startup switches and a one-shot database-upgrade flag, and check whether a document number
' or machine number exists in the database. They also print a grid through FastReport, centre a
' form, play wave files or speak text, and validate a discount. Read_Jqbh_Default_Info fills
' module-level fields (default warehouses, store name and number) that other code reads
' afterwards. Option Compare Text makes every String "=" and string Select Case in this file
' case-insensitive; the .NET IndexOf calls are not affected by it.
Option Compare Text

Imports System.IO
Imports System.IO.Ports
Imports System.Management
Imports WindowsApplication1.Clouds.CloudRequest.SecretUtil
Imports System.Threading
Imports WindowsApplication1.Clouds.CloudRequest
Imports WindowsApplication1.MySelfCtrl
Imports System.Security.Cryptography
Imports F2FPayDll
Imports WindowsApplication1.Form_ZhiFub
Imports WindowsApplication1.Get_Reg_Info
Imports WindowsApplication1.Softreg
Imports System.Drawing.Imaging
Imports System.Reflection
Imports System.Data.OleDb
Imports WindowsApplication1.Clouds.JCloudRequest
Imports WindowsApplication1.SyncNote
Imports WindowsApplication1.MultiPlatform.PaymentApi
Imports WindowsApplication1.MultiPlatform.PaymentApi.CashierPayRouteFactory
Namespace MyProg


Partial Module Mdl_公共子程序

    '设置销售单，进货单表头的员工权限
    Public Sub Set_DGV_YgQx(ByRef DGV As DataGridView, jhj_col() As String, kc_col() As String)
        ' Two rules apply. For the four 批发折扣 columns, a True from OC_Check_Ygqx on the matching
        ' "禁看" right hides the column. For 进货价, 库存 and 供应商, a False on the "查看" right hides the
        ' columns.
        Try
            Dim i As Integer
            For i = 0 To DGV.Columns.Count - 1
                If DGV.Columns(i).Name = "批发折扣1" Then
                    If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("禁看批发折扣1", False, "") = True Then
                        DGV.Columns(i).Visible = False
                    End If
                End If

                If DGV.Columns(i).Name = "批发折扣2" Then
                    If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("禁看批发折扣2", False, "") = True Then
                        DGV.Columns(i).Visible = False
                    End If
                End If

                If DGV.Columns(i).Name = "批发折扣3" Then
                    If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("禁看批发折扣3", False, "") = True Then
                        DGV.Columns(i).Visible = False
                    End If
                End If

                If DGV.Columns(i).Name = "批发折扣4" Then
                    If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("禁看批发折扣4", False, "") = True Then
                        DGV.Columns(i).Visible = False
                    End If
                End If
            Next
            ' The caller supplies the purchase-price column names in jhj_col. An empty array has
            ' upper bound -1, so the loop does not run.
            If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("查看进货价", False, "") = False Then
                Dim I1 As Integer
                For I1 = 0 To jhj_col.GetUpperBound(0)
                    ' The inner Try lets a name that is not a column of this grid be skipped
                    ' without stopping the loop over the remaining names.
                    Try
                        If DGV.Columns(jhj_col(I1)).Visible Then
                            DGV.Columns(jhj_col(I1)).Visible = False
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
            If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("查看商品库存", False, "") = False Then
                Dim I2 As Integer
                For I2 = 0 To kc_col.GetUpperBound(0)
                    ' Same per-name Try as the purchase-price loop: names missing from the grid
                    ' are passed over.
                    Try
                        If DGV.Columns(kc_col(I2)).Visible Then
                            DGV.Columns(kc_col(I2)).Visible = False
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
            '供应商列的处理
            If Check_DGV_ColName_Exist_Flag(DGV, "供应商") Then
                If WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("查看供应商", False, "") = False Then
                    DGV.Columns("供应商").Visible = False
                End If
            End If

        Catch ex As Exception
            ' Any failure is logged with the current time and OC_Curr_Gh, and the caller is not
            ' told. Columns not yet processed keep their visibility.
            Sysrec_Add(Now, OC_Curr_Gh, "Set_DGV_YgQx,失败")
        End Try
    End Sub

    '检测目前是不是零售版
    Public Function Check_Is_LS_Windows() As Boolean
        ' All arguments are joined with no separator before searching. So "/LS" is found anywhere
        ' in the joined text, even across two arguments or as the start of a longer switch.
        ' Offline-sale state also counts as retail mode.
        Try
            Dim cmdLine As String = ""
            For Each cmd As String In My.Application.CommandLineArgs
                cmdLine &= cmd
            Next
            If cmdLine.ToUpper.IndexOf("/LS".ToUpper) >= 0 Then
                Return True
            End If
            If WindowsApplication1.OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Check_Is_TouchScreen_LS_Windows() As Boolean
        Try
            '触摸屏模式
            If ZZSY.mdlzzsy.Zzsy_use_flag Then
                Return True
            End If
            Dim cmdLine As String = ""
            For Each cmd As String In My.Application.CommandLineArgs
                cmdLine &= cmd
            Next
            ' "/TOUCHSCREENLS" contains "LS" but not "/LS", so this switch alone does not make
            ' Check_Is_LS_Windows return True.
            If cmdLine.ToUpper.IndexOf("/TouchScreenLS".ToUpper) >= 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Check_Is_UserFind_Windows() As Boolean
        Try
            Dim cmdLine As String = ""
            For Each cmd As String In My.Application.CommandLineArgs
                cmdLine &= cmd
            Next
            '命令行参数如有/f，显示用户名密码界面
            If cmdLine.ToUpper.IndexOf("/F".ToUpper) >= 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub Check_SoftUpdate_Flag()
        Try
            Dim cmdLine As String = ""
            For Each cmd As String In My.Application.CommandLineArgs
                cmdLine &= cmd
            Next
            ' On a match the update dialog is shown and End then terminates the whole process, so
            ' code after this call never runs in that case.
            If cmdLine.ToUpper.IndexOf("/S") >= 0 Then
                Dim FRM = New FrmSet_SoftUpdate
                FRM.ShowDialog()
                End
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Function Check_DbUpdate_Flag() As Boolean
        Try
            Dim cmdLine As String = ""
            For Each cmd As String In My.Application.CommandLineArgs
                cmdLine &= cmd
            Next
            ' The "/U" switch returns True without touching the stored flag.
            If cmdLine.ToUpper.IndexOf("/U") >= 0 Then
                Return True
            End If
            Dim t_str = ""
            ' Read-then-reset: the stored value is overwritten with "0" before it is tested. A
            ' stored "1" therefore yields True only once, and every later call returns False until
            ' something writes "1" again.
            t_str = Read_gsxx_simp_para("数据库升级")
            write_gsxx_simp_para("数据库升级", "0")
            If t_str = "1" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Check_Djbh_Exist_Flag(Djtype As String, djbh As String) As Boolean
        Dim DRlocal As OleDbDataReader = Nothing
        Try
            Dim TblName As String = ""
            ' Maps a document type to its table. Both 调拨 types share "调拨单", and 零售 and 零售退货 share
            ' "零售总表". Any other type leaves TblName empty and the function returns False without
            ' querying.
            Select Case Djtype
                Case YwDj_Type.Pd_zsd
                    TblName = "盘点单"
                Case YwDj_Type.Pd_ydd
                    TblName = "盘点待审核单"
                Case YwDj_Type.Zc_zsd
                    TblName = "转仓单"
                Case YwDj_Type.Zc_ydd
                    TblName = "转仓待审核单"
                Case YwDj_Type.Bs_zsd
                    TblName = "报损单"
                Case YwDj_Type.Bs_ydd
                    TblName = "报损待审核单"
                Case YwDj_Type.By_zsd
                    TblName = "报溢单"
                Case YwDj_Type.By_ydd
                    TblName = "报溢待审核单"
                Case YwDj_Type.Db_zsd
                    TblName = "调拨单"
                Case YwDj_Type.Db_ydd
                    TblName = "调拨单"
                Case YwDj_Type.Jh_zsd
                    TblName = "进货总表"
                Case YwDj_Type.Jh_ydd
                    TblName = "进货待审核单总表"
                Case YwDj_Type.Pf_zsd
                    TblName = "批发总表"
                Case YwDj_Type.Pf_ydd
                    TblName = "批发待审核单总表"
                Case YwDj_Type.Lsd, YwDj_Type.Lsthd
                    TblName = "零售总表"
                Case Else

            End Select
            If TblName = "" Then
                Return False
            End If
            Dim mysql_str = "select 单据编号  from " & TblName
            ' Single quotes are doubled so the number stays inside the SQL literal, e.g. A'1
            ' becomes 'A''1'. The table name only comes from the fixed list above.
            mysql_str = mysql_str & " where  单据编号='" & Replace(djbh, "'", "''") & "'"
            If Not IsNothing(DRlocal) Then
                DRlocal.Close()
            End If
            CNmain.RunSql(mysql_str, DRlocal)
            ' Existence is decided by HasRows alone; no row is read.
            If DRlocal.HasRows = False Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' An error shows a message and returns False, so callers cannot tell a failed lookup
            ' from a missing number.
            MsgBox("查找单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(DRlocal) Then
                DRlocal.Close()
            End If
        End Try
    End Function


    '检查DataTable指定的列的名是否存在
    Public Function Check_Dt_ColName_Exist_Flag(ByRef Dt As DataTable, ColName As String) As Boolean
        Dim i As Integer
        ' A Nothing table is reported as containing the column.
        If IsNothing(Dt) Then
            Return True
        End If
        For i = 0 To Dt.Columns.Count - 1
            ' Under Option Compare Text this match ignores case, so "abc" finds a column named
            ' "ABC".
            If Dt.Columns(i).ColumnName = ColName Then
                Return True
            End If
        Next
        Return False
    End Function

    '检查Datagridview指定的列的名是否存在
    Public Function Check_DGV_ColName_Exist_Flag(ByRef DGV As DataGridView, ColName As String) As Boolean
        Dim i As Integer
        ' A Nothing grid is reported as containing the column.
        If IsNothing(DGV) Then
            Return True
        End If
        For i = 0 To DGV.Columns.Count - 1
            If DGV.Columns(i).Name = ColName Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Sub Prn_Dj(ByRef Dgv As DataGridView, Bq_Type As String, Optional _PrinterName As String = "", Optional _Edit_Flag As Boolean = False, Optional _FrxFilename As String = "")
        ' Report templates bind to the two tables by their names "公司信息" and "明细记录". The company
        ' row and grid rows are filled before the report object is created.
        Dim Ds As New DataSet
        Dim Dt As DataTable
        Dim Dt_Gsxx As DataTable
        Dim myrpt As FastReport.Report
        '公司信息
        Dt_Gsxx = New DataTable
        Dt_Gsxx.TableName = "公司信息"
        Ds.Tables.Add(Dt_Gsxx)
        Dt = New DataTable
        Dt.TableName = "明细记录"
        Ds.Tables.Add(Dt)
        WindowsApplication1.Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(Dt_Gsxx)
        WindowsApplication1.Fastreport_Prn.Mdl_prn.Prn_Fill_Dgv_To_DataTable(Dt, Dgv, True, True)

        myrpt = New FastReport.Report()
        Try
        myrpt.RegisterData(Ds)
        myrpt.PrintSettings.ShowDialog = False
        ' Edit mode loads _FrxFilename and opens the FastReport designer instead of printing.
        If _Edit_Flag Then
            myrpt.Load(_FrxFilename)
            myrpt.Design()
        Else
            ' With no printer name, frmprndj chooses the template (a path relative to
            ' Application.StartupPath), printer and copy count. Cancel or an empty template name
            ' exits, and preview shows the report and returns without printing. Each Exit Sub
            ' still runs the Finally that disposes the report.
            If _PrinterName = "" Then
                Dim frmprn As New frmprndj(Dgv, IIf(_FrxFilename <> "", _FrxFilename, LOC_Str_PrnFile_spbq), Bq_Type)
                frmprn.cmbprnfilename.Visible = True
                If frmprn.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                If frmprn.cmbprnfilename.Text = "" Then Exit Sub
                myrpt.Load(Application.StartupPath & "\" & frmprn.cmbprnfilename.Text)
                myrpt.PrintSettings.Printer = frmprn.CmbPrinter.Text
                myrpt.PrintSettings.Copies = Convert.ToInt32(frmprn.NUDcopierNum.Value)
                If frmprn.Pre_Flag Then
                    myrpt.Show(True)
                    Exit Sub
                End If
            Else
                ' A supplied printer name prints directly, with no dialog.
                myrpt.PrintSettings.Printer = _PrinterName
            End If
            myrpt.PrintSettings.ShowDialog = False
            myrpt.Print()
        End If
        Finally
            myrpt.Dispose()
        End Try

    End Sub

    '窗口居中显示
    Public Sub Windows_Center(ByRef F As Form)
        Dim w, h As Integer
        Try
            w = Screen.PrimaryScreen.Bounds.Width
            h = Screen.PrimaryScreen.Bounds.Height
            ' "/" yields a Double that is rounded when stored in Integer. Example: width 1920 and
            ' form 801 gives 559.5, which becomes 560. Primary screen bounds are used, so the
            ' taskbar area is not excluded.
            w = (w - F.Width) / 2
            h = (h - F.Height) / 2
            F.Location = New Point(w, h)
        Catch ex As Exception
        End Try
    End Sub

    Public Function Read_Jqbh_Default_Info() As Boolean
        Dim mysql_str As String = ""
        Dim DRlocal As OleDbDataReader = Nothing
        ' The shared defaults are cleared first. If no row matches or the query fails, they stay
        ' empty rather than keeping old values.
        OC_Curr_CK_Default_LS = ""
        OC_Curr_CK_Default_PF = ""
        OC_Curr_CK_Default_JH = ""
        OC_Curr_CK_Default_ZJ = ""
        OC_Curr_StoreName = ""
        OC_Curr_StoreBh = ""
        Try
            mysql_str = "select * from 默认机器信息 where 机器编号='" & Replace(OC_Curr_jqbh, "'", "''") & "'"
            CNmain.RunSql(mysql_str, DRlocal)
            If DRlocal.HasRows Then
                ' Only the first matching row is used.
                DRlocal.Read()
                OC_Curr_StoreName = OC_DbFiledVal_Ret_StrVal(DRlocal("门店名称"))
                ' The store number is looked up from the store name just read, not from this
                ' table.
                OC_Curr_StoreBh = Read_StoreBh_Form_StoreName(OC_Curr_StoreName)
                OC_Curr_CK_Default_LS = OC_DbFiledVal_Ret_StrVal(DRlocal("零售仓库"))
                OC_Curr_CK_Default_PF = OC_DbFiledVal_Ret_StrVal(DRlocal("批发仓库"))
                OC_Curr_CK_Default_JH = OC_DbFiledVal_Ret_StrVal(DRlocal("进货仓库"))
                OC_Curr_CK_Default_ZJ = OC_DbFiledVal_Ret_StrVal(DRlocal("租借仓库"))
            End If
            ' True means the lookup ran, not that the machine was found; False is returned only
            ' after an exception.
            Return True
        Catch ex As Exception
            MessageBox.Show("读取机器的默认信息出错！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(DRlocal) Then
                DRlocal.Close()
            End If
        End Try
    End Function

    '检查编号是否已存在
    Public Function Check_Jqbh_Exist_Flag(Jqbh As String) As Boolean
        Dim DRlocal As OleDbDataReader = Nothing
        Try
            ' Same quote doubling as the document-number check. Only HasRows is tested.
            CNmain.RunSql("select * from 默认机器信息 where 机器编号='" & Replace(Jqbh, "'", "''") & "'", DRlocal)
            If DRlocal.HasRows = False Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("检查机器编号是否存在失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(DRlocal) Then
                DRlocal.Close()
            End If
        End Try
    End Function

    Public Sub Disp_SetGsxx_Windows(ByVal Select_Mode As String, ByVal Check_Qx_Flag As Boolean)
        Dim FRM As New FrmSet_gsxx(Check_Qx_Flag)
        If IsNothing(FRM) OrElse FRM.IsDisposed = True Then
        Else
            ' "机器编号" hides the company and database panels and shrinks the form by their heights.
            ' "数据库" hides the company and machine-number panels. Any other mode shows every panel.
            Select Case Select_Mode
                Case "机器编号"
                    FRM.PanGSXX.Visible = False
                    FRM.PanDbType.Visible = False
                    FRM.Height = FRM.Height - FRM.PanGSXX.Height - FRM.PanDbType.Height
                Case "数据库"
                    FRM.PanGSXX.Visible = False
                    FRM.PanJQBH.Visible = False
                    FRM.Height = FRM.Height - FRM.PanGSXX.Height - FRM.PanJQBH.Height
                Case Else
            End Select
            FRM.ShowDialog()
        End If
    End Sub

    Public Sub PlaySound_Fn(Ywlx As Integer, Test_Flag As Boolean, Optional SoundFn As String = "")
        ' Test_Flag bypasses the Loc_Int_Sound_Use switch, so a test sound plays even when sounds
        ' are turned off.
        If Not Test_Flag Then
            If Loc_Int_Sound_Use = 0 Then
                Exit Sub
            End If
        End If
        Dim class_sound As New Class_PlaySound
        Dim soundfilename As String = ""
        ' Codes 1 to 4 pick configured files; any other code plays SoundFn. An empty or missing
        ' file returns silently, and PlayWav runs on the calling thread.
        Select Case Ywlx
            Case 1
                soundfilename = Loc_Str_SoundFileName_OpenCash
            Case 2
                soundfilename = Loc_Str_SoundFileName_SP_Input
            Case 3
                soundfilename = Loc_Str_SoundFileName_SP_NoFind
            Case 4
                soundfilename = Loc_Str_SoundFileName_Qtls_Jywc
            Case Else
                soundfilename = SoundFn
        End Select
        If soundfilename = "" Then Exit Sub
        If Not File.Exists(soundfilename) Then Exit Sub
        class_sound.PlayWav(soundfilename)
    End Sub

    Public Sub PlaySound_Fn_SYNC(Ywlx As Integer, Test_Flag As Boolean, Optional SoundFn As String = "")
        Dim class_sound As New Class_PlaySound
        Dim soundfilename As String = ""
        ' Ywlx, Test_Flag and the sound-use switch are ignored here; only SoundFn matters.
        soundfilename = SoundFn
        If soundfilename = "" Then Exit Sub
        If Not File.Exists(soundfilename) Then Exit Sub
        ' PlayWav runs on a new thread, so the caller continues without waiting for playback.
        Dim th As New Threading.Thread(New ParameterizedThreadStart(Sub(fn) class_sound.PlayWav(fn)))
        th.Start(soundfilename)
    End Sub

    Public Sub PlaySound_Text(Playtext As String, Test_Flag As Boolean)
        If Not Test_Flag Then
            If Loc_Int_Sound_Use = 0 Then
                Exit Sub
            End If
        End If
        If Playtext = "" Then Exit Sub
        Dim th As Thread
        ' The text is passed through Thread.Start as an Object. Play_Sound_Thread's Boolean result
        ' is discarded.
        th = New Thread(AddressOf Play_Sound_Thread)
        th.Start(Playtext)
    End Sub
    Public Sub PlaySound_wxzfbsk_Text(Playtext As String, skje_str As String, Test_Flag As Boolean)
        If Not Test_Flag Then
            If Loc_Int_Sound_wxzfbsk_Use = 0 Then
                Exit Sub
            End If
        End If
        If Playtext = "" Then Exit Sub
        ' The "{金额}" placeholder is replaced by the amount text, e.g. "收款{金额}元" with "12.50"
        ' becomes "收款12.50元". This path has its own switch, Loc_Int_Sound_wxzfbsk_Use.
        Playtext = Replace(Playtext, "{金额}", skje_str)
        Dim th As Thread
        th = New Thread(AddressOf Play_Sound_Thread)
        th.Start(Playtext)
    End Sub


    Private Function Play_Sound_Thread(Playtext As String) As Boolean
        Dim sp As Object
        If Playtext = "" Then
            Return True
        End If
        Try
            ' A late-bound SAPI SpVoice is created on each call. Speak blocks until the text is
            ' spoken, which is why callers run this on a separate thread. Any failure, such as
            ' SAPI being unavailable, just returns False.
            sp = CreateObject("sapi.spvoice")
            sp.speak(Playtext)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    '检查折扣的有效性
    Public Function Check_Zk_validate_Flag(Zk As Decimal) As Boolean
        Try
            ' Zero and exactly LOA_Sng_Zk_Max_Val are both accepted; only values below 0 or above
            ' the maximum fail. Messages are shown here, so callers act only on the Boolean.
            If Zk < 0 Then
                MessageBox.Show("折扣不能小于0!")
                Return False
            End If
            If Zk > LOA_Sng_Zk_Max_Val Then
                MessageBox.Show("折扣最大值不能超过:" & LOA_Sng_Zk_Max_Val.ToString(OC_format_ZK_Xsd) & vbCrLf & vbCrLf & "注:可以在系统设置--其它业务窗口设置最大允许的折扣!")
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("检测折扣的有效性失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function


End Module
End Namespace
