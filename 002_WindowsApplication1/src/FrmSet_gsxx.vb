' Edits the company contact details and, when the program is connected, the machine number and
' database type, which is either "access" or "sqlserveroledb". Load copies the LOC_Str_ globals
' into the text boxes and picks a radio button from the stored DbType setting. Save branches on
' Cur_OffLine_State_Flag. Offline, each field is written as a named setting. Online, the input is
' validated, the globals are updated and write_gsxx is called. The two radio buttons enable the
' set-up button that matches them, and Option Compare Text makes every string comparison here
' ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OffLineSale
Imports WindowsApplication1.MyVal

Public Class FrmSet_gsxx

    ''' <summary>
    ''' When Check_Qx_Flag is True, the "系统设置" permission is checked and the form closes itself if
    ''' that check returns False. Passing False opens the form without the check.
    ''' </summary>
    Public Sub New(Optional ByVal Check_Qx_Flag As Boolean = True)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        If Check_Qx_Flag = True Then
            If OC_Check_Ygqx("系统设置", True, "") = False Then
                Me.Close()
            Else

            End If
        Else

        End If

    End Sub

    Private Sub FrmSet_gsxx_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtgsmc.Text = LOC_Str_gsmc
        Me.txtlxr.Text = LOC_Str_gslxr
        Me.txtdh.Text = LOC_Str_gsdh
        Me.txtsj.Text = LOC_Str_gssj
        Me.txtcz.Text = LOC_Str_gscz
        Me.txthttp.Text = LOC_Str_gshttp
        Me.txtemail.Text = LOC_Str_gse_mail
        Me.txtkhh.Text = LOC_Str_gskhh
        Me.txtzh.Text = LOC_Str_gszh
        Me.txtsh.Text = LOC_Str_gssh
        Me.txtdz.Text = LOC_Str_gsdz
        Dim Dbtype$, MdbFilePath$, SQLServerName$, SQLDBname$, SQLUsername$, SQLPassWord$
        Dbtype = ""
        MdbFilePath = ""
        SQLServerName = ""
        SQLDBname = ""
        SQLUsername = ""
        SQLPassWord = ""
        Dbtype = Read_gsxx_simp_para("DbType")
        MdbFilePath = Read_gsxx_simp_para("数据库路径")
        SQLServerName = Read_gsxx_simp_para("SQLServerName")
        SQLDBname = Read_gsxx_simp_para("SQLDBname")
        SQLUsername = Read_gsxx_simp_para("SQLUsername")
        SQLPassWord = Read_gsxx_simp_para("SQLPassword")
        ' Text comparison means "Access" or "ACCESS" also selects MDB. Any other value, including
        ' an empty one, selects SQL Server.
        If Dbtype = "access" Then
            Me.optdbtype_MDB.Checked = True
        Else
            Me.optdbtype_SQL.Checked = True
        End If

        Me.cmbjqbh.Text = OC_Curr_jqbh
        ' Offline, the database type and machine number are locked, because offline_State_Save
        ' writes only the company fields.
        If Cur_OffLine_State_Flag = True Then
            Me.optdbtype_MDB.Enabled = False
            Me.optdbtype_SQL.Enabled = False
            Me.PanJQBH.Enabled = False
        End If
        ' This call is needed when setting Checked above left the value unchanged, because then no
        ' CheckedChanged event fired to update the buttons.
        Dbtype_Chg()
    End Sub

    ''' <summary>
    ''' This writes settings only. It leaves the LOC_Str_ globals, the database type and the machine
    ''' number as they are.
    ''' </summary>
    Private Sub offline_State_Save()
        write_gsxx_simp_para("公司名称", txtgsmc.Text)
        write_gsxx_simp_para("公司地址", txtdz.Text)
        write_gsxx_simp_para("联系人", txtlxr.Text)
        write_gsxx_simp_para("电话", txtdh.Text)
        write_gsxx_simp_para("传真", txtcz.Text)
        write_gsxx_simp_para("手机", txtsj.Text)
        write_gsxx_simp_para("email", txtemail.Text)
        write_gsxx_simp_para("http", txthttp.Text)
        write_gsxx_simp_para("帐号", txtzh.Text)
        write_gsxx_simp_para("税号", txtsh.Text)
        write_gsxx_simp_para("开户行", txtkhh.Text)
        MessageBox.Show("保存完成！")
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The checks run in order: empty machine number, then unknown machine number, then the
    ''' database link. Any failure exits before a global is changed, so nothing is partly saved.
    ''' </summary>
    Private Sub Link_State_Save()
        Dim New_DbType$, Cur_DbType$
        If Me.cmbjqbh.Text = "" Then
            MessageBox.Show("机器编号不可以为空，请先选择！")
            Exit Sub
        End If

        If Check_Jqbh_Exist_Flag(Me.cmbjqbh.Text) = False Then
            MessageBox.Show("机器编号:" & Me.cmbjqbh.Text & " 不存在，需要重新选择当前机器的编号!")
            Exit Sub
        End If

        Cur_DbType = LOC_Str_DbType
        New_DbType = ""
        If Me.optdbtype_MDB.Checked Then
            New_DbType = "access"
        Else
            New_DbType = "sqlserveroledb"
        End If

        ' The link is tested only when the type changes. For example, with the current type
        ' "access" and SQL selected, Test_Link("sqlserveroledb") is called, while keeping the same
        ' type skips the test.
        If Cur_DbType <> New_DbType Then
            If Test_Link(New_DbType) = False Then
                MessageBox.Show("数据库设置不正确，请先点击【设置】按钮进行设置！")
                Exit Sub
            End If
        End If


        LOC_Str_gsmc = Me.txtgsmc.Text
        LOC_Str_gslxr = Me.txtlxr.Text
        LOC_Str_gsdh = Me.txtdh.Text
        LOC_Str_gssj = Me.txtsj.Text
        LOC_Str_gscz = Me.txtcz.Text
        LOC_Str_gshttp = Me.txthttp.Text
        LOC_Str_gse_mail = Me.txtemail.Text
        LOC_Str_gskhh = Me.txtkhh.Text
        LOC_Str_gszh = Me.txtzh.Text
        LOC_Str_gssh = Me.txtsh.Text
        LOC_Str_gsdz = Me.txtdz.Text


        OC_Curr_jqbh = Me.cmbjqbh.Text

        ' The globals, including the database type, are all assigned before write_gsxx is called.
        LOC_Str_DbType = New_DbType
        ' A nonzero LOC_Int_first_run marks the first run. In that case the flag is reset to 0 and
        ' the save finishes without the restart prompt, even if the type changed.
        If LOC_Int_first_run = 0 Then
            write_gsxx()
            ' A type change closes CNsys and ends the process, so Read_Jqbh_Default_Info and
            ' DialogResult are never reached on that path.
            If Cur_DbType <> LOC_Str_DbType Then
                MessageBox.Show("您已改变了当前的数据库类型，软件将自动退出，请重新进入软件！")
                CNsys.Close()
                End
            Else
                MessageBox.Show("保存完成！")
            End If
        Else
            LOC_Int_first_run = 0
            write_gsxx()
            MessageBox.Show("保存完成！")
        End If
        Read_Jqbh_Default_Info()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Btnsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        If Cur_OffLine_State_Flag = True Then
            offline_State_Save()
        Else
            Link_State_Save()
        End If

    End Sub

    ''' <summary>
    ''' "access" tests the file at LOC_Str_dbpath plus "\" plus Main_Mdb_Filename. Every other value
    ''' tests SQL Server using the stored LOC_Str_SQL globals, not anything typed on this form.
    ''' </summary>
    Private Function Test_Link(ByVal New_DbType As String) As Boolean
        Dim DbType As String
        DbType = New_DbType
        Select Case DbType
            Case "access"
                Test_Link = Test_Link_Mdb(LOC_Str_dbpath + "\" + Main_Mdb_Filename)
            Case Else
                Test_Link = Test_Link_SQL(LOC_Str_SQLServerName, LOC_Str_SQLDBname, LOC_Str_SQLUsername, LOC_Str_SQLPassword)
        End Select
    End Function

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnset_mdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnset_mdb.Click
        Dim Dbtype$
        ' IIf returns Object, which is converted to String here. The dialog receives the type
        ' currently selected on the form, not the saved type.
        Dbtype = IIf(Me.optdbtype_MDB.Checked = True, "access", "sqlserveroledb")
        Mdb_Db_Select(True, False, Dbtype)
    End Sub

    Private Sub btnset_sql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnset_sql.Click
        Dim Dbtype$
        Dbtype = IIf(Me.optdbtype_MDB.Checked = True, "access", "sqlserveroledb")
        SQL_Db_Select(Dbtype)
    End Sub

    ''' <summary>
    ''' Enter acts like Tab. Focus moves forward to the next tab-stop control, including nested
    ''' ones, and wraps from the last control back to the first.
    ''' </summary>
    Private Sub txtgsmc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtgsmc.KeyDown, txtdh.KeyDown, txtsj.KeyDown, txtcz.KeyDown, txthttp.KeyDown, txtemail.KeyDown, txtkhh.KeyDown, txtzh.KeyDown, txtsh.KeyDown, txtdz.KeyDown, txtlxr.KeyDown, optdbtype_MDB.KeyDown, optdbtype_SQL.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("首次使用软件")
    End Sub

    Private Sub btnjqbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjqbh.Click
        Dim jqbh$ = Me.cmbjqbh.Text
        Dim F As New WindowsApplication1.FrmSet_Jqbh_default
        ' This guards against a dialog that disposed itself during construction, for example by
        ' closing in its constructor as this form can.
        If F Is Nothing OrElse F.IsDisposed Then
            Exit Sub
        End If
        ' The machine number is replaced only when the dialog returns OK. Cancelling keeps the
        ' current text.
        If (F.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Me.cmbjqbh.Text = F.Get_jqbh
        End If
        F.Dispose()
    End Sub

    ''' <summary>
    ''' When one option is checked, exactly the matching set-up button is enabled. If neither is
    ''' checked, both buttons keep their previous state.
    ''' </summary>
    Private Sub Dbtype_Chg()
        If optdbtype_MDB.Checked = True Then
            btnset_mdb.Enabled = True
            btnset_sql.Enabled = False
        End If
        If optdbtype_SQL.Checked = True Then
            btnset_mdb.Enabled = False
            btnset_sql.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons raise this event, for the one becoming unchecked as well as the one
    ''' becoming checked. Dbtype_Chg gives the same result either way.
    ''' </summary>
    Private Sub optdbtype_MDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optdbtype_MDB.CheckedChanged, optdbtype_SQL.CheckedChanged
        Dbtype_Chg()
    End Sub

    Private Sub BtnOffLine_Set_Db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnhelp_mdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhelp_mdb.Click
        Show_Help("mdb数据库")
    End Sub

    Private Sub btnhelp_sql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhelp_sql.Click
        Show_Help("sql数据库")
    End Sub
End Class
