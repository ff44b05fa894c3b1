' Imports members from a spreadsheet, or through an MDB reader, into the member tables. The Excel
' reader stages one record per row in the shared array Hyxx_From_In_Struct. It also fills the
' caller's category array KHLB. 从文件导入会员 resets both arrays, runs a reader, asks the user to
' confirm, and then adds each staged member whose card number is not already present. Points and
' card balance are not stored with the new member; they are posted afterwards through the points
' and recharge routines. Any category names not already known are then inserted, and the category
' list is reloaded. Option Compare Text makes the string = and Select Case comparisons here
' case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports System.Data.OleDb
Partial Public Class Class_hy

    ''' <summary>
    ''' Lets the user pick an Excel file and stages its rows in Hyxx_From_In_Struct from index 0.
    ''' Returns -1 on cancel, on an empty sheet or on any exception. Returns 0 if the reader gives
    ''' Nothing. Otherwise it returns the number of rows kept. The caller treats any result &lt;= 0
    ''' as failure.
    ''' </summary>
    Private Function 导入excel_读取会员信息与类别(ByRef KHLB() As String) As Integer
        '******************************
        '功能：导入excel_读取会员信息与类别
        '
        '从一个指定的Excel文件中读取会员信息
        '
        '******************************

        Dim FrmDlg As New FrmFrom_Select_file("")
        Dim Path_filename As String
        Dim Errmsg As String
        Dim SuccessFlag As Boolean
        Dim Hy_index As Integer
        Dim Hyxx_Dt As DataTable

        ' Used as the year counter while lifting early birth dates.
        Dim re As Integer
        Dim KHLBCount As Integer
        ' Presence flags for optional columns only. Required columns are read with Item(name)
        ' directly, so a missing one throws, lands in the Catch and makes the result -1.
        Dim 累计积分_IndexOf_xls_colname As Boolean
        Dim 卡内余额_IndexOf_xls_colname As Boolean
        Dim 消费累计金额_IndexOf_xls_colname As Boolean
        Dim 推荐人卡号_IndexOf_xls_colname As Boolean
        Dim 学校_IndexOf_xls_colname As Boolean
        Dim 年级_IndexOf_xls_colname As Boolean
        Dim 班级_IndexOf_xls_colname As Boolean
        Dim 日期类型_IndexOf_xls_colname As Boolean

        Dim Hyrowvalue As DataRow

        FrmDlg.Find_File_Type = "Excel文件|*.xls;*.xlsx"
        FrmDlg.LBmain.Text = "选择要导入的Excel文件"
        FrmDlg.Lbfiletype.Text = "Excel文件:"
        FrmDlg.Text = FrmDlg.LBmain.Text
        ' Pre-fills the dialog with the sample format file, so the user starts from a file in the
        ' expected layout.
        FrmDlg.Look_Find_PathFilename = Con_会员信息格式范例文件

        If FrmDlg.ShowDialog <> Windows.Forms.DialogResult.OK Then
            导入excel_读取会员信息与类别 = -1
            Exit Function
        End If
        Path_filename = FrmDlg.TxtPath_Filename.Text

        Errmsg = ""
        SuccessFlag = False
        Hy_index = -1
        Try
            Hyxx_Dt = New DataTable
            Hyxx_Dt = ExcelProc.Mdl_npoi.ReadExcelToDatatable(Path_filename)

            ' A Nothing result returns 0 and an empty table returns -1, and the caller rejects
            ' both.
            If Hyxx_Dt Is Nothing Then
                导入excel_读取会员信息与类别 = 0
                Exit Function
            End If

            If Hyxx_Dt.Rows.Count = 0 Then
                导入excel_读取会员信息与类别 = -1
                Exit Function
            End If

            ' Starts at -1 so that the first new category is written to KHLB(0), the slot the
            ' caller's ReDim KHLB(0) left empty.
            KHLBCount = -1
            卡内余额_IndexOf_xls_colname = False
            消费累计金额_IndexOf_xls_colname = False
            推荐人卡号_IndexOf_xls_colname = False
            学校_IndexOf_xls_colname = False
            年级_IndexOf_xls_colname = False
            班级_IndexOf_xls_colname = False
            日期类型_IndexOf_xls_colname = False

            If Check_Dt_ColName_Exist_Flag(Hyxx_Dt, "卡内余额") = True Then
                卡内余额_IndexOf_xls_colname = True
            End If

            If Check_Dt_ColName_Exist_Flag(Hyxx_Dt, "消费累计金额") = True Then
                消费累计金额_IndexOf_xls_colname = True
            End If

            If Check_Dt_ColName_Exist_Flag(Hyxx_Dt, "推荐人卡号") = True Then
                推荐人卡号_IndexOf_xls_colname = True
            End If
            If Check_Dt_ColName_Exist_Flag(Hyxx_Dt, "学校") = True Then
                学校_IndexOf_xls_colname = True
            End If
            If Check_Dt_ColName_Exist_Flag(Hyxx_Dt, "年级") = True Then
                年级_IndexOf_xls_colname = True
            End If
            If Check_Dt_ColName_Exist_Flag(Hyxx_Dt, "班级") = True Then
                班级_IndexOf_xls_colname = True
            End If
            If Check_Dt_ColName_Exist_Flag(Hyxx_Dt, "日期类型") = True Then
                日期类型_IndexOf_xls_colname = True
            End If

            累计积分_IndexOf_xls_colname = False
            If Check_Dt_ColName_Exist_Flag(Hyxx_Dt, "累计积分") = True Then
                累计积分_IndexOf_xls_colname = True
            End If

            ' A row with a blank card number is skipped before Hy_index advances, so the staged
            ' array holds only kept rows with no gaps.
            For Each Hyrowvalue In Hyxx_Dt.Rows

                If OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("会员卡号")) = "" Then Continue For

                Hy_index += 1

                ' Grows the array by one element per kept row, keeping the earlier records. Index
                ' 0 overwrites the placeholder the caller created.
                ReDim Preserve Hyxx_From_In_Struct(Hy_index)
                HY_Init(Hyxx_From_In_Struct(Hy_index))

                Hyxx_From_In_Struct(Hy_index).Hykh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("会员卡号")))
                Hyxx_From_In_Struct(Hy_index).Xm = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("姓名")))
                ' Pinyin is taken from the raw name text before OC_Str_Rules is applied to the
                ' result.
                Hyxx_From_In_Struct(Hy_index).Xm_Py = OC_Str_Rules(Get_Py(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("姓名"))))
                Hyxx_From_In_Struct(Hy_index).Zjh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("证件号")))
                Hyxx_From_In_Struct(Hy_index).Dh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("联系电话")))
                Hyxx_From_In_Struct(Hy_index).Sj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("手机")))
                Hyxx_From_In_Struct(Hy_index).Email = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("email"))
                Hyxx_From_In_Struct(Hy_index).wxhy = "否"
                Hyxx_From_In_Struct(Hy_index).wxopenid = ""
                Hyxx_From_In_Struct(Hy_index).wxsession_key = ""
                Hyxx_From_In_Struct(Hy_index).fwh_openid = ""
                Hyxx_From_In_Struct(Hy_index).StoreName = "所有门店"
                Hyxx_From_In_Struct(Hy_index).Qq = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("qq"))
                '出生日期
                Hyxx_From_In_Struct(Hy_index).Sr_Disp = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("出生日期"))
                '处理出生日期
                If Not IsDate(Hyxx_From_In_Struct(Hy_index).Sr_Disp) Then
                    Hyxx_From_In_Struct(Hy_index).Sr_Disp = OC_Min_Date
                Else
                    re = OC_Min_Date.Year
                    Do While CDate(Hyxx_From_In_Struct(Hy_index).Sr_Disp).Year < re
                        Hyxx_From_In_Struct(Hy_index).Sr_Disp = re.ToString("0000") & "-" & CDate(Hyxx_From_In_Struct(Hy_index).Sr_Disp).Month.ToString("00") & "-" & _
                            CDate(Hyxx_From_In_Struct(Hy_index).Sr_Disp).Day.ToString("00")
                        If IsDate(Hyxx_From_In_Struct(Hy_index).Sr_Disp) = True Then
                            Exit Do
                        End If
                        re += 1
                    Loop
                End If


                ' Normalises the birth date to OC_format_Date. Year, month and day are then taken
                ' from that normalised string, so all four fields agree.
                Hyxx_From_In_Struct(Hy_index).Sr_Disp = CDate(Hyxx_From_In_Struct(Hy_index).Sr_Disp).ToString(OC_format_Date)
                Hyxx_From_In_Struct(Hy_index).Sr_Year = CDate(Hyxx_From_In_Struct(Hy_index).Sr_Disp).Year
                Hyxx_From_In_Struct(Hy_index).Sr_Month = CDate(Hyxx_From_In_Struct(Hy_index).Sr_Disp).Month
                Hyxx_From_In_Struct(Hy_index).Sr_Day = CDate(Hyxx_From_In_Struct(Hy_index).Sr_Disp).Day

                Hyxx_From_In_Struct(Hy_index).Dz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("联系地址")))
                Hyxx_From_In_Struct(Hy_index).Bz = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("备注"))
                '类别
                Hyxx_From_In_Struct(Hy_index).Lb = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("会员类别"))
                '卡内余额
                Hyxx_From_In_Struct(Hy_index).Knye = 0
                If 卡内余额_IndexOf_xls_colname Then
                    Hyxx_From_In_Struct(Hy_index).Knye = OC_DbFiledVal_Ret_DecimalVal(Hyrowvalue.Item("卡内余额"))
                End If

                '消费累计金额
                Hyxx_From_In_Struct(Hy_index).SaleTotalJe = 0

                If 消费累计金额_IndexOf_xls_colname Then
                    Hyxx_From_In_Struct(Hy_index).SaleTotalJe = OC_DbFiledVal_Ret_DecimalVal(Hyrowvalue.Item("消费累计金额"))
                End If

                Hyxx_From_In_Struct(Hy_index).JE_LsWfQk = 0
                '允许透支消费上限
                Hyxx_From_In_Struct(Hy_index).JE_Allow_TzXf_Sx = OC_DbFiledVal_Ret_DecimalVal(Hyrowvalue.Item("允许透支消费上限"))
                '卡密码
                Hyxx_From_In_Struct(Hy_index).Pass = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("卡密码"))
                '不享受优惠Noyh_Flag
                Hyxx_From_In_Struct(Hy_index).Noyh_Flag = Get_xls_col_boolean_Val(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("不享受优惠")))
                '折扣
                Hyxx_From_In_Struct(Hy_index).Zk = IIf(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("折扣")) = "", 1, OC_DbFiledVal_Ret_DecimalVal(Hyrowvalue.Item("折扣")))


                If Hyxx_From_In_Struct(Hy_index).Zk < 0 Or _
                   Hyxx_From_In_Struct(Hy_index).Zk > 1 Then Hyxx_From_In_Struct(Hy_index).Zk = 1

                '设有消费次数Xfcs_Flag
                Hyxx_From_In_Struct(Hy_index).Xfcs_Flag = Get_xls_col_boolean_Val(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("设有消费次数")))
                '允许消费次数Xfcs
                Hyxx_From_In_Struct(Hy_index).Xfcs = OC_DbFiledVal_Ret_IntegetVal(Hyrowvalue.Item("允许消费次数"))
                '积分点数
                Hyxx_From_In_Struct(Hy_index).Jfds = OC_DbFiledVal_Ret_DecimalVal(Hyrowvalue.Item("积分点数"))

                '零售结算限制支付Lsjs_xzzf_flag
                Hyxx_From_In_Struct(Hy_index).Lsjs_xzzf_flag = Get_xls_col_boolean_Val(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("零售结算限制支付")))
                '零售结算限制支付百分比
                Hyxx_From_In_Struct(Hy_index).Lsjs_xzzf_bfb = IIf(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("零售结算限制支付百分比")) = "", 100, OC_DbFiledVal_Ret_DecimalVal(Hyrowvalue.Item("零售结算限制支付百分比")))
                '设有消费时间Xfsj_Flag
                Hyxx_From_In_Struct(Hy_index).Xfsj_Flag = Get_xls_col_boolean_Val(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("设有消费时间")))

                '起始消费时间Xfsj_Start,终止消费时间Xfsj_End
                If IsDate(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("起始消费时间"))) Then
                    ' A valid time is formatted with OC_format_DateTime and parsed back, which
                    ' cuts it to that format's precision. Invalid or blank text gives OC_Min_Date.
                    Hyxx_From_In_Struct(Hy_index).Xfsj_Start = CDate(CDate(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("起始消费时间"))).ToString(OC_format_DateTime))
                Else
                    Hyxx_From_In_Struct(Hy_index).Xfsj_Start = OC_Min_Date
                End If
                If IsDate(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("终止消费时间"))) Then
                    Hyxx_From_In_Struct(Hy_index).Xfsj_End = CDate(CDate(OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("终止消费时间"))).ToString(OC_format_DateTime))

                Else
                    Hyxx_From_In_Struct(Hy_index).Xfsj_End = OC_Min_Date
                End If

                Hyxx_From_In_Struct(Hy_index).Stop_Flag = False
                Hyxx_From_In_Struct(Hy_index).Xgsp_Flag = False


                ' Starts empty so that a sheet without the referrer column still yields a defined
                ' value.
                Hyxx_From_In_Struct(Hy_index).Tjr = ""
                '推荐人卡号
                If 推荐人卡号_IndexOf_xls_colname Then
                    Hyxx_From_In_Struct(Hy_index).Tjr = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("推荐人卡号"))
                End If

                '学校
                If 学校_IndexOf_xls_colname Then
                    Hyxx_From_In_Struct(Hy_index).Xx = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("学校"))
                End If

                '年级
                If 年级_IndexOf_xls_colname Then
                    Hyxx_From_In_Struct(Hy_index).Nj = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("年级"))
                End If

                '班级
                If 班级_IndexOf_xls_colname Then
                    Hyxx_From_In_Struct(Hy_index).Bj = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("班级"))
                End If

                '日期类型
                If 日期类型_IndexOf_xls_colname Then

                    Hyxx_From_In_Struct(Hy_index).rqlx = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("日期类型"))

                End If
                ' Any value other than 农历 becomes 阳历. This includes a blank cell and a sheet
                ' without the column, where the value comes from HY_Init.
                If Hyxx_From_In_Struct(Hy_index).rqlx <> "农历" Then Hyxx_From_In_Struct(Hy_index).rqlx = "阳历"

                Hyxx_From_In_Struct(Hy_index).Ljjf = 0
                '累计积分
                If 累计积分_IndexOf_xls_colname Then
                    Hyxx_From_In_Struct(Hy_index).Ljjf = OC_DbFiledVal_Ret_DecimalVal(Hyrowvalue.Item("累计积分"))
                End If
                '开始置类别数组
                If Check_arr_samp_strval(KHLB, OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("会员类别"))) = False Then
                    KHLBCount += 1
                    ReDim Preserve KHLB(KHLBCount)
                    KHLB(KHLBCount) = OC_DbFiledVal_Ret_StrVal(Hyrowvalue.Item("会员类别"))
                End If


            Next

            导入excel_读取会员信息与类别 = Hy_index + 1
        Catch ex As Exception
            MsgBox("读取导入Excel文件的会员信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            导入excel_读取会员信息与类别 = -1
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Maps yes-type cell text to True, ignoring case. For example, 是, Yes and TRUE give True,
    ''' while Y, 1, 否 and blank give False.
    ''' </summary>
    Private Function Get_xls_col_boolean_Val(ByVal temp_str As String) As Boolean
        Dim i As Integer
        Select Case temp_str.ToUpper
            Case "是".ToUpper, _
                "yes".ToUpper, _
                "true".ToUpper
                i = 1
            Case Else
                i = 0
        End Select
        If i <> 0 Then
            Get_xls_col_boolean_Val = True
        Else
            Get_xls_col_boolean_Val = False
        End If
    End Function

    ''' <summary>
    ''' Imports members from a file. In_Type "MDB", in any case, uses the MDB reader; anything else
    ''' uses Excel. Returns the number of members added, or -1 on failure, refusal or abort after an
    ''' add error. Prompt_Flag only controls the final summary box.
    ''' </summary>
    Public Function 从文件导入会员(ByVal In_Type As String, ByVal Prompt_Flag As Boolean) As Integer
        '从一个指定的文件中导入会员
        '功能：从文件导入会员
        '参数；In_Type:In_Type
        '      Prompt_Flag:Prompt_Flag

        Dim Hy_Open_Dr As OleDbDataReader = Nothing
        Dim Hylb_Open_Dr As OleDbDataReader = Nothing

        Dim Succ_Count As Integer
        Dim KHLB() As String
        Dim Already_do_flag As Boolean

        Dim pn As frmproc_in = Nothing

        Dim Hy_index As Integer


        Dim CZ_Jfds As Decimal
        Dim CZ_Knye As Decimal

        Dim m As Integer

        Dim Have_Exist_KHLB As Boolean

        Dim n As Integer

        Succ_Count = 0
        ' Resets the shared staging array and KHLB before a reader appends to them. The readers
        ' fill from index 0 and overwrite these placeholders.
        ReDim Hyxx_From_In_Struct(0)
        ReDim KHLB(0)

        Already_do_flag = False

        Try

            Select Case In_Type.ToUpper
                Case "MDB"
                    ' The MDB branch fails only on -1, while the Excel branch also fails on 0.
                    If 导入mdb_读取会员信息与类别(KHLB) = -1 Then
                        MessageBox.Show("没能读取到会员，导入失败！")
                        从文件导入会员 = -1
                        Exit Function
                    End If
                Case Else
                    If 导入excel_读取会员信息与类别(KHLB) <= 0 Then
                        MessageBox.Show("没能读取到会员，导入失败！")
                        从文件导入会员 = -1
                        Exit Function
                    End If
            End Select

            ' The count is the staged array's upper bound plus one, which is the number of kept
            ' rows.
            If MessageBox.Show("共从导入文件中读取到:" & (Hyxx_From_In_Struct.GetUpperBound(0) + 1).ToString & " 个会员资料，您确认要导入吗？" & vbCrLf & vbCrLf & _
                            "注:如果导入的会员卡号已存在将不会再导入也不会更新！", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                从文件导入会员 = -1
                Exit Function
            End If

            ' The progress form covers 1..count. Add_1 advances it once per record, including
            ' records that are skipped as existing.
            pn = New frmproc_in(1, Hyxx_From_In_Struct.GetUpperBound(0) + 1)
            pn.Show()

            For Hy_index = 0 To Hyxx_From_In_Struct.GetUpperBound(0)


                ' If the user ends the import here, the remaining records are not processed.
                ' Categories are still inserted and the summary is still shown.
                If pn.Get_End_Flag = True Then Exit For

                pn.Add_1()
                ' Pumps messages so the progress form repaints and can register an end request
                ' between records.
                System.Windows.Forms.Application.DoEvents()

                ' Copies the staged record into the shared Hyxx before the existence check and
                ' HY_Add.
                Hyxx = Hyxx_From_In_Struct(Hy_index)


                '查找会员是否重复
                If is_Exist_hykh(Hyxx.Hykh) Then
                    Continue For
                Else
                    ' Keeps the staged points and balance, then zeroes them in Hyxx so the member
                    ' is created with none. They are then posted separately. For example, a row
                    ' with 50 points and 200 balance is added with 0/0, then gets Jf_Add_Dec(50)
                    ' and a 200 recharge through Hy_CZ.
                    CZ_Jfds = Hyxx.Jfds
                    CZ_Knye = Hyxx.Knye
                    '新增会员
                    Hyxx.Jfds = 0
                    Hyxx.Knye = 0
                    If HY_Add("导入会员") = False Then
                        ' Answering No returns -1 at once. Members added so far stay in place, the
                        ' category step is skipped, and the Finally block disposes the progress
                        ' form.
                        If MessageBox.Show("会员:" & Hyxx.Hykh & " 导入失改，您要继续导入吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            从文件导入会员 = -1
                            Exit Function
                        End If
                    Else
                        '加积分
                        If CZ_Jfds <> 0 Then Call Jf_Add_Dec(Hyxx.Hykh, CZ_Jfds, Now, Jf_Add_Dec_Ywlx.AddJf, "会员导入", True)
                        '充值
                        If CZ_Knye <> 0 Then
                            ' Builds the recharge voucher with an empty number, no bonus amount
                            ' and the current operator, store and terminal. The amount is the
                            ' staged balance.
                            HYCZD.djbh = ""
                            HYCZD.rq = Now
                            HYCZD.hykh = Hyxx.Hykh
                            HYCZD.Czje = CZ_Knye
                            HYCZD.Zsje = 0
                            HYCZD.ye = 0
                            HYCZD.jsr = OC_Curr_Gh
                            HYCZD.zdr = OC_Curr_Gh
                            HYCZD.bz = "会员导入充值"
                            HYCZD.StoreName = OC_Curr_StoreName
                            HYCZD.Jqbh = OC_Curr_jqbh
                            Call Hy_CZ(HYCZD, True, True)
                        End If
                        ' Counts only members that HY_Add created, whether or not points or a
                        ' recharge followed.
                        Succ_Count += 1
                    End If
                End If
            Next

            ' Reloads the category list so SysVal_Hylb_name is current before it is compared with
            ' KHLB.
            Call SysVal_read("会员类别")
            '修改会员类别
            If Not KHLB Is Nothing Then
                For m = 0 To KHLB.GetUpperBound(0)
                    Have_Exist_KHLB = False
                    ' Linear scan of the known names. Option Compare Text makes the match
                    ' case-insensitive, so a name that differs only in case is not inserted again.
                    For n = 0 To SysVal_Hylb_name.GetUpperBound(0)
                        If SysVal_Hylb_name(n) = KHLB(m) Then
                            Have_Exist_KHLB = True
                        End If

                    Next
                    If Have_Exist_KHLB = False And _
                        KHLB(m) <> "" Then
                        ' Inserts a new category with discount 1. Single quotes in the name are
                        ' doubled so they stay inside the SQL string literal.
                        Call CNmain.RunSql("insert into 会员类别 (类别名称,折扣) values ('" & KHLB(m).Replace("'", "''") & "',1)")
                    End If
                Next
            End If

            ' Reloads again so the newly inserted categories are visible to the rest of the
            ' program.
            Call SysVal_read("会员类别")

            pn.Dispose()

            If Prompt_Flag = True Then
                ' The read count can exceed the success count because of existing cards, failed
                ' adds or an early end.
                MessageBox.Show("导入操作完成，共读取到" & (Hyxx_From_In_Struct.GetUpperBound(0) + 1) & " 个会员，导入成功了 " & Succ_Count.ToString & " 个会员!")
            End If

            从文件导入会员 = Succ_Count

        Catch ex As Exception
            ' Any exception during reading confirmation, adding or category insertion returns -1.
            ' Work already committed is kept.
            MessageBox.Show("导入会员信息有误！" & vbCrLf & ex.Message)
            从文件导入会员 = -1
            Exit Function
        Finally
            If Not IsNothing(Hy_Open_Dr) Then Hy_Open_Dr.Close()
            If Not IsNothing(Hylb_Open_Dr) Then Hylb_Open_Dr.Close()
            If Not IsNothing(pn) Then pn.Dispose()
        End Try

    End Function

End Class
