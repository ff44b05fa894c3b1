<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmjh
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents btnTool As System.Windows.Forms.Button
    Friend WithEvents Btndelrow As System.Windows.Forms.Button
    Friend WithEvents Btncls As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtgh As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents txtStoreName As System.Windows.Forms.TextBox
    Friend WithEvents Txtdjbh As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnLook As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbck As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents pan_maininfo As System.Windows.Forms.Panel
    Friend WithEvents lbyfzk As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txthjsy As System.Windows.Forms.TextBox
    Friend WithEvents txthjsl As System.Windows.Forms.TextBox
    Friend WithEvents txtdrlsh As System.Windows.Forms.TextBox
    Friend WithEvents Txtgyslsh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtyfzk As System.Windows.Forms.TextBox
    Friend WithEvents txtqlje As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtyfje As System.Windows.Forms.TextBox
    Friend WithEvents lbyfje As System.Windows.Forms.Label
    Friend WithEvents dtpfkqx As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbfkrq As System.Windows.Forms.Label
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UC_input_key1 As WindowsApplication1.UC_input_key
    Friend WithEvents ContextMenuStrip_tool As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 调整折扣ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 相同商品进行合并ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 将当前记录保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 读回保存的记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 复制商品与单据到mdb文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从mdb文件导入商品与单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_Look As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 查看本单的操作记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbgys_qkxx As System.Windows.Forms.Label
    Friend WithEvents cmbJgType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtjqbh As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panrec As System.Windows.Forms.Panel
    Friend WithEvents dgvjhjr As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip_jhjr As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 查看供应商ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 查看本单的结算记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvdocjginfo As System.Windows.Forms.DataGridView
    Friend WithEvents txthjmy As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbjhfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtpc As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtlhdh As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents 从Excel文件导入商品与单据 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 调整数量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFind_dj As System.Windows.Forms.Button
    Friend WithEvents Uc_Gys1 As WindowsApplication1.Uc_Gys
    Friend WithEvents btnnextdj As System.Windows.Forms.Button
    Friend WithEvents btnupdj As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip_disp_history As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 显示进货历史ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示对象ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 进货历史_所有供应商ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 进货历史_只显示当前供应商ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示方式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 进货历史_汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 进货历史_明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btndisp_jhjr As System.Windows.Forms.Button
    Friend WithEvents lbcjtzd As System.Windows.Forms.Label
    Friend WithEvents lblock_readme As System.Windows.Forms.Label
    Friend WithEvents btnprnbjq As System.Windows.Forms.Button
    Friend WithEvents lbdispic As System.Windows.Forms.LinkLabel
    Friend WithEvents UC_ywdj_pic_list1 As WindowsApplication1.UC_ywdj_pic_list
    Friend WithEvents lbgys_qkxx2 As System.Windows.Forms.Label
    Friend WithEvents cmbjsr As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents 批量更改商品档案ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 从Excel文件导入商品信息数量折扣金研ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents 显示商品的存放库位信息ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents 将有图片的商品勾选ToolStripMenuItem As ToolStripMenuItem
End Class
