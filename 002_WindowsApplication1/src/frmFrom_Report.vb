Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
''' <summary>
''' Shows the outcome of an import, a batch change or a query: a title, two lines of summary
''' (LB1, lb2) and a grid, filled by the Disp_ routine the caller picks.
''' </summary>
Public Class frmFrom_Report
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        LB1.Text = "" : lb2.Text = ""
    End Sub

    Private Sub Show_Dt(ByVal Dt As DataTable)
        DGV.DataSource = Dt
        DGV.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
    End Sub

    ''' <summary>
    ''' The rows read from an Excel file before they are imported; each array's last index is Rec_num.
    ''' </summary>
    Public Sub Disp_Excel_Pre_Read(ByVal Rec_num As Integer, ByVal Txm() As String, ByVal SL() As Decimal, ByVal ZK() As Decimal)
        Dim Dt As New DataTable
        Dt.Columns.Add("序号", GetType(Integer)) : Dt.Columns.Add("条形码", GetType(String)) : Dt.Columns.Add("数量", GetType(Decimal)) : Dt.Columns.Add("折扣", GetType(Decimal))
        For i As Integer = 0 To Rec_num
            Dt.Rows.Add(i + 1, Txm(i), SL(i), ZK(i))
        Next
        Show_Dt(Dt)
    End Sub

    ''' <summary>The numbers that could not be added.</summary>
    Public Sub Disp_hyxx_add_mult_success(ByVal Err_Txm() As String)
        lb2.Text = "增加失败的号码:"
        Show_List(Err_Txm, "号码")
    End Sub

    ''' <summary>The member card numbers about to be added.</summary>
    Public Sub Disp_hyxx_add_mult(ByVal Hykh() As String)
        lb2.Text = "会员卡号列表:"
        Show_List(Hykh, "会员卡号")
    End Sub

    Private Sub Show_List(ByVal Items() As String, ByVal ColName As String)
        Dim Dt As New DataTable
        Dt.Columns.Add("序号", GetType(Integer)) : Dt.Columns.Add(ColName, GetType(String))
        If Items IsNot Nothing Then
            For i As Integer = 0 To Items.GetUpperBound(0)
                Dt.Rows.Add(i + 1, Items(i))
            Next
        End If
        Show_Dt(Dt)
    End Sub

    ''' <summary>The lines an import refused, with their row numbers in the source file.</summary>
    Public Sub Disp_ret_report(ByVal Err_Txm() As String, ByVal Err_Row() As Integer)
        lb2.Text = "导入失败的记录:"
        Dim Dt As New DataTable
        Dt.Columns.Add("序号", GetType(Integer)) : Dt.Columns.Add("行号", GetType(Integer)) : Dt.Columns.Add("条形码", GetType(String))
        If Err_Txm IsNot Nothing Then
            For i As Integer = 0 To Err_Txm.GetUpperBound(0)
                Dt.Rows.Add(i + 1, Err_Row(i), Err_Txm(i))
            Next
        End If
        Show_Dt(Dt)
    End Sub

    ''' <summary>Each old card number beside its new one and the note on the match.</summary>
    Public Sub Disp_ret_hy_chg_hykh_report(ByVal Souhykh() As String, ByVal Newhykh() As String, ByVal Bz() As String)
        Dim Dt As New DataTable
        Dt.Columns.Add("序号", GetType(Integer)) : Dt.Columns.Add("原会员卡号", GetType(String)) : Dt.Columns.Add("新会员卡号", GetType(String)) : Dt.Columns.Add("说明", GetType(String))
        If Souhykh IsNot Nothing Then
            For i As Integer = 0 To Souhykh.GetUpperBound(0)
                Dt.Rows.Add(i + 1, Souhykh(i), Newhykh(i), Bz(i))
            Next
        End If
        Show_Dt(Dt)
    End Sub

    ''' <summary>The members a voucher could not be sent to, with the reason.</summary>
    Public Sub Disp_hyxx_send_djj_err(ByVal Err_Hykh() As String, ByVal Err_Msg() As String)
        Dim Dt As New DataTable
        Dt.Columns.Add("序号", GetType(Integer)) : Dt.Columns.Add("会员卡号", GetType(String)) : Dt.Columns.Add("失败原因", GetType(String))
        If Err_Hykh IsNot Nothing Then
            For i As Integer = 0 To Err_Hykh.GetUpperBound(0)
                Dt.Rows.Add(i + 1, Err_Hykh(i), Err_Msg(i))
            Next
        End If
        Show_Dt(Dt)
    End Sub

    ''' <summary>The rows a query returned; the reader is closed here.</summary>
    Public Sub Disp_SQL_Ret_Sqlrd(ByVal Sqlrd As IDataReader)
        Dim Dt As New DataTable
        Try
            Dt.Load(Sqlrd)
        Finally
            If Sqlrd IsNot Nothing Then Sqlrd.Close()
        End Try
        LBmain.Text = "查询结果" : Me.Text = LBmain.Text
        LB1.Text = "共有:" & Dt.Rows.Count & " 条记录"
        Show_Dt(Dt)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim prn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, LBmain.Text, LB1.Text)
        If prn Is Nothing OrElse prn.IsDisposed Then Exit Sub
        prn.ShowDialog()
        prn.Dispose()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
End Class
