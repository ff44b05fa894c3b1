' Sends clicks from the main form's function-panel buttons to the same click handlers the menu
' items use, so a panel button and its menu entry open the same screen. One handler serves the
' middle-panel buttons and another serves the lower base-data buttons. Each casts the sender,
' reads its Name and matches it against the button names in a Select Case. Several buttons share a
' target, and a few pop up a context menu at the cursor instead. Option Compare Text makes these
' name comparisons case-insensitive.
Option Compare Text
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control in the Handles list must be a Uc_Btn_Mid, or the cast below throws. A listed
    ''' button with no matching Case is silently ignored.
    ''' </summary>
    Private Sub Uc_Btn_Mid_cgjh_Click(sender As Object, e As System.EventArgs) Handles Uc_Btn_Mid_pfxs.Click, Uc_Btn_Mid_kcgl.Click, Uc_Btn_Mid_qtls.Click, Uc_Btn_Mid_cgjh.Click, Uc_Btn_Mid_pfth.Click, Uc_Btn_Mid_qtls2.Click, Uc_Btn_Mid_xssk.Click, Uc_Btn_Mid_pfxs2.Click, Uc_Btn_Mid_cgth.Click, Uc_Btn_Mid_cgfk.Click, Uc_Btn_Mid_cgjh2.Click, Uc_Btn_Mid_kcbs.Click, Uc_Btn_Mid_kcby.Click, Uc_Btn_Mid_kcpd.Click, Uc_Btn_Mid_kczc.Click, Uc_Btn_Mid_qtsr.Click, Uc_Btn_Mid_xsys.Click, Uc_Btn_Mid_hycz.Click, Uc_Btn_Mid_zz.Click, Uc_Btn_Mid_fyzc.Click, Uc_Btn_Mid_cgyf.Click, Uc_Btn_Mid_alltool.Click, Uc_Btn_Mid_jz.Click, Uc_Btn_Mid_sysset.Click, Uc_Btn_Mid_printbq.Click, Uc_Btn_Mid_chgyg.Click, Uc_Btn_Mid_db.Click, Uc_Btn_Mid_prnset.Click, Uc_Btn_Mid_gsxx.Click, Uc_Btn_Mid_ygxx.Click, Uc_Btn_Mid_pftk.Click, Uc_Btn_Mid_cgtk.Click, Uc_Btn_Mid_gh.Click, Uc_Btn_Mid_sjyd.Click, Uc_Btn_Mid_jc.Click, Uc_Btn_Mid_jh_bh.Click, Uc_Btn_Mid_zzsy.Click
        ' Dispatch goes by the Name string rather than by object reference, so each wired button's
        ' Name must be distinct from the others'.
        Dim strBtnName As String = CType(sender, Uc_Btn_Mid).Name
        ' There is no Case Else, so an unmatched name simply returns without doing anything.
        Select Case strBtnName
            ' Both jc and gh go to the same rental-and-return handler. That handler receives the
            ' panel button as sender, not a menu item.
            Case Uc_Btn_Mid_jc.Name
                租借归还ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_gh.Name
                租借归还ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_sjyd.Name
                ' Unlike the other cases, sjyd creates its window directly and passes neither
                ' sender nor e.
                Creat_New_Windows_sjyd()
            ' cgjh and cgjh2 are duplicate buttons that lead to one target, so either copy behaves
            ' the same.
            Case Uc_Btn_Mid_cgjh.Name, Uc_Btn_Mid_cgjh2.Name
                采购进货ToolStripMenuItem1_Click(sender, e)
            Case Uc_Btn_Mid_cgtk.Name
                采购差价调整单ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_kcgl.Name
                ' Instead of opening a screen, kcgl shows a context menu. MousePosition is in
                ' screen coordinates, so the menu appears where the cursor is at the moment of the
                ' click.
                ContextMenu_kcgl.Show(MousePosition.X, MousePosition.Y)
            ' The qtls/qtls2 pair works like the cgjh pair: both copies open the same retail
            ' screen.
            Case Uc_Btn_Mid_qtls.Name, Uc_Btn_Mid_qtls2.Name
                前台零售ToolStripMenuItem1_Click(sender, e)
            Case Uc_Btn_Mid_pfxs.Name, Uc_Btn_Mid_pfxs2.Name
                批发销售ToolStripMenuItem1_Click(sender, e)
            Case Uc_Btn_Mid_pfth.Name
                批发退货ToolStripMenuItem1_Click(sender, e)
            Case Uc_Btn_Mid_pftk.Name
                销售差价调整单ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_zzsy.Name
                自助收银ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_xssk.Name
                销售收款ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_xsys.Name
                销售预收ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_cgyf.Name
                采购预付ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_cgfk.Name
                采购付款ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_cgth.Name
                采购退货ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_kcpd.Name
                库存盘点ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_kczc.Name
                库存转仓ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_kcbs.Name
                库存报损ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_kcby.Name
                库存报溢ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_db.Name
                调拨单ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_hycz.Name
                会员充值ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_zz.Name
                转帐ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_qtsr.Name
                其它收入ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_fyzc.Name
                费用支出ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_chgyg.Name
                更换操作员ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_sysset.Name
                系统设置ToolStripMenuItem1_Click(sender, e)
            Case Uc_Btn_Mid_jz.Name
                结帐ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_prnset.Name
                打印设置ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_gsxx.Name
                公司信息ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_ygxx.Name
                员工信息与权限ToolStripMenuItem_Click(sender, e)
            Case Uc_Btn_Mid_printbq.Name
                打印商品标签ToolStripMenuItem_Click(sender, e)
            ' Like kcgl, alltool opens a context menu at the cursor rather than calling a menu
            ' handler.
            Case Uc_Btn_Mid_alltool.Name
                ContextMenu_tool.Show(MousePosition.X, MousePosition.Y)
            ' jh_bh is the last case, so a button added to the Handles list also needs a Case here
            ' to have any effect.
            Case Uc_Btn_Mid_jh_bh.Name
                商品补货管理ToolStripMenuItem_Click(sender, e)
        End Select


    End Sub

    ''' <summary>
    ''' This handler works like the middle-panel handler, but for UC_Btn_Down_base buttons. Any
    ''' non-matching control type wired here would make the cast throw.
    ''' </summary>
    Private Sub UC_Btn_Down_base_doc_Click(sender As Object, e As System.EventArgs) Handles UC_Btn_Down_base_gysxx.Click, UC_Btn_Down_base_khxx.Click, UC_Btn_Down_base_hyxx.Click, UC_Btn_Down_base_docfind.Click, UC_Btn_Down_base_jsfs.Click, UC_Btn_Down_base_khxx2.Click, UC_Btn_Down_base_hyxx2.Click, UC_Btn_Down_base_frmdoc2.Click, UC_Btn_Down_base_lshd.Click, UC_Btn_Down_base_jsfs2.Click, UC_Btn_Down_base_frmdoc.Click, UC_Btn_Down_base_storename3.Click, UC_Btn_Down_base_jsfs3.Click, UC_Btn_Down_base_gyslb.Click, UC_Btn_Down_base_gysxx2.Click, UC_Btn_Down_base_splb.Click, UC_Btn_Down_base_frmdoc3.Click, UC_Btn_Down_base_ywdjbz2.Click, UC_Btn_Down_base_storename4.Click, UC_Btn_Down_base_splb2.Click, UC_Btn_Down_base_frmdoc4.Click, UC_Btn_Down_base_fylb.Click, UC_Btn_Down_base_ywdjbz.Click, UC_Btn_Down_base_hyxx3.Click, UC_Btn_Down_base_sllb.Click, UC_Btn_Down_base_jsfs4.Click, UC_Btn_Down_base_about.Click, UC_Btn_Down_base_ygxx.Click, UC_Btn_Down_base_gsxx.Click, UC_Btn_Down_base_zjset.Click, UC_Btn_Down_base_djj.Click
        Dim StrBtnName As String = CType(sender, UC_Btn_Down_base).Name
        ' Several base-data entries exist as numbered copies, such as frmdoc to frmdoc4 or jsfs to
        ' jsfs4, and each group is listed in one Case.
        Select Case StrBtnName
            Case UC_Btn_Down_base_zjset.Name
                租金设置ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_docfind.Name
                商品查询ToolStripMenuItem_Click(sender, e)
            ' All four frmdoc buttons open the same product-record handler. For example, clicking
            ' frmdoc3 matches this Case and has the same effect as clicking frmdoc.
            Case UC_Btn_Down_base_frmdoc.Name, UC_Btn_Down_base_frmdoc2.Name, UC_Btn_Down_base_frmdoc3.Name, UC_Btn_Down_base_frmdoc4.Name
                商品档案ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_hyxx.Name, UC_Btn_Down_base_hyxx2.Name, UC_Btn_Down_base_hyxx3.Name
                会员信息ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_khxx.Name, UC_Btn_Down_base_khxx2.Name
                客户信息ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_jsfs.Name, UC_Btn_Down_base_jsfs2.Name, UC_Btn_Down_base_jsfs3.Name, UC_Btn_Down_base_jsfs4.Name
                结算方式ToolStripMenuItem1_Click(sender, e)
            Case UC_Btn_Down_base_storename3.Name, UC_Btn_Down_base_storename4.Name
                定义门店信息及门店所属的仓库和机器信息ToolStripMenuItem_Click(sender, e)
            ' djj shows its own context menu at the cursor's screen position instead of calling a
            ' menu handler.
            Case UC_Btn_Down_base_djj.Name
                ContextMenuStrip_djj.Show(MousePosition.X, MousePosition.Y)

            Case UC_Btn_Down_base_lshd.Name
                零售活动定义ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_gysxx.Name, UC_Btn_Down_base_gysxx2.Name
                供应商信息ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_splb.Name, UC_Btn_Down_base_splb2.Name
                商品类别ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_gyslb.Name
                供应商类别ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_ywdjbz.Name, UC_Btn_Down_base_ywdjbz2.Name
                业务单据的备注ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_sllb.Name
                收入类别ToolStripMenuItem_Click(sender, e)
            Case UC_Btn_Down_base_fylb.Name
                费用类别ToolStripMenuItem_Click(sender, e)
            ' gsxx here reaches the same handler as Uc_Btn_Mid_gsxx in the middle panel, so both
            ' panels open the same company-information screen.
            Case UC_Btn_Down_base_gsxx.Name
                公司信息ToolStripMenuItem_Click(sender, e)
            ' ygxx likewise shares its target with the middle-panel ygxx button.
            Case UC_Btn_Down_base_ygxx.Name
                员工信息与权限ToolStripMenuItem_Click(sender, e)
            ' about is the final Case; any other name falls through the Select and does nothing.
            Case UC_Btn_Down_base_about.Name
                关于系统ToolStripMenuItem_Click(sender, e)
        End Select
    End Sub

End Class
