' Holds the state of an input user control and two properties that configure it from outside.
' Setting Set_Dwbh, for the three Pf document types, asks KH for the unit's default pricing
' values, shows them in a menu caption and resets which pricing item is checked. Both properties
' then match the two return-quantity menu items' visibility to Th_Flag. Option Compare Text makes
' the string comparisons here case-insensitive.
Option Compare Text

Imports System
Imports System.Text
Imports System.Data
Imports WindowsApplication1.My.Resources
Imports System.Data.SqlClient

Partial Public Class UC_input_key
    Inherits System.Windows.Forms.UserControl

    Public Already_Find_bkid As Int64 = 0
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New Text.StringBuilder
    Dim Dt As New Data.DataTable

    Dim Dwbh As String = ""
    Dim Dj_Val_type As String = ""
    Dim Dj_Val_Yxjy As String = ""
    Dim Dgv_Name As String = ""
    Dim CkName As String = ""

    Dim SP As New Class_SP
    Dim KH As New Class_Kh

    Public Sub Work() Handles Me.Event_LostRetBkid ' SubA 处理该事件
    End Sub

    Dim bhtm_get_focus_flag As Boolean = False

    Public Sub New()
        InitializeComponent()

        ' The labels start empty rather than with their designer text.
        lbspxx.Text = ""
        lbtxm.Text = ""
        lbmc.Text = ""
        lbdj.Text = ""
        lbkc.Text = ""
        lbjhzk.Text = ""
        lbzhjh.Text = ""
    End Sub

    Property Set_Th_Flag As Boolean
        Get
            Return Th_Flag
        End Get
        Set(value As Boolean)
            Th_Flag = value
            ' The two menu items are hidden together when Th_Flag is False and shown together
            ' otherwise.
            If Th_Flag = False Then
                Me.Line退货数量超过可退数ToolStripMenuItem.Visible = False
                Me.退货数量超过可退数ToolStripMenuItem.Visible = False
            Else
                Me.Line退货数量超过可退数ToolStripMenuItem.Visible = True
                Me.退货数量超过可退数ToolStripMenuItem.Visible = True
            End If
        End Set
    End Property

    Property Set_Dwbh As String
        Get
            Return Dwbh
        End Get
        Set(value As String)
            Dwbh = value

            Select Case DjType
                Case Mdl_全局变量.YwDj_Type.Pf_zsd, Mdl_全局变量.YwDj_Type.Pf_ydd, Mdl_全局变量.YwDj_Type.Pf_cjtzd

                    KH.Get_kh_DefaultDjType(Dwbh, Dj_Val_type, Dj_Val_Yxjy)

                    Dim Val_type As String = ""
                    Val_type = Dj_Val_type

                    ' With Dj_Val_Yxjy "是" the caption ends "【type】、优先记忆价"; any other value ends
                    ' it at "【type】".
                    Me.按客户信息中设定的定价方式ToolStripMenuItem.Text = "按客户信息中设定的定价方式 " _
                                                                                & "【" & Dj_Val_type & "】" _
                                                                                & IIf(Dj_Val_Yxjy = "是", "、优先记忆价", "")

                    If Loc_str_input_ZK_pfd <> "" Then
                        Val_type = Loc_str_input_ZK_pfd
                    End If


                    MenuZk_Cancel_Select()

                    ' An empty Dwbh has no customer settings to use, so the check falls back to
                    ' 批发折扣1.
                    If Dwbh <> "" Then 按客户信息中设定的定价方式ToolStripMenuItem.Checked = True Else 批发折扣1ToolStripMenuItem.Checked = True

            End Select

            ' Runs for every document type, including those not matched by the Select, so
            ' visibility always follows Th_Flag.
            If Th_Flag = False Then
                Me.Line退货数量超过可退数ToolStripMenuItem.Visible = False
                Me.退货数量超过可退数ToolStripMenuItem.Visible = False
            Else
                Me.Line退货数量超过可退数ToolStripMenuItem.Visible = True
                Me.退货数量超过可退数ToolStripMenuItem.Visible = True
            End If
        End Set
    End Property

End Class
