' Drives the point-of-sale hardware on a cashier station: local printers, the cash drawer and a
' serial customer display, plus a WMI call that shuts the machine down. Printer lookups read the
' installed-printer list and WMI Win32_Printer instances. OPEN_CASH uses them to turn a "receipt
' printer" drawer setting into a concrete port, then writes a command string to that port or takes
' a USB or external-program route. The display routines share one serial port object: Pd_Disp
' picks the text, Pd_send writes it, and Pd_init opens and configures the port on first use, so
' callers need no set-up call, while Pd_close releases it. Every display routine does nothing and
' reports success while LOC_Int_pd_use is 0. Option Compare Text makes each = and Select Case
' string test here ignore case, so "usb" matches "USB".
Option Compare Text
Imports System.Drawing.Printing
Imports System.IO

Imports System.Timers
Imports System.Management
'*****************************************************************************************************************
'名称：    硬件接口函数
'创建日期：2011-08-01
'*****************************************************************************************************************

Namespace MyDevice
    Module Mdl_硬件接口

        ''' <summary>
        ''' Single serial port shared by all display routines. Pd_init configures and opens it
        ''' lazily, Pd_send and Pd_cls reuse it while IsOpen is True, and Pd_close closes it, after
        ''' which the next send reopens it.
        ''' </summary>
        Public Pd_Rs232 As New System.IO.Ports.SerialPort

        '******************************************************************************************************************************************
#Region "获取默认打印机名称"
        '函数名称:Get_Default_Printer
        '功能：获取默认打印机名称
        '返回:打印机名称
        '**************************************************************************************************************************************
        Public Function Get_Default_Printer() As String
            ' Declared as String because InstalledPrinters enumerates printer names, not
            ' PrinterSettings objects.
            Dim Pentry As String
            ' With no printers installed the function returns an empty string, which callers such
            ' as OPEN_CASH pass on to Get_Printer_Port_Name.
            If Drawing.Printing.PrinterSettings.InstalledPrinters.Count <= 0 Then
                Get_Default_Printer = ""
                Exit Function
            End If
            Dim DefaultPrinter1 As New System.Drawing.Printing.PrinterSettings
            ' Each installed name is loaded into one reusable PrinterSettings so IsDefaultPrinter
            ' can be asked about it; the first name flagged as default is returned.
            For Each Pentry In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                DefaultPrinter1.PrinterName = Pentry
                If DefaultPrinter1.IsDefaultPrinter Then
                    Get_Default_Printer = Pentry

                    Exit Function
                End If
            Next
            ' Reached when printers exist but none reports itself as default, giving the same
            ' empty result as having no printers.
            Get_Default_Printer = ""
        End Function
#End Region
        '*************************************************************************************
#Region "查询打印机列表"
        '函数名称:Get_PrinterList()
        '功能:查询打印机列表
        '返回值:打印机列表
        '**************************************************************************************
        Public Function Get_PrinterList() As String()
            Dim tempstring As String
            Dim i As Integer
            ' Bound -1 creates a zero-length array, so the no-printer case returns an empty array
            ' rather than Nothing.
            Dim PrinterList(-1) As String
            i = -1
            If Drawing.Printing.PrinterSettings.InstalledPrinters.Count <= 0 Then
                Get_PrinterList = PrinterList
                Exit Function
            End If
            Dim DefaultPrinter1 As New System.Drawing.Printing.PrinterSettings
            For Each tempstring In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                DefaultPrinter1.PrinterName = tempstring
                i = i + 1

                ' The array grows by one slot per printer, so with three printers i runs 0, 1, 2
                ' and the result has Length 3 in enumeration order.
                ReDim Preserve PrinterList(i)
                PrinterList(i) = tempstring
            Next
            Get_PrinterList = PrinterList
            Exit Function
        End Function
#End Region

        '******************************************************************************************************************************************
#Region "根据端口打取打印机名称"
        ''' <summary>
        ''' Returns the WMI PortName of the printer whose name matches PrnName, ignoring case, or an
        ''' empty string when nothing matches. A WMI failure inside GetPrinterPortName is caught
        ''' there, so this lookup just sees whatever entries were collected before it.
        ''' </summary>
        Public Function Get_Printer_Port_Name(ByVal PrnName As String) As String
            Dim s() As String = {}
            Dim Ports() As String = {}
            Try
                GetPrinterPortName(".", s, Ports)
                Dim Kxdk As String = ""
                Dim I As Integer
                For I = 0 To s.Length - 1
                    ' ToUpper on both sides makes the match case-insensitive independently of
                    ' Option Compare Text; Ports(I) is valid because the port array is never
                    ' shorter than the name array.
                    If PrnName.ToUpper = s(I).ToUpper Then
                        Return Ports(I)
                    End If
                Next
                Return ""
            Catch ex As Exception
                MessageBox.Show("获取打印机端口出错！")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Fills two parallel arrays from every Win32_Printer instance on computerName, with "."
        ''' meaning the local machine. Element k of Printer_Port holds the port of the printer named
        ''' in element k of Printer_Name.
        ''' </summary>
        Private Sub GetPrinterPortName(ByVal computerName As String, ByRef Printer_Name() As String, ByRef Printer_Port() As String)
            Dim ms As New ManagementObject
            Dim objectSearcher As ManagementObjectSearcher
            ms.Scope = New ManagementScope(String.Format("\\{0}\root\cimv2", computerName))
            objectSearcher = New ManagementObjectSearcher(String.Format("SELECT * FROM {0}", _
                                                                         "Win32_Printer"))
            objectSearcher.Scope = ms.Scope
            Try
                For Each PrinterObj As ManagementObject In objectSearcher.Get
                    ' Each instance grows the name array by one. The port array is then sized from
                    ' the already-grown name array, and both values are stored at the last name
                    ' index, which keeps the indexes aligned.
                    ReDim Preserve Printer_Name(Printer_Name.Length)
                    ReDim Preserve Printer_Port(Printer_Name.Length)
                    For Each prop As PropertyData In PrinterObj.Properties
                        If prop.Name = "Name" Then
                            Printer_Name(Printer_Name.Length - 1) = prop.Value
                        End If
                        If prop.Name = "PortName" Then
                            Printer_Port(Printer_Name.Length - 1) = prop.Value
                        End If
                    Next
                Next
            Catch exception As Exception
                ' Errors are only written to the console, so the caller receives the arrays as far
                ' as they were filled and does not see an exception.
                Console.WriteLine(("获取打印设置清单出错" & ChrW(13) & ChrW(10) & exception.Message))
            Finally
                ' Disposal runs in Finally so the searcher and management object are released even
                ' when the query fails.
                objectSearcher.Dispose()
                ms.Dispose()
            End Try

        End Sub
#End Region

        '************************************************************************************************************
#Region "钱箱"
        ''' <summary>
        ''' Both arguments default to the configured drawer port (LOC_Str_kxdk) and command
        ''' (LOC_Str_kxzl). The command's first three characters choose the route: a USB print job,
        ''' an external open.exe, or a command string written to the port. A value shorter than
        ''' three characters makes Substring throw, which the Catch reports as a wrong drawer
        ''' setting.
        ''' </summary>
        Public Sub OPEN_CASH(Optional ByVal Kxdk As String = "", Optional ByVal Kxzl As String = "")
            Dim FsO, oPrinterFile As Object
            Try
                If Kxdk = "" Then Kxdk = LOC_Str_kxdk
                If Kxzl = "" Then Kxzl = LOC_Str_kxzl

                MyProg.Mdl_公共子程序.PlaySound_Fn(1, False, "")
                ' Checked before any port resolution because the USB and open.exe routes do not
                ' need a port. "OPE" matches any command starting with those letters, in any case.
                Select Case Kxzl.Substring(0, 3)
                    Case "USB"
                        Open_Cash_Usb()
                        Exit Sub
                    Case "指令3", "OPE" '酒店
                        ' When open.exe is absent nothing happens and no error is shown, but the
                        ' sub still exits.
                        If System.IO.File.Exists(Application.StartupPath + "\open.exe") Then Shell(Application.StartupPath + "\open.exe", AppWinStyle.Hide)
                        Exit Sub
                End Select
                ' This setting means the drawer hangs off the receipt printer, so the port is
                ' taken from WMI: the configured receipt printer name if set, otherwise the
                ' default printer. An empty lookup result makes the following Substring throw into
                ' the Catch.
                If Kxdk = "接小票打印机上" Then
                    If LOC_Str_prn_lsd_printername <> "" Then
                        MyProg.Mdl_公共子程序.Check_And_Update_Lsd_PrinterName()
                        Kxdk = Get_Printer_Port_Name(LOC_Str_prn_lsd_printername)
                    Else
                        Kxdk = Get_Printer_Port_Name(Get_Default_Printer())
                    End If
                End If
                ' A port resolved to a USB port also switches to the print-job route, even when
                ' the command was not "USB".
                Select Case Kxdk.Substring(0, 3).ToUpper
                    Case "USB"
                        Open_Cash_Usb()
                        Exit Sub
                End Select
                ' "指令0" is resolved from the port type: LPT ports use "指令1" and COM ports use
                ' "指令4". For example a receipt printer on "COM1:" with command "指令0" ends up
                ' writing the "指令4" sequence to "COM1:". Other port types keep "指令0" and fall to
                ' Case Else.
                If Kxzl.Substring(0, 3) = "指令0" Then
                    Select Case Kxdk.Substring(0, 3).ToUpper
                        Case "LPT"
                            Kxzl = "指令1"
                        Case "COM"
                            Kxzl = "指令4"
                    End Select
                End If
                FsO = CreateObject("Scripting.FileSystemObject")
                ' The port name is opened as a text file with overwrite set, so whatever is
                ' written goes straight to the device.
                oPrinterFile = FsO.CreateTextFile(Kxdk, True)
                Select Case Kxzl.Substring(0, 3)
                    Case "指令1", "3"
                        oPrinterFile.Writeline(CHAR_27 + "p" + Chr(0) + "<" + Chr(255))
                        ' Each successful write is logged with the current time and OC_Curr_Gh
                        ' together with the port and command used.
                        MyProg.Mdl_公共子程序.Sysrec_Add(Now(), OC_Curr_Gh, "开钱箱-" & Kxdk & "-" & Kxzl)
                    Case "指令2", "4"
                        oPrinterFile.Writeline(CHAR_27 + "p" + Chr(7))
                        MyProg.Mdl_公共子程序.Sysrec_Add(Now(), OC_Curr_Gh, "开钱箱-" & Kxdk & "-" & Kxzl)
                    Case "指令4"
                        oPrinterFile.Writeline(CHAR_27 + "p" + Chr(0) + "P" + Chr(16))
                        MyProg.Mdl_公共子程序.Sysrec_Add(Now(), OC_Curr_Gh, "开钱箱-" & Kxdk & "-" & Kxzl)
                    Case Else
                        ' Any other command is treated as the literal text to send, so a custom
                        ' sequence can be configured directly in the setting.
                        oPrinterFile.Writeline(Kxzl)
                        MyProg.Mdl_公共子程序.Sysrec_Add(Now(), OC_Curr_Gh, "开钱箱-" & Kxzl)
                End Select
                oPrinterFile.close()
                oPrinterFile = Nothing
                FsO = Nothing
            Catch ex As Exception
                MsgBox("钱箱端口设置不正确，请到系统设置里重新设置！" + vbCrLf + ex.Message)
            End Try
            '开钱箱
        End Sub
        ''' <summary>
        ''' Submits a print job with no PrintPage handler, so nothing is drawn.
        ''' StandardPrintController suppresses the printing progress dialog.
        ''' </summary>
        Private Sub Open_Cash_Usb()
            Dim PrintDoc As New System.Drawing.Printing.PrintDocument
            If LOC_Str_prn_lsd_printername <> "" Then
                MyProg.Mdl_公共子程序.Check_And_Update_Lsd_PrinterName()
                ' The name is checked again after Check_And_Update_Lsd_PrinterName; if it is now
                ' empty, PrintDocument keeps its default, the system default printer.
                If LOC_Str_prn_lsd_printername <> "" Then
                    PrintDoc.PrinterSettings.PrinterName = LOC_Str_prn_lsd_printername
                End If
            End If
            PrintDoc.DocumentName = Chr(13)
            PrintDoc.PrintController = New System.Drawing.Printing.StandardPrintController()
            PrintDoc.Print()
            PrintDoc.Dispose()
        End Sub

#End Region
        '************************************************************************************************************
#Region "Pd_接口定义"

        '***********************************************************************************************************************
        '函数名称:Sub Pd_Disp(Byval Disp_Type As String,Byval mc as string,byval dj as decimal,byval je as decimal,byval Zlje As decimal)
        '函数功能:pd接口显示函数
        '函数入口参数:Disp_Type,mc,dj,je,zlje,
        '**************************************************************************************************
        '

        Public Sub Pd_Disp(ByVal Disp_Type As String, ByVal mc As String, ByVal dj As Decimal, ByVal je As Decimal, ByVal Zlje As Decimal)
            ' Chooses the display text from Disp_Type and LOC_Str_pd_type and formats amounts with
            ' LOA_Str_dj_xsd. An unrecognised Disp_Type or display type sends nothing. For
            ' example, on "单行20位[中文]" a "总计" call with je 12.5 sends "总计:" followed by the
            ' formatted 12.5, tagged "总计".
            Select Case Disp_Type
                Case "商品"
                    Select Case LOC_Str_pd_type
                        Case "单行11位", "单行8位"
                            ' Only the "商品" case consults the display mode: it shows either the
                            ' unit price dj or the running total je. Total and change always show
                            ' their own amounts.
                            If LOC_Str_pd_dispmode = "零售时显示每个商品的单价" Then
                                Pd_send(dj.ToString(LOA_Str_dj_xsd), "单价")
                            Else
                                Pd_send(je.ToString(LOA_Str_dj_xsd), "总计")
                            End If
                        Case "单行20位[中文]"
                            If LOC_Str_pd_dispmode = "零售时显示每个商品的单价" Then
                                Pd_send(mc + "  " + dj.ToString(LOA_Str_dj_xsd), "单价")
                            Else
                                Pd_send("总计:" + je.ToString(LOA_Str_dj_xsd), "总计")
                            End If
                    End Select
                Case "总计"
                    Select Case LOC_Str_pd_type
                        Case "单行11位", "单行8位"
                            Pd_send(je.ToString(LOA_Str_dj_xsd), "总计")
                        Case "单行20位[中文]"
                            Pd_send("总计:" + je.ToString(LOA_Str_dj_xsd), "总计")
                    End Select
                Case "找零"
                    Select Case LOC_Str_pd_type
                        Case "单行11位", "单行8位"
                            Pd_send(Zlje.ToString(LOA_Str_dj_xsd), "找零")
                        Case "单行20位[中文]"
                            Pd_send("找零:" + Zlje.ToString(LOA_Str_dj_xsd), "找零")
                    End Select
            End Select
        End Sub

        '***********************************************************************************************************************
        '函数名称:Function Pd_init()
        '函数功能:pd接口初始化函数
        '
        '函数出口参数:Bolean 是否成功
        '**************************************************************************************************
        '

        Private Function Pd_init() As Boolean
            ' Returns True without touching the port when the display is disabled or the port is
            ' already open, so repeated calls are cheap.
            If LOC_Int_pd_use = 0 Then Return True

            If pd_Rs232.IsOpen = True Then
                Return True
            Else
                Try
                    pd_Rs232.PortName = LOC_Str_pd_port
                    ' Encoding.Default is the system ANSI code page, which decides the bytes Write
                    ' produces for Chinese text on the 20-character model.
                    pd_Rs232.Encoding = System.Text.Encoding.Default
                    pd_Rs232.RtsEnable = True
                    ' Each model gets its own baud rate and start-up sequence, written right after
                    ' Open. For any other type the port is configured but never opened, and True
                    ' is still returned.
                    Select Case LOC_Str_pd_type
                        Case "单行11位"
                            pd_Rs232.BaudRate = 9600
                            pd_Rs232.Open()
                            pd_Rs232.Write(CHAR_27 + CHAR_64)
                            pd_Rs232.Write(CHAR_27 + Chr(12))
                            pd_Rs232.Write(CHAR_27 + "s11")
                            pd_Rs232.Write(CHAR_27 + "s21")
                            pd_Rs232.Write(CHAR_27 + "s31")
                            pd_Rs232.Write(CHAR_27 + "s41")
                            pd_Rs232.Write(CHAR_27 + "s51")
                        Case "单行8位"
                            pd_Rs232.BaudRate = 2400
                            pd_Rs232.Open()
                            pd_Rs232.Write(CHAR_27 + CHAR_64)
                            pd_Rs232.Write(CHAR_27 + "s0")
                        Case "单行20位[中文]"
                            pd_Rs232.BaudRate = 9600
                            pd_Rs232.Open()
                            pd_Rs232.Write("")

                    End Select
                    Return True

                Catch ex As Exception
                    MsgBox("串口初始化打开失败!" + vbCrLf + ex.Message)
                    Return False
                End Try
            End If


        End Function

        '***********************************************************************************************************************
        '函数名称:Function Pd_cls()
        '函数功能:pd接口清屏显示
        '函数入口参数:
        '函数出口参数:Bolean 是否成功
        '**************************************************************************************************
        '


        Private Function Pd_cls() As Boolean
            ' Opens the port on demand through Pd_init; if that fails, its message has already
            ' been shown and False is returned.
            If LOC_Int_pd_use = 0 Then Return True
            If pd_Rs232.IsOpen = False Then
                If Pd_init() = False Then
                    Return False
                End If
            End If
            Try
                ' Each model is cleared with Chr(12) followed by its own reset sequence; the
                ' 11-digit model needs five "s…0" commands where the 8-digit model needs one.
                Select Case LOC_Str_pd_type
                    Case "单行8位"
                        pd_Rs232.Write(Chr(12))
                        pd_Rs232.Write(CHAR_27 + "s0")
                    Case "单行11位"
                        pd_Rs232.Write(Chr(12))
                        pd_Rs232.Write(CHAR_27 + "s10")
                        pd_Rs232.Write(CHAR_27 + "s20")
                        pd_Rs232.Write(CHAR_27 + "s30")
                        pd_Rs232.Write(CHAR_27 + "s40")
                        pd_Rs232.Write(CHAR_27 + "s50")
                    Case "单行20位[中文]"
                        pd_Rs232.Write(Chr(12)) '清屏命令
                End Select

                Return True
            Catch ex As Exception
                MsgBox("串口清屏错误,请检查!!" + vbCrLf + ex.Message)
                Return False
            End Try


        End Function

        '***********************************************************************************
        ' 功能描述: 把普通ASCII文本转化为汉字区码位的串文本  2010-08-13, 15:23
        '  参数说明: str  输入参数，ASCII字符串
        '  返回值　  汉字区码位的串文本
        Private Function Asc_To_Chr(ByVal str As String) As String
            ' Sends each character through Asc and back through Chr, both using the system code
            ' page. Mid is 1-based, hence the loop from 1 to Length. Digits and '.' come out
            ' unchanged, so "12.50" stays "12.50"; empty input gives "".
            Dim i As Integer

            Dim tmpstr As String = ""
            For i = 1 To str.Length
                tmpstr += Chr(Asc(Mid(str, i, 1)))
            Next
            Asc_To_Chr = tmpstr
        End Function
        '***********************************************************************************************************************
        '函数名称:Function Pd_send(Byval str as string)
        '函数功能:pd发送数据
        '函数入口参数:str
        '
        '函数出口参数:Bolean 是否成功
        '*********************************************************************************************************************

        'N = -1       断码显示，不能移动数据到第一行：当数据是11位及以下数据时
        '          3      表示"+"、1       表示"单价"；当数据是8位及以下的数据时：
        'N = 1       表示单价；
        'N = 2       表示总计；
        'N = 3       表示收款；
        'N = 4       表示找零；
        Private Function Pd_send(ByVal str As String, ByVal N As String) As Boolean
            ' N is either a display tag ("单价", "总计", "收款", "找零"), "-1" to skip the indicator
            ' command, or a code already in digit form, which passes through unchanged.
            If LOC_Int_pd_use = 0 Then Return True

            If pd_Rs232.IsOpen() = False Then
                If Pd_init() = False Then
                    Return False
                End If
            End If

            Try
                Select Case LOC_Str_pd_type
                    Case "单行8位"
                        If N <> "-1" Then
                            ' On the 8-digit model the tags map to 1 to 4 in the order 单价, 总计, 收款,
                            ' 找零.
                            Select Case N
                                Case "单价"
                                    N = "1"
                                Case "总计"
                                    N = "2"
                                Case "收款"
                                    N = "3"
                                Case "找零"
                                    N = "4"
                            End Select
                            pd_Rs232.Write(CHAR_27 + "s" + Asc_To_Chr(N))
                        End If
                        pd_Rs232.Write(CHAR_27 + "QA" + Asc_To_Chr(str) + CHAR_13)
                    Case "单行11位"
                        If N <> "-1" Then
                            ' The 11-digit model uses a different mapping (单价→3, 总计→2, 收款→4,
                            ' 找零→5), and its indicator command carries a trailing "1". A total of
                            ' "36.00" therefore writes the "s21" indicator and then the QA line
                            ' with "36.00".
                            Select Case N
                                Case "单价"
                                    N = "3"
                                Case "总计"
                                    N = "2"
                                Case "收款"
                                    N = "4"
                                Case "找零"
                                    N = "5"
                            End Select
                            pd_Rs232.Write(CHAR_27 + "s" + Asc_To_Chr(N) + Asc_To_Chr("1"))
                        End If
                        pd_Rs232.Write(CHAR_27 + "QA" + Asc_To_Chr(str) + CHAR_13)
                    Case "单行20位[中文]"
                        ' The 20-character model has no indicator codes; it clears the screen
                        ' through Pd_cls and writes the text unconverted, relying on the port's
                        ' encoding.
                        If Pd_cls() = False Then Return False
                        pd_Rs232.Write(str)
                End Select

                Return True
            Catch ex As Exception
                MsgBox("串口发送显示信息错误,请检查!!" + vbCrLf + ex.Message)
                Return False
            End Try
        End Function

        '***********************************************************************************************************************
        '函数名称:Function Pd_close()
        '函数功能:pd关闭串口
        '
        '函数出口参数:Bolean 是否成功
        '**************************************************************************************************
        '
        Public Function Pd_close() As Boolean
            ' Reports success when the display is disabled or the port is already closed, so it
            ' can be called unconditionally, for example on exit.
            If LOC_Int_pd_use = 0 Then Return True
            If pd_Rs232.IsOpen = False Then
                Return True
            Else
                Try
                    pd_Rs232.Close()
                    Return True
                Catch ex As Exception
                    MsgBox("串口关闭错误,请检查!!" + vbCrLf + ex.Message)
                    Return False
                End Try
            End If


        End Function

#End Region
        '******************************************************************************************************************************************
#Region "关闭计算机"
        ''' <summary>
        ''' Runs Win32Shutdown with the given argument strings on every Win32_OperatingSystem
        ''' instance. EnablePrivileges is set before InvokeMethod because WMI must enable the
        ''' caller's shutdown privilege for the call.
        ''' </summary>
        Private Sub ShutDown(ByVal ShutdownParams As String())
            Dim osClass As New ManagementClass("Win32_OperatingSystem")
            osClass.Get()
            osClass.Scope.Options.EnablePrivileges = True
            For Each osObject As ManagementObject In osClass.GetInstances
                osObject.InvokeMethod("Win32Shutdown", ShutdownParams)
            Next
        End Sub
        ''' <summary>
        ''' Passes the fixed argument pair "8", "4" to ShutDown; any exception from WMI propagates
        ''' to the caller.
        ''' </summary>
        Public Sub Computer_Close()
            ' 关闭计算机
            ShutDown(New String() {"8", "4"})
        End Sub
#End Region

    End Module

End Namespace
