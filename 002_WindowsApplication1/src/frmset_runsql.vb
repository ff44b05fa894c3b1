' Lets the user type a SQL command and run it against the CNmain or CNsys connection. A SELECT
' opens a reader whose rows go to a report form, and any other command is executed and then
' confirmed. Every command is logged through Sysrec_Add before it runs. Two button routines
' rebuild bookinfo.总销售数量 in three steps: fill a scratch table with bkid values, sum the 库存动态表
' quantities for both business types per bkid, then write the negated sum. Another routine adds
' retail quantities from a bill-number range back to book仓库 and bookinfo.
Option Compare Text
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.Mdl_数据库相关
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Public Class frmset_runsql

    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click
        ' With neither radio button checked there is no connection to use, so the method stops
        ' before anything is logged or run.
        If optmain.Checked = False And optsys.Checked = False Then
            MessageBox.Show("请先选择一个执行对象！")
            Exit Sub
        End If
        If txtsql.Text = "" Then
            MessageBox.Show("请先录入sql命令！")
            Exit Sub
        End If

        Try
            txtsql.Text = txtsql.Text.Trim
            ' The command is logged before it runs, so commands that later fail are still
            ' recorded. Single quotes are doubled so the text can sit inside a quoted SQL literal.
            Call Sysrec_Add(Now, OC_Curr_Gh, txtsql.Text.Replace("'", "''").Replace("""", """")) '记录到单据日志

            ' Only the first seven characters choose the branch. Text shorter than that makes
            ' Substring throw, and the Catch then shows the failure message.
            If txtsql.Text.Substring(0, 7).ToLower = "select " Then
                Dim sqlrd As OleDb.OleDbDataReader = Nothing
                If optmain.Checked = True Then
                    CNmain.RunSql(txtsql.Text, sqlrd)
                Else
                    CNsys.RunSql(txtsql.Text, sqlrd)
                End If
                ' The report form is shown first and only then given the reader to display.
                Dim frmReport = New frmFrom_Report
                frmReport.Show()
                frmReport.Disp_SQL_Ret_Sqlrd(sqlrd)
            Else
                If optmain.Checked = True Then
                    CNmain.RunSql(txtsql.Text)
                Else
                    CNsys.RunSql(txtsql.Text)
                End If
                MessageBox.Show("执行命令已完成！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("执行命令失败！" & vbCrLf & ex.Message, "失败", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
    End Sub

    ''' <summary>
    ''' For each retail row in the fixed bill-number range, the same quantity is added to the 总店仓
    ''' row in book仓库 and to bookinfo. Any exception ends the loop silently.
    ''' </summary>
    Private Sub 补记零售单号段库存数量()
        Dim sql As String
        Dim rd As OleDb.OleDbDataReader = Nothing

        sql = ""

        Try
            sql = "select bkid,数量 from 库存动态表  where 单据编号 >='LS20230313111030' and 单据编号 <='LS20230317131006' and 业务 ='零售单'  "
            CNmain.RunSql(sql, rd)
            Do While rd.Read
                ' The value is concatenated as-is, so 数量 -3 produces 数量=数量 + -3.
                sql = "update book仓库 set 数量=数量 + " & OC_DbFiledVal_Ret_DecimalVal(rd("数量")) & " where bkid=" & OC_DbFiledVal_Ret_LongVal(rd("bkid")) & " and 仓库='总店仓'"
                CNmain.RunSql(sql)

                sql = "update bookinfo set 数量=数量 + " & OC_DbFiledVal_Ret_DecimalVal(rd("数量")) & " where bkid=" & OC_DbFiledVal_Ret_LongVal(rd("bkid")) & ""
                CNmain.RunSql(sql)
            Loop
        Catch ex As Exception
        End Try

    End Sub

    Private Sub 重新更新bkid总销售数量()
        Dim sql As String
        Dim rd As OleDb.OleDbDataReader = Nothing

        sql = ""

        sql = "delete * from [testbkid]"
        CNmain.RunSql(sql, rd)

        ' Only bkid values with records inside the fixed date window enter testbkid.
        sql = "insert into [testbkid] (bkid) select distinct bkid from 库存动态表  where 业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Lsd & "')  and 日期 > ###2025-05-01 00:00:01###  and 日期 < ###2025-05-30 00:00:01###"
        CNmain.RunSql(sql, rd)

        ' The sum has no date filter, so it covers every record for those bkid values.
        sql = "select bkid,sum(数量) as hjsl from 库存动态表  where 业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Lsd & "') and bkid in ( select bkid from [testbkid])  group by bkid"
        CNmain.RunSql(sql, rd)
        Do While rd.Read
            Try
                ' The sum is negated, so hjsl -12 writes 12. The per-row Try lets one failed
                ' update skip without stopping the loop.
                sql = "update bookinfo set 总销售数量= " & OC_DbFiledVal_Ret_DecimalVal(rd("hjsl")) * -1 & " where bkid=" & OC_DbFiledVal_Ret_LongVal(rd("bkid")) & ""
                CNmain.RunSql(sql)
            Catch ex As Exception
            End Try
        Loop
        If Not IsNothing(rd) Then rd.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call 重新更新bkid总销售数量()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim djbh_List() As String
        ReDim djbh_List(2)
        djbh_List(0) = "253d189c327646119626c13a881a3e2f"
        djbh_List(1) = "b5f3a3a8f5564d22af2bb51dd82d2be5"
        djbh_List(2) = "be148c11f9a446a994c29f36936a47cc"

        ' Passes three fixed bill numbers to the routine below.
        proc_order_sp_alreadysaleNum(djbh_List)
    End Sub

    Private Sub proc_order_sp_alreadysaleNum(ByVal djbh() As String)
        Dim sql, a1 As String
        Dim rd As OleDb.OleDbDataReader = Nothing

        a1 = ""
        sql = ""

        Try
            For i = 0 To djbh.GetUpperBound(0)
                ' For ids a and b this builds 'a','b', and the next two lines turn it into " in
                ' ('a','b')".
                a1 = a1 & "'" & djbh(i).Replace("'", "''") & "',"
            Next
            a1 = a1.Trim(",")
            a1 = " in (" & a1 & ")"
            '更新累计总销售数量 开始
            sql = "delete * from [单据]"
            CNmain.RunSql(sql, rd)

            ' The scratch table [单据] receives each distinct bkid from the orders' detail rows,
            ' with the other columns set to zero or blank.
            sql = "insert into [单据] (bkid,数量,单价,折扣,备注) select distinct bkid,0 as 数量,0 as 单价,0 as 折扣,'' as 备注 from 微商城_订单明细表  " & _
                " where 单据编号 " & a1
            CNmain.RunSql(sql, rd)

            sql = "select bkid,sum(数量) as hjsl from 库存动态表  where 业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Lsd & "') and bkid in ( select bkid from [单据])  group by bkid"
            CNmain.RunSql(sql, rd)
            Do While rd.Read
                Try
                    sql = "update bookinfo set 总销售数量= " & OC_DbFiledVal_Ret_DecimalVal(rd("hjsl")) * -1 & " where bkid=" & OC_DbFiledVal_Ret_LongVal(rd("bkid")) & ""
                    CNmain.RunSql(sql)
                Catch ex As Exception
                End Try
            Loop

            '更新累计总销售数量 结束
            Exit Sub
        Catch ex As Exception
            ' Only failures outside the per-row Try reach this log entry.
            Call Sysrec_Add(Now, OC_Curr_Gh, "订单进度完结-更新累计总销售数量失败:" & ex.Message) '记录到单据日志
        Finally
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Sub

End Class
