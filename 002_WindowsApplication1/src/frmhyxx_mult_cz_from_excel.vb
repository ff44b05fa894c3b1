' Imports member top-up amounts from an Excel sheet and posts each one as a top-up document. The
' OK handler first reads the sheet into the form-level array hycz_From_In_Struct and asks the user
' to confirm the record count. It then walks that array and creates one top-up per existing card,
' using the date, settlement method, handler and remark chosen on the form. Posting depends on the
' array the read step fills. Option Compare Text makes the string comparisons here
' case-insensitive.
Option Compare Text
Imports System.IO
Imports WindowsApplication1.ExcelProc
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class frmhyxx_mult_cz_from_excel


    ''' <summary>
    ''' Example workbook next to the executable, opened by the sample button to show the expected
    ''' column layout.
    ''' </summary>
    Private _Look_Find_PathFilename As String = Application.StartupPath & "\" & "会员充值批量导入格式范例.xls"

    ''' <summary>
    ''' With Check_Qx_Flag True, the member top-up permission is checked and the form closes itself
    ''' if it is refused.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是设计器所必需的。
        InitializeComponent()


        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)


        If Check_Qx_Flag Then
            If Not Mdl_相关函数_员工.OC_Check_Ygqx("会员充值", True, "") Then
                Me.Close()
            Else

            End If
        Else

        End If
    End Sub
    Private Sub frmhyxx_hycz_Load(sender As Object, e As EventArgs) Handles Me.Load
        clear_val()

    End Sub
    ''' <summary>
    ''' The settlement method defaults to cash only when that entry exists in the filled list.
    ''' </summary>
    Private Sub clear_val()
        DTPrq.Value = Now

        Mdl_填充.Fill_Yggh(cmbjsr)   '员工工号
        Mdl_填充.Fill_Ywdjbz(cmbdjbz)
        Fill_JSFS(cmbjsfs, YwDj_Type.Hycz, False) '结算方式
        If Check_CMB_samp_strval(cmbjsfs, "现金") Then cmbjsfs.Text = "现金"

    End Sub

    Private Sub Btnselect_filename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnselect_filename.Click
        Dim openFD As New OpenFileDialog()
        openFD.InitialDirectory = LOC_Str_default_File_Path
        openFD.Filter = "Excel文件|*.xls;*.xlsx"
        openFD.FilterIndex = 1
        If openFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtPath_Filename.Text = openFD.FileName
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnlooksamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksamp.Click
        Call Open_File_Xls(_Look_Find_PathFilename)
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every posted top-up takes its settlement method from this combo box, so it must be chosen
    ''' first.
    ''' </summary>
    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click

        If cmbjsfs.Text = "" Then
            MessageBox.Show("结算方式没有选择！")
            Exit Sub
        End If

        Dim Ret As Integer
        Ret = 导入excel()
        ' A result of -1 means a missing file or a read error, and 0 means nothing usable; both
        ' stop before the confirmation prompt.
        If Ret <= 0 Then
            MessageBox.Show("没有读取到充值记录!")
            Exit Sub
        End If

        If MessageBox.Show("共从导入文件中读取到:" & (hycz_From_In_Struct.GetUpperBound(0) + 1).ToString & " 笔充值记录，您确认要导入吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Only -1 (user abort or exception) keeps the form open; any other result, including zero
        ' successes, closes it with OK.
        If hycz() = -1 Then
            Exit Sub
        End If


        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Public Structure hycz_Struct
        Public hykh As String
        Public czje As Decimal
        Public zsje As Decimal
    End Structure


    Private hycz_From_In_Struct() As hycz_Struct
    ''' <summary>
    ''' Returns how many rows were kept from columns 会员卡号, 充值金额 and 赠送金额.
    ''' </summary>
    Private Function 导入excel() As Integer

        Try

            If Me.TxtPath_Filename.Text <> "" Then
                If File.Exists(Me.TxtPath_Filename.Text) = False Then
                    MsgBox("文件不存在，或是文件名有误！")
                    TxtPath_Filename.Focus()
                    Return -1
                End If
            Else
                MessageBox.Show("请先选择文件！")
                Return -1
            End If

            Dim Temp_xlsPathFilename As String = TxtPath_Filename.Text
            Dim irows As Integer = -1
            Dim dtFromExcel As New DataTable

            '{读取excel的xls文件为datatable的实现代码: Start}
            '用Npoi实现

            dtFromExcel = Mdl_npoi.ReadExcelToDatatable(Temp_xlsPathFilename)
            ' A null table returns 0 and an empty table returns -1.
            If dtFromExcel Is Nothing Then
                Return 0
            End If
            If dtFromExcel.Rows.Count = 0 Then
                Return -1
            End If

            Dim jCount As Integer = -1
            For Each dr As DataRow In dtFromExcel.Rows
                ' A row with a blank card number gets no slot. With three rows whose second card
                ' is blank, irows goes -1, 0, 1 and the function returns 2.
                If OC_DbFiledVal_Ret_StrVal(dr("会员卡号")) = "" Then Continue For

                irows = irows + 1
                ReDim Preserve hycz_From_In_Struct(irows)

                hycz_From_In_Struct(irows).hykh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr("会员卡号")))
                hycz_From_In_Struct(irows).czje = OC_DbFiledVal_Ret_DecimalVal(dr("充值金额"))
                hycz_From_In_Struct(irows).zsje = OC_DbFiledVal_Ret_DecimalVal(dr("赠送金额"))

            Next

            Return irows + 1
            '{读取excel的xls文件为datatable的实现代码: End}

        Catch ex As Exception
            MsgBox("读取导入Excel文件的充值信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Returns the number of successful top-ups, or -1 if the user stops after a problem or an
    ''' exception occurs.
    ''' </summary>
    Private Function hycz()
        Dim f As frmproc_in = Nothing
        Try
            Dim ok_Count As Integer = 0
            Dim hy As New Class_hy



            f = New frmproc_in(1, hycz_From_In_Struct.GetUpperBound(0) + 1)
            f.Show()

            For i As Integer = 0 To hycz_From_In_Struct.GetUpperBound(0)
                If f.Get_End_Flag Then Exit For
                f.Add_1()
                ' Lets the progress form handle its messages so its end flag can be set mid-loop;
                ' records already posted stay posted.
                Application.DoEvents()
                If hy.is_Exist_hykh(hycz_From_In_Struct(i).hykh) Then
                    ' The same HYCZD object is reused, so every field is reassigned before each
                    ' Hy_CZ call.
                    hy.HYCZD.djbh = ""
                    hy.HYCZD.rq = DTPrq.Value
                    hy.HYCZD.hykh = hycz_From_In_Struct(i).hykh
                    hy.HYCZD.Czje = hycz_From_In_Struct(i).czje
                    hy.HYCZD.Zsje = hycz_From_In_Struct(i).zsje
                    hy.HYCZD.Jsfs = cmbjsfs.Text
                    hy.HYCZD.ye = 0
                    hy.HYCZD.jsr = cmbjsr.Text
                    hy.HYCZD.zdr = OC_Curr_Gh
                    hy.HYCZD.bz = cmbdjbz.Text
                    hy.HYCZD.StoreName = OC_Curr_StoreName
                    hy.HYCZD.Jqbh = OC_Curr_jqbh

                    ' An empty string from Hy_CZ counts as failure.
                    If hy.Hy_CZ(hy.HYCZD, True, True) = "" Then
                        If MessageBox.Show("卡号:" & hycz_From_In_Struct(i).hykh & " 充值失败，您要继续导入吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            f.Dispose()
                            Return -1
                        End If
                    Else
                        ok_Count = ok_Count + 1
                    End If
                Else
                    If MessageBox.Show("卡号:" & hycz_From_In_Struct(i).hykh & " 不存在，您要继续导入吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        f.Dispose()
                        Return -1
                    End If
                End If
            Next
            f.Dispose()
            MessageBox.Show("导入操作完成，共读取到" & hycz_From_In_Struct.GetUpperBound(0) + 1 & " 笔充值记录，导入成功了 " & ok_Count.ToString & " 笔充值记录!")

            Return ok_Count
        Catch ex As Exception
            If f IsNot Nothing Then f.Dispose()
            MessageBox.Show("导入有误！" & vbCrLf & ex.Message)
            Return -1
        End Try
    End Function
End Class
