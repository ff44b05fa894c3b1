' Saves and restores the display layout of one DataGridView in a password-protected Access (Jet)
' database at Col_Order_Fn, with every row keyed by the table name given to the constructor.
' Save_table_dispmode first calls Del_table_dispmode to clear that key from the tables 表字体, 参数 and
' 列顺序表. It then writes one font row, one alternating-colour flag row and one row of comma-joined
' per-column values. Read_table_dispmode reads those rows back and applies them to the grid by
' Columns position. Every public method returns without touching the database when the file does
' not exist.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyRunTimes
''' <summary>
''' One instance serves one grid and one key; the grid reference and key are fixed at construction.
''' </summary>
Public Class Class_Col_Order
    ''' <summary>
    ''' Key written to and matched against the 表名 column in all three tables.
    ''' </summary>
    Dim Table_name As String = ""
    Private Dgv As DataGridView

    Dim SelectColIndex As Integer = -1
    ''' <summary>
    ''' Built once in the constructor from Col_Order_Fn and Mdb_Pass, so the values those hold at
    ''' construction time are the ones every later connection uses.
    ''' </summary>
    Private Cnstr As String = ""

    Public Sub New(ByVal _Dgv As DataGridView, ByVal _Table_name As String)
        Table_name = _Table_name
        Dgv = _Dgv
        ' The Jet 4.0 OLE DB provider exists only as a 32-bit component, so Open fails unless the
        ' process runs as x86.
        Cnstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
        Cnstr += Col_Order_Fn & ";"
        Cnstr += "User ID=admin;" & "Jet OLEDB:Database Password=" & Mdb_Pass & ";"
    End Sub
    ''' <summary>
    ''' Removes only this key's 列顺序表 row, leaving its font and alternating-colour rows in place; any
    ''' error is swallowed without a message.
    ''' </summary>
    Public Sub Cls_table_dispmode()

        Dim Connection As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim Param As OleDbParameter
        Dim strSql As String

        Try
            ' No database file means nothing was stored, so there is nothing to clear.
            If Not My.Computer.FileSystem.FileExists(Col_Order_Fn) Then
                Exit Sub
            End If
            Connection.ConnectionString = Cnstr
            Connection.Open()


            Param = New OleDbParameter
            cmd = New OleDbCommand

            ' OLE DB binds ? placeholders by position, not by name, so the order of Parameters.Add
            ' is what matters.
            strSql = "delete * from [列顺序表] where [表名]=?"
            cmd = New OleDbCommand(strSql, Connection)
            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name

            cmd.Parameters.Add(Param)
            cmd.ExecuteNonQuery()

        Catch ex As Exception

        End Try


        ' Closing sits in its own Try so it still runs after a failed delete, and a close error is
        ' also ignored.
        Try
            If Connection.State = ConnectionState.Open Then Connection.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns True when the file is missing or all three deletes succeed, and False after showing
    ''' a message on any failure. Save_table_dispmode writes nothing when this returns False. The
    ''' deletes are not in a transaction, so a failure on the second or third leaves the earlier
    ''' tables already cleared for this key.
    ''' </summary>
    Public Function Del_table_dispmode() As Boolean

        Dim Connection As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim Param As OleDbParameter
        Dim strSql As String

        Try
            If Not My.Computer.FileSystem.FileExists(Col_Order_Fn) Then
                Return True
            End If

            Connection.ConnectionString = Cnstr
            Connection.Open()


            Param = New OleDbParameter
            cmd = New OleDbCommand

            ' Each delete gets a fresh command carrying its own single positional parameter.
            strSql = "delete * from 表字体 where 表名=?"
            cmd = New OleDbCommand(strSql, Connection)
            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name

            cmd.Parameters.Add(Param)
            cmd.ExecuteNonQuery()


            strSql = "delete * from 列顺序表 where 表名=?"
            cmd = New OleDbCommand(strSql, Connection)
            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name

            cmd.Parameters.Add(Param)
            cmd.ExecuteNonQuery()


            strSql = "delete * from 参数 where 表名=?"
            cmd = New OleDbCommand(strSql, Connection)
            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name

            cmd.Parameters.Add(Param)
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MessageBox.Show("清除表格显示样式失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' Runs on both the True and False return paths.
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Empties all three tables for every key, not just this instance's; errors are ignored.
    ''' </summary>
    Public Sub Del_All_table()

        Dim Mydb As New MyDB
        Dim strSql As String

        Try
            If Not My.Computer.FileSystem.FileExists(Col_Order_Fn) Then
                Exit Sub
            End If

            Call Mydb.OpenDb("access", Col_Order_Fn, "admin", Mdb_Pass, "")

            strSql = "delete * from 表字体"
            Call Mydb.RunSql(strSql)

            strSql = "delete * from 列顺序表 "
            Call Mydb.RunSql(strSql)

            strSql = "delete * from 参数 "
            Call Mydb.RunSql(strSql)

        Catch ex As Exception

        Finally
            Mydb.Close()
        End Try
    End Sub

    Public Sub Save_table_dispmode()

        Dim Connection As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim Param As OleDbParameter
        Dim strSql As String
        Dim j As Integer
        Dim ColDispIndex, ColWith, ColVisible, ColHeadText, ColAlignment, FontName, BackColorName, FontStyle As String
        Dim FontSize As Single
        Dim _AlignMent As String

        ' Clearing first keeps at most one row per key in each table. If clearing fails, the
        ' method exits before writing anything. When the file is missing, the clear returns True
        ' and the check below exits instead.
        If Not Del_table_dispmode() Then Exit Sub


        Try
            If Not My.Computer.FileSystem.FileExists(Col_Order_Fn) Then
                Exit Sub
            End If


            ColDispIndex = ""
            ColWith = ""
            ColVisible = ""
            ColHeadText = ""
            ColAlignment = ""

            ' Builds each string in Columns order, not display order. For example, three columns
            ' with DisplayIndex 2,0,1, widths 100,80,60 and visibility True,False,True give
            ' "2,0,1", "100,80,60" and "1,0,1".
            For j = 0 To Dgv.Columns.Count - 1

                ColDispIndex += Dgv.Columns(j).DisplayIndex.ToString
                ColWith += Dgv.Columns(j).Width.ToString
                ' IIf returns an Object of 1 or 0, and &= turns it into the text "1" or "0".
                ColVisible &= IIf(Dgv.Columns(j).Visible, 1, 0)
                ' A header containing a comma produces an extra item when Read_table_dispmode
                ' splits the string, so its count check fails and header and alignment restoring
                ' stop there.
                ColHeadText += Dgv.Columns(j).HeaderText


                ' Only the three Middle alignments are recorded. Any other alignment appends
                ' nothing, leaving an empty item between commas, which Read_table_dispmode treats
                ' as no change.
                _AlignMent = Dgv.Columns(j).DefaultCellStyle.Alignment.ToString.ToUpper

                If _AlignMent = "MiddleLeft".ToUpper Then
                    ColAlignment += "左"
                ElseIf _AlignMent = "MiddleCenter".ToUpper Then
                    ColAlignment += "中"
                ElseIf _AlignMent = "MiddleRight".ToUpper Then
                    ColAlignment += "右"
                End If

                ' Separators go only between items, so n columns give n-1 commas and split back
                ' into n items.
                If j < Dgv.Columns.Count - 1 Then
                    ColDispIndex += ","
                    ColWith += ","
                    ColVisible += ","
                    ColHeadText += ","
                    ColAlignment += ","
                End If
            Next


            Connection.ConnectionString = Cnstr
            Connection.Open()


            Param = New OleDbParameter
            cmd = New OleDbCommand
            FontName = Dgv.DefaultCellStyle.Font.Name.ToString
            FontSize = Dgv.DefaultCellStyle.Font.Size
            ' Style.ToString yields flag names such as "Bold, Italic", which Read_table_dispmode
            ' finds by substring search.
            FontStyle = Dgv.DefaultCellStyle.Font.Style.ToString


            strSql = "insert into [表字体] (表名,字体名,大小,样式) values (?,?,?,?)"
            cmd = New OleDbCommand(strSql, Connection)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = FontName
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Single)
            Param.Value = FontSize
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = FontStyle
            cmd.Parameters.Add(Param)

            cmd.ExecuteNonQuery()

            'saveParam
            strSql = "insert into [参数] (表名,项目,值) values (?,?,?)"
            cmd = New OleDbCommand(strSql, Connection)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = "隔行颜色"
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Char)
            ' Only a yes/no flag is stored, not the colour itself. On read, 是 is replaced by
            ' OC_DGV_Row13BackColor.
            If Dgv.AlternatingRowsDefaultCellStyle.BackColor <> Color.Empty Then
                Param.Value = "是"
            Else
                Param.Value = "否"
            End If
            cmd.Parameters.Add(Param)

            cmd.ExecuteNonQuery()


            ' The five per-column strings share one row, so their item counts must all match on
            ' read.
            strSql = "insert into [列顺序表] (表名,列顺序,列宽度,列显示,列名称,列对齐) values (?,?,?,?,?,?)"
            cmd = New OleDbCommand(strSql, Connection)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = ColDispIndex
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = ColWith
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = ColVisible
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = ColHeadText
            cmd.Parameters.Add(Param)

            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = ColAlignment
            cmd.Parameters.Add(Param)


            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Font and flag rows inserted before a failing step stay in the database, because
            ' there is no transaction.
            MessageBox.Show("保存表格显示样式失败！" & vbCrLf & ex.Message)

        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Applies settings in a fixed order: font, alternating colour, then column display index,
    ''' width, visibility, header text and alignment. Each early Exit Sub leaves later settings
    ''' unchanged, and all exceptions are swallowed with no message.
    ''' </summary>
    Public Sub Read_table_dispmode()

        Dim Connection As New OleDbConnection
        Dim cmd As New OleDbCommand()
        Dim Param As New OleDbParameter
        Dim DataReader As OleDbDataReader = Nothing
        Dim strSql As String
        Dim i As Integer
        Dim j As Integer
        Dim ColDispIndex, ColWith, ColVisible, ColHeadText, ColAlignment As String
        Dim lDispOrderItem As List(Of Integer)
        Dim lWithItem As List(Of Integer)
        Dim l_Visible As List(Of Integer)
        Dim lHeaderText As List(Of String)
        Dim lColAlignment As List(Of String)


        Dim FontName As String, FontSize As Single, FontStyleText As String
        Dim tmpfont As Font
        Dim tmp As String
        Dim TempDispIndex As String
        Dim TempWith As String
        Dim TempVisible As String
        Dim TempHeaderText As String
        Dim TempDispMode As String
        Dim strAlign, TmpcolAlign As String
        Try

            If Not My.Computer.FileSystem.FileExists(Col_Order_Fn) Then
                Exit Sub
            End If
            Connection.ConnectionString = Cnstr
            Connection.Open()
            FontName = "宋体"
            FontSize = 9
            FontStyleText = ""

            strSql = "select * from [表字体] where [表名]=?"
            cmd = New OleDbCommand(strSql, Connection)
            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name
            cmd.Parameters.Add(Param)
            If Not IsNothing(DataReader) Then DataReader.Close()
            DataReader = cmd.ExecuteReader
            ' With no font row for this key, nothing at all is applied, including the column
            ' settings.
            If Not DataReader.HasRows Then
                Exit Sub
            End If

            DataReader.Read()
            FontName = DataReader.Item("字体名").ToString
            ' The 大小 value converts implicitly to Single; a Null there throws and ends the
            ' restore.
            FontSize = DataReader.Item("大小")
            FontStyleText = DataReader.Item("样式").ToString


            ' Starts from a regular font and adds each flag found in the stored text; "Bold,
            ' Underline" becomes Bold Or Underline. Regular is zero, so that branch adds nothing.
            tmpfont = New Font(FontName, FontSize)

            If FontStyleText.IndexOf("Bold") >= 0 Then
                tmpfont = New Font(tmpfont.Name, tmpfont.Size, tmpfont.Style Or FontStyle.Bold)
            End If


            If FontStyleText.IndexOf("Italic") >= 0 Then
                tmpfont = New Font(tmpfont.Name, tmpfont.Size, tmpfont.Style Or FontStyle.Italic)
            End If

            If FontStyleText.IndexOf("Regular") >= 0 Then
                tmpfont = New Font(tmpfont.Name, tmpfont.Size, tmpfont.Style Or FontStyle.Regular)
            End If

            If FontStyleText.IndexOf("Strikeout") >= 0 Then
                tmpfont = New Font(tmpfont.Name, tmpfont.Size, tmpfont.Style Or FontStyle.Strikeout)
            End If

            If FontStyleText.IndexOf("Underline") >= 0 Then
                tmpfont = New Font(tmpfont.Name, tmpfont.Size, tmpfont.Style Or FontStyle.Underline)
            End If

            ' The same font object is applied to cells, column headers and rows alike.
            Dgv.DefaultCellStyle.Font = tmpfont
            Dgv.ColumnHeadersDefaultCellStyle.Font = tmpfont
            Dgv.RowsDefaultCellStyle.Font = tmpfont


            tmp = "否"
            ' Only the key is parameterised; the item name is a literal in the SQL.
            strSql = "select * from [参数] where [表名]=? and 项目='隔行颜色'"
            cmd = New OleDbCommand(strSql, Connection)
            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name
            cmd.Parameters.Add(Param)
            If Not IsNothing(DataReader) Then DataReader.Close()
            DataReader = cmd.ExecuteReader
            ' A missing row or any value other than 是 clears the alternating colour.
            If Not DataReader.HasRows Then
                Dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Empty
            Else
                DataReader.Read()
                tmp = DataReader.Item("值").ToString
                If tmp = "是" Then
                    Dgv.AlternatingRowsDefaultCellStyle.BackColor = OC_DGV_Row13BackColor
                Else
                    Dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Empty
                End If
            End If


            strSql = "select * from [列顺序表] where [表名]=?"
            cmd = New OleDbCommand(strSql, Connection)
            Param = New OleDbParameter("?", OleDbType.Char)
            Param.Value = Table_name
            cmd.Parameters.Add(Param)
            If Not IsNothing(DataReader) Then DataReader.Close()
            DataReader = cmd.ExecuteReader
            If Not DataReader.HasRows Then
                Exit Sub
            End If

            TempDispIndex = ""
            TempWith = ""
            TempVisible = ""
            TempHeaderText = ""
            strAlign = ""

            ' If several rows share the key, only the last row's values survive the loop.
            While DataReader.Read

                TempDispIndex = DataReader.Item("列顺序").ToString
                TempWith = DataReader.Item("列宽度").ToString
                TempVisible = DataReader.Item("列显示").ToString
                TempHeaderText = DataReader.Item("列名称").ToString
                strAlign = DataReader.Item("列对齐").ToString

            End While

            lDispOrderItem = New List(Of Integer)
            ' Convert.ToInt32 throws on an empty or non-numeric item; for example, an empty string
            ' splits into one empty item. The exception is caught silently after the font and
            ' colour have already been applied.
            For Each tmpitem In TempDispIndex.Split(","c)
                lDispOrderItem.Add(Convert.ToInt32(tmpitem))
            Next

            ' A count that differs from the grid's current column count exits before any column
            ' property is set. The alignment count is checked only after index, width, visibility
            ' and headers have already been applied.
            If lDispOrderItem.Count <> Dgv.Columns.Count Then
                Exit Sub
            End If


            lWithItem = New List(Of Integer)
            For Each tmpitem In TempWith.Split(","c)
                lWithItem.Add(Convert.ToInt32(tmpitem))
            Next

            If lWithItem.Count <> Dgv.Columns.Count Then
                Exit Sub
            End If

            l_Visible = New List(Of Integer)
            For Each tmpitem In TempVisible.Split(","c)
                l_Visible.Add(Convert.ToInt32(tmpitem))
            Next

            If l_Visible.Count <> Dgv.Columns.Count Then
                Exit Sub
            End If

            lHeaderText = New List(Of String)
            For Each tmpitem In TempHeaderText.Split(","c)
                lHeaderText.Add(tmpitem)
            Next

            If lHeaderText.Count <> Dgv.Columns.Count Then
                Exit Sub
            End If

            i = 0
            ' Assigns by Columns position i, the same order Save_table_dispmode used when building
            ' the strings.
            For Each TempDispIndex_i In lDispOrderItem
                Dgv.Columns(i).DisplayIndex = TempDispIndex_i
                i += 1
            Next

            i = 0
            For Each TempWith_i In lWithItem
                Dgv.Columns(i).Width = TempWith_i
                i += 1
            Next

            i = 0
            For Each TempVisible_i In l_Visible
                ' Any nonzero stored value makes the column visible.
                Dgv.Columns(i).Visible = (TempVisible_i <> 0)
                i += 1
            Next


            i = 0
            For Each TempHeaderText_i In lHeaderText
                Dgv.Columns(i).HeaderText = TempHeaderText_i
                i += 1
            Next


            lColAlignment = New List(Of String)
            For Each tmpitem In strAlign.Split(","c)
                lColAlignment.Add(tmpitem)
            Next

            If lColAlignment.Count <> Dgv.Columns.Count Then
                Exit Sub
            End If

            ' Items other than 左, 中 or 右, including empty ones, leave that column's alignment as
            ' it was. Header cells are aligned to match, although saving reads only the cell
            ' alignment.
            i = 0
            For Each TempHeaderText_i In lColAlignment

                TmpcolAlign = CType(TempHeaderText_i, String)
                Select Case TmpcolAlign
                    Case "左"
                        Dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        Dgv.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case "中"
                        Dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Dgv.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case "右"
                        Dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Dgv.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                End Select

                i += 1

            Next

        Catch ex As Exception

        Finally
            ' The reader is closed before the connection, whichever exit path was taken.
            If Not IsNothing(DataReader) Then DataReader.Close()
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Sub
End Class
