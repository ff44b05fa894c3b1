Imports WindowsApplication1.MyProg
''' <summary>
''' One customer and the discount the goods are sold to it at, for the customer price list of the
''' goods form; the same dialog as the supplier one, with a customer.
''' </summary>
Public Class frmDoc_khjg
    Private Item_Type As String = "客户"
    Private Cur_Dgv_Row As Integer

    Public Sub New()
        MyBase.New()
        ' 该调用是 Windows 窗体设计器所必需的。   
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        Uc_kh1.Fill_Val(True, txtzk)
        txtzk.Text = "1.00"
        ' Set through the property rather than the field so the save button caption is updated
        ' too.
        Set_Cur_Dgv_row = -1
    End Sub
    Public Property Set_Cur_Dgv_row() As Integer
        Get
            Return Cur_Dgv_Row
        End Get
        Set(ByVal Value As Integer)
            Cur_Dgv_Row = Value
            ' -1 marks a new entry, captioned 增加. Any row index means editing that row, captioned
            ' 保存.
            If Value = -1 Then
                Btnsave.Text = "&Y 增加"
            Else
                Btnsave.Text = "&Y 保存"
            End If
        End Set
    End Property

    Public Sub Write_val(ByVal bh As String, ByVal zk As Decimal)
        Uc_kh1.SetBh(bh)
        txtzk.Text = zk.ToString(OC_format_ZK_Xsd)
    End Sub

    Private Sub Txtzk_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtzk.Validated
        ' A rejected discount returns focus to the box, so the user cannot leave it invalid.
        If Check_TextBox_To_ZK(sender) = False Then CType(sender, TextBox).Focus()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        ' Without an existing customer the dialog stays open and DialogResult is left unset.
        If Uc_kh1.Check_kh_Exist() = False Then
            MsgBox("请选择一个客户！")
            Uc_kh1.Focus()
            Exit Sub
        End If
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub focusmove_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtzk.KeyDown
        ' Enter moves focus onward like Tab, which fires the validation above.
        If e.KeyCode = Keys.Enter Then
            '指定可以将焦点移离控件
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
End Class
