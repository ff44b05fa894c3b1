' Hosts one settings page at a time inside panset, after a permission check in the constructor.
' Clicking a button in panitem highlights it, builds the matching form and embeds it as a child
' that fills panset, disposing the previous page first. CurFrm keeps the embedded page so panel
' resizes can resize it. In offline-sale state, Load hides three of the buttons.
Option Compare Text


Public Class frmset
    Private CurFrm As Form

    Public Sub New()

        InitializeComponent()
        ' If the "系统设置" permission check fails, the constructor closes the form and returns early.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") Then
            Me.Close()
            Return
        End If



    End Sub
    
    ''' <summary>
    ''' Reads company and system info before any page opens; btndjbh, btnhy and btndb are hidden
    ''' while offline sale is active.
    ''' </summary>
    Private Sub frmset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Mdl_读系统表.read_gsxx()
        Mdl_读系统表.Read_sysinfo()
        If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag Then
            btndjbh.Visible = False
            btnhy.Visible = False
            btndb.Visible = False

        End If


    End Sub
    ''' <summary>
    ''' Opens a page from code by running the click handler with the given button. Its Name must
    ''' match a button inside panitem, or the highlighting in Set_Btn_BackColor gets Nothing.
    ''' </summary>
    Public Sub Set_CurFrm(ByVal btnName As Button)
        btnygxx_Click(btnName, Nothing)

    End Sub
    Public Sub btnygxx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnhy.Click, btndb.Click, btnSet_Sp_Find.Click, _
        btnexit.Click, btnsql.Click, btnls.Click, btnqtyw.Click, btnwjsb.Click, btndjbh.Click, BtnOfflineSale.Click, btnscreen2.Click, _
        btnzfbpay.Click, btnwxpay.Click, btnsendesms.Click, btnzzsy.Click
        Dim mname As String
        mname = CType(sender, System.Windows.Forms.Button).Name
        ' Every button, btnexit included, is highlighted before its case runs.
        Set_Btn_BackColor(mname)


        Select Case mname
            Case btnscreen2.Name
                Dim ff As New frmset_screen2
                CurFrm = ff
                Add_Frm_To_Set(CurFrm)
            Case btnzfbpay.Name
                Dim ff As New frmset_pay_zfb
                CurFrm = ff
                Add_Frm_To_Set(CurFrm)

            Case btnwxpay.Name
                Dim ff As New frmset_pay_wx
                CurFrm = ff
                Add_Frm_To_Set(CurFrm)
            Case btnSet_Sp_Find.Name
                Dim f As New FrmSet_sp_find
                ' The search form is embedded without its cancel button or border, so it looks
                ' like part of this window.
                f.Btncancel.Visible = False
                f.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                CurFrm = f
                Add_Frm_To_Set(CurFrm)
            Case btnhy.Name
                Dim f As New frmset_hy
                CurFrm = f
                Add_Frm_To_Set(CurFrm)
            Case btndjbh.Name
                Dim f As New frmset_ywdjbh
                CurFrm = f
                Add_Frm_To_Set(CurFrm)
            Case btndb.Name
                ' Option Compare Text makes this test case-insensitive, so "ACCESS" also picks the
                ' Mdb form.
                If LOC_Str_DbType = "access" Then
                    CurFrm = New frmset_db_select_Mdb(LOC_Str_DbType)
                Else
                    CurFrm = New frmSet_db_select_SQL(LOC_Str_DbType)
                End If
                Add_Frm_To_Set(CurFrm)
            Case btnsql.Name
                CurFrm = New frmset_runsql
                Add_Frm_To_Set(CurFrm)
            Case btnls.Name
                CurFrm = New frmset_LS
                Add_Frm_To_Set(CurFrm)
            Case btnwjsb.Name
                Dim f As New frmset_wjsb
                CurFrm = f
                Add_Frm_To_Set(CurFrm)
            Case btnqtyw.Name
                Dim f As New frmset_qtyw("")
                CurFrm = f
                Add_Frm_To_Set(CurFrm)
            Case BtnOfflineSale.Name
                Dim f As New FrmSet_OffLineSale


                CurFrm = f
                Add_Frm_To_Set(CurFrm)
            Case btnsendesms.Name
                Dim f As New Frmset_SendEsms
                CurFrm = f
                Add_Frm_To_Set(CurFrm)
            Case btnzzsy.Name
                Dim f As New frmset_zzsy
                CurFrm = f
                Add_Frm_To_Set(CurFrm)
            ' Closes the window without replacing the current page.
            Case btnexit.Name
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Replaces panset's contents with f. The old controls are copied to an array before Clear, so
    ''' they can be disposed after they leave the collection. With an empty panel, Count - 1 is -1,
    ''' which gives a zero-length array and nothing to dispose.
    ''' </summary>
    Private Sub Add_Frm_To_Set(ByRef f As Form)
        f.WindowState = FormWindowState.Maximized
        f.Dock = DockStyle.Fill
        Dim olds(panset.Controls.Count - 1) As Control
        panset.Controls.CopyTo(olds, 0)
        panset.Controls.Clear()
        For Each c As Control In olds
            c.Dispose()
        Next
        ' A form must stop being top-level before it can be added as a child control.
        f.TopLevel = False
        panset.Controls.Add(f)

        f.Show()
    End Sub
    Private Sub Set_Btn_BackColor(ByVal Name As String)
        ' Resets every button to transparent, so only the named one stays highlighted.
        Cls_All_Btn_BackColor()

        CType(panitem.Controls(Name), Button).BackColor = Color.LightSteelBlue
        CType(panitem.Controls(Name), Button).FlatAppearance.MouseDownBackColor = Color.LightSteelBlue
        CType(panitem.Controls(Name), Button).FlatAppearance.MouseOverBackColor = Color.LightSteelBlue

    End Sub
    Private Sub Cls_All_Btn_BackColor()
        For Each obj As Object In panitem.Controls
            If TypeOf obj Is Button Then
                CType(obj, Button).BackColor = Color.Transparent
                CType(obj, Button).FlatAppearance.MouseDownBackColor = Color.Transparent
                CType(obj, Button).FlatAppearance.MouseOverBackColor = Color.Transparent
            End If
        Next
    End Sub
    
    
    ''' <summary>
    ''' Sets the page to Normal first, then sizes it to panset so it keeps filling the panel.
    ''' </summary>
    Private Sub panset_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panset.Resize
        If CurFrm Is Nothing Then Return
        CurFrm.WindowState = FormWindowState.Normal
        CurFrm.Size = panset.Size

    End Sub

    Private Sub btnsp_auto_creat_spbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsp_auto_creat_spbh.Click
        ' Opens a separate modal dialog that Using disposes once it closes. It is not embedded in
        ' panset.
        Using f As New frmset_sp_auto_creat_spbh
            If f Is Nothing OrElse f.IsDisposed Then Return

            f.ShowDialog()
        End Using

    End Sub
End Class
