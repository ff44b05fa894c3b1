' Lets a user choose the books to distribute and split each book's quantity across store
' warehouses, then saves the plan to the tables 分发门店仓库的图书 and 分发门店仓库. DGVbk lists the books and
' DGVck shows the warehouse rows for one book only, the one held in Cur_Bkid. The allocations for
' every book live in Rec_ck, and DGVck is only a view of one slice of it. Setting Cur_Bkid is what
' moves data between the two: it writes the visible slice back into Rec_ck, then shows the new
' book's slice. Option Compare Text makes the string = and <> tests here case-insensitive,
' including the warehouse-name matches.
Option Compare Text
Public Class frmtsff_input_ck
    ''' <summary>
    ''' Table holding the book rows. Load_bk replaces it and DGVbk_Row_NewAdd appends new rows to
    ''' it.
    ''' </summary>
    Dim DTbk As New DataTable
    ''' <summary>
    ''' Table behind DGVck. dgvck_init recreates it, and DGVck_disp fills it with one book's rows
    ''' taken from Rec_ck.
    ''' </summary>
    Dim DTCk As New DataTable
    ''' <summary>
    ''' SQL text shared by several methods. Each one rebuilds it before use, so no value carries
    ''' over between calls.
    ''' </summary>
    Dim Strsql As String = ""
    ''' <summary>
    ''' Used for the stock lookups (Get_SP_KCSL) by bkid and warehouse name.
    ''' </summary>
    Dim SP As New Class_SP
    ''' <summary>
    ''' Snapshot of DGVbk rows made by Write_bk_To_Struct. It is refreshed only before saving,
    ''' statistics and transfer creation, so it is stale between those calls.
    ''' </summary>
    Public Rec_bk() As _ff_bk
    ''' <summary>
    ''' Store of warehouse allocations for all books, one entry per book and warehouse pair. Entries
    ''' for Cur_Bkid may be out of date until Write_ck_To_Struct copies DGVck back into it.
    ''' </summary>
    Public Rec_ck() As _ff_ck
    ''' <summary>
    ''' The bkid whose allocations DGVck shows. 0 means no book is selected.
    ''' </summary>
    Private _Cur_Bkid As Long

    ''' <summary>
    ''' Switching books goes through this setter, so the order of steps matters. The old book's grid
    ''' is written to Rec_ck while _Cur_Bkid still holds the old id, because Write_ck_To_Struct uses
    ''' Cur_Bkid to decide which entries to replace. Only then is the new id stored and its rows
    ''' displayed.
    ''' </summary>
    Public Property Cur_Bkid() As Long
        Get
            Return _Cur_Bkid
        End Get
        Set(ByVal Value As Long)
            ' Zero clears DGVck without writing anything back. Callers set 0 first on purpose, so
            ' the next nonzero assignment skips the write.
            If Value = 0 Then
                _Cur_Bkid = Value
                dgvck_init()
            Else
                ' Nothing to write back when no book was selected before.
                If _Cur_Bkid <> 0 Then Write_ck_To_Struct()

                _Cur_Bkid = Value
                Call DGVck_disp(_Cur_Bkid)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Saved form of one DGVbk row. Zs, Yfs and Sys take the columns 总数, 已分发 and 剩余数 (see
    ''' Write_bk_To_Struct).
    ''' </summary>
    Structure _ff_bk
        Dim bkid As Long
        Dim Zs As Decimal
        Dim Yfs As Decimal
        Dim Sys As Decimal
    End Structure
    ''' <summary>
    ''' One warehouse allocation for one book. Ck is the warehouse name, and FFMy and FFSy hold the
    ''' 码洋 and 实洋 values.
    ''' </summary>
    Structure _ff_ck
        Dim Ck As String
        Dim bkid As Long
        Dim Sl As Decimal '发货数量
        Dim Dj As Decimal '单价
        Dim FFMy As Decimal '码洋
        Dim Cbdj As Decimal '成本单价
        Dim FFSy As Decimal '实洋
        Dim bz As String

    End Structure
    ''' <summary>
    ''' Sets the form icon, then checks the 图书分发_查看 permission. The form is closed right away when
    ''' that check fails.
    ''' </summary>
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call WindowsApplication1.MyProg.Mdl_公共子程序.SetIcon(Me)
        ' The second argument is True here, while the edit check in the Shown handler passes
        ' False.
        If Not WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("图书分发_查看", True, "") Then
            Me.Close()
            Return
        End If
    End Sub

    ''' <summary>
    ''' Builds the initial state: an empty warehouse grid, all books (0 means no bkid filter), and
    ''' all saved allocations. It then selects the first book. Because _Cur_Bkid is still 0 at that
    ''' point, the setter only displays rows and writes nothing back.
    ''' </summary>
    Private Sub frmtsff_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call dgvck_init()

        ' Load_bk must run before Read_ck_To_Struct. Otherwise the row selection below would
        ' display allocations before Rec_ck is loaded.
        Call Load_bk(0)
        Call Read_ck_To_Struct()


        If DGVbk.Rows.Count > 0 Then
            DGVbk.Rows(0).Selected = True
            DGVbk.CurrentCell = DGVbk.Rows(0).Cells(0)
            ' Goes through the property, so DGVck is filled with this book's rows from Rec_ck.
            Cur_Bkid = DGVbk.Rows(0).Cells("bkid").Value
        End If
        DGVck.RowHeadersVisible = True
        DGVbk.RowHeadersVisible = True
        '检测员工权限,不是管理员的员工看到的不能修改
        If Not WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("图书分发_管理", False, "") Then
            BtnSave.Visible = False


            btnbk_del_all.Visible = False
            btnbk_del_select_row.Visible = False
            btnbk_in_from_bookinfo.Visible = False
            btnbk_in_from_jhd.Visible = False
            btnbk_other.Visible = False
            btncreat_zc.Visible = False
            btnck_del_all.Visible = False
            btnck_del_select_row.Visible = False
            btnck_in.Visible = False
            btnck_other.Visible = False

            ' Load_bk and DGVck_disp ran above while BtnSave was still visible, so they left the
            ' grids editable. That is why read-only is forced here.
            DGVbk.ReadOnly = True
            DGVck.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' WinForms raises Load before Shown, so cmbck already holds a warehouse choice when Load_bk
    ''' reads cmbck.Text.
    ''' </summary>
    Private Sub frmtsff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Call Mdl_填充.Fill_Ck(cmbck, Mdl_全局变量.YwDj_Type.Pf_zsd, False, True, True)


    End Sub


    ''' <summary>
    ''' Builds DTbk from 分发门店仓库的图书 joined to bookinfo and binds it to DGVbk. A nonzero bkid limits
    ''' the query to that bkid. Only 总数 is left editable. Returns False after showing the error when
    ''' anything throws.
    ''' </summary>
    Private Function Load_bk(ByVal bkid As Long) As Boolean
        '    装入 分发门店仓库的图书
        Dim RD As OleDb.OleDbDataReader = Nothing
        Try

            If Not IsNothing(RD) Then RD.Close()
            ' With a specific warehouse, 库存数量 comes from book仓库 for that warehouse, so books with
            ' no row there get a null value. With no selection or 所有仓库, it comes from bookinfo.数量
            ' instead.
            If cmbck.Text <> "" And cmbck.Text <> "所有仓库" Then
                Strsql = "select ff.id,ff.bkid,bk.条形码,bk.品名,bk.单位,bk.单价,ff.总数,ff.已分发,ff.剩余数,bk.批发折扣1,bk.批发折扣2,bk.最低批发折扣,bk.期刊,bk.成本单价 "
                Strsql = Strsql & " from 分发门店仓库的图书 as ff left join bookinfo as bk on ff.bkid=bk.bkid  "

                ' The warehouse name goes into the SQL literal with single quotes doubled.
                Dim strsql_ck As String = "select bkid,数量 as 库存数量 from book仓库 where 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                Strsql = "select  ff.bkid,条形码,品名,单位,单价,总数,已分发,剩余数,库存数量,批发折扣1,批发折扣2,最低批发折扣,期刊,成本单价   from (" & Strsql & ")   ff left join (" & strsql_ck & ")   ck on ff.bkid=ck.bkid"
                ' dgvbk_Cls passes -1 here. That keeps only rows stored with bkid -1 while still
                ' rebuilding the columns.
                If bkid <> 0 Then
                    Strsql = Strsql & " where ff.bkid=" & bkid
                End If
                Strsql = Strsql & " order by ff.id"

            Else
                Strsql = "select  分发门店仓库的图书.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.单位,bookinfo.单价,分发门店仓库的图书.总数,分发门店仓库的图书.已分发,分发门店仓库的图书.剩余数,bookinfo.数量 as 库存数量,bookinfo.批发折扣1,bookinfo.批发折扣2,bookinfo.最低批发折扣,bookinfo.期刊,bookinfo.成本单价 "
                Strsql = Strsql & " from 分发门店仓库的图书    left join bookinfo   on 分发门店仓库的图书.bkid=bookinfo.bkid  "
                If bkid <> 0 Then
                    Strsql = Strsql & " where 分发门店仓库的图书.bkid=" & bkid
                End If
                Strsql = Strsql & " order by 分发门店仓库的图书.id"

            End If

            CNmain.RunSql(Strsql, RD)

            DTbk = New DataTable
            DTbk.Load(RD)


            '添加序号
            DTbk.Columns.Add("序号", GetType(Long))
            ' 序号 is moved to column 0 and filled with 1..n after binding. Other methods renumber
            ' it after deleting rows.
            DTbk.Columns("序号").SetOrdinal(0)


            Dim rdt As New Class_SQLRD_DT_DGV()

            rdt.T_SQLreader = Nothing
            rdt.T_Dt = DTbk
            rdt.T_Dgv = Me.DGVbk
            rdt.T_Add_NO = True
            rdt.T_RowHeadersVisible = False
            rdt.T_Sumcol_Text = ""
            rdt.T_Sumcol_hjcols = {}
            rdt.T_table_Name = ""
            rdt.OC_Dt_To_Dgv()
            ' Numbers the visible rows. For three books this gives 1, 2, 3 in query order (by
            ' ff.id).
            For i As Integer = 0 To DGVbk.Rows.Count - 1
                DGVbk.Rows(i).Cells("序号").Value = i + 1
            Next

            ' Every column is locked except 总数. The other columns are either derived (剩余数, 已分发) or
            ' copied from bookinfo.
            DGVbk.ReadOnly = False
            For i As Integer = 0 To DGVbk.Columns.Count - 1
                Dim colname As String = DGVbk.Columns(i).Name
                If colname = "总数" Then
                    DGVbk.Columns("总数").ReadOnly = False
                Else
                    DGVbk.Columns(i).ReadOnly = True
                End If
            Next
            '检测员工权限,不是管理员的员工看到的不能修改
            If Not Me.BtnSave.Visible Then DGVbk.ReadOnly = True
            ' The block below still runs on this path and closes the reader.
            Return True
        Catch ex As Exception
            MessageBox.Show("装入 分发门店仓库的图书 失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(RD) Then RD.Close()
        End Try

    End Function

    ''' <summary>
    ''' Checks edits to 总数: the value must be numeric and at most OC_Max_Val. It then stores the
    ''' value as Decimal and sets 剩余数 = 总数 − 已分发. For example, 总数 50 with 已分发 20 gives 剩余数 30.
    ''' </summary>
    Private Sub dgvbk_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGVbk.CellValidating
        Dim RowID As Integer
        Dim strColName As String


        ' A read-only grid has nothing to check, which covers users without the 管理 permission.
        If DGVbk.ReadOnly = True Then Return
        RowID = e.RowIndex
        strColName = DGVbk.Columns.Item(e.ColumnIndex).Name.ToString
        If strColName = "总数" Then
            Try

                If Not IsNumeric(e.FormattedValue.ToString) Then
                    e.Cancel = True

                    MsgBox("要求录入数字！", vbInformation)
                    Return
                Else
                    Dim strColName1 As String
                    strColName1 = DGVbk.Columns.Item(e.ColumnIndex).Name.ToString

                    If strColName1 = "总数" Then

                        ' Rejecting the value with e.Cancel keeps focus in the cell until the user
                        ' enters an acceptable number.
                        If CDec(e.FormattedValue.ToString) > MyVal.Mdl_全局常量.OC_Max_Val Then
                            MsgBox("您录入的数值过大，请检查！")
                            e.Cancel = True
                            Return
                        Else
                            ' Writes the parsed value into the cell at once, so the 剩余数 line below
                            ' already uses the new 总数.
                            DGVbk.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)

                        End If
                    End If

                    ' Any conversion error here, such as an empty 已分发, falls to the Catch, which
                    ' cancels the edit.
                    DGVbk.Rows(e.RowIndex).Cells("剩余数").Value = DGVbk.Rows(e.RowIndex).Cells("总数").Value - DGVbk.Rows(e.RowIndex).Cells("已分发").Value
                End If

            Catch ex As Exception
                e.Cancel = True
                MsgBox("要求录入数字！", vbInformation)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Checks edits to 数量 for the current book and recomputes that row's 码洋 (单价 × 数量) and 实洋 (成本单价
    ''' × 数量). It then sets the book's 已分发 to the sum of 数量 over all DGVck rows and recomputes its
    ''' 剩余数.
    ''' </summary>
    Private Sub dgvck_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGVck.CellValidating
        Dim RowID As Integer
        Dim strColName As String
        Dim croot As Integer
        Dim Sum_kh_sl As Decimal
        ' The next check skips rows whose bkid is not Cur_Bkid, so only the book whose slice is
        ' shown gets totals updated.
        If DGVck.ReadOnly = True Then Return
        '  注意分发门店仓库有多个客户录入，跟随bookinfo的当前行(Cur_Bkid)
        If DGVck.Rows(e.RowIndex).Cells("bkid").Value <> Cur_Bkid Then
            Return
        End If


        RowID = e.RowIndex
        strColName = DGVck.Columns.Item(e.ColumnIndex).Name.ToString
        If strColName = "数量" Then
            Try
                If Not IsNumeric(e.FormattedValue.ToString) Then
                    e.Cancel = True

                    MsgBox("要求录入数字！", vbInformation)
                    Return
                Else
                    Dim strColName1 As String
                    strColName1 = DGVck.Columns.Item(e.ColumnIndex).Name.ToString

                    If strColName1 = "数量" Then

                        If CDec(e.FormattedValue.ToString) > MyVal.Mdl_全局常量.OC_Max_Val Then
                            MsgBox("您录入的数值过大，请检查！")
                            e.Cancel = True
                            Return
                        Else
                            DGVck.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)
                        End If
                    End If
                End If


                ' Row example: 单价 20 and 数量 3 give 码洋 60. 成本单价 12 gives 实洋 36.
                DGVck.Rows(e.RowIndex).Cells("码洋").Value = DGVck.Rows(e.RowIndex).Cells("单价").Value * DGVck.Rows(e.RowIndex).Cells("数量").Value
                DGVck.Rows(e.RowIndex).Cells("实洋").Value = DGVck.Rows(e.RowIndex).Cells("成本单价").Value * DGVck.Rows(e.RowIndex).Cells("数量").Value


                ' Check_Kh_Input finds the DGVbk row index of Cur_Bkid. A result of -1 means it
                ' already showed a message and the totals are left as they are.
                croot = Check_Kh_Input()

                If croot = -1 Then Return
                Sum_kh_sl = 0
                ' DGVck holds only Cur_Bkid's rows, so this sum is that book's total across
                ' warehouses. For example, rows of 3, 5 and 2 give 已分发 10.
                For Each row As DataGridViewRow In DGVck.Rows
                    Sum_kh_sl += row.Cells("数量").Value

                Next
                DGVbk.Rows(croot).Cells("已分发").Value = Sum_kh_sl

                DGVbk.Rows(croot).Cells("剩余数").Value = DGVbk.Rows(croot).Cells("总数").Value - DGVbk.Rows(croot).Cells("已分发").Value

            Catch ex As Exception
                e.Cancel = True

                MsgBox("要求录入数字！", vbInformation)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds DGVck with the Rec_ck entries for the given bkid. It fills 库存数 for each warehouse
    ''' through SP.Get_SP_KCSL, and then unlocks only the 数量 column.
    ''' </summary>
    Private Function DGVck_disp(ByVal bkid As Long) As Boolean
        '    装入分发门店仓库到表格
        Dim RD As OleDb.OleDbDataReader = Nothing
        Try

            Call dgvck_init()
            ' Takes back the table the grid was bound to by dgvck_init, so the rows added below go
            ' into the bound table.
            DTCk = DGVck.DataSource
            If Rec_ck Is Nothing Then Return True
            For i As Integer = 0 To Rec_ck.GetUpperBound(0)
                If Rec_ck(i).bkid <> bkid Then Continue For
                Dim dr As DataRow = DTCk.NewRow
                dr("序号") = DTCk.Rows.Count + 1
                dr("bkid") = Rec_ck(i).bkid

                dr("仓库") = Rec_ck(i).Ck

                dr("数量") = Rec_ck(i).Sl
                dr("单价") = Rec_ck(i).Dj
                dr("码洋") = Rec_ck(i).FFMy
                dr("成本单价") = Rec_ck(i).Cbdj
                dr("实洋") = Rec_ck(i).FFSy
                dr("备注") = Rec_ck(i).bz
                ' Each row triggers its own stock lookup, one call per warehouse shown.
                dr("库存数") = SP.Get_SP_KCSL(Rec_ck(i).bkid, Rec_ck(i).Ck)
                DTCk.Rows.Add(dr)
            Next
            DGVck.DataSource = DTCk

            DGVck.ReadOnly = False
            ' Only 数量 stays editable. 码洋 and 实洋 are derived in dgvck_CellValidating.
            For i As Integer = 0 To DGVck.Columns.Count - 1
                Dim colname As String = DGVck.Columns(i).Name
                If colname = "数量" Then
                    DGVck.Columns(DGVck.Columns(i).Name).ReadOnly = False
                Else
                    DGVck.Columns(i).ReadOnly = True
                End If
            Next

            '检测员工权限,不是管理员的员工看到的不能修改
            If Not Me.BtnSave.Visible Then DGVck.ReadOnly = True
            Return True
        Catch ex As Exception
            MessageBox.Show("装入 分发门店仓库到表格 失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(RD) Then RD.Close()
        End Try

    End Function

    ''' <summary>
    ''' Replaces Cur_Bkid's entries in Rec_ck with the current DGVck rows. It first keeps every
    ''' entry for other books, then appends one entry per grid row. As a result, the current book's
    ''' entries move to the end of the array. This must run while Cur_Bkid still names the book the
    ''' grid shows.
    ''' </summary>
    Private Function Write_ck_To_Struct() As Boolean
        '    将 分发门店仓库 从表写到struct 
        Dim mok As Boolean
        Dim arlen As Integer
        Try
            If DGVck.Rows.Count = 0 AndAlso Rec_ck Is Nothing Then
                Return True
            End If


            ' When Rec_ck is empty there is nothing to filter, and the appending loop starts from
            ' index 0.
            arlen = -1
            If IsNothing(Rec_ck) Then

            Else

                Dim mrec_ck() As _ff_ck = Nothing
                arlen = -1
                '         清除原来的数据
                For i As Integer = 0 To Rec_ck.GetUpperBound(0)
                    ' Drops the entries of the book being rewritten. When that book is the only
                    ' one, mrec_ck stays Nothing.
                    If Rec_ck(i).bkid = Cur_Bkid Then Continue For
                    arlen += 1
                    ReDim Preserve mrec_ck(arlen)
                    mrec_ck(arlen).Ck = Rec_ck(i).Ck
                    mrec_ck(arlen).bkid = Rec_ck(i).bkid
                    mrec_ck(arlen).Sl = Rec_ck(i).Sl
                    mrec_ck(arlen).Dj = Rec_ck(i).Dj
                    mrec_ck(arlen).FFMy = Rec_ck(i).FFMy
                    mrec_ck(arlen).Cbdj = Rec_ck(i).Cbdj
                    mrec_ck(arlen).FFSy = Rec_ck(i).FFSy
                    mrec_ck(arlen).bz = Rec_ck(i).bz

                Next
                Rec_ck = mrec_ck
            End If


            ' Recomputes the last used index after filtering, so the grid rows are appended right
            ' after the kept entries.
            If Rec_ck Is Nothing Then
                arlen = -1
            Else
                arlen = Rec_ck.GetUpperBound(0)
            End If


            '           增加新的分发门店仓库信息
            For Each row As DataGridViewRow In DGVck.Rows
                ' The bkid is taken from each row rather than from Cur_Bkid. The 备注 value goes
                ' through ToString, so a DBNull becomes an empty string.
                arlen += 1
                ReDim Preserve Rec_ck(arlen)
                Rec_ck(arlen).Ck = row.Cells("仓库").Value.ToString
                Rec_ck(arlen).bkid = row.Cells("bkid").Value
                Rec_ck(arlen).Sl = row.Cells("数量").Value
                Rec_ck(arlen).Dj = row.Cells("单价").Value
                Rec_ck(arlen).FFMy = row.Cells("码洋").Value
                Rec_ck(arlen).Cbdj = row.Cells("成本单价").Value
                Rec_ck(arlen).FFSy = row.Cells("实洋").Value
                Rec_ck(arlen).bz = row.Cells("备注").Value.ToString
            Next

            mok = True
        Catch ex As Exception
            MessageBox.Show("将 分发门店仓库 从表写到struct 失败！" & vbCrLf & ex.Message)
            mok = False
        End Try

        Return mok

    End Function
    ''' <summary>
    ''' Rebuilds Rec_bk from scratch with one entry per DGVbk row, in grid order. An empty grid sets
    ''' Rec_bk to Nothing, which Save treats as nothing to save.
    ''' </summary>
    Private Function Write_bk_To_Struct() As Boolean
        '    将 分发门店仓库的图书 从表写到struct
        Dim mok As Boolean
        Dim arlen As Integer
        Try

            If DGVbk.Rows.Count = 0 Then
                Rec_bk = Nothing
                Return True
            End If


            ' No filtering is needed here: unlike Rec_ck, Rec_bk is always fully replaced.
            arlen = -1
            '           增加新的分发门店仓库的图书信息
            For Each row As DataGridViewRow In DGVbk.Rows
                arlen += 1
                ReDim Preserve Rec_bk(arlen)
                Rec_bk(arlen).bkid = row.Cells("bkid").Value
                Rec_bk(arlen).Zs = row.Cells("总数").Value
                Rec_bk(arlen).Yfs = row.Cells("已分发").Value
                Rec_bk(arlen).Sys = row.Cells("剩余数").Value

            Next
            mok = True
        Catch ex As Exception
            MessageBox.Show("将 分发门店仓库的图书 从表写到struct 失败！" & vbCrLf & ex.Message)
            mok = False
        End Try

        Return mok

    End Function
    ''' <summary>
    ''' Flushes both grids into the arrays, deletes every row of both tables, and inserts the arrays
    ''' back. Because the deletes come before the empty check, an empty book grid leaves both tables
    ''' empty and returns False.
    ''' </summary>
    Private Function Save() As Boolean

        Dim RD As OleDb.OleDbDataReader = Nothing
        Try


            ' Books first, then the current book's allocations. Without the second call, edits to
            ' the visible DGVck rows would not be saved.
            Write_bk_To_Struct()
            '将当前书籍的客户信息缓存到 Rec_ck
            If Cur_Bkid <> 0 Then Write_ck_To_Struct()

            ' The whole table is replaced, so the saved plan is always exactly what the form
            ' holds.
            CNmain.RunSql("delete * from 分发门店仓库的图书")
            CNmain.RunSql("delete * from 分发门店仓库")

            If Rec_bk Is Nothing Then
                MessageBox.Show("没有记录需要保存!")
                Return False

            End If


            '        保存 分发门店仓库的图书    
            For i As Integer = 0 To Rec_bk.GetUpperBound(0)
                ' Numeric values are joined into the SQL as they are. Only the text fields below
                ' have their quotes doubled.
                Strsql = "insert into 分发门店仓库的图书 (bkid,总数,已分发,剩余数) values (" & Rec_bk(i).bkid & "," & Rec_bk(i).Zs & "," & Rec_bk(i).Yfs & "," & Rec_bk(i).Sys & ")"
                CNmain.RunSql(Strsql)
            Next


            '           保存分发门店仓库
            If Not Rec_ck Is Nothing Then
                ' Every allocation of every book is saved, including rows with 数量 0.
                For i As Integer = 0 To Rec_ck.GetUpperBound(0)
                    Strsql = "insert into 分发门店仓库 (bkid,仓库,数量,单价,码洋,成本单价,实洋,备注) values (" & Rec_ck(i).bkid & ",'" & Replace(Rec_ck(i).Ck, "'", "''") & "'," & Rec_ck(i).Sl & "," & Rec_ck(i).Dj & "," & Rec_ck(i).FFMy & "," & Rec_ck(i).Cbdj & "," & Rec_ck(i).FFSy & ",'" & Replace(Rec_ck(i).bz, "'", "''") & "')"
                    CNmain.RunSql(Strsql)
                Next
            End If

            MessageBox.Show("保存成功！")
            Return True
        Catch ex As Exception
            MessageBox.Show("保存失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads every saved row of 分发门店仓库, ordered by id, into Rec_ck. With no rows it sets Rec_ck to
    ''' Nothing, which the other methods treat as no allocations.
    ''' </summary>
    Private Function Read_ck_To_Struct() As Boolean
        '   读取 分发门店仓库到结构
        Dim RD As OleDb.OleDbDataReader = Nothing
        Try

            If Not IsNothing(RD) Then RD.Close()
            Dim arlen As Integer
            arlen = -1
            Strsql = "select  bkid,仓库,数量,单价,码洋,成本单价,实洋,备注  from 分发门店仓库  order by id"
            CNmain.RunSql(Strsql, RD)
            ' HasRows separates the empty case, so Rec_ck never ends up as a zero-length array.
            If RD.HasRows = False Then
                Rec_ck = Nothing
            Else
                Do While RD.Read
                    arlen += 1
                    ReDim Preserve Rec_ck(arlen)
                    Rec_ck(arlen).Ck = RD("仓库")
                    Rec_ck(arlen).bkid = RD("bkid")
                    Rec_ck(arlen).Sl = RD("数量")
                    Rec_ck(arlen).Dj = RD("单价")
                    Rec_ck(arlen).FFMy = RD("码洋")
                    Rec_ck(arlen).Cbdj = RD("成本单价")
                    Rec_ck(arlen).FFSy = RD("实洋")
                    Rec_ck(arlen).bz = RD("备注")
                Loop
            End If


            Return True
        Catch ex As Exception
            MessageBox.Show("读取 分发门店仓库到结构 失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(RD) Then RD.Close()
        End Try
    End Function
    ''' <summary>
    ''' Creates an empty warehouse table with the ten columns the other methods read by name, and
    ''' binds it to DGVck through Class_SQLRD_DT_DGV.
    ''' </summary>
    Private Sub dgvck_init()

        DTCk = New DataTable
        DTCk.Columns.Add("序号", GetType(Integer))
        DTCk.Columns.Add("bkid", GetType(Long))
        DTCk.Columns.Add("仓库", GetType(String))
        DTCk.Columns.Add("数量", GetType(Decimal))
        DTCk.Columns.Add("单价", GetType(Decimal))
        DTCk.Columns.Add("码洋", GetType(Decimal))
        DTCk.Columns.Add("成本单价", GetType(Decimal))
        DTCk.Columns.Add("实洋", GetType(Decimal))
        DTCk.Columns.Add("备注", GetType(String))
        ' 库存数 is shown only. It is never copied back into Rec_ck.
        DTCk.Columns.Add("库存数", GetType(Decimal))

        Dim rdt As New Class_SQLRD_DT_DGV()

        rdt.T_SQLreader = Nothing
        rdt.T_Dt = DTCk
        rdt.T_Dgv = Me.DGVck
        rdt.T_Add_NO = True
        rdt.T_RowHeadersVisible = False
        rdt.T_Sumcol_Text = ""
        rdt.T_Sumcol_hjcols = {}
        rdt.T_table_Name = ""
        rdt.OC_Dt_To_Dgv()
        ' Forced back on here, since T_RowHeadersVisible = False is passed to the helper.
        DGVck.RowHeadersVisible = True
        DGVbk.RowHeadersVisible = True

    End Sub
    ''' <summary>
    ''' Asks for confirmation, then calls Save with the button disabled and a wait cursor. Finally
    ''' restores both even when the user answers No.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BtnSave.Enabled = False
        Try
            If MessageBox.Show("您确认要保存吗?" & vbCrLf & vbCrLf & "保存后,在下次进入分发页面会自动调取显示当前的分发记录", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return

            Me.Cursor = Cursors.WaitCursor
            Call Save()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            BtnSave.Enabled = True
        End Try

    End Sub


    ''' <summary>
    ''' After the document picker returns OK, Proc_In_Bk merges whatever the MyInData.Mdl_导入数据
    ''' arrays hold into DGVbk.
    ''' </summary>
    Private Sub btnbk_in_from_jhd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_in_from_jhd.Click
        Dim sel_djbh As New frmselect_djbh
        sel_djbh.Set_DjType = Mdl_全局变量.YwDj_Type.Jh_zsd
        If sel_djbh.ShowDialog <> Windows.Forms.DialogResult.OK Then Return
        Call Proc_In_Bk()

    End Sub

    ''' <summary>
    ''' Lets the user pick several books in frmDoc_Find and puts their bkids into the shared import
    ''' arrays. Each quantity is set from the stock lookup for the warehouse in cmbck, and the list
    ''' is then merged through Proc_In_Bk.
    ''' </summary>
    Private Sub btnbk_in_from_bookinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_in_from_bookinfo.Click
        '导入图书


        Dim doc_find As New frmDoc_Find

        If doc_find Is Nothing OrElse doc_find.IsDisposed Then Return
        doc_find.Set_Window_Work_State("多选")
        doc_find.WindowState = FormWindowState.Normal
        If doc_find.ShowDialog <> Windows.Forms.DialogResult.OK Then
            doc_find.Dispose()
            Return
        End If

        ' The dialog is disposed only after Select_SP_2 has been read from it.
        MyInData.Mdl_导入数据.IN_bkid = doc_find.Select_SP_2
        doc_find.Dispose()


        ' IN_Rec_num is the upper bound, so three selected books give 2 and the loop runs over
        ' indexes 0..2.
        MyInData.Mdl_导入数据.IN_Rec_num = MyInData.Mdl_导入数据.IN_bkid.GetUpperBound(0)
        For i As Integer = 0 To MyInData.Mdl_导入数据.IN_Rec_num
            ReDim Preserve MyInData.Mdl_导入数据.IN_SL(i)
            ' A book's starting quantity is the value Get_SP_KCSL returns for that bkid in the
            ' selected warehouse.
            MyInData.Mdl_导入数据.IN_SL(i) = SP.Get_SP_KCSL(MyInData.Mdl_导入数据.IN_bkid(i), cmbck.Text)
        Next
        Proc_In_Bk()
    End Sub

    ''' <summary>
    ''' Merges the import arrays into DGVbk. A bkid already listed has its quantity added to 总数, and
    ''' a new bkid becomes a new row. Returns False only when IN_Rec_num is -1.
    ''' </summary>
    Private Function Proc_In_Bk() As Boolean
        If MyInData.Mdl_导入数据.IN_Rec_num = -1 Then Return False
        For i As Integer = 0 To MyInData.Mdl_导入数据.IN_Rec_num
            Dim croot As Integer = -1
            ' Linear search by bkid. The first matching row wins.
            For r As Integer = 0 To DGVbk.Rows.Count - 1
                If DGVbk.Rows(r).Cells("bkid").Value = MyInData.Mdl_导入数据.IN_bkid(i) Then
                    croot = r
                    Exit For

                End If
            Next

            ' The return value of DGVbk_Row_NewAdd is ignored, so a bkid missing from bookinfo is
            ' skipped without a message.
            If croot = -1 Then
                Call DGVbk_Row_NewAdd(MyInData.Mdl_导入数据.IN_bkid(i), MyInData.Mdl_导入数据.IN_SL(i))
            Else
                ' Example: 总数 10, 已分发 4 and an import of 6 give 总数 16 and 剩余数 12.
                DGVbk.Rows(croot).Cells("总数").Value += MyInData.Mdl_导入数据.IN_SL(i)
                DGVbk.Rows(croot).Cells("剩余数").Value = DGVbk.Rows(croot).Cells("总数").Value - DGVbk.Rows(croot).Cells("已分发").Value
            End If

        Next
        Return True
    End Function
    ''' <summary>
    ''' Adds a book to DTbk using its bookinfo row, with 总数 and 剩余数 equal to SL and 已分发 0. It then
    ''' gives the new book a zero-quantity allocation in Rec_ck for each warehouse currently shown
    ''' in DGVck. Returns False when bookinfo has no row for the bkid.
    ''' </summary>
    Private Function DGVbk_Row_NewAdd(ByVal bkid As Long, ByVal SL As Decimal) As Boolean


        Dim RD As OleDb.OleDbDataReader = Nothing
        Try


            Strsql = "select bkid,条形码,品名,单位,单价,批发折扣1,批发折扣2,最低批发折扣,期刊,成本单价 "
            Strsql = Strsql & " from   bookinfo where  bkid=" & bkid
            CNmain.RunSql(Strsql, RD)
            ' Returning here still closes the reader in Finally, and no row is added.
            If RD.HasRows = False Then Return False
            RD.Read()


            Dim dr As DataRow = DTbk.NewRow
            dr("序号") = DTbk.Rows.Count + 1
            dr("bkid") = RD("bkid")
            dr("条形码") = RD("条形码")
            dr("品名") = RD("品名")
            dr("单位") = RD("单位")
            dr("单价") = RD("单价")
            dr("总数") = SL
            dr("已分发") = 0
            dr("剩余数") = SL
            ' 库存数量 follows the warehouse chosen in cmbck, the same way cmbck_SelectedIndexChanged
            ' refreshes it.
            dr("库存数量") = SP.Get_SP_KCSL(bkid, cmbck.Text)
            dr("批发折扣1") = RD("批发折扣1")
            dr("批发折扣2") = RD("批发折扣2")
            dr("最低批发折扣") = RD("最低批发折扣")
            dr("期刊") = RD("期刊")
            dr("成本单价") = RD("成本单价")

            DTbk.Rows.Add(dr)


            ' Appends after the existing entries, so allocations already in Rec_ck are kept.
            Dim arlen As Integer = -1
            If Rec_ck Is Nothing Then
                arlen = -1
            Else
                arlen = Rec_ck.GetUpperBound(0)
            End If

            ''将所有门店的此书数量设置为0
            For i As Integer = 0 To DGVck.Rows.Count - 1
                ' Only the warehouses shown for the current book are copied. Warehouses listed for
                ' other books are not added for the new book here.
                arlen += 1
                ReDim Preserve Rec_ck(arlen)

                Rec_ck(arlen).bkid = dr("bkid")
                Rec_ck(arlen).Ck = DGVck.Rows(i).Cells("仓库").Value.ToString
                Rec_ck(arlen).Sl = 0
                Rec_ck(arlen).Dj = dr("单价")
                Rec_ck(arlen).FFMy = 0
                Rec_ck(arlen).Cbdj = dr("成本单价")
                Rec_ck(arlen).FFSy = 0
                Rec_ck(arlen).bz = ""

            Next

            Return True
        Catch ex As Exception
            MessageBox.Show("待分发书籍增加失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(RD) Then RD.Close()
        End Try


    End Function

    ''' <summary>
    ''' Clears all books and all allocations.
    ''' </summary>
    Private Sub btnbk_del_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_del_all.Click
        Call dgvbk_Cls()
    End Sub
    Private Sub btnbk_del_select_row_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_del_select_row.Click
        Call dgvbk_Del_Row()

    End Sub
    ''' <summary>
    ''' Order matters. The arrays are cleared first, so that Cur_Bkid = 0 resets DGVck without
    ''' writing anything back. Load_bk(-1) then rebuilds DGVbk with its columns but filtered to bkid
    ''' -1.
    ''' </summary>
    Private Sub dgvbk_Cls()
        Rec_bk = Nothing
        Rec_ck = Nothing
        Cur_Bkid = 0
        ' Loads from the database rather than clearing rows, which also resets the column layout
        ' and read-only flags.
        Call Load_bk(-1)
    End Sub
    ''' <summary>
    ''' Removes the selected books, or the current row when none is selected, together with their
    ''' allocations. Deleting the last remaining row goes through dgvbk_Cls instead. Afterwards the
    ''' first book becomes current.
    ''' </summary>
    Private Sub dgvbk_Del_Row()
        If MessageBox.Show("您确认要去除表格中选中的商品吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return
        ' With one row left, deleting it is the same as clearing everything.
        If DGVbk.Rows.Count = 1 Then
            dgvbk_Cls()
            Return
        End If
        Dim del_row_ok As Boolean = False
        ' Walks backwards so that removing a row does not shift the indexes still to be visited.
        For i As Integer = DGVbk.Rows.Count - 1 To 0 Step -1
            If DGVbk.Rows(i).Selected = True Then
                DGVbk.Rows.RemoveAt(i)
                del_row_ok = True
            End If
        Next
        ' Falls back to CurrentRow when no full row is selected, as happens when only a cell is
        ' focused.
        If del_row_ok = False Then
            If DGVbk.CurrentRow Is Nothing = False Then
                DGVbk.Rows.Remove(DGVbk.CurrentRow)
                del_row_ok = True
            End If
        End If
        If del_row_ok Then

            For i As Integer = 0 To DGVbk.Rows.Count - 1
                DGVbk.Rows(i).Cells("序号").Value = i + 1
            Next
            ' Saves the shown slice while Cur_Bkid still holds the old id. Drop_ck_Of_Removed_Bk
            ' then discards it if that book was removed.
            Call Write_ck_To_Struct()
            ' Keeps Rec_ck in step with DGVbk, so deleted books are not saved with stray
            ' allocations.
            Call Drop_ck_Of_Removed_Bk()
            ' Setting 0 first makes the next assignment display without writing DGVck back.
            ' Writing back would re-add the entries of a book that was just removed.
            Cur_Bkid = 0

            If DGVbk.Rows.Count > 0 Then
                DGVbk.Rows(0).Selected = True
                DGVbk.CurrentCell = DGVbk.Rows(0).Cells(0)
                Cur_Bkid = DGVbk.Rows(0).Cells("bkid").Value
            Else
                Cur_Bkid = 0
            End If
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
    End Sub
    ''' <summary>
    ''' Keeps only the Rec_ck entries whose bkid still appears in some DGVbk row, preserving their
    ''' order. The result is Nothing when none remain.
    ''' </summary>
    Private Sub Drop_ck_Of_Removed_Bk()
        If Rec_ck Is Nothing Then Exit Sub
        Dim Keep_Rec_ck() As _ff_ck = Nothing
        Dim k As Integer = -1
        For j As Integer = 0 To Rec_ck.GetUpperBound(0)
            For Each Row As DataGridViewRow In DGVbk.Rows
                If Row.Cells("bkid").Value = Rec_ck(j).bkid Then
                    k += 1
                    ReDim Preserve Keep_Rec_ck(k)
                    Keep_Rec_ck(k) = Rec_ck(j)
                    Exit For
                End If
            Next
        Next
        ' Replaces the array in one step. For example, entries for bkids 5, 7, 5 with only 5 left
        ' in the grid become two entries.
        Rec_ck = Keep_Rec_ck
    End Sub

    ''' <summary>
    ''' Asks for a number and sets 总数 on each selected book row, recomputing 剩余数 from the existing
    ''' 已分发. Input longer than 8 characters is rejected, and non-numeric input returns without a
    ''' message.
    ''' </summary>
    Private Sub 修改选中行的总数ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bk修改选中行的总数ToolStripMenuItem.Click
        If DGVbk.SelectedRows Is Nothing Then
            MessageBox.Show("请先选择表格中的行！")
            Return

        End If
        Dim new_SL As Decimal = 0

        Dim new_sl_str As String = ""
        new_sl_str = InputBox("录入新的数量:", "数量")
        If Not IsNumeric(new_sl_str) Then
            Return
        ElseIf new_sl_str.Length > 8 Then
            MessageBox.Show("数值过大！")
            Return
        End If
        new_SL = CDec(new_sl_str)


        ' When no full row is selected, the current row is selected so the loop below has
        ' something to change.
        If DGVbk.SelectedRows.Count = 0 Then
            If DGVbk.CurrentRow Is Nothing Then
                MessageBox.Show("请先选持表格中需要修改的图书！")
                Return
            Else
                DGVbk.CurrentRow.Selected = True
            End If

        End If
        For Each row As DataGridViewRow In DGVbk.SelectedRows

            row.Cells("总数").Value = new_SL
            ' Example: new 总数 30 with 已分发 12 gives 剩余数 18. The value can go negative when 已分发
            ' exceeds the new 总数.
            row.Cells("剩余数").Value = new_SL - row.Cells("已分发").Value
        Next
    End Sub

    ''' <summary>
    ''' When the warehouse changes, refreshes 库存数量 on every book row with one lookup per row. The
    ''' warehouse-specific SQL in Load_bk is not rerun.
    ''' </summary>
    Private Sub cmbck_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        If DGVbk.Rows.Count > 0 Then
            Dim mSP As New Class_SP

            For irow As Integer = 0 To DGVbk.Rows.Count - 1
                DGVbk.Rows(irow).Cells("库存数量").Value = mSP.Get_SP_KCSL(DGVbk.Rows(irow).Cells("bkid").Value, cmbck.Text)
            Next

        Else

        End If
    End Sub
    ''' <summary>
    ''' Clicking a book switches DGVck to that book through the Cur_Bkid setter, which writes the
    ''' previous book's edits back first.
    ''' </summary>
    Private Sub DGVbk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DGVbk.Click
        If DGVbk.CurrentRow Is Nothing Then Return
        Cur_Bkid = DGVbk.CurrentRow.Cells("bkid").Value

    End Sub

    ''' <summary>
    ''' Lets the user pick a warehouse from SysVal_Ck_Info and adds it for every book with quantity
    ''' 0. The current book's slice is then redisplayed. A book must be current, since the new rows
    ''' are only visible through DGVck_disp(Cur_Bkid).
    ''' </summary>
    Private Sub btnck_in_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnck_in.Click

        If Cur_Bkid = 0 Then
            MessageBox.Show("请先在左边表格中选择一个要分发的图书！")
            Return

        End If

        '选择仓库

        Dim DTCk As New DataTable
        ' This DTCk is a local that hides the field of the same name, so the list built here does
        ' not touch the grid's table.
        DTCk.Columns.Add("仓库", GetType(String))
        DTCk.Columns.Add("所属门店", GetType(String))
        Dim dr As DataRow
        For i As Integer = 0 To SysVal_Ck_Info.GetUpperBound(0)
            dr = DTCk.NewRow
            dr("仓库") = SysVal_Ck_Info(i).CkName
            dr("所属门店") = SysVal_Ck_Info(i).StoreName


            DTCk.Rows.Add(dr)
        Next

        Dim fxkh As New frmselect_dgv("选择分发图书的门店仓库", DTCk)
        If fxkh.ShowDialog <> Windows.Forms.DialogResult.OK Then
            fxkh.Dispose()
            Return
        End If
        ' Writes back the visible edits before Rec_ck grows, so the redisplay below does not lose
        ' them.
        Call Write_ck_To_Struct()

        ' The chosen warehouse comes from the dialog row at cur_rowindex. A warehouse already in
        ' Rec_ck is ignored.
        Call dgvck_Row_Addnew(fxkh.DGV.Rows(fxkh.cur_rowindex).Cells("仓库").Value.ToString)

        fxkh.Dispose()

        ' Redisplays the current book, which now includes the new warehouse row when one was
        ' added.
        Call DGVck_disp(Cur_Bkid)
    End Sub

    ''' <summary>
    ''' Adds one zero-quantity entry for warehouse khbh for each book in DGVbk, copying 单价 and 成本单价
    ''' from each book row. Returns False without adding anything when any Rec_ck entry already uses
    ''' that name, compared case-insensitively.
    ''' </summary>
    Private Function dgvck_Row_Addnew(ByVal khbh As String) As Boolean
        Dim arrlen As Integer = -1

        If Rec_ck Is Nothing Then
            arrlen = -1
        Else
            arrlen = Rec_ck.GetUpperBound(0)
            ' Any match in any book counts. That is enough because warehouses are always added for
            ' all books together.
            For j As Integer = 0 To Rec_ck.GetUpperBound(0)
                If Rec_ck(j).Ck.ToUpper = khbh.ToUpper Then
                    Return False
                End If
            Next
        End If
        ''将所有门店的此书数量设置为0
        For i As Integer = 0 To DGVbk.Rows.Count - 1
            ' Appends after the last entry, so existing allocations are kept.
            arrlen += 1
            ReDim Preserve Rec_ck(arrlen)
            Rec_ck(arrlen).bkid = DGVbk.Rows(i).Cells("bkid").Value
            Rec_ck(arrlen).Ck = khbh
            Rec_ck(arrlen).Sl = 0
            Rec_ck(arrlen).Dj = DGVbk.Rows(i).Cells("单价").Value
            Rec_ck(arrlen).FFMy = 0
            Rec_ck(arrlen).Cbdj = DGVbk.Rows(i).Cells("成本单价").Value
            Rec_ck(arrlen).FFSy = 0
            Rec_ck(arrlen).bz = ""

        Next
        Return True
    End Function
    Private Sub btnck_del_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnck_del_all.Click
        Call dgvck_Cls()
    End Sub

    Private Sub btnck_del_select_row_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnck_del_select_row.Click
        Call dgvck_Del_Row()


    End Sub


    ''' <summary>
    ''' Removes every warehouse allocation for every book, clears DGVck, and resets each book to 已分发
    ''' 0 and 剩余数 = 总数.
    ''' </summary>
    Private Sub dgvck_Cls()
        Rec_ck = Nothing
        Call dgvck_init()
        For i As Integer = 0 To DGVbk.Rows.Count - 1
            ' Resets all rows, not only the current book, because Rec_ck was cleared for all
            ' books.
            DGVbk.Rows(i).Cells("已分发").Value = 0
            DGVbk.Rows(i).Cells("剩余数").Value = DGVbk.Rows(i).Cells("总数").Value
        Next

    End Sub
    ''' <summary>
    ''' Removes the selected warehouses from every book, not only the current one. It then
    ''' recomputes 已分发 and 剩余数 for each book from what is left in Rec_ck. Removing the last
    ''' remaining row clears all allocations through dgvck_Cls.
    ''' </summary>
    Private Sub dgvck_Del_Row()
        If MessageBox.Show("您确认要去除表格中选中的分发门店仓库吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return
        ' With one row left this becomes a full clear, which also resets every book's totals.
        If DGVck.Rows.Count = 1 Then
            dgvck_Cls()
            Return
        End If

        If DGVck.SelectedRows.Count = 0 Then
            If DGVck.CurrentRow Is Nothing Then
                MessageBox.Show("请先选持表格中需要修改删除的客户！")
                Return
            Else
                DGVck.CurrentRow.Selected = True
            End If

        End If


        ' Collects warehouse names, not row indexes, because matching is done by name across all
        ' books.
        Dim rowindex() As String = Nothing
        Dim kk As Integer = -1
        For Each row As DataGridViewRow In DGVck.SelectedRows()
            kk = kk + 1
            ReDim Preserve rowindex(kk)

            rowindex(kk) = row.Cells("仓库").Value.ToString
        Next

        If kk = -1 Then Return
        ' The visible slice is written back first, so entries edited but not yet saved are
        ' filtered together with the rest.
        If Cur_Bkid <> 0 Then Write_ck_To_Struct()
        Dim Rec_ck_new() As _ff_ck = Nothing
        Dim arlen As Integer = -1
        ' Drops every entry whose warehouse name matches one of the selected names.
        For io As Integer = 0 To Rec_ck.GetUpperBound(0)
            Dim mflag As Boolean = False
            For i As Integer = 0 To kk
                If Rec_ck(io).Ck = rowindex(i) Then
                    mflag = True
                    Exit For
                End If
            Next
            If mflag Then Continue For
            arlen += 1
            ReDim Preserve Rec_ck_new(arlen)
            Rec_ck_new(arlen) = Rec_ck(io)
        Next
        Rec_ck = Rec_ck_new
        ' Rebuilds totals per book. For example, a book with X = 5 and Y = 3 goes to 已分发 3 after X
        ' is removed, and 剩余数 becomes 总数 − 3.
        For i As Integer = 0 To DGVbk.Rows.Count - 1
            Dim iSum As Decimal = 0
            If Rec_ck IsNot Nothing Then
                For io As Integer = 0 To Rec_ck.GetUpperBound(0)
                    If DGVbk.Rows(i).Cells("bkid").Value = Rec_ck(io).bkid Then
                        iSum += Rec_ck(io).Sl
                    End If
                Next
            End If
            DGVbk.Rows(i).Cells("已分发").Value = iSum
            DGVbk.Rows(i).Cells("剩余数").Value = DGVbk.Rows(i).Cells("总数").Value - iSum
        Next
        Call DGVck_disp(Cur_Bkid)

    End Sub

    '    检测 bk表和客户表是否都选中了行
    Private Function Check_Kh_Input() As Long

        ' Returns the DGVbk row index of Cur_Bkid. It returns -1 after showing a message when
        ' DGVck has no data source, no book is current, or the book is no longer in DGVbk.
        If DGVck.DataSource Is Nothing = True Then
            MessageBox.Show("请先添加客户！")
            Return -1
        ElseIf Cur_Bkid = 0 Then
            MessageBox.Show("请先在左边表格中选择一种需要分发的图书！")
            Return -1
        End If


        ' The first row with a matching bkid is used.
        Dim croot As Integer = -1
        For Each row As DataGridViewRow In DGVbk.Rows
            If row.Cells("bkid").Value = Cur_Bkid Then
                croot = row.Index
                Exit For
            End If
        Next
        If croot = -1 Then
            MessageBox.Show("没找到对应的图书！")
            Return -1
        End If


        ' The index is only valid until DGVbk rows change, so callers use it at once.
        Return croot

    End Function
    ''' <summary>
    ''' Splits the current book's 总数 over its warehouse rows. Each row gets the integer part of the
    ''' share and the last row takes the remainder. Then 码洋 and 实洋 are recomputed, and the book is
    ''' marked fully distributed.
    ''' </summary>
    Private Sub kh平摊数量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kh平摊数量ToolStripMenuItem.Click

        Dim croot As Integer
        croot = Check_Kh_Input()

        If croot = -1 Then Return

        Dim zs As Decimal = DGVbk.Rows(croot).Cells("总数").Value
        Dim pjsl As Integer = DGVck.Rows.Count
        If pjsl = 0 Then Return
        Dim pjsl_m As Integer
        ' Example: 总数 10 over 3 warehouses gives Int(10/3) = 3.
        pjsl_m = Int(zs / pjsl)

        ' All rows except the last get the share.
        For i As Integer = 0 To DGVck.Rows.Count - 2
            DGVck.Rows(i).Cells("数量").Value = pjsl_m

        Next
        ' The last row takes what is left: 10 − 3 × 2 = 4. That makes the rows total exactly 总数.
        DGVck.Rows(DGVck.Rows.Count - 1).Cells("数量").Value = zs - pjsl_m * (pjsl - 1)
        For ir As Integer = 0 To DGVck.Rows.Count - 1
            DGVck.Rows(ir).Cells("码洋").Value = DGVck.Rows(ir).Cells("数量").Value * DGVck.Rows(ir).Cells("单价").Value
            DGVck.Rows(ir).Cells("实洋").Value = DGVck.Rows(ir).Cells("数量").Value * DGVck.Rows(ir).Cells("成本单价").Value

        Next
        ' Since the rows add up to 总数, 已分发 equals 总数 and 剩余数 is 0.
        DGVbk.Rows(croot).Cells("已分发").Value = DGVbk.Rows(croot).Cells("总数").Value
        DGVbk.Rows(croot).Cells("剩余数").Value = 0

    End Sub


    ''' <summary>
    ''' Asks for one quantity and applies it to each selected warehouse row of the current book. It
    ''' recomputes each row's 码洋 and 实洋, then the book's 已分发 and 剩余数 from the sum of all rows.
    ''' </summary>
    Private Sub kh修改选中行的数量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kh修改选中行的数量ToolStripMenuItem.Click
        '修改选中行的客户数量

        Dim croot As Integer
        croot = Check_Kh_Input()

        If croot = -1 Then Return

        ' Falls back to the current row when no full row is selected.
        If DGVck.SelectedRows.Count = 0 Then
            If DGVck.CurrentRow Is Nothing Then
                MessageBox.Show("请先选持表格中需要修改的客户！")
                Return
            Else
                DGVck.CurrentRow.Selected = True
            End If

        End If
        Dim new_SL As Decimal = Nothing

        Dim new_sl_str As String = ""
        new_sl_str = InputBox("请录入新的数量:", "数量", 1)
        ' Non-numeric input returns without a message. Input longer than 10 characters is rejected
        ' as too large.
        If Not IsNumeric(new_sl_str) Then
            Return
        ElseIf new_sl_str.Length > 10 Then
            MessageBox.Show("数值过大！")
            Return
        End If

        new_SL = CDec(new_sl_str)
        ' Unlike the grid edit path, this does not check OC_Max_Val.
        For Each row As DataGridViewRow In DGVck.SelectedRows

            row.Cells("数量").Value = new_SL
            row.Cells("码洋").Value = row.Cells("数量").Value * row.Cells("单价").Value
            row.Cells("实洋").Value = row.Cells("数量").Value * row.Cells("成本单价").Value

        Next

        ' Example: rows of 4, 4 and 2 give 已分发 10. With 总数 12, 剩余数 becomes 2.
        Dim Sum_kh_sl As Decimal = Nothing
        For Each row As DataGridViewRow In DGVck.Rows
            Sum_kh_sl += row.Cells("数量").Value
        Next
        DGVbk.Rows(croot).Cells("已分发").Value = Sum_kh_sl

        DGVbk.Rows(croot).Cells("剩余数").Value = DGVbk.Rows(croot).Cells("总数").Value - DGVbk.Rows(croot).Cells("已分发").Value
    End Sub

    '    客户数据表获取焦点时,获取当前对应的bk行
    Private Sub dgvck_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVck.GotFocus
        ' When DGVck gets focus, makes its current row's book current. With the grid filtered to
        ' Cur_Bkid the ids normally match already.
        If DGVck.CurrentRow Is Nothing Then Return
        ' Going through the setter means a real change writes back and redisplays.
        If DGVck.CurrentRow.Cells("bkid").Value <> Cur_Bkid Then
            Cur_Bkid = DGVck.CurrentRow.Cells("bkid").Value
        End If


    End Sub
    ''' <summary>
    ''' Shows the book grid's extra menu at the cursor.
    ''' </summary>
    Private Sub btnbk_other_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_other.Click
        ContextMenuStrip_bk.Show(MousePosition.X, MousePosition.Y)

    End Sub
    ''' <summary>
    ''' Shows the warehouse grid's extra menu at the cursor.
    ''' </summary>
    Private Sub btnck_other_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnck_other.Click
        ContextMenuStrip_kh.Show(MousePosition.X, MousePosition.Y)

    End Sub

    ''' <summary>
    ''' Brings Rec_bk and Rec_ck up to date with both grids, then passes this form to frmtsff_tj_ck.
    ''' </summary>
    Private Sub Btntj_kh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btntj_kh.Click
        ' The arrays are public, so they are refreshed first to match what is on screen.
        Write_bk_To_Struct()
        Write_ck_To_Struct()
        Dim ck_fx As New frmtsff_tj_ck(Me)
        ck_fx.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens one new transfer form (frmkczc) for each distinct warehouse in Rec_ck that has at
    ''' least one book with 数量 above 0. Each form is filled with those books at 成本单价. The source
    ''' warehouse comes from cmbck. Finishes by reporting how many forms were filled.
    ''' </summary>
    Private Sub btncreat_zc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncreat_zc.Click
        '填写生成转仓单
        Write_bk_To_Struct()
        Write_ck_To_Struct()


        ' Both arrays are needed. An empty book or allocation list produces no forms and no
        ' message.
        If Rec_ck Is Nothing Or Rec_bk Is Nothing Then Return
        Dim sourece_ck() As String = Nothing
        Dim arlen As Integer = -1
        ' Builds the list of distinct warehouse names with a nested search. Names that differ only
        ' in case count as one here.
        For i As Integer = 0 To Rec_ck.GetUpperBound(0)
            Dim mflag As Boolean = False
            For j As Integer = 0 To arlen
                If sourece_ck(j) = Rec_ck(i).Ck Then
                    mflag = True
                    Exit For
                End If
            Next
            If Not mflag Then
                arlen += 1
                ReDim Preserve sourece_ck(arlen)
                sourece_ck(arlen) = Rec_ck(i).Ck
            End If
        Next
        Dim zc_count As Integer = 0
        ' Each warehouse gets its own form. The form is shown before it is filled, and it is
        ' closed again when it gets no rows.
        For ick As Integer = 0 To sourece_ck.GetUpperBound(0)


            ' A failed Set_Window_Work_State stops the whole loop, so later warehouses get no
            ' forms and the final count is not shown.
            Dim sheet1 As New frmkczc(True)
            If sheet1 Is Nothing OrElse sheet1.IsDisposed Then Return

            ' Fills the shared Ret_Input_Val array starting at index 0, so each form gets only the
            ' rows for its own warehouse.
            If Not sheet1.Set_Window_Work_State("新增") Then
                sheet1.Dispose()


                Return
            End If
            sheet1.ZF_Flag = False
            sheet1.Show()

            If sheet1 Is Nothing Then
                Return
            End If

            Dim bk_Rec_ver_ck As Integer

            bk_Rec_ver_ck = -1
            ' Rows with 数量 0 are skipped. For example, a warehouse with quantities 0, 2 and 5
            ' gives a form with two rows.
            For io As Integer = 0 To Rec_ck.GetUpperBound(0)
                If Rec_ck(io).Ck = sourece_ck(ick) And Rec_ck(io).Sl > 0 Then
                    bk_Rec_ver_ck += 1
                    ReDim Preserve Ret_Input_Val(bk_Rec_ver_ck)
                    Ret_Input_Val(bk_Rec_ver_ck).Bkid = Rec_ck(io).bkid
                    Ret_Input_Val(bk_Rec_ver_ck).Bz = Rec_ck(io).bz
                    Ret_Input_Val(bk_Rec_ver_ck).Bzbh = ""
                    ' The transfer price is the cost price, with discount Zk fixed at 1.
                    Ret_Input_Val(bk_Rec_ver_ck).Dj = Rec_ck(io).Cbdj
                    Ret_Input_Val(bk_Rec_ver_ck).sl = Rec_ck(io).Sl
                    Ret_Input_Val(bk_Rec_ver_ck).Sou_Text = Rec_ck(io).bkid.ToString
                    Ret_Input_Val(bk_Rec_ver_ck).Zk = 1
                End If
            Next
            ' When a warehouse has no positive quantities, its form is closed and left out of
            ' zc_count.
            If bk_Rec_ver_ck <> -1 Then

                With sheet1
                    .WindowState = FormWindowState.Normal
                    .cmbckout.Text = Me.cmbck.Text
                    .cmbckin.Text = sourece_ck(ick)

                    .批量增加行(False)
                    zc_count += 1

                End With
            Else
                ' Dropped without saving, since this form was opened in 新增 state and got no rows.
                sheet1.Close()
                sheet1 = Nothing
            End If

        Next
        ' Reports only the forms that were filled. The user saves each one from the transfer form.
        MessageBox.Show("共填写生成了:" & zc_count & " 张转仓单据，您可以查看并保存.")

    End Sub

    ''' <summary>
    ''' Prints DGVck as shown, which is only the current book's warehouses. The form and grid names
    ''' form the key.
    ''' </summary>
    Private Sub BtnPrnkh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnkh.Click
        Dim frm As New frmprndgv(Me.DGVck, Me.Name & "." & Me.DGVck.Name, "分发门店仓库", "")

        If frm Is Nothing OrElse frm.IsDisposed Then Return
        frm.ShowDialog()
        frm.Dispose()

    End Sub


    ''' <summary>
    ''' Prints DGVbk with its current values, including unsaved edits.
    ''' </summary>
    Private Sub BtnPrnbk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnbk.Click
        Dim frm As New frmprndgv(Me.DGVbk, Me.Name & "." & Me.DGVbk.Name, "分发门店仓库的图书", "")
        If frm Is Nothing OrElse frm.IsDisposed Then Return

        frm.ShowDialog()
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the help topic 仓库管理.
    ''' </summary>
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call WindowsApplication1.MyProg.Mdl_公共子程序.Show_Help("仓库管理")
    End Sub


    ''' <summary>
    ''' Right-clicks on either grid go to the shared right-click routine.
    ''' </summary>
    Private Sub DGVbk_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGVbk.MouseUp, DGVck.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call WindowsApplication1.MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, MousePosition, "")

        End If
    End Sub
End Class
