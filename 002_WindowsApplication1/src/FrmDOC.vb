' Declares part of the Windows Forms form FrmDOC as control fields: buttons, text boxes, labels,
' panels, menu items, separators and two custom user controls. Every field is Friend and
' WithEvents, so handlers with Handles clauses elsewhere in the class can bind to their events.
' Option Compare Text makes string comparisons with =, <, > and Like in this file ignore case.
Option Compare Text

Imports System.Threading
Imports System.Text
Imports NPOI
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.HSSF.Extractor
Imports NPOI.XSSF.UserModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as the IContainer interface, so any component container can be assigned; it stays
    ''' Nothing until code assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields detaches Handles-clause
    ''' handlers from the old instance and attaches them to the new one, and assigning Nothing
    ''' unhooks them.
    ''' </summary>
    Friend WithEvents mnudoc_yw_newadd_simp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnudoc_yw_newadd_all As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnselectdw As System.Windows.Forms.Button
    Friend WithEvents btnselectbc As System.Windows.Forms.Button
    Friend WithEvents btnkwinfo As System.Windows.Forms.Button
    ''' <summary>
    ''' This is a user control from the application's own WindowsApplication1 namespace, not a
    ''' framework control, so its events are the ones that control defines.
    ''' </summary>
    Friend WithEvents Uc_Gys1 As WindowsApplication1.Uc_Gys
    Friend WithEvents txtpfdj4 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtpfdj3 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtpfzk3 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtpfzk4 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSelect_spbh_1 As System.Windows.Forms.Button
    Friend WithEvents Btnczreadme As System.Windows.Forms.Button
    Friend WithEvents TxtKczxtxm As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TxtXzsl As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lbkczxspmc As System.Windows.Forms.Label
    Friend WithEvents lbkczxbkid As System.Windows.Forms.Label
    Friend WithEvents btnkczx_cls_bkid As System.Windows.Forms.Button
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents panpfzk34 As System.Windows.Forms.Panel
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtthrq As System.Windows.Forms.TextBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents btnprnbjq As System.Windows.Forms.Button
    Friend WithEvents UC_imglist1 As WindowsApplication1.UC_imglist
    ''' <summary>
    ''' Despite its name, this is declared as a ToolStripSeparator. It draws a divider in a menu and
    ''' has no clickable item of its own, and the two similarly named separators below work the same
    ''' way.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 一品多码F3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 条码自动创建规则 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 获取最新商品编码依据自动创建规则ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnhistory_pf_more As System.Windows.Forms.Button
    Friend WithEvents btnhistory_jh_more As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Chinese identifiers are legal VB names and must be matched exactly wherever handlers
    ''' reference them.
    ''' </summary>
    Friend WithEvents 将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
