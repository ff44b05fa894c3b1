' Adds a new product, built from the shared Spxx fields, to bookinfo together with its related
' rows: per-warehouse stock, customer and supplier prices, member discounts and per-store prices.
' It also provides small lookups for a member-category discount, a purchase-limit check and a
' barcode/name/price duplicate check. SP_Add validates through Check_info, may ask about
' duplicates, assigns a bkid, inserts the main row and then the child rows. It commits only for
' the Add_Type values where it opened the transaction itself. SP_Set_QCSL writes an opening
' quantity for one warehouse and refreshes the product total. Option Compare Text makes the
' Add_Type string comparisons here compare as text rather than binary.
Option Compare Text

Imports System.Data.oledb
Imports WindowsApplication1.MyProg

Partial Public Class Class_SP

    '商品信息类

    '品牌价格

    '供应商价格

    '商品库存队列

    '商品门店价格信息

    '商品会员折扣信息

    Public Function SP_Read_HyLB_ZK(ByVal Bkid As Int64, ByVal hylb As String) As Decimal
        'Bkid  bkid，用会员折扣
        Dim Rs As OleDbDataReader = Nothing
        ' Returns 1 (full price) when no row exists for this product and category, or when the
        ' stored discount is 0. A row holding 0.9 returns 0.9. An exception returns 0 instead.
        Try
            ' Single quotes in the category are doubled so the quoted literal stays intact; bkid
            ' is numeric and concatenated directly.
            SqlStr = "select 折扣 from [book会员折扣] where bkid=" & Bkid & " and 会员类别='" & Replace(hylb, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, Rs)

            If Rs.HasRows = False Then
                SP_Read_HyLB_ZK = 1
                Exit Function
            End If

            Rs.Read()
            ' A stored zero is treated as "no discount set", not as free, so it falls back to 1.
            If OC_DbFiledVal_Ret_DecimalVal(Rs.Item("折扣")) = 0 Then
                SP_Read_HyLB_ZK = 1
                Exit Function
            End If

            SP_Read_HyLB_ZK = OC_DbFiledVal_Ret_DecimalVal(Rs.Item("折扣"))
            Exit Function

        Catch ex As Exception
            MsgBox("读取 book会员折扣 出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical) : SP_Read_HyLB_ZK = 0
        Finally
            ' Finally runs even after the Exit Function calls above, so the reader is closed on
            ' every path.
            If Not IsNothing(Rs) Then
                Rs.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the product is not purchase-limited or SL does not exceed its limit. With
    ''' a limit of 5, SL 5 passes and SL 6 fails.
    ''' </summary>
    Public Function SP_Check_xgsl(ByVal Bkid As Int64, ByVal SL As Decimal) As Boolean
        'Bkid  bkid
        'SL    要检查的SL

        '先检查是否限购商品
        If Not CBool(SP_Read_Val(Bkid, "限购商品")) Then SP_Check_xgsl = True : Exit Function
        Dim Xgsl As Decimal
        Xgsl = SP_Read_Val(Bkid, "限购数量")
        If SL > Xgsl Then SP_Check_xgsl = False : Exit Function

        SP_Check_xgsl = True
    End Function

    ''' <summary>
    ''' Checks Spxx before an insert, stopping with a message at the first empty required field:
    ''' barcode, then name, then category. An empty unit is filled with "本" instead of being
    ''' rejected.
    ''' </summary>
    Private Function Check_info() As Boolean

        If Spxx.Txm = "" Then MsgBox("条形码不能为空，操作失败！", MsgBoxStyle.Information) : Check_info = False : Exit Function
        If Spxx.Dw = "" Then Spxx.Dw = "本"
        If Spxx.Spmc = "" Then MsgBox("品名不能为空，操作失败！", MsgBoxStyle.Information) : Check_info = False : Exit Function
        If Spxx.Lb = "" Then MsgBox("商品类别不能为空，操作失败！", MsgBoxStyle.Information) : Check_info = False : Exit Function

        Check_info = True
    End Function

    ''' <summary>
    ''' True only when one bookinfo row matches barcode, name and unit price together. On a query
    ''' error it shows a message and returns False, the same result as no match.
    ''' </summary>
    Public Function Check_txm_Spmc_Dj_Samp_Flag(ByVal txm As String, ByVal spmc As String, ByVal dj As Decimal) As Boolean
        Dim Rs As OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select bkid as SL from bookinfo where 条形码='" & Replace(txm, "'", "''") & "' and 品名='" & Replace(spmc, "'", "''") & "' and 单价=" & dj, Rs)
            Check_txm_Spmc_Dj_Samp_Flag = Rs.HasRows
        Catch ex As Exception
            MessageBox.Show("检查相同商品:条形码,品名,单价 失败!" & vbCrLf & ex.Message) : Check_txm_Spmc_Dj_Samp_Flag = False
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the new bkid, or 0 when validation fails, the user declines, a price save fails or
    ''' an exception occurs. Reads and writes the shared Spxx, Pfdj, Jhdj, Hyzk, Storenamejg and
    ''' KcTable.
    ''' </summary>
    Public Function SP_Add(ByVal Add_Type As String, ByVal Prompt_Flag As Boolean, ByVal Insp_Start_bkid As Int64) As Int64
        'Add_Type:            增加商品的类型：有   商品资料导入,表格式录入增加商品
        'Prompt_Flag:         为False时，不弹出“商品增加成功！”信息
        'Insp_Start_bkid:     用于批量导入商品时传递bkid的参数

        If Add_Type <> "导入商品" And Add_Type <> "旧版导入" Then
            If Not Check_info() Then SP_Add = 0 : Exit Function

            ' The duplicate-name prompt runs only when setting LOA_Int_spmcxttx is 1, the add is
            ' interactive (not table entry) and prompts are on. Answering No returns 0 before any
            ' transaction starts.
            If LOA_Int_spmcxttx = 1 And Add_Type <> "表格式录入增加商品" And Prompt_Flag = True Then
                If is_Exist_Spmc(Spxx.Spmc) Then
                    If MsgBox("品名:" & Spxx.Spmc & " 已存在，您确认要增加这个商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        SP_Add = 0 : Exit Function
                    End If
                End If
            End If

            ' Same rule for duplicate barcodes, gated by LOA_Int_txmxttx and skipped for an empty
            ' barcode.
            If LOA_Int_txmxttx = 1 And Spxx.Txm <> "" And Add_Type <> "表格式录入增加商品" And Prompt_Flag = True Then
                Dim Exist_Bkid() As Int64 = Nothing
                If is_Exist_Txm(Spxx.Txm, Exist_Bkid) Then
                    If MsgBox("条形码:" & Spxx.Txm & " 已存在，您确认要增加这个商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        SP_Add = 0 : Exit Function
                    End If
                End If
            End If
        End If

        ' A transaction is opened here except for table entry and "导入商品", whose caller manages it.
        ' Every Commit and Rollback below repeats this exact condition so begin and end stay
        ' paired; "旧版导入" does open its own.
        If Add_Type <> "表格式录入增加商品" And Add_Type <> "导入商品" Then CNmain.BeginTransaction()
        Try
            Spxx.Spjj = OC_Str_Rules_BZ_to_zy(Spxx.Spjj)

            ' A new product has no purchase or sale time yet; change and creation times both get
            ' the current time in OC_format_DateTime.
            Spxx.Zhjhsj = ""

            Spxx.Zhsalesj = ""

            Spxx.Zhchgsj = Now.ToString(OC_format_DateTime)
            Spxx.Creatsj = Now.ToString(OC_format_DateTime)

            Spxx.TotalSaleSL = 0   '打印之用，不录入
            Spxx.TotalJhSL = 0
            If Spxx.Dw = "" Then Spxx.Dw = "本"

            Spxx.online_Flag = False
            Spxx.online_no = 0
            ' "导入商品" uses Insp_Start_bkid + 1 (start 1000 gives 1001), "旧版导入" keeps the bkid
            ' already in Spxx, and every other type takes the current maximum plus one.
            If Add_Type = "导入商品" Then
                Spxx.Bkid = Insp_Start_bkid + 1
            ElseIf Add_Type <> "旧版导入" Then
                Dim New_Bkid As Int64 = Get_Max_Bkid() + 1
                Spxx.Bkid = New_Bkid
            End If

            ' The column order here must match the order in which values are appended below; a new
            ' column needs its value at the same position.
            SqlStr = "insert into [bookinfo] " _
            & "(bkid,条形码,品名,拼音编号,类别" _
            & ",单位,单价" _
            & ",进货折扣,批发折扣1,批发折扣2,批发折扣3,批发折扣4,零售折扣,最低零售折扣,最低批发折扣,会员折扣,提成点数" _
            & ",书号,货架号" _
            & ",出版社,版次,著作,译者,开本,装帧,读者对象,页数,其它属性1,其它属性2,库存下限,库存上限,商品简介,图片路径" _
            & ",成本单价,数量,最后进货价"
            SqlStr = SqlStr & ",套装书,期刊,线上商品,线上顺序,库存提醒,积分商品,限购商品,限购数量,总销售数量,总进货数量,最后进货时间,最后销售时间,最后变更时间,建档时间,使用,删除,停用,库存指向bkid,商品箱装数量,退货日期" _
            & ") Values ("

            SqlStr = SqlStr & "" & Spxx.Bkid & ""
            SqlStr = SqlStr & ",'" & Replace(Spxx.Txm, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Spxx.Spmc, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Get_Py(Spxx.Spmc), "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(Spxx.Lb, "'", "''") & "'"

            SqlStr = SqlStr & ",'" & Replace(Spxx.Dw, "'", "''") & "'"
            SqlStr = SqlStr & "," & Spxx.Dj

            SqlStr = SqlStr & "," & Spxx.Jhzk
            SqlStr = SqlStr & "," & Spxx.Pfzk1
            SqlStr = SqlStr & "," & Spxx.Pfzk2
            SqlStr = SqlStr & "," & Spxx.Pfzk3
            SqlStr = SqlStr & "," & Spxx.Pfzk4

            SqlStr = SqlStr & "," & Spxx.Lszk
            SqlStr = SqlStr & "," & Spxx.ZdLszk
            SqlStr = SqlStr & "," & Spxx.ZdPfzk
            SqlStr = SqlStr & "," & Spxx.Hyzk
            SqlStr = SqlStr & "," & Spxx.Tcds

            SqlStr = SqlStr & ",'" & Replace(Spxx.Sh, "'", "''") & "'"      '书号

            ' 货架号 is always written empty here.
            SqlStr = SqlStr & ",''"                    '货架号已停用，可以利用空间来筹建保质期和年份信息


            SqlStr = SqlStr & ",'" & Replace(Spxx.Cbs, "'", "''") & "'"         '出版社
            SqlStr = SqlStr & ",'" & Replace(Spxx.Bc, "'", "''") & "'"          '版次
            SqlStr = SqlStr & ",'" & Replace(Spxx.ZZ, "'", "''") & "'"          '著作
            SqlStr = SqlStr & ",'" & Replace(Spxx.Yz, "'", "''") & "'"          '译者
            SqlStr = SqlStr & ",'" & Replace(Spxx.Kb, "'", "''") & "'"          '开本
            SqlStr = SqlStr & ",'" & Replace(Spxx.Zd, "'", "''") & "'"          '装订
            SqlStr = SqlStr & ",'" & Replace(Spxx.Dz, "'", "''") & "'"          '读者对象
            SqlStr = SqlStr & ",'" & Replace(Spxx.Ys, "'", "''") & "'"          '页数
            SqlStr = SqlStr & ",'" & Replace(Spxx.Qtsx1, "'", "''") & "'"       '其它属性1
            SqlStr = SqlStr & ",'" & Replace(Spxx.Qtsx2, "'", "''") & "'"       '其它属性2
            SqlStr = SqlStr & "," & Spxx.KcXx               '库存下限
            SqlStr = SqlStr & "," & Spxx.KcSx               '库存上限
            SqlStr = SqlStr & ",'" & Replace(Spxx.Spjj, "'", "''") & "'"        '商品简介

            SqlStr = SqlStr & ",'" & Replace(Spxx.Pic_Path_Filename, "'", "''") & "'"           '图片路径

            '成本计算
            '查看参数：成本保存规则
            '移动加权，操作者输入
            '最后进货价，操作者输入
            '进货价，操作者输入

            '不能全部改为后台计算，
            '最初的应该只计算移动加权或进货价
            '最后进货价应该是要到进货单中来改的

            Dim LOA_Str_cbhs As String
            LOA_Str_cbhs = Mdl_全局变量.LOA_Str_cbhs
            ' Cost rule from the global setting: 移动加权 keeps Cbj as entered. 进货价 sets Cbj = Jhzk ×
            ' Dj (Dj 50, Jhzk 0.6 gives 30). 最后进货价 copies Zhjhj. Any other value leaves Cbj
            ' unchanged.
            If LOA_Str_cbhs = "移动加权" Then
            ElseIf LOA_Str_cbhs = "进货价" Then
                Spxx.Cbj = Spxx.Jhzk * Spxx.Dj
            ElseIf LOA_Str_cbhs = "最后进货价" Then
                Spxx.Cbj = Spxx.Zhjhj
            End If


            SqlStr = SqlStr & "," & Spxx.Cbj                '成本单价
            SqlStr = SqlStr & "," & Spxx.Kcsl               '数量
            SqlStr = SqlStr & "," & Spxx.Zhjhj              '最后进货价

            ' Boolean flags are concatenated as VB's True/False text.
            SqlStr = SqlStr & "," & Spxx.TZS_Flag         '套装书
            SqlStr = SqlStr & "," & Spxx.QK_Flag          '期刊
            SqlStr = SqlStr & "," & Spxx.online_Flag      '线上商品
            SqlStr = SqlStr & "," & Spxx.online_no        '线上顺序
            SqlStr = SqlStr & "," & Spxx.Kctx_Flag          '库存提醒
            SqlStr = SqlStr & "," & Spxx.Jfsp_Flag          '积分商品
            SqlStr = SqlStr & "," & Spxx.Xgsp_Flag          '限购商品
            SqlStr = SqlStr & "," & Spxx.Xgsl               '限购数量
            SqlStr = SqlStr & "," & Spxx.TotalSaleSL        '总销售数量
            SqlStr = SqlStr & "," & Spxx.TotalJhSL          '总进货数量
            SqlStr = SqlStr & ",'" & Spxx.Zhjhsj.ToString & "'"
            SqlStr = SqlStr & ",'" & Spxx.Zhsalesj.ToString & "'"
            SqlStr = SqlStr & ",'" & Spxx.Zhchgsj.ToString & "'"
            SqlStr = SqlStr & ",'" & Spxx.Creatsj.ToString & "'"
            ' A new product starts with 使用, 删除 and 停用 all 0.
            SqlStr = SqlStr & "," & 0                   '使用
            SqlStr = SqlStr & "," & 0                   '删除
            SqlStr = SqlStr & "," & 0                   '停用
            SqlStr = SqlStr & "," & Spxx.Kczx_bkid                   '库存指向bkid
            SqlStr = SqlStr & "," & Spxx.Kczx_sl                   '商品箱装数量
            SqlStr = SqlStr & ",'" & Spxx.Thrq.ToString & "'"

            SqlStr = SqlStr & ")"

            CNmain.RunSql(SqlStr.ToString)
            ' The picture is written after the main row, with the bkid just assigned.
            SP_Write_Pic(Spxx.Bkid, Spxx.Pic_Path_Filename)

            ' One 仓库 row with quantity 0 is created for each configured warehouse, so
            ' SP_Set_QCSL's update below has a row to change.
            For N As Integer = 0 To SysVal_Ck_Info.GetUpperBound(0)
                SqlStr = "insert into [book仓库] (bkid,仓库,数量) values ("
                SqlStr = SqlStr & "" & Spxx.Bkid & ""
                SqlStr = SqlStr & ",'" & Replace(SysVal_Ck_Info(N).CkName, "'", "''") & "'"
                SqlStr = SqlStr & "," & 0   '仓库数量的初始化

                SqlStr = SqlStr & ")"
                '21章：库存设置
                CNmain.RunSql(SqlStr.ToString)
            Next
            ' Opening stock is applied only when LOA_Int_qcjz_flag is 1; zero entries in KcTable
            ' are skipped.
            If LOA_Int_qcjz_flag = 1 Then
                If Not KcTable Is Nothing Then
                    For N = 0 To KcTable.GetUpperBound(0)
                        '增加期初库存设置
                        If KcTable(N).Sl <> 0 Then SP_Set_QCSL(Spxx.Bkid, KcTable(N).Ckname, KcTable(N).Sl)
                    Next
                End If
            End If

            '2009.8.14 明确表单导入及旧版导入不更新商品的普通批发和供应商价格
            If Add_Type <> "导入商品" And Add_Type <> "旧版导入" Then
                '保存商品: 普通批发商品价格
                If Not IsNothing(Pfdj) Then

                    ' Price rows are pointed at the new bkid and their Sl is cleared before
                    ' saving.
                    For N As Integer = 0 To Pfdj.GetUpperBound(0)
                        Pfdj(N).Bkid = Spxx.Bkid
                        Pfdj(N).Sl = 0
                    Next
                    ' On a save failure, the transaction is rolled back only if this method opened
                    ' it, and the method returns 0.
                    If Khdj_Save(Pfdj) = False Then
                        If Add_Type <> "表格式录入增加商品" And Add_Type <> "导入商品" Then CNmain.Rollback()
                        SP_Add = 0 : Exit Function
                    End If
                End If

                '保存商品：供应商进货价格
                If Not IsNothing(Jhdj) Then
                    For N As Integer = 0 To Jhdj.GetUpperBound(0)
                        Jhdj(N).Bkid = Spxx.Bkid
                        Jhdj(N).Sl = 0
                    Next
                    If Gysdj_Save(Jhdj) = False Then
                        If Add_Type <> "表格式录入增加商品" And Add_Type <> "导入商品" Then CNmain.Rollback()
                        SP_Add = 0 : Exit Function
                    End If
                End If

                If Not IsNothing(Hyzk) Then
                    For N As Integer = 0 To Hyzk.GetUpperBound(0)
                        Hyzk(N).Bkid = Spxx.Bkid
                    Next
                    ' Rows with bkid 0 are skipped; after the loop above that happens only when
                    ' Spxx.Bkid itself is 0.
                    For N = 0 To Hyzk.GetUpperBound(0)
                        If Hyzk(N).Bkid = 0 Then Continue For
                        SqlStr = "insert into [book会员折扣] (bkid,会员类别,折扣) values ("
                        SqlStr = SqlStr & Hyzk(N).Bkid
                        SqlStr = SqlStr & ",'" & Replace(Hyzk(N).Hylb, "'", "''") & "'"
                        SqlStr = SqlStr & "," & Hyzk(N).Zk & ""
                        SqlStr = SqlStr & ")"
                        CNmain.RunSql(SqlStr.ToString)
                    Next
                End If
            End If
            ' For the import and table-entry types, Storenamejg is rebuilt from the configured
            ' store names, replacing any prepared entries. Retail and member discounts come from
            ' Spxx, and the valid flag is False.
            If Add_Type = "导入商品" Or Add_Type = "旧版导入" Or Add_Type = "表格式录入增加商品" Then
                ReDim Storenamejg(SysVal_Store_name.GetUpperBound(0))
                For N As Integer = 0 To SysVal_Store_name.GetUpperBound(0)
                    Storenamejg(N).Bkid = Spxx.Bkid
                    Storenamejg(N).StoreName = SysVal_Store_name(N)
                    Storenamejg(N).Lszk = Spxx.Lszk
                    Storenamejg(N).Hyzk = Spxx.Hyzk
                    Storenamejg(N).UseFlag_YesNo = False
                Next
            End If
            ' Otherwise prepared store prices are kept and only stamped with the new bkid. If none
            ' were prepared, defaults are built the same way as above.
            If Not IsNothing(Storenamejg) Then
                For N As Integer = 0 To Storenamejg.GetUpperBound(0)
                    Storenamejg(N).Bkid = Spxx.Bkid
                Next
            Else
                ReDim Storenamejg(SysVal_Store_name.GetUpperBound(0))
                For N As Integer = 0 To Storenamejg.GetUpperBound(0)
                    Storenamejg(N).Bkid = Spxx.Bkid
                    Storenamejg(N).Hyzk = Spxx.Hyzk
                    Storenamejg(N).Lszk = Spxx.Lszk
                    Storenamejg(N).StoreName = SysVal_Store_name(N)
                    Storenamejg(N).UseFlag_YesNo = False
                Next
            End If
            ' One 分店价格表 row is inserted per entry, with 货架号 blank and rows with bkid 0 skipped.
            For N = 0 To Storenamejg.GetUpperBound(0)
                If Storenamejg(N).Bkid = 0 Then Continue For
                SqlStr = "insert into [分店价格表] (bkid,门店名称,零售折扣,有效,货架号,会员折扣) values ("
                SqlStr = SqlStr & "" & Storenamejg(N).Bkid & ""
                SqlStr = SqlStr & ",'" & Replace(Storenamejg(N).StoreName, "'", "''") & "'"
                SqlStr = SqlStr & "," & Storenamejg(N).Lszk & ""
                SqlStr = SqlStr & "," & Storenamejg(N).UseFlag_YesNo & ""
                SqlStr = SqlStr & ",''"
                SqlStr = SqlStr & "," & Storenamejg(N).Hyzk & ""

                SqlStr = SqlStr & ")"
                CNmain.RunSql(SqlStr.ToString)
            Next

            If Add_Type <> "表格式录入增加商品" And Add_Type <> "导入商品" Then CNmain.Commit()

            ' The success message appears only for interactive adds with prompts enabled.
            If Prompt_Flag = True Then
                If Add_Type <> "导入商品" And Add_Type <> "旧版导入" And Add_Type <> "表格式录入增加商品" Then
                    MsgBox("商品增加成功！", MsgBoxStyle.Information)
                End If
            End If
            SP_Add = Spxx.Bkid

        Catch ex As Exception
            ' On any exception, the transaction is rolled back only if this method opened it; the
            ' barcode is shown and 0 returned.
            If Add_Type <> "表格式录入增加商品" And Add_Type <> "导入商品" Then CNmain.Rollback()
            MsgBox("增加失败,条形码:" & Spxx.Txm & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical) : SP_Add = 0
        End Try

    End Function

    ''' <summary>
    ''' Writes the opening quantity into one warehouse row, then rewrites bookinfo 数量 from
    ''' Get_SP_KCSL over "所有仓库". The update must come first so the total read back includes the new
    ''' value.
    ''' </summary>
    Public Function SP_Set_QCSL(ByVal Bkid As Int64, ByVal CkName As String, ByVal QCSL As Decimal) As Boolean
        Try
            CNmain.RunSql("update book仓库 set 数量=" & QCSL & " where bkid=" & Bkid & " and 仓库='" & Replace(CkName, "'", "''") & "'")

            SqlStr = "update [bookinfo] set [数量]=" & Get_SP_KCSL(Bkid, "所有仓库") & " where bkid=" & Bkid

            CNmain.RunSql(SqlStr.ToString)
            SP_Set_QCSL = True
        Catch ex As Exception
            ' Returns False after showing the message; no rollback is done here, so an enclosing
            ' transaction is left to the caller.
            MessageBox.Show("商品设置期初数量有误！" & vbCrLf & ex.Message) : SP_Set_QCSL = False
        End Try
    End Function

End Class
