' Gathers goods lines for a document from several sources into the shared parallel arrays IN_bkid,
' IN_Txm, IN_SL, IN_DJ, IN_ZK and IN_Sou_Text. IN_Rec_num holds the highest filled index, or -1
' when nothing was loaded. Each import function resets the count, shows a dialog, and on OK takes
' over the dialog's arrays; callers then read the arrays. Unfinished documents can be parked in
' the 临时保存 table of the system database and read back once. A separate error log collects failed
' Txm values with their row numbers during an import and feeds the closing report dialog.
Option Compare Text
Namespace MyInData
Module Mdl_导入数据
    ''' <summary>
    ''' Highest valid index of the IN_ arrays, not a count: 0 means one record and -1 means none.
    ''' </summary>
    Public IN_Rec_num As Integer
    Public IN_bkid() As Long
    Public IN_Txm() As String
    Public IN_SL() As Decimal
    Public IN_DJ() As Decimal
    Public IN_ZK() As Decimal
    Public IN_Sou_Text() As String
    Public IN_HDname() As String
    Public IN_HDtype() As String
    Public IN_ID() As Integer
    Public IN_Tsyd_yqsl() As Decimal

    ''' <summary>
    ''' One pending line of a temporary save. Temp_DJ_Save does not write RecNum; it stores the
    ''' array's length in 记录数 instead.
    ''' </summary>
    Public Structure _Temp_Save_djmx
        Public ywlx As String
        Public mc As String
        Public RecNum As Long
        Public bkid As Long
        Public zk As Decimal
        Public sl As Decimal
    End Structure

    ''' <summary>
    ''' 初始化要保存记录的结构
    ''' </summary>
    ''' <param name="dgv"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TempSave_Init(ByVal dgv As DataGridView) As _Temp_Save_djmx()
        ' A grid with no data source or no rows yields Nothing, which Temp_DJ_Save turns into a
        ' False result.
        If dgv.DataSource Is Nothing Then
            MessageBox.Show("表格为空，没有记录需要保存！")
            Return Nothing
        End If

        If dgv.Rows.Count = 0 Then
            MessageBox.Show("表格为空，没有记录需要保存！")
            Return Nothing
        End If

        Dim res() As _Temp_Save_djmx = Nothing
        ' One entry per grid row: 3 rows give ReDim res(2), with indices 0 to 2.
        ReDim res(dgv.Rows.Count - 1)
        For i As Integer = 0 To res.GetUpperBound(0)
            res(i).ywlx = ""
            res(i).mc = ""
            res(i).RecNum = 0
            res(i).bkid = 0
            ' Quantity and discount start at Con_NotVal rather than 0; callers fill in the fields
            ' they need.
            res(i).sl = MyVal.Mdl_全局常量.Con_NotVal
            res(i).zk = MyVal.Mdl_全局常量.Con_NotVal
        Next

        Return res
    End Function

    ''' <summary>
    ''' 写入数据库操作
    ''' </summary>
    ''' <param name="TempSave"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Temp_DJ_Save(ByVal TempSave() As _Temp_Save_djmx) As Boolean
        Dim SqlStr As String = ""
        Try
            If TempSave Is Nothing Then Return False
            ' Each element becomes its own insert. A failure part-way ends the loop with the
            ' earlier rows already written, and the method returns False.
            For i As Integer = 0 To TempSave.GetUpperBound(0)
                ' 记录数 gets the array length on every row: 4 elements store 4 in each of the 4
                ' rows.
                SqlStr = "insert into 临时保存 (业务类型,名称,记录数,bkid,数量,折扣) values (" _
                         & "'" & Replace(TempSave(i).ywlx, "'", "''") & "'," _
                         & "'" & Replace(TempSave(i).mc, "'", "''") & "'," _
                         & TempSave.GetUpperBound(0) + 1 & "," _
                         & TempSave(i).bkid & "," _
                         & TempSave(i).sl & "," _
                         & TempSave(i).zk & ")"
                CNsys.RunSql(SqlStr)
            Next
            ' Reports the first element's name. An empty but non-Nothing array fails here with an
            ' index error and is reported as a failed save.
            MsgBox("保存操作成功！" & vbCrLf & vbCr & "保存名称是:" & TempSave(0).mc)
            Return True
        Catch ex As Exception
            MsgBox("保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 选择临时保存的记录进行读取操作
    ''' </summary>
    ''' <param name="Ywlx">业务类型</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Temp_DJ_read(ByVal Ywlx As String) As Boolean
        ' Starts from -1 so that the first row read lands at index 0.
        IN_Rec_num = -1
        Dim fm As New frmselect_tempsave(Ywlx)
        If fm Is Nothing OrElse fm.IsDisposed Then Return False
        If fm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            fm.Dispose()
            Return False
        End If

        Dim SqlStr As String = ""
        Dim DR As OleDb.OleDbDataReader = Nothing
        Try
            ' Name and business type are quoted with doubled apostrophes, and order by id returns
            ' the lines in id order.
            SqlStr = _
                "select bkid,数量,折扣 from 临时保存 where 名称='" _
                        & Replace(fm.TC_REC_mc, "'", "''") _
                        & "' and 业务类型='" & Replace(Ywlx, "'", "''") & "' order by id"

            CNsys.RunSql(SqlStr, DR)
            ' No matching rows gives False with IN_Rec_num still at -1; Finally still closes the
            ' reader and disposes the dialog.
            If DR.HasRows = False Then Return False
            While DR.Read

                IN_Rec_num = IN_Rec_num + 1

                ' The arrays grow by one per row. Only bkid, quantity and discount are filled; the
                ' other IN_ arrays keep whatever an earlier import left in them.
                ReDim Preserve IN_bkid(IN_Rec_num)
                ReDim Preserve IN_SL(IN_Rec_num)
                ReDim Preserve IN_ZK(IN_Rec_num)
                IN_bkid(IN_Rec_num) = DR.Item("bkid")
                IN_SL(IN_Rec_num) = DR.Item("数量")
                IN_ZK(IN_Rec_num) = DR.Item("折扣")

            End While

            ' After reading, the same rows are deleted, so a temporary save can be read back only
            ' once.
            SqlStr = "delete * from 临时保存 where " _
                    & "名称='" _
                 & Replace(fm.TC_REC_mc, "'", "''") _
                 & "' and 业务类型='" & Replace(Ywlx, "'", "''") & "'"
            CNsys.RunSql(SqlStr)

            Return True
        Catch ex As Exception
            MessageBox.Show("读取临时保存记录失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If IsNothing(DR) = False Then
                DR.Close()
            End If
            fm.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' 从室内销售单据获取记录
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InData_From_SelectDoc(ByVal djtype As String, ByVal Ckname As String) As Boolean
        IN_Rec_num = -1
        Dim fm As New frmselect_sp(djtype, Ckname)
        If fm Is Nothing OrElse fm.IsDisposed Then Return False
        If fm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            fm.Dispose()
            Return False
        End If

        ' The dialog's arrays are assigned, not copied element by element, so the IN_ arrays refer
        ' to the same array objects the dialog built.
        IN_Rec_num = fm.Rec_num
        IN_bkid = fm.Bkid
        IN_Txm = fm.Txm
        IN_SL = fm.SL
        IN_DJ = fm.Dj
        IN_ZK = fm.ZK
        IN_Sou_Text = fm.Sou_Text
        fm.Dispose()

        ' An OK result with no lines still counts as failure.
        If IN_Rec_num = -1 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' 从文本文件获取商品记录
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InData_From_Txtfile(ByVal DjType As String, ByVal ReadFileName As String) As Boolean
        IN_Rec_num = -1
        Dim fm As New FrmFrom_txt_in
        If fm Is Nothing OrElse fm.IsDisposed Then Return False
        fm.Set_Ywlx(DjType)
        ' A preset file name also preselects a comma as the separator.
        If ReadFileName <> "" Then
            fm.cmbjgf.Text = ","
            fm.TxtPath_Filename.Text = ReadFileName
        End If
        If fm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            fm.Dispose()
            Return False
        End If

        IN_Rec_num = fm.Rec_num
        IN_bkid = fm.Bkid
        IN_Txm = fm.Txm
        IN_SL = fm.SL
        IN_DJ = fm.Dj
        IN_ZK = fm.ZK
        IN_Sou_Text = fm.Sou_Text
        fm.Dispose()
        If IN_Rec_num = -1 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' 从excel文件获取商品记录
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InData_From_Xlsfile(ByVal DjType As String) As Boolean
        IN_Rec_num = -1
        Dim fm As New FrmFrom_xls_in
        If fm Is Nothing OrElse fm.IsDisposed Then Return False
        fm.Set_Ywlx(DjType)
        If fm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            fm.Dispose()
            Return False
        End If

        IN_Rec_num = fm.Rec_num
        IN_bkid = fm.Bkid
        IN_Txm = fm.Txm
        IN_SL = fm.SL
        IN_DJ = fm.Dj
        IN_ZK = fm.ZK
        IN_Sou_Text = fm.Sou_Text
        fm.Dispose()
        If IN_Rec_num = -1 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' 从数据库获取商品记录
    ''' 输入某个单据号码
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InData_From_Djbh(ByVal DjType As String) As Boolean
        ' The dialog fills IN_Rec_num and the IN_ arrays from the chosen document's lines.
        Dim fm As New frmselect_djbh
        ' Unlike the other imports, this one does not reset IN_Rec_num, and any OK result returns
        ' True.
        fm.Set_DjType = DjType
        If fm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            fm.Dispose()
            Return False
        End If
        fm.Dispose()

        Return True
    End Function
    ''' <summary>
    ''' Error log for one import run: parallel Txm and row arrays, with IN_err_totalrow as their
    ''' highest index (-1 when empty).
    ''' </summary>
    Dim IN_err_totalrow As Integer = -1
    Dim IN_err_Txm() As String = {}
    Dim IN_err_Row() As Integer = {}

    ''' <summary>
    ''' 数据获取错误记录初始化
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InData_Err_Init()
        'total记录置零
        IN_err_totalrow = -1
        ' ReDim with an upper bound of -1 leaves zero-length arrays, so the report code can pass
        ' them even when nothing failed.
        ReDim IN_err_Txm(IN_err_totalrow)
        ReDim IN_err_Row(IN_err_totalrow)
    End Sub

    ''' <summary>
    ''' 数据获取错误记录添加
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InData_Err_AddRec(ByVal Txm As String, ByVal R As Integer)
        'total记录累加1
        IN_err_totalrow = IN_err_totalrow + 1
        ' Each call grows both arrays by one, keeping each Txm and its row at the same index.
        ReDim Preserve IN_err_Txm(IN_err_totalrow)
        ReDim Preserve IN_err_Row(IN_err_totalrow)
        IN_err_Txm(IN_err_totalrow) = Txm
        IN_err_Row(IN_err_totalrow) = R

    End Sub
    ''' <summary>
    ''' 显示导入报告
    ''' </summary>
    ''' <param name="Total_Num">总共读取的文件数</param>
    ''' <param name="Report_Type"></param>
    ''' <remarks></remarks>
    Public Sub InData_Err_Disp_Report(ByVal Total_Num As Integer, Optional ByVal Report_Type As String = "")
        Dim fm As New frmFrom_Report
        If fm Is Nothing OrElse fm.IsDisposed Then Return

        ' Total_Num is a highest index like IN_Rec_num, so the totals add 1. Because & binds more
        ' loosely than + and -, the sums are computed before joining. Example: Total_Num 9 with
        ' two logged errors (IN_err_totalrow 1) shows 10 in all, 8 succeeded and 2 failed.
        Select Case Report_Type

            Case "批量增加代金券-增加结果"
                '显示总行数和错误行数
                fm.Text = "批量增加代金券-增加结果"
                fm.LBmain.Text = "批量增加代金券-增加结果"
                fm.LB1.Text = "共需要增加:" & (Total_Num + 1).ToString _
                                        & " 个券号码，其中增加成功:" & Total_Num + 1 - (IN_err_totalrow + 1) _
                                        & " ，增加失败:" & IN_err_totalrow + 1

                fm.Disp_hyxx_add_mult_success(IN_err_Txm)
            Case "批量增加会员-增加结果"
                '显示总行数和错误行数
                fm.Text = "批量增加会员-增加结果"
                fm.LBmain.Text = "批量增加会员-增加结果"
                fm.LB1.Text = "共需要增加:" & (Total_Num + 1).ToString _
                                        & " 个会员，其中增加成功:" & Total_Num + 1 - (IN_err_totalrow + 1) _
                                        & " ，增加失败:" & IN_err_totalrow + 1

                fm.Disp_hyxx_add_mult_success(IN_err_Txm)
            Case "批量增加会员-预览会员列表"
                '显示预览会员列表
                fm.Text = "批量增加会员-预览会员列表"
                fm.LBmain.Text = "批量增加会员-预览会员列表"
                ' In preview mode the IN_err_Txm array carries the list to show rather than
                ' failures, and no totals are printed.
                fm.Disp_hyxx_add_mult(IN_err_Txm)
            ' An empty Report_Type falls here, giving the general import report with each failed
            ' Txm and its row.
            Case Else
                '显示总行数和错误行数
                fm.Text = "导入报告"
                fm.LBmain.Text = "导入报告"
                fm.LB1.Text = "共读取:" & (Total_Num + 1).ToString _
                                        & " 条记录，其中导入成功:" & Total_Num + 1 - (IN_err_totalrow + 1) _
                                        & " ，导入失败:" & IN_err_totalrow + 1

                '显示错误行数
                fm.Disp_ret_report(IN_err_Txm, IN_err_Row)
        End Select
        fm.ShowDialog()

        fm.Dispose()

    End Sub

End Module
End Namespace
