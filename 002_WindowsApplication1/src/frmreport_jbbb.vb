Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Fastreport_Prn
Public Class frmreport_jbbb
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Dt keeps the last query result, and Prn_Dj prints a copy of it, so a print shows the last
    ''' successful query, not the current filter fields.
    ''' </summary>
    Private Dt As New DataTable()

    ''' <summary>
    ''' Passing False skips the permission check, for callers that have checked 交班报表 already.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' The reconciliation exit button stays hidden unless Set_ExitLS_DZ is called.
        BtnDz_Exit.Visible = False
        If Check_Qx_Flag Then
            If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("交班报表", True, "") Then Me.Close() : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Used when the retail window closes with a reconciliation: the button that confirms it
    ''' returns OK to the caller.
    ''' </summary>
    Public Sub Set_ExitLS_DZ()
        BtnDz_Exit.Visible = True
        ' The close button becomes cancel here, so closing the form returns a result other than OK
        ' to the caller.
        Btnclose.Text = "&X 取消"
    End Sub

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Fill_Yggh(cmbgh)
        Call Fill_StoreName(cmbStoreName, True, True, True)
        cmbgh.Text = Mdl_全局变量.OC_Curr_Gh
        cmbStoreName.Text = Mdl_全局变量.OC_Curr_StoreName
        ' The span runs from midnight today to the moment of opening; for example, opened at 15:30
        ' it covers 00:00 to 15:30.
        DTPrq1.Value = Today
        DTPrq2.Value = Now
        Find_sp()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    ''' <summary>
    ''' The shift's money: each kind of entry of 出入金记录 by payment method, then the retail
    ''' documents' count and total, for the operator, store and time span chosen.
    ''' </summary>
    Public Sub Find_sp()
        Me.DGV.DataSource = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Wh and Para are shared by both queries, so the two tables are filtered identically
            ' and the parameters bind in the same order.
            Dim Wh As String = " where 日期 between ? and ?"
            Dim Para As New List(Of Object) From {DTPrq1.Value, DTPrq2.Value}
            If cmbgh.Text <> "" Then Wh &= " and 工号 = ?" : Para.Add(cmbgh.Text)
            ' A blank store or 所有门店 means no store filter.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then Wh &= " and 门店名称 = ?" : Para.Add(cmbStoreName.Text)
            ' Dt's columns come from this query, so the retail totals appended below must use the
            ' names 项目, 结算方式, 金额 and 笔数.
            Dt = Get_CNmain_Dt("select 单据类型 as 项目,结算方式,sum(金额) as 金额,count(*) as 笔数 from 出入金记录" & Wh & " group by 单据类型,结算方式 order by 单据类型,结算方式", Para.ToArray())
            Dim Ls As DataTable = Get_CNmain_Dt("select 退货,count(*) as 笔数,sum(合计金额) as 金额 from 零售总表" & Wh & " group by 退货", Para.ToArray())
            For Each r As DataRow In Ls.Rows
                Dim dr As DataRow = Dt.NewRow
                ' Each value of 退货 gives its own row, with that value placed between 零售 and 合计 in
                ' the label.
                dr("项目") = "零售" & r("退货").ToString & "合计"
                dr("结算方式") = ""
                ' The helper turns the summed amount into a Decimal before it is stored, so a
                ' database null is not copied in directly.
                dr("金额") = OC_DbFiledVal_Ret_DecimalVal(r("金额"))
                dr("笔数") = r("笔数")
                Dt.Rows.Add(dr)
            Next

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Call Prn_Dj(1, False, "")
    End Sub

    ''' <summary>
    ''' In edit mode the given template is opened in the designer; otherwise the shift report
    ''' template set in the print settings is printed.
    ''' </summary>
    Public Sub Prn_Dj(ByVal PrnCopies As Integer, ByVal _Edit_Flag As Boolean, ByVal _FrxFilename As String)
        Try
            Dim Dst As New DataSet
            ' Table names matter: the report template finds its data by 公司信息, 单据汇总 and 明细记录.
            Dim dt_CompInfo As New DataTable : dt_CompInfo.TableName = "公司信息" : Dst.Tables.Add(dt_CompInfo)
            Dim Dt_Hz As New DataTable : Dt_Hz.TableName = "单据汇总" : Dst.Tables.Add(Dt_Hz)
            Mdl_prn.Prn_Fill_Gsxx(dt_CompInfo)
            Mdl_prn.Dt_Add_ColAndVal_Str(Dt_Hz, "打印时间", Now.ToString(Mdl_全局变量.OC_format_DateTime))
            Mdl_prn.Dt_Add_ColAndVal_Str(Dt_Hz, "工号", cmbgh.Text)
            Mdl_prn.Dt_Add_ColAndVal_Str(Dt_Hz, "门店", cmbStoreName.Text)
            Mdl_prn.Dt_Add_ColAndVal_Str(Dt_Hz, "当班时间_起始", DTPrq1.Text)
            Mdl_prn.Dt_Add_ColAndVal_Str(Dt_Hz, "当班时间_终止", DTPrq2.Text)
            ' A copy is added because a DataTable can belong to only one DataSet; adding Dt itself
            ' would throw on the second print, as each print builds a new DataSet.
            Dim Mx As DataTable = Dt.Copy() : Mx.TableName = "明细记录" : Dst.Tables.Add(Mx)

            Dim rpt As New FastReport.Report
            rpt.RegisterData(Dst)
            ' No print dialog is shown, so the copies count set here is used as it stands.
            rpt.PrintSettings.ShowDialog = False
            rpt.PrintSettings.Copies = PrnCopies
            If _Edit_Flag Then
                rpt.Load(_FrxFilename)
                rpt.Design()
            Else
                ' The shift report template is read from the application's startup folder under
                ' the file name in LOC_Str_PrnFile_Jbbb.
                rpt.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_Jbbb)
                rpt.Print()
            End If
        Catch ex As Exception
            MsgBox("打印出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim fmenu As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        fmenu.Left = MousePosition.X
        fmenu.Top = MousePosition.Y
        fmenu.ShowDialog()
        fmenu.Dispose()
    End Sub

    Private Sub BtnDz_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDz_Exit.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
End Class
