' Breaks larger packs of an item down to cover negative stock of smaller items. In bookinfo each
' item may point to a larger item through its stock pointer, and that larger item's box quantity
' says how many units of the smaller item it holds. SP_cmp_spcj climbs this chain up to four
' levels from an item with negative stock. At each level it finds the fewest larger units to
' break, and it writes each item's removal quantity into the caller's arrays from index 1.
' SP_KCSL_cj handles one item and SP_KCSL_cj_proc a batch; both pass the plan to
' SP_KCSL_cj_to_PDD, which writes one stocktake document with a row per item, changes stock and
' logs each change.
Option Compare Text
Imports System.Data.OleDb
Imports System.Math
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.MyDJBH.Mdl_单据编号
Imports System.Windows
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Partial Public Class Class_SP
    ''' <summary>
    ''' Returns the bkid of the larger item this item breaks down from. It returns 0 when the row is
    ''' missing, the field is null or the read fails, and SP_cmp_spcj treats 0 as the end of the
    ''' chain.
    ''' </summary>
    Public Function Get_sp_kczxbkid(ByVal Bkid As Long) As Long
        Dim dr As OleDbDataReader = Nothing
        Try
            SqlStr = "select [库存指向bkid] from [bookinfo] where [bkid]=" & Bkid
            Call CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                Return 0
            End If
            dr.Read()
            If IsDBNull(dr("库存指向bkid")) = True Then
                Return 0
            Else
                Return OC_DbFiledVal_Ret_LongVal(dr("库存指向bkid"))
            End If
        Catch ex As Exception
            MsgBox("商品指向商品编号读取失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            ' The reader is closed on every path, including the early returns inside Try.
            If IsNothing(dr) = False Then
                dr.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns how many units of the next smaller item one unit of this item holds. A missing row,
    ''' a non-numeric value or a failed read gives 0, which makes that level add nothing to the sums
    ''' in SP_cmp_spcj.
    ''' </summary>
    Public Function Get_sp_xzsl(ByVal Bkid As String) As Decimal
        Dim dr As OleDbDataReader = Nothing
        Try
            SqlStr = "select [商品箱装数量] from [bookinfo] where [bkid]=" & Bkid
            Call CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                Return 0
            End If
            dr.Read()
            If IsNumeric(dr("商品箱装数量")) = False Then
                Return 0
            Else
                Return dr("商品箱装数量")
            End If
        Catch ex As Exception
            MsgBox("商品箱装数量读取失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If IsNothing(dr) = False Then
                dr.Close()
            End If
        End Try
    End Function
#Region "   商品拆借"
    ''' <summary>
    ''' 函数说明： 根据原商品bkid计算商品是否可以拆借。原商品库存数量为负数时，沿指向商品（大包）逐级查找可以拆借的库存商品。
    ''' </summary>
    ''' <param name="Bkid">原商品bkid</param>
    ''' <param name="CK">仓库名称</param>
    ''' <param name="pdsl">传入用来保存拆借商品数量的数组</param>
    ''' <param name="pdbkid">传入用来保存拆借商品bkid的数组</param>
    ''' <param name="Cmp_pds_check">检查库存为正时是否有可拆借的包数</param>
    ''' <param name="Cmp_pds_check_kcs">If Cmp_pds_check = True 时需要传入用于检查拆借包数的库存数</param>
    ''' <returns>返回能拆借的商品数，如果不能拆借，返回-1</returns>
    ''' <remarks>
    ''' 拆借流程：
    ''' 1、判断原商品指向商品bkid是否为0，如果是则退出。
    ''' 2、判断原商品库存是否大于等于0，如果是则退出。
    ''' </remarks>
    Public Function SP_cmp_spcj(ByVal Bkid As Long, ByVal CK As String, ByVal pdsl() As Decimal, _
                                ByVal pdbkid() As Long, ByVal Cmp_pds_check As Boolean, _
                                ByVal Cmp_pds_check_kcs As Decimal) As Integer
        ' Output convention: pdsl(i) is the quantity to remove from item pdbkid(i), and a negative
        ' value adds stock. Every successful return puts the original item at index 1 and fills
        ' indexes 1 up to the return value, so the arrays need an upper bound of at least 5; index
        ' 0 is never written. Arrays are reference types, so the caller sees these writes even
        ' though they are passed ByVal.
        Dim pds_kcs As Decimal = 0
        Dim dxbkid As Long
        Dim d0bkid As Long
        Dim d1bkid As Long
        Dim d2bkid As Long
        Dim xzsl As Decimal
        Dim d0kcsl As Decimal
        Dim d1kcsl As Decimal
        Dim d2kcsl As Decimal
        Dim d1xzsl As Decimal
        Dim d2xzsl As Decimal
        Dim cmp_kcs As Decimal
        Dim final_kcs As Decimal
        Dim final_d1_bks As Decimal
        Dim final_d0_bks As Decimal

        dxbkid = Get_sp_kczxbkid(Bkid)
        If dxbkid = 0 Then
            Return -1
        End If
        '判断原商品库存是否大于等于0，如果是则退出。
        If Cmp_pds_check = False Then
            cmp_kcs = Get_SP_KCSL(Bkid, CK)
            ' final_d1_bks holds the original item's stock, which is negative here. In check mode
            ' the passed Cmp_pds_check_kcs is used instead, and the >= 0 early exit is skipped.
            final_kcs = cmp_kcs
            final_d1_bks = cmp_kcs
            If cmp_kcs >= 0 Then

                Return -1
            End If
        Else      '原商品库存盘点检查的时候传进来Cmp_pds_check_kcs数量
            final_kcs = Cmp_pds_check_kcs
            final_d1_bks = final_kcs
        End If

        '设置原商品箱装数量
        xzsl = Get_sp_xzsl(Bkid)

        Dim final_d0_ps As Decimal = 0
        '初始化d0商品：原商品的指向商品dxbkid
        d0bkid = dxbkid
        '获得d0商品的库存数量 设为d0kcsl
        d0kcsl = Get_SP_KCSL(dxbkid, CK)
        ' d0's stock before any breakdown is kept here; the deeper levels use it to turn a loop
        ' count into d0's net removal.
        final_d0_bks = d0kcsl

        '获得d0商品的箱装数量  设为d0xzsl
        Dim d0xzsl = Get_sp_xzsl(dxbkid)
        '获得d0商品的指向商品bkid 设为d0dxbkid
        Dim d0dxbkid = Get_sp_kczxbkid(dxbkid)
        'd0库存折算成原商品的数量
        Dim d0_xbsl As Decimal = d0kcsl * d0xzsl
        '----------------以上d0商品赋值-----------------------------

        If final_d1_bks + d0_xbsl >= 0 Then 'd0的库存拆借后可以补足原商品的负库存

            d0kcsl = d0kcsl + 0 * d0xzsl
            ' Finds the smallest n with n*d0xzsl + shortage >= 0. Example: original -3, d0 box
            ' quantity 12, d0 stock 5. n=1 gives 12-3=9, so pdsl(1)=-12 (the original gains 12)
            ' and pdsl(2)=1 (d0 loses one unit). If d0 stock is below 1 the loop does not run and
            ' control falls to the next level.
            For n = 1 To d0kcsl
                If n * d0xzsl + final_d1_bks >= 0 Then
                    final_d0_ps = n
                    pds_kcs = n * d0xzsl * -1

                    pdsl(1) = pds_kcs
                    pdbkid(1) = Bkid

                    pdsl(2) = final_d0_ps
                    pdbkid(2) = dxbkid

                    Return 2
                End If
            Next
        End If

        '判断d0的指向商品的bkid（设为d1bkid）不等于0
        If d0dxbkid = 0 Then

            ' Stops when d0 has no larger item. The next check stops when d1 would repeat d0 or
            ' the original, so a circular chain ends here instead of looping back.
            Return -1
        End If
        '判断d1bkid是否等于d0bkid或原商品bkid
        If d0dxbkid = dxbkid Or d0dxbkid = Bkid Then

            Return -1
        End If

        Dim final_d1_ps As Decimal = 0
        '初始化d1商品（拆借商品）
        d1bkid = d0dxbkid
        '获得d1库存数量 设为d1kcsl
        d1kcsl = Get_SP_KCSL(d0dxbkid, CK)
        Dim final_d1_kcs As Decimal = d1kcsl
        '获得d1商品的箱装数量  设为d1xzsl
        d1xzsl = Get_sp_xzsl(d0dxbkid)
        '获得d1商品的指向商品bkid 设为d1dxbkid
        Dim d1dxbkid = Get_sp_kczxbkid(d0dxbkid)
        'd1库存折算成原商品的数量
        Dim d1_xbsl As Decimal = d1kcsl * d1xzsl * d0xzsl
        '----------------以上d1商品赋值-----------------------------

        If final_d1_bks + d0_xbsl + d1_xbsl >= 0 Then

            ' s is the fewest d1 units whose contents, together with all d0 stock, cover the
            ' shortage. d0kcsl then counts d0 after breaking them, and n is the number of d0 units
            ' used. Example: original -30, d0 box 12 with stock 1, d1 box 10 with stock 2. This
            ' gives s=1, d0kcsl=11, n=3, so pdsl is -36, -7, 1 and the stocks become 6, 8 and 1.
            For s = 1 To d1kcsl

                '拆借s个d1商品后是否可以补足原商品的负库存
                If s * d1xzsl * d0xzsl + d0_xbsl + final_d1_bks >= 0 Then
                    final_d1_ps = s

                    d0kcsl = d0kcsl + s * d1xzsl

                    '再遍历需要拆借的d0商品数量
                    For n = 1 To d0kcsl
                        If n * d0xzsl + final_d1_bks >= 0 Then
                            ' n - d0kcsl + final_d0_bks equals n - s*d1xzsl, because d0kcsl is
                            ' d0's starting stock plus the s*d1xzsl units made. It is negative
                            ' when more d0 is made than used.
                            final_d0_ps = n - d0kcsl + final_d0_bks
                            pds_kcs = n * d0xzsl * -1
                            Exit For
                        End If
                    Next

                    pdsl(1) = pds_kcs
                    pdbkid(1) = Bkid
                    pdsl(2) = final_d0_ps
                    pdbkid(2) = dxbkid
                    pdsl(3) = final_d1_ps
                    pdbkid(3) = d0dxbkid
                    Return 3
                End If
            Next
        End If
        '判断d1对应的指向商品的bkid(设为d2bkid)是否为0
        '如果等于0 退出
        If d1dxbkid = 0 Then

            Return -1
        End If

        '判断d2bkid是否等于d1bkid或d0bkid
        If d1dxbkid = d0dxbkid Or d1dxbkid = d0bkid Then

            ' This guard compares d2 only with d1 and with d0, since d0bkid holds the same value
            ' as dxbkid; the original bkid is not compared at this level.
            Return -1
        End If

        Dim final_d2_ps As Decimal = 0
        '初始化d2商品（拆借商品），并赋值
        d2bkid = d1dxbkid
        '获得d2库存数量 设为d2kcsl
        d2kcsl = Get_SP_KCSL(d1dxbkid, CK)
        Dim final_d2_kcs As Decimal = d2kcsl
        '获得d2商品的箱装数量  设为d2xzsl
        d2xzsl = Get_sp_xzsl(d1dxbkid)
        '获得d2商品的指向商品bkid 设为d2dxbkid
        Dim d2dxbkid = Get_sp_kczxbkid(d1dxbkid)
        'd2库存折算成原商品的数量
        Dim d2_xbsl As Decimal = d2kcsl * d2xzsl * d1xzsl * d0xzsl

        '-----------------以上为d2商品初始化赋值，以及d2对应的d2dxbkid-----------------------------

        '计算是否能拆借
        If final_d1_bks + d0_xbsl + d1_xbsl + d2_xbsl >= 0 Then
            '循环列出每次拆借能额外产生的包数 计数器s
            For s = 1 To d2kcsl

                ' Same nesting one level higher: s d2 units are broken, then v d1 units from the
                ' enlarged d1 stock, then n d0 units.
                If s * d2xzsl * d1xzsl * d0xzsl + d1_xbsl + d0_xbsl + final_d1_bks >= 0 Then

                    final_d2_ps = s
                    d1kcsl = d1kcsl + s * d2xzsl
                    '再遍历找到d1具体包数v
                    For v = 1 To d1kcsl

                        If v * d1xzsl * d0xzsl + d0_xbsl + final_d1_bks >= 0 Then
                            ' final_d1_kcs is d1's stock before the breakdown, so this equals v -
                            ' s*d2xzsl, d1's net removal.
                            final_d1_ps = v - d1kcsl + final_d1_kcs
                            d0kcsl = d0kcsl + v * d1xzsl

                            For n = 1 To d0kcsl
                                If n * d0xzsl + final_d1_bks >= 0 Then
                                    final_d0_ps = n - d0kcsl + final_d0_bks
                                    pds_kcs = n * d0xzsl * -1
                                    Exit For
                                End If
                            Next

                            pdsl(1) = pds_kcs
                            pdbkid(1) = Bkid
                            pdsl(2) = final_d0_ps
                            pdbkid(2) = dxbkid
                            pdsl(3) = final_d1_ps
                            pdbkid(3) = d0dxbkid
                            pdsl(4) = final_d2_ps
                            pdbkid(4) = d1dxbkid
                            Return 4
                        End If
                    Next

                End If
            Next

        End If

        ''{1}d2的指向商品d3拆借
        '判断d3bkid是否为0，或等于d2bkid、d1bkid、d0bkid、原商品bkid
        If d2dxbkid = 0 Or d2dxbkid = d1dxbkid Or d2dxbkid = d0dxbkid Or d2dxbkid = dxbkid Or d2dxbkid = Bkid Then

            ' The fourth level is entered only when d3 is nonzero and differs from every item
            ' already in the chain.
            Return -1
        End If
        Dim d3bkid As Long
        Dim final_d3_ps As Decimal = 0
        Dim d3kcsl As Decimal
        Dim d3xzsl As Decimal
        '初始化d3商品（拆借商品），并赋值
        d3bkid = d2dxbkid
        '获得d3库存数量 设为d3kcsl
        d3kcsl = Get_SP_KCSL(d2dxbkid, CK)
        Dim final_d3_kcs As Decimal = d3kcsl
        '获得d3商品的箱装数量  设为d3xzsl
        d3xzsl = Get_sp_xzsl(d2dxbkid)
        '获得d3商品的指向商品bkid 设为d3dxbkid
        Dim d3dxbkid = Get_sp_kczxbkid(d2dxbkid)
        'd3库存折算成原商品的数量
        Dim d3_xbsl As Decimal = d3kcsl * d3xzsl * d2xzsl * d1xzsl * d0xzsl

        ' d3_xbsl multiplies through all four box quantities to express d3 stock in original
        ' units. t, v and n then pick d2, d1 and d0 units the same way the shallower levels do.
        If final_d1_bks + d0_xbsl + d1_xbsl + d2_xbsl + d3_xbsl >= 0 Then

            For s = 1 To d3kcsl
                If s * d3xzsl * d2xzsl * d1xzsl * d0xzsl + d2_xbsl + d1_xbsl + d0_xbsl + final_d1_bks >= 0 Then
                    final_d3_ps = s
                    d2kcsl = d2kcsl + s * d3xzsl
                    For t = 1 To d2kcsl
                        If t * d2xzsl * d1xzsl * d0xzsl + d1_xbsl + d0_xbsl + final_d1_bks >= 0 Then
                            final_d2_ps = t - d2kcsl + final_d2_kcs
                            d1kcsl = d1kcsl + t * d2xzsl
                            For v = 1 To d1kcsl
                                If v * d1xzsl * d0xzsl + d0_xbsl + final_d1_bks >= 0 Then
                                    final_d1_ps = v - d1kcsl + final_d1_kcs
                                    d0kcsl = d0kcsl + v * d1xzsl
                                    For n = 1 To d0kcsl
                                        If n * d0xzsl + final_d1_bks >= 0 Then
                                            final_d0_ps = n - d0kcsl + final_d0_bks
                                            pds_kcs = n * d0xzsl * -1
                                            Exit For
                                        End If
                                    Next
                                    pdsl(1) = pds_kcs
                                    pdbkid(1) = Bkid
                                    pdsl(2) = final_d0_ps
                                    pdbkid(2) = dxbkid
                                    pdsl(3) = final_d1_ps
                                    pdbkid(3) = d0dxbkid
                                    pdsl(4) = final_d2_ps
                                    pdbkid(4) = d1dxbkid
                                    pdsl(5) = final_d3_ps
                                    pdbkid(5) = d2dxbkid
                                    Return 5
                                End If
                            Next
                        End If
                    Next
                End If
            Next
        End If
        '------------

        Return -1
    End Function
    Public Function SP_KCSL_cj(ByVal bkid As Long, ByVal CK As String) As Boolean
        '
        ' 函数功能：处理用去拆借商品
        'Return 返回True表示成功，False表示失败。
        'bkid 采购商品bkid
        'CK 采购仓库
        '
        Try
            ' Eleven-element arrays, with index 0 unused, leave room for the up to five rows
            ' SP_cmp_spcj writes.
            Dim pdsl(10) As Decimal
            Dim pdbkid(10) As Long
            Dim Cmp_pds As Long
            '------------------
            If Get_sp_kczxbkid(bkid) = 0 Then
                '原采购商品bkid没有指向bkid
                Return False
            End If

            ' These pre-checks return False before the plan is computed; SP_cmp_spcj would return
            ' -1 in the same cases.
            If Get_SP_KCSL(bkid, CK) >= 0 Then
                '库存不为负数，不需要寻找库存拆借
                Return False
            End If

            Cmp_pds = SP_cmp_spcj(bkid, CK, pdsl, pdbkid, False, 0)
            If Cmp_pds = -1 Then
                Return False
            Else
                ' The documents are written without a transaction here. False covers both "no
                ' plan" and "write failed".
                If SP_KCSL_cj_to_PDD(CK, Cmp_pds, pdbkid, pdsl) = "" Then
                    '生成拆借盘点单错误
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("拆借商品失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    Public Function SP_KCSL_cj_proc(ByVal bkid() As Long, ByVal CK As String) As Boolean
        '
        ' 函数功能：处理用去拆借商品
        'bkid 采购商品bkid,升序排序，先买在卖，左小右大
        'CK 采购仓库
        '
        Dim cmp_ret As Integer = -1
        ' Plans collected in the first pass. cmp_ret is the last used index and stays -1 while the
        ' list is empty.
        Dim cjspname() As _CJ = Nothing
        Try
            ' A null list counts as success with nothing to do.
            If IsNothing(bkid) Then
                Return True
            End If
            For i As Integer = 0 To bkid.GetUpperBound(0)
                ' Dim with bounds inside the loop allocates new arrays on each pass, so each
                ' stored plan keeps its own arrays rather than sharing one.
                Dim pdsl(10) As Decimal
                Dim pdbkid(10) As Long
                Dim Cmp_pds As Long

                '------------------
                '处理 库存小于0的 商品， 包括 小包 和 大包
                '------------------
                If Get_sp_kczxbkid(bkid(i)) = 0 Then
                    '原采购商品bkid没有指向bkid
                    Continue For
                End If

                If Get_SP_KCSL(bkid(i), CK) >= 0 Then
                    '库存不为负数，不需要寻找库存拆借
                    Continue For
                End If

                Cmp_pds = SP_cmp_spcj(bkid(i), CK, pdsl, pdbkid, False, 0)
                If Cmp_pds = -1 Then
                    '不能拆借，跳过此商品
                Else
                    '保存计算结果
                    cmp_ret = cmp_ret + 1
                    ReDim Preserve cjspname(cmp_ret)
                    cjspname(cmp_ret).bkid = bkid(i)
                    cjspname(cmp_ret).Ret_cmp_pds = Cmp_pds
                    cjspname(cmp_ret).pdbkid = pdbkid
                    cjspname(cmp_ret).pdsl = pdsl
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("计算拆借商品失败！" & vbCrLf & ex.Message)
            Return False
        End Try
        '========一次性 处理完所有的 商品用掉的库存，计算拆借
        Try
            ' When no item needed a split, no transaction is opened.
            If cmp_ret = -1 Then
                Return True
            End If
            ' Every plan is computed before anything is written, and all documents go into one
            ' transaction, so one failed item rolls back the splits of every item in the batch.
            ' Each plan is computed again inside the transaction, so it reads the stock left by
            ' earlier splits in this batch.
            CNmain.BeginTransaction()
            For i As Integer = 0 To cmp_ret
                ' The stored arrays are overwritten in place. An item whose plan now returns -1 is
                ' skipped rather than failing the batch.
                cjspname(i).Ret_cmp_pds = SP_cmp_spcj(cjspname(i).bkid, CK, cjspname(i).pdsl, cjspname(i).pdbkid, False, 0)
                If cjspname(i).Ret_cmp_pds = -1 Then
                    '不能拆借，跳过此商品
                    Continue For
                End If
                If SP_KCSL_cj_to_PDD(CK, cjspname(i).Ret_cmp_pds, cjspname(i).pdbkid, cjspname(i).pdsl) = "" Then
                    '生成拆借盘点单错误
                    CNmain.Rollback()
                    Return False
                End If
            Next
            CNmain.Commit()
            Return True
        Catch ex As Exception
            '在catch中处理回滚操作。
            CNmain.Rollback()
            ' Rollback runs before the message, so the transaction is closed whichever call threw.
            MessageBox.Show("生成拆借商品单据失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 当库存不够的时候，使用此函数 拆借商品，使得库存为大于等于零。 为每个拆借商品生成盘点单记录，改变商品库存，并写入库存单详表记录
    ''' </summary>
    ''' <param name="ck">指定仓库</param>
    ''' <returns>单据编号</returns>
    ''' <remarks></remarks>
    Public Function SP_KCSL_cj_to_PDD(ByVal ck As String, ByVal Ret_cmp_pds As Long, ByVal bkid() As Long, ByVal sl() As Decimal) As String
        '------------------------------------------------
        Dim DJLX As String = YwDj_Type.Pd_zsd
        ' A separate Class_SP instance serves the stock, price and cost reads. Its single Kcdtb
        ' buffer is refilled field by field for each row before kcdtb_add.
        Dim _PDDOC As New Class_SP
        '盘点单据编号
        Dim DJBH As String = ""
        Dim pd_pdmode As String = "拆借" '单据备注
        Try
            Dim pdd() As WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单._DJStruct_PDD
            Dim TodayTime As Date
            Dim curr_spkc As Decimal
            Dim _spdj As Decimal

            '生成盘点单编号
            DJBH = WindowsApplication1.MyDJBH.Mdl_单据编号.GetORSet_New_Djbh(DJLX, True, True)
            ' Without a document number nothing is written and the empty string reports failure.
            If DJBH = "" Then
                Return ""
            End If
            '设置单据时间
            TodayTime = Now.ToString(Mdl_全局变量.OC_format_Date) & " " & Now.ToString(Mdl_全局变量.OC_format_Time)
            ' Rows 1 to Ret_cmp_pds line up with the plan arrays; index 0 is left empty.
            ReDim pdd(Ret_cmp_pds)
            For i As Integer = 1 To Ret_cmp_pds
                pdd(i).djbh = DJBH
                pdd(i).Djzt = Mdl_全局变量.YwDj_Zt.YXDJ
                pdd(i).Rq = TodayTime
                pdd(i).Ck = ck
                pdd(i).PD_MODE = pd_pdmode
                pdd(i).Gh = OC_Curr_Gh
                pdd(i).StoreName = OC_Curr_StoreName
                '-----
                pdd(i).Hjsl = 0
                pdd(i).Hjmy = 0
                pdd(i).Hjsy = 0
                '-----
                pdd(i).HjPdqsl = 0
                pdd(i).HjPdqmy = 0
                pdd(i).HjPdqsy = 0
                '-----
                pdd(i).HjYksl = 0
                pdd(i).HjYkmy = 0
                pdd(i).HjYksy = 0
                pdd(i).DjBz = "拆借"
                pdd(i).Jqbh = OC_Curr_jqbh
                pdd(i).Bkid = bkid(i)
                curr_spkc = _PDDOC.Get_SP_KCSL(bkid(i), ck)
                _spdj = _PDDOC.Get_Sp_Dj(bkid(i))

                pdd(i).Cbdj = _PDDOC.Get_Sp_CBDj(bkid(i))

                ' sl is the quantity after the split, Pdqsl the quantity before, and Yksl their
                ' difference, which equals -sl(i). Example: the original at -30 with sl(1)=-36
                ' gives 6, -30 and 36; d0 at 1 with sl(2)=-7 gives 8, 1 and 7.
                pdd(i).sl = curr_spkc - sl(i)
                ' Each quantity is valued twice: at the selling price from Get_Sp_Dj for the money
                ' fields, and at cost price for the cost fields.
                pdd(i).pdmy = _spdj * pdd(i).sl
                pdd(i).pdsy = pdd(i).Cbdj * pdd(i).sl

                pdd(i).Pdqsl = curr_spkc
                pdd(i).Pdqmy = _spdj * pdd(i).Pdqsl
                pdd(i).Pdqsy = pdd(i).Cbdj * pdd(i).Pdqsl

                pdd(i).Yksl = pdd(i).sl - pdd(i).Pdqsl
                pdd(i).Ykmy = _spdj * pdd(i).Yksl
                pdd(i).Yksy = pdd(i).Cbdj * pdd(i).Yksl

                pdd(i).bz = ""

            Next
            For i As Integer = 1 To Ret_cmp_pds
                ' Each row's totals start at 0 and receive only that row's own figures.
                pdd(i).Hjsl = pdd(i).Hjsl + pdd(i).sl
                pdd(i).Hjmy = pdd(i).Hjmy + pdd(i).pdmy
                pdd(i).Hjsy = pdd(i).Hjsy + pdd(i).pdsy
                '-----
                pdd(i).HjPdqsl = pdd(i).HjPdqsl + pdd(i).Pdqsl
                pdd(i).HjPdqmy = pdd(i).HjPdqmy + pdd(i).Pdqmy
                pdd(i).HjPdqsy = pdd(i).HjPdqsy + pdd(i).Pdqsy
                '-----
                pdd(i).HjYksl = pdd(i).HjYksl + pdd(i).Yksl
                pdd(i).HjYkmy = pdd(i).HjYkmy + pdd(i).Ykmy
                pdd(i).HjYksy = pdd(i).HjYksy + pdd(i).Yksy


            Next

            '单据提交
            For i As Integer = 1 To Ret_cmp_pds
                '添加一張盈虧單
                If MyDJ.Mdl_金额_收款单_付款单.PDD_ADD(pdd(i), DJLX) = False Then
                    ' Rows are written in order. On the first failing add, stock change or log
                    ' entry, "" is returned with the earlier rows already submitted;
                    ' SP_KCSL_cj_proc rolls back its transaction on that result.
                    Return ""
                End If
                '改變庫存
                If _PDDOC.SPKC_Chg(bkid(i), ck, pdd(i).sl) = False Then
                    Return ""
                Else
                    '记录数据到 库存单详表(knc)
                    '
                    _PDDOC.Kcdtb.djbh = pdd(i).djbh
                    _PDDOC.Kcdtb.dwbh = ""
                    _PDDOC.Kcdtb.dwmc = ""
                    _PDDOC.Kcdtb.rq = pdd(i).Rq.ToString(Mdl_全局变量.OC_format_DateTime)
                    _PDDOC.Kcdtb.ywlx = YwDj_Type.Pd_zsd
                    _PDDOC.Kcdtb.ck = pdd(i).Ck
                    _PDDOC.Kcdtb.Bkid = pdd(i).Bkid
                    ' The log records the change (Yksl) and its cost value, whereas SPKC_Chg
                    ' received the resulting quantity pdd(i).sl.
                    _PDDOC.Kcdtb.sl = pdd(i).Yksl
                    _PDDOC.Kcdtb.Dj = pdd(i).Cbdj
                    _PDDOC.Kcdtb.Zk = 1
                    _PDDOC.Kcdtb.Zhdj = pdd(i).Cbdj
                    _PDDOC.Kcdtb.je = pdd(i).Yksy
                    _PDDOC.Kcdtb.cbdj = pdd(i).Cbdj
                    _PDDOC.Kcdtb.cbje = pdd(i).Yksy
                    _PDDOC.Kcdtb.gh = pdd(i).Gh
                    _PDDOC.Kcdtb.Ywy = ""
                    _PDDOC.Kcdtb.Tcje = 0
                    _PDDOC.Kcdtb.StoreName = pdd(i).StoreName
                    _PDDOC.Kcdtb.Jqbh = pdd(i).Jqbh
                    If _PDDOC.kcdtb_add(_PDDOC.Kcdtb) = False Then
                        Return ""
                    End If
                End If
            Next i
            ' Every row carries this one number, so the caller gets a single document for the
            ' whole split.
            Return DJBH
        Catch ex As Exception
            MsgBox("拆借单据保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
#End Region
End Class
