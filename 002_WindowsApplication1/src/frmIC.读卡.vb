' Drives the IC card form. On activation it enables each action button according to the current
' employee's permission checks. The read button takes the card number, name and balance from the
' reader, then looks up that card number in the IC卡 table. The issue, last-use, status, note,
' store and machine fields are filled only when a matching row is found.
Option Compare Text
Imports System.Data.OleDb
Partial Public Class frmIC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    '''  实例化 DataGridView 类
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    Dim Dt As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "窗体事件函数"
    ''' <summary>
    ''' 窗体的激活事件 检查员工权限，并设置控件的enable
    ''' </summary>
    Private Sub frmIC_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.BtnFind.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("IC卡_查询", False, "")
        Me.btnfk.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("IC卡_发卡", False, "")
        Me.Btnstop.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("IC卡_发卡", False, "")
        Me.btnNoStop.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("IC卡_发卡", False, "")
        Me.btnczje.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("IC卡_充值", False, "")
        Me.btnbk.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("IC卡_补卡", False, "")
        ' Btnstop ends up following the IC卡_停用 check, because this assignment overwrites the one
        ' made from IC卡_发卡 above.
        Me.Btnstop.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("IC卡_停用", False, "")
        Me.Btnsave.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", False, "")
    End Sub
#End Region
#Region "读卡"
    Private Sub btnread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnread.Click
        ' Every result field is cleared first, so a failed read or a missing record shows no
        ' values left over from a previous card.
        Me.txtic_read_je.Text = ""
        txtic_read_kh.Text = ""
        txtic_read_no.Text = ""
        txtic_read_xm.Text = ""
        txtic_read_fkrq.Text = ""
        txtic_read_xfrq.Text = ""
        txtic_read_stop.Text = ""
        txtic_read_bz.Text = ""

        txtic_read_storename.Text = ""
        txtic_read_jqbh.Text = ""


        Dim Class_ic As New class_ic
        ' An empty return means the read succeeded; any other text is the error message shown in
        ' the Else branch.
        Dim ret As String = Class_ic.IC_read(True)
        If ret = "" Then
            Me.txtic_read_no.Text = Class_ic.Ret_ICNO
            txtic_read_kh.Text = Class_ic.Ret_UserKh
            txtic_read_xm.Text = Class_ic.Ret_UserName
            ' The balance always shows two decimals, so 12.5 becomes "12.50".
            txtic_read_je.Text = Class_ic.Ret_JE.ToString("0.00")
            Dim dbr As OleDbDataReader = Nothing
            Try
                ' Single quotes in the card number are doubled so that it stays inside one SQL
                ' string literal.
                Dim Sqlst1 As String = "select 卡号,姓名,金额,停用,发卡日期,门店名称 as 发卡门店,机器编号 as 发卡机器,最新消费日期,备注,卡序号 from IC卡 where 卡号='" & Replace(Class_ic.Ret_UserKh, "'", "''") & "'"
                CNmain.RunSql(Sqlst1, dbr)
                If dbr.HasRows = False Then
                    MessageBox.Show("不能在数据库中找到对应卡号的信息!")
                Else
                    dbr.Read()
                    txtic_read_fkrq.Text = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DateVal(dbr("发卡日期")).ToString(OC_format_DateTime)
                    txtic_read_xfrq.Text = dbr("最新消费日期")
                    txtic_read_stop.Text = If(dbr("停用") = True, "已停用", "正常")
                    txtic_read_bz.Text = dbr("备注")
                    txtic_read_storename.Text = dbr("发卡门店")
                    txtic_read_jqbh.Text = dbr("发卡机器")
                End If
            Catch ex As Exception
                MessageBox.Show("读卡失败!" & vbCrLf & ex.Message)
            Finally
                ' dbr starts as Nothing and is closed only if RunSql set it, whether or not an
                ' error occurred.
                If IsNothing(dbr) = False Then dbr.Close()
            End Try
        Else
            MessageBox.Show(ret)
        End If

    End Sub

#End Region
End Class
