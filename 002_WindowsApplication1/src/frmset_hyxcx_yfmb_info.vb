' Lets the user build a table of province–city rows, each listing district names and ids with a
' quantity and an amount, shown in DGV. The add button opens a picker to choose regions, then a
' second dialog to enter the quantity and amount. Only district-level picks are added, grouped
' into one row per province and city. Option Compare Text makes the province and city matching in
' the add handler case-insensitive.
Option Compare Text
Public Class frmset_hyxcx_yfmb_info
    Dim DT As New DataTable
    Private Sub dt_init()
        ' Clear removes rows only; the columns are added once, from Load.
        DT.Clear()
        DT.Columns.Add("省", GetType(String))
        DT.Columns.Add("市", GetType(String))
        DT.Columns.Add("区", GetType(String))
        DT.Columns.Add("区id", GetType(String))
        DT.Columns.Add("数量", GetType(Long))
        DT.Columns.Add("金额", GetType(Decimal))
        DGV.DataSource = DT
    End Sub

    Private Sub frmset_hyxcx_yfmb_info_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        dt_init()
    End Sub

    Private Sub btnadd_Click(sender As System.Object, e As System.EventArgs) Handles btnadd.Click
        Dim FRMLB As New WindowsApplication1.frmlb
        If FRMLB Is Nothing OrElse FRMLB.IsDisposed Then
            Exit Sub
        Else
            FRMLB.Set_Item_Type = "省市区" '设置窗体内容
            FRMLB.Allow_Edit = False
            FRMLB.allow_mult_select_flag = True
            If FRMLB.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' An upper bound of -1 means nothing was picked, so no input dialog is shown.
                If FRMLB.select_nodes.GetUpperBound(0) < 0 Then
                    FRMLB.Dispose()
                    Exit Sub
                End If
                '录入数量金额
                Dim Frm_input As New WindowsApplication1.frmset_hyxcx_yfmb_info_inputslje
                If Frm_input.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    Frm_input.Dispose()
                    FRMLB.Dispose()
                    Exit Sub
                End If
                ' The numeric value is converted to Long, so any fraction is rounded.
                Dim SL As Long = Frm_input.nudsl.Value
                Dim JE As Decimal = Frm_input.nudje.Value
                Frm_input.Dispose()
                For ii = 0 To FRMLB.select_nodes.GetUpperBound(0)
                    Dim id As String = FRMLB.select_nodes(ii).select_node.Name
                    Dim text As String = FRMLB.select_nodes(ii).select_node.Text
                    ' The depth of the tree path gives the level: "A\B\C" has upper bound 2, so it
                    ' is a district.
                    Dim fullpath() As String = FRMLB.select_nodes(ii).select_node.FullPath.Split("\")
                    Dim Sheng As String = ""
                    Dim Shi As String = ""
                    Dim Qu As String = ""
                    Select Case fullpath.GetUpperBound(0)
                        Case 0 '用户选择的是省
                            Sheng = fullpath(0)
                        Case 1 '选择的是市
                            Sheng = fullpath(0)
                            Shi = fullpath(1)
                        Case 2 '选择的是区
                            Sheng = fullpath(0)
                            Shi = fullpath(1)
                            Qu = fullpath(2)
                    End Select
                    '要求省市相同不允许重复当地的区域
                    If Qu = "" Then Continue For
                    Dim flag As Boolean = False '表示没有找到对应的省市的记录
                    For i = 0 To DT.Rows.Count - 1
                        ' A matching row keeps its original quantity and amount; the newly entered
                        ' SL and JE apply only to new rows.
                        If DT.Rows(i)("省") = Sheng And DT.Rows(i)("市") = Shi Then
                            ' A district id already in the list is not appended, e.g. "101" stays
                            ' "101", while "102" makes "101,102"; flag is still set, so no
                            ' duplicate row is added.
                            If Array.IndexOf(DT.Rows(i)("区id").ToString().Split(","c), id) < 0 Then
                                DT.Rows(i)("区") = DT.Rows(i)("区") & "," & Qu
                                ' Trim removes any leading or trailing comma left by the join.
                                DT.Rows(i)("区") = DT.Rows(i)("区").Trim(",")
                                DT.Rows(i)("区id") = DT.Rows(i)("区id") & "," & id
                                DT.Rows(i)("区id") = DT.Rows(i)("区id").Trim(",")
                            End If
                            flag = True
                        End If
                    Next
                    If flag = False Then
                        Dim row As DataRow = DT.NewRow
                        row("省") = Sheng
                        row("市") = Shi
                        row("区") = Qu
                        row("区id") = id
                        row("数量") = SL
                        row("金额") = JE
                        DT.Rows.Add(row)
                    End If
                Next
                DGV.DataSource = DT
            End If
            FRMLB.Dispose()
        End If
    End Sub
End Class
