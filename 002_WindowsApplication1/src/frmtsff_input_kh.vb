' Keeps an editable plan for splitting titles among customers. The left grid DGVbk lists titles
' with 总数, 已分发 and 剩余数; the right grid DGVkh shows the customer rows of one title, Cur_Bkid.
' Rec_kh holds customer rows for every title, and switching Cur_Bkid first writes the grid back
' into Rec_kh, then shows the new title's slice. Save flushes both grids into Rec_bk and Rec_kh,
' empties 分发客户的图书 and 分发客户, and reinserts every record; frmtsff_Shown reads them back. Edits
' recompute 码洋, 实洋, 已分发 and 剩余数 in place, and btncreat_pf turns Rec_kh into batch sale forms;
' Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyInData.Mdl_导入数据
Public Class frmtsff_input_kh
    ''' <summary>
    ''' DTbk backs DGVbk; Load_bk replaces it and DGVbk_Row_NewAdd appends to it, so rows added to
    ''' it show up in the bound grid.
    ''' </summary>
    Dim DTbk As New DataTable
    ''' <summary>
    ''' Rebuilt empty by Dgvkh_init before each display, then refilled from Rec_kh by DGVkh_disp.
    ''' </summary>
    Dim DTkh As New DataTable
    ''' <summary>
    ''' Shared scratch text for every query built in this form; each method overwrites it before
    ''' use.
    ''' </summary>
    Dim Strsql As String = ""
    Dim KH As New Class_Kh
    Dim SP As New Class_SP
    ''' <summary>
    ''' Holds one DGVbk row for saving: bkid with 总数 in Zs, 已分发 in Yfs and 剩余数 in Sys.
    ''' Write_bk_To_Struct fills it and Save inserts it.
    ''' </summary>
    Public Structure _ff_bk        '与In_HuoDan_Val的bklist中的元素文件结构一致
        Dim bkid As Long         '商品编码
        Dim Zs As Decimal
        Dim Yfs As Decimal
        Dim Sys As Decimal
    End Structure
    ''' <summary>
    ''' Holds one customer's allocation of one title, with FFMy as 码洋 and FFSy as 实洋.
    ''' Dgvkh_Row_Addnew and DGVbk_Row_NewAdd create these with quantity 0 for each customer and
    ''' title pair.
    ''' </summary>
    Public Structure _ff_kh
        Dim khbh As String
        Dim bkid As Long
        Dim Dj As Decimal
        Dim Sl As Decimal
        Dim zk As Decimal
        Dim FFMy As Decimal
        Dim FFSy As Decimal
        Dim bz As String
    End Structure
    ''' <summary>
    ''' Nothing when DGVbk is empty. It is refreshed only by Write_bk_To_Struct, so it is current
    ''' only right after a flush.
    ''' </summary>
    Public Rec_bk() As _ff_bk
    ''' <summary>
    ''' Master list for all titles, while DGVkh shows only the Cur_Bkid slice. The two agree only
    ''' after Write_kh_To_Struct, so actions that read Rec_kh as a whole flush first.
    ''' </summary>
    Public Rec_kh() As _ff_kh
    ''' <summary>
    ''' 当前选中书的bkid
    ''' </summary>
    ''' <remarks></remarks>
    Private _Cur_Bkid As Long
    ''' <summary>
    ''' Assigning Cur_Bkid is what swaps the DGVkh slice; the setter fixes the order of write-back
    ''' and redisplay.
    ''' </summary>
    Public Property Cur_Bkid() As Long
        Get
            Return _Cur_Bkid
        End Get
        Set(ByVal Value As Long)
            ' Zero means no current title: the grid is emptied without writing it back, and
            ' because _Cur_Bkid is then 0, the next non-zero assignment also skips the write-back.
            If Value = 0 Then
                '如果新的Bkid为0则清空右边表格中显示内容
                _Cur_Bkid = Value
                Dgvkh_init()
                Exit Property
            End If
            ' Write_kh_To_Struct drops the records whose bkid equals Cur_Bkid, so it must run
            ' while _Cur_Bkid still holds the old title. Assigning first would drop the new
            ' title's records and re-add the old grid rows.
            If _Cur_Bkid <> 0 Then
                Write_kh_To_Struct()
                '先将当前显示客户写入数据结构
            End If
            _Cur_Bkid = Value
            ' DGVkh_disp redraws DGVkh from the Rec_kh records of the new title.
            DGVkh_disp(_Cur_Bkid)
        End Set
    End Property
    ''' <summary>
    ''' Row indexes in DGVbk chosen by get_dgvbk_select_row; bknum is the last valid index, -1 when
    ''' none.
    ''' </summary>
    Dim bkrowarr() As Integer = Nothing
    Dim bknum As Int32 = -1
    Dim khrowarr() As Integer = Nothing
    ''' <summary>
    ''' khbharr keeps the customer codes beside khrowarr, so set_dgvkh_select_row can re-check the
    ''' same customers after DGVkh has been rebuilt.
    ''' </summary>
    Dim khbharr() As String = Nothing
    Dim khnum As Int32 = -1
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        ' Viewing is gated on 图书分发_查看; editing is gated separately on 图书分发_管理 in frmtsff_Shown.
        If OC_Check_Ygqx("图书分发_查看", True, "") = False Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Startup order: empty customer grid, load titles, read saved allocations into Rec_kh, then
    ''' select the first title. Cur_Bkid is assigned last so DGVkh_disp finds Rec_kh already loaded.
    ''' </summary>
    Private Sub frmtsff_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dgvkh_init()
        Load_bk(0)
        Read_kh_To_Struct()
        If DGVbk.Rows.Count > 0 Then
            DGVbk.Rows(0).Selected = True
            DGVbk.CurrentCell = DGVbk.Rows(0).Cells(0)
            ' _Cur_Bkid is still 0 here, so the setter only displays and does not flush the empty
            ' grid.
            Cur_Bkid = DGVbk.Rows(0).Cells("bkid").Value
        End If
        DGVkh.RowHeadersVisible = True
        DGVbk.RowHeadersVisible = True
        ' Without 图书分发_管理 the edit buttons are hidden and both grids become read-only. Load_bk and
        ' DGVkh_disp test BtnSave.Visible to keep the grids read-only after later reloads.
        If OC_Check_Ygqx("图书分发_管理", False, "") = False Then
            BtnSave.Visible = False
            btnbk_del_all.Visible = False
            btnbk_del_select_row.Visible = False
            btnbk_in_from_bookinfo.Visible = False
            btnbk_in_from_jhd.Visible = False
            btnbk_other.Visible = False
            btncreat_pf.Visible = False
            btnkh_del_all.Visible = False
            btnkh_del_select_row.Visible = False
            btnkh_in.Visible = False
            btnkh_other.Visible = False
            DGVbk.ReadOnly = True
            DGVkh.ReadOnly = True
        End If
    End Sub
    Private Sub frmtsff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The warehouse chosen here drives the stock column in Load_bk, DGVbk_Row_NewAdd, the
        ' bookinfo import and cmbck_SelectedIndexChanged.
        Fill_Ck(cmbck, YwDj_Type.Pf_zsd, False, True, True)
    End Sub
    ''' <summary>
    ''' Loads 分发客户的图书 joined to bookinfo into DTbk and binds it to DGVbk with a leading 序号 column,
    ''' leaving only 总数 editable. On failure it shows a message and returns False.
    ''' </summary>
    Private Function Load_bk(ByVal bkid As Long) As Boolean
        Dim sqlrd As OleDbDataReader = Nothing
        Try
            If IsNothing(sqlrd) = False Then
                sqlrd.Close()
            End If
            ' A named warehouse takes 库存数量 from book仓库 for that warehouse through an outer join.
            ' Empty text or 所有仓库 uses bookinfo.数量 instead. Single quotes in the name are doubled.
            If cmbck.Text <> "" And cmbck.Text <> "所有仓库" Then
                Strsql = "select ff.id,ff.bkid,bk.条形码,bk.品名,bk.单位,bk.单价,ff.总数,ff.已分发,ff.剩余数,bk.批发折扣1,bk.批发折扣2,bk.最低批发折扣,bk.期刊 "
                Strsql &= " from 分发客户的图书 as ff left join bookinfo as bk on ff.bkid=bk.bkid  "
                Dim Strsql_KC As String = "select bkid,数量 as 库存数量 from book仓库 where 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                Me.Strsql = "select  ff.bkid,条形码,品名,单位,单价,总数,已分发,剩余数,库存数量,批发折扣1,批发折扣2,最低批发折扣,期刊  from (" & _
                             Strsql & ")   ff left join (" & _
                            Strsql_KC & ")   ck on ff.bkid=ck.bkid"
                If bkid <> 0 Then
                    Strsql = Strsql & " where ff.bkid=" & bkid
                End If
                Me.Strsql &= " order by ff.id"
            Else
                Strsql = "select  分发客户的图书.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.单位,bookinfo.单价,分发客户的图书.总数,分发客户的图书.已分发,分发客户的图书.剩余数,bookinfo.数量 as 库存数量,bookinfo.批发折扣1,bookinfo.批发折扣2,bookinfo.最低批发折扣,bookinfo.期刊 "
                Strsql &= " from 分发客户的图书    left join bookinfo   on 分发客户的图书.bkid=bookinfo.bkid  "
                If bkid <> 0 Then
                    Strsql = Strsql & " where 分发客户的图书.bkid=" & bkid
                End If
                Me.Strsql &= " order by 分发客户的图书.id"
            End If
            ' RunSql hands back the reader in sqlrd; the Finally block closes it on both success
            ' and failure.
            CNmain.RunSql(Strsql, sqlrd)
            DTbk = New DataTable
            DTbk.Load(sqlrd)
            ' 序号 is inserted as column 0 and numbered 1..n after binding.
            DTbk.Columns.Add("序号", GetType(Int64))
            DTbk.Columns("序号").SetOrdinal(0)
            Dim Class_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
            Class_SQLRD_DT_DGV.T_SQLreader = Nothing
            Class_SQLRD_DT_DGV.T_Dt = DTbk
            Class_SQLRD_DT_DGV.T_Dgv = DGVbk
            Class_SQLRD_DT_DGV.T_Add_NO = True
            Class_SQLRD_DT_DGV.T_RowHeadersVisible = False
            Class_SQLRD_DT_DGV.T_Sumcol_Text = ""
            Class_SQLRD_DT_DGV.T_Sumcol_hjcols = {}
            Class_SQLRD_DT_DGV.T_table_Name = ""
            Class_SQLRD_DT_DGV.OC_Dt_Add_Select()
            Class_SQLRD_DT_DGV.OC_Dt_To_Dgv()
            For i As Int32 = 0 To DGVbk.Rows.Count - 1
                DGVbk.Rows(i).Cells("序号").Value = (i + 1)
            Next
            DGVbk.ReadOnly = False
            ' Only 总数 stays editable; 已分发 and 剩余数 are derived from the customer quantities.
            For i As Int32 = 0 To DGVbk.Columns.Count - 1
                Dim Col_Name As String = DGVbk.Columns.Item(i).Name
                If Col_Name = "总数" Then
                    DGVbk.Columns.Item("总数").ReadOnly = False
                Else
                    DGVbk.Columns.Item(i).ReadOnly = True
                End If
            Next
            If BtnSave.Visible = False Then
                DGVbk.ReadOnly = True
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("装入 分发客户的图书 失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If IsNothing(sqlrd) = False Then
                sqlrd.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Validates edits to 总数 and keeps 剩余数 = 总数 − 已分发 on that row. For example, 总数 50 with 已分发 30
    ''' gives 剩余数 20.
    ''' </summary>
    Private Sub dgvbk_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGVbk.CellValidating
        If DGVbk.ReadOnly Then
            Exit Sub
        End If
        Dim row As Integer = e.RowIndex
        Dim colname As String = DGVbk.Columns(e.ColumnIndex).Name.ToString
        If colname = "总数" Then
            Try
                If Not IsNumeric(e.FormattedValue.ToString()) Then
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End If
                Dim Col_Name As String = DGVbk.Columns(e.ColumnIndex).Name.ToString
                If Col_Name = "总数" Then
                    If CDec(e.FormattedValue.ToString()) > OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True
                        Exit Sub
                    Else
                        ' The value is written into the cell during validation so the 剩余数 line
                        ' below uses the number just typed, not the previously committed one.
                        DGVbk.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString())
                    End If
                End If
                DGVbk.Rows(e.RowIndex).Cells("剩余数").Value = DGVbk.Rows(e.RowIndex).Cells("总数").Value - DGVbk.Rows(e.RowIndex).Cells("已分发").Value
            Catch ex As Exception
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clicking the 选取 cell toggles it; a DBNull value counts as unchecked and becomes True.
    ''' </summary>
    Private Sub dgvkh_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
        Handles DGVkh.CellMouseClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If e.ColumnIndex < 0 Then
            Exit Sub
        End If
        If DGVkh.Columns(e.ColumnIndex).Name = "选取" Then
            If IsDBNull(DGVkh.Rows(e.RowIndex).Cells("选取").Value) Then
                DGVkh.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGVkh.Rows(e.RowIndex).Cells("选取").Value = Not (DGVkh.Rows(e.RowIndex).Cells("选取").Value)
            End If
        End If
    End Sub
    Private Sub dgvkh_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
            Handles DGVkh.CellValidating
        '将每行的数量进行求和，并将求和值写入相应图书批发表格中的已分发列

        If DGVkh.ReadOnly Then
            Exit Sub
        End If
        ' Rows that do not belong to the current title are left unvalidated; DGVkh normally holds
        ' only Cur_Bkid rows.
        If DGVkh.Rows(e.RowIndex).Cells("bkid").Value <> Cur_Bkid Then
            Exit Sub
        End If
        Dim row As Integer = e.RowIndex
        Dim colname As String = DGVkh.Columns(e.ColumnIndex).Name.ToString
        If colname = "数量" Or colname = "折扣" Then
            Try
                If Not IsNumeric(e.FormattedValue.ToString()) Then
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End If
                Dim Col_Name As String = DGVkh.Columns(e.ColumnIndex).Name.ToString
                If Col_Name = "数量" Then
                    If CDec(e.FormattedValue.ToString()) > OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True
                        Exit Sub
                    Else
                        ' Written back at once so 码洋, 实洋 and the 已分发 sum below use the value just
                        ' typed.
                        DGVkh.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString())
                    End If
                ElseIf Col_Name = "折扣" Then
                    Dim Cur_ZK As Decimal = 1D
                    Cur_ZK = CDec(e.FormattedValue.ToString())
                    ' Check_Zk_validate_Flag decides whether the discount is accepted; a False
                    ' result cancels the edit.
                    If Check_Zk_validate_Flag(Cur_ZK) = False Then
                        e.Cancel = True
                        Exit Sub
                    Else
                        DGVkh.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Cur_ZK
                    End If
                End If
                ' 码洋 = 单价 × 数量 and 实洋 = 单价 × 数量 × 折扣. For example, 单价 20, 数量 5 and 折扣 0.8 give 码洋
                ' 100 and 实洋 80.
                DGVkh.Rows(e.RowIndex).Cells("码洋").Value = DGVkh.Rows(e.RowIndex).Cells("单价").Value * DGVkh.Rows(e.RowIndex).Cells("数量").Value
                DGVkh.Rows(e.RowIndex).Cells("实洋").Value = DGVkh.Rows(e.RowIndex).Cells("单价").Value * DGVkh.Rows(e.RowIndex).Cells("数量").Value * DGVkh.Rows(e.RowIndex).Cells("折扣").Value
                Dim bkrow As Integer = Check_Kh_Input()
                If bkrow = -1 Then
                    Exit Sub
                End If
                Dim sum As Decimal = 0
                ' 已分发 is the sum of 数量 over every row in DGVkh, which are the current title's
                ' customers. Quantities 3, 3 and 4 against 总数 12 give 已分发 10 and 剩余数 2.
                For Each Row1 As DataGridViewRow In DGVkh.Rows
                    sum += Row1.Cells("数量").Value
                Next
                DGVbk.Rows(bkrow).Cells("已分发").Value = sum
                DGVbk.Rows(bkrow).Cells("剩余数").Value = DGVbk.Rows(bkrow).Cells("总数").Value - DGVbk.Rows(bkrow).Cells("已分发").Value
            Catch ex As Exception
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Redraws DGVkh from the Rec_kh records with the given bkid, in Rec_kh order, looking up each
    ''' customer name. Only 数量 and 折扣 stay editable. With Rec_kh Nothing the grid stays empty.
    ''' </summary>
    Private Function DGVkh_disp(ByVal bkid As Long) As Boolean
        Dim sqlrd As OleDbDataReader = Nothing
        Try
            Dgvkh_init()
            ' Dgvkh_init has just bound a fresh table, so rows added to it here appear in the
            ' grid.
            DTkh = DGVkh.DataSource
            If Rec_kh Is Nothing Then
                Return True
            End If
            For i As Int32 = 0 To Rec_kh.GetUpperBound(0)
                If Rec_kh(i).bkid <> bkid Then Continue For
                Dim row As DataRow
                row = DTkh.NewRow
                ' Numbered from the rows already added, so matching records get 1, 2, 3 and so on.
                row("序号") = DTkh.Rows.Count + 1
                row("选取") = False
                row("bkid") = Rec_kh(i).bkid
                row("编号") = Rec_kh(i).khbh
                row("名称") = KH.Get_kh_Mc(Rec_kh(i).khbh)
                row("单价") = Rec_kh(i).Dj
                row("数量") = Rec_kh(i).Sl
                row("折扣") = Rec_kh(i).zk
                row("码洋") = Rec_kh(i).FFMy
                row("实洋") = Rec_kh(i).FFSy
                row("备注") = Rec_kh(i).bz
                DTkh.Rows.Add(row)
            Next
            DGVkh.DataSource = DTkh
            DGVkh.ReadOnly = False
            For i As Int32 = 0 To DGVkh.Columns.Count - 1
                Dim Col_Name As String = DGVkh.Columns.Item(i).Name
                If Col_Name = "数量" Or Col_Name = "折扣" Then
                    DGVkh.Columns.Item(DGVkh.Columns.Item(i).Name).ReadOnly = False
                Else
                    DGVkh.Columns.Item(i).ReadOnly = True
                End If
            Next
            If BtnSave.Visible = False Then
                DGVkh.ReadOnly = True
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("装入 分发客户到表格 失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If IsNothing(sqlrd) = False Then
                sqlrd.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Replaces the current title's slice of Rec_kh with the rows in DGVkh. Records of other titles
    ''' are copied in order into a new array, then each grid row is appended. If Rec_kh held only
    ''' the current title, the copy is Nothing and only the grid rows remain.
    ''' </summary>
    Private Function Write_kh_To_Struct() As Boolean
        '把当前在图书分发客户表格中显示的内容写入数据结构
        Try
            ' Nothing to merge and nothing to keep, so Rec_kh stays Nothing.
            If DGVkh.Rows.Count = 0 AndAlso Rec_kh Is Nothing Then
                Write_kh_To_Struct = True
                Exit Function
            End If
            Dim i As Int32 = -1
            If Not IsNothing(Rec_kh) Then
                Dim Tmp_Rec_kh() As _ff_kh = Nothing
                i = -1
                For j As Int32 = 0 To Rec_kh.GetUpperBound(0)
                    If Rec_kh(j).bkid = Cur_Bkid Then
                        '如果是当前正处理的书，暂时不记录
                        Continue For
                    End If
                    i = i + 1
                    ReDim Preserve Tmp_Rec_kh(i)
                    Tmp_Rec_kh(i).khbh = Rec_kh(j).khbh
                    Tmp_Rec_kh(i).bkid = Rec_kh(j).bkid
                    Tmp_Rec_kh(i).Dj = Rec_kh(j).Dj
                    Tmp_Rec_kh(i).Sl = Rec_kh(j).Sl
                    Tmp_Rec_kh(i).zk = Rec_kh(j).zk
                    Tmp_Rec_kh(i).FFMy = Rec_kh(j).FFMy
                    Tmp_Rec_kh(i).FFSy = Rec_kh(j).FFSy
                    Tmp_Rec_kh(i).bz = Rec_kh(j).bz
                Next
                Rec_kh = Tmp_Rec_kh
            End If
            '将正处理的书写入数据结构
            If Rec_kh Is Nothing Then
                i = -1
            Else
                i = Rec_kh.GetUpperBound(0)
            End If
            ' Each grid row takes bkid from its own cell, so it is stored under the title it was
            ' shown for.
            For Each Row As DataGridViewRow In DGVkh.Rows
                i += 1
                ReDim Preserve Rec_kh(i)
                Rec_kh(i).khbh = Row.Cells("编号").Value.ToString
                Rec_kh(i).bkid = Row.Cells("bkid").Value
                Rec_kh(i).Dj = Row.Cells("单价").Value
                Rec_kh(i).Sl = Row.Cells("数量").Value
                Rec_kh(i).zk = Row.Cells("折扣").Value
                Rec_kh(i).FFMy = Row.Cells("码洋").Value
                Rec_kh(i).FFSy = Row.Cells("实洋").Value
                Rec_kh(i).bz = Row.Cells("备注").Value.ToString
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("将 分发客户 从表写到struct 失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds Rec_bk from every DGVbk row in grid order. An empty grid leaves Rec_bk Nothing,
    ''' which Save reports as nothing to save.
    ''' </summary>
    Private Function Write_bk_To_Struct() As Boolean
        '把当前在分发图书表格中显示的内容写入struct
        Try
            If DGVbk.Rows.Count = 0 Then
                Rec_bk = Nothing
                Write_bk_To_Struct = True
                Exit Function
            End If
            Dim i As Int32 = -1
            For Each Row As DataGridViewRow In DGVbk.Rows
                i += 1
                ReDim Preserve Rec_bk(i)
                Rec_bk(i).bkid = Row.Cells("bkid").Value
                Rec_bk(i).Zs = Row.Cells("总数").Value
                Rec_bk(i).Yfs = Row.Cells("已分发").Value
                Rec_bk(i).Sys = Row.Cells("剩余数").Value
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("将 分发客户的图书 从表写到struct 失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Flushes the grids, empties both tables, then reinserts every record of Rec_bk and Rec_kh, so
    ''' the tables mirror the in-memory plan. Text fields have single quotes doubled.
    ''' </summary>
    Private Function Save() As Boolean
        Dim sqlrd As OleDbDataReader = Nothing
        Try
            '将显示的内容写入数据结构
            Write_bk_To_Struct()
            ' With no current title the customer grid is empty and there is nothing to flush.
            If Cur_Bkid <> 0 Then
                Write_kh_To_Struct()
            End If
            '首先清理数据结构
            CNmain.RunSql("delete * from 分发客户的图书")
            CNmain.RunSql("delete * from 分发客户")
            If Rec_bk Is Nothing Then
                MessageBox.Show("没有记录需要保存!")
                Return False
            End If
            '记录每笔分发的图书
            For i As Int32 = 0 To Rec_bk.GetUpperBound(0)
                Strsql = "insert into 分发客户的图书 (bkid,总数,已分发,剩余数) values (" & _
                            Rec_bk(i).bkid & "," & _
                            Rec_bk(i).Zs & "," & _
                            Rec_bk(i).Yfs & "," & _
                            Rec_bk(i).Sys & ")"
                CNmain.RunSql(Strsql)
            Next
            ' Rec_kh is Nothing when no customers were added; only the title rows are then
            ' written.
            If Rec_kh IsNot Nothing Then
                For i As Int32 = 0 To Rec_kh.GetUpperBound(0)
                    Strsql = "insert into 分发客户 (bkid,客户编号,单价,数量,折扣,码洋,实洋,备注) values (" & _
                                Rec_kh(i).bkid & ",'" & _
                                Replace(Rec_kh(i).khbh, "'", "''") & "'," & _
                                Rec_kh(i).Dj & "," & _
                                Rec_kh(i).Sl & "," & _
                                Rec_kh(i).zk & "," & _
                                Rec_kh(i).FFMy & "," & _
                                Rec_kh(i).FFSy & ",'" & _
                                Replace(Rec_kh(i).bz, "'", "''") & "')"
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
    ''' Loads every saved 分发客户 row, ordered by id, into Rec_kh; an empty table leaves Rec_kh
    ''' Nothing.
    ''' </summary>
    Private Function Read_kh_To_Struct() As Boolean
        '取出数据库中所有分发记录，组合成待分发图书，和存入struct
        Dim sqlrd As OleDbDataReader = Nothing
        Try
            If IsNothing(sqlrd) = False Then sqlrd.Close()
            Dim i As Int32 = -1
            Strsql = "select  bkid,客户编号,单价,数量,折扣,码洋,实洋,备注  from 分发客户  order by id"
            CNmain.RunSql(Strsql, sqlrd)
            If sqlrd.HasRows = False Then
                Rec_kh = Nothing
            Else
                Do While sqlrd.Read
                    i += 1
                    ReDim Preserve Rec_kh(i)
                    Rec_kh(i).khbh = sqlrd("客户编号")
                    Rec_kh(i).bkid = sqlrd("bkid")
                    Rec_kh(i).Dj = sqlrd("单价")
                    Rec_kh(i).Sl = sqlrd("数量")
                    Rec_kh(i).zk = sqlrd("折扣")
                    Rec_kh(i).FFMy = sqlrd("码洋")
                    Rec_kh(i).FFSy = sqlrd("实洋")
                    Rec_kh(i).bz = sqlrd("备注")
                Loop
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("读取 分发客户到结构 失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If IsNothing(sqlrd) = False Then sqlrd.Close()
        End Try
    End Function
    ''' <summary>
    ''' Binds DGVkh to a new empty table with the fixed customer columns. The Cur_Bkid setter and
    ''' DGVkh_disp use it to drop the previous title's rows.
    ''' </summary>
    Private Sub Dgvkh_init()
        DTkh = New DataTable
        DTkh.Columns.Add("序号", GetType(Int32))
        DTkh.Columns.Add("选取", GetType(Boolean))
        DTkh.Columns.Add("bkid", GetType(Int64))
        DTkh.Columns.Add("编号", GetType(String))
        DTkh.Columns.Add("名称", GetType(String))
        DTkh.Columns.Add("单价", GetType(Decimal))
        DTkh.Columns.Add("数量", GetType(Decimal))
        DTkh.Columns.Add("折扣", GetType(Decimal))
        DTkh.Columns.Add("码洋", GetType(Decimal))
        DTkh.Columns.Add("实洋", GetType(Decimal))
        DTkh.Columns.Add("备注", GetType(String))
        Dim Class_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
        Class_SQLRD_DT_DGV.T_SQLreader = Nothing
        Class_SQLRD_DT_DGV.T_Dt = DTkh
        Class_SQLRD_DT_DGV.T_Dgv = DGVkh
        Class_SQLRD_DT_DGV.T_Add_NO = True
        Class_SQLRD_DT_DGV.T_RowHeadersVisible = False
        Class_SQLRD_DT_DGV.T_Sumcol_Text = ""
        Class_SQLRD_DT_DGV.T_Sumcol_hjcols = {}
        Class_SQLRD_DT_DGV.T_table_Name = ""
        Class_SQLRD_DT_DGV.OC_Dt_To_Dgv()
        DGVkh.RowHeadersVisible = True
        DGVbk.RowHeadersVisible = True
    End Sub
    ''' <summary>
    ''' The button stays disabled through the confirmation and the save so it cannot start a second
    ''' save meanwhile; Save reports its own errors.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BtnSave.Enabled = False
        Try
            If MessageBox.Show("您确认要保存吗?" & vbCrLf & vbCrLf & _
                                "保存后,在下次进入分发页面会自动调取显示当前的分发记录", _
                                "保存", MessageBoxButtons.YesNo) _
                                            = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Save()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            BtnSave.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' After a document is picked, Proc_In_Bk merges whatever IN_bkid, IN_SL and IN_Rec_num hold
    ''' into DGVbk.
    ''' </summary>
    Private Sub btnbk_in_from_jhd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_in_from_jhd.Click
        Dim frm As New frmselect_djbh
        frm.Set_DjType = YwDj_Type.Jh_zsd
        If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Proc_In_Bk()
    End Sub
    Private Sub btnbk_in_from_bookinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_in_from_bookinfo.Click
        Dim frm As New frmDoc_Find
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Set_Window_Work_State("多选")
        frm.WindowState = FormWindowState.Normal
        If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            frm.Dispose()
            Exit Sub
        End If
        ' Each chosen title's import quantity is its stock in the selected warehouse, as returned
        ' by Get_SP_KCSL.
        IN_bkid = frm.Select_SP_2
        frm.Dispose()
        IN_Rec_num = IN_bkid.GetUpperBound(0)
        For i As Int32 = 0 To IN_Rec_num
            ReDim Preserve IN_SL(i)
            IN_SL(i) = SP.Get_SP_KCSL(IN_bkid(i), cmbck.Text)
        Next
        Proc_In_Bk()
    End Sub
    ''' <summary>
    ''' Merges the import arrays into DGVbk. A title already present gets the quantity added to 总数
    ''' and 剩余数 recomputed; for example, 总数 10 and 已分发 4 plus 5 gives 总数 15 and 剩余数 11. A new title
    ''' gets a row through DGVbk_Row_NewAdd. IN_Rec_num of -1 means nothing to import.
    ''' </summary>
    Private Function Proc_In_Bk() As Boolean
        If IN_Rec_num = -1 Then
            Return False
        End If
        Dim Row_no As Int32
        For i As Int32 = 0 To IN_Rec_num
            Row_no = -1
            For j As Int32 = 0 To DGVbk.Rows.Count - 1
                If DGVbk.Rows(j).Cells("bkid").Value = IN_bkid(i) Then
                    Row_no = j
                    Exit For
                End If
            Next
            If Row_no = -1 Then
                DGVbk_Row_NewAdd(IN_bkid(i), IN_SL(i))
            Else
                With DGVbk.Rows(Row_no).Cells("总数")
                    .Value += IN_SL(i)
                End With
                DGVbk.Rows(Row_no).Cells("剩余数").Value = DGVbk.Rows(Row_no).Cells("总数").Value - DGVbk.Rows(Row_no).Cells("已分发").Value
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Appends a bookinfo title to DTbk with 总数 = 剩余数 = SL and 已分发 0. It then gives each customer
    ''' shown in DGVkh a zero-quantity Rec_kh record for it, priced at the title's 单价 with the
    ''' discount from Get_kh_ZK. Returns False if bkid is not in bookinfo.
    ''' </summary>
    Private Function DGVbk_Row_NewAdd(ByVal bkid As Int64, ByVal SL As Decimal) As Boolean
        Dim sqlrd As OleDbDataReader = Nothing
        Try
            Strsql = "select bkid,条形码,品名,单位,单价,批发折扣1,批发折扣2,最低批发折扣,期刊 "
            Strsql = Strsql & _
                    " from   bookinfo where  bkid=" & bkid
            CNmain.RunSql(Strsql, sqlrd)
            If sqlrd.HasRows = False Then
                Return False
            End If
            sqlrd.Read()
            Dim row As DataRow
            row = DTbk.NewRow
            row("序号") = DTbk.Rows.Count + 1
            row("选取") = False
            row("bkid") = sqlrd("bkid")
            row("条形码") = sqlrd("条形码")
            row("品名") = sqlrd("品名")
            row("单位") = sqlrd("单位")
            row("单价") = sqlrd("单价")
            row("总数") = SL
            row("已分发") = 0
            row("剩余数") = SL
            row("库存数量") = SP.Get_SP_KCSL(bkid, cmbck.Text)
            row("批发折扣1") = sqlrd("批发折扣1")
            row("批发折扣2") = sqlrd("批发折扣2")
            row("最低批发折扣") = sqlrd("最低批发折扣")
            row("期刊") = sqlrd("期刊")
            DTbk.Rows.Add(row)
            Dim j As Int32 = -1
            If Rec_kh Is Nothing Then
                j = -1
            Else
                j = Rec_kh.GetUpperBound(0)
            End If
            ' Customers come from DGVkh, which holds the current title's customers, so the new
            ' title inherits that customer list.
            For i As Int32 = 0 To DGVkh.Rows.Count - 1
                j += 1
                ReDim Preserve Rec_kh(j)
                Rec_kh(j).bkid = CType(row("bkid"), Int64)
                Rec_kh(j).bz = ""
                Rec_kh(j).Dj = CType(row("单价"), Decimal)
                Rec_kh(j).FFMy = 0
                Rec_kh(j).FFSy = 0
                Rec_kh(j).khbh = DGVkh.Rows(i).Cells("编号").Value.ToString
                Rec_kh(j).Sl = 0
                Rec_kh(j).zk = KH.Get_kh_ZK(Rec_kh(j).khbh, Rec_kh(j).bkid)
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("待分发书籍增加失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If IsNothing(sqlrd) = False Then sqlrd.Close()
        End Try
    End Function
    Private Sub btnbk_del_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_del_all.Click
        dgvbk_Cls()
    End Sub
    Private Sub btnbk_del_select_row_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_del_select_row.Click
        dgvbk_Del_Row()
    End Sub
    ''' <summary>
    ''' Cur_Bkid is reset through the property, so the customer grid is emptied without being
    ''' written back into the just-cleared Rec_kh.
    ''' </summary>
    Private Sub dgvbk_Cls()
        Rec_bk = Nothing
        Rec_kh = Nothing
        Cur_Bkid = 0
        Load_bk(-1)
    End Sub
    ''' <summary>
    ''' Removes the selected title rows, or the current row if none is selected, and renumbers 序号.
    ''' It then drops Rec_kh records of removed titles and makes the first remaining title current.
    ''' </summary>
    Private Sub dgvbk_Del_Row()
        If MessageBox.Show("您确认要去除表格中选中的商品吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Removing the only row empties the list, so a full clear handles it.
        If DGVbk.Rows.Count = 1 Then
            dgvbk_Cls()
            Exit Sub
        End If
        Dim Bfind As Boolean = False
        ' Rows are removed from the bottom up so the indexes still to be visited stay valid.
        For i As Int32 = DGVbk.Rows.Count - 1 To 0 Step -1
            If DGVbk.Rows(i).Selected Then
                DGVbk.Rows.RemoveAt(i)
                Bfind = True
            End If
        Next
        If Bfind = False Then
            If DGVbk.CurrentRow Is Nothing = False Then
                DGVbk.Rows.Remove(DGVbk.CurrentRow)
                Bfind = True
            End If
        End If
        If Bfind Then
            For i As Int32 = 0 To DGVbk.Rows.Count - 1
                DGVbk.Rows(i).Cells("序号").Value = i + 1
            Next
            ' Flushed first so the current title's edits reach Rec_kh before the filter runs.
            Write_kh_To_Struct()
            Drop_kh_Of_Removed_Bk()
            ' Resetting to 0 before choosing the new title skips the setter's write-back, which
            ' would otherwise push the DGVkh rows of a possibly removed title back into Rec_kh.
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
    ''' Keeps only Rec_kh records whose bkid still appears in DGVbk, in their original order; if
    ''' none remain, Rec_kh becomes Nothing.
    ''' </summary>
    Private Sub Drop_kh_Of_Removed_Bk()
        If Rec_kh Is Nothing Then Exit Sub
        Dim Keep_Rec_kh() As _ff_kh = Nothing
        Dim k As Int32 = -1
        For j As Int32 = 0 To Rec_kh.GetUpperBound(0)
            For Each Row As DataGridViewRow In DGVbk.Rows
                If Row.Cells("bkid").Value = Rec_kh(j).bkid Then
                    k += 1
                    ReDim Preserve Keep_Rec_kh(k)
                    Keep_Rec_kh(k) = Rec_kh(j)
                    Exit For
                End If
            Next
        Next
        Rec_kh = Keep_Rec_kh
    End Sub
    ''' <summary>
    ''' Sets one 总数 on the chosen title rows (checked 选取 rows, else the current row) and recomputes
    ''' 剩余数. Input longer than 8 characters is refused. For example, 20 with 已分发 8 gives 剩余数 12.
    ''' </summary>
    Private Sub 修改选中行的总数ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bk修改选中行的总数ToolStripMenuItem.Click
        If Not get_dgvbk_select_row() Then
            Exit Sub
        End If
        Dim strv As String
        Dim sl As Decimal = 0
        strv = ""
        strv = InputBox("录入新的数量:", "数量")
        If Not IsNumeric(strv) Then
            Exit Sub
        End If
        If strv.Length > 8 Then
            MessageBox.Show("数值过大！")
            Exit Sub
        End If
        sl = CDec(strv)
        Dim temprow As DataGridViewRow
        For i As Int32 = 0 To bknum
            temprow = DGVbk.Rows(bkrowarr(i))
            temprow.Cells("总数").Value = sl
            temprow.Cells("剩余数").Value = sl - temprow.Cells("已分发").Value
        Next
    End Sub
    ''' <summary>
    ''' Refreshes 库存数量 on each title row for the newly chosen warehouse; other columns are
    ''' untouched.
    ''' </summary>
    Private Sub cmbck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        If DGVbk.Rows.Count > 0 Then
            Dim Class_SP As New Class_SP
            For i As Int32 = 0 To DGVbk.Rows.Count - 1
                DGVbk.Rows(i).Cells("库存数量").Value = _
                    Class_SP.Get_SP_KCSL(DGVbk.Rows(i).Cells("bkid").Value, cmbck.Text)
            Next
        Else

        End If
    End Sub
    ''' <summary>
    ''' Clicking the title grid switches Cur_Bkid, which stores the shown customers and displays the
    ''' clicked title's customers.
    ''' </summary>
    Private Sub DGVbk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVbk.Click
        If DGVbk.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Cur_Bkid = DGVbk.CurrentRow.Cells("bkid").Value
    End Sub
    ''' <summary>
    ''' Same 选取 toggle as the customer grid, with DBNull treated as unchecked.
    ''' </summary>
    Private Sub DGVbk_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
        Handles DGVbk.CellMouseClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If e.ColumnIndex < 0 Then
            Exit Sub
        End If
        If DGVbk.Columns(e.ColumnIndex).Name = "选取" Then
            If IsDBNull(DGVbk.Rows(e.RowIndex).Cells("选取").Value) Then
                DGVbk.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGVbk.Rows(e.RowIndex).Cells("选取").Value = Not (DGVbk.Rows(e.RowIndex).Cells("选取").Value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Needs a current title. Chosen customers are added through Dgvkh_Row_Addnew, then the grid is
    ''' redrawn from Rec_kh so the new rows appear.
    ''' </summary>
    Private Sub btnkh_in_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkh_in.Click
        If Cur_Bkid = 0 Then
            MessageBox.Show("请先在左边表格中选择一个要分发的图书！")
            Exit Sub
        End If
        If True Then
            Dim frm As New frmkh_Find
            If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
            If frm.Set_Window_Work_State("多选") = False Then
                frm.Dispose()
                Exit Sub
            End If
            frm.BtnAdd.Visible = True
            frm.WindowState = FormWindowState.Normal
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Flushing first puts the grid's edits into Rec_kh, which Dgvkh_Row_Addnew scans
                ' for duplicates and DGVkh_disp later redraws from.
                Write_kh_To_Struct()
                For i As Int32 = 0 To frm.Select_kh_2.GetUpperBound(0)
                    Dgvkh_Row_Addnew(frm.Select_kh_2(i))
                Next
            End If
            frm.Dispose()
            DGVkh_disp(Cur_Bkid)
        End If
    End Sub
    ''' <summary>
    ''' Adds a customer to each title in DGVbk with quantity 0, the title's 单价 and a discount from
    ''' Get_kh_ZK. Returns False without adding if the code already appears anywhere in Rec_kh,
    ''' compared case-insensitively.
    ''' </summary>
    Private Function Dgvkh_Row_Addnew(ByVal khbh As String) As Boolean
        '新增一行
        Dim ii As Int32 = -1
        If Rec_kh Is Nothing Then
            ii = -1
        Else
            ii = Rec_kh.GetUpperBound(0)
            '客户明细不能有重复的客户
            For j As Int32 = 0 To Rec_kh.GetUpperBound(0)
                If Rec_kh(j).khbh.ToUpper = khbh.ToUpper Then
                    Return False
                End If
            Next
        End If
        For j As Int32 = 0 To DGVbk.Rows.Count - 1
            ii += 1
            ReDim Preserve Rec_kh(ii)
            Rec_kh(ii).bkid = DGVbk.Rows(j).Cells("bkid").Value
            Rec_kh(ii).khbh = khbh
            Rec_kh(ii).Dj = DGVbk.Rows(j).Cells("单价").Value
            Rec_kh(ii).Sl = 0
            Rec_kh(ii).zk = KH.Get_kh_ZK(Rec_kh(ii).khbh, Rec_kh(ii).bkid)
            Rec_kh(ii).FFMy = 0
            Rec_kh(ii).FFSy = 0
            Rec_kh(ii).bz = ""
        Next
        Return True
    End Function
    Private Sub btnkh_del_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkh_del_all.Click
        dgvkh_Cls()
    End Sub
    Private Sub btnkh_del_select_row_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkh_del_select_row.Click
        dgvkh_Del_Row()
    End Sub
    ''' <summary>
    ''' Drops every allocation for all titles and resets each title to 已分发 0 and 剩余数 = 总数.
    ''' </summary>
    Private Sub dgvkh_Cls()
        Rec_kh = Nothing
        Dgvkh_init()
        For i As Int32 = 0 To DGVbk.Rows.Count - 1
            DGVbk.Rows(i).Cells("已分发").Value = 0
            DGVbk.Rows(i).Cells("剩余数").Value = DGVbk.Rows(i).Cells("总数").Value
        Next
    End Sub
    ''' <summary>
    ''' Removes the selected customers from every title, not just the current one. It then
    ''' recomputes 已分发 and 剩余数 for each title from Rec_kh and redraws the grid.
    ''' </summary>
    Private Sub dgvkh_Del_Row()
        If MessageBox.Show("您确认要去除表格中选中的分发客户吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' With one customer row left, deleting it clears the allocations of all titles through
        ' dgvkh_Cls.
        If DGVkh.Rows.Count = 1 Then
            dgvkh_Cls()
            Exit Sub
        End If
        If DGVkh.SelectedRows.Count = 0 Then
            If DGVkh.CurrentRow Is Nothing Then
                MessageBox.Show("请先选持表格中需要修改删除的客户！")
                Exit Sub
            End If
            ' With no row selected, the current row becomes the selection.
            DGVkh.CurrentRow.Selected = True
        End If
        Dim Strkhbh() As String = Nothing
        Dim ii As Int32 = -1
        For Each row As DataGridViewRow In DGVkh.SelectedRows
            ii += 1
            ReDim Preserve Strkhbh(ii)
            Strkhbh(ii) = row.Cells("编号").Value.ToString
        Next
        If ii = -1 Then
            Exit Sub
        End If
        ' Flushed before filtering so unsaved edits on the current title are included.
        Write_kh_To_Struct()
        Dim New_Rec_kh() As _ff_kh = Nothing
        Dim jj As Int32 = -1
        For j As Int32 = 0 To Rec_kh.GetUpperBound(0)
            Dim Bdel As Boolean = False
            For i As Int32 = 0 To ii
                ' Matching is by customer code only, so that customer's records for other titles
                ' are removed too.
                If Rec_kh(j).khbh = Strkhbh(i) Then
                    Bdel = True
                    Exit For
                End If
            Next
            If Bdel Then
                Continue For
            Else
                jj += 1
                ReDim Preserve New_Rec_kh(jj)
                New_Rec_kh(jj) = Rec_kh(j)
            End If
        Next
        Rec_kh = New_Rec_kh
        '重新计算已分发和剩余数
        For i As Int32 = 0 To DGVbk.Rows.Count - 1
            Dim Sl As Decimal = 0
            If Rec_kh IsNot Nothing Then
                For j As Int32 = 0 To Rec_kh.GetUpperBound(0)
                    If DGVbk.Rows(i).Cells("bkid").Value = Rec_kh(j).bkid Then
                        Sl += Rec_kh(j).Sl
                    End If
                Next
            End If
            DGVbk.Rows(i).Cells("已分发").Value = Sl
            DGVbk.Rows(i).Cells("剩余数").Value = DGVbk.Rows(i).Cells("总数").Value - Sl
        Next
        DGVkh_disp(Cur_Bkid)
    End Sub
    ''' <summary>
    ''' Returns the DGVbk row index of the current title, or -1 after a message when the customer
    ''' grid has no data source, no title is current, or no row matches.
    ''' </summary>
    Private Function Check_Kh_Input() As Int64
        If DGVkh.DataSource Is Nothing Then
            MessageBox.Show("请先添加客户！")
            Return -1
        End If
        If Cur_Bkid = 0 Then
            MessageBox.Show("请先在左边表格中选择一种需要分发的图书！")
            Return -1
        End If
        Dim Bk_Row As Int32 = -1
        For Each row As DataGridViewRow In DGVbk.Rows
            If row.Cells("bkid").Value = Cur_Bkid Then
                Bk_Row = row.Index
                Exit For
            End If
        Next
        If Bk_Row = -1 Then
            MessageBox.Show("没找到对应的图书！")
            Return -1
        End If
        Return Bk_Row
    End Function
    ''' <summary>
    ''' Splits the current title's 总数 across the customer rows, truncating each share to a whole
    ''' number and giving the remainder to the last row. For example, 10 over 3 customers gives 3, 3
    ''' and 4. Afterwards 已分发 equals 总数 and 剩余数 is 0.
    ''' </summary>
    Private Sub kh平摊数量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kh平摊数量ToolStripMenuItem.Click
        Dim bkrow As Int64 = Check_Kh_Input()
        If bkrow = -1 Then
            Exit Sub
        End If
        Dim TotalSL As Decimal = DGVbk.Rows(bkrow).Cells("总数").Value
        Dim Num_kh As Int32 = DGVkh.Rows.Count
        If Num_kh = 0 Then
            Exit Sub
        End If
        ' Int floors before the Int32 conversion, so a fractional total also puts its fraction on
        ' the last row: 10.5 over 2 gives 5 and 5.5.
        Dim avgsl As Int32 = Int(TotalSL / Num_kh)
        For i As Int32 = 0 To DGVkh.Rows.Count - 2
            DGVkh.Rows(i).Cells("数量").Value = avgsl
        Next
        DGVkh.Rows(DGVkh.Rows.Count - 1).Cells("数量").Value = TotalSL - avgsl * (Num_kh - 1)
        For i As Int32 = 0 To DGVkh.Rows.Count - 1
            DGVkh.Rows(i).Cells("码洋").Value = DGVkh.Rows(i).Cells("数量").Value * DGVkh.Rows(i).Cells("单价").Value
            DGVkh.Rows(i).Cells("实洋").Value = DGVkh.Rows(i).Cells("数量").Value * DGVkh.Rows(i).Cells("单价").Value * DGVkh.Rows(i).Cells("折扣").Value
        Next
        DGVbk.Rows(bkrow).Cells("已分发").Value = DGVbk.Rows(bkrow).Cells("总数").Value
        DGVbk.Rows(bkrow).Cells("剩余数").Value = 0
    End Sub
    ''' <summary>
    ''' Collects DGVbk rows with 选取 checked into bkrowarr, falling back to the current row when none
    ''' is checked. Returns False with a message when neither exists.
    ''' </summary>
    Private Function get_dgvbk_select_row() As Boolean
        bkrowarr = Nothing
        bknum = -1
        For i As Int32 = 0 To DGVbk.Rows.Count - 1
            If DGVbk.Rows(i).Cells("选取").Value = True Then
                bknum += 1
                ReDim Preserve bkrowarr(bknum)
                bkrowarr(bknum) = i
            End If
        Next
        If bknum = -1 Then
            If IsNothing(DGVbk.CurrentRow) = False Then
                bknum += 1
                ReDim Preserve bkrowarr(bknum)
                bkrowarr(bknum) = DGVbk.CurrentRow.Index
            End If
        End If
        If bknum = -1 Then
            MessageBox.Show("请先选持表格中需要修改的商品！")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same as get_dgvbk_select_row for DGVkh, also saving each chosen row's customer code in
    ''' khbharr.
    ''' </summary>
    Private Function get_dgvkh_select_row() As Boolean
        khrowarr = Nothing
        khbharr = Nothing
        khnum = -1
        For i As Int32 = 0 To DGVkh.Rows.Count - 1
            If DGVkh.Rows(i).Cells("选取").Value = True Then
                khnum += 1
                ReDim Preserve khrowarr(khnum)
                khrowarr(khnum) = i
                ReDim Preserve khbharr(khnum)
                khbharr(khnum) = DGVkh.Rows(i).Cells("编号").Value.ToString
            End If
        Next
        If khnum = -1 Then
            If IsNothing(DGVkh.CurrentRow) = False Then
                khnum += 1
                ReDim Preserve khrowarr(khnum)
                khrowarr(khnum) = DGVkh.CurrentRow.Index
                ReDim Preserve khbharr(khnum)
                khbharr(khnum) = DGVkh.CurrentRow.Cells("编号").Value.ToString
            End If
        End If
        If khnum = -1 Then
            MessageBox.Show("请先选持表格中需要修改的客户！")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Asks for a quantity (default 1, at most 10 characters) and applies it to the chosen customer
    ''' rows of the current title.
    ''' </summary>
    Private Sub kh修改选中行的数量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kh修改选中行的数量ToolStripMenuItem.Click
        Dim strv As String
        Dim sl As Decimal = 1
        strv = InputBox("请录入新的数量:", "数量", sl)
        If Not IsNumeric(strv) Then
            Exit Sub
        End If
        If strv.Length > 10 Then
            MessageBox.Show("数值过大！")
            Exit Sub
        End If
        sl = CDec(strv)
        kh_chg_select_row_num(sl)
    End Sub
    ''' <summary>
    ''' Sets 数量 on the chosen customer rows and recomputes their 码洋 and 实洋 before re-summing the
    ''' title's totals below.
    ''' </summary>
    Private Sub kh_chg_select_row_num(ByVal sl As Decimal)
        Dim bkrow As Int32 = Check_Kh_Input()
        If bkrow = -1 Then
            Exit Sub
        End If
        If Not get_dgvkh_select_row() Then
            Exit Sub
        End If
        Dim temprow As DataGridViewRow
        For i As Int32 = 0 To khnum
            temprow = DGVkh.Rows(khrowarr(i))
            temprow.Cells("数量").Value = sl
            temprow.Cells("码洋").Value = temprow.Cells("数量").Value * temprow.Cells("单价").Value
            temprow.Cells("实洋").Value = temprow.Cells("数量").Value * temprow.Cells("单价").Value * temprow.Cells("折扣").Value
        Next
        ' 已分发 is set to the sum over all customer rows of the current title.
        Dim mysl As Decimal = 0
        For i As Int32 = 0 To DGVkh.Rows.Count - 1
            temprow = DGVkh.Rows(i)
            mysl = mysl + temprow.Cells("数量").Value
        Next
        DGVbk.Rows(bkrow).Cells("已分发").Value = mysl
        DGVbk.Rows(bkrow).Cells("剩余数").Value = DGVbk.Rows(bkrow).Cells("总数").Value - DGVbk.Rows(bkrow).Cells("已分发").Value
    End Sub
    ''' <summary>
    ''' Keeps Cur_Bkid in line with the focused customer row; the two normally agree because DGVkh
    ''' holds only the current title.
    ''' </summary>
    Private Sub DGVkh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVkh.GotFocus
        If DGVkh.CurrentRow Is Nothing Then
            Exit Sub
        End If
        If DGVkh.CurrentRow.Cells("bkid").Value <> Cur_Bkid Then
            Cur_Bkid = DGVkh.CurrentRow.Cells("bkid").Value
        End If
    End Sub
    Private Sub btnbk_other_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbk_other.Click
        Me.ContextMenuStrip_bk.Show(MousePosition.X, MousePosition.Y)
    End Sub
    Private Sub btnkh_other_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkh_other.Click
        Me.ContextMenuStrip_kh.Show(MousePosition.X, MousePosition.Y)
    End Sub
    ''' <summary>
    ''' Applies the discount from frmselect_zk to the chosen customer rows and recomputes 实洋.
    ''' Quantities, and so 已分发, do not change.
    ''' </summary>
    Private Sub kh修改选中行的折扣ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles kh修改选中行的折扣ToolStripMenuItem.Click
        '修改选中项的用户
        Dim bkrow As Int32 = Check_Kh_Input()
        If bkrow = -1 Then
            Exit Sub
        End If
        If Not get_dgvkh_select_row() Then
            Exit Sub
        End If
        Dim frm As New frmselect_zk
        If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        Dim zk As Decimal = CDec(frm.txtzk.Text)
        Dim temprow As DataGridViewRow
        For i As Int32 = 0 To khnum
            temprow = DGVkh.Rows(khrowarr(i))
            temprow.Cells("折扣").Value = zk
            temprow.Cells("码洋").Value = temprow.Cells("数量").Value * temprow.Cells("单价").Value
            temprow.Cells("实洋").Value = temprow.Cells("数量").Value * temprow.Cells("单价").Value * temprow.Cells("折扣").Value
        Next
    End Sub
    ''' <summary>
    ''' Flushes both grids so the public Rec_bk and Rec_kh are current, then opens frmtsff_tj_kh
    ''' with this form as its argument.
    ''' </summary>
    Private Sub Btntj_kh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btntj_kh.Click
        Write_bk_To_Struct()
        Write_kh_To_Struct()
        Dim frm As New frmtsff_tj_kh(Me)
        frm.ShowDialog()

    End Sub
    ''' <summary>
    ''' Builds one batch sale form per distinct customer in Rec_kh. Each form gets that customer's
    ''' titles with positive quantity, the customer code and this form's warehouse. Customers
    ''' without a positive quantity get no form, and the number of filled forms is reported.
    ''' </summary>
    Private Sub btncreat_pf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncreat_pf.Click
        Write_bk_To_Struct()
        Write_kh_To_Struct()
        If Rec_kh Is Nothing Or Rec_bk Is Nothing Then
            Exit Sub
        End If
        '取出客户编号（无重复的）
        Dim Khbh_List() As String = Nothing
        Dim ii As Int32 = -1
        ' Collects distinct codes in first-seen order; under Option Compare Text the equality test
        ' ignores case.
        For i As Int32 = 0 To Rec_kh.GetUpperBound(0)
            Dim bz As Boolean = False
            For j As Int32 = 0 To ii
                If Khbh_List(j) = Rec_kh(i).khbh Then
                    bz = True
                    Exit For
                End If
            Next
            If bz = False Then
                ii += 1
                ReDim Preserve Khbh_List(ii)
                Khbh_List(ii) = Rec_kh(i).khbh
            End If
        Next
        '按客号逐个填写单据
        Dim Jj As Int32
        Dim Pf_Num As Int32 = 0
        Dim frm As frmpf
        For i As Int32 = 0 To Khbh_List.GetUpperBound(0)
            ' A Nothing result ends the whole loop, leaving forms already filled open.
            frm = Creat_New_Windows_pf_xs("")
            If frm Is Nothing Then Exit Sub
            '写明细 
            Jj = -1
            For j As Int32 = 0 To Rec_kh.GetUpperBound(0)
                ' Ret_Input_Val is redimensioned for each customer so it holds only that
                ' customer's rows when 批量增加行 is called.
                If Rec_kh(j).khbh = Khbh_List(i) And Rec_kh(j).Sl > 0 Then
                    Jj = Jj + 1
                    ReDim Preserve Ret_Input_Val(Jj)
                    Ret_Input_Val(Jj).Bkid = Rec_kh(j).bkid
                    Ret_Input_Val(Jj).Bz = Rec_kh(j).bz
                    Ret_Input_Val(Jj).Bzbh = ""
                    Ret_Input_Val(Jj).Dj = Rec_kh(j).Dj
                    Ret_Input_Val(Jj).sl = Rec_kh(j).Sl
                    Ret_Input_Val(Jj).Sou_Text = Rec_kh(j).bkid.ToString
                    Ret_Input_Val(Jj).Zk = Rec_kh(j).zk
                End If
            Next
            If Jj <> -1 Then
                frm.WindowState = FormWindowState.Normal
                '填写客户编号 
                frm.Uc_kh1.SetBh(Khbh_List(i))
                '填写仓库 
                frm.cmbck.Text = cmbck.Text
                frm.批量增加行(False)
                Pf_Num += 1
            Else
                ' A form without detail rows is closed and not counted.
                frm.Close()
                frm = Nothing
            End If
        Next
        MessageBox.Show("共填写生成了:" & Pf_Num & " 张批销单据，您可以查看并保存.")
    End Sub
#Region "打印"
    ''' <summary>
    ''' Prints the customer grid through frmprndgv, keyed by form and grid name.
    ''' </summary>
    Private Sub BtnPrnkh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnkh.Click
        Dim frm As New frmprndgv(Me.DGVkh, Me.Name & "." & Me.DGVkh.Name, "分发客户", "")
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub BtnPrnbk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnbk.Click
        Dim frm As New frmprndgv(Me.DGVbk, Me.Name & "." & Me.DGVbk.Name, "分发客户的图书", "")
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("仓库管理")
    End Sub

    ''' <summary>
    ''' Right-clicks on either grid are passed to proc_dgv_mouse_right.
    ''' </summary>
    Private Sub DGVbk_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGVbk.MouseUp, DGVkh.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Applies one quantity to the chosen customers for each chosen title. Switching Cur_Bkid
    ''' rebuilds DGVkh with 选取 cleared, so set_dgvkh_select_row re-checks the customers by code
    ''' before kh_chg_select_row_num applies the quantity. The original title is restored at the
    ''' end.
    ''' </summary>
    Private Sub 将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem.Click
        Dim strv As String
        Dim sl As Decimal = 1
        strv = InputBox("请录入数量:", "数量", sl)
        If Not IsNumeric(strv) Then
            Exit Sub
        End If
        If strv.Length > 10 Then
            MessageBox.Show("数值过大！")
            Exit Sub
        End If
        sl = CDec(strv)
        '选择需要修改的书
        If Not get_dgvbk_select_row() Then
            Exit Sub
        End If
        If Not get_dgvkh_select_row() Then
            Exit Sub
        End If
        If MessageBox.Show("确认要将选中的商品分发给选中的客户，并输入统一的数量吗?", "确认", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        '修改选中项的数量
        Dim oldbk As Long = Cur_Bkid
        Dim newbk As Long
        Dim temprow As DataGridViewRow
        For i As Int32 = 0 To bknum
            temprow = DGVbk.Rows(bkrowarr(i))
            newbk = temprow.Cells("bkid").Value
            Cur_Bkid = newbk
            ' kh_chg_select_row_num calls get_dgvkh_select_row again, which reads the 选取 checks
            ' restored here.
            set_dgvkh_select_row()
            kh_chg_select_row_num(sl)
        Next
        ' Restoring the original title goes through the setter, which flushes the last edited
        ' title into Rec_kh when the value being restored is non-zero.
        Cur_Bkid = oldbk
        set_dgvkh_select_row()
    End Sub
    ''' <summary>
    ''' Checks 选取 on DGVkh rows whose code is in khbharr, using khnum from the last
    ''' get_dgvkh_select_row.
    ''' </summary>
    Private Sub set_dgvkh_select_row()
        For i As Int32 = 0 To DGVkh.Rows.Count - 1
            For j As Int32 = 0 To khnum
                If khbharr(j) = DGVkh.Rows(i).Cells("编号").Value.ToString Then
                    DGVkh.Rows(i).Cells("选取").Value = True
                    Exit For
                End If
            Next
        Next
    End Sub
End Class
