Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' The settings page for other business, hosted in frmset; the goods finder opens it with "排序"
''' for the order its results are shown in (商品查询默认的排序_主, _次 and 排序方向).
''' </summary>
Public Class frmset_qtyw

    Private Sub frmset_qtyw_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cmbsort_main.Text = LOC_Str_default_DOC_FIND_Sort_Main
        cmbsort_sec.Text = LOC_Str_default_DOC_FIND_Sort_Sec
        cmbsort_fx.Text = LOC_Str_default_DOC_FIND_Sort_Fx
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        LOC_Str_default_DOC_FIND_Sort_Main = cmbsort_main.Text
        LOC_Str_default_DOC_FIND_Sort_Sec = cmbsort_sec.Text
        LOC_Str_default_DOC_FIND_Sort_Fx = cmbsort_fx.Text
        write_gsxx()
        MessageBox.Show("保存成功！")
    End Sub

    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Item names the part of the settings the caller is about ("排序" or "" for the whole page).
    ''' </summary>
    Public Sub New(ByVal Item As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        If Item <> "" Then Me.Text = Item
    End Sub
End Class
