' Handles the main window's menu and shortcut clicks for inventory, purchasing, sales, members,
' finance and maintenance. Each handler either passes a fixed key to a shared helper (Set_Lb,
' Set_info, the Creat_New_Windows_ family, Chg_Yg, 移回单据, Cls_ALL_data) or creates and opens a
' form. Forms that take a work state get it through Set_Window_Work_State, and they are shown only
' when that call returns True; otherwise they are disposed without being seen. Some windows are
' looked up first with MyProg.Check_WinForm_Open and brought forward rather than opened twice.
' Destructive maintenance actions go through a frmenter prompt, an OC_Check_Ygqx check and a
' Yes/No confirmation, in that order, before calling CNmain.RunSql.
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 弹出相应的属性设置窗体
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 其它属性1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其它属性1ToolStripMenuItem.Click
        ' This goes to Set_Lb, whereas the attribute handlers below go to Set_info, so this
        ' attribute is set up through a different helper.
        Set_Lb("其它属性1")
    End Sub
    Private Sub 其它属性2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Set_Lb("其它属性2")
    End Sub
    Private Sub 信用等级ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 信用等级ToolStripMenuItem.Click
        ' The Set_info handlers differ only in the key string they pass, so wiring another menu
        ' item to a handler with its own key adds another list.
        Set_info("信用等级")
    End Sub
    Private Sub 经营范围ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 经营范围ToolStripMenuItem.Click
        Set_info("经营范围")
    End Sub
    Private Sub 货款结算方式ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 货款结算方式ToolStripMenuItem.Click
        Set_info("货款结算方式")
    End Sub
    Private Sub 发货方式ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 发货方式ToolStripMenuItem.Click
        Set_info("发货方式")
    End Sub
    Private Sub 业务单据的备注ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 业务单据的备注ToolStripMenuItem.Click
        Set_info("业务单据的备注")
    End Sub
    Private Sub 进货出货方式ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 进货出货方式ToolStripMenuItem.Click
        Set_info("进货出货方式")
    End Sub
    Private Sub 出版社ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 出版社ToolStripMenuItem.Click
        ' The key is not the menu text: the 出版社 item passes 商品出版社, and the 版次, 著作, 译者 and 开本 items
        ' below carry the same 商品 prefix.
        Set_info("商品出版社")
    End Sub
    Private Sub 版次ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 版次ToolStripMenuItem.Click
        Set_info("商品版次")
    End Sub
    Private Sub 著作ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 著作ToolStripMenuItem.Click
        Set_info("商品著作")
    End Sub
    Private Sub 译者ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 译者ToolStripMenuItem.Click
        Set_info("商品译者")
    End Sub
    Private Sub 开本ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 开本ToolStripMenuItem.Click
        Set_info("商品开本")
    End Sub
    Private Sub 库存盘点ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 库存盘点ToolStripMenuItem1.Click, 库存盘点ToolStripMenuItem.Click
        ' Both stocktake menu items share this handler. The form is created with True and put into
        ' the 新增 state; this is the only 新增 handler that also passes a second True argument.
        Dim frm As New frmkcpd(True)
        ' If the form is already disposed right after construction, the empty Then branch does
        ' nothing, so the form is neither prepared nor shown.
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            ' False means the form could not enter the new-entry state, so it is disposed without
            ' ever being shown; only True reaches Show.
            If frm.Set_Window_Work_State("新增", True) = False Then
                frm.Dispose()
            Else
                frm.Show()
            End If

        End If
    End Sub
    Private Sub 库存报损ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 库存报损ToolStripMenuItem1.Click, 库存报损ToolStripMenuItem.Click
        ' This uses the same create, set 新增, then show-or-dispose sequence as the stocktake
        ' handler, here for the loss form; the excess form below repeats it.
        Dim frm As New frmkcbs(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            If frm.Set_Window_Work_State("新增") = False Then
                frm.Dispose()
            Else
                frm.Show()
            End If

        End If
    End Sub
    Private Sub 库存报溢ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 库存报溢ToolStripMenuItem1.Click, 库存报溢ToolStripMenuItem.Click
        Dim frm As New frmkcby(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            If frm.Set_Window_Work_State("新增") = False Then
                frm.Dispose()
            Else
                frm.Show()
            End If

        End If
    End Sub
    Private Sub 库存转仓ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 库存转仓ToolStripMenuItem1.Click, 库存转仓ToolStripMenuItem.Click
        ' The transfer form takes no constructor argument and no work state, so it is shown as
        ' soon as it exists and is not disposed.
        Dim frm As New frmkczc_admin
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.Show()
        End If
    End Sub

    Private Sub 采购进货ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 采购进货ToolStripMenuItem1.Click, 快捷键_采购进货.Click
        ' Purchase, prepayment, payment and sales documents all open through the
        ' Creat_New_Windows_ helpers, each called with an empty string. Here a shortcut button
        ' shares the handler with the menu item.
        Creat_New_Windows_Cg_jh("")
    End Sub

    Private Sub 采购退货ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 采购退货ToolStripMenuItem.Click
        Creat_New_Windows_Cg_th("")
    End Sub

    Private Sub 采购预付ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 采购预付ToolStripMenuItem.Click
        Creat_New_Windows_Cgyf("")
    End Sub

    Private Sub 采购付款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 采购付款ToolStripMenuItem.Click
        Creat_New_Windows_Cgfk("")
    End Sub

    Private Sub 销售预收ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 销售预收ToolStripMenuItem.Click
        Creat_New_Windows_Xsys("")
    End Sub

    Private Sub 销售收款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 销售收款ToolStripMenuItem.Click
        Creat_New_Windows_Xssk("")
    End Sub

    Private Sub 批发销售ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批发销售ToolStripMenuItem1.Click, 快捷键_批发销售.Click
        Creat_New_Windows_pf_xs("")
    End Sub

    Private Sub 批发退货ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批发退货ToolStripMenuItem1.Click
        Creat_New_Windows_pf_th("")
    End Sub

    Private Sub 会员信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 会员信息ToolStripMenuItem.Click, 快捷键_会员信息.Click

        ' This looks for an already open member-search window first. The lookup key comes from
        ' frmhyxx_find.Name, not from a literal string as in the other lookups.
        Dim o = MyProg.Check_WinForm_Open(frmhyxx_find.Name)
        If IsNothing(o) = False Then
            ' If the found object is not a frmhyxx_find, the cast throws, the empty Catch swallows
            ' the error, and control falls through to create a new window.
            Try
                DirectCast(o, frmhyxx_find).WindowState = FormWindowState.Normal
                DirectCast(o, frmhyxx_find).TopLevel = True
                DirectCast(o, frmhyxx_find).Focus()
                ' Leaving here keeps a single member-search window: the existing one is restored
                ' to Normal and focused instead of a second one being made.
                Exit Sub
            Catch ex As Exception

            End Try
        End If
        Dim frm As New frmhyxx_find
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        ' The member-search form gets an empty work state; as with the other forms, a False result
        ' disposes it unseen.
        If frm.Set_Window_Work_State("") = False Then
            frm.Dispose()
            Exit Sub
        End If
        frm.Show()

    End Sub

    Private Sub 系统设置ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统设置ToolStripMenuItem1.Click
        ' Each click creates a new settings window and shows it non-modally, with no lookup for
        ' one that is already open.
        Dim frm As New frmset
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.Show()
        End If
    End Sub
    '前台零售
    Private Sub 前台零售ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 前台零售ToolStripMenuItem1.Click, 快捷键_前台零售.Click

        ' An existing front-desk window is restored Maximized and made Visible again, so an
        ' instance that was hidden is reused instead of rebuilt.
        Dim o = MyProg.Check_WinForm_Open("frmqt")
        If IsNothing(o) = False Then
            Try
                DirectCast(o, frmqt).WindowState = FormWindowState.Maximized
                DirectCast(o, frmqt).TopLevel = True
                DirectCast(o, frmqt).Visible = True
                DirectCast(o, frmqt).Focus()
                Exit Sub
            Catch ex As Exception

            End Try
        End If
        Dim frm As New frmqt(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.Show()
        ' TopLevel is set after Show, matching what the reuse branch above sets.
        frm.TopLevel = True
    End Sub

    Private Sub 公司信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 公司信息ToolStripMenuItem.Click
        Dim frm As New FrmSet_gsxx(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            ' ShowDialog blocks until the company dialog closes. A modal form is hidden, not
            ' disposed, when it closes, so Dispose releases it here.
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub

    Private Sub 更换操作员ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更换操作员ToolStripMenuItem.Click
        Chg_Yg(False)
    End Sub

    Private Sub 零售活动定义ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 零售活动定义ToolStripMenuItem.Click
        Dim frm As New frmqt_hd
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.Show()
        End If
    End Sub

    Private Sub 系统日志ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统日志ToolStripMenuItem1.Click, 系统日志ToolStripMenuItem.Click
        Dim frm As New frmreport_sysrec
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.Show()
        End If
    End Sub

    Private Sub 会员合并ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 会员合并ToolStripMenuItem.Click
        ' The member dialogs below run modally, so this handler does not return until each one
        ' closes.
        Dim frm As New frmhyxx_hb(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.ShowDialog()
        End If
    End Sub

    Private Sub 使用积分ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 使用积分ToolStripMenuItem.Click
        ' The points-use, points-add and cancel-use forms are created with False, while merge and
        ' recharge are created with True.
        Dim frm As New frmhyxx_jf_use(False)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.ShowDialog()
        End If
    End Sub

    Private Sub 增加积分ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 增加积分ToolStripMenuItem.Click
        Dim frm As New frmhyxx_jf_add(False)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.ShowDialog()
        End If
    End Sub

    Private Sub 撤消使用积分ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 撤消使用积分ToolStripMenuItem.Click
        Dim frm As New frmhyxx_jf_canceluse(False)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.ShowDialog()
        End If
    End Sub

    Private Sub 会员充值ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 会员充值ToolStripMenuItem.Click
        Dim frm As New frmhyxx_hycz(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.ShowDialog()
        End If
    End Sub

    Private Sub 商品查询ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品查询ToolStripMenuItem.Click, 快捷键_商品档案.Click
        ' Product search follows the work-state pattern with an empty state string.
        Dim frm As New frmDoc_Find()
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            If frm.Set_Window_Work_State("") = False Then
                frm.Dispose()
            Else
                frm.Show()
            End If
        End If
    End Sub

    Private Sub 非正常退出的单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 非正常退出的单据ToolStripMenuItem1.Click, 非正常退出的单据ToolStripMenuItem.Click
        ' This is the same restore-and-focus-or-create flow as member search, looked up by the
        ' literal name frmabort.
        Dim o = MyProg.Check_WinForm_Open("frmabort")
        If IsNothing(o) = False Then
            Try
                DirectCast(o, frmabort).WindowState = FormWindowState.Normal
                DirectCast(o, frmabort).TopLevel = True
                DirectCast(o, frmabort).Focus()
                Exit Sub
            Catch ex As Exception

            End Try
        End If
        Dim frm As New frmabort
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If

        frm.Show()
        frm.TopLevel = True

    End Sub

    Private Sub 其它收入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其它收入ToolStripMenuItem.Click
        ' The income and expense forms open in the 新增 state and are disposed unseen if that state
        ' is refused.
        Dim frm As New frmqtsr(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            If frm.Set_Window_Work_State("新增") = False Then
                frm.Dispose()
            Else
                frm.Show()
            End If
        End If
    End Sub

    Private Sub 费用支出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 费用支出ToolStripMenuItem.Click
        Dim frm As New frmfyzc(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            If frm.Set_Window_Work_State("新增") = False Then
                frm.Dispose()
            Else
                frm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the shortcut button is wired to this handler; the report opens modally.
    ''' </summary>
    Private Sub 经营报表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 快捷键_经营报表.Click
        Dim frm As New frmreport_jybb
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.ShowDialog()
        End If
    End Sub

    Private Sub 转帐ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转帐ToolStripMenuItem.Click
        Dim frm As New frmzz
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.Show()
        End If
    End Sub
    '结帐
    Private Sub 结帐ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 结帐ToolStripMenuItem.Click
        Dim frm As New frmjz(True)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.ShowDialog()
        End If
    End Sub

    Private Sub 系统重建ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统重建ToolStripMenuItem.Click, 系统重建ToolStripMenuItem1.Click
        ' The comparison reads as (ShowDialog = OK) = False, so any result other than OK, such as
        ' Cancel or closing the prompt, ends the handler.
        Dim fm1 As New frmenter("系统设置")
        If fm1.ShowDialog = Windows.Forms.DialogResult.OK = False Then Exit Sub
        Dim frm As New Frmsys_re_Creat
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.ShowDialog()
    End Sub

    Private Sub 清除所有表格的格式设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 清除所有表格的格式设置ToolStripMenuItem.Click, 清除所有表格的格式设置ToolStripMenuItem1.Click
        ' Clearing table formats uses the 表格设置 key for both the prompt and the OC_Check_Ygqx
        ' check; the price-deletion handlers use 系统设置.
        Dim fm1 As New frmenter("表格设置")
        If fm1.ShowDialog = Windows.Forms.DialogResult.OK = False Then Exit Sub
        ' Three gates run in order: the prompt, OC_Check_Ygqx, then a Yes/No box where No stops.
        ' Data is touched only after all three pass.
        If Mdl_相关函数_员工.OC_Check_Ygqx("表格设置", True, "") = False Then Exit Sub
        If MessageBox.Show("您确认现在要清除所有设置过的表格显示格式吗？" & vbCrLf & vbCrLf & "此操作会把表格显示格式还原成系统初始默认时的状态", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' Class_Col_Order is built with Nothing and an empty name only to reach Del_All_table.
            ' The saved formats are deleted first, and Read_DGV_Alig_Format_Width then reloads
            ' them, so the grid settings in memory match the emptied store.
            Dim m = New Class_Col_Order(Nothing, "")
            m.Del_All_table()
            Read_DGV_Alig_Format_Width()
            MessageBox.Show("操作成功！")
        Catch ex As Exception
            MessageBox.Show("操作失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 删除所有记忆的客户单价ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除所有记忆的客户单价ToolStripMenuItem.Click, 删除所有记忆的客户单价ToolStripMenuItem1.Click
        Dim fm1 As New frmenter("系统设置")
        If fm1.ShowDialog = Windows.Forms.DialogResult.OK = False Then Exit Sub
        If Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") = False Then Exit Sub
        If MessageBox.Show("你确认要删除所有客户的记忆单价信息吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' The statement has no WHERE clause, so one call removes every row of book批发折扣.
            CNmain.RunSql("delete * from book批发折扣")
            MessageBox.Show("操作成功！")
        Catch ex As Exception
            MessageBox.Show("操作失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 删除所有记忆的供应商单价ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除所有记忆的供应商单价ToolStripMenuItem.Click, 删除所有记忆的供应商单价ToolStripMenuItem1.Click
        Dim fm1 As New frmenter("系统设置")
        If fm1.ShowDialog = Windows.Forms.DialogResult.OK = False Then Exit Sub
        If Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") = False Then Exit Sub
        If MessageBox.Show("你确认要删除所有供应商的记忆单价信息吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' This follows the same gated pattern as the customer prices and empties book进货折扣.
            CNmain.RunSql("delete * from book进货折扣")
            MessageBox.Show("操作成功！")
        Catch ex As Exception
            MessageBox.Show("操作失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 删除所有分店的价格ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除所有分店的价格ToolStripMenuItem.Click, 删除所有分店的价格ToolStripMenuItem1.Click
        Dim fm1 As New frmenter("系统设置")
        If fm1.ShowDialog = Windows.Forms.DialogResult.OK = False Then Exit Sub
        If Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") = False Then Exit Sub
        If MessageBox.Show("你确认要删除所有商品的分店价格吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' Every row of 分店价格表 is removed, so the branch prices of all products go at once.
            CNmain.RunSql("delete * from 分店价格表")
            MessageBox.Show("操作成功！")
        Catch ex As Exception
            MessageBox.Show("操作失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 移出单据删除单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 移出单据删除单据ToolStripMenuItem1.Click, 移出单据删除单据ToolStripMenuItem.Click
        ' The only gate here is the frmenter prompt; after it the move-or-delete form opens
        ' non-modally.
        Dim fm1 As New frmenter("系统设置")
        If fm1.ShowDialog = Windows.Forms.DialogResult.OK = False Then Exit Sub
        Dim frm As New frmMoveORDel_DJ
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.Show()
    End Sub

    ''' <summary>
    ''' Both menu items run the parameterless 移回单据 routine.
    ''' </summary>
    Private Sub 移回单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 移回单据ToolStripMenuItem1.Click, 移回单据ToolStripMenuItem.Click
        移回单据()
    End Sub
    ''' <summary>
    ''' 清空所有的本系统的数据
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 清空所有数据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 清空所有数据ToolStripMenuItem.Click
        ' All clearing work is done inside Cls_ALL_data; this handler adds no prompt or
        ' confirmation of its own.
        Cls_ALL_data()
    End Sub

    Private Sub 关于系统ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于系统ToolStripMenuItem.Click, 关于系统ToolStripMenuItem1.Click
        ' The about box is shown modally, without the disposed check used elsewhere.
        Dim frm As New frmabout
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' 退出系统
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 退出系统ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出系统ToolStripMenuItem.Click, 快捷键_退出系统.Click
        ' Close raises the main form's FormClosing and FormClosed events, so any closing logic of
        ' frmmain runs just as it does for the window's close button.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 商品库存查询
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 商品库存查询ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 快捷键_商品库存查询.Click
        ' Only the 快捷键_商品库存查询 shortcut is wired here. Each click creates a new stock report and
        ' shows it non-modally.
        Dim frm As New frmreport_spkc
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.Show()
        End If
    End Sub

End Class
