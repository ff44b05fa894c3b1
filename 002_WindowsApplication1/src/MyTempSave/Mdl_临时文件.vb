' Keeps the 临时单据 table in step with the rows of a document being edited, so that its lines are
' saved while editing goes on. Each document's rows are found by the 生成日期 string, and each line
' within it by 序号. Every public function first checks LOC_Int_pfjh_tempfile and does nothing when
' it is 0. Each function builds SQL as text and runs it through CNsys.RunSql. Text values pass
' through SqlText. On an exception a function shows a message and returns False. Re_Creat_ALL
' rebuilds a whole document by calling Del_ALL and then Add_Rec once per grid row.
Option Compare Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Management
Namespace MyTempSave
Module Mdl_临时文件
    ''' <summary>
    ''' 增加一条暂存记录
    ''' </summary>
    Public Function Add_Rec(ByVal Stu_TempSave As _TempSave) As Boolean
        ' A value of 0 turns temporary saving off. The function still returns True, so callers
        ' carry on as though the save worked. Every public function in this module starts with the
        ' same check.
        If LOC_Int_pfjh_tempfile = 0 Then
            Return True
        End If
        Dim Str_SQL$
        Try
            ' Text fields are quoted and escaped with SqlText. Numeric fields are joined in
            ' without quotes. TH_Flag is a Boolean, so it is written into the SQL as True or
            ' False.
            Str_SQL = "insert into 临时单据 (生成日期,单位名称,业务类型,仓库,序号,bkid,数量,单价,折扣,退货) values ('" & SqlText(Stu_TempSave.Djbh_RQ) & "','" & SqlText(Stu_TempSave.dwmc) & "','" & SqlText(Stu_TempSave.Ywlx) & "','" & SqlText(Stu_TempSave.Ck) & "'," & Stu_TempSave.RowNum & "," & Stu_TempSave.Bkid & "," & Stu_TempSave.SL & "," & Stu_TempSave.Dj & "," & Stu_TempSave.ZK & "," & Stu_TempSave.TH_Flag & ")"
            CNsys.RunSql(Str_SQL)
            Return True
        Catch ex As Exception
            MessageBox.Show("临时记录增加失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 插入或删除行后重写临时表
    ''' </summary>
    Public Function Re_Creat_ALL(ByVal Djbh_RQ As String, ByVal dwmc As String, ByVal Ck As String, ByVal Ywlx As String, ByVal TH_Flag As Boolean, ByRef DGV As DataGridView) As Boolean
        If LOC_Int_pfjh_tempfile = 0 Then
            Return True
        End If
        Try
            ' All stored rows for this document are cleared first, so the table ends up holding
            ' only the grid's current rows with their current 序号. If Del_ALL fails, it shows its
            ' own message and the rebuild still goes on.
            Del_ALL(Djbh_RQ)
            ' The document-level fields are set once and reused for every row. The loop overwrites
            ' only the per-row fields.
            Dim Stu_TempSave As _TempSave
            Stu_TempSave.Djbh_RQ = Djbh_RQ
            Stu_TempSave.dwmc = dwmc
            Stu_TempSave.Ywlx = Ywlx
            Stu_TempSave.Ck = Ck
            Stu_TempSave.TH_Flag = TH_Flag
            For Each arow As DataGridViewRow In DGV.Rows
                With arow
                    Stu_TempSave.RowNum = .Cells("序号").Value
                    Stu_TempSave.Bkid = .Cells("bkid").Value
                    ' Dj and ZK are reset to 0 for each row. Types that have no price then store
                    ' zero, not the price and discount left over from the previous row.
                    Stu_TempSave.Dj = 0
                    Stu_TempSave.ZK = 0
                    ' Each business type keeps its quantity in a different grid column. Only the
                    ' Case Else types also carry a price and a discount.
                    Select Case Ywlx
                        Case YwDj_Type.Bs_zsd
                            Stu_TempSave.SL = .Cells("报损数量").Value
                        Case YwDj_Type.By_zsd
                            Stu_TempSave.SL = .Cells("报溢数量").Value
                        Case YwDj_Type.Db_zsd
                            Stu_TempSave.SL = .Cells("调拨数量").Value
                        Case YwDj_Type.Pd_zsd
                            Stu_TempSave.SL = .Cells("盘点数量").Value
                        Case YwDj_Type.Zc_zsd
                            Stu_TempSave.SL = .Cells("数量").Value
                        Case Else
                            Stu_TempSave.SL = .Cells("数量").Value
                            Stu_TempSave.Dj = .Cells("单价").Value
                            Stu_TempSave.ZK = .Cells("折扣").Value
                    End Select
                    ' The result of Add_Rec is ignored. A row that fails shows its own message,
                    ' and the loop moves on to the next row.
                    Add_Rec(Stu_TempSave)
                End With
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("临时记录删除全部记录失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 修改一条记录的数量 单价 折扣
    ''' </summary>
    Public Function Chg_SL_DJ_ZK(ByVal Djbh_RQ As String, ByVal RowNum As Integer, ByVal NewSL As Decimal, ByVal NewDJ As Decimal, ByVal NewZK As Decimal) As Boolean
        If LOC_Int_pfjh_tempfile = 0 Then
            Return True
        End If
        Dim Str_SQL$
        Try
            ' Exactly one line is changed, found by the document key together with its 序号.
            Str_SQL = "update 临时单据 set 数量=" & NewSL & " , 单价=" & NewDJ & " , 折扣=" & NewZK & " where 生成日期= '" & SqlText(Djbh_RQ) & "' and  序号=" & RowNum
            Console.WriteLine(Str_SQL)
            CNsys.RunSql(Str_SQL)
            Return True
        Catch ex As Exception
            MessageBox.Show("临时记录更改记录失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 更改单位名称
    ''' </summary>
    Public Function Chg_dwmc(ByVal Djbh_RQ As String, ByVal NewDwmc As String) As Boolean
        If LOC_Int_pfjh_tempfile = 0 Then
            Return True
        End If
        Dim Str_SQL$
        Try
            ' The unit name belongs to the whole document, so every row with this 生成日期 is updated.
            Str_SQL = "update 临时单据 set 单位名称='" & SqlText(NewDwmc) & "' where 生成日期='" & SqlText(Djbh_RQ) & "' "
            CNsys.RunSql(Str_SQL)
            Return True
        Catch ex As Exception
            MessageBox.Show("临时记录更改单位名称失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 更改仓库
    ''' </summary>
    Public Function Chg_CK(ByVal Djbh_RQ As String, ByVal NewCk As String) As Boolean
        If LOC_Int_pfjh_tempfile = 0 Then
            Return True
        End If
        Dim Str_SQL$
        Try
            ' The warehouse is also document-level, so every row of the document gets the new
            ' value.
            Str_SQL = "update 临时单据 set 仓库='" & SqlText(NewCk) & "' where 生成日期='" & SqlText(Djbh_RQ) & "' "
            CNsys.RunSql(Str_SQL)
            Return True
        Catch ex As Exception
            MessageBox.Show("临时记录更改单位名称失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 删除一条记录
    ''' </summary>
    Public Function Del_Rec(ByVal Djbh_RQ As String, ByVal RowNum As Integer) As Boolean
        If LOC_Int_pfjh_tempfile = 0 Then
            Return True
        End If
        Try
            ' The row is deleted before the renumbering. If the shift ran first, the row after it
            ' would take the same 序号 and would be deleted too.
            Dim Str_SQL$ = "delete * from 临时单据 where 生成日期='" & SqlText(Djbh_RQ) & "' and  序号=" & RowNum
            CNsys.RunSql(Str_SQL)
            ' Later rows shift down by one so 序号 stays continuous and matches the grid. For
            ' example, deleting 3 from rows 1–5 turns rows 4 and 5 into 3 and 4.
            Str_SQL = "update 临时单据 set 序号=序号-1 where 生成日期='" & SqlText(Djbh_RQ) & "' and  序号>" & RowNum
            CNsys.RunSql(Str_SQL)
            Return True
        Catch ex As Exception
            MessageBox.Show("临时记录删除记录失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 删除一个单据的所有记录
    ''' </summary>
    Public Function Del_ALL(ByVal Djbh_RQ As String) As Boolean
        If LOC_Int_pfjh_tempfile = 0 Then
            Return True
        End If
        Try
            ' Every row of the document is removed. Re_Creat_ALL depends on this before it adds
            ' the grid rows back.
            Dim Str_SQL$ = "delete * from 临时单据 where 生成日期='" & SqlText(Djbh_RQ) & "'"
            CNsys.RunSql(Str_SQL)
            Return True
        Catch ex As Exception
            MessageBox.Show("临时记录删除全部记录失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 转义SQL字符串中的单引号
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        ' Each single quote is doubled so the value stays inside its SQL literal. For example, a'b
        ' becomes a''b.
        Return Replace(Value, "'", "''")
    End Function

End Module

End Namespace
