' Copies member records out to, and back in from, standalone Access .mdb files. Export copies an
' empty template mdb from the program folder to a timestamped file. For each card number it then
' loads the member with HY_Read and writes it with HY_Add_To_Out, which builds its insert from the
' shared Hyxx record, so the two calls must stay paired in that order. Import lets the user pick
' an mdb, fills the class-level array Hyxx_From_In_Struct with one entry per member row, and
' returns the distinct categories through a ByRef array. Card balance, unpaid debt and points are
' reset to zero on both sides rather than carried over.
Option Compare Text
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyRunTimes

Partial Public Class Class_hy





    ''' <summary>
    ''' Returns -1 when the user cancels at any prompt or the template file is missing, 0 when an
    ''' exception is caught, and otherwise the number of members written. The function name itself
    ''' is the counter, starting at 0.
    ''' </summary>
    Public Function 导出会员到MDB(ByVal hykh() As String, ByVal Prompt_flag As Boolean) As Integer


        ' Answering No here leaves no file behind, because nothing has been copied yet.
        If System.Windows.Forms.MessageBox.Show("您现在确认要把这些会员导出生成mdb文件吗？" + vbCrLf + "复制生成的mdb文件，可以导入回到大洋软件里" + vbCrLf + "导入方法:软件窗口的【会员信息】-按钮【工具】-【导入】-【从mdb文件导入】", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
            Return -1
        End If


        ' The timestamp down to the second gives each export its own file. For example, an export
        ' at 14:05:09 on a given day produces 导出会员信息_yyyyMMdd140509.mdb in the output folder.
        Dim CncopyDBName As String = Mdl_公共子程序.Get_Output_Path() & "\导出会员信息_" & Now.ToString("yyyyMMddHHmmss") & ".mdb"


        Dim readerHydb As OleDbDataReader = Nothing
        Dim readerCncopy As OleDbDataReader = Nothing
        Dim CncopyDB As New MyDB

        Dim OC_Class_SPs As New Class_SP '定义商品


        Dim i As Integer


        Try


            ' The template mdb holds the empty tables the inserts expect. Copying it with
            ' overwrite set to True replaces any file of the same name instead of failing.
            If Not System.IO.File.Exists(Application.StartupPath & "\" & Mdl_全局常量.Main_Mdb_EMP_Filename) Then
                MessageBox.Show("在软件路径 " & Application.StartupPath & " 里缺少 " & Mdl_全局常量.Main_Mdb_EMP_Filename & " 文件！")
                Return -1
            Else
                System.IO.File.Copy(Application.StartupPath & "\" & Mdl_全局常量.Main_Mdb_EMP_Filename, CncopyDBName, True)

            End If

            '打开导出的mdb文件
            CncopyDB.OpenDb("access", CncopyDBName, "admin", Mdl_加密.Mdb_Pass, "")


            ' Empty card numbers are skipped silently and are not counted as failures.
            For i = 0 To hykh.GetUpperBound(0)

                If hykh(i) = "" Then Continue For

                ' A member that cannot be read or cannot be written only ends the whole export if
                ' the user answers No. Answering Yes moves on to the next card with the counter
                ' unchanged.
                If Not HY_Read(hykh(i), True) Then
                    If System.Windows.Forms.MessageBox.Show("不能找到会员:" & hykh(i) & " ，您要继续导出吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                        Return -1
                    End If

                ElseIf Not HY_Add_To_Out(CncopyDB) Then


                    ' HY_Add_To_Out has already shown its own error box by this point, so the user
                    ' sees two prompts for one failed row.
                    If System.Windows.Forms.MessageBox.Show("会员:" & hykh(i) & " 导出失改，您要继续导出吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                        Return -1
                    End If

                Else
                    导出会员到MDB += 1 '导出计数器加1


                End If



            Next


            ' With Prompt_flag False the caller gets only the count, for callers that show their
            ' own summary.
            If Prompt_flag Then
                If 导出会员到MDB > 0 Then
                    System.Windows.Forms.MessageBox.Show("导出成功，共导出了 " & 导出会员到MDB.ToString & " 个会员!" & vbCrLf & "导出文件:" & CncopyDBName)
                Else
                    System.Windows.Forms.MessageBox.Show("导出失败,没有商品被导出！")
                End If

            End If



            Return 导出会员到MDB

        Catch ex As Exception

            ' Rows inserted before the exception stay in the exported file, yet the return value
            ' is 0, not the partial count.
            System.Windows.Forms.MessageBox.Show("导出会员信息有误！" & vbCrLf & ex.Message)


            Return 0
        Finally
            ' Cleanup runs on every exit path, including the early Return -1 branches, so the
            ' opened export database is always closed.
            If Not IsNothing(readerHydb) Then '关闭集合


                readerHydb.Close()
                readerHydb = Nothing '清空结果集
            End If

            If Not IsNothing(readerCncopy) Then '关闭集合


                readerCncopy.Close()
                readerCncopy = Nothing '清空结果集
            End If


            CncopyDB.Close()

            CncopyDB = Nothing


        End Try
    End Function


    ''' <summary>
    ''' Builds one INSERT from the shared Hyxx record, which the caller must have loaded just
    ''' before. Returns False if Check_info rejects the record or the SQL throws.
    ''' </summary>
    Private Function HY_Add_To_Out(ByRef CncopyDB As MyDB) As Boolean

        If Not Check_info() Then
            Return False
        End If


        Try
            '会员类别表里不存在时，增加
            SqlStr = "insert into 会员类别 (类别名称,折扣) values ('" & Replace(Hyxx.Lb, "'", "''") & "',1)"
            ' The category row is inserted first with discount 1, so the exported file carries the
            ' member's category along with the member.
            CncopyDB.RunSql(SqlStr)


            ' The column list and the value list below must stay in the same order and the same
            ' count. Adding a field means adding it to both at matching positions.
            SqlStr = "insert into [会员信息] (会员卡号,姓名,拼音字母,证件号,联系电话,手机,email,微信会员,微信openid,微信session_key,fwh_openid,门店名称,qq,出生日期,出生日期年"
            SqlStr = SqlStr & ",出生日期月,出生日期日,联系地址,备注,会员类别,卡内余额,零售未付欠款,允许透支消费上限"
            SqlStr = SqlStr & ",卡密码,不享受优惠,折扣,建卡日期,最后变更日期,最新消费日期,消费累计金额,最高消费金额,设有消费次数"

            SqlStr = SqlStr & ",允许消费次数,消费次数"
            SqlStr = SqlStr & ",积分点数,零售结算限制支付,零售结算限制支付百分比 ,设有消费时间,起始消费时间,终止消费时间,停用,限购商品,消费验证方式,推荐人,学校,年级,班级,日期类型,累计积分"
            SqlStr = SqlStr & ") Values ("
            ' Each text value has its single quotes doubled, so a name such as O'Neil becomes
            ' 'O''Neil' inside the SQL literal.
            SqlStr = SqlStr & "'" & Replace(Hyxx.Hykh, "'", "''") & "'" '会员卡号
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Xm, "'", "''") & "'" '姓名
            SqlStr = SqlStr & ",'" & Replace(Mdl_公共子程序.Get_Py(Hyxx.Xm), "'", "''") & "'" '拼音字母
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Zjh, "'", "''") & "'" '证件号
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Dh, "'", "''") & "'" '联系电话
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Sj, "'", "''") & "'" '手机
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Email, "'", "''") & "'" 'email
            SqlStr = SqlStr & ",'" & Replace(Hyxx.wxhy, "'", "''") & "'" '微信会员
            SqlStr = SqlStr & ",'" & Replace(Hyxx.wxopenid, "'", "''") & "'" '微信openid 
            SqlStr = SqlStr & ",'" & Replace(Hyxx.wxsession_key, "'", "''") & "'" '微信session_key
            SqlStr = SqlStr & ",'" & Replace(Hyxx.fwh_openid, "'", "''") & "'" '服务号openid
            SqlStr = SqlStr & ",'" & Replace(Hyxx.StoreName, "'", "''") & "'" '门店名称
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Qq, "'", "''") & "'" 'qq
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Sr_Disp, "'", "''") & "'" '出生日期

            ' Numeric and Boolean fields are concatenated without quotes, so they go into the SQL
            ' as their default string form.
            SqlStr = SqlStr & "," & Hyxx.Sr_Year '出生日期年
            SqlStr = SqlStr & "," & Hyxx.Sr_Month '出生日期月
            SqlStr = SqlStr & "," & Hyxx.Sr_Day '出生日期日

            SqlStr = SqlStr & ",'" & Replace(Hyxx.Dz, "'", "''") & "'" '联系地址
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Bz, "'", "''") & "'" '备注
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Lb, "'", "''") & "'" '会员类别


            ' Balance and unpaid debt are written as 0, so money on the card does not travel with
            ' the exported member.
            SqlStr = SqlStr & "," & 0 '卡内余额
            SqlStr = SqlStr & "," & 0 '零售未付欠款
            SqlStr = SqlStr & "," & Hyxx.JE_Allow_TzXf_Sx '允许透支消费上限

            SqlStr = SqlStr & ",'" & Replace(Hyxx.Pass, "'", "''") & "'" '密码
            SqlStr = SqlStr & "," & Hyxx.Noyh_Flag '不享受优惠
            SqlStr = SqlStr & "," & Hyxx.Zk '折扣
            ' Both the creation and last-change dates are set to OC_Min_Date rather than the
            ' member's own dates. The latest-sale date is written as an empty string.
            SqlStr = SqlStr & ",'" & OC_Min_Date.ToString(OC_format_DateTime) & "'" '建卡日期
            SqlStr = SqlStr & ",'" & OC_Min_Date.ToString(OC_format_DateTime) & "'" '最后变更日期
            SqlStr = SqlStr & ",''" '最新消费日期

            SqlStr = SqlStr & "," & 0 '消费累计金额
            SqlStr = SqlStr & "," & 0 '最高消费金额
            SqlStr = SqlStr & "," & Hyxx.Xfcs_Flag '设有消费次数
            SqlStr = SqlStr & "," & Hyxx.Xfcs '允许消费次数
            SqlStr = SqlStr & "," & 0 '消费次数


            ' Points, used count and the totals are zeroed. The payment-limit percentage is set to
            ' 100, while the accumulated points field below still carries Hyxx.Ljjf.
            SqlStr = SqlStr & "," & 0 '积分点数
            SqlStr = SqlStr & "," & 0 '零售结算限制支付
            SqlStr = SqlStr & "," & 100 '零售结算限制支付百分比
            SqlStr = SqlStr & "," & Hyxx.Xfsj_Flag '设有消费时间
            SqlStr = SqlStr & ",'" & Hyxx.Xfsj_Start.ToString(OC_format_DateTime) & "'" '起始消费时间
            SqlStr = SqlStr & ",'" & Hyxx.Xfsj_End.ToString(OC_format_DateTime) & "'" '终止消费时间
            SqlStr = SqlStr & "," & 0 '停用
            SqlStr = SqlStr & "," & 0 '限购
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Pass_Check_Mode, "'", "''") & "'" '消费验证方式
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Tjr, "'", "''") & "'" '推荐人
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Xx, "'", "''") & "'" '学校
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Nj, "'", "''") & "'" '年级
            SqlStr = SqlStr & ",'" & Replace(Hyxx.Bj, "'", "''") & "'" '班级
            SqlStr = SqlStr & ",'" & Replace(Hyxx.rqlx, "'", "''") & "'" '日期类型
            SqlStr = SqlStr & "," & Hyxx.Ljjf '累计积分


            SqlStr = SqlStr & ")"

            ' Any error from the insert, such as a missing column in an older template, is caught
            ' here. It becomes a False return after a critical message.
            CncopyDB.RunSql(SqlStr.ToString)
            Return True '增加成功
        Catch ex As Exception
            MsgBox("增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False '失败
        End Try


    End Function


    ''' <summary>
    ''' Returns -1 on cancel, on an empty member table or on any error. Otherwise it returns the
    ''' number of rows loaded into Hyxx_From_In_Struct, whose upper bound is that number minus one.
    ''' </summary>
    Private Function 导入mdb_读取会员信息与类别(ByRef HYLB() As String) As Integer


        Dim mydlg As New FrmFrom_Select_file("") '浏览文件

        mydlg.Find_File_Type = "Mdb文件|*.mdb"
        mydlg.LBmain.Text = "选择要导入的Mdb文件"
        mydlg.Lbfiletype.Text = "MDB文件:"
        mydlg.Text = mydlg.LBmain.Text

        Dim lb_ptr As Integer '读到的会员类别序号

        ' Cancelling returns before any database is opened, so the Finally block below is not
        ' involved.
        If mydlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Return -1
        End If


        Dim Path_hy_name As String = mydlg.TxtPath_Filename.Text '会员信息的mdb文件


        ' Starting at -1 lets the first row land at index 0, so the count returned at the end is
        ' hy_ptr + 1.
        Dim hy_ptr As Integer = -1 '从mdb文件里读到的会员数量


        Dim reader_hy As OleDbDataReader = Nothing


        Dim Hydb As New MyDB

        Try


            '打开要导入的mdb文件
            Hydb.OpenDb("access", Path_hy_name, "admin", Mdl_加密.Mdb_Pass, "")


            ' The same password as the export is used, so only files written by this program's
            ' export, or with the same password, can be opened.
            Hydb.RunSql("select * from [会员信息] ", reader_hy) '读出会员列表


            ' Exit Function inside Try still runs the Finally block, so the reader and database
            ' are closed on this path too.
            If Not reader_hy.HasRows Then
                导入mdb_读取会员信息与类别 = -1
                Exit Function
            End If

            While reader_hy.Read()

                hy_ptr = hy_ptr + 1


                ' The array grows by one element per row while keeping earlier entries. HY_Init
                ' then resets the new slot before its fields are filled.
                ReDim Preserve Hyxx_From_In_Struct(hy_ptr)


                HY_Init(Hyxx_From_In_Struct(hy_ptr))


                Hyxx_From_In_Struct(hy_ptr).Hykh = OC_DbFiledVal_Ret_StrVal(reader_hy("会员卡号"))
                Hyxx_From_In_Struct(hy_ptr).Xm = OC_DbFiledVal_Ret_StrVal(reader_hy("姓名"))
                Hyxx_From_In_Struct(hy_ptr).Xm_Py = OC_DbFiledVal_Ret_StrVal(reader_hy("拼音字母"))
                Hyxx_From_In_Struct(hy_ptr).Zjh = OC_DbFiledVal_Ret_StrVal(reader_hy("证件号"))
                Hyxx_From_In_Struct(hy_ptr).Dh = OC_DbFiledVal_Ret_StrVal(reader_hy("联系电话"))
                Hyxx_From_In_Struct(hy_ptr).Sj = OC_DbFiledVal_Ret_StrVal(reader_hy("手机"))
                Hyxx_From_In_Struct(hy_ptr).Email = OC_DbFiledVal_Ret_StrVal(reader_hy("email"))
                Hyxx_From_In_Struct(hy_ptr).wxhy = OC_DbFiledVal_Ret_StrVal(reader_hy("微信会员"))
                Hyxx_From_In_Struct(hy_ptr).wxopenid = OC_DbFiledVal_Ret_StrVal(reader_hy("微信openid"))
                Hyxx_From_In_Struct(hy_ptr).wxsession_key = OC_DbFiledVal_Ret_StrVal(reader_hy("微信session_key"))
                Hyxx_From_In_Struct(hy_ptr).fwh_openid = OC_DbFiledVal_Ret_StrVal(reader_hy("fwh_openid"))
                ' The store name from the file is ignored, and every imported member is assigned
                ' to all stores.
                Hyxx_From_In_Struct(hy_ptr).StoreName = "所有门店"
                Hyxx_From_In_Struct(hy_ptr).Qq = OC_DbFiledVal_Ret_StrVal(reader_hy("qq"))
                Hyxx_From_In_Struct(hy_ptr).Sr_Disp = OC_DbFiledVal_Ret_StrVal(reader_hy("出生日期"))


                Hyxx_From_In_Struct(hy_ptr).Sr_Year = OC_DbFiledVal_Ret_IntegetVal(reader_hy("出生日期年"))


                Hyxx_From_In_Struct(hy_ptr).Sr_Month = OC_DbFiledVal_Ret_IntegetVal(reader_hy("出生日期月"))

                Hyxx_From_In_Struct(hy_ptr).Sr_Day = OC_DbFiledVal_Ret_IntegetVal(reader_hy("出生日期日"))


                ' A zero or out-of-range birth date part is replaced so that Sr_Disp forms a valid
                ' date. For example, stored values 0, 0, 0 become 1900, 1, 1 and display as
                ' 1900-01-01.
                If Hyxx_From_In_Struct(hy_ptr).Sr_Year = 0 Then
                    Hyxx_From_In_Struct(hy_ptr).Sr_Year = 1900  '年月日为零时改成一个空的日期，如为零，显示时会是极小值,最小值不能与空字符串互相赋值
                End If

                If Hyxx_From_In_Struct(hy_ptr).Sr_Month < 1 Or Hyxx_From_In_Struct(hy_ptr).Sr_Month > 12 Then
                    Hyxx_From_In_Struct(hy_ptr).Sr_Month = 1  '年月日为零时改成一个空的日期，如为零，显示时会是极小值,最小值不能与空字符串互相赋值
                End If

                If Hyxx_From_In_Struct(hy_ptr).Sr_Day < 1 Or Hyxx_From_In_Struct(hy_ptr).Sr_Day > 31 Then
                    Hyxx_From_In_Struct(hy_ptr).Sr_Day = 1  '年月日为零时改成一个空的日期，如为零，显示时会是极小值,最小值不能与空字符串互相赋值
                End If

                ' Sr_Disp is rebuilt from the normalised parts, overwriting the text read from the
                ' 出生日期 column.
                Hyxx_From_In_Struct(hy_ptr).Sr_Disp = Hyxx_From_In_Struct(hy_ptr).Sr_Year.ToString("0000") & "-" & Hyxx_From_In_Struct(hy_ptr).Sr_Month.ToString("00") & "-" & Hyxx_From_In_Struct(hy_ptr).Sr_Day.ToString("00")

                Hyxx_From_In_Struct(hy_ptr).Dz = OC_DbFiledVal_Ret_StrVal(reader_hy("联系地址"))
                Hyxx_From_In_Struct(hy_ptr).Bz = OC_DbFiledVal_Ret_StrVal(reader_hy("备注"))
                Hyxx_From_In_Struct(hy_ptr).Lb = OC_DbFiledVal_Ret_StrVal(reader_hy("会员类别"))
                ' Balance, unpaid debt, points and accumulated points are forced to 0, and the
                ' stop and purchase-limit flags to False, whatever the file holds.
                Hyxx_From_In_Struct(hy_ptr).Knye = 0
                Hyxx_From_In_Struct(hy_ptr).JE_LsWfQk = 0

                Hyxx_From_In_Struct(hy_ptr).JE_Allow_TzXf_Sx = OC_DbFiledVal_Ret_DecimalVal(reader_hy("允许透支消费上限"))

                Hyxx_From_In_Struct(hy_ptr).Pass = OC_DbFiledVal_Ret_StrVal(reader_hy("卡密码"))

                Hyxx_From_In_Struct(hy_ptr).Noyh_Flag = OC_DbFiledVal_Ret_BooleanVal(reader_hy("不享受优惠"))
                Hyxx_From_In_Struct(hy_ptr).Zk = OC_DbFiledVal_Ret_DecimalVal(reader_hy("折扣"))

                ' CDate throws on an empty or unparsable string. That sends the whole import to
                ' the Catch block with -1, leaving the entries already added in
                ' Hyxx_From_In_Struct.
                Hyxx_From_In_Struct(hy_ptr).Creat_Rq = CDate(OC_DbFiledVal_Ret_StrVal(reader_hy("建卡日期")))

                Hyxx_From_In_Struct(hy_ptr).Chg_Rq = CDate(OC_DbFiledVal_Ret_StrVal(reader_hy("最后变更日期")))
                Hyxx_From_In_Struct(hy_ptr).NewSale_Rq = OC_DbFiledVal_Ret_StrVal(reader_hy("最新消费日期"))
                Hyxx_From_In_Struct(hy_ptr).SaleTotalJe = OC_DbFiledVal_Ret_DecimalVal(reader_hy("消费累计金额"))
                Hyxx_From_In_Struct(hy_ptr).MaxJe = OC_DbFiledVal_Ret_DecimalVal(reader_hy("最高消费金额"))
                Hyxx_From_In_Struct(hy_ptr).Xfcs_Flag = OC_DbFiledVal_Ret_BooleanVal(reader_hy("设有消费次数"))

                Hyxx_From_In_Struct(hy_ptr).Xfcs = OC_DbFiledVal_Ret_IntegetVal(reader_hy("允许消费次数"))

                Hyxx_From_In_Struct(hy_ptr).Xfcs_AlreadyUse = OC_DbFiledVal_Ret_IntegetVal(reader_hy("消费次数"))


                Hyxx_From_In_Struct(hy_ptr).Jfds = 0
                Hyxx_From_In_Struct(hy_ptr).Lsjs_xzzf_flag = OC_DbFiledVal_Ret_BooleanVal(reader_hy("零售结算限制支付"))
                Hyxx_From_In_Struct(hy_ptr).Lsjs_xzzf_bfb = OC_DbFiledVal_Ret_DecimalVal(reader_hy("零售结算限制支付百分比"))
                Hyxx_From_In_Struct(hy_ptr).Xfsj_Flag = OC_DbFiledVal_Ret_BooleanVal(reader_hy("设有消费时间"))
                Hyxx_From_In_Struct(hy_ptr).Xfsj_Start = CDate(OC_DbFiledVal_Ret_StrVal(reader_hy("起始消费时间")))
                Hyxx_From_In_Struct(hy_ptr).Xfsj_End = CDate(OC_DbFiledVal_Ret_StrVal(reader_hy("终止消费时间")))
                Hyxx_From_In_Struct(hy_ptr).Stop_Flag = False
                Hyxx_From_In_Struct(hy_ptr).Xgsp_Flag = False
                Hyxx_From_In_Struct(hy_ptr).Tjr = OC_DbFiledVal_Ret_StrVal(reader_hy("推荐人"))
                Hyxx_From_In_Struct(hy_ptr).Xx = OC_DbFiledVal_Ret_StrVal(reader_hy("学校"))
                Hyxx_From_In_Struct(hy_ptr).Nj = OC_DbFiledVal_Ret_StrVal(reader_hy("年级"))
                Hyxx_From_In_Struct(hy_ptr).Bj = OC_DbFiledVal_Ret_StrVal(reader_hy("班级"))
                Hyxx_From_In_Struct(hy_ptr).rqlx = OC_DbFiledVal_Ret_StrVal(reader_hy("日期类型"))
                Hyxx_From_In_Struct(hy_ptr).Ljjf = 0
                ' Any date type other than 农历, including an empty one, is stored as 阳历. Under
                ' Option Compare Text this comparison ignores case.
                If Hyxx_From_In_Struct(hy_ptr).rqlx <> "农历" Then
                    Hyxx_From_In_Struct(hy_ptr).rqlx = "阳历"
                End If

            End While

            lb_ptr = -1

            ' HYLB starts as one empty slot. If the distinct query returns rows, the loop
            ' overwrites it starting again at index 0.
            ReDim HYLB(0)

            ' The first reader is closed before the same variable receives the category query's
            ' reader, so it is not left open on the connection.
            If Not IsNothing(reader_hy) Then '关闭集合


                reader_hy.Close()
                reader_hy = Nothing '清空结果集
            End If


            Hydb.RunSql("select distinct 会员类别 from [会员信息] ", reader_hy) '读出会员类别


            ' When there are no categories the caller receives Nothing rather than an empty array,
            ' and must check for it.
            If Not reader_hy.HasRows Then
                HYLB = Nothing
            End If

            ' Each distinct category from the file takes the next slot, so HYLB ends with exactly
            ' one entry per distinct value.
            While reader_hy.Read()


                lb_ptr += 1

                ReDim Preserve HYLB(lb_ptr)

                HYLB(lb_ptr) = OC_DbFiledVal_Ret_StrVal(reader_hy("会员类别"))

            End While


            导入mdb_读取会员信息与类别 = hy_ptr + 1


        Catch ex As Exception
            ' Errors from opening the file, a missing column or a bad date all come here. They
            ' report -1 even if some rows were already loaded.
            MsgBox("读取导入mdb文件的会员信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

            导入mdb_读取会员信息与类别 = -1

        Finally
            ' Runs after success, failure and the early exit alike, closing whichever reader is
            ' still open and then the database.
            If Not IsNothing(reader_hy) Then '关闭集合


                reader_hy.Close()
                reader_hy = Nothing '清空结果集
            End If

            Hydb.Close()

            Hydb = Nothing

        End Try


    End Function

End Class
