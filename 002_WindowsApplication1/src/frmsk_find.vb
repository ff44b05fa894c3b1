' Searches collection records (收款单) and lists them in a grid with totals. On load, the date
' pickers are preset, the customer, settlement-method and staff pickers are filled, and some
' document-type boxes are hidden according to QEM_NORLEREL_msf_no_dispdata. Find_sp turns the
' checked filters into one SQL string and runs it through CNmain.RunSql. It then hands the reader
' to the shared CLass_Dgv, which fills a DataTable, adds a sum row and binds it to DGV. Viewing
' and voiding both read DGV.CurrentRow, and a successful void reruns Find_sp. Option Compare Text
' makes the string comparisons and Select Case matches in this file case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OEM_NORLEREL
Imports WindowsApplication1.MyDJ

Public Class frmsk_find

    ''' <summary>
    ''' One instance lives for the whole form, so the settings made in Find_sp are still in place
    ''' when a column header click asks it to sort.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable

    Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' When the "销售收款_查看" permission check returns False, the constructor calls Close and skips
        ' the rest of its setup.
        If OC_Check_Ygqx("销售收款_查看", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DTPrq1.Value = Get_ReportFind_Start_Date()
        Me.DTPrq2.Value = Get_ReportFind_End_Date()

        Me.Uc_kh1.Fill_Val(False, Me.DTPrq1)


        Me.Txtdjbh.Text = ""
        Fill_JSFS(Me.cmbjsfs, YwDj_Type.Skd, True)

        Fill_Yggh(Me.cmbjsr)
        Fill_Yggh(Me.cmbywy)

        ' When this returns False, the wholesale and collection type boxes are cleared and hidden,
        ' so Find_sp leaves those types out of the IN list.
        If QEM_NORLEREL_msf_no_dispdata("kh") = False Then
            Me.chkywlx_pfd.Checked = False
            Me.chkywlx_pfd.Visible = False
            Me.chkywlx_skd.Checked = False
            Me.chkywlx_skd.Visible = False
        End If

        If QEM_NORLEREL_msf_no_dispdata("qtsr") = False Then
            Me.chkywlx_qtsr.Checked = False
            Me.chkywlx_qtsr.Visible = False
            Me.chkywlx_fyzc.Checked = False
            Me.chkywlx_fyzc.Visible = False
        End If
    End Sub


    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim F As New frmprndgv(Me.DGV, Me.Name & "." & DGV.Name, "收款单", "起始时间:" & Me.DTPrq1.Text & vbCrLf & "终止时间:" & Me.DTPrq2.Text)
        ' The dialog is shown only when its construction left it undisposed.
        If F Is Nothing OrElse F.IsDisposed Then
            Exit Sub
        End If

        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub

    Public Sub Find_sp()
        Dim _Sumcol_Text As String = "业务类型"
        Dim _Sum_cols() As String = {"收款金额", "去零金额"}

        Dim DjType As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        DjType = ""
        Try
            If Me.chkywlx_pfd.Checked = True Then
                ' Each checked box appends a comma and quoted type codes. For example, pfd plus
                ' qtsr gives ",'Pf_zsd','Pf_cjtzd','Qtsr'", and the Trim below drops the leading
                ' comma.
                DjType = DjType & ",'" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "'"
            End If

            If Me.chkywlx_skd.Checked = True Then
                DjType = DjType & ",'" & YwDj_Type.Skd & "','" & YwDj_Type.Yskd & "'"
            End If

            If Me.chkywlx_qtsr.Checked = True Then
                DjType = DjType & ",'" & YwDj_Type.Qtsr & "'"
            End If

            If Me.chkywlx_fyzc.Checked = True Then
                DjType = DjType & ",'" & YwDj_Type.Fyzc & "'"
            End If

            DjType = DjType.Trim(",")


            ' Exit Try skips the query, but Finally still restores the cursor and calls
            ' Prompt_Proc_Close.
            If DjType = "" Then
                MessageBox.Show("请选择单据类型！")
                Exit Try
            End If

            SqlStr = New System.Text.StringBuilder
            SqlStr.Append("select " & _
                              "单据编号 , dj.单据类型 as 业务类型 ,单据类型_单据编号 as 业务单号," & _
                              "单位类型,kh.客户 as 单位名称,dj.收款金额,dj.去零金额,结算方式,工号  as 制单,经手人,业务员,dj.门店名称,机器编号,日期,单据备注,从预收款中扣除, dj.作废,dj.操作说明 ")

            SqlStr.Append(" from   [收款单] dj left join [客户信息]  kh on dj.单位类型_单位编号=kh.客户编号")

            ' BETWEEN includes both ends, so records dated exactly on DTPrq1 or DTPrq2 are
            ' returned.
            SqlStr.Append(" where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")

            If Txtdjbh.Text <> "" Then
                ' Single quotes in user text are doubled so that a value such as O'Neil stays
                ' inside the SQL literal. The % on both sides matches the text anywhere in the
                ' number.
                SqlStr.Append(" and [单据编号] like '%").Append(Txtdjbh.Text.Replace("'", "''")).Append("%'")
            End If

            If Uc_kh1.Getmc <> "" Then
                SqlStr.Append(" and [客户]='").Append(Uc_kh1.Getmc.Replace("'", "''")).Append("'")
            End If

            ' An empty box or the "所有结算方式" entry adds no settlement filter.
            If cmbjsfs.Text <> "" And Me.cmbjsfs.Text <> "所有结算方式" Then
                SqlStr.Append(" and [结算方式] = '").Append(cmbjsfs.Text.Replace("'", "''")).Append("'")
            End If

            SqlStr.Append(" and [单据类型] in (" & DjType & ")")

            If cmbjsr.Text <> "" Then
                SqlStr.Append(" and [经手人]='").Append(cmbjsr.Text.Replace("'", "''")).Append("'")
            End If

            If cmbywy.Text <> "" Then
                SqlStr.Append(" and [业务员]='").Append(cmbywy.Text.Replace("'", "''")).Append("'")
            End If


            ' Checking both state boxes, or neither, adds no filter. Only 有效 excludes voided rows,
            ' and only 作废 keeps just voided rows.
            If Me.chkstate_yx.Checked = True And Me.chkstate_zf.Checked = True Then
            Else
                If Me.chkstate_yx.Checked = True Then
                    SqlStr.Append(" and dj.[作废] <> '作废'")
                End If
                If Me.chkstate_zf.Checked Then
                    SqlStr.Append(" and dj.[作废] = '作废'")
                End If
            End If


            If Me.chkdisp_0_rec.Checked = False Then
                ' Unless zero records are requested, a row is dropped only when both amounts are
                ' 0. A row with 收款金额 0 and 去零金额 5 is kept.
                SqlStr.Append(" and ([收款金额] <>0 or 去零金额<>0)")
            End If

            SqlStr.Append(" order by [单据编号]")

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(SqlStr.ToString, SQLreader)

            ' A fresh table per search keeps rows from the previous query out of the new result.
            Dt = New DataTable

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = _Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = _Sum_cols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name

            ' The order matters: the table is filled while the reader is still open, then the sum
            ' row is added, then it is bound to DGV. Voided rows are colored last, after the rows
            ' exist in the grid. The reader is closed only in Finally.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")

        Catch ex As Exception
            MsgBox("查找收款单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)


            ' Exit Sub from Catch still runs Finally, so the reader is closed and the cursor reset
            ' on errors too.
            Exit Sub
        Finally
            If IsNothing(SQLreader) = False Then
                SQLreader.Close()
            End If

            Me.Cursor = Cursors.Default

            Call Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is left to CLass_Dgv, which holds the table from the last Find_sp.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim F As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        ' The menu dialog opens at the mouse pointer's screen position.
        F.Left = MousePosition.X
        F.Top = MousePosition.Y
        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlook.Click
        Look_dj()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Look_dj()
    End Sub

    Private Sub Look_dj()
        Dim yewulx As String = ""
        Dim djbh As String = ""

        If IsNothing(Me.DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        Else
            yewulx = Me.DGV.CurrentRow.Cells("业务类型").Value.ToString

            ' Collection and advance-collection rows open by their own 单据编号. Every other type
            ' opens the originating document through 业务单号, which comes from 单据类型_单据编号.
            Select Case yewulx
                Case Is = YwDj_Type.Skd, YwDj_Type.Yskd
                    djbh = Me.DGV.CurrentRow.Cells("单据编号").Value.ToString
                Case Else
                    djbh = Me.DGV.CurrentRow.Cells("业务单号").Value.ToString
            End Select

        End If

        Call Look_YWDJ(yewulx, djbh, False, False)

    End Sub


    Private Sub DGV_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only moves with the right button held are passed on, together with the screen
            ' position of the pointer.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btnzf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzf.Click
        Try
            Dim djbh, djlx As String
            ' The button stays disabled for the whole operation, and Finally re-enables it even
            ' after the early Exit Sub paths.
            Me.btnzf.Enabled = False
            If Me.DGV.CurrentRow Is Nothing Then
                MsgBox("请先在表格中选中单据！", MsgBoxStyle.Information)
                Exit Sub
            End If

            djbh = Me.DGV.Rows(Me.DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
            If djbh = "" Then
                MessageBox.Show("请先在表格中选中单据")
                Exit Sub
            End If
            djlx = Me.DGV.Rows(Me.DGV.CurrentRow.Index).Cells("业务类型").Value.ToString

            ' Only Skd and Yskd rows can be voided, each after a Yes/No confirmation. The grid is
            ' reloaded only when Skd_zf or Yskd_zf returns True.
            Select Case djlx
                Case Is = YwDj_Type.Skd
                    If MessageBox.Show("您确认要将收款单号 ：" & djbh & "  作废吗？", "作废", MessageBoxButtons.YesNo) = DialogResult.No Then
                        Exit Sub
                    Else
                        If Skd_zf(djbh) = True Then
                            Call Find_sp()
                        End If
                    End If
                Case Is = YwDj_Type.Yskd
                    If MessageBox.Show("您确认要将预收款单号 ：" & djbh & "  作废吗？", "作废", MessageBoxButtons.YesNo) = DialogResult.No Then
                        Exit Sub
                    Else
                        If Yskd_zf(djbh) = True Then
                            Call Find_sp()
                        End If
                    End If
                Case Else
                    MessageBox.Show("此操作只对收款单和预收款单进行作废!")
                    Exit Sub
            End Select

        Catch ex As Exception
            MessageBox.Show("作废失败" & vbCrLf & ex.Message)
            Exit Sub
        Finally
            Me.btnzf.Enabled = True
        End Try
    End Sub


End Class
