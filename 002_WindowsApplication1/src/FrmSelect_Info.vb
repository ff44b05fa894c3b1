' A small dialog for picking or typing one value for a named field. The constructor uses ItemName
' to set the captions, to choose whether the combo box accepts free text, and to choose which list
' to load into it. It then shows the initial value. The OK and Close buttons only set
' DialogResult.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyPub
Public Class FrmSelect_Info

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub New(ByVal ItemName As String, ByVal Init_Val As String, _
                   Optional ByVal Val_Arr() As String = Nothing)
        InitializeComponent()
        Call SetIcon(Me)
        ' Under Option Compare Text these case labels match by text comparison rather than by
        ' binary comparison.
        Select Case ItemName
            Case "业务员" '读取员工信息
                Me.Text = "选择业务员"
                Lbname.Text = "选择业务员:"
                Me.cmblb.DropDownStyle = ComboBoxStyle.DropDownList
                Call Fill_Yggh(Me.cmblb)
                ' The text is set after the list is filled, so in DropDownList mode it can match
                ' one of the loaded items.
                Me.cmblb.Text = Init_Val
            Case "仓库"
                Me.Text = "选择仓库"
                Lbname.Text = "选择仓库:"
                Me.cmblb.DropDownStyle = ComboBoxStyle.DropDownList
                Call Fill_Ck(Me.cmblb, Mdl_全局变量.YwDj_Type.Lsd, False, True, True)
                Me.cmblb.Text = Init_Val
            Case "退货原因"
                Me.Text = "退货原因"
                Lbname.Text = "退货原因:"
                ' DropDown lets the user type a value that is not in the loaded list, unlike the
                ' two cases above.
                Me.cmblb.DropDownStyle = ComboBoxStyle.DropDown
                Call Fill_Ywdjbz(Me.cmblb)
                Me.cmblb.Text = Init_Val
            Case "备注"
                Me.Text = "录入备注"
                Lbname.Text = "录入备注:"
                Me.cmblb.DropDownStyle = ComboBoxStyle.DropDown
                Call Fill_Ywdjbz(Me.cmblb)
                Me.cmblb.Text = Init_Val
            ' Val_Arr must be supplied for any other ItemName. The loop runs from 0 to its upper
            ' bound, so a three-element array adds three items.
            Case Else
                Me.Text = ItemName
                Lbname.Text = ItemName & ":"
                cmblb.Items.Clear()
                Dim ii As Integer
                For ii = 0 To Val_Arr.GetUpperBound(0)
                    cmblb.Items.Add(Val_Arr(ii))
                Next
                Me.cmblb.Text = Init_Val
        End Select

    End Sub

    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
