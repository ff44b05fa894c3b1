Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' Changes the remark (单据备注) of one saved document; the find windows call Load_dj_bz, show it,
''' and search again after OK.
''' </summary>
Public Class frminput_chg_bz
    Private Dj_Table As String = ""

    ''' <summary>
    ''' Reads the document's remark into the box. False, after a message, when the type has no
    ''' table or the document is not found, so the caller does not show the dialog.
    ''' </summary>
    Public Function Load_dj_bz(ByVal Djbh As String, ByVal DjType As String) As Boolean
        Dim rs As OleDb.OleDbDataReader = Nothing
        Select Case DjType
            Case YwDj_Type.Pd_zsd
                Dj_Table = "盘点单"
            Case YwDj_Type.Pd_ydd
                Dj_Table = "盘点待审核单"
            Case YwDj_Type.Zc_zsd
                Dj_Table = "转仓单"
            Case YwDj_Type.Bs_zsd
                Dj_Table = "报损单"
            Case YwDj_Type.Bs_ydd
                Dj_Table = "报损待审核单"
            Case YwDj_Type.By_zsd
                Dj_Table = "报溢单"
            Case YwDj_Type.By_ydd
                Dj_Table = "报溢待审核单"
            Case YwDj_Type.Db_zsd, YwDj_Type.Db_ydd
                Dj_Table = "调拨单"
            Case YwDj_Type.Jh_zsd
                Dj_Table = "进货总表"
            Case YwDj_Type.Jh_ydd
                Dj_Table = "进货待审核单总表"
            Case YwDj_Type.Pf_zsd
                Dj_Table = "批发总表"
            Case YwDj_Type.Pf_ydd
                Dj_Table = "批发待审核单总表"
            Case YwDj_Type.Lsd, YwDj_Type.Lsthd
                Dj_Table = "零售总表"
            Case Else
                MsgBox("此类单据不能修改备注！")
                Return False
        End Select
        Try
            CNmain.RunSql("select top 1 单据备注 from [" & Dj_Table & "] where 单据编号='" & Djbh.Replace("'", "''") & "'", rs)
            If Not rs.Read Then
                MsgBox("没有找到单据:" & Djbh)
                Return False
            End If
            lbdjbh.Text = Djbh
            Fill_Ywdjbz(cmbbz)
            cmbbz.Text = rs("单据备注").ToString
            Return True
        Catch ex As Exception
            MsgBox("读取单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try
    End Function

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            ' Every row of a document carries its remark, so all rows of the number are updated.
            CNmain.RunSql("update [" & Dj_Table & "] set 单据备注='" & cmbbz.Text.Replace("'", "''") & "' where 单据编号='" & lbdjbh.Text.Replace("'", "''") & "'")
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("修改单据备注失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
