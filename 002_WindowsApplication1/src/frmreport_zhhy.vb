' Hosts several report and query forms as pages of one tabbed window, creating each embedded form
' only the first time its tab is shown. The load handler fills the first tab at once. The
' tab-change handler builds the form for any other tab that is still empty. Both routes end in
' Add_Frm_To_Set, which turns an ordinary form into a borderless child that fills its tab page.
' Some tabs run a preset query before the form is embedded, so the tab opens with results already
' loaded.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmreport_zhhy
    ''' <summary>
    ''' Fills the first tab at startup, so a later switch back to it finds the page non-empty and
    ''' does not build a second copy.
    ''' </summary>
    Private Sub frmreport_all_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabPage_hyFind.Select()
        Dim conds As New frmhyxx_find
        If conds Is Nothing OrElse conds.IsDisposed = True Then
            Exit Sub
        End If
        conds.panmain.Visible = False
        ' Unlike the tab-change branches, this path does not check the Boolean that
        ' Set_Window_Work_State returns.
        conds.Set_Window_Work_State("")

        Me.Add_Frm_To_Set(Me.TabPage_hyFind, conds)
    End Sub
    ''' <summary>
    ''' The settings below let a form sit inside another control instead of opening as its own
    ''' window.
    ''' </summary>
    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form)
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        f.Dock = DockStyle.Fill
        ' TopLevel must be False before the Controls.Add call, because WinForms rejects adding a
        ' top-level form to another control's collection.
        f.TopLevel = False
        Tb.Controls.Add(f)
        If f Is Nothing OrElse f.IsDisposed = True Then
        Else
            ' A non-top-level form stays hidden after being added, so Show is needed to make it
            ' appear inside the tab.
            f.Show()
        End If
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Copies the caption of the selected tab into the header label.
        LBmain.Text = TabControl1.SelectedTab.Text
        ' An empty tab has never been filled. A tab that already holds a form keeps it, so its
        ' fields and results stay as the user left them.
        If TabControl1.SelectedTab.Controls.Count = 0 Then
            Select Case TabControl1.SelectedTab.Name
                Case TabPage_hyFind.Name
                    Dim frm As New frmhyxx_find
                    If frm Is Nothing OrElse frm.IsDisposed = True Then
                        Exit Sub
                    End If
                    frm.panmain.Visible = False
                    frm.Set_Window_Work_State("")
                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, frm)
                Case TabPage_Sr.Name
                    Dim conds As New frmhyxx_find
                    If conds Is Nothing OrElse conds.IsDisposed = True Then
                        Exit Sub
                    End If
                    ' If Set_Window_Work_State returns False, the new form is disposed and the tab
                    ' is left empty. The next selection of this tab then tries again.
                    If conds.Set_Window_Work_State("") = False Then conds.Dispose() : Exit Sub
                    conds.Show()
                    ' Sets both the start and end month and day controls to today before the query
                    ' runs. For example, on 14 March the months are 3 and 3 and the days are 14
                    ' and 14.
                    conds.NUDsr_month_start.Value = Today.Month
                    conds.NUDsr_month_end.Value = Today.Month
                    conds.NUDsr_day_start.Value = Today.Day
                    conds.NUDsr_day_end.Value = Today.Day
                    conds.chkfindsr.Checked = True
                    ' The query runs while the form is still its own window, before panmain is
                    ' hidden and the form is embedded.
                    conds.Find_hy("sql", "")
                    conds.panmain.Visible = False

                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, conds)
                Case Me.TabPage_wxf.Name
                    Dim frm As New frmhyxx_find
                    If frm Is Nothing OrElse frm.IsDisposed = True Then
                        Exit Sub
                    End If
                    If frm.Set_Window_Work_State("") = False Then frm.Dispose() : Exit Sub
                    frm.Show()
                    ' This tab differs from the one above only in the preset: it ticks
                    ' chkwxf_out_day instead of setting dates, then runs the same Find_hy call.
                    frm.chkwxf_out_day.Checked = True
                    frm.Find_hy("sql", "")
                    frm.panmain.Visible = False
                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, frm)
                Case Me.TabPage_yetjb.Name
                    Dim frm As New frmreport_hyyetjb
                    If frm Is Nothing OrElse frm.IsDisposed = True Then
                        Exit Sub
                    End If
                    frm.Panmain.Visible = False
                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, frm)

                Case Me.TabPage_hyczxfmx.Name
                    Dim frm As New frmhyxx_hycz_find
                    If frm Is Nothing OrElse frm.IsDisposed = True Then
                        Exit Sub
                    End If
                    frm.panmain.Visible = False
                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, frm)

                Case Me.TabPage_gwhz_hy.Name

                    Dim conds As New frmreport_hy_gwhz_hy
                    If conds Is Nothing OrElse conds.IsDisposed = True Then
                        Exit Sub
                    End If
                    conds.Panmain.Visible = False
                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, conds)
                Case Me.TabPage_gwhz_sp.Name
                    Dim conds As New frmreport_hy_gwhz_sp
                    If conds Is Nothing OrElse conds.IsDisposed = True Then
                        Exit Sub
                    End If
                    conds.Panmain.Visible = False
                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, conds)
                Case Me.TabPage_gwmx.Name
                    Dim conds As New frmreport_hy_gwmx
                    If conds Is Nothing OrElse conds.IsDisposed = True Then
                        Exit Sub
                    End If
                    conds.Panmain.Visible = False
                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, conds)
                Case Me.TabPage_jfhz.Name
                    Dim conds As New frmreport_hy_jfhzb
                    If conds Is Nothing OrElse conds.IsDisposed = True Then
                        Exit Sub
                    End If
                    conds.Panmain.Visible = False
                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, conds)
                Case Me.TabPage_jfmx.Name
                    Dim conds As New frmreport_hy_jfmxb
                    If conds Is Nothing OrElse conds.IsDisposed = True Then
                        Exit Sub
                    End If
                    conds.Panmain.Visible = False
                    Me.Add_Frm_To_Set(Me.TabControl1.SelectedTab, conds)
                ' Tabs with no matching case are left empty.
                Case Else
            End Select
        End If
    End Sub
#Region "--------------------------- 设置 程序窗体图标-------------------------"
    '*******************************************************************************************************************
    Public Sub New()
        InitializeComponent()
        ' Called after InitializeComponent so that the form's controls already exist when the icon
        ' is set.
        SetIcon(Me) '设置 程序窗体图标
    End Sub
    '***************************************************************************************************************

#End Region
   
End Class
