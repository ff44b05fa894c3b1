Option Compare Text
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Public Class Frmdjsh

    ''' <summary>
    ''' Set once in the constructor; every number in the batch is audited and logged under this same
    ''' type.
    ''' </summary>
    Dim Ywlx As String

    ''' <summary>
    ''' Ywlx is the type of the final document the pending ones become (Jh_zsd, Pf_zsd, Pd_zsd,
    ''' Bs_zsd, By_zsd, Db_zsd); each number is audited through SH_YWDJ.
    ''' </summary>
    Public Sub New(ByVal _Ywlx As String, ByVal djbh() As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        Ywlx = _Ywlx

        ' Btnsh_Click splits this text on commas, so the numbers reach the audit through the text
        ' box rather than through a field.
        Me.txtdjbh.Text = String.Join(",", djbh)

        Call Fill_Ywdjbz(cmbdjbz)

    End Sub

    Private Sub Btnsh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsh.Click
        Dim dh() As String
        Dim djh As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor

            dh = Me.txtdjbh.Text.Split(",")

            For i As Integer = 0 To dh.GetUpperBound(0)

                ' An empty result means no audited number came back; that number gets no history
                ' record and the loop moves on.
                djh = SH_YWDJ(Ywlx, dh(i))

                If djh <> "" Then
                    ' A failed history record stops the batch without setting DialogResult. This
                    ' form opens no transaction, so it does not undo the numbers audited before.
                    If Dj_Operation_History_Add(Ywlx, djh, "审核单据，原单号:" + dh(i), cmbdjbz.Text) = False Then
                        Exit Sub
                    End If
                End If

            Next

            ' Reached only when every number passed without an exception or a failed history
            ' record.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("审核失败！" & vbCrLf & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
