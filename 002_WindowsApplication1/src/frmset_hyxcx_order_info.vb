' Declares part of a designer-generated Windows Forms form whose hosted controls are WithEvents
' fields, so handlers can bind to them with Handles clauses. A few private text fields and a
' public property hold order values that members of the form can share. The constructor runs
' InitializeComponent before any other setup, and the Dispose override releases the component
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmset_hyxcx_order_info
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is Friend, so code in the same assembly can reach it directly; because it is
    ''' WithEvents, assigning a new instance to the field moves any Handles-bound handlers to that
    ''' instance.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbhykh As System.Windows.Forms.Label
    Friend WithEvents btn_chgto_exit As System.Windows.Forms.Button
    Friend WithEvents btn_chgto_qxdd As System.Windows.Forms.Button
    Friend WithEvents btnend As System.Windows.Forms.Button
    Friend WithEvents lbthmoney As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents panthmoney As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnjj As System.Windows.Forms.Button
    Friend WithEvents btnmsg_send_ytj As System.Windows.Forms.Button
    ''' <summary>
    ''' The separator below divides the three send items from the history item.
    ''' </summary>
    Friend WithEvents ContextMenuStrip_msg As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 发送订单已受理消息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 发送订单已调价消息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 发送活动消息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 查看客户消息历史ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvpt As System.Windows.Forms.DataGridView
    Friend WithEvents panpt As System.Windows.Forms.Panel
    Friend WithEvents btnlookptdj As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnprn_pt As System.Windows.Forms.Button
    Friend WithEvents btntalk As System.Windows.Forms.Button
    Friend WithEvents lbstorename As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbckname As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnchg_ckname As System.Windows.Forms.Button
    Friend WithEvents btnchg_address As System.Windows.Forms.Button
    Friend WithEvents lblocksj As System.Windows.Forms.Label
    Friend WithEvents chklock As System.Windows.Forms.CheckBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents lbsd_xsbj As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lbsd_xsnj As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lbsd_xsdh As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lbsd_xsxm As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lbsd_mc As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lbsd_djbh As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbsd_xx As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents lbrec_tel As Label
    Friend WithEvents lbrec_xm As Label

    ''' <summary>
    ''' These start as empty strings rather than Nothing, so comparisons and concatenations on them
    ''' work before any value is assigned.
    ''' </summary>
    Private psmode As String = ""
    Private djbh As String = ""
    ''' <summary>
    ''' The amount is kept as text preset to "0.00", so it reads as a two-decimal zero until
    ''' replaced; any arithmetic needs an explicit numeric conversion.
    ''' </summary>
    Private order_je_xsd As String = "0.00"
    ''' <summary>
    ''' Because the property is typed Object, a reader must check for Nothing and convert before
    ''' using it as a number.
    ''' </summary>
    Public Property thmoney As Object

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()


        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, managed components are left alone; the Nothing check covers
            ' a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
