' Looks up and formats entries of the hierarchical [类别] table, and provides shared string,
' numbering, TreeView and null-handling helpers. In [类别], each row has a 项目 type, a 类别层次 depth (1
' is the top) and a 顺序 sort key. The category walkers rely on rows sorted by 顺序 being in
' depth-first order, so a category's whole subtree follows it directly. They read the rows once
' through CNmain.RunSql and track the current depth to find ancestors, descendants or direct
' children. The tree loaders use the same ordering to attach each row under the most recent node
' one level up, and colour the node matching Loc_Str_Default_SPLB. Option Compare Text makes the
' `=` string comparisons below case-insensitive; the String.Replace method calls are not affected.
Option Compare Text
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.OEM_NORLEREL

Namespace MyProg
Partial Module Mdl_公共子程序

    '没有数据库操作
    '获取类别中已有的某类别的层次及以前的所有父类，例如：商品种类->食品->副食->酱料调味 '用于：商品导入
    Public Function OC_Get_lb_UPMC_FullPath_ret_arr(ByVal Lbmc As String, ByVal Item_Type As String) As String()
        ' Stays Nothing unless the named category is found, so a missing category also returns
        ' Nothing.
        Dim ret_arr() As String = Nothing


        If Item_Type = "" Then
            Return Nothing
        End If

        Dim DR As OleDb.OleDbDataReader = Nothing
        Dim Cur_CS As Integer = -1

        Try
            ' Rows are read in descending 顺序, so after the target the reader moves back through
            ' the rows that precede it in tree order, where its ancestors lie.
            Call CNmain.RunSql("select  [类别],[类别层次] from [类别] where  [项目]='" & Item_Type.Replace("'", "''") & "' order by [顺序] desc", DR)
            If DR.HasRows = False Then
                '没有查询到结果
                Return Nothing
            End If
            ' Cs holds the depth currently being climbed from; it starts at the target's depth and
            ' drops by one each time an ancestor is taken.
            Dim Cs As Integer = -1
            Dim Finded As Boolean = False
            While DR.Read
                If Finded = False Then
                    ' Case-insensitive name match; only the first matching row in descending order
                    ' is used as the start.
                    If DR("类别").ToString.ToLower() = Lbmc.ToLower Then
                        '已经找到 则设置寻找层数
                        Cs = CInt(DR("类别层次"))
                        Finded = True

                        Cur_CS = Cur_CS + 1
                        ReDim Preserve ret_arr(Cur_CS)
                        ret_arr(Cur_CS) = DR("类别").ToString
                    End If
                Else
                    '已经找到 则寻找临近父类 或非父类退出
                    If CInt(DR("类别层次")) >= Cs Then
                        Continue While
                    End If
                    ' Example: target 酱料调味 at depth 4 gives {"酱料调味","副食","食品","商品种类"}, with the
                    ' target first and the root last.
                    Cs = Cs - 1
                    Cur_CS = Cur_CS + 1
                    ReDim Preserve ret_arr(Cur_CS)
                    ret_arr(Cur_CS) = DR("类别").ToString
                    '检查是否已经到顶级
                    If CInt(DR("类别层次")) = 1 Then
                        Exit While
                    End If
                End If

            End While


            Return ret_arr

        Catch ex As Exception
            ' Any database or conversion error is reported to the caller only as Nothing.
            Return Nothing
        Finally
            '关闭
            If Not IsNothing(DR) Then DR.Close()

        End Try
    End Function

    '没有数据库操作
    '返回类别的所有子类，并合并成为字符串返回 '用于分析查询sql条件时使用
    Public Function OC_Get_lb_Son(ByVal LbName As String, ByVal Item_Type As String) As String


        ' The result is a quoted, comma-separated list that always starts with the category
        ' itself, in the form used inside an SQL IN (...) list.
        Dim ret_str As String = "'" & LbName & "'"


        If Item_Type = "" Then
            Return (ret_str)
        End If

        Dim DR As OleDb.OleDbDataReader = Nothing
        Try
            ' Ascending 顺序 puts every descendant directly after the category, before the next row
            ' at the same or a shallower depth.
            Call CNmain.RunSql("select [类别],[类别层次] from [类别] where [项目]='" & Item_Type.Replace("'", "''") & "' order by [顺序]", DR)

            If DR.HasRows = False Then
                '没有查询到结果 则返回本身
                Return (ret_str) '表示获取失败 
            End If
            Dim Cs As Integer = -1
            Dim Finded As Boolean = False
            While DR.Read
                If Finded = False Then
                    If DR("类别").ToString.ToLower() = LbName.ToLower Then
                        '已经找到 则设置寻找层数
                        Cs = CInt(DR("类别层次"))
                        Finded = True
                    End If
                Else
                    '已经找到 则寻找临近子类 或非子类退出
                    If CInt(DR("类别层次")) <= Cs Then
                        Exit While
                    End If
                    ' Example: 食品 at depth 2 followed by 副食 (3) and 酱料调味 (4), then 饮品 (2), gives
                    ' "'食品','副食','酱料调味'".
                    ret_str = ret_str & ",'" & DR("类别").ToString & "'"

                End If
            End While
            If Right(ret_str, 1) = "," Then ret_str = Left(ret_str, ret_str.Length - 1)

            Return (ret_str)
        Catch ex As Exception
            ' On error, the list built so far is returned, which is at least the category itself.
            Return (ret_str)
        Finally
            '关闭
            If Not IsNothing(DR) Then DR.Close()
        End Try

    End Function

    '没有数据库操作
    '检查类别是否存在
    Public Function OC_Get_lb_exist(ByVal LbName As String, ByVal Item_Type As String) As Boolean

        If Item_Type = "" Then
            Return (False)
        End If

        If LbName = "" Then
            Return (False)
        End If

        Dim DR As OleDb.OleDbDataReader = Nothing
        Try
            ' The match on the name is done in SQL, so case handling depends on the database,
            ' unlike the ToLower comparisons elsewhere in this module.
            Call CNmain.RunSql("select [类别],[类别层次] from [类别] where [项目]='" & Item_Type.Replace("'", "''") & "' and 类别='" & LbName.Replace("'", "''") & "'", DR)

            Return (DR.HasRows)
        Catch ex As Exception
            ' Unlike the other lookups here, a failure is shown to the user before False is
            ' returned.
            MessageBox.Show("检查类别是否存在失败!" & vbCrLf & ex.Message)
            Return (False)
        Finally
            '关闭
            If Not IsNothing(DR) Then DR.Close()
        End Try

    End Function

    '没有数据库操作 
    '获取类别的始层类别，并合并成为字符串返回，类别名称为”“时则全部一级类别也可指定类别名称，返回按照顺序排列的指定类别名称的第一层的所有子目录字符串
    Public Function OC_Get_lb_First(ByVal LbName As String, ByVal Item_Type As String) As String
        ' The result is a comma-separated list of quoted names; it is empty when nothing matches
        ' or an error occurs.
        Dim ret_str As String = ""

        If Item_Type = "" Then
            Return (ret_str)
        End If

        Dim DR As OleDb.OleDbDataReader = Nothing
        Try
            '处理特殊情况则是空字符串
            If LbName = "" Then
                ' With no category name given, all depth-1 categories are returned in 顺序 order.
                Call CNmain.RunSql("select [类别],[类别层次] from [类别] where [项目]='" & Item_Type.Replace("'", "''") & "' and 类别层次=1 order by [顺序]", DR)

                If DR.HasRows = False Then
                    '没有查询到结果
                    Return ("") '表示获取失败 
                End If

                While DR.Read

                    ret_str = ret_str & ",'" & DR("类别").ToString & "'"

                End While
                ' Each name is appended with a leading comma, so Trim removes the extra comma
                ' before the first name.
                ret_str = ret_str.Trim(",")
                Return (ret_str)

            End If
            '处理正常情况
            Call CNmain.RunSql("select [类别],[类别层次] from [类别] where [项目]='" & Item_Type.Replace("'", "''") & "' order by [顺序]", DR)

            If DR.HasRows = False Then
                '没有查询到结果 则返回本身
                Return (ret_str) '表示获取失败 
            End If
            Dim Finded As Boolean = False
            Dim Cs As Integer = -1
            While DR.Read
                If Finded = False Then
                    If DR("类别").ToString.ToLower() = LbName.ToLower Then
                        '已经找到 则设置寻找层数
                        Cs = CInt(DR("类别层次"))
                        ' Cs becomes the depth of direct children, one below the named category.
                        Cs = Cs + 1
                        Finded = True
                    End If
                Else
                    '已经找到 则寻找子类 或非子类退出
                    If CInt(DR("类别层次")) < Cs Then
                        Exit While
                    End If
                    ' Grandchildren and deeper rows are skipped, so only direct children are
                    ' listed. Example: 食品 (2) with 副食 (3), 酱料调味 (4) and 饮料 (3) gives "'副食','饮料'".
                    If CInt(DR("类别层次")) > Cs Then
                        Continue While
                    End If
                    ret_str = ret_str & ",'" & DR("类别").ToString & "'"

                End If
            End While
            ret_str = ret_str.Trim(",")
            Return (ret_str)
        Catch ex As Exception
            Return (ret_str)
        Finally
            '关闭

            If Not IsNothing(DR) Then DR.Close()
        End Try

    End Function

    '没有数据库操作
    '检查合法性，防止sql注入，返回正确性，错误则返回空字符串
    Public Function OC_Str_Rules(ByVal Str As String) As String
        '检查合法性，返回正确性，错误则返回空字符串

        If IsDBNull(Str) Then Return ""


        ' Quotes, tabs and line breaks are removed outright. The result cannot be turned back into
        ' the input, unlike the &xx; encoding further down.
        Str = Str.Replace("'", "")
        Str = Str.Replace("""", "")
        Str = Str.Replace(vbTab, "")
        Str = Str.Replace(vbCr, "")
        Str = Str.Replace(vbLf, "")
        Str = Str.Replace(Chr(9), "")
        '       "[" to "&5B;" 
        '       "]" to "&5D;"
        Str = Str.Replace("[", "【")
        ' ASCII square brackets become full-width 【】, so they no longer act as field-name
        ' delimiters in SQL text.
        Str = Str.Replace("]", "】")
        '这两个不能进行转换，否则会出现字符串超长的问题！
        '       "(" to "&28;"
        '       ")" to "&29;"
        Str = Str.Replace("(", "（")
        ' Parentheses become full-width （） instead of &28;/&29; codes, so the text keeps its
        ' length.
        Str = Str.Replace(")", "）")


        Return Str

    End Function

    '没有数据库操作
    '将字符串转换为内部16进制数字保存防止sql注入
    Public Function OC_Str_Rules_BZ_to_zy(ByVal Str As String) As String
        'to "&10;"
        'return to "&13;"
        '"\" to "&FXG;"
        '"/" to "&2f;"
        '"&" to "&26;"
        '""" to "&22;"
        '"space" to "&20;"
        '">" to "&3E;"
        '"<" to "&3C;"

        '"%" to "&25;"
        '"#" to "&23;"
        '"=" to "&3D;"

        '"!" to "&21;"
        '"?" to "&3F;"

        '"+" to "&2B;"
        '"`" to "&60;"
        '"'" to "&27;"
        '"(" to "&28;"
        '")" to "&29;"
        '"[" to "&5B;"
        '"]" to "&5D;" 

        Dim i As Integer
        ' Holds one input character and its encoded form.
        Dim Loc_str As String

        If IsNothing(Str) Then Str = ""
        If IsDBNull(Str) Then Str = ""
        ' The Con_NotStr marker value is treated the same as an empty input.
        If Str = Con_NotStr Then Str = ""
        '检查文字
        If Str = "" Then Return ("")

        OC_Str_Rules_BZ_to_zy = ""
        ' Each character is encoded on its own, and "&" is replaced first. This way, the "&"
        ' inside codes produced in this step is never encoded again. Example: "a b&" becomes
        ' "a&20;b&26;".
        For i = 0 To Str.Length - 1
            Loc_str = Str.Substring(i, 1)
            Loc_str = Loc_str.Replace("&", "&26;")
            Loc_str = Loc_str.Replace(Chr(10), "&10;")
            Loc_str = Loc_str.Replace(Chr(13), "&13;")
            Loc_str = Loc_str.Replace(Chr(92), "&FXG;")
            Loc_str = Loc_str.Replace(Chr(47), "&2f;")
            Loc_str = Loc_str.Replace(Chr(34), "&22;")
            Loc_str = Loc_str.Replace(" ", "&20;")
            Loc_str = Loc_str.Replace(Chr(62), "&3E;")
            Loc_str = Loc_str.Replace(Chr(60), "&3C;")

            Loc_str = Loc_str.Replace(Chr(37), "&25;")
            Loc_str = Loc_str.Replace(Chr(35), "&23;")
            Loc_str = Loc_str.Replace(Chr(61), "&3D;")
            Loc_str = Loc_str.Replace(Chr(33), "&21;")
            Loc_str = Loc_str.Replace(Chr(63), "&3F;")

            Loc_str = Loc_str.Replace(Chr(43), "&2B;")
            Loc_str = Loc_str.Replace(Chr(96), "&60;")
            Loc_str = Loc_str.Replace(Chr(39), "&27;")
            Loc_str = Loc_str.Replace("(", "&28;")
            Loc_str = Loc_str.Replace(")", "&29;")
            Loc_str = Loc_str.Replace("[", "&5B;")
            Loc_str = Loc_str.Replace("]", "&5D;")
            ' Appends the encoded character to the function's return value, which was cleared to
            ' "" just before the loop.
            OC_Str_Rules_BZ_to_zy = OC_Str_Rules_BZ_to_zy & Loc_str
        Next
    End Function

    '没有数据库操作 
    '将16进制内部数字转换为字符
    Public Function OC_Str_Rules_BZ_to_char(ByVal Str As String) As String
        'to "&10;"
        'return to "&13;"
        '"\" to "&FXG;"
        '"/" to "&2f;"
        '"&" to "&26;"
        '""" to "&22;"
        '"space" to "&20;"
        '">" to "&3E;"
        '"<" to "&3C;"

        '"%" to "&25;"
        '"#" to "&23;"
        '"=" to "&3D;"

        '"!" to "&21;"
        '"?" to "&3F;"

        '"+" to "&2B;"
        '"`" to "&60;"
        '"'" to "&27;"
        '"(" to "&28;"
        '")" to "&29;"
        '"[" to "&5B;"
        '"]" to "&5D;" 

        Dim Loc_str As String

        ' Reverses the &xx; codes written by OC_Str_Rules_BZ_to_zy, as fixed replacements over the
        ' whole string in the order listed. Nothing and the Con_NotStr marker decode to "".
        Loc_str = Str
        If IsNothing(Loc_str) Then Loc_str = ""
        If IsDBNull(Loc_str) Then Loc_str = ""
        If Loc_str = Con_NotStr Then Loc_str = ""
        '检查文字
        Loc_str = Loc_str.Replace("&10;", Chr(10))
        Loc_str = Loc_str.Replace("&13;", Chr(13))
        Loc_str = Loc_str.Replace("&FXG;", Chr(92))
        Loc_str = Loc_str.Replace("&2f;", Chr(47))
        Loc_str = Loc_str.Replace("&26;", "&")
        Loc_str = Loc_str.Replace("&22;", Chr(34))
        Loc_str = Loc_str.Replace("&20;", " ")
        Loc_str = Loc_str.Replace("&3E;", Chr(62))
        Loc_str = Loc_str.Replace("&3C;", Chr(60))

        Loc_str = Loc_str.Replace("&25;", Chr(37))
        Loc_str = Loc_str.Replace("&23;", Chr(35))
        Loc_str = Loc_str.Replace("&3D;", Chr(61))
        Loc_str = Loc_str.Replace("&21;", Chr(33))
        Loc_str = Loc_str.Replace("&3F;", Chr(63))

        Loc_str = Loc_str.Replace("&2B;", Chr(43))
        Loc_str = Loc_str.Replace("&60;", Chr(96))
        Loc_str = Loc_str.Replace("&27;", Chr(39))
        Loc_str = Loc_str.Replace("&28;", "(")
        Loc_str = Loc_str.Replace("&29;", ")")
        Loc_str = Loc_str.Replace("&5B;", "[")
        Loc_str = Loc_str.Replace("&5D;", "]")

        Return Loc_str

    End Function

    '没有数据库操作
    '单号加1显示，国际方式
    Public Function OC_Bh_Add_1(ByVal Bh As String) As String
        Try
            Dim i, j As Long
            Dim Asc_Char As String
            ' The input is returned unchanged when it is empty or does not end in a digit.
            OC_Bh_Add_1 = Bh
            If OC_Bh_Add_1 = "" Then Exit Function
            '检查最后数字串长度
            Asc_Char = ""
            ' Scans from the end and stops at the first non-digit. i ends one past the number of
            ' trailing digits, or at Length+1 when every character is a digit.
            For i = 1 To Bh.Length
                Asc_Char = Bh.Substring(Bh.Length - i, 1)
                If Asc(Asc_Char) > 57 Or Asc(Asc_Char) < 48 Then Exit For
            Next

            If i > 1 Then
                '对号码进行加1
                Asc_Char = ""
                For j = 1 To i - 1
                    ' Builds a "0" mask as wide as the trailing digits, so leading zeros are kept
                    ' after adding 1.
                    Asc_Char = Asc_Char & "0"
                Next
                OC_Bh_Add_1 = Bh.Substring(0, Bh.Length - i + 1)
                ' Example: "AB009" gives i=4, prefix "AB", 9+1 formatted "000", so the result is
                ' "AB010". "999" becomes "1000", because a wider number overflows the mask instead
                ' of wrapping.
                OC_Bh_Add_1 = OC_Bh_Add_1 & (CLng(Bh.Substring(Bh.Length - i + 1, i - 1)) + 1).ToString(Asc_Char)

            End If

        Catch ex As Exception
            ' Errors, such as a digit run too long for CLng, give "".
            Return ""
        End Try

    End Function

    '装载类别 没有验证无库操作  用于：类别窗口
    Public Sub OC_Treeview_Load_lb(ByVal TVLB As TreeView, ByVal Item_Type As String, Optional ByRef ret_info_mc_arr() As String = Nothing)

        ' Optionally returns every category name in load order to the caller, including rows whose
        ' depth does not get a tree node.
        ret_info_mc_arr = Nothing
        Dim Cur_ret_mc_arr As Integer = -1

        If Item_Type = "" Then Exit Sub

        ' The province/city/district tree comes from a different table, so it is loaded by
        ' OC_Treeview_Load_lb_ssq instead.
        If Item_Type = "省市区" Then Call OC_Treeview_Load_lb_ssq(TVLB, Item_Type, ret_info_mc_arr) : Exit Sub

        Dim Cur_level As Integer
        TVLB.Nodes.Clear()
        '网店客户需要确认版本
        If Item_Type = "客户" Then
            ' For 客户, the tree is left cleared and empty when QEM_NORLEREL_msf_no_dispdata("kh")
            ' returns False.
            If QEM_NORLEREL_msf_no_dispdata("kh") = False Then Exit Sub
        End If

        Dim DR As OleDb.OleDbDataReader = Nothing
        Try
            Call CNmain.RunSql("select 类别层次,类别 from [类别] where [项目]='" & Item_Type.Replace("'", "''") & "' order by [顺序]", DR)

            ' These variables hold the latest node at each depth: napl for depth 1, nap for 2,
            ' napl2 to napl8 for 3 to 9, and npl for 10.
            Dim napl, napl2, napl3, napl4, napl5, napl6, napl7, napl8 As New TreeNode

            Dim nap, npl As New TreeNode
            While DR.Read
                Cur_ret_mc_arr = Cur_ret_mc_arr + 1
                ReDim Preserve ret_info_mc_arr(Cur_ret_mc_arr)
                ret_info_mc_arr(Cur_ret_mc_arr) = DR("类别").ToString

                Cur_level = DR("类别层次")
                ' Each row is added under the latest node one depth above it, which depends on the
                ' depth-first 顺序 order. Depths outside 1–10 get no node.
                Select Case Cur_level
                    Case 1      '层次
                        ' Key and text are both the category name. Image index 0 is used when the
                        ' node is not selected and 1 when it is.
                        napl = TVLB.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        napl.Tag = DR("类别").ToString
                        ' Paints the node red when it is the default product category.
                        Default_SPLB_Set_Style(napl, Item_Type)
                    Case 2      '层次
                        nap = napl.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        nap.Tag = DR("类别").ToString
                        Default_SPLB_Set_Style(nap, Item_Type)

                    Case 3      '层次
                        napl2 = nap.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        napl2.Tag = DR("类别").ToString
                        Default_SPLB_Set_Style(napl2, Item_Type)
                    Case 4      '层次
                        napl3 = napl2.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        napl3.Tag = DR("类别").ToString
                        Default_SPLB_Set_Style(napl3, Item_Type)
                    Case 5      '层次
                        napl4 = napl3.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        napl4.Tag = DR("类别").ToString
                        Default_SPLB_Set_Style(napl4, Item_Type)
                    Case 6      '层次
                        napl5 = napl4.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        napl5.Tag = DR("类别").ToString
                        Default_SPLB_Set_Style(napl5, Item_Type)
                    Case 7      '层次
                        napl6 = napl5.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        napl6.Tag = DR("类别").ToString
                        Default_SPLB_Set_Style(napl6, Item_Type)
                    Case 8      '层次
                        napl7 = napl6.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        napl7.Tag = DR("类别").ToString
                        Default_SPLB_Set_Style(napl7, Item_Type)
                    Case 9      '层次
                        napl8 = napl7.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        napl8.Tag = DR("类别").ToString
                        Default_SPLB_Set_Style(napl8, Item_Type)
                    Case 10      '层次
                        npl = napl8.Nodes.Add(DR("类别").ToString, DR("类别").ToString, 0, 1)
                        npl.Tag = DR("类别").ToString
                        Default_SPLB_Set_Style(npl, Item_Type)
                End Select

            End While
        Catch ex As Exception
            '错误时返回空值
            MessageBox.Show("装入类别失败！" & vbCrLf & ex.Message)
        Finally
            '关闭

            If Not IsNothing(DR) Then DR.Close()

        End Try

    End Sub

    '装载类别 没有验证无库操作  用于：类别窗口
    Public Sub OC_Treeview_Load_lb_ssq(ByVal TVLB As TreeView, ByVal Item_Type As String, Optional ByRef ret_info_mc_arr() As String = Nothing)

        ret_info_mc_arr = Nothing
        Dim Cur_ret_mc_arr As Integer = -1

        If Item_Type = "" Then Exit Sub

        Dim Cur_level As Integer
        TVLB.Nodes.Clear()


        Dim DR As OleDb.OleDbDataReader = Nothing
        Try
            ' Rows come from [省市区表] ordered by id, and level 0 rows are excluded. Nesting depends
            ' on each area's parent appearing earlier in id order.
            Call CNmain.RunSql("select id,name,mername,level from [省市区表] where level>0 order by [id]", DR)

            Dim napl, napl2, napl3, napl4, napl5, napl6, napl7, napl8 As New TreeNode

            Dim nap, npl As New TreeNode
            While DR.Read
                Cur_ret_mc_arr = Cur_ret_mc_arr + 1
                ReDim Preserve ret_info_mc_arr(Cur_ret_mc_arr)
                ret_info_mc_arr(Cur_ret_mc_arr) = DR("name").ToString

                Cur_level = DR("level")
                Select Case Cur_level
                    Case 1      '层次
                        ' Nodes are keyed by the numeric id but show the name, which is also put
                        ' in Tag and the returned name array.
                        napl = TVLB.Nodes.Add(DR("id").ToString, DR("name").ToString, 0, 1)
                        napl.Tag = DR("name").ToString
                        ' Does nothing here, because the style applies only when Item_Type is 商品.
                        Default_SPLB_Set_Style(napl, Item_Type)
                    Case 2      '层次
                        nap = napl.Nodes.Add(DR("id").ToString, DR("name").ToString, 0, 1)
                        nap.Tag = DR("name").ToString
                        Default_SPLB_Set_Style(nap, Item_Type)

                    Case 3      '层次
                        napl2 = nap.Nodes.Add(DR("id").ToString, DR("name").ToString, 0, 1)
                        napl2.Tag = DR("name").ToString
                        Default_SPLB_Set_Style(napl2, Item_Type)
                    Case 4      '层次
                        napl3 = napl2.Nodes.Add(DR("id").ToString, DR("name").ToString, 0, 1)
                        napl3.Tag = DR("name").ToString
                        Default_SPLB_Set_Style(napl3, Item_Type)
                End Select

            End While
        Catch ex As Exception
            '错误时返回空值
            MessageBox.Show("装入类别失败！" & vbCrLf & ex.Message)
        Finally
            '关闭

            If Not IsNothing(DR) Then DR.Close()

        End Try

    End Sub


    '查找节点  没有验证无库操作
    Public Function Find_Node(ByVal Node_Collection As TreeNodeCollection, ByVal Find_Text As String) As TreeNode

        '遍历Node_Collection.
        Dim nd As TreeNode
        ' Depth-first, pre-order search; the first node whose text matches without regard to case
        ' is returned, even if a later one also matches.
        For Each nd In Node_Collection
            If nd.Text.ToUpper = Find_Text.ToUpper Then
                '返回
                Return nd

            End If

            '递归搜索.
            Dim Found_Node As TreeNode = Find_Node(nd.Nodes, Find_Text)
            If Not IsNothing(Found_Node) Then Return Found_Node
        Next

        ' Nothing means no node at any depth matched.
        Return Nothing
    End Function

    '设置默认商品类别取消颜色
    Public Sub Default_SPLB_Cls_Style(ByRef TVLB As TreeView, ByVal Item_Type As String)


        ' Only product categories have a highlighted default, matching Default_SPLB_Set_Style.
        If Item_Type <> "商品" Then Exit Sub
        If Loc_Str_Default_SPLB = "" Then Exit Sub '检查加载的时候，有可能为空，需要注意

        ' Reverses the red colour given during loading, for example before a different default
        ' category is marked.
        Dim npl As TreeNode = Find_Node(TVLB.Nodes, Loc_Str_Default_SPLB)
        If Not IsNothing(npl) Then
            npl.ForeColor = Color.Black
        End If

    End Sub

    '设置默认商品类别
    Public Sub Default_SPLB_Set_Style(ByRef Node As TreeNode, ByVal Item_Type As String)

        If Item_Type <> "商品" Then Exit Sub
        ' Compares to the default-category name in Loc_Str_Default_SPLB, which
        ' Default_SPLB_Cls_Style later resets to black.
        If Node.Text = Loc_Str_Default_SPLB Then
            Node.ForeColor = Color.Red
        End If

    End Sub

    '没有数据库操作  用于：类别窗口 
    Public Function OC_Treeview_Select_Text(ByVal TVLB As TreeView, ByVal Find_Node_Text As String) As Boolean

        '作用: 在树中查找某一结点，如果有，返回true;没有，返回false 
        Dim j As Integer

        '遍历所有节点  
        Dim z As Integer = TVLB.Nodes.Count - 1
        ' Only top-level nodes are checked, unlike Find_Node, and the first match becomes the
        ' selected node.
        For j = 0 To z
            '如果文本域中的文本在这个节点中找到了，就把当前选中的节点设置为它  
            If TVLB.Nodes(j).Text = Find_Node_Text Then
                TVLB.SelectedNode = TVLB.Nodes(j)
                Return True
            End If
        Next
        '没有找到，返回false  
        Return False
    End Function

    '装载会员类别 没有验证无库操作  用于：类别窗口
    Public Sub OC_Treeview_Load_hylb(ByVal TVLB As TreeView)

        ' Member categories have no hierarchy, so each 类别名称 becomes a root node.
        TVLB.Nodes.Clear()

        Dim DR As OleDb.OleDbDataReader = Nothing

        Try

            Call CNmain.RunSql("select * from [会员类别] ", DR)
            Dim napl As New TreeNode
            While DR.Read

                ' The depth is always 1, so only the first case ever runs.
                Dim Cur_level As Integer = 1
                Select Case Cur_level
                    Case 1      '层次
                        napl = TVLB.Nodes.Add(DR("类别名称").ToString, DR("类别名称").ToString, 0, 1)
                        napl.Tag = DR("类别名称").ToString
                End Select

            End While

        Catch ex As Exception

            ' Errors are swallowed silently, and the tree keeps whatever was added before the
            ' failure.
            Exit Sub
        Finally
            '关闭

            If Not IsNothing(DR) Then DR.Close()

        End Try

    End Sub


#Region "DbFiledVal 数据库的字段赋值时进行判断是否为null"
    Public Function OC_DbFiledVal_Ret_StrVal(ByVal V As Object) As String
        '返回数据库文本字段  取值时

        If IsDBNull(V) Then
            Return ""
        Else
            ' Non-null values are converted to String by implicit conversion on return.
            Return V
        End If

    End Function

    ''' <summary>
    ''' DBNull, non-numeric values and values CInt cannot convert all give 0.
    ''' </summary>
    Public Function OC_DbFiledVal_Ret_IntegetVal(ByVal V As Object) As Integer
        '返回数据库整数字段 取值时
        If IsDBNull(V) Then
            Return 0
        Else
            Try
                If IsNumeric(V) Then
                    ' CInt rounds fractional values to the nearest integer, with halves going to
                    ' the even number, so 2.5 gives 2.
                    Return CInt(V)
                Else
                    Return 0
                End If
            Catch ex As Exception

                Return 0
            End Try

        End If

    End Function

    ''' <summary>
    ''' Same rules as the Integer version, but with the Long range. Values outside that range go to
    ''' the Catch and give 0.
    ''' </summary>
    Public Function OC_DbFiledVal_Ret_LongVal(ByVal V As Object) As Long

        '返回数据库长整数字段 取值时
        If IsDBNull(V) Then
            Return 0
        Else
            Try
                If IsNumeric(V) Then
                    Return CLng(V)
                Else
                    Return 0
                End If
            Catch ex As Exception

                Return 0
            End Try

        End If

    End Function


#End Region

End Module
End Namespace
