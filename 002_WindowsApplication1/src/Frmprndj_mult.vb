' Prints a range of business documents in one batch. Construction fills a printer list, with the
' system default preselected, and a document-type list. The print button takes the chosen type and
' the start and end document numbers, queries the matching table for the distinct numbers in that
' range, and passes them to PRN_mule_dj. That method removes duplicates, asks for confirmation,
' then opens each document with Look_YWDJ, calls Prn_Dj on the form class for that document
' family, and closes it. Close_Window_Prompt_Flag is turned off for the loop and restored
' afterwards, and Option Compare Text makes every string "=" here case-insensitive.
Option Compare Text

Imports System.Data.OleDb

Public Class Frmprndj_mult

    ''' <summary>
    ''' InitializeComponent must run first, because both loaders fill combo boxes that it creates.
    ''' </summary>
    Public Sub New()

        Me.InitializeComponent()

        Call MyProg.Mdl_公共子程序.SetIcon(Me)

        Call Load_PrinterList()

        Call Clear_Val()

    End Sub

    ''' <summary>
    ''' Adds the fourteen type values that Prn_dj and PRN_mule_dj map to tables, so any new type
    ''' also needs a Case in both Select blocks and in the printing Select.
    ''' </summary>
    Private Sub Clear_Val()

        cmbdjtype.Items.Clear()
        cmbdjtype.Items.Add(YwDj_Type.Pf_zsd)
        cmbdjtype.Items.Add(YwDj_Type.Pf_ydd)
        cmbdjtype.Items.Add(YwDj_Type.Jh_zsd)
        cmbdjtype.Items.Add(YwDj_Type.Jh_ydd)
        cmbdjtype.Items.Add(YwDj_Type.Bs_zsd)
        cmbdjtype.Items.Add(YwDj_Type.Bs_ydd)
        cmbdjtype.Items.Add(YwDj_Type.By_zsd)
        cmbdjtype.Items.Add(YwDj_Type.By_ydd)
        cmbdjtype.Items.Add(YwDj_Type.Pd_zsd)
        cmbdjtype.Items.Add(YwDj_Type.Pd_ydd)
        cmbdjtype.Items.Add(YwDj_Type.Zc_zsd)
        cmbdjtype.Items.Add(YwDj_Type.Zc_ydd)
        cmbdjtype.Items.Add(YwDj_Type.Db_zsd)
        cmbdjtype.Items.Add(YwDj_Type.Db_ydd)

    End Sub

    Private Sub Load_PrinterList()

        '...检查系统中可用打印机
        CmbPrinter.Items.Clear()
        ' With no printers installed, a placeholder item is shown and printing is disabled; the
        ' Activated handler tests the same count, so the button stays off.
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count <= 0 Then
            CmbPrinter.Items.Add("没找到打印机 ")
            btnprn.Enabled = False
            Exit Sub
        End If

        Dim Def_Prn_Name = ""

        ' A single PrinterSettings is reused, and assigning PrinterName on each pass is what makes
        ' IsDefaultPrinter describe that printer.
        Dim D As System.Drawing.Printing.PrinterSettings : D = New System.Drawing.Printing.PrinterSettings()

        For Each PrinterName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            D.PrinterName = PrinterName
            If D.IsDefaultPrinter Then
                Def_Prn_Name = PrinterName
            End If
            CmbPrinter.Items.Add(PrinterName)
        Next

        ' If no installed printer reports as default, Def_Prn_Name stays "" and the combo text is
        ' left blank.
        CmbPrinter.Text = Def_Prn_Name
    End Sub

    Private Sub btncancel_Click(sender As Object, e As EventArgs) Handles btncancel.Click

        ' Setting DialogResult on a modally shown form closes it, with no further cleanup needed
        ' here.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel


    End Sub

    Private Sub btnprn_Click(sender As Object, e As EventArgs) Handles btnprn.Click

        Call Prn_dj()

    End Sub

    Private Sub Prn_dj()

        If cmbdjtype.Text = "" Then
            MessageBox.Show("请选择一种单据类型")
            Exit Sub
        End If

        Dim sql_Query As String : sql_Query = ""
        Dim DR_单据 As OleDb.OleDbDataReader : DR_单据 = Nothing

        '...获取到符合条件的所有单据编号
        Dim Arr_单据编号(0) As String
        ' The array starts with one unused slot and the counter at -1, so the first row grows it
        ' to index 0 and overwrites that slot; three rows leave the counter at 2 and the array
        ' length at 3.
        Dim Arr_单据编号_MaxIndex As Integer : Arr_单据编号_MaxIndex = -1
        Dim Temp_Table_Name As String
        Temp_Table_Name = ""
        Try

            Select Case cmbdjtype.Text
                Case YwDj_Type.Pf_zsd
                    Temp_Table_Name = "批发总表"
                Case YwDj_Type.Pf_ydd
                    Temp_Table_Name = "批发待审核单总表"
                Case YwDj_Type.Jh_zsd
                    Temp_Table_Name = "进货总表"
                Case YwDj_Type.Jh_ydd
                    Temp_Table_Name = "进货待审核单总表"
                Case YwDj_Type.Pd_zsd
                    Temp_Table_Name = "盘点单"
                Case YwDj_Type.Pd_ydd
                    Temp_Table_Name = "盘点待审核单"
                Case YwDj_Type.Bs_zsd
                    Temp_Table_Name = "报损单"
                Case YwDj_Type.Bs_ydd
                    Temp_Table_Name = "报损待审核单"
                Case YwDj_Type.By_zsd
                    Temp_Table_Name = "报溢单"
                Case YwDj_Type.By_ydd
                    Temp_Table_Name = "报溢待审核单"
                Case YwDj_Type.Db_zsd
                    Temp_Table_Name = "调拨单"
                Case YwDj_Type.Db_ydd
                    Temp_Table_Name = "调拨待审核单"
                Case YwDj_Type.Zc_zsd
                    Temp_Table_Name = "转仓单"
                Case YwDj_Type.Zc_ydd
                    Temp_Table_Name = "转仓待审核单"
            End Select

            ' Both bounds are compared as quoted text in the database, with single quotes doubled,
            ' so the range follows the database's string ordering rather than numeric order.
            sql_Query = "select distinct 单据编号 from " & Temp_Table_Name & " where " &
                        "单据编号>=" & "'" & txtstart_dj.Text.Replace("'", "''") & "' and " &
                        "单据编号 <= " & "'" & txtend_dj.Text.Replace("'", "''") & "' order by 单据编号"

            If Not IsNothing(DR_单据) Then
                DR_单据.Close()
            End If
            CNmain.RunSql(sql_Query, DR_单据)
            While DR_单据.Read
                Arr_单据编号_MaxIndex += 1

                ReDim Preserve Arr_单据编号(Arr_单据编号_MaxIndex)
                Arr_单据编号(Arr_单据编号_MaxIndex) = CStr(DR_单据("单据编号"))

            End While

            ' No matching rows ends the method early, but the Finally block still closes the
            ' reader.
            If Arr_单据编号_MaxIndex = -1 Then
                MessageBox.Show("没能找到符合条件的单据！")
                Exit Sub
            End If

            Call PRN_mule_dj(cmbdjtype.Text, Arr_单据编号)

        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show("打印错误！" & vbCrLf & ex.Message)
        Finally
            ' Runs on every exit, including the early Exit Sub calls, so the reader is always
            ' closed once it exists.
            If Not IsNothing(DR_单据) Then
                DR_单据.Close()
            End If
            Cursor = Cursors.Default
        End Try
    End Sub




    ''' <summary>
    ''' 这个自己复制以上的打印功能
    ''' </summary>
    ''' <param name="djtype">单据类型</param>
    ''' <param name="djbh_arr">打印的单据列表</param>
    Public Sub PRN_mule_dj(ByVal djtype As String, ByVal djbh_arr As String())

        ' Keeps the caller's flag so that both the normal path and the Finally block can put it
        ' back.
        Dim Tp_Close_Window_Prompt_Flag As Boolean = Close_Window_Prompt_Flag

        If IsNothing(djbh_arr) Then
            MessageBox.Show("没有选择需要打印的单据！")
            Exit Sub
        End If

        Dim Temp_Max_index As Integer : Temp_Max_index = -1
        Dim Temp_Arr() As String = Nothing

        '...除去重复的单据编号
        For i As Integer = 0 To djbh_arr.GetUpperBound(0)
            Dim flag_in As Boolean : flag_in = False
            For x As Integer = 0 To Temp_Max_index
                If Temp_Arr(x) = djbh_arr(i) Then
                    flag_in = True
                    Exit For
                End If
            Next
            If flag_in = False Then
                Temp_Max_index += 1
                ReDim Preserve Temp_Arr(Temp_Max_index)
                Temp_Arr(Temp_Max_index) = djbh_arr(i)
            End If
        Next
        djbh_arr = Temp_Arr


        ' Checked after de-duplication, so the type check also applies to external callers of this
        ' public method.
        If djtype = "" Then
            MessageBox.Show("请选择一种单据类型")
            Exit Sub
        End If

        Dim Temp_Table_Name As String
        Temp_Table_Name = ""

        Try
            Select Case djtype
                Case YwDj_Type.Pf_zsd
                    Temp_Table_Name = "批发总表"
                Case YwDj_Type.Pf_ydd
                    Temp_Table_Name = "批发待审核单总表"
                Case YwDj_Type.Jh_zsd
                    Temp_Table_Name = "进货总表"
                Case YwDj_Type.Jh_ydd
                    Temp_Table_Name = "进货待审核单总表"
                Case YwDj_Type.Pd_zsd
                    Temp_Table_Name = "盘点单"
                Case YwDj_Type.Pd_ydd
                    Temp_Table_Name = "盘点待审核单"
                Case YwDj_Type.Bs_zsd
                    Temp_Table_Name = "报损单"
                Case YwDj_Type.Bs_ydd
                    Temp_Table_Name = "报损待审核单"
                Case YwDj_Type.By_zsd
                    Temp_Table_Name = "报溢单"
                Case YwDj_Type.By_ydd
                    Temp_Table_Name = "报溢待审核单"
                Case YwDj_Type.Db_zsd
                    Temp_Table_Name = "调拨单"
                Case YwDj_Type.Db_ydd
                    Temp_Table_Name = "调拨待审核单"
                Case YwDj_Type.Zc_zsd
                    Temp_Table_Name = "转仓单"
                Case YwDj_Type.Zc_ydd
                    Temp_Table_Name = "转仓待审核单"
            End Select

            ' The count shown is the de-duplicated count, and answering No leaves through the
            ' Finally block.
            If MessageBox.Show("确认要打印选中的 【" & (djbh_arr.GetUpperBound(0) + 1).ToString & "】 张单据吗？", "打印单据", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            Cursor = Cursors.WaitCursor

            ' Stays off while each document form is opened and closed, then is restored from the
            ' saved copy.
            Close_Window_Prompt_Flag = False


            For i As Integer = 0 To djbh_arr.GetUpperBound(0)
                ' A document that Look_YWDJ cannot return is skipped, so fewer pages can print
                ' than the confirmed count.
                Dim F_D As Form = Look_YWDJ(djtype, djbh_arr(i), True, False)

                If IsNothing(F_D) Then
                    Continue For
                End If

                Try
                ' DirectCast needs the form returned for each type family to be exactly that
                ' class; a mismatch throws, the form is still closed, and the outer Catch stops
                ' the remaining documents.
                Select Case djtype
                    Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_ydd
                        Dim frm_D = DirectCast(F_D, frmpf)
                        Call frm_D.Prn_Dj(djtype, CmbPrinter.Text, False, "")
                    Case YwDj_Type.Jh_zsd, YwDj_Type.Jh_ydd
                        Dim frm_D = DirectCast(F_D, Frmjh)
                        Call frm_D.Prn_Dj(djtype, CmbPrinter.Text, False, "")
                    Case YwDj_Type.Pd_zsd, YwDj_Type.Pd_ydd
                        Dim frm_D = DirectCast(F_D, frmkcpd)
                        Call frm_D.Prn_Dj(djtype, CmbPrinter.Text, False, "")
                    Case YwDj_Type.Bs_zsd, YwDj_Type.Bs_ydd
                        Dim frm_D = DirectCast(F_D, frmkcbs)
                        Call frm_D.Prn_Dj(djtype, CmbPrinter.Text, False, "")
                    Case YwDj_Type.By_zsd, YwDj_Type.By_ydd
                        Dim frm_D = DirectCast(F_D, frmkcby)
                        Call frm_D.Prn_Dj(djtype, CmbPrinter.Text, False, "")
                    Case YwDj_Type.Db_zsd, YwDj_Type.Db_ydd
                        Dim frm_D = DirectCast(F_D, frmkcdb)
                        Call frm_D.Prn_Dj(djtype, CmbPrinter.Text, False, "")
                    Case YwDj_Type.Zc_zsd, YwDj_Type.Zc_ydd
                        Dim frm_D = DirectCast(F_D, frmkczc)
                        Call frm_D.Prn_Dj(djtype, CmbPrinter.Text, False, "")
                End Select

                Finally
                ' Each form is closed even when its print throws, before the exception reaches the
                ' outer handler.
                F_D.Close()
                End Try
            Next

            ' Restored here and also in the Finally block, so the flag comes back even when an
            ' exception skips this line.
            Close_Window_Prompt_Flag = Tp_Close_Window_Prompt_Flag

        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show("打印错误！" & vbCrLf & ex.Message)
        Finally
            Close_Window_Prompt_Flag = Tp_Close_Window_Prompt_Flag
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Frmprndj_mult_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Re-evaluated on every activation, so the button is enabled only while the current
        ' employee passes the print/export permission check and at least one printer is installed.
        btnprn.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("打印、导出", False, "") AndAlso System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0
    End Sub
End Class
