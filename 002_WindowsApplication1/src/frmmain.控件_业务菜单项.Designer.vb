Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents 库存报溢ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 采购进货ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 采购退货ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 前台零售ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 批发销售ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批发退货ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商品类别ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 客户类别ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 供应商类别ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 收入类别ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 费用类别ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 采购预付ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 采购付款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 销售预收ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 销售收款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系统日志ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退出系统ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于系统ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 会员充值ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 增加积分ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 使用积分ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 撤消使用积分ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 会员合并ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 非正常退出的单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 其它业务ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 其它收入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 费用支出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 转帐ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系统重建ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清除所有表格的格式设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除所有记忆的客户单价ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除所有记忆的供应商单价ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除所有分店的价格ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 移出单据删除单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
