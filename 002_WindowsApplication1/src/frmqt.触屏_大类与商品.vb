' Drives the touch-screen picking area of the sales form: a strip of top-level category buttons, a
' strip of sub-category buttons and a grid of product tiles, each filled from the database through
' CNmain.RunSql. Find_maxLb reads category names and Load_MaxLb turns them into buttons and
' selects the first one. The category, sub-category and search handlers all end in Find_Doc, which
' builds the product query and hands the rows to Load_Doc. State is shared through Cur_MaxLb,
' Cur_MinLb, the MaxLb and Doc control arrays and the warehouse chosen in cmbck, and touching a
' tile feeds its barcode and bkid into the entry-box path. The remaining handlers scroll the
' strips, open helper windows, mirror the cart to the second screen and add a free-priced item.
Option Compare Text
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the data for one tile: bkid plus the values read from the 条形码, 品名, 单位, 单价, 成本单价 and 数量
    ''' columns in Find_Doc. Entries added with bkid 0 hold names from Get_ALL_HDMc rather than
    ''' product rows.
    ''' </summary>
    Structure _Struct_DispInfo
        Dim bkid As Long
        Dim Txm As String
        Dim spmc As String
        Dim dw As String
        Dim Dj As Decimal
        Dim cbdj As Decimal
        Dim kcsl As Decimal
    End Structure

    ''' <summary>
    ''' Reads the level-1 商品 categories in 顺序 order and passes them to Load_MaxLb behind a fixed
    ''' first entry. DoEvents lets the form repaint before the wait cursor and the query.
    ''' </summary>
    Private Sub Find_maxLb()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Dim DR As OleDbDataReader, i As Integer, mysql As String
        mysql = ""
        mysql = "select 类别 from [类别]  where 类别层次=1 and 项目='商品'"
        mysql = mysql & " order by 顺序 "
        DR = Nothing
        Try
            Dim Maxlbmc() As String
            ReDim Maxlbmc(0)
            ' 常用类 takes index 0 before any rows are read, so it becomes the first button and the
            ' default selection; rows A and B give {"常用类","A","B"}.
            Maxlbmc(0) = "常用类"
            Call CNmain.RunSql(mysql.ToString, DR)

            ' Load_MaxLb is reached only when the query returns rows, so with no categories the
            ' strip keeps its old buttons and 常用类 is not added either.
            If DR.HasRows Then
                i = 0
                Do While DR.Read()
                    i = i + 1
                    ReDim Preserve Maxlbmc(i)
                    Maxlbmc(i) = CStr(DR.Item("类别"))
                Loop
                Load_MaxLb(Maxlbmc)
            End If
        Catch myerror As Exception
            MsgBox("显示大类名称失败！" & vbCrLf & vbCrLf & myerror.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally

            If Not IsNothing(DR) Then DR.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the top-level strip: Cls_MaxLb clears it, then one uc_lb_max is created per name
    ''' with the touch-screen size and bold font settings, and the first name is selected, which
    ''' also loads its sub-categories.
    ''' </summary>
    Private Sub Load_MaxLb(ByVal MaxLbmc() As String)
        Call Cls_MaxLb()
        If MaxLbmc Is Nothing Then Return
        ReDim MaxLb(MaxLbmc.GetUpperBound(0))
        For f = 0 To MaxLbmc.GetUpperBound(0)
            MaxLb(f) = New uc_lb_max()
            MaxLb(f).Btn.Text = MaxLbmc(f)
            MaxLb(f).Width = LOC_Int_Qtls_Fun_Btn_TouchScreen_Width
            MaxLb(f).Height = LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh
            MaxLb(f).Btn.Font = New Font("宋体", LOC_Int_Qtls_Fun_Btn_TouchScreen_fontsize, FontStyle.Bold)
            ' The handler is attached to the inner Btn, not to the user control, so MaxLb_Click
            ' receives the Button and has to climb to its Parent.
            AddHandler MaxLb(f).Btn.Click, AddressOf MaxLb_Click
            FlowLayoutDocSPLBmax.Controls.Add(MaxLb(f))

        Next
        ' Index 0 becomes Cur_MaxLb; when called from Find_maxLb this is 常用类.
        If MaxLbmc.GetUpperBound(0) >= 0 Then
            Cur_MaxLb = MaxLbmc(0)

            Find_MinLb()
        End If

        ' Styling runs after the buttons exist, so the new buttons pick it up.
        Call Set_Color_Style(False)

    End Sub

    ''' <summary>
    ''' The sender is the inner Btn of a uc_lb_max; its parent's button text becomes the current
    ''' top-level category, and Find_MinLb reloads the sub-category strip for it.
    ''' </summary>
    Private Sub MaxLb_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _Button As Button = New Button, uc_lb_max1 As uc_lb_max = New uc_lb_max
        _Button = CType(sender, Button)
        uc_lb_max1 = CType(_Button.Parent, uc_lb_max)
        Cur_MaxLb = uc_lb_max1.Btn.Text
        Find_MinLb()
    End Sub
    ''' <summary>
    ''' Same pattern for sub-categories. The empty argument makes Find_Doc take its category branch,
    ''' which matches products whose 类别 equals Cur_MaxLb or Cur_MinLb.
    ''' </summary>
    Private Sub MinLb_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _Button As Button = New Button, uc_lb_min1 As uc_lb_min = New uc_lb_min
        _Button = CType(sender, Button)
        uc_lb_min1 = CType(_Button.Parent, uc_lb_min)
        Cur_MinLb = uc_lb_min1.Btn.Text
        find_doc("")
    End Sub
    ''' <summary>
    ''' Removes every product tile. The tiles are copied to an array first, because removing
    ''' controls while enumerating FlowLayoutDoc.Controls would change the collection under the For
    ''' Each.
    ''' </summary>
    Private Sub Cls_Doc()
        Me.ResizeRedraw = False

        Dim ci As Integer = -1, allDoc() As uc_spinfo = Nothing
        For Each i As Control In FlowLayoutDoc.Controls
            If TypeOf i Is uc_spinfo Then
                ci = ci + 1
                ReDim Preserve allDoc(ci)
                allDoc(ci) = CType(i, uc_spinfo)
            End If
        Next
        ' Each tile is taken off the panel, its Event_click handler is removed so the form no
        ' longer refers to it, and then it is disposed.
        For c = ci To 0 Step -1
            FlowLayoutDoc.Controls.Remove(allDoc(c))
            RemoveHandler allDoc(c).Event_click, AddressOf DOC_Click
            allDoc(c).Dispose()
            allDoc(c) = Nothing
        Next
        Me.ResizeRedraw = True
        FlowLayoutDoc.Refresh()
        ' Scrolls back to the top so the next load starts at the first tile.
        FlowLayoutDoc.AutoScrollPosition = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' Builds the product query in one of three forms and fills the tile grid. A non-empty WhereSQl
    ''' must bring its own "where" clause, because only " and ..." conditions are appended after it;
    ''' an empty string means browse by the current category.
    ''' </summary>
    Private Sub Find_Doc(ByVal WhereSQl As String)
        FlowLayoutDoc.AutoScroll = True
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Dim DR As OleDbDataReader, i As Integer, mysql As String
        Dim DispInfo1() As _Struct_DispInfo
        mysql = ""
        DR = Nothing
        Try
            If WhereSQl <> "" Then
                ' The stock table is left-joined, but the 仓库 condition keeps only products that
                ' have a row for the warehouse in cmbck. Quotes are doubled so typed text cannot
                ' break the literal.
                mysql = "select top " & LOC_Int_TouchScreen_Max_Disp_RecNum.ToString & " bookinfo.[bkid],条形码,品名,成本单价,单位,单价,book仓库.数量 from bookinfo left join book仓库 on bookinfo.bkid=book仓库.bkid "
                mysql = mysql & WhereSQl
                mysql = mysql & " and [bookinfo].[停用] = false and 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                mysql = mysql & " order by [bookinfo].品名 "
            ElseIf Cur_MaxLb = "常用类" Then
                ' The inner query takes at most LOC_Int_TouchScreen_Max_Disp_RecNum 常用类 entries by
                ' 序号 before the outer query joins stock for the selected warehouse, so the limit
                ' counts 常用类 entries, not stock rows.
                mysql = "select top " & LOC_Int_TouchScreen_Max_Disp_RecNum.ToString & " bookinfo.[bkid],条形码,品名,成本单价,单位,单价  from 常用类 left join bookinfo on 常用类.bkid=bookinfo.bkid "
                mysql = mysql & "where  常用类.名称='常用类'"
                mysql = mysql & " and [bookinfo].[停用] = false"
                mysql = mysql & " order by [常用类].序号 "
                mysql = "select  bk.[bkid],条形码,品名,成本单价,单位,单价,ck.数量 from (" & mysql & ") as bk left join book仓库 as ck on bk.bkid=ck.bkid "
                mysql = mysql & " where 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
            Else
                ' A product matches when its 类别 equals either the current top-level name or the
                ' current sub-category name.
                mysql = "select top " & LOC_Int_TouchScreen_Max_Disp_RecNum.ToString & " bookinfo.[bkid],条形码,品名,成本单价,单位,单价,book仓库.数量 from bookinfo left join book仓库 on bookinfo.bkid=book仓库.bkid "
                mysql = mysql & "where  (类别='" & Replace(Cur_MaxLb, "'", "''") & "' or 类别 ='" & Replace(Cur_MinLb, "'", "''") & "')"
                mysql = mysql & " and [bookinfo].[停用] = false and 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                mysql = mysql & " order by [bookinfo].品名 "
            End If


            If Not IsNothing(DR) Then DR.Close()
            Erase DispInfo1
            Call CNmain.RunSql(mysql.ToString, DR)

            ' i starts at -1 and ends as the upper bound of DispInfo1, so -1 after the loop means
            ' nothing was read.
            i = -1

            If DR.HasRows Then
                Do While DR.Read()
                    i = i + 1
                    ReDim Preserve DispInfo1(i)
                    DispInfo1(i).bkid = CLng(DR.Item("bkid"))
                    DispInfo1(i).Txm = CStr(DR.Item("条形码"))
                    DispInfo1(i).spmc = CStr(DR.Item("品名"))
                    DispInfo1(i).dw = CStr(DR.Item("单位"))
                    DispInfo1(i).Dj = OC_DbFiledVal_Ret_DecimalVal(DR.Item("单价"))
                    DispInfo1(i).cbdj = OC_DbFiledVal_Ret_DecimalVal(DR.Item("成本单价"))
                    DispInfo1(i).kcsl = OC_DbFiledVal_Ret_DecimalVal(DR.Item("数量"))

                Loop
            End If

            ' Whenever 常用类 is current, including during a text search, names from
            ' Get_ALL_HDMc(LSHD.GDZHXS) are appended after the products with bkid 0, the name in
            ' both Txm and spmc, and zero amounts; 3 products plus 2 names end with i = 4.
            If Cur_MaxLb = "常用类" Then
                Dim hdmc() As String = MyHD.Mdl_零售活动.Get_ALL_HDMc(LSHD.GDZHXS)
                If Not (hdmc Is Nothing) Then
                    For a As Integer = 0 To hdmc.GetUpperBound(0)
                        i = i + 1
                        ReDim Preserve DispInfo1(i)
                        DispInfo1(i).bkid = CLng(0)
                        DispInfo1(i).Txm = hdmc(a)
                        DispInfo1(i).spmc = hdmc(a)
                        DispInfo1(i).dw = ""
                        DispInfo1(i).Dj = 0
                        DispInfo1(i).cbdj = 0
                        DispInfo1(i).kcsl = 0
                    Next
                End If
            End If

            ' With neither rows nor appended names, Load_Doc(Nothing) only clears the grid.
            If i = -1 Then
                Load_Doc(Nothing)
            Else
                Load_Doc(DispInfo1)
            End If
        Catch myerror As Exception
            MsgBox("显示商品失败！" & vbCrLf & vbCrLf & myerror.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally

            If Not IsNothing(DR) Then DR.Close()
            Me.Cursor = Cursors.Default
        End Try


    End Sub


    ''' <summary>
    ''' Clears the grid, then creates one uc_spinfo per entry in array order and wires each one to
    ''' DOC_Click.
    ''' </summary>
    Private Sub Load_Doc(ByVal DispInfo1() As _Struct_DispInfo)
        Call Cls_Doc()

        If DispInfo1 Is Nothing Then Return
        ReDim Doc(DispInfo1.GetUpperBound(0))
        For f = 0 To DispInfo1.GetUpperBound(0)
            Doc(f) = New uc_spinfo()
            ' The zero-padded index name (f = 7 gives "uc_spinfo000007") is unique within one
            ' load, and DOC_Click compares it to find the touched tile.
            Doc(f).Name = "uc_spinfo" & Format(f, "000000")
            Doc(f).DocBkid = DispInfo1(f).bkid
            Doc(f).DocTxm = DispInfo1(f).Txm
            Doc(f).DocName = DispInfo1(f).spmc
            Doc(f).Docdw = DispInfo1(f).dw
            Doc(f).Docdj = DispInfo1(f).Dj
            ' A bkid of 0 marks an entry appended from Get_ALL_HDMc, and such tiles are tinted
            ' MistyRose.
            If Doc(f).DocBkid = 0 Then
                Doc(f).BackColor = Color.MistyRose
            End If
            Doc(f).pic.Visible = False
            Doc(f).setinit()
            AddHandler Doc(f).Event_click, AddressOf DOC_Click
            FlowLayoutDoc.Controls.Add(Doc(f))
        Next
        FlowLayoutDoc.Refresh()
        FlowLayoutDoc.AutoScroll = True
        Call Set_Color_Style(False)
    End Sub
    ''' <summary>
    ''' Marks only the touched tile as selected by comparing names, copies its DocTxm into txtbhtm,
    ''' and clears txtbhtm first so it stays empty if no tile matches.
    ''' </summary>
    Private Sub DOC_Click(ByVal sender As Object)
        Dim _DOC As Control = New Control
        _DOC = CType(sender, Control)
        txtbhtm.Text = ""
        For Each i As Control In FlowLayoutDoc.Controls

            If TypeOf i Is uc_spinfo Then
                If CType(sender, uc_spinfo).Name = CType(i, uc_spinfo).Name Then
                    CType(i, uc_spinfo).set_select_yes()
                    txtbhtm.Text = CType(sender, uc_spinfo).DocTxm
                Else
                    CType(i, uc_spinfo).set_select_no()
                End If
            End If
        Next
        ' Passes "=" with the tile's bkid to Bhtm_Keydown; for tiles added from Get_ALL_HDMc this
        ' value is 0.
        Call Bhtm_Keydown("=", CType(sender, uc_spinfo).DocBkid)
        Call TxtBhTm_SetFocus()
        Dim tmp_frmqt_TouchScreen_findSp As Object = Mdl_公共子程序.Check_WinForm_Open("frmqt_TouchScreen_findSp")
        ' If the touch find window is open, its search text is cleared so the next search starts
        ' empty.
        If Not IsNothing(tmp_frmqt_TouchScreen_findSp) Then CType(tmp_frmqt_TouchScreen_findSp, frmqt_TouchScreen_findSp).txtcpbh.Text = ""
    End Sub
    

    ''' <summary>
    ''' Runs Find_Doc on every change of txtcpbh. With chklike checked, the text is matched anywhere
    ''' in 拼音编号 or 条形码 ("12" becomes like '%12%'); otherwise both fields are compared for equality.
    ''' Empty text sends "" and the grid falls back to the current category.
    ''' </summary>
    Private Sub txtcpbh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcpbh.TextChanged
        Dim myadd As String = ""
        Try
            If txtcpbh.Text = "" Then
            ElseIf chklike.Checked = True Then
                myadd = myadd & " where (bookinfo.拼音编号 like '%" & Replace(txtcpbh.Text, "'", "''") & "%' " & " or bookinfo.条形码 like '%" & Replace(txtcpbh.Text, "'", "''") & "%')"
            Else
                myadd = myadd & " where (bookinfo.拼音编号 = '" & Replace(txtcpbh.Text, "'", "''") & "' " & " or bookinfo.条形码 = '" & Replace(txtcpbh.Text, "'", "''") & "')"

            End If
            Find_Doc(myadd)

        Catch Myerror As Exception
            MessageBox.Show("筛选产品失败!" & vbCrLf & Myerror.Message)
            Exit Sub
        End Try

    End Sub
    Private Sub btnmaxlb_left_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmaxlb_left.Click
        Dim myval As Integer = 0


        ' AutoScrollPosition reads back negative offsets but is set with positive ones, so -X is
        ' the current offset; scrolled 300 with MoveLen 100 gives X = -300 and a new position of
        ' 200.
        If FlowLayoutDocSPLBmax.AutoScrollPosition.X <= 0 Then
            FlowLayoutDocSPLBmax.AutoScrollPosition = New System.Drawing.Point(FlowLayoutDocSPLBmax.AutoScrollPosition.X * -1 - MoveLen, 0)
        Else
            FlowLayoutDocSPLBmax.AutoScrollPosition = New System.Drawing.Point(FlowLayoutDocSPLBmax.HorizontalScroll.Minimum + MoveLen, 0)
        End If

    End Sub

    ''' <summary>
    ''' Sets the position to myval - X, the current offset plus one MoveLen step (offset 200 becomes
    ''' 300); once Value reaches Maximum, Maximum is added instead.
    ''' </summary>
    Private Sub btnmaxlb_right_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmaxlb_right.Click
        Dim myval As Integer = 0

        If FlowLayoutDocSPLBmax.HorizontalScroll.Value < FlowLayoutDocSPLBmax.HorizontalScroll.Maximum Then
            myval = myval + MoveLen
        Else
            myval = FlowLayoutDocSPLBmax.HorizontalScroll.Maximum
        End If

        FlowLayoutDocSPLBmax.AutoScrollPosition = New System.Drawing.Point(myval - FlowLayoutDocSPLBmax.AutoScrollPosition.X, 0)
    End Sub
    ''' <summary>
    ''' Same stepping as btnmaxlb_left_Click, applied to the sub-category strip.
    ''' </summary>
    Private Sub btnminlb_left_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnminlb_left.Click
        Dim myval As Integer = 0

        If FlowLayoutDocSPLBmin.AutoScrollPosition.X <= 0 Then
            FlowLayoutDocSPLBmin.AutoScrollPosition = New System.Drawing.Point(FlowLayoutDocSPLBmin.AutoScrollPosition.X * -1 - MoveLen, 0)
        Else
            FlowLayoutDocSPLBmin.AutoScrollPosition = New System.Drawing.Point(FlowLayoutDocSPLBmin.HorizontalScroll.Minimum + MoveLen, 0)
        End If


    End Sub
    ''' <summary>
    ''' Same stepping as btnmaxlb_right_Click, applied to the sub-category strip.
    ''' </summary>
    Private Sub btnminlb_right_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnminlb_right.Click
        Dim myval As Integer = 0

        If FlowLayoutDocSPLBmin.HorizontalScroll.Value < FlowLayoutDocSPLBmin.HorizontalScroll.Maximum Then

            myval = myval + MoveLen
        Else

            myval = FlowLayoutDocSPLBmin.HorizontalScroll.Maximum
        End If

        FlowLayoutDocSPLBmin.AutoScrollPosition = New System.Drawing.Point(myval - FlowLayoutDocSPLBmin.AutoScrollPosition.X, 0)

    End Sub


    ''' <summary>
    ''' Vertical step back on the tile grid using the same negative-offset reading; any scroll error
    ''' is ignored.
    ''' </summary>
    Private Sub btndoc_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndoc_up.Click

        Try

            If FlowLayoutDoc.AutoScrollPosition.Y <= 0 Then
                FlowLayoutDoc.AutoScrollPosition = New System.Drawing.Point(0, FlowLayoutDoc.AutoScrollPosition.Y * -1 - MoveLen)
            Else
                FlowLayoutDoc.AutoScrollPosition = New System.Drawing.Point(0, FlowLayoutDoc.HorizontalScroll.Minimum + MoveLen)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btndoc_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndoc_down.Click
        Try
            ' Moves the grid down one MoveLen from the current offset, so an offset of 0 becomes
            ' MoveLen.
            FlowLayoutDoc.AutoScrollPosition = New System.Drawing.Point(0, FlowLayoutDoc.AutoScrollPosition.Y * -1 + MoveLen)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkTouchScreen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTouchScreen.CheckedChanged
        ' Ignored while the form is hidden, so setting the box during loading triggers no query.
        ' Checking it shows Panel2 and reloads the categories from scratch.
        If Visible = False Then Exit Sub
        If chkTouchScreen.Checked = True Then
            SplitContainer_Sp.Panel2Collapsed = False '显示图形区
            Find_maxLb()
        Else
            SplitContainer_Sp.Panel2Collapsed = True '隐藏图形区
        End If
        Call TxtBhTm_SetFocus()

    End Sub
    ''' <summary>
    ''' After every resize the grid returns to its top.
    ''' </summary>
    Private Sub frmqt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        FlowLayoutDoc.Refresh()
        FlowLayoutDoc.AutoSize = True
        FlowLayoutDoc.AutoScrollPosition = New System.Drawing.Point(0, 0)
    End Sub
    
    ''' <summary>
    ''' chkprn is read before QBook and written back afterwards, so any change to it made during
    ''' QBook("") is undone; focus then returns to the entry box.
    ''' </summary>
    Private Sub BtnSjyd_Qbook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSjyd_Qbook.Click, MnuSjyd_Qbook.Click
        Dim mychkprn As Boolean = chkprn.Checked
        Call SJYD.sjyd.QBook("")
        chkprn.Checked = mychkprn
        txtbhtm.Focus()
    End Sub


    Private Sub BtnSjyd_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSjyd_new.Click, MnuSjyd_new.Click
        Call Creat_New_Windows_sjyd()
    End Sub
    ''' <summary>
    ''' Stops itself once the second-screen form is gone. In 动态 mode each tick turns that form's
    ''' Timer1 back on; disp_pic2 enables this timer when the cart is empty and disables it while a
    ''' product picture is shown.
    ''' </summary>
    Private Sub Timerqt2_disp_GG_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerqt2_disp_GG.Tick
        If Screen2.MdlScreen2.Fscreen2 Is Nothing Then
            Timerqt2_disp_GG.Enabled = False
            Exit Sub
        End If
        If LOC_Str_Screen2_Pic_Disp_Mode = "动态" Then Screen2.MdlScreen2.Fscreen2.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirrors the cart to the second screen: the same data source, the total with a ￥ prefix, and
    ''' the last row made current.
    ''' </summary>
    Private Sub disp_pic2()
        If Screen2.MdlScreen2.Fscreen2 Is Nothing Then Exit Sub
        Dim frm2 As frmqt2 = Screen2.MdlScreen2.Fscreen2
        frm2.DGV.DataSource = DGV.DataSource


        frm2.lbhjje.Text = "￥" & txthjje.Text
        If frm2.DGV.RowCount > 0 Then frm2.DGV.CurrentCell = frm2.DGV.Rows(frm2.DGV.Rows.Count - 1).Cells(0)
        frm2.DGV.Refresh()
        ' In 动态 mode a non-empty cart stops both timers and shows the picture for the last row's
        ' bkid. An empty cart re-enables Timerqt2_disp_GG, which restarts Timer1 on its next tick.
        If LOC_Str_Screen2_Pic_Disp_Mode = "动态" Then
            If DGV.Rows.Count > 0 Then
                frm2.Panleft.Visible = True
                frm2.Timer1.Enabled = False
                Me.Timerqt2_disp_GG.Enabled = False
                SP.SP_Read_Pic(CLng(DGV.Rows(DGV.Rows.Count - 1).Cells("bkid").Value), frm2.Pic)
            Else
                Me.Timerqt2_disp_GG.Enabled = True
            End If
        End If

        frm2 = Nothing
    End Sub
    Private Sub Btnaddsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnaddsp.Click, Mnuaddsp.Click
        Call SP.OPEN_window_SP_Add(False, "", False)
    End Sub
    ''' <summary>
    ''' Closes any open touch find window and opens a new one bound to this form, carrying over the
    ''' chklike setting.
    ''' </summary>
    Private Sub BtnFindSp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFindSp.Click
        Dim tmp_frmqt_TouchScreen_findSp = Mdl_公共子程序.Check_WinForm_Open("frmqt_TouchScreen_findSp")
        If Not IsNothing(tmp_frmqt_TouchScreen_findSp) Then CType(tmp_frmqt_TouchScreen_findSp, frmqt_TouchScreen_findSp).Close()
     

        Dim myqt As frmqt_TouchScreen_findSp
        myqt = New frmqt_TouchScreen_findSp(Me)
        myqt.chklike.Checked = chklike.Checked
        Dim w As Long, h As Long, x As Long, y As Long
        ' The width is first set from ten BtnA widths and then overwritten by BtnNum0's right edge
        ' plus 10. The height is Pantext plus four key rows, so Pantext 60 and BtnA 50 give 60 + 4
        ' × 52 = 268.
        w = (myqt.BtnA.Width + 2) * 10
        w = myqt.BtnNum0.Left + myqt.BtnNum0.Width + 10
        h = (myqt.Pantext.Height + (myqt.BtnA.Height + 2) * 4)
        ' Placed just below SplitContainer_Sp and moved up to sit 20 pixels inside the working
        ' area if it would overflow; it is right-aligned 20 pixels from the right edge of the
        ' primary screen.
        y = (SplitContainer_Sp.Top + SplitContainer_Sp.Height)
        If y + h > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height Then y = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - h - 20
        x = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - w - 20
        myqt.WindowState = FormWindowState.Normal
        myqt.StartPosition = FormStartPosition.Manual
        myqt.Width = CInt(w)
        myqt.Height = CInt(h)

        myqt.Top = CInt(y)
        myqt.Left = CInt(x)
        myqt.Show()
        ' TopMost is set after Show so the window stays above the sales form.
        myqt.TopMost = True

    End Sub

  
    
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Passes the mouse position in screen coordinates, not the event's grid-relative
            ' point.
            Call proc_dgv_mouse_right(sender, e, System.Windows.Forms.Control.MousePosition, "")
        End If
    End Sub
   
    Private Sub chkprn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkprn.CheckedChanged
        Call TxtBhTm_SetFocus()

    End Sub

    ''' <summary>
    ''' Sells the item configured as LOA_lon_wmsp at a typed amount. A value of 0 or less means none
    ''' is configured, and the message tells the user where to set it.
    ''' </summary>
    Private Sub btnwmsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnwmsp.Click
        If LOA_lon_wmsp <= 0 Then
            MessageBox.Show("您还没有设置关联的无码商品." & vbCrLf & "请在软件的主窗口--左上角--基础数据维护--【定义无码商品】" & vbCrLf & "适用于不固定价格的商品进行操作，既直接以录入的金额进行销售。")
            Exit Sub
        End If
        Dim _frmqt_chg_dj As New frmqt_chg_dj
        _frmqt_chg_dj.txtsl.Text = ""
        If _frmqt_chg_dj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim myDj As Decimal, myvalue As _Ret_Input_Val
            ' The typed amount becomes the unit price for quantity 1 with Zk 1, so entering 12.5
            ' adds one row of 1 × 12.5.
            myDj = CDec(_frmqt_chg_dj.txtsl.Text)

            myvalue.Bkid = LOA_lon_wmsp
            myvalue.sl = 1
            myvalue.Dj = myDj
            myvalue.Zk = 1
            ' If Add_row rejects the row, the handler returns without moving focus back to the
            ' entry box.
            If Not Add_row(myvalue, False, False, False) Then
                Exit Sub
            End If
        End If
        Call TxtBhTm_SetFocus()

    End Sub

End Class
