' Converts database values into typed defaults, checks and reformats numbers typed into text
' boxes, searches combo boxes, grids, tables and arrays for case-insensitive matches, and loads
' lookup lists from the database. The text-box checks all go through one routine. Cmp_Val first
' tests the text as a number, and on failure tests it once more after CmpGs. The value is then
' range-checked against the MyVal limits and rewritten in a format chosen by a type key. The
' loaders run a query through CNmain.RunSql, then either return names as a string array or refill
' module-level arrays such as SysVal_Ck_Info, closing the reader in Finally whenever one was
' obtained. Option Compare Text makes string = comparisons and Select Case in this file ignore
' letter case.
Option Compare Text

Imports System.Data.OleDb
Imports System.Security.Cryptography

Imports System.Web

Namespace MyProg
Partial Module Mdl_公共子程序


#Region " 处理DbfieldVal,返回特定类型的数据"

    ''' <summary>
    ''' 将数据库值(可能包含Dbnull值)返回为 Boolean
    ''' </summary>
    Public Function OC_DbFiledVal_Ret_BooleanVal(ByVal V As Object) As Boolean
        ' DBNull maps to False. Any other value is converted by the implicit conversion on Return,
        ' inside the Try so that a failed cast also yields False.
        If IsDBNull(V) Then
            Return False
        Else
            Try
                Return V
            Catch ex As Exception
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' 将数据库值(可能包含Dbnull值)返回为 DecimalVal
    ''' </summary> 
    Public Function OC_DbFiledVal_Ret_DecimalVal(ByVal V As Object) As Decimal
        ' DBNull and non-numeric values both give 0. The Try also turns a failed conversion of a
        ' numeric-looking value, such as one out of Decimal range, into 0.
        If IsDBNull(V) Then
            Return 0
        Else
            Try
                If IsNumeric(V) = True Then
                    Return V
                Else
                    Return 0
                End If
            Catch ex As Exception
                Return 0
            End Try
        End If
    End Function

    ''' <summary>
    ''' 将数据库值(可能包含Dbnull值)返回为 DateVal
    ''' </summary>
    Public Function OC_DbFiledVal_Ret_DateVal(ByVal V As Object) As DateTime
        Dim Tv As DateTime
        If IsDBNull(V) Then
            ' A null date falls back to MyVal.OC_Min_Date. It goes through the same
            ' format-and-parse round trip as real dates, so both paths come out at the same
            ' precision.
            Return CDate(MyVal.OC_Min_Date.ToString(OC_format_DateTime))
        Else
            If IsDate(V) Then
                Tv = CDate(V)
                ' Formatting with OC_format_DateTime and parsing the text back drops any part of
                ' the value that the format does not print.
                Return CDate(Tv.ToString(OC_format_DateTime))
            Else
                Return CDate(MyVal.OC_Min_Date.ToString(OC_format_DateTime))
            End If
        End If
    End Function

#End Region


#Region " 判断类型 "

    ''' <summary>
    ''' 如果cmb中有相同的则将cmb.test设置为该相同值并返回true,否则返回false
    ''' </summary>
    ''' <param name="cmb">combox</param>
    ''' <param name="Val">Val</param>
    ''' <returns>存在则返回true;否则返回否则返回false</returns> 
    Public Function OC_Cmb_val_ExistAndSetValAndRetTrue_NoexistRetFalse(ByRef cmb As ComboBox, ByVal Val As String) As Boolean
        Dim i As Integer
        For i = 0 To cmb.Items.Count - 1
            ' Matching ignores case, but the combo text is set to the item's own spelling: with
            ' Val "abc" and an item "ABC", the text becomes "ABC". Only the first match is used.
            If Val.ToUpper = cmb.Items.Item(i).ToString.ToUpper Then
                cmb.Text = cmb.Items.Item(i).ToString
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' 判断指定的DatagridView是否有相同的值
    ''' </summary>
    ''' <param name="Dgv">DataGridView</param>
    ''' <param name="Colname">列名</param>
    ''' <param name="Val">值</param>
    ''' <param name="NoCheck_RowNum">排除指定行</param>
    ''' <returns>有则返回True,否则返回False</returns> 
    Public Function Is_Exist_Dgv_Have_Val(ByRef Dgv As DataGridView, ByVal Colname As String, ByVal Val As String, Optional ByVal NoCheck_RowNum As Integer = -1) As Boolean
        Dim Row As DataGridViewRow
        For Each Row In Dgv.Rows
            ' The default -1 matches no row index, so every row is checked. Pass the index of the
            ' row being edited so that it is not counted as a duplicate of itself.
            If Row.Index <> NoCheck_RowNum Then
                ' Convert.ToString turns an empty or null cell into "", so a search for "" matches
                ' blank cells.
                If Convert.ToString(Row.Cells.Item(Colname).Value).ToUpper = Val.ToUpper Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    '''<summary>
    '''检测录入数值是否有效（ 整型|小数）
    '''</summary> 
    Public Function Check_TextBox_To_DjJe(ByRef T As TextBox) As Boolean
        ' The "单价" key matches no explicit Case in the shared routine, so it falls to Case Else
        ' and uses the LOA_Str_dj_xsd format.
        Return Check_TextBox_To_DjJe_Or_SL_Or_ZK(T, "单价")
    End Function

    '''<summary>
    '''检测录入数值是否有效（ 小数）
    '''</summary> 
    Public Function Check_TextBox_To_Decimal(ByRef T As TextBox) As Boolean
        ' The key strings passed by these wrappers must equal the Case labels in
        ' Check_TextBox_To_DjJe_Or_SL_Or_ZK, otherwise the value is formatted by Case Else.
        Return Check_TextBox_To_DjJe_Or_SL_Or_ZK(T, "小数")
    End Function

    '''<summary>
    '''检测录入数值是否有效（ 整型）
    '''</summary> 
    Public Function Check_TextBox_To_Integer(ByRef T As TextBox) As Boolean
        Return Check_TextBox_To_DjJe_Or_SL_Or_ZK(T, "整数")
    End Function

    '''<summary>
    '''检测录入数值是否有效（ ZK）
    '''</summary> 
    Public Function Check_TextBox_To_ZK(ByRef T As TextBox) As Boolean
        Return Check_TextBox_To_DjJe_Or_SL_Or_ZK(T, "折扣")
    End Function

    '''<summary>
    '''检测录入数值是否有效，无效则提示，有效则替换
    '''</summary> 
    Private Function Cmp_Val(ByRef T As TextBox) As Boolean
        ' The counter limits the loop to two checks: the original text, then the text after one
        ' CmpGs rewrite.
        Dim i As Integer = 0
        Do
            If IsNumeric(T.Text) Then
                Return True
            End If
            i = i + 1
            ' After the first failure i is 1, so the text is rewritten and tested again. After a
            ' second failure i is 2 and the loop exits to the error message. The box keeps the
            ' CmpGs result even when it is still not numeric.
            If i <> 1 Then Exit Do
            T.Text = CmpGs(T.Text)
        Loop
        MsgBox("不是数值，录入有误！", MsgBoxStyle.Critical)
        Return False
    End Function

    '''<summary>
    '''检测录入数值是否有效
    '''</summary> 
    Private Function Check_TextBox_To_DjJe_Or_SL_Or_ZK(ByRef T As TextBox, ByVal Ret_Val_Type As String) As Boolean

        '先尝试转换 成数值, 成功者 处理成能录入的形式， 失败者由calc.f2()自动处理，再在此处处理
        If Cmp_Val(T) = False Then Return False
        '已能能转换成数值处理
        Dim Decimal_Val As Decimal
        ' Cmp_Val has already confirmed that the text is numeric, so this conversion is expected
        ' to succeed.
        Decimal_Val = CDec(T.Text)
        '大于最大值 或 小于最小值
        If Decimal_Val > MyVal.OC_Max_Val Or Decimal_Val < MyVal.OC_Min_Val Then
            ' Or evaluates both limit checks. A value exactly equal to OC_Max_Val or OC_Min_Val is
            ' accepted.
            MsgBox("录入的值过大或过小，请检查！", MsgBoxStyle.Critical)
            Return False
        End If

        '录入小数时  输入检测上限
        Select Case Ret_Val_Type
            Case "小数"
                T.Text = Decimal_Val.ToString(OC_format_Num)
            Case "折扣"
                '过大过小
                If Check_Zk_validate_Flag(Decimal_Val) = False Then Return False
                T.Text = Decimal_Val.ToString(OC_format_ZK_Xsd)
                ' Returns here directly; the result is the same as the shared Return True below.
                Return True
            Case "整数"  '结果只取整数
                Try
                    Dim Int_Val As Integer = 0
                    ' Convert.ToInt32 rounds to the nearest even integer on .5, so 2.5 becomes 2
                    ' and 3.5 becomes 4. A value outside the Int32 range throws and is replaced by
                    ' "0" below.
                    Int_Val = Convert.ToInt32(Decimal_Val)
                    T.Text = Int_Val.ToString
                Catch ex As Exception
                    T.Text = "0"
                End Try
            Case Else
                ' Every key without its own Case, including "单价", gets the LOA_Str_dj_xsd format.
                T.Text = Decimal_Val.ToString(LOA_Str_dj_xsd)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' 将src_cmb中的textrei内容复制到new_cmb中
    ''' </summary>
    ''' <param name="sou_cmb">被复制combox</param>
    ''' <param name="new_cmb">新的结果combox</param>
    ''' <returns>T:成功|F:失败</returns>  
    Public Function cmb_copy(ByVal sou_cmb As ComboBox, ByRef new_cmb As ComboBox) As Boolean
        Dim i As Integer
        Try
            ' A missing source reports failure without touching new_cmb. Other errors, such as a
            ' missing target, are caught and shown in a message box.
            If sou_cmb Is Nothing = True Then
                Return False
            End If

            ' Items are copied as their ToString text rather than as the original objects, after
            ' the target list is emptied. The source text is copied last so that it is not
            ' cleared.
            new_cmb.Items.Clear()
            For i = 0 To sou_cmb.Items.Count - 1
                new_cmb.Items.Add(sou_cmb.Items.Item(i).ToString)
            Next
            new_cmb.Text = sou_cmb.Text
            Return True
        Catch ex As Exception
            MessageBox.Show("cmb_copy 失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 检查Arry中有Find_Strval
    ''' </summary> 
    Public Function Check_arr_samp_strval(ByVal arr As String(), ByVal Find_Strval As String) As Boolean
        Dim i As Integer
        If arr Is Nothing = True Then
            Return False
        End If

        For i = 0 To arr.GetUpperBound(0)
            ' A Nothing element ends the search with False, so elements after it are never
            ' compared. For example, searching {"a", Nothing, "b"} for "b" gives False.
            If IsNothing(arr(i)) = True Then
                Return False
            End If

            If arr(i).ToUpper = Find_Strval.ToUpper Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' 提取arry数组中的非重复数组
    ''' </summary>
    ''' <param name="arr">string()数组</param>
    ''' <returns>返回无重复的数组</returns> 
    Public Function Check_arr_samp_ret_notsamp_arr_Lngval(ByVal arr As Long()) As Long()
        ' Builds the result in first-seen order, growing it by one element per new value with
        ' ReDim Preserve. Each input value is compared with all values kept so far.
        Dim i As Integer
        Dim R_arr As Long() = Nothing
        Dim max_index As Integer = -1
        Dim Find_flag As Boolean
        Dim i_R As Integer

        If arr Is Nothing = True Then
            ' A Nothing input returns Nothing. A zero-length input also returns Nothing, because
            ' the loop never runs and R_arr is never allocated.
            Return Nothing
        End If

        For i = 0 To arr.GetUpperBound(0)
            If IsNothing(arr(i)) = True Then
                Return Nothing
            End If

            Find_flag = False
            ' While max_index is -1 this inner loop does not run, so the first element is always
            ' kept.
            For i_R = 0 To max_index
                If R_arr(i_R) = arr(i) Then
                    Find_flag = True
                    Exit For
                End If
            Next

            If Find_flag = False Then
                max_index = max_index + 1
                ReDim Preserve R_arr(max_index)
                R_arr(max_index) = arr(i)
            End If
        Next

        Return R_arr
    End Function

    ''' <summary>
    ''' 提取arry数组中的非重复数组
    ''' </summary>
    ''' <param name="arr">string()数组</param>
    ''' <returns>返回无重复的数组</returns> 
    Public Function Check_arr_samp_ret_notsamp_arr_Intval(ByVal arr As Integer()) As Integer()
        ' Same algorithm as the Long version: {3, 1, 3, 2, 1} gives {3, 1, 2}, and an empty input
        ' returns Nothing.
        Dim i As Integer
        Dim R_arr As Integer() = Nothing
        Dim max_index As Integer = -1
        Dim Find_flag As Boolean
        Dim i_R As Integer

        If arr Is Nothing = True Then
            Return Nothing
        End If

        For i = 0 To arr.GetUpperBound(0)
            If IsNothing(arr(i)) = True Then
                Return Nothing
            End If

            Find_flag = False
            For i_R = 0 To max_index
                If R_arr(i_R) = arr(i) Then
                    Find_flag = True
                    Exit For
                End If
            Next

            If Find_flag = False Then
                max_index = max_index + 1
                ReDim Preserve R_arr(max_index)
                R_arr(max_index) = arr(i)
            End If
        Next

        Return R_arr
    End Function

    ''' <summary>
    ''' 提取arry数组中的非重复数组
    ''' </summary>
    ''' <param name="arr">string()数组</param>
    ''' <returns>返回无重复的数组</returns> 
    Public Function Check_arr_samp_ret_notsamp_arr_Strval(ByVal arr As String()) As String()
        Dim i As Integer
        Dim R_arr As String() = Nothing
        Dim max_index As String = -1
        Dim Find_flag As Boolean
        Dim i_R As Integer

        If arr Is Nothing = True Then
            Return Nothing
        End If

        For i = 0 To arr.GetUpperBound(0)
            If IsNothing(arr(i)) = True Then
                Return Nothing
            End If

            Find_flag = False
            For i_R = 0 To max_index
                ' Under Option Compare Text this = ignores case, so {"a", "B", "A", "b"} gives
                ' {"a", "B"}, keeping the spelling that appears first.
                If R_arr(i_R) = arr(i) Then
                    Find_flag = True
                    Exit For
                End If
            Next

            If Find_flag = False Then
                max_index = max_index + 1
                ReDim Preserve R_arr(max_index)
                R_arr(max_index) = arr(i)
            End If
        Next

        Return R_arr
    End Function

    ''' <summary>
    ''' 检查Arry中有Find_Intval
    ''' </summary> 
    Public Function Check_arr_samp_Intval(ByVal arr As Integer(), ByVal Find_Intval As Integer) As Boolean
        Dim i As Integer

        If arr Is Nothing = True Then
            Return False
        End If

        For i = 0 To arr.GetUpperBound(0)
            If IsNothing(arr(i)) = True Then
                Return False
            End If
            ' Linear search that returns at the first equal element. A Nothing array gives False.
            If arr(i) = Find_Intval Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' 判断数据表中是否有相同的值
    ''' </summary>
    ''' <param name="DT">数据表</param>
    ''' <param name="ColName">字段名</param>
    ''' <param name="Find_Strval">要查找的值 </param> 
    ''' <returns>有的话则返回该行， 不然返回-1</returns>
    Public Function Check_DT_samp_StrVal(ByRef DT As DataTable, ByVal ColName As String, ByVal Find_Strval As String) As Integer
        Dim i As Integer
        If DT Is Nothing = True Then
            Return -1
        End If
        For i = 0 To DT.Rows.Count - 1
            ' Returns the index of the first row whose column text matches, ignoring case. A
            ' DBNull field becomes "" through ToString, so it matches an empty search value.
            If DT.Rows.Item(i).Item(ColName).ToString.ToUpper = Find_Strval.ToUpper Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' 判断Dgv中是否有相同的值
    ''' </summary>
    ''' <param name="Dgv">dgv中</param>
    ''' <param name="ColName">字段名</param>
    ''' <param name="Find_Strval">要查找的值 </param> 
    ''' <returns>有的话则返回该行， 不然返回-1</returns>
    Public Function Check_Dgv_samp_StrVal(ByRef Dgv As DataGridView, ByVal ColName As String, ByVal Find_Strval As String) As Integer
        Dim i As Integer
        If Dgv Is Nothing = True Then
            Return -1
        End If

        ' A grid with no DataSource is treated as having no match, even if rows were added to it
        ' directly.
        If Dgv.DataSource Is Nothing = True Then
            Return -1
        End If

        For i = 0 To Dgv.Rows.Count - 1
            ' Returns the index of the first row in the Rows collection whose cell text matches,
            ' ignoring case.
            If Dgv.Rows.Item(i).Cells(ColName).Value.ToString.ToUpper = Find_Strval.ToUpper Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' 检查Cmb中有相同的值
    ''' </summary>
    ''' <param name="cmb">Cmb控件</param>
    ''' <param name="Find_Strval">要查找的值 </param> 
    ''' <returns>有的话则返回True， 没有则返回false</returns> 
    Public Function Check_CMB_samp_strval(ByRef cmb As ComboBox, ByVal Find_Strval As String) As Boolean
        Dim i As Integer
        For i = 0 To cmb.Items.Count - 1
            ' Same comparison as OC_Cmb_val_ExistAndSetValAndRetTrue_NoexistRetFalse, but only
            ' reports whether a match exists and does not change the combo text.
            If cmb.Items(i).ToString.ToUpper = Find_Strval.ToUpper Then
                Return True
            End If
        Next
        Return False
    End Function

#End Region

#Region "读取各信息到数组"
    ''' <summary>
    ''' 读取各信息到数组(有需要再增加)
    ''' </summary>
    ''' <param name="Item_Name">货品属性名称</param>
    ''' <returns>返回对应的数组</returns>
    ''' <remarks>以后读取这几个表的时候直接调用此函数即可</remarks> 
    Public Function Read_info_RetTOarr(ByVal Item_Name As String) As String()
        ' Three keys refill module arrays and return a one-element status array holding "True" or
        ' "false", so callers read s(0). The other named keys return lists. Any other name is used
        ' as the [项目] filter on the [类别] table.
        Select Case Item_Name
            Case "商品出版社"
                If Read_Cbs_Info() = True Then
                    Dim s As String() = New String(0) {}
                    s(0) = "True"
                    Return s
                Else
                    Dim s As String() = New String(0) {}
                    s(0) = "false"
                    Return s
                End If
            Case "库位"
                If Read_KWXX_Info() = True Then
                    Dim s As String() = New String(0) {}
                    s(0) = "True"
                    Return s
                Else
                    Dim s As String() = New String(0) {}
                    s(0) = "false"
                    Return s
                End If
            Case "仓库"
                If Read_CKXX_Info() = True Then
                    Dim s As String() = New String(0) {}
                    s(0) = "True"
                    Return s
                Else
                    Dim s As String() = New String(0) {}
                    s(0) = "false"
                    Return s
                End If
            Case "门店名称"
                Return Read_StoreName_Info()
            Case "机器编号"
                Return Read_Jqbh_Info("")
            Case "结算方式"
                Return Read_JSFS_Info()
            Case "会员类别"
                Return Read_Hylb_Info()
            Case Else
                Return Read_LB_Info(Item_Name)
        End Select
    End Function

    Private Function Read_LB_Info(ByVal Item_Name As String) As String()
        '商品货品
        Dim i As Integer
        Dim s(0) As String
        Dim R As OleDbDataReader = Nothing
        Try
            ' Single quotes in Item_Name are doubled so that the name stays inside the SQL string
            ' literal. Rows come back in [顺序] order.
            CNmain.RunSql("select [类别]  from [类别] where [项目]='" & Replace(Item_Name, "'", "''") & "' order by [顺序]", R)
            ' An empty result still returns one element holding "", so callers always get at least
            ' one entry.
            If R.HasRows = False Then
                ReDim s(0)
                s(0) = ""
                Return s
            End If
            Do While R.Read
                ' The first row replaces the initial array. Each later row grows it by one with
                ' ReDim Preserve, so the final length equals the row count.
                If i = 0 Then
                    ReDim s(i)
                Else
                    ReDim Preserve s(i)
                End If
                s(i) = R("类别")
                i = i + 1
            Loop
            Return s
        Catch Ex As Exception
            MsgBox("读取" & Item_Name & "出错！" & vbCrLf & vbCrLf & Ex.Message, MsgBoxStyle.Critical)
            ReDim s(0)
            s(0) = ""
            Return s
        Finally
            ' The reader is closed on every exit path, including the early Return for an empty
            ' result.
            If IsNothing(R) = False Then R.Close()
        End Try
    End Function

    Private Function Read_JSFS_Info() As String()
        '结算方式
        Dim i As Integer
        Dim s(0) As String
        Dim R As OleDbDataReader = Nothing
        Try
            ' Loads the settlement method names in [顺序] order, using the same empty-result and
            ' error handling as Read_LB_Info.
            CNmain.RunSql("select [名称] from [结算方式] " & "  order by [顺序] ", R)
            If R.HasRows = False Then
                ReDim s(0)
                s(0) = ""
                Return s
            End If
            Do While R.Read
                If i = 0 Then
                    ReDim s(i)
                Else
                    ReDim Preserve s(i)
                End If
                s(i) = R("名称")
                i = i + 1
            Loop
            Return s
        Catch Ex As Exception
            MsgBox("读取结算方式出错！" & vbCrLf & vbCrLf & Ex.Message, MsgBoxStyle.Critical)
            ReDim s(0)
            s(0) = ""
            Return s
        Finally
            If IsNothing(R) = False Then R.Close()
        End Try
    End Function

    '获取结算方式金额
    Public Function Get_JSFS_Je(ByVal Mc As String) As Decimal
        Dim R As OleDbDataReader = Nothing
        Try
            ' The name is quoted with doubled single quotes. If several rows share the name, only
            ' the first row read is used.
            CNmain.RunSql("select [金额] from [结算方式] where [名称]='" & Replace(Mc, "'", "''") & "'", R)
            If R.HasRows = False Then
                Return 0
            End If
            R.Read()
            ' A null or non-numeric amount becomes 0 through OC_DbFiledVal_Ret_DecimalVal. A
            ' missing name or a query error also gives 0.
            Return OC_DbFiledVal_Ret_DecimalVal(R("金额"))
        Catch Ex As Exception
            MsgBox("读取金额出错！" & vbCrLf & vbCrLf & Ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If IsNothing(R) = False Then R.Close()
        End Try
    End Function

    Private Function Read_CKXX_Info() As Boolean
        '仓库信息
        Dim i As Integer = 0
        Dim R As OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select [名称],[门店名称] from [仓库信息] " & "  order by [顺序] ", R)
            If R.HasRows = False Then
                ' An empty table still counts as success and leaves one blank entry, so
                ' SysVal_Ck_Info always has at least one element after a successful load.
                ReDim SysVal_Ck_Info(0)
                SysVal_Ck_Info(0).CkName = ""
                SysVal_Ck_Info(0).StoreName = ""
                Return True
            End If
            Do While R.Read
                If i = 0 Then
                    ' The array is rebuilt only when the first row arrives. If an error occurs
                    ' mid-loop, it keeps the rows read up to that point and the function returns
                    ' False.
                    ReDim SysVal_Ck_Info(i)
                Else
                    ReDim Preserve SysVal_Ck_Info(i)
                End If
                SysVal_Ck_Info(i).CkName = R("名称")
                SysVal_Ck_Info(i).StoreName = OC_DbFiledVal_Ret_StrVal(R("门店名称"))
                i = i + 1
            Loop
            Return True
        Catch Ex As Exception
            MsgBox("读取仓库信息出错！" & vbCrLf & vbCrLf & Ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(R) = False Then R.Close()
        End Try
    End Function

    Private Function Read_KWXX_Info() As Boolean
        '库位信息
        Dim i As Integer
        Dim R As OleDbDataReader = Nothing
        Try
            ' Sorting by 仓库 and then 名称 keeps the storage locations of each warehouse next to each
            ' other in SysVal_KW_Info.
            CNmain.RunSql("select 仓库,名称 from [库位信息]   order by 仓库,名称 ", R)
            If R.HasRows = False Then
                ' An empty table yields one blank entry and True, like Read_CKXX_Info.
                ReDim SysVal_KW_Info(0)
                SysVal_KW_Info(0).CkName = ""
                SysVal_KW_Info(0).KwName = ""
                Return True
            End If
            Do While R.Read
                If i = 0 Then
                    ReDim SysVal_KW_Info(i)
                Else
                    ReDim Preserve SysVal_KW_Info(i)
                End If
                SysVal_KW_Info(i).CkName = R("仓库")
                SysVal_KW_Info(i).KwName = OC_DbFiledVal_Ret_StrVal(R("名称"))
                i = i + 1
            Loop
            Return True
        Catch Ex As Exception
            MsgBox("读取库位信息出错！" & vbCrLf & vbCrLf & Ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(R) = False Then R.Close()
        End Try
    End Function

    Private Function Read_Cbs_Info() As Boolean
        '出版社信息
        Dim i As Integer
        Dim R As OleDbDataReader = Nothing
        Try
            ' Publishers are loaded in name order. Both fields are assigned directly from the
            ' reader.
            CNmain.RunSql("select [名称],[编号] from [出版社信息] " & "  order by [名称] ", R)
            If R.HasRows = False Then
                ' An empty table leaves one blank entry and counts as success, so a "True" status
                ' from Read_info_RetTOarr does not mean that any publisher exists.
                ReDim SysVal_Cbs_Info(0)
                SysVal_Cbs_Info(0).bh = ""
                SysVal_Cbs_Info(0).mc = ""
                Return True
            End If
            Do While R.Read
                If i = 0 Then
                    ReDim SysVal_Cbs_Info(i)
                Else
                    ReDim Preserve SysVal_Cbs_Info(i)
                End If
                SysVal_Cbs_Info(i).mc = R("名称")
                SysVal_Cbs_Info(i).bh = R("编号")
                i = i + 1
            Loop
            Return True
        Catch Ex As Exception
            MsgBox("读取出版社信息出错！" & vbCrLf & vbCrLf & Ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(R) = False Then R.Close()
        End Try
    End Function

#End Region

End Module
End Namespace
