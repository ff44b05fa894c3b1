Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents zhgys_采购明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhgys_供应商采购商品查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhgys_商品采购价差异ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhgys_供应商商品动态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcg_商品查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcg_供应商查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcg_进货单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcg_商品采购汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcg_商品采购明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcg_采购排行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhywy_业务员业绩汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhywy_业务员业绩明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcw_业务提醒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcw_收支类别统计ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcw_收支类别明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcw_店铺运营情况ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhcw_分店价格比较ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnsoft_update As System.Windows.Forms.Button
    Friend WithEvents TimerSoft_update As System.Windows.Forms.Timer
    Friend WithEvents UC_Btn_Down_report_jybb2 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_jybb3 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents 商品补货管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Uc_Btn_Mid_jh_bh As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents UC_Btn_Down_base_djj As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents ContextMenuStrip_djj As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 查询代金券ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 新增代金券ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 零售自动赠券ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 租借归还ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhkc_退货提醒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 业务提醒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IC卡ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IC卡管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UcLeft_Exit As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
End Class
