Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' The number of one saved document of the type in Set_DjType, typed or scanned into Txtdjbh;
''' OK only for a number that exists.
''' </summary>
Public Class frmselect_djbh
    Public Set_DjType As String = ""

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Txtdjbh.Text = OC_Str_Rules(Txtdjbh.Text).Trim
        If Txtdjbh.Text = "" Then
            MsgBox("请录入单据编号！")
            Exit Sub
        End If
        If Not Djbh_Exist() Then
            MsgBox("没有找到单据:" & Txtdjbh.Text)
            Txtdjbh.SelectAll()
            Exit Sub
        End If
        Read_Lines()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The chosen document's lines, in their order, go into MyInData's IN_ arrays, which
    ''' InData_From_Djbh's callers and the distribution windows read: goods, quantity and the
    ''' line's discount, or Con_NotVal where the document has none.
    ''' </summary>
    Private Sub Read_Lines()
        Dim Tbl As String = "", Sl As String = "数量", Zk As String = ""
        Select Case Set_DjType
            Case YwDj_Type.Jh_zsd : Tbl = "进货明细表" : Zk = "折扣"
            Case YwDj_Type.Pf_zsd : Tbl = "批发明细表" : Zk = "折扣"
            Case YwDj_Type.Pd_zsd : Tbl = "盘点单" : Sl = "盘点数量"
            Case YwDj_Type.Zc_zsd : Tbl = "转仓单"
            Case YwDj_Type.Bs_zsd : Tbl = "报损单" : Sl = "报损数量"
            Case YwDj_Type.By_zsd : Tbl = "报溢单" : Sl = "报溢数量"
            Case YwDj_Type.Db_zsd : Tbl = "调拨单" : Sl = "调拨数量"
            Case YwDj_Type.Sjyd : Tbl = "图书预订明细表"
        End Select
        IN_Rec_num = -1
        If Tbl = "" Then Return
        For Each Row As DataRow In Get_CNmain_Dt("select * from [" & Tbl & "] where 单据编号=? order by id", Txtdjbh.Text).Rows
            IN_Rec_num += 1
            ReDim Preserve IN_bkid(IN_Rec_num), IN_SL(IN_Rec_num), IN_ZK(IN_Rec_num)
            IN_bkid(IN_Rec_num) = Row("bkid")
            IN_SL(IN_Rec_num) = Row(Sl)
            IN_ZK(IN_Rec_num) = If(Zk = "", Con_NotVal, Row(Zk))
        Next
    End Sub

    ''' <summary>
    ''' Book reservations have their own table; every other type is looked up as the document
    ''' windows look it up.
    ''' </summary>
    Private Function Djbh_Exist() As Boolean
        If Set_DjType <> YwDj_Type.Sjyd Then Return Check_Djbh_Exist_Flag(Set_DjType, Txtdjbh.Text)
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select 单据编号 from [图书预订总表] where 单据编号='" & Txtdjbh.Text.Replace("'", "''") & "'", rs)
            Return rs.HasRows
        Catch ex As Exception
            MsgBox("查找单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try
    End Function

    Private Sub Txtdjbh_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Txtdjbh.KeyDown
        If e.KeyCode = Keys.Enter Then BtnOk_Click(sender, e)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
