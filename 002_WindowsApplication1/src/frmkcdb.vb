' Part of a Windows Forms form class that disposes the designer's component container, declares
' several WithEvents controls, and holds a flag plus a Long array and a Decimal array.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Text
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters
Imports Newtonsoft.Json.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmkcdb
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), and
            ' only when the designer actually created it.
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
    ''' WithEvents lets handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents 调整数量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFind_dj As System.Windows.Forms.Button
    Friend WithEvents Uc_kh1 As WindowsApplication1.Uc_kh
    Friend WithEvents lblock_readme As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 批量更改商品档案ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Private Field"
#End Region
    Private _Zf_Flag As Boolean
    Private Check_Kcsl_Bkid() As Long   '导入商品时，先统计处理，同一商品不同批发价、出售仓库
    ''' <summary>
    ''' Like Check_Kcsl_Bkid, this array is declared without a size, so it is Nothing until
    ''' assigned.
    ''' </summary>
    Private Check_Kcsl_SL() As Decimal
End Class
