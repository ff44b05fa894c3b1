' Drives a contactless IC card reader to issue, read, top up and debit stored-value cards, and
' looks card records up in a database. Each public card operation opens the reader with IC_init
' and selects the card to record its serial. It then loads and authenticates a key for sector 14
' (card number at block 56, name at block 57) or sector 15 (value block at block 60), makes the
' library call, and closes the port in Finally through IC_offline once opening succeeded. Card
' methods return an empty string on success and an error text otherwise, and leave read values in
' fields exposed by the Ret_ properties. Amounts cross the card as the decimal value times 100,
' truncated to an integer.
Option Compare Text

Class class_ic

    ''''''''''''''''''''''''''''''''''''''''''''
    '   读取IC卡模型
    ''''''''''''''''''''''''''''''''''''''''''''

    Dim status As String = New String(status, 20) '存放返回状态
    Dim cardtype As Integer
    ''' <summary>
    ''' Five bytes (indices 0 to 4). rf_card is passed snr(0) as the start of the serial buffer, and
    ''' hex_a is given a count of 4.
    ''' </summary>
    Dim snr(4) As Byte

    ''' <summary>
    ''' Sized to 8 characters for the text hex_a produces from the 4 serial bytes; the result is
    ''' copied into Read_ICNO.
    ''' </summary>
    Dim snr1 As String = New String(snr1, 8) '存放卡序列号

    Dim data As String = New String(data, 20)
    ''' <summary>
    ''' Receives block contents from rf_read in IC_read, which replaces it with a fresh 20-character
    ''' buffer before the card number read.
    ''' </summary>
    Dim databuff As String = New String(databuff, 20)


    ''' <summary>
    ''' IC_init fills indices 0 to 5 of both arrays before any operation. IC_chgpass passes their
    ''' first elements to rf_changeb3 as the key arguments for sectors 14 and 15.
    ''' </summary>
    Dim NewKeyA(6) As Byte
    Dim NewKeyB(6) As Byte
    ''' <summary>
    ''' Key text loaded in mode 0 by IC_chgpass. A card that does not accept it fails authentication
    ''' there, which for sector 14 is reported as a card possibly already in use.
    ''' </summary>
    Dim SouKey As String = "ffffffffffff" '
    Dim NewKey1 As String = "000000000000" ''第1扇区密码
    ''' <summary>
    ''' Loaded in mode 4 by IC_new after the key change, and by IC_read, IC_AddJE and IC_DecJE for
    ''' both sectors. Each of these reads or writes only after authenticating with this key.
    ''' </summary>
    Dim NewKey2 As String = "000000000000" ''第14扇区密码

    Dim sector As Integer
    Dim resetData(50) As Byte
    Dim reset_data As String = New String(reset_data, 50)

    Dim sendcmd(9) As Byte
    Dim returnData(255) As Byte
    Dim return_Data As String = New String(return_Data, 500)


    ''' <summary>
    ''' 用户卡号和用户姓名-写入IC卡的扇区
    ''' </summary>
    ''' <remarks></remarks>
    Private UserKhName_write_sector As Integer = 14

    ''' <summary>
    ''' 用户卡号-写入IC卡的地址
    ''' </summary>
    Private UserKh_write_address As Integer = UserKhName_write_sector * 4

    ''' <summary>
    ''' 用户姓名-写入IC卡的地址
    ''' </summary>
    Private UserName_write_address As Integer = UserKhName_write_sector * 4 + 1

    ''' <summary>
    ''' 充值金额-写入IC卡的扇区-块
    ''' </summary>
    ''' <remarks></remarks>
    Private CZJE_write_sector As Integer = 15

    ''' <summary>
    ''' 充值金额-写入IC卡的地址
    ''' </summary>
    Private CZJE_write_address As Integer = CZJE_write_sector * 4 '

    ''' <summary>
    ''' 读出的卡号
    ''' </summary>
    ''' <remarks></remarks>
    Dim Read_ICNO As String = ""
    ''' <summary>
    ''' 读出的用户卡号
    ''' </summary>
    ''' <remarks></remarks>
    Dim Read_UserKh As String = ""
    ''' <summary>
    ''' 读出的用户姓名
    ''' </summary>
    ''' <remarks></remarks>
    Dim Read_UserName As String = ""

    ''' <summary>
    ''' 读出的金额
    ''' </summary>
    ''' <remarks></remarks>
    Dim Read_Je As Decimal = 0.0

    ''' <summary>
    ''' 返回字符串的状态
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Ret_status() As String
        Get
            ' Text written by rf_get_status during IC_init; it is also echoed to the console when
            ' that call returns 0.
            Return status
        End Get
    End Property

    ''' <summary>
    ''' 返回读出的卡号
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Ret_ICNO() As String
        Get
            Return (Read_ICNO)
        End Get
    End Property

    ''' <summary>
    ''' 返回读出的用户卡号
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Ret_UserKh() As String
        Get
            Return (Read_UserKh)
        End Get
    End Property

    ''' <summary>
    ''' 返回读出的用户姓名
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Ret_UserName() As String
        Get
            Return (Read_UserName)
        End Get
    End Property

    ''' <summary>
    ''' 返回读出的金额
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Ret_JE() As Decimal
        Get
            Return (Read_Je)
        End Get
    End Property

    ''' <summary>
    ''' 返回错误代码文本
    ''' </summary>
    ''' <param name="st">返回码</param>
    ''' <returns>返回文本</returns>
    ''' <remarks></remarks>
    Private Function Ret_Err_text(st As Short) As String
        ' Zero maps to an empty string, matching the success convention of the card methods. Codes
        ' with no entry, such as -99, fall back to the generic prefix followed by the number.
        Select Case st
            Case 0
                Return ""
            Case 1
                Return "无卡"
            Case 2
                Return "CRC校验错"
            Case 3
                Return "值溢出"
            Case 4
                Return "未验证密码"
            Case 5
                Return "奇偶校验错"
            Case 6
                Return "通讯出错"
            Case 8
                Return "错误的序列号"
            Case 10
                Return "验证密码失败"
            Case 11
                Return "接收的数据位错误"
            Case 12
                Return "接收的数据字节错误"
            Case 14
                Return "Transfer错误"
            Case 15
                Return "写失败"
            Case 16
                Return "加值失败"
            Case 17
                Return "减值失败"
            Case 18
                Return "读失败"
            Case -16
                Return "PC与读写器通讯错误"
            Case -17
                Return "通讯超时"
            Case -32
                Return "打开通信口失败"
            Case -36
                Return "串口已被占用"
            Case -48
                Return "地址格式错误"
            Case -49
                Return "该块数据不是值格式"
            Case -50
                Return "长度错误"
            Case -64
                Return "值操作失败"
            Case -80
                Return "卡中的值不够减"
            Case Else
                Return "错误代码:" & st.ToString
        End Select

    End Function

    ''' <summary>
    ''' IC卡初始化. 内置了各种必要的初始化,所以初始化前无须再做任何的设置.
    ''' </summary>
    ''' <param name="sound_flag"></param>
    ''' <returns>返回空值表示成功,其他值表示失败</returns>
    ''' <remarks></remarks>
    Public Function IC_init(ByVal sound_flag As Boolean) As String

        Try

            ' Clearing the results first means a failure later on leaves empty values rather than
            ' the previous card's. It also means Ret_JE reads 0 after IC_AddJE or IC_DecJE, since
            ' neither reads the balance back.
            Read_ICNO = ""
            Read_UserKh = ""
            Read_UserName = ""
            Read_Je = 0.0


            NewKeyA(0) = &H0
            NewKeyA(1) = &H0
            NewKeyA(2) = &H0
            NewKeyA(3) = &H0
            NewKeyA(4) = &H0
            NewKeyA(5) = &H0

            NewKeyB(0) = &H0
            NewKeyB(1) = &H0
            NewKeyB(2) = &H0
            NewKeyB(3) = &H0
            NewKeyB(4) = &H0
            NewKeyB(5) = &H0

            ' A handle above 0 means the port opened. It is kept in icdev for every later library
            ' call until IC_offline.
            icdev = rf_init(LOA_Int_IC_PortNO, LOA_Int_IC_Baud)

            If icdev > 0 Then
                st = rf_get_status(icdev, status) '
                If st = 0 Then Console.WriteLine(status)
                If sound_flag Then st = rf_beep(icdev, 30)
            Else
                ' The failing handle is passed through Ret_Err_text. A handle of exactly 0 maps to
                ' empty text, so the message then ends without a reason.
                Return "端口通读初始化失败!" & Ret_Err_text(icdev)
            End If

            Return ""
        Catch ex As Exception
            ' The exception is shown and its message returned, so the caller still gets a
            ' non-empty string and treats the call as failed.
            MessageBox.Show("IC卡初始化失败!" & vbCrLf & ex.Message)
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' 关闭-断开
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IC_offline() As String

        ' Closes the handle opened by IC_init. The card methods call this from Finally only when
        ' IC_init had succeeded.
        st = rf_exit(icdev)
        If st = 0 Then
            Console.WriteLine("断开连接")
            Return ""
        Else
            Return "断开失败!"
        End If

    End Function

    ''' <summary>
    ''' 更改卡片的密码.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IC_chgpass() As String
        Dim keyaMode As Short
        Dim keycMode As Short
        Dim keybMode As Short
        Dim accBits As Short

        Try

            '读卡序列号, 取卡的序列号存入SnrHex
            st = (rf_card(icdev, 1, snr(0)))
            If st <> 0 Then Return Ret_Err_text(st)


            ' The serial is captured here as well, so Read_ICNO is set even when IC_chgpass runs
            ' on its own.
            hex_a(snr(0), snr1, 4)
            Read_ICNO = snr1

            ''IC卡密码, 加载密码到RC500
            st = rf_load_key_hex(icdev, 0, UserKhName_write_sector, SouKey)
            If st <> 0 Then Return Ret_Err_text(st)

            ''验证密码, 这句是必须的!
            st = rf_authentication(icdev, 0, UserKhName_write_sector)
            ' Authentication uses the same mode, 0, that rf_load_key_hex loaded the key into.
            ' Every load-and-authenticate pair in this class shares its mode argument.
            If st <> 0 Then Return "密码验证失败,请检查卡片是否已被使用-" & Ret_Err_text(st)


            ' These four values go to rf_changeb3 for sector 14, together with the first elements
            ' of NewKeyA and NewKeyB. Sector 15 below receives 6 for all four instead.
            keyaMode = 4        '4表示使用此区域的密码才能读取密码A 2(Fire+KeyA Read)
            keycMode = 4        '4表示使用此区域的密码才能写密码A (KeyA Write) 
            keybMode = 4        '4表示使用此区域的密码才能读此区域内容 
            accBits = 4         '4表示使用此区域的密码才能向此区域写内容


            '更改第14扇区密码
            st = rf_changeb3(icdev, UserKhName_write_sector, NewKeyA(0), keyaMode, keycMode, keybMode, accBits, 0, NewKeyB(0))
            If st <> 0 Then Return Ret_Err_text(st)


            keyaMode = 6        '6表示使用此区域的密码才能读取密码A 6(Firisable KEYA Read)
            keycMode = 6        '6表示使用此区域的密码才能写密码A (Firisable KEYA Write) 
            keybMode = 6        '6表示使用此区域的密码才能读此区域内容 
            accBits = 6         '6表示使用此区域的密码才能向此区域写内容

            ' Sector 15 gets its own key load and authentication before its change, in the same
            ' order used for sector 14.
            st = rf_load_key_hex(icdev, 0, CZJE_write_sector, SouKey)
            If st <> 0 Then Return Ret_Err_text(st)

            st = rf_authentication(icdev, 0, CZJE_write_sector)
            If st <> 0 Then Return Ret_Err_text(st)

            '更改第15扇区密码
            st = rf_changeb3(icdev, CZJE_write_sector, NewKeyA(0), keyaMode, keycMode, keybMode, accBits, 0, NewKeyB(0))
            If st <> 0 Then Return Ret_Err_text(st)

            Return ""

        Catch ex As Exception
            ' The exception is shown and also returned with a prefix, so IC_new still sees a
            ' non-empty result and stops issuing.
            MessageBox.Show("更改ic卡密码!" & vbCrLf & ex.Message)
            Return "更改ic卡密码!" & ex.Message

        End Try


    End Function

    ''' <summary>
    ''' 发新的IC卡
    ''' </summary>
    ''' <param name="UserKh"></param>
    ''' <param name="UserName"></param>
    ''' <param name="Cz_Je">充值的金额</param>
    ''' <param name="sound_flag"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IC_new(ByVal UserKh As String, ByVal UserName As String, ByVal Cz_Je As Decimal, ByVal sound_flag As Boolean) As String
        Dim isfalg_once As Boolean = False

        ' Inside Try, a blank name becomes a single space. A card number whose length differs from
        ' LOA_Int_IC_KH_Leng is rejected before the reader is opened, so a bad number never
        ' reaches the card.
        Try

            '进行空名称处理
            If UserName = "" Then UserName = " " '

            '1.卡号要求固定长度.不够补0   长度要求在设置界面-LOA_Int_IC_KH_Leng
            If UserKh.Length <> LOA_Int_IC_KH_Leng Then Return "发卡失败:" & vbCrLf & "卡号的字符长度不确认." & vbCrLf & _
                "长度要求=" & LOA_Int_IC_KH_Leng.ToString & vbCrLf & "可以在IC卡管理的设置页面进行调整!"

            '2.充值金额处理,把decimal转化为int
            Dim Cz_Je_int As Int32 = 0
            ' The conversion happens before the reader opens, so 12.345 becomes Int(1234.5) =
            ' 1234. An amount above about 21474836.47 no longer fits Int32 and throws, which the
            ' Catch reports without touching the card.
            JE_dec_TO_int(Cz_Je, Cz_Je_int)

            '3.发卡初始化(直到找到卡片).初始化成功,标志就表明,发卡的卡片已经在读卡器上面了.
            Dim init_str As String = "" '初始化的返回值--初始化IC卡是本项目中，初始化的第一步工作--括号内的函数来自读卡器库-begin-->rf_init()
            init_str = IC_init(sound_flag)
            If init_str <> "" Then Return "发卡失败:" & vbCrLf & init_str '初始化IC卡是本项目中，初始化的第一步工作--括号内的函数来自读卡器库-end-->rf_init()

            ' Set only after IC_init succeeds, so Finally closes the port only when one was
            ' opened, including on every early Return below.
            isfalg_once = True '成功初始化后就设置成true,不论成败一切善后工作-断开

            '4.更改密码--发卡的初始化(更改卡片密码)
            Dim ret_change As String = "" '更改密码
            ' IC_chgpass opens nothing itself; it works on the handle IC_init just opened and
            ' changes the keys of sectors 14 and 15. A card that rejects SouKey therefore stops
            ' issuance here.
            ret_change = IC_chgpass()
            If ret_change <> "" Then Return "发卡失败:" & vbCrLf & ret_change

            '5.验证密码,只有通过了通过了验证密码后,对卡片的一切读写操作才有效(不同的扇区可以用不同的密码)
            st = rf_load_key_hex(icdev, 4, UserKhName_write_sector, NewKey2)
            ' From here on the card is addressed in mode 4 with NewKey2. The key is loaded before
            ' the card is selected again below.
            If st <> 0 Then Return "发卡失败:" & vbCrLf & Ret_Err_text(st)

            '6.读卡序列号, 取卡的序列号存入SnrHex -必须！
            st = (rf_card(icdev, 1, snr(0)))
            If st <> 0 Then Return "发卡失败:" & vbCrLf & Ret_Err_text(st)

            ' The serial of the freshly selected card replaces Read_ICNO, after which sector 14 is
            ' authenticated in mode 4.
            hex_a(snr(0), snr1, 4)

            Read_ICNO = snr1

            '7.必须先验证密码后,才可以进行读写操作 
            st = rf_authentication(icdev, 4, UserKhName_write_sector) '验证密码--提示选择密码A还是密码B
            If st <> 0 Then Return "发卡失败:" & vbCrLf & Ret_Err_text(st)

            '8.写入卡号-IC数据
            data = UserKh
            ' The card number goes to block 56 (14 * 4) and the name to block 57 of the same
            ' sector, so the single authentication above precedes both writes.
            st = rf_write(icdev, UserKh_write_address, data) '写卡
            If st <> 0 Then Return "发卡失败:" & vbCrLf & Ret_Err_text(st)

            '9.写入用户姓名-IC数据
            data = UserName
            st = rf_write(icdev, UserName_write_address, data) '写卡
            If st <> 0 Then Return "发卡失败:" & vbCrLf & Ret_Err_text(st)

            '10.写入充值金额-初始化-ok.验证密码,只有通过了通过了验证密码后,对卡片的一切读写操作才有效(不同的扇区可以用不同的密码)
            st = rf_load_key_hex(icdev, 4, CZJE_write_sector, NewKey2)
            ' Sector 15 needs its own key load and authentication before its value block is
            ' written.
            If st <> 0 Then Return "发卡失败:" & vbCrLf & Ret_Err_text(st)

            st = rf_authentication(icdev, 4, CZJE_write_sector)
            If st <> 0 Then Return "发卡失败:" & vbCrLf & Ret_Err_text(st)


            ''写值,等于首次充值,必须是用rf_initval --没有充值过，不能用增加值！
            '初始化充值金额
            st = rf_initval(icdev, CZJE_write_address, Cz_Je_int)
            ' rf_initval sets block 60 to the integer amount. IC_AddJE and IC_DecJE only increment
            ' or decrement this block, so they rely on this step having run on the card.
            ' Ret_Err_text's text for -49 concerns a block not in value format.
            If st <> 0 Then Return "发卡失败:" & vbCrLf & Ret_Err_text(st)


            '返回成功
            Return ""

        Catch ex As Exception
            MessageBox.Show("发卡失败!" & vbCrLf & ex.Message)
            Return "发卡失败!" & ex.Message
        Finally

            ' The disconnect runs on success, early Return and exception alike. A failed
            ' disconnect is only shown, and the string already returned from Try or Catch is
            ' unchanged.
            If isfalg_once Then '11.善后断开连接
                If IC_offline() <> "" Then
                    MessageBox.Show("断开失败!")
                End If

            End If

        End Try

    End Function


    ''' <summary>
    ''' 将decimal类型的钱，转化为int-将金额乘以100转化为整数! ------（调用库函数）
    ''' </summary>
    ''' <param name="SouDecimalje">消费或者是充值的金额-要求decimal类型-正值</param>
    ''' <remarks></remarks>
    Private Sub JE_dec_TO_int(ByVal SouDecimalje As Decimal, ByRef NewIntje As Int32)

        ''转化为int- ---- 将金额乘以100转化为整数! ------（调用库函数）
        NewIntje = Int(SouDecimalje * 100)

    End Sub

    ''' <summary>
    ''' 将int类型的钱，转化为decimal-将金额除以100转化为小数!
    ''' </summary>
    ''' <param name="SouIntje"></param>
    ''' <param name="NewDecimalje"></param>
    ''' <remarks></remarks>
    Private Sub JE_int_TO_dec(ByVal SouIntje As Int32, ByRef NewDecimalje As Decimal)

        ''转化为decimal- -------- 将金额除以100转化为小数! ------（调用库函数）
        NewDecimalje = (SouIntje / 100).ToString("0.00")

    End Sub

    ''' <summary>
    '''通过固定长度读取的IC字符串会在末尾产生格式的空白填充符.[注意:空格转"\0"假设IC卡中已经存在脏数据,就会造成判断失败]
    ''' </summary>
    ''' <param name="str"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function del_emp_char(ByVal str As String) As String
        Dim i As Int32 = -1

        ' A NUL ends the text, so "12345678" followed by NULs gives "12345678". "Ann Lee" followed
        ' by NULs keeps its space, while "Ann Lee" with no NUL is cut at the space to "Ann".
        i = str.IndexOf(Chr(0))
        ' When the first NUL is at index 0 or absent, the space check runs. If neither check finds
        ' an index above 0, the string is returned unchanged, padding included.
        If i > 0 Then
            Return str.Substring(0, i)
        Else
            i = str.IndexOf(Chr(32))
            If i > 0 Then
                Return str.Substring(0, i)
            End If
        End If


        Return str
    End Function

    ''' <summary>
    ''' 读取IC卡-不局限于用户卡
    ''' </summary>
    ''' <param name="sound_flag"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IC_read(ByVal sound_flag As Boolean) As String

        Dim isfalg_once As Boolean = False

        Try

            '1.读卡初始化.[有此卡回]
            Dim init_str As String = "" '
            init_str = IC_init(sound_flag)
            If init_str <> "" Then Return "读卡失败:" & vbCrLf & init_str '初始化IC卡是本项目中，初始化的第一步工作--括号内的函数来自读卡器库-end-->rf_init()

            isfalg_once = True '成功初始化后就设置成true,不论成败一切善后工作-断开

            '2.读卡序列号, 取卡的序列号存入SnrHex -必须！
            st = (rf_card(icdev, 1, snr(0)))
            If st <> 0 Then Return "读卡失败:" & vbCrLf & Ret_Err_text(st)

            hex_a(snr(0), snr1, 4)

            ' Read_ICNO is set as soon as the card is selected, so it stays available even when a
            ' later authentication or read fails.
            Read_ICNO = snr1

            '3.验证密码. 初始化都是用4密码.
            '第14扇区密码
            st = rf_load_key_hex(icdev, 4, UserKhName_write_sector, NewKey2)
            If st <> 0 Then Return "读卡失败:" & vbCrLf & Ret_Err_text(st)

            '4.初始化(注意刚初始化过的卡片,必须用Key密码才能有验证权限)
            st = rf_authentication(icdev, 4, UserKhName_write_sector) '密码KeyB14
            ' Only mode 4 with NewKey2 is tried, so a card that does not accept that key fails
            ' here.
            If st <> 0 Then Return "读卡失败:密码验证失败,请检查卡片是否正确-" & Ret_Err_text(st)

            '5.读卡操作(前提必须是已经通过了验证的卡片 )
            '
            '用户卡号
            '
            st = rf_load_key_hex(icdev, 4, UserKhName_write_sector, NewKey2)
            If st <> 0 Then Return "读卡失败:" & vbCrLf & Ret_Err_text(st)

            st = rf_authentication(icdev, 4, UserKhName_write_sector)
            If st <> 0 Then Return "读卡失败:" & vbCrLf & Ret_Err_text(st)

            ' A fresh 20-character buffer for each read: reading a name with multi-byte characters
            ' shortens the string the call hands back, too short for the next card's 16 bytes.
            databuff = New String(Chr(0), 20)
            st = rf_read(icdev, UserKh_write_address, databuff) '
            If st <> 0 Then Return "读卡失败:" & vbCrLf & Ret_Err_text(st)

            ' Padding is removed by del_emp_char, and a longer result is cut to
            ' LOA_Int_IC_KH_Leng. With a length of 8, "123456789" becomes "12345678".
            Read_UserKh = del_emp_char(databuff)
            If Read_UserKh.Length > LOA_Int_IC_KH_Leng Then
                Read_UserKh = Read_UserKh.Substring(0, LOA_Int_IC_KH_Leng)
            End If

            ''
            ''用户姓名
            ''
            st = rf_read(icdev, UserName_write_address, databuff) '
            If st <> 0 Then Return "读卡失败:" & vbCrLf & Ret_Err_text(st)

            ' Block 57 is trimmed the same way as the card number, but its length is not limited.
            Read_UserName = del_emp_char(databuff)

            '6.读取充值金额
            Dim read_Je_int As Int32 = 0
            ' The balance is in sector 15, which needs its own key load and authentication before
            ' rf_readval.
            st = rf_load_key_hex(icdev, 4, CZJE_write_sector, NewKey2)
            If st <> 0 Then Return "读卡失败:" & vbCrLf & Ret_Err_text(st)

            st = rf_authentication(icdev, 4, CZJE_write_sector)
            If st <> 0 Then Return "读卡失败:" & vbCrLf & Ret_Err_text(st)

            ''
            ''充值金额
            ''
            st = rf_readval(icdev, CZJE_write_address, read_Je_int) '返回read_Je_int 变量!!!!!
            ' A zero status means read_Je_int holds the integer amount. JE_int_TO_dec then divides
            ' by 100 and formats with two decimals, so 1234 becomes 12.34 in Read_Je.
            If st <> 0 Then Return "读卡失败:" & vbCrLf & Ret_Err_text(st)

            ''把上一步读到的int类型的钱,转化为decimal类型的钱.
            JE_int_TO_dec(read_Je_int, Read_Je) '返回Read_Je 变量!!!!!


            Return ""

        Catch ex As Exception
            MessageBox.Show("读卡失败!" & vbCrLf & ex.Message)
            Return "读卡失败" & ex.Message
        Finally
            If isfalg_once Then '7.善后断开连接
                If IC_offline() <> "" Then
                    MessageBox.Show("断开失败!")
                End If

            End If

        End Try

    End Function

    ''' <summary>
    ''' IC卡充值-增加金额
    ''' </summary>
    ''' <param name="Add_JE"></param>
    ''' <param name="sound_flag"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IC_AddJE(ByVal Add_JE As Decimal, ByVal sound_flag As Boolean) As String


        Dim isfalg_once As Boolean = False

        Try

            Dim add_JE_int As Int32 = 0
            ' The amount is converted before the reader opens, so an amount too large for Int32
            ' fails without touching the card. The conversion truncates, so 0.019 adds 1.
            JE_dec_TO_int(Add_JE, add_JE_int)

            ' 用户卡号
            Dim init_str As String = "" '初始化的返回值--初始化IC卡是本项目中，初始化的第一步工作--括号内的函数来自读卡器库-begin-->rf_init()
            init_str = IC_init(sound_flag)
            If init_str <> "" Then Return "充值失败:" & vbCrLf & init_str '初始化IC卡是本项目中，初始化的第一步工作--括号内的函数来自读卡器库-end-->rf_init()

            isfalg_once = True '成功初始化后就设置成true,不论成败一切善后工作-断开

            '4.读卡序列号
            st = rf_card(icdev, 1, snr(0))
            If st <> 0 Then Return "充值失败:" & vbCrLf & Ret_Err_text(st)

            hex_a(snr(0), snr1, 4)

            ' Only the serial and the increment happen here. The new balance is not read back, so
            ' Ret_JE stays 0 from IC_init and IC_read is needed to see it.
            Read_ICNO = snr1

            '5. 充值金额
            Dim Ret_JE_int As Int32 = 0 '返回的钱
            st = rf_load_key_hex(icdev, 4, CZJE_write_sector, NewKey2)
            If st <> 0 Then Return "充值失败:" & vbCrLf & Ret_Err_text(st)

            st = rf_authentication(icdev, 4, CZJE_write_sector)
            If st <> 0 Then Return "充值失败:密码验证失败,请检查卡片是否正确-" & Ret_Err_text(st)

            ' rf_increment adds the integer amount to block 60, the block IC_new set up with
            ' rf_initval.
            st = rf_increment(icdev, CZJE_write_address, add_JE_int)
            If st <> 0 Then Return "充值失败:" & vbCrLf & Ret_Err_text(st)

            Return ""

        Catch ex As Exception
            MessageBox.Show("充值失败!" & vbCrLf & ex.Message)
            Return "充值失败" & ex.Message
        Finally
            If isfalg_once Then
                If IC_offline() <> "" Then
                    MessageBox.Show("断开失败!")
                End If

            End If

        End Try

    End Function

    ''' <summary>
    ''' IC卡扣金额
    ''' </summary>
    ''' <param name="Dec_JE">减少的金额</param>
    ''' <param name="sound_flag"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IC_DecJE(ByVal Dec_JE As Decimal, ByVal sound_flag As Boolean) As String

        Dim isfalg_once As Boolean = False

        Try

            '1.准备扣款金额,把decimal转化为int
            Dim Dec_JE_int As Int32 = 0
            ' This uses the same truncating conversion as IC_AddJE, so 9.999 debits 999.
            JE_dec_TO_int(Dec_JE, Dec_JE_int)

            '2.扣款初始化(直到找到卡片).初始化成功,标志就表明,发卡的卡片已经在读卡器上面了.
            Dim init_str As String = "" '初始化的返回值--初始化IC卡是本项目中，初始化的第一步工作--括号内的函数来自读卡器库-begin-->rf_init()
            init_str = IC_init(sound_flag)
            If init_str <> "" Then Return "扣款失败:" & vbCrLf & init_str '初始化IC卡是本项目中，初始化的第一步工作--括号内的函数来自读卡器库-end-->rf_init()

            isfalg_once = True '成功初始化后就设置成true,不论成败一切善后工作-断开

            '3. 读卡序列号
            st = rf_card(icdev, 1, snr(0))
            If st <> 0 Then Return "扣款失败:" & vbCrLf & Ret_Err_text(st)

            hex_a(snr(0), snr1, 4)

            Read_ICNO = snr1
            '5.减值,与充值-金额是同一扇区的-相同的代码不同的操作
            Dim Ret_JE_int As Int32 = 0 '返回的钱

            st = rf_load_key_hex(icdev, 4, CZJE_write_sector, NewKey2)
            If st <> 0 Then Return "扣款失败:" & vbCrLf & Ret_Err_text(st)

            ' Sector 15 is authenticated in mode 4, as for a top-up. The decrement that follows
            ' reports failure only through its status code, and Ret_Err_text gives code -80 a text
            ' saying the value is too small to subtract.
            st = rf_authentication(icdev, 4, CZJE_write_sector)
            If st <> 0 Then Return "扣款失败:密码验证失败,请检查卡片是否正确-" & Ret_Err_text(st)

            ''减值---减少消费金额
            ''
            ''消费-减少卡里的金额,小于0 就不能消费
            st = rf_decrement(icdev, CZJE_write_address, Dec_JE_int)
            '扣款
            If st <> 0 Then Return "扣款失败:" & vbCrLf & Ret_Err_text(st)


            '返回成功
            Return ""
        Catch ex As Exception
            MessageBox.Show("扣款失败!" & vbCrLf & ex.Message)
            Return "扣款失败" & ex.Message
        Finally

            If isfalg_once Then '11.善后断开连接
                If IC_offline() <> "" Then
                    MessageBox.Show("断开失败!")
                End If

            End If

        End Try


    End Function


    ''' <summary>
    ''' 从DB查找IC卡是否已存在库中
    ''' </summary>
    ''' <param name="ickh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function check_ic_kh_exist(ByVal ickh As String) As Boolean

        Dim Mysql As String = ""
        Dim rs As OleDb.OleDbDataReader = Nothing '
        Try

            ' Single quotes in the card number are doubled so the number stays inside the SQL
            ' string literal; any returned row means the number exists.
            Mysql = "select 卡号  from IC卡 where 卡号='" & Replace(ickh, "'", "''") & "'"
            CNmain.RunSql(Mysql, rs)
            If rs.HasRows Then Return True

            Return False

        Catch ex As Exception
            ' An error is shown and reported as False, so callers cannot tell a failed query from
            ' an absent card number.
            MsgBox("查找IC卡的卡号是否存在出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            ' The reader is closed whether a row was found, none was, or the query threw, provided
            ' RunSql assigned it.
            If Not IsNothing(rs) Then rs.Close()
        End Try


    End Function

    ''' <summary>
    ''' 从DB查找IC卡是否是停用状态
    ''' </summary>
    ''' <param name="ickh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function check_ic_kh_stop(ByVal ickh As String) As Boolean

        Dim Mysql As String = ""
        Dim rs As OleDb.OleDbDataReader = Nothing '
        Try

            ' Matches only rows for this number whose 停用 flag is true, so an absent number and an
            ' active card both give False.
            Mysql = "select  停用  from IC卡 where 卡号='" & Replace(ickh, "'", "''") & "' and 停用=true"
            CNmain.RunSql(Mysql, rs)
            If rs.HasRows Then Return True

            Return False

        Catch ex As Exception
            MsgBox("检查IC卡的卡号是否停用出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try

    End Function

    ''' <summary>
    ''' 从DB查找IC卡的金额
    ''' </summary>
    ''' <param name="ickh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_IC_kh_je_From_DB(ByVal ickh As String) As Decimal

        Dim Mysql As String = ""
        Dim rs As OleDb.OleDbDataReader = Nothing '
        Try

            Mysql = "select  金额  from IC卡 where 卡号='" & Replace(ickh, "'", "''") & "'"
            CNmain.RunSql(Mysql, rs)
            ' Only the first matching row's 金额 is read and converted. With no row, or on error,
            ' the result is 0, the same as a card whose stored amount is 0.
            If rs.HasRows Then

                rs.Read()

                Return MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(rs("金额"))

            End If

            Return 0.0

        Catch ex As Exception
            MsgBox("从DB读取IC卡的金额失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0.0
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try

    End Function

End Class
