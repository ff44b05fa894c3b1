' A user control that turns a chosen comparison and one or two amounts into a SQL condition
' fragment on a column the caller names. init fills the operator list and clears the inputs.
' Changing the operator shows the second amount box only for the range choice. get_sql rebuilds
' the fragment from the current control state on each call.
Option Compare Text

Public Class UC_jefw
    Dim sql As String = ""
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        init()
    End Sub

    Private Sub init()
        ChkFind_je.Checked = False
        cmbje_Gs.Items.Clear()
        cmbje_Gs.Items.Add("等于")
        cmbje_Gs.Items.Add("大于")
        cmbje_Gs.Items.Add("大于等于")
        cmbje_Gs.Items.Add("小于")
        cmbje_Gs.Items.Add("小于等于")
        cmbje_Gs.Items.Add("价格区间")
        cmbje_Gs.Text = "等于"
        txtje1.Text = ""
        txtje2.Text = ""
    End Sub
    Private Sub cmbje_Gs_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbje_Gs.SelectedValueChanged
        Dim jemk As String = cmbje_Gs.Text
        Select Case jemk
            Case "价格区间"
                txtje2.Visible = True
            Case Else
                txtje2.Visible = False
        End Select
    End Sub

    Public Function get_sql(ByVal sql_fieldname As String) As String
        ' Reset so repeated calls return a fresh fragment instead of growing the last one.
        sql = ""
        ' If the box is unchecked or the first amount is not numeric, the result is an empty
        ' string.
        If ChkFind_je.Checked = True And IsNumeric(txtje1.Text) Then
            Dim je1 As Decimal = txtje1.Text
            Dim je2 As Decimal = 0
            ' A missing or non-numeric second amount stays 0, and the range case then applies
            ' only the lower bound je1.
            If IsNumeric(txtje2.Text) Then je2 = txtje2.Text
            Dim jemk As String = cmbje_Gs.Text

            Select Case jemk
                Case "等于"
                    ' Each fragment starts with " and " so the caller can append it to an existing
                    ' WHERE clause. For example, field "je", 大于 and 100 give " and je > 100".
                    sql = sql & " and " & sql_fieldname & " = " & je1
                Case "大于"
                    sql = sql & " and " & sql_fieldname & " > " & je1
                Case "大于等于"
                    sql = sql & " and " & sql_fieldname & " >= " & je1
                Case "小于"
                    sql = sql & " and " & sql_fieldname & " < " & je1
                Case "小于等于"
                    sql = sql & " and " & sql_fieldname & " <= " & je1
                Case "价格区间"
                    sql = sql & " and " & sql_fieldname & " >= " & je1
                    ' For example, 10 and 50 give " and je >= 10 and je <= 50".
                    If IsNumeric(txtje2.Text) Then sql = sql & " and " & sql_fieldname & " <= " & je2
                Case Else

            End Select


        End If
        Return sql
    End Function

End Class
