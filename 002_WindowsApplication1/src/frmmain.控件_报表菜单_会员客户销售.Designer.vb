Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents zhhy_充值消费明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhhy_购物汇总会员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhhy_购物汇总商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhhy_购物明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhhy_积分汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhhy_积分明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkh_客户查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkh_客户应收帐簿ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkh_往来明细帐ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkh_销售汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkh_销售明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkh_客户销售商品查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkh_商品销售价差异ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkh_欠款超上限的客户ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkh_超期未结清的单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_商品查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_客户查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_零售单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_批发单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_销售汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_销售明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_年报ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_月报ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_日报ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_分时段ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_销售排行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_销售比较ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_退货统计ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_按门店统计商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_零售活动统计ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhgys_供应商查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhgys_供应商应付帐簿ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhgys_往来明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhgys_采购汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
