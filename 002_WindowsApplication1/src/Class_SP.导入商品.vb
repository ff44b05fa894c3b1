' Imports product records from an MDB file or an Excel sheet into the product table, then brings
' in the related locations, suppliers and categories. One reader fills the shared
' Spxx_From_In_Struct array and arr_lb. Each record is matched against existing products by a rule
' chosen through LOA_Int_InSp_Samp_Num, then either added under a fresh bkid or, when
' LOA_Int_InSp_Samp_proc is 1, overwritten. As each record gets its final bkid, the Dj_Copyinfo
' and Kw_Arr entries that carried the file's bkid are repointed, so location names can be attached
' after the loop. Option Compare Text makes the string = comparisons, such as the supplier and
' category name checks, ignore case.
Option Compare Text

Imports System.Data.OleDb

Imports NpoiSample.Npi_Recv_xls_xlsx
Imports WindowsApplication1.MyProg
Partial Public Class Class_SP

    ''' <summary>
    ''' Returns the number of products added or updated. It returns -1 when reading yields nothing,
    ''' the user declines, the user stops after a failed add, or an exception occurs, and each
    ''' outcome is also shown in a message box.
    ''' </summary>
    Public Function 从文件导入商品(ByVal In_Type As String, ByVal examplefile As String) As Integer
        Dim r1 As OleDbDataReader = Nothing
        Dim r2 As OleDbDataReader = Nothing
        Dim cnt_sum As Integer = 0
        Dim t_i As Integer
        Dim P_Pro As frmproc_in = Nothing

        ' Resets the shared import array to a single empty slot before a reader refills it.
        Spxx_From_In_Struct = New _SP(0) {}

        Dim arr_lb(0) As String

        Try

            ' The MDB reader signals failure only with -1, while both Excel readers treat zero or
            ' fewer products as failure.
            Select Case In_Type.ToUpper
                Case "MDB"
                    If 导入mdb_读取商品信息与类别与单据(arr_lb, examplefile) = -1 Then
                        MessageBox.Show("没能读取到商品，导入失败！")
                        Return -1
                    End If
                Case "金研"
                    If 导入excel_读取商品信息与类别_金研软件(arr_lb, examplefile) <= 0 Then
                        MessageBox.Show("没能读取到商品，导入失败！")
                        Return -1
                    End If
                Case Else
                    If 导入excel_读取商品信息与类别(arr_lb, examplefile) <= 0 Then
                        MessageBox.Show("没能读取到商品，导入失败！")
                        Return -1
                    End If
            End Select


            Dim sx_Msg As String = ""
            sx_Msg = "共从导入文件中读取到:" & (UBound(Spxx_From_In_Struct) + 1).ToString & " 个商品资料，您确认要导入吗？" & vbCrLf & vbCrLf
            sx_Msg = sx_Msg & "注:如果导入的商品已存在将不会再导入也不会更新！"
            If MessageBox.Show(sx_Msg, "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Return -1
            End If

            P_Pro = New frmproc_in(1, UBound(Spxx_From_In_Struct) + 1)
            P_Pro.Show()

            Dim New_Bkid As Long
            ' Starting bkid for new products; it is advanced after every add attempt and after
            ' every overwrite.
            New_Bkid = Get_Max_Bkid()

            Dim Dj_Done() As Boolean = Nothing
            ' Done flags run parallel to Dj_Copyinfo and Kw_Arr so each entry is repointed at most
            ' once. Without them, an entry already moved to a new bkid could be moved again when a
            ' later record's file bkid equals that value.
            If Not IsNothing(Dj_Copyinfo) Then ReDim Dj_Done(Dj_Copyinfo.GetUpperBound(0))
            Dim Kw_Done() As Boolean = Nothing
            If Not IsNothing(Kw_Arr) Then ReDim Kw_Done(Kw_Arr.GetUpperBound(0))

            For i As Integer = 0 To UBound(Spxx_From_In_Struct)

                ' A stop request from the progress form only ends this loop; locations, suppliers
                ' and categories are still processed, and the count so far is returned.
                If P_Pro.Get_End_Flag = True Then
                    Exit For
                End If
                P_Pro.Add_1()
                ' Lets the progress form repaint and register a stop request during the loop.
                Application.DoEvents()

                ' Spxx is set here, before the lookup and before SP_Add, neither of which takes a
                ' product record as an argument.
                Spxx = Spxx_From_In_Struct(i)

                Dim Ole_Bkid As Long
                ' Keeps the bkid from the file, used below to find the dependent Dj_Copyinfo and
                ' Kw_Arr entries.
                Ole_Bkid = Spxx.Bkid
                Dim BkReturnCode As Long = 0
                ' Picks which fields must match an existing product: 1 is barcode, 2 is barcode
                ' and price, 3 is barcode, name and price, and any other value is barcode and
                ' name. A result of 0 means no match.
                Select Case LOA_Int_InSp_Samp_Num
                    Case 1
                        BkReturnCode = Get_Samp_Bk_Ret_Bkid_From_txm(Spxx.Txm)
                    Case 2
                        BkReturnCode = Get_Samp_Bk_Ret_Bkid_From_txmdj(Spxx.Txm, Spxx.Dj)
                    Case 3
                        BkReturnCode = Get_Samp_Bk_Ret_Bkid_From_txmspmcdj(Spxx.Txm, Spxx.Spmc, Spxx.Dj)
                    Case Else
                        BkReturnCode = Get_Samp_Bk_Ret_Bkid_From_txmspmc(Spxx.Txm, Spxx.Spmc)
                End Select

                '导入的商品为新品
                If BkReturnCode = 0 Then

                    ' A zero return means the add failed; otherwise the returned value is used as
                    ' the record's bkid in the repointing below.
                    BkReturnCode = SP_Add("导入商品", False, New_Bkid)
                    New_Bkid += 1

                    If BkReturnCode = 0 Then
                        If MessageBox.Show("商品:" & Spxx.Spmc & " 导入失改，您要继续导入吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            Return -1
                        End If
                        ' Jumps to the next record without counting it and without repointing its
                        ' dependent entries.
                        GoTo LRowFor
                    End If

                    cnt_sum += 1

                Else
                    ' Matched products are overwritten only when LOA_Int_InSp_Samp_proc is 1.
                    ' Otherwise they stay unchanged and uncounted, but their dependent entries are
                    ' still repointed to the existing bkid.
                    If LOA_Int_InSp_Samp_proc = 1 Then
                        New_Bkid += 1
                        cnt_sum += 1

                        '删除商品原来的图片
                        If Spxx.Pic_Path_Filename.ToUpper.Trim.ToString.ToUpper.Trim = "" Then
                            ' A blank imported picture path clears the stored pictures. A
                            ' non-blank path is written only when it differs from the stored 图片路径,
                            ' ignoring case and surrounding spaces.
                            cnmain.RunSql("delete * from [book图片] where [bkid]=" & BkReturnCode)
                        Else

                            Dim Old_Pic_filename As String
                            Old_Pic_filename = CStr(SP_Read_Val(BkReturnCode, "图片路径"))

                            If Spxx.Pic_Path_Filename.ToUpper.Trim = Old_Pic_filename.ToUpper.Trim Then
                                '不用更新商品图片，因导入的图片和软件中的一致
                            Else
                                Call SP_Write_Pic(BkReturnCode, Spxx.Pic_Path_Filename)
                            End If
                        End If

                        ' Text values have single quotes doubled for the SQL literal, numeric and
                        ' flag values are concatenated as they are, and 货架号 is always cleared.
                        SqlStr = "update [bookinfo] set "
                        SqlStr = SqlStr & "   品名='" & Replace(Spxx.Spmc, "'", "''") & "'"
                        SqlStr = SqlStr & " , 条形码='" & Replace(Spxx.Txm, "'", "''") & "'"
                        SqlStr = SqlStr & " , 拼音编号='" & Replace(Get_Py(Spxx.spmc), "'", "''") & "'"
                        SqlStr = SqlStr & " , 类别='" & Replace(Spxx.Lb, "'", "''") & "'"
                        SqlStr = SqlStr & " , 单位='" & Replace(Spxx.Dw, "'", "''") & "'"
                        SqlStr = SqlStr & " , 单价=" & Spxx.Dj
                        SqlStr = SqlStr & " , 进货折扣=" & Spxx.Jhzk
                        SqlStr = SqlStr & " , 批发折扣1=" & Spxx.Pfzk1
                        SqlStr = SqlStr & " , 批发折扣2=" & Spxx.Pfzk2
                        SqlStr = SqlStr & " , 批发折扣3=" & Spxx.Pfzk3
                        SqlStr = SqlStr & " , 批发折扣4=" & Spxx.Pfzk4
                        SqlStr = SqlStr & " , 零售折扣=" & Spxx.Lszk
                        SqlStr = SqlStr & " , 最低零售折扣=" & Spxx.ZdLszk
                        SqlStr = SqlStr & " , 最低批发折扣=" & Spxx.ZdPfzk
                        SqlStr = SqlStr & " , 会员折扣=" & Spxx.Hyzk
                        SqlStr = SqlStr & " , 提成点数=" & Spxx.Tcds
                        SqlStr = SqlStr & " , 书号='" & Replace(Spxx.Sh, "'", "''") & "'"
                        SqlStr = SqlStr & " , 货架号=''"
                        SqlStr = SqlStr & " , 出版社='" & Replace(Spxx.Cbs, "'", "''") & "'"
                        SqlStr = SqlStr & " , 版次='" & Replace(Spxx.Bc, "'", "''") & "'"
                        SqlStr = SqlStr & " , 著作='" & Replace(Spxx.ZZ, "'", "''") & "'"
                        SqlStr = SqlStr & " , 译者='" & Replace(Spxx.Yz, "'", "''") & "'"
                        SqlStr = SqlStr & " , 开本='" & Replace(Spxx.Kb, "'", "''") & "'"
                        SqlStr = SqlStr & " , 装帧='" & Replace(Spxx.Zd, "'", "''") & "'"
                        SqlStr = SqlStr & " , 读者对象='" & Replace(Spxx.Dz, "'", "''") & "'"
                        SqlStr = SqlStr & " , 页数='" & Replace(Spxx.Ys, "'", "''") & "'"
                        SqlStr = SqlStr & " , 商品简介='" & Replace(Spxx.Spjj, "'", "''") & "'"
                        SqlStr = SqlStr & " , 图片路径='" & Replace(Spxx.Pic_Path_Filename, "'", "''") & "'"
                        SqlStr = SqlStr & " , 库存下限=" & Spxx.KcXx
                        SqlStr = SqlStr & " , 库存上限=" & Spxx.KcSx
                        SqlStr = SqlStr & " , 套装书=" & Spxx.TZS_Flag
                        SqlStr = SqlStr & " , 期刊=" & Spxx.QK_Flag
                        SqlStr = SqlStr & " , 线上商品=" & Spxx.online_Flag
                        SqlStr = SqlStr & " , 线上顺序=" & Spxx.online_no
                        SqlStr = SqlStr & " , 库存提醒=" & Spxx.Kctx_Flag
                        SqlStr = SqlStr & " , 积分商品=" & Spxx.Jfsp_Flag
                        SqlStr = SqlStr & " , 限购商品=" & Spxx.Xgsp_Flag
                        SqlStr = SqlStr & " , 限购数量=" & Spxx.Xgsl
                        ' The change time is written as text in the OC_format_DateTime format.
                        SqlStr = SqlStr & " , 最后变更时间='" & Now.ToString(OC_format_DateTime) & "'"
                        SqlStr = SqlStr & " , 其它属性1='" & Replace(Spxx.Qtsx1, "'", "''") & "'"
                        SqlStr = SqlStr & " , 其它属性2='" & Replace(Spxx.Qtsx2, "'", "''") & "'"
                        SqlStr = SqlStr & " where bkid=" & BkReturnCode

                        CNmain.RunSql(SqlStr.ToString)

                    End If
                End If

                '更新商品相关的信息，同样条码的商品可以导入多次，bkid却不相同
                If Not IsNothing(Dj_Copyinfo) Then
                    ' Example: a file record with bkid 5 that matched existing product 40 moves
                    ' every not-yet-done entry whose Bkid is 5 over to 40.
                    For x As Integer = 0 To Dj_Copyinfo.GetUpperBound(0)
                        If Not Dj_Done(x) AndAlso Dj_Copyinfo(x).Bkid = Ole_Bkid Then
                            Dj_Copyinfo(x).Bkid = BkReturnCode
                            Dj_Done(x) = True
                        End If
                    Next
                End If

                If Not IsNothing(Kw_Arr) Then
                    For x As Integer = 0 To Kw_Arr.GetUpperBound(0)
                        If Not Kw_Done(x) AndAlso Kw_Arr(x).Bkid = Ole_Bkid Then
                            Kw_Arr(x).Bkid = BkReturnCode
                            Kw_Done(x) = True
                        End If
                    Next
                End If

LRowFor:
            Next

            '导入仓位
            If Not IsNothing(Kw_Arr) Then
                For num As Integer = 0 To Kw_Arr.GetUpperBound(0)
                    ' A location field can hold several comma-separated names; each name is added
                    ' to the entry's current, already repointed bkid.
                    If OC_DbFiledVal_Ret_StrVal(Kw_Arr(num).kwmc) <> "" Then
                        Dim t_Arr_kw() As String
                        t_Arr_kw = OC_DbFiledVal_Ret_StrVal(Kw_Arr(num).kwmc).Split(","c)
                        For xnum As Integer = 0 To UBound(t_Arr_kw)
                            class_kw.SP_add_kwmc(New Long() {Kw_Arr(num).Bkid}, t_Arr_kw(xnum), True)
                        Next
                    End If
                Next
            End If

            '导入供应商
            Dim Gysusr_Count As Long = -1
            ' Starts with one blank slot. The first value for which Check_arr_samp_strval returns
            ' False overwrites that slot, because Gysusr_Count goes from -1 to 0 and ReDim
            ' Preserve keeps the size at one.
            Dim Gysusr_Flag(0) As String
            Gysusr_Flag(0) = ""
            For x As Integer = 0 To UBound(Spxx_From_In_Struct)
                Dim t_str_gys As String
                ' Supplier names come from the Qtsx2 field of every read record, including records
                ' skipped above.
                t_str_gys = Spxx_From_In_Struct(x).Qtsx2

                If Check_arr_samp_strval(Gysusr_Flag, t_str_gys) = False Then
                    Gysusr_Count += 1
                    ReDim Preserve Gysusr_Flag(Gysusr_Count)
                    Gysusr_Flag(Gysusr_Count) = t_str_gys
                End If
            Next

            ' Read before the loop compares names with SysVal_Gysinfo, and read again after
            ' suppliers are added.
            SysVal_read("供应商")

            Dim GysXX As New Class_GYS
            For x As Integer = 0 To Gysusr_Count
                Dim Flag_Gysmc As Boolean = False

                If Gysusr_Flag(x) = "" Then Continue For

                For m As Integer = 0 To SysVal_Gysinfo.GetUpperBound(0)
                    If SysVal_Gysinfo(m).Mc = Gysusr_Flag(x) Then
                        Flag_Gysmc = True
                    End If
                Next

                If Flag_Gysmc = False Then
                    GysXX.GYS_Init(GysXX.Gysxx)
                    GysXX.Gysxx.gysbh = Gysusr_Flag(x)
                    GysXX.Gysxx.gysmc = Gysusr_Flag(x)

                    ' A new supplier uses its name as both code and name. While the code is taken,
                    ' "_导入" is appended, so a clash on "A" gives "A_导入", then "A_导入_导入".
                    Do While GysXX.Check_Exist_Gysbh(GysXX.Gysxx.gysbh) = True
                        GysXX.Gysxx.gysbh = GysXX.Gysxx.gysbh & "_导入"
                    Loop

                    GysXX.Gys_Add("导入供应商")
                End If
            Next

            SysVal_read("供应商")
            SysVal_read("商品")

            '导入类别
            If Not arr_lb Is Nothing Then
                For n As Integer = 0 To arr_lb.GetUpperBound(0)

                    Dim lb_isflag As Boolean
                    lb_isflag = False
                    ' Compares the category name with each known name; under Option Compare Text
                    ' the match ignores case.
                    For t_i = 0 To SysVal_Splb_name.GetUpperBound(0)
                        If SysVal_Splb_name(t_i) = arr_lb(n) Then
                            lb_isflag = True
                        End If
                    Next

                    If lb_isflag = False And arr_lb(n) <> "" Then
                        ' 顺序 is 10000 plus the sum of the current year, month, day, hour, minute
                        ' and second, so categories inserted in one run get equal or close values.
                        ' New categories get level 1 and item 商品.
                        CNmain.RunSql("insert into 类别 (顺序,类别,类别层次,项目) values (" & (10000 + Today.Year + Today.Month + Today.Day + Now.Hour + Now.Minute + Now.Second) & ",'" & Replace(arr_lb(n), "'", "''") & "',1,'商品')")

                    End If

                Next
            End If

            SysVal_read("商品")

            ' Closes the progress form before the summary; the Finally block disposes it again.
            P_Pro.Dispose()
            ' Reports the records read against cnt_sum, which counts adds plus overwrites.
            MessageBox.Show("导入操作完成，共读取到" & (UBound(Spxx_From_In_Struct) + 1).ToString & " 个商品，导入成功了 " & cnt_sum.ToString & " 个商品!")
            Return cnt_sum

        Catch ex As Exception
            ' Any exception ends the import with -1, and work done in earlier steps is not undone
            ' here.
            MessageBox.Show("导入商品信息有误！" & vbCrLf & ex.Message)
            Return -1
        Finally
            ' Runs on every exit, including the early Return -1 paths, so the progress form is
            ' released in each case.
            If Not IsNothing(P_Pro) Then
                P_Pro.Dispose()
            End If

            If Not IsNothing(r1) Then
                r1.Close()
            End If

            If Not IsNothing(r2) Then
                r2.Close()
            End If

        End Try

    End Function

End Class
