' Shows one product's sales and purchase movements for a date range and an optional warehouse,
' with totals and the current stock quantity. Find_sp drives everything: it resolves the product's
' bkid from the barcode and/or name, asking the user to pick when several match. It then loads the
' movement rows from 库存动态表, normalises their signs and sums, and hands the table to CLass_Dgv for
' display. The bkid field is shared with btnCreat_jhd_Click, so that button only works after a
' successful search. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OEM_NORLEREL
Public Class frmreport_spjxmx
    ''' <summary>
    ''' Reused across searches; it keeps the last bound table, so header-click sorting and totals
    ''' act on the latest result.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    ''' <summary>
    ''' Product id chosen by the last Find_sp. It is reset to 0 at the start of each search, on
    ''' cancel and on error, and 0 means no product.
    ''' </summary>
    Dim bkid As Long = 0
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' If the permission check fails, the constructor closes the form and skips the remaining
        ' setup.
        If OC_Check_Ygqx("报表_商品库存汇总表\明细表", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default date range comes from shared report helpers.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        Fill_Ck(cmbck, YwDj_Type.Bs_zsd, True, True, True)
    End Sub
    Private Sub BtnPrn_Click(sender As Object, e As System.EventArgs) Handles BtnPrn.Click
        ' The printout header repeats the barcode and both dates as shown on screen.
        Dim Prn As frmprndgv = New frmprndgv(DGV, Me.Get_Tab_Dgv_Name, "商品进销明细", "条码:" & txttxm.Text & vbCrLf & "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If Prn Is Nothing OrElse Prn.IsDisposed Then
            Exit Sub
        End If
        Prn.ShowDialog()
        Prn.Dispose()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    Public Sub Find_sp()
        ' Any search is abandoned when this imported check returns False.
        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then
            Exit Sub
        End If
        '在这个过程中定位单个商品
        '1在bookinfo中定位个商品，取出bkid;

        Dim reader As OleDbDataReader = Nothing
        Dim yunsql As String = ""
        Dim court As String = ""
        Dim spxx As New Class_SP
        bkid = 0
        Dim txm As String = ""
        Dim spmc As String = ""


        ' At least one of barcode or name is required, because the WHERE clause below would
        ' otherwise be empty.
        If txttxm.Text = "" And txtspmc.Text = "" Then
            MessageBox.Show("请先录入条形码或品名！")
            Exit Sub
        End If

        If bkid = 0 Then
            Try
                If IsNothing(reader) = False Then reader.Close()
                yunsql = "select bkid,条形码,品名 from bookinfo where "
                court = ""
                ' Both filled gives an exact barcode match AND a name substring match. A barcode
                ' alone matches exactly, and a name alone matches as a substring. Single quotes
                ' are doubled to keep the literals intact.
                If txttxm.Text <> "" And txtspmc.Text <> "" Then
                    court = court & " 条形码 = '" & txttxm.Text.Replace("'", "''") & "' and 品名 like " & "'%" & txtspmc.Text.Replace("'", "''") & "%'"
                Else
                    If txttxm.Text <> "" Then
                        court = court & " 条形码 = '" & txttxm.Text.Replace("'", "''") & "'"
                    Else
                        court = court & " 品名 like " & "'%" & txtspmc.Text.Replace("'", "''") & "%'"
                    End If
                End If
                CNmain.RunSql(yunsql & court, reader)
                If reader.HasRows = False Then
                    MessageBox.Show("录入的条码品名不能找到匹配的商品！")
                    reader.Close()
                    Exit Sub
                End If
                ' TX ends as the row count minus one. One match gives TX 0 and copies that row
                ' into the boxes; three matches give TX 2 and open the picker.
                Dim TX As Integer = -1

                Do While reader.Read
                    TX = TX + 1
                    bkid = reader("bkid")
                    txm = reader("条形码")
                    spmc = reader("品名")
                Loop
                If TX = 0 Then
                    txttxm.Text = txm
                    txtspmc.Text = spmc
                ElseIf TX > 0 Then
                    Dim frmfind As New frmDoc_Find()
                    If frmfind Is Nothing OrElse frmfind.IsDisposed Then
                        Exit Sub
                    End If
                    frmfind.Set_Window_Work_State("单选")
                    frmfind.UC_find_windows_sp1.Txttxm.Text = txttxm.Text
                    frmfind.UC_find_windows_sp1.Txtspmc.Text = txtspmc.Text
                    frmfind.WindowState = FormWindowState.Normal
                    ' The same WHERE fragment is passed so the picker lists exactly the rows that
                    ' matched here.
                    frmfind.Find_sp("outform_in_sqlstr", court)
                    Dim result As DialogResult = frmfind.ShowDialog()
                    If result = DialogResult.OK Then
                        bkid = frmfind.Select_SP_2(0)
                        If bkid = 0 Then
                            Exit Sub
                        End If

                        txttxm.Text = frmfind.Select_SP_txm2(0)
                        txtspmc.Text = frmfind.Select_SP_spmc2(0)
                    Else
                        ' On cancel, bkid is cleared so the restock button refuses to act on an
                        ' unconfirmed product.
                        frmfind.Dispose()
                        reader.Close()
                        bkid = 0
                        Exit Sub
                    End If
                    frmfind.Dispose()

                End If

            Catch ex As Exception
                ' Any lookup failure also clears bkid.
                If IsNothing(reader) = False Then reader.Close()
                bkid = 0
                MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End If

        Dim Allowt As String = "业务"
        ' These are the columns the grid helper totals, under the label column named in Allowt.
        Dim value_col() As String = {"数量", "码洋", "实洋"}
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Both 码洋 and 实洋 start as 金额. 码洋 is recomputed per row in the loop below.
            Dim cmdtext As String = "select dtb.业务,dtb.单位名称 as 客商名称,dtb.日期,dtb.数量,dtb.单价,dtb.折扣,dtb.折后单价,dtb.金额 as 码洋,dtb.金额 as 实洋,dtb.工号,dtb.门店名称,dtb.仓库 ,dtb.单据编号"
            cmdtext = cmdtext & " from 库存动态表 as dtb   "
            ' Both dates are formatted with OC_format_DateTime and embedded as literals, so the
            ' range includes both ends.
            cmdtext = cmdtext & " where dtb.bkid=" & bkid & " and dtb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' Choosing "所有仓库" drops the warehouse filter.
            If cmbck.Text <> "所有仓库" Then cmdtext = cmdtext & " and dtb.[仓库]='" & cmbck.Text.Replace("'", "''") & "'"
            '只管业务，直接将退货金额取负。

            cmdtext = cmdtext & " and dtb.业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "','" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "','" & YwDj_Type.Jh_zsd & "','" & YwDj_Type.jh_cjtzd & "')"
            ' Rows are ordered by date, then id, so the grid reads chronologically.
            cmdtext = cmdtext & " order by dtb.日期,dtb.id"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            If IsNothing(reader) = False Then reader.Close()

            CNmain.RunSql(cmdtext, reader)


            Dt = New DataTable
            ' Load consumes the reader. The Finally block still closes it.
            Dt.Load(reader)
            Dim Sum_Jh_val As Decimal = 0 '数量汇总

            Dim Sum_Lsd_Lsthd_val As Decimal = 0 '数量汇总
            Dim Sum_Pf_Jh_val As Decimal = 0 '数量汇总
            Dim Sum_Thd_val As Decimal = 0 '数量汇总
            Dim kcsl As Decimal = 0 '库存数量
            For i = 0 To Dt.Rows.Count - 1

                ' 码洋 is list price times quantity; for example, 单价 20 and 数量 3 give 60.
                Dt.Rows(i)("码洋") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("单价")) * OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("数量"))
                Select Case Dt.Rows(i)("业务").ToString
                    ' For the four sales-side types, quantity and both amounts are negated. A row
                    ' stored with 数量 -5 becomes 5 and adds 5 to the sales total, while one stored
                    ' with 2 becomes -2 and subtracts 2.
                    Case YwDj_Type.Lsd, YwDj_Type.Lsthd, YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                        Dt.Rows(i)("数量") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("数量")) * -1
                        Dt.Rows(i)("码洋") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("码洋")) * -1
                        Dt.Rows(i)("实洋") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("实洋")) * -1
                        Sum_Lsd_Lsthd_val = Sum_Lsd_Lsthd_val + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("数量"))
                    Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd

                        ' Purchase-side rows are split by sign: a positive quantity adds to the
                        ' purchase total, and a quantity of -4 adds 4 to the purchase-return
                        ' total.
                        If OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("数量")) > 0 Then
                            Sum_Jh_val = Sum_Jh_val + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("数量"))
                        Else
                            Sum_Thd_val = Sum_Thd_val + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("数量")) * -1
                        End If

                End Select
                ' After the sign handling, any row still negative is labelled with "_退货" and its
                ' quantity is shown as positive. Its amounts keep their sign, and the totals above
                ' are already taken.
                If OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("数量")) < 0 Then
                    Dt.Rows(i)("业务") &= "_退货"
                    Dt.Rows(i)("数量") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("数量")) * -1
                End If

            Next
            ' Stock is looked up with the combo text as it stands, including "所有仓库".
            kcsl = spxx.Get_SP_KCSL(bkid, cmbck.Text)

            lbhjjh.Text = Sum_Jh_val.ToString(OC_format_Num)
            lbhjjhth.Text = Sum_Thd_val.ToString(OC_format_Num)
            lbhjxs.Text = Sum_Lsd_Lsthd_val.ToString(OC_format_Num)
            lbkcsl.Text = kcsl.ToString(OC_format_Num)
            ' All the T_ settings must be assigned before OC_Dt_To_Dgv builds the grid.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Allowt '汇总标题
            CLass_Dgv.T_Sumcol_hjcols = value_col
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            ' This is the same key that Get_Tab_Dgv_Name returns, which the print and
            ' column-settings dialogs also receive.
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed, the cursor restored and the progress prompt closed whether or
            ' not the query failed.
            If IsNothing(reader) = False Then reader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        '2012－11－15停用，默认为只有打印权限
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is delegated to the helper that owns the bound table.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As System.EventArgs) Handles Btnclose.Click
        Close()
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As System.EventArgs) Handles BtnDgvSet.Click

        ' The settings menu opens at the mouse position.
        Dim menu As frmDgvMenu = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        menu.Left = MousePosition.X
        menu.Top = MousePosition.Y
        menu.ShowDialog()
        menu.Dispose()
        Check_Qx()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name
    End Function

    Private Sub btnlookdj_Click(sender As Object, e As System.EventArgs) Handles btnlookdj.Click
        Dim danjuno As String = ""
        Dim ywdjgs As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        danjuno = DGV.CurrentRow.Cells("单据编号").Value.ToString

        ywdjgs = DGV.CurrentRow.Cells("业务").Value.ToString
        ' Strips the suffix that Find_sp appended to return rows, so Look_YWDJ receives the
        ' business type as stored.
        ywdjgs = ywdjgs.Replace("_退货", "")
        Look_YWDJ(ywdjgs, danjuno, False, False)
    End Sub

    Private Sub DGV_DoubleClick(sender As Object, e As System.EventArgs) Handles DGV.DoubleClick
        ' A double-click behaves like the view-document button on the current row.
        btnlookdj_Click(DGV, e)
    End Sub

    Private Sub BtnSelect_spbh_Click(sender As Object, e As System.EventArgs) Handles BtnSelect_spbh.Click
        '帮助编号   
        Dim frmfind As New frmDoc_Find
        If frmfind Is Nothing OrElse frmfind.IsDisposed Then
            Exit Sub
        End If
        frmfind.Set_Window_Work_State("单选")
        If txttxm.Text <> "" Then
            ' The typed text is matched as a substring of bookinfo.bkid. Only the chosen barcode
            ' is written back; the name box is not.
            frmfind.Set_Window_Findsql("bookinfo.bkid like '%" & txttxm.Text.Replace("'", "''") & "%'", False)
        End If

        frmfind.WindowState = FormWindowState.Normal
        Dim result As DialogResult = frmfind.ShowDialog()
        If result = DialogResult.OK Then
            txttxm.Text = frmfind.Select_SP_txm2(0)
        End If
        frmfind.Dispose()
    End Sub


    Private Sub btnCreat_jhd_Click(sender As Object, e As System.EventArgs) Handles btnCreat_jhd.Click
        '根据查询到的商品，按一定方式采购补货
        If bkid = 0 Then
            MessageBox.Show("请进行统计!")
            Exit Sub
        End If
        ' The restock quantity is purchases minus purchase returns, parsed back from the formatted
        ' labels; for example, 10 and 3 give 7.
        Creat_New_Windows_jh_bh(New Long() {bkid}, New Decimal() {OC_DbFiledVal_Ret_DecimalVal(lbhjjh.Text) - OC_DbFiledVal_Ret_DecimalVal(lbhjjhth.Text)}, "")
        Exit Sub

    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only the right mouse button opens the grid's context handling.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
