' Declares the main form's designer-held controls (buttons, a Uc_Btn_Mid control, menu items and
' separators) as fields, with Option Compare Text making string comparisons in this file ignore
' case.
Option Compare Text
Imports System.Threading
Imports System.Math
Imports System.Text.RegularExpressions   '用于正则表达式
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events, and assigning a
    ''' new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Uc_Btn_Mid_zzsy As WindowsApplication1.Uc_Btn_Mid
    ''' <summary>
    ''' The separators also use WithEvents, though they are only dividers between menu items.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 自助收银ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 会员充值自动赠送代金券活动ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents 微信商家小程序登陆帐号设置客户供应商会员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 书单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripSeparator

End Class
