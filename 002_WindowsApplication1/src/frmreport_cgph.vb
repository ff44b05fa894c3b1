' Builds a purchase ranking report from 库存动态表, limited to the two purchase business types in
' YwDj_Type, a date range, and optional warehouse and store filters. The radio buttons pick the
' grouping column, and the top N groups by summed quantity are kept. Find_sp2 builds and runs the
' SQL, adds a sequence column and a discount column, then hands the table to CLass_Dgv, which adds
' a sum row and shows it in DGV. lookmx opens the detail form with the same filters plus the key
' of the selected row. Option Compare Text makes the literal comparisons below, such as "所有仓库",
' case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class frmreport_cgph
    ''' <summary>
    ''' Find_sp2 configures this helper on every query, and column header clicks go to the same
    ''' instance, so it always works on the most recent result table.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Find_sp2 replaces this table on each run rather than clearing it.
    ''' </summary>
    Dim Dt As New DataTable


    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' If the permission check returns False, Close is called from the constructor and Exit Sub
        ' skips the rest of the setup.
        If OC_Check_Ygqx("报表_商品采购汇总表\明细表", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub my_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()

        DTPrq2.Value = Get_ReportFind_End_Date()

        Fill_Ck(cmbck, "", True, True, True)

        Fill_StoreName(cmbStoreName, True, True, True)

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrn.Click
        Dim str As String = ""
        str = "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text

        ' The date range text is passed as the print subtitle, and the grid's qualified name is
        ' passed as a key.
        Dim f2_bbeqhz_sxbgd As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "采购排行", str)

        If f2_bbeqhz_sxbgd Is Nothing OrElse f2_bbeqhz_sxbgd.IsDisposed Then
            Exit Sub

        End If
        f2_bbeqhz_sxbgd.ShowDialog()
        f2_bbeqhz_sxbgd.Dispose()

    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFind.Click
        Find_sp2()
    End Sub


    ''' <summary>
    ''' 统计采购数量、采购码洋、采购金额排行
    ''' </summary>
    ''' <remarks></remarks>
    Sub Find_sp2()
        ' The radio buttons are tested in order, so if more than one were checked, the last match
        ' would win.
        Dim TjColText As String = ""
        If optlb.Checked = True Then
            TjColText = "类别"
        End If
        If optcbs.Checked = True Then
            TjColText = "出版社"
        End If
        If optqtsx1.Checked = True Then
            TjColText = "其它属性1"
        End If
        If optsp.Checked = True Then
            TjColText = "bkid"
        End If
        If optgys.Checked = True Then
            TjColText = "单位名称"
        End If

        DGV.DataSource = Nothing
        Dim Sumcol_Text As String = TjColText
        ' When grouping by bkid, the outer query shows 品名, so the sum row uses that column as its
        ' label.
        If TjColText = "bkid" Then
            Sumcol_Text = "品名"
        End If

        Dim Sumcol_hjcols(2) As String

        Sumcol_hjcols(0) = "采购数量"

        Sumcol_hjcols(1) = "采购码洋"

        Sumcol_hjcols(2) = "采购金额"
        Dim SDR As OleDbDataReader = Nothing
        Dim Find_Tj As String = ""

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Dim SQLStr As String = ""

            ' bkid and 单位名称 are read straight from the movement table. Every other grouping column
            ' comes from bookinfo through a left join on bkid.
            Select Case TjColText
                Case "bkid", "单位名称"
                    '按条形码统计则不需连接书库
                    '主要服务于采编统计排行

                    SQLStr = "select top " & Nudnum.Value.ToString & " " & TjColText & ",sum(dtb.数量) as 采购数量,sum(dtb.单价*dtb.数量) as 采购码洋,sum(dtb.金额) as 采购金额 "
                    SQLStr &= " from  库存动态表 as dtb  "
                Case Else
                    SQLStr = "select top " & Nudnum.Value.ToString & " sp." & TjColText & ",sum(dtb.数量) as 采购数量,sum(dtb.单价*dtb.数量) as 采购码洋,sum(dtb.金额) as 采购金额 "
                    SQLStr &= " from  库存动态表 as dtb left join bookinfo as sp on dtb.bkid=sp.bkid "
            End Select
            ' BETWEEN includes both bounds. The dates are formatted with OC_format_DateTime so the
            ' text matches the SQL literal.
            SQLStr &= " where dtb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            SQLStr &= " and dtb.业务  in ('" & YwDj_Type.Jh_zsd & "','" & YwDj_Type.jh_cjtzd & "')"

            If cmbck.Text <> "所有仓库" Then

                ' Single quotes are doubled so the name cannot end the SQL string literal early.
                SQLStr &= " and dtb.仓库='" & Replace(cmbck.Text, "'", "''") & "'"
            End If
            ' The store filter is left out both for an empty text and for "所有门店".
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SQLStr &= " and  dtb.门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            ' "order by 2" refers to column position 2, which is 采购数量 in both SELECT forms, so TOP
            ' N keeps the largest quantities.
            SQLStr &= " group by  " & TjColText & " order by 2 desc"
            Select Case TjColText

                Case "bkid"
                    ' For bkid, the ranked subquery is wrapped to add the barcode, name, category
                    ' and unit, then re-sorted by quantity because the join does not keep the
                    ' order.
                    SQLStr = "select sp.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,mx.采购数量,mx.采购码洋,mx.采购金额 " & _
                    "  from (" & SQLStr & ") as mx left join bookinfo as sp on mx.bkid=sp.bkid order by mx.采购数量 desc"
                Case Else

            End Select

            If Not IsNothing(SDR) Then
                SDR.Close()
            End If

            CNmain.RunSql(SQLStr, SDR)

            Dt = New DataTable
            Dt.Load(SDR)
            ' 序号 is moved to ordinal 0 so it shows as the first column. 折扣 is appended last.
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            Dt.Columns.Add("折扣", GetType(Decimal))


            Dim i As Integer = 0
            Dim DR As DataRow
            For Each DR In Dt.Rows
                i += 1
                DR("序号") = i

                Dim T_demo_Dec As Decimal = OC_DbFiledVal_Ret_DecimalVal(DR("采购金额"))
                Dim T_demo_Dec1 As Decimal = OC_DbFiledVal_Ret_DecimalVal(DR("采购码洋"))
                ' The discount is amount divided by list value. For example, 80 / 100 gives 0.8. A
                ' zero list value gives 1 instead of dividing by zero.
                Dim zk As Decimal = 1

                If T_demo_Dec1 = 0 Then
                    zk = 1
                Else
                    zk = CDec(T_demo_Dec / T_demo_Dec1)
                End If
                DR("折扣") = zk

            Next

            ' All properties are set before the sum row is added and the table is bound, because
            ' both calls use them.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The header can only be renamed after OC_Dt_To_Dgv has created the grid columns.
            If TjColText = "其它属性1" Then
                DGV.Columns("其它属性1").HeaderText = "微商城分类"
            End If
            Check_Qx()

        Catch ex As Exception
            ' The prompt is closed before MsgBox so it does not stay up behind the error dialog.
            ' Finally closes it again as well.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)


        Finally
            ' This runs on success and on error, closing the reader and restoring the cursor.
            If Not IsNothing(SDR) Then
                SDR.Close()
            End If

            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub
    Private Sub Check_Qx()

        ' Three column names and an empty second array go to Set_DGV_YgQx, which applies staff
        ' permissions to those grid columns.
        Dim F() As String = {"销售成本", "销售毛利", "毛利率"}
        Dim V() As String = {}
        Set_DGV_YgQx(DGV, F, V)

    End Sub

    Private Sub Btnclose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The detail form is shown first, then given this form's dates, warehouse and store. It also
    ''' gets one filter taken from the current row's grouping key, and Find_sp is then called.
    ''' </summary>
    Private Sub lookmx()
        Dim f2sphzd As New frmreport_spcgmxb
        If f2sphzd Is Nothing OrElse f2sphzd.IsDisposed Then
            Exit Sub
        End If
        f2sphzd.Show()
        f2sphzd.UC_find_windows_sp1.Disp_State_Flag = True
        f2sphzd.DTPrq1.Value = DTPrq1.Value
        f2sphzd.DTPrq2.Value = DTPrq2.Value
        f2sphzd.cmbck.Text = cmbck.Text
        f2sphzd.cmbStoreName.Text = cmbStoreName.Text

        Dim TmpStr As String
        If optcbs.Checked = True Then
            ' A missing current row, or the grid's last row, gives an empty filter instead of a
            ' key.
            If IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
                TmpStr = ""
            Else
                TmpStr = DGV.CurrentRow.Cells("出版社").Value.ToString
            End If
            f2sphzd.UC_find_windows_sp1.cmbcbs.Text = TmpStr
        End If

        If optlb.Checked = True Then
            If IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
                TmpStr = ""
            Else
                TmpStr = DGV.CurrentRow.Cells("类别").Value.ToString
            End If
            f2sphzd.UC_find_windows_sp1.CmbLb.Text = TmpStr
            f2sphzd.UC_find_windows_sp1.Disp_State_Flag = False
        End If

        If optqtsx1.Checked = True Then
            If IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
                TmpStr = ""
            Else
                TmpStr = DGV.CurrentRow.Cells("其它属性1").Value.ToString
            End If
            f2sphzd.UC_find_windows_sp1.cmbqtsx1.Text = TmpStr
        End If

        If optgys.Checked = True Then
            If IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
                TmpStr = ""
            Else
                TmpStr = DGV.CurrentRow.Cells("单位名称").Value.ToString
            End If
            f2sphzd.UC_find_windows_sp1.Uc_Gys1.SetMc(TmpStr)
            f2sphzd.UC_find_windows_sp1.Disp_State_Flag = False
        End If
        ' 条形码 exists only in the outer query built for bkid grouping, which is why this case reads
        ' it.
        If optsp.Checked = True Then
            If IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
                TmpStr = ""
            Else
                TmpStr = DGV.CurrentRow.Cells("条形码").Value.ToString
            End If
            f2sphzd.UC_find_windows_sp1.Txttxm.Text = TmpStr
            f2sphzd.UC_find_windows_sp1.Disp_State_Flag = False
        End If

        f2sphzd.Find_sp()


    End Sub

    Private Sub btnlook_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btnlookmx.Click
        lookmx()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        lookmx()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub optlb_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optgys.CheckedChanged, optqtsx1.CheckedChanged, optcbs.CheckedChanged, optlb.CheckedChanged, optsp.CheckedChanged
        ' Switches that happen before the form is visible do not run a query.
        If Me.Visible = False Then
            Exit Sub
        End If
        ' CheckedChanged fires for both the button being cleared and the one being set. Only the
        ' set one runs the query, so each switch queries once.
        If CType(sender, RadioButton).Checked = True Then
            Find_sp2()
        End If
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' MousePosition is in screen coordinates and is passed along with the event args.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub


End Class
