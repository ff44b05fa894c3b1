' Hosts several report forms inside the tabs of one TabControl, creating each one only when its
' tab is shown with no controls yet. Load embeds the first report into the kcfind tab at once.
' SelectedIndexChanged matches the selected tab's Name against each known tab and embeds a new
' form of the matching type. Add_Frm_To_Set removes the form's window chrome, docks it to fill the
' tab and shows it as a child control, after the caller has hidden that form's own Panmain.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmreport_zhkc
    Private Sub frmreport_all_Load(sender As Object, e As EventArgs) Handles Me.Load
        TabPage_kcfind.Select()

        '先生成一个窗口
        Dim 查子窗口 As New frmreport_spkc
        查子窗口.Panmain.Visible = False '关闭自己的背景面板
        ' Filling this tab during Load means the Controls.Count check in SelectedIndexChanged
        ' skips it later, so it never receives a second copy.
        Add_Frm_To_Set(TabPage_kcfind, 查子窗口)
    End Sub

    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form) '将窗口添加到选项卡
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False '窗口上的控制按钮
        f.FormBorderStyle = FormBorderStyle.None
        f.Dock = DockStyle.Fill
        ' TopLevel must be False before the form is added, because Controls.Add rejects a
        ' top-level form with an ArgumentException.
        f.TopLevel = False
        Tb.Controls.Add(f)
        ' An embedded non-top-level form starts hidden, so it has to be shown explicitly.
        If Not (f Is Nothing) AndAlso Not f.IsDisposed Then f.Show()
    End Sub


    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        LBmain.Text = TabControl1.SelectedTab.Text
        ' A tab that already holds a control keeps its existing form, so going back to it
        ' preserves that report's state instead of building another one.
        If TabControl1.SelectedTab.Controls.Count = 0 Then '保证打开选项卡后会自动加载窗体
            ' Option Compare Text makes these Name comparisons ignore case. A tab that matches no
            ' case stays empty and is checked again each time it is selected.
            Select Case TabControl1.SelectedTab.Name
                Case TabPage_kcfind.Name
                    Dim 查子窗口 As New frmreport_spkc

                    If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
                    查子窗口.Panmain.Visible = False '关闭自己的背景面板
                    Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)
                Case TabPage_kchzb.Name
                    Dim 查子窗口 As New frmreport_spkchzb
                    If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
                    查子窗口.Panmain.Visible = False '关闭自己的背景面板
                    Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)
                Case TabPage_kcmxb.Name
                    Dim 查子窗口 As New frmreport_spkcmxb
                    If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
                    查子窗口.Panmain.Visible = False '关闭自己的背景面板
                    Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)
                Case TabPage_kcbj.Name
                    Dim 查子窗口 As New frmreport_kcbj
                    If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
                    查子窗口.Panmain.Visible = False '关闭自己的背景面板
                    Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)
                Case TabPage_thtx.Name
                    Dim 查子窗口 As New frmreport_thtx
                    If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
                    查子窗口.Panmain.Visible = False '关闭自己的背景面板
                    Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)
                Case TabPage_zxsp.Name
                    Dim 查子窗口 As New frmreport_wxssp
                    If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
                    查子窗口.Panmain.Visible = False '关闭自己的背景面板
                    Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)
                Case TabPage_dbstj.Name
                    Dim 查子窗口 As New frmreport_spdbstjb
                    If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
                    查子窗口.Panmain.Visible = False '关闭自己的背景面板
                    Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)
                Case TabPage_kcdb.Name
                    Dim 查子窗口 As New frmreport_kcdbb
                    If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
                    查子窗口.Panmain.Visible = False '关闭自己的背景面板
                    Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)
                Case TabPage_zhyw.Name
                    Dim 查子窗口 As New frmreport_spzhywbb
                    If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
                    查子窗口.Panmain.Visible = False '关闭自己的背景面板
                    Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' SetIcon is called after InitializeComponent, so it works on a form whose designer controls
    ''' already exist.
    ''' </summary>
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
