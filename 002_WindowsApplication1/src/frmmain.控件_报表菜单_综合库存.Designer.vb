Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents UC_Btn_Down_report_zhkc6 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcx6 As UC_Btn_Down_report
    Friend WithEvents zh综合查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkc_库存查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkc_库存汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkc_库存明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkc_库存报警ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkc_滞销商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkc_调拨数统计ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkc_库存对比ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkc_综合业务表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_商品查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_库存查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_会员查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_客户ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_供应商ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents zhcx_零售单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_出入金记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_经营报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_零售交班报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents zhcx_批发单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_进货单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_盘点单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_报损单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_报溢单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_转仓单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_调拨单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_收款单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_付款单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_其它收入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcx_费用支出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhhy_会员查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhhy_生日会员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhhy_余额统计ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
