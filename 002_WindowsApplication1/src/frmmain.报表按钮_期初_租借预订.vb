' Routes clicks from the main form's menu items, shortcut buttons and report buttons to the
' windows and module routines that do the work, and handles two timer ticks. Most handlers build a
' new form and show it either modally with ShowDialog, which blocks the main form until it closes,
' or modelessly with Show. Several controls share one handler through multi-event Handles clauses.
' The report buttons funnel into the same zh... handlers that the report menu items use. Option
' Compare Text makes string comparison in this file case-insensitive, which also governs the
' Select Case on button names. The overdue-rental handler also post-processes data, trimming rows
' out of a query result after it loads.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyDebug
Imports WindowsApplication1.MyKcgl
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MySp
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyLiv
Imports WindowsApplication1.MyYgxx

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches every report button by its Name. The six numbered buttons of each group (1 to 6)
    ''' reach the same target, so a new button must be added both to Handles and to one Case list.
    ''' The cast to UC_Btn_Down_report expects a listed button as sender; any other sender type
    ''' throws InvalidCastException. The zh... targets receive sender and e, but the shown handlers
    ''' ignore both. Each call opens a fresh report window, so repeated clicks stack windows.
    ''' </summary>
    Private Sub UC_Btn_Down_Click(sender As System.Object, e As System.EventArgs) Handles UC_Btn_Down_report_jybb3.Click, UC_Btn_Down_report_jybb2.Click, UC_Btn_Down_report_zhcg6.Click, UC_Btn_Down_report_zhcw6.Click, UC_Btn_Down_report_zhcx6.Click, UC_Btn_Down_report_zhgys6.Click, UC_Btn_Down_report_zhhy6.Click, UC_Btn_Down_report_zhkc6.Click, UC_Btn_Down_report_zhkh6.Click, UC_Btn_Down_report_zhxs6.Click, UC_Btn_Down_report_zhywy6.Click, UC_Btn_Down_report_zhcg5.Click, UC_Btn_Down_report_zhcw5.Click, UC_Btn_Down_report_zhcx5.Click, UC_Btn_Down_report_zhgys5.Click, UC_Btn_Down_report_zhhy5.Click, UC_Btn_Down_report_zhkc5.Click, UC_Btn_Down_report_zhkh5.Click, UC_Btn_Down_report_zhxs5.Click, UC_Btn_Down_report_zhywy5.Click, UC_Btn_Down_report_zhcg4.Click, UC_Btn_Down_report_zhcw4.Click, UC_Btn_Down_report_zhcx4.Click, UC_Btn_Down_report_zhgys4.Click, UC_Btn_Down_report_zhhy4.Click, UC_Btn_Down_report_zhkc4.Click, UC_Btn_Down_report_zhkh4.Click, UC_Btn_Down_report_zhxs4.Click, UC_Btn_Down_report_zhywy4.Click, UC_Btn_Down_report_zhcg3.Click, UC_Btn_Down_report_zhcw3.Click, UC_Btn_Down_report_zhcx3.Click, UC_Btn_Down_report_zhgys3.Click, UC_Btn_Down_report_zhhy3.Click, UC_Btn_Down_report_zhkc3.Click, UC_Btn_Down_report_zhkh3.Click, UC_Btn_Down_report_zhxs3.Click, UC_Btn_Down_report_zhywy3.Click, UC_Btn_Down_report_zhcg2.Click, UC_Btn_Down_report_zhcw2.Click, UC_Btn_Down_report_zhcx2.Click, UC_Btn_Down_report_zhgys2.Click, UC_Btn_Down_report_zhhy2.Click, UC_Btn_Down_report_zhkc2.Click, UC_Btn_Down_report_zhkh2.Click, UC_Btn_Down_report_zhxs2.Click, UC_Btn_Down_report_zhywy2.Click, UC_Btn_Down_report_zhcg1.Click, UC_Btn_Down_report_zhcw1.Click, UC_Btn_Down_report_zhcx1.Click, UC_Btn_Down_report_zhgys1.Click, UC_Btn_Down_report_zhhy1.Click, UC_Btn_Down_report_zhkc1.Click, UC_Btn_Down_report_zhkh1.Click, UC_Btn_Down_report_zhxs1.Click, UC_Btn_Down_report_zhywy1.Click


        Dim frm As frmreport_jybb

        Dim str_name As String = CType(sender, UC_Btn_Down_report).Name
        Select Case str_name
            ' Both jybb buttons open a new modeless frmreport_jybb; no existing instance is looked
            ' up first.
            Case UC_Btn_Down_report_jybb2.Name, UC_Btn_Down_report_jybb3.Name

                frm = New frmreport_jybb

                If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

                frm.Show()

            Case UC_Btn_Down_report_zhcx1.Name, UC_Btn_Down_report_zhcx2.Name, UC_Btn_Down_report_zhcx3.Name, UC_Btn_Down_report_zhcx4.Name, UC_Btn_Down_report_zhcx5.Name, UC_Btn_Down_report_zhcx6.Name

                zh综合查询ToolStripMenuItem1_Click(sender, e)

            Case UC_Btn_Down_report_zhkc1.Name, UC_Btn_Down_report_zhkc2.Name, UC_Btn_Down_report_zhkc3.Name, UC_Btn_Down_report_zhkc4.Name, UC_Btn_Down_report_zhkc5.Name, UC_Btn_Down_report_zhkc6.Name
                zh库存报表ToolStripMenuItem_Click(sender, e)


            Case UC_Btn_Down_report_zhhy1.Name, UC_Btn_Down_report_zhhy2.Name, UC_Btn_Down_report_zhhy3.Name, UC_Btn_Down_report_zhhy4.Name, UC_Btn_Down_report_zhhy5.Name, UC_Btn_Down_report_zhhy6.Name

                zh会员报表ToolStripMenuItem1_Click(sender, e)

            Case UC_Btn_Down_report_zhkh1.Name, UC_Btn_Down_report_zhkh2.Name, UC_Btn_Down_report_zhkh3.Name, UC_Btn_Down_report_zhkh4.Name, UC_Btn_Down_report_zhkh5.Name, UC_Btn_Down_report_zhkh6.Name

                zh客户报表ToolStripMenuItem_Click(sender, e)

            Case UC_Btn_Down_report_zhxs1.Name, UC_Btn_Down_report_zhxs2.Name, UC_Btn_Down_report_zhxs3.Name, UC_Btn_Down_report_zhxs4.Name, UC_Btn_Down_report_zhxs5.Name, UC_Btn_Down_report_zhxs6.Name

                zh销售报表ToolStripMenuItem_Click(sender, e)

            Case UC_Btn_Down_report_zhywy1.Name, UC_Btn_Down_report_zhywy2.Name, UC_Btn_Down_report_zhywy3.Name, UC_Btn_Down_report_zhywy4.Name, UC_Btn_Down_report_zhywy5.Name, UC_Btn_Down_report_zhywy6.Name

                zh业务员报表ToolStripMenuItem_Click(sender, e)

            Case UC_Btn_Down_report_zhgys1.Name, UC_Btn_Down_report_zhgys2.Name, UC_Btn_Down_report_zhgys3.Name, UC_Btn_Down_report_zhgys4.Name, UC_Btn_Down_report_zhgys5.Name, UC_Btn_Down_report_zhgys6.Name

                zh供应商报表ToolStripMenuItem_Click(sender, e)

            Case UC_Btn_Down_report_zhcg1.Name, UC_Btn_Down_report_zhcg2.Name, UC_Btn_Down_report_zhcg3.Name, UC_Btn_Down_report_zhcg4.Name, UC_Btn_Down_report_zhcg5.Name, UC_Btn_Down_report_zhcg6.Name

                zh采购报表ToolStripMenuItem_Click(sender, e)

            Case UC_Btn_Down_report_zhcw1.Name, UC_Btn_Down_report_zhcw2.Name, UC_Btn_Down_report_zhcw3.Name, UC_Btn_Down_report_zhcw4.Name, UC_Btn_Down_report_zhcw5.Name, UC_Btn_Down_report_zhcw6.Name

                zh财务运营ToolStripMenuItem_Click(sender, e)


        End Select
    End Sub


    ''' <summary>
    ''' FrmSet_In_old_mdb opens only after frmenter, created with "系统设置", closes with
    ''' DialogResult.OK. Cancel or any other result ends the handler with nothing opened.
    ''' </summary>
    Private Sub 导入旧版软件里的数据ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 导入旧版软件里的数据ToolStripMenuItem.Click, 导入旧版软件里的数据ToolStripMenuItem1.Click

        Dim frm_pwd As New frmenter("系统设置")

        If frm_pwd.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim frm As FrmSet_In_old_mdb

        frm = New FrmSet_In_old_mdb

        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

        ' Modal, so the main form stays blocked until this window closes.
        frm.ShowDialog()
    End Sub

    Private Sub lbhttp_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbhttp.LinkClicked

        Call Process.Start("http://" & OCEAN_http_url)

    End Sub

    ''' <summary>
    ''' Check_Liv_Flag(True) runs on every tick, so how often it runs is set by Timelivdog's
    ''' Interval, not here.
    ''' </summary>
    Private Sub Timelivdog_Tick(sender As System.Object, e As System.EventArgs) Handles Timelivdog.Tick

        Call living.Check_Liv_Flag(True)
    End Sub


    Private Sub 调拨单ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 调拨单ToolStripMenuItem.Click, 调拨单ToolStripMenuItem1.Click

        '1、打开新的工作界面
        Dim Frmkcdb As New frmkcdb(True)
        If Frmkcdb Is Nothing OrElse Frmkcdb.IsDisposed Then Exit Sub

        ' The window must accept the "新增" state before it is shown. On False the instance is
        ' disposed, so a form that refused the state is never displayed and its resources are
        ' released at once.
        If Frmkcdb.Set_Window_Work_State("新增") = False Then
            Frmkcdb.Dispose()
            Exit Sub
        End If


        Frmkcdb.Show()
    End Sub

    Private Sub 结束期初ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 结束期初ToolStripMenuItem.Click, 结束期初ToolStripMenuItem1.Click
        Call END_QCJZ(True)
    End Sub

    ''' <summary>
    ''' This handler and the next two follow one pattern: a new instance, a modal ShowDialog, and no
    ''' dialog result checked.
    ''' </summary>
    Private Sub 录入商品的期初库存成本单价ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 录入商品的期初库存成本单价ToolStripMenuItem.Click, 录入商品的期初库存成本单价ToolStripMenuItem1.Click
        Dim Frmsys_qc_sp As New frmsys_qc_sp
        If Frmsys_qc_sp Is Nothing OrElse Frmsys_qc_sp.IsDisposed Then Exit Sub

        Frmsys_qc_sp.ShowDialog()

    End Sub


    Private Sub 录入客户的期初应收款ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 录入客户的期初应收款ToolStripMenuItem.Click, 录入客户的期初应收款ToolStripMenuItem1.Click

        Dim Frmsys_qc_kh As New frmsys_qc_kh
        If Frmsys_qc_kh Is Nothing OrElse Frmsys_qc_kh.IsDisposed Then Exit Sub

        Frmsys_qc_kh.ShowDialog()
    End Sub

    Private Sub 录入供应商的期初应付款ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 录入供应商的期初应付款ToolStripMenuItem.Click, 录入供应商的期初应付款ToolStripMenuItem1.Click

        Dim Frmsys_qc_gys As New frmsys_qc_gys
        If Frmsys_qc_gys Is Nothing OrElse Frmsys_qc_gys.IsDisposed Then Exit Sub

        Frmsys_qc_gys.ShowDialog()
    End Sub

    Private Sub 打印设置ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 打印设置ToolStripMenuItem.Click
        Dim frmset_prn As New frmset_prn
        If frmset_prn Is Nothing OrElse frmset_prn.IsDisposed Then Exit Sub

        frmset_prn.ShowDialog()
        ' A form closed after ShowDialog is only hidden, so this explicit Dispose is what releases
        ' it.
        frmset_prn.Dispose()
    End Sub

    Private Sub 打印商品标签ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 打印商品标签ToolStripMenuItem.Click, 打印商品标签ToolStripMenuItem1.Click
        ' frmDOC_Tool is built with True and shown modelessly, so the main form stays usable while
        ' it is open.
        Dim frmset_prn As New frmDOC_Tool(True)
        If frmset_prn Is Nothing OrElse frmset_prn.IsDisposed Then Exit Sub

        frmset_prn.Show()
    End Sub

    Private Sub 检查更新ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 检查更新ToolStripMenuItem.Click, 检查更新ToolStripMenuItem1.Click
        Dim frm As New FrmSet_SoftUpdate

        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Replaces the window rather than reusing it. Any FrmStart_Promt that Check_WinForm_Open
    ''' returns is closed first, then a new one is created, so the contents come from a fresh
    ''' constructor run each time. A menu item, a shortcut and BtnStart_Promt all share this
    ''' handler.
    ''' </summary>
    Private Sub 业务提醒ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 业务提醒ToolStripMenuItem.Click, 快捷键_业务提醒.Click, BtnStart_Promt.Click

        Dim frmopen As Object

        frmopen = Check_WinForm_Open("FrmStart_Promt")

        If Not IsNothing(frmopen) Then
            ' The cast expects Check_WinForm_Open to return a FrmStart_Promt for that name. This
            ' call is not inside a Try, so another type would throw here.
            CType(frmopen, FrmStart_Promt).Close()
        End If

        Dim frm As FrmStart_Promt = New FrmStart_Promt

        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

        frm.Show()
        frm.TopLevel = True

    End Sub

    ''' <summary>
    ''' Unlike the reminder handler above, an open Frmtalk is reused: it is brought forward and
    ''' focused, and the handler returns.
    ''' </summary>
    Private Sub Btntalk_Click(sender As System.Object, e As System.EventArgs) Handles 聊天室ToolStripMenuItem.Click, Btntalk.Click, 快捷键_聊天室.Click

        Dim frmopen As Object

        frmopen = Check_WinForm_Open("Frmtalk")

        '如果窗体已经打开，那么就显示
        If Not IsNothing(frmopen) Then
            ' If the cast or Focus throws, the exception is swallowed and control falls through to
            ' create a new Frmtalk. A bad entry from Check_WinForm_Open therefore still ends with
            ' a window opened.
            Try
                CType(frmopen, Frmtalk).TopLevel = True
                CType(frmopen, Frmtalk).Focus()
                ' Reached only when both calls above succeed.
                Exit Sub
            Catch ex As Exception
            End Try
        End If

        Dim frm As Frmtalk = New Frmtalk
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

        frm.Show()
        frm.TopLevel = True

    End Sub

    Private Sub 快捷键_库存管理_Click(sender As System.Object, e As System.EventArgs) Handles 快捷键_库存管理.Click

        ' Show with two integers takes screen coordinates, which MousePosition supplies, so the
        ' menu pops up at the cursor whichever control was clicked.
        ContextMenu_kcgl.Show(MousePosition.X, MousePosition.Y)
    End Sub


    Private Sub BtnShortCuts_Keys_Click(sender As System.Object, e As System.EventArgs) Handles BtnShortCuts_Keys.Click
        ' Same cursor-positioned popup, for the shortcut-key menu.
        ContextMenu_ShortCuts_Key.Show(MousePosition.X, MousePosition.Y)
    End Sub


    Private Sub 使用帮助ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 使用帮助ToolStripMenuItem1.Click, 使用帮助ToolStripMenuItem.Click
        Show_Help("帮助索引")
    End Sub

    Private Sub BtnFastSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnFastSet.Click


        Dim frm As New FrmFirstRun

        ' Opened modally; the dialog result is not used.
        frm.ShowDialog()
    End Sub

    Private Sub ToolStripLBver_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripLBver.Click
        ' Same target as lbhttp_LinkClicked; keep the two in step if the prefix rule changes.
        Call Process.Start("http://" & OCEAN_http_url)
    End Sub

    Private Sub 会员补卡换卡ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 会员补卡换卡ToolStripMenuItem.Click

        Dim frm As New Frmhyxx_bk_hk(True)

        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

        frm.ShowDialog()
    End Sub

    Private Sub 定义门店信息及门店所属的仓库和机器信息ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 定义门店信息及门店所属的仓库和机器信息ToolStripMenuItem.Click

        Dim frm As New FrmStore_Ck_Jqbh

        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

        frm.ShowDialog()
        ' Released explicitly once the modal window closes, as in the 打印设置 handler.
        frm.Dispose()
    End Sub

    Private Sub 采购差价调整单ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 采购差价调整单ToolStripMenuItem.Click
        ' This handler and the sales counterpart below pass an empty string, leaving all window
        ' setup to the Creat_New_Windows_ routines.
        Call Creat_New_Windows_Cg_tk("")
    End Sub

    Private Sub 销售差价调整单ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 销售差价调整单ToolStripMenuItem.Click
        Call Creat_New_Windows_pf_tk("")
    End Sub

    Private Sub TimerAutoBak_Tick(sender As System.Object, e As System.EventArgs) Handles TimerAutoBak.Tick
        ' The tick adds no condition of its own, so any decision beyond the timer interval lives
        ' in Auto_Bak.
        Call Mdb_Bak.mdb_bak.Auto_Bak()
    End Sub

    Private Sub 装帧ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 装帧ToolStripMenuItem.Click

        ' This handler and the next differ only in the key text handed to Set_info.
        Call Set_info("商品装帧")
    End Sub

    Private Sub 读者对象ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 读者对象ToolStripMenuItem.Click

        Call Set_info("商品读者对象")
    End Sub

    Private Sub 租金设置ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 租金设置ToolStripMenuItem.Click

        Dim Frmzj_zjset As New frmzj_zjset
        If Frmzj_zjset Is Nothing OrElse Frmzj_zjset.IsDisposed Then Exit Sub

        Frmzj_zjset.ShowDialog()
    End Sub

    Private Sub 租借记录查询ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 租借记录查询ToolStripMenuItem.Click


        ' Opens the record search with whatever the form sets up itself. The overdue handler below
        ' drives the same form with fixed filters.
        Dim Frmzj_find As New frmzj_find
        If Frmzj_find Is Nothing OrElse Frmzj_find.IsDisposed Then Exit Sub

        Frmzj_find.Show()
    End Sub

    ''' <summary>
    ''' Turns frmzj_find into a fixed overdue view. The form is shown first so its Load has already
    ''' run, then its filters are overwritten and the query runs once. The search controls are then
    ''' hidden, and rows not yet past due are removed from the loaded result.
    ''' </summary>
    Private Sub 超期未归还记录ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 超期未归还记录ToolStripMenuItem.Click

        Dim Frmzj_find As New frmzj_find
        If Frmzj_find Is Nothing OrElse Frmzj_find.IsDisposed Then Exit Sub

        Frmzj_find.Show()

        ' Both display-mode options are hidden so the user cannot switch mode in this view.
        Frmzj_find.Optdispmode_objecttj.Visible = False

        Frmzj_find.Optdispmode_sptj.Visible = False

        ' These values are in place before Find_sp runs: every object ("所有") and rental dates from
        ' 360 days before now to 360 days after.
        Frmzj_find.cmbzjobject.Text = "所有"

        Frmzj_find.DTPzjrq1.Value = Now.AddDays(-360)

        Frmzj_find.DTPzjrq2.Value = Now.AddDays(360)

        ' Both check boxes are cleared before the query; the loop below does the overdue test
        ' itself.
        Frmzj_find.chkghrq.Checked = False

        Frmzj_find.chkzt_ygh.Checked = False

        Frmzj_find.Find_sp("sql", "")

        ' Hidden after the query so the result cannot be replaced by a new search with other
        ' filters.
        Frmzj_find.Pan_find.Visible = False

        Frmzj_find.BtnFind.Visible = False

        Frmzj_find.Text = "超期未归还记录"

        ' The header label mirrors the new caption.
        Frmzj_find.LBmain.Text = Frmzj_find.Text

        ' The loop starts at Rows.Count - 2, so the grid's last row is never examined or removed.
        ' Walking downwards matters because RemoveAt shifts every later row up; going from high to
        ' low keeps the indices still to visit unchanged. Index i is used on both the grid and its
        ' DataTable, which holds only while grid rows sit in the table's order, unsorted and
        ' unfiltered.
        Dim i As Integer = Frmzj_find.DGV.Rows.Count - 2
        Dim Date_saler As Date
        Dim zjts As Long
        While i >= 0

            ' The rental date is parsed from its string form with CDate, so an empty or non-date
            ' cell throws here. 租期 is added as days below, so it is the term in days.
            Date_saler = CDate(Frmzj_find.DGV.Rows(i).Cells("租借日期").Value.ToString)
            zjts = CLng(Frmzj_find.DGV.Rows(i).Cells("租期").Value)

            ' Due date is rental date plus term. DateDiff in days from now to that date is zero or
            ' more while the item is not yet overdue, so those rows are removed and only past-due
            ' rows stay. Example: rented 10 days ago on a 7-day term, it was due 3 days ago,
            ' giving -3, and the row is kept. Rented 5 days ago on a 7-day term, it is due in 2
            ' days, giving 2, and the row is removed.
            If DateDiff(DateInterval.Day, Now, Date_saler.AddDays(zjts)) >= 0 Then

                CType(Frmzj_find.DGV.DataSource, DataTable).Rows.RemoveAt(i)


            End If
            i = i - 1
        End While
    End Sub

    Private Sub 租借排行榜ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 租借排行榜ToolStripMenuItem.Click


        Dim Frm As New frmzj_report_php
        If Frm Is Nothing OrElse Frm.IsDisposed Then Exit Sub

        Frm.Show()
        ' Show comes before Find_sp, so the form's Load has already run when the query fills it.
        Frm.Find_sp("sql", "")

    End Sub

    Private Sub 图书分发给门店仓库ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 商品分发给门店仓库ToolStripMenuItem.Click, 商品分发给门店仓库ToolStripMenuItem1.Click

        Dim frmtsff_input_ck As New frmtsff_input_ck
        If frmtsff_input_ck Is Nothing OrElse frmtsff_input_ck.IsDisposed Then Exit Sub

        frmtsff_input_ck.ShowDialog()
    End Sub

    Private Sub 图书分发给客户ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 商品分发给客户ToolStripMenuItem.Click, 商品分发给客户ToolStripMenuItem1.Click
        Dim frmtsff_input_kh As New frmtsff_input_kh
        If frmtsff_input_kh Is Nothing OrElse frmtsff_input_kh.IsDisposed Then Exit Sub

        frmtsff_input_kh.ShowDialog()
    End Sub

    Private Sub 顾客自助查询窗口ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 顾客自助查询窗口ToolStripMenuItem.Click
        Dim frmDOc_UserFind As New frmDOc_UserFind
        If frmDOc_UserFind Is Nothing OrElse frmDOc_UserFind.IsDisposed Then Exit Sub

        frmDOc_UserFind.ShowDialog()
    End Sub

    Private Sub 定义触屏零售常用类商品ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 定义触摸屏零售常用类商品ToolStripMenuItem.Click
        Dim Frm As New frmDOC_TouchScreen_SP
        If Frm Is Nothing OrElse Frm.IsDisposed Then Exit Sub

        Frm.ShowDialog()
    End Sub

    Private Sub 退订金ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 退订金ToolStripMenuItem.Click

        ' Tui_DJ here and QBook below are called with an empty string, leaving all lookup to those
        ' routines.
        Call SJYD.sjyd.Tui_DJ("")
    End Sub

    Private Sub 新增预订ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 新增预订ToolStripMenuItem.Click

        Call Creat_New_Windows_sjyd()
    End Sub

    Private Sub 查询预订记录ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 查询预订记录ToolStripMenuItem.Click

        Dim frmsjyd_find As New frmsjyd_find
        If frmsjyd_find Is Nothing OrElse frmsjyd_find.IsDisposed Then Exit Sub

        frmsjyd_find.Show()
    End Sub


    Private Sub 预订图书到货提醒ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 预订图书到货提醒ToolStripMenuItem.Click
        Dim frm As New frmsjyd_dhtx
        ' Single-line If: Show runs in the Else branch, so the window appears only when the
        ' instance exists and is not disposed.
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub Else frm.Show()
    End Sub

    Private Sub 商品档案ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 商品档案ToolStripMenuItem.Click

        Dim Class_SP As New Class_SP

        ' Here OC_Check_Ygqx gets False as its second argument, while the import handlers pass
        ' True. A True result opens the add window; any other result falls back to the view window
        ' opened with 0.
        If OC_Check_Ygqx("增加商品", False, "") = True Then
            Class_SP.OPEN_window_SP_Add(False, "", False)
        Else
            Class_SP.OPEN_window_SP_Look(0)
        End If

    End Sub

    Private Sub 新增代金券ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 新增代金券ToolStripMenuItem.Click, 新增代金券ToolStripMenuItem1.Click
        Dim Class_djj As New Class_djj

        Class_djj.OPEN_window_djj_Add()
    End Sub

    Private Sub 查询代金券ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 查询代金券ToolStripMenuItem.Click, 查询代金券ToolStripMenuItem1.Click
        Dim Frmdjj_find As New frmdjj_find

        If Frmdjj_find Is Nothing OrElse Frmdjj_find.IsDisposed Then Exit Sub

        ' The return of Set_Window_Work_State("") is not checked, unlike frmkcdb above; the window
        ' is shown whatever it returns.
        Frmdjj_find.Set_Window_Work_State("")
        Frmdjj_find.Show()

    End Sub

    Private Sub 预订取书ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 预订取书ToolStripMenuItem.Click

        Call SJYD.sjyd.QBook("")
    End Sub

    Private Sub 从excel文件导入商品信息ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从excel文件导入商品信息ToolStripMenuItem.Click
        ' The check runs before Class_SP is created, so a refused check returns before anything
        ' else in this handler runs.
        If OC_Check_Ygqx("导入商品", True, "") = False Then
            Exit Sub
        End If

        Dim Class_SP As New Class_SP

        ' The goods import passes a file constant as its second argument; the customer, supplier
        ' and member imports below pass True.
        Call Class_SP.从文件导入商品("Excel", Con_商品信息格式范例文件)

    End Sub

    Private Sub 从excel文件导入客户信息ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从excel文件导入客户信息ToolStripMenuItem.Click
        ' Same guard-then-import order as the goods import, with the check key "导入客户".
        If OC_Check_Ygqx("导入客户", True, "") = False Then
            Exit Sub
        End If

        Dim Class_Kh As New Class_Kh

        Call Class_Kh.从文件导入客户("Excel", True)
    End Sub

    Private Sub 从excel文件导入供应商信息ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从excel文件导入供应商信息ToolStripMenuItem.Click
        If OC_Check_Ygqx("导入供应商", True, "") = False Then
            Exit Sub
        End If

        Dim Class_GYS As New Class_GYS

        Call Class_GYS.从文件导入供应商("Excel", True)
    End Sub

    Private Sub 从excel文件导入会员信息ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 从excel文件导入会员信息ToolStripMenuItem.Click
        If OC_Check_Ygqx("导入会员", True, "") = False Then
            Exit Sub
        End If

        Dim Class_Hy As New Class_hy

        Call Class_Hy.从文件导入会员("Excel", True)
    End Sub

    ''' <summary>
    ''' Each zh... handler opens a new modeless report window. UC_Btn_Down_Click calls these
    ''' handlers directly, so a change here also changes what the report buttons open.
    ''' </summary>
    Private Sub zh综合查询ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles zh综合查询ToolStripMenuItem.Click

        Dim frmreport_zhcx As New frmreport_zhcx
        frmreport_zhcx.Show()
    End Sub

    Private Sub zh会员报表ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles zh会员报表ToolStripMenuItem.Click

        Dim frmreport_zhhy As New frmreport_zhhy
        frmreport_zhhy.Show()
    End Sub

    Private Sub zh客户报表ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles zh客户报表ToolStripMenuItem.Click
        Dim frmreport_zhkh As New frmreport_zhkh
        frmreport_zhkh.Show()
    End Sub

    Private Sub zh库存报表ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles zh库存报表ToolStripMenuItem.Click

        Dim frmreport_zhkc As New frmreport_zhkc
        frmreport_zhkc.Show()
    End Sub

    Private Sub zh销售报表ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles zh销售报表ToolStripMenuItem.Click
        Dim frmreport_zhxs As New frmreport_zhxs
        frmreport_zhxs.Show()
    End Sub

    Private Sub zh供应商报表ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles zh供应商报表ToolStripMenuItem.Click

        Dim frmreport_zhgys As New frmreport_zhgys
        frmreport_zhgys.Show()
    End Sub

    Private Sub zh采购报表ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles zh采购报表ToolStripMenuItem.Click
        Dim frmreport_zhcg As New frmreport_zhcg
        frmreport_zhcg.Show()
    End Sub

    Private Sub zh业务员报表ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles zh业务员报表ToolStripMenuItem.Click
        Dim frmreport_zhywy As New frmreport_zhywy
        frmreport_zhywy.Show()
    End Sub

    Private Sub zh财务运营ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles zh财务运营ToolStripMenuItem.Click
        Dim frmreport_zhcw As New frmreport_zhcw
        frmreport_zhcw.Show()
    End Sub

End Class
