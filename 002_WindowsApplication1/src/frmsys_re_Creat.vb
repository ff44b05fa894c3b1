' Rebuilds the business database by clearing its transaction tables and resetting or recalculating
' balances, on a form that first checks the current employee's permission for system settings. The
' OK handler confirms with the user, saves the opening-balance flag, opens one transaction on
' CNmain, and deletes every document table. It then applies each option on the form, either
' zeroing a value or handing recalculation to Class_hy, Class_Kh or Class_GYS. Success writes a
' log entry, commits, closes both connections and ends the process, while an exception or a failed
' recalculation rolls back and restores the saved flag.
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyProg

Public Class Frmsys_re_Creat

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Setting DialogResult closes the form when it was shown with ShowDialog, and reports the
        ' operation as cancelled.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        ' The prompt warns that the rebuild cannot be undone and advises a backup, and answering
        ' No leaves without touching the database.
        If MessageBox.Show("确认现在要开始重建系统吗？" & vbCrLf & "注:此操作不可撤消，建议先做好备份", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The flag is an in-memory variable that a database rollback cannot restore, so its old
        ' value is kept here for both failure paths to put back.
        Dim Sou_qcjz_flag As Integer = LOA_Int_qcjz_flag
        ' Every step up to the log entry runs in one transaction, so a step that fails rolls back
        ' the flag and every table already changed.
        CNmain.BeginTransaction()
        Try
            LOA_Int_qcjz_flag = 1
            ' Written before the first delete, inside the transaction. It is written again at the
            ' end.
            Write_sysinfo()

            ' Each of these statements empties its table completely. None is governed by an option
            ' on the form, so the same tables are cleared on every run.
            CNmain.RunSql("delete * from 报损单 ")
            CNmain.RunSql("delete * from 报损待审核单 ")
            CNmain.RunSql("delete * from 报溢单 ")
            CNmain.RunSql("delete * from 报溢待审核单 ")

            CNmain.RunSql("delete * from 调拨单 ")
            CNmain.RunSql("delete * from 调拨待审核单 ")

            CNmain.RunSql("delete * from 出入金记录 ")
            CNmain.RunSql("delete * from 费用支出 ")

            CNmain.RunSql("delete * from 付款单 ")
            CNmain.RunSql("delete * from 付款单明细 ")

            CNmain.RunSql("delete * from 会员充值记录表 ")
            CNmain.RunSql("delete * from 会员积分表 ")

            CNmain.RunSql("delete * from 进货明细表 ")
            CNmain.RunSql("delete * from 进货总表 ")

            CNmain.RunSql("delete * from 库存动态表 ")

            CNmain.RunSql("delete * from 零售明细表 ")
            CNmain.RunSql("delete * from 零售总表 ")

            CNmain.RunSql("delete * from 盘点单 ")
            CNmain.RunSql("delete * from 盘点过商品清单 ")
            CNmain.RunSql("delete * from 盘点待审核单 ")

            CNmain.RunSql("delete * from 批发明细表 ")
            CNmain.RunSql("delete * from 批发总表 ")

            CNmain.RunSql("delete * from 其它收入 ")

            CNmain.RunSql("delete * from 收款单 ")
            CNmain.RunSql("delete * from 收款单明细 ")

            CNmain.RunSql("delete * from 转仓单 ")
            CNmain.RunSql("delete * from 转仓待审核单 ")

            CNmain.RunSql("delete * from 结帐表_供应商 ")
            CNmain.RunSql("delete * from 结帐表_客户 ")
            CNmain.RunSql("delete * from 结帐表_日期 ")
            CNmain.RunSql("delete * from 结帐表_商品 ")

            CNmain.RunSql("delete * from 零售活动 ")
            CNmain.RunSql("delete * from 零售活动_捆绑销售 ")

            CNmain.RunSql("delete * from 分发客户 ")
            CNmain.RunSql("delete * from 分发客户的图书 ")
            CNmain.RunSql("delete * from 分发门店仓库 ")
            CNmain.RunSql("delete * from 分发门店仓库的图书 ")

            CNmain.RunSql("delete * from 租借记录表 ")
            CNmain.RunSql("delete * from 单据操作历史 ")

            CNmain.RunSql("delete * from 商品调拨数 ")

            CNmain.RunSql("delete * from 图书预订总表 ")
            CNmain.RunSql("delete * from 图书预订明细表 ")


            If optkc_save.Checked = False Then  '刻意不用另一个相反的checked属性，防止修改控价名引起程序出错
                ' Runs only when stock is not kept. It zeroes the quantities in the warehouse
                ' table, and both the quantity and the cost price in the book table.
                CNmain.RunSql("update  book仓库 set  数量=0  ")
                CNmain.RunSql("update bookinfo set 数量=0 ,成本单价=0  ")

            End If

            ' Runs on every rebuild, whatever the stock option. It blanks the last-change and
            ' last-purchase times, zeroes the last purchase price, and stamps the creation time
            ' with the current time in OC_format_DateTime.
            CNmain.RunSql("update bookinfo set 最后变更时间='',最后进货时间='',建档时间='" & Now.ToString(OC_format_DateTime) & "',最后进货价=0")

            If optkhdj_cls.Checked Then CNmain.RunSql("delete * from book批发折扣  ")
            If optgysdj_cls.Checked Then CNmain.RunSql("delete * from book进货折扣  ")

            If optydd_cls.Checked Then
                CNmain.RunSql("delete * from 批发待审核单总表  ")
                CNmain.RunSql("delete * from 批发待审核单明细表  ")
                CNmain.RunSql("delete * from 进货待审核单总表  ")
                CNmain.RunSql("delete * from 进货待审核单明细表  ")
            End If


            If opthyljje_cls.Checked Then
                CNmain.RunSql("update 会员信息 set 消费累计金额=0, 消费次数=0")
            End If


            If opthyjf_cls.Checked Then
                CNmain.RunSql("update 会员信息 set 积分点数=0 ")
            Else
                Dim hy_obj As New Class_hy
                ' The keep branches hand the recalculation to the class routine. A False result
                ' jumps to EXIT_SUB, where tables already emptied are restored and no message is
                ' shown.
                If hy_obj.Sys_re_Creat_JF = False Then GoTo EXIT_SUB
            End If

            If opthyknye_cls.Checked Then
                CNmain.RunSql("update 会员信息 set 卡内余额=0 ")
            Else
                Dim hy_obj As New Class_hy
                If hy_obj.Sys_re_Creat_knye = False Then GoTo EXIT_SUB
            End If


            If optjsfsje_cls.Checked Then
                CNmain.RunSql("update [结算方式] set [金额]=0  ")
            Else
                ' For each settlement method, the current amount is read first and then zeroed. A
                ' non-zero amount is then recorded again as a cash record of type Qcjz marked as
                ' an opening amount. For example, a method holding 500 is set to 0 and gets one
                ' record of 500, while a method holding 0 gets none. An empty name list skips the
                ' loop.
                Dim je As Decimal = 0
                For i = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                    je = Get_JSFS_Je(SysVal_Jsfs_name(i))
                    Jsfs_Je_Set_0(SysVal_Jsfs_name(i))
                    If je <> 0 Then
                        ' A False result from adding the record abandons the whole rebuild through
                        ' EXIT_SUB.
                        If Crjjr_Add(New _DJStruct_Crjjr() With {.DjType = YwDj_Type.Qcjz, _
                                                                 .DjType_djbh = "", _
                                                                 .gh = OC_Curr_Gh, _
                                                                 .Hykh = "", _
                                                                 .je = je, _
                                                                 .StoreName = OC_Curr_StoreName, _
                                                                 .Jsfs = SysVal_Jsfs_name(i), _
                                                                 .Rq = Now, _
                                                                 .Ywy = "", _
                                                                 .Bz = "结算方式-期初金额", _
                                                                 .Jqbh = OC_Curr_jqbh, _
                                                                 .Jsr = ""}) = False Then GoTo EXIT_SUB
                    End If
                Next

            End If


            If optdjbh_cls.Checked Then
                ' Document numbering restarts at 1 for every definition, and the daily counters
                ' for purchases and wholesale restart at 1.
                CNmain.RunSql("update 单据编号定义 set 当前流水号=1")
                CNmain.RunSql("update 当日流水号 set 进货当日流水号=1,批发当日流水号=1")
            End If

            If optkhysk_cls.Checked Then
                ' Clearing resets the customer totals, received amounts, prepayments and rounding
                ' totals. Keeping them instead calls the customer class to recalculate, and a
                ' False result abandons the rebuild.
                CNmain.RunSql("update 客户信息 set 总金额=0,已收款=0,已预收=0,总去零=0")
            Else
                Dim kh_obj As New Class_Kh
                If kh_obj.Sys_re_creat_ysk = False Then GoTo EXIT_SUB
            End If

            If optgysyfk_cls.Checked Then
                ' Applies the same clear-or-recalculate choice to supplier totals, paid amounts,
                ' prepayments and rounding totals.
                CNmain.RunSql("update 供应商信息 set 总金额=0,已付款=0,已预付=0,总去零=0")
            Else
                Dim gys_obj As New Class_GYS
                If gys_obj.Sys_re_creat_yfk = False Then GoTo EXIT_SUB
            End If


            LOA_Int_qcjz_flag = 1
            Write_sysinfo()

            ' The log entry is part of the transaction, so it is committed together with the
            ' rebuild or not at all.
            Sysrec_Add(Now, OC_Curr_Gh, "系统重建")
            CNmain.Commit()

            Me.Cursor = Cursors.Default
            MessageBox.Show("系统重建成功,系统将自动终止，请重新进入！")
            ' The flag is cleared before the connections are closed and End stops the whole
            ' process, so the user must start the program again, as the message says.
            Close_Window_Prompt_Flag = False

            CNmain.Close()
            CNsys.Close()
            End
        Catch ex As Exception
            ' The rollback comes before the flag and cursor are restored, so the database and the
            ' in-memory flag both return to their state before the click.
            CNmain.Rollback()
            LOA_Int_qcjz_flag = Sou_qcjz_flag
            Me.Cursor = Cursors.Default
            ' This handler undoes every statement that already ran, then shows the error and
            ' returns.
            MsgBox("系统重建失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Exit Sub
' Reached only from a failed keep branch. It undoes every statement that already ran and
' restores the cursor, and the form stays open.
EXIT_SUB:
        CNmain.Rollback()
        LOA_Int_qcjz_flag = Sou_qcjz_flag
        Me.Cursor = Cursors.Default
    End Sub

End Class
