' Holds the program's two shared database connections and opens them. CNsys is always opened as an
' Access file at a fixed path. CNmain is opened either as Access or as the server type chosen by
' LOC_Str_DbType. Opening the main database runs in a loop: each failure shows the error and then
' one of the two connection-setting dialogs, and a confirmed dialog leads to another attempt.
' Option Compare Text makes the "access" match case-insensitive.
Option Compare Text
Imports System.Windows.Forms
Imports System.Data.OleDb

Module Mdl_数据库相关
    ''' <summary>
    ''' Main business database; it is public, so other modules, such as the abnormal-settlement
    ''' code, run their queries through this same object.
    ''' </summary>
    Public CNmain As New MyDB
    ''' <summary>
    ''' System database; the temporary-save routines read and write through it.
    ''' </summary>
    Public CNsys As New MyDB

    Public Function DbSys_open() As Boolean
        Try

            ' The argument order, as in the server call further down, is type, database, user
            ' name, password and server; an Access file needs only its path and password.
            CNsys.OpenDb("access", MyVal.Mdl_全局常量.Sys_Mdb_PathFilename, "", MyRunTimes.Mdl_加密.Mdb_Pass, "")

            Return True
        Catch ex As Exception
            MessageBox.Show("系统文件打开失败，请检测是否存在此文件: " & vbCrLf & MyVal.Mdl_全局常量.Sys_Mdb_PathFilename, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 主数据库连接操作
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DbMain_open() As Boolean
        Do
            Try
                Select Case LOC_Str_DbType
                    Case "access"
                        CNmain.OpenDb("access", LOC_Str_dbpath & "\" & MyVal.Mdl_全局常量.Main_Mdb_Filename, "", MyRunTimes.Mdl_加密.Mdb_Pass, "")
                    Case Else
                        ' For server types, the server link is checked first. Declining to
                        ' reconfigure returns False. Accepting leaves the Try through Exit Try and
                        ' falls into the settings dialog below, with no error message.
                        If OffLineSale.Mdl_断网销售.Check_Link_Dbsys_Server() = False Then
                            If MessageBox.Show("主数据库连接失败，您现在要重新设置服务器连接吗？", "连接", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                                Return False
                            End If
                            Exit Try
                        End If
                        CNmain.OpenDb(LOC_Str_DbType, LOC_Str_SQLDBname, LOC_Str_SQLUsername, LOC_Str_SQLPassword, LOC_Str_SQLServerName)
                End Select

                Return True
            Catch ex As Exception
                MessageBox.Show("主数据库连接失败，需要重新设置！" & vbCrLf & ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Try
                Select Case LOC_Str_DbType
                    Case "access"
                        ' A confirmed dialog restarts the loop, so the connection is tried again
                        ' with the new settings. Cancelling runs End, which terminates the whole
                        ' application instead of returning.
                        If Mdb_Db_Select(False, False, LOC_Str_DbType) = True Then
                            Continue Do
                        Else
                            End
                        End If

                    Case Else
                        If SQL_Db_Select(LOC_Str_DbType) = True Then
                            Continue Do
                        Else
                            End
                        End If
                End Select

                Return False
            Catch ex As Exception
                ' An exception from the settings dialog itself stops the retries and returns
                ' False.
                MessageBox.Show("重新设置连接失败！" & vbCrLf & ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try

        Loop
    End Function

    ''' <summary>
    ''' 数据库连接窗口[mdb]
    ''' </summary>
    ''' <param name="PanBak_Show_Flag">是否显示备份控件组panel</param>
    ''' <param name="Btnrestore_Show_Flag"></param>
    ''' <param name="NewDbType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Mdb_Db_Select(ByVal PanBak_Show_Flag As Boolean, _
                                  ByVal Btnrestore_Show_Flag As Boolean, _
                                  ByVal NewDbType As String) As Boolean
        Dim fm As New frmset_db_select_Mdb(NewDbType)
        fm.btnclose.Visible = True
        fm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        fm.panbak.Visible = PanBak_Show_Flag
        fm.btnrestore.Visible = Btnrestore_Show_Flag
        ' Shrinks the window so that it ends at the top of the backup panel.
        fm.Height = fm.panbak.Top

        fm.StartPosition = FormStartPosition.CenterScreen
        ' Only an OK result counts as a confirmed new setting; any other way of closing the dialog
        ' returns False.
        If fm.ShowDialog = Windows.Forms.DialogResult.OK Then
            fm.Close()
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' 数据库连接窗口[sql]
    ''' </summary>
    ''' <param name="NewDbType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SQL_Db_Select(ByVal NewDbType As String) As Boolean
        Dim fm As New frmSet_db_select_SQL(NewDbType)
        fm.btnclose.Visible = True
        fm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        fm.StartPosition = FormStartPosition.CenterScreen
        If fm.ShowDialog = Windows.Forms.DialogResult.OK Then
            fm.Close()
            Return True
        End If

        Return False
    End Function

End Module
