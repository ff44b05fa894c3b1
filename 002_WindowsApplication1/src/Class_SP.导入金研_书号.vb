' Imports book items from an Excel sheet that the user picks through a file dialog and then
' confirms in a second selection dialog. Rows are skipped until the "序号" header row; each later
' row becomes an item in Spxx_From_In_Struct and a paired entry in Dj_Copyinfo with the same Bkid,
' and the category "金研" is added to SPLB. The barcode helpers turn a 13-digit barcode into a 书号
' with its own check digit, find a publisher name through SysVal_Cbs_Info, and build a 13-digit
' number from a 10-digit one. Option Compare Text makes the string comparisons here ignore case.
Option Compare Text

Imports System.Data
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.ExcelProc

Partial Public Class Class_SP

    Private Function 导入excel_读取商品信息与类别_金研软件(ByRef SPLB() As String, ByVal examplefile As String) As Integer
        Dim frm As New FrmFrom_Select_file("")
        frm.Find_File_Type = "Excel文件|*.xls;*.xlsx"
        frm.LBmain.Text = "选择要导入的Excel文件"
        frm.Lbfiletype.Text = "Excel文件:"
        frm.Text = frm.LBmain.Text
        frm.Look_Find_PathFilename = examplefile

        Dim frm_result As DialogResult = frm.ShowDialog
        ' The chosen path is read before Dispose, because the text box cannot be used once the
        ' form is disposed.
        Dim Pathfile As String = frm.TxtPath_Filename.Text
        frm.Dispose()
        If frm_result <> DialogResult.OK Then Return -1
        Dim errinfo As String = ""


        Dim dd_flag As Boolean = False

        ' Dj_Copyinfo and Kw_Arr are reset for each import. Spxx_From_In_Struct is only resized
        ' inside the loop, so it changes only once the first item row is read.
        ReDim Dj_Copyinfo(0)
        ReDim Kw_Arr(0)


        Dim maxcol_num As Integer = -1

        Try

            Dim frm_gn As New frmdoc_in_out_item_select
            Dim frm_gn_result As Windows.Forms.DialogResult = frm_gn.ShowDialog
            frm_gn.Dispose()
            ' Only Cancel stops the import; any other result from this dialog lets it go on.
            If frm_gn_result = Windows.Forms.DialogResult.Cancel Then Return -1

            Dim dt As New DataTable
            dt = ReadExcelToDatatable(Pathfile)

            ' A Nothing table returns 0 and an empty table returns -1, so callers can tell these
            ' two cases apart.
            If dt Is Nothing Then Return 0
            If dt.Rows.Count = 0 Then Return -1

            Dim maxcol As Integer = -1
            Dim start_read_sp As Boolean = False
            For i = 0 To dt.Rows.Count - 1

                ' DataRow.Item throws ArgumentException if the table has no column with this name.
                ' The Catch below then turns that into -1.
                Dim Column1 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column1").ToString)
                Dim Column2 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column2").ToString)
                Dim Column3 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column3").ToString)
                Dim Column4 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column4").ToString)
                Dim Column5 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column5").ToString)
                Dim Column6 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column6").ToString)
                Dim Column7 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column7").ToString)
                Dim Column8 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column8").ToString)
                Dim Column9 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column9").ToString)
                Dim Column10 As String = OC_DbFiledVal_Ret_StrVal(dt.Rows(i).Item("Column10").ToString)
                If start_read_sp Then
                    ' The first row with an empty Column2 after the header ends the import, so any
                    ' rows below it are never read.
                    If Column2 = "" Then Exit For

                    maxcol_num = maxcol_num + 1

                    ReDim Preserve Spxx_From_In_Struct(maxcol_num)
                    SP_Init(Spxx_From_In_Struct(maxcol_num))
                    ' Bkid is the row's index plus 8000000, which links this item to the
                    ' Dj_Copyinfo entry at the same index.
                    Spxx_From_In_Struct(maxcol_num).Bkid = maxcol_num + 8000000
                    Spxx_From_In_Struct(maxcol_num).Txm = OC_Str_Rules(Column2)
                    Spxx_From_In_Struct(maxcol_num).Sh = OC_Str_Rules(Get_SH_From_Txm(Spxx_From_In_Struct(maxcol_num).Txm))
                    Spxx_From_In_Struct(maxcol_num).Spmc = OC_Str_Rules(Column4)
                    Spxx_From_In_Struct(maxcol_num).Spmc_Py = OC_Str_Rules(Get_Py(Spxx_From_In_Struct(maxcol_num).Spmc))
                    Spxx_From_In_Struct(maxcol_num).Lb = ""
                    Spxx_From_In_Struct(maxcol_num).Dw = "本"
                    Spxx_From_In_Struct(maxcol_num).Dj = OC_DbFiledVal_Ret_DecimalVal(Column5)
                    ' Column7 is a percent text. For example, "60%" becomes 60/100 = 0.6.
                    Spxx_From_In_Struct(maxcol_num).Jhzk = OC_DbFiledVal_Ret_DecimalVal(Column7.Replace("%", "")) / 100
                    ' A discount outside 0..1 is reset to 1. For example, "150%" gives 1.5, which
                    ' becomes 1.
                    If Spxx_From_In_Struct(maxcol_num).Jhzk < 0 Or Spxx_From_In_Struct(maxcol_num).Jhzk > 1 Then Spxx_From_In_Struct(maxcol_num).Jhzk = 1
                    Spxx_From_In_Struct(maxcol_num).Pfzk1 = 1
                    Spxx_From_In_Struct(maxcol_num).Pfzk2 = 1
                    Spxx_From_In_Struct(maxcol_num).Pfzk3 = 1
                    Spxx_From_In_Struct(maxcol_num).Pfzk4 = 1
                    Spxx_From_In_Struct(maxcol_num).Lszk = 1
                    Spxx_From_In_Struct(maxcol_num).ZdLszk = 0
                    Spxx_From_In_Struct(maxcol_num).ZdPfzk = 0
                    Spxx_From_In_Struct(maxcol_num).Hyzk = 1
                    Spxx_From_In_Struct(maxcol_num).Tcds = 0
                    Spxx_From_In_Struct(maxcol_num).Cbs = Get_Cbs_From_Txm(Spxx_From_In_Struct(maxcol_num).Txm)


                    ReDim Preserve Dj_Copyinfo(maxcol_num)
                    Dj_Copyinfo(maxcol_num).Bkid = maxcol_num + 8000000
                    ' Quantity comes from Column6. Price and discount are copied from the item
                    ' just built, so both arrays agree.
                    Dj_Copyinfo(maxcol_num).SL = OC_DbFiledVal_Ret_DecimalVal(Column6)
                    Dj_Copyinfo(maxcol_num).Dj = Spxx_From_In_Struct(maxcol_num).Dj
                    Dj_Copyinfo(maxcol_num).Zk = Spxx_From_In_Struct(maxcol_num).Jhzk
                    Dj_Copyinfo(maxcol_num).Bz = ""

                    ' The category is written only when SPLB does not yet hold "金研", so it is
                    ' added at most once per call.
                    If Not Check_arr_samp_strval(SPLB, "金研") Then
                        maxcol = maxcol + 1
                        ReDim Preserve SPLB(maxcol)
                        SPLB(maxcol) = "金研"
                    End If


                Else
                    ' Before this header row is found, no row is imported. If the header never
                    ' appears, the function returns 0.
                    If Column1 = "序号" Then
                        start_read_sp = True
                        Continue For
                    End If
                End If
            Next

            ' On success the result is the number of items read, and it can be 0.
            Return maxcol_num + 1
        Catch ex As Exception
            MsgBox("读取导入Excel文件的商品信息出错！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns True for "是", "yes" or "true" in any letter case. Any other text gives False.
    ''' </summary>
    Private Function Get_xls_col_boolean_Val(ByVal temp_str As String) As Boolean
        Dim Xls_Str As String = temp_str.ToUpper
        Select Case Xls_Str
            Case "是".ToUpper, "yes".ToUpper, "true".ToUpper
                Return True
            Case Else
                Return False
        End Select
    End Function




    Public Function Get_Cbs_From_Txm(ByVal Txm As String) As String
        Dim temp_str As String = ""
        Dim CBS As String = ""

        ' For a barcode starting with "978", digit 5 picks the length of the publisher group. Any
        ' other text is read from digit 2, as in a 10-digit number.
        Select Case Microsoft.VisualBasic.Left(Txm, 3)
            Case "978"
                temp_str = Microsoft.VisualBasic.Mid(Txm, 5, 1)
                '978
                Select Case temp_str
                    ' The group length depends on its first digit: 0 gives 2 digits, 1-4 give 3,
                    ' 5-7 give 4, 8 gives 5 and 9 gives 6. For example, "9787111213826" has "1" at
                    ' digit 5, so the group is "111" and the key is "7-111".
                    Case "0"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 5, 2)
                    Case "1", "2", "3", "4"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 5, 3)
                    Case "5", "6", "7"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 5, 4)
                    Case "8"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 5, 5)
                    Case "9"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 5, 6)
                End Select
                ' "7-" is put in front whatever the barcode holds. A digit that matches no case
                ' leaves the key as just "7-".
                CBS = "7-" & CBS
            Case Else


                temp_str = Microsoft.VisualBasic.Mid(Txm, 2, 1)

                Select Case temp_str
                    Case "0"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 2, 2)
                    Case "1", "2", "3", "4"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 2, 3)
                    Case "5", "6", "7"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 2, 4)
                    Case "8"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 2, 5)
                    Case "9"
                        CBS = Microsoft.VisualBasic.Mid(Txm, 2, 6)
                End Select
                CBS = "7-" & CBS
        End Select


        ' The first bh that matches gives the name. If no bh matches, the result is "".
        For i = 0 To SysVal_Cbs_Info.GetUpperBound(0)
            If SysVal_Cbs_Info(i).bh = CBS Then
                Return SysVal_Cbs_Info(i).mc
            End If
        Next
        Return ""
    End Function


    Public Function Get_SH_From_Txm(ByVal Txm As String) As String
        Dim sh As String = ""
        Dim I, HZH2 As Long
        HZH2 = 0

        ' Only 13-character barcodes that start with 978 or 977 are converted. Any other input
        ' comes back unchanged.
        If Microsoft.VisualBasic.Len(Txm) = 13 Then
            Select Case Microsoft.VisualBasic.Left(Txm, 3)
                Case "978"
                    I = 1
                    Do While I <= 13
                        '注：条码第1、2、3位为图书的国别号,校验码的计算不包括1、2、3位
                        If I > 3 And I < 13 Then
                            sh = sh + Microsoft.VisualBasic.Mid(Txm, I, 1)
                            ' Digits 4-12 are kept and weighted from 10 down to 2. For
                            ' "9787111213826" the kept digits are "711121382" and the sum is
                            ' 70+9+8+7+12+5+12+24+4 = 151.
                            HZH2 = HZH2 + Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(Txm, I, 1)) * (14 - I)
                        End If
                        I = I + 1
                    Loop

                    ' The check is 11 - (sum Mod 11). It is written as "x" for 10 and "0" for 11.
                    ' For 151, 151 Mod 11 = 8, so the check is 3 and the result is "7111213823".
                    Select Case 11 - (HZH2 Mod 11)
                        Case 10
                            sh = sh + "x"
                        Case 11
                            sh = sh + "0"
                        Case Else
                            sh = sh + CStr(11 - (HZH2 Mod 11))
                    End Select

                    Return sh

                Case "977"
                    I = 1
                    Do While I <= 13
                        '注：条码第1、2、3位为图书的国别号,校验码的计算不包括1、2、3位
                        If I > 3 And I < 11 Then
                            sh = sh + Microsoft.VisualBasic.Mid(Txm, I, 1)
                            HZH2 = HZH2 + Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(Txm, I, 1)) * (12 - I)
                        End If
                        I = I + 1
                    Loop

                    Select Case 11 - (HZH2 Mod 11)
                        Case 10
                            sh = sh + "x"
                        Case 11
                            sh = sh + "0"
                        Case Else
                            sh = sh + CStr(11 - (HZH2 Mod 11))
                    End Select

                    Return sh
                Case Else
                    Return Txm
            End Select
        Else
            Return Txm
        End If





    End Function

    Function Get_SH_From_SH(ByVal Sou_SH As String) As String
        Dim Sou_With_978 As String = Sou_SH
        ' A 10-character input gets "978" in front before the check is computed. A 13-character
        ' input is used as it is, and any other length is returned unchanged.
        If Sou_SH.Length = 10 Then
            Sou_With_978 = "978" + Sou_SH
        End If

        Dim SH As String = ""
        Dim I, HZH1, HZH2, HZH3, HZH4, HZH5 As Long


        Dim jyl As Long
        I = 0
        HZH1 = 0
        HZH2 = 0
        HZH3 = 0
        HZH4 = 0
        HZH5 = 0


        If Microsoft.VisualBasic.Len(Sou_With_978) = 13 Then

            '裸号第1,3,5,7,9,11，奇数位相加
            I = 1
            ' Digits 1, 3, 5, 7, 9 and 11 are added with weight 1. Digits 2 to 12 at even places
            ' get weight 3 below, and digit 13 is left out.
            While I <= 11
                HZH1 = HZH1 + Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(Sou_With_978, I, 1))
                I = I + 2
            End While

            '裸号第2,4,6,8,10,12，偶数位相加
            I = 2
            While I <= 12
                HZH2 = HZH2 + Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Mid(Sou_With_978, I, 1))
                I = I + 2
            End While

            '偶数位数字乘以3，再与奇数位之和相加:

            HZH2 = HZH2 * 3 '乘以3
            HZH5 = HZH1 + HZH2 '相加
            ' The check is 10 minus the last digit of the weighted sum. When that last digit is 0
            ' the check is 10, which is written as "0".
            HZH3 = 10 - Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Right(CStr(HZH5), 1)) '用10减去结果的个位数即为校验码
            jyl = HZH3
            ' The last character is dropped and replaced by the new check. For a 10-digit input,
            ' that replaces its old check digit.
            SH = Microsoft.VisualBasic.Left(Sou_With_978, Microsoft.VisualBasic.Len(Sou_With_978) - 1) '生成完整的标准序列号
            Select Case jyl
                Case 10
                    SH = SH + "0"
                Case 11
                    SH = SH + "0"
                Case Else
                    SH = SH + CStr(jyl) '用求得的校验码代替标准序列号的最后一位数
            End Select

            Return SH

        Else
            Return Sou_SH
        End If

    End Function
End Class
