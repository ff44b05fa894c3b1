' Routes keystrokes on the sales form to configurable shortcut actions. The KeyPress handler turns
' Ctrl+letter control characters into names such as "Ctrl + A". It passes a few punctuation keys
' and the space bar on as their own text, and Proc_ShortCutKeys acts on the result. Bindings live
' in two parallel arrays shared across the class: LS_ShortCutKeys holds the key text and
' LS_ShortCutKeys_Name holds the action at the same index. Most actions first check that their
' button and menu item are enabled, then call the same Click handler the mouse uses. Option
' Compare Text makes the string = and Select Case comparisons below case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports WindowsApplication1.Myywh.Mdl_应收付款单
Imports WindowsApplication1.MyReport.Mdl_报表基础服务
Imports WindowsApplication1.MyReport
Imports WindowsApplication1.Myhc
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MySqlHelper.MySqlHelper
Imports WindowsApplication1.Myyhq
Imports System.Math
Imports System.Media
Imports WindowsApplication1.MyPrint_and_Prnset.Mdl_PrintPage

Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_会员
Imports WindowsApplication1.Myhc.Mdl_保存会员消费记录
Imports WindowsApplication1.Myjcsj.Mdl_商品资料常用名称
Imports WindowsApplication1.Myjcsj.Mdl_商品资料基础数据
Imports WindowsApplication1.MyZdhk.Mdl_POS_BankPay.Clsalipay
Imports WindowsApplication1.MyZdhk.Clsweixin
Imports System.IO.Ports
Imports WindowsApplication1.MyZdhk.MdlSerialport
Imports System.Text
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Imports WindowsApplication1.mysaledb.Mdl_销售单资料
Imports WindowsApplication1.MyPrint_and_Prnset
Imports WindowsApplication1.Myjcsj
Imports WindowsApplication1.Myywh
Imports WindowsApplication1.Myjxc.Mdl_进销存基础函数
Imports WindowsApplication1.MyZdhk.Mdl_POS_BankPay
Imports WindowsApplication1.MyZdhk


Imports System.Management
Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Alt is tested first but only shows a test message. The Else further down belongs to the Ctrl
    ''' test, not this one, so an Alt keystroke still falls through to the punctuation Select Case.
    ''' </summary>
    Private Sub frmqt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' The = comparison matches only when Alt is the sole modifier held; Alt+Shift or Ctrl+Alt
        ' do not enter this branch.
        If Control.ModifierKeys = Keys.Alt Then
            ' Encoding.Default converts the character with the system ANSI code page and only the
            ' first byte is kept. For the low control codes this byte equals the character code.
            Dim Tmp_b As Byte = System.Text.Encoding.Default.GetBytes(e.KeyChar)(0)

            ' CByte("1") converts the string to the number 1, not to the character '1', so this
            ' compares against character code 1.
            If Tmp_b = CByte("1") Then
                MessageBox.Show("Alt + A")
            End If

        End If

        ' With Ctrl as the only modifier, Windows delivers letters as control characters: A is 1,
        ' B is 2, and so on up to Z as 26. Each code is mapped back to its letter name; for
        ' example Ctrl+S arrives as code 19 and is dispatched as "Ctrl + S". A code outside 1 to
        ' 26 matches no branch and does nothing.
        If Control.ModifierKeys = Keys.Control Then
            Dim Tmp_b As Byte = System.Text.Encoding.Default.GetBytes(e.KeyChar)(0)
            If Tmp_b = CByte("1") Then
                Proc_ShortCutKeys("Ctrl + A")
            ElseIf Tmp_b = CByte("2") Then
                Proc_ShortCutKeys("Ctrl + B")
            ElseIf Tmp_b = CByte("3") Then
                Proc_ShortCutKeys("Ctrl + C")
            ElseIf Tmp_b = CByte("4") Then
                Proc_ShortCutKeys("Ctrl + D")
            ElseIf Tmp_b = CByte("5") Then
                Proc_ShortCutKeys("Ctrl + E")
            ElseIf Tmp_b = CByte("6") Then
                Proc_ShortCutKeys("Ctrl + F")
            ElseIf Tmp_b = CByte("7") Then
                Proc_ShortCutKeys("Ctrl + G")
            ElseIf Tmp_b = CByte("8") Then
                Proc_ShortCutKeys("Ctrl + H")
            ElseIf Tmp_b = CByte("9") Then
                Proc_ShortCutKeys("Ctrl + I")
            ElseIf Tmp_b = CByte("10") Then
                ' CByte("10") is again a number, the code Ctrl+J produces. Each later branch
                ' follows the same rule: code equals the letter's position in the alphabet.
                Proc_ShortCutKeys("Ctrl + J")
            ElseIf Tmp_b = CByte("11") Then
                Proc_ShortCutKeys("Ctrl + K")
            ElseIf Tmp_b = CByte("12") Then
                Proc_ShortCutKeys("Ctrl + L")
            ElseIf Tmp_b = CByte("13") Then
                Proc_ShortCutKeys("Ctrl + M")
            ElseIf Tmp_b = CByte("14") Then
                Proc_ShortCutKeys("Ctrl + N")
            ElseIf Tmp_b = CByte("15") Then
                Proc_ShortCutKeys("Ctrl + O")
            ElseIf Tmp_b = CByte("16") Then
                Proc_ShortCutKeys("Ctrl + P")
            ElseIf Tmp_b = CByte("17") Then
                Proc_ShortCutKeys("Ctrl + Q")
            ElseIf Tmp_b = CByte("18") Then
                Proc_ShortCutKeys("Ctrl + R")
            ElseIf Tmp_b = CByte("19") Then
                Proc_ShortCutKeys("Ctrl + S")
            ElseIf Tmp_b = CByte("20") Then
                Proc_ShortCutKeys("Ctrl + T")
            ElseIf Tmp_b = CByte("21") Then
                Proc_ShortCutKeys("Ctrl + U")
            ElseIf Tmp_b = CByte("22") Then
                Proc_ShortCutKeys("Ctrl + V")
            ElseIf Tmp_b = CByte("23") Then
                Proc_ShortCutKeys("Ctrl + W")
            ElseIf Tmp_b = CByte("24") Then
                Proc_ShortCutKeys("Ctrl + X")
            ElseIf Tmp_b = CByte("25") Then
                Proc_ShortCutKeys("Ctrl + Y")
            ElseIf Tmp_b = CByte("26") Then
                Proc_ShortCutKeys("Ctrl + Z")
            End If

        Else
            ' Without Ctrl held, only these seven characters are candidate shortcuts; every other
            ' key is left for the focused control to handle as normal typing.
            Select Case e.KeyChar
                Case "+"
                    ' Handled is set only when the key is actually bound, so an unbound '+' is
                    ' still typed into the focused box while a bound one is consumed.
                    ' Proc_ShortCutKeys is called either way; with no binding its loop finds no
                    ' match and does nothing.
                    If Check_ShortCutKyes_Use("+") Then
                        e.Handled = True
                    End If

                    Proc_ShortCutKeys("+")
                Case "/"
                    If Check_ShortCutKyes_Use("/") Then
                        e.Handled = True
                    End If

                    Proc_ShortCutKeys("/")
                Case "*"
                    If Check_ShortCutKyes_Use("*") Then
                        e.Handled = True
                    End If

                    Proc_ShortCutKeys("*")
                Case "-"
                    If Check_ShortCutKyes_Use("-") Then
                        e.Handled = True
                    End If

                    Proc_ShortCutKeys("-")
                Case "="
                    If Check_ShortCutKyes_Use("=") Then
                        e.Handled = True
                    End If

                    Proc_ShortCutKeys("=")
                Case "\"
                    If Check_ShortCutKyes_Use("\") Then
                        e.Handled = True
                    End If

                    Proc_ShortCutKeys("\")
                Case " "
                    ' The space bar is stored in the bindings under the name 空格 rather than as "
                    ' ", so both the check and the dispatch use that name.
                    If Check_ShortCutKyes_Use("空格") Then
                        e.Handled = True
                    End If

                    Proc_ShortCutKeys("空格")
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Returns True at the first binding whose key text equals PressKey ignoring case, and False
    ''' when none match. The loop bound comes from LS_ShortCutKeys_Name, but the value read is from
    ''' LS_ShortCutKeys. Both arrays must therefore be set, with LS_ShortCutKeys at least as long as
    ''' the name array.
    ''' </summary>
    Private Function Check_ShortCutKyes_Use(ByVal PressKey As String) As Boolean
        '给被按键的是否使用了快捷键
        Dim I As Integer

        For I = 0 To LS_ShortCutKeys_Name.GetUpperBound(0)
            If LS_ShortCutKeys(I).ToUpper = PressKey.ToUpper Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Runs every action bound to PressKey. The loop does not stop at the first match, so a key
    ''' bound to several actions runs each one in array order. However, an Exit Sub in any guard
    ''' below leaves the whole method, so bindings later in the array for the same key are skipped
    ''' as well.
    ''' </summary>
    Private Sub Proc_ShortCutKeys(ByVal PressKey As String)
        '处理具体的快捷键

        '给被按键的是否使用了快捷键
        Dim I As Integer

        Dim ciuyan_info() As String

        For I = 0 To LS_ShortCutKeys_Name.GetUpperBound(0)
            If LS_ShortCutKeys(I).ToUpper = PressKey.ToUpper Then

                ' The action name at the same index picks the work to do. A name not listed here
                ' matches no Case and is silently ignored.
                Select Case LS_ShortCutKeys_Name(I)
                    Case "业务模式【销售】"
                        ' A disabled radio button means the mode cannot change right now, so the
                        ' shortcut obeys the same restriction as a mouse click. False selects sale
                        ' mode here, and True below selects return mode.
                        If optxs.Enabled = False Then
                            Exit Sub
                        End If
                        Chg_Sale_Mode(False)
                    Case "业务模式【退货】"
                        If optth.Enabled = False Then
                            Exit Sub
                        End If
                        Chg_Sale_Mode(True)

                    Case "选择业务员"
                        ' Acts only while the salesperson box is shown. The employees for
                        ' OC_Curr_StoreName are fetched first; Nothing means there is no list to
                        ' choose from, so the box is left unchanged.
                        If cmbywy.Visible = True Then
                            ciuyan_info = Get_all_StoreName_Look_yg_arr(OC_Curr_StoreName, False)

                            If ciuyan_info Is Nothing Then
                                Exit Sub
                            End If

                            ' The name returned by the picker replaces the box text; the picker
                            ' receives the employee list and the caption text.
                            cmbywy.Text = Selct_btn_info_RetMC(ciuyan_info, "选择业务员", "")
                        End If

                    Case "选择出货仓库"
                        If cmbck.Visible = True Then
                            ' The picker opens preset with the current warehouse text, and its
                            ' cmblb text is copied back only on OK. Cancelling keeps the previous
                            ' warehouse.
                            Dim frm_cho As New FrmSelect_Info("仓库", cmbck.Text, Nothing)


                            If frm_cho.ShowDialog = Windows.Forms.DialogResult.OK Then
                                cmbck.Text = frm_cho.cmblb.Text

                            End If
                            ' A form shown with ShowDialog is not disposed when it closes, so it
                            ' is released here once its result has been read. The remark picker
                            ' below follows the same pattern.
                            frm_cho.Dispose()


                        End If
                    Case "录入单据备注"
                        If cmbdjbz.Visible = True Then
                            Dim frm_cho_bz As New FrmSelect_Info("备注", cmbdjbz.Text, Nothing)
                            If frm_cho_bz.ShowDialog = Windows.Forms.DialogResult.OK Then

                                cmbdjbz.Text = frm_cho_bz.cmblb.Text

                            End If
                            frm_cho_bz.Dispose()

                        End If

                    Case "光标跳转到【编号/条码】框"
                        ' Moves input focus so the next scanned or typed code goes into the item
                        ' code box.
                        txtbhtm.Focus()
                    Case "改变数量的默认状态"
                        ' Each press flips the checkbox, so pressing the key twice restores the
                        ' original state; the print-receipt toggle below behaves the same way.
                        chkdefault_sl.Checked = Not chkdefault_sl.Checked
                    Case "改变打印小票状态"
                        chkprn.Checked = Not chkprn.Checked
                    Case "商品查询"
                        ' From here on, most actions check both the toolbar button and its menu
                        ' item. If either one is disabled the shortcut does nothing, so a key can
                        ' never reach a function the screen has turned off. The Click handler is
                        ' then called directly with Me and Nothing, so those handlers must not
                        ' rely on their EventArgs.
                        If btndoc_find.Enabled = False Or MnuDoc_Find.Enabled = False Then
                            Exit Sub
                        End If

                        btndoc_find_Click(Me, Nothing)
                    Case "会员消费"
                        If btnhyk.Enabled = False Or MnuHyk.Enabled = False Then
                            Exit Sub
                        End If

                        btnhyk_Click(Me, Nothing)
                    Case "查看活动"
                        If BtnSelectHD.Enabled = False Or MnuSelectHd.Enabled = False Then
                            Exit Sub
                        End If

                        BtnSelectHD_Click(Me, Nothing)
                    Case "更改数量"
                        If btnchgSL.Enabled = False Or MnuChgSL.Enabled = False Then
                            Exit Sub
                        End If

                        btnchgSL_Click(Me, Nothing)
                    Case "单品打折"
                        If btndpzk.Enabled = False Or mnudpzk.Enabled = False Then
                            Exit Sub
                        End If

                        btndpzk_Click(Me, Nothing)
                    Case "整单打折"
                        If btnjyzk.Enabled = False Or mnujyzk.Enabled = False Then
                            Exit Sub
                        End If

                        btnjyzk_Click(Me, Nothing)
                    Case "删除商品"
                        If btndel.Enabled = False Or mnudel.Enabled = False Then
                            Exit Sub
                        End If

                        btndel_Click(Me, Nothing)
                    Case "赠送商品"
                        If BtnZsSp.Enabled = False Or MnuZsSp.Enabled = False Then
                            Exit Sub
                        End If

                        BtnZsSp_Click(Me, Nothing)
                    Case "取消交易"
                        If btnqxjy.Enabled = False Or mnuqxjy.Enabled = False Then
                            Exit Sub
                        End If

                        btnqxjy_Click(Me, Nothing)
                    Case "按单退货"
                        If BtnTh_SOu_Djbh.Enabled = False Or MNUTh_SOu_Djbh.Enabled = False Then
                            Exit Sub
                        End If
                        BtnTh_SOu_Djbh_Click(Me, Nothing)
                    Case "修改整单金额"
                        If BtnChg_ZD_Je.Enabled = False Or MnuChg_ZD_Je.Enabled = False Then
                            Exit Sub
                        End If

                        BtnChg_ZD_Je_Click(Me, Nothing)
                    Case "合计抹零"
                        If btnhjje_del_xsd.Enabled = False Or Mnuhjje_del_xsd.Enabled = False Then
                            Exit Sub
                        End If
                        btnhjje_del_xsd_Click(Me, Nothing)
                    Case "交易结算"
                        ' Settlement has no enabled check and always runs. The same holds for the
                        ' calculator, the device, parameter and table settings, the function list,
                        ' exit and the member details view.
                        BtnJs_cash_Click(Me, Nothing)
                    Case "出金"
                        If BtnCj.Enabled = False Or MnuCj.Enabled = False Then
                            Exit Sub
                        End If
                        btncj_Click(Me, Nothing)
                    Case "入金"
                        If BtnRj.Enabled = False Or MnuRj.Enabled = False Then
                            Exit Sub
                        End If
                        btnrj_Click(Me, Nothing)
                    Case "挂单"
                        If btnjygq.Enabled = False Or MnuJygq.Enabled = False Then
                            Exit Sub
                        End If
                        btnjygq_Click(Me, Nothing)
                    Case "取单"
                        If btnjytc.Enabled = False Or Mnujytc.Enabled = False Then
                            Exit Sub
                        End If
                        btnjytc_Click(Me, Nothing)
                    Case "打开钱箱"
                        If btnOpenCash.Enabled = False Or MnuOpenCash.Enabled = False Then
                            Exit Sub
                        End If
                        btnopencash_Click(Me, Nothing)
                    Case "预订书籍"
                        If BtnSjyd_new.Enabled = False Or MnuSjyd_new.Enabled = False Then
                            Exit Sub
                        End If

                        BtnSjyd_new_Click(Me, Nothing)
                    Case "预订取书"
                        If BtnSjyd_Qbook.Enabled = False Or MnuSjyd_Qbook.Enabled = False Then
                            Exit Sub
                        End If
                        BtnSjyd_Qbook_Click(Me, Nothing)
                    Case "重复打印小票"
                        If BtnRe_Prn.Enabled = False Or MnuRe_Prn.Enabled = False Then
                            Exit Sub
                        End If
                        BtnRe_Prn_Click(Me, Nothing)
                    Case "更换操作员"

                        If BtnChg_Gh.Enabled = False Or MnuChg_GH.Enabled = False Then
                            Exit Sub
                        End If
                        BtnChg_Gh_Click(Me, Nothing)
                    Case "锁住屏幕"
                        If btnLock_Screen.Enabled = False Or MnuLock_Screen.Enabled = False Then
                            Exit Sub
                        End If
                        btnlock_screen_Click(Me, Nothing)
                    Case "计算器"
                        btncomputer_Click(Me, Nothing)
                    Case "新增会员"
                        If BtnAddHy.Enabled = False Or MnuAddHy.Enabled = False Then
                            Exit Sub
                        End If
                        BtnAddHy_Click(Me, Nothing)
                    Case "导入商品清单"
                        If BtnIn_Sp.Enabled = False Or MnuIn_SP.Enabled = False Then
                            Exit Sub
                        End If
                        BtnIn_Sp_Click(Me, Nothing)
                    Case "查询零售记录"
                        If BtnLsjr_Find.Enabled = False Or MnuLsjr_Find.Enabled = False Then
                            Exit Sub
                        End If
                        BtnLsjr_FInd_Click(Me, Nothing)
                    Case "查询出入金记录"
                        If BtnCrjjr_Find.Enabled = False Or MnuCrjjr_Find.Enabled = False Then
                            Exit Sub
                        End If
                        BtnCrjjr_Find_Click(Me, Nothing)

                    Case "交班报表"
                        If BtnJbbb.Enabled = False Or MnuJbbb.Enabled = False Then
                            Exit Sub
                        End If
                        BtnJbbb_Click(Me, Nothing)
                    Case "设置外接设备"
                        BtnSet_Wjsb_Click(Me, Nothing)
                    Case "设置零售参数"
                        BtnSet_Para_Click(Me, Nothing)
                    Case "表格设置"

                        BtnSet_Table_Click(Me, Nothing)
                    Case "功能列表"

                        btnother_Click(Me, Nothing)
                    Case "退出零售"
                        btnexit_Click(Me, Nothing)
                    Case "积分换购"
                        If BtnUseHyJf.Enabled = False Or MnuUseHyJf.Enabled = False Then
                            Exit Sub
                        End If
                        BtnUseHyJf_Click(Me, Nothing)
                    Case "查看会员详情"
                        ' The member details handler is invoked the same way as the button
                        ' handlers, with Nothing for its event arguments.
                        lbhy_info_click(Me, Nothing)
                    Case "会员欠款结算"
                        If BtnHy_Lsqk_Js.Enabled = False Or MnuHy_Lsqk_Js.Enabled = False Then
                            Exit Sub
                        End If
                        BtnHy_Lsqk_Js_Click(Me, Nothing)


                    Case "会员充值"
                        If BtnHy_CZ.Enabled = False Or MnuHy_CZ.Enabled = False Then
                            Exit Sub
                        End If
                        BtnHy_CZ_Click(Me, Nothing)
                    Case "更改会员密码"
                        If BtnHy_Chg_pass.Enabled = False Or MnuHy_Chg_Pass.Enabled = False Then
                            Exit Sub
                        End If
                        BtnHy_Chg_pass_Click(Me, Nothing)

                    Case "新增商品"
                        If Btnaddsp.Enabled = False Or Mnuaddsp.Enabled = False Then
                            Exit Sub
                        End If
                        Btnaddsp_Click(Me, Nothing)
                    Case "无码商品"

                        ' Only btnwmsp's own state is tested here, so this action is blocked only
                        ' when that button is disabled.
                        If btnwmsp.Enabled = False Or btnwmsp.Enabled = False Then
                            Exit Sub
                        End If
                        btnwmsp_Click(Me, Nothing)
                End Select
            End If
        Next

    End Sub

#Disable Warning IDE1006 ' 命名样式
    ''' <summary>
    ''' The toolbar button, the menu item and the shortcut dispatched from Proc_ShortCutKeys all
    ''' open this same import menu. MousePosition gives screen coordinates, which is what Show(x, y)
    ''' expects. The menu therefore appears at the cursor wherever the request came from, including
    ''' a key press.
    ''' </summary>
    Private Sub BtnIn_Sp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnIn_Sp.Click, MnuIn_SP.Click
#Enable Warning IDE1006 ' 命名样式
        Me.ContextMenuStrip_In_Sp.Show(MousePosition.X, MousePosition.Y)
    End Sub

End Class
