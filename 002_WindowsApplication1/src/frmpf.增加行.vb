' Maintains the line grid of a wholesale sales form, whose DGV is bound to the DataTable Dt.
' Add_row is the main path: it takes product data from a passed reader or queries it by Bkid and
' warehouse, applies the minimum-discount and check_samp_sp rules unless a bill is being loaded,
' fills a new DataRow, rebinds DGV, then runs JE_Row_Chg, row colouring, the optional detail panel
' and logging on the last grid row. Add_SL changes the quantity of an existing row in place, and
' Check_DjLowCbj_Color marks low-margin rows. Load_TempSave_Dj rebuilds a cached bill by calling
' Add_row once per stored record. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports bkdbop.bkdbop
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    '对DGV的数量进行加减
    Private Sub Add_SL(ByVal r As Integer, ByVal Add_SL As Decimal)
        '计算单元格 的实洋金额等信息
        Dim Row_sl, Row_Je, Row_Je_MY, Row_tctc As Decimal
        ' Values from before the change are kept so that JE_Row_Chg (mode 3) receives both the old
        ' figures and the updated row.
        Row_sl = DGV.Rows(r).Cells("数量").Value
        Row_Je = DGV.Rows(r).Cells("实洋").Value
        Row_Je_MY = DGV.Rows(r).Cells("码洋").Value
        Row_tctc = DGV.Rows(r).Cells("提成金额").Value
        ' Add_SL may be negative. For example, 数量 5 with Add_SL -2 gives 3, and 码洋 then becomes 3
        ' × 单价.
        DGV.Rows(r).Cells("数量").Value = DGV.Rows(r).Cells("数量").Value + Add_SL
        DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("单价").Value
        DGV.Rows(r).Cells("实洋").Value = CMP_sp_row_je(DGV.Rows(r).Cells("数量").Value, DGV.Rows(r).Cells("单价").Value, DGV.Rows(r).Cells("折扣").Value)
        DGV.Rows(r).Cells("提成金额").Value = DGV.Rows(r).Cells("实洋").Value * DGV.Rows(r).Cells("提成点数").Value
        ' Each amount is read back through its FormattedValue and converted to Decimal, so the
        ' stored value keeps only the precision the column displays.
        DGV.Rows(r).Cells("码洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("码洋").FormattedValue)
        DGV.Rows(r).Cells("实洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("实洋").FormattedValue)
        DGV.Rows(r).Cells("提成金额").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("提成金额").FormattedValue)
        ' The new quantity in the log is computed as Row_sl + Add_SL rather than read back from
        ' the cell.
        Sysrec_Add(Now, OC_Curr_Gh, "批发销售-商品更改数量-品名:" & DGV.Rows(r).Cells("品名").Value.ToString & ",原数量:" & Row_sl.ToString & ",新数量:" & (Row_sl + Add_SL).ToString)
        JE_Row_Chg(3, DGV.Rows(r), Row_sl, Row_Je, Row_Je_MY, Row_tctc)
    End Sub
    '1.向DGV添加新记录
    'Add_Row_Field为 Nothing 时 ,才可以从专用界面录入记录
    Private Function Add_row(ByVal dj_sqlrd As System.Data.OleDb.OleDbDataReader, ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val, ByVal Load_Dj_Flag As Boolean, _
                             ByVal Disp_xsjr_Flag As Boolean, ByVal sysrec_Flag As Boolean) As Boolean
        ' A Bkid of 0 means no product was given, so nothing is added.
        If Add_Row_Field.Bkid = 0 Then
            Return False
        End If
        Dim Row_Je, Row_tctc As Decimal
        Row_Je = 0.0
        Row_tctc = 0.0
        '如果录入数量大于最大的数量，不允许录入！
        If Add_Row_Field.sl > Mdl_全局常量.OC_Max_Val Then
            MessageBox.Show("录入的数量:【" & Add_Row_Field.sl.ToString & "】值太大!")
            Return False
        End If
        Me.Cursor = Cursors.WaitCursor
        '界面选择商品，数据库中存在该商品才添加一行记录
        '1.110108789-计算商品 实洋
        Dim CLsp As New Class_SP, Dr As DataRow, dj_sqlrd_pf As OleDb.OleDbDataReader = Nothing
        '获取商品的折扣基本信息
        Try
            '设置该款批发的 最低折扣
            Dim LOA_sng_pf_Zk As Decimal = 0.0
            '如果 sqlread 标识 为空，说明不是从单据重新加载
            '如果是从专用输入界面添加一行记录，那么就需要去数据库中查询商品的信息
            '***1 从 专用输入界面 获取价格信息
            If IsNothing(dj_sqlrd) Then
                ' With no reader supplied, the product row is queried by Bkid for the warehouse
                ' selected in cmbck.
                CNmain.RunSql(filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, cmbck.Text, ""), dj_sqlrd_pf)
                If Not dj_sqlrd_pf.HasRows Then
                    '新增功能，查询不到就不加载该行了
                    If Load_Dj_Flag Then
                        Dr = Dt.NewRow
                        Dr("序号") = Dt.Rows.Count + 1
                        Dr("选取") = False
                        Dr("bkid") = 0
                        Dr("品名") = "商品已被删除"
                        Dr("数量") = Add_Row_Field.sl
                        Dr("单价") = Add_Row_Field.Dj
                        Dr("折扣") = Add_Row_Field.Zk
                        Dr("折后价") = OC_DbFiledVal_Ret_DecimalVal((Add_Row_Field.Dj * Add_Row_Field.Zk).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                        Dr("码洋") = OC_DbFiledVal_Ret_DecimalVal((Add_Row_Field.sl * Add_Row_Field.Dj).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                        Row_Je = CMP_sp_row_je(Add_Row_Field.sl, Add_Row_Field.Dj, Add_Row_Field.Zk)
                        Row_tctc = Row_Je * OC_DbFiledVal_Ret_DecimalVal(Dr("提成点数"))
                        Dr("实洋") = OC_DbFiledVal_Ret_DecimalVal(Row_Je.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                        Dr("提成金额") = OC_DbFiledVal_Ret_DecimalVal(Row_tctc.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                        Dr("备注") = Add_Row_Field.Bz
                        Dr("包号") = Add_Row_Field.Bzbh
                        Dr("提货数量") = OC_DbFiledVal_Ret_DecimalVal(Add_Row_Field.thsl)
                        Dr("提货日期") = OC_DbFiledVal_Ret_StrVal(Add_Row_Field.thsjrq)
                        Dr("选取") = False
                        Dr("批发id") = 0
                        Dt.Rows.Add(Dr)
                        GoTo Show_row_Flag
                    Else
                        ' Outside bill loading a missing product is dropped, and False is
                        ' returned.
                        If Not IsNothing(dj_sqlrd_pf) Then
                            dj_sqlrd_pf.Close()
                        End If
                        Me.Cursor = Cursors.Default
                        Return False
                    End If
                End If
                ' Only the first row of the query is used, for its 最低批发折扣.
                dj_sqlrd_pf.Read()
                LOA_sng_pf_Zk = OC_DbFiledVal_Ret_DecimalVal(dj_sqlrd_pf("最低批发折扣"))
            Else
                ' A reader passed in by the caller must already be positioned on the product row.
                LOA_sng_pf_Zk = OC_DbFiledVal_Ret_DecimalVal(dj_sqlrd("最低批发折扣"))
            End If
            '-----------------2011.11.19 新增-----------------------
            '通过单据或专用输入界面添加一行记录，用于更改商品数量的状态
            If Load_Dj_Flag = True Or UC_input_key1.新增一行ToolStripMenuItem.Checked = True Then
                '如果从单据加载 则不进行任何检查
                GoTo Create_row_Flag
            End If
            '-----------------2011.11.19 新增折扣控制配置------------
            If Add_Row_Field.Zk < LOA_sng_pf_Zk Then
                ' A discount below the minimum is raised to the minimum, and the original value is
                ' prepended to the note. For example, Zk 0.5 with a minimum of 0.6 becomes 0.6,
                ' and Bz starts with 原折扣:0.5.
                Add_Row_Field.Bz = "原折扣:" & Add_Row_Field.Zk.ToString(Mdl_全局变量.OC_format_ZK_Xsd) & "超出了最低批发折扣," & Add_Row_Field.Bz
                Add_Row_Field.Zk = LOA_sng_pf_Zk
            End If
            '-----------------2009.8.15------------------------------
            '检查一下商品票的最低折扣
            '如果选择的折扣低于商品票的折扣,询问是否继续选择
            '2009.11.27若该级别折扣控制为0 也不再读取商品票的信息
            '如果允许更改折扣，那么若长沙从不更改从零售界面添加的商品折扣，而从零售快捷键添加的商品
            '折扣控制就无效 ，2011.11.09 新增控制参数
            '将 商品票的控制加一个返回值
            '2011.11.10 新增一个修改商品状态的界面
            '添加 修改状态窗体
            Select Case check_samp_sp(Add_Row_Field)  '自动处理 
                ' Results 1 and 2 return True without adding a row here. Result 4 returns False.
                ' Results 0 and 3 fall through to create the row. Each Return still runs the
                ' Finally block.
                Case 1, 2 '商品被删除 如果添加 返回真
                    Return True
                Case 3 '无需处理
                Case 4 '已处理，不添加
                    Return False '放弃加载
                Case 0
            End Select
Create_row_Flag:
            '该折扣能使商品加到零售单据中
            Console.WriteLine("1. " & Now.ToString("yyyy-MM-dd hh:mm:ss") & " " & Now.Millisecond.ToString)
            ' Filed_SP_DR_ADD fills the product fields from whichever reader holds the product,
            ' with sequence number Dt.Rows.Count + 1. The input's quantity, price and discount
            ' then overwrite the price fields.
            Dr = Dt.NewRow
            If IsNothing(dj_sqlrd) Then
                Filed_SP_DR_ADD(Dr, dj_sqlrd_pf, Dt.Rows.Count + 1, cmbck.Text, False, False)
            Else
                Filed_SP_DR_ADD(Dr, dj_sqlrd, Dt.Rows.Count + 1, cmbck.Text, False, False)
            End If
            Console.WriteLine("2. " & Now.ToString("yyyy-MM-dd hh:mm:ss") & " " & Now.Millisecond.ToString)
            Dr("数量") = Add_Row_Field.sl
            Dr("单价") = Add_Row_Field.Dj
            Dr("折扣") = Add_Row_Field.Zk
            ' 折后价 and 码洋 are formatted with LOA_Str_dj_xsd and parsed back, which rounds them to
            ' that format. For example, Dj 25 × Zk 0.65 gives 16.25.
            Dr("折后价") = OC_DbFiledVal_Ret_DecimalVal((Add_Row_Field.Dj * Add_Row_Field.Zk).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
            '10.25zml 码洋计算错误 09.10.03修正
            Dr("码洋") = OC_DbFiledVal_Ret_DecimalVal((Add_Row_Field.sl * Add_Row_Field.Dj).ToString(Mdl_全局变量.LOA_Str_dj_xsd))
            ' 提成金额 is the unrounded row amount times the row's 提成点数, rounded only when it is
            ' stored.
            Row_Je = CMP_sp_row_je(Add_Row_Field.sl, Add_Row_Field.Dj, Add_Row_Field.Zk)
            Row_tctc = Row_Je * OC_DbFiledVal_Ret_DecimalVal(Dr("提成点数"))
            Dr("实洋") = OC_DbFiledVal_Ret_DecimalVal(Row_Je.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
            Dr("提成金额") = OC_DbFiledVal_Ret_DecimalVal(Row_tctc.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
            Dr("备注") = Add_Row_Field.Bz
            Dr("包号") = Add_Row_Field.Bzbh
            Dr("提货数量") = OC_DbFiledVal_Ret_DecimalVal(Add_Row_Field.thsl)
            Dr("提货日期") = OC_DbFiledVal_Ret_StrVal(Add_Row_Field.thsjrq)
            Dr("选取") = False
            Dr("批发id") = 0
            Dt.Rows.Add(Dr)
Show_row_Flag:
            ' Both paths rejoin here. The code below treats the last grid row as the newly added
            ' one.
            DGV.DataSource = Dt

            '设置行计算
            JE_Row_Chg(1, DGV.Rows(DGV.Rows.Count - 1), 0D, 0D, 0D, 0D)
            '使用改变背景颜色函数
            Class_Dgv.DgvRow_Row_Set_Color(DGV.Rows(DGV.Rows.Count - 1), "数量")
            ' The current cell moves to the first column of the new row.
            If DGV.RowCount > 0 Then
                DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            End If
            '2010.3.12 若设置了批发成本最低价控制则处理否则设置颜色
            Check_DjLowCbj_Color(-1)
            '计算最后一行的商品数量、成本价、码洋、实洋、毛利额、毛利率、售价、库存数
            If Disp_xsjr_Flag Then
                ' The extra detail grid is refreshed for this product only when the caller asks
                ' for it.
                Dgvxsjr_Load(Add_Row_Field.Bkid, False)
            End If
            '设置存放库位显示
            For i As Integer = 0 To DGV.Rows.Count - 1
                ' Every row, not just the new one, gets its 存放库位 and 库位 label text reset on each
                ' add.
                DGV.Rows(i).Cells("存放库位").Style.ForeColor = Color.Blue
                DGV.Rows(i).Cells("存放库位").Value = "添加"
            Next
            ' The label columns are made read-only so the label text cannot be edited.
            DGV.Columns("存放库位").ReadOnly = True
            '设置库存库位显示
            For ii As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(ii).Cells("库位").Style.ForeColor = Color.Blue
                DGV.Rows(ii).Cells("库位").Value = "查看"
            Next
            DGV.Columns("库位").ReadOnly = True
            '系统操作记录日志
            If sysrec_Flag Then
                ' The log entry is read from the last grid row after all rounding has been
                ' applied.
                Sysrec_Add(Now, OC_Curr_Gh, "批发销售-录入商品-名称:" & DGV.Rows(DGV.Rows.Count - 1).Cells("品名").Value.ToString & ",数量:" & DGV.Rows(DGV.Rows.Count - 1).Cells("数量").Value.ToString & ",单价:" & DGV.Rows(DGV.Rows.Count - 1).Cells("单价").Value.ToString & ",折扣:" & DGV.Rows(DGV.Rows.Count - 1).Cells("折扣").Value.ToString & ",实洋:" & DGV.Rows(DGV.Rows.Count - 1).Cells("实洋").Value.ToString)
            End If
            ' Console timing marks 1–3 bracket the row-building steps.
            Console.WriteLine("3. " & Now.ToString("yyyy-MM-dd hh:mm:ss") & " " & Now.Millisecond.ToString)
            Console.WriteLine("  ")
            Return True
        Catch ex As Exception
            ' Any exception is reported and gives False. Finally restores the cursor and closes
            ' the lookup reader.
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(dj_sqlrd_pf) Then
                dj_sqlrd_pf.Close()
            End If

        End Try
    End Function

    '遍历检查库存小与0的颜色变色 RowNum -1 遍历检查所有行
    '如果是从临时单据加载过来，也应该设置颜色
    '如果设置了实洋变色，优先实洋变色，不再颜色变色
    '检查 低于最低成本价红色提示
    '检查 低于最低成本价，返回值 该行背景色为红色返回2 黄色返回3
    Private Sub Check_DjLowCbj_Color(ByVal RowNum As Integer)
        ' When both the red and yellow prompts are off, colouring is skipped entirely.
        If Mdl_全局变量.LOA_Int_Pf_DjLowCbj_Red_Prompt = 0 And Mdl_全局变量.LOA_Int_Pf_DjLowCbj_Yelow_Prompt = 0 Then Exit Sub
        Dim i, StartRow, EndRow As Integer
        ' RowNum -1 scans every row; any other value checks that single row.
        StartRow = 0 : EndRow = DGV.Rows.Count - 1
        If RowNum <> -1 Then
            StartRow = RowNum : EndRow = RowNum
        End If
        For i = StartRow To EndRow
            With DGV.Rows(i)
                ' Placeholder rows (bkid 0) get a silver 实洋 cell and no margin check. Other rows
                ' are reset to white first, so an old colour does not persist.
                If .Cells("bkid").Value = 0 Then
                    .Cells("实洋").Style.BackColor = Color.Silver
                    Continue For
                Else
                    .Cells("实洋").Style.BackColor = Color.White
                End If
                ' zhd is the net price after discount, and cbdj is the unit cost.
                Dim zhd As Decimal = .Cells("单价").Value * .Cells("折扣").Value
                Dim cbdj As Decimal = .Cells("成本单价").Value
                ' In mode 1, for products that pass check_sp_is_wmsp, cost is derived from the net
                ' price instead. For example, a percentage of 20 and zhd 10 give cbdj 8, which
                ' yields a 25% rate below.
                If Mdl_全局变量.LOA_Int_wmsp_gdlll_mode = 1 And Sp.check_sp_is_wmsp(OC_DbFiledVal_Ret_LongVal(.Cells("bkid").Value)) Then
                    cbdj = (1 - Mdl_全局变量.LOA_sng_wmsp_ll_bfb / 100) * zhd
                End If
                ' A zero or negative cost skips the row, which also prevents division by zero.
                If cbdj <= 0 Then GoTo next_row
                Dim sllr As Decimal = zhd - cbdj
                ' The rate is profit over cost in percent. For example, zhd 12 and cbdj 10 give
                ' 20.
                Dim sllrlv As Decimal = (sllr / cbdj) * 100
                ' Red is tested before yellow, so a row that meets the red limit never turns
                ' yellow. With limits of 5 for red and 15 for yellow, a rate of 3 is red, 10 is
                ' yellow and 20 stays white.
                If Mdl_全局变量.LOA_Int_Pf_DjLowCbj_Red_Prompt = 1 Then
                    If sllrlv <= Mdl_全局变量.LOA_Sng_Pf_DjLowCbj_Red_val Then
                        .Cells("实洋").Style.BackColor = Color.Red
                        GoTo next_row
                    End If
                End If
                If Mdl_全局变量.LOA_Int_Pf_DjLowCbj_Yelow_Prompt = 1 Then
                    If sllrlv <= Mdl_全局变量.LOA_Sng_Pf_DjLowCbj_Yelow_val Then
                        .Cells("实洋").Style.BackColor = Color.Yellow : GoTo next_row
                    End If
                End If
            End With
next_row:
        Next
    End Sub

    '从退货独立栏加载 缓存单据 （不保存 当前的单据）
    '目的是为了不影响 当前 单据的加载，而又能保持退货单据的完整性
    '加载时给行索引 临时设置为-1
    Public Function Load_TempSave_Dj(ByVal Djbh As String) As Boolean
        '加载临时单据
        SqlStr = New System.Text.StringBuilder
        ' Cached bills are matched on 生成日期 against Djbh, with single quotes doubled for the SQL
        ' literal.
        SqlStr.Append("select * from 临时单据 where 生成日期='" & Replace(Djbh, "'", "''") & "'")
        Me.Cursor = Cursors.WaitCursor

        '1.加载记录数据，填回到DGV中

        '1.1遍历datareader，并在datagridview逐行填写
        Dim SqlRd As OleDb.OleDbDataReader = Nothing
        Dim Operat_Row_Info As New Mdl_全局变量._Ret_Input_Val
        Try
            ' The cache is read through CNsys, not the CNmain connection that Add_row uses.
            CNsys.RunSql(SqlStr.ToString, SqlRd)
            If Not SqlRd.HasRows Then
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            Else
                Dim ISFirstRow As Boolean = False '标识是否是第一条记录
                While SqlRd.Read
                    ' Customer, warehouse, return flag and business type come from the first
                    ' record only, and a new customer serial is generated.
                    If Not ISFirstRow Then
                        '加载第一条记录 显示该记录出库客户
                        Uc_kh1.SetMc(SqlRd("单位名称"))
                        ' The warehouse is applied only if it exists in the combo list.
                        If Check_CMB_Val_Exist(cmbck, SqlRd("仓库")) Then cmbck.Text = SqlRd("仓库")
                        TH_Flag = SqlRd("退货")
                        ZF_Flag = False
                        Cur_Dj_Type = SqlRd("业务类型")
                        txtgh.Text = Mdl_全局变量.OC_Curr_Gh : txtStoreName.Text = OC_Curr_StoreName
                        Txtkhlsh.Text = KH.Get_New_KhLsh(Uc_kh1.GetBh())
                        ISFirstRow = True
                    End If
                    Operat_Row_Info.Bkid = SqlRd("bkid")
                    Operat_Row_Info.sl = SqlRd("数量")
                    Operat_Row_Info.Dj = SqlRd("单价")
                    Operat_Row_Info.Zk = SqlRd("折扣")
                    Operat_Row_Info.Bz = ""
                    ' Each record goes through Add_row as a bill load, so no checks are made and
                    ' missing products become placeholders. The detail panel is skipped, logging
                    ' is on, and the result is ignored. Bz is cleared for each record because the
                    ' structure is reused.
                    Add_row(Nothing, Operat_Row_Info, True, False, True)
                End While
            End If
            ' True is returned once all records have been read, whatever the individual Add_row
            ' calls returned.
            Return True
        Catch ex As Exception
            MsgBox("读取临时保存单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(SqlRd) Then
                SqlRd.Close()
            End If
        End Try

    End Function


End Class
