' Saves the purchase document shown on this form, either as a formal document (Jh_zsd) or as a
' pending-review document (Jh_ydd). Validation, the type choice and the stock check run first,
' before any database work. Everything else runs inside one CNmain transaction: document number
' and serials, header, each grid row, and for formal documents the stock, cost, stock-movement,
' payment and supplier-balance updates. Any failing step jumps to Get_Err or throws, and the
' Finally block rolls the transaction back. After commit, the method logs the save, may delete the
' source pending document (Sou_djbh/Sou_Dj_Type) and offers printing.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.Frmkcpyd
Imports WindowsApplication1.ywdj_pic.ywdj_pic
Imports WindowsApplication1.MyProg.Mdl_单据_登记本_历史
Imports WindowsApplication1.MyProg.Mdl_系统记录
Imports WindowsApplication1.MyProg.Mdl_单据_登记本_历史.Dj_Oper_History_Actions
Imports WindowsApplication1.Mdl_问题反馈_新

Partial Public Class Frmjh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the saved document number, or "" on any abort or failure. When Djsh_Flag is True
    ''' (review of a pending document), the type dialog is skipped, the type is forced to Jh_zsd,
    ''' and the source pending document is deleted after commit.
    ''' </summary>
    Private Function Save_dj(ByVal Djsh_Flag As Boolean) As String
        '**********
        'Djsh_Flag:是否为单据审核,单据审核时,该值为_True,单据保存时,该值为_False
        '**********
        '1、基本检测
        If Check_Save() = False Then Return ""
        ' These checks return before the transaction is opened, so an early exit here leaves
        ' nothing to roll back.
        If (END_QCJZ(False) = False) Then Return ""
        If Check_JZ_Date(Me.DTPrq.Value) = False Then Return ""
        Dim DJ_Type As String = ""

        If Djsh_Flag = False Then
            '选择保存为正式单或待审核单
            Dim Frm As New Frmdjsavetype_select(Mdl_全局变量.YwDj_Type.Jh_zsd)
            ' Guards against a dialog that was disposed during construction; calling ShowDialog on
            ' it would throw.
            If Frm Is Nothing OrElse Frm.IsDisposed Then Return ""
            Dim Rtn As DialogResult = Frm.ShowDialog()
            ' The result is already captured in Rtn, so the dialog can be released before it is
            ' examined.
            Frm.Dispose()
            ' Yes saves as formal, No saves as pending, and any other result (cancel or close)
            ' aborts with "".
            Select Case Rtn
                Case DialogResult.Yes
                    DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd
                Case DialogResult.No
                    DJ_Type = Mdl_全局变量.YwDj_Type.Jh_ydd
                Case Else
                    Return ""
            End Select
        Else
            DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd
        End If

        '1.1,检查是否有重复的商品,并检查是否有重复的名称
        Dim SP As New Class_SP
        If SP.check_dgv_bkid_exist(Me.DGV, True) = False Then Return ""

        '1.2、检查数量是否充足
        If (DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd) And (Cur_Dj_Type <> Mdl_全局变量.YwDj_Type.jh_cjtzd) Then
            ' These form-level arrays are resized to one slot per grid row. With zero rows,
            ' ReDim(-1) gives empty arrays.
            ReDim Check_Kcsl_Bkid(Me.DGV.Rows.Count - 1)
            ReDim Check_Kcsl_SL(Me.DGV.Rows.Count - 1)
            For i = 0 To DGV.Rows.Count - 1
                Check_Kcsl_Bkid(i) = CLng(Me.DGV.Rows(i).Cells("bkid").Value)
                Check_Kcsl_SL(i) = CDec(Me.DGV.Rows(i).Cells("数量").Value)

                ' For a return the quantity is negated so that the check sees stock leaving:
                ' returning 5 units checks -5.
                If Me.TH_Flag = True Then
                    Check_Kcsl_SL(i) *= -1
                End If
            Next

            Dim Kc_Class As New Class_SP
            ' The check runs against the warehouse in cmbck. A False result aborts before the
            ' transaction starts.
            If Kc_Class.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, Me.cmbck.Text, True) = False Then Return ""
        End If
        '***************************


        Me.Cursor = Cursors.WaitCursor
        '2、开始处理单据
        Dim SPClass As New Class_SP
        Dim MyDataread As OleDbDataReader = Nothing
        Dim Bg_InTrans As Boolean = False

        ' Bg_InTrans records that a rollback is still owed. It stays True until commit, so the
        ' Finally block rolls back after Get_Err or an exception.
        CNmain.BeginTransaction()
        Bg_InTrans = True

        Try
            '生成本单据编号
            If Sou_djbh <> "" Then
                ' When editing an existing source document, a formal save takes a fresh number. A
                ' pending save deletes the old document inside this transaction and reuses its
                ' number.
                Me.Txtdjbh.Text = Sou_djbh
                If DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd Then
                    Me.Txtdjbh.Text = GetORSet_New_Djbh(DJ_Type, True, True)
                Else
                    '删除已有单据
                    If Del_YWDJ(Sou_Dj_Type, {Me.Txtdjbh.Text}, False, "", False) = False Then
                        GoTo Get_Err
                    End If
                End If
            Else
                Me.Txtdjbh.Text = GetORSet_New_Djbh(DJ_Type, True, True)
            End If

            If (DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd) Then
                ' Only formal documents consume a new supplier serial and a daily serial for
                ' DTPrq's date. Pending documents store 0 formatted with OC_format_Lsh.
                Me.Txtgyslsh.Text = GYS.SetAndRet_New_GysLsh(Me.Uc_Gys1.GetBh)
                Me.txtdrlsh.Text = GYS.Get_New_jhdrLsh(Me.DTPrq.Value)
            Else
                Me.Txtgyslsh.Text = (0).ToString(OC_format_Lsh)
                Me.txtdrlsh.Text = (0).ToString(OC_format_Lsh)
            End If

            '2、单据操作
            If Me.Txtdjbh.Text = "" Then GoTo Get_Err

            '2.1、保存进货订单-主表
            Dim djzb As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Jhd_ZB
            djzb = New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Jhd_ZB
            With djzb
                .djbh = Me.Txtdjbh.Text
                .ck = Me.cmbck.Text
                .djbz = Me.cmbdjbz.Text
                .pc = Me.txtpc.Text
                .Lhdh = Me.txtlhdh.Text
                .jhfs = Me.cmbjhfs.Text
                ' The serial text was produced by ToString(OC_format_Lsh) above, so it parses back
                ' to the integer.
                .drlsh = CInt(Me.txtdrlsh.Text)
                .Jsr = Me.cmbjsr.Text
                ' The stored time is the chosen date plus the current clock time. It is written
                ' back to the picker so the form shows exactly what was stored.
                .rq = CDate(Me.DTPrq.Value.ToString(OC_format_Date) & " " & Now.ToString(OC_format_Time))
                Me.DTPrq.Value = .rq
                ' The payment due date is pushed to the last second of its day.
                .fkqx_date = CDate(Me.dtpfkqx.Value.ToString(OC_format_Date) & " 23:59:59")
                Me.dtpfkqx.Value = .fkqx_date
                .gh = Mdl_全局变量.OC_Curr_Gh
                .gysbh = Me.Uc_Gys1.GetBh
                .gyslsh = CInt(Me.Txtgyslsh.Text)

                .hjmy = 0
                ' Non-numeric total fields are stored as 0 rather than raising a conversion error.
                If IsNumeric(Me.txthjmy.Text) Then .hjmy = CDec(Me.txthjmy.Text)
                .hjsy = 0
                If IsNumeric(Me.txthjsy.Text) Then .hjsy = CDec(Me.txthjsy.Text)
                .hjql = 0
                If IsNumeric(Me.txtqlje.Text) Then .hjql = CDec(Me.txtqlje.Text)
                .hjsl = 0
                If IsNumeric(Me.txthjsl.Text) Then .hjsl = CDec(Me.txthjsl.Text)
                .hjyfje = 0
                If IsNumeric(Me.txtyfje.Text) Then .hjyfje = CDec(Me.txtyfje.Text)
                .hjyfzk = 0
                If IsNumeric(Me.txtyfzk.Text) Then .hjyfzk = CDec(Me.txtyfzk.Text)

                .StoreName = OC_Curr_StoreName
                .jsfs = Me.cmbjsfs.Text
                .th = IIf(Me.TH_Flag, "退货", "进货")
                .zf = IIf(Me.ZF_Flag, "作废", "有效")
                .JgType = Me.cmbJgType.Text
                .Jqbh = Mdl_全局变量.OC_Curr_jqbh
                .Dj_Type = Cur_Dj_Type
                .Prn_times = 0
                .Prn_DateTime_Str = ""
            End With

            ' For returns every header total is stored negative, for example hjsy 100 becomes
            ' -100. The payment and supplier-balance steps below then receive negative amounts.
            If Me.TH_Flag = True Then
                With djzb
                    .hjsl *= -1
                    .hjmy *= -1
                    .hjsy *= -1
                    .hjyfje *= -1
                    .hjql *= -1
                    .hjyfzk *= -1
                End With
            End If

            If JHD_ADD_ZB(djzb, DJ_Type) = False Then
                GoTo Get_Err
            End If


            '增加采购进货订单-子表
            Dim DJMX_ZB As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Jhd_MX
            For i = 0 To DGV.Rows.Count - 1
                DJMX_ZB = New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Jhd_MX
                '主表部分
                DJMX_ZB.djbh = djzb.djbh

                '子表部分
                DJMX_ZB.bkid = CLng(DGV.Rows(i).Cells("bkid").Value)
                ' A blank or non-numeric quantity, price or discount cell makes CDec throw. The
                ' Catch then reports it and the Finally block rolls back.
                DJMX_ZB.sl = CDec(DGV.Rows(i).Cells("数量").Value)
                DJMX_ZB.dj = CDec(DGV.Rows(i).Cells("单价").Value)
                DJMX_ZB.zk = CDec(DGV.Rows(i).Cells("折扣").Value)
                ' The discounted unit price is price times discount factor, for example dj 20 and
                ' zk 0.8 give zkdj 16. It feeds the cost price and the stock movement.
                DJMX_ZB.zkdj = DJMX_ZB.dj * DJMX_ZB.zk
                DJMX_ZB.jhmy = CDec(DGV.Rows(i).Cells("码洋").Value)
                DJMX_ZB.jhsy = CDec(DGV.Rows(i).Cells("实洋").Value)
                ' A cell whose Value is Nothing raises an exception here, which ends in the Catch
                ' and a rollback.
                DJMX_ZB.bz = DGV.Rows(i).Cells("备注").Value.ToString
                DJMX_ZB.thrq = DGV.Rows(i).Cells("退货日期").Value.ToString

                ' Only quantity and amounts are negated. dj, zk and zkdj stay positive on return
                ' rows.
                If Me.TH_Flag = True Then
                    DJMX_ZB.sl *= -1
                    DJMX_ZB.jhmy *= -1
                    DJMX_ZB.jhsy *= -1
                End If

                ' Both the formal/pending type and the form's document type (Cur_Dj_Type) are
                ' passed.
                If JHD_ADD_MXB(DJMX_ZB, DJ_Type, djzb.Dj_Type) = False Then
                    GoTo Get_Err
                End If

                ' Pending documents stop after storing header and rows; only formal documents
                ' change stock and related data.
                If DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd Then
                    ' When Cur_Dj_Type is jh_cjtzd, cost, return date, stock and total-purchase
                    ' updates are skipped. A stock-movement row is still written, with sl and cbje
                    ' forced to 0.
                    If (Me.Cur_Dj_Type <> Mdl_全局变量.YwDj_Type.jh_cjtzd) Then
                        ''更新成本价
                        If SPClass.SP_Chg_CBJ(DJMX_ZB.bkid, DJMX_ZB.sl, DJMX_ZB.zkdj, Not (Me.TH_Flag)) = False Then GoTo Get_Err

                        ''更新退货日期
                        If SPClass.SP_Chg_Thrq(DJMX_ZB.bkid, DJMX_ZB.thrq) = False Then GoTo Get_Err

                        ''更新库存
                        If SPClass.SPKC_Add(DJMX_ZB.bkid, djzb.ck, DJMX_ZB.sl, True, False, "", False, 0) = False Then GoTo Get_Err
                        ' Last-purchase date, price and discount are only updated by purchases, so
                        ' a return leaves them unchanged.
                        If (Me.TH_Flag = False) Then
                            ''更新最后入库数量和折扣和进货售价
                            If SPClass.SP_Chg_ZhjhSjAndDj(DJMX_ZB.bkid, Me.DTPrq.Value.ToString(OC_format_DateTime), DJMX_ZB.zkdj, DJMX_ZB.zk) = False Then GoTo Get_Err
                        End If


                        '更新总进货数量
                        If SPClass.SP_Chg_TotalJhSL(DJMX_ZB.bkid, DJMX_ZB.sl) = False Then GoTo Get_Err
                    End If

                    '增加库存动态表
                    With SPClass.Kcdtb
                        ' Kcdtb is a single object on SPClass that is refilled for every row
                        ' before kcdtb_add. Each field must be set on every pass, or the previous
                        ' row's value would carry over.
                        .djbh = djzb.djbh
                        .dwbh = djzb.gysbh
                        .dwmc = Me.Uc_Gys1.Getmc
                        ' Round-tripping through OC_format_DateTime drops any precision that the
                        ' format does not show.
                        .rq = CDate(djzb.rq.ToString(OC_format_DateTime))
                        .ywlx = Cur_Dj_Type
                        .ck = djzb.ck
                        .Bkid = DJMX_ZB.bkid
                        .sl = CDec(IIf(Me.Cur_Dj_Type <> Mdl_全局变量.YwDj_Type.jh_cjtzd, DJMX_ZB.sl, 0))
                        .Dj = DJMX_ZB.dj
                        .Zk = DJMX_ZB.zk
                        .Zhdj = DJMX_ZB.zkdj
                        .je = DJMX_ZB.jhsy
                        .cbdj = DJMX_ZB.zkdj
                        .cbje = CDec(IIf(Me.Cur_Dj_Type <> Mdl_全局变量.YwDj_Type.jh_cjtzd, DJMX_ZB.jhsy, 0))
                        .gh = djzb.gh
                        .Ywy = ""
                        .Tcje = 0
                        .StoreName = Me.txtStoreName.Text
                        .Jqbh = Mdl_全局变量.OC_Curr_jqbh
                    End With

                    '插入进货订单-动态表
                    If SPClass.kcdtb_add(SPClass.Kcdtb) = False Then GoTo Get_Err

                    '更新供应商
                    If SPClass.Sp_Update_Gys(SPClass.Kcdtb.Bkid, SPClass.Kcdtb.dwmc) = False Then GoTo Get_Err
                End If
            Next

            '/////保存附件
            If ywdj_pic.ywdj_save(YwDj_Type.Jh_zsd, Me.Txtdjbh.Text, UC_ywdj_pic_list1) = False Then GoTo Get_Err

            '把本单据登记入账
            If DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd Then
                '更新进货单价本
                If (Cur_Dj_Type <> Mdl_全局变量.YwDj_Type.jh_cjtzd) Then
                    '进货单账登记本
                    If jhdj_Add() = False Then GoTo Get_Err
                End If

                Dim sjfkd_bh As String = ""
                Dim FKd_zb As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Fkd_ZB
                Dim FKD_mx As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Fkd_mx
                FKd_zb = New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Fkd_ZB

                FKd_zb.djbh = ""

                ' The remark gets a prefix only when something was paid or a qlje amount was
                ' entered.
                FKd_zb.Bz = CStr(IIf(djzb.hjyfje <> 0 Or djzb.hjql <> 0, "单据保存时付款_", "") & djzb.djbz)

                FKd_zb.DjType = Cur_Dj_Type
                FKd_zb.DjType_djbh = djzb.djbh

                FKd_zb.DwType = YwDj_DwType.Gys
                FKd_zb.DwType_Dwbh = djzb.gysbh

                ' Because the totals were negated for returns, a return produces a payment record
                ' with negative amounts.
                FKd_zb.DjJe = djzb.hjsy    '单据金额是单据应付金额
                FKd_zb.Fkje = djzb.hjyfje
                FKd_zb.Qlje = djzb.hjql
                FKd_zb.Dec_YFkje = 0
                FKd_zb.StoreName = djzb.StoreName
                FKd_zb.Jsr = djzb.Jsr

                FKd_zb.Gh = djzb.gh
                FKd_zb.Jsfs = djzb.jsfs
                FKd_zb.Rq = djzb.rq

                FKd_zb.Jqbh = Mdl_全局变量.OC_Curr_jqbh
                FKd_zb.ZF_state = YwDj_Zt.YXDJ
                FKd_zb.cz_bz = ""
                FKD_mx.djbh = ""
                FKD_mx.Xh = 1
                FKD_mx.Rq = FKd_zb.Rq
                FKD_mx.Fkqx = ""
                FKD_mx.Zje = FKd_zb.DjJe
                FKD_mx.Sou_Qkje = FKd_zb.DjJe
                FKD_mx.BcFkje = FKd_zb.Fkje
                FKD_mx.BcQlje = FKd_zb.Qlje
                ' The remaining owed amount is total minus paid minus qlje, for example 500 - 300
                ' - 20 = 180.
                FKD_mx.New_Qkje = FKD_mx.Zje - FKD_mx.BcFkje - FKD_mx.BcQlje
                FKD_mx.Ywlx = FKd_zb.DjType
                FKD_mx.Ywlx_djbh = FKd_zb.DjType_djbh

                ' Fkd_Add returns the new payment document number. An empty result is treated as
                ' failure.
                sjfkd_bh = Fkd_Add(FKd_zb, {FKD_mx})
                If sjfkd_bh = "" Then GoTo Get_Err

                '更新供应商金额
                If GYS.Gys_Je_Chg(Me.Uc_Gys1.GetBh(), djzb.hjsy, djzb.hjyfje, 0, djzb.hjql) = False Then GoTo Get_Err
            End If

            ' A plain save adds a history entry. A review re-points the pending document's history
            ' to the new formal number.
            If Djsh_Flag = False Then
                If Dj_Operation_History_Add(DJ_Type, Me.Txtdjbh.Text, "保存单据", "") = False Then GoTo Get_Err
            Else
                If Dj_Operation_History_Chg(Mdl_全局变量.YwDj_Type.Jh_ydd, Sou_djbh, Mdl_全局变量.YwDj_Type.Jh_zsd, Me.Txtdjbh.Text) = False Then GoTo Get_Err
            End If

            '提交
            CNmain.Commit()

            '对于小程序数据，进货单据操作完了以后，立即删除
            If wxxcx_in_djbh <> "" Then Wxxcx.MDL_wxxcx.deldj(wxxcx_in_djbh)

            ' This is cleared only after Commit, so the Finally block does not roll back a
            ' committed transaction.
            Bg_InTrans = False

            '3、提交以后才到的子程序
            Me.Cursor = Cursors.Default

            '4、增加系统记录  
            '5、单据保存成功提示
            If Djsh_Flag = False Then
                '只有待审核单审核时，才删除待审核单据
                If Sou_djbh <> "" And Sou_Dj_Type = Mdl_全局变量.YwDj_Type.Jh_ydd And DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd Then
                    ' A setting of 0 asks before deleting the pending source. Any other value
                    ' deletes it automatically.
                    If LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd = 0 Then
                        If MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & djzb.djbh & vbCrLf & vbCrLf & "是否要删除这张待审核单？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            '删除原待审核单据
                            Call Del_YWDJ(Sou_Dj_Type, {Sou_djbh}, True, "", False)
                            Call Sysrec_Add(Now, OC_Curr_Gh, "采购进货-单据保存-正式单据-单号:" & Me.Txtdjbh.Text & ",供应商:" & Me.Uc_Gys1.Getmc & ",删除原待审核单据:" & Sou_djbh)
                        End If
                    Else
                        Call Sysrec_Add(Now, OC_Curr_Gh, "采购进货-单据保存-" & IIf(DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd, "正式单", "待审核") & "-单号:" & Me.Txtdjbh.Text & ",供应商:" & Me.Uc_Gys1.Getmc & ",删除原待审核单据:" & Sou_djbh)
                        '删除原待审核单据
                        Call Del_YWDJ(Sou_Dj_Type, {Sou_djbh}, True, "", False)
                        MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & djzb.djbh & vbCrLf & vbCrLf & "原待审核单据【" & Sou_djbh & "】已自动删除")
                    End If
                Else
                    Call Sysrec_Add(Now, OC_Curr_Gh, "采购进货-单据保存-" & IIf(DJ_Type = Mdl_全局变量.YwDj_Type.Jh_zsd, "正式单", "待审核") & "-单号:" & djzb.djbh & ",供应商:" & Me.Uc_Gys1.Getmc)
                    MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & djzb.djbh)
                End If

                '本语句必须放在单据保存成功消息的下面显示
                If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Sou_djbh now holds the saved number, so a later Save_dj on this form takes
                    ' the source-document branch.
                    Sou_djbh = Me.Txtdjbh.Text
                    Prn_Dj(DJ_Type, "", False, "")
                End If
            Else
                '单据审核为正式单
                Call Sysrec_Add(Now, OC_Curr_Gh, "采购进货-单据审核为正式单-单号:" & djzb.djbh & ",供应商:" & Me.Uc_Gys1.Getmc & ",删除原待审核单据:" & Sou_djbh)

                '删除原待审核单据
                Call Del_YWDJ(Sou_Dj_Type, {Sou_djbh}, True, "", False)
            End If

            ' Exit Function skips the Get_Err label. The Finally block still runs but finds
            ' Bg_InTrans False.
            Save_dj = djzb.djbh
            Exit Function

' Reached only by GoTo from a failed step. The transaction is still open and is rolled back in
' Finally.
Get_Err:
            Save_dj = ""
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The exception text is shown to the user, and the Finally block then rolls back.
            MsgBox("单据保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Save_dj = ""
        Finally
            Me.Cursor = Cursors.Default
            If Bg_InTrans = True Then
                CNmain.Rollback()
            End If

            If Not IsNothing(MyDataread) Then MyDataread.Close()
        End Try
    End Function
End Class
