' A book lookup screen. An on-screen keypad types into whichever of three search boxes last had
' focus. Four queries fill arrays of _Stu_FindBk: by barcode, title or pinyin code, by recent
' sales, and by newly filed books. Load_Doc turns each array into uc_userfind tiles in that
' query's flow panel. Clicking a tile passes its bkid to Disp_djmx, which builds a per-store stock
' table and fills the detail labels. Every query first resets FindNum, FindBK and the detail area
' through Dgv_init. Option Compare Text makes the string comparisons here, including the keypad's
' Select Case, case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports System.Data.OleDb

Public Class frmDOc_UserFind
    Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' Field initializers run before this body, so the TextBox created above is replaced by
        ' Nothing. The keypad then ignores clicks until a search box takes focus.
        Cur_Textbox = Nothing
        Dgv_init()
    End Sub
    '按键录入光标
    Private Cur_Textbox As New TextBox
    ''' <summary>
    ''' One handler serves every keypad button and decides what to do from the clicked button's
    ''' caption.
    ''' </summary>
    Private Sub BtnNum7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        BtnNum7.Click, BtnNum8.Click, BtnNum9.Click, BtnNum4.Click, BtnNum5.Click, BtnNum6.Click, _
        BtnNum1.Click, BtnNum2.Click, BtnNum3.Click, BtnNum0.Click, BtnNumDot.Click, _
        btninput_cls.Click, btninput_del.Click, _
        BtnA.Click, BtnB.Click, BtnC.Click, BtnD.Click, BtnE.Click, BtnF.Click, BtnG.Click, BtnH.Click, BtnI.Click, _
        BtnJ.Click, BtnK.Click, BtnL.Click, BtnM.Click, BtnN.Click, BtnO.Click, BtnP.Click, BtnQ.Click, _
        BtnR.Click, BtnS.Click, BtnT.Click, BtnU.Click, BtnV.Click, BtnW.Click, BtnX.Click, BtnY.Click, _
        BtnZ.Click
        If (Cur_Textbox Is Nothing) Then Exit Sub

        Dim btn As New Windows.Forms.Button
        btn = sender
        Dim btnval As String = btn.Text
        Select Case btnval
            ' Matching either the literal caption or the button's current Text keeps clear and
            ' delete working even if their captions are changed at design time.
            Case "清空", btninput_cls.Text
                Cur_Textbox.Text = ""
            Case "删除", btninput_del.Text
                ' Drops only the last character, so "AB" becomes "A". A one-character or empty box
                ' becomes "".
                If Cur_Textbox.Text.Length > 1 Then
                    Cur_Textbox.Text = Cur_Textbox.Text.Substring(0, Cur_Textbox.Text.Length - 1)
                Else
                    Cur_Textbox.Text = ""
                End If
            Case Else
                '按键录入
                If Cur_Textbox.SelectedText = Cur_Textbox.Text Then
                    Cur_Textbox.Text = btn.Text
                Else
                    Cur_Textbox.Text += btn.Text
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Remembers the focused search box as the keypad's target; only these three boxes are ever
    ''' assigned.
    ''' </summary>
    Private Sub txtpy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtspmc.GotFocus, txtpy.GotFocus, txttxm.GotFocus
        Cur_Textbox = sender
    End Sub
    '商品目录
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable
    Private Sumcol_Text = ""
    Private Sumcol_hjcols() As String = {}
    Private SP As New Class_SP
    ''' <summary>
    ''' Find_sp refuses results above this count, while the sales and new-book queries use it as
    ''' their TOP limit.
    ''' </summary>
    Private MaxSp_Num As Integer = 150   '限制返回的行数最大的商品个数
    ''' <summary>
    ''' FindBK grows one element per row via ReDim Preserve, and FindNum is its last filled index,
    ''' -1 while empty.
    ''' </summary>
    Private FindBK() As _Stu_FindBk = Nothing
    Private FindNum As Integer = -1

#Region " 方法1 "
    ''' <summary>
    ''' Runs a COUNT query first and fetches the rows only when the count lies between 1 and
    ''' MaxSp_Num.
    ''' </summary>
    Public Sub Find_sp()
        FindNum = -1
        FindBK = Nothing
        Dgv_init()

        Dim Need_Del_Last As Boolean = False
        If (txttxm.Text = "" And txtspmc.Text = "" And txtpy.Text = "") Then
            MessageBox.Show("请先录入查询的条件!")
            Exit Sub
        End If

        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim sqlstr As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            '先检测结果行数
            sqlstr = "select count([bkid]) as recnum "
            sqlstr += " from bookinfo "
            sqlstr += " where  停用 = 0 "
            If txttxm.Text <> "" Then
                ' Doubling single quotes keeps the typed text inside the SQL literal. Each filled
                ' box adds a contains-match, and the filters are combined with AND.
                sqlstr += " and 条形码 like '%" & txttxm.Text.Replace("'", "''") & "%'"
            End If
            If txtspmc.Text <> "" Then
                sqlstr += " and 品名 like '%" & txtspmc.Text.Replace("'", "''") & "%'"
            End If
            If txtpy.Text <> "" Then
                sqlstr += " and 拼音编号 like '%" & txtpy.Text.Replace("'", "''") & "%'"
            End If
            If Not (IsNothing(dr)) Then
                dr.Close()
            End If
            CNmain.RunSql(sqlstr, dr)
            ' A COUNT query always yields exactly one row, so Read is not checked.
            dr.Read()
            Dim DrCount As Integer = dr("recnum")
            ' With 151 matches and a limit of 150 the method returns before Load_Doc, so the find
            ' panel keeps whatever tiles it showed before.
            If DrCount > MaxSp_Num Then
                Cursor = Cursors.Default
                MessageBox.Show("检索到符合条件的书目过多,请您录入更加多的查询条件!")
                Return
            End If
            If DrCount = 0 Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("没找到符合条件的书籍!")
                Return
            End If

            ' Repeats the WHERE clause of the count query word for word, so the fetched rows are
            ' the ones that passed the size check.
            sqlstr = "select   [bkid],[条形码],[品名],出版社,[单位],[单价],[类别],[著作],[译者],[版次],[开本],装帧,读者对象,页数,零售折扣"
            sqlstr += " from bookinfo "
            sqlstr += " where  停用 = 0 "
            If txttxm.Text <> "" Then
                sqlstr += " and 条形码 like '%" & txttxm.Text.Replace("'", "''") & "%'"
            End If
            If txtspmc.Text <> "" Then
                sqlstr += " and 品名 like '%" & txtspmc.Text.Replace("'", "''") & "%'"
            End If
            If txtpy.Text <> "" Then
                sqlstr += " and 拼音编号 like '%" & txtpy.Text.Replace("'", "''") & "%'"
            End If

            CNmain.RunSql(sqlstr.ToString, dr)
            Do While dr.Read
                FindNum = FindNum + 1
                ReDim Preserve FindBK(FindNum)
                FindBK(FindNum).bkid = dr("bkid")
                FindBK(FindNum).txm = CStr(dr("条形码"))
                FindBK(FindNum).spmc = CStr(dr("品名"))
                FindBK(FindNum).dj = CDec(dr("单价"))
                ' Only this query reads 零售折扣. The sales and new-book queries leave Lszk at 0.
                FindBK(FindNum).Lszk = CDec(dr("零售折扣"))
                FindBK(FindNum).Lb = CStr(dr("类别"))
            Loop
            Load_Doc(FindBK, FlowLayoutPanel_find)
        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Finally also runs after the early Returns above, so the cursor is restored and the
            ' reader closed on every path.
            Prompt_Proc_Close()
            If Not (IsNothing(dr)) Then dr.Close()
            Cursor = Cursors.Default
        End Try
    End Sub
    '显示查询到的书的信息
    Private Sub Load_Doc(ByVal DispInfo() As _Stu_FindBk, ByRef Flow As FlowLayoutPanel)
        ' The panel is cleared before the Nothing check, so an empty result leaves the panel empty
        ' rather than stale.
        Cls_Doc(Flow)
        If (DispInfo Is Nothing) Then Exit Sub

        Dim i As Integer
        ' UF is resized to the result count and holds the tiles of the most recent load only.
        ReDim UF(DispInfo.GetUpperBound(0))
        For i = 0 To DispInfo.GetUpperBound(0)
            UF(i) = New uc_userfind
            UF(i).DOCBkid = DispInfo(i).bkid
            UF(i).DOCTxm = DispInfo(i).txm
            UF(i).DocName = DispInfo(i).spmc
            UF(i).DocDj = DispInfo(i).dj
            UF(i).DocLszk = DispInfo(i).Lszk
            SP.SP_Read_Pic(UF(i).DOCBkid, UF(i).pic)

            ' Three child controls share UF_Click, which finds the tile through the clicked
            ' control's Parent.
            AddHandler UF(i).pic.Click, AddressOf UF_Click
            AddHandler UF(i).txtmc.Click, AddressOf UF_Click
            AddHandler UF(i).txtjg.Click, AddressOf UF_Click
            Flow.Controls.Add(UF(i))
        Next
        Flow.Refresh()
        Flow.AutoScroll = True

        ' Pictures are drawn only after every tile has been added and the panel refreshed.
        For Each ucT As uc_userfind In Flow.Controls
            ucT.disp_pic()
        Next
    End Sub
    Private UF() As uc_userfind
    Private Sub UF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ctl As New Control
        ctl = sender
        Dim UP As New uc_userfind
        ' Works only because pic, txtmc and txtjg sit directly on the uc_userfind.
        UP = ctl.Parent
        Disp_djmx(UP.DOCBkid)
    End Sub
#End Region

#Region "附加方法 2009年2月22日"
    ''' <summary>
    ''' Tiles are first collected into an array and then removed from the end. Removing them inside
    ''' the For Each would change the collection being enumerated.
    ''' </summary>
    Private Sub Cls_Doc(ByRef Flow As FlowLayoutPanel)
        Dim u As Integer '标签 序号
        Dim ctl As Control
        Me.ResizeRedraw = False
        Dim ctl_Arr() As uc_userfind = Nothing
        u = -1
        For Each ctl In Flow.Controls
            If TypeOf ctl Is uc_userfind Then
                u += 1
                ReDim Preserve ctl_Arr(u)
                ctl_Arr(u) = ctl
            End If
        Next
        For n = u To 0 Step -1
            Flow.Controls.Remove(ctl_Arr(n))
            ctl_Arr(n).Dispose()
            ctl_Arr(n) = Nothing
        Next
        Me.ResizeRedraw = True
        Flow.Refresh()
        ' Scrolls back to the top so a new result list starts at its first tile.
        Flow.AutoScrollPosition = New Point(0, 0)
    End Sub


#End Region

    '新的搜索商品的方法
    Public Sub Find_sp_Sale(ByVal Before_Day As Long)
        FindNum = -1
        FindBK = Nothing
        Dgv_init()
        Dim Need_Del_Last As Boolean = False
        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim sqlstr_dj As String = ""
        Dim sqlstr_main As String = ""

        Try
            Me.Cursor = Cursors.WaitCursor
            '查询一定时间内的销售数量
            '先找出一段时间内的业务单
            sqlstr_dj = "select bkid,sum(数量) as salesl from 库存动态表 where 业务 in ('" + YwDj_Type.Lsd + "','" + YwDj_Type.Pf_zsd + "')"
            ' The window runs from 00:00:01 on the day Before_Day days back up to now; with 7 at
            ' any hour it spans seven calendar days plus today. Both ends are formatted with
            ' OC_format_DateTime.
            sqlstr_dj += " and 日期 between ###" & CDate(Now.AddDays(-1 * Before_Day).ToString("yyyy-MM-dd") & " 00:00:01").ToString(OC_format_DateTime) & "### and ###" & Now().ToString(OC_format_DateTime) & "###"

            sqlstr_dj += " group by bkid   "
            ' Takes the MaxSp_Num best sellers by summed quantity, highest first. Sales rows whose
            ' bkid has no bookinfo row drop out at the 停用 = 0 test, because 停用 is then null.
            sqlstr_main = "select top " + MaxSp_Num.ToString + " bookinfo.[bkid],[条形码],[品名],出版社,[单位],[单价],[类别],[著作],[译者],[版次],[开本],装帧,读者对象,页数"
            sqlstr_main += " from  (" + sqlstr_dj + ") as dj left join  bookinfo on dj.bkid=bookinfo.bkid"
            sqlstr_main += " where  bookinfo.停用 = 0 order by dj.salesl desc"
            CNmain.RunSql(sqlstr_main.ToString, dr)
            Do While dr.Read
                FindNum = FindNum + 1
                ReDim Preserve FindBK(FindNum)
                FindBK(FindNum).bkid = dr("bkid")
                FindBK(FindNum).txm = CStr(dr("条形码"))
                FindBK(FindNum).spmc = CStr(dr("品名"))
                FindBK(FindNum).dj = CDec(dr("单价"))
                FindBK(FindNum).Lb = CStr(dr("类别"))
            Loop
            ' Only 7 selects the 7-day panel; any other day count fills the 30-day panel.
            If Before_Day = 7 Then
                Load_Doc(FindBK, FlowLayoutPanel_7sale)
            Else
                Load_Doc(FindBK, FlowLayoutPanel_30sale)
            End If

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Prompt_Proc_Close()
            If Not (IsNothing(dr)) Then dr.Close()
            Cursor = Cursors.Default
        End Try
    End Sub
    Public Sub Find_sp_Newadd(ByVal Before_Day As Long)
        FindNum = -1
        FindBK = Nothing
        Dgv_init()
        Dim Need_Del_Last As Boolean = False
        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim sqlstr As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            sqlstr = "select top " + MaxSp_Num.ToString + " [bkid],[条形码],[品名],出版社,[单位],[单价],[类别],[著作],[译者],[版次],[开本],装帧,读者对象,页数"
            sqlstr += " from bookinfo "
            sqlstr += " where  停用 = 0 "
            ' Keeps books filed since 00:00:01 Before_Day days ago, newest first, compared against
            ' a quoted date string.
            sqlstr += " and  [建档时间] >= '" & CDate(Now.AddDays(-1 * Before_Day).ToString("yyyy-MM-dd") & " 00:00:01").ToString(OC_format_DateTime) & "' "
            sqlstr += " order by 建档时间 desc"

            CNmain.RunSql(sqlstr.ToString, dr)
            Do While dr.Read
                FindNum = FindNum + 1
                ReDim Preserve FindBK(FindNum)
                FindBK(FindNum).bkid = dr("bkid")
                FindBK(FindNum).txm = CStr(dr("条形码"))
                FindBK(FindNum).spmc = CStr(dr("品名"))
                FindBK(FindNum).dj = CDec(dr("单价"))
                FindBK(FindNum).Lb = CStr(dr("类别"))
            Loop
            Load_Doc(FindBK, FlowLayoutPanel_new)
        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Prompt_Proc_Close()
            If Not (IsNothing(dr)) Then dr.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    '商品明细表格初始布局
    Private Sub Dgv_init()
        ' A fresh DataTable is built on every call. Each query and each tile click therefore
        ' starts with an empty stock table and blank labels.
        Dt = New DataTable
        Dt.Columns.Add("序号", GetType(Integer))
        Dt.Columns.Add("门店名称", GetType(String))
        Dt.Columns.Add("库位", GetType(String))
        Dt.Columns.Add("库存数", GetType(Decimal))
        '库存
        lbtxm.Text = ""
        lbspmc.Text = ""
        lblb.Text = ""
        lbdj.Text = ""
        lbcbs.Text = ""
        lbbc.Text = ""
        lbzz.Text = ""
    End Sub
    '显示门店单价和库存  传入商品检索
    Private Sub Disp_djmx(ByVal bkid As Long)
        Dgv_init()
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            ' A bkid of 0 shows nothing. The table and labels stay cleared and the Finally block
            ' still runs.
            If bkid = 0 Then Exit Sub

            Dim m As Integer
            ' For each store, collects the warehouses that belong to it into a quoted list. For
            ' example ",'A','B'" becomes "'A','B'" after the comma trim, which is then passed to
            ' the stock lookup.
            For m = 0 To SysVal_Store_name.GetUpperBound(0)
                Dim ckstr As String = ""
                Dim u As Integer
                For u = 0 To SysVal_Ck_Info.GetUpperBound(0)
                    If SysVal_Ck_Info(u).StoreName = SysVal_Store_name(m) Then
                        ckstr += ",'" + SysVal_Ck_Info(u).CkName + "'"
                    End If
                Next
                ckstr = ckstr.Trim(",")
                ' Stores with no warehouse get no row at all.
                If ckstr = "" Then Continue For  '未设置仓库
                Dim R As DataRow = Dt.NewRow()
                ' The row number comes from the current row count, so numbering stays consecutive
                ' when stores are skipped.
                R("序号") = Dt.Rows.Count + 1
                R("门店名称") = SysVal_Store_name(m)
                R("库位") = class_kw.SP_get_kwmc_str(bkid, SysVal_Store_name(m))
                R("库存数") = SP.Get_SP_KCSL_Mult_CkName(bkid, ckstr)
                Dt.Rows.Add(R)
            Next

            ' Hands the finished table and display options to CLass_Dgv, which renders it into
            ' DGV.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV '也可以置为拖放  
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name + "." + DGV.Name
            CLass_Dgv.OC_Dt_To_Dgv()

            ' SP_Read loads the book into SP.Spxx, which the labels below read.
            SP.SP_Read(bkid)
            lbtxm.Text = SP.Spxx.Txm
            lbspmc.Text = SP.Spxx.Spmc
            lblb.Text = SP.Spxx.Lb
            lbdj.Text = SP.Spxx.Dj.ToString("0.00")
            lbcbs.Text = SP.Spxx.Cbs
            lbbc.Text = SP.Spxx.Bc
            lbzz.Text = SP.Spxx.ZZ
        Catch ex As Exception
            MessageBox.Show("显示商量详情失败！" & vbCrLf & ex.Message)
        Finally
            If Not (IsNothing(dr)) Then dr.Close()
        End Try
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    Private Sub txttxm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttxm.KeyDown, txtpy.KeyDown, txtspmc.KeyDown
        Proc_Cmb_Key(Me, sender, e)
    End Sub

    Private Sub frmDOc_UserFind_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' When Check_Is_UserFind_Windows returns True, closing this form ends the whole
        ' application.
        If Check_Is_UserFind_Windows() Then
            End
        End If
    End Sub

    ''' <summary>
    ''' One search result row. Lszk is filled only by Find_sp, and Lb is collected but not shown on
    ''' the tiles.
    ''' </summary>
    Structure _Stu_FindBk
        Dim bkid As Long
        Dim spmc As String
        Dim dj As Decimal
        Dim Lszk As Decimal
        Dim txm As String
        Dim Lb As String '类别
    End Structure

    ''' <summary>
    ''' Switching tabs reruns that tab's query every time. The find tab runs nothing and waits for
    ''' BtnFind.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        LBmain.Text = TabControl1.SelectedTab.Text
        Select Case TabControl1.SelectedTab.Name
            Case TabPage_find.Name
            Case TabPage_new.Name
                Find_sp_Newadd(7)
            Case TabPage_7sale.Name
                Find_sp_Sale(7)
            Case TabPage_30sale.Name
                Find_sp_Sale(30)
        End Select

    End Sub
    ''' <summary>
    ''' Runs the same 7-day sales query as selecting the 7-day tab.
    ''' </summary>
    Private Sub btnsale7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Find_sp_Sale(7)
    End Sub
    ''' <summary>
    ''' Runs the 30-day sales query, which Find_sp_Sale shows in the 30-day panel.
    ''' </summary>
    Private Sub btnsale30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Find_sp_Sale(30)
    End Sub
    ''' <summary>
    ''' Runs the new-book query for the last seven days, as the new-book tab does.
    ''' </summary>
    Private Sub btnnewadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Find_sp_Newadd(7)
    End Sub

End Class
