' Menu and button handlers for the main form that open report, query and service windows. Each
' report-group handler is shared by several menu items: it builds a fresh report form, shows it
' modelessly, then compares the clicked item's Name with each known item to choose which tab to
' display. check_new_ver and the TimerSoft_update tick work as a pair: the tick makes
' btnsoft_update blink between red and blue, and the version check turns the timer off once it has
' a result. The other handlers each open one window, most after checking that the new form was not
' left disposed. Option Compare Text makes string comparisons with = in this file ignore case.
Option Compare Text

Imports System.Management
Imports System.Data.SqlClient

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared Click handler for the stock report menu items. Which tab of frmreport_zhkc ends up
    ''' selected depends only on the sender's Name, so a new menu item needs both a Handles entry
    ''' here and its own ElseIf branch, or the form opens on its designer default tab.
    ''' </summary>
    Private Sub zhkc_库存报表ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zhkc_库存查询ToolStripMenuItem.Click, zhkc_库存汇总ToolStripMenuItem.Click, zhkc_库存明细ToolStripMenuItem.Click, zhkc_库存报警ToolStripMenuItem.Click, zhkc_滞销商品ToolStripMenuItem.Click, zhkc_调拨数统计ToolStripMenuItem.Click, zhkc_库存对比ToolStripMenuItem.Click, zhkc_综合业务表ToolStripMenuItem.Click, zhkc_退货提醒ToolStripMenuItem.Click
        ' A new form instance is created on every click, so clicking twice opens two independent
        ' report windows instead of reusing one.
        Dim f As New frmreport_zhkc
        ' Show comes before the tab selection, so Load has already run on the form and any tab
        ' chosen there is overridden by the assignment below.
        f.Show()
        ' The cast throws InvalidCastException if sender is not a ToolStripItem; this handler is
        ' only wired to menu items, so sender is one of those.
        Dim n As String = CType(sender, ToolStripItem).Name
        ' Names are compared as text under Option Compare Text, so "ZHKC_..." and "zhkc_..."
        ' match. Designer names within a form are unique, so at most one branch is taken and the
        ' order of the branches has no effect.
        If n = zhkc_库存查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_kcfind
        ElseIf n = zhkc_库存汇总ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_kchzb
        ElseIf n = zhkc_库存明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_kcmxb
        ElseIf n = zhkc_库存报警ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_kcbj
        ElseIf n = zhkc_退货提醒ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_thtx
        ElseIf n = zhkc_滞销商品ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_zxsp
        ElseIf n = zhkc_调拨数统计ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_dbstj
        ElseIf n = zhkc_库存对比ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_kcdb
        ElseIf n = zhkc_综合业务表ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_zhyw
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the stock handler, for the general query form frmreport_zhcx, with twenty
    ''' menu items mapped to twenty tabs. An unmatched name leaves the form on whatever tab it
    ''' selects by default.
    ''' </summary>
    Private Sub zhcx_综合报表ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zhcx_商品查询ToolStripMenuItem.Click, zhcx_库存查询ToolStripMenuItem.Click, zhcx_会员查询ToolStripMenuItem.Click, zhcx_客户ToolStripMenuItem.Click, zhcx_供应商ToolStripMenuItem.Click, zhcx_零售单ToolStripMenuItem.Click, zhcx_出入金记录ToolStripMenuItem.Click, zhcx_经营报表ToolStripMenuItem.Click, zhcx_零售交班报表ToolStripMenuItem.Click, zhcx_批发单ToolStripMenuItem.Click, zhcx_进货单ToolStripMenuItem.Click, zhcx_盘点单ToolStripMenuItem.Click, zhcx_报损单ToolStripMenuItem.Click, zhcx_报溢单ToolStripMenuItem.Click, zhcx_转仓单ToolStripMenuItem.Click, zhcx_调拨单ToolStripMenuItem.Click, zhcx_收款单ToolStripMenuItem.Click, zhcx_付款单ToolStripMenuItem.Click, zhcx_其它收入ToolStripMenuItem.Click, zhcx_费用支出ToolStripMenuItem.Click
        Dim f As New frmreport_zhcx
        f.Show()
        ' Name is read instead of comparing sender with each item, which keeps every branch a
        ' plain string test.
        Dim n As String = CType(sender, ToolStripItem).Name
        If n = zhcx_商品查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_SpFind
        ElseIf n = zhcx_库存查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spkc
        ElseIf n = zhcx_会员查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_hyFind
        ElseIf n = zhcx_客户ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_khfind
        ElseIf n = zhcx_供应商ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gysfind
        ElseIf n = zhcx_零售单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_Lsjr
        ElseIf n = zhcx_出入金记录ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_crj
        ElseIf n = zhcx_经营报表ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_jybb
        ElseIf n = zhcx_零售交班报表ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_jbbb
        ElseIf n = zhcx_批发单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_pf
        ElseIf n = zhcx_进货单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_jh
        ElseIf n = zhcx_盘点单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_pd
        ElseIf n = zhcx_报损单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_bs
        ElseIf n = zhcx_报溢单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_by
        ElseIf n = zhcx_转仓单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_zc
        ElseIf n = zhcx_调拨单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_db
        ElseIf n = zhcx_收款单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_skd
        ElseIf n = zhcx_付款单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_fkd
        ElseIf n = zhcx_其它收入ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_qtsr
        ElseIf n = zhcx_费用支出ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_fyzc
        End If
    End Sub

    ''' <summary>
    ''' Member report group: same show-then-select pattern on frmreport_zhhy. The branch order
    ''' differs from the Handles list, which makes no difference because exactly one name can match.
    ''' </summary>
    Private Sub zhhy_会员报表ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zhhy_会员查询ToolStripMenuItem.Click, zhhy_生日会员ToolStripMenuItem.Click, zhhy_余额统计ToolStripMenuItem.Click, zhhy_充值消费明细ToolStripMenuItem.Click, zhhy_购物汇总会员ToolStripMenuItem.Click, zhhy_购物汇总商品ToolStripMenuItem.Click, zhhy_购物明细ToolStripMenuItem.Click, zhhy_积分汇总ToolStripMenuItem.Click, zhhy_积分明细ToolStripMenuItem.Click
        Dim f As New frmreport_zhhy
        f.Show()
        Dim n As String = CType(sender, ToolStripItem).Name
        If n = zhhy_会员查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_hyFind
        ElseIf n = zhhy_充值消费明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_hyczxfmx
        ElseIf n = zhhy_购物汇总会员ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gwhz_hy
        ElseIf n = zhhy_购物汇总商品ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gwhz_sp
        ElseIf n = zhhy_购物明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gwmx
        ElseIf n = zhhy_积分汇总ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_jfhz
        ElseIf n = zhhy_积分明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_jfmx
        ElseIf n = zhhy_生日会员ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_Sr
        ElseIf n = zhhy_余额统计ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_yetjb
        End If
    End Sub

    ''' <summary>
    ''' Customer report group on frmreport_zhkh; a click on any of the nine listed items opens one
    ''' new window and selects the matching tab.
    ''' </summary>
    Private Sub zhkh_客户报表ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zhkh_客户查询ToolStripMenuItem.Click, zhkh_客户应收帐簿ToolStripMenuItem.Click, zhkh_往来明细帐ToolStripMenuItem.Click, zhkh_销售汇总ToolStripMenuItem.Click, zhkh_销售明细ToolStripMenuItem.Click, zhkh_客户销售商品查询ToolStripMenuItem.Click, zhkh_商品销售价差异ToolStripMenuItem.Click, zhkh_欠款超上限的客户ToolStripMenuItem.Click, zhkh_超期未结清的单据ToolStripMenuItem.Click
        Dim f As New frmreport_zhkh
        f.Show()
        Dim n As String = CType(sender, ToolStripItem).Name
        If n = zhkh_超期未结清的单据ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_cqwjqdj
        ElseIf n = zhkh_客户查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_kh
        ElseIf n = zhkh_客户销售商品查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_khxssp
        ElseIf n = zhkh_客户应收帐簿ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_khyszb
        ElseIf n = zhkh_欠款超上限的客户ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_qkcsx
        ElseIf n = zhkh_商品销售价差异ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spxsjcy
        ElseIf n = zhkh_往来明细帐ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_khwlmx
        ElseIf n = zhkh_销售汇总ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_khxshz
        ElseIf n = zhkh_销售明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_khxsmx
        End If
    End Sub

    ''' <summary>
    ''' Supplier report group on frmreport_zhgys, built the same way; keep the Handles list and the
    ''' ElseIf chain in step when adding items.
    ''' </summary>
    Private Sub zhgys_供应商报表ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zhgys_供应商查询ToolStripMenuItem.Click, zhgys_供应商应付帐簿ToolStripMenuItem.Click, zhgys_往来明细ToolStripMenuItem.Click, zhgys_采购汇总ToolStripMenuItem.Click, zhgys_采购明细ToolStripMenuItem.Click, zhgys_供应商采购商品查询ToolStripMenuItem.Click, zhgys_商品采购价差异ToolStripMenuItem.Click, zhgys_供应商商品动态ToolStripMenuItem.Click, zhgys_供应商商品库存汇总ToolStripMenuItem.Click
        Dim f As New frmreport_zhgys
        f.Show()
        Dim n As String = CType(sender, ToolStripItem).Name
        If n = zhgys_采购汇总ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gyscghz
        ElseIf n = zhgys_采购明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gyscgmx
        ElseIf n = zhgys_供应商采购商品查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gyscgsp
        ElseIf n = zhgys_供应商查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gys
        ElseIf n = zhgys_供应商商品动态ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gysspdtb
        ElseIf n = zhgys_供应商应付帐簿ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gysyfzb
        ElseIf n = zhgys_商品采购价差异ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spcgjcy
        ElseIf n = zhgys_往来明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gyswlmx
        ElseIf n = zhgys_供应商商品库存汇总ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gysspkchz
        End If
    End Sub

    ''' <summary>
    ''' Purchase report group on frmreport_zhcg with six items and six tab branches.
    ''' </summary>
    Private Sub zhcg_采购报表ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zhcg_商品查询ToolStripMenuItem.Click, zhcg_供应商查询ToolStripMenuItem.Click, zhcg_进货单ToolStripMenuItem.Click, zhcg_商品采购汇总ToolStripMenuItem.Click, zhcg_商品采购明细ToolStripMenuItem.Click, zhcg_采购排行ToolStripMenuItem.Click
        Dim f As New frmreport_zhcg
        f.Show()
        Dim n As String = CType(sender, ToolStripItem).Name
        If n = zhcg_采购排行ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_cgph
        ElseIf n = zhcg_供应商查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_gysfind
        ElseIf n = zhcg_进货单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_jh
        ElseIf n = zhcg_商品采购汇总ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spcghz
        ElseIf n = zhcg_商品采购明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spcgmx
        ElseIf n = zhcg_商品查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spfind
        End If
    End Sub

    ''' <summary>
    ''' Sales report group on frmreport_zhxs, the largest chain here with sixteen items; each item's
    ''' Name maps to exactly one tab of the new form.
    ''' </summary>
    Private Sub zhxs_销售报表ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zhxs_商品查询ToolStripMenuItem.Click, zhxs_客户查询ToolStripMenuItem.Click, zhxs_零售单ToolStripMenuItem.Click, zhxs_批发单ToolStripMenuItem.Click, zhxs_销售汇总ToolStripMenuItem.Click, zhxs_销售明细ToolStripMenuItem.Click, zhxs_年报ToolStripMenuItem.Click, zhxs_月报ToolStripMenuItem.Click, zhxs_日报ToolStripMenuItem.Click, zhxs_分时段ToolStripMenuItem.Click, zhxs_销售排行ToolStripMenuItem.Click, zhxs_销售比较ToolStripMenuItem.Click, zhxs_退货统计ToolStripMenuItem.Click, zhxs_按门店统计商品ToolStripMenuItem.Click, zhxs_零售活动统计ToolStripMenuItem.Click, zhxs_销售分析ABCToolStripMenuItem.Click
        Dim f As New frmreport_zhxs
        f.Show()
        Dim n As String = CType(sender, ToolStripItem).Name
        If n = zhxs_按门店统计商品ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_storesptj
        ElseIf n = zhxs_分时段ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_hour
        ElseIf n = zhxs_客户查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_khfind
        ElseIf n = zhxs_零售单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_lsjr
        ElseIf n = zhxs_零售活动统计ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_lshdtj
        ElseIf n = zhxs_年报ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_year
        ElseIf n = zhxs_批发单ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_pf
        ElseIf n = zhxs_日报ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_day
        ElseIf n = zhxs_商品查询ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spfind
        ElseIf n = zhxs_退货统计ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_thtj
        ElseIf n = zhxs_销售比较ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spxsbj
        ElseIf n = zhxs_销售汇总ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spxshz
        ElseIf n = zhxs_销售明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spxsmx
        ElseIf n = zhxs_销售排行ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_spxsph
        ElseIf n = zhxs_月报ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_Month
        ElseIf n = zhxs_销售分析ABCToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_abc
        End If
    End Sub

    ''' <summary>
    ''' Salesperson report group; two items choose between the summary tab and the detail tab of
    ''' frmreport_zhywy.
    ''' </summary>
    Private Sub zhywy_业务员报表ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zhywy_业务员业绩汇总ToolStripMenuItem.Click, zhywy_业务员业绩明细ToolStripMenuItem.Click
        Dim f As New frmreport_zhywy
        f.Show()
        Dim n As String = CType(sender, ToolStripItem).Name
        If n = zhywy_业务员业绩汇总ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_yjhz
        ElseIf n = zhywy_业务员业绩明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_yjmx
        End If
    End Sub

    ''' <summary>
    ''' Accounts report group on frmreport_zhcw, five items mapped to five tabs with the same
    ''' show-then-select order.
    ''' </summary>
    Private Sub zhcw_账务报表ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zhcw_业务提醒ToolStripMenuItem.Click, zhcw_收支类别统计ToolStripMenuItem.Click, zhcw_收支类别明细ToolStripMenuItem.Click, zhcw_店铺运营情况ToolStripMenuItem.Click, zhcw_分店价格比较ToolStripMenuItem.Click
        Dim f As New frmreport_zhcw
        f.Show()
        Dim n As String = CType(sender, ToolStripItem).Name
        If n = zhcw_店铺运营情况ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_dpyyqk
        ElseIf n = zhcw_分店价格比较ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_fdjgbj
        ElseIf n = zhcw_收支类别明细ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_szlbmx
        ElseIf n = zhcw_收支类别统计ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_szlbtj
        ElseIf n = zhcw_业务提醒ToolStripMenuItem.Name Then
            f.TabControl1.SelectedTab = f.TabPage_ywtx
        End If
    End Sub

    ''' <summary>
    ''' Checks for a newer version and stops the blinking update button once the check gives a clear
    ''' answer. The update form is first run in check-only mode; it is shown to the user as a modal
    ''' dialog only when the new and old version labels differ.
    ''' </summary>
    Private Sub check_new_ver()
        ' With no network the method does nothing, so TimerSoft_update keeps its current state and
        ' the button keeps blinking if the timer was on.
        If My.Computer.Network.IsAvailable = False Then
        Else
            Dim f As New FrmSet_SoftUpdate
            f.Only_Check_NewVer = True
            ' When softUpdate returns False neither branch runs; the form is just disposed below
            ' and the timer is left unchanged.
            If f.softUpdate("") Then
                ' An empty new-version label means no version was found. The form is disposed here
                ' because Exit Sub skips the Dispose call further down, and the timer is not
                ' touched.
                If f.lbnewversion.Text = "" Then f.Dispose() : Exit Sub
                ' ToUpper on both sides, together with Option Compare Text, makes the match
                ' case-insensitive: "2.1a" and "2.1A" count as the same version, so no dialog
                ' appears.
                If f.lbnewversion.Text.ToUpper = f.lboldversion.Text.ToUpper Then
                    ' Same version: blinking stops. The button keeps whichever colour the last
                    ' tick gave it.
                    TimerSoft_update.Enabled = False
                    f.Close()
                Else '有更高的版本
                    ' Disabling the timer first means the button stops blinking while the modal
                    ' dialog is open.
                    TimerSoft_update.Enabled = False
                    ' The check-only flag is cleared on the same instance before ShowDialog, so
                    ' the form is displayed with that setting off.
                    f.Only_Check_NewVer = False
                    f.ShowDialog()
                End If
            End If
            ' Reached on both outcomes of softUpdate; ShowDialog does not dispose its form on
            ' close, so this call releases it.
            f.Dispose()

        End If

    End Sub
    ''' <summary>
    ''' Each tick flips the button between red and blue. Any colour other than red counts as "not
    ''' red", so a button starting in black turns red on the first tick. The blinking lasts until
    ''' check_new_ver sets Enabled to False.
    ''' </summary>
    Private Sub TimerSoft_update_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSoft_update.Tick
        If btnsoft_update.ForeColor = Color.Red Then
            btnsoft_update.ForeColor = Color.Blue
        Else
            btnsoft_update.ForeColor = Color.Red
        End If

    End Sub
    ''' <summary>
    ''' Passes Me as sender and Nothing as the event args to the menu handler, so that handler must
    ''' not read its e argument.
    ''' </summary>
    Private Sub btnsoft_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsoft_update.Click
        检查更新ToolStripMenuItem_Click(Me, Nothing)


    End Sub

    ''' <summary>
    ''' Opens the restocking window through Creat_New_Windows_jh_bh with both object arguments as
    ''' Nothing and an empty string.
    ''' </summary>
    Private Sub 商品补货管理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 商品补货管理ToolStripMenuItem.Click
        Creat_New_Windows_jh_bh(Nothing, Nothing, "")
    End Sub

    Private Sub 租借归还ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 租借归还ToolStripMenuItem.Click
        ' A modeless window; each click creates another instance.
        Dim f As New frmzj_czgh
        f.Show()
    End Sub

    Private Sub IC卡管理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IC卡管理ToolStripMenuItem.Click
        Dim f As New frmIC
        ' Show on a disposed form throws ObjectDisposedException, so this check stops the handler
        ' when the constructor has already disposed the new form. The handlers below repeat the
        ' same guard.
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()
    End Sub

    Private Sub 微信小程序传入的单据ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 微信小程序传入的单据ToolStripMenuItem.Click
        Dim f As New frmreport_wxxcx
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()
    End Sub

    Private Sub 库位信息维护ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 库位信息维护ToolStripMenuItem.Click

        ' The constructor takes a Boolean; False is the value this menu path passes.
        Dim f As New frmkw_info(False)
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()
    End Sub

    Private Sub 商品库位管理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 商品库位管理ToolStripMenuItem.Click
        Dim f As New frmkw_gl
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()
    End Sub

    ''' <summary>
    ''' Shown modally with ShowDialog, so the main form is blocked until this settings window
    ''' closes.
    ''' </summary>
    Private Sub 设置书库及帐号ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 设置书库及帐号ToolStripMenuItem.Click
        Dim f As New frmset_lib
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.ShowDialog()

    End Sub

    Private Sub 微商城ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 微商城ToolStripMenuItem.Click
        Dim f As New frmwxsc_set
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()
    End Sub

    Private Sub 商城订单ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 商城订单ToolStripMenuItem.Click
        ' Opens the order list through a module routine with an empty string argument instead of
        ' creating a form here.
        WindowsApplication1.HY_wxxcx.mdl_msgcent.window_order_list_open("")
    End Sub

    Private Sub 微商城领券活动ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 微商城领券活动ToolStripMenuItem.Click
        Dim f As New frmdjj_ljhd_find
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()

    End Sub

    ''' <summary>
    ''' Opened modally and disposed right after it closes, because a form shown with ShowDialog is
    ''' hidden, not disposed, when closed.
    ''' </summary>
    Private Sub 设置商家编号ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 设置商家编号ToolStripMenuItem.Click
        Dim f As New frmsoftid
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub 客服ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 客服ToolStripMenuItem.Click
        ' Opens the chat window through a module routine, passing an empty string.
        WindowsApplication1.HY_wxxcx.mdl_wxxcx_hy_para.window_talk_open("")

    End Sub

    Private Sub 其它收入单查询ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 其它收入单查询ToolStripMenuItem.Click
        Dim f As New frmqtsr_find
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()
    End Sub

    Private Sub 费用支出单查询ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 费用支出单查询ToolStripMenuItem.Click
        Dim f As New frmfyzc_find
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()
    End Sub

    Private Sub 消息中心ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 消息中心ToolStripMenuItem.Click
        ' Takes no argument; the module routine opens the message list.
        WindowsApplication1.HY_wxxcx.mdl_msgcent.window_msgcent_list_open()
    End Sub

    Private Sub 会员充值活动ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 会员充值活动ToolStripMenuItem.Click
        ' Modal, like the other settings-style windows in this file; the main form waits until it
        ' closes.
        Dim f As New frmhyxx_czhd_list
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.ShowDialog()
    End Sub

    Private Sub 会员公众号推送消息及自助操作ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 会员公众号推送消息及自助操作ToolStripMenuItem.Click
        Dim f As New frmfwh_set
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Calls get_yl_from_yl with the picker's date and two Integer variables that start at 0, then
    ''' writes both to the console as "yyy:v1-v2". If the call leaves them unchanged the output is
    ''' "yyy:0-0".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim f As New Class_hy
        Dim v1 As Integer = 0
        Dim v2 As Integer = 0
        f.get_yl_from_yl(DateTimePicker1.Value, v1, v2)
        Console.Write("yyy:" & v1.ToString & "-" & v2.ToString)


    End Sub

    Private Sub 定义无码商品前台零售无固定价格ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 定义无码商品前台零售无固定价格ToolStripMenuItem.Click
        ' Opened modally; the guard against a disposed form is the same as for the other windows.
        Dim f As New frmset_wmsp
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Weekday uses Sunday as the first day by default, so it returns 1 to 7 for Sunday to
        ' Saturday. For a Monday in the picker, AddDays(-1) gives Sunday and the box shows "1".
        MessageBox.Show(CStr(Weekday(DateTimePicker1.Value.AddDays(-1))))
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Starts self-checkout through the same module call as the 自助收银 menu item below.
        ZZSY.mdlzzsy.start()
    End Sub

    Private Sub 自助收银ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 自助收银ToolStripMenuItem.Click
        ' Same call as Button3_Click, so both entry points start self-checkout the same way.
        ZZSY.mdlzzsy.start()
    End Sub

    ''' <summary>
    ''' Two separate menu items share this handler, and both open the coupon activity search window
    ''' the same way.
    ''' </summary>
    Private Sub 零售自动赠送代金券活动ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 零售自动赠送代金券活动ToolStripMenuItem.Click, 零售自动赠券ToolStripMenuItem1.Click
        ' The string passed to the constructor is fixed here, so both menu items open the form
        ' with the same value.
        Dim f As New frmdjj_zjhd_find("零售赠券")
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()
    End Sub
End Class
