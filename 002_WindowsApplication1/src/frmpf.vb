' Designer-side half of the frmpf form, declaring its WithEvents control fields, releasing the
' component container on disposal, and holding private form-level state in a string, two Boolean
' flags and two arrays.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips the container when disposing is False (finalizer path, where managed
            ' objects must not be touched) or when no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls with Handles clauses, and each field
    ''' stays Nothing until a control is assigned to it.
    ''' </summary>
    Friend WithEvents panwlxx As System.Windows.Forms.Panel
    Friend WithEvents txtwl_dh As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbwl_gs As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents dtpfhsj As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtwl_bz As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtwl_fhsj As System.Windows.Forms.TextBox
    Friend WithEvents lbdispwlxx As System.Windows.Forms.LinkLabel
    Friend WithEvents txtwl_qssj As System.Windows.Forms.TextBox
    Friend WithEvents txtwl_qsr As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents dtpqssj As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbjsr As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 批量更改商品档案ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnth As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip_th As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 进行提货ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 查看商品的提货操作记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbthjd As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btndj_hd As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 显示商品的存放库位信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "变量定义"

    ''' <summary>
    ''' A Dim at class level is Private and starts as Nothing, so string comparisons on it should
    ''' allow for that.
    ''' </summary>
    Dim _Cur_Dj_Type As String

    'DGV的设定

    Private _Th_Flag As Boolean

    ''' <summary>
    ''' Both flags start False.
    ''' </summary>
    Private _Zf_Flag As Boolean

    ''' <summary>
    ''' Declared without bounds, both arrays are Nothing until assigned or sized with ReDim, so
    ''' indexing them earlier throws NullReferenceException.
    ''' </summary>
    Private Check_Kcsl_Bkid() As Int64 '存放库存数量检查时所使用的参数
    Private Check_Kcsl_SL() As Decimal '存放库存数量检查时所使用的参数

#End Region

End Class
