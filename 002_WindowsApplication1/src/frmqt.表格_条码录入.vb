' Handles barcode entry and the item grid for a retail sale or return form, with Option Compare
' Text making every string comparison here case-insensitive. Dgv_Init fills the parallel column
' arrays (DGVCOL_name, DGVCOL_Type, DGVCOL_DispFlag, DGVCOL_Sort), builds Dt from them and binds
' it to DGV through Class_Dgv. Pressing Enter in txtbhtm runs Bhtm_Keydown, which either settles
' the sale when the text is an 18-digit payment code or looks up items and appends them through
' Ret_Input_Val and 批量增加行. check_samp_sp and Add_SL merge a repeat entry into a matching row and
' recompute its totals. Header clicks re-sort Dt through its DefaultView, using DGVCOL_Sort to
' remember each column's next direction.
Option Compare Text

Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Whatever the row state, the Finally block returns focus to the barcode box, so a click on
    ''' the grid never leaves the cursor there; the null-row check only leaves the Try early.
    ''' </summary>
    Private Sub DGV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.Click
        Try
            If DGV.CurrentRow Is Nothing Then
                Exit Try
            End If
        Catch ex As Exception

        Finally
            Me.txtbhtm.Focus()

        End Try

    End Sub

    ''' <summary>
    '''  判断是否是退货业务，是的话控件都是用粉色显示
    ''' </summary>
    Public Property TH_Flag() As Boolean
        Get
            Return _Th_Flag
        End Get
        Set(ByVal value As Boolean)
            ' Setting the flag repaints the panel at once, so callers don't need to call Set_Text
            ' themselves.
            _Th_Flag = value
            Set_Text()
        End Set
    End Property
    ''' <summary>
    ''' Pink marks return mode; otherwise the colour setting picks black when it is 1 and light gray
    ''' for any other value.
    ''' </summary>
    Private Sub Set_Text()


        If TH_Flag = False Then
            If LOC_Int_QtLS_Color_Black = 1 Then
                Panywlx.BackColor = Color.Black
            Else
                Panywlx.BackColor = Color.LightGray
            End If

        Else
            Panywlx.BackColor = Color.Pink
        End If

    End Sub


    ''' <summary>
    ''' The grid is hidden while its columns are rebuilt, and the Finally block shows it again even
    ''' if a step throws.
    ''' </summary>
    Private Sub Dgv_Init()
        Try

            DGV.Visible = False
            Dim n, m As Integer

            '开始赋值
            n = 0
            ' n counts up from 0, so the order of these blocks is the order of Dt's columns; an
            ' empty DGVCOL_Sort entry means the column has not been sorted yet.
            DGVCOL_name(n) = "序号"
            DGVCOL_Type(n) = GetType(Integer)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "bkid"
            DGVCOL_Type(n) = GetType(Int64)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "条形码"
            DGVCOL_Type(n) = GetType(String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "品名"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "单位"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "数量"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "单价"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "折扣"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "金额"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "码洋"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "活动名称"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "活动类型"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "当前仓库库存"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "书号"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "类别"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "库位"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "出版社"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "版次"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "著作"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "译者"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "开本"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""


            n = n + 1
            DGVCOL_name(n) = "装帧"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = True
            DGVCOL_Sort(n) = ""


            n = n + 1
            DGVCOL_name(n) = "读者对象"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""


            n = n + 1
            DGVCOL_name(n) = "页数"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "微商城分类"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "供应商"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "总库存数"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "库存下限"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "零售折扣"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "最低零售折扣"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "批发折扣1"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "批发折扣2"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "最低批发折扣"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "进货折扣"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "会员折扣"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "成本单价"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "最后进货价"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "提成点数"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "提成金额"
            DGVCOL_Type(n) = GetType(System.Decimal)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "套装书"
            DGVCOL_Type(n) = GetType(System.Boolean)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""


            n = n + 1
            DGVCOL_name(n) = "库存提醒"
            DGVCOL_Type(n) = GetType(System.Boolean)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""


            n = n + 1
            DGVCOL_name(n) = "期刊"
            DGVCOL_Type(n) = GetType(System.Boolean)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "积分商品"
            DGVCOL_Type(n) = GetType(System.Boolean)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "建档时间"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "最后变更时间"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "最后进货时间"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "商品简介"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            n = n + 1
            DGVCOL_name(n) = "图片路径"
            DGVCOL_Type(n) = GetType(System.String)
            DGVCOL_DispFlag(n) = False
            DGVCOL_Sort(n) = ""

            '删除多余的部分
            ReDim Preserve DGVCOL_name(n), DGVCOL_Type(n), DGVCOL_DispFlag(n)

            '创建dt
            Dt = New DataTable
            ' Each column is created with its declared type, so the Decimal columns such as 数量,
            ' 单价, 折扣 and 金额 take part in the arithmetic in Add_SL.
            For m = 0 To DGVCOL_name.GetUpperBound(0)
                Dt.Columns.Add(DGVCOL_name(m), DGVCOL_Type(m))
            Next
            '创建dgv函数
            Class_Dgv.T_Add_NO = True
            Class_Dgv.T_Dgv = DGV
            Class_Dgv.T_Dt = Dt
            Class_Dgv.T_RowHeadersVisible = True
            Class_Dgv.T_SQLreader = Nothing
            Class_Dgv.T_Sumcol_hjcols = New String() {}
            Class_Dgv.T_Sumcol_Text = ""
            ' The table name combines the form name and the grid name, for example frmqt.DGV.
            Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            ' The getters return the arrays themselves, so Class_Dgv reads the same names and
            ' visibility flags that were just filled in.
            Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
            Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
            Class_Dgv.OC_Dt_To_Dgv()
            DGV.ReadOnly = True
            ' Built-in sorting is turned off so that a header click goes only through
            ' DGV_ColumnHeaderMouseClick, which sorts Dt and renumbers the rows.
            For m = 0 To DGV.Columns.Count - 1
                DGV.Columns(m).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Runs after binding because it needs the grid's columns: the purchase and cost
            ' columns and the stock columns are passed to Set_DGV_YgQx.
            Check_Qx()
        Catch ex As Exception

        Finally
            DGV.Visible = True

        End Try

    End Sub

    ''' <summary>
    ''' Re-sorts by rebuilding Dt from its sorted view instead of sorting the grid, then rebinds the
    ''' grid and rewrites the sequence numbers.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        '通过dt重新排列dgv顺序
        Dim DtV As DataView = Dt.DefaultView '默认视图
        Dim strOrder As String   '(默认情况下,它可能包含"asc","desc"或空字符串
        ' The stored value is the direction for the next click. For example, an empty entry sorts
        ' ascending and stores desc; the next click sorts descending and stores asc.
        If DGVCOL_Sort(e.ColumnIndex) = "" Or DGVCOL_Sort(e.ColumnIndex) = "asc" Then
            strOrder = "asc"
            DGVCOL_Sort(e.ColumnIndex) = "desc"
        Else
            strOrder = "desc"
            DGVCOL_Sort(e.ColumnIndex) = "asc"
        End If
        DtV.Sort = DGV.Columns(e.ColumnIndex).Name + " " & strOrder
        ' ToTable returns a new, physically ordered table, so Dt is replaced and the grid must be
        ' rebound to it.
        Dt = DtV.ToTable
        DGV.DataSource = Dt

        ' Rows have moved, so the sequence-number column is rewritten to match the new order.
        Class_Dgv.OC_Dgv_XH_rewrite()
    End Sub
    Public ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            Return DGVCOL_name
        End Get

    End Property
    Public ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get

    End Property
    ''' <summary>
    ''' The employee-permission helper receives the grid together with the two groups of column
    ''' names, the purchase-cost group and the stock group.
    ''' </summary>
    Private Sub Check_Qx()
        Dim yjhd_col() As String = New String() {"进货折扣", "最后进货价", "成本单价"}
        Dim wgkc_col() As String = New String() {"当前仓库库存", "总库存数"}
        MyProg.Mdl_公共子程序.Set_DGV_YgQx(DGV, yjhd_col, wgkc_col)

    End Sub


    ''' <summary>
    ''' 判断退货行是否已经存在，有的话，将数量添加至该行数，然后相应改变码洋和金额，重新计算合计，此处不检查跳过数量  “不要累加”
    ''' </summary>
    ''' <returns>1 退货行已存在; 3 行不存在</returns>
    Private Function check_samp_sp(ByVal Add_Row_Field As _Ret_Input_Val) As Integer
        Dim r As Integer
        Dim bz As Integer = 0

        ' When merging of repeat entries is switched off (setting 0), every entry is reported as
        ' new and becomes its own row.
        If LOC_Int_QTLS_Input_SampSp_HB = 0 Then      '此处不检查跳过数量  “不要累加”

            Return 3
        End If


        '先检查dgv行是否存在
        For r = DGV.Rows.Count - 1 To 0 Step -1

            ' A row matches only if item id, unit price, discount and activity name are all equal,
            ' so the same item at a different price or under a different promotion still gets its
            ' own row. The scan runs from the bottom, so the lowest matching row receives the
            ' quantity.
            If DGV.Rows(r).Cells("bkid").Value = Add_Row_Field.Bkid AndAlso DGV.Rows(r).Cells("单价").Value = Add_Row_Field.Dj _
                   AndAlso DGV.Rows(r).Cells("折扣").Value = Add_Row_Field.Zk AndAlso DGV.Rows(r).Cells("活动名称").Value = Add_Row_Field.HDname Then

                bz = 1
            End If
            If bz <> 0 Then        '行已存在，增加数量，不插入行
                '此处不可以调用公共函数的修改数量，因为当原有数量为正，录入的数量为负时：DGV.Rows(Hjs_row).Cells("数量").Value    -Add_Row_Field.sl 为改变后的数量
                Add_SL(r, Add_Row_Field.sl)
                Return 1
            End If
        Next

        Return 3
    End Function


    ''' <summary>
    ''' Adds a signed quantity to row r and recomputes its derived amounts. For example, with 数量 2,
    ''' 单价 30 and 折扣 0.8, adding 1 gives 数量 3, 码洋 90 and 金额 72. A negative Add_SL lowers the
    ''' quantity.
    ''' </summary>
    Private Sub Add_SL(ByVal r As Integer, ByVal Add_SL As Decimal)
        '金额 = 数量*单价*折扣
        '码洋 = 数量*单价
        Dim old_je, old_my As Decimal
        Dim old_sl As Decimal
        ' The old quantity and amount are read before any cell changes, because JE_Row_Chg
        ' receives them together with the updated row.
        old_sl = CDec(DGV.Rows(r).Cells("数量").Value)
        old_my = CDec(DGV.Rows(r).Cells("码洋").Value)
        old_je = CDec(DGV.Rows(r).Cells("金额").Value)

        DGV.Rows(r).Cells("数量").Value = DGV.Rows(r).Cells("数量").Value + Add_SL
        DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("单价").Value
        DGV.Rows(r).Cells("金额").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("单价").Value * DGV.Rows(r).Cells("折扣").Value
        ' The commission amount follows the new amount, computed as 金额 times 提成点数.
        DGV.Rows(r).Cells("提成金额").Value = DGV.Rows(r).Cells("金额").Value * DGV.Rows(r).Cells("提成点数").Value
        JE_Row_Chg(3, DGV.Rows(r), old_sl, old_je)
    End Sub
    ''' <summary>
    ''' 检测录入的必选条件是否有未做的，
    ''' </summary>
    ''' <returns>真/假</returns>
    Private Function Check_Input_conditon() As Boolean


        ' Two checks: the warehouse box must not be empty, and its text must match an entry of the
        ' combo according to Check_CMB_samp_strval.
        If cmbck.Text = "" Then
            MessageBox.Show("请先选择仓库！")
            Return False
        End If
        If MyProg.Mdl_公共子程序.Check_CMB_samp_strval(cmbck, cmbck.Text) = False Then

            MessageBox.Show("当前仓库名称不正确，请重新选择！")
            Return False
        End If


        Return True
    End Function

    ''' <summary>
    ''' Serves both the quantity box and the barcode box. Selecting all the text on focus lets the
    ''' next scan or keystroke replace the old value.
    ''' </summary>
    Private Sub txtbhtm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsl.GotFocus, txtbhtm.GotFocus
        Dim txtbox_obj As TextBox
        txtbox_obj = sender
        txtbox_obj.SelectAll()
    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown

        Select Case e.KeyCode
            ' When no row is current, the key selects the first row if there is one, and otherwise
            ' sends focus back to the barcode box. On the last row, Down also returns to the
            ' barcode box, so entry can go on.
            Case Keys.Down
                If DGV.CurrentRow Is Nothing Then          'dgv初始化
                    If DGV.Rows.Count > 0 Then
                        DGV.Rows(0).Selected = True
                        DGV.Focus()
                    Else
                        txtbhtm.Focus()
                    End If
                    Exit Sub
                End If
                If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then         '是最后一行
                    txtbhtm.Focus()
                End If
        End Select

    End Sub
    Private Sub txtbhtm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbhtm.KeyDown
        Select Case e.KeyCode
            ' Enter runs a fuzzy lookup with bkid 0, meaning no item is known yet and the typed
            ' text must be searched.
            Case Keys.Enter
                '回车时，默认也是模糊查询
                Bhtm_Keydown("like", 0)
            Case Keys.Up
                If DGV.Rows.Count > 0 Then
                    DGV.Focus()
                End If
            ' Down moves to the quantity box, and Up moves into the grid only when it has rows.
            Case Keys.Down
                txtsl.Focus()
            Case Else
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Compare_mode is passed on to the item search. A nonzero bkid means the item is already
    ''' known, so its barcode is written into the box and the search is skipped.
    ''' </summary>
    Private Sub Bhtm_Keydown(ByVal Compare_mode As String, ByVal bkid As Int64)

        ' Only a nonempty, numeric, 18-character entry is tested as a payment code; if
        ' Pay_check_code rejects it, the entry is treated as an ordinary barcode.
        If txtbhtm.Text <> "" And IsNumeric(txtbhtm.Text) And txtbhtm.Text.Length = 18 Then

            '是否是支付码
            If MyProg.Mdl_公共子程序.Pay_check_code(txtbhtm.Text) = False Then
                GoTo Nomal
            End If
            ' In return mode, a payment code is refused and the box is cleared.
            If optth.Checked = True Then
                MessageBox.Show("退货业务不可以使用微信\支付宝!")
                txtbhtm.Text = ""
                txtbhtm.Focus()
                Exit Sub
            End If
            '-------------------------------------------------------

            Try


                ' CDec throws on a non-numeric total. The Catch below shows the error, and nothing is
                ' settled.
                If CDec(txthjje.Text) <= 0 Then
                    MessageBox.Show("收款金额要求大于0 !")
                    txtbhtm.Text = ""
                    txtbhtm.Focus()
                    Exit Sub
                End If

                ' The cash menu stays disabled while JYWC settles with the code. The Finally block
                ' re-enables it on every exit from the Try, including the early Exit Sub and any
                ' exception.
                MnuJs_Cash.Enabled = False
                JYWC(1, "", txtbhtm.Text)
                txtbhtm.Text = ""
                txtbhtm.Focus()
                Exit Sub
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                MnuJs_Cash.Enabled = True
            End Try
            Exit Sub

        End If


Nomal:

        If bkid <> 0 Then
            txtbhtm.Text = SP.Sp_Read_Txm(bkid)
        End If

        ' ReDim without Preserve leaves one cleared input slot that the loop below reuses for each
        ' item.
        ReDim Ret_Input_Val(0)
        '检查是否是活动的条码
        If txtbhtm.Text = "" Then

            ' An empty Enter follows the setting: 不变 keeps focus in the box, 结算按钮 moves focus to
            ' the settle button only if it is visible and enabled, and any other value starts
            ' settlement directly.
            Select Case Loc_Str_QTLS_Bhtm_Enter_Proc
                Case "不变"
                    txtbhtm.Focus()
                Case "结算按钮"
                    If BtnJs_Cash.Visible = True And BtnJs_Cash.Enabled = True Then
                        BtnJs_Cash.Focus()
                    End If
                Case Else
                    Call BtnJs_cash_Click(Me, Nothing)
            End Select
            Exit Sub
        End If

        If cmbck.Text = "" Then

            MessageBox.Show("您还没有设置默认的零售仓库，请先选择仓库 或是 在菜单:【基本数据维护】-【管理门店信息及所属的仓库和机器】设置默认仓库")
            If cmbck.Visible = True And cmbck.Enabled = True Then

                cmbck.Focus()
            End If
            Exit Sub
        End If
        ' When Check_HD returns True, the whole item block is skipped and only the input reset at
        ' the end runs.
        If MyHD.Mdl_零售活动.Check_HD(Me, txtbhtm.Text) = False Then

            ' The quantity box must hold a number even when the prompt mode below asks for the
            ' quantity separately.
            If IsNumeric(txtsl.Text) = False Then
                MessageBox.Show("请先录入数量！")
                txtsl.Focus()
                Exit Sub
            End If

            Dim sl As Decimal = 0
            ' In prompt mode, the dialog repeats until it gets numeric text, and that value
            ' replaces the quantity box for this entry.
            If LOC_Int_QTLS_skip_num = 1 Then

                Dim t As String

                Do
                    t = ""
                    t = InputBox("请录入数量:", "录入数量", "1")
                    If IsNumeric(t) = True Then
                        Exit Do
                    Else
                        MessageBox.Show("数量录入有误，请重新录入！")
                    End If

                Loop

                sl = CDec(t)
            Else
                sl = CDec(txtsl.Text)
            End If

            ' Quantities above the global limit are rejected before any lookup. Negative
            ' quantities go on only if the employee holds the 零售退货 permission.
            If sl > MyVal.Mdl_全局常量.OC_Max_Val Then      '超上限
                MessageBox.Show("您录入的数量过大！")
                Exit Sub
            End If


            If sl < 0 Then     '权限检查

                If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("零售退货", False, "") = False Then

                    MessageBox.Show("您没有退货的权限，不能用负数量进行销售!")
                    Exit Sub
                End If
            End If

            Dim bks() As Int64
            If bkid = 0 Then
                ' The search allows several items to be chosen. Its stock direction is 增加 in
                ' return mode and 减少 in sale mode, and it can hide zero-stock items according to
                ' the setting.
                bks = Select_Simp_sp("多选", txtbhtm.Text, cmbck.Text, CStr(IIf(optth.Checked = True, "增加", "减少")), LOC_Int_QTLS_nodisp_zerokc <> 0, Compare_mode)
            Else
                bks = {bkid}
            End If

            ' A failed search plays a sound and shows the prompt dialog. In sale mode with
            ' zero-stock hiding on, a message box is shown as well, and it names the active
            ' setting when that setting is 1.
            If IsNothing(bks) Then         '无结果


                MyProg.Mdl_公共子程序.PlaySound_Fn(3, False, "")
                Dim frmprompt As New frmprompt_nosp
                If (optth.Checked = True Or LOC_Int_QTLS_nodisp_zerokc = 0) Then
                    frmprompt.lbtext.Text = "查不到该商品，请检查编码输入是否有误!"
                Else
                    MessageBox.Show("查不到该商品，请检查编码输入是否有误 " & IIf(LOC_Int_QTLS_nodisp_zerokc = 1, vbCrLf & vbCrLf & "当前设置:零库存商品不显示!", ""))
                    frmprompt.lbtext.Text = "查不到该商品，请检查编码输入是否有误 " & IIf(LOC_Int_QTLS_nodisp_zerokc = 1, vbCrLf & vbCrLf & "当前设置:零库存商品不显示!", "")
                End If
                frmprompt.ShowDialog()
                txtbhtm.Focus()


                Exit Sub
            End If


            Dim bk As Int64 = bks(0)


            ' A zero first id means nothing was picked in the selector, so nothing is added.
            If bk = 0 Then          '未选中999999名称
                txtbhtm.Focus()
                Exit Sub
            End If




            ' Each chosen item is added separately. In sale mode, the purchase limit is checked
            ' against the new quantity plus what the grid already holds for that item; for
            ' example, 2 already in the grid plus 1 entered is checked as 3.
            For i As Integer = 0 To bks.GetUpperBound(0)


                If optxs.Checked = True Then

                    If SP.SP_Check_xgsl(bks(i), sl + Get_Sp_Dgv_hjSL(bks(i))) = False Then      '检查、处理限购数量

                        MessageBox.Show("此商品是限购的，您销售的数量超出了限购数，不可以销售！")
                        txtbhtm.Focus()
                        Exit Sub
                    End If
                End If
                ' The single slot is overwritten for each item. The slot's Dj and Zk fields are
                ' passed so that price and discount for this item and quantity are filled in
                ' before 批量增加行 adds the row.
                Ret_Input_Val(0).Bkid = bks(i)
                Ret_Input_Val(0).sl = sl
                Get_Ls_DjANDZk(Ret_Input_Val(0).Bkid, Ret_Input_Val(0).sl, Ret_Input_Val(0).Dj, Ret_Input_Val(0).Zk)

                Call 批量增加行(False, True)

            Next
        End If


        ' Resets input for the next scan. A checked default-quantity box keeps the last quantity,
        ' otherwise it goes back to 1.
        txtbhtm.Text = ""


        If chkdefault_sl.Checked = False Then
            txtsl.Text = "1"
        End If
        txtbhtm.Focus()

    End Sub

End Class
