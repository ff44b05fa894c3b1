' Gathers shared helpers for the rest of the program. Some read lookup lists (store names, machine
' numbers, member categories) from the main database connection into string arrays. Some compute
' date boundaries such as the start of the week or month, or a day at midnight. Some add and
' delete rows in the system log table, or find an operator's latest login. One turns a decimal
' amount into Chinese uppercase currency text, one switches the operator by closing forms and
' showing the login dialog, and one opens help pages in the browser. Option Compare Text makes
' every string "=" comparison in this module case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json
Imports System.Drawing.Imaging
Imports System.Reflection
Imports System.Management
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.XSSF.UserModel
Namespace MyProg
Partial Module Mdl_公共子程序
    ''' <summary>
    ''' Returns store names sorted by the 顺序 column. On no rows or on any error it returns a
    ''' one-element array holding "", so callers never get an empty array.
    ''' </summary>
    Private Function Read_StoreName_Info() As String()
        Dim Sale_Look_Storename() As String = New String() {""}
        Dim store_num As Integer = 0

        Dim datareader As OleDb.OleDbDataReader = Nothing

        Try

            CNmain.RunSql("select [名称] from [门店信息]   order by [顺序] ", datareader)

            ' The early Return still runs the Finally block, so the reader is closed here too.
            If Not datareader.HasRows Then
                ReDim Sale_Look_Storename(0)
                Sale_Look_Storename(0) = ""
                Return Sale_Look_Storename
            End If

            Do While datareader.Read()
                ' The first row uses ReDim without Preserve to drop the initial "" placeholder.
                ' Later rows use ReDim Preserve, growing the array by one element per row.
                If store_num = 0 Then
                    ReDim Sale_Look_Storename(store_num)
                Else
                    ReDim Preserve Sale_Look_Storename(store_num)
                End If
                Sale_Look_Storename(store_num) = datareader("名称")
                store_num = store_num + 1
            Loop

        Catch ex As Exception
            ' Any rows read before the error are discarded, and the result falls back to the
            ' single "" element.
            MsgBox("读取门店信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ReDim Sale_Look_Storename(0)
            Sale_Look_Storename(0) = ""
        Finally
            If Not IsNothing(datareader) Then
                datareader.Close()
            End If
        End Try
        Return Sale_Look_Storename
    End Function

    ''' <summary>
    ''' Returns machine numbers sorted ascending, either for one store or for every store. It uses
    ''' the same one-element "" fallback as Read_StoreName_Info when there are no rows or an error
    ''' occurs.
    ''' </summary>
    Public Function Read_Jqbh_Info(ByVal storename As String) As String()
        Dim Sale_Look_Jqbh() As String = New String() {""}
        Dim store_num As Integer = 0

        Dim datareader As OleDb.OleDbDataReader = Nothing
        Dim sql As String
        Try
            sql = "select [机器编号] from [默认机器信息]   "
            ' An empty name, "所有门店" or "所有" means no store filter. Any other name is added as a
            ' quoted literal with single quotes doubled, so a name like O'Brien cannot end the
            ' string early.
            If storename = "" Or storename = "所有门店" Or storename = "所有" Then

            Else
                sql = sql & " where 门店名称='" & Replace(storename, "'", "''") & "'"
            End If
            sql = sql & " order by [机器编号]"

            CNmain.RunSql(sql, datareader)

            If Not datareader.HasRows Then
                ReDim Sale_Look_Jqbh(0)
                Sale_Look_Jqbh(0) = ""
                Return Sale_Look_Jqbh
            End If

            Do While datareader.Read()
                If store_num = 0 Then
                    ReDim Sale_Look_Jqbh(store_num)
                Else
                    ReDim Preserve Sale_Look_Jqbh(store_num)
                End If
                Sale_Look_Jqbh(store_num) = datareader("机器编号")
                store_num = store_num + 1
            Loop
        Catch ex As Exception
            MsgBox("读取机器编号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ReDim Sale_Look_Jqbh(0)
            Sale_Look_Jqbh(0) = ""
        Finally
            If Not IsNothing(datareader) Then
                datareader.Close()
            End If
        End Try
        Return Sale_Look_Jqbh
    End Function

    ''' <summary>
    ''' Reads member category names with no ORDER BY, so the order is whatever the database returns.
    ''' The empty and error handling matches the other list readers.
    ''' </summary>
    Private Function Read_Hylb_Info() As String()
        Dim Sale_Look_Hylb() As String = New String() {""}
        Dim hylb_num As Integer = 0

        Dim datareader As OleDb.OleDbDataReader = Nothing

        Try

            CNmain.RunSql("select [类别名称] from [会员类别]  ", datareader)

            If Not datareader.HasRows Then
                ReDim Sale_Look_Hylb(0)
                Sale_Look_Hylb(0) = ""
                Return Sale_Look_Hylb
            End If

            Do While datareader.Read()
                If hylb_num = 0 Then
                    ReDim Sale_Look_Hylb(hylb_num)
                Else
                    ReDim Preserve Sale_Look_Hylb(hylb_num)
                End If
                Sale_Look_Hylb(hylb_num) = datareader("类别名称")
                hylb_num = hylb_num + 1
            Loop

        Catch ex As Exception
            MsgBox("读取会员类别出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ReDim Sale_Look_Hylb(0)
            Sale_Look_Hylb(0) = ""
        Finally
            If Not IsNothing(datareader) Then
                datareader.Close()
            End If
        End Try
        Return Sale_Look_Hylb
    End Function

    ''' <summary>
    ''' Weekday with Monday as the first day gives Monday=1 … Sunday=7. Subtracting that value minus
    ''' 1 days gives Monday: on a Thursday, Weekday is 4, so 3 days are removed. The time is set to
    ''' 00:00:01, and CDate must be able to parse the OC_format_Date text.
    ''' </summary>
    Public Function Get_CurWeek_First_DateTime() As Date
        Dim week_begin_date As Date

        week_begin_date = CDate(DateAdd(DateInterval.Day, -(Weekday(Now, FirstDayOfWeek.Monday) - 1), Today).ToString(OC_format_Date) & " 00:00:01")
        Return week_begin_date
    End Function

    Public Function Get_CurMonth_First_Date() As Date
        ' Today has a midnight time. If Day is 17, AddDays(-16) lands on the 1st.
        Get_CurMonth_First_Date = Today.AddDays(0 - Today.Day + 1)
    End Function

    Public Function Get_CurMonth_First_DateAndTime() As Date
        Return CDate(Today.AddDays(0 - Today.Day + 1).ToString("yyyy-MM-dd") & " 00:00:00")
    End Function

    ''' <summary>
    ''' It moves to the 1st before going back a month. From March 31 this gives March 1 and then
    ''' February 1, so AddMonths never has to clamp a day that does not exist.
    ''' </summary>
    Public Function Get_UpMonth_First_Date000000() As Date
        Get_UpMonth_First_Date000000 = Today.AddDays(0 - Today.Day + 1)
        Get_UpMonth_First_Date000000 = Get_UpMonth_First_Date000000.AddMonths(-1)
        Get_UpMonth_First_Date000000 = CDate(Get_UpMonth_First_Date000000.ToString("yyyy-MM-dd") & " 00:00:00")
    End Function

    ''' <summary>
    ''' The string is converted to Date implicitly on return, so it depends on the current culture
    ''' parsing "yyyy-MM-dd HH:mm:ss".
    ''' </summary>
    Public Function Get_CurToday_DateAndTime000000() As Date
        Return (CStr(Today().ToString("yyyy-MM-dd")) & " 00:00:00")
    End Function

    ''' <summary>
    ''' Midnight seven days before today; the 15-day version below works the same way.
    ''' </summary>
    Public Function Get_Up7day_DateAndTime000000() As Date
        Return (CStr(Today.AddDays(-7).ToString("yyyy-MM-dd")) & " 00:00:00")
    End Function

    Public Function Get_Up15day_DateAndTime000000() As Date
        Return (CStr(Today.AddDays(-15).ToString("yyyy-MM-dd")) & " 00:00:00")
    End Function
    ''' <summary>
    ''' The end of today to the second. Times after 23:59:59 but before midnight fall outside this
    ''' bound.
    ''' </summary>
    Public Function Get_CurToday_DateAndTime235959() As Date
        Return (CStr(Today().ToString("yyyy-MM-dd")) & " 23:59:59")
    End Function

    ''' <summary>
    ''' It adds a month, then subtracts that day-of-month. From Jan 15: Feb 15 minus 15 days gives
    ''' Jan 31. From Jan 31: Feb 28 (or 29) minus 28 (or 29) also gives Jan 31.
    ''' </summary>
    Public Function Get_CurMonth_End_Date() As Date
        Get_CurMonth_End_Date = Today().AddMonths(1)
        Get_CurMonth_End_Date = Get_CurMonth_End_Date.AddDays(0 - Get_CurMonth_End_Date.Day)
    End Function

    Public Function Get_CurMonth_End_DateAndTime() As Date
        Return CDate(Get_CurMonth_End_Date.ToString("yyyy-MM-dd") & " 23:59:59")
    End Function


    ''' <summary>
    ''' Returns the first open form whose Name matches, ignoring case because of Option Compare
    ''' Text. Returns Nothing if none matches.
    ''' </summary>
    Public Function Check_WinForm_Open(ByVal Find_Form_Name As String) As Form
        Dim TheWindow As Form

        For Each TheWindow In Application.OpenForms
            If TheWindow.Name = Find_Form_Name Then
                Return TheWindow
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' After confirmation, closes every form except frmmain and shows the login dialog. On success
    ''' it reloads system info and updates the operator and store labels on the main form, and can
    ''' optionally reopen frmqt.
    ''' </summary>
    Public Sub Chg_Yg(ByVal Re_open_Frmqt_flag As Boolean)
        Dim frm As frmenter
        Dim i As Integer
        Dim open_form_index As Integer = -1
        Dim open_form() As Form = Nothing
        Dim N As Integer

        If MessageBox.Show("更换操作员会把当前所有打开的窗口关闭，您确认要继续吗？", "更换操作员", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If

        ' Forms are first copied into an array because closing a form removes it from
        ' Application.OpenForms. Changing that collection while enumerating it would throw.
        For Each f As Form In Application.OpenForms
            If Not f.Name = frmmain.Name Then
                open_form_index = open_form_index + 1
                ReDim Preserve open_form(open_form_index)
                open_form(open_form_index) = f
            End If
        Next
        ' N stays -1 when only the main form is open, so the close loop does not run.
        N = open_form_index
        For i = 0 To N
            ' Close_Window_Prompt_Flag is cleared before each Close and set back to True only
            ' after all forms are closed. The forms' closing code can read it in between.
            Close_Window_Prompt_Flag = False
            open_form(i).Close()

        Next


        Close_Window_Prompt_Flag = True
        frm = New frmenter("进入系统")
        ' If login is cancelled, the method exits with only the main form open and the labels
        ' unchanged.
        If frm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Read_sysinfo()
        frmmain.Lbcurgh.Text = frm.Cmbgh.Text
        frmmain.LbStoreName.Text = Mdl_全局变量.OC_Curr_StoreName
        If Re_open_Frmqt_flag = True Then
            Dim NewMdiChild As New frmqt(True)
            ' If the frmqt constructor already disposed the form, nothing is shown.
            If NewMdiChild Is Nothing OrElse NewMdiChild.IsDisposed Then
                Exit Sub
            End If
            NewMdiChild.Show()

        End If

    End Sub
    ''' <summary>
    ''' Inserts one log row on the given connection. The store name and machine number come from the
    ''' globals OC_Curr_StoreName and OC_Curr_jqbh, and every text value has its quotes doubled. Any
    ''' exception returns False with no message. Sysrec_Add below does the same on CNmain.
    ''' </summary>
    Public Function Sysrec_Add_DB(ByRef MainDB As MyDB, ByVal rq As DateTime, ByVal gh As String, ByVal bz As String) As Boolean
        Try
            MainDB.RunSql("insert into [系统日志] (日期,门店名称,工号,内容,机器编号) values (###" & rq.ToString(OC_format_DateTime) & "###,'" & Replace(OC_Curr_StoreName, "'", "''") & "','" & Replace(gh, "'", "''") & "','" & Replace(bz, "'", "''") & "','" & Replace(OC_Curr_jqbh, "'", "''") & "')")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Sysrec_Add(ByVal rq As DateTime, ByVal gh As String, ByVal bz As String) As Boolean
        Try
            CNmain.RunSql("insert into [系统日志] (日期,门店名称,工号,内容,机器编号) values (###" & rq.ToString(OC_format_DateTime) & "###,'" & Replace(OC_Curr_StoreName, "'", "''") & "','" & Replace(gh, "'", "''") & "','" & Replace(bz, "'", "''") & "','" & Replace(OC_Curr_jqbh, "'", "''") & "')")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes a single log row by id. A failure is shown to the user and returns False.
    ''' </summary>
    Public Function Sysrec_Del(ByVal id As Integer) As Boolean
        Try
            CNmain.RunSql("delete * from  [系统日志] where id=" & id)
            Return True
        Catch ex As Exception
            MessageBox.Show("删除系统日志失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the newest log date for this operator whose content contains 进入系统. With no match it
    ''' returns Nothing, which for a DateTime is 0001-01-01 00:00:00. On an error it shows a message
    ''' and returns midnight today.
    ''' </summary>
    Public Function Get_Gh_Enter_Sys_DateTime(ByVal gh As String) As DateTime
        Dim sql As String

        Dim datareader As OleDb.OleDbDataReader = Nothing

        Try
            sql = "select top 1 [日期] from [系统日志] where [工号]='" & Replace(gh, "'", "''") & "' and [内容] like '%进入系统%' order by [日期] DESC"
            CNmain.RunSql(sql, datareader)
            If Not datareader.HasRows Then
                Return Nothing
            End If
            datareader.Read()
            Return CDate(datareader("日期"))
        Catch ex As Exception
            MessageBox.Show("读取工号最新一次进入系统日期有误！" & vbCrLf & ex.Message)
            Return Get_CurToday_DateAndTime000000()
        Finally
            If Not IsNothing(datareader) Then
                datareader.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Converts an amount to uppercase RMB text, always ending in 整. Example 1234.56:
    ''' V0="000000001234" and V2="56". The 亿 and 万 groups are empty and the 元 group is 壹仟贰佰叁拾肆元,
    ''' giving 壹仟贰佰叁拾肆元伍角陆分整.
    ''' </summary>
    Public Function RMB_DX(ByVal Num As Decimal) As String
        Dim V0, V1, V2

        ' Int drops the fraction. Only the last 12 digits are kept, split into 亿, 万 and 元 groups
        ' of four.
        V0 = Right(Format(Int(Num), "000000000000"), 12)
        ' Whole cents; the last two digits are jiao and fen. Anything below a cent is dropped, so
        ' 1.239 gives "23".
        V2 = Right(Format(Int(Num * 100), "00"), 2)
        V1 = Num2RMB(Left(V0, 4), "亿")
        If Len(V1) = 0 Then
            V1 = Num2RMB(Mid(V0, 5, 4), "万")
        Else
            ' Once a higher group has produced text, True asks for a leading 零 on a short lower
            ' group. For 10005 this gives 壹万 plus 零伍元.
            V1 = V1 + Num2RMB(Mid(V0, 5, 4), "万", True)
        End If
        If Len(V1) = 0 Then
            V1 = Num2RMB(Right(V0, 4), "元")
        Else
            V1 = V1 + Num2RMB(Right(V0, 4), "元", True)
        End If
        ' A zero integer part leaves only "元", which is cleared. So 0.5 gives 伍角整, and 0 gives
        ' just 整.
        If V1 = "元" Then V1 = ""
        If V2 = "00" And V1 <> "" Then Return V1 + "整"
        If Left(V2, 1) <> "0" Then V1 = V1 + Num2Char(Left(V2, 1)) + "角" '左1位是否角
        If Right(V2, 1) <> "0" Then '右1位是否分
            If Right(V1, 1) = "角" Then
                V1 = V1 + Num2Char(Right(V2, 1)) + "分"
            Else
                If V1 <> "" Then
                    ' Fen with no jiao needs a 零 in between. For 12.05 this gives 壹拾贰元零伍分整.
                    V1 = V1 + "零" + Num2Char(Right(V2, 1)) + "分"
                Else
                    V1 = Num2Char(Right(V2, 1)) + "分"
                End If
            End If
        End If
        Return V1 + "整"
    End Function
    ''' <summary>
    ''' Converts a four-digit group by walking its digits from the right, taking units from sc
    ''' (仟佰拾元) from the right in step. Zero digits become one 零, and runs of zeros are collapsed.
    ''' </summary>
    Private Function Num2RMB(sFourBitString As String, Optional sUnit As String = "元", Optional bMustHeader As Boolean = False) As String
        '四位数字转大写
        Dim s, sTemp
        Dim T
        Dim sc = "仟佰拾元", V2 = ""
        ' Val removes leading zeros ("0034" becomes 34), and Trim removes the space Str puts
        ' before positive numbers.
        s = Trim(Str(Val(sFourBitString)))
        If Len(s) < 4 And Len(s) > 0 And bMustHeader Then
            sTemp = "零"
        Else
            sTemp = ""
        End If
        While Len(s) > 0
            T = Right(s, 1)
            If T > 0 Then
                V2 = Num2Char(T) + Right(sc, 1) + V2
            ElseIf Left(V2, 1) <> "零" Then
                V2 = "零" + V2
            End If
            s = Left(s, Len(s) - 1)
            sc = Left(sc, Len(sc) - 1)
        End While
        ' The last character is always the units marker 元 or a 零 from a zero units digit, so it is
        ' removed. sUnit is appended afterwards.
        V2 = Left(V2, Len(V2) - 1)
        If Right(V2, 1) = "零" Then V2 = Left(V2, Len(V2) - 1)
        If Len(V2) > 0 Then
            Return sTemp + V2 + sUnit
        Else
            ' An all-zero group returns "" except for the 元 unit, which keeps "元". For example,
            ' 10000 becomes 壹万 + 元.
            Return V2 + IIf(sUnit = "元", "元", "")
        End If
    End Function
    ''' <summary>
    ''' Maps 0–9 by position in the numeral string; any other value gives "".
    ''' </summary>
    Private Function Num2Char([i] As Integer) As String
        If [i] >= 0 And [i] <= 9 Then
            Return Mid("零壹贰叁肆伍陆柒捌玖", [i] + 1, 1)
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' Builds a help URL on the OCEAN_http_url host for the given topic and opens it with
    ''' Process.Start in the default handler. Some topics use http and others https, and unknown
    ''' topics open help_bk.html. A failure to start is shown as a message.
    ''' </summary>
    Public Sub Show_Help(ByVal Help_Type As String)
        Dim Help_Hc_Url As String = "http://" & Mdl_全局常量.OCEAN_http_url & "/help_ck.html"


        Try


            Select Case Help_Type
                Case "fwh"
                    Help_Hc_Url = "http://" & Mdl_全局常量.OCEAN_http_url & "/help_fwh.html"
                    Process.Start(Help_Hc_Url)

                Case "微信支付"
                    Help_Hc_Url = "http://" & Mdl_全局常量.OCEAN_http_url & "/wxzf.html"
                    Process.Start(Help_Hc_Url)

                Case "支付宝支付"
                    Help_Hc_Url = "http://" & Mdl_全局常量.OCEAN_http_url & "/zfbzf.html"
                    Process.Start(Help_Hc_Url)

                Case "微商城"
                    Help_Hc_Url = "https://" & Mdl_全局常量.OCEAN_http_url & "/help_wsc.html"
                    Process.Start(Help_Hc_Url)

                Case "商家小程序"
                    Help_Hc_Url = "https://" & Mdl_全局常量.OCEAN_http_url & "/help_bkxcx.html"
                    Process.Start(Help_Hc_Url)

                Case "批发销售"
                    Help_Hc_Url = "https://" & Mdl_全局常量.OCEAN_http_url & "/help_cs.html#pfxs"
                    Process.Start(Help_Hc_Url)

                Case "批发销售_提货"
                    Help_Hc_Url = "https://" & Mdl_全局常量.OCEAN_http_url & "/help_cs.html#pfxs_th"
                    Process.Start(Help_Hc_Url)


                Case "书单管理"
                    Help_Hc_Url = "https://" & Mdl_全局常量.OCEAN_http_url & "/help_wsc.html#sd_jj"
                    Process.Start(Help_Hc_Url)

                Case Else
                    Help_Hc_Url = "http://" & Mdl_全局常量.OCEAN_http_url & "/help_bk.html"
                    Process.Start(Help_Hc_Url)

            End Select

        Catch ex As Exception
            MessageBox.Show("显示帮助有误！" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the card number, name, phone and category texts from one member search control to
    ''' another.
    ''' </summary>
    Public Sub Copy_UC_find_windows_hy(ByRef Sou_UC As UC_find_windows_hy, ByRef Dsg_UC As UC_find_windows_hy)
        Dsg_UC.txthykh.Text = Sou_UC.txthykh.Text
        Dsg_UC.txthyxm.Text = Sou_UC.txthyxm.Text
        Dsg_UC.txthysj.Text = Sou_UC.txthysj.Text
        Dsg_UC.CmbhyLb.Text = Sou_UC.CmbhyLb.Text
    End Sub
End Module
End Namespace
