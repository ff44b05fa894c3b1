' Lets the user pick products from the warehouse passed to the constructor, shown in LBCK, for a
' stock count. BtnFind builds a query from the option buttons, the "not yet counted" check box and
' the search control's filter. Each returned row appends its bkid and a quantity to the public
' arrays, and the form then closes with OK. The caller reads Rec_num, bkid and SL, where Rec_num
' is the last filled index and stays -1 when nothing was found.
Option Compare Text

Imports System.Text
Imports System.Data.OleDb
Imports WindowsApplication1.Mdl_数据库相关
Imports WindowsApplication1.MyProg

Public Class frmkcpd_in_sp
    Private SqlStr As New StringBuilder
    Private Dt As New DataTable
    ''' <summary>
    ''' Starts at -1 so the first row read lands at index 0. It is never reset, so each search keeps
    ''' adding to the same arrays.
    ''' </summary>
    Public Rec_num As Integer = -1
    Public bkid() As Long
    Public SL() As Decimal
    Public Sub New(ByVal pdckname As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '此处添加任何初始化代码。
        SetIcon(Me)
        LBCK.Text = pdckname
    End Sub


    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSL.Text = "0"
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
    End Sub

    Private Sub UC_find_windows_sp1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
        ' Keeps the search panel at least 200 pixels tall, and the form height follows the panel.
        If Pan_find.Height < 200 Then Pan_find.Height = 200
        Me.Height = Pan_find.Top + Pan_find.Height + 50
    End Sub

    Private Sub Find_sp(ByVal Find_Type As String, _
                        Optional ByVal Outform_in_Sqlstr As String = "")

         Dim s As String = ""
        Dim S1 As String = ""
        Dim Rec As OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            SqlStr = New StringBuilder
            ' With this option every product is listed and each gets the quantity typed in txtSL.
            ' Otherwise only products stocked in this warehouse are listed, with their stored
            ' quantity.
            If optkcsl_0.Checked Then
                SqlStr.Append("select [bookinfo].[bkid],品名 " & _
                                        "from [bookinfo]  ")
                If chkno_pd.Checked Then
                    ' Single quotes in the warehouse name are doubled so it stays one SQL string
                    ' literal.
                    s = s + " and [bookinfo].[bkid] not in ( select [bkid] from  [盘点过商品清单] where [仓库]='" & Replace(LBCK.Text, "'", "''") & "' )"
                End If
                Select Case Find_Type.ToLower
                    Case "sql"
                        S1 = UC_find_windows_sp1.Get_SQLstr("", LBCK.Text)
                        If S1 <> "" Then
                            s = s & " and " & S1
                        End If
                    Case "outform_in_sqlstr"
                        ' An outside filter replaces s entirely, which drops the not-yet-counted
                        ' condition.
                        s = Outform_in_Sqlstr
                End Select
                ' Substring(4) drops the four-character " and", so " and X" becomes " where  X".
                If s.StartsWith(" and") Then
                    s = " where " & s.Substring(4)
                End If

                SqlStr.Append(s)
                SqlStr.Append(" order by [bookinfo].[品名] ")
            Else
                SqlStr.Append("select [bookinfo].[bkid],品名,[book仓库].[数量] " & _
                                        "from [bookinfo] left join [book仓库] " & _
                                        "on  [bookinfo].[bkid]=[book仓库].[bkid] ")
                ' The where clause is already open here, so the filters below are appended with "
                ' and" as they stand.
                SqlStr.Append(" where 仓库='" & Replace(LBCK.Text, "'", "''") & "'")
                If chkno_pd.Checked Then
                    s = s + " and [bookinfo].[bkid] not in ( select [bkid] from  [盘点过商品清单] where [仓库]='" & Replace(LBCK.Text, "'", "''") & "' )"
                End If
                Select Case Find_Type.ToLower
                    Case "sql"
                        S1 = UC_find_windows_sp1.Get_SQLstr("", LBCK.Text)
                        If S1 <> "" Then
                            s = s & " and " & S1
                        End If
                    Case "outform_in_sqlstr"
                        s = Outform_in_Sqlstr
                End Select
                SqlStr.Append(s)
                SqlStr.Append(" order by [bookinfo].[品名] ")
            End If

            CNmain.RunSql(SqlStr.ToString, Rec)
            ' Leaving here still runs Finally, which closes the reader and restores the cursor.
            If Not Rec.HasRows Then
                Exit Sub
            Else
                While Rec.Read
                    Rec_num = Rec_num + 1
                    ReDim Preserve bkid(Rec_num)
                    ReDim Preserve SL(Rec_num)
                    bkid(Rec_num) = Rec("bkid")
                    If optkcsl_0.Checked Then
                        Try
                            ' The text is converted to Decimal, and text that does not convert
                            ' gives Nothing, which is 0.
                            SL(Rec_num) = txtSL.Text
                        Catch ex As Exception
                            SL(Rec_num) = Nothing
                        End Try
                    Else
                        SL(Rec_num) = OC_DbFiledVal_Ret_DecimalVal(Rec("数量"))
                    End If
                End While
            End If
        Catch ex As Exception
            MsgBox("列出商品操作出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(Rec) Then
                Rec.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Me.Cursor = Cursors.WaitCursor
        Find_sp("sql")
        ' OK is returned even when nothing matched or the query failed, so callers must check
        ' Rec_num.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
