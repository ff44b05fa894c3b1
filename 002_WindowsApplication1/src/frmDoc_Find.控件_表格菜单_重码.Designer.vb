Partial Class frmDoc_Find
    Inherits System.Windows.Forms.Form

    Friend WithEvents 将当前选中行置为选取状态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消当前选中行的选取状态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 选取所有行ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 反向选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有行的选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnrecmpcbsmc As System.Windows.Forms.Button
    Friend WithEvents 表格式录入商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnpan_find_disp As System.Windows.Forms.Button
    Friend WithEvents cmbdisp_mode As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 合并商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnchgsl As System.Windows.Forms.Button
    Friend WithEvents BtnAllow_From_Splib_Down As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 显示系统中所有重码商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 条形码相同的商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 条形码单价都相同的商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 条形码品名都相同的商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 条形码品名单价都相同的商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 找出当前表格中的重码商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 条形码相同的商品ToolStripMenuItem_dgv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 条形码单价都相同的商品ToolStripMenuItem_dgv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 条形码品名都相同的商品ToolStripMenuItem_dgv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 条形码品名单价都相同的商品ToolStripMenuItem_dgv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生成采购订单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生成采购退货单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkdoc_disp_kw As System.Windows.Forms.CheckBox
    Friend WithEvents 查看商品图片ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 生成商品二维码微商城ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生成商品的链接地址微商城在公众号里可以使用引用链接打开商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 以单价金额方式显示折扣ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示商品的存放库位信息表格末尾ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnprnpos As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 隐藏没有选中的行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 隐藏选中的行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
