' Runs the offline-sale mode of the point-of-sale program. It decides whether this machine should
' work against its own Access database in the startup folder instead of the main database, copies
' goods, member and setting tables from the main database into that local file, and sends locally
' recorded receipts, cash movements, stock movements and member points back. Once past its busy
' check, Down_Info calls Upload_Data and stops unless the upload succeeds, so records made offline
' are on the server before local tables are emptied. The shared flag
' Cur_OfflineSale_UploadingOR_Downing_Flag keeps an upload and a download from overlapping. The
' one-row table 断网下载状态 is set to 0 before a download and to 1 after it, so Down_State_check can
' force an interrupted download to be repeated. Option Compare Text makes every = and Select Case
' string comparison in this module case-insensitive.
Option Compare Text

Imports System.Text
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyRunTimes
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyDJ

Namespace OffLineSale
Module Mdl_断网销售

#Region "   变量定义  "

#Region "   局部变量-设置项  "

    '是否启用断网销售 OfflineSale_Flag   :0- 不启用断网销售 ,1- 启用断网销售 ，主要读系统表 默认为0
    Public LOC_Int_OffLineSale_Use As Int32 = 0
    'OffLineSale_Must_Flag  是否断网后强制进入断网销售:0- 允许手工选择是否断网，1-必须断网进入断网销售 ，主要读系统表  默认为0
    Public LOC_Int_OffLineSale_Must As Int32 = 1
    '下载更新基础资料的频率  '0-不自动更新 1-每次进入都更新 2-每天更新
    Public LOC_Int_OffLineSale_Down_frequency As Int32 = 1

    '定时上传数据的间隔时间(单位:分钟)
    Public LOC_Int_OffLineSale_Upload_Mode_Sleep_Time As Int32 = 30
    'OffLineSale_Upload_Mode_Exitsystem_Flag   :0- 不退出系统时不自动上传,1- 退出软件时上传,2-每次点保存时上传,3- 每次关闭单据时上传，主要读系统表 默认为1
    Public LOC_Int_OffLineSale_Upload_Mode_ExitSystem As Int32
    'OffLineSale_Upload_Mode_Sleep_Flag   :0- 不定时上传,
    '                                      1- 每定制间隔时间断网了自动上传,(特别适合没有运行后台软件的情况，自动上传记录给系统使用)
    '                                      2- 无论连网或断网都定制上传
    Public LOC_Int_OffLineSale_Upload_Mode_Sleep As Int32

#End Region

#Region "   局部变量  "

    '从服务器下载基础资料的日期
    Public LOC_Str_Offline_Down_Date As String = OC_Min_Date.ToString("yyyy-MM-dd")
    '标记是否已经转为断网状态
    Public Cur_OffLine_State_Flag As Boolean = False
    '标记是否正在下载或上传断网销售数据
    Public Cur_OfflineSale_UploadingOR_Downing_Flag As Boolean = False
    '下载商品的方式,‘增量’、‘全部’
    Public LOC_Str_Offline_Down_Mode As String = "增量"
    '清空全部下载商品数据时是否要下载封面图片 0-不下载，1-下载
    Public LOC_Int_Offline_Down_info_pic As Int32 = 1
    '清空全部下载商品数据时是否要下载库存数量 0-不下载，1-下载
    Public LOC_Int_Offline_Down_info_kcsl As Int32 = 1
#End Region

#End Region


    ''' <summary>
    ''' Statement buffer shared by most methods here; each one assigns a new StringBuilder before
    ''' building its SQL. It is declared without a type, so Table_Upload_lsjr can also assign plain
    ''' strings to it and join them with &amp;.
    ''' </summary>
    Public SqlStr = New StringBuilder

    '把字段值转成 SQL 字符串常量里的文本(单引号写成两个)
    Private Function Sql_Text(ByVal Value As Object) As String
        ' Nothing and DBNull end up as an empty quoted literal '' once the result is placed
        ' between quotes; O'Neil becomes O''Neil, which stays one literal inside '...'.
        Return Replace(Convert.ToString(Value), "'", "''")
    End Function

#Region "   软件加载入口  "

    '软件启动
    Public Sub Soft_Start()

        ' Only the value 1 takes the offline path; every other value falls through to
        ' Set_OffLine_Info(False).
        If LOC_Int_OffLineSale_Use = 1 Then
            ' A download is attempted only when the server answers; Down_Info(False) suppresses
            ' the cannot-connect message, and without a server the machine keeps whatever the
            ' local database already holds.
            If Check_Link_Dbsys_Server() = True Then
                '检查是否要下载资料
                If Check_Down_Flag() = True Then
                    Down_Info(False)
                End If
            End If
            ' Nothing in this branch sets Cur_OffLine_State_Flag, so Set_OffLine_Info(True) runs
            ' only when the flag is already True on entry.
            If Cur_OffLine_State_Flag = True Then
                Set_OffLine_Info(True)
            End If
        Else
            Set_OffLine_Info(False) '连网模式，设置标记变量
        End If
    End Sub


    '检查是否启用 断网销售模式
    Public Function CHeck_Use_OfflineSale_Flag() As Boolean
        Dim Str_Err As String = ""
        Dim TmpStr_DbType As String = ""
        ''
        TmpStr_DbType = Read_gsxx_simp_para("DbType")
        ' Str_Err is reused to hold the main database path, not an error text.
        Str_Err = Read_gsxx_simp_para("数据库路径")

        '检查主数据库路径是否和软件运行目录相同 和用户是否有设置为断网销售，如果相同，则不可以开启进入断网销售模式
        If Check_DbType_DbPath_Samp(TmpStr_DbType, Str_Err) = True Then
            ' A machine whose startup folder holds the main Access database is the host itself, so
            ' it is never switched to offline mode.
            Return False
        End If
        '不启用是否断网销售 和 处于期初建账状态、就直接进入普通连网销售
        If LOC_Int_OffLineSale_Use = 0 Or LOA_Int_qcjz_flag = 1 Then
            ' Or evaluates both sides; the feature being off or LOA_Int_qcjz_flag being 1 is
            ' enough to stay online.
            Return False
        End If
        '强制断网销售 直接进入断网销售
        If LOC_Int_OffLineSale_Must = 1 Then
            Return True
        Else
            '检查是否可以登录服务器数据库，可以登录则工作在连网模式，不可以登录则工作在断网销售模式
            If Check_Link_Dbsys_Server() = True Then
                ' Without forced switching, a reachable server means online and only a failed
                ' probe means offline.
                Return False
            Else
                Return True
            End If
        End If
    End Function

    '检查'主数据库类型---数据库路径/服务器地址   和本机运行主目录是否相同（用于检查此电脑是否是主机）
    Public Function Check_DbType_DbPath_Samp(ByVal MainDbType As String, ByVal MainDbPath As String) As Boolean

        ' Under Option Compare Text this also matches "Access". Example: a stored path D:\Pos\ and
        ' startup path D:\POS compare equal once both are upper-cased, trimmed of spaces and
        ' stripped of leading and trailing backslashes. Other database types always give False.
        If MainDbType = "access" Then
            If MainDbPath.ToUpper.Trim.Trim("\") = Application.StartupPath.ToUpper.Trim.Trim("\") Then
                Return True
            End If
        Else
            '暂不考虑
        End If
        Return False
    End Function

#End Region

    '设置断网信息
    Public Sub Set_OffLine_Info(ByVal TrueFlase As Boolean)
        ' True points LOC_Str_DbType and LOC_Str_dbpath at the Access database in the startup
        ' folder; False only clears the flag and leaves both settings as they were.
        If TrueFlase = True Then 'True- 本地为断网状态  False- 连网状态
            Cur_OffLine_State_Flag = True
            LOC_Str_DbType = "access"
            LOC_Str_dbpath = Application.StartupPath
        Else
            Cur_OffLine_State_Flag = False
        End If
    End Sub

#Region "                 退出软件时的工作  "
    '退出软件时的工作
    Public Sub Soft_Exit()
        '如果是 非断网销售模式 则不需要做任何工作
        If Cur_OffLine_State_Flag = False Then Exit Sub
        'Mode=0，不需要上传  exe=1  =2 在销售窗口关闭时 =3在保存时
        '没有任何工作，就直接退出
        If LOC_Int_OffLineSale_Upload_Mode_ExitSystem = 0 Then Exit Sub

        ' False as first argument means no date cutoff and a visible progress window; the second
        ' False suppresses the cannot-connect message, so exiting without a server ends quietly
        ' with nothing uploaded.
        Upload_Data(False, False)

    End Sub
#End Region

#Region "检查本机的  零售单的单据编号  规则  是否有定义 单号的中间为机器编号 "
    '检查本机的  零售单的单据编号  规则  是否有定义 单号的中间为机器编号  用于判断是否可以进入断网销售
    Public Function Check_Djbh_Have_Jqbh() As Boolean
        ' Reads the local numbering rule through CNmain. A missing 零售单 row returns True, unlike
        ' Check_Server_Lsd_Djbh_Rules; a row whose 中间 lacks the text 机器编号 returns False.
        Dim local_rd As OleDb.OleDbDataReader = Nothing

        Try
            If Not IsNothing(local_rd) Then local_rd.Close()
            SqlStr = New StringBuilder
            CNmain.RunSql("select 单据类型,前缀,中间,流水号位数,当前流水号 from [单据编号定义] where 单据类型='零售单'", local_rd)

            If local_rd.HasRows = True Then
                local_rd.Read()
                If local_rd.Item("中间").ToString.IndexOf("机器编号") >= 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            ' A read failure is reported and treated like a rule that does not qualify.
            MessageBox.Show("读取零售单的单据编号定义信息失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(local_rd) Then local_rd.Close()
        End Try
    End Function
#End Region

#Region "           修改服务器上的员工密码  "
    ''' <summary>
    ''' Pushes a changed password to 员工信息 on the main database while offline, so the server copy
    ''' matches. When online it returns True without touching the server; while offline an
    ''' unreachable server, a connection that comes back as Nothing or a failed update returns
    ''' False.
    ''' </summary>
    Public Function Chg_Server_Yg_Pass(ByVal Yggh As String, ByVal NewPass As String) As Boolean
        If Cur_OffLine_State_Flag = False Then Return True
        Dim Link_Server_Flag As Boolean = False

        Link_Server_Flag = Check_Link_Dbsys_Server()
        If Link_Server_Flag = False Then
            MessageBox.Show("不能连接到主机，操作失败！")
            Return False
        End If
        Dim yg_db As New MyDB
        Try
            yg_db = Open_Dbsys_Connect()
            ' Open_Dbsys_Connect also returns Nothing when the main Access database is in this
            ' machine's startup folder.
            If IsNothing(yg_db) Then Return False


            SqlStr = New StringBuilder
            ' Both values go through quote doubling, so a password such as a'b is stored as a'b
            ' and a 工号 cannot end the literal early.
            SqlStr.Append("update [员工信息] set [密码]='").Append(Replace(NewPass, "'", "''")).Append("' where [工号]='").Append(Replace(Yggh, "'", "''")).Append("'")

            yg_db.RunSql(SqlStr.ToString)

            Return True

        Catch ex As Exception
            MessageBox.Show("修改服务器上的员工密码失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(yg_db) Then yg_db.Close()
        End Try

    End Function
#End Region

#Region "      记录本地 软件是否更新机器资料为完全断网状态成功  "

#Region "             设置下载状态 "
    '设置本地下载状态
    Private Function Down_State_Set(ByRef LocalDb As MyDB, ByVal DownState_Flag As Boolean) As Boolean

        Try
            ' Deleting first keeps 断网下载状态 at one row at most; Down_State_Read reads only the first
            ' row it gets.
            LocalDb.RunSql("delete * from 断网下载状态")

            ' The flag is stored as 1 or 0 with the current time formatted by OC_format_DateTime;
            ' a failure shows a message and returns False instead of throwing.
            LocalDb.RunSql("insert into 断网下载状态 (下载状态,下载时间) values (" & IIf(DownState_Flag = True, 1, 0) & _
                           ",'" & Now.ToString(OC_format_DateTime) & "')")
            Return True
        Catch ex As Exception
            MessageBox.Show("置下载状态失败！" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function
#End Region

#Region "   检查下载是否完成，如果没有完成，提示继续下载   "
    ''' <summary>
    ''' Loops until Down_State_Read reports a finished download, asking before each Down_Info(True)
    ''' attempt. Answering No returns False to the caller; a download that fails leaves the state at
    ''' 0, so the question comes again.
    ''' </summary>
    Public Function Down_State_check(ByRef LocalDb As MyDB) As Boolean
        If Cur_OffLine_State_Flag = False Then Return True
        While Down_State_Read(LocalDb) = False
            If MessageBox.Show("检测到软件在上一次从服务器下载资料没有成功，需要重新下载完成才可以继续使用软件，您现在要开始下载吗？", "下载提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                Return False
            Else
                Down_Info(True)
            End If
        End While
        Return True
    End Function
#End Region

#Region " 读取本地下载状态 "
    '读取本地下载状态
    '表 断网下载状态 只会有一条记录
    '没有这个记录 返回一个下载成功标记
    Private Function Down_State_Read(ByRef LocalDb As MyDB) As Boolean
        Dim local_rd As OleDb.OleDbDataReader = Nothing

        If Cur_OffLine_State_Flag = False Then
            Return True
        End If

        Try
            ' A missing 断网下载状态 table is handed to DbUpdate_Main with LOC_Str_DbType before it is
            ' read.
            If LocalDb.DB_Table_Check_exist("断网下载状态") = False Then
                DbUpdate_Main(LOC_Str_DbType, LocalDb)
            End If

            LocalDb.RunSql("select * from 断网下载状态 ", local_rd)

            ' An empty table counts as a finished download, and Down_State_Set writes a 1 row so
            ' the next read finds it; if that write fails the result is False, which makes
            ' Down_State_check ask for a download.
            If Not local_rd.HasRows Then
                If Down_State_Set(LocalDb, True) = False Then
                    Return False
                Else
                    Return True
                End If
            End If

            local_rd.Read()

            ' Any nonzero 下载状态 counts as finished; only 0 marks a download that was started and
            ' not completed.
            Return IIf(OC_DbFiledVal_Ret_IntegetVal(local_rd("下载状态")) = 0, False, True)

        Catch ex As Exception
            MessageBox.Show("读下载状态失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(local_rd) Then local_rd.Close()
        End Try

    End Function


#End Region

#End Region

#Region "       检查本地软件的数据库 是否还有未上传的记录  "

    '检查本地软件的数据库 是否还有未上传的记录
    Private Function Check_Local_Db_Have_DataRec(ByVal LocalDB As MyDB) As Boolean
        Dim local_rd As OleDb.OleDbDataReader = Nothing
        ' 会员积分表 is not among these four, so pending point records do not block a download;
        ' Down_Info empties that table later together with the others.
        Dim Dbtab_Array() As String = New String() {"出入金记录", "零售总表", "零售明细表", "库存动态表"}
        Dim TmpStr_SQLStr As String = "", TmpInt_i As Int32 = 0

        Try
            For TmpInt_i = 0 To Dbtab_Array.GetUpperBound(0)
                If Not IsNothing(local_rd) Then local_rd.Close()

                ' Tables are checked in array order, and the first with rows stops with a message
                ' naming it; for example 3 rows in 零售总表 give False before 库存动态表 is counted.
                TmpStr_SQLStr = "select count(*) as recnum from " & Dbtab_Array(TmpInt_i)
                LocalDB.RunSql(TmpStr_SQLStr, local_rd)

                local_rd.Read()

                If OC_DbFiledVal_Ret_IntegetVal(local_rd.Item("recnum")) > 0 Then
                    MessageBox.Show("本机的数据库里还有未上传的记录【" & Dbtab_Array(TmpInt_i) & "】，请先把单据记录上传到主机！")
                    Return False
                End If

            Next

            Return True
        Catch ex As Exception
            MessageBox.Show("检查本机的未上传记录失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(local_rd) Then local_rd.Close()
        End Try

    End Function
#End Region

#Region "       从主数据库下载资料  框架代码  "

    ''' <summary>
    ''' Returns True after a full download and False after a failed or declined step. A failed
    ''' numbering, machine-number or download-state check jumps to EndLine, which ends the whole
    ''' process. No_Link_Server_Prompt_FLag controls the cannot-connect message, and
    ''' Re_Sys_Para_Flag reloads system parameters at the end.
    ''' </summary>
    Public Function Down_Info(ByVal No_Link_Server_Prompt_FLag As Boolean, Optional ByVal Re_Sys_Para_Flag As Boolean = False) As Boolean
        Dim TmpDown_form As frmofflinesale_down
        Dim SouDB As MyDB, dsgdb As MyDB
        Dim TmpInt_i As Int32, TmpInt_j As Int32, Link_Server_Flag As Boolean = False
        Dim TmpInt_tables_no As Int32
        Dim TmpStrArr_table_importance As String()
        Dim TmpStrArr_table_delAlready As String(), TmpStr_selectUnique As String

        '标记是否完全清空数据并下载  还是增量下载
        Dim TmpBool_DelLocalAll_Flag As Boolean = False
        '上一次上传的日期
        Dim TmpStr_Up_fields_Name As String, TmpStr_Last_uptime As String
        Dim TmpStartJqbh_num As Int32

        ' Checked before Upload_Data, which tests the same flag and would return False as well.
        If Cur_OfflineSale_UploadingOR_Downing_Flag = True Then
            Return False                   '正在上传数据中，直接退出，以免主松冲突，可能导致单号重复
        End If

        ' Upload_Data does its own link check and returns False when the server is unreachable, so
        ' that case stops here with False. On success, the local transaction tables have been sent
        ' and committed before anything local is deleted below.
        If Upload_Data(False, No_Link_Server_Prompt_FLag) = False Then
            Return False
        End If

        ' Re-checks the link after the upload; if it dropped in between, the result is True and
        ' local data stays untouched.
        Link_Server_Flag = Check_Link_Dbsys_Server()
        If Link_Server_Flag = False Then
            If No_Link_Server_Prompt_FLag = True Then
                MessageBox.Show("不能连接到主机，操作失败！")
            End If
            Return True
        End If

        ' From here every exit passes through Finally, which clears the flag again.
        Cur_OfflineSale_UploadingOR_Downing_Flag = True

        SouDB = New MyDB
        dsgdb = New MyDB
        TmpDown_form = New frmofflinesale_down
        ' Shown before the server connection opens; Add_Row is called once per copied table, and
        ' TmpInt_tables_no holds the matching row index.
        TmpDown_form.Show()

        Try
            ' Open_Dbsys_Connect returns Nothing on error and on the host machine; Finally closes
            ' whatever was opened.
            SouDB = Open_Dbsys_Connect()
            If IsNothing(SouDB) Then
                Return False
            End If

            ' The server's 零售单 numbering must contain 机器编号 and this machine's number must exist on
            ' the server; either failure offers to switch to online mode and then ends the
            ' process.
            If Check_Server_Lsd_Djbh_Rules(SouDB) = False Then
                Set_Cancel_OfflineSale_Mode()
                GoTo EndLine
            End If

            '检查当前的机器编号是否能在主机中找到，如果不能找到则退出
            If Check_LocalJqbh_Exist_Server(OC_Curr_Jqbh, SouDB) = False Then
                ' Set_Cancel_OfflineSale_Mode may be answered No, but the jump to EndLine ends the
                ' process either way.
                Set_Cancel_OfflineSale_Mode()
                GoTo EndLine
            End If

            ' dsgdb is the local Access file in the startup folder; in every TableCopy call below
            ' SouDB is the source server and dsgdb the target.
            dsgdb.OpenDb("access", Application.StartupPath & "\" & Main_Mdb_Filename, "", Mdb_Pass, "")

            ' Returns False without ending the process; the download state has not been touched
            ' yet.
            If Check_Local_Db_Have_DataRec(dsgdb) = False Then
                Return False
            End If

            '置下载状态为未下载完成
            If Down_State_Set(dsgdb, False) = False Then
                ' Writing 0 before any table is touched means a failure or crash from here on
                ' leaves the state at 0, and Down_State_check demands a new download next time.
                Set_Cancel_OfflineSale_Mode()
                GoTo EndLine
            End If

            TmpBool_DelLocalAll_Flag = False
            ' Starts at -1 because it is incremented before each Add_Row, so the first progress
            ' row gets index 0.
            TmpInt_tables_no = -1
            Dim local_rd As OleDb.OleDbDataReader = Nothing, TmpStr_SelectSql As String = "", TmpStr_Last_lsjr_uptime As String = ""
            '从服务器下载数据
            TmpStr_Up_fields_Name = ""
            TmpStr_Last_uptime = ""

            If Not IsNothing(local_rd) Then local_rd.Close()
            ' The newest local 最后变更时间 becomes the watermark for incremental goods download; an
            ' empty bookinfo leaves it as an empty string.
            dsgdb.RunSql("select top 1 最后变更时间 from bookinfo order by 最后变更时间 desc", local_rd)

            If local_rd.HasRows Then
                local_rd.Read()
                TmpStr_Last_lsjr_uptime = OC_DbFiledVal_Ret_StrVal(local_rd("最后变更时间"))
            Else
                TmpStr_Last_lsjr_uptime = ""
            End If

            If Not IsNothing(local_rd) Then local_rd.Close()
            ' Same watermark for members, taken from the newest local 最后变更日期.
            dsgdb.RunSql("select top 1 最后变更日期 from 会员信息 order by 最后变更日期 desc", local_rd)

            If local_rd.HasRows Then
                local_rd.Read()
                TmpStr_Last_uptime = OC_DbFiledVal_Ret_StrVal(local_rd("最后变更日期"))
            Else
                TmpStr_Last_uptime = ""
            End If
            If Not IsNothing(local_rd) Then local_rd.Close()

            TmpStr_selectUnique = ""
            ' Goods group: all four tables are filtered by bkid, so one watermark on bookinfo
            ' decides which prices, discounts and pictures are refreshed.
            TmpStrArr_table_importance = New String() {"bookinfo", "分店价格表", "book会员折扣", "book图片"}

            ' Example: if the newest local 最后变更时间 is T, the server query gets where bkid in
            ' (select bkid from bookinfo where 最后变更时间>'T'), and each matching local row is deleted
            ' by bkid before its fresh copy is inserted.
            If LOC_Str_Offline_Down_Mode = "增量" Then
                '增量下载 设置下载商品资料的 语句  商品资料只下载 最后更新时间>断网软件上次更新时间 的商品
                TmpStr_selectUnique = " where bkid in (select bkid from  bookinfo where 最后变更时间>'" & TmpStr_Last_lsjr_uptime & "')"
                TmpBool_DelLocalAll_Flag = False            '不清空本地表的数据，只把最新的修改复制过去
            Else
                TmpStr_selectUnique = ""
                TmpBool_DelLocalAll_Flag = True             '清空本地表的数据，重新下载
            End If

            For TmpInt_i = 0 To TmpStrArr_table_importance.GetUpperBound(0)
                ' A skipped picture table gets no progress row and no counter step, so later row
                ' indexes stay contiguous; the local book图片 keeps its rows even in full mode.
                If LOC_Int_Offline_Down_info_pic = 0 And TmpStrArr_table_importance(TmpInt_i) = "book图片" Then '不下载图片
                Else
                    TmpInt_tables_no += 1
                    TmpDown_form.Add_Row(TmpStrArr_table_importance(TmpInt_i), 0)

                    ' The count uses the same filter as the copy; when it is 0 the copy is
                    ' skipped, so in full mode a table that is empty on the server keeps its local
                    ' rows.
                    TmpStr_SelectSql = "select count(*) as RecNum from " & TmpStrArr_table_importance(TmpInt_i) & TmpStr_selectUnique
                    SouDB.RunSql(TmpStr_SelectSql, local_rd)
                    local_rd.Read()

                    TmpInt_j = local_rd("RecNum")
                    local_rd.Close()
                    TmpDown_form.Rec_Set_TotalRec(TmpInt_tables_no, TmpInt_j)
                    Application.DoEvents()

                    If TmpInt_j > 0 Then
                        '如果本地原来的表 要保留原来的表数据，则生成下载数据的select条件，确保只下载新增/变化的数据
                        TmpStr_SelectSql = "select * from " & TmpStrArr_table_importance(TmpInt_i) & TmpStr_selectUnique

                        ' book图片 holds binary data, so it goes through TableCopy_image with a
                        ' parameterised insert instead of a text-built one.
                        If TmpStrArr_table_importance(TmpInt_i) = "book图片" Then
                            If TableCopy_image(SouDB, dsgdb, TmpBool_DelLocalAll_Flag, TmpStr_SelectSql, TmpStrArr_table_importance(TmpInt_i), TmpDown_form, TmpInt_tables_no, "bkid") = False Then
                                Return False
                            End If
                        Else
                            If TableCopy_Table(SouDB, dsgdb, TmpBool_DelLocalAll_Flag, TmpStr_SelectSql, TmpStrArr_table_importance(TmpInt_i), TmpDown_form, TmpInt_tables_no, "bkid") = False Then
                                Return False
                            End If
                        End If
                    End If
                End If
            Next

            ' Member group: filtered by 会员卡号 against the member watermark, and deleted locally by
            ' 会员卡号 in incremental mode.
            TmpStrArr_table_importance = New String() {"会员信息", "会员限购商品", "会员限购品类"}
            If LOC_Str_Offline_Down_Mode = "增量" Then
                '增量下载 设置下载商品资料的 语句  会员信息只下载 最后变更日期>断网软件上次更新时间 的数据
                TmpStr_selectUnique = " where 会员卡号 in (select 会员卡号 from  会员信息 where 最后变更日期>'" & TmpStr_Last_uptime & "')"
                TmpBool_DelLocalAll_Flag = False            '不清空本地表的数据，只把最新的修改复制过去
            Else
                TmpStr_selectUnique = ""
                TmpBool_DelLocalAll_Flag = True             '清空本地表的数据，重新下载
            End If


            For TmpInt_i = 0 To TmpStrArr_table_importance.GetUpperBound(0)
                TmpInt_tables_no += 1
                TmpDown_form.Add_Row(TmpStrArr_table_importance(TmpInt_i), 0)

                TmpStr_SelectSql = "select count(*) as RecNum from " & TmpStrArr_table_importance(TmpInt_i) & TmpStr_selectUnique
                SouDB.RunSql(TmpStr_SelectSql, local_rd)
                local_rd.Read()

                TmpInt_j = local_rd("RecNum")
                local_rd.Close()
                TmpDown_form.Rec_Set_TotalRec(TmpInt_tables_no, TmpInt_j)
                Application.DoEvents()

                If TmpInt_j > 0 Then
                    TmpStr_SelectSql = "select * from " & TmpStrArr_table_importance(TmpInt_i) & TmpStr_selectUnique
                    If TableCopy_Table(SouDB, dsgdb, TmpBool_DelLocalAll_Flag, TmpStr_SelectSql, TmpStrArr_table_importance(TmpInt_i), TmpDown_form, TmpInt_tables_no, "会员卡号") = False Then
                        Return False
                    End If
                End If
            Next


            ' Settings group: always cleared and copied whole, whatever LOC_Str_Offline_Down_Mode
            ' says.
            TmpStrArr_table_importance = New String() {"会员类别", "仓库信息", "结算方式", "类别", "类别积分设置表", "零售活动",
                                                       "零售活动_捆绑销售",
                                                       "门店信息", "默认机器信息", "新系统设置", "员工信息", "员工用户组", "员工新用户组",
                                                       "单据编号定义", "book仓库"}

            For TmpInt_i = 0 To TmpStrArr_table_importance.GetUpperBound(0)
                ' With stock download off, local stock is zeroed rather than kept; this table gets
                ' no progress row.
                If LOC_Int_Offline_Down_info_kcsl = 0 And TmpStrArr_table_importance(TmpInt_i) = "book仓库" Then '不下载库存数量
                    dsgdb.RunSql("delete * from book仓库")
                    dsgdb.RunSql("update bookinfo set 数量=0")
                Else
                    '其他可以直接复制的表
                    TmpBool_DelLocalAll_Flag = True             '清空本地表的数据，重新下载
                    TmpInt_tables_no += 1
                    TmpDown_form.Add_Row(TmpStrArr_table_importance(TmpInt_i), 0)

                    TmpStr_SelectSql = "select count(*) as RecNum from " & TmpStrArr_table_importance(TmpInt_i)
                    SouDB.RunSql(TmpStr_SelectSql, local_rd)
                    local_rd.Read()

                    TmpInt_j = local_rd("RecNum")
                    local_rd.Close()
                    TmpDown_form.Rec_Set_TotalRec(TmpInt_tables_no, TmpInt_j)
                    Application.DoEvents()

                    If TmpInt_j > 0 Then
                        TmpStr_SelectSql = "select * from " & TmpStrArr_table_importance(TmpInt_i)
                        ' An empty key name means TableCopy_Table deletes nothing per row and
                        ' relies on the whole table having been cleared first.
                        If TableCopy_Table(SouDB, dsgdb, TmpBool_DelLocalAll_Flag, TmpStr_SelectSql, TmpStrArr_table_importance(TmpInt_i), TmpDown_form, TmpInt_tables_no, "") = False Then
                            Return False
                        End If

                    End If
                End If
            Next

            '清空本地的流水记录
            TmpStrArr_table_delAlready = New String() {"出入金记录", "会员积分表", "库存动态表", "零售明细表", "零售总表"}

            ' Local transaction tables start empty after each download;
            ' Check_Local_Db_Have_DataRec already required four of them to be empty, and 会员积分表 is
            ' cleared here too.
            For TmpInt_i = 0 To TmpStrArr_table_delAlready.GetUpperBound(0)
                dsgdb.RunSql("delete * from " & TmpStrArr_table_delAlready(TmpInt_i))
            Next

            ' Resets local running totals; Table_Upload_SP and Table_Upload_Hy later add local
            ' 总销售数量, 消费累计金额 and 消费次数 onto the server, so these must count only sales made after
            ' this download.
            dsgdb.RunSql("update  结算方式  set 金额=0")
            ' The subtraction must run before 消费次数 is zeroed: 允许消费次数 10 and 消费次数 3 give 7 and then
            ' 0, while the reverse order would leave 10.
            dsgdb.RunSql("update 会员信息 set 消费累计金额=0,允许消费次数=允许消费次数-消费次数 ")
            dsgdb.RunSql("update 会员信息 set 消费次数=0")
            dsgdb.RunSql("update bookinfo set 总销售数量=0")
            Application.DoEvents()

            '重新日期装入系统表
            DbMain_open()

            Read_Jqbh_Default_Info()

            '更新本地的单据的流水号
            TmpStartJqbh_num = Get_LsDj_Max_Lsh(SouDB)
            ' 0 signals that the server lookup failed; returning here leaves the download state at
            ' 0, so the next Down_State_check asks again.
            If TmpStartJqbh_num = 0 Then
                Return False
            End If

            ' Logs the store, machine and new serial number through Sysrec_Add.
            Sysrec_Add(Now, OC_Curr_Jqbh, "门店:" & OC_Curr_StoreName & ",机器:" & OC_Curr_Jqbh & ", 从服务器上更新到的零售单号:" & TmpStartJqbh_num.ToString)
            Application.DoEvents()

            ' Local numbering continues after the server's: if the highest server receipt for this
            ' prefix ends in 0057, 当前流水号 becomes 58.
            dsgdb.RunSql("update 单据编号定义 set 当前流水号=" & TmpStartJqbh_num & " where 单据类型='" & YwDj_Type.Lsd & "'")

            ' Cleared before the download date is stored and parameters are reloaded; Finally
            ' clears it again.
            Cur_OfflineSale_UploadingOR_Downing_Flag = False

            '标记下载时间已更新
            Set_OffLineSale_Down_Date()

            ' Read_sysinfo and System_Init_Val run only when the caller asks for it.
            If Re_Sys_Para_Flag = True Then
                '重新读系统表的参数 
                Read_sysinfo()
                '重新获取各种系统参数设置和新建单据编号记录
                System_Init_Val()
            End If

            '置下载状态为下载完成
            If Down_State_Set(dsgdb, True) = False Then
                '取消断网销售模式
                Set_Cancel_OfflineSale_Mode()
                GoTo EndLine
            End If

            Return True
        Catch ex As Exception
            ' An exception while copying returns False; the download state stays 0 because it was
            ' written before the copy started.
            Cur_OfflineSale_UploadingOR_Downing_Flag = False
            MessageBox.Show("复制失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If TmpDown_form.Visible = True Then
                TmpDown_form.Close()
            End If
            If Not IsNothing(SouDB) Then SouDB.Close()
            If Not IsNothing(dsgdb) Then dsgdb.Close()
            Cur_OfflineSale_UploadingOR_Downing_Flag = False
        End Try

' Reached only through the GoTo jumps above, after Finally has closed the form and both
' connections. Close_Window_Prompt_Flag is cleared and End then stops the program, so the caller
' gets no result on this path.
EndLine:
        Close_Window_Prompt_Flag = False
        End

        Return False



    End Function

#End Region

#Region "     从服务器复制数据到本地数据库的表，需要复制图片表 TmpCopy_image    "
    ''' <summary>
    ''' Copies picture rows from the server reader into local book图片. The insert always names book图片
    ''' with columns bkid and 图片, whatever TableName holds, and incremental deletes always use bkid.
    ''' </summary>
    Private Function TableCopy_image(ByRef SouDB As MyDB, ByRef DsgDB As MyDB,
                               ByVal DelLocal_ALL_Flag As Boolean, ByRef Sou_SelectSql As String,
                               ByVal TableName As String, ByRef FofflineSale_down As frmofflinesale_down,
                               ByVal CurTableNum As Int32, ByVal DelAlready_Fields_Name As String) As Boolean

        Dim SelectLocalCmd As New OleDb.OleDbCommand, SelectLocal_local_rd As OleDb.OleDbDataReader = Nothing
        Dim TmpStr_Value As String = "", TmpStr_Select As String = "", TmpLng_bkid As Int64 = 0, TmpBytes_Value As Byte()
        Dim TmpInt_i As Int32 = 0

        Try
            ' Full mode empties the table once before reading; incremental mode deletes each
            ' incoming bkid just before its insert.
            If DelLocal_ALL_Flag = True Then
                '如果目标表为空,不需要删除\
                DsgDB.RunSql("delete * from  " & TableName)
            End If

            SouDB.RunSql(Sou_SelectSql, SelectLocal_local_rd)

            TmpInt_i = 0

            While SelectLocal_local_rd.Read()
                FofflineSale_down.Rec_Add_1(CurTableNum)

                If DelLocal_ALL_Flag = False Then           '如果需要清空本地表 ，则不需要删除已经复制的数据
                    DsgDB.RunSql("delete * from " & TableName & " where bkid=" & SelectLocal_local_rd("bkid"))
                End If
                TmpInt_i += 1
                ' True when TmpInt_i is a multiple of 20: 40/20 = 2 equals Int(2), but 41/20 =
                ' 2.05 does not, so the UI is pumped every 20 rows.
                If TmpInt_i / 20 = Int(TmpInt_i / 20) Then Application.DoEvents()

                TmpLng_bkid = 0
                TmpLng_bkid = SelectLocal_local_rd("bkid")
                TmpBytes_Value = SelectLocal_local_rd("图片")

                SelectLocalCmd = New OleDb.OleDbCommand

                DsgDB.Get_Oledb(SelectLocalCmd.Connection)

                SelectLocalCmd.CommandType = CommandType.Text
                ' Parameters carry bkid as Integer and the bytes as Binary, so the picture is
                ' stored unchanged and no value is spliced into the SQL text.
                SelectLocalCmd.CommandText = "INSERT INTO book图片 (bkid,图片) VALUES (@bkid,@img)"
                SelectLocalCmd.Parameters.Add("@bkid", OleDb.OleDbType.Integer).Value = TmpLng_bkid
                SelectLocalCmd.Parameters.Add("@img", OleDb.OleDbType.Binary).Value = TmpBytes_Value
                SelectLocalCmd.ExecuteNonQuery()

                SelectLocalCmd = Nothing

            End While

            Application.DoEvents()

            '标记从服务器复制资料成功
            Return True

        Catch ex As Exception
            MessageBox.Show("从服务器下载数据失败！" & vbCrLf & "表名:" & TableName & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(SelectLocal_local_rd) Then SelectLocal_local_rd.Close()
            SelectLocalCmd = Nothing
        End Try

    End Function
#End Region

#Region "     从服务器复制数据到本地数据库的表，普通表不需要复制图片表 TmpCopy_Table  "

    ''' <summary>
    ''' Copies one server query result into a local table with a text insert per row. All rows are
    ''' loaded into a DataSet first, and the column list comes from that result minus any ID column,
    ''' so the source columns must exist under the same names in the local table.
    ''' </summary>
    Private Function TableCopy_Table(ByRef SouDB As MyDB, ByRef DsgDB As MyDB,
                               ByVal DelLocal_ALL_Flag As Boolean, ByRef Sou_SelectSql As String,
                               ByVal TableName As String, ByRef FofflineSale_down As frmofflinesale_down,
                               ByVal CurTableNum As Int32, ByVal DelAlready_Fields_Name As String) As Boolean

        Dim SelectLocalCmd As String = "", InsertCmd As String = ""
        Dim TmpInt_i As Int32 = 0, TmpInt_j As Int32 = 0, TmpInt_k As Int32 = 0
        Dim TmpDS_Down As DataSet = Nothing

        Try
            If DelLocal_ALL_Flag = True Then
                '如果目标表为空,不需要删除\
                DsgDB.RunSql("delete * from  " & TableName)
            End If


            SouDB.RunSql(Sou_SelectSql, TmpDS_Down)

            '在insert的生成语句  insert into table (column1,column2....) 
            InsertCmd = "insert into [" & TableName & "] ("
            ' ID is skipped in any letter case, Id or id included, so no ID value is copied.
            For TmpInt_i = 0 To TmpDS_Down.Tables(0).Columns.Count - 1
                If Not TmpDS_Down.Tables(0).Columns(TmpInt_i).ColumnName.ToUpper = "ID" Then
                    InsertCmd = InsertCmd & TmpDS_Down.Tables(0).Columns(TmpInt_i).ColumnName & ","
                End If
            Next

            ' Trimming removes the trailing comma: insert into [类别] (名称,编码, becomes insert into
            ' [类别] (名称,编码) values (.
            InsertCmd = InsertCmd.Trim(","c) & ") values ("

            '取总记录数
            TmpInt_k = 0

            For TmpInt_j = 0 To TmpDS_Down.Tables(0).Rows.Count - 1
                FofflineSale_down.Rec_Add_1(CurTableNum)

                If DelLocal_ALL_Flag = False Then           '如果需要清空本地表 ，则不需要删除已经复制的数据
                    ' Only the bkid and 会员卡号 keys delete per row; bkid is appended as a bare
                    ' number, 会员卡号 as a quoted text literal.
                    Select Case DelAlready_Fields_Name
                        Case "bkid"
                            DsgDB.RunSql("delete * from " & TableName & " where bkid=" & TmpDS_Down.Tables(0).Rows(TmpInt_j).Item("bkid"))
                        Case "会员卡号"
                            DsgDB.RunSql("delete * from " & TableName & " where 会员卡号='" & Sql_Text(TmpDS_Down.Tables(0).Rows(TmpInt_j).Item("会员卡号")) & "'")
                    End Select
                End If

                TmpInt_k += 1
                ' Pumps the UI every 50 rows with the same multiple test as TableCopy_image.
                If TmpInt_k / 50 = Int(TmpInt_k / 50) Then Application.DoEvents()

                SelectLocalCmd = InsertCmd
                For TmpInt_i = 0 To TmpDS_Down.Tables(0).Columns.Count - 1
                    If Not TmpDS_Down.Tables(0).Columns(TmpInt_i).ColumnName.ToUpper = "ID" Then
                        ' Writes each column name and type to the console for every row.
                        Console.WriteLine(TmpDS_Down.Tables(0).Columns(TmpInt_i).ColumnName.ToUpper & ":" & TmpDS_Down.Tables(0).Columns(TmpInt_i).DataType.Name.ToUpper)
                        ' The format follows the .NET type of the DataSet column: String is quoted
                        ' with doubled quotes, DateTime is reformatted with OC_format_DateTime,
                        ' and everything else goes in bare.
                        Select Case TmpDS_Down.Tables(0).Columns(TmpInt_i).DataType.Name.ToUpper
                            Case "String".ToUpper
                                ' DBNull in a text column becomes '' rather than Null.
                                SelectLocalCmd = SelectLocalCmd & "'" & Sql_Text(TmpDS_Down.Tables(0).Rows(TmpInt_j).Item(TmpInt_i)) & "',"
                            Case "DateTime".ToUpper
                                Try
                                    ' When CDate fails, the fallback appends the raw value between
                                    ' quotes.
                                    SelectLocalCmd = SelectLocalCmd & "'" & CDate(TmpDS_Down.Tables(0).Rows(TmpInt_j).Item(TmpInt_i)).ToString(OC_format_DateTime) & "',"
                                Catch ex As Exception
                                    SelectLocalCmd = SelectLocalCmd & "'" & TmpDS_Down.Tables(0).Rows(TmpInt_j).Item(TmpInt_i) & "',"
                                End Try
                            Case Else
                                ' DBNull in any other column becomes the keyword Null; otherwise
                                ' the value's default string form is appended.
                                SelectLocalCmd = SelectLocalCmd & "" & IIf(IsDBNull(TmpDS_Down.Tables(0).Rows(TmpInt_j).Item(TmpInt_i)), "Null", TmpDS_Down.Tables(0).Rows(TmpInt_j).Item(TmpInt_i)) & ","
                        End Select

                    End If
                Next

                ' Example: a row with 名称 O'K and 数量 3 yields insert into [T] (名称,数量) values
                ' ('O''K',3).
                SelectLocalCmd = SelectLocalCmd.Trim(","c) & ")"
                DsgDB.RunSql(SelectLocalCmd)

            Next
            Application.DoEvents()

            '标记从服务器复制资料成功
            Return True

        Catch ex As Exception
            ' The message includes the last statement built, so the failing row's SQL can be seen.
            MessageBox.Show("从服务器下载数据失败！" & vbCrLf & "表名:" & TableName & vbCrLf & SelectLocalCmd & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(TmpDS_Down) Then TmpDS_Down.Dispose()
        End Try



    End Function

    ''' <summary>
    ''' Same copy as TableCopy_Table, but rows are read one at a time from a data reader instead of
    ''' a DataSet, and values of types other than String and DateTime are appended with no DBNull
    ''' branch.
    ''' </summary>
    Private Function TableCopy_Table_old_20191016(ByRef SouDB As MyDB, ByRef DsgDB As MyDB,
                               ByVal DelLocal_ALL_Flag As Boolean, ByRef Sou_SelectSql As String,
                               ByVal TableName As String, ByRef FofflineSale_down As frmofflinesale_down,
                               ByVal CurTableNum As Int32, ByVal DelAlready_Fields_Name As String) As Boolean

        Dim SelectLocalCmd As String = "", InsertCmd As String = ""
        Dim TmpInt_i As Int32 = 0, TmpInt_k As Int32 = 0
        Dim TmpDS_Down As OleDb.OleDbDataReader = Nothing

        Try
            If DelLocal_ALL_Flag = True Then
                '如果目标表为空,不需要删除\
                DsgDB.RunSql("delete * from  " & TableName)
            End If

            SouDB.RunSql(Sou_SelectSql, TmpDS_Down)

            '在insert的生成语句  insert into table (column1,column2....) 
            InsertCmd = "insert into [" & TableName & "] ("
            For TmpInt_i = 0 To TmpDS_Down.FieldCount - 1
                If Not TmpDS_Down.GetName(TmpInt_i).ToUpper = "ID" Then
                    InsertCmd = InsertCmd & TmpDS_Down.GetName(TmpInt_i) & ","
                End If
            Next

            InsertCmd = InsertCmd.Trim(","c) & ") values ("

            '取总记录数
            TmpInt_k = 0

            While TmpDS_Down.Read()
                FofflineSale_down.Rec_Add_1(CurTableNum)

                If DelLocal_ALL_Flag = False Then           '如果需要清空本地表 ，则不需要删除已经复制的数据
                    Select Case DelAlready_Fields_Name
                        Case "bkid"
                            DsgDB.RunSql("delete * from " & TableName & " where bkid=" & TmpDS_Down("bkid"))
                        Case "会员卡号"
                            DsgDB.RunSql("delete * from " & TableName & " where 会员卡号='" & Sql_Text(TmpDS_Down("会员卡号")) & "'")

                    End Select
                End If

                TmpInt_k += 1
                If TmpInt_k / 50 = Int(TmpInt_k / 50) Then Application.DoEvents()

                SelectLocalCmd = InsertCmd
                For TmpInt_i = 0 To TmpDS_Down.FieldCount - 1
                    If Not TmpDS_Down.GetName(TmpInt_i).ToUpper = "ID" Then
                        Console.WriteLine(TmpDS_Down.GetName(TmpInt_i).ToUpper & ":" & TmpDS_Down.GetFieldType(TmpInt_i).Name.ToUpper)
                        Select Case TmpDS_Down.GetFieldType(TmpInt_i).Name.ToUpper
                            Case "String".ToUpper
                                SelectLocalCmd = SelectLocalCmd & "'" & Sql_Text(TmpDS_Down(TmpInt_i)) & "',"
                            Case "DateTime".ToUpper
                                Try
                                    SelectLocalCmd = SelectLocalCmd & "'" & CDate(TmpDS_Down(TmpInt_i)).ToString(OC_format_DateTime) & "',"
                                Catch ex As Exception
                                    SelectLocalCmd = SelectLocalCmd & "'" & TmpDS_Down(TmpInt_i) & "',"
                                End Try
                            Case Else
                                SelectLocalCmd = SelectLocalCmd & "" & TmpDS_Down(TmpInt_i) & ","
                        End Select

                    End If
                Next

                SelectLocalCmd = SelectLocalCmd.Trim(","c) & ")"
                DsgDB.RunSql(SelectLocalCmd)

            End While
            Application.DoEvents()

            '标记从服务器复制资料成功
            Return True

        Catch ex As Exception
            MessageBox.Show("从服务器下载数据失败！" & vbCrLf & "表名:" & TableName & vbCrLf & SelectLocalCmd & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(TmpDS_Down) Then TmpDS_Down.Close()
        End Try
    End Function
#End Region

#Region "检查服务器上的零售单的单据编号  规则是否符合要求，单号的中间为机器编号  用于判断是否可以进入断网销售  "
    '检查服务器上的零售单的单据编号  规则是否符合要求，单号的中间为机器编号  用于判断是否可以进入断网销售
    Private Function Check_Server_Lsd_Djbh_Rules(ByRef MainDb As MyDB) As Boolean
        Dim TmpStr_Zhongjian As String = ""
        Dim TmpHR_DjbhRule As System.Data.OleDb.OleDbDataReader = Nothing

        Try
            SqlStr = New StringBuilder
            ' The rule is read for YwDj_Type.Lsd from the connection passed in.
            SqlStr.Append("select 中间 from [单据编号定义] where [单据类型]='").Append(YwDj_Type.Lsd).Append("'")

            MainDb.RunSql(SqlStr.ToString, TmpHR_DjbhRule)

            ' A missing rule row fails here, whereas the local Check_Djbh_Have_Jqbh accepts it.
            If TmpHR_DjbhRule.HasRows = False Then
                MessageBox.Show("不能从服务器上读取到零售单的单据编号定义信息，断网操作不能实现！")

                Return False
            End If


            TmpHR_DjbhRule.Read()

            TmpStr_Zhongjian = OC_DbFiledVal_Ret_StrVal(TmpHR_DjbhRule("中间"))

            If Not IsNothing(TmpHR_DjbhRule) Then TmpHR_DjbhRule.Close()

            ' 中间 passes as long as it contains the text 机器编号 anywhere, alongside any other parts.
            If TmpStr_Zhongjian.IndexOf("机器编号") = -1 Then
                MessageBox.Show("因为服务器上的零售单--单据编号定义不规范，断网操作不能实现！" & vbCrLf & vbCrLf & _
                                "解决方法:请先在连机状态下，设置服务器的单据编号定义，将【零售单】单据编号定义的【中间】选择【机器编号】" & vbCrLf & vbCrLf & _
                                "说明:这是为了保证多台断网销售的电脑收银时产生的单据编号不重复！" & vbCrLf & "       在【基础资料维护】-【公司信息】定义好每台机器的编号，不同的机器定义不一样的编号。")

                Return False
            End If

            Return True

        Catch ex As Exception

            MessageBox.Show("因为服务器上的零售单--单据编号定义不规范，断网操作不能实现！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(TmpHR_DjbhRule) Then TmpHR_DjbhRule.Close()

        End Try


    End Function
#End Region

#Region "      检查当前机器上的机器编号是否能在服务器中识别，用于判断是否可以进入断网销售   "
    '检查当前机器上的机器编号是否能在服务器中识别，用于判断是否可以进入断网销售   
    Public Function Check_LocalJqbh_Exist_Server(ByVal LocalJqbh As String, ByRef MainDb As MyDB) As Boolean
        Dim TmpStr_Zhongjian As String = ""
        Dim TmpHR_DjbhRule As System.Data.OleDb.OleDbDataReader = Nothing

        Try
            SqlStr = New StringBuilder
            ' Only the existence of a row in the server's 默认机器信息 with this 机器编号 is checked.
            SqlStr.Append("select 机器编号 from [默认机器信息] where [机器编号]='").Append(Sql_Text(LocalJqbh)).Append("'")

            MainDb.RunSql(SqlStr.ToString, TmpHR_DjbhRule)

            If TmpHR_DjbhRule.HasRows = False Then
                MessageBox.Show("当前机器上的机器编号不能在服务器上识别，断网操作不能实现！" & vbCrLf & vbCrLf & _
                                "解决:可能是服务器上的机器编号已更新，请先连网到服务器，重新在【公司信息】-选择本机的机器编号")

                Return False
            End If

            If Not IsNothing(TmpHR_DjbhRule) Then TmpHR_DjbhRule.Close()

            Return True

        Catch ex As Exception

            MessageBox.Show("检查当前机器上的机器编号是否能在服务器中识别失败，断网操作不能实现！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(TmpHR_DjbhRule) Then TmpHR_DjbhRule.Close()
        End Try

    End Function
#End Region

#Region "不能转为断网状态，则取消断网销售模式  "
    '不能转为断网状态，则取消断网销售模式
    Private Function Set_Cancel_OfflineSale_Mode() As Boolean
        Try
            ' No leaves the setting untouched and returns False; Yes stores 启用断网销售 = 0 through
            ' write_gsxx_simp_para and asks for a restart.
            If MessageBox.Show("您现在确认软件要取消断网销售，改为连网模式吗？", "连网模式", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Return False
            End If

            write_gsxx_simp_para("启用断网销售", "0")

            MessageBox.Show("已成功转为连网模式，请重新打开软件")

            Return True
        Catch ex As Exception
            MessageBox.Show("转换软件为连网模式失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
#End Region

#Region "  得到收银单最新流水号，要比主机上的最新流水号得大于50   "
    '得到收银单最新流水号，要比主机上的最新流水号得大于50
    '返回0则表示出问题了，不能更新
    Private Function Get_LsDj_Max_Lsh(ByRef MainDb As MyDB) As Integer
        Dim TmpStr_FromServer_Maxdjbh As String = "", TmpInt_FromServer_Cjjg As Int32 = 0
        Dim TmpStr_LsDj_Cjkssz_May_Djbh As String = "", TmpInt_LSdj_Curr_Lsh_May_Djbh As Int32 = 1
        Dim local_rd As OleDb.OleDbDataReader = Nothing
        Dim CurLsdjLsh As Int32 = 4
        Dim TmpStr_Djbh As String
        Dim TmpInt_1 As Int32

        Try
            ' The result of GetORSet_New_Djbh is used as the fixed start of the LIKE pattern
            ' below.
            TmpStr_FromServer_Maxdjbh = GetORSet_New_Djbh(YwDj_Type.Lsd, False, False)
            ' Get_dj_End gives the serial digit count; one underscore per digit makes the pattern
            ' match exactly that many characters after the prefix, e.g. 4 digits give ____.
            CurLsdjLsh = Get_dj_End(YwDj_Type.Lsd)   '获取流水号位数
            TmpStr_Djbh = ""
            For TmpInt_1 = 1 To CurLsdjLsh
                TmpStr_Djbh = TmpStr_Djbh & "_"
            Next

            ' The highest matching 单据编号 by text order is taken; with a fixed width that is also
            ' the highest serial.
            MainDb.RunSql("select top 1 单据编号 from 零售总表 where 单据编号 like '" & TmpStr_FromServer_Maxdjbh & TmpStr_Djbh & "' order by 单据编号 desc", local_rd)
            If local_rd.HasRows Then
                local_rd.Read()
                TmpStr_LsDj_Cjkssz_May_Djbh = local_rd("单据编号")

                ' Replace removes the prefix wherever it occurs, leaving the serial part.
                TmpStr_LsDj_Cjkssz_May_Djbh = TmpStr_LsDj_Cjkssz_May_Djbh.Replace(TmpStr_FromServer_Maxdjbh, "")

                ' Loops until a numeric tail is found: text longer than the digit count keeps its
                ' last N characters, non-numeric text loses its first character each pass, and a
                ' single non-numeric character gives 1. Example: prefix LS01, 4 digits, highest
                ' LS010057 leaves 0057, which is numeric, so the result is 58.
                Do Until False
                    If TmpStr_LsDj_Cjkssz_May_Djbh.Length > CurLsdjLsh Then
                        TmpStr_LsDj_Cjkssz_May_Djbh = TmpStr_LsDj_Cjkssz_May_Djbh.Substring(TmpStr_LsDj_Cjkssz_May_Djbh.Length - CurLsdjLsh, CurLsdjLsh)
                    End If
                    If IsNumeric(TmpStr_LsDj_Cjkssz_May_Djbh) Then
                        TmpInt_LSdj_Curr_Lsh_May_Djbh = TmpStr_LsDj_Cjkssz_May_Djbh
                        TmpInt_LSdj_Curr_Lsh_May_Djbh += 1
                        Exit Do
                    Else
                        If TmpStr_LsDj_Cjkssz_May_Djbh.Length = 1 Then
                            TmpInt_LSdj_Curr_Lsh_May_Djbh = 1
                            Return TmpInt_LSdj_Curr_Lsh_May_Djbh
                        End If
                        TmpStr_LsDj_Cjkssz_May_Djbh = TmpStr_LsDj_Cjkssz_May_Djbh.Substring(1, TmpStr_LsDj_Cjkssz_May_Djbh.Length - 1)
                    End If
                Loop
                Return TmpInt_LSdj_Curr_Lsh_May_Djbh
            Else
                ' No receipt with this prefix on the server starts numbering at 1.
                TmpInt_LSdj_Curr_Lsh_May_Djbh = 1
                Return TmpInt_LSdj_Curr_Lsh_May_Djbh
            End If
        Catch ex As Exception
            MessageBox.Show("不能从主机上检索到最新的零售单号，断网销售可能会引起重复单号！" & vbCrLf & "请稍后再重新下载更新" & vbCrLf & ex.Message)
            ' 0 is the failure value that Down_Info checks for.
            Return 0
        Finally
            If Not IsNothing(local_rd) Then local_rd.Close()

        End Try
    End Function
#End Region

#Region "  得到收银单最新流水号，不能比主机上的最新流水号得大   "
    '得到收银单最新流水号，不能比主机上的最新流水号得大
    Private Function Get_LsDj_Cur_Lsh(ByRef MainDb As MyDB) As Integer
        Dim TmpInt_LSdj_Curr_Lsh_May_Djbh As Int32 = 1
        Dim local_rd As OleDb.OleDbDataReader = Nothing

        Try
            ' Reads 当前流水号 for 零售单 from the given connection: 1 when the row is missing, 0 after an
            ' error.
            MainDb.RunSql("select 当前流水号 from 单据编号定义 where 单据类型='零售单'", local_rd)
            If Not local_rd.HasRows Then
                TmpInt_LSdj_Curr_Lsh_May_Djbh = 1
            Else
                local_rd.Read()
                TmpInt_LSdj_Curr_Lsh_May_Djbh = local_rd("当前流水号")
            End If

            Return TmpInt_LSdj_Curr_Lsh_May_Djbh
        Catch ex As Exception
            MessageBox.Show("读取本机上最新的零售单流水号失败！" & vbCrLf & ex.Message)
            Return 0
        Finally
            If Not IsNothing(local_rd) Then local_rd.Close()

        End Try
    End Function
#End Region


#Region "       上传断网的数据到主数据库  框架代码 "

    ''' <summary>
    ''' Sends local offline records to the main database inside transactions on both connections,
    ''' returning True only after both commits. Up_Type_Time_Flag marks a timed call, which
    ''' LOC_Int_OffLineSale_Upload_Mode_Sleep may refuse and which shows no progress window;
    ''' No_Link_Server_Prompt_FLag controls the cannot-connect message.
    ''' </summary>
    Public Function Upload_Data(ByVal Up_Type_Time_Flag As Boolean, ByVal No_Link_Server_Prompt_FLag As Boolean) As Boolean
        Dim TmpUp_form As frmofflinesale_down
        Dim SouDB As MyDB, dsgdb As MyDB
        Dim Link_Server_Flag As Boolean = False
        Dim Last_Up_DateTime As System.DateTime       '上次上传断网记录的时间


        If Cur_OfflineSale_UploadingOR_Downing_Flag = True Then
            Return False                   '正在下载数据中，直接退出，以免主松冲突，可能导致单号重复
        End If

        ' A timed call with timed upload switched off does nothing; non-timed calls pass
        ' regardless of the setting.
        If Up_Type_Time_Flag = True And LOC_Int_OffLineSale_Upload_Mode_Sleep = 0 Then       '定时上传 但不上传
            Return False
        End If

        Link_Server_Flag = Check_Link_Dbsys_Server()

        ' An unreachable server returns False before the busy flag is raised.
        If Link_Server_Flag = False Then
            If No_Link_Server_Prompt_FLag = True Then
                MessageBox.Show("不能连接到主机，操作失败！")
            End If
            Return False
        End If
        Cur_OfflineSale_UploadingOR_Downing_Flag = True

        SouDB = New MyDB
        dsgdb = New MyDB
        Try
            ' Here SouDB is the server and dsgdb the local file; the table steps receive them
            ' swapped, so inside each step SouDB is the local source and DsgDb the server target.
            SouDB = Open_Dbsys_Connect()
            If SouDB Is Nothing Then
                Cur_OfflineSale_UploadingOR_Downing_Flag = False
                Return False
            End If


            dsgdb.OpenDb("access", Application.StartupPath & "\" & Main_Mdb_Filename, "", Mdb_Pass, "")

        Catch ex As Exception
            '设置为为取消断网状态
            Cur_OfflineSale_UploadingOR_Downing_Flag = False
            MessageBox.Show("连接服务器失败！" & vbCrLf & ex.Message)
            Return False
        End Try

        TmpUp_form = New frmofflinesale_down

        ' Timed uploads stay silent; the five rows are added in the order of the steps that use
        ' indexes 0 to 4.
        If Not Up_Type_Time_Flag Then       '不是时间定时上传将显示进度窗口 
            TmpUp_form.Text = "断网销售--正在资料上传，请稍候。。。"
            TmpUp_form.Show()
            TmpUp_form.Add_Row("商品", 0)
            TmpUp_form.Add_Row("会员", 0)
            TmpUp_form.Add_Row("出入金记录", 0)
            TmpUp_form.Add_Row("库存动态表", 0)
            TmpUp_form.Add_Row("零售记录", 0)
        End If

        ' Both connections get a transaction so a failure in any step rolls back the server
        ' inserts and the local deletes together.
        SouDB.BeginTransaction()
        dsgdb.BeginTransaction()


        Try
            Last_Up_DateTime = Now

            If Up_Type_Time_Flag = True Then        '需要一段定时间隔
                '商品 / 会员 数据上传，历史会员金额积分上传，出入金记录 收银 只上传最后上传时间>上次记录的数据
                If LOC_Int_OffLineSale_Upload_Mode_Sleep = 1 Then       '定时只上传确实断网了的数据 ，在连网状态下记录不上传
                    ' Example: with a 30-minute interval at 10:00 the cutoff is 9:30, so only rows
                    ' dated up to 9:30 are sent and removed locally; newer rows wait for a later
                    ' run.
                    Last_Up_DateTime = Last_Up_DateTime.AddMinutes(LOC_Int_OffLineSale_Upload_Mode_Sleep_Time * -1)
                Else
                    ' With OC_Min_Date as cutoff each step drops its date filter and sends
                    ' everything.
                    Last_Up_DateTime = OC_Min_Date
                End If
            Else
                '首次上传数据或不需要 间隔只上传增量数据
                Last_Up_DateTime = OC_Min_Date
            End If

            ' Order matters: the goods and member steps read local 零售明细表 and 零售总表, which
            ' Table_Upload_lsjr deletes last. Table_Upload_SP takes no cutoff and sends all sold
            ' goods totals.
            If Not Table_Upload_SP(dsgdb, SouDB, 0, TmpUp_form) Then GoTo qxos
            If Not Table_Upload_Hy(dsgdb, SouDB, Last_Up_DateTime, 1, TmpUp_form) Then GoTo qxos
            If Not Table_Upload_Crjjr(dsgdb, SouDB, Last_Up_DateTime, 2, TmpUp_form) Then GoTo qxos
            If Not Table_Upload_Spkcdtb(dsgdb, SouDB, Last_Up_DateTime, 3, TmpUp_form) Then GoTo qxos
            If Not Table_Upload_lsjr(dsgdb, SouDB, Last_Up_DateTime, 4, TmpUp_form) Then GoTo qxos

            Cur_OfflineSale_UploadingOR_Downing_Flag = False

            ' The server commits before the local file, so local deletes become final only after
            ' the server has taken the rows.
            SouDB.Commit()
            dsgdb.Commit()
            SouDB.Close()
            dsgdb.Close()

            Return True
        Catch ex As Exception
            Cur_OfflineSale_UploadingOR_Downing_Flag = False
            SouDB.Rollback()
            dsgdb.Rollback()
            SouDB.Close()
            dsgdb.Close()
            MessageBox.Show("上传数据库到服务器失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            Cur_OfflineSale_UploadingOR_Downing_Flag = False
            If TmpUp_form.Visible = True Then TmpUp_form.Close()
            TmpUp_form = Nothing
        End Try
' Reached when a step returned False, after Finally has cleared the busy flag and closed the form.
' Both transactions are rolled back, so the server gains nothing and the local rows remain for the
' next try.
qxos:

        '定时上传字段没有更新数据，取消事务
        Try
            SouDB.Rollback()
            dsgdb.Rollback()

            SouDB.Close()
            dsgdb.Close()

            Return False
        Catch ex As Exception
            MessageBox.Show("上传单据--因为错误而终止事务" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

#End Region

#Region "   打开主数据库连接   "
    ''' <summary>
    ''' Opens the main database from settings read through Read_gsxx_simp_para: for Access it opens
    ''' the shared MDB file in the stored folder, and for any other type a server database with the
    ''' stored login. Returns Nothing on error or when the Access folder is this machine's own
    ''' startup folder.
    ''' </summary>
    Private Function Open_Dbsys_Connect() As MyDB
        Dim SouDB As New MyDB
        Dim TmpStr_maindbtype As String, TmpStr_Maindbpath As String, TmpStr_SQLServerName As String, TmpStr_SQLDBname_Login As String, TmpStr_SQLUsername_login As String, TmpStr_SQLPassword_login As String

        Try
            TmpStr_maindbtype = "" : TmpStr_Maindbpath = ""
            TmpStr_SQLServerName = "" : TmpStr_SQLDBname_Login = "" : TmpStr_SQLUsername_login = "" : TmpStr_SQLPassword_login = ""

            TmpStr_maindbtype = Read_gsxx_simp_para("DbType")
            TmpStr_Maindbpath = Read_gsxx_simp_para("数据库路径")

            TmpStr_SQLServerName = Read_gsxx_simp_para("SQLServerName")
            TmpStr_SQLDBname_Login = Read_gsxx_simp_para("SQLDBname")
            TmpStr_SQLUsername_login = Read_gsxx_simp_para("SQLUsername")
            TmpStr_SQLPassword_login = Read_gsxx_simp_para("SQLPassword")

            Select Case TmpStr_maindbtype
                Case "access"
                    ' Same path comparison as Check_DbType_DbPath_Samp: on the host there is no
                    ' separate main database to open.
                    If Application.StartupPath.ToUpper.Trim.Trim("\") = TmpStr_Maindbpath.ToUpper.Trim.Trim("\") Then '如果是主机则打开本地的数据库DATA文件夹
                        Return Nothing
                    Else
                        SouDB.OpenDb("access", TmpStr_Maindbpath & "\" & Main_Mdb_Filename, "", Mdb_Pass, "")
                    End If
                Case Else
                    SouDB.OpenDb(TmpStr_maindbtype, TmpStr_SQLDBname_Login, TmpStr_SQLUsername_login, TmpStr_SQLPassword_login, TmpStr_SQLServerName)
            End Select

            Return SouDB
        Catch ex As Exception
            MessageBox.Show("连接服务器失败！" & vbCrLf & ex.Message)
            Return Nothing
        End Try

    End Function

#End Region

#Region "      检查是否可以连接主数据库  "
    Public Function Check_Link_Dbsys_Server() As Boolean
        Dim TmpStr_maindbtype As String, TmpStr_Maindbpath As String, TmpStr_SQLServerName As String, TmpStr_SQLDBname_Login As String, TmpStr_SQLUsername_login As String, TmpStr_SQLPassword_login As String
        Dim TmpBool_Have_importance_data_Flag As Boolean = False
        Try
            TmpStr_maindbtype = "" : TmpStr_Maindbpath = ""
            TmpStr_SQLServerName = "" : TmpStr_SQLDBname_Login = "" : TmpStr_SQLUsername_login = "" : TmpStr_SQLPassword_login = ""

            TmpStr_maindbtype = Read_gsxx_simp_para("DbType")
            TmpStr_Maindbpath = Read_gsxx_simp_para("数据库路径")
            TmpStr_SQLServerName = Read_gsxx_simp_para("SQLServerName")
            TmpStr_SQLDBname_Login = Read_gsxx_simp_para("SQLDBname")
            TmpStr_SQLUsername_login = Read_gsxx_simp_para("SQLUsername")
            TmpStr_SQLPassword_login = Read_gsxx_simp_para("SQLPassword")

            TmpBool_Have_importance_data_Flag = False
            ' Only tests reachability with the stored settings, through Test_Link_Mdb for Access
            ' and Test_Link_SQL otherwise; an exception is reported and counts as unreachable.
            Select Case TmpStr_maindbtype
                Case "access"
                    TmpBool_Have_importance_data_Flag = Test_Link_Mdb(TmpStr_Maindbpath & "\" & Main_Mdb_Filename)
                Case Else
                    TmpBool_Have_importance_data_Flag = Test_Link_SQL(TmpStr_SQLServerName, TmpStr_SQLDBname_Login, TmpStr_SQLUsername_login, TmpStr_SQLPassword_login)
            End Select

            Return TmpBool_Have_importance_data_Flag
        Catch ex As Exception
            MessageBox.Show("检测连接服务器失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
#End Region

#Region "     上传 商品资料"
    ''' <summary>
    ''' SouDB is the local file and DsgDb the server here. For each local goods row that appears in
    ''' 零售明细表, the local 总销售数量 is added onto the server's, the server's 最后销售时间 moves forward only if
    ''' the local one is later, and the local counter is zeroed.
    ''' </summary>
    Private Function Table_Upload_SP(ByRef SouDB As MyDB, ByRef DsgDb As MyDB, ByVal CurTableNum As Int32, ByRef FofflineSale_down As frmofflinesale_down) As Boolean
        Dim TmpsourceHR As OleDb.OleDbDataReader = Nothing, TmpInt_i As Int32 = 0
        Try
            '上传数据
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
            SqlStr = New StringBuilder
            SqlStr.Append("select count(bkid) as RecNum from bookinfo where bkid in (select bkid from 零售明细表)")
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)
            TmpsourceHR.Read()

            ' With no sold goods there is nothing to send and the progress row is not shown.
            If TmpsourceHR.Item("RecNum") = 0 Then
                Return True
            End If

            FofflineSale_down.Rec_Display_CurRow(CurTableNum)
            FofflineSale_down.Rec_Set_TotalRec(CurTableNum, TmpsourceHR.Item("RecNum"))
            Application.DoEvents()

            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()

            SqlStr = New StringBuilder
            SqlStr.Append("select bkid,总销售数量,最后销售时间 from bookinfo where bkid in (select bkid from 零售明细表)")
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)

            TmpInt_i = 0
            While TmpsourceHR.Read()
                FofflineSale_down.Rec_Add_1(CurTableNum)

                TmpInt_i += 1
                If TmpInt_i / 10 = Int(TmpInt_i / 10) Then Application.DoEvents()

                ' If this one update fails, the error is passed on and the whole upload is rolled
                ' back.
                Try
                    ' Example: server 总销售数量 100 and local 5 give 105 on the server; the local
                    ' value is then zeroed inside the local transaction, so a rollback restores
                    ' the 5.
                    DsgDb.RunSql("update bookinfo set 总销售数量=总销售数量 + " & OC_DbFiledVal_Ret_DecimalVal(TmpsourceHR.Item("总销售数量")) & " where bkid=" & TmpsourceHR.Item("bkid") & "")
                Catch ex As Exception
                    Throw
                End Try
                ' The comparison in the where clause leaves a later server 最后销售时间 in place.
                DsgDb.RunSql("update bookinfo set 最后销售时间='" & TmpsourceHR.Item("最后销售时间") & "' where bkid=" & TmpsourceHR.Item("bkid") & " and 最后销售时间<'" & TmpsourceHR.Item("最后销售时间") & "'")
                '将销售累计 总销售数量 更新为0

                SouDB.RunSql("update bookinfo set 总销售数量=0  where bkid=" & TmpsourceHR.Item("bkid") & "")

            End While
            Return True

        Catch ex As Exception
            MessageBox.Show("上传数据库到服务器失败！" & vbCrLf & "表名:商品" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
        End Try

    End Function

#End Region

#Region "     上传 出入金记录"
    ''' <summary>
    ''' Copies local 出入金记录 rows up to the cutoff to the server, adds each 金额 to the server's 结算方式
    ''' row with the same 名称, then deletes the same set locally.
    ''' </summary>
    Private Function Table_Upload_Crjjr(ByRef SouDB As MyDB, ByRef DsgDb As MyDB, ByVal Up_Time As System.DateTime, ByVal CurTableNum As Int32, ByRef FofflineSale_down As frmofflinesale_down) As Boolean
        Dim TmpsourceHR As OleDb.OleDbDataReader = Nothing, TmpInt_i As Int32 = 0
        Dim TmpHR_Djstr As New _DJStruct_Crjjr

        Try
            '上传数据
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
            SqlStr = New StringBuilder
            SqlStr.Append("select count(*) as RecNum from 出入金记录")
            ' OC_Min_Date as cutoff drops the date filter, so every row is counted, sent and
            ' deleted.
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)
            TmpsourceHR.Read()

            If TmpsourceHR.Item("RecNum") = 0 Then
                Return True
            End If

            FofflineSale_down.Rec_Display_CurRow(CurTableNum)
            FofflineSale_down.Rec_Set_TotalRec(CurTableNum, TmpsourceHR.Item("RecNum"))
            Application.DoEvents()

            TmpHR_Djstr = Nothing

            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()

            SqlStr = New StringBuilder
            SqlStr.Append("select * from 出入金记录")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)

            TmpInt_i = 0
            While TmpsourceHR.Read()
                FofflineSale_down.Rec_Add_1(CurTableNum)

                TmpInt_i += 1
                If TmpInt_i / 10 = Int(TmpInt_i / 10) Then Application.DoEvents()

                TmpHR_Djstr = Nothing
                TmpHR_Djstr.DjType = TmpsourceHR.Item("单据类型")

                TmpHR_Djstr.DjType_djbh = TmpsourceHR.Item("单据类型_单据编号")

                TmpHR_Djstr.gh = TmpsourceHR.Item("工号")

                TmpHR_Djstr.Hykh = TmpsourceHR.Item("会员卡号")

                TmpHR_Djstr.je = TmpsourceHR.Item("金额")

                TmpHR_Djstr.StoreName = TmpsourceHR.Item("门店名称")

                TmpHR_Djstr.Jsfs = TmpsourceHR.Item("结算方式")

                TmpHR_Djstr.Rq = TmpsourceHR.Item("日期")

                TmpHR_Djstr.Ywy = TmpsourceHR.Item("业务员")

                TmpHR_Djstr.Bz = TmpsourceHR.Item("备注")

                TmpHR_Djstr.Jqbh = TmpsourceHR.Item("机器编号")

                SqlStr = New StringBuilder
                SqlStr.Append("insert into [出入金记录] (日期,单据类型,单据类型_单据编号,金额,工号,门店名称,结算方式,备注,业务员,会员卡号,机器编号) values (")

                ' The date is reformatted with OC_format_DateTime and text fields are
                ' quote-doubled; 金额 goes in bare.
                SqlStr.Append("'").Append(TmpHR_Djstr.Rq.ToString(OC_format_DateTime)).Append("'")
                SqlStr.Append(",'").Append(Sql_Text(TmpHR_Djstr.DjType)).Append("'")
                SqlStr.Append(",'").Append(Sql_Text(TmpHR_Djstr.DjType_djbh)).Append("'")
                SqlStr.Append(",").Append(TmpHR_Djstr.je)
                SqlStr.Append(",'").Append(Sql_Text(TmpHR_Djstr.gh)).Append("'")
                SqlStr.Append(",'").Append(Sql_Text(TmpHR_Djstr.StoreName)).Append("'")
                SqlStr.Append(",'").Append(Sql_Text(TmpHR_Djstr.Jsfs)).Append("'")
                SqlStr.Append(",'").Append(Sql_Text(TmpHR_Djstr.Bz)).Append("'")
                SqlStr.Append(",'").Append(Sql_Text(TmpHR_Djstr.Ywy)).Append("'")
                SqlStr.Append(",'").Append(Sql_Text(TmpHR_Djstr.Hykh)).Append("'")
                SqlStr.Append(",'").Append(Sql_Text(TmpHR_Djstr.Jqbh)).Append("'")
                SqlStr.Append(")")

                DsgDb.RunSql(SqlStr.ToString)
                '更新 到本地表结算方式相应的 金额

                DsgDb.RunSql("update [结算方式] set [金额]=[金额] + " & TmpHR_Djstr.je & " where [名称]='" & Sql_Text(TmpHR_Djstr.Jsfs) & "'")
            End While

            '全部都上传到主数据库则清空本地表
            SqlStr = New StringBuilder
            SqlStr.Append("delete * from 出入金记录")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
            End If
            ' The delete repeats the select's filter, so the rows read above are the ones removed.
            SouDB.RunSql(SqlStr.ToString)


            Return True

        Catch ex As Exception
            MessageBox.Show("上传数据库到服务器失败！" & vbCrLf & "表名:出入金记录" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
        End Try
    End Function
#End Region

#Region "     上传 零售记录"
    ''' <summary>
    ''' Sends local receipts: first each 零售总表 header, checked against the server for a duplicate
    ''' 单据编号, then the 零售明细表 lines of the selected headers, and finally deletes lines and headers
    ''' locally.
    ''' </summary>
    Private Function Table_Upload_lsjr(ByRef SouDB As MyDB, ByRef DsgDb As MyDB, ByVal Up_Time As System.DateTime, ByVal CurTableNum As Int32, ByRef FofflineSale_down As frmofflinesale_down) As Boolean
        Dim TmpsourceHR As OleDb.OleDbDataReader = Nothing, TmpInt_i As Int32 = 0, TmpCkHR As System.Data.OleDb.OleDbDataReader = Nothing
        Dim TmpDjstr As New _DJStruct_Lsd_ZB, TmpDjMXstr As New _DJStruct_Lsd_MX, TmpSqlStr As String

        Try
            '上传数据
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
            SqlStr = New StringBuilder
            SqlStr.Append("select count(*) as RecNum from 零售总表")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)

            TmpsourceHR.Read()

            ' With no headers in range the lines are not sent either, even if 零售明细表 still holds
            ' rows.
            If TmpsourceHR.Item("RecNum") = 0 Then
                Return True
            End If

            FofflineSale_down.Rec_Display_CurRow(CurTableNum)
            FofflineSale_down.Rec_Set_TotalRec(CurTableNum, TmpsourceHR.Item("RecNum"))
            Application.DoEvents()

            TmpDjstr = Nothing

            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()

            SqlStr = New StringBuilder
            SqlStr.Append("select * from 零售总表")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)

            TmpInt_i = 0
            While TmpsourceHR.Read()
                FofflineSale_down.Rec_Add_1(CurTableNum)

                TmpInt_i += 1
                If TmpInt_i / 10 = Int(TmpInt_i / 10) Then Application.DoEvents()

                TmpDjstr = Nothing

                TmpDjstr.djbh = TmpsourceHR.Item("单据编号")

                TmpDjstr.rq = TmpsourceHR.Item("日期")

                TmpDjstr.ck = TmpsourceHR.Item("仓库")

                TmpDjstr.Th = TmpsourceHR.Item("退货")

                TmpDjstr.hykh = TmpsourceHR.Item("会员卡号")

                TmpDjstr.jsfs = TmpsourceHR.Item("结算方式")

                TmpDjstr.ywy = TmpsourceHR.Item("业务员")

                TmpDjstr.gh = TmpsourceHR.Item("工号")

                TmpDjstr.StoreName = TmpsourceHR.Item("门店名称")

                TmpDjstr.Jqbh = TmpsourceHR.Item("机器编号")

                TmpDjstr.hjcbje = TmpsourceHR.Item("合计成本金额")

                TmpDjstr.hjmy = TmpsourceHR.Item("合计码洋")

                TmpDjstr.hjje = TmpsourceHR.Item("合计金额")

                TmpDjstr.hjyhje = TmpsourceHR.Item("合计优惠金额")

                TmpDjstr.hjsl = TmpsourceHR.Item("合计数量")

                TmpDjstr.hjspzl = TmpsourceHR.Item("合计商品种类")

                TmpDjstr.hjtcje = TmpsourceHR.Item("合计提成金额")

                TmpDjstr.khgf = TmpsourceHR.Item("客户给付")

                TmpDjstr.zlje = TmpsourceHR.Item("找零金额")

                TmpDjstr.ZL_Mode = TmpsourceHR.Item("找零方式")

                TmpDjstr.ZL_Hykh = TmpsourceHR.Item("找零卡号")

                TmpDjstr.djbz = TmpsourceHR.Item("单据备注")

                TmpDjstr.hjmlje = TmpsourceHR.Item("合计毛利金额")

                TmpDjstr.hjmll = TmpsourceHR.Item("合计毛利率")

                TmpDjstr.HY_QK_Flag = TmpsourceHR.Item("欠款")

                ' 打印 is read as a number and turned into a Boolean, so any nonzero value counts as
                ' printed.
                TmpDjstr.Prn_Flag = Convert.ToBoolean(OC_DbFiledVal_Ret_DecimalVal(TmpsourceHR("打印")))

                TmpDjstr.Prn_DateTime_Str = TmpsourceHR.Item("打印时间").ToString

                TmpSqlStr = "select  单据编号 from 零售总表 where 单据编号='" & Sql_Text(TmpDjstr.djbh) & "'"
                If Not IsNothing(TmpCkHR) Then TmpCkHR.Close()
                DsgDb.RunSql(TmpSqlStr.ToString, TmpCkHR)
                ' A number already on the server aborts the whole upload: the False return sends
                ' Upload_Data to its rollback, so no receipt of this run is kept.
                If TmpCkHR.HasRows Then
                    MessageBox.Show("零售单号:" & TmpDjstr.djbh & " 在服务器上已存在，请检查单据号是否重复了！")
                    Return False
                End If

                TmpSqlStr = "insert into [零售总表] ("
                TmpSqlStr = TmpSqlStr & "单据编号,日期,仓库,退货,会员卡号,结算方式,业务员, 工号, 门店名称,机器编号"
                TmpSqlStr = TmpSqlStr & ",合计码洋, 合计金额,合计优惠金额,合计数量,合计商品种类,合计成本金额,合计提成金额,客户给付,找零金额,本单积分,合计毛利金额,合计毛利率,单据备注,欠款,找零方式,找零卡号,打印,打印时间)"
                TmpSqlStr = TmpSqlStr & " values ("
                TmpSqlStr = TmpSqlStr & "'" & Sql_Text(TmpDjstr.djbh) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & TmpDjstr.rq.ToString(OC_format_DateTime) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.ck) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.Th) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.hykh) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.jsfs) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.ywy) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.gh) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.StoreName) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.Jqbh) & "'"

                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.hjmy
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.hjje
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.hjyhje
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.hjsl
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.hjspzl
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.hjcbje
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.hjtcje
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.khgf
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.zlje
                ' 本单积分 is always written as 0.
                TmpSqlStr = TmpSqlStr & "," & 0
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.hjmlje
                TmpSqlStr = TmpSqlStr & "," & TmpDjstr.hjmll
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.djbz) & "'"
                ' 欠款 and 打印 are written as 1 or 0.
                TmpSqlStr = TmpSqlStr & "," & IIf(TmpDjstr.HY_QK_Flag = False, 0, 1)
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.ZL_Mode) & "'"
                TmpSqlStr = TmpSqlStr & ",'" & Sql_Text(TmpDjstr.ZL_Hykh) & "'"
                TmpSqlStr = TmpSqlStr & "," & IIf(TmpDjstr.Prn_Flag = False, 0, 1)
                TmpSqlStr = TmpSqlStr & ",'" & TmpDjstr.Prn_DateTime_Str & "'"
                TmpSqlStr = TmpSqlStr & ")"

                DsgDb.RunSql(TmpSqlStr.ToString)

            End While

            '上传零售总表明细表
            TmpDjMXstr = Nothing
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()

            SqlStr = New StringBuilder
            SqlStr.Append("select * from 零售明细表")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where 单据编号 in (")
                SqlStr.Append(" select 单据编号 from 零售总表 where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
                SqlStr.Append(" ) ")
            End If
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)

            While TmpsourceHR.Read()
                TmpDjMXstr = Nothing

                TmpDjMXstr.djbh = TmpsourceHR.Item("单据编号")

                TmpDjMXstr.Bkid = TmpsourceHR.Item("bkid")

                TmpDjMXstr.sl = TmpsourceHR.Item("数量")

                TmpDjMXstr.dj = TmpsourceHR.Item("单价")

                TmpDjMXstr.zk = TmpsourceHR.Item("折扣")

                TmpDjMXstr.zkdj = TmpsourceHR.Item("折后单价")

                TmpDjMXstr.je = TmpsourceHR.Item("金额")

                TmpDjMXstr.lsmy = TmpsourceHR.Item("码洋")

                TmpDjMXstr.Hdname = TmpsourceHR.Item("活动名称")

                TmpDjMXstr.Hdtype = TmpsourceHR.Item("活动类型")

                TmpDjMXstr.cbdj = TmpsourceHR.Item("成本单价")

                TmpDjMXstr.cbje = TmpsourceHR.Item("成本金额")

                TmpDjMXstr.tcds = TmpsourceHR.Item("提成点数")

                TmpDjMXstr.tcje = TmpsourceHR.Item("提成金额")

                TmpDjMXstr.mlje = TmpsourceHR.Item("毛利金额")

                TmpDjMXstr.mll = TmpsourceHR.Item("毛利率")

                TmpDjMXstr.yhje = TmpsourceHR.Item("优惠金额")

                TmpDjMXstr.Already_Thsl = TmpsourceHR.Item("已退货数")

                ' SqlStr gets a plain string here, which works because the module field is
                ' declared without a type.
                SqlStr = "insert into [零售明细表] ("
                SqlStr = SqlStr & "单据编号,bkid, 数量, 单价, 折扣, 折后单价,金额,码洋 ,优惠金额,成本单价,成本金额,提成点数,提成金额,毛利金额,毛利率,活动名称,活动类型,已退货数)"
                SqlStr = SqlStr & " values ("
                SqlStr = SqlStr & "'" & Sql_Text(TmpDjMXstr.djbh) & "'"
                SqlStr = SqlStr & "," & TmpDjMXstr.Bkid
                SqlStr = SqlStr & "," & TmpDjMXstr.sl
                SqlStr = SqlStr & "," & TmpDjMXstr.dj
                SqlStr = SqlStr & "," & TmpDjMXstr.zk
                SqlStr = SqlStr & "," & TmpDjMXstr.zkdj
                SqlStr = SqlStr & "," & TmpDjMXstr.je
                SqlStr = SqlStr & "," & TmpDjMXstr.lsmy
                SqlStr = SqlStr & "," & TmpDjMXstr.yhje
                SqlStr = SqlStr & "," & TmpDjMXstr.cbdj
                SqlStr = SqlStr & "," & TmpDjMXstr.cbje
                SqlStr = SqlStr & "," & TmpDjMXstr.tcds
                SqlStr = SqlStr & "," & TmpDjMXstr.tcje
                SqlStr = SqlStr & "," & TmpDjMXstr.mlje
                SqlStr = SqlStr & "," & TmpDjMXstr.mll

                SqlStr = SqlStr & ",'" & Sql_Text(TmpDjMXstr.Hdname) & "'"
                SqlStr = SqlStr & ",'" & Sql_Text(TmpDjMXstr.Hdtype) & "'"

                SqlStr = SqlStr & "," & TmpDjMXstr.Already_Thsl
                SqlStr = SqlStr & ")"
                DsgDb.RunSql(SqlStr.ToString)
            End While

            '全部都上传到主数据库则清空本地表
            '零售明细表清空
            '零售总表清空
            SqlStr = New StringBuilder
            ' Lines are deleted before headers because their filter selects 单据编号 through 零售总表;
            ' deleting headers first would empty the subquery and leave the lines behind.
            SqlStr.Append("delete * from 零售明细表")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where 单据编号 in (")
                SqlStr.Append(" select 单据编号 from 零售总表 where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
                SqlStr.Append(" ) ")
            End If
            SouDB.RunSql(SqlStr.ToString)

            SqlStr = New StringBuilder
            SqlStr.Append("delete * from 零售总表")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append("  where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
            End If

            SouDB.RunSql(SqlStr.ToString)

            Return True

        Catch ex As Exception
            MessageBox.Show("上传数据库到服务器失败！" & vbCrLf & "表名:零售记录" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
            If Not IsNothing(TmpCkHR) Then TmpCkHR.Close()
        End Try
    End Function
#End Region

#Region "     上传 库存动态"
    ''' <summary>
    ''' Sends local stock movements: each 库存动态表 row is inserted on the server, its 数量 is added to
    ''' the server's book仓库 row for the same bkid and 仓库 and to bookinfo.数量, and the uploaded rows
    ''' are then deleted locally.
    ''' </summary>
    Private Function Table_Upload_Spkcdtb(ByRef SouDB As MyDB, ByRef DsgDb As MyDB, ByVal Up_Time As System.DateTime, ByVal CurTableNum As Int32, ByRef FofflineSale_down As frmofflinesale_down) As Boolean
        Dim TmpDjstr As New Class_SP, TmpSqlStr As String
        Dim TmpsourceHR As OleDb.OleDbDataReader = Nothing, TmpInt_i As Int32 = 0, TmpInt_Rows As Int32
        Try
            '上传数据
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
            SqlStr = New StringBuilder
            SqlStr.Append("select count(*) as RecNum from 库存动态表")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)
            TmpsourceHR.Read()

            If TmpsourceHR.Item("RecNum") = 0 Then
                Return True
            End If

            FofflineSale_down.Rec_Display_CurRow(CurTableNum)
            FofflineSale_down.Rec_Set_TotalRec(CurTableNum, TmpsourceHR.Item("RecNum"))
            Application.DoEvents()

            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()

            SqlStr = New StringBuilder
            SqlStr.Append("select * from 库存动态表")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)

            TmpInt_i = 0
            While TmpsourceHR.Read()
                FofflineSale_down.Rec_Add_1(CurTableNum)

                TmpInt_i += 1
                If TmpInt_i / 10 = Int(TmpInt_i / 10) Then Application.DoEvents()

                ' TmpDjstr is one Class_SP reused for every row; each pass overwrites all Kcdtb
                ' fields it uses.
                TmpDjstr.Kcdtb.djbh = TmpsourceHR.Item("单据编号")

                TmpDjstr.Kcdtb.dwbh = TmpsourceHR.Item("单位编号")

                TmpDjstr.Kcdtb.dwmc = TmpsourceHR.Item("单位名称")

                TmpDjstr.Kcdtb.rq = TmpsourceHR.Item("日期")

                TmpDjstr.Kcdtb.ywlx = TmpsourceHR.Item("业务")

                TmpDjstr.Kcdtb.ck = TmpsourceHR.Item("仓库")

                TmpDjstr.Kcdtb.Bkid = TmpsourceHR.Item("bkid")

                TmpDjstr.Kcdtb.sl = TmpsourceHR.Item("数量")

                TmpDjstr.Kcdtb.Dj = TmpsourceHR.Item("单价")

                TmpDjstr.Kcdtb.je = TmpsourceHR.Item("金额")

                TmpDjstr.Kcdtb.cbdj = TmpsourceHR.Item("成本单价")

                TmpDjstr.Kcdtb.cbje = TmpsourceHR.Item("成本金额")

                TmpDjstr.Kcdtb.gh = TmpsourceHR.Item("工号")

                TmpDjstr.Kcdtb.Ywy = TmpsourceHR.Item("业务员")

                TmpDjstr.Kcdtb.Tcje = TmpsourceHR.Item("提成金额")

                TmpDjstr.Kcdtb.StoreName = TmpsourceHR.Item("门店名称")

                TmpDjstr.Kcdtb.Jqbh = TmpsourceHR.Item("机器编号")

                TmpSqlStr = "insert into [库存动态表] (单据编号,单位编号,单位名称,日期,业务,仓库,bkid,数量,单价,金额,成本单价,成本金额,工号,业务员,提成金额,门店名称,机器编号)  " & _
                              " values ('" & Sql_Text(TmpDjstr.Kcdtb.djbh) & "'" & _
                              ",'" & Sql_Text(TmpDjstr.Kcdtb.dwbh) & "'" & _
                              ",'" & Sql_Text(TmpDjstr.Kcdtb.dwmc) & "'" & _
                              ",'" & TmpDjstr.Kcdtb.rq.ToString(OC_format_DateTime) & "'" & _
                              ",'" & Sql_Text(TmpDjstr.Kcdtb.ywlx) & "'" & _
                              ",'" & Sql_Text(TmpDjstr.Kcdtb.ck) & "'" & _
                              "," & TmpDjstr.Kcdtb.Bkid & _
                              "," & TmpDjstr.Kcdtb.sl & _
                              "," & TmpDjstr.Kcdtb.Dj & _
                              "," & TmpDjstr.Kcdtb.je & _
                              "," & TmpDjstr.Kcdtb.cbdj & _
                              "," & TmpDjstr.Kcdtb.cbje & _
                              ",'" & Sql_Text(TmpDjstr.Kcdtb.gh) & "'" & _
                              ",'" & Sql_Text(TmpDjstr.Kcdtb.Ywy) & "'" & _
                              "," & TmpDjstr.Kcdtb.Tcje & _
                              ",'" & Sql_Text(TmpDjstr.Kcdtb.StoreName) & "'" & _
                              ",'" & Sql_Text(TmpDjstr.Kcdtb.Jqbh) & "'" & _
                              ")"
                DsgDb.RunSql(TmpSqlStr.ToString)

                TmpSqlStr = "update [book仓库] set [数量]=[数量] + " & TmpDjstr.Kcdtb.sl & " where [bkid]=" & TmpDjstr.Kcdtb.Bkid & " and [仓库]='" & Sql_Text(TmpDjstr.Kcdtb.ck) & "'"
                ' TmpInt_Rows receives the affected row count; 0 means the goods has no row for
                ' that warehouse yet, so one is inserted with the moved quantity. Example: sl 3
                ' with an existing 10 gives 13; with no row a new one holds 3.
                DsgDb.RunSql(TmpSqlStr.ToString, TmpInt_Rows)
                If TmpInt_Rows < 1 Then
                    DsgDb.RunSql("insert into [book仓库] (bkid,仓库,数量) values (" & TmpDjstr.Kcdtb.Bkid & ",'" & Sql_Text(TmpDjstr.Kcdtb.ck) & "'," & TmpDjstr.Kcdtb.sl & ")")
                End If
                ' bookinfo.数量 is adjusted by the same amount for every movement.
                DsgDb.RunSql("update [bookinfo] set [数量]=[数量] + " & TmpDjstr.Kcdtb.sl & " where [bkid]=" & TmpDjstr.Kcdtb.Bkid)

            End While

            SqlStr = New StringBuilder
            SqlStr.Append("delete * from 库存动态表")
            If Not Up_Time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_Time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString)

            Return True

        Catch ex As Exception
            MessageBox.Show("上传数据库到服务器失败！" & vbCrLf & "表名:库存" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
        End Try
    End Function
#End Region

#Region "     上传  会员信息"
    ''' <summary>
    ''' Sends member data in two parts: 会员积分表 point records up to the cutoff, each inserted on the
    ''' server and added to 积分点数 there, then totals for every member found in the local 零售总表. The
    ''' totals part ignores the cutoff.
    ''' </summary>
    Private Function Table_Upload_Hy(ByRef SouDB As MyDB, ByRef DsgDb As MyDB, ByVal Up_time As System.DateTime, ByVal CurTableNum As Int32, ByRef FofflineSale_down As frmofflinesale_down) As Boolean
        Dim TmpsourceHR As OleDb.OleDbDataReader = Nothing
        Dim TmpSqlStr As String = "", TmpInt_i As Int32 = 0

        Try

            '上传数据
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
            SqlStr = New StringBuilder
            SqlStr.Append("select count(*) as RecNum from 会员积分表 ")
            If Not Up_time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)
            TmpsourceHR.Read()

            If TmpsourceHR.Item("RecNum") = 0 Then
                ' Without point records the method jumps straight to the totals, which still run.
                GoTo Hy_Totals
            End If

            FofflineSale_down.Rec_Display_CurRow(CurTableNum)
            FofflineSale_down.Rec_Set_TotalRec(CurTableNum, TmpsourceHR.Item("RecNum"))
            Application.DoEvents()

            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()

            SqlStr = New StringBuilder
            SqlStr.Append("select * from 会员积分表 ")
            If Not Up_time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString, TmpsourceHR)

            TmpInt_i = 0
            While TmpsourceHR.Read()
                FofflineSale_down.Rec_Add_1(CurTableNum)

                TmpInt_i += 1
                If TmpInt_i / 10 = Int(TmpInt_i / 10) Then Application.DoEvents()


                DsgDb.RunSql("insert into [会员积分表] (会员卡号,积分变化,日期,业务,门店名称,机器编号,备注) " & _
                             " values ('" & Sql_Text(TmpsourceHR.Item("会员卡号")) & "'," & TmpsourceHR.Item("积分变化") & ",'" & _
                             CDate(TmpsourceHR.Item("日期")).ToString(OC_format_DateTime) & "','" & Sql_Text(TmpsourceHR.Item("业务")) & "','" & Sql_Text(TmpsourceHR.Item("门店名称")) & "','" & Sql_Text(TmpsourceHR.Item("机器编号")) & "','" & Sql_Text(TmpsourceHR.Item("备注")) & "')")

                '更新会员积分
                DsgDb.RunSql("update 会员信息 set 积分点数=积分点数 + " & TmpsourceHR.Item("积分变化") & " where 会员卡号='" & Sql_Text(TmpsourceHR.Item("会员卡号")) & "'")
            End While

            SqlStr = New StringBuilder
            SqlStr.Append("delete * from 会员积分表")
            If Not Up_time = OC_Min_Date Then
                SqlStr.Append(" where [日期] between ###" & OC_Min_Date.ToString(OC_format_DateTime) & "### and ###" & Up_time.ToString(OC_format_DateTime) & "###")
            End If
            SouDB.RunSql(SqlStr.ToString)

Hy_Totals:
            '更新 消费累计金额 最新消费日期 最高消费金额

            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()

            ' Members are picked through the local 零售总表, so this must run before Table_Upload_lsjr
            ' empties that table.
            SouDB.RunSql("select * from 会员信息 where 会员卡号 in ( select 会员卡号 from 零售总表)  ", TmpsourceHR)

            While TmpsourceHR.Read()

                TmpSqlStr = "update 会员信息 set"
                ' The local counters hold only what was added since the last reset, so adding them
                ' and then zeroing them below moves each sale to the server once.
                TmpSqlStr = TmpSqlStr & " 消费累计金额=消费累计金额  + " & TmpsourceHR.Item("消费累计金额")
                TmpSqlStr = TmpSqlStr & " ,消费次数=消费次数 + " & TmpsourceHR.Item("消费次数")
                TmpSqlStr = TmpSqlStr & " where 会员卡号='" & Sql_Text(TmpsourceHR.Item("会员卡号")) & "'"

                DsgDb.RunSql(TmpSqlStr)


                TmpSqlStr = "update 会员信息 set"
                TmpSqlStr = TmpSqlStr & " 最高消费金额= " & TmpsourceHR.Item("最高消费金额")
                ' Server 最高消费金额 is replaced only when the local value is higher: server 80 and
                ' local 120 give 120, server 150 stays.
                TmpSqlStr = TmpSqlStr & " where 会员卡号='" & Sql_Text(TmpsourceHR.Item("会员卡号")) & "' and 最高消费金额<" & TmpsourceHR.Item("最高消费金额")

                DsgDb.RunSql(TmpSqlStr)


                TmpSqlStr = "update 会员信息 set"
                TmpSqlStr = TmpSqlStr & " 最新消费日期= '" & TmpsourceHR.Item("最新消费日期") & "'"
                '主机小于等于断网前已打印的最新消费日期行才更新,主机大于断网打印的最新销售水单的日期则不变
                TmpSqlStr = TmpSqlStr & " where 会员卡号='" & Sql_Text(TmpsourceHR.Item("会员卡号")) & "' and 最新消费日期<'" & TmpsourceHR.Item("最新消费日期") & "'"
                DsgDb.RunSql(TmpSqlStr)

            End While

            '最后才写  将累计金额  累计积分清零
            SouDB.RunSql("update 会员信息 set 消费累计金额=0,允许消费次数=允许消费次数-消费次数 ")
            ' These resets touch every local member, and as in Down_Info 允许消费次数 is reduced by 消费次数
            ' before 消费次数 is zeroed.
            SouDB.RunSql("update 会员信息  set 消费次数=0")

            Return True
        Catch ex As Exception
            MessageBox.Show("上传数据库到服务器失败！" & vbCrLf & "表名:会员信息与积分" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(TmpsourceHR) Then TmpsourceHR.Close()
        End Try

    End Function
#End Region

#Region "检查是否要更新资料(是否是新的一天)"
    Public Function Check_Down_Flag() As Boolean
        Select Case LOC_Int_OffLineSale_Down_frequency
            Case 0      '更新间隔退出为 0 不自动更新
                Return False
            Case 2
                '更新间隔退出为 2 每天更新一次
                Dim TmpStr As String
                ' The stored date is compared as text with today in yyyy-MM-dd; a missing or
                ' different value asks for a download.
                TmpStr = Read_gsxx_simp_para("下载断网资料的日期")
                If TmpStr = Today.ToString("yyyy-MM-dd") Then
                    Return False
                Else
                    Return True
                End If
            Case Else      '更新间隔退出为 1 每进入一次断网功能则更新一次
                Return True
        End Select

    End Function
#End Region

#Region "   标记下载时间为当前时间   "
    Public Function Set_OffLineSale_Down_Date() As Boolean
        Try
            ' Persists today's date so that Check_Down_Flag with frequency 2 skips downloads for
            ' the rest of the day; an error returns False with no message.
            LOC_Str_Offline_Down_Date = Today.ToString("yyyy-MM-dd")
            write_gsxx_simp_para("下载断网资料的日期", LOC_Str_Offline_Down_Date)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Replaces the local database with an empty template: after confirmation, the existing local
    ''' MDB is renamed to a timestamped .bak in the startup folder and Main_Mdb_EMP_Filename is
    ''' copied in under the main file name.
    ''' </summary>
    Public Function 暂不用_First_Open_OfflineSale_Mdb_Clear() As Boolean
        Try
            '对本地的测试库 清空连接
            '弹出窗口提示 断网销售启用后 原来的数据库将被清空，是否确认
            If MessageBox.Show("启用断网模式后，本机电脑上的数据将被清空并从服务器上下载资料，您确认要启用断网模式吗？", "确认", MessageBoxButtons.YesNo) = DialogResult.No Then
                Return False
            End If

            If System.IO.File.Exists(Application.StartupPath & "\" & Main_Mdb_Filename) Then
                ' The yyyy_MM_dd_HH_mm_ss timestamp gives each backup its own name unless two runs
                ' fall in the same second.
                System.IO.File.Move(Application.StartupPath & "\" & Main_Mdb_Filename, Application.StartupPath & "\" & "启用断网前备份_" & Now.ToString("yyyy_MM_dd_HH_mm_ss") & ".bak")
            End If

            If System.IO.File.Exists(Application.StartupPath & "\" & Main_Mdb_EMP_Filename) = False Then
                MessageBox.Show("软件路径下缺少文件:" & Main_Mdb_EMP_Filename & "，不能启用断网模式！" & vbCrLf & vbCrLf & _
                                "解决:您可以从更新包里找到这个文件")
                Return False
            End If

            System.IO.File.Copy(Application.StartupPath & "\" & Main_Mdb_EMP_Filename, Application.StartupPath & "\" & Main_Mdb_Filename)


            Return True
        Catch ex As Exception
            MessageBox.Show("启用断网模式前要先清空本机的数据，清空操作失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

End Module
End Namespace
