' Declares part of the frmkcpd form: how it releases its designer components, the menu items,
' labels, button and check box whose events it handles, and a flag plus two arrays kept on the
' form for stock checking. The arrays have no size here, so other code in the class must create
' them before use.
Imports System
Imports System.Text
Imports System.Data.SqlClient
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.XSSF.UserModel
Imports NPOI.SS.Util
Imports System.Math
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmkcpd
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its own resources even if disposing the
        ' component container throws.
        Try
            ' components stays Nothing when the designer created no components, and disposing is
            ' False on a finalizer call, so components are released only on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets this class attach handlers to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents 批量导入商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbykhjmy As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbhjmy As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lbpdqhjmy As System.Windows.Forms.Label
    Friend WithEvents 查看上一张单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 查看下一张单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 调整数量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFind_dj As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 从Excel文件导入商品信息数量折扣ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblock_readme As System.Windows.Forms.Label
    Friend WithEvents 导入当前仓库中未被盘点过的商品并置数量为0仅库存不为0的商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkdoc_disp_kw As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 批量更改商品档案ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    '1 两个是盘点库存时检查商品是否变动过（盘亏盘盈的模式）
    Dim _Zf_Flag As Boolean
    ''' <summary>
    ''' Declared without bounds, both arrays are Nothing until code in the class sizes them, so
    ''' reading them before that fails.
    ''' </summary>
    Dim Check_Kcsl_Bkid() As Long
    Dim Check_Kcsl_SL() As Decimal

End Class
