' Redeems an authorization code typed into txtsqm. It first looks the code up in the 授权码 table to
' get a 工号 (gh), then reads that 工号's 密码 (pwd) from 员工信息 and logs the grant. Only then is the code
' deleted. The dialog returns OK only when both steps succeed, leaving the results in ret_gh and
' ret_pwd for the caller.
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.My_DB

Public Class frmenter_sqm
    ''' <summary>
    ''' Qx is set by the constructor and appears only in the log entry text.
    ''' </summary>
    Private Qx As String = ""
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        ' The lookup runs before the delete, so an invalid code deletes nothing. If the delete
        ' fails, the dialog stays open, but ret_gh and ret_pwd are already filled.
        If sqm_get_gh_pwd(txtsqm.Text) = False Then Exit Sub
        If sqm_delete(txtsqm.Text) = False Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Public ret_gh As String = ""
    Public ret_pwd As String = ""
    Public Sub New(ByVal _Qx As String)
        InitializeComponent()
        SetIcon(Me)
        Qx = _Qx
    End Sub


    Private Sub Btnhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnhelp.Click
        Call Show_Help("商家小程序")
    End Sub

    '授权码信息保存在CNmain
    Private Function sqm_get_gh_pwd(ByVal sqm As String) As Boolean
        Dim strsql As String = ""
        Dim DbReader As OleDb.OleDbDataReader = Nothing
        ' These are cleared first, so any failed lookup leaves both as empty strings.
        ret_gh = "" : ret_pwd = ""
        Try
            ' Single quotes are doubled so the code stays inside the SQL literal. For example,
            ' ab'c becomes 'ab''c'.
            strsql = "select * from 授权码 where 授权码='" & Replace(sqm, "'", "''") & "'"
            CNmain.RunSql(strsql, DbReader)
            If DbReader.HasRows() = False Then
                MessageBox.Show("授权码无效,授权码使用后既失效,请检查") : Return False
            End If
            ' Only the first matching row is read. The reader is closed before the variable is
            ' reused for the second query.
            DbReader.Read() : ret_gh = OC_DbFiledVal_Ret_StrVal(DbReader.Item("工号")) : DbReader.Close()

            strsql = "select 密码 from [员工信息] where [工号]='" & Replace(ret_gh, "'", "''") & "'"
            CNmain.RunSql(strsql, DbReader)
            If DbReader.HasRows() = False Then
                MessageBox.Show("授权码对应的工号不存在,请检查") : Return False
            End If
            DbReader.Read() : ret_pwd = OC_DbFiledVal_Ret_StrVal(DbReader.Item("密码")) : DbReader.Close()
            Call Sysrec_Add(Now(), OC_Curr_Gh, "授权,获取工号【" & ret_gh & "】的【" & Qx & "】权限")
            Return True
        Catch ex As Exception
            MsgBox("授权码使用失败！" & vbCrLf & vbCrLf & ex.Message() & "") : Return False
        Finally
            ' This closes whichever reader is still open, including after the early Return False
            ' paths.
            If Not IsNothing(DbReader) Then DbReader.Close()
        End Try
    End Function

    Private Function sqm_delete(ByVal sqm As String) As Boolean
        Dim strsql As String = ""
        Try
            ' Every row holding this code is removed, so the same code fails the lookup next time.
            strsql = "delete * from 授权码 where 授权码='" & Replace(sqm, "'", "''") & "'"
            CNmain.RunSql(strsql)
            Return True
        Catch ex As Exception
            MsgBox("授权码删除失败！" & vbCrLf & vbCrLf & ex.Message() & "") : Return False
        End Try
    End Function

End Class
