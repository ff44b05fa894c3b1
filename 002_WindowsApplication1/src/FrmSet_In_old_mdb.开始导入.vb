' Imports data from an older database, either an Access mdb file or a SQL Server database reached
' over OLE DB, into the current main database, but only while the current database is empty. Load
' binds the progress grid to dt and uses Check_Have_Data_Flag to set up the backup and clear
' buttons. btnStartIn_Click blocks the import if data exists, then tests the chosen connection,
' opens OldMDB, checks its schema with Check_OldDB, and runs the IN_* routines in a fixed order.
' The import stops at the first routine that returns False. Option Compare Text makes string
' comparisons case-insensitive, including the database-type match in Load.
Option Compare Text
Imports System.Data.OleDb
Imports System.IO
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyRunTimes
Imports WindowsApplication1.MyYgxx

Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Minimum old-program version, used only in the error message from Check_OldDB.
    ''' </summary>
    Private OldProgramBestNewVer As String = "7.86"
    Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。

        SetIcon(Me)
        ' Checks permission for system settings; when the check returns False, the constructor
        ' asks the form to close.
        If OC_Check_Ygqx("系统设置", True, "") = False Then Close()
    End Sub
    Private Sub FrmSet_Upoldmdb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Progress grid columns: item name, total count and progress. All three are made read-only
        ' below.
        dt.Columns.Add("项目", GetType(String))
        dt.Columns.Add("总数", GetType(Integer))
        dt.Columns.Add("进度", GetType(Integer))
        dgv.DataSource = dt
        dgv.Columns("项目").Width = 200
        dgv.Columns("总数").Width = 150
        dgv.Columns("进度").Width = 150
        dgv.Columns("项目").ReadOnly = True
        dgv.Columns("总数").ReadOnly = True
        dgv.Columns("进度").ReadOnly = True
        ' The backup button is shown only for the Access database type. Because of Option Compare
        ' Text, "Access" also matches.
        Select Case LOC_Str_DbType
            Case "access"
                BtnBak.Visible = True
            Case Else
                BtnBak.Visible = False
        End Select

        ' With no rows in bookinfo there is nothing to back up or clear. If the check errors, it
        ' returns True, so both buttons stay available.
        If Check_Have_Data_Flag() = False Then
            BtnBak.Visible = False
            BtnCls_All_Data.Enabled = False
            BtnCls_All_Data.Text = "无数据，已清空"
        Else
            BtnCls_All_Data.Visible = True
            BtnCls_All_Data.Text = "点击清空所有数据"
        End If

    End Sub

    Private Sub BtnSelectFile_Click_1(sender As Object, e As EventArgs) Handles BtnSelectFile.Click
        Dim file As New OpenFileDialog


        ' The dialog opens at whatever path is currently typed in the box.
        file.InitialDirectory = TxtDbPath.Text
        file.Filter = "主数据库文件、备份文件|bookqt.mdb;bookqt.bak|所有文件|*.*"
        file.FilterIndex = 1

        ' ShowDialog's result is held as an Integer, so 1 stands for DialogResult.OK.
        Dim result As Integer = file.ShowDialog
        file.Dispose()
        Select Case result '(1 = DialogResult.OK, 这里立即获得所选路径和文件
            Case 1
                TxtDbPath.Text = file.FileName
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub Btntestmdb_Click(sender As Object, e As EventArgs) Handles Btntestmdb.Click
        If Test_Link_Mdb(TxtDbPath.Text) = True Then
            MessageBox.Show("打开成功！", "成功", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("打开失败！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Dim dt As New DataTable
    ''' <summary>
    ''' Only whether the query throws matters; the reader is never read. If bookinfo has no 停用
    ''' column, the query fails and the user is told to upgrade the old program first.
    ''' </summary>
    Private Function Check_OldDB(olddb As MyDB) As Boolean
        Dim RD1 As OleDbDataReader = Nothing
        Dim SqlStr As String
        Try
            SqlStr = "select top 1 停用 from bookinfo "

            olddb.RunSql(SqlStr, RD1)


            Return True
        Catch ex As Exception
            MessageBox.Show("当前选中的旧版数据库有误，请先将旧版软件升级到高于" & OldProgramBestNewVer & "版，再进行导入！")
            Return False
        Finally
            If IsNothing(RD1) = False Then RD1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns True when bookinfo holds at least one row. If the query fails, it also returns True,
    ''' so a failed check blocks the import instead of allowing it.
    ''' </summary>
    Private Function Check_Have_Data_Flag() As Boolean
        Dim RD1 As OleDbDataReader = Nothing
        Dim SqlStr As String

        Try
            SqlStr = "select top 1 bkid from bookinfo "

            CNmain.RunSql(SqlStr, RD1)

            Return RD1.HasRows

        Catch ex As Exception
            MessageBox.Show("检测数据失败！" & vbCrLf & ex.Message)
            Return True
        Finally
            If IsNothing(RD1) = False Then RD1.Close()
        End Try
    End Function

    Private Sub btnStartIn_Click(sender As Object, e As EventArgs) Handles btnStartIn.Click
        Dim OldMDB As New MyDB

        Dim RD1 As OleDbDataReader = Nothing
        Try
            ' The import only proceeds into an empty database, so imported records cannot mix with
            ' existing ones.
            If Check_Have_Data_Flag() = True Then
                MessageBox.Show("当前数据库里已经有数据了，不能再导入！" & vbCrLf & "您可以使用工具菜单下的【清空所有数据】功能清除之后再导入")
                Exit Sub
            End If
            If optmdb.Checked = True Then
                If Test_Link_Mdb(TxtDbPath.Text) = False Then
                    MessageBox.Show("打开mdb数据库失败！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Else

                If Test_Link_SQL(TxtSQLServerName.Text, TxtSQLDBname.Text, TxtSQLUsername.Text, TxtSQLPassword.Text) = False Then
                    MessageBox.Show("SQL数据库连接失败！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            ' Answering No cancels before OldMDB is opened.
            If MessageBox.Show("您确认现在开始导入吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            If optmdb.Checked = True Then
                ' Access files open with the fixed user admin and the shared Mdb_Pass. SQL Server
                ' uses the typed server, database and credentials.
                OldMDB.OpenDb("access", TxtDbPath.Text, "admin", Mdb_Pass, "")
            Else
                OldMDB.OpenDb("sqlserveroledb", TxtSQLDBname.Text, TxtSQLUsername.Text, TxtSQLPassword.Text, TxtSQLServerName.Text)
            End If

            If Check_OldDB(OldMDB) = False Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            btnStartIn.Enabled = False
            ' The opening-balance flag is reset to 0 and saved before any data is copied.
            LOA_Int_qcjz_flag = 0
            write_sysinfo_simp_para("期初建帐", LOA_Int_qcjz_flag)
            ' The order matters. SysVal_read runs after categories, settlement methods and
            ' warehouses are imported, before the product imports that follow. An early Exit Sub
            ' leaves the tables imported so far in place.
            If IN_LB(OldMDB) = False Then Exit Sub
            SysVal_read("商品")
            If IN_jsfs(OldMDB) = False Then Exit Sub
            SysVal_read("结算方式")
            If IN_ck(OldMDB) = False Then Exit Sub
            SysVal_read("仓库")
            If IN_sp(OldMDB) = False Then Exit Sub
            If IN_sp_kc(OldMDB) = False Then Exit Sub
            If IN_sp_khjg(OldMDB) = False Then Exit Sub
            If IN_sp_gysjg(OldMDB) = False Then Exit Sub
            If IN_sp_hyzk(OldMDB) = False Then Exit Sub
            If IN_kh(OldMDB) = False Then Exit Sub
            If IN_gys(OldMDB) = False Then Exit Sub
            If IN_hy(OldMDB) = False Then Exit Sub
            If IN_djbh(OldMDB) = False Then Exit Sub
            If IN_crjjr(OldMDB) = False Then Exit Sub
            If IN_Qtsl(OldMDB) = False Then Exit Sub
            If IN_FYZC(OldMDB) = False Then Exit Sub
            If IN_FKD_ZB(OldMDB) = False Then Exit Sub
            If IN_FKD_MX(OldMDB) = False Then Exit Sub
            If IN_SKD_ZB(OldMDB) = False Then Exit Sub
            If IN_SKD_MX(OldMDB) = False Then Exit Sub
            If IN_HYCZJRB(OldMDB) = False Then Exit Sub
            If IN_HYJFB(OldMDB) = False Then Exit Sub
            If IN_JHMXB(OldMDB) = False Then Exit Sub
            If IN_JHZB(OldMDB) = False Then Exit Sub
            If IN_JHyddMXB(OldMDB) = False Then Exit Sub
            If IN_JHyddZB(OldMDB) = False Then Exit Sub
            If IN_PFMXB(OldMDB) = False Then Exit Sub
            If IN_PFZB(OldMDB) = False Then Exit Sub
            If IN_PFYddMXB(OldMDB) = False Then Exit Sub
            If IN_PFYddZB(OldMDB) = False Then Exit Sub

            If IN_HYLBJFSET(OldMDB) = False Then Exit Sub
            If IN_KCDTB(OldMDB) = False Then Exit Sub

            If IN_LSMX(OldMDB) = False Then Exit Sub
            If IN_LSZB(OldMDB) = False Then Exit Sub


            If IN_PDSPFlag(OldMDB) = False Then Exit Sub
            If IN_KCPDD(OldMDB) = False Then Exit Sub
            If IN_KCZCD(OldMDB) = False Then Exit Sub
            If IN_KCBSD(OldMDB) = False Then Exit Sub
            If IN_KCBYD(OldMDB) = False Then Exit Sub

            If IN_zjjrb(OldMDB) = False Then Exit Sub
            If IN_jsfs(OldMDB) = False Then Exit Sub

            Me.Cursor = Cursors.Default

            ' After a successful import, FrmFirstRun collects the remaining settings. Its flag and
            ' title tell the user the system will exit when it closes.
            Dim FrmFirstRun As New FrmFirstRun
            FrmFirstRun.Close_Exit_System_Flag = True
            FrmFirstRun.Text = "数据导入成功，请设置下面项目，完成后系统将自动终止，请重新进入！"
            FrmFirstRun.ShowDialog()
        Catch ex As Exception
            ' Any exception stops the chain and shows its message. Tables imported before the
            ' failure remain.
            Me.Cursor = Cursors.Default
            MessageBox.Show("导入操作失败！" & vbCrLf & ex.Message)
        Finally
            ' The Finally block runs on every exit, including each Exit Sub inside the Try. It
            ' restores the cursor, re-enables the button and closes OldMDB.
            Me.Cursor = Cursors.Default
            btnStartIn.Enabled = True
            If IsNothing(RD1) = False Then RD1.Close()
            If IsNothing(OldMDB) = False Then OldMDB.Close()
        End Try

    End Sub

End Class
