' Partial form class holding the designer-side members: a Dispose override and the WithEvents
' fields for the form's controls. Option Compare Text makes string comparisons in this file, such
' as = and Like, ignore case.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base class still releases the form's own resources even if
        ' disposing the component container throws.
        Try
            ' Managed components are disposed only when disposing is True. When it is False, other
            ' managed objects must not be touched. The Nothing check covers forms whose container
            ' was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and the child controls, so it has
            ' to run on every path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to each control's events. If a field is reassigned,
    ''' those handlers move to the new instance.
    ''' </summary>
    Friend WithEvents lkbjfhzb As System.Windows.Forms.LinkLabel
    Friend WithEvents lkbgwmx As System.Windows.Forms.LinkLabel
    Friend WithEvents lkbgwhz_sp As System.Windows.Forms.LinkLabel
    Friend WithEvents lkbgwhz_hy As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbstorename As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtwxopenid As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkwxhy As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage_wxhy As System.Windows.Forms.TabPage
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnget_tjr As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txttjr As System.Windows.Forms.TextBox
    Friend WithEvents lbsysset_hy_fl As System.Windows.Forms.LinkLabel
    Friend WithEvents txtwxsession_key As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown returns a Decimal clamped to its Minimum and Maximum, so code reading it
    ''' never sees an out-of-range value.
    ''' </summary>
    Friend WithEvents nudqtdjsje_zf_bfb_val As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents chkqtjsje_zf_xz As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtfwh_openid As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents panxgsp_win As System.Windows.Forms.Panel
    Friend WithEvents Panxgsp_sp As System.Windows.Forms.Panel
    Friend WithEvents Panxgsp_type As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons are mutually exclusive only among siblings in the same container. Which of
    ''' them form a group therefore depends on the panel each is placed in.
    ''' </summary>
    Friend WithEvents Optxgsp_lb As System.Windows.Forms.RadioButton
    Friend WithEvents Optxgsp_sp As System.Windows.Forms.RadioButton
    Friend WithEvents Panxgsp_lb As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents btnxgsp_lb_select_allrow As System.Windows.Forms.Button
    Friend WithEvents btnxgsp_lb_select_fx As System.Windows.Forms.Button
    Friend WithEvents btnxgsp_lb_select_cancel As System.Windows.Forms.Button
    ''' <summary>
    ''' The DataGridView's rows and selection are reached through this field. Cancelling selection
    ''' and selecting all rows both act on its SelectedRows.
    ''' </summary>
    Friend WithEvents dgvxgsp_lb As System.Windows.Forms.DataGridView
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Like the other radio buttons, these two exclude each other only if they share one parent
    ''' container.
    ''' </summary>
    Friend WithEvents optrqlx_yinl As System.Windows.Forms.RadioButton
    Friend WithEvents optrqlx_yangl As System.Windows.Forms.RadioButton
    Friend WithEvents cmbbj As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cmbnj As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cmbxx As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtljjf As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents btnhy_xfsz_bfb_js_xsd As System.Windows.Forms.Button

    '会员卡号

    '****************************************************************
    ' 用于标示是否是显示信息
    ' False 普通的录入会员信息
    ' True 显示会员信息(查看信息)
    '****************************************************************
End Class
