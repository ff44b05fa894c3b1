Option Compare Text

Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' 查询预订记录: lists the book reservations of a date range, optionally only the unfinished
''' ones or those matching a name, phone, card or number; a row opens its reservation.
''' </summary>
Public Class frmsjyd_find
    ''' <summary>
    ''' One grid helper serves the form, and each Find_sjyd call sets its table and options again
    ''' before filling the grid.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' A user without the 图书预订_查看 right has the form closed here in the constructor.
        If Not OC_Check_Ygqx("图书预订_查看", True, "") Then Me.Close()

    End Sub

    Private Sub frmsjyd_find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from the start of the same day one month earlier to the last
        ' second of today.
        DTPrq1.Value = Get_CurToday_DateAndTime000000().AddMonths(-1)
        DTPrq2.Value = Get_CurToday_DateAndTime235959()
        Find_sjyd()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sjyd()
    End Sub

    Public Sub Find_sjyd()
        Dim Sql As String = "select [单据编号],[日期],[预订人],[联系电话],[会员卡号],[合计数量],[已取数量],[合计码洋],[收取订金],[已退订金],[结算方式],[进度],[门店名称],[工号],[单据备注]" &
                            " from [图书预订总表] where [有效]=? and [日期]>=? and [日期]<=?"
        ' Parameters are positional, so their order must match the ? marks: 有效 True, then the
        ' start and end dates formatted with OC_format_DateTime.
        Dim Vals As New List(Of Object) From {True, DTPrq1.Value.ToString(OC_format_DateTime), DTPrq2.Value.ToString(OC_format_DateTime)}
        ' The unfinished-only filter adds its parameter right after the dates, ahead of any search
        ' text parameters.
        If chkwwc.Checked Then Sql &= " and [进度]<>?" : Vals.Add("全部完成")
        If txtfind.Text <> "" Then
            Sql &= " and ([单据编号] like ? or [预订人] like ? or [联系电话] like ? or [会员卡号] like ?)"
            ' The same %text% pattern is added four times, once per like placeholder, so entering
            ' 138 matches it anywhere in the number, name, phone or card.
            For i As Integer = 1 To 4
                Vals.Add("%" & txtfind.Text & "%")
            Next
        End If
        Sql &= " order by [日期] desc"

        CLass_Dgv.T_Dt = MyProg.Get_CNmain_Dt(Sql, Vals.ToArray)
        CLass_Dgv.T_Dgv = DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True
        CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()
        lbhj.Text = "共 " & DGV.Rows.Count & " 张预订单"
    End Sub

    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click, DGV.DoubleClick
        If DGV.CurrentRow Is Nothing Then MsgBox("请先在表格中选择一行！") : Exit Sub
        ' Double-clicking the grid runs this same handler, opening the reservation named by the
        ' current row's 单据编号.
        Look_YWDJ(YwDj_Type.Sjyd, DGV.CurrentRow.Cells("单据编号").Value.ToString, False, False)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim F As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "图书预订记录", "起始日期:" & DTPrq1.Text & vbCrLf & "终止日期:" & DTPrq2.Text)
        If F Is Nothing OrElse F.IsDisposed Then Exit Sub
        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

End Class
