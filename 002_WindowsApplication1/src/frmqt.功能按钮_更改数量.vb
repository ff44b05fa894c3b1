' Handles the retail counter form's toolbar buttons and their matching menu items: locking the
' screen, opening other windows, changing a line's quantity, importing item lists, opening the
' cash drawer and refreshing a sale when the warehouse changes. Most handlers end by moving focus
' back to txtbhtm so item entry can carry on. A quantity change runs through Chg_SL, which checks
' purchase limits and stock, rewrites the row's derived amounts, then calls JE_Row_Chg and
' Check_HD to recompute totals and promotions. Text and Excel imports pass the IN_ arrays to
' Mult_Sp_RetInputVal, which fills Ret_Input_Val and hands it to 批量增加行. Option Compare Text makes
' this file's string comparisons case-insensitive.
Option Compare Text

Imports System.Data.OleDb

Imports WindowsApplication1.MyVal.Mdl_是否_常量

Imports WindowsApplication1.MyVal.Mdl_全局常量

Imports WindowsApplication1.MyProg.Mdl_公共子程序

Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单

Imports WindowsApplication1.MyHD.Mdl_零售活动

Imports WindowsApplication1.MyDevice.Mdl_硬件接口

Imports WindowsApplication1.MyInData.Mdl_导入数据

Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工

Imports WindowsApplication1.My.Resources


Partial Public Class frmqt
    Inherits Form

    Private Sub btnlock_screen_Click(sender As Object, e As EventArgs) Handles MnuLock_Screen.Click, btnLock_Screen.Click
        ' The lock form is shown modally, so focus returns to the entry box only after it closes.
        Dim frm_qt_Lock_screen As New frmqt_LockScreen

        frm_qt_Lock_screen.ShowDialog()

        txtbhtm.Focus()
    End Sub

    Private Sub btncj_Click(sender As Object, e As EventArgs) Handles BtnCj.Click, MnuCj.Click
        ' The Cj and Rj handlers differ only in the YwDj_Type they pass to frmqt_crj.
        Dim Frm As New frmqt_crj(Mdl_全局变量.YwDj_Type.Cj, True)

        If Frm Is Nothing OrElse Frm.IsDisposed Then
        Else
            Frm.ShowDialog()
            txtbhtm.Focus()
        End If
    End Sub

    Private Sub btnrj_Click(sender As Object, e As EventArgs) Handles BtnRj.Click, MnuRj.Click
        Dim Frm As New frmqt_crj(Mdl_全局变量.YwDj_Type.Rj, True)

        If Frm Is Nothing OrElse Frm.IsDisposed Then
        Else
            Frm.ShowDialog()
            txtbhtm.Focus()
        End If

    End Sub

    Private Sub btnother_Click(sender As Object, e As EventArgs) Handles btnother.Click
        ' Shows the extra-functions menu at the cursor's screen position.
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
        txtbhtm.Focus()
    End Sub

    ''' <summary>
    ''' In multi-select mode, each nonzero id in Select_SP_2 is sent through Bhtm_Keydown with "=",
    ''' the same path a typed entry takes, so every picked item is added as a line; zero entries are
    ''' skipped.
    ''' </summary>
    Private Sub btndoc_find_Click(sender As Object, e As EventArgs) Handles btndoc_find.Click, MnuDoc_Find.Click
        Dim i As Integer
        Dim OldBkid As Long
        Dim DocFind As New frmDoc_Find
        OldBkid = 0

        DocFind.Set_Window_Work_State("多选")
        If DocFind.ShowDialog() = DialogResult.OK Then
            For i = 0 To DocFind.Select_SP_2.GetUpperBound(0)
                If DocFind.Select_SP_2(i) <> 0 Then Call Bhtm_Keydown("=", DocFind.Select_SP_2(i))
            Next i
        End If

        DocFind.Dispose()
        txtbhtm.Focus()

    End Sub

    Private Sub btnchgSL_Click(sender As Object, e As EventArgs) Handles btnchgSL.Click, MnuChgSL.Click
        Call Chg_SL()
        txtbhtm.Focus()
    End Sub

    ''' <summary>
    ''' Asks for authorization through frmenter before selecting row r and running the usual
    ''' quantity change; r must be a valid row index, because this code is outside Chg_SL's Try
    ''' block.
    ''' </summary>
    Public Sub zzsy_chg_sl(ByVal r As Integer)
        Dim get_mm As New frmenter("零售_删除商品")

        If get_mm.ShowDialog() = DialogResult.OK Then
            Me.DGV.CurrentCell = Me.DGV.Rows(r).Cells(0)
            Me.DGV.Rows(r).Selected = True
            Call Chg_SL()

        End If

    End Sub

    ''' <summary>
    ''' Returns True only after the new quantity is applied; it returns False when the grid is
    ''' empty, the dialog is cancelled, a limit or stock check fails, or any exception is caught and
    ''' shown.
    ''' </summary>
    Private Function Chg_SL() As Boolean
        Dim frm As frmqt_chg_sl
        Dim Bkid As Long
        Dim Sl, old_sl, JE As Decimal
        Dim row As Integer
        Dim s() As String

        Try

            If DGV.Rows.Count = 0 Then
                MessageBox.Show("没有商品可以修改！")
                Return False
            End If

            ' With no current row, the last row becomes the one being edited.
            If DGV.CurrentRow Is Nothing Then
                DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
                DGV.Rows(DGV.Rows.Count - 1).Selected = True
            End If
            frm = New frmqt_chg_sl
            ' Pre-fills the dialog with the quantity as the grid displays it.
            frm.txtsl.Text = DGV.CurrentRow.Cells("数量").FormattedValue.ToString

            If frm.ShowDialog <> DialogResult.OK Then
                Return False
            End If

            ' A non-numeric entry makes CDec throw, which lands in the Catch and shows the failure
            ' message.
            Sl = CDec(frm.txtsl.Text)
            Bkid = DGV.CurrentRow.Cells("bkid").Value
            ' The old quantity and amount are read before the row is overwritten, because
            ' JE_Row_Chg needs them afterwards.
            old_sl = CDec(Me.DGV.CurrentRow.Cells("数量").Value)
            JE = CDec(Me.DGV.CurrentRow.Cells("金额").Value)

            If optxs.Checked Then
                ' The limit check uses the new quantity minus the row's old quantity plus the value
                ' Get_Sp_Dgv_hjSL returns for this bkid. It runs only when optxs is checked.
                If SP.SP_Check_xgsl(Bkid, Sl - old_sl + Get_Sp_Dgv_hjSL(Bkid)) = False Then
                    MessageBox.Show("此商品是限购的，您销售的数量超出了限购数，不可以销售！")
                    Return False
                End If
            End If
            ' The stock check passes the change as a negative quantity; for example, old 2, new 5
            ' and a Get_Sp_Dgv_hjSL result of 2 give (5-2+2)*-1 = -5.
            If TH_Flag = False Then     '零售
                If Me.SP.SPKC_Check_FKC(New Long() {Bkid}, _
                                           New Decimal() {(Sl - old_sl + Get_Sp_Dgv_hjSL(Bkid)) * -1}, _
                                           Me.cmbck.Text, True) = False Then
                    Return False
                End If
            End If

            ' Writes an audit record of the name and the old and new quantity only when full
            ' logging is switched on.
            If LOA_Int_Qtls_Sysrec_ALL = 1 Then
                Call Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "前台零售-更改数量-品名:" + Me.DGV.CurrentRow.Cells("品名").Value.ToString + ",原数量:" + old_sl.ToString(LOA_Str_dj_xsd) + ",新数量:" + Sl.ToString)
            End If

            DGV.CurrentRow.Cells("数量").Value = Sl
            ' Worked example: price 10, quantity 3, discount 0.9 and commission points 0.05 give
            ' 码洋 30, 金额 je_to_zero(27), and a commission of 1.35 if je_to_zero leaves 27
            ' unchanged.
            Me.DGV.CurrentRow.Cells("码洋").Value = Me.DGV.CurrentRow.Cells("单价").Value * Me.DGV.CurrentRow.Cells("数量").Value
            Me.DGV.CurrentRow.Cells("金额").Value = je_to_zero(Me.DGV.CurrentRow.Cells("单价").Value * Me.DGV.CurrentRow.Cells("数量").Value * Me.DGV.CurrentRow.Cells("折扣").Value)
            Me.DGV.CurrentRow.Cells("提成金额").Value = Me.DGV.CurrentRow.Cells("金额").Value * Me.DGV.CurrentRow.Cells("提成点数").Value

            ' Pd_Disp reads the row through this saved index, not through CurrentRow.
            row = Me.DGV.CurrentRow.Index
            Call JE_Row_Chg(3, Me.DGV.CurrentRow, old_sl, JE)

            ' Sends the item's name, its unit price and the grand total from txthjje to the
            ' customer display.
            Call Pd_Disp("商品", Me.DGV.Rows(row).Cells("品名").Value.ToString, CDec(Me.DGV.Rows(row).Cells("单价").Value), CDec(Me.txthjje.Text), 0)

            ' If the row belongs to a promotion, that promotion's name is passed as a one-element
            ' array to Clear_Hdmc_Samp_Row before Check_HD re-evaluates promotions.
            If Me.DGV.CurrentRow.Cells("活动名称").Value.ToString <> "" Then

                s = {Me.DGV.CurrentRow.Cells("活动名称").Value.ToString}
                Call Clear_Hdmc_Samp_Row(s)

            End If
            Call Check_HD(Me, "")
            ' Mode 5 with no row is the same total recalculation the warehouse change runs after
            ' reloading prices.
            Call JE_Row_Chg(5, Nothing, 0, 0)

            txtbhtm.Focus()

            Return True
        Catch ex As Exception
            MessageBox.Show("更改数量失败！" + vbCrLf + ex.Message)
            Return False

        Finally
            ' Runs on every exit, including the early Return False paths, so focus always goes
            ' back to the entry box.
            txtbhtm.Focus()
        End Try

    End Function

    Private Sub btncomputer_Click(sender As Object, e As EventArgs) Handles BtnComputer.Click, MnuComputer.Click

        ' Starts the calculator without waiting for it to close.
        Shell("calc.exe", AppWinStyle.MinimizedFocus, False)

    End Sub

    Private Sub BtnChg_Gh_Click(sender As Object, e As EventArgs) Handles BtnChg_Gh.Click, MnuChg_GH.Click
        Call Chg_Yg(True)
    End Sub

    Private Sub BtnCrjjr_Find_Click(sender As Object, e As EventArgs) Handles BtnCrjjr_Find.Click, MnuCrjjr_Find.Click
        Dim Frm As New frmqt_crj_find

        Frm.Show()

    End Sub

    Private Sub BtnLsjr_FInd_Click(sender As Object, e As EventArgs) Handles BtnLsjr_Find.Click, MnuLsjr_Find.Click
        Dim Frm As New frmqt_find

        If Frm Is Nothing OrElse Frm.IsDisposed Then
        Else
            Frm.Show()
        End If

    End Sub

    Private Sub BtnSet_Table_Click(sender As Object, e As EventArgs) Handles BtnSet_Table.Click, MnuSet_Table.Click
        Dim Frm As frmDgvMenu

        ' The column-settings menu gets the grid and its column names and opens at the cursor.
        Frm = New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag)
        Frm.Left = MousePosition.X
        Frm.Top = MousePosition.Y

        Frm.ShowDialog()
        Frm.Dispose()

        txtbhtm.Focus()

    End Sub

    ''' <summary>
    ''' Both settings handlers open frmset without blocking and differ only in the button handed to
    ''' Set_CurFrm.
    ''' </summary>
    Private Sub BtnSet_Wjsb_Click(sender As Object, e As EventArgs) Handles BtnSet_Wjsb.Click, MnuSet_Wjsb.Click
        Dim Frm As New frmset

        If Frm Is Nothing OrElse Frm.IsDisposed Then
        Else
            Frm.Show()
            Frm.Set_CurFrm(Frm.btnwjsb)
        End If

    End Sub

    Private Sub BtnSet_Para_Click(sender As Object, e As EventArgs) Handles BtnSet_Para.Click, MnuSet_Para.Click
        Dim Frm As New frmset


        If Frm Is Nothing OrElse Frm.IsDisposed Then
        Else
            Frm.Show()
            Frm.Set_CurFrm(Frm.btnls)
        End If

    End Sub

    Private Sub BtnAddHy_Click(sender As Object, e As EventArgs) Handles BtnAddHy.Click, MnuAddHy.Click

        hy.OPEN_window_HY_Add()
    End Sub

    ''' <summary>
    ''' Imports only when Check_Input_conditon allows input, then resets Ret_Input_Val to a single
    ''' entry with Bkid 0.
    ''' </summary>
    Private Sub 从txt文件导入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 从txt文件导入ToolStripMenuItem.Click, 从txt文件导入ToolStripMenuItem2.Click

        If Check_Input_conditon() = False Then Exit Sub

        Read_txt_In(YwDj_Type.Lsd, "")


        ReDim Ret_Input_Val(0)
        Ret_Input_Val(0).Bkid = 0

    End Sub

    Private Sub Read_txt_In(ByVal DjType As String, ByVal ReadFileName As String)


        ' Stops quietly if reading the file fails; otherwise the IN_ arrays go to the shared
        ' conversion routine.
        If InData_From_Txtfile(DjType, ReadFileName) = False Then
            Exit Sub
        End If

        Call Mult_Sp_RetInputVal(IN_bkid, IN_Txm, IN_SL, IN_DJ, IN_ZK, IN_Sou_Text, True)

    End Sub

    Private Sub 从excel文件导入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 从Excel文件导入ToolStripMenuItem.Click, 从Excel文件导入ToolStripMenuItem2.Click

        If Check_Input_conditon() = False Then Exit Sub

        Read_excel_In(YwDj_Type.Lsd, "")


        ReDim Ret_Input_Val(0)
        Ret_Input_Val(0).Bkid = 0

    End Sub


    Private Sub Read_excel_In(ByVal DjType As String, ByVal ReadFileName As String)

        If InData_From_Xlsfile(DjType) = False Then Exit Sub

        Call Mult_Sp_RetInputVal(IN_bkid, IN_Txm, IN_SL, IN_DJ, IN_ZK, IN_Sou_Text, True)

    End Sub

    ''' <summary>
    ''' The arrays are parallel and are walked by Ret_Bkid's bounds. An id of 0 is looked up by
    ''' barcode, and entries that stay unresolved leave their Ret_Input_Val slot at its default.
    ''' Because arrays are reference types, resolved ids also change the caller's Ret_Bkid.
    ''' </summary>
    Public Sub Mult_Sp_RetInputVal(ByVal Ret_Bkid() As Long, ByVal Ret_txm() As String, ByVal Ret_SL() As Decimal, ByVal Ret_dj() As Decimal, ByVal Ret_zk() As Decimal, ByVal ret_Sou_text() As String, ByVal Prompt_Flag As Boolean)
        Dim i As Integer
        Dim DJ, ZK As Decimal
        DJ = 0 : ZK = 0

        ReDim Ret_Input_Val(Ret_Bkid.GetUpperBound(0))

        For i = 0 To Ret_Bkid.GetUpperBound(0)
            If Ret_Bkid(i) = 0 Then
                If Ret_txm(i) = "" Then Continue For

                Ret_Bkid(i) = Get_bkid_simp_From_Txm(Ret_txm(i), "=", False)
                If Ret_Bkid(i) = 0 Then Continue For
            End If
            Ret_Input_Val(i).Bkid = Ret_Bkid(i)
            Ret_Input_Val(i).sl = Ret_SL(i)

            ' The default price and discount are looked up even when the input supplies its own.
            Call Get_Ls_DjANDZk(Ret_Bkid(i), Ret_SL(i), DJ, ZK)
            ' Con_NotVal marks a missing value, so the looked-up default is used instead.
            If Ret_dj(i) = Con_NotVal Then
                Ret_Input_Val(i).Dj = DJ

            Else
                Ret_Input_Val(i).Dj = Ret_dj(i)

            End If
            If Ret_zk(i) = Con_NotVal Then
                Ret_Input_Val(i).Zk = ZK
            Else
                Ret_Input_Val(i).Zk = Ret_zk(i)
            End If

            ' A discount outside 0–10 becomes 1; for example, 12 becomes 1 while 0.85 is kept.
            If Ret_Input_Val(i).Zk < 0 Or Ret_Input_Val(i).Zk > 10 Then Ret_Input_Val(i).Zk = 1

            Ret_Input_Val(i).Sou_Text = ret_Sou_text(i)

        Next

        ' Prompt_Flag is passed through to 批量增加行, which adds all the prepared rows.
        Call 批量增加行(Prompt_Flag, True)

    End Sub

    Private Sub btnopencash_Click(sender As Object, e As EventArgs) Handles btnOpenCash.Click, MnuOpenCash.Click

        ' With LOC_Int_QTLS_kx_pass at 0, the password dialog appears only when the current
        ' employee lacks the 开钱箱 right; any other setting always asks for it.
        If LOC_Int_QTLS_kx_pass = 0 Then

            If OC_Check_Ygqx("开钱箱", False, "") = False Then
                Dim frm As New frmenter("开钱箱")
                If frm.ShowDialog <> DialogResult.OK Then
                    txtbhtm.Focus()
                    Exit Sub
                End If
            End If

        Else
            Dim frm As New frmenter("开钱箱")
            If frm.ShowDialog <> DialogResult.OK Then
                txtbhtm.Focus()
                Exit Sub
            End If

        End If

        ' Logs the drawer opening when full logging is on.
        If LOA_Int_Qtls_Sysrec_ALL = 1 Then
            Call Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "前台零售-非销售时开钱箱")
        End If

        Call OPEN_CASH("", "")
        txtbhtm.Focus()
    End Sub

    ''' <summary>
    ''' Pressing Enter in this combo box sends focus back to the item entry box, as in the two other
    ''' combo boxes below.
    ''' </summary>
    Private Sub cmbck_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbck.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtbhtm.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After a warehouse change, each row's stock is reloaded for the selected warehouse. When
    ''' LOA_Int_FDJG_Use is 1, price and discounts are also reloaded using OC_Curr_StoreName, and
    ''' totals are recomputed once after the loop.
    ''' </summary>
    Private Sub cmbck_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbck.SelectedIndexChanged
        Dim SP As Class_SP
        Dim i As Integer
        Dim Lsj, Zk, hyzk As Decimal
        If DGV.Rows.Count > 0 Then
            SP = New Class_SP
            For i = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("当前仓库库存").Value = SP.Get_SP_KCSL(DGV.Rows(i).Cells("bkid").Value, cmbck.Text)

                If LOA_Int_FDJG_Use = 1 Then
                    ' Resetting before each read keeps one row's values from carrying over to the
                    ' next.
                    Lsj = 0 : Zk = 0 : hyzk = 0
                    SP.SP_Read_DjAndLszk(DGV.Rows(i).Cells("bkid").Value, OC_Curr_StoreName, Lsj, Zk, hyzk)

                    DGV.Rows(i).Cells("单价").Value = Lsj
                    DGV.Rows(i).Cells("零售折扣").Value = Zk
                    DGV.Rows(i).Cells("会员折扣").Value = hyzk
                End If

            Next

            If LOA_Int_FDJG_Use = 1 Then
                Call JE_Row_Chg(5, Nothing, 0, 0)
            End If

        End If

    End Sub

    Private Sub cmbywy_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbywy.KeyDown

        If e.KeyCode = Keys.Enter Then
            txtbhtm.Focus()
        End If

    End Sub

    Private Sub cmbdjbz_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbdjbz.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtbhtm.Focus()
        End If
    End Sub

    Private Sub BtnJbbb_Click(sender As Object, e As EventArgs) Handles BtnJbbb.Click, MnuJbbb.Click
        Dim Frm As New frmreport_jbbb(True)

        If Frm Is Nothing OrElse Frm.IsDisposed Then
        Else
            Frm.Show()
        End If

    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click, MnuExit.Click
        Me.Close()
    End Sub

    Private Sub lbhy_info_click(sender As Object, e As EventArgs) Handles lbhy_info.Click
        ' Does nothing when no membership card number is shown.
        If Me.lbhykh.Text = "" Then Exit Sub
        hy.OPEN_window_HY_LOOK(Me.lbhykh.Text)
    End Sub

    Private Sub BtnSelectHD_Click(sender As Object, e As EventArgs) Handles BtnSelectHD.Click, MnuSelectHd.Click
        ' Promotion selection is offered only when Check_Input_conditon allows input.
        If Check_Input_conditon() = False Then Exit Sub

        Dim frm As New frmqt_hd()

        frm.ShowDialog()
        txtbhtm.Focus()
    End Sub


End Class
