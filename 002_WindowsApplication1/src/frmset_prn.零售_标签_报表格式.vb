' Drives the print-template test buttons of a settings dialog: each template button takes a file
' name from its text box and, when that file exists in the application's startup folder, opens the
' matching document form out of sight and has it print with that template. Most follow one order:
' construct, bail out if disposed, optionally switch to view mode, minimize, Show, hide, print,
' then Close. Label templates instead hand a form's grid to the unqualified Prn_Dj. Some paths
' clear the shared Close_Window_Prompt_Flag around Close and set it to True afterwards. Option
' Compare Text makes the string equality below case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg

Partial Public Class frmset_prn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tests the template named in txtby on a frmkcby form; the same steps recur in the handlers
    ''' below, so the notes here apply to them too.
    ''' </summary>
    Private Sub btnsetby_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetby.Click

        Dim Prn_MbFilename As String

        ' Holds a bare file name; it is joined to Application.StartupPath, so a name with a folder
        ' part is read relative to that folder.
        Prn_MbFilename = txtby.Text
        Dim Pre_Cancel_Flag As Boolean = False

        ' An empty text box yields the startup folder followed by a backslash, which names a
        ' directory, and File.Exists returns False for directories, so that case also ends in the
        ' message.
        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As frmkcby

            ' False goes to the constructor here and in most handlers below; frmIC, frmDoc_Find,
            ' frmkh_Find and frmset_hyxcx_order_info take no argument, while frmDOC_Tool,
            ' frmkw_info and frmreport_jbbb get True.
            dj = New frmkcby(False)
            ' Bails out quietly if the new form is already disposed, so nothing is shown or
            ' printed.
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            ' The form is switched to the 查看 state before it is shown; if that fails it has never
            ' been displayed, so it is disposed and the click ends without printing.
            If dj.Set_Window_Work_State("查看") = False Then '+++2014.02.22
                dj.Dispose()
                Return
            End If
            dj.ZF_Flag = False '为换吧同事，标记查看状态
            ' Minimizing before Show keeps the form from appearing at full size in the moment
            ' between Show and hiding it.
            dj.WindowState = FormWindowState.Minimized

            ' Show raises the form's Load event the first time, so whatever the form sets up there
            ' is in place before Prn_Dj runs; the form is then hidden at once.
            dj.Show()
            dj.Visible = False
            ' The first argument picks the document type, By_zsd here; the empty string, True and
            ' the template name are passed on to the form's own print routine.
            dj.Prn_Dj(YwDj_Type.By_zsd, "", True, Prn_MbFilename)
            ' Closing ends the temporary form once printing returns.
            dj.Close()

        End If


    End Sub

    ''' <summary>
    ''' Same flow as the btnsetby handler, using frmkcdb and the Db_zsd document type with the
    ''' template named in txtdb.
    ''' </summary>
    Private Sub btnsetdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetdb.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtdb.Text
        Dim Pre_Cancel_Flag As Boolean = False

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As frmkcdb

            dj = New frmkcdb(False)
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            If dj.Set_Window_Work_State("查看") = False Then '+++2014.02.22
                dj.Dispose()
                Return
            End If
            dj.ZF_Flag = False '为换吧同事，标记查看状态
            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False
            dj.Prn_Dj(YwDj_Type.Db_zsd, "", True, Prn_MbFilename)
            dj.Close()

        End If

    End Sub

    ''' <summary>
    ''' Uses frmqt_crj for the Cj document type; the type goes both to the constructor and to
    ''' Prn_Dj, and there is no view-state step here.
    ''' </summary>
    Private Sub btnsetcj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetcj.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtcj.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim Dj As frmqt_crj

            Dj = New frmqt_crj(YwDj_Type.Cj, False)
            If Dj Is Nothing OrElse Dj.IsDisposed = True Then
                Exit Sub
            End If

            Dj.WindowState = FormWindowState.Minimized

            Dj.Show()
            Dj.Visible = False
            Dj.Prn_Dj(YwDj_Type.Cj, "", True, Prn_MbFilename)
            Dj.Close()

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the Cj handler with YwDj_Type.Rj in both places and the template named in txtrj.
    ''' </summary>
    Private Sub btnsetrj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetrj.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtrj.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim Dj As frmqt_crj

            Dj = New frmqt_crj(YwDj_Type.Rj, False)
            If Dj Is Nothing OrElse Dj.IsDisposed = True Then
                Exit Sub
            End If

            Dj.WindowState = FormWindowState.Minimized

            Dj.Show()
            Dj.Visible = False
            Dj.Prn_Dj(YwDj_Type.Rj, "", True, Prn_MbFilename)
            Dj.Close()

        End If

    End Sub
    ''' <summary>
    ''' Serves both btnsetls and btnsetlsth; the clicked button is told apart by name, and the
    ''' second one passes TH_Flag True, so the same print path runs with that flag set.
    ''' </summary>
    Private Sub btnsetls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetls.Click, btnsetlsth.Click

        ' Under Option Compare Text this name equality ignores case.
        If CType(sender, System.Windows.Forms.Button).Name = btnsetls.Name Then
            Prn_Set_LS(txtls.Text, False, False)
        Else
            Prn_Set_LS(txtlsth.Text, True, False)
        End If
    End Sub
    ''' <summary>
    ''' Tests the template in txt2ls through Prn_Set_2LS, with the test-page flag off.
    ''' </summary>
    Private Sub btnset2ls_Click(sender As Object, e As EventArgs) Handles btnset2ls.Click

        Prn_Set_2LS(txt2ls.Text, False, False)

    End Sub
    ''' <summary>
    ''' Public so other code can test a template with TH_Flag and Prn_Test_Page_Flag of its
    ''' choosing; the buttons in this file pass False for the test-page flag.
    ''' </summary>
    Public Sub Prn_Set_LS(ByVal Prn_MbFilename As String, ByVal TH_Flag As Boolean, ByVal Prn_Test_Page_Flag As Boolean)

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim Dj As frmqt

            Dj = New frmqt(False)
            If Dj Is Nothing OrElse Dj.IsDisposed = True Then
                Exit Sub
            End If

            ' TH_Flag is set before Show, so it is in place when the form loads and when Prn_Dj
            ' runs.
            Dj.TH_Flag = TH_Flag

            Dj.WindowState = FormWindowState.Minimized

            ' Unlike most handlers, the form is not hidden after Show; it stays minimized while
            ' printing.
            Dj.Show()
            ' Passes the fixed string ls000044, 1, True and the template; the last argument False
            ' is the only difference from Prn_Set_2LS.
            Dj.Prn_Dj("ls000044", 1, True, Prn_MbFilename, Prn_Test_Page_Flag, False)
            ' Close_Window_Prompt_Flag is shared state; it is cleared only for this Close and then
            ' set to True regardless of its earlier value.
            Close_Window_Prompt_Flag = False
            Dj.Close()
            Close_Window_Prompt_Flag = True

        End If

    End Sub

    ''' <summary>
    ''' Identical to Prn_Set_LS except that the last argument of Prn_Dj is True.
    ''' </summary>
    Public Sub Prn_Set_2LS(ByVal Prn_MbFilename As String, ByVal TH_Flag As Boolean, ByVal Prn_Test_Page_Flag As Boolean)

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim Dj As frmqt

            Dj = New frmqt(False)
            If Dj Is Nothing OrElse Dj.IsDisposed = True Then
                Exit Sub
            End If

            Dj.TH_Flag = TH_Flag

            Dj.WindowState = FormWindowState.Minimized

            Dj.Show()
            Dj.Prn_Dj("ls000044", 1, True, Prn_MbFilename, Prn_Test_Page_Flag, True)
            Close_Window_Prompt_Flag = False
            Dj.Close()
            Close_Window_Prompt_Flag = True

        End If

    End Sub
    ''' <summary>
    ''' Tests the template in txthycz on frmhyxx_hycz, whose Prn_Dj takes only the empty string,
    ''' True and the template name.
    ''' </summary>
    Private Sub btnsethycz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsethycz.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txthycz.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As frmhyxx_hycz

            dj = New frmhyxx_hycz(False)
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False
            dj.Prn_Dj("", True, Prn_MbFilename)
            dj.Close()

        End If

    End Sub
    ''' <summary>
    ''' frmIC has no view-state step and is printed with fixed sample values rather than a stored
    ''' document.
    ''' </summary>
    Private Sub btnsetickcz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetickcz.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtickcz.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As frmIC

            dj = New frmIC()
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False
            ' The sample passes 12345678, three zeros, the current time, 现金 and the current values
            ' of OC_Curr_Gh and OC_Curr_StoreName before the usual empty string, True and template
            ' name.
            dj.Prn_Dj("12345678", 0, 0, 0, Now, "现金", OC_Curr_Gh, OC_Curr_StoreName, "", True, Prn_MbFilename)
            dj.Close()

        End If

    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the dialog when it was opened with ShowDialog and reports Cancel
    ''' to the caller.
    ''' </summary>
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub
    ''' <summary>
    ''' Label test: the form serves only as the owner of a grid, which is handed to the unqualified
    ''' Prn_Dj with the label kind 商品标签.
    ''' </summary>
    Private Sub btnsetspbq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetspbq.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtspbq.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As New frmDOC_Tool(True)
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False

            ' Prn_Dj runs while the form is still open, so the grid it owns stays alive until
            ' printing returns.
            Prn_Dj(dj.DGV, "商品标签", "", True, Prn_MbFilename)


            dj.Close()

        End If

    End Sub
    ''' <summary>
    ''' Same label path as btnsetspbq, with frmkw_info's dgvkw grid and the 库位标签 kind.
    ''' </summary>
    Private Sub btnsetkwbq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetkwbq.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtkwbq.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As New frmkw_info(True)
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False

            Prn_Dj(dj.dgvkw, "库位标签", "", True, Prn_MbFilename)

            dj.Close()

        End If

    End Sub

    ''' <summary>
    ''' Tests a grid report layout: a two-row sample table is bound to this form's DGVtest and
    ''' printed through frmprndgv.
    ''' </summary>
    Private Sub btnsetreport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetreport.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtreport.Text
        '测试模板
        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then

            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else

            ' Three columns typed Integer, String and String; both sample rows carry 1 in 序号.
            Dim dt As New DataTable
            dt.Columns.Add("序号", GetType(Integer))
            dt.Columns.Add("编号", GetType(String))
            dt.Columns.Add("名称", GetType(String))

            dt.Rows.Add(1, "001", "张三")
            dt.Rows.Add(1, "002", "李四")

            ' Binding first means the grid already has its columns and rows when frmprndgv is
            ' constructed with it.
            DGVtest.DataSource = dt

            Dim Dj As New frmprndgv(DGVtest, "", "测试打印", "")

            If Dj Is Nothing OrElse Dj.IsDisposed = True Then
                Exit Sub
            End If

            Dj.Show()
            Dj.Visible = False

            ' Prn is called with 修改 after Show and hiding, then the form is closed.
            Dj.Prn("修改")

            Dj.Close()

        End If

    End Sub
    ''' <summary>
    ''' Like the btnsetby flow with frmqtsr: view state 查看 is set before Show, and a failure
    ''' disposes the form unshown.
    ''' </summary>
    Private Sub BTNSETqtsr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetqtsr.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtqtsr.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As frmqtsr

            dj = New frmqtsr(False)
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            If dj.Set_Window_Work_State("查看") = False Then '+++2014.02.22
                dj.Dispose()
                Return
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False
            dj.Prn_Dj("", True, Prn_MbFilename)
            dj.Close()

        End If

    End Sub
    ''' <summary>
    ''' Same steps for frmfyzc with the template in txtfyzc.
    ''' </summary>
    Private Sub BTNSETfyzc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetfyzc.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtfyzc.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As frmfyzc

            dj = New frmfyzc(False)
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            If dj.Set_Window_Work_State("查看") = False Then '+++2014.02.22
                dj.Dispose()
                Return
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False
            dj.Prn_Dj("", True, Prn_MbFilename)
            dj.Close()

        End If

    End Sub

    ''' <summary>
    ''' frmhyxx_jf_use prints with 1, True, the template and False, and is not put in view state
    ''' first.
    ''' </summary>
    Private Sub BTNSETJFUse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetJFUse.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtJFUse.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As frmhyxx_jf_use

            dj = New frmhyxx_jf_use(False)
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False
            dj.Prn_Dj(1, True, Prn_MbFilename, False)
            dj.Close()

        End If

    End Sub

    ''' <summary>
    ''' frmreport_jbbb is built with True and printed with 1, True and the template.
    ''' </summary>
    Private Sub BTNSETJbbb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetjbbb.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtjbbb.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As New frmreport_jbbb(True)

            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized
            dj.Show()
            dj.Visible = False
            dj.Prn_Dj(1, True, Prn_MbFilename)
            dj.Close()
        End If


    End Sub

    ''' <summary>
    ''' Opens the help topic 打印帮助.
    ''' </summary>
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click

        Show_Help("打印帮助")

    End Sub

    ''' <summary>
    ''' Customer label test: frmkh_Find runs a search before its grid is handed to Prn_Dj with the
    ''' kind 客户标签.
    ''' </summary>
    Private Sub btnsetkhbq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetkhbq.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtkhbq.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As New frmkh_Find
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            ' The condition 1=0 is never true, so used as a filter it selects no rows; the call
            ' runs after Show and before the form is hidden.
            dj.Find_kh("outform_in_sqlstr", "  1=0")
            dj.Visible = False

            Prn_Dj(dj.DGV, "客户标签", "", True, Prn_MbFilename)


            dj.Close()

        End If

    End Sub

    ''' <summary>
    ''' frmsk_ys follows the common flow with the template from txtyskd.
    ''' </summary>
    Private Sub btnsetyskd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetyskd.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtyskd.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As frmsk_ys

            dj = New frmsk_ys(False)
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False
            dj.Prn_Dj("", True, Prn_MbFilename)
            dj.Close()

        End If

    End Sub

    ''' <summary>
    ''' Frmfk_yf follows the same flow with the template from txtyfkd.
    ''' </summary>
    Private Sub btnsetyfkd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetyfkd.Click

        Dim Prn_MbFilename As String

        Prn_MbFilename = txtyfkd.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As Frmfk_yf

            dj = New Frmfk_yf(False)
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False
            dj.Prn_Dj("", True, Prn_MbFilename)
            dj.Close()

        End If

    End Sub

    ''' <summary>
    ''' Tests the template in txtdgvprn through Prn_Set_dgvprn, with the test-page flag off.
    ''' </summary>
    Private Sub btnsetdgvprn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetdgvprn.Click
        Prn_Set_dgvprn(txtdgvprn.Text, False)
    End Sub

    ''' <summary>
    ''' Public counterpart for grid printing on frmDoc_Find; the form stays minimized rather than
    ''' hidden, and Close_Window_Prompt_Flag is cleared around its Close as in Prn_Set_LS.
    ''' </summary>
    Public Sub Prn_Set_dgvprn(ByVal Prn_MbFilename As String, ByVal Prn_Test_Page_Flag As Boolean)

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim Dj As frmDoc_Find

            Dj = New frmDoc_Find
            If Dj Is Nothing OrElse Dj.IsDisposed = True Then
                Exit Sub
            End If

            Dj.WindowState = FormWindowState.Minimized

            Dj.Show()
            ' The filter 1=0 matches no row, so the print that follows works from an empty search
            ' result.
            Dj.Find_sp("", "1=0")

            Dj.Prn_Dj(1, True, Prn_MbFilename, Prn_Test_Page_Flag)
            Close_Window_Prompt_Flag = False
            Dj.Close()
            Close_Window_Prompt_Flag = True

        End If

    End Sub

    ''' <summary>
    ''' frmset_hyxcx_order_info takes no constructor argument and prints with the empty string, True
    ''' and the template from txtwscorder.
    ''' </summary>
    Private Sub btnsetwscorder_Click(sender As Object, e As EventArgs) Handles btnsetwscorder.Click


        Dim Prn_MbFilename As String

        Prn_MbFilename = txtwscorder.Text

        If System.IO.File.Exists(Application.StartupPath & "\" & Prn_MbFilename) = False Then
            MessageBox.Show(Prn_MbFilename & " 文件不存在，请检查！" & vbCrLf & "注:打印格式文件只能存放在 " & Application.StartupPath)
        Else
            Dim dj As frmset_hyxcx_order_info

            dj = New frmset_hyxcx_order_info()
            If dj Is Nothing OrElse dj.IsDisposed = True Then
                Exit Sub
            End If

            dj.WindowState = FormWindowState.Minimized

            dj.Show()
            dj.Visible = False
            dj.Prn_Dj("", True, Prn_MbFilename)
            dj.Close()

        End If

    End Sub
End Class
