' Builds the retail screen's function buttons and menu items from the 零售功能设置 settings table, and
' turns function-key and Alt+letter presses into shortcut strings. LS_BtnAndMenu_Load sizes the
' panel's buttons for touch or keyboard use and reads every settings row. For each row it renames
' the mapped control and its menu item and chooses which of the two is shown. Each row that has a
' shortcut goes into the parallel arrays LS_ShortCutKeys and LS_ShortCutKeys_Name. me_KeyDown
' builds strings such as "F5" or "Alt + Q" and passes them to Proc_ShortCutKeys. Option Compare
' Text makes this file's string comparisons, including the Select Case on function names, ignore
' case.
Option Compare Text

Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports System.Drawing
Imports System.Management

Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the settings rows in table order, so a later row naming the same function overwrites
    ''' the earlier row's text and visibility. Any exception stops the loop, but rows already
    ''' applied keep their changes.
    ''' </summary>
    Private Sub LS_BtnAndMenu_Load()
        ' Starts at -1 so the first row with a shortcut lands at array index 0.
        Dim LOC_INT_功能数量 As Integer = -1
        Dim LOC_STR_TEMP_SQLSTR As String = ""
        Dim LOC_DBRDR_TEMP_DBREADER As OleDbDataReader = Nothing
        ' The panel is hidden while its buttons are resized and relabelled; the Finally block
        ' decides its final visibility.
        Me.FlowLayoutPanel_Btn.Visible = False
        Try

            '调整功能按钮的大小，触屏状态下大一点，键盘的话，小一点

            For Each temp_ctl In Me.FlowLayoutPanel_Btn.Controls
                ' Only Button children are resized; any other control in the panel keeps its size.
                If TypeOf (temp_ctl) Is Button Then
                    ' Or evaluates both operands, so the touch-screen helper runs once per button
                    ' even when the checkbox is already ticked; either one being true selects the
                    ' larger size.
                    Dim LOC_BOOL_ZD_DISP_S As Boolean = MyProg.Mdl_公共子程序.Check_Is_TouchScreen_LS_Windows() Or chkTouchScreen.Checked
                    If LOC_BOOL_ZD_DISP_S = True Then
                        CType(temp_ctl, Button).Size = New Size(LOC_Int_Qtls_Fun_Btn_TouchScreen_Width, LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh)
                    Else
                        CType(temp_ctl, Button).Size = New Size(LOC_Int_Qtls_Fun_Btn_Width, LOC_Int_Qtls_Fun_Btn_Heigh)
                    End If
                End If

            Next

            LOC_STR_TEMP_SQLSTR = "select * from  零售功能设置  "

            If Not IsNothing(LOC_DBRDR_TEMP_DBREADER) Then LOC_DBRDR_TEMP_DBREADER.Close()
            ' RunSql gets the reader variable, and the loop reads whatever reader it leaves there;
            ' the Finally block closes it.
            CNsys.RunSql(LOC_STR_TEMP_SQLSTR, LOC_DBRDR_TEMP_DBREADER)
            While LOC_DBRDR_TEMP_DBREADER.Read
                Dim MyMNUFuncCtl As Object = Nothing
                Dim MyMNUFuncCtl_Text As ToolStripMenuItem = Nothing
                ' Compared as text, so case differences in 功能名称 still match. A name matching no
                ' case leaves both references Nothing, which skips the text and visibility steps
                ' but not the shortcut step.
                Select Case LOC_DBRDR_TEMP_DBREADER.Item("功能名称")
                    Case "业务模式【销售】"
                        MyMNUFuncCtl = optxs
                    Case "业务模式【退货】"
                        MyMNUFuncCtl = optth
                    ' The rows from here through the cursor-jump row map only a control and pair
                    ' no menu item with it.
                    Case "选择业务员"
                        MyMNUFuncCtl = LBYWY
                    Case "选择出货仓库"
                        MyMNUFuncCtl = LBCK
                    Case "录入单据备注"
                        MyMNUFuncCtl = LBDJBZ
                    Case "光标跳转到【编号/条码】框"
                        MyMNUFuncCtl = LBBHTM_Get_Focus

                    Case "改变数量的默认状态"
                        MyMNUFuncCtl = chkdefault_sl
                    Case "改变打印小票状态"
                        MyMNUFuncCtl = chkprn
                    Case "商品查询"
                        MyMNUFuncCtl = btndoc_find
                        MyMNUFuncCtl_Text = MnuDoc_Find
                    Case "会员消费"
                        MyMNUFuncCtl = btnhyk
                        MyMNUFuncCtl_Text = MnuHyk
                    Case "查看活动"
                        MyMNUFuncCtl = BtnSelectHD
                        MyMNUFuncCtl_Text = MnuSelectHd
                    Case "更改数量"
                        MyMNUFuncCtl = btnchgSL
                        MyMNUFuncCtl_Text = MnuChgSL
                    Case "单品打折"
                        MyMNUFuncCtl = btndpzk
                        MyMNUFuncCtl_Text = mnudpzk
                    Case "整单打折"
                        MyMNUFuncCtl = btnjyzk
                        MyMNUFuncCtl_Text = mnujyzk
                    Case "删除商品"
                        MyMNUFuncCtl = btndel
                        MyMNUFuncCtl_Text = mnudel
                    Case "赠送商品"
                        MyMNUFuncCtl = BtnZsSp
                        MyMNUFuncCtl_Text = MnuZsSp
                    Case "取消交易"
                        MyMNUFuncCtl = btnqxjy
                        MyMNUFuncCtl_Text = mnuqxjy
                    Case "按单退货"
                        MyMNUFuncCtl = BtnTh_SOu_Djbh
                        MyMNUFuncCtl_Text = MNUTh_SOu_Djbh
                    Case "修改整单金额"
                        MyMNUFuncCtl = BtnChg_ZD_Je
                        MyMNUFuncCtl_Text = MnuChg_ZD_Je

                    Case "交易结算"
                        MyMNUFuncCtl = BtnJs_Cash
                        MyMNUFuncCtl_Text = MnuJs_Cash
                    Case "出金"
                        MyMNUFuncCtl = BtnCj
                        MyMNUFuncCtl_Text = MnuCj
                    Case "入金"
                        MyMNUFuncCtl = BtnRj
                        MyMNUFuncCtl_Text = MnuRj


                    Case "挂单"
                        MyMNUFuncCtl = btnjygq
                        MyMNUFuncCtl_Text = MnuJygq
                    Case "取单"
                        MyMNUFuncCtl = btnjytc
                        MyMNUFuncCtl_Text = Mnujytc
                    Case "打开钱箱"
                        MyMNUFuncCtl = btnOpenCash
                        MyMNUFuncCtl_Text = MnuOpenCash
                    Case "预订书籍"
                        MyMNUFuncCtl = BtnSjyd_new
                        MyMNUFuncCtl_Text = MnuSjyd_new
                    Case "预订取书"
                        MyMNUFuncCtl = BtnSjyd_Qbook
                        MyMNUFuncCtl_Text = MnuSjyd_Qbook
                    Case "重复打印小票"
                        MyMNUFuncCtl = BtnRe_Prn
                        MyMNUFuncCtl_Text = MnuRe_Prn
                    Case "更换操作员"
                        MyMNUFuncCtl = BtnChg_Gh
                        MyMNUFuncCtl_Text = MnuChg_GH
                    Case "锁住屏幕"
                        MyMNUFuncCtl = btnLock_Screen
                        MyMNUFuncCtl_Text = MnuLock_Screen
                    Case "计算器"
                        MyMNUFuncCtl = BtnComputer
                        MyMNUFuncCtl_Text = MnuComputer
                    Case "新增会员"
                        MyMNUFuncCtl = BtnAddHy
                        MyMNUFuncCtl_Text = MnuAddHy
                    Case "导入商品清单"
                        MyMNUFuncCtl = BtnIn_Sp
                        MyMNUFuncCtl_Text = MnuIn_SP
                    Case "查询零售记录"
                        MyMNUFuncCtl = BtnLsjr_Find
                        MyMNUFuncCtl_Text = MnuLsjr_Find
                    Case "查询出入金记录"
                        MyMNUFuncCtl = BtnCrjjr_Find
                        MyMNUFuncCtl_Text = MnuCrjjr_Find
                    Case "交班报表"
                        MyMNUFuncCtl = BtnJbbb
                        MyMNUFuncCtl_Text = MnuJbbb
                    Case "设置外接设备"
                        MyMNUFuncCtl = BtnSet_Wjsb
                        MyMNUFuncCtl_Text = MnuSet_Wjsb
                    Case "设置零售参数"
                        MyMNUFuncCtl = BtnSet_Para
                        MyMNUFuncCtl_Text = MnuSet_Para
                    Case "表格设置"
                        MyMNUFuncCtl = BtnSet_Table
                        MyMNUFuncCtl_Text = MnuSet_Table
                    ' btnother has no paired menu item, so if its 显示方式 is something other than 按钮
                    ' or empty, the button is hidden and nothing is shown in its place.
                    Case "功能列表"
                        MyMNUFuncCtl = btnother
                    Case "退出零售"
                        MyMNUFuncCtl = btnexit
                        MyMNUFuncCtl_Text = MnuExit
                    Case "积分换购"
                        MyMNUFuncCtl = BtnUseHyJf
                        MyMNUFuncCtl_Text = MnuUseHyJf
                    Case "会员欠款结算"
                        MyMNUFuncCtl = BtnHy_Lsqk_Js
                        MyMNUFuncCtl_Text = MnuHy_Lsqk_Js
                    Case "会员充值"
                        MyMNUFuncCtl = BtnHy_CZ
                        MyMNUFuncCtl_Text = MnuHy_CZ
                    Case "更改会员密码"
                        MyMNUFuncCtl = BtnHy_Chg_pass
                        MyMNUFuncCtl_Text = MnuHy_Chg_Pass
                    Case "合计抹零"
                        MyMNUFuncCtl = btnhjje_del_xsd
                        MyMNUFuncCtl_Text = Mnuhjje_del_xsd
                    Case "新增商品"
                        MyMNUFuncCtl = Btnaddsp
                        MyMNUFuncCtl_Text = Mnuaddsp
                    ' btnwmsp, like btnother, has no menu item, so the same non-button display
                    ' mode hides it with no substitute.
                    Case "无码商品"
                        MyMNUFuncCtl = btnwmsp
                End Select

                If Not IsNothing(MyMNUFuncCtl) Then
                    ' Late-bound assignment through Object, so any mapped control type that has a
                    ' Text property takes the 显示文字 value.
                    MyMNUFuncCtl.text = LOC_DBRDR_TEMP_DBREADER.Item("显示文字")
                End If
                If Not IsNothing(MyMNUFuncCtl_Text) Then
                    MyMNUFuncCtl_Text.Text = LOC_DBRDR_TEMP_DBREADER.Item("显示文字")
                End If
                ' TypeOf on Nothing is False, so unmatched rows and non-Button controls skip the
                ' token handling and the button/menu choice.
                If TypeOf MyMNUFuncCtl Is Button Then
                    ' "Ctrl + " and "Alt + " are each swapped to a placeholder and back. For
                    ' example "Ctrl + P 打印" comes out the same. Text that already holds five
                    ' colons or five semicolons has them turned into "Ctrl + " or "Alt + ".
                    MyMNUFuncCtl.text = MyMNUFuncCtl.text.ToString.Replace("Ctrl + ", ":::::")
                    MyMNUFuncCtl.text = MyMNUFuncCtl.text.ToString.Replace("Alt + ", ";;;;;")
                    MyMNUFuncCtl.text = MyMNUFuncCtl.text.ToString.Replace(":::::", "Ctrl + ")
                    MyMNUFuncCtl.text = MyMNUFuncCtl.text.ToString.Replace(";;;;;", "Alt + ")
                    ' The field goes through the shared string helper before comparison, so an
                    ' empty value is treated the same as 按钮 below.
                    Dim LOC_STR_CTL_显示方式 As String = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(LOC_DBRDR_TEMP_DBREADER.Item("显示方式"))
                    ' 按钮 or empty shows the button and hides its menu item; any other value, for
                    ' example 菜单, hides the button and shows the menu item when one is paired.
                    If LOC_STR_CTL_显示方式 = "按钮" Or LOC_STR_CTL_显示方式 = "" Then
                        CType(MyMNUFuncCtl, Button).Visible = True
                        If Not IsNothing(MyMNUFuncCtl_Text) Then MyMNUFuncCtl_Text.Visible = False
                    Else
                        CType(MyMNUFuncCtl, Button).Visible = False
                        If Not IsNothing(MyMNUFuncCtl_Text) Then MyMNUFuncCtl_Text.Visible = True
                    End If
                End If
                ' This runs for every row with a non-empty 快捷键, even one whose function name
                ' matched no case above, so the arrays can hold entries with no mapped control.
                If MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(LOC_DBRDR_TEMP_DBREADER.Item("快捷键")) <> "" Then
                    '缓存全部的快捷键的值到两个数组里面
                    LOC_INT_功能数量 += 1
                    ' Both arrays are resized together so index i in one always pairs with index i
                    ' in the other; after the third shortcut row the counter is 2 and each array
                    ' has length 3. With no shortcut rows they are never resized and keep their
                    ' earlier contents.
                    ReDim Preserve LS_ShortCutKeys(LOC_INT_功能数量), LS_ShortCutKeys_Name(LOC_INT_功能数量)
                    LS_ShortCutKeys(LOC_INT_功能数量) = LOC_DBRDR_TEMP_DBREADER.Item("快捷键")
                    LS_ShortCutKeys_Name(LOC_INT_功能数量) = LOC_DBRDR_TEMP_DBREADER.Item("功能名称")
                End If

            End While


        Catch ex As Exception
            ' The message reports a failure to read retail parameters, followed by the exception
            ' text.
            MessageBox.Show("读取零售参数失败！" & vbCrLf & ex.Message)

        Finally
            Me.FlowLayoutPanel_Btn.Visible = True

            ' This overrides the line above: the panel stays visible only when LOC_Int_qt_disp_btn
            ' is exactly 1, even after an error, and any other value hides it.
            Me.FlowLayoutPanel_Btn.Visible = IIf(LOC_Int_qt_disp_btn = 1, True, False)
            ' Closing here runs on both the normal and the exception path, releasing the reader
            ' opened by RunSql.
            If Not IsNothing(LOC_DBRDR_TEMP_DBREADER) Then LOC_DBRDR_TEMP_DBREADER.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Handles KeyDown on the form itself; whether keys typed into child controls reach it depends
    ''' on the form's KeyPreview setting.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Function keys are matched on KeyCode alone, ignoring modifiers, so Alt+F4 or Ctrl+F2
        ' still sends just "F4" or "F2".
        Select Case e.KeyCode
            Case Keys.F1
                Proc_ShortCutKeys("F1")
            Case Keys.F2
                Proc_ShortCutKeys("F2")
            Case Keys.F3
                Proc_ShortCutKeys("F3")
            Case Keys.F4
                Proc_ShortCutKeys("F4")
            Case Keys.F5
                Proc_ShortCutKeys("F5")
            Case Keys.F6
                Proc_ShortCutKeys("F6")
            Case Keys.F7
                Proc_ShortCutKeys("F7")
            Case Keys.F8
                Proc_ShortCutKeys("F8")
            Case Keys.F9
                Proc_ShortCutKeys("F9")
            Case Keys.F10
                Proc_ShortCutKeys("F10")
            Case Keys.F11
                Proc_ShortCutKeys("F11")
            Case Keys.F12
                Proc_ShortCutKeys("F12")
        End Select


        ' Only Alt combined with a letter builds a string here, in the form "Alt + " plus the
        ' uppercase letter; Ctrl and Shift letter combinations produce nothing. An Alt+function
        ' key gets no second call, because only the letters A–Z are listed.
        If e.Alt = True Then
            Select Case e.KeyCode

                Case Keys.A
                    Proc_ShortCutKeys("Alt + A")
                Case Keys.B
                    Proc_ShortCutKeys("Alt + B")
                Case Keys.C
                    Proc_ShortCutKeys("Alt + C")
                Case Keys.D
                    Proc_ShortCutKeys("Alt + D")
                Case Keys.E
                    Proc_ShortCutKeys("Alt + E")
                Case Keys.F
                    Proc_ShortCutKeys("Alt + F")
                Case Keys.G
                    Proc_ShortCutKeys("Alt + G")
                Case Keys.H
                    Proc_ShortCutKeys("Alt + H")
                Case Keys.I
                    Proc_ShortCutKeys("Alt + I")
                Case Keys.J
                    Proc_ShortCutKeys("Alt + J")
                Case Keys.K
                    Proc_ShortCutKeys("Alt + K")
                Case Keys.L
                    Proc_ShortCutKeys("Alt + L")
                Case Keys.M
                    Proc_ShortCutKeys("Alt + M")
                Case Keys.N
                    Proc_ShortCutKeys("Alt + N")
                Case Keys.O
                    Proc_ShortCutKeys("Alt + O")
                Case Keys.P
                    Proc_ShortCutKeys("Alt + P")
                Case Keys.Q
                    Proc_ShortCutKeys("Alt + Q")
                Case Keys.R
                    Proc_ShortCutKeys("Alt + R")
                Case Keys.S
                    Proc_ShortCutKeys("Alt + S")
                Case Keys.T
                    Proc_ShortCutKeys("Alt + T")
                Case Keys.U
                    Proc_ShortCutKeys("Alt + U")
                Case Keys.V
                    Proc_ShortCutKeys("Alt + V")
                Case Keys.W
                    Proc_ShortCutKeys("Alt + W")
                Case Keys.X
                    Proc_ShortCutKeys("Alt + X")
                Case Keys.Y
                    Proc_ShortCutKeys("Alt + Y")
                Case Keys.Z
                    Proc_ShortCutKeys("Alt + Z")
            End Select
        End If
    End Sub


End Class
