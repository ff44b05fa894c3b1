' Handles returning rented goods, one or more at a time. Rental ids come from three places: a
' barcode or text box, a product find dialog, or a chosen renter's open rentals. Each id goes
' through Add_row, which loads the rental record, computes the rent owed and fills product columns
' into DT, the table behind DGV. Re_Cmp then refreshes the totals. Savedj asks for the settlement
' method and, for a member card, the card number. It then writes the payment record, the member
' card balance change, each return, the stock increase and the stock detail inside one
' transaction, and rolls it back if any step fails. Option Compare Text makes every string
' comparison here case-insensitive, including the renter checks in Add_row.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDJ

Public Class frmzj_gh
    ''' <summary>
    ''' Rebuilt from scratch by every Dgv_init call, so clearing the form drops all entered rows.
    ''' Add_row appends to it and rebinds it to DGV.
    ''' </summary>
    Private DT As New DataTable  '注意，DT内的列的字段名是营业员可用的字段名，不是数据库表格字段名！

    ''' <summary>
    ''' Its Kcdtb member is reused as the stock detail record for every saved row.
    ''' </summary>
    Private SP As New Class_SP
    Private HY As New Class_hy
    '自定义DGV需要用的变量 
    Private DGVCOL_name(100) As String 'DGV列名称
    Private DGVCOL_Type(100) As Type '保存列类型
    Private DGVCOL_DispFlag(100) As Boolean '是否显示的标志，对应于比如在进货退货时不可以修改成本单价。
    Private DGVCOL_Sort(100) As String  '列的排序方式，常用于排在前面的

    Private YwDjTable As New Class_Ywdj_Table

    ''' <summary>
    ''' Configured in Dgv_init. Del_Row also uses it to renumber rows after a deletion.
    ''' </summary>
    Private Class_Dgv As New Class_SQLRD_DT_DGV  '本窗体最多只能用于一个DataGridView，如果多了，就要考虑再增加class实例，

    ''' <summary>
    ''' The employee permission check runs right after the designer setup. If it fails, Close is
    ''' called and the rest of the constructor is skipped.
    ''' </summary>
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)


        '判断员工权限
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("租借归还_归还", True, "") Then
        Else
            Me.Close()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Resets the form to a blank return: today's date, refilled warehouse and settlement lists,
    ''' the default method "现金" and zero totals. It rebuilds the grid, so it runs on load, on the
    ''' clear button and after each successful save.
    ''' </summary>
    Private Sub clear_Val()
        dtprq.Value = Now
        Fill_Ck(cmbck, YwDj_Type.Zj, False, True, True)
        Fill_JSFS(cmbjsfs, YwDj_Type.Zj, False)
        cmbjsfs.Text = "现金"
        txtbhtm.Text = ""
        lbhjsl.Text = "0"
        lbhjyj.Text = "0.00"
        lbhjzj.Text = "0.00"
        lbxj.Text = "0.00"
        txtssje.Text = "0.00"
        Dgv_init()
        Re_Cmp()
    End Sub

    ''' <summary>
    ''' F5 opens the rental query window, but only while that button is both visible and enabled.
    ''' </summary>
    Private Sub frmzj_gh_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F5
                If btnfind_dj.Visible And btnfind_dj.Enabled Then
                    btnfind_dj_Click(Me, Nothing)
                End If
        End Select
    End Sub

    Private Sub frmzj_gh_Load(sender As Object, e As EventArgs) Handles Me.Load
        clear_Val()
    End Sub

    ''' <summary>
    ''' 获得DGV中的列的名字
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            ' Returns the array field itself, not a copy, so Class_Dgv sees the same array that
            ' Dgv_init trims.
            Return DGVCOL_name
        End Get
    End Property

    ''' <summary>
    ''' 获得DGV中的列的可见性
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property

    ''' <summary>
    ''' 初始化DGV的列名
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Dgv_init()
        ' Each block defines one column, and the block order is the grid's column order. i is
        ' incremented after every block except the last, so it ends at the last used index: 52 for
        ' the 53 columns here. A column added at the end needs an i += 1 before it.
        Dim i As Integer = 0


        DGVCOL_name(i) = "序号"
        DGVCOL_Type(i) = GetType(Integer)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        ' Hidden product key. Add_row, Savedj and the stock update read it by this exact name.
        DGVCOL_name(i) = "bkid"
        DGVCOL_Type(i) = GetType(Long)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "条形码"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "品名"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "单位"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1

        DGVCOL_name(i) = "单价"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1

        DGVCOL_name(i) = "租借日期"
        DGVCOL_Type(i) = GetType(Date)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1

        DGVCOL_name(i) = "租借天数"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "应收租金"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "押金"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "小计"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "类别"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "租金"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "租期"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "超期租金"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "租借备注"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1

        ' Primary key of the rental record. Add_row's duplicate check, get_first_ghsp_zjjsfs and
        ' Savedj all look it up by this name.
        DGVCOL_name(i) = "租借id"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "租借对象"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "租借人"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "当前仓库库存"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1

        DGVCOL_name(i) = "成本单价"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "书号"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "库位"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "出版社"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "版次"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "著作"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "译者"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "开本"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "装帧"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "读者对象"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "页数"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "微商城分类"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "供应商"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "总库存数"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "库存下限"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "零售折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "最低零售折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "批发折扣1"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "批发折扣2"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "最低批发折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "进货折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "会员折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "最后进货价"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "提成点数"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "套装书"
        DGVCOL_Type(i) = GetType(Boolean)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1

        DGVCOL_name(i) = "库存提醒"
        DGVCOL_Type(i) = GetType(Boolean)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "期刊"
        DGVCOL_Type(i) = GetType(Boolean)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "积分商品"
        DGVCOL_Type(i) = GetType(Boolean)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1

        DGVCOL_name(i) = "建档时间"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "最后变更时间"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "最后进货时间"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1

        DGVCOL_name(i) = "商品简介"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "图片路径"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""

        ' Trims the arrays to indices 0..i, so GetUpperBound in the loop below covers only the
        ' defined columns and not the unused tail of the 101 slots.
        ReDim Preserve DGVCOL_name(i)
        ReDim Preserve DGVCOL_Type(i)
        ReDim Preserve DGVCOL_DispFlag(i)

        '        DataGridView初始化  
        DT = New DataTable
        ' Reuses i as the loop counter. DT columns follow the array order with the declared types.
        For i = 0 To DGVCOL_name.GetUpperBound(0)
            DT.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next

        ' All table settings are assigned before OC_Dt_To_Dgv is called.
        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = DT
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing '支持SQLReader保存数据，并且，分割数据，根据ID进行显示等 DT与reader二选一
        Class_Dgv.T_Sumcol_hjcols = New String() {} '需要计算合计的列名
        Class_Dgv.T_Sumcol_Text = ""  '需要模糊显示的列的标头
        ' The key string Me.Name & "." & DGV.Name is also passed by BtnDgvSet_Click, so both refer
        ' to the same grid layout key.
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name '用于存储和恢复表格的DGV设置使用
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        DGV.ReadOnly = False
        ' 禁止Dgv的排序功能，否则，如果排序以后，新增加一行，则新行总是排在最上面，这会造成，用户在修改完一个单价以后，
        '表格排序，这一行跳到了最上面，就看不到修改的那一行的数据了。重新填充后，DGV恢复自动排序功能。
        For i = 0 To DGV.Columns.Count - 1
            DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        'DGV的只读设置
        If btnsave.Enabled And btnsave.Visible Then
            ' When saving is allowed, the grid stays editable but every column is set read-only
            ' one by one. Otherwise the whole grid is made read-only. Check_Qx and the per-column
            ' color setting run after either branch.
            Dim j As Integer
            For j = 0 To DGV.Columns.Count - 1
                Dim columnname As String = DGV.Columns(j).Name
                DGV.Columns(j).ReadOnly = True
            Next
        Else
            DGV.ReadOnly = True
        End If

        '总权限
        Check_Qx()
        '单列权限设置
        YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)

    End Sub

    ''' <summary>
    ''' Passes two column-name lists to Set_DGV_YgQx. The names must match those defined in
    ''' Dgv_init, or they will not match any grid column.
    ''' </summary>
    Private Sub Check_Qx()

        '禁止读取以下列
        Dim except_diable_col() As String = {"进货折扣", "最后进货价", "成本单价"}
        ' Stock columns passed separately from the cost columns above.
        Dim false_enabled_DispFlag() As String = {"当前仓库库存", "总库存数"}
        Set_DGV_YgQx(DGV, except_diable_col, false_enabled_DispFlag)

    End Sub
    ''' <summary>
    ''' Copies renter type and renter from the first grid row into the zjobj and zjr fields, or
    ''' leaves both empty when the grid has no rows. Add_row uses them to refuse mixing renters in
    ''' one return.
    ''' </summary>
    Private Sub get_zjobj_zjr()
        zjobj = ""
        zjr = ""
        If DGV.Rows.Count < 1 Then Exit Sub
        zjobj = DGV.Rows(0).Cells("租借对象").Value.ToString
        zjr = DGV.Rows(0).Cells("租借人").Value.ToString
    End Sub
    Private zjobj As String = ""
    Private zjr As String = ""
    ''' <summary>
    ''' Adds one rental to the grid and returns True on success. It rejects an empty id, an id
    ''' already in the grid, a missing rental record, a different renter type or renter from the
    ''' first row, and a product with no stock-query row. Only some of these show a message. Any
    ''' exception is reported and returns False.
    ''' </summary>
    Private Function Add_row(zjid As String) As Boolean

        get_zjobj_zjr()
        If zjid = "" Then Return False
        Dim bkid As Long = 0
        ' Finally restores the cursor on every exit path, including the early Returns.
        Cursor = Cursors.WaitCursor

        Dim reader As OleDbDataReader = Nothing
        Try

            '先判断表格内是否有该商品，如果有，则取消

            For Each row As DataGridViewRow In DGV.Rows

                ' Duplicates are detected by rental id, so the same product rented twice can still
                ' be returned as two rows.
                If row.Cells("租借id").Value.ToString = zjid Then
                    MessageBox.Show("选中的这个归还商品已经在表格中录入，不可以重复！")
                    Return False
                End If
            Next


            Dim row_new As DataRow = DT.NewRow
            '根据条码取出码的名称，以及默认数量,并判断仓库存中，如果商品有期初库存或进货，或者库存大与0，则可以，否则不可以
          
            If Not IsNothing(reader) Then reader.Close()

            ' Single quotes in the id are doubled before concatenation into the SQL literal.
            Dim sql = "select *   from 租借记录表 where 租借id='" & zjid.Replace("'", "''") & "'"

            CNmain.RunSql(sql, reader)
            ' A missing rental record returns False without a message.
            If Not reader.HasRows Then
                Return False
            End If
            reader.Read()
            ' Renter checks apply only once the grid has a first row. Because of Option Compare
            ' Text, a difference only in letter case is not treated as a different renter.
            If zjobj <> "" And zjobj <> reader("租借对象") Then
                MessageBox.Show("租借对象不同,不可以一起归还!")
                Return False
            End If

            If zjr <> "" And zjr <> reader("租借人") Then
                MessageBox.Show("租借人不同,不可以一起归还!")
                Return False
            End If

            bkid = reader("bkid")
            row_new("bkid") = bkid

            row_new("租金") = reader("租金")
            row_new("租期") = reader("租期")
            row_new("超期租金") = reader("超期租金")
            row_new("押金") = reader("押金")
            row_new("租借id") = reader("租借id")
            row_new("租借备注") = reader("备注")
            row_new("租借日期") = CDate(reader("租借日期"))
            row_new("租借对象") = reader("租借对象")
            row_new("租借人") = reader("租借人")

            ' Whole days from rental date to return date, with a minimum of 1. Example: rented on
            ' the 3rd and returned on the 3rd gives 0, counted as 1. Returned on the 10th gives 7.
            ' BKZJ_Cmp_Zj uses the same rule, so displayed days and charged rent agree.
            Dim days As Long = DateDiff(DateInterval.Day, CDate(reader("租借日期")), dtprq.Value)
            If days <= 1 Then
                days = 1
            End If
            row_new("租借天数") = days

            Dim zjj As Decimal = BKZJ_Cmp_Zj(zjid, CDate(reader("租借日期")), dtprq.Value, CDec(reader("租金")), CDec(reader("租期")), CDec(reader("超期租金")))

            row_new("应收租金") = zjj
            ' A negative subtotal means the deposit exceeds the rent. Example: rent 12.00 and
            ' deposit 50.00 give -38.00.
            row_new("小计") = zjj - row_new("押金")

            ' The reader must be closed before it is reused for the product query.
            If Not IsNothing(reader) Then reader.Close()

            ' Loads product and stock fields for this bkid in the selected warehouse. With no row
            ' returned, the rental is not added.
            CNmain.RunSql(filed_SP_Get_SQLSTR(bkid, cmbck.Text, ""), reader)

            If Not reader.HasRows Then

                If Not IsNothing(reader) Then reader.Close()
                Cursor = Cursors.Default
                Return False
            End If


            reader.Read()
            ' The sequence number is computed before the row is added. With 2 rows already
            ' present, the new row gets 3.
            filed_SP_DR_ADD(row_new, reader, DT.Rows.Count + 1, cmbck.Text, False, True)
            DT.Rows.Add(row_new)
            DGV.DataSource = DT
            ' Moves the current cell to the newly added last row.
            If DGV.RowCount > 0 Then DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            Re_Cmp()
            Return True
        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Cursor = Cursors.Default
            If Not IsNothing(reader) Then reader.Close()
        End Try


    End Function

    ''' <summary>
    ''' 按租借日期与归还日期计算应收租金，不足一天按一天计。
    ''' </summary>
    ''' <remarks></remarks>
    Private Function BKZJ_Cmp_Zj(ZJid As String, Zjrq As Date, Ghrq As Date, zj As Decimal, zq As Decimal, cqzj As Decimal) As Decimal
        ' Two rent modes, both over whole days (minimum 1). In "按每天" mode the rent rate is per day
        ' inside the rental term and the overdue rate applies to each day past it. Example: rate
        ' 2, term 7, overdue 3, 10 days gives 7*2 + 3*3 = 23. In the other mode the rate is a flat
        ' charge for the whole term. Example: rate 10, term 7, overdue 3, 10 days gives 10 + 3*3 =
        ' 19. An exception shows a message and returns 0.
        Dim reader As OleDbDataReader = Nothing

        Try

            Dim zjzj As Decimal = 0

            Dim ghts As Long = DateDiff(DateInterval.Day, Zjrq, Ghrq)
            If ghts <= 1 Then
                ghts = 1
            End If

            If LOA_Str_Zj_mode = "按每天" Then
                If ghts <= zq Then
                    zjzj = ghts * zj
                Else
                    zjzj = zq * zj + (ghts - zq) * cqzj
                End If
            Else
                If ghts <= zq Then
                    zjzj = zj
                Else
                    zjzj = zj + (ghts - zq) * cqzj
                End If

            End If
            Return zjzj


        Catch ex As Exception
            MessageBox.Show("租金计算失败！" & vbCrLf & ex.Message)
            Return 0
        Finally

            If Not IsNothing(reader) Then reader.Close()
        End Try
    End Function
    ''' <summary>
    ''' 重新计算合计数以及应收，实收等。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Re_Cmp()
        ' Each grid row is one returned item, so the count is the row count. Deposit, rent and
        ' subtotal are summed from cell text and formatted with LOA_Str_dj_xsd. The received
        ' amount is reset to the subtotal, so Savedj only asks about a difference if the user
        ' changed it.
        Dim sl As Decimal = 0
        Dim yj As Decimal = 0
        Dim zj As Decimal = 0
        Dim xj As Decimal = 0
        For Each row As DataGridViewRow In DGV.Rows()
            sl += 1
            yj += OC_DbFiledVal_Ret_DecimalVal(row.Cells("押金").Value.ToString)
            zj += OC_DbFiledVal_Ret_DecimalVal(row.Cells("应收租金").Value.ToString)
            xj += OC_DbFiledVal_Ret_DecimalVal(row.Cells("小计").Value.ToString)
        Next
        lbhjsl.Text = sl.ToString
        lbhjyj.Text = yj.ToString(LOA_Str_dj_xsd)
        lbhjzj.Text = zj.ToString(LOA_Str_dj_xsd)
        lbxj.Text = xj.ToString(LOA_Str_dj_xsd)
        txtssje.Text = xj.ToString(LOA_Str_dj_xsd)

    End Sub
    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub Btndelrow_Click(sender As Object, e As EventArgs) Handles btndelrow.Click

        Del_Row()
        If txtbhtm.Visible And txtbhtm.Enabled Then txtbhtm.Focus()
    End Sub


    ''' <summary>
    ''' Asks for confirmation, then removes every selected row. If none are selected it removes the
    ''' current row. Only a real removal renumbers and recomputes the totals; otherwise it asks the
    ''' user to pick a row.
    ''' </summary>
    Private Sub Del_Row()
        If MessageBox.Show("您确认要删除吗？", "删除行", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        Dim fl As Boolean = False
        '尝试选中所在的DGV的行删除
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected = True Then
                DGV.Rows.RemoveAt(i)
                fl = True
            End If
        Next
        '尝试直接删除 CurrentRow
        If Not fl Then
            If Not DGV.CurrentRow Is Nothing Then
                DGV.Rows.Remove(DGV.CurrentRow)
                fl = True
            End If

        End If

        If fl Then
            Class_Dgv.OC_Dgv_XH_rewrite()
            Re_Cmp()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
    End Sub

    Private Sub Btncls_Click(sender As Object, e As EventArgs) Handles btncls.Click

        clear_Val()
        If txtbhtm.Visible And txtbhtm.Enabled Then txtbhtm.Focus()
    End Sub


    ''' <summary>
    ''' Disables the button while the save dialogs and transaction run, so a second click cannot
    ''' start another save. Finally re-enables it on every path, and the form is cleared only on
    ''' success.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles btnsave.Click

        Try

            If Not btnsave.Enabled Then Exit Sub

            btnsave.Enabled = False
            If Savedj() Then
                MessageBox.Show("归还完成！")
                btnsave.Enabled = True
                clear_Val()
            End If
        Catch ex As Exception

        Finally

            btnsave.Enabled = True
        End Try
    End Sub

    '(防止有些人并行温租借，但是，第一个的结算方式是会员卡，第二个是现金，造成后来的不可归还会员卡金额)
    Private Sub get_first_ghsp_zjjsfs(ByRef ret_jsfs As String, ByRef ret_hykh As String)
        ret_jsfs = ""
        ret_hykh = ""
        Dim reader As OleDbDataReader = Nothing
        Dim sql As String = ""

        Try
            ' Savedj checks that the grid has rows before calling this, so row 0 exists.
            Dim zjid As String = DGV.Rows(0).Cells("租借id").Value.ToString
            sql = "select 租借结算方式,租借对象,租借人 from 租借记录表 where 租借ID='" & zjid.Replace("'", "''") & "'"
            CNmain.RunSql(sql, reader)

            If Not reader.HasRows Then
                Exit Sub
            End If
            reader.Read()
            ret_jsfs = OC_DbFiledVal_Ret_StrVal(reader("租借结算方式"))
            If ret_jsfs = "会员卡" And OC_DbFiledVal_Ret_StrVal(reader("租借对象")) = "会员" Then
                ret_hykh = OC_DbFiledVal_Ret_StrVal(reader("租借人"))
                If Not HY.is_Exist_hykh(ret_hykh) Then ret_hykh = ""
            End If


        Catch ex As Exception
            MessageBox.Show("获取租借时的结算信息失败!" & vbCrLf & ex.Message)
            Exit Sub
        Finally

            If Not IsNothing(reader) Then reader.Close()
        End Try

    End Sub
    ''' <summary>
    ''' All checks and dialogs run before BeginTransaction, so no transaction is open while waiting
    ''' on the user. fg_Open_trans stays True until Commit. Any Return, Exit Function or exception
    ''' inside the transaction therefore reaches the Rollback in Finally.
    ''' </summary>
    Private Function Savedj() As Boolean

        Dim fg_Open_trans As Boolean = False

        Try

            '对表格进行最后的检查

            If DGV.Rows.Count = 0 Then
                MessageBox.Show("您还没有录入要归还的商品！")
                Return False
            End If

            If Not IsNumeric(txtssje.Text) Then
                MessageBox.Show("请先录入【实收金额】!")
                Return False
            End If
            Dim ssje As Decimal

            ssje = OC_DbFiledVal_Ret_DecimalVal(txtssje.Text)
            Dim xj As Decimal

            xj = OC_DbFiledVal_Ret_DecimalVal(lbxj.Text)
            ' Compares the received amount with the subtotal total and lets the user accept a
            ' difference.
            If xj <> ssje Then
                If MessageBox.Show("实结金额【" & ssje.ToString(LOA_Str_dj_xsd) & "】 不等于 小计金额【" & xj.ToString(LOA_Str_dj_xsd) & "】，您确认吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Return False
                End If
            End If
            If MessageBox.Show("确认归还吗？" & vbCrLf & vbCrLf & "归还商品数量:" & lbhjsl.Text & vbCrLf & "实收金额:" & txtssje.Text, "租借", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return False


            Dim zjjsfs As String = ""
            Dim zjhykh As String = ""
            ' Defaults the settlement dialog to the method used when renting, and the member card
            ' dialog to that rental's card, but only if the method is still in the list.
            get_first_ghsp_zjjsfs(zjjsfs, zjhykh)
            '调用选择结算方式的，结算方式默认根据传入的第一个租借方式。如果租借方式是会员卡，则需要查找租借记录表中的会员卡卡号。如果没有租借记录，则不依据第一个记录的结算方式。

            Dim frm As New frmselect_cmb
            Fill_JSFS(frm.cmbmc, YwDj_Type.Zj, False)
            If zjjsfs <> "" Then
                If Check_CMB_samp_strval(frm.cmbmc, zjjsfs) Then
                    frm.cmbmc.Text = zjjsfs
                End If
            End If
            frm.lbmc.Text = "请选择结算方式:"
            If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                frm.Dispose()
                Return False
            End If

            cmbjsfs.Text = frm.cmbmc.Text
            frm.Dispose()

            If cmbjsfs.Text = "" Then

                MessageBox.Show("您还没有选择结算方式!")
                Return False
            End If

            Dim Hykh As String = ""
            ' Paying by member card requires a member number. Cancelling or leaving it empty
            ' aborts before any write.
            If cmbjsfs.Text = "会员卡" Then
                Dim frm_Get_Hykh As New frmhyxx_GetHykh(True, "消费", True, False)
                If zjhykh <> "" Then
                    frm_Get_Hykh.txthykh.Text = zjhykh
                End If

                If frm_Get_Hykh.ShowDialog() = DialogResult.OK Then
                    Hykh = frm_Get_Hykh.txthykh.Text
                End If
                frm_Get_Hykh.Dispose()
                If Hykh = "" Then
                    MessageBox.Show("您没有选择会员，不能使用【会员卡】进行结算！")
                    Return False
                End If
            End If

            CNmain.BeginTransaction()
            fg_Open_trans = True

            '1.先新增加一个 付款单，主表与子表
            Dim crjjr As New _DJStruct_Crjjr
            crjjr.DjType = YwDj_Type.Zj
            crjjr.DjType_djbh = ""
            crjjr.gh = OC_Curr_Gh
            crjjr.Hykh = Hykh
            crjjr.Jsfs = cmbjsfs.Text
            crjjr.je = ssje
            crjjr.StoreName = OC_Curr_StoreName
            crjjr.Rq = Now
            crjjr.Ywy = ""
            crjjr.Bz = "归还商品--收租金:" & lbhjzj.Text & "，退押金:" & lbhjyj.Text & ", 应结金额:" & xj.ToString(LOA_Str_dj_xsd) & "，实结金额:" & ssje.ToString(LOA_Str_dj_xsd) & " "
            crjjr.Jqbh = OC_Curr_jqbh
            crjjr.Jsr = ""
            ' Exit Function returns the default False while the transaction flag is set, so
            ' Finally rolls back.
            If Crjjr_Add(crjjr) = False Then
                Exit Function
            End If
            If Hykh <> "" Then
                ' Passes the negated received amount. A received amount of -38.00, meaning a net
                ' refund, passes 38.00.
                If HY.Hy_knye_Add(Hykh, ssje * -1) = False Then Return False
            End If

            ' Per row: mark the rental returned, add one unit back to stock, then write a stock
            ' detail record. Any False return aborts the whole save and rolls it back.
            For i As Integer = 0 To DGV.Rows.Count - 1
                Dim row As DataGridViewRow = DGV.Rows(i)

                If BKZJ_GH(row.Cells("租借id").Value.ToString, dtprq.Value.ToString(OC_format_Date), cmbck.Text, OC_Curr_StoreName, cmbjsfs.Text, CDec(row.Cells("应收租金").Value), CDec(row.Cells("应收租金").Value)) = False Then
                    Return False
                End If

                ' Each rental row is one unit. Its cost price is used as both the price and the
                ' cost, with discount 1, so the amount is simply the cost price.
                Dim sl As Decimal = 1
                Dim dj As Decimal = row.Cells("成本单价").Value
                Dim je As Decimal = sl * dj
                If SP.SPKC_Add(row.Cells("bkid").Value, cmbck.Text, sl, True, False, "", False, 0) = False Then
                    Return False
                End If
                ' The shared Kcdtb record is refilled field by field for every row before
                ' kcdtb_add, so no value from an earlier row can carry over. The rental id serves
                ' as the document number.
                SP.Kcdtb.djbh = DGV.Rows(i).Cells("租借id").Value.ToString
                SP.Kcdtb.dwbh = ""
                SP.Kcdtb.dwmc = ""
                SP.Kcdtb.rq = dtprq.Value.ToString(OC_format_DateTime)
                SP.Kcdtb.ywlx = YwDj_Type.Zj
                SP.Kcdtb.ck = cmbck.Text
                SP.Kcdtb.Bkid = DGV.Rows(i).Cells("bkid").Value
                SP.Kcdtb.sl = sl
                SP.Kcdtb.Dj = dj
                SP.Kcdtb.Zk = 1
                SP.Kcdtb.Zhdj = dj
                SP.Kcdtb.je = je
                '保存成本单价与成本金额
                SP.Kcdtb.cbdj = dj
                SP.Kcdtb.cbje = je
                SP.Kcdtb.gh = OC_Curr_Gh
                SP.Kcdtb.Ywy = ""
                SP.Kcdtb.Tcje = 0
                SP.Kcdtb.StoreName = OC_Curr_StoreName
                SP.Kcdtb.Jqbh = OC_Curr_jqbh
                If SP.kcdtb_add(SP.Kcdtb) = False Then
                    Return False
                End If
            Next

            CNmain.Commit()
            fg_Open_trans = False
            Return True
        Catch ex As Exception
            MessageBox.Show("保存归还记录失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If fg_Open_trans Then CNmain.Rollback()

        End Try
    End Function

    ''' <summary>
    ''' Reacts only to Enter or Down with non-empty text. A selection that returns Nothing or a
    ''' first id of 0 means nothing was chosen. The product is resolved to an open rental id before
    ''' Add_row. The box is cleared even if Add_row refuses the row.
    ''' </summary>
    Private Sub Txtbhtm_KeyDown(sender As Object, e As KeyEventArgs) Handles txtbhtm.KeyDown
        If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down Then Exit Sub

        Dim sql As String = ""
        Dim sumdt As String = ""
        Dim jsfs As String = ""
        Dim yj As Decimal = 0

        If txtbhtm.Text = "" Then
            Exit Sub
        End If

        Dim DATA() As Long = Select_Simp_sp("单选", txtbhtm.Text, cmbck.Text, YwDj_Type.Zj, False, "like")
        If IsNothing(DATA) Then Exit Sub

        If DATA(0) = 0 Then
            Exit Sub
        End If

        Dim djbh As String = Get_Zjid_From_bkid(DATA(0))
        If djbh = "" Then Exit Sub

        Add_row(djbh)
        txtbhtm.Text = ""

    End Sub

    Private Sub BtnSelect_spbh_Click(sender As Object, e As EventArgs) Handles BtnSelect_spbh.Click
        _btnselect()


    End Sub

    ''' <summary>
    ''' Single-select product find dialog. The first selected product goes through the same
    ''' rental-id lookup and Add_row path as the text box.
    ''' </summary>
    Public Sub _btnselect()
        Dim frm As New frmDoc_Find
        frm.Set_Window_Work_State("单选")
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim djbh As String = Get_Zjid_From_bkid(frm.Select_SP_2(0))
            If djbh = "" Then Exit Sub
            Add_row(djbh)
            txtbhtm.Text = ""
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Lists this product's open rentals (empty return date), oldest first. One rental is returned
    ''' directly. Several show a picker, and cancelling it returns an empty string. No rentals, or
    ''' an error, shows a message and returns an empty string.
    ''' </summary>
    Private Function Get_Zjid_From_bkid(bkid As Long) As String
        Dim reader As OleDbDataReader = Nothing

        Try

            Dim sql As String = "select 租借id,bkid,租借对象,租借人,租借日期,租借结算方式,备注,租借门店"
            ' bkid is a Long, so it is concatenated as a number without quotes.
            sql = sql & " from 租借记录表 where bkid=" & bkid & " and 归还日期='' order by 租借日期"
            CNmain.RunSql(sql, reader)

            If Not reader.HasRows Then
                MessageBox.Show("此商品没有出租记录！")
                Return ""
            End If

            Dim zj_dt As New DataTable
            zj_dt.Load(reader)
            If zj_dt.Rows.Count = 1 Then
                Return CStr(zj_dt.Rows(0)("租借id"))
            End If

            Using frm As New frmselect_dgv("待归还商品选择", zj_dt)
                If frm.ShowDialog() = DialogResult.OK Then
                    Return frm.DGV.Rows(frm.cur_rowindex).Cells("租借id").Value.ToString
                End If
            End Using
            Return ""

        Catch ex As Exception

            MessageBox.Show("确认商品的唯一租借记录失败！" & vbCrLf & ex.Message)
            Return ""
        Finally

            If Not IsNothing(reader) Then reader.Close()
        End Try
    End Function

    '实现：从租借人选取，再选择其下的租借商品，可以选择一个或者多个商品。
    Private Function From_ZJR_Get_Zjid() As String()
        Dim reader As OleDbDataReader = Nothing

        Try

            '1.先选择租借人

            Dim sql As String = ""
            If Not IsNothing(reader) Then reader.Close()
            sql = "select distinct  租借人 from 租借记录表 where  归还日期='' and 租借人<>'' "
            ' The left join keeps renters who are not members, showing them with an empty name.
            sql = "select zjjr.租借人,hy.姓名 from (" & sql & ") as zjjr left join 会员信息 as hy on zjjr.租借人=hy.会员卡号"
            sql = sql & " order by zjjr.租借人"
            CNmain.RunSql(sql, reader)

            If Not reader.HasRows Then
                MessageBox.Show("没有租借人可以选择！")
                Return Nothing
            End If

            Dim zjr_dt As New DataTable
            zjr_dt.Load(reader)

            Dim frm As frmselect_dgv
            frm = New frmselect_dgv("租借人选择", zjr_dt)
            If frm.ShowDialog() <> DialogResult.OK Then
                frm.Dispose()
                Return Nothing
            End If

            Dim zjr As String = frm.DGV.Rows(frm.cur_rowindex).Cells("租借人").Value.ToString
            frm.Close()
            frm.Dispose()
            '2.读取出他的所有 并且未归还的 商品列表  出来，选择一个或者多个
            If Not IsNothing(reader) Then reader.Close()
            sql = "select  zj.租借id,zj.租借日期,zj.bkid,bk.条形码,bk.品名,bk.单位,bk.单价,bk.类别,bk.出版社,bk.著作,bk.版次,zj.租借门店,zj.备注"
            sql = sql & " from 租借记录表 zj left join bookinfo bk on zj.bkid=bk.bkid where "
            sql = sql & "  归还日期='' and 租借人='" & zjr.Replace("'", "''") & "' order by 租借日期"
            CNmain.RunSql(sql, reader)

            If Not reader.HasRows Then
                MessageBox.Show("当前的租借人没有未归还的商品！")
                Return Nothing
            End If

            Dim zj_dt As New DataTable
            zj_dt.Load(reader)


            Dim zjid() As String = Nothing
            frm = New frmselect_dgv("选择归还的商品", zj_dt)
            If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                frm.Dispose()
                Return Nothing
            End If
            ' A single selection is read through cur_rowindex; several selections are collected
            ' one by one from SelectedRows into a growing array.
            If frm.DGV.SelectedRows.Count = 1 Then
                ReDim zjid(0)
                zjid(0) = frm.DGV.Rows(frm.cur_rowindex).Cells("租借id").Value.ToString
            ElseIf frm.DGV.SelectedRows.Count > 1 Then
                Dim i As Integer = -1
                For Each row As DataGridViewRow In frm.DGV.SelectedRows
                    i += 1
                    ReDim Preserve zjid(i)
                    zjid(i) = row.Cells("租借id").Value.ToString
                Next
            End If

            frm.Close()
            frm.Dispose()
            Return zjid


        Catch ex As Exception

            MessageBox.Show("确认商品的唯一租借记录失败！" & vbCrLf & ex.Message)
            Return Nothing
        Finally

            If Not IsNothing(reader) Then reader.Close()
        End Try
    End Function

    ''' <summary>
    ''' Each id goes through Add_row, so duplicates and mismatches with rows already in the grid are
    ''' still rejected one by one.
    ''' </summary>
    Private Sub btnread_from_zjr_Click(sender As Object, e As EventArgs) Handles btnread_from_zjr.Click
        Dim zjidstr() As String = From_ZJR_Get_Zjid()
        If zjidstr Is Nothing Then Exit Sub
        For i As Integer = 0 To zjidstr.GetUpperBound(0)
            '调用添加函数
            Add_row(zjidstr(i))
        Next

    End Sub
    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Show_Help("租借")
    End Sub

    ''' <summary>
    ''' Opens a new non-modal rental query window on each click.
    ''' </summary>
    Private Sub btnfind_dj_Click(sender As Object, e As EventArgs) Handles btnfind_dj.Click
        Dim frm As frmzj_find = New frmzj_find
        If frm Is Nothing OrElse frm.IsDisposed = True Then
            ' 这里需要new对象, 否则出错: 未将对象引用设置到对象的一个实例. 
        Else
            frm.Show()
        End If

    End Sub

    ''' <summary>
    ''' Opens the grid settings menu at the mouse position, using the same layout key string as
    ''' Dgv_init.
    ''' </summary>
    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim frm As New frmDgvMenu(Me, DGV, Me.Name & "." & DGV.Name, Nothing, Nothing)
        frm.Left = System.Windows.Forms.Control.MousePosition.X
        frm.Top = System.Windows.Forms.Control.MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
    End Sub

End Class
