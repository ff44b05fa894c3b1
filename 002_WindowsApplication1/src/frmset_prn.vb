' A settings form for print-template (.frx) file names, one text box per document type plus a
' number-format choice. Load copies the shared LOC_Str_PrnFile_* values into the boxes, and OK
' copies them back and calls write_gsxx. One browse handler fills whichever box belongs to the
' clicked button. Each preview handler checks that the template exists in the startup folder,
' opens the matching document form hidden in view state, prints through its Prn_Dj, then closes
' it. Option Compare Text makes every string comparison here case-insensitive, including the
' button Name matches.
Option Compare Text
Imports System.Drawing.Printing
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工

Partial Public Class frmset_prn
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' The permission check runs after the controls exist; when OC_Check_Ygqx returns False the
        ' form closes itself and the rest of the constructor is skipped.
        SetIcon(Me)
        If OC_Check_Ygqx("打印设置", True, "") = False Then Me.Close() : Exit Sub
    End Sub
    ''' <summary>
    ''' Returns only the bare file name, because every preview handler rebuilds the path as
    ''' Application.StartupPath &amp; "\" &amp; name; on cancel it returns "".
    ''' </summary>
    Private Function Select_Mb_FileName() As String
        Dim myopen As New OpenFileDialog()
        myopen.InitialDirectory = Application.StartupPath()
        myopen.Filter = "打印格式文件 *.frx|*.frx"
        myopen.FilterIndex = 1
        ' ShowDialog's DialogResult is stored as an Integer, so the comparison with 1 below is the
        ' OK result.
        Dim add As Integer = myopen.ShowDialog()
        myopen.Dispose()
        If add = 1 Then
            ' Picking StartupPath\sub\ls.frx yields "ls.frx", so the folder is dropped and later
            ' lookups search the startup folder directly.
            Return IO.Path.GetFileName(myopen.FileName) '不含路径的文件名
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' One handler serves every browse button; the sender's Name picks the text box, and each
    ''' listed button has its own branch.
    ''' </summary>
    Private Sub btnselectpath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnselectls.Click, btnselectlsth.Click, btnselectzc.Click, btnselectpd.Click, btnselectjh.Click, btnselectjhth.Click, btnselectjhtk.Click, btnselectpf.Click, btnselectpfth.Click, btnselectpftk.Click, btnselectbs.Click, btnselectby.Click, btnselectdb.Click, btnselectcj.Click, btnselectrj.Click, btnselecthycz.Click, btnselectspbq.Click, btnselectreport.Click, btnselectqtsr.Click, btnselectfyzc.Click, btnselectJFUse.Click, btnselectjbbb.Click, btnselectkhbq.Click, btnselectsjyd.Click, btnselectickcz.Click, btnselectkwbq.Click, btnselectyskd.Click, btnselectyfkd.Click, btnselect2ls.Click, btnselectdgvprn.Click, btnselectwscorder.Click
        Dim file_name As String = Select_Mb_FileName()
        ' An empty result means the dialog was cancelled, so the box keeps its previous value.
        If Not file_name = "" Then
            Dim objName As String = CType(sender, Button).Name
            If objName = btnselectsjyd.Name Then
                txtsjyd.Text = file_name
            ElseIf objName = btnselectls.Name Then
                txtls.Text = file_name
            ElseIf objName = btnselectlsth.Name Then
                txtlsth.Text = file_name
            ElseIf objName = btnselectzc.Name Then
                txtzc.Text = file_name
            ElseIf objName = btnselectpd.Name Then
                txtpd.Text = file_name
            ElseIf objName = btnselectjh.Name Then
                txtjh.Text = file_name
            ElseIf objName = btnselectjhth.Name Then
                txtjhth.Text = file_name
            ElseIf objName = btnselectjhtk.Name Then
                txtjhtk.Text = file_name
            ElseIf objName = btnselectpf.Name Then
                txtpf.Text = file_name
            ElseIf objName = btnselectpfth.Name Then
                txtpfth.Text = file_name
            ElseIf objName = btnselectpftk.Name Then
                txtpftk.Text = file_name
            ElseIf objName = btnselectbs.Name Then
                txtbs.Text = file_name
            ElseIf objName = btnselectby.Name Then
                txtby.Text = file_name
            ElseIf objName = btnselectdb.Name Then
                txtdb.Text = file_name
            ElseIf objName = btnselectcj.Name Then
                txtcj.Text = file_name
            ElseIf objName = btnselectrj.Name Then
                txtrj.Text = file_name
            ElseIf objName = btnselecthycz.Name Then
                txthycz.Text = file_name
            ElseIf objName = btnselectickcz.Name Then
                txtickcz.Text = file_name
            ElseIf objName = btnselectspbq.Name Then
                txtspbq.Text = file_name
            ElseIf objName = btnselectreport.Name Then
                txtreport.Text = file_name
            ElseIf objName = btnselectqtsr.Name Then
                txtqtsr.Text = file_name
            ElseIf objName = btnselectfyzc.Name Then
                txtfyzc.Text = file_name
            ElseIf objName = btnselectJFUse.Name Then
                txtJFUse.Text = file_name
            ElseIf objName = btnselectjbbb.Name Then
                txtjbbb.Text = file_name
            ElseIf objName = btnselectkhbq.Name Then
                txtkhbq.Text = file_name
            ElseIf objName = btnselectkwbq.Name Then
                txtkwbq.Text = file_name
            ElseIf objName = btnselectyskd.Name Then
                txtyskd.Text = file_name
            ElseIf objName = btnselectyfkd.Name Then
                txtyfkd.Text = file_name
            ElseIf objName = btnselect2ls.Name Then
                txt2ls.Text = file_name
            ElseIf objName = btnselectdgvprn.Name Then
                txtdgvprn.Text = file_name
            ElseIf objName = btnselectwscorder.Name Then
                txtwscorder.Text = file_name
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the on-screen boxes are filled here; the shared values stay unchanged until OK is
    ''' pressed.
    ''' </summary>
    Private Sub frmset_prnset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtls.Text = LOC_Str_PrnFile_ls
        txt2ls.Text = LOC_Str_PrnFile_2ls
        txtlsth.Text = LOC_Str_PrnFile_lsth
        txtzc.Text = LOC_Str_PrnFile_zc
        txtpd.Text = LOC_Str_PrnFile_pd
        txtjh.Text = LOC_Str_PrnFile_jh
        txtjhth.Text = LOC_Str_PrnFile_jhth
        txtjhtk.Text = LOC_Str_PrnFile_jhtk
        txtpf.Text = LOC_Str_PrnFile_pf
        txtpfth.Text = LOC_Str_PrnFile_pfth
        txtpftk.Text = LOC_Str_PrnFile_pftk
        txtbs.Text = LOC_Str_PrnFile_bs
        txtby.Text = LOC_Str_PrnFile_by
        txtdb.Text = LOC_Str_PrnFile_db
        txtcj.Text = LOC_Str_PrnFile_cj
        txtrj.Text = LOC_Str_PrnFile_rj
        txthycz.Text = LOC_Str_PrnFile_hycz
        txtickcz.Text = LOC_Str_PrnFile_ickcz
        txtspbq.Text = LOC_Str_PrnFile_spbq
        txtreport.Text = LOC_Str_PrnFile_report
        txtqtsr.Text = LOC_Str_PrnFile_qtsr
        txtfyzc.Text = LOC_Str_PrnFile_fyzc
        txtJFUse.Text = LOC_Str_PrnFile_JFUse
        txtjbbb.Text = LOC_Str_PrnFile_Jbbb
        txtkhbq.Text = LOC_Str_PrnFile_khbq
        txtsjyd.Text = LOC_Str_PrnFile_sjyd
        txtkwbq.Text = LOC_Str_PrnFile_kwbq
        txtyskd.Text = LOC_Str_PrnFile_yskd
        txtyfkd.Text = LOC_Str_PrnFile_yfkd
        txtwscorder.Text = LOC_Str_PrnFile_wsc_order

        ' Clearing first keeps the list at exactly these four patterns, one to four decimals,
        ' however often Load runs; with "0.00", 0.5 formats as "0.50".
        cmbprn_zk_xsd.Items.Clear()
        cmbprn_zk_xsd.Items.Add("0.0")
        cmbprn_zk_xsd.Items.Add("0.00")
        cmbprn_zk_xsd.Items.Add("0.000")
        cmbprn_zk_xsd.Items.Add("0.0000")
        ' The stored pattern is shown as the combo text, so the saved value is what appears even
        ' when the user typed it rather than picking it.
        cmbprn_zk_xsd.Text = LOC_Str_Prn_Zk_Xsd
        txtdgvprn.Text = LOC_Str_PrnFile_dgv
    End Sub

    ''' <summary>
    ''' All assignments finish before write_gsxx is called, so anything it reads from these shared
    ''' variables already holds the edited values.
    ''' </summary>
    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click
        '保存
        LOC_Str_PrnFile_ls = txtls.Text
        LOC_Str_PrnFile_2ls = txt2ls.Text
        LOC_Str_PrnFile_lsth = txtlsth.Text
        LOC_Str_PrnFile_zc = txtzc.Text
        LOC_Str_PrnFile_pd = txtpd.Text
        LOC_Str_PrnFile_jh = txtjh.Text
        LOC_Str_PrnFile_jhth = txtjhth.Text
        LOC_Str_PrnFile_jhtk = txtjhtk.Text
        LOC_Str_PrnFile_pf = txtpf.Text
        LOC_Str_PrnFile_pfth = txtpfth.Text
        LOC_Str_PrnFile_pftk = txtpftk.Text
        LOC_Str_PrnFile_bs = txtbs.Text
        LOC_Str_PrnFile_by = txtby.Text
        LOC_Str_PrnFile_db = txtdb.Text
        LOC_Str_PrnFile_cj = txtcj.Text
        LOC_Str_PrnFile_rj = txtrj.Text
        LOC_Str_PrnFile_hycz = txthycz.Text
        LOC_Str_PrnFile_ickcz = txtickcz.Text
        LOC_Str_PrnFile_spbq = txtspbq.Text
        LOC_Str_PrnFile_report = txtreport.Text
        LOC_Str_PrnFile_qtsr = txtqtsr.Text
        LOC_Str_PrnFile_fyzc = txtfyzc.Text
        LOC_Str_PrnFile_JFUse = txtJFUse.Text
        LOC_Str_PrnFile_Jbbb = txtjbbb.Text
        LOC_Str_PrnFile_khbq = txtkhbq.Text
        LOC_Str_PrnFile_sjyd = txtsjyd.Text
        LOC_Str_PrnFile_kwbq = txtkwbq.Text
        LOC_Str_PrnFile_yskd = txtyskd.Text
        LOC_Str_PrnFile_yfkd = txtyfkd.Text
        LOC_Str_Prn_Zk_Xsd = cmbprn_zk_xsd.Text
        LOC_Str_PrnFile_dgv = txtdgvprn.Text
        LOC_Str_PrnFile_wsc_order = txtwscorder.Text
        Me.Cursor = Cursors.WaitCursor

        write_gsxx()

        Me.Cursor = Cursors.Default
        MessageBox.Show("保存成功！")
        ' Setting DialogResult closes a form shown with ShowDialog and reports OK to its caller;
        ' cancelling never reaches this line, so the shared values stay as loaded.
        MyBase.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Purchase buttons: the plain button uses TH_Flag False, and the other two use True; only the
    ''' third passes jh_cjtzd to the constructor. Prn_Dj always receives Jh_zsd.
    ''' </summary>
    Private Sub btnsetjh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetjh.Click, btnsetjhth.Click, btnsetjhtk.Click
        '查看进货单
        Dim prnfile, Yw_Type As String
        Dim TH_Flag As Boolean
        ' With these defaults a sender that matches no branch leaves prnfile empty, and the
        ' existence check below then stops the preview.
        prnfile = "" : Yw_Type = ""
        Dim objName As String = CType(sender, Button).Name
        If objName = btnsetjh.Name Then
            prnfile = txtjh.Text : TH_Flag = False : Yw_Type = Mdl_全局变量.YwDj_Type.Jh_zsd
        ElseIf objName = btnsetjhth.Name Then
            prnfile = txtjhth.Text : TH_Flag = True : Yw_Type = Mdl_全局变量.YwDj_Type.Jh_zsd
        ElseIf objName = btnsetjhtk.Name Then
            prnfile = txtjhtk.Text : TH_Flag = True : Yw_Type = Mdl_全局变量.YwDj_Type.jh_cjtzd
        End If
        ' The template must sit directly in the startup folder; "jh.frx" is looked up as
        ' StartupPath\jh.frx. An empty box checks StartupPath\ itself, which is a folder, so
        ' File.Exists is False and the message appears.
        If Not IO.File.Exists(Application.StartupPath & "\" & prnfile) Then
            MessageBox.Show(prnfile & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
            Exit Sub
        End If
        Dim frm_jh As New Frmjh(Yw_Type, False)
        ' Guards against a form that closed or disposed itself while being constructed, such as
        ' after a failed check of its own.
        If frm_jh Is Nothing OrElse frm_jh.IsDisposed Then Exit Sub
        ' If the form refuses the view state, it is disposed here because it was never shown and
        ' so will never be closed.
        If frm_jh.Set_Window_Work_State("查看", False) = False Then
            frm_jh.Dispose()
            Exit Sub
        End If
        frm_jh.TH_Flag = TH_Flag : frm_jh.ZF_Flag = False
        ' The form is shown so its Load work runs, then hidden at once; minimising first keeps it
        ' from appearing on screen in between.
        frm_jh.WindowState = FormWindowState.Minimized : frm_jh.Show() : frm_jh.Visible = False
        ' The empty second argument and True are passed as given; the last argument is the
        ' template chosen in this dialog.
        frm_jh.Prn_Dj(Mdl_全局变量.YwDj_Type.Jh_zsd, "", True, prnfile)
        ' The hidden helper form is closed as soon as printing returns.
        frm_jh.Close()
    End Sub
    ''' <summary>
    ''' Same flow as the purchase preview: the TH buttons set TH_Flag True, the TK button also
    ''' passes Pf_cjtzd to the constructor, and Prn_Dj always receives Pf_zsd.
    ''' </summary>
    Private Sub BTNSETPF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNSETPF.Click, BTNSETPFTH.Click, btnsetpftk.Click
        Dim prnfile, Yw_Type As String
        Dim TH_Flag As Boolean
        prnfile = "" : Yw_Type = ""
        Dim objName As String = CType(sender, Button).Name
        If objName = BTNSETPF.Name Then
            prnfile = txtpf.Text : TH_Flag = False : Yw_Type = YwDj_Type.Pf_zsd
        ElseIf objName = BTNSETPFTH.Name Then
            prnfile = txtpfth.Text : TH_Flag = True : Yw_Type = YwDj_Type.Pf_zsd
        ElseIf objName = btnsetpftk.Name Then
            prnfile = txtpftk.Text : TH_Flag = True : Yw_Type = YwDj_Type.Pf_cjtzd
        End If
        If Not IO.File.Exists(Application.StartupPath & "\" & prnfile) Then
            MessageBox.Show(prnfile & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
            Exit Sub
        End If
        Dim frm_pf As New frmpf(Yw_Type, False)
        If frm_pf Is Nothing OrElse frm_pf.IsDisposed Then Exit Sub
        If frm_pf.Set_Window_Work_State("查看") = False Then
            frm_pf.Dispose()
            Exit Sub
        End If

        frm_pf.TH_Flag = TH_Flag : frm_pf.ZF_Flag = False
        frm_pf.WindowState = FormWindowState.Minimized : frm_pf.Show() : frm_pf.Visible = False
        frm_pf.Prn_Dj(YwDj_Type.Pf_zsd, "", True, prnfile)
        frm_pf.Close()
    End Sub

    ''' <summary>
    ''' Single-button preview: Yw_TJ False is passed to the constructor, and the view state is
    ''' requested with a second True argument.
    ''' </summary>
    Private Sub btnsetpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetpd.Click
        Dim prnfile As String = txtpd.Text
        Dim Yw_TJ As Boolean = False
        If Not IO.File.Exists(Application.StartupPath & "\" & prnfile) Then
            MessageBox.Show(prnfile & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
            Exit Sub
        End If
        Dim frm_pd As New frmkcpd(Yw_TJ)
        If frm_pd Is Nothing OrElse frm_pd.IsDisposed Then Exit Sub
        If frm_pd.Set_Window_Work_State("查看", True) = False Then
            frm_pd.Dispose()
            Exit Sub
        End If
        ' ZF_Flag is cleared before showing, as in the other document previews.
        frm_pd.ZF_Flag = False
        frm_pd.WindowState = FormWindowState.Minimized : frm_pd.Show() : frm_pd.Visible = False
        frm_pd.Prn_Dj(Mdl_全局变量.YwDj_Type.Pd_zsd, "", True, prnfile)
        frm_pd.Close()
    End Sub
    ''' <summary>
    ''' Follows the same check, show-hidden, print and close order, but sets no ZF_Flag before
    ''' printing.
    ''' </summary>
    Private Sub btnsetsjyd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetsjyd.Click
        Dim prnfile As String = txtsjyd.Text
        Dim Yw_TJ As Boolean = False
        If Not IO.File.Exists(Application.StartupPath & "\" & prnfile) Then
            MessageBox.Show(prnfile & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
            Exit Sub
        End If
        ' The constructor receives False through Yw_TJ, as in the other single-button previews.
        Dim frm_sjyd As New frmsjyd_input(Yw_TJ)
        If frm_sjyd Is Nothing OrElse frm_sjyd.IsDisposed Then Exit Sub
        If frm_sjyd.Set_Window_Work_State("查看") = False Then
            frm_sjyd.Dispose()
            Exit Sub
        End If
        frm_sjyd.WindowState = FormWindowState.Minimized : frm_sjyd.Show() : frm_sjyd.Visible = False
        frm_sjyd.Prn_Dj(Mdl_全局变量.YwDj_Type.Sjyd, "", True, prnfile)
        frm_sjyd.Close()

    End Sub
    ''' <summary>
    ''' Preview for the txtzc template; an empty or missing file name stops at the existence check
    ''' before any form is created.
    ''' </summary>
    Private Sub btnsetzc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetzc.Click
        Dim prnfile As String = txtzc.Text
        Dim Yw_TJ As Boolean = False
        If Not IO.File.Exists(Application.StartupPath & "\" & prnfile) Then
            MessageBox.Show(prnfile & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
            Exit Sub
        End If
        Dim frm_zc As New frmkczc(Yw_TJ)
        If frm_zc Is Nothing OrElse frm_zc.IsDisposed Then Exit Sub
        ' The one-argument view-state call matches the sale and sjyd previews; only the purchase
        ' and pd previews pass a second argument.
        If frm_zc.Set_Window_Work_State("查看") = False Then
            frm_zc.Dispose()
            Exit Sub
        End If

        frm_zc.ZF_Flag = False
        frm_zc.WindowState = FormWindowState.Minimized : frm_zc.Show() : frm_zc.Visible = False
        frm_zc.Prn_Dj(Mdl_全局变量.YwDj_Type.Zc_zsd, "", True, prnfile)
        frm_zc.Close()

    End Sub

    ''' <summary>
    ''' Same pattern again, printing with Bs_zsd and the txtbs template.
    ''' </summary>
    Private Sub btnsetbs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetbs.Click
        '库存报损
        Dim prnfile As String = txtbs.Text
        Dim Yw_TJ As Boolean = False
        If Not IO.File.Exists(Application.StartupPath & "\" & prnfile) Then
            MessageBox.Show(prnfile & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
            Exit Sub
        End If
        Dim frm_bs As New frmkcbs(Yw_TJ)
        If frm_bs Is Nothing OrElse frm_bs.IsDisposed Then Exit Sub
        If frm_bs.Set_Window_Work_State("查看") = False Then
            frm_bs.Dispose()
            Exit Sub
        End If

        ' ZF_Flag is set False before Show, so the form is loaded with it already cleared.
        frm_bs.ZF_Flag = False
        frm_bs.WindowState = FormWindowState.Minimized : frm_bs.Show() : frm_bs.Visible = False
        frm_bs.Prn_Dj(Mdl_全局变量.YwDj_Type.Bs_zsd, "", True, prnfile)
        ' Closing right after Prn_Dj means a later preview builds a fresh form rather than reusing
        ' this one.
        frm_bs.Close()
    End Sub


End Class
