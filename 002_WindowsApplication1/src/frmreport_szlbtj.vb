' Builds an income-and-expense category report that totals amounts per category for a date range,
' shown as an indented tree in a grid. Find_sp lists every category from the category table under
' an income header and an expense header. It then fills leaf amounts from grouped queries, and
' Row_Splb_Hj rolls child totals up into their parents one level at a time. The form-level table
' Dt is shared by those two methods. CLass_Dgv then binds Dt to the grid, adds a total row and
' later handles header clicks.
Option Compare Text

Public Class frmreport_szlbtj
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced with a fresh table on every query; Row_Splb_Hj reads and updates it directly, so it
    ''' must be filled before any roll-up call.
    ''' </summary>
    Dim Dt As New DataTable

    Private Sub my_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Fill_JSFS(cmbjsfs, "")
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_StoreName(cmbStoreName, True, True, True)
        Uc_kh1.Fill_Val(False, BtnFind)
        Uc_Gys1.Fill_Val(False, BtnFind)
    End Sub

    Public Sub New()

        InitializeComponent()
        SetIcon(Me)
        ' Without the report permission the form closes itself while it is still being
        ' constructed.
        If Not OC_Check_Ygqx("报表_收支类别统计\明细", True) Then

            Me.Close()
            Return
        End If
    End Sub

    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        ' The print title is fixed and the subtitle carries the chosen start and end dates on two
        ' lines.
        Dim frmprndgv As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "收支类别统计", "起始时间:" & DTPrq1.Text & vbCrLf &
                                       "终止时间:" & DTPrq2.Text)
        If frmprndgv Is Nothing OrElse frmprndgv.IsDisposed Then
            Return
        End If

        frmprndgv.ShowDialog()
        frmprndgv.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    Sub Find_sp()
        ' If this check fails, the query ends without any message and the grid keeps its previous
        ' contents.
        If Not OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("qtsr") Then
            Return
        End If
        DGV.DataSource = Nothing
        Dim Sumcol_Text As String = "类别"
        Dim Sumcol_hjcols As String() = {"金额"}

        Dim s As String
        Dim dr As DataRow

        Dim rd As OleDb.OleDbDataReader = Nothing
        Dim wherestr As String = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Dt = New DataTable
            ' 类别层次 holds the tree depth and 项目 tells income rows from expense rows; both drive
            ' matching and roll-up and are removed from the grid at the end.
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            Dt.Columns.Add("类别", GetType(String))
            Dt.Columns.Add("金额", GetType(Decimal))
            Dt.Columns.Add("类别层次", GetType(Integer))
            Dt.Columns.Add("项目", GetType(String))

            Dim mrow As Integer = 0

            ' Synthetic level-1 header row; the roll-up later gives it the total of all income
            ' categories.
            dr = Dt.NewRow
            mrow += 1
            dr.Item("序号") = mrow
            dr.Item("类别") = "【收入】"
            dr.Item("金额") = 0
            dr.Item("类别层次") = 1
            dr.Item("项目") = "收入"
            Dt.Rows.Add(dr)

            '收入
            CNmain.RunSql("select [类别],[类别层次] " &
                          " from [类别] where [项目]='收入' order by [顺序]", rd)
            Do While rd.Read()
                dr = Dt.NewRow
                mrow += 1
                dr.Item("序号") = mrow
                dr.Item("类别") = rd("类别")
                dr.Item("金额") = 0
                ' Stored levels are shifted down by one so top-level categories sit at level 2,
                ' under the level-1 header.
                dr.Item("类别层次") = rd("类别层次") + 1
                dr.Item("项目") = "收入"
                Dt.Rows.Add(dr)
            Loop

            dr = Dt.NewRow
            mrow += 1
            dr.Item("序号") = mrow
            dr.Item("类别") = "【费用】"
            dr.Item("金额") = 0
            dr.Item("类别层次") = 1
            dr.Item("项目") = "费用"
            Dt.Rows.Add(dr)
            ' The same reader variable is reused for each query, so the open reader is closed
            ' before the next RunSql.
            If Not IsNothing(rd) Then rd.Close()
            CNmain.RunSql("select [类别],[类别层次] " &
                          " from [类别] where [项目]='费用' order by [顺序]", rd)
            Do While rd.Read()
                dr = Dt.NewRow
                mrow += 1
                dr.Item("序号") = mrow
                dr.Item("类别") = rd("类别")
                dr.Item("金额") = 0
                dr.Item("类别层次") = rd("类别层次") + 1
                dr.Item("项目") = "费用"
                Dt.Rows.Add(dr)
            Loop
            ' A count of 2 means only the two header rows exist, so there is nothing to report.
            If mrow = 2 Then
                MessageBox.Show("还没有收支类别")
                Return
            End If
            '=========以上是列标题
            '=========收入类别，暂不分方式
            s = "select 收入类别 as 类别,sum(金额) as 金额  "
            s &= " from  其它收入  "
            ' Both ends of the date range are formatted with OC_format_DateTime and embedded in
            ' the SQL text.
            s &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) &
                   "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"


            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then
                ' Single quotes are doubled so the chosen text stays inside the SQL string
                ' literal.
                s &= " and [结算方式] = '" & Replace(cmbjsfs.Text, "'", "''") & "'"
            End If

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                s &= " and  门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            s &= " group by 收入类别"

            If Not IsNothing(rd) Then rd.Close()

            CNmain.RunSql(s, rd)

            Do While rd.Read()
                For Each dr In Dt.Rows
                    ' Each grouped total is copied onto every row whose raw category name and 项目
                    ' match; under Option Compare Text the name comparison ignores case. Unmatched
                    ' totals are dropped.
                    If dr.Item("类别") = OC_DbFiledVal_Ret_StrVal(rd("类别")) And dr.Item("项目") = "收入" Then
                        dr.Item("金额") = rd("金额")
                    End If
                Next
            Loop

            '====================费用类别，暂不分方式
            s = "select 费用类别 as 类别,sum(金额) as 金额  "
            s &= " from  费用支出  "
            s &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) &
                   "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"


            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then
                s &= " and [结算方式] = '" & Replace(cmbjsfs.Text, "'", "''") & "'"
            End If

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                s &= " and  门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If


            ' Counterpart-type filters (company, supplier, customer, optionally one unit number)
            ' apply only to the expense query.
            If OptAll.Checked = False Then

                If Optdwtype_gs.Checked = True Then
                    s &= " and 单位类型='公司'"
                End If

                If Optdwtype_gys.Checked = True Then
                    s &= " and 单位类型='供应商'"
                    If Uc_Gys1.GetBh <> "" Then
                        s &= " and 单位类型_单位编号='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
                    End If
                End If

                If Optdwtype_kh.Checked = True Then
                    s &= " and 单位类型='客户'"
                    If Uc_kh1.GetBh <> "" Then
                        s &= " and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                    End If
                End If
            End If
            s &= " group by 费用类别"
            If Not IsNothing(rd) Then rd.Close()
            CNmain.RunSql(s, rd)
            Do While rd.Read()
                For Each dr In Dt.Rows
                    If dr.Item("类别") = OC_DbFiledVal_Ret_StrVal(rd("类别")) And dr.Item("项目") = "费用" Then
                        dr.Item("金额") = rd("金额")
                    End If
                Next
            Loop
            ' Levels are rolled up deepest first, so each parent already holds its descendants'
            ' totals before it is added to its own parent; only levels 2 to 6 are summed.
            Row_Splb_Hj(6)
            Row_Splb_Hj(5)
            Row_Splb_Hj(4)
            Row_Splb_Hj(3)
            Row_Splb_Hj(2)
            For i As Integer = 0 To Dt.Rows.Count - 1
                ' Indentation is two spaces per level below 1 and happens only after matching,
                ' because matching compares the unindented names.
                Dt.Rows(i).Item("类别") = Space((Dt.Rows(i).Item("类别层次") - 1) * 2) & Dt.Rows(i).Item("类别")
            Next
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text         '合计列的左边一个单元格写什么内容
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols    '求合的列
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            ' Appends the total row with the 类别 text and summed 金额 column, then binds the table to
            ' the grid.
            CLass_Dgv.OC_DT_Add_SumRow()
            CLass_Dgv.OC_Dt_To_Dgv()

            '行合计行
            Dim i_jerow As Decimal = 0
            ' The last grid row is the total row, so it is skipped; only the two level-1 headers
            ' count, for example income 100 and expense 30 give 70.
            For i As Integer = 0 To DGV.Rows.Count - 2
                If DGV.Rows(i).Cells("类别层次").Value = 1 Then
                    Select Case Dt.Rows(i).Item("项目")
                        Case "收入"
                            i_jerow += Dt.Rows(i).Item("金额")
                        Case "费用"
                            i_jerow -= Dt.Rows(i).Item("金额")
                    End Select
                End If
            Next
            ' Replaces the plain column sum in the total row with income minus expense.
            DGV.Rows(DGV.Rows.Count - 1).Cells("金额").Value = i_jerow

            DGV.Columns.Remove("类别层次")
            DGV.Columns.Remove("项目")
            Check_Qx()
        Catch ex As Exception
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' The Finally block still runs after this Return, closing the reader and restoring the
            ' cursor.
            Return
        Finally
            If Not IsNothing(rd) Then rd.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    '行求合
    Private Sub Row_Splb_Hj(LB_CC As Integer)
        Dim XHJ As Decimal = 0
        ' Walks upward from the bottom, collecting amounts of rows at level LB_CC until it meets
        ' their parent (level LB_CC-1), then adds the sum there and resets. For example, with A at
        ' level 2, then A1 = 5 and A2 = 7 at level 3, a call with 3 adds 12 to A.
        For i As Integer = Dt.Rows.Count - 1 To 0 Step -1
            If LB_CC = Dt.Rows(i).Item("类别层次") Then
                XHJ += Dt.Rows(i).Item("金额")
            Else
                ' Rows of any other level neither add to nor reset the running sum.
                If LB_CC = Dt.Rows(i).Item("类别层次") + 1 Then
                    Dim XDr As DataRow = Dt.Rows(i)
                    XDr("金额") += XHJ
                    XHJ = 0
                End If
            End If
        Next
    End Sub

    Private Sub Check_Qx()

    End Sub

    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frmDgvMenu As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        ' The settings menu opens at the mouse position; permissions are re-checked after it
        ' closes.
        frmDgvMenu.Left = MousePosition.X
        frmDgvMenu.Top = MousePosition.Y
        frmDgvMenu.ShowDialog()
        frmDgvMenu.Dispose()
        Check_Qx()
    End Sub

    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub lookmx()
        ' Opens the detail form and runs its query with the same date range and settlement method;
        ' store and counterpart filters are not passed on.
        Dim frm As New frmreport_szlbmx
        If frm Is Nothing OrElse frm.IsDisposed Then
            Return
        End If
        frm.Show()
        frm.DTPrq1.Value = DTPrq1.Value
        frm.DTPrq2.Value = DTPrq2.Value
        frm.cmbjsfs.Text = cmbjsfs.Text
        frm.Find_sp()
    End Sub

    Private Sub btnlook_Click(sender As System.Object, e As System.EventArgs) Handles btnlookmx.Click
        lookmx()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        lookmx()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Optdwtype_kh_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Optdwtype_gs.CheckedChanged, Optdwtype_gys.CheckedChanged, Optdwtype_kh.CheckedChanged, OptAll.CheckedChanged
        ' Both counterpart panels share one location, and only the panel for the selected type is
        ' shown.
        Pangys.Location = Pankh.Location
        If Optdwtype_gs.Checked = True Or OptAll.Checked Then
            Pankh.Visible = False
            Pangys.Visible = False
        End If

        If Optdwtype_gys.Checked = True Then
            Pangys.Visible = True
            Pankh.Visible = False
        End If

        If Optdwtype_kh.Checked = True Then
            Pankh.Visible = True
            Pangys.Visible = False
        End If
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-clicks are passed to the shared grid mouse handler with the screen cursor
            ' position.
            proc_dgv_mouse_right(sender, e, MousePosition)
        End If
    End Sub
End Class
