Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OEM_NORLEREL

Public Class frmreport_sppfjcyb
    ''' <summary>
    ''' Holds the data-to-grid settings for this report (table, grid, total columns, layout key);
    ''' Find_sp sets them again on each search, and the header-click sort goes through the same
    ''' instance.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable

    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        ' If the check fails, the form closes and the constructor stops, so none of the later
        ' setup runs.
        If Not OC_Check_Ygqx("报表_商品销售价差异表", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmreport_sysrec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        ' Called once by hand so the find panel matches the search control's height before any
        ' resize event fires.
        UC_find_windows_sp1_Resize(Me, Nothing)
    End Sub


    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim fprn As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "商品销售价差异表", "")
        If fprn Is Nothing OrElse fprn.IsDisposed Then Exit Sub
        fprn.ShowDialog()
        fprn.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    Public Sub Find_sp()
        ' If this check returns False, the search stops before any query runs or the grid changes.
        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub
        Dim Sumcol_Text As String = "品名"
        ' The sum row puts its label under 品名 and totals only these four columns.
        Dim Sumcol_hjcols() As String = {"最后销售数量", "最后销售金额", "上次销售数量", "上次销售金额"}
        Dim SqlStr As String
        Dim dr As OleDbDataReader = Nothing

        Cursor = Cursors.WaitCursor
        Try
            SqlStr = "select dtb.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.单位,bookinfo.单价,bookinfo.批发折扣1,bookinfo.批发折扣2,bookinfo.数量 as 库存数量"
            ' Quantity and amount are multiplied by -1, so a stored -5 shows as 5.
            SqlStr &= ",dtb.日期 as 最后销售时间,dtb.折扣 as 最后销售折扣,dtb.数量*-1 as 最后销售数量,dtb.金额*-1 as 最后销售金额,dtb.单位名称 as 最后销售客户,dtb.单据编号 as 最后销售单据编号   from 库存动态表 dtb left join bookinfo on dtb.bkid=bookinfo.bkid"
            SqlStr &= " where dtb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            SqlStr &= " and dtb.[业务] ='" & YwDj_Type.Pf_zsd & "'"
            ' The product filter from the find control is added only when it gives a non-empty
            ' condition.
            If UC_find_windows_sp1.Get_SQLstr("", "") <> "" Then
                SqlStr &= " and " & UC_find_windows_sp1.Get_SQLstr("", "")
            End If
            ' The sort puts each product's rows together by name with the latest date last, which
            ' the bottom-up pass below relies on.
            SqlStr &= " order by bookinfo.品名,dtb.日期  "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(SqlStr, dr)

            Dt = New DataTable
            Dt.Load(dr)
            Dt.Columns.Add("上次销售时间", GetType(Date))
            Dt.Columns.Add("上次销售折扣", GetType(Decimal))
            Dt.Columns.Add("上次销售数量", GetType(Decimal))
            Dt.Columns.Add("上次销售金额", GetType(Decimal))
            Dt.Columns.Add("上次销售客户", GetType(String))
            Dt.Columns.Add("上次销售单据编号", GetType(String))

            ' Walking upward, the first row met for each bkid is its latest sale and is kept;
            ' older rows right above it get bkid 0. For rows A(day 1), A(day 5), B(day 3) this
            ' keeps B and A(day 5) and marks A(day 1).
            Dim bkid As Long = 0
            For i As Integer = Me.Dt.Rows.Count - 1 To 0 Step -1
                If bkid = Me.Dt.Rows(i).Item("bkid") Then
                    Me.Dt.Rows(i).Item("bkid") = 0
                Else
                    bkid = Me.Dt.Rows(i).Item("bkid")
                End If
            Next

            ' Rows are removed in a separate reverse pass, so RemoveAt never shifts a row that has
            ' not been checked yet.
            For i As Integer = Me.Dt.Rows.Count - 1 To 0 Step -1
                If Me.Dt.Rows(i).Item("bkid") = 0 Then Me.Dt.Rows.RemoveAt(i)
            Next


            ' For each kept row, the query fetches the most recent earlier sale of the same kind
            ' and product at a different discount. Rows with no such sale get bkid 0 and are
            ' removed later, so the report lists only products whose discount changed.
            For i As Integer = 0 To Me.Dt.Rows.Count - 1
                SqlStr = "select top 1 日期 as 上次销售时间,折扣 as 上次销售折扣,数量 as 上次销售数量,金额 as 上次销售金额,单位名称 as 上次销售客户,单据编号 as 上次销售单据编号  from 库存动态表"
                SqlStr &= " where 日期< ###" & CDate(Me.Dt.Rows(i).Item("最后销售时间")).ToString(OC_format_DateTime) & "### and 折扣<>" & Me.Dt.Rows(i).Item("最后销售折扣")
                SqlStr &= " and 业务='" & YwDj_Type.Pf_zsd & "'"
                SqlStr &= " and bkid=" & Me.Dt.Rows(i).Item("bkid")
                SqlStr &= " order by 日期 desc "

                ' The previous reader is closed before the variable is reused, so only one reader
                ' is open at a time.
                If Not IsNothing(dr) Then dr.Close()

                CNmain.RunSql(SqlStr, dr)
                If Not dr.HasRows Then
                    Me.Dt.Rows(i).Item("bkid") = 0
                Else
                    dr.Read()
                    Me.Dt.Rows(i).Item("上次销售时间") = dr.Item("上次销售时间")
                    Me.Dt.Rows(i).Item("上次销售折扣") = dr.Item("上次销售折扣")
                    Me.Dt.Rows(i).Item("上次销售数量") = dr.Item("上次销售数量") * -1
                    Me.Dt.Rows(i).Item("上次销售金额") = dr.Item("上次销售金额") * -1
                    Me.Dt.Rows(i).Item("上次销售客户") = dr.Item("上次销售客户")
                    Me.Dt.Rows(i).Item("上次销售单据编号") = dr.Item("上次销售单据编号")
                End If
            Next

            For i As Integer = Me.Dt.Rows.Count - 1 To 0 Step -1
                If Me.Dt.Rows(i).Item("bkid") = 0 Then Me.Dt.Rows.RemoveAt(i)
            Next

            ' The same name key (form name plus grid name) is passed to the print form, so both
            ' use the same grid settings.
            CLass_Dgv.T_Dt = Me.Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name

            ' The totals row is added to the table before it is bound, so it shows as the last
            ' grid row.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            CLass_Dgv.OC_Set_DGV_FgCol_Backcolor("最后销售时间")
            CLass_Dgv.OC_Set_DGV_FgCol_Backcolor("上次销售时间")
            ' Column rules are applied again because binding rebuilds the grid columns.
            Check_Qx()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)
        Finally
            ' Runs on success and on error alike: it closes the last reader, restores the cursor
            ' and closes the progress prompt.
            If Not IsNothing(dr) Then dr.Close()
            Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub Check_Qx()
        ' 库存数量 is passed in the second array.
        Set_DGV_YgQx(Me.DGV, New String() {}, New String() {"库存数量"})
    End Sub


    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim fdgv As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        fdgv.Left = MousePosition.X
        fdgv.Top = MousePosition.Y
        fdgv.ShowDialog()
        fdgv.Dispose()
        ' The settings dialog can change columns, so the column rules are applied again
        ' afterwards.
        Check_Qx()
    End Sub

    Private Sub btnlookzhpfd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookzhpfd.Click
        Dim SDJ_BH As String = ""

        ' A selected row is required because the document number comes from the current row.
        If IsNothing(Me.DGV.CurrentRow) Then MsgBox("请先在表格中选择一行！", MsgBoxStyle.OkOnly, Nothing) : Exit Sub
        SDJ_BH = Me.DGV.CurrentRow.Cells.Item("最后销售单据编号").Value.ToString
        ' Opens the document of the latest sale. The button below opens the earlier sale, also as
        ' a Pf_zsd document.
        Look_YWDJ(YwDj_Type.Pf_zsd, SDJ_BH, False, False)
    End Sub

    Private Sub btnlookscpfd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookscpfd.Click
        Dim SDJ_BH As String = ""

        If IsNothing(Me.DGV.CurrentRow) Then MsgBox("请先在表格中选择一行！", MsgBoxStyle.OkOnly, Nothing) : Exit Sub
        SDJ_BH = Me.DGV.CurrentRow.Cells.Item("上次销售单据编号").Value.ToString
        Look_YWDJ(YwDj_Type.Pf_zsd, SDJ_BH, False, False)
    End Sub

    Private Sub UC_find_windows_sp1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' The panel ends at the search control's bottom edge: with Top 5 and Height 60, the panel
        ' becomes 65 high.
        Me.Pan_find.Height = Me.UC_find_windows_sp1.Height + Me.UC_find_windows_sp1.Top
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only the right button opens the grid context handling. Other buttons are ignored.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
