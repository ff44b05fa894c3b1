' Shows two report forms as borderless child forms inside the pages of a tab control. On load, the
' summary report is embedded in its tab. When the selected tab changes, the tab's caption is
' copied to LBmain. If that page has no controls yet, the matching report is created, its Panmain
' is hidden, and it is embedded through Add_Frm_To_Set.
Option Compare Text
Public Class frmreport_zhywy

    Private Sub frmreport_all_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '窗体加载
        Me.TabPage_yjhz.Select()
        Dim f = New frmreport_ywyhzb()
        f.Panmain.Visible = False
        Add_Frm_To_Set(Me.TabPage_yjhz, f)

    End Sub

    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form)
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = FormBorderStyle.None
        f.Dock = System.Windows.Forms.DockStyle.Fill
        ' A form must have TopLevel set to False before it can be added to another control's
        ' Controls collection, so this must come before the Add call.
        f.TopLevel = False
        Tb.Controls.Add(f)
        If (Not f Is Nothing) AndAlso (Not f.IsDisposed) Then
            f.Show()
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        LBmain.Text = Me.TabControl1.SelectedTab.Text
        ' Each tab builds its report only once, while its page is empty, and later visits reuse
        ' the form already embedded.
        If Me.TabControl1.SelectedTab.Controls.Count = 0 Then
            Select Case Me.TabControl1.SelectedTab.Name
                Case Me.TabPage_yjhz.Name
                    Dim frmTmp = New frmreport_ywyhzb()
                    If Not ((Not frmTmp Is Nothing) AndAlso (Not frmTmp.IsDisposed)) Then
                        Exit Sub
                    End If
                    frmTmp.Panmain.Visible = False
                    Add_Frm_To_Set(Me.TabControl1.SelectedTab, frmTmp)
                Case Me.TabPage_yjmx.Name
                    Dim frmTmp = New frmreport_ywymxb()
                    If Not ((Not frmTmp Is Nothing) AndAlso (Not frmTmp.IsDisposed)) Then
                        Exit Sub
                    End If
                    frmTmp.Panmain.Visible = False
                    Add_Frm_To_Set(Me.TabControl1.SelectedTab, frmTmp)

            End Select
        End If

    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。  
        Call MyProg.SetIcon(Me)

    End Sub
End Class
