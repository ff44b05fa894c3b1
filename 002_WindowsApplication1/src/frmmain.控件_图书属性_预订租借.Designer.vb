Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents 会员补卡换卡ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 定义门店信息及门店所属的仓库和机器信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 采购差价调整单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 销售差价调整单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Uc_Btn_Mid_pftk As Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_cgtk As Uc_Btn_Mid
    Friend WithEvents 公司信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 员工信息与权限ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnFastSet As System.Windows.Forms.Button
    Friend WithEvents BtnShortCuts_Keys As System.Windows.Forms.Button
    Friend WithEvents TimerAutoBak As System.Windows.Forms.Timer
    Friend WithEvents 出版社ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 版次ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 著作ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 译者ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 开本ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 装帧ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 读者对象ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 进货出货方式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem53 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 图书预订登记ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem54 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 租金设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 租借报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 租借记录查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 租借排行榜ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 超期未归还记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem55 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 商品分发给客户ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商品分发给门店仓库ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 商品分发给客户ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商品分发给门店仓库ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 定义触摸屏零售常用类商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 查询预订记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新增预订ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 预订取书ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退订金ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 预订图书到货提醒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem56 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 商品档案ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
