' Approves a batch of documents in one dialog. The constructor joins the given numbers into the
' text box. Either approve button splits them again, passes each number with a received flag to
' Djsh_zc, and logs history for each non-empty result before closing with OK.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Mdl_取单据信息
Public Class frmkczc_djsh

    ''' <summary>
    ''' Business type written with every history entry made by this dialog.
    ''' </summary>
    Dim Ywlx As String = YwDj_Type.Zc_zsd

    Public Sub New(djbh() As String)


        ' 此调用是设计器所必需的。
        InitializeComponent()


        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)

        Me.txtdjbh.Text = ""
        For i As Integer = 0 To djbh.GetUpperBound(0)
            Me.txtdjbh.Text += djbh(i) + ","
        Next

        ' Removes the trailing separator, so {"A","B"} becomes "A,B," and then "A,B".
        Me.txtdjbh.Text = Me.txtdjbh.Text.Trim(",")

        Call Fill_Ywdjbz(cmbdjbz)

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Btnzs_d_js_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzs_already_js.Click, Btnzs_d_js.Click
        Dim dh() As String

        Dim djh As String = ""
        Try

            Dim already_recv As Boolean

            ' The clicked button's name sets the flag passed to Djsh_zc.
            Select Case DirectCast(sender, Button).Name
                Case Btnzs_d_js.Name
                    already_recv = False
                Case btnzs_already_js.Name
                    already_recv = True
            End Select


            Me.Cursor = Cursors.WaitCursor

            dh = Me.txtdjbh.Text.Split(",")

            For i As Integer = 0 To dh.GetUpperBound(0)

                djh = Dj_operation.Dj_operation.Djsh_zc(dh(i), already_recv)

                ' An empty result writes no history entry.
                If djh <> "" Then
                    ' If logging fails, the method returns without OK, and earlier documents stay
                    ' processed.
                    If Dj_Operation_History_Add(Ywlx, djh, "审核单据，原单号:" + dh(i), cmbdjbz.Text) = False Then
                        Exit Sub
                    End If
                End If

            Next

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
