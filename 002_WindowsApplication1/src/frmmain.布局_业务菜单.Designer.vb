Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        '微商城领券活动ToolStripMenuItem
        '
        Me.微商城领券活动ToolStripMenuItem.Name = "微商城领券活动ToolStripMenuItem"
        Me.微商城领券活动ToolStripMenuItem.Size = New System.Drawing.Size(273, 24)
        Me.微商城领券活动ToolStripMenuItem.Text = "微商城领券活动"
        '
        '会员充值自动赠送代金券活动ToolStripMenuItem
        '
        Me.会员充值自动赠送代金券活动ToolStripMenuItem.Name = "会员充值自动赠送代金券活动ToolStripMenuItem"
        Me.会员充值自动赠送代金券活动ToolStripMenuItem.Size = New System.Drawing.Size(273, 24)
        Me.会员充值自动赠送代金券活动ToolStripMenuItem.Text = "会员充值自动赠送代金券活动"
        '
        '定义触摸屏零售常用类商品ToolStripMenuItem
        '
        Me.定义触摸屏零售常用类商品ToolStripMenuItem.Name = "定义触摸屏零售常用类商品ToolStripMenuItem"
        Me.定义触摸屏零售常用类商品ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.定义触摸屏零售常用类商品ToolStripMenuItem.Text = "定义触摸屏零售常用类商品"
        '
        '定义无码商品前台零售无固定价格ToolStripMenuItem
        '
        Me.定义无码商品前台零售无固定价格ToolStripMenuItem.Name = "定义无码商品前台零售无固定价格ToolStripMenuItem"
        Me.定义无码商品前台零售无固定价格ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.定义无码商品前台零售无固定价格ToolStripMenuItem.Text = "定义无码商品(前台零售--无固定价格)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(322, 6)
        '
        '客户信息ToolStripMenuItem
        '
        Me.客户信息ToolStripMenuItem.Name = "客户信息ToolStripMenuItem"
        Me.客户信息ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.客户信息ToolStripMenuItem.Text = "客户信息"
        '
        '供应商信息ToolStripMenuItem
        '
        Me.供应商信息ToolStripMenuItem.Name = "供应商信息ToolStripMenuItem"
        Me.供应商信息ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.供应商信息ToolStripMenuItem.Text = "供应商信息"
        '
        '往来单位辅助信息ToolStripMenuItem
        '
        Me.往来单位辅助信息ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.客户类别ToolStripMenuItem, Me.供应商类别ToolStripMenuItem, Me.ToolStripMenuItem8, Me.信用等级ToolStripMenuItem, Me.经营范围ToolStripMenuItem, Me.货款结算方式ToolStripMenuItem, Me.发货方式ToolStripMenuItem})
        Me.往来单位辅助信息ToolStripMenuItem.Name = "往来单位辅助信息ToolStripMenuItem"
        Me.往来单位辅助信息ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.往来单位辅助信息ToolStripMenuItem.Text = "客户、供应商的辅助信息"
        '
        '客户类别ToolStripMenuItem
        '
        Me.客户类别ToolStripMenuItem.Name = "客户类别ToolStripMenuItem"
        Me.客户类别ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.客户类别ToolStripMenuItem.Text = "客户类别"
        '
        '供应商类别ToolStripMenuItem
        '
        Me.供应商类别ToolStripMenuItem.Name = "供应商类别ToolStripMenuItem"
        Me.供应商类别ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.供应商类别ToolStripMenuItem.Text = "供应商类别"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(165, 6)
        '
        '信用等级ToolStripMenuItem
        '
        Me.信用等级ToolStripMenuItem.Name = "信用等级ToolStripMenuItem"
        Me.信用等级ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.信用等级ToolStripMenuItem.Text = "信用等级"
        '
        '经营范围ToolStripMenuItem
        '
        Me.经营范围ToolStripMenuItem.Name = "经营范围ToolStripMenuItem"
        Me.经营范围ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.经营范围ToolStripMenuItem.Text = "经营范围"
        '
        '货款结算方式ToolStripMenuItem
        '
        Me.货款结算方式ToolStripMenuItem.Name = "货款结算方式ToolStripMenuItem"
        Me.货款结算方式ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.货款结算方式ToolStripMenuItem.Text = "货款结算方式"
        '
        '发货方式ToolStripMenuItem
        '
        Me.发货方式ToolStripMenuItem.Name = "发货方式ToolStripMenuItem"
        Me.发货方式ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.发货方式ToolStripMenuItem.Text = "发货方式"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(322, 6)
        '
        '定义门店信息及门店所属的仓库和机器信息ToolStripMenuItem
        '
        Me.定义门店信息及门店所属的仓库和机器信息ToolStripMenuItem.Name = "定义门店信息及门店所属的仓库和机器信息ToolStripMenuItem"
        Me.定义门店信息及门店所属的仓库和机器信息ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.定义门店信息及门店所属的仓库和机器信息ToolStripMenuItem.Text = "管理门店信息及所属的仓库和机器"
        '
        '结算方式ToolStripMenuItem
        '
        Me.结算方式ToolStripMenuItem.Name = "结算方式ToolStripMenuItem"
        Me.结算方式ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.结算方式ToolStripMenuItem.Text = "结算方式"
        '
        '业务单据的备注ToolStripMenuItem
        '
        Me.业务单据的备注ToolStripMenuItem.Name = "业务单据的备注ToolStripMenuItem"
        Me.业务单据的备注ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.业务单据的备注ToolStripMenuItem.Text = "业务单据的备注"
        '
        '进货出货方式ToolStripMenuItem
        '
        Me.进货出货方式ToolStripMenuItem.Name = "进货出货方式ToolStripMenuItem"
        Me.进货出货方式ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.进货出货方式ToolStripMenuItem.Text = "进货、出货方式"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(322, 6)
        '
        '收入类别ToolStripMenuItem
        '
        Me.收入类别ToolStripMenuItem.Name = "收入类别ToolStripMenuItem"
        Me.收入类别ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.收入类别ToolStripMenuItem.Text = "收入类别"
        '
        '费用类别ToolStripMenuItem
        '
        Me.费用类别ToolStripMenuItem.Name = "费用类别ToolStripMenuItem"
        Me.费用类别ToolStripMenuItem.Size = New System.Drawing.Size(325, 24)
        Me.费用类别ToolStripMenuItem.Text = "费用类别"
        '
        '采购进货ToolStripMenuItem
        '
        Me.采购进货ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.采购进货ToolStripMenuItem1, Me.采购退货ToolStripMenuItem, Me.采购差价调整单ToolStripMenuItem, Me.ToolStripMenuItem12, Me.采购预付ToolStripMenuItem, Me.采购付款ToolStripMenuItem, Me.商品补货管理ToolStripMenuItem})
        Me.采购进货ToolStripMenuItem.Name = "采购进货ToolStripMenuItem"
        Me.采购进货ToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.采购进货ToolStripMenuItem.Text = "采购进货"
        '
        '采购进货ToolStripMenuItem1
        '
        Me.采购进货ToolStripMenuItem1.Name = "采购进货ToolStripMenuItem1"
        Me.采购进货ToolStripMenuItem1.Size = New System.Drawing.Size(183, 24)
        Me.采购进货ToolStripMenuItem1.Text = "采购进货"
        '
        '采购退货ToolStripMenuItem
        '
        Me.采购退货ToolStripMenuItem.Name = "采购退货ToolStripMenuItem"
        Me.采购退货ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.采购退货ToolStripMenuItem.Text = "退货"
        '
        '采购差价调整单ToolStripMenuItem
        '
        Me.采购差价调整单ToolStripMenuItem.Name = "采购差价调整单ToolStripMenuItem"
        Me.采购差价调整单ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.采购差价调整单ToolStripMenuItem.Text = "采购差价调整单"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(180, 6)
        '
        '采购预付ToolStripMenuItem
        '
        Me.采购预付ToolStripMenuItem.Name = "采购预付ToolStripMenuItem"
        Me.采购预付ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.采购预付ToolStripMenuItem.Text = "预付"
        '
        '采购付款ToolStripMenuItem
        '
        Me.采购付款ToolStripMenuItem.Name = "采购付款ToolStripMenuItem"
        Me.采购付款ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.采购付款ToolStripMenuItem.Text = "付款"
        '
        '商品补货管理ToolStripMenuItem
        '
        Me.商品补货管理ToolStripMenuItem.Name = "商品补货管理ToolStripMenuItem"
        Me.商品补货管理ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.商品补货管理ToolStripMenuItem.Text = "商品补货管理"
        '
        '商品销售ToolStripMenuItem1
        '
        Me.商品销售ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.前台零售ToolStripMenuItem1, Me.ToolStripMenuItem7, Me.批发销售ToolStripMenuItem1, Me.批发退货ToolStripMenuItem1, Me.销售差价调整单ToolStripMenuItem, Me.ToolStripMenuItem13, Me.销售预收ToolStripMenuItem, Me.销售收款ToolStripMenuItem, Me.ToolStripMenuItem28, Me.自助收银ToolStripMenuItem})
        Me.商品销售ToolStripMenuItem1.Name = "商品销售ToolStripMenuItem1"
        Me.商品销售ToolStripMenuItem1.Size = New System.Drawing.Size(81, 24)
        Me.商品销售ToolStripMenuItem1.Text = "商品销售"
        '
        '前台零售ToolStripMenuItem1
        '
        Me.前台零售ToolStripMenuItem1.Name = "前台零售ToolStripMenuItem1"
        Me.前台零售ToolStripMenuItem1.Size = New System.Drawing.Size(183, 24)
        Me.前台零售ToolStripMenuItem1.Text = "前台零售"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(180, 6)
        '
        '批发销售ToolStripMenuItem1
        '
        Me.批发销售ToolStripMenuItem1.Name = "批发销售ToolStripMenuItem1"
        Me.批发销售ToolStripMenuItem1.Size = New System.Drawing.Size(183, 24)
        Me.批发销售ToolStripMenuItem1.Text = "批发销售"
        '
        '批发退货ToolStripMenuItem1
        '
        Me.批发退货ToolStripMenuItem1.Name = "批发退货ToolStripMenuItem1"
        Me.批发退货ToolStripMenuItem1.Size = New System.Drawing.Size(183, 24)
        Me.批发退货ToolStripMenuItem1.Text = "退货"
        '
        '销售差价调整单ToolStripMenuItem
        '
        Me.销售差价调整单ToolStripMenuItem.Name = "销售差价调整单ToolStripMenuItem"
        Me.销售差价调整单ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.销售差价调整单ToolStripMenuItem.Text = "销售差价调整单"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(180, 6)
        '
        '销售预收ToolStripMenuItem
        '
        Me.销售预收ToolStripMenuItem.Name = "销售预收ToolStripMenuItem"
        Me.销售预收ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.销售预收ToolStripMenuItem.Text = "预收"
        '
        '销售收款ToolStripMenuItem
        '
        Me.销售收款ToolStripMenuItem.Name = "销售收款ToolStripMenuItem"
        Me.销售收款ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.销售收款ToolStripMenuItem.Text = "收款"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(180, 6)
        '
        '自助收银ToolStripMenuItem
        '
        Me.自助收银ToolStripMenuItem.Name = "自助收银ToolStripMenuItem"
        Me.自助收银ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.自助收银ToolStripMenuItem.Text = "自助收银"
        '
        '库存管理ToolStripMenuItem
        '
        Me.库存管理ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.库存盘点ToolStripMenuItem, Me.库存转仓ToolStripMenuItem, Me.库存报损ToolStripMenuItem, Me.库存报溢ToolStripMenuItem, Me.ToolStripMenuItem41, Me.调拨单ToolStripMenuItem, Me.ToolStripMenuItem55, Me.商品分发给客户ToolStripMenuItem, Me.商品分发给门店仓库ToolStripMenuItem, Me.ToolStripMenuItem21, Me.库位ToolStripMenuItem})
        Me.库存管理ToolStripMenuItem.Name = "库存管理ToolStripMenuItem"
        Me.库存管理ToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.库存管理ToolStripMenuItem.Text = "库存管理"
        '
        '库存盘点ToolStripMenuItem
        '
        Me.库存盘点ToolStripMenuItem.Name = "库存盘点ToolStripMenuItem"
        Me.库存盘点ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.库存盘点ToolStripMenuItem.Text = "库存盘点"
        '
        '库存转仓ToolStripMenuItem
        '
        Me.库存转仓ToolStripMenuItem.Name = "库存转仓ToolStripMenuItem"
        Me.库存转仓ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.库存转仓ToolStripMenuItem.Text = "库存转仓"
        '
        '库存报损ToolStripMenuItem
        '
        Me.库存报损ToolStripMenuItem.Name = "库存报损ToolStripMenuItem"
        Me.库存报损ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.库存报损ToolStripMenuItem.Text = "库存报损"
        '
        '库存报溢ToolStripMenuItem
        '
        Me.库存报溢ToolStripMenuItem.Name = "库存报溢ToolStripMenuItem"
        Me.库存报溢ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.库存报溢ToolStripMenuItem.Text = "库存报溢"
        '
        'ToolStripMenuItem41
        '
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(210, 6)
        '
        '调拨单ToolStripMenuItem
        '
        Me.调拨单ToolStripMenuItem.Name = "调拨单ToolStripMenuItem"
        Me.调拨单ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.调拨单ToolStripMenuItem.Text = "调拨单"
        '
        'ToolStripMenuItem55
        '
        Me.ToolStripMenuItem55.Name = "ToolStripMenuItem55"
        Me.ToolStripMenuItem55.Size = New System.Drawing.Size(210, 6)
        '
        '商品分发给客户ToolStripMenuItem
        '
        Me.商品分发给客户ToolStripMenuItem.Name = "商品分发给客户ToolStripMenuItem"
        Me.商品分发给客户ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.商品分发给客户ToolStripMenuItem.Text = "商品分发给客户"
        '
        '商品分发给门店仓库ToolStripMenuItem
        '
        Me.商品分发给门店仓库ToolStripMenuItem.Name = "商品分发给门店仓库ToolStripMenuItem"
        Me.商品分发给门店仓库ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.商品分发给门店仓库ToolStripMenuItem.Text = "商品分发给门店仓库"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(210, 6)
        '
        '库位ToolStripMenuItem
        '
        Me.库位ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.库位信息维护ToolStripMenuItem, Me.商品库位管理ToolStripMenuItem})
        Me.库位ToolStripMenuItem.Name = "库位ToolStripMenuItem"
        Me.库位ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.库位ToolStripMenuItem.Text = "库位"
        '
        '库位信息维护ToolStripMenuItem
        '
        Me.库位信息维护ToolStripMenuItem.Name = "库位信息维护ToolStripMenuItem"
        Me.库位信息维护ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.库位信息维护ToolStripMenuItem.Text = "库位信息维护"
        '
        '商品库位管理ToolStripMenuItem
        '
        Me.商品库位管理ToolStripMenuItem.Name = "商品库位管理ToolStripMenuItem"
        Me.商品库位管理ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.商品库位管理ToolStripMenuItem.Text = "商品库位管理"
        '
        '会员管理ToolStripMenuItem1
        '
        Me.会员管理ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.会员信息ToolStripMenuItem, Me.会员类别ToolStripMenuItem, Me.ToolStripMenuItem14, Me.会员合并ToolStripMenuItem, Me.会员充值ToolStripMenuItem, Me.会员补卡换卡ToolStripMenuItem, Me.ToolStripMenuItem15, Me.增加积分ToolStripMenuItem, Me.使用积分ToolStripMenuItem, Me.撤消使用积分ToolStripMenuItem, Me.ToolStripMenuItem25, Me.会员充值活动ToolStripMenuItem})
        Me.会员管理ToolStripMenuItem1.Name = "会员管理ToolStripMenuItem1"
        Me.会员管理ToolStripMenuItem1.Size = New System.Drawing.Size(81, 24)
        Me.会员管理ToolStripMenuItem1.Text = "会员管理"
        '
        '会员信息ToolStripMenuItem
        '
        Me.会员信息ToolStripMenuItem.Name = "会员信息ToolStripMenuItem"
        Me.会员信息ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.会员信息ToolStripMenuItem.Text = "会员信息"
        '
        '会员类别ToolStripMenuItem
        '
        Me.会员类别ToolStripMenuItem.Name = "会员类别ToolStripMenuItem"
        Me.会员类别ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.会员类别ToolStripMenuItem.Text = "会员类别"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(195, 6)
        '
        '会员合并ToolStripMenuItem
        '
        Me.会员合并ToolStripMenuItem.Name = "会员合并ToolStripMenuItem"
        Me.会员合并ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.会员合并ToolStripMenuItem.Text = "会员合并"
        '
        '会员充值ToolStripMenuItem
        '
        Me.会员充值ToolStripMenuItem.Name = "会员充值ToolStripMenuItem"
        Me.会员充值ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.会员充值ToolStripMenuItem.Text = "会员充值"
        '
        '会员补卡换卡ToolStripMenuItem
        '
        Me.会员补卡换卡ToolStripMenuItem.Name = "会员补卡换卡ToolStripMenuItem"
        Me.会员补卡换卡ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.会员补卡换卡ToolStripMenuItem.Text = "会员补卡、换卡"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(195, 6)
        '
        '增加积分ToolStripMenuItem
        '
        Me.增加积分ToolStripMenuItem.Name = "增加积分ToolStripMenuItem"
        Me.增加积分ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.增加积分ToolStripMenuItem.Text = "增加积分"
        '
        '使用积分ToolStripMenuItem
        '
        Me.使用积分ToolStripMenuItem.Name = "使用积分ToolStripMenuItem"
        Me.使用积分ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.使用积分ToolStripMenuItem.Text = "使用积分"
        '
        '撤消使用积分ToolStripMenuItem
        '
        Me.撤消使用积分ToolStripMenuItem.Name = "撤消使用积分ToolStripMenuItem"
        Me.撤消使用积分ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.撤消使用积分ToolStripMenuItem.Text = "撤消使用积分"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(195, 6)
        '
        '会员充值活动ToolStripMenuItem
        '
        Me.会员充值活动ToolStripMenuItem.Name = "会员充值活动ToolStripMenuItem"
        Me.会员充值活动ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.会员充值活动ToolStripMenuItem.Text = "会员充值赠送活动"
        '
        'IC卡ToolStripMenuItem
        '
        Me.IC卡ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IC卡管理ToolStripMenuItem})
        Me.IC卡ToolStripMenuItem.Name = "IC卡ToolStripMenuItem"
        Me.IC卡ToolStripMenuItem.Size = New System.Drawing.Size(50, 24)
        Me.IC卡ToolStripMenuItem.Text = "IC卡"
        '
        'IC卡管理ToolStripMenuItem
        '
        Me.IC卡管理ToolStripMenuItem.Name = "IC卡管理ToolStripMenuItem"
        Me.IC卡管理ToolStripMenuItem.Size = New System.Drawing.Size(137, 24)
        Me.IC卡管理ToolStripMenuItem.Text = "IC卡管理"
        '
        '其它业务ToolStripMenuItem
        '
        Me.其它业务ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.其它收入ToolStripMenuItem, Me.费用支出ToolStripMenuItem, Me.ToolStripMenuItem18, Me.转帐ToolStripMenuItem, Me.ToolStripMenuItem53, Me.图书预订登记ToolStripMenuItem, Me.ToolStripMenuItem54, Me.租金设置ToolStripMenuItem, Me.租借归还ToolStripMenuItem, Me.租借报表ToolStripMenuItem})
        Me.其它业务ToolStripMenuItem.Name = "其它业务ToolStripMenuItem"
        Me.其它业务ToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.其它业务ToolStripMenuItem.Text = "其它业务"
        '
        '其它收入ToolStripMenuItem
        '
        Me.其它收入ToolStripMenuItem.Name = "其它收入ToolStripMenuItem"
        Me.其它收入ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.其它收入ToolStripMenuItem.Text = "其它收入"
        '
        '费用支出ToolStripMenuItem
        '
        Me.费用支出ToolStripMenuItem.Name = "费用支出ToolStripMenuItem"
        Me.费用支出ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.费用支出ToolStripMenuItem.Text = "费用支出"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(210, 6)
        '
        '转帐ToolStripMenuItem
        '
        Me.转帐ToolStripMenuItem.Name = "转帐ToolStripMenuItem"
        Me.转帐ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.转帐ToolStripMenuItem.Text = "转帐"
        '
        'ToolStripMenuItem53
        '
        Me.ToolStripMenuItem53.Name = "ToolStripMenuItem53"
        Me.ToolStripMenuItem53.Size = New System.Drawing.Size(210, 6)
        '
        '图书预订登记ToolStripMenuItem
        '
        Me.图书预订登记ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查询预订记录ToolStripMenuItem, Me.预订图书到货提醒ToolStripMenuItem, Me.ToolStripMenuItem56, Me.新增预订ToolStripMenuItem, Me.预订取书ToolStripMenuItem, Me.退订金ToolStripMenuItem})
        Me.图书预订登记ToolStripMenuItem.Name = "图书预订登记ToolStripMenuItem"
        Me.图书预订登记ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.图书预订登记ToolStripMenuItem.Text = "图书预订管理"
        '
        '查询预订记录ToolStripMenuItem
        '
        Me.查询预订记录ToolStripMenuItem.Name = "查询预订记录ToolStripMenuItem"
        Me.查询预订记录ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.查询预订记录ToolStripMenuItem.Text = "查询预订记录"
        '
        '预订图书到货提醒ToolStripMenuItem
        '
        Me.预订图书到货提醒ToolStripMenuItem.Name = "预订图书到货提醒ToolStripMenuItem"
        Me.预订图书到货提醒ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.预订图书到货提醒ToolStripMenuItem.Text = "预订图书到货提醒"
        '
        'ToolStripMenuItem56
        '
        Me.ToolStripMenuItem56.Name = "ToolStripMenuItem56"
        Me.ToolStripMenuItem56.Size = New System.Drawing.Size(195, 6)
        '
        '新增预订ToolStripMenuItem
        '
        Me.新增预订ToolStripMenuItem.Name = "新增预订ToolStripMenuItem"
        Me.新增预订ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.新增预订ToolStripMenuItem.Text = "新增预订"
        '
        '预订取书ToolStripMenuItem
        '
        Me.预订取书ToolStripMenuItem.Name = "预订取书ToolStripMenuItem"
        Me.预订取书ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.预订取书ToolStripMenuItem.Text = "取书"
        '
        '退订金ToolStripMenuItem
        '
        Me.退订金ToolStripMenuItem.Name = "退订金ToolStripMenuItem"
        Me.退订金ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.退订金ToolStripMenuItem.Text = "退订金"
        '
        'ToolStripMenuItem54
        '
        Me.ToolStripMenuItem54.Name = "ToolStripMenuItem54"
        Me.ToolStripMenuItem54.Size = New System.Drawing.Size(210, 6)
        '
        '租金设置ToolStripMenuItem
        '
        Me.租金设置ToolStripMenuItem.Name = "租金设置ToolStripMenuItem"
        Me.租金设置ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.租金设置ToolStripMenuItem.Text = "租金设置"
        '
        '租借归还ToolStripMenuItem
        '
        Me.租借归还ToolStripMenuItem.Name = "租借归还ToolStripMenuItem"
        Me.租借归还ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.租借归还ToolStripMenuItem.Text = "商品租借、商品归还"
        '
        '租借报表ToolStripMenuItem
        '
        Me.租借报表ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.租借记录查询ToolStripMenuItem, Me.租借排行榜ToolStripMenuItem, Me.超期未归还记录ToolStripMenuItem})
        Me.租借报表ToolStripMenuItem.Name = "租借报表ToolStripMenuItem"
        Me.租借报表ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.租借报表ToolStripMenuItem.Text = "租借报表"
        '
        '租借记录查询ToolStripMenuItem
        '
        Me.租借记录查询ToolStripMenuItem.Name = "租借记录查询ToolStripMenuItem"
        Me.租借记录查询ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.租借记录查询ToolStripMenuItem.Text = "租借记录查询"
        '
        '租借排行榜ToolStripMenuItem
        '
        Me.租借排行榜ToolStripMenuItem.Name = "租借排行榜ToolStripMenuItem"
        Me.租借排行榜ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.租借排行榜ToolStripMenuItem.Text = "租借排行榜"
        '
        '超期未归还记录ToolStripMenuItem
        '
        Me.超期未归还记录ToolStripMenuItem.Name = "超期未归还记录ToolStripMenuItem"
        Me.超期未归还记录ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.超期未归还记录ToolStripMenuItem.Text = "超期未归还记录"
        '
        '查询报表ToolStripMenuItem1
        '
        Me.查询报表ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zh综合查询ToolStripMenuItem, Me.zh库存报表ToolStripMenuItem, Me.zh会员报表ToolStripMenuItem, Me.zh客户报表ToolStripMenuItem, Me.zh销售报表ToolStripMenuItem, Me.zh供应商报表ToolStripMenuItem, Me.zh采购报表ToolStripMenuItem, Me.zh业务员报表ToolStripMenuItem, Me.zh财务运营ToolStripMenuItem, Me.ToolStripMenuItem11, Me.顾客自助查询窗口ToolStripMenuItem, Me.业务提醒ToolStripMenuItem})
        Me.查询报表ToolStripMenuItem1.Name = "查询报表ToolStripMenuItem1"
        Me.查询报表ToolStripMenuItem1.Size = New System.Drawing.Size(81, 24)
        Me.查询报表ToolStripMenuItem1.Text = "查询报表"
        '
        'zh综合查询ToolStripMenuItem
        '
        Me.zh综合查询ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zhcx_商品查询ToolStripMenuItem, Me.zhcx_库存查询ToolStripMenuItem, Me.zhcx_会员查询ToolStripMenuItem, Me.zhcx_客户ToolStripMenuItem, Me.zhcx_供应商ToolStripMenuItem, Me.ToolStripMenuItem6, Me.zhcx_零售单ToolStripMenuItem, Me.zhcx_出入金记录ToolStripMenuItem, Me.zhcx_经营报表ToolStripMenuItem, Me.zhcx_零售交班报表ToolStripMenuItem, Me.ToolStripMenuItem5, Me.zhcx_批发单ToolStripMenuItem, Me.zhcx_进货单ToolStripMenuItem, Me.zhcx_盘点单ToolStripMenuItem, Me.zhcx_报损单ToolStripMenuItem, Me.zhcx_报溢单ToolStripMenuItem, Me.zhcx_转仓单ToolStripMenuItem, Me.zhcx_调拨单ToolStripMenuItem, Me.zhcx_收款单ToolStripMenuItem, Me.zhcx_付款单ToolStripMenuItem, Me.zhcx_其它收入ToolStripMenuItem, Me.zhcx_费用支出ToolStripMenuItem})
        Me.zh综合查询ToolStripMenuItem.Name = "zh综合查询ToolStripMenuItem"
        Me.zh综合查询ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zh综合查询ToolStripMenuItem.Text = "综合查询"
        '
        'zhcx_商品查询ToolStripMenuItem
        '
        Me.zhcx_商品查询ToolStripMenuItem.Name = "zhcx_商品查询ToolStripMenuItem"
        Me.zhcx_商品查询ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_商品查询ToolStripMenuItem.Text = "商品查询"
        '
        'zhcx_库存查询ToolStripMenuItem
        '
        Me.zhcx_库存查询ToolStripMenuItem.Name = "zhcx_库存查询ToolStripMenuItem"
        Me.zhcx_库存查询ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_库存查询ToolStripMenuItem.Text = "库存查询"
        '
        'zhcx_会员查询ToolStripMenuItem
        '
        Me.zhcx_会员查询ToolStripMenuItem.Name = "zhcx_会员查询ToolStripMenuItem"
        Me.zhcx_会员查询ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_会员查询ToolStripMenuItem.Text = "会员查询"
        '
        'zhcx_客户ToolStripMenuItem
        '
        Me.zhcx_客户ToolStripMenuItem.Name = "zhcx_客户ToolStripMenuItem"
        Me.zhcx_客户ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_客户ToolStripMenuItem.Text = "客户"
        '
        'zhcx_供应商ToolStripMenuItem
        '
        Me.zhcx_供应商ToolStripMenuItem.Name = "zhcx_供应商ToolStripMenuItem"
        Me.zhcx_供应商ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_供应商ToolStripMenuItem.Text = "供应商"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(165, 6)
        '
        'zhcx_零售单ToolStripMenuItem
        '
        Me.zhcx_零售单ToolStripMenuItem.Name = "zhcx_零售单ToolStripMenuItem"
        Me.zhcx_零售单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_零售单ToolStripMenuItem.Text = "零售单"
        '
        'zhcx_出入金记录ToolStripMenuItem
        '
        Me.zhcx_出入金记录ToolStripMenuItem.Name = "zhcx_出入金记录ToolStripMenuItem"
        Me.zhcx_出入金记录ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_出入金记录ToolStripMenuItem.Text = "出入金记录"
        '
        'zhcx_经营报表ToolStripMenuItem
        '
        Me.zhcx_经营报表ToolStripMenuItem.Name = "zhcx_经营报表ToolStripMenuItem"
        Me.zhcx_经营报表ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_经营报表ToolStripMenuItem.Text = "经营报表"
        '
        'zhcx_零售交班报表ToolStripMenuItem
        '
        Me.zhcx_零售交班报表ToolStripMenuItem.Name = "zhcx_零售交班报表ToolStripMenuItem"
        Me.zhcx_零售交班报表ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_零售交班报表ToolStripMenuItem.Text = "零售交班报表"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(165, 6)
        '
        'zhcx_批发单ToolStripMenuItem
        '
        Me.zhcx_批发单ToolStripMenuItem.Name = "zhcx_批发单ToolStripMenuItem"
        Me.zhcx_批发单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_批发单ToolStripMenuItem.Text = "批发单"
        '
        'zhcx_进货单ToolStripMenuItem
        '
        Me.zhcx_进货单ToolStripMenuItem.Name = "zhcx_进货单ToolStripMenuItem"
        Me.zhcx_进货单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_进货单ToolStripMenuItem.Text = "进货单"
        '
        'zhcx_盘点单ToolStripMenuItem
        '
        Me.zhcx_盘点单ToolStripMenuItem.Name = "zhcx_盘点单ToolStripMenuItem"
        Me.zhcx_盘点单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_盘点单ToolStripMenuItem.Text = "盘点单"
        '
        'zhcx_报损单ToolStripMenuItem
        '
        Me.zhcx_报损单ToolStripMenuItem.Name = "zhcx_报损单ToolStripMenuItem"
        Me.zhcx_报损单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_报损单ToolStripMenuItem.Text = "报损单"
        '
        'zhcx_报溢单ToolStripMenuItem
        '
        Me.zhcx_报溢单ToolStripMenuItem.Name = "zhcx_报溢单ToolStripMenuItem"
        Me.zhcx_报溢单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_报溢单ToolStripMenuItem.Text = "报溢单"
        '
        'zhcx_转仓单ToolStripMenuItem
        '
        Me.zhcx_转仓单ToolStripMenuItem.Name = "zhcx_转仓单ToolStripMenuItem"
        Me.zhcx_转仓单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_转仓单ToolStripMenuItem.Text = "转仓单"
        '
        'zhcx_调拨单ToolStripMenuItem
        '
        Me.zhcx_调拨单ToolStripMenuItem.Name = "zhcx_调拨单ToolStripMenuItem"
        Me.zhcx_调拨单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_调拨单ToolStripMenuItem.Text = "调拨单"
        '
        'zhcx_收款单ToolStripMenuItem
        '
        Me.zhcx_收款单ToolStripMenuItem.Name = "zhcx_收款单ToolStripMenuItem"
        Me.zhcx_收款单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_收款单ToolStripMenuItem.Text = "收款单"
        '
        'zhcx_付款单ToolStripMenuItem
        '
        Me.zhcx_付款单ToolStripMenuItem.Name = "zhcx_付款单ToolStripMenuItem"
        Me.zhcx_付款单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_付款单ToolStripMenuItem.Text = "付款单"
        '
        'zhcx_其它收入ToolStripMenuItem
        '
        Me.zhcx_其它收入ToolStripMenuItem.Name = "zhcx_其它收入ToolStripMenuItem"
        Me.zhcx_其它收入ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_其它收入ToolStripMenuItem.Text = "其它收入"
        '
        'zhcx_费用支出ToolStripMenuItem
        '
        Me.zhcx_费用支出ToolStripMenuItem.Name = "zhcx_费用支出ToolStripMenuItem"
        Me.zhcx_费用支出ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcx_费用支出ToolStripMenuItem.Text = "费用支出"
        '
        'zh库存报表ToolStripMenuItem
        '
        Me.zh库存报表ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zhkc_库存查询ToolStripMenuItem, Me.zhkc_库存汇总ToolStripMenuItem, Me.zhkc_库存明细ToolStripMenuItem, Me.zhkc_库存报警ToolStripMenuItem, Me.zhkc_退货提醒ToolStripMenuItem, Me.zhkc_滞销商品ToolStripMenuItem, Me.zhkc_调拨数统计ToolStripMenuItem, Me.zhkc_库存对比ToolStripMenuItem, Me.zhkc_综合业务表ToolStripMenuItem})
        Me.zh库存报表ToolStripMenuItem.Name = "zh库存报表ToolStripMenuItem"
        Me.zh库存报表ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zh库存报表ToolStripMenuItem.Text = "库存报表"
        Me.zh库存报表ToolStripMenuItem.ToolTipText = "库存查询\库存汇总\库存明细\库存报警\滞销商品\到期商品\调拨数统计\库存对比\综合业务表"
        '
        'zhkc_库存查询ToolStripMenuItem
        '
        Me.zhkc_库存查询ToolStripMenuItem.Name = "zhkc_库存查询ToolStripMenuItem"
        Me.zhkc_库存查询ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhkc_库存查询ToolStripMenuItem.Text = "库存查询"
        '
        'zhkc_库存汇总ToolStripMenuItem
        '
        Me.zhkc_库存汇总ToolStripMenuItem.Name = "zhkc_库存汇总ToolStripMenuItem"
        Me.zhkc_库存汇总ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhkc_库存汇总ToolStripMenuItem.Text = "库存汇总"
        '
        'zhkc_库存明细ToolStripMenuItem
        '
        Me.zhkc_库存明细ToolStripMenuItem.Name = "zhkc_库存明细ToolStripMenuItem"
        Me.zhkc_库存明细ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhkc_库存明细ToolStripMenuItem.Text = "库存明细"
        '
        'zhkc_库存报警ToolStripMenuItem
        '
        Me.zhkc_库存报警ToolStripMenuItem.Name = "zhkc_库存报警ToolStripMenuItem"
        Me.zhkc_库存报警ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhkc_库存报警ToolStripMenuItem.Text = "库存不足提醒"
        '
        'zhkc_退货提醒ToolStripMenuItem
        '
        Me.zhkc_退货提醒ToolStripMenuItem.Name = "zhkc_退货提醒ToolStripMenuItem"
        Me.zhkc_退货提醒ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhkc_退货提醒ToolStripMenuItem.Text = "退货日期提醒"
        '
        'zhkc_滞销商品ToolStripMenuItem
        '
        Me.zhkc_滞销商品ToolStripMenuItem.Name = "zhkc_滞销商品ToolStripMenuItem"
        Me.zhkc_滞销商品ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhkc_滞销商品ToolStripMenuItem.Text = "滞销商品"
        '
        'zhkc_调拨数统计ToolStripMenuItem
        '
        Me.zhkc_调拨数统计ToolStripMenuItem.Name = "zhkc_调拨数统计ToolStripMenuItem"
        Me.zhkc_调拨数统计ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhkc_调拨数统计ToolStripMenuItem.Text = "调拨数统计"
        '
        'zhkc_库存对比ToolStripMenuItem
        '
        Me.zhkc_库存对比ToolStripMenuItem.Name = "zhkc_库存对比ToolStripMenuItem"
        Me.zhkc_库存对比ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhkc_库存对比ToolStripMenuItem.Text = "库存对比"
        '
        'zhkc_综合业务表ToolStripMenuItem
        '
        Me.zhkc_综合业务表ToolStripMenuItem.Name = "zhkc_综合业务表ToolStripMenuItem"
        Me.zhkc_综合业务表ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhkc_综合业务表ToolStripMenuItem.Text = "综合业务表"
        '
        'zh会员报表ToolStripMenuItem
        '
        Me.zh会员报表ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zhhy_会员查询ToolStripMenuItem, Me.zhhy_生日会员ToolStripMenuItem, Me.zhhy_余额统计ToolStripMenuItem, Me.zhhy_充值消费明细ToolStripMenuItem, Me.zhhy_购物汇总会员ToolStripMenuItem, Me.zhhy_购物汇总商品ToolStripMenuItem, Me.zhhy_购物明细ToolStripMenuItem, Me.zhhy_积分汇总ToolStripMenuItem, Me.zhhy_积分明细ToolStripMenuItem})
        Me.zh会员报表ToolStripMenuItem.Name = "zh会员报表ToolStripMenuItem"
        Me.zh会员报表ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zh会员报表ToolStripMenuItem.Text = "会员报表"
        '
        'zhhy_会员查询ToolStripMenuItem
        '
        Me.zhhy_会员查询ToolStripMenuItem.Name = "zhhy_会员查询ToolStripMenuItem"
        Me.zhhy_会员查询ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhhy_会员查询ToolStripMenuItem.Text = "会员查询"
        '
        'zhhy_生日会员ToolStripMenuItem
        '
        Me.zhhy_生日会员ToolStripMenuItem.Name = "zhhy_生日会员ToolStripMenuItem"
        Me.zhhy_生日会员ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhhy_生日会员ToolStripMenuItem.Text = "生日会员"
        '
        'zhhy_余额统计ToolStripMenuItem
        '
        Me.zhhy_余额统计ToolStripMenuItem.Name = "zhhy_余额统计ToolStripMenuItem"
        Me.zhhy_余额统计ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhhy_余额统计ToolStripMenuItem.Text = "余额统计"
        '
        'zhhy_充值消费明细ToolStripMenuItem
        '
        Me.zhhy_充值消费明细ToolStripMenuItem.Name = "zhhy_充值消费明细ToolStripMenuItem"
        Me.zhhy_充值消费明细ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhhy_充值消费明细ToolStripMenuItem.Text = "充值消费明细"
        '
        'zhhy_购物汇总会员ToolStripMenuItem
        '
        Me.zhhy_购物汇总会员ToolStripMenuItem.Name = "zhhy_购物汇总会员ToolStripMenuItem"
        Me.zhhy_购物汇总会员ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhhy_购物汇总会员ToolStripMenuItem.Text = "购物汇总【会员】"
        '
        'zhhy_购物汇总商品ToolStripMenuItem
        '
        Me.zhhy_购物汇总商品ToolStripMenuItem.Name = "zhhy_购物汇总商品ToolStripMenuItem"
        Me.zhhy_购物汇总商品ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhhy_购物汇总商品ToolStripMenuItem.Text = "购物汇总【商品】"
        '
        'zhhy_购物明细ToolStripMenuItem
        '
        Me.zhhy_购物明细ToolStripMenuItem.Name = "zhhy_购物明细ToolStripMenuItem"
        Me.zhhy_购物明细ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhhy_购物明细ToolStripMenuItem.Text = "购物明细"
        '
        'zhhy_积分汇总ToolStripMenuItem
        '
        Me.zhhy_积分汇总ToolStripMenuItem.Name = "zhhy_积分汇总ToolStripMenuItem"
        Me.zhhy_积分汇总ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhhy_积分汇总ToolStripMenuItem.Text = "积分汇总"
        '
        'zhhy_积分明细ToolStripMenuItem
        '
        Me.zhhy_积分明细ToolStripMenuItem.Name = "zhhy_积分明细ToolStripMenuItem"
        Me.zhhy_积分明细ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhhy_积分明细ToolStripMenuItem.Text = "积分明细"
        '
        'zh客户报表ToolStripMenuItem
        '
        Me.zh客户报表ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zhkh_客户查询ToolStripMenuItem, Me.zhkh_客户应收帐簿ToolStripMenuItem, Me.zhkh_往来明细帐ToolStripMenuItem, Me.zhkh_销售汇总ToolStripMenuItem, Me.zhkh_销售明细ToolStripMenuItem, Me.zhkh_客户销售商品查询ToolStripMenuItem, Me.zhkh_商品销售价差异ToolStripMenuItem, Me.zhkh_欠款超上限的客户ToolStripMenuItem, Me.zhkh_超期未结清的单据ToolStripMenuItem})
        Me.zh客户报表ToolStripMenuItem.Name = "zh客户报表ToolStripMenuItem"
        Me.zh客户报表ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zh客户报表ToolStripMenuItem.Text = "客户报表"
        '
        'zhkh_客户查询ToolStripMenuItem
        '
        Me.zhkh_客户查询ToolStripMenuItem.Name = "zhkh_客户查询ToolStripMenuItem"
        Me.zhkh_客户查询ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhkh_客户查询ToolStripMenuItem.Text = "客户查询"
        '
        'zhkh_客户应收帐簿ToolStripMenuItem
        '
        Me.zhkh_客户应收帐簿ToolStripMenuItem.Name = "zhkh_客户应收帐簿ToolStripMenuItem"
        Me.zhkh_客户应收帐簿ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhkh_客户应收帐簿ToolStripMenuItem.Text = "客户应收帐簿"
        '
        'zhkh_往来明细帐ToolStripMenuItem
        '
        Me.zhkh_往来明细帐ToolStripMenuItem.Name = "zhkh_往来明细帐ToolStripMenuItem"
        Me.zhkh_往来明细帐ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhkh_往来明细帐ToolStripMenuItem.Text = "往来明细帐"
        '
        'zhkh_销售汇总ToolStripMenuItem
        '
        Me.zhkh_销售汇总ToolStripMenuItem.Name = "zhkh_销售汇总ToolStripMenuItem"
        Me.zhkh_销售汇总ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhkh_销售汇总ToolStripMenuItem.Text = "销售汇总"
        '
        'zhkh_销售明细ToolStripMenuItem
        '
        Me.zhkh_销售明细ToolStripMenuItem.Name = "zhkh_销售明细ToolStripMenuItem"
        Me.zhkh_销售明细ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhkh_销售明细ToolStripMenuItem.Text = "销售明细"
        '
        'zhkh_客户销售商品查询ToolStripMenuItem
        '
        Me.zhkh_客户销售商品查询ToolStripMenuItem.Name = "zhkh_客户销售商品查询ToolStripMenuItem"
        Me.zhkh_客户销售商品查询ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhkh_客户销售商品查询ToolStripMenuItem.Text = "客户销售商品查询"
        '
        'zhkh_商品销售价差异ToolStripMenuItem
        '
        Me.zhkh_商品销售价差异ToolStripMenuItem.Name = "zhkh_商品销售价差异ToolStripMenuItem"
        Me.zhkh_商品销售价差异ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhkh_商品销售价差异ToolStripMenuItem.Text = "商品销售价差异"
        '
        'zhkh_欠款超上限的客户ToolStripMenuItem
        '
        Me.zhkh_欠款超上限的客户ToolStripMenuItem.Name = "zhkh_欠款超上限的客户ToolStripMenuItem"
        Me.zhkh_欠款超上限的客户ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhkh_欠款超上限的客户ToolStripMenuItem.Text = "欠款超上限的客户"
        '
        'zhkh_超期未结清的单据ToolStripMenuItem
        '
        Me.zhkh_超期未结清的单据ToolStripMenuItem.Name = "zhkh_超期未结清的单据ToolStripMenuItem"
        Me.zhkh_超期未结清的单据ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zhkh_超期未结清的单据ToolStripMenuItem.Text = "超期未结清的单据"
        '
        'zh销售报表ToolStripMenuItem
        '
        Me.zh销售报表ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zhxs_商品查询ToolStripMenuItem, Me.zhxs_客户查询ToolStripMenuItem, Me.zhxs_零售单ToolStripMenuItem, Me.zhxs_批发单ToolStripMenuItem, Me.zhxs_销售分析ABCToolStripMenuItem, Me.zhxs_销售汇总ToolStripMenuItem, Me.zhxs_销售明细ToolStripMenuItem, Me.zhxs_年报ToolStripMenuItem, Me.zhxs_月报ToolStripMenuItem, Me.zhxs_日报ToolStripMenuItem, Me.zhxs_分时段ToolStripMenuItem, Me.zhxs_销售排行ToolStripMenuItem, Me.zhxs_销售比较ToolStripMenuItem, Me.zhxs_退货统计ToolStripMenuItem, Me.zhxs_按门店统计商品ToolStripMenuItem, Me.zhxs_零售活动统计ToolStripMenuItem})
        Me.zh销售报表ToolStripMenuItem.Name = "zh销售报表ToolStripMenuItem"
        Me.zh销售报表ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zh销售报表ToolStripMenuItem.Text = "销售报表"
        '
        'zhxs_商品查询ToolStripMenuItem
        '
        Me.zhxs_商品查询ToolStripMenuItem.Name = "zhxs_商品查询ToolStripMenuItem"
        Me.zhxs_商品查询ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_商品查询ToolStripMenuItem.Text = "商品查询"
        '
        'zhxs_客户查询ToolStripMenuItem
        '
        Me.zhxs_客户查询ToolStripMenuItem.Name = "zhxs_客户查询ToolStripMenuItem"
        Me.zhxs_客户查询ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_客户查询ToolStripMenuItem.Text = "客户查询"
        '
        'zhxs_零售单ToolStripMenuItem
        '
        Me.zhxs_零售单ToolStripMenuItem.Name = "zhxs_零售单ToolStripMenuItem"
        Me.zhxs_零售单ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_零售单ToolStripMenuItem.Text = "零售单"
        '
        'zhxs_批发单ToolStripMenuItem
        '
        Me.zhxs_批发单ToolStripMenuItem.Name = "zhxs_批发单ToolStripMenuItem"
        Me.zhxs_批发单ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_批发单ToolStripMenuItem.Text = "批发单"
        '
        'zhxs_销售分析ABCToolStripMenuItem
        '
        Me.zhxs_销售分析ABCToolStripMenuItem.Name = "zhxs_销售分析ABCToolStripMenuItem"
        Me.zhxs_销售分析ABCToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_销售分析ABCToolStripMenuItem.Text = "销售分析ABC"
        '
        'zhxs_销售汇总ToolStripMenuItem
        '
        Me.zhxs_销售汇总ToolStripMenuItem.Name = "zhxs_销售汇总ToolStripMenuItem"
        Me.zhxs_销售汇总ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_销售汇总ToolStripMenuItem.Text = "销售汇总"
        '
        'zhxs_销售明细ToolStripMenuItem
        '
        Me.zhxs_销售明细ToolStripMenuItem.Name = "zhxs_销售明细ToolStripMenuItem"
        Me.zhxs_销售明细ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_销售明细ToolStripMenuItem.Text = "销售明细"
        '
        'zhxs_年报ToolStripMenuItem
        '
        Me.zhxs_年报ToolStripMenuItem.Name = "zhxs_年报ToolStripMenuItem"
        Me.zhxs_年报ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_年报ToolStripMenuItem.Text = "年报"
        '
        'zhxs_月报ToolStripMenuItem
        '
        Me.zhxs_月报ToolStripMenuItem.Name = "zhxs_月报ToolStripMenuItem"
        Me.zhxs_月报ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_月报ToolStripMenuItem.Text = "月报"
        '
        'zhxs_日报ToolStripMenuItem
        '
        Me.zhxs_日报ToolStripMenuItem.Name = "zhxs_日报ToolStripMenuItem"
        Me.zhxs_日报ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_日报ToolStripMenuItem.Text = "日报"
        '
        'zhxs_分时段ToolStripMenuItem
        '
        Me.zhxs_分时段ToolStripMenuItem.Name = "zhxs_分时段ToolStripMenuItem"
        Me.zhxs_分时段ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_分时段ToolStripMenuItem.Text = "分时段"
        '
        'zhxs_销售排行ToolStripMenuItem
        '
        Me.zhxs_销售排行ToolStripMenuItem.Name = "zhxs_销售排行ToolStripMenuItem"
        Me.zhxs_销售排行ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_销售排行ToolStripMenuItem.Text = "销售排行、分类汇总"
        '
        'zhxs_销售比较ToolStripMenuItem
        '
        Me.zhxs_销售比较ToolStripMenuItem.Name = "zhxs_销售比较ToolStripMenuItem"
        Me.zhxs_销售比较ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_销售比较ToolStripMenuItem.Text = "销售比较"
        '
        'zhxs_退货统计ToolStripMenuItem
        '
        Me.zhxs_退货统计ToolStripMenuItem.Name = "zhxs_退货统计ToolStripMenuItem"
        Me.zhxs_退货统计ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_退货统计ToolStripMenuItem.Text = "退货统计"
        '
        'zhxs_按门店统计商品ToolStripMenuItem
        '
        Me.zhxs_按门店统计商品ToolStripMenuItem.Name = "zhxs_按门店统计商品ToolStripMenuItem"
        Me.zhxs_按门店统计商品ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_按门店统计商品ToolStripMenuItem.Text = "按门店统计商品"
        '
        'zhxs_零售活动统计ToolStripMenuItem
        '
        Me.zhxs_零售活动统计ToolStripMenuItem.Name = "zhxs_零售活动统计ToolStripMenuItem"
        Me.zhxs_零售活动统计ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhxs_零售活动统计ToolStripMenuItem.Text = "零售活动统计"
        '
        'zh供应商报表ToolStripMenuItem
        '
        Me.zh供应商报表ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zhgys_供应商查询ToolStripMenuItem, Me.zhgys_供应商应付帐簿ToolStripMenuItem, Me.zhgys_往来明细ToolStripMenuItem, Me.zhgys_采购汇总ToolStripMenuItem, Me.zhgys_采购明细ToolStripMenuItem, Me.zhgys_供应商采购商品查询ToolStripMenuItem, Me.zhgys_商品采购价差异ToolStripMenuItem, Me.zhgys_供应商商品动态ToolStripMenuItem, Me.zhgys_供应商商品库存汇总ToolStripMenuItem})
        Me.zh供应商报表ToolStripMenuItem.Name = "zh供应商报表ToolStripMenuItem"
        Me.zh供应商报表ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zh供应商报表ToolStripMenuItem.Text = "供应商报表"
        '
        'zhgys_供应商查询ToolStripMenuItem
        '
        Me.zhgys_供应商查询ToolStripMenuItem.Name = "zhgys_供应商查询ToolStripMenuItem"
        Me.zhgys_供应商查询ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhgys_供应商查询ToolStripMenuItem.Text = "供应商查询"
        '
        'zhgys_供应商应付帐簿ToolStripMenuItem
        '
        Me.zhgys_供应商应付帐簿ToolStripMenuItem.Name = "zhgys_供应商应付帐簿ToolStripMenuItem"
        Me.zhgys_供应商应付帐簿ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhgys_供应商应付帐簿ToolStripMenuItem.Text = "供应商应付帐簿"
        '
        'zhgys_往来明细ToolStripMenuItem
        '
        Me.zhgys_往来明细ToolStripMenuItem.Name = "zhgys_往来明细ToolStripMenuItem"
        Me.zhgys_往来明细ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhgys_往来明细ToolStripMenuItem.Text = "往来明细"
        '
    End Sub
End Class
