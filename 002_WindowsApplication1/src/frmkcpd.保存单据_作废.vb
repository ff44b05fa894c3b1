' Saves the grid of a 盘点单 document to the database, and later voids it or reverses the void, each
' inside a transaction on CNmain. Save_dj validates the form, picks Pd_zsd or Pd_ydd, and writes
' one 盘点单 row per grid line through PDD_ADD. For Pd_zsd it also passes each counted quantity to
' SPKC_Chg and writes a stock-ledger row carrying the gain/loss quantity. Dj_ZF subtracts each
' stored gain/loss from stock, deletes the ledger rows and marks the rows void; Dj_CXZF adds the
' gain/loss back, rebuilds the ledger rows and marks them valid again. Check_kc fills the shared
' Check_Kcsl_Bkid and Check_Kcsl_SL arrays with signed gain/loss quantities and hands them to
' SPKC_Check_FKC.
Option Compare Text
Imports System
Imports System.Text
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.DateAndTime
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDJBH


Partial Public Class frmkcpd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the saved document number, or "" when validation, the user or any write step stops
    ''' the save. Chg_Kcsl_Flag = True means this method begins, commits and rolls back no
    ''' transaction itself, and it also skips SP_Pdflag_ADD.
    ''' </summary>
    Private Function Save_dj(ByVal Chg_Kcsl_Flag As Boolean, ByVal Djsh_Flag As Boolean) As String

        If Me.cmbck.Text = "" Then
            MsgBox("您还没有选择仓库，不能保存！")
            Return ""
        End If

        If Me.DGV.Rows.Count = 0 Then
            MsgBox("您还没有录入，不能保存！")
            Return ""
        End If

        ' Both checks are external; the save stops before any write if either returns False.
        If END_QCJZ(False) = False Then Return ""

        If Check_JZ_Date(Me.DTPrq.Value) = False Then Return ""

        Dim Save_DJ_Type As String
        Save_DJ_Type = ""
        ' The user chooses the type only when both flags are False; every other combination forces
        ' Pd_zsd.
        If Chg_Kcsl_Flag = False And Djsh_Flag = False Then
            Dim frm As Frmdjsavetype_select
            frm = New Frmdjsavetype_select(YwDj_Type.Pd_zsd)
            If frm Is Nothing OrElse frm.IsDisposed Then
                Return ""
            End If
            Dim flag As Integer

            flag = frm.ShowDialog()
            frm.Dispose()

            ' Yes saves as Pd_zsd and No as Pd_ydd; any other result, such as closing the dialog,
            ' cancels before a transaction is opened.
            Select Case flag
                Case Windows.Forms.DialogResult.Yes
                    Save_DJ_Type = YwDj_Type.Pd_zsd
                Case Windows.Forms.DialogResult.No
                    Save_DJ_Type = YwDj_Type.Pd_ydd
                Case Else
                    Return ""
            End Select
        Else
            Save_DJ_Type = YwDj_Type.Pd_zsd
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim cSP As New Class_SP
        Dim cDr As OleDbDataReader = Nothing
        Dim Committed As Boolean = False

        If Chg_Kcsl_Flag = False Then
            CNmain.BeginTransaction()
        End If
        Try

            ' When the form was loaded from a source document, a Pd_zsd save always draws a fresh
            ' number. A Pd_ydd save deletes the old document first, inside the transaction, and
            ' reuses its number, which was copied into Txtdjbh on the line before.
            If Sou_djbh <> "" Then
                Me.Txtdjbh.Text = Sou_djbh
                If Save_DJ_Type = YwDj_Type.Pd_zsd Then
                    Me.Txtdjbh.Text = GetORSet_New_Djbh(Save_DJ_Type, True, True)
                Else
                    If Del_YWDJ(Sou_Dj_Type, New String() {Me.Txtdjbh.Text}, False, "", False) = False Then GoTo Err_path
                End If
            Else
                Me.Txtdjbh.Text = GetORSet_New_Djbh(Save_DJ_Type, True, True)
            End If

            If Me.Txtdjbh.Text = "" Then
                GoTo Err_path
            End If
            Dim rq As Date
            ' Keeps the date chosen in the picker and takes the time of day from the clock, so
            ' saves made on the same day still differ by time.
            rq = CDate(Me.DTPrq.Value.ToString(OC_format_Date) & " " & Now.ToString(OC_format_Time))

            Dim iRow As Integer
            Dim DJ As MyDJ.Mdl_金额_收款单_付款单._DJStruct_PDD
            For iRow = 0 To Me.DGV.Rows.Count - 1
                With DJ
                    .djbh = Me.Txtdjbh.Text
                    .Djzt = YwDj_Zt.YXDJ
                    .Rq = rq
                    .Ck = cmbck.Text
                    .PD_MODE = PD_MODE
                    .Gh = OC_Curr_Gh
                    .StoreName = OC_Curr_StoreName

                    ' The header totals come from the summary labels and are copied onto every
                    ' row. CDec throws on a non-numeric label, and the Catch then rolls the save
                    ' back.
                    .Hjsl = CDec(Me.LBhjsl.Text)
                    .Hjmy = CDec(Me.lbhjmy.Text)
                    .Hjsy = CDec(Me.LBhjsy.Text)

                    .HjPdqsl = CDec(Me.LBpdqhjsl.Text)
                    .HjPdqmy = CDec(Me.lbpdqhjmy.Text)
                    .HjPdqsy = CDec(Me.LBpdqhjsy.Text)

                    .HjYksl = CDec(Me.LBykhjsl.Text)
                    .HjYkmy = CDec(Me.lbykhjmy.Text)
                    .HjYksy = CDec(Me.Lbykhjsy.Text)

                    .DjBz = Me.cmbdjbz.Text
                    .Jqbh = OC_Curr_jqbh

                    .Bkid = DGV.Rows(iRow).Cells("bkid").Value
                    .Cbdj = DGV.Rows(iRow).Cells("成本单价").Value
                    .sl = DGV.Rows(iRow).Cells("盘点数量").Value
                    .pdmy = DGV.Rows(iRow).Cells("盘点码洋").Value
                    .pdsy = DGV.Rows(iRow).Cells("盘点实洋").Value

                    .Pdqsl = DGV.Rows(iRow).Cells("盘点前数量").Value
                    .Pdqmy = DGV.Rows(iRow).Cells("盘点前码洋").Value
                    .Pdqsy = DGV.Rows(iRow).Cells("盘点前实洋").Value

                    .Yksl = DGV.Rows(iRow).Cells("盈亏数量").Value
                    .Ykmy = DGV.Rows(iRow).Cells("盈亏码洋").Value
                    .Yksy = DGV.Rows(iRow).Cells("盈亏实洋").Value
                    .bz = DGV.Rows(iRow).Cells("备注").Value.ToString
                End With

                ' PDD_ADD runs once per grid row, so a document with N rows produces N 盘点单 rows
                ' that share one number.
                If MyDJ.Mdl_金额_收款单_付款单.PDD_ADD(DJ, Save_DJ_Type) = False Then GoTo Err_path
                If Save_DJ_Type = YwDj_Type.Pd_zsd Then
                    ' Stock receives the counted quantity, while the ledger row below records only
                    ' the difference (Yksl). For example, with 10 units before the count and 7
                    ' counted, the ledger gets -3.
                    If cSP.SPKC_Chg(DGV.Rows(iRow).Cells("bkid").Value, Me.cmbck.Text, DGV.Rows(iRow).Cells("盘点数量").Value) = False Then GoTo Err_path
                    With cSP.Kcdtb
                        .djbh = DJ.djbh
                        .dwbh = ""
                        .dwmc = ""
                        .rq = DJ.Rq.ToString(OC_format_DateTime)  '考虑打印需要
                        .ywlx = YwDj_Type.Pd_zsd
                        .ck = DJ.Ck
                        .Bkid = DJ.Bkid
                        .sl = DJ.Yksl
                        .Dj = DJ.Cbdj
                        ' Discount 1 and Zhdj = Cbdj make the ledger price equal the cost price;
                        ' je and cbje both take the gain/loss amount Yksy.
                        .Zk = 1
                        .Zhdj = DJ.Cbdj
                        .je = DJ.Yksy

                        .cbdj = DJ.Cbdj
                        .cbje = DJ.Yksy
                        .gh = DJ.Gh

                        .Ywy = ""
                        .Tcje = 0
                        .StoreName = DJ.StoreName
                        .Jqbh = DJ.Jqbh
                    End With
                    If cSP.kcdtb_add(cSP.Kcdtb) = False Then
                        GoTo Err_path
                    End If
                End If
                If Chg_Kcsl_Flag = False Then
                    If Not MyDJ.Mdl_金额_收款单_付款单.SP_Pdflag_ADD(DGV.Rows(iRow).Cells("bkid").Value, Me.cmbck.Text) Then
                        GoTo Err_path
                    End If
                End If
            Next

            ' A normal save adds a "保存单据" history entry. When Djsh_Flag is True, the history of
            ' the pending source document is moved to the new number instead, and that source
            ' document is deleted after commit.
            If Djsh_Flag = False Then
                If Dj_Operation_History_Add(Save_DJ_Type, Me.Txtdjbh.Text, "保存单据", "") = False Then
                    GoTo Err_path
                End If
            Else
                If Dj_Operation_History_Chg(YwDj_Type.Pd_ydd, Sou_djbh, YwDj_Type.Pd_zsd, Me.Txtdjbh.Text) = False Then
                    GoTo Err_path
                End If
            End If

            '提交处理
            If Chg_Kcsl_Flag = False Then
                CNmain.Commit()
                ' Committed tells the Catch block that the data is already stored, so a later
                ' failure, such as during printing or deletion, must not trigger a rollback.
                Committed = True
            End If
            ' Runs after commit and outside the transaction, so a failure here cannot undo the
            ' saved document.
            If wxxcx_in_djbh <> "" Then
                Wxxcx.MDL_wxxcx.deldj(wxxcx_in_djbh)
            End If
            Me.Cursor = Cursors.Default
            '打印单据

            If Chg_Kcsl_Flag = False And Djsh_Flag = False Then
                If Sou_djbh <> "" And Sou_Dj_Type = YwDj_Type.Pd_ydd And Save_DJ_Type = YwDj_Type.Pd_zsd Then
                    ' A setting of 0 asks before deleting the pending source document; any other
                    ' value deletes it without asking.
                    If Mdl_全局变量.LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd = 0 Then
                        If MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text & _
                                  vbCrLf & vbCrLf & "是否要删除这张待审核单？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Call Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
                        End If
                    Else
                        Call Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
                        MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text & _
                                  vbCrLf & vbCrLf & "原待审核单据【" & Sou_djbh & "】已自动删除", MsgBoxStyle.OkOnly)
                    End If
                Else
                    MsgBox("保存操作完成！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text, MsgBoxStyle.OkOnly)
                End If

                If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Sou_djbh = Txtdjbh.Text
                    Prn_Dj(Save_DJ_Type, "", False, "")
                End If
            End If
            If Djsh_Flag = True Then
                Call Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
            End If
            Return Txtdjbh.Text
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' An error after commit still returns the number, because the document exists; only
            ' errors before commit roll back and return "".
            If Committed Then
                MsgBox("单据编号:" & Txtdjbh.Text & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
                Return Txtdjbh.Text
            End If
            If Chg_Kcsl_Flag = False Then
                CNmain.Rollback()
            End If
            MsgBox("单据保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(cDr) Then
                cDr.Close()
            End If
        End Try
' Reached by GoTo whenever a step returns False. It rolls back only when this method opened the
' transaction.
Err_path:
        '回滚处理

        If Chg_Kcsl_Flag = False Then
            CNmain.Rollback()
        End If
        If Not IsNothing(cDr) Then
            cDr.Close()
        End If
        Me.Cursor = Cursors.Default

        Return ""
    End Function

    ''' <summary>
    ''' Reverses the stock effect of a saved Pd_zsd document and flags it void, all in one
    ''' transaction. It returns False on cancel, on an already-void row, or on any failure.
    ''' </summary>
    Public Function Dj_ZF(ByVal djbh As String) As Boolean
        If MsgBox("您确认要对单据:" & djbh & " 进行作废吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

        Dim cDr As OleDbDataReader = Nothing

        Dim cSP As New Class_SP

        Me.Cursor = Cursors.WaitCursor

        CNmain.BeginTransaction()
        Try
            SqlStr = New StringBuilder
            ' Reads the rows into a DataTable and closes the reader before any update, so the
            ' later commands run on a connection with no open reader.
            SqlStr.Append("select bkid,仓库,盈亏数量,作废 from [盘点单] ")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")

            CNmain.RunSql(SqlStr.ToString, cDr)

            Dim dt As New DataTable
            dt.Load(cDr)
            cDr.Close()

            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                ' Checked per row. If a void row is found after earlier rows have already changed
                ' stock, the rollback undoes those changes.
                If dt.Rows(i)("作废") = YwDj_Zt.ZFDJ Then
                    Me.Cursor = Cursors.Default
                    CNmain.Rollback()
                    MsgBox("单据已经是作废状态，不能再次作废！")
                    Return False
                End If

                ' Applies the negated gain/loss. A row with 盈亏数量 -2 adds 2 units back, and a row
                ' with +3 removes 3.
                If cSP.SPKC_Add(dt.Rows(i)("bkid"), dt.Rows(i)("仓库"), -OC_DbFiledVal_Ret_DecimalVal(dt.Rows(i)("盈亏数量")), False, False, "", False, 0) = False Then
                    GoTo Err_path
                End If
            Next

            ' Removes the ledger rows that Save_dj wrote for this number. If the number matches no
            ' rows, the loop does nothing and the update and history entry still run.
            If cSP.kcdtb_del(djbh, YwDj_Type.Pd_zsd) = False Then
                GoTo Err_path
            End If

            SqlStr = New StringBuilder
            SqlStr.Append("update [盘点单] set [作废]='").Append(YwDj_Zt.ZFDJ).Append("'")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString)

            If Dj_Operation_History_Add(YwDj_Type.Pd_zsd, djbh, "单据作废", "") = False Then
                GoTo Err_path
            End If
            CNmain.Commit()
            MsgBox("作废操作成功！")
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("单据作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(cDr) Then
                cDr.Close()
            End If
        End Try
Err_path:
        CNmain.Rollback()
        If Not IsNothing(cDr) Then
            cDr.Close()
        End If
        Me.Cursor = Cursors.Default
        Return False
    End Function

    ''' <summary>
    ''' Mirrors Dj_ZF in reverse: it re-applies each stored gain/loss to stock, recreates the ledger
    ''' rows that Dj_ZF deleted, and sets the rows valid.
    ''' </summary>
    Public Function Dj_CXZF(ByVal djbh As String) As Boolean
        If MsgBox("您确认要对单据:" & djbh & " 进行撤消作废吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

        Dim cDr As OleDbDataReader = Nothing

        Dim cSP As New Class_SP

        Me.Cursor = Cursors.WaitCursor

        CNmain.BeginTransaction()
        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select bkid,仓库,盈亏数量,作废,日期, 成本单价, 盈亏数量,盈亏实洋,工号 from [盘点单] ")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")

            CNmain.RunSql(SqlStr.ToString, cDr)

            Dim dt As New DataTable
            dt.Load(cDr)
            cDr.Close()

            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                ' A valid row anywhere in the document aborts the whole operation and rolls back
                ' any stock changes already made for earlier rows.
                If dt.Rows(i)("作废") = YwDj_Zt.YXDJ Then
                    Me.Cursor = Cursors.Default
                    CNmain.Rollback()
                    MsgBox("单据已经是有效状态，不能再次撤消作废！")
                    Return False
                End If

                ' The positive gain/loss is added again, restoring the effect the original save
                ' had on stock.
                If cSP.SPKC_Add(dt.Rows(i)("bkid"), dt.Rows(i)("仓库"), OC_DbFiledVal_Ret_DecimalVal(dt.Rows(i)("盈亏数量")), False, False, "", False, 0) = False Then
                    GoTo Err_path
                End If
                With cSP.Kcdtb
                    .djbh = djbh
                    .dwbh = ""
                    .dwmc = ""
                    ' Date, cost price, amount and 工号 are rebuilt from the stored row. StoreName
                    ' and Jqbh come from the current form and machine instead.
                    .rq = dt.Rows(i)("日期")
                    .ywlx = YwDj_Type.Pd_zsd
                    .ck = dt.Rows(i)("仓库").ToString
                    .Bkid = dt.Rows(i)("bkid")
                    .sl = OC_DbFiledVal_Ret_DecimalVal(dt.Rows(i)("盈亏数量"))
                    .Dj = OC_DbFiledVal_Ret_DecimalVal(dt.Rows(i)("成本单价"))
                    .Zk = 1
                    .Zhdj = .Dj
                    .je = OC_DbFiledVal_Ret_DecimalVal(dt.Rows(i)("盈亏实洋"))
                    .cbdj = OC_DbFiledVal_Ret_DecimalVal(dt.Rows(i)("成本单价"))
                    .cbje = OC_DbFiledVal_Ret_DecimalVal(dt.Rows(i)("盈亏实洋"))
                    .gh = dt.Rows(i)("工号")

                    .Ywy = ""
                    .Tcje = 0

                    .StoreName = txtStoreName.Text
                    .Jqbh = OC_Curr_jqbh
                End With
                If cSP.kcdtb_add(cSP.Kcdtb) = False Then
                    GoTo Err_path
                End If
            Next

            SqlStr = New StringBuilder
            SqlStr.Append("update [盘点单] set [作废]='").Append(YwDj_Zt.YXDJ).Append("'")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString)

            If Dj_Operation_History_Add(YwDj_Type.Pd_zsd, djbh, "撤消作废", "") = False Then
                GoTo Err_path
            End If
            CNmain.Commit()
            MsgBox("撤消作废操作成功！")
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("单据撤消作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(cDr) Then
                cDr.Close()
            End If
        End Try
Err_path:
        CNmain.Rollback()
        If Not IsNothing(cDr) Then
            cDr.Close()
        End If
        Me.Cursor = Cursors.Default
        Return False
    End Function
    ''' <summary>
    ''' Returns True when SPKC_Check_FKC accepts the quantities, and False when the document is
    ''' missing, the check fails or an exception occurs; the caller decides what to do with the
    ''' result.
    ''' </summary>
    Private Function Check_kc(ByVal djbh As String, ByVal Work_Type As String) As Boolean
        Dim ck As String = ""
        Dim i As Integer = 0
        Dim cDr As OleDbDataReader = Nothing
        Dim k As Integer
        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select bkid,仓库,盈亏数量,作废  from [盘点单] ")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")

            CNmain.RunSql(SqlStr.ToString, cDr)

            ' A document number with no rows is reported and treated as a failed check.
            If cDr.HasRows = False Then
                MsgBox("单据不存在！")
                Return False
            End If

            ' Resetting to one element clears entries left from an earlier call. Each row then
            ' grows both arrays by one, so three rows fill indices 0 to 2.
            ReDim Check_Kcsl_Bkid(0)
            ReDim Check_Kcsl_SL(0)
            i = 0
            Do While cDr.Read
                ' ck ends up holding the warehouse of the last row; Save_dj writes the same
                ' warehouse onto every row of a document.
                ck = cDr("仓库")
                ReDim Preserve Check_Kcsl_Bkid(i)
                ReDim Preserve Check_Kcsl_SL(i)
                Check_Kcsl_Bkid(i) = cDr("bkid")
                Check_Kcsl_SL(i) = cDr("盈亏数量")
                i = i + 1
            Loop

            ' For a void the signs flip, because voiding undoes the gain/loss. A stored +5 is
            ' checked as -5, so stock must still hold those 5 units.
            If Work_Type = "作废" Then
                For k = 0 To i - 1
                    Check_Kcsl_SL(k) = Check_Kcsl_SL(k) * (-1)
                Next
            End If

            Dim cSP As New Class_SP
            If cSP.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, ck, True) = False Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox("单据检测负库存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(cDr) Then
                cDr.Close()
            End If
        End Try
    End Function

End Class
