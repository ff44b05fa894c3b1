' Embeds many separate query and report forms as borderless child windows inside the tab pages of
' TabControl1, creating each one only when its page is first needed. On load, TabPage_SpFind is
' filled with a frmDoc_Find straight away. After that, each tab change copies the tab's text into
' LBmain. If the selected page has no controls yet, the handler builds the form that matches the
' page's Name, hides that form's main panel and passes it to Add_Frm_To_Set, which turns it into a
' docked, non-top-level child and shows it. An embedded form stays on its page, so later visits
' reuse it with whatever state it had.
Option Compare Text

Imports WindowsApplication1.MyProg

Public Class frmreport_zhcx

    ''' <summary>
    ''' Fills TabPage_SpFind directly at load with the same steps its branch in the tab-change
    ''' handler uses. Once the page holds this form, that handler's control-count check skips it, so
    ''' a second frmDoc_Find is never built for it.
    ''' </summary>
    Private Sub frmreport_all_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabPage_SpFind.Select()
        Dim f_spfind As New frmDoc_Find
        ' If the new instance is missing or disposed, the handler leaves and the page stays empty.
        If f_spfind Is Nothing OrElse f_spfind.IsDisposed Then
            Exit Sub
        End If
        ' The embedded form's panmain is hidden so it does not show inside the tab page.
        ' Set_Window_Work_State gets an empty string, as it does for the other forms that take
        ' this call.
        f_spfind.panmain.Visible = False
        f_spfind.Set_Window_Work_State("")
        Add_Frm_To_Set(TabPage_SpFind, f_spfind)
    End Sub

    ''' <summary>
    ''' Turns a form into a child control of a tab page. TopLevel must be False before
    ''' Tb.Controls.Add, because WinForms refuses to add a top-level form to a control collection.
    ''' Removing the border and control box and docking with Fill makes the form look like part of
    ''' the page and resize with it. Neither parameter is reassigned, so ByRef has no effect on the
    ''' caller's variables.
    ''' </summary>
    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form)
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = FormBorderStyle.None
        f.Dock = DockStyle.Fill
        f.TopLevel = False
        Tb.Controls.Add(f)
        ' The form is shown only if it still exists and is not disposed once it has been added to
        ' the page.
        If Not (f Is Nothing OrElse f.IsDisposed) Then
            f.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every tab change. LBmain is updated each time, but a form is built only for pages
    ''' that are still empty.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        LBmain.Text = TabControl1.SelectedTab.Text

        ' A count of zero means the page has not been filled yet. After Add_Frm_To_Set the page
        ' holds one control, the form. Returning to that tab skips this block and shows the same
        ' instance with its filters and results intact.
        If TabControl1.SelectedTab.Controls.Count = 0 Then
            ' Pages are matched by their Name property. If a page's name matches no Case, it gets
            ' no form and stays empty, so this check runs again on every later visit to it.
            Select Case TabControl1.SelectedTab.Name
                Case TabPage_SpFind.Name
                    Dim f_spfind As New frmDoc_Find
                    If f_spfind Is Nothing OrElse f_spfind.IsDisposed Then
                        Exit Sub
                    End If
                    f_spfind.panmain.Visible = False
                    ' Only some branches call Set_Window_Work_State. The others just hide the main
                    ' panel before embedding.
                    f_spfind.Set_Window_Work_State("")
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_spfind)
                ' From here on, each branch follows the same pattern with its own form type:
                ' create it, stop if it is unusable, hide its main panel, embed it in the selected
                ' page.
                Case TabPage_spkc.Name
                    Dim f_spkc As New frmreport_spkc
                    If f_spkc Is Nothing OrElse f_spkc.IsDisposed Then
                        Exit Sub
                    End If
                    f_spkc.Panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_spkc)
                Case TabPage_Lsjr.Name
                    Dim f_lsjr As New frmqt_find
                    If f_lsjr Is Nothing OrElse f_lsjr.IsDisposed Then
                        Exit Sub
                    End If
                    f_lsjr.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_lsjr)
                Case TabPage_crj.Name
                    Dim f_crj As New frmqt_crj_find
                    If f_crj Is Nothing OrElse f_crj.IsDisposed Then
                        Exit Sub
                    End If
                    f_crj.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_crj)
                Case TabPage_jybb.Name
                    Dim f_jybb As New frmreport_jybb
                    If f_jybb Is Nothing OrElse f_jybb.IsDisposed Then
                        Exit Sub
                    End If
                    f_jybb.Panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_jybb)
                Case TabPage_hyFind.Name
                    Dim f_hyFind As New frmhyxx_find
                    If f_hyFind Is Nothing OrElse f_hyFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_hyFind.panmain.Visible = False
                    f_hyFind.Set_Window_Work_State("")
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_hyFind)
                Case TabPage_khfind.Name
                    Dim f_khFind As New frmkh_Find
                    If f_khFind Is Nothing OrElse f_khFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_khFind.panmain.Visible = False
                    f_khFind.Set_Window_Work_State("")
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_khFind)
                Case TabPage_pf.Name
                    Dim f_pFind As New frmpf_find
                    If f_pFind Is Nothing OrElse f_pFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_pFind.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_pFind)
                Case TabPage_gysfind.Name
                    Dim f_gysFind As New frmgys_Find
                    If f_gysFind Is Nothing OrElse f_gysFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_gysFind.panmain.Visible = False
                    f_gysFind.Set_Window_Work_State("")
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_gysFind)
                Case TabPage_jh.Name
                    Dim f_jhFind As New Frmjh_Find
                    If f_jhFind Is Nothing OrElse f_jhFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_jhFind.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_jhFind)
                Case TabPage_pd.Name
                    Dim f_pdFind As New FrmKcpd_Find
                    If f_pdFind Is Nothing OrElse f_pdFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_pdFind.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_pdFind)
                Case TabPage_bs.Name
                    Dim f_bsFind As New frmkcbs_Find
                    If f_bsFind Is Nothing OrElse f_bsFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_bsFind.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_bsFind)
                Case TabPage_by.Name
                    Dim f_byFind As New frmkcby_Find
                    If f_byFind Is Nothing OrElse f_byFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_byFind.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_byFind)
                Case TabPage_zc.Name
                    Dim f_zcFind As New frmkczc_admin
                    ' The nested TabControl1 of frmkczc_admin is switched to button-style tabs.
                    ' This happens before the null and disposed check, unlike the other branches,
                    ' which touch the form only after that check.
                    f_zcFind.TabControl1.Appearance = TabAppearance.Buttons
                    If f_zcFind Is Nothing OrElse f_zcFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_zcFind.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_zcFind)
                Case TabPage_db.Name
                    Dim f_dbFind As New frmkcdb_find
                    If f_dbFind Is Nothing OrElse f_dbFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_dbFind.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_dbFind)
                Case TabPage_skd.Name
                    Dim f_skdFind As New frmsk_find
                    If f_skdFind Is Nothing OrElse f_skdFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_skdFind.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_skdFind)
                Case TabPage_fkd.Name
                    Dim f_fkdFind As New Frmfk_find
                    If f_fkdFind Is Nothing OrElse f_fkdFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_fkdFind.panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_fkdFind)
                Case TabPage_qtsr.Name
                    Dim f_qtsrFind As New frmqtsr_find
                    If f_qtsrFind Is Nothing OrElse f_qtsrFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_qtsrFind.PanMain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_qtsrFind)
                Case TabPage_fyzc.Name
                    Dim f_fyzcFind As New frmfyzc_find
                    If f_fyzcFind Is Nothing OrElse f_fyzcFind.IsDisposed Then
                        Exit Sub
                    End If
                    f_fyzcFind.PanMain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_fyzcFind)
                Case TabPage_jbbb.Name
                    ' Only frmreport_jbbb is built through a constructor that takes an argument,
                    ' here True. Every other form uses its parameterless New.
                    Dim f_jbbb As New frmreport_jbbb(True)
                    If f_jbbb Is Nothing OrElse f_jbbb.IsDisposed Then
                        Exit Sub
                    End If
                    f_jbbb.Panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_jbbb)
                Case TabPage_spjxmx.Name
                    Dim f_spjxmx As New frmreport_spjxmx
                    If f_spjxmx Is Nothing OrElse f_spjxmx.IsDisposed Then
                        Exit Sub
                    End If
                    f_spjxmx.Panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_spjxmx)
                ' frmIC hides Panmain like the report forms above it and skips
                ' Set_Window_Work_State.
                Case TabPage_IC.Name
                    Dim f_IC As New frmIC
                    If f_IC Is Nothing OrElse f_IC.IsDisposed Then
                        Exit Sub
                    End If
                    f_IC.Panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_IC)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' InitializeComponent runs first so the designer's TabControl1, tab pages and LBmain exist
    ''' before SetIcon is called with this form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
    End Sub

End Class
