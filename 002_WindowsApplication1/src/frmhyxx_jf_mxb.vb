' Lists member points records from the 会员积分表 table for a card number and date range. Find_hy
' builds the query, runs it through CNmain, and hands the reader to the shared Class_SQLRD_DT_DGV
' helper. The helper fills a fresh DataTable, adds a total row and binds it to DGV. The same
' helper instance then handles header clicks. Other buttons print the grid, open column settings,
' or open the retail document whose number is quoted in the selected row's 备注 text.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmhyxx_jf_mxb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable

#Region "打印DGV,可以设置列宽度,统一调整DGV都要添加如下字段"
    Public Select_SP_2() As String

#End Region
    ''' <summary>
    ''' Column that carries the total row's label text.
    ''' </summary>
    Dim Sumcol_Text = "业务"
    ''' <summary>
    ''' Columns summed into the total row.
    ''' </summary>
    Dim Sumcol_hjcols() As String = New String() {"积分变化"}

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' Failing the 查看会员 permission check closes the form from inside the constructor.
        If Not OC_Check_Ygqx("查看会员", True, "") Then
            Me.Close()
        End If

    End Sub

    Private Sub frmhyxx_jf_mxb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
    End Sub
    ''' <summary>
    ''' Public entry point that runs the same card-and-date query as the Find button.
    ''' </summary>
    Public Sub Outform_in_Sqlstr_Find_hy()
        Find_hy("sql", "")
    End Sub
    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        Dim f As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "会员积分明细表", "起始时间:" & DTPrq1.Text & vbCrLf & _
                               "终止时间:" & DTPrq2.Text)
        ' Guards against a dialog that disposed itself while it was being constructed.
        If IsNothing(f) OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.ShowDialog()
        f.Dispose()
    End Sub


    Private Sub BtnFind_Click(sender As System.Object, e As System.EventArgs) Handles BtnFind.Click
        Find_hy("sql", "")
    End Sub
    ''' <summary>
    ''' Find_type "sql" builds the filter from txthykh and the two date pickers. "outform_in_sqlstr"
    ''' uses the caller's Outform_in_Sqlstr text unchanged as the WHERE body. Any other value gives
    ''' no filter.
    ''' </summary>
    Private Sub Find_hy(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim sqlstr_where As String = ""
        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select [会员卡号],[业务],[积分变化],[日期],门店名称,机器编号,备注")
        SqlStr.Append(" from [会员积分表] ")


        Select Case Find_Type.ToLower
            Case "sql"
                sqlstr_where = ""
                ' Single quotes are doubled so the typed card number stays inside its string
                ' literal.
                If Not txthykh.Text = "" Then sqlstr_where = sqlstr_where & " and [会员卡号] = '" & txthykh.Text.Replace("'", "''") & "'"

                ' The date range is always appended, so in "sql" mode the WHERE clause is never
                ' empty even when no card number is given.
                sqlstr_where = sqlstr_where & " and 日期 between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                ' Drops the leading " and": " and 日期 between ..." becomes " 日期 between ...".
                If sqlstr_where.StartsWith(" and") Then
                    sqlstr_where = sqlstr_where.Substring(4)
                End If
            Case "outform_in_sqlstr"
                sqlstr_where = Outform_in_Sqlstr
        End Select
        If Not sqlstr_where = "" Then
            SqlStr.Append(" where " & sqlstr_where)
        End If
        SqlStr.Append(" order by [会员卡号],[日期] ")



        Dim mysqlread As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The progress prompt is shown only outside "outform_in_sqlstr" mode, and the Finally
            ' block closes it under the same test.
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    Application.DoEvents()
            End Select

            CNmain.RunSql(SqlStr.ToString, mysqlread)

            ' A new table per query keeps rows from earlier searches out. The helper's properties
            ' must be set before it fills, adds the sum row and binds, in that order.
            Dt = New DataTable

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = mysqlread
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            ' The reader is closed even when the query or the fill throws.
            If Not IsNothing(mysqlread) Then mysqlread.Close()
            Me.Cursor = Cursors.Default
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Close()
            End Select
        End Try
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Uses the helper that holds the current result set, passing the clicked column index.
        Dim mydgvcls As Class_SQLRD_DT_DGV = CLass_Dgv

        mydgvcls.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        Dim f As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        If IsNothing(f) OrElse f.IsDisposed Then
            Exit Sub
        End If
        ' Places the settings dialog at the mouse pointer.
        f.Left = System.Windows.Forms.Control.MousePosition.X
        f.Top = System.Windows.Forms.Control.MousePosition.Y
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub DGV_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btnlookdj_Click(sender As Object, e As EventArgs) Handles btnlookdj.Click
        Dim myvalue As String
        Dim ZtDjno As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        ' Trace: "积分 零售单号:LS001,抵扣" becomes "积分 |LS001,抵扣". The "|" sits at index 3, so reading
        ' starts at 4. The first separator after it is at 9, which yields "LS001".
        myvalue = DGV.CurrentRow.Cells("备注").Value.ToString

        myvalue = myvalue.Replace("零售单号:", "|")

        Dim MvalueLeft As Integer = -1
        Dim mvaluermeber As Integer = -1

        MvalueLeft = myvalue.IndexOf("|") '记录第一个竖线位置
        ' Remarks without the 零售单号: marker end the handler silently.
        If MvalueLeft = -1 Then
            Exit Sub
        Else
            MvalueLeft = MvalueLeft + 1
        End If

        ' Spaces, ASCII commas and full-width commas all count as the end of the document number.
        myvalue = myvalue.Replace(" ", "$")
        myvalue = myvalue.Replace(",", "$")
        myvalue = myvalue.Replace("，", "$")
        mvaluermeber = myvalue.IndexOf("$", MvalueLeft)

        ' With no separator, the number runs to the end of the text.
        If mvaluermeber = -1 Then
            ZtDjno = myvalue.Substring(MvalueLeft, myvalue.Length - MvalueLeft)
        Else
            ZtDjno = myvalue.Substring(MvalueLeft, mvaluermeber - MvalueLeft)
        End If


        Look_YWDJ(YwDj_Type.Lsd, ZtDjno, False, False)

    End Sub
End Class
