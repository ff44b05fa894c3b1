' Shared helper routines for the forms: a 13th barcode check digit, highlighting of stopped rows
' in a grid, line amounts, a warehouse-to-store lookup, report date bounds, a grid context menu,
' and copying rows between tables. Several routines read module-level settings such as the amount
' mode, the price decimal format and the report start offset. Database work goes through
' CNmain.RunSql, which fills a reader passed in, and each such reader is closed in a Finally
' block. Errors are shown in a MessageBox and reported to the caller as "" or False instead of
' being thrown.
Option Compare Text

Imports WindowsApplication1.MyClass.Cls_kc
Imports WindowsApplication1.MyClass
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D.GraphicsPath

Namespace MyProg
Partial Module Mdl_公共子程序

    Dim SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' 根据12位数字，计算出第13位条形码校验码
    ''' 算法：
    '''      1、从第1位起隔位求和 EVENsum（位号为由前往后排位号 1 3 5 7 9 11）
    '''      2、从第2位起隔位乘以3求和 ODDsum（位号为由前往后排位号 2 4 6 8 10 12）
    '''      3、将上面的计算和相加，得系统分配号(u = EVENsum + ODDsum）
    '''      4、求校验码：Y = 10 - u % 10。若Y=10，则应赋校验码=0，否则应赋校验码=Y。
    ''' </summary>
    ''' <param name="txm12"></param>
    ''' <returns></returns>
    Public Function cmp_txm_12_to_13jym(ByVal txm12 As String) As String
        ' The length check comes first so that a wrong length gets its own message; the regex then
        ' rejects any non-digit, so each later CInt gets exactly one digit.
        If txm12.Length <> 12 Then
            MessageBox.Show("数字长度要求12位才可以计算出第13位条形码校验码!")
            Return ""
        End If
        Dim data As Boolean = System.Text.RegularExpressions.Regex.IsMatch(txm12, "^[0-9]{12}$")
        If data = False Then MessageBox.Show("要求12位都是数字才可以计算出第13位条形码校验码!") : Return ""
        '【1】从第1位起隔位求和 EVENsum（位号为 1 3 5 7 9 11）
        Dim EVENsum As Integer = 0
        ' Index 0 is position 1. For "690123456789" this sums 6+0+2+4+6+8 = 26.
        For i As Integer = 0 To txm12.Length - 1 Step 2
            Dim bit_val As Integer = CInt(txm12.Substring(i, 1))
            EVENsum = EVENsum + bit_val
        Next
        '【2】从第2位起隔位乘以3求和 ODDsum（位号为 2 4 6 8 10 12）
        Dim ODDsum As Integer = 0
        ' For the same input the digits are 9+1+3+5+7+9 = 34, times 3 = 102, so u = 128.
        For i As Integer = 1 To txm12.Length - 1 Step 2
            Dim bit_val As Integer = CInt(txm12.Substring(i, 1))
            ODDsum = ODDsum + bit_val * 3
        Next
        '【3】将上面的计算和相加，得系统分配号(u = EVENsum + ODDsum）
        Dim u As Integer = EVENsum + ODDsum
        '【4】求校验码：Y = 10 - u % 10。若Y=10，则应赋校验码=0，否则应赋校验码=Y。
        Dim Y As Integer = 10 - u Mod 10
        Dim jym As String = ""
        ' u Mod 10 is 0 to 9, so Y is 1 to 10; for u = 128, Y = 2. Only u ending in 0 gives 10,
        ' which becomes "0" so the check digit stays a single character.
        If Y = 10 Then
            jym = "0"
        Else
            jym = Y.ToString
        End If
        Return jym
    End Function

    ''将停用产品行反显 
    Public Sub Dgv_stop_disp_back(ByRef dgv As System.Windows.Forms.DataGridView)
        '将停用的产品行反显
        If IsNothing(dgv.DataSource) Then ' 用这个才生效!!!
            ' With no data source bound, the rows are left as they are.
            Return
        End If
        Dim result As Boolean
        ' The grid must have a column named 停用, or the cell lookup below would fail.
        result = Check_DGV_ColName_Exist_Flag(dgv, "停用")
        If result = False Then
            Exit Sub
        End If
        For Each row As DataGridViewRow In dgv.Rows
            Dim stop_flag As Boolean
            stop_flag = OC_DbFiledVal_Ret_BooleanVal(row.Cells("停用").Value)
            If stop_flag Then
                ' Each row is set to one colour or the other, so a row that is no longer stopped
                ' loses an earlier highlight.
                row.DefaultCellStyle.BackColor = Color.Tomato
            Else
                row.DefaultCellStyle.BackColor = Color.White
            End If
        Next
    End Sub
    '根据参数求 行金额
    Public Function CMP_sp_row_je(ByVal sl As Decimal, ByVal dj As Decimal, ByVal zk As Decimal) As Decimal
        ' In mode 1 the amount is not rounded. In any other mode the discounted unit price is
        ' first rounded with the LOA_Str_dj_xsd format and then multiplied. For example, dj 3.333
        ' and zk 0.9 give 2.9997; a two-decimal format makes that 3.00, so sl 2 gives 6.00 instead
        ' of 5.9994.
        If LOA_Int_HJJE_cmp_mode = 1 Then '
            Dim je_row = sl * dj * zk
            Return je_row
        Else
            Dim temp As Decimal
            temp = zk * dj
            temp = OC_DbFiledVal_Ret_DecimalVal(temp.ToString(LOA_Str_dj_xsd))
            Dim je_row = sl * temp
            Return je_row
        End If

    End Function

    Public Function get_storename_from_ck(ByVal ckname As String) As String
        '根据仓库名字找到所在门店名
        Dim Str_sql As String
        Dim storename As String = ""
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            ' Single quotes in the name are doubled so it fits inside the SQL literal.
            Str_sql = "select 门店名称 from 仓库信息 where 名称='" & ckname.Replace("'", "''") & "'"
            storename = ""
            CNmain.RunSql(Str_sql, dr)
            ' An unknown warehouse gives ""; if several rows match, only the first is read.
            If Not dr.HasRows Then Return ""
            dr.Read()
            storename = OC_DbFiledVal_Ret_StrVal(dr.Item("门店名称"))
            Return storename
        Catch ex As Exception
            MessageBox.Show("从仓库获取门店名称失败!" & vbCrLf & ex.Message)
            Return ""
        Finally
            ' This runs on every exit, including the early returns, so the reader is always
            ' released.
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

    ''根据配置信息中的参数值得到查询的起始时间
    Public Function Get_ReportFind_Start_Date() As Date

        Dim dt_before As Date
        ' Going through a "yyyy-MM-dd 00:00:00" string drops the time of day. With a setting of 7,
        ' the start is midnight seven days ago.
        dt_before = Date.Today.AddDays(LOC_Int_Report_StartDay_BeforeNum * -1)
        Dim str_start_date As String
        str_start_date = dt_before.ToString("yyyy-MM-dd") & " 00:00:00"

        Dim start_date As Date
        start_date = CDate(str_start_date)
        Return start_date
    End Function
    ''根据配置信息中的参数值得到查询的截止时间
    Public Function Get_ReportFind_End_Date() As Date
        Dim str_end_date As String
        ' The end is the last second of the current day, so records from today are included.
        str_end_date = Now.ToString("yyyy-MM-dd") & " 23:59:59"

        Dim end_date As Date
        end_date = CDate(str_end_date)
        Return end_date
    End Function

    Public Sub proc_dgv_mouse_right(ByVal sender As Object, ByVal e As MouseEventArgs, ByVal mouseposition As Point, Optional ByVal ywlx As String = "")
        Dim hti As System.Windows.Forms.DataGridView.HitTestInfo = CType(sender, DataGridView).HitTest(e.X, e.Y)
        ' Header cells report index -1, so the menu opens only over a data cell.
        If hti.ColumnIndex > -1 And hti.RowIndex > -1 Then
            Dim clickCell As DataGridViewCell = (CType(sender, DataGridView)(hti.ColumnIndex, hti.RowIndex))
            Dim strHeaderText As String = CType(sender, DataGridView).Columns(hti.ColumnIndex).HeaderText.ToString()
            Dim strVal As String = clickCell.FormattedValue.ToString()
            Dim dgv As DataGridView = CType(sender, DataGridView)
            Dim contextMenuStrip_dgv As New ContextMenuStrip_dgv(dgv, hti.ColumnIndex, hti.RowIndex, strHeaderText, strVal, ywlx)
            contextMenuStrip_dgv.Show(mouseposition.X, mouseposition.Y)
        End If
    End Sub
    ''' <summary>
    ''' Copies the rows returned by Strsql into NewTableName, and only if both tables have the same
    ''' field names. Values are read from the reader by the new table's field names, so the query
    ''' must return every one of those columns.
    ''' </summary>
    Function Table_Copy_Cnmain_Table(ByVal SouTableName As String, ByVal NewTableName As String, ByVal Strsql As String) As Boolean
        Dim flds_name_soutab() As String = Nothing
        Dim flds_name_newtab() As String = Nothing
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            flds_name_soutab = Get_CNmain_ALL_Fields_Name(SouTableName)
            flds_name_newtab = Get_CNmain_ALL_Fields_Name(NewTableName)

            If Compare_Arr_Samp(flds_name_newtab, flds_name_soutab) = False Then
                MessageBox.Show("表:" & SouTableName & " 不相同，请检查数据库是否是相同版本的软件生成的！")
                Return False
            End If

            If IsNothing(dr) = False Then
                dr.Close()
            End If

            ' Strsql is reused for the INSERT text once the reader is open; each row is inserted
            ' by its own RunSql call.
            CNmain.RunSql(Strsql, dr)
            While dr.Read
                Strsql = "insert into " & NewTableName & "("
                For i As Integer = 0 To flds_name_newtab.GetUpperBound(0)
                    Strsql = Strsql & flds_name_newtab(i) & ","
                Next
                Strsql = Strsql.TrimEnd(","c)
                Strsql = Strsql & ") values ("
                For i As Integer = 0 To flds_name_newtab.GetUpperBound(0)
                    Dim datatype As Type
                    datatype = dr.GetFieldType(dr.GetOrdinal(flds_name_newtab(i)))

                    If datatype = GetType(Int32) OrElse
                  datatype = GetType(Decimal) OrElse
                  datatype = GetType(Boolean) Then
                        ' Numeric and Boolean values are written without quotes, and DBNull
                        ' becomes the SQL keyword NULL.
                        Strsql = Strsql & " " & If(IsDBNull(dr.Item(flds_name_newtab(i))), "NULL", Convert.ToString(dr.Item(flds_name_newtab(i)))) & " ,"
                    ElseIf datatype = GetType(Date) Then
                        Strsql = Strsql + "###" + CDate(dr.Item(flds_name_newtab(i))).ToString(OC_format_DateTime) + "###,"
                    Else
                        ' Other types are written as quoted text with single quotes doubled.
                        Strsql = Strsql & "'" & Convert.ToString(dr.Item(flds_name_newtab(i))).Replace("'", "''") & "',"
                    End If
                Next
                Strsql = Strsql.TrimEnd(","c)
                Strsql = Strsql & " ) "
                CNmain.RunSql(Strsql)
            End While
            Return True
        Catch ex As Exception
            MessageBox.Show(" 【" & SouTableName & "】 复制数据失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If IsNothing(dr) = False Then
                dr.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns CharString unchanged; key does not affect the result.
    ''' </summary>
    Public Function OC_EDcode(ByVal CharString As String, ByVal key As Integer) As String

        Return CharString
    End Function

End Module
End Namespace
