' Dialog that collects a quantity. The constructor stores a type string, and Load compares it with
' YwDj_Type.Pd_zsd to show or hide the OptSL_pd option. OK closes only on numeric input, and Close
' cancels. With Option Compare Text, that comparison ignores case.
Option Compare Text

Public Class Frminput_Chg_SL
    Dim ywlx As String = ""
    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click

        ' A non-numeric entry keeps the dialog open, so OK reaches the caller only with numeric
        ' text.
        If IsNumeric(TxtSL.Text) = False Then
            MessageBox.Show("请录入一个数值。", "数量录入有误", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Sub New(ByVal _ywlx As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        MyProg.SetIcon(Me)
        ywlx = _ywlx
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub Frminput_Chg_SL_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If ywlx = YwDj_Type.Pd_zsd Then
            OptSL_pd.Visible = True
        Else
            OptSL_pd.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Shared by all four options, so the group's visibility follows whichever one is checked.
    ''' </summary>
    Private Sub OptSL_pd_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptSL_pd.CheckedChanged, OptSL_Add.CheckedChanged, OptSL_x.CheckedChanged, OptSL_New.CheckedChanged
        If OptSL_pd.Checked = True Then
            groupnewsl.Visible = False
        Else
            groupnewsl.Visible = True
        End If
    End Sub
End Class
