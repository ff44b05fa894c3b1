' Lets a user choose which bookinfo products are listed online, and edit a group of shared
' Hy_wxxcx_* settings. When the form is shown, load_data copies those settings into the radio
' buttons and warehouse combo, builds the grid layout with Dgv_init, and, unless "all products"
' mode is stored, fills Dt with products flagged 线上商品 in 线上顺序 order. Products are added from a
' selection dialog, text or Excel files, or business documents; each path feeds bkids to 批量增加行,
' which calls Add_row once per bkid and skips bkids already in the grid. save writes the grid
' order back to bookinfo and stores the settings inside one CNmain transaction. Dt is shared by
' Dgv_init, Add_row, load_data and Clear_DGV, so Dgv_init must run before any row is added because
' the columns are created there.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyInData
Imports WindowsApplication1.HY_wxxcx
Imports WindowsApplication1.MyYgxx

Public Class frmset_hyxcx_onlinesp

    ''' <summary>
    ''' Parallel arrays indexed by column position. They are sized 101 up front, and Dgv_init trims
    ''' the name, type and display-flag arrays to the number of columns it actually fills.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String
    ''' <summary>
    ''' Holds the grid configuration set in Dgv_init; btndel later uses it to renumber 序号 after rows
    ''' are removed.
    ''' </summary>
    Dim Class_Dgv As New Class_SQLRD_DT_DGV

    Dim SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' The table bound to DGV. Dgv_init replaces it, Clear_DGV re-points it at the bound table, and
    ''' Add_row and load_data append rows to it.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Sp As New Class_SP

    Dim Item_Type As String = "商品"

    ''' <summary>
    ''' DoEvents handles pending window messages so the form can paint before load_data's database
    ''' work blocks the UI thread.
    ''' </summary>
    Private Sub me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        load_data()
    End Sub

    ''' <summary>
    ''' Returns the array reference itself, so Class_Dgv receives the same trimmed arrays that
    ''' Dgv_init filled.
    ''' </summary>
    ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            Return DGVCOL_name
        End Get
    End Property
    ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property

    ''' <summary>
    ''' Defines 19 columns (i ends at 18), creates a fresh Dt with those names and types, hands
    ''' everything to Class_Dgv to bind DGV, then applies permission rules and edit-column
    ''' colouring. Because Dt is replaced here, any rows already in it are discarded.
    ''' </summary>
    Private Sub Dgv_init()

        Dim i As Integer = 0

        DGVCOL_name(i) = "序号"
        DGVCOL_Type(i) = GetType(Integer)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        ' Hidden (DispFlag False), but Add_row, check_samp_sp and save all read bkid from the grid
        ' cells, so the column must stay in the layout.
        DGVCOL_name(i) = "bkid"
        DGVCOL_Type(i) = GetType(Int64)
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
        DGVCOL_name(i) = "零售折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        ' Not read from bookinfo; Add_row and load_data compute it as 单价 × 零售折扣.
        DGVCOL_name(i) = "零售折后价"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "会员折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "书号"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "类别"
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
        ' Filled from the bookinfo column 其它属性1.
        DGVCOL_name(i) = "微商城分类"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        ' Filled from bookinfo 数量. Check_Qx passes this name to Set_DGV_YgQx, so any rename must
        ' be made in both places.
        DGVCOL_name(i) = "总库存数"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""


        ' Trims each array to i + 1 elements. With i = 18, indices 0..18 remain, so GetUpperBound
        ' gives 18 and the loop below adds exactly 19 columns. Without the trim, the bound would
        ' be 100 and Columns.Add would receive empty slots.
        ReDim Preserve DGVCOL_name(i)
        ReDim Preserve DGVCOL_Type(i)
        ReDim Preserve DGVCOL_DispFlag(i)

        ' A new table on every call, which is why load_data calls Dgv_init before filling rows
        ' rather than after.
        Dt = New DataTable
        Dim J As Integer = 0
        For J = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(J), DGVCOL_Type(J))
        Next J

        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""
        ' Uses the same "form.grid" string that Get_Tab_Dgv_Name returns for printing.
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Me.Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Me.Get_DGVCOL_DispFlag

        ' Pushes the configuration to DGV. Check_Qx and the colouring run after this so they act
        ' on the grid as laid out.
        Class_Dgv.OC_Dt_To_Dgv()

        ' The grid is never edited in place; rows change only through the add, delete, clear and
        ' move buttons.
        DGV.ReadOnly = True
        Call Check_Qx()

        Dim Class_Ywdj As New Class_Ywdj_Table
        Class_Ywdj.Dgv_Set_Allow_Edit_Col_BackColor(DGV)

    End Sub

    ''' <summary>
    ''' Follows the same steps as Dgv_init but with a 42-column layout (i ends at 41). It adds
    ''' stock, location, supplier, wholesale and cost discounts, flag columns and date columns,
    ''' including 当前仓库库存, 进货折扣, 最后进货价 and 成本单价, which Check_Qx also names.
    ''' </summary>
    Private Sub old_20200408_Dgv_init()

        Dim i As Integer = 0

        DGVCOL_name(i) = "序号"
        DGVCOL_Type(i) = GetType(Integer)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i += 1
        DGVCOL_name(i) = "bkid"
        DGVCOL_Type(i) = GetType(Int64)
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
        DGVCOL_name(i) = "当前仓库库存"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "书号"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "类别"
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
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "页数"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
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
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "库存下限"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "零售折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "零售折后价"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "最低零售折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "批发折扣1"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "批发折扣2"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "最低批发折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "进货折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "会员折扣"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "最后进货价"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "成本单价"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "提成点数"
        DGVCOL_Type(i) = GetType(Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "套装书"
        ' The four columns from here down are typed Boolean, not Decimal or String.
        DGVCOL_Type(i) = GetType(Boolean)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "库存提醒"
        DGVCOL_Type(i) = GetType(Boolean)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "期刊"
        DGVCOL_Type(i) = GetType(Boolean)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "积分商品"
        DGVCOL_Type(i) = GetType(Boolean)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "建档时间"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "最后变更时间"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "最后进货时间"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "商品简介"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i += 1
        DGVCOL_name(i) = "图片路径"
        DGVCOL_Type(i) = GetType(String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        ' Trims to 42 elements, indices 0..41.
        ReDim Preserve DGVCOL_name(i)
        ReDim Preserve DGVCOL_Type(i)
        ReDim Preserve DGVCOL_DispFlag(i)

        Dt = New DataTable
        Dim J As Integer = 0
        For J = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(J), DGVCOL_Type(J))
        Next J

        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Me.Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Me.Get_DGVCOL_DispFlag

        Class_Dgv.OC_Dt_To_Dgv()

        DGV.ReadOnly = True
        Call Check_Qx()

        Dim Class_Ywdj As New Class_Ywdj_Table
        Class_Ywdj.Dgv_Set_Allow_Edit_Col_BackColor(DGV)

    End Sub

    ''' <summary>
    ''' Called after the layout is applied and again after frmDgvMenu closes, so the rules are
    ''' reapplied whenever the user changes column settings. The name lists include columns that
    ''' exist only in the 42-column layout.
    ''' </summary>
    Private Sub Check_Qx()
        ' 员工的权限设置
        Dim DGVCOL_Yg_Qx_Set_Name() As String = {"进货折扣", "最后进货价", "成本单价"}
        Dim DGVCOL_Yg_Qx_Set_Name2() As String = {"当前仓库库存", "总库存数"}
        Call Set_DGV_YgQx(DGV, DGVCOL_Yg_Qx_Set_Name, DGVCOL_Yg_Qx_Set_Name2)
    End Sub

    ''' <summary>
    ''' Appends one product row to Dt and returns True. It returns False for bkid 0, for a bkid with
    ''' no bookinfo row, or for a bkid already in the grid. The row's columns are mapped one by one
    ''' from a single-row query through the OC_DbFiledVal_Ret_* converters.
    ''' </summary>
    Public Function Add_row(ByVal Bkid As Int64) As Boolean


        If Bkid = 0 Then Return False


        With Me
            .Cursor = Cursors.WaitCursor

            Dim Class_SP As New Class_SP
            Dim Rd As System.Data.OleDb.OleDbDataReader = Nothing

            ' Bkid is Int64 and is joined with ToString, so only a numeric literal reaches the SQL
            ' text.
            Dim SqlStr As String = "select bkid,条形码,品名,单位,单价,零售折扣,会员折扣,书号,类别,出版社,版次,著作,译者,开本,装帧,其它属性1,数量 from bookinfo where bkid = " & Bkid.ToString

            Try

                Call CNmain.RunSql(SqlStr, Rd)

                ' An empty result closes the reader and restores the cursor here; Finally then
                ' runs as well, and both steps check for Nothing first.
                If Rd.HasRows = False Then
                    If Not IsNothing(Rd) Then
                        Rd.Close()
                    End If
                    .Cursor = Cursors.Default
                    Return False
                End If

                ' The duplicate check runs after the query but before Read. This early Return
                ' still passes through Finally, which resets the cursor and closes Rd.
                If check_samp_sp(Bkid) <> 0 Then
                    Return False
                End If

                Rd.Read()

                Dim NR As System.Data.DataRow
                NR = Dt.NewRow

                ' Number shown at the time the row is added; for example, the third row gets 3.
                ' After deletions, btndel renumbers the rows through OC_Dgv_XH_rewrite.
                NR("序号") = Dt.Rows.Count + 1
                ' A string is assigned to the Int64 column; the DataRow converts it when the value
                ' is set.
                NR("bkid") = OC_DbFiledVal_Ret_StrVal(Rd("bkid"))
                NR("条形码") = OC_DbFiledVal_Ret_StrVal(Rd("条形码"))
                NR("品名") = OC_DbFiledVal_Ret_StrVal(Rd("品名"))
                NR("单位") = OC_DbFiledVal_Ret_StrVal(Rd("单位"))
                NR("单价") = OC_DbFiledVal_Ret_DecimalVal(Rd("单价"))
                NR("零售折扣") = OC_DbFiledVal_Ret_DecimalVal(Rd("零售折扣"))
                ' Product of the two stored values with no scaling; for example, 单价 40 and 零售折扣
                ' 0.8 give 32.
                NR("零售折后价") = NR("单价") * NR("零售折扣")

                NR("会员折扣") = OC_DbFiledVal_Ret_DecimalVal(Rd("会员折扣"))
                NR("书号") = OC_DbFiledVal_Ret_StrVal(Rd("书号"))
                NR("类别") = OC_DbFiledVal_Ret_StrVal(Rd("类别"))

                NR("出版社") = OC_DbFiledVal_Ret_StrVal(Rd("出版社"))
                NR("版次") = OC_DbFiledVal_Ret_StrVal(Rd("版次"))
                NR("著作") = OC_DbFiledVal_Ret_StrVal(Rd("著作"))
                NR("译者") = OC_DbFiledVal_Ret_StrVal(Rd("译者"))
                NR("开本") = OC_DbFiledVal_Ret_StrVal(Rd("开本"))
                NR("装帧") = OC_DbFiledVal_Ret_StrVal(Rd("装帧"))
                ' The grid column 微商城分类 takes its value from bookinfo 其它属性1.
                NR("微商城分类") = OC_DbFiledVal_Ret_StrVal(Rd("其它属性1"))
                NR("总库存数") = OC_DbFiledVal_Ret_DecimalVal(Rd("数量"))


                Dt.Rows.Add(NR)

                ' Rebinding on every add keeps DGV showing Dt even if Dt was replaced since the
                ' last bind.
                .DGV.DataSource = Dt

                Return True

            Catch ex As Exception
                ' Any exception, including one from a failed conversion, shows a message and
                ' returns False. Finally still restores the cursor and closes the reader.
                MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return False
            Finally
                .Cursor = Cursors.Default
                If Not IsNothing(Rd) Then
                    Rd.Close()
                End If
            End Try

        End With

    End Function


    ''' <summary>
    ''' A variant of Add_row that builds its query with filed_SP_Get_SQLSTR and fills the row
    ''' through filed_SP_DR_ADD, using warehouse Hy_wxxcx_ckname. It checks for duplicates only when
    ''' check_samp_flag is True, then computes 零售折后价 in the same way as Add_row.
    ''' </summary>
    Public Function old_20200408_Add_row(ByVal Bkid As Int64, ByVal check_samp_flag As Boolean) As Boolean

        If Bkid = 0 Then Return False


        With Me
            .Cursor = Cursors.WaitCursor

            Dim Class_SP As New Class_SP
            Dim Rd As System.Data.OleDb.OleDbDataReader = Nothing

            Try

                Call CNmain.RunSql(filed_SP_Get_SQLSTR(Bkid, "", ""), Rd)

                If Rd.HasRows = False Then
                    If Not IsNothing(Rd) Then
                        Rd.Close()
                    End If
                    .Cursor = Cursors.Default
                    Return False
                End If

                If check_samp_flag = True Then
                    If check_samp_sp(Bkid) <> 0 Then
                        Return False
                    End If
                End If


                Rd.Read()

                Dim NR As System.Data.DataRow
                NR = Dt.NewRow
                Call filed_SP_DR_ADD(NR, Rd, Dt.Rows.Count + 1, Hy_wxxcx.Hy_wxxcx_ckname, False, False)
                NR("零售折后价") = NR("单价") * NR("零售折扣")

                Dt.Rows.Add(NR)

                .DGV.DataSource = Dt

                Return True

            Catch ex As Exception
                MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return False
            Finally
                .Cursor = Cursors.Default
                If Not IsNothing(Rd) Then
                    Rd.Close()
                End If
            End Try

        End With

    End Function


    ''' <summary>
    ''' Scans the grid from the last row to the first and returns 4 at the first row whose hidden
    ''' bkid equals Bkid, or 0 if there is no match. Callers treat any nonzero value as a duplicate.
    ''' The cost grows with the number of rows, so adding n rows in a batch scans roughly n²/2
    ''' cells.
    ''' </summary>
    Private Function check_samp_sp(ByVal Bkid As Int64) As Integer

        For Rv As Integer = DGV.Rows.Count - 1 To 0 Step -1
            ' Compares an Object cell value with an Int64 through late binding.
            If DGV.Rows(Rv).Cells("bkid").Value = Bkid Then
                Return 4
            End If
        Next Rv

        Return 0
    End Function

    ''' <summary>
    ''' Opens the column-settings menu at the cursor. After it closes, Check_Qx runs again so a user
    ''' cannot re-show columns that the permission rules hide.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click

        Dim Fm As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        If Fm Is Nothing OrElse Fm.IsDisposed Then
            Exit Sub
        End If

        Fm.Left = MousePosition.X
        Fm.Top = MousePosition.Y
        Fm.ShowDialog()
        Fm.Dispose()
        Call Check_Qx()

    End Sub

    ''' <summary>
    ''' Removes every selected row after a Yes/No confirmation, then renumbers 序号. The completion
    ''' message appears even when no row was selected.
    ''' </summary>
    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        If MsgBox("您确认要去除这些选中的商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Walks backwards so RemoveAt does not shift rows not yet visited. Walking forward and
        ' removing row 1 would move old row 3 to index 2, where the loop would skip it.
        For Rv As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(Rv).Selected = True Then
                DGV.Rows.RemoveAt(Rv)
            End If
        Next Rv

        Call Class_Dgv.OC_Dgv_XH_rewrite()

        MsgBox("操作完成！", MsgBoxStyle.Information)

    End Sub

    Private Sub btnsp_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsp_select.Click
        Select_sp()
    End Sub
    ''' <summary>
    ''' Opens frmDoc_Find in multi-select mode. If the dialog returns OK and the first entry of
    ''' Select_SP_2 is nonzero, the whole array is passed to 批量增加行. The dialog is disposed on every
    ''' path.
    ''' </summary>
    Private Sub Select_sp()
        Dim Fm As New frmDoc_Find()

        If Fm Is Nothing OrElse Fm.IsDisposed Then
            Exit Sub
        End If

        Fm.Set_Window_Work_State("多选")
        Fm.WindowState = FormWindowState.Normal
        If Fm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' A first element of 0 is treated as "nothing chosen".
            If Fm.Select_SP_2(0) = 0 Then
                Fm.Dispose()
                Exit Sub
            End If
            Call 批量增加行(Fm.Select_SP_2, Nothing)
        End If

        Fm.Dispose()

    End Sub

    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click
        Call Clear_DGV()
    End Sub
    ''' <summary>
    ''' The new DataTable is immediately replaced by DGV.DataSource, so Dt points at the bound
    ''' table. Clear removes the rows but keeps the columns, which lets later Add_row calls still
    ''' find every named column.
    ''' </summary>
    Private Sub Clear_DGV()

        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Calls Add_row once per bkid in array order. Zero, missing and duplicate bkids are skipped
    ''' without a message; an exception shows a message for that row and the loop carries on.
    ''' </summary>
    Public Sub 批量增加行(ByVal Ret_Bkid() As Int64, ByVal Ret_SL() As Int64)

        For Rv As Integer = 0 To Ret_Bkid.GetUpperBound(0)
            Call Add_row(Ret_Bkid(Rv))
        Next Rv

    End Sub


    Private Sub 从txt文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从txt文件导入ToolStripMenuItem.Click
        Call Read_txt_In("条形码")
    End Sub
    ''' <summary>
    ''' When InData_From_Txtfile returns True, the bkids in IN_bkid are added through 批量增加行. An
    ''' empty ReadFileName is passed through as given.
    ''' </summary>
    Public Sub Read_txt_In(ByVal DjType As String, Optional ByVal ReadFileName As String = "")
        If InData_From_Txtfile(DjType, ReadFileName) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从Excel文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从Excel文件导入ToolStripMenuItem.Click
        ' Same pattern as the text import, keyed on 条形码.
        If InData_From_Xlsfile("条形码") = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Each document import below follows the same pattern and differs only in the YwDj_Type value
    ''' passed.
    ''' </summary>
    Private Sub 从进货单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从进货单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Jh_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从批发单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从批发单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Pf_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从盘点单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从盘点单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Pd_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从转仓单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从转仓单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Zc_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从报损单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从报损单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Bs_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从报溢单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从报溢单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.By_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从调拨单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从调拨单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Db_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub



    ''' <summary>
    ''' Returns False with a message when the grid has no rows, and True otherwise.
    ''' </summary>
    Private Function Check_DGV() As Boolean
        If DGV.Rows Is Nothing Then
            MessageBox.Show("请先在表格中添加商品!")
            Return False
        End If
        If DGV.Rows.Count = 0 Then
            MessageBox.Show("请先在表格中添加商品!")
            Return False
        End If
        Return True
    End Function

    Private Sub btnsp_in_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsp_in.Click

        ' Shows the import menu (file and document sources) at the cursor.
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)

    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name
    End Function

    Private Sub BtnPrn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrn.Click

        ' Opens the print/export dialog for the grid. Its export button is enabled only when
        ' OC_Check_Ygqx grants "导出商品".
        Dim Fm As New frmprndgv(DGV, Me.Get_Tab_Dgv_Name(), "线上商品", "")

        If Fm Is Nothing OrElse Fm.IsDisposed Then
            Exit Sub
        End If

        '增加导出权限
        Fm.btnoutxls.Enabled = mdl_相关函数_员工.OC_Check_Ygqx("导出商品", False, "")

        Fm.ShowDialog()
        Fm.Dispose()

    End Sub

    Private Sub Btnsave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btnsave.Click
        If save() = True Then
            MessageBox.Show("保存完成!")
        End If
    End Sub
    ''' <summary>
    ''' Checks that the mini-shop feature is allowed and that cmbck holds one of its own items, then
    ''' saves inside a CNmain transaction. On success it commits, closes the progress prompt and
    ''' logs the change. On failure it rolls back and restores all seven Hy_wxxcx_* values from the
    ''' snapshots.
    ''' </summary>
    Private Function save() As Boolean
        Dim str As String = ""

        If check_wsc_allow_use() = False Then Return False

        If Check_CMB_samp_strval(cmbck, cmbck.Text) = False Then
            MessageBox.Show("请先选择一个仓库!")
            Return False
        End If

        Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
        ' Snapshots keep the in-memory settings in line with the database after a rollback;
        ' without them, the globals would keep values that were never stored.
        Dim old_online_all = Hy_wxxcx_online_all
        Dim old_ckname = Hy_wxxcx_ckname
        Dim old_kcsl_check = Hy_wxxcx_kcsl_check
        Dim old_disp_kcbz_get_kcsl = Hy_wxxcx_disp_kcbz_get_kcsl
        Dim old_disp_kcbz_sp = Hy_wxxcx_disp_kcbz_sp
        Dim old_disp_kcsl_flag = Hy_wxxcx_disp_kcsl_flag
        Dim old_disp_lbname = Hy_wxxcx_disp_lbname
        CNmain.BeginTransaction()

        Try

            ' In all-products mode, only the flag changes, and the 线上商品 and 线上顺序 columns in
            ' bookinfo are left as they were.
            If optall.Checked = True Then
                Hy_wxxcx_online_all = 1
            Else
                Hy_wxxcx_online_all = 0

                ' Clears the flag on every product first, so products removed from the grid drop
                ' off the online list. Each grid row is then flagged again.
                str = "update bookinfo set 线上商品 = false,线上顺序=0"
                CNmain.RunSql(str)

                For Each Dr As DataGridViewRow In DGV.Rows
                    Dim Bkid As Int64 = OC_DbFiledVal_Ret_LongVal(Dr.Cells("bkid").Value)

                    ' 线上顺序 is the zero-based grid index; for example, the third row stores 2.
                    ' load_data orders by this column, so moving rows up or down changes the saved
                    ' order.
                    str = "update bookinfo set 线上商品 = true , 线上顺序=" & Dr.Index & " where bkid=" & Bkid
                    CNmain.RunSql(str)

                Next

            End If

            Hy_wxxcx_ckname = cmbck.Text

            ' Each setting is assigned only when one of its radio buttons is checked; if none is
            ' checked, the previous value is kept.
            If optkcsl_check_yes.Checked = True Then
                Hy_wxxcx_kcsl_check = 1
            End If
            If optkcsl_check_no.Checked = True Then
                Hy_wxxcx_kcsl_check = 0
            End If

            If optdisp_kcbz_get_kcsl_all.Checked = True Then
                Hy_wxxcx_disp_kcbz_get_kcsl = 0
            End If
            If optdisp_kcbz_get_kcsl_ck.Checked = True Then
                Hy_wxxcx_disp_kcbz_get_kcsl = 1
            End If

            ' Four buttons map to 1, 0, -1 and -2. load_data maps back with the same values and
            ' shows optkcbz_disp_all for any other value.
            If optkcbz_disp_all.Checked = True Then
                Hy_wxxcx_disp_kcbz_sp = 1
            End If
            If optkcbz_no_disp_lkc.Checked = True Then
                Hy_wxxcx_disp_kcbz_sp = 0
            End If
            If optkcbz_no_disp_fkclkc.Checked = True Then
                Hy_wxxcx_disp_kcbz_sp = -1
            End If
            If optkcbz_no_disp_fkc.Checked = True Then
                Hy_wxxcx_disp_kcbz_sp = -2
            End If

            If optkcsl_disp_yes.Checked = True Then
                Hy_wxxcx_disp_kcsl_flag = 1
            End If
            If optkcsl_disp_no.Checked = True Then
                Hy_wxxcx_disp_kcsl_flag = 0
            End If

            If optdisp_lbname_splb.Checked = True Then
                Hy_wxxcx_disp_lbname = 1
            End If
            If optdisp_lbname_wsclb.Checked = True Then
                Hy_wxxcx_disp_lbname = 0
            End If

            ' All seven settings are written before Commit, as text forms of the current in-memory
            ' values.
            write_sysinfo_simp_para("微信小程序_会员_线上销售商品", Hy_wxxcx_online_all.ToString)
            write_sysinfo_simp_para("微信小程序_会员_仓库", Hy_wxxcx_ckname.ToString)
            write_sysinfo_simp_para("微信小程序_会员_库存检查", Hy_wxxcx_kcsl_check.ToString)
            write_sysinfo_simp_para("微信小程序_会员_库存不足判断取库存数", Hy_wxxcx_disp_kcbz_get_kcsl.ToString)
            write_sysinfo_simp_para("微信小程序_会员_库存不足的处理", Hy_wxxcx_disp_kcbz_sp.ToString)
            write_sysinfo_simp_para("微信小程序_会员_库存是否显示", Hy_wxxcx_disp_kcsl_flag.ToString)
            write_sysinfo_simp_para("微信小程序_会员_类别取值", Hy_wxxcx_disp_lbname.ToString)

            CNmain.Commit()
            Call Prompt_Proc_Close()

            ' Runs after Commit and records the change with the current employee number.
            Call Sysrec_Add(Now(), OC_Curr_Gh, "更改-微商城_线上商品")

            Return True
        Catch ex As Exception
            CNmain.Rollback()
            Hy_wxxcx_online_all = old_online_all
            Hy_wxxcx_ckname = old_ckname
            Hy_wxxcx_kcsl_check = old_kcsl_check
            Hy_wxxcx_disp_kcbz_get_kcsl = old_disp_kcbz_get_kcsl
            Hy_wxxcx_disp_kcbz_sp = old_disp_kcbz_sp
            Hy_wxxcx_disp_kcsl_flag = old_disp_kcsl_flag
            Hy_wxxcx_disp_lbname = old_disp_lbname
            Call Prompt_Proc_Close()
            MsgBox("保存-微商城_线上商品失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Copies the settings into the controls, rebuilds the layout, then loads the flagged products
    ''' when all-products mode is off. It returns False and shows a message on any exception, and
    ''' closes the reader on every path.
    ''' </summary>
    Private Function load_data()
        Dim Str As String = ""
        Dim Rd As System.Data.OleDb.OleDbDataReader = Nothing

        Try
            ' Fills the warehouse list before Text is set, so the saved name can match an existing
            ' item.
            Call Fill_Ck(cmbck, "", False, True, False)
            cmbck.Text = Hy_wxxcx_ckname

            If Hy_wxxcx_kcsl_check = 1 Then
                optkcsl_check_yes.Checked = True
            Else
                optkcsl_check_no.Checked = True
            End If
            If Hy_wxxcx_disp_kcsl_flag = 1 Then
                optkcsl_disp_yes.Checked = True
            Else
                optkcsl_disp_no.Checked = True
            End If

            ' The reverse of save's mapping; any value outside -2, -1 and 0 selects
            ' optkcbz_disp_all.
            Select Case Hy_wxxcx_disp_kcbz_sp
                Case -1
                    optkcbz_no_disp_fkclkc.Checked = True
                Case 0
                    optkcbz_no_disp_lkc.Checked = True
                Case -2
                    optkcbz_no_disp_fkc.Checked = True
                Case Else
                    optkcbz_disp_all.Checked = True
            End Select


            Dim i As Integer = Hy_wxxcx_disp_kcbz_get_kcsl
            If i = 1 Then
                optdisp_kcbz_get_kcsl_ck.Checked = True
            Else
                optdisp_kcbz_get_kcsl_all.Checked = True
            End If

            Dim j As Integer = Hy_wxxcx_disp_lbname
            If j = 1 Then
                optdisp_lbname_splb.Checked = True
            Else
                optdisp_lbname_wsclb.Checked = True
            End If


            ' All-products is the default. optset is chosen only when flagged rows exist, so set
            ' mode with no flagged products shows as optall with an empty grid; saving in that
            ' state stores online_all = 1.
            optall.Checked = True

            ' Must run before rows are added, because it creates the columns that the loop below
            ' fills by name.
            Dgv_init()

            If Hy_wxxcx_online_all = 1 Then
                optall.Checked = True
            Else
                ' Same column list as Add_row. The order by 线上顺序 restores the grid order that save
                ' stored.
                Str = "select bkid,条形码,品名,单位,单价,零售折扣,会员折扣,书号,类别,出版社,版次,著作,译者,开本,装帧,其它属性1,数量 from  bookinfo  where 线上商品 =true order by 线上顺序 "

                If Not IsNothing(Rd) Then Rd.Close()

                Call CNmain.RunSql(Str, Rd)

                If Rd.HasRows = True Then
                    optset.Checked = True
                End If

                While Rd.Read()

                    Dim NR As System.Data.DataRow
                    NR = Dt.NewRow

                    ' Numbered 1, 2, 3, … in the order the rows are read.
                    NR("序号") = Dt.Rows.Count + 1
                    NR("bkid") = OC_DbFiledVal_Ret_StrVal(Rd("bkid"))
                    NR("条形码") = OC_DbFiledVal_Ret_StrVal(Rd("条形码"))
                    NR("品名") = OC_DbFiledVal_Ret_StrVal(Rd("品名"))
                    NR("单位") = OC_DbFiledVal_Ret_StrVal(Rd("单位"))
                    NR("单价") = OC_DbFiledVal_Ret_DecimalVal(Rd("单价"))
                    NR("零售折扣") = OC_DbFiledVal_Ret_DecimalVal(Rd("零售折扣"))
                    NR("零售折后价") = NR("单价") * NR("零售折扣")

                    NR("会员折扣") = OC_DbFiledVal_Ret_DecimalVal(Rd("会员折扣"))
                    NR("书号") = OC_DbFiledVal_Ret_StrVal(Rd("书号"))
                    NR("类别") = OC_DbFiledVal_Ret_StrVal(Rd("类别"))

                    NR("出版社") = OC_DbFiledVal_Ret_StrVal(Rd("出版社"))
                    NR("版次") = OC_DbFiledVal_Ret_StrVal(Rd("版次"))
                    NR("著作") = OC_DbFiledVal_Ret_StrVal(Rd("著作"))
                    NR("译者") = OC_DbFiledVal_Ret_StrVal(Rd("译者"))
                    NR("开本") = OC_DbFiledVal_Ret_StrVal(Rd("开本"))
                    NR("装帧") = OC_DbFiledVal_Ret_StrVal(Rd("装帧"))
                    NR("微商城分类") = OC_DbFiledVal_Ret_StrVal(Rd("其它属性1"))
                    NR("总库存数") = OC_DbFiledVal_Ret_DecimalVal(Rd("数量"))

                    Dt.Rows.Add(NR)

                End While

                ' Bound once, after every row is in Dt.
                DGV.DataSource = Dt

            End If

            Return True

        Catch ex As Exception
            MessageBox.Show("装入商品清单失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try

    End Function

    ''' <summary>
    ''' Loads the product list from the 微商城_线上商品 table instead of from bookinfo flags. If a row with
    ''' bkid -1 exists, it stops with optall checked. Otherwise it checks optset when rows exist and
    ''' adds each bkid through Add_row in id order, so missing and duplicate bkids are skipped.
    ''' </summary>
    Private Function old_20200408_load_data()
        Dim Str As String = ""
        Dim Rd As System.Data.OleDb.OleDbDataReader = Nothing

        Try

            Call Fill_Ck(cmbck, "", False, True, False)
            cmbck.Text = Hy_wxxcx_ckname

            If Hy_wxxcx_kcsl_check = 1 Then
                optkcsl_check_yes.Checked = True
            Else
                optkcsl_check_no.Checked = True
            End If
            If Hy_wxxcx_disp_kcsl_flag = 1 Then
                optkcsl_disp_yes.Checked = True
            Else
                optkcsl_disp_no.Checked = True
            End If

            Select Case Hy_wxxcx_disp_kcbz_sp
                Case -1
                    optkcbz_no_disp_fkclkc.Checked = True
                Case 0
                    optkcbz_no_disp_lkc.Checked = True
                Case -2
                    optkcbz_no_disp_fkc.Checked = True
                Case Else
                    optkcbz_disp_all.Checked = True
            End Select


            Dim i As Integer = Hy_wxxcx_disp_kcbz_get_kcsl
            If i = 1 Then
                optdisp_kcbz_get_kcsl_ck.Checked = True
            Else
                optdisp_kcbz_get_kcsl_all.Checked = True
            End If

            Dim j As Integer = Hy_wxxcx_disp_lbname
            If j = 1 Then
                optdisp_lbname_splb.Checked = True
            Else
                optdisp_lbname_wsclb.Checked = True
            End If


            optall.Checked = True

            Dgv_init()


            Str = "select * from 微商城_线上商品 where bkid=-1 order by id "

            If Not IsNothing(Rd) Then Rd.Close()

            Call CNmain.RunSql(Str, Rd)
            If Rd.HasRows = True Then
                optall.Checked = True
                Return True
            End If

            Str = "select * from 微商城_线上商品 order by id "

            If Not IsNothing(Rd) Then Rd.Close()

            Call CNmain.RunSql(Str, Rd)

            If Rd.HasRows = True Then
                optset.Checked = True
            End If

            Do Until Rd.Read() = False
                ' Add_row opens its own reader for each bkid while this reader stays open.
                Call Add_row(CLng(Rd("bkid")))
            Loop

            Return True

        Catch ex As Exception
            MessageBox.Show("装入商品清单失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(Rd) Then Rd.Close()
        End Try

    End Function

    ''' <summary>
    ''' Row order matters because save stores each row's index as 线上顺序.
    ''' </summary>
    Private Sub btndgv_move_up_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btndgv_move_up.Click
        Call Dgv_Row_Move_Up(Me.DGV)
    End Sub

    Private Sub btndgv_move_down_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btndgv_move_down.Click
        Call Dgv_Row_Move_Down(Me.DGV)
    End Sub

    ''' <summary>
    ''' Right-clicks are passed to proc_dgv_mouse_right along with the screen position of the
    ''' cursor.
    ''' </summary>
    Private Sub dgv_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = MouseButtons.Right Then

            Call proc_dgv_mouse_right(sender, e, MousePosition, "")

        End If

    End Sub
End Class
