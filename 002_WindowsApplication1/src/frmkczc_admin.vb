' Designer half of a form that releases its component container when disposed and declares arrays
' about selected rows; Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmkczc_admin
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is still disposed if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Public Select_djbh() As String     'DGV 选中行的单据编号
    Dim selectnum As Integer            '转入时选中数
    ''' <summary>
    ''' Declared without bounds, so each array stays Nothing until a ReDim or assignment sizes it.
    ''' </summary>
    Dim Rettxm() As String               'Textname
    Dim Retmc() As String
    Dim Retbkid() As Long
    Dim Retdjbh() As String
    Dim RetZCSL() As Decimal
    Dim Retdate() As String
End Class
