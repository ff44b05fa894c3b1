' Embeds several search and report forms as borderless child forms inside the pages of a tab
' control. The customer search form is embedded while the window loads. Every other page gets its
' form the first time that page is selected, and a page that already holds controls is left as it
' is. Add_Frm_To_Set turns a form into a docked, non-top-level child of a page and shows it. Two
' pages reuse the search forms with a preset filter and run their query before they are embedded.
' Option Compare Text makes the Select Case on tab page names case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Public Class frmreport_zhkh

    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
    End Sub

    ''' <summary>
    ''' Fills the customer page while the form loads, so that page has content before any tab change
    ''' happens. LBmain is only updated when the selected tab changes.
    ''' </summary>
    Private Sub frmreport_all_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '查找窗体
        TabPage_kh.Select()
        Dim f1 As New frmkh_Find
        If f1 Is Nothing OrElse f1.IsDisposed Then
            Exit Sub
        End If
        f1.panmain.Visible = False
        ' The result of Set_Window_Work_State is ignored here, unlike on the TabPage_qkcsx page.
        f1.Set_Window_Work_State("")
        Call Add_Frm_To_Set(Me.TabPage_kh, f1)


    End Sub
    ''' <summary>
    ''' Converts a form into a child that fills the tab page. TopLevel must be False before the form
    ''' is added to Tb.Controls, because a top-level form cannot be added to another control's
    ''' collection.
    ''' </summary>
    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form)
        f.WindowState = System.Windows.Forms.FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        f.Dock = DockStyle.Fill
        f.TopLevel = False
        Tb.Controls.Add(f)
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.Show()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        LBmain.Text = TabControl1.SelectedTab.Text
        ' A page that already has controls keeps its existing form and state, so each page builds
        ' its form at most once.
        If TabControl1.SelectedTab.Controls.Count <> 0 Then Exit Sub
        Select Case TabControl1.SelectedTab.Name
            Case TabPage_kh.Name
                Dim f1 As New frmkh_Find
                If f1 Is Nothing OrElse f1.IsDisposed Then
                    Exit Sub
                End If
                f1.panmain.Visible = False
                f1.Set_Window_Work_State("")
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f1)
            Case TabPage_pf.Name
                Dim f1 As New frmpf_find
                If f1 Is Nothing OrElse f1.IsDisposed Then
                    Exit Sub
                End If
                f1.panmain.Visible = False
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f1)


            Case TabPage_khyszb.Name
                Dim f0 As New frmreport_khyszb
                If f0 Is Nothing OrElse f0.IsDisposed Then
                    Exit Sub
                End If
                f0.Panmain.Visible = False
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f0)


            Case TabPage_khwlmx.Name
                Dim f1 As New frmreport_khysmx
                If f1 Is Nothing OrElse f1.IsDisposed Then
                    Exit Sub
                End If
                f1.Panmain.Visible = False
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f1)


            Case TabPage_khxshz.Name
                Dim f2 As New frmreport_khxshzb
                If f2 Is Nothing OrElse f2.IsDisposed Then
                    Exit Sub
                End If
                f2.Panmain.Visible = False
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f2)

            Case TabPage_khxsmx.Name
                Dim f3 As New frmreport_khxsmxb
                If f3 Is Nothing OrElse f3.IsDisposed Then
                    Exit Sub
                End If
                f3.Panmain.Visible = False
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f3)
            Case TabPage_khxssp.Name
                Dim f3 As New frmreport_khsp
                If f3 Is Nothing OrElse f3.IsDisposed Then
                    Exit Sub
                End If
                f3.Panmain.Visible = False
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f3)

            Case TabPage_spxsjcy.Name
                Dim f4 As New frmreport_sppfjcyb
                If f4 Is Nothing OrElse f4.IsDisposed Then
                    Exit Sub
                End If
                f4.Panmain.Visible = False
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f4)

            Case TabPage_qkcsx.Name
                '查找欠款超上限的客户
                Dim f5 As New frmkh_Find
                If f5 Is Nothing OrElse f5.IsDisposed Then
                    Exit Sub
                End If
                ' If the work state cannot be set, the form is disposed and the page stays empty.
                ' Selecting the page again then retries, because its control count is still zero.
                If f5.Set_Window_Work_State("") = False Then
                    f5.Dispose()
                    Exit Sub
                End If
                ' The form is shown and its query is run through Find_kh before it is embedded, so
                ' the results are already loaded when it appears in the page.
                f5.Show()
                f5.cmbqk.Text = "未结清且超出了欠款上限"
                f5.Find_kh("sql", "")
                f5.panmain.Visible = False
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f5)

            Case TabPage_cqwjqdj.Name
                '查找超期未结清的单据
                Dim f6 As New frmpf_find
                If f6 Is Nothing OrElse f6.IsDisposed Then
                    Exit Sub
                End If
                f6.Show()
                ' Spanning OC_Min_Date to OC_Max_Date removes any date limit. Only the cmbqk
                ' filter and the document display mode then decide which rows Find_sp returns.
                f6.DTPrq1.Value = OC_Min_Date
                f6.DTPrq2.Value = OC_Max_Date
                f6.cmbqk.Text = "未结清且超出了欠款期限"
                f6.Optdispmode_dj.Checked = True
                f6.Find_sp("", "")
                f6.panmain.Visible = False
                Call Add_Frm_To_Set(TabControl1.SelectedTab, f6)

        End Select

    End Sub
End Class
