' Edits rows of a caller's DataGridView in place: the constructor keeps the grid and the array of
' row indexes, Load fills the inputs from a row only when exactly one row is listed, and each
' button asks for confirmation before writing input values into every listed row. The discount
' button derives 拼团折后价 from 单价, while the price button derives 拼团折扣 from the entered price. The
' price button checks every row before changing any, so a rejected row leaves all rows untouched.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmset_hyxcx_ptsp_edit
    Dim rowindex() As Integer = Nothing
    Dim dgv As DataGridView
    Public Sub New(ByRef _dgv As DataGridView, ByVal _rowindex() As Integer)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        rowindex = _rowindex
        dgv = _dgv
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    Private Sub frmset_hyxcx_ptsp_edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' GetUpperBound(0) is 0 only for a one-element array, so with several rows (or an empty
        ' array, bound -1) the inputs keep their designer values.
        If rowindex.GetUpperBound(0) <> 0 Then
            Return
        End If
        Dim ir As Integer = rowindex(0)
        nudzk.Value = OC_DbFiledVal_Ret_DecimalVal(dgv.Rows(ir).Cells("拼团折扣").Value)
        nudzhj.Value = OC_DbFiledVal_Ret_DecimalVal(dgv.Rows(ir).Cells("拼团折后价").Value)
        DTPstart_rqsj.Value = OC_DbFiledVal_Ret_DateVal(dgv.Rows(ir).Cells("活动起始时间").Value)
        dtpend_rqsj.Value = OC_DbFiledVal_Ret_DateVal(dgv.Rows(ir).Cells("活动终止时间").Value)
        nudctrs.Value = OC_DbFiledVal_Ret_IntegetVal(dgv.Rows(ir).Cells("成团人数").Value)
        nudctsx.Value = OC_DbFiledVal_Ret_IntegetVal(dgv.Rows(ir).Cells("成团时效").Value)
        nudmaxbuynum.Value = OC_DbFiledVal_Ret_IntegetVal(dgv.Rows(ir).Cells("每人最多可购买数").Value)
    End Sub

    Private Sub btnchg_baoyou_Click(sender As Object, e As EventArgs) Handles btnchg_baoyou.Click
        If MessageBox.Show("确认修改吗?", "修改", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If
        ' The same values go to every listed row, indexes 0 through GetUpperBound.
        For i As Integer = 0 To rowindex.GetUpperBound(0) Step 1
            dgv.Rows(rowindex(i)).Cells("活动起始时间").Value = DTPstart_rqsj.Value.ToString(OC_format_DateTime)
            dgv.Rows(rowindex(i)).Cells("活动终止时间").Value = dtpend_rqsj.Value.ToString(OC_format_DateTime)
            dgv.Rows(rowindex(i)).Cells("成团人数").Value = nudctrs.Value
            dgv.Rows(rowindex(i)).Cells("成团时效").Value = nudctsx.Value
            dgv.Rows(rowindex(i)).Cells("每人最多可购买数").Value = nudmaxbuynum.Value
            ' Load never reads 包邮, so the checkbox state is written as the user left it.
            dgv.Rows(rowindex(i)).Cells("包邮").Value = chkbaoyou.Checked
        Next
    End Sub

    Private Sub btnchg_zk_Click(sender As Object, e As EventArgs) Handles btnchg_zk.Click
        If MessageBox.Show("确认修改拼团折扣吗?", "修改", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If
        For i As Integer = 0 To rowindex.GetUpperBound(0) Step 1
            dgv.Rows(rowindex(i)).Cells("拼团折扣").Value = nudzk.Value
            ' Reads back the discount just written, e.g. 单价 10 times 0.85 gives 8.5.
            dgv.Rows(rowindex(i)).Cells("拼团折后价").Value = dgv.Rows(rowindex(i)).Cells("单价").Value * dgv.Rows(rowindex(i)).Cells("拼团折扣").Value
        Next
    End Sub
    Private Sub btnchg_zhj_Click(sender As Object, e As EventArgs) Handles btnchg_zhj.Click
        If MessageBox.Show("确认修改拼团折后价吗?", "修改", MessageBoxButtons.YesNo) = DialogResult.No Then
            Exit Sub
        End If
        Dim dj, zhj As Decimal
        Dim zk As Decimal '保存10位小数据,因为导入的时候,就是将zk算到10位了.
        '比如 zhj =  3.3; dj = 3.34. 5000 张单.如果zk只保存4位. 3.3/3.34 = 0.9880 .那么最终 0.988*3.34 <> 3.3.最后一张单就不等于原来的金额了.
        '所以. 为解决金额不一致问题,zk保存到10位小数据. 这样就能没有误差. 除非真的商品太多.或者商品的单价超高.除以低级的数量级是除不尽.那就没办法了.而10位小数据,都没有除尽.那么小.一般公司也不会遇到((个人意见)).而且这个需要人为设计才可能.一般不会这么做.
        For i As Integer = 0 To rowindex.GetUpperBound(0) Step 1
            dj = OC_DbFiledVal_Ret_DecimalVal(dgv.Rows(rowindex(i)).Cells("单价").Value)
            ' The first pass only validates; any stop here happens before a cell is written.
            If dj <= 0 Then
                MessageBox.Show("第 " & rowindex(i) + 1 & " 行的单价不能小于等于0!")
                Exit Sub
            End If
            zk = OC_DbFiledVal_Ret_DecimalVal(nudzhj.Value / dgv.Rows(rowindex(i)).Cells("单价").Value)
            ' A ratio above 1 means the price exceeds 单价, e.g. 12 / 10 = 1.2.
            If zk > 1 Then
                MessageBox.Show("第 " & rowindex(i) + 1 & " 行的折后价超出了单价!")
                Exit Sub
            End If
            '判断零售后的折扣.导入的拼团 不能超过零售折扣后的价格.

            If zk > dgv.Rows(rowindex(i)).Cells("零售折扣").Value Then
                ' Answering No aborts every row; Yes moves on, and later rows may ask again.
                If MessageBox.Show("第 " & rowindex(i) + 1 & " 行的折后价超出了零售折扣后的价格!" & vbCrLf & vbCrLf & "您确认要修改吗?", "确认", MessageBoxButtons.YesNo) = DialogResult.No Then
                    Exit Sub
                End If
            End If
        Next
        ' Runs only after all rows passed or were confirmed.
        For i As Integer = 0 To rowindex.GetUpperBound(0) Step 1
            dgv.Rows(rowindex(i)).Cells("拼团折后价").Value = nudzhj.Value
            dj = OC_DbFiledVal_Ret_DecimalVal(dgv.Rows(rowindex(i)).Cells("单价").Value)
            ' zhj holds the price/单价 ratio here, with 1 as the fallback when 单价 is not positive.
            zhj = 1
            If dj > 0 Then
                zhj = OC_DbFiledVal_Ret_DecimalVal(nudzhj.Value / dgv.Rows(rowindex(i)).Cells("单价").Value)
            End If
            ' The ratio goes through the OC_format_ZK_Xsd text format, so 拼团折扣 can differ slightly
            ' from price/单价 while 拼团折后价 keeps the exact entered price.
            dgv.Rows(rowindex(i)).Cells("拼团折扣").Value = OC_DbFiledVal_Ret_DecimalVal(zhj.ToString(OC_format_ZK_Xsd))
            '                                 刚刚上一行        改回4位小数据
        Next
    End Sub

End Class
