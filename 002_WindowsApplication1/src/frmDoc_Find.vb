' Designer-side part of a form class that frees its component container when disposed and declares
' a menu item, separator, checkbox, three public arrays and a private Boolean flag.
Imports System.Data
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDoc_Find '商品档案查询
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form dispose even if components.Dispose throws.
        Try
            ' Only an explicit Dispose passes disposing True, and components may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 显示所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkdoc_find_dt_save As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These arrays are declared without bounds, so each is Nothing until assigned.
    ''' </summary>
    Public Select_SP_2() As Long
    Public Select_SP_txm2() As String
    Public Select_SP_spmc2() As String

    Private _Allow_From_Splib_Down As Boolean
End Class
