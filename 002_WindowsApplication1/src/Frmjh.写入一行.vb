' Adds one goods line to the form's table Dt and shows it in DGV, returning True when a line is
' added or merged into an existing one. Goods details come either from the caller's reader
' dj_sqlrd, read at its current row, or from a fresh query on Bkid and the warehouse text in
' cmbck. The input is validated, then the details are read and checked, then the line may be
' merged into an existing row, and finally a row is built, displayed and its amounts are
' refreshed. The locally opened reader is closed in Finally, but the caller's reader is left open.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal

Partial Public Class Frmjh
    Inherits System.Windows.Forms.Form

    '写入一行
    '返回值:
    '    True : 写入成功
    ' False    : 写入不成功
    Private Function Add_row(ByVal dj_sqlrd As OleDb.OleDbDataReader, ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val, ByVal Load_Dj_Flag As Boolean, ByVal Disp_jhjr_Flag As Boolean, ByVal check_sjyd_flag As Boolean, ByVal sysrec_Flag As Boolean) As Boolean
        ' A zero Bkid returns False before any message, cursor change or query.
        If Add_Row_Field.Bkid = 0 Then Return False

        '读取检查数量是否太大
        If Add_Row_Field.sl > OC_Max_Val Then
            MessageBox.Show("录入的数量:【" & Add_Row_Field.sl.ToString & "】值太大!")
            Return False
        End If

        ' The wait cursor is set only after the early checks pass, and Finally restores it on
        ' every later exit.
        Me.Cursor = Cursors.WaitCursor
        Dim class1 = New Class_SP()
        Dim sqlrd As OleDb.OleDbDataReader = Nothing

        Try
            Dim OW_sp_tm = "", OW_sp_spmc = "", OW_sp_spgg = "", OW_sp_cbsmc = "", OW_停用标志 = False, OW_退货日期 As String = ""
            Dim Dr As DataRow
            If IsNothing(dj_sqlrd) Then

                ' No reader came from the caller, so the goods are looked up by Bkid and warehouse
                ' here; sqlrd is closed in Finally.
                CNmain.RunSql(filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, cmbck.Text, ""), sqlrd)

                ' Missing goods are accepted only while a document is loading, so its saved
                ' amounts stay visible. The row gets bkid 0, and the GoTo skips the barcode, stop
                ' and merge checks.
                If Not sqlrd.HasRows Then
                    '已所取SP不存在
                    If Load_Dj_Flag = False Then Return False

                    'Load状态
                    '建立表格行
                    Dr = Dt.NewRow
                    ' The sequence number continues the table, for example 3 rows give 4.
                    Dr!序号 = Dt.Rows.Count + 1
                    Dr!bkid = 0
                    Dr!选取 = False
                    Dr!品名 = "商品已被删除"
                    Dr!退货日期 = ""
                    Dr!数量 = Add_Row_Field.sl
                    Dr!单价 = Add_Row_Field.Dj
                    Dr!折扣 = Add_Row_Field.Zk
                    ' Each amount is formatted with LOA_Str_dj_xsd and parsed back, which rounds
                    ' it to that format; for example Dj 20 and Zk 0.85 give 17.
                    Dr!折后价 = OC_DbFiledVal_Ret_DecimalVal((Add_Row_Field.Dj * Add_Row_Field.Zk).ToString(LOA_Str_dj_xsd))
                    Dr!码洋 = OC_DbFiledVal_Ret_DecimalVal((Add_Row_Field.sl * Add_Row_Field.Dj).ToString(LOA_Str_dj_xsd))
                    Dr!实洋 = OC_DbFiledVal_Ret_DecimalVal((CMP_sp_row_je(Add_Row_Field.sl, Add_Row_Field.Dj, Add_Row_Field.Zk)).ToString(LOA_Str_dj_xsd))
                    Dr!备注 = Add_Row_Field.Bz
                    Dr!存放库位 = "添加"

                    Dt.Rows.Add(Dr)
                    GoTo Disp_Row
                Else
                    '读取基本信息
                    sqlrd.Read()
                    OW_sp_tm = sqlrd!条形码
                    OW_sp_spmc = sqlrd!品名
                    OW_sp_spgg = sqlrd!版次
                    OW_sp_cbsmc = sqlrd!出版社
                    OW_停用标志 = OC_DbFiledVal_Ret_BooleanVal(sqlrd!停用)
                    OW_退货日期 = OC_DbFiledVal_Ret_StrVal(sqlrd!退货日期)
                End If
            Else
                '读取基本信息
                OW_sp_tm = dj_sqlrd!条形码
                OW_sp_spmc = dj_sqlrd!品名
                OW_sp_spgg = dj_sqlrd!版次
                OW_sp_cbsmc = dj_sqlrd!出版社
                OW_停用标志 = OC_DbFiledVal_Ret_BooleanVal(dj_sqlrd!停用)
                OW_退货日期 = OC_DbFiledVal_Ret_StrVal(dj_sqlrd!退货日期)
            End If

            '条码一致检查
            If check_sjyd(check_sjyd_flag, Add_Row_Field.Bkid, OW_sp_tm, OW_sp_spmc, OW_sp_spgg, OW_sp_cbsmc) = False Then
                Return False
            End If

            '当没装载单据时，已停用SP不可以录入
            If (Load_Dj_Flag = False) And (OW_停用标志 = True) Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("商品:" & class1.Sp_Read_spmc(Add_Row_Field.Bkid) & " 已经停用，不可以再录入！")
                Return False
            End If

            '是否用已存在行
            If Load_Dj_Flag = False And UC_input_key1.新增一行ToolStripMenuItem.Checked = False Then
                Select Case check_samp_sp(Add_Row_Field)
                    Case 1, 2
                        Return True
                    Case 3
                    Case 4
                        Return False
                End Select
            End If

            '建立表行
            Dr = Dt.NewRow
            ' The row's goods fields come from whichever reader supplied the details.
            If IsNothing(dj_sqlrd) Then
                filed_SP_DR_ADD(Dr, sqlrd, Dt.Rows.Count + 1, cmbck.Text, False, False)
            Else
                filed_SP_DR_ADD(Dr, dj_sqlrd, Dt.Rows.Count + 1, cmbck.Text, False, False)
            End If
            Dr!退货日期 = OW_退货日期
            Dr!数量 = Add_Row_Field.sl
            Dr!单价 = Add_Row_Field.Dj
            Dr!折扣 = Add_Row_Field.Zk
            Dr!折后价 = OC_DbFiledVal_Ret_DecimalVal((Add_Row_Field.Dj * Add_Row_Field.Zk).ToString(LOA_Str_dj_xsd))
            Dr!码洋 = OC_DbFiledVal_Ret_DecimalVal((Add_Row_Field.sl * Add_Row_Field.Dj).ToString(LOA_Str_dj_xsd))
            Dr!实洋 = OC_DbFiledVal_Ret_DecimalVal((CMP_sp_row_je(Add_Row_Field.sl, Add_Row_Field.Dj, Add_Row_Field.Zk)).ToString(LOA_Str_dj_xsd))
            Dr!备注 = Add_Row_Field.Bz
            Dr!存放库位 = ""
            ' A return date typed by the user replaces the stored one only if IsDate accepts it.
            If Add_Row_Field.Thrq <> "" Then
                If IsDate(Add_Row_Field.Thrq) Then
                    Dr!退货日期 = Add_Row_Field.Thrq
                End If
            End If

            Dr!选取 = False
            Dt.Rows.Add(Dr)

Disp_Row:
            '显示
            DGV.DataSource = Dt
            ' Amount refresh and colouring act on the grid's last row, taken as the row just
            ' added.
            JE_Row_Chg(1, DGV.Rows(DGV.Rows.Count - 1), 0D, 0D, 0D)
            Class_Dgv.DgvRow_Row_Set_Color(DGV.Rows(DGV.Rows.Count - 1), "数量")

            If DGV.RowCount > 0 Then DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)

            If Disp_jhjr_Flag = True Then
                Dgvjhjr_Load(Add_Row_Field.Bkid, False)
            End If

            '设置库位
            For i = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("存放库位").Style.ForeColor = Color.Blue
                DGV.Rows(i).Cells("存放库位").Value = "添加"
            Next
            DGV.Columns("存放库位").ReadOnly = True

            For i = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("库位").Style.ForeColor = Color.Blue
                DGV.Rows(i).Cells("库位").Value = "查看"
            Next
            DGV.Columns("库位").ReadOnly = True
            ' The log entry is built from the last grid row's displayed values.
            If sysrec_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "采购进货-录入商品-品名:" & DGV.Rows(DGV.Rows.Count - 1).Cells("品名").Value.ToString & ",数量:" & DGV.Rows(DGV.Rows.Count - 1).Cells("数量").Value.ToString & ",单价:" & DGV.Rows(DGV.Rows.Count - 1).Cells("单价").Value.ToString & ",折扣:" & DGV.Rows(DGV.Rows.Count - 1).Cells("折扣").Value.ToString & ",实洋:" & DGV.Rows(DGV.Rows.Count - 1).Cells("实洋").Value.ToString)
            Return True

        Catch ex As Exception
            ' Any exception in adding or displaying the row shows a message and returns False.
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(sqlrd) Then sqlrd.Close()
        End Try
    End Function

End Class
