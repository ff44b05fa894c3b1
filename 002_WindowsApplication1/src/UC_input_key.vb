' Designer half of a partial user control: it declares menu item fields, two private fields and a
' public event, and its Dispose override frees the component container before the base control's
' own cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UC_input_key
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Components are freed only on an explicit Dispose call (disposing True) and only when
            ' a container exists.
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
    ''' WithEvents lets Handles clauses bind to each menu item's events.
    ''' </summary>
    Friend WithEvents 显示进货折扣ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批发折扣3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批发折扣4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 预订商品到货提醒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents autoenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 录入的文本不能匹配到商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清空录入内容ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保留录入的文本内容ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    '-----------------开放属性-------------------
    Private DjType As String
    Private Th_Flag As Boolean

    Public Event Event_LostRetBkid As Event_LostRetBkidEventHandler

End Class
