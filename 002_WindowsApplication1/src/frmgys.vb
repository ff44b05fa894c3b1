' Holds the designer-side part of the frmgys form: its Dispose override, the control fields the
' designer wires up, and one private state string. Option Compare Text makes string comparisons
' with = and Like in this file ignore case.
Option Compare Text

Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmgys
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form disposal still runs even if disposing the
        ' component container throws.
        Try
            ' The container is released only on explicit disposal, not on the finalizer path. The
            ' Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs whether disposing is True or False, so the Form's own teardown always
            ' happens after the container is handled.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, any Handles clause on these controls binds to whichever control the field
    ''' currently holds. Assigning a new control to a field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents txtemail1 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtsj1 As System.Windows.Forms.TextBox
    Friend WithEvents txtdh1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtLxr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents BtnCg_Js As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnReport As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents MnuCg As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 采购进货ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退货ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 差价调整ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 预付ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 付款结算ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 表格设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cmbstorename As ComboBox
    Friend WithEvents Label45 As Label
    Friend WithEvents btnselectxydj As Button
    Friend WithEvents btnselectjyfw As Button
    Friend WithEvents btnselectfhfs As Button

    ''' <summary>
    ''' Starts as Nothing, which VB's = compares as an empty string. Under Option Compare Text,
    ''' comparisons against it in this file ignore case.
    ''' </summary>
    Private Work_State_str As String

End Class
