Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
''' <summary>
''' A retail document as it was saved: its header, its payments and its lines, read only.
''' </summary>
Public Class Frmqt_dj_info
    ''' <summary>
    ''' Load_Dj reads one retail document by number and fills the form: the header row of 零售总表 goes
    ''' into the three labels, payments from 出入金记录 go into lb3, and the lines of 零售明细表, joined to
    ''' bookinfo, go through CLass_Dgv into DGV with a sum row. It returns False after a message
    ''' when the number is unknown or a read fails. The print button passes the grid and the label
    ''' texts to frmprndgv.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub

    ''' <summary>
    ''' Returns False, after saying so, when no retail document has this number.
    ''' </summary>
    Public Function Load_Dj(ByVal djbh As String) As Boolean
        Try
            ' The ? placeholder is bound to djbh, so the number is never pasted into the SQL text.
            Dim Zb As DataTable = Get_CNmain_Dt("select * from 零售总表 where 单据编号=?", djbh)
            If Zb.Rows.Count = 0 Then MsgBox("单据不存在！" & vbCrLf & djbh) : Return False
            Dim r As DataRow = Zb.Rows(0)
            LBmain.Text = "零售单:" & djbh & IIf(r("退货").ToString = "退货", "【退货】", "")
            Me.Text = LBmain.Text
            LB1.Text = "日期:" & CDate(r("日期")).ToString(Mdl_全局变量.OC_format_DateTime) & "    门店:" & r("门店名称").ToString & "    仓库:" & r("仓库").ToString &
                "    工号:" & r("工号").ToString & "    业务员:" & r("业务员").ToString & "    会员卡号:" & r("会员卡号").ToString
            lb2.Text = "合计数量:" & OC_DbFiledVal_Ret_DecimalVal(r("合计数量")).ToString(Mdl_全局变量.OC_format_Num) & "    合计金额:" & OC_DbFiledVal_Ret_DecimalVal(r("合计金额")).ToString(LOA_Str_dj_xsd) &
                "    优惠金额:" & OC_DbFiledVal_Ret_DecimalVal(r("合计优惠金额")).ToString(LOA_Str_dj_xsd) & "    客户给付:" & OC_DbFiledVal_Ret_DecimalVal(r("客户给付")).ToString(LOA_Str_dj_xsd) &
                "    找零:" & OC_DbFiledVal_Ret_DecimalVal(r("找零金额")).ToString(LOA_Str_dj_xsd) & "    备注:" & r("单据备注").ToString
            ' Grouping by 结算方式 merges several payments made the same way into one total per
            ' method.
            Dim Js As DataTable = Get_CNmain_Dt("select 结算方式,sum(金额) as 金额 from 出入金记录 where 单据类型_单据编号=? group by 结算方式", djbh)
            lb3.Text = "结算方式:"
            For Each j As DataRow In Js.Rows
                lb3.Text &= "  " & j("结算方式").ToString & " " & OC_DbFiledVal_Ret_DecimalVal(j("金额")).ToString(LOA_Str_dj_xsd)
            Next
            ' When no payment rows exist, the 结算方式 stored on the header row is shown instead.
            If Js.Rows.Count = 0 Then lb3.Text &= "  " & r("结算方式").ToString

            ' The left join keeps a line whose bkid has no bookinfo row, showing a blank barcode
            ' and name.
            CLass_Dgv.T_Dt = Get_CNmain_Dt("select mx.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.单位,mx.单价,mx.折扣,mx.折后单价,mx.数量,mx.金额,mx.优惠金额,mx.已退货数,mx.活动名称 from 零售明细表 as mx left join bookinfo on mx.bkid=bookinfo.bkid where mx.单据编号=? order by mx.id", djbh)
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = "品名"
            ' The sum row totals these three columns, with its label in the 品名 column, and is
            ' added to the table before OC_Dt_To_Dgv shows it.
            CLass_Dgv.T_Sumcol_hjcols = New String() {"数量", "金额", "优惠金额"}
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            ' frmprndgv is given this same form-dot-grid key when printing, so both refer to the
            ' grid by one name.
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim prn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, LBmain.Text, LB1.Text & vbCrLf & lb2.Text & vbCrLf & lb3.Text)
        ' If the print form was disposed while it was being built, nothing is shown.
        If prn Is Nothing OrElse prn.IsDisposed Then Exit Sub
        prn.ShowDialog()
        prn.Dispose()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
End Class
