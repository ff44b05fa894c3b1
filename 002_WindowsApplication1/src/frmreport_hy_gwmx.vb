' Builds and shows a member purchase detail report that lists retail sale lines with member and
' product details for a chosen date range. The permission check and combo setup happen at
' construction, and the layout is synchronised on Shown. Find_sp nests three queries (sale lines,
' then member info, then product info), numbers the rows, adds a profit-rate column and hands the
' table to CLass_Dgv for totals and display. The product filter only takes effect while its panel
' is open, which the Find_SP_Window_FLag_SetAndRet property controls. Text comparison makes the
' later string tests, such as the Select Case on the business type, case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Public Class frmreport_hy_gwmx

    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String

    Dim Dt As New DataTable

    Sub New()
        InitializeComponent()
        SetIcon(Me)

        ' If the permission check returns False the form closes; otherwise the business-type combo
        ' gets three choices, defaulting to 所有.
        If OC_Check_Ygqx("报表_会员购物汇总\明细", True, "") = False Then
            Me.Close()
        Else
            cmbywlx.Items.Clear()
            cmbywlx.Items.Add("所有")
            cmbywlx.Items.Add("零售业务")
            cmbywlx.Items.Add("积分赠送")
            cmbywlx.Text = "所有"
        End If

    End Sub
#Region "窗体载入"
    Private Sub me_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Assigning the flag to itself runs the setter, so the button text, filter visibility and
        ' panel height match the initial False state before the user acts.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub
#End Region
#Region "按钮状态"
    Private Sub btnfind_sp_Click(sender As System.Object, e As System.EventArgs) Handles btnfind_sp.Click
        ' Goes through the property rather than the field, so each toggle also relayouts the
        ' panel.
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub


    Private Find_SP_Window_FLag As Boolean = False
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal value As Boolean)
            Find_SP_Window_FLag = value
            ' Runs on every assignment, even when the value is unchanged, which is what the Shown
            ' handler relies on.
            Find_SP_Windows_Disp()
        End Set
    End Property
#End Region


#Region "UC_find_windows_sp1.Resize"
    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps Pan_find tall enough to reach the bottom of the product filter control whenever
        ' that control changes size.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

#End Region
#Region "界面设定"
    ''' <summary>
    ''' 根据 查找商品等窗体是否隐藏，设定界面的大小，显隐等
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Find_SP_Windows_Disp()

        If Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            ' When hidden, the panel shrinks to end at the bottom of Pandj, so the grid gains the
            ' freed space.
            Pan_find.Height = Pandj.Height + Pandj.Top
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        End If

    End Sub
#End Region
    Private Sub frmreport_sysrec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Uc_Find_windows_hy(UC_find_windows_hy1)
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        Fill_StoreName(Me.cmbStoreName, True, True, True)

    End Sub
    '打印
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim Dy As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "会员购物明细表", "起始时间:" & Me.DTPrq1.Text & vbCrLf & "终止时间:" & Me.DTPrq2.Text)
        If Dy Is Nothing OrElse Dy.IsDisposed = True Then
            '句柄无效（已经释放了资源）
        Else
            Dy.ShowDialog()
            Dy.Dispose()
        End If
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    Sub Find_sp()
        Dim xuhao As Integer
        Dim sumcol_Text As String = "品名"
        Dim sumcols_Hj() As String = New String() {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利"}
        Dim Tmpsql As String = ""
        Dim DR As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor

        Try

#Region "会员信息SQL条件的查询"
            Dim Str_hy As String = ""
            If UC_find_windows_hy1.Get_SQLstr <> "" Then
                Str_hy = "select 会员卡号 from 会员信息 where " & UC_find_windows_hy1.Get_SQLstr
            End If
#End Region

#Region "零售明细表和零售表左联"
            ''查此时间段内有销售没有的数据
            Dim _exec As String = "select zb.退货 as 业务类型,zb.日期,zb.单据编号,zb.会员卡号,mx.bkid,mx.单价,mx.折扣,mx.折后单价,mx.数量 as 销售数量,mx.码洋 as 销售码洋,mx.金额 as 销售实洋,mx.成本金额 as 销售成本,mx.毛利金额 as 销售毛利 "

            _exec &= " from 零售明细表 mx left join  零售总表 zb on mx.单据编号=zb.单据编号 "

            ' The date range is applied to the header date; both ends are formatted with
            ' OC_format_DateTime.
            _exec &= " where zb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            ' A blank store or 所有门店 adds no store condition; single quotes in the name are doubled
            ' so the literal stays intact.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                _exec &= " and zb.门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            Dim ywlx$ = cmbywlx.Text
            ' 所有 matches neither case and adds no condition, so both business types are included.
            Select Case ywlx
                Case "零售业务" : _exec &= " and zb.单据备注 <>'积分赠送'"
                Case "积分赠送" : _exec &= " and zb.单据备注 ='积分赠送'"
            End Select

            ' With no member filter, only sales with a non-empty 会员卡号 are kept, so the report
            ' still covers only member purchases.
            If Str_hy <> "" Then
                _exec &= " and zb.会员卡号 in ( " & Str_hy & " )"
            Else
                _exec &= " and zb.会员卡号 <> ''"
            End If

#End Region
            Tmpsql = "select zb.业务类型,zb.日期,zb.单据编号,zb.会员卡号,hy.姓名,hy.会员类别,zb.bkid,zb.销售数量,zb.销售码洋,zb.销售实洋,zb.销售成本,zb.销售毛利,zb.单价,zb.折扣,zb.折后单价  "
            Tmpsql &= " from  (" & _exec & ") zb left join 会员信息 hy on zb.会员卡号=hy.会员卡号  "
            SqlStr = "select  zb.业务类型,zb.日期,zb.单据编号,zb.会员卡号,zb.姓名,zb.会员类别,zb.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.单位,zb.单价,zb.销售数量,zb.销售码洋,zb.折扣,zb.折后单价,zb.销售实洋,zb.销售成本,zb.销售毛利, [出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商  "
            SqlStr &= " from ( " & Tmpsql & " ) zb  left join  bookinfo  on  zb.bkid=bookinfo.bkid "
            If Find_SP_Window_FLag = True Then
                ' The product filter is used only while its panel is open and only when it
                ' produces a non-empty condition.
                If Me.UC_find_windows_sp1.Get_SQLstr(Me.cmbStoreName.Text, "") <> "" Then
                    SqlStr &= " where " & Me.UC_find_windows_sp1.Get_SQLstr(Me.cmbStoreName.Text, "")
                End If
            End If
            SqlStr &= " order by zb.日期"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr, DR)

            Dt = New DataTable
            Dt.Load(DR)

            ' 序号 is moved to the first column; 毛利率 is appended and filled row by row below.
            Dt.Columns.Add("序号", GetType(Integer))
            Dt.Columns("序号").SetOrdinal(0)

            Dt.Columns.Add("毛利率", GetType(Decimal))
            xuhao = 0
            ' Numbers the rows from 1, so three rows get 1, 2 and 3, and computes each row's rate
            ' from the decimal-converted 销售实洋 and 销售毛利.
            For Each dr1 As DataRow In Dt.Rows
                xuhao = xuhao + 1
                dr1("序号") = xuhao
                dr1("毛利率") = Cmp_Mll(OC_DbFiledVal_Ret_DecimalVal(dr1("销售实洋")), OC_DbFiledVal_Ret_DecimalVal(dr1("销售毛利")))
            Next

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = sumcol_Text
            ' 毛利率 is not among these five summed columns, so the next steps set the last grid
            ' row's rate from that row's own 销售实洋 and 销售毛利.
            CLass_Dgv.T_Sumcol_hjcols = sumcols_Hj
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name

            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            CLass_Dgv.OC_Dt_To_Dgv()
            Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售实洋").Value, Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售毛利").Value)
            Check_Qx()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader, cursor and progress prompt are released here whether the query succeeds
            ' or throws.
            If Not IsNothing(DR) Then
                DR.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub Check_Qx()
        ' These profit and cost columns are passed to Set_DGV_YgQx after each load and after the
        ' column settings dialog, so the setting is reapplied to the rebuilt grid.
        Dim PropertyNames() As String = {"销售毛利", "毛利率", "销售成本"}
        Dim YgQx_PropertyNames() As String = {}
        Set_DGV_YgQx(DGV, PropertyNames, YgQx_PropertyNames)
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        ' The settings menu opens at the mouse position, runs modally and is disposed before the
        ' column permissions are reapplied.
        Dim fFrmDgvMenu As frmDgvMenu = New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        fFrmDgvMenu.Left = MousePosition.X
        fFrmDgvMenu.Top = MousePosition.Y
        fFrmDgvMenu.ShowDialog()
        fFrmDgvMenu.Dispose()
        Check_Qx()
    End Sub


    Private Sub btnlook_Click(sender As System.Object, e As System.EventArgs) Handles btnlook.Click
        If Me.DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先在表格中选中一行记录。") : Exit Sub
        End If

        ' A row whose 单据编号 converts to an empty string is rejected just like having no row
        ' selected; otherwise the document opens as the Lsd type.
        Dim DJBH As String = OC_DbFiledVal_Ret_StrVal(Me.DGV.CurrentRow.Cells("单据编号").Value)
        If DJBH = "" Then
            MessageBox.Show("请先在表格中选中一行记录。") : Exit Sub
        End If
        Look_YWDJ(YwDj_Type.Lsd, DJBH, False, False)

    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only right-clicks are forwarded, with the screen mouse position.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
