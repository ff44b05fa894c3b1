' Gates a query form on permission checks and shows or hides an item filter area above its grid. A
' Boolean flag records whether the filter control is expanded. Every change to the flag goes
' through the Find_SP_Window_FLag_SetAndRet property, whose setter also resizes the panel, so both
' the Shown handler and the toggle button use the property rather than the field. Option Compare
' Text makes string comparisons, including the work-state Select Case, ignore case.
Option Compare Text

Imports WindowsApplication1.C1.C1Excel

Imports System.Text
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg

Partial Public Class frmqt_find
    Inherits System.Windows.Forms.Form

    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    '字符串变量
    Dim SqlStr As New StringBuilder

    Dim Dt As New DataTable '销售前台列表的DataTable

    '******************注意******************************
    Dim Item_Type As String = "商品" ' 默认为商品

    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

        Call SetIcon(Me)


        ' When this check fails, the form closes at once and the btnchgbz permission below is
        ' never evaluated.
        If OC_Check_Ygqx("零售_查看单据", True, "") = False Then
            Me.Close()
            Exit Sub
        End If


        btnchgbz.Enabled = OC_Check_Ygqx("零售登录", False, "")
    End Sub

    Dim Find_SP_Window_FLag As Boolean = False
    Dim Work_State_str As String = ""  '窗体的工作模式
    ''' <summary>
    ''' Only "单选" changes the grid's selection mode, so other modes keep its current mode. The
    ''' function always returns True.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Work_State_str = _Work_State_str

        Select Case _Work_State_str
            Case "单选"
                BtnSelect_djbh.Visible = True
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Case Else
                BtnSelect_djbh.Visible = False
        End Select


        Return True

    End Function

    Private Sub frmqt_find_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown

        ' Assigning the field's own value through the property forces a redraw, so the panel
        ' matches the initial flag.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
        Call uc_jefw()

    End Sub

    Private Sub btnfind_sp_Click(sender As System.Object, e As System.EventArgs) Handles btnfind_sp.Click
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub

    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(value As Boolean)
            Find_SP_Window_FLag = value
            Call Find_SP_Windows_Disp()
        End Set
    End Property

    ''' <summary>
    ''' The panel height tracks the filter control's bottom edge. For example, Top 40 and Height 120
    ''' give a panel height of 160.
    ''' </summary>
    Private Sub UC_find_windows_sp1_Resize(sender As System.Object, e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

    Private Sub Find_SP_Windows_Disp()
        '查询窗体
        If Find_SP_Window_FLag = False Then
            ' When collapsed, the panel shrinks to Pandj's height; when expanded, it uses the same
            ' bottom-edge formula as the resize handler.
            btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            Pan_find.Height = Pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        End If
    End Sub

End Class
