' A tabbed report window that hosts other search and report forms inside its own tab pages. On
' load it selects the product search page and embeds a product search form there. Switching tabs
' later embeds the matching form only when the newly selected page has no controls yet, so each
' page is filled once and keeps its form afterwards. Add_Frm_To_Set turns each form into a
' borderless, docked child control before showing it.
Option Compare Text

Public Class frmreport_zhcg

    Public Sub New()
        InitializeComponent()
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub

    ''' <summary>
    ''' Fills the first page right away, so its later SelectedIndexChanged visit finds one control
    ''' and adds nothing.
    ''' </summary>
    Private Sub frmreport_all_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabPage_spfind.Select()

        '商品查询
        Dim f2 As New frmDoc_Find

        If f2 Is Nothing OrElse f2.IsDisposed Then

        Else
            f2.panmain.Visible = False
            f2.Set_Window_Work_State("")
            Add_Frm_To_Set(TabPage_spfind, f2)
        End If
    End Sub

    ''' <summary>
    ''' Settings must be applied before Controls.Add so the form appears as a borderless child that
    ''' fills the whole tab page.
    ''' </summary>
    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form)
        '把出来的窗体加入到set窗体中
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        f.Dock = System.Windows.Forms.DockStyle.Fill
        ' Has to come before Tb.Controls.Add, because WinForms will not add a top-level form as a
        ' child control.
        f.TopLevel = False
        Tb.Controls.Add(f)
        If f Is Nothing OrElse f.IsDisposed Then

        Else
            f.Show()
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The caption label always follows the text of the selected tab.
        LBmain.Text = TabControl1.SelectedTab.Text

        ' Pages that already hold a control are skipped, so returning to a tab keeps its existing
        ' form and its state.
        If TabControl1.SelectedTab.Controls.Count = 0 Then
            ' Compares tab names; under Option Compare Text this match ignores case, and a name
            ' matching no Case adds nothing.
            Select Case TabControl1.SelectedTab.Name
                Case TabPage_spfind.Name
                    '商品查询
                    Dim f2 As New frmDoc_Find

                    If f2 Is Nothing OrElse f2.IsDisposed Then

                    Else
                        f2.panmain.Visible = False
                        ' Only the product and supplier search forms get Set_Window_Work_State("")
                        ' here; the other forms only have their panel hidden.
                        f2.Set_Window_Work_State("")
                        Add_Frm_To_Set(TabControl1.SelectedTab, f2)
                    End If

                Case TabPage_gysfind.Name 'frmgys_Find
                    '供应商查询
                    Dim f8 As New frmgys_Find

                    If f8 Is Nothing OrElse f8.IsDisposed Then

                    Else
                        f8.panmain.Visible = False
                        f8.Set_Window_Work_State("")
                        Add_Frm_To_Set(TabControl1.SelectedTab, f8)
                    End If

                Case TabPage_jh.Name
                    '进货单
                    Dim f8 As New Frmjh_Find

                    If f8 Is Nothing OrElse f8.IsDisposed Then

                    Else
                        f8.panmain.Visible = False
                        Add_Frm_To_Set(TabControl1.SelectedTab, f8)
                    End If

                Case TabPage_spcghz.Name
                    '商品采购汇总
                    Dim sqr As New frmreport_spcghzb
                    If sqr Is Nothing OrElse sqr.IsDisposed Then

                    Else
                        sqr.Panmain.Visible = False
                        Add_Frm_To_Set(TabControl1.SelectedTab, sqr)
                    End If

                Case TabPage_spcgmx.Name
                    '商品采购明细
                    Dim sqx As New frmreport_spcgmxb
                    If sqx Is Nothing OrElse sqx.IsDisposed Then

                    Else
                        sqx.Panmain.Visible = False
                        Add_Frm_To_Set(TabControl1.SelectedTab, sqx)
                    End If

                Case TabPage_cgph.Name
                    '采购排行
                    Dim cgph As New frmreport_cgph
                    If cgph Is Nothing OrElse cgph.IsDisposed Then

                    Else
                        cgph.Panmain.Visible = False
                        Add_Frm_To_Set(TabControl1.SelectedTab, cgph)
                    End If

                Case TabPage_spjxmx.Name
                    '商品进销明细
                    Dim cgph1 As New frmreport_spjxmx
                    If cgph1 Is Nothing OrElse cgph1.IsDisposed Then

                    Else
                        cgph1.Panmain.Visible = False
                        Add_Frm_To_Set(TabControl1.SelectedTab, cgph1)
                    End If
            End Select
        End If
    End Sub
End Class
