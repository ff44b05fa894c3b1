' Saves stock transfer documents and voids or restores saved ones, all through one shared database
' transaction on CNmain. Save_dj checks the form, sets the document type, checks stock for formal
' documents, then writes one record per grid row. For formal documents it also changes stock and
' adds a stock-ledger entry for each row, logs history and commits. Dj_ZF and Dj_CXZF load a saved
' document's rows by number, undo or reapply each row's signed quantity, delete or rebuild the
' ledger entries, flip the void flag and log history. Every write sits between BeginTransaction
' and a single Commit or Rollback. Option Compare Text makes string comparisons such as the
' direction checks ignore case.
Option Compare Text

Imports System.Text

Partial Public Class frmkcdb
    Inherits System.Windows.Forms.Form

    '本数组用于存储在保存单据前需要检查库存数的商品信息

    Private Function Save_dj(ByVal Djsh_Flag As Boolean) As String
        '................................................................
        '函数功能：
        '         保存单据
        '返回值:
        '       返回新的单据编号。若单据未保存成功，返回""
        '................................................................

        If CmbDrDc.Text = "" Then
            MsgBox("请先选择调拨方向！")
            CmbDrDc.Focus()
            Return ""
        End If

        If Uc_kh1.Check_kh_Exist = False Then
            MsgBox("请先选择客户！")
            Uc_kh1.cmbkh.Focus()
            Return ""
        End If

        ' The warehouse name is needed by the stock check and by every stock update below, so an
        ' empty name stops the save before any work starts.
        If cmbck.Text = "" Then MsgBox("调拨的仓库名称不能为空！") : Return ""

        If DGV.Rows.Count = 0 Then MsgBox("您还没有录入，不能保存！") : Return ""

        '仓库库存检查............................................................
        If MyProg.Mdl_公共子程序.END_QCJZ(False) = False Then Return ""
        ' A False from either shared check ends the save here without a message of its own.
        If MyProg.Mdl_公共子程序.Check_JZ_Date(DTPrq.Value) = False Then Return ""
        '********************************************************************************

        Dim Save_Dj_Type As String = ""

        ' When not auditing, the user picks the type in a dialog: Yes gives a formal document and
        ' No a pending one. Any other result, such as closing the dialog, cancels the save.
        If Djsh_Flag = False Then
            '获取操作方式..................................................
            Dim F As New Frmdjsavetype_select(YwDj_Type.Db_zsd)
            If F Is Nothing OrElse F.IsDisposed Then
                '理论上不会执行到本地方。如果真地执行到，表明登录时，有某个环节出了问题。
                Return ""
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after its result is read.
            Dim Dlg_Result As Integer = F.ShowDialog()
            F.Dispose()
            Select Case Dlg_Result
                Case DialogResult.Yes
                    Save_Dj_Type = YwDj_Type.Db_zsd   '正式调拨单
                Case DialogResult.No
                    Save_Dj_Type = YwDj_Type.Db_ydd   '调拨待审核单
                Case Else
                    Return ""
            End Select
            '***************************************************************
        Else
            '注意，如果是审核操作，则单据类型肯定是正式部分的
            Save_Dj_Type = YwDj_Type.Db_zsd
        End If

        ' Only formal documents change stock, so pending documents skip the stock check.
        If Save_Dj_Type = YwDj_Type.Db_zsd Then
            '仓库库存检查............................................................
            ReDim Check_Kcsl_Bkid(DGV.Rows.Count - 1)
            ReDim Check_Kcsl_SL(DGV.Rows.Count - 1)

            Dim I As Integer
            ' Each quantity is signed by direction before the check: 5 units out becomes -5, and
            ' any other direction keeps +5.
            For I = 0 To DGV.Rows.Count - 1
                Check_Kcsl_Bkid(I) = CType(DGV.Rows(I).Cells("bkid").Value, Long)

                Check_Kcsl_SL(I) = CType(DGV.Rows(I).Cells("调拨数量").Value, Decimal)

                If CmbDrDc.Text = "调出" Then
                    Check_Kcsl_SL(I) *= -1
                End If
            Next
            Dim Sp As New Class_SP
            If Sp.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, cmbck.Text, True) = False Then
                Return ""
            End If
            '********************************************************************************
        End If

        '保存过程...................................................................
        Me.Cursor = Cursors.WaitCursor
        Dim Sp1 As Class_SP
        Sp1 = New Class_SP

        Dim OLEReader As OleDb.OleDbDataReader = Nothing
        Dim Committed As Boolean = False
        ' Everything from here to Commit is one unit. Helper calls that return False jump to
        ' Save_Table_Error, and the rollback after End Try undoes the partial writes.
        CNmain.BeginTransaction()
        Try
            '生成单据编号...........................................................
            If Sou_djbh <> "" Then
                '来源于已保存单据
                Txtdjbh.Text = Sou_djbh

                '为了防止已保存单据丢失审核状态，分两种情况进行处理：
                '1.	存储为已审核单据。生成新的单据编号
                '2.	存储为待审核单据。先删除原始单据，再沿用原始单据号
                If Save_Dj_Type = YwDj_Type.Db_zsd Then
                    Txtdjbh.Text = MyDJBH.Mdl_单据编号.GetORSet_New_Djbh(Save_Dj_Type, True, True)
                Else
                    Dim Tmp_Djtype() As String
                    ReDim Tmp_Djtype(0)
                    Tmp_Djtype(0) = Txtdjbh.Text
                    ' If the original pending document cannot be deleted, the save is abandoned
                    ' before its number is reused.
                    If Del_YWDJ(Sou_Dj_Type, Tmp_Djtype, False, "", False) = False Then
                        GoTo Save_Table_Error
                    End If
                End If
            Else
                '为新的单据编号
                Txtdjbh.Text = MyDJBH.Mdl_单据编号.GetORSet_New_Djbh(Save_Dj_Type, True, True)
            End If
            ' An empty number from the generator aborts the save and rolls back.
            If Txtdjbh.Text = "" Then GoTo Save_Table_Error

            ' Combines the date part of DTPrq with the current time of day, so a document dated to
            ' another day keeps the time it was saved.
            Dim NOW_Datetime As Date = CDate(DTPrq.Value.ToString(OC_format_Date) & " " & Now.ToString(OC_format_Time))
            '**********************************************************************************

            '保存单据头...................................................
            Dim Kcdjk As MyDJ.Mdl_金额_收款单_付款单._DJStruct_DBD
            Dim I As Integer
            ' Each grid row becomes one record. Header fields such as number, customer and the
            ' three totals are repeated on every record.
            For I = 0 To DGV.Rows.Count - 1
                Kcdjk.djbh = Txtdjbh.Text
                Kcdjk.drdc = CmbDrDc.Text
                Kcdjk.khbh = Uc_kh1.GetBh
                Kcdjk.zf = YwDj_Zt.YXDJ
                Kcdjk.rq = NOW_Datetime
                Kcdjk.ck = cmbck.Text
                Kcdjk.gh = Mdl_全局变量.OC_Curr_Gh
                Kcdjk.StoreName = OC_Curr_StoreName
                Kcdjk.Jqbh = OC_Curr_jqbh
                ' Only "调入" keeps the totals positive, and any other direction negates them: a
                ' total quantity label of 12 on an outbound document stores -12.
                Kcdjk.Hjsl = CType(IIf(CmbDrDc.Text = "调入", CType(LBhjsl.Text, Decimal), CType(LBhjsl.Text, Decimal) * -1), Decimal)
                Kcdjk.Hjmy = CType(IIf(CmbDrDc.Text = "调入", CType(lbhjmy.Text, Decimal), CType(lbhjmy.Text, Decimal) * -1), Decimal)
                Kcdjk.Hjsy = CType(IIf(CmbDrDc.Text = "调入", CType(Lbhjsy.Text, Decimal), CType(Lbhjsy.Text, Decimal) * -1), Decimal)
                Kcdjk.Djbz = cmbdjbz.Text

                Kcdjk.Bkid = CType(DGV.Rows(I).Cells("bkid").Value, Long)
                ' The row quantity and amounts follow the same sign rule, while the cost unit
                ' price stays unsigned.
                Kcdjk.SL = CType(IIf(CmbDrDc.Text = "调入", CType(DGV.Rows(I).Cells("调拨数量").Value, Decimal), CType(DGV.Rows(I).Cells("调拨数量").Value, Decimal) * -1), Decimal)
                Kcdjk.Cbdj = CType(DGV.Rows(I).Cells("成本单价").Value, Decimal)
                Kcdjk.Dbmy = CType(IIf(CmbDrDc.Text = "调入", CType(DGV.Rows(I).Cells("码洋").Value, Decimal), CType(DGV.Rows(I).Cells("码洋").Value, Decimal) * -1), Decimal)
                Kcdjk.Dbsy = CType(IIf(CmbDrDc.Text = "调入", CType(DGV.Rows(I).Cells("实洋").Value, Decimal), CType(DGV.Rows(I).Cells("实洋").Value, Decimal) * -1), Decimal)
                ' The note cell must hold a value. If it holds Nothing, ToString throws, and Catch
                ' rolls the whole save back.
                Kcdjk.Bz = DGV.Rows(I).Cells("备注").Value.ToString
                If MyDJ.Mdl_金额_收款单_付款单.KCDBD_ADD(Kcdjk, Save_Dj_Type) = False Then GoTo Save_Table_Error
                ' Only formal documents update stock and write a stock-ledger entry, once per row.
                If Save_Dj_Type = YwDj_Type.Db_zsd Then
                    '更新库存
                    If Sp1.SPKC_Add(DGV.Rows(I).Cells("bkid").Value, cmbck.Text, CType(IIf(CmbDrDc.Text = "调入", CType(DGV.Rows(I).Cells("调拨数量").Value, Decimal), CType(DGV.Rows(I).Cells("调拨数量").Value, Decimal) * -1), Decimal), False, False, "", False, 0) = False Then GoTo Save_Table_Error

                    ' Sp1.Kcdtb is reused for every row and fully overwritten each time. With the
                    ' discount at 1, the converted price equals the cost price, and both amounts
                    ' take the signed 实洋.
                    With Sp1.Kcdtb
                        .djbh = Kcdjk.djbh
                        .dwbh = Kcdjk.khbh
                        .dwmc = Uc_kh1.Getmc
                        ' Converting the date to text with OC_format_DateTime and back drops any
                        ' part of the time that the format does not show.
                        .rq = CDate(Kcdjk.rq.ToString(Mdl_全局变量.OC_format_DateTime))
                        .ywlx = YwDj_Type.Db_zsd
                        .ck = Kcdjk.ck
                        .Bkid = Kcdjk.Bkid
                        .sl = Kcdjk.SL
                        .Dj = Kcdjk.Cbdj
                        .Zk = 1
                        .Zhdj = Kcdjk.Cbdj
                        .je = Kcdjk.Dbsy
                        .cbdj = Kcdjk.Cbdj
                        .cbje = Kcdjk.Dbsy

                        .gh = Kcdjk.gh
                        .Ywy = ""

                        .Tcje = 0
                        .StoreName = Kcdjk.StoreName
                        .Jqbh = Kcdjk.Jqbh
                    End With
                    If Sp1.kcdtb_add(Sp1.Kcdtb) = False Then GoTo Save_Table_Error
                End If
            Next
            '*********************************************************************************


            If Djsh_Flag = False Then
                ' A normal save adds a "保存单据" history entry. An audit instead moves the pending
                ' document's history to the new formal number.
                If MyProg.Mdl_公共子程序.Dj_Operation_History_Add(Save_Dj_Type, Txtdjbh.Text, "保存单据", "") = False Then GoTo Save_Table_Error
            Else
                '更新是从哪个单据登入
                If MyProg.Mdl_公共子程序.Dj_Operation_History_Chg(YwDj_Type.Db_ydd, Sou_djbh, YwDj_Type.Db_zsd, Txtdjbh.Text) = False Then GoTo Save_Table_Error
            End If

            CNmain.Commit()
            ' Committed lets Catch tell a failure in the message and cleanup steps below from a
            ' failure in the database writes.
            Committed = True
            Me.Cursor = Cursors.Default

            If Djsh_Flag = False Then
                ' The prompt or automatic deletion applies only when a pending source document was
                ' saved as formal. The deletion runs after Commit, and its result is not checked.
                If Sou_djbh <> "" And Sou_Dj_Type = YwDj_Type.Db_ydd And Save_Dj_Type = YwDj_Type.Db_zsd Then
                    ' A setting of 0 asks the user before deleting the pending document. Any other
                    ' value deletes it without asking and reports that.
                    If Mdl_全局变量.LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd = 0 Then
                        If MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text & vbCrLf & vbCrLf & "是否要删除这张待审核单？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            '删除这张待审核的业务单据
                            Dim Tmp_Ydd() As String
                            ReDim Tmp_Ydd(0)
                            Tmp_Ydd(0) = Sou_djbh
                            Del_YWDJ(Sou_Dj_Type, Tmp_Ydd, True, "", False)
                        End If
                    Else
                        '删除这张待审核的业务单据
                        Dim Tmp_Ydd() As String
                        ReDim Tmp_Ydd(0)
                        Tmp_Ydd(0) = Sou_djbh
                        Del_YWDJ(Sou_Dj_Type, Tmp_Ydd, True, "", False)

                        MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text & vbCrLf & vbCrLf & "原待审核单据【" & Sou_djbh & "】已自动删除")
                    End If
                Else
                    MsgBox("保存操作完成！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text)
                End If

                If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Setting Sou_djbh to the new number makes any later Save_dj on this form take
                    ' the branch for documents that already exist.
                    Sou_djbh = Txtdjbh.Text
                    Prn_Dj(Save_Dj_Type, "", False, "")
                End If
            Else
                '删除这张待审核的业务单据
                Dim Tmp_Ydd() As String
                ReDim Tmp_Ydd(0)
                Tmp_Ydd(0) = Sou_djbh
                ' On audit, the pending source document is removed after the formal one has been
                ' committed, without asking.
                Del_YWDJ(Sou_Dj_Type, Tmp_Ydd, True, "", False)
            End If

            Return Txtdjbh.Text

' Failed helper calls jump here, leave the Try, run Finally and reach the rollback after End Try.
' Thrown exceptions go to Catch instead. Both paths return "", unless Commit has already run.
Save_Table_Error:
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' An exception after Commit must not roll back. The document is already saved, so its
            ' number is returned with a warning.
            If Committed Then
                MsgBox("单据编号:" & Txtdjbh.Text & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
                Return Txtdjbh.Text
            End If
            ' An exception before Commit rolls back every write made so far, including any
            ' deletion of the source pending document.
            CNmain.Rollback()
            MsgBox("单据保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If IsNothing(OLEReader) = False Then OLEReader.Close()
        End Try

        '只有在保存操作出现异常时，才会执行到本行
        CNmain.Rollback()
        If IsNothing(OLEReader) = False Then OLEReader.Close()

        Me.Cursor = Cursors.Default
        Return ""
    End Function

    ''' <summary>
    ''' Voids a formal transfer document. After confirmation and Check_kc, one transaction undoes
    ''' each row's stock change, deletes the document's ledger entries, sets the void flag and logs
    ''' history.
    ''' </summary>
    Public Function Dj_ZF(ByVal djbh As String) As Boolean
        '********************************************************************
        '函数功能：单据作废处理
        '输入：
        '     djbh  单据编号
        '返回值：  成功返回true
        '********************************************************************
        If MsgBox("您确认要对单据:" & djbh & " 进行作废吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

        ' Check_kc must approve the void before any write happens.
        If Check_kc(djbh, "作废") = False Then Return False

        '执行单据作废操作...........................................................
        Dim OLEReader As OleDb.OleDbDataReader = Nothing
        Dim Sp As New Class_SP
        Dim dt As New DataTable

        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try
            '取商品库存数量  ..........................................................
            SqlStr = New System.Text.StringBuilder
            SqlStr.Append("select bkid,仓库,调拨数量,作废 from [调拨单] ")
            ' Single quotes in the number are doubled so the value stays inside the SQL string
            ' literal.
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, OLEReader)
            dt = New DataTable
            ' The rows are copied into a DataTable and the reader is closed, so the later commands
            ' on CNmain do not run while it is open.
            dt.Load(OLEReader)
            If IsNothing(OLEReader) = False Then OLEReader.Close()

            Dim I As Integer
            For I = 0 To dt.Rows.Count - 1
                ' If any row is already voided, the operation stops and rolls back. If the number
                ' matches no rows, the loop does nothing and the remaining steps still run and
                ' report success.
                If dt.Rows(I).Item("作废") = YwDj_Zt.ZFDJ Then
                    '表明该单据已经是作废状态
                    Me.Cursor = Cursors.Default
                    CNmain.Rollback()
                    MsgBox("单据已经是作废状态，不能再次作废！")
                    Return False
                End If
                '将商品的可用库存数退回
                If Sp.SPKC_Add(dt.Rows(I).Item("bkid"), dt.Rows(I).Item("仓库"), -1 * MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dt.Rows(I).Item("调拨数量")), False, False, "", False, 0) = False Then GoTo Dj_ZF_Table_Error
            Next

            ' Removes the formal-type ledger entries for this number, matching those Save_dj wrote
            ' for formal documents.
            If Sp.kcdtb_del(djbh, YwDj_Type.Db_zsd) = False Then GoTo Dj_ZF_Table_Error
            '*****************************************************************

            SqlStr = New System.Text.StringBuilder
            ' One update marks every row of the document as void.
            SqlStr.Append("update [调拨单] set [作废]='").Append(YwDj_Zt.ZFDJ).Append("'")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString)

            If MyProg.Mdl_公共子程序.Dj_Operation_History_Add(Mdl_全局变量.YwDj_Type.Db_zsd, djbh, "单据作废", "") = False Then GoTo Dj_ZF_Table_Error

            CNmain.Commit()

            MsgBox("作废操作成功！")
            Return True

Dj_ZF_Table_Error:
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("单据作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(OLEReader) = False Then OLEReader.Close()
        End Try

        '只有在作废操作出现异常时，才会执行到本行
        CNmain.Rollback()
        If IsNothing(OLEReader) = False Then OLEReader.Close()
        Me.Cursor = Cursors.Default
        Return False
    End Function

    ''' <summary>
    ''' Restores a voided formal document. After confirmation and Check_kc, one transaction
    ''' reapplies each row's stock change, rebuilds its ledger entry from the stored row, marks the
    ''' document valid and logs history.
    ''' </summary>
    Public Function Dj_CXZF(ByVal djbh As String) As Boolean
        '********************************************************
        '函数功能：撤消作废
        '输入：
        '     djbh  单据编号
        '返回值：  成功返回true
        '********************************************************

        If MsgBox("您确认要对单据:" & djbh & " 进行撤消作废吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

        ' Check_kc runs with the "撤消作废" action before any write happens.
        If Check_kc(djbh, "撤消作废") = False Then Return False

        '单据权限检查结束
        Dim OLEReader As OleDb.OleDbDataReader = Nothing
        Dim Sp As Class_SP
        Sp = New Class_SP
        Dim Kh As New Class_Kh
        Dim dt As New DataTable

        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try
            '取库存数量  ..........................................................
            SqlStr = New System.Text.StringBuilder
            ' Reads the extra columns the rebuilt ledger entries need: customer, date, cost price,
            ' amount and staff number.
            SqlStr.Append("select bkid,客户编号,仓库,调拨数量,作废,日期,成本单价,实洋,工号 from [调拨单] ")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, OLEReader)
            dt = New DataTable
            dt.Load(OLEReader)
            If IsNothing(OLEReader) = False Then OLEReader.Close()

            Dim I As Integer
            For I = 0 To dt.Rows.Count - 1
                ' Mirrors the void check: if any row is already valid, the operation stops and
                ' rolls back.
                If dt.Rows(I).Item("作废") = YwDj_Zt.YXDJ Then
                    '表明该单据已经是有效状态
                    Me.Cursor = Cursors.Default
                    CNmain.Rollback()
                    MsgBox("单据已经是有效状态，不能再次撤消作废！")
                    Return False
                End If

                '将商品的可用库存数退回
                If Sp.SPKC_Add(dt.Rows(I).Item("bkid"), dt.Rows(I).Item("仓库"), MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dt.Rows(I).Item("调拨数量")), False, False, "", False, 0) = False Then GoTo Dj_CXZF_Table_Error

                '保存库存单据表..........................................
                With Sp.Kcdtb
                    ' The ledger entry is rebuilt from the stored row, and the customer name is
                    ' read again through Kh.KH_Read_Val.
                    .djbh = djbh
                    .dwbh = dt.Rows(I).Item("客户编号")
                    .dwmc = Kh.KH_Read_Val(dt.Rows(I).Item("客户编号"), "", "客户")
                    ' The date is the document's stored date, so the rebuilt entry keeps the
                    ' original time and not the restore time.
                    .rq = CDate(dt.Rows(I).Item("日期"))
                    .ywlx = YwDj_Type.Db_zsd
                    .ck = dt.Rows(I).Item("仓库").ToString
                    .Bkid = dt.Rows(I).Item("bkid")
                    .sl = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dt.Rows(I).Item("调拨数量"))
                    .Dj = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dt.Rows(I).Item("成本单价"))
                    .Zk = 1
                    .Zhdj = .Dj
                    .je = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dt.Rows(I).Item("实洋"))
                    .cbdj = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dt.Rows(I).Item("成本单价"))
                    .cbje = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dt.Rows(I).Item("实洋"))

                    .gh = dt.Rows(I).Item("工号")
                    .Ywy = ""

                    .Tcje = 0
                    ' The store name comes from the form's txtStoreName and the machine number
                    ' from the current session, not from the stored row.
                    .StoreName = txtStoreName.Text
                    .Jqbh = OC_Curr_jqbh
                End With
                ' A ledger write that fails abandons the restore, and the rollback also undoes the
                ' stock changes made so far.
                If Sp.kcdtb_add(Sp.Kcdtb) = False Then GoTo Dj_CXZF_Table_Error
                '******************************************
            Next
            '*****************************************************************

            SqlStr = New System.Text.StringBuilder
            ' One update marks every row of the document as valid again.
            SqlStr.Append("update [调拨单] set [作废]='").Append(YwDj_Zt.YXDJ).Append("'")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString)

            If MyProg.Mdl_公共子程序.Dj_Operation_History_Add(Mdl_全局变量.YwDj_Type.Db_zsd, djbh, "撤消作废", "") = False Then GoTo Dj_CXZF_Table_Error

            CNmain.Commit()

            MsgBox("撤消作废操作成功！")
            Return True

Dj_CXZF_Table_Error:
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("单据撤消作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(OLEReader) = False Then OLEReader.Close()
        End Try

        '只有在撤消作废操作出现异常时，才会执行到本行
        CNmain.Rollback()
        If IsNothing(OLEReader) = False Then OLEReader.Close()

        Me.Cursor = Cursors.Default
        Return False
    End Function

End Class
