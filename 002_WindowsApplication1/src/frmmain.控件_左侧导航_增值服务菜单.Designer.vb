Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents UcLeft_Sys As Uc_Btn_Mid
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents UcLeft_kcgl As Uc_Btn_Mid
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents UcLeft_Srzc As Uc_Btn_Mid
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents UcLeft_Cgjh As Uc_Btn_Mid
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents UcLeft_Sale As Uc_Btn_Mid
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents UCLeft_base As Uc_Btn_Mid
    Friend WithEvents Panel46 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents zhgys_供应商商品库存汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 微信小程序ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商家版ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 会员微信小程序ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 微信小程序传入的单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 库位ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 库位信息维护ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商品库位管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 设置书库及帐号ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 微商城领券活动ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 微商城ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商城订单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 设置商家编号ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 客服ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 其它收入单查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 费用支出单查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 消息中心ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 会员充值活动ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 会员公众号推送消息及自助操作ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zhxs_销售分析ABCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents 定义无码商品前台零售无固定价格ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
